' A fixed-size dialog copies the running executable into a folder the user picks. Choosing a
' folder fills the text box, and every edit to that box rebuilds DestPath, so Create copies to
' whatever the box holds when clicked. Create refuses to run while the box still shows the
' placeholder prompt.
Option Explicit On
Option Strict On
Public Class CreatePortable
    Public ExeLocation As String = Application.ExecutablePath
    Public DestPath As String = ""
    Private Sub CreatePortable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.PubAssist
        Me.Text = "Create Portable Version"
        Me.Size = New System.Drawing.Size(531, 266)
        ' Equal minimum and maximum sizes stop the user from resizing the dialog.
        Me.MinimumSize = New System.Drawing.Size(531, 266)
        Me.MaximumSize = New System.Drawing.Size(531, 266)
        Me.CenterToParent()
    End Sub
    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        Dim msg As String = "PubAssist has been placed in " + txtLocation.Text
        Dim msgCaption As String = "PubAssist: Create Portable Version"
        If txtLocation.Text = "Select a location..." Then
            MsgBox("You must first select a location.")
        Else
            Cursor = Cursors.WaitCursor
            ' Only the executable is copied; True overwrites an earlier copy there. A folder that
            ' is missing, not writable or the program's own shows why instead; Mono would empty a
            ' file copied onto itself.
            Try
                ' GetFullPath resolves relative text, and trimming separators lets "C:\App\" match
                ' a StartupPath of "C:\App".
                If System.IO.Path.GetFullPath(txtLocation.Text).TrimEnd("\"c, "/"c) = Application.StartupPath Then
                    msg = "PubAssist already runs from " + txtLocation.Text
                Else
                    System.IO.File.Copy(ExeLocation, DestPath, True)
                End If
            Catch ex As Exception
                msg = ex.Message
            End Try
            Cursor = Cursors.Default
            MsgBox(msg, , msgCaption)
        End If
    End Sub
    Private Sub btnLocation_Click(sender As Object, e As EventArgs) Handles btnLocation.Click
        With FolderBrowserDialog1
            .Description = "Select a location to place the portable files."
            .SelectedPath = "C:\"
            .ShowNewFolderButton = False
            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                txtLocation.Text = FolderBrowserDialog1.SelectedPath
                ' Setting txtLocation.Text already raises TextChanged, which builds this same
                ' path.
                DestPath = FolderBrowserDialog1.SelectedPath + "\" + System.IO.Path.GetFileName(ExeLocation)
            End If
        End With
    End Sub
    Private Sub txtLocation_TextChanged(sender As Object, e As EventArgs) Handles txtLocation.TextChanged
        ' Typing "D:\Tools" gives "D:\Tools\" followed by the executable's file name, so DestPath
        ' always names a file and not a folder.
        DestPath = txtLocation.Text + "\" + System.IO.Path.GetFileName(ExeLocation)
    End Sub
End Class
