''' <summary>
''' Keeps the server address and login in My.Settings and starts the browser form with them. Load
''' copies the four settings into the text boxes. Button1 copies them back and saves, sets the
''' module flags, opens the register page or the server root, then hides this form.
''' </summary>
Public Class start

    Private Sub start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Settings
            TextBox1.Text = .ip
            TextBox2.Text = .user
            TextBox3.Text = .pass
            TextBox4.Text = .pass_confirm
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With My.Settings
            .ip = TextBox1.Text
            .user = TextBox2.Text
            .pass = TextBox3.Text
            .pass_confirm = TextBox4.Text
            .Save()
        End With
        ' geladen is reset to False before any navigation starts, so it cannot carry over from an
        ' earlier page.
        neu = CheckBox1.Checked
        geladen = False
        browser.Show()
        If neu = True Then
            browser.WebBrowser1.Navigate(My.Settings.ip & "/register")
        Else
            browser.WebBrowser1.Navigate(My.Settings.ip)
        End If
        Me.Hide()
    End Sub
End Class
