' Runs a publish job for the chosen profile while this window shows its progress. Load records the
' start time, counts the source files and starts a background worker. The worker zips the current
' output folder, optionally empties it, then copies the source's top-level files and folders into
' it. It reports fixed percentages (10, 40, 70, 100), which ProgressChanged turns into labels,
' check marks and enabled buttons, and it writes labels and the details box through Invoke-based
' helpers. When the worker ends, the completion handler shows the elapsed time and the file count,
' and the remaining handlers open, copy or mail the published location.
Imports System.IO
Imports System.IO.File
Imports System.Windows.Forms

Public Class frmPublishing
    ''' <summary>
    ''' start_time is set in Load and stop_time in RunWorkerCompleted, so elapsed_time also covers
    ''' the source-file count taken in Load after start_time.
    ''' </summary>
    Public start_time As DateTime
    Public stop_time As DateTime
    Public elapsed_time As TimeSpan
    Public PublishedFileCount As Integer
    ''' <summary>
    ''' Copied from the main form in Load. DoWork's handler for error 57 reads it to decide whether
    ''' to offer continuing without an archive.
    ''' </summary>
    Private ZipOutputSelected As Boolean

    ''' <summary>
    ''' Signature that SetLabelText_ThreadSafe uses to call itself again through Control.Invoke when
    ''' it runs off the UI thread.
    ''' </summary>
    Delegate Sub SetLabelText_Delegate(Label As Label, text As String)
    Public PublishScreenHelp As String = "https://documentation.example/Help/InfoDev_Tools/PubAssist/webhelp/Screens_Publishing.html"

    Private Sub frmPublishing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo err_Load
        Me.Icon = My.Resources.PubAssist
        ' 380 is the collapsed height and 555 the expanded one. lblDetails_Click toggles only
        ' between these two exact values, so any other height makes that click do nothing.
        Me.Height = 380

        ' These stay disabled until ProgressChanged receives 100, so none of them acts on a
        ' half-published folder.
        btnCopyToClipboard.Enabled = False
        btnOpenInBrowser.Enabled = False
        btnOpenInExplorer.Enabled = False
        btnEmail.Enabled = False

        ' Archives go to the location chosen in Options.
        My.Settings.ZipArchiveLocation = My.Settings.UserZipLocation

        If My.Settings.AlwaysShowPublishingDetails = True Then
            picArrow.Image = My.Resources.arrow_expanded
            Me.Height = 555
        Else
            picArrow.Image = My.Resources.arrow_collapsed
            Me.Height = 380
        End If
        
        ' Cleared so that a time appears only once RunWorkerCompleted fills it in.
        lblTimeToProcessResult.Text = ""
        ' Read here, on the main form's thread; the worker's thread has its own default forms.
        ZipOutputSelected = frmPubAssist.chkZipOutput.Checked
        start_time = Now
        PublishedFileCount = 0
        ' Counts files at every depth under sourcePath, and the integer becomes label text by
        ' implicit conversion. A missing source folder makes GetFiles throw, which sends control
        ' to err_Load.
        lblFilesToPublish.Text = Directory.GetFiles(sourcePath, "*.*", SearchOption.AllDirectories).Count
        ' Returns at once. The job runs in DoWork on a pool thread while this form keeps handling
        ' events.
        BackgroundWorker1.RunWorkerAsync()
        Exit Sub

