''' <summary>
''' Runs one test session over the shared NOTE_list entries. frmTest_Load resets the shared counters
''' and calls showNext, which maps the next position through NOTE_order and has ShowGroup parse that
''' entry's XML into either a choice list (listSelections) or typed-answer boxes (listAnswers).
''' Submitting calls checkAnswer, which grades the answer, stores it in column 3 and moves from the
''' solving stage to the verdict stage, where the Right, Wrong and Skip buttons record a result in
''' column 2, update the counters and call showNext again. After the last position the report form
''' opens and this form closes; any other close goes through closeProcedure, because FormClosing
''' cancels unless closeConfirm is set. Review mode reuses ShowGroup to reload one stored entry and
''' replays its saved answer through putAnswersFromResult, while the rest of the form moves, resizes
''' and maximizes itself by hand and keeps the splitter proportional.
''' </summary>
Public Class frmTest

    ''' <summary>
    ''' Bounds saved by toggleFormState just before its manual maximize, and put back when it
    ''' restores; WindowState is not used for this.
    ''' </summary>
    Private before_Left, before_Top, before_Width, before_Height As Integer
    ''' <summary>
    ''' True while the form fills the primary screen's working area through toggleFormState; the
    ''' mouse handlers check it so a manually maximized form cannot be dragged or edge-resized.
    ''' </summary>
    Private isMaximized As Boolean
    ''' <summary>
    ''' Width in pixels of the band along each edge where frmTest_MouseMove picks a resize
    ''' direction.
    ''' </summary>
    Private Const BorderWidth As Integer = 6


    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' The base parameters are extended rather than replaced, so the styles set by the
            ' designer stay in place.
            Dim cp As CreateParams = MyBase.CreateParams

            ' The class style bit is added only when the OS reports drop-shadow support; the
            ' extended style bit on the next line is added in every case.
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


    ''' <summary>
    ''' Hotkeys named in these titles are handled in ProcessCmdKey (F1 to F3, Enter, Ctrl+Enter) and
    ''' frmTest_KeyDown (Esc), not by the tooltips.
    ''' </summary>
    Private Sub SetToolTips()

        SetToolTips_(btnCommand, "현재 문제를 채점하고 정답을 확인합니다..", "정답 확인 [ALT+C] [ENTER] [CTRL+ENTER]")
        SetToolTips_(btnExit, "현재 테스트를 중단하고 리포트를 표시합니다.", "테스트 중단 [ESC]")

        SetToolTips_(btnCmdSkip, "현재 항목을 [건너뜀]으로 표시합니다.", "건너뛰기 [F1]")
        SetToolTips_(btnCmdWrong, "현재 항목을 실제 오답 여부와 상관 없이 [오답]으로 표시합니다.", "오답으로 처리 [F2]")
        SetToolTips_(btnCmdRight, "현재 항목을 실제 정답 여부와 상관 없이 [정답]으로 표시합니다.", "정답으로 처리 [F3]")

    End Sub
    ''' <summary>
    ''' Each call creates its own ToolTip with its own title, because ToolTipTitle belongs to the
    ''' ToolTip and one shared instance could show only one title. Tips appear after one second,
    ''' even when the form is inactive.
    ''' </summary>
    Private Sub SetToolTips_(ByVal oX As System.Windows.Forms.Control, ByVal sMemo As String, ByVal sTitle As String)
        Dim ttip As New ToolTip()
        ttip.ToolTipTitle = sTitle
        ttip.ShowAlways = True
        ttip.InitialDelay = 1000

        ttip.SetToolTip(oX, sMemo)
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and posting a left button press on the caption hit-test code
    ''' lets Windows run its own drag loop, so the window moves with the mouse without a caption bar
    ''' of its own.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Works like MoveForm, but sends the border hit-test code for the chosen edge or corner, so
    ''' Windows runs the resize. ResizeDirection.None, or any value not listed, leaves dir at -1 and
    ''' nothing is sent.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        Dim dir As Integer = -1
        Select Case direction
            Case ResizeDirection.TopLeft
                dir = HTTOPLEFT
            Case ResizeDirection.Top
                dir = HTTOP
            Case ResizeDirection.TopRight
                dir = HTTOPRIGHT
            Case ResizeDirection.Left
                dir = HTLEFT
            Case ResizeDirection.Right
                dir = HTRIGHT
            Case ResizeDirection.BottomLeft
                dir = HTBOTTOMLEFT
            Case ResizeDirection.Bottom
                dir = HTBOTTOM
            Case ResizeDirection.BottomRight
                dir = HTBOTTOMRIGHT
        End Select

        If dir <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, dir, 0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the wait cursor and the loading panel centred on the form; it is centred only when it
    ''' first appears, so later calls just change the text. Example: form width 800 and panel width
    ''' 200 give Left = 400 - 100 = 300. DoEvents lets the panel paint before the slow loading work
    ''' that follows.
    ''' </summary>
    Private Sub showLoading(ByVal text As String)
        Me.Cursor = Cursors.WaitCursor
        labLoading.Text = text
        If panLoading.Visible = False Then
            panLoading.Visible = True
            panLoading.Left = (Me.Width / 2) - (panLoading.Width / 2)
            panLoading.Top = (Me.Height / 2) - (panLoading.Height / 2)
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Called by ShowGroup and also by the picture Resize handlers, so the panel also goes away
    ''' once an image has been scaled.
    ''' </summary>
    Private Sub hideLoading()
        Me.Cursor = Cursors.Default
        panLoading.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Labels for the choices in display order: 28 entries, the digits 1 to 9 and then 19 letters.
    ''' ShowGroup uses the current choice count as the index, so a group can label at most 28
    ''' choices. The letter C is missing from this list and from _keyCodeList, so the C submit key
    ''' in frmTest_KeyDown never clashes with a choice.
    ''' </summary>
    Private _keyList As String() = {"1", "2", "3", "4", "5", "6", "7", "8", "9", "Q", "W", "E", "R", "T", "Y", "U", "I", "O", "P", "A", "S", "D", "F", "G", "H", "J", "K", "L"}
    ''' <summary>
    ''' Key codes for the 19 letter labels, in the same order as _keyList from its tenth entry on.
    ''' </summary>
    Private _keyCodeList As Integer() = {Keys.Q, Keys.W, Keys.E, Keys.R, Keys.T, Keys.Y, Keys.U, Keys.I, Keys.O, Keys.P, Keys.A, Keys.S, Keys.D, Keys.F, Keys.G, Keys.H, Keys.J, Keys.K, Keys.L}

