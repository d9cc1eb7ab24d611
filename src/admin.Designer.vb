<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class admin
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.WebBrowser1 = New WebBrowser()
        Me.WebBrowser1.Dock = DockStyle.Fill
        Me.ClientSize = New Size(600, 400)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Text = "Admin"
    End Sub
    Friend WithEvents WebBrowser1 As WebBrowser

End Class
