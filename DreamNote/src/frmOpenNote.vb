' Gathers note script files into a list, then starts a test from them or uploads them to a cloud
' service shown in an embedded browser. A file can come from the open dialog, drag-drop, the
' command line or a cloud download; each one goes through setNoteInfo, which reads the script's
' header and adds one list row. Later methods read that row's subitem columns by index. Starting a
' test checks the mix of note types and the timer settings. doIntegration then re-reads every
' listed file, writes image resources into dirResource, fills the shared NOTE_* arrays and shows
' frmTest. Every close goes through FormClosing and closeProcedure, which bring the main form back
' unless a test is being launched.
Imports System.Xml
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.IO
Imports System.Text
Imports System.Web
Public Class frmOpenNote
    Inherits System.Windows.Forms.Form
    Private openHashCount As Integer = 0

    Private Declare Function InternetSetCookie Lib "wininet.dll" Alias "InternetSetCookieA" (ByVal lpszUrlName As String, ByVal lpszCookieName As String, ByVal lpszCookieData As String) As Boolean

    Public Sub New()
        InitializeComponent()
        ' frmOpenNote_Load has no Handles clause, so this line is what makes it run; without it
        ' there would be no tooltips, no default choice count and no startup cloud or command-line
        ' actions.
        AddHandler Me.Load, AddressOf frmOpenNote_Load
    End Sub

    Private Sub frmOpenNote_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        SetToolTips()
        ' btnCardMultiple turns the choice count into SelectedIndex + 2, so index 2 starts the
        ' form at four choices.
        cboMultipleNumber.SelectedIndex = 2
        ' isCloud is public and is set by the caller before Load runs; when set, the shared cloud
        ' list opens as soon as the form appears.
        If isCloud Then btnSharedCloud.PerformClick()
        ' Files passed on the command line are added to the list once the form has loaded.
        If thisCommandItemsCount > 0 Then openNoteFileByCommandLines()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' WParam of a key message holds the virtual-key code, so the match ignores modifiers;
        ' Shift+Enter also counts as Enter here.
        If msg.WParam.ToInt32 = CInt(Keys.Enter) Then
            If panQuestion.Visible = True Then
                ' Yes starts the multiple-choice test, No starts the subjective one, and Cancel
                ' does nothing, though the key is still consumed.
                If btnCardMultiple.Enabled = True Then
                    Dim ask4 As MsgBoxResult = MsgBox("객관식으로 테스트 [예]" & vbNewLine & "주관식으로 테스트 [아니오]", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "테스트 유형")
                    If ask4 = MsgBoxResult.Yes Then
                        btnCardMultiple.PerformClick()
                    ElseIf ask4 = MsgBoxResult.No Then
                        btnCardSubjective.PerformClick()
                    End If

                Else
                    ' When multiple choice is disabled (two or fewer items), Enter goes straight
                    ' to the subjective test without asking.
                    btnCardSubjective.PerformClick()
                End If
            Else
                ' Outside the question panel, Enter acts as the Start button.
                btnStart.PerformClick()
            End If
            ' Returning True marks the key as handled, so the focused control never receives the
            ' Enter.
            Return True
        ElseIf msg.WParam.ToInt32 = CInt(Keys.Escape) AndAlso (panQuestion.Visible Or panUpload.Visible) Then
            panQuestion.Visible = False
            ' Only the upload panel moved the form right, so only its closing moves it back.
            If panUpload.Visible Then Me.Left -= 92
            panUpload.Visible = False
            ' 900 is the full width; the upload panel narrows the form to 716.
            Me.Width = 900
            Me.Invalidate()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function
#Region "전체화면 및 크기조절"
    Private Sub MoveForm()
        ReleaseCapture()
        ' Mouse capture is released first so Windows drags the borderless window as if its
        ' caption were pressed.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0&)
    End Sub
    ''' <summary>
    ''' Maps a resize direction to the matching non-client hit-test code and hands the drag to
    ''' Windows in the same way MoveForm does. ht stays -1 for a value with no case, and then no
    ''' message is sent.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As DreamNote.ResizeDirection)
        Dim ht As Integer = -1
        Select Case direction
            Case Is = DreamNote.ResizeDirection.TopLeftDiagonal
                ht = HitTest.HTTOPLEFT
            Case Is = DreamNote.ResizeDirection.Top
                ht = HitTest.HTTOP
            Case Is = DreamNote.ResizeDirection.TopRightDiagonal
                ht = HitTest.HTTOPRIGHT
            Case Is = DreamNote.ResizeDirection.Right
                ht = HitTest.HTRIGHT
            Case Is = DreamNote.ResizeDirection.BottomRightDiagonal
                ht = HitTest.HTBOTTOMRIGHT
            Case Is = DreamNote.ResizeDirection.Bottom
                ht = HitTest.HTBOTTOM
            Case Is = DreamNote.ResizeDirection.BottomLeftDiagonal
                ht = HitTest.HTBOTTOMLEFT
            Case Is = DreamNote.ResizeDirection.Left
                ht = HitTest.HTLEFT
        End Select
        If Not ht = -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, ht, 0&)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' closeConfirm lets FormClosing pass once it is True; closeForTest stops closeProcedure from
    ''' showing the main form; testType holds the type of the last note read by setNoteInfo.
    ''' </summary>
    Public closeConfirm As Boolean
    Public closeForTest As Boolean
    Public testType As String
    Private formRegion As Rectangle
    ''' <summary>
    ''' FormClosing cancels the first close and calls this method. It sets closeConfirm, so the
    ''' Close at the end goes through, and it shows frmmain first unless a test is taking over.
    ''' </summary>
    Private Sub closeProcedure()
        closeConfirm = True
        If closeForTest = False Then
            frmmain.Show()
        End If
        Me.Close()
    End Sub
#Region "panTitle 메뉴열기"
    Private Sub panTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub
