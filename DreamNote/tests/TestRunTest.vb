Imports System.Reflection

''' <summary>
''' A test from notes: frmOpenNote prepares it, frmTest asks and grades, frmReport reports.
''' </summary>
Public Class TestRunTest
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "testrun-" & Guid.NewGuid.ToString("N"))).FullName

    ''' <summary>A 1.0 note with the pictures imgA, imgB and imgC, whether its groups use them or not.</summary>
    Private Shared Function Note(ByVal type As String, ByVal ParamArray groups() As String) As String
        Dim images As String = ""
        For Each tag As String In {"imgA", "imgB", "imgC"}
            images &= "<image tag=""" & tag & """>" & Zip(ToBase64String(New Bitmap(4, 4))) & "</image>"
        Next
        Return "<dreamnote><scriptver>1.0</scriptver><type>" & type & "</type><author>박선생</author><title>과일</title>" &
            "<resources>" & images & "</resources>" & String.Join("", groups) & "</dreamnote>"
    End Function

    ''' <summary>A question with its answers; an answer starting with * is a right choice.</summary>
    Private Shared Function Group(ByVal type As String, ByVal question As String, ByVal tag As String, ByVal ParamArray answers() As String) As String
        Dim items As String = ""
        For Each a As String In answers
            items &= If(a.StartsWith("*"), "<item right=""true""><text>" & a.Substring(1), "<item><text>" & a) & "</text></item>"
        Next
        Return "<group type=""" & type & """><question><text>" & question & "</text>" & If(tag = "", "", "<image-tag>" & tag & "</image-tag>") &
            "</question><answer>" & items & "<description><text></text></description></answer></group>"
    End Function

    Private Sub SignInTeacher()
        SignIn(ShowMain(), "teacher@example.com", "teach5678")
    End Sub

    ''' <summary>Signs in, lists a mix note of the groups in frmOpenNote and starts it in note order.</summary>
    Private Function StartMixTest(ByVal ParamArray groups() As String) As frmTest
        SignInTeacher()
        Dim file As String = Path.Combine(dir, "mix.dnt")
        IO.File.WriteAllText(file, Note("mix", groups))
        Dim open As frmOpenNote = MyProject.Forms.frmOpenNote
        open.Show()
        open.chkRandomize.Checked = False
        open.setNoteInfo(file)
        open.btnStart.PerformClick()
        Dim test As frmTest = MyProject.Forms.frmTest
        Assert.True(test.Visible)
        Return test
    End Function

    <Fact>
    Public Sub OpenNoteListsCardNoteAndStartsItsTest()
        AnswerMessages(DialogResult.OK)
        SignInTeacher()
        Dim file As String = Path.Combine(dir, "cards.dnz")
        NOTE_save(Note("card", Group("blank", "사과", "imgA", "Apple"), Group("blank", "배", "", "Pear"), Group("blank", "자두", "", "Plum")), file, True)
        Dim open As frmOpenNote = MyProject.Forms.frmOpenNote
        open.Show()
        open.chkRandomize.Checked = False
        open.setNoteInfo(file)
        Assert.Equal({"과일", "3", "박선생", "card", file, "1.0"}, open.lvlist.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))

        open.btnStart.PerformClick()
        Assert.True(open.panQuestion.Visible)
        Assert.Equal("3 보기", open.cboMultipleNumber.Text)
        open.btnCardSubjective.PerformClick()
        Dim test As frmTest = MyProject.Forms.frmTest
        Assert.True(test.Visible)
        Assert.Equal("1/3", test.labIndex.Text)
        Assert.Equal("사과", test.labQuestion.Text)
        Assert.NotNull(test.picQuestion.Image)
        ' a card's answer is graded without case and outer spaces
        test.listAnswers.ItemSetString(0, " apple ")
        test.btnCommand.PerformClick()
        Assert.True(test.picRight.Visible)
    End Sub

    <Fact>
    Public Sub OpenNoteRefusesMixedTypesAndOver250Questions()
        AnswerMessages(DialogResult.Yes)
        Dim card As String = Path.Combine(dir, "card.dnt"), mix As String = Path.Combine(dir, "mix.dnt"), big As String = Path.Combine(dir, "big.dnt")
        IO.File.WriteAllText(card, Note("card", Group("blank", "q", "", "a")))
        IO.File.WriteAllText(mix, Note("mix", Group("blank", "q", "", "a")))
        IO.File.WriteAllText(big, Note("mix", Enumerable.Repeat(Group("blank", "q", "", "a"), 250).ToArray))
        Dim open As frmOpenNote = MyProject.Forms.frmOpenNote
        open.Show()
        open.setNoteInfo(card)
        open.setNoteInfo(mix)
        open.btnStart.PerformClick()
        Assert.Equal("테스트는 CARD형식끼리 혹은 MIX형식과 같이 단일 형식으로 통일하여야 합니다.", Messages.Last)

        open.lvlist.Items(0).Checked = True
        open.btnDeleteNote.PerformClick()
        open.setNoteInfo(big)
        open.btnStart.PerformClick()
        Assert.Equal("한 번에 최대 250개의 항목을 테스트 할 수 있습니다.", Messages.Last)
        Assert.False(Application.OpenForms.OfType(Of frmTest).Any)
    End Sub

    <Fact>
    Public Sub TestShowsPicturesMarksAnswersAndStopsIntoReport()
        AnswerMessages(DialogResult.Yes)
        Dim test As frmTest = StartMixTest(Group("multiple", "색은?", "imgA", "*사과는 빨갛고 둥근 과일입니다", "파랑"), Group("blank", "수도는?", "imgB", "서울"))
        Assert.Equal("1/2", test.labIndex.Text)
        Assert.Equal("색은?", test.labQuestion.Text)
        Assert.NotNull(test.picQuestion.Image)
        ' choice rows: the number, then the text beside it, as high as the text
        Dim rows() As ctrlMultiChoicesItem = test.listSelections.flpListBox.Controls.Cast(Of ctrlMultiChoicesItem).ToArray()
        Assert.True(rows(0).panFlowable.Left >= rows(0).labNumber.Right)
        Application.DoEvents()
        Assert.All(rows, Sub(r) Assert.Equal(r.labText.Height, r.Height))
        test.listSelections.ItemSetSelect(0, True)
        test.btnCommand.PerformClick()
        test.btnCmdRight.PerformClick()
        Assert.StartsWith("정답 : 1개    오답 : 0개    건너뛰기 : 0개", test.labStatus.Text)
        Assert.Equal("수도는?", test.labQuestion.Text)

        test.btnClose.PerformClick()
        Assert.False(test.Visible)
        Assert.StartsWith("정답 : 1개    오답 : 0개    건너뛰기 : 0개    정답률 : 50", MyProject.Forms.frmReport.labReportResult.Text)
    End Sub

    ''' <summary>Answers the shown question, returns the suggested mark and moves on.</summary>
    Private Shared Function Grade(ByVal test As frmTest, ByVal ParamArray answers() As String) As String
        For i As Integer = 0 To answers.Length - 1
            If test.listSelections.Visible Then test.listSelections.ItemSetSelect(CInt(answers(i)) - 1, True) Else test.listAnswers.ItemSetString(i, answers(i))
        Next
        test.btnCommand.PerformClick()
        Dim mark As String = If(test.picRight.Visible, "right", If(test.picWrong.Visible, "wrong", If(test.picDefault.Visible, "skip", "")))
        test.btnCmdSkip.PerformClick()
        Return mark
    End Function

    <Fact>
    Public Sub TestGradesChoicesAllOrNothingAndWrittenAnswersInAnyOrder()
        AnswerMessages(DialogResult.Yes)
        Dim choices As String = Group("multiple", "q", "", "*1", "2", "*3")
        Dim written As String = Group("blank", "q", "", "Red", "Blue")
        ' ten choices: the tenth has the key Q, the next letter W has no choice
        Dim ten As String = Group("multiple", "q", "", "1", "2", "3", "4", "5", "6", "7", "8", "9", "*10")
        ' an empty element (<text />) before the answer's items
        Dim empty As String = "<group type=""blank""><question><text>q</text></question><answer><description><text /></description><item><text>Red</text></item></answer></group>"
        Dim test As frmTest = StartMixTest(choices, choices, choices, written, written, ten, empty)
        Assert.Equal("right", Grade(test, "1", "3"))
        Assert.Equal("wrong", Grade(test, "1"))
        Assert.Equal("wrong", Grade(test, "1", "2", "3"))
        Assert.Equal("right", Grade(test, " blue", "RED "))
        Assert.Equal("skip", Grade(test, "red", ""))
        Raise(test, "OnKeyDown", New KeyEventArgs(Keys.W))
        Raise(test, "OnKeyDown", New KeyEventArgs(Keys.Q))
        Assert.Equal("right", Grade(test))
        Assert.Equal("right", Grade(test, "red"))

        ' a choice row removed from the middle: the row added next is the one removed by its index
        Dim list As New ctrlMultiChoices
        For Each t As String In {"a", "b", "c", "d"}
            list.AddSelection(t, t, False)
        Next
        list.Remove(0)
        list.AddSelection("e", "e", False)
        list.Remove(3)
        Assert.Equal({"b", "c", "d"}, Enumerable.Range(0, list.Count).Select(Function(i) list.ItemAt(i)))
    End Sub

    <Fact>
    Public Sub ReportSavesShownQuestionsWithOnlyTheirPicturesAndReviewsThem()
        AnswerMessages(DialogResult.No)
        MyProject.Forms.frmOpenNote.chkUseTimer.Checked = True
        MyProject.Forms.frmOpenNote.rdoTimerEach.Checked = True
        MyProject.Forms.frmOpenNote.txtTimerEach.Text = "5"
        Dim test As frmTest = StartMixTest(Group("blank", "하나", "imgA", "1"), Group("blank", "둘", "imgB", "2"))
        Assert.True(WaitFor(Function() test.labTime.Text.EndsWith("남음"), 3))
        test.btnCommand.PerformClick()
        test.btnCmdRight.PerformClick()
        test.btnCommand.PerformClick()
        test.btnCmdWrong.PerformClick()
        Dim report As frmReport = MyProject.Forms.frmReport
        Assert.True(report.Visible)
        report.chkShowRight.Checked = False
        ' what the save dialog leads to
        Dim file As String = Path.Combine(dir, "wrong.dnt")
        GetType(frmReport).GetMethod("doIntegration", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, Nothing)
        GetType(frmReport).GetMethod("saveCurrentNote", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(report, New Object() {file})
        Dim xml As New Xml.XmlDocument
        xml.Load(file)
        Assert.Equal({"둘"}, xml.SelectNodes("/dreamnote/group/question/text").Cast(Of Xml.XmlNode).Select(Function(n) n.InnerText))
        Assert.Equal({"imgB"}, xml.SelectNodes("/dreamnote/resources/image/@tag").Cast(Of Xml.XmlNode).Select(Function(n) n.Value))

        AnswerMessages(DialogResult.Yes)
        report.btnReviewTest.PerformClick()
        report.btnStartReviewTest.PerformClick()
        Dim review As frmTest = MyProject.Forms.frmTest
        Assert.True(review.Visible)
        Assert.Equal("1/1", review.labIndex.Text)
        Assert.Equal("둘", review.labQuestion.Text)
        ' the review test has no timer: its clock counts up
        Assert.True(WaitFor(Function() review.labTime.Text <> "", 3))
        Assert.EndsWith("경과", review.labTime.Text)
        Assert.False(Application.OpenForms.OfType(Of frmReport).Any)
    End Sub

End Class
