''' <summary>
''' Checks the test database directly through OleDb, without any of the program's forms. The tests
''' cover the fresh schema's single ReglesCompil row, reading new keys back with MAX, the round trip
''' of text, dates, decimals, NULL and times, and the values that the time-compilation and parts
''' views compute. Lire fills a DataTable through a data adapter on the base's connection string.
''' Executer runs its statements in order on one open connection, so a later insert can point at
''' rows an earlier one made. Each test builds its own TestDatabase, and the literal keys of 1
''' depend on that base's sequences starting at 1.
''' </summary>
Public Class DatabaseTests

    Private Shared Function Lire(db As TestDatabase, sql As String) As DataTable
        Dim dt As New DataTable
        ' The adapter opens and closes the connection itself, so Lire needs no open connection.
        TestDatabase.OleDb("OleDbDataAdapter", sql, db.ConnStr).Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' The statements run in the order given, and the first one that fails throws, which leaves the
    ''' rest unrun and the connection open.
    ''' </summary>
    Private Shared Sub Executer(db As TestDatabase, ParamArray sql() As String)
        Dim cn = TestDatabase.OleDb("OleDbConnection", db.ConnStr)
        cn.Open()
        For Each s In sql
            TestDatabase.OleDb("OleDbCommand", s, cn).ExecuteNonQuery()
        Next
        cn.Close()
    End Sub

    <Fact>
    Public Sub LeSchemaDonneUneInstallationNeuveEnEssai()
        ' A fresh base holds exactly one row of rules. Its columns are compared as strings, so the
        ' empty activation code and the numeric flags are checked by their text.
        Dim r = Lire(New TestDatabase, "SELECT rcVISION, rcAction, rcCodeActivation, rcSecuriteActive, rcProchainNoFacture, rcCompteNoProjet FROM ReglesCompil").Rows
        Assert.Equal(1, r.Count)
        Assert.Equal({"D", "Marteau", "", "0", "1", "0"}, r(0).ItemArray.Select(Function(v) v.ToString))
    End Sub

    <Fact>
    Public Sub LesClesNouvellesSeRelisentParMax()
        Dim db As New TestDatabase
        ' The sequence restart and the activity-code insert must both run without error on the
        ' fresh schema.
        Executer(db, "INSERT INTO Clients (clNom) VALUES ('Un')", "INSERT INTO Clients (clNom) VALUES ('Deux')",
                 "ALTER SEQUENCE GEN_CODEACTIVITE_ID RESTART WITH 1", "INSERT INTO CodeActivite (caNoTypeProjet, caNoCode) VALUES (1, 0)")
        ' The newest row holds the largest key, so code that reads a new key back with MAX finds
        ' 'Deux', not 'Un'.
        Assert.Equal("Deux", Lire(db, "SELECT clNom FROM Clients WHERE clNoSeq = (SELECT MAX(clNoSeq) FROM Clients)").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CeQuiEstEcritSeRelitTelQuel()
        Dim db As New TestDatabase
        Dim cn = TestDatabase.OleDb("OleDbConnection", db.ConnStr)
        cn.Open()
        ' OleDb binds '?' parameters by position, so the three values are added in column order
        ' and their names are not used.
        Dim cmd = TestDatabase.OleDb("OleDbCommand", "INSERT INTO EnregTemps (etNote, etDebut, etVendant) VALUES (?, ?, ?)", cn)
        cmd.Parameters.AddWithValue("@note", "L'été à Montréal")
        cmd.Parameters.AddWithValue("@debut", #2024-02-29 08:15:00#)
        cmd.Parameters.AddWithValue("@vendant", 1234.56D)
        Assert.Equal(1, cmd.ExecuteNonQuery())
        ' The doubled quote stands for one apostrophe in the SQL literal. The text '06:30' goes
        ' into a time column and comes back as a TimeSpan below.
        TestDatabase.OleDb("OleDbCommand", "UPDATE Quarts SET quNom = 'Quart d''été', quHreCoupure = '06:30'", cn).ExecuteNonQuery()
        ' This is a cross join, so Read returns a row only because the fresh schema already has at
        ' least one Quarts row. If that table were empty, the assertion below would fail.
        Dim r = TestDatabase.OleDb("OleDbCommand", "SELECT etNote, etDebut, etVendant, etFin, quNom, quHreCoupure FROM EnregTemps, Quarts", cn).ExecuteReader()
        Assert.True(r.Read())
        Assert.Equal("L'été à Montréal", r.GetString(0))
        Assert.Equal(#2024-02-29 08:15:00#, r.GetDateTime(1))
        Assert.Equal(1234.56D, r.GetValue(2))
        ' etFin was never written, so it stays NULL; both the reader's check and its indexer
        ' report DBNull.
        Assert.True(r.IsDBNull(3))
        Assert.Equal(DBNull.Value, r(3))
        Assert.Equal("Quart d'été", r.GetString(4))
        Assert.Equal(New TimeSpan(6, 30, 0), r.GetTimeSpan(5))
        r.Close()
        cn.Close()
    End Sub

    <Fact>
    Public Sub LesVuesCalculentCeQueLesRapportsLisent()
        Dim db As New TestDatabase
        Executer(db, "INSERT INTO TypeProjets (tpDescrAbr, tpDescrCode0, tpCode0TauxFacturation) VALUES ('AB', 'Dessin', 80)",
                 "INSERT INTO Clients (clNom) VALUES ('Client')", "INSERT INTO Employes (emPrenom, emNom) VALUES ('Jean', 'Roy')",
                 "INSERT INTO Projets (pjNoProjet, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (12, 'Maison', 1, 1)",
                 "INSERT INTO Factures (faNumero, faDate) VALUES (7, '2024-03-31')",
                 "INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoCodeActivite, etDebut, etDureeDix, etFacteurTemps, etVendant, etNoFacture) VALUES (1, 1, 0, '2024-03-05 08:00', 2, 1.5, 240, 1)",
                 "INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoCodeActivite, etDebut, etDureeDix, etVendant) VALUES (1, 1, 99999, '2024-03-06 08:00', 1, 50)",
                 "INSERT INTO Pieces (piNumero, piDescription) VALUES ('P1', 'Vis')",
                 "INSERT INTO PiecesProjets (pipNoProjet, pipNoPieces, pipQteLivree, pipQteRetournee, pipVendantUn) VALUES (1, 1, 10, 3, 2.5)")
        ' Worked row 1: PROJET is the abbreviation 'AB' and project 12 padded to 'AB000012'. The 2
        ' units with factor 1.5 give TEMPSAVECFACTEUR 3. Activity code 0 takes the type's rate of
        ' 80. The invoice shows as '#7 - 2024-03-31'.
        Dim t = Lire(db, "SELECT NOMCOMPLET, PROJET, ACTIVITE, SDATEJOUR, AFFFACTURE, TEMPSETDEMI, TEMPSAVECFACTEUR, TAUXHORAIREFACTURATION, MONTANTFACTURE FROM V_COMPILTEMPSPROJETS ORDER BY etDebut").Rows
        Assert.Equal({"Jean Roy", "AB000012", "Dessin", "2024-03-05", "#7 - 2024-03-31"}, t(0).ItemArray.Take(5))
        Assert.Equal({2D, 3D, 80D, 240D}, t(0).ItemArray.Skip(5).Select(Function(v) CDec(v)))
        ' Row 2 uses activity code 99999, which matches no code, so the activity reads 'N/D'.
        Assert.Equal({"N/D", "2024-03-06"}, t(1).ItemArray.Skip(2).Take(2))
        ' With no invoice, AFFFACTURE is NULL and the billed amount is 0 rather than the 50 the
        ' row sells for.
        Assert.Equal({DBNull.Value, 0D}, {t(1)(4), CDec(t(1)(8))})
        ' The parts view gives 10 delivered minus 3 returned = 7, and 7 × 2.5 = 17.5. The parts
        ' were never invoiced, so MontantFacture is 0.
        Dim p = Lire(db, "SELECT PieceAuLong, QteFinale, VendantTotal, MontantFacture FROM V_PiecesProjets WHERE PJNOSEQ = 1").Rows(0)
        ' Decimals are written with invariant culture and '0.##', so a stored 17.50 compares as
        ' '17.5' whatever the scale or the machine's culture.
        Assert.Equal({"P1 - Vis", "7", "17.5", "0"}, p.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.##", Globalization.CultureInfo.InvariantCulture), v.ToString)))
    End Sub
End Class