#End Region
#Region "로딩 패널 보여주기"
    ''' <summary>
    ''' Centres the loading panel only when it is hidden, so repeated calls just update the text.
    ''' For example, a 900-wide form and a 300-wide panel give Left = 300.
    ''' </summary>
    Private Sub showLoading(ByVal text As String)
        Me.Cursor = Cursors.WaitCursor
        labLoading.Text = text
        If panLoading.Visible = False Then
            panLoading.Left = CInt(Me.Width / 2 - panLoading.Width / 2)
            panLoading.Top = CInt(Me.Height / 2 - panLoading.Height / 2)
            panLoading.Visible = True
            ' DoEvents lets the panel paint before the long work that follows runs on the UI
            ' thread.
            Application.DoEvents()
        End If
    End Sub
#End Region
#Region "로딩 패널 숨기기"
    ''' <summary>
    ''' Restores the cursor and hides the panel; DoEvents repaints the area under it at once.
    ''' </summary>
    Private Sub hideLoading()
        Me.Cursor = Cursors.Default
        panLoading.Visible = False
        Application.DoEvents()
    End Sub
#End Region
#Region "창 닫기"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' This Close is cancelled and rerouted through closeProcedure by FormClosing.
        Me.Close()
    End Sub
#End Region
#Region "창 최소화"
    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Windows의 Drop Shadow 기능 추가
            Const CS_DROPSHADOW As Integer = &H20000
            ' The drop shadow is requested only where the OS reports support for it; the class
            ' style is added to the base parameters rather than replacing them.
            Dim cp As CreateParams = MyBase.CreateParams
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            End If
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Adds each command-line path through setNoteInfo, with one loading panel around the whole
    ''' batch.
    ''' </summary>
    Public Sub openNoteFileByCommandLines()
        showLoading("파일 여는 중...")
        Application.DoEvents()
        For i = 0 To thisCommandItemsCount - 1
            Call setNoteInfo(thisCommandItems(i))
        Next
        Call hideLoading()
    End Sub
    ''' <summary>
    ''' Each selected file becomes one list row through setNoteInfo; the loading panel is shown once
    ''' for the batch, not once per file.
    ''' </summary>
    Private Sub btnOpenNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenNote.Click
        Dim ofn As OpenFileDialog = New OpenFileDialog
        With ofn
            .Filter = "DreamNote Script(*.dnt, *.dnz)|*.dnt;*.dnz"
            .Multiselect = True
            .Title = "노트 열기"
            .FileName = ""
            .ShowDialog()
            If .FileNames.Length > 0 And .FileNames(0) <> "" Then
                showLoading("파일 여는 중...")
                Application.DoEvents()
                For Each filePath As String In .FileNames
                    Call setNoteInfo(filePath)
                Next
                Call hideLoading()
            End If
            .Dispose()
            ofn = Nothing
        End With
    End Sub

#Region "노트 정보 추가"
    ''' <summary>
    ''' Reads one script's header and appends a row with these columns: text = title, 1 = group
    ''' count, 2 = author, 3 = type, 4 = path, 5 = script version. btnStart, btnCardMultiple,
    ''' doIntegration and btnUpload read these indices, so the order must not change.
    ''' </summary>
    Public Sub setNoteInfo(ByVal notePath As String)
        Dim isZipfile As Boolean = False
        Dim xmlMess As XmlReader
        Dim xsets As XmlReaderSettings

        xsets = New XmlReaderSettings
        With xsets
            .IgnoreComments = True
            .IgnoreWhitespace = True
        End With
        Dim noteZipFile As String = ""
        ' The extension test is case-sensitive, so a name ending in ".DNZ" falls through to the
        ' error message.
        If System.IO.Path.GetExtension(notePath) = ".dnz" Then
            isZipfile = True
            Call showLoading("압축 해제중...")
            Application.DoEvents()
            DecompressFile(notePath)
            ' After DecompressFile, the script is read from _notescript.mdt in the archive's own
            ' folder.
            noteZipFile = System.IO.Path.GetDirectoryName(notePath) & "\" & "_notescript.mdt"
            xmlMess = XmlReader.Create(noteZipFile, xsets)
            Call hideLoading()
        ElseIf System.IO.Path.GetExtension(notePath) = ".dnt" Then
            xmlMess = XmlReader.Create(notePath, xsets)
        Else
            MsgBox("올바르지 않은 파일입니다." & vbNewLine & _
            "DNT(DreamNote Text Script) 혹은 DNZ(DreamNote Zipped Script) 파일을 선택해 주세요.", MsgBoxStyle.Critical, "열기 오류")
            Exit Sub
        End If

        Dim noteAuthor As String = "", noteTitle As String = "", noteTestType As String = ""
        Dim noteScriptVersion As String = "", nodeCount As Integer = 0, nodeName As String = ""


        ' Skips the declaration so the loop starts at the root element.
        xmlMess.MoveToContent()
        Dim groupcount As Integer = 0
        ' nodeName remembers the last opened element, and each text node is credited to it. If
        ' several elements share a name, the last text wins; "title" inside a group, for example,
        ' would replace the header title.
        While xmlMess.Read()
            Application.DoEvents()
            Select Case xmlMess.NodeType
                Case XmlNodeType.Element
                    nodeName = xmlMess.Name
                    ' Each group start tag counts once; this count is the item count that btnStart
                    ' limits to 250.
                    If nodeName = "group" Then groupcount += 1
                Case XmlNodeType.Text
                    Select Case nodeName
                        Case "author"
                            noteAuthor = xmlMess.Value
                        Case "scriptver"
                            noteScriptVersion = xmlMess.Value
                        Case "title"
                            noteTitle = xmlMess.Value
                            If noteTitle = "" Then noteTitle = "제목 없음"
                        Case "type"
                            noteTestType = xmlMess.Value
                    End Select
            End Select
        End While
        ' Each added subitem lands at the next column index, so the Add calls below must stay in
        ' this order.
        lvlist.Items.Add(noteTitle)
        lvlist.Items(lvlist.Items.Count - 1).SubItems.Add(groupcount)
        lvlist.Items(lvlist.Items.Count - 1).SubItems.Add(noteAuthor)
        lvlist.Items(lvlist.Items.Count - 1).SubItems.Add(noteTestType)
        testType = noteTestType
        ' card notes get image 0 and mix notes image 1; any other type keeps the default image.
        If testType = "card" Then
            lvlist.Items(lvlist.Items.Count - 1).ImageIndex = 0
        ElseIf testType = "mix" Then
            lvlist.Items(lvlist.Items.Count - 1).ImageIndex = 1
        End If
        lvlist.Items(lvlist.Items.Count - 1).SubItems.Add(notePath)
        lvlist.Items(lvlist.Items.Count - 1).ToolTipText = notePath
        lvlist.Items(lvlist.Items.Count - 1).SubItems.Add(noteScriptVersion)
        ' The reader is closed before Kill, because an open reader still holds the extracted file.
        xmlMess.Close()

        If isZipfile Then Kill(noteZipFile)
    End Sub
