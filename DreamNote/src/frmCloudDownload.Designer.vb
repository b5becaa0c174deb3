<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCloudDownload
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCloudDownload))
        Me.pbarThis = New System.Windows.Forms.ProgressBar()
        Me.pbarTotal = New System.Windows.Forms.ProgressBar()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.labTotal = New System.Windows.Forms.Label()
        Me.labThis = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'pbarThis
        '
        Me.pbarThis.Location = New System.Drawing.Point(24, 44)
        Me.pbarThis.MarqueeAnimationSpeed = 10
        Me.pbarThis.Name = "pbarThis"
        Me.pbarThis.Size = New System.Drawing.Size(288, 24)
        Me.pbarThis.TabIndex = 0
        '
        'pbarTotal
        '
        Me.pbarTotal.Location = New System.Drawing.Point(24, 114)
        Me.pbarTotal.Name = "pbarTotal"
        Me.pbarTotal.Size = New System.Drawing.Size(288, 24)
        Me.pbarTotal.TabIndex = 0
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.Location = New System.Drawing.Point(55, 282)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(53, 20)
        Me.labStatus.TabIndex = 1
        Me.labStatus.Text = "Label1"
        Me.labStatus.Visible = False
        '
        'labTotal
        '
        Me.labTotal.AutoSize = True
        Me.labTotal.Location = New System.Drawing.Point(20, 91)
        Me.labTotal.Name = "labTotal"
        Me.labTotal.Size = New System.Drawing.Size(74, 20)
        Me.labTotal.TabIndex = 1
        Me.labTotal.Text = "전체 파일"
        '
        'labThis
        '
        Me.labThis.AutoSize = True
        Me.labThis.Location = New System.Drawing.Point(20, 21)
        Me.labThis.Name = "labThis"
        Me.labThis.Size = New System.Drawing.Size(74, 20)
        Me.labThis.TabIndex = 1
        Me.labThis.Text = "현재 파일"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(104, 164)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(123, 34)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "취소(&C)"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCloudDownload
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(337, 219)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.labThis)
        Me.Controls.Add(Me.labTotal)
        Me.Controls.Add(Me.labStatus)
        Me.Controls.Add(Me.pbarTotal)
        Me.Controls.Add(Me.pbarThis)
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCloudDownload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "클라우드 다운로드"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbarThis As System.Windows.Forms.ProgressBar
    Friend WithEvents pbarTotal As System.Windows.Forms.ProgressBar
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents labTotal As System.Windows.Forms.Label
    Friend WithEvents labThis As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
