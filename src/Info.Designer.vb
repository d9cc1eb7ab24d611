<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New Label()
        Me.Button1 = New Button()
        Me.Label1.Location = New Point(12, 12)
        Me.Label1.Size = New Size(150, 40)
        Me.Button1.DialogResult = DialogResult.OK
        Me.Button1.Location = New Point(87, 60)
        Me.Button1.Text = "OK"
        Me.ClientSize = New Size(174, 95)
        Me.Controls.AddRange(New Control() {Me.Label1, Me.Button1})
        Me.Text = "Info"
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button

End Class
