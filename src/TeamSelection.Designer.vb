<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TeamSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TeamSelection))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtTeamName = New System.Windows.Forms.TextBox()
        Me.btnDeleteTeam = New System.Windows.Forms.Button()
        Me.txtTeamEmail = New System.Windows.Forms.TextBox()
        Me.lvTeam = New System.Windows.Forms.ListView()
        Me.comboHeaderType = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picHeaderPreview = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkIncludeCredentials = New System.Windows.Forms.CheckBox()
        Me.chkPublishedToStaging = New System.Windows.Forms.CheckBox()
        Me.chkPublishedToProduction = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picHeaderPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(318, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The email will be branded to the following selections:"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(454, 456)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(373, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(384, 33)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 26)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtTeamName
        '
        Me.txtTeamName.Location = New System.Drawing.Point(17, 34)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(156, 25)
        Me.txtTeamName.TabIndex = 1
        Me.txtTeamName.Text = "Enter team name"
        '
        'btnDeleteTeam
        '
        Me.btnDeleteTeam.Location = New System.Drawing.Point(384, 139)
        Me.btnDeleteTeam.Name = "btnDeleteTeam"
        Me.btnDeleteTeam.Size = New System.Drawing.Size(113, 26)
        Me.btnDeleteTeam.TabIndex = 5
        Me.btnDeleteTeam.Text = "Delete Selection"
        Me.btnDeleteTeam.UseVisualStyleBackColor = True
        '
        'txtTeamEmail
        '
        Me.txtTeamEmail.Location = New System.Drawing.Point(179, 34)
        Me.txtTeamEmail.Name = "txtTeamEmail"
        Me.txtTeamEmail.Size = New System.Drawing.Size(199, 25)
        Me.txtTeamEmail.TabIndex = 2
        Me.txtTeamEmail.Text = "Enter team email address"
        '
        'lvTeam
        '
        Me.lvTeam.Location = New System.Drawing.Point(17, 67)
        Me.lvTeam.Name = "lvTeam"
        Me.lvTeam.Size = New System.Drawing.Size(361, 98)
        Me.lvTeam.TabIndex = 4
        Me.lvTeam.UseCompatibleStateImageBehavior = False
        '
        'comboHeaderType
        '
        Me.comboHeaderType.FormattingEnabled = True
        Me.comboHeaderType.Items.AddRange(New Object() {"DITA-XML Notification", "Publication Update", "Request for Review", "Team Communication", "Vasont Communication"})
        Me.comboHeaderType.Location = New System.Drawing.Point(6, 24)
        Me.comboHeaderType.Name = "comboHeaderType"
        Me.comboHeaderType.Size = New System.Drawing.Size(174, 25)
        Me.comboHeaderType.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picHeaderPreview)
        Me.GroupBox1.Controls.Add(Me.comboHeaderType)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 86)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select a Header type..."
        '
        'picHeaderPreview
        '
        Me.picHeaderPreview.Location = New System.Drawing.Point(186, 24)
        Me.picHeaderPreview.Name = "picHeaderPreview"
        Me.picHeaderPreview.Size = New System.Drawing.Size(300, 41)
        Me.picHeaderPreview.TabIndex = 10
        Me.picHeaderPreview.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtTeamName)
        Me.GroupBox2.Controls.Add(Me.btnAdd)
        Me.GroupBox2.Controls.Add(Me.lvTeam)
        Me.GroupBox2.Controls.Add(Me.btnDeleteTeam)
        Me.GroupBox2.Controls.Add(Me.txtTeamEmail)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(514, 202)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select a team..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 168)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(52, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "You can manage, backup and restore emails in Tools > Options."
        '
        'chkIncludeCredentials
        '
        Me.chkIncludeCredentials.AutoSize = True
        Me.chkIncludeCredentials.Location = New System.Drawing.Point(32, 397)
        Me.chkIncludeCredentials.Name = "chkIncludeCredentials"
        Me.chkIncludeCredentials.Size = New System.Drawing.Size(182, 38)
        Me.chkIncludeCredentials.TabIndex = 12
        Me.chkIncludeCredentials.Text = "Include staging credentials" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in team email"
        Me.chkIncludeCredentials.UseVisualStyleBackColor = True
        '
        'chkPublishedToStaging
        '
        Me.chkPublishedToStaging.AutoSize = True
        Me.chkPublishedToStaging.Location = New System.Drawing.Point(32, 370)
        Me.chkPublishedToStaging.Name = "chkPublishedToStaging"
        Me.chkPublishedToStaging.Size = New System.Drawing.Size(147, 21)
        Me.chkPublishedToStaging.TabIndex = 13
        Me.chkPublishedToStaging.Text = "Published to Staging"
        Me.chkPublishedToStaging.UseVisualStyleBackColor = True
        '
        'chkPublishedToProduction
        '
        Me.chkPublishedToProduction.AutoSize = True
        Me.chkPublishedToProduction.Location = New System.Drawing.Point(279, 370)
        Me.chkPublishedToProduction.Name = "chkPublishedToProduction"
        Me.chkPublishedToProduction.Size = New System.Drawing.Size(166, 21)
        Me.chkPublishedToProduction.TabIndex = 14
        Me.chkPublishedToProduction.Text = "Published to Production"
        Me.chkPublishedToProduction.UseVisualStyleBackColor = True
        '
        'TeamSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 499)
        Me.Controls.Add(Me.chkPublishedToProduction)
        Me.Controls.Add(Me.chkPublishedToStaging)
        Me.Controls.Add(Me.chkIncludeCredentials)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TeamSelection"
        Me.Text = "Email Configuration"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picHeaderPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents txtTeamName As TextBox
    Friend WithEvents btnDeleteTeam As Button
    Friend WithEvents txtTeamEmail As TextBox
    Friend WithEvents lvTeam As ListView
    Friend WithEvents comboHeaderType As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents picHeaderPreview As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chkIncludeCredentials As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents chkPublishedToStaging As CheckBox
    Friend WithEvents chkPublishedToProduction As CheckBox
End Class