' Codes 0 and 20 resume at the following statement. Any other code is shown as
' "number: description" and the sub ends, so an error before RunWorkerAsync means the worker never
' starts.
err_Load:
        Select Case Err.Number
            Case 0, 20
                Resume Next
        End Select
        MsgBox(Err.Number.ToString & ": " & Err.Description)
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Any exception in the body jumps to the handler at the end. Its MsgBox calls therefore
        ' run on the worker thread, not the UI thread.
        On Error GoTo err_BackgroundWorker1_DoWork

        ' Building a DirectoryInfo does not check that the folder exists. A missing source fails
        ' only later, at GetFileSystemInfos in the copy loop.
        Dim dirInfo = New DirectoryInfo(sourcePath)
        ' ReportProgress throws unless WorkerReportsProgress is set on the component. 10 makes
        ' ProgressChanged show the archiving text and enable lblProgress.
        BackgroundWorker1.ReportProgress(10)

        ' Makes sure the archive folder exists before any zip is written.
        If Not System.IO.Directory.Exists(My.Settings.ZipArchiveLocation) Then
            System.IO.Directory.CreateDirectory(My.Settings.ZipArchiveLocation)
        End If

        ' If selectedPath does not exist, the enumeration below throws and the handler takes over
        ' before anything is archived.
        Dim outputDirInfo As DirectoryInfo = New DirectoryInfo(selectedPath)
        ' Files at every depth count, so a folder that holds only subfolders is archived too.
        Dim sourceOutputHasFiles = outputDirInfo.EnumerateFiles("*", SearchOption.AllDirectories).Any()

        If sourceOutputHasFiles Then
            SetLabelText_ThreadSafe(lblArchivingExistingContent, "1. Archiving existing published content...")
            ' Staging zips SelectedStagingFolder and Production zips SelectedProdFolder. With any
            ' other value no zip is made, but the job still goes on to clean and copy.
            ' CreateFromDirectory throws an IOException if zipPath already exists.
            If SelectedPublishLocation = "Staging" Then
                System.IO.Compression.ZipFile.CreateFromDirectory(SelectedStagingFolder, zipPath)
            ElseIf SelectedPublishLocation = "Production" Then
                If Not System.IO.Directory.Exists(My.Settings.ZipArchiveLocation) Then
                    System.IO.Directory.CreateDirectory(SelectedProdFolder)
                Else
                    System.IO.Compression.ZipFile.CreateFromDirectory(SelectedProdFolder, zipPath)
                End If
            End If
        Else
            SetLabelText_ThreadSafe(lblArchivingExistingContent, "1. No files in ouput folder: no archive made.")
        End If

        If CleanOutputSelected = True Then
            SetLabelText_ThreadSafe(lblProgress, "Finished archiving... cleaning output folder...")
        Else
            SetLabelText_ThreadSafe(lblProgress, "Finished archiving... publishing new content...")
        End If
        ' Invoke runs SetArchivedImage on the UI thread and blocks the worker until it has
        ' finished.
        picArchiving.Invoke(New MethodInvoker(AddressOf SetArchivedImage))

        ' ReportProgress posts its event, so the handler for 40 may run after the labels set
        ' below.
        BackgroundWorker1.ReportProgress(40)

        ' Cancel stops the work here, before the output folder is cleaned, and before each entry
        ' is copied below.
        If BackgroundWorker1.CancellationPending Then e.Cancel = True : Exit Sub
        If CleanOutputSelected = True Then
            SetLabelText_ThreadSafe(lblProgress, "Cleaning the output folder...")
            ' Deletes files at every depth but keeps the folder tree, so empty subfolders remain
            ' before the copy.
            DeleteFilesFromFolder(selectedPath)
            ' 70 is reported only when cleaning. Otherwise picCleaning keeps its image and the bar
            ' jumps from 40 to 100.
            BackgroundWorker1.ReportProgress(70)
        End If

' Target of the Yes answer in the error 57 case.
publish_new_content:
        SetText("")
        SetLabelText_ThreadSafe(lblProgress, "Publishing new content...")
        ' Recreates the output folder if it is absent, so the copies below have a destination.
        If Not System.IO.Directory.Exists(selectedPath) Then
            System.IO.Directory.CreateDirectory(selectedPath)
        End If
        ' Copies only the source's top-level entries. Files are overwritten, and subfolders are
        ' copied whole with overwrite. For example, a.html and img\ become selectedPath\a.html and
        ' selectedPath\img\ with all of img's contents. Each entry is logged once.
        For Each item As FileSystemInfo In dirInfo.GetFileSystemInfos()
            ' Cancellation is checked only between entries, so a large folder already being copied
            ' runs to completion first.
            If BackgroundWorker1.CancellationPending Then e.Cancel = True : Exit Sub
            Dim newPath As String = System.IO.Path.Combine(selectedPath, item.Name)
            If TypeOf item Is FileInfo Then
                System.IO.File.Copy(item.FullName, newPath, True)
            Else
                My.Computer.FileSystem.CopyDirectory(item.FullName, newPath, True)
            End If
            SetText("Published: " & newPath & vbNewLine)
        Next

        BackgroundWorker1.ReportProgress(100)
        SetLabelText_ThreadSafe(lblProgress, "Your new content is published!")

        ' WaitToComplete blocks the worker thread, so RunWorkerCompleted and the time shown wait
        ' until the sound ends.
        PlayBackgroundSoundResource()

