<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Me.panControlBox = New System.Windows.Forms.Panel
        Me.btnMinimize = New System.Windows.Forms.Button
        Me.btnMaximize = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.panTitle = New System.Windows.Forms.Panel
        Me.panUser = New System.Windows.Forms.Panel
        Me.linkUser = New System.Windows.Forms.LinkLabel
        Me.picUser = New System.Windows.Forms.PictureBox
        Me.labTitle = New System.Windows.Forms.Label
        Me.pannav = New System.Windows.Forms.Panel
        Me.btnSave = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.labReportResult = New System.Windows.Forms.Label
        Me.labReportTitle = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.panNav_Liner = New System.Windows.Forms.Panel
        Me.panControls = New System.Windows.Forms.Panel
        Me.chkShowNodata = New System.Windows.Forms.CheckBox
        Me.chkShowDefault = New System.Windows.Forms.CheckBox
        Me.chkShowRight = New System.Windows.Forms.CheckBox
        Me.chkShowWrong = New System.Windows.Forms.CheckBox
        Me.rdoOrderTest = New System.Windows.Forms.RadioButton
        Me.rdoOrderOriginal = New System.Windows.Forms.RadioButton
        Me.btnDummy = New System.Windows.Forms.Button
        Me.panButtons = New System.Windows.Forms.TableLayoutPanel
        Me.btnReviewTest = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.panControlsLiner = New System.Windows.Forms.Panel
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.panLoading = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.labLoading = New System.Windows.Forms.Label
        Me.panReviewTest = New System.Windows.Forms.Panel
        Me.rdoReviewTestAsNote = New System.Windows.Forms.RadioButton
        Me.rdoReviewTestRandom = New System.Windows.Forms.RadioButton
        Me.btnCloseReviewTestOption = New System.Windows.Forms.PictureBox
        Me.btnStartReviewTest = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panControlBox.SuspendLayout()
        Me.panTitle.SuspendLayout()
        Me.panUser.SuspendLayout()
        CType(Me.picUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pannav.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panControls.SuspendLayout()
        Me.panButtons.SuspendLayout()
        Me.panLoading.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panReviewTest.SuspendLayout()
        CType(Me.btnCloseReviewTestOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panControlBox
        '
        Me.panControlBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panControlBox.Controls.Add(Me.btnMinimize)
        Me.panControlBox.Controls.Add(Me.btnMaximize)
        Me.panControlBox.Controls.Add(Me.btnClose)
        Me.panControlBox.Location = New System.Drawing.Point(889, 3)
        Me.panControlBox.Margin = New System.Windows.Forms.Padding(0)
        Me.panControlBox.Name = "panControlBox"
        Me.panControlBox.Size = New System.Drawing.Size(154, 35)
        Me.panControlBox.TabIndex = 27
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
        Me.panTitle.Controls.Add(Me.panUser)
        Me.panTitle.Controls.Add(Me.labTitle)
        Me.panTitle.Location = New System.Drawing.Point(10, 3)
        Me.panTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(873, 35)
        Me.panTitle.TabIndex = 26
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
        Me.panUser.TabIndex = 49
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
        Me.labTitle.Location = New System.Drawing.Point(-3, 8)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(1039, 18)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "테스트 리포트 - 드림노트"
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pannav
        '
        Me.pannav.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.pannav.Controls.Add(Me.btnSave)
        Me.pannav.Controls.Add(Me.TableLayoutPanel1)
        Me.pannav.Controls.Add(Me.btnExit)
        Me.pannav.Controls.Add(Me.panNav_Liner)
        Me.pannav.Dock = System.Windows.Forms.DockStyle.Top
        Me.pannav.Location = New System.Drawing.Point(4, 40)
        Me.pannav.Name = "pannav"
        Me.pannav.Size = New System.Drawing.Size(1042, 40)
        Me.pannav.TabIndex = 28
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
        Me.btnSave.Location = New System.Drawing.Point(878, 3)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnSave.Size = New System.Drawing.Size(164, 37)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "노트로 저장 (&S)"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.labReportResult, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labReportTitle, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(135, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(147, 37)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'labReportResult
        '
        Me.labReportResult.AutoSize = True
        Me.labReportResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.labReportResult.Location = New System.Drawing.Point(97, 8)
        Me.labReportResult.Margin = New System.Windows.Forms.Padding(16, 8, 0, 0)
        Me.labReportResult.Name = "labReportResult"
        Me.labReportResult.Size = New System.Drawing.Size(50, 20)
        Me.labReportResult.TabIndex = 9
        Me.labReportResult.Text = "Result"
        Me.labReportResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labReportTitle
        '
        Me.labReportTitle.AutoSize = True
        Me.labReportTitle.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.labReportTitle.ForeColor = System.Drawing.Color.White
        Me.labReportTitle.Location = New System.Drawing.Point(20, 7)
        Me.labReportTitle.Margin = New System.Windows.Forms.Padding(20, 7, 0, 0)
        Me.labReportTitle.Name = "labReportTitle"
        Me.labReportTitle.Size = New System.Drawing.Size(61, 21)
        Me.labReportTitle.TabIndex = 8
        Me.labReportTitle.Text = "Report"
        Me.labReportTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(0, 3)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(135, 37)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "리포트 닫기 (&E)"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'panNav_Liner
        '
        Me.panNav_Liner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.panNav_Liner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panNav_Liner.Location = New System.Drawing.Point(0, 0)
        Me.panNav_Liner.Margin = New System.Windows.Forms.Padding(0)
        Me.panNav_Liner.Name = "panNav_Liner"
        Me.panNav_Liner.Size = New System.Drawing.Size(1042, 3)
        Me.panNav_Liner.TabIndex = 12
        '
        'panControls
        '
        Me.panControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panControls.Controls.Add(Me.chkShowNodata)
        Me.panControls.Controls.Add(Me.chkShowDefault)
        Me.panControls.Controls.Add(Me.chkShowRight)
        Me.panControls.Controls.Add(Me.chkShowWrong)
        Me.panControls.Controls.Add(Me.rdoOrderTest)
        Me.panControls.Controls.Add(Me.rdoOrderOriginal)
        Me.panControls.Controls.Add(Me.btnDummy)
        Me.panControls.Controls.Add(Me.panButtons)
        Me.panControls.Controls.Add(Me.panControlsLiner)
        Me.panControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panControls.Location = New System.Drawing.Point(4, 660)
        Me.panControls.Name = "panControls"
        Me.panControls.Size = New System.Drawing.Size(1042, 44)
        Me.panControls.TabIndex = 29
        '
        'chkShowNodata
        '
        Me.chkShowNodata.AutoSize = True
        Me.chkShowNodata.Checked = True
        Me.chkShowNodata.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowNodata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShowNodata.Location = New System.Drawing.Point(595, 11)
        Me.chkShowNodata.Name = "chkShowNodata"
        Me.chkShowNodata.Size = New System.Drawing.Size(99, 24)
        Me.chkShowNodata.TabIndex = 4
        Me.chkShowNodata.Text = "미입력 (&N)"
        Me.chkShowNodata.UseVisualStyleBackColor = True
        '
        'chkShowDefault
        '
        Me.chkShowDefault.AutoSize = True
        Me.chkShowDefault.Checked = True
        Me.chkShowDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowDefault.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShowDefault.Location = New System.Drawing.Point(492, 11)
        Me.chkShowDefault.Name = "chkShowDefault"
        Me.chkShowDefault.Size = New System.Drawing.Size(97, 24)
        Me.chkShowDefault.TabIndex = 4
        Me.chkShowDefault.Text = "건너뜀 (&K)"
        Me.chkShowDefault.UseVisualStyleBackColor = True
        '
        'chkShowRight
        '
        Me.chkShowRight.AutoSize = True
        Me.chkShowRight.Checked = True
        Me.chkShowRight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowRight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShowRight.Location = New System.Drawing.Point(404, 11)
        Me.chkShowRight.Name = "chkShowRight"
        Me.chkShowRight.Size = New System.Drawing.Size(82, 24)
        Me.chkShowRight.TabIndex = 3
        Me.chkShowRight.Text = "정답 (&R)"
        Me.chkShowRight.UseVisualStyleBackColor = True
        '
        'chkShowWrong
        '
        Me.chkShowWrong.AutoSize = True
        Me.chkShowWrong.Checked = True
        Me.chkShowWrong.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowWrong.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShowWrong.Location = New System.Drawing.Point(311, 11)
        Me.chkShowWrong.Name = "chkShowWrong"
        Me.chkShowWrong.Size = New System.Drawing.Size(87, 24)
        Me.chkShowWrong.TabIndex = 2
        Me.chkShowWrong.Text = "오답 (&W)"
        Me.chkShowWrong.UseVisualStyleBackColor = True
        '
        'rdoOrderTest
        '
        Me.rdoOrderTest.AutoSize = True
        Me.rdoOrderTest.Checked = True
        Me.rdoOrderTest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoOrderTest.Location = New System.Drawing.Point(148, 10)
        Me.rdoOrderTest.Name = "rdoOrderTest"
        Me.rdoOrderTest.Size = New System.Drawing.Size(130, 24)
        Me.rdoOrderTest.TabIndex = 1
        Me.rdoOrderTest.TabStop = True
        Me.rdoOrderTest.Text = "테스트 순서 (&T)"
        Me.rdoOrderTest.UseVisualStyleBackColor = True
        '
        'rdoOrderOriginal
        '
        Me.rdoOrderOriginal.AutoSize = True
        Me.rdoOrderOriginal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoOrderOriginal.Location = New System.Drawing.Point(24, 10)
        Me.rdoOrderOriginal.Name = "rdoOrderOriginal"
        Me.rdoOrderOriginal.Size = New System.Drawing.Size(118, 24)
        Me.rdoOrderOriginal.TabIndex = 0
        Me.rdoOrderOriginal.Text = "노트 순서 (&N)"
        Me.rdoOrderOriginal.UseVisualStyleBackColor = True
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
        Me.panButtons.ColumnCount = 3
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.panButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.panButtons.Controls.Add(Me.btnReviewTest, 2, 0)
        Me.panButtons.Controls.Add(Me.btnPrint, 1, 0)
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.panButtons.Location = New System.Drawing.Point(740, 1)
        Me.panButtons.Name = "panButtons"
        Me.panButtons.RowCount = 1
        Me.panButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panButtons.Size = New System.Drawing.Size(302, 43)
        Me.panButtons.TabIndex = 42
        '
        'btnReviewTest
        '
        Me.btnReviewTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReviewTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReviewTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReviewTest.FlatAppearance.BorderSize = 0
        Me.btnReviewTest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnReviewTest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnReviewTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReviewTest.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnReviewTest.ForeColor = System.Drawing.Color.White
        Me.btnReviewTest.Image = CType(resources.GetObject("btnReviewTest.Image"), System.Drawing.Image)
        Me.btnReviewTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReviewTest.Location = New System.Drawing.Point(132, 0)
        Me.btnReviewTest.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnReviewTest.Name = "btnReviewTest"
        Me.btnReviewTest.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnReviewTest.Size = New System.Drawing.Size(170, 43)
        Me.btnReviewTest.TabIndex = 0
        Me.btnReviewTest.Text = "리뷰 테스트 (&M)"
        Me.btnReviewTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReviewTest.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Location = New System.Drawing.Point(1, 0)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(130, 43)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "인쇄 (&P)"
        Me.btnPrint.UseVisualStyleBackColor = False
        Me.btnPrint.Visible = False
        '
        'panControlsLiner
        '
        Me.panControlsLiner.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.panControlsLiner.Dock = System.Windows.Forms.DockStyle.Top
        Me.panControlsLiner.Location = New System.Drawing.Point(0, 0)
        Me.panControlsLiner.Name = "panControlsLiner"
        Me.panControlsLiner.Size = New System.Drawing.Size(1042, 1)
        Me.panControlsLiner.TabIndex = 10
        '
        'wb
        '
        Me.wb.AllowWebBrowserDrop = False
        Me.wb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb.IsWebBrowserContextMenuEnabled = False
        Me.wb.Location = New System.Drawing.Point(4, 80)
        Me.wb.Margin = New System.Windows.Forms.Padding(0)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.ScriptErrorsSuppressed = True
        Me.wb.Size = New System.Drawing.Size(1042, 580)
        Me.wb.TabIndex = 46
        '
        'panLoading
        '
        Me.panLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panLoading.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panLoading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panLoading.Controls.Add(Me.PictureBox1)
        Me.panLoading.Controls.Add(Me.labLoading)
        Me.panLoading.Location = New System.Drawing.Point(396, 308)
        Me.panLoading.Name = "panLoading"
        Me.panLoading.Size = New System.Drawing.Size(259, 84)
        Me.panLoading.TabIndex = 47
        Me.panLoading.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.DreamNote.My.Resources.Resources.loading2
        Me.PictureBox1.Location = New System.Drawing.Point(17, 21)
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
        Me.labLoading.Location = New System.Drawing.Point(62, 32)
        Me.labLoading.Margin = New System.Windows.Forms.Padding(0, 32, 25, 0)
        Me.labLoading.Name = "labLoading"
        Me.labLoading.Size = New System.Drawing.Size(68, 20)
        Me.labLoading.TabIndex = 3
        Me.labLoading.Text = "여는 중..."
        Me.labLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panReviewTest
        '
        Me.panReviewTest.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.panReviewTest.BackColor = System.Drawing.Color.White
        Me.panReviewTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panReviewTest.Controls.Add(Me.rdoReviewTestAsNote)
        Me.panReviewTest.Controls.Add(Me.rdoReviewTestRandom)
        Me.panReviewTest.Controls.Add(Me.btnCloseReviewTestOption)
        Me.panReviewTest.Controls.Add(Me.btnStartReviewTest)
        Me.panReviewTest.Controls.Add(Me.Label1)
        Me.panReviewTest.Location = New System.Drawing.Point(298, 545)
        Me.panReviewTest.Margin = New System.Windows.Forms.Padding(0)
        Me.panReviewTest.Name = "panReviewTest"
        Me.panReviewTest.Size = New System.Drawing.Size(447, 159)
        Me.panReviewTest.TabIndex = 48
        Me.panReviewTest.Visible = False
        '
        'rdoReviewTestAsNote
        '
        Me.rdoReviewTestAsNote.AutoSize = True
        Me.rdoReviewTestAsNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoReviewTestAsNote.Location = New System.Drawing.Point(36, 103)
        Me.rdoReviewTestAsNote.Name = "rdoReviewTestAsNote"
        Me.rdoReviewTestAsNote.Size = New System.Drawing.Size(157, 24)
        Me.rdoReviewTestAsNote.TabIndex = 1
        Me.rdoReviewTestAsNote.Text = "현재 노트 순서대로"
        Me.rdoReviewTestAsNote.UseVisualStyleBackColor = True
        '
        'rdoReviewTestRandom
        '
        Me.rdoReviewTestRandom.AutoSize = True
        Me.rdoReviewTestRandom.Checked = True
        Me.rdoReviewTestRandom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rdoReviewTestRandom.Location = New System.Drawing.Point(36, 73)
        Me.rdoReviewTestRandom.Name = "rdoReviewTestRandom"
        Me.rdoReviewTestRandom.Size = New System.Drawing.Size(107, 24)
        Me.rdoReviewTestRandom.TabIndex = 0
        Me.rdoReviewTestRandom.TabStop = True
        Me.rdoReviewTestRandom.Text = "무작위 배열"
        Me.rdoReviewTestRandom.UseVisualStyleBackColor = True
        '
        'btnCloseReviewTestOption
        '
        Me.btnCloseReviewTestOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseReviewTestOption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseReviewTestOption.Image = CType(resources.GetObject("btnCloseReviewTestOption.Image"), System.Drawing.Image)
        Me.btnCloseReviewTestOption.Location = New System.Drawing.Point(411, 18)
        Me.btnCloseReviewTestOption.Margin = New System.Windows.Forms.Padding(18)
        Me.btnCloseReviewTestOption.Name = "btnCloseReviewTestOption"
        Me.btnCloseReviewTestOption.Size = New System.Drawing.Size(16, 16)
        Me.btnCloseReviewTestOption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnCloseReviewTestOption.TabIndex = 46
        Me.btnCloseReviewTestOption.TabStop = False
        '
        'btnStartReviewTest
        '
        Me.btnStartReviewTest.BackColor = System.Drawing.Color.Gray
        Me.btnStartReviewTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartReviewTest.FlatAppearance.BorderSize = 0
        Me.btnStartReviewTest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btnStartReviewTest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.btnStartReviewTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartReviewTest.Font = New System.Drawing.Font("맑은 고딕", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnStartReviewTest.ForeColor = System.Drawing.Color.White
        Me.btnStartReviewTest.Location = New System.Drawing.Point(282, 90)
        Me.btnStartReviewTest.Name = "btnStartReviewTest"
        Me.btnStartReviewTest.Size = New System.Drawing.Size(136, 45)
        Me.btnStartReviewTest.TabIndex = 2
        Me.btnStartReviewTest.Text = "시작 (&B)"
        Me.btnStartReviewTest.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(27, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 20)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "리뷰 테스트의 옵션을 선택하세요."
        '
        'Timer1
        '
        '
        'frmReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1050, 708)
        Me.ControlBox = False
        Me.Controls.Add(Me.panReviewTest)
        Me.Controls.Add(Me.panLoading)
        Me.Controls.Add(Me.wb)
        Me.Controls.Add(Me.panControls)
        Me.Controls.Add(Me.pannav)
        Me.Controls.Add(Me.panControlBox)
        Me.Controls.Add(Me.panTitle)
        Me.Font = New System.Drawing.Font("맑은 고딕", 11.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1050, 490)
        Me.Name = "frmReport"
        Me.Padding = New System.Windows.Forms.Padding(4, 40, 4, 4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "테스트 리포트 - 드림노트"
        Me.panControlBox.ResumeLayout(False)
        Me.panTitle.ResumeLayout(False)
        Me.panTitle.PerformLayout()
        Me.panUser.ResumeLayout(False)
        Me.panUser.PerformLayout()
        CType(Me.picUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pannav.ResumeLayout(False)
        Me.pannav.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.panControls.ResumeLayout(False)
        Me.panControls.PerformLayout()
        Me.panButtons.ResumeLayout(False)
        Me.panLoading.ResumeLayout(False)
        Me.panLoading.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panReviewTest.ResumeLayout(False)
        Me.panReviewTest.PerformLayout()
        CType(Me.btnCloseReviewTestOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panControlBox As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnMaximize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents panTitle As System.Windows.Forms.Panel
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents pannav As System.Windows.Forms.Panel
    Friend WithEvents panControls As System.Windows.Forms.Panel
    Friend WithEvents btnDummy As System.Windows.Forms.Button
    Friend WithEvents panButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnReviewTest As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents panControlsLiner As System.Windows.Forms.Panel
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents panLoading As System.Windows.Forms.Panel
    Friend WithEvents labLoading As System.Windows.Forms.Label
    Friend WithEvents rdoOrderTest As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOrderOriginal As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowWrong As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowRight As System.Windows.Forms.CheckBox
    Friend WithEvents panReviewTest As System.Windows.Forms.Panel
    Friend WithEvents btnCloseReviewTestOption As System.Windows.Forms.PictureBox
    Friend WithEvents btnStartReviewTest As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdoReviewTestAsNote As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReviewTestRandom As System.Windows.Forms.RadioButton
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents linkUser As System.Windows.Forms.LinkLabel
    Friend WithEvents picUser As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents labReportResult As System.Windows.Forms.Label
    Friend WithEvents labReportTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents panNav_Liner As System.Windows.Forms.Panel
    Friend WithEvents chkShowNodata As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
