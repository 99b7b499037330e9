' Runs one HTTP request (POST, GET or image fetch) for a URL, either blocking the caller or on a
' BackgroundWorker. In blocking mode StartThread picks a wrapper by method and runs it on a
' thread, leaving the outcome in result, result_image or result_exception. In BackgroundWorker
' mode StartThread returns at once: DoWork performs the request and the completion handler passes
' the response to the routine named in postFunction. Option Compare Text makes the postFunction
' comparisons case-insensitive.
Option Compare Text
Imports System.ComponentModel
Public Class clsHTTP_request

    Private _url As String
    Private _data As String
    Private _method As String


    'results
    Private _isImage As Boolean
    ''' <summary>
    ''' Holds the response of the blocking POST and GET wrappers; the async_loadUser_Image and
    ''' async_loadDefaultChanList branches also overwrite it with the raw response.
    ''' </summary>
    Public result As String
    Public result_image As Image
    ''' <summary>
    ''' New sets this to False, so StartThread blocks until the request ends; True hands the request
    ''' to a BackgroundWorker and returns immediately.
    ''' </summary>
    Public runAsBackgroundWorker As Boolean

    'asynch with tasks
    Public postFunction As String

    ''' <summary>
    ''' Passed as the first argument to the async_loadUser_Image and setUser_picture callbacks.
    ''' </summary>
    Public tag As String

    'asynch with BackgroundWorker
    Private WithEvents bgWorker As BackgroundWorker
    ''' <summary>
    ''' Reset in StartThread. The completion handler is attached both by Handles and by AddHandler,
    ''' so it is raised twice per run, and this flag lets only the first call act.
    ''' </summary>
    Private bgwork_got_result As Boolean
    Private bgwork_data_sent As Boolean 'to avoid multiple result despues de cancel
    ''' <summary>
    ''' Set by a failed POST or GET in blocking mode, and by any failed request in BackgroundWorker
    ''' mode; Nothing means no failure was caught.
    ''' </summary>
    Public result_exception As Exception


    'postfunction wrappers

    Public Sub post_wrapper()
        Try
            result = ModHTTP_request.Post_request(_url, _data, "", Nothing, 0, 30000, "", "")
        Catch ex As Exception
            ' Clears result and keeps the exception so no earlier value survives a failed request.
            result = ""
            result_exception = ex
        End Try
    End Sub

    Public Sub get_wrapper()
        Try
            result = ModHTTP_request.Get_request(_url, "", Nothing, 0, 30000, "", "")
        Catch ex As Exception
            result = ""
            result_exception = ex
        End Try
    End Sub

    Public Sub image_wrapper()
        Try
            result_image = ModHTTP_request.Image_request(_url)
        Catch ex As Exception
            ' Unlike the POST and GET wrappers, a failed image request does not keep its exception
            ' and leaves result_image as Nothing.
            result_image = Nothing
        End Try

    End Sub

    'class manage
    Public Sub New(ByVal url As String)
        _url = url
        _data = ""
        ' POST is the default; any method other than POST or IMAGE, in any letter case, is sent as
        ' GET.
        _method = "POST"
        result = ""
        runAsBackgroundWorker = False
        result_exception = Nothing
    End Sub

    Public Property method() As String
        Get
            Return _method
        End Get
        Set(ByVal value As String)
            _method = value
        End Set
    End Property

    Public Property data() As String
        Get
            Return _data
        End Get
        Set(ByVal value As String)
            _data = value
        End Set
    End Property

    Public Sub StartThread()


        If runAsBackgroundWorker = True Then

            bgWorker = New BackgroundWorker
            bgWorker.WorkerReportsProgress = True
            bgWorker.WorkerSupportsCancellation = True
            AddHandler bgWorker.DoWork, AddressOf bgworker_DoWork
            AddHandler bgWorker.RunWorkerCompleted, AddressOf bgworker_RunWorkerCompleted
            bgwork_data_sent = False
            bgwork_got_result = False
            bgWorker.RunWorkerAsync()

        Else

            Dim th As Threading.ThreadStart

            ' ToUpper makes "post" and "Post" pick the POST wrapper; an empty or unknown method
            ' falls through to GET.
            If _method.ToUpper = "POST" Then
                th = AddressOf post_wrapper
            ElseIf _method.ToUpper = "IMAGE" Then
                th = AddressOf image_wrapper
            Else
                th = AddressOf get_wrapper

            End If

            Dim t As New Threading.Thread(th)
            ' A background thread does not keep the process alive if the request never returns.
            t.IsBackground = True
            t.Start()

            ' Joins in 100 ms slices and pumps window messages between them, so the UI keeps
            ' responding while the caller still waits for the wrapper to finish.
            Do
                t.Join(100)
                Application.DoEvents()
            Loop While t.IsAlive = True

        End If


    End Sub

    Private Sub bgworker_DoWork(ByVal sender As Object, _
                             ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim myWorker As BackgroundWorker = CType(sender, BackgroundWorker)

        ' Cleared first so a failure from an earlier run is not reported again; only the first
        ' DoWork after StartThread sends the request.
        result_exception = Nothing
        If Not bgwork_data_sent Then
            bgwork_data_sent = True


            Try

                If _method.ToUpper = "POST" Then
                    e.Result = ModHTTP_request.Post_request(_url, _data, "", Nothing, 0, 30000, "", "")
                ElseIf _method.ToUpper = "IMAGE" Then
                    e.Result = ModHTTP_request.Image_request(_url)
                Else
                    e.Result = ModHTTP_request.Get_request(_url, "", Nothing, 0, 30000, "", "")
                End If

            Catch ex As Exception
                result_exception = ex
                ' An empty string rather than Nothing is returned, so the postFunction dispatch
                ' below still runs after the error has been shown.
                e.Result = ""
            End Try
        End If


    End Sub

    Private Sub bgworker_RunWorkerCompleted( _
      ByVal sender As Object, _
      ByVal e As RunWorkerCompletedEventArgs) _
      Handles bgWorker.RunWorkerCompleted

        If Not bgwork_got_result Then
            bgwork_got_result = True

            If Not result_exception Is Nothing Then

                Dim reason As String = ""
                reason &= result_exception.Message

                ' Strips the scheme from four configured addresses, then rewrites the hosts of the
                ' last three to the serv_url host in the error text before passing it to
                ' parseWebData as an ERROR_HTTP div.
                Dim v1_cert As String = webConf.serv_url.Replace("http://", "").Replace("https://", "")
                Dim v2_auth As String = webConf.serv_auth.Replace("http://", "").Replace("https://", "")
                Dim v3_selfcert As String = webConf.serv_selfcert.Replace("http://", "").Replace("https://", "")
                Dim v4 As String = webConf.server2_url.Replace("http://", "").Replace("https://", "")



                reason = reason.Replace(v2_auth, v1_cert)
                reason = reason.Replace(v3_selfcert, v1_cert)
                reason = reason.Replace(v4, v1_cert)


                parseWebData("<div>ERROR_HTTP:" & reason & "</div>")
            Else
                If Not e.Error Is Nothing Then
                    ' An error occurred while doing the work.

                ElseIf e.Cancelled Then
                    ' The user canceled the operation.

                End If
            End If

            ' A postFunction that matches no branch leaves the response unused.
            If Not e.Result Is Nothing Then
                If Me.postFunction = "parseWebData" Then

                    Try
                        parseWebData(e.Result.ToString)
                    Catch ex As Exception
                        MsgBox("ERROR (code:WBP): " & ex.Message)
                    End Try

                ElseIf Me.postFunction = "async_loadUser_Image" Then

                    result = e.Result.ToString

                    Dim pos1 As Integer
                    Dim pos2 As Integer
                    Dim value As String = ""

                    pos1 = result.IndexOf("<div>Image:")
                    pos2 = result.IndexOf("</div>")

                    ' The marker must appear before the first "</div>"; otherwise an empty value
                    ' is passed on.
                    If pos1 = -1 Or pos2 = -1 Or pos1 >= pos2 Then
                        value = ""
                    Else
                        ' Splits the whole trimmed response at its first colon and keeps the rest,
                        ' so "<div>Image:a.png</div>" gives "a.png</div>", and removing the
                        ' closing tag leaves "a.png".
                        value = Split(result.Trim, ":", 2, CompareMethod.Text)(1).ToString
                        value = value.Replace("</div>", "")
                    End If

                    async_loadUser_Image(Me.tag, value, "")


                ElseIf Me.postFunction = "setUser_picture" Then


                    ' An empty response falls back to the bundled person picture.
                    If e.Result.ToString = "" Or e.Result Is Nothing Then
                        setUser_picture(Me.tag, My.Resources.person)
                    Else
                        setUser_picture(Me.tag, e.Result)
                    End If


                ElseIf Me.postFunction = "WbMiniFiche_setContent" Then

                    ' The form is raised to the top before its content is set.
                    frmMiniFiche1.TopMost = True
                    frmMiniFiche1.WbMiniFiche_setContent(e.Result.ToString)

                ElseIf Me.postFunction = "wbProfile_setContent" Then
                    frmviewProfile1.TopMost = True
                    frmviewProfile1.Show()
                    frmviewProfile1.wbProfile_setContent(e.Result.ToString)


                ElseIf Me.postFunction = "async_loadDefaultChanList" Then
                    result = e.Result.ToString


                    Dim pos1 As Integer
                    Dim pos2 As Integer
                    Dim value As String = ""

                    pos1 = result.IndexOf("<div>CHANLIST_URL:")
                    pos2 = result.IndexOf("</div>")

                    If pos1 = -1 Or pos2 = -1 Or pos1 >= pos2 Then
                        value = ""
                    Else
                        value = Split(result.Trim, ":", 2, CompareMethod.Text)(1).ToString
                        value = value.Replace("</div>", "")
                    End If

                    async_loadDefaultChanList(value, "")

                End If

            End If
        End If

    End Sub


End Class
