Imports System.Drawing
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Threading
Imports SelsaTor
Imports DevExpress.XtraReports.UI

''' <summary>
''' The six reports, filled as their forms fill them (a DataTable from the query, the view name as
''' DataMember), laid out by the XtraReports stand-in.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly culture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' Fixes the formats the assertions match: "$" for currency, "." as decimal separator and
        ' M/d/yyyy short dates such as 3/4/2024.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so every test starts
    ''' and ends on the culture it found.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = culture
    End Sub

    ''' <summary>A table as FillDataGrid returns it: Firebird's upper-case column names.</summary>
    Private Shared Function Table(ByVal columns As String, ParamArray rows As Object()()) As DataTable
        ' Each comma-separated entry is "NAME" or "NAME Type". The type is looked up as
        ' System.<Type>, so "ETDEBUT DateTime" gives a DateTime column and a bare name gives a
        ' String column.
        Dim dt As New DataTable
        For Each c In columns.Split(","c)
            Dim parts = c.Trim().Split(" "c)
            dt.Columns.Add(parts(0), If(parts.Length > 1, Type.GetType("System." & parts(1)), GetType(String)))
        Next
        For Each r In rows
            ' Each row's values go to the columns by position, in the order they were listed.
            dt.Rows.Add(r)
        Next
        Return dt
    End Function

    Private Shared Function LineWith(ByVal text As String, ByVal part As String) As String
        ' Splitting on both CR and LF and dropping empty entries leaves one entry per printed
        ' line. First throws when no line matches, which fails the test.
        Return text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) Regex.IsMatch(l, part))
    End Function

    <Theory>
    <InlineData(GetType(XR_CompilTempsClient), "CLNOM")>
    <InlineData(GetType(XR_CompilTempsEmpl), "NOMCOMPLET")>
    Public Sub CompilTempsGroupsRowsWithTheirOwnSums(ByVal report As Type, ByVal groupColumn As String)
        Dim xr As XtraReport = Activator.CreateInstance(report)
        xr.DataSource = Table(groupColumn & ", SDATEJOUR, PROJET, PJDESCRIPTION, ACTIVITE, ETDEBUT DateTime, ETFIN DateTime, ETDUREEDIX Decimal, ETFACTEURTEMPS Decimal, ETREFERENCE, TEMPSSIMPLE Decimal, TEMPSETDEMI Decimal, TEMPSDOUBLE Decimal, TEMPSTRIPLE Decimal, TEMPSAVECFACTEUR Decimal",
            {"Zeta", "2024-03-04", "TP000001", "Toit", "Pose", #3/4/2024 8:00#, #3/4/2024 10:30#, 2.5D, 1D, "R1", 2.5D, 0D, 0D, 0D, 2.5D},
            {"Alpha", "2024-03-05", "TP000002", "Mur", "Coupe", #3/5/2024 9:00#, #3/5/2024 10:00#, 1D, 1.5D, "R2", 0D, 1D, 0D, 0D, 1.5D},
            {"Zeta", "2024-03-06", "TP000001", "Toit", "Pose", #3/6/2024 13:00#, #3/6/2024 17:00#, 4D, 1D, "R3", 4D, 0D, 0D, 0D, 4D})
        xr.DataMember = "V_COMPILTEMPSPROJETS"
        Dim text = xr.CreateText()
        ' Groups come out sorted by the group column: Alpha prints first even though the Zeta rows
        ' come first in the table.
        Assert.True(text.IndexOf("Alpha") < text.IndexOf("Zeta"))
        Assert.Matches("^2024-03-04 .* 08:00 +10:30 +2\.50 +1\.00 +R1$", LineWith(text, "R1"))
        ' The first row of each group footer: simple, time and a half and double time of that group.
        Assert.Matches("^ +0\.00 +1\.00 +0\.00$", LineWith(text.Substring(text.IndexOf("Alpha")), "^ .*\.00 "))
        ' Searching from Zeta's header finds its footer. Footer lines start with a space, unlike
        ' detail lines, which start with a date. The simple time is 2.5 + 4 = 6.50.
        Assert.Matches("^ +6\.50 +0\.00 +0\.00$", LineWith(text.Substring(text.IndexOf("Zeta")), "^ .*\.00 "))
    End Sub

    <Theory>
    <InlineData(GetType(XR_SommaireEmpl), "EMNOEMPL, NOMCOMPLET", "E1|Alice", "E2|Bruno")>
    <InlineData(GetType(XR_SommaireClient), "CLNOM, PROJET, PJDESCRIPTION", "Alpha|TP000001|Toit", "Zeta|TP000002|Mur")>
    Public Sub SommaireTotalsEveryRowInTheFooter(ByVal report As Type, ByVal keys As String, ByVal first As String, ByVal second As String)
        Dim xr As XtraReport = Activator.CreateInstance(report)
        ' The six values fill ETDUREEDIX, TEMPSSIMPLE, TEMPSETDEMI, TEMPSDOUBLE, TEMPSTRIPLE and
        ' TEMPSAVECFACTEUR. Each key string is split on "|" and joined to them, so a row holds the
        ' keys followed by the times.
        Dim times = {New Object() {3.5D, 2.5D, 1D, 0D, 0D, 4D}, New Object() {7D, 7D, 0D, 0D, 0D, 7D}}
        xr.DataSource = Table(keys & ", ETDUREEDIX Decimal, TEMPSSIMPLE Decimal, TEMPSETDEMI Decimal, TEMPSDOUBLE Decimal, TEMPSTRIPLE Decimal, TEMPSAVECFACTEUR Decimal",
            first.Split("|"c).Cast(Of Object).Concat(times(0)).ToArray(), second.Split("|"c).Cast(Of Object).Concat(times(1)).ToArray())
        xr.DataMember = "V_COMPILTEMPSPROJETS"
        Dim text = xr.CreateText()
        ' The printed order differs from the table order: simple 2.50, time and a half 1.00,
        ' double, triple, duration 3.50, and last the time with factor, 4.00.
        Assert.Matches(" +2\.50 +1\.00 +0\.00 +0\.00 +3\.50 +4\.00$", LineWith(text, first.Split("|"c).Last()))
        ' The footer's first line totals both rows: simple 2.5 + 7 = 9.50, time and a half 1 + 0 =
        ' 1.00, double 0.
        Assert.Matches("^ +9\.50 +1\.00 +0\.00$", LineWith(text, "^ .*\.00 "))
        ' The second footer line holds triple 0, duration 3.5 + 7 = 10.50 and time with factor 4 +
        ' 7 = 11.00.
        Assert.Matches("^ +0\.00 +10\.50 +11\.00$", LineWith(text, "^ .*11\.00"))
    End Sub

    <Fact>
    Public Sub CompilTempsProjetsSubtotalsEachActivityAndColoursWhatIsBilled()
        Dim rpt As New XR_CompilTempsProjets
        ' The detail is grouped by activity. The group label is rebound to Activite and a
        ' GroupField on the same column goes into GroupHeader1.
        Dim groupe As New GroupField()
        rpt.lblGroupement2.DataBindings.Clear()
        rpt.lblGroupement2.DataBindings.AddRange(New XRBinding() {New XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.Activite")})
        groupe.FieldName = "Activite"
        rpt.lblGroupement2.LocationF = New System.Drawing.Point(10, 0)
        rpt.lblAffFacture3.Visible = False
        rpt.GroupHeader1.GroupFields.Add(groupe)
        rpt.DetailReport_MDO.DataSource = Table("ACTIVITE, EMNOEMPL, NOMCOMPLET, SDATEJOUR DateTime, ETDUREE, ETFACTEURTEMPS Decimal, ETREFERENCE, ETCOUT Decimal, ETVENDANT Decimal, MONTANTFACTURE Decimal",
            {"Pose", "E1", "Alice", #3/4/2024 8:00#, "02:00", 1D, "R1", 30D, 60D, 50D},
            {"Pose", "E2", "Bruno", #3/5/2024 8:00#, "01:00", 1D, "R2", 20D, 40D, 0D},
            {"Coupe", "E1", "Alice", #3/6/2024 8:00#, "01:00", 1D, "R3", 20D, 40D, 0D})
        rpt.DetailReport_MDO.DataMember = "V_COMPILTEMPSPROJETS"
        For Each band In {rpt.DetailReport_DEP, rpt.DetailReport_PIECES, rpt.DetailReport_MDOSansDetail, rpt.DetailReport_DEPSansDetail, rpt.DetailReport_PIECESSansDetail}
            band.DataSource = New DataTable
        Next
        rpt.DetailReport_MDOSansDetail.Visible = False
        Dim text = rpt.CreateText()
        Assert.True(text.IndexOf("Coupe") < text.IndexOf("Pose"))
        ' ETDUREE is a string and prints as given. The three amounts print as currency with two
        ' places.
        Assert.Matches("^3/4/2024 +E1 +Alice +Pose .*02:00 +1\.00 +R1 +\$30\.00 +\$60\.00 +\$50\.00$", LineWith(text, "R1"))
        ' Coupe sorts first, so starting at " Pose" skips Coupe's subtotal. Pose totals cost 30 +
        ' 20 = 50, selling 60 + 40 = 100 and billed 50 + 0 = 50.
        Assert.Matches("Sous-total : +\$50\.00 +\$100\.00 +\$50\.00$", LineWith(text.Substring(text.IndexOf(" Pose")), "Sous-total"))
        ' Each row and each subtotal is coloured against its own billable amount: 50 of 100 is orange.
        Assert.Equal(Color.Orange, rpt.lblSumFacture.ForeColor)
        ' Red here matches the last detail row printed, R2, which has 0 billed of 40.
        Assert.Equal(Color.Red, rpt.lblFieldFacture.ForeColor)
        ' An expense section without rows, and a hidden section, are left out.
        Assert.DoesNotContain("No réf.", text)
        Assert.DoesNotContain("Avec facteur", text)
    End Sub

    <Fact>
    Public Sub FactureAddsTheShownSectionsAndItsCompoundTaxes()
        Dim rptFacture As New XR_Facture()
        Dim leGroupeMDO As New GroupField()
        ' The detail is grouped by project description, the same way the other report is grouped
        ' by activity.
        rptFacture.lblGroupement2.DataBindings.Clear()
        rptFacture.lblGroupement2.DataBindings.AddRange(New XRBinding() {New XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.pjDescription")})
        leGroupeMDO.FieldName = "pjDescription"
        rptFacture.GroupHeader1.GroupFields.Add(leGroupeMDO)
        rptFacture.lblFieldVendantUn.DataBindings(0).FormatString = "{0:c3}"
        ' Time and parts in detail, expenses as a summary line; no adjustments.
        rptFacture.DetailReport_MDOSansGroupe.DataSource = Table("DESCRPROJETACTIVITE, ETDEBUT DateTime, TAUXHORAIREFACTURATION Decimal, ETDUREEDIX Decimal, MONTANTFACTURE Decimal",
            {"Toit Pose", #3/4/2024#, 20D, 2D, 40D}, {"Toit Coupe", #3/5/2024#, 10D, 1D, 10D})
        rptFacture.DetailReport_MDOSansGroupe.DataMember = "V_COMPILTEMPSPROJETS"
        rptFacture.DetailReport_PIECESSansGroupe.DataSource = Table("PIPDATELIVRAISON DateTime, QTEFINALE Decimal, VENDANTTOTAL Decimal, PIPVENDANTUN Decimal, PIPREFCLIENT, PIECEAULONG",
            {#3/6/2024#, 7D, 17.5D, 2.5D, "C-9", "P1 - Vis"})
        rptFacture.DetailReport_PIECESSansGroupe.DataMember = "V_PIECESPROJETS"
        ' One summary row: 2 at 16.25 gives 32.50.
        rptFacture.DetailReport_DEPSommaire.DataSource = Table("DEPVENDANTUN Decimal, DEPQTE Decimal, DEPVENDANT Decimal", {16.25D, 2D, 32.5D})
        ' The alternate sections of each kind are hidden, so time, parts and expenses are each
        ' counted once and no adjustment is added.
        For Each band In {rptFacture.DetailReport_MDOAvecGroupe, rptFacture.DetailReport_MDOSommaire, rptFacture.DetailReport_PIECESSommaire,
                          rptFacture.DetailReport_DEPSansGroupe, rptFacture.DetailReport_AJUSansGroupe, rptFacture.DetailReport_AJUSommaire}
            band.Visible = False
        Next
        rptFacture.lblFATaxe1.Text = "TPS (5.0%) :"
        ' These module-level values are read while the invoice renders. Being shared, they stay
        ' set for any later test in the same process.
        ModuleTSM.gFAModeCalculTaxeEnCours = 1
        ModuleTSM.gFATaxe1EnCours = 5
        ModuleTSM.gFATaxe2EnCours = 9.975
        Dim text = rptFacture.CreateText()
        Assert.Matches("^3/4/2024 +Toit Pose +2\.00 +\$20\.00 +\$40\.00$", LineWith(text, "Toit Pose"))
        Assert.Matches("^3/6/2024 +P1 - Vis +C-9 +7\.00 +\$2\.500 +\$17\.50$", LineWith(text, "P1 - Vis"))
        ' Two hours plus one gives 3.00 hours, and 40 + 10 gives $50.00.
        Assert.Matches("Total du temps passé : +3\.00 +\$50\.00$", LineWith(text, "Total du temps"))
        ' 50 + 17.50 + 32.50 = 100; the second tax is compound: (100 + 5) x 9.975 % = 10.47.
        Assert.Matches("Sous-total : +\$100\.00$", LineWith(text, "Sous-total"))
        Assert.Matches("TPS \(5\.0%\) : +\$5\.00$", LineWith(text, "TPS"))
        ' 105 x 9.975 % = 10.47375, shown to the cent. It is read from the label rather than from
        ' the text.
        Assert.Equal("$10.47", rptFacture.lblTaxe2.Text)
        ' The anchor needs a line that starts with spaces and then "Total :", which "Total du
        ' temps passé" does not match. The total is 100 + 5 + 10.47 = 115.47.
        Assert.Matches("Total : +\$115\.47$", LineWith(text, "^ +Total :"))
    End Sub

    <Fact>
    Public Sub TableAdaptersFillTheReportsDataSetFromTheDatabase()
        ' A fresh copy of the model database, in a folder of its own.
        Dim db As New TestDatabase
        Dim cn = TestDatabase.OleDb("OleDbConnection", db.ConnStr)
        cn.Open()
        ' The inserts run in dependency order: project type, client and employee before the
        ' project, and the project and part before the rows that point at them. The number 1 used
        ' for each foreign key is the identifier these inserts are expected to get.
        For Each requete In {"INSERT INTO TypeProjets (tpDescrAbr, tpDescrCode0) VALUES ('AB', 'Dessin')", "INSERT INTO Clients (clNom) VALUES ('Client')",
                         "INSERT INTO Employes (emPrenom, emNom) VALUES ('Jean', 'Roy')",
                         "INSERT INTO Projets (pjNoProjet, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (12, 'Maison', 1, 1)",
                         "INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoCodeActivite, etDebut, etFin, etDureeDix, etFacteurTemps, etReference) VALUES (1, 1, 0, '2024-03-05 08:00', '2024-03-05 10:15', 2.25, 1, 'R7')",
                         "INSERT INTO Depenses (depNoProjet, depDate, depDescription, depVendant) VALUES (1, '2024-03-06', 'Taxi', 42.5)",
                         "INSERT INTO Pieces (piNumero, piDescription) VALUES ('P1', 'Vis')",
                         "INSERT INTO PiecesProjets (pipNoProjet, pipNoPieces, pipQteLivree, pipQteRetournee, pipVendantUn) VALUES (1, 1, 10, 3, 2.5)"}
            TestDatabase.OleDb("OleDbCommand", requete, cn).ExecuteNonQuery()
        Next
        cn.Close()
        ' Program globals that the designer's table adapters use to reach the database; they now
        ' point at this test's server and folder.
        gsServeurDBase = TestDatabase.Serveur
        sCheminData = db.Dossier
        ' The report left on its designer's DataSet fills it through its table adapter.
        Dim text = New XR_CompilTempsClient().CreateText()
        Assert.Matches("^Client$", LineWith(text, "^Client"))
        ' The project prints as AB000012: the type's abbreviation followed by project 12 padded to
        ' six digits.
        Assert.Matches("^2024-03-05 +AB000012 +Maison +Dessin +08:00 +10:15 +2\.25 +1\.00 +R7$", LineWith(text, "R7"))
        Dim ds As New DS_CompilTempsClient
        ' Fill returns the number of rows it loaded; here that is the single expense.
        Assert.Equal(1, New DS_CompilTempsClientTableAdapters.DEPENSESTableAdapter().Fill(ds.DEPENSES))
        Assert.Equal("Taxi", ds.DEPENSES(0)("DEPDESCRIPTION"))
        Dim pieces As New DS_CompilTempsClientTableAdapters.V_PIECESPROJETSTableAdapter()
        pieces.Fill(ds.V_PIECESPROJETS)
        ' Filling the same table a second time still returns 1.
        Assert.Equal(1, pieces.Fill(ds.V_PIECESPROJETS))
        ' VENDANTTOTAL is 10 delivered less 3 returned, times 2.50, which is 17.5. The invariant
        ' "0.##" format drops the trailing zeros and ignores culture.
        Assert.Equal({"P1 - Vis", "17.5"}, {ds.V_PIECESPROJETS(0).PIECEAULONG, CDec(ds.V_PIECESPROJETS(0)("VENDANTTOTAL")).ToString("0.##", CultureInfo.InvariantCulture)})
    End Sub

End Class