#Region "common"
    Public imgQuestion As Image
    Public imgAnswer As Image
    Private before_window_state As FormWindowState
    Private ans_Desc As String
    Private ans_Image As Image
    ''' <summary>
    ''' "card", "multiple" or "subjective", set by ShowGroup; checkAnswer picks its grading branch
    ''' from it, and the key handlers use it to tell choice questions from typed ones.
    ''' </summary>
    Private question_type As String
    ''' <summary>
    ''' Position in the run order (0-based, starting from -1 before the first showNext); it drives
    ''' the "n/total" label, the end-of-test check and the accuracy percentage.
    ''' </summary>
    Private question_Index As Integer
    ''' <summary>
    ''' Row in NOTE_list and NOTE_card_history for the question on screen, taken from
    ''' NOTE_order(question_Index) or passed to showReviewGroup. Every result and answer is written
    ''' to this row.
    ''' </summary>
    Private thisQuestionIndex As Integer
    ''' <summary>
    ''' The type attribute of the last non-card group ShowGroup read; putAnswersFromResult uses it
    ''' to decide how to restore an answer.
    ''' </summary>
    Private thisGroupType As String
    ''' <summary>
    ''' Must be set to True before any Me.Close that is meant to close the form, or FormClosing
    ''' cancels the close and shows the stop prompt.
    ''' </summary>
    Public closeConfirm As Boolean

    ''' <summary>
    ''' Question panel width divided by form width, captured before a resize so the splitter can be
    ''' put back at the same proportion afterwards.
    ''' </summary>
    Private splitterRatio As Double
    ''' <summary>
    ''' True while the user is answering, False once checkAnswer has graded and the verdict buttons
    ''' are shown; the two keyboard handlers change their behaviour on it.
    ''' </summary>
    Private isNowSolvingStage As Boolean
    Private reviewMode As Boolean
    Private reviewIndex As Integer

    ''' <summary>
    ''' Any close without closeConfirm, such as the system close command, is cancelled and sent
    ''' through the same Yes/No prompt as the close button.
    ''' </summary>
    Private Sub frmTest_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If closeConfirm = False Then
            e.Cancel = True
            closeProcedure()
        End If
    End Sub

    ''' <summary>
    ''' Catches keys before the focused control sees them. F1 to F3 work only in the verdict stage,
    ''' and Ctrl+Enter always clicks the submit button.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If isNowSolvingStage = False Then
            Select Case keyData
                Case Keys.F1
                    btnCmdSkip.PerformClick()
                    Return True
                Case Keys.F2
                    btnCmdWrong.PerformClick()
                    Return True
                Case Keys.F3
                    btnCmdRight.PerformClick()
                    Return True
            End Select
        End If
        If keyData = (Keys.Control + Keys.Enter) Then
            btnCommand.PerformClick()
            Return True
        Else
            ' Plain Enter is compared through WParam, so Enter with modifiers other than Ctrl also
            ' lands here. In this branch the key is always consumed and never reaches the focused
            ' control.
            If msg.WParam.ToInt32 = Keys.Enter Then
                ' For choice questions and cards, Enter while solving submits at once.
                If (NOTE_type = "mix" And question_type = "multiple") Or (NOTE_type = "card" And NOTE_card_multiple) Then
                    If isNowSolvingStage Then
                        btnCommand.PerformClick()
                        Return True
                    End If
                ElseIf NOTE_type = "card" Then
                    If isNowSolvingStage Then
                        btnCommand.PerformClick()
                        Return True
                    End If
                Else
                    ' Typed answers with several boxes: Enter moves to the next box and submits
                    ' only from the last one. Example: three boxes and focus on box 0: 2 > 0, so
                    ' focus goes to box 1; on box 2, 2 > 2 fails and the answer is submitted.
                    If isNowSolvingStage Then
                        If (listAnswers.Count - 1) > listAnswers.ItemFocusedAt Then
                            listAnswers.ItemSetFocus(listAnswers.ItemFocusedAt + 1)
                        Else
                            btnCommand.PerformClick()
                            Return True
                        End If
                    End If
                End If
                ' In the verdict stage Enter confirms the focused verdict button and falls back to
                ' Right. checkAnswer focuses the button that matches its grade, so pressing Enter
                ' twice accepts the suggested verdict.
                If isNowSolvingStage = False Then
                    If btnCmdSkip.ContainsFocus Then
                        btnCmdSkip.PerformClick()
                    ElseIf btnCmdWrong.ContainsFocus Then
                        btnCmdWrong.PerformClick()
                    Else
                        btnCmdRight.PerformClick()
                    End If
                End If
                Return True
            Else
                Return MyBase.ProcessCmdKey(msg, keyData)
            End If
        End If
    End Function

    ''' <summary>
    ''' Escape works in every mode. The choice keys below apply only to choice questions or
    ''' multiple-choice cards during the solving stage, and only while listSelections is enabled;
    ''' checkAnswer disables it after grading.
    ''' </summary>
    Private Sub frmTest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim thisKey As Integer = e.KeyCode

        If e.KeyCode = Keys.Escape Then
            btnClose.PerformClick()
        End If

        If (NOTE_type = "mix" And question_type = "multiple") Or (NOTE_type = "card" And NOTE_card_multiple) Then
            If isNowSolvingStage Then
                If listSelections.isEnabled Then
                    Dim i As Integer
                    Dim j As Integer
                    ' The loop visits choice indexes only to decide whether a digit or a letter
                    ' can apply. The first matching key toggles one choice and the loop ends, so
                    ' one press changes at most one choice.
                    For i = 0 To listSelections.Count - 1
                        If i < 9 Then
                            ' The first nine choices toggle with 1 to 9 on the top row (from Keys.D1)
                            ' or the number pad (from Keys.NumPad1). In card mode one press also
                            ' submits.
                            If thisKey = Keys.D1 + i Or thisKey = Keys.NumPad1 + i Then
                                If listSelections.ItemSelectedAt(i) Then listSelections.ItemSetSelect(i, False) Else listSelections.ItemSetSelect(i, True)
                                If NOTE_type = "card" Then btnCommand.PerformClick()
                                e.Handled = True
                                Exit For
                            End If
                        Else
                            If i < _keyList.Length Then
                                ' From the tenth choice on, letters are used. Index k in
                                ' _keyCodeList pairs with _keyList(k + 9), which is why 9 is
                                ' added. A letter past the last shown choice does nothing.
                                If _keyCodeList.Contains(thisKey) AndAlso Array.IndexOf(_keyCodeList, thisKey) + 9 < listSelections.Count Then
                                    j = Array.IndexOf(_keyCodeList, thisKey) + 9
                                    If listSelections.ItemSelectedAt(j) Then listSelections.ItemSetSelect(j, False) Else listSelections.ItemSetSelect(j, True)
                                    If NOTE_type = "card" Then btnCommand.PerformClick()
                                    e.Handled = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                End If
                ' C submits the current choices; this is the ALT+C named in the tooltip, since
                ' this handler ignores modifiers.
                If thisKey = Keys.C Then
                    btnCommand.PerformClick()
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The right, wrong and skip counters and the elapsed timer are shared values reset for each
    ''' run. If setReviewMode was called first, no question is loaded here; otherwise question_Index
    ''' starts at -1 so that showNext moves to position 0.
    ''' </summary>
    Private Sub frmTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        labTime.Text = ""
        isHoveringAnswer = False
        isHoveringQuestion = False
        SetToolTips()
        panUser.Visible = True

        linkUser.Text = MY_nickname
        picCustomLogo.Image = MY_customlogo

        NOTE_count_default = 0
        NOTE_count_right = 0
        NOTE_count_wrong = 0

        NOTE_timer = 0

        If reviewMode Then
            setReviewMode()
        Else
            question_Index = -1
            showNext()
        End If

        labStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Starts a native resize in the direction that frmTest_MouseMove last recorded. With resizeDir
    ''' None, ResizeForm sends nothing.
    ''' </summary>
    Private Sub frmTest_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If ((e.Button = Windows.Forms.MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized) And isMaximized = False) Then
            Cursor = curCursor
            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Only sets resizeDir, which frmTest_MouseDown reads. Example: on an 800x600 form a point at
    ''' (3, 598) has X &lt; 6 and Y &gt; 594, so it gives BottomLeft.
    ''' </summary>
    Private Sub frmTest_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Corners are checked before edges, so the BorderWidth bands near a corner resize both ways.
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > Width - BorderWidth And e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Width - BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If

        If Me.Cursor <> curCursor Then
            Me.Cursor = curCursor
        End If
    End Sub

