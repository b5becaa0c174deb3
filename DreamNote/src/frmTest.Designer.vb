<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTest))
        Me.panControlBox = New System.Windows.Forms.Panel()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnMaximize = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.panTitle = New System.Windows.Forms.Panel()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.pannav = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.labNoteAuthor = New System.Windows.Forms.Label()
        Me.labIndex = New System.Windows.Forms.Label()
        Me.labNoteTitle = New System.Windows.Forms.Label()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.panNav_Liner = New System.Windows.Forms.Panel()
        Me.panControls = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.labTime = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnDummy = New System.Windows.Forms.Button()
        Me.panButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCmdRight = New System.Windows.Forms.Button()
        Me.btnCmdWrong = New System.Windows.Forms.Button()
        Me.btnCmdSkip = New System.Windows.Forms.Button()
        Me.btnCommand = New System.Windows.Forms.Button()
        Me.panControls_Liner = New System.Windows.Forms.Panel()
        Me.panQuestion = New System.Windows.Forms.Panel()
        Me.txtdebug = New System.Windows.Forms.TextBox()
        Me.panQuestion_Table = New System.Windows.Forms.TableLayoutPanel()
        Me.picQuestion = New System.Windows.Forms.PictureBox()
        Me.panQuestion_TextFlow = New System.Windows.Forms.FlowLayoutPanel()
        Me.labQuestion = New System.Windows.Forms.Label()
        Me.labQuestionTitle = New System.Windows.Forms.Label()
        Me.splitter = New System.Windows.Forms.Splitter()
        Me.panAnswer = New System.Windows.Forms.Panel()
        Me.picDefault = New System.Windows.Forms.PictureBox()
        Me.picRight = New System.Windows.Forms.PictureBox()
        Me.picWrong = New System.Windows.Forms.PictureBox()
        Me.panAnswer_Table = New System.Windows.Forms.TableLayoutPanel()
        Me.panAnswer_RightLabels = New System.Windows.Forms.Panel()
        Me.labRightAnswerTitle = New System.Windows.Forms.Label()
        Me.labRightAnswer = New System.Windows.Forms.Label()
        Me.listSelections = New DreamNote.ctrlMultiChoices()
        Me.labAnswerTitle = New System.Windows.Forms.Label()
        Me.listAnswers = New DreamNote.ctrlMultiAnswers()
        Me.picAnswer = New System.Windows.Forms.PictureBox()
        Me.panAnswer_DescFlow = New System.Windows.Forms.FlowLayoutPanel()
        Me.labDesc = New System.Windows.Forms.Label()
        Me.panLoading = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labLoading = New System.Windows.Forms.Label()
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.panUser = New System.Windows.Forms.Panel()
        Me.linkUser = New System.Windows.Forms.LinkLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.picCustomLogo = New System.Windows.Forms.PictureBox()
        Me.panControlBox.SuspendLayout()
        Me.panTitle.SuspendLayout()
        Me.pannav.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panControls.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panButtons.SuspendLayout()
        Me.panQuestion.SuspendLayout()
        Me.panQuestion_Table.SuspendLayout()
        CType(Me.picQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panQuestion_TextFlow.SuspendLayout()
        Me.panAnswer.SuspendLayout()
        CType(Me.picDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWrong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAnswer_Table.SuspendLayout()
        Me.panAnswer_RightLabels.SuspendLayout()
        CType(Me.picAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAnswer_DescFlow.SuspendLayout()
        Me.panLoading.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panUser.SuspendLayout()
        CType(Me.picCustomLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panControlBox
        '
        Me.panControlBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panControlBox.Controls.Add(Me.btnMinimize)
        Me.panControlBox.Controls.Add(Me.btnMaximize)
        Me.panControlBox.Controls.Add(Me.btnClose)
        Me.panControlBox.Location = New System.Drawing.Point(976, 3)
        Me.panControlBox.Margin = New System.Windows.Forms.Padding(0)
        Me.panControlBox.Name = "panControlBox"
        Me.panControlBox.Size = New System.Drawing.Size(154, 35)
        Me.panControlBox.TabIndex = 25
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
        Me.btnMinimize.Location = New System.Drawing.Point(31, 0)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(36, 35)
        Me.btnMinimize.TabIndex = 21
        Me.btnMinimize.TabStop = False
        Me.btnMinimize.UseVisualStyleBackColor = False
        '
        'btnMaximize
        '
        Me.btnMaximize.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnMaximize.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.btnMaximize.FlatAppearance.BorderSize = 0
        Me.btnMaximize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMaximize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnMaximize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaximize.ForeColor = System.Drawing.Color.Black
        Me.btnMaximize.Image = Global.DreamNote.My.Resources.Resources.cmd_max
        Me.btnMaximize.Location = New System.Drawing.Point(73, 0)
        Me.btnMaximize.Name = "btnMaximize"
        Me.btnMaximize.Size = New System.Drawing.Size(36, 35)
        Me.btnMaximize.TabIndex = 22
        Me.btnMaximize.TabStop = False
        Me.btnMaximize.UseVisualStyleBackColor = False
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
        Me.btnClose.Location = New System.Drawing.Point(115, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(36, 35)
        Me.btnClose.TabIndex = 23
        Me.btnClose.TabStop = False
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'panTitle
        '
        Me.panTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panTitle.Controls.Add(Me.labTitle)
        Me.panTitle.Location = New System.Drawing.Point(5, 3)
        Me.panTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(957, 35)
        Me.panTitle.TabIndex = 24
        '
        'labTitle
        '
        Me.labTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labTitle.Location = New System.Drawing.Point(-3, 8)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(1123, 18)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "테스트 - 드림노트"
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pannav
        '
        Me.pannav.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.pannav.Controls.Add(Me.TableLayoutPanel1)
        Me.pannav.Controls.Add(Me.panNav_Liner)
        Me.pannav.Dock = System.Windows.Forms.DockStyle.Top
        Me.pannav.Location = New System.Drawing.Point(4, 40)
        Me.pannav.Name = "pannav"
        Me.pannav.Size = New System.Drawing.Size(1126, 40)
        Me.pannav.TabIndex = 23
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.labNoteAuthor, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labIndex, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labNoteTitle, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labStatus, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(68, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(261, 33)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'labNoteAuthor
        '
        Me.labNoteAuthor.AutoSize = True
        Me.labNoteAuthor.ForeColor = System.Drawing.Color.Silver
        Me.labNoteAuthor.Location = New System.Drawing.Point(139, 8)
        Me.labNoteAuthor.Margin = New System.Windows.Forms.Padding(16, 8, 0, 0)
        Me.labNoteAuthor.Name = "labNoteAuthor"
        Me.labNoteAuthor.Size = New System.Drawing.Size(56, 20)
        Me.labNoteAuthor.TabIndex = 9
        Me.labNoteAuthor.Text = "Author"
        Me.labNoteAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labIndex
        '
        Me.labIndex.AutoSize = True
        Me.labIndex.Font = New System.Drawing.Font("맑은 고딕", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labIndex.ForeColor = System.Drawing.Color.White
        Me.labIndex.Location = New System.Drawing.Point(5, 1)
        Me.labIndex.Margin = New System.Windows.Forms.Padding(5, 1, 0, 0)
        Me.labIndex.Name = "labIndex"
        Me.labIndex.Size = New System.Drawing.Size(56, 32)
        Me.labIndex.TabIndex = 7
        Me.labIndex.Text = "#/#"
        Me.labIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labNoteTitle
        '
        Me.labNoteTitle.AutoSize = True
        Me.labNoteTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labNoteTitle.ForeColor = System.Drawing.Color.White
        Me.labNoteTitle.Location = New System.Drawing.Point(81, 7)
        Me.labNoteTitle.Margin = New System.Windows.Forms.Padding(20, 7, 0, 0)
        Me.labNoteTitle.Name = "labNoteTitle"
        Me.labNoteTitle.Size = New System.Drawing.Size(42, 21)
        Me.labNoteTitle.TabIndex = 8
        Me.labNoteTitle.Text = "Title"
        Me.labNoteTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.labStatus.Location = New System.Drawing.Point(211, 8)
        Me.labStatus.Margin = New System.Windows.Forms.Padding(16, 8, 0, 0)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(50, 20)
        Me.labStatus.TabIndex = 10
        Me.labStatus.Text = "Status"
        '
        'panNav_Liner
        '
        Me.panNav_Liner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panNav_Liner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panNav_Liner.Location = New System.Drawing.Point(0, 0)
        Me.panNav_Liner.Margin = New System.Windows.Forms.Padding(0)
        Me.panNav_Liner.Name = "panNav_Liner"
        Me.panNav_Liner.Size = New System.Drawing.Size(1126, 3)
        Me.panNav_Liner.TabIndex = 0
        '
        'panControls
        '
        Me.panControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panControls.Controls.Add(Me.PictureBox2)
        Me.panControls.Controls.Add(Me.labTime)
        Me.panControls.Controls.Add(Me.btnExit)
        Me.panControls.Controls.Add(Me.btnDummy)
        Me.panControls.Controls.Add(Me.panButtons)
        Me.panControls.Controls.Add(Me.panControls_Liner)
        Me.panControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panControls.Location = New System.Drawing.Point(4, 660)
        Me.panControls.Name = "panControls"
        Me.panControls.Size = New System.Drawing.Size(1126, 44)
        Me.panControls.TabIndex = 26
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(166, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 47
        Me.PictureBox2.TabStop = False
        '
        'labTime
        '
        Me.labTime.AutoSize = True
        Me.labTime.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labTime.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labTime.Location = New System.Drawing.Point(185, 12)
        Me.labTime.Name = "labTime"
        Me.labTime.Size = New System.Drawing.Size(50, 20)
        Me.labTime.TabIndex = 46
        Me.labTime.Text = "Timer"
        Me.labTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Silver
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(0, 1)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(154, 43)
        Me.btnExit.TabIndex = 45
        Me.btnExit.Text = "테스트 중단 [ESC]"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnDummy
        '
        Me.btnDummy.Location = New System.Drawing.Point(-100, 0)
        Me.btnDummy.Name = "btnDummy"
        Me.btnDummy.Size = New System.Drawing.Size(46, 25)
        Me.btnDummy.TabIndex = 44
        Me.btnDummy.UseVisualStyleBackColor = True
        '
        'panButtons
        '
        Me.panButtons.AutoSize = True
        Me.panButtons.ColumnCount = 4
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.panButtons.Controls.Add(Me.btnCmdRight, 2, 0)
        Me.panButtons.Controls.Add(Me.btnCmdWrong, 1, 0)
        Me.panButtons.Controls.Add(Me.btnCmdSkip, 0, 0)
        Me.panButtons.Controls.Add(Me.btnCommand, 3, 0)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.panButtons.Location = New System.Drawing.Point(362, 1)
        Me.panButtons.Name = "panButtons"
        Me.panButtons.RowCount = 1
        Me.panButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panButtons.Size = New System.Drawing.Size(764, 43)
        Me.panButtons.TabIndex = 42
        '
        'btnCmdRight
        '
        Me.btnCmdRight.BackColor = System.Drawing.Color.Gray
        Me.btnCmdRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCmdRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCmdRight.FlatAppearance.BorderSize = 0
        Me.btnCmdRight.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCmdRight.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnCmdRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCmdRight.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCmdRight.ForeColor = System.Drawing.Color.White
        Me.btnCmdRight.Location = New System.Drawing.Point(383, 0)
        Me.btnCmdRight.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnCmdRight.Name = "btnCmdRight"
        Me.btnCmdRight.Size = New System.Drawing.Size(190, 43)
        Me.btnCmdRight.TabIndex = 3
        Me.btnCmdRight.Text = "정답으로 처리 [F3]"
        Me.btnCmdRight.UseVisualStyleBackColor = False
        Me.btnCmdRight.Visible = False
        '
        'btnCmdWrong
        '
        Me.btnCmdWrong.BackColor = System.Drawing.Color.Gray
        Me.btnCmdWrong.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCmdWrong.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCmdWrong.FlatAppearance.BorderSize = 0
        Me.btnCmdWrong.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCmdWrong.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCmdWrong.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCmdWrong.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCmdWrong.ForeColor = System.Drawing.Color.White
        Me.btnCmdWrong.Location = New System.Drawing.Point(192, 0)
        Me.btnCmdWrong.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnCmdWrong.Name = "btnCmdWrong"
        Me.btnCmdWrong.Size = New System.Drawing.Size(190, 43)
        Me.btnCmdWrong.TabIndex = 2
        Me.btnCmdWrong.Text = "오답으로 처리 [F2]"
        Me.btnCmdWrong.UseVisualStyleBackColor = False
        Me.btnCmdWrong.Visible = False
        '
        'btnCmdSkip
        '
        Me.btnCmdSkip.BackColor = System.Drawing.Color.Gray
        Me.btnCmdSkip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCmdSkip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCmdSkip.FlatAppearance.BorderSize = 0
        Me.btnCmdSkip.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCmdSkip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.btnCmdSkip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCmdSkip.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCmdSkip.ForeColor = System.Drawing.Color.White
        Me.btnCmdSkip.Location = New System.Drawing.Point(1, 0)
        Me.btnCmdSkip.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnCmdSkip.Name = "btnCmdSkip"
        Me.btnCmdSkip.Size = New System.Drawing.Size(190, 43)
        Me.btnCmdSkip.TabIndex = 1
        Me.btnCmdSkip.Text = "건너뛰기 [F1]"
        Me.btnCmdSkip.UseVisualStyleBackColor = False
        Me.btnCmdSkip.Visible = False
        '
        'btnCommand
        '
        Me.btnCommand.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCommand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCommand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCommand.FlatAppearance.BorderSize = 0
        Me.btnCommand.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCommand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnCommand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCommand.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCommand.ForeColor = System.Drawing.Color.White
        Me.btnCommand.Image = CType(resources.GetObject("btnCommand.Image"), System.Drawing.Image)
        Me.btnCommand.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCommand.Location = New System.Drawing.Point(574, 0)
        Me.btnCommand.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnCommand.Name = "btnCommand"
        Me.btnCommand.Padding = New System.Windows.Forms.Padding(28, 0, 28, 0)
        Me.btnCommand.Size = New System.Drawing.Size(190, 43)
        Me.btnCommand.TabIndex = 0
        Me.btnCommand.Text = "정답 확인 (&C)"
        Me.btnCommand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCommand.UseVisualStyleBackColor = False
        '
        'panControls_Liner
        '
        Me.panControls_Liner.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.panControls_Liner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panControls_Liner.Location = New System.Drawing.Point(0, 0)
        Me.panControls_Liner.Name = "panControls_Liner"
        Me.panControls_Liner.Size = New System.Drawing.Size(1126, 1)
        Me.panControls_Liner.TabIndex = 10
        '
        'panQuestion
        '
        Me.panQuestion.AutoScroll = True
        Me.panQuestion.BackColor = System.Drawing.Color.White
        Me.panQuestion.Controls.Add(Me.txtdebug)
        Me.panQuestion.Controls.Add(Me.panQuestion_Table)
        Me.panQuestion.Dock = System.Windows.Forms.DockStyle.Left
        Me.panQuestion.Location = New System.Drawing.Point(4, 80)
        Me.panQuestion.Margin = New System.Windows.Forms.Padding(0)
        Me.panQuestion.Name = "panQuestion"
        Me.panQuestion.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.panQuestion.Size = New System.Drawing.Size(592, 580)
        Me.panQuestion.TabIndex = 13
        '
        'txtdebug
        '
        Me.txtdebug.BackColor = System.Drawing.Color.Firebrick
        Me.txtdebug.Location = New System.Drawing.Point(41, 382)
        Me.txtdebug.Multiline = True
        Me.txtdebug.Name = "txtdebug"
        Me.txtdebug.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtdebug.Size = New System.Drawing.Size(509, 90)
        Me.txtdebug.TabIndex = 44
        Me.txtdebug.Visible = False
        '
        'panQuestion_Table
        '
        Me.panQuestion_Table.AutoSize = True
        Me.panQuestion_Table.BackColor = System.Drawing.Color.Transparent
        Me.panQuestion_Table.ColumnCount = 1
        Me.panQuestion_Table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panQuestion_Table.Controls.Add(Me.picQuestion, 0, 2)
        Me.panQuestion_Table.Controls.Add(Me.panQuestion_TextFlow, 0, 1)
        Me.panQuestion_Table.Controls.Add(Me.labQuestionTitle, 0, 0)
        Me.panQuestion_Table.Dock = System.Windows.Forms.DockStyle.Top
        Me.panQuestion_Table.Location = New System.Drawing.Point(8, 0)
        Me.panQuestion_Table.Margin = New System.Windows.Forms.Padding(0)
        Me.panQuestion_Table.Name = "panQuestion_Table"
        Me.panQuestion_Table.RowCount = 4
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.Size = New System.Drawing.Size(584, 133)
        Me.panQuestion_Table.TabIndex = 29
        '
        'picQuestion
        '
        Me.picQuestion.BackColor = System.Drawing.Color.Transparent
        Me.picQuestion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picQuestion.Location = New System.Drawing.Point(18, 95)
        Me.picQuestion.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.picQuestion.Name = "picQuestion"
        Me.picQuestion.Size = New System.Drawing.Size(548, 20)
        Me.picQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picQuestion.TabIndex = 29
        Me.picQuestion.TabStop = False
        '
        'panQuestion_TextFlow
        '
        Me.panQuestion_TextFlow.AutoSize = True
        Me.panQuestion_TextFlow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panQuestion_TextFlow.BackColor = System.Drawing.Color.Transparent
        Me.panQuestion_TextFlow.Controls.Add(Me.labQuestion)
        Me.panQuestion_TextFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panQuestion_TextFlow.Location = New System.Drawing.Point(18, 57)
        Me.panQuestion_TextFlow.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.panQuestion_TextFlow.Name = "panQuestion_TextFlow"
        Me.panQuestion_TextFlow.Size = New System.Drawing.Size(548, 20)
        Me.panQuestion_TextFlow.TabIndex = 27
        '
        'labQuestion
        '
        Me.labQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labQuestion.AutoSize = True
        Me.labQuestion.BackColor = System.Drawing.Color.Transparent
        Me.labQuestion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labQuestion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.labQuestion.Location = New System.Drawing.Point(0, 0)
        Me.labQuestion.Margin = New System.Windows.Forms.Padding(0)
        Me.labQuestion.Name = "labQuestion"
        Me.labQuestion.Size = New System.Drawing.Size(104, 20)
        Me.labQuestion.TabIndex = 26
        Me.labQuestion.Text = "Question Text"
        '
        'labQuestionTitle
        '
        Me.labQuestionTitle.AutoSize = True
        Me.labQuestionTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labQuestionTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labQuestionTitle.Location = New System.Drawing.Point(18, 18)
        Me.labQuestionTitle.Margin = New System.Windows.Forms.Padding(18)
        Me.labQuestionTitle.Name = "labQuestionTitle"
        Me.labQuestionTitle.Size = New System.Drawing.Size(78, 21)
        Me.labQuestionTitle.TabIndex = 30
        Me.labQuestionTitle.Text = "Question"
        '
        'splitter
        '
        Me.splitter.BackColor = System.Drawing.Color.Silver
        Me.splitter.Location = New System.Drawing.Point(596, 80)
        Me.splitter.Name = "splitter"
        Me.splitter.Size = New System.Drawing.Size(5, 580)
        Me.splitter.TabIndex = 39
        Me.splitter.TabStop = False
        '
        'panAnswer
        '
        Me.panAnswer.AutoScroll = True
        Me.panAnswer.Controls.Add(Me.picDefault)
        Me.panAnswer.Controls.Add(Me.picRight)
        Me.panAnswer.Controls.Add(Me.picWrong)
        Me.panAnswer.Controls.Add(Me.panAnswer_Table)
        Me.panAnswer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAnswer.Location = New System.Drawing.Point(601, 80)
        Me.panAnswer.Margin = New System.Windows.Forms.Padding(0)
        Me.panAnswer.Name = "panAnswer"
        Me.panAnswer.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.panAnswer.Size = New System.Drawing.Size(529, 580)
        Me.panAnswer.TabIndex = 13
        '
        'picDefault
        '
        Me.picDefault.BackColor = System.Drawing.Color.Transparent
        Me.picDefault.Image = CType(resources.GetObject("picDefault.Image"), System.Drawing.Image)
        Me.picDefault.Location = New System.Drawing.Point(113, 328)
        Me.picDefault.Margin = New System.Windows.Forms.Padding(0)
        Me.picDefault.Name = "picDefault"
        Me.picDefault.Size = New System.Drawing.Size(40, 40)
        Me.picDefault.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDefault.TabIndex = 44
        Me.picDefault.TabStop = False
        Me.picDefault.Visible = False
        '
        'picRight
        '
        Me.picRight.BackColor = System.Drawing.Color.Transparent
        Me.picRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picRight.Image = CType(resources.GetObject("picRight.Image"), System.Drawing.Image)
        Me.picRight.Location = New System.Drawing.Point(196, 328)
        Me.picRight.Margin = New System.Windows.Forms.Padding(0)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(40, 40)
        Me.picRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRight.TabIndex = 43
        Me.picRight.TabStop = False
        Me.picRight.Visible = False
        '
        'picWrong
        '
        Me.picWrong.BackColor = System.Drawing.Color.Transparent
        Me.picWrong.Image = CType(resources.GetObject("picWrong.Image"), System.Drawing.Image)
        Me.picWrong.Location = New System.Drawing.Point(27, 328)
        Me.picWrong.Margin = New System.Windows.Forms.Padding(0)
        Me.picWrong.Name = "picWrong"
        Me.picWrong.Size = New System.Drawing.Size(40, 40)
        Me.picWrong.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWrong.TabIndex = 42
        Me.picWrong.TabStop = False
        Me.picWrong.Visible = False
        '
        'panAnswer_Table
        '
        Me.panAnswer_Table.AutoSize = True
        Me.panAnswer_Table.ColumnCount = 1
        Me.panAnswer_Table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panAnswer_Table.Controls.Add(Me.panAnswer_RightLabels, 0, 3)
        Me.panAnswer_Table.Controls.Add(Me.listSelections, 0, 2)
        Me.panAnswer_Table.Controls.Add(Me.labAnswerTitle, 0, 0)
        Me.panAnswer_Table.Controls.Add(Me.listAnswers, 0, 1)
        Me.panAnswer_Table.Controls.Add(Me.picAnswer, 0, 5)
        Me.panAnswer_Table.Controls.Add(Me.panAnswer_DescFlow, 0, 4)
        Me.panAnswer_Table.Dock = System.Windows.Forms.DockStyle.Top
        Me.panAnswer_Table.Location = New System.Drawing.Point(8, 0)
        Me.panAnswer_Table.Name = "panAnswer_Table"
        Me.panAnswer_Table.RowCount = 7
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.Size = New System.Drawing.Size(521, 323)
        Me.panAnswer_Table.TabIndex = 41
        '
        'panAnswer_RightLabels
        '
        Me.panAnswer_RightLabels.AutoSize = True
        Me.panAnswer_RightLabels.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panAnswer_RightLabels.Controls.Add(Me.labRightAnswerTitle)
        Me.panAnswer_RightLabels.Controls.Add(Me.labRightAnswer)
        Me.panAnswer_RightLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAnswer_RightLabels.Location = New System.Drawing.Point(18, 163)
        Me.panAnswer_RightLabels.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.panAnswer_RightLabels.Name = "panAnswer_RightLabels"
        Me.panAnswer_RightLabels.Size = New System.Drawing.Size(485, 44)
        Me.panAnswer_RightLabels.TabIndex = 42
        '
        'labRightAnswerTitle
        '
        Me.labRightAnswerTitle.AutoSize = True
        Me.labRightAnswerTitle.BackColor = System.Drawing.Color.Transparent
        Me.labRightAnswerTitle.Font = New System.Drawing.Font("맑은 고딕", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labRightAnswerTitle.ForeColor = System.Drawing.Color.OrangeRed
        Me.labRightAnswerTitle.Location = New System.Drawing.Point(0, 0)
        Me.labRightAnswerTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.labRightAnswerTitle.Name = "labRightAnswerTitle"
        Me.labRightAnswerTitle.Size = New System.Drawing.Size(39, 20)
        Me.labRightAnswerTitle.TabIndex = 42
        Me.labRightAnswerTitle.Text = "정답"
        '
        'labRightAnswer
        '
        Me.labRightAnswer.AutoSize = True
        Me.labRightAnswer.BackColor = System.Drawing.Color.Transparent
        Me.labRightAnswer.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labRightAnswer.ForeColor = System.Drawing.Color.DimGray
        Me.labRightAnswer.Location = New System.Drawing.Point(0, 23)
        Me.labRightAnswer.Margin = New System.Windows.Forms.Padding(0)
        Me.labRightAnswer.Name = "labRightAnswer"
        Me.labRightAnswer.Size = New System.Drawing.Size(112, 21)
        Me.labRightAnswer.TabIndex = 42
        Me.labRightAnswer.Text = "Right Answer"
        '
        'listSelections
        '
        Me.listSelections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listSelections.AutoSize = True
        Me.listSelections.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.listSelections.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.listSelections.Location = New System.Drawing.Point(18, 110)
        Me.listSelections.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.listSelections.MinimumSize = New System.Drawing.Size(300, 35)
        Me.listSelections.Name = "listSelections"
        Me.listSelections.Size = New System.Drawing.Size(485, 35)
        Me.listSelections.TabIndex = 1
        Me.listSelections.Visible = False
        '
        'labAnswerTitle
        '
        Me.labAnswerTitle.AutoSize = True
        Me.labAnswerTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labAnswerTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAnswerTitle.Location = New System.Drawing.Point(18, 18)
        Me.labAnswerTitle.Margin = New System.Windows.Forms.Padding(18)
        Me.labAnswerTitle.Name = "labAnswerTitle"
        Me.labAnswerTitle.Size = New System.Drawing.Size(66, 21)
        Me.labAnswerTitle.TabIndex = 42
        Me.labAnswerTitle.Text = "Answer"
        '
        'listAnswers
        '
        Me.listAnswers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listAnswers.AutoSize = True
        Me.listAnswers.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.listAnswers.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.listAnswers.Location = New System.Drawing.Point(18, 57)
        Me.listAnswers.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.listAnswers.MinimumSize = New System.Drawing.Size(300, 35)
        Me.listAnswers.Name = "listAnswers"
        Me.listAnswers.Size = New System.Drawing.Size(485, 35)
        Me.listAnswers.TabIndex = 0
        '
        'picAnswer
        '
        Me.picAnswer.BackColor = System.Drawing.Color.Transparent
        Me.picAnswer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAnswer.Location = New System.Drawing.Point(18, 285)
        Me.picAnswer.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.picAnswer.Name = "picAnswer"
        Me.picAnswer.Size = New System.Drawing.Size(485, 20)
        Me.picAnswer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAnswer.TabIndex = 43
        Me.picAnswer.TabStop = False
        '
        'panAnswer_DescFlow
        '
        Me.panAnswer_DescFlow.AutoSize = True
        Me.panAnswer_DescFlow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panAnswer_DescFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.panAnswer_DescFlow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAnswer_DescFlow.Controls.Add(Me.labDesc)
        Me.panAnswer_DescFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAnswer_DescFlow.Location = New System.Drawing.Point(18, 225)
        Me.panAnswer_DescFlow.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.panAnswer_DescFlow.Name = "panAnswer_DescFlow"
        Me.panAnswer_DescFlow.Padding = New System.Windows.Forms.Padding(10)
        Me.panAnswer_DescFlow.Size = New System.Drawing.Size(485, 42)
        Me.panAnswer_DescFlow.TabIndex = 44
        '
        'labDesc
        '
        Me.labDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labDesc.AutoSize = True
        Me.labDesc.BackColor = System.Drawing.Color.Transparent
        Me.labDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.labDesc.Location = New System.Drawing.Point(10, 10)
        Me.labDesc.Margin = New System.Windows.Forms.Padding(0)
        Me.labDesc.Name = "labDesc"
        Me.labDesc.Size = New System.Drawing.Size(104, 20)
        Me.labDesc.TabIndex = 26
        Me.labDesc.Text = "Question Text"
        '
        'panLoading
        '
        Me.panLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panLoading.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panLoading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panLoading.Controls.Add(Me.PictureBox1)
        Me.panLoading.Controls.Add(Me.labLoading)
        Me.panLoading.Location = New System.Drawing.Point(438, 308)
        Me.panLoading.Name = "panLoading"
        Me.panLoading.Size = New System.Drawing.Size(259, 84)
        Me.panLoading.TabIndex = 41
        Me.panLoading.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.DreamNote.My.Resources.Resources.loading2
        Me.PictureBox1.Location = New System.Drawing.Point(19, 21)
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
        'tmr
        '
        Me.tmr.Enabled = True
        Me.tmr.Interval = 1000
        '
        'panUser
        '
        Me.panUser.AutoSize = True
        Me.panUser.BackColor = System.Drawing.Color.Transparent
        Me.panUser.Controls.Add(Me.linkUser)
        Me.panUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panUser.Location = New System.Drawing.Point(72, 3)
        Me.panUser.Margin = New System.Windows.Forms.Padding(0)
        Me.panUser.Name = "panUser"
        Me.panUser.Size = New System.Drawing.Size(110, 35)
        Me.panUser.TabIndex = 42
        Me.panUser.Visible = False
        '
        'linkUser
        '
        Me.linkUser.AutoSize = True
        Me.linkUser.Location = New System.Drawing.Point(7, 11)
        Me.linkUser.Margin = New System.Windows.Forms.Padding(0)
        Me.linkUser.Name = "linkUser"
        Me.linkUser.Size = New System.Drawing.Size(69, 20)
        Me.linkUser.TabIndex = 0
        Me.linkUser.TabStop = True
        Me.linkUser.Text = "UserNick"
        Me.linkUser.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Timer1
        '
        '
        'picCustomLogo
        '
        Me.picCustomLogo.BackColor = System.Drawing.Color.Transparent
        Me.picCustomLogo.Location = New System.Drawing.Point(11, 11)
        Me.picCustomLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.picCustomLogo.Name = "picCustomLogo"
        Me.picCustomLogo.Size = New System.Drawing.Size(61, 61)
        Me.picCustomLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCustomLogo.TabIndex = 43
        Me.picCustomLogo.TabStop = False
        '
        'frmTest
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1134, 708)
        Me.ControlBox = False
        Me.Controls.Add(Me.picCustomLogo)
        Me.Controls.Add(Me.panUser)
        Me.Controls.Add(Me.panLoading)
        Me.Controls.Add(Me.panAnswer)
        Me.Controls.Add(Me.splitter)
        Me.Controls.Add(Me.panQuestion)
        Me.Controls.Add(Me.panControls)
        Me.Controls.Add(Me.panControlBox)
        Me.Controls.Add(Me.panTitle)
        Me.Controls.Add(Me.pannav)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1000, 490)
        Me.Name = "frmTest"
        Me.Padding = New System.Windows.Forms.Padding(4, 40, 4, 4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "테스트 - 드림노트"
        Me.panControlBox.ResumeLayout(False)
        Me.panTitle.ResumeLayout(False)
        Me.pannav.ResumeLayout(False)
        Me.pannav.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.panControls.ResumeLayout(False)
        Me.panControls.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panButtons.ResumeLayout(False)
        Me.panQuestion.ResumeLayout(False)
        Me.panQuestion.PerformLayout()
        Me.panQuestion_Table.ResumeLayout(False)
        Me.panQuestion_Table.PerformLayout()
        CType(Me.picQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panQuestion_TextFlow.ResumeLayout(False)
        Me.panQuestion_TextFlow.PerformLayout()
        Me.panAnswer.ResumeLayout(False)
        Me.panAnswer.PerformLayout()
        CType(Me.picDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWrong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAnswer_Table.ResumeLayout(False)
        Me.panAnswer_Table.PerformLayout()
        Me.panAnswer_RightLabels.ResumeLayout(False)
        Me.panAnswer_RightLabels.PerformLayout()
        CType(Me.picAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAnswer_DescFlow.ResumeLayout(False)
        Me.panAnswer_DescFlow.PerformLayout()
        Me.panLoading.ResumeLayout(False)
        Me.panLoading.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panUser.ResumeLayout(False)
        Me.panUser.PerformLayout()
        CType(Me.picCustomLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnMaximize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents pannav As System.Windows.Forms.Panel
    Friend WithEvents panControls As System.Windows.Forms.Panel
    Friend WithEvents panControls_Liner As System.Windows.Forms.Panel
    Friend WithEvents btnCommand As System.Windows.Forms.Button
    Friend WithEvents panQuestion As System.Windows.Forms.Panel
    Friend WithEvents panQuestion_Table As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents splitter As System.Windows.Forms.Splitter
    Friend WithEvents panAnswer As System.Windows.Forms.Panel
    Friend WithEvents panAnswer_Table As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents listAnswers As DreamNote.ctrlMultiAnswers
    Friend WithEvents picQuestion As System.Windows.Forms.PictureBox
    Friend WithEvents panQuestion_TextFlow As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labQuestion As System.Windows.Forms.Label
    Friend WithEvents labQuestionTitle As System.Windows.Forms.Label
    Friend WithEvents labAnswerTitle As System.Windows.Forms.Label
    Friend WithEvents picAnswer As System.Windows.Forms.PictureBox
    Friend WithEvents labRightAnswer As System.Windows.Forms.Label
    Friend WithEvents listSelections As DreamNote.ctrlMultiChoices
    Friend WithEvents panButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCmdWrong As System.Windows.Forms.Button
    Friend WithEvents btnCmdRight As System.Windows.Forms.Button
    Friend WithEvents panAnswer_RightLabels As System.Windows.Forms.Panel
    Friend WithEvents labRightAnswerTitle As System.Windows.Forms.Label
    Friend WithEvents panLoading As System.Windows.Forms.Panel
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents btnDummy As System.Windows.Forms.Button
    Friend WithEvents picWrong As System.Windows.Forms.PictureBox
    Friend WithEvents picRight As System.Windows.Forms.PictureBox
    Friend WithEvents picDefault As System.Windows.Forms.PictureBox
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents btnCmdSkip As System.Windows.Forms.Button
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents linkUser As System.Windows.Forms.LinkLabel
    Friend WithEvents panNav_Liner As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents labNoteAuthor As System.Windows.Forms.Label
    Friend WithEvents labIndex As System.Windows.Forms.Label
    Friend WithEvents labNoteTitle As System.Windows.Forms.Label
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtdebug As System.Windows.Forms.TextBox
    Friend WithEvents labTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents panAnswer_DescFlow As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labDesc As System.Windows.Forms.Label
    Friend WithEvents picCustomLogo As System.Windows.Forms.PictureBox
End Class
