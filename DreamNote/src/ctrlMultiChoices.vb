''' <summary>
''' Shows a vertical list of answer rows, each a ctrlMultiChoicesItem held in flpListBox, and
''' reports clicks on them by row index. Each row keeps its state in Tags: labText.Tag 1 means
''' selected, the row's own Tag "1" means right, panFlowable.Tag keeps the text as first added and
''' labNumber.Tag keeps the number shown before selection. AddSelection gives each row a unique Name
''' and wires its label and panel clicks to itemClicked. itemClicked turns a click back into an
''' index by looking up that Name. Remove and Clear unhook and dispose rows, and every add, remove
''' or resize stretches all rows to the list's width.
''' </summary>
Public Class ctrlMultiChoices
    Public Delegate Sub itemClickEventHandler(ByVal sender As Object, ByVal Index As Integer)
    Public Event itemClick As itemClickEventHandler
    ''' <summary>
    ''' WS_EX_COMPOSITED makes Windows paint this control and its children in one double-buffered
    ''' pass, so restyling or re-laying out rows flickers less.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Only records the last value passed to setEnabled, for isEnabled to return.
    ''' </summary>
    Private isEnabledControl As Boolean
    ''' <summary>
    ''' Only rows present at the call are updated. A row added later keeps isSelectionEnabled at its
    ''' default False, so it gets no hover colouring until setEnabled is called again.
    ''' </summary>
    Public Sub setEnabled(ByVal enabled As Boolean)
        If enabled = True Then
            isEnabledControl = True
        Else
            isEnabledControl = False
        End If
        For Item As Integer = 0 To flpListBox.Controls.Count - 1
            ' Every control in flpListBox is taken to be a ctrlMultiChoicesItem; any other control
            ' would make this conversion throw.
            Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Item)
            cItem.isSelectionEnabled = enabled
        Next
    End Sub
    Public Function isEnabled() As Boolean
        Return isEnabledControl
    End Function
    ''' <summary>
    ''' Returns the displayed text, which ItemSetString may have replaced; ItemOriginalTextAt
    ''' returns the copy stored when the row was added. An index outside 0 to Count-1 throws.
    ''' </summary>
    Public Function ItemAt(ByVal Index As Integer) As String
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        Return cItem.labText.Text
    End Function
    Public Function ItemOriginalTextAt(ByVal Index As Integer) As String
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        Return cItem.panFlowable.Tag
    End Function
    Public Function ItemSelectedAt(ByVal Index As Integer) As Boolean
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        ' A row never passed to ItemSetSelect has a Tag of Nothing, which compares unequal to 1,
        ' so it reads as unselected.
        If cItem.labText.Tag = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function ItemIsRightAt(ByVal Index As Integer) As Boolean
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        ' The Tag holds the String "1" or "0" from AddSelection; the late-bound comparison
        ' converts "1" to the number 1, so a right row returns True.
        If cItem.Tag = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub ItemSetString(ByVal Index As Integer, ByVal text As String)
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        cItem.labText.Text = text
    End Sub
    Public Sub ItemSetSelect(ByVal Index As Integer, ByVal selected As Boolean)
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        If selected Then
            ' Selecting swaps the number badge for a check mark, and a new bold Font is built from
            ' the current one on each call.
            cItem.labText.Tag = 1
            cItem.labText.LinkColor = Color.Yellow
            cItem.labNumber.Text = "✓"
            cItem.labNumber.ForeColor = Color.DimGray
            cItem.labNumber.BackColor = Color.Yellow
            cItem.labText.Font = New Font(cItem.labText.Font, FontStyle.Bold)
        Else
            cItem.labText.Tag = 0
            ' Restores the number saved in labNumber.Tag by AddSelection, undoing the "✓".
            cItem.labNumber.Text = cItem.labNumber.Tag
            cItem.labText.LinkColor = Color.White
            cItem.labNumber.ForeColor = Color.White
            cItem.labNumber.BackColor = Color.Gray
            cItem.labText.Font = New Font(cItem.labText.Font, FontStyle.Regular)
        End If
    End Sub
    Public Sub ItemSetRight(ByVal Index As Integer, ByVal right As Boolean)
        Dim cItem As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        ' This only recolours the row. ItemIsRightAt still reads the Tag set in AddSelection, and
        ' the False branch leaves labText.ForeColor as it was.
        If right Then
            cItem.panFlowable.BackColor = Color.SteelBlue
            cItem.labText.ForeColor = Color.White
        Else
            cItem.panFlowable.BackColor = Color.DarkGray
        End If
    End Sub
    Public Sub AddSelection(ByVal num As String, ByVal text As String, ByVal right As Boolean)
        ' The layout is suspended so that adding the row, re-stretching all rows and refreshing
        ' cause a single layout pass at ResumeLayout.
        Me.SuspendLayout()
        Dim item As New ctrlMultiChoicesItem
        With item
            ' The name is the key that Remove(name) and itemClicked look up, so no two rows share one.
            .Name = "item" & Guid.NewGuid().ToString("N")
            ' Under Mono a row first laid out at its designer width keeps that taller height, and
            ' the rows below overlap it, so it takes the list's width before it is added.
            .Width = flpListBox.Width
            ' ToString on a Nothing text or num throws NullReferenceException.
            .labText.Text = text.ToString
            .panFlowable.Tag = text.ToString
            .labNumber.Text = num.ToString
            .labNumber.Tag = num
            If right Then
                .Tag = "1"
            Else
                .Tag = "0"
            End If
        End With
        ' Clicks on either the label or the background panel go to itemClicked; Remove and Clear
        ' detach both handlers before disposing the row.
        AddHandler item.labText.Click, AddressOf itemClicked
        AddHandler item.panFlowable.Click, AddressOf itemClicked
        flpListBox.Controls.Add(item)
        ' Re-applies the current list width to every row, not just the new one.
        Me.SetupAnchors()
        flpListBox.Refresh()
        Me.ResumeLayout()
    End Sub
    Public Sub Remove(ByVal Index As Integer)
        Me.SuspendLayout()
        Dim cntrlRef As ctrlMultiChoicesItem = flpListBox.Controls.Item(Index)
        ' Resolves the index to the row's unique Name and delegates. The nested SuspendLayout and
        ' ResumeLayout calls stay balanced.
        Remove(cntrlRef.Name)
        Me.ResumeLayout()
    End Sub
    Public Sub Remove(ByVal name As String)
        Me.SuspendLayout()
        ' The lookup by key returns Nothing for an unknown name, and the RemoveHandler lines below
        ' would then throw.
        Dim cntrlRef As ctrlMultiChoicesItem = flpListBox.Controls.Item(name)
        flpListBox.Controls.Remove(cntrlRef)
        RemoveHandler cntrlRef.labText.Click, AddressOf itemClicked
        RemoveHandler cntrlRef.panFlowable.Click, AddressOf itemClicked
        cntrlRef.Dispose()
        Me.SetupAnchors()
        flpListBox.Refresh()
        Me.ResumeLayout()
    End Sub
    Public Sub Clear()
        Me.SuspendLayout()
        ' Always takes index 0, because each removal shifts the remaining rows down; the loop ends
        ' once the collection is empty.
        Do Until flpListBox.Controls.Count = 0
            Dim cntrlRef As ctrlMultiChoicesItem = flpListBox.Controls.Item(0)
            flpListBox.Controls.Remove(cntrlRef)
            RemoveHandler cntrlRef.labText.Click, AddressOf itemClicked
            RemoveHandler cntrlRef.panFlowable.Click, AddressOf itemClicked
            cntrlRef.Dispose()
        Loop
        flpListBox.Refresh()
        Me.ResumeLayout()
    End Sub
    Public ReadOnly Property Count() As Integer
        Get
            Return flpListBox.Controls.Count
        End Get
    End Property
    Private Sub SetupAnchors()
        If flpListBox.Controls.Count > 0 Then
            For Item As Integer = 0 To flpListBox.Controls.Count - 1
                Dim ctrlRef As ctrlMultiChoicesItem = flpListBox.Controls.Item(Item)
                ctrlRef.Width = flpListBox.Width
            Next
        End If
        flpListBox.Refresh()
    End Sub
    Private Sub flpListBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles flpListBox.Resize
        resizeLayout()
    End Sub
    Private Sub resizeLayout()
        If flpListBox.Controls.Count <> 0 Then
            ' Row 0 is widened here and then again by the loop below, which covers every row.
            flpListBox.Controls.Item(0).Width = flpListBox.Width
        End If
        If flpListBox.Controls.Count > 0 Then
            For Item As Integer = 0 To flpListBox.Controls.Count - 1
                Dim ctrlRef As ctrlMultiChoicesItem = flpListBox.Controls.Item(Item)
                ctrlRef.Width = flpListBox.Width
            Next
        End If
        flpListBox.Refresh()
    End Sub
    Private Sub itemClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The exact type test tells panFlowable apart from labText. The label sits one container
        ' deeper, so it needs one more Parent to reach the row. For example, clicking the third
        ' row's label walks up three parents to the row, whose Name gives IndexOfKey 2; an
        ' unmatched name would give -1.
        If sender.GetType Is GetType(FlowLayoutPanel) Then
            RaiseEvent itemClick(Me, flpListBox.Controls.IndexOfKey(sender.parent.parent.name))
        Else
            RaiseEvent itemClick(Me, flpListBox.Controls.IndexOfKey(sender.parent.parent.parent.name))
        End If
    End Sub
    Private Sub flpListBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles flpListBox.Paint

    End Sub
    Private Sub ctrlMultiChoices_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub
End Class
