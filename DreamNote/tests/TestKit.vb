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

    ''' <summary>Every message box that opens from now on is answered with result; a file dialog is cancelled.</summary>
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
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                f.DialogResult = DialogResult.Cancel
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

    ''' <summary>Raises a control's event as its own input handling does: onEvent is OnClick, OnMouseDown, OnLinkClicked...</summary>
    Public Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
        Application.DoEvents()
    End Sub

    ''' <summary>The main window, shown; Load took the test runner's own arguments as note files.</summary>
    Public Function ShowMain() As frmmain
        Dim main As frmmain = MyProject.Forms.frmmain
        main.Show()
        thisCommandItemsCount = 0
        Return main
    End Function

    ''' <summary>Signs in through the sign-in panel and waits until the reply is handled.</summary>
    Public Sub SignIn(ByVal main As frmmain, ByVal id As String, ByVal pw As String)
        main.txtid.Text = id
        main.txtpw.Text = pw
        main.btnLogIn.PerformClick()
        Assert.True(WaitFor(Function() Not main.panLoading.Visible))
    End Sub

    ''' <summary>A test's own call to the service stand-in (a path under /stub/).</summary>
    Public Function Stub(ByVal pathAndQuery As String) As String
        Using wc As New WebClient
            wc.Encoding = Text.Encoding.UTF8
            Return wc.DownloadString("http://app.studyvendor.example/stub/" & pathAndQuery)
        End Using
    End Function
End Module

''' <summary>
''' Test classes that leave forms open: they are disposed after each test, since forms left open would be
''' finalized at the runner's exit, where Mono's layout fails.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub
End Class