err_BackgroundWorker1_DoWork:
        ' Err.Number maps .NET exceptions to classic codes. For example, a
        ' DirectoryNotFoundException becomes 76 and a general IOException becomes 57.
        Select Case Err.Number
            Case 0, 20
                Resume Next
            Case 57
                ' When zip output is off, error 57 shows nothing and the worker simply ends.
                If ZipOutputSelected = True Then
                    Dim zipMsg As String
                    zipMsg = "Your selected output folder (" & startPath & ") could not be located for archiving." & vbNewLine & "Do you want to continue?"
                    Dim zipTitle As String = "Zip Archive - Location not found"
                    ' Yes/No buttons with a critical icon, and No as the default button.
                    Dim zipStyle = vbYesNo Or vbCritical Or vbDefaultButton2
                    Dim zipResponse = MsgBox(zipMsg, zipStyle, zipTitle)
                    ' Yes deletes the output files and resumes at the copy step, skipping
                    ' archiving and cleaning; Resume clears the error. No ends the worker with
                    ' nothing copied.
                    If zipResponse = vbYes Then
                        DeleteFilesFromFolder(selectedPath)
                        Resume publish_new_content
                    ElseIf zipResponse = vbNo Then
                        Exit Sub
                    End If
                End If
            ' After this message the worker ends. RunWorkerCompleted still runs and shows the time
            ' and file count.
            Case 76
                Dim PathsNotFound As String
                PathsNotFound = "One of the folders selected in the profile does not exist." & vbNewLine & "Please cancel the progress, verify all folders and try again."
                MsgBox(PathsNotFound)
            Case 91
                MsgBox(Err.Number.ToString & ": " & Err.Description)
            Case Else
                MsgBox(Err.Number.ToString & ": " & Err.Description)
        End Select
    End Sub

    ''' <summary>
    ''' When called from the worker, it calls itself again on the UI thread through a blocking
    ''' Invoke. It appends rather than replaces, so the details box builds up a log of everything
    ''' published.
    ''' </summary>
    Private Sub SetText(ByVal [text] As String)
        If Me.txtDetails.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.txtDetails.Invoke(d, New Object() {[text]})
        Else
            Me.txtDetails.AppendText([text])
        End If
    End Sub
    Delegate Sub SetTextCallback([text] As String)

    ''' <summary>
    ''' Marks the archiving step done; the worker invokes it on the UI thread.
    ''' </summary>
    Private Sub SetArchivedImage()
        picArchiving.Image = My.Resources.Check_mark_32_grn
    End Sub

    ''' <summary>
    ''' Settings 0 to 3 each choose a resource, and any other value plays the same sound as 3. The
    ''' call blocks the calling thread until playback ends.
    ''' </summary>
    Public Sub PlayBackgroundSoundResource()
        Select Case My.Settings.Sound
            Case 0
                My.Computer.Audio.Play(My.Resources.snd_ding, AudioPlayMode.WaitToComplete)
            Case 1
                My.Computer.Audio.Play(My.Resources.snd_done, AudioPlayMode.WaitToComplete)
            Case 2
                My.Computer.Audio.Play(My.Resources.snd_musicbox, AudioPlayMode.WaitToComplete)
            Case 3
                My.Computer.Audio.Play(My.Resources.snd_twotone, AudioPlayMode.WaitToComplete)
            Case Else
                My.Computer.Audio.Play(My.Resources.snd_twotone, AudioPlayMode.WaitToComplete)
        End Select
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, so it sets controls directly. Only 10, 40, 70 and 100 change anything
    ''' beyond the bar.
    ''' </summary>
    Private Sub ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        Select Case e.ProgressPercentage
            Case 10
                With lblProgress
                    .Text = "Archiving existing published content..."
                    .Enabled = True
                End With
            Case 40
                picArchiving.Image = My.Resources.Check_mark_32_grn
            Case 70
                picCleaning.Image = My.Resources.Check_mark_32_grn
            Case 100
                picPublishing.Image = My.Resources.Check_mark_32_grn
                ' At 100 the Cancel button becomes Close. Pressing it then skips the cancellation
                ' wait, because the worker is no longer busy.
                btnCancel.Text = "Close"
                btnOpenInExplorer.Enabled = True
                btnCopyToClipboard.Enabled = True
                btnOpenInBrowser.Enabled = True
                btnEmail.Enabled = True
        End Select

        ' The bar's range must include every reported value. The highest is 100.
        Me.ProgressBar1.Value = e.ProgressPercentage

    End Sub

    ''' <summary>
    ''' Same pattern as SetText, but it replaces the label's text instead of appending.
    ''' </summary>
    Private Sub SetLabelText_ThreadSafe(Label As Label, text As String)
        If Label.InvokeRequired Then
            Dim d As New SetLabelText_Delegate(AddressOf SetLabelText_ThreadSafe)
            Label.Invoke(d, New Object() {Label, text})
        Else
            Label.Text = text
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending. DoWork acts on it only at its two checkpoints,
    ''' before cleaning and before each copied entry.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If BackgroundWorker1.IsBusy = True AndAlso
            BackgroundWorker1.WorkerSupportsCancellation = True Then
            BackgroundWorker1.CancelAsync()
            ' The window stays until the worker has stopped, so that it does not write to a closed
            ' window.
            Do While BackgroundWorker1.IsBusy
                ' DoEvents lets the worker's blocking Invoke calls and its completion notice run.
                ' Without it, this loop would wait forever on a worker stuck in Invoke.
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End If
        ' Clears the main form's profile selection and fields, so the next publish starts from an
        ' empty profile.
        With frmPubAssist
            .lstProfiles1.SelectedItems.Clear()
            .txtProfileName2.Text = ""
            .txtProfilePubLoc2.Text = ""
            .txtProfileSource2.Text = ""
            .txtProfileStagingLoc2.Text = ""
            .chkStaging.Checked = False
            .chkProduction.Checked = False
        End With
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes every file in Folder and its subfolders, recursively, but removes no folders. For
    ''' example, out\a.txt and out\img\b.png are deleted, while out\img remains. A missing folder
    ''' does nothing.
    ''' </summary>
    Public Sub DeleteFilesFromFolder(Folder As String)
        If System.IO.Directory.Exists(Folder) Then
            For Each F As String In System.IO.Directory.GetFiles(Folder)
                System.IO.File.Delete(F)
            Next
            For Each D As String In System.IO.Directory.GetDirectories(Folder)
                DeleteFilesFromFolder(D)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork ends, whether it succeeded, was cancelled or stopped in
    ''' its error handler.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        stop_time = Now
        elapsed_time = stop_time.Subtract(start_time)
        ' Minutes and seconds, for example 75.4 s shows "1:15".
        lblTimeToProcessResult.Text = elapsed_time.ToString("m\:ss")
        ' Counts what is now in the output folder. Without cleaning, this includes files that were
        ' there before publishing.
        lblFilesPublishedResult.Text = Directory.GetFiles(selectedPath, "*.*", SearchOption.AllDirectories).Count
    End Sub

    Private Sub lblDetails_MouseEnter(sender As Object, e As EventArgs) Handles lblDetails.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblDetails_MouseLeave(sender As Object, e As EventArgs) Handles lblDetails.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles between the collapsed and expanded layouts and swaps the arrow image to match.
    ''' </summary>
    Private Sub lblDetails_Click(sender As Object, e As EventArgs) Handles lblDetails.Click
        Select Case Me.Height
            Case 380
                picArrow.Image = My.Resources.arrow_expanded
                Me.Height = 555
            Case 555
                picArrow.Image = My.Resources.arrow_collapsed
                Me.Height = 380
        End Select
    End Sub

    Private Sub btnOpenInExplorer_Click(sender As Object, e As EventArgs) Handles btnOpenInExplorer.Click
        ' Passing a folder path to Process.Start opens it with the shell's default handler.
        Process.Start(selectedPath)
    End Sub

    Private Sub btnCopyToClipboard_Click(sender As Object, e As EventArgs) Handles btnCopyToClipboard.Click
        ' SelectedURL belongs to the main form, so this shows whatever that form currently holds.
        My.Computer.Clipboard.SetText(frmPubAssist.SelectedURL)
        MsgBox("The following has been copied to the Clipboard:" & vbCrLf & frmPubAssist.SelectedURL)
    End Sub

    Private Sub btnOpenInBrowser_Click(sender As Object, e As EventArgs) Handles btnOpenInBrowser.Click
    End Sub

    ''' <summary>
    ''' The MouseEnter and MouseLeave pairs below swap each button's icon between its hover and
    ''' normal images.
    ''' </summary>
    Private Sub btnEmail_MouseEnter(sender As Object, e As EventArgs) Handles btnEmail.MouseEnter
        btnEmail.BackgroundImage = My.Resources.thin_rounded_icons_email_hover
    End Sub

    Private Sub btnEmail_MouseLeave(sender As Object, e As EventArgs) Handles btnEmail.MouseLeave
        btnEmail.BackgroundImage = My.Resources.thin_rounded_icons_email
    End Sub

    Private Sub btnCopyToClipboard_MouseEnter(sender As Object, e As EventArgs) Handles btnCopyToClipboard.MouseEnter
        btnCopyToClipboard.BackgroundImage = My.Resources.thin_rounded_icons_copy_hover
    End Sub

    Private Sub btnCopyToClipboard_MouseLeave(sender As Object, e As EventArgs) Handles btnCopyToClipboard.MouseLeave
        btnCopyToClipboard.BackgroundImage = My.Resources.thin_rounded_icons_copy
    End Sub

    Private Sub btnOpenInExplorer_MouseEnter(sender As Object, e As EventArgs) Handles btnOpenInExplorer.MouseEnter
        btnOpenInExplorer.BackgroundImage = My.Resources.thin_rounded_icons_folder_hover
    End Sub

    Private Sub btnOpenInExplorer_MouseLeave(sender As Object, e As EventArgs) Handles btnOpenInExplorer.MouseLeave
        btnOpenInExplorer.BackgroundImage = My.Resources.thin_rounded_icons_folder
    End Sub

    Private Sub btnOpenInBrowser_MouseEnter(sender As Object, e As EventArgs) Handles btnOpenInBrowser.MouseEnter
        btnOpenInBrowser.BackgroundImage = My.Resources.thin_rounded_icons_cloud_hover
    End Sub

    Private Sub btnOpenInBrowser_MouseLeave(sender As Object, e As EventArgs) Handles btnOpenInBrowser.MouseLeave
        btnOpenInBrowser.BackgroundImage = My.Resources.thin_rounded_icons_cloud
    End Sub

    ''' <summary>
    ''' Creates an Outlook mail item through COM interop and fills in the subject, body and
    ''' recipients. It attaches sFilename only when that is non-empty, then sends the message
    ''' without showing it.
    ''' </summary>
    Private Sub setEmailSend(ByVal sSubject As String, ByVal sBody As String, ByVal sTo As String, ByVal sCC As String, ByVal sFilename As String, ByVal sDisplayname As String)
        'http://www.vbforums.com/showthread.php?130364-Sending-Emails-in-VB-with-Outlook
        Dim outlookApp As Microsoft.Office.Interop.Outlook.Application
        Dim oMsg As Microsoft.Office.Interop.Outlook._MailItem
        outlookApp = New Microsoft.Office.Interop.Outlook.Application
        oMsg = outlookApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)

        oMsg.Subject = sSubject
        oMsg.Body = sBody
        oMsg.To = sTo
        oMsg.CC = sCC
        ' FileName should contain the path of attachment.
        If sFilename <> "" Then
            oMsg.Attachments.Add(sFilename, Type.Missing, sBody.Length, sDisplayname)

        End If

        oMsg.Send()
        MessageBox.Show("Email Send", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' Builds an HTML message that names the profile and links to SelectedURL, and leaves the To
    ''' and CC fields empty.
    ''' </summary>
    Private Sub CreateMailItem()
        ' Create the Outlook application.
        Dim oApp As Microsoft.Office.Interop.Outlook.Application = New Microsoft.Office.Interop.Outlook.Application()
        ' Create a new MailItem.
        Dim oMsg As Microsoft.Office.Interop.Outlook._MailItem = CType(oApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem), Microsoft.Office.Interop.Outlook.MailItem)

        Dim strbody As New System.Text.StringBuilder
        strbody.Append("<table width='600px' style='border-collapse: collapse' cellpadding='0' cellspacing='0' rules='rows' frame='vsides' style='font-family:Segoe UI Light; font-size:12px;'>")
        strbody.Append("<tr><td><p><img width='600' height='81' src='https://documentation.example/Help/resources/img/InfoDev/headers/TeamCommunication.png' /></p></td></tr>")
        strbody.Append("<tr><td style='background-color:rgb(46,116,181); color:white; padding:5px' width='600' nowrap='nowrap' valign='top'><p align='center'><strong>Online Documentation Published</strong></p></td></tr>")
        strbody.Append("<tr><td width='600' valign='top' style='font-family:Arial; font-size:9px; padding: 5px; border:1px solid #000;'><p align='center'><strong>This communication is being sent to all TEAM NAME members.</strong></p></td></tr>")
        strbody.Append("<tr><td width='600' valign='top' style='padding:5px; border:1px solid #000;'><p>The <i>")
        strbody.Append(frmPubAssist.ProfileName)
        strbody.Append("</i> has been published. Please review here: </p><p><a href='")
        strbody.Append(frmPubAssist.SelectedURL)
        strbody.Append("'>")
        strbody.Append(frmPubAssist.ProfileName)
        strbody.Append("</a></p></td></tr>")
        strbody.Append("<tr><td></td></tr></table>")

        oMsg.Subject = frmPubAssist.ProfileName & " Published"
        oMsg.To = ""
        oMsg.CC = ""
        oMsg.HTMLBody = strbody.ToString
        oMsg.Importance = Microsoft.Office.Interop.Outlook.OlImportance.olImportanceNormal

        ' Display(False) opens the message non-modally, so the user adds recipients and sends it.
        oMsg.Display(False)

    End Sub

    ''' <summary>
    ''' Opens the team selection window non-modally, and this window stays usable.
    ''' </summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        TeamSelection.Show()
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

    Private Sub OpenInDefaultBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInDefaultBrowserToolStripMenuItem.Click
        ' Starting a URL directly opens it in the system's default browser.
        Process.Start(frmPubAssist.SelectedURL)
    End Sub

    Private Sub btnOpenInBrowser_MouseUp(sender As Object, e As MouseEventArgs) Handles btnOpenInBrowser.MouseUp
        ' The menu is shown first and then moved to the cursor position.
        ContextMenuStrip1.Show()
        ContextMenuStrip1.Left = MousePosition.X
        ContextMenuStrip1.Top = MousePosition.Y
    End Sub

    Private Sub OpenInInternetExplorerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInInternetExplorerToolStripMenuItem.Click
        Process.Start("iexplore", frmPubAssist.SelectedURL)
    End Sub

    Private Sub OpenInChromeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInChromeToolStripMenuItem.Click
        'must be done in options
        Dim ChromeEXE As String = Options.txtChrome.Text
        ' An empty path in Options falls back to a fixed install path. Otherwise the executable
        ' named there is started with the URL as its argument.
        If ChromeEXE = "" Then
            Process.Start("C:\Program Files (x86)\Google\Chrome\Application\chrome.exe", frmPubAssist.SelectedURL)
        Else : Process.Start(ChromeEXE, frmPubAssist.SelectedURL)
        End If
    End Sub
End Class
