' Stand-in for the browser engine (Gecko through libgluezilla, or WebKit) that Mono's
' System.Windows.Forms.WebBrowser drives through Mono.WebBrowser.IWebBrowser. With
' MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser.Manager.GetNewInstance loads the assembly "mono-webkit"
' (found beside the program) and creates "Mono.WebKit.WebBrowser" from it. This is not a renderer:
' it keeps a DOM of the HTML the program writes (Dom.vb), fires the load events, lays out and paints
' it plainly and turns mouse input into DOM events (View.vb).
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Text
Imports System.Windows.Forms
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

''' <summary>
''' The class Mono creates. Visual Basic cannot implement IWebBrowser itself: its CreateNewWindow event
''' has a delegate type that returns a value. Creating this context-bound class therefore hands out,
''' through EngineProxyAttribute, a transparent proxy of IWebBrowser whose calls EngineProxy passes to
''' an Engine by name.
''' </summary>
<EngineProxy>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Public Class EngineProxyAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
        Return CType(New EngineProxy().GetTransparentProxy(), MarshalByRefObject)
    End Function
End Class

Public Class EngineProxy
    Inherits RealProxy

    Private ReadOnly eng As New Engine

    Public Sub New()
        MyBase.New(GetType(IWebBrowser))
        eng.Self = GetTransparentProxy()
    End Sub

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        ' The constructor of WebBrowser, run on the proxy.
        If TypeOf msg Is IConstructionCallMessage Then Return New ConstructionResponse(Nothing, Nothing)
        Dim m = CType(msg, IMethodCallMessage)
        Try
            Dim result As Object = Nothing
            If m.MethodName.StartsWith("add_") Then
                eng.Handlers(m.MethodName.Substring(4)) = [Delegate].Combine(eng.Handler(m.MethodName.Substring(4)), CType(m.Args(0), [Delegate]))
            ElseIf m.MethodName.StartsWith("remove_") Then
                eng.Handlers(m.MethodName.Substring(7)) = [Delegate].Remove(eng.Handler(m.MethodName.Substring(7)), CType(m.Args(0), [Delegate]))
            Else
                Dim mi = GetType(Engine).GetMethod(m.MethodName, CType(m.MethodSignature, Type()))
                If mi Is Nothing Then Throw New NotSupportedException(m.MethodName)
                result = mi.Invoke(eng, m.Args)
            End If
            Return New ReturnMessage(result, Nothing, 0, m.LogicalCallContext, m)
        Catch ex As TargetInvocationException
            Return New ReturnMessage(ex.InnerException, m)
        Catch ex As System.Exception
            Return New ReturnMessage(ex, m)
        End Try
    End Function
End Class