#End Region

#Region "Title Panel"


    ''' <summary>
    ''' In review mode no result is pending, so the form closes straight away without the prompt or
    ''' the report.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If reviewMode Then
            closeConfirm = True
            Me.Close()
        Else
            closeProcedure()
        End If
    End Sub

    ''' <summary>
    ''' The report form is shown before this form closes, and closeConfirm is set first so
    ''' FormClosing lets the close through. Answering No leaves the test running.
    ''' </summary>
    Private Sub closeProcedure()

        If MsgBox("테스트를 중단하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "테스트 종료") = MsgBoxResult.Yes Then
            closeConfirm = True

            frmReport.Show()
            frmReport.Focus()

            closeConfirm = True
            Me.Close()

        End If

    End Sub

    Private Sub btnMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximize.Click
        If isMaximized Then
            toggleFormState(False)
        Else
            toggleFormState(True)
        End If
    End Sub

    ''' <summary>
    ''' The splitter ratio is taken before the size changes and applied after it. Example: a 400 px
    ''' question panel on a 1000 px form gives 0.4; after maximizing to 1920 px the split sits at
    ''' 768. The window fills the primary screen's working area whatever screen it was on.
    ''' </summary>
    Private Sub toggleFormState(ByVal toMax As Boolean)
        splitterRatio = panQuestion.Width / Me.Width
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
        splitter.SplitPosition = splitterRatio * Me.Width
    End Sub


    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' A double click toggles the manual maximize. The first press of that double click has already
    ''' started a drag, which is allowed only when not maximized.
    ''' </summary>
    Private Sub panTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDown
        If ((e.Button = Windows.Forms.MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized) And isMaximized = False) Then
            MoveForm()
        End If
        If e.Clicks = 2 Then
            If isMaximized Then
                toggleFormState(False)
            Else
                toggleFormState(True)
            End If
        End If
    End Sub

    Private Sub panTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmTest_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Scrolls whichever panel the hover flags mark, by half the wheel delta. Example: delta 120
    ''' and a scroll value of 200 give a new position of 140 (wheel up moves the content up). If
    ''' both flags are set, both panels scroll.
    ''' </summary>
    Private Sub frmTest_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        If isHoveringQuestion Then
            panQuestion.AutoScrollPosition = New Point(panQuestion.AutoScrollPosition.X, ((panQuestion.VerticalScroll.Value) - Int((e.Delta * 0.5))))
            panQuestion.Invalidate()
        End If
        If isHoveringAnswer Then
            panAnswer.AutoScrollPosition = New Point(panAnswer.AutoScrollPosition.X, ((panAnswer.VerticalScroll.Value) - Int((e.Delta * 0.5))))
            panAnswer.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' The control and nav panels are redrawn on move and resize, probably because they paint their
    ''' own backgrounds.
    ''' </summary>
    Private Sub frmTest_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        panControls.Invalidate()
        pannav.Invalidate()
    End Sub

    ''' <summary>
    ''' Draws a 1 px dim gray line on all four sides; frmTest_Resize invalidates the whole form so
    ''' the line follows the new size.
    ''' </summary>
    Private Sub frmTest_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid)
    End Sub

    Private Sub frmTest_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        panControls.Invalidate()
        pannav.Invalidate()
        Me.Invalidate()
    End Sub

#End Region

#Region "Control Panel"

    Private Sub panControls_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panControls.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub pancontrols_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panControls.Resize
        sender.Invalidate()
    End Sub

#End Region

#Region "Nav Panel"

    Private Sub pannav_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pannav.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub pannav_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pannav.Resize
        sender.Invalidate()
    End Sub

#End Region

#Region "frmMain"

    ''' <summary>
    ''' Together with ResizeEnd, keeps the question and answer panes at the same proportion after
    ''' the user drags an edge; the ratio is applied once, at the end of the drag.
    ''' </summary>
    Private Sub frmTest_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        splitterRatio = panQuestion.Width / Me.Width
    End Sub

    Private Sub frmTest_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        splitter.SplitPosition = splitterRatio * Me.Width
    End Sub

    Private Sub frmTest_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BringToFront()
    End Sub

#End Region

#Region "Title"

    Private Sub labTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseDown
        If ((e.Button = Windows.Forms.MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized) And isMaximized = False) Then
            MoveForm()
        End If
        If e.Clicks = 2 Then
            If isMaximized Then
                toggleFormState(False)
            Else
                toggleFormState(True)
            End If
        End If
    End Sub

    Private Sub labTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "data"

    ''' <summary>
    ''' Clears what the previous question left on screen before ShowGroup fills in new content.
    ''' Picture heights drop to 2 px until setResizedImage sizes a new image.
    ''' </summary>
    Private Sub initFields()
        labQuestion.Text = ""
        labDesc.Text = ""
        panAnswer_DescFlow.Visible = False
        labRightAnswer.Text = ""
        panAnswer_RightLabels.Visible = False

        If picAnswer.Image IsNot Nothing Then picAnswer.Image = Nothing
        If picQuestion.Image IsNot Nothing Then picQuestion.Image = Nothing

        picAnswer.Height = 2
        picQuestion.Height = 2

        If imgAnswer IsNot Nothing Then imgAnswer = Nothing
        If imgQuestion IsNot Nothing Then imgQuestion = Nothing

        ' Centres each verdict icon vertically on the answer title. Example: title Top 10 and
        ' Height 30 with a 16 px icon give 10 + 15 - 8 = 17.
        picRight.Top = labAnswerTitle.Top + Int(labAnswerTitle.Height / 2) - Int(picRight.Height / 2)
        picWrong.Top = labAnswerTitle.Top + Int(labAnswerTitle.Height / 2) - Int(picWrong.Height / 2)
        picDefault.Top = labAnswerTitle.Top + Int(labAnswerTitle.Height / 2) - Int(picDefault.Height / 2)

        ' Places each icon 26 px inside the answer panel's right edge; panAnswer_ClientSizeChanged
        ' repeats this whenever the panel resizes.
        picRight.Left = panAnswer.Width - picRight.Width - 26
        picWrong.Left = panAnswer.Width - picWrong.Width - 26
        picDefault.Left = panAnswer.Width - picDefault.Width - 26

    End Sub

    ''' <summary>
    ''' Review mode only: puts the answer saved in the earlier run back into the controls and
    ''' regrades it with checkAnswer, which writes column 3 and the chosen card slot again from what
    ''' is now on screen.
    ''' </summary>
    Private Sub putAnswersFromResult()
        Dim answers As String()
        Dim i As Integer
        If NOTE_type = "card" Then
            If NOTE_card_multiple Then
                ' For a multiple-choice card, history column 0 holds the chosen slot index that
                ' checkAnswer stored; empty means nothing was picked.
                If NOTE_card_history(thisQuestionIndex, 0) <> "" Then
                    listSelections.ItemSetSelect(NOTE_card_history(thisQuestionIndex, 0), True)
                End If
            Else
                ' A single typed card answer is stored with a trailing line break, which is
                ' stripped before it goes back into the box.
                listAnswers.ItemSetString(0, Replace(NOTE_list(thisQuestionIndex, 3), vbCr & vbLf, ""))
            End If
        Else
            If thisGroupType = "multiple" Then
                If NOTE_list(thisQuestionIndex, 3) <> "" Then
                    ' Stored as 1-based choice numbers, each followed by a line break, so Split
                    ' leaves an empty last element, which the loop skips. Example: "1", CR LF,
                    ' "3", CR LF splits into three parts and selects choices 0 and 2.
                    answers = Split(NOTE_list(thisQuestionIndex, 3), vbCr & vbLf)
                    For i = 0 To answers.Length - 2
                        listSelections.ItemSetSelect(Int(answers(i)) - 1, True)
                    Next
                End If
            Else
                Dim r As String()
                ' Typed answers use the same line-per-box format with a trailing break, so element
                ' i fills box i and the empty last element is skipped.
                r = Split(NOTE_list(thisQuestionIndex, 3), vbCr & vbLf)
                For i = 0 To r.Length - 2
                    listAnswers.ItemSetString(i, r(i))
                Next
            End If
        End If

        checkAnswer()
    End Sub
    ''' <summary>
    ''' Builds the screen for one NOTE_list row. Column 1 must hold XML with a /group root that
    ''' contains question/text and answer/description/text; without them the InnerText reads fail.
    ''' The optional image tags, title and author may be left out.
    ''' </summary>
    Private Sub ShowGroup(ByVal index As Integer)
        If reviewMode Then
            labIndex.Text = "Review"
        Else
            labIndex.Text = (question_Index + 1) & "/" & NOTE_list_count
        End If

        showLoading("로드 중...")
        Application.DoEvents()

        Me.SuspendLayout()

        initFields()

        Dim oXML As New System.Xml.XmlDocument
        ' With no resolver, references to external resources in the XML are not fetched.
        oXML.XmlResolver = Nothing
        oXML.LoadXml(NOTE_list(index, 1))
        Dim oNode As System.Xml.XmlNode
        oNode = oXML.SelectSingleNode("/group")

        If oNode.Attributes("note_title") IsNot Nothing Then
            labNoteTitle.Text = oNode.Attributes("note_title").InnerText
        End If
        If oNode.Attributes("note_author") IsNot Nothing Then
            labNoteAuthor.Text = oNode.Attributes("note_author").InnerText
        End If

        oNode = oXML.SelectSingleNode("/group/question/text")
        labQuestion.Text = oNode.InnerText
        oNode = oXML.SelectSingleNode("/group/question/image-tag")
        If oNode IsNot Nothing Then
            imgQuestion = ImageFromResource(oNode.InnerText)
            picQuestion.Tag = oNode.InnerText
            setResizedImage(imgQuestion, picQuestion)
        End If

        ' The description goes into labDesc now, but the panel holding it stays hidden until
        ' checkAnswer shows it.
        oNode = oXML.SelectSingleNode("/group/answer/description/text")
        labDesc.Text = oNode.InnerText
        oNode = oXML.SelectSingleNode("/group/answer/description/image-tag")
        If oNode IsNot Nothing Then
            ' The answer image is only loaded here; checkAnswer puts it on screen after grading.
            imgAnswer = ImageFromResource(oNode.InnerText)
        End If

        If NOTE_type = "card" Then
            question_type = "card"
            ' In card mode the first answer item's text is the correct answer for this row.
            oNode = oXML.SelectSingleNode("/group/answer/item/text")
            If NOTE_card_multiple Then
                listAnswers.Visible = False
                listSelections.Visible = True

                listSelections.Clear()
                ' Review rebuilds exactly the choices the user saw: history column 2 lists the
                ' NOTE_card_answers index for each slot, separated by semicolons, and column 1
                ' holds the slot of the correct answer.
                If reviewMode And NOTE_card_history(index, 2) <> "" Then
                    Dim all As String()
                    Dim i As Integer
                    all = Split(NOTE_card_history(index, 2), ";")
                    For i = 0 To NOTE_card_multiple_count - 1
                        If i = NOTE_card_history(index, 1) Then
                            listSelections.AddSelection(_keyList(i), NOTE_card_answers(all(i)), True)
                        Else
                            listSelections.AddSelection(_keyList(i), NOTE_card_answers(all(i)), False)
                        End If
                    Next
                Else
                    Dim r As New Random
                    Dim t As New List(Of Integer)

                    ' n is the random slot for the correct answer; every other slot gets a
                    ' distractor.
                    Dim n As Integer = r.Next(0, NOTE_card_multiple_count)
                    Dim i As Integer

                    NOTE_card_history(index, 2) = ""

                    For i = 0 To NOTE_card_multiple_count - 1
                        If i = n Then
                            listSelections.AddSelection(_keyList(i), oNode.InnerText, True)
                            NOTE_card_history(index, 1) = n
                            ' The correct slot records this row's own index, so in review
                            ' NOTE_card_answers at that index supplies its text. Example with four
                            ' slots and n = 2: "17;5;" then the row index, then "9;".
                            NOTE_card_history(index, 2) = NOTE_card_history(index, 2) & index & ";"
                        Else
                            Dim thisOne As Integer = r.Next(0, NOTE_card_answers_count)
                            ' A draw that repeats an earlier distractor, or whose text equals the
                            ' correct answer, is rejected, and i is stepped back so the same slot
                            ' is drawn again.
                            If (t.Contains(thisOne) = False) And (NOTE_card_answers(thisOne) <> oNode.InnerText) Then
                                listSelections.AddSelection(_keyList(i), NOTE_card_answers(thisOne), False)
                                NOTE_card_history(index, 2) = NOTE_card_history(index, 2) & thisOne & ";"
                                t.Add(thisOne)
                            Else
                                i -= 1
                            End If
                        End If
                    Next

                    t.Clear()
                    t = Nothing
                End If
                listSelections.ResumeLayout()
                listSelections.setEnabled(True)
            Else
                listAnswers.Visible = True
                listSelections.Visible = False
                listAnswers.Clear()
                listAnswers.ChangeType("textbox")
                listAnswers.AddRemovable("", oNode.InnerText)
                listAnswers.ItemSetFocus(0)
            End If
        Else
            oNode = oXML.SelectSingleNode("/group")
            ' The group's type attribute chooses a choice list for "multiple"; any other value
            ' gives typed-answer boxes.
            If oNode.Attributes("type") IsNot Nothing Then
                thisGroupType = oNode.Attributes("type").InnerText

                If thisGroupType = "multiple" Then
                    question_type = "multiple"
                    listAnswers.Visible = False
                    listSelections.Visible = True
                    listSelections.Clear()
                Else
                    question_type = "subjective"
                    listAnswers.Visible = True
                    listSelections.Visible = False
                    listAnswers.Clear()
                    listAnswers.ChangeType("textbox")
                End If
            Else
            End If
            Dim oNodes As System.Xml.XmlNodeList = oXML.SelectNodes("/group/answer/item")
            Dim oNodeItem As System.Xml.XmlNode
            Dim oNodeText As System.Xml.XmlNode

            For Each oNodeItem In oNodes
                oNodeText = oNodeItem.SelectSingleNode("text")
                If thisGroupType = "multiple" Then
                    ' A choice counts as correct only when right is exactly "true"; any other
                    ' value, or no attribute, marks it wrong.
                    If oNodeItem.Attributes("right") IsNot Nothing Then
                        If oNodeItem.Attributes("right").InnerText = "true" Then
                            listSelections.AddSelection(_keyList(listSelections.Count), oNodeText.InnerText, True)
                        Else
                            listSelections.AddSelection(_keyList(listSelections.Count), oNodeText.InnerText, False)
                        End If
                    Else
                        listSelections.AddSelection(_keyList(listSelections.Count), oNodeText.InnerText, False)
                    End If
                Else
                    ' Each expected answer adds one empty box and passes the expected text as the
                    ' second argument; checkAnswer compares the typed text against ItemTagAt.
                    listAnswers.AddRemovable("", oNodeText.InnerText)
                End If
            Next
            If thisGroupType = "multiple" Then
                listSelections.setEnabled(True)
            Else
                listAnswers.ItemSetFocus(0)
            End If
        End If

        listSelections.ResumeLayout()
        listAnswers.ResumeLayout()

        Me.ResumeLayout()

        oXML = Nothing

        hideLoading()
        Application.DoEvents()

        ' In review the saved answer is replayed after loading and focus goes to btnDummy, so no
        ' answer box or verdict button holds the keyboard.
        If reviewMode Then
            putAnswersFromResult()
            Me.btnDummy.Focus()
        End If

    End Sub

#End Region

#Region "Question"

    Private isHoveringQuestion As Boolean
    Private isHoveringAnswer As Boolean
    Private isActiveQuestion As Boolean
    Private isActiveAnswer As Boolean
    ''' <summary>
    ''' All the hover handlers follow one pattern: they set the flag for their pane, which
    ''' frmTest_MouseWheel reads, and repaint the pane when the flag differs from its isActive
    ''' counterpart.
    ''' </summary>
    Private Sub picQuestion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picQuestion.MouseHover
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub picQuestion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picQuestion.Resize
        hideLoading()
    End Sub

