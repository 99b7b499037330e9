Option Compare Text

''' <summary>
''' Lets the user pick the main window's background colour with a live preview: Apply saves the
''' choice for the current user, Close puts back the colour read at load.
''' </summary>
Public Class frmParamBackground
    ''' <summary>
    ''' Read from frmMain1 at load time so that btnClose can restore it after any previews.
    ''' </summary>
    Dim original_BackgroundColor As Color
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez un code d'initialisation quelconque après l'appel InitializeComponent().
        cmbBackgroundColor.Items.Clear()
        ' Must run before the loop below, which enumerates colorEnum.
        check_async_enum_loaded()

        For Each c As Color In colorEnum
            ' System colours and Transparent are left out of the list.
            If Not c.IsSystemColor And Not c = Color.Transparent Then
                cmbBackgroundColor.Items.Add(c)
            End If
        Next
    End Sub

    Private Sub frmParamBackground_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        original_BackgroundColor = frmMain1.getBackGroundColor()
        cmbBackgroundColor.SelectedItem = original_BackgroundColor
    End Sub

    Private Sub cmbBackgroundColor_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles cmbBackgroundColor.DrawItem
        Dim FoundColor As Color
        Dim BoxRect As Rectangle

        e.DrawBackground()
        e.DrawFocusRectangle()
        ' Index is -1 when the empty edit area is drawn; then only the background and focus
        ' rectangle are painted.
        If e.Index >= 0 Then
            FoundColor = CType(CType(sender, ComboBox).Items(e.Index), Color)
            ' The swatch is a square as wide as the item is high, 2 pixels in from the left edge.
            BoxRect = New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
            Dim stringBrush As Brush = Brushes.White

            If (e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse _
               e.State = DrawItemState.ComboBoxEdit Then
                stringBrush = Brushes.White
            Else
                stringBrush = Brushes.Black
            End If

            Using b As New SolidBrush(FoundColor)
                e.Graphics.FillRectangle(b, BoxRect)
            End Using
            BoxRect.Inflate(1, 1)    'needed to compensate the -1 from the pen width
            e.Graphics.DrawRectangle(Pens.Black, BoxRect)
            ' The name starts just right of the swatch and is centred vertically: an item 20
            ' pixels high with a 13-pixel font puts the text (20-13)\2 = 3 pixels below the item
            ' top.
            e.Graphics.DrawString(FoundColor.Name, CType(sender, ComboBox).Font, stringBrush, e.Bounds.Height + 5, (e.Bounds.Height - CType(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)
        End If
    End Sub

    Private Sub cmbBackgroundColor_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbBackgroundColor.SelectedIndexChanged
        ' Aperçu immédiat sur la fenêtre principale
        If cmbBackgroundColor.SelectedIndex < 0 Then Return
        frmMain1.setBackGroundColor(cmbBackgroundColor.SelectedItem)
    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        Dim c As Color
        If cmbBackgroundColor.SelectedIndex >= 0 Then
            c = cmbBackgroundColor.SelectedItem
            ' The key includes the user's nick, so each user keeps a separate colour; the colour
            ' is stored by its Name.
            SaveSetting("Lorriren", Me.Name, "backgroundColor" & realNick(current_user.name), c.Name)
        End If
        ' The previewed colour is left on the main window, unlike Close.
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Annuler restaure la couleur d'origine
        frmMain1.setBackGroundColor(original_BackgroundColor)
        Me.Close()
    End Sub

End Class
