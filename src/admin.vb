''' <summary>
''' Each time the form is shown, WebBrowser1 opens the /admin/ page under the saved server address.
''' </summary>
Public Class admin

    Private Sub admin_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        WebBrowser1.Navigate(My.Settings.ip & "/admin/")
    End Sub
End Class
