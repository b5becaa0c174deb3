Imports System.Reflection

''' <summary>
''' The editor (frmEditNote) builds, saves and opens notes with their pictures (.dnt, .dnz).
''' </summary>
Public Class NoteFilesTest
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "notefiles-" & Guid.NewGuid.ToString("N"))).FullName
    Private ReadOnly pic As New Bitmap(8, 6)

    Public Sub New()
        Directory.CreateDirectory(dirResource)
        Using g As Graphics = Graphics.FromImage(pic)
            g.Clear(Color.Red)
        End Using
    End Sub

    ''' <summary>An editor opened as the main window opens it for a new note of the type.</summary>
    Private Function NewEditor(ByVal type As String) As frmEditNote
        Dim ed As frmEditNote = MyProject.Forms.frmEditNote
        ed.newMode = True
        ed.testType = type
        ed.Show()
        ed.load_this_note()
        Return ed
    End Function

    ''' <summary>An editor opened as the main window opens it for an existing note file.</summary>
    Private Function OpenEditor(ByVal file As String) As frmEditNote
        Dim ed As frmEditNote = MyProject.Forms.frmEditNote
        ed.notePath = file
        ed.newMode = False
        ed.Show()
        ed.load_this_note()
        Return ed
    End Function

    ''' <summary>
    ''' Drops the picture file (or another file) on the question side (or side), as from a file
    ''' manager (file dialogs can only be cancelled, and Mono's clipboard gives no image back).
    ''' </summary>
    Private Sub DropPicture(ByVal ed As frmEditNote, Optional ByVal file As String = Nothing, Optional ByVal side As String = "panQuestion")
        If file Is Nothing Then file = Path.Combine(dir, "pic.png")
        If Not IO.File.Exists(file) Then pic.Save(file)
        Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(frmEditNote).GetMethod(side & "_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ed, New Object() {Nothing, drop})
    End Sub

    ''' <summary>Adds a question with one answer and the dropped picture.</summary>
    Private Sub AddCard(ByVal ed As frmEditNote, ByVal question As String, ByVal answer As String)
        ed.txtQuestion.Text = question
        ed.listAnswers.ItemSetString(0, answer)
        DropPicture(ed)
        ed.btnAdd.PerformClick()
    End Sub

    Private Sub AssertIsPic(ByVal img As Image)
        Assert.NotNull(img)
        Assert.Equal(pic.Size, img.Size)
        Assert.Equal(Color.Red.ToArgb, DirectCast(img, Bitmap).GetPixel(3, 3).ToArgb)
    End Sub

    <Fact>
    Public Sub EditorAddsQuestionWithPictureAndRefusesEmptyFields()
        AnswerMessages(DialogResult.OK)
        Dim ed As frmEditNote = NewEditor("mix")
        ed.chkAutoQuestionaire.Checked = False
        ed.btnAdd.PerformClick()
        Assert.StartsWith("문제를 입력해 주세요.", Messages.Last)

        ed.txtQuestion.Text = "수도는?"
        ed.btnToMultiple.PerformClick()
        ed.listAnswers.ItemSetString(0, "서울")
        ed.btnAddAnswer.PerformClick()
        ed.listAnswers.ItemSetString(1, "부산")
        ed.btnAdd.PerformClick()
        Assert.Equal("최소 한 개 이상의 답이 선택되어야 합니다.", Messages.Last)

        DirectCast(ed.listAnswers.flpListBox.Controls(0), ctrlMultiAnswersItem).chkRight.Checked = True
        DropPicture(ed)
        ' a dropped file that is no picture is refused on either side, and the picture stays
        Dim text As String = Path.Combine(dir, "note.txt")
        IO.File.WriteAllText(text, "글")
        DropPicture(ed, text)
        DropPicture(ed, text, "panAnswer")
        Assert.Equal({"올바르지 않은 그림 파일입니다.", "올바르지 않은 그림 파일입니다."}, Messages.Skip(Messages.Count - 2))
        AssertIsPic(ed.picQuestion.Image)
        ed.btnAdd.PerformClick()
        Assert.Equal(1, ed.lstQuestion.Items.Count)
        Assert.Equal("", ed.txtQuestion.Text)

        ed.lstQuestion.Items(0).Selected = True
        Assert.True(WaitFor(Function() ed.txtQuestion.Text = "수도는?"))
        AssertIsPic(ed.picQuestion.Image)
        Assert.True(ed.listAnswers.ItemCheckedAt(0))
        Assert.False(ed.listAnswers.ItemCheckedAt(1))
        Assert.Equal("부산", ed.listAnswers.ItemAt(1))

        ' an answer row's delete button removes that row, after another row was removed
        Dim pressDelete = Sub(i As Integer) DirectCast(ed.listAnswers.flpListBox.Controls(i), ctrlMultiAnswersItem).btnDeleteAnswer.PerformClick()
        ed.btnAddAnswer.PerformClick()
        ed.listAnswers.ItemSetString(2, "대구")
        pressDelete(1)
        ed.btnAddAnswer.PerformClick()
        pressDelete(2)
        Assert.Equal({"서울", "대구"}, {ed.listAnswers.ItemAt(0), ed.listAnswers.ItemAt(1)})

        ' deleting (answered No) leaves edit mode, so the next question is added
        ed.lstQuestion.Items(0).Checked = True
        ed.btnDelete.PerformClick()
        ed.txtQuestion.Text = "항구는?"
        ed.listAnswers.ItemSetString(0, "부산")
        DirectCast(ed.listAnswers.flpListBox.Controls(0), ctrlMultiAnswersItem).chkRight.Checked = True
        ed.btnAdd.PerformClick()
        Assert.Equal({"수도는?", "항구는?"}, ed.lstQuestion.Items.Cast(Of ListViewItem).Select(Function(q) q.Text))
    End Sub

    <Fact>
    Public Sub EditorSavesWithoutUnusedPicturesAndClosesToMainWindow()
        AnswerMessages(DialogResult.Yes)
        Dim ed As frmEditNote = NewEditor("card")
        ed.txtTitle.Text = "단어"
        AddCard(ed, "apple", "사과")
        AddCard(ed, "pear", "배")
        ed.lstQuestion.Items(1).Checked = True
        ed.btnDelete.PerformClick()
        ' closing with "save" and a cancelled save dialog keeps the new note open
        ed.btnClose.PerformClick()
        Assert.True(ed.Visible)
        ' the file the save dialog would give
        Dim file As String = Path.Combine(dir, "words.dnt")
        ed.newMode = False
        ed.notePath = file
        ed.txtTitle.Text = "단어장"
        ed.btnClose.PerformClick()

        Assert.True(MyProject.Forms.frmmain.Visible)
        Assert.False(Application.OpenForms.OfType(Of frmEditNote).Any)
        Dim xml As New Xml.XmlDocument
        xml.Load(file)
        Assert.Equal("단어장", xml.SelectSingleNode("/dreamnote/title").InnerText)
        ' 1.0 layout: <image tag="T">D</image>, D = Zip(ToBase64String(image)); only the kept question's picture
        Dim images As Xml.XmlNodeList = xml.SelectNodes("/dreamnote/resources/image")
        Assert.Equal(1, images.Count)
        Assert.Equal(xml.SelectSingleNode("/dreamnote/group/question/image-tag").InnerText, images(0).Attributes("tag").Value)
        AssertIsPic(Image.FromStream(New MemoryStream(Convert.FromBase64String(UnZip(images(0).InnerText)))))
    End Sub

    <Fact>
    Public Sub EditorOpensOldNoteWithItsPictureAndRefusesOtherFiles()
        AnswerMessages(DialogResult.OK)
        Dim other As String = Path.Combine(dir, "note.txt")
        IO.File.WriteAllText(other, "<dreamnote/>")
        Dim ed As frmEditNote = OpenEditor(other)
        Assert.StartsWith("올바르지 않은 파일입니다.", Messages.Last)
        Assert.Equal(0, ed.lstQuestion.Items.Count)

        ' 0.1 layout: <image><tag>T</tag><data>D</data></image>
        Dim old As String = Path.Combine(dir, "old.dnt")
        IO.File.WriteAllText(old, "<dreamnote><scriptver>0.1</scriptver><type>mix</type><author>가</author><title>옛 노트</title>" &
            "<resources><image><tag>imgold</tag><data>" & Zip(ToBase64String(pic)) & "</data></image></resources>" &
            "<group type=""blank""><question><text>옛 문제</text><image-tag>imgold</image-tag></question>" &
            "<answer><item><text>답</text></item><description><text></text></description></answer></group></dreamnote>")
        ed = OpenEditor(old)
        Assert.StartsWith("노트 스크립트 버전이 현재 프로그램의 스크립트 버전보다 낮습니다.", Messages.Last)
        Assert.Equal("옛 노트", ed.txtTitle.Text)
        ed.lstQuestion.Items(0).Selected = True
        Assert.True(WaitFor(Function() ed.txtQuestion.Text = "옛 문제"))
        AssertIsPic(ed.picQuestion.Image)
    End Sub

    <Fact>
    Public Sub NoteRoundTripsAsDntAndDnzWithItsPicture()
        AnswerMessages(DialogResult.No)
        Dim ed As frmEditNote = NewEditor("card")
        ed.txtTitle.Text = "왕복"
        AddCard(ed, "apple", "사과")
        Dim dnt As String = Path.Combine(dir, "trip.dnt")
        ed.newMode = False
        ed.notePath = dnt
        ed.btnSave.PerformClick()
        ed.chkCompress.Checked = True
        ed.btnSave.PerformClick()
        Assert.Equal("압축되는 노트 파일의 확장자는 dnz로 새로 저장됩니다.", Messages(Messages.Count - 2))
        ed.btnClose.PerformClick()

        For Each file As String In {dnt, Path.ChangeExtension(dnt, ".dnz")}
            For Each f As String In Directory.GetFiles(dirResource)
                IO.File.Delete(f)
            Next
            ed = OpenEditor(file)
            Assert.Equal("왕복", ed.txtTitle.Text)
            ed.lstQuestion.Items(0).Selected = True
            Assert.True(WaitFor(Function() ed.txtQuestion.Text = "apple"))
            Assert.Equal("사과", ed.listAnswers.ItemAt(0))
            AssertIsPic(ed.picQuestion.Image)
            ed.btnClose.PerformClick()
        Next
    End Sub

End Class
