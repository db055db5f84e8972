<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFSD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFSD))
        Me.pnlLists = New System.Windows.Forms.Panel
        Me.lblWait = New System.Windows.Forms.Label
        Me.lstCfgTmp = New System.Windows.Forms.ListBox
        Me.lblCurrentcfg = New System.Windows.Forms.Label
        Me.cmdSaveChanges = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtACConfig = New System.Windows.Forms.TextBox
        Me.lblListTitle = New System.Windows.Forms.Label
        Me.lstACFolders = New System.Windows.Forms.ListBox
        Me.cmsACFolder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewcfgFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupcfgFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestorecfgFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnableACVisualDamageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisableVisualDamageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewConfigbakFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdEnableDamage = New System.Windows.Forms.Button
        Me.cmdRestorecfg = New System.Windows.Forms.Button
        Me.cmdBUallCfg = New System.Windows.Forms.Button
        Me.cmdFSFolder = New System.Windows.Forms.Button
        Me.fbdFSFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.lblSelectedFSFolder = New System.Windows.Forms.Label
        Me.grpSYNOFEN = New System.Windows.Forms.GroupBox
        Me.lnkSYNOFENEmail = New System.Windows.Forms.LinkLabel
        Me.lnkSYNOFENSite = New System.Windows.Forms.LinkLabel
        Me.lblSYNOFEN = New System.Windows.Forms.Label
        Me.tltFSD = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlLists.SuspendLayout()
        Me.cmsACFolder.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpSYNOFEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLists
        '
        Me.pnlLists.BackColor = System.Drawing.Color.Silver
        Me.pnlLists.Controls.Add(Me.lblWait)
        Me.pnlLists.Controls.Add(Me.lstCfgTmp)
        Me.pnlLists.Controls.Add(Me.lblCurrentcfg)
        Me.pnlLists.Controls.Add(Me.cmdSaveChanges)
        Me.pnlLists.Controls.Add(Me.cmdClear)
        Me.pnlLists.Controls.Add(Me.lblStatus)
        Me.pnlLists.Controls.Add(Me.txtACConfig)
        Me.pnlLists.Controls.Add(Me.lblListTitle)
        Me.pnlLists.Controls.Add(Me.lstACFolders)
        Me.pnlLists.Location = New System.Drawing.Point(3, 136)
        Me.pnlLists.Name = "pnlLists"
        Me.pnlLists.Size = New System.Drawing.Size(472, 337)
        Me.pnlLists.TabIndex = 0
        '
        'lblWait
        '
        Me.lblWait.BackColor = System.Drawing.Color.Black
        Me.lblWait.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWait.ForeColor = System.Drawing.Color.White
        Me.lblWait.Location = New System.Drawing.Point(136, 88)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(205, 93)
        Me.lblWait.TabIndex = 8
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWait.Visible = False
        '
        'lstCfgTmp
        '
        Me.lstCfgTmp.FormattingEnabled = True
        Me.lstCfgTmp.Location = New System.Drawing.Point(80, 30)
        Me.lstCfgTmp.Name = "lstCfgTmp"
        Me.lstCfgTmp.Size = New System.Drawing.Size(280, 251)
        Me.lstCfgTmp.TabIndex = 9
        Me.lstCfgTmp.Visible = False
        '
        'lblCurrentcfg
        '
        Me.lblCurrentcfg.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCurrentcfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentcfg.ForeColor = System.Drawing.Color.Green
        Me.lblCurrentcfg.Location = New System.Drawing.Point(188, 291)
        Me.lblCurrentcfg.Name = "lblCurrentcfg"
        Me.lblCurrentcfg.Size = New System.Drawing.Size(280, 17)
        Me.lblCurrentcfg.TabIndex = 7
        Me.lblCurrentcfg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSaveChanges
        '
        Me.cmdSaveChanges.Location = New System.Drawing.Point(333, 310)
        Me.cmdSaveChanges.Name = "cmdSaveChanges"
        Me.cmdSaveChanges.Size = New System.Drawing.Size(128, 24)
        Me.cmdSaveChanges.TabIndex = 6
        Me.cmdSaveChanges.Text = "Save Changes"
        Me.tltFSD.SetToolTip(Me.cmdSaveChanges, "Save changes to above named file")
        Me.cmdSaveChanges.UseVisualStyleBackColor = True
        Me.cmdSaveChanges.Visible = False
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(198, 310)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(128, 24)
        Me.cmdClear.TabIndex = 5
        Me.cmdClear.Text = "Clear (No Save)"
        Me.tltFSD.SetToolTip(Me.cmdClear, "Clear the currently displayed file... Do Not Save")
        Me.cmdClear.UseVisualStyleBackColor = True
        Me.cmdClear.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Green
        Me.lblStatus.Location = New System.Drawing.Point(7, 291)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(177, 41)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Aircrafts found: "
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtACConfig
        '
        Me.txtACConfig.AcceptsReturn = True
        Me.txtACConfig.AcceptsTab = True
        Me.txtACConfig.Location = New System.Drawing.Point(188, 24)
        Me.txtACConfig.Multiline = True
        Me.txtACConfig.Name = "txtACConfig"
        Me.txtACConfig.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtACConfig.Size = New System.Drawing.Size(280, 264)
        Me.txtACConfig.TabIndex = 3
        Me.tltFSD.SetToolTip(Me.txtACConfig, "Use Arrow Keys, Page Up and Page Down keys to scroll through" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the tex" & _
                "t file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You may also edit manually and Save changes.")
        Me.txtACConfig.WordWrap = False
        '
        'lblListTitle
        '
        Me.lblListTitle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblListTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListTitle.ForeColor = System.Drawing.Color.Green
        Me.lblListTitle.Location = New System.Drawing.Point(8, 5)
        Me.lblListTitle.Name = "lblListTitle"
        Me.lblListTitle.Size = New System.Drawing.Size(456, 16)
        Me.lblListTitle.TabIndex = 1
        Me.lblListTitle.Text = "Aircrafts Folders                           Selected Aircraft Config file"
        Me.lblListTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstACFolders
        '
        Me.lstACFolders.ContextMenuStrip = Me.cmsACFolder
        Me.lstACFolders.FormattingEnabled = True
        Me.lstACFolders.Location = New System.Drawing.Point(6, 24)
        Me.lstACFolders.Name = "lstACFolders"
        Me.lstACFolders.Size = New System.Drawing.Size(180, 264)
        Me.lstACFolders.TabIndex = 0
        Me.tltFSD.SetToolTip(Me.lstACFolders, "Displays all aircraft folders. Right click for menu options")
        '
        'cmsACFolder
        '
        Me.cmsACFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmsACFolder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFolderToolStripMenuItem, Me.ViewcfgFileToolStripMenuItem, Me.BackupcfgFileToolStripMenuItem, Me.RestorecfgFileToolStripMenuItem, Me.EnableACVisualDamageToolStripMenuItem, Me.DisableVisualDamageToolStripMenuItem, Me.ViewConfigbakFileToolStripMenuItem})
        Me.cmsACFolder.Name = "cmsACFolder"
        Me.cmsACFolder.Size = New System.Drawing.Size(230, 180)
        '
        'OpenFolderToolStripMenuItem
        '
        Me.OpenFolderToolStripMenuItem.Name = "OpenFolderToolStripMenuItem"
        Me.OpenFolderToolStripMenuItem.ShowShortcutKeys = False
        Me.OpenFolderToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.OpenFolderToolStripMenuItem.Text = "Open Selected Folder"
        Me.OpenFolderToolStripMenuItem.ToolTipText = "This menu item will open the currently selected aircraft folder"
        '
        'ViewcfgFileToolStripMenuItem
        '
        Me.ViewcfgFileToolStripMenuItem.Name = "ViewcfgFileToolStripMenuItem"
        Me.ViewcfgFileToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ViewcfgFileToolStripMenuItem.Text = "View/Edit aircraft.cfg File"
        Me.ViewcfgFileToolStripMenuItem.ToolTipText = "This menu item will display the aircraft.cfg file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the currently select" & _
            "ed aircraft in the window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on the right. There you may " & _
            "view or edit the file."
        '
        'BackupcfgFileToolStripMenuItem
        '
        Me.BackupcfgFileToolStripMenuItem.Name = "BackupcfgFileToolStripMenuItem"
        Me.BackupcfgFileToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BackupcfgFileToolStripMenuItem.Text = "Backup aircraft.cfg File"
        Me.BackupcfgFileToolStripMenuItem.ToolTipText = "This menu item will backup the aircraft.cfg file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the currently select" & _
            "ed aircraft"
        '
        'RestorecfgFileToolStripMenuItem
        '
        Me.RestorecfgFileToolStripMenuItem.Name = "RestorecfgFileToolStripMenuItem"
        Me.RestorecfgFileToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.RestorecfgFileToolStripMenuItem.Text = "Restore aircraft.cfg File"
        Me.RestorecfgFileToolStripMenuItem.ToolTipText = "This menu item will restore the aircraft.cfg file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the currently select" & _
            "ed aircraft from the aircraft.bak"
        '
        'EnableACVisualDamageToolStripMenuItem
        '
        Me.EnableACVisualDamageToolStripMenuItem.Name = "EnableACVisualDamageToolStripMenuItem"
        Me.EnableACVisualDamageToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EnableACVisualDamageToolStripMenuItem.Text = "Enable Visual Damage"
        Me.EnableACVisualDamageToolStripMenuItem.ToolTipText = "This menu item will enable the visual damage " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the currently select" & _
            "ed aircraft."
        '
        'DisableVisualDamageToolStripMenuItem
        '
        Me.DisableVisualDamageToolStripMenuItem.Name = "DisableVisualDamageToolStripMenuItem"
        Me.DisableVisualDamageToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.DisableVisualDamageToolStripMenuItem.Text = "Disable Visual Damage"
        Me.DisableVisualDamageToolStripMenuItem.ToolTipText = "This menu item will disable the visual damage " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the currently select" & _
            "ed aircraft."
        '
        'ViewConfigbakFileToolStripMenuItem
        '
        Me.ViewConfigbakFileToolStripMenuItem.Name = "ViewConfigbakFileToolStripMenuItem"
        Me.ViewConfigbakFileToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ViewConfigbakFileToolStripMenuItem.Text = "View/Edit aircraft.bak File"
        Me.ViewConfigbakFileToolStripMenuItem.ToolTipText = "This menu item will display the aircraft.bak file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the currently select" & _
            "ed aircraft in the window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on the right. There you may " & _
            "view and edit the file."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.cmdEnableDamage)
        Me.Panel2.Controls.Add(Me.cmdRestorecfg)
        Me.Panel2.Controls.Add(Me.cmdBUallCfg)
        Me.Panel2.Controls.Add(Me.cmdFSFolder)
        Me.Panel2.Location = New System.Drawing.Point(3, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(472, 31)
        Me.Panel2.TabIndex = 1
        '
        'cmdEnableDamage
        '
        Me.cmdEnableDamage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdEnableDamage.Location = New System.Drawing.Point(351, 3)
        Me.cmdEnableDamage.Name = "cmdEnableDamage"
        Me.cmdEnableDamage.Size = New System.Drawing.Size(117, 24)
        Me.cmdEnableDamage.TabIndex = 3
        Me.cmdEnableDamage.Text = "Enable Damage (All)"
        Me.tltFSD.SetToolTip(Me.cmdEnableDamage, "Enable or Disable Visual Damage for all aircrafts in your aircraft folder." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Cl" & _
                "ick to toggle between Enable and Disable Damage.")
        Me.cmdEnableDamage.UseVisualStyleBackColor = False
        '
        'cmdRestorecfg
        '
        Me.cmdRestorecfg.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdRestorecfg.Location = New System.Drawing.Point(227, 3)
        Me.cmdRestorecfg.Name = "cmdRestorecfg"
        Me.cmdRestorecfg.Size = New System.Drawing.Size(122, 24)
        Me.cmdRestorecfg.TabIndex = 2
        Me.cmdRestorecfg.Text = "Restore All aircraft.cfg files"
        Me.tltFSD.SetToolTip(Me.cmdRestorecfg, "Restore aircraft.cfg from backup files for all aircrafts")
        Me.cmdRestorecfg.UseVisualStyleBackColor = False
        '
        'cmdBUallCfg
        '
        Me.cmdBUallCfg.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdBUallCfg.Location = New System.Drawing.Point(105, 3)
        Me.cmdBUallCfg.Name = "cmdBUallCfg"
        Me.cmdBUallCfg.Size = New System.Drawing.Size(120, 24)
        Me.cmdBUallCfg.TabIndex = 1
        Me.cmdBUallCfg.Text = "Backup All aircraft.cfg files"
        Me.tltFSD.SetToolTip(Me.cmdBUallCfg, "Backup aircraft.cfg files for all aircrafts." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Overwrite or No Overwrite opti" & _
                "on available.")
        Me.cmdBUallCfg.UseVisualStyleBackColor = False
        '
        'cmdFSFolder
        '
        Me.cmdFSFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdFSFolder.Location = New System.Drawing.Point(5, 3)
        Me.cmdFSFolder.Name = "cmdFSFolder"
        Me.cmdFSFolder.Size = New System.Drawing.Size(98, 24)
        Me.cmdFSFolder.TabIndex = 0
        Me.cmdFSFolder.Text = "Select FS Folder"
        Me.tltFSD.SetToolTip(Me.cmdFSFolder, "Select your flight simulator folder")
        Me.cmdFSFolder.UseVisualStyleBackColor = False
        '
        'fbdFSFolder
        '
        Me.fbdFSFolder.ShowNewFolderButton = False
        '
        'lblSelectedFSFolder
        '
        Me.lblSelectedFSFolder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSelectedFSFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelectedFSFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedFSFolder.ForeColor = System.Drawing.Color.Gray
        Me.lblSelectedFSFolder.Location = New System.Drawing.Point(6, 102)
        Me.lblSelectedFSFolder.Name = "lblSelectedFSFolder"
        Me.lblSelectedFSFolder.Size = New System.Drawing.Size(466, 31)
        Me.lblSelectedFSFolder.TabIndex = 2
        Me.lblSelectedFSFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tltFSD.SetToolTip(Me.lblSelectedFSFolder, "Displays Selected Aircraft folder. Click to open displayed folder")
        '
        'grpSYNOFEN
        '
        Me.grpSYNOFEN.BackColor = System.Drawing.Color.Black
        Me.grpSYNOFEN.BackgroundImage = My.Resources.Resources.FSD_SYNOFEN2
        Me.grpSYNOFEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.grpSYNOFEN.Controls.Add(Me.lnkSYNOFENEmail)
        Me.grpSYNOFEN.Controls.Add(Me.lnkSYNOFENSite)
        Me.grpSYNOFEN.Controls.Add(Me.lblSYNOFEN)
        Me.grpSYNOFEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSYNOFEN.ForeColor = System.Drawing.Color.Transparent
        Me.grpSYNOFEN.Location = New System.Drawing.Point(5, 2)
        Me.grpSYNOFEN.Name = "grpSYNOFEN"
        Me.grpSYNOFEN.Size = New System.Drawing.Size(468, 62)
        Me.grpSYNOFEN.TabIndex = 3
        Me.grpSYNOFEN.TabStop = False
        '
        'lnkSYNOFENEmail
        '
        Me.lnkSYNOFENEmail.BackColor = System.Drawing.Color.Transparent
        Me.lnkSYNOFENEmail.DisabledLinkColor = System.Drawing.Color.Black
        Me.lnkSYNOFENEmail.ForeColor = System.Drawing.Color.White
        Me.lnkSYNOFENEmail.LinkArea = New System.Windows.Forms.LinkArea(48, 6)
        Me.lnkSYNOFENEmail.Location = New System.Drawing.Point(324, 11)
        Me.lnkSYNOFENEmail.Name = "lnkSYNOFENEmail"
        Me.lnkSYNOFENEmail.Size = New System.Drawing.Size(145, 42)
        Me.lnkSYNOFENEmail.TabIndex = 2
        Me.lnkSYNOFENEmail.TabStop = True
        Me.lnkSYNOFENEmail.Text = "If you have any questions or comments please    email  Sample Tools."
        Me.lnkSYNOFENEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tltFSD.SetToolTip(Me.lnkSYNOFENEmail, "Click to send email to Sample Tools")
        Me.lnkSYNOFENEmail.UseCompatibleTextRendering = True
        '
        'lnkSYNOFENSite
        '
        Me.lnkSYNOFENSite.AutoSize = True
        Me.lnkSYNOFENSite.BackColor = System.Drawing.Color.Transparent
        Me.lnkSYNOFENSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSYNOFENSite.Location = New System.Drawing.Point(156, 14)
        Me.lnkSYNOFENSite.Name = "lnkSYNOFENSite"
        Me.lnkSYNOFENSite.Size = New System.Drawing.Size(157, 37)
        Me.lnkSYNOFENSite.TabIndex = 1
        Me.lnkSYNOFENSite.TabStop = True
        Me.lnkSYNOFENSite.Text = "              "
        Me.tltFSD.SetToolTip(Me.lnkSYNOFENSite, "Click to visit the Sample Tools web site")
        '
        'lblSYNOFEN
        '
        Me.lblSYNOFEN.BackColor = System.Drawing.Color.Transparent
        Me.lblSYNOFEN.Location = New System.Drawing.Point(3, 11)
        Me.lblSYNOFEN.Name = "lblSYNOFEN"
        Me.lblSYNOFEN.Size = New System.Drawing.Size(133, 42)
        Me.lblSYNOFEN.TabIndex = 0
        Me.lblSYNOFEN.Text = "      Please visit       Sample Tools for more useful applications."
        Me.lblSYNOFEN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tltFSD.SetToolTip(Me.lblSYNOFEN, "I hope you find my programs useful." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Thank you for your support.")
        '
        'frmFSD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(478, 476)
        Me.Controls.Add(Me.grpSYNOFEN)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblSelectedFSFolder)
        Me.Controls.Add(Me.pnlLists)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFSD"
        Me.Text = "Enable MSFS Aircraft Visual Damage v2.0.0"
        Me.pnlLists.ResumeLayout(False)
        Me.pnlLists.PerformLayout()
        Me.cmsACFolder.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.grpSYNOFEN.ResumeLayout(False)
        Me.grpSYNOFEN.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLists As System.Windows.Forms.Panel
    Friend WithEvents lstACFolders As System.Windows.Forms.ListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdFSFolder As System.Windows.Forms.Button
    Friend WithEvents lblListTitle As System.Windows.Forms.Label
    Friend WithEvents fbdFSFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblSelectedFSFolder As System.Windows.Forms.Label
    Friend WithEvents cmdRestorecfg As System.Windows.Forms.Button
    Friend WithEvents cmdBUallCfg As System.Windows.Forms.Button
    Friend WithEvents cmdEnableDamage As System.Windows.Forms.Button
    Friend WithEvents cmsACFolder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewcfgFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupcfgFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestorecfgFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableACVisualDamageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtACConfig As System.Windows.Forms.TextBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdSaveChanges As System.Windows.Forms.Button
    Friend WithEvents ViewConfigbakFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblCurrentcfg As System.Windows.Forms.Label
    Friend WithEvents grpSYNOFEN As System.Windows.Forms.GroupBox
    Friend WithEvents lblSYNOFEN As System.Windows.Forms.Label
    Friend WithEvents lnkSYNOFENSite As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSYNOFENEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents tltFSD As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents lstCfgTmp As System.Windows.Forms.ListBox
    Friend WithEvents DisableVisualDamageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
