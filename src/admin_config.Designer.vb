<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class admin_config
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.CheckBox1 = New CheckBox()
        Me.Button1 = New Button()
        Me.CheckBox1.DataBindings.Add("Checked", My.Settings, "admin", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBox1.Location = New Point(12, 12)
        Me.CheckBox1.Size = New Size(230, 24)
        Me.CheckBox1.Text = "Der Server läuft auf diesem PC"
        Me.Button1.Location = New Point(167, 45)
        Me.Button1.Text = "OK"
        Me.ClientSize = New Size(254, 80)
        Me.Controls.AddRange(New Control() {Me.CheckBox1, Me.Button1})
        Me.Text = "Admin"
    End Sub
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button1 As Button

End Class
