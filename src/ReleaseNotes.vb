''' <summary>
''' Shows release notes in a form: on load it sets the icon and title, puts a fixed-width side panel
''' with product and version text at the left, and fills the rest with a browser that loads the
''' notes page; Escape closes it.
''' </summary>
Public Class ReleaseNotes

    Private Sub ReleaseNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Esc key closes this form.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub ReleaseNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Initialize form.
        Me.Icon = My.Resources.PubAssist
        Me.Text = "PubAssist Release Notes"

        ' If you change the sizes, also change them in ReleaseNotes.Designer.vb.
        With Me.panelAbout
            .Left = 0
            .Top = 0
            ' Set once at load, so the panel follows the form's height at that moment; for a
            ' 600-pixel form it is 590.
            .Height = Me.Height - 10
            .Width = 200
            .BackColor = Color.LightSteelBlue
        End With

        With Me.WebBrowser1
            .Top = 0
            .Left = Me.panelAbout.Width + 2
            ' The browser sits 2 pixels right of the panel and is 20 pixels shorter; a 600-wide
            ' form gives a browser 380 wide.
            .Height = Me.panelAbout.Height - 20
            .Width = Me.Width - Me.panelAbout.Width - 20
            .Navigate("https://documentation.example/Help/InfoDev/InfoDev_Tools/ReleaseNotes.html" & "?option=pubassist")
        End With

        ' The version line reads the application's product version at run time.
        Me.txtAbout.Text = "InfoDev PubAssist" & vbCrLf & _
            "Version " & Application.ProductVersion & vbCrLf & _
            "© 2016 Example Publishing" & vbCrLf & _
            "All rights reserved."

        ' Center form to parent window.
        Me.CenterToParent()

    End Sub

End Class