#End Region
#Region "선택된 노트 리스트에서 제거"
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        If lvlist.CheckedItems.Count <= 0 Then
            Exit Sub
        End If
        ' Only checked rows are removed; rows that are selected but not checked stay.
        If MsgBox("정말로 선택된 " & lvlist.CheckedItems.Count & "개의 노트를 목록에서 제거 하시겠습니까?", vbQuestion + vbYesNo, "노트 제거") = MsgBoxResult.Yes Then
            ' Walking backwards means each RemoveAt shifts only rows already visited.
            For i = lvlist.Items.Count - 1 To 0 Step -1
                If lvlist.Items(i).Checked = True Then
                    lvlist.Items.RemoveAt(i)
                End If
            Next
        End If
        lvlist.SelectedItems.Clear()
    End Sub
#End Region
#Region "시작버튼"
    '시작 버튼을 클릭하면 
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If lvlist.Items.Count <= 0 Then
            MsgBox("노트를 하나 이상 열어주세요.", MsgBoxStyle.Exclamation, "노트 시작")
        Else
            ' sTotal counts card notes and cTotal counts notes of every other type; mTotal adds up
            ' group counts from column 1.
            Dim sTotal As Integer = 0, cTotal As Integer = 0, mTotal As Integer = 0
            For i = 0 To lvlist.Items.Count - 1
                If lvlist.Items(i).SubItems(3).Text = "card" Then
                    sTotal += 1
                Else
                    cTotal += 1
                End If
                mTotal += Int(lvlist.Items(i).SubItems(1).Text)
            Next
            ' 250 is the most items allowed in one test, counted across all listed notes.
            If mTotal > 250 Then
                MsgBox("한 번에 최대 " & 250 & "개의 항목을 테스트 할 수 있습니다.", MsgBoxStyle.Exclamation, "노트 정리 필요")
                Exit Sub
            End If
            If chkUseTimer.Checked = True Then
                NOTE_usetimer = True
                If rdoTimerAll.Checked = True Then
                    NOTE_usetimer_alltest = True
                    ' OrElse skips the Int calls when the text is not numeric. Int truncates, so
                    ' "1.9" passes as 1.
                    If Not IsNumeric(txtTimerAll.Text) OrElse (Int(txtTimerAll.Text) < 1 Or Int(txtTimerAll.Text) > 999) Then
                        MsgBox("전체 테스트 시간은 1~999분 까지 설정이 가능합니다.", MsgBoxStyle.Exclamation, "타이머 설정")
                        txtTimerAll.Focus()
                        Exit Sub
                    End If
                    ' Minutes become seconds: 10 gives 600.
                    NOTE_usetimer_time = Int(txtTimerAll.Text) * 60
                ElseIf rdoTimerEach.Checked = True Then
                    NOTE_usetimer_alltest = False
                    If Not IsNumeric(txtTimerEach.Text) OrElse (Int(txtTimerEach.Text) < 5 Or Int(txtTimerEach.Text) > 9999) Then
                        MsgBox("문제당 테스트 시간은 5~9999초 까지 설정이 가능합니다.", MsgBoxStyle.Exclamation, "타이머 설정")
                        txtTimerEach.Focus()
                        Exit Sub
                    End If
                    ' Seconds per question are stored plus one: 30 gives 31.
                    NOTE_usetimer_time = Int(txtTimerEach.Text) + 1

                End If
            Else
                NOTE_usetimer = False
            End If

            ' The product is non-zero only when both kinds are present, and a non-zero Integer
            ' converts to True. For example, 2 card notes and 1 mix note give 2, so the list is
            ' rejected.
            If sTotal * cTotal Then
                MsgBox("테스트는 CARD형식끼리 혹은 MIX형식과 같이 단일 형식으로 통일하여야 합니다.", MsgBoxStyle.Exclamation, "노트 정리 필요")
            Else

                If sTotal > 0 Then
                    '카드 테스트
                    cboMultipleNumber.Enabled = True
                    btnCardMultiple.Enabled = True
                    ' Multiple choice needs at least three items. With 3 or 4 items the choice
                    ' index becomes mTotal - 2, which gives exactly mTotal choices (3 items give
                    ' index 1 and three choices). With 5 or more the current selection stays.
                    If mTotal <= 2 Then
                        cboMultipleNumber.Enabled = False
                        btnCardMultiple.Enabled = False
                    Else
                        If mTotal < 5 Then
                            cboMultipleNumber.SelectedIndex = mTotal - 2
                        End If
                    End If
                    ' NOTE_type is set here before the panel opens; the card buttons that later
                    ' call doIntegration do not set it.
                    NOTE_type = "card"
                    ' Docks the question panel to the bottom edge of the form.
                    panQuestion.Top = Me.Height - panQuestion.Height
                    panQuestion.Visible = True
                Else
                    ' A failed check has already closed the form, so nothing more may run.
                    If Not confirmInstance() Then
                        Exit Sub
                    End If
                    NET_setinfo("request=stat_count_test_mix")
                    NOTE_type = "mix"
                    doIntegration()
                End If
            End If
        End If
    End Sub

    
