' Keeps the state of one chat room and mirrors it onto a ChannelTabPage. The state covers the
' name, topic, user and operator lists, and a history of HTML message fragments. Property setters
' push values straight into the tab's controls, and the add* methods format text as HTML and hand
' it to the tab's browser. The tab's events arrive in the Handles methods below, which send
' protocol commands through Msend. After the constructor, reset must run before use, and most
' methods that touch _tabPage need a tab page to be set.
Option Compare Text

Public Class Channel
    Public name As String
    Public createdTime As Integer
    Private _topic As String
    Public mode As String
    ''' <summary>
    ''' Count shown on the users button: counted up and down by hand until the full list arrives,
    ''' then taken from users.Count.
    ''' </summary>
    Private _nbUsers As Integer
    Public users As New List(Of String)
    Public opers As New List(Of String)
    ''' <summary>
    ''' HTML fragments in display order; addHTMLMessage rebuilds the whole page from this list when
    ''' it grows past capacity.
    ''' </summary>
    Public messages As New List(Of String)


    Public _active As Boolean
    ''' <summary>
    ''' Declared WithEvents, so setTabPage and deleteTabPage also move or drop the Handles
    ''' subscriptions below.
    ''' </summary>
    Private WithEvents _tabPage As ChannelTabPage
    ''' <summary>
    ''' Normal tab icon, restored whenever the channel is no longer marked as modified.
    ''' </summary>
    Public _imageIndex As Integer
    Public is_tabPage_selected As Boolean
    Public userList_received As Boolean
    ''' <summary>
    ''' Set when a floating private-info span has been added, so ClearAllFloatingMsg only calls the
    ''' tab page when there is something to remove.
    ''' </summary>
    Public exist_privateInfo As Boolean

    Private _show_InOut As Boolean
    Public allow_blink As Boolean
    ''' <summary>
    ''' Number of blink timer ticks left before stop_blink runs.
    ''' </summary>
    Private _blink_remaining As Integer

    Public Const ICON_CHAN_MODIFIED As Integer = 11


    ''' <summary>
    ''' Does not call reset, so lists, flags and tab captions stay unset until the caller does.
    ''' </summary>
    Public Sub New(ByVal chanName As String, ByVal chanTabPage As ChannelTabPage)
        name = chanName
        _tabPage = chanTabPage
    End Sub

    ''' <summary>
    ''' allow_blink is cleared before setModified(False), so the reset never starts or stops the
    ''' blink timer. Labels drop "#" from the tab text and show it as "*" in tooltips, so "#help"
    ''' gives a tab "help" and a tooltip ending "*help".
    ''' </summary>
    Public Sub reset()
        users.Clear()
        opers.Clear()
        messages.Clear()
        _nbUsers = 0

        active = False
        is_tabPage_selected = False
        userList_received = False
        exist_privateInfo = False
        show_InOut = True
        allow_blink = False
        If Not _tabPage Is Nothing Then
            _tabPage.Text = name.Replace("#", "")
            _tabPage.channelName = name
            _tabPage.Name = name
            setModified(False)
            _tabPage.btnUsers.ToolTipText = "Utilisateurs dans " & name.Replace("#", "*")
            _tabPage.btnClose.ToolTipText = "Quitter le salon " & name.Replace("#", "*")
            autoResize_chanControl()
        End If
    End Sub

    ''' <summary>
    ''' The topic label gets the width left after the three buttons and a 35 pixel margin, but never
    ''' less than 80. For example, with 500 and buttons of 30 each it gets 500-90-35 = 375, while
    ''' with 100 it would get -25 and is held at 80.
    ''' </summary>
    Public Sub autoResize_chanControl(Optional ByVal parent_width As Integer = 0)
        If parent_width <= 0 Then
            parent_width = _tabPage.TSTChanControl.Width
        End If

        _tabPage.lblTopic.Width = Math.Max(80, parent_width - _tabPage.btnInOut.Width - _tabPage.btnUsers.Width - _tabPage.btnClose.Width - 35)
        ' Under Mono the strip is not laid out again when an item's width changes, so items it moved
        ' to the overflow while the label was wider would stay there. Items coming back from the
        ' overflow get their places only on the second layout.
        _tabPage.TSTChanControl.PerformLayout()
        _tabPage.TSTChanControl.PerformLayout()
    End Sub

    Public ReadOnly Property getTabPage() As ChannelTabPage
        Get
            Return _tabPage
        End Get
    End Property
    ''' <summary>
    ''' Guarded setters then skip the UI, but methods that use _tabPage without a check need a new
    ''' page from setTabPage first.
    ''' </summary>
    Public Sub deleteTabPage()
        _tabPage = Nothing
    End Sub

    Public Property active() As Boolean
        Get
            Return _active
        End Get
        Set(ByVal value As Boolean)
            _active = value
            If Not _tabPage Is Nothing Then
                _tabPage.btnUsers.Enabled = value
                _tabPage.btnClose.Enabled = value
                _tabPage.btnInOut.Enabled = value
            End If
        End Set
    End Property

    Public Sub setTabPage(ByVal newTabPage As ChannelTabPage)
        _tabPage = newTabPage
    End Sub

    Public Property topic() As String
        Get
            Return _topic
        End Get
        Set(ByVal value As String)
            _topic = value
            If Not _tabPage Is Nothing Then
                _tabPage.lblTopic.Text = value
                _tabPage.lblTopic.ToolTipText = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changes the tab icon at once, even while the modified marker is showing.
    ''' </summary>
    Public Property chanImageIndex() As Integer
        Get
            Return _imageIndex
        End Get
        Set(ByVal value As Integer)
            _imageIndex = value
            If Not _tabPage Is Nothing Then _tabPage.ImageIndex = value
        End Set
    End Property

    ''' <summary>
    ''' CRLF becomes &lt;BR&gt; before storing. Past channelMessages_capacity, the oldest
    ''' channelMessages_reduce entries are dropped and the page is fully rebuilt with setHTML;
    ''' otherwise the fragment is only appended. For example, with capacity 200 and reduce 50, the
    ''' 201st message leaves 151 entries on a redrawn page. Afterwards the tab is marked modified
    ''' only when it is not selected and the channel is active.
    ''' </summary>
    Public Sub addHTMLMessage(ByVal html As String)
        Dim i As Integer
        html = html.Replace(vbCrLf, "<BR>")
        messages.Add(html)
        Dim _is_selected As Boolean

        _is_selected = is_tabPage_selected

        If messages.Count > clientConf.channelMessages_capacity Then
            For i = 0 To clientConf.channelMessages_reduce - 1
                messages.RemoveAt(0)
            Next
            html = ""
            For i = 0 To messages.Count - 1
                html &= messages(i)
            Next

            _tabPage.setHTML(html)
        Else
            _tabPage.addHTML(html, _is_selected)
        End If

        If Not is_tabPage_selected And active Then setModified(True)
    End Sub

    ''' <summary>
    ''' Not stored in messages and never marks the tab modified, so a rebuild after a capacity
    ''' overflow will not show it again.
    ''' </summary>
    Public Sub addFloatHTMLMessage(ByVal html As String)
        html = html.Replace(vbCrLf, "<BR>")
        _tabPage.addHTML(html, True)
    End Sub
    ''' <summary>
    ''' The text is HTML-encoded; each format letter then wraps the result, so later letters end up
    ''' outermost ("bi" gives &lt;i&gt;&lt;b&gt;…&lt;/b&gt;&lt;/i&gt;). Under Option Compare Text
    ''' the letter tests also match "B", "I" and "U".
    ''' </summary>
    Public Sub addText(ByVal text As String, ByVal textColor As Color, ByVal textFormat As String)
        Dim textHTML = "<font color=""" & ColorTranslator.ToHtml(textColor) & """  >" & System.Net.WebUtility.HtmlEncode(text) & "</font>"
        Dim i As Integer
        For i = 0 To textFormat.Length - 1
            If textFormat(i) = "b" Then textHTML = "<b>" & textHTML & "</b>"
            If textFormat(i) = "i" Then textHTML = "<i>" & textHTML & "</i>"
            If textFormat(i) = "u" Then textHTML = "<u>" & textHTML & "</u>"
        Next
        Me.addHTMLMessage(textHTML)
    End Sub


    ''' <summary>
    ''' The message body is stripped of tags and given smiley HTML but is not encoded, while sender
    ''' and recipient names are encoded. Any type not in the Select leaves _html empty, and that
    ''' empty entry is still added to the history.
    ''' </summary>
    Public Sub addMessage(ByVal msgType As MessageType, ByVal expediteur As String, Optional ByVal msg As String = "")
        Dim _html As String
        Dim _destinataire As String = ""
        Dim operIndex As Integer

        _html = ""
        msg = strip_html_tags(msg)
        msg = text_to_htmlSmileys(msg)

        ' The original sender must be saved as the recipient before the next step overwrites it
        ' with the current user's nick.
        If msgType = MessageType.MSG_ME_TO_USER Then
            _destinataire = expediteur
        End If

        If msgType = MessageType.MSG_ME_TO_ROOM Or msgType = MessageType.MSG_ME_TO_USER Then
            expediteur = realNick(current_user.name)
        End If
        ' Runs after the own-nick replacement, so the user's own messages also get an operator
        ' class suffix such as "nick (class)", which the click handler later cuts off at "(".
        operIndex = OperList_icase_indexOf(expediteur)
        If operIndex <> -1 Then
            If Not operList(operIndex).className.Trim = "" Then
                expediteur = expediteur & " (" & operList(operIndex).className.Trim & ")"
            End If
        End If
        expediteur = System.Net.WebUtility.HtmlEncode(expediteur)
        _destinataire = System.Net.WebUtility.HtmlEncode(_destinataire)
        Dim chanLabel As String = System.Net.WebUtility.HtmlEncode(name.Replace("#", "*"))

        Select Case msgType
            Case MessageType.MSG_USER
                _html = "<font color=""#FF00FF""><b>" & makeUserLink(expediteur, "#FF00FF") & ": </b></font><font color=black>" & msg & "</font>"
            Case MessageType.MSG_PRIVATE
                _html = makeUserLink(expediteur, "#800000") & "<font color=""#800000""> vous dit: </font><font color=black>" & msg & "</font>"
            Case MessageType.MSG_PRIVATE_INFO
                _html = makeUserLink(expediteur, "#800000") & "<font color=""#800000""> vous dit: </font><font color=black>" & msg & "</font>"
                ' The private_info span marks these fragments as floating ones that
                ' ClearAllFloatingMsg can remove through the tab page.
                _html = "<span id=private_info>" & _html & "</span>"
                exist_privateInfo = True
            Case MessageType.MSG_JOIN
                _html = "<b style='font-size:11pt'>" & makeUserLink(expediteur, "blue") & "</b><font color=blue style='font-size:11pt'><b> a rejoint " & chanLabel & "</b></font><br>"
            Case MessageType.MSG_PART
                ' Part, quit, kick and ban lines show the name as plain text, not as a clickable
                ' pseudo span.
                _html = "<font color=blue>" & expediteur & " </font><font color=blue> a quitté " & chanLabel & "</font><br>"
            Case MessageType.MSG_QUIT
                _html = "<font color=blue>" & expediteur & " </font><font color=blue> a quitté le club</font><br>"
            Case MessageType.MSG_KBAN
                _html = "<font color=red>" & expediteur & " </font><font color=red> a été kické du club, raison: " & msg & "</font><br>"
            Case MessageType.MSG_KICK
                _html = "<font color=blue>" & expediteur & " </font><font color=blue> a été kické de  " & chanLabel & " par </font><font color=blue>" & msg & "</font><br>"
            Case MessageType.MSG_ME_TO_ROOM
                _html = "<font color=""#000000""><b>" & expediteur & ":</b> </font><font color=black>" & msg & "</font>"
            Case MessageType.MSG_ME_TO_USER
                _html = "<font color=""#000000""><b>" & expediteur & "</font></b> à " & makeUserLink(_destinataire, "#800000") & ": <font color=black>" & msg & "</font>"
            Case MessageType.MSG_INFO
                _html = "<font color=orange>" & msg & "</font>"
        End Select


        If msgType = MessageType.MSG_PRIVATE_INFO Then
            Me.addFloatHTMLMessage(_html)
        Else
            Me.addHTMLMessage(_html)
        End If

    End Sub

    ''' <summary>
    ''' Neither text nor target is encoded; clicks on such links reach tabPage_wbMessage_navigating,
    ''' which reads the command from the URL query.
    ''' </summary>
    Public Sub addLink(ByVal msgLink As String, ByVal target As String)
        Dim _html As String
        _html = "<a href=""" & target & """ style=""font-size:11pt;"" >" & msgLink & "</a><br>"
        Me.addHTMLMessage(_html)
    End Sub

    Public Sub addInformation(ByVal msgInfo As String)
        Me.addText(msgInfo, Color.Blue, "")
    End Sub

    Public Sub addCritical(ByVal msg As String)
        Me.addText(msg, Color.Red, "")
    End Sub

    ''' <summary>
    ''' Before the user list arrives the server-sent value is kept; afterwards the value is ignored
    ''' and users.Count is used.
    ''' </summary>
    Public Property nbUsers() As Integer
        Get
            Return _nbUsers
        End Get
        Set(ByVal value As Integer)
            If Not userList_received Then
                _nbUsers = value
            Else
                _nbUsers = users.Count
            End If
            btnUsers_updateText()
        End Set
    End Property

    Public Sub Users_add(ByVal UserName As String)
        ' The duplicate check looks up the name as given and with any "@" removed.
        If users.IndexOf(UserName.Replace("@", "")) = -1 And users.IndexOf(UserName) = -1 Then
            StringList_insertTri(users, UserName)
            If userList_received Then
                _nbUsers = users.Count
            Else
                _nbUsers += 1
            End If
            btnUsers_updateText()
        End If
    End Sub

    ''' <summary>
    ''' Removes both the plain and the "@"-prefixed form. Before the list arrives the count drops by
    ''' one even when nothing was removed, held at 0 (a count of 0 stays 0).
    ''' </summary>
    Public Function Users_remove(ByVal userName As String) As Boolean
        Dim bRet1, bRet2 As Boolean
        bRet1 = users.Remove(userName)
        bRet2 = users.Remove("@" & userName)
        If userList_received Then
            _nbUsers = users.Count
        Else
            _nbUsers = Math.Max(0, _nbUsers - 1)
        End If
        btnUsers_updateText()
        Return bRet1 Or bRet2
    End Function

    Public Sub btnUsers_updateText()
        _tabPage.btnUsers.Text = "(" & _nbUsers & ")"
    End Sub

    Public Sub Users_showList()
        frmUserInChannel.Show()
        frmUserInChannel.Activate()
        ' The grid's Tag records which channel the shown list belongs to.
        frmUserInChannel.gridUserList.Tag = name
        frmUserInChannel.gridUserList_update(users, opers)
        frmUserInChannel.title_setNbUsers(users.Count)
    End Sub

    ''' <summary>
    ''' The icon is only assigned when it differs, and blinking starts or stops only if allow_blink
    ''' is set.
    ''' </summary>
    Public Sub setModified(ByVal state As Boolean)
        If state Then
            If _tabPage.ImageIndex <> ICON_CHAN_MODIFIED Then
                _tabPage.ImageIndex = ICON_CHAN_MODIFIED
            End If
        Else
            If _tabPage.ImageIndex <> chanImageIndex Then
                _tabPage.ImageIndex = chanImageIndex
            End If
        End If
        If allow_blink Then
            If state Then
                Me.start_blink()
            Else
                Me.stop_blink()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Eight one-second ticks: starting from the modified icon, the icon toggles eight times and
    ''' ends on the marker before stop_blink runs.
    ''' </summary>
    Public Sub start_blink()
        _blink_remaining = 8
        _tabPage.timerBlink.Interval = 1000
        _tabPage.timerBlink.Enabled = True
    End Sub

    ''' <summary>
    ''' When the tab is not selected the modified marker is put back, even when called through
    ''' setModified(False).
    ''' </summary>
    Public Sub stop_blink()
        _tabPage.timerBlink.Enabled = False
        If Not is_tabPage_selected Then _tabPage.ImageIndex = ICON_CHAN_MODIFIED
    End Sub

    ''' <summary>
    ''' The "pseudo" class is what the click handler looks for; the name turns orange on hover and
    ''' returns to its own color.
    ''' </summary>
    Private Function makeUserLink(ByVal pseudo As String, ByVal colorhtml As String) As String
        Return "<span class=""pseudo"" style='cursor:hand;color:" & colorhtml & ";' onmouseover=""this.style.color='orange' "" onmouseout=""this.style.color='" & colorhtml & "' "">" & pseudo & "</span>"
    End Function

    ''' <summary>
    ''' Only clicks on pseudo spans open the user menu. Any oper class suffix is cut at "(", so
    ''' "nick (class)" selects "nick". Any exception is ignored and no menu appears.
    ''' </summary>
    Public Sub tabPage_wbMessageElement_MouseClick(ByVal srcElement As HtmlElement, ByVal e As System.Windows.Forms.HtmlElementEventArgs) Handles _tabPage.onwbMessageElement_Click
        If Not srcElement Is Nothing Then
            Try
                If srcElement.GetAttribute("classname").ToUpper = "PSEUDO" Then
                    Dim usr_name As String
                    usr_name = srcElement.InnerText
                    If usr_name.IndexOf("(") <> -1 Then usr_name = usr_name.Substring(0, usr_name.IndexOf("(")) 'Oper Cut
                    frmChat1.TSMSelectedUser.Text = usr_name.Trim
                    frmChat1.popupMenu1.Show(_tabPage.wbMessage, e.MousePosition.X, e.MousePosition.Y)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The command is the text after "?" and then after the first "=", so "…?cmd=join_help" gives
    ''' "join_help". Apart from the early exit when no channel slot is free, navigation is cancelled
    ''' so the message view is kept.
    ''' </summary>
    Private Sub tabPage_wbMessage_navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles _tabPage.onwbMessage_navigating
        Dim clicked_link, lnk_comand As String
        Dim i, free_chan As Integer
        clicked_link = e.Url.ToString
        If clicked_link.IndexOf("?") <> -1 Then
            lnk_comand = clicked_link.Substring(clicked_link.IndexOf("?") + 1)
            i = lnk_comand.IndexOf("=")
            If i <> -1 Then lnk_comand = lnk_comand.Substring(i + 1)
            If lnk_comand = "select_room" Then
                frmMain1.btnChat.PerformClick()
            ElseIf lnk_comand = "join_help" Then
                free_chan = get_free_channelIndex()
                If free_chan = -1 Then
                    MsgBox("Vous avez atteint le nombre maximal de salons ", MsgBoxStyle.Information)
                    Exit Sub
                End If
                Msend("JOIN " & protoclConf.helpChannel & vbNewLine)
            End If
        End If
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Only the flag is stored here; the setter updates the button's checked state and tooltip when
    ''' a tab page exists.
    ''' </summary>
    Public Property show_InOut() As Boolean
        Get
            Return _show_InOut
        End Get
        Set(ByVal value As Boolean)
            _show_InOut = value
            If _tabPage Is Nothing Then Exit Property
            _tabPage.btnInOut.Checked = value
            If value Then
                _tabPage.btnInOut.ToolTipText = "Ne plus afficher les messages d'entrées/sorties"
            Else
                _tabPage.btnInOut.ToolTipText = "Afficher les messages d'entrées/sorties"
            End If
        End Set
    End Property


    Public Sub tabPage_btnInOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _tabPage.onbtnInOut_Click
        show_InOut = Not _show_InOut
        If _show_InOut Then
            addInformation("Affichage des messages d'entrées/sorties: activé" & vbNewLine)
        Else
            addInformation("Affichage des messages d'entrées/sorties: desactivé" & vbNewLine)
        End If
    End Sub

    ''' <summary>
    ''' NAMES is requested only while the full list has not yet arrived, but the form opens at once
    ''' with the current lists.
    ''' </summary>
    Public Sub tabPage_btnUsers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _tabPage.onbtnUsers_Click
        If Not userList_received Then
            frmUserInChannel.lblDesc.Text = "Actualisation en cours ..."
            Msend("Names " & name & vbNewLine)
        End If
        Users_showList()
    End Sub

    ''' <summary>
    ''' The default button is No. Only PART is sent here; the channel itself is not cleared in this
    ''' method.
    ''' </summary>
    Public Sub tabPage_btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _tabPage.onbtnClose_Click
        Dim point1 As DialogResult
        point1 = MessageBox.Show("Voulez vous quitter " & name.Replace("#", "*") & "?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If point1 = Windows.Forms.DialogResult.Yes Then
            Msend("PART " & name & vbNewLine)
        End If
    End Sub

    ''' <summary>
    ''' Swaps between the normal icon and the marker each tick and calls stop_blink when the counter
    ''' reaches 0.
    ''' </summary>
    Public Sub tabPage_timerBlink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _tabPage.ontimerBlink_Tick
        If _tabPage.ImageIndex = ICON_CHAN_MODIFIED Then
            _tabPage.ImageIndex = chanImageIndex
        Else
            _tabPage.ImageIndex = ICON_CHAN_MODIFIED
        End If
        _blink_remaining = _blink_remaining - 1
        If _blink_remaining = 0 Then stop_blink()
    End Sub

    Public Sub ClearAllFloatingMsg()
        If exist_privateInfo Then
            _tabPage.DeleteAllPrivateMsgInfo()
            exist_privateInfo = False
        End If
    End Sub

End Class
