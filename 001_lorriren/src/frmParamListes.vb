' Lets the user pick a row background colour, a text colour and a font family for the program's
' lists, previewing each choice live on a grid of random sample rows. The constructor fills the
' three combo boxes from colorEnum and fontFamilyEnum after calling check_async_enum_loaded, and
' Load then styles the grid and adds six sample rows through addRandomRow. The owner-drawn combo
' handlers paint each entry as a preview. The SelectedIndexChanged handlers copy the chosen value
' into the grid's default cell styles. Closing by the user only hides the form, so one instance
' and its state live on between showings.
Imports System.Math, System.Text.RegularExpressions

'***************************************************************************************
'*** Interface de personnalisation des listes du programme
'*** On peut configurer la couleur de fond, du texte, la police, qui seront ensuite 
'*** appliquee aux listes du programme.
'***************************************************************************************

Public Class frmParamListes

    ''' <summary>
    ''' Height in pixels of the last font drawn by cmbTextFamily_DrawItem; Load resets it to zero.
    ''' </summary>
    Dim font_spacing As Single

    Private Sub btnAddLine_Click(sender As Object, e As EventArgs) Handles btnAddLine.Click
        addRandomRow()
    End Sub

    ''' <summary>
    ''' Builds one fake list entry and appends it through gridParaListes_addRows, so the preview
    ''' shows realistic varied rows.
    ''' </summary>
    Public Sub addRandomRow()
        ' Each call creates its own Random, which is why Load pauses between calls.
        Dim r = New Random

        Dim pseudo As String = ""
        Dim i As Integer
        ' Upper bound is exclusive, so PM ranges from 1 to 9998.
        Dim PM As Integer = r.Next(1, 9999)

        ' The upper bound is evaluated once, giving a name of 3 to 14 characters, each a lowercase
        ' letter from a to o (codes 97 to 111).
        For i = 1 To r.Next(3, 15)
            pseudo = pseudo & Chr(r.Next(97, 112))
        Next
        Dim status As String
        ' Even odds between the "Membre" label and an empty privilege cell.
        If r.Next(0, 2) = 0 Then
            status = "Membre"
        Else
            status = ""
        End If
        ' Note is fixed at 100, the fair play mark runs from 1 to 99, and r.Next Mod 2 gives 0 or
        ' 1, where 0 adds the status icon.
        Me.gridParaListes_addRows(pseudo, PM, 100, status, r.Next(1, 100), r.Next Mod 2)
    End Sub

    Private Sub frmParamListes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close by the user is cancelled and the form is only hidden, so the instance keeps its
        ' choices and sample rows for the next Show.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Visible = False
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        Me.cmbRowsBackColor.Items.Clear()
        Me.cmbTextColor.Items.Clear()
        Me.cmbTextFamily.Items.Clear()

        ' The colour and font collections are read right after this call, which must come first.
        Call check_async_enum_loaded()
        For Each col As Color In colorEnum
            ' System colours and Transparent are left out, so both colour lists hold the same
            ' named, visible colours.
            If Not col.IsSystemColor And col <> Color.Transparent Then
                Me.cmbRowsBackColor.Items.Add(col)
                cmbTextColor.Items.Add(col)
            End If
        Next

        For Each fam As FontFamily In fontFamilyEnum
            ' Only families offering regular, bold and italic styles are listed.
            If (fam.IsStyleAvailable(FontStyle.Regular) And fam.IsStyleAvailable(FontStyle.Bold) And fam.IsStyleAvailable(FontStyle.Italic)) Then
                Me.cmbTextFamily.Items.Add(fam.Name)
            End If
        Next
    End Sub

    Private Sub frmParaListes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        font_spacing = 0
        ' One hundredth of the grid width, used to size columns as percentages; a 500 pixel grid
        ' gives w = 5, so column 0 gets 150 and column 5 gets 25.
        Dim w As Double = Me.gridParamListes.Width / 100

        Dim i As Integer

        ' The grid starts with one row, and each added sample row goes after it, so the six
        ' samples land at indexes 1 to 6.
        Me.gridParamListes.RowCount = 1
        Me.gridParamListes.ColumnCount = 6

        With Me.gridParamListes
            .RowsDefaultCellStyle.BackColor = Color.Honeydew
            .AlternatingRowsDefaultCellStyle.BackColor = Color.White
            .MultiSelect = False
            ' Cells can only be changed by code, since the grid is a preview and not an editor.
            .EditMode = DataGridViewEditMode.EditProgrammatically

            With Me.gridParamListes.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Blue
                .ForeColor = Color.Blue
                .Font = New Font(Me.gridParamListes.Font, FontStyle.Bold)
            End With

            With Me.gridParamListes
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = True
                .AllowUserToResizeRows = False

                .Columns(0).Name = "Apercu"
                .Columns(1).Name = "Apercu"
                .Columns(2).Name = "Apercu"
                .Columns(3).Name = "Apercu"
                .Columns(4).Name = "Apercu"
                .Columns(5).Name = " - "

                .RowHeadersVisible = False
            End With

            Me.gridParamListes.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.gridParamListes.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Me.gridParamListes.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' These defaults match the initial combo selections set at the end of Load, Orange
            ' text here and Honeydew rows above.
            Me.gridParamListes.DefaultCellStyle.Font = New Font("verdana", 11)
            Me.gridParamListes.DefaultCellStyle.ForeColor = Color.Orange

            Me.gridParamListes.Columns(0).Width = CInt(30 * w)
            Me.gridParamListes.Columns(5).Width = CInt(5 * w)


            ' Six sample rows; the pause spaces out the Random instances so their time-based seeds
            ' can differ and the rows don't repeat.
            For i = 0 To 5
                Me.addRandomRow()
                Threading.Thread.Sleep(15)
            Next

            ' Selecting these raises the SelectedIndexChanged handlers, which write the same
            ' colours back into the grid styles.
            Me.cmbRowsBackColor.SelectedItem = Color.Honeydew
            Me.cmbTextColor.SelectedItem = Color.Orange
        End With
    End Sub

    ''' <summary>
    ''' Grows the grid by one row and fills its six cells; row is the index of that new last row.
    ''' </summary>
    Private Sub gridParaListes_addRows(pseudo As String, PM As Integer, note As Integer, privilege As String, fairPlayMark As Integer, playingStatus As Integer)
        Dim row As Integer
        Me.gridParamListes.RowCount = Me.gridParamListes.RowCount + 1
        row = Me.gridParamListes.RowCount - 1

        With Me.gridParamListes
            ' Colonne Pseudo
            .Item(0, row).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Item(0, row).Value = pseudo

            ' Colonne PM
            .Item(1, row).Value = PM
            .Item(1, row).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Colonne Note
            .Item(2, row).Value = note
            .Item(2, row).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Reservation
            .Item(3, row).Value = privilege
            .Item(3, row).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Fair play mark
            .Item(4, row).Value = fairPlayMark
            .Item(4, row).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Marks below 25 get a tinted cell; for example, 24 is tinted and 25 is not.
            If fairPlayMark < 25 Then
                .Item(4, row).Style.BackColor = Color.AntiqueWhite
            End If

            ' Etat en cours

            .Item(5, row).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' For status 0 the text cell is replaced with an image cell holding the icon; for
            ' status 1 column 5 stays an empty text cell.
            If playingStatus = 0 Then
                .Item(5, row) = New DataGridViewImageCell
                .Item(5, row).Value = My.Resources.person116
            End If


            .Item(0, row).ToolTipText = pseudo
        End With

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Opens frmConstruction modally; none of the choices made here are copied anywhere by this
    ''' handler.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        frmConstruction.ShowDialog()
    End Sub

    ''' <summary>
    ''' Paints each colour entry as a filled swatch at the left, followed by the colour's name.
    ''' </summary>
    Private Sub cmbRowsBackColor_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbRowsBackColor.DrawItem
        e.DrawBackground()
        e.DrawFocusRectangle()


        If e.Index >= 0 Then
            Dim selectedColor As Color = DirectCast(DirectCast(sender, ComboBox).Items(e.Index), Color)

            ' A square swatch two pixels in, as wide as the item is tall and 5 pixels shorter than
            ' it.
            Dim rect As Rectangle = _
                New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
            Dim rectBrush As Brush = Brushes.White

            e.DrawBackground()
            e.DrawFocusRectangle()

            ' White text for the highlighted entry or the edit field, black otherwise, so the name
            ' stays readable on the highlight.
            If ((e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse e.State = DrawItemState.ComboBoxEdit) Then
                rectBrush = Brushes.White
            Else
                rectBrush = Brushes.Black
            End If

            Using swatchPen As New Pen(selectedColor), swatchBrush As New SolidBrush(selectedColor)
                e.Graphics.DrawRectangle(swatchPen, rect)
                e.Graphics.FillRectangle(swatchBrush, rect)
            End Using
            ' Grows the rectangle by one pixel on each side, so the black frame sits just outside
            ' the swatch.
            rect.Inflate(1, 1)
            e.Graphics.DrawRectangle(Pens.Black, rect)

            ' The text starts 5 pixels right of the swatch and is centred vertically; a 20 pixel
            ' item with a 14 pixel font gives (20 - 14) \ 2 = 3 pixels below the item top.
            e.Graphics.DrawString(selectedColor.Name, _
                                  DirectCast(sender, ComboBox).Font, rectBrush, _
                                  e.Bounds.Height + 5, _
                                  (e.Bounds.Height - DirectCast(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)
        End If
    End Sub

    Private Sub cmbRowsBackColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRowsBackColor.SelectedIndexChanged
        If Me.cmbRowsBackColor.SelectedIndex >= 0 Then
            Dim selectedColor As Color = DirectCast(Me.cmbRowsBackColor.SelectedItem, Color)
            Me.gridParamListes.RowsDefaultCellStyle.BackColor = selectedColor
        End If
    End Sub

    ''' <summary>
    ''' Same layout as the row colour list, but unselected names are written in their own colour.
    ''' </summary>
    Private Sub cmbTextColor_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbTextColor.DrawItem
        e.DrawBackground()
        e.DrawFocusRectangle()

        If e.Index >= 0 Then
            Dim selectedColor As Color = DirectCast(DirectCast(sender, ComboBox).Items(e.Index), Color)

            Dim rect As Rectangle = _
                New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)

            Dim rectBrush As Brush = Brushes.White

            e.DrawBackground()
            e.DrawFocusRectangle()

            If ((e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse e.State = DrawItemState.ComboBoxEdit) Then
                rectBrush = Brushes.White
            Else
                rectBrush = New SolidBrush(selectedColor)
            End If

            Using swatchPen As New Pen(selectedColor), swatchBrush As New SolidBrush(selectedColor)
                e.Graphics.DrawRectangle(swatchPen, rect)
                e.Graphics.FillRectangle(swatchBrush, rect)
            End Using
            rect.Inflate(1, 1)
            e.Graphics.DrawRectangle(Pens.Black, rect)

            e.Graphics.DrawString(selectedColor.Name, _
                                  DirectCast(sender, ComboBox).Font, rectBrush, _
                                  e.Bounds.Height + 5, _
                                  (e.Bounds.Height - DirectCast(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)
        End If
    End Sub

    ''' <summary>
    ''' Gives this combo the chosen row background, so each text colour is previewed against the
    ''' colour it will appear on.
    ''' </summary>
    Private Sub cmbTextColor_Enter(sender As Object, e As EventArgs) Handles cmbTextColor.Enter
        If Me.cmbRowsBackColor.SelectedIndex >= 0 Then
            Dim selectedColor As Color = DirectCast(Me.cmbRowsBackColor.SelectedItem, Color)
            Me.cmbTextColor.BackColor = selectedColor
        End If
    End Sub

    Private Sub cmbTextColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTextColor.SelectedIndexChanged
        If Me.cmbTextColor.SelectedIndex >= 0 Then
            Dim selectedColor As Color = DirectCast(Me.cmbTextColor.SelectedItem, Color)
            ' Changes the colour of every grid cell that has no colour of its own.
            Me.gridParamListes.DefaultCellStyle.ForeColor = selectedColor

        End If
    End Sub

    ''' <summary>
    ''' Writes each family name in that family's own face, at the combo's font size, with no swatch.
    ''' </summary>
    Private Sub cmbTextFamily_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbTextFamily.DrawItem
        e.DrawBackground()
        e.DrawFocusRectangle()

        If e.Index >= 0 Then
            Dim selectedFontFamily As String = DirectCast(sender, ComboBox).Items.Item(e.Index).ToString()

            Dim rect As Rectangle = _
                New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
            Dim rectBrush As Brush = Brushes.White

            e.DrawBackground()
            e.DrawFocusRectangle()

            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                rectBrush = Brushes.White
            Else
                rectBrush = Brushes.Black
            End If

            ' A temporary font for measuring and drawing this one entry, disposed right after use.
            Dim fam As Font = New Font(selectedFontFamily, DirectCast(sender, ComboBox).Font.Size)
            Me.font_spacing = fam.Height
            e.Graphics.DrawString(selectedFontFamily, _
                                  fam, rectBrush, _
                                  5, _
                                  (e.Bounds.Height - fam.Height) \ 2 + e.Bounds.Top)
            fam.Dispose()

        End If

    End Sub

    Private Sub cmbTextFamily_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTextFamily.SelectedIndexChanged
        If Me.cmbTextFamily.SelectedIndex >= 0 Then
            Dim selectedFortFamily As String = Me.cmbTextFamily.SelectedItem.ToString()
            ' The grid font becomes the chosen family at size 10, while Load starts it at Verdana
            ' 11.
            Me.gridParamListes.DefaultCellStyle.Font = New Font(selectedFortFamily, 10)
        End If
    End Sub

    Private Sub lblStatus_Click(sender As Object, e As EventArgs) Handles lblStatus.Click

    End Sub
End Class