#End Region

#Region "Answer"

    Private Sub picAnswer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAnswer.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub picAnswer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAnswer.Resize
        hideLoading()
    End Sub

    ''' <summary>
    ''' Grades the current question and switches to the verdict stage. rightOneor0 ends as 1
    ''' (right), -1 (wrong) or 0 (undecided), and the matching verdict button gets focus. The user's
    ''' answer is rewritten into column 3 as lines that each end in a line break, and card slot
    ''' choices go into history column 0.
    ''' </summary>
    Private Sub checkAnswer()
        Dim rightOneor0 As Integer = 0

        Me.SuspendLayout()
        Application.DoEvents()

        isNowSolvingStage = False

        btnCommand.Visible = False

        btnCmdRight.Visible = True
        btnCmdWrong.Visible = True
        btnCmdSkip.Visible = True
        Application.DoEvents()

        ' Both stores are cleared first, so an empty selection is saved as empty rather than left
        ' over from the last grading.
        NOTE_list(thisQuestionIndex, 3) = ""
        NOTE_card_history(thisQuestionIndex, 0) = ""
        Dim i, j As Integer
        If question_type = "card" Then
            If NOTE_card_multiple Then
                ' Starts as wrong and turns right only if a selected choice is correct. Card mode
                ' submits on the first toggle, so normally one choice is selected.
                rightOneor0 = -1
                panAnswer_RightLabels.Visible = False
                labRightAnswer.Text = ""
                listSelections.setEnabled(False)
                For i = 0 To listSelections.Count - 1
                    If listSelections.ItemSelectedAt(i) Then
                        NOTE_list(thisQuestionIndex, 3) = listSelections.ItemOriginalTextAt(i) & vbCr & vbLf
                        NOTE_card_history(thisQuestionIndex, 0) = i
                    End If
                    If listSelections.ItemIsRightAt(i) Then
                        listSelections.ItemSetRight(i, True)
                    Else
                        listSelections.ItemSetRight(i, False)
                    End If
                    If listSelections.ItemIsRightAt(i) And listSelections.ItemSelectedAt(i) Then
                        rightOneor0 = 1
                    End If
                Next
            Else
                rightOneor0 = -1
                panAnswer_RightLabels.Visible = True
                labRightAnswer.Text = listAnswers.ItemTagAt(0)

                ' Trimmed and case-insensitive. Example: " Paris " against "paris" matches, so the
                ' verdict is right.
                If UCase(Trim(listAnswers.ItemAt(0))) = UCase(Trim(listAnswers.ItemTagAt(0))) Then
                    labRightAnswerTitle.Text = "정답 (일치)"
                    labRightAnswerTitle.ForeColor = Color.MediumBlue
                    rightOneor0 = 1
                Else
                    labRightAnswerTitle.Text = "정답 (불일치)"
                    labRightAnswerTitle.ForeColor = Color.Red
                    rightOneor0 = -1
                End If
                NOTE_list(thisQuestionIndex, 3) = listAnswers.ItemAt(0) & vbCr & vbLf
            End If
        Else
            If question_type = "multiple" Then
                ' Starts as right, and any choice whose selected state differs from its
                ' correctness makes it wrong. Example: correct {1, 3} with only 1 selected: choice
                ' 3 differs, so -1, and the stored answer is "1" plus a line break.
                rightOneor0 = 1
                panAnswer_RightLabels.Visible = False
                labRightAnswer.Text = ""
                listSelections.setEnabled(False)
                For i = 0 To listSelections.Count - 1
                    If listSelections.ItemSelectedAt(i) Then
                        NOTE_list(thisQuestionIndex, 3) = NOTE_list(thisQuestionIndex, 3) & (i + 1) & vbCr & vbLf
                    End If
                    If listSelections.ItemIsRightAt(i) Then
                        listSelections.ItemSetRight(i, True)
                    Else
                        listSelections.ItemSetRight(i, False)
                    End If
                    If (listSelections.ItemIsRightAt(i) = listSelections.ItemSelectedAt(i)) = False Then
                        rightOneor0 = -1
                    End If
                Next
            ElseIf question_type = "subjective" Then
                ' Typed answers are never graded wrong, only right or undecided, so a mismatch
                ' focuses Skip rather than Wrong.
                rightOneor0 = 0
                panAnswer_RightLabels.Visible = True
                labRightAnswer.Text = ""
                Dim rghtans As Boolean
                For i = 0 To listAnswers.Count - 1
                    NOTE_list(thisQuestionIndex, 3) = NOTE_list(thisQuestionIndex, 3) & listAnswers.ItemAt(i) & vbCr & vbLf
                    labRightAnswer.Text = labRightAnswer.Text & listAnswers.ItemTagAt(i) & vbCr & vbLf
                Next
                If listAnswers.Count = 1 And (UCase(Trim(listAnswers.ItemAt(0))) = UCase(Trim(listAnswers.ItemTagAt(0)))) Then
                    rightOneor0 = 1
                Else
                    rightOneor0 = 1
                    ' With several boxes the order does not matter: every expected answer must
                    ' equal some non-empty typed answer. Example: expected {a, b} and typed {b, a}
                    ' gives 1; typed {a, ""} finds no b and gives 0.
                    For i = 0 To listAnswers.Count - 1
                        rghtans = False
                        For j = 0 To listAnswers.Count - 1
                            If UCase(Trim(listAnswers.ItemAt(j))) = UCase(Trim(listAnswers.ItemTagAt(i))) And listAnswers.ItemAt(j) <> "" Then
                                rghtans = True
                                Exit For
                            End If
                        Next
                        If Not rghtans Then
                            rightOneor0 = 0
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        ' The label prefix is added each time this runs, and ShowGroup resets labDesc from the XML
        ' for every question.
        If labDesc.Text <> "" Then
            panAnswer_DescFlow.Visible = True
            labDesc.Text = "해설 : " & labDesc.Text
        End If

        If imgAnswer IsNot Nothing Then
            picAnswer.Image = imgAnswer
            Application.DoEvents()
            setResizedImage(imgAnswer, picAnswer)
        End If

        picRight.Visible = False
        picWrong.Visible = False
        picDefault.Visible = False
        If rightOneor0 = 1 Then
            btnCmdRight.Focus()
            picRight.Visible = True
        ElseIf rightOneor0 = -1 Then
            btnCmdWrong.Focus()
            picWrong.Visible = True
        Else
            btnCmdSkip.Focus()
            picDefault.Visible = True
        End If

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Grades, then fills txtdebug with one line per row: its stored answer with line breaks shown
    ''' as * and its three card history fields.
    ''' </summary>
    Private Sub btnCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommand.Click
        checkAnswer()

        Dim i As Integer
        txtdebug.Text = ""
        For i = 0 To NOTE_list_count
            txtdebug.Text = txtdebug.Text & Format(i, "00") & "   >>" & Replace(NOTE_list(i, 3), vbCr & vbLf, "*") & "<<    " & NOTE_card_history(i, 0) & " ! " & NOTE_card_history(i, 1) & " ! " & NOTE_card_history(i, 2) & " ! " & vbCr & vbLf
        Next
    End Sub

    ''' <summary>
    ''' Clicks toggle a choice only while the list is enabled, that is during the solving stage; in
    ''' card mode the click also submits.
    ''' </summary>
    Private Sub listSelections_itemClick(ByVal sender As Object, ByVal Index As Integer) Handles listSelections.itemClick
        If listSelections.isEnabled Then
            If listSelections.ItemSelectedAt(Index) Then
                listSelections.ItemSetSelect(Index, False)
            Else
                listSelections.ItemSetSelect(Index, True)
            End If
            If NOTE_type = "card" Then btnCommand.PerformClick()
        End If
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Column 2 of the current row gets the verdict, 1 here, -1 for Wrong and 0 for Skip; the
    ''' counter goes up, the status line refreshes and the next question loads.
    ''' </summary>
    Private Sub btnCmdRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdRight.Click
        NOTE_list(thisQuestionIndex, 2) = 1
        NOTE_count_right += 1
        updateCurrentStatus()
        showNext()
    End Sub

    Private Sub btnCmdWrong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdWrong.Click
        NOTE_list(thisQuestionIndex, 2) = -1
        NOTE_count_wrong += 1
        updateCurrentStatus()
        showNext()
    End Sub

