Imports System.Reflection
Imports SelsaTor

''' <summary>
''' The invoice window (Frm_Facturation) and the invoice run (Frm_FacturationAjoutModif then
''' Frm_FacturationFinalisation), opened as the program opens them, over a fresh database.
''' </summary>
Public Class FacturationTests

    ' Two clients; Acier Nord has two regular-rate projects (Atelier, Entrepôt), Bois Sud one (Quai)
    ' and is exempt from tax 1. Time, expenses and parts dated in June 2024, one time line in May,
    ' one already on invoice 99. Taxes 5 % and 9.975 %, next invoice number 1500.
    Private Shared Function Donnees() As TestDatabase
        Dim db As New TestDatabase
        gsServeurDBase = TestDatabase.Serveur : sCheminData = db.Dossier : sCheminApp = db.Dossier
        For Each req In {
            "UPDATE ReglesCompil SET rcTaxe1 = 5, rcTaxe2 = 9.975, rcProchainNoFacture = 1500, rcLabelEtatFacture1 = 'Ouverte', rcLabelEtatFacture2 = 'Envoyée', rcLabelEtatFacture3 = 'Payée', rcLabelEtatFacture4 = 'En retard', rcLabelEtatFacture5 = 'Annulée'",
            "INSERT INTO TypeProjets (tpNoSeq, tpDescrAbr, tpDescription, tpDescrCode0, tpCode0TauxFacturation) VALUES (1, 'SO', 'Soudure', 'Soudure', 50)",
            "INSERT INTO Clients (clNoSeq, clNom, clVille) VALUES (1, 'Acier Nord', 'Québec')",
            "INSERT INTO Clients (clNoSeq, clNom, clTaxeUtilise1, clTaxe1) VALUES (2, 'Bois Sud', 1, 0)",
            "INSERT INTO Employes (emNoSeq, emNoEmpl, emPrenom, emNom) VALUES (1, 'E1', 'Jean', 'Tremblay')",
            "INSERT INTO Projets (pjNoSeq, pjNoProjet, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (1, 1, 'Atelier', 1, 1)",
            "INSERT INTO Projets (pjNoSeq, pjNoProjet, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (2, 2, 'Entrepôt', 1, 1)",
            "INSERT INTO Projets (pjNoSeq, pjNoProjet, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (3, 3, 'Quai', 2, 1)",
            "INSERT INTO Pieces (piNoSeq, piNumero, piDescription) VALUES (1, 'B-10', 'Boulon')"}
            ExecuteQuery(req)
        Next
        Temps(1, 1, 1, "2024-06-03", 2, 100)
        Temps(2, 1, 1, "2024-06-04", 3, 150)
        Temps(3, 2, 1, "2024-06-05", 1, 50)
        Temps(4, 3, 2, "2024-06-05", 4, 200)
        Temps(5, 1, 1, "2024-05-20", 1, 50)
        Temps(6, 1, 1, "2024-06-06", 1, 50, 99)
        ExecuteQuery("INSERT INTO Depenses (depNoSeq, depNoProjet, depNoClient, depDate, depDescription, depQte, depVendantUn, depVendant) VALUES (1, 1, 1, '2024-06-10', 'Essence', 1, 40, 40)")
        ExecuteQuery("INSERT INTO Depenses (depNoSeq, depNoProjet, depNoClient, depDate, depDescription, depQte, depVendantUn, depVendant) VALUES (2, 2, 1, '2024-06-11', 'Location', 1, 60, 60)")
        ExecuteQuery("INSERT INTO PiecesProjets (pipNoSeq, pipNoProjet, pipNoClient, pipNoPieces, pipQteLivree, pipQteRetournee, pipDateLivraison, pipVendantUn) VALUES (1, 2, 1, 1, 10, 2, '2024-06-12', 2.5)")
        ChargerReglesCompil()
        Return db
    End Function

    Private Shared Sub Temps(no As Integer, projet As Integer, client As Integer, jour As String, heures As Double, vendant As Double, Optional facture As Integer = 0)
        ExecuteQuery(String.Format(Globalization.CultureInfo.InvariantCulture,
            "INSERT INTO EnregTemps (etNoSeq, etNoEmployes, etNoProjets, etNoClient, etNoCodeActivite, etDebut, etFin, etDureeDix, etVendant, etNoFacture) VALUES ({0}, 1, {1}, {2}, 0, '{3} 08:00:00', '{3} 09:00:00', {4}, {5}, {6})",
            no, projet, client, jour, heures, vendant, facture))
    End Sub

    Private Shared Function Valeur(sql As String) As Object
        Dim rdr As Object = Nothing
        LectureFBReader(rdr, sql)
        rdr.Read()
        Valeur = rdr.GetValue(0)
        rdr.Close()
    End Function

    Private Shared Function Colonne(sql As String) As List(Of String)
        Dim dt As New DataTable
        FillDataGrid(dt, sql)
        Return (From r As DataRow In dt.Rows Select String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToList()
    End Function

    ' The invoice window as the main window's toolbar button opens it.
    Private Shared Function Ouvrir() As Frm_Facturation
        Dim f = SelsaTor.My.MyProject.Forms.Frm_Facturation
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Fermer()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
            f.Dispose()
        Next
    End Sub

    ' A click on a row of the invoice list, as the user makes it (the grid raises CellMouseUp).
    Private Shared Sub Choisir(f As Frm_Facturation, ligne As Integer)
        Dim g = f.DataGridView1
        g.ClearSelection()
        g.Rows(ligne).Selected = True
        Invoquer(g, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, ligne, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
    End Sub

    Private Shared Sub Invoquer(c As Control, methode As String, e As EventArgs)
        c.GetType().GetMethod(methode, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

End Class
