<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpenNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpenNote))
        Me.panTitle = New System.Windows.Forms.Panel()
        Me.panControlBox = New System.Windows.Forms.Panel()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.lvlist = New System.Windows.Forms.ListView()
        Me.cTitle = New System.Windows.Forms.ColumnHeader()
        Me.cCount = New System.Windows.Forms.ColumnHeader()
        Me.cAuthor = New System.Windows.Forms.ColumnHeader()
        Me.cTestType = New System.Windows.Forms.ColumnHeader()
        Me.cFilePath = New System.Windows.Forms.ColumnHeader()
        Me.cScriptVer = New System.Windows.Forms.ColumnHeader()
        Me.imglist = New System.Windows.Forms.ImageList(Me.components)
        Me.chkRandomize = New System.Windows.Forms.CheckBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.panQuestion = New System.Windows.Forms.Panel()
        Me.cboMultipleNumber = New System.Windows.Forms.ComboBox()
        Me.btnCloseCardOption = New System.Windows.Forms.PictureBox()
        Me.btnCardSubjective = New System.Windows.Forms.Button()
        Me.btnCardMultiple = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panLoading = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labLoading = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkUseTimer = New System.Windows.Forms.CheckBox()
        Me.rdoTimerAll = New System.Windows.Forms.RadioButton()
        Me.txtTimerAll = New System.Windows.Forms.TextBox()
        Me.rdoTimerEach = New System.Windows.Forms.RadioButton()
        Me.txtTimerEach = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panInfoOuter = New System.Windows.Forms.Panel()
        Me.wb = New System.Windows.Forms.WebBrowser()
        Me.btnAddCloud = New System.Windows.Forms.Button()
        Me.btnSharedCloud = New System.Windows.Forms.Button()
        Me.btnDeleteNote = New System.Windows.Forms.Button()
        Me.btnOpenNote = New System.Windows.Forms.Button()
        Me.btnPrivateCloud = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.linkCloudis = New System.Windows.Forms.LinkLabel()
        Me.panUpload = New System.Windows.Forms.Panel()
        Me.btnCloseUpload = New System.Windows.Forms.PictureBox()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.labSite = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panTitle.SuspendLayout()
        Me.panControlBox.SuspendLayout()
        Me.panQuestion.SuspendLayout()
        CType(Me.btnCloseCardOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLoading.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panInfoOuter.SuspendLayout()
        Me.panUpload.SuspendLayout()
        CType(Me.btnCloseUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panTitle
        '
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panTitle.Controls.Add(Me.panControlBox)
        Me.panTitle.Controls.Add(Me.labTitle)
        Me.panTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTitle.Location = New System.Drawing.Point(1, 1)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(898, 44)
        Me.panTitle.TabIndex = 12
        '
        'panControlBox
        '
        Me.panControlBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panControlBox.Controls.Add(Me.btnMinimize)
        Me.panControlBox.Controls.Add(Me.btnClose)
        Me.panControlBox.Location = New System.Drawing.Point(802, 3)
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
        Me.labTitle.Size = New System.Drawing.Size(898, 18)
        Me.labTitle.TabIndex = 24
        Me.labTitle.Text = "테스트 준비 - 드림노트"
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvlist
        '
        Me.lvlist.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvlist.AllowDrop = True
        Me.lvlist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvlist.CheckBoxes = True
        Me.lvlist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cTitle, Me.cCount, Me.cAuthor, Me.cTestType, Me.cFilePath, Me.cScriptVer})
        Me.lvlist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lvlist.FullRowSelect = True
        Me.lvlist.GridLines = True
        Me.lvlist.Location = New System.Drawing.Point(9, 53)
        Me.lvlist.MultiSelect = False
        Me.lvlist.Name = "lvlist"
        Me.lvlist.Size = New System.Drawing.Size(700, 241)
        Me.lvlist.SmallImageList = Me.imglist
        Me.lvlist.TabIndex = 0
        Me.lvlist.UseCompatibleStateImageBehavior = False
        Me.lvlist.View = System.Windows.Forms.View.Details
        '
        'cTitle
        '
        Me.cTitle.Text = "제목"
        Me.cTitle.Width = 420
        '
        'cCount
        '
        Me.cCount.Text = "항목 수"
        Me.cCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cCount.Width = 80
        '
        'cAuthor
        '
        Me.cAuthor.Text = "작성자"
        Me.cAuthor.Width = 130
        '
        'cTestType
        '
        Me.cTestType.DisplayIndex = 5
        Me.cTestType.Text = "노트 유형"
        Me.cTestType.Width = 0
        '
        'cFilePath
        '
        Me.cFilePath.DisplayIndex = 3
        Me.cFilePath.Text = "위치"
        Me.cFilePath.Width = 0
        '
        'cScriptVer
        '
        Me.cScriptVer.DisplayIndex = 4
        Me.cScriptVer.Text = "스크립트 버전"
        Me.cScriptVer.Width = 0
        '
        'imglist
        '
        Me.imglist.ImageStream = CType(resources.GetObject("imglist.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglist.TransparentColor = System.Drawing.Color.Transparent
        Me.imglist.Images.SetKeyName(0, "card")
        Me.imglist.Images.SetKeyName(1, "mix")
        '
        'chkRandomize
        '
        Me.chkRandomize.AutoSize = True
        Me.chkRandomize.Checked = True
        Me.chkRandomize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRandomize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRandomize.Location = New System.Drawing.Point(729, 91)
        Me.chkRandomize.Name = "chkRandomize"
        Me.chkRandomize.Size = New System.Drawing.Size(127, 24)
        Me.chkRandomize.TabIndex = 3
        Me.chkRandomize.Text = "무작위 배열(&R)"
        Me.chkRandomize.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStart.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnStart.FlatAppearance.BorderSize = 0
        Me.btnStart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnStart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStart.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.White
        Me.btnStart.Location = New System.Drawing.Point(720, 304)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(0)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(170, 45)
        Me.btnStart.TabIndex = 4
        Me.btnStart.Text = "▶ 시작 (&S)"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'panQuestion
        '
        Me.panQuestion.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.panQuestion.BackColor = System.Drawing.Color.White
        Me.panQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panQuestion.Controls.Add(Me.cboMultipleNumber)
        Me.panQuestion.Controls.Add(Me.btnCloseCardOption)
        Me.panQuestion.Controls.Add(Me.btnCardSubjective)
        Me.panQuestion.Controls.Add(Me.btnCardMultiple)
        Me.panQuestion.Controls.Add(Me.Label1)
        Me.panQuestion.Location = New System.Drawing.Point(227, 0)
        Me.panQuestion.Margin = New System.Windows.Forms.Padding(0)
        Me.panQuestion.Name = "panQuestion"
        Me.panQuestion.Size = New System.Drawing.Size(447, 159)
        Me.panQuestion.TabIndex = 45
        Me.panQuestion.Visible = False
        '
        'cboMultipleNumber
        '
        Me.cboMultipleNumber.BackColor = System.Drawing.Color.White
        Me.cboMultipleNumber.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboMultipleNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMultipleNumber.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboMultipleNumber.FormattingEnabled = True
        Me.cboMultipleNumber.ItemHeight = 39
        Me.cboMultipleNumber.Items.AddRange(New Object() {"2 보기", "3 보기", "4 보기", "5 보기", "6 보기", "7 보기", "8 보기", "9 보기"})
        Me.cboMultipleNumber.Location = New System.Drawing.Point(31, 90)
        Me.cboMultipleNumber.Name = "cboMultipleNumber"
        Me.cboMultipleNumber.Size = New System.Drawing.Size(94, 45)
        Me.cboMultipleNumber.TabIndex = 0
        '
        'btnCloseCardOption
        '
        Me.btnCloseCardOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseCardOption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseCardOption.Image = CType(resources.GetObject("btnCloseCardOption.Image"), System.Drawing.Image)
        Me.btnCloseCardOption.Location = New System.Drawing.Point(411, 18)
        Me.btnCloseCardOption.Margin = New System.Windows.Forms.Padding(18)
        Me.btnCloseCardOption.Name = "btnCloseCardOption"
        Me.btnCloseCardOption.Size = New System.Drawing.Size(16, 16)
        Me.btnCloseCardOption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnCloseCardOption.TabIndex = 46
        Me.btnCloseCardOption.TabStop = False
        '
        'btnCardSubjective
        '
        Me.btnCardSubjective.BackColor = System.Drawing.Color.Gray
        Me.btnCardSubjective.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCardSubjective.FlatAppearance.BorderSize = 0
        Me.btnCardSubjective.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCardSubjective.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnCardSubjective.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCardSubjective.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCardSubjective.ForeColor = System.Drawing.Color.White
        Me.btnCardSubjective.Image = CType(resources.GetObject("btnCardSubjective.Image"), System.Drawing.Image)
        Me.btnCardSubjective.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCardSubjective.Location = New System.Drawing.Point(282, 90)
        Me.btnCardSubjective.Name = "btnCardSubjective"
        Me.btnCardSubjective.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnCardSubjective.Size = New System.Drawing.Size(136, 45)
        Me.btnCardSubjective.TabIndex = 2
        Me.btnCardSubjective.Text = "주관식 (&T)"
        Me.btnCardSubjective.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCardSubjective.UseVisualStyleBackColor = False
        '
        'btnCardMultiple
        '
        Me.btnCardMultiple.BackColor = System.Drawing.Color.Gray
        Me.btnCardMultiple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCardMultiple.FlatAppearance.BorderSize = 0
        Me.btnCardMultiple.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCardMultiple.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnCardMultiple.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCardMultiple.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCardMultiple.ForeColor = System.Drawing.Color.White
        Me.btnCardMultiple.Image = CType(resources.GetObject("btnCardMultiple.Image"), System.Drawing.Image)
        Me.btnCardMultiple.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCardMultiple.Location = New System.Drawing.Point(129, 90)
        Me.btnCardMultiple.Name = "btnCardMultiple"
        Me.btnCardMultiple.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnCardMultiple.Size = New System.Drawing.Size(136, 45)
        Me.btnCardMultiple.TabIndex = 1
        Me.btnCardMultiple.Text = "객관식 (&M)"
        Me.btnCardMultiple.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCardMultiple.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(27, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 20)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "CARD 테스트의 옵션을 선택하세요."
        '
        'panLoading
        '
        Me.panLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panLoading.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panLoading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panLoading.Controls.Add(Me.PictureBox1)
        Me.panLoading.Controls.Add(Me.labLoading)
        Me.panLoading.Location = New System.Drawing.Point(321, 308)
        Me.panLoading.Name = "panLoading"
        Me.panLoading.Size = New System.Drawing.Size(259, 84)
        Me.panLoading.TabIndex = 46
        Me.panLoading.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.loading2
        Me.PictureBox1.Location = New System.Drawing.Point(18, 22)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'labLoading
        '
        Me.labLoading.AutoSize = True
        Me.labLoading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labLoading.Location = New System.Drawing.Point(65, 32)
        Me.labLoading.Margin = New System.Windows.Forms.Padding(0, 32, 25, 0)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(68, 20)
        Me.labLoading.TabIndex = 3
        Me.labLoading.Text = "여는 중..."
        Me.labLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(725, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 20)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "문제 배열"
        '
        'chkUseTimer
        '
        Me.chkUseTimer.AutoSize = True
        Me.chkUseTimer.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkUseTimer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkUseTimer.Location = New System.Drawing.Point(729, 137)
        Me.chkUseTimer.Name = "chkUseTimer"
        Me.chkUseTimer.Size = New System.Drawing.Size(128, 24)
        Me.chkUseTimer.TabIndex = 48
        Me.chkUseTimer.Text = "타이머 사용(&C)"
        Me.chkUseTimer.UseVisualStyleBackColor = True
        '
        'rdoTimerAll
        '
        Me.rdoTimerAll.AutoSize = True
        Me.rdoTimerAll.Checked = True
        Me.rdoTimerAll.Enabled = False
        Me.rdoTimerAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoTimerAll.Location = New System.Drawing.Point(752, 167)
        Me.rdoTimerAll.Name = "rdoTimerAll"
        Me.rdoTimerAll.Size = New System.Drawing.Size(127, 24)
        Me.rdoTimerAll.TabIndex = 49
        Me.rdoTimerAll.TabStop = True
        Me.rdoTimerAll.Text = "전체 테스트(&A)"
        Me.rdoTimerAll.UseVisualStyleBackColor = True
        '
        'txtTimerAll
        '
        Me.txtTimerAll.BackColor = System.Drawing.Color.White
        Me.txtTimerAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimerAll.Enabled = False
        Me.txtTimerAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtTimerAll.Location = New System.Drawing.Point(802, 191)
        Me.txtTimerAll.MaxLength = 4
        Me.txtTimerAll.Name = "txtTimerAll"
        Me.txtTimerAll.Size = New System.Drawing.Size(51, 27)
        Me.txtTimerAll.TabIndex = 50
        Me.txtTimerAll.Text = "60"
        Me.txtTimerAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdoTimerEach
        '
        Me.rdoTimerEach.AutoSize = True
        Me.rdoTimerEach.Enabled = False
        Me.rdoTimerEach.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoTimerEach.Location = New System.Drawing.Point(752, 225)
        Me.rdoTimerEach.Name = "rdoTimerEach"
        Me.rdoTimerEach.Size = New System.Drawing.Size(110, 24)
        Me.rdoTimerEach.TabIndex = 49
        Me.rdoTimerEach.Text = "각 문제당(&E)"
        Me.rdoTimerEach.UseVisualStyleBackColor = True
        '
        'txtTimerEach
        '
        Me.txtTimerEach.BackColor = System.Drawing.Color.White
        Me.txtTimerEach.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimerEach.Enabled = False
        Me.txtTimerEach.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtTimerEach.Location = New System.Drawing.Point(802, 254)
        Me.txtTimerEach.MaxLength = 4
        Me.txtTimerEach.Name = "txtTimerEach"
        Me.txtTimerEach.Size = New System.Drawing.Size(51, 27)
        Me.txtTimerEach.TabIndex = 50
        Me.txtTimerEach.Text = "60"
        Me.txtTimerEach.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(720, 124)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(170, 1)
        Me.Panel1.TabIndex = 51
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(852, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "분"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(852, 257)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 20)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "초"
        '
        'panInfoOuter
        '
        Me.panInfoOuter.BackColor = System.Drawing.Color.Gray
        Me.panInfoOuter.Controls.Add(Me.wb)
        Me.panInfoOuter.Location = New System.Drawing.Point(9, 361)
        Me.panInfoOuter.Margin = New System.Windows.Forms.Padding(0)
        Me.panInfoOuter.Name = "panInfoOuter"
        Me.panInfoOuter.Padding = New System.Windows.Forms.Padding(1)
        Me.panInfoOuter.Size = New System.Drawing.Size(700, 330)
        Me.panInfoOuter.TabIndex = 53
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
        Me.wb.Size = New System.Drawing.Size(698, 328)
        Me.wb.TabIndex = 0
        '
        'btnAddCloud
        '
        Me.btnAddCloud.BackColor = System.Drawing.Color.Gray
        Me.btnAddCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddCloud.FlatAppearance.BorderSize = 0
        Me.btnAddCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnAddCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnAddCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCloud.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAddCloud.ForeColor = System.Drawing.Color.White
        Me.btnAddCloud.Image = CType(resources.GetObject("btnAddCloud.Image"), System.Drawing.Image)
        Me.btnAddCloud.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddCloud.Location = New System.Drawing.Point(719, 646)
        Me.btnAddCloud.Name = "btnAddCloud"
        Me.btnAddCloud.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnAddCloud.Size = New System.Drawing.Size(170, 45)
        Me.btnAddCloud.TabIndex = 54
        Me.btnAddCloud.Text = "클라우드 등록"
        Me.btnAddCloud.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddCloud.UseVisualStyleBackColor = False
        '
        'btnSharedCloud
        '
        Me.btnSharedCloud.BackColor = System.Drawing.Color.Gray
        Me.btnSharedCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSharedCloud.FlatAppearance.BorderSize = 0
        Me.btnSharedCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnSharedCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnSharedCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSharedCloud.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSharedCloud.ForeColor = System.Drawing.Color.White
        Me.btnSharedCloud.Image = CType(resources.GetObject("btnSharedCloud.Image"), System.Drawing.Image)
        Me.btnSharedCloud.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSharedCloud.Location = New System.Drawing.Point(720, 412)
        Me.btnSharedCloud.Name = "btnSharedCloud"
        Me.btnSharedCloud.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnSharedCloud.Size = New System.Drawing.Size(170, 45)
        Me.btnSharedCloud.TabIndex = 54
        Me.btnSharedCloud.Text = "클라우드 목록"
        Me.btnSharedCloud.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSharedCloud.UseVisualStyleBackColor = False
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.BackColor = System.Drawing.Color.Gray
        Me.btnDeleteNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteNote.FlatAppearance.BorderSize = 0
        Me.btnDeleteNote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnDeleteNote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnDeleteNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteNote.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDeleteNote.ForeColor = System.Drawing.Color.White
        Me.btnDeleteNote.Image = CType(resources.GetObject("btnDeleteNote.Image"), System.Drawing.Image)
        Me.btnDeleteNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteNote.Location = New System.Drawing.Point(195, 304)
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnDeleteNote.Size = New System.Drawing.Size(182, 45)
        Me.btnDeleteNote.TabIndex = 2
        Me.btnDeleteNote.Text = "선택 노트 삭제 (&D)"
        Me.btnDeleteNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteNote.UseVisualStyleBackColor = False
        '
        'btnOpenNote
        '
        Me.btnOpenNote.BackColor = System.Drawing.Color.Gray
        Me.btnOpenNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenNote.FlatAppearance.BorderSize = 0
        Me.btnOpenNote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnOpenNote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnOpenNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenNote.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnOpenNote.ForeColor = System.Drawing.Color.White
        Me.btnOpenNote.Image = CType(resources.GetObject("btnOpenNote.Image"), System.Drawing.Image)
        Me.btnOpenNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenNote.Location = New System.Drawing.Point(9, 304)
        Me.btnOpenNote.Name = "btnOpenNote"
        Me.btnOpenNote.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnOpenNote.Size = New System.Drawing.Size(180, 45)
        Me.btnOpenNote.TabIndex = 1
        Me.btnOpenNote.Text = "노트 찾아보기 (&O)"
        Me.btnOpenNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenNote.UseVisualStyleBackColor = False
        '
        'btnPrivateCloud
        '
        Me.btnPrivateCloud.BackColor = System.Drawing.Color.Gray
        Me.btnPrivateCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivateCloud.FlatAppearance.BorderSize = 0
        Me.btnPrivateCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnPrivateCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnPrivateCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrivateCloud.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrivateCloud.ForeColor = System.Drawing.Color.White
        Me.btnPrivateCloud.Image = CType(resources.GetObject("btnPrivateCloud.Image"), System.Drawing.Image)
        Me.btnPrivateCloud.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrivateCloud.Location = New System.Drawing.Point(720, 361)
        Me.btnPrivateCloud.Name = "btnPrivateCloud"
        Me.btnPrivateCloud.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnPrivateCloud.Size = New System.Drawing.Size(170, 45)
        Me.btnPrivateCloud.TabIndex = 54
        Me.btnPrivateCloud.Text = "개인 클라우드"
        Me.btnPrivateCloud.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrivateCloud.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("맑은 고딕", 9.25!)
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(731, 470)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 17)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "드림노트 클라우드 beta"
        '
        'linkCloudis
        '
        Me.linkCloudis.AutoSize = True
        Me.linkCloudis.BackColor = System.Drawing.Color.Transparent
        Me.linkCloudis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkCloudis.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.linkCloudis.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkCloudis.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.linkCloudis.Location = New System.Drawing.Point(745, 491)
        Me.linkCloudis.Name = "linkCloudis"
        Me.linkCloudis.Size = New System.Drawing.Size(117, 17)
        Me.linkCloudis.TabIndex = 59
        Me.linkCloudis.TabStop = True
        Me.linkCloudis.Text = "클라우드 사용안내"
        '
        'panUpload
        '
        Me.panUpload.BackColor = System.Drawing.Color.White
        Me.panUpload.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panUpload.Controls.Add(Me.btnCloseUpload)
        Me.panUpload.Controls.Add(Me.btnUpload)
        Me.panUpload.Controls.Add(Me.labStatus)
        Me.panUpload.Controls.Add(Me.labSite)
        Me.panUpload.Controls.Add(Me.Label5)
        Me.panUpload.Location = New System.Drawing.Point(9, 484)
        Me.panUpload.Margin = New System.Windows.Forms.Padding(0)
        Me.panUpload.Name = "panUpload"
        Me.panUpload.Size = New System.Drawing.Size(447, 215)
        Me.panUpload.TabIndex = 60
        Me.panUpload.Visible = False
        '
        'btnCloseUpload
        '
        Me.btnCloseUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseUpload.Image = CType(resources.GetObject("btnCloseUpload.Image"), System.Drawing.Image)
        Me.btnCloseUpload.Location = New System.Drawing.Point(411, 18)
        Me.btnCloseUpload.Margin = New System.Windows.Forms.Padding(18)
        Me.btnCloseUpload.Name = "btnCloseUpload"
        Me.btnCloseUpload.Size = New System.Drawing.Size(16, 16)
        Me.btnCloseUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnCloseUpload.TabIndex = 46
        Me.btnCloseUpload.TabStop = False
        '
        'btnUpload
        '
        Me.btnUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpload.BackColor = System.Drawing.Color.Gray
        Me.btnUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpload.FlatAppearance.BorderSize = 0
        Me.btnUpload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnUpload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpload.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnUpload.ForeColor = System.Drawing.Color.White
        Me.btnUpload.Image = CType(resources.GetObject("btnUpload.Image"), System.Drawing.Image)
        Me.btnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpload.Location = New System.Drawing.Point(317, 148)
        Me.btnUpload.Margin = New System.Windows.Forms.Padding(20)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.btnUpload.Size = New System.Drawing.Size(108, 45)
        Me.btnUpload.TabIndex = 2
        Me.btnUpload.Text = "업로드"
        Me.btnUpload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpload.UseVisualStyleBackColor = False
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labStatus.Location = New System.Drawing.Point(27, 118)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(14, 20)
        Me.labStatus.TabIndex = 44
        Me.labStatus.Text = " "
        '
        'labSite
        '
        Me.labSite.AutoSize = True
        Me.labSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labSite.Location = New System.Drawing.Point(27, 64)
        Me.labSite.Name = "labSite"
        Me.labSite.Size = New System.Drawing.Size(97, 20)
        Me.labSite.TabIndex = 44
        Me.labSite.Text = "업로드 위치 :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(27, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(257, 20)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "현재 열려있는 노트를 업로드 합니다."
        '
        'frmOpenNote
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.panLoading)
        Me.Controls.Add(Me.panUpload)
        Me.Controls.Add(Me.linkCloudis)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.panQuestion)
        Me.Controls.Add(Me.btnPrivateCloud)
        Me.Controls.Add(Me.btnAddCloud)
        Me.Controls.Add(Me.btnSharedCloud)
        Me.Controls.Add(Me.panInfoOuter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtTimerEach)
        Me.Controls.Add(Me.rdoTimerEach)
        Me.Controls.Add(Me.txtTimerAll)
        Me.Controls.Add(Me.rdoTimerAll)
        Me.Controls.Add(Me.chkUseTimer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkRandomize)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnDeleteNote)
        Me.Controls.Add(Me.btnOpenNote)
        Me.Controls.Add(Me.lvlist)
        Me.Controls.Add(Me.panTitle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpenNote"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "테스트 준비 - 드림노트"
        Me.panTitle.ResumeLayout(False)
        Me.panControlBox.ResumeLayout(False)
        Me.panQuestion.ResumeLayout(False)
        Me.panQuestion.PerformLayout()
        CType(Me.btnCloseCardOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLoading.ResumeLayout(False)
        Me.panLoading.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panInfoOuter.ResumeLayout(False)
        Me.panUpload.ResumeLayout(False)
        Me.panUpload.PerformLayout()
        CType(Me.btnCloseUpload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lvlist As System.Windows.Forms.ListView
    Friend WithEvents btnOpenNote As System.Windows.Forms.Button
    Friend WithEvents btnDeleteNote As System.Windows.Forms.Button
    Friend WithEvents chkRandomize As System.Windows.Forms.CheckBox
    Friend WithEvents cTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents cCount As System.Windows.Forms.ColumnHeader
    Friend WithEvents cAuthor As System.Windows.Forms.ColumnHeader
    Friend WithEvents cFilePath As System.Windows.Forms.ColumnHeader
    Friend WithEvents cScriptVer As System.Windows.Forms.ColumnHeader
    Friend WithEvents cTestType As System.Windows.Forms.ColumnHeader
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents imglist As System.Windows.Forms.ImageList
    Friend WithEvents panQuestion As System.Windows.Forms.Panel
    Friend WithEvents btnCloseCardOption As System.Windows.Forms.PictureBox
    Friend WithEvents btnCardSubjective As System.Windows.Forms.Button
    Friend WithEvents btnCardMultiple As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panLoading As System.Windows.Forms.Panel
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents cboMultipleNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkUseTimer As System.Windows.Forms.CheckBox
    Friend WithEvents rdoTimerAll As System.Windows.Forms.RadioButton
    Friend WithEvents txtTimerAll As System.Windows.Forms.TextBox
    Friend WithEvents rdoTimerEach As System.Windows.Forms.RadioButton
    Friend WithEvents txtTimerEach As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents panInfoOuter As System.Windows.Forms.Panel
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents btnSharedCloud As System.Windows.Forms.Button
    Friend WithEvents btnAddCloud As System.Windows.Forms.Button
    Friend WithEvents btnPrivateCloud As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents linkCloudis As System.Windows.Forms.LinkLabel
    Friend WithEvents panUpload As System.Windows.Forms.Panel
    Friend WithEvents btnCloseUpload As System.Windows.Forms.PictureBox
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents labSite As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
