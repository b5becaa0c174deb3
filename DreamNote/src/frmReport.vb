' Shows a test's result report. loadReport fills HTML templates from the shared NOTE_ data and
' writes the page into a WebBrowser. Changing the order or a filter navigates to about:blank, and
' DocumentCompleted then rebuilds the page. Clicking a row's action: link is caught in Navigating
' and opens that group in frmTest's review mode. doIntegration gathers the same filtered groups
' and their images; saveCurrentNote writes them to a note file, and btnStartReviewTest_Click
' copies them back into NOTE_list for a new test. Closing always goes through a prompt guarded by
' closeConfirm.
Imports System.Xml
Imports System.Text

Public Class frmReport

#Region "Form Drag"

    ''' <summary>
    ''' Bounds saved by toggleFormState before its own maximize, so the window can go back to them;
    ''' isMaximized tracks that custom state while WindowState stays unchanged.
    ''' </summary>
    Private before_Left As Integer
    Private before_Top As Integer
    Private before_Width As Integer
    Private before_Height As Integer
    Private isMaximized As Boolean


    ''' <summary>
    ''' Releasing mouse capture and then posting a non-client left-button-down on the caption hit
    ''' area makes the system run its own move loop, so a borderless form can be dragged.
    ''' </summary>
    Private Sub MoveForm()
        modResize.ReleaseCapture()
        modResize.SendMessage(Me.Handle, modResize.WM_NCLBUTTONDOWN, modResize.HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Maps the direction to the matching non-client hit-test code and posts it the same way as
    ''' MoveForm, so the system performs the resize. ResizeDirection.None matches no case and keeps
    ''' the -1 sentinel, so nothing is sent.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As modResize.ResizeDirection)
        Dim intDir As Integer = -1

        Select Case direction
            Case modResize.ResizeDirection.Left
                intDir = modResize.HTLEFT
            Case modResize.ResizeDirection.TopLeft
                intDir = modResize.HTTOPLEFT
            Case modResize.ResizeDirection.Top
                intDir = modResize.HTTOP
            Case modResize.ResizeDirection.TopRight
                intDir = modResize.HTTOPRIGHT
            Case modResize.ResizeDirection.Right
                intDir = modResize.HTRIGHT
            Case modResize.ResizeDirection.BottomRight
                intDir = modResize.HTBOTTOMRIGHT
            Case modResize.ResizeDirection.Bottom
                intDir = modResize.HTBOTTOM
            Case modResize.ResizeDirection.BottomLeft
                intDir = modResize.HTBOTTOMLEFT
        End Select

        If intDir <> -1 Then
            modResize.ReleaseCapture()
            modResize.SendMessage(Me.Handle, modResize.WM_NCLBUTTONDOWN, intDir, 0)
        End If
    End Sub

    ''' <summary>
    ''' Width in pixels of the band along each edge where frmReport_MouseMove chooses a resize
    ''' direction.
    ''' </summary>
    Private Const BorderWidth As Integer = 6

#End Region

#Region "Windows 7 Form Effect"

    Private before_window_state As FormWindowState
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Adds the drop-shadow class style only when the OS reports that feature.
            Dim cp As CreateParams = MyBase.CreateParams
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If

            '강제종료시 바탕화면 잔상문제 제거
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED

            Return cp
        End Get
    End Property


#End Region

#Region "ToolTip"

    ''' <summary>
    ''' Gives each button and radio option its own titled tooltip, shown after one second even when
    ''' the form is not active.
    ''' </summary>
    Private Sub SetToolTips()
        SetToolTips_(btnReviewTest, "현재 선택된 문제(정답/오답/건너뜀)를 다시 테스트 합니다." & vbCrLf & "오답테스트를 하려면 [오답 문항]만을 선택하고 테스트 하세요.", "리뷰 테스트")
        SetToolTips_(btnSave, "현재 선택된 문제(정답/오답/건너뜀)를 드림노트 파일로 새로 저장합니다." & vbCrLf & "오답노트를 저장 하려면 [오답 문항]만을 선택하고 저장 하세요.", "현재 노트 저장")
        SetToolTips_(btnClose, "현재 리포트 및 플레이를 모두 종료합니다.", "리포트 닫기")
        SetToolTips_(btnPrint, "현재 화면을 인쇄합니다.", "인쇄")

        SetToolTips_(rdoOrderOriginal, "리포트를 원본 노트에 입력된 순서로 표시합니다.", "노트 순서")
        SetToolTips_(rdoOrderTest, "리포트를 플레이 한 순서로 표시합니다.", "테스트 순서")

        SetToolTips_(rdoReviewTestAsNote, "리뷰 테스트 순서를 현재 표시되는 순서로 설정합니다.", "현재 노트 순서대로")
        SetToolTips_(rdoReviewTestRandom, "리뷰 테스트 순서를 새롭게 무작위로 설정합니다.", "무작위 배열")
    End Sub

    Private Sub SetToolTips_(ByVal oX As Control, ByVal sMemo As String, ByVal sTitle As String)
        Dim oToolTip As ToolTip
        oToolTip = New ToolTip
        oToolTip.ToolTipTitle = sTitle
        oToolTip.ShowAlways = True
        oToolTip.InitialDelay = 1000
        oToolTip.SetToolTip(oX, sMemo)
    End Sub

