' Downloads a queue of cloud notes one file at a time into a chosen folder. A caller fills the
' queue with addQueue, sets the folder with setPath, then calls startQueue. For each hash,
' runQueue posts to the token endpoint and parses the reply. It then sends a HEAD request to learn
' the file name and size, and starts an asynchronous download. When a download completes, the
' handler advances nowIndex and calls runQueue again until every hash is done. Any error shows a
' message and closes the form.
Imports System.IO
Imports System.ComponentModel
Imports System.Net
Imports System.Text

Public Class frmCloudDownload
    ''' <summary>
    ''' Holds up to 101 hashes (indices 0 to 100); queueHashCount is both the next free slot and the
    ''' number queued.
    ''' </summary>
    Dim queueHash(100) As String
    Dim queueHashCount As Integer
    ''' <summary>
    ''' Index of the hash being processed; it moves forward only after a download finishes without
    ''' error or cancellation.
    ''' </summary>
    Dim nowIndex As Integer = 0
    Dim nowFileName As String
    ''' <summary>
    ''' After the HEAD request this is the size in whole megabytes, so a Content-Length of 3,500,000
    ''' becomes 3; any file under 1 MB becomes 0 and gets the marquee progress display.
    ''' </summary>
    Dim nowFileSize As Integer
    Dim savePath As String

    ''' <summary>
    ''' One client serves every file in the queue; finishing or cancelling disposes it and sets it
    ''' to Nothing.
    ''' </summary>
    Dim client As New CookieWebClient

    Public Delegate Sub closeMeCallBack()
    ''' <summary>
    ''' Marshals onto the form's thread through Invoke, so it can be called from any thread.
    ''' </summary>
    Private Sub closeMe()
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.InvokeRequired Then
            Dim d As New closeMeCallBack(AddressOf closeMe)
            Me.Invoke(d, New Object() {})
        Else
            Me.Close()
        End If
    End Sub

    Private Sub frmCloudDownload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pbarThis.Maximum = 100

        ' The file download sends the same cookies as the token and HEAD requests.
        client.CookieContainer = wCookie

        AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
        AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted
    End Sub

    Public Sub addQueue(hash As String)
        queueHash(queueHashCount) = hash
        queueHashCount = queueHashCount + 1
    End Sub

    Public Sub setPath(path As String)
        savePath = path
    End Sub

    ''' <summary>
    ''' Expects addQueue and setPath to have been called; the first runQueue runs synchronously from
    ''' here.
    ''' </summary>
    Public Sub startQueue()
        pbarTotal.Maximum = queueHashCount
        labTotal.Text = "전체 파일 (" & (nowIndex + 1) & "/" & queueHashCount & ")"
        If client.IsBusy = False Then
            runQueue()
        Else
            MsgBox("현재 다운로드중인 클라우드 파일이 있습니다.", MsgBoxStyle.Exclamation, "다운로드 실패")
            Me.Close()
        End If
    End Sub

    Public Delegate Sub runQueueCallBack()
    Private Sub runQueue()
        If Me.InvokeRequired Then
            Dim d As New runQueueCallBack(AddressOf runQueue)
            Me.Invoke(d, New Object() {})
        Else
            Dim Path As String = "https://note.example:40000/cloud/_get_download_token.php?hash=" & queueHash(nowIndex)
            wReq = DirectCast(HttpWebRequest.Create(Path), HttpWebRequest)
            wReq.Method = "POST"
            wReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
            wReq.CookieContainer = wCookie


            ' A network failure or an HTTP error status is reported like a failed download.
            Dim Value As String
            ' Value is assigned only inside this Try, and a WebException leaves the method, so
            ' Split below always gets the server's reply.
            Try
                Dim wSw As New StreamWriter(wReq.GetRequestStream())
                wSw.Write("platform=win&thisver=1.11&hash=" & queueHash(nowIndex))
                wSw.Close()
                wSw.Dispose()
                wSw = Nothing


                wRes = DirectCast(wReq.GetResponse(), HttpWebResponse)
                ' Cookies from the reply are kept, so later requests in this queue carry them.
                wCookie.Add(wRes.Cookies)

                Dim wSr As New StreamReader(wRes.GetResponseStream(), Encoding.GetEncoding("utf-8"))
                Value = wSr.ReadToEnd()

                wSr.Dispose()
                wSr = Nothing
            Catch ex As WebException
                MsgBox("다운로드에 문제가 발생하였습니다." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "다운로드 오류")
                closeMe()
                Exit Sub
            End Try


            ' The reply is pipe-separated: "error|reason" or "success|token|uri". For example,
            ' "success|T1|U" gives path1 "U?token=T1"; any other first field is treated as invalid
            ' data.
            Dim res() As String = Split(Value, "|")

            If res(0) = "error" Then
                If res(1) = "auth" Then
                    MsgBox("로그인 정보가 올바르지 않습니다.", MsgBoxStyle.Exclamation, "다운로드 실패")
                    closeMe()
                ElseIf res(1) = "permission" Then
                    MsgBox("권한이 없는 파일 입니다.", MsgBoxStyle.Exclamation, "다운로드 실패")
                    closeMe()
                ElseIf res(1) = "noserver" Then
                    MsgBox("서버에 접속할 수 없습니다.", MsgBoxStyle.Exclamation, "다운로드 실패")
                    closeMe()
                ElseIf res(1) = "nofile" Then
                    MsgBox("서버에 파일이 없습니다.", MsgBoxStyle.Exclamation, "다운로드 실패")
                    closeMe()
                Else
                    MsgBox("기타 오류 : " & res(1), MsgBoxStyle.Exclamation, "다운로드 실패")
                    closeMe()
                End If
            ElseIf res(0) = "success" Then
                Dim token As String = res(1)
                Dim uri As String = res(2)
                Dim path1 As String
                path1 = uri & "?token=" + token

                ' headeronly=1 with HEAD fetches only the headers, to get the file name and size
                ' before downloading.
                wReq = DirectCast(WebRequest.Create(path1 & "&headeronly=1"), HttpWebRequest)
                wReq.Method = "HEAD"
                wReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
                wReq.CookieContainer = wCookie

                labTotal.Text = "전체 파일 (" & (nowIndex + 1) & "/" & queueHashCount & ")"
                ' The rest of this method runs synchronously, so the label is repainted now.
                Application.DoEvents()

                Try
                    Using res2 = wReq.GetResponse()
                        ' Headers.Get returns Nothing for a missing header, and VB's = treats
                        ' Nothing as equal to "", so a missing header is also caught here.
                        If res2.Headers.Get("Content-Disposition") = "" Then
                            MsgBox("다운로드중인 파일중 일부가 권한이 없거나 존재하지 않는 파일입니다.", MsgBoxStyle.Critical, "오류")
                            closeMe()
                            Exit Sub
                        End If
                        nowFileName = ""
                        ' For "attachment; filename=My%20Note.dnt", element 1 is "My%20Note.dnt".
                        ' UrlDecode turns it into "My Note.dnt", and GetFileName drops any
                        ' directory parts so the file lands in savePath.
                        Dim contDisp() As String = Split(res2.Headers.Get("Content-Disposition"), "=")
                        nowFileName = System.IO.Path.GetFileName(System.Web.HttpUtility.UrlDecode(Trim(contDisp(1))))
                        ' A name that is empty or made only of dots falls back to the hash plus
                        ' ".dnt".
                        If nowFileName = "" OrElse nowFileName.Trim("."c) = "" Then nowFileName = queueHash(nowIndex) & ".dnt"
                        ' When the length does not parse, nowFileSize stays 0, which selects
                        ' marquee progress.
                        Integer.TryParse(res2.Headers.Get("Content-Length"), nowFileSize)
                        nowFileSize = Int(nowFileSize / 1048576)
                        queueSavedPath(nowIndex) = savePath + "\" + nowFileName
                        ' The download runs in the background; client_DownloadCompleted continues
                        ' the queue. Using disposes only the HEAD response.
                        client.DownloadFileAsync(New Uri(path1), queueSavedPath(nowIndex))
                    End Using

                Catch ex As Exception
                    MsgBox("다운로드에 문제가 발생하였습니다." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "다운로드 오류")
                    closeMe()
                    Exit Sub
                End Try
            Else
                MsgBox("잘못된 정보가 수신되었습니다.", MsgBoxStyle.Exclamation, "다운로드 실패")
                closeMe()
            End If
        End If
    End Sub

    Public Delegate Sub finishedDownloadCallBack()
    Public Sub finishedDownload()
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.InvokeRequired Then
            Dim d As New finishedDownloadCallBack(AddressOf finishedDownload)
            Me.Invoke(d, New Object() {})
        Else
            ' Reached only after every queued hash was saved, so all queueHashCount paths are
            ' filled.
            queueSavedPathCount = queueHashCount
            client.Dispose()
            client = Nothing
            MsgBox("노트 다운로드 및 저장이 완료되었습니다." & vbCrLf & "저장한 노트를 추가합니다.", MsgBoxStyle.Information, "클라우드 작업 완료")
            closeMe()
        End If
    End Sub


    Private Sub client_ProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
        ' Errors are skipped and the next statement runs, for example a progress value outside 0
        ' to 100 when TotalBytesToReceive is -1.
        On Error Resume Next
        Dim per As Double

        Dim nowRecv As Double = e.BytesReceived
        If nowFileSize <= 0 Then
            pbarThis.Style = ProgressBarStyle.Marquee
            labThis.Text = "현재 파일 (" & Int(nowRecv / 1024) & "KB/크기 알 수 없음)"
        Else
            Dim totalSize As Double = e.TotalBytesToReceive
            ' 512 KB received of 2048 KB gives 25.
            per = (nowRecv / totalSize) * 100
            pbarThis.Value = Int(per)
            pbarThis.Style = ProgressBarStyle.Blocks
            labThis.Text = "현재 파일 (" & Int(nowRecv / 1024) & "/" & Int(totalSize / 1024) & "KB)"
        End If
    End Sub

    Private Sub client_DownloadCompleted(sender As Object, e As AsyncCompletedEventArgs)
        ' Cancelled is true after btnCancel_Click calls CancelAsync.
        If e.Cancelled = True Then
            ' btnCancel_Click stopped the download and has already closed the window.
            Exit Sub
        ElseIf e.Error IsNot Nothing Then
            Dim errMsg As String = ""
            If e.Error IsNot Nothing Then errMsg = e.Error.Message
            MsgBox("클라우드에서 다운로드에 실패하였습니다." & vbCrLf & errMsg, MsgBoxStyle.Exclamation, "다운로드 실패")
            closeMe()
            Exit Sub
        End If
        nowIndex = nowIndex + 1
        pbarTotal.Value = nowIndex
        ' With 3 hashes, the third completion makes nowIndex 3, which equals the count and ends
        ' the queue.
        If nowIndex = queueHashCount Then
            finishedDownload()
            Exit Sub
        End If

        runQueue()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Cancelling raises DownloadFileCompleted with Cancelled set, which that handler ignores.
        client.CancelAsync()
        client.Dispose()
        client = Nothing
        Me.Close()
    End Sub
End Class
