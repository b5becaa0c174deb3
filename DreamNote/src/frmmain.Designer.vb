<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.panTitle = New System.Windows.Forms.Panel
        Me.panControlBox = New System.Windows.Forms.Panel
        Me.btnMinimize = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.labNickname = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.panTools = New System.Windows.Forms.Panel
        Me.btnCloud = New System.Windows.Forms.Button
        Me.panTools_Liner = New System.Windows.Forms.Panel
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnEditNote = New System.Windows.Forms.Button
        Me.btnNewMix = New System.Windows.Forms.Button
        Me.btnNewCard = New System.Windows.Forms.Button
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.txtid = New System.Windows.Forms.TextBox
        Me.txtpw = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnLogIn = New System.Windows.Forms.Button
        Me.panLogin = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.chkSaveUsername = New System.Windows.Forms.CheckBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.linkReport = New System.Windows.Forms.LinkLabel
        Me.linkAsk = New System.Windows.Forms.LinkLabel
        Me.panUserInfo = New System.Windows.Forms.Panel
        Me.btnLogOut = New System.Windows.Forms.Button
        Me.btnAccountInfo = New System.Windows.Forms.Button
        Me.btnSubscribeMore = New System.Windows.Forms.Button
        Me.labMyMsg = New System.Windows.Forms.Label
        Me.picCustomLogo = New System.Windows.Forms.PictureBox
        Me.panLoading = New System.Windows.Forms.Panel
        Me.labLoading = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.labVer = New System.Windows.Forms.Label
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.panInfoOuter = New System.Windows.Forms.Panel
        Me.btnSetting = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.piclogo = New System.Windows.Forms.PictureBox
        Me.picbg = New System.Windows.Forms.PictureBox
        Me.panTitle.SuspendLayout()
        Me.panControlBox.SuspendLayout()
        Me.panTools.SuspendLayout()
        Me.panLogin.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panUserInfo.SuspendLayout()
        CType(Me.picCustomLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLoading.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panInfoOuter.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panTitle
        '
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panTitle.Controls.Add(Me.panControlBox)
        Me.panTitle.Controls.Add(Me.labNickname)
        Me.panTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTitle.Location = New System.Drawing.Point(1, 1)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(781, 44)
        Me.panTitle.TabIndex = 7
        '
        'panControlBox
        '
        Me.panControlBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panControlBox.Controls.Add(Me.btnMinimize)
        Me.panControlBox.Controls.Add(Me.btnClose)
        Me.panControlBox.Location = New System.Drawing.Point(685, 3)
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
        Me.btnMinimize.Image = Global.DreamNote.My.Resources.Resources.cmd_min
        Me.btnMinimize.Location = New System.Drawing.Point(8, 0)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(36, 35)
        Me.btnMinimize.TabIndex = 0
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
        Me.btnClose.Image = Global.DreamNote.My.Resources.Resources.cmd_close
        Me.btnClose.Location = New System.Drawing.Point(50, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(36, 35)
        Me.btnClose.TabIndex = 1
        Me.btnClose.TabStop = False
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'labNickname
        '
        Me.labNickname.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labNickname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.labNickname.Location = New System.Drawing.Point(388, 12)
        Me.labNickname.Name = "labNickname"
        Me.labNickname.Size = New System.Drawing.Size(291, 20)
        Me.labNickname.TabIndex = 0
        Me.labNickname.Text = "User Nickname"
        Me.labNickname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("맑은 고딕", 9.25!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(218, 508)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Beta Version (Build 1789)"
        '
        'panTools
        '
        Me.panTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.panTools.Controls.Add(Me.btnCloud)
        Me.panTools.Controls.Add(Me.panTools_Liner)
        Me.panTools.Controls.Add(Me.btnStart)
        Me.panTools.Controls.Add(Me.btnEditNote)
        Me.panTools.Controls.Add(Me.btnNewMix)
        Me.panTools.Controls.Add(Me.btnNewCard)
        Me.panTools.Location = New System.Drawing.Point(1, 180)
        Me.panTools.Margin = New System.Windows.Forms.Padding(1)
        Me.panTools.Name = "panTools"
        Me.panTools.Size = New System.Drawing.Size(781, 140)
        Me.panTools.TabIndex = 9
        Me.panTools.Visible = False
        '
        'btnCloud
        '
        Me.btnCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloud.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCloud.FlatAppearance.BorderSize = 0
        Me.btnCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloud.Font = New System.Drawing.Font("맑은 고딕", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCloud.Image = CType(resources.GetObject("btnCloud.Image"), System.Drawing.Image)
        Me.btnCloud.Location = New System.Drawing.Point(420, 4)
        Me.btnCloud.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCloud.Name = "btnCloud"
        Me.btnCloud.Size = New System.Drawing.Size(140, 140)
        Me.btnCloud.TabIndex = 5
        Me.btnCloud.UseVisualStyleBackColor = False
        '
        'panTools_Liner
        '
        Me.panTools_Liner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panTools_Liner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTools_Liner.Location = New System.Drawing.Point(0, 0)
        Me.panTools_Liner.Name = "panTools_Liner"
        Me.panTools_Liner.Size = New System.Drawing.Size(781, 4)
        Me.panTools_Liner.TabIndex = 4
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStart.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("맑은 고딕", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.Location = New System.Drawing.Point(562, 0)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(0)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(220, 140)
        Me.btnStart.TabIndex = 3
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnEditNote
        '
        Me.btnEditNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnEditNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditNote.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEditNote.FlatAppearance.BorderSize = 0
        Me.btnEditNote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnEditNote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnEditNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditNote.Font = New System.Drawing.Font("맑은 고딕", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnEditNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEditNote.Image = CType(resources.GetObject("btnEditNote.Image"), System.Drawing.Image)
        Me.btnEditNote.Location = New System.Drawing.Point(280, 0)
        Me.btnEditNote.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEditNote.Name = "btnEditNote"
        Me.btnEditNote.Size = New System.Drawing.Size(140, 140)
        Me.btnEditNote.TabIndex = 2
        Me.btnEditNote.UseVisualStyleBackColor = False
        '
        'btnNewMix
        '
        Me.btnNewMix.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnNewMix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewMix.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnNewMix.FlatAppearance.BorderSize = 0
        Me.btnNewMix.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnNewMix.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnNewMix.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewMix.Font = New System.Drawing.Font("맑은 고딕", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnNewMix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnNewMix.Image = CType(resources.GetObject("btnNewMix.Image"), System.Drawing.Image)
        Me.btnNewMix.Location = New System.Drawing.Point(140, 0)
        Me.btnNewMix.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNewMix.Name = "btnNewMix"
        Me.btnNewMix.Size = New System.Drawing.Size(140, 140)
        Me.btnNewMix.TabIndex = 1
        Me.btnNewMix.UseVisualStyleBackColor = False
        '
        'btnNewCard
        '
        Me.btnNewCard.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnNewCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewCard.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnNewCard.FlatAppearance.BorderSize = 0
        Me.btnNewCard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnNewCard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnNewCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewCard.Font = New System.Drawing.Font("맑은 고딕", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnNewCard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnNewCard.Image = CType(resources.GetObject("btnNewCard.Image"), System.Drawing.Image)
        Me.btnNewCard.Location = New System.Drawing.Point(0, 0)
        Me.btnNewCard.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNewCard.Name = "btnNewCard"
        Me.btnNewCard.Size = New System.Drawing.Size(140, 140)
        Me.btnNewCard.TabIndex = 0
        Me.btnNewCard.UseVisualStyleBackColor = False
        '
        'txtid
        '
        Me.txtid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtid.Location = New System.Drawing.Point(97, 26)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(172, 20)
        Me.txtid.TabIndex = 0
        '
        'txtpw
        '
        Me.txtpw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtpw.Location = New System.Drawing.Point(97, 64)
        Me.txtpw.Name = "txtpw"
        Me.txtpw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpw.Size = New System.Drawing.Size(172, 20)
        Me.txtpw.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(27, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "E-mail"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(7, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Password"
        '
        'btnLogIn
        '
        Me.btnLogIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.btnLogIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogIn.FlatAppearance.BorderSize = 0
        Me.btnLogIn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnLogIn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnLogIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogIn.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnLogIn.ForeColor = System.Drawing.Color.White
        Me.btnLogIn.Location = New System.Drawing.Point(91, 135)
        Me.btnLogIn.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnLogIn.Name = "btnLogIn"
        Me.btnLogIn.Size = New System.Drawing.Size(104, 48)
        Me.btnLogIn.TabIndex = 2
        Me.btnLogIn.Text = "로그인 (&L)"
        Me.btnLogIn.UseVisualStyleBackColor = False
        '
        'panLogin
        '
        Me.panLogin.BackColor = System.Drawing.Color.Transparent
        Me.panLogin.Controls.Add(Me.Button1)
        Me.panLogin.Controls.Add(Me.chkSaveUsername)
        Me.panLogin.Controls.Add(Me.txtpw)
        Me.panLogin.Controls.Add(Me.btnLogIn)
        Me.panLogin.Controls.Add(Me.txtid)
        Me.panLogin.Controls.Add(Me.Label1)
        Me.panLogin.Controls.Add(Me.Label2)
        Me.panLogin.Controls.Add(Me.PictureBox4)
        Me.panLogin.Controls.Add(Me.PictureBox3)
        Me.panLogin.Location = New System.Drawing.Point(26, 106)
        Me.panLogin.Name = "panLogin"
        Me.panLogin.Size = New System.Drawing.Size(286, 199)
        Me.panLogin.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gray
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(200, 135)
        Me.Button1.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 48)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "가입 (&S)"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'chkSaveUsername
        '
        Me.chkSaveUsername.AutoSize = True
        Me.chkSaveUsername.Location = New System.Drawing.Point(91, 101)
        Me.chkSaveUsername.Name = "chkSaveUsername"
        Me.chkSaveUsername.Size = New System.Drawing.Size(133, 24)
        Me.chkSaveUsername.TabIndex = 12
        Me.chkSaveUsername.Text = "아이디 저장 (&A)"
        Me.chkSaveUsername.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(85, 54)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(195, 41)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 13
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(85, 15)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(195, 41)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 13
        Me.PictureBox3.TabStop = False
        '
        'linkReport
        '
        Me.linkReport.AutoSize = True
        Me.linkReport.BackColor = System.Drawing.Color.Transparent
        Me.linkReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkReport.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.linkReport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkReport.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.linkReport.Location = New System.Drawing.Point(45, 508)
        Me.linkReport.Name = "linkReport"
        Me.linkReport.Size = New System.Drawing.Size(78, 17)
        Me.linkReport.TabIndex = 2
        Me.linkReport.TabStop = True
        Me.linkReport.Text = "버그 리포트"
        '
        'linkAsk
        '
        Me.linkAsk.AutoSize = True
        Me.linkAsk.BackColor = System.Drawing.Color.Transparent
        Me.linkAsk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkAsk.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.linkAsk.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkAsk.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.linkAsk.Location = New System.Drawing.Point(129, 508)
        Me.linkAsk.Name = "linkAsk"
        Me.linkAsk.Size = New System.Drawing.Size(83, 17)
        Me.linkAsk.TabIndex = 3
        Me.linkAsk.TabStop = True
        Me.linkAsk.Text = "문의 및 건의"
        '
        'panUserInfo
        '
        Me.panUserInfo.Controls.Add(Me.btnLogOut)
        Me.panUserInfo.Controls.Add(Me.btnAccountInfo)
        Me.panUserInfo.Controls.Add(Me.btnSubscribeMore)
        Me.panUserInfo.Controls.Add(Me.labMyMsg)
        Me.panUserInfo.Controls.Add(Me.picCustomLogo)
        Me.panUserInfo.Location = New System.Drawing.Point(23, 56)
        Me.panUserInfo.Name = "panUserInfo"
        Me.panUserInfo.Size = New System.Drawing.Size(748, 121)
        Me.panUserInfo.TabIndex = 17
        Me.panUserInfo.Visible = False
        '
        'btnLogOut
        '
        Me.btnLogOut.BackColor = System.Drawing.Color.Gray
        Me.btnLogOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogOut.FlatAppearance.BorderSize = 0
        Me.btnLogOut.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnLogOut.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLogOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogOut.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnLogOut.ForeColor = System.Drawing.Color.White
        Me.btnLogOut.Location = New System.Drawing.Point(649, 73)
        Me.btnLogOut.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnLogOut.Name = "btnLogOut"
        Me.btnLogOut.Size = New System.Drawing.Size(99, 30)
        Me.btnLogOut.TabIndex = 2
        Me.btnLogOut.Text = "로그아웃"
        Me.btnLogOut.UseVisualStyleBackColor = False
        '
        'btnAccountInfo
        '
        Me.btnAccountInfo.BackColor = System.Drawing.Color.Gray
        Me.btnAccountInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAccountInfo.FlatAppearance.BorderSize = 0
        Me.btnAccountInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnAccountInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAccountInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccountInfo.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAccountInfo.ForeColor = System.Drawing.Color.White
        Me.btnAccountInfo.Location = New System.Drawing.Point(649, 39)
        Me.btnAccountInfo.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnAccountInfo.Name = "btnAccountInfo"
        Me.btnAccountInfo.Size = New System.Drawing.Size(99, 30)
        Me.btnAccountInfo.TabIndex = 1
        Me.btnAccountInfo.Text = "정보 수정"
        Me.btnAccountInfo.UseVisualStyleBackColor = False
        '
        'btnSubscribeMore
        '
        Me.btnSubscribeMore.BackColor = System.Drawing.Color.Gray
        Me.btnSubscribeMore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubscribeMore.FlatAppearance.BorderSize = 0
        Me.btnSubscribeMore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSubscribeMore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.btnSubscribeMore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubscribeMore.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSubscribeMore.ForeColor = System.Drawing.Color.White
        Me.btnSubscribeMore.Location = New System.Drawing.Point(649, 5)
        Me.btnSubscribeMore.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnSubscribeMore.Name = "btnSubscribeMore"
        Me.btnSubscribeMore.Size = New System.Drawing.Size(99, 30)
        Me.btnSubscribeMore.TabIndex = 0
        Me.btnSubscribeMore.Text = "구독 연장"
        Me.btnSubscribeMore.UseVisualStyleBackColor = False
        '
        'labMyMsg
        '
        Me.labMyMsg.AutoSize = True
        Me.labMyMsg.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labMyMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labMyMsg.Location = New System.Drawing.Point(8, 52)
        Me.labMyMsg.Name = "labMyMsg"
        Me.labMyMsg.Size = New System.Drawing.Size(113, 17)
        Me.labMyMsg.TabIndex = 1
        Me.labMyMsg.Text = "Basic Information"
        '
        'picCustomLogo
        '
        Me.picCustomLogo.BackColor = System.Drawing.Color.Transparent
        Me.picCustomLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picCustomLogo.Location = New System.Drawing.Point(545, 5)
        Me.picCustomLogo.Name = "picCustomLogo"
        Me.picCustomLogo.Size = New System.Drawing.Size(98, 98)
        Me.picCustomLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCustomLogo.TabIndex = 3
        Me.picCustomLogo.TabStop = False
        '
        'panLoading
        '
        Me.panLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panLoading.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panLoading.BackColor = System.Drawing.Color.White
        Me.panLoading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panLoading.Controls.Add(Me.labLoading)
        Me.panLoading.Controls.Add(Me.PictureBox1)
        Me.panLoading.Location = New System.Drawing.Point(262, 227)
        Me.panLoading.Margin = New System.Windows.Forms.Padding(0)
        Me.panLoading.Name = "panLoading"
        Me.panLoading.Size = New System.Drawing.Size(259, 84)
        Me.panLoading.TabIndex = 48
        Me.panLoading.Visible = False
        '
        'labLoading
        '
        Me.labLoading.AutoSize = True
        Me.labLoading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labLoading.Location = New System.Drawing.Point(70, 31)
        Me.labLoading.Margin = New System.Windows.Forms.Padding(0, 32, 25, 0)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(68, 20)
        Me.labLoading.TabIndex = 3
        Me.labLoading.Text = "여는 중..."
        Me.labLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.DreamNote.My.Resources.Resources.loading2
        Me.PictureBox1.Location = New System.Drawing.Point(18, 21)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'labVer
        '
        Me.labVer.AutoSize = True
        Me.labVer.Font = New System.Drawing.Font("맑은 고딕", 9.25!)
        Me.labVer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVer.Location = New System.Drawing.Point(348, 55)
        Me.labVer.Name = "labVer"
        Me.labVer.Size = New System.Drawing.Size(26, 17)
        Me.labVer.TabIndex = 12
        Me.labVer.Text = "ver"
        '
        'wb
        '
        Me.wb.AllowWebBrowserDrop = False
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.IsWebBrowserContextMenuEnabled = False
        Me.wb.Location = New System.Drawing.Point(1, 1)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.ScriptErrorsSuppressed = True
        Me.wb.Size = New System.Drawing.Size(757, 158)
        Me.wb.TabIndex = 0
        '
        'panInfoOuter
        '
        Me.panInfoOuter.BackColor = System.Drawing.Color.Gray
        Me.panInfoOuter.Controls.Add(Me.wb)
        Me.panInfoOuter.Location = New System.Drawing.Point(12, 334)
        Me.panInfoOuter.Margin = New System.Windows.Forms.Padding(0)
        Me.panInfoOuter.Name = "panInfoOuter"
        Me.panInfoOuter.Padding = New System.Windows.Forms.Padding(1)
        Me.panInfoOuter.Size = New System.Drawing.Size(759, 160)
        Me.panInfoOuter.TabIndex = 15
        '
        'btnSetting
        '
        Me.btnSetting.BackColor = System.Drawing.Color.Gray
        Me.btnSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetting.FlatAppearance.BorderSize = 0
        Me.btnSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetting.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSetting.ForeColor = System.Drawing.Color.White
        Me.btnSetting.Image = CType(resources.GetObject("btnSetting.Image"), System.Drawing.Image)
        Me.btnSetting.Location = New System.Drawing.Point(12, 501)
        Me.btnSetting.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(27, 27)
        Me.btnSetting.TabIndex = 54
        Me.btnSetting.UseVisualStyleBackColor = False
        Me.btnSetting.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(605, 504)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(165, 24)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 53
        Me.PictureBox5.TabStop = False
        '
        'piclogo
        '
        Me.piclogo.Image = CType(resources.GetObject("piclogo.Image"), System.Drawing.Image)
        Me.piclogo.Location = New System.Drawing.Point(31, 29)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(330, 76)
        Me.piclogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.piclogo.TabIndex = 52
        Me.piclogo.TabStop = False
        '
        'picbg
        '
        Me.picbg.Image = CType(resources.GetObject("picbg.Image"), System.Drawing.Image)
        Me.picbg.Location = New System.Drawing.Point(407, 55)
        Me.picbg.Name = "picbg"
        Me.picbg.Size = New System.Drawing.Size(360, 280)
        Me.picbg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picbg.TabIndex = 50
        Me.picbg.TabStop = False
        '
        'frmmain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(783, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.panLoading)
        Me.Controls.Add(Me.panLogin)
        Me.Controls.Add(Me.labVer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.panUserInfo)
        Me.Controls.Add(Me.panInfoOuter)
        Me.Controls.Add(Me.linkAsk)
        Me.Controls.Add(Me.linkReport)
        Me.Controls.Add(Me.panTools)
        Me.Controls.Add(Me.panTitle)
        Me.Controls.Add(Me.picbg)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmmain"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "드림노트 - 예시소프트"
        Me.panTitle.ResumeLayout(False)
        Me.panControlBox.ResumeLayout(False)
        Me.panTools.ResumeLayout(False)
        Me.panLogin.ResumeLayout(False)
        Me.panLogin.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panUserInfo.ResumeLayout(False)
        Me.panUserInfo.PerformLayout()
        CType(Me.picCustomLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLoading.ResumeLayout(False)
        Me.panLoading.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panInfoOuter.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNewCard As System.Windows.Forms.Button
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents panTools As System.Windows.Forms.Panel
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents btnEditNote As System.Windows.Forms.Button
    Friend WithEvents btnNewMix As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents txtpw As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnLogIn As System.Windows.Forms.Button
    Friend WithEvents panLogin As System.Windows.Forms.Panel
    Friend WithEvents linkReport As System.Windows.Forms.LinkLabel
    Friend WithEvents linkAsk As System.Windows.Forms.LinkLabel
    Friend WithEvents panUserInfo As System.Windows.Forms.Panel
    Friend WithEvents labMyMsg As System.Windows.Forms.Label
    Friend WithEvents labNickname As System.Windows.Forms.Label
    Friend WithEvents btnLogOut As System.Windows.Forms.Button
    Friend WithEvents btnAccountInfo As System.Windows.Forms.Button
    Friend WithEvents btnSubscribeMore As System.Windows.Forms.Button
    Friend WithEvents panLoading As System.Windows.Forms.Panel
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picCustomLogo As System.Windows.Forms.PictureBox
    Friend WithEvents panTools_Liner As System.Windows.Forms.Panel
    Friend WithEvents chkSaveUsername As System.Windows.Forms.CheckBox
    Friend WithEvents picbg As System.Windows.Forms.PictureBox
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents labVer As System.Windows.Forms.Label
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents btnCloud As System.Windows.Forms.Button
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents panInfoOuter As System.Windows.Forms.Panel
End Class
