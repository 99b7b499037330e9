' Builds and runs a word-game board drawn as HTML inside an HtmlDocument: a 15×15 grid of bonus
' squares, a seven-cell rack with draggable tiles, and a floating tile that follows the pointer
' during a drag. Sizing happens first: the constructor, init and detect_screen_scale_4 fill the
' shared cell style. Draw then writes the markup and binds each grid and rack object to its
' element by id, so any method that touches .element only works after Draw. Drag-and-drop rewrites
' cell HTML and keeps the tile-to-cell links (containerCell, containedTile) in step.
' grid_getUserMove reads the tiles currently held in grid cells and turns them into a checked,
' scored Tmove. Option Compare Text makes string comparisons here ignore case.
Option Compare Text

Public Class Tboard

    ''' <summary>
    ''' Target of every markup write. It stays Nothing after construction until the owner assigns
    ''' document, and Draw, the drag methods and the style updaters all dereference it.
    ''' </summary>
    Private WithEvents _document As HtmlDocument
    ''' <summary>
    ''' Indexed (row, column), with the row in x and the column in y, matching the grid_x_y element
    ''' ids. The bound 15 gives 16 slots per side, but every loop here uses only 0 to 14.
    ''' </summary>
    Public grid(15, 15) As TGridCell
    Public gridBackup(15, 15) As Char
    ''' <summary>
    ''' Slots 0 to 6 are the seven rack cells; Rack_init and every rack loop stop at 6.
    ''' </summary>
    Public rack(7) As TRackCell
    ''' <summary>
    ''' Tiles_init creates all eight slots, while drawing, dragging and rack placement use only
    ''' slots 0 to 6.
    ''' </summary>
    Public tiles(7) As Ttile

    'GRID Properties:
    Private _gridCellColors As New TgridCellColors
    ''' <summary>
    ''' Template for cell size, font size and alignment. Grid cells, rack cells and tiles each
    ''' receive clone() of it when drawn and then adjust that result, so changes to it reach only
    ''' what is drawn afterwards.
    ''' </summary>
    Private _gridCellStyle As New objectStyle
    Private _lineStyle As New TlineStyle(Color.White, 1, "solid")
    Private _documentBorderStyle As New TlineStyle(Color.White, 1, "solid")

    'Document (Body) Properties:
    Private _documentStyle As New objectStyle
    'The temporar tile which will be displayed on the mouse position when dragging a Tile
    Private _tempTileStyle As New objectStyle

    ''' <summary>
    ''' Minimum cell and board sizes in pixels. The constructor sets them and widens the width pair
    ''' on wide screens, and the detect_screen_scale routines scale up from them.
    ''' </summary>
    Private CELL_HEIGHT_MIN As Double
    Private CELL_WIDTH_MIN As Double
    Private BOARD_HEIGHT_MIN As Integer
    Private BOARD_WIDTH_MIN As Double

    ''' <summary>
    ''' Pixels kept free below the board when the available height is worked out from the main form.
    ''' </summary>
    Public BOARD_MARGIN_BOTTOM As Integer = 10
    ''' <summary>
    ''' Board size in pixels, set by whichever detect_screen_scale routine runs.
    ''' </summary>
    Public Height As Integer
    Public Width As Integer
    Public defaultCellColors As TgridCellColors
    Public cellColors As TgridCellColors
    Public defaultLineStyle As New TlineStyle(Color.White, 1, "solid")
    Public cellLineStyle As TlineStyle
    Public defaultBorderStyle As New TlineStyle(Color.White, 1, "solid")
    Public DefaultDocumentStyle As New objectStyle()
    ''' <summary>
    ''' Written only by detect_screen_scale_2.
    ''' </summary>
    Public scale As Double
    ''' <summary>
    ''' Guard for grid_FixAllLetter: once True, that method does nothing.
    ''' </summary>
    Public GridFixed As Boolean

    Sub New()

        CELL_HEIGHT_MIN = 24
        CELL_WIDTH_MIN = 25
        BOARD_HEIGHT_MIN = 455
        BOARD_WIDTH_MIN = 410
        ' Screens wider than 960 pixels (800 × 1.2) get one more pixel per cell and 12 more for
        ' the board. A 1280-pixel screen gives 1.6, so the minimums become 26 and 422.
        If Screen.PrimaryScreen.Bounds.Width / 800 > 1.2 Then
            CELL_WIDTH_MIN += 1
            BOARD_WIDTH_MIN += 12
        End If
        'init default board properties:
        document = Nothing
        ' default_init must run before init, which copies the defaults into the live styles. The
        ' three _init loops create the objects that Draw later binds to elements. document is left
        ' Nothing, so Draw cannot run until the owner assigns it.
        default_init()
        init()
        Grid_init()
        Rack_init()
        Tiles_init()

    End Sub

    ''' <summary>
    ''' Fills the default palette and border and body styles. init and setDefaultGridColor read
    ''' these defaults later, and cellColors takes the palette as well.
    ''' </summary>
    Sub default_init()

        defaultCellColors.LCD = Color.Aqua
        defaultCellColors.LCT = Color.Blue
        defaultCellColors.MCD = Color.Pink
        defaultCellColors.MCT = Color.Red
        defaultCellColors.POSE = ColorTranslator.FromHtml("#FFFFBB")
        defaultCellColors.NONE = ColorTranslator.FromHtml("#47B86B")
        defaultCellColors.MOVE = ColorTranslator.FromHtml("#FFFFFF")
        defaultCellColors.UserRack = ColorTranslator.FromHtml("#FFFF44")
        cellColors = defaultCellColors

        With Me.defaultLineStyle
            .bordercolor = ColorTranslator.FromHtml("#17A03B")
            .borderwidth = 1
            .borderstyle = "solid"
        End With

        With Me.defaultBorderStyle
            .bordercolor = ColorTranslator.FromHtml("#aebfe2")
            .borderwidth = 1
            .borderstyle = "solid"
        End With

        With Me.DefaultDocumentStyle
            .backgroundcolor = ColorTranslator.FromHtml("#F8F8F8")
            .margin = 5
            .padding = 0
        End With


    End Sub

    Sub init()
        ' detectedScale is the screen height over 600, never below 1; a 1080-pixel screen gives
        ' 1.8.
        Dim detectedScale As Double = Screen.PrimaryScreen.Bounds.Height / 600
        If detectedScale < 1 Then
            detectedScale = 1
        End If

        ' Sets Width, Height and the cell size in _gridCellStyle. It reads frmMain1, so the main
        ' form's sizes at construction time decide the board size.
        detect_screen_scale_4()
        Me.gridCellcolors = defaultCellColors
        ' lineStyle gets clone() of the default rather than defaultLineStyle itself, and
        ' cellLineStyle then points at that same lineStyle value.
        Me.lineStyle = Me.defaultLineStyle.clone
        Me.cellLineStyle = Me.lineStyle
        Me.documentBorderStyle = Me.defaultBorderStyle.clone
        Me.documentStyle = Me.DefaultDocumentStyle
        ' Scales the shared font size in place, so the result depends on how many times init has
        ' run. With a 1.8 scale, a size of 12 becomes 21.6 before any conversion.
        DEFAULT_TILES_FONT_SIZE = DEFAULT_TILES_FONT_SIZE * detectedScale

        Dim gscs = Me._gridCellStyle
        With gscs
            .fontsize = DEFAULT_TILES_FONT_SIZE
            .textAlign = "center"
        End With

    End Sub

    ''' <summary>
    ''' Sizes the board from the main form: the height is the form height less the top panel, the
    ''' bottom margin and 5 pixels, and the width is the share of the form not taken by
    ''' panelGameInfoPercent. Cells split the height over 16 after a 75-pixel allowance, and the
    ''' width over 15 after 45. Example: a form 700 high with a 60-pixel top panel gives 700 − 60 −
    ''' 10 − 5 = 625, and (625 − 75) / 16 = 34.375 is stored as 34.
    ''' </summary>
    Sub detect_screen_scale()

        Dim OTHER_HEIGHT As Integer
        Dim OTHER_WIDTH As Integer
        Dim cell_H As Integer = CELL_HEIGHT_MIN
        Dim cell_W As Integer = CELL_WIDTH_MIN

        Me.Height = BOARD_HEIGHT_MIN
        Me.Width = Me.BOARD_WIDTH_MIN
        Dim Hphy As Integer = (frmMain1.Height - frmMain1.tlpTOP.Height - Me.BOARD_MARGIN_BOTTOM) - 5
        Dim Wphy As Integer = (frmMain1.Width * (1 - panelGameInfoPercent))
        Me.Height = Hphy
        Me.Width = Wphy
        OTHER_HEIGHT = 75
        OTHER_WIDTH = 45

        cell_H = (Me.Height - OTHER_HEIGHT) / 16
        cell_W = (Me.Width - OTHER_WIDTH) / 15
        ' Under the minimum, that dimension falls back to the minimum board size instead of the
        ' form-based one.
        If cell_H < Me.CELL_HEIGHT_MIN Then
            cell_H = Me.CELL_HEIGHT_MIN
            Me.Height = Me.BOARD_HEIGHT_MIN
        End If
        If cell_W < Me.CELL_WIDTH_MIN Then
            cell_W = Me.CELL_HEIGHT_MIN
            Me.Width = Me.BOARD_WIDTH_MIN
        End If

        With Me._gridCellStyle
            .height = cell_H
            .width = cell_W
        End With

    End Sub

    ''' <summary>
    ''' Scales cells and board by one factor: the screen height over 600, capped by how many
    ''' minimum-width boards fit in the form share left by the info panel, and never below 1.
    ''' Nothing is scaled when the screen is 600 or less high, though scale still records the ratio.
    ''' Example: a 1080 screen gives 1.8. If the available width is 700 and the minimum 410, then
    ''' 700 / 410 ≈ 1.71 wins, so cells become about 41 high and the board about 777 high.
    ''' </summary>
    Sub detect_screen_scale_2()

        Dim cell_H As Integer = CELL_HEIGHT_MIN
        Dim cell_W As Integer = CELL_WIDTH_MIN

        Me.Height = BOARD_HEIGHT_MIN
        Me.Width = Me.BOARD_WIDTH_MIN
        Dim _scale As Double
        Dim scaleHeight As Double = Screen.PrimaryScreen.Bounds.Height / 600

        Me.scale = scaleHeight
        If scaleHeight > 1 Then
            ' CInt rounds the available width before the division.
            _scale = CInt(frmMainWidth * (1 - panelGameInfoPercent)) / BOARD_WIDTH_MIN
            Me.scale = Math.Min(_scale, scaleHeight)
            If Me.scale < 1 Then
                Me.scale = 1
            End If
            cell_H = cell_H * Me.scale
            cell_W = cell_W * Me.scale
            Me.Height = CInt(Me.Height * Me.scale)
            Me.Width = CInt(Me.Width * Me.scale)
        End If

        With Me._gridCellStyle
            .height = cell_H
            .width = cell_W
            .textAlign = "center"
        End With
    End Sub

    ''' <summary>
    ''' Scales width and height independently against an 800 × 600 screen reference, each factor
    ''' floored at 1. Example: a 1280 × 1024 screen gives 1.6 and about 1.707. With the widened
    ''' minimums of 26 and 422, cells become 42 wide and 41 high and the board 675 × 777.
    ''' </summary>
    Sub detect_screen_scale_3()

        Dim cell_H As Integer = CELL_HEIGHT_MIN
        Dim cell_W As Integer = CELL_WIDTH_MIN

        Me.Height = BOARD_HEIGHT_MIN  '455
        Me.Width = Me.BOARD_WIDTH_MIN  '410
        Dim w As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height

        Dim scale_x As Double
        Dim scale_y As Double
        scale_x = w / 800
        scale_y = h / 600

        If scale_x < 1 Then scale_x = 1
        If scale_y < 1 Then scale_y = 1

        cell_W = cell_W * scale_x
        cell_H = cell_H * scale_y
        Me.Width = Me.Width * scale_x
        Me.Height = Me.Height * scale_y
        With Me._gridCellStyle
            .height = cell_H
            .width = cell_W
            .textAlign = "center"
        End With

    End Sub

    ''' <summary>
    ''' The variant init calls. The width scales with the screen against 800 pixels. The height
    ''' scales with the room the main form leaves (form height minus the top panel and bottom
    ''' margin) against the 455-pixel minimum. Both factors are floored at 1. Example: a form 900
    ''' high with an 80-pixel top panel leaves 810, so scale_y = 810 / 455 ≈ 1.78, cells are about
    ''' 43 high and the board 810 high.
    ''' </summary>
    Sub detect_screen_scale_4()

        Dim w As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim h As Integer = Screen.PrimaryScreen.Bounds.Height

        Dim Hphy As Integer = (frmMain1.Height - frmMain1.tlpTOP.Height - BOARD_MARGIN_BOTTOM)
        Dim scale_x As Double
        Dim scale_y As Double
        scale_x = w / 800
        scale_y = Hphy / Me.BOARD_HEIGHT_MIN

        If scale_x < 1 Then scale_x = 1
        If scale_y < 1 Then scale_y = 1

        ' Storing into Integer rounds: on a 1280-wide screen, 26 × 1.6 = 41.6 becomes 42.
        Dim cell_W As Integer = Me.CELL_WIDTH_MIN * scale_x
        Dim cell_H As Integer = Me.CELL_HEIGHT_MIN * scale_y

        Me.Width = Me.BOARD_WIDTH_MIN * scale_x
        Me.Height = Me.BOARD_HEIGHT_MIN * scale_y

        ' Trims the width by 2 percent only when the trimmed width still exceeds the minimum. With
        ' scale_x 1.6 and a 422 minimum, Width goes from 675 to 662 (422 × 1.6 × 0.98 = 661.7); at
        ' scale_x 1 it stays at the minimum.
        Dim disp_scale As Double = 0.98
        If (disp_scale * scale_x > 1) Then
            Me.Width = CInt(Me.BOARD_WIDTH_MIN * scale_x * disp_scale)
        End If

        With Me._gridCellStyle
            .height = cell_H
            .width = cell_W
            .textAlign = "center"
        End With

    End Sub
    ''
    'Grid methods:
    ''
    Sub Grid_init()
        ' Creates the 225 square objects and stamps each with its coordinates and with the letter
        ' and word bonus that boardLetterValue and boardWordValue give for it. Grid_draw colours
        ' squares from these values, and grid_getUserMove multiplies by the same functions.
        For x = 0 To 14
            For y = 0 To 14
                grid(x, y) = New TGridCell
                grid(x, y).x = x
                grid(x, y).y = y
                grid(x, y).letterValue = boardLetterValue(x, y)
                grid(x, y).wordValue = boardWordValue(x, y)
            Next
        Next
    End Sub

    Sub Rack_init()
        For x = 0 To 6
            rack(x) = New TRackCell
            rack(x).x = x
        Next
    End Sub

    Sub Tiles_init()
        ' Creates eight tile objects, numbering each by its slot.
        For x = 0 To 7
            tiles(x) = New Ttile
            tiles(x).x = x
        Next
    End Sub

    Public Property lineStyle() As TlineStyle
        Get
            Return _lineStyle
        End Get
        Set(ByVal value As TlineStyle)
            _lineStyle = value
        End Set
    End Property
    ''
    'Document (Body Tag) methods:
    ''
    Public Property documentBorderStyle() As TlineStyle
        Get
            Return _documentBorderStyle
        End Get
        Set(ByVal value As TlineStyle)
            _documentBorderStyle = value
        End Set
    End Property

    Public Property tempTileStyle() As objectStyle
        Get
            Return _tempTileStyle
        End Get
        Set(ByVal value As objectStyle)
            _tempTileStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the whole body style with documentStyle and then appends overflow:auto, so any
    ''' earlier inline body style is lost; document must be set.
    ''' </summary>
    Public Sub documentStyle_update()
        Me._document.Body.Style = Me._documentStyle.toHTML
        Me._document.Body.Style &= ";overflow:auto;"
    End Sub

    Public Property documentStyle() As objectStyle
        Get
            Return _documentStyle
        End Get
        Set(ByVal value As objectStyle)
            _documentStyle = value
        End Set
    End Property

    Public Property gridCellcolors() As TgridCellColors
        Get
            Return _gridCellColors
        End Get
        Set(ByVal value As TgridCellColors)
            _gridCellColors = value
        End Set
    End Property

    Public Property gridCellStyle() As objectStyle
        Get
            Return _gridCellStyle
        End Get
        Set(ByVal value As objectStyle)
            _gridCellStyle = value
        End Set
    End Property

    Public Property document() As HtmlDocument
        Get
            Return _document
        End Get
        Set(ByVal value As HtmlDocument)
            _document = value
        End Set
    End Property

    ''' <summary>
    ''' Grid_draw replaces the body and every later draw call appends to it, so this order is
    ''' required. Elements are bound only at the end because each InnerHtml &amp;= re-parses the
    ''' body and leaves earlier element references pointing at discarded nodes.
    ''' </summary>
    Sub Draw()

        'Write the grid cells to document:
        Grid_draw()
        addSeparator()
        Rack_draw()
        Tiles_draw()
        ' The floating tile is created and at once collapsed to zero size, ready for
        ' tempTile_move.
        tempTile_draw()
        tempTile_Hide()

        'init grid.elements:
        For x = 0 To 14
            For y = 0 To 14
                ' Ids follow grid_row_col, the pattern getGridCellPoint splits; the ids have to
                ' match what TGridCell.toHTML and TRackCell.toHTML write.
                Dim eId As String = "grid_" & x.ToString & "_" & y.ToString
                grid(x, y).element = Me.document.GetElementById(eId)
            Next
        Next

        'init rack.elements:
        For x = 0 To 6
            Dim eId As String = "rack_" & x.ToString
            rack(x).element = Me.document.GetElementById(eId)
        Next

    End Sub

    ''' <summary>
    ''' Builds the whole grid table as one string: a header row with an empty corner and the numbers
    ''' 1 to 15, then 15 rows, each led by a letter heading and holding the squares' own HTML. Each
    ''' square's bonus colour and tooltip are set before its HTML is taken.
    ''' </summary>
    Sub Grid_draw()

        Dim rowBuffer As String
        ' Colour of the row letters and column numbers.
        Dim colorBuffer As String = "#FF6600"
        Dim gridBuffer As String

        gridBuffer = "<table id=grid border=0 cellspacing=0 cellpadding=0>"

        'Line indets:
        gridBuffer = gridBuffer & "<tr>"
        gridBuffer = gridBuffer & "<td>" & "&nbsp;" & "</td>"

        For col = 0 To 14
            gridBuffer = gridBuffer & "<td align=center> <font face=""Times New Roman, Times, serif"" color=""" & colorBuffer & """ size=2>" & (col + 1) & "</font></td>"
        Next

        gridBuffer = gridBuffer & "</tr>"

        ' Each row starts with a heading letter: Chr(65 + row) gives A for row 0 through O for row
        ' 14.
        For row = 0 To 14
            gridBuffer = gridBuffer & "<tr>"

            'row indet:
            gridBuffer = gridBuffer & "<td align=center>" & "<font face='Times New Roman, Times, serif' color=""" & colorBuffer & """ size=2>" & Chr(65 + row) & "</font></td>"

            For col = 0 To 14
                ' Each square gets its own clone() of the template before its borders and colour
                ' are set.
                grid(row, col).cellStyle = Me._gridCellStyle.clone()
                'Only the first row keeps its top border and only the last column keeps its right border:
                If row <> 0 Then
                    grid(row, col).hasTopBorder = False
                End If

                If col <> 14 Then
                    grid(row, col).hasRightBorder = False
                End If
                grid(row, col).lineStyle = Me._lineStyle


                ' Letter bonuses are tested before word bonuses, so a square carrying both would
                ' take the letter-bonus colour and tooltip. Plain squares get the NONE colour and
                ' no tooltip.
                If grid(row, col).letterValue = 2 Then
                    grid(row, col).bgcolor = gridCellcolors.LCD
                    grid(row, col).infoBulle = "Lettre Compte Double"

                ElseIf grid(row, col).letterValue = 3 Then
                    grid(row, col).bgcolor = gridCellcolors.LCT
                    grid(row, col).infoBulle = "Lettre Compte Triple"

                ElseIf grid(row, col).wordValue = 2 Then
                    grid(row, col).bgcolor = gridCellcolors.MCD
                    grid(row, col).infoBulle = "Mot Compte Double"

                ElseIf grid(row, col).wordValue = 3 Then
                    grid(row, col).bgcolor = gridCellcolors.MCT
                    grid(row, col).infoBulle = "Mot Compte Triple"


                Else
                    grid(row, col).bgcolor = gridCellcolors.NONE
                End If

                gridBuffer = gridBuffer & grid(row, col).toHTML

            Next
            gridBuffer = gridBuffer & "</tr>"
        Next

        gridBuffer = gridBuffer & "</table>"

        ' Replaces the whole body, wiping whatever an earlier Draw wrote.
        Me.document.Body.InnerHtml = gridBuffer

    End Sub

    ''' <summary>
    ''' Mirrors Grid_draw's colour choice with the current gridCellcolors, so a cleared square shows
    ''' its bonus colour again after reset().
    ''' </summary>
    Public Sub grid_reset_cell(ByRef gc As TGridCell)
        gc.reset()
        If gc.letterValue = 2 Then
            gc.bgcolor = gridCellcolors.LCD

        ElseIf gc.letterValue = 3 Then
            gc.bgcolor = gridCellcolors.LCT

        ElseIf gc.wordValue = 2 Then
            gc.bgcolor = gridCellcolors.MCD

        ElseIf gc.wordValue = 3 Then
            gc.bgcolor = gridCellcolors.MCT
        Else
            gc.bgcolor = gridCellcolors.NONE
        End If
    End Sub

    ''' <summary>
    ''' Appends a row holding two parts: the rack tray, with seven cells built from the cell
    ''' template, and beside it the recall button.
    ''' </summary>
    Sub Rack_draw()

        Dim rackStr As String

        rackStr = ""
        rackStr = rackStr & "<table align=center cellpadding=0 cellspacing=5>"
        rackStr = rackStr & "<tr>"

        'rack "tray"
        rackStr = rackStr & "<td>"
        ' The tray uses the grid's plain-square colour and the document border style.
        rackStr = rackStr & "<table align=center cellpadding=0 cellspacing=5 bgcolor=""" & ColorTranslator.ToHtml(gridCellcolors.NONE) & """ border=0 style=""BORDER:" & Me._documentBorderStyle.ToString & ";"">"
        rackStr = rackStr & "<tr>"

        For col = 0 To 6
            rack(col).cellStyle = Me._gridCellStyle.clone()
            ' Rack cells come out one pixel narrower than grid squares on a white-smoke
            ' background; the height line subtracts zero.
            rack(col).cellStyle.height -= 0
            rack(col).cellStyle.width -= 1
            rack(col).cellStyle.backgroundcolor = Color.WhiteSmoke

            rack(col).lineStyle = Me._lineStyle
            rackStr = rackStr & rack(col).toHTML
        Next


        rackStr = rackStr & "</tr></table>"
        rackStr = rackStr & "</td>"
        rackStr = rackStr & "<td align=center valign=bottom>"
        rackStr = rackStr & "<table cellpadding=6 cellspacing=3>"
        rackStr = rackStr & "<tr>"
        ' The recall button is identified in the markup only by its id, tdBtnRappel.
        rackStr = rackStr & "<td class=TDButton id=tdBtnRappel bgcolor=#D7E4F2 style=""border:'#ABABAB 1 solid';cursor:hand;font-size:12px;"" valign=bottom>" & "Rappel jetons" & "</td>"
        rackStr = rackStr & "</tr></table>"
        rackStr = rackStr & "</td>"
        rackStr = rackStr & "</tr></table>"
        ' Appending re-parses the body, which is why Draw binds elements only after all parts are
        ' written.
        Me._document.Body.InnerHtml &= rackStr

    End Sub

    ''' <summary>
    ''' Writes no markup. It prepares the style of tiles 0 to 6: the cell template made two pixels
    ''' shorter, with a hand cursor and the rack-tile colour. Tiles_createHandleInRack later writes
    ''' the tiles into the rack.
    ''' </summary>
    Sub Tiles_draw()
        For col = 0 To 6
            tiles(col).tileStyle = Me._gridCellStyle.clone()
            tiles(col).tileStyle.cursor = "hand"
            tiles(col).tileStyle.backgroundcolor = gridCellcolors.UserRack
            tiles(col).tileStyle.height -= 2
            tiles(col).tileStyle.width -= 0
        Next
    End Sub

    Sub addSeparator()
        Me._document.Body.InnerHtml &= "<div id=separator>&nbsp;</div>"
    End Sub


    Sub tempTile_draw()
        ' The div's text, tmp, is replaced by tempTile_move on the first drag; the div takes
        ' tempTileStyle as it stands when drawn.
        Me._document.Body.InnerHtml &= "<div id = tmp_tile style=""" & tempTileStyle.toHTML & """>tmp</div>"
    End Sub


    ''
    ' return an object of the type TGridCell, TRackCell or Ttile from the HTML Element
    ''
    Function getBoardElementFromPoint(ByVal position As Point)

        ' Walks from the element under the point up through its parents until it meets one whose
        ' class is GRIDCELL, RACKCELL or TILE, or reaches the body. A hit on inner text or markup
        ' therefore still resolves to the enclosing square, rack cell or tile.
        Dim classname As String = ""
        Try
            Dim srcElement As HtmlElement = Me._document.GetElementFromPoint(position)
            While srcElement <> Nothing
                If srcElement.TagName.ToUpper = "BODY" Then
                    Exit While
                End If
                ' Uppercasing makes the class check independent of case.
                classname = srcElement.GetAttribute("classname").ToUpper
                If classname = "GRIDCELL" Then Exit While
                If classname = "RACKCELL" Then Exit While
                If classname = "TILE" Then Exit While
                srcElement = srcElement.Parent
            End While

            ' Running out of parents, stopping at the body, or finding a class outside the three
            ' all give Nothing.
            If srcElement Is Nothing Then Return Nothing
            If srcElement.TagName.ToUpper = "BODY" Then Return Nothing

            ' The model object is found by comparing its bound element's id with the hit element's
            ' id. Any exception during the search, such as an unbound element, also ends in
            ' Nothing.
            If classname = "GRIDCELL" Then
                For x = 0 To 14
                    For y = 0 To 14
                        If grid(x, y).element.Id = srcElement.Id Then
                            Return grid(x, y)
                        End If
                    Next
                Next
            ElseIf classname = "RACKCELL" Then
                For x = 0 To 6
                    If rack(x).element.Id = srcElement.Id Then
                        Return rack(x)
                    End If
                Next
            ElseIf classname = "TILE" Then
                For x = 0 To 6
                    If tiles(x).element.Id = srcElement.Id Then
                        Return tiles(x)
                    End If
                Next
            End If

        Catch ex As Exception
            Return Nothing
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Parses ids of the form grid_row_col: grid_3_11 splits into grid, 3 and 11 and yields
    ''' Point(3, 11), with the row in X. An empty id returns Nothing, which for Point is the default
    ''' (0, 0), the same value as the top-left square.
    ''' </summary>
    Function getGridCellPoint(ByVal srcElement As HtmlElement) As Point
        Dim idSplit As String()
        Dim srcElementId As String
        Dim x As Integer = 0
        Dim y As Integer = 0

        srcElementId = srcElement.Id
        If srcElementId <> "" Then
            idSplit = srcElementId.Split("_")
            x = Convert.ToInt32(idSplit(1))
            y = Convert.ToInt32(idSplit(2))
            Return New Point(x, y)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Swaps two tiles' content while each tile object keeps its element and container. First, a
    ''' lowercase letter on either tile is set back to ? with the value letterValue gives for ?.
    ''' Then the inner HTML of each tile's first TD, the letter, the value and that TD's style are
    ''' exchanged.
    ''' </summary>
    Sub Tiles_exchange(ByRef srcElement As Ttile, ByRef selectedElement As Ttile)
        Dim tileLetter As Char
        Dim tileValue As Integer
        Dim sourceHTML As String

        If srcElement IsNot Nothing Then
            If Char.IsLower(srcElement.letter) Then
                srcElement.setLetter("?", letterValue("?"))
            End If
        End If

        If selectedElement IsNot Nothing Then
            If Char.IsLower(selectedElement.letter) Then
                selectedElement.setLetter("?", letterValue("?"))
            End If
        End If

        ' sourceHTML holds the first tile's side while the swap runs; the same variable is reused
        ' for the style swap below.
        sourceHTML = srcElement.element.GetElementsByTagName("TD")(0).InnerHtml
        srcElement.element.GetElementsByTagName("TD")(0).InnerHtml = selectedElement.element.GetElementsByTagName("TD")(0).InnerHtml
        selectedElement.element.GetElementsByTagName("TD")(0).InnerHtml = sourceHTML

        'change the srcElement Tile and Value Tile with selectedElement tile letter and value
        tileLetter = srcElement.letter
        srcElement.letter = selectedElement.letter
        selectedElement.letter = tileLetter

        tileValue = srcElement.value
        srcElement.value = selectedElement.value
        selectedElement.value = tileValue

        'Exange the elements style:
        sourceHTML = srcElement.element.GetElementsByTagName("TD")(0).Style
        srcElement.element.GetElementsByTagName("TD")(0).Style = selectedElement.element.GetElementsByTagName("TD")(0).Style
        selectedElement.element.GetElementsByTagName("TD")(0).Style = sourceHTML

    End Sub

    Sub boardCell_TileDragDrop(ByRef destCell As Object, ByRef srcTile As Ttile)

        'With this procedure all the operations triggered afther the Drag/Drop Tile events takes place: 
        '- the element on witch is dragged is movet to the new cell (the html content)
        '- the srcCell take the Empty-cell html (and not fe contains the srcTIle)
        '- the Src and Dest Tails modify accordingly: they remove Tile of the cellContainer of src, and add the Tile to the  new cell container (dest cell)
        Dim srcGridCell As TGridCell
        Dim srcRackCell As TRackCell
        Dim srcHTML As String
        Dim srcElementId As String
        Dim destGridCell As TGridCell
        Dim destRackCell As TRackCell

        ' The id and outer HTML are captured before the source cell is emptied, because clearing
        ' the source's InnerHtml discards the tile's element. The tile is then rebuilt in the
        ' destination from this copy.
        srcElementId = srcTile.element.Id
        srcHTML = srcTile.element.OuterHtml
        'Empty source cell
        If TypeOf srcTile.containerCell Is TGridCell Then
            'This is a Grid cell
            srcGridCell = CType(srcTile.containerCell, TGridCell)
            srcGridCell.element.InnerHtml = srcGridCell.emptyText
            srcGridCell.containedTile = Nothing
        ElseIf TypeOf srcTile.containerCell Is TRackCell Then
            'This is a Rack cell
            srcRackCell = CType(srcTile.containerCell, TRackCell)
            srcRackCell.element.InnerHtml = srcRackCell.emptyText
            srcRackCell.containedTile = Nothing
        End If

        'the destering cell will take the HTML (same as the Tile HTML but with the tile style and content ...)
        If TypeOf destCell Is TGridCell Then
            'This is a Grid cell
            destGridCell = CType(destCell, TGridCell)
            destGridCell.element.InnerHtml = srcHTML
        ElseIf TypeOf destCell Is TRackCell Then
            'This is a Rack cell
            destRackCell = CType(destCell, TRackCell)
            destRackCell.element.InnerHtml = srcHTML
        End If

        'in both ways (from grid to rack, rack to grid and rack to rack etc.), set the Tile container to the destination cell
        srcTile.element = Me._document.GetElementById(srcElementId)
        If TypeOf destCell Is TGridCell Then
            'This is a Grid cell
            destGridCell = CType(destCell, TGridCell)
            srcTile.containerCell = destGridCell
            destGridCell.containedTile = srcTile
        ElseIf TypeOf destCell Is TRackCell Then
            'This is a Rack cell
            destRackCell = CType(destCell, TRackCell)
            srcTile.containerCell = destRackCell
            destRackCell.containedTile = srcTile
        End If

    End Sub

    ''' <summary>
    ''' A tile whose letter is lowercase is set back to ? before it lands on the grid; the move
    ''' itself is shared with rack drops.
    ''' </summary>
    Sub gridCell_TileDragDrop(ByRef destElement As TGridCell, ByRef srcElement As Ttile)

        If srcElement IsNot Nothing Then
            If Char.IsLower(srcElement.letter) Then
                srcElement.setLetter("?", letterValue("?"))
            End If
        End If

        boardCell_TileDragDrop(destElement, srcElement)

    End Sub

    ''' <summary>
    ''' Same lowercase reset as for grid drops; Tiles_backInRack routes every returning tile through
    ''' here.
    ''' </summary>
    Sub rackCell_TileDragDrop(ByRef destElement As TRackCell, ByRef srcElement As Ttile)


        If srcElement IsNot Nothing Then
            If Char.IsLower(srcElement.letter) Then
                srcElement.setLetter("?", letterValue("?"))
            End If
        End If

        boardCell_TileDragDrop(destElement, srcElement)


    End Sub

    ''' <summary>
    ''' Sizes the floating tile like the dragged one and places it so the pointer sits a third of
    ''' the way into it. For a 30 × 30 tile at pointer (200, 150), left is 190 and top 140.
    ''' </summary>
    Sub tempTile_move(srcElement As Ttile, posX As Integer, posY As Integer)

        With Me.tempTileStyle
            .height = srcElement.element.OffsetRectangle.Height
            .width = srcElement.element.OffsetRectangle.Width
            .position = "absolute"
            .left = posX - CInt(.width / 3)
            .top = posY - CInt(.height / 3)
            .textAlign = "center"
            .cursor = "hand"
            .fontsize = Me._gridCellStyle.fontsize
        End With

        Try
            document.GetElementById("tmp_tile").InnerHtml = srcElement.element.InnerHtml
            ' Content and style are rewritten on every move, adding a light border. Failures are
            ' logged in red to the game history rather than raised.
            document.GetElementById("tmp_tile").Style = tempTileStyle.toHTML & ";border:'#ccfbcc 1 solid';"
        Catch ex As Exception
            GameHistory_addMessage("Err:" & ex.Message & vbNewLine, Color.Red, "")
        End Try

    End Sub

    ''' <summary>
    ''' Collapses the floating tile to zero size at the top-left and empties it; Draw calls it right
    ''' after creating the div.
    ''' </summary>
    Public Sub tempTile_Hide()

        With Me.tempTileStyle
            .height = 0
            .width = 0
            .position = "absolute"
            .left = 0
            .top = 0
        End With

        Try
            document.GetElementById("tmp_tile").InnerHtml = ""
            document.GetElementById("tmp_tile").Style = tempTileStyle.toHTML

        Catch ex As Exception
            GameHistory_addMessage("Err:" & ex.Message & vbNewLine, Color.Red, "")
        End Try
    End Sub

    ''' <summary>
    ''' MediumSeaGreen maps to #47B86B, the default plain colour, and the new colour is stored in
    ''' both cellColors and the live palette.
    ''' </summary>
    Sub setGridColor(newColor As Color, bonus As bonusEnum)
        If newColor = Color.MediumSeaGreen Then
            newColor = ColorTranslator.FromHtml("#47B86B")
        End If

        Me.cellColors.NONE = newColor
        Me._gridCellColors.NONE = newColor

        For x = 0 To 14

            For y = 0 To 14

                ' Only empty squares with no bonus (letter and word value 1) are recoloured; bonus
                ' squares and lettered squares keep their colour.
                If grid(x, y).letter = " "c And grid(x, y).letterValue = 1 And grid(x, y).wordValue = 1 Then
                    grid(x, y).bgcolor = Me._gridCellColors.NONE
                End If
            Next
        Next

    End Sub


    ''' <summary>
    ''' SeaGreen maps to #17A03B, the default line colour. Every grid element's inline style is
    ''' rebuilt from its cellStyle plus one declaration per enabled border, all in the new colour,
    ''' so Draw must have bound the elements. Rack cells are not touched.
    ''' </summary>
    Sub setGridBorderColor(newColor As Color)

        If newColor = Color.SeaGreen Then
            newColor = ColorTranslator.FromHtml("#17A03B")
        End If

        Me.cellLineStyle.bordercolor = newColor
        Me.lineStyle.bordercolor = newColor

        For x = 0 To 14
            For y = 0 To 14
                Dim cellStyle As objectStyle = grid(x, y).cellStyle
                Dim behindStyle As String = ""

                If grid(x, y).hasLeftBorder Then
                    behindStyle &= "BORDER-LEFT: " & lineStyle.ToString & ";"
                End If
                If grid(x, y).hasBottomBorder Then
                    behindStyle &= "BORDER-BOTTOM: " & lineStyle.ToString & ";"
                End If
                If grid(x, y).hasTopBorder Then
                    behindStyle &= "BORDER-TOP: " & lineStyle.ToString & ";"
                End If
                If grid(x, y).hasRightBorder Then
                    behindStyle &= "BORDER-RIGHT: " & lineStyle.ToString & ";"
                End If

                grid(x, y).element.Style = cellStyle.toHTML & behindStyle & ";"

            Next
        Next

    End Sub

    Sub setGridTextFamily(newfontFamily As FontFamily)

        For x = 0 To 14
            For y = 0 To 14
                ' Stores the family on each of the 225 squares; the setter below does the same for
                ' font size.
                grid(x, y).textFamily = newfontFamily
            Next
        Next

    End Sub

    Sub setGridTextFontSize(newfontSize As Integer)

        For x = 0 To 14
            For y = 0 To 14
                grid(x, y).textFontSize = newfontSize
            Next
        Next

    End Sub

    Sub setDefaultGridColor()

        ' Restores the plain colour and line colour from the defaults set in default_init.
        setGridColor(Me.defaultCellColors.NONE, bonusEnum.NONE)
        setGridBorderColor(Me.defaultLineStyle.bordercolor)

    End Sub

    'Transform the cells witch contains the tiles to a Move, with word equivalent on the grid
    Function grid_getUserMove() As Tmove

        ' movePosition 7 names the centre square (7, 7) of the 0 to 14 grid, which the first word
        ' must cover.
        Dim movePosition As Integer = 7
        Dim tileCount As Integer = 0
        Dim beginCell As TGridCell = Nothing
        Dim boardWordModifier As Integer = 1
        Dim x As Integer
        Dim crossLetterValue As Integer
        Dim temp_letters As String
        Dim y As Integer
        Dim crossIndex As Integer
        Dim crossWordPoint As Integer
        Dim isLinked As Boolean = False
        Dim BingoPoint As Integer = 0
        Dim movePointing As Boolean
        Dim userMove As Tmove

        userMove = New Tmove
        userMove.word = ""
        userMove.orientation = Nothing
        userMove.err = TmoveErrorEnum.ERR_NONE
        userMove.point = 0

        'First:
        'verify if the move is continus
        For x = 0 To 14
            For y = 0 To 14
                ' Squares holding a containedTile are the tiles placed now. The row-major scan
                ' makes beginCell the upper-left-most one. The second tile fixes the orientation
                ' (same row x gives H, same column y gives V), and any later tile off that line
                ' returns ERR_NOT_CONTINUE. Gaps between tiles are caught later by the tileCount
                ' test.
                If grid(x, y).containedTile IsNot Nothing Then
                    tileCount += 1
                    If beginCell Is Nothing Then
                        'start cell of sequence
                        beginCell = grid(x, y)
                    Else
                        Select Case userMove.orientation
                            Case Nothing
                                If beginCell.x = x Then
                                    userMove.orientation = "H"c
                                ElseIf beginCell.y = y Then
                                    userMove.orientation = "V"c

                                Else
                                    'ERREUR! the user tryed to place a Tile not aligned with the desired word
                                    userMove.err = TmoveErrorEnum.ERR_NOT_CONTINUE
                                    Return userMove
                                End If
                            Case "H"c
                                If beginCell.x <> x Then
                                    'ERREUR! the user tryed to place a Tile not aligned with the desired word
                                    userMove.err = TmoveErrorEnum.ERR_NOT_CONTINUE
                                    Return userMove
                                End If
                            Case "V"c
                                If beginCell.y <> y Then
                                    'ERREUR! the user tryed to place a Tile not aligned with the desired word
                                    userMove.err = TmoveErrorEnum.ERR_NOT_CONTINUE
                                    Return userMove
                                End If
                        End Select
                    End If
                End If
            Next
        Next

        'No tile found: error:
        If tileCount = 0 Then
            'Error: no tile to validate:
            userMove.err = TmoveErrorEnum.ERR_NO_TILES_FOUND
            Return userMove
        ElseIf tileCount = 1 Then
            'Search orientation: if the tile has an adjacent used cell, take that orientation

            x = beginCell.x
            y = beginCell.y

            ' A single tile takes H when a used square lies left or right of it, else V when one
            ' lies above or below; horizontal wins when both exist. With no used neighbour the
            ' orientation stays unset, neither walk below runs, tileCount stays 1 and the move
            ' ends with ERR_NOT_CONTINUE.
            If y - 1 >= 0 AndAlso grid(x, y - 1).isused Then
                userMove.orientation = "H"c
            ElseIf y + 1 < 15 AndAlso grid(x, y + 1).isused Then
                userMove.orientation = "H"c
            ElseIf x - 1 >= 0 AndAlso grid(x - 1, y).isused Then
                userMove.orientation = "V"c
            ElseIf x + 1 < 15 AndAlso grid(x + 1, y).isused Then
                userMove.orientation = "V"c
            End If
        End If

        ' Placing seven tiles adds a flat 50 after the word multiplier, so the bonus is never
        ' doubled or tripled.
        If tileCount = 7 Then
            'Bingo bonus
            BingoPoint += 50
        End If

        ' Starting from the first placed tile, the start steps back over used squares so the word
        ' includes existing letters before it: leftward along the row for H, upward for V.
        userMove.x = beginCell.x
        userMove.y = beginCell.y


        If userMove.orientation = "H" Then
            'search backward letters
            While (userMove.y - 1 >= 0) AndAlso grid(userMove.x, userMove.y - 1).isused
                userMove.y -= 1
            End While

        ElseIf userMove.orientation = "V"c Then
            'search upward letters
            While (userMove.x - 1 >= 0) AndAlso grid(userMove.x - 1, userMove.y).isused
                userMove.x -= 1
            End While
        End If


        'Start parsing letters from (at this point) the begining cell from the orientation:
        crossWordPoint = 0
        ' Walks the word from its start until the first empty square or the edge. tileCount drops
        ' once per placed tile met, so a gap between placed tiles leaves it above zero.
        If userMove.orientation = "H"c Then
            x = userMove.x
            y = userMove.y
            While y <= 14
                If grid(x, y).containedTile IsNot Nothing Then
                    'this is a new Tyle, check for crossword
                    userMove.word &= grid(x, y).containedTile.letter
                    tileCount -= 1
                    ' Placed tiles score letter value times the square's letter bonus and multiply
                    ' boardWordModifier by its word bonus; existing letters add face value only.
                    ' Example: letters worth 1 and 4 on a double-letter square and a triple-word
                    ' square, beside an existing 2, give 2 + 4 + 2 = 8 with modifier 3.
                    userMove.point += letterValue(grid(x, y).containedTile.letter) * boardLetterValue(x, y)

                    'update the word modifier for Mot Compte Double or Triple
                    boardWordModifier *= boardWordValue(x, y)

                    'search cross word forward:
                    crossIndex = x + 1
                    ' The cross run through this tile is read downward, then upward; temp_letters
                    ' is used only for its length. Existing cross letters add face value, and the
                    ' placed letter adds its bonus-adjusted value only when a cross word exists.
                    ' The sum is then multiplied by the square's word bonus. Example: a 2 on a
                    ' double-word square between a 1 and a 3 gives (1 + 3 + 2) × 2 = 12; with no
                    ' neighbours it gives 0.
                    crossLetterValue = 0
                    temp_letters = ""
                    While crossIndex < 15 AndAlso grid(crossIndex, y).isused
                        temp_letters &= grid(crossIndex, y).letter
                        crossLetterValue += letterValue(grid(crossIndex, y).letter)
                        crossIndex += 1
                    End While

                    temp_letters &= grid(x, y).containedTile.letter

                    'search cross word backward:
                    crossIndex = x - 1

                    While crossIndex >= 0 AndAlso grid(crossIndex, y).isused
                        temp_letters &= grid(crossIndex, y).letter
                        crossLetterValue += letterValue(grid(crossIndex, y).letter)
                        crossIndex -= 1
                    End While

                    If temp_letters.Length > 1 Then
                        crossLetterValue += letterValue(grid(x, y).containedTile.letter) * boardLetterValue(x, y)
                    End If

                    crossLetterValue *= boardWordValue(x, y)
                    crossWordPoint += crossLetterValue

                    'the move is linked if the placed tile touches a used cell
                    If x - 1 >= 0 AndAlso grid(x - 1, y).isused Then
                        isLinked = True
                    End If
                    If x + 1 < 15 AndAlso grid(x + 1, y).isused Then
                        isLinked = True
                    End If
                    If y - 1 >= 0 AndAlso grid(x, y - 1).isused Then
                        isLinked = True
                    End If
                    If y + 1 < 15 AndAlso grid(x, y + 1).isused Then
                        isLinked = True
                    End If
                    ' Records whether a placed tile covers the centre square.
                    If x = movePosition And y = movePosition Then
                        movePointing = True
                    End If

                ElseIf grid(x, y).isused Then
                    'If the gridCell is used (and dosn't belongs to the move), simply add the letter
                    userMove.word &= grid(x, y).letter
                    userMove.point += letterValue(grid(x, y).letter)
                Else
                    'Finish the orientation point and work
                    Exit While

                End If
                y += 1
            End While

        ElseIf userMove.orientation = "V"c Then
            ' Same walk for V: the word runs down the column by x, and cross words run along the
            ' row by y.
            y = userMove.y
            x = userMove.x
            While x <= 14
                If grid(x, y).containedTile IsNot Nothing Then
                    userMove.word &= grid(x, y).containedTile.letter
                    tileCount -= 1
                    userMove.point += letterValue(grid(x, y).containedTile.letter) * boardLetterValue(x, y)
                    boardWordModifier *= boardWordValue(x, y)

                    'search cross word forward:
                    crossIndex = y + 1
                    crossLetterValue = 0
                    temp_letters = ""
                    While crossIndex < 15 AndAlso grid(x, crossIndex).isused
                        temp_letters &= grid(x, crossIndex).letter
                        crossLetterValue += letterValue(grid(x, crossIndex).letter)
                        crossIndex += 1
                    End While
                    temp_letters &= grid(x, y).containedTile.letter

                    'search cross word backward:
                    crossIndex = y - 1
                    While crossIndex >= 0 AndAlso grid(x, crossIndex).isused
                        temp_letters &= grid(x, crossIndex).letter
                        crossLetterValue += letterValue(grid(x, crossIndex).letter)
                        crossIndex -= 1
                    End While

                    If temp_letters.Length > 1 Then
                        crossLetterValue += letterValue(grid(x, y).containedTile.letter) * boardLetterValue(x, y)
                    End If

                    crossLetterValue *= boardWordValue(x, y)
                    crossWordPoint += crossLetterValue

                    'the move is linked if the placed tile touches a used cell
                    If x - 1 >= 0 AndAlso grid(x - 1, y).isused Then
                        isLinked = True
                    End If
                    If x + 1 < 15 AndAlso grid(x + 1, y).isused Then
                        isLinked = True
                    End If
                    If y - 1 >= 0 AndAlso grid(x, y - 1).isused Then
                        isLinked = True
                    End If
                    If y + 1 < 15 AndAlso grid(x, y + 1).isused Then
                        isLinked = True
                    End If
                    If x = movePosition And y = movePosition Then
                        movePointing = True
                    End If
                ElseIf grid(x, y).isused Then
                    userMove.word &= grid(x, y).letter
                    userMove.point += letterValue(grid(x, y).letter)
                Else
                    Exit While
                End If
                x += 1

            End While

        End If

        'Verify that no placed tile is left outside of the word:
        If tileCount <> 0 Then
            'invalid move
            userMove.err = TmoveErrorEnum.ERR_NOT_CONTINUE
            Return userMove
        End If

        'First move (word starts from the middle):
        If grid(movePosition, movePosition).isused = False Then
            ' While the centre square is not used, the word must cover it; a covering move skips
            ' the link test through evalTotalPoint. Otherwise the move fails with point reset to
            ' 0.
            If movePointing = True Then
                GoTo evalTotalPoint
            End If
            userMove.err = TmoveErrorEnum.ERR_SHOULD_START_MIDDLE

            userMove.point = 0
            Return userMove
        End If

        ' Later moves must touch a used square; on failure point keeps the partial sum computed
        ' above.
        If isLinked = False Then
            userMove.err = TmoveErrorEnum.ERR_NOT_LINKED
            Return userMove
        End If

' Total is the main-word letters times the product of word bonuses, plus cross words, plus bingo.
' For example, 8 with modifier 3, cross points 12 and a seven-tile play give 8 × 3 + 12 + 50 = 86.
' Only placement is checked here, not whether the word is valid.
evalTotalPoint:

        'eval total Point
        userMove.point = (userMove.point * boardWordModifier) + crossWordPoint + BingoPoint

        'OK: move accepted or to be checked
        Return userMove

    End Function


    ''' <summary>
    ''' Grows a move along its orientation over used squares. m.x and m.y must mark the first
    ''' letter, since the forward walk starts at that position plus the word length. Forward letters
    ''' are appended; backward letters are prepended, with the start moved back one square each.
    ''' Every added letter adds its face value to m.point. Example: H at (4, 5) with three letters,
    ''' and used squares at (4, 8) and (4, 4), ends as five letters starting at (4, 4).
    ''' </summary>
    Sub grid_extendMove(ByRef m As Tmove)
        Dim x As Integer
        Dim y As Integer
        If m.orientation = "H" Then
            x = m.x
            y = m.y + m.word.Length
            While y < 15
                'loop forword the word
                If grid(x, y).isused = False Then
                    Exit While
                Else
                    m.word &= grid(x, y).letter
                    m.point += letterValue(grid(x, y).letter)
                    y += 1
                End If

            End While
            'search backward
            y = m.y - 1

            While y >= 0 AndAlso grid(x, y).isused
                'loop backword the word
                m.word = grid(x, y).letter & m.word
                m.point += letterValue(grid(x, y).letter)
                y -= 1
                m.y -= 1
            End While
        ElseIf m.orientation = "V"c Then
            x = m.x + m.word.Length
            y = m.y
            While x < 15
                'loop forword the word
                If grid(x, y).isused = False Then
                    Exit While
                Else
                    m.word &= grid(x, y).letter
                    m.point += letterValue(grid(x, y).letter)
                    x += 1
                End If

            End While

            'search backward
            x = m.x - 1

            While x >= 0 AndAlso grid(x, y).isused
                'loop backword the word
                m.word = grid(x, y).letter & m.word
                m.point += letterValue(grid(x, y).letter)
                x -= 1
                m.x -= 1
            End While
        End If
    End Sub

    Function EvalMove(ByRef m As Tmove) As Integer

        ' Extends m in place; m.point is then set to 0 and the function returns 0 (Nothing as
        ' Integer), while m.word, m.x and m.y keep the extension.
        grid_extendMove(m)

        m.point = 0
        Return Nothing
    End Function

    Sub Tiles_backInRack(Optional resetMovedTile As Boolean = False)
        'put the moved tiles back in the rack and set the board cells to the empty content:
        For tile_row = 0 To 6
            ' Each tile on the grid goes to the lowest-numbered empty rack cell through
            ' rackCell_TileDragDrop, so the markup, the lowercase reset and both container links
            ' are updated; resetMovedTile calls reset() first. A tile with no empty rack cell left
            ' stays where it is.
            If TypeOf tiles(tile_row).containerCell Is TGridCell Then
                'add back to the first free rack cell
                For rack_col = 0 To 6
                    If rack(rack_col).containedTile Is Nothing Then
                        If resetMovedTile Then
                            tiles(tile_row).reset()
                        End If
                        rackCell_TileDragDrop(rack(rack_col), tiles(tile_row))
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Sub Tiles_reset()
        ' Calls reset() on tiles 0 to 6 without moving them.
        For tile_row = 0 To 6
            tiles(tile_row).reset()
        Next
    End Sub

    'NOT TO BE USED!
    Sub grid_setLetter(ByRef gc As TGridCell, newLetter As Char, newValue As Integer)

        ' Acts only when the letter changes. The square is marked used and switched to the MOVE
        ' colour if it showed the plain colour, and its element is restyled from styleToHTML.
        If gc.letter <> newLetter Then
            gc.setLetter(newLetter, newValue)

            gc.isused = True
            If gc.bgcolor = _gridCellColors.NONE Then
                gc.bgcolor = _gridCellColors.MOVE
            End If

            gc.element.Style = gc.styleToHTML
        End If


    End Sub

    Sub grid_FixAllLetter()
        ' Turns every square that shows the MOVE colour or holds a non-space letter to the POSE
        ' colour, skipping squares already POSE. GridFixed then blocks further runs until other
        ' code clears it.
        If GridFixed = False Then
            For x = 0 To 14
                For y = 0 To 14
                    If grid(x, y).bgcolor <> _gridCellColors.POSE Then
                        If grid(x, y).bgcolor = _gridCellColors.MOVE Or grid(x, y).letter <> " " Then
                            grid(x, y).bgcolor = _gridCellColors.POSE
                        End If
                    End If
                Next
            Next
            GridFixed = True
        End If
    End Sub

    Sub Tiles_removeFromContainer()
        ' Detaches tiles 0 to 6 from whatever grid or rack cell holds them.
        For col = 0 To 6
            tiles(col).removeFromContainer()
        Next
    End Sub

    Sub Tiles_createHandleInRack()
        Dim tileElementId As String

        'remove from container: grid or rack:
        Tiles_removeFromContainer()

        For col = 0 To 6
            ' Tile n is written into rack cell n, replacing whatever that cell held.
            rack(col).element.InnerHtml = tiles(col).toHTML
        Next

        For col = 0 To 6
            ' Elements are looked up after all seven cells are written; the id tile_n has to match
            ' what Ttile.toHTML writes for tile n.
            tileElementId = "tile_" & col.ToString
            tiles(col).element = Me._document.GetElementById(tileElementId)
        Next

        For col = 0 To 6
            ' Both sides of the link are set, so drag code can go from a tile to its cell and
            ' back.
            rack(col).containedTile = tiles(col)
            tiles(col).containerCell = rack(col)
        Next
    End Sub

    Sub Tiles_setTextFamily(ByVal afontFamily As FontFamily)

        For col = 0 To 6
            tiles(col).setTextFamily(afontFamily)
        Next

    End Sub

    Function Tiles_getFontFamily() As FontFamily
        ' Tile 0 stands for all tiles, since the setters apply one value to tiles 0 to 6; the
        ' font-size getter below reads tile 0 the same way.
        Return tiles(0).tileStyle.fontfamily
    End Function

    Sub Tiles_setTextFontSize(afontSize As Integer)


        For col = 0 To 6
            tiles(col).setTextFontSize(afontSize)
        Next

    End Sub

    Function Tiles_getFontFontSize() As Integer
        Return tiles(0).tileStyle.fontsize
    End Function

    Sub grid_deselectAll()

        For row = 0 To 14
            For col = 0 To 14
                ' Clears selection on every square and puts its selected orientation back to V;
                ' unselected squares keep their orientation.
                If grid(row, col).selected Then
                    grid(row, col).selected = False
                    grid(row, col).selected_orientation = "V"c
                End If
            Next
        Next

    End Sub

    Sub grid_resize()
        Dim row As Integer
        Dim col As Integer
        Dim _size As Size

        ' Grid squares take the full template size; tiles and rack cells, in the two methods
        ' below, get one pixel less in each dimension.
        _size = New Size(gridCellStyle.width, gridCellStyle.height)

        For row = 0 To 14
            For col = 0 To 14
                grid(row, col).cellSize = _size
            Next
        Next

    End Sub

    Sub tiles_resize()
        Dim row As Integer
        Dim ts As Size

        ts = New Size(gridCellStyle.width - 1, gridCellStyle.height - 1)

        For row = 0 To 6
            tiles(row).cellSize = ts
        Next

    End Sub

    Sub rack_resize()
        Dim row As Integer
        Dim rs As Size

        rs = New Size(gridCellStyle.width - 1, gridCellStyle.height - 1)

        For row = 0 To 6
            rack(row).cellSize = rs
        Next

    End Sub

    Function board_min_width() As Integer
        ' BOARD_WIDTH_MIN is a Double, so the return rounds it to Integer; its values, 410 or 422,
        ' are whole.
        Return Me.BOARD_WIDTH_MIN
    End Function

    Function board_min_height() As Integer
        Return Me.BOARD_HEIGHT_MIN
    End Function

End Class
