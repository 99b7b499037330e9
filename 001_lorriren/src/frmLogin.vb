Option Compare Text
Imports lorriren.mod_Sound
Imports lorriren.modCrypt
Imports lorriren.modFunctions
Imports lorriren.modMain
Imports System.Web.HttpUtility
''' <summary>
''' Login window that checks the typed nickname and password, locks its controls while an encrypted
''' authentication request is posted, remembers the last nickname in per-user application settings,
''' and hosts an embedded browser whose new-window requests it reroutes.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' Set on the first DocumentCompleted so that the link click handlers are attached only once,
    ''' even though the page can finish loading many times.
    ''' </summary>
    Public loaded As Boolean = False
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        current_user.connecting = False
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks run in order: empty nickname, isValidName, then empty password. Each failure returns
    ''' before controlsLock, so the form stays usable. On success the request is posted and the
    ''' method returns without waiting for a reply. Connecting stays True, which blocks Enter-key
    ''' restarts until something calls controlsLock(False).
    ''' </summary>
    Sub StartConnexion()
        Dim pseudo As String

        ' A nickname of only spaces trims to "" and is rejected as empty.
        pseudo = txtUsername.Text.Trim

        If pseudo = "" Then
            MessageBox.Show("Veuillez entrer votre pseudo", "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            setlblConnexionStatut("*" + "Veuillez entrer votre pseudo")

            Exit Sub
        ElseIf Not isValidName(pseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If

        If txtPassword.Text.Trim = "" Then
            MessageBox.Show("Veuillez entrer votre mot de passe", "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            setlblConnexionStatut("*" + "Veuillez entrer votre mot de passe")
            Exit Sub
        End If
        'Début de la connexion
        controlsLock(True)
        ' Saved before Nick_V1 changes the name, so the settings keep what the user actually
        ' typed.
        Me.save_lastUser(pseudo)

        current_user.name = Nick_V1(pseudo)

        current_user.pass = txtPassword.Text
        setlblConnexionStatut("Connexion en cours ... ")
        btnOK.Text = "Connexion en cours..."
        btnOK.Enabled = False
        Dim page As String = webConf.serv_selfcert + webConf.authPage
        ' The body is form-style name=value pairs joined with "&". The password is sent only as
        ' its getMd5Hash value.
        Dim content As String = "login=" + realNick(current_user.name) + "&md5pass=" + getMd5Hash(current_user.pass)
        content += "&versionLogiciel=" + clientConf.version + "&numRevision=" + CStr(clientConf.revision)
        'envoi d'une requete d'authentification
        Post_crypted_request(page, content, webConf.crypt_method, webConf.strkey)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        StartConnexion()
    End Sub
    ''' <summary>
    ''' Reached only when FormClosing did not cancel the close, so hiding the form never ends the
    ''' application.
    ''' </summary>
    Private Sub frmLogin_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        applicationEnd("FormClosed")
    End Sub

    Private Sub frmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the MDI parent is on screen and not fully transparent, a close becomes a hide. The
        ' form stays alive and applicationEnd is not called.
        If MDIParent1.Visible And MDIParent1.Opacity > 0 Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LblConnexionState.Text = ""
        ' Option Compare Text is on, so "fr" also counts as FR. Any other language shows the
        ' translation notice.
        If clientConf.lang = "FR" Then lblNotifyTranslation.Visible = False Else lblNotifyTranslation.Visible = True
        load_lastUser()
    End Sub

    Private Sub ExWbAds_FileDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExWbAds.FileDownload
    End Sub

    Private Sub ExWbAds_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ExWbAds.NewWindow
        'Pour gèrer les nouvelles fenetres
        e.Cancel = True  'ensure we don't get a standard browser window
    End Sub

    Private Sub ExwbAds_NewWindowExtended(ByVal sender As Object, ByVal e As WebBrowserNewWindowExtendedEventArgs) Handles ExWbAds.NewWindowExtended

        'This event is raised before standard 'NewWindow' event.
        Dim theUrl As String = e.Url.ToString

        'Cancel the standard new window request and open it ourselves.
        e.Cancel = True
        ' The ads page URL and the requested URL are both passed on, so the link opens through
        ' open_New_Window and not in a standard browser window.
        open_New_Window(webConf.serv_url + webConf.adsPage, theUrl)
    End Sub

    Private Sub LinkLabel1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHome.MouseHover
    End Sub

    Private Sub LinkLabel1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHome.MouseLeave
        lnkHome.LinkColor = Color.Blue
    End Sub

    Private Sub LinkLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkHome.MouseMove
    End Sub


    ''' <summary>
    ''' CrLf becomes a space, so a multi-line message stays on one line of the status label.
    ''' </summary>
    Sub setlblConnexionStatut(texte As String)
        LblConnexionState.Text = texte.Replace(vbCrLf, " ")
    End Sub

    ''' <summary>
    ''' True disables OK, shows the loading image and marks the user as connecting. False re-enables
    ''' OK, restores its "&amp;OK" caption and clears the image. StartConnexion sets its own busy
    ''' caption after locking.
    ''' </summary>
    Sub controlsLock(state As Boolean)
        btnOK.Enabled = Not state

        If state = False Then
            btnOK.Text = "&OK"
        End If
        If state = True Then
            LblConnexionState.Image = My.Resources.loading_2
        ElseIf state = False Then
            LblConnexionState.Image = Nothing
        End If
        current_user.connecting = state
    End Sub

    Private Sub txtUsername_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsername.KeyPress
        ' Either text box starts a connection on Enter, but never while one is already in
        ' progress.
        If Asc(e.KeyChar) = Keys.Enter AndAlso Not current_user.connecting Then
            StartConnexion()
        End If
    End Sub

    Private Sub txtUsername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsername.TextChanged

    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If Asc(e.KeyChar) = Keys.Enter AndAlso Not current_user.connecting Then
            StartConnexion()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' This runs after every page load. The background image is reapplied each time, but links are
    ''' hooked only on the first load.
    ''' </summary>
    Private Sub ExwbAds_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles ExWbAds.DocumentCompleted

        If Not loaded Then
            loaded = True
            For Each a As HtmlElement In ExWbAds.Document.Links
                a.AttachEventHandler("onclick", AddressOf LinkClicked)
            Next
        End If
        ExWbAds.Document.Body.SetAttribute("background", Application.StartupPath + "\images\wood_2.jpg")
    End Sub

    Private Sub ExwbAds_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles ExWbAds.Navigating
        Dim newli As String = e.Url.AbsoluteUri.ToString
        If loaded Then
            Dim currently As String = ExWbAds.Url.AbsoluteUri.ToString

            If newli = currently Then
            End If
        End If
    End Sub

    Private Sub LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ExWbAds.Document.ActiveElement.GetAttribute("href")
    End Sub

    Private Sub lnkHome_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHome.LinkClicked
        open_New_Window("about:blank", webConf.serv_url)
    End Sub

    Private Sub lnkLostPass_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLostPass.LinkClicked
        open_New_Window("about:blank", webConf.serv_url + "/donnepassword.php")
    End Sub

    Private Sub lnkDonation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDonation.LinkClicked
        open_New_Window("about:blank", webConf.serv_url + "/donation.htm")

    End Sub

    Private Sub lnkAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAbout.LinkClicked
        Call frmAbout.ShowDialog()
    End Sub

    Private Sub lnkRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRegister.LinkClicked
        open_New_Window("about:blank", webConf.serv_url + "/form.php")
    End Sub

    Private Sub wbAds_StatusTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExWbAds.StatusTextChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' Keeps two settings: the "saveID" flag ("1" or "0") and "lastUser". When the box is checked,
    ''' the flag is set to "1" only if it currently reads "0". A missing key stays missing, and
    ''' load_lastUser already treats that as checked. The nickname is written only if it is
    ''' non-empty and differs from the stored one. Under Option Compare Text, "Bob" equals "bob", so
    ''' a case-only change is not saved. When the box is unchecked, the flag becomes "0" and
    ''' lastUser is blanked, unless the flag is already "0".
    ''' </summary>
    Sub save_lastUser(ByVal username As String)
        Dim result As String
        result = GetSetting("Lorriren", Me.Name, "saveID", "")
        If chkSaveID.Checked Then
            If result = "0" Then SaveSetting("Lorriren", Me.Name, "saveID", "1")

            If username = "" Then
                Exit Sub
            End If
            result = GetSetting("Lorriren", Me.Name, "lastUser", "")
            If result = username Then
                Exit Sub
            End If
            SaveSetting("Lorriren", Me.Name, "lastUser", username)
        Else
            If result <> "0" Then
                SaveSetting("Lorriren", Me.Name, "saveID", "0")
                SaveSetting("Lorriren", Me.Name, "lastUser", "")
            End If
        End If
    End Sub
    Sub load_lastUser()
        Dim result As String
        result = GetSetting("Lorriren", Me.Name, "saveID", "")
        ' Only an explicit "0" unchecks the box. A missing key reads as "" and leaves it checked.
        If result = "0" Then
            chkSaveID.Checked = False
            Exit Sub
        Else
            chkSaveID.Checked = True
        End If
        ' The stored nickname is put back only when one exists, so an empty setting keeps the text
        ' box as it is.
        result = GetSetting("Lorriren", Me.Name, "lastUser", "")
        If result IsNot Nothing And result <> "" Then
            txtUsername.Text = result
        End If
    End Sub


End Class
