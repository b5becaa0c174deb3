Imports System.Net
Imports System.Reflection

''' <summary>
''' Shared by the tests: message boxes answered from a WinForms timer (with their texts kept),
''' waiting while the message loop runs, and the service stand-in's test-only calls.
''' </summary>
Module TestKit
    Public Messages As New List(Of String)
    Private answer As DialogResult = DialogResult.OK
    Private boxTimer As Timer

    ''' <summary>Every message box that opens from now on is answered with result.</summary>
    Public Sub AnswerMessages(ByVal result As DialogResult)
        answer = result
        If boxTimer IsNot Nothing Then Exit Sub
        boxTimer = New Timer With {.Interval = 50}
        AddHandler boxTimer.Tick, AddressOf closeBoxes
        boxTimer.Start()
    End Sub

    Private Sub closeBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = answer
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs the message loop until cond holds or the seconds pass.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>A test's own call to the service stand-in (a path under /stub/).</summary>
    Public Function Stub(ByVal pathAndQuery As String) As String
        Using wc As New WebClient
            wc.Encoding = Text.Encoding.UTF8
            Return wc.DownloadString("http://app.studyvendor.example/stub/" & pathAndQuery)
        End Using
    End Function
End Module