#End Region
#Region "노트 통합 및 압축해제"
    ''' <summary>
    ''' Rebuilds the shared test data from every listed file: it resets the counters, empties
    ''' dirResource, reads each script twice, writes images, serialises each group, fills NOTE_order
    ''' and hands over to frmTest.
    ''' </summary>
    Private Sub doIntegration()
        Dim isZipfile As Boolean = False
        Dim noteZipFile As String = ""
        showLoading("준비 중...")
        Application.DoEvents()

        ' These counters index the shared arrays, so they must be zero before any file is read.
        NOTE_images_count = 0
        NOTE_list_count = 0
        NOTE_card_answers_count = 0

        '혹시 남아 있을 사진 찌꺼기들 청소
        For Each foundFile In Directory.GetFiles(dirResource)
            File.Delete(foundFile)
        Next

        '가져와서 시작
        Dim xmlMess As XmlReader
        Dim xmlInfo As XmlReader
        Dim xsets As XmlReaderSettings

        For z = 0 To lvlist.Items.Count - 1
            ' The path comes from column 4, which setNoteInfo filled in.
            Dim filePath As String = lvlist.Items(z).SubItems(4).Text
            ' A listed file that no longer exists is skipped without a message.
            If File.Exists(filePath) Then
                xsets = New XmlReaderSettings
                With xsets
                    .IgnoreComments = True
                    .IgnoreWhitespace = True
                End With
                If System.IO.Path.GetExtension(filePath) = ".dnz" Then
                    ' isZipfile and noteZipFile are shared by every pass of this loop, which is
                    ' why isZipfile is reset after each file.
                    isZipfile = True
                    Call showLoading("압축 해제중...")
                    Application.DoEvents()
                    DecompressFile(filePath)
                    noteZipFile = System.IO.Path.GetDirectoryName(filePath) & "\" & "_notescript.mdt"
                    xmlMess = XmlReader.Create(noteZipFile, xsets)
                    ' Two readers open the same script. xmlInfo reads the header first, so title,
                    ' author, version and type are known before any group is written with them as
                    ' attributes.
                    xmlInfo = XmlReader.Create(noteZipFile, xsets)
                    Call hideLoading()
                ElseIf System.IO.Path.GetExtension(filePath) = ".dnt" Then
                    xmlMess = XmlReader.Create(filePath, xsets)
                    xmlInfo = XmlReader.Create(filePath, xsets)
                Else
                    MsgBox("올바르지 않은 파일입니다." & vbNewLine & _
                    "DNT(DreamNote Text Script) 혹은 DNZ(DreamNote Zipped Script) 파일을 선택해 주세요.", MsgBoxStyle.Critical, "열기 오류")
                    Exit Sub
                End If
                Dim noteAuthor As String = "", noteTitle As String = "", noteTestType As String = ""
                Dim noteScriptVersion As String = "", nodeName As String = ""


                ' This pass matches setNoteInfo except that it does not count groups.
                xmlInfo.MoveToContent()
                Dim groupcount As Integer = 0
                While xmlInfo.Read()
                    Application.DoEvents()
                    Select Case xmlInfo.NodeType
                        Case XmlNodeType.Element
                            nodeName = xmlInfo.Name

                        Case XmlNodeType.Text
                            Select Case nodeName
                                Case "author"
                                    noteAuthor = xmlInfo.Value
                                Case "scriptver"
                                    noteScriptVersion = xmlInfo.Value
                                Case "title"
                                    noteTitle = xmlInfo.Value
                                    If noteTitle = "" Then noteTitle = "제목 없음"
                                Case "type"
                                    noteTestType = xmlInfo.Value
                            End Select
                    End Select
                End While
                xmlInfo.Close()
                xmlMess.MoveToContent()

                While xmlMess.Read()
                    Application.DoEvents()
                    Select Case xmlMess.NodeType
                        Case XmlNodeType.Element
                            nodeName = xmlMess.Name
                            ' A resources element is read through its own subtree reader. When
                            ' that reader closes, xmlMess is left at the end of the element and
                            ' carries on with the nodes that follow.
                            If nodeName.Equals("resources") Then
                                Dim xmlResource As XmlReader
                                xmlResource = xmlMess.ReadSubtree()
                                xmlResource.MoveToElement()
                                While xmlResource.Read()
                                    Application.DoEvents()
                                    If xmlResource.NodeType = XmlNodeType.Element AndAlso xmlResource.Name = "image" Then
                                        ' The count goes up for every image, whatever its format,
                                        ' so NOTE_images_count - 1 is this image's slot in
                                        ' NOTE_images_tag.
                                        NOTE_images_count += 1
                                        ' Val reads the leading number, so "0.1" gives 0.1 and an
                                        ' empty or missing version gives 0. In that case the
                                        ' oldest format is used, with the tag and data as child
                                        ' elements. Versions up to 1 keep the tag in an attribute.
                                        ' Images in newer versions are counted but not written
                                        ' here.
                                        If Val(noteScriptVersion) <= 0.1 Then
                                            '너무 오래전에 작성된 노트O
                                            Dim xmlImage As XmlReader = xmlResource.ReadSubtree()
                                            xmlImage.MoveToElement()
                                            Dim imageNodeName As String = ""
                                            Dim imageData As String = ""
                                            While xmlImage.Read()
                                                Select Case xmlImage.NodeType
                                                    Case XmlNodeType.Element
                                                        imageNodeName = xmlImage.Name
                                                    Case XmlNodeType.Text
                                                        If imageNodeName = "tag" Then
                                                            '이 경우엔 태그가 있다.
                                                            NOTE_images_tag(NOTE_images_count - 1) = xmlImage.Value
                                                        ElseIf imageNodeName = "data" Then
                                                            imageData = xmlImage.Value
                                                        End If
                                                End Select
                                            End While
                                            xmlImage.Close()
                                            ' The image text is written to <tag>.dnr in
                                            ' dirResource; when getResourceFilePath returns
                                            ' Nothing, the file is not written.
                                            Dim imageFilePath As String = getResourceFilePath(NOTE_images_tag(NOTE_images_count - 1))
                                            If imageFilePath IsNot Nothing Then
                                                Using xtx As New StreamWriter(imageFilePath)
                                                    xtx.Write(imageData)
                                                End Using
                                            End If
                                        ElseIf Val(noteScriptVersion) <= 1 Then
                                            '좀 오래전에 작성된 노트O
                                            If xmlResource.HasAttributes Then
                                                NOTE_images_tag(NOTE_images_count - 1) = xmlResource.GetAttribute("tag")
                                                Dim imageFilePath As String = Nothing
                                                ' An empty tag attribute leaves imageFilePath as
                                                ' Nothing, so no file is written.
                                                If Not NOTE_images_tag(NOTE_images_count - 1) = "" Then
                                                    imageFilePath = getResourceFilePath(NOTE_images_tag(NOTE_images_count - 1))
                                                End If
                                                If imageFilePath IsNot Nothing Then
                                                    Using xtx As New StreamWriter(imageFilePath)
                                                        ' The file content comes from
                                                        ' READER_get_single_string over this image element's
                                                        ' subtree.
                                                        xtx.Write(READER_get_single_string(xmlResource.ReadSubtree, "image"))
                                                    End Using
                                                End If
                                            End If
                                        End If
                                    End If
                                End While
                                xmlResource.Close()
                            ElseIf nodeName.Equals("group") Then
                                '묶음
                                Dim xmlGroup As XmlReader = xmlMess.ReadSubtree()
                                ' Each group is written out again as a compact XML string with no
                                ' declaration and no indentation, and that string becomes one
                                ' entry in NOTE_list.
                                Dim groupStr As New StringBuilder
                                Dim xws As New XmlWriterSettings
                                xws.Indent = False
                                xws.OmitXmlDeclaration = True
                                Using xtx As XmlWriter = XmlWriter.Create(groupStr, xws)
                                    ' xmlNodes is a stack of the names of open elements and cnc is
                                    ' its depth; it has room for 51 levels of nesting.
                                    Dim xmlNodes(50) As String
                                    Dim cnc As Integer = 0
                                    Dim answerToBeAdded As String = ""
                                    Dim questionToBeAdded As String = ""
                                    While xmlGroup.Read
                                        Select Case xmlGroup.NodeType
                                            Case XmlNodeType.Element
                                                ' The group start tag also gets the note's title,
                                                ' author, version and type, so every stored group
                                                ' carries its source note.
                                                xtx.WriteStartElement(xmlGroup.Name)
                                                If xmlGroup.Name = "group" Then
                                                    xtx.WriteAttributeString("note_title", noteTitle)
                                                    xtx.WriteAttributeString("note_author", noteAuthor)
                                                    xtx.WriteAttributeString("note_scriptver", noteScriptVersion)
                                                    xtx.WriteAttributeString("note_type", noteTestType)
                                                End If
                                                ' From any element, only the type and right
                                                ' attributes are copied; all other attributes are
                                                ' dropped.
                                                If xmlGroup.HasAttributes Then
                                                    If Not xmlGroup.GetAttribute("type") = "" Then
                                                        xtx.WriteAttributeString("type", xmlGroup.GetAttribute("type"))
                                                    End If
                                                    If Not xmlGroup.GetAttribute("right") = "" Then
                                                        xtx.WriteAttributeString("right", xmlGroup.GetAttribute("right"))
                                                    End If
                                                End If
                                                xmlNodes(cnc) = xmlGroup.Name
                                                cnc += 1
                                                ' An empty element (<text />) has no EndElement, so it
                                                ' is closed and popped here.
                                                If xmlGroup.IsEmptyElement Then
                                                    xtx.WriteFullEndElement()
                                                    cnc -= 1
                                                End If
                                            Case XmlNodeType.Text
                                                xtx.WriteString(xmlGroup.Value)
                                                ' Card answers are collected only for card notes,
                                                ' into NOTE_card_answers, one slot per answer text.
                                                If noteTestType = "card" Then

                                                    ' This matches text whose innermost open elements
                                                    ' are text, then item, then answer. For
                                                    ' group>answer>item>text, cnc is 4 and xmlNodes
                                                    ' holds group, answer, item, text, so the cnc > 3
                                                    ' test guarantees a parent above answer.
                                                    If cnc > 3 AndAlso
                                                            xmlNodes(cnc - 1) = "text" AndAlso
                                                            xmlNodes(cnc - 2) = "item" AndAlso
                                                            xmlNodes(cnc - 3) = "answer" Then
                                                        answerToBeAdded = xmlGroup.Value
                                                        NOTE_card_answers(NOTE_card_answers_count) = xmlGroup.Value
                                                        NOTE_card_answers_count += 1
                                                    ElseIf cnc > 3 AndAlso
                                                        xmlNodes(cnc - 1) = "text" AndAlso
                                                        xmlNodes(cnc - 2) = "item" AndAlso
                                                        xmlNodes(cnc - 3) = "question" Then
                                                        questionToBeAdded = xmlGroup.Value
                                                    End If
                                                End If
                                            ' The declaration and processing-instruction cases are
                                            ' empty, so those nodes are left out of the group
                                            ' string.
                                            Case XmlNodeType.XmlDeclaration
                                            Case XmlNodeType.ProcessingInstruction
                                            Case XmlNodeType.Comment
                                                xtx.WriteComment(xmlGroup.Value)
                                            ' Full end tags are written, and the name is popped
                                            ' from the xmlNodes stack.
                                            Case XmlNodeType.EndElement
                                                xtx.WriteFullEndElement()
                                                cnc -= 1
                                        End Select
                                    End While


                                End Using
                                ' Column 0 stores the group's position as text and column 1 its
                                ' XML.
                                NOTE_list(NOTE_list_count, 0) = CStr(NOTE_list_count)
                                NOTE_list(NOTE_list_count, 1) = groupStr.ToString
                                NOTE_list_count += 1
                                xmlGroup.Close()
                            End If
                    End Select
                End While
                xmlMess.Close()
                ' Notes may sit in different folders, so each extracted script is deleted as soon as
                ' both of its readers are closed.
                If isZipfile Then Kill(noteZipFile)
                ' Clearing the flag keeps a later .dnt file from deleting a stale path left by an
                ' earlier archive.
                isZipfile = False
            End If
        Next



        '노트 순서 초기화 및 추가
        '기본 정보는 전체 모두 보여주기로
        For i = 0 To NOTE_list_count
            ' Column 2 is set to 3 and column 3 is cleared for each group row.
            NOTE_list(i, 2) = 3
            NOTE_list(i, 3) = ""
        Next
        For i = 0 To NOTE_list_count - 1
            ' NOTE_order starts as the identity 0, 1, 2, …; the shuffle below permutes it.
            NOTE_order(i) = i
        Next

        '무작위 배열할 경우
        If chkRandomize.Checked Then
            Dim ran As New Random
            Dim foo, bar As Integer
            For fz = 0 To 1 '2번 뒤적거리면 되겠지
                For i = 0 To NOTE_list_count - 1
                    ' Next's upper bound is exclusive, so foo is a valid index. Each position
                    ' swaps with a random one, and the whole pass runs twice.
                    foo = ran.Next(0, NOTE_list_count)
                    bar = NOTE_order(foo)
                    NOTE_order(foo) = NOTE_order(i)
                    NOTE_order(i) = bar
                Next
            Next
        End If
        Call hideLoading()
        ' If a test form is already open, it is told to close and this form stays open. Otherwise
        ' closeForTest stops closeProcedure from showing frmmain when this form closes.
        If Enumerable.Any(Enumerable.OfType(Of frmTest)(Application.OpenForms)) Then
            frmTest.closeConfirm = True
            frmTest.Close()
        Else
            closeForTest = True
            frmTest.Show()
            Me.Close()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Builds &lt;tag&gt;.dnr under dirResource and returns Nothing if the resolved path lies
    ''' outside that folder.
    ''' </summary>
    Private Function getResourceFilePath(ByVal tag As String) As String
        ' The base path ends with exactly one separator, so the prefix test cannot match a sibling
        ' folder that shares the name; "res\" is not a prefix of "res2\x.dnr".
        Dim baseDir As String = System.IO.Path.GetFullPath(dirResource).TrimEnd(System.IO.Path.DirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
        Dim fullPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(baseDir, tag & ".dnr"))
        ' The comparison ignores case, which matches how Windows treats path names. A tag such as
        ' "..\x" resolves outside the folder and is refused.
        If Not fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
            Return Nothing
        End If
        Return fullPath
    End Function
#Region "마우스 다운 이벤트1:caption"
    Private Sub labTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub
#End Region
#Region "드래그 드롭 - 파일"
    Private Sub lvlist_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvlist.DragDrop
        ' FileDrop data arrives as an array of full paths, and each one goes through setNoteInfo.
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        If files.Length > 0 Then
            showLoading("파일 여는 중...")
            Application.DoEvents()
            For Each filePath As String In files
                Call setNoteInfo(filePath)
            Next
            Call hideLoading()
        End If
    End Sub
    Private Sub lvlist_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvlist.DragEnter
        ' Only file drops get the Copy effect; for any other data the list is disabled until the
        ' drag leaves.
        If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
            lvlist.Enabled = True
        Else
            lvlist.Enabled = False
        End If
    End Sub
#End Region
    Private Sub btnStart_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

    End Sub

    Private Sub frmOpenNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub frmOpenNote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Once closeConfirm is set the close goes ahead; otherwise it is cancelled and rerouted so
        ' the main form can be shown first.
        If closeConfirm = True Then
            Exit Sub
        End If
        e.Cancel = True
        closeProcedure()
    End Sub
#Region "툴팁 표시"
    ''' <summary>
    ''' Each control gets its own ToolTip with a title and a body text.
    ''' </summary>
    Private Sub SetToolTips()
        SetToolTips_(btnOpenNote, "기존에 작성된 새로운 노트를 목록에 추가합니다.", "노트 찾아보기 [Alt+O]")
        SetToolTips_(btnDeleteNote, "목록에서 노트를 제거합니다.", "노트 삭제 [Alt+D]")
        SetToolTips_(btnStart, "목록에 표시된 노트를 기준으로 테스트를 시작합니다.", "노트 플레이어 시작 [Alt+S]")
        SetToolTips_(btnCardMultiple, "카드 형식의 노트를 객관식으로 테스트 합니다.", "카드 객관식 [Alt+M]")
        SetToolTips_(btnCardSubjective, "카드 형식의 노트를 단일 주관식으로 플레이 합니다.", "카드 주관식 [Alt+T]")
        SetToolTips_(cboMultipleNumber, "카드 객관식 문제에 표시될 객관식 보기의 수 입니다.", "카드 객관식")
        SetToolTips_(chkUseTimer, "테스트 진행에 시간 제한을 설정합니다.", "타이머 [Alt+C]")
        SetToolTips_(rdoTimerAll, "전체 문제에 대해서 진행할 시간 제한(분)을 설정합니다.", "전체 테스트 [Alt+A]")
        SetToolTips_(rdoTimerEach, "하나의 문제당 시간 제한(초)을 설정합니다.", "각 문제당 [Alt+E]")


        SetToolTips_(btnSharedCloud, "내가 등록되어 있는 공유 클라우드 목록을 표시합니다.", "클라우드 목록")
        SetToolTips_(btnPrivateCloud, "현재 계정만 사용 가능한 비공개 개인 클라우드를 표시합니다.", "개인 클라우드")
        SetToolTips_(btnAddCloud, "클라우드 비밀키(Key)를 통해 새 공유 클라우드를 등록합니다.", "클라우드 등록")
    End Sub
    Private Sub SetToolTips_(ByVal oX As Control, ByVal sMemo As String, ByVal sTitle As String)
        Dim toolTip1 As New ToolTip
        toolTip1.ToolTipTitle = sTitle
        ' ShowAlways shows the tip even while the form is not the active window; InitialDelay is
        ' in milliseconds.
        toolTip1.ShowAlways = True
        toolTip1.InitialDelay = 1000
        toolTip1.SetToolTip(oX, sMemo)
    End Sub
