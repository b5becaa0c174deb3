Imports System.Net

Public Class SignInTest
    Inherits FormsTest

    ''' <summary>A paid period for the teacher's account, recorded by the test itself.</summary>
    Private Shared Sub PayTeacher()
        Assert.Equal("ok", Stub("paid?id=teacher@example.com&from=" & Date.Today.ToString("yyyy-MM-dd") & "&to=2099-12-31"))
    End Sub

    Private Shared Function Count(ByVal id As String, ByVal name As String) As Integer
        For Each line As String In Stub("counts?id=" & id).Split(ChrW(10))
            If line.StartsWith(name & "=") Then Return CInt(line.Substring(name.Length + 1))
        Next
        Return 0
    End Function

    <Fact>
    Public Sub UnpaidSignInEndsOnExpiryNoticeAndSignOutKeepsEmail()
        AnswerMessages(DialogResult.OK)
        Dim main As frmmain = ShowMain()
        main.chkSaveUsername.Checked = True
        SignIn(main, "Student@Example.com", "dream1234")
        Assert.Contains(Messages, Function(m) m.Contains("사용기간이 만료"))
        Assert.True(main.panUserInfo.Visible)
        Assert.False(main.panTools.Visible)
        Assert.Equal("김하늘", main.labNickname.Text)
        Assert.Contains("드림고등학교", main.labMyMsg.Text)
        Assert.True(WaitFor(Function() main.picCustomLogo.Image IsNot Nothing))
        Assert.True(WaitFor(Function() MyProject.Forms.frmWeb.wb.DocumentText.Contains("구독")))
        Assert.NotEqual("", MY_hash)

        main.btnLogOut.PerformClick()
        Assert.True(main.panLogin.Visible)
        Assert.Equal("fail:session", NET_getinfo("request=instance"))
        Assert.Equal("student@example.com", main.txtid.Text)
        Assert.Equal("student@example.com", getPref("savedusername"))
        main.chkSaveUsername.Checked = False
        Assert.Equal("", main.txtid.Text)
        Assert.Equal("no", getPref("saveusername"))
    End Sub

    <Fact>
    Public Sub EmptyFieldsWrongPasswordAndServerErrorAreRefusedButSymbolsPass()
        AnswerMessages(DialogResult.OK)
        Dim main As frmmain = ShowMain()
        SignIn(main, "", "dream1234")
        SignIn(main, "student@example.com", "")
        SignIn(main, "student@example.com", "dream12345")
        Assert.Equal({"이메일을 입력해 주세요.", "암호를 입력해 주세요.", "이메일 혹은 암호가 잘못되었습니다."}, Messages)
        Assert.True(main.panLogin.Visible)
        Assert.False(main.panUserInfo.Visible)

        ' an HTTP error from the service is reported, and the program goes on
        Assert.Equal("ok", Stub("fail?path=/win/login_proc.php"))
        SignIn(main, "student@example.com", "dream1234")
        Assert.StartsWith("서버에 연결할 수 없습니다.", Messages.Last)
        Assert.True(main.panLogin.Visible)
        ' "+", "&", "=" and "%" reach the service as typed
        SignIn(main, "guest+1@example.com", "a&b=c+d%25e")
        Assert.True(main.panUserInfo.Visible)
        Assert.Equal("손님", main.labNickname.Text)
    End Sub

    <Fact>
    Public Sub PaidSignInShowsToolsAndNewCardIsCounted()
        PayTeacher()
        AnswerMessages(DialogResult.OK)
        Dim main As frmmain = ShowMain()
        SignIn(main, "teacher@example.com", "teach5678")
        Assert.True(main.panTools.Visible)
        Assert.Equal("박선생", main.labNickname.Text)
        Assert.Contains("만료일 : 2099-12-31", main.labMyMsg.Text)
        Dim before As Integer = Count("teacher@example.com", "stat_count_make_card")

        main.btnNewCard.PerformClick()
        Assert.Equal(before + 1, Count("teacher@example.com", "stat_count_make_card"))
        Assert.True(MyProject.Forms.frmEditNote.Visible)
        Assert.True(MyProject.Forms.frmEditNote.newMode)
        Assert.Equal("card", MyProject.Forms.frmEditNote.testType)
        Assert.Equal("박선생", MyProject.Forms.frmEditNote.txtAuthor.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SignInElsewhereFailsTheRecheckOfNewMix()
        PayTeacher()
        AnswerMessages(DialogResult.OK)
        Dim main As frmmain = ShowMain()
        SignIn(main, "teacher@example.com", "teach5678")
        Using wc As New WebClient
            wc.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Assert.StartsWith("success:", wc.UploadString("https://app.studyvendor.example:40000/win/login_proc.php",
                                                          "fromdreamnote=yes&platform=win&thisver=1.11&tid=teacher@example.com&tpw=teach5678&comname=other"))
        End Using
        Dim before As Integer = Count("teacher@example.com", "stat_count_make_mix")

        main.btnNewMix.PerformClick()
        Assert.Contains(Messages, Function(m) m.Contains("다른 곳에서 같은 계정으로 로그인"))
        Assert.True(main.panLogin.Visible)
        Assert.False(main.panTools.Visible)
        Assert.False(Application.OpenForms.OfType(Of frmEditNote).Any())
        Assert.Equal(before, Count("teacher@example.com", "stat_count_make_mix"))
    End Sub

    <Fact>
    Public Sub NoteFileGivenAtStartIsListedAfterSignIn()
        Dim note As String = CloudTest.WriteNote(Path.GetTempPath(), "명령줄 노트")
        PayTeacher()
        AnswerMessages(DialogResult.OK)
        Dim main As frmmain = ShowMain()
        thisCommandItems = {note}
        thisCommandItemsCount = 1
        SignIn(main, "teacher@example.com", "teach5678")
        Dim open As frmOpenNote = MyProject.Forms.frmOpenNote
        Assert.True(WaitFor(Function() open.Visible))
        Assert.Equal(1, open.lvlist.Items.Count)
        Assert.Equal("명령줄 노트", open.lvlist.Items(0).Text)
        Assert.Equal(note, open.lvlist.Items(0).SubItems(4).Text)
    End Sub
End Class
