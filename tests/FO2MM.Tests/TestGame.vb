<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A temporary game folder holding the given files, stored as FlatOut2Path under Form1.AppRegPath.
''' While it lives, a WinForms timer answers each modal box or dialog with its OK button and records
''' the text of each message box. Dispose closes the open forms, removes the folder and the
''' program's and the game's registry keys, and restores PATH and the current folder.
''' </summary>
Public Class TestGame
    Implements IDisposable

    Public Const AppKey As String = "SOFTWARE\FlatOut 2 Mod Manager"
    Public Const UninstallKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{4E6D2462-AB33-40BB-AA9F-3FA3E0DD0290}"
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
    ''' <summary>The texts of the message boxes that were answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly SavedPath As String = Environment.GetEnvironmentVariable("PATH")
    Private ReadOnly SavedDirectory As String = Environment.CurrentDirectory
    Private ReadOnly Answered As New List(Of Form)
    Private WithEvents Answering As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub New(ParamArray files As String())
        Directory.CreateDirectory(Folder)
        For Each name As String In files
            File.WriteAllText(Folder & name, "")
        Next
        Registry.SetValue(Form1.AppRegPath, "FlatOut2Path", Folder)
    End Sub

    Public Shared Function Stored(name As String) As Object
        Return Registry.GetValue(Form1.AppRegPath, name, Nothing)
    End Function

    Public Sub ClearStoredPath()
        Registry.LocalMachine.CreateSubKey(AppKey).DeleteValue("FlatOut2Path")
    End Sub

    ''' <summary>Creates and shows Form1, so its Load runs as at a start.</summary>
    Public Function Start() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Private Sub Answering_Tick(sender As Object, e As EventArgs) Handles Answering.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal And Not Answered.Contains(f)).ToList()
            Answered.Add(box)
            Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(box)))
            box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        Next
    End Sub

    ''' <summary>Puts an executable shell script of that name first on PATH.</summary>
    Public Sub OnPath(name As String, script As String)
        Dim bin As String = Folder & "bin"
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, name), "#!/bin/sh" & vbLf & script & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, name) & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & Path.PathSeparator & SavedPath)
    End Sub

    ''' <summary>Waits up to ten seconds for a file that a started program writes, and returns its text.</summary>
    Public Function WaitFor(file As String) As String
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While Not IO.File.Exists(file) And waited.ElapsedMilliseconds < 10000
            Threading.Thread.Sleep(100)
        End While
        Threading.Thread.Sleep(200)
        Return IO.File.ReadAllText(file).Trim()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Answering.Dispose()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
        Environment.SetEnvironmentVariable("PATH", SavedPath)
        Environment.CurrentDirectory = SavedDirectory
        Registry.LocalMachine.DeleteSubKeyTree(AppKey, False)
        Registry.LocalMachine.DeleteSubKeyTree(UninstallKey, False)
        Directory.Delete(Folder, True)
    End Sub
End Class
