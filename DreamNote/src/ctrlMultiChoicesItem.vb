''' <summary>
''' Renders one answer row whose background darkens while the pointer is over its label or panel,
''' but only when isSelectionEnabled is set. Its height follows labText's height.
''' </summary>
Public Class ctrlMultiChoicesItem
    ''' <summary>
    ''' Set only through ctrlMultiChoices.setEnabled; the default False turns hover colouring off.
    ''' </summary>
    Public isSelectionEnabled As Boolean
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
    Private Sub panFlowable_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panFlowable.MouseHover
        If isSelectionEnabled Then
            ' MouseHover fires only after the pointer rests, so the MouseMove handlers apply the
            ' same colour as soon as the pointer moves.
            panFlowable.BackColor = Color.DimGray
        End If
    End Sub
    Private Sub panFlowable_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panFlowable.MouseLeave
        If isSelectionEnabled Then
            ' Leaving sets Gray whatever colour ItemSetRight applied before.
            panFlowable.BackColor = Color.Gray
        End If
    End Sub

    Private Sub panFlowable_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panFlowable.MouseMove
        If isSelectionEnabled Then
            panFlowable.BackColor = Color.DimGray
        End If
    End Sub

    Private Sub labText_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles labText.ClientSizeChanged
        ' Whenever the label's size changes, the row, panTable and labNumber take the label's
        ' height so that all parts stay equally tall; the check skips the update when the row
        ' already matches.
        If Me.Height <> labText.Height Then
            Me.Height = labText.Height
            panTable.Height = Me.Height
            labNumber.Height = Me.Height
        End If
    End Sub

    Private Sub labText_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labText.MouseHover
        If isSelectionEnabled Then
            panFlowable.BackColor = Color.DimGray
        End If
    End Sub

    Private Sub labText_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labText.MouseLeave
        If isSelectionEnabled Then
            panFlowable.BackColor = Color.Gray
        End If
    End Sub

    Private Sub labText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labText.MouseMove
        If isSelectionEnabled Then
            panFlowable.BackColor = Color.DimGray
        End If
    End Sub
End Class
