' Handles the note editor's saving, item editing and borderless-window behaviour. Each item in
' lstQuestion keeps its whole question group as an XML string in its Tag. Selecting an item parses
' that XML into the edit fields. Saving first blanks image tags that no item references, then
' writes a dreamnote document: a header, a resources block of zipped images, and every group
' copied from the Tags in list order. Resizing, moving and maximizing are done by hand with
' hit-test messages and saved bounds, so isMaximized, resizeDir and the splitter ratios are shared
' state across the mouse and resize handlers.
Imports System.IO, System.Xml, System.Text

Partial Public Class frmEditNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the title and the 250-item limit, prunes unused images, builds the XML in memory,
    ''' then writes it through NOTE_save, either to a path chosen in a dialog (new note) or to
    ''' notePath.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' An empty title stops the save before any loading overlay is shown, so no hideLoading
        ' call is needed on this path.
        If txtTitle.Text = "" Then
            MsgBox("노트의 제목을 입력해 주세요.", MsgBoxStyle.Exclamation, "항목 오류")
            txtTitle.Focus()
            Exit Sub
        End If

        ' With at most 250 groups and at most two image tags per group, no more than 500 entries
        ' of listuseimage are filled, which fits its 1001 slots.
        If lstQuestion.Items.Count > 250 Then
            MsgBox("저장할 수 없습니다!" & vbNewLine & "한 번에 최대 " & 250 & "개의 항목을 작성할 수 있습니다.", MsgBoxStyle.Critical, "노트 정리 필요")
            Exit Sub
        End If

        showLoading("통합 중...")
        Application.DoEvents()

        ' Collects every image tag that a group still references, so that resources nobody points
        ' to can be dropped below.
        Dim listuseimage(1000) As String
        Dim listuseimagecount As Integer = 0

        For i = 0 To lstQuestion.Items.Count - 1
            Application.DoEvents()

            'Tag에 저장된 데이터
            Dim xdoc As New XmlDocument
            ' With no resolver, the Tag XML is parsed without fetching any external resource it
            ' might name.
            xdoc.XmlResolver = Nothing
            xdoc.LoadXml(lstQuestion.Items(i).Tag.ToString)

            Dim xnode As XmlNode

            'Pictures
            xnode = xdoc.SelectSingleNode("/group/question/image-tag")
            ' Only the question image and the answer-description image are looked for, so at most
            ' two tags are added for each group.
            If Not IsNothing(xnode) Then

                listuseimage(listuseimagecount) = xnode.InnerText
                listuseimagecount += 1

            End If


            xnode = xdoc.SelectSingleNode("/group/answer/description/image-tag")
            If Not IsNothing(xnode) Then

                listuseimage(listuseimagecount) = xnode.InnerText
                listuseimagecount += 1

            End If

        Next

        ' The pruning is done in place on the shared NOTE_images_tag array, so an unreferenced
        ' entry stays blank after the save and is skipped by the resources loop and by any later
        ' save.
        For j = 0 To NOTE_images_count - 1

            ' Unfilled slots of listuseimage are Nothing, so a tag counts as used only if it
            ' equals one of the collected strings.
            If Array.IndexOf(listuseimage, NOTE_images_tag(j)) < 0 Then

                NOTE_images_tag(j) = ""

            End If

        Next

        ' Output goes to a StringBuilder with indentation and no XML declaration; the finished
        ' text is handed to NOTE_save only after the writer is disposed and has flushed.
        Dim sb As New StringBuilder
        Dim xmlsettings As New XmlWriterSettings
        xmlsettings.Indent = True
        xmlsettings.Encoding = Encoding.UTF8
        xmlsettings.OmitXmlDeclaration = True

        'Create XML document
        Using xw As XmlWriter = XmlWriter.Create(sb, xmlsettings)

            ' The root element wraps, in order, scriptver, type, author, title, resources and then
            ' every group node.
            xw.WriteStartElement("dreamnote")

            xw.WriteStartElement("scriptver") : xw.WriteString("1.0") : xw.WriteFullEndElement() '스크립트 포맷 버전 관리

            xw.WriteStartElement("type") : xw.WriteString(testType) : xw.WriteFullEndElement() 'TYPE

            xw.WriteStartElement("author") : xw.WriteString(txtAuthor.Text) : xw.WriteFullEndElement() '작성자 이름
            xw.WriteStartElement("title") : xw.WriteString(txtTitle.Text) : xw.WriteFullEndElement() '제목


            'Resoures(image...) tag
            xw.WriteStartElement("resources")

            ' Blank tags, left by the pruning above, are skipped, so each remaining image is
            ' written once with its tag and the zipped string from ImageStringFromResource.
            For i = 0 To NOTE_images_count - 1

                Application.DoEvents()

                If NOTE_images_tag(i) <> "" Then
                    If CDbl("1.0") <= 0.1 Then '하위 호환: 1.0 및 0.1

                        xw.WriteStartElement("image")
                        xw.WriteStartElement("tag") : xw.WriteString(NOTE_images_tag(i)) : xw.WriteFullEndElement()
                        xw.WriteStartElement("data") : xw.WriteString(modZip.Zip(ImageStringFromResource(NOTE_images_tag(i)))) : xw.WriteFullEndElement()
                        xw.WriteFullEndElement()

                    ElseIf CDbl("1.0") = 1 Then

                        xw.WriteStartElement("image")
                        xw.WriteAttributeString("tag", NOTE_images_tag(i))
                        xw.WriteString(Zip(ImageStringFromResource(NOTE_images_tag(i))))
                        xw.WriteFullEndElement()

                    End If
                End If
            Next

            xw.WriteFullEndElement()


            ' Each Tag is streamed into the output with WriteNode, which copies the group element
            ' whole; comments and whitespace are dropped so the writer's own indentation applies.
            For i = 0 To lstQuestion.Items.Count - 1

                Dim xmlreadersettings As New XmlReaderSettings
                xmlreadersettings.IgnoreComments = True
                xmlreadersettings.IgnoreWhitespace = True
                Using xr As XmlReader = XmlReader.Create(New StringReader(lstQuestion.Items(i).Tag), xmlreadersettings)
                    xw.WriteNode(xr, True)
                End Using

            Next

            ' Closes the dreamnote root element opened at the start of the writer block.
            xw.WriteFullEndElement()

        End Using

        ' A new note asks for a file name; the chkCompress state picks the extension offered in
        ' the dialog filter.
        If newMode = True Then

            'Save file as new
            Dim sfile As New SaveFileDialog
            If chkCompress.Checked = True Then
                sfile.Filter = "DreamNote Compressed Script (*.dnz)|*.dnz"
            Else
                sfile.Filter = "DreamNote Text Script (*.dnt)|*.dnt"
            End If
            sfile.Title = "노트 저장"
            sfile.FileName = ""
            sfile.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so nothing is written and newMode stays
            ' True; closeProcedure checks this flag to keep the editor open.
            If sfile.FileName <> "" Then
                showLoading("저장 중...")
                Application.DoEvents()
                NOTE_save(sb.ToString, sfile.FileName, chkCompress.Checked)
                hideLoading()
                MsgBox("노트가 저장되었습니다.", MsgBoxStyle.Information, "노트 저장")
                ' After the first save, the note switches to the overwrite path for later saves.
                newMode = False
                notePath = sfile.FileName
                labTitle.Text = Path.GetFileName(notePath) & " - 드림노트 에디터"
            End If
            sfile.Dispose()
            sfile = Nothing

        Else

            'Save file to previus file
            Dim originpath As String = ""

            ' When the compression choice no longer matches the extension, notePath is renamed to
            ' the matching one (e.g. C:\a\b.dnt becomes C:\a\b.dnz) before writing, so the content
            ' is saved under the new name.
            If chkCompress.Checked = True Then

                If Path.GetExtension(notePath) = ".dnt" Then
                    MsgBox("압축되는 노트 파일의 확장자는 dnz로 새로 저장됩니다.", MsgBoxStyle.Information, "노트 압축")
                    originpath = notePath
                    notePath = Path.GetDirectoryName(notePath) & "\" & Path.GetFileNameWithoutExtension(notePath) & ".dnz"
                End If

            Else

                If Path.GetExtension(notePath) = ".dnz" Then
                    MsgBox("비압축 형식의 노트 파일의 확장자는 dnt로 새로 저장됩니다.", MsgBoxStyle.Information, "노트 압축 해제")
                    originpath = notePath
                    notePath = Path.GetDirectoryName(notePath) & "\" & Path.GetFileNameWithoutExtension(notePath) & ".dnt"
                End If

            End If

            ' The same overlay is reused; showLoading only updates the text, because the panel is
            ' already visible.
            showLoading("통합 중...")
            Application.DoEvents()
            NOTE_save(sb.ToString, notePath, chkCompress.Checked)
            hideLoading()

            MsgBox("노트가 수정되었습니다.", MsgBoxStyle.Information, "노트 저장")

            labTitle.Text = Path.GetFileName(notePath) & " - 드림노트 에디터"
        End If

        ' Clears the overlay and wait cursor on every route that reaches the end, including a
        ' cancelled save dialog.
        hideLoading()

    End Sub

    ''' <summary>
    ''' Loads a file as the new question picture; it is read into memory first, so the image does
    ''' not depend on the file staying open.
    ''' </summary>
    Private Sub btnAddPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPicture.Click
        Dim ofile As New OpenFileDialog
        ofile.Title = "그림 선택"
        ofile.FileName = ""
        ofile.Filter = "이미지 파일(*.gif,*.jpg,*.bmp,*.png,*.jpeg)|*.gif;*.jpg;*.bmp;*.png;*.jpeg"
        ofile.ShowDialog()
        If File.Exists(ofile.FileName) = True Then
            imgQuestion = Image.FromStream(New MemoryStream(File.ReadAllBytes(ofile.FileName)))
            ' An empty Tag marks the picture as not coming from the note's resource list, unlike a
            ' picture loaded from a group, which keeps its resource tag.
            picQuestion.Tag = ""
            setResizedImage(imgQuestion, picQuestion)
        End If
        ofile.Dispose()
        ofile = Nothing
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstQuestion.CheckedItems.Count <= 0 Then
            Exit Sub
        End If
        If MsgBox("정말로 선택된 " & lstQuestion.CheckedItems.Count & "개의 항목을 삭제하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "항목 삭제") = MsgBoxResult.Yes Then
            ' Items are removed from the end backwards, so each removal leaves the indexes of the
            ' items still to be checked unchanged.
            For i = lstQuestion.Items.Count - 1 To 0 Step -1
                If lstQuestion.Items(i).Checked = True Then
                    lstQuestion.Items.RemoveAt(i)
                End If
            Next
        End If
        ' Fields and edit mode are reset even when the user answers No.
        btnNew_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The panel is centred and shown only when hidden; later calls while it is visible just change
    ''' the label text.
    ''' </summary>
    Sub showLoading(ByVal text As String)

        Me.Cursor = Cursors.WaitCursor

        labLoading.Text = text

        If panLoading.Visible = False Then
            panLoading.Left = Me.Width / 2 - panLoading.Width / 2
            panLoading.Top = Me.Height / 2 - panLoading.Height / 2
            panLoading.Visible = True

            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Also re-enables lstQuestion, so the list is usable again after any loading step.
    ''' </summary>
    Sub hideLoading()

        Me.Cursor = Cursors.Default

        lstQuestion.Enabled = True

        panLoading.Visible = False

        Application.DoEvents()

    End Sub

    Private Sub lstQuestion_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstQuestion.DragDrop

    End Sub

    Private Sub lstQuestion_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstQuestion.DragEnter


    End Sub

    Private Sub lstQuestion_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstQuestion.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lstQuestion_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstQuestion.Resize
        On Error Resume Next
        ' The first column fills the list width minus a scrollbar and 18 pixels (e.g. 300 wide
        ' with a 17-pixel scrollbar gives 265); errors, such as a list with no columns, are
        ' ignored.
        lstQuestion.Columns(0).Width = lstQuestion.Width - SystemInformation.VerticalScrollBarWidth - 18
    End Sub

    ''' <summary>
    ''' Turns the selected item's group XML into the edit fields and puts the editor into edit mode;
    ''' clearing the selection, as btnNew_Click does, ends here without changes.
    ''' </summary>
    Private Sub lstQuestion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstQuestion.SelectedIndexChanged
        If lstQuestion.SelectedItems.Count <= 0 Then
            Exit Sub
        End If

        showLoading("여는 중...")
        Application.DoEvents()

        '메뉴 -> '문제 수정' -> '선택 항목'
        editGroup = True
        btnNew.Visible = True
        btnAdd.Text = "현재 문제 수정 (&E)"

        ' Layout is suspended while initFields and the answer list rebuild the controls, and
        ' resumed once at the end.
        Me.SuspendLayout()
        initFields()

        'XML을 파싱
        ' 파싱할 노드: 문제 > 텍스트, 이미지 태그, 설명 > 텍스트, 이미지 태그, 보기들
        Dim xdoc As New XmlDocument, xnode As XmlNode
        xdoc.XmlResolver = Nothing
        ' Only the first selected item is opened.
        xdoc.LoadXml(lstQuestion.SelectedItems(0).Tag.ToString)

        'Question's content text
        xnode = xdoc.SelectSingleNode("/group/question/text")
        ' The question text node and the answer description text node are read without a null
        ' check, so the group XML must contain both.
        txtQuestion.Text = xnode.InnerText

        'Question's picture
        xnode = xdoc.SelectSingleNode("/group/question/image-tag")
        ' Pictures are looked up in the note's resources by tag, and the tag is kept on the
        ' picture box.
        If Not IsNothing(xnode) Then '이미지를 포함하고 있을 경우에만,

            imgQuestion = ImageFromResource(xnode.InnerText)
            picQuestion.Tag = xnode.InnerText
            setResizedImage(imgQuestion, picQuestion)

        End If

        'Answer's description text
        xnode = xdoc.SelectSingleNode("/group/answer/description/text")
        txtDesc.Text = xnode.InnerText

        'Answer's picture
        xnode = xdoc.SelectSingleNode("/group/answer/description/image-tag")
        If Not IsNothing(xnode) Then '이미지를 포함하고 있을 경우에만,

            imgAnswer = ImageFromResource(xnode.InnerText)
            picAnswer.Tag = xnode.InnerText
            setResizedImage(imgAnswer, picAnswer)

        End If

        'Answers items
        If testType = "card" Then

            ' A card group takes only its first answer item text as the single answer entry.
            xnode = xdoc.SelectSingleNode("/group/answer/item/text")
            listAnswers.Clear()
            listAnswers.AddRemovable(xnode.InnerText)
            listAnswers.Width = panAnswer_Bottom.Width

        Else

            ' The type attribute picks the answer mode through the mode buttons' click handlers,
            ' which also set their Tag flags read in the loop below; any value other than
            ' multiple, or no attribute, gives single-answer mode.
            xnode = xdoc.SelectSingleNode("/group")
            If Not xnode.Attributes("type") Is Nothing Then
                If xnode.Attributes("type").InnerText = "multiple" Then
                    '복수 선택
                    btnToMultiple.PerformClick()
                Else
                    '단답
                    btnToSubjective.PerformClick()
                End If
            Else
                '실질적인 것은 이 부분이다. 이 속성이 없으므로 단답이라고 취급한다.
                '단답
                btnToSubjective.PerformClick()
            End If

            listAnswers.Clear()

            Dim xnl As XmlNodeList = xdoc.SelectNodes("/group/answer/item")
            For Each xn As XmlNode In xnl
                Dim t As XmlNode = xn.SelectSingleNode("text")

                ' btnToMultiple.Tag was just set to 1 by btnToMultiple_Click in multiple mode, so
                ' this picks how each item is added.
                If btnToMultiple.Tag = 1 Then
                    '복수 선택
                    If Not xn.Attributes("right") Is Nothing Then

                        ' An item is marked correct only when its right attribute is exactly true;
                        ' a missing or other value adds it as incorrect.
                        If xn.Attributes("right").InnerText = "true" Then
                            listAnswers.AddRemovable(t.InnerText, True)
                        Else
                            listAnswers.AddRemovable(t.InnerText, False)
                        End If

                    Else
                        listAnswers.AddRemovable(t.InnerText, False)
                    End If
                Else
                    '단답
                    listAnswers.AddRemovable(t.InnerText)
                End If

            Next

            listAnswers.Width = panAnswer_Bottom.Width

        End If

        Me.ResumeLayout()
        xdoc = Nothing

        hideLoading()
        Application.DoEvents()

    End Sub

    Private Sub MoveForm()
        ReleaseCapture()
        ' Once mouse capture is released, Windows runs its own move loop as if the title bar had
        ' been dragged, which a frameless form lacks.
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Maps the resize direction to a hit-test code, so Windows can run its own border-drag
    ''' resizing on the frameless form.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        Dim ht As Integer = -1

        Select Case direction
            Case ResizeDirection.Left
                ht = HTLEFT
            Case ResizeDirection.TopLeft
                ht = HTTOPLEFT
            Case ResizeDirection.Top
                ht = HTTOP
            Case ResizeDirection.TopRight
                ht = HTTOPRIGHT
            Case ResizeDirection.Right
                ht = HTRIGHT
            Case ResizeDirection.BottomRight
                ht = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom
                ht = HTBOTTOM
            Case ResizeDirection.BottomLeft
                ht = HTBOTTOMLEFT
        End Select

        ' ResizeDirection.None, or any direction not listed, leaves ht at -1, so no resize starts.
        If ht = -1 Then
            Exit Sub
        End If

        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, ht, 0)
    End Sub

    Private Sub frmEditNote_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Resizing starts only with the left button and while the form is neither maximized by
        ' Windows nor by toggleFormState; resizeDir comes from the last MouseMove.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized And isMaximized = False Then

            Me.Cursor = curCursor
            ResizeForm(resizeDir)

        End If
    End Sub

    Private Sub frmEditNote_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' Corners are tested before edges, so a point inside both BorderWidth bands, e.g. (2, 3),
        ' resizes diagonally instead of only to the left.
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If

        ' Sets the cursor to curCursor only when it differs from the current one.
        If Me.Cursor <> curCursor Then
            Me.Cursor = curCursor
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        closeProcedure()
    End Sub

    ''' <summary>
    ''' Asks whether to save before closing; closeConfirm is set to True only when the form goes on
    ''' to close, and to False on Cancel.
    ''' </summary>
    Private Sub closeProcedure()

        Dim result As MsgBoxResult = MsgBox("노트 내용을 저장하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "노트 편집기 종료")
        '반환값이 YES = 저장 후 종료
        '반환값이 NO = 저장 하지 않고 종료
        '반환값이 CANCEL = 취소; 닫기 rollback (Msgbox)
        If result = MsgBoxResult.Yes Then
            ' Gives an untitled note a default title so the title check in btnSave_Click does not
            ' stop the save.
            If txtTitle.Text = "" Then txtTitle.Text = "제목 없음"
            btnSave.PerformClick()
            ' A new note whose save dialog was cancelled is still unsaved, so the editor stays open.
            If newMode Then Exit Sub
            frmmain.Show()
            closeConfirm = True
            Me.Close()
        ElseIf result = MsgBoxResult.No Then
            frmmain.Show()
            closeConfirm = True
            Me.Close()
        Else
            closeConfirm = False
            Exit Sub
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
    ''' Maximizing fills the primary screen's working area and stores the old bounds; restoring puts
    ''' those bounds back.
    ''' </summary>
    Private Sub toggleFormState(ByVal toMax As Boolean)

        ' The splitter ratio is taken before the size changes and applied after, so the question
        ' panel keeps its share, e.g. 400 of 800 pixels gives 0.5 and becomes 800 of 1600 after
        ' maximizing.
        splitterRatio2 = panQuestion.Width / panGroup.Width

        If toMax = True Then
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

        splitter2.SplitPosition = splitterRatio2 * panGroup.Width
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = Windows.Forms.FormWindowState.Minimized
    End Sub

    Private Sub panTitle_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Dragging the title bar moves the form only when it is not maximized; a double click toggles
    ''' between maximized and restored.
    ''' </summary>
    Private Sub panTitle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized And isMaximized = False Then
            MoveForm()
        End If

        '더블클릭 리사이즈
        If e.Clicks = 2 Then
            If isMaximized = True Then
                toggleFormState(False)
            Else
                toggleFormState(True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Over the title bar no border resize applies, so a press there moves the form instead.
    ''' </summary>
    Private Sub panTitle_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub btnAddPictureDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPictureDesc.Click
        Dim ofile As New OpenFileDialog
        ofile.Title = "그림 선택"
        ofile.Filter = "이미지 파일(*.gif,*.jpg,*.bmp,*.png,*.jpeg)|*.gif;*.jpg;*.bmp;*.png;*.jpeg"
        ofile.FileName = ""
        ofile.ShowDialog()
        If File.Exists(ofile.FileName) = True Then
            imgAnswer = Image.FromStream(New MemoryStream(File.ReadAllBytes(ofile.FileName)))
            picAnswer.Tag = ""
            setResizedImage(imgAnswer, picAnswer)
        End If
        ofile.Dispose()
        ofile = Nothing
    End Sub

    Private Sub pancontrols_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panControls.MouseMove
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub pancontrols_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panControls.Paint

    End Sub
    '_MouseUp: 마우스 눌렀다가 때면.
    Private Sub frmEditNote_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmEditNote_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

    End Sub

    Private Sub frmEditNote_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        panControls.Invalidate()
        pannav.Invalidate()
    End Sub

    Private Sub frmEditNote_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The border rectangle is rebuilt at the new size, and the whole form is repainted so the
        ' old border does not remain.
        formRegion = New Rectangle(0, 0, Me.Width, Me.Height)
        panControls.Invalidate()
        pannav.Invalidate()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Draws a one-pixel DimGray border along formRegion, since the form has no system frame.
    ''' </summary>
    Private Sub frmEditNote_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, formRegion, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid)
    End Sub

    ''' <summary>
    ''' Ratios are captured when a user resize starts, and ResizeEnd re-applies splitterRatio2 to
    ''' the new group width; errors from that step are ignored.
    ''' </summary>
    Private Sub frmEditNote_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        splitterRatio1 = panList.Width / Me.Width
        splitterRatio2 = panQuestion.Width / panGroup.Width
    End Sub

    Private Sub frmEditNote_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        On Error Resume Next
        splitter2.SplitPosition = splitterRatio2 * panGroup.Width
    End Sub

    ''' <summary>
    ''' Tells the resource picker to fill the question picture, then shows it without waiting for it
    ''' to close.
    ''' </summary>
    Private Sub btnSelectFromImageList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFromImageList.Click
        showLoading("불러오는 중...")
        Application.DoEvents()
        frmSelectImageFromResource.imgDest = "question"
        frmSelectImageFromResource.Show()
        frmSelectImageFromResource.Focus()
        hideLoading()
    End Sub

    ''' <summary>
    ''' Draws random strings of the given length until one matches none of the first
    ''' NOTE_images_count resource tags, and returns it.
    ''' </summary>
    Private Function GetNewTag(ByVal length As Integer)

        Do
            'Tag 중첩 확인
            Dim newtag As String = GetRandomString(length)
            Dim isherealready As Boolean = False

            For i = 0 To NOTE_images_count - 1

                If NOTE_images_tag(i) = newtag Then
                    isherealready = True
                    Exit For
                End If

            Next

            If isherealready = False Then Return newtag
        Loop

    End Function

    ''' <summary>
    ''' Joins 32-character hex GUID strings until the length is reached, then cuts the result, e.g.
    ''' length 40 takes two GUIDs (64 characters) and keeps the first 40; a length of 0 returns an
    ''' empty string.
    ''' </summary>
    Private Function GetRandomString(ByVal length As Integer)
        Dim newstring As String = ""
        While newstring.Length < length
            newstring &= Guid.NewGuid.ToString.Replace("-", "")
        End While

        Return newstring.Substring(0, length)

    End Function

    Private Sub btnSelectFromImageListDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFromImageListDesc.Click
        showLoading("불러오는 중...")
        Application.DoEvents()
        frmSelectImageFromResource.imgDest = "answer"
        frmSelectImageFromResource.Show()
        frmSelectImageFromResource.Focus()
        hideLoading()
    End Sub

    ''' <summary>
    ''' Returns the editor to add mode with empty fields; btnDelete_Click also uses it to reset the
    ''' editor.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        initFields()
        editGroup = False
        btnNew.Visible = False
        btnAdd.Text = "새로운 문제로 추가 (&A)"
        ' Clearing the selection raises SelectedIndexChanged, which exits at once because nothing
        ' is selected.
        lstQuestion.SelectedItems.Clear()
        txtQuestion.Focus()
    End Sub

    ''' <summary>
    ''' Any change of the picture box size ends the loading overlay.
    ''' </summary>
    Private Sub picQuestion_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picQuestion.SizeChanged
        hideLoading()
    End Sub

    ''' <summary>
    ''' Keeps the answer list and answer picture as wide as their panel.
    ''' </summary>
    Private Sub panAnswer_Bottom_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAnswer_Bottom.Resize
        listAnswers.Width = panAnswer_Bottom.Width
        picAnswer.Width = panAnswer_Bottom.Width
    End Sub

    Private Sub panAnswer_Bottom_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clears the question picture and its tag, and collapses the box to 10 pixels high.
    ''' </summary>
    Private Sub btnRemovePicQuestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemovePicQuestion.Click
        picQuestion.Image = Nothing
        picQuestion.Tag = ""
        picQuestion.Height = 10
        imgQuestion = Nothing
    End Sub

    Private Sub btnRemovePicAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemovePicAnswer.Click
        picAnswer.Image = Nothing
        picAnswer.Tag = ""
        picAnswer.Height = 10
        imgAnswer = Nothing
    End Sub

    Private Sub pancontrols_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panControls.Resize
        sender.Invalidate()
    End Sub

    Private Sub pannav_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pannav.Resize
        sender.Invalidate()
    End Sub

    ''' <summary>
    ''' Moves every checked item up one place and keeps it checked and its Tag with it; nothing
    ''' moves when the first item is checked.
    ''' </summary>
    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        If Not lstQuestion.CheckedItems.Count > 0 Then
            Exit Sub
        End If

        If lstQuestion.Items(0).Checked = True Then
            MsgBox("더 위로 올릴 수 없습니다.", MsgBoxStyle.Exclamation, "이동")
            Exit Sub
        End If

        For i = 1 To lstQuestion.Items.Count - 1
            If lstQuestion.Items(i).Checked = True Then
                Dim t As String = lstQuestion.Items(i).Tag
                ' The copy is inserted above the item's upper neighbour, which shifts the original
                ' down to i + 1, so that index is removed; e.g. checked items 2 and 3 end up as 1
                ' and 2, keeping their order.
                lstQuestion.Items.Insert(i - 1, lstQuestion.Items(i).Text, lstQuestion.Items(i).ImageIndex)
                lstQuestion.Items(i - 1).Checked = True
                lstQuestion.Items(i - 1).Tag = t
                lstQuestion.Items.RemoveAt(i + 1) '다시 지워줘야한다.
                t = Nothing
            End If
        Next

    End Sub

    ''' <summary>
    ''' Switches the answer list to checkbox mode; the 1/0 Tag values mark which mode is active for
    ''' lstQuestion_SelectedIndexChanged, and the colours highlight the active button.
    ''' </summary>
    Private Sub btnToMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToMultiple.Click
        listAnswers.ChangeType("checkbox")
        btnToMultiple.Tag = 1
        btnToSubjective.Tag = 0

        btnToMultiple.FlatAppearance.MouseOverBackColor = Color.Gray
        btnToMultiple.FlatAppearance.MouseDownBackColor = Color.Gray
        btnToMultiple.BackColor = Color.Gray
        btnToMultiple.ForeColor = Color.White

        btnToSubjective.FlatAppearance.MouseOverBackColor = Color.White
        btnToSubjective.FlatAppearance.MouseDownBackColor = Color.Gray
        btnToSubjective.BackColor = Color.FromArgb(244, 244, 244)
        btnToSubjective.ForeColor = Color.Gray
    End Sub

    ''' <summary>
    ''' Switches the answer list back to the default single-answer mode, the mirror of
    ''' btnToMultiple_Click for the Tags and colours.
    ''' </summary>
    Private Sub btnToSubjective_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToSubjective.Click
        listAnswers.ChangeType("default")
        btnToMultiple.Tag = 0
        btnToSubjective.Tag = 1

        btnToSubjective.FlatAppearance.MouseOverBackColor = Color.Gray
        btnToSubjective.FlatAppearance.MouseDownBackColor = Color.Gray
        btnToSubjective.BackColor = Color.Gray
        btnToSubjective.ForeColor = Color.White

        btnToMultiple.FlatAppearance.MouseOverBackColor = Color.White
        btnToMultiple.FlatAppearance.MouseDownBackColor = Color.Gray
        btnToMultiple.BackColor = Color.FromArgb(244, 244, 244)
        btnToMultiple.ForeColor = Color.Gray

    End Sub

    ''' <summary>
    ''' Any change of the answer picture box size ends the loading overlay, as for the question
    ''' picture.
    ''' </summary>
    Private Sub picAnswer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAnswer.SizeChanged
        hideLoading()
    End Sub

    Private Sub labTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTitle.Click

    End Sub
End Class
