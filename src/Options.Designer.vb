<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStartupView = New System.Windows.Forms.Label()
        Me.cboStartupView = New System.Windows.Forms.ComboBox()
        Me.chkAlwaysBackup = New System.Windows.Forms.CheckBox()
        Me.chkAlwaysShowDetails = New System.Windows.Forms.CheckBox()
        Me.chkCheckNewVersion = New System.Windows.Forms.CheckBox()
        Me.lblSound = New System.Windows.Forms.Label()
        Me.cboSound = New System.Windows.Forms.ComboBox()
        Me.lblStagingUserName = New System.Windows.Forms.Label()
        Me.txtStagingUserName = New System.Windows.Forms.TextBox()
        Me.lblStagingPassword = New System.Windows.Forms.Label()
        Me.txtStagingPassword = New System.Windows.Forms.TextBox()
        Me.lblChrome = New System.Windows.Forms.Label()
        Me.txtChrome = New System.Windows.Forms.TextBox()
        Me.lblArchiveLocation = New System.Windows.Forms.Label()
        Me.txtArchiveLocation = New System.Windows.Forms.TextBox()
        Me.btnArchiveLocation = New System.Windows.Forms.Button()
        Me.btnDefaultArchiveLocation = New System.Windows.Forms.Button()
        Me.btnTeamManagement = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'lblStartupView
        '
        Me.lblStartupView.Location = New System.Drawing.Point(20, 20)
        Me.lblStartupView.Name = "lblStartupView"
        Me.lblStartupView.Size = New System.Drawing.Size(200, 20)
        Me.lblStartupView.TabIndex = 0
        Me.lblStartupView.Text = "Profiles view at start-up:"
        '
        'cboStartupView
        '
        Me.cboStartupView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartupView.Items.AddRange(New Object() {"List", "Details"})
        Me.cboStartupView.Location = New System.Drawing.Point(230, 17)
        Me.cboStartupView.Name = "cboStartupView"
        Me.cboStartupView.Size = New System.Drawing.Size(150, 24)
        Me.cboStartupView.TabIndex = 1
        '
        'chkAlwaysBackup
        '
        Me.chkAlwaysBackup.Location = New System.Drawing.Point(20, 50)
        Me.chkAlwaysBackup.Name = "chkAlwaysBackup"
        Me.chkAlwaysBackup.Size = New System.Drawing.Size(360, 22)
        Me.chkAlwaysBackup.TabIndex = 2
        Me.chkAlwaysBackup.Text = "Always back up profiles"
        '
        'chkAlwaysShowDetails
        '
        Me.chkAlwaysShowDetails.Location = New System.Drawing.Point(20, 76)
        Me.chkAlwaysShowDetails.Name = "chkAlwaysShowDetails"
        Me.chkAlwaysShowDetails.Size = New System.Drawing.Size(360, 22)
        Me.chkAlwaysShowDetails.TabIndex = 3
        Me.chkAlwaysShowDetails.Text = "Always show publishing details"
        '
        'chkCheckNewVersion
        '
        Me.chkCheckNewVersion.Location = New System.Drawing.Point(20, 102)
        Me.chkCheckNewVersion.Name = "chkCheckNewVersion"
        Me.chkCheckNewVersion.Size = New System.Drawing.Size(360, 22)
        Me.chkCheckNewVersion.TabIndex = 4
        Me.chkCheckNewVersion.Text = "Check for a new version at start-up"
        '
        'lblSound
        '
        Me.lblSound.Location = New System.Drawing.Point(20, 134)
        Me.lblSound.Name = "lblSound"
        Me.lblSound.Size = New System.Drawing.Size(200, 20)
        Me.lblSound.TabIndex = 5
        Me.lblSound.Text = "Sound after publishing:"
        '
        'cboSound
        '
        Me.cboSound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSound.Items.AddRange(New Object() {"Ding", "Done", "Music box", "Two-tone"})
        Me.cboSound.Location = New System.Drawing.Point(230, 131)
        Me.cboSound.Name = "cboSound"
        Me.cboSound.Size = New System.Drawing.Size(150, 24)
        Me.cboSound.TabIndex = 6
        '
        'lblStagingUserName
        '
        Me.lblStagingUserName.Location = New System.Drawing.Point(20, 166)
        Me.lblStagingUserName.Name = "lblStagingUserName"
        Me.lblStagingUserName.Size = New System.Drawing.Size(200, 20)
        Me.lblStagingUserName.TabIndex = 7
        Me.lblStagingUserName.Text = "Staging user name:"
        '
        'txtStagingUserName
        '
        Me.txtStagingUserName.Location = New System.Drawing.Point(230, 163)
        Me.txtStagingUserName.Name = "txtStagingUserName"
        Me.txtStagingUserName.Size = New System.Drawing.Size(250, 24)
        Me.txtStagingUserName.TabIndex = 8
        '
        'lblStagingPassword
        '
        Me.lblStagingPassword.Location = New System.Drawing.Point(20, 196)
        Me.lblStagingPassword.Name = "lblStagingPassword"
        Me.lblStagingPassword.Size = New System.Drawing.Size(200, 20)
        Me.lblStagingPassword.TabIndex = 9
        Me.lblStagingPassword.Text = "Staging password:"
        '
        'txtStagingPassword
        '
        Me.txtStagingPassword.UseSystemPasswordChar = True
        Me.txtStagingPassword.Location = New System.Drawing.Point(230, 193)
        Me.txtStagingPassword.Name = "txtStagingPassword"
        Me.txtStagingPassword.Size = New System.Drawing.Size(250, 24)
        Me.txtStagingPassword.TabIndex = 10
        '
        'lblChrome
        '
        Me.lblChrome.Location = New System.Drawing.Point(20, 226)
        Me.lblChrome.Name = "lblChrome"
        Me.lblChrome.Size = New System.Drawing.Size(200, 20)
        Me.lblChrome.TabIndex = 11
        Me.lblChrome.Text = "Chrome program:"
        '
        'txtChrome
        '
        Me.txtChrome.Location = New System.Drawing.Point(230, 223)
        Me.txtChrome.Name = "txtChrome"
        Me.txtChrome.Size = New System.Drawing.Size(250, 24)
        Me.txtChrome.TabIndex = 12
        '
        'lblArchiveLocation
        '
        Me.lblArchiveLocation.Location = New System.Drawing.Point(20, 256)
        Me.lblArchiveLocation.Name = "lblArchiveLocation"
        Me.lblArchiveLocation.Size = New System.Drawing.Size(200, 20)
        Me.lblArchiveLocation.TabIndex = 13
        Me.lblArchiveLocation.Text = "Archive location:"
        '
        'txtArchiveLocation
        '
        Me.txtArchiveLocation.ReadOnly = True
        Me.txtArchiveLocation.Location = New System.Drawing.Point(20, 279)
        Me.txtArchiveLocation.Name = "txtArchiveLocation"
        Me.txtArchiveLocation.Size = New System.Drawing.Size(380, 24)
        Me.txtArchiveLocation.TabIndex = 14
        '
        'btnArchiveLocation
        '
        Me.btnArchiveLocation.UseVisualStyleBackColor = True
        Me.btnArchiveLocation.Location = New System.Drawing.Point(405, 278)
        Me.btnArchiveLocation.Name = "btnArchiveLocation"
        Me.btnArchiveLocation.Size = New System.Drawing.Size(35, 26)
        Me.btnArchiveLocation.TabIndex = 15
        Me.btnArchiveLocation.Text = "..."
        '
        'btnDefaultArchiveLocation
        '
        Me.btnDefaultArchiveLocation.UseVisualStyleBackColor = True
        Me.btnDefaultArchiveLocation.Location = New System.Drawing.Point(445, 278)
        Me.btnDefaultArchiveLocation.Name = "btnDefaultArchiveLocation"
        Me.btnDefaultArchiveLocation.Size = New System.Drawing.Size(75, 26)
        Me.btnDefaultArchiveLocation.TabIndex = 16
        Me.btnDefaultArchiveLocation.Text = "Default"
        '
        'btnTeamManagement
        '
        Me.btnTeamManagement.UseVisualStyleBackColor = True
        Me.btnTeamManagement.Location = New System.Drawing.Point(20, 320)
        Me.btnTeamManagement.Name = "btnTeamManagement"
        Me.btnTeamManagement.Size = New System.Drawing.Size(160, 30)
        Me.btnTeamManagement.TabIndex = 17
        Me.btnTeamManagement.Text = "Team Management..."
        '
        'btnOK
        '
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Location = New System.Drawing.Point(340, 370)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 30)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Location = New System.Drawing.Point(435, 370)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 30)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'Options
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 415)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnTeamManagement)
        Me.Controls.Add(Me.btnDefaultArchiveLocation)
        Me.Controls.Add(Me.btnArchiveLocation)
        Me.Controls.Add(Me.txtArchiveLocation)
        Me.Controls.Add(Me.lblArchiveLocation)
        Me.Controls.Add(Me.txtChrome)
        Me.Controls.Add(Me.lblChrome)
        Me.Controls.Add(Me.txtStagingPassword)
        Me.Controls.Add(Me.lblStagingPassword)
        Me.Controls.Add(Me.txtStagingUserName)
        Me.Controls.Add(Me.lblStagingUserName)
        Me.Controls.Add(Me.cboSound)
        Me.Controls.Add(Me.lblSound)
        Me.Controls.Add(Me.chkCheckNewVersion)
        Me.Controls.Add(Me.chkAlwaysShowDetails)
        Me.Controls.Add(Me.chkAlwaysBackup)
        Me.Controls.Add(Me.cboStartupView)
        Me.Controls.Add(Me.lblStartupView)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PubAssist Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStartupView As Label
    Friend WithEvents cboStartupView As ComboBox
    Friend WithEvents chkAlwaysBackup As CheckBox
    Friend WithEvents chkAlwaysShowDetails As CheckBox
    Friend WithEvents chkCheckNewVersion As CheckBox
    Friend WithEvents lblSound As Label
    Friend WithEvents cboSound As ComboBox
    Friend WithEvents lblStagingUserName As Label
    Friend WithEvents txtStagingUserName As TextBox
    Friend WithEvents lblStagingPassword As Label
    Friend WithEvents txtStagingPassword As TextBox
    Friend WithEvents lblChrome As Label
    Friend WithEvents txtChrome As TextBox
    Friend WithEvents lblArchiveLocation As Label
    Friend WithEvents txtArchiveLocation As TextBox
    Friend WithEvents btnArchiveLocation As Button
    Friend WithEvents btnDefaultArchiveLocation As Button
    Friend WithEvents btnTeamManagement As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
