' Stand-in for the rendering of the browser engine behind Mono's System.Windows.Forms.WebBrowser: a
' plain layout of the DOM (text in flow with line breaks, blocks, tables as grids of cells sized by
' their width/height, absolutely placed boxes), a plain painter (backgrounds, borders, text, images or
' boxes for them), the element under a point, and the mouse and key input of the view turned into
' DOM events. Not a renderer: no style sheets, floats or scripts.
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>The control the engine shows inside Mono's WebBrowser.</summary>
Public Class View
    Inherits Control

    Private ReadOnly eng As Engine
    Friend ReadOnly Bar As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}
    Private down, hover As Elem

    Friend Sub New(e As Engine)
        eng = e
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        Dock = DockStyle.Fill
        Controls.Add(Bar)
        AddHandler Bar.ValueChanged, Sub()
                                         eng.Doc.ScrollY = Bar.Value
                                         Invalidate()
                                     End Sub
    End Sub

    ''' <summary>A new page: back to the top.</summary>
    Friend Sub Reset()
        down = Nothing
        hover = Nothing
        Bar.Value = 0
        Invalidate()
    End Sub

    Friend Sub SyncBar()
        Dim d = eng.Doc
        If Not Bar.Visible Then Return
        Bar.Maximum = Math.Max(0, d.ContentH - 1)
        Bar.LargeChange = Math.Max(1, d.ViewH)
        Bar.SmallChange = 20
        If Bar.Value <> d.ScrollY Then Bar.Value = d.ScrollY
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        If eng.Doc IsNot Nothing Then eng.Doc.Changed()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        eng.Doc.Layout()
        eng.Doc.Paint(e.Graphics)
    End Sub

    ' ---- input

    Private Function Info(p As Point, target As Elem, buttons As MouseButtons) As EventInfo
        Dim b = target.Box
        Return New EventInfo With {.Pos = p, .Offset = New Point(p.X - b.X, p.Y + eng.Doc.ScrollY - b.Y), .Buttons = buttons,
            .Alt = (ModifierKeys And Keys.Alt) <> 0, .Ctrl = (ModifierKeys And Keys.Control) <> 0, .Shift = (ModifierKeys And Keys.Shift) <> 0}
    End Function

    Private Function HitAt(p As Point) As Elem
        Return eng.Doc.HitAt(p.X, p.Y + eng.Doc.ScrollY)
    End Function

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Focus()
        Dim t = HitAt(e.Location)
        down = t
        eng.Doc.ActiveElem = If(LinkOf(t), eng.Doc.Body)
        t.FireUp("MouseDown", Info(e.Location, t, e.Button))
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        Dim t = HitAt(e.Location)
        Dim doc = eng.Doc
        t.FireUp("MouseUp", Info(e.Location, t, e.Button))
        If e.Button = MouseButtons.Left AndAlso t Is down AndAlso eng.Doc Is doc Then
            t.FireUp("Click", Info(e.Location, t, e.Button))
            If eng.Doc Is doc Then Follow(LinkOf(t))
        ElseIf e.Button = MouseButtons.Right Then
            eng.Raise("ContextMenuShown", New Mono.WebBrowser.ContextMenuEventArgs(e.X, e.Y))
        End If
        down = Nothing
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
        MyBase.OnMouseDoubleClick(e)
        Dim t = HitAt(e.Location)
        t.FireUp("DoubleClick", Info(e.Location, t, e.Button))
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim t = HitAt(e.Location)
        If t IsNot hover Then
            If hover IsNot Nothing Then hover.Fire("MouseLeave", Info(e.Location, hover, e.Button))
            hover = t
            t.Fire("MouseEnter", Info(e.Location, t, e.Button))
            t.FireUp("MouseOver", Info(e.Location, t, e.Button))
        End If
        Cursor = If(LinkOf(t) IsNot Nothing, Cursors.Hand, Cursors.Default)
        t.FireUp("MouseMove", Info(e.Location, t, e.Button))
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        hover = Nothing
        eng.Doc.Fire("MouseLeave", New EventInfo)
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        eng.Doc.ScrollTo(eng.Doc.ScrollY - e.Delta \ 3)
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        eng.Doc.ActiveElem.FireUp("KeyDown", New EventInfo With {.Key = e.KeyValue, .Alt = e.Alt, .Ctrl = e.Control, .Shift = e.Shift})
    End Sub

    Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
        MyBase.OnKeyUp(e)
        eng.Doc.ActiveElem.FireUp("KeyUp", New EventInfo With {.Key = e.KeyValue, .Alt = e.Alt, .Ctrl = e.Control, .Shift = e.Shift})
    End Sub

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        eng.Doc.ActiveElem.FireUp("KeyPress", New EventInfo With {.Key = AscW(e.KeyChar)})
    End Sub

    ''' <summary>Typed characters go to the page, as in a browser, not to the windows' mnemonics (Alt+letter still opens a menu).</summary>
    Protected Overrides Function IsInputChar(charCode As Char) As Boolean
        Return True
    End Function

    Private Shared Function LinkOf(e As Elem) As Elem
        While e IsNot Nothing AndAlso Not (e.Tag = "a" AndAlso e.Attr("href") IsNot Nothing)
            e = TryCast(e.ParentNode, Elem)
        End While
        Return e
    End Function

    ''' <summary>
    ''' A clicked link: with a target, Mono's NewWindow (StatusText holds the address, as Windows
    ''' gives it); without, a navigation the program may cancel in Navigating.
    ''' </summary>
    Private Sub Follow(a As Elem)
        If a Is Nothing Then Return
        Dim href = a.Attr("href").Trim()
        ' A link to "#name" does nothing in this stub, while a browser scrolls to the named place
        ' in the page.
        If href.StartsWith("#") OrElse href.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase) Then Return
        Dim url = eng.Resolve(href)
        Dim target = If(a.Attr("target"), "").ToLowerInvariant()
        If target <> "" AndAlso target <> "_self" AndAlso target <> "_top" AndAlso target <> "_parent" Then
            eng.Raise("StatusChanged", New Mono.WebBrowser.StatusChangedEventArgs(url, 0))
            eng.Raise("CreateNewWindow", New Mono.WebBrowser.CreateNewWindowEventArgs(False))
        Else
            eng.Start(url, Nothing)
        End If
    End Sub
