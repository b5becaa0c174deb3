<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMultiAnswersItem
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtAnswer = New System.Windows.Forms.TextBox()
        Me.btnDeleteAnswer = New System.Windows.Forms.Button()
        Me.chkRight = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtAnswer
        '
        Me.txtAnswer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnswer.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtAnswer.Location = New System.Drawing.Point(0, 0)
        Me.txtAnswer.Margin = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(219, 29)
        Me.txtAnswer.TabIndex = 0
        '
        'btnDeleteAnswer
        '
        Me.btnDeleteAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAnswer.BackColor = System.Drawing.Color.Gray
        Me.btnDeleteAnswer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteAnswer.FlatAppearance.BorderSize = 0
        Me.btnDeleteAnswer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnDeleteAnswer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnDeleteAnswer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAnswer.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDeleteAnswer.ForeColor = System.Drawing.Color.White
        Me.btnDeleteAnswer.Location = New System.Drawing.Point(251, 0)
        Me.btnDeleteAnswer.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDeleteAnswer.Name = "btnDeleteAnswer"
        Me.btnDeleteAnswer.Size = New System.Drawing.Size(74, 29)
        Me.btnDeleteAnswer.TabIndex = 15
        Me.btnDeleteAnswer.Text = "삭제"
        Me.btnDeleteAnswer.UseVisualStyleBackColor = False
        '
        'chkRight
        '
        Me.chkRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRight.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRight.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.chkRight.FlatAppearance.BorderSize = 2
        Me.chkRight.Font = New System.Drawing.Font("굴림", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkRight.Location = New System.Drawing.Point(226, 0)
        Me.chkRight.Name = "chkRight"
        Me.chkRight.Size = New System.Drawing.Size(22, 29)
        Me.chkRight.TabIndex = 19
        Me.chkRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRight.UseVisualStyleBackColor = True
        Me.chkRight.Visible = False
        '
        'ctrlMultiAnswersItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Controls.Add(Me.chkRight)
        Me.Controls.Add(Me.btnDeleteAnswer)
        Me.Controls.Add(Me.txtAnswer)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ctrlMultiAnswersItem"
        Me.Size = New System.Drawing.Size(325, 36)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAnswer As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteAnswer As System.Windows.Forms.Button
    Friend WithEvents chkRight As System.Windows.Forms.CheckBox

End Class
