<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMultiChoicesItem
    Inherits System.Windows.Forms.UserControl

    'Control은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panTable = New System.Windows.Forms.TableLayoutPanel
        Me.panFlowable = New System.Windows.Forms.FlowLayoutPanel
        Me.labText = New System.Windows.Forms.LinkLabel
        Me.labNumber = New System.Windows.Forms.Label
        Me.panTable.SuspendLayout()
        Me.panFlowable.SuspendLayout()
        Me.SuspendLayout()
        '
        'panTable
        '
        Me.panTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panTable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panTable.BackColor = System.Drawing.Color.Transparent
        Me.panTable.ColumnCount = 2
        Me.panTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.panTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.panTable.Controls.Add(Me.panFlowable, 1, 0)
        Me.panTable.Controls.Add(Me.labNumber, 0, 0)
        Me.panTable.Location = New System.Drawing.Point(0, 0)
        Me.panTable.Name = "panTable"
        Me.panTable.RowCount = 1
        Me.panTable.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.panTable.Size = New System.Drawing.Size(200, 84)
        Me.panTable.TabIndex = 19
        '
        'panFlowable
        '
        Me.panFlowable.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panFlowable.BackColor = System.Drawing.Color.Gray
        Me.panFlowable.Controls.Add(Me.labText)
        Me.panFlowable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.panFlowable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panFlowable.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.panFlowable.Location = New System.Drawing.Point(37, 0)
        Me.panFlowable.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.panFlowable.Name = "panFlowable"
        Me.panFlowable.Size = New System.Drawing.Size(163, 84)
        Me.panFlowable.TabIndex = 22
        '
        'labText
        '
        Me.labText.AutoSize = True
        Me.labText.BackColor = System.Drawing.Color.Transparent
        Me.labText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labText.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labText.ForeColor = System.Drawing.Color.White
        Me.labText.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.labText.LinkColor = System.Drawing.Color.White
        Me.labText.Location = New System.Drawing.Point(0, 0)
        Me.labText.Margin = New System.Windows.Forms.Padding(0)
        Me.labText.Name = "labText"
        Me.labText.Padding = New System.Windows.Forms.Padding(0, 0, 10, 10)
        Me.labText.Size = New System.Drawing.Size(159, 110)
        Me.labText.TabIndex = 1
        Me.labText.TabStop = True
        Me.labText.Text = "객관식 답 객관식 답 객관식 답 객관식 답 객관식 답 객관식 답 객관식 답 객관식 답 객관식 답 "
        Me.labText.VisitedLinkColor = System.Drawing.Color.White
        '
        'labNumber
        '
        Me.labNumber.BackColor = System.Drawing.Color.Gray
        Me.labNumber.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labNumber.Location = New System.Drawing.Point(0, 0)
        Me.labNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.labNumber.Name = "labNumber"
        Me.labNumber.Size = New System.Drawing.Size(36, 60)
        Me.labNumber.TabIndex = 21
        Me.labNumber.Text = "1"
        Me.labNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ctrlMultiChoicesItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Controls.Add(Me.panTable)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.MinimumSize = New System.Drawing.Size(200, 30)
        Me.Name = "ctrlMultiChoicesItem"
        Me.Size = New System.Drawing.Size(200, 84)
        Me.panTable.ResumeLayout(False)
        Me.panFlowable.ResumeLayout(False)
        Me.panFlowable.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panFlowable As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labText As System.Windows.Forms.LinkLabel
    Friend WithEvents labNumber As System.Windows.Forms.Label

End Class
