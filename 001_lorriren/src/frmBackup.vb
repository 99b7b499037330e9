''' <summary>
''' On load, builds a title toolstrip in code, docks it on the second tab page, attaches a context
''' menu to Label2 and switches the tabs to owner drawing.
''' </summary>
Public Class frmBackup

    Private Sub frmBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim tlsTItre = New ToolStrip
        Dim tlsLblTitre = New ToolStripLabel("ok")
        Dim tlsBtnFermer = New ToolStripButton(My.Resources.Users)

        tlsTItre.Dock = DockStyle.Top
        tlsTItre.Padding = New Padding(0)
        tlsTItre.Margin = New Padding(0)
        tlsLblTitre.Alignment = ToolStripItemAlignment.Left
        ' Right alignment pushes the button to the far end of the strip, opposite the label.
        tlsBtnFermer.Alignment = ToolStripItemAlignment.Right

        tlsTItre.Items.Add(tlsLblTitre)
        tlsTItre.Items.Add(tlsBtnFermer)

        ' TabPages is zero-based, so index 1 is the second page; with fewer than two pages this
        ' throws.
        TabControl1.TabPages(1).Controls.Add(tlsTItre)

        Label2.ContextMenuStrip = ContextMenuStrip1
        ' OwnerDrawFixed makes tab headers draw through the DrawItem event, all at one size.
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

    End Sub

    Private Sub WebBrowser1_NewWindow(sender As Object, e As ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
