''' <summary>
''' Opens frmPubAssist.MainScreenHelp in the embedded browser when the window loads.
''' </summary>
Public Class Browser

    Private Sub Browser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(frmPubAssist.MainScreenHelp)
    End Sub

End Class
