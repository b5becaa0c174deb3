''' <summary>
''' Lets the user pick one of the images named in NOTE_images_tag and puts it into the question or
''' answer picture on frmEditNote. On load, loadImages fills the list with thumbnails, and each list
''' item keeps its resource tag. The Select button or a double-click calls insertSelected. It reads
''' imgDest, which the caller sets before showing the form, to choose the target picture. Escape
''' closes the form from either the form or the list.
''' </summary>
Public Class frmSelectImageFromResource
    ''' <summary>
    ''' insertSelected compares this only with "question" and "answer"; any other value leaves
    ''' frmEditNote unchanged but still closes this form.
    ''' </summary>
    Public imgDest As String
    Private Sub frmSelectImageFromResource_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmSelectImageFromResource_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub frmSelectImageFromResource_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets queued window messages be handled before the image loop starts.
        System.Windows.Forms.Application.DoEvents()

        loadImages()
    End Sub

    Private Sub loadImages()
        Me.lvlist.Clear()
        ' Entries with an empty tag are skipped, but item text keeps the 1-based slot number, so
        ' tags in slots 0 and 2 give items "1" and "3".
        For i As Integer = 0 To NOTE_images_count - 1
            System.Windows.Forms.Application.DoEvents()
            If NOTE_images_tag(i) <> "" Then
                Me.imgList.Images.Add(ImageFromResource(NOTE_images_tag(i)))
                ' The last image index points at the thumbnail just added, keeping item and image
                ' paired.
                Me.lvlist.Items.Add((i + 1).ToString(), Me.imgList.Images.Count - 1)
                ' insertSelected reloads the image from this tag.
                Me.lvlist.Items(Me.lvlist.Items.Count - 1).Tag = NOTE_images_tag(i)

            End If
        Next
        labInfo.Text = Me.lvlist.Items.Count & "개의 이미지"
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        insertSelected()
    End Sub

    Private Sub insertSelected()
        ' Only the first selected item is used.
        If (Me.lvlist.SelectedItems.Count > 0) Then
            If imgDest = "question" Then
                frmEditNote.picQuestion.Tag = Me.lvlist.SelectedItems(0).Tag
                frmEditNote.imgQuestion = ImageFromResource(Me.lvlist.SelectedItems(0).Tag)
                setResizedImage(frmEditNote.imgQuestion, frmEditNote.picQuestion)
            ElseIf imgDest = "answer" Then
                frmEditNote.picAnswer.Tag = Me.lvlist.SelectedItems(0).Tag
                frmEditNote.imgAnswer = ImageFromResource(Me.lvlist.SelectedItems(0).Tag)
                setResizedImage(frmEditNote.imgAnswer, frmEditNote.picAnswer)
            End If
            Me.Close()
        Else
            MsgBox("이미지를 선택해 주세요.", MsgBoxStyle.Exclamation, "이미지 선택")
        End If
    End Sub



    Private Sub lvlist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvlist.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub lvlist_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvlist.MouseDoubleClick
        insertSelected()
    End Sub

    Private Sub lvlist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvlist.SelectedIndexChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
