Option Explicit On

Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' The connection to the chat server behind mainCnx: it connects within timeoutMSec, registers the
''' user, sends each command as one line, reads in the background and hands every received chunk
''' to parseIRCData on the thread of m_synchr. A lost connection starts the auto-reconnect.
''' </summary>
Public Class TorvenexSocket
    Public remoteHost As String
    Public remotePort As Integer
    Public timeoutMSec As Integer = 30000
    Public m_synchr As ISynchronizeInvoke
    Public state As TorvenexSocketState = TorvenexSocketState.Disconnected

    Private client As TcpClient
    Private stream As NetworkStream

    Private Delegate Sub receivedDelegate(ByVal data As String)
    Private ReadOnly pending As New Queue(Of String)
    Private parsing As Boolean

    Public ReadOnly Property Connected As Boolean
        Get
            Return state = TorvenexSocketState.Connected
        End Get
    End Property

    Public Sub Connect(ByVal host As String, ByVal port As Integer)
        Close()
        state = TorvenexSocketState.Connecting
        client = New TcpClient()
        Try
            Dim ar As IAsyncResult = client.BeginConnect(host, port, Nothing, Nothing)
            If Not ar.AsyncWaitHandle.WaitOne(timeoutMSec) Then Throw New SocketException(SocketError.TimedOut)
            client.EndConnect(ar)
        Catch
            Close()
            Throw
        End Try
        stream = client.GetStream()
        state = TorvenexSocketState.Connected
        Dim reader As New Thread(AddressOf receive_loop)
        reader.IsBackground = True
        reader.Start(client)

        If scrabConf.serv_pass <> "" Then send("PASS " & scrabConf.serv_pass)
        send("NICK " & current_user.name)
        send("USER " & realNick(current_user.name) & " 0 * :" & realNick(current_user.name))
    End Sub

    ''' <summary>
    ''' Sends a command; the line end is added when the caller did not put one.
    ''' </summary>
    Public Sub send(ByVal s As String)
        If Not Connected Then Return
        If Not s.EndsWith(vbLf) Then s &= vbCrLf
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(s)
        Try
            SyncLock Me
                stream.Write(bytes, 0, bytes.Length)
            End SyncLock
        Catch ex As Exception
            Close()
        End Try
    End Sub

    Private Sub Close()
        state = TorvenexSocketState.Disconnected
        If client IsNot Nothing Then client.Close()
        client = Nothing
    End Sub

    Private Sub receive_loop(ByVal cnx As Object)
        Dim tcp As TcpClient = CType(cnx, TcpClient)
        Dim decoder As Decoder = Encoding.UTF8.GetDecoder()
        Dim buffer(8191) As Byte
        Dim chars(8191) As Char
        Dim n As Integer
        Do
            Try
                n = tcp.GetStream().Read(buffer, 0, buffer.Length)
            Catch ex As Exception
                n = 0
            End Try
            If n <= 0 Then Exit Do
            Dim count As Integer = decoder.GetChars(buffer, 0, n, chars, 0)
            to_ui(AddressOf parse, New String(chars, 0, count))
        Loop
        If tcp Is client Then to_ui(AddressOf connection_lost, CStr(tcp.GetHashCode()))
    End Sub

    ''' <summary>
    ''' Hands the chunks to parseIRCData one after the other: a chunk that comes while the parser
    ''' still works on an earlier one (a new room tab waits for its page and lets the window
    ''' messages run) is parsed after it, so the replies to a JOIN find their room.
    ''' </summary>
    Private Sub parse(ByVal data As String)
        pending.Enqueue(data)
        If parsing Then Return
        parsing = True
        Try
            While pending.Count > 0
                parseIRCData(pending.Dequeue())
            End While
        Finally
            parsing = False
        End Try
    End Sub

    Private Sub to_ui(ByVal target As receivedDelegate, ByVal data As String)
        Dim synchr As ISynchronizeInvoke = m_synchr
        If synchr IsNot Nothing Then synchr.BeginInvoke(target, New Object() {data})
    End Sub

    Private Sub connection_lost(ByVal data As String)
        ' a new connection may have been opened meanwhile: only the lost one is closed
        If client Is Nothing OrElse CStr(client.GetHashCode()) <> data Then Return
        Close()
        current_user.state = UserStatusEnum.DISCONNECTED
        MDIParent1.set_lstatus(False)
        If current_user.allow_auto_reconnect Then
            nb_connexion_tries = max_connexion_tries
            connect_to_serv(True)
        End If
    End Sub
End Class
