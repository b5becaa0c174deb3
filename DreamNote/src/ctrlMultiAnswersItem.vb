' Holds one answer row made of a text box, a check box and a delete button. It records the text
' box's focus in its own Tag (1 when focused, 0 when not) for the parent list to read. It also
' makes Ctrl+A select all the text and attaches a tooltip when it loads.
Option Explicit On
Option Strict On
Imports System.Windows.Forms

Public Class ctrlMultiAnswersItem
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Private Sub SetToolTips_(ByVal oX As Control, ByVal sMemo As String, ByVal sTitle As String)
        ' Each call creates a new ToolTip. ShowAlways lets it appear while the form is inactive,
        ' after a one-second initial delay.
        Dim tip As New ToolTip()

        tip.ToolTipTitle = sTitle
        tip.ShowAlways = True
        tip.InitialDelay = 1000
        tip.SetToolTip(oX, sMemo)
    End Sub

    Private Sub txtAnswer_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnswer.GotFocus
        Me.Tag = 1
    End Sub

    Private Sub txtAnswer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnswer.KeyPress
        ' Ctrl+A arrives as character code 1. Marking it handled after selecting all stops the
        ' control character from being processed further.
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub txtAnswer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnswer.LostFocus
        Me.Tag = 0
    End Sub

    Private Sub txtAnswer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnswer.TextChanged

    End Sub

    Private Sub ctrlMultiAnswersItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetToolTips_(txtAnswer, "답 텍스트를 입력합니다. 답이 여러개인 경우 [Enter]키를 누르면 다음 답 텍스트로 이동하며, [Ctrl+Enter]키를 누르면 바로 해설 텍스트로 넘어갑니다.", "답 텍스트 [ALT+R]")
    End Sub
End Class
