' Shows a tile rack inside a WebBrowser control and lets the user drag the tiles to pick which
' ones to exchange. Loading the form navigates to a blank page, and its DocumentCompleted event
' runs init. init builds the board, sizes the controls and attaches the mouse handlers to the HTML
' document. Mouse down stores the tile under the pointer in selectedTile, mouse move drags a
' temporary copy of it, and mouse up drops it on a free cell or swaps it with another tile.
' btnChange collects the chosen letters and passes them to frmMain1.Exchange. The form is only
' hidden, never closed, so the same board is reused the next time it is shown.
Option Compare Text
Public Class frmExchange
    ''' <summary>
    ''' Created in init, so it is Nothing until the blank page has finished loading.
    ''' </summary>
    Public board As TboardExchange
    ''' <summary>
    ''' Holds the tile picked up on mouse down until mouse up drops it or mouse move sees no button
    ''' held.
    ''' </summary>
    Public selectedTile As Ttile

    Public cellWidth As Integer = 26
    Public cellHeight As Integer = 24
    ''' <summary>
    ''' Set after the first init, so showing the hidden form again does not reattach handlers or
    ''' rebuild the board.
    ''' </summary>
    Public loaded As Boolean = False

    Private Sub frmExchange_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Not (loaded) Then
            AddHandler WbBoard.DocumentCompleted, AddressOf WbBoard_DocumentCompleted
            WbBoard.Navigate("about:blank")
        End If
    End Sub

    Sub init()
        Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height

        '##set geometry###################

        board = New TboardExchange

        ' The board draws into the WebBrowser's HTML document, so it must be assigned before the
        ' style update and the Draw call.
        board.document = WbBoard.Document
        board.gridCellStyle.height = cellHeight
        board.gridCellStyle.width = cellWidth
        board.documentStyle_update()
        board.Draw()

        ' Example: with 26 by 24 cells, the browser is 26*10+50 = 310 pixels wide and 24*7+50 =
        ' 218 pixels high.
        WbBoard.Width = board.gridCellStyle.width * 10 + 50
        WbBoard.Height = board.gridCellStyle.height * 7 + 50

        ' The form height adds the browser, the button row and a margin, so the buttons sit below
        ' the board.
        Me.Height = WbBoard.Top + WbBoard.Height + btnChange.Height + 70
        Me.Width = WbBoard.Width + 20

        TLPanel1.Width = WbBoard.Width
        TLPanel1.Left = WbBoard.Left

        WbBoard.ScrollBarsEnabled = False

        ' Handlers are attached to the document object that init assigned, which only exists after
        ' DocumentCompleted.
        AddHandler board.document.MouseDown, AddressOf Me.board_mouseDown
        AddHandler board.document.MouseUp, AddressOf Me.board_mouseUp
        AddHandler board.document.MouseMove, AddressOf Me.board_mouseMove
        AddHandler board.document.ContextMenuShowing, AddressOf Me.board_contextMenuShowing
        AddHandler board.document.Click, AddressOf Me.board_mouseClick
        AddHandler board.document.Body.DoubleClick, AddressOf board_mouseDoubleClick

        'display the empty tiles in rack
        board.Tiles_createHandleInRack()

        WbBoard.Visible = True

    End Sub

    Private Sub WbBoard_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        init()
        loaded = True

    End Sub

    Public Sub board_mouseDown(sender As Object, e As System.Windows.Forms.HtmlElementEventArgs)
        ' Setting ReturnValue to False stops the browser's default action, such as text selection,
        ' while dragging.
        e.ReturnValue = False
        board.tempTile_Hide()


        If e.MouseButtonsPressed = System.Windows.Forms.MouseButtons.Left Then
            'left mouse button
            Dim element As Object
            ' Only a left-button press can pick a tile; any other element under the pointer clears
            ' the selection.
            element = board.getBoardElementFromPoint(e.MousePosition)
            If element Is Nothing Then
                'no element under pointer
                selectedTile = Nothing
            Else
                'element under pointer
                If TypeOf element Is Ttile Then
                    selectedTile = CType(element, Ttile)
                Else
                    selectedTile = Nothing
                End If
            End If
        End If

    End Sub

    Public Sub board_mouseUp(sender As Object, e As System.Windows.Forms.HtmlElementEventArgs)
        Dim element As Object
        Dim cell As TGridCell
        Dim rackCell As TRackCell
        Dim i As Integer

        board.tempTile_Hide()

        If selectedTile Is Nothing Then
            Exit Sub
        End If
        ' Tiles lettered "*" (empty slots set by board_addLettersToRack) or blank cannot be
        ' dragged.
        If selectedTile.letter = " "c Or selectedTile.letter = "*"c Then
            selectedTile = Nothing
            Exit Sub
        End If

        element = board.getBoardElementFromPoint(e.MousePosition)

        If TypeOf element Is TGridCell Then
            cell = CType(element, TGridCell)
            ' A grid cell that already holds a letter does not accept the drop.
            If cell.letter <> " "c Then
                Exit Sub
            End If
            If cell.containedTile Is Nothing Then
                'if the droped place is a free cell : drop the tile
                board.gridCell_TileDragDrop(cell, selectedTile)
            Else
                element = cell.containedTile
            End If
        ElseIf TypeOf element Is TRackCell Then
            rackCell = CType(element, TRackCell)
            If rackCell.containedTile Is Nothing Then
                'if the droped place is a free cell : drop the tile
                board.rackCell_TileDragDrop(rackCell, selectedTile)
            Else
                element = rackCell.containedTile
            End If
        ElseIf TypeOf element Is Ttile Then
            'Tile
            If CType(element, Ttile).element.Id <> selectedTile.element.Id Then
                board.Tiles_exchange(CType(element, Ttile), selectedTile)
            End If
        End If
        selectedTile = Nothing


        'display rapell button when at least one tile is in the rack
        For i = 0 To 6
            ' Both buttons are enabled as soon as any of the seven tiles sits in a rack cell with
            ' x below 7.
            If TypeOf board.tiles(i).containerCell Is TRackCell AndAlso CType(board.tiles(i).containerCell, TRackCell).x < 7 Then
                btnRappel.Enabled = True
                btnChange.Enabled = True
                Exit For
            End If
        Next

        ' A For loop that runs to the end leaves i at 7, so i = 7 means no tile passed the test
        ' and both buttons are disabled.
        If i = 7 Then
            btnRappel.Enabled = False
            btnChange.Enabled = False
        End If



    End Sub

    Public Sub board_mouseMove(sender As Object, e As System.Windows.Forms.HtmlElementEventArgs)
        ' A move with no button pressed ends any drag that lost its mouse-up event.
        If e.MouseButtonsPressed = System.Windows.Forms.MouseButtons.None Then
            'no mouse button
            selectedTile = Nothing
            board.tempTile_Hide()
        End If

        e.ReturnValue = False

        If Not (selectedTile Is Nothing) Then
            board.tempTile_move(selectedTile, e.MousePosition.X, e.MousePosition.Y)
        End If


    End Sub

    Public Sub board_mouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        Dim element As HtmlElement
        element = board.document.GetElementFromPoint(e.MousePosition)


        Try
            ' If no element is under the pointer, element is Nothing, and the resulting exception
            ' is swallowed by the Catch.
            Select Case element.Id?.ToUpper
                Case "TDBTNRAPPEL"
                    board.Tiles_backInRack()

            End Select

        Catch ex As Exception
            'nothing
        End Try

    End Sub

    Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click
        Dim s As String = ""
        For i As Integer = 0 To 6
            ' Uses the same test as board_mouseUp. Example: tiles A, B, C in qualifying rack cells
            ' give s = "ABC".
            If TypeOf board.tiles(i).containerCell Is TRackCell AndAlso CType(board.tiles(i).containerCell, TRackCell).x < 7 Then
                s = s & board.tiles(i).letter
            End If
        Next
        ' An empty selection just hides the form without calling Exchange.
        If s <> "" Then
            frmMain1.Exchange(s)
        End If
        Me.Hide()
    End Sub

    Public Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Exchange_cancel()
    End Sub

    Public Sub board_mouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        Dim element As HtmlElement = board.document.GetElementFromPoint(e.MousePosition)
        e.ReturnValue = False
    End Sub

    Public Sub board_contextMenuShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        e.ReturnValue = False
    End Sub

    ''' <summary>
    ''' Loads up to seven letters into the tiles in order. Any slot without a letter is taken out of
    ''' its container and marked "*".
    ''' </summary>
    Public Sub board_addLettersToRack(ByVal newTiles As String)
        Dim letters() As Char = newTiles.ToCharArray

        For i As Integer = 0 To 6
            If i < letters.Length Then
                ' Each tile's score comes from letterValue for that letter.
                board.tiles(i).setLetter(letters(i), letterValue(letters(i)))
                letters(i) = "*"c
            Else
                board.tiles(i).removeFromContainer()
                board.tiles(i).letter = "*"c
            End If

        Next

    End Sub

    Private Sub btnRappel_Click(sender As Object, e As EventArgs) Handles btnRappel.Click
        ' After every tile is recalled, none qualify for exchange, so both buttons are disabled
        ' just as board_mouseUp would do.
        board.Tiles_backInRack()
        btnRappel.Enabled = False
        btnChange.Enabled = False
    End Sub


    ''' <summary>
    ''' Cancelling only hides the form and passes nothing to frmMain1.
    ''' </summary>
    Sub Exchange_cancel()
        Me.Hide()
    End Sub

    Private Sub frmExchange_MenuComplete(sender As Object, e As EventArgs) Handles Me.MenuComplete

    End Sub
End Class
