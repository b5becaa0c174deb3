''' <summary>
''' 프로그램 안에서 서비스의 페이지(가입, 구독, 계정 정보, 문의)를 보여주는 창
''' </summary>
Public Class frmWeb

    Public Sub navPage(ByVal url As String)
        ' 메인 페이지의 dreamnote:// 링크는 주소만 넘어오므로 http로 연다.
        If Not url.Contains("://") Then url = "http://" & url
        wb.Navigate(url)
    End Sub

End Class
