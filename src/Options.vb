''' <summary>
''' Edits the program's settings. The constructor copies each setting into its control, OK writes
''' them back and saves, and Cancel closes without writing any. The archive folder takes a separate
''' path: both archive buttons pass a folder through GlobalVariables to the modal NewArchiveLocation
''' dialog, which applies the change. Afterwards this window rereads UserZipLocation. Team
''' management opens its own modal dialog.
''' </summary>
Public Class Options

    Public Sub New()
        InitializeComponent()
        ' Filled here rather than in Load: frmPublishing reads txtChrome from the default instance
        ' without showing it, and OK hands a new path to that instance too.
        cboStartupView.SelectedItem = My.Settings.StartupProfilesView
        ' AlwaysBackup is kept as text, and only the text True checks the box. OK writes back
        ' Checked.ToString(), which gives True or False, so the value survives a round trip.
        chkAlwaysBackup.Checked = (My.Settings.AlwaysBackup = "True")
        chkAlwaysShowDetails.Checked = My.Settings.AlwaysShowPublishingDetails
        chkCheckNewVersion.Checked = My.Settings.CheckNewVersionOnStartup
        cboSound.SelectedIndex = My.Settings.Sound
        txtStagingUserName.Text = My.Settings.StagingUserName
        txtStagingPassword.Text = My.Settings.StagingPassword
        txtChrome.Text = My.Settings.ChromeLocation
        txtArchiveLocation.Text = My.Settings.UserZipLocation
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Saves the shown text, so it must match an item of cboStartupView for the constructor's
        ' SelectedItem to find it again.
        My.Settings.StartupProfilesView = cboStartupView.Text
        My.Settings.AlwaysBackup = chkAlwaysBackup.Checked.ToString()
        My.Settings.AlwaysShowPublishingDetails = chkAlwaysShowDetails.Checked
        My.Settings.CheckNewVersionOnStartup = chkCheckNewVersion.Checked
        My.Settings.Sound = cboSound.SelectedIndex
        My.Settings.StagingUserName = txtStagingUserName.Text
        My.Settings.StagingPassword = txtStagingPassword.Text
        My.Settings.ChromeLocation = txtChrome.Text
        My.Forms.Options.txtChrome.Text = txtChrome.Text
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnArchiveLocation_Click(sender As Object, e As EventArgs) Handles btnArchiveLocation.Click
        FolderBrowserDialog1.Description = "Select a new location for the archives."
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' An empty request marks a folder the user picked; the default button passes Default
            ' instead.
            ChangeArchiveLocation(FolderBrowserDialog1.SelectedPath, "")
        End If
    End Sub

    Private Sub btnDefaultArchiveLocation_Click(sender As Object, e As EventArgs) Handles btnDefaultArchiveLocation.Click
        ChangeArchiveLocation(My.Settings.DefaultZipLocation, "Default")
    End Sub

    ''' <summary>
    ''' NewArchiveLocation moves, deletes or keeps the archives and saves UserZipLocation.
    ''' </summary>
    Private Sub ChangeArchiveLocation(newFolder As String, request As String)
        GlobalVariables.SelectedArchiveLocation = newFolder
        ' Read before the dialog runs, so it still holds the folder being left even if the dialog
        ' replaces UserZipLocation.
        GlobalVariables.ChangingFromFolder = My.Settings.UserZipLocation
        GlobalVariables.RequestFor = request
        Dim changeLocation As New NewArchiveLocation
        changeLocation.ShowDialog()
        ' Rereads the setting rather than using newFolder, so a cancelled change shows the old
        ' folder. In the zipPath rewrite, C:\Old\Guide_1.zip with D:\New saved becomes
        ' D:\New\Guide_1.zip, because the slice keeps the backslash.
        txtArchiveLocation.Text = My.Settings.UserZipLocation
        ' A profile selected before the change archives to the new location too.
        If zipPath <> "" Then zipPath = My.Settings.UserZipLocation & zipPath.Substring(zipPath.LastIndexOf("\"))
    End Sub

    Private Sub btnTeamManagement_Click(sender As Object, e As EventArgs) Handles btnTeamManagement.Click
        Dim teams As New TeamManagement
        teams.ShowDialog()
    End Sub

End Class