#End Region

    Private Sub lvlist_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvlist.DragLeave
        ' Undoes the disabling that DragEnter applies to non-file drags.
        lvlist.Enabled = True
    End Sub

    Private Sub lvlist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvlist.SelectedIndexChanged

    End Sub
    Private Sub btnCardSubjective_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCardSubjective.Click
        If Not confirmInstance() Then
            Exit Sub
        End If
        ' Sends the card-test request, then hides the question panel; its VisibleChanged handler
        ' unlocks the main controls before the test data is built.
        NET_setinfo("request=stat_count_test_card")
        NOTE_card_multiple = False
        panQuestion.Visible = False
        doIntegration()
    End Sub
    ''' <summary>
    ''' Shows the loading panel while modCommon.checkInstance checks the form. On failure it logs
    ''' out, brings frmmain back and closes this form, and the caller must stop when it gets False.
    ''' </summary>
    Private Function confirmInstance() As Boolean
        showLoading("사용자 확인중...")
        Application.DoEvents()
        If Not modCommon.checkInstance(Me) Then
            '로그인 정보가 다른 경우
            NET_logOut()
            frmmain.Show()
            frmmain.setBack()
            frmmain.Focus()
            Me.Close()
            Return False
        End If
        hideLoading()
        Return True
    End Function
    ''' <summary>
    ''' Sends the card-test request and sets the number of choices; it stops with a message if the
    ''' listed notes hold fewer items than choices.
    ''' </summary>
    Private Sub btnCardMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCardMultiple.Click
        If Not confirmInstance() Then
            Exit Sub
        End If
        NET_setinfo("request=stat_count_test_card")
        ' The choice count is the selected index plus 2, so index 0 means two choices.
        NOTE_card_multiple_count = cboMultipleNumber.SelectedIndex + 2
        Dim qCount As Integer = 0
        For i = 0 To lvlist.Items.Count - 1
            qCount += Int(lvlist.Items(i).SubItems(1).Text)
        Next
        ' For example, index 2 gives four choices; notes holding 3 items in all fail this check.
        If qCount < NOTE_card_multiple_count Then
            Dim strMess(4) As String
            strMess(0) = "CARD형식으로 "
            strMess(1) = NOTE_card_multiple_count
            strMess(2) = "보기 객관식 테스트를 하려면 문제 수가 "
            strMess(3) = NOTE_card_multiple_count
            strMess(4) = "개 이상이어야 합니다."
            MsgBox(String.Concat(strMess), MsgBoxStyle.Exclamation, "객관식 테스트")
            Exit Sub
        Else
            NOTE_card_multiple = True
            panQuestion.Visible = False
            doIntegration()
        End If
    End Sub


    Private Sub btnCloseCardOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub panQuestion_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub btnCloseCardOption_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseCardOption.Click
        panQuestion.Visible = False
    End Sub

    Private Sub panQuestion_Paint_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panQuestion.Paint

    End Sub

    Private Sub panQuestion_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panQuestion.VisibleChanged
        ' While the question panel is open, the list and the main buttons are locked. The choice
        ' box, the two test buttons and the panel's own close button stay usable.
        If panQuestion.Visible Then
            lvlist.Enabled = False
            btnClose.Enabled = False
            btnDeleteNote.Enabled = False
            btnOpenNote.Enabled = False
            btnStart.Enabled = False
            chkRandomize.Enabled = False
        Else
            lvlist.Enabled = True
            btnClose.Enabled = True
            btnDeleteNote.Enabled = True
            btnOpenNote.Enabled = True
            btnStart.Enabled = True
            chkRandomize.Enabled = True
        End If
    End Sub

    Private Sub btnCardSubjective_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCardSubjective.Click

    End Sub

    Private Sub btnMultipleNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub cboMultipleNumber_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboMultipleNumber.DrawItem
        ' A negative index means there is no item to draw, such as an empty box.
        If e.Index < 0 Then Exit Sub
        Dim rec As Rectangle = e.Bounds

        ' DrawItemState is a set of flags, so the Selected bit is tested with And.
        If (CInt(e.State) And DrawItemState.Selected) <> 0 Then
            e.Graphics.FillRectangle(Brushes.LightGray, rec)
        Else
            e.Graphics.FillRectangle(Brushes.White, rec)
        End If

        ' Item text is drawn 8 pixels from the left and 4 from the top of its row.
        e.Graphics.DrawString(cboMultipleNumber.Items(e.Index), cboMultipleNumber.Font, Brushes.Black, rec.X + 8, rec.Y + 4)

    End Sub

    Private Sub cboMultipleNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMultipleNumber.SelectedIndexChanged

    End Sub

    Private Sub chkUseTimer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseTimer.CheckedChanged
        ' The timer inputs are usable only while the timer box is checked; the notice appears each
        ' time the box is checked.
        If chkUseTimer.Checked Then
            rdoTimerAll.Enabled = True
            rdoTimerEach.Enabled = True
            txtTimerAll.Enabled = True
            txtTimerEach.Enabled = True

            MsgBox("테스트의 타이머는 약간의 오차가 발생할 수 있습니다.", MsgBoxStyle.Information, "안내")
        Else
            rdoTimerAll.Enabled = False
            rdoTimerEach.Enabled = False
            txtTimerAll.Enabled = False
            txtTimerEach.Enabled = False
        End If
    End Sub

    Private Sub rdoTimerAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTimerAll.CheckedChanged

    End Sub

    Private Sub rdoTimerEach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTimerEach.CheckedChanged

    End Sub

    Private Sub txtTimerAll_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTimerAll.KeyDown
        ' Typing in the total-time box selects the total-time option.
        If Not rdoTimerAll.Checked Then
            rdoTimerAll.Checked = True
            rdoTimerEach.Checked = False
        End If
    End Sub

    Private Sub txtTimerAll_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimerAll.TextChanged

    End Sub

    Private Sub txtTimerEach_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTimerEach.KeyDown
        ' Typing in the per-question box selects the per-question option.
        If Not rdoTimerEach.Checked Then
            rdoTimerEach.Checked = True
            rdoTimerEach.Checked = True
        End If
    End Sub

    Private Sub txtTimerEach_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimerEach.TextChanged

    End Sub

    Private Sub frmOpenNote_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        With Me
            ' Draws a one-pixel dim grey line along all four edges of the form.
            ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, .Width, .Height), Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid)
        End With
    End Sub

    
    Private Sub btnSharedCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSharedCloud.Click
        ' The loading panel stays up until DocumentCompleted hides it.
        showLoading("클라우드 로딩중...")
        Application.DoEvents()
        wb.Navigate("http://service.example/cloud/")
    End Sub

    ''' <summary>
    ''' isCloud is read in frmOpenNote_Load, so it must be set before the form loads.
    ''' </summary>
    Public isCloud As Boolean = False
    Private Sub wb_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted
        Call hideLoading()
    End Sub
    Private Sub wb_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wb.Navigating
        Dim openUrl As String = e.Url.AbsoluteUri
        If openUrl.StartsWith("dreamnote://cloud/openhash/") Then
            openHashCount += 1
            If openHashCount = 2 Then openHashCount = 2

            ' Substring(27) removes the 27-character openhash prefix, and the rest is split on
            ' commas into one hash per download; for example, "a1,b2" queues two downloads.
            Dim spliR() As String = Split(openUrl.Substring(27), ",")
            ' If a download window is already open, the user is asked whether to stop it;
            ' answering No leaves it running.
            If Enumerable.Any(Enumerable.OfType(Of frmCloudDownload)(Application.OpenForms)) Then
                '다운로드 확인 메세지
                If MsgBox("현재 다운로드중인 파일이 있습니다. 기존의 다운로드를 중단하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "다운로드 시작") = MsgBoxResult.Yes Then
                    frmCloudDownload.Close()
                    Application.DoEvents()
                End If
            End If

            Dim xFE As New FolderBrowserDialog
            With xFE
                .SelectedPath = ""
                .ShowNewFolderButton = True
                .ShowDialog()
                ' A blank folder choice cancels the download, but the navigation is still
                ' cancelled.
                If Not Trim(.SelectedPath) = "" Then
                    showLoading("정보 확인 중...")
                    Application.DoEvents()
                    Using fm As New frmCloudDownload
                        For i = 0 To spliR.Length - 1
                            fm.addQueue(spliR(i))
                        Next
                        fm.setPath(.SelectedPath)
                        ' The count is reset before the queue starts, so an earlier download's
                        ' saved paths are not added again.
                        queueSavedPathCount = 0
                        fm.startQueue()
                        ' An error in startQueue has already closed (and disposed) the form.
                        If Not fm.IsDisposed Then fm.ShowDialog()
                        ' The saved paths are added to the list only when the whole queue was
                        ' saved (finishedDownload sets queueSavedPathCount).
                        For i = 0 To queueSavedPathCount - 1
                            ' Each saved note is added to the list as if it had been opened by
                            ' hand.
                            setNoteInfo(queueSavedPath(i))
                        Next
                    End Using
                    Call hideLoading()
                End If
                e.Cancel = True
                .Dispose()
                xFE = Nothing
            End With
        ElseIf openUrl.StartsWith("dreamnote://cloud/upload/") Then
            ' The form is narrowed to 716 and moved right by half the 184 lost, so it stays
            ' centred; it moves only when the panel opens, and every close path reverses this.
            If Not panUpload.Visible Then Me.Left += 92
            panUpload.Visible = True
            Me.Width = 716
            Me.Invalidate()

            ' Substring(25) removes the upload prefix, leaving server/name/hash. For example,
            ' "s1/My%20Cloud/h9" gives server "s1", name "My Cloud" once URL-decoded, and hash
            ' "h9". The name is shown only in the label.
            Dim spliR() As String = Split(openUrl.Substring(25), "/")
            Dim cloudServer As String = spliR(0)
            Dim cloudName As String = spliR(1)
            Dim cloudHash As String = spliR(2)

            ' uploadCloudServer, uploadCloudHash and uploadType are shared values that the upload
            ' dialog reads when btnUpload opens it.
            uploadCloudServer = cloudServer
            uploadCloudHash = cloudHash
            labSite.Text = "업로드 위치 : 공유 클라우드" & vbNewLine & _
                HttpUtility.UrlDecode(cloudName)
            uploadType = "shared"
            e.Cancel = True
        ElseIf openUrl.StartsWith("dreamnote://cloud/privateupload/") Then
            If Not panUpload.Visible Then Me.Left += 92
            panUpload.Visible = True
            Me.Width = 716
            Me.Invalidate()

            ' Substring(32) removes the private-upload prefix; everything after it is taken as the
            ' server, and no hash is set here.
            uploadCloudServer = openUrl.Substring(32)
            labSite.Text = "업로드 위치 : 개인 클라우드"
            uploadType = "private"
            e.Cancel = True
        End If
    End Sub

    Private Sub btnCloudDropbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        wb.Navigate("http://service.example/win/cloud/dropbox_browser.php")
    End Sub

    Private Sub btnAddCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCloud.Click
        showLoading("클라우드 로딩중...")
        Application.DoEvents()
        wb.Navigate("http://service.example/cloud/addcloud.php")
    End Sub

    Private Sub btnPrivateCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrivateCloud.Click
        showLoading("클라우드 로딩중...")
        Application.DoEvents()
        wb.Navigate("http://service.example/cloud/private.php")
    End Sub

    ''' <summary>
    ''' Reverses the narrowing and shift applied when the upload panel opened.
    ''' </summary>
    Private Sub btnCloseUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseUpload.Click
        panUpload.Visible = False
        Me.Width = 900
        Me.Left -= 92
        Me.Invalidate()
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        ' An empty list is refused before any upload state is touched.
        If lvlist.Items.Count <= 0 Then
            MsgBox("업로드할 노트 파일을 먼저 열어 주세요.", MsgBoxStyle.Exclamation, "업로드 오류")
            Exit Sub
        End If
        Try
            ' Rows are copied into the shared upload queue with title, group count, type and path;
            ' the author column is not copied, and queue column 2 is not written.
            For z = 0 To lvlist.Items.Count - 1
                queueUploadList(z, 0) = lvlist.Items(z).Text
                queueUploadList(z, 1) = lvlist.Items(z).SubItems(1).Text
                queueUploadList(z, 3) = lvlist.Items(z).SubItems(3).Text
                queueUploadList(z, 4) = lvlist.Items(z).SubItems(4).Text
            Next
            ' The count is set after the rows are copied, so the dialog sees a complete queue.
            queueUploadListCount = lvlist.Items.Count

            Using frm As New frmCloudUpload
                frm.ShowDialog()
            End Using
            ' The browser page is reloaded after the modal upload dialog closes, then the upload
            ' panel is collapsed.
            wb.Refresh()
            panUpload.Visible = False
            Me.Width = 900
            Me.Left -= 92
            Me.Invalidate()
        Catch exc As Net.WebException
            MsgBox("업로드에 오류가 발생하였습니다." & vbNewLine & exc.Message, MsgBoxStyle.Critical, "업로드 오류")
        End Try
    End Sub

    Private Sub linkCloudis_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCloudis.LinkClicked
        ' Loads the cloud information page in the embedded browser.
        wb.Navigate("http://service.example/cloud/about.php")
    End Sub
End Class