#End Region

#Region "panquestion"

    ''' <summary>
    ''' Rescales the question image whenever the pane's client area changes; DoEvents first lets the
    ''' new layout settle.
    ''' </summary>
    Private Sub panQuestion_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion.ClientSizeChanged
        If picQuestion.Image IsNot Nothing Then
            Application.DoEvents()
            setResizedImage(imgQuestion, picQuestion)
        End If
    End Sub

    Private Sub panQuestion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion.MouseHover
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion.MouseLeave
        isHoveringQuestion = False
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panQuestion.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "panAnswer"

    Private Sub panAnswer_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer.ClientSizeChanged
        If picAnswer.Image IsNot Nothing Then
            Application.DoEvents()
            setResizedImage(imgAnswer, picAnswer)
        End If

        picRight.Left = panAnswer.Width - picRight.Width - 26
        picWrong.Left = panAnswer.Width - picWrong.Width - 26
        picDefault.Left = panAnswer.Width - picDefault.Width - 26
    End Sub

    Private Sub panAnswer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub panAnswer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub panAnswer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panAnswer.MouseMove
        Me.Cursor = Cursors.Default
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

#End Region

#Region "btnCmdRight"


    ''' <summary>
    ''' The focused verdict button takes its hover colour so the keyboard target is visible, because
    ''' Enter clicks the focused button in ProcessCmdKey; LostFocus puts gray back.
    ''' </summary>
    Private Sub btnCmdRight_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdRight.GotFocus
        sender.BackColor = sender.FlatAppearance.MouseOverBackColor
    End Sub

    Private Sub btnCmdRight_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCmdRight.KeyDown
    End Sub

    Private Sub btnCmdRight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdRight.LostFocus
        sender.BackColor = Color.Gray
    End Sub

