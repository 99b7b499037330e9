' Stand-in for the document model of the browser engine behind Mono's System.Windows.Forms.WebBrowser:
' the nodes that Mono's HtmlDocument, HtmlElement and HtmlElementCollection wrap
' (Mono.WebBrowser.DOM.IDocument, IElement, INode, IElementCollection), built from the HTML the program
' writes by a tolerant parser, serialised back for InnerHtml/OuterHtml, and the DOM events the program
' attaches. Members the program never reaches keep a default value.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports Mono.WebBrowser.DOM

Public Class Node
    Implements INode

    Friend Doc As Doc
    Friend ParentNode As Node
    Friend ReadOnly Kids As New List(Of Node)
    Friend Tag As String
    Friend Text As String
    Private named As Dictionary(Of String, [Delegate])

    Friend Sub New(d As Doc, t As String)
        Doc = d
        Tag = t
    End Sub

    Public Event Click As NodeEventHandler Implements INode.Click
    Public Event DoubleClick As NodeEventHandler Implements INode.DoubleClick
    Public Event KeyDown As NodeEventHandler Implements INode.KeyDown
    Public Event KeyPress As NodeEventHandler Implements INode.KeyPress
    Public Event KeyUp As NodeEventHandler Implements INode.KeyUp
    Public Event MouseDown As NodeEventHandler Implements INode.MouseDown
    Public Event MouseEnter As NodeEventHandler Implements INode.MouseEnter
    Public Event MouseLeave As NodeEventHandler Implements INode.MouseLeave
    Public Event MouseMove As NodeEventHandler Implements INode.MouseMove
    Public Event MouseOver As NodeEventHandler Implements INode.MouseOver
    Public Event MouseUp As NodeEventHandler Implements INode.MouseUp
    Public Event OnFocus As NodeEventHandler Implements INode.OnFocus
    Public Event OnBlur As NodeEventHandler Implements INode.OnBlur

    ''' <summary>
    ''' Raises the DOM event name (Click, MouseDown...) here. Mono's HtmlDocument and HtmlElement pass
    ''' their handlers an empty HtmlElementEventArgs, so for those the handlers they hold are called
    ''' here, once per wrapper, with the mouse position, buttons and key filled in.
    ''' </summary>
    Friend Sub Fire(name As String, info As EventInfo)
        Dim d = CType(GetType(Node).GetField(name & "Event", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Me), [Delegate])
        If d IsNot Nothing Then
            Dim done As New List(Of Object)
            For Each h As [Delegate] In d.GetInvocationList()
                Dim t = h.Target
                Dim key = If(t Is Nothing, Nothing, t.GetType().GetField(name & "Event", BindingFlags.NonPublic Or BindingFlags.Static))
                Dim list = If(key Is Nothing, Nothing, t.GetType().GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance))
                If list Is Nothing Then
                    CType(h, NodeEventHandler)(Me, New NodeEventArgs(Me))
                ElseIf Not done.Exists(Function(o) o Is t) Then
                    done.Add(t)
                    Dim wrapped = TryCast(CType(list.GetValue(t), EventHandlerList)(key.GetValue(Nothing)), HtmlElementEventHandler)
                    If wrapped IsNot Nothing Then wrapped(t, info.Args(name))
                End If
            Next
        End If
        Dim a As [Delegate] = Nothing
        If named IsNot Nothing AndAlso named.TryGetValue("on" & name.ToLowerInvariant(), a) AndAlso a IsNot Nothing Then Engine.CallHandler(a, Me, EventArgs.Empty)
    End Sub

    ''' <summary>Fire here, then on each parent up to the document.</summary>
    Friend Sub FireUp(name As String, info As EventInfo)
        Dim n = Me
        While n IsNot Nothing
            n.Fire(name, info)
            n = n.ParentNode
        End While
    End Sub

    Public Sub AttachEventHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler
        If named Is Nothing Then named = New Dictionary(Of String, [Delegate])
        Dim d As [Delegate] = Nothing
        named.TryGetValue(eventName.ToLowerInvariant(), d)
        named(eventName.ToLowerInvariant()) = [Delegate].Combine(d, handler)
    End Sub

    Public Sub DetachEventHandler(eventName As String, handler As [Delegate]) Implements INode.DetachEventHandler
        Dim d As [Delegate] = Nothing
        If named IsNot Nothing AndAlso named.TryGetValue(eventName.ToLowerInvariant(), d) Then named(eventName.ToLowerInvariant()) = [Delegate].Remove(d, handler)
    End Sub

    Public Sub AttachEventHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler
        AttachEventHandler(eventName, CType(handler, [Delegate]))
    End Sub

    Public Sub DetachEventHandler(eventName As String, handler As EventHandler) Implements INode.DetachEventHandler
        DetachEventHandler(eventName, CType(handler, [Delegate]))
    End Sub

    ' ---- tree

    Friend Function ElemKids() As List(Of Elem)
        Return Kids.OfType(Of Elem)().ToList()
    End Function

    ''' <summary>Every element below this node, in document order.</summary>
    Friend Iterator Function Descendants() As IEnumerable(Of Elem)
        For Each k In ElemKids()
            Yield k
            For Each d In k.Descendants()
                Yield d
            Next
        Next
    End Function

    Public Function AppendChild(newChild As INode) As INode Implements INode.AppendChild
        Dim c = CType(newChild, Node)
        If c.ParentNode IsNot Nothing Then c.ParentNode.Kids.Remove(c)
        c.ParentNode = Me
        Kids.Add(c)
        Doc.Changed()
        Return c
    End Function

    Public Function InsertBefore(newChild As INode, refChild As INode) As INode Implements INode.InsertBefore
        ' Unlike the DOM, which inserts newChild before refChild, this stub throws
        ' NotSupportedException.
        Throw New NotSupportedException()
    End Function

    Public Function ReplaceChild(newChild As INode, oldChild As INode) As INode Implements INode.ReplaceChild
        ' The DOM swaps oldChild for newChild; this stub throws instead.
        Throw New NotSupportedException()
    End Function

    Public Function RemoveChild(child As INode) As INode Implements INode.RemoveChild
        ' The DOM detaches child from this node; this stub throws, so nodes leave the tree only
        ' through the InnerHTML, OuterHTML and InnerText setters or by AppendChild elsewhere.
        Throw New NotSupportedException()
    End Function

    Public Sub FireEvent(eventName As String) Implements INode.FireEvent
        ' A browser dispatches the named event here; this stub throws, and events reach handlers
        ' only through Fire and FireUp.
        Throw New NotSupportedException()
    End Sub

    Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
        Return obj Is Me
    End Function

    ''' <summary>Element neighbours only, so that Mono's HtmlElement wrappers always get an element.</summary>
    Private Function Sibling(offset As Integer) As INode
        If ParentNode Is Nothing Then Return Nothing
        Dim list = ParentNode.ElemKids()
        Dim i = list.IndexOf(TryCast(Me, Elem)) + offset
        Return If(i >= 0 AndAlso i < list.Count, list(i), Nothing)
    End Function

    Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Get
            Return New Items(Kids)
        End Get
    End Property

    Public ReadOnly Property FirstChild As INode Implements INode.FirstChild
        Get
            ' Element children only, unlike the DOM's firstChild, which is the first node of any
            ' kind, a text node included.
            Return ElemKids().FirstOrDefault()
        End Get
    End Property

    Public ReadOnly Property LastChild As INode Implements INode.LastChild
        Get
            ' Element children only, unlike the DOM's lastChild, which can be a text node.
            Return ElemKids().LastOrDefault()
        End Get
    End Property

    Public ReadOnly Property NextSibling As INode Implements INode.Next
        Get
            Return Sibling(1)
        End Get
    End Property

    Public ReadOnly Property PreviousSibling As INode Implements INode.Previous
        Get
            Return Sibling(-1)
        End Get
    End Property

    Public ReadOnly Property Parent As INode Implements INode.Parent
        Get
            ' The html element gets Nothing here, whereas in the DOM its parent is the document
            ' node.
            Return If(TypeOf ParentNode Is Doc, Nothing, ParentNode)
        End Get
    End Property

    Public ReadOnly Property Owner As IDocument Implements INode.Owner
        Get
            Return Doc
        End Get
    End Property

    Public ReadOnly Property LocalName As String Implements INode.LocalName
        Get
            Return Tag
        End Get
    End Property

    Public ReadOnly Property NodeType As NodeType Implements INode.Type
        Get
            Return If(Tag = "#text", NodeType.Text, If(TypeOf Me Is Doc, NodeType.Document, NodeType.Element))
        End Get
    End Property

    Public Property Value As String Implements INode.Value
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
            Doc.Changed()
        End Set
    End Property

    Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
    ''' <summary>
    ''' Attributes is always Nothing in this stub, unlike the DOM, where every element has an
    ''' attribute collection; attribute access goes through GetAttribute and SetAttribute instead.
    ''' </summary>
    Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
