' A dialog for previewing and saving the main board's grid background colour, grid border colour
' and window size. The constructor fills both colour lists, and Load records the current settings
' and sets the scroll bar ranges. Every change to a list or scroll bar is applied to frmMain1 at
' once as a preview. Apply writes the chosen values to per-user settings, Close puts back the
' recorded values, and Reset returns to the default colours and the recorded size.
Option Compare Text

Public Class frmParamGrid
    ''' <summary>
    ''' These values are recorded in Load and read back by btnClose_Click and btnReset_Click to undo
    ''' the live previews.
    ''' </summary>
    Dim original_GridColor, original_GridBorderColor As Color
    Dim original_GridWidth, original_GridHeight As Integer
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez un code d'initialisation quelconque après l'appel InitializeComponent().
        cmbGridBackColor.Items.Clear()
        cmbGridBordercolor.Items.Clear()
        ' colorEnum must be loaded before the loop reads it, so the check runs first. System
        ' colours and Transparent are left out, and both lists get the same colours in the same
        ' order.
        check_async_enum_loaded()

        For Each c As Color In colorEnum
            If Not c.IsSystemColor And Not c = Color.Transparent Then
                cmbGridBackColor.Items.Add(c)
                cmbGridBordercolor.Items.Add(c)
            End If
        Next
    End Sub
    Private Sub frmParamGrid_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        frmMain1.Activate()
        original_GridColor = frmMain1.board.cellColors.NONE
        original_GridBorderColor = frmMain1.board.cellLineStyle.bordercolor
        ' Option Compare Text makes this name match case-insensitive. When the border colour's
        ' name equals this value, SeaGreen is selected instead, which is also the colour Reset
        ' picks.
        If original_GridBorderColor.Name = "ff17a03b" Then original_GridBorderColor = Color.SeaGreen

        ' Setting SelectedItem raises SelectedIndexChanged, so each selection here is also passed
        ' to the board. If the background still equals the board default, MediumSeaGreen is shown,
        ' the same colour Reset selects.
        If original_GridColor = frmMain1.board.defaultCellColors.NONE Then
            cmbGridBackColor.SelectedItem = Color.MediumSeaGreen
        Else
            cmbGridBackColor.SelectedItem = original_GridColor
        End If

        cmbGridBordercolor.SelectedItem = original_GridBorderColor

        Dim cur_width, cur_height As Integer
        cur_width = frmMain1.Width
        HSBGridWidth.Maximum = MDIParent1.Width - 20
        ' Maximum is set before Minimum and then widened to hold the current width, so assigning
        ' Value cannot fall outside the range. For example, with a parent width of 1000 and a main
        ' width of 1100, Maximum becomes 1100.
        If (cur_width > HSBGridWidth.Maximum) Then HSBGridWidth.Maximum = cur_width

        HSBGridWidth.Minimum = Math.Min(frmMain1.board.board_min_width() + 250, HSBGridWidth.Maximum)

        ' For example, if board_min_width returns 400, Minimum is 650; a current width of 600 then
        ' lowers Minimum to 600.
        If (cur_width < HSBGridWidth.Minimum) Then HSBGridWidth.Minimum = cur_width

        HSBGridWidth.Value = cur_width

        cur_height = frmMain1.Height
        HSBGridHeight.Maximum = MDIParent1.Height - 20
        If (cur_height > HSBGridHeight.Maximum) Then HSBGridHeight.Maximum = cur_height

        ' Height gets the same clamping as width, so the current height always lies within the
        ' scroll bar's range.
        HSBGridHeight.Minimum = Math.Min(frmMain1.board.board_min_height() + 100, MDIParent1.Height - 20)

        If (cur_height < HSBGridHeight.Minimum) Then HSBGridHeight.Minimum = cur_height

        HSBGridHeight.Value = cur_height

        ' The recorded size is taken after the scroll bars are set, because setting Value resizes
        ' frmMain1 to that same value.
        original_GridWidth = frmMain1.Width
        original_GridHeight = frmMain1.Height

    End Sub


    Private Sub cmbGridBackColor_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles cmbGridBackColor.DrawItem

        Dim FoundColor As Color
        Dim BoxRect As Rectangle

        e.DrawBackground()
        e.DrawFocusRectangle()
        If e.Index >= 0 Then
            FoundColor = CType(CType(sender, ComboBox).Items(e.Index), Color)
            ' The colour swatch starts at x 2, is as wide as the item is tall and is 5 pixels
            ' shorter. For an item 16 high, it is 16 by 11 at Top+2.
            BoxRect = New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
            Dim stringBrush As Brush = Brushes.White
            e.DrawBackground()
            e.DrawFocusRectangle()

            ' A Selected state, also combined with other flags such as Focus, or an exact ComboBoxEdit
            ' state gets white text.
            If (e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse _
               e.State = DrawItemState.ComboBoxEdit Then
                stringBrush = Brushes.White
            Else
                stringBrush = Brushes.Black
            End If

            Using p As New Pen(FoundColor), b As New SolidBrush(FoundColor)
                e.Graphics.DrawRectangle(p, BoxRect)
                e.Graphics.FillRectangle(b, BoxRect)
            End Using
            BoxRect.Inflate(1, 1)    'needed to compensate the -1 from the pen width
            e.Graphics.DrawRectangle(Pens.Black, BoxRect)
            ' The text starts 5 pixels past the swatch and is centred with integer division. An
            ' item 16 high with a 13-pixel font gives (16-13)\2 = 1, so the text is drawn at
            ' Top+1.
            e.Graphics.DrawString(FoundColor.Name, CType(sender, ComboBox).Font, stringBrush, e.Bounds.Height + 5, (e.Bounds.Height - CType(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)


        End If


    End Sub

    Private Sub cmbGridBackColor_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbGridBackColor.SelectedIndexChanged
        Dim c As Color
        If cmbGridBackColor.SelectedIndex < 0 Then Return
        c = cmbGridBackColor.SelectedItem
        ' The board is recoloured right away as a preview; nothing is saved until Apply.
        frmMain1.board.setGridColor(c, bonusEnum.NONE)

    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        Dim c As Color
        If cmbGridBackColor.SelectedIndex >= 0 Then
            c = cmbGridBackColor.SelectedItem
            ' Settings are stored under the form's name, with keys that end in realNick of the
            ' current user, so each user keeps separate values. The colour is saved by its Name.
            SaveSetting("Lorriren", Me.Name, "backColor" & realNick(current_user.name), c.Name)
        End If

        If cmbGridBordercolor.SelectedIndex >= 0 Then
            c = cmbGridBordercolor.SelectedItem
            SaveSetting("Lorriren", Me.Name, "borderColor" & realNick(current_user.name), c.Name)
        Else
            ' When no border colour is selected, an empty string is written so an older value does
            ' not remain.
            SaveSetting("Lorriren", Me.Name, "borderColor" & realNick(current_user.name), "")
        End If

        ' The size is saved from the scroll bars, which already match frmMain1 because every
        ' change resizes it.
        SaveSetting("Lorriren", Me.Name, "gridWidthV1" & realNick(current_user.name), HSBGridWidth.Value.ToString)
        SaveSetting("Lorriren", Me.Name, "gridHeightV1" & realNick(current_user.name), HSBGridHeight.Value.ToString)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Close throws away every preview by putting back the values recorded in Load.
        frmMain1.board.setGridColor(original_GridColor, bonusEnum.NONE)
        frmMain1.board.setGridBorderColor(original_GridBorderColor)
        frmMain1.Width = original_GridWidth
        frmMain1.Height = original_GridHeight
        Me.Close()
    End Sub


    Private Sub cmbGridBordercolor_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles cmbGridBordercolor.DrawItem
        Dim FoundColor As Color
        Dim BoxRect As Rectangle

        e.DrawBackground()
        e.DrawFocusRectangle()
        If e.Index >= 0 Then
            FoundColor = CType(CType(sender, ComboBox).Items(e.Index), Color)
            BoxRect = New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
            Dim stringBrush As Brush = Brushes.White
            e.DrawBackground()
            e.DrawFocusRectangle()

            If (e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse _
               e.State = DrawItemState.ComboBoxEdit Then
                stringBrush = Brushes.White
            Else
                stringBrush = Brushes.Black
            End If

            Using p As New Pen(FoundColor), b As New SolidBrush(FoundColor)
                e.Graphics.DrawRectangle(p, BoxRect)
                e.Graphics.FillRectangle(b, BoxRect)
            End Using
            BoxRect.Inflate(1, 1)    'needed to compensate the -1 from the pen width
            e.Graphics.DrawRectangle(Pens.Black, BoxRect)
            e.Graphics.DrawString(FoundColor.Name, CType(sender, ComboBox).Font, stringBrush, e.Bounds.Height + 5, (e.Bounds.Height - CType(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)


        End If
    End Sub
    Private Sub cmbGridBordercolor_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbGridBordercolor.SelectedIndexChanged
        Dim c As Color
        If cmbGridBordercolor.SelectedIndex < 0 Then Return
        c = cmbGridBordercolor.SelectedItem
        frmMain1.board.setGridBorderColor(c)
    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        frmMain1.board.setDefaultGridColor()
        cmbGridBackColor.SelectedItem = Color.MediumSeaGreen

        cmbGridBordercolor.SelectedItem = Color.SeaGreen

        ' Setting Value raises ValueChanged, which resizes frmMain1. The assignments below set the
        ' same size directly.
        HSBGridWidth.Value = original_GridWidth
        HSBGridHeight.Value = original_GridHeight
        frmMain1.Width = original_GridWidth
        frmMain1.Height = original_GridHeight

    End Sub

    Private Sub HSBGridWidth_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HSBGridWidth.Scroll

    End Sub

    ''' <summary>
    ''' Each change to either scroll bar resizes the main window at once; the size is kept only if
    ''' Apply saves it.
    ''' </summary>
    Private Sub HSBGridWidth_ValueChanged(sender As System.Object, e As System.EventArgs) Handles HSBGridWidth.ValueChanged
        Dim x As Integer = HSBGridWidth.Value
        frmMain1.Width = x
    End Sub

    Private Sub HSBGridHeight_ValueChanged(sender As System.Object, e As System.EventArgs) Handles HSBGridHeight.ValueChanged
        Dim x As Integer = HSBGridHeight.Value
        frmMain1.Height = x
    End Sub

End Class
