' Manages which .bfs archives the game loads by editing two plain-text lists in the game
' directory, "patch" and "filesystem". On load, settings are read from a registry key, or seeded
' there if missing: window height, language, start counter and game directory. The game directory
' is resolved, normalized by CheckGamePath, and its version is guessed from marker files;
' GetPatchContent then fills the checklist. The user reorders and checks entries, and
' ButtonOk_Click writes the checked names to patch in list order. GamePath is the state every file
' method builds paths from, so it must be set and normalized before any of them runs.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Registry key under HKLM holding every setting of this application. Each read and write of it
    ''' is wrapped in Try, and a failure only shows a message box, so startup continues with
    ''' in-memory defaults.
    ''' </summary>
    Public Shared AppRegPath As String = "HKEY_LOCAL_MACHINE\SOFTWARE\FlatOut 2 Mod Manager"
    Public Shared AppRegHeight As String = "WindowHeight"
    ''' <summary>
    ''' Written to the registry as a DWord only when no height is stored yet. Form1_Resize keeps
    ''' this shared field equal to the live form height.
    ''' </summary>
    Public Shared AppHeight As Integer = 552

    ''' <summary>
    ''' Every file path is built as GamePath &amp; name, so once CheckGamePath has run this always
    ''' ends with the directory separator. It stays Nothing when no registry value is found.
    ''' </summary>
    Private GamePath As String
    ''' <summary>
    ''' Set to True only in Form1_Load, when the game executable is found. ButtonOk_Click and
    ''' GamePathToolStripMenuItem_Click read it.
    ''' </summary>
    Private GamePathExist As Boolean = False
    ''' <summary>
    ''' True when patch1.bfs existed at load. It decides whether an empty selection in
    ''' ButtonOk_Click rewrites patch or deletes it.
    ''' </summary>
    Private GameIsPatched As Boolean = False
    Private GamePatchFileExist As Boolean = False
    Private AppRegVersion As String = "Version"
    Private AppRegLang As String = "Language"
    Private AppRegCounter As String = "StartCounter"
    Private AppLang As String = "EN"
    Private AppRegFO2Path As String = "FlatOut2Path"
    Private AppRegFO2Version As String = "FlatOut2Version"
    ''' <summary>
    ''' Uninstall entry whose InstallLocation value serves as the game directory, but only while
    ''' AppRegFO2Path has not been stored yet.
    ''' </summary>
    Private GameRegPath As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\{4E6D2462-AB33-40BB-AA9F-3FA3E0DD0290}"
    Private GameRegKey As String = "InstallLocation"
    Private DragDropEnable As Boolean = False
    Private DragDropIndex As Integer

    ' FlatOut 2 Files that should not be in the Patch BFS Filelist
    Private ExcludeFileNames As String() = New String() {"fo2a.bfs", "fo2b.bfs", "fo2c.bfs", "patch1.bfs"}

#Region "Form1 Load"
    ''' <summary>
    ''' Order matters: registry settings come first (AppLang picks the menu language), then the game
    ''' directory, then version detection, and the list and controls come last.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AppTitle As String
        'set Form Title
        AppTitle = My.Application.Info.Title & " " & String.Format("v{0}", My.Application.Info.Version.ToString)
        Me.Text = AppTitle
        'Set StatusLabel
        ToolStripStatusLabel1.Text = My.Application.Info.Copyright

        'SplashScreen
        SplashScreen1.Show()
        SplashScreen1.Refresh()
        Me.Refresh()
        ' The load handler blocks here for three seconds with the splash visible, so the main form
        ' accepts no input until Form1_Load finishes.
        Threading.Thread.Sleep(3000)
        SplashScreen1.Hide()

