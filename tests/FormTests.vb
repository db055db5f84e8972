''' <summary>
''' Tests frmFSD end to end through FormDriver. Each test first builds a throwaway simulator tree
''' with MakeSim. It then calls Run, and inside the steps lambda it clicks buttons and menu items,
''' queuing an answer before any action expected to raise a prompt. After Run returns, it checks the
''' files on disk and Driver.Prompts. Asserts inside the steps run on the form's thread, and Run
''' rethrows their failures to the test. Every Run rewrites the single FSD.ini beside the assembly,
''' so each Run starts from the folder it is given.
''' </summary>
Public Class FormTests
    ''' <summary>
    ''' The first section already has visual_damage=0 and the second has no visual_damage line at
    ''' all, so enabling damage must insert one. The text uses CRLF line ends and ends with one,
    ''' because File.ReadAllText comparisons are exact.
    ''' </summary>
    Private Const TwoLiveries As String = "[fltsim.0]" & vbCrLf & "title=A" & vbCrLf & "visual_damage=0" & vbCrLf & vbCrLf &
        "[fltsim.1]" & vbCrLf & "title=B" & vbCrLf & vbCrLf & "[General]" & vbCrLf & "atc_type=A" & vbCrLf
    ''' <summary>
    ''' One section already set to visual_damage=1, so enabling leaves exactly one such line and
    ''' disabling turns it to 0.
    ''' </summary>
    Private Const OneLivery As String = "[fltsim.0]" & vbCrLf & "title=C" & vbCrLf & "visual_damage=1" & vbCrLf & vbCrLf & "[General]" & vbCrLf

    ''' <summary>
    ''' A new test-class instance per test means each test gets an empty Answers queue and an empty
    ''' Prompts list.
    ''' </summary>
    Private ReadOnly Driver As New FormDriver

    <Fact>
    Public Sub StartListsTheFolderFromFsdIniAndClosingSavesIt()
        ' Charlie gets a folder without an aircraft.cfg, yet the status below expects "Aircrafts
        ' Found: 3", so that count includes it.
        Dim fsx As String = FormDriver.MakeSim("Microsoft Flight Simulator X", "simobjects/airplanes", "Alpha", TwoLiveries, "Bravo", OneLivery, "Charlie", Nothing)
        Driver.Run(fsx, Sub()
                            Assert.Equal(40, Driver.Form.Top)
                            Assert.Equal(30, Driver.Form.Left)
                            ' Sorted before comparing so the check does not depend on the order
                            ' the form lists folders in.
                            Assert.Equal({"Alpha", "Bravo", "Charlie"}, Driver.Form.lstACFolders.Items.Cast(Of String).OrderBy(Function(n) n))
                            Assert.Equal("Aircraft Folders: 3" & vbCrLf & "Aircrafts Found: 3", Driver.Form.lblStatus.Text)
                            ' Run closes the form in its Finally block, and the next assert
                            ' expects the ini to hold 50, so closing must write the current
                            ' position and folder.
                            Driver.Form.Top = 50
                        End Sub)
        ' Trim tolerates padding around the saved values.
        Assert.Equal({"50", "30", fsx}, File.ReadAllLines(Driver.IniFile).Select(Function(line) line.Trim()))

        ' A second Run with a fresh ini must list only the new folder's two aircraft, not the
        ' earlier ones.
        Dim other As String = FormDriver.MakeSim("Sim", "Aircraft", "Delta", OneLivery, "Echo", OneLivery)
        Driver.Run(other, Sub()
                              Assert.Equal(2, Driver.Form.lstACFolders.Items.Count)
                              Assert.Equal("Aircraft Folders: 2" & vbCrLf & "Aircrafts Found: 2", Driver.Form.lblStatus.Text)
                          End Sub)
    End Sub

    ''' <summary>
    ''' Only valid for sims made with the "Aircraft" layout; file names the config or one of its
    ''' backups.
    ''' </summary>
    Private Shared Function Cfg(sim As String, name As String, Optional file As String = "aircraft.cfg") As String
        Return Path.Combine(sim, "Aircraft", name, file)
    End Function

    <Fact>
    Public Sub SelectFsFolderListsTheChosenFolderAndClearsTheEditor()
        Dim first As String = FormDriver.MakeSim("First", "Aircraft", "Alpha", TwoLiveries)
        Dim second As String = FormDriver.MakeSim("Second", "Aircraft", "Bravo", OneLivery, "Charlie", OneLivery)
        ' This folder has only an "Other" layout folder, so choosing it must raise "FSDamage
        ' Error".
        Dim noAircraft As String = FormDriver.MakeSim("Empty", "Other", "Delta", OneLivery)
        Driver.Run(first, Sub()
                              Driver.SelectAircraft("Alpha")
                              ' Loads the editor first so the asserts after the folder change can
                              ' show it was emptied.
                              Driver.Form.ViewcfgFileToolStripMenuItem.PerformClick()
                              ' Queued before the click because PerformClick blocks in the modal
                              ' folder dialog. The timer keeps ticking on this thread, sees a path
                              ' containing a separator, sets it as the dialog's SelectedPath and
                              ' clicks OK.
                              Driver.Answers.Enqueue(second)
                              Driver.Form.cmdFSFolder.PerformClick()
                              Assert.Equal({"Bravo", "Charlie"}, Driver.Form.lstACFolders.Items.Cast(Of String).OrderBy(Function(n) n))
                              Assert.Equal("Aircraft Folders: 2" & vbCrLf & "Aircrafts Found: 2", Driver.Form.lblStatus.Text)
                              Assert.Equal("", Driver.Form.txtACConfig.Text)
                              Assert.Equal("", Driver.Form.lblCurrentcfg.Text)
                              Driver.Answers.Enqueue(noAircraft)
                              ' A second answer for the error message shown after the empty folder
                              ' is chosen; Prompts.Last then holds its caption.
                              Driver.Answers.Enqueue("OK")
                              Driver.Form.cmdFSFolder.PerformClick()
                          End Sub)
        Assert.Equal("FSDamage Error", Driver.Prompts.Last())
    End Sub

    <Fact>
    Public Sub BackupAllKeepsOrOverwritesBackupsAndNeverTheOriginal()
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", OneLivery, "Charlie", Nothing)
        ' A backup that already exists, so the first backup-all must ask before overwriting.
        File.WriteAllText(Cfg(sim, "Bravo", "aircraft.bak"), "old")
        Driver.Run(sim, Sub()
                            ' Only Bravo has a backup, so one "No" keeps it while Alpha gets a new
                            ' .bak and .original_cfg.
                            Driver.Answers.Enqueue("No")
                            Driver.Form.cmdBUallCfg.PerformClick()
                            Assert.Equal(TwoLiveries, File.ReadAllText(Cfg(sim, "Alpha", "aircraft.bak")))
                            Assert.Equal(TwoLiveries, File.ReadAllText(Cfg(sim, "Alpha", "aircraft.original_cfg")))
                            Assert.Equal("old", File.ReadAllText(Cfg(sim, "Bravo", "aircraft.bak")))
                            File.WriteAllText(Cfg(sim, "Alpha"), OneLivery)
                            Driver.Answers.Enqueue("Yes")
                            ' Both Alpha and Bravo now have backups, yet only two prompts are
                            ' expected in total, so one question per click covers every folder.
                            ' "Yes" overwrites both .bak files while .original_cfg keeps the first
                            ' content.
                            Driver.Form.cmdBUallCfg.PerformClick()
                        End Sub)
        Assert.Equal(OneLivery, File.ReadAllText(Cfg(sim, "Alpha", "aircraft.bak")))
        Assert.Equal(TwoLiveries, File.ReadAllText(Cfg(sim, "Alpha", "aircraft.original_cfg")))
        Assert.Equal(OneLivery, File.ReadAllText(Cfg(sim, "Bravo", "aircraft.bak")))
        Assert.False(File.Exists(Cfg(sim, "Charlie", "aircraft.bak")))
        ' The caption is matched exactly as the form spells it.
        Assert.Equal({"Overwrite Bacup?", "Overwrite Bacup?"}, Driver.Prompts)
    End Sub

    <Fact>
    Public Sub RestoreAllCopiesEachBackupOverItsConfig()
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", OneLivery)
        File.WriteAllText(Cfg(sim, "Alpha", "aircraft.bak"), "backup")
        ' Only Alpha has a backup, so only Alpha's config changes and Bravo's stays OneLivery.
        Driver.Run(sim, Sub() Driver.Form.cmdRestorecfg.PerformClick())
        Assert.Equal("backup", File.ReadAllText(Cfg(sim, "Alpha")))
        Assert.Equal(OneLivery, File.ReadAllText(Cfg(sim, "Bravo")))
        ' On a first run no aircraft folder has been listed yet.
        Driver.Run("", Sub() Driver.Form.cmdRestorecfg.PerformClick())
    End Sub

    ''' <summary>
    ''' Counts exact whole-line matches, so a line with extra spaces or other text is not counted.
    ''' </summary>
    Private Shared Function CountLines(file As String, text As String) As Integer
        Return IO.File.ReadAllLines(file).Count(Function(line) line = text)
    End Function

    <Fact>
    Public Sub EnableAndDisableDamageForAllAircraft()
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", OneLivery, "Charlie", Nothing)
        Driver.Run(sim, Sub()
                            Driver.Form.cmdEnableDamage.PerformClick()
                            Dim alpha As String() = File.ReadAllLines(Cfg(sim, "Alpha"))
                            ' The missing line for fltsim.1 is inserted after its title, before
                            ' the blank line, and the existing 0 becomes 1.
                            Assert.Equal({"[fltsim.0]", "title=A", "visual_damage=1", "", "[fltsim.1]", "title=B", "visual_damage=1", "", "[General]", "atc_type=A"}, alpha)
                            Assert.Equal(1, CountLines(Cfg(sim, "Bravo"), "visual_damage=1"))
                            ' A right-button mouse-up (one click at 5,5) switches the button into
                            ' disable mode, as its new text shows.
                            FormDriver.Raise(Driver.Form.cmdEnableDamage, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                            Assert.Equal("Disable Damage (All)", Driver.Form.cmdEnableDamage.Text)
                            Driver.Form.cmdEnableDamage.PerformClick()
                        End Sub)
        Assert.Equal(2, CountLines(Cfg(sim, "Alpha"), "visual_damage=0"))
        Assert.Equal(0, CountLines(Cfg(sim, "Alpha"), "visual_damage=1"))
        Assert.Equal(1, CountLines(Cfg(sim, "Bravo"), "visual_damage=0"))
        ' Charlie's missing config is skipped with no prompt in either pass.
        Assert.Empty(Driver.Prompts)
        ' With no folder loaded, the click must not throw, since Run would rethrow any exception.
        Driver.Run("", Sub() Driver.Form.cmdEnableDamage.PerformClick())
    End Sub

    <Fact>
    Public Sub MenuDamageChangesOnlyTheSelectedAircraftAndReloadsTheEditor()
        ' Bravo gets the same content as Alpha so the check after Run can prove it was left
        ' untouched.
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", TwoLiveries, "Charlie", Nothing)
        Driver.Run(sim, Sub()
                            Driver.SelectAircraft("Alpha")
                            ' The editor is loaded first so the next asserts can show the menu
                            ' reloads it after writing the file.
                            Driver.Form.ViewcfgFileToolStripMenuItem.PerformClick()
                            Driver.Form.EnableACVisualDamageToolStripMenuItem.PerformClick()
                            Assert.Equal(2, CountLines(Cfg(sim, "Alpha"), "visual_damage=1"))
                            Assert.Equal(File.ReadAllText(Cfg(sim, "Alpha")), Driver.Form.txtACConfig.Text)
                            Driver.Form.DisableVisualDamageToolStripMenuItem.PerformClick()
                            Assert.Equal(2, CountLines(Cfg(sim, "Alpha"), "visual_damage=0"))
                            Assert.Contains("visual_damage=0", Driver.Form.txtACConfig.Text)
                            Assert.DoesNotContain("visual_damage=1", Driver.Form.txtACConfig.Text)
                            Driver.SelectAircraft("Charlie")
                            Driver.Answers.Enqueue("OK")
                            ' Charlie has no config, so the menu shows "Config file error" and
                            ' must not create the file.
                            Driver.Form.EnableACVisualDamageToolStripMenuItem.PerformClick()
                        End Sub)
        Assert.Equal(TwoLiveries, File.ReadAllText(Cfg(sim, "Bravo")))
        Assert.False(File.Exists(Cfg(sim, "Charlie")))
        Assert.Equal({"Config file error"}, Driver.Prompts)
    End Sub

    <Fact>
    Public Sub MenuBackupAndRestoreOfTheSelectedAircraft()
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", OneLivery, "Charlie", Nothing)
        ' This old backup is overwritten by the menu backup without any prompt, since Prompts
        ' lists no overwrite question.
        File.WriteAllText(Cfg(sim, "Alpha", "aircraft.bak"), "old")
        Driver.Run(sim, Sub()
                            Driver.SelectAircraft("Alpha")
                            Driver.Form.BackupcfgFileToolStripMenuItem.PerformClick()
                            Assert.Equal(TwoLiveries, File.ReadAllText(Cfg(sim, "Alpha", "aircraft.bak")))
                            File.WriteAllText(Cfg(sim, "Alpha"), "edited")
                            Driver.Form.RestorecfgFileToolStripMenuItem.PerformClick()
                            Assert.Equal(TwoLiveries, File.ReadAllText(Cfg(sim, "Alpha")))
                            Driver.SelectAircraft("Bravo")
                            ' Bravo has no backup, so restore shows "View backup Error"; answering
                            ' "No" leaves its config as it was and creates no .bak.
                            Driver.Answers.Enqueue("No")
                            Driver.Form.RestorecfgFileToolStripMenuItem.PerformClick()
                            Driver.SelectAircraft("Charlie")
                            Driver.Answers.Enqueue("OK")
                            Driver.Form.RestorecfgFileToolStripMenuItem.PerformClick()
                        End Sub)
        Assert.False(File.Exists(Cfg(sim, "Bravo", "aircraft.bak")))
        Assert.Equal(OneLivery, File.ReadAllText(Cfg(sim, "Bravo")))
        Assert.Equal({"View backup Error", "Config file error"}, Driver.Prompts)
    End Sub

    <Fact>
    Public Sub EditorShowsSavesAndClearsTheFile()
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", OneLivery)
        File.WriteAllText(Cfg(sim, "Bravo", "aircraft.bak"), "backup")
        Driver.Run(sim, Sub()
                            Driver.SelectAircraft("Alpha")
                            Driver.Form.ViewcfgFileToolStripMenuItem.PerformClick()
                            Assert.Equal(TwoLiveries, Driver.Form.txtACConfig.Text)
                            ' The label shows the aircraft folder and file joined with a
                            ' backslash, whatever the platform's separator.
                            Assert.Equal("Alpha\aircraft.cfg", Driver.Form.lblCurrentcfg.Text)
                            Assert.False(Driver.Form.cmdSaveChanges.Visible)
                            Driver.Form.txtACConfig.Text = "edited"
                            ' The save button appears only once the text differs from what was
                            ' loaded.
                            Assert.True(Driver.Form.cmdSaveChanges.Visible)
                            Driver.Form.cmdSaveChanges.PerformClick()
                            Assert.Equal("edited", File.ReadAllText(Cfg(sim, "Alpha")))
                            Driver.SelectAircraft("Bravo")
                            ' Double-clicking the list loads the selected aircraft's config as the
                            ' View menu does.
                            FormDriver.Raise(Driver.Form.lstACFolders, "OnDoubleClick", EventArgs.Empty)
                            Assert.Equal(OneLivery, Driver.Form.txtACConfig.Text)
                            Driver.Form.ViewConfigbakFileToolStripMenuItem.PerformClick()
                            Assert.Equal("backup", Driver.Form.txtACConfig.Text)
                            Assert.Equal("Bravo\aircraft.bak", Driver.Form.lblCurrentcfg.Text)
                            Driver.Form.txtACConfig.Text = "not saved"
                            ' Clear drops the unsaved edit, and the check after Run shows the
                            ' backup file kept its content.
                            Driver.Form.cmdClear.PerformClick()
                            Assert.Equal("", Driver.Form.txtACConfig.Text)
                            Assert.Equal("", Driver.Form.lblCurrentcfg.Text)
                            Driver.Form.txtACConfig.Text = "typed after Clear"
                            ' With nothing loaded after Clear, typing does not bring back the save
                            ' button.
                            Assert.False(Driver.Form.cmdSaveChanges.Visible)
                        End Sub)
        Assert.Equal("backup", File.ReadAllText(Cfg(sim, "Bravo", "aircraft.bak")))
    End Sub

    <Fact>
    Public Sub OpenFolderStartsExplorerWithTheFolder()
        ' Bravo has no config, so only Alpha's folder is opened here.
        Dim sim As String = FormDriver.MakeSim("Sim", "Aircraft", "Alpha", TwoLiveries, "Bravo", Nothing)
        ' Runs the stand-in in stubs/ as explorer.exe, its output kept in a log.
        Dim bin As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim log As String = Path.Combine(bin, "explorer.log")
        ' The program in stubs/ is looked up four folders above the test assembly's folder.
        Dim stub As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(FormTests).Assembly.Location), "../../../../stubs/explorer.exe"))
        Directory.CreateDirectory(bin)
        ' A shell script named explorer.exe hands its arguments unchanged to the stubs program and
        ' appends that program's output to the log; single quotes keep paths with spaces intact.
        File.WriteAllText(Path.Combine(bin, "explorer.exe"), "#!/bin/sh" & vbLf & "exec '" & stub & "' ""$@"" >>'" & log & "'" & vbLf)
        ' Needs the chmod tool, and the script needs /bin/sh, so this test expects a Unix-like
        ' system.
        Process.Start("chmod", "+x " & Path.Combine(bin, "explorer.exe")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Prepending the folder to the colon-separated PATH makes a lookup of explorer.exe find
        ' the script first.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            Driver.Run(sim, Sub()
                                Driver.SelectAircraft("Alpha")
                                Driver.Form.OpenFolderToolStripMenuItem.PerformClick()
                                ' The first open writes three log lines: the folder path with a
                                ' trailing "/", and a third line ending in " aircraft.cfg".
                                WaitForLines(log, 3)
                                ' Clicking the folder label opens the layout folder, which adds
                                ' three more lines.
                                FormDriver.Raise(Driver.Form.lblSelectedFSFolder, "OnClick", EventArgs.Empty)
                                WaitForLines(log, 6)
                            End Sub)
        Finally
            ' Restores PATH even when the test fails, so later tests do not resolve explorer.exe
            ' to the script.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
        Dim lines As String() = File.ReadAllLines(log)
        Assert.Equal("explorer.exe: " & Path.Combine(sim, "Aircraft", "Alpha") & "/", lines(0))
        Assert.EndsWith(" aircraft.cfg", lines(2))
        Assert.Equal("explorer.exe: " & Path.Combine(sim, "Aircraft") & "/", lines(3))
    End Sub

    ''' <summary>
    ''' Polls while pumping messages so the form stays responsive. After ten seconds it returns
    ''' without failing, leaving the log asserts to report the problem.
    ''' </summary>
    Private Shared Sub WaitForLines(file As String, count As Integer)
        Dim deadline As Date = Now.AddSeconds(10)
        ' AndAlso keeps ReadAllLines from running before the file exists.
        Do Until (IO.File.Exists(file) AndAlso IO.File.ReadAllLines(file).Length >= count) Or Now > deadline
            Application.DoEvents()
        Loop
    End Sub
End Class
