Public Class NewArchiveLocation
    Private Sub NewArchiveLocation_Load(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.PubAssist
        Me.Text = "Change Archive Location?"
        Me.BackColor = Color.LightSteelBlue

        ' Only the exact value "Default" swaps the prompt. Any other value keeps the designer
        ' text.
        If GlobalVariables.RequestFor = "Default" Then

            Label1.Text =
                "The default location is not the same as the current location." & vbCrLf &
                vbCrLf & "What would you like to do with the existing archives?"
        End If

        CenterToParent()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        On Error Resume Next

        ' The checkbox handlers allow at most one choice. If none is checked, no branch runs, but
        ' the new location is still saved. Cancel keeps the current location.
        If chkCancel.Checked Then
            Me.Close()
            Exit Sub

        ElseIf chkDelete.Checked Then
            ' This removes the whole old folder, not just its zip files. Cancelling the system
            ' dialog raises an error rather than returning.
            My.Computer.FileSystem.DeleteDirectory(ChangingFromFolder,
                                                   FileIO.UIOption.AllDialogs,
                                                   FileIO.RecycleOption.SendToRecycleBin,
                                                   FileIO.UICancelOption.ThrowException)

        ElseIf chkMove.Checked Then

            ' Zips from every subfolder land side by side in one folder. A name already present
            ' there raises an error, which is reported below; that file stays behind.
            For Each file As String In My.Computer.FileSystem.GetFiles(ChangingFromFolder,
                                                                       FileIO.SearchOption.SearchAllSubDirectories,
                                                                       "*.zip")

                Dim SourceFileInfo As New System.IO.FileInfo(file)
                My.Computer.FileSystem.
                    MoveFile(file, SelectedArchiveLocation + "\" + SourceFileInfo.Name)
            Next
        End If

        ' A cancelled delete or a zip that could not be moved keeps the current location; a missing
        ' old folder has nothing to delete or move.
        If Err.Number <> 0 AndAlso System.IO.Directory.Exists(ChangingFromFolder) Then
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Change Archive Location")
            Me.Close()
            Exit Sub
        End If

        My.Settings.UserZipLocation = SelectedArchiveLocation

        Me.Close()


    End Sub

    ''' <summary>
    ''' The three handlers make the checkboxes exclusive like radio buttons. Unchecking one leaves
    ''' the others alone.
    ''' </summary>
    Private Sub chkMove_CheckedChanged(sender As Object, e As EventArgs) Handles chkMove.CheckedChanged
        If chkMove.Checked Then

            chkCancel.Checked = False
            chkDelete.Checked = False

        End If
    End Sub

    Private Sub chkDelete_CheckedChanged(sender As Object, e As EventArgs) Handles chkDelete.CheckedChanged
        If chkDelete.Checked Then

            chkCancel.Checked = False
            chkMove.Checked = False

        End If
    End Sub

    Private Sub chkCancel_CheckedChanged(sender As Object, e As EventArgs) Handles chkCancel.CheckedChanged
        If chkCancel.Checked Then

            chkDelete.Checked = False
            chkMove.Checked = False


        End If
    End Sub


End Class
