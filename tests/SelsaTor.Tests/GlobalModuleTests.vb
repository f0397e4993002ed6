Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports SelsaTor

Public Class GlobalModuleTests

    <Fact>
    Public Sub ConfigCfgGardeChaqueCaseEtChargeSesReglages()
        ' These globals are shared by every test in the process, so they are saved here and put
        ' back in Finally.
        Dim sauveApp = sCheminApp, sauveTabl = gTablFichier, sauveServeur = gsServeurDBase, sauveData = sCheminData
        ' A unique folder, so the config.cfg written here cannot clash with another run.
        Dim dossier = Path.Combine(Path.GetTempPath(), "selsator_cfg_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dossier)
        Try
            sCheminApp = dossier
            ' 46 slots, indexes 0 to 45, each with distinct text, so a shifted or lost slot shows
            ' up in the comparison.
            ReDim gTablFichier(45)
            For k = 0 To 45
                gTablFichier(k) = "case " & k
            Next
            ' Takes a copy, since the ReDim below replaces gTablFichier with an empty array before
            ' reading back.
            Dim attendu = CType(gTablFichier.Clone(), String())
            ' A bare file name, resolved under sCheminApp, which now points at the temp folder.
            WriteFile("config.cfg", gTablFichier)
            ReDim gTablFichier(45)
            ' The form code passes the Windows-style path; it must reach the same file.
            ReadFile(sCheminApp & "\config.cfg", 0, False)
            Assert.Equal(attendu, gTablFichier)

            ReDim gTablFichier(45)
            ' Slot 3 feeds g3DureeTimerAvantVerouillageParDefaut, 14 the server, 15 the data
            ' folder and 45 g45EtatFenetreProjets. The other slots stay empty.
            gTablFichier(3) = "5" : gTablFichier(14) = "localhost" : gTablFichier(15) = "C:\Donnees\Selsa" : gTablFichier(45) = "1"
            WriteFile("config.cfg", gTablFichier)
            ReDim gTablFichier(45)
            ' With True, the read also applies the settings to the globals asserted below.
            ReadFile("config.cfg", 0, True)
            Assert.Equal({"5", "localhost"}, {g3DureeTimerAvantVerouillageParDefaut, gsServeurDBase})
            Assert.Equal(1, g45EtatFenetreProjets)
            ' The data folder's backslashes become forward slashes and TS_DBASE.FDB is appended,
            ' so C:\Donnees\Selsa gives C:/Donnees/Selsa/TS_DBASE.FDB.
            Assert.Contains("Data Source=localhost;Initial Catalog=C:/Donnees/Selsa/TS_DBASE.FDB;", ConnStr)
        Finally
            sCheminApp = sauveApp : gTablFichier = sauveTabl : gsServeurDBase = sauveServeur : sCheminData = sauveData
            ' Reset explicitly, because the values read from the file would otherwise remain for
            ' later tests.
            g3DureeTimerAvantVerouillageParDefaut = "0" : g45EtatFenetreProjets = 0
            Directory.Delete(dossier, True)
        End Try
    End Sub

    <Fact>
    Public Sub UnMontantVideOuUnNombreDevientUnLitteralSqlInvariant()
        Dim culture = Thread.CurrentThread.CurrentCulture
        Try
            ' fr-CA writes 12,5, yet the literal must still use a dot; an empty amount becomes 0.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-CA")
            Assert.Equal("0", FormatValMoneyDBase(""))
            Assert.Equal("12.5", FormatValMoneyDBase(12.5))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub DureeEnSecondesDevientHeuresMinutesAuDelaDeVingtQuatreHeures()
        ' 5400 seconds is 1 h 30. 90000 seconds is 25 hours and is not wrapped back to 01:00.
        Assert.Equal("01:30", Mid(ConvIntTime(0, 0, 5400, False), 1, 5))
        Assert.Equal("25:00:00", ConvIntTime(0, 0, 90000, False))
    End Sub

    ' ====================================================================
    ' Against a database made from the schema; the program's settings point at it.
    ' ====================================================================

    Private Shared Function BaseDuProgramme() As TestDatabase
        ' Returns the database object, though callers only need the globals that now point at it.
        Dim db As New TestDatabase
        gsServeurDBase = TestDatabase.Serveur
        sCheminData = db.Dossier
        Return db
    End Function

    <Fact>
    Public Sub LesLitterauxSqlSeRelisentTelsQuels()
        BaseDuProgramme()
        Dim culture = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-CA")
            ' CheckApos doubles each apostrophe so the quoted text survives. The fr-CA currency
            ' text for 1234.56 becomes a plain literal, and 29 February checks the date literal on
            ' a leap day.
            ExecuteQuery("INSERT INTO EnregTemps (etNote, etDebut, etVendant) VALUES ('" & CheckApos("L'été d'O'Brien") & "', " &
                         FormatDateDBase(#2024-02-29 08:15:30#, "") & ", " & FormatValMoneyDBase(Format(1234.56, "c2")) & ")")
            ' With "d" only the date is written, so 17:45 is dropped and 31 March reads back at
            ' midnight. 0.125 keeps its third decimal.
            ExecuteQuery("INSERT INTO Pieces (piDescription, piDateMAJPrix, piCout) VALUES ('Vis', " &
                         FormatDateDBase(#2024-03-31 17:45:00#, "d") & ", " & FormatValMoneyDBase(0.125) & ")")
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal({"L'été d'O'Brien", #2024-02-29 08:15:30#, 1234.56D}, TestDatabase.Lire("SELECT etNote, etDebut, etVendant FROM EnregTemps")(0).ItemArray)
        Assert.Equal({#2024-03-31#, 0.125D}, TestDatabase.Lire("SELECT piDateMAJPrix, piCout FROM Pieces")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub LaFeuilleDEditionRelitSonEnregistrementEtSaCle()
        BaseDuProgramme()
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Un')")
        ExecuteQuery("INSERT INTO Clients (clNom, clVille) VALUES ('Deux', 'Laval')")
        Dim rdr As Object = Nothing
        ' Reads record 2 of Clients with its three fields; the key comes back after them as column
        ' 3.
        LectureFBReader(rdr, RetQuerySelonNoSeq(2L, 3, {"clNom", "clVille", "clDateCreation"}, "Clients", "clNoSeq"), Nothing)
        Assert.True(rdr.Read())
        ' A NULL date formats as the text NULL.
        Assert.Equal({"Deux", "Laval", "NULL"}, {FormatChampsDBase("texte", rdr, 0), FormatChampsDBase("texte", rdr, 1), FormatChampsDBase("date", rdr, 2)})
        Assert.Equal(2, CInt(rdr.GetValue(3)))
        rdr.Close()
    End Sub

    ''' <summary>A list form: its search boxes in GroupBox1 and its sTxt_Rech array.</summary>
    Public Class FeuilleRecherche
        ''' <summary>
        ''' Filled by RetTexteRech from the Txt_Rech0 and Txt_Rech1 boxes, in that order, and then
        ''' used to build the WHERE clause.
        ''' </summary>
        Public sTxt_Rech(1) As String
        Public ReadOnly GroupBox1 As New GroupBox
        Public Sub New()
            GroupBox1.Controls.Add(New TextBox With {.Name = "Txt_Rech0"})
            GroupBox1.Controls.Add(New TextBox With {.Name = "Txt_Rech1"})
        End Sub
        Public Function Chercher(nom As String, ville As String, Optional suite As String = "") As String()
            GroupBox1.Controls("Txt_Rech0").Text = nom
            GroupBox1.Controls("Txt_Rech1").Text = ville
            RetTexteRech(Me, True, GroupBox1)
            Dim dt As New DataTable
            ' Builds the grid query, then the WHERE clause from the two search texts, then any
            ' extra condition, then the sort order.
            FillDataGrid(dt, RetQueryGridSelonRech(1, {"clNom"}, "Clients", "clNoSeq") &
                         RetClauseWHERESelonRech(sTxt_Rech, 2, {"clNom", "clVille"}, "") & suite & " ORDER BY clNom")
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray
        End Function
    End Class

    <Fact>
    Public Sub LaRechercheFiltreSelonLesCasesRemplies()
        BaseDuProgramme()
        For Each c In {"('Dupont', 'Québec')", "('Durand', 'Montréal')", "('D''Amour', 'Laval')", "('Martin', 'Québec')"}
            ExecuteQuery("INSERT INTO Clients (clNom, clVille) VALUES " & c)
        Next
        Dim f As New FeuilleRecherche
        ' Empty boxes filter nothing. D'Amour sorts first because the apostrophe comes before u.
        Assert.Equal({"D'Amour", "Dupont", "Durand", "Martin"}, f.Chercher("", ""))
        Assert.Equal({"Dupont"}, f.Chercher("", "", " AND clNoSeq = 1"))
        ' Lower case still matches, and the apostrophe in the search text is kept.
        Assert.Equal({"D'Amour"}, f.Chercher("d'a", ""))
        Assert.Equal({"Dupont", "Durand"}, f.Chercher("du", ""))
        ' The * matches any text inside the city, so q*c matches Québec. Durand is in Montréal and
        ' drops out.
        Assert.Equal({"Dupont"}, f.Chercher("du", "q*c"))
    End Sub

    <Fact>
    Public Sub UnEnregistrementEncoreUtiliseNeSeSupprimePas()
        BaseDuProgramme()
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Utilisé')")
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Libre')")
        ExecuteQuery("INSERT INTO Projets (pjDescription, pjNoClient) VALUES ('Maison', 1)")
        Using r As New Repondeur
            ' Client 1 still has a project, so the delete is refused with one message. Client 2
            ' has none, so it is allowed and no second message appears.
            Assert.False(VerifSiEnregPeutEtreSupprime("SELECT COUNT(pjNoSeq) FROM Projets WHERE pjNoClient = 1", 1, "Clients", "clNom", "clNoSeq", "projet"))
            Assert.Single(r.Messages)
            Assert.True(VerifSiEnregPeutEtreSupprime("SELECT COUNT(pjNoSeq) FROM Projets WHERE pjNoClient = 2", 2, "Clients", "clNom", "clNoSeq", "projet"))
            Assert.Single(r.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LaConnexionRefuseUnMauvaisMotDePasseEtChargeLesDroitsDuBon()
        BaseDuProgramme()
        ExecuteQuery("INSERT INTO NiveauxAcces (naDescription, naEmployes, naFeuillesTemps, naCouts, naFacturation) VALUES ('Commis', 2, 2, 1, 3)")
        ExecuteQuery("INSERT INTO Usagers (usUsername, usPassword, usNoNiveauxAcces) VALUES ('marie', 'secret', 1)")
        Try
            ' The password differs only by case and is refused. The levels keep 3, 4 and 3, the
            ' values Finally restores.
            Assert.False(RetrieveAccessData("marie", "Secret"))
            Assert.Equal({3, 4, 3}, {gNA_Employes, gNA_FeuilleTemps, gNA_Couts})
            Assert.True(RetrieveAccessData("marie", "secret"))
            ' The right password loads the levels of the Commis row. gNA_Clients, which this
            ' insert leaves unset, comes out as 1.
            Assert.Equal({2, 2, 1, 3, 1}, {gNA_Employes, gNA_FeuilleTemps, gNA_Couts, gNA_Facturation, gNA_Clients})
        Finally
            gNA_Employes = 3 : gNA_FeuilleTemps = 4 : gNA_Couts = 3 : gNA_Facturation = 3 : gNA_Clients = 3
        End Try
    End Sub

    <Fact>
    Public Sub LesReglagesDeReglesCompilDonnentLesExpressionsSql()
        BaseDuProgramme()
        ChargerReglesCompil()
        ' Values from the schema's own ReglesCompil row, before any change.
        Assert.Equal({"D", "1"}, {Version_Pro_Home, VersionEssaiXJrs})
        Assert.False(bSecuriteActive)
        Assert.Equal({"etVendant", "etCout", "Projet"}, {gsChampsEtVendant, sChampsCoutEnreg, sChampsProjet3})
        ExecuteQuery("UPDATE ReglesCompil SET rcModeInsertionTauxFacturation = 2, rcVersionExploreStudio = 1, rcTypeNoProjet = 2, rcSecuriteActive = '1', rcTaxe2 = 9.975")
        ChargerReglesCompil()
        Assert.True(bSecuriteActive)
        ' Rate mode 2 selects etVendantSelonTauxEmpl, rcVersionExploreStudio 1 selects
        ' etCoutSpecial for the cost, and project number type 2 selects pjNumero.
        Assert.Equal({"etVendantSelonTauxEmpl", "etCoutSpecial AS etCout", "pjNumero AS Projet"}, {gsChampsEtVendant, sChampsCoutEnreg, sChampsProjet})
        ' The amount literal may carry trailing zeros from the stored scale, so they are trimmed
        ' before comparing.
        Assert.Equal("9.975", FormatValMoneyDBase(gTaxe2).TrimEnd("0"c))
        ' A shared global, reset so later tests start with security off.
        bSecuriteActive = False
    End Sub

End Class
