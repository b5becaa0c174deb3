' Handles the note editor's picture input, keyboard shortcuts, title-bar mouse actions and
' check-box edits of the question list. Dropped files and clipboard images are stored in
' imgQuestion or imgAnswer and shown through setResizedImage in picQuestion or picAnswer. Each new
' picture resets the box's Tag to an empty string. Each panel's ClientSizeChanged handler re-fits
' the stored picture to the new size. Keyboard handlers set e.Handled after acting so the TextBox
' does not also process the keys they claim.
Imports System.ComponentModel

Partial Public Class frmEditNote
    Inherits System.Windows.Forms.Form

#Region "Form Move, Resize"

    Private Sub labTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseDown
        ' A move starts on a left-button press only when the form is neither in WindowState
        ' Maximized nor flagged by isMaximized. MoveForm runs on the press itself.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized And isMaximized = False Then MoveForm()
        ' The second press of a double click arrives with Clicks = 2. toggleFormState gets the
        ' opposite of isMaximized, so each double click flips the state.
        If e.Clicks = 2 Then 'Double Click
            If isMaximized Then
                toggleFormState(False)
            Else
                toggleFormState(True)
            End If
        End If
    End Sub

    Private Sub labTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseMove
        ' Clears any edge resize direction while the pointer is over the title, so a press here is
        ' treated as a move.
        resizeDir = ResizeDirection.None
    End Sub

#End Region

#Region "새로 추가된 함수들 : 이미지 목록에서 선택 버튼 액션 / 로드 액션 - 혹시 잘못돼서 그냥 냅둠 / 이제는 안씀."

    Private Sub btnSelectFromImageList_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFromImageList.Click

    End Sub

    Private Sub listAnswers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

    Private Sub btnRemovePicQuestion_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemovePicQuestion.Click
    End Sub

    Private Sub txtQuestion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuestion.TextChanged

    End Sub

    Private Sub panAnswer_Bottom_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

#Region "설명 이미지 추가 관련 메서드 (1.22)"

    'Picture Resize (1.22)
    Private Sub panQuestion_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion.ClientSizeChanged
        ' The kept imgQuestion is passed, not picQuestion.Image, so the picture is fitted again
        ' from the stored image. Nothing happens while no picture is shown.
        If picQuestion.Image IsNot Nothing Then setResizedImage(imgQuestion, picQuestion)
    End Sub

    'Picture Drag and Drop (1.22)
    Private Sub panQuestion_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panQuestion.DragDrop
        Dim files() As String
        ' For FileDrop data, GetData returns the dropped paths as an Object that is converted
        ' implicitly to String().
        files = e.Data.GetData(DataFormats.FileDrop)
        ' Only the first path is used; dropping three files loads files(0) and ignores the other
        ' two.
        If files.Length > 0 Then
            ' Read through memory so the file is not kept open; a file that is no picture is
            ' refused and the shown picture stays.
            Try
                imgQuestion = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(files(0))))
            Catch ex As ArgumentException
                MsgBox("올바르지 않은 그림 파일입니다.", MsgBoxStyle.Exclamation, "그림 추가")
                Exit Sub
            End Try
            ' Reached only after a successful load, so a rejected file leaves both the Tag and the
            ' image field as they were.
            picQuestion.Tag = ""
            setResizedImage(imgQuestion, picQuestion)
        End If
    End Sub

    Private Sub panQuestion_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panQuestion.DragEnter
        ' Only file drops get the Copy effect. Other data keeps the default effect, so DragDrop is
        ' not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    'Mouse Icon (1.22)
    Private Sub panQuestion_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panQuestion.MouseMove
        ' Puts the form's cursor back to the arrow whenever the pointer is inside the panel body.
        Cursor = Cursors.Default
    End Sub

    Private Sub panQuestion_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panQuestion.Paint
    End Sub

#End Region