End Class

''' <summary>Inherited text style.</summary>
Friend Class Look
    Public Family As String = "Arial"
    Public Size As Single = 16
    Public Bold, Italic, Under As Boolean
    Public Color As Color = Color.Black
    Private Shared ReadOnly fonts As New Dictionary(Of String, Font)
    Private Shared ReadOnly FontSizes As Single() = {10, 13, 16, 18, 24, 32, 48}
    Private Shared ReadOnly HeadSizes As Single() = {32, 24, 18.7F, 16, 13.3F, 10.7F}
    Private Shared ReadOnly Named As New Dictionary(Of String, Single) From {
        {"xx-small", 9}, {"x-small", 10}, {"small", 13}, {"medium", 16}, {"large", 18}, {"x-large", 24}, {"xx-large", 32}}

    Function Font() As Font
        Dim st = If(Bold, FontStyle.Bold, 0) Or If(Italic, FontStyle.Italic, 0) Or If(Under, FontStyle.Underline, 0)
        Dim key = Family & "|" & Size & "|" & st
        Dim f As Font = Nothing
        If Not fonts.TryGetValue(key, f) Then
            f = New Font(Family, Math.Max(1, Size), CType(st, FontStyle), GraphicsUnit.Pixel)
            fonts(key) = f
        End If
        Return f
    End Function

    Function LineH() As Integer
        Return Font().Height
    End Function

    ''' <summary>The style of e's content: its tag, its font attributes, its style attribute.</summary>
    Function Apply(e As Elem) As Look
        Dim l = CType(MemberwiseClone(), Look)
        Select Case e.Tag
            Case "b", "strong", "th"
                l.Bold = True
            Case "i", "em"
                l.Italic = True
            Case "u"
                l.Under = True
            Case "a"
                If e.Attr("href") IsNot Nothing Then
                    l.Color = Color.Blue
                    l.Under = True
                End If
            Case "h1", "h2", "h3", "h4", "h5", "h6"
                l.Bold = True
                l.Size = HeadSizes(AscW(e.Tag(1)) - AscW("1"c))
            Case "small"
                l.Size *= 0.83F
            Case "big"
                l.Size *= 1.2F
            ' Sub and sup only get smaller text in this stub, on the common bottom line, while a
            ' browser also lowers or raises them from the baseline.
            Case "sub", "sup"
                l.Size *= 0.75F
            Case "font"
                Dim c = ParseColor(e.Attr("color"))
                If Not c.IsEmpty Then l.Color = c
                Dim s = e.Attr("size")
                Dim n As Integer
                If s IsNot Nothing AndAlso Integer.TryParse(s.Trim(), n) Then
                    If s.Trim().StartsWith("+") OrElse s.Trim().StartsWith("-") Then n += 3
                    l.Size = FontSizes(Math.Max(1, Math.Min(7, n)) - 1)
                End If
                If e.Attr("face") IsNot Nothing Then l.Family = e.Attr("face").Split(","c)(0).Trim()
        End Select
        Dim v = e.Css("color")
        If v IsNot Nothing AndAlso Not ParseColor(v).IsEmpty Then l.Color = ParseColor(v)
        v = e.Css("font-size")
        If v IsNot Nothing Then
            If Named.ContainsKey(v.ToLowerInvariant()) Then
                l.Size = Named(v.ToLowerInvariant())
            ElseIf v.EndsWith("em") Then
                Dim em As Double
                If Double.TryParse(v.Replace("em", ""), NumberStyles.Float, CultureInfo.InvariantCulture, em) Then l.Size *= CSng(em)
            Else
                Dim sz = Px(v, CInt(l.Size), -1)
                If sz > 0 Then l.Size = sz
            End If
        End If
        v = e.Css("font-weight")
        If v IsNot Nothing Then l.Bold = v.StartsWith("bold") OrElse Px(v, 0, 0) >= 600
        v = e.Css("font-style")
        If v IsNot Nothing Then l.Italic = v.StartsWith("italic") OrElse v.StartsWith("oblique")
        v = e.Css("text-decoration")
        If v IsNot Nothing Then l.Under = v.Contains("underline")
        v = e.Css("font-family")
        If v IsNot Nothing Then l.Family = v.Split(","c)(0).Trim().Trim("'"c, """"c)
        Return l
    End Function
End Class

''' <summary>A word, an image (or the box standing for it), placed by the layout.</summary>
Friend Class Frag
    Public Text As String
    Public Lk As Look
    Public Img As Image
    Public R As Rectangle

    Sub Paint(g As Graphics)
        If Img IsNot Nothing Then
            g.DrawImage(Img, R)
        ElseIf Text Is Nothing Then
            g.DrawRectangle(Pens.Gray, R.X, R.Y, R.Width - 1, R.Height - 1)
        Else
            Using b As New SolidBrush(Lk.Color)
                g.DrawString(Text, Lk.Font(), b, R.X, R.Y, Measure.Format)
            End Using
        End If
    End Sub
End Class

Friend Module Measure
    Friend ReadOnly Format As StringFormat = MakeFormat()
    Private ReadOnly g As Graphics = Graphics.FromImage(New Bitmap(1, 1))
    Private ReadOnly widths As New Dictionary(Of String, Integer)
    Private ReadOnly images As New Dictionary(Of String, Image)

    Private Function MakeFormat() As StringFormat
        Dim f = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
        f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
        Return f
    End Function

    Friend Function TextW(s As String, lk As Look) As Integer
        Dim f = lk.Font()
        Dim key = f.GetHashCode() & "|" & s
        Dim w As Integer
        If Not widths.TryGetValue(key, w) Then
            g.TextRenderingHint = TextRenderingHint.AntiAlias
            w = CInt(Math.Ceiling(g.MeasureString(s, f, PointF.Empty, Format).Width))
            widths(key) = w
        End If
        Return w
    End Function

    ''' <summary>An image from a file path (with \ or /) or a file: address; Nothing otherwise (a box stands for it).</summary>
    Friend Function ImageAt(src As String, baseUrl As String) As Image
        If String.IsNullOrEmpty(src) Then Return Nothing
        Dim img As Image = Nothing
        If images.TryGetValue(src, img) Then Return img
        Try
            Dim u As Uri = Nothing
            Dim p = src.Replace("\"c, "/"c)
            If Not Uri.TryCreate(p, UriKind.Absolute, u) Then Uri.TryCreate(New Uri(baseUrl), p, u)
            ' Only file addresses give an image in this stub, so an http or https src always ends
            ' as a gray box of its width and height, where a browser fetches the picture.
            If u.IsFile Then img = Image.FromStream(New MemoryStream(File.ReadAllBytes(u.LocalPath)))
        Catch ex As Exception
            img = Nothing
        End Try
        images(src) = img
        Return img
    End Function

    ''' <summary>A length in pixels (px, pt, %, or a plain number), or dflt when absent or not a length.</summary>
    Friend Function Px(v As String, ref As Integer, dflt As Integer) As Integer
        If String.IsNullOrEmpty(v) Then Return dflt
        ' Only the first number and a px, pt or % unit count here, unlike a browser: "2em" reads
        ' as 2 pixels, and a shorthand such as "10px 20px" gives 10 for every side.
        Dim m = Regex.Match(v.Trim().ToLowerInvariant(), "^(-?[0-9]*\.?[0-9]+)\s*(px|pt|%)?")
        If Not m.Success Then Return dflt
        Dim n = Double.Parse(m.Groups(1).Value, CultureInfo.InvariantCulture)
        If m.Groups(2).Value = "pt" Then n = n * 4 / 3
        If m.Groups(2).Value = "%" Then n = n * ref / 100
        Return CInt(n)
    End Function

    ''' <summary>The first colour in a value ("#rrggbb", "#rgb" or a colour name), or Color.Empty.</summary>
    Friend Function ParseColor(v As String) As Color
        If String.IsNullOrEmpty(v) Then Return Color.Empty
        ' Only hex values and colour names are found in this stub: "rgb(255,0,0)" splits into
        ' tokens that are neither, so the colour comes back empty and is ignored, while a browser
        ' accepts the rgb() form.
        For Each t In v.Split({" "c, "'"c, """"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If t.StartsWith("#") Then
                Try
                    Return ColorTranslator.FromHtml(t)
                Catch ex As Exception
                End Try
            ElseIf Color.FromName(t).IsKnownColor Then
                Return Color.FromName(t)
            End If
        Next
        Return Color.Empty
    End Function
End Module

''' <summary>One line box in the making: words and images placed left to right, wrapped at the width.</summary>
Friend Class Flow
    Public X0, W, Y, CurX, LineH As Integer
    Public Align As String
    Private ReadOnly doc As Doc
    Private ReadOnly line As New List(Of Frag)

    Sub New(d As Doc, left As Integer, top As Integer, width As Integer, alignment As String)
        doc = d
        X0 = left
        CurX = left
        Y = top
        W = width
        Align = alignment
    End Sub

    Sub Add(f As Frag, owner As Elem)
        If CurX + f.R.Width > X0 + W AndAlso line.Count > 0 Then Flush()
        f.R.X = CurX
        CurX += f.R.Width
        LineH = Math.Max(LineH, f.R.Height)
        line.Add(f)
        owner.Frags.Add(f)
    End Sub

    Sub AddText(owner As Elem, text As String, lk As Look)
        ' Runs of spaces, tabs and line breaks always collapse to one space here, even inside pre,
        ' where a browser keeps them as written.
        text = Regex.Replace(text, "[ \t\r\n\f]+", " ")
        For Each word In Regex.Matches(text, "[^ ]+ ?| ")
            Dim s = word.ToString()
            If s = " " AndAlso CurX = X0 Then Continue For
            Add(New Frag With {.Text = s, .Lk = lk, .R = New Rectangle(0, 0, TextW(s, lk), lk.LineH())}, owner)
        Next
    End Sub

    Sub Break(lk As Look)
        If line.Count = 0 Then Y += lk.LineH() Else Flush()
    End Sub

    ''' <summary>Ends the line: aligns it and puts its pieces on a common bottom line.</summary>
    Sub Flush()
        If line.Count = 0 Then Return
        Dim used = CurX - X0
        Dim dx = Math.Max(0, If(Align = "center", (W - used) \ 2, If(Align = "right", W - used, 0)))
        For Each f In line
            f.R.X += dx
            f.R.Y = Y + LineH - f.R.Height
        Next
        doc.Widest = Math.Max(doc.Widest, CurX + dx)
        Y += LineH
        line.Clear()
        CurX = X0
        LineH = 0
    End Sub
End Class

Partial Public Class Doc
    Friend Dirty As Boolean = True
    Friend ScrollY, ContentH, ViewW, ViewH, Widest As Integer
    Friend ReadOnly Abs As New List(Of Elem)
    Private Shared ReadOnly Hidden As New HashSet(Of String) From {"head", "script", "style", "title", "meta", "link"}

    Friend Sub ScrollTo(y As Integer)
        Layout()
        ScrollY = Math.Max(0, Math.Min(y, ContentH - ViewH))
        If Eng.View IsNot Nothing Then
            Eng.View.SyncBar()
            Eng.View.Invalidate()
        End If
    End Sub

    ''' <summary>Lays the page out for the view's size, if it changed since.</summary>
    Friend Sub Layout()
        If Not Dirty Then Return
        Dirty = False
        Dim v = Eng.View
        Dim full = If(v Is Nothing OrElse v.Width <= 0, 300, v.ClientSize.Width)
        ViewH = If(v Is Nothing OrElse v.Height <= 0, 150, v.ClientSize.Height)
        For pass = 0 To 1
            ViewW = full - If(v IsNot Nothing AndAlso v.Bar.Visible, v.Bar.Width, 0)
            LayoutAll()
            If v Is Nothing OrElse (ContentH > ViewH) = v.Bar.Visible Then Exit For
            v.Bar.Visible = ContentH > ViewH
        Next
        ScrollY = Math.Max(0, Math.Min(ScrollY, ContentH - ViewH))
        If v IsNot Nothing Then v.SyncBar()
    End Sub

    Private Sub LayoutAll()
        Abs.Clear()
        For Each e In Html.Descendants()
            e.Box = Rectangle.Empty
            e.Placed = False
            e.IsAbs = False
        Next
        Dim lk = New Look().Apply(Body)
        Body.Lk = lk
        Dim m = Px(Body.Css("margin"), 0, 8) + Px(Body.Css("padding"), 0, 0)
        Widest = 0
        Dim bottom = Blocks(Body, m, m, ViewW - 2 * m, lk, AlignOf(Body, "left"))
        Dim i = 0
        While i < Abs.Count
            LayAbs(Abs(i))
            i += 1
        End While
        ContentH = bottom + m
        Body.Box = New Rectangle(0, 0, ViewW, Math.Max(ViewH, ContentH))
        Body.Placed = True
        Html.Box = Body.Box
        Boxes(Body)
    End Sub

    Private Shared Function AlignOf(e As Elem, dflt As String) As String
        If e.Tag = "center" Then Return "center"
        Return If(If(e.Css("text-align"), e.Attr("align")), dflt).ToLowerInvariant()
    End Function

    ''' <summary>Lays e's content into the box at x, y of width w; returns the y below it.</summary>
    Private Function Blocks(e As Elem, x As Integer, y As Integer, w As Integer, lk As Look, align As String) As Integer
        e.Frags.Clear()
        Dim f As New Flow(Me, x, y, w, align)
        For Each k In e.Kids
            Walk(k, f, lk)
        Next
        f.Flush()
        Return f.Y
    End Function

    Private Sub Walk(n As Node, f As Flow, lk As Look)
        If n.Tag = "#text" Then
            f.AddText(CType(n.ParentNode, Elem), n.Text, lk)
            Return
        End If
        Dim e = TryCast(n, Elem)
        If e Is Nothing OrElse Hidden.Contains(e.Tag) OrElse e.Css("display") = "none" Then Return
        e.Frags.Clear()
        e.Lk = lk.Apply(e)
        If e.Css("position") = "absolute" Then
            e.IsAbs = True
            If Not Abs.Contains(e) Then Abs.Add(e)
            Return
        End If
        Select Case e.Tag
            Case "br"
                f.Break(e.Lk)
            Case "img"
                Dim img = ImageAt(e.Attr("src"), DocUrl)
                Dim iw = Px(If(e.Css("width"), e.Attr("width")), f.W, If(img Is Nothing, 16, img.Width))
                Dim ih = Px(If(e.Css("height"), e.Attr("height")), 0, If(img Is Nothing, 16, img.Height))
                f.Add(New Frag With {.Img = img, .R = New Rectangle(0, 0, iw, ih)}, e)
            Case "table"
                f.Flush()
                f.Y = Table(e, f.X0, f.Y, f.W, e.Lk, f.Align)
            Case "hr"
                f.Flush()
                e.Box = New Rectangle(f.X0, f.Y + 4, f.W, 2)
                e.Placed = True
                f.Y += 10
            Case Else
                If BlockTags.Contains(e.Tag) Then
                    Block(e, f)
                Else
                    For Each k In e.Kids
                        Walk(k, f, e.Lk)
                    Next
                End If
        End Select
    End Sub

    Private Sub Block(e As Elem, f As Flow)
        f.Flush()
        Dim lk = e.Lk
        Dim t = e.Tag
        Dim vm = If(t = "p" OrElse t = "ul" OrElse t = "ol" OrElse (t.Length = 2 AndAlso t(0) = "h"c), CInt(lk.Size * 0.6), 0)
        ' A margin of "auto" is no length, so it gives 0 and a block with a set width stays at the
        ' left in this stub, where a browser centres it.
        Dim m = Px(e.Css("margin"), f.W, 0)
        Dim pad = Px(e.Css("padding"), f.W, 0)
        Dim indent = If(t = "ul" OrElse t = "ol" OrElse t = "blockquote", 30, 0)
        Dim x = f.X0 + m
        ' Vertical margins add up here rather than collapse: two p elements in 16 px text each
        ' take CInt(16 × 0.6) = 10, leaving 20 pixels between them, where a browser keeps only the
        ' larger margin.
        Dim y = f.Y + Math.Max(vm, m)
        Dim w = Px(If(e.Css("width"), e.Attr("width")), f.W, f.W - 2 * m)
        Dim bottom = Blocks(e, x + pad + indent, y + pad, w - 2 * pad - indent, lk, AlignOf(e, f.Align))
        e.Box = New Rectangle(x, y, w, Math.Max(bottom + pad - y, Px(e.Css("height"), 0, 0)))
        e.Placed = True
        ' Every li gets a bullet in this stub, inside ol as well, where a browser numbers the
        ' items of an ordered list.
        If t = "li" Then e.Frags.Add(New Frag With {.Text = ChrW(&H2022), .Lk = lk, .R = New Rectangle(x - 14, y, 14, lk.LineH())})
        f.Y = e.Box.Bottom + Math.Max(vm, m)
    End Sub

    ''' <summary>A table at x, y in a space of width w: columns as wide as their widest fixed or
    ''' wanted cell, rows as high as their highest cell. Returns the y below it.</summary>
    Private Function Table(t As Elem, x As Integer, y As Integer, w As Integer, lk As Look, align As String) As Integer
        Dim rows As New List(Of Elem)
        For Each k In t.ElemKids()
            If k.Tag = "tr" Then rows.Add(k)
            If k.Tag = "tbody" OrElse k.Tag = "thead" OrElse k.Tag = "tfoot" Then rows.AddRange(k.ElemKids().Where(Function(r) r.Tag = "tr"))
        Next
        Dim sp = Px(t.Attr("cellspacing"), 0, 2)
        Dim pd = Px(t.Attr("cellpadding"), 0, 1)
        Dim cells = rows.Select(Function(r) r.ElemKids().Where(Function(c) c.Tag = "td" OrElse c.Tag = "th").ToList()).ToList()
        ' Only colspan is read in this stub; a rowspan is ignored, so a spanning cell stays in its
        ' own row and the next rows keep all their cells, unlike a browser, which leaves room for
        ' it below.
        Dim spans = Function(c As Elem) Math.Max(1, Px(c.Attr("colspan"), 0, 1))
        Dim ncol = If(cells.Count = 0, 0, cells.Max(Function(r) r.Sum(spans)))
        Dim colW(Math.Max(0, ncol - 1)) As Integer
        Dim fixedCol(Math.Max(0, ncol - 1)) As Boolean
        For Each r In cells
            Dim col = 0
            For Each c In r
                c.Lk = lk.Apply(c)
                If spans(c) = 1 Then
                    Dim fw = Px(If(c.Css("width"), c.Attr("width")), w, -1)
                    If fw >= 0 Then fixedCol(col) = True
                    colW(col) = Math.Max(colW(col), If(fw >= 0, fw, Math.Min(w, Want(c) + 2 * pd)))
                End If
                col += spans(c)
            Next
        Next
        Dim tw = colW.Sum() + sp * (ncol + 1)
        Dim free = Enumerable.Range(0, ncol).Where(Function(i) Not fixedCol(i)).ToList()
        Dim target = Px(If(t.Css("width"), t.Attr("width")), w, -1)
        If target < 0 AndAlso tw > w Then target = w
        If target >= 0 AndAlso target <> tw AndAlso free.Count > 0 Then
            Dim extra = target - tw
            For Each i In free
                colW(i) = Math.Max(2 * pd + 1, colW(i) + extra \ free.Count)
            Next
            tw = colW.Sum() + sp * (ncol + 1)
        End If
        Dim al = If(t.Attr("align"), align).ToLowerInvariant()
        Dim tx = x + If(al = "center", Math.Max(0, (w - tw) \ 2), If(al = "right", Math.Max(0, w - tw), 0))
        Dim cy = y + sp
        For ri = 0 To rows.Count - 1
            Dim cx = tx + sp
            Dim col = 0
            Dim rowH = Px(rows(ri).Css("height"), 0, 0)
            For Each c In cells(ri)
                Dim cw = Enumerable.Range(col, Math.Min(spans(c), ncol - col)).Sum(Function(i) colW(i)) + sp * (spans(c) - 1)
                Dim bottom = Blocks(c, cx + pd, cy + pd, cw - 2 * pd, c.Lk, AlignOf(c, If(c.Tag = "th", "center", "left")))
                c.Box = New Rectangle(cx, cy, cw, bottom + pd - cy)
                c.Placed = True
                rowH = Math.Max(rowH, Math.Max(c.Box.Height, Px(If(c.Css("height"), c.Attr("height")), 0, 0)))
                cx += cw + sp
                col += spans(c)
            Next
            For Each c In cells(ri)
                Dim va = If(If(c.Attr("valign"), If(c.Css("vertical-align"), rows(ri).Attr("valign"))), "middle").ToLowerInvariant()
                Dim dy = If(va = "top", 0, If(va = "bottom", rowH - c.Box.Height, (rowH - c.Box.Height) \ 2))
                If dy > 0 Then Shift(c, dy)
                c.Box.Height = rowH
            Next
            rows(ri).Box = New Rectangle(tx, cy, tw, rowH)
            rows(ri).Placed = True
            cy += rowH + sp
        Next
        t.Box = New Rectangle(tx, y, tw, cy - y)
        t.Placed = True
        Widest = Math.Max(Widest, tx + tw)
        Return cy
    End Function

    ''' <summary>The width e's content asks for on one line.</summary>
    Private Function Want(e As Elem) As Integer
        Dim old = Widest
        Widest = 0
        Blocks(e, 0, 0, 4000, e.Lk, "left")
        Dim r = Widest
        Widest = old
        Return r
    End Function

    ''' <summary>Moves the content of e down by dy.</summary>
    Private Sub Shift(e As Elem, dy As Integer)
        For Each f In e.Frags
            f.R.Y += dy
        Next
        For Each k In e.ElemKids()
            If k.Placed Then k.Box.Y += dy
            Shift(k, dy)
        Next
    End Sub

    Private Sub LayAbs(e As Elem)
        ' Left and top are measured from the page and percentages from the view in this stub,
        ' while a browser places an absolute box against its nearest positioned ancestor.
        Dim x = Px(e.Css("left"), ViewW, 0)
        Dim y = Px(e.Css("top"), ViewH, 0)
        Dim w = Px(e.Css("width"), ViewW, -1)
        Dim h = Px(e.Css("height"), ViewH, -1)
        If w < 0 Then w = Want(e)
        Dim bottom = Blocks(e, x, y, w, e.Lk, AlignOf(e, "left"))
        e.Box = New Rectangle(x, y, w, If(h >= 0, h, bottom - y))
        e.Placed = True
    End Sub

    ''' <summary>Boxes of the elements in flow (spans, links, fonts...): around their pieces.</summary>
    Private Function Boxes(e As Elem) As Rectangle
        Dim r As Rectangle = Nothing
        For Each f In e.Frags
            r = Join(r, f.R)
        Next
        For Each k In e.ElemKids()
            Dim b = Boxes(k)
            If Not k.IsAbs Then r = Join(r, b)
        Next
        If Not e.Placed Then e.Box = r
        Return If(e.Placed, e.Box, r)
    End Function

    Private Shared Function Join(a As Rectangle, b As Rectangle) As Rectangle
        If b.Width = 0 AndAlso b.Height = 0 Then Return a
        If a.Width = 0 AndAlso a.Height = 0 Then Return b
        Return Rectangle.Union(a, b)
    End Function

    ''' <summary>The innermost element at a point of the page; placed boxes on top first.</summary>
    Friend Function HitAt(x As Integer, y As Integer) As Elem
        Layout()
        For i = Abs.Count - 1 To 0 Step -1
            If Abs(i).Box.Contains(x, y) Then Return Deepest(Abs(i), x, y)
        Next
        Return Deepest(Body, x, y)
    End Function

    Private Shared Function Deepest(e As Elem, x As Integer, y As Integer) As Elem
        Dim kids = e.ElemKids()
        For i = kids.Count - 1 To 0 Step -1
            If Not kids(i).IsAbs AndAlso kids(i).Box.Contains(x, y) Then Return Deepest(kids(i), x, y)
        Next
        Return e
    End Function

    ' ---- paint

    Friend Sub Paint(g As Graphics)
        g.TextRenderingHint = TextRenderingHint.AntiAlias
        g.Clear(BackOf(Body, Color.White))
        Dim img = ImageAt(Body.Attr("background"), DocUrl)
        If img IsNot Nothing Then
            Using b As New TextureBrush(img)
                b.TranslateTransform(0, -ScrollY)
                g.FillRectangle(b, 0, 0, ViewW, ViewH)
            End Using
        End If
        g.TranslateTransform(0, -ScrollY)
        PaintElem(g, Body, True)
        For Each a In Abs
            PaintElem(g, a, True)
        Next
        g.ResetTransform()
        Borders(g, Body, New Rectangle(0, 0, ViewW, ViewH))
    End Sub

    Private Sub PaintElem(g As Graphics, e As Elem, top As Boolean)
        If e.IsAbs AndAlso Not top Then Return
        If e.Placed AndAlso (e.Box.Bottom < ScrollY OrElse e.Box.Top > ScrollY + ViewH) Then Return
        If e IsNot Body Then
            Dim c = BackOf(e, Color.Empty)
            If Not c.IsEmpty Then
                Using b As New SolidBrush(c)
                    g.FillRectangle(b, e.Box)
                End Using
            End If
            Borders(g, e, e.Box)
        End If
        For Each f In e.Frags
            If f.R.Bottom >= ScrollY AndAlso f.R.Top <= ScrollY + ViewH Then f.Paint(g)
        Next
        For Each k In e.ElemKids()
            PaintElem(g, k, False)
        Next
    End Sub

    Private Shared Function BackOf(e As Elem, dflt As Color) As Color
        For Each v In {e.Css("background-color"), e.Css("background"), e.Attr("bgcolor")}
            Dim c = ParseColor(v)
            If Not c.IsEmpty Then Return c
        Next
        Return dflt
    End Function

    ''' <summary>Border sides from the style (border, border-left...), or the table's border attribute for its cells.</summary>
    Private Shared Sub Borders(g As Graphics, e As Elem, r As Rectangle)
        Dim sides = {"top", "right", "bottom", "left"}
        For s = 0 To 3
            Dim v = If(e.Css("border-" & sides(s)), e.Css("border"))
            If v Is Nothing AndAlso (e.Tag = "td" OrElse e.Tag = "th" OrElse e.Tag = "table") Then
                Dim t = e
                While t IsNot Nothing AndAlso t.Tag <> "table"
                    t = TryCast(t.ParentNode, Elem)
                End While
                If t IsNot Nothing AndAlso Px(t.Attr("border"), 0, 0) > 0 Then v = "1px gray"
            End If
            Dim c = ParseColor(v)
            ' A border with no colour in it, such as "1px solid", is not drawn in this stub, where
            ' a browser uses the text colour; dashed and dotted styles are drawn here as solid
            ' bands.
            If c.IsEmpty OrElse v.Contains("none") Then Continue For
            Dim bw = 1
            For Each tok In v.Split({" "c, "'"c}, StringSplitOptions.RemoveEmptyEntries)
                If Char.IsDigit(tok(0)) Then
                    bw = Px(tok, 0, 1)
                    Exit For
                End If
            Next
            If bw <= 0 Then Continue For
            Using b As New SolidBrush(c)
                Select Case s
                    Case 0 : g.FillRectangle(b, r.X, r.Y, r.Width, bw)
                    Case 1 : g.FillRectangle(b, r.Right - bw, r.Y, bw, r.Height)
                    Case 2 : g.FillRectangle(b, r.X, r.Bottom - bw, r.Width, bw)
                    Case 3 : g.FillRectangle(b, r.X, r.Y, bw, r.Height)
                End Select
            End Using
        Next
    End Sub
End Class