#Region "Registry"
        'get/set Windows Height
        If My.Computer.Registry.GetValue(AppRegPath, AppRegHeight, Nothing) Is Nothing Then
            ' First start: the default height is stored and the form keeps its initial height for
            ' this session.
            Try
                My.Computer.Registry.SetValue(AppRegPath, AppRegHeight, AppHeight, Microsoft.Win32.RegistryValueKind.DWord)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't create Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegHeight, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Try
                ' GetValue returns Object, and assigning it to Height converts it implicitly; a
                ' non-numeric stored value throws and only produces the message.
                Me.Height = My.Computer.Registry.GetValue(AppRegPath, AppRegHeight, Nothing)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't read Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegHeight, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'get/set App Language
        If My.Computer.Registry.GetValue(AppRegPath, AppRegLang, Nothing) Is Nothing Then
            ' AppLang already defaults to EN, so on first start the UI stays in English without
            ' reading the value back.
            Try
                My.Computer.Registry.SetValue(AppRegPath, AppRegLang, "EN")
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't create Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegLang, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Try
                ' Any stored string is accepted. Only EN and DE are acted on below, so any other
                ' value runs neither language branch.
                AppLang = My.Computer.Registry.GetValue(AppRegPath, AppRegLang, Nothing)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't read Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegLang, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'set App Version
        Try
            ' Overwritten on every start, so the value reflects the version that ran last.
            My.Computer.Registry.SetValue(AppRegPath, AppRegVersion, String.Format("{0}", My.Application.Info.Version.ToString))
        Catch
            MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                            "can't create Registry Key: " & Environment.NewLine & _
                            AppRegPath & "\" & AppRegVersion, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'get/set App Language
        If My.Computer.Registry.GetValue(AppRegPath, AppRegLang, Nothing) Is Nothing Then
            Try
                My.Computer.Registry.SetValue(AppRegPath, AppRegLang, "EN")
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't create Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegLang, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Try
                AppLang = My.Computer.Registry.GetValue(AppRegPath, AppRegLang, Nothing)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't read Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegLang, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'Window Position
        Me.Top = (My.Computer.Screen.Bounds.Height - Me.Height) / 2

        'set OpenCounter
        Dim OpenCounter As Integer
        ' Counts application starts. The first start stores 1; later starts read, add one and
        ' write back.
        If My.Computer.Registry.GetValue(AppRegPath, AppRegCounter, Nothing) Is Nothing Then
            Try
                My.Computer.Registry.SetValue(AppRegPath, AppRegCounter, 1)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't create Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegCounter, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Try
                ' A failed read leaves OpenCounter at 0, so the value written below becomes 1.
                ' Example: a stored 5 is written back as 6.
                OpenCounter = My.Computer.Registry.GetValue(AppRegPath, AppRegCounter, Nothing)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't read Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegCounter, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            OpenCounter = OpenCounter + 1
            Try
                My.Computer.Registry.SetValue(AppRegPath, AppRegCounter, OpenCounter, Microsoft.Win32.RegistryValueKind.DWord)
            Catch
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't create Registry Key: " & Environment.NewLine & _
                                AppRegPath & "\" & AppRegCounter, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
#End Region

        'Set Language
        If AppLang = "EN" Then
            ' No texts change for English. Only the menu item of the active language is disabled,
            ' so the user can pick just the other one.
            DeutschToolStripMenuItem.Enabled = True
            EnglishToolStripMenuItem.Enabled = False
        ElseIf AppLang = "DE" Then
            ' Applies the German texts. Switching language later goes through the menu handlers,
            ' which store the choice and close the form.
            Call LangGerman()
        End If

        'Set Game Path
        If My.Computer.Registry.GetValue(AppRegPath, AppRegFO2Path, Nothing) Is Nothing Then
            ' The uninstall entry is consulted only when this application has no saved directory
            ' of its own.
            If My.Computer.Registry.GetValue(GameRegPath, GameRegKey, Nothing) Is Nothing Then
                ToolStripStatusLabel1.Text = "FlatOut 2 Registry Key not found. Select FlatOut Directory under Settings > FlatOut Directory"
            Else
                GamePath = My.Computer.Registry.GetValue(GameRegPath, GameRegKey, Nothing).ToString
                Call CheckGamePath()
                LabelGamePathData.Text = GamePath
                Try
                    ' The found path is saved with its trailing separator, so later starts read it
                    ' from AppRegFO2Path and skip the uninstall lookup.
                    My.Computer.Registry.SetValue(AppRegPath, AppRegFO2Path, GamePath)
                Catch
                    MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                    "can't create Registry Key: " & Environment.NewLine & _
                                    AppRegPath & "\" & AppRegFO2Path, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Running CheckGamePath again lets a stored value without a trailing separator still
            ' produce valid paths.
            GamePath = My.Computer.Registry.GetValue(AppRegPath, AppRegFO2Path, Nothing)
            Call CheckGamePath()
            LabelGamePathData.Text = GamePath
        End If

        ' When neither registry value exists, GamePath is still Nothing and & treats it as an
        ' empty string, so this looks for flatout2.exe relative to the current directory. Found
        ' there, the current directory becomes GamePath, which GetPatchContent lists.
        If My.Computer.FileSystem.FileExists(GamePath & "flatout2.exe") Then
            GamePathExist = True
            If GamePath Is Nothing Then
                ' CurrentDirectory has no trailing separator, so CheckGamePath must run before any
                ' path is built from it.
                GamePath = My.Computer.FileSystem.CurrentDirectory
                Call CheckGamePath()
            End If

            ' The version is inferred from marker files. With patch1.bfs present, the first readme
            ' found decides, checked in the order 1.3, 1.2, beta. Example: patch1.bfs plus
            ' Readme_v1.2_patch.htm gives "1.2", and if both the 1.3 and 1.2 readmes exist, 1.3
            ' wins.
            If My.Computer.FileSystem.FileExists(GamePath & "patch1.bfs") Then
                If My.Computer.FileSystem.FileExists(GamePath & "Readme_v1.3_patch.htm") Then
                    LabelGameVersionData.Text = "1.3"
                    GameIsPatched = True
                ElseIf My.Computer.FileSystem.FileExists(GamePath & "Readme_v1.2_patch.htm") Then
                    LabelGameVersionData.Text = "1.2"
                    GameIsPatched = True
                ElseIf My.Computer.FileSystem.FileExists(GamePath & "Readme_beta_patch.htm") Then
                    LabelGameVersionData.Text = "1.1 Beta (Patch v1.2+ is available)"
                    GameIsPatched = True
                Else
                    LabelGameVersionData.Text = "1.1 (Patch v1.2+ is available)"
                    GameIsPatched = True
                End If
            ElseIf My.Computer.FileSystem.FileExists(GamePath & "fo2a.bfs") Then
                LabelGameVersionData.Text = "1.0 (Patch v1.2+ is available)"
            Else
                LabelGameVersionData.Text = "ERROR: Could not detect Version"
            End If

            ' The list and the last-changed label are filled before the controls are enabled.
            ' ControlEnable leaves Up and Down alone; selection changes manage those two.
            Call GetLastWriteTime()
            Call GetPatchContent()
            Call ControlEnable()
        Else
            ' GamePath may still be Nothing here, and & then prints it as an empty string.
            MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & _
                            "FlatOut 2 Directory is not correct: " & GamePath & Chr(13) & _
                            "please choose FlatOut 2 Directory under Settings > FlatOut Directory", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' With the controls disabled, the checklist stays empty for this session.
            Call ControlDisable()
        End If

    End Sub
