''' <summary>
''' 프로그램 안에서 서비스의 페이지(가입, 구독, 계정 정보, 문의)를 보여주는 창
''' </summary>
Public Class frmWeb

    Public Sub navPage(ByVal url As String)
        wb.Navigate(url)
    End Sub

End Class
