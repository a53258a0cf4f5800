<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A temporary game folder holding the given files, stored as FlatOut2Path under Form1.AppRegPath.
''' Dispose closes the open forms and removes the folder and the registry key.
''' </summary>
Public Class TestGame
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar

    Public Sub New(ParamArray files As String())
        Directory.CreateDirectory(Folder)
        For Each name As String In files
            File.WriteAllText(Folder & name, "")
        Next
        Microsoft.Win32.Registry.SetValue(Form1.AppRegPath, "FlatOut2Path", Folder)
    End Sub

    ''' <summary>Creates and shows Form1, so its Load runs as at a start.</summary>
    Public Function Start() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(Form1.AppRegPath.Substring("HKEY_LOCAL_MACHINE\".Length), False)
        Directory.Delete(Folder, True)
    End Sub
End Class