#End Region

#Region "Sub LangGerman"
    ''' <summary>
    ''' Only texts of menus, buttons, labels and group boxes change; message boxes and status texts
    ''' built elsewhere stay in English. It is called once per start, from Form1_Load.
    ''' </summary>
    Private Sub LangGerman()
        DeutschToolStripMenuItem.Enabled = False
        EnglishToolStripMenuItem.Enabled = True
        ShowFilesToolStripMenuItem.Text = "Dateien anzeigen"
        SettingsToolStripMenuItem.Text = "&Einstellungen"
        GamePathToolStripMenuItem.Text = "&FlatOut Verzeichnis"
        LanguageToolStripMenuItem.Text = "Sp&rache"
        AboutToolStripMenuItem.Text = "Über"
        CheckForUpdateToolStripMenuItem.Text = "Update suchen"
        WindowTransparencyToolStripMenuItem.Text = "Fenster Transparents"
        ' An & in a Text marks the next letter as the keyboard access key, so Über&nehmen is
        ' reached with Alt+N.
        ButtonOk.Text = "Über&nehmen"
        ButtonGame.Text = "&Spiel starten"
        ButtonQuit.Text = "&Beenden"
        ButtonUp.Text = "Nach &oben"
        ButtonDown.Text = "Nach &unten"
        ButtonSelect.Text = "&Alle auswählen"
        ButtonDeselect.Text = "&Keine auswählen"
        ButtonRefresh.Text = "Aktualisieren"
        LabelGamePath.Text = "FlatOut Verzeichnis:"
        LabelLastChanged.Text = "Zuletzt geändert:"
        GroupBox1.Text = "Mod Dateien"
        GroupBox2.Text = "Spiel Informationen"
        LabelCountTotalBfsFiles.Text = "Insgesamt:"
    End Sub
#End Region

