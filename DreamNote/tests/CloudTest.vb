Imports System.Text.RegularExpressions

Public Class CloudTest
    Inherits FormsTest

    ''' <summary>A small card note with two questions (none if empty), in a new file under folder.</summary>
    Friend Shared Function WriteNote(ByVal folder As String, ByVal title As String, Optional ByVal empty As Boolean = False) As String
        Dim notePath As String = Path.Combine(folder, Guid.NewGuid().ToString("N").Substring(0, 8) & ".dnt")
        File.WriteAllText(notePath, "<dreamnote><scriptver>1.0</scriptver><type>card</type><author>김하늘</author><title>" & title &
                          "</title><resources></resources>" & If(empty, "", "<group type=""blank""><question><text>one</text></question><answer><item><text>하나</text></item></answer></group>" &
                          "<group type=""blank""><question><text>two</text></question><answer><item><text>둘</text></item></answer></group>") & "</dreamnote>")
        Return notePath
    End Function

    Private Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dn-cloud-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Signs the student in and opens frmOpenNote with the notes listed.</summary>
    Private Shared Function OpenWithNotes(ByVal ParamArray notes() As String) As frmOpenNote
        AnswerMessages(DialogResult.OK)
        SignIn(ShowMain(), "student@example.com", "dream1234")
        Dim open As frmOpenNote = MyProject.Forms.frmOpenNote
        open.Show()
        For Each note As String In notes
            open.setNoteInfo(note)
        Next
        Messages.Clear()
        Return open
    End Function

    ''' <summary>What wb_Navigating does with an openhash link once the folder is chosen.</summary>
    Private Shared Sub Download(ByVal open As frmOpenNote, ByVal folder As String, ByVal ParamArray hashes() As String)
        Using fm As New frmCloudDownload
            For Each h As String In hashes
                fm.addQueue(h)
            Next
            fm.setPath(folder)
            queueSavedPathCount = 0
            fm.startQueue()
            If Not fm.IsDisposed Then fm.ShowDialog()
            For i = 0 To queueSavedPathCount - 1
                open.setNoteInfo(queueSavedPath(i))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NotesUploadedToSharedCloudDownloadAgainIntoTheList()
        Dim folder As String = NewFolder()
        ' "&" and "=" in a title are sent as they are
        Dim titles() As String = {"올림 " & Guid.NewGuid().ToString("N"), "올림 A&B=C " & Guid.NewGuid().ToString("N")}
        Dim notes() As String = {WriteNote(folder, titles(0)), WriteNote(folder, Security.SecurityElement.Escape(titles(1)))}
        ' an empty note listed first is reported, and the queue goes on
        Dim open As frmOpenNote = OpenWithNotes({WriteNote(folder, "빈 노트", True)}.Concat(notes).ToArray())
        open.wb.Navigate("dreamnote://cloud/upload/cloud-notes.example/" & Uri.EscapeDataString("3학년 영어 단어") & "/a1b2c3d4e5f60718")
        Assert.True(WaitFor(Function() open.panUpload.Visible))
        open.btnUpload.PerformClick()
        Assert.Equal({"업로드할 파일이 유효하지 않습니다." & vbCrLf & "빈 노트", "업로드가 모두 완료되었습니다."}, Messages)

        Dim page As String
        Using wc As New CookieWebClient
            wc.CookieContainer = wCookie
            wc.Encoding = Text.Encoding.UTF8
            page = wc.DownloadString("https://app.studyvendor.example:40000/cloud/")
        End Using
        Dim hashes() As String = titles.Select(Function(t) Regex.Match(page, "openhash/(\w+)"">" & Regex.Escape(t.Replace("&", "&amp;")) & "<").Groups(1).Value).ToArray()
        Dim back As String = NewFolder()
        Download(open, back, hashes)
        Assert.Contains("노트 다운로드 및 저장이 완료되었습니다.", Messages(2))
        For i = 0 To 1
            Assert.Equal(File.ReadAllBytes(notes(i)), File.ReadAllBytes(Path.Combine(back, Path.GetFileName(notes(i)))))
            Assert.Equal(titles(i), open.lvlist.Items(3 + i).Text)
        Next
    End Sub

    <Fact>
    Public Sub DownloadOfUnknownNoteOrServerErrorSaysSo()
        Dim open As frmOpenNote = OpenWithNotes()
        Download(open, NewFolder(), "0123456789abcdef")
        Assert.Equal({"서버에 파일이 없습니다."}, Messages)
        Assert.Equal("ok", Stub("fail?path=/cloud/_get_download_token.php"))
        Download(open, NewFolder(), "e1f2a3b4c5d6e7f8")
        Assert.StartsWith("다운로드에 문제가 발생하였습니다.", Messages.Last)
        Assert.Equal(0, open.lvlist.Items.Count)
    End Sub

    <Fact>
    Public Sub UploadToClosedCloudServerErrorOrCancelStops()
        Dim folder As String = NewFolder()
        Dim open As frmOpenNote = OpenWithNotes(WriteNote(folder, "마감 1"), WriteNote(folder, "마감 2"))
        Dim upload = Sub(cloud As String)
                         open.wb.Navigate("dreamnote://cloud/upload/cloud-notes.example/x/" & cloud)
                         Assert.True(WaitFor(Function() open.panUpload.Visible))
                         open.btnUpload.PerformClick()
                         WaitFor(Function() False, 2) ' the queue must not go on after the error
                     End Sub
        upload("b2c3d4e5f6071829")
        Assert.Equal({"이 클라우드에 업로드 할 권한이 없습니다."}, Messages)

        ' an HTTP error to the upload is reported
        Assert.Equal("ok", Stub("fail?path=/cloud/_upload.php"))
        upload("a1b2c3d4e5f60718")
        Assert.Equal(2, Messages.Count)
        Assert.StartsWith("업로드에 오류가 발생하였습니다.", Messages.Last)

        ' cancel while the service has not answered: nothing more is said, the program goes on
        Assert.Equal("ok", Stub("fail?path=/cloud/_upload.php&seconds=3"))
        Dim cancel As New Timer With {.Interval = 500}
        AddHandler cancel.Tick, Sub()
                                    For Each f As frmCloudUpload In Application.OpenForms.OfType(Of frmCloudUpload).ToList()
                                        cancel.Stop()
                                        f.btnCancel.PerformClick()
                                    Next
                                End Sub
        cancel.Start()
        upload("a1b2c3d4e5f60718")
        WaitFor(Function() False, 3)
        Assert.Equal(2, Messages.Count)
        Assert.False(Application.OpenForms.OfType(Of frmCloudUpload).Any)
    End Sub
End Class