#End Region

    ''' <summary>
    ''' Centers the panel only when it first appears, so repeated calls just update the text.
    ''' DoEvents lets the panel paint before the caller starts blocking work.
    ''' </summary>
    Private Sub showLoading(ByVal text As String)
        Me.Cursor = Cursors.WaitCursor
        labLoading.Text = text
        If panLoading.Visible = False Then
            panLoading.Visible = True
            panLoading.Left = Me.Width / 2 - panLoading.Width / 2
            panLoading.Top = Me.Height / 2 - panLoading.Height / 2
            Application.DoEvents()
        End If
    End Sub

    Private Sub hideLoading()
        Me.Cursor = Cursors.Default
        panLoading.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Set just before a deliberate Close so that frmReport_FormClosing lets the close through
    ''' instead of asking again.
    ''' </summary>
    Private closeConfirm As Boolean

    ''' <summary>
    ''' Every close request, including the title-bar button and Me.Close, is cancelled here unless
    ''' confirmed. closeProcedure then asks, and on Yes sets the flag and calls Close again, which
    ''' now passes.
    ''' </summary>
    Private Sub frmReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If closeConfirm = True Then
            'nothing
        Else
            e.Cancel = True
            closeProcedure()
        End If
    End Sub

    Private Sub _timerInstance_tick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' False shows groups in test order through NOTE_order; True shows them in NOTE_list order.
    ''' </summary>
    Private orderOriginal As Boolean
    ''' <summary>
    ''' Filtered groups and image tags gathered by doIntegration. The arrays have fixed slots 0 to
    ''' 700, and the Count fields give how many are filled.
    ''' </summary>
    Private newNoteList(700) As String
    Private newNoteListCount As Integer
    Private newImageList(700) As String
    Private newImageListCount As Integer

    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetToolTips()
        linkUser.Text = modData.MY_nickname
        labReportResult.Text = ""
        labReportTitle.Text = ""
        ' NOTE_timer is split into minutes and leftover seconds; for 125 that is Int(125/60) = 2
        ' and 125 - 120 = 5, giving 2분 5초.
        labReportTitle.Text = Int(NOTE_timer / 60) & "분 " & NOTE_timer - Int(NOTE_timer / 60) * 60 & _
            "초간 진행된 " & NOTE_list_count & "개 문항 테스트"
        ' The rate is right answers over all questions. Example: 7 of 9 gives 77.8 with the
        ' "##0.#" format, and none right gives 0.
        labReportResult.Text = "정답 : " & NOTE_count_right & "개" & _
            "    오답 : " & NOTE_count_wrong & "개" & _
            "    건너뛰기 : " & NOTE_count_default & "개" & _
            "    정답률 : " & Format(((NOTE_count_right / NOTE_list_count) * 100), "##0.#") & "%"
        Application.DoEvents()
        orderOriginal = False
        ' Navigating to the blank page is what starts the first build: wb_DocumentCompleted sees
        ' the blank path and calls loadReport.
        wb.Navigate("about:blank")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        closeProcedure()
    End Sub
    ''' <summary>
    ''' The main form is shown again only after the user confirms. The test window gets its
    ''' closeConfirm flag before Close, the same way this form sets its own flag.
    ''' </summary>
    Private Sub closeProcedure()
        If MsgBox("리포트를 닫으시겠습니까? 열려있는 테스트 및 리뷰 창도 모두 종료됩니다.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "테스트 종료") = vbYes Then
            frmmain.Show()
            closeConfirm = True
            If Application.OpenForms.OfType(Of frmTest).Any Then
                frmTest.closeConfirm = True
                frmTest.Close()
            End If
            Me.Close()
        End If
    End Sub

    Private Sub btnMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximize.Click
        If isMaximized = True Then
            toggleFormState(False)
        Else
            toggleFormState(True)
        End If
    End Sub

    ''' <summary>
    ''' A custom maximize: it saves the current bounds, then fills the primary screen's working area
    ''' so the taskbar stays visible. Restoring puts back the saved bounds.
    ''' </summary>
    Private Sub toggleFormState(ByVal toMax As Boolean)
        If toMax Then
            isMaximized = True
            before_Left = Me.Left
            before_Top = Me.Top
            before_Width = Me.Width
            before_Height = Me.Height

            Me.Left = 0
            Me.Top = 0
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height
            Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Else
            isMaximized = False

            Me.Left = before_Left
            Me.Top = before_Top
            Me.Height = before_Height
            Me.Width = before_Width
        End If

        before_window_state = Me.WindowState
    End Sub


    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub panTitle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDown
        ' Dragging is allowed only while the form is not maximized in either sense, so a filled
        ' screen cannot be dragged off its bounds.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized And isMaximized = False Then MoveForm()

        ' A double-click on the title toggles between the custom maximized and restored sizes.
        If e.Clicks = 2 Then
            If isMaximized = True Then
                toggleFormState(False)
            Else
                toggleFormState(True)
            End If
        End If
    End Sub
    Private Sub panTitle_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseMove
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmReport_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts a system resize in the direction that the last MouseMove stored in
    ''' modResize.resizeDir.
    ''' </summary>
    Private Sub frmReport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized And isMaximized = False Then
            Me.Cursor = modResize.curCursor
            ResizeForm(modResize.resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Corners are tested before edges so that a point in two bands becomes a corner. With Width
    ''' 800, X = 797 and Y = 3 fails the first three tests, then X &gt; 794 and Y &lt; 6 gives
    ''' TopRight.
    ''' </summary>
    Private Sub frmReport_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.BottomLeft
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.BottomRight
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y < BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            modResize.resizeDir = modResize.ResizeDirection.Bottom
        Else
            modResize.resizeDir = modResize.ResizeDirection.None
        End If

        ' The cursor is assigned only when it differs, so an unchanged cursor is not set again on
        ' each move.
        If Me.Cursor <> modResize.curCursor Then
            Me.Cursor = modResize.curCursor
        End If
    End Sub


    ''' <summary>
    ''' The panels are repainted after a move or resize so their drawing stays current.
    ''' </summary>
    Private Sub frmReport_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        panControls.Invalidate()
        pannav.Invalidate()
    End Sub
    Private Sub frmReport_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        panControls.Invalidate()
        pannav.Invalidate()
        Me.Invalidate()
    End Sub


    ''' <summary>
    ''' The child panels and title label cover the form's interior, so moving over them returns the
    ''' cursor to the default that the edge logic may have changed.
    ''' </summary>
    Private Sub panControls_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panControls.MouseMove
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub pancontrols_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panControls.Resize
        sender.Invalidate()
    End Sub
    Private Sub pannav_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pannav.MouseMove
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub pannav_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pannav.Resize
        sender.Invalidate()
    End Sub


    Private Sub labTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized And isMaximized = False Then MoveForm()

        If e.Clicks = 2 Then
            If isMaximized = True Then
                toggleFormState(False)
            Else
                toggleFormState(True)
            End If
        End If
    End Sub

    Private Sub labTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseMove
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub panControls_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panControls.Paint

    End Sub


    Private Property pageready() As Boolean = False
    ''' <summary>
    ''' Pumps messages until PageWaiter sees a completed document. The handler removes itself and
    ''' pageready is reset, so the next call waits for a new load.
    ''' </summary>
    Private Sub WaitForPageLoad()
        AddHandler wb.DocumentCompleted, AddressOf PageWaiter
        While Not pageready
            Application.DoEvents()
        End While
        pageready = False
    End Sub
    Private Sub PageWaiter(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        If wb.ReadyState = WebBrowserReadyState.Complete Then
            pageready = True
            RemoveHandler wb.DocumentCompleted, AddressOf PageWaiter
        End If
    End Sub

    ''' <summary>
    ''' For each group in the chosen order that passes the result filter, fills report_row from the
    ''' group's XML and the user's stored answer. The rows are joined and put into the page template
    ''' along with the CSS and script. Any exception, such as a missing template file or bad XML, is
    ''' shown in a message box and the page is left as it was.
    ''' </summary>
    Public Sub loadReport()
        showLoading("리포트 작성중...")

        Application.DoEvents()

        Try
            Dim report_page As String = System.IO.File.ReadAllText((System.Windows.Forms.Application.StartupPath & "\template\report_page.html"))
            Dim report_css As String = System.IO.File.ReadAllText((System.Windows.Forms.Application.StartupPath & "\template\report_css.css"))
            Dim report_javascript As String = System.IO.File.ReadAllText((System.Windows.Forms.Application.StartupPath & "\template\report_javascript.js"))
            Dim report_row As String = System.IO.File.ReadAllText((System.Windows.Forms.Application.StartupPath & "\template\report_row.html"))

            Dim content As String = "", rows As String = ""
            Dim note_index As Integer, q_i As Integer, a_i As Integer


            q_i = 0
            ' NOTE_list(i, 1) holds the group XML, (i, 2) the result code (1 right, -1 wrong, 0
            ' skipped, 3 no data), and (i, 3) the user's answer.
            For i As Integer = 0 To NOTE_list_count - 1
                If (orderOriginal = False) Then
                    note_index = NOTE_order(i)
                Else
                    note_index = i
                End If

                'check filter
                If (chkShowRight.Checked = True And NOTE_list(note_index, 2) = 1) Or (chkShowWrong.Checked = True And NOTE_list(note_index, 2) = -1) Or (chkShowDefault.Checked = True And NOTE_list(note_index, 2) = 0) Or (chkShowNodata.Checked = True And NOTE_list(note_index, 2) = 3) Then
                    ' q_i counts only rows that pass the filter, so shown rows are numbered 1, 2,
                    ' 3 with no gaps. The action link keeps the real NOTE_list index.
                    q_i = q_i + 1
                    Dim q_title As String = "제목 없음", q_rightAnswer As String = "", q_type As String = "", q_text As String, q_author As String
                    Dim dom_note_content As New XmlDocument
                    Dim dom_note_content_nodes As XmlNode
                    dom_note_content.LoadXml(NOTE_list(note_index, 1))

                    'note title
                    dom_note_content_nodes = dom_note_content.SelectSingleNode("/group")
                    If Not (dom_note_content_nodes.Attributes("note_title") Is Nothing) Then q_title = dom_note_content_nodes.Attributes("note_title").InnerText
                    If Not (dom_note_content_nodes.Attributes("note_author") Is Nothing) Then q_author = dom_note_content_nodes.Attributes("note_author").InnerText

                    'question text
                    dom_note_content_nodes = dom_note_content.SelectSingleNode("/group/question/text")
                    q_text = dom_note_content_nodes.InnerText

                    'Check Card Type
                    Dim group_type As String = "none"
                    ' For card notes, only the first answer item's text is the right answer, and
                    ' the question kind comes from NOTE_card_multiple rather than the XML.
                    If NOTE_type = "card" Then
                        'CARD
                        dom_note_content_nodes = dom_note_content.SelectSingleNode("/group/answer/item/text")
                        q_rightAnswer = dom_note_content_nodes.InnerText

                        If (NOTE_card_multiple = True) Then q_type = "객관식" Else q_type = "주관식"
                    Else
                        'DREAMNOTE
                        dom_note_content_nodes = dom_note_content.SelectSingleNode("/group")
                        If Not (dom_note_content_nodes.Attributes("type") Is Nothing) Then  'Group Type Check
                            group_type = dom_note_content_nodes.Attributes("type").InnerText
                        Else
                            'DO NOT CHECK
                        End If

                        'answer item
                        Dim dom_note_answer_items As XmlNodeList = dom_note_content.SelectNodes("/group/answer/item")
                        Dim dom_note_answer_item_node As XmlNode
                        Dim dom_note_answer_item_node_description As XmlNode
                        a_i = 0
                        For j = 0 To dom_note_answer_items.Count - 1
                            dom_note_answer_item_node = dom_note_answer_items.Item(j)
                            dom_note_answer_item_node_description = dom_note_answer_item_node.SelectSingleNode("text")

                            ' For a multiple group, the 1-based positions of items with
                            ' right="true" are listed; if items 2 and 4 are right, this gives 2,
                            ' line break, 4, line break. Other groups join each item's text with
                            ' line breaks, and none follows the last item.
                            If (group_type = "multiple") Then
                                ' 객관식
                                q_type = "객관식"
                                If Not (dom_note_answer_item_node.Attributes("right") Is Nothing) Then
                                    If dom_note_answer_item_node.Attributes("right").InnerText = "true" Then q_rightAnswer = q_rightAnswer & (a_i + 1) & vbCrLf
                                Else
                                    'nothing
                                End If
                            Else
                                '주관식
                                q_type = "주관식"
                                If (j = dom_note_answer_items.Count - 1) Then
                                    q_rightAnswer = q_rightAnswer & dom_note_answer_item_node_description.InnerText
                                Else
                                    q_rightAnswer = q_rightAnswer & dom_note_answer_item_node_description.InnerText & vbCrLf
                                End If
                            End If
                            a_i = a_i + 1
                            Application.DoEvents()
                        Next
                    End If
                    dom_note_content.RemoveAll()
                    dom_note_content = Nothing

                    ' HTML-encoding comes before the line-break replacement, so text such as <
                    ' from the note shows literally while the inserted <br> tags still work.
                    q_rightAnswer = System.Net.WebUtility.HtmlEncode(q_rightAnswer)
                    q_rightAnswer = Replace(q_rightAnswer, vbCrLf, "<br>")

                    Dim myAnswer As String = ""
                    If (NOTE_card_multiple = True) Or (group_type = "multiple") Then
                        ' An answer made only of line breaks counts as no selection.
                        If Replace(NOTE_list(note_index, 3), vbCrLf, "") = "" Then
                            myAnswer = "[미선택]"
                        Else
                            myAnswer = NOTE_list(note_index, 3)
                        End If
                    Else
                        ' The last split piece is skipped, since each stored line ends with a line
                        ' break. For "a", CRLF, "", CRLF, the split gives a, empty, empty, and the
                        ' output is a, then [미입력] for the blank middle line.
                        Dim myAnswers() As String = Split(NOTE_list(note_index, 3), vbCrLf)
                        If Replace(NOTE_list(note_index, 3), vbCrLf, "") = "" Then
                            myAnswer = "[미입력]"
                        Else
                            For j = 0 To myAnswers.Length - 2
                                If myAnswers(j) = "" Then
                                    myAnswer = myAnswer & "[미입력]" & vbCrLf
                                Else
                                    myAnswer = myAnswer & myAnswers(j) & vbCrLf
                                End If
                            Next
                        End If
                    End If

                    myAnswer = System.Net.WebUtility.HtmlEncode(myAnswer)
                    myAnswer = Replace(myAnswer, vbCrLf, "<br>")

                    rows = Replace(report_row, "[#dreamnote_number#]", q_type & "<br>" & q_i)
                    rows = Replace(rows, "[#dreamnote_rightanswer#]", q_rightAnswer)
                    rows = Replace(rows, "[#dreamnote_myanswer#]", myAnswer)
                    ' The row's link becomes action: followed by the NOTE_list index;
                    ' wb_Navigating intercepts it.
                    rows = Replace(rows, "[#action:dreamnote_index#]", "action:" & note_index)
                    ' The result code picks the label and the td/tr CSS classes. Any code other
                    ' than -1, 1 or 3 shows as skipped.
                    If NOTE_list(note_index, 2) = -1 Then
                        rows = Replace(rows, "[#dreamnote_result#]", "오답")
                        rows = Replace(rows, "[#dreamnote_td_class#]", "td_wrong")
                        rows = Replace(rows, "[#dreamnote_tr_class#]", "tr_wrong")
                    ElseIf NOTE_list(note_index, 2) = 1 Then
                        rows = Replace(rows, "[#dreamnote_result#]", "정답")
                        rows = Replace(rows, "[#dreamnote_td_class#]", "td_right")
                        rows = Replace(rows, "[#dreamnote_tr_class#]", "tr_right")
                    ElseIf NOTE_list(note_index, 2) = 3 Then
                        rows = Replace(rows, "[#dreamnote_result#]", "-")
                        rows = Replace(rows, "[#dreamnote_td_class#]", "td_nodata")
                        rows = Replace(rows, "[#dreamnote_tr_class#]", "tr_nodata")
                    Else
                        rows = Replace(rows, "[#dreamnote_result#]", "건너뜀")
                        rows = Replace(rows, "[#dreamnote_td_class#]", "td_default")
                        rows = Replace(rows, "[#dreamnote_tr_class#]", "tr_default")
                    End If
                    content = content & rows
                End If
            Next

            Dim report_ready_page As String = Replace(report_page, "[#dreamnote_page#]", content)
            report_ready_page = Replace(report_ready_page, "[#dreamnote_css#]", report_css)
            report_ready_page = Replace(report_ready_page, "[#dreamnote_js#]", report_javascript)

            ' The built page is written into the current blank document instead of being loaded
            ' from a file.
            wb.Document.Write(report_ready_page)
            wb.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        hideLoading()
    End Sub


    ''' <summary>
    ''' Uses the same order and filter as loadReport, so a save or review test includes exactly the
    ''' shown groups. It collects the image tags from each question and answer description, then
    ''' keeps the tags in NOTE_images_tag that were found, in NOTE_images_tag order.
    ''' </summary>
    Private Sub doIntegration()
        showLoading("노트 통합중...")
        Application.DoEvents()

        Dim images(1000) As String, images_count As Integer
        images_count = 0

        Dim note_index As Integer
        newNoteListCount = 0
        For i As Integer = 0 To NOTE_list_count - 1
            If (orderOriginal = False) Then
                note_index = NOTE_order(i)
            Else
                note_index = i
            End If

            'check filter
            If (chkShowRight.Checked = True And NOTE_list(note_index, 2) = 1) Or (chkShowWrong.Checked = True And NOTE_list(note_index, 2) = -1) Or (chkShowDefault.Checked = True And NOTE_list(note_index, 2) = 0) Or (chkShowNodata.Checked = True And NOTE_list(note_index, 2) = 3) Then
                ' The group XML is stored as is; saveCurrentNote and the review test use this
                ' copy.
                newNoteList(newNoteListCount) = NOTE_list(note_index, 1)
                newNoteListCount = newNoteListCount + 1

                Dim doc As New XmlDocument
                Dim node As XmlNode

                doc.LoadXml(NOTE_list(note_index, 1))
                node = doc.SelectSingleNode("/group/question/image-tag")
                If (node Is Nothing = False) Then
                    images(images_count) = node.InnerText
                    images_count = images_count + 1
                End If

                node = doc.SelectSingleNode("/group/answer/description/image-tag")
                If (node Is Nothing = False) Then
                    images(images_count) = node.InnerText
                    images_count = images_count + 1
                End If
            End If
        Next

        newImageListCount = 0
        For i As Integer = 0 To NOTE_images_count - 1
            ' Matches whole strings against every slot of images, so a tag is kept only when some
            ' included group refers to it.
            If Array.IndexOf(images, NOTE_images_tag(i)) >= 0 Then
                newImageList(newImageListCount) = NOTE_images_tag(i)
                newImageListCount = newImageListCount + 1
            End If
        Next

        hideLoading()
    End Sub

    ''' <summary>
    ''' Writes a dreamnote root element with fixed header fields, a resources element of the images
    ''' gathered by doIntegration, and then each gathered group. The XML goes into a string without
    ''' a declaration, and NOTE_save writes it to filePath, so doIntegration must run first.
    ''' </summary>
    Private Sub saveCurrentNote(ByVal filePath As String)
        showLoading("저장 중...")
        Application.DoEvents()

        Dim sbuilder As New StringBuilder()
        Dim xWriter As XmlWriterSettings = New XmlWriterSettings()
        Dim xSettings As XmlReaderSettings
        Dim i As Integer

        xWriter.Indent = True
        xWriter.Encoding = System.Text.Encoding.UTF8
        xWriter.OmitXmlDeclaration = True

        Using writer As XmlWriter = XmlWriter.Create(sbuilder, xWriter)
            writer.WriteStartElement("dreamnote")
            writer.WriteStartElement("scriptver") : writer.WriteString("1.0") : writer.WriteFullEndElement()
            writer.WriteStartElement("type") : writer.WriteString(NOTE_type) : writer.WriteFullEndElement()
            writer.WriteStartElement("author") : writer.WriteString(MY_nickname) : writer.WriteFullEndElement()
            ' The title is the user's nickname plus a fixed suffix.
            writer.WriteStartElement("title") : writer.WriteString(MY_nickname & "의 오답노트") : writer.WriteFullEndElement()

            'images
            writer.WriteStartElement("resources")
            For i = 0 To newImageListCount - 1
                Application.DoEvents()

                ' Empty tags are skipped. The comparisons on the version string choose the layout:
                ' the first uses tag and data child elements, the second a tag attribute with the
                ' data as element text.
                If Not newImageList(i) = "" Then
                    If CDbl("1.0") <= 0.1 Then
                        writer.WriteStartElement("image")
                        writer.WriteStartElement("tag") : writer.WriteString(newImageList(i)) : writer.WriteFullEndElement()
                        writer.WriteStartElement("data") : writer.WriteString(zip(ImageStringFromResource(newImageList(i)))) : writer.WriteFullEndElement()
                        writer.WriteFullEndElement()
                    ElseIf CDbl("1.0") = 1 Then
                        writer.WriteStartElement("image") : writer.WriteAttributeString("tag", newImageList(i))
                        writer.WriteString(zip(ImageStringFromResource(newImageList(i)))) : writer.WriteFullEndElement()
                    End If
                End If
            Next
            writer.WriteFullEndElement()

            ' Each group is read again with comments and whitespace dropped, and copied in whole,
            ' so the groups follow resources inside the root element.
            For i = 0 To newNoteListCount - 1
                xSettings = New XmlReaderSettings()
                xSettings.IgnoreComments = True
                xSettings.IgnoreWhitespace = True
                Using xReader As XmlReader = XmlReader.Create(New System.IO.StringReader(newNoteList(i)), xSettings)
                    writer.WriteNode(xReader, True)
                End Using
            Next

            writer.WriteFullEndElement()
        End Using

        modData.NOTE_save(sbuilder.ToString, filePath, False)

        hideLoading()
        ' If the user opens the editor, the test window and this report both close with their
        ' confirm flags set, so neither asks again.
        If MsgBox("노트가 저장되었습니다." & vbCrLf & "에디터로 여시겠습니까? 에디터로 편집할 경우 현재 리포트와 리뷰가 종료됩니다.", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "노트 저장") = MsgBoxResult.Yes Then
            frmEditNote.notePath = filePath
            frmEditNote.newMode = False
            frmEditNote.Show()
            frmEditNote.load_this_note()

            If Application.OpenForms.OfType(Of frmTest).Any Then
                frmTest.closeConfirm = True
                frmTest.Close()
            End If

            closeConfirm = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each completed load adds a handler that focuses the browser on mouse movement over the body.
    ''' A report is built only when the browser is on the about:blank page.
    ''' </summary>
    Private Sub wb_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        Dim doc As HtmlDocument = wb.Document
        AddHandler doc.Body.MouseMove, AddressOf wb_MouseMove
        If wb.Url.AbsolutePath = "blank" Then
            loadReport()
        End If

        hideLoading()
    End Sub

    Private Sub wb_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        wb.Focus()
    End Sub

    ''' <summary>
    ''' Row links use the action: scheme. Substring(7) drops that prefix, so action:12 gives 12,
    ''' which is passed to frmTest's review. Cancelling keeps the browser on the report.
    ''' </summary>
    Private Sub wb_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wb.Navigating
        showLoading("리포트 로드중...")
        Application.DoEvents()

        Try
            If (e.Url.AbsoluteUri.StartsWith("action:")) Then
                Dim note_index As String = e.Url.AbsoluteUri.Substring(7)

                hideLoading()

                frmTest.setReviewMode()
                frmTest.showReviewGroup(note_index)
                frmTest.Show()
                frmTest.Focus()
                frmTest.BringToFront()

                e.Cancel = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Either radio handler sets orderOriginal the same way, so both firing on one switch gives the
    ''' same result. The page is then rebuilt.
    ''' </summary>
    Private Sub rdoOrderTest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOrderTest.CheckedChanged
        If rdoOrderTest.Checked = True Then orderOriginal = False Else orderOriginal = True
        wb.Navigate("about:blank")
    End Sub

    Private Sub rdoOrderOriginal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOrderOriginal.CheckedChanged
        If rdoOrderOriginal.Checked = True Then orderOriginal = True Else orderOriginal = False
        wb.Navigate("about:blank")
    End Sub

    ''' <summary>
    ''' Each filter change rebuilds the report through the blank-page navigation.
    ''' </summary>
    Private Sub chkShowWrong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowWrong.CheckedChanged
        wb.Navigate("about:blank")
    End Sub

    Private Sub chkShowRight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowRight.CheckedChanged
        wb.Navigate("about:blank")
    End Sub

    Private Sub chkShowDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowDefault.CheckedChanged
        wb.Navigate("about:blank")
    End Sub
    Private Sub chkShowNodata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowNodata.CheckedChanged
        wb.Navigate("about:blank")
    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves FileName empty, so nothing is gathered or saved.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dialog As New SaveFileDialog()
        dialog.Title = "현재 노트 저장"
        dialog.Filter = "DreamNote Text Script(*.dnt)|*.dnt"
        dialog.FileName = ""
        dialog.ShowDialog()

        If (Not dialog.FileName = "") Then
            doIntegration()
            saveCurrentNote(dialog.FileName)
        End If

        dialog.Dispose()
        dialog = Nothing

    End Sub

    ''' <summary>
    ''' While the review options are open, the main controls and the save button are disabled.
    ''' Closing the options, pressing Escape, or answering No enables them again.
    ''' </summary>
    Private Sub btnReviewTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReviewTest.Click
        panReviewTest.Visible = True
        panControls.Enabled = False
        btnSave.Enabled = False
    End Sub

    Private Sub btnCloseReviewTestOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseReviewTestOption.Click
        panReviewTest.Visible = False
        panControls.Enabled = True
        btnSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces the shared note list with the filtered groups and resets each group's result and
    ''' answer. The order is set to the identity or shuffled, the test form is closed and shown
    ''' again without the timer, and this report closes without asking.
    ''' </summary>
    Private Sub btnStartReviewTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartReviewTest.Click
        If MsgBox("리뷰테스트를 실행하면 현재 리포트는 종료되고 새로운 테스트가 시작됩니다." & vbCrLf & "현재 표시된 항목(정답/오답/건너뜀)만 테스트 됩니다." & vbCrLf & "리뷰 테스트에서는 타이머 기능이 비활성화 됩니다.", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "리뷰 테스트") = MsgBoxResult.Yes Then
            doIntegration()
            showLoading("준비 중...")
            Application.DoEvents()
            For i As Integer = 0 To newNoteListCount - 1
                ' Only the first newNoteListCount rows are overwritten; NOTE_list_count then
                ' limits the test to them.
                NOTE_list(i, 1) = newNoteList(i)
                NOTE_list(i, 2) = 0
                NOTE_list(i, 3) = ""
            Next
            NOTE_list_count = newNoteListCount

            For i As Integer = 0 To NOTE_list_count - 1
                NOTE_order(i) = i
            Next

            If (rdoReviewTestRandom.Checked = True) Then
                Dim ran As New Random
                Dim temp As Integer

                ' Two passes swap each position with a random one; Next(0, n) picks from 0 to n -
                ' 1, so every index stays valid.
                For j As Integer = 0 To 1
                    For i As Integer = 0 To NOTE_list_count - 1
                        temp = ran.Next(0, NOTE_list_count)
                        Dim x As Integer = NOTE_order(temp)
                        NOTE_order(temp) = NOTE_order(i)
                        NOTE_order(i) = x
                    Next
                Next
            End If

            NET_setinfo("request=stat_count_test_review")

            hideLoading()

            ' The test window's confirm flag is set before Close, the same way this form avoids
            ' its own prompt. It is then shown again with NOTE_usetimer off, matching the message
            ' about the timer.
            frmTest.closeConfirm = True
            frmTest.Close()

            NOTE_usetimer = False
            frmTest.Show()

            closeConfirm = True
            Me.Close()
        Else
            panReviewTest.Visible = False
            panControls.Enabled = True
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub linkUser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUser.LinkClicked
        frmWeb.navPage("http://note.example/win/web/mypage.php?from=report&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    Private Sub _timerInstance_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Goes through btnClose, so exiting uses the same confirmation as closing.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        btnClose.PerformClick()
    End Sub

    ''' <summary>
    ''' Focusing the browser lets wheel scrolling reach the report page.
    ''' </summary>
    Private Sub frmReport_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        wb.Focus()
    End Sub

    Private Sub frmReport_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

    End Sub

    ''' <summary>
    ''' Escape closes the review option panel only while it is visible, the same as its close
    ''' button.
    ''' </summary>
    Private Sub frmReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If panReviewTest.Visible = True Then
            If e.KeyCode = Keys.Escape Then
                panReviewTest.Visible = False
                panControls.Enabled = True
                btnSave.Enabled = True
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Shows the active control's name in the title. On Error Resume Next keeps the tick silent
        ' when ActiveControl is Nothing.
        On Error Resume Next
        labTitle.Text = Me.ActiveControl.Name
    End Sub

    Private Sub frmReport_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Draws a one-pixel dim gray line on all four sides, as the borderless form's only frame.
        ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid)
    End Sub

    Private Sub labTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTitle.Click

    End Sub

    Private Sub panTitle_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panTitle.Paint

    End Sub
End Class
