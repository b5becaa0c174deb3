''' <summary>
''' 테두리 없는 창의 이동과 크기 조절: 방향, 커서, Windows 메시지 상수와 user32 호출
''' </summary>
Module modResize

    ' 창마다 같은 방향을 다른 이름으로 부르므로, 각 이름이 같은 값을 가진다.
    Public Enum ResizeDirection
        None = 0
        Left = 1
        TopLeft = 2
        Top = 3
        TopRight = 4
        Right = 5
        BottomRight = 6
        Bottom = 7
        BottomLeft = 8

        LeftTop = TopLeft
        Top_Left = TopLeft
        TopLeftDiagonal = TopLeft
        RightTop = TopRight
        Top_Rigth = TopRight
        TopRightDiagonal = TopRight
        RightBottom = BottomRight
        Bottom_Right = BottomRight
        BottomRightDiagonal = BottomRight
        LeftBottom = BottomLeft
        Bottom_Left = BottomLeft
        BottomLeftDiagonal = BottomLeft
    End Enum

    ' WM_NCHITTEST의 결과값
    Public Enum HitTest
        HTCAPTION = 2
        HTLEFT = 10
        HTRIGHT = 11
        HTTOP = 12
        HTTOPLEFT = 13
        HTTOPRIGHT = 14
        HTBOTTOM = 15
        HTBOTTOMLEFT = 16
        HTBOTTOMRIGHT = 17
    End Enum

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = HitTest.HTCAPTION
    Public Const HTLEFT As Integer = HitTest.HTLEFT
    Public Const HTRIGHT As Integer = HitTest.HTRIGHT
    Public Const HTTOP As Integer = HitTest.HTTOP
    Public Const HTTOPLEFT As Integer = HitTest.HTTOPLEFT
    Public Const HTTOPRIGHT As Integer = HitTest.HTTOPRIGHT
    Public Const HTBOTTOM As Integer = HitTest.HTBOTTOM
    Public Const HTBOTTOMLEFT As Integer = HitTest.HTBOTTOMLEFT
    Public Const HTBOTTOMRIGHT As Integer = HitTest.HTBOTTOMRIGHT

    ' MouseMove에서 정하고 MouseDown에서 읽는 현재 방향
    Public resizeDir As ResizeDirection = ResizeDirection.None

    ' 현재 방향에 맞는 커서
    Public ReadOnly Property curCursor As Cursor
        Get
            Select Case resizeDir
                Case ResizeDirection.Left, ResizeDirection.Right
                    Return Cursors.SizeWE
                Case ResizeDirection.Top, ResizeDirection.Bottom
                    Return Cursors.SizeNS
                Case ResizeDirection.TopLeft, ResizeDirection.BottomRight
                    Return Cursors.SizeNWSE
                Case ResizeDirection.TopRight, ResizeDirection.BottomLeft
                    Return Cursors.SizeNESW
                Case Else
                    Return Cursors.Default
            End Select
        End Get
    End Property

    Public Declare Function ReleaseCapture Lib "user32" () As Boolean
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Module