#Region "설명 이미지 추가 관련 메서드 (1.29)"

    Private Sub panAnswer_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer.ClientSizeChanged
        ' Both controls are matched to panAnswer_Bottom's width before the picture is fitted
        ' again.
        picAnswer.Width = panAnswer_Bottom.Width
        listAnswers.Width = panAnswer_Bottom.Width
        If picAnswer.Image IsNot Nothing Then setResizedImage(imgAnswer, picAnswer)
    End Sub

    'Picture Drag and Drop (1.29)
    Private Sub panAnswer_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panAnswer.DragDrop
        Dim files() As String
        files = e.Data.GetData(DataFormats.FileDrop)
        ' Same flow as the question panel drop, but it fills imgAnswer and picAnswer.
        If files.Length > 0 Then
            Try
                imgAnswer = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(files(0))))
            Catch ex As ArgumentException
                MsgBox("올바르지 않은 그림 파일입니다.", MsgBoxStyle.Exclamation, "그림 추가")
                Exit Sub
            End Try
            picAnswer.Tag = ""
            setResizedImage(imgAnswer, picAnswer)
        End If
    End Sub

    Private Sub panAnswer_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panAnswer.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    'Mouse Icon (1.29)
    Private Sub panAnswer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panAnswer.MouseMove
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "버그 - 컨트롤+엔터, 컨트롤+V 입력 후 비프음 발생"

    Private Sub txtDesc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDesc.KeyDown
        ' Modifiers must equal Control exactly, so Ctrl+Shift+V does not match. The paste targets
        ' the answer picture, not the text.
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.V Then 'Picture paste
            setImageFromClipboard(imgAnswer, picAnswer)
            e.Handled = True
        ElseIf e.Modifiers = Keys.Control And e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter acts as a click on btnAdd, running its handler.
            btnAdd.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub txtDesc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDesc.KeyPress
        ' In KeyPress, Ctrl+A arrives as character code 1. Selection is done by hand, and Handled
        ' stops the control from processing the character.
        If e.KeyChar = Convert.ToChar(1) Then 'Ctrl, A
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub txtTitle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then 'Ctrl, A
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub txtAuthor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthor.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then 'Ctrl, A
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' imgMemory is ByRef so the caller's field (imgQuestion or imgAnswer) is replaced. picBox only
    ''' receives the fitted result.
    ''' </summary>
    Private Sub setImageFromClipboard(ByRef imgMemory As Image, ByVal picBox As PictureBox)
        If Clipboard.ContainsImage Then
            ' The clipboard bitmap becomes the new stored original.
            imgMemory = CType(Clipboard.GetData(DataFormats.Bitmap), Bitmap)
            picBox.Tag = ""

            showLoading("붙여넣기 중...")
            ' DoEvents lets the loading indicator paint before setResizedImage runs on the UI
            ' thread.
            System.Windows.Forms.Application.DoEvents()
            setResizedImage(imgMemory, picBox)
            hideLoading()
        ElseIf Not Me.ActiveControl Is txtQuestion And Not Me.ActiveControl Is txtDesc Then
            MsgBox("클립보드에 이미지가 없습니다.", MsgBoxStyle.Exclamation, "클립보드")
        End If
    End Sub

    Private Sub txtQuestion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuestion.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then 'Ctrl, A
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub txtQuestion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuestion.KeyDown
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.V Then 'Picture paste
            setImageFromClipboard(imgQuestion, picQuestion)
            e.Handled = True
        ElseIf e.Modifiers = Keys.Control And e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter in the question box moves focus to the answer item at index 0, but only
            ' while listAnswers is visible.
            If listAnswers.Visible Then listAnswers.ItemSetFocus(0)
            e.Handled = True
        End If
    End Sub

#End Region

#Region "클립보드에서 이미지 가져오기 버튼"

    Private Sub btnImageFromClipboardDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageFromClipboardDesc.Click
        setImageFromClipboard(imgAnswer, picAnswer)
    End Sub

    Private Sub btnImageFromClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageFromClipboard.Click
        setImageFromClipboard(imgQuestion, picQuestion)
    End Sub

