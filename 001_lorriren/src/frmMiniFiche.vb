''' <summary>
''' Shows a small profile card in an embedded browser that starts on about:blank and is then filled
''' with HTML fetched from the server. Load blocks, pumping messages, until the first
''' DocumentCompleted sets loaded, and WbMiniFiche_setContent waits on the same flag before writing
''' the body, so the document exists before anything touches it. request_miniFiche puts a loading
''' image in the body, then starts a background GET whose result goes to WbMiniFiche_setContent. The
''' close button only hides the form, so the instance and its handlers stay alive between requests.
''' </summary>
Public Class frmMiniFiche
    Dim loaded As Boolean


    'mini fiche 

    Private Sub lblDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        loaded = False
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmMiniFiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WbMiniFiche.WebBrowserShortcutsEnabled = False
        WbMiniFiche.ScrollBarsEnabled = False
        ' The flag keeps DocumentCompleted from being hooked twice, and the DoEvents loop blocks
        ' Load until the blank page has finished.
        If Not loaded Then
            AddHandler WbMiniFiche.DocumentCompleted, AddressOf WbMiniFiche_DocumentCompleted
            WbMiniFiche.Navigate("about:blank")
            While Not loaded
                Application.DoEvents()
            End While
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Hide()

    End Sub

    Private Sub WbMiniFiche_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs)

        ' The context-menu hook is attached on the first completion only; later completions, such
        ' as after WbMiniFiche_clear, skip it.
        If Not loaded Then
            AddHandler WbMiniFiche.Document.ContextMenuShowing, AddressOf WbMiniFiche_contextMenuShowing
        End If
        loaded = True
        WbMiniFiche.Document.Body.Style = WbMiniFiche.Document.Body.Style & ";border:'#aebfe2 1 solid';"
        WbMiniFiche.Document.BackColor = ColorTranslator.FromHtml("#F6F6F6")
        WbMiniFiche.Document.Body.Style = WbMiniFiche.Document.Body.Style & "padding:0px;margin:2px;"
    End Sub

    Private Sub WbMiniFiche_clear()
        WbMiniFiche.Navigate("about:blank")
    End Sub
    Public Sub WbMiniFiche_setContent(content As String)
        While Not loaded
            Application.DoEvents()
        End While
        WbMiniFiche.Document.Body.InnerHtml = content
        Application.DoEvents()

    End Sub
    Private Sub WbMiniFiche_contextMenuShowing(sender As Object, e As HtmlElementEventArgs)
        ' A False ReturnValue suppresses the browser's right-click menu.
        e.ReturnValue = False
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Public Sub request_miniFiche(pseudo As String)
        WbMiniFiche.Document.Body.InnerHtml = "<img width=30px height=30px src='" + Application.StartupPath + "\images\loading_2.gif'>"
        ' The pseudo is escaped so characters such as & or spaces cannot break the query string.
        Dim mini_url As String = webConf.serv_url + webConf.miniFichePage + "&log=" + Uri.EscapeDataString(pseudo)
        Dim clsHttp As New clsHTTP_request(mini_url)
        clsHttp.method = "GET"
        clsHttp.runAsBackgroundWorker = True
        ' postFunction receives the callback's name as text, not a delegate.
        clsHttp.postFunction = "WbMiniFiche_setContent"
        clsHttp.StartThread()


    End Sub
End Class