''' <summary>
''' The IWebBrowser members Mono calls, matched by name, and the navigation. Loads run after the call
''' that starts them, from the message loop, as with a real engine.
''' </summary>
Public Class Engine
    Implements INavigation

    Friend Self As Object
    Friend ReadOnly Handlers As New Dictionary(Of String, [Delegate])
    Friend Owner As Control
    Friend View As View
    Friend Doc As Doc

    Friend Function Handler(name As String) As [Delegate]
        Dim d As [Delegate] = Nothing
        Handlers.TryGetValue(name, d)
        Return d
    End Function

    ''' <summary>Raises an IWebBrowser event; returns what the handler returns (CreateNewWindow).</summary>
    Friend Function Raise(name As String, e As EventArgs) As Object
        Dim d = Handler(name)
        If d Is Nothing Then Return Nothing
        Return CallHandler(d, Self, e)
    End Function

    Friend Shared Function CallHandler(d As [Delegate], sender As Object, e As EventArgs) As Object
        Try
            Return d.DynamicInvoke(sender, e)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ' ---- IWebBrowser, called by Mono's WebBrowserBase

    ''' <summary>handle is the WebBrowser's own: the engine shows itself in a child control of it.</summary>
    Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
        Owner = Control.FromHandle(handle)
        Doc = New Doc(Me, "about:blank")
        View = New View(Me)
        If Owner IsNot Nothing Then Owner.Controls.Add(View)
        Return True
    End Function

    ''' <summary>The view goes with the WebBrowser's controls (this may be called by its finalizer).</summary>
    Public Sub Shutdown()
    End Sub

    Public Sub FocusIn(focus As FocusOption)
    End Sub

    Public Sub FocusOut()
    End Sub

    Public Sub Activate()
    End Sub

    Public Sub Deactivate()
    End Sub

    Public Sub Resize(width As Integer, height As Integer)
        Doc.Changed()
    End Sub

    Public Sub Render(data As Byte())
        Start("about:blank", Decode(data))
    End Sub

    Public Sub Render(html As String)
        Start("about:blank", html)
    End Sub

    Public ReadOnly Property Initialized As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property Document As IDocument
        Get
            Return Doc
        End Get
    End Property

    Public ReadOnly Property Navigation As INavigation
        Get
            Return Me
        End Get
    End Property

    Public Property Offline As Boolean

    ' ---- loading

    ''' <summary>
    ''' Loads url, or the given html under that url, once the current call has returned. A later
    ''' load replaces one that has not run yet.
    ''' </summary>
    Friend Sub Start(url As String, html As String)
        loads += 1
        Dim n = loads
        ' posted to the UI thread, not through the control: its window may be gone meanwhile
        If ui Is Nothing Then ui = New WindowsFormsSynchronizationContext()
        If Owner IsNot Nothing AndAlso Not Owner.IsDisposed Then ui.Post(Sub(o) Finish(url, html, n), Nothing)
    End Sub

    Private loads As Integer
    Private Shared ui As Threading.SynchronizationContext

    Private Sub Finish(url As String, html As String, n As Integer)
        If n <> loads OrElse Not Navigating(url) Then Return
        If html IsNot Nothing Then
            Show(url, html)
            Return
        End If
        ' Fetched on a pool thread; the UI thread is not to wait on a request.
        Threading.Tasks.Task.Run(Sub()
                                     Dim page = Fetch(url)
                                     ui.Post(Sub(o) If n = loads AndAlso Not Owner.IsDisposed Then Show(url, page), Nothing)
                                 End Sub)
    End Sub

    Private Sub Show(url As String, html As String)
        Doc = New Doc(Me, url)
        Markup.Parse(Doc.Body, html, True)
        View.Reset()
        Raise("LoadCommited", New LoadCommitedEventArgs(url))
        Raise("LoadFinished", New LoadFinishedEventArgs(url))
    End Sub

    ''' <summary>
    ''' Raises LoadStarted, which Mono's WebBrowser turns into Navigating, and tells whether the
    ''' program let the navigation go on. Mono does not pass e.Cancel back, so it is read by a
    ''' handler added after the program's.
    ''' </summary>
    Private Function Navigating(url As String) As Boolean
        Dim wb = TryCast(Owner, System.Windows.Forms.WebBrowser)
        Dim cancel = False
        Dim h As New WebBrowserNavigatingEventHandler(Sub(s, e) cancel = e.Cancel)
        If wb IsNot Nothing Then AddHandler wb.Navigating, h
        Try
            Raise("LoadStarted", New LoadStartedEventArgs(url, ""))
        Finally
            If wb IsNot Nothing Then RemoveHandler wb.Navigating, h
        End Try
        If cancel Then Ready()
        Return Not cancel
    End Function

    ''' <summary>Mono has dropped its document (LoadStarted, Refresh): the current one stays, as after a finished load.</summary>
    Private Sub Ready()
        Dim f = GetType(WebBrowserBase).GetField("documentReady", BindingFlags.NonPublic Or BindingFlags.Instance)
        If f IsNot Nothing Then f.SetValue(Owner, True)
        f = GetType(System.Windows.Forms.WebBrowser).GetField("readyState", BindingFlags.NonPublic Or BindingFlags.Instance)
        If f IsNot Nothing Then f.SetValue(Owner, WebBrowserReadyState.Complete)
    End Sub

    Private Shared Function Fetch(url As String) As String
        Try
            Dim u As New Uri(url)
            If u.Scheme = "about" Then Return ""
            If u.IsFile Then Return Decode(File.ReadAllBytes(u.LocalPath))
            Dim rq = WebRequest.Create(u)
            rq.Timeout = 10000
            Using rs = rq.GetResponse(), st = rs.GetResponseStream(), m As New MemoryStream
                st.CopyTo(m)
                Return Decode(m.ToArray())
            End Using
        Catch ex As System.Exception
            Return "<b>Impossible d'afficher la page</b><br>" & WebUtility.HtmlEncode(url) & "<br>" & WebUtility.HtmlEncode(ex.Message)
        End Try
    End Function

    ''' <summary>UTF-8, or Latin-1 when the bytes are not UTF-8.</summary>
    Private Shared Function Decode(data As Byte()) As String
        Try
            Return New UTF8Encoding(False, True).GetString(data).TrimStart(ChrW(&HFEFF))
        Catch ex As DecoderFallbackException
            Return Encoding.GetEncoding(28591).GetString(data)
        End Try
    End Function

    ''' <summary>An absolute URL for what the program navigates to or a link points at.</summary>
    Friend Function Resolve(url As String) As String
        url = If(url, "").Trim()
        If url = "" Then Return "about:blank"
        If Not url.Contains("://") Then url = url.Replace("\"c, "/"c)
        Dim u As Uri = Nothing
        If url.StartsWith("about:") Then Return url
        If Not url.StartsWith("//") AndAlso Uri.TryCreate(url, UriKind.Absolute, u) Then Return u.AbsoluteUri
        If Doc IsNot Nothing AndAlso Uri.TryCreate(New Uri(Doc.DocUrl), url, u) AndAlso u.Scheme <> "about" Then Return u.AbsoluteUri
        Return "about:blank" & url
    End Function

    ' ---- INavigation

    Public Function Back() As Boolean Implements INavigation.Back
        Return False
    End Function

    Public Function Forward() As Boolean Implements INavigation.Forward
        Return False
    End Function

    Public Sub Home() Implements INavigation.Home
        Go("about:blank")
    End Sub

    ''' <summary>
    ''' Mono's WebBrowser.Refresh, which Mono also calls to repaint when Enabled changes (a modal
    ''' dialog opens): the page and the program's changes to it stay, and are painted again.
    ''' </summary>
    Public Sub Reload() Implements INavigation.Reload
        Ready()
        View.Invalidate()
    End Sub

    Public Sub Reload(option_ As ReloadOption) Implements INavigation.Reload
        Reload()
    End Sub

    Public Sub [Stop]() Implements INavigation.Stop
    End Sub

    Public Sub Go(index As Integer) Implements INavigation.Go
    End Sub

    Public Sub Go(index As Integer, relative As Boolean) Implements INavigation.Go
    End Sub

    Public Sub Go(url As String) Implements INavigation.Go
        Start(Resolve(url), Nothing)
    End Sub

    Public Sub Go(url As String, flags As LoadFlags) Implements INavigation.Go
        Go(url)
    End Sub

    Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
        Get
            Return 0
        End Get
    End Property
End Class
