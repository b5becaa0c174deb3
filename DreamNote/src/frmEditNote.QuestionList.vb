Imports System.Security.Cryptography
Imports System.Web

Partial Public Class frmEditNote
    Inherits System.Windows.Forms.Form
#Region "문제목록 관련코드"
#End Region
End Class
