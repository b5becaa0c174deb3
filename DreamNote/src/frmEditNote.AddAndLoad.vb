' Lets the user build a note out of question groups, keeping each group as an XML fragment on a
' list item, and loads an existing note file into that list. btnAdd_Click checks the current
' fields and builds a group element on NOTE. It writes any newly added picture to a resource file,
' then either replaces the selected item or appends a new one, after which initFields clears the
' inputs. load_this_note reads a plain or compressed note twice: first for header values such as
' the script version and note type, then for image resources and groups, whose parsing depends on
' those header values. Shared state includes testType, NOTE_images_tag with NOTE_images_count, and
' btnToMultiple.Tag, which marks multiple-choice mode when it is 1.
Imports System.Web.HttpUtility
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports System.Xml
Imports System.Text

Partial Public Class frmEditNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds or updates one question group. Every early exit leaves lstQuestion unchanged, so a
    ''' failed check never creates or alters an item.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' With auto numbering on, an empty question becomes a number. When an item is selected it
        ' is that item's position plus one, so the third item gives "3". Otherwise it is the item
        ' count plus one, so a list of 4 items gives "5".
        If chkAutoQuestionaire.Checked Then
            If txtQuestion.Text = "" Then
                If lstQuestion.SelectedItems.Count > 0 Then
                    txtQuestion.Text = lstQuestion.SelectedItems.Item(0).Index + 1
                Else
                    txtQuestion.Text = lstQuestion.Items.Count + 1
                End If
            End If
        Else
            If txtQuestion.Text = "" Then
                MsgBox("문제를 입력해 주세요." & vbCrLf & "혹은 [자동 문제 번호 입력]으로 문제 번호로 문제를 자동 입력할 수 있습니다.", MsgBoxStyle.Exclamation, "항목 오류")
                txtQuestion.Focus()
                Exit Sub
            End If
        End If
        Dim oNode, pNode, qNode, rNode, zNode, yNode, textNode As XmlElement
        ' Card notes use only the first answer row, which must be filled. Other notes need at
        ' least one answer, and a single empty row counts as none.
        If testType = "card" Then
            If listAnswers.ItemAt(0) = "" Then
                MsgBox("정답이 입력되어야 합니다.", MsgBoxStyle.Exclamation, "항목 오류")
                Exit Sub
            End If
        Else
            If listAnswers.Count = 1 And listAnswers.ItemAt(0) = "" Then
                MsgBox("최소 한 개 이상의 답이 입력되어야 합니다.", MsgBoxStyle.Exclamation, "항목 오류")
                Exit Sub
            End If
            ' In multiple-choice mode at least one row must be checked, because the checked rows
            ' become the right answers written below.
            If btnToMultiple.Tag = 1 Then
                Dim multipleOK As Boolean = False
                For i As Integer = 0 To listAnswers.Count - 1
                    If listAnswers.ItemCheckedAt(i) Then
                        multipleOK = True
                        Exit For
                    End If
                Next
                If multipleOK = False Then
                    MsgBox("최소 한 개 이상의 답이 선택되어야 합니다.", MsgBoxStyle.Exclamation, "항목 오류")
                    Exit Sub
                End If
            End If
        End If

        ' The group element is created from NOTE but never appended to it; only its OuterXml is
        ' kept, on a list item's Tag.
        oNode = NOTE.CreateElement("group")

        ' 문제 정의
        qNode = NOTE.CreateElement("question")
        textNode = NOTE.CreateElement("text")
        textNode.InnerText = txtQuestion.Text
        qNode.AppendChild(textNode)
        ' A picture with an empty Tag has not been stored yet. It gets a new "image" tag in the
        ' next free NOTE_images_tag slot, and its data is written to dirResource as tag + ".dnr".
        ' The tag is then put on the picture, so saving the same group again reuses the file
        ' instead of writing another.
        If picQuestion.Image IsNot Nothing Then
            If picQuestion.Tag = "" Then
                NOTE_images_tag(NOTE_images_count) = "image" & GetNewTag(12)
                Using fs As New StreamWriter(dirResource & "\" & NOTE_images_tag(NOTE_images_count) & ".dnr")
                    fs.Write(Zip(ToBase64String(imgQuestion)))
                End Using
                picQuestion.Tag = NOTE_images_tag(NOTE_images_count)
                NOTE_images_count += 1
            End If
            ' The question refers to the image only by its tag; the image data itself lives in the
            ' .dnr file.
            zNode = NOTE.CreateElement("image-tag")
            zNode.InnerText = picQuestion.Tag
            qNode.AppendChild(zNode)
        End If
        oNode.AppendChild(qNode)

        ' 답 정의
        pNode = NOTE.CreateElement("answer")
        If testType = "card" Then

            ' 객관식 답 아이템
            yNode = NOTE.CreateElement("item")
            ' 텍스트
            textNode = NOTE.CreateElement("text")
            ' A card group always has exactly one answer item, taken from the first row.
            textNode.InnerText = listAnswers.ItemAt(0)
            yNode.AppendChild(textNode)
            pNode.AppendChild(yNode)

        Else

            ' Every row becomes one item, in list order.
            For i As Integer = 0 To listAnswers.Count - 1
                ' 객관식 답 아이템
                yNode = NOTE.CreateElement("item")
                ' right="true" marks a checked row, and only in multiple-choice mode; subjective
                ' answers carry no attribute.
                If btnToMultiple.Tag = 1 And listAnswers.ItemCheckedAt(i) Then yNode.SetAttribute("right", "true")
                ' 텍스트
                textNode = NOTE.CreateElement("text")
                ' An empty row becomes its position number when automatic numbering is on, so an
                ' empty second row becomes "2". Otherwise the whole add is abandoned with a
                ' message.
                If listAnswers.ItemAt(i) = "" Then
                    If chkAutoMultipleNum.Checked Then
                        textNode.InnerText = (i + 1).ToString
                    Else
                        MsgBox("정답 목록에는 빈 칸이 없어야 합니다." & vbCrLf & "혹은 [자동 객관식 번호 입력] 설정으로 자동으로 숫자가 채워지게 할 수 있습니다.", MsgBoxStyle.Exclamation, "항목 오류")
                        Exit Sub
                    End If
                Else
                    textNode.InnerText = listAnswers.ItemAt(i)
                End If
                yNode.AppendChild(textNode)
                pNode.AppendChild(yNode)
            Next

        End If

        ' 중계 글자 정의
        rNode = NOTE.CreateElement("description")
        ' 텍스트
        textNode = NOTE.CreateElement("text")
        textNode.InnerText = txtDesc.Text
        rNode.AppendChild(textNode)
        ' The answer picture follows the same store-once rule as the question picture. Its
        ' image-tag goes into the description, not the answer items.
        If picAnswer.Image IsNot Nothing Then
            If picAnswer.Tag = "" Then
                NOTE_images_tag(NOTE_images_count) = "image" & GetNewTag(12)
                Using fs As New StreamWriter(dirResource & "\" & NOTE_images_tag(NOTE_images_count) & ".dnr")
                    fs.Write(Zip(ToBase64String(imgAnswer)))
                End Using
                picAnswer.Tag = NOTE_images_tag(NOTE_images_count)
                NOTE_images_count += 1
            End If
            ' 이미지 태그
            zNode = NOTE.CreateElement("image-tag")
            zNode.InnerText = picAnswer.Tag
            rNode.AppendChild(zNode)
        End If
        ' The description is nested inside answer rather than placed beside it in the group.
        pNode.AppendChild(rNode)

        ' 형식 지정
        If btnToMultiple.Tag = 1 Then
            ' When a mix note is loaded, "multiple" becomes list icon 0 and any other type becomes
            ' icon 1.
            oNode.SetAttribute("type", "multiple")
        Else
            oNode.SetAttribute("type", "blank")
        End If

        oNode.AppendChild(pNode)

        ' Editing replaces the selected item's Tag and text in place, so the item keeps its
        ' position. This branch needs an item to be selected.
        If editGroup Then
            lstQuestion.SelectedItems.Item(0).Tag = oNode.OuterXml
            lstQuestion.SelectedItems.Item(0).Text = txtQuestion.Text
            If testType = "mix" Then
                If btnToMultiple.Tag = 1 Then
                    lstQuestion.SelectedItems.Item(0).ImageIndex = 0
                Else
                    lstQuestion.SelectedItems.Item(0).ImageIndex = 1
                End If
            End If
            ' After an edit, the next item is selected so editing can continue down the list. At
            ' the last item, btnNew is clicked and the selection cleared so the form returns to
            ' adding.
            If lstQuestion.SelectedItems.Item(0).Index < lstQuestion.Items.Count - 1 Then
                lstQuestion.Items.Item(lstQuestion.SelectedItems.Item(0).Index + 1).Selected = True
            Else
                btnNew.PerformClick()
                lstQuestion.SelectedItems.Clear()
            End If
        Else
            ' The 250-item cap applies only to new items; editing an existing item never reaches
            ' it.
            If lstQuestion.Items.Count >= 250 Then
                MsgBox("한 번에 최대 " & 250 & "개의 항목을 작성할 수 있습니다.", MsgBoxStyle.Exclamation, "노트 정리 필요")
                Exit Sub
            End If
            ' In mix notes the icon shows the group type: 0 for multiple choice and 1 otherwise,
            ' matching what load_this_note assigns.
            If testType = "mix" Then
                If btnToMultiple.Tag = 1 Then
                    lstQuestion.Items.Add(txtQuestion.Text, 0)
                Else
                    lstQuestion.Items.Add(txtQuestion.Text, 1)
                End If
            Else
                lstQuestion.Items.Add(txtQuestion.Text)
            End If
            ' A new item is always the last one, so its index is Count - 1.
            lstQuestion.Items.Item(lstQuestion.Items.Count - 1).Tag = oNode.OuterXml
            ' Fields are cleared only after an add. After an edit, the next selection or btnNew
            ' decides what the fields hold.
            initFields()
        End If
        txtQuestion.Focus()
    End Sub

    ''' <summary>
    ''' Resets the entry area to an empty group. load_this_note also calls it before reading a note.
    ''' </summary>
    Private Sub initFields()
        listAnswers.Clear()
        ' The answer rows follow the current mode, showing checkboxes in multiple-choice mode so
        ' right answers can be marked.
        If btnToMultiple.Tag = 1 Then
            listAnswers.ChangeType("checkbox")
        Else
            listAnswers.ChangeType("default")
        End If
        listAnswers.AddRemovable()
        listAnswers.Width = panAnswer_Bottom.Width

        imgQuestion = Nothing
        imgAnswer = Nothing
        picQuestion.Image = Nothing
        picAnswer.Image = Nothing
        ' Empty tags tell btnAdd_Click that any picture placed later is new and must be written to
        ' a resource file.
        picQuestion.Tag = ""
        picAnswer.Tag = ""
        ' A height of 2 collapses the empty picture boxes.
        picQuestion.Height = 2
        picAnswer.Height = 2
        txtQuestion.Text = ""
        txtDesc.Text = ""
    End Sub

    ' ShadowSupport
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' CreateParams is read when the window handle is created, so these styles apply from
            ' the first paint.
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            Const CS_DROPSHADOW As Integer = &H20000
            Const WS_EX_COMPOSITED As Integer = &H2000000
            ' The drop shadow is added only when the OS reports support for it. WS_EX_COMPOSITED
            ' is always set, so the window and its children paint double-buffered, which reduces
            ' flicker.
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            End If
            cp.ExStyle = cp.ExStyle Or WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Private Sub frmEditNote_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub frmEditNote_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing goes through only when closeConfirm is True; otherwise it is cancelled and
        ' passed to closeProcedure.
        If closeConfirm = False Then
            e.Cancel = True
            closeProcedure()
        End If
    End Sub

    Private Sub SetToolTips()
        SetToolTips_(lstQuestion, "문제의 목록을 보고, 위치를 이동하고, 삭제할 수 있습니다.", "문제 목록 [ALT+E]")
        SetToolTips_(btnCheckAll, "모든 문제를 한번에 선택하거나 해제할 수 있습니다.", "모두 선택/해제")
        SetToolTips_(btnInverseAll, "문제 목록의 선택을 반전합니다.", "선택 반전")
        SetToolTips_(btnDelete, "선택된 문제를 삭제합니다.", "선택 삭제")
        SetToolTips_(btnMoveUp, "선택된 문제를 위로 한 칸 올립니다.", "선택 위로")
        SetToolTips_(btnMoveDown, "선택된 문제를 아래로 한 칸 내립니다.", "선택 아래로")
        SetToolTips_(chkCompress, "노트를 압축하여 용량을 약 50~80%로 줄여줍니다.", "노트 압축")
        SetToolTips_(btnSave, "현재 노트를 플레이 가능한 파일로 저장합니다.", "노트 저장 [ALT+S]")
        SetToolTips_(btnAddPicture, "현재 문제에 이미지를 삽입합니다.", "이미지 삽입 [F1]")
        SetToolTips_(btnSelectFromImageList, "현재 노트에서 추가된 기존의 이미지에서 삽입할 이미지를 선택합니다.", "기존 이미지 삽입 [F2]")
        SetToolTips_(btnRemovePicQuestion, "현재 삽입된 이미지를 삭제합니다.", "이미지 삭제 [F4]")
        SetToolTips_(btnImageFromClipboard, "클립보드에서 이미지를 삽입합니다. 문제 텍스트에서 [Ctrl+V]를 눌러서 삽입할 수 있습니다.", "클립보드 이미지 삽입 [F3]")
        SetToolTips_(btnAddPictureDesc, "현재 문제의 답 부분에 이미지를 삽입합니다.", "이미지 삽입 [F5]")
        SetToolTips_(btnSelectFromImageListDesc, "현재 노트에서 추가된 기존의 이미지에서 삽입할 이미지를 선택합니다.", "기존 이미지 삽입 [F6]")
        SetToolTips_(btnRemovePicAnswer, "현재 삽입된 이미지를 삭제합니다.", "이미지 삭제 [F8]")
        SetToolTips_(btnImageFromClipboardDesc, "클립보드에서 이미지를 삽입합니다. 해설 텍스트에서 [Ctrl+V]를 눌러서 삽입할 수 있습니다.", "클립보드 이미지 삽입 [F7]")
        SetToolTips_(btnToMultiple, "현재 문제를 객관식 문제로 변경합니다.", "객관식 [ALT+M]")
        SetToolTips_(btnToSubjective, "현재 문제를 주관식 문제로 변경합니다.", "주관식 [ALT+T]")
        SetToolTips_(btnAddAnswer, "현재 문제의 답 항목을 추가합니다.", "답 항목 추가 [ALT+I]")
        SetToolTips_(btnNew, "문제를 수정중인 경우, 새로운 문제 추가를 위해 빈 문제를 생성합니다.", "빈 문제 생성 [ALT+N]")
        SetToolTips_(btnAdd, "현재 입력된 문제와 답을 새로운 문제로 추가하거나, 이미 기존의 문제의 경우 기존 항목을 수정합니다.", "문제 추가/수정 [ALT+A]")
        SetToolTips_(chkAutoMultipleNum, "객관식 답 부분에 아무 글자도 입력하지 않을 경우 자동으로 숫자로 1부터 채워집니다.", "자동 객관식 번호 [ALT+B]")
        SetToolTips_(chkAutoQuestionaire, "문제 텍스트 부분에 아무 글자도 입력하지 않을 경우 자동으로 숫자로 1부터 채워집니다.", "자동 문제 번호 [ALT+V]")
        SetToolTips_(txtQuestion, "문제 텍스트를 입력합니다. [Ctrl+Enter]키를 누르면 바로 답 텍스트로 넘어갑니다.", "문제 텍스트 [ALT+Q]")
        SetToolTips_(txtDesc, "문제의 해설 텍스트 입니다. [Ctrl+Enter]키를 누르면 새로운 문제로 추가/수정 합니다.", "해설 텍스트 [ALT+D]")
        SetToolTips_(txtTitle, "노트의 제목 텍스트 입니다.", "제목 텍스트 [ALT+K]")
        SetToolTips_(txtAuthor, "노트의 작성자 텍스트 입니다.", "작성지 텍스트 [ALT+P]")
    End Sub

    ''' <summary>
    ''' Each control gets its own ToolTip so it can carry its own title. ShowAlways shows the tip
    ''' even while the form is inactive, and InitialDelay waits 1000 ms before showing it.
    ''' </summary>
    Private Sub SetToolTips_(ByVal oX As Control, ByVal sMemo As String, ByVal sTitle As String)
        Dim newTip As New ToolTip
        newTip.ToolTipTitle = sTitle
        newTip.ShowAlways = True
        newTip.InitialDelay = 1000
        newTip.SetToolTip(oX, sMemo)
    End Sub

    Private Sub frmEditNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The loading indicator is not hidden here; load_this_note ends with hideLoading. DoEvents
        ' lets the indicator paint before tooltip setup continues.
        showLoading("초기화 중...")
        SetToolTips()
        Application.DoEvents()
        panUser.Visible = True
        linkUser.Text = MY_nickname
    End Sub

    ''' <summary>
    ''' Opens notePath, or just clears the fields in newMode. The image count is reset so that
    ''' loaded resources refill NOTE_images_tag from slot 0.
    ''' </summary>
    Public Sub load_this_note()
        Dim isZipped As Boolean = False
        Dim tempFile As String = ""
        NOTE_images_count = 0
        If newMode Then
            initFields()
        Else
            Dim Settings As New XmlReaderSettings
            Dim Reader, Reader2 As XmlReader
            ' Comments are skipped, and whitespace is kept so spacing inside question and answer
            ' text survives the load.
            With Settings
                .IgnoreComments = True
                .IgnoreWhitespace = False
            End With

            labTitle.Text = Path.GetFileName(notePath) & " - " & "드림노트 에디터"

            ' Only .dnz and .dnt are accepted. A .dnz note is decompressed first, and both readers
            ' then use "_notescript.mdt" in the note's folder, which is deleted at the end.
            If Path.GetExtension(notePath) = ".dnz" Then
                isZipped = True
                chkCompress.Checked = True
                showLoading("압축 해제중...")
                Application.DoEvents()
                DecompressFile(notePath)
                tempFile = Path.GetDirectoryName(notePath) & "\_notescript.mdt"
                ' Two readers open the same file because the second pass needs the script version
                ' and note type that the first pass finds.
                Reader2 = XmlReader.Create(tempFile, Settings)
                Reader = XmlReader.Create(tempFile, Settings)
                hideLoading()
            ElseIf Path.GetExtension(notePath) = ".dnt" Then
                Reader2 = XmlReader.Create(notePath, Settings)
                Reader = XmlReader.Create(notePath, Settings)
            Else
                MsgBox("올바르지 않은 파일입니다." & vbCrLf & "DNT(DreamNote Text Script) 혹은 DNZ(DreamNote Zipped Script) 파일을 선택해 주세요.", MsgBoxStyle.Critical, "열기 오류")
                Exit Sub
            End If

            initFields()

            showLoading("여는 중...")
            Dim nodeType As String = ""
            ' In the first pass, nodeType remembers the latest element name and the next text node
            ' is assigned by it, so <title>Math</title> sets txtTitle to "Math".
            Reader.MoveToContent()
            Do While (Reader.Read())
                Application.DoEvents()
                Select Case Reader.NodeType
                    Case XmlNodeType.Element
                        nodeType = Reader.Name
                    Case XmlNodeType.Text
                        Select Case nodeType
                            Case "author"
                                txtAuthor.Text = Reader.Value
                            Case "scriptver"
                                NOTE_scriptver = Reader.Value
                            Case "title"
                                txtTitle.Text = Reader.Value
                                If txtTitle.Text = "" Then txtTitle.Text = "제목 없음"
                            Case "type"
                                ' 수정 불가능
                                NOTE_type = Reader.Value
                                testType = NOTE_type
                        End Select
                End Select
            Loop
            Reader.Close()

            ' 업데이트가 필요한 경우 알림 메시지 발송 (스크립트가 다를 경우)
            If NOTE_scriptver < "1.0" Then
                ' Versions are compared as strings against "1.0". "0.1" shows the older-note
                ' message, while "1.0" shows neither message. Both messages only inform; loading
                ' continues either way.
                MsgBox("노트 스크립트 버전이 현재 프로그램의 스크립트 버전보다 낮습니다. 이 노트를 저장하면 현재 프로그램의 스크립트 버전으로 업데이트 됩니다. 이전 버전의 드림노트에서 업데이트 된 노트가 실행되지 않을 수 있습니다." & vbCrLf & vbCrLf & "현재 노트 스크립트 버전 : " & NOTE_scriptver & vbCrLf & "프로그램 스크립트 엔진 : " & "1.0", MsgBoxStyle.Information, "노트 업데이트")
            ElseIf NOTE_scriptver > "1.0" Then
                MsgBox("현재 프로그램의 스크립트 버전이 노트의 스크립트 버전보다 낮습니다. 이 노트는 편집이 불가능하거나, 편집할 경우 오류 혹은 누락이 발생할 수 있습니다. 최신 프로그램으로 업데이트를 해 주시기 바랍니다." & vbCrLf & vbCrLf & "현재 노트 스크립트 버전 : " & NOTE_scriptver & vbCrLf & "프로그램 스크립트 엔진 : " & "1.0", MsgBoxStyle.Information, "노트 업데이트")
            End If

            ' The second pass reads image resources and groups.
            Reader2.MoveToContent()
            Do While (Reader2.Read())
                Application.DoEvents()
                Select Case Reader2.NodeType
                    Case XmlNodeType.Element
                        nodeType = Reader2.Name
                        If nodeType.Equals("resources") Then
                            Dim sReader As XmlReader = Reader2.ReadSubtree
                            sReader.MoveToElement()
                            Do While (sReader.Read())
                                Application.DoEvents()
                                If sReader.NodeType = XmlNodeType.Element AndAlso sReader.Name = "image" Then
                                    ' The count is raised before the tag is stored, so each image
                                    ' lands in slot count - 1; the third image goes into slot 2.
                                    NOTE_images_count += 1
                                    ' Val turns the version into a number. "0.1" reads child
                                    ' elements named tag and data. "1.0" gives 1 and reads a tag
                                    ' attribute plus the element content. Images in any higher
                                    ' version are counted but not stored.
                                    If Val(NOTE_scriptver) <= 0.1 Then
                                        ' ver0.1 - Redefined
                                        Dim ssReader As XmlReader = sReader.ReadSubtree
                                        ssReader.MoveToElement()
                                        Dim imageNodeName As String = ""
                                        Dim imgData As String = ""
                                        Do While (ssReader.Read())
                                            Select Case ssReader.NodeType
                                                Case XmlNodeType.Element
                                                    imageNodeName = ssReader.Name
                                                Case XmlNodeType.Text
                                                    If imageNodeName = "tag" Then
                                                        NOTE_images_tag((NOTE_images_count - 1)) = ssReader.Value
                                                    ElseIf imageNodeName = "data" Then
                                                        imgData = ssReader.Value
                                                    End If
                                            End Select
                                        Loop
                                        ' The data is written under its tag only when
                                        ' IsInResourceFolder confirms that the resolved path stays
                                        ' inside dirResource.
                                        ssReader.Close()
                                        ' 이미지 임시 저장
                                        If IsInResourceFolder(NOTE_images_tag((NOTE_images_count - 1)) & ".dnr") Then
                                            Using fs As New StreamWriter(dirResource & "\" & NOTE_images_tag((NOTE_images_count - 1)) & ".dnr")
                                                fs.Write(imgData)
                                            End Using
                                        End If
                                    ElseIf Val(NOTE_scriptver) <= 1 Then
                                        ' ver1.0
                                        If sReader.HasAttributes Then
                                            NOTE_images_tag((NOTE_images_count - 1)) = sReader.GetAttribute("tag")
                                            ' Images without a tag are skipped. Those with a tag
                                            ' get the same folder check before their content is
                                            ' written.
                                            If NOTE_images_tag((NOTE_images_count - 1)) <> "" AndAlso IsInResourceFolder(NOTE_images_tag((NOTE_images_count - 1)) & ".dnr") Then
                                                ' 이미지 임시 저장
                                                Using fs As New StreamWriter(dirResource & "\" & NOTE_images_tag((NOTE_images_count - 1)) & ".dnr")
                                                    fs.Write(READER_get_single_string(sReader.ReadSubtree, "image"))
                                                End Using
                                            End If
                                        End If
                                    End If
                                End If
                            Loop
                            sReader.Close()
                        ElseIf nodeType.Equals("group") Then
                            ' 문제 로드 시작
                            Dim groupType As String = ""
                            ' This placeholder stays as the list text when the group has no
                            ' question text.
                            Dim groupText As String = "(내용 없음)"
                            Dim sReader As XmlReader = Reader2.ReadSubtree
                            Dim groupData As StringBuilder = New StringBuilder
                            Dim xmlWR As XmlWriterSettings = New XmlWriterSettings
                            xmlWR.Indent = False
                            xmlWR.OmitXmlDeclaration = True
                            ' The group subtree is rewritten without indentation or declaration,
                            ' giving the same single-line XML form that btnAdd_Click stores in
                            ' Tag.
                            Using writer As XmlWriter = XmlWriter.Create(groupData, xmlWR)
                                ' lastPoint is a stack of the open element names, with xLP as its
                                ' depth; it holds up to 51 names.
                                Dim lastPoint(50) As String
                                Dim xLP As Integer = 0
                                Do While (sReader.Read)
                                    Select Case sReader.NodeType
                                        Case XmlNodeType.Element
                                            writer.WriteStartElement(sReader.Name)
                                            If sReader.Name = "group" Then groupType = sReader.GetAttribute("type")
                                            If sReader.HasAttributes Then
                                                While sReader.MoveToNextAttribute
                                                    writer.WriteAttributeString(sReader.Name, sReader.Value)
                                                End While
                                                sReader.MoveToElement()
                                            End If
                                            lastPoint(xLP) = sReader.Name
                                            xLP += 1
                                            ' An empty element (<text />) has no EndElement, so it is
                                            ' closed and popped here.
                                            If sReader.IsEmptyElement Then
                                                writer.WriteFullEndElement()
                                                xLP -= 1
                                            End If
                                        Case XmlNodeType.Text
                                            writer.WriteString(sReader.Value)
                                            ' Question text is recognized by the two innermost
                                            ' open elements. For group/question/text, xLP is 3,
                                            ' lastPoint(2) is "text" and lastPoint(1) is
                                            ' "question". Answer and description texts do not
                                            ' match this test.
                                            If xLP > 2 AndAlso lastPoint(xLP - 1) = "text" AndAlso lastPoint(xLP - 2) = "question" Then groupText = sReader.Value
                                        Case XmlNodeType.XmlDeclaration, XmlNodeType.ProcessingInstruction
                                        Case XmlNodeType.Comment
                                            writer.WriteComment(sReader.Value)
                                        Case XmlNodeType.EndElement
                                            writer.WriteFullEndElement()
                                            xLP -= 1
                                    End Select
                                Loop
                            End Using
                            ' 병합 (혹은 객관식/주관식)
                            If testType = "mix" Then
                                ' Mix notes get icon 0 for a multiple group and icon 1 for any
                                ' other stated type.
                                If groupType <> "" Then
                                    If groupType = "multiple" Then
                                        lstQuestion.Items.Add(groupText, 0)
                                    Else
                                        lstQuestion.Items.Add(groupText, 1)
                                    End If
                                Else
                                    ' A group without a type is subjective, as the question editor
                                    ' reads it.
                                    lstQuestion.Items.Add(groupText, 1)
                                End If
                            Else
                                lstQuestion.Items.Add(groupText)
                            End If
                            ' Tag keeps the whole group XML, the same form btnAdd_Click writes, so
                            ' the group can be edited later.
                            lstQuestion.Items.Item(lstQuestion.Items.Count - 1).Tag = groupData.ToString
                            sReader.Close()
                            ' 문제 로드 끝
                        End If
                End Select
            Loop
            Reader2.Close()
            lstQuestion.Refresh()
        End If

        ' Card notes hide answer adding and the type toggles, and force a default answer list. The
        ' mode tags are set so btnAdd_Click writes one plain item per group.
        If testType = "card" Then
            labType.Text = "CARD"
            btnAddAnswer.Visible = False
            panAnswer_Toggles.Visible = False
            listAnswers.ChangeType("default")
            btnToMultiple.Tag = 0
            btnToSubjective.Tag = 1
        ElseIf testType = "mix" Then
            labType.Text = "MIX"
            panAnswer_Toggles.Visible = True
        End If

        ' The load resets isModified, so opening a note does not count as a change.
        isModified = False

        ' Only compressed notes created the temporary script, so only they delete it.
        If isZipped Then Kill(tempFile)
        hideLoading()

    End Sub

    ''' <summary>
    ''' Resolves the folder and the target to full paths and checks that the target starts with the
    ''' folder plus a separator, ignoring case. With dirResource C:\r, "a.dnr" gives C:\r\a.dnr and
    ''' True, while "..\a.dnr" gives C:\a.dnr and False. The trailing separator keeps a sibling
    ''' folder such as C:\r2 from matching.
    ''' </summary>
    Private Function IsInResourceFolder(ByVal fileName As String) As Boolean
        Dim baseFull As String = Path.GetFullPath(dirResource & "\")
        Dim targetFull As String = Path.GetFullPath(dirResource & "\" & fileName)
        Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
