Imports System.Reflection

''' <summary>
''' The program's pages in its WebBrowser controls, shown by the browser stand-in
''' (stubs/WebBrowserEngine, loaded with MONO_BROWSER_ENGINE=webkit).
''' </summary>
Public Class BrowserTests

    ''' <summary>The mouse on the page, as the X server sends it to the view inside the WebBrowser.</summary>
    Private Shared Sub mouse(ByVal wb As WebBrowser, ByVal what As String, ByVal p As Point, ByVal buttons As MouseButtons)
        Dim view As Control = wb.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "View")
        GetType(Control).GetMethod(what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(view, New Object() {New MouseEventArgs(buttons, 1, p.X, p.Y, 0)})
    End Sub

    ''' <summary>The middle of an element, in the coordinates of the visible part of the page.</summary>
    Private Shared Function middle(ByVal e As HtmlElement) As Point
        Dim r As Rectangle = e.OffsetRectangle
        Return New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2 - e.Document.Body.ScrollTop)
    End Function

    <Fact>
    Public Sub Chat_message_is_added_and_scrolled_into_view()
        Using f As New Form With {.Size = New Size(400, 300)}
            Dim page As New ChannelTabPage()
            Dim tabs As New TabControl With {.Dock = DockStyle.Fill}
            tabs.TabPages.Add(page)
            f.Controls.Add(tabs)
            f.Show()
            For i = 1 To 30
                page.addHTML("<font color=""#000000"">ligne " & i & "</font><br>")
            Next
            page.addHTML("<span id=msg class=pseudo>bob</span> : Bonjour à tous<br>")

            Dim doc = page.wbMessage.Document
            Dim msg = doc.GetElementById("msg")
            Assert.Equal("bob", msg.InnerText)
            Assert.True(doc.Body.ScrollTop > 0)
            Assert.Equal("msg", doc.GetElementFromPoint(middle(msg)).Id)
            ' a message taller than the 75 pixels of slack is scrolled to its end as well
            page.addHTML("Bonjour<br><br><br><br><br><br><br>à tous<br>")
            Assert.Equal(doc.Body.ScrollRectangle.Height, doc.Body.ScrollTop + doc.Body.OffsetRectangle.Height)
        End Using
    End Sub

    <Fact>
    Public Sub Tile_dragged_from_the_rack_lands_on_the_grid_cell()
        Program.Start()
        Dim savedMain = frmMain1
        Dim savedGame = currentGame
        Dim savedName = current_user.name
        Try
            ' a main window of its own, which draws its board when shown
            frmMain1 = New frmMain()
            frmMain1.Show()
            Dim board = frmMain1.board
            ' a duplicate round going on, where the player may always place tiles
            current_user.name = If(savedName, "")
            currentGame = New TGame With {.gameStatus = GameStatusEnum.G_ACTIVE, .gameType = GameTypeEnum.G_DUPLIC,
                .playerList = New List(Of Player) From {New Player With {.name = current_user.name}}}
            board.Tiles_createHandleInRack()
            frmMain1.board_addLettersToRack("ABCDEFG")
            Dim tile = board.tiles(0)
            Dim cell = board.grid(7, 7)

            mouse(frmMain1.wbBoard, "OnMouseDown", middle(tile.element), MouseButtons.Left)
            mouse(frmMain1.wbBoard, "OnMouseMove", middle(cell.element), MouseButtons.Left)
            mouse(frmMain1.wbBoard, "OnMouseUp", middle(cell.element), MouseButtons.Left)

            Assert.Same(tile, cell.containedTile)
            Assert.Same(cell, tile.containerCell)
            Assert.Equal("grid_7_7", tile.element.Parent.Id)
            Assert.Same(tile, board.getBoardElementFromPoint(middle(tile.element)))
        Finally
            If frmMain1 IsNot savedMain Then frmMain1.Dispose()
            frmMain1 = savedMain
            currentGame = savedGame
            current_user.name = savedName
        End Try
    End Sub

    <Fact>
    Public Sub Help_page_is_loaded_in_its_window()
        Program.Start()
        Dim frmHelp = Global.lorriren.My.MyProject.Forms.frmHelp
        frmHelp.Show()
        frmHelp.loadHelp()
        Assert.True(WaitFor(Function() frmHelp.wbHelp.Document IsNot Nothing AndAlso frmHelp.wbHelp.Document.Body IsNot Nothing AndAlso
                                frmHelp.wbHelp.Document.Body.InnerText.Contains("Aide sur lorriren")))
        frmHelp.Hide()
    End Sub

    <Fact>
    Public Sub Letters_typed_on_the_board_go_to_the_page_not_to_the_mnemonics()
        Program.Start()
        Dim view As Control = frmMain1.wbBoard.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "View")
        ' each typed character, as the message loop offers it to the view before dispatching it: none is
        ' taken as a mnemonic of the windows (the menus of MDIParent, É&changer)
        For Each c As Char In "fjuco"
            Assert.False(view.PreProcessMessage(Message.Create(view.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)), c)
        Next
    End Sub

End Class
