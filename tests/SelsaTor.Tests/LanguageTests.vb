Imports System.Globalization
Imports System.Threading

Public Class LanguageTests

    <Fact>
    Public Sub MlStringFollowsTheUiCulture()
        Dim saved = Thread.CurrentThread.CurrentUICulture
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("fr")
            Assert.Null(SelsaTor.MLString.ml_string(1, ""))
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Sub

End Class
