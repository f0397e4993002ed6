Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading
Imports SelsaTor

''' <summary>
''' The time reports by employee and by client (Frm_Rapports), opened as Frm_Main's toolbar button
''' opens it (default instance, Show(owner)). Two employees of the shift "Jour", whose week starts
''' today, entered time on the projects of two clients, in this week and three days before it.
''' </summary>
Public Class RapportsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance gets its own database and a plain owner form; the fields below
    ''' capture the global state that the constructor and the tests change, so that Dispose can put
    ''' it back.
    ''' </summary>
    Private ReadOnly db As New TestDatabase
    Private ReadOnly principale As New Form
    ''' <summary>
    ''' The culture is saved before the constructor switches to en-US, because the expected sums and
    ''' dates are built with en-US formats ("n2", "d") and must match the report text.
    ''' </summary>
    Private ReadOnly culture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly sauveApp As String = sCheminApp
    ''' <summary>
    ''' The array is cloned because a test replaces gTablFichier and ReadFile refills it; Dispose
    ''' puts this copy back so the next test starts from the same table.
    ''' </summary>
    Private ReadOnly sauveTabl As String() = CType(gTablFichier.Clone(), String())
    ''' <summary>
    ''' jour0 is read once, so every entry day, expected period and date text refers to the same day
    ''' even if the test runs across midnight.
    ''' </summary>
    Private ReadOnly jour0 As Date = Date.Today

    ' Employee (1 Jean Roy, 2 Ana Lee), project and client (1 Maison of Alpha, 2 Garage of Zeta),
    ' day from today, hours, factor.
    Private Shared ReadOnly temps As Decimal(,) = {{1, 1, 0, 2, 1}, {1, 2, 1, 1.5D, 1.5D}, {1, 1, 1, 0.5D, 3}, {2, 1, 2, 3, 2}, {2, 2, -3, 4, 1}}

    ''' <summary>
    ''' The seed gives shift Jour today's weekday as its cutoff day and adds a second shift Nuit
    ''' with employee Paul Noir, who has no rows in temps; each client gets exactly one project (12
    ''' for Alpha, 13 for Zeta).
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        gsServeurDBase = TestDatabase.Serveur : sCheminData = db.Dossier : sCheminApp = db.Dossier
        ' Weekday counts Sunday as 1 through Saturday as 7, so the employees' week of shift Jour
        ' starts today, whatever day the test runs.
        ExecuteQuery("UPDATE Quarts SET quJrCoupure = " & Weekday(jour0) & " WHERE quNom = 'Jour'")
        ExecuteQuery("INSERT INTO Quarts (quNom) VALUES ('Nuit')")
        For Each e In {"'Jean', 'Roy', 'E1', 1", "'Ana', 'Lee', 'E2', 1", "'Paul', 'Noir', 'E3', 2"}
            ExecuteQuery("INSERT INTO Employes (emPrenom, emNom, emNoEmpl, emNoQuart) VALUES (" & e & ")")
        Next
        ExecuteQuery("INSERT INTO TypeProjets (tpDescrAbr, tpDescrCode0) VALUES ('AB', 'Dessin')")
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Alpha')")
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Zeta')")
        ExecuteQuery("INSERT INTO Projets (pjNoProjet, pjNumero, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (12, 'P12', 'Maison', 1, 1)")
        ExecuteQuery("INSERT INTO Projets (pjNoProjet, pjNumero, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (13, 'P13', 'Garage', 2, 1)")
        ' Each row of temps becomes one EnregTemps entry; Sommes later recomputes the expected
        ' sums from the same table.
        For i = 0 To temps.GetUpperBound(0)
            Entrer(temps(i, 0), temps(i, 1), temps(i, 2), temps(i, 3), temps(i, 4))
        Next
        ' principale is shown so that Ouvrir can pass it to Show as the owner, as Frm_Main does.
        principale.Show()
    End Sub

    ''' <summary>
    ''' Every form except principale is closed first, including leftover reports and previews. The
    ''' six report choices are then cleared, so that choices saved by one test do not carry into the
    ''' next test's Ouvrir.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because closing a form removes it from OpenForms while the
        ' loop would still be going through it.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot principale).ToList()
            f.Close()
        Next
        principale.Close()
        gs8RappTempsEmplPeriode = "" : gs9RappTempsEmplTypeRapport = "" : gs10RappTempsEmplTypeSel = ""
        gs11RappTempsClientPeriode = "" : gs12RappTempsClientTypeRapport = "" : gs13RappTempsClientTypeSel = ""
        sCheminApp = sauveApp : gTablFichier = sauveTabl
        Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>
    ''' An entry starts at 08:00 on jour0 plus jour days and ends heures later; for example, the row
    ''' {1, 2, 1, 1.5, 1.5} gives Jean Roy on Garage tomorrow from 08:00 to 09:30, at factor 1.5.
    ''' </summary>
    Private Sub Entrer(empl As Integer, projet As Integer, jour As Integer, heures As Decimal, facteur As Decimal)
        Dim debut = jour0.AddDays(jour).AddHours(8)
        ' InvariantCulture keeps '.' as the decimal point and ISO dates in the SQL text, whatever
        ' the thread culture is.
        ExecuteQuery(String.Format(CultureInfo.InvariantCulture, "INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoCodeActivite, etDebut, etFin, etDureeDix, etFacteurTemps) " &
                                   "VALUES ({0}, {1}, 0, '{2:yyyy-MM-dd HH:mm}', '{3:yyyy-MM-dd HH:mm}', {4}, {5})", empl, projet, debut, debut.AddHours(heures), heures, facteur))
    End Sub

    ''' <summary>
    ''' The default instance is used, so a later call returns the same form until it is closed;
    ''' client selects TabPage2, whose controls end in "Client".
    ''' </summary>
    Private Function Ouvrir(Optional client As Boolean = False) As Frm_Rapports
        Dim f = SelsaTor.My.MyProject.Forms.Frm_Rapports
        f.Show(principale)
        If client Then f.TabControl1.SelectedTab = f.TabPage2
        Return f
    End Function

    Private Shared Function Ctl(Of T As Control)(frm As Form, nom As String) As T
        ' Find searches all nested containers; indexing (0) throws if no control has that name.
        Return CType(frm.Controls.Find(nom, True)(0), T)
    End Function

    ''' <summary>Aperçu gives the text of the preview window, Imprimer the file the stand-in prints to.</summary>
    Private Shared Function Rapport(f As Form, onglet As String, nom As String, apercu As Boolean) As String
        ' The preview path clicks btnShow, takes the text of the first control of the window
        ' titled with the report name, then closes that window.
        If apercu Then
            Ctl(Of Button)(f, "btnShow" & onglet).PerformClick()
            ' Single fails the test if no window, or more than one, has that title.
            Dim fenetre = Application.OpenForms.Cast(Of Form).Single(Function(o) o.Text = nom)
            Dim texte = fenetre.Controls(0).Text
            fenetre.Close()
            Return texte
        End If
        ' The file is deleted first, so a file left by an earlier run cannot satisfy the read that
        ' follows.
        Dim fichier = Path.Combine(Path.GetTempPath(), "SelsaTor-" & nom & ".txt")
        File.Delete(fichier)
        Ctl(Of Button)(f, "btnPrint" & onglet).PerformClick()
        Return File.ReadAllText(fichier)
    End Function

    ''' <summary>
    ''' The sums of the entries between two days, of one employee or client (cle) or of all (0):
    ''' simple time, time and a half, double, triple, time worked, time with factor.
    ''' </summary>
    Private Shared Function Sommes(client As Boolean, cle As Integer, du As Integer, au As Integer) As String()
        ' Slots 0 to 3 hold hours at factors 1, 1.5, 2 and 3, slot 4 the total hours, and slot 5
        ' the hours times their factor.
        Dim s(5) As Decimal
        For i = 0 To temps.GetUpperBound(0)
            ' Both bounds of the day range are inclusive. For clients, column 1 (the project) is
            ' the filter, which works only because project n belongs to client n.
            If temps(i, 2) < du OrElse temps(i, 2) > au OrElse (cle > 0 AndAlso temps(i, If(client, 1, 0)) <> cle) Then Continue For
            ' Example: Jean Roy for days 0..6 takes rows 0, 1 and 2, giving 2, 1.5, 0, 0.5, then a
            ' total of 4 and, with factors, 2 + 2.25 + 1.5 = 5.75.
            s(Array.IndexOf({1D, 1.5D, 2D, 3D}, temps(i, 4))) += temps(i, 3)
            s(4) += temps(i, 3)
            s(5) += temps(i, 3) * temps(i, 4)
        Next
        ' The "n2" text is regex-escaped, so 0 becomes "0\.00", which is the form the caller
        ' compares against.
        Return s.Select(Function(v) Regex.Escape(v.ToString("n2"))).ToArray()
    End Function

    ' The two lines of sums under a group (detail reports) or under all rows (summaries).
    Private Shared Function Pied(s As String()) As String
        ' " +" allows for column padding, and "\s+" between the double and triple parts crosses
        ' the line break between the two lines of sums.
        Return "Temps simple : +" & s(0) & " +Temps et demi : +" & s(1) & " +Temps double : +" & s(2) &
               "\s+Temps triple : +" & s(3) & " +Temps total travaillé : +" & s(4) & " +Temps total avec facteur : +" & s(5) & "\s"
    End Function

    <Theory>
    <InlineData(False, False, True)>
    <InlineData(False, False, False)>
    <InlineData(False, True, True)>
    <InlineData(False, True, False)>
    <InlineData(True, False, True)>
    <InlineData(True, False, False)>
    <InlineData(True, True, True)>
    <InlineData(True, True, False)>
    Public Sub RapportDonneLesHeuresDeChacunEtLeurTotal(client As Boolean, sommaire As Boolean, semaine As Boolean)
        Dim onglet = If(client, "Client", "Empl")
        Dim f = Ouvrir(client)
        Ctl(Of RadioButton)(f, If(sommaire, "radbtnTempsSommaire", "radbtnTempsDetail") & onglet).Checked = True
        ' The employees' week starts on their shift's day (today), the clients' on Sunday.
        Dim du = If(semaine, If(client, 1 - Weekday(jour0), 0), -3)
        Dim au = If(semaine, du + 6, 1)
        If semaine Then
            ' radbtnPer2 is the week choice; radbtnPer4 uses the two date pickers.
            Ctl(Of RadioButton)(f, "radbtnPer2" & onglet).Checked = True
        Else
            Ctl(Of RadioButton)(f, "radbtnPer4" & onglet).Checked = True
            Ctl(Of DateTimePicker)(f, "DTPickPer1" & onglet).Value = jour0.AddDays(du)
            Ctl(Of DateTimePicker)(f, "DTPickPer2" & onglet).Value = jour0.AddDays(au)
        End If
        ' Every row is selected, so that both employees or both clients are in the report.
        For Each r As DataGridViewRow In Ctl(Of DataGridView)(f, "DataGridView" & onglet).Rows
            r.Selected = True
        Next

        ' The week cases go through the preview and the range cases through the printed file, so
        ' both outputs are checked for each report type.
        Dim texte = Rapport(f, onglet, If(sommaire, "XR_Sommaire", "XR_CompilTemps") & onglet, semaine)

        If semaine Then Assert.Contains(ml_string(579) & jour0.AddDays(du).ToString("d") & ml_string(580) & jour0.AddDays(au).ToString("d"), texte)
        Dim noms = If(client, {"Alpha", "Zeta"}, {"Jean Roy", "Ana Lee"})
        For Each cle In {1, 2}
            Dim s = Sommes(client, cle, du, au)
            ' A key with no hours in the period is skipped; the client week follows today's
            ' weekday and can leave out all of a client's entries.
            If s(4) = "0\.00" Then Continue For
            If sommaire Then
                ' One row per employee (per client and project) with its sums.
                Assert.Matches("(?m)^.*" & noms(cle - 1) & " .* " & String.Join(" +", s) & "\r?$", texte)
            Else
                ' Each group: its name, its rows, then its sums.
                Dim titre = Regex.Match(texte, "(?m)^" & noms(cle - 1) & "\r?$")
                ' A group begins at a line that holds only the name; everything before its first
                ' "Temps simple" is that group's entry rows.
                Assert.True(titre.Success)
                Dim groupe = texte.Substring(titre.Index)
                Dim fin = groupe.IndexOf("Temps simple")
                Assert.Equal(Enumerable.Range(0, temps.GetLength(0)).Count(Function(i) temps(i, If(client, 1, 0)) = cle AndAlso temps(i, 2) >= du AndAlso temps(i, 2) <= au),
                             Regex.Matches(groupe.Substring(0, fin), " Dessin ").Count)
                Assert.Matches("^" & Pied(s), groupe.Substring(fin))
            End If
        Next
        ' The summaries end with a grand total over all keys, computed with cle = 0.
        If sommaire Then Assert.Matches(Pied(Sommes(client, 0, du, au)), texte)
    End Sub

    <Fact>
    Public Sub TousLesEmployesDonneLeQuartEntierEtTousLesClientsChacun()
        ' Paul Noir (night shift) gets 5 hours today on Garage at factor 1, so he has time while
        ' staying out of shift Jour.
        Entrer(3, 2, 0, 5, 1)
        Dim f = Ouvrir()
        f.radbtnTempsSommaireEmpl.Checked = True
        f.radbtnPrintTousEmpl.Checked = True
        Dim texte = Rapport(f, "Empl", "XR_SommaireEmpl", False)
        Assert.Contains("Ana Lee", texte)
        ' "All employees" covers only the shift of the list shown, so Paul Noir of shift Nuit is
        ' left out.
        Assert.DoesNotContain("Paul Noir", texte)
        ' The night shift, clicked: its employees, and its week.
        Dim ligne = f.DataGridViewQuart.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString = "Nuit")
        f.DataGridViewQuart.CurrentCell = ligne.Cells(0)
        f.DataGridViewQuart.ClearSelection()
        ligne.Selected = True
        ' OnCellMouseUp is protected, so it is called through reflection to act as a left click on
        ' the Nuit row, which reloads the employee grid.
        GetType(DataGridView).GetMethod("OnCellMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.DataGridViewQuart, {New DataGridViewCellMouseEventArgs(0, ligne.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
        Assert.Equal({"Paul Noir"}, f.DataGridViewEmpl.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString))
        Assert.False(f.DataGridViewEmpl.Columns(5).Visible)
        texte = Rapport(f, "Empl", "XR_SommaireEmpl", True)
        ' Paul Noir's single entry: 5 hours at simple time, and the same 5 hours for the total and
        ' with the factor.
        Assert.Matches("(?m)Paul Noir +5\.00 +0\.00 +0\.00 +0\.00 +5\.00 +5\.00\r?$", texte)
        Assert.DoesNotContain("Jean Roy", texte)

        ' Only Alpha is selected: "all clients" still gives Zeta, with the night shift's time.
        f.TabControl1.SelectedTab = f.TabPage2
        ' The client tab opens with one client row selected, which is Alpha according to the
        ' comment above.
        Assert.Equal(1, f.DataGridViewClient.SelectedRows.Count)
        f.radbtnTempsSommaireClient.Checked = True
        f.radbtnPrintTousClient.Checked = True
        texte = Rapport(f, "Client", "XR_SommaireClient", False)
        ' Zeta's sums match its three entries: Jean's 1.5 h at 1.5, Ana's 4 h and Paul's 5 h at 1,
        ' giving 9 + 1.5 = 10.50 worked and 9 + 2.25 = 11.25 with the factor.
        Assert.Matches("(?m)^Zeta .* 9\.00 +1\.50 +0\.00 +0\.00 +10\.50 +11\.25\r?$", texte)
    End Sub

    <Fact>
    Public Sub PeriodeSansTempsNeDonneAucunRapport()
        Dim f = Ouvrir()
        ' radbtnPer3 is a single day; yesterday (day -1) has no entry in temps.
        f.radbtnPer3Empl.Checked = True
        f.DTPickJourEmpl.Value = jour0.AddDays(-1)
        Using rep As New Repondeur()
            f.btnShowEmpl.PerformClick()
            f.radbtnTempsSommaireEmpl.Checked = True
            f.btnPrintEmpl.PerformClick()
            ' The clients: the same month of last year.
            f.TabControl1.SelectedTab = f.TabPage2
            f.radbtnPer1Client.Checked = True
            f.CmbAnneeClient.SelectedIndex = 2
            f.btnShowClient.PerformClick()
            f.radbtnTempsSommaireClient.Checked = True
            f.btnPrintClient.PerformClick()
            ' Each of the four attempts (show and print, employee and client tab) gives the same
            ' message and opens no report.
            Assert.Equal(Enumerable.Repeat(ml_string(1332), 4), rep.Messages)
        End Using
        ' Only principale and the report form itself remain open, so no empty preview was left
        ' behind.
        Assert.Equal({principale, f}, Application.OpenForms.Cast(Of Form))
    End Sub

    <Fact>
    Public Sub LesChoixSontGardesALaFermetureEtReprisALOuverture()
        ' An empty table of 46 slots lets the test read back exactly what closing the form wrote.
        gTablFichier = New String(45) {}
        Dim f = Ouvrir()
        f.radbtnPer2Empl.Checked = True
        f.radbtnTempsSommaireEmpl.Checked = True
        f.radbtnPrintTousEmpl.Checked = True
        f.radbtnPer3Client.Checked = True
        f.radbtnTempsSommaireClient.Checked = True
        f.radbtnPrintTousClient.Checked = True
        f.Close()
        Assert.Equal({"semaine", "sommaire", "tous", "jour", "sommaire", "tous"}, File.ReadAllLines(Path.Combine(db.Dossier, "config.cfg")).Skip(8).Take(6))

        ' A new start of the program reads them back from config.cfg.
        gs8RappTempsEmplPeriode = "" : gs9RappTempsEmplTypeRapport = "" : gs10RappTempsEmplTypeSel = ""
        gs11RappTempsClientPeriode = "" : gs12RappTempsClientTypeRapport = "" : gs13RappTempsClientTypeSel = ""
        ' ReadFile reloads config.cfg into the globals that were cleared above, which is what a
        ' new start of the program does.
        ReadFile("config.cfg", 0, True)
        f = Ouvrir()
        Assert.True(f.radbtnPer2Empl.Checked AndAlso f.radbtnTempsSommaireEmpl.Checked AndAlso f.radbtnPrintTousEmpl.Checked)
        Assert.True(f.radbtnPer3Client.Checked AndAlso f.radbtnTempsSommaireClient.Checked AndAlso f.radbtnPrintTousClient.Checked)
    End Sub

End Class
