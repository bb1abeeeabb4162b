<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Archives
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Archives))
        Me.btnDeleteAllArchives = New System.Windows.Forms.Button()
        Me.btnOpenArchiveLocation = New System.Windows.Forms.Button()
        Me.lvArchives = New System.Windows.Forms.ListView()
        Me.lblArchives = New System.Windows.Forms.Label()
        Me.lblNumberOfFiles = New System.Windows.Forms.Label()
        Me.lblTotalSize = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDeleteAllArchives
        '
        Me.btnDeleteAllArchives.Location = New System.Drawing.Point(362, 346)
        Me.btnDeleteAllArchives.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDeleteAllArchives.Name = "btnDeleteAllArchives"
        Me.btnDeleteAllArchives.Size = New System.Drawing.Size(187, 31)
        Me.btnDeleteAllArchives.TabIndex = 7
        Me.btnDeleteAllArchives.Text = "Send all to Recycle Bin"
        Me.btnDeleteAllArchives.UseVisualStyleBackColor = True
        '
        'btnOpenArchiveLocation
        '
        Me.btnOpenArchiveLocation.Location = New System.Drawing.Point(581, 346)
        Me.btnOpenArchiveLocation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOpenArchiveLocation.Name = "btnOpenArchiveLocation"
        Me.btnOpenArchiveLocation.Size = New System.Drawing.Size(131, 31)
        Me.btnOpenArchiveLocation.TabIndex = 6
        Me.btnOpenArchiveLocation.Text = "Show in Explorer"
        Me.btnOpenArchiveLocation.UseVisualStyleBackColor = True
        '
        'lvArchives
        '
        Me.lvArchives.Location = New System.Drawing.Point(14, 75)
        Me.lvArchives.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lvArchives.Name = "lvArchives"
        Me.lvArchives.Size = New System.Drawing.Size(702, 241)
        Me.lvArchives.TabIndex = 5
        Me.lvArchives.UseCompatibleStateImageBehavior = False
        Me.lvArchives.View = System.Windows.Forms.View.Details
        '
        'lblArchives
        '
        Me.lblArchives.AutoSize = True
        Me.lblArchives.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArchives.Location = New System.Drawing.Point(12, 36)
        Me.lblArchives.Name = "lblArchives"
        Me.lblArchives.Size = New System.Drawing.Size(182, 17)
        Me.lblArchives.TabIndex = 4
        Me.lblArchives.Text = "Previous Publishing Archives"
        '
        'lblNumberOfFiles
        '
        Me.lblNumberOfFiles.AutoSize = True
        Me.lblNumberOfFiles.Location = New System.Drawing.Point(12, 346)
        Me.lblNumberOfFiles.Name = "lblNumberOfFiles"
        Me.lblNumberOfFiles.Size = New System.Drawing.Size(109, 17)
        Me.lblNumberOfFiles.TabIndex = 8
        Me.lblNumberOfFiles.Text = "lblNumberOfFiles"
        '
        'lblTotalSize
        '
        Me.lblTotalSize.AutoSize = True
        Me.lblTotalSize.Location = New System.Drawing.Point(12, 367)
        Me.lblTotalSize.Name = "lblTotalSize"
        Me.lblTotalSize.Size = New System.Drawing.Size(74, 17)
        Me.lblTotalSize.TabIndex = 9
        Me.lblTotalSize.Text = "lblTotalSize"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.ScreenHelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(723, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ScreenHelpToolStripMenuItem
        '
        Me.ScreenHelpToolStripMenuItem.Name = "ScreenHelpToolStripMenuItem"
        Me.ScreenHelpToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.ScreenHelpToolStripMenuItem.Text = "Screen Help"
        '
        'Archives
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 395)
        Me.Controls.Add(Me.lblTotalSize)
        Me.Controls.Add(Me.lblNumberOfFiles)
        Me.Controls.Add(Me.btnDeleteAllArchives)
        Me.Controls.Add(Me.btnOpenArchiveLocation)
        Me.Controls.Add(Me.lvArchives)
        Me.Controls.Add(Me.lblArchives)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(739, 433)
        Me.Name = "Archives"
        Me.Text = "PubAssist Archives"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDeleteAllArchives As System.Windows.Forms.Button
    Friend WithEvents btnOpenArchiveLocation As System.Windows.Forms.Button
    Friend WithEvents lvArchives As System.Windows.Forms.ListView
    Friend WithEvents lblArchives As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfFiles As System.Windows.Forms.Label
    Friend WithEvents lblTotalSize As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenHelpToolStripMenuItem As ToolStripMenuItem
End Class
