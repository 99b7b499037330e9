' Builds a tab page for one chat channel: a toolbar with a topic label and three buttons docked
' above an embedded web browser that shows the message log as HTML. The constructor loads a blank
' page and pumps the message loop until the DocumentCompleted handler styles the body and sets the
' ready flag. Only then does it attach the mouse, click and context-menu handlers, which subscribe
' on the loaded Document object itself. Button clicks, timer ticks, link navigation and element
' clicks are passed on as public events for the owner to handle, while new windows and the
' browser's own context menu are suppressed. The log is written through setHTML, addHTML,
' wbMessageClear and DeleteAllPrivateMsgInfo, which all work on the loaded document body.
Option Compare Text

Imports System.Windows.Forms

Public Class ChannelTabPage
    Inherits System.Windows.Forms.TabPage

    Private _TSTChanControl As New ToolStrip
    ''' <summary>
    ''' Toolbar height in pixels; the browser's top edge is placed this far down so it starts just
    ''' under the strip.
    ''' </summary>
    Private TLPChanControl_heigth As Integer = 30
    Private _channelName As String
    Private WithEvents _wbMessage As WebBrowser 'The object that'll have the html meubles 
    ''' <summary>
    ''' Set by _wbMessage_DocumentCompleted; the constructor loops on it before touching the
    ''' browser's Document.
    ''' </summary>
    Private _loadComplete As Boolean = False

    Public lblTopic As New ToolStripLabel
    Public WithEvents btnInOut As New ToolStripButton
    Public WithEvents btnUsers As New ToolStripButton
    Public WithEvents btnClose As New ToolStripButton
    Public WithEvents timerBlink As New Timer

    Public Sub New()
        ' Margin of 2 pixels left and right and 4 top and bottom, shared by the three buttons.
        Dim toolStripItemMargin As New Padding(2, 4, 2, 4)

        lblTopic.Text = "Aucun sujet defini" 'Not part of the collection
        lblTopic.TextAlign = ContentAlignment.MiddleLeft
        lblTopic.AutoSize = False
        lblTopic.AutoToolTip = True

        btnInOut.Image = My.Resources.whosonline_24
        btnInOut.Text = ""
        btnInOut.Alignment = ToolStripItemAlignment.Right
        btnInOut.Checked = False
        btnInOut.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        btnInOut.Margin = toolStripItemMargin
        btnInOut.Alignment = ToolStripItemAlignment.Right

        btnUsers.Image = My.Resources.Users_c_32
        btnUsers.Text = "(0)"
        btnUsers.Alignment = ToolStripItemAlignment.Right
        btnUsers.Checked = True
        btnUsers.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        btnUsers.Margin = toolStripItemMargin
        btnUsers.Alignment = ToolStripItemAlignment.Right

        btnClose.Image = My.Resources.LogOut_32x32
        btnClose.Alignment = ToolStripItemAlignment.Right
        btnClose.Checked = True
        btnClose.Margin = toolStripItemMargin

        ' Once enabled it ticks every second, and each tick is only forwarded as
        ' ontimerBlink_Tick.
        timerBlink.Interval = 1000
        timerBlink.Enabled = False

        ' The label is added first, so it sits at the left; the right-aligned buttons are laid out
        ' from the right edge in the order they are added.
        _TSTChanControl.Items.Add(lblTopic)
        _TSTChanControl.Items.Add(_btnClose)
        _TSTChanControl.Items.Add(_btnUsers)
        _TSTChanControl.Items.Add(_btnInOut)
        _TSTChanControl.ImageScalingSize = New System.Drawing.Size(16, 16)
        _TSTChanControl.Dock = DockStyle.Top
        _TSTChanControl.Height = TLPChanControl_heigth
        _TSTChanControl.GripStyle = ToolStripGripStyle.Hidden

        ' initialize the html meuble  and set it's size and anchors
        _wbMessage = New WebBrowser
        ' Position and width are copied from the page at construction; anchoring on all four sides
        ' then keeps the browser stretched as the page is resized.
        _wbMessage.Left = Me.Left
        _wbMessage.Width = Me.Width
        _wbMessage.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Top
        _wbMessage.WebBrowserShortcutsEnabled = False
        AddHandler _wbMessage.DocumentCompleted, AddressOf _wbMessage_DocumentCompleted
        ' Loading about:blank creates the Document and body that the handlers and HTML methods
        ' below rely on, and DocumentCompleted fires once it is ready.
        _wbMessage.Navigate("about:blank")

        Me.Controls.Add(_TSTChanControl)
        Me.Controls.Add(_wbMessage)


        ' Done after both controls are added, so the browser starts right under the toolbar and
        ' fills the rest of the page height.
        _wbMessage.Top = _TSTChanControl.Top + _TSTChanControl.Height
        _wbMessage.Height = Me.Height - _TSTChanControl.Height

        'wait until the navigate's load complete
        While Not _loadComplete
            ' Handles pending window messages so that the navigation can finish and
            ' DocumentCompleted can set _loadComplete; the Document handlers below need that
            ' loaded page.
            Application.DoEvents()
        End While

        AddHandler _wbMessage.Navigating, AddressOf _wbMessage_navigating ' for detecting clicks on links 
        AddHandler _wbMessage.NewWindow, AddressOf _wbMessage_newWindow
        AddHandler _wbMessage.Document.MouseOver, AddressOf _wbMessage_mouseOver
        AddHandler _wbMessage.Document.MouseLeave, AddressOf _wbMessage_mouseLeave
        AddHandler _wbMessage.Document.Click, AddressOf _wbMessage_mouseClick
        AddHandler _wbMessage.Document.ContextMenuShowing, AddressOf _wbMessage_contextMenuShowing

    End Sub

    Public Property channelName() As String
        Get
            Return _channelName
        End Get
        Set(ByVal value As String)
            _channelName = value
        End Set
    End Property

    Public ReadOnly Property TSTChanControl() As ToolStrip
        Get
            Return _TSTChanControl
        End Get
    End Property

    Public ReadOnly Property wbMessage() As WebBrowser
        Get
            Return _wbMessage
        End Get
    End Property

    ''' <summary>
    ''' Runs on each completed document load: it adds a border, zero padding and a 3px margin to the
    ''' body style, sets a light grey background, and puts a style block in front of the body so
    ''' that hovered links turn orange.
    ''' </summary>
    Private Sub _wbMessage_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        ' a little '' style padding  for the receiving messages zone
        _wbMessage.Document.Body.Style += ";border:'#aebfe2 1 solid';padding:0px;margin:3px;"
        _wbMessage.Document.BackColor = System.Drawing.ColorTranslator.FromHtml("#F9F9F9")
        ' setHTML and wbMessageClear replace the whole body InnerHtml, which also removes this
        ' style block.
        _wbMessage.Document.Body.InnerHtml = "<style> a:hover{color:orange}</style>" + _wbMessage.Document.Body.InnerHtml
        _loadComplete = True
    End Sub

    ' exposed events for the mouseclick (the class ChatWindow will handle them)
    Public Event onwbMessageElement_Click(ByVal srcElement As HtmlElement, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
    Public Event onwbMessage_navigating(ByVal sender As Object, ByVal e As WebBrowserNavigatingEventArgs)

    Private Sub _wbMessage_navigating(ByVal sender As Object, ByVal e As WebBrowserNavigatingEventArgs)
        ' we're going to handle that event in the class ChatWindow 
        RaiseEvent onwbMessage_navigating(sender, e)
    End Sub

    ''' <summary>
    ''' Cancelling stops links or scripts from opening a separate browser window.
    ''' </summary>
    Private Sub _wbMessage_newWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True
    End Sub

    'Note the event is NOT RAISE and the ChatWindow Class already hook this event
    Sub _wbMessage_mouseOver(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        'unused
    End Sub

    Sub _wbMessage_mouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        'unused
    End Sub


    Sub _wbMessage_mouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        ' The click arguments do not carry the element, so the element under the mouse position is
        ' looked up and passed as the first event argument.
        Dim srcElement As HtmlElement = _wbMessage.Document.GetElementFromPoint(e.MousePosition)
        RaiseEvent onwbMessageElement_Click(srcElement, e)
    End Sub

    Sub _wbMessage_contextMenuShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        ' Returning False keeps the browser from showing its own right-click menu.
        e.ReturnValue = False
    End Sub

    ''' <summary>
    ''' True hides the toolbar and moves the browser to the top of the page; False shows the toolbar
    ''' and moves the browser back under it. The browser height is unchanged in both cases.
    ''' </summary>
    Sub hideChanControl(ByVal state As Boolean)
        _TSTChanControl.Visible = Not state
        If state Then
            _wbMessage.Top = 0
        Else
            _wbMessage.Top = _TSTChanControl.Height
        End If

    End Sub

    Public Sub setHTML(ByVal HTML As String)
        _wbMessage.Document.Body.InnerHtml = HTML
    End Sub

    ''' <summary>
    ''' Appends by assigning the body InnerHtml plus the new fragment, so the browser rebuilds the
    ''' body from the combined string; with do_scroll False the view never moves.
    ''' </summary>
    Public Sub addHTML(ByVal HTML As String, Optional ByVal do_scroll As Boolean = True)
        Dim earlyHeight As Integer

        earlyHeight = _wbMessage.Document.Body.ScrollRectangle.Height
        _wbMessage.Document.Body.InnerHtml += HTML
        If do_scroll = True Then
            ' Scrolls only when the view is already near the bottom. For example, ScrollTop 900 +
            ' visible 300 + 75 = 1275 > 1250 total, so it scrolls; at ScrollTop 500 the sum is
            ' 875, so the reader's position is kept. earlyHeight is read before the append, so it
            ' excludes the new message.
            If _wbMessage.Document.Body.ScrollTop + _wbMessage.Document.Body.OffsetRectangle.Height + 75 > earlyHeight Then  'avoid automatic scroll if user have scrolled the page
                ' Setting ScrollTop to the full content height scrolls to the bottom; the browser
                ' limits it to the largest possible value.
                _wbMessage.Document.Body.ScrollTop = _wbMessage.Document.Body.ScrollRectangle.Height
            End If
        End If
    End Sub

    Public Sub wbMessageClear()
        _wbMessage.Document.Body.InnerHtml = ""
    End Sub

    ''' <summary>
    ''' Clears every span whose Id is "private_info" by setting its OuterHtml to an empty string;
    ''' Option Compare Text makes the Id test case-insensitive. An exception on one element is
    ''' caught so the loop goes on to the rest.
    ''' </summary>
    Public Sub DeleteAllPrivateMsgInfo()
        Dim this_div As HtmlElement = Nothing
        Dim collection As HtmlElementCollection = _wbMessage.Document.GetElementsByTagName("span")
        For Each this_div In collection 'parcours
            Try
                If Not this_div Is Nothing Then
                    If this_div.Id = "private_info" Then
                        this_div.OuterHtml = ""
                    End If
                End If
            Catch ex As Exception
                'nothing yet..
            End Try
        Next
    End Sub

    'dummy events for button click and timer Tick
    ' for channelWindow to handle
    Public Event onbtnInOut_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' This and the handlers below only forward sender and arguments through public events, so the
    ''' owner can react without subscribing to the toolbar items themselves.
    ''' </summary>
    Sub btnInOut_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInOut.Click
        RaiseEvent onbtnInOut_Click(sender, e)
    End Sub

    Public Event onbtnUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Sub btnUsers_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUsers.Click
        RaiseEvent onbtnUsers_Click(sender, e)
    End Sub

    Public Event onbtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Sub btnClose_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        RaiseEvent onbtnClose_Click(sender, e)
    End Sub

    Public Event ontimerBlink_Tick(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' The timer is only declared and set up here, so the tick is forwarded as is.
    ''' </summary>
    Sub timerBlink_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerBlink.Tick
        RaiseEvent ontimerBlink_Tick(sender, e)
    End Sub

End Class