#Region "Sub ControlEnable"
    ''' <summary>
    ''' Enables the file-related controls once a valid game directory is known. ButtonUp and
    ''' ButtonDown are left for CheckedListBox1_SelectedIndexChanged, which enables them by
    ''' position.
    ''' </summary>
    Private Sub ControlEnable()
        ButtonOk.Enabled = True
        ButtonGame.Enabled = True
        ButtonSelect.Enabled = True
        ButtonDeselect.Enabled = True
        ButtonRefresh.Enabled = True
        ShowPatchToolStripMenuItem.Enabled = True
        ShowFilesystemToolStripMenuItem.Enabled = True
        CheckedListBox1.AllowDrop = True
    End Sub
#End Region

#Region "ControlDisable"
    ''' <summary>
    ''' Counterpart of ControlEnable, and it also disables Up and Down, because no valid list exists
    ''' to reorder.
    ''' </summary>
    Private Sub ControlDisable()
        ButtonOk.Enabled = False
        ButtonGame.Enabled = False
        ButtonUp.Enabled = False
        ButtonDown.Enabled = False
        ButtonSelect.Enabled = False
        ButtonDeselect.Enabled = False
        ButtonRefresh.Enabled = False
        ShowPatchToolStripMenuItem.Enabled = False
        ShowFilesystemToolStripMenuItem.Enabled = False
        CheckedListBox1.AllowDrop = False
    End Sub
#End Region

#Region "Sub GetPatchContent"
    ''' <summary>
    ''' Rebuilds the checklist in two passes. First come the names listed in patch, in that file's
    ''' order and checked. Then come the other top-level .bfs files of the directory, unchecked.
    ''' BfsFileArray starts with the four game archives and grows with every name added in the first
    ''' pass, so the second pass skips both groups. i counts the checked entries.
    ''' </summary>
    Private Sub GetPatchContent()
        Dim i As Integer
        Dim BfsFileArray As String()
        Dim ExcludeFile As Boolean

        CheckedListBox1.Items.Clear()

        ' Only the reference is copied, but ReDim Preserve below gives BfsFileArray a new array,
        ' so ExcludeFileNames keeps its four names across refreshes.
        BfsFileArray = ExcludeFileNames
        i = 0

        'Add missing bfs files that are set in patch to the checklist
        If My.Computer.FileSystem.FileExists(GamePath & "patch") Then
            GamePatchFileExist = True
            ' This read sits outside the Try below, so a read failure propagates to the caller
            ' instead of showing the message.
            Dim PatchText As String = My.Computer.FileSystem.ReadAllText(GamePath & "patch")
            ' Split() with no arguments splits on every whitespace character, so CR LF line breaks
            ' yield empty strings between names, which the next check skips. Example: "a.bfs" CR
            ' LF "b.bfs" gives "a.bfs", "", "", "b.bfs".
            Dim PatchArray As String() = PatchText.Split()

            For Each PatchLine As String In PatchArray
                If PatchLine <> "" Then
                    ExcludeFile = False
                    ' The match is exact and case-sensitive. A name listed twice in patch is added
                    ' only once, because the first add appends it to BfsFileArray.
                    For Each ExcludeFileName As String In BfsFileArray
                        If ExcludeFileName = PatchLine Then
                            ExcludeFile = True
                        End If
                    Next

                    'Exclude filenames (fo2a.bfs, fo2b.bfs, fo2c.bfs, patch1.bfs) and files that doesn't exist
                    If Not ExcludeFile And My.Computer.FileSystem.FileExists(GamePath & PatchLine) Then
                        CheckedListBox1.Items.Add(PatchLine, True)
                        ButtonSelect.Enabled = True
                        ButtonDeselect.Enabled = True
                        ' Using the old Length as the new upper bound grows the array by one.
                        ' Example: four names with bounds 0 to 3 become bounds 0 to 4, and the new
                        ' slot receives PatchLine.
                        ReDim Preserve BfsFileArray(BfsFileArray.Length)
                        BfsFileArray(BfsFileArray.Length - 1) = PatchLine
                        i = i + 1
                    End If
                End If
            Next
        End If

        'Add Rest of other bfs files to the checklist
        Dim BfsDirectoryLength As Integer = GamePath.Length
        ' A listing failure ends the second pass; entries already added stay, and the counts below
        ' are still updated.
        Try
            For Each foundBfsFile As String In My.Computer.FileSystem.GetFiles(GamePath, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.bfs")
                ' GetFiles returns full paths starting with GamePath, and CheckGamePath made
                ' GamePath end with the directory separator, so cutting its length leaves the
                ' bare file name.
                ' Example: GamePath "D:\Games\Race\" is 14 characters, so "D:\Games\Race\mod.bfs"
                ' becomes "mod.bfs".
                Dim BfsFile As String = foundBfsFile.Substring(BfsDirectoryLength)

                ' A file already taken from patch, or one of the four game archives, must not
                ' appear twice, so each found name is compared against BfsFileArray.
                Dim BfsFileExist As Boolean = False
                For Each FileName As String In BfsFileArray
                    If FileName = BfsFile Then
                        BfsFileExist = True
                    End If
                Next
                If Not BfsFileExist And My.Computer.FileSystem.FileExists(GamePath & BfsFile) Then
                    CheckedListBox1.Items.Add(BfsFile, False)
                    ButtonSelect.Enabled = True
                    ButtonDeselect.Enabled = True
                End If
            Next
        Catch
            MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "Can't access FlatOut 2 'patch' file:" & GamePath & "patch", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Both counts are set only here, so checking or unchecking items leaves them unchanged
        ' until the next GetPatchContent.
        LabelCountSelectedBfsFilesData.Text = i.ToString
        LabelCountTotalBfsFilesData.Text = CheckedListBox1.Items.Count.ToString

    End Sub
#End Region

#Region "Sub GetPatchContent_old"
    ''' <summary>
    ''' Fills the checklist in directory order rather than patch order. It skips the four game
    ''' archives and checks a file when its name appears in patch; names in patch whose files are
    ''' missing are never shown. Without a patch file, every remaining archive is added unchecked.
    ''' </summary>
    Private Sub GetPatchContent_old()

        CheckedListBox1.Items.Clear()
        If My.Computer.FileSystem.FileExists(GamePath & "patch") Then
            GamePatchFileExist = True
            Dim BfsDirectoryLength As Integer = GamePath.Length
            Dim PatchText As String
            Dim PatchArray As String()
            Try
                PatchText = My.Computer.FileSystem.ReadAllText(GamePath & "patch")
                ' If reading fails, PatchArray stays Nothing, and the loop over it below throws
                ' inside the second Try, which shows the same message.
                PatchArray = PatchText.Split()
            Catch
                MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "Can't access FlatOut 2 'patch' file:" & GamePath & "patch", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                For Each foundBfsFile As String In My.Computer.FileSystem.GetFiles(GamePath, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.bfs")
                    Dim BfsFile As String = foundBfsFile.Substring(BfsDirectoryLength)
                    Dim NumPatchFiles As Integer = 0

                    ' With no wildcard characters in the pattern, Like acts as an exact,
                    ' case-sensitive comparison here.
                    If Not (BfsFile Like "fo2a.bfs" Or BfsFile Like "fo2b.bfs" Or BfsFile Like "fo2c.bfs" Or BfsFile Like "patch1.bfs") Then
                        NumPatchFiles = NumPatchFiles + 1
                        Dim BfsFileExist As Boolean = False
                        For Each PatchingBfsFile As String In PatchArray
                            ' BfsFile is the pattern side, so a file name containing ?, *, # or [
                            ' is matched as a pattern rather than literally.
                            If PatchingBfsFile.Trim Like BfsFile Then
                                CheckedListBox1.Items.Add(BfsFile, True)
                                BfsFileExist = True
                                ButtonSelect.Enabled = True
                                ButtonDeselect.Enabled = True
                            End If
                        Next
                        If Not BfsFileExist Then
                            CheckedListBox1.Items.Add(BfsFile, False)
                            ButtonSelect.Enabled = True
                            ButtonDeselect.Enabled = True
                        End If
                    End If
                Next
            Catch
                MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "Can't access FlatOut 2 'patch' file:" & GamePath & "patch", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Dim BfsDirectoryLength As Integer = GamePath.Length
            Try
                For Each foundBfsFile As String In My.Computer.FileSystem.GetFiles(GamePath, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.bfs")
                    Dim BfsFile As String = foundBfsFile.Substring(BfsDirectoryLength)
                    If Not (BfsFile Like "fo2a.bfs" Or BfsFile Like "fo2b.bfs" Or BfsFile Like "fo2c.bfs" Or BfsFile Like "patch1.bfs") Then
                        ' Add without a check state adds the item unchecked.
                        CheckedListBox1.Items.Add(BfsFile)
                        ButtonSelect.Enabled = True
                        ButtonDeselect.Enabled = True
                    End If
                Next
            Catch
                MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "Can't access FlatOut 2 Directory", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
#End Region

#Region "Sub GetLastWriteTime"
    ''' <summary>
    ''' Shows when "filesystem" was last written, which ButtonOk_Click does on every save. When the
    ''' file is missing, the label keeps its previous text.
    ''' </summary>
    Private Sub GetLastWriteTime()
        If My.Computer.FileSystem.FileExists(GamePath & "filesystem") Then
            Try
                Dim DataFilesystem As FileInfo = My.Computer.FileSystem.GetFileInfo(GamePath & "filesystem")
                LabelLastChangedData.Text = DataFilesystem.LastWriteTime
            Catch
                LabelLastChangedData.Text = "ERROR: Could not get File Information"
            End Try
        End If
    End Sub
#End Region

#Region "Sub CheckGamePath"
    ''' <summary>
    ''' Every path here is built as GamePath &amp; name, so GamePath must end with the directory
    ''' separator ("\" on Windows).
    ''' GamePath must be set before the call, because EndsWith on Nothing throws.
    ''' </summary>
    Private Sub CheckGamePath()
        ' Example: "D:\Games\Race" becomes "D:\Games\Race\", and a path already ending with the
        ' separator is left unchanged.
        If Not GamePath.EndsWith(IO.Path.DirectorySeparatorChar) Then
            GamePath = GamePath & IO.Path.DirectorySeparatorChar
        End If
    End Sub
#End Region

#Region "Form1 Resize"
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only the shared field changes. The registry height is written solely in Form1_Load's
        ' first-start branch.
        AppHeight = Me.Height
    End Sub
#End Region

#Region "CheckedListBox1 Selected Index Changed"
    ''' <summary>
    ''' Enables Up and Down by the position of the selection. When more than one item exists and
    ''' nothing is selected (index -1), no branch matches and both buttons keep their state.
    ''' Example: with 3 items, index 2 equals Count - 1, so Up is enabled and Down is disabled.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        If CheckedListBox1.Items.Count = 1 Then
            ButtonUp.Enabled = False
            ButtonDown.Enabled = False
        ElseIf CheckedListBox1.SelectedIndex = 0 And CheckedListBox1.SelectedIndex < CheckedListBox1.Items.Count - 1 Then
            ButtonUp.Enabled = False
            ButtonDown.Enabled = True
        ElseIf CheckedListBox1.SelectedIndex > 0 And CheckedListBox1.SelectedIndex < CheckedListBox1.Items.Count - 1 Then
            ButtonUp.Enabled = True
            ButtonDown.Enabled = True
        ElseIf CheckedListBox1.SelectedIndex = CheckedListBox1.Items.Count - 1 Then
            ButtonUp.Enabled = True
            ButtonDown.Enabled = False
        End If
    End Sub
#End Region

#Region "Button Up Click"
    ''' <summary>
    ''' Moves the selected item up one place by removing and reinserting it. The check state is read
    ''' first because the reinserted item starts unchecked. Setting SelectedIndex raises
    ''' SelectedIndexChanged, which resets the Up and Down buttons for the new position.
    ''' </summary>
    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        Dim indexSelf As Integer = CheckedListBox1.SelectedIndex
        ' Index 0 is already at the top, and -1 means nothing is selected; both leave the list
        ' unchanged.
        If indexSelf < 1 Then Exit Sub
        Dim item As String = CheckedListBox1.Items(indexSelf).ToString()
        Dim itemchecked As Boolean = CheckedListBox1.GetItemChecked(indexSelf)
        CheckedListBox1.Items.RemoveAt(indexSelf)
        CheckedListBox1.Items.Insert(indexSelf - 1, item)
        If itemchecked Then CheckedListBox1.SetItemChecked(indexSelf - 1, True)
        CheckedListBox1.SelectedIndex = indexSelf - 1
    End Sub
#End Region

#Region "Button Down Click"
    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        Dim indexSelf As Integer = CheckedListBox1.SelectedIndex
        ' Nothing is selected, or the last item is selected and cannot move further down.
        If indexSelf < 0 Or indexSelf >= CheckedListBox1.Items.Count - 1 Then Exit Sub
        Dim item As String = CheckedListBox1.Items(indexSelf).ToString()
        Dim itemchecked As Boolean = CheckedListBox1.GetItemChecked(indexSelf)
        CheckedListBox1.Items.RemoveAt(indexSelf)
        CheckedListBox1.Items.Insert(indexSelf + 1, item)
        If itemchecked Then CheckedListBox1.SetItemChecked(indexSelf + 1, True)
        CheckedListBox1.SelectedIndex = indexSelf + 1
    End Sub
#End Region

#Region "ButtonOk Click"
    ''' <summary>
    ''' Overwrites "filesystem" with only the three base archives. The checked names, in list order,
    ''' go to "patch", led by patch1.bfs when that file exists. FilesystemBfsFiles only feeds the
    ''' confirmation message.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        If GamePathExist Then
            Dim bfsfiles As String
            ' Three names separated by CR LF, with no trailing line break, written as ASCII.
            bfsfiles = "fo2a.bfs" & Chr(13) & Chr(10) & "fo2b.bfs" & Chr(13) & Chr(10) & "fo2c.bfs"
            Try
                My.Computer.FileSystem.WriteAllText(GamePath & "filesystem", bfsfiles, False, System.Text.Encoding.ASCII)
            Catch
                MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "can't write File: " & GamePath & "filesystem .", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Dim FilesystemBfsFiles As String = ""
            Dim PatchBfsFile As String = ""
            Dim FirstBfsFile As Boolean = True

            ' When patch1.bfs exists, it is the first line of patch, and clearing FirstBfsFile
            ' prefixes the first checked name with CR LF in both strings. Example: with patch1.bfs
            ' present and a.bfs, b.bfs checked, patch becomes patch1.bfs, a.bfs and b.bfs on three
            ' lines, and the message text starts with a blank line.
            If My.Computer.FileSystem.FileExists(GamePath & "patch1.bfs") Then
                PatchBfsFile = PatchBfsFile & "patch1.bfs"
                FirstBfsFile = False
            End If

            'Write Checked Items from ChecklistBox to Filesystem and Patch textfile
            For Each item As Object In CheckedListBox1.CheckedItems
                ' CheckedItems follows the list order, so the order set with Up and Down becomes
                ' the line order in patch.
                If FirstBfsFile Then
                    FilesystemBfsFiles = FilesystemBfsFiles & item.ToString
                    PatchBfsFile = PatchBfsFile & item.ToString
                    FirstBfsFile = False
                Else
                    FilesystemBfsFiles = FilesystemBfsFiles & Chr(13) & Chr(10) & item.ToString
                    PatchBfsFile = PatchBfsFile & Chr(13) & Chr(10) & item.ToString
                End If
            Next

            'Message for Selected Bfs File
            If FilesystemBfsFiles <> "" Then
                MessageBox.Show("Selected BFS Files:" & Chr(13) & Chr(13) & FilesystemBfsFiles, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Try
                    My.Computer.FileSystem.WriteAllText(GamePath & "patch", PatchBfsFile, False, System.Text.Encoding.ASCII)
                    ToolStripStatusLabel1.Text = "File " & GamePath & "patch changed."
                Catch
                    ToolStripStatusLabel1.Text = "ERROR: can't write File " & GamePath & "patch."
                End Try
            Else
                'Message for no Selected Bfs File
                MessageBox.Show("Nothing selected.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Nothing checked: a patched game keeps a patch file holding only patch1.bfs (or
                ' an empty one if that file has gone since load). An unpatched game gets any
                ' existing patch file deleted.
                If GameIsPatched Then
                    Try
                        My.Computer.FileSystem.WriteAllText(GamePath & "patch", PatchBfsFile, False, System.Text.Encoding.ASCII)
                        ToolStripStatusLabel1.Text = "File " & GamePath & "patch changed."
                    Catch
                        ToolStripStatusLabel1.Text = "ERROR: can't write File " & GamePath & "patch."
                    End Try
                ElseIf My.Computer.FileSystem.FileExists(GamePath & "patch") Then
                    Try
                        My.Computer.FileSystem.DeleteFile(GamePath & "patch")
                        ToolStripStatusLabel1.Text = "File " & GamePath & "patch deleted."
                    Catch
                        ToolStripStatusLabel1.Text = "ERROR: can't delete File " & GamePath & "patch."
                    End Try
                Else
                    ToolStripStatusLabel1.Text = ""
                End If
            End If

            ' Only the timestamp is refreshed. The checklist and its counts stay as they are until
            ' ButtonRefresh is used.
            Call GetLastWriteTime()

        Else
            MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "FlatOut 2 Directory does not exist.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
#End Region

#Region "ButtonGame Click"
    Private Sub ButtonGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGame.Click
        ' With shell execution, the default on .NET Framework, WorkingDirectory is also where the
        ' relative FileName is looked up. The game therefore starts from GamePath with that folder
        ' as its current directory.
        If My.Computer.FileSystem.FileExists(GamePath & "flatout2.exe") Then
            Dim StartGameProcess As Process = New Process()
            StartGameProcess.StartInfo.FileName = "flatout2.exe"
            StartGameProcess.StartInfo.WorkingDirectory = GamePath
            StartGameProcess.Start()
        Else
            'flatout2.exe does not exist
            MessageBox.Show("ERROR:" & Chr(13) & Chr(13) & "can't start FlatOut 2. flatout2.exe not found in Directory: " & GamePath, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Button Quit Click"
    Private Sub ButtonQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuit.Click
        Me.Close()
    End Sub
#End Region

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        Dim UpdateUrl As String = "http://updates.example/projects/flatout2_bfs_manager/version.php?version=" & My.Application.Info.Version.ToString
        ' Opens the update page in the default handler for web addresses, with the running version
        ' appended as a query value.
        Process.Start(UpdateUrl)
    End Sub

    Private Sub ShowPatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPatchToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(GamePath & "patch") Then
            ' Notepad gets the full path, so the file opens regardless of the current directory.
            Process.Start("notepad.exe", GamePath & "patch")
        Else
            MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                            "file does not exist in FlatOut 2 Directory:" & Environment.NewLine & GamePath & "patch", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    'ShowFilesystemToolStripMenuItem
    Private Sub ShowFilesystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowFilesystemToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(GamePath & "filesystem") Then
            Process.Start("notepad.exe", GamePath & "filesystem")
        Else
            MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                            "file does not exist in FlatOut 2 Directory:" & Environment.NewLine & GamePath & "filesystem", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    'ShowReadmeToolStripMenuItem
    Private Sub ShowReadmeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowReadmeToolStripMenuItem.Click
        ' The relative name is resolved against the current directory, not necessarily the
        ' application folder.
        If My.Computer.FileSystem.FileExists(My.Application.Info.Title & " ReadMe.txt") Then
            Process.Start(My.Application.Info.Title & " ReadMe.txt")
        Else
            MessageBox.Show(My.Application.Info.Title & " ReadMe.txt does not exist in current Directory. ", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' A chosen folder is saved only if it contains the game executable; the form then closes, and
    ''' the next start reads it from AppRegFO2Path. An invalid choice still replaces GamePath and
    ''' the label for this session, disables the same controls as ControlDisable and empties the
    ''' list.
    ''' </summary>
    Private Sub GamePathToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GamePathToolStripMenuItem.Click
        If GamePathExist Then
            ' The dialog preselects the current directory only when that directory was verified at
            ' load.
            FolderBrowserDialog1.SelectedPath = GamePath
        End If
        FolderBrowserDialog1.Description = "Select your FlatOut 2 Directory" & Environment.NewLine & _
                                           "Default Install Directory: " & "C:\Program Files\Empire Interactive\FlatOut 2\" & Environment.NewLine & _
                                           "Current Directory: " & GamePath
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            GamePath = FolderBrowserDialog1.SelectedPath
            Call CheckGamePath()
            LabelGamePathData.Text = GamePath
            If My.Computer.FileSystem.FileExists(GamePath & "flatout2.exe") Then
                Try
                    My.Computer.Registry.SetValue(AppRegPath, AppRegFO2Path, GamePath)
                    MessageBox.Show("FlatOut 2 Directory saved. Program will now exit." & Environment.NewLine & _
                                    Environment.NewLine & _
                                    "Please restart Programm.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Catch
                    MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                    "can't create Registry Key: " & Environment.NewLine & _
                                    AppRegPath & "\" & AppRegFO2Path, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                                "can't locate flatout2.exe in selected Directory: " & Environment.NewLine & _
                                GamePath & Environment.NewLine & _
                                "Please select correct Directory or check if flatout2.exe exists.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ButtonOk.Enabled = False
                ButtonGame.Enabled = False
                ButtonUp.Enabled = False
                ButtonDown.Enabled = False
                ButtonSelect.Enabled = False
                ButtonDeselect.Enabled = False
                ButtonRefresh.Enabled = False
                ShowPatchToolStripMenuItem.Enabled = False
                ShowFilesystemToolStripMenuItem.Enabled = False
                CheckedListBox1.Items.Clear()
            End If
        End If
    End Sub 'GamePathToolStripMenuItem

    Private Sub ButtonSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelect.Click
        ' Checks every entry by index. With an empty list the loop runs zero times.
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub ButtonDeselect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDeselect.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Stores the choice and closes the form; Form1_Load applies it through AppLang on the next
    ''' start. A registry failure keeps the form open.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        Try
            My.Computer.Registry.SetValue(AppRegPath, AppRegLang, "EN")
            MessageBox.Show("Language changed. Program will now exit." & Environment.NewLine & _
                            Environment.NewLine & _
                            "Please restart Programm.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch
            MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                            "can't create Registry Key: " & Environment.NewLine & _
                            AppRegPath & "\" & AppRegLang, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same as EnglishToolStripMenuItem_Click but stores DE, which makes the next Form1_Load call
    ''' LangGerman.
    ''' </summary>
    Private Sub DeutschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeutschToolStripMenuItem.Click
        Try
            My.Computer.Registry.SetValue(AppRegPath, AppRegLang, "DE")
            MessageBox.Show("Language changed. Program will now exit." & Environment.NewLine & _
                            Environment.NewLine & _
                            "Please restart Programm.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch
            MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & _
                            "can't create Registry Key: " & Environment.NewLine & _
                            AppRegPath & "\" & AppRegLang, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rereads patch and the directory from disk, so any order or check changes not yet saved with
    ''' ButtonOk are discarded.
    ''' </summary>
    Private Sub ButtonRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Call GetPatchContent()
        Call GetLastWriteTime()
    End Sub

    Private Sub WindowTransparencyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowTransparencyToolStripMenuItem.Click
        ' The dialog result triggers nothing in this class.
        If WindowTransparencyDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
        End If
    End Sub
End Class
