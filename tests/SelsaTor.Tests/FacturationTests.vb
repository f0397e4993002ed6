Imports System.Reflection
Imports SelsaTor

''' <summary>
''' The invoice window (Frm_Facturation) and the invoice run (Frm_FacturationAjoutModif then
''' Frm_FacturationFinalisation), opened as the program opens them, over a fresh database.
''' </summary>
Public Class FacturationTests

    ' Two clients; Acier Nord has two regular-rate projects (Atelier, Entrepôt), Bois Sud one (Quai)
    ' and is exempt from tax 1. Time, expenses and parts dated in June 2024, one time line in May,
    ' one already on invoice 99. Taxes 5 % and 9.5 %, next invoice number 1500.
    Private Shared Function Donnees() As TestDatabase
        ' Every test starts from a new TestDatabase. The server and both paths are pointed at it
        ' before any query runs, because ExecuteQuery and the forms read these globals.
        Dim db As New TestDatabase
        gsServeurDBase = TestDatabase.Serveur : sCheminData = db.Dossier : sCheminApp = db.Dossier
        ' All five state flags start at "1", so the invoice list first shows every state.
        ' Unchecking a state box sets its flag to "0", as the first test checks for state 2.
        gs20EtatFacture1 = "1" : gs21EtatFacture2 = "1" : gs22EtatFacture3 = "1" : gs23EtatFacture4 = "1" : gs24EtatFacture5 = "1"
        ' The detail print flags start at 0, so the print test can see a check-box click turn
        ' g31RappFactureImpDetailMDO into 1.
        g31RappFactureImpDetailMDO = 0 : g32RappFactureImpDetailDEP = 0 : g33RappFactureImpDetailAJU = 0 : g38RappFactureImpDetailPIECES = 0
        ' rcProchainNoFacture 1500 is the first number a generated invoice gets. Bois Sud is
        ' flagged with clTaxeUtilise1 = 1 and clTaxe1 = 0, which is why its generated invoice
        ' carries tax 1 as 0.
        For Each req In {
            "UPDATE ReglesCompil SET rcTaxe1 = 5, rcTaxe2 = 9.5, rcProchainNoFacture = 1500, rcLabelEtatFacture1 = 'Ouverte', rcLabelEtatFacture2 = 'Envoyée', rcLabelEtatFacture3 = 'Payée', rcLabelEtatFacture4 = 'En retard', rcLabelEtatFacture5 = 'Annulée'",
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
        ' The part line has 10 delivered and 2 returned at 2.5 each: (10 − 2) × 2.5 = 20. That is
        ' the 20 expected in faVendantPiecesProjets and the 8 shown in IGridPIECES.
        ExecuteQuery("INSERT INTO PiecesProjets (pipNoSeq, pipNoProjet, pipNoClient, pipNoPieces, pipQteLivree, pipQteRetournee, pipDateLivraison, pipVendantUn) VALUES (1, 2, 1, 1, 10, 2, '2024-06-12', 2.5)")
        ' This runs after the SQL above, so whatever it loads sees the new rates, labels and next
        ' number.
        ChargerReglesCompil()
        Return db
    End Function

    ''' <summary>
    ''' Every line runs from 08:00 to 09:00 whatever heures is, and etDureeDix takes heures. The
    ''' invariant culture keeps decimals such as 2.5 written with a period in the SQL. A facture of
    ''' 0 leaves the line not invoiced.
    ''' </summary>
    Private Shared Sub Temps(no As Integer, projet As Integer, client As Integer, jour As String, heures As Double, vendant As Double, Optional facture As Integer = 0)
        ExecuteQuery(String.Format(Globalization.CultureInfo.InvariantCulture,
            "INSERT INTO EnregTemps (etNoSeq, etNoEmployes, etNoProjets, etNoClient, etNoCodeActivite, etDebut, etFin, etDureeDix, etVendant, etNoFacture) VALUES ({0}, 1, {1}, {2}, 0, '{3} 08:00:00', '{3} 09:00:00', {4}, {5}, {6})",
            no, projet, client, jour, heures, vendant, facture))
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row. The query must return a row, since the result of
    ''' Read is not checked before GetValue.
    ''' </summary>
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
        ' Each row becomes its values joined by "|" in the invariant culture, so a row (7, 9.5, 1)
        ' gives "7|9.5|1" whatever the machine's culture.
        Return (From r As DataRow In dt.Rows Select String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToList()
    End Function

    ' The invoice window as the main window's toolbar button opens it.
    Private Shared Function Ouvrir() As Frm_Facturation
        ' My.Forms hands back its default instance, which is a new one once Fermer has disposed
        ' the last one. DoEvents lets queued messages run before the test reads the grid.
        Dim f = SelsaTor.My.MyProject.Forms.Frm_Facturation
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Fermer()
        ' The list is copied first, because closing a form removes it from OpenForms while the
        ' loop runs.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
            f.Dispose()
        Next
    End Sub

    ' A click on a row of the invoice list, as the user makes it (the grid raises CellMouseUp).
    Private Shared Sub Choisir(f As Frm_Facturation, ligne As Integer)
        ' Numeros(f).IndexOf gives −1 for an unknown number, and Rows(−1) then throws. The row is
        ' selected before the event is raised.
        Dim g = f.DataGridView1
        g.ClearSelection()
        g.Rows(ligne).Selected = True
        Invoquer(g, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, ligne, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
    End Sub

    Private Shared Sub Invoquer(c As Control, methode As String, e As EventArgs)
        ' OnCellMouseUp and the other On methods are not public, so they are found by reflection.
        ' The runtime type of e picks the overload, and a missing one leaves Nothing, which Invoke
        ' then fails on.
        c.GetType().GetMethod(methode, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' Two invoices of Acier Nord (1400, open, with time, an expense, a part and an adjustment; 1401,
    ' sent) and one of Bois Sud (1402, paid).
    Private Shared Sub Factures()
        ' These rows get faNoSeq 1, 2 and 3 in this order; the UPDATEs below and later queries
        ' refer to faNoSeq, not to faNumero. 1400 totals 250 + 40 + 20 + 2 × 12.5 = 335. faEtat 0,
        ' 1 and 2 map to the labels Ouverte, Envoyée and Payée.
        ExecuteQuery("INSERT INTO Factures (faNumero, faDate, faEtat, faNoClient, faTaxe1, faTaxe2, faCLNom, faVendantTemps, faVendantDepenses, faVendantPiecesProjets, faTerm) VALUES (1400, '2024-06-30', 0, 1, 5, 9.5, 'Acier Nord', 250, 40, 20, 'Net 30')")
        ExecuteQuery("INSERT INTO Factures (faNumero, faDate, faEtat, faNoClient, faTaxe1, faTaxe2, faCLNom, faVendantTemps) VALUES (1401, '2024-06-30', 1, 1, 5, 9.5, 'Acier Nord', 50)")
        ExecuteQuery("INSERT INTO Factures (faNumero, faDate, faEtat, faNoClient, faNoProjet, faTaxe1, faTaxe2, faCLNom, faVendantTemps) VALUES (1402, '2024-06-30', 2, 2, 3, 0, 9.5, 'Bois Sud', 200)")
        ExecuteQuery("UPDATE EnregTemps SET etNoFacture = 1 WHERE etNoSeq IN (1, 2)")
        ExecuteQuery("UPDATE EnregTemps SET etNoFacture = 2 WHERE etNoSeq = 3")
        ExecuteQuery("UPDATE EnregTemps SET etNoFacture = 3 WHERE etNoSeq = 4")
        ExecuteQuery("UPDATE Depenses SET depNoFacture = 1 WHERE depNoSeq = 1")
        ExecuteQuery("UPDATE PiecesProjets SET pipNoFacture = 1")
        ExecuteQuery("INSERT INTO AjustementsFacture (ajNoFacture, ajQte, ajDescription, ajMontant) VALUES (1, 2, 'Transport', 12.5)")
    End Sub

    Private Shared Function Numeros(f As Frm_Facturation) As List(Of String)
        Return (From r As DataGridViewRow In f.DataGridView1.Rows Select CStr(r.Cells(0).Value)).ToList()
    End Function

    <Fact>
    Public Sub LaListeSuitLesEtatsCochesEtLaFactureChoisieMontreSesLignes()
        Donnees()
        Factures()
        Try
            Dim f = Ouvrir()
            ' At first all three states are checked, so all three invoices are listed.
            Assert.Equal({"1400", "1401", "1402"}, Numeros(f).OrderBy(Function(s) s))
            ' Unchecking state 2 drops 1401, whose faEtat is 1. It also hides column 14 and writes
            ' "0" back to gs21EtatFacture2.
            f.Chk_Etat2.Checked = False
            Assert.Equal({"1400", "1402"}, Numeros(f).OrderBy(Function(s) s))
            Assert.False(f.DataGridView1.Columns(14).Visible)
            Assert.Equal("0", gs21EtatFacture2)
            ' With every state unchecked the list is empty. Rechecking state 1 brings back only
            ' 1400, which is then chosen.
            f.Chk_Etat1.Checked = False : f.Chk_Etat3.Checked = False
            Assert.Empty(Numeros(f))
            f.Chk_Etat1.Checked = True

            Choisir(f, Numeros(f).IndexOf("1400"))
            Assert.Equal({"1400", "Ouverte", "Acier Nord", "Québec"}, {f.Lbl_Feuille0.Text, f.Lbl_Feuille2.Text, f.Lbl_Feuille13.Text, f.Lbl_Feuille9.Text})
            ' 335 is 1400's sum of time 250, expense 40, part 20 and adjustment 2 × 12.5.
            Assert.Equal(Format(335D, "c2"), f.Lbl_Feuille26.Text)
            Dim tempsFactures = (From i In Enumerable.Range(0, f.IGridTEMPS.Rows.Count) Let r = f.IGridTEMPS.Rows(i)
                                 Where r.Type = TenTec.Windows.iGridLib.iGRowType.Normal AndAlso Not iGSubtotalManager.IsSubtotal(r)
                                 Select CInt(r.Cells(12).Value)).OrderBy(Function(n) n)
            Assert.Equal({1, 2}, tempsFactures)
            Assert.Equal(1, f.IGridDEP.Rows.Count)
            Assert.Equal("Essence", f.IGridDEP.Rows(0).Cells(2).Value)
            ' 10 delivered minus 2 returned gives 8.
            Assert.Equal(8D, CDec(f.IGridPIECES.Rows(0).Cells(1).Value))
            Assert.Equal("Transport", f.IGridAJ.Rows(0).Cells(1).Value)

            ' The search "bois" matches Bois Sud regardless of case. With state 3 checked again
            ' only 1402 remains, since 1400 fails the search and 1401's state is still unchecked.
            f.Txt_Rech1.Text = "bois"
            f.Chk_Etat3.Checked = True
            Assert.Equal({"1402"}, Numeros(f))
        Finally
            ' Closing in Finally keeps forms from leaking into the next test when an assert fails.
            Fermer()
        End Try
    End Sub

    ''' <summary>
    ''' Called with a String, VB picks this overload over the one taking a row index.
    ''' </summary>
    Private Shared Sub Choisir(f As Frm_Facturation, numero As String)
        Choisir(f, Numeros(f).IndexOf(numero))
    End Sub

    <Fact>
    Public Sub UnDoubleClicSurUnChampOuvreLaFactureSurCeChampEtLaModifie()
        Donnees()
        Factures()
        Try
            Dim f = Ouvrir()
            Choisir(f, "1401")
            Dim focus As String = Nothing
            ' The handler for Frm_FacturationModif records the focused control, then fills and
            ' saves the dialog that the double-click opens. ComboBox2 index 2 is stored as faEtat
            ' 2, shown afterwards as Payée.
            Using New Repondeur().Sur("Frm_FacturationModif", Sub(d)
                                                                   Dim m = CType(d, Frm_FacturationModif)
                                                                   focus = m.ActiveControl.Name
                                                                   m.Txt_Feuille5.Text = "Net 15"
                                                                   m.ComboBox2.SelectedIndex = 2
                                                                   m.btnEnregistrer.PerformClick()
                                                               End Sub)
                ' Lbl_Feuille5 shows the terms, and double-clicking it must open the edit with
                ' focus on the matching Txt_Feuille5.
                Invoquer(f.Lbl_Feuille5, "OnDoubleClick", EventArgs.Empty)
            End Using
            Assert.Equal("Txt_Feuille5", focus)
            ' faNoSeq 2 is invoice 1401. Its number and client name must survive the save
            ' unchanged.
            Assert.Equal({"1401|Net 15|2|Acier Nord"}, Colonne("SELECT faNumero, faTerm, faEtat, faCLNom FROM Factures WHERE faNoSeq = 2"))
            Assert.Equal({"1401", "Net 15", "Payée"}, {f.Lbl_Feuille0.Text, f.Lbl_Feuille5.Text, f.Lbl_Feuille2.Text})
        Finally
            Fermer()
        End Try
    End Sub

    ' Invoice 1400: lines 335.00; taxes 7 % then 9.5 % on the subtotal plus tax 1.
    <Fact>
    Public Sub LesTauxDeTaxesDUneFactureSeChangentDepuisSesLibellesEtRefontSonTotal()
        Donnees()
        Factures()
        Try
            Dim f = Ouvrir()
            Choisir(f, "1400")
            Using New Repondeur().Sur("Frm_FacturationAjustTaxes", Sub(d)
                                                                        Dim x = CType(d, Frm_FacturationAjustTaxes)
                                                                        x.txtTaxe1.Text = "7"
                                                                        x.RadioButtonTaxe2.Checked = True
                                                                        x.btnEnregistrer.PerformClick()
                                                                    End Sub)
                ' Tax 1 becomes 7 and the second radio button is saved as faModeCalculTaxe 1.
                ' Worked example: 335 × 0.07 = 23.45, then (335 + 23.45) × 0.095 = 34.05275,
                ' giving a total of 392.50275 in column 11.
                Invoquer(f.Lbl_Feuille23, "OnDoubleClick", EventArgs.Empty)
            End Using
            Assert.Equal({"7|9.5|1"}, Colonne("SELECT CAST(faTaxe1 AS DOUBLE PRECISION), CAST(faTaxe2 AS DOUBLE PRECISION), faModeCalculTaxe FROM Factures WHERE faNoSeq = 1"))
            ' The label shows the rate with one decimal in the current culture.
            Assert.Equal(Format(7.0, "n1"), f.Lbl_Feuille23.Text)
            Dim ligne = f.DataGridView1.SelectedRows(0)
            Assert.Equal("1400", CStr(ligne.Cells(0).Value))
            Assert.Equal(335 + 23.45 + (335 + 23.45) * 0.095, CDbl(ligne.Cells(11).Value), 6)
            ' Un taux à trois décimales se relit et se réenregistre tel quel.
            ExecuteQuery("UPDATE Factures SET faTaxe2 = 9.975 WHERE faNoSeq = 1")
            ' No field is changed, so only the loaded text carries 9.975 back.
            Using New Repondeur().Sur("Frm_FacturationAjustTaxes", Sub(d) CType(d, Frm_FacturationAjustTaxes).btnEnregistrer.PerformClick())
                Invoquer(f.Lbl_Feuille23, "OnDoubleClick", EventArgs.Empty)
            End Using
            Assert.Equal({"7|9.975|1"}, Colonne("SELECT CAST(faTaxe1 AS DOUBLE PRECISION), CAST(faTaxe2 AS DOUBLE PRECISION), faModeCalculTaxe FROM Factures WHERE faNoSeq = 1"))
        Finally
            Fermer()
        End Try
    End Sub

    <Fact>
    Public Sub UnAjustementSAjouteSeModifieEtSeSupprime()
        Donnees()
        Factures()
        Try
            Dim f = Ouvrir()
            Choisir(f, "1401")
            ' The adjustment buttons are clicked with the adjustments tab selected.
            f.TabControl1.SelectedTab = f.TabPage5
            ' A Nothing quantity means a change: it goes through btnModifierAJUS and keeps the
            ' loaded quantity and description. Otherwise it is an addition through btnAjouterAJUS.
            Dim saisir = Sub(qte As String, descr As String, montant As String)
                             Using New Repondeur().Sur("Frm_AjustementsAjoutModif", Sub(d)
                                                                                        Dim a = CType(d, Frm_AjustementsAjoutModif)
                                                                                        If qte IsNot Nothing Then a.Txt_Feuille0.Text = qte
                                                                                        If descr IsNot Nothing Then a.Txt_Feuille1.Text = descr
                                                                                        a.Txt_Feuille2.Text = montant
                                                                                        a.btnEnregistrer.PerformClick()
                                                                                    End Sub)
                                 If qte Is Nothing Then f.btnModifierAJUS.PerformClick() Else f.btnAjouterAJUS.PerformClick()
                             End Using
                         End Sub
            saisir("3", "Déplacement", "20")
            saisir("1", "Frais de dossier", "15")
            ' The totals are 3 × 20 = 60 and 1 × 15 = 15.
            Assert.Equal({"2|3|Déplacement|20|60", "2|1|Frais de dossier|15|15"}, Colonne("SELECT ajNoFacture, ajQte, ajDescription, CAST(ajMontant AS INTEGER), CAST(ajMontantTotal AS INTEGER) FROM AjustementsFacture WHERE ajNoFacture = 2 ORDER BY ajNoSeq"))
            Assert.Equal(2, f.IGridAJ.Rows.Count)
            ' 1401 now totals 50 of time + 60 + 15 = 125.
            Assert.Equal(Format(125D, "c2"), f.Lbl_Feuille26.Text)

            ' The first line, chosen in the grid, opens with its own values and gets a new amount.
            Dim vue = CType(f.IGridAJ.Controls(0), DataGridView)
            f.IGridAJ.Rows(0).Selected = True
            Invoquer(vue, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
            saisir(Nothing, Nothing, "22")
            ' Skip(1) drops 1400's Transport, the earliest adjustment.
            Assert.Equal({"3|Déplacement|22", "1|Frais de dossier|15"}, Colonne("SELECT ajQte, ajDescription, CAST(ajMontant AS INTEGER) FROM AjustementsFacture ORDER BY ajNoSeq").Skip(1))

            f.IGridAJ.Rows(1).Selected = True
            ' The Yes given to this Repondeur answers the delete confirmation.
            Using New Repondeur(DialogResult.Yes)
                f.btnSupprimerAJUS.PerformClick()
            End Using
            Assert.Equal({"Déplacement"}, Colonne("SELECT ajDescription FROM AjustementsFacture WHERE ajNoFacture = 2"))
            Assert.Equal(1, f.IGridAJ.Rows.Count)
        Finally
            Fermer()
        End Try
    End Sub

    <Fact>
    Public Sub UneFactureSupprimeeRendSesLignesNonFacturees()
        Donnees()
        Factures()
        Try
            Dim f = Ouvrir()
            Choisir(f, "1400")
            Dim r As Repondeur
            Using rep As New Repondeur(DialogResult.Yes)
                r = rep
                f.btnSupprimer.PerformClick()
            End Using
            ' Exactly one message appears, and it mentions the lines returning to Non facturés.
            Assert.Contains("Non facturés", r.Messages.Single())
            Assert.Equal({"1401", "1402"}, Numeros(f).OrderBy(Function(s) s))
            Assert.Equal(0, CInt(Valeur("SELECT COUNT(*) FROM Factures WHERE faNoSeq = 1")))
            Assert.Equal({"1|0", "2|0", "3|2", "4|3", "5|0", "6|99"}, Colonne("SELECT etNoSeq, etNoFacture FROM EnregTemps ORDER BY etNoSeq"))
            Assert.Equal({"0", "0"}, Colonne("SELECT depNoFacture FROM Depenses"))
            Assert.Equal({"0"}, Colonne("SELECT pipNoFacture FROM PiecesProjets"))
            ' The single adjustment belonged to 1400 and is deleted with it.
            Assert.Equal(0, CInt(Valeur("SELECT COUNT(*) FROM AjustementsFacture")))
        Finally
            Fermer()
        End Try
    End Sub

    ' Frm_Facturation's Add: the wizard for June 2024 (one invoice per client or per project), then
    ' Finalisation, where etape acts before its OK. Nothing to invoice: the wizard's message, then Cancel.
    Private Shared Function Generer(f As Frm_Facturation, parProjet As Boolean, Optional etape As Action(Of Frm_FacturationFinalisation) = Nothing) As Repondeur
        ' Both handlers are registered before the click, because the wizard and then Finalisation
        ' open during it.
        Dim r As New Repondeur()
        r.Sur("Frm_FacturationAjoutModif", Sub(d)
                                               Dim w = CType(d, Frm_FacturationAjoutModif)
                                               w.DateTimePicker1.Value = #6/1/2024#
                                               w.DateTimePicker2.Value = #6/30/2024#
                                               w.RadioButtonProjet.Checked = parProjet
                                               ' Later, from the message loop: the answerer must be free for Finalisation.
                                               w.BeginInvoke(Sub()
                                                                 w.btnSuivant.PerformClick()
                                                                 ' The wizard is still visible after Next only when
                                                                 ' nothing was found. It is then cancelled so the
                                                                 ' click returns.
                                                                 If w.Visible Then w.btnAnnuler.PerformClick()
                                                             End Sub)
                                           End Sub)
        r.Sur("Frm_FacturationFinalisation", Sub(d)
                                                 Dim fin = CType(d, Frm_FacturationFinalisation)
                                                 If etape IsNot Nothing Then etape(fin)
                                                 fin.btnOK.PerformClick()
                                             End Sub)
        ' Messages stay readable on the returned Repondeur after its Using ends.
        Using r
            f.btnAjouter.PerformClick()
        End Using
        Return r
    End Function

    ' A click on a check-box cell of an iGrid, as the user makes it.
    Private Shared Sub Cocher(g As TenTec.Windows.iGridLib.iGrid, ligne As Integer)
        Dim vue = CType(g.Controls(0), DataGridView)
        ' The click lands at the centre of the column 0 cell, using integer halves: a cell at X
        ' 10, width 21 gives x = 20.
        Dim zone = vue.GetCellDisplayRectangle(0, ligne, False)
        Dim clic As New MouseEventArgs(MouseButtons.Left, 1, zone.X + zone.Width \ 2, zone.Y + zone.Height \ 2, 0)
        ' The three events are raised in the order a real click produces them.
        For Each nom In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Invoquer(vue, nom, clic)
        Next
    End Sub

    <Fact>
    Public Sub UneFactureParClientLieSesLignesCocheesEtSuitLaNumerotation()
        Donnees()
        Try
            Dim f = Ouvrir()
            Generer(f, False, Sub(fin)
                                  ' Acier Nord's group is shown first; its 150.00 time line is unticked.
                                  Dim g = fin.IGridTemps
                                  ' The time line whose ColNoSeq is 2 is the 150.00 one, unticked.
                                  Cocher(g, Enumerable.Range(0, g.Rows.Count).Single(Function(i) CInt(g.Rows(i).Cells("ColNoSeq").Value) = 2))
                              End Sub)
            Assert.Equal({"1500|Acier Nord|0|0|5|9.5|150|100|20", "1501|Bois Sud|0|0|0|9.5|200|0|0"},
                         Colonne("SELECT faNumero, faCLNom, faNoProjet, faEtat, CAST(faTaxe1 AS DOUBLE PRECISION), CAST(faTaxe2 AS DOUBLE PRECISION), CAST(faVendantTemps AS INTEGER), CAST(faVendantDepenses AS INTEGER), CAST(faVendantPiecesProjets AS INTEGER) FROM Factures ORDER BY faNumero"))
            Assert.Equal({"1|1", "2|0", "3|1", "4|2", "5|0", "6|99"}, Colonne("SELECT etNoSeq, etNoFacture FROM EnregTemps ORDER BY etNoSeq"))
            Assert.Equal({"1", "1"}, Colonne("SELECT depNoFacture FROM Depenses"))
            Assert.Equal({"1"}, Colonne("SELECT pipNoFacture FROM PiecesProjets"))
            ' Two invoices from 1500 leave 1502 as the next number.
            Assert.Equal(1502, CInt(Valeur("SELECT rcProchainNoFacture FROM ReglesCompil")))
            Assert.Equal({"6|0"}, Colonne("SELECT SUM(etAFacturer), SUM(etFacturationEnCours) FROM EnregTemps"))
            Assert.Equal({"1500", "1501"}, Numeros(f).OrderBy(Function(s) s))
        Finally
            Fermer()
        End Try
    End Sub

    <Fact>
    Public Sub UneFactureParProjetEtRienDeFactureDeuxFois()
        Donnees()
        Try
            Dim f = Ouvrir()
            Generer(f, True)
            ' One invoice per project: Atelier, Entrepôt, then Quai.
            Assert.Equal({"1500|1|1", "1501|1|2", "1502|2|3"}, Colonne("SELECT faNumero, faNoClient, faNoProjet FROM Factures ORDER BY faNumero"))
            Assert.Equal({"1|1", "2|1", "3|2", "4|3", "5|0", "6|99"}, Colonne("SELECT etNoSeq, etNoFacture FROM EnregTemps ORDER BY etNoSeq"))
            ' Each expense follows its project: expense 1 goes to invoice 1, expense 2 to invoice
            ' 2. The part, on project 2, goes to invoice 2.
            Assert.Equal({"1|1", "2|2"}, Colonne("SELECT depNoSeq, depNoFacture FROM Depenses ORDER BY depNoSeq"))
            Assert.Equal({"2"}, Colonne("SELECT pipNoFacture FROM PiecesProjets"))

            ' The same period again: everything is invoiced, nothing is created.
            Dim r = Generer(f, True)
            Assert.Equal(ml_string(2038), r.Messages.Single())
            Assert.Equal(3, CInt(Valeur("SELECT COUNT(*) FROM Factures")))
            ' The empty run creates nothing, so the next number stays at 1500 + 3.
            Assert.Equal(1503, CInt(Valeur("SELECT rcProchainNoFacture FROM ReglesCompil")))
        Finally
            Fermer()
        End Try
    End Sub

    ' Invoice 1400 with every detail shown: its time, part, expense and adjustment lines, then
    ' 335.00, 5 % and 9.5 % of it, and their total.
    <Fact>
    Public Sub LaFactureImprimeeTientSesLignesSesTaxesEtSonTotal()
        Donnees()
        Factures()
        Try
            Dim f = Ouvrir()
            Choisir(f, "1400")
            ' Each click on a detail box turns its print flag on, so every section is printed.
            For Each c In {f.chkAffDetailMDO, f.chkAffDetailDEP, f.chkAffDetailPIECES, f.chkAffDetailAJU}
                Invoquer(c, "OnClick", EventArgs.Empty)
            Next
            Dim fichier = IO.Path.Combine(IO.Path.GetTempPath(), "SelsaTor-XR_Facture.txt")
            ' The file is deleted first, so the read only sees this print's output.
            IO.File.Delete(fichier)
            f.btnPrint.PerformClick()
            Dim texte = IO.File.ReadAllText(fichier)
            For Each attendu In {"1400", "Acier Nord", "Net 30", "Atelier", "B-10 - Boulon", "Essence", "Transport",
                                 Format(250D, "c"), Format(335D, "c"), "TPS (" & Format(5, "n1") & "%)", Format(16.75D, "c"), Format(31.83D, "c"), Format(383.58D, "c")}
                Assert.Contains(attendu, texte)
            Next
            Assert.Equal(1, g31RappFactureImpDetailMDO)

            f.btnShow.PerformClick()
            ' The preview opens as a form titled XR_Facture, and its first control carries the
            ' report text.
            Dim apercu = Application.OpenForms.Cast(Of Form).Single(Function(x) x.Text = "XR_Facture")
            Assert.Contains(Format(383.58D, "c"), apercu.Controls(0).Text)
        Finally
            Fermer()
        End Try
    End Sub

    ' Read-only access (gNA_Facturation 2): no add, modify or delete, nor the edit by double-click.
    <Fact>
    Public Sub EnLectureSeuleAucuneFactureNeSeModifie()
        Donnees()
        Factures()
        ' The access level is set before the form opens, so it applies when the window loads.
        gNA_Facturation = 2
        Try
            Dim f = Ouvrir()
            Assert.False(f.btnAjouter.Enabled Or f.btnModifier.Enabled Or f.btnSupprimer.Enabled)
            Choisir(f, "1400")
            Dim ouvertes = 0
            ' The handler counts any edit that opens and closes it, so a failure cannot leave a
            ' dialog waiting.
            Using New Repondeur().Sur("Frm_FacturationModif", Sub(d)
                                                                   ouvertes += 1
                                                                   d.Close()
                                                               End Sub)
                Invoquer(f.Lbl_Feuille5, "OnDoubleClick", EventArgs.Empty)
            End Using
            Assert.Equal(0, ouvertes)
        Finally
            ' The full access level is put back even on failure, since the next test shares this
            ' global.
            gNA_Facturation = 3
            Fermer()
        End Try
    End Sub

End Class