#End Region

#Region "btncmdwrong"

    Private Sub btnCmdWrong_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdWrong.GotFocus
        sender.BackColor = sender.FlatAppearance.MouseOverBackColor
    End Sub

    Private Sub btnCmdWrong_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdWrong.LostFocus
        sender.BackColor = Color.Gray
    End Sub

#End Region

#Region "Timer"

    Private nowEachTimer As Integer = 0

    ''' <summary>
    ''' Each tick counts as one second in the labels, which go through TimeSpan.FromSeconds.
    ''' NOTE_timer counts the whole run, and nowEachTimer counts the current question, which
    ''' showNext resets.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        NOTE_timer += 1
        nowEachTimer += 1

        If NOTE_usetimer Then
            If NOTE_usetimer_alltest Then
                ' Whole-test limit: hours appear only above 3600 s remaining. Example: a limit of
                ' 5400 after 100 ticks leaves 5300 s, shown as 1 hour 28 min 20 s.
                Dim thisTime As Integer = NOTE_usetimer_time - NOTE_timer
                Dim thisTimer As TimeSpan = TimeSpan.FromSeconds(thisTime)
                If thisTime > 3600 Then
                    labTime.Text = "테스트 종료 " & thisTimer.Hours.ToString & "시간 " & thisTimer.Minutes.ToString & "분 " & thisTimer.Seconds.ToString & "초 남음"
                Else
                    labTime.Text = "테스트 종료 " & thisTimer.Minutes.ToString & "분 " & thisTimer.Seconds.ToString & "초 남음"
                End If
            Else
                ' Per-question limit: at 60 s or less only seconds are shown. Example: limit 90
                ' after 30 ticks shows 60 s.
                Dim thisTime As Integer = NOTE_usetimer_time - nowEachTimer
                Dim thisTimer As TimeSpan = TimeSpan.FromSeconds(thisTime)
                If thisTime > 60 Then
                    labTime.Text = "현재 문제 " & thisTimer.Minutes.ToString & "분 " & thisTimer.Seconds.ToString & "초 남음"
                Else
                    labTime.Text = "현재 문제 " & thisTime & "초 남음"
                End If
            End If
            ' The limit fires on the exact tick where the count reaches it.
            If (NOTE_usetimer_alltest And NOTE_usetimer_time = NOTE_timer) Or (NOTE_usetimer_alltest = False And NOTE_usetimer_time = nowEachTimer) Then
                If NOTE_usetimer_alltest Then
                    ' The whole-test limit turns itself off before asking, so if the user
                    ' declines, later ticks show elapsed time and the prompt does not come back.
                    NOTE_usetimer = False
                    If MsgBox("시간 제한이 초과되었습니다!" & vbCrLf & "진행중인 테스트를 종료하고 리포트를 여시겠습니까?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "테스트 종료") = MsgBoxResult.Yes Then
                        closeConfirm = True
                        frmReport.Show()
                        frmReport.Focus()
                        closeConfirm = True
                        Me.Close()
                    End If
                Else
                    ' A per-question timeout is recorded as a skip, like btnCmdSkip_Click, and the
                    ' next question loads with a fresh count.
                    nowEachTimer = 0
                    NOTE_list(thisQuestionIndex, 2) = 0
                    NOTE_count_default += 1
                    updateCurrentStatus()
                    showNext()
                End If
            End If
        Else
            Dim thisTimer As TimeSpan = TimeSpan.FromSeconds(NOTE_timer)
            If NOTE_timer > 3600 Then
                labTime.Text = thisTimer.Hours.ToString & "시간 " & thisTimer.Minutes.ToString & "분 " & thisTimer.Seconds.ToString & "초 경과"
            Else
                labTime.Text = thisTimer.Minutes.ToString & "분 " & thisTimer.Seconds.ToString & "초 경과"
            End If
        End If


    End Sub

#End Region

#Region "Next"

    ''' <summary>
    ''' Resets the per-question timer and the verdict widgets, then either ends the run after
    ''' position NOTE_list_count - 1 or moves one position on. Example: with NOTE_order starting {4,
    ''' 0, 2}, position 0 loads row 4.
    ''' </summary>
    Private Sub showNext()
        nowEachTimer = 0

        btnCmdRight.Visible = False
        btnCmdWrong.Visible = False
        btnCmdSkip.Visible = False
        btnCommand.Visible = True

        picRight.Visible = False
        picWrong.Visible = False
        picDefault.Visible = False

        imgAnswer = Nothing
        imgQuestion = Nothing
        picAnswer.Image = Nothing
        picQuestion.Image = Nothing

        If question_Index = NOTE_list_count - 1 Then
            closeConfirm = True
            frmReport.Show()
            frmReport.Focus()
            Me.Close()
        Else
            isNowSolvingStage = True
            question_Index += 1
            thisQuestionIndex = NOTE_order(question_Index)
            ShowGroup(thisQuestionIndex)
        End If
    End Sub

    ''' <summary>
    ''' Public so other forms can open this one for review. It hides the verdict buttons, the status
    ''' line and the clock, and turns off the timer limit.
    ''' </summary>
    Public Sub setReviewMode()
        reviewMode = True
        panButtons.Visible = False
        labStatus.Visible = False

        NOTE_usetimer = False
        labTime.Visible = False
        Me.Focus()
        Me.btnDummy.Focus()
    End Sub

    ''' <summary>
    ''' Loads a row directly by its NOTE_list index, without NOTE_order or the position counter.
    ''' </summary>
    Public Sub showReviewGroup(ByVal oIndex As Integer)
        thisQuestionIndex = oIndex
        ShowGroup(oIndex)
    End Sub

