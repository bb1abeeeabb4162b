<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishing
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPublishing))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblArchivingExistingContent = New System.Windows.Forms.Label()
        Me.lblCleaningOutputFolder = New System.Windows.Forms.Label()
        Me.lblPublishingNewContent = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.picPublishing = New System.Windows.Forms.PictureBox()
        Me.picCleaning = New System.Windows.Forms.PictureBox()
        Me.picArchiving = New System.Windows.Forms.PictureBox()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblFilesPublished = New System.Windows.Forms.Label()
        Me.lblTimeToProcess = New System.Windows.Forms.Label()
        Me.lblFilesPublishedResult = New System.Windows.Forms.Label()
        Me.lblTimeToProcessResult = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFilesToPublish = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDetails = New System.Windows.Forms.TextBox()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.picArrow = New System.Windows.Forms.PictureBox()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCopyToClipboard = New System.Windows.Forms.Button()
        Me.btnOpenInBrowser = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenInDefaultBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenInInternetExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenInChromeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOpenInExplorer = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.picPublishing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCleaning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picArchiving, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 198)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(553, 21)
        Me.ProgressBar1.TabIndex = 0
        '
        'lblArchivingExistingContent
        '
        Me.lblArchivingExistingContent.AutoSize = True
        Me.lblArchivingExistingContent.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArchivingExistingContent.Location = New System.Drawing.Point(219, 25)
        Me.lblArchivingExistingContent.Name = "lblArchivingExistingContent"
        Me.lblArchivingExistingContent.Size = New System.Drawing.Size(214, 21)
        Me.lblArchivingExistingContent.TabIndex = 1
        Me.lblArchivingExistingContent.Text = "1. Archiving existing content..."
        '
        'lblCleaningOutputFolder
        '
        Me.lblCleaningOutputFolder.AutoSize = True
        Me.lblCleaningOutputFolder.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleaningOutputFolder.Location = New System.Drawing.Point(219, 66)
        Me.lblCleaningOutputFolder.Name = "lblCleaningOutputFolder"
        Me.lblCleaningOutputFolder.Size = New System.Drawing.Size(191, 21)
        Me.lblCleaningOutputFolder.TabIndex = 2
        Me.lblCleaningOutputFolder.Text = "2. Cleaning output folder..."
        '
        'lblPublishingNewContent
        '
        Me.lblPublishingNewContent.AutoSize = True
        Me.lblPublishingNewContent.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublishingNewContent.Location = New System.Drawing.Point(219, 107)
        Me.lblPublishingNewContent.Name = "lblPublishingNewContent"
        Me.lblPublishingNewContent.Size = New System.Drawing.Size(197, 21)
        Me.lblPublishingNewContent.TabIndex = 3
        Me.lblPublishingNewContent.Text = "3. Publishing new content..."
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(446, 284)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 30)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'picPublishing
        '
        Me.picPublishing.Image = CType(resources.GetObject("picPublishing.Image"), System.Drawing.Image)
        Me.picPublishing.Location = New System.Drawing.Point(178, 101)
        Me.picPublishing.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picPublishing.Name = "picPublishing"
        Me.picPublishing.Size = New System.Drawing.Size(37, 42)
        Me.picPublishing.TabIndex = 7
        Me.picPublishing.TabStop = False
        '
        'picCleaning
        '
        Me.picCleaning.Image = CType(resources.GetObject("picCleaning.Image"), System.Drawing.Image)
        Me.picCleaning.Location = New System.Drawing.Point(178, 60)
        Me.picCleaning.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picCleaning.Name = "picCleaning"
        Me.picCleaning.Size = New System.Drawing.Size(37, 42)
        Me.picCleaning.TabIndex = 6
        Me.picCleaning.TabStop = False
        '
        'picArchiving
        '
        Me.picArchiving.Image = CType(resources.GetObject("picArchiving.Image"), System.Drawing.Image)
        Me.picArchiving.Location = New System.Drawing.Point(178, 20)
        Me.picArchiving.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picArchiving.Name = "picArchiving"
        Me.picArchiving.Size = New System.Drawing.Size(37, 42)
        Me.picArchiving.TabIndex = 5
        Me.picArchiving.TabStop = False
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.Location = New System.Drawing.Point(17, 176)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(20, 18)
        Me.lblProgress.TabIndex = 8
        Me.lblProgress.Text = "..."
        '
        'lblFilesPublished
        '
        Me.lblFilesPublished.AutoSize = True
        Me.lblFilesPublished.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilesPublished.Location = New System.Drawing.Point(15, 51)
        Me.lblFilesPublished.Name = "lblFilesPublished"
        Me.lblFilesPublished.Size = New System.Drawing.Size(150, 20)
        Me.lblFilesPublished.TabIndex = 9
        Me.lblFilesPublished.Text = "Total files published: "
        '
        'lblTimeToProcess
        '
        Me.lblTimeToProcess.AutoSize = True
        Me.lblTimeToProcess.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeToProcess.Location = New System.Drawing.Point(15, 78)
        Me.lblTimeToProcess.Name = "lblTimeToProcess"
        Me.lblTimeToProcess.Size = New System.Drawing.Size(152, 20)
        Me.lblTimeToProcess.TabIndex = 10
        Me.lblTimeToProcess.Text = "Total time to process:"
        '
        'lblFilesPublishedResult
        '
        Me.lblFilesPublishedResult.AutoSize = True
        Me.lblFilesPublishedResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilesPublishedResult.Location = New System.Drawing.Point(182, 51)
        Me.lblFilesPublishedResult.Name = "lblFilesPublishedResult"
        Me.lblFilesPublishedResult.Size = New System.Drawing.Size(17, 20)
        Me.lblFilesPublishedResult.TabIndex = 11
        Me.lblFilesPublishedResult.Text = "0"
        '
        'lblTimeToProcessResult
        '
        Me.lblTimeToProcessResult.AutoSize = True
        Me.lblTimeToProcessResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeToProcessResult.Location = New System.Drawing.Point(182, 78)
        Me.lblTimeToProcessResult.Name = "lblTimeToProcessResult"
        Me.lblTimeToProcessResult.Size = New System.Drawing.Size(53, 20)
        Me.lblTimeToProcessResult.TabIndex = 12
        Me.lblTimeToProcessResult.Text = "Label2"
        '
        'Timer1
        '
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Source files to publish:"
        '
        'lblFilesToPublish
        '
        Me.lblFilesToPublish.AutoSize = True
        Me.lblFilesToPublish.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilesToPublish.Location = New System.Drawing.Point(182, 24)
        Me.lblFilesToPublish.Name = "lblFilesToPublish"
        Me.lblFilesToPublish.Size = New System.Drawing.Size(17, 20)
        Me.lblFilesToPublish.TabIndex = 14
        Me.lblFilesToPublish.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblFilesToPublish)
        Me.GroupBox1.Controls.Add(Me.lblFilesPublished)
        Me.GroupBox1.Controls.Add(Me.lblTimeToProcess)
        Me.GroupBox1.Controls.Add(Me.lblTimeToProcessResult)
        Me.GroupBox1.Controls.Add(Me.lblFilesPublishedResult)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 216)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(258, 106)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'txtDetails
        '
        Me.txtDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails.Location = New System.Drawing.Point(12, 354)
        Me.txtDetails.Multiline = True
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDetails.Size = New System.Drawing.Size(553, 150)
        Me.txtDetails.TabIndex = 17
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = True
        Me.lblDetails.Location = New System.Drawing.Point(518, 322)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(47, 17)
        Me.lblDetails.TabIndex = 18
        Me.lblDetails.Text = "Details"
        '
        'picArrow
        '
        Me.picArrow.Image = Global.PubAssist.My.Resources.Resources.arrow_collapsed
        Me.picArrow.Location = New System.Drawing.Point(511, 328)
        Me.picArrow.Name = "picArrow"
        Me.picArrow.Size = New System.Drawing.Size(6, 9)
        Me.picArrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picArrow.TabIndex = 19
        Me.picArrow.TabStop = False
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = Global.PubAssist.My.Resources.Resources.PubAssist_icon_512
        Me.pictureBox1.Location = New System.Drawing.Point(-92, -88)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(256, 256)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureBox1.TabIndex = 23
        Me.pictureBox1.TabStop = False
        '
        'btnCopyToClipboard
        '
        Me.btnCopyToClipboard.BackgroundImage = Global.PubAssist.My.Resources.Resources.thin_rounded_icons_copy
        Me.btnCopyToClipboard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopyToClipboard.FlatAppearance.BorderSize = 0
        Me.btnCopyToClipboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCopyToClipboard.Location = New System.Drawing.Point(430, 235)
        Me.btnCopyToClipboard.Name = "btnCopyToClipboard"
        Me.btnCopyToClipboard.Size = New System.Drawing.Size(34, 34)
        Me.btnCopyToClipboard.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.btnCopyToClipboard, "Copy the location of the selected location to the clipboard.")
        Me.btnCopyToClipboard.UseVisualStyleBackColor = True
        '
        'btnOpenInBrowser
        '
        Me.btnOpenInBrowser.BackgroundImage = Global.PubAssist.My.Resources.Resources.thin_rounded_icons_cloud
        Me.btnOpenInBrowser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenInBrowser.ContextMenuStrip = Me.ContextMenuStrip1
        Me.btnOpenInBrowser.FlatAppearance.BorderSize = 0
        Me.btnOpenInBrowser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenInBrowser.Location = New System.Drawing.Point(480, 235)
        Me.btnOpenInBrowser.Name = "btnOpenInBrowser"
        Me.btnOpenInBrowser.Size = New System.Drawing.Size(34, 34)
        Me.btnOpenInBrowser.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.btnOpenInBrowser, "Open the published files in the default web browser.")
        Me.btnOpenInBrowser.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenInDefaultBrowserToolStripMenuItem, Me.ToolStripSeparator1, Me.OpenInInternetExplorerToolStripMenuItem, Me.OpenInChromeToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(206, 76)
        '
        'OpenInDefaultBrowserToolStripMenuItem
        '
        Me.OpenInDefaultBrowserToolStripMenuItem.Name = "OpenInDefaultBrowserToolStripMenuItem"
        Me.OpenInDefaultBrowserToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.OpenInDefaultBrowserToolStripMenuItem.Text = "Open in Default Browser"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(202, 6)
        '
        'OpenInInternetExplorerToolStripMenuItem
        '
        Me.OpenInInternetExplorerToolStripMenuItem.Name = "OpenInInternetExplorerToolStripMenuItem"
        Me.OpenInInternetExplorerToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.OpenInInternetExplorerToolStripMenuItem.Text = "Open in Internet Explorer"
        '
        'OpenInChromeToolStripMenuItem
        '
        Me.OpenInChromeToolStripMenuItem.Name = "OpenInChromeToolStripMenuItem"
        Me.OpenInChromeToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.OpenInChromeToolStripMenuItem.Text = "Open in Chrome"
        '
        'btnOpenInExplorer
        '
        Me.btnOpenInExplorer.BackgroundImage = Global.PubAssist.My.Resources.Resources.thin_rounded_icons_folder
        Me.btnOpenInExplorer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenInExplorer.FlatAppearance.BorderSize = 0
        Me.btnOpenInExplorer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenInExplorer.Location = New System.Drawing.Point(530, 235)
        Me.btnOpenInExplorer.Name = "btnOpenInExplorer"
        Me.btnOpenInExplorer.Size = New System.Drawing.Size(34, 34)
        Me.btnOpenInExplorer.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.btnOpenInExplorer, "Show in Explorer.")
        Me.btnOpenInExplorer.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.BackgroundImage = Global.PubAssist.My.Resources.Resources.thin_rounded_icons_email
        Me.btnEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEmail.FlatAppearance.BorderSize = 0
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Location = New System.Drawing.Point(380, 235)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(34, 34)
        Me.btnEmail.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.btnEmail, "Send an email with publishing information.")
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.PubAssist.My.Resources.Resources.Toolbar_bg
        Me.PictureBox2.Location = New System.Drawing.Point(352, 227)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(400, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'frmPublishing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(577, 516)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnOpenInExplorer)
        Me.Controls.Add(Me.btnOpenInBrowser)
        Me.Controls.Add(Me.btnCopyToClipboard)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.picArrow)
        Me.Controls.Add(Me.lblDetails)
        Me.Controls.Add(Me.txtDetails)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.picPublishing)
        Me.Controls.Add(Me.picCleaning)
        Me.Controls.Add(Me.picArchiving)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPublishingNewContent)
        Me.Controls.Add(Me.lblCleaningOutputFolder)
        Me.Controls.Add(Me.lblArchivingExistingContent)
        Me.Controls.Add(Me.PictureBox2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPublishing"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Publishing"
        CType(Me.picPublishing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCleaning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picArchiving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblArchivingExistingContent As System.Windows.Forms.Label
    Friend WithEvents lblCleaningOutputFolder As System.Windows.Forms.Label
    Friend WithEvents lblPublishingNewContent As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picArchiving As System.Windows.Forms.PictureBox
    Friend WithEvents picCleaning As System.Windows.Forms.PictureBox
    Friend WithEvents picPublishing As System.Windows.Forms.PictureBox
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblFilesPublished As System.Windows.Forms.Label
    Friend WithEvents lblTimeToProcess As System.Windows.Forms.Label
    Friend WithEvents lblFilesPublishedResult As System.Windows.Forms.Label
    Friend WithEvents lblTimeToProcessResult As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFilesToPublish As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents picArrow As System.Windows.Forms.PictureBox
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCopyToClipboard As System.Windows.Forms.Button
    Friend WithEvents btnOpenInBrowser As System.Windows.Forms.Button
    Friend WithEvents btnOpenInExplorer As System.Windows.Forms.Button
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpenInDefaultBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenInInternetExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenInChromeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
