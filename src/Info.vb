''' <summary>
''' On load, puts the assembly's product name and version plus a fixed credit line into Label1.
''' </summary>
Public Class Info

    Private Sub Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString & vbCrLf & "by evdara-2"
    End Sub
End Class
