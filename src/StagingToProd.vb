' Publishes a staging folder to a production folder on a background thread. Load reads both
' locations from frmPubAssist, shows them in labels and the progress box, counts the staging files
' and starts BackgroundWorker2, whose DoWork reads the paths back from those labels. The worker
' zips any existing production content to the archive location, deletes the production files, then
' copies staging in by zipping it to a temporary archive inside production and extracting it
' there. All progress text passes through AppendTextBox so the worker can write to the UI.
' Completion hides the animation, turns the button into Close and plays the sound chosen in
' settings.
Imports System.IO
Imports System.IO.Compression

Public Class StagingToProd

#Region "MultiThreading BGW1"
    ''' <summary>
    ''' Lets AppendTextBox call itself again on the thread that owns the text box.
    ''' </summary>
    Private Delegate Sub AppendTextBoxDelegate(ByVal TB As TextBox, ByVal txt As String)
    ''' <summary>
    ''' Does the same archive-and-clean flow as BackgroundWorker2, but publishes by copying each
    ''' top-level staging entry with overwrite instead of going through a zip.
    ''' </summary>
    Private Sub bgwStagingToProd_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim StagingDir As String = lblStagingLocation.Text
        Dim OutputDir As String = lblProdLocation.Text

        If Not Directory.Exists(My.Settings.ZipArchiveLocation) Then
            Directory.CreateDirectory(My.Settings.ZipArchiveLocation)
        Else
            AppendTextBox(txtProgress, vbCrLf & "Production files are archived to: " & vbCrLf & My.Settings.ZipArchiveLocation)
        End If

        Dim outputDirInfo As New DirectoryInfo(OutputDir)
        ' Like the check in the second worker, this looks at files at every depth.
        Dim has_files = outputDirInfo.EnumerateFiles("*", SearchOption.AllDirectories).Any()

        If has_files Then
            AppendTextBox(txtProgress, vbCrLf & "Archiving existing Production files...")
            ZipFile.CreateFromDirectory(SelectedStagingFolder, zipPath)
            AppendTextBox(txtProgress, vbCrLf & "Production files successfully archived.")

            DeleteFilesFromFolder(OutputDir)

            AppendTextBox(txtProgress, vbCrLf & "Production location cleaned in preparation of new files.")
        Else
            AppendTextBox(txtProgress, vbCrLf & "No files in ouput folder: no archive made.")
        End If

        'Copy the files and overwrite destination files if they already exist.
        Dim stagingDirInfo As New DirectoryInfo(StagingDir)

        ' Only the top-level entries are visited here. A folder is copied whole with
        ' CopyDirectory, and overwrite True merges it into a same-named folder in production.
        For Each fsi As FileSystemInfo In stagingDirInfo.GetFileSystemInfos
            Dim destPath As String = Path.Combine(OutputDir, fsi.Name)

            If TypeOf fsi Is FileInfo Then
                File.Copy(fsi.FullName, destPath, True)
            Else
                My.Computer.FileSystem.CopyDirectory(fsi.FullName, destPath, True)
            End If

            AppendTextBox(txtProgress, vbCrLf & "Published: " & destPath)
        Next

        AppendTextBox(txtProgress, vbCrLf & vbCrLf & "Finished!")

        Select Case Err.Number
            Case 0, 20 : Resume Next
            Case Else
                MsgBox(Err.Number.ToString & ": " & Err.Description)
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Invoke is synchronous, so the worker waits until the text has been appended. Lines therefore
    ''' appear in the order the worker wrote them.
    ''' </summary>
    Private Sub AppendTextBox(ByVal TB As TextBox, ByVal txt As String)
        If TB.InvokeRequired = True Then
            TB.Invoke(New AppendTextBoxDelegate(AddressOf AppendTextBox), TB, txt)
        Else
            TB.AppendText(txt)
        End If
    End Sub

    ''' <summary>
    ''' Shows the two locations, counts the staging files and starts BackgroundWorker2. If the
    ''' staging folder is missing, GetFiles throws, the handler shows the message, and the method
    ''' ends without starting the worker.
    ''' </summary>
    Private Sub StagingToProd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler

        Me.Icon = My.Resources.PubAssist
        PictureBox1.Visible = True

        'archives go to the location chosen in Options
        My.Settings.ZipArchiveLocation = My.Settings.UserZipLocation

        txtProgress.Text = "Copying files from:  " & frmPubAssist.StagingLocation & vbCrLf & _
                           "Copying files to:       " & frmPubAssist.ProdLocation

        lblStagingLocation.Text = frmPubAssist.StagingLocation
        lblProdLocation.Text = frmPubAssist.ProdLocation

        ' The count includes files in every subfolder. A staging folder with files a.txt and
        ' sub\b.txt reports 2.
        Dim TotalFiles As Integer = Directory.GetFiles(frmPubAssist.StagingLocation, "*.*", System.IO.SearchOption.AllDirectories).Count
        AppendTextBox(txtProgress, vbCrLf & "Copying " & TotalFiles.ToString & " files." & vbCrLf)

        'This will center the form in the parent window perfectly.  
        CenterToParent()

        ' Started last because the worker reads the staging and production paths from the labels
        ' set above.
        BackgroundWorker2.RunWorkerAsync()

