' Builds a dialog for choosing the font family and size of the tiles, and previews each choice
' live on the frmMain1 board, its grid and the frmExchange1 board. The constructor lists the
' usable families, and Load records the board's current family and size before selecting them in
' the combo boxes. Changing a selection pushes it straight to the boards. Apply stores the
' selection per user, Close puts the recorded originals back, and Reset selects the default size
' and the original family. Option Compare Text makes the name comparisons below ignore case.
Option Compare Text

Public Class frmParamTiles
    Dim original_fontFamily_name As String
    Dim original_fontSize As Integer

    Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmbTextFamily.Items.Clear()
        check_async_enum_loaded()

        ' Only families that offer Regular, Bold and Italic are listed, so the tiles can switch
        ' style without a missing-style failure.
        For Each f As FontFamily In fontFamilyEnum
            ' bind the font name
            ' need Regular, Italic and Bold Styles
            If f.IsStyleAvailable(FontStyle.Regular) And
                    f.IsStyleAvailable(FontStyle.Bold) And
                    f.IsStyleAvailable(FontStyle.Italic) Then cmbTextFamily.Items.Add(f.Name)
        Next
    End Sub

    Private Sub frmParamTiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim index As Integer
        Dim family As FontFamily

        ' store original fonts
        family = frmMain1.board.Tiles_getFontFamily
        If family Is Nothing Then
            original_fontFamily_name = Nothing
        Else
            original_fontFamily_name = family.Name
        End If

        ' try to set the family font selected by the user
        For index = 0 To cmbTextFamily.Items.Count - 1
            ' If no listed name matches, including when the board had no family, nothing is
            ' selected. Setting SelectedIndex raises SelectedIndexChanged, which reapplies this
            ' family to the boards.
            If cmbTextFamily.Items.Item(index).ToString = original_fontFamily_name Then
                cmbTextFamily.SelectedIndex = index
                Exit For
            End If
        Next

        ' font size
        ' fill the combobox
        cmbTextFontSize.Items.Clear()
        ' The items are Integers 10 through 24, so a recorded size outside that range leaves the
        ' size box unselected.
        For index = 10 To 24
            cmbTextFontSize.Items.Add(index)
        Next

        ' SAVE THE ORIGINAL SIZE
        original_fontSize = frmMain1.board.Tiles_getFontFontSize()


        ' select the item of the original size
        For index = 0 To cmbTextFontSize.Items.Count - 1
            ' Matching is done on text, so an original size of 12 matches the item "12" at index
            ' 2.
            If cmbTextFontSize.Items.Item(index).ToString = original_fontSize.ToString Then
                cmbTextFontSize.SelectedIndex = index
                Exit For
            End If
        Next
    End Sub

    Private Sub cmbTextFamily_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbTextFamily.DrawItem
        e.DrawBackground()
        e.DrawFocusRectangle()

        ' Index is negative when there is no item to draw, so only the background and focus are
        ' painted.
        If e.Index < 0 Then Return
        Dim cb As ComboBox = CType(sender, ComboBox)
        Dim originalFontName As String = cb.Items(e.Index).ToString

        Dim rekt As New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
        Dim textBrush As System.Drawing.Brush = Brushes.White

        e.DrawBackground()
        e.DrawFocusRectangle()

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            textBrush = Brushes.White
        Else
            textBrush = Brushes.Black
        End If

        ' Each entry is drawn in its own font at the combo box's size. Using disposes the font
        ' after every draw call.
        Using my_font As New Drawing.Font(originalFontName, cb.Font.Size)
            ' The text is centred vertically with integer division: for Top 40, Height 20 and a
            ' font height of 14, y = (20 - 14) \ 2 + 40 = 43.
            e.Graphics.DrawString(originalFontName, my_font, textBrush, 5, (e.Bounds.Height - my_font.Height) \ 2 + e.Bounds.Top)
        End Using
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If cmbTextFamily.SelectedIndex >= 0 Then
            ' The key adds the user's nick to the name, so each user keeps separate settings. The
            ' boards already show these values from the live preview.
            SaveSetting("Lorriren", Me.Name, "textFamily" + realNick(current_user.name), cmbTextFamily.SelectedItem.ToString)
        End If

        If cmbTextFontSize.SelectedIndex >= 0 Then
            SaveSetting("Lorriren", Me.Name, "textSize" + realNick(current_user.name), cmbTextFontSize.SelectedItem.ToString)
        End If

        ' Closing here keeps the previewed fonts, unlike btnClose, which restores the originals.
        Me.Close()
    End Sub

    Private Sub cmbTextFamily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTextFamily.SelectedIndexChanged
        Dim newFontFamily As FontFamily

        If cmbTextFamily.SelectedIndex < 0 Then Return

        ' The exchange board gets only the tile family, while the main board also updates its
        ' grid.
        newFontFamily = New FontFamily(cmbTextFamily.SelectedItem.ToString())
        Call frmMain1.board.Tiles_setTextFamily(newFontFamily)
        Call frmMain1.board.setGridTextFamily(newFontFamily)

        Call frmExchange1.board.Tiles_setTextFamily(newFontFamily)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim index As Integer
        Dim family As FontFamily

        ' SIZE FIRST
        For index = 0 To cmbTextFontSize.Items.Count - 1
            ' Selecting the default size raises the size handler, which applies it to the boards.
            If cmbTextFontSize.Items.Item(index).ToString = DEFAULT_TILES_FONT_SIZE.ToString Then
                cmbTextFontSize.SelectedIndex = index
                Exit For
            End If
        Next

        ' FAMILY FONT
        For index = 0 To cmbTextFamily.Items.Count - 1
            ' When the original family is found, selecting it lets the family handler apply it, so
            ' the method returns early.
            If cmbTextFamily.Items.Item(index).ToString = original_fontFamily_name Then
                cmbTextFamily.SelectedIndex = index
                Return
            End If
        Next

        family = Nothing
        ' If construction throws, family stays Nothing and Nothing is passed to the boards.
        Try
            family = New FontFamily("Times New Roman")
            If family Is Nothing Then family = New FontFamily("Times")
            If family Is Nothing Then family = New FontFamily("microsoft sans serif")
        Catch ex As Exception

        End Try
        frmMain1.board.Tiles_setTextFamily(family)
        Call frmMain1.board.setGridTextFamily(family)
        Call frmExchange1.board.Tiles_setTextFamily(family)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim family As FontFamily

        ' restore the original family
        If original_fontFamily_name Is Nothing Then
            family = Nothing
        Else
            family = New FontFamily(original_fontFamily_name)
        End If
        ' Puts the recorded family back on all three targets, undoing any preview made while the
        ' dialog was open.
        frmMain1.board.Tiles_setTextFamily(family)
        Call frmMain1.board.setGridTextFamily(family)
        Call frmExchange1.board.Tiles_setTextFamily(family)

        ' SIZE
        frmMain1.board.Tiles_setTextFontSize(original_fontSize)
        frmMain1.board.setGridTextFontSize(original_fontSize)
        frmExchange1.board.Tiles_setTextFontSize(original_fontSize)

        Me.Close()
    End Sub

    Private Sub cmbTextFontSize_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTextFontSize.KeyPress
        ' Typed keys are discarded, so a size can only be picked from the list, and CInt below
        ' always gets one of the listed numbers.
        e.Handled = True
    End Sub

    Private Sub cmbTextFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTextFontSize.SelectedIndexChanged
        Dim fontSize As Integer

        If cmbTextFontSize.SelectedIndex < 0 Then Return

        ' The selected item's text, such as "14", becomes 14 before it is sent to the tiles and
        ' the grid.
        fontSize = CInt(cmbTextFontSize.SelectedItem.ToString())
        Call frmMain1.board.Tiles_setTextFontSize(fontSize)
        Call frmMain1.board.setGridTextFontSize(fontSize)
        frmExchange1.board.Tiles_setTextFontSize(fontSize)
    End Sub
End Class
