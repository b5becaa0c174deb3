<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMultiAnswers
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
        Me.flpListBox = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'flpListBox
        '
        Me.flpListBox.AutoSize = True
        Me.flpListBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.flpListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpListBox.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpListBox.Location = New System.Drawing.Point(0, 0)
        Me.flpListBox.Margin = New System.Windows.Forms.Padding(0)
        Me.flpListBox.Name = "flpListBox"
        Me.flpListBox.Size = New System.Drawing.Size(150, 150)
        Me.flpListBox.TabIndex = 0
        Me.flpListBox.WrapContents = False
        '
        'ctrlMultiAnswers
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Controls.Add(Me.flpListBox)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ctrlMultiAnswers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flpListBox As System.Windows.Forms.FlowLayoutPanel

End Class
