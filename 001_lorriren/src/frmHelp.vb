''' <summary>
''' Shows a local help page, help.htm from the application's startup folder, in an embedded browser,
''' and controls which links the browser may follow. The first call to loadHelp navigates to the
''' page, and later calls only show the form again once the `loaded` flag is set. On the first
''' DocumentCompleted, the handler adds border and spacing styles to the body and attaches
''' LinkClicked to the onclick event of each link; it then makes the form visible. LinkClicked
''' records the link's absolute URI and the result of open_New_Window, and the Navigating handler,
''' on seeing that same URI, clears the record and cancels according to the stored result. Any other
''' navigation is cancelled whenever open_New_Window returns True. New browser windows are always
''' refused, and a user close only hides the form, so the loaded page is kept for the next call.
''' </summary>
Public Class frmHelp
    Private loaded As Boolean
    Private help_url As String
    Private clicked_url As String
    Private clicked_result As Boolean
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        help_url = Application.StartupPath + "\help.htm"
        loaded = False
    End Sub

    Private Sub wbHelp_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbHelp.DocumentCompleted

        Dim elts As HtmlElementCollection
        Dim elt As HtmlElement
        If Not loaded Then
            loaded = True
            With wbHelp.Document.Body
                .Style += ";border:'#aebfe2 1 solid';"
            End With

            With wbHelp.Document.Body
                .Style += "padding:0px;margin:0px;"
            End With
            elts = wbHelp.Document.Links
            For Each elt In elts
                elt.AttachEventHandler("onclick", AddressOf Me.LinkClicked)
            Next
        End If

        Me.Visible = True

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub

    Private Sub frmHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If

    End Sub

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wbHelp.WebBrowserShortcutsEnabled = False

        If (Not loaded) Then
            AddHandler wbHelp.DocumentCompleted, AddressOf wbHelp_DocumentCompleted
        End If
    End Sub
    Public Sub loadHelp()
        If loaded Then
            Me.Visible = True
        Else
            Try
                wbHelp.Navigate(help_url)
            Catch ex As Exception
                MessageBox.Show("Err:" + ex.Message)
            End Try
        End If
    End Sub

    Private Sub wbHelp_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbHelp.Navigating
        If clicked_url IsNot Nothing AndAlso clicked_url = e.Url.AbsoluteUri Then
            clicked_url = Nothing
            e.Cancel = clicked_result
        ElseIf open_New_Window(help_url, e.Url.ToString()) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub wbHelp_NewWindow(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles wbHelp.NewWindow
        e.Cancel = True
    End Sub

    Private Sub LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim url As String
        url = wbHelp.Document.ActiveElement.GetAttribute("href")
        clicked_url = (New Uri(url)).AbsoluteUri
        clicked_result = open_New_Window(help_url, url)
    End Sub


End Class
