<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectImageFromResource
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectImageFromResource))
        Me.lvlist = New System.Windows.Forms.ListView()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.labInfo = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvlist
        '
        Me.lvlist.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvlist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvlist.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvlist.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lvlist.HideSelection = False
        Me.lvlist.LabelWrap = False
        Me.lvlist.LargeImageList = Me.imgList
        Me.lvlist.Location = New System.Drawing.Point(12, 12)
        Me.lvlist.MultiSelect = False
        Me.lvlist.Name = "lvlist"
        Me.lvlist.Size = New System.Drawing.Size(702, 370)
        Me.lvlist.TabIndex = 0
        Me.lvlist.UseCompatibleStateImageBehavior = False
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgList.ImageSize = New System.Drawing.Size(128, 128)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labInfo)
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 388)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(726, 58)
        Me.Panel1.TabIndex = 2
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(567, 3)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(147, 43)
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "선택 삽입 (&S)"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'labInfo
        '
        Me.labInfo.AutoSize = True
        Me.labInfo.Location = New System.Drawing.Point(12, 19)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(39, 20)
        Me.labInfo.TabIndex = 1
        Me.labInfo.Text = "정보"
        '
        'frmSelectImageFromResource
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(726, 446)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lvlist)
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSelectImageFromResource"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "기존 이미지 선택"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvlist As System.Windows.Forms.ListView
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents labInfo As System.Windows.Forms.Label
End Class
