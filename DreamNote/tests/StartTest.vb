
Public Class StartTest
    <Fact>
    Public Sub StartOpensMainWindowWithSignIn()
        Dim shown As Boolean = False
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim main As frmmain = Application.OpenForms.OfType(Of frmmain).FirstOrDefault()
                               If main IsNot Nothing AndAlso main.Visible Then
                                   t.Stop()
                                   shown = main.panLogin.Visible And Not main.panTools.Visible And main.labVer.Text = "1.11"
                                   main.Close()
                               End If
                           End Sub
        t.Start()
        MyProject.Application.Run(New String() {})
        Assert.True(shown)
    End Sub
End Class
