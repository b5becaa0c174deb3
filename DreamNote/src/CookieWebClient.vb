' Extends WebClient so that each HTTP request uses one shared cookie container and sends the
' previous request's address as its Referer.
Imports System.Net

Public Class CookieWebClient
    Inherits System.Net.WebClient
    Public Sub New()
        Me.CookieContainer = New CookieContainer()
    End Sub
    Public Property CookieContainer As CookieContainer
    Private lastPage As String

    Protected Overrides Function GetWebRequest(address As Uri) As WebRequest
        Dim request = MyBase.GetWebRequest(address)
        If TypeOf request Is HttpWebRequest Then
            Dim httpRequest = DirectCast(request, HttpWebRequest)
            httpRequest.CookieContainer = CookieContainer
            If lastPage IsNot Nothing Then
                httpRequest.Referer = lastPage
            End If
        End If

        ' This is recorded for every request, HTTP or not, so the next request's Referer is always
        ' this address.
        lastPage = address.ToString()
        Return request
    End Function
End Class