#End Region

#Region "status"
    Private Sub btnCmdSkip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdSkip.Click
        NOTE_list(thisQuestionIndex, 2) = 0
        NOTE_count_default += 1
        updateCurrentStatus()
        showNext()
    End Sub

    ''' <summary>
    ''' Accuracy is right answers divided by positions reached, including the current one. Example:
    ''' 3 right at question_Index 3 gives 3 / 4 * 100 = 75 before formatting.
    ''' </summary>
    Private Sub updateCurrentStatus()
        labStatus.Text = "정답 : " & NOTE_count_right & "개    오답 : " & NOTE_count_wrong & "개    건너뛰기 : " & NOTE_count_default & "개    정답률 : " & Format((NOTE_count_right / (question_Index + 1)) * 100, "###.#") & "%"
    End Sub

    Private Sub btnCmdSkip_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdSkip.GotFocus
        sender.BackColor = sender.FlatAppearance.MouseOverBackColor
    End Sub

    Private Sub btnCmdSkip_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCmdSkip.LostFocus
        btnCmdSkip.BackColor = Color.Gray
    End Sub

#End Region

    ''' <summary>
    ''' Opens the web form on the user's page; the form is loaded and shown before it gets focus.
    ''' </summary>
    Private Sub linkUser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUser.LinkClicked
        frmWeb.navPage("http://notes.example/win/web/mypage.php?from=player&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    ''' <summary>
    ''' Runs the same path as the title bar close button, so review mode and the stop prompt behave
    ''' the same way.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        btnClose.PerformClick()
    End Sub

    Private Sub panQuestion_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panQuestion.MouseWheel
    End Sub

    Private Sub panQuestion_Table_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion_Table.MouseHover
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_Table_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion_Table.MouseLeave
        isHoveringQuestion = False
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_Table_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panQuestion_Table.MouseMove
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub


    Private Sub panQuestion_Table_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panQuestion_Table.Paint

    End Sub

    Private Sub picQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picQuestion.Click
    End Sub

    Private Sub picQuestion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picQuestion.MouseLeave
        isHoveringQuestion = False
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub labQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labQuestion.Click

    End Sub

    Private Sub labQuestion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labQuestion.MouseHover
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub labQuestion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labQuestion.MouseLeave
        isHoveringQuestion = False
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_TextFlow_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion_TextFlow.MouseHover
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_TextFlow_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion_TextFlow.MouseLeave
        isHoveringQuestion = False
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub panQuestion_TextFlow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panQuestion_TextFlow.Paint

    End Sub


