Imports System.Text.RegularExpressions

''' <summary>
''' The program's browsers: the main page's dreamnote:// and external:// links, the report page
''' built from the templates (rows, filters, order, a row opening the question in review) and the
''' cloud pages' upload links.
''' </summary>
Public Class BrowserTest

    <Fact>
    Public Sub MainPageLinksOpenInAppPageOrSystemBrowser()
        ' xdg-open hands an http address to $BROWSER: this one writes it down
        Dim opened As String = Path.Combine(Path.GetTempPath(), "browsertest-opened.txt")
        Dim browser As String = Path.Combine(Path.GetTempPath(), "browsertest-browser.sh")
        File.Delete(opened)
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)

        Dim main As frmmain = MyProject.Forms.frmmain
        main.Show()
        Assert.True(WaitFor(Function() main.wb.DocumentTitle = "드림노트 공지사항"))
        For Each link As Match In Regex.Matches(main.wb.DocumentText, "href=""((dreamnote|external)://[^""]*)""")
            main.wb.Navigate(link.Groups(1).Value)
        Next
        Assert.True(WaitFor(Function() MyProject.Forms.frmWeb.Visible AndAlso MyProject.Forms.frmWeb.wb.DocumentTitle = "내 정보"))
        Assert.Contains("공지사항", main.wb.DocumentText)
        ' the About window's homepage link goes the same way
        Raise(MyProject.Forms.frmAbout.linkHomepage, "OnLinkClicked",
              New LinkLabelLinkClickedEventArgs(MyProject.Forms.frmAbout.linkHomepage.Links(0)))
        WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 2)
        Assert.Equal(New String() {"http://homepage.example/", "http://homepage.example/"}, File.ReadAllLines(opened))
    End Sub

    <Fact>
    Public Sub ReportHasOneRowPerQuestionInOrderAndFiltersDropRows()
        Dim report As frmReport = ShowReport()
        ' test order is NOTE_order: 2, 0, 1
        Assert.Equal("tr_default/action:2/td_default tr_right/action:0/td_right tr_wrong/action:1/td_wrong", Rows(report))
        report.rdoOrderOriginal.Checked = True
        WaitFor(Function() Rows(report).StartsWith("tr_right"))
        Assert.Equal("tr_right/action:0/td_right tr_wrong/action:1/td_wrong tr_default/action:2/td_default", Rows(report))
        report.chkShowWrong.Checked = False
        WaitFor(Function() Not Rows(report).Contains("wrong"))
        Assert.Equal("tr_right/action:0/td_right tr_default/action:2/td_default", Rows(report))
    End Sub

    <Fact>
    Public Sub ReportRowOpensItsQuestionInReview()
        Dim report As frmReport = ShowReport()
        Dim rowLink As String = Regex.Matches(report.wb.DocumentText, "href=""(action:\d+)""")(2).Groups(1).Value
        report.wb.Navigate(rowLink)
        Assert.True(WaitFor(Function() MyProject.Forms.frmTest.Visible))
        Assert.Equal("Review", MyProject.Forms.frmTest.labIndex.Text)
        Assert.Equal("문제 1", MyProject.Forms.frmTest.labQuestion.Text)
        Assert.Contains("action:2", report.wb.DocumentText)
    End Sub

    <Fact>
    Public Sub CloudUploadLinksOpenTheUploadPanel()
        Dim open As frmOpenNote = MyProject.Forms.frmOpenNote
        open.isCloud = True
        open.Show()
        Assert.True(WaitFor(Function() open.wb.DocumentTitle = "공유 클라우드"))
        open.wb.Navigate("dreamnote://cloud/upload/cloud-notes.example/" & Uri.EscapeDataString("우리 반 클라우드") & "/a1b2c3")
        Assert.True(open.panUpload.Visible)
        Assert.Equal("업로드 위치 : 공유 클라우드" & vbNewLine & "우리 반 클라우드", open.labSite.Text)
        Assert.Equal(716, open.Width)
        Raise(open.btnCloseUpload, "OnClick", EventArgs.Empty)
        Assert.Equal(900, open.Width)
        open.wb.Navigate("dreamnote://cloud/privateupload/cloud-notes.example")
        Assert.Equal("업로드 위치 : 개인 클라우드", open.labSite.Text)
        Assert.Contains("<title>공유 클라우드</title>", open.wb.DocumentText)
    End Sub

    ' A finished mix test of three questions, right, wrong and skipped, played in the order 2, 0, 1,
    ' as frmOpenNote.doIntegration and frmTest leave it; then the report opens as frmTest opens it.
    Private Function ShowReport() As frmReport
        AnswerMessages(DialogResult.OK) ' a failed build of the report says so in a message box
        Dim results() As String = {"1", "-1", "0"}
        For i As Integer = 0 To 2
            NOTE_list(i, 1) = "<group note_title=""리포트"" note_author=""박선생"" note_scriptver=""1.0"" note_type=""mix"" type=""blank"">" &
                "<question><text>문제 " & i & "</text></question><answer><item><text>답 " & i & "</text></item>" &
                "<description><text></text></description></answer></group>"
            NOTE_list(i, 2) = results(i)
            NOTE_list(i, 3) = "내 답 " & i & vbCrLf
        Next
        NOTE_list_count = 3
        NOTE_order(0) = 2 : NOTE_order(1) = 0 : NOTE_order(2) = 1
        NOTE_type = "mix"
        NOTE_count_right = 1 : NOTE_count_wrong = 1 : NOTE_count_default = 1
        Dim report As frmReport = MyProject.Forms.frmReport
        report.Show()
        Assert.True(WaitFor(Function() Rows(report) <> ""))
        Return report
    End Function

    ' Each report row as "tr class/link/td class".
    Private Function Rows(ByVal report As frmReport) As String
        Return String.Join(" ", Regex.Matches(report.wb.DocumentText,
            "<tr class=""(\w+)"">\s*<td><a href=""([^""]+)"">.*?<td class=""(\w+)""", RegexOptions.Singleline).Cast(Of Match) _
            .Select(Function(m) m.Groups(1).Value & "/" & m.Groups(2).Value & "/" & m.Groups(3).Value))
    End Function
End Class
