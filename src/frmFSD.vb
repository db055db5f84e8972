' Windows form that lists the aircraft subfolders under a chosen simulator folder, counts the
' sections in each aircraft.cfg, and backs up, restores, views, edits and switches visual damage
' settings in those files. On load the last window position and simulator folder are read from an
' ini file beside the executable, and the aircraft folder is derived from the simulator folder.
' Once the form is shown, the subfolders are scanned into ACFolders in the same order as the list
' box rows, so SelectedIndex indexes that array directly. Bulk buttons loop over ACFolders, while
' context menu items act on the selected row. Long operations are bracketed by PlzWait and Done,
' which each pause about a second while still pumping window events.
Option Explicit On

Public Class frmFSD
    ''' <summary>
    ''' Ends with a backslash so that file names can be appended directly, as IniFile does.
    ''' </summary>
    Dim AppPath As String = My.Application.Info.DirectoryPath & "\"
    Dim IniFile As String = AppPath & "FSD.ini"
    Dim ACConfig As String
    Dim FSFolder, ACFolder As String
    ''' <summary>
    ''' Starts as an empty array, so the bulk loops run zero times until a folder has been scanned.
    ''' </summary>
    Dim ACFolders() As String = {}
    ''' <summary>
    ''' Shared For Each control variable for several handlers; it holds the last folder visited
    ''' after a loop.
    ''' </summary>
    Dim SubFolder As String
    ''' <summary>
    ''' Running total of "[fltsim." lines across every scanned aircraft.cfg, reset at the start of
    ''' each scan.
    ''' </summary>
    Dim ACCount As Integer
    Dim FSDTop, FSDLeft As Integer

    Private Sub frmFSD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Loadini()
        ' InStr returns 0 when the text is absent and a position otherwise, so the match is
        ' case-insensitive. A matching path uses the simobjects\airplanes layout, and any other
        ' path uses an Aircraft subfolder.
        If InStr(LCase(FSFolder), "flight simulator x") Then
            ACFolder = FSFolder & "\simobjects\airplanes"
        Else
            ACFolder = FSFolder & "\Aircraft"
        End If
    End Sub

    Private Sub frmFSD_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The scan runs here, after the form is on screen, so the wait label and status counts are
        ' visible while it runs. A missing folder leaves the list empty.
        If My.Computer.FileSystem.DirectoryExists(ACFolder) Then
            lblSelectedFSFolder.Text = "Selected Aircraft Folder: " & ACFolder
            GetACFolders()
        End If
    End Sub

    Private Sub cmdFSFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFSFolder.Click
        ' The dialog result is not checked; FSFolder takes whatever SelectedPath holds once the
        ' dialog closes.
        fbdFSFolder.SelectedPath = FSFolder
        fbdFSFolder.ShowDialog()
        FSFolder = fbdFSFolder.SelectedPath
        ' The editor is cleared because a loaded file may belong to the previous folder.
        txtACConfig.Text = ""
        lblCurrentcfg.Text = ""
        cmdClear.Visible = False
        cmdSaveChanges.Visible = False
        If InStr(LCase(FSFolder), "flight simulator x") Then
            ACFolder = FSFolder & "\simobjects\airplanes"
        Else
            ACFolder = FSFolder & "\Aircraft"
        End If
        If My.Computer.FileSystem.DirectoryExists(ACFolder) = False Then
            MsgBox("Aircraft folder not found!", , "FSDamage Error")
        Else
            lblSelectedFSFolder.Text = "Selected Aircraft Folder: " & ACFolder
            GetACFolders()
        End If
    End Sub

    Private Sub cmdBUallCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBUallCfg.Click
        Dim Overwrite As Boolean
        On Error GoTo Err
        If MsgBox("Do you want to overwite previous backup files?", MsgBoxStyle.YesNo, "Overwrite Bacup?") = MsgBoxResult.Yes Then
            Overwrite = True
        Else
            Overwrite = False
        End If
        PlzWait()
        For Each SubFolder In ACFolders
            If My.Computer.FileSystem.FileExists(SubFolder & "\aircraft.cfg") = True Then
                ' aircraft.original_cfg is created only when neither backup exists, so it keeps
                ' the config as it was at the first backup and is never replaced afterwards.
                If My.Computer.FileSystem.FileExists(SubFolder & "\aircraft.bak") = False And My.Computer.FileSystem.FileExists(SubFolder & "\aircraft.original_cfg") = False Then
                    My.Computer.FileSystem.CopyFile(SubFolder & "\aircraft.cfg", SubFolder & "\aircraft.original_cfg", False)
                End If
                ' When Overwrite is False and aircraft.bak already exists, CopyFile raises an
                ' error. The handler below resumes at the next statement, so the loop continues
                ' with the remaining folders.
                My.Computer.FileSystem.CopyFile(SubFolder & "\aircraft.cfg", SubFolder & "\aircraft.bak", Overwrite)
            End If
        Next
        Done()
        Exit Sub
