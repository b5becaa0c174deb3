Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports System.Xml

''' <summary>
''' 파일, 이미지, 환경 설정과 서비스 연결, 클라우드 대기열
''' </summary>
Module modCommon

#Region "파일 및 폴더"
    Public dirPref As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DreamNote"
    ' 열려 있는 노트의 이미지(.dnr) 임시 폴더
    Public dirResource As String = dirPref & "\resource"

    ' 명령줄로 받은 노트 파일
    Public thisCommandItems() As String = {}
    Public thisCommandItemsCount As Integer

    Public Sub setPref(ByVal prefName As String, ByVal prefValue As String)
        Dim lines As New List(Of String)
        If File.Exists(dirPref & "\pref.ini") Then lines.AddRange(File.ReadAllLines(dirPref & "\pref.ini"))
        lines.RemoveAll(Function(l) l.StartsWith(prefName & "="))
        lines.Add(prefName & "=" & prefValue)
        File.WriteAllLines(dirPref & "\pref.ini", lines)
    End Sub

    Public Function getPref(ByVal prefName As String) As String
        If File.Exists(dirPref & "\pref.ini") Then
            For Each line As String In File.ReadAllLines(dirPref & "\pref.ini")
                If line.StartsWith(prefName & "=") Then Return line.Substring(prefName.Length + 1)
            Next
        End If
        Return ""
    End Function

    Public Sub logger(ByVal text As String)
        File.AppendAllText(dirPref & "\log.txt", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text & vbCrLf)
    End Sub

    ''' <summary>
    ''' 서비스의 success: 응답(쿼리 문자열)에서 값 하나를 꺼낸다. 없으면 ""
    ''' </summary>
    Public Function extractVal(ByVal receivedMsg As String, ByVal valName As String) As String
        Dim value As String = HttpUtility.ParseQueryString(receivedMsg)(valName)
        If value Is Nothing Then Return ""
        Return value
    End Function

    ''' <summary>
    ''' 주소를 시스템 브라우저로 연다. Mono는 Process.Start로 URL을 열지 못하므로(xdg-open을 찾고도 실행하지
    ''' 않는다) Unix에서는 xdg-open에 넘긴다.
    ''' </summary>
    Public Sub openUrl(ByVal url As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", url) Else Process.Start(url)
    End Sub
#End Region

#Region "이미지"
    Public Function ToBase64String(ByVal img As Image) As String
        Using ms As New MemoryStream
            img.Save(ms, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function

    ' dirResource\TAG.dnr에는 Zip(ToBase64String(이미지))가 들어 있다.
    Public Function ImageStringFromResource(ByVal tag As String) As String
        Return UnZip(File.ReadAllText(dirResource & "\" & tag & ".dnr"))
    End Function

    Public Function ImageFromResource(ByVal tag As String) As Image
        Return Image.FromStream(New MemoryStream(Convert.FromBase64String(ImageStringFromResource(tag))))
    End Function

    ''' <summary>
    ''' 그림을 상자의 너비에 맞추고 상자의 높이를 그 비율로 정한다.
    ''' </summary>
    Public Sub setResizedImage(ByVal img As Image, ByVal picBox As PictureBox)
        If img Is Nothing Then Exit Sub
        picBox.Image = img
        picBox.Height = CInt(picBox.Width * img.Height / img.Width)
    End Sub

    ''' <summary>
    ''' ReadSubtree로 받은 요소 하나의 텍스트를 읽고 그 reader를 닫는다.
    ''' </summary>
    Public Function READER_get_single_string(ByVal reader As XmlReader, ByVal elementName As String) As String
        Dim value As String = ""
        reader.MoveToContent()
        If reader.Name = elementName Then value = reader.ReadElementContentAsString()
        reader.Close()
        Return value
    End Function
#End Region

#Region "서비스 연결"
    Public wReq As HttpWebRequest
    Public wRes As HttpWebResponse
    ' 모든 요청이 같은 쿠키(로그인 세션)를 가지고 다닌다.
    Public wCookie As New CookieContainer

    Private Function postInfo(ByVal page As String, ByVal query As String) As String
        Try
            wReq = DirectCast(WebRequest.Create("https://app.studyvendor.example:40000/win/" & page), HttpWebRequest)
            wReq.Method = "POST"
            wReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
            wReq.CookieContainer = wCookie
            wReq.Timeout = 10000
            Using sw As New StreamWriter(wReq.GetRequestStream())
                sw.Write(query)
            End Using
            wRes = DirectCast(wReq.GetResponse(), HttpWebResponse)
            Using sr As New StreamReader(wRes.GetResponseStream(), Encoding.UTF8)
                Return sr.ReadToEnd()
            End Using
        Catch ex As WebException
            Return "fail:connection"
        End Try
    End Function

    Public Function NET_getinfo(ByVal query As String) As String
        Return postInfo("info_proc.php", query)
    End Function

    Public Function NET_setinfo(ByVal query As String) As String
        Return postInfo("setinfo_proc.php", query)
    End Function

    Public Sub NET_logOut()
        postInfo("logout_proc.php", "")
    End Sub

    ''' <summary>
    ''' 로그인할 때 받은 인스턴스 해시가 서비스의 최신 해시와 같은지 확인한다. 다른 곳에서 같은 계정으로
    ''' 로그인했으면 False
    ''' </summary>
    Public Function checkInstance(ByVal owner As Form) As Boolean
        Dim reply As String = NET_getinfo("request=instance")
        If reply.StartsWith("success:") AndAlso extractVal(reply.Substring(8), "hash") = MY_hash Then Return True
        If reply = "fail:connection" Then
            MessageBox.Show(owner, "서버와 연결할 수 없습니다. 인터넷 연결을 확인해 주세요.", "사용자 확인", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show(owner, "다른 곳에서 같은 계정으로 로그인하였거나 로그인 정보가 만료되었습니다. 다시 로그인해 주세요.", "사용자 확인", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return False
    End Function

    ''' <summary>
    ''' 서비스에 접속할 수 있는지 확인한다. showMessage가 True이면 접속할 수 없을 때 알린다.
    ''' </summary>
    Public Function isOnline(ByVal showMessage As Boolean) As Boolean
        Try
            Using wc As New WebClient
                If wc.DownloadString("http://app.studyvendor.example/win/online.php") = "online" Then Return True
            End Using
        Catch ex As WebException
        End Try
        If showMessage Then MsgBox("서버에 접속할 수 없습니다.", MsgBoxStyle.Exclamation, "연결 확인")
        Return False
    End Function
#End Region

#Region "클라우드 대기열"
    ' 업로드할 노트: 0 제목, 1 문제 수, 2 (사용 안 함), 3 형식, 4 경로
    Public queueUploadList(100, 4) As String
    Public queueUploadListCount As Integer
    ' 다운로드한 노트의 저장 경로
    Public queueSavedPath(100) As String
    Public queueSavedPathCount As Integer
    Public uploadCloudServer As String = ""
    Public uploadCloudHash As String = ""
    Public uploadType As String = ""
#End Region

End Module