End Class

Public Class Elem
    Inherits Node
    Implements IElement

    Friend ReadOnly Attrs As New List(Of String())
    Private styles As Dictionary(Of String, String)
    ' Layout (View.vb): box in document coordinates, text and images laid out for this element.
    Friend Box As Rectangle
    Friend ReadOnly Frags As New List(Of Frag)
    Friend Lk As Look
    Friend Placed, IsAbs As Boolean

    Friend Sub New(d As Doc, t As String)
        MyBase.New(d, t)
    End Sub

    ''' <summary>The attribute, or Nothing. "className" is the class attribute, as in IE.</summary>
    Friend Function Attr(name As String) As String
        name = Canon(name)
        Dim a = Attrs.Find(Function(x) x(0) = name)
        Return If(a Is Nothing, Nothing, a(1))
    End Function

    Private Shared Function Canon(name As String) As String
        name = name.ToLowerInvariant()
        Return If(name = "classname", "class", name)
    End Function

    ''' <summary>A property of the style attribute, quotes taken off, or Nothing.</summary>
    Friend Function Css(name As String) As String
        If styles Is Nothing Then
            styles = New Dictionary(Of String, String)
            For Each part In If(Attr("style"), "").Split(";"c)
                Dim i = part.IndexOf(":"c)
                If i > 0 Then styles(part.Substring(0, i).Trim().ToLowerInvariant()) = part.Substring(i + 1).Trim().Trim("'"c, """"c).Trim()
            Next
        End If
        Dim v As String = Nothing
        styles.TryGetValue(name, v)
        Return v
    End Function

    Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute
        name = Canon(name)
        Dim a = Attrs.Find(Function(x) x(0) = name)
        If a Is Nothing Then Attrs.Add({name, value}) Else a(1) = value
        If name = "style" Then styles = Nothing
        Doc.Changed()
    End Sub

    Public Function GetAttribute(name As String) As String Implements IElement.GetAttribute
        Return If(Attr(name), "")
    End Function

    Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute
        Return Attr(name) IsNot Nothing
    End Function

    Public Property Style As String Implements IElement.Style
        Get
            Return GetAttribute("style")
        End Get
        Set(value As String)
            SetAttribute("style", value)
        End Set
    End Property

    Public ReadOnly Property TagName As String Implements IElement.TagName
        Get
            Return Tag.ToUpperInvariant()
        End Get
    End Property

    Public Property InnerHTML As String Implements IElement.InnerHTML
        Get
            Dim sb As New StringBuilder
            For Each k In Kids
                Markup.Write(k, sb)
            Next
            Return sb.ToString()
        End Get
        Set(value As String)
            Kids.Clear()
            Markup.Parse(Me, If(value, ""), False)
            Doc.Changed()
        End Set
    End Property

    Public Property OuterHTML As String Implements IElement.OuterHTML
        Get
            Dim sb As New StringBuilder
            Markup.Write(Me, sb)
            Return sb.ToString()
        End Get
        Set(value As String)
            If Me Is Doc.Html Then
                ' WebBrowser.DocumentText: a new page.
                Doc.Eng.Start("about:blank", value)
                Return
            End If
            Dim tmp As New Elem(Doc, "div")
            Markup.Parse(tmp, If(value, ""), False)
            Dim i = ParentNode.Kids.IndexOf(Me)
            For Each k In tmp.Kids
                k.ParentNode = ParentNode
            Next
            ParentNode.Kids.InsertRange(i + 1, tmp.Kids)
            ParentNode.Kids.RemoveAt(i)
            Doc.Changed()
        End Set
    End Property

    Public Property InnerText As String Implements IElement.InnerText
        Get
            Dim sb As New StringBuilder
            TextOf(Me, sb)
            Return sb.ToString()
        End Get
        Set(value As String)
            Kids.Clear()
            Kids.Add(New Node(Doc, "#text") With {.Text = value, .ParentNode = Me})
            Doc.Changed()
        End Set
    End Property

    Private Shared Sub TextOf(n As Node, sb As StringBuilder)
        If n.Tag = "#text" Then
            sb.Append(n.Text)
        ElseIf n.Tag = "br" Then
            sb.Append(vbCrLf)
        ElseIf n.Tag <> "script" AndAlso n.Tag <> "style" Then
            For Each k In n.Kids
                TextOf(k, sb)
            Next
        End If
    End Sub

    Public Property OuterText As String Implements IElement.OuterText
        Get
            Return InnerText
        End Get
        Set(value As String)
            ' A browser replaces the element itself with the text; this stub throws.
            Throw New NotSupportedException()
        End Set
    End Property

    Public Overloads Function AppendChild(newChild As IElement) As IElement Implements IElement.AppendChild
        Return CType(AppendChild(CType(newChild, INode)), IElement)
    End Function

    Public Function GetElementsByTagName(name As String) As IElementCollection Implements IElement.GetElementsByTagName
        ' Unlike the DOM, where "*" returns every element, "*" matches no tag here.
        Return New Items(Descendants().Where(Function(e) e.Tag = name.ToLowerInvariant()))
    End Function

    Public ReadOnly Property All As IElementCollection Implements IElement.All
        Get
            Return New Items(Descendants())
        End Get
    End Property

    Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Get
            Return New Items(ElemKids())
        End Get
    End Property

    Public Sub Focus() Implements IElement.Focus
        Doc.ActiveElem = Me
    End Sub

    Public Sub Blur() Implements IElement.Blur
        Doc.ActiveElem = Doc.Body
    End Sub

    Public Sub ScrollIntoView(alignWithTop As Boolean) Implements IElement.ScrollIntoView
    End Sub

    Public Overrides Function GetHashCode() As Integer Implements IElement.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    ' ---- geometry, from the layout. The body stands for the view: its offset size is the visible
    ' area, its scroll size the whole page, ScrollTop the scroll position.

    Private ReadOnly Property Laid As Rectangle
        Get
            Doc.Layout()
            Return Box
        End Get
    End Property

    Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
        Get
            Return Laid.X
        End Get
    End Property

    Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
        Get
            Return Laid.Y
        End Get
    End Property

    Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
        Get
            Return If(Me Is Doc.Body, Doc.ViewW, Laid.Width)
        End Get
    End Property

    Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
        Get
            Return If(Me Is Doc.Body, Doc.ViewH, Laid.Height)
        End Get
    End Property

    Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
        Get
            Return OffsetWidth
        End Get
    End Property

    Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
        Get
            Return OffsetHeight
        End Get
    End Property

    Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
        Get
            Return Laid.Width
        End Get
    End Property

    Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
        Get
            Return Laid.Height
        End Get
    End Property

    Public Property ScrollTop As Integer Implements IElement.ScrollTop
        Get
            Return If(Me Is Doc.Body, Doc.ScrollY, 0)
        End Get
        Set(value As Integer)
            If Me Is Doc.Body Then Doc.ScrollTo(value)
        End Set
    End Property

    ''' <summary>
    ''' A plain stored value: unlike a browser, setting it neither scrolls the view nor is limited
    ''' to the scrollable range.
    ''' </summary>
    Public Property ScrollLeft As Integer Implements IElement.ScrollLeft

    Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Get
            ' Every element except html and body gets the body, whereas a browser gives the
            ' nearest positioned ancestor or an enclosing table cell or table.
            Return If(Me Is Doc.Body OrElse Me Is Doc.Html, Nothing, Doc.Body)
        End Get
    End Property

    Public Property TabIndex As Integer Implements IElement.TabIndex
    Public Property Disabled As Boolean Implements IElement.Disabled
    Public ReadOnly Property ContentStream As IO.Stream Implements IElement.ContentStream
End Class

Partial Public Class Doc
    Inherits Node
    Implements IDocument

    Friend ReadOnly Eng As Engine
    Friend ReadOnly DocUrl As String
    Friend ReadOnly Html, Head, Body As Elem
    Friend ActiveElem As Elem

    Friend Sub New(engine As Engine, url As String)
        MyBase.New(Nothing, "#document")
        Doc = Me
        Eng = engine
        DocUrl = url
        Html = New Elem(Me, "html") With {.ParentNode = Me}
        Head = New Elem(Me, "head") With {.ParentNode = Html}
        Body = New Elem(Me, "body") With {.ParentNode = Html}
        Kids.Add(Html)
        Html.Kids.Add(Head)
        Html.Kids.Add(Body)
        ActiveElem = Body
    End Sub

    ''' <summary>The page changed: lay it out again before it is measured or painted.</summary>
    Friend Sub Changed()
        Dirty = True
        If Eng.View IsNot Nothing AndAlso Eng.Doc Is Me Then Eng.View.Invalidate()
    End Sub

    Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
        Get
            Return Html
        End Get
    End Property

    Public ReadOnly Property BodyElement As IElement Implements IDocument.Body
        Get
            Return Body
        End Get
    End Property

    Public ReadOnly Property Url As String Implements IDocument.Url
        Get
            Return DocUrl
        End Get
    End Property

    Public ReadOnly Property Active As IElement Implements IDocument.Active
        Get
            Return ActiveElem
        End Get
    End Property

    Public Function GetElementById(id As String) As IElement Implements IDocument.GetElementById
        ' Ids are compared ignoring case here, while the DOM's getElementById is case-sensitive.
        Return Html.Descendants().FirstOrDefault(Function(e) String.Equals(e.Attr("id"), id, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function GetElementsByTagName(name As String) As IElementCollection Implements IDocument.GetElementsByTagName
        Return Html.GetElementsByTagName(name)
    End Function

    ''' <summary>The element under a point of the view (GetElementFromPoint).</summary>
    Public Function GetElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
        Return HitAt(x, y + ScrollY)
    End Function

    Public Function CreateElement(tagName As String) As IElement Implements IDocument.CreateElement
        Return New Elem(Me, tagName.ToLowerInvariant())
    End Function

    Public Sub Write(text As String) Implements IDocument.Write
        Markup.Parse(Body, text, False)
        Changed()
    End Sub

    Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
        Get
            Return New Items(Html.Descendants().Where(Function(e) (e.Tag = "a" OrElse e.Tag = "area") AndAlso e.Attr("href") IsNot Nothing))
        End Get
    End Property

    ''' <summary>The body's bgcolor, written by Mono as Color.ToArgb and read back as "#AARRGGBB".</summary>
    Public Property BackColor As String Implements IDocument.BackColor
        Get
            Dim c = ParseColor(Body.Attr("bgcolor"))
            Return "#" & If(c.IsEmpty, Color.White, c).ToArgb().ToString("X8")
        End Get
        Set(value As String)
            Dim argb As Integer
            Dim c = If(Integer.TryParse(value, argb), Color.FromArgb(argb), ParseColor(value))
            Body.SetAttribute("bgcolor", ColorTranslator.ToHtml(c))
        End Set
    End Property

    Public Function CreateAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
        ' The DOM creates an attribute node here; this stub throws.
        Throw New NotSupportedException()
    End Function

    Public Function InvokeScript(script As String) As String Implements IDocument.InvokeScript
        ' Mono runs the script through the engine and returns its result; this stub throws
        ' NotSupportedException.
        Throw New NotSupportedException()
    End Function

    Public Overrides Function GetHashCode() As Integer Implements IDocument.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped

    Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
    Public Property LinkColor As String Implements IDocument.LinkColor
    Public Property VisitedLinkColor As String Implements IDocument.VisitedLinkColor
    Public Property ForeColor As String Implements IDocument.ForeColor
    Public Property Background As String Implements IDocument.Background
    Public Property Charset As String Implements IDocument.Charset
    ''' <summary>
    ''' Cookie is a plain stored string: a browser gives the page's cookies here, but nothing is
    ''' read from or sent to a server.
    ''' </summary>
    Public Property Cookie As String Implements IDocument.Cookie
    ''' <summary>
    ''' Title is a plain stored string, not read from or written to the title element in the head,
    ''' unlike a browser's document.title.
    ''' </summary>
    Public Property Title As String Implements IDocument.Title
    Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
    Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
    ''' <summary>
    ''' Anchors, Applets, Forms and Images are always Nothing here, whereas a browser gives a
    ''' collection of the matching elements, empty when there are none.
    ''' </summary>
    Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
    Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
    ''' <summary>
    ''' The parser skips a doctype declaration like any other tag starting with "&lt;!", so DocType
    ''' stays Nothing, whereas a browser exposes the page's doctype node.
    ''' </summary>
    Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
    Public ReadOnly Property Domain As String Implements IDocument.Domain
    Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
    Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
    ''' <summary>
    ''' Window and Implementation are always Nothing here, unlike a browser, which gives the page's
    ''' window and its DOM implementation object.
    ''' </summary>
    Public ReadOnly Property Window As IWindow Implements IDocument.Window
End Class

''' <summary>The element lists Mono's HtmlElementCollection reads (by enumerating them).</summary>
Public Class Items
    Inherits ArrayList
    Implements IElementCollection

    Friend Sub New(src As IEnumerable)
        For Each o In src
            Add(o)
        Next
    End Sub

    Public Property ElementAt(index As Integer) As IElement Implements IElementCollection.Item
        Get
            Return TryCast(Me(index), IElement)
        End Get
        Set(value As IElement)
            Me(index) = value
        End Set
    End Property

    Public Property NodeAt(index As Integer) As INode Implements INodeList.Item
        Get
            Return TryCast(Me(index), INode)
        End Get
        Set(value As INode)
            Me(index) = value
        End Set
    End Property

    Public Overrides Function GetHashCode() As Integer Implements IElementCollection.GetHashCode, INodeList.GetHashCode
        Return MyBase.GetHashCode()
    End Function
End Class

''' <summary>Mouse and key state of a DOM event, turned into the HtmlElementEventArgs Mono cannot fill.</summary>
Friend Class EventInfo
    Public Pos, Offset As Point
    Public Buttons As MouseButtons
    Public Key As Integer
    Public Alt, Ctrl, Shift As Boolean

    Function Args(name As String) As HtmlElementEventArgs
        Dim a = CType(Activator.CreateInstance(GetType(HtmlElementEventArgs), True), HtmlElementEventArgs)
        Dim values As New Dictionary(Of String, Object) From {
            {"mouse_position", Pos}, {"client_mouse_position", Pos}, {"offset_mouse_position", Offset},
            {"mouse_buttons_pressed", Buttons}, {"key_pressed_code", Key}, {"alt_key_pressed", Alt},
            {"ctrl_key_pressed", Ctrl}, {"shift_key_pressed", Shift}, {"event_type", name.ToLowerInvariant()}}
        For Each kv In values
            Dim f = GetType(HtmlElementEventArgs).GetField(kv.Key, BindingFlags.NonPublic Or BindingFlags.Instance)
            If f IsNot Nothing Then f.SetValue(a, kv.Value)
        Next
        Return a
    End Function
End Class

''' <summary>Tolerant HTML parser and serialiser.</summary>
Friend Module Markup
    Private ReadOnly Void As New HashSet(Of String) From {"br", "img", "hr", "input", "meta", "link", "col", "area", "base", "param", "wbr", "embed"}
    Private ReadOnly HeadTags As New HashSet(Of String) From {"title", "meta", "link", "base"}
    Friend ReadOnly BlockTags As New HashSet(Of String) From {"div", "p", "h1", "h2", "h3", "h4", "h5", "h6", "ul", "ol", "li", "center", "form", "blockquote", "dl", "dt", "dd", "pre", "address"}
    Private ReadOnly CellTags As String() = {"td", "th", "table"}

    ''' <summary>
    ''' Parses html into parent, after its children. whole: a full page, whose html and body tags give
    ''' their attributes to the document's own elements and whose title and meta go into the head.
    ''' </summary>
    Friend Sub Parse(parent As Elem, html As String, whole As Boolean)
        Dim d = parent.Doc
        Dim stack As New List(Of Elem) From {parent}
        Dim i = 0
        While i < html.Length
            Dim lt = html.IndexOf("<"c, i)
            If lt < 0 Then lt = html.Length
            If lt > i Then AddText(stack.Last(), html.Substring(i, lt - i))
            i = lt
            If i >= html.Length Then Exit While
            If String.CompareOrdinal(html, i, "<!--", 0, 4) = 0 Then
                Dim e = html.IndexOf("-->", i + 4)
                i = If(e < 0, html.Length, e + 3)
                Continue While
            End If
            Dim closing = i + 1 < html.Length AndAlso html(i + 1) = "/"c
            Dim j = i + If(closing, 2, 1)
            Dim k = j
            While k < html.Length AndAlso Char.IsLetterOrDigit(html(k))
                k += 1
            End While
            If k = j Then
                If j < html.Length AndAlso (html(j) = "!"c OrElse html(j) = "?"c) Then
                    i = ReadAttrs(html, j + 1, New List(Of String()))
                Else
                    AddText(stack.Last(), "<")
                    i += 1
                End If
                Continue While
            End If
            Dim name = html.Substring(j, k - j).ToLowerInvariant()
            Dim attrs As New List(Of String())
            i = ReadAttrs(html, k, attrs)
            If closing Then
                Close(stack, name, If(name = "table", New String() {}, If(name = "td" OrElse name = "th" OrElse name = "tr", New String() {"table"}, CellTags)))
                Continue While
            End If
            If name = "html" OrElse name = "head" OrElse name = "body" Then
                If whole AndAlso name <> "head" Then
                    Dim target = If(name = "body", d.Body, d.Html)
                    For Each a In attrs
                        target.SetAttribute(a(0), a(1))
                    Next
                End If
                Continue While
            End If
            Select Case name
                Case "td", "th"
                    Close(stack, "td", {"tr", "table"}, "th")
                Case "tr"
                    Close(stack, "tr", {"table"})
                Case "li"
                    Close(stack, "li", {"ul", "ol", "table"})
            End Select
            If BlockTags.Contains(name) OrElse name = "table" Then Close(stack, "p", {"td", "th", "table", "li", "div"})
            Dim el As New Elem(d, name)
            el.Attrs.AddRange(attrs)
            el.ParentNode = If(whole AndAlso HeadTags.Contains(name), d.Head, stack.Last())
            el.ParentNode.Kids.Add(el)
            If name = "script" OrElse name = "style" Then
                ' raw text up to the end tag
                Dim e = html.IndexOf("</" & name, i, StringComparison.OrdinalIgnoreCase)
                If e < 0 Then e = html.Length
                el.Kids.Add(New Node(d, "#text") With {.Text = html.Substring(i, e - i), .ParentNode = el})
                i = If(e >= html.Length, e, ReadAttrs(html, e + 2, New List(Of String())))
            ElseIf Not Void.Contains(name) Then
                stack.Add(el)
            End If
        End While
    End Sub

    ''' <summary>
    ''' Closes the innermost open element named name (or alt) and all opened inside it, unless one of
    ''' the stop tags comes first. The parent parsed into is never closed.
    ''' </summary>
    Private Sub Close(stack As List(Of Elem), name As String, stops As String(), Optional alt As String = Nothing)
        For i = stack.Count - 1 To 1 Step -1
            If stack(i).Tag = name OrElse stack(i).Tag = alt Then
                stack.RemoveRange(i, stack.Count - i)
                Return
            End If
            If stops.Contains(stack(i).Tag) Then Return
        Next
    End Sub

    Private Sub AddText(parent As Elem, raw As String)
        ' as browsers do, "&nbsp" without its ";" is a space too
        Dim s = WebUtility.HtmlDecode(System.Text.RegularExpressions.Regex.Replace(raw, "&nbsp(?!;)", "&nbsp;"))
        Dim last = parent.Kids.LastOrDefault()
        If last IsNot Nothing AndAlso last.Tag = "#text" Then
            last.Text &= s
        Else
            parent.Kids.Add(New Node(parent.Doc, "#text") With {.Text = s, .ParentNode = parent})
        End If
    End Sub

    ''' <summary>Reads attributes from i up to the closing "&gt;"; returns the index after it.</summary>
    Private Function ReadAttrs(s As String, i As Integer, attrs As List(Of String())) As Integer
        While i < s.Length
            If Char.IsWhiteSpace(s(i)) OrElse s(i) = "/"c OrElse s(i) = "="c Then
                i += 1
                Continue While
            End If
            If s(i) = ">"c Then Return i + 1
            Dim j = i
            While j < s.Length AndAlso Not Char.IsWhiteSpace(s(j)) AndAlso "=>/".IndexOf(s(j)) < 0
                j += 1
            End While
            Dim name = s.Substring(i, j - i).ToLowerInvariant()
            i = SkipSpace(s, j)
            Dim value = ""
            If i < s.Length AndAlso s(i) = "="c Then
                i = SkipSpace(s, i + 1)
                If i < s.Length AndAlso (s(i) = """"c OrElse s(i) = "'"c) Then
                    Dim e = s.IndexOf(s(i), i + 1)
                    If e < 0 Then e = s.Length
                    value = s.Substring(i + 1, e - i - 1)
                    i = e + 1
                Else
                    j = i
                    While j < s.Length AndAlso Not Char.IsWhiteSpace(s(j)) AndAlso s(j) <> ">"c
                        j += 1
                    End While
                    value = s.Substring(i, j - i)
                    i = j
                End If
            End If
            If Not attrs.Exists(Function(a) a(0) = name) Then attrs.Add({name, WebUtility.HtmlDecode(value)})
        End While
        Return i
    End Function

    Private Function SkipSpace(s As String, i As Integer) As Integer
        While i < s.Length AndAlso Char.IsWhiteSpace(s(i))
            i += 1
        End While
        Return i
    End Function

    Friend Sub Write(n As Node, sb As StringBuilder)
        If n.Tag = "#text" Then
            If n.ParentNode.Tag = "script" OrElse n.ParentNode.Tag = "style" Then
                sb.Append(n.Text)
            Else
                sb.Append(n.Text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace(ChrW(160), "&nbsp;"))
            End If
            Return
        End If
        Dim e = CType(n, Elem)
        sb.Append("<"c).Append(e.Tag)
        For Each a In e.Attrs
            sb.Append(" "c).Append(a(0)).Append("=""").Append(a(1).Replace("&", "&amp;").Replace("""", "&quot;")).Append(""""c)
        Next
        sb.Append(">"c)
        If Void.Contains(e.Tag) Then Return
        For Each k In e.Kids
            Write(k, sb)
        Next
        sb.Append("</").Append(e.Tag).Append(">"c)
    End Sub
End Module