#End Region

    Private Sub chkCompress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCompress.Click
        ' Click is raised after Checked has changed, so the notice shows only when the box becomes
        ' checked.
        If chkCompress.Checked Then
            MsgBox("대용량 노트의 압축과 압축 해제에는 수 분의 시간이 소요될 수 있습니다." + vbCrLf + "압축/압축 해제시 프로그램이 멈춰있는 것으로 보일 수 있으나, 기다리시면 완료됩니다." _
            , MsgBoxStyle.Information, "압축 안내")
        End If
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        If lstQuestion.CheckedItems.Count > 0 Then
            ' If the last item is checked, the whole move is refused and no item moves, so checked
            ' blocks keep their order.
            If lstQuestion.Items(lstQuestion.Items.Count - 1).Checked Then
                MsgBox("더 아래로 내릴 수 없습니다.", MsgBoxStyle.Exclamation, "이동")
                Return
            End If

            ' Works bottom-up from the second-to-last item so no item is handled twice. Example:
            ' A, B, C with A and B checked: ii=1 gives A, C, B, then ii=0 gives C, A, B.
            For ii As Integer = lstQuestion.Items.Count - 2 To 0 Step -1
                If lstQuestion.Items(ii).Checked Then
                    Dim strTag As String = lstQuestion.Items(ii).Tag
                    ' The copy goes in at ii+2 because the original still sits at ii. After
                    ' RemoveAt(ii) the copy ends at ii+1. Only Text, ImageIndex, Checked and Tag
                    ' carry over to the copy.
                    lstQuestion.Items.Insert(ii + 2, lstQuestion.Items(ii).Text, lstQuestion.Items(ii).ImageIndex)
                    lstQuestion.Items(ii + 2).Checked = True
                    lstQuestion.Items(ii + 2).Tag = strTag
                    lstQuestion.Items.RemoveAt(ii)
                    strTag = Nothing
                End If
            Next
        End If
    End Sub

    Private Sub panQuestion_Table_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panQuestion_Table.Paint
    End Sub

    Private Sub panQuestion_Table_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panQuestion_Table.Resize
    End Sub

    Private Sub panAnswer_Table_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAnswer_Table.Paint

    End Sub

    Private Sub panAnswer_Table_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panAnswer_Table.Resize


    End Sub

    Private Sub picQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picQuestion.Click
    End Sub

    Private Sub picAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAnswer.Click

    End Sub

#Region "체크 전체 선택/해제, 전체 반전 버튼"

    Private Sub btnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckAll.Click
        ' When every item is checked (this includes an empty list, where 0 = 0), all are cleared.
        ' Otherwise every item is checked.
        If lstQuestion.CheckedItems.Count = lstQuestion.Items.Count Then
            For ii As Integer = 0 To lstQuestion.Items.Count - 1
                lstQuestion.Items(ii).Checked = False
            Next
        Else
            For ii As Integer = 0 To lstQuestion.Items.Count - 1
                lstQuestion.Items(ii).Checked = True
            Next
        End If
    End Sub

    Private Sub btnInverseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInverseAll.Click
        For ii As Integer = 0 To lstQuestion.Items.Count - 1
            ' Flips each item on its own, so checked and unchecked sets swap.
            If lstQuestion.Items(ii).Checked Then
                lstQuestion.Items(ii).Checked = False
            Else
                lstQuestion.Items(ii).Checked = True
            End If
        Next
    End Sub

#End Region

    Private Sub txtAuthor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAuthor.TextChanged

    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
    End Sub

    Private Sub btnAddPictureDesc_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPictureDesc.Click


    End Sub

#Region "링크 새 창 없이 뜨게 만들기"

    Private Sub linkUser_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUser.LinkClicked
        ' Opens the page in the app's own frmWeb window instead of an outside browser, then brings
        ' that window to the front.
        frmWeb.navPage("http://app.example/win/web/mypage.php?from=editor&thisver=1.11")
        frmWeb.Show()
        frmWeb.Focus()
    End Sub

    Private Sub mnuUser_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub _timerInstance_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

    Private Sub txtDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
    End Sub

    Private Sub panTitle_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panTitle.Paint

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With Resume Next, a Nothing ActiveControl on a tick only skips the assignment.
        On Error Resume Next
        ' Shows the focused control's name in the title label. Through labTitle_TextChanged, it
        ' also reaches the form's Text.
        labTitle.Text = ActiveControl.Name
    End Sub

    Private Sub listAnswers_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles listAnswers.KeyDown
    End Sub

    Private Sub listAnswers_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listAnswers.Load

    End Sub

    Private Sub labTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTitle.TextChanged
        ' Keeps the form's own Text equal to the custom title label, so any change to labTitle
        ' also updates the window caption.
        Me.Text = labTitle.Text
    End Sub

    Private Sub pannav_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pannav.Paint

    End Sub
End Class
