''' <summary>
''' Button1 writes the current user settings to disk, then closes the form.
''' </summary>
Public Class admin_config

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
