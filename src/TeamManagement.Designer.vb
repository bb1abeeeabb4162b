<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TeamManagement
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
        Me.lvTeam = New System.Windows.Forms.ListView()
        Me.txtTeamEmail = New System.Windows.Forms.TextBox()
        Me.btnDeleteTeam = New System.Windows.Forms.Button()
        Me.txtTeamName = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvTeam
        '
        Me.lvTeam.Location = New System.Drawing.Point(12, 89)
        Me.lvTeam.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lvTeam.Name = "lvTeam"
        Me.lvTeam.Size = New System.Drawing.Size(420, 177)
        Me.lvTeam.TabIndex = 12
        Me.lvTeam.UseCompatibleStateImageBehavior = False
        '
        'txtTeamEmail
        '
        Me.txtTeamEmail.Location = New System.Drawing.Point(201, 38)
        Me.txtTeamEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTeamEmail.Name = "txtTeamEmail"
        Me.txtTeamEmail.Size = New System.Drawing.Size(231, 25)
        Me.txtTeamEmail.TabIndex = 10
        Me.txtTeamEmail.Text = "Enter team email address"
        '
        'btnDeleteTeam
        '
        Me.btnDeleteTeam.Location = New System.Drawing.Point(438, 89)
        Me.btnDeleteTeam.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDeleteTeam.Name = "btnDeleteTeam"
        Me.btnDeleteTeam.Size = New System.Drawing.Size(110, 34)
        Me.btnDeleteTeam.TabIndex = 13
        Me.btnDeleteTeam.Text = "Delete Selection"
        Me.btnDeleteTeam.UseVisualStyleBackColor = True
        '
        'txtTeamName
        '
        Me.txtTeamName.Location = New System.Drawing.Point(12, 38)
        Me.txtTeamName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(181, 25)
        Me.txtTeamName.TabIndex = 9
        Me.txtTeamName.Text = "Enter team name"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(438, 36)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(110, 27)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(440, 229)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(108, 37)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(438, 131)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 34)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Delete All"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupToolStripMenuItem, Me.RestoreToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(562, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.Image = My.Resources.icon_save
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.BackupToolStripMenuItem.Text = "Backup..."
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Image = My.Resources.icon_restore
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.RestoreToolStripMenuItem.Text = "Restore..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TeamManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 278)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lvTeam)
        Me.Controls.Add(Me.txtTeamEmail)
        Me.Controls.Add(Me.btnDeleteTeam)
        Me.Controls.Add(Me.txtTeamName)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TeamManagement"
        Me.Text = "PubAssist - Team Management"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvTeam As ListView
    Friend WithEvents txtTeamEmail As TextBox
    Friend WithEvents btnDeleteTeam As Button
    Friend WithEvents txtTeamName As TextBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents BackupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
