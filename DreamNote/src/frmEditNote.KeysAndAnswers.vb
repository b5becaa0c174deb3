' Routes keyboard shortcuts on the note editing form and keeps limits on the answer list.
' ProcessCmdKey maps Alt+letter keys to focusing fields and F1–F8 to clicking the picture buttons.
' Enter inside the answer list moves focus down the answers and clicks btnAdd from the last one.
' The add and delete handlers both branch on testType: in "card" mode adding is refused and delete
' only clears the first answer, while other modes keep the list between 1 and 50 items. After each
' change the list is resized to panAnswer_Bottom.
Partial Public Class frmEditNote
    Inherits System.Windows.Forms.Form

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Q Or Keys.Alt
                Me.txtQuestion.Focus()
                Return True
            Case Keys.D Or Keys.Alt
                Me.txtDesc.Focus()
                Return True
            Case Keys.K Or Keys.Alt
                Me.txtTitle.Focus()
                Return True
            Case Keys.R Or Keys.Alt
                Me.listAnswers.ItemSetFocus(0)
                Return True
            Case Keys.P Or Keys.Alt
                Me.txtAuthor.Focus()
                Return True
            Case Keys.F Or Keys.Alt
                Me.lstQuestion.Focus()
                Return True

            Case Keys.F1
                Me.btnAddPicture.PerformClick()
                Return True
            Case Keys.F2
                Me.btnSelectFromImageList.PerformClick()
                Return True
            Case Keys.F3
                Me.btnImageFromClipboard.PerformClick()
                Return True
            Case Keys.F4
                Me.btnRemovePicQuestion.PerformClick()
                Return True
            Case Keys.F5
                Me.btnAddPictureDesc.PerformClick()
                Return True
            Case Keys.F6
                Me.btnSelectFromImageListDesc.PerformClick()
                Return True
            Case Keys.F7
                Me.btnImageFromClipboardDesc.PerformClick()
                Return True
            Case Keys.F8
                Me.btnRemovePicAnswer.PerformClick()
                Return True
            Case Else
                ' WParam holds the bare key code without modifiers, so both Enter and Ctrl+Enter
                ' reach this branch, while keyData still carries the modifier for the inner
                ' Select.
                If msg.WParam.ToInt32 = CType(Keys.Return, Integer) Then

                    ' With no answer item focused, Enter gets the form's default handling.
                    If listAnswers.ItemFocusedAt < 0 Then Return MyBase.ProcessCmdKey(msg, keyData)

                    Select Case keyData
                        Case Keys.Control Or Keys.Enter
                            txtDesc.Focus()
                            Return True
                        Case Else
                            ' Example: with 3 answers and item 1 focused, Enter focuses item 2;
                            ' from item 2 (the last) it clicks btnAdd. Both paths return True, so
                            ' the Enter key is consumed.
                            If listAnswers.Count - 1 > listAnswers.ItemFocusedAt Then
                                listAnswers.ItemSetFocus(listAnswers.ItemFocusedAt + 1)
                            Else
                                If listAnswers.ItemFocusedAt = listAnswers.Count - 1 Then
                                    btnAdd.PerformClick()
                                End If
                            End If
                            Return True
                    End Select
                End If
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub btnAddAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAnswer.Click
        If testType <> "card" Then
            ' The check runs before adding, so the list can reach 50 items but never 51.
            If listAnswers.Count >= 50 Then
                MsgBox("정답 항목은 최대 " & 50 & "개 입니다.", MsgBoxStyle.Exclamation, "항목 초과")
                Exit Sub
            End If

            listAnswers.AddRemovable()
            ' The new item is last, so focusing Count - 1 puts the cursor on it.
            listAnswers.ItemSetFocus(listAnswers.Count - 1)
            listAnswers.Width = panAnswer_Bottom.Width
        Else
            MsgBox("CARD형식은 정답을 하나만 가질 수 있습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub listAnswers_btnDeleteClick(ByVal sender As Object, ByVal Index As Integer) Handles listAnswers.btnDeleteClick
        If testType = "card" Then
            ' In card mode the Index argument is ignored and item 0 is blanked rather than
            ' removed, so one answer always remains.
            Me.listAnswers.ItemSetString(0, "")
        Else
            ' Deleting the only answer is refused with a message and leaves the list unchanged.
            If Me.listAnswers.Count <= 1 Then
                MsgBox("정답 항목은 최소 한 개 이상이어야 합니다.", MsgBoxStyle.Exclamation, "알림")
                Exit Sub
            End If
            Me.listAnswers.Remove(Index)
            Me.listAnswers.Width = Me.panAnswer_Bottom.Width
        End If
    End Sub
End Class
