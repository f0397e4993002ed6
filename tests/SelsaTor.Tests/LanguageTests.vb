Imports System.Globalization
Imports System.Threading

Public Class LanguageTests

    Private Shared Function TexteSous(culture As String, id As Integer) As String
        ' ml_UseCulture changes the UI culture for the whole thread, so it is put back in Finally.
        Dim saved = Thread.CurrentThread.CurrentUICulture
        Try
            SelsaTor.MLString.ml_UseCulture(New CultureInfo(culture))
            Return SelsaTor.MLString.ml_string(id, "")
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Function

    <Fact>
    Public Sub MlStringFollowsTheUiCulture()
        ' The same identifier gives text chosen by the current UI culture.
        Assert.Equal("Annuler", TexteSous("fr", 22))
        Assert.Equal("Cancel", TexteSous("en", 22))
        ' The leading space is kept: the code concatenates it.
        Assert.Equal(" au ", TexteSous("fr", 580))
        Assert.Equal(" to ", TexteSous("en", 580))
    End Sub

    <Fact>
    Public Sub SqlTextIsTheSameInEveryLanguage()
        ' Identifier 729 is part of a SQL CASE expression whose day names are data, so both
        ' cultures must return the same text.
        Dim sql = "(CASE quJrCoupure WHEN 2 THEN 'Lundi' WHEN 3 THEN 'Mardi' WHEN 4 THEN 'Mercredi' WHEN 5 THEN 'Jeudi' WHEN 6 THEN "
        Assert.Equal(sql, TexteSous("fr", 729))
        Assert.Equal(sql, TexteSous("en", 729))
    End Sub

    <Fact>
    Public Sub LesFenetresPrennentLeursLibellesDansLaLangueChoisie()
        Dim saved = Thread.CurrentThread.CurrentUICulture
        Try
            ' Each array holds the culture, then the expected labels of the Security menu, the
            ' Reports button and Quitter; Skip(1) drops the culture.
            For Each attendu In {({"en", "&Security", "Reports", "Exit"}), ({"fr", "&Sécurité", "Rapports", "Quitter"})}
                SelsaTor.MLString.ml_UseCulture(New CultureInfo(attendu(0)))
                ' The forms are built after the switch, so they read their labels in that culture.
                Using principale As New SelsaTor.Frm_Main, postes As New SelsaTor.Frm_Postes
                    Assert.Equal(attendu.Skip(1), {principale.SecuriteToolStripMenuItem.Text, principale.ToolStripButton4.Text, postes.btnQuitter.Text})
                End Using
            Next
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Sub

End Class
