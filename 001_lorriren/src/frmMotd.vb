Option Compare Text
Public Class frmMotd
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub wbMotd_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbMotd.DocumentCompleted
        ' The reset navigation to about:blank also completes. Only a real page shows the form.
        If e.Url.ToString <> "about:blank" Then Me.Visible = True

        ' Links are hooked on each completed top-level page other than about:blank.
        If e.Url.Equals(wbMotd.Url) AndAlso e.Url.ToString <> "about:blank" Then
            Dim allLinks As HtmlElementCollection = wbMotd.Document.Links
            For Each item As HtmlElement In allLinks
                item.AttachEventHandler("onclick", AddressOf LinkClicked)
            Next
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
        wbMotd.Navigate("about:blank")
    End Sub

    Private Sub frmMotd_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the user is cancelled so the form instance survives for later loadUrl calls. Clearing the
        ' page stops it from staying loaded while hidden.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
            wbMotd.Navigate("about:blank")
        End If
    End Sub

    Private Sub frmMotd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wbMotd.WebBrowserShortcutsEnabled = False
    End Sub
    Public Sub loadUrl(url As String)
        Try
            ' Navigation errors are shown here and not passed back to the caller.
            wbMotd.Navigate(url)
        Catch ex As Exception
            MessageBox.Show("Err:" + ex.Message)
        End Try
    End Sub
    Private Sub wbMotd_Navigating(sender As System.Object, e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbMotd.Navigating
        Dim page As String = e.Url.AbsolutePath.ToString
    End Sub
    Private Sub LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The clicked link is read from the focused element when onclick fires.
        Dim link As String = CType(wbMotd.Document.ActiveElement, HtmlElement).GetAttribute("href")
        open_New_Window(webConf.serv_url + webConf.motdPage, link)
    End Sub
    Private Sub wbMotd_NewWindow(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles wbMotd.NewWindow
        ' The plain NewWindow is cancelled so the browser never opens its own window.
        ' NewWindowExtended sends the URL to open_New_Window instead.
        e.Cancel = True
    End Sub

    Private Sub wbMotd_NewWindowExtended(sender As Object, e As WebBrowserNewWindowExtendedEventArgs) Handles wbMotd.NewWindowExtended
        Dim link As String = e.Url.ToString
        e.Cancel = True
        open_New_Window(webConf.serv_url + webConf.motdPage, link)
    End Sub

End Class