' A normal run falls through into this handler with Err.Number 0.
ErrorHandler:
        Select Case Err.Number
            Case 0, 20 : Resume Next
            Case Else
                MsgBox(Err.Number.ToString & ": " & Err.Description)
        End Select
    End Sub
    ''' <summary>
    ''' Deletes every file in the tree but leaves all folders in place, so production keeps its
    ''' folder structure. A missing folder is skipped without error.
    ''' </summary>
    Public Sub DeleteFilesFromFolder(ByVal Folder As String)
        If Directory.Exists(Folder) Then
            For Each Filepath As String In Directory.GetFiles(Folder)
                File.Delete(Filepath)
            Next

            For Each dirPath As String In Directory.GetDirectories(Folder)
                DeleteFilesFromFolder(dirPath)
            Next
        End If
    End Sub

    'Used to handle the drawing of the custom progress bar
    Private Sub StagingToProd_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
    End Sub
    ''' <summary>
    ''' The arc starts at 12 o'clock, because GDI+ measures angles clockwise from 3 o'clock, and 3.6
    ''' degrees stand for each percent. At 25 percent the green arc sweeps 90 degrees, and the grey
    ''' arc starts at 0 and sweeps the remaining 270.
    ''' </summary>
    Public Sub DrawProgress(ByVal g As Graphics, ByVal rect As Rectangle, ByVal percentage As Single)
        Dim sweepAngle As Single = CSng(3.6 * percentage)
        Dim nsweepAngle As Single = 360.0F - sweepAngle
        Using sweepPen As Pen = New Pen(Color.LightSeaGreen, 2)
            Using remainderPen As Pen = New Pen(Color.LightGray, 2)
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
                g.DrawArc(sweepPen, rect, -90, sweepAngle)
                g.DrawArc(remainderPen, rect, sweepAngle - 90, nsweepAngle)
            End Using
        End Using

        Using textFont As Font = New Font(Me.Font.FontFamily, 14)
            Dim caption As String = percentage.ToString + "%"
            Dim textSize As SizeF = g.MeasureString(caption, textFont)
            ' Centres the caption in rect. For a 100 by 100 rect at the origin and a 40 by 20
            ' caption, it is drawn at (30, 40).
            Dim textLocation As Point = New Point(CInt(rect.Left + (rect.Width / 2) - (textSize.Width / 2)), CInt(rect.Top + (rect.Height / 2) - (textSize.Height / 2)))
            g.DrawString(caption, textFont, Brushes.Black, textLocation)
        End Using
    End Sub

#Region "Multithreading controls"
    Delegate Sub SetLabelText_Delegate(Label As Label, text As String)
    ''' <summary>
    ''' If called off the UI thread, it re-enters through the form's Invoke so the label is only set
    ''' on the UI thread.
    ''' </summary>
    Private Sub SetLabelText_ThreadSafe(Label As Label, newText As String)
        If Label.InvokeRequired = True Then
            Dim d As SetLabelText_Delegate = New SetLabelText_Delegate(AddressOf SetLabelText_ThreadSafe)
            Me.Invoke(d, New Object() {Label, newText})
        Else
            Label.Text = newText
        End If
    End Sub
#End Region


    ''' <summary>
    ''' The button reads Cancel while work runs. The completion handlers change it to Close.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Select Case btnCancel.Text
            Case "Cancel"
                If BackgroundWorker2.IsBusy = True Then
                    If BackgroundWorker2.WorkerSupportsCancellation Then
                        ' Cancel the asynchronous operation, which Load started; the window stays
                        ' until it has stopped, so that it does not write to a closed window.
                        BackgroundWorker2.CancelAsync()
                        ' Invoke calls from the worker and the worker's completion are both
                        ' handled on the UI thread. Pumping messages here lets them run, so IsBusy
                        ' can become False while this loop waits.
                        Do While BackgroundWorker2.IsBusy
                            Application.DoEvents()
                            Threading.Thread.Sleep(20)
                        Loop
                    End If
                End If
                GoTo CloseForm

            Case "Close"
                ' The Close path requests cancellation if the worker is still busy but does not
                ' wait for it to stop.
                GoTo CancelWorkerAndClose

            Case Else
                GoTo CloseForm
        End Select

CancelWorkerAndClose:
        If BackgroundWorker2.IsBusy = True Then
            If BackgroundWorker2.WorkerSupportsCancellation Then
                ' Cancel the asynchronous operation.
                BackgroundWorker2.CancelAsync()
            End If
        End If

        Me.Close()

CloseForm:
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sound settings 0 to 3 pick a resource, and any other value plays the same sound as 3.
    ''' WaitToComplete blocks the calling thread, which is the UI thread when the completion
    ''' handlers call it.
    ''' </summary>
    Sub PlayBackgroundSoundResource()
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
    ''' Runs on the UI thread after BackgroundWorker1's DoWork returns and resets the form for
    ''' closing.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        On Error GoTo ErrorHandler

        PictureBox1.Visible = False
        btnCancel.Text = "Close"
        PlayBackgroundSoundResource()

