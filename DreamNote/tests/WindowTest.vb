''' <summary>
''' The start (kept e-mail, a note on the command line, the picture folder emptied on close), the
''' About, Settings and in-app page windows, and the editor's borderless title bar.
''' </summary>
Public Class WindowTest

    <Fact>
    Public Sub StartKeepsEmailListsCommandLineNoteAndCloseEmptiesPictures()
        Directory.CreateDirectory(dirPref)
        setPref("savedusername", "teacher@example.com")
        setPref("saveusername", "yes")
        Dim note As String = Path.Combine(Path.GetTempPath(), "windowtest.dnt")
        File.WriteAllText(note, "<dreamnote><scriptver>1.0</scriptver><type>mix</type><author>박선생</author>" &
                          "<title>명령줄 노트</title><resources></resources><group type=""blank""><question><text>1 + 1 = ?</text>" &
                          "</question><answer><item><text>2</text></item></answer></group></dreamnote>")
        Dim email As String = "", listed As String = "", picture As String = Path.Combine(dirResource, "x.dnr")
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim main As frmmain = Application.OpenForms.OfType(Of frmmain).FirstOrDefault()
                               If main Is Nothing OrElse Not main.Visible Then Exit Sub
                               t.Stop()
                               email = main.txtid.Text
                               ' what btnStart does once the signed-in tools are shown
                               MyProject.Forms.frmOpenNote.Show()
                               For Each item As ListViewItem In MyProject.Forms.frmOpenNote.lvlist.Items
                                   listed &= item.Text & "|" & item.SubItems(4).Text
                               Next
                               File.WriteAllText(picture, "")
                               main.Close()
                           End Sub
        t.Start()
        MyProject.Application.Run(New String() {note})
        Assert.Equal("teacher@example.com", email)
        Assert.Equal("명령줄 노트|" & note, listed)
        Assert.False(File.Exists(picture))
    End Sub

    <Fact>
    Public Sub AboutSettingsAndSignUpPageOpen()
        Dim main As frmmain = MyProject.Forms.frmmain
        main.Show()
        Raise(main.PictureBox5, "OnClick", EventArgs.Empty)
        Assert.Equal("DreamNote 1.11", MyProject.Forms.frmAbout.labInfo.Text)
        ' the settings button is hidden in the designer; its handler only shows the window
        MyProject.Forms.frmSetting.Show()
        Assert.True(MyProject.Forms.frmSetting.Visible)
        main.Button1.PerformClick()
        Assert.True(WaitFor(Function() MyProject.Forms.frmWeb.Visible AndAlso MyProject.Forms.frmWeb.wb.DocumentTitle = "드림노트 회원가입"))
    End Sub

    <Fact>
    Public Sub EditorTitleDoubleClickMaximisesAndRestores()
        Dim ed As frmEditNote = MyProject.Forms.frmEditNote
        ed.newMode = True
        ed.testType = "card"
        ed.Show()
        ed.load_this_note()
        WaitFor(Function() False, 1)
        Dim before As Rectangle = ed.Bounds

        Raise(ed.labTitle, "OnMouseDown", DoubleClick)
        Assert.Equal(Screen.PrimaryScreen.WorkingArea, ed.Bounds)
        ' the border is drawn around the new size (frmEditNote_Resize)
        Using shot As New Bitmap(ed.Width, ed.Height)
            ed.DrawToBitmap(shot, New Rectangle(0, 0, ed.Width, ed.Height))
            Assert.Equal(Color.DimGray.ToArgb(), shot.GetPixel(ed.Width - 1, ed.Height \ 2).ToArgb())
        End Using

        Raise(ed.panTitle, "OnMouseDown", DoubleClick)
        Assert.Equal(before, ed.Bounds)
    End Sub

    ' A double-click as the control reports it: MouseDown with Clicks = 2.
    Private ReadOnly DoubleClick As New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)
End Class
