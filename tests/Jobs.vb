' Each job through the real forms, with the engine and the server stand-ins.
Public Class Jobs
    ''' <summary>
    ''' Holds the type names of the modal forms that Answer met, in order. xUnit builds a new
    ''' instance for each test, so the list starts empty.
    ''' </summary>
    ReadOnly dialogs As New List(Of String)
    ''' <summary>
    ''' This is the settings object the forms use; Reload reads back what Save wrote, which proves
    ''' the values reached disk.
    ''' </summary>
    Shared ReadOnly settings As ds_lan.My.MySettings = ds_lan.My.MySettings.Default

    Private Shared ReadOnly Property Forms As ds_lan.My.MyProject.MyForms
        Get
            Return ds_lan.My.MyProject.Forms
        End Get
    End Property

    ' The server stand-in, while the tests run.
    Shared Sub New()
        ' Started once for the whole run on port 8089, the address that Start types into TextBox1.
        Dim server = Process.Start("mono", "server.exe 8089")
        ' Killed when the test domain unloads, so the server does not outlive the run.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() server.Kill()
        ' Waits two seconds so the listener is up before the first test navigates.
        Threading.Thread.Sleep(2000)
    End Sub

    ' Runs a job on a UI thread of its own, whose modal dialogs are noted and answered.
    Sub Ui(ByVal job As Action)
        ' An exception is kept here and rethrown on the test thread, so xUnit sees failures from
        ' the job.
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(Sub()
            ' A WinForms timer ticks on this thread's message loop, every 100 ms by default.
            ' Answer therefore runs while a modal dialog or DoEvents is pumping messages.
            Dim timer As New Timer With {.Enabled = True}
            AddHandler timer.Tick, AddressOf Answer
            Try
                job()
            Catch ex As Exception
                failure = ex
            End Try
            timer.Dispose()
            ' Disposing every open form makes the next test's Forms properties return new
            ' instances.
            Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Dispose())
        End Sub)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw failure
    End Sub

    Sub Answer()
        ' OpenForms is copied first because closing a form changes the collection during the loop.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            dialogs.Add(f.GetType().Name)
            ' An admin_config dialog gets CheckBox1 ticked and is confirmed through Button1, which
            ' saves the settings; any other modal form is simply closed.
            If TypeOf f Is ds_lan.admin_config Then Forms.admin_config.CheckBox1.Checked = True : Forms.admin_config.Button1.PerformClick() Else f.Close()
        Next
    End Sub

    Shared Sub Wait(ByVal done As Func(Of Boolean))
        ' Pumps messages for up to 20 seconds so page loads and their events can run on this
        ' thread. done is checked once more so that the assert reports the final state.
        Dim ends = Now.AddSeconds(20)
        Do Until done() OrElse Now > ends
            Application.DoEvents()
        Loop
        Assert.True(done())
    End Sub

    ' Back to start, filled and pressed as by a user: gives the page shown, or the error shown.
    Shared Function Start(ByVal user As String, ByVal pass As String, ByVal pass_confirm As String, ByVal neu As Boolean) As String
        ' The Ip menu item shows start again and disposes the browser, as
        ' Ip_aendern_shows_start_and_closes_browser checks.
        Forms.browser.IpToolStripMenuItem.PerformClick()
        With Forms.start
            .TextBox1.Text = "127.0.0.1:8089"
            .TextBox2.Text = user
            .TextBox3.Text = pass
            .TextBox4.Text = pass_confirm
            .CheckBox1.Checked = neu
            .Button1.PerformClick()
        End With
        Dim browser = Forms.browser
        ' Stops waiting once the welcome page shows or the browser has been disposed, which is the
        ' error path.
        Wait(Function() browser.IsDisposed OrElse browser.WebBrowser1.Controls(0).Text.StartsWith("Willkommen"))
        ' On the error path the text comes from ausgabe; otherwise it is the text of the page's
        ' display control. The non-short-circuit And evaluates both sides.
        Return If(browser.IsDisposed And Forms.start.Visible, ds_lan.ausgabe, browser.WebBrowser1.Controls(0).Text)
    End Function

    ''' <summary>
    ''' Besides the welcome page, this checks that Button1 saved all four fields.
    ''' </summary>
    <Fact> Sub Start_saves_the_settings_then_registers_and_logs_in()
        Ui(Sub() Assert.Equal("Willkommen, anna!", Start("anna", "geheim", "geheim", True)))
        settings.Reload()
        Assert.Equal({"127.0.0.1:8089", "anna", "geheim", "geheim"}, {settings.ip, settings.user, settings.pass, settings.pass_confirm})
    End Sub

    <Fact> Sub Server_errors_show_line_by_line_then_start()
        Ui(Sub()
            ' Registers bob first, so the later login fails only on the password.
            Start("bob", "richtig", "richtig", True)
            ' An empty name and mismatched passwords give two errors, joined by a line break.
            Assert.Equal("Bitte einen Namen angeben." & vbCrLf & "Die Passwörter stimmen nicht überein.", Start("", "a", "b", True))
            Assert.Equal("Falsches Passwort.", Start("bob", "falsch", "", False))
        End Sub)
        ' Each failing Start raised exactly one modal message box; the successful registration
        ' raised none.
        Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, dialogs)
    End Sub

    <Fact> Sub Ip_aendern_shows_start_and_closes_browser()
        Ui(Sub()
            Dim browser = Forms.browser
            browser.IpToolStripMenuItem.PerformClick()
            Assert.True(Forms.start.Visible And browser.IsDisposed)
        End Sub)
    End Sub

    <Fact> Sub Schliessen_ends_the_program()
        Ui(Sub()
            AddHandler Forms.start.Shown, Sub() Forms.browser.SchließenToolStripMenuItem.PerformClick()
            ' Run gives start a real message loop. Shown then clicks the browser's close item,
            ' after which no form may stay open.
            Application.Run(Forms.start)
            Assert.Empty(Application.OpenForms)
        End Sub)
    End Sub

    <Fact> Sub Hilfe_Info_opens_Info()
        ' Info opens modally, so Answer records it and closes it.
        Ui(Sub() Forms.browser.CreditsToolStripMenuItem1.PerformClick())
        Assert.Equal({"Info"}, dialogs)
    End Sub

    <Fact> Sub Admin_asks_once_then_lists_the_accounts()
        ' admin is cleared so that the first click asks: first a message box, then admin_config,
        ' which Answer confirms.
        settings.admin = False
        Ui(Sub()
            Start("carla", "x", "x", True)
            Forms.browser.AdminToolStripMenuItem.PerformClick()
            Assert.Equal({"MessageBoxForm", "admin_config"}, dialogs)
            settings.Reload()
            Assert.True(settings.admin)
            ' carla, registered above, must appear in the account list on /admin/.
            Wait(Function() Forms.admin.WebBrowser1.Controls(0).Text.Contains("carla"))
            Forms.browser.AdminToolStripMenuItem.PerformClick()
            ' With admin now True, the second click opens no further dialog.
            Assert.Equal(2, dialogs.Count)
        End Sub)
    End Sub
End Class
