' Shows a user's profile as HTML in an embedded browser that is reused for each request. On first
' load the browser opens a blank page, and its completion sets the loaded flag, styles the body
' and blocks the context menu. request_profile blanks the browser and starts a background GET,
' naming wbProfile_setContent as the post function, which waits for the flag before writing HTML
' into the body.
Imports System.Management
Imports System.Web.HttpUtility

Public Class frmViewProfile

    ''' <summary>
    ''' Set when the first document completes and never reset afterwards.
    ''' </summary>
    Private loaded As Boolean
    Public requested_profil As String

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.loaded = False
    End Sub

    ''' <summary>
    ''' Closing by the user only hides the form, so this one instance and its loaded browser are kept for the
    ''' next profile.
    ''' </summary>
    Private Sub frmViewProfile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    Private Sub frmViewProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        Me.WbProfile.WebBrowserShortcutsEnabled = False
        ' The handler and blank page are set up only while no document has completed yet.
        If Not Me.loaded Then
            AddHandler WbProfile.DocumentCompleted, AddressOf WbProfile_DocumentCompleted
            Me.WbProfile.Navigate("about:blank")
        End If
    End Sub

    Private Sub WbProfile_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        Me.loaded = True

        ' Each rule is appended after a semicolon, so earlier body styles are kept.
        WbProfile.Document.Body.Style += ";border:'#aebfe2 1 solid';"

        WbProfile.Document.BackColor = System.Drawing.ColorTranslator.FromHtml("#F6F6F6")


        WbProfile.Document.Body.Style += "padding:0px;margin:0px;"
        AddHandler WbProfile.Document.ContextMenuShowing, AddressOf wbProfile_contextMenuShowing
    End Sub

    Private Sub wbProfile_clear()
        WbProfile.Navigate("about:blank")
    End Sub

    Public Sub wbProfile_setContent(ByVal content As String)
        ' Busy-waits while pumping messages so the browser can finish loading and raise
        ' DocumentCompleted; without DoEvents this loop on the UI thread could not end.
        While Not Me.loaded
            Application.DoEvents()
        End While
        WbProfile.Document.Body.InnerHtml = content
    End Sub

    Public Sub request_profile(ByVal pseudo As String)
        Me.wbProfile_clear()
        lblDesc.Text = "Chargement de la fiche en cours ..."
        ' The nickname is appended as is after "&log=" in the query string.
        Dim url As String = webConf.serv_url + webConf.viewProfilePage + "&log=" + pseudo
        Dim Background_worker As New clsHTTP_request(url)
        Background_worker.method = "GET"
        Background_worker.runAsBackgroundWorker = True
        Background_worker.postFunction = "wbProfile_setContent"
        Background_worker.StartThread()
        ' Set right after the thread starts, before the content has arrived.
        lblDesc.Text = "Fiche d'information de " + pseudo
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Hide()
        wrap_profileView("")
        Application.DoEvents()
    End Sub

    Private Sub wbProfile_contextMenuShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        ' False stops the browser from showing its own context menu.
        e.ReturnValue = False
    End Sub
End Class
