' The control holds a list of answer rows inside flpListBox and can add, remove, read and write
' them by index or by their generated name. Each row's delete-button click and text-box key-down
' pass through private handlers, which raise them again as control-level events carrying the row's
' current index. ChangeType sets listType, which selects the row parts that resizeLayout shows and
' the width of each text box. resizeLayout also runs whenever the panel is resized. Each row
' records its own focus in its Tag, and ItemFocusedAt scans those tags.
Option Explicit On
Imports System.Windows.Forms

Public Class ctrlMultiAnswers
    ''' <summary>
    ''' Holds "checkbox", "textbox" or any other value, which gives the delete-button-only layout.
    ''' It stays Nothing until ChangeType is called, and Nothing falls to the last branch of
    ''' resizeLayout.
    ''' </summary>
    Private listType As String


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited painting double-buffers the control together with its children, which
            ' reduces flicker while rows are added or resized.
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Returns the index of the first row whose Tag is 1. A row sets that value while its text box
    ''' has focus and sets it to 0 when focus leaves. The result is -1 when no row has focus or the
    ''' list is empty.
    ''' </summary>
    Public Function ItemFocusedAt() As Integer
        If flpListBox.Controls.Count > 0 Then
            For i As Integer = 0 To flpListBox.Controls.Count - 1
                With DirectCast(flpListBox.Controls(i), ctrlMultiAnswersItem)
                    If .Tag = 1 Then
                        Return i
                    End If
                End With
            Next
            Return -1
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Index must be between 0 and Count - 1, otherwise the Controls collection throws. The value
    ''' returned is the text box Tag, which only the two-string AddRemovable overload sets.
    ''' </summary>
    Public Function ItemTagAt(ByVal Index As Integer) As String
        With DirectCast(flpListBox.Controls(Index), ctrlMultiAnswersItem)
            Return .txtAnswer.Tag
        End With
    End Function

    Public Function ItemAt(ByVal Index As Integer) As String
        With DirectCast(flpListBox.Controls(Index), ctrlMultiAnswersItem)
            Return .txtAnswer.Text
        End With
    End Function

    Public Function ItemCheckedAt(ByVal Index As Integer) As Boolean
        With DirectCast(flpListBox.Controls(Index), ctrlMultiAnswersItem)
            Return .chkRight.Checked
        End With
    End Function

    Public Sub ItemSetString(ByVal Index As Integer, ByVal text As String)
        With DirectCast(flpListBox.Controls(Index), ctrlMultiAnswersItem)
            .txtAnswer.Text = text
        End With
    End Sub

    Public Sub ItemSetFocus(ByVal Index)
        With DirectCast(flpListBox.Controls.Item(Index), ctrlMultiAnswersItem)
            .txtAnswer.Focus()
        End With
    End Sub

    ''' <summary>
    ''' An empty type is stored as "default". resizeLayout treats it like any unrecognised value:
    ''' the delete button is shown and the check box is hidden.
    ''' </summary>
    Public Sub ChangeType(ByVal type As String)
        Me.SuspendLayout()

        If type = "" Then type = "default"

        listType = type

        resizeLayout()

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Each row gets a unique name from a GUID in 32-digit "N" form, because Remove(name) and both
    ''' event handlers find rows by name through key lookup in Controls.
    ''' </summary>
    Public Sub AddRemovable()
        Me.SuspendLayout()

        Dim item As New ctrlMultiAnswersItem
        With item
            .Name = "item" + Guid.NewGuid().ToString("N")
        End With
        ' Row events are wired to the shared handlers here. Remove and Clear unwire them before
        ' disposing the row.
        AddHandler item.btnDeleteAnswer.Click, AddressOf btnDeleteClicked
        AddHandler item.txtAnswer.KeyDown, AddressOf textBoxKeyDowned

        flpListBox.Controls.Add(item)

        ' This only anchors and sizes the rows; resizeLayout is not called. A new row therefore
        ' keeps its default part visibility until ChangeType runs or the panel is resized.
        SetupAnchors()

        flpListBox.Refresh()

        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Works like the parameterless overload but also fills the text box. text must not be Nothing,
    ''' because ToString is called on it.
    ''' </summary>
    Public Sub AddRemovable(ByVal text As String)
        Me.SuspendLayout()

        Dim item As New ctrlMultiAnswersItem
        With item
            .Name = "item" + Guid.NewGuid().ToString("N")
            .txtAnswer.Text = text.ToString
        End With
        AddHandler item.btnDeleteAnswer.Click, AddressOf btnDeleteClicked
        AddHandler item.txtAnswer.KeyDown, AddressOf textBoxKeyDowned

        flpListBox.Controls.Add(item)

        SetupAnchors()

        flpListBox.Refresh()

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Also stores tag on the text box, where ItemTagAt reads it back. Neither argument may be
    ''' Nothing.
    ''' </summary>
    Public Sub AddRemovable(ByVal text As String, ByVal tag As String)
        Me.SuspendLayout()

        Dim item As New ctrlMultiAnswersItem
        With item
            .Name = "item" + Guid.NewGuid().ToString("N")
            .txtAnswer.Text = text.ToString
            .txtAnswer.Tag = tag.ToString
        End With
        AddHandler item.btnDeleteAnswer.Click, AddressOf btnDeleteClicked
        AddHandler item.txtAnswer.KeyDown, AddressOf textBoxKeyDowned

        flpListBox.Controls.Add(item)

        SetupAnchors()

        flpListBox.Refresh()

        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Presets the row's check box, whose state ItemCheckedAt reads back.
    ''' </summary>
    Public Sub AddRemovable(ByVal text As String, ByVal checked As Boolean)
        Me.SuspendLayout()

        Dim item As New ctrlMultiAnswersItem
        With item
            .Name = "item" + Guid.NewGuid().ToString("N")
            .txtAnswer.Text = text.ToString
            .chkRight.Checked = checked
        End With
        AddHandler item.btnDeleteAnswer.Click, AddressOf btnDeleteClicked
        AddHandler item.txtAnswer.KeyDown, AddressOf textBoxKeyDowned

        flpListBox.Controls.Add(item)

        SetupAnchors()

        flpListBox.Refresh()

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Turns the index into the row's generated name and hands off to Remove(name), so both paths
    ''' share one unhook-and-dispose sequence. The nested SuspendLayout calls are balanced by their
    ''' ResumeLayout calls.
    ''' </summary>
    Public Sub Remove(ByVal Index As Integer)
        Me.SuspendLayout()

        With DirectCast(flpListBox.Controls(Index), ctrlMultiAnswersItem)
            Remove(.Name)
        End With

        Me.ResumeLayout()
    End Sub


    Public Sub Remove(ByVal name As String)
        Me.SuspendLayout()


        ' The row is looked up by its generated key and taken out of the panel before it is
        ' unhooked and disposed. Every later row's index drops by one.
        Dim item As ctrlMultiAnswersItem = DirectCast(flpListBox.Controls(name), ctrlMultiAnswersItem)
        With item
            flpListBox.Controls.Remove(item)
            RemoveHandler .btnDeleteAnswer.Click, AddressOf btnDeleteClicked
            RemoveHandler .txtAnswer.KeyDown, AddressOf textBoxKeyDowned
            .Dispose()
        End With

        SetupAnchors()

        flpListBox.Refresh()

        Me.ResumeLayout()
    End Sub


    Public Sub Clear()
        Me.SuspendLayout()

        ' Always takes index 0 until the list is empty, because each removal shifts the remaining
        ' rows forward. Stepping forward through the indexes would skip every other row.
        Do Until flpListBox.Controls.Count = 0
            Dim item As ctrlMultiAnswersItem = DirectCast(flpListBox.Controls(0), ctrlMultiAnswersItem)
            With item
                flpListBox.Controls.Remove(item)
                RemoveHandler .btnDeleteAnswer.Click, AddressOf btnDeleteClicked
                RemoveHandler .txtAnswer.KeyDown, AddressOf textBoxKeyDowned
                .Dispose()
            End With
        Loop

        flpListBox.Refresh()

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Raised with this control as sender and the clicked row's current index. The row is not
    ''' removed here, so the listener decides whether to call Remove.
    ''' </summary>
    Public Event btnDeleteClick(ByVal sender As Object, ByVal Index As Integer)

    ''' <summary>
    ''' Carries the original KeyEventArgs typed as EventArgs, so listeners must cast it back to
    ''' KeyEventArgs to read the key.
    ''' </summary>
    Public Event textBoxKeyDown(ByVal sender As Object, ByVal e As System.EventArgs, ByVal Index As Integer)

    Private Sub btnDeleteClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is the button inside the row, so its parent's name is the row key. IndexOfKey
        ' gives the row's position at the moment of the click.
        RaiseEvent btnDeleteClick(Me, flpListBox.Controls.IndexOfKey(sender.parent.name))
    End Sub

    Private Sub textBoxKeyDowned(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        RaiseEvent textBoxKeyDown(Me, e, flpListBox.Controls.IndexOfKey(sender.parent.name))
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return flpListBox.Controls.Count
        End Get
    End Property

    ''' <summary>
    ''' Anchors the first row top-left and sets it to the panel width. Later rows are anchored left
    ''' and right instead, so the panel's layout sets their width rather than this method.
    ''' </summary>
    Private Sub SetupAnchors()
        If flpListBox.Controls.Count > 0 Then
            For i As Integer = 0 To flpListBox.Controls.Count - 1
                With DirectCast(flpListBox.Controls(i), ctrlMultiAnswersItem)
                    If i = 0 Then
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Left
                        .Width = flpListBox.Width
                    Else
                        .Anchor = AnchorStyles.Left Or AnchorStyles.Right
                    End If
                End With
            Next
        End If


        flpListBox.Refresh()
    End Sub

    Private Sub flpListBox_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flpListBox.Resize
        resizeLayout()
    End Sub

    Private Sub resizeLayout()
        ' Only row 0 is given an explicit width here. The other rows rely on the anchors that
        ' SetupAnchors set.
        If (Not flpListBox.Controls.Count = 0) Then
            flpListBox.Controls(0).Width = flpListBox.Width
        End If

        ' In checkbox mode the check box and delete button are shown, and the text box width stops
        ' at the check box.
        If listType = "checkbox" Then

            If flpListBox.Controls.Count > 0 Then
                For i As Integer = 0 To flpListBox.Controls.Count - 1
                    With DirectCast(flpListBox.Controls(i), ctrlMultiAnswersItem)
                        .chkRight.Visible = True
                        ' The width equals the check box's left coordinate; for example,
                        ' chkRight.Left = 250 gives a 250-pixel text box.
                        .txtAnswer.Width = .chkRight.Left
                        .btnDeleteAnswer.Visible = True
                    End With
                Next
            End If

            flpListBox.Refresh()

        ElseIf listType = "textbox" Then

            ' In textbox mode the check box and delete button are hidden, and the text box takes
            ' the row's full width.
            If flpListBox.Controls.Count > 0 Then
                For i As Integer = 0 To flpListBox.Controls.Count - 1
                    With DirectCast(flpListBox.Controls(i), ctrlMultiAnswersItem)
                        .chkRight.Visible = False
                        .txtAnswer.Width = .Width
                        .btnDeleteAnswer.Visible = False
                    End With
                Next
            End If

            flpListBox.Refresh()

        Else

            ' Any other value, including "default" and the initial Nothing, shows only the delete
            ' button. The text box is sized 6 pixels short of the button's left edge, so it is 394
            ' wide when that edge is 400.
            If flpListBox.Controls.Count > 0 Then
                For i As Integer = 0 To flpListBox.Controls.Count - 1
                    With DirectCast(flpListBox.Controls(i), ctrlMultiAnswersItem)
                        .chkRight.Visible = False
                        .btnDeleteAnswer.Visible = True
                        .txtAnswer.Width = .btnDeleteAnswer.Left - 6
                    End With
                Next
            End If


            flpListBox.Refresh()

        End If

    End Sub


End Class
