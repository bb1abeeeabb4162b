<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPubAssist
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPubAssist))
        Me.chkZipOutput = New System.Windows.Forms.CheckBox()
        Me.btnProfileUpdate1 = New System.Windows.Forms.Button()
        Me.chkCleanOutput = New System.Windows.Forms.CheckBox()
        Me.btnDeleteAllProfiles = New System.Windows.Forms.Button()
        Me.BrowseToProd = New System.Windows.Forms.Button()
        Me.BrowseToStaging = New System.Windows.Forms.Button()
        Me.btnBrowseToSource = New System.Windows.Forms.Button()
        Me.txtProfileStagingLoc2 = New System.Windows.Forms.TextBox()
        Me.txtProfilePubLoc2 = New System.Windows.Forms.TextBox()
        Me.txtProfileSource2 = New System.Windows.Forms.TextBox()
        Me.txtProfileName2 = New System.Windows.Forms.TextBox()
        Me.chkProduction = New System.Windows.Forms.CheckBox()
        Me.chkStaging = New System.Windows.Forms.CheckBox()
        Me.lstProfiles1 = New System.Windows.Forms.ListView()
        Me.btnAddProfile1 = New System.Windows.Forms.Button()
        Me.btnDelSelProfile = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.btnPublish = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewArchivesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewProfilesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupProfilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreatePortableVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PubAssistHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FeedbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReleaseNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cbBackup = New System.Windows.Forms.CheckBox()
        Me.panelProfileList = New System.Windows.Forms.Panel()
        Me.btn_ViewMode = New System.Windows.Forms.Button()
        Me.panelProfileDetails = New System.Windows.Forms.Panel()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.lblAppPath = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.panelPublish = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnStagingToProd = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.panelProfileList.SuspendLayout()
        Me.panelProfileDetails.SuspendLayout()
        Me.panelPublish.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkZipOutput
        '
        Me.chkZipOutput.AutoSize = True
        Me.chkZipOutput.Enabled = False
        Me.chkZipOutput.Location = New System.Drawing.Point(810, 281)
        Me.chkZipOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkZipOutput.Name = "chkZipOutput"
        Me.chkZipOutput.Size = New System.Drawing.Size(228, 21)
        Me.chkZipOutput.TabIndex = 23
        Me.chkZipOutput.Text = "Zip Archive Output (set in Settings)"
        Me.chkZipOutput.UseVisualStyleBackColor = True
        '
        'btnProfileUpdate1
        '
        Me.btnProfileUpdate1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProfileUpdate1.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProfileUpdate1.ForeColor = System.Drawing.Color.Black
        Me.btnProfileUpdate1.Location = New System.Drawing.Point(643, 106)
        Me.btnProfileUpdate1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnProfileUpdate1.Name = "btnProfileUpdate1"
        Me.btnProfileUpdate1.Size = New System.Drawing.Size(116, 44)
        Me.btnProfileUpdate1.TabIndex = 24
        Me.btnProfileUpdate1.Text = "Update Profile"
        Me.ToolTip1.SetToolTip(Me.btnProfileUpdate1, "Update the selected profile")
        Me.btnProfileUpdate1.UseVisualStyleBackColor = True
        '
        'chkCleanOutput
        '
        Me.chkCleanOutput.AutoSize = True
        Me.chkCleanOutput.Location = New System.Drawing.Point(810, 311)
        Me.chkCleanOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkCleanOutput.Name = "chkCleanOutput"
        Me.chkCleanOutput.Size = New System.Drawing.Size(103, 21)
        Me.chkCleanOutput.TabIndex = 22
        Me.chkCleanOutput.Text = "Clean Output"
        Me.chkCleanOutput.UseVisualStyleBackColor = True
        '
        'btnDeleteAllProfiles
        '
        Me.btnDeleteAllProfiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAllProfiles.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteAllProfiles.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteAllProfiles.Location = New System.Drawing.Point(645, 112)
        Me.btnDeleteAllProfiles.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDeleteAllProfiles.Name = "btnDeleteAllProfiles"
        Me.btnDeleteAllProfiles.Size = New System.Drawing.Size(116, 30)
        Me.btnDeleteAllProfiles.TabIndex = 21
        Me.btnDeleteAllProfiles.Text = "Delete All"
        Me.ToolTip1.SetToolTip(Me.btnDeleteAllProfiles, "Delete all profiles in list")
        Me.btnDeleteAllProfiles.UseVisualStyleBackColor = True
        '
        'BrowseToProd
        '
        Me.BrowseToProd.Location = New System.Drawing.Point(548, 157)
        Me.BrowseToProd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BrowseToProd.Name = "BrowseToProd"
        Me.BrowseToProd.Size = New System.Drawing.Size(32, 22)
        Me.BrowseToProd.TabIndex = 29
        Me.BrowseToProd.Text = "..."
        Me.ToolTip1.SetToolTip(Me.BrowseToProd, "Browse for Production location")
        Me.BrowseToProd.UseVisualStyleBackColor = True
        '
        'BrowseToStaging
        '
        Me.BrowseToStaging.Location = New System.Drawing.Point(548, 122)
        Me.BrowseToStaging.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BrowseToStaging.Name = "BrowseToStaging"
        Me.BrowseToStaging.Size = New System.Drawing.Size(32, 22)
        Me.BrowseToStaging.TabIndex = 28
        Me.BrowseToStaging.Text = "..."
        Me.ToolTip1.SetToolTip(Me.BrowseToStaging, "Browse for Staging location")
        Me.BrowseToStaging.UseVisualStyleBackColor = True
        '
        'btnBrowseToSource
        '
        Me.btnBrowseToSource.Location = New System.Drawing.Point(548, 88)
        Me.btnBrowseToSource.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBrowseToSource.Name = "btnBrowseToSource"
        Me.btnBrowseToSource.Size = New System.Drawing.Size(32, 22)
        Me.btnBrowseToSource.TabIndex = 27
        Me.btnBrowseToSource.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnBrowseToSource, "Browse for Source location")
        Me.btnBrowseToSource.UseVisualStyleBackColor = True
        '
        'txtProfileStagingLoc2
        '
        Me.txtProfileStagingLoc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfileStagingLoc2.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileStagingLoc2.Location = New System.Drawing.Point(160, 122)
        Me.txtProfileStagingLoc2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProfileStagingLoc2.Name = "txtProfileStagingLoc2"
        Me.txtProfileStagingLoc2.Size = New System.Drawing.Size(382, 22)
        Me.txtProfileStagingLoc2.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtProfileStagingLoc2, "The location in the staging folder of the Help server.")
        '
        'txtProfilePubLoc2
        '
        Me.txtProfilePubLoc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfilePubLoc2.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfilePubLoc2.Location = New System.Drawing.Point(160, 156)
        Me.txtProfilePubLoc2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProfilePubLoc2.Name = "txtProfilePubLoc2"
        Me.txtProfilePubLoc2.Size = New System.Drawing.Size(382, 22)
        Me.txtProfilePubLoc2.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtProfilePubLoc2, "The location in the production area of the Help server.")
        '
        'txtProfileSource2
        '
        Me.txtProfileSource2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfileSource2.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileSource2.Location = New System.Drawing.Point(160, 88)
        Me.txtProfileSource2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProfileSource2.Name = "txtProfileSource2"
        Me.txtProfileSource2.Size = New System.Drawing.Size(382, 22)
        Me.txtProfileSource2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtProfileSource2, "The location of the source WebHelp files")
        '
        'txtProfileName2
        '
        Me.txtProfileName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfileName2.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileName2.Location = New System.Drawing.Point(160, 54)
        Me.txtProfileName2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProfileName2.Name = "txtProfileName2"
        Me.txtProfileName2.Size = New System.Drawing.Size(382, 22)
        Me.txtProfileName2.TabIndex = 5
        '
        'chkProduction
        '
        Me.chkProduction.AutoSize = True
        Me.chkProduction.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProduction.Location = New System.Drawing.Point(207, 48)
        Me.chkProduction.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkProduction.Name = "chkProduction"
        Me.chkProduction.Size = New System.Drawing.Size(90, 21)
        Me.chkProduction.TabIndex = 16
        Me.chkProduction.Text = "Production"
        Me.ToolTip1.SetToolTip(Me.chkProduction, "Select to publish to Production")
        Me.chkProduction.UseVisualStyleBackColor = True
        '
        'chkStaging
        '
        Me.chkStaging.AutoSize = True
        Me.chkStaging.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStaging.Location = New System.Drawing.Point(82, 48)
        Me.chkStaging.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkStaging.Name = "chkStaging"
        Me.chkStaging.Size = New System.Drawing.Size(71, 21)
        Me.chkStaging.TabIndex = 15
        Me.chkStaging.Text = "Staging"
        Me.ToolTip1.SetToolTip(Me.chkStaging, "Select to publish to Staging")
        Me.chkStaging.UseVisualStyleBackColor = True
        '
        'lstProfiles1
        '
        Me.lstProfiles1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstProfiles1.HideSelection = False
        Me.lstProfiles1.Location = New System.Drawing.Point(15, 14)
        Me.lstProfiles1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lstProfiles1.MultiSelect = False
        Me.lstProfiles1.Name = "lstProfiles1"
        Me.lstProfiles1.Size = New System.Drawing.Size(624, 128)
        Me.lstProfiles1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstProfiles1.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.lstProfiles1, "List of configured profiles.")
        Me.lstProfiles1.UseCompatibleStateImageBehavior = False
        Me.lstProfiles1.View = System.Windows.Forms.View.Details
        '
        'btnAddProfile1
        '
        Me.btnAddProfile1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddProfile1.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddProfile1.ForeColor = System.Drawing.Color.Black
        Me.btnAddProfile1.Location = New System.Drawing.Point(643, 54)
        Me.btnAddProfile1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnAddProfile1.Name = "btnAddProfile1"
        Me.btnAddProfile1.Size = New System.Drawing.Size(116, 44)
        Me.btnAddProfile1.TabIndex = 15
        Me.btnAddProfile1.Text = "Add Profile"
        Me.ToolTip1.SetToolTip(Me.btnAddProfile1, "Add a new profile")
        Me.btnAddProfile1.UseVisualStyleBackColor = True
        '
        'btnDelSelProfile
        '
        Me.btnDelSelProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelSelProfile.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelSelProfile.ForeColor = System.Drawing.Color.Black
        Me.btnDelSelProfile.Location = New System.Drawing.Point(645, 74)
        Me.btnDelSelProfile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDelSelProfile.Name = "btnDelSelProfile"
        Me.btnDelSelProfile.Size = New System.Drawing.Size(116, 30)
        Me.btnDelSelProfile.TabIndex = 16
        Me.btnDelSelProfile.Text = "Delete Selected"
        Me.ToolTip1.SetToolTip(Me.btnDelSelProfile, "Delete the selected profile from the list")
        Me.btnDelSelProfile.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 535)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1093, 22)
        Me.StatusStrip1.TabIndex = 26
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(28, 17)
        Me.ToolStripStatusLabel3.Text = "       "
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(99, 17)
        Me.ToolStripStatusLabel2.Text = "Check for Update"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(117, 16)
        '
        'btnPublish
        '
        Me.btnPublish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPublish.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPublish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPublish.Location = New System.Drawing.Point(643, 10)
        Me.btnPublish.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPublish.Name = "btnPublish"
        Me.btnPublish.Size = New System.Drawing.Size(116, 44)
        Me.btnPublish.TabIndex = 17
        Me.btnPublish.Text = "Publish >"
        Me.ToolTip1.SetToolTip(Me.btnPublish, "Publish files from the Source location to the selected Staging or Prod location.")
        Me.btnPublish.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(646, 296)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(93, 51)
        Me.WebBrowser1.TabIndex = 27
        Me.WebBrowser1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1093, 25)
        Me.MenuStrip1.TabIndex = 27
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(37, 19)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.PubAssist.My.Resources.Resources.icon_exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(96, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewArchivesToolStripMenuItem1, Me.ProfilesToolStripMenuItem, Me.ToolStripSeparator2, Me.OptionsToolStripMenuItem, Me.ToolStripSeparator3, Me.CreatePortableVersionToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 19)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ViewArchivesToolStripMenuItem1
        '
        Me.ViewArchivesToolStripMenuItem1.Image = Global.PubAssist.My.Resources.Resources.icon_zip
        Me.ViewArchivesToolStripMenuItem1.Name = "ViewArchivesToolStripMenuItem1"
        Me.ViewArchivesToolStripMenuItem1.Size = New System.Drawing.Size(201, 26)
        Me.ViewArchivesToolStripMenuItem1.Text = "View Archives"
        '
        'ProfilesToolStripMenuItem
        '
        Me.ProfilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewProfilesToolStripMenuItem1, Me.BackupProfilesToolStripMenuItem, Me.RestoreToolStripMenuItem})
        Me.ProfilesToolStripMenuItem.Name = "ProfilesToolStripMenuItem"
        Me.ProfilesToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.ProfilesToolStripMenuItem.Text = "Profiles"
        '
        'ViewProfilesToolStripMenuItem1
        '
        Me.ViewProfilesToolStripMenuItem1.Image = Global.PubAssist.My.Resources.Resources.icon_xml
        Me.ViewProfilesToolStripMenuItem1.Name = "ViewProfilesToolStripMenuItem1"
        Me.ViewProfilesToolStripMenuItem1.Size = New System.Drawing.Size(191, 26)
        Me.ViewProfilesToolStripMenuItem1.Text = "View Profiles XML file"
        '
        'BackupProfilesToolStripMenuItem
        '
        Me.BackupProfilesToolStripMenuItem.Image = Global.PubAssist.My.Resources.Resources.icon_save
        Me.BackupProfilesToolStripMenuItem.Name = "BackupProfilesToolStripMenuItem"
        Me.BackupProfilesToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        Me.BackupProfilesToolStripMenuItem.Text = "Backup..."
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Image = CType(resources.GetObject("RestoreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(191, 26)
        Me.RestoreToolStripMenuItem.Text = "Restore..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = Global.PubAssist.My.Resources.Resources.icon_options
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'CreatePortableVersionToolStripMenuItem
        '
        Me.CreatePortableVersionToolStripMenuItem.Image = Global.PubAssist.My.Resources.Resources.usb_drive_16
        Me.CreatePortableVersionToolStripMenuItem.Name = "CreatePortableVersionToolStripMenuItem"
        Me.CreatePortableVersionToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.CreatePortableVersionToolStripMenuItem.Text = "Create Portable Version"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PubAssistHelpToolStripMenuItem, Me.ToolStripSeparator1, Me.FeedbackToolStripMenuItem, Me.ReleaseNotesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 19)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'PubAssistHelpToolStripMenuItem
        '
        Me.PubAssistHelpToolStripMenuItem.Name = "PubAssistHelpToolStripMenuItem"
        Me.PubAssistHelpToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.PubAssistHelpToolStripMenuItem.Text = "PubAssist Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        'FeedbackToolStripMenuItem
        '
        Me.FeedbackToolStripMenuItem.Name = "FeedbackToolStripMenuItem"
        Me.FeedbackToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.FeedbackToolStripMenuItem.Text = "Feedback"
        '
        'ReleaseNotesToolStripMenuItem
        '
        Me.ReleaseNotesToolStripMenuItem.Image = Global.PubAssist.My.Resources.Resources.icon_help
        Me.ReleaseNotesToolStripMenuItem.Name = "ReleaseNotesToolStripMenuItem"
        Me.ReleaseNotesToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.ReleaseNotesToolStripMenuItem.Text = "About / Release Notes"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cbBackup
        '
        Me.cbBackup.AutoSize = True
        Me.cbBackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBackup.Location = New System.Drawing.Point(643, 162)
        Me.cbBackup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cbBackup.Name = "cbBackup"
        Me.cbBackup.Size = New System.Drawing.Size(104, 21)
        Me.cbBackup.TabIndex = 28
        Me.cbBackup.Text = "...and backup"
        Me.ToolTip1.SetToolTip(Me.cbBackup, "Backup the profile file after adding/updating profile")
        Me.cbBackup.UseVisualStyleBackColor = True
        '
        'panelProfileList
        '
        Me.panelProfileList.Controls.Add(Me.lstProfiles1)
        Me.panelProfileList.Controls.Add(Me.btn_ViewMode)
        Me.panelProfileList.Controls.Add(Me.btnDeleteAllProfiles)
        Me.panelProfileList.Controls.Add(Me.btnDelSelProfile)
        Me.panelProfileList.Location = New System.Drawing.Point(12, 36)
        Me.panelProfileList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panelProfileList.Name = "panelProfileList"
        Me.panelProfileList.Size = New System.Drawing.Size(779, 160)
        Me.panelProfileList.TabIndex = 29
        '
        'btn_ViewMode
        '
        Me.btn_ViewMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ViewMode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ViewMode.ForeColor = System.Drawing.Color.Black
        Me.btn_ViewMode.Location = New System.Drawing.Point(645, 14)
        Me.btn_ViewMode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_ViewMode.Name = "btn_ViewMode"
        Me.btn_ViewMode.Size = New System.Drawing.Size(116, 30)
        Me.btn_ViewMode.TabIndex = 31
        Me.btn_ViewMode.Text = "View List"
        Me.ToolTip1.SetToolTip(Me.btn_ViewMode, "View the profiles in Detail or List view")
        Me.btn_ViewMode.UseVisualStyleBackColor = True
        '
        'panelProfileDetails
        '
        Me.panelProfileDetails.Controls.Add(Me.label5)
        Me.panelProfileDetails.Controls.Add(Me.label4)
        Me.panelProfileDetails.Controls.Add(Me.cbBackup)
        Me.panelProfileDetails.Controls.Add(Me.label3)
        Me.panelProfileDetails.Controls.Add(Me.label2)
        Me.panelProfileDetails.Controls.Add(Me.lblAppPath)
        Me.panelProfileDetails.Controls.Add(Me.label1)
        Me.panelProfileDetails.Controls.Add(Me.BrowseToProd)
        Me.panelProfileDetails.Controls.Add(Me.btnProfileUpdate1)
        Me.panelProfileDetails.Controls.Add(Me.BrowseToStaging)
        Me.panelProfileDetails.Controls.Add(Me.btnBrowseToSource)
        Me.panelProfileDetails.Controls.Add(Me.txtProfileStagingLoc2)
        Me.panelProfileDetails.Controls.Add(Me.txtProfileName2)
        Me.panelProfileDetails.Controls.Add(Me.btnAddProfile1)
        Me.panelProfileDetails.Controls.Add(Me.txtProfilePubLoc2)
        Me.panelProfileDetails.Controls.Add(Me.txtProfileSource2)
        Me.panelProfileDetails.Location = New System.Drawing.Point(14, 204)
        Me.panelProfileDetails.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panelProfileDetails.Name = "panelProfileDetails"
        Me.panelProfileDetails.Size = New System.Drawing.Size(779, 200)
        Me.panelProfileDetails.TabIndex = 30
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.Location = New System.Drawing.Point(32, 156)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(121, 17)
        Me.label5.TabIndex = 35
        Me.label5.Text = "Production location"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(32, 122)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(102, 17)
        Me.label4.TabIndex = 34
        Me.label4.Text = "Staging location"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(32, 91)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(98, 17)
        Me.label3.TabIndex = 33
        Me.label3.Text = "Source location"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(32, 59)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(84, 17)
        Me.label2.TabIndex = 32
        Me.label2.Text = "Profile Name"
        '
        'lblAppPath
        '
        Me.lblAppPath.AutoSize = True
        Me.lblAppPath.Location = New System.Drawing.Point(13, 30)
        Me.lblAppPath.Name = "lblAppPath"
        Me.lblAppPath.Size = New System.Drawing.Size(43, 17)
        Me.lblAppPath.TabIndex = 31
        Me.lblAppPath.Text = "label7"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(13, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(96, 17)
        Me.label1.TabIndex = 30
        Me.label1.Text = "Profile Details"
        '
        'panelPublish
        '
        Me.panelPublish.Controls.Add(Me.TextBox1)
        Me.panelPublish.Controls.Add(Me.btnStagingToProd)
        Me.panelPublish.Controls.Add(Me.Label6)
        Me.panelPublish.Controls.Add(Me.chkStaging)
        Me.panelPublish.Controls.Add(Me.chkProduction)
        Me.panelPublish.Controls.Add(Me.btnPublish)
        Me.panelPublish.Location = New System.Drawing.Point(14, 412)
        Me.panelPublish.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panelPublish.Name = "panelPublish"
        Me.panelPublish.Size = New System.Drawing.Size(779, 100)
        Me.panelPublish.TabIndex = 30
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(263, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(360, 25)
        Me.TextBox1.TabIndex = 31
        '
        'btnStagingToProd
        '
        Me.btnStagingToProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStagingToProd.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStagingToProd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStagingToProd.Location = New System.Drawing.Point(643, 60)
        Me.btnStagingToProd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnStagingToProd.Name = "btnStagingToProd"
        Me.btnStagingToProd.Size = New System.Drawing.Size(116, 28)
        Me.btnStagingToProd.TabIndex = 33
        Me.btnStagingToProd.Text = "Staging to Prod"
        Me.ToolTip1.SetToolTip(Me.btnStagingToProd, "Copy all files in the staging folder to the production folder")
        Me.btnStagingToProd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 17)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Publish to..."
        '
        'frmPubAssist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1093, 557)
        Me.Controls.Add(Me.panelProfileDetails)
        Me.Controls.Add(Me.panelProfileList)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.chkZipOutput)
        Me.Controls.Add(Me.chkCleanOutput)
        Me.Controls.Add(Me.panelPublish)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPubAssist"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "InfoDev PubAssist"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.panelProfileList.ResumeLayout(False)
        Me.panelProfileDetails.ResumeLayout(False)
        Me.panelProfileDetails.PerformLayout()
        Me.panelPublish.ResumeLayout(False)
        Me.panelPublish.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkZipOutput As CheckBox
    Friend WithEvents btnProfileUpdate1 As Button
    Friend WithEvents chkCleanOutput As CheckBox
    Friend WithEvents btnDeleteAllProfiles As Button
    Friend WithEvents chkProduction As CheckBox
    Friend WithEvents chkStaging As CheckBox
    Friend WithEvents txtProfileStagingLoc2 As TextBox
    Friend WithEvents txtProfilePubLoc2 As TextBox
    Friend WithEvents txtProfileSource2 As TextBox
    Friend WithEvents txtProfileName2 As TextBox
    Friend WithEvents lstProfiles1 As ListView
    Friend WithEvents btnPublish As Button
    Friend WithEvents btnAddProfile1 As Button
    Friend WithEvents btnDelSelProfile As Button
    Friend WithEvents BrowseToProd As Button
    Friend WithEvents BrowseToStaging As Button
    Friend WithEvents btnBrowseToSource As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewArchivesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ProfilesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewProfilesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents BackupProfilesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReleaseNotesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cbBackup As CheckBox
    Friend WithEvents panelProfileList As Panel
    Friend WithEvents panelProfileDetails As Panel
    Friend WithEvents panelPublish As Panel
    Friend WithEvents btn_ViewMode As Button
    Private WithEvents label5 As Label
    Private WithEvents label4 As Label
    Private WithEvents label3 As Label
    Private WithEvents label2 As Label
    Private WithEvents lblAppPath As Label
    Private WithEvents label1 As Label
    Private WithEvents Label6 As Label
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnStagingToProd As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents FeedbackToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PubAssistHelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents CreatePortableVersionToolStripMenuItem As ToolStripMenuItem
End Class
