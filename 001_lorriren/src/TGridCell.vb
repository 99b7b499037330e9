' Represents one board square as an HTML table cell, keeping its game data (coordinates,
' multipliers, placed letter and tile) next to the inherited element it is bound to. toHTML and
' styleToHTML build the first markup. Once element is assigned, the setters for color, line style,
' font, size and selection write each change straight into that element; before that they only
' update fields. styleToHTML is the single source of the normal border style, and cellStyle must
' be assigned before any style string is built.
Option Compare Text
Imports System.Drawing

Public Class TGridCell
    Inherits clsboardElement

    Public cellStyle As objectStyle
    Public _bgcolor As Color
    Public x As Integer
    Public y As Integer
    Public letterValue As Integer = 1
    Public wordValue As Integer = 1
    Public containedTile As Ttile
    Public emptyText As String
    Public infoBulle As String
    Public _lineStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Public hasLeftBorder As Boolean
    Public hasRightBorder As Boolean
    Public hasTopBorder As Boolean
    Public hasBottomBorder As Boolean
    Public letter As Char
    Public isused As Boolean = False
    Public is_selected As Boolean = False
    Public _selected_orientation As Char = "V"
    ''' <summary>
    ''' The selected setter reads this orientation; selected_orientation is stored but not consulted
    ''' when the highlight is drawn.
    ''' </summary>
    Public global_orientation As Char = "V"
    Public _lineSelectedStyle As TlineStyle = New TlineStyle(Color.AliceBlue, 1, "solid")

    Public Sub New()
        element = Nothing

        letter = " "
        emptyText = "&nbsp;"
        containedTile = Nothing
        ' element is still Nothing here, so the bgcolor setter only stores the color.
        bgcolor = Color.Green
        hasLeftBorder = True
        hasRightBorder = True
        hasTopBorder = True
        hasBottomBorder = True
        infoBulle = ""
    End Sub
    Public Property bgcolor() As Color
        Get
            Return _bgcolor
        End Get
        Set(ByVal value As Color)
            _bgcolor = value
            If Not element Is Nothing Then
                element.SetAttribute("bgcolor", ColorTranslator.ToHtml(value))
            End If
        End Set
    End Property
    Public Property lineStyle As TlineStyle
        Get
            Return _lineStyle
        End Get
        Set(value As TlineStyle)
            _lineStyle = value
            If Not element Is Nothing Then
                element.Style = styleToHTML()
            End If
        End Set
    End Property
    Public Overloads Function toHTML() As String

        Dim currentId As String
        Dim infoBulleHTMLcode As String = ""
        ' The id encodes the coordinates, e.g. x=3 and y=5 give "grid_3_5". Hit-testing matches
        ' the class GridCell after uppercasing it.
        currentId = "grid_" & x.ToString & "_" & y.ToString
        ' A title attribute is emitted only for a non-empty tooltip.
        If Not infoBulle = "" Then
            infoBulleHTMLcode = "title='" & infoBulle & "'"
        End If

        Return "<td id=" & currentId & " class=GridCell " & infoBulleHTMLcode & " align=center valign=center bgcolor=""" & ColorTranslator.ToHtml(_bgcolor) & """ style=""" & styleToHTML() & """>&nbsp;</td>"
    End Function
    ''' <summary>
    ''' Builds the inline style with cellStyle's declarations first, then one border per enabled
    ''' side in left, bottom, top, right order, each drawn from _lineStyle. The constructor enables
    ''' all four sides. A Nothing cellStyle throws a NullReferenceException here.
    ''' </summary>
    Public Function styleToHTML() As String
        Dim cellHTML As String = ""
        If hasLeftBorder Then
            cellHTML = cellHTML + "BORDER-LEFT: " & _lineStyle.ToString() & ";"
        End If
        If hasBottomBorder Then
            cellHTML = cellHTML + "BORDER-BOTTOM: " & _lineStyle.ToString() & ";"
        End If
        If hasTopBorder Then
            cellHTML = cellHTML + "BORDER-TOP: " & _lineStyle.ToString() & ";"
        End If
        If hasRightBorder Then
            cellHTML = cellHTML + "BORDER-RIGHT: " & _lineStyle.ToString() & ";"
        End If
        Return cellStyle.toHTML & cellHTML
    End Function
    Public Sub reset()
        Me.isused = False
        Me.letter = " "
        Me.containedTile = Nothing
        ' reset can run before the cell is bound. The exception from a missing element is
        ' swallowed, so the game state is still cleared.
        Try
            element.InnerHtml = emptyText
        Catch ex As Exception

        End Try


    End Sub
    Public Property selected() As Boolean
        Get
            Return Me.is_selected
        End Get
        Set(ByVal value As Boolean)
            ' Only a real change touches the DOM.
            If Me.is_selected <> value Then
                Me.is_selected = value
                If Not element Is Nothing Then
                    ' The highlight always covers left and top. Bottom is added only for
                    ' horizontal global orientation, right is never drawn, and the normal borders
                    ' are dropped until deselection.
                    If value Then
                        Dim cellHTML As String = ""
                        cellHTML = cellHTML + "BORDER-LEFT: " & _lineSelectedStyle.ToString() & ";"
                        cellHTML = cellHTML + "BORDER-TOP: " & _lineSelectedStyle.ToString() & ";"
                        If global_orientation = "H"c Then
                            cellHTML = cellHTML + "BORDER-BOTTOM: " & _lineSelectedStyle.ToString() & ";"
                        End If
                        element.Style = cellStyle.toHTML & cellHTML
                    Else
                        ' Deselecting rebuilds the normal style from the border flags.
                        element.Style = styleToHTML()
                    End If

                End If
            End If
        End Set
    End Property
    Public Property selected_orientation() As Char
        Get
            Return _selected_orientation
        End Get
        Set(ByVal value As Char)
            _selected_orientation = value
        End Set
    End Property
    Public Property textFamily() As FontFamily
        Get
            Return cellStyle.fontfamily
        End Get
        Set(value As FontFamily)
            cellStyle.fontfamily = value
            If Not element Is Nothing Then
                element.Style = styleToHTML()
            End If

        End Set
    End Property
    Public Property textFontSize() As Integer
        Get
            Return cellStyle.fontsize
        End Get
        Set(value As Integer)
            cellStyle.fontsize = value
            If Not element Is Nothing Then
                element.Style = styleToHTML()
            End If
        End Set
    End Property
    Public Sub setLetter(newLetter As Char, newValue As Integer)
        ' The DOM is rewritten only when the letter changes. The same letter with a new value
        ' leaves the shown value unchanged. Unlike the setters, this does not check element for
        ' Nothing.
        If Me.letter <> newLetter Then
            Me.letter = newLetter
            Dim tileHTML As String = Me.letter
            ' For example, 'A' with value 1 gives "A<font size=2 ><sub>1</sub></font>".
            tileHTML += "<font size=" & 2 & " ><sub>" & newValue & "</sub></font>"
            element.InnerHtml = tileHTML
        End If
    End Sub
    Public Sub updateStyle()
        If Not element Is Nothing Then
            element.Style = styleToHTML()
        End If
    End Sub
    Public Property cellSize As Size
        Get
            ' An unset dimension comes back as -1, objectStyle's marker for no value.
            Return New Size(cellStyle.width, cellStyle.height)
        End Get
        Set(value As Size)
            cellStyle.height = value.Height
            cellStyle.width = value.Width
            If Not element Is Nothing Then
                element.Style = styleToHTML()
            End If

        End Set
    End Property

End Class
