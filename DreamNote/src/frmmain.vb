Imports System.IO
Imports System.Net
Imports System.Security.Permissions
Imports System.Windows.Forms.Form
Imports System.Threading
Imports Microsoft.VisualBasic

''' <summary>
''' Runs the main window, which logs the user in and then launches the note tools. Login is a chain
''' of asynchronous steps. btnLogIn_Click opens a POST request, GetRequestStreamCallback writes the
''' credentials, and GetResponseCallback reads the reply and passes it to proceedLogin. proceedLogin
''' runs on the UI thread, parses the reply and calls loginSuccess, which fetches the profile and
''' starts the group logo download. Every network step is paired with a thread-pool wait that calls
''' TimeoutRequest if the step does not finish in time. The tool buttons first check the session
''' through confirmInstance, then show another form and hide this one.
''' </summary>
Public Class frmmain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The outline rectangle for the one-pixel border drawn in frmmain_Paint; frmmain_Load sets it
    ''' from the form's size.
    ''' </summary>
    Dim formRegion As Rectangle
    ''' <summary>
    ''' A single download client serves every login; its progress and completion handlers are
    ''' attached once in frmmain_Load.
    ''' </summary>
    Dim downloadClient As New CookieWebClient
    Dim isDownloadingWebClientOn As Boolean
    ''' <summary>
    ''' proceedLogin sets this before calling loginSuccess, which reads it to decide whether the
    ''' tool panel becomes visible.
    ''' </summary>
    Dim isExpired As Boolean
    ''' <summary>
    ''' Destination file of the logo download; loginSuccess sets it before starting the download and
    ''' downloadClient_DownloadCompleted loads the image from it.
    ''' </summary>
    Dim customLogoPath As String

    ''' <summary>
    ''' The Load handler is attached here instead of through a Handles clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmmain_Load
    End Sub

    Private Sub frmmain_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' CreateDirectory does nothing if the folder already exists; frmmain_FormClosing later
        ' deletes the files in it.
        Directory.CreateDirectory(dirResource)
        SetToolTips()
        formRegion = New Rectangle(0, 0, Me.Width, Me.Height)
        labVer.Text = My.Application.Info.Version.ToString(2)
        ' Restores the remembered id only when the flag is "yes"; any other stored value leaves
        ' the id box empty.
        If getPref("saveusername") = "yes" Then
            chkSaveUsername.Checked = True
            txtid.Text = getPref("savedusername")
        End If
        AddHandler downloadClient.DownloadProgressChanged, AddressOf downloadClient_ProgressChanged
        AddHandler downloadClient.DownloadFileCompleted, AddressOf downloadClient_DownloadCompleted
        ' The arguments are kept in shared fields; loginSuccess checks the count and clicks Start
        ' on its own when the program was opened with a file.
        thisCommandItems = My.Application.CommandLineArgs.ToArray
        thisCommandItemsCount = thisCommandItems.Length
        ' frmmain_Load only starts the notice page loading; error pages are handled in
        ' wb_DocumentCompleted and custom link schemes in wb_Navigating.
        wb.Navigate("http://app.studyvendor.example/win/notice.php")
    End Sub

    ''' <summary>
    ''' Intercepts F1 to F4 at form level, before the focused control sees them, and presses the
    ''' matching button. Returning True marks the key as handled; every other key goes to the base
    ''' implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case (keyData)
            Case Keys.F1
                btnNewCard.PerformClick()
                Return True
            Case Keys.F2
                btnNewMix.PerformClick()
                Return True
            Case Keys.F3
                btnEditNote.PerformClick()
                Return True
            Case Keys.F4
                btnStart.PerformClick()
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    ''' <summary>
    ''' Releasing mouse capture and sending a non-client left-button-down with the caption hit-test
    ''' makes Windows start its own window drag, so the borderless form can be moved from any
    ''' control that calls this.
    ''' </summary>
    Private Sub MoveForm()
        modResize.ReleaseCapture()
        modResize.SendMessage(Me.Handle, modResize.WM_NCLBUTTONDOWN, modResize.HT_CAPTION, 0)
    End Sub

    '###########################################
    '# Sub ResizeForm (ByVal direction as ResizeDirection)
    '# Description:
    '# This routine handles resizing
    'Arguments - the direction to resize, if any
    Private Sub ResizeForm(ByVal direction As modResize.ResizeDirection)
        ' -1 means no direction matched, so no message is sent.
        Dim wParam As Integer = -1
        Select Case direction
            Case modResize.ResizeDirection.LeftTop
                wParam = modResize.HTTOPLEFT
            Case modResize.ResizeDirection.RightTop
                wParam = modResize.HTTOPRIGHT

            Case modResize.ResizeDirection.LeftBottom
                wParam = modResize.HTBOTTOMLEFT

            Case modResize.ResizeDirection.RightBottom
                wParam = modResize.HTBOTTOMRIGHT

            Case modResize.ResizeDirection.Left
                wParam = modResize.HTLEFT

            Case modResize.ResizeDirection.Right
                wParam = modResize.HTRIGHT

            Case modResize.ResizeDirection.Top
                wParam = modResize.HTTOP

            Case modResize.ResizeDirection.Bottom
                wParam = modResize.HTBOTTOM
        End Select

        If wParam <> -1 Then
            modResize.ReleaseCapture()
            modResize.SendMessage(Me.Handle, modResize.WM_NCLBUTTONDOWN, wParam, 0)
        End If
    End Sub

    Private Sub panTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDown
        ' A maximized window is not dragged; both conditions are evaluated because And does not
        ' short-circuit.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Checks the session first; if the check fails, confirmInstance has already logged out and
    ''' restored the login panel, so nothing else happens.
    ''' </summary>
    Private Sub btnNewCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCard.Click
        If Not confirmInstance() Then Exit Sub
        NET_setinfo("request=stat_count_make_card")
        ' The editor's mode and note type are assigned before load_this_note is called; the mix
        ' button does the same with "mix".
        frmEditNote.newMode = True
        frmEditNote.testType = "card"
        frmEditNote.txtAuthor.Text = MY_nickname
        frmEditNote.Show()
        frmEditNote.load_this_note()
        Me.Hide()
    End Sub

 
    ''' <summary>
    ''' Adds the drop-shadow class style (CS_DROPSHADOW) to the window class, but only when the OS
    ''' reports that drop shadows are available.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const CS_DROPSHADOW As Integer = 131072
            Dim cp As CreateParams = MyBase.CreateParams
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            End If
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Opens an existing .dnt or .dnz file in the editor after the session check.
    ''' </summary>
    Private Sub btnEditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNote.Click
        If Not confirmInstance() Then Exit Sub
        Dim open As OpenFileDialog = New OpenFileDialog()
        open.Filter = "DreamNote Script(*.dnt, *.dnz)|*.dnt;*.dnz"
        open.Title = "노트 편집"
        open.FileName = ""
        open.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so Exists is false and only the dialog is
        ' disposed.
        If IO.File.Exists(open.FileName) Then
            frmEditNote.notePath = open.FileName
            frmEditNote.newMode = False
            open.Dispose()
            open = Nothing
            frmEditNote.Show()
            frmEditNote.load_this_note()

            Me.Hide()
        Else
            open.Dispose()
            open = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same flow as btnNewCard_Click, but the editor is opened for a new "mix" note.
    ''' </summary>
    Private Sub btnNewMix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMix.Click
        If Not confirmInstance() Then Exit Sub
        NET_setinfo("request=stat_count_make_mix")
        frmEditNote.newMode = True
        frmEditNote.testType = "mix"
        frmEditNote.txtAuthor.Text = MY_nickname
        frmEditNote.Show()
        frmEditNote.load_this_note()
        Me.Hide()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Asks for confirmation when a report or test form is open; answering No to either question
    ''' aborts before the open-note form is shown.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If Application.OpenForms().OfType(Of frmReport).Any Then
            If MsgBox("기존의 리포트 페이지가 종료됩니다. 계속 진행하시겠습니까?", vbQuestion Or vbYesNo, "시작") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        If Application.OpenForms().OfType(Of frmTest).Any Then
            If MsgBox("기존의 테스트 페이지가 종료됩니다. 계속 진행하시겠습니까?", vbQuestion Or vbYesNo, "시작") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        frmOpenNote.Show()
        Me.Hide()
    End Sub

    Private Sub SetToolTips()
        SetToolTips_(btnEditNote, "기존 노트를 편집합니다.", "노트 편집 [F1]")
        SetToolTips_(btnNewCard, "새로운 카드 형식의 노트를 작성합니다.", "새 카드 노트 [F2]")
        SetToolTips_(btnNewMix, "새로운 믹스 형식의 노트를 작성합니다.", "새 믹스 노트 [F3]")
        SetToolTips_(btnStart, "노트 테스트를 준비합니다.", "노트 준비 [F4]")
        SetToolTips_(chkSaveUsername, "입력된 아이디(이메일 주소)를 다음번 실행에도 유지합니다.", "아이디 저장")
    End Sub

    ''' <summary>
    ''' Shows a centered busy panel with the given text. The panel is positioned only when it
    ''' becomes visible, so repeated calls only change the text. DoEvents lets it paint before the
    ''' caller blocks on a synchronous call.
    ''' </summary>
    Public Sub showLoading(ByVal text As String)
        Me.Cursor = Cursors.WaitCursor
        labLoading.Text = text
        If panLoading.Visible = False Then
            ' The division produces a Double that is rounded when assigned to Left: with a width
            ' of 401 and a panel of 200, 200.5 - 100 = 100.5, which rounds to 100 under banker's
            ' rounding.
            panLoading.Left = (Me.Width / 2) - (panLoading.Width / 2)
            panLoading.Top = (Me.Height / 2) - (panLoading.Height / 2)
            panLoading.Visible = True
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Restores the cursor and hides the panel. DoEvents repaints the form right away, even when
    ''' more blocking work follows.
    ''' </summary>
    Public Sub hideLoading()
        Me.Cursor = Cursors.Default
        panLoading.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Creates a separate ToolTip for each control. It appears after one second and also shows
    ''' while the form is inactive.
    ''' </summary>
    Private Sub SetToolTips_(ByVal oX As Control, ByVal sMemo As String, ByVal sTitle As String)
        Dim tt As ToolTip = New ToolTip
        tt.ToolTipTitle = sTitle

        tt.ShowAlways = True
        tt.InitialDelay = 1000
        tt.SetToolTip(oX, sMemo)
    End Sub

    ''' <summary>
    ''' Returns False after logging out and returning to the login panel when checkInstance rejects
    ''' the session. The callers then exit without opening anything.
    ''' </summary>
    Private Function confirmInstance() As Boolean
        showLoading("사용자 확인중...")
        System.Windows.Forms.Application.DoEvents()
        If Not checkInstance(Me) Then
            hideLoading()
            NET_logOut()
            setBack()
            Return False
        End If
        hideLoading()
        Return True
    End Function

    Private Sub frmmain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmmain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Empties the resource folder when the window closes. On Error Resume Next makes a file that
    ''' cannot be deleted skip to the next one. GetFiles lists only the top level, so subfolders are
    ''' left in place.
    ''' </summary>
    Private Sub frmmain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If Directory.Exists(dirResource) Then
            Dim file As String
            For Each file In Directory.GetFiles(dirResource)
                IO.File.Delete(file)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Registers .dnt under HKEY_CLASSES_ROOT. The extension points to the ProgID, the ProgID gets
    ''' a description, its open command passes the file path as "%l", and its default icon is the
    ''' executable's first icon (",0"). Writing under this root usually needs administrator rights.
    ''' </summary>
    Public Sub associateExt()
        Dim sKeyName As String = ".dnt"
        Dim subKeyName1 As String = "DreamNoteTextScript"
        Dim subKeyName12 As String = "DreamNoteTextScript\shell\open\command"
        Dim subKeyName2 As String = "DreamNoteTextScript\DefaultIcon"

        My.Computer.Registry.ClassesRoot.CreateSubKey(sKeyName).SetValue("", "DreamNoteTextScript", Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.ClassesRoot.CreateSubKey(subKeyName1).SetValue("", "DreamNote Text Script File", Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.ClassesRoot.CreateSubKey(subKeyName12).SetValue("", Application.ExecutablePath & " ""%l"" ", Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.ClassesRoot.CreateSubKey(subKeyName2).SetValue("", Application.ExecutablePath & ",0", Microsoft.Win32.RegistryValueKind.ExpandString)
    End Sub

    Private Sub labTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    ''' <summary>
    ''' 서버에 닿지 않거나 서버가 오류 상태로 답하면 시간 초과처럼 알린다. 시간 초과로 Abort된
    ''' 요청(RequestCanceled)은 TimeoutRequest가 이미 알렸다. 응답을 기다리는 동안에도 시간 초과를 잰다.
    ''' </summary>
    Private Sub GetRequestStreamCallback(ByVal asynchronousResult As IAsyncResult)
        Dim request As HttpWebRequest = DirectCast(asynchronousResult.AsyncState, HttpWebRequest)
        Try
            ' Completes the request-stream step that btnLogIn_Click started. The code runs on a
            ' thread-pool thread, not the UI thread.
            Dim postStream As Stream = request.EndGetRequestStream(asynchronousResult)

            Dim byteArray() As Byte
            Dim postData As String
            ' The id and password are URL-escaped so that characters such as & or = cannot break
            ' the form fields. The computer name is appended as it is.
            postData = "fromdreamnote=yes&platform=win&thisver=1.11&tid=" + Uri.EscapeDataString(txtid.Text) + "&tpw=" + Uri.EscapeDataString(txtpw.Text) + "&comname=" + My.Computer.Name
            byteArray = System.Text.Encoding.UTF8.GetBytes(postData)
            postStream.Write(byteArray, 0, byteArray.Length)
            postStream.Close()
            ' HttpWebRequest.Timeout does not apply to asynchronous calls, so the response step
            ' gets its own registered wait. When the wait expires, TimeoutRequest runs with
            ' timeOut True; when the response arrives first, it runs with False. executeOnlyOnce
            ' is True.
            Dim theResponse As IAsyncResult = request.BeginGetResponse(New AsyncCallback(AddressOf GetResponseCallback), request)
            ThreadPool.RegisterWaitForSingleObject(theResponse.AsyncWaitHandle, New WaitOrTimerCallback(AddressOf TimeoutRequest), request, request.Timeout, True)
        Catch ex As WebException
            ' RequestCanceled is what Abort causes, and TimeoutRequest has already shown its
            ' message in that case, so it is skipped to avoid a second message box.
            If ex.Status <> WebExceptionStatus.RequestCanceled Then TimeoutRequest(request, True)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the whole response body as text on a thread-pool thread and passes it to proceedLogin,
    ''' which switches to the UI thread itself. A failure other than cancellation is reported as a
    ''' timeout.
    ''' </summary>
    Private Sub GetResponseCallback(ByVal asynchronousResult As IAsyncResult)
        Dim request As HttpWebRequest = DirectCast(asynchronousResult.AsyncState, HttpWebRequest)
        Try
            Using response As HttpWebResponse = DirectCast(request.EndGetResponse(asynchronousResult), HttpWebResponse)
                Dim streamResponse As Stream = response.GetResponseStream()

                Dim streamRead As New StreamReader(streamResponse)

                Dim receivedText As String
                receivedText = streamRead.ReadToEnd()

                proceedLogin(receivedText)

                streamResponse.Close()
                streamRead.Close()
            End Using
        Catch ex As WebException
            If ex.Status <> WebExceptionStatus.RequestCanceled Then TimeoutRequest(request, True)
        End Try

    End Sub

    ''' <summary>
    ''' Called by the registered waits, with timeOut True on expiry and False when the step finished
    ''' first, and by the callbacks with True on a web error. InvokeRequired moves the call onto the
    ''' UI thread before any control is touched.
    ''' </summary>
    Private Sub TimeoutRequest(ByVal state As Object, ByVal timeOut As Boolean)
        If Me.InvokeRequired Then
            Dim d As TimeoutRequestCallBack = New TimeoutRequestCallBack(AddressOf TimeoutRequest)
            Me.Invoke(d, New Object() {state, timeOut})
        Else
            If timeOut Then
                ' state is the HttpWebRequest passed in as wait state and is called late-bound.
                ' Aborting makes the pending End call throw RequestCanceled, which the callbacks
                ' ignore.
                state.Abort()
                MsgBox("서버에 연결할 수 없습니다." + vbNewLine + "인터넷 연결을 확인한 후 다시 시도해 주세요.", vbExclamation, "시간 초과")

                hideLoading()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks that both fields are filled, lowercases the id, then starts the asynchronous chain
    ''' and returns without waiting for it. The loading panel stays visible until proceedLogin or
    ''' TimeoutRequest hides it.
    ''' </summary>
    Private Sub btnLogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogIn.Click
        If txtid.Text = "" Then
            MsgBox("이메일을 입력해 주세요.", vbExclamation, "드림노트 로그인")
            txtid.Focus()
            Exit Sub
        End If
        txtid.Text = LCase(txtid.Text)

        If txtpw.Text = "" Then
            MsgBox("암호를 입력해 주세요.", vbExclamation, "드림노트 로그인")
            txtpw.Focus()
            Exit Sub
        End If
        logger("로그인 시도")

        wReq = DirectCast(WebRequest.Create("https://app.studyvendor.example:40000/win/login_proc.php"), HttpWebRequest)
        wReq.Method = "POST"
        wReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
        ' Attaching the cookie container stores any cookies that the login response sets.
        wReq.CookieContainer = wCookie
        ' 10000 ms, ten seconds. Both registered waits read this value, once for the request
        ' stream and once for the response.
        wReq.Timeout = 10000
        showLoading("로그인 중...")
        Application.DoEvents()

        Dim postResult As IAsyncResult = wReq.BeginGetRequestStream(New AsyncCallback(AddressOf GetRequestStreamCallback), wReq)
        ' Guards the first step. If the request stream is not obtained within the timeout,
        ' TimeoutRequest aborts the request.
        ThreadPool.RegisterWaitForSingleObject(postResult.AsyncWaitHandle, New WaitOrTimerCallback(AddressOf TimeoutRequest), wReq, wReq.Timeout, True)
    End Sub

    ''' <summary>
    ''' These delegate types let TimeoutRequest and proceedLogin call themselves again on the UI
    ''' thread through Invoke.
    ''' </summary>
    Public Delegate Sub TimeoutRequestCallBack(ByVal state As Object, ByVal timeOut As Boolean)
    Public Delegate Sub proceedLoginCallBack(ByVal receiedText As String)
    ''' <summary>
    ''' The reply is split on ";". Field 0 is the outcome, and fields 1 and 2 hold a message and a
    ''' URL. For "success:expiredsoon;text;page", outcome becomes "success:expiredsoon",
    ''' Substring(8) gives "expiredsoon", the text is shown, and page opens if the user answers Yes.
    ''' </summary>
    Private Sub proceedLogin(ByVal receivedText As String)
        If Me.InvokeRequired Then
            Dim d As proceedLoginCallBack = New proceedLoginCallBack(AddressOf proceedLogin)
            Me.Invoke(d, New Object() {receivedText})
        Else
            Try
                Dim seperated() As String = Split(receivedText, ";")
                Dim outcome As String = seperated(0)
                If outcome = "wronginfo" Then
                    MsgBox("이메일 혹은 암호가 잘못되었습니다.", vbCritical, "드림노트 로그인")
                Else
                    ' isExpired is set before loginSuccess runs, so the tool panel stays hidden
                    ' while the profile still loads. The expiry message and the page in field 2
                    ' are shown afterwards.
                    If outcome.StartsWith("expired:") Then
                        isExpired = True
                        If chkSaveUsername.Checked Then
                            setPref("savedusername", txtid.Text)
                            setPref("saveusername", "yes")
                        Else
                            setPref("saveusername", "no")
                        End If
                        loginSuccess()
                        MsgBox(seperated(1), vbExclamation, "사용기간 만료 안내")
                        frmWeb.navPage(seperated(2))
                        frmWeb.Show()
                        frmWeb.Focus()
                    ElseIf outcome.StartsWith("success:") Then
                        isExpired = False
                        If chkSaveUsername.Checked Then
                            setPref("savedusername", txtid.Text)
                            setPref("saveusername", "yes")
                        Else
                            setPref("saveusername", "no")
                        End If
                        ' 8 is the length of "success:".
                        Dim suboutcome As String = outcome.Substring(8)
                        If suboutcome = "valid" Then
                            If Not seperated(1) = "" Then
                                MsgBox(seperated(1), vbInformation, "드림노트")
                            End If
                        ElseIf suboutcome = "expiredsoon" Then
                            ' The icon flags combine with Or, so the Yes/No box uses the question
                            ' and critical flags together.
                            If MsgBox(seperated(1), vbQuestion Or vbYesNo Or vbCritical, "사용기간 안내") = vbYes Then
                                frmWeb.navPage(seperated(2))
                                frmWeb.Show()
                                frmWeb.Focus()
                            End If
                        End If
                        loginSuccess()
                    ElseIf outcome.StartsWith("old:download") Then
                        MsgBox(seperated(1), vbInformation, "새 버전 알림")
                        Dim downloadUri As Uri = Nothing
                        If Uri.TryCreate(seperated(2), UriKind.Absolute, downloadUri) AndAlso _
                           (downloadUri.Scheme = Uri.UriSchemeHttp OrElse downloadUri.Scheme = Uri.UriSchemeHttps) Then
                            openUrl(downloadUri.AbsoluteUri)
                        Else
                            openUrl("http://app.studyvendor.example/")
                        End If
                        End
                    ElseIf outcome.StartsWith("old:update") Then
                        MsgBox(seperated(1), vbInformation, "새 버전 알림")
                        ' Writes key=value lines (exe, url, msg, text) to updater.ini in the
                        ' user's Documents folder. The updater launched next reads this file, and
                        ' this process ends right after starting it.
                        Dim sw As New IO.StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\updater.ini", False)
                        sw.NewLine = vbCrLf
                        sw.WriteLine("exe=DreamNoteUpdate.exe")
                        sw.WriteLine("url=" & seperated(2))
                        sw.WriteLine("msg=다운로드가 진행되는 동안 인터넷 연결을 유지하고 잠시만 기다려 주세요.")
                        sw.WriteLine("text=드림노트 새 버전의 파일 다운로드 중...")
                        sw.Close()
                        Try
                            Process.Start(IO.Path.Combine(Application.StartupPath, "updater.exe"))
                            End
                        Catch ex As Exception
                            MsgBox("자동 업데이트 프로그램을 찾지 못하였습니다. http://app.studyvendor.example/ 에서 새로운 버전을 다운로드해 주세요." & vbNewLine & ex.ToString, vbCritical, "자동 업데이트 실패")
                            openUrl("http://app.studyvendor.example/")
                            End
                        End Try
                    Else
                        ' Any other outcome only shows an error and leaves the login panel in
                        ' place.
                        MsgBox("드림노트 서버에서 받아온 정보가 올바르지 않습니다.", vbCritical, "로그인 오류")
                    End If
                End If
            Catch ex As Exception
                MsgBox("현재 드림노트 서버에 접속할 수 없습니다." & vbNewLine & _
                       "서버에 문제가 발생하였거나, 현재 컴퓨터의 인터넷 접속이 불가능한 설정입니다.", _
                       vbCritical, "로그인 오류")
            End Try
            ' Reached on every path that does not end the program, so the loading panel started in
            ' btnLogIn_Click is always hidden.
            hideLoading()
        End If
    End Sub

    ''' <summary>
    ''' Swaps the login panel for the user panel, then makes a synchronous profile request. The
    ''' key/value fields it reads set the shared MY_ values and the labels. The tool panel appears
    ''' only when the account is not expired.
    ''' </summary>
    Private Sub loginSuccess()
        If Not isExpired Then
            panTools.Visible = True
        End If
        panLogin.Visible = False
        panUserInfo.Visible = True
        picbg.Visible = False

        showLoading("정보 수신중...")
        System.Windows.Forms.Application.DoEvents()
        Dim userinfo As String = NET_getinfo("request=basic")
        If userinfo.StartsWith("success:") Then
            ' Removes the 8-character "success:" prefix before the values are looked up with
            ' extractVal.
            Dim receivedMsg As String = userinfo.Substring(8)
            MY_userid = txtid.Text
            MY_pw = txtpw.Text
            MY_nickname = extractVal(receivedMsg, "nickname")
            MY_hash = extractVal(receivedMsg, "hash")
            labNickname.Text = MY_nickname
            If Not extractVal(receivedMsg, "expiredate") = "" Then
                labMyMsg.Text = "만료일 : " & extractVal(receivedMsg, "expiredate") & vbNewLine
            Else
                labMyMsg.Text = "만료일 정보가 없습니다." & vbNewLine
            End If
            If Not extractVal(receivedMsg, "groupname") = "" Then
                labMyMsg.Text &= "소속 : " & extractVal(receivedMsg, "groupname") & vbNewLine
            End If
            If Not extractVal(receivedMsg, "groupcustomlogo") = "" Then
                ' For a script URL, the saved name comes from the query string: "…/logo.php?g12"
                ' becomes dirPref\g12.png. Otherwise the URL's own file name is kept, so
                ' "…/img/b.png" becomes b.png. The download runs asynchronously.
                If extractVal(receivedMsg, "groupcustomlogo").Contains(".php") Then
                    Dim sep() As String = Split(extractVal(receivedMsg, "groupcustomlogo"), "?")
                    customLogoPath = dirPref & "\" & sep(1) & ".png"
                    downloadClient.DownloadFileAsync(New Uri(extractVal(receivedMsg, "groupcustomlogo")), customLogoPath)
                Else
                    customLogoPath = dirPref & "\" & Path.GetFileName(extractVal(receivedMsg, "groupcustomlogo"))
                    downloadClient.DownloadFileAsync(New Uri(extractVal(receivedMsg, "groupcustomlogo")), customLogoPath)
                End If
            End If
            If Not extractVal(receivedMsg, "more") = "" Then
                labMyMsg.Text &= extractVal(receivedMsg, "more") & vbNewLine
            End If
            ' When the program was started with command-line arguments, Start is clicked so the
            ' open-note flow continues without user input.
            If thisCommandItemsCount > 0 Then
                btnStart.PerformClick()
            End If
        ElseIf userinfo.StartsWith("fail:") Then
            ' Only these four exact values are handled; any other "fail:" reply shows nothing
            ' before the final hideLoading. "fail:session" also returns to the login panel.
            Select Case userinfo
                Case "fail:session"
                    MsgBox("현재 정상적으로 로그인된 상태가 아닙니다. 다시 로그인해 주세요.", vbCritical, "안내")
                    hideLoading()
                    setBack()
                Case "fail:protocol"
                    MsgBox("정상적이지 않은 요청이 전송되었습니다." & vbNewLine & "드림노트 최신 버전을 확인해 주세요.", vbCritical, "안내")
                Case "fail:invalid"
                    MsgBox("서버의 정보가 올바르지 않습니다.", vbCritical, "안내")
                Case "fail:connection"
                    MsgBox("서버와 연결할 수 없습니다. 인터넷 연결을 확인해 주세요.", vbCritical, "안내")
            End Select
        Else
            MsgBox("서버의 수신 정보가 올바르지 않습니다.", vbCritical, "안내")
        End If

        hideLoading()
    End Sub

    Private Sub downloadClient_ProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        On Error Resume Next
        ' The counts are converted to Double so the division is floating point; 512 of 2048 bytes
        ' gives 25.
        Dim bytesIn As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive
        Dim percentage As Double = bytesIn / totalBytes * 100
    End Sub

    ''' <summary>
    ''' Loads the downloaded logo into the picture box and stores the same Image object in
    ''' MY_customlogo. A cancelled or failed download leaves the current image unchanged.
    ''' </summary>
    Private Sub downloadClient_DownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        isDownloadingWebClientOn = False
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            Return
        End If
        ' Converts backslashes to the platform's directory separator, which on Windows is the same
        ' character.
        picCustomLogo.Image = Image.FromFile(customLogoPath.Replace("\"c, Path.DirectorySeparatorChar))
        MY_customlogo = picCustomLogo.Image
    End Sub

    ''' <summary>
    ''' Returns to the logged-out view. It clears the password, nickname and user id and restores
    ''' the placeholder text, but keeps the typed id.
    ''' </summary>
    Sub setBack()
        panLogin.Visible = True
        panTools.Visible = False
        panUserInfo.Visible = False
        picbg.Visible = True
        txtpw.Text = ""
        labNickname.Text = ""
        labMyMsg.Text = "받아오는 중..."
        MY_userid = ""
    End Sub


    ''' <summary>
    ''' The logout request runs synchronously behind the loading panel, then the login view is
    ''' restored.
    ''' </summary>
    Private Sub btnLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogOut.Click
        showLoading("로그아웃 중...")
        System.Windows.Forms.Application.DoEvents()
        NET_logOut()
        hideLoading()
        setBack()
    End Sub

    ''' <summary>
    ''' Each web link loads its page in the shared frmWeb form, then shows and focuses it.
    ''' </summary>
    Private Sub btnSubscribeMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubscribeMore.Click
        frmWeb.navPage("http://app.studyvendor.example/win/web/subscribe.php?from=main&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    Private Sub btnAccountInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccountInfo.Click
        frmWeb.navPage("http://app.studyvendor.example/win/web/mypage.php?from=main&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkAsk.LinkClicked
        frmWeb.navPage("http://app.studyvendor.example/win/web/report.php?category=ask&from=main&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkReport.LinkClicked
        frmWeb.navPage("http://app.studyvendor.example/win/web/report.php?category=report&from=main&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub


    Private Sub linkAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Enter in the id box moves focus to the password box, but only when an id was typed.
    ''' Suppressing the key stops the default beep.
    ''' </summary>
    Private Sub txtid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtid.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return) And Not txtid.Text = "" Then
            txtpw.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtid.TextChanged

    End Sub

    ''' <summary>
    ''' Draws a one-pixel dim-gray line on all four sides of the formRegion rectangle, since the
    ''' form has no system border.
    ''' </summary>
    Private Sub frmmain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, formRegion, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid)
    End Sub

    Private Sub frmmain_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated

    End Sub

    ''' <summary>
    ''' Enter in a filled password box starts the login, so the user can log in without clicking.
    ''' </summary>
    Private Sub txtpw_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpw.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return) And Not Me.txtpw.Text = "" Then
            e.SuppressKeyPress = True
            btnLogIn.PerformClick()
        End If
    End Sub

    Private Sub txtpw_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpw.TextChanged

    End Sub

    Private Sub btnLogIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnLogIn.KeyDown
        e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Makes sure the notice browser is redirected to the fallback page only once. A second error
    ''' page then gets the static message, which stops the browser from redirecting again and again.
    ''' </summary>
    Dim wbErrorHandled As Boolean = False
    Private Sub wb_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        ' An error page is recognized by "404" in the title or by the browser's own error-page
        ' script name in the page text.
        If (wb.DocumentTitle.Contains("404") Or wb.DocumentText.Contains("httpErrorPagesScripts.js")) And wbErrorHandled = False Then
            wbErrorHandled = True
            wb.Navigate("http://mirror.example/~user/404_redirection.php")
        ElseIf wb.DocumentTitle.Contains("404") Or wb.DocumentText.Contains("httpErrorPagesScripts.js") Then
            wb.Document.Body.InnerHtml = "<meta charset='utf-8'>Please check internet connection." & "<br>" & _
                                         "인터넷 연결을 확인해 주세요." & "<hr noshade size='1'>" & _
                                         "* 드림노트는 인터넷이 연결된 환경에서 사용 가능합니다."
        End If
    End Sub

    Private Sub wb_FileDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles wb.FileDownload
    End Sub

    Private Sub wb_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wb.Navigating
        If e.Url.AbsoluteUri.StartsWith("dreamnote://") Then
            frmWeb.navPage(e.Url.AbsoluteUri.Substring(12))
            frmWeb.Show()
            frmWeb.Focus()
            e.Cancel = True
        ElseIf e.Url.AbsoluteUri.StartsWith("external://") Then
            openUrl("http://" + e.Url.AbsoluteUri.Substring(11))
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking clears the saved flag and the id box at once. Checking it stores nothing until a
    ''' login succeeds in proceedLogin.
    ''' </summary>
    Private Sub chkSaveUsername_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveUsername.CheckedChanged
        If Not chkSaveUsername.Checked Then
            setPref("saveusername", "no")
            txtid.Text = ""
        End If
    End Sub

    Private Sub piclogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piclogo.Click

    End Sub

    ''' <summary>
    ''' The logo also works as a drag handle for the borderless window.
    ''' </summary>
    Private Sub piclogo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles piclogo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub labNickname_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labNickname.Click

    End Sub

    ''' <summary>
    ''' The nickname label is a drag handle too.
    ''' </summary>
    Private Sub labNickname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labNickname.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub panUserInfo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panUserInfo.Paint

    End Sub

    ''' <summary>
    ''' Opens the about form.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Opens the registration page in frmWeb.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmWeb.navPage("http://app.studyvendor.example/win/web/register.php?from=main&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    ''' <summary>
    ''' Opens the settings form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        frmSetting.Show()
    End Sub

    ''' <summary>
    ''' Checks the connection first with the loading panel shown, then asks the same close questions
    ''' as btnStart_Click. Each early exit hides the panel. isCloud is set before the open-note form
    ''' is shown.
    ''' </summary>
    Private Sub btnCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloud.Click
        showLoading("클라우드 연결중...")
        System.Windows.Forms.Application.DoEvents()
        If Not isOnline(False) Then
            MsgBox("드림노트 클라우드에 접속할 수 없습니다. 인터넷에 연결되어있지 않거나 서버에 접속할 수 없습니다.", vbCritical, "클라우드 접속 오류")
            hideLoading()
            Exit Sub
        End If
        If Application.OpenForms().OfType(Of frmReport).Any Then
            If MsgBox("기존의 리포트 페이지가 종료됩니다. 계속 진행하시겠습니까?", vbQuestion Or vbYesNo, "시작") = MsgBoxResult.No Then
                hideLoading()
                Exit Sub
            End If
        End If
        If Application.OpenForms().OfType(Of frmTest).Any Then
            If MsgBox("기존의 테스트 페이지가 종료됩니다. 계속 진행하시겠습니까?", vbQuestion Or vbYesNo, "시작") = MsgBoxResult.No Then
                hideLoading()
                Exit Sub
            End If
        End If
        hideLoading()
        frmOpenNote.isCloud = True
        frmOpenNote.Show()
        Me.Hide()
    End Sub

    Private Sub panTitle_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panTitle.Paint

    End Sub
End Class
