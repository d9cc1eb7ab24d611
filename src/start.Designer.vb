<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class start
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Label1 = New Label()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.Label4 = New Label()
        Me.TextBox1 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.TextBox3 = New TextBox()
        Me.TextBox4 = New TextBox()
        Me.CheckBox1 = New CheckBox()
        Me.Button1 = New Button()
        Me.Label1.Location = New Point(12, 15)
        Me.Label1.Text = "Server-Ip:"
        Me.Label2.Location = New Point(12, 45)
        Me.Label2.Text = "Benutzer:"
        Me.Label3.Location = New Point(12, 75)
        Me.Label3.Text = "Passwort:"
        Me.Label4.Location = New Point(12, 105)
        Me.Label4.Text = "Wiederholen:"
        Me.TextBox1.Location = New Point(115, 12)
        Me.TextBox2.Location = New Point(115, 42)
        Me.TextBox3.Location = New Point(115, 72)
        Me.TextBox3.PasswordChar = "*"c
        Me.TextBox4.Location = New Point(115, 102)
        Me.TextBox4.PasswordChar = "*"c
        Me.CheckBox1.Location = New Point(115, 130)
        Me.CheckBox1.Text = "Neues Konto"
        Me.Button1.Location = New Point(115, 160)
        Me.Button1.Text = "Starten"
        Me.ClientSize = New Size(230, 197)
        Me.Controls.AddRange(New Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.CheckBox1, Me.Button1})
        Me.Text = "Ds Lan"
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button1 As Button

End Class
