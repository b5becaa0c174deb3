' Uploads a queue of note files to a cloud server one at a time, showing progress in this dialog.
' For each queue entry, runUpload asks the server for an upload token and a target URL.
' getRequestUpload then writes a multipart body that holds the form fields and the file.
' getResponseUpload reads the server's reply and calls nextUpload, which starts the next entry or
' finishes. The code shares uploadIndex, uploadPostString, the shared request wReq and the shared
' cookie container across UI and thread-pool threads. Any server error or request failure shows a
' message and closes the dialog, which ends the queue.
Imports System.Net
Imports System.IO

Public Class frmCloudUpload
    ''' <summary>
    ''' The same boundary is used in the Content-Type header and in every part of the body, so it
    ''' must not change while a request is being written; the tick count in hex makes it differ
    ''' between dialog instances.
    ''' </summary>
    Private boundary As String = "---------------------------" & DateTime.Now.Ticks.ToString("x")

    Public Sub New()
        InitializeComponent()
    End Sub

    '전체 업로드 완료
    Delegate Sub finishedUploadCallBack()
    ''' <summary>
    ''' Invoke moves the call onto the UI thread, because this is reached from the thread-pool
    ''' callback of the last upload.
    ''' </summary>
    Private Sub finishedUpload()
        If Me.InvokeRequired Then
            Dim d As New finishedUploadCallBack(AddressOf finishedUpload)
            Me.Invoke(d, New Object() {})
        Else
            MsgBox("업로드가 모두 완료되었습니다.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "업로드 완료")
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Queue position shared by the UI thread and the async callbacks; it only advances in
    ''' nextUpload, after an entry's reply has been handled.
    ''' </summary>
    Dim uploadIndex As Integer
    Dim uploadPostString As String

    Delegate Sub runUploadCallBack()
    ''' <summary>
    ''' The first call comes from Load; later calls come from callback threads through nextUpload,
    ''' which is why the method marshals itself onto the UI thread.
    ''' </summary>
    Private Sub runUpload()
        If Me.InvokeRequired Then
            Dim d As New runUploadCallBack(AddressOf runUpload)
            Me.Invoke(d, New Object() {})
        Else
            ' Column 1 is sent as groupcount, and an entry with a value of zero or less is
            ' reported instead of uploaded; the queue then moves on as after an upload.
            If queueUploadList(uploadIndex, 1) <= 0 Then
                MsgBox("업로드할 파일이 유효하지 않습니다." & vbCrLf & queueUploadList(uploadIndex, 0), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "업로드 오류")
                Call nextUpload()
            Else
                ' For example, with index 0 of 3 the label shows "(1/3)" and the bar shows 0, so
                ' the bar counts finished entries.
                Me.labTotal.Text = "전체 파일 (" & (uploadIndex + 1) & "/" & queueUploadListCount & ")"
                Me.pbarTotal.Value = uploadIndex

                '업로드 토큰
                Dim uploadTokenReqUri As String = "https://cloud-notes.example:40000/cloud/_get_upload_token.php"

                ' The token request runs synchronously on the UI thread, so the form does not
                ' respond until the server replies.
                wReq = HttpWebRequest.Create(uploadTokenReqUri)
                wReq.Method = "POST"
                wReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
                ' Both requests use the shared cookie container, so any session cookies the token
                ' reply sets are sent again with the upload.
                wReq.CookieContainer = wCookie

                Dim body As String
                Try
                    Dim wWriter As New StreamWriter(wReq.GetRequestStream())
                    wWriter.Write("platform=win&thisver=1.11&server=" & uploadCloudServer & "&uploadtype=" & uploadType & "&cloudhash=" & uploadCloudHash)
                    wWriter.Close()
                    wWriter.Dispose()
                    wWriter = Nothing

                    wRes = wReq.GetResponse()
                    ' Adds the cookies from this reply to the shared container, so the upload
                    ' request that follows sends them.
                    wCookie.Add(wRes.Cookies)

                    Dim rStreamReader As StreamReader = New StreamReader(wRes.GetResponseStream, System.Text.Encoding.GetEncoding("utf-8"))
                    body = rStreamReader.ReadToEnd
                    rStreamReader.Dispose()
                    rStreamReader = Nothing
                Catch ex As WebException
                    Call uploadFailed(ex)
                    Exit Sub
                End Try
                ' The reply is split on "|", with status first: "error|reason" or
                ' "success|token|url".
                Dim sTokens() As String = Split(body, "|")

                ' Every error reason shows a message and closes the dialog, so the queue stops at
                ' this entry.
                If sTokens(0) = "error" Then
                    If sTokens(1) = "auth" Then
                        MsgBox("로그인 정보가 올바르지 않습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                        Call closeMe()
                    ElseIf sTokens(1) = "permission" Then
                        MsgBox("권한이 없는 파일 입니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                        Call closeMe()
                    ElseIf sTokens(1) = "uploadtype" Then
                        MsgBox("올바르지 않은 클라우드 정보입니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                        Call closeMe()
                    ElseIf sTokens(1) = "noserver" Then
                        MsgBox("서버에 접속할 수 없습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                        Call closeMe()
                    ElseIf sTokens(1) = "nofile" Then
                        MsgBox("업로드할 파일이 유효하지 않습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                        Call closeMe()
                    Else
                        MsgBox("기타 오류 : " & sTokens(1), MsgBoxStyle.Exclamation, "업로드 실패")
                        Call closeMe()
                    End If

                ElseIf sTokens(0) = "success" Then
                    ' 받아온 토큰을 이용하여 업로드 url 생성
                    Dim sUploadUrl As String = sTokens(2)
                    Dim sToken As String = sTokens(1)

                    Dim sFinalUrl As String = sUploadUrl & "?token=" & sToken
                    ' getRequestUpload later splits this string on "&" and then "=", and unescapes
                    ' each value, so the title is escaped here: "&" and "=" in it are kept. It is
                    ' kept in a field because that method runs later on another thread.
                    uploadPostString = "token=" & sToken & "&cloudhash=" & uploadCloudHash & "&uploadtype=" & uploadType & "&notetitle=" & Uri.EscapeDataString(queueUploadList(uploadIndex, 0)) & "&groupcount=" & queueUploadList(uploadIndex, 1) & "&notetype=" & queueUploadList(uploadIndex, 3)

                    '업로드
                    wReq = System.Net.HttpWebRequest.Create(sFinalUrl)
                    ' The boundary named here must match the one getRequestUpload writes between
                    ' the parts.
                    wReq.ContentType = "multipart/form-data; boundary=" & boundary
                    wReq.Method = "POST"
                    wReq.CookieContainer = wCookie
                    wReq.KeepAlive = True

                    ' Returns at once and frees the UI thread; getRequestUpload then runs on a
                    ' thread-pool thread with the request passed as its state.
                    Dim Result As IAsyncResult = wReq.BeginGetRequestStream(AddressOf getRequestUpload, wReq)
                End If
            End If
        End If
    End Sub

    Private Sub getRequestUpload(ByVal asynchronousResult As IAsyncResult)
        ' Each part starts with CRLF, "--", the boundary and CRLF, so the same bytes both end the
        ' previous part and open the next.
        Dim boundaryBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(vbCrLf & "--" & boundary & vbCrLf)
        ' Column 4 holds the path of the file that is opened and sent for this entry.
        Dim ul As String = queueUploadList(uploadIndex, 4)

        Dim req As HttpWebRequest = CType(asynchronousResult.AsyncState, HttpWebRequest)
        Try
            Dim postStream As Stream = req.EndGetRequestStream(asynchronousResult)

            ' Each field part is a Content-Disposition header, a blank line, then the value.
            Dim postDataFormat As String = "Content-Disposition: form-data; name=""{0}""" & vbCrLf & vbCrLf & "{1}"
            Dim arrUploadPostString() As String = Split(uploadPostString, "&")
            Dim i As Integer
            For i = 0 To arrUploadPostString.Length - 1
                postStream.Write(boundaryBytes, 0, boundaryBytes.Length)
                Dim str() As String = Split(arrUploadPostString(i), "=")
                ' For example, "notetitle=My%20Note" becomes field name "notetitle" with value "My
                ' Note".
                Dim postText As String = String.Format(postDataFormat, str(0), Uri.UnescapeDataString(str(1)))
                Dim postBuffer As Byte() = System.Text.Encoding.UTF8.GetBytes(postText)
                postStream.Write(postBuffer, 0, postBuffer.Length)
            Next

            postStream.Write(boundaryBytes, 0, boundaryBytes.Length)

            ' The file part adds a filename and a Content-Type line to the header; the whole path
            ' from column 4 is sent as the filename.
            Dim fileDataFormat As String = "Content-Disposition: form-data; name=""{0}""; filename=""{1}""" & vbCrLf & "Content-Type: {2}" & vbCrLf & vbCrLf
            Dim fileHeader As String = String.Format(fileDataFormat, "notefile", ul, "application/octet-stream")
            Dim fileHeaderBuffer As Byte() = System.Text.Encoding.UTF8.GetBytes(fileHeader)
            postStream.Write(fileHeaderBuffer, 0, fileHeaderBuffer.Length)
            Using fileStream As System.IO.FileStream = New System.IO.FileStream(ul, System.IO.FileMode.Open, System.IO.FileAccess.Read)

                Dim buffer As Byte() = New Byte(4095) {}
                Dim chunkSize As Integer = 0
                Dim totalCountChunk As Integer = 0
                ' InlineAssignHelper stores the number of bytes read and returns it, so the loop
                ' stops when Read returns 0. A 10000-byte file is sent as 4096, 4096 and 1808
                ' bytes.
                Do While InlineAssignHelper(chunkSize, fileStream.Read(buffer, 0, buffer.Length)) <> 0
                    postStream.Write(buffer, 0, chunkSize)
                    totalCountChunk = totalCountChunk + 1
                Loop
            End Using

            ' The closing boundary has a trailing "--", which marks the end of the multipart body.
            Dim boundaryEndBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(vbCrLf & "--" & boundary & "--" & vbCrLf)
            postStream.Write(boundaryEndBytes, 0, boundaryEndBytes.Length)
            ' The body must be complete and the stream closed before the response can be
            ' requested.
            postStream.Close()

            '다시 리퀘스트
            Dim Result As IAsyncResult = req.BeginGetResponse(AddressOf getResponseUpload, req)
        Catch ex As WebException
            Call uploadFailed(ex)
        Catch ex As IOException
            ' An IOException, such as a file that cannot be opened or read, also closes the dialog
            ' and stops the queue.
            Call uploadFailed(ex)
        End Try
    End Sub

    Dim uploadFinalGetUrl As String
    ''' <summary>
    ''' Runs on a thread-pool thread; the reply has the same "status|reason" shape as the token
    ''' reply.
    ''' </summary>
    Private Sub getResponseUpload(ByVal asynchronousResult As IAsyncResult)
        Dim req As HttpWebRequest = asynchronousResult.AsyncState
        Dim res As HttpWebResponse
        Try
            ' An HTTP error status or an aborted request ends up in uploadFailed, not in the
            ' reason checks below.
            res = req.EndGetResponse(asynchronousResult)
        Catch ex As WebException
            Call uploadFailed(ex)
            Exit Sub
        End Try

        Dim s As Stream = res.GetResponseStream

        Dim rStreamReader As StreamReader = New StreamReader(s)
        Dim body As String = rStreamReader.ReadToEnd
        Dim sTokens() As String = Split(body, "|")

        If sTokens(0) = "error" Then
            If sTokens(1) = "fileext" Then
                MsgBox("업로드할 수 있는 파일 종류가 아닙니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "filesize" Then
                MsgBox("한번에 업로드 가능한 용량을 초과하였습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "final" Then
                MsgBox("서버에서 파일 연결에 실패하였습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "nofile" Then
                MsgBox("업로드할 파일이 유효하지 않습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "count" Then
                MsgBox("최대 업로드 노트 수를 초과하였습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "totalsize" Then
                MsgBox("최대 업로드 노트 용량을 초과하였습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "filesize" Then
                MsgBox("한번에 업로드 가능한 용량을 초과하였습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            ElseIf sTokens(1) = "closed" Then
                MsgBox("이 클라우드에 업로드 할 권한이 없습니다.", MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            Else
                MsgBox("기타 오류 : " & sTokens(1), MsgBoxStyle.Exclamation, "업로드 실패")
                Call closeMe()
            End If

        ElseIf sTokens(0) = "success" Then

        End If

        ' The reader and the response are closed before the next entry starts, so the next request
        ' does not wait on this connection.
        s.Close()
        rStreamReader.Close()
        res.Close()

        ' After an error the dialog is already closed and the queue stops; after any other reply
        ' it moves on, and the dialog finishes once the index reaches the count.
        If sTokens(0) = "error" Then Exit Sub
        Call nextUpload()
    End Sub

    ''' <summary>
    ''' Moves the queue on to the next entry, and finishes once the index reaches the count.
    ''' </summary>
    Private Sub nextUpload()
        ' For example, with a count of 3 the index goes 0, 1, 2; when it reaches 3 the queue
        ' finishes.
        uploadIndex = uploadIndex + 1
        If uploadIndex = queueUploadListCount Then
            Call finishedUpload()
        Else
            Call runUpload()
        End If
    End Sub

    ''' <summary>
    ''' A request that fails (no connection, an HTTP error status) is reported and the dialog closes,
    ''' so the queue stops. A request that btnCancel_Click aborted is not reported: the dialog is
    ''' already closed.
    ''' </summary>
    Private Sub uploadFailed(ByVal ex As Exception)
        If TypeOf ex Is WebException AndAlso DirectCast(ex, WebException).Status = WebExceptionStatus.RequestCanceled Then Exit Sub
        MsgBox("업로드에 오류가 발생하였습니다." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "업로드 오류")
        Call closeMe()
    End Sub

    '업로드 창 닫기
    Delegate Sub closeMeCallBack()
    ''' <summary>
    ''' Close has to run on the UI thread, and this is called from the async callbacks as well as
    ''' from UI code.
    ''' </summary>
    Private Sub closeMe()
        If Me.InvokeRequired Then
            Dim d As New closeMeCallBack(AddressOf closeMe)
            Me.Invoke(d, New Object() {})
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Assigns the value to the variable passed by reference and returns that value, so a Do While
    ''' condition can store a result and test it in one expression.
    ''' </summary>
    Private Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    Private Sub frmCloudUpload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The maximum equals the entry count, and the bar's value is the current index.
        Me.pbarTotal.Maximum = queueUploadListCount

        uploadIndex = 0
        Call runUpload()
    End Sub

    '취소
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Aborting the shared request makes a pending callback fail with RequestCanceled, so the
        ' queue stops without a second message.
        wReq.Abort()
        Me.Close()
    End Sub

End Class
