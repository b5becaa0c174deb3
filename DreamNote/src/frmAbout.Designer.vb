<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.panControlBox = New System.Windows.Forms.Panel
        Me.btnMinimize = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.labTitle = New System.Windows.Forms.Label
        Me.panTitle = New System.Windows.Forms.Panel
        Me.btnCloseForm = New System.Windows.Forms.Button
        Me.linkHomepage = New System.Windows.Forms.LinkLabel
        Me.txtAbout = New System.Windows.Forms.TextBox
        Me.piclogo = New System.Windows.Forms.PictureBox
        Me.labInfo = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.panControlBox.SuspendLayout()
        Me.panTitle.SuspendLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panControlBox
        '
        Me.panControlBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panControlBox.Controls.Add(Me.btnMinimize)
        Me.panControlBox.Controls.Add(Me.btnClose)
        Me.panControlBox.Location = New System.Drawing.Point(502, 3)
        Me.panControlBox.Name = "panControlBox"
        Me.panControlBox.Size = New System.Drawing.Size(93, 35)
        Me.panControlBox.TabIndex = 23
        '
        'btnMinimize
        '
        Me.btnMinimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnMinimize.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnMinimize.FlatAppearance.BorderSize = 0
        Me.btnMinimize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMinimize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.ForeColor = System.Drawing.Color.Black
        Me.btnMinimize.Image = My.Resources.Resources.cmd_min
        Me.btnMinimize.Location = New System.Drawing.Point(8, 0)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(36, 35)
        Me.btnMinimize.TabIndex = 21
        Me.btnMinimize.TabStop = False
        Me.btnMinimize.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources.cmd_close
        Me.btnClose.Location = New System.Drawing.Point(50, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(36, 35)
        Me.btnClose.TabIndex = 23
        Me.btnClose.TabStop = False
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'labTitle
        '
        Me.labTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold)
        Me.labTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labTitle.Location = New System.Drawing.Point(0, 13)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(598, 18)
        Me.labTitle.TabIndex = 24
        Me.labTitle.Text = "드림노트에 대하여..."
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panTitle
        '
        Me.panTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panTitle.Controls.Add(Me.panControlBox)
        Me.panTitle.Controls.Add(Me.labTitle)
        Me.panTitle.Location = New System.Drawing.Point(2, 2)
        Me.panTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(598, 44)
        Me.panTitle.TabIndex = 52
        '
        'btnCloseForm
        '
        Me.btnCloseForm.BackColor = System.Drawing.Color.Gray
        Me.btnCloseForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseForm.FlatAppearance.BorderSize = 0
        Me.btnCloseForm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCloseForm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnCloseForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseForm.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCloseForm.ForeColor = System.Drawing.Color.White
        Me.btnCloseForm.Location = New System.Drawing.Point(454, 397)
        Me.btnCloseForm.Name = "btnCloseForm"
        Me.btnCloseForm.Size = New System.Drawing.Size(136, 45)
        Me.btnCloseForm.TabIndex = 53
        Me.btnCloseForm.Text = "닫기 (&C)"
        Me.btnCloseForm.UseVisualStyleBackColor = False
        '
        'linkHomepage
        '
        Me.linkHomepage.AutoSize = True
        Me.linkHomepage.Location = New System.Drawing.Point(72, 406)
        Me.linkHomepage.Name = "linkHomepage"
        Me.linkHomepage.Size = New System.Drawing.Size(200, 20)
        Me.linkHomepage.TabIndex = 54
        Me.linkHomepage.TabStop = True
        Me.linkHomepage.Text = "http://homepage.example/"
        '
        'txtAbout
        '
        Me.txtAbout.BackColor = System.Drawing.Color.White
        Me.txtAbout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAbout.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtAbout.Location = New System.Drawing.Point(12, 151)
        Me.txtAbout.Multiline = True
        Me.txtAbout.Name = "txtAbout"
        Me.txtAbout.ReadOnly = True
        Me.txtAbout.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAbout.Size = New System.Drawing.Size(578, 226)
        Me.txtAbout.TabIndex = 55
        Me.txtAbout.Text = resources.GetString("txtAbout.Text")
        '
        'piclogo
        '
        Me.piclogo.Image = CType(resources.GetObject("piclogo.Image"), System.Drawing.Image)
        Me.piclogo.Location = New System.Drawing.Point(25, 59)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(330, 73)
        Me.piclogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.piclogo.TabIndex = 56
        Me.piclogo.TabStop = False
        '
        'labInfo
        '
        Me.labInfo.AutoSize = True
        Me.labInfo.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labInfo.ForeColor = System.Drawing.Color.Gray
        Me.labInfo.Location = New System.Drawing.Point(373, 72)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(32, 17)
        Me.labInfo.TabIndex = 57
        Me.labInfo.Text = "Info"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 396)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'frmAbout
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(602, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.labInfo)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.txtAbout)
        Me.Controls.Add(Me.linkHomepage)
        Me.Controls.Add(Me.btnCloseForm)
        Me.Controls.Add(Me.panTitle)
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "드림노트에 대하여..."
        Me.panControlBox.ResumeLayout(False)
        Me.panTitle.ResumeLayout(False)
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents btnCloseForm As System.Windows.Forms.Button
    Friend WithEvents linkHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAbout As System.Windows.Forms.TextBox
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents labInfo As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
