' Builds and drives an HTML exchange board inside a hosted HtmlDocument. It has fourteen rack
' cells: indices 0 to 6 form the orange exchange zone and 7 to 13 the player's rack. It also has
' seven tiles and one floating tmp_tile div used while dragging. The constructor prepares
' defaults, styles and objects. Draw appends the markup to the body and binds rack cells by id,
' and Tiles_createHandleInRack puts the tiles into cells 7 to 13. Moves work by rewriting HTML and
' rebinding elements by id, with tiles and cells referencing each other through containerCell and
' containedTile.
Option Compare Text
Imports System.Drawing

Public Class TboardExchange
    Public Const BOARD_H = 1
    Public Const BOARD_V = 7
    ''' <summary>
    ''' Rack_init fills indices 0 to 13. The loops treat 0 to 6 as the exchange zone and 7 to 13 as
    ''' the rack.
    ''' </summary>
    Public rack(14) As TRackCell
    ''' <summary>
    ''' Tiles_init creates entries 0 to 7, while drawing, hit-testing and moves use only 0 to 6.
    ''' </summary>
    Public tiles(7) As Ttile
    Private WithEvents _document As HtmlDocument
    Private _gridCellColors As TgridCellColors = New TgridCellColors
    Private _gridCellStyle As objectStyle = New objectStyle
    Private _lineStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Private _documentBorderStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Private _documentStyle As objectStyle = New objectStyle
    Private _tempTileStyle As objectStyle = New objectStyle
    Const CELL_HEIGHT_MIN As Integer = 26
    Const CELL_WIDTH_MIN As Integer = 26
    Const BOARD_HEIGHT_MIN As Integer = 475
    Const BOARD_WIDTH_MIN As Integer = 435
    Public Height As Integer
    Public Width As Integer


    Public defaultCellColors As TgridCellColors
    Public defaultLineStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Public defaultBorderStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Public DefaultDocumentStyle As New objectStyle
    Public scale As Double

    Public Sub New()
        ' Draw and every DOM method need document assigned before they run.
        document = Nothing

        ' Defaults come first because init copies them into the working styles.
        default_init()
        init()
        Rack_init()
        Tiles_init()
    End Sub
    Public Sub default_init()
        defaultCellColors.LCD = Drawing.Color.Aqua
        defaultCellColors.LCT = Color.Blue
        defaultCellColors.MCD = Color.Pink
        defaultCellColors.MCT = Color.Red
        defaultCellColors.POSE = ColorTranslator.FromHtml("#FFFFCC")
        defaultCellColors.NONE = ColorTranslator.FromHtml("#47B86B")
        defaultCellColors.UserRack = Color.Yellow

        With defaultLineStyle
            .bordercolor = ColorTranslator.FromHtml("#17A03B")
            .borderwidth = 1
            .borderstyle = "solid"
        End With

        With defaultBorderStyle
            .bordercolor = ColorTranslator.FromHtml("#aebfe2")
            .borderwidth = 1
            .borderstyle = "solid"
        End With

        With DefaultDocumentStyle
            .backgroundcolor = ColorTranslator.FromHtml("#F8F8F8")
            .margin = 5
            .padding = 0
        End With

    End Sub
    Public Sub init()
        Height = BOARD_HEIGHT_MIN
        Width = BOARD_WIDTH_MIN

        ' This shares the main board's cell style object. Rack_draw and Tiles_draw clone it per
        ' element, so their edits stay off the main board.
        _gridCellStyle = frmMain1.board.gridCellStyle

        gridCellcolors = defaultCellColors

        ' The line styles are cloned so later edits leave the defaults intact. documentStyle, by
        ' contrast, becomes the same object as DefaultDocumentStyle.
        lineStyle = defaultLineStyle.clone
        documentBorderStyle = defaultBorderStyle.clone
        documentStyle = DefaultDocumentStyle

    End Sub
    Public Sub Rack_init()
        Dim index As Integer
        ' 7 + 6 = 13, giving fourteen cells.
        For index = 0 To 7 + 6
            rack(index) = New TRackCell
            rack(index).x = index
        Next index
    End Sub
    Public Sub Tiles_init()
        Dim index As Integer
        For index = 0 To 7
            tiles(index) = New Ttile
            tiles(index).x = index
        Next index
    End Sub
    Public Property lineStyle As TlineStyle
        Get
            Return _lineStyle
        End Get
        Set(value As TlineStyle)
            _lineStyle = value
        End Set
    End Property
    Public Property documentBorderStyle As TlineStyle
        Get
            Return _documentBorderStyle
        End Get
        Set(value As TlineStyle)
            _documentBorderStyle = value
        End Set
    End Property
    Public Property tempTileStyle As objectStyle
        Get
            Return _tempTileStyle
        End Get
        Set(value As objectStyle)
            _tempTileStyle = value
        End Set
    End Property
    Public Sub documentStyle_update()
        ' The border comes first, then the style declarations; with the defaults this ends in
        ' "margin:5px;padding:0px;".
        _document.Body.Style = "BORDER:" & _documentBorderStyle.ToString & ";" & _documentStyle.toHTML
    End Sub
    Public Property documentStyle As objectStyle
        Get
            Return _documentStyle
        End Get
        Set(value As objectStyle)
            _documentStyle = value
        End Set
    End Property
    Public Property gridCellcolors As TgridCellColors
        Get
            Return _gridCellColors
        End Get
        Set(value As TgridCellColors)
            _gridCellColors = value
        End Set
    End Property
    Public Property gridCellStyle As objectStyle
        Get
            Return _gridCellStyle
        End Get
        Set(value As objectStyle)
            _gridCellStyle = value
        End Set
    End Property
    Public Property document As HtmlDocument
        Get
            Return _document
        End Get
        Set(value As HtmlDocument)
            _document = value
        End Set
    End Property
    Public Sub Draw()
        Dim index As Integer
        '****************************************************************************
        'Rack
        Rack_draw()
        '****************************************************************************
        'Tiles
        Tiles_draw()
        ' The floating div is appended and hidden at once. It exists for tempTile_move but shows
        ' nothing until a drag.
        tempTile_draw()
        tempTile_Hide()

        '****************************************************************************
        'elements
        For index = 0 To 7 + 6
            Dim currentId As String
            currentId = "rack_" & index.ToString
            ' Lookup happens only after all markup is appended. Each InnerHtml append replaces the
            ' body content, which can leave elements fetched earlier pointing at discarded nodes.
            rack(index).element = document.GetElementById(currentId)
        Next index
    End Sub
    Public Sub Rack_draw()
        ' Emits two groups of tables. The first, under an orange header, holds cells 0 to 6. After
        ' cell 6 it closes them, adds a spacer and opens a second table in the NONE color for
        ' cells 7 to 13. Each cell gets its own style clone with a WhiteSmoke background, while
        ' all of them share the one _lineStyle object.
        Dim HTMLcode As String = ""
        HTMLcode += "<table  cellpadding=0 cellspacing=5 align=center>"
        HTMLcode += "<tr align=center bgcolor=orange><td>Placer les jetons à changer ici</td></tr>"
        HTMLcode += "<tr><td><table align=center cellpadding=0 cellspacing=5 bgcolor=""orange"" border=0 style=""BORDER:" & _documentBorderStyle.ToString & ";""><tr>"
        Dim index As Integer
        For index = 0 To 7 + 6
            '-------------------------------------------
            rack(index).cellStyle = _gridCellStyle.clone
            rack(index).cellStyle.backgroundcolor = Drawing.Color.WhiteSmoke
            rack(index).lineStyle = _lineStyle
            HTMLcode += rack(index).toHTML

            ' Index 6 is the last exchange cell, so the rack table opens right after it is
            ' written.
            If index = 7 - 1 Then
                '-------------------------------------- 
                HTMLcode += "</tr></table></td>"
                HTMLcode += "</tr></table>"
                HTMLcode += "<table height=""35%""><tr><td>&nbsp;</td></tr></table>"
                '-------------------------------------- TABLE RACK
                HTMLcode += "<table  cellpadding=0 cellspacing=5 align=center style=""vertical-align: baseline"">"
                HTMLcode += "<tr>"
                '-------------------------------------- 
                HTMLcode += "<td><table align=center cellpadding=0 cellspacing=5 bgcolor=""" & ColorTranslator.ToHtml(gridCellcolors.NONE) & """ border=0 style=""BORDER:" & _documentBorderStyle.ToString & ";""><tr>"
            End If
        Next index
        '-------------------------------------- 
        HTMLcode += "</tr></table></td>"
        HTMLcode += "</tr></table>"
        '-------------------------------------- 

        _document.Body.InnerHtml += HTMLcode
    End Sub
    Public Sub Tiles_draw()
        Dim index As Integer
        ' Only styles are prepared here; tile markup is inserted later by
        ' Tiles_createHandleInRack.
        For index = 0 To 7 - 1
            tiles(index).tileStyle = _gridCellStyle.clone
            With tiles(index).tileStyle
                .cursor = "hand"
                .backgroundcolor = gridCellcolors.UserRack
                ' A tile is two pixels shorter than the cell style, e.g. 26 becomes 24.
                .height -= 2
                .width -= 0

            End With
        Next index
    End Sub
    Public Sub addSeparator()
        Dim HTMLcode As String = "<div id=separator>&nbsp;</div>"
        _document.Body.InnerHtml += HTMLcode
    End Sub
    Public Sub tempTile_draw()
        ' tempTile_move and tempTile_Hide find this div by its fixed id tmp_tile.
        Dim HTML = "<div id = tmp_tile style=""" & tempTileStyle.toHTML & """>tmp</div>"
        _document.Body.InnerHtml += HTML
    End Sub
    ''' <summary>
    ''' Starts at the element under the point and climbs parents until one whose uppercased class is
    ''' GRIDCELL, RACKCELL or TILE, stopping at BODY. Rack cells and tiles are then matched to
    ''' stored objects by element id. A grid cell, no match, BODY or any exception yields Nothing.
    ''' For example, a click on a tile's letter climbs past its TD (class TileTD) to the table with
    ''' class Tile and returns the tile whose element id matches, such as tile_3.
    ''' </summary>
    Public Function getBoardElementFromPoint(ByVal position As Point) As Object
        Dim currentElement As HtmlElement
        Dim classname As String = ""
        Try
            currentElement = _document.GetElementFromPoint(position)
            While Not currentElement Is Nothing
                If currentElement.TagName.ToUpper = "BODY" Then
                    Exit While
                End If
                classname = currentElement.GetAttribute("classname").ToUpper
                Select Case classname
                    Case "GRIDCELL", "RACKCELL", "TILE"
                        Exit While
                End Select
                currentElement = currentElement.Parent
            End While
            If currentElement Is Nothing OrElse currentElement.TagName.ToUpper = "BODY" Then
                Return Nothing
            Else
                Select Case classname
                    Case "RACKCELL"
                        Dim index As Integer
                        For index = 0 To 7 + 6
                            ' Every rack element must be bound by Draw. A Nothing element throws,
                            ' and the catch returns Nothing.
                            If rack(index).element.Id = currentElement.Id Then
                                Return rack(index)
                            End If
                        Next index
                    Case "TILE"
                        Dim index As Integer
                        For index = 0 To 7 - 1
                            ' Tile elements are bound by Tiles_createHandleInRack.
                            If tiles(index).element.Id = currentElement.Id Then
                                Return tiles(index)
                            End If
                        Next index
                End Select
            End If
        Catch ex As Exception
            Return Nothing
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Swaps what two tiles show and carry: the first TD's HTML, the letter, the value and the TD
    ''' inline style. Elements and containers stay put, so only the contents trade places.
    ''' </summary>
    Public Sub Tiles_exchange(ByRef srcElement As Ttile, ByRef selectedElement As Ttile)
        Dim tmpHTML As String
        tmpHTML = srcElement.element.GetElementsByTagName("TD")(0).InnerHtml
        srcElement.element.GetElementsByTagName("TD")(0).InnerHtml = selectedElement.element.GetElementsByTagName("TD")(0).InnerHtml
        selectedElement.element.GetElementsByTagName("TD")(0).InnerHtml = tmpHTML

        Dim tmpChar As Char
        tmpChar = srcElement.letter
        srcElement.letter = selectedElement.letter
        selectedElement.letter = tmpChar

        Dim tmpValue As Integer
        tmpValue = srcElement.value
        srcElement.value = selectedElement.value
        selectedElement.value = tmpValue

        tmpHTML = srcElement.element.GetElementsByTagName("TD")(0).Style
        srcElement.element.GetElementsByTagName("TD")(0).Style = selectedElement.element.GetElementsByTagName("TD")(0).Style
        selectedElement.element.GetElementsByTagName("TD")(0).Style = tmpHTML

    End Sub
    ''' <summary>
    ''' The id and outer HTML are read first because emptying the old container destroys that
    ''' element. The old cell is then cleared and unlinked and the HTML is written into the
    ''' destination. The tile is rebound by id to the newly created node, and tile and cell are
    ''' linked both ways. Any tile already shown in destCell is overwritten in the markup, and that
    ''' tile's containerCell stays unchanged.
    ''' </summary>
    Public Sub boardCell_TileDragDrop(ByRef destCell As Object, ByRef srcTile As Ttile)
        Dim srcTileElementId As String = srcTile.element.Id
        Dim srcTileElementOuterHTML As String = srcTile.element.OuterHtml

        If TypeOf srcTile.containerCell Is TGridCell Then
            Dim tmpGridCell As TGridCell = CType(srcTile.containerCell, TGridCell)
            tmpGridCell.element.InnerHtml = tmpGridCell.emptyText
            tmpGridCell.containedTile = Nothing
        ElseIf TypeOf srcTile.containerCell Is TRackCell Then
            Dim tmpRackCell As TRackCell = CType(srcTile.containerCell, TRackCell)
            tmpRackCell.element.InnerHtml = tmpRackCell.emptyText
            tmpRackCell.containedTile = Nothing
        End If

        If TypeOf destCell Is TGridCell Then
            Dim tmpGridCell As TGridCell = CType(destCell, TGridCell)
            tmpGridCell.element.InnerHtml = srcTileElementOuterHTML
        ElseIf TypeOf destCell Is TRackCell Then
            Dim tmpRackCell As TRackCell = CType(destCell, TRackCell)
            tmpRackCell.element.InnerHtml = srcTileElementOuterHTML
        End If

        ' mise à jour de la tile
        srcTile.element = _document.GetElementById(srcTileElementId)

        If TypeOf destCell Is TGridCell Then
            'Mise à jour de la cell
            Dim tmpGridCell As TGridCell = CType(destCell, TGridCell)
            srcTile.containerCell = tmpGridCell
            tmpGridCell.containedTile = srcTile
        ElseIf TypeOf destCell Is TRackCell Then
            Dim tmpRackCell As TRackCell = CType(destCell, TRackCell)
            srcTile.containerCell = tmpRackCell
            tmpRackCell.containedTile = srcTile
        End If

    End Sub
    Public Sub gridCell_TileDragDrop(ByRef destElement As TGridCell, ByRef srcElement As Ttile)
        ' Typed entry points that both route to the shared drop logic.
        boardCell_TileDragDrop(destElement, srcElement)
    End Sub
    Public Sub rackCell_TileDragDrop(ByRef destElement As TRackCell, ByRef srcElement As Ttile)
        boardCell_TileDragDrop(destElement, srcElement)
    End Sub
    Public Sub tempTile_move(ByVal srcElement As Ttile, ByVal posX As Integer, ByVal posY As Integer)
        With tempTileStyle

            .height = srcElement.element.OffsetRectangle.Height
            .width = srcElement.element.OffsetRectangle.Width
            .position = "absolute"
            ' The div is offset by a third of its size, e.g. width 30 and posX 100 give left 90.
            ' Convert.ToInt32 rounds the quotient, so 26 / 3 gives 9.
            .left = posX - Convert.ToInt32(.width / 3)
            .top = posY - Convert.ToInt32(.height / 3)
            .textAlign = "center"
            .cursor = "hand"
            .fontsize = _gridCellStyle.fontsize
        End With
        Try
            _document.GetElementById("tmp_tile").InnerHtml = srcElement.element.InnerHtml
            ' Errors are recorded in the game history in red rather than thrown.
            _document.GetElementById("tmp_tile").Style = tempTileStyle.toHTML & ";border:'#ccfbcc 1 solid';"
        Catch ex As Exception
            Dim botMessage As String
            botMessage = "Err:" & ex.Message & vbCrLf
            modFunctions.GameHistory_addMessage(botMessage, Color.Red, "")
        End Try

    End Sub
    Public Sub tempTile_Hide()
        With tempTileStyle

            ' Zero size and position are written out, since only -1 counts as unset in
            ' objectStyle.
            .height = 0
            .width = 0
            .position = "absolute"
            .left = 0
            .top = 0
        End With
        Try
            _document.GetElementById("tmp_tile").InnerHtml = ""
            _document.GetElementById("tmp_tile").Style = tempTileStyle.toHTML
        Catch ex As Exception
            Dim botMessage As String
            botMessage = "Err:" & ex.Message & vbCrLf
            modFunctions.GameHistory_addMessage(botMessage, Color.Red, "")
        End Try
    End Sub
    Public Sub Tiles_backInRack()
        Dim userIndex As Integer
        For userIndex = 0 To 7 - 1
            'Seules les tiles posées dans la zone d'échange sont ramenées dans le rack
            If TypeOf tiles(userIndex).containerCell Is TRackCell AndAlso CType(tiles(userIndex).containerCell, TRackCell).x < 7 Then

                'on recherche le premier espace libre dans le rack

                Dim tmpIndex As Integer
                ' Rack cells 7 to 13 are scanned in order, and the tile goes to the first empty
                ' one. If all are occupied, it stays in the exchange zone.
                For tmpIndex = 0 To 7 - 1
                    If rack(7 + tmpIndex).containedTile Is Nothing Then
                        rackCell_TileDragDrop(rack(7 + tmpIndex), tiles(userIndex))
                        Exit For
                    End If
                Next tmpIndex
            End If
        Next userIndex
    End Sub
    ''' <summary>
    ''' Clears the letter and value of tiles 0 to 6 without moving them.
    ''' </summary>
    Public Sub Tiles_reset()
        Dim index As Integer

        For index = 0 To 7 - 1
            tiles(index).reset()
        Next index

    End Sub
    ''' <summary>
    ''' Empties each tile's holding cell and blanks the letter; values stay as they are.
    ''' </summary>
    Public Sub Tiles_removeFromContainer()
        Dim index As Integer


        For index = 0 To 7 - 1
            tiles(index).removeFromContainer()
        Next index

    End Sub
    Public Sub Tiles_setTextFamily(afontFamily As FontFamily)
        Dim index As Integer


        For index = 0 To 7 - 1
            tiles(index).setTextFamily(afontFamily)
        Next index

    End Sub
    Public Sub Tiles_setTextFontSize(afontSize As Integer)
        Dim index As Integer


        For index = 0 To 7 - 1
            tiles(index).setTextFontSize(afontSize)
        Next index

    End Sub
    ''' <summary>
    ''' Order matters here. Tiles are first detached from their old cells, and their markup is then
    ''' written into rack cells 7 to 13. Elements are looked up by id only after insertion, and
    ''' finally cells and tiles are linked.
    ''' </summary>
    Public Sub Tiles_createHandleInRack()
        Dim tileIndex As Integer
        Dim currentId As String

        '----------------------------------------------------
        Tiles_removeFromContainer()
        '----------------------------------------------------

        For tileIndex = 0 To 7 - 1
            ' Tile i lands in rack cell 7 + i, e.g. tile 0 in cell 7 and tile 6 in cell 13.
            rack(7 + tileIndex).element.InnerHtml = tiles(tileIndex).toHTML
        Next tileIndex

        For tileIndex = 0 To 7 - 1
            currentId = "tile_" & tileIndex.ToString
            tiles(tileIndex).element = _document.GetElementById(currentId)
        Next tileIndex

        ' Add Tiles to Rack container
        For tileIndex = 0 To 7 - 1
            rack(7 + tileIndex).containedTile = tiles(tileIndex)
            tiles(tileIndex).containerCell = rack(7 + tileIndex)
        Next tileIndex
    End Sub
End Class
