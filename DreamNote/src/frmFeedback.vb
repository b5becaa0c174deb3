''' <summary>
''' Defines the feedback form class, whose load event runs no statements of its own.
''' </summary>
Public Class frmFeedback

    Private Sub frmFeedback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub labDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
