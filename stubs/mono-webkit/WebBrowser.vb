' Stand-in for the web engine that Mono's WebBrowser loads with MONO_BROWSER_ENGINE=webkit; AngleSharp
' loads and posts the pages, the control shows their text.
<Engine()> Public Class WebBrowser
    Inherits ContextBoundObject
End Class

' Makes New WebBrowser an Engine: VB cannot declare IWebBrowser's event CreateNewWindow.
Public Class EngineAttribute
    Inherits Proxies.ProxyAttribute

    Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
        Return New Engine(Nothing, Nothing).GetTransparentProxy()
    End Function
End Class

' Answers IWebBrowser and INavigation for the browser, and Mono's DOM for one AngleSharp node.
Class Engine
    Inherits Proxies.RealProxy
    Implements IRemotingTypeInfo

    Shared ReadOnly context As IBrowsingContext = BrowsingContext.[New](Configuration.Default.WithDefaultLoader())
    ReadOnly target As Object, browser As Engine
    Dim view As TextBox, page As Object
    Dim started As LoadStartedEventHandler, finished As LoadFinishedEventHandler

    Sub New(ByVal target As Object, ByVal browser As Engine)
        MyBase.New(GetType(WebBrowser))
        Me.target = target
        Me.browser = If(browser, Me)
    End Sub

    Function Wrap(ByVal node As Object) As Object
        Return If(node Is Nothing, Nothing, New Engine(node, browser).GetTransparentProxy())
    End Function

    Overrides Function Invoke(ByVal msg As IMessage) As IMessage
        If TypeOf msg Is Activation.IConstructionCallMessage Then
            Return Services.EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
        End If
        Dim m As IMethodCallMessage = msg, a = m.Args, r As Object = Nothing
        Select Case m.MethodName
            Case "Load"
                view = New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill}
                Control.FromHandle(a(0)).Controls.Add(view)
                r = True
            Case "add_LoadStarted"
                started = a(0)
            Case "add_LoadFinished"
                finished = a(0)
            Case "get_Navigation"
                r = GetTransparentProxy()
            Case "Go"
                ' An address without a scheme is http, as in Internet Explorer.
                If TypeOf a(0) Is String Then Show(context.OpenAsync(CStr(If(a(0).Contains("://"), a(0), "http://" & a(0)))))
            Case "get_Document"
                r = Wrap(page)
            Case "GetElementById"
                r = Wrap(target.GetElementById(a(0)))
            Case "get_Forms"
                r = Wrap(target.Forms)
            Case "GetEnumerator"
                r = CType(target, IEnumerable).Cast(Of Object).Select(AddressOf Wrap).GetEnumerator()
            Case "get_Owner"
                r = Wrap(CType(target, AngleSharp.Dom.INode).Owner)
            Case "GetAttribute"
                r = target.GetAttribute(a(0))
            Case "set_InnerText"
                ' On an input it sets the value, as Internet Explorer does.
                If TypeOf target Is Html.Dom.IHtmlInputElement Then target.Value = a(0) Else target.TextContent = a(0)
            Case "InvokeScript"
                If a(0) = "eval ('submit()');" Then browser.Show(target.Forms(0).SubmitAsync())
        End Select
        Dim type = CType(m.MethodBase, Reflection.MethodInfo).ReturnType
        If r Is Nothing AndAlso type.IsValueType AndAlso type IsNot GetType(Void) Then r = Activator.CreateInstance(type)
        Return New ReturnMessage(r, Nothing, 0, m.LogicalCallContext, m)
    End Function

    ' LoadStarted and LoadFinished come on the control's thread once the page has loaded.
    Sub Show(ByVal loading As Task(Of AngleSharp.Dom.IDocument))
        loading.ContinueWith(Sub(t) view.BeginInvoke(New Action(
            Sub()
                If t.IsFaulted Then view.Text = t.Exception.GetBaseException().Message : Return
                page = t.Result
                started(GetTransparentProxy(), New LoadStartedEventArgs(page.Url, ""))
                view.Text = page.Body.TextContent
                finished(GetTransparentProxy(), New LoadFinishedEventArgs(page.Url))
            End Sub)))
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Function CanCastTo(ByVal type As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return True
    End Function
End Class
