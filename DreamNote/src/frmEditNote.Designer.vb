Partial Class frmEditNote
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditNote))
        Me.panList = New System.Windows.Forms.Panel()
        Me.panList_Expander = New System.Windows.Forms.TableLayoutPanel()
        Me.btnInverseAll = New System.Windows.Forms.Button()
        Me.btnCheckAll = New System.Windows.Forms.Button()
        Me.panList_Buttons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.lstQuestion = New System.Windows.Forms.ListView()
        Me.문제 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imglist = New System.Windows.Forms.ImageList(Me.components)
        Me.panControls = New System.Windows.Forms.Panel()
        Me.chkAutoMultipleNum = New System.Windows.Forms.CheckBox()
        Me.chkAutoQuestionaire = New System.Windows.Forms.CheckBox()
        Me.panControls_Liner = New System.Windows.Forms.Panel()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAuthor = New System.Windows.Forms.TextBox()
        Me.pannav = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.panNav_Liner = New System.Windows.Forms.Panel()
        Me.chkCompress = New System.Windows.Forms.CheckBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.labType = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panTitle = New System.Windows.Forms.Panel()
        Me.panUser = New System.Windows.Forms.Panel()
        Me.linkUser = New System.Windows.Forms.LinkLabel()
        Me.picUser = New System.Windows.Forms.PictureBox()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.panControlBox = New System.Windows.Forms.Panel()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnMaximize = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.panGroup = New System.Windows.Forms.Panel()
        Me.panAnswer = New System.Windows.Forms.Panel()
        Me.panAnswer_WidthFixer = New System.Windows.Forms.Panel()
        Me.panAnswer_Table = New System.Windows.Forms.TableLayoutPanel()
        Me.panAnswer_Toggles = New System.Windows.Forms.TableLayoutPanel()
        Me.btnToSubjective = New System.Windows.Forms.Button()
        Me.btnToMultiple = New System.Windows.Forms.Button()
        Me.panAnswer_Bottom = New System.Windows.Forms.Panel()
        Me.btnImageFromClipboardDesc = New System.Windows.Forms.Button()
        Me.btnRemovePicAnswer = New System.Windows.Forms.Button()
        Me.btnSelectFromImageListDesc = New System.Windows.Forms.Button()
        Me.btnAddPictureDesc = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.btnAddAnswer = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picAnswer = New System.Windows.Forms.PictureBox()
        Me.listAnswers = New DreamNote.ctrlMultiAnswers()
        Me.splitter2 = New System.Windows.Forms.Splitter()
        Me.panQuestion = New System.Windows.Forms.Panel()
        Me.panQuestion_WidthFixer = New System.Windows.Forms.Panel()
        Me.panQuestion_Table = New System.Windows.Forms.TableLayoutPanel()
        Me.panQuestion_Buttons = New System.Windows.Forms.Panel()
        Me.btnAddPicture = New System.Windows.Forms.Button()
        Me.btnImageFromClipboard = New System.Windows.Forms.Button()
        Me.btnRemovePicQuestion = New System.Windows.Forms.Button()
        Me.btnSelectFromImageList = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picQuestion = New System.Windows.Forms.PictureBox()
        Me.txtQuestion = New System.Windows.Forms.TextBox()
        Me.splitter1 = New System.Windows.Forms.Splitter()
        Me.panLoading = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labLoading = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panList.SuspendLayout()
        Me.panList_Expander.SuspendLayout()
        Me.panList_Buttons.SuspendLayout()
        Me.panControls.SuspendLayout()
        Me.pannav.SuspendLayout()
        Me.panTitle.SuspendLayout()
        Me.panUser.SuspendLayout()
        CType(Me.picUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panControlBox.SuspendLayout()
        Me.panGroup.SuspendLayout()
        Me.panAnswer.SuspendLayout()
        Me.panAnswer_Table.SuspendLayout()
        Me.panAnswer_Toggles.SuspendLayout()
        Me.panAnswer_Bottom.SuspendLayout()
        CType(Me.picAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panQuestion.SuspendLayout()
        Me.panQuestion_Table.SuspendLayout()
        Me.panQuestion_Buttons.SuspendLayout()
        CType(Me.picQuestion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLoading.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panList
        '
        Me.panList.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.panList.Controls.Add(Me.panList_Expander)
        Me.panList.Controls.Add(Me.panList_Buttons)
        Me.panList.Controls.Add(Me.lstQuestion)
        Me.panList.Dock = System.Windows.Forms.DockStyle.Left
        Me.panList.Location = New System.Drawing.Point(4, 80)
        Me.panList.Name = "panList"
        Me.panList.Size = New System.Drawing.Size(150, 580)
        Me.panList.TabIndex = 4
        '
        'panList_Expander
        '
        Me.panList_Expander.ColumnCount = 2
        Me.panList_Expander.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panList_Expander.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panList_Expander.Controls.Add(Me.btnInverseAll, 0, 0)
        Me.panList_Expander.Controls.Add(Me.btnCheckAll, 1, 0)
        Me.panList_Expander.Dock = System.Windows.Forms.DockStyle.Top
        Me.panList_Expander.Location = New System.Drawing.Point(0, 0)
        Me.panList_Expander.Margin = New System.Windows.Forms.Padding(0)
        Me.panList_Expander.Name = "panList_Expander"
        Me.panList_Expander.RowCount = 1
        Me.panList_Expander.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panList_Expander.Size = New System.Drawing.Size(150, 25)
        Me.panList_Expander.TabIndex = 12
        '
        'btnInverseAll
        '
        Me.btnInverseAll.BackColor = System.Drawing.Color.Silver
        Me.btnInverseAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInverseAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnInverseAll.FlatAppearance.BorderSize = 0
        Me.btnInverseAll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnInverseAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnInverseAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInverseAll.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnInverseAll.ForeColor = System.Drawing.Color.White
        Me.btnInverseAll.Image = CType(resources.GetObject("btnInverseAll.Image"), System.Drawing.Image)
        Me.btnInverseAll.Location = New System.Drawing.Point(3, 4)
        Me.btnInverseAll.Margin = New System.Windows.Forms.Padding(3, 4, 2, 2)
        Me.btnInverseAll.Name = "btnInverseAll"
        Me.btnInverseAll.Size = New System.Drawing.Size(70, 19)
        Me.btnInverseAll.TabIndex = 0
        Me.btnInverseAll.UseVisualStyleBackColor = False
        '
        'btnCheckAll
        '
        Me.btnCheckAll.BackColor = System.Drawing.Color.Silver
        Me.btnCheckAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheckAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCheckAll.FlatAppearance.BorderSize = 0
        Me.btnCheckAll.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnCheckAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnCheckAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckAll.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCheckAll.ForeColor = System.Drawing.Color.White
        Me.btnCheckAll.Image = CType(resources.GetObject("btnCheckAll.Image"), System.Drawing.Image)
        Me.btnCheckAll.Location = New System.Drawing.Point(77, 4)
        Me.btnCheckAll.Margin = New System.Windows.Forms.Padding(2, 4, 5, 2)
        Me.btnCheckAll.Name = "btnCheckAll"
        Me.btnCheckAll.Size = New System.Drawing.Size(68, 19)
        Me.btnCheckAll.TabIndex = 1
        Me.btnCheckAll.UseVisualStyleBackColor = False
        '
        'panList_Buttons
        '
        Me.panList_Buttons.ColumnCount = 3
        Me.panList_Buttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.panList_Buttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.panList_Buttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.panList_Buttons.Controls.Add(Me.btnDelete, 0, 0)
        Me.panList_Buttons.Controls.Add(Me.btnMoveDown, 2, 0)
        Me.panList_Buttons.Controls.Add(Me.btnMoveUp, 1, 0)
        Me.panList_Buttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panList_Buttons.Location = New System.Drawing.Point(0, 544)
        Me.panList_Buttons.Margin = New System.Windows.Forms.Padding(0)
        Me.panList_Buttons.Name = "panList_Buttons"
        Me.panList_Buttons.RowCount = 1
        Me.panList_Buttons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panList_Buttons.Size = New System.Drawing.Size(150, 36)
        Me.panList_Buttons.TabIndex = 11
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Silver
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(3, 2)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 2, 2, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(46, 30)
        Me.btnDelete.TabIndex = 0
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnMoveDown
        '
        Me.btnMoveDown.BackColor = System.Drawing.Color.Silver
        Me.btnMoveDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMoveDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveDown.FlatAppearance.BorderSize = 0
        Me.btnMoveDown.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnMoveDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveDown.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnMoveDown.ForeColor = System.Drawing.Color.White
        Me.btnMoveDown.Image = CType(resources.GetObject("btnMoveDown.Image"), System.Drawing.Image)
        Me.btnMoveDown.Location = New System.Drawing.Point(102, 2)
        Me.btnMoveDown.Margin = New System.Windows.Forms.Padding(2, 2, 5, 4)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(43, 30)
        Me.btnMoveDown.TabIndex = 2
        Me.btnMoveDown.UseVisualStyleBackColor = False
        '
        'btnMoveUp
        '
        Me.btnMoveUp.BackColor = System.Drawing.Color.Silver
        Me.btnMoveUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMoveUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveUp.FlatAppearance.BorderSize = 0
        Me.btnMoveUp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnMoveUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveUp.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnMoveUp.ForeColor = System.Drawing.Color.White
        Me.btnMoveUp.Image = CType(resources.GetObject("btnMoveUp.Image"), System.Drawing.Image)
        Me.btnMoveUp.Location = New System.Drawing.Point(53, 2)
        Me.btnMoveUp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 4)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(45, 30)
        Me.btnMoveUp.TabIndex = 1
        Me.btnMoveUp.UseVisualStyleBackColor = False
        '
        'lstQuestion
        '
        Me.lstQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstQuestion.BackColor = System.Drawing.Color.White
        Me.lstQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstQuestion.CheckBoxes = True
        Me.lstQuestion.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.문제})
        Me.lstQuestion.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lstQuestion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lstQuestion.FullRowSelect = True
        Me.lstQuestion.GridLines = True
        Me.lstQuestion.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstQuestion.HideSelection = False
        Me.lstQuestion.Location = New System.Drawing.Point(3, 27)
        Me.lstQuestion.Margin = New System.Windows.Forms.Padding(2)
        Me.lstQuestion.MultiSelect = False
        Me.lstQuestion.Name = "lstQuestion"
        Me.lstQuestion.ShowGroups = False
        Me.lstQuestion.Size = New System.Drawing.Size(142, 515)
        Me.lstQuestion.SmallImageList = Me.imglist
        Me.lstQuestion.TabIndex = 0
        Me.lstQuestion.UseCompatibleStateImageBehavior = False
        Me.lstQuestion.View = System.Windows.Forms.View.Details
        '
        '문제
        '
        Me.문제.Width = 115
        '
        'imglist
        '
        Me.imglist.ImageStream = CType(resources.GetObject("imglist.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglist.TransparentColor = System.Drawing.Color.Transparent
        Me.imglist.Images.SetKeyName(0, "multiple")
        Me.imglist.Images.SetKeyName(1, "subjective")
        '
        'panControls
        '
        Me.panControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panControls.Controls.Add(Me.chkAutoMultipleNum)
        Me.panControls.Controls.Add(Me.chkAutoQuestionaire)
        Me.panControls.Controls.Add(Me.panControls_Liner)
        Me.panControls.Controls.Add(Me.btnNew)
        Me.panControls.Controls.Add(Me.btnAdd)
        Me.panControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panControls.Location = New System.Drawing.Point(4, 660)
        Me.panControls.Name = "panControls"
        Me.panControls.Size = New System.Drawing.Size(1126, 44)
        Me.panControls.TabIndex = 2
        '
        'chkAutoMultipleNum
        '
        Me.chkAutoMultipleNum.AutoSize = True
        Me.chkAutoMultipleNum.Checked = True
        Me.chkAutoMultipleNum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoMultipleNum.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkAutoMultipleNum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoMultipleNum.Location = New System.Drawing.Point(207, 11)
        Me.chkAutoMultipleNum.Name = "chkAutoMultipleNum"
        Me.chkAutoMultipleNum.Size = New System.Drawing.Size(197, 24)
        Me.chkAutoMultipleNum.TabIndex = 3
        Me.chkAutoMultipleNum.Text = "자동 객관식 번호 입력(&B)"
        Me.chkAutoMultipleNum.UseVisualStyleBackColor = True
        '
        'chkAutoQuestionaire
        '
        Me.chkAutoQuestionaire.AutoSize = True
        Me.chkAutoQuestionaire.Checked = True
        Me.chkAutoQuestionaire.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoQuestionaire.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkAutoQuestionaire.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoQuestionaire.Location = New System.Drawing.Point(22, 11)
        Me.chkAutoQuestionaire.Name = "chkAutoQuestionaire"
        Me.chkAutoQuestionaire.Size = New System.Drawing.Size(183, 24)
        Me.chkAutoQuestionaire.TabIndex = 2
        Me.chkAutoQuestionaire.Text = "자동 문제 번호 입력(&V)"
        Me.chkAutoQuestionaire.UseVisualStyleBackColor = True
        '
        'panControls_Liner
        '
        Me.panControls_Liner.BackColor = System.Drawing.Color.White
        Me.panControls_Liner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panControls_Liner.Location = New System.Drawing.Point(0, 0)
        Me.panControls_Liner.Name = "panControls_Liner"
        Me.panControls_Liner.Size = New System.Drawing.Size(1126, 1)
        Me.panControls_Liner.TabIndex = 10
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.White
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Location = New System.Drawing.Point(744, 0)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnNew.Size = New System.Drawing.Size(169, 44)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "빈 문제 생성 (&N)"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        Me.btnNew.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.FlatAppearance.BorderSize = 0
        Me.btnAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(914, 0)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnAdd.Size = New System.Drawing.Size(212, 44)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "새로운 문제로 추가 (&A)"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(122, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "제목(&K)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(485, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "작성자(&P)"
        '
        'txtAuthor
        '
        Me.txtAuthor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.txtAuthor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAuthor.ForeColor = System.Drawing.Color.White
        Me.txtAuthor.Location = New System.Drawing.Point(564, 10)
        Me.txtAuthor.MaxLength = 50
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(138, 20)
        Me.txtAuthor.TabIndex = 1
        '
        'pannav
        '
        Me.pannav.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.pannav.Controls.Add(Me.btnSave)
        Me.pannav.Controls.Add(Me.panNav_Liner)
        Me.pannav.Controls.Add(Me.chkCompress)
        Me.pannav.Controls.Add(Me.txtTitle)
        Me.pannav.Controls.Add(Me.labType)
        Me.pannav.Controls.Add(Me.txtAuthor)
        Me.pannav.Controls.Add(Me.Label6)
        Me.pannav.Controls.Add(Me.Label5)
        Me.pannav.Controls.Add(Me.Panel1)
        Me.pannav.Controls.Add(Me.Panel2)
        Me.pannav.Dock = System.Windows.Forms.DockStyle.Top
        Me.pannav.Location = New System.Drawing.Point(4, 40)
        Me.pannav.Name = "pannav"
        Me.pannav.Size = New System.Drawing.Size(1126, 40)
        Me.pannav.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(976, 3)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(150, 37)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "노트 저장 (&S)"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'panNav_Liner
        '
        Me.panNav_Liner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panNav_Liner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panNav_Liner.Location = New System.Drawing.Point(0, 0)
        Me.panNav_Liner.Margin = New System.Windows.Forms.Padding(0)
        Me.panNav_Liner.Name = "panNav_Liner"
        Me.panNav_Liner.Size = New System.Drawing.Size(1126, 3)
        Me.panNav_Liner.TabIndex = 11
        '
        'chkCompress
        '
        Me.chkCompress.AutoSize = True
        Me.chkCompress.BackColor = System.Drawing.Color.Transparent
        Me.chkCompress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCompress.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.chkCompress.FlatAppearance.BorderSize = 2
        Me.chkCompress.ForeColor = System.Drawing.Color.White
        Me.chkCompress.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkCompress.Location = New System.Drawing.Point(725, 10)
        Me.chkCompress.Name = "chkCompress"
        Me.chkCompress.Size = New System.Drawing.Size(93, 24)
        Me.chkCompress.TabIndex = 9
        Me.chkCompress.Text = "노트 압축"
        Me.chkCompress.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.chkCompress.UseVisualStyleBackColor = False
        '
        'txtTitle
        '
        Me.txtTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTitle.ForeColor = System.Drawing.Color.White
        Me.txtTitle.Location = New System.Drawing.Point(191, 10)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(275, 20)
        Me.txtTitle.TabIndex = 0
        '
        'labType
        '
        Me.labType.AutoSize = True
        Me.labType.Font = New System.Drawing.Font("맑은 고딕", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labType.ForeColor = System.Drawing.Color.White
        Me.labType.Location = New System.Drawing.Point(14, 4)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(81, 32)
        Me.labType.TabIndex = 7
        Me.labType.Text = "CARD"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(184, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(286, 37)
        Me.Panel1.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(559, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(147, 37)
        Me.Panel2.TabIndex = 14
        '
        'panTitle
        '
        Me.panTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panTitle.Controls.Add(Me.panUser)
        Me.panTitle.Controls.Add(Me.labTitle)
        Me.panTitle.Location = New System.Drawing.Point(10, 3)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(957, 35)
        Me.panTitle.TabIndex = 21
        '
        'panUser
        '
        Me.panUser.AutoSize = True
        Me.panUser.BackColor = System.Drawing.Color.Transparent
        Me.panUser.Controls.Add(Me.linkUser)
        Me.panUser.Controls.Add(Me.picUser)
        Me.panUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panUser.Location = New System.Drawing.Point(0, 0)
        Me.panUser.Margin = New System.Windows.Forms.Padding(0)
        Me.panUser.Name = "panUser"
        Me.panUser.Size = New System.Drawing.Size(110, 35)
        Me.panUser.TabIndex = 1
        Me.panUser.Visible = False
        '
        'linkUser
        '
        Me.linkUser.AutoSize = True
        Me.linkUser.Location = New System.Drawing.Point(31, 7)
        Me.linkUser.Margin = New System.Windows.Forms.Padding(0)
        Me.linkUser.Name = "linkUser"
        Me.linkUser.Size = New System.Drawing.Size(69, 20)
        Me.linkUser.TabIndex = 0
        Me.linkUser.TabStop = True
        Me.linkUser.Text = "UserNick"
        Me.linkUser.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'picUser
        '
        Me.picUser.Image = CType(resources.GetObject("picUser.Image"), System.Drawing.Image)
        Me.picUser.Location = New System.Drawing.Point(0, 0)
        Me.picUser.Margin = New System.Windows.Forms.Padding(0)
        Me.picUser.Name = "picUser"
        Me.picUser.Size = New System.Drawing.Size(31, 34)
        Me.picUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picUser.TabIndex = 0
        Me.picUser.TabStop = False
        '
        'labTitle
        '
        Me.labTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold)
        Me.labTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labTitle.Location = New System.Drawing.Point(-6, 8)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(1123, 18)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "새 노트 - 드림노트 에디터"
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panControlBox
        '
        Me.panControlBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panControlBox.Controls.Add(Me.btnMinimize)
        Me.panControlBox.Controls.Add(Me.btnMaximize)
        Me.panControlBox.Controls.Add(Me.btnClose)
        Me.panControlBox.Location = New System.Drawing.Point(973, 3)
        Me.panControlBox.Name = "panControlBox"
        Me.panControlBox.Size = New System.Drawing.Size(154, 35)
        Me.panControlBox.TabIndex = 22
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
        Me.btnMaximize.Image = My.Resources.Resources.cmd_max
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
        Me.btnClose.Image = My.Resources.Resources.cmd_close
        Me.btnClose.Location = New System.Drawing.Point(115, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(36, 35)
        Me.btnClose.TabIndex = 23
        Me.btnClose.TabStop = False
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'panGroup
        '
        Me.panGroup.Controls.Add(Me.panAnswer)
        Me.panGroup.Controls.Add(Me.splitter2)
        Me.panGroup.Controls.Add(Me.panQuestion)
        Me.panGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panGroup.Location = New System.Drawing.Point(154, 80)
        Me.panGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.panGroup.Name = "panGroup"
        Me.panGroup.Size = New System.Drawing.Size(976, 580)
        Me.panGroup.TabIndex = 12
        '
        'panAnswer
        '
        Me.panAnswer.AllowDrop = True
        Me.panAnswer.AutoScroll = True
        Me.panAnswer.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panAnswer.Controls.Add(Me.panAnswer_WidthFixer)
        Me.panAnswer.Controls.Add(Me.panAnswer_Table)
        Me.panAnswer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAnswer.Location = New System.Drawing.Point(503, 0)
        Me.panAnswer.Name = "panAnswer"
        Me.panAnswer.Size = New System.Drawing.Size(473, 580)
        Me.panAnswer.TabIndex = 30
        '
        'panAnswer_WidthFixer
        '
        Me.panAnswer_WidthFixer.BackColor = System.Drawing.Color.Transparent
        Me.panAnswer_WidthFixer.Location = New System.Drawing.Point(0, 0)
        Me.panAnswer_WidthFixer.Margin = New System.Windows.Forms.Padding(0)
        Me.panAnswer_WidthFixer.Name = "panAnswer_WidthFixer"
        Me.panAnswer_WidthFixer.Size = New System.Drawing.Size(350, 10)
        Me.panAnswer_WidthFixer.TabIndex = 29
        '
        'panAnswer_Table
        '
        Me.panAnswer_Table.AutoSize = True
        Me.panAnswer_Table.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panAnswer_Table.ColumnCount = 1
        Me.panAnswer_Table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panAnswer_Table.Controls.Add(Me.panAnswer_Toggles, 0, 1)
        Me.panAnswer_Table.Controls.Add(Me.panAnswer_Bottom, 0, 4)
        Me.panAnswer_Table.Controls.Add(Me.btnAddAnswer, 0, 2)
        Me.panAnswer_Table.Controls.Add(Me.Label1, 0, 0)
        Me.panAnswer_Table.Controls.Add(Me.picAnswer, 0, 5)
        Me.panAnswer_Table.Controls.Add(Me.listAnswers, 0, 3)
        Me.panAnswer_Table.Dock = System.Windows.Forms.DockStyle.Top
        Me.panAnswer_Table.Location = New System.Drawing.Point(0, 0)
        Me.panAnswer_Table.Margin = New System.Windows.Forms.Padding(0)
        Me.panAnswer_Table.MinimumSize = New System.Drawing.Size(350, 0)
        Me.panAnswer_Table.Name = "panAnswer_Table"
        Me.panAnswer_Table.RowCount = 7
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panAnswer_Table.Size = New System.Drawing.Size(473, 457)
        Me.panAnswer_Table.TabIndex = 28
        '
        'panAnswer_Toggles
        '
        Me.panAnswer_Toggles.ColumnCount = 2
        Me.panAnswer_Toggles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panAnswer_Toggles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panAnswer_Toggles.Controls.Add(Me.btnToSubjective, 1, 0)
        Me.panAnswer_Toggles.Controls.Add(Me.btnToMultiple, 0, 0)
        Me.panAnswer_Toggles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAnswer_Toggles.Location = New System.Drawing.Point(18, 60)
        Me.panAnswer_Toggles.Margin = New System.Windows.Forms.Padding(18, 0, 18, 10)
        Me.panAnswer_Toggles.Name = "panAnswer_Toggles"
        Me.panAnswer_Toggles.RowCount = 1
        Me.panAnswer_Toggles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panAnswer_Toggles.Size = New System.Drawing.Size(437, 36)
        Me.panAnswer_Toggles.TabIndex = 29
        '
        'btnToSubjective
        '
        Me.btnToSubjective.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnToSubjective.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnToSubjective.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnToSubjective.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnToSubjective.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnToSubjective.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnToSubjective.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnToSubjective.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnToSubjective.ForeColor = System.Drawing.Color.Gray
        Me.btnToSubjective.Location = New System.Drawing.Point(218, 0)
        Me.btnToSubjective.Margin = New System.Windows.Forms.Padding(0)
        Me.btnToSubjective.Name = "btnToSubjective"
        Me.btnToSubjective.Size = New System.Drawing.Size(219, 36)
        Me.btnToSubjective.TabIndex = 1
        Me.btnToSubjective.Tag = "0"
        Me.btnToSubjective.Text = "주관식(&T)"
        Me.btnToSubjective.UseVisualStyleBackColor = False
        '
        'btnToMultiple
        '
        Me.btnToMultiple.BackColor = System.Drawing.Color.Gray
        Me.btnToMultiple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnToMultiple.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnToMultiple.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnToMultiple.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.btnToMultiple.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnToMultiple.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnToMultiple.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnToMultiple.ForeColor = System.Drawing.Color.White
        Me.btnToMultiple.Location = New System.Drawing.Point(0, 0)
        Me.btnToMultiple.Margin = New System.Windows.Forms.Padding(0)
        Me.btnToMultiple.Name = "btnToMultiple"
        Me.btnToMultiple.Size = New System.Drawing.Size(218, 36)
        Me.btnToMultiple.TabIndex = 0
        Me.btnToMultiple.Tag = "1"
        Me.btnToMultiple.Text = "객관식 (&M)"
        Me.btnToMultiple.UseVisualStyleBackColor = False
        '
        'panAnswer_Bottom
        '
        Me.panAnswer_Bottom.AutoSize = True
        Me.panAnswer_Bottom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panAnswer_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.panAnswer_Bottom.Controls.Add(Me.btnImageFromClipboardDesc)
        Me.panAnswer_Bottom.Controls.Add(Me.btnRemovePicAnswer)
        Me.panAnswer_Bottom.Controls.Add(Me.btnSelectFromImageListDesc)
        Me.panAnswer_Bottom.Controls.Add(Me.btnAddPictureDesc)
        Me.panAnswer_Bottom.Controls.Add(Me.Label3)
        Me.panAnswer_Bottom.Controls.Add(Me.txtDesc)
        Me.panAnswer_Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panAnswer_Bottom.Location = New System.Drawing.Point(18, 228)
        Me.panAnswer_Bottom.Margin = New System.Windows.Forms.Padding(18)
        Me.panAnswer_Bottom.MinimumSize = New System.Drawing.Size(300, 0)
        Me.panAnswer_Bottom.Name = "panAnswer_Bottom"
        Me.panAnswer_Bottom.Size = New System.Drawing.Size(437, 173)
        Me.panAnswer_Bottom.TabIndex = 17
        '
        'btnImageFromClipboardDesc
        '
        Me.btnImageFromClipboardDesc.BackColor = System.Drawing.Color.Gray
        Me.btnImageFromClipboardDesc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImageFromClipboardDesc.FlatAppearance.BorderSize = 0
        Me.btnImageFromClipboardDesc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnImageFromClipboardDesc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnImageFromClipboardDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImageFromClipboardDesc.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnImageFromClipboardDesc.ForeColor = System.Drawing.Color.White
        Me.btnImageFromClipboardDesc.Image = CType(resources.GetObject("btnImageFromClipboardDesc.Image"), System.Drawing.Image)
        Me.btnImageFromClipboardDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImageFromClipboardDesc.Location = New System.Drawing.Point(164, 127)
        Me.btnImageFromClipboardDesc.Margin = New System.Windows.Forms.Padding(3, 18, 3, 0)
        Me.btnImageFromClipboardDesc.Name = "btnImageFromClipboardDesc"
        Me.btnImageFromClipboardDesc.Size = New System.Drawing.Size(76, 46)
        Me.btnImageFromClipboardDesc.TabIndex = 3
        Me.btnImageFromClipboardDesc.Text = "클립보드"
        Me.btnImageFromClipboardDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImageFromClipboardDesc.UseVisualStyleBackColor = False
        '
        'btnRemovePicAnswer
        '
        Me.btnRemovePicAnswer.BackColor = System.Drawing.Color.Gray
        Me.btnRemovePicAnswer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemovePicAnswer.FlatAppearance.BorderSize = 0
        Me.btnRemovePicAnswer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnRemovePicAnswer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnRemovePicAnswer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePicAnswer.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnRemovePicAnswer.ForeColor = System.Drawing.Color.White
        Me.btnRemovePicAnswer.Image = CType(resources.GetObject("btnRemovePicAnswer.Image"), System.Drawing.Image)
        Me.btnRemovePicAnswer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRemovePicAnswer.Location = New System.Drawing.Point(246, 127)
        Me.btnRemovePicAnswer.Margin = New System.Windows.Forms.Padding(3, 18, 3, 0)
        Me.btnRemovePicAnswer.Name = "btnRemovePicAnswer"
        Me.btnRemovePicAnswer.Size = New System.Drawing.Size(61, 46)
        Me.btnRemovePicAnswer.TabIndex = 4
        Me.btnRemovePicAnswer.Text = "제거"
        Me.btnRemovePicAnswer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRemovePicAnswer.UseVisualStyleBackColor = False
        '
        'btnSelectFromImageListDesc
        '
        Me.btnSelectFromImageListDesc.BackColor = System.Drawing.Color.Gray
        Me.btnSelectFromImageListDesc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectFromImageListDesc.FlatAppearance.BorderSize = 0
        Me.btnSelectFromImageListDesc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnSelectFromImageListDesc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnSelectFromImageListDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectFromImageListDesc.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSelectFromImageListDesc.ForeColor = System.Drawing.Color.White
        Me.btnSelectFromImageListDesc.Image = CType(resources.GetObject("btnSelectFromImageListDesc.Image"), System.Drawing.Image)
        Me.btnSelectFromImageListDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectFromImageListDesc.Location = New System.Drawing.Point(82, 127)
        Me.btnSelectFromImageListDesc.Margin = New System.Windows.Forms.Padding(3, 18, 3, 0)
        Me.btnSelectFromImageListDesc.Name = "btnSelectFromImageListDesc"
        Me.btnSelectFromImageListDesc.Size = New System.Drawing.Size(76, 46)
        Me.btnSelectFromImageListDesc.TabIndex = 2
        Me.btnSelectFromImageListDesc.Text = "기존 그림"
        Me.btnSelectFromImageListDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSelectFromImageListDesc.UseVisualStyleBackColor = False
        '
        'btnAddPictureDesc
        '
        Me.btnAddPictureDesc.BackColor = System.Drawing.Color.Gray
        Me.btnAddPictureDesc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddPictureDesc.FlatAppearance.BorderSize = 0
        Me.btnAddPictureDesc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnAddPictureDesc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnAddPictureDesc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPictureDesc.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAddPictureDesc.ForeColor = System.Drawing.Color.White
        Me.btnAddPictureDesc.Image = CType(resources.GetObject("btnAddPictureDesc.Image"), System.Drawing.Image)
        Me.btnAddPictureDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddPictureDesc.Location = New System.Drawing.Point(0, 127)
        Me.btnAddPictureDesc.Margin = New System.Windows.Forms.Padding(0, 18, 3, 0)
        Me.btnAddPictureDesc.Name = "btnAddPictureDesc"
        Me.btnAddPictureDesc.Size = New System.Drawing.Size(76, 46)
        Me.btnAddPictureDesc.TabIndex = 1
        Me.btnAddPictureDesc.Text = "그림 삽입"
        Me.btnAddPictureDesc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAddPictureDesc.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(-3, -3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 20)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "해설 (&D)"
        '
        'txtDesc
        '
        Me.txtDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtDesc.Location = New System.Drawing.Point(0, 17)
        Me.txtDesc.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDesc.Size = New System.Drawing.Size(437, 92)
        Me.txtDesc.TabIndex = 0
        '
        'btnAddAnswer
        '
        Me.btnAddAnswer.BackColor = System.Drawing.Color.Gray
        Me.btnAddAnswer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddAnswer.FlatAppearance.BorderSize = 0
        Me.btnAddAnswer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnAddAnswer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnAddAnswer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAnswer.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAddAnswer.ForeColor = System.Drawing.Color.White
        Me.btnAddAnswer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddAnswer.Location = New System.Drawing.Point(18, 106)
        Me.btnAddAnswer.Margin = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.btnAddAnswer.Name = "btnAddAnswer"
        Me.btnAddAnswer.Size = New System.Drawing.Size(437, 45)
        Me.btnAddAnswer.TabIndex = 0
        Me.btnAddAnswer.Text = "답 항목 추가 (&I)"
        Me.btnAddAnswer.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(18, 18, 18, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 30)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Answer (&R)"
        '
        'picAnswer
        '
        Me.picAnswer.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.picAnswer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picAnswer.Location = New System.Drawing.Point(18, 419)
        Me.picAnswer.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.picAnswer.Name = "picAnswer"
        Me.picAnswer.Size = New System.Drawing.Size(437, 20)
        Me.picAnswer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAnswer.TabIndex = 24
        Me.picAnswer.TabStop = False
        '
        'listAnswers
        '
        Me.listAnswers.AutoSize = True
        Me.listAnswers.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.listAnswers.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.listAnswers.Location = New System.Drawing.Point(18, 163)
        Me.listAnswers.Margin = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.listAnswers.MinimumSize = New System.Drawing.Size(300, 35)
        Me.listAnswers.Name = "listAnswers"
        Me.listAnswers.Size = New System.Drawing.Size(300, 35)
        Me.listAnswers.TabIndex = 1
        '
        'splitter2
        '
        Me.splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.splitter2.Location = New System.Drawing.Point(500, 0)
        Me.splitter2.Name = "splitter2"
        Me.splitter2.Size = New System.Drawing.Size(3, 580)
        Me.splitter2.TabIndex = 29
        Me.splitter2.TabStop = False
        '
        'panQuestion
        '
        Me.panQuestion.AllowDrop = True
        Me.panQuestion.AutoScroll = True
        Me.panQuestion.BackColor = System.Drawing.Color.White
        Me.panQuestion.Controls.Add(Me.panQuestion_WidthFixer)
        Me.panQuestion.Controls.Add(Me.panQuestion_Table)
        Me.panQuestion.Dock = System.Windows.Forms.DockStyle.Left
        Me.panQuestion.Location = New System.Drawing.Point(0, 0)
        Me.panQuestion.Name = "panQuestion"
        Me.panQuestion.Size = New System.Drawing.Size(500, 580)
        Me.panQuestion.TabIndex = 27
        '
        'panQuestion_WidthFixer
        '
        Me.panQuestion_WidthFixer.BackColor = System.Drawing.Color.Transparent
        Me.panQuestion_WidthFixer.Location = New System.Drawing.Point(0, 0)
        Me.panQuestion_WidthFixer.Margin = New System.Windows.Forms.Padding(0)
        Me.panQuestion_WidthFixer.Name = "panQuestion_WidthFixer"
        Me.panQuestion_WidthFixer.Size = New System.Drawing.Size(350, 10)
        Me.panQuestion_WidthFixer.TabIndex = 28
        '
        'panQuestion_Table
        '
        Me.panQuestion_Table.AutoSize = True
        Me.panQuestion_Table.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panQuestion_Table.BackColor = System.Drawing.Color.Transparent
        Me.panQuestion_Table.ColumnCount = 1
        Me.panQuestion_Table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panQuestion_Table.Controls.Add(Me.panQuestion_Buttons, 0, 2)
        Me.panQuestion_Table.Controls.Add(Me.Label2, 0, 0)
        Me.panQuestion_Table.Controls.Add(Me.picQuestion, 0, 3)
        Me.panQuestion_Table.Controls.Add(Me.txtQuestion, 0, 1)
        Me.panQuestion_Table.Dock = System.Windows.Forms.DockStyle.Top
        Me.panQuestion_Table.Location = New System.Drawing.Point(0, 0)
        Me.panQuestion_Table.Margin = New System.Windows.Forms.Padding(0)
        Me.panQuestion_Table.MinimumSize = New System.Drawing.Size(350, 0)
        Me.panQuestion_Table.Name = "panQuestion_Table"
        Me.panQuestion_Table.RowCount = 5
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.panQuestion_Table.Size = New System.Drawing.Size(500, 273)
        Me.panQuestion_Table.TabIndex = 27
        '
        'panQuestion_Buttons
        '
        Me.panQuestion_Buttons.AutoSize = True
        Me.panQuestion_Buttons.Controls.Add(Me.btnAddPicture)
        Me.panQuestion_Buttons.Controls.Add(Me.btnImageFromClipboard)
        Me.panQuestion_Buttons.Controls.Add(Me.btnRemovePicQuestion)
        Me.panQuestion_Buttons.Controls.Add(Me.btnSelectFromImageList)
        Me.panQuestion_Buttons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panQuestion_Buttons.Location = New System.Drawing.Point(18, 171)
        Me.panQuestion_Buttons.Margin = New System.Windows.Forms.Padding(18, 0, 18, 0)
        Me.panQuestion_Buttons.Name = "panQuestion_Buttons"
        Me.panQuestion_Buttons.Size = New System.Drawing.Size(464, 46)
        Me.panQuestion_Buttons.TabIndex = 28
        '
        'btnAddPicture
        '
        Me.btnAddPicture.BackColor = System.Drawing.Color.Gray
        Me.btnAddPicture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddPicture.FlatAppearance.BorderSize = 0
        Me.btnAddPicture.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnAddPicture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnAddPicture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPicture.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnAddPicture.ForeColor = System.Drawing.Color.White
        Me.btnAddPicture.Image = CType(resources.GetObject("btnAddPicture.Image"), System.Drawing.Image)
        Me.btnAddPicture.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddPicture.Location = New System.Drawing.Point(0, 0)
        Me.btnAddPicture.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnAddPicture.Name = "btnAddPicture"
        Me.btnAddPicture.Size = New System.Drawing.Size(76, 46)
        Me.btnAddPicture.TabIndex = 0
        Me.btnAddPicture.Text = "그림 삽입"
        Me.btnAddPicture.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAddPicture.UseVisualStyleBackColor = False
        '
        'btnImageFromClipboard
        '
        Me.btnImageFromClipboard.BackColor = System.Drawing.Color.Gray
        Me.btnImageFromClipboard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImageFromClipboard.FlatAppearance.BorderSize = 0
        Me.btnImageFromClipboard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnImageFromClipboard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnImageFromClipboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImageFromClipboard.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnImageFromClipboard.ForeColor = System.Drawing.Color.White
        Me.btnImageFromClipboard.Image = CType(resources.GetObject("btnImageFromClipboard.Image"), System.Drawing.Image)
        Me.btnImageFromClipboard.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImageFromClipboard.Location = New System.Drawing.Point(164, 0)
        Me.btnImageFromClipboard.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnImageFromClipboard.Name = "btnImageFromClipboard"
        Me.btnImageFromClipboard.Size = New System.Drawing.Size(76, 46)
        Me.btnImageFromClipboard.TabIndex = 2
        Me.btnImageFromClipboard.Text = "클립보드"
        Me.btnImageFromClipboard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImageFromClipboard.UseVisualStyleBackColor = False
        '
        'btnRemovePicQuestion
        '
        Me.btnRemovePicQuestion.BackColor = System.Drawing.Color.Gray
        Me.btnRemovePicQuestion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemovePicQuestion.FlatAppearance.BorderSize = 0
        Me.btnRemovePicQuestion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnRemovePicQuestion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnRemovePicQuestion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePicQuestion.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnRemovePicQuestion.ForeColor = System.Drawing.Color.White
        Me.btnRemovePicQuestion.Image = CType(resources.GetObject("btnRemovePicQuestion.Image"), System.Drawing.Image)
        Me.btnRemovePicQuestion.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRemovePicQuestion.Location = New System.Drawing.Point(246, 0)
        Me.btnRemovePicQuestion.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnRemovePicQuestion.Name = "btnRemovePicQuestion"
        Me.btnRemovePicQuestion.Size = New System.Drawing.Size(61, 46)
        Me.btnRemovePicQuestion.TabIndex = 3
        Me.btnRemovePicQuestion.Text = "제거"
        Me.btnRemovePicQuestion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRemovePicQuestion.UseVisualStyleBackColor = False
        '
        'btnSelectFromImageList
        '
        Me.btnSelectFromImageList.BackColor = System.Drawing.Color.Gray
        Me.btnSelectFromImageList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectFromImageList.FlatAppearance.BorderSize = 0
        Me.btnSelectFromImageList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnSelectFromImageList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnSelectFromImageList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectFromImageList.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSelectFromImageList.ForeColor = System.Drawing.Color.White
        Me.btnSelectFromImageList.Image = CType(resources.GetObject("btnSelectFromImageList.Image"), System.Drawing.Image)
        Me.btnSelectFromImageList.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectFromImageList.Location = New System.Drawing.Point(82, 0)
        Me.btnSelectFromImageList.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnSelectFromImageList.Name = "btnSelectFromImageList"
        Me.btnSelectFromImageList.Size = New System.Drawing.Size(76, 46)
        Me.btnSelectFromImageList.TabIndex = 1
        Me.btnSelectFromImageList.Text = "기존 그림"
        Me.btnSelectFromImageList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSelectFromImageList.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(18, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(18, 18, 18, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 30)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Question (&Q)"
        '
        'picQuestion
        '
        Me.picQuestion.BackColor = System.Drawing.Color.Transparent
        Me.picQuestion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picQuestion.Location = New System.Drawing.Point(18, 235)
        Me.picQuestion.Margin = New System.Windows.Forms.Padding(18)
        Me.picQuestion.MinimumSize = New System.Drawing.Size(300, 0)
        Me.picQuestion.Name = "picQuestion"
        Me.picQuestion.Size = New System.Drawing.Size(464, 20)
        Me.picQuestion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picQuestion.TabIndex = 23
        Me.picQuestion.TabStop = False
        '
        'txtQuestion
        '
        Me.txtQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuestion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQuestion.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtQuestion.Location = New System.Drawing.Point(18, 60)
        Me.txtQuestion.Margin = New System.Windows.Forms.Padding(18, 0, 18, 18)
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(464, 93)
        Me.txtQuestion.TabIndex = 0
        '
        'splitter1
        '
        Me.splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.splitter1.Location = New System.Drawing.Point(154, 80)
        Me.splitter1.Name = "splitter1"
        Me.splitter1.Size = New System.Drawing.Size(3, 580)
        Me.splitter1.TabIndex = 42
        Me.splitter1.TabStop = False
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
        Me.panLoading.TabIndex = 43
        Me.panLoading.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.loading2
        Me.PictureBox1.Location = New System.Drawing.Point(17, 21)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'labLoading
        '
        Me.labLoading.AutoSize = True
        Me.labLoading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labLoading.Location = New System.Drawing.Point(63, 32)
        Me.labLoading.Margin = New System.Windows.Forms.Padding(0, 32, 25, 0)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(68, 20)
        Me.labLoading.TabIndex = 3
        Me.labLoading.Text = "여는 중..."
        Me.labLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEditNote
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1134, 708)
        Me.ControlBox = False
        Me.Controls.Add(Me.panLoading)
        Me.Controls.Add(Me.splitter1)
        Me.Controls.Add(Me.panGroup)
        Me.Controls.Add(Me.panControlBox)
        Me.Controls.Add(Me.panTitle)
        Me.Controls.Add(Me.panList)
        Me.Controls.Add(Me.panControls)
        Me.Controls.Add(Me.pannav)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1020, 490)
        Me.Name = "frmEditNote"
        Me.Padding = New System.Windows.Forms.Padding(4, 40, 4, 4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "드림노트 에디터"
        Me.panList.ResumeLayout(False)
        Me.panList_Expander.ResumeLayout(False)
        Me.panList_Buttons.ResumeLayout(False)
        Me.panControls.ResumeLayout(False)
        Me.panControls.PerformLayout()
        Me.pannav.ResumeLayout(False)
        Me.pannav.PerformLayout()
        Me.panTitle.ResumeLayout(False)
        Me.panTitle.PerformLayout()
        Me.panUser.ResumeLayout(False)
        Me.panUser.PerformLayout()
        CType(Me.picUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panControlBox.ResumeLayout(False)
        Me.panGroup.ResumeLayout(False)
        Me.panAnswer.ResumeLayout(False)
        Me.panAnswer.PerformLayout()
        Me.panAnswer_Table.ResumeLayout(False)
        Me.panAnswer_Table.PerformLayout()
        Me.panAnswer_Toggles.ResumeLayout(False)
        Me.panAnswer_Bottom.ResumeLayout(False)
        Me.panAnswer_Bottom.PerformLayout()
        CType(Me.picAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panQuestion.ResumeLayout(False)
        Me.panQuestion.PerformLayout()
        Me.panQuestion_Table.ResumeLayout(False)
        Me.panQuestion_Table.PerformLayout()
        Me.panQuestion_Buttons.ResumeLayout(False)
        CType(Me.picQuestion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panLoading.ResumeLayout(False)
        Me.panLoading.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
