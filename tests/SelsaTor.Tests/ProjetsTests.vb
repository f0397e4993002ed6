Imports System.Text.RegularExpressions
Imports System.Drawing
Imports System.Reflection
Imports SelsaTor

''' <summary>
''' Projects: Frm_Projets opened as the main window's menu opens it, its dialogs filled
''' and answered through Repondeur, on rows the test enters.
''' </summary>
Public Class ProjetsTests
    Implements IDisposable

    Private ReadOnly db As New TestDatabase

    Public Sub New()
        gsServeurDBase = TestDatabase.Serveur : sCheminData = db.Dossier : sCheminApp = db.Dossier
        ChargerReglesCompil()
        ' Security off: every right, whatever a test before left.
        gNA_Projets = 3 : gNA_Couts = 3 : gNA_Rapports = 3
        ' Client with an address and a city; the address tab's map button builds its query from
        ' these two values.
        ExecuteQuery("INSERT INTO Clients (clNom, clAdresse, clVille) VALUES ('Alpha', '12 rue Haute', 'Laval')")
        ' Project type abbreviated TP, used in project numbers such as TP000043. Its two code
        ' descriptions name activity 0 and activity 1; the time grouping test shows Pose for 0 and
        ' Coupe for 1.
        ExecuteQuery("INSERT INTO TypeProjets (tpDescrAbr, tpDescription, tpCodeActif, tpDescrCode0, tpDescrCode1) VALUES ('TP', 'Toiture', 1, 'Pose', 'Coupe')")
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test. ToList copies the open forms first, because closing a
    ''' form removes it from Application.OpenForms and would break a loop over the live collection.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Uses the My.Forms default instance, so repeated calls return the same form while it lives.
    ''' After a Close, the next call gets a fresh form, which the expenses test relies on when it
    ''' reopens the window.
    ''' </summary>
    Private Shared Function Projets() As Frm_Projets
        Dim f = SelsaTor.My.MyProject.Forms.Frm_Projets
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Fills a table with the query and returns the first cell of the first row, or Nothing when no
    ''' rows come back. CInt(Nothing) gives 0, so an empty MAX or COUNT reads as 0 to the callers.
    ''' </summary>
    Private Shared Function Valeur(sReq As String) As Object
        Dim t As New DataTable
        FillDataGrid(t, sReq)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ''' <summary>Selects row i of a grid as a click does (CellMouseUp follows the selection).</summary>
    Private Shared Sub Cliquer(g As DataGridView, i As Integer)
        ' Clearing first leaves exactly row i selected, so the form's CellMouseUp handler reads
        ' that single selection.
        g.ClearSelection()
        g.Rows(i).Selected = True
        ' The event arguments name column 0 and row i, with a left-button single click at (1,1).
        Declencher(g, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, i, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
    End Sub

    ''' <summary>Ticks a box as the user clicks it, when it is not ticked yet (the form keeps it from a test to the next).</summary>
    Private Shared Sub Cocher(c As CheckBox)
        ' Raising OnClick toggles the box as a real click would. Setting Checked directly would
        ' skip the click handlers that reload the list.
        If Not c.Checked Then Declencher(c, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Choisir(c As ComboBox, i As Integer)
        ' SelectedIndex alone does not raise SelectionChangeCommitted. The user's commit is raised
        ' by hand so the form's handler runs.
        c.SelectedIndex = i
        Declencher(c, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>Raises a control's event as the user's action does (its protected On... method).</summary>
    Private Shared Sub Declencher(c As Control, methode As String, e As EventArgs)
        ' GetMethod looks for a protected method whose single parameter is exactly e's runtime
        ' type. An EventArgs subclass that does not match the declared parameter gives Nothing,
        ' and the Invoke then throws a NullReferenceException.
        c.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Types in a search box: the form sees the key go down, the text change, the key come up.</summary>
    Private Shared Sub Taper(f As Form, boite As TextBox, texte As String)
        ' Focus comes first so the box is the focused control while the form's key events are
        ' raised. The A key is arbitrary; only the events' order matters: down, text change, up.
        boite.Focus()
        Declencher(f, "OnKeyDown", New KeyEventArgs(Keys.A))
        boite.Text = texte
        Declencher(f, "OnKeyUp", New KeyEventArgs(Keys.A))
    End Sub

    ''' <summary>Adds a project through Ajouter and its dialog; returns its key.</summary>
    Private Shared Function AjouterProjet(f As Frm_Projets, description As String, Optional client As Action(Of Frm_ProjetsAjoutModif) = Nothing) As Integer
        ' The Repondeur handler runs when the project dialog opens. The optional client callback
        ' acts before the description is typed, and saving closes the dialog so PerformClick on
        ' Ajouter returns.
        Using r = New Repondeur().Sur("Frm_ProjetsAjoutModif", Sub(d)
            With CType(d, Frm_ProjetsAjoutModif)
                If client IsNot Nothing Then client(d)
                .Txt_Feuille2.Text = description
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnAjouter.PerformClick()
        End Using
        ' The new project is taken to be the row with the highest key. If the save wrote nothing,
        ' this returns the previous maximum, or 0 on an empty table.
        Return CInt(Valeur("SELECT MAX(pjNoSeq) FROM Projets"))
    End Function

    <Fact>
    Public Sub UnProjetSAjouteAvecLeNumeroSuivantSeModifieSeFermeSeRestaureEtSeCherche()
        ' The counter starts at 41, so the two projects added below get numbers 42 and 43, and the
        ' counter ends at 43.
        ExecuteQuery("UPDATE ReglesCompil SET rcCompteNoProjet = 41")
        Dim f = Projets()
        ' The first one for a client made on the spot, the second for one picked in the client list.
        Dim vu As String = Nothing
        Dim premier = AjouterProjet(f, "Toit neuf", Sub(d)
            ' A nested responder answers the client creation dialog that btnAjoutClient opens.
            ' Once it is saved, the project dialog's client combo shows the new client, captured
            ' in vu.
            Using r = New Repondeur().Sur("Frm_ClientsAjoutModif", Sub(c)
                CType(c, Frm_ClientsAjoutModif).Txt_Feuille0.Text = "Beta"
                CType(c, Frm_ClientsAjoutModif).btnEnregistrer.PerformClick()
            End Sub)
                d.btnAjoutClient.PerformClick()
            End Using
            vu = d.ComboBox4.Text
        End Sub)
        Assert.Equal("Beta", vu)
        Dim second = AjouterProjet(f, "Mur est", Sub(d)
            ' Here the client list dialog answers instead. The row whose first cell is Alpha is
            ' clicked and confirmed with OK; Button1 opens the list after the combo is set to its
            ' second entry.
            Using r = New Repondeur().Sur("Frm_Clients", Sub(c)
                With CType(c, Frm_Clients)
                    Cliquer(.DataGridView1, .DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(0).Value) = "Alpha").Index)
                    .btnOK.PerformClick()
                End With
            End Sub)
                d.ComboBox4.SelectedIndex = 1
                d.Button1.PerformClick()
            End Using
        End Sub)
        ' Joining on the client key proves each project stored the client chosen for it, in
        ' insertion order.
        Assert.Equal({"Toit neuf|Beta", "Mur est|Alpha"}, TableDe("SELECT pjDescription, clNom FROM Projets JOIN Clients ON pjNoClient = clNoSeq ORDER BY pjNoSeq"))
        Assert.Equal({42, 43}, {CInt(Valeur("SELECT pjNoProjet FROM Projets WHERE pjNoSeq = " & premier)), CInt(Valeur("SELECT pjNoProjet FROM Projets WHERE pjNoSeq = " & second))})
        Assert.Equal(43, CInt(Valeur("SELECT rcCompteNoProjet FROM ReglesCompil")))
        ' The sheet shows the project just added: type abbreviation TP followed by 43 padded to
        ' six digits, with the client picked from the list.
        Assert.Equal("TP000043", f.Lbl_Feuille18.Text)
        Assert.Equal("Alpha", f.Lbl_Feuille8.Text)

        ' Modify: the new text reaches the row and the sheet.
        Using r = New Repondeur().Sur("Frm_ProjetsAjoutModif", Sub(d)
            With CType(d, Frm_ProjetsAjoutModif)
                ' vu captures the description the dialog loads for the selected project, proving
                ' Modify edits the second project.
                vu = .Txt_Feuille2.Text
                .Txt_Feuille2.Text = "Mur ouest"
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnModifier.PerformClick()
        End Using
        Assert.Equal("Mur est", vu)
        Assert.Equal("Mur ouest", f.Lbl_Feuille4.Text)

        ' Search on the description.
        Taper(f, f.Txt_Rech1, "toit")
        ' The search matches "toit" against "Toit neuf" regardless of case, so one row remains.
        ' Emptying the box brings both back.
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        Taper(f, f.Txt_Rech1, "")
        Assert.Equal(2, f.DataGridView1.Rows.Count)

        ' Close the first: it leaves the list of open projects, shows among the closed ones, comes back.
        Cliquer(f.DataGridView1, 0)
        Using r As New Repondeur()
            f.btnSupprimer.PerformClick()
        End Using
        ' State 2 marks a closed project, and state 1 an open one after the restore below.
        Assert.Equal(2, CInt(Valeur("SELECT pjEtat FROM Projets WHERE pjNoSeq = " & premier)))
        Assert.Equal(1, f.DataGridView1.Rows.Count)
        Cocher(f.ChkBox_ProjetsFermes)
        Assert.Equal(2, f.DataGridView1.Rows.Count)
        ' Cell 3 of the project grid holds pjNoSeq. The closed project is located by key because
        ' its row position changes once closed projects are listed.
        Dim ligne = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells(3).Value) = premier).Index
        Cliquer(f.DataGridView1, ligne)
        Assert.True(f.btnRestaurer.Visible)
        Using r As New Repondeur()
            f.btnRestaurer.PerformClick()
        End Using
        Assert.Equal(1, CInt(Valeur("SELECT pjEtat FROM Projets WHERE pjNoSeq = " & premier)))

        ' Enter in the description saves once: the form sees the key first (KeyPreview), then the box.
        Using r = New Repondeur().Sur("Frm_ProjetsAjoutModif", Sub(d)
            With CType(d, Frm_ProjetsAjoutModif)
                .ComboBox4.SelectedIndex = 1
                .Txt_Feuille2.Text = "Galerie"
                ' The form's KeyPress is raised before the text box's, as KeyPreview orders them.
                ' If both saved, two Galerie rows would exist and the count below would be 2.
                Declencher(d, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                Declencher(.Txt_Feuille2, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
            End With
        End Sub)
            f.btnAjouter.PerformClick()
        End Using
        Assert.Equal(1, CInt(Valeur("SELECT COUNT(*) FROM Projets WHERE pjDescription = 'Galerie'")))
    End Sub

    ''' <summary>An expense through Frm_DEPAjoutModif: its totals come from the quantity and unit prices.</summary>
    Private Shared Sub AjouterDepense(f As Frm_Projets, description As String, qte As String, coutUn As String, vendantUn As String)
        ' The dialog gets quantity and unit prices only. Its totals are quantity times unit cost
        ' and quantity times unit selling price; for 3, 10 and 15 they are 30 and 45.
        Using r = New Repondeur().Sur("Frm_DEPAjoutModif", Sub(d)
            With CType(d, Frm_DEPAjoutModif)
                .Txt_Feuille1.Text = description
                .Txt_Feuille6.Text = qte
                .Txt_Feuille7.Text = coutUn
                .Txt_Feuille8.Text = vendantUn
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnAjouterDEP.PerformClick()
        End Using
    End Sub

    Private Shared Sub AjouterRevenu(f As Frm_Projets, description As String, montant As String)
        Using r = New Repondeur().Sur("Frm_REVAjoutModif", Sub(d)
            With CType(d, Frm_REVAjoutModif)
                .Txt_Feuille1.Text = description
                .Txt_Feuille3.Text = montant
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnAjouterREV.PerformClick()
        End Using
    End Sub

    ''' <summary>Time lines as the time sheets leave them (cost, billable, invoice), for employee 7.</summary>
    Private Shared Sub SaisirTemps(projet As Integer, ParamArray lignes As String())
        ' The first call creates employee 7. Each line then takes the highest employee key, so
        ' after a second employee is inserted, new lines belong to it. The comparison of Valeur's
        ' Object result with 0 is late bound.
        If Valeur("SELECT COUNT(*) FROM Employes") = 0 Then ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('7', 'Ana', 'Roy')")
        For Each t In lignes
            ' Each string supplies, in order: activity code, start, end, duration, time factor,
            ' cost, billable amount and invoice number. A nonzero invoice number makes a line
            ' count as invoiced and 0 as still to invoice, as the totals in the expenses test
            ' show.
            ExecuteQuery("INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoCodeActivite, etDebut, etFin, etDureeDix, etFacteurTemps, etCout, etVendant, etNoFacture) VALUES ((SELECT MAX(emNoSeq) FROM Employes), " & projet & ", " & t & ")")
        Next
    End Sub

    Private Shared Function Montants(ParamArray etiquettes As Label()) As String()
        ' The label texts are read in the order given, to be compared with Argent's strings of the
        ' same length.
        Return etiquettes.Select(Function(l) l.Text).ToArray()
    End Function

    Private Shared Function Argent(ParamArray valeurs As Double()) As String()
        ' Expected amounts go through the same FormatCurrency as the form, so the comparison holds
        ' under any current culture.
        Return valeurs.Select(Function(v) FormatCurrency(v, 2)).ToArray()
    End Function

    <Fact>
    Public Sub DepensesEtRevenusSeSaisissentEtLaRentabiliteEstLaSommeDesLignes()
        Dim f = Projets()
        Dim projet = AjouterProjet(f, "Toit neuf")
        f.TabControl1.SelectedTab = f.TabDepenses
        ' Time lines: activity 0 for 2.5 h costing 50, billed 125 on invoice 9; activity 1 for 4 h
        ' costing 80, billable 200; activity 0 for 1 h at factor 1.5 costing 20, billable 60.
        SaisirTemps(projet, "0, '2024-03-04 08:00', '2024-03-04 10:30', 2.5, 1, 50, 125, 9", "1, '2024-03-05 08:00', '2024-03-05 12:00', 4, 1, 80, 200, 0", "0, '2024-03-06 08:00', '2024-03-06 09:00', 1, 1.5, 20, 60, 0")
        AjouterDepense(f, "Bardeaux", "3", "10", "15")
        AjouterDepense(f, "Clous", "2", "2.5", "4")
        AjouterRevenu(f, "Acompte", "500")
        AjouterRevenu(f, "Solde", "250.5")
        ' Rows: Bardeaux 3 × 10 = 30 cost and 3 × 15 = 45 selling; Clous 2 × 2.5 = 5 and 2 × 4 =
        ' 8. TableDe drops the decimal zeros.
        Assert.Equal({"Bardeaux|30|45", "Clous|5|8"}, TableDe("SELECT depDescription, depMontant, depVendant FROM Depenses WHERE depNoProjet = " & projet & " ORDER BY depNoSeq"))
        Assert.Equal(2, f.DataGridViewDEP.Rows.Count)
        Assert.Equal(FormatCurrency(750.5, 2), f.Lbl_TotalREV.Text)

        ' Cost, invoiced, to invoice and profit of labour, expenses and parts, then their totals.
        Cliquer(f.DataGridView1, 0)
        Assert.Equal(Argent(150, 35, 0, 185), Montants(f.Lbl_CoutMDO, f.Lbl_CoutDEP, f.Lbl_CoutPIECES, f.Lbl_GrandTotalCout))
        Assert.Equal(Argent(125, 0, 0, 125), Montants(f.Lbl_FactureMDO, f.Lbl_FactureDEP, f.Lbl_FacturePIECES, f.Lbl_GrandTotalFacture))
        Assert.Equal(Argent(260, 53, 0, 313), Montants(f.Lbl_AFacturerMDO, f.Lbl_AFacturerDEP, f.Lbl_AFacturerPIECES, f.Lbl_GrandTotalAFacturer))
        ' Profit is invoiced plus to invoice minus cost. Labour gives 125+260−150 = 235, expenses
        ' 53−35 = 18, and together 253.
        Assert.Equal(Argent(235, 18, 0, 253), Montants(f.Lbl_ProfitMDO, f.Lbl_ProfitDEP, f.Lbl_ProfitPIECES, f.Lbl_GrandTotalProfit))
        ' Time done is 2.5+4+1 = 7.5 hours. With factors it is 2.5+4+1×1.5 = 8.
        Assert.Equal({Format(7.5, "n2"), Format(8, "n2")}, {f.lblTempsEffectue.Text, f.lblTempsInclSuppl.Text})

        ' An invoiced expense can be neither modified nor deleted; another one can.
        ExecuteQuery("UPDATE Depenses SET depNoFacture = 9 WHERE depDescription = 'Bardeaux'")
        Cliquer(f.DataGridViewDEP, 0)
        Using r As New Repondeur()
            f.btnModifierDEP.PerformClick()
            f.btnSupprimerDEP.PerformClick()
            ' Both buttons on the invoiced row produce only these three messages, in this order,
            ' and nothing opens the edit dialog.
            Assert.Equal({ml_string(1307, ""), ml_string(164, ""), ml_string(1308, "")}, r.Messages)
        End Using
        Cliquer(f.DataGridViewDEP, 1)
        Dim vu As String = Nothing
        Using r = New Repondeur().Sur("Frm_DEPAjoutModif", Sub(d)
            With CType(d, Frm_DEPAjoutModif)
                vu = .Txt_Feuille1.Text
                ' Changing the quantity to 4 recomputes Clous as 4 × 2.5 = 10 cost and 4 × 4 = 16
                ' selling, while Bardeaux keeps its 30 and 45.
                .Txt_Feuille6.Text = "4"
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnModifierDEP.PerformClick()
        End Using
        Assert.Equal("Clous", vu)
        Assert.Equal({"Bardeaux|30|45", "Clous|10|16"}, TableDe("SELECT depDescription, depMontant, depVendant FROM Depenses ORDER BY depNoSeq"))
        ' With Bardeaux invoiced, the invoiced expense amount is its 45 selling value, and Clous's
        ' 16 is still to invoice.
        Assert.Equal(Argent(45, 16), Montants(f.Lbl_FactureDEP, f.Lbl_AFacturerDEP))

        ' Revenues: modify the second, delete the first.
        Cliquer(f.DataGridViewREV, 1)
        Using r = New Repondeur().Sur("Frm_REVAjoutModif", Sub(d)
            With CType(d, Frm_REVAjoutModif)
                .Txt_Feuille3.Text = "300"
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnModifierREV.PerformClick()
        End Using
        Cliquer(f.DataGridViewREV, 0)
        Using r As New Repondeur()
            f.btnSupprimerREV.PerformClick()
        End Using
        Assert.Equal({"Solde|300"}, TableDe("SELECT revDescription, revMontant FROM Revenus"))
        Assert.Equal(FormatCurrency(300, 2), f.Lbl_TotalREV.Text)

        ' Opened again, the expenses tab shows its grid as formatted when the project was read.
        f.Close()
        f = Projets()
        f.TabControl1.SelectedTab = f.TabDepenses
        ' DoEvents lets the form process pending messages from the tab change before the column
        ' headers are read.
        Application.DoEvents()
        Assert.Equal({ml_string(468, ""), ml_string(1280, ""), ml_string(43, ""), ml_string(635, ""), ml_string(868, ""), ml_string(914, "")}, f.DataGridViewDEP.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
    End Sub

    ''' <summary>The rows of a query, each as its values joined by "|" (numbers without trailing zeros).</summary>
    Private Shared Function TableDe(sReq As String) As String()
        Dim t As New DataTable
        FillDataGrid(t, sReq)
        ' Decimals print with at most four decimals and no trailing zeros, in invariant culture,
        ' so 30.00 gives 30 and 250.50 gives 250.5. Other values use ToString, which turns DBNull
        ' into an empty string.
        Return t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.####", Globalization.CultureInfo.InvariantCulture), v.ToString())))).ToArray()
    End Function

    ''' <summary>Each row of the time grid: first cell, employee and duration, "*" marking a subtotal.</summary>
    Private Shared Function LignesTemps(f As Frm_Projets) As String()
        ' Cells 0, 3 and 6 hold the first column, the employee and the duration. Group header rows
        ' have all three empty and come out as "||".
        Return f.IGrid1.Rows.Cast(Of TenTec.Windows.iGridLib.iGRow).Select(Function(r) If(iGSubtotalManager.IsSubtotal(r), "*", "") & Convert.ToString(r.Cells(0).Value) & "|" & Convert.ToString(r.Cells(3).Value) & "|" & Convert.ToString(r.Cells(6).Value)).ToArray()
    End Function

    <Fact>
    Public Sub LeTempsDuProjetSeGroupeAvecSesSousTotauxEtSeFiltreParEmployeActiviteEtPeriode()
        Dim f = Projets()
        Dim projet = AjouterProjet(f, "Toit neuf")
        ' Two lines for the first employee, on activities 0 and 1. The employee inserted next gets
        ' the third line, on activity 0 and in a later month than the others.
        SaisirTemps(projet, "0, '2024-03-04 08:00', '2024-03-04 10:30', 2.5, 1, 50, 125, 0", "1, '2024-03-05 08:00', '2024-03-05 12:00', 4, 1, 80, 200, 0")
        ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('8', 'Luc', 'Gauthier')")
        SaisirTemps(projet, "0, '2024-04-01 08:00', '2024-04-01 09:00', 1, 1, 20, 60, 0")
        Cliquer(f.DataGridView1, 0)
        f.TabControl1.SelectedTab = f.TabPage3
        Choisir(f.Cmb_GroupMDO, 0)
        ' Grouped by activity, a subtotal below each group and the total below all.
        Assert.Equal({"||", "Coupe|Ana Roy|4", "*||" & Format(4, "n2"), "||", "Pose|Ana Roy|2.5", "Pose|Luc Gauthier|1", "*||" & Format(3.5, "n2"), "*||" & Format(7.5, "n2")}, LignesTemps(f))

        ' Grouped by employee, as the combo offers; the report groups the same way.
        Choisir(f.Cmb_GroupMDO, 2)
        Assert.Equal("employe", gs5RappProjetGroupePar)
        ' Header rows are dropped and only the employee column is kept. The first employee's two
        ' lines come before that group's subtotal, whose employee cell is empty.
        Assert.Equal({"Ana Roy", "Ana Roy", "", "Luc Gauthier", ""}, LignesTemps(f).Where(Function(l) l <> "||").Select(Function(l) l.Split("|"c)(1)).Take(5))

        ' The filter of the print tab (labour ticked to print): both employees, the activity Pose only, March only.
        f.TabControl1.SelectedTab = f.TabPage6
        Cocher(f.Chk_PrintMDO)
        ' In the filter dialog, every employee row is selected, the second activity is unticked
        ' and the period is set to the first month. This leaves the first employee's single Pose
        ' line of 2.5 h.
        Using r = New Repondeur().Sur("Frm_CompilTemps", Sub(d)
            With CType(d, Frm_CompilTemps)
                .DataGridView1.SelectAll()
                .ChkBoxActivite2.Checked = False
                .DTPickPer1.Value = #3/1/2024#
                .DTPickPer2.Value = #3/31/2024#
                .btnOK.PerformClick()
            End With
        End Sub)
            f.btnDetailTemps.PerformClick()
        End Using
        ' Subtotals and headers are removed so only detail lines are compared.
        Assert.Equal({"Pose|Ana Roy|2.5"}, LignesTemps(f).Where(Function(l) Not l.StartsWith("*") AndAlso l <> "||"))
        Assert.Contains("Pose", f.lblCritActivite.Text)
        ' The period caption contains the period end in short date format.
        Assert.Contains(Format(#3/31/2024#, "d"), f.lblCritPeriode.Text)

        ' Cancelling the filter shows every line again.
        f.Button1.PerformClick()
        ' Button1 of the project form clears the filter, bringing back all three lines, and the
        ' employee caption returns to its default text.
        Assert.Equal(3, LignesTemps(f).Count(Function(l) Not l.StartsWith("*") AndAlso l <> "||"))
        Assert.Equal(ml_string(720, ""), f.lblCritEmpl.Text)

        ' With no activity ticked, every activity shows, as the caption says.
        Using r = New Repondeur().Sur("Frm_CompilTemps", Sub(d)
            With CType(d, Frm_CompilTemps)
                .DataGridView1.SelectAll()
                ' Deselecting every activity and taking the whole year still shows all three
                ' lines. The activity caption then reads as the two strings joined.
                .btnDeselTout.PerformClick()
                .DTPickPer1.Value = #1/1/2024#
                .DTPickPer2.Value = #12/31/2024#
                .btnOK.PerformClick()
            End With
        End Sub)
            f.btnDetailTemps.PerformClick()
        End Using
        Assert.Equal(3, LignesTemps(f).Count(Function(l) Not l.StartsWith("*") AndAlso l <> "||"))
        Assert.Equal(ml_string(581, "") & ml_string(574, ""), f.lblCritActivite.Text)
    End Sub

    ''' <summary>
    ''' The platform's default program, as it is found (xdg-open on the PATH): this one, first on the
    ''' PATH until the test puts it back, writes what it is asked to open into the file returned.
    ''' </summary>
    Private Function ProgrammeParDefaut() As String
        ' The script appends its first argument, one per line, to ouverts.txt in the test folder.
        Dim ouverts = IO.Path.Combine(db.Dossier, "ouverts.txt")
        IO.File.WriteAllText(IO.Path.Combine(db.Dossier, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & ouverts & "'" & vbLf)
        ' chmod makes the script executable; Process.Start would not run it otherwise. WaitForExit
        ' ensures the mode is set before anything launches it.
        Process.Start("chmod", "+x " & IO.Path.Combine(db.Dossier, "xdg-open")).WaitForExit()
        ' Putting the test folder first on PATH makes this script the xdg-open that gets found.
        ' The log is emptied so only later openings appear in it.
        Environment.SetEnvironmentVariable("PATH", db.Dossier & ":" & Environment.GetEnvironmentVariable("PATH"))
        IO.File.WriteAllText(ouverts, "")
        Return ouverts
    End Function

    Private Shared Function Ouverts(fichier As String) As String()
        ' Openings run in another process, so the log is polled every 50 ms for up to ten seconds.
        ' On timeout the lines read are returned anyway, possibly none, and the assertion fails
        ' instead of waiting forever.
        Dim fin = Date.Now.AddSeconds(10)
        While IO.File.ReadAllText(fichier) = "" AndAlso Date.Now < fin
            Threading.Thread.Sleep(50)
        End While
        Return IO.File.ReadAllLines(fichier)
    End Function

    <Fact>
    Public Sub PhotosDocumentsEtAdresseSOuvrentAvecLeProgrammeParDefaut()
        ' The previous PATH is restored in Finally even when an assertion fails, so later tests do
        ' not pick up the script.
        Dim chemin = Environment.GetEnvironmentVariable("PATH")
        Try
            OuvrirAvecLeProgrammeParDefaut(ProgrammeParDefaut())
        Finally
            Environment.SetEnvironmentVariable("PATH", chemin)
        End Try
    End Sub

    Private Sub OuvrirAvecLeProgrammeParDefaut(journal As String)
        Dim photo = IO.Path.Combine(db.Dossier, "toit.png"), devis = IO.Path.Combine(db.Dossier, "devis.pdf")
        ' A small image file is written so the image dialog has a real file to load as its
        ' preview.
        Using b As New Bitmap(4, 4) : b.Save(photo) : End Using
        IO.File.WriteAllText(devis, "%PDF")
        Dim f = Projets()
        AjouterProjet(f, "Toit neuf")

        f.TabControl1.SelectedTab = f.TabPage4
        Dim apercu As Image = Nothing
        Using r = New Repondeur().Sur("Frm_ImagesAjoutModif", Sub(d)
            With CType(d, Frm_ImagesAjoutModif)
                .Txt_Feuille1.Text = "Avant"
                .Txt_Feuille2.Text = photo
                ' The preview is read after the path is typed, to prove the dialog loads the image
                ' from the path.
                apercu = .PictureBox4.Image
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnAjouterImage.PerformClick()
        End Using
        Assert.NotNull(apercu)
        Cliquer(f.DataGridViewImages, 0)
        f.btnOpenFileImage.PerformClick()
        Assert.Equal({photo}, Ouverts(journal))

        f.TabControl1.SelectedTab = f.TabPage5
        Using r = New Repondeur().Sur("Frm_DocumentsAjoutModif", Sub(d)
            With CType(d, Frm_DocumentsAjoutModif)
                .Txt_Feuille1.Text = "Devis"
                .Txt_Feuille2.Text = devis
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnAjouterDocuments.PerformClick()
        End Using
        Cliquer(f.DataGridViewDocuments, 0)
        ' The log is emptied so this assertion sees only the document's path and not the photo
        ' opened before.
        IO.File.WriteAllText(journal, "")
        f.btnOpenFileDoc.PerformClick()
        Assert.Equal({devis}, Ouverts(journal))
        ' The image row stores its title and the full path typed in the dialog.
        Assert.Equal({"Avant|" & photo}, TableDe("SELECT ppTitre, ppChemin FROM PhotosProjets"))

        ' A file that is gone is not handed on: the user is told.
        IO.File.Delete(devis)
        Using r As New Repondeur()
            f.btnOpenFileDoc.PerformClick()
            Assert.Equal({ml_string(718, "")}, r.Messages)
        End Using

        ' The client's address on a map.
        f.TabControl1.SelectedTab = f.TabPage2
        IO.File.WriteAllText(journal, "")
        ' The map query is built from the client's address and city, joined with commas, spaces
        ' turned into plus signs and a trailing empty part.
        f.Button3.PerformClick()
        Assert.Equal({"http://maps.google.com/maps?q=12+rue+Haute,+Laval,+"}, Ouverts(journal))
    End Sub

    <Fact>
    Public Sub UnProjetFermeSeSupprimeDefinitivementAvecToutCeQuiLuiEstLie()
        Dim f = Projets()
        Dim garde = AjouterProjet(f, "Garde")
        Dim projet = AjouterProjet(f, "Toit neuf")
        ' Each entry is "table|project column". Every linked table gets one row for the kept
        ' project and one for the project to delete.
        Dim lies = {"EnregTemps|etNoProjets", "Revenus|revNoProjet", "Depenses|depNoProjet", "DocumentsProjets|dpNoProjet", "PhotosProjets|ppNoProjet", "PiecesProjets|pipNoProjet"}
        For Each t In lies
            For Each p In {garde, projet}
                ExecuteQuery("INSERT INTO " & t.Split("|"c)(0) & " (" & t.Split("|"c)(1) & ") VALUES (" & p & ")")
            Next
        Next
        ' Only a closed project offers the permanent delete; both questions are answered yes.
        Assert.False(f.btnSupprimerDef.Visible)
        Using r As New Repondeur()
            f.btnSupprimer.PerformClick()
        End Using
        Cocher(f.ChkBox_ProjetsFermes)
        Cliquer(f.DataGridView1, f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells(3).Value) = projet).Index)
        Using r As New Repondeur()
            f.btnSupprimerDef.PerformClick()
            ' Two questions are asked, both answered by the Repondeur, before the project and its
            ' rows go.
            Assert.Equal(2, r.Messages.Count)
        End Using
        Assert.Equal({garde.ToString}, TableDe("SELECT pjNoSeq FROM Projets"))
        For Each t In lies
            ' Every linked table keeps only the Garde project's row, so the delete reaches each of
            ' the six tables by project key and no further.
            Assert.Equal({garde.ToString}, TableDe("SELECT " & t.Split("|"c)(1) & " FROM " & t.Split("|"c)(0)))
        Next
    End Sub

    ''' <summary>The first line of a report text that holds the amounts given, in that order.</summary>
    Private Shared Function LigneAvec(texte As String, debut As String, ParamArray montants As Double()) As String
        ' The pattern anchors at the start of the trimmed line, allows any text after debut, then
        ' requires the amounts as FormatCurrency writes them, separated only by whitespace. Hence
        ' the amounts must follow one another in the given order.
        Dim motif = "^" & Regex.Escape(debut) & ".*" & String.Join("\s+", montants.Select(Function(m) Regex.Escape(FormatCurrency(m, 2))))
        ' Splitting on both CR and LF while dropping empty entries handles CRLF and LF texts
        ' alike. Nothing is returned when no line matches.
        Return texte.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(l) Regex.IsMatch(l.Trim(), motif))
    End Function

    ''' <summary>A project with time, expenses and a part, its print options all ticked.</summary>
    Private Function ProjetARapporter() As Frm_Projets
        Dim f = Projets()
        Dim projet = AjouterProjet(f, "Toit neuf")
        ' Activity 0 for 2.5 h at factor 1 costing 50 with 125 billable; activity 1 for 4 h at
        ' factor 1.5 costing 80 with 200 billable; neither is invoiced.
        SaisirTemps(projet, "0, '2024-03-04 08:00', '2024-03-04 10:30', 2.5, 1, 50, 125, 0", "1, '2024-03-05 08:00', '2024-03-05 12:00', 4, 1.5, 80, 200, 0")
        f.TabControl1.SelectedTab = f.TabDepenses
        AjouterDepense(f, "Bardeaux", "3", "10", "15")
        AjouterDepense(f, "Clous", "2", "2.5", "4")
        AjouterRevenu(f, "Acompte", "500")
        ExecuteQuery("INSERT INTO Pieces (piNumero, piDescription) VALUES ('P-1', 'Solive')")
        ' Five delivered and one returned leaves 4 parts: 4 × 7 = 28 cost and 4 × 12 = 48 selling.
        ExecuteQuery("INSERT INTO PiecesProjets (pipNoProjet, pipNoPieces, pipQteLivree, pipQteRetournee, pipCoutUn, pipVendantUn) VALUES (" & projet & ", (SELECT MAX(piNoSeq) FROM Pieces), 5, 1, 7, 12)")
        Cliquer(f.DataGridView1, 0)
        f.TabControl1.SelectedTab = f.TabPage6
        ' Cocher only clicks unticked boxes, so every print option ends up ticked whatever state
        ' the form kept.
        For Each c In {f.Chk_PrintMDO, f.Chk_PrintDEP, f.Chk_PrintPIECES, f.chkAffDetailMDO, f.chkAffDetailDEP, f.chkAffDetailPIECES, f.chkAffCoutMDO, f.chkAffCoutDEP, f.chkAffCoutPIECES}
            Cocher(c)
        Next
        Return f
    End Function

    ''' <summary>What the print button wrote (the XtraReports stand-in prints to a text file).</summary>
    Private Shared Function Imprimer(bouton As Button, rapport As String) As String
        Dim fichier = IO.Path.Combine(IO.Path.GetTempPath(), "SelsaTor-" & rapport & ".txt")
        ' Any old file is deleted first, so the read below only sees what this click wrote. If
        ' nothing is written, ReadAllText throws instead of returning stale text.
        IO.File.Delete(fichier)
        bouton.PerformClick()
        Return IO.File.ReadAllText(fichier)
    End Function

    <Fact>
    Public Sub LeRapportDuProjetTotaliseLaMainDOeuvreLesDepensesEtLesPieces()
        Dim f = ProjetARapporter()
        Choisir(f.ComboBox1, 0)
        Dim texte = Imprimer(f.btnPrint, "XR_CompilTempsProjets")
        ' Each activity, then expenses and parts, with the sums of their rows.
        Assert.NotNull(LigneAvec(texte, "Sous-total", 80, 200, 0))
        Assert.NotNull(LigneAvec(texte, "Sous-total", 50, 125, 0))
        Assert.NotNull(LigneAvec(texte, "Sous-total", 35, 53, 0))
        Assert.NotNull(LigneAvec(texte, "Total", 28, 48, 0))
        Assert.Contains("Temps total avec facteur : 8.50", texte)
        ' Cost, invoiced, to invoice and profit.
        Assert.NotNull(LigneAvec(texte, "Main-d'oeuvre", 130, 0, 325, 195))
        Assert.NotNull(LigneAvec(texte, "Grand total", 193, 0, 426, 233))

        ' The preview, grouped by employee.
        Choisir(f.ComboBox1, 2)
        f.btnShow.PerformClick()
        ' The preview opens as a form titled with the report name; the last such form is the one
        ' just shown. Its first control holds the rendered text.
        Dim apercu = Application.OpenForms.Cast(Of Form).Last(Function(x) x.Text = "XR_CompilTempsProjets")
        texte = apercu.Controls(0).Text
        apercu.Close()
        ' Grouped by employee, a line holds only the employee name after one leading space. The
        ' single employee's subtotal is 130 cost and 325 billable.
        Assert.Matches("(?m)^ Ana Roy\r?$", texte)
        Assert.NotNull(LigneAvec(texte, "Sous-total", 130, 325, 0))
    End Sub

    <Fact>
    Public Sub LeRapportDesRevenusEtDepensesListeLesLignesDuProjetEtLeursTotaux()
        Dim f = ProjetARapporter()
        AjouterRevenu(f, "Solde", "250.5")
        ' The second revenue brings the revenue total to 500 + 250.5 = 750.5. The total line
        ' starts with the form's own caption for that total.
        Dim texte = Imprimer(f.btnPrintRevDep, "XR_CompilTempsProjets")
        Assert.NotNull(LigneAvec(texte, "Sous-total", 35, 53, 0))
        Assert.NotNull(LigneAvec(texte, Format(Date.Today, "d") & "  Acompte", 500))
        Assert.NotNull(LigneAvec(texte, Format(Date.Today, "d") & "  Solde", 250.5))
        Assert.NotNull(LigneAvec(texte, f.Lbl_AffTotalREV.Text, 750.5))
        ' This report lists revenues and expenses only, without the labour section.
        Assert.DoesNotContain("Main-d'oeuvre", texte)
        ' The preview likewise.
        f.btnShowRevDep.PerformClick()
        Dim apercu = Application.OpenForms.Cast(Of Form).Last(Function(x) x.Text = "XR_CompilTempsProjets")
        Assert.NotNull(LigneAvec(apercu.Controls(0).Text, f.Lbl_AffTotalREV.Text, 750.5))
        apercu.Close()
    End Sub

    <Fact>
    Public Sub UnProjetATauxFixeSeFactureAuxMontantsConvenus()
        ' The two tax rates are reloaded into memory so the invoice stores 5 and 9.5.
        ExecuteQuery("UPDATE ReglesCompil SET rcTaxe1 = 5, rcTaxe2 = 9.5")
        ChargerReglesCompil()
        Dim f = Projets()
        Dim projet = AjouterProjet(f, "Toit neuf")
        SaisirTemps(projet, "0, '2024-03-04 08:00', '2024-03-04 10:30', 2.5, 1, 50, 125, 0")
        ' Made fixed-rate: labour 5000, parts 200, expenses 300.
        Using r = New Repondeur().Sur("Frm_ProjetsAjoutModif", Sub(d)
            With CType(d, Frm_ProjetsAjoutModif)
                ' ChkBox7 makes the project fixed-rate. The three boxes hold the agreed labour,
                ' parts and expenses amounts, in that order.
                .ChkBox7.Checked = True
                .Txt_Feuille8.Text = "5000"
                .Txt_Feuille9.Text = "200"
                .Txt_Feuille10.Text = "300"
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnModifier.PerformClick()
        End Using
        ' A fixed-rate project offers invoice generation instead of access to billing. The amounts
        ' to invoice become the agreed ones rather than the time lines.
        Assert.True(f.btnGenererFacture.Visible)
        Assert.False(f.btnAccesFacturation.Visible)
        Assert.Equal(Argent(5000, 300, 200), Montants(f.Lbl_AFacturerMDO, f.Lbl_AFacturerDEP, f.Lbl_AFacturerPIECES))

        Dim proposes As String() = Nothing
        Using r = New Repondeur().Sur("Frm_FactureTauxFixeAjoutModif", Sub(d)
            With CType(d, Frm_FactureTauxFixeAjoutModif)
                ' The invoice dialog proposes labour, parts and expenses as agreed. The test keeps
                ' the number 1001 and bills only 2000 of the labour.
                proposes = {.Txt_Feuille6.Text, .Txt_Feuille7.Text, .Txt_Feuille8.Text}
                .Txt_Feuille1.Text = "1001"
                .Txt_Feuille6.Text = "2000"
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnGenererFacture.PerformClick()
        End Using
        Assert.Equal(Argent(5000, 200, 300), proposes)
        Assert.Equal({"1001|1|" & projet & "|Alpha|2000|200|300|5|9.5"}, TableDe("SELECT faNumero, faFactureATauxFixe, faNoProjet, faClNom, faVendantTemps, faVendantPiecesProjets, faVendantDepenses, faTaxe1, faTaxe2 FROM Factures"))
        ' What the invoice bills is billed, the rest of the agreed amounts is still to bill.
        Assert.Equal(Argent(2000, 300, 200), Montants(f.Lbl_FactureMDO, f.Lbl_FactureDEP, f.Lbl_FacturePIECES))
        Assert.Equal(Argent(3000, 0, 0, 3000), Montants(f.Lbl_AFacturerMDO, f.Lbl_AFacturerDEP, f.Lbl_AFacturerPIECES, f.Lbl_GrandTotalAFacturer))
        ' Labour profit is the agreed 5000 minus the 50 cost of its one time line. The grand total
        ' is 5000+200+300 minus the same 50.
        Assert.Equal(Argent(5000 - 50, 5500 - 50), Montants(f.Lbl_ProfitMDO, f.Lbl_GrandTotalProfit))
    End Sub

    <Fact>
    Public Sub LesPiecesDuProjetSeChoisissentSeModifientEtSImportentDExcel()
        ExecuteQuery("INSERT INTO UniteMesure (umNomUnite) VALUES ('pc')")
        ExecuteQuery("INSERT INTO Pieces (piNumero, piDescription, piCout, piVendant, piNoUniteMesure) VALUES ('P-1', 'Solive', 7, 12, 1)")
        ExecuteQuery("INSERT INTO Pieces (piNumero, piDescription, piCout, piVendant, piNoUniteMesure) VALUES ('P-2', 'Planche', 3, 5, 1)")
        Dim f = Projets()
        Dim projet = AjouterProjet(f, "Toit neuf")
        f.TabControl1.SelectedTab = f.tpPieces
        ' The part picked in the parts list, 10 delivered and 2 returned, at the part's own prices.
        Dim finale As String = Nothing
        Using r = New Repondeur().Sur("Frm_PiecesProjetsAjoutModif", Sub(d)
            With CType(d, Frm_PiecesProjetsAjoutModif)
                Using p = New Repondeur().Sur("Frm_Pieces", Sub(l)
                    With CType(l, Frm_Pieces)
                        ' Cell 2 of the parts list holds the part number. P-2 brings its own
                        ' prices, 3 cost and 5 selling.
                        Cliquer(.DataGridView1, .DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(2).Value) = "P-2").Index)
                        .btnOK.PerformClick()
                    End With
                End Sub)
                    .Button1.PerformClick()
                End Using
                .Txt_Feuille2.Text = "10"
                .Txt_Feuille4.Text = "2"
                ' The final quantity is delivered minus returned, 10 − 2 = 8, read before Button3
                ' and Button4 run.
                finale = .Txt_QteFinale.Text
                .Button3.PerformClick()
                .Button4.PerformClick()
                .btnEnregistrer.PerformClick()
            End With
        End Sub)
            f.btnAjouterPiecesProjets.PerformClick()
        End Using
        Assert.Equal(Format(8, "n2"), finale)
        Assert.Equal({"P-2|10|2|3|5"}, TableDe("SELECT piNumero, pipQteLivree, pipQteRetournee, pipCoutUn, pipVendantUn FROM PiecesProjets JOIN Pieces ON pipNoPieces = piNoSeq"))
        ' Eight parts give 8 × 3 = 24 cost and 8 × 5 = 40 to invoice.
        Assert.Equal(Argent(24, 40), Montants(f.Lbl_CoutPIECES, f.Lbl_AFacturerPIECES))

        ' Nothing returned after all.
        Cliquer(f.dgvPiecesProjets, 0)
        Using r = New Repondeur().Sur("Frm_PiecesProjetsAjoutModif", Sub(d)
            CType(d, Frm_PiecesProjetsAjoutModif).Txt_Feuille4.Text = "0"
            CType(d, Frm_PiecesProjetsAjoutModif).btnEnregistrer.PerformClick()
        End Sub)
            f.btnModifierPiecesProjets.PerformClick()
        End Using
        ' With nothing returned all 10 parts count: 10 × 3 = 30 and 10 × 5 = 50.
        Assert.Equal(Argent(30, 50), Montants(f.Lbl_CoutPIECES, f.Lbl_AFacturerPIECES))

        ' Two more lines from a sheet: number and quantity delivered, prices from the parts.
        Dim fichier = IO.Path.Combine(db.Dossier, "pieces.xlsx")
        ' The sheet holds a header row of number and delivered quantity, then P-1 with 4 and P-2
        ' with 1.
        ExcelTests.EcrireXlsx(fichier, "Livraison", {"Numero", "Livree"}, {"P-1", 4}, {"P-2", 1})
        ' The default instance is taken before opening, so both handlers reach the same form the
        ' project window shows.
        Dim ie = SelsaTor.My.MyProject.Forms.Frm_ImportExcel
        Using r As New Repondeur()
            ' The first handler sets the file dialog's file name to the sheet and answers OK.
            r.Sur("", Sub(d)
                ie.OpenFileDialog1.FileName = fichier
                d.DialogResult = DialogResult.OK
            End Sub)
            ' The import steps are queued with BeginInvoke, so they run after the handler returns
            ' and the import form is running its own loop. Grid rows 1 and 4 receive the sheet's
            ' column names before Button1 and Button2 run, then the form closes.
            r.Sur("Frm_ImportExcel", Sub(d) d.BeginInvoke(New Action(Sub()
                                                                          ie.btnSelImage2.PerformClick()
                                                                          ie.DataGridView1.Rows(1).Cells(1).Value = "Livree"
                                                                          ie.DataGridView1.Rows(4).Cells(1).Value = "Numero"
                                                                          ie.Button1.PerformClick()
                                                                          ie.Button2.PerformClick()
                                                                          d.Close()
                                                                      End Sub)))
            f.Button4.PerformClick()
        End Using
        ' The imported lines take cost and selling prices from the Pieces table: 7/12 for P-1 and
        ' 3/5 for P-2. They follow the edited line in key order.
        Assert.Equal({"P-2|10|3|5", "P-1|4|7|12", "P-2|1|3|5"}, TableDe("SELECT piNumero, pipQteLivree, pipCoutUn, pipVendantUn FROM PiecesProjets JOIN Pieces ON pipNoPieces = piNoSeq WHERE pipNoProjet = " & projet & " ORDER BY pipNoSeq"))
        Assert.Equal(3, f.dgvPiecesProjets.Rows.Count)
    End Sub

    <Fact>
    Public Sub LaFacturationSOuvreDepuisUnProjetFactureALaLigne()
        Dim f = Projets()
        Dim projet = AjouterProjet(f, "Toit neuf")
        ' An invoice already tied to the project makes it a project invoiced by line. Generation
        ' stays hidden, and the billing window opens listing invoice 1400.
        ExecuteQuery("INSERT INTO Factures (faNumero, faDate, faEtat, faNoClient, faNoProjet, faClNom, faVendantTemps) VALUES (1400, '2024-06-30', 0, 1, " & projet & ", 'Alpha', 250)")
        Assert.False(f.btnGenererFacture.Visible)
        f.btnAccesFacturation.PerformClick()
        Dim facturation = Application.OpenForms.OfType(Of Frm_Facturation).Single()
        Assert.True(facturation.Visible)
        Assert.Contains("1400", facturation.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value)))
    End Sub

End Class
