''' <summary>
''' Automates registration and login on a web page shown in WebBrowser1 and offers menu items to
''' return to the start form, quit, open the admin forms or show credits. All the logic sits in the
''' DocumentCompleted handler, which runs once per page load and keeps its progress in the flags
''' fehler, geladen, neu and aendern, which persist between loads. On the first load it fills the
''' registration or login fields from My.Settings and submits. On the next load it looks for an
''' error message on the result page. After a successful registration it navigates back to
''' My.Settings.ip so that the following load logs in.
''' </summary>
Public Class browser
    Dim aufruf As Boolean = False


    Private Sub IpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IpToolStripMenuItem.Click
        start.Show()
        Me.Close()

    End Sub
    Private Sub SchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchließenToolStripMenuItem.Click
        Application.Exit()

    End Sub
    Private Sub AdminToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminToolStripMenuItem.Click
        Try
            ' If the admin setting is off, the user first sees a notice and must get through the
            ' modal admin_config dialog before admin opens.
            If My.Settings.admin = True Then
                admin.Show()
            Else
                MessageBox.Show("Der Zugriff auf die Datenbank ist nur lokal möglich!", "Beachten Sie!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                admin_config.ShowDialog()
                admin.Show()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' A value in fehler means the page that just loaded is the server's answer to a submitted
        ' form: "reg" for registration, "nor" for login.
        If fehler = "reg" Then
            fehler = Nothing
            ausgabe = Nothing
            Try
                ' The error text is read from the Name attribute of the element with id fehler. If
                ' there is no such element, the exception is swallowed and ausgabe stays Nothing,
                ' which counts as success.
                ausgabe = WebBrowser1.Document.GetElementById("fehler").Name
            Catch
            End Try
            If ausgabe <> Nothing Then
                Me.Visible = False
                ausgabe = Replace(ausgabe, "<br />", vbCrLf)
                MessageBox.Show(ausgabe)
                Me.Visible = False
                start.Show()
                Me.Close()
            Else
                ' aendern makes the end of this handler reset geladen, so the page loaded by
                ' Navigate logs in, because neu is already False.
                aendern = True
                WebBrowser1.Navigate(My.Settings.ip)
            End If

        ElseIf fehler = "nor" Then
            fehler = Nothing
            ausgabe = Nothing
            Try
                ausgabe = WebBrowser1.Document.GetElementById("fehler").Name
            Catch
            End Try
            If ausgabe <> Nothing Then
                Me.Visible = False
                ausgabe = Replace(ausgabe, "<br />", vbCrLf)
                MessageBox.Show(ausgabe)
                Me.Visible = False
                start.Show()
                Me.Close()
            End If
        End If

        ' Setting geladen means the form is filled and submitted only once per cycle. Without it,
        ' every result page would be submitted again.
        If geladen = False Then
            geladen = True
            If neu = True Then
                neu = False
                Try
                    fehler = "reg"
                    WebBrowser1.Document.GetElementById("name").InnerText = My.Settings.user
                    WebBrowser1.Document.GetElementById("password").InnerText = My.Settings.pass
                    WebBrowser1.Document.GetElementById("password_confirm").InnerText = My.Settings.pass_confirm

                    WebBrowser1.Document.Forms(0).InvokeMember("submit")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    fehler = "nor"
                    WebBrowser1.Document.GetElementById("user").InnerText = My.Settings.user
                    WebBrowser1.Document.GetElementById("password").InnerText = My.Settings.pass

                    WebBrowser1.Document.Forms(0).InvokeMember("submit")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
        If aendern = True Then
            aendern = False
            geladen = False
        End If
    End Sub


    Private Sub CreditsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditsToolStripMenuItem1.Click
        Info.ShowDialog()
    End Sub
End Class