ErrorHandler:
        Select Case Err.Number
            Case 0, 20 : Resume Next
            Case Else
                MsgBox(Err.Number.ToString & ": " & Err.Description)
        End Select
    End Sub
    ''' <summary>
    ''' Checks for cancellation between stages. Any exit through e.Cancel still raises
    ''' RunWorkerCompleted.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        On Error GoTo ErrorHandler
        Dim StagingDir As String = lblStagingLocation.Text
        Dim OutputDir As String = lblProdLocation.Text

        ' The folder path is only printed when it already existed. A newly created one is not
        ' reported.
        If Not Directory.Exists(My.Settings.ZipArchiveLocation) Then
            Directory.CreateDirectory(My.Settings.ZipArchiveLocation)
        Else
            AppendTextBox(txtProgress, vbCrLf & "Production files are archived to: " & vbCrLf & My.Settings.ZipArchiveLocation)
        End If

        Dim outputDirInfo As New DirectoryInfo(OutputDir)
        ' Files at every depth count, so a production folder that holds only subfolders is
        ' archived and cleaned too.
        Dim has_files = outputDirInfo.EnumerateFiles("*", SearchOption.AllDirectories).Any()

        ' Cancel stops the work before the archive, before the clean-up and before the copy.
        If BackgroundWorker2.CancellationPending Then e.Cancel = True : Exit Sub
        If has_files Then
            AppendTextBox(txtProgress, vbCrLf & "Archiving existing Production files...")
            ZipFile.CreateFromDirectory(OutputDir, zipPath)
            AppendTextBox(txtProgress, vbCrLf & "Production files successfully archived.")

            If BackgroundWorker2.CancellationPending Then e.Cancel = True : Exit Sub

            ' Deleting the production files matters because ExtractToDirectory throws if a file it
            ' extracts already exists. The folders left behind do not block extraction.
            DeleteFilesFromFolder(OutputDir)

            AppendTextBox(txtProgress, vbCrLf & "Production location cleaned in preparation of new files.")
        Else
            AppendTextBox(txtProgress, vbCrLf & "No files in ouput folder: no archive made.")
        End If

        ' The temporary zip is written inside production, then deleted once its contents have been
        ' extracted there.
        Dim Path_to_zipfile As String = OutputDir & "\TempArchive.zip"

        If BackgroundWorker2.CancellationPending Then e.Cancel = True : Exit Sub

        ZipFile.CreateFromDirectory(StagingDir, Path_to_zipfile)
        ZipFile.ExtractToDirectory(Path_to_zipfile, OutputDir)
        File.Delete(Path_to_zipfile)

        ' Lists production after extraction. Production held no files before this step, so the
        ' total reflects what came from staging.
        Dim files = GetFilesRecursive(OutputDir)

        For Each publishedFile In files
            AppendTextBox(txtProgress, vbCrLf & publishedFile)
        Next

        AppendTextBox(txtProgress, vbCrLf & "Total number of files published: " & files.Count.ToString)

        AppendTextBox(txtProgress, vbCrLf & vbCrLf & "Finished!")

ErrorHandler:
        Select Case Err.Number
            ' Codes 0 and 20 are resumed without a message. Every other code is shown in a
            ' message box.
            Case 0, 20 : Resume Next
            Case Else
                MsgBox(Err.Number.ToString & ": " & Err.Description)
        End Select

    End Sub

    ''' <summary>
    ''' Also runs after a cancelled DoWork, so the button reads Close and the sound plays even when
    ''' the publish stopped early.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        On Error GoTo ErrorHandler

        PictureBox1.Visible = False
        btnCancel.Text = "Close"
        PlayBackgroundSoundResource()

ErrorHandler:
        Select Case Err.Number
            Case 0, 20 : Resume Next
            Case Else
                MsgBox(Err.Number.ToString & ": " & Err.Description)
        End Select
    End Sub

    ''' <summary>
    ''' Writes each file in the fixed C:\Temp folder to the console, then waits for a line of input.
    ''' </summary>
    Sub ListAllFilesInFolder()
        For Each f As String In Directory.GetFiles("C:\Temp")
            Console.WriteLine(f)
        Next
        Console.ReadLine()
    End Sub
    ''' <summary>
    ''' Walks the tree depth-first with an explicit stack instead of recursion. A folder that throws
    ''' is skipped silently, along with everything under it. A missing initial folder gives an empty
    ''' list.
    ''' </summary>
    Public Shared Function GetFilesRecursive(ByVal initial As String) As List(Of String)
        Dim result As New List(Of String)
        Dim stack As New Stack(Of String)

        stack.Push(initial)

        Do While (stack.Count > 0)
            Dim dir As String = stack.Pop
            Try
                result.AddRange(Directory.GetFiles(dir, "*.*"))

                For Each dn As String In Directory.GetDirectories(dir)
                    ' Subfolders are pushed in order, so they are visited in reverse. With
                    ' subfolders A and B, B's files come first.
                    stack.Push(dn)
                Next
            Catch ex As Exception
            End Try
        Loop

        Return result
    End Function

End Class
