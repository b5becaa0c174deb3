Partial Public Class frmAbout

    Private formRegion As Rectangle

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmAbout_Load
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        formRegion = New Rectangle(0, 0, Me.Width, Me.Height)
        labInfo.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString(2)
    End Sub

    ' 모바일 스타일의 UI 구현 시작...

    '창 이동
    Private Sub MoveForm()
        modResize.ReleaseCapture()
        ' The window treats the press as one on its caption and runs its own drag loop. Capture is
        ' released first so the clicked control does not keep the mouse.
        modResize.SendMessage(Me.Handle, modResize.WM_NCLBUTTONDOWN, modResize.HT_CAPTION, 0)
    End Sub

    '창 크기조절
    Private Sub ResizeForm(ByVal direction As modResize.ResizeDirection)
        ' -1 marks a direction with no mapping, and then no message is sent.
        Dim param As Integer = -1
        Select Case direction
            Case ResizeDirection.Left
                param = modResize.HTLEFT
            Case ResizeDirection.Right
                param = modResize.HTRIGHT
            Case ResizeDirection.Bottom
                param = modResize.HTBOTTOM
            Case ResizeDirection.Bottom_Left
                param = modResize.HTBOTTOMLEFT
            Case ResizeDirection.Bottom_Right
                param = modResize.HTBOTTOMRIGHT
            Case ResizeDirection.Top
                param = modResize.HTTOP
            Case ResizeDirection.Top_Left
                param = modResize.HTTOPLEFT
            Case ResizeDirection.Top_Rigth
                param = modResize.HTTOPRIGHT
        End Select
        If param <> -1 Then
            modResize.ReleaseCapture()
            modResize.SendMessage(Me.Handle, modResize.WM_NCLBUTTONDOWN, param, 0)
        End If
    End Sub

    '타이틀바 마우스 다운
    Private Sub panTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitle.MouseDown
        ' A maximized window is not dragged.
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    '타이틀바 닫기 버튼
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '타이틀바 최소화 버튼
    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ' 폼 모서리에 그림자 효과 적용
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            If OSFeature.IsPresent(SystemParameter.DropShadow) Then
                ' &H20000 is CS_DROPSHADOW. It is a class style, so it only takes effect when the
                ' handle is created.
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If
            Return cp
        End Get
    End Property

    ' 모바일 스타일의 UI 구현 끝...

    ' 닫기 버튼 클릭
    Private Sub btnCloseForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseForm.Click
        Me.Close()
    End Sub

    Private Sub labTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTitle.Click

    End Sub

    Private Sub labTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labTitle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ' 홈페이지 링크
    Private Sub linkHomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkHomepage.LinkClicked
        ' The address opened is the label text itself, so editing the text changes the target.
        openUrl(linkHomepage.Text)
    End Sub

    ' 창 경계를 강조
    Private Sub frmAbout_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ControlPaint.DrawBorder(e.Graphics, formRegion, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid, Color.DimGray, 1, ButtonBorderStyle.Solid)
    End Sub
End Class
