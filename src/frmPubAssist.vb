' Runs the main window of a publishing helper. It keeps a list of named profiles, each with a
' source, a staging and a production folder path, and saves them as an XML file in the user's
' application data folder. Load reads that file into the list view, and adding, updating or
' deleting rows rewrites the whole file through SaveListviewToXML; backup and restore copy the
' file to and from a chosen place. Selecting a row copies its paths into the detail text boxes,
' form fields and the variables sourcePath, SelectedStagingFolder, SelectedProdFolder and zipPath,
' and builds help-server URLs. The publish buttons check those text boxes before opening the
' publishing dialogs, and a status-bar label starts a timer-driven update check that compares a
' server version text with the running product version.
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.ComponentModel
Public Class frmPubAssist
    Public FeedbackURL As String = "https://documentation.example/Help/Resources/Feedback/application/index.html?app=PubAssist"
    ''' <summary>
    ''' Built from the selected profile's production path in lstProfiles1_SelectedIndexChanged;
    ''' stays empty until a row is selected.
    ''' </summary>
    Public FinalProdURL As String = ""
    Public FinalStagingURL As String = ""
    Public HeaderSelection As Integer
    ''' <summary>
    ''' Base to which the staging and production paths, minus their first three characters, are
    ''' appended to form FinalStagingURL and FinalProdURL.
    ''' </summary>
    Public HelpServerPrefix As String = "https://documentation.example/Help/"
    Public MainHelp As String = "https://documentation.example/Help/InfoDev/InfoDev_Tools/PubAssist/webhelp/About.html"
    ''' <summary>
    ''' Opened by the form's help button when IsConnectionAvailable returns True.
    ''' </summary>
    Public MainScreenHelp As String = "https://documentation.example/Help/InfoDev/InfoDev_Tools/PubAssist/webhelp/Screens_Main.html"
    ''' <summary>
    ''' ProdLocation, ProfileName, SourceLocation and StagingLocation are set together whenever a
    ''' row is selected.
    ''' </summary>
    Public ProdLocation As String = ""
    Public ProfileName As String = ""
    Public SelectedLocationURL As String
    Public SelectedTeam As String = ""
    ''' <summary>
    ''' Holds either FinalProdURL or FinalStagingURL, depending on which publish checkbox was last
    ''' checked, or on chkProduction at the moment a row is selected.
    ''' </summary>
    Public SelectedURL As String = ""
    Public SourceLocation As String = ""
    Public StagingLocation As String = ""
    Public TeamEmail As String = ""
    Public ViewArchivesScreenHelp As String = "https://documentation.example/Help/InfoDev/InfoDev_Tools/PubAssist/webhelp/Screens_ViewArchives.html"

    ''' <summary>
    ''' Acts only when the progress bar already reads 100. That happens when an earlier timer-driven
    ''' check ended on "latest version" and left the bar full. Otherwise it just restores the
    ''' default cursor and leaves the check to Timer1_Tick.
    ''' </summary>
    Sub CheckForUpdates()
        If ToolStripProgressBar1.Value = 100 Then
            Dim resp As HttpWebResponse
            Try
                resp = DirectCast(WebRequest.Create(
                    "https://documentation.example/Help/InfoDev/InfoDev_Tools/PubAssist/version.txt").GetResponse, HttpWebResponse)
            Catch ex As WebException
                ' The timer's check that follows says so.
                Exit Sub
            End Try
            Dim srs As String = New StreamReader(resp.GetResponseStream).ReadToEnd
            resp.Close()

            Dim localVersion As String
            Dim onlineVersion As String
            onlineVersion = srs
            localVersion = Application.ProductVersion
            If onlineVersion.Contains(localVersion) Then
                ToolStripStatusLabel2.Text = "You have the latest version!"
            Else
                'Show message to user.
                Dim yesno As Integer =
                    MessageBox.Show("An update is available. Do you wish to download now?", "PubAssist Update Available",
                                    MessageBoxButtons.YesNo)
                If yesno = DialogResult.No Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                'Handle user's decision
                Select Case yesno
                    Case DialogResult.Yes
                        ToolStripStatusLabel2.Text = "Downloading update!"
                        ' Lets the embedded browser control fetch
                        ' GlobalVariables.PubAssistExecutable. The cursor is reset on both the No
                        ' and the Yes path.
                        WebBrowser1.Navigate(GlobalVariables.PubAssistExecutable)
                        Cursor = Cursors.Default
                        Exit Select
                End Select

            End If
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes every file in Folder and, by recursion, in each subfolder, but leaves the folders
    ''' themselves in place. A folder that does not exist is skipped without error. A locked or
    ''' read-only file makes File.Delete throw and stops the walk part way.
    ''' </summary>
    Sub DeleteFilesFromFolder(Folder As String)

        If IO.Directory.Exists(Folder) Then
            For Each f As String In IO.Directory.GetFiles(Folder)
                IO.File.Delete(f)
            Next
            For Each folderToDelete As String In IO.Directory.GetDirectories(Folder)
                DeleteFilesFromFolder(folderToDelete)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Any exception from a full GET to a fixed public site is treated as no connection. On success
    ''' the response is closed so the connection is released.
    ''' </summary>
    Function IsConnectionAvailable() As Boolean
        Dim objUrl As New System.Uri("http://www.youtube.com")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse
        Try
            objResp = objWebReq.GetResponse

            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            objResp = Nothing
            objWebReq = Nothing
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites the whole file at loc (anything whose ToString gives a path) from the list view.
    ''' Each row becomes one Profile element with Name, Source, Staging and Production taken from
    ''' sub-items 0 to 3, the order the loaders in PubAssist_Load and RestoreToolStripMenuItem_Click
    ''' read back. An empty list writes a Profiles element with no children, and a row with fewer
    ''' than four sub-items throws.
    ''' </summary>
    Sub SaveListviewToXML(loc As Object)
        Dim writerSettings As New XmlWriterSettings()
        writerSettings.Indent = True

        ' XmlWriter.Create replaces any existing file, and Using closes the writer even when a row
        ' throws.
        Using writer As XmlWriter = XmlWriter.Create(loc.ToString(), writerSettings)
            writer.WriteStartDocument()
            writer.WriteStartElement("Profiles")
            For i As Integer = 0 To lstProfiles1.Items.Count - 1
                writer.WriteStartElement("Profile")
                writer.WriteElementString("Name", lstProfiles1.Items(i).SubItems(0).Text)
                writer.WriteElementString("Source", lstProfiles1.Items(i).SubItems(1).Text)
                writer.WriteElementString("Staging", lstProfiles1.Items(i).SubItems(2).Text)
                writer.WriteElementString("Production", lstProfiles1.Items(i).SubItems(3).Text)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
        End Using
    End Sub
    ''' <summary>
    ''' Copies the live profiles.xml into the chosen folder under the fixed name
    ''' PubAssistProfiles.xml, the name the restore dialog offers first. Add and update call this
    ''' handler directly when cbBackup is checked, so the folder dialog appears after each such
    ''' save. If profiles.xml does not exist yet, CopyFile throws.
    ''' </summary>
    Private Sub BackupProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupProfilesToolStripMenuItem.Click

        Dim currentProfilesLocation As String

        currentProfilesLocation = Application.UserAppDataPath & "\profiles.xml"

        Dim folderDlg As FolderBrowserDialog = New FolderBrowserDialog
        folderDlg.ShowNewFolderButton = True
        folderDlg.Description = "Select a folder in which to store the Profile Backup"
        folderDlg.SelectedPath = "C:\"
        If folderDlg.ShowDialog() = DialogResult.OK Then
            My.Computer.FileSystem.CopyFile(currentProfilesLocation, folderDlg.SelectedPath & "\PubAssistProfiles.xml", overwrite:=True)
            MsgBox("Profiles successfully backed up to:  " & folderDlg.SelectedPath, , "InfoDev PubAssist")

        End If

    End Sub

    ''' <summary>
    ''' Empties the production tree of files, then copies the whole staging tree over it, so files
    ''' removed from staging do not survive in production. Both paths come from the detail text
    ''' boxes rather than from the selected row.
    ''' </summary>
    Private Sub bgwStagingToProd_DoWork(sender As Object, e As DoWorkEventArgs)
        DeleteFilesFromFolder(txtProfilePubLoc2.Text)
        My.Computer.FileSystem.CopyDirectory(txtProfileStagingLoc2.Text, txtProfilePubLoc2.Text, overwrite:=True)

    End Sub

    Private Sub BrowseToProd_Click(sender As Object, e As EventArgs) Handles BrowseToProd.Click
        With FolderBrowserDialog1

            .Description = "Select the PRODUCTION location to place your files."
            .RootFolder = System.Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True

            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                ' Only the text box changes here; the stored profile is updated later by Add or
                ' Update.
                txtProfilePubLoc2.Text = FolderBrowserDialog1.SelectedPath

            End If

        End With
    End Sub

    Private Sub BrowseToStaging_Click(sender As Object, e As EventArgs) Handles BrowseToStaging.Click
        With FolderBrowserDialog1

            .Description = "Select the STAGING location to place your files."
            .RootFolder = System.Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True

            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                txtProfileStagingLoc2.Text = FolderBrowserDialog1.SelectedPath
            End If
        End With
    End Sub
    ''' <summary>
    ''' The caption names the view the button will switch to, so caption and view mode flip
    ''' together. PubAssist_Load sets the starting pair from StartupProfilesView.
    ''' </summary>
    Private Sub btn_ViewMode_Click(sender As Object, e As EventArgs) Handles btn_ViewMode.Click
        Select Case btn_ViewMode.Text
            Case "View List"
                btn_ViewMode.Text = "View Details"
                lstProfiles1.View = View.List
            Case "View Details"
                btn_ViewMode.Text = "View List"
                lstProfiles1.View = View.Details
        End Select
    End Sub

    ''' <summary>
    ''' Checks the four text boxes in the order name, source, staging, production and reports only
    ''' the first empty one; a value of spaces counts as filled. A passing entry is added even when
    ''' a row with the same name exists. It is then saved at once, and the boxes are cleared for the
    ''' next entry.
    ''' </summary>
    Private Sub btnAddProfile1_Click(sender As Object, e As EventArgs) Handles btnAddProfile1.Click
        Dim PNEMessage As String = "You must provide a name for the Profile."
        Dim SEMessage As String = "You must provide a Source location for the Profile."
        Dim STEMessage As String = "You must provide a Staging location for the Profile."
        Dim PROEMessage As String = "You must provide a Production location for the Profile."

        If txtProfileName2.Text = "" Then
            MsgBox(PNEMessage, , "InfoDev DITA Tools - Add Profile")
        ElseIf txtProfileSource2.Text = "" Then
            MsgBox(SEMessage, , "InfoDev DITA Tools - Add Profile")
        ElseIf txtProfileStagingLoc2.Text = "" Then
            MsgBox(STEMessage, , "InfoDev DITA Tools - Add Profile")
        ElseIf txtProfilePubLoc2.Text = "" Then
            MsgBox(PROEMessage, , "InfoDev DITA Tools - Add Profile")
        Else

            Dim itm As New ListViewItem
            itm.Text = txtProfileName2.Text
            itm.SubItems.Add(txtProfileSource2.Text)
            itm.SubItems.Add(txtProfileStagingLoc2.Text)
            itm.SubItems.Add(txtProfilePubLoc2.Text)
            lstProfiles1.Items.Add(itm)

            ' Saving before the boxes are cleared and before the backup runs means the backup
            ' copies a file that already holds the new row.
            SaveListviewToXML(Application.UserAppDataPath & "\profiles.xml")
            txtProfileName2.Text = ""
            txtProfilePubLoc2.Text = ""
            txtProfileSource2.Text = ""
            txtProfileStagingLoc2.Text = ""

            If cbBackup.Checked = True Then
                BackupProfilesToolStripMenuItem_Click(sender, e)
            End If

        End If

    End Sub

    Private Sub btnBrowseToSource_Click(sender As Object, e As EventArgs) Handles btnBrowseToSource.Click
        With FolderBrowserDialog1
            .Description = "Select the folder containing your SOURCE files."
            .SelectedPath = "C:\"
            .ShowNewFolderButton = False

            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                txtProfileSource2.Text = FolderBrowserDialog1.SelectedPath
            End If
        End With
    End Sub

    Private Sub btnDeleteAllProfiles_Click(sender As Object, e As EventArgs) Handles btnDeleteAllProfiles.Click
        Dim msg As String
        Dim style As MsgBoxStyle
        Dim title As String
        Dim response As MsgBoxResult

        msg = "This will delete all configured profiles. Do you want to continue?"
        title = "Delete Profiles Confirmation"
        ' DefaultButton2 makes No the default answer, so pressing Enter keeps the profiles.
        style = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2

        response = MsgBox(msg, style, title)

        If response = MsgBoxResult.Yes Then 'Yes selected

            ' After Yes, the list, the detail boxes and the saved file are all emptied; earlier
            ' backups are left as they are.
            lstProfiles1.Items.Clear()
            txtProfileName2.Text = ""
            txtProfileSource2.Text = ""
            txtProfileStagingLoc2.Text = ""
            txtProfilePubLoc2.Text = ""

            SaveListviewToXML(Application.UserAppDataPath & "\profiles.xml")

        End If
    End Sub

    Private Sub btnDelSelProfile_Click(sender As Object, e As EventArgs) Handles btnDelSelProfile.Click


        ' Every selected row is removed first and the file is written once afterwards, so it
        ' matches the list after the whole batch.
        For Each f As ListViewItem In Me.lstProfiles1.SelectedItems
            lstProfiles1.Items.Remove(f)

        Next
        SaveListviewToXML(Application.UserAppDataPath & "\profiles.xml")
    End Sub

    ''' <summary>
    ''' Writes the four detail boxes into the focused row, taken as the row to update once at least
    ''' one row is selected. Sub-items 1 to 3 hold source, staging and production, the layout the
    ''' add and load code build. It then saves and, if cbBackup is checked, runs the backup dialog.
    ''' </summary>
    Private Sub btnProfileUpdate1_Click(sender As Object, e As EventArgs) Handles btnProfileUpdate1.Click

        If lstProfiles1.SelectedItems.Count = 0 Then
            MsgBox("You must select a profile from the Profiles list.", MsgBoxStyle.Exclamation, "Publishing Assistant")
            Exit Sub
        End If
        lstProfiles1.FocusedItem.Text = txtProfileName2.Text
        lstProfiles1.FocusedItem.SubItems(1).Text = txtProfileSource2.Text
        lstProfiles1.FocusedItem.SubItems(2).Text = txtProfileStagingLoc2.Text
        lstProfiles1.FocusedItem.SubItems(3).Text = txtProfilePubLoc2.Text
        SaveListviewToXML(Application.UserAppDataPath & "\profiles.xml")

        If cbBackup.Checked = True Then
            BackupProfilesToolStripMenuItem_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Checks run in this order: source folder exists, staging folder exists when staging is
    ''' checked, production folder exists when production is checked, a profile name is present, and
    ''' at least one target is checked. The first failure shows a message and stops. The folder
    ''' checks read the text boxes, so edited but unsaved paths are what get tested.
    ''' </summary>
    Private Sub btnPublish_Click(sender As Object, e As EventArgs) Handles btnPublish.Click


        'Verify Source Location
        If Not Directory.Exists(txtProfileSource2.Text) Then
            MsgBox("The source folder cannot be located." & vbCrLf & "Please verify the location of the source folder and try again.", MsgBoxStyle.Exclamation, "Invalid Source Folder")
            Exit Sub
        Else
            'Verify Staging and Prod locations as needed.

            If chkStaging.Checked = True Then
                ' The null-conditional operator yields Nothing when no row has focus instead of
                ' throwing, so selectedPath is then Nothing.
                selectedPath = lstProfiles1.FocusedItem?.SubItems(2).Text
                If Not Directory.Exists(txtProfileStagingLoc2.Text) Then
                    MsgBox("The staging folder cannot be located." & vbCrLf & "Please verify the location of the staging folder and try again." & vbCrLf & vbCrLf & "(Hint: Verify that you are connected through VPN if working remote. If connected to VPN for an extended period, try reconnecting.)", MsgBoxStyle.Exclamation, "Invalid Staging Folder")
                    Exit Sub
                End If
            End If
            If chkProduction.Checked = True Then
                selectedPath = lstProfiles1.FocusedItem?.SubItems(3).Text
                If Not Directory.Exists(txtProfilePubLoc2.Text) Then
                    MsgBox("The production folder cannot be located." & vbCrLf & "Please verify the location of the production folder and try again." & vbCrLf & vbCrLf & "(Hint: Verify that you are connected through VPN if working remote. If connected to VPN for an extended period, try reconnecting.)", MsgBoxStyle.Exclamation, "Invalid Production Folder")
                    Exit Sub
                End If
            End If
            If txtProfileName2.Text = "" Then
                MsgBox("You must select a profile from the Profiles list." & vbCrLf & vbCrLf & "If no profile is available in the list, create one by clicking Add Profile.", MsgBoxStyle.Exclamation, "Publishing Assistant")
                Exit Sub
            Else
                If chkProduction.Checked = False And chkStaging.Checked = False Then
                    MsgBox("You must select to publish to Staging or Production.", MsgBoxStyle.Exclamation, "Publishing Assistant")
                    Exit Sub
                Else

                    ' frmPublishing is the default instance, so properties set on it, such as the
                    ' height from PubAssist_Load, persist between showings. The three step images
                    ' are reset to the grey check mark before each run.
                    With frmPublishing
                        .StartPosition = FormStartPosition.CenterParent

                        .picArchiving.Image = My.Resources.Check_mark_32_gry
                        .picCleaning.Image = My.Resources.Check_mark_32_gry
                        .picPublishing.Image = My.Resources.Check_mark_32_gry

                    End With

                    frmPublishing.ShowDialog()
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Before the StagingToProd dialog opens, both text boxes must be non-empty, the staging folder
    ''' must exist and hold at least one file at its top level, and the production folder must
    ''' exist. Because EnumerateFiles looks only at the top level, a staging folder holding only
    ''' subfolders is reported as having no files.
    ''' </summary>
    Private Sub btnStagingToProd_Click(sender As Object, e As EventArgs) Handles btnStagingToProd.Click
        'Add progress bar for activity

        On Error GoTo ErrorHandler

        If txtProfileStagingLoc2.Text = "" Then
            MsgBox("The Staging location for the selected profile requires a valid path.", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf txtProfilePubLoc2.Text = "" Then
            MsgBox("The Production location for the selected profile requires a valid path.", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        Dim di As IO.DirectoryInfo
        If IO.Directory.Exists(txtProfileStagingLoc2.Text) Then
            di = New IO.DirectoryInfo(txtProfileStagingLoc2.Text)

            If di.EnumerateFiles.Any Then
                On Error Resume Next

            Else
                MsgBox("There are no files located in the Staging location for the selected profile." & vbCrLf & "Verify the profile details and try again.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Else
            MsgBox("The Staging location for the selected profile does not exist." & vbCrLf & "Verify you currently have access to the staging location. (VPN?)", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If IO.Directory.Exists(txtProfilePubLoc2.Text) Then


        Else
            MsgBox("The Production location for the selected profile does not exist." & vbCrLf & "Verify you currently have access to the production location. (VPN?)", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        StagingToProd.ShowDialog()
        Exit Sub

' Errors 13, 20 and 5 show their number and description; in every case execution resumes at the
' statement after the one that failed.
ErrorHandler:
        Select Case Err.Number

            Case 0%
                Resume Next
            Case 13%, 20%, 5%
                MsgBox(Err.Number & ": " & Err.Description & vbCrLf & " There appears to be an issue with ")
                Resume Next
            Case Else
                Resume Next
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into CleanOutputSelected. PubAssist_Load sets both to True and hides
    ''' the box.
    ''' </summary>
    Private Sub chkCleanOutput_CheckedChanged(sender As Object, e As EventArgs) Handles chkCleanOutput.CheckedChanged
        If chkCleanOutput.Checked = True Then
            CleanOutputSelected = True
        Else
            CleanOutputSelected = False
        End If
    End Sub
    ''' <summary>
    ''' Checking production unchecks staging, which raises chkStaging_CheckedChanged. That handler
    ''' skips its If and writes "staging", then control returns here and writes "production". The
    ''' setting line sits outside the If, so unchecking production also stores "production".
    ''' </summary>
    Private Sub chkProduction_CheckedChanged(sender As Object, e As EventArgs) Handles chkProduction.CheckedChanged
        If chkProduction.Checked = True Then
            SelectedPublishLocation = "Production"
            chkStaging.Checked = False
            SelectedURL = FinalProdURL
        End If
        My.Settings.PublishingTo = "production"
    End Sub

    ''' <summary>
    ''' Mirror of the production handler. Checking staging runs chkProduction_CheckedChanged first,
    ''' which writes "production", and this line then leaves "staging" as the final value.
    ''' </summary>
    Private Sub chkStaging_CheckedChanged(sender As Object, e As EventArgs) Handles chkStaging.CheckedChanged
        If chkStaging.Checked = True Then
            SelectedPublishLocation = "Staging"
            chkProduction.Checked = False
            SelectedURL = FinalStagingURL
        End If
        My.Settings.PublishingTo = "staging"
    End Sub

    Private Sub CreatePortableVersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreatePortableVersionToolStripMenuItem.Click
        Dim console As New CreatePortable
        console.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the process at once, so FormClosing and FormClosed handlers do not run.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' UseShellExecute opens the URL in the default browser. Disposing the Process object right
    ''' after Start releases only the handle and leaves the browser open.
    ''' </summary>
    Private Sub FeedbackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FeedbackToolStripMenuItem.Click
        Dim myProcess As New Process()
        myProcess.StartInfo.FileName = FeedbackURL
        myProcess.StartInfo.UseShellExecute = True
        myProcess.StartInfo.RedirectStandardOutput = False
        myProcess.Start()
        myProcess.Dispose()

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    ''' <summary>
    ''' When online, opens the main screen help in the default browser; otherwise shows the local
    ''' Browser form without blocking. e.Cancel stays False, so the form's usual help-mode behaviour
    ''' also follows.
    ''' </summary>
    Private Sub frmPubAssist_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles MyBase.HelpButtonClicked
        If IsConnectionAvailable() = True Then
            System.Diagnostics.Process.Start(MainScreenHelp)
        Else
            Dim browser As New Browser
            browser.Show()
        End If
    End Sub

    ''' <summary>
    ''' Walks every product registered with Windows Installer through late-bound COM and returns the
    ''' code of the last one whose installed name contains the given text. The result stays "-1"
    ''' when nothing matches or when any COM call fails, because the Catch swallows the error.
    ''' Because the match is on a substring, "InfoDev PubAssist" also matches a longer name that
    ''' contains it.
    ''' </summary>
    Private Function getInstalledProductCode(ByVal InstalledProductNameStr As String) As String
        Dim ProductCodeStr As String = "-1"
        Try
            Dim ObjInstaller As Object = CreateObject("WindowsInstaller.Installer")
            Dim ObjProducts As Object = ObjInstaller.Products
            For Each Product As String In ObjProducts
                If CStr(ObjInstaller.ProductInfo(Product, "InstalledProductName")).Contains(InstalledProductNameStr) Then
                    ProductCodeStr = Product
                End If
            Next
        Catch
            ' Get COM object error
        End Try
        Return ProductCodeStr

    End Function

    Private Sub lblAppPath_Click(sender As Object, e As EventArgs) Handles lblAppPath.Click
        ' Opens the startup folder in the shell; the label carrying this handler is hidden during
        ' Load.
        System.Diagnostics.Process.Start(Application.StartupPath)
    End Sub

    ''' <summary>
    ''' Copies the focused row into the four fields, the four detail boxes and the shared path
    ''' variables, then builds zipPath and both help URLs. The loop reads FocusedItem rather than
    ''' selItem, so with several rows selected each pass repeats the same values.
    ''' </summary>
    Private Sub lstProfiles1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProfiles1.SelectedIndexChanged
        Dim selItem As ListViewItem


        For Each selItem In lstProfiles1.SelectedItems
            If selItem.Selected Then
                ProfileName = lstProfiles1.FocusedItem.Text
                SourceLocation = lstProfiles1.FocusedItem.SubItems(1).Text
                StagingLocation = lstProfiles1.FocusedItem.SubItems(2).Text
                ProdLocation = lstProfiles1.FocusedItem.SubItems(3).Text

                txtProfileName2.Text = lstProfiles1.FocusedItem.Text
                txtProfileSource2.Text = lstProfiles1.FocusedItem.SubItems(1).Text
                txtProfileStagingLoc2.Text = lstProfiles1.FocusedItem.SubItems(2).Text
                txtProfilePubLoc2.Text = lstProfiles1.FocusedItem.SubItems(3).Text

                sourcePath = lstProfiles1.FocusedItem.SubItems(1).Text
                SelectedStagingFolder = lstProfiles1.FocusedItem.SubItems(2).Text
                SelectedProdFolder = lstProfiles1.FocusedItem.SubItems(3).Text

                ' The archive path is ZipArchiveLocation, then the profile name, an underscore,
                ' the time of this selection and ".zip", so that a later publish of the same
                ' profile does not find its archive name taken.
                zipPath = My.Settings.ZipArchiveLocation + "\" + txtProfileName2.Text + "_" + Now.ToString("yyyyMMdd-HHmmss") + ".zip"

                Dim di As DirectoryInfo = New DirectoryInfo(sourcePath)

                ' Remove(0, 3) drops the first three characters, such as a drive root. For a
                ' staging path "H:\Team\Guide" this leaves "Team\Guide"; after prefixing and
                ' turning backslashes into slashes, FinalStagingURL is HelpServerPrefix followed
                ' by "Team/Guide". A path shorter than three characters throws
                ' ArgumentOutOfRangeException.
                Dim StagingLoc As String = StagingLocation.Remove(0, 3)
                Dim ProdLoc As String = ProdLocation.Remove(0, 3)
                FinalStagingURL = HelpServerPrefix + StagingLoc
                FinalProdURL = HelpServerPrefix + ProdLoc
                FinalStagingURL = FinalStagingURL.Replace("\", "/")
                FinalProdURL = FinalProdURL.Replace("\", "/")
                ' The checkbox handlers set SelectedURL only when a box changes, so it is set here
                ' again to match the newly built URLs.
                SelectedURL = If(chkProduction.Checked, FinalProdURL, FinalStagingURL)


            End If

        Next
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim settng As New Options

        settng.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets archive defaults, lays out the panels, creates the list columns, loads profiles.xml,
    ''' then applies the saved view, backup and publishing-details settings, and may start an update
    ''' check last.
    ''' </summary>
    Private Sub PubAssist_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        lblAppPath.Text = Application.StartupPath
        lblAppPath.Visible = False
        TextBox1.Text = getInstalledProductCode("InfoDev PubAssist")
        TextBox1.Visible = False

        ' Default locations are recomputed from My Documents on every start. A user-chosen
        ' UserZipLocation survives, and ZipArchiveLocation is then copied from it, so new archive
        ' names are built under that folder.
        My.Settings.DefaultArchivesFileLocation = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        My.Settings.DefaultEmailsFileLocation = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        My.Settings.DefaultZipLocation = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\PubAssist Archives"
        If My.Settings.UserZipLocation = "" Then My.Settings.UserZipLocation = My.Settings.DefaultZipLocation
        My.Settings.ZipArchiveLocation = My.Settings.UserZipLocation

        Me.Icon = My.Resources.PubAssist

        Me.Width = 800
        Me.Height = 540

        ' Panels are stacked under the menu: the list at the menu's height, details 160 pixels
        ' lower, and publish 200 pixels below that, each 10 pixels narrower than the 800-pixel
        ' form.
        With panelProfileList
            .Top = MenuStrip1.Height
            .Left = 0
            .Width = Me.Width - 10
            .Height = 160
            .BackColor = Color.LightSteelBlue
        End With

        With panelProfileDetails
            .Top = MenuStrip1.Height + panelProfileList.Height
            .Left = 0
            .Width = Width - 10
            .Height = 200
            .BackColor = Color.LightGray
        End With

        With panelPublish
            .Top = MenuStrip1.Height + panelProfileList.Height + panelProfileDetails.Height
            .Left = 0
            .Width = Width - 10
            .Height = 100
            .BackColor = Color.LightSteelBlue

        End With


        cbBackup.Checked = False

        ' Columns are added only here and in restore, which must re-add them after ListView.Clear.
        With lstProfiles1
            .Columns.Add("Profile", 200, HorizontalAlignment.Left)
            .Columns.Add("Source Location", 200, HorizontalAlignment.Left)
            .Columns.Add("Staging Location", 200, HorizontalAlignment.Left)
            .Columns.Add("Production Location", 200, HorizontalAlignment.Left)
        End With

        chkCleanOutput.Checked = True
        CleanOutputSelected = True

        chkZipOutput.Visible = False
        chkCleanOutput.Visible = False
        ToolStripProgressBar1.Visible = False

        Dim my_file As String = Application.UserAppDataPath & "\profiles.xml"

        ' Each Profile needs Name, Source, Staging and Production children. If one is missing,
        ' SelectSingleNode returns Nothing and reading InnerText throws, which ends Load. With
        ' XmlResolver set to Nothing, no external DTD or entity is fetched. A missing file only
        ' brings a warning; the list stays empty and the next save creates the file.
        If File.Exists(my_file) Then
            Dim doc As New XmlDocument
            doc.XmlResolver = Nothing
            doc.Load(my_file)
            Dim nodes As XmlNodeList =
                doc.SelectNodes("Profiles/Profile")
            For Each node As XmlNode In nodes
                Dim name As String = node.SelectSingleNode("Name").InnerText
                Dim source As String = node.SelectSingleNode("Source").InnerText
                Dim staging As String = node.SelectSingleNode("Staging").InnerText
                Dim production As String = node.SelectSingleNode("Production").InnerText
                lstProfiles1.Items.Add(New ListViewItem(
                        New String() {name, source, staging, production}))
            Next

        Else
            MsgBox("The Profiles.xml file is not in the expected location." & vbCrLf & "You may need to restore an earlier profiles file.", MsgBoxStyle.Exclamation, "Missing Profiles.Xml")
        End If

        ToolStripStatusLabel1.Text = "Current Version: " & Application.ProductVersion

        If My.Settings.StartupProfilesView = "List" Then
            lstProfiles1.View = View.List
            btn_ViewMode.Text = "View Details"
        Else
            lstProfiles1.View = View.Details
            btn_ViewMode.Text = "View List"
        End If

        ' AlwaysBackup is compared with the text "True", so it is held as a string setting.
        If My.Settings.AlwaysBackup = "True" Then
            cbBackup.Checked = True
        Else
            cbBackup.Checked = False
        End If

        ' Sizes the shared publishing form, 555 pixels with the details shown and 380 with them
        ' collapsed, with the matching arrow image.
        If My.Settings.AlwaysShowPublishingDetails = True Then
            With frmPublishing
                .Height = 555
                .picArrow.Image = My.Resources.arrow_expanded
            End With

        Else
            With frmPublishing
                .Height = 380
                .picArrow.Image = My.Resources.arrow_collapsed
            End With

        End If

        If My.Settings.CheckNewVersionOnStartup = True Then
            ' PerformClick routes through ToolStripStatusLabel2_Click, so a startup check behaves
            ' like a click on the label.
            ToolStripStatusLabel2.PerformClick()
        End If

        Me.CenterToScreen()

    End Sub

    Private Sub PubAssistHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PubAssistHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(MainHelp)
    End Sub

    Private Sub ReleaseNotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReleaseNotesToolStripMenuItem.Click
        Dim about As New ReleaseNotes

        about.ShowDialog()
    End Sub

    Private Sub RestoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreToolStripMenuItem.Click

        With OpenFileDialog1
            .Title = "Please select a previous Profile backup."
            .InitialDirectory = "C:\"
            .FileName = "PubAssistProfiles.xml"
            .Filter =
                "PubAssist Profiles (PubAssistProfiles.xml)|PubAssistProfiles.xml|xml files (*.xml)|*.xml|All files (*.*)|*.*"

        End With

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' ListView.Clear removes columns as well as items, which is why the four columns are
            ' added again.
            lstProfiles1.Clear()
            With lstProfiles1
                .Columns.Add("Profile", 200, HorizontalAlignment.Left)
                .Columns.Add("Source Location", 200, HorizontalAlignment.Left)
                .Columns.Add("Staging Location", 200, HorizontalAlignment.Left)
                .Columns.Add("Production Location", 200, HorizontalAlignment.Left)
            End With
            ' The chosen file replaces the live profiles.xml before its rows are read. A restore
            ' therefore persists even if reading then fails, and the chosen file must follow the
            ' layout SaveListviewToXML writes.
            My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName,
                                            Application.UserAppDataPath & "\profiles.xml", overwrite:=True)
            Dim my_file As String = OpenFileDialog1.FileName

            If File.Exists(my_file) Then
                Dim doc As New XmlDocument
                doc.XmlResolver = Nothing
                doc.Load(my_file)
                Dim nodes As XmlNodeList =
                        doc.SelectNodes("Profiles/Profile")
                For Each node As XmlNode In nodes
                    Dim name As String = node.SelectSingleNode("Name").InnerText
                    Dim source As String = node.SelectSingleNode("Source").InnerText
                    Dim staging As String = node.SelectSingleNode("Staging").InnerText
                    Dim production As String = node.SelectSingleNode("Production").InnerText
                    lstProfiles1.Items.Add(New ListViewItem(
                                New String() {name, source, staging, production}))
                Next

            Else
                MsgBox("There is no Profiles.xml file the expected location.", MsgBoxStyle.Exclamation,
                               "Missing Profiles.xml")
            End If
        End If
    End Sub

    Private Sub ScreenHelpToolStripMenuItem_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start(MainScreenHelp)
    End Sub

    ''' <summary>
    ''' Each tick adds 5, so starting from 0 the bar reaches 100 on the twentieth tick; only then
    ''' does the timer stop and the request run. Under On Error Resume Next a failed request does
    ''' not leave the method. The lines after it run on empty values, and Err.Number, still
    ''' non-zero, is tested before any comparison.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ToolStripProgressBar1.Increment(5)
        ToolStripStatusLabel2.Text = "Checking for update... " & ToolStripProgressBar1.Value.ToString
        If ToolStripProgressBar1.Value = 100 Then
            Timer1.Stop()
            If ToolStripProgressBar1.Value = 100 Then


                Dim req As HttpWebRequest = DirectCast(WebRequest.Create(GlobalVariables.ServerVersion), HttpWebRequest)
                Dim resp As HttpWebResponse = DirectCast(req.GetResponse, HttpWebResponse)
                Dim reader As StreamReader = New StreamReader(resp.GetResponseStream)
                Dim srs As String = reader.ReadToEnd
                reader.Close()
                Dim localVersion As String
                Dim onlineVersion As String
                onlineVersion = srs
                localVersion = Application.ProductVersion
                ' A request that failed leaves no version to compare, so the check ends here.
                If Err.Number <> 0 Then
                    ToolStripStatusLabel2.Text = "Could not check for update"
                    ToolStripProgressBar1.Value = 0
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                ' On "latest", the bar is hidden but kept at 100, which lets CheckForUpdates make
                ' its own request on the next label click. On No or Yes the bar is reset to 0, so
                ' a new click counts up again.
                If onlineVersion.Contains(localVersion) Then
                    ToolStripStatusLabel2.Text = "You have the latest version!"
                    ToolStripProgressBar1.Visible = False
                Else
                    'Show message to user.
                    Dim yesno As Integer =
                        MessageBox.Show("An update is available. Do you wish to download now?", "PubAssist Update Available",
                                        MessageBoxButtons.YesNo)
                    If yesno = DialogResult.No Then
                        Cursor = Cursors.Default
                        ToolStripStatusLabel2.Text = "Check for Update"
                        ToolStripProgressBar1.Value = 0

                        Exit Sub
                    End If
                    'Handle user's decision
                    Select Case yesno
                        Case DialogResult.Yes
                            ToolStripStatusLabel2.Text = "Downloading update!"
                            ToolStripProgressBar1.Value = 0

                            WebBrowser1.Navigate(GlobalVariables.PubAssistExecutable)
                            Exit Select
                    End Select
                    Cursor = Cursors.Default
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the timer and then calls CheckForUpdates straight away. Timer ticks arrive later on
    ''' the UI thread, so CheckForUpdates sees the bar value left by the previous check.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel2.Click
        Cursor = Cursors.WaitCursor
        ToolStripStatusLabel2.Text = "Checking for update..."
        ToolStripProgressBar1.Visible = True
        Timer1.Start()
        ToolStripStatusLabel2.Text = "Checking for update... " & ToolStripProgressBar1.Value.ToString
        CheckForUpdates()
    End Sub
    ''' <summary>
    ''' The cursor is set on the whole form because a ToolStripStatusLabel has no cursor of its own.
    ''' MouseLeave restores the default, which also replaces the wait cursor a click sets.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripStatusLabel2.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub ToolStripStatusLabel2_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripStatusLabel2.MouseLeave

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the Archives default instance modally, like ViewArchivesToolStripMenuItem1_Click; only
    ''' that handler is wired through Handles.
    ''' </summary>
    Private Sub ViewArchivesToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Archives.ShowDialog()

    End Sub

    Private Sub ViewArchivesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ViewArchivesToolStripMenuItem1.Click

        Archives.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens profiles.txt through the shell. Error 5 is reported with the no-file message, and any
    ''' other error number is shown on its own.
    ''' </summary>
    Private Sub ViewProfilesToolStripMenuItem_Click(sender As Object, e As EventArgs)
        On Error GoTo ErrorHandler
        System.Diagnostics.Process.Start(Application.UserAppDataPath & "\profiles.txt")

ErrorHandler:
        Dim MyTitle As String = My.Application.Info.Title
        Dim MessageBoxText As String = "There is currently no profile text file to read from."
        Select Case Err.Number

            Case 0%
                Resume Next
            Case 5%
                MsgBox(MessageBoxText, , MyTitle)
            Case Else
                MsgBox(Err.Number)

        End Select
    End Sub

    Private Sub ViewProfilesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ViewProfilesToolStripMenuItem1.Click
        ' Opens profiles.xml with whatever program the shell associates with .xml; edits made
        ' there reach the list only on the next start or restore.
        System.Diagnostics.Process.Start(Application.UserAppDataPath & "\profiles.xml")

    End Sub

End Class