Err:
        ' Error number 57 is resumed silently; any other error is shown and then resumed, so one
        ' bad folder does not stop the run.
        If Err.Number = 57 Then Resume Next
        MsgBox(Err.Description, , "Backup Error")
        Resume Next
    End Sub

    Private Sub cmdRestorecfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorecfg.Click
        PlzWait()
        ' Folders without aircraft.bak are skipped, and an existing aircraft.cfg is overwritten
        ' without asking.
        For Each SubFolder In ACFolders
            If My.Computer.FileSystem.FileExists(SubFolder & "\aircraft.bak") = True Then
                My.Computer.FileSystem.CopyFile(SubFolder & "\aircraft.bak", SubFolder & "\aircraft.cfg", True)
            End If
        Next
        Done()
    End Sub

    Private Sub cmdEnableDamage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdEnableDamage.MouseUp
        ' A right-click only flips the caption. The Click handler reads this caption to choose
        ' between enabling and disabling.
        If e.Button = MouseButtons.Right Then
            If cmdEnableDamage.Text = "Enable Damage (All)" Then
                cmdEnableDamage.Text = "Disable Damage (All)"
            Else
                cmdEnableDamage.Text = "Enable Damage (All)"
            End If
        End If
    End Sub

    Private Sub cmdEnableDamage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnableDamage.Click
        PlzWait()
        For Each SubFolder In ACFolders
            If My.Computer.FileSystem.FileExists(SubFolder & "\aircraft.cfg") = True Then
                If cmdEnableDamage.Text = "Disable Damage (All)" Then
                    DisableDamage(SubFolder & "\aircraft.cfg")
                Else
                    EnableDamage(SubFolder & "\aircraft.cfg")
                End If
            End If
        Next
        Done()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtACConfig.Text = ""
        lblCurrentcfg.Text = ""
        cmdSaveChanges.Visible = False
        cmdClear.Visible = False
    End Sub

    Private Sub cmdSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveChanges.Click
        ' ACConfig is the last file passed to LoadlstCfgVE. After "view backup" that file is
        ' aircraft.bak, so the save goes there rather than to aircraft.cfg.
        My.Computer.FileSystem.WriteAllText(ACConfig, txtACConfig.Text, False)
        cmdSaveChanges.Visible = False
    End Sub

    Private Sub lblSelectedFSFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelectedFSFolder.Click
        ' The folder path is recovered by stripping the label prefix that the form adds when it
        ' sets the label.
        Shell("explorer.exe " & Replace(lblSelectedFSFolder.Text, "Selected Aircraft Folder: ", "") & "\", AppWinStyle.NormalFocus)
    End Sub

    Private Sub lnkSYNOFENSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSYNOFENSite.LinkClicked
        Process.Start("www.sampletools.example")
    End Sub

    Private Sub lnkSYNOFENEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSYNOFENEmail.LinkClicked
        Process.Start("Mailto:support@sampletools.example?subject=FS Damage ver 2.0.0")
    End Sub

    Private Sub lstACFolders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstACFolders.DoubleClick
        ' The -1 check stops a double-click on empty space from indexing ACFolders with -1.
        If lstACFolders.SelectedIndex <> -1 Then ViewcfgFileToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub lstACFolders_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstACFolders.MouseUp
        ' The context menu is suppressed when no row is selected, because every menu item indexes
        ' ACFolders by SelectedIndex.
        If e.Button = MouseButtons.Right And lstACFolders.SelectedItems.Count = 0 Then cmsACFolder.Hide()
    End Sub

    Private Sub ViewcfgFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewcfgFileToolStripMenuItem.Click
        ' The row index matches the ACFolders index because GetACFolders adds rows in array order.
        If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg") Then
            LoadlstCfgVE(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg")
        Else
            MsgBox("Aircraft.cfg file for" & ControlChars.NewLine & ACFolders(lstACFolders.SelectedIndex) & ControlChars.NewLine & "was not found.", , "Config file error")
        End If
    End Sub

    Private Sub BackupcfgFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupcfgFileToolStripMenuItem.Click
        PlzWait()
        If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg") Then
            ' The same first-backup rule as the bulk backup applies, but here aircraft.bak is
            ' overwritten every time.
            If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak") = False And My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.original_cfg") = False Then
                My.Computer.FileSystem.CopyFile(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg", ACFolders(lstACFolders.SelectedIndex) & "\aircraft.original_cfg", True)
            End If
            My.Computer.FileSystem.CopyFile(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg", ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak", True)
        End If
        Done()
    End Sub

    Private Sub RestorecfgFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestorecfgFileToolStripMenuItem.Click
        ' There are three cases. An existing .bak is copied back over the cfg. A missing cfg gets
        ' an error message. A cfg without a .bak offers to create the .bak, and nothing is
        ' restored in that case.
        If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak") Then
            PlzWait()
            My.Computer.FileSystem.CopyFile(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak", ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg", True)
        ElseIf My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg") = False Then
            MsgBox("Aircraft.cfg file for" & ControlChars.NewLine & ACFolders(lstACFolders.SelectedIndex) & ControlChars.NewLine & "was not found.", , "Config file error")
            Exit Sub
        Else
            If MsgBox("No aircraft.bak file found for" & ControlChars.NewLine & My.Computer.FileSystem.GetName(ACFolders(lstACFolders.SelectedIndex)) & " aircraft." & ControlChars.NewLine & "Would you like to create one?", MsgBoxStyle.YesNo, "View backup Error") = MsgBoxResult.Yes Then
                My.Computer.FileSystem.CopyFile(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg", ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak", True)
            Else
                Exit Sub
            End If
        End If
        ' The editor is reloaded when it shows this folder's cfg. Paths are compared in lower case
        ' so that differences in letter case still match.
        If lblCurrentcfg.Text <> "" And LCase(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg") = LCase(ACConfig) Then ViewcfgFileToolStripMenuItem_Click(sender, e)
        Done()
    End Sub

    Private Sub EnableACVisualDamageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableACVisualDamageToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg") Then
            PlzWait()
            EnableDamage(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg")
        Else
            MsgBox("Aircraft.cfg file for" & ControlChars.NewLine & ACFolders(lstACFolders.SelectedIndex) & ControlChars.NewLine & "was not found.", , "Config file error")
            Exit Sub
        End If
        Done()
    End Sub

    Private Sub ViewConfigbakFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewConfigbakFileToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak") = True Then
            LoadlstCfgVE(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.bak")
        Else
            MsgBox("aircraft.bak for this aircraft" & ControlChars.NewLine & "does not exist.", , "Backup File Error")
        End If
    End Sub

    Private Sub OpenFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderToolStripMenuItem.Click
        Shell("explorer.exe " & ACFolders(lstACFolders.SelectedIndex) & "\", AppWinStyle.NormalFocus)
    End Sub

    Private Sub DisableVisualDamageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableVisualDamageToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg") Then
            PlzWait()
            DisableDamage(ACFolders(lstACFolders.SelectedIndex) & "\aircraft.cfg")
        Else
            MsgBox("Aircraft.cfg file for" & ControlChars.NewLine & ACFolders(lstACFolders.SelectedIndex) & ControlChars.NewLine & "was not found.", , "Config file error")
            Exit Sub
        End If
        Done()
    End Sub


    Private Sub txtACConfig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtACConfig.TextChanged
        ' This also fires when a file is loaded, which is why LoadlstCfgVE hides the button again.
        ' With no file loaded or after Clear the label is empty, so there is nothing to save to.
        cmdSaveChanges.Visible = lblCurrentcfg.Text <> ""
    End Sub

    Private Sub frmFSD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveIni()
    End Sub

    Sub Loadini()
        '==================== IniFile Data ==========================
        'FSDTop = Top position of main form
        'FSDleft = Left possition of main form
        '---------------------------------------
        If My.Computer.FileSystem.FileExists(IniFile) Then
            ' The file has three lines in order: top, left, simulator folder. Missing lines leave
            ' the defaults (0, 0 and an unset folder), and Val turns non-numeric text into 0.
            FileOpen(1, IniFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            If EOF(1) = False Then FSDTop = Val(LineInput(1))
            If EOF(1) = False Then FSDLeft = Val(LineInput(1))
            If EOF(1) = False Then FSFolder = LineInput(1)
            FileClose(1)
        End If
        ' These are applied even when no ini file exists, which places the form at 0,0.
        Top = FSDTop
        Left = FSDLeft
    End Sub

    Sub SaveIni()
        ' The file is rewritten on each close, in the same line order that Loadini reads.
        FileOpen(1, IniFile, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        PrintLine(1, Top)
        PrintLine(1, Left)
        PrintLine(1, FSFolder)
        FileClose(1)
    End Sub

    Sub LoadlstCfgVE(ByVal ACfile As String)
 
        txtACConfig.Text = My.Computer.FileSystem.ReadAllText(ACfile)
        cmdClear.Visible = True
        ' Holds "folder\file". While it is set, EnableDamage, DisableDamage and the restore menu
        ' reload the editor when the file they change is ACConfig.
        lblCurrentcfg.Text = My.Computer.FileSystem.GetName(My.Computer.FileSystem.GetParentPath(ACfile)) & "\" & My.Computer.FileSystem.GetName(ACfile)
        ' Stored after the label so that EnableDamage, DisableDamage and the restore menu can
        ' compare against this exact path.
        ACConfig = ACfile
        cmdSaveChanges.Visible = False
    End Sub

    Sub GetACFolders()
        ACCount = 0
        ' GetDirectories fails on a missing folder; both callers check DirectoryExists first.
        ACFolders = IO.Directory.GetDirectories(ACFolder)
        PlzWait()
        ' UBound + 1 is the folder count, for example 0 for an empty array, where UBound is -1.
        lblStatus.Text = "Aircrafts Found: " & (UBound(ACFolders) + 1) & ControlChars.NewLine & "Liverlies: " & ACCount
        lstACFolders.Items.Clear()
        For Each SubFolder In ACFolders
            lstACFolders.Items.Add(My.Computer.FileSystem.GetName(SubFolder))
            GetLiverlies(SubFolder)
        Next
        Done()
        ' The final label replaces the interim text that was shown during the scan.
        lblStatus.Text = "Aircraft Folders: " & (UBound(ACFolders) + 1) & ControlChars.NewLine & "Aircrafts Found: " & ACCount
    End Sub

    Sub GetLiverlies(ByVal AC As String)
        AC = AC & "\aircraft.cfg"
        If My.Computer.FileSystem.FileExists(AC) Then
            ' File number 2 is used here, while the other file routines use number 1.
            FileOpen(2, AC, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            Do While EOF(2) = False
                ' Each line containing "[fltsim." anywhere adds one. For example, a cfg with
                ' sections 0, 1 and 2 adds 3.
                If InStr(LCase(LineInput(2)), "[fltsim.") <> 0 Then
                    ACCount += 1
                    lblStatus.Text = "Aircraft Folders: " & (UBound(ACFolders) + 1) & ControlChars.NewLine & "Aircrafts Found: " & ACCount
                End If
            Loop
            FileClose(2)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the file so that each [fltsim.N] section carries visual_damage=1. Lines are
    ''' buffered in lstCfgTmp and then written back. SectionIndex is nonzero while the most recent
    ''' fltsim section still lacks the setting; only its zero or nonzero state is used.
    ''' </summary>
    Sub EnableDamage(ByVal ConfigFile As String)
        lstCfgTmp.Items.Clear()
        Dim SectionIndex As Integer = 0
        Dim VDFlag As Boolean = False
        FileOpen(1, ConfigFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        Do While EOF(1) = False
            Dim TmpLine As String = LineInput(1)
            ' Any line containing visual_damage=0 is dropped rather than rewritten.
            If InStr(LCase(TmpLine), "visual_damage=0") <> 0 Then
            Else
                lstCfgTmp.Items.Add(TmpLine)
                If InStr(TmpLine, "[") <> 0 Then
                    If SectionIndex <> 0 And VDFlag = False Then
                        ' The insert goes before the last two buffered items. For example, with
                        ' [fltsim.0], title=A, a blank line and [general], Count is 4, so the
                        ' setting lands at index 2, after title=A and before the blank line.
                        lstCfgTmp.Items.Insert(lstCfgTmp.Items.Count - 2, "visual_damage=1")
                        SectionIndex = 0
                    End If
                    If InStr(LCase(TmpLine), "[fltsim.") <> 0 Then
                        ' Any header line also clears the pending state above, so only a following
                        ' fltsim header starts a new pending section.
                        SectionIndex = lstCfgTmp.Items.Count
                        VDFlag = False
                    End If
                Else
                    ' An existing visual_damage=1 marks the current section as done, so no second
                    ' copy is inserted.
                    If InStr(LCase(TmpLine), "visual_damage=1") <> 0 Then
                        VDFlag = True
                        SectionIndex = 0
                    End If
                End If
            End If
        Loop
        FileClose(1)
        ' The whole file is replaced from the buffer, and each line is written with a CR LF
        ' ending.
        FileOpen(1, ConfigFile, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        Dim ListIndex As Integer
        For ListIndex = 0 To lstCfgTmp.Items.Count - 1
            Print(1, lstCfgTmp.Items(ListIndex) & ControlChars.NewLine)
        Next
        FileClose(1)
        ' If the editor shows this file, it is reloaded so that it reflects the rewrite.
        If lblCurrentcfg.Text <> "" And LCase(ConfigFile) = LCase(ACConfig) Then LoadlstCfgVE(ConfigFile)
    End Sub

    Sub DisableDamage(ByVal ConfigFile As String)
        lstCfgTmp.Items.Clear()
        FileOpen(1, ConfigFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        Do While EOF(1) = False
            Dim TmpLine As String = LineInput(1)
            ' The match ignores case, and the whole line is replaced. For example,
            ' "Visual_Damage=1 ;note" becomes "visual_damage=0".
            If InStr(LCase(TmpLine), "visual_damage=1") <> 0 Then
                TmpLine = "visual_damage=0"
            End If
            lstCfgTmp.Items.Add(TmpLine)
        Loop
        FileClose(1)
        FileOpen(1, ConfigFile, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        Dim ListIndex As Integer
        For ListIndex = 0 To lstCfgTmp.Items.Count - 1
            Print(1, lstCfgTmp.Items(ListIndex) & ControlChars.NewLine)
        Next
        FileClose(1)
        ' If the editor shows this file, it is reloaded so that the editor matches the disk.
        If lblCurrentcfg.Text <> "" And LCase(ConfigFile) = LCase(ACConfig) Then LoadlstCfgVE(ConfigFile)
    End Sub

    Sub WaitFor(ByVal Delay As Double)
        ' Wait for 'Delay' seconds, but let other processes
        ' on this computer run.  Delay should be in seconds.
        Dim DoneTime As Date = Now.AddSeconds(Delay)
        ' DoEvents keeps the form repainting, and other clicks can also be handled during the
        ' wait.
        Do While Now <= DoneTime
            Application.DoEvents()
        Loop
    End Sub

    Sub PlzWait()
        lblWait.Visible = True
        lblWait.Text = "Please wait...."
        ' Adds about one second before the operation starts, so the label is seen.
        WaitFor(1)
    End Sub

    Sub Done()
        lblWait.Text = "Done."
        ' Leaves "Done." visible for about a second before the label is hidden.
        WaitFor(1)
        lblWait.Visible = False
    End Sub
End Class