#Region "Answer"
    Private Sub listAnswers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listAnswers.Load
    End Sub

    Private Sub listAnswers_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles listAnswers.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub listAnswers_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles listAnswers.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub
#End Region

#Region "Selection"

    Private Sub listSelections_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listSelections.Load

    End Sub

    Private Sub listSelections_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles listSelections.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub listSelections_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles listSelections.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

#End Region

#Region "RightAnswer"

    Private Sub labRightAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labRightAnswer.Click

    End Sub

    Private Sub labRightAnswer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labRightAnswer.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub labRightAnswer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labRightAnswer.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub


#End Region


    Private Sub panAnswer_DescFlowInside_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub panAnswer_DescFlowInside_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub labDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub labDesc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labDesc.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub labDesc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labDesc.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub picAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAnswer.Click
    End Sub

    Private Sub picAnswer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAnswer.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub panAnswer_Table_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer_Table.MouseHover
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub panAnswer_Table_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer_Table.MouseLeave
        isHoveringAnswer = False
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub panAnswer_Table_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panAnswer_Table.MouseMove
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub panAnswer_Table_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAnswer_Table.Paint
    End Sub

    Private Sub picQuestion_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQuestion.MouseMove
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub labQuestion_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labQuestion.MouseMove
        isHoveringQuestion = True
        If isActiveQuestion = Not isHoveringQuestion Then
            panQuestion.Invalidate()
        End If
    End Sub

    Private Sub picAnswer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAnswer.MouseMove
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub labDesc_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labDesc.MouseMove
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub labRightAnswer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labRightAnswer.MouseMove
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub listAnswers_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listAnswers.MouseMove
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    Private Sub listSelections_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listSelections.MouseMove
        isHoveringAnswer = True
        If isActiveAnswer = Not isHoveringAnswer Then
            panAnswer.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Puts the active control's name in the title on each tick; On Error Resume Next skips the
    ''' tick when no control is active.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        labTitle.Text = Me.ActiveControl.Name
    End Sub

    ''' <summary>
    ''' Scrolling marks its pane as hovered, so the wheel keeps scrolling the pane the user just
    ''' moved.
    ''' </summary>
    Private Sub panAnswer_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles panAnswer.Scroll
        isHoveringAnswer = True
        panAnswer.Invalidate()
    End Sub

    Private Sub panQuestion_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles panQuestion.Scroll
        isHoveringQuestion = True
        panQuestion.Invalidate()
    End Sub

    Private Sub panAnswer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAnswer.Paint

    End Sub

    ''' <summary>
    ''' DrawBorder takes its sides as left, top, right, bottom: white on the left and top and gray
    ''' on the right and bottom.
    ''' </summary>
    Private Sub splitter_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles splitter.Paint
        ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, splitter.Width, splitter.Height), Color.White, 1, ButtonBorderStyle.Solid, Color.White, 1, ButtonBorderStyle.Solid, Color.Gray, 1, ButtonBorderStyle.Solid, Color.Gray, 1, ButtonBorderStyle.Solid)
    End Sub

    Private Sub splitter_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles splitter.Resize
        splitter.Invalidate()
    End Sub

    Private Sub splitter_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitter.SplitterMoved

    End Sub

    Private Sub panTitle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panTitle.Paint

    End Sub

    Private Sub labTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTitle.Click

    End Sub

    Private Sub picCustomLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCustomLogo.Click

    End Sub

    ''' <summary>
    ''' Draws a 1 px white frame around the logo at the size of the sender.
    ''' </summary>
    Private Sub picCustomLogo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picCustomLogo.Paint
        ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, sender.Width, sender.Height), Color.White, 1, ButtonBorderStyle.Solid, Color.White, 1, ButtonBorderStyle.Solid, Color.White, 1, ButtonBorderStyle.Solid, Color.White, 1, ButtonBorderStyle.Solid)
    End Sub
End Class
