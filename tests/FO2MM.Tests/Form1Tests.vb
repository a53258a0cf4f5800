''' <summary>
''' The program's jobs, each through Form1 as a start shows it, then the rules and error paths that
''' they rest on.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Returns the entries in display order, so a whole list can be checked with one Assert.Equal
    ''' against an array. The cast throws if an entry isn't a String.
    ''' </summary>
    Private Shared Function Items(list As CheckedListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' CheckedItems follows list order, not the order of checking, so the expected arrays are
    ''' written in list order.
    ''' </summary>
    Private Shared Function CheckedItems(list As CheckedListBox) As String()
        Return list.CheckedItems.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' fo2a.bfs is expected to stay out of the list, leaving only mod.bfs. StartCounter reads 1 and
    ''' then 2 after a second Start, so the counter is read back and incremented rather than reset.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTitleStoresSettingsAndCountsStarts()
        Using game As New TestGame("flatout2.exe", "fo2a.bfs", "mod.bfs")
            Dim form As Form1 = game.Start()
            Assert.Equal("FO2MM v1.0.0.0", form.Text)
            Assert.Equal({"mod.bfs"}, Items(form.CheckedListBox1))
            ' An empty Messages means no message box appeared during Start, so a valid folder
            ' raises no error.
            Assert.Empty(game.Messages)
            ' No height was stored beforehand, so only the type is pinned: it must be an Integer,
            ' not text.
            Assert.IsType(Of Integer)(TestGame.Stored("WindowHeight"))
            Assert.Equal("EN", TestGame.Stored("Language"))
            Assert.Equal("1.0.0.0", TestGame.Stored("Version"))
            Assert.Equal(1, TestGame.Stored("StartCounter"))
            game.Start()
            Assert.Equal(2, TestGame.Stored("StartCounter"))
        End Using
    End Sub

    <Fact>
    Public Sub StartRestoresStoredWindowHeight()
        Using game As New TestGame("flatout2.exe")
            ' The value is written before Start, so Form1's Load is what must apply it.
            Registry.SetValue(Form1.AppRegPath, "WindowHeight", 700)
            Assert.Equal(700, game.Start().Height)
        End Using
    End Sub

    <Fact>
    Public Sub StartTakesGameFolderFromUninstallKey()
        Using game As New TestGame("flatout2.exe")
            game.ClearStoredPath()
            ' ClearStoredPath leaves the uninstall key as the only source. InstallLocation is
            ' written without the trailing separator, and the assertions expect Folder, which has
            ' one, so Form1 must add it back.
            Registry.SetValue("HKEY_LOCAL_MACHINE\" & TestGame.UninstallKey, "InstallLocation", game.Folder.TrimEnd(Path.DirectorySeparatorChar))
            Dim form As Form1 = game.Start()
            Assert.Equal(game.Folder, form.LabelGamePathData.Text)
            Assert.Equal(game.Folder, TestGame.Stored("FlatOut2Path"))
            Assert.True(form.ButtonOk.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartInsideGameFolderWithoutStoredPathListsItsArchives()
        Using game As New TestGame("flatout2.exe", "fo2a.bfs", "mod.bfs")
            game.ClearStoredPath()
            ' Neither a stored path nor InstallLocation is set here, so the working directory is
            ' the only place the game can be found.
            Environment.CurrentDirectory = game.Folder
            Assert.Equal({"mod.bfs"}, Items(game.Start().CheckedListBox1))
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutGameFolderShowsErrorAndDisablesButtons()
        ' With no files there is no flatout2.exe. Single also asserts that exactly one message box
        ' was raised.
        Using game As New TestGame()
            game.ClearStoredPath()
            Dim form As Form1 = game.Start()
            Assert.Contains("FlatOut 2 Directory is not correct", game.Messages.Single())
            ' Or joins the three flags, so the assertion fails if any one button is still enabled.
            Assert.False(form.ButtonOk.Enabled Or form.ButtonGame.Enabled Or form.ButtonRefresh.Enabled)
            Assert.StartsWith("FlatOut 2 Registry Key not found", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartDetectsEveryGameVersion()
        ' Each key is the expected version label, and each value lists the files that must produce
        ' it. The 1.0 row has a v1.3 readme but no patch1.bfs, and the last row has only that
        ' readme, so a readme alone doesn't decide the version.
        Dim versions As New Dictionary(Of String, String) From {
            {"1.3", "patch1.bfs Readme_v1.3_patch.htm Readme_v1.2_patch.htm"},
            {"1.2", "patch1.bfs Readme_v1.2_patch.htm Readme_beta_patch.htm"},
            {"1.1 Beta (Patch v1.2+ is available)", "patch1.bfs Readme_beta_patch.htm"},
            {"1.1 (Patch v1.2+ is available)", "patch1.bfs fo2a.bfs"},
            {"1.0 (Patch v1.2+ is available)", "fo2a.bfs Readme_v1.3_patch.htm"},
            {"ERROR: Could not detect Version", "Readme_v1.3_patch.htm"}}
        For Each version As KeyValuePair(Of String, String) In versions
            ' Split with no arguments splits on whitespace, turning each row into file names for
            ' the folder.
            Using game As New TestGame(("flatout2.exe " & version.Value).Split())
                Assert.Equal(version.Key, game.Start().LabelGameVersionData.Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ListTakesPatchInOrderThenTheOtherArchives()
        Using game As New TestGame("flatout2.exe", "fo2a.bfs", "patch1.bfs", "a.bfs", "b.bfs", "c.bfs")
            ' Expected list c, a, b: patch1.bfs and fo2a.bfs are left out, gone.bfs is dropped
            ' because it doesn't exist, and the second c.bfs adds nothing. b.bfs exists but isn't
            ' named, so it is appended unchecked. The total of 3 counts the list entries.
            File.WriteAllText(game.Folder & "patch", String.Join(vbCrLf, "patch1.bfs", "c.bfs", "fo2a.bfs", "gone.bfs", "a.bfs", "c.bfs"))
            Dim form As Form1 = game.Start()
            Assert.Equal({"c.bfs", "a.bfs", "b.bfs"}, Items(form.CheckedListBox1))
            Assert.Equal({"c.bfs", "a.bfs"}, CheckedItems(form.CheckedListBox1))
            Assert.Equal("3", form.LabelCountTotalBfsFilesData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MoveButtonsMoveTheSelectedArchiveWithItsCheck()
        Using game As New TestGame("flatout2.exe", "a.bfs", "b.bfs")
            ' Only a.bfs is named in patch, so a starts checked and b unchecked, and the check
            ' must travel with a as it moves.
            File.WriteAllText(game.Folder & "patch", "a.bfs")
            Dim form As Form1 = game.Start()
            form.CheckedListBox1.SelectedIndex = 0
            form.ButtonDown.PerformClick()
            Assert.Equal({"b.bfs", "a.bfs"}, Items(form.CheckedListBox1))
            Assert.Equal({"a.bfs"}, CheckedItems(form.CheckedListBox1))
            form.ButtonUp.PerformClick()
            Assert.Equal({"a.bfs", "b.bfs"}, Items(form.CheckedListBox1))
            Assert.Equal({"a.bfs"}, CheckedItems(form.CheckedListBox1))
        End Using
    End Sub

    <Fact>
    Public Sub MoveButtonsAreEnabledOnlyForMovesInsideTheList()
        Using game As New TestGame("flatout2.exe", "a.bfs", "b.bfs", "c.bfs")
            Dim form As Form1 = game.Start()
            ' Selects an index and returns the two button states as {Up, Down}.
            Dim selecting = Function(index As Integer)
                                form.CheckedListBox1.SelectedIndex = index
                                Return {form.ButtonUp.Enabled, form.ButtonDown.Enabled}
                            End Function
            Assert.Equal({False, True}, selecting(0))
            Assert.Equal({True, True}, selecting(1))
            Assert.Equal({True, False}, selecting(2))
            form.CheckedListBox1.Items.RemoveAt(2)
            form.CheckedListBox1.Items.RemoveAt(1)
            ' Up is forced on first, so the final assertion proves that selecting the only entry
            ' recomputes both states instead of keeping stale ones.
            form.ButtonUp.Enabled = True
            Assert.Equal({False, False}, selecting(0))
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllAndDeselectAllCheckEveryArchive()
        Using game As New TestGame("flatout2.exe", "a.bfs", "b.bfs")
            Dim form As Form1 = game.Start()
            form.ButtonSelect.PerformClick()
            Assert.Equal(2, form.CheckedListBox1.CheckedItems.Count)
            form.ButtonDeselect.PerformClick()
            Assert.Empty(form.CheckedListBox1.CheckedItems)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyWritesFilesystemAndPatch()
        ' patch1.bfs is present, so patch is expected to start with it, followed by the list in
        ' order. filesystem must name the three fo2 archives even though none of them is in the
        ' folder.
        Using game As New TestGame("flatout2.exe", "patch1.bfs", "a.bfs", "b.bfs")
            Dim form As Form1 = game.Start()
            form.ButtonSelect.PerformClick()
            form.ButtonOk.PerformClick()
            ' Joined in displayed order with CRLF, the same separator the expected patch content
            ' uses.
            Dim archives As String = String.Join(vbCrLf, Items(form.CheckedListBox1))
            Assert.Equal("fo2a.bfs" & vbCrLf & "fo2b.bfs" & vbCrLf & "fo2c.bfs", File.ReadAllText(game.Folder & "filesystem"))
            Assert.Equal("patch1.bfs" & vbCrLf & archives, File.ReadAllText(game.Folder & "patch"))
            Assert.EndsWith(archives, game.Messages.Single())
            Assert.Equal("File " & game.Folder & "patch changed.", form.ToolStripStatusLabel1.Text)
            ' CStr formats the write time with the current culture, so the label must use the same
            ' format.
            Assert.Equal(CStr(File.GetLastWriteTime(game.Folder & "filesystem")), form.LabelLastChangedData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyWithNothingCheckedKeepsPatch1OrDeletesPatch()
        ' With patch1.bfs present, an empty selection rewrites patch to hold only patch1.bfs. The
        ' second block, with fo2a.bfs instead, expects patch to be deleted.
        Using game As New TestGame("flatout2.exe", "patch1.bfs", "a.bfs")
            File.WriteAllText(game.Folder & "patch", "a.bfs")
            Dim form As Form1 = game.Start()
            form.ButtonDeselect.PerformClick()
            form.ButtonOk.PerformClick()
            Assert.Equal("Nothing selected.", game.Messages.Single())
            Assert.Equal("patch1.bfs", File.ReadAllText(game.Folder & "patch"))
        End Using
        Using game As New TestGame("flatout2.exe", "fo2a.bfs", "a.bfs")
            File.WriteAllText(game.Folder & "patch", "a.bfs")
            Dim form As Form1 = game.Start()
            form.ButtonDeselect.PerformClick()
            form.ButtonOk.PerformClick()
            Assert.False(File.Exists(game.Folder & "patch"))
            Assert.Equal("File " & game.Folder & "patch deleted.", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReadsListAndLastChangedAgain()
        Using game As New TestGame("flatout2.exe", "a.bfs")
            Dim form As Form1 = game.Start()
            ' Both files are created after Start, so only Refresh can pick up b.bfs and the new
            ' write time.
            File.WriteAllText(game.Folder & "b.bfs", "")
            File.WriteAllText(game.Folder & "filesystem", "")
            form.ButtonRefresh.PerformClick()
            Assert.Equal(2, form.CheckedListBox1.Items.Count)
            Assert.Equal(CStr(File.GetLastWriteTime(game.Folder & "filesystem")), form.LabelLastChangedData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartGameRunsTheGameInItsFolder()
        Using game As New TestGame("flatout2.exe")
            ' The script takes the game's name and writes its working directory to started. pwd
            ' prints no trailing separator, hence the TrimEnd below.
            game.OnPath("flatout2.exe", "pwd > """ & game.Folder & "started""")
            game.Start().ButtonGame.PerformClick()
            Assert.Equal(game.Folder.TrimEnd(Path.DirectorySeparatorChar), game.WaitFor(game.Folder & "started"))
        End Using
    End Sub

    <Fact>
    Public Sub ShowFilesOpensPatchInNotepadOrReportsMissingFilesystem()
        Using game As New TestGame("flatout2.exe")
            File.WriteAllText(game.Folder & "patch", "")
            ' The script writes its first argument to opened, so the test reads the path that was
            ' handed to notepad.exe.
            game.OnPath("notepad.exe", "echo ""$1"" > """ & game.Folder & "opened""")
            Dim form As Form1 = game.Start()
            form.ShowPatchToolStripMenuItem.PerformClick()
            Assert.Equal(game.Folder & "patch", game.WaitFor(game.Folder & "opened"))
            ' No filesystem file was created, so the single message is expected to end with its
            ' path.
            form.ShowFilesystemToolStripMenuItem.PerformClick()
            Assert.EndsWith(game.Folder & "filesystem", game.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub ShowReadmeReportsMissingReadme()
        ' The readme exists beside the test binaries, so the message below must come from the
        ' changed working directory and not from a missing file.
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FO2MM ReadMe.txt")))
        Using game As New TestGame("flatout2.exe")
            Dim form As Form1 = game.Start()
            ' The directory is changed only after Start, so only the menu action sees it.
            Environment.CurrentDirectory = game.Folder
            form.ShowReadmeToolStripMenuItem.PerformClick()
            Assert.Equal("FO2MM ReadMe.txt does not exist in current Directory. ", game.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheAboutBox()
        Using game As New TestGame("flatout2.exe")
            game.Start().AboutToolStripMenuItem.PerformClick()
            ' OfType with Single also asserts that exactly one AboutBox is open.
            Assert.True(Application.OpenForms.OfType(Of AboutBox)().Single().Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingGameFolderStoresItAndCloses()
        Using game As New TestGame()
            ' chosen has no trailing separator, and the stored value is expected with one
            ' appended.
            Dim chosen As String = game.Folder & "FlatOut 2"
            Directory.CreateDirectory(chosen)
            File.WriteAllText(Path.Combine(chosen, "flatout2.exe"), "")
            Dim form As Form1 = game.Start()
            ' The answering timer clicks OK in the folder dialog, so this preset path is what the
            ' menu action receives.
            form.FolderBrowserDialog1.SelectedPath = chosen
            form.GamePathToolStripMenuItem.PerformClick()
            Assert.Equal(chosen & Path.DirectorySeparatorChar, TestGame.Stored("FlatOut2Path"))
            Assert.StartsWith("FlatOut 2 Directory saved.", game.Messages.Last())
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingFolderWithoutGameShowsErrorAndClearsList()
        Using game As New TestGame("flatout2.exe", "a.bfs")
            Dim form As Form1 = game.Start()
            ' The exe is removed after a valid start, so the folder checked through the menu is
            ' expected to fail.
            File.Delete(game.Folder & "flatout2.exe")
            form.GamePathToolStripMenuItem.PerformClick()
            Assert.Contains("can't locate flatout2.exe", game.Messages.Single())
            Assert.False(form.ButtonOk.Enabled Or form.ButtonGame.Enabled Or form.ButtonRefresh.Enabled)
            Assert.Empty(form.CheckedListBox1.Items)
        End Using
    End Sub

    <Fact>
    Public Sub DeutschIsStoredAndAppliedAtTheNextStart()
        Using game As New TestGame("flatout2.exe")
            Dim form As Form1 = game.Start()
            ' Choosing Deutsch stores DE and disposes the form. A new Start must read the language
            ' back and show German button text.
            form.DeutschToolStripMenuItem.PerformClick()
            Assert.Equal("DE", TestGame.Stored("Language"))
            Assert.True(form.IsDisposed)
            Assert.Equal("&Spiel starten", game.Start().ButtonGame.Text)
        End Using
    End Sub

    <Fact>
    Public Sub QuitClosesAndShutdownStoresHeightAsDWord()
        Using game As New TestGame("flatout2.exe")
            Dim form As Form1 = game.Start()
            form.ButtonQuit.PerformClick()
            Assert.True(form.IsDisposed)
            ' The value Start left behind is deleted first, so the assertions below can only pass
            ' if Me_Shutdown writes it itself.
            Registry.LocalMachine.OpenSubKey(TestGame.AppKey, True).DeleteValue("WindowHeight")
            ' The shutdown handler is called directly with no sender, as at application exit.
            FO2MM.My.MyProject.Application.Me_Shutdown(Nothing, EventArgs.Empty)
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(TestGame.AppKey)
                ' The value kind is checked as well, so the height must be stored as a DWord and
                ' match Form1.AppHeight.
                Assert.Equal(RegistryValueKind.DWord, key.GetValueKind("WindowHeight"))
                Assert.Equal(Form1.AppHeight, key.GetValue("WindowHeight"))
            End Using
        End Using
    End Sub

End Class
