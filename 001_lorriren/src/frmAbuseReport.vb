' Shows a form for reporting abuse against a nickname, with an embedded browser that previews up
' to the last 25 messages of a chosen room or of private messages, and posts the report as an
' encrypted request. The init method resets the fields, forces the form to load, and fills the
' room list from channel slots 1 to 5. Picking a room renders its messages into the browser, and
' OK validates the nickname, collects and trims the browser HTML, and sends it URL-encoded. The
' loaded flag is set once the blank page finishes loading, and the content accessors wait on it
' before touching the document.
Option Compare Text
Imports System.Web


Public Class frmAbuseReport

    ''' <summary>
    ''' Becomes True only when the browser raises DocumentCompleted; before that its Document has no
    ''' usable Body.
    ''' </summary>
    Private loaded As Boolean

    Public Sub New()
        InitializeComponent()
        Me.loaded = False
    End Sub

    Private Sub frmAbuseReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WbLogReport.WebBrowserShortcutsEnabled = False
        ' Only the first load hooks the handler and navigates, so the handler is not added twice.
        If Not loaded Then
            AddHandler WbLogReport.DocumentCompleted, AddressOf WbLogReport_DocumentCompleted
            Me.WbLogReport.Navigate("about:blank")
        End If
    End Sub


    ''' <summary>
    ''' Styles the blank page and blocks its context menu; this can run only once the document
    ''' exists, so it is also where the ready flag is set.
    ''' </summary>
    Private Sub WbLogReport_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

        Me.loaded = True
        Me.WbLogReport.Document.Body.Style += (";" & "border:" & "'" & "#aebfe2 1 solid" & "'" & ";")
        Me.WbLogReport.Document.BackColor = ColorTranslator.FromHtml("#FBFBFB")
        Me.WbLogReport.Document.Body.Style += ("padding" & ":" & "0px" & ";" & "margin" & ":" & "0px" & ";")
        AddHandler WbLogReport.Document.ContextMenuShowing, AddressOf WbLogReport_contextMenuShowing

    End Sub


    Private Sub WbLogReport_contextMenuShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        e.ReturnValue = False
    End Sub


    ''' <summary>
    ''' Hiding rather than closing keeps the instance, so init can reuse it.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub WbLogReport_clear()
        Me.WbLogReport_setContent("")
    End Sub


    Public Sub init(Optional selectedPseudo As String = "")

        Me.txtAgainst.Text = ""
        Me.txtMessage.Text = ""

        ' Showing and then hiding the form raises Load the first time, which starts the navigation
        ' that eventually sets loaded.
        If Not loaded Then
            Me.Visible = True
            Me.Visible = False
        End If

        WbLogReport_clear()

        If selectedPseudo <> "" Then
            Me.txtAgainst.Text = selectedPseudo
        End If

        Me.cbxRoomInclude.Items.Clear()
        Me.cbxRoomInclude.Items.Add("[Aucun]")
        Me.cbxRoomInclude.Items.Add("Messages privés")

        Dim i As Integer
        For i = 1 To 5
            If (myChannels(i) IsNot Nothing) AndAlso (myChannels(i).active = True) Then
                ' Room names are shown with "#" replaced by "*"; the selection handler matches
                ' names using the same replacement.
                Me.cbxRoomInclude.Items.Add(myChannels(i).name.Replace("#", "*"))
            End If
        Next
        Me.cbxRoomInclude.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Marking every key as handled stops typing into the list, so only listed entries can be
    ''' chosen.
    ''' </summary>
    Private Sub cbxRoomInclude_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbxRoomInclude.KeyPress
        e.Handled = True
    End Sub


    Private Sub cbxRoomInclude_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxRoomInclude.SelectedIndexChanged

        Dim room As Integer = -1
        Dim content As String = ""

        Select Case Me.cbxRoomInclude.SelectedIndex
            ' Index 0 is "[Aucun]", and -1 means nothing is selected; both empty the preview.
            Case Is <= 0
                WbLogReport_clear()
                Exit Sub
            Case 1 'private messages
                ' Slot 0 of myChannels holds private messages, while slots 1 to 5 are rooms.
                room = 0
            Case Else
                Dim i As Integer
                For i = 1 To 5
                    If (myChannels(i) IsNot Nothing) AndAlso (Me.cbxRoomInclude.SelectedItem.ToString() = myChannels(i).name.Replace("#", "*")) Then
                        room = i
                        Exit For
                    End If
                Next
        End Select
        If (room <> -1) Then
            ' Takes the tail of the list: with 40 messages i runs from 15 to 39, and with 10
            ' messages Math.Max gives 0, so all 10 are shown.
            For i = Math.Max(0, (myChannels(room).messages.Count) - 25) To (myChannels(room).messages.Count) - 1
                content = content & myChannels(room).messages(i)
            Next
            WbLogReport_setContent(content)
        End If

    End Sub


    Public Sub WbLogReport_setContent(content As String)
        ' DoEvents keeps the message loop running so DocumentCompleted can fire while this waits.
        While Not loaded
            Application.DoEvents()
        End While
        Me.WbLogReport.Document.Body.InnerHtml = content
    End Sub

    Public Function WbLogReport_getContent() As String
        While Not loaded
            Application.DoEvents()
        End While
        Dim content As String = ""
        ' Only real rooms (index 2 and up) get a room-name header, so private messages and
        ' "[Aucun]" send the bare HTML.
        If cbxRoomInclude.SelectedIndex > 1 Then
            content = "Salon: " + cbxRoomInclude.SelectedItem.ToString() + "<br>"
        End If
        content = content + Me.WbLogReport.Document.Body.InnerHtml
        Return content
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim strusr = (Me.txtAgainst.Text).Trim()
        If strusr = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If

        If isValidName(strusr) = False Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux", vbOKOnly)
            Exit Sub
        End If

        ' Option Compare Text makes this comparison, like the room-name match, case-insensitive.
        If strusr.ToLower() = realNick(current_user.name.ToLower()) Then
            MsgBox("Vous ne pouvez pas signaler un abus contre vous meme !", vbOKOnly)
            Exit Sub
        End If

        Dim adress As String
        adress = webConf.serv_selfcert + webConf.queryPage

        Dim strLogReport As String

        strLogReport = WbLogReport_getContent()
        strLogReport = htmlSmileys_to_text(strLogReport)


        ' Removes hover handlers and the cursor style from the rendered log, so the report holds
        ' the text without these display attributes.
        strLogReport = strLogReport.Replace("onmouseover=" & Chr(34) & "this.style.color='orange' " & Chr(34), "")
        strLogReport = strLogReport.Replace("onmouseout=" & Chr(34) & "this.style.color='#FF00FF' " & Chr(34), "")

        strLogReport = strLogReport.Replace("onmouseout=" & Chr(34) & "this.style.color='blue' " & Chr(34), "")
        strLogReport = strLogReport.Replace("onmouseout=" & Chr(34) & "this.style.color='#800000' " & Chr(34), "")

        strLogReport = strLogReport.Replace("CURSOR: hand;", "")

        Dim blocstr As String

        blocstr = "query=abuse_report&abuse_report_version=1&type=MESSAGE&login=" & realNick(current_user.name) & "&against=" & strusr
        ' The message and log are URL-encoded because they can contain "&" and "=", which would
        ' otherwise split the query string.
        blocstr = blocstr & "&message=" & System.Web.HttpUtility.UrlEncode(Me.txtMessage.Text) & "&log_reported=" & HttpUtility.UrlEncode(strLogReport)
        Post_crypted_request(adress, blocstr, webConf.crypt_method, webConf.strkey)
        Me.Hide()
    End Sub

End Class
