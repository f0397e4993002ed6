' Builds the invoice report for the invoice whose sequence number is NoSeqEnCours, then prints it
' or shows a preview. LanceImpression first reads two flags from the invoice. It builds SQL for
' labour, expenses, parts and adjustments, in detailed, summary and grouped forms, and fills one
' DataTable per query. It binds each table to its report section and hides the sections that are
' empty or not wanted. Last, it fills the company and client header labels. The checkbox and combo
' handlers save the user's display choices into global settings, while LanceImpression reads the
' controls themselves, and btnPrint starts printing without a preview.
Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ShowPreview selects the preview window when True and the print dialog when False. Every
    ''' query is keyed on NoSeqEnCours, not on the selected grid row, so the selection only decides
    ''' whether printing proceeds.
    ''' </summary>
    Public Sub LanceImpression(ByVal ShowPreview As Boolean)

        ' With no selected row, the method returns before anything is queried and before the
        ' cursor changes.
        If DataGridView1.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim sRefClient As String = ""
        Dim sRefInterne As String = ""
        Dim sSQL_MDO_TempsPasse As String = ""
        Dim sSQL_MDO_TempsPasse_Sommaire As String = ""
        Dim sSQL_DEP As String = ""
        Dim sSql_AJU As String = ""
        Dim sSQL_PIECES As String = ""
        Dim sSQL As String
        Dim sWhere As String = ""
        Dim sSQL_DEP_Sommaire As String = ""
        Dim sSQL_PIECES_Sommaire As String = ""
        Dim sSQL_AJU_Sommaire As String = ""
        Dim iAffDetailMDO As Integer
        Dim sSQL_MDOAVecGroupe As String = ""
        Dim iModeInsertionTimeSheet As Integer
        Dim leGroupeMDO As DevExpress.XtraReports.UI.GroupField = New DevExpress.XtraReports.UI.GroupField()
        Dim leGroupeMDOSansGroupe As DevExpress.XtraReports.UI.GroupField = New DevExpress.XtraReports.UI.GroupField()
        Dim rptFacture As XR_Facture = New XR_Facture()
        Dim DBReader As OleDb.OleDbDataReader = Nothing
        Dim dt_MDOFacture As System.Data.DataTable
        Dim dt_MDOSommaire As System.Data.DataTable
        Dim dt_DEPFacture As System.Data.DataTable
        Dim dt_DEPSommaire As System.Data.DataTable
        Dim dt_PieceFacture As System.Data.DataTable
        Dim dt_PieceSommaire As System.Data.DataTable
        Dim dt_AjusFacture As System.Data.DataTable
        Dim dt_AjuSommaire As System.Data.DataTable
        Dim dt_MDOAvecGoupe As System.Data.DataTable
        Dim sTariffField As String
        Dim sAmountField As String
        Dim icalcTauxFactAPartirDe As Integer = 0
        Dim iGroupeMDO As Integer = 0

        ' Maps the combo position to a labour grouping mode: 0 activity, 1 day, 2 employee, 3
        ' none. Any other index, such as -1 when nothing is selected, falls back to mode 0.
        If cmbGroupeMDO.SelectedIndex = 0 Then
            iGroupeMDO = 0
        ElseIf cmbGroupeMDO.SelectedIndex = 1 Then
            iGroupeMDO = 1
        ElseIf cmbGroupeMDO.SelectedIndex = 2 Then
            iGroupeMDO = 2
        ElseIf cmbGroupeMDO.SelectedIndex = 3 Then
            iGroupeMDO = 3
        Else
            iGroupeMDO = 0
        End If

        ' The first column picks which rate and amount columns the labour queries use. The second
        ' becomes iAffDetailMDO, which picks whether summaries are computed from the detail lines
        ' (0) or taken from totals stored on the invoice (1). Read's result is not checked, so the
        ' invoice row must exist.
        LectureFBReader(FBReader, "SELECT faModeInsertionTauxFacturation, FAFACTUREATAUXFIXE FROM Factures WHERE faNoSeq = " + NoSeqEnCours.ToString, Nothing)
        FBReader.Read()

        iModeInsertionTimeSheet = FBReader.GetValue(0)
        iAffDetailMDO = FBReader.GetValue(1)

        FBReader.Close()

        ' Mode 2 bills at the employee-based rate. Mode 1 and every other value use the standard
        ' billing rate. In each case the amount is aliased MontantFacture, so the report bindings
        ' stay the same.
        If iModeInsertionTimeSheet = 1 Then
            sTariffField = "TauxHoraireFacturation"
            sAmountField = "MontantFacture"
        ElseIf iModeInsertionTimeSheet = 2 Then
            sTariffField = "TauxSelonTauxEmpl"
            sAmountField = "MontantFactureSelonTauxEmpl"
        Else
            sTariffField = "TauxHoraireFacturation"
            sAmountField = "MontantFacture"
        End If

        ' Groups on the raw etDebut but displays it cast to a date. Two entries on the same day at
        ' different times therefore stay as two rows with the same printed date.
        sSQL_MDO_TempsPasse = "SELECT DescrProjETActivite, CAST(etDebut AS DATE) AS etDebut, " & sTariffField & ", SUM(etDureeDix) AS etDureeDix, SUM(" & sAmountField & ") AS MontantFacture" _
                   & "   FROM V_COMPILTEMPSPROJETS" _
                   & " WHERE  etNoFacture = " + NoSeqEnCours.ToString _
                   & " GROUP BY DescrProjETActivite, etDebut, " & sTariffField _
                   & " ORDER BY etDebut"

        ' Expense lines of the invoice, ordered by date and then by description.
        sSQL_DEP = "SELECT depDate, depQte, depVendant, depVendantUn, depReference, depDescription" _
                   & " FROM Depenses" _
                   & " WHERE depNoFacture = " + NoSeqEnCours.ToString _
                   & " ORDER BY depDate,depDescription"

        ' Quantity is net of returns. Example: 10 delivered, 2 returned, unit price 5 gives
        ' QteFinale 8 and VendantTotal 40. The || operator joins part number and description into
        ' one text column.
        sSQL_PIECES = "SELECT pipDateLivraison, (pipQteLivree - pipQteRetournee) AS QteFinale, ((pipQteLivree - pipQteRetournee) * pipVendantUn) AS VendantTotal, pipVendantUn, pipRefClient, piNumero || ' - ' || piDescription AS PieceAuLong" _
                   & " FROM V_PIECESPROJETS" _
                   & " WHERE pipNoFacture = " + NoSeqEnCours.ToString _
                   & " ORDER BY piNumero"

        sSql_AJU = "SELECT ajMontant, ajQte, ajMontantTotal, ajDescription " _
                   & " FROM AjustementsFacture" _
                   & " WHERE ajNoFacture = " + NoSeqEnCours.ToString _
                   & " ORDER BY ajDescription"

        ' Computed-summary mode. Each summary is a single aggregate row, and the CASE wrappers
        ' turn the NULL that aggregates give over zero rows into 0. The rate shown is an average,
        ' so lines billed at 80 and 100 show 90.
        If iAffDetailMDO = 0 Then

            ' The average rate is aliased TauxHoraireFacturation whichever rate column was chosen,
            ' so the summary band binds to one name.
            sSQL_MDO_TempsPasse_Sommaire = "SELECT (CASE WHEN AVG(" & sTariffField & ") IS NULL THEN 0 ELSE AVG(" & sTariffField & ") END) AS TauxHoraireFacturation, (CASE WHEN SUM(etDureeDix) IS NULL THEN 0 ELSE SUM(etDureeDix) END) AS etDureeDix,(CASE WHEN SUM(" & sAmountField & ") IS NULL THEN 0 ELSE SUM(" & sAmountField & ") END) AS MontantFacture" _
                    & "   FROM V_COMPILTEMPSPROJETS" _
                    & " WHERE  etNoFacture = " + NoSeqEnCours.ToString

            sSQL_DEP_Sommaire = "SELECT (CASE WHEN AVG(depVendantUn) IS NULL THEN 0 ELSE AVG(depVendantUn) END) AS depVendantUn,(CASE WHEN SUM(depQte) IS NULL THEN 0 ELSE SUM(depQte) END) AS depQte,(CASE WHEN SUM(depVendant) IS NULL THEN 0 ELSE SUM(depVendant) END) AS depVendant " _
                    & "  FROM Depenses " _
                    & "WHERE  depNoFacture = " + NoSeqEnCours.ToString + ""

            sSQL_PIECES_Sommaire = "SELECT (CASE WHEN AVG(pipVendantUn) IS NULL THEN 0 ELSE AVG(pipVendantUn) END) AS pipVendantUn,(CASE WHEN SUM(pipQteLivree - pipQteRetournee) IS NULL THEN 0 ELSE SUM(pipQteLivree - pipQteRetournee) END) AS QteFinale,(CASE WHEN SUM((pipQteLivree - pipQteRetournee) * pipVendantUn) IS NULL THEN 0 ELSE SUM((pipQteLivree - pipQteRetournee) * pipVendantUn) END) AS VendantTotal " _
                    & "  FROM V_PIECESPROJETS " _
                    & "WHERE  pipNoFacture = " + NoSeqEnCours.ToString + ""

            sSQL_AJU_Sommaire = "SELECT (CASE WHEN AVG(ajMontant) IS NULL THEN 0 ELSE AVG(ajMontant) END) AS ajMontant,(CASE WHEN SUM(ajQte) IS NULL THEN 0 ELSE SUM(ajQte) END) AS ajQte,(CASE WHEN SUM(ajMontantTotal) IS NULL THEN 0 ELSE SUM(ajMontantTotal) END) AS ajMontantTotal " _
                       & "  FROM AjustementsFacture " _
                       & "WHERE  ajNoFacture = " + NoSeqEnCours.ToString + ""


        ElseIf iAffDetailMDO = 1 Then
            ' Stored-total mode. The rate and quantity come back as empty strings and only the
            ' stored invoice total is shown. The adjustments summary below is still computed from
            ' the adjustment lines, as in mode 0.
            sSQL_MDO_TempsPasse_Sommaire = "SELECT '' AS TauxHoraireFacturation, '' AS etDureeDix,FAVENDANTTEMPS AS MontantFacture " _
                      & "  FROM Factures " _
                      & "WHERE  faNoSeq = " + NoSeqEnCours.ToString

            sSQL_DEP_Sommaire = "SELECT '' AS depVendantUn,'' AS depQte,faVendantDepenses AS depVendant " _
                    & "  FROM Factures " _
                    & "WHERE  faNoSeq = " + NoSeqEnCours.ToString + ""

            sSQL_PIECES_Sommaire = "SELECT '' AS pipVendantUn,'' AS QteFinale,faVendantPiecesProjets AS VendantTotal " _
                    & "  FROM Factures " _
                    & "WHERE  faNoSeq = " + NoSeqEnCours.ToString + ""

            sSQL_AJU_Sommaire = "SELECT (CASE WHEN AVG(ajMontant) IS NULL THEN 0 ELSE AVG(ajMontant) END) AS ajMontant,(CASE WHEN SUM(ajQte) IS NULL THEN 0 ELSE SUM(ajQte) END) AS ajQte,(CASE WHEN SUM(ajMontantTotal) IS NULL THEN 0 ELSE SUM(ajMontantTotal) END) AS ajMontantTotal " _
                       & "  FROM AjustementsFacture " _
                       & "WHERE  ajNoFacture = " + NoSeqEnCours.ToString + ""
        End If
        ' Each grouped labour query groups by project description plus a second key aliased
        ' Activite: the activity, the day (sDateJour), or employee number and name.
        ' gsChampsEtVendant is a global column expression summed as etVendant.
        If iGroupeMDO = 0 Then
            sSQL_MDOAVecGroupe = "SELECT pjDescription, SUM(etDureeDix) AS etDureeDix, SUM(" & sAmountField & ") AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, Activite " _
                & "  FROM V_COMPILTEMPSPROJETS " _
                & "WHERE etNoFacture = " + NoSeqEnCours.ToString _
                & " GROUP BY pjDescription, Activite" _
                & " ORDER BY Activite"
        ElseIf iGroupeMDO = 1 Then
            sSQL_MDOAVecGroupe = "SELECT pjDescription, SUM(etDureeDix) AS etDureeDix, SUM(" & sAmountField & ") AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, sDateJour AS Activite " _
                & "  FROM V_COMPILTEMPSPROJETS " _
                & "WHERE etNoFacture = " + NoSeqEnCours.ToString _
                & " GROUP BY pjDescription, sDateJour" _
                & " ORDER BY sDateJour"
        ElseIf iGroupeMDO = 2 Then
            sSQL_MDOAVecGroupe = "SELECT pjDescription, SUM(etDureeDix) AS etDureeDix, SUM(" & sAmountField & ") AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, " _
                & " (emNoEmpl || ' - ' || NomComplet) AS Activite " _
                & "  FROM V_COMPILTEMPSPROJETS " _
                & "WHERE etNoFacture = " + NoSeqEnCours.ToString _
                & " GROUP BY pjDescription, emNoEmpl, NomComplet" _
                & " ORDER BY emNoEmpl, NomComplet"
        Else
            ' Mode 3 filters on a fixed invoice number, not on NoSeqEnCours. When detail is shown
            ' in mode 3, the grouped section is hidden further down.
            sSQL_MDOAVecGroupe = "SELECT pjDescription, SUM(etDureeDix) AS etDureeDix, SUM(" & sAmountField & ") AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, " _
                & " (emNoEmpl || ' - ' || NomComplet) AS Activite " _
                & "  FROM V_COMPILTEMPSPROJETS " _
                & "WHERE etNoFacture = 999999" _
                & " GROUP BY pjDescription, emNoEmpl, NomComplet"
        End If

        ' Groupement du détail des temps passés selon le projet
        ' -----------------------------------------------------
        rptFacture.lblGroupement2.DataBindings.Clear()
        ' The group header label shows the project description. It is cleared first, so only this
        ' binding drives its text.
        rptFacture.lblGroupement2.DataBindings.AddRange( _
            New DevExpress.XtraReports.UI.XRBinding() _
            {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.pjDescription")})
        ' Adding the pjDescription group field makes GroupHeader1 repeat once for each project
        ' value in the grouped labour rows.
        leGroupeMDO.FieldName = "pjDescription"
        rptFacture.GroupHeader1.GroupFields.Add(leGroupeMDO)


        ' Requêtes SQL principales
        ' ------------------------
        Trace.WriteLine(sSQL_MDOAVecGroupe)
        ' Each of the nine queries fills its own new DataTable through FillDataGrid, and each
        ' table feeds exactly one report section.
        dt_MDOFacture = New System.Data.DataTable
        FillDataGrid(dt_MDOFacture, sSQL_MDO_TempsPasse)

        dt_DEPFacture = New System.Data.DataTable
        FillDataGrid(dt_DEPFacture, sSQL_DEP)

        dt_PieceFacture = New System.Data.DataTable
        FillDataGrid(dt_PieceFacture, sSQL_PIECES)

        dt_AjusFacture = New System.Data.DataTable
        FillDataGrid(dt_AjusFacture, sSql_AJU)

        dt_MDOSommaire = New System.Data.DataTable
        FillDataGrid(dt_MDOSommaire, sSQL_MDO_TempsPasse_Sommaire)

        dt_DEPSommaire = New System.Data.DataTable
        FillDataGrid(dt_DEPSommaire, sSQL_DEP_Sommaire)

        dt_PieceSommaire = New System.Data.DataTable
        FillDataGrid(dt_PieceSommaire, sSQL_PIECES_Sommaire)

        dt_AjuSommaire = New System.Data.DataTable
        FillDataGrid(dt_AjuSommaire, sSQL_AJU_Sommaire)

        dt_MDOAvecGoupe = New System.Data.DataTable
        FillDataGrid(dt_MDOAvecGoupe, sSQL_MDOAVecGroupe)

        ' The unit price takes its number of decimals from a global. With gNbreDecimalePrixPieces
        ' = 3 the format becomes {0:c3}, so 12.5 prints as currency with three decimals. This
        ' assumes the label already has at least one binding.
        rptFacture.lblFieldVendantUn.DataBindings(0).FormatString = "{0:c" & gNbreDecimalePrixPieces.ToString & "}"

        ' An empty result hides its section instead of binding it. In computed-summary mode the
        ' summary tables always hold one row, so only the checkboxes below can hide them.
        If dt_MDOAvecGoupe.Rows.Count > 0 Then
            rptFacture.DetailReport_MDOAvecGroupe.DataSource = dt_MDOAvecGoupe
        Else
            rptFacture.DetailReport_MDOAvecGroupe.Visible = False
        End If

        If dt_MDOSommaire.Rows.Count > 0 Then
            rptFacture.DetailReport_MDOSommaire.DataSource = dt_MDOSommaire
        Else
            rptFacture.DetailReport_MDOSommaire.Visible = False
        End If

        If dt_DEPSommaire.Rows.Count > 0 Then
            rptFacture.DetailReport_DEPSommaire.DataSource = dt_DEPSommaire
        Else
            rptFacture.DetailReport_DEPSommaire.Visible = False
        End If


        If dt_PieceSommaire.Rows.Count > 0 Then
            rptFacture.DetailReport_PIECESSommaire.DataSource = dt_PieceSommaire
        Else
            rptFacture.DetailReport_PIECESSommaire.Visible = False
        End If

        If dt_AjuSommaire.Rows.Count > 0 Then
            rptFacture.DetailReport_AJUSommaire.DataSource = dt_AjuSommaire
        Else
            rptFacture.DetailReport_AJUSommaire.Visible = False
        End If

        ' The detail sections also get a DataMember that names the table or view their query
        ' reads.
        If dt_MDOFacture.Rows.Count > 0 Then
            rptFacture.DetailReport_MDOSansGroupe.DataSource = dt_MDOFacture
            rptFacture.DetailReport_MDOSansGroupe.DataMember = "V_COMPILTEMPSPROJETS"

        Else
            rptFacture.DetailReport_MDOSansGroupe.Visible = False
        End If

        If dt_DEPFacture.Rows.Count > 0 Then
            rptFacture.DetailReport_DEPSansGroupe.DataSource = dt_DEPFacture
            rptFacture.DetailReport_DEPSansGroupe.DataMember = "Depenses"
        Else
            rptFacture.DetailReport_DEPSansGroupe.Visible = False
        End If

        If dt_PieceFacture.Rows.Count > 0 Then
            rptFacture.DetailReport_PIECESSansGroupe.DataSource = dt_PieceFacture
            rptFacture.DetailReport_PIECESSansGroupe.DataMember = "V_PIECESPROJETS"
        Else
            rptFacture.DetailReport_PIECESSansGroupe.Visible = False
        End If

        If dt_AjusFacture.Rows.Count > 0 Then
            rptFacture.DetailReport_AJUSansGroupe.DataSource = dt_AjusFacture
            rptFacture.DetailReport_AJUSansGroupe.DataMember = "AjustementsFacture"
        Else
            rptFacture.DetailReport_AJUSansGroupe.Visible = False
        End If

        ' Afficher ou enlever le détail des temps passés
        ' ----------------------------------------------
        If iAffDetailMDO = 0 Then

            If chkAffDetailMDO.Checked = False Then
                rptFacture.DetailReport_MDOSansGroupe.Visible = False
                rptFacture.DetailReport_MDOAvecGroupe.Visible = False
            Else
                rptFacture.DetailReport_MDOSommaire.Visible = False
                If iGroupeMDO = 3 Then
                    rptFacture.DetailReport_MDOAvecGroupe.Visible = False
                Else
                    rptFacture.DetailReport_MDOSansGroupe.Visible = False
                End If
            End If

            If chkAffDetailDEP.Checked = False Then
                rptFacture.DetailReport_DEPSansGroupe.Visible = False
            Else
                rptFacture.DetailReport_DEPSommaire.Visible = False
            End If

            If chkAffDetailPIECES.Checked = False Then
                rptFacture.DetailReport_PIECESSansGroupe.Visible = False
            Else
                rptFacture.DetailReport_PIECESSommaire.Visible = False
            End If

            If chkAffDetailAJU.Checked = False Then
                rptFacture.DetailReport_AJUSansGroupe.Visible = False
            Else
                rptFacture.DetailReport_AJUSommaire.Visible = False
            End If

        ElseIf iAffDetailMDO = 1 Then
            ' Stored-total mode ignores the checkboxes. It hides the quantity header, every
            ' ungrouped detail list and the adjustments summary. The grouped labour section is not
            ' hidden here, so it still prints when its query returned rows.
            rptFacture.lblQte.Visible = False
            rptFacture.DetailReport_MDOSansGroupe.Visible = False
            rptFacture.DetailReport_PIECESSansGroupe.Visible = False
            rptFacture.DetailReport_DEPSansGroupe.Visible = False
            rptFacture.DetailReport_AJUSansGroupe.Visible = False
            rptFacture.DetailReport_AJUSommaire.Visible = False
        End If

        ' Company header. Only the first ReglesCompil row is read, and every column is read with
        ' GetString, so each one is expected to be a non-null string.
        LectureFBReader(DBReader, "SELECT RCCIENAME, RCCIEPhone, RCCIEFax, RCCIEAddress, RCCIECity, RCCIEState, RCCIECountry, RCCIEZipCode, RCCIEWebsite, RCCIEEmail FROM ReglesCompil", Nothing)
        DBReader.Read()

        rptFacture.lblMCieNom.Text = DBReader.GetString(0)
        If DBReader.GetString(1) <> "" Then
            ' The phone and fax labels get their translated prefix only when a value exists.
            ' Otherwise they are blanked so no bare prefix prints.
            rptFacture.lblMCieTel.Text = ml_string(1674, "Tél.:") & DBReader.GetString(1)
        Else
            rptFacture.lblMCieTel.Text = ""
        End If
        If DBReader.GetString(2) <> "" Then
            rptFacture.lblMCieFax.Text = ml_string(1675, "Fax:") & DBReader.GetString(2)
        Else
            rptFacture.lblMCieFax.Text = ""
        End If
        rptFacture.lblMCieAdresse.Text = DBReader.GetString(3)
        ' Builds the city line from city C, state S and country P. Both empty gives "C". Only the
        ' country gives "C, P". Both give "C, S, P". Only the state gives "C, S".
        If DBReader.GetString(5) = "" And DBReader.GetString(6) = "" Then
            rptFacture.lblMCieVilleProv.Text = DBReader.GetString(4)
        ElseIf DBReader.GetString(5) = "" And DBReader.GetString(6) <> "" Then
            rptFacture.lblMCieVilleProv.Text = DBReader.GetString(4) & ", " & DBReader.GetString(6)
        ElseIf DBReader.GetString(5) <> "" And DBReader.GetString(6) <> "" Then
            rptFacture.lblMCieVilleProv.Text = DBReader.GetString(4) & ", " & DBReader.GetString(5) & ", " & DBReader.GetString(6)
        Else
            rptFacture.lblMCieVilleProv.Text = DBReader.GetString(4) & ", " & DBReader.GetString(5)
        End If
        rptFacture.lblMCieCodePostal.Text = DBReader.GetString(7)
        rptFacture.lblMCieWebsite.Text = DBReader.GetString(8)
        rptFacture.lblMCieCourriel.Text = DBReader.GetString(9)

        DBReader.Close()

        ' SQL pour vérifier la présence de données pour lancer le rapport
        ' ---------------------------------------------------------------
        sSQL = ""
        ' Confirms the invoice joins to a client before its header is read. This check runs after
        ' every section query has already been executed.
        sSQL = "SELECT COUNT(1) FROM Factures JOIN Clients ON faNoClient = clNoSeq WHERE faNoSeq = " + NoSeqEnCours.ToString

        ' When VerifSiReqRetourneEnreg returns False, the user is warned and the cursor is
        ' restored before returning, so the report is never shown.
        If VerifSiReqRetourneEnreg(sSQL) = False Then
            MsgBox(ml_string(1332, "Ce rapport ne peut être généré car il ne contient aucune donnée. La génération du rapport est annulée."))
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' One row supplies both the client address block and the invoice header fields. The column
        ' positions below must match this select list.
        LectureFBReader(DBReader, "SELECT clNom, clAdresse, CLVILLE, CLProvEtat, clCodePostal, " _
                        & " FACLTEL1, FACLTEL2, FACLFAX, FACLCONTACT, FADATE, FANUMERO, FACUSTREF, FAINTERNALREF, FATERM, FATAXE1, FATAXE2, FAMODECALCULTAXE" _
                        & " FROM Factures JOIN Clients ON faNoClient = clNoSeq" _
                        & " WHERE faNoSeq = " + NoSeqEnCours.ToString, Nothing)

        DBReader.Read()

        rptFacture.lblCLNom.Text = DBReader.GetString(0)
        rptFacture.lblCLAdresse.Text = DBReader.GetString(1)
        rptFacture.lblCLVille.Text = DBReader.GetString(2)
        rptFacture.lblCLProvEtat.Text = DBReader.GetString(3)
        rptFacture.lblCLCodePostal.Text = DBReader.GetString(4)
        rptFacture.lblCLTel1.Text = DBReader.GetString(5)
        rptFacture.lblCLTel2.Text = DBReader.GetString(6)
        rptFacture.lblCLFax.Text = DBReader.GetString(7)
        rptFacture.lblCLContact.Text = DBReader.GetString(8)

        ' Format "d" prints the invoice date as a short date in the current culture.
        rptFacture.lblFADate.Text = Format(DBReader.GetValue(9), "d").ToString
        rptFacture.lblFANumero.Text = DBReader.GetValue(10).ToString
        rptFacture.lblFARefClient.Text = DBReader.GetString(11)
        rptFacture.lblFARefInterne.Text = DBReader.GetString(12)
        rptFacture.lblFATerme.Text = DBReader.GetString(13)


        ' Each tax label shows its rate with one decimal. With gLabelTaxe1 = "Tax" and a rate of
        ' 5, it reads "Tax (5.0%) :". Tax 1's rate is read at index NB_ChampsGrid and tax 2's at
        ' index 15.
        rptFacture.lblFATaxe1.Text = gLabelTaxe1 & " (" + Format(DBReader.GetValue(NB_ChampsGrid), "n1").ToString & "%) :"
        rptFacture.lblFATaxe2.Text = gLabelTaxe2 & " (" + Format(DBReader.GetValue(15), "n1").ToString & "%) :"

        ' The tax mode and both rates are copied into globals before the report is displayed. Any
        ' code that reads them while the report renders therefore sees this invoice's values.
        gFAModeCalculTaxeEnCours = DBReader.GetValue(16)
        gFATaxe1EnCours = DBReader.GetValue(NB_ChampsGrid)
        gFATaxe2EnCours = DBReader.GetValue(15)

        DBReader.Close()

        ' The cursor is restored before the modal print dialog or preview opens.
        Me.Cursor = Cursors.Default

        If ShowPreview = False Then
            rptFacture.PrintDialog()
        Else
            rptFacture.ShowPreview()
        End If

    End Sub


    ''' <summary>
    ''' Stores the labour detail choice as 1 or 0 in a global setting. Changes made while the form
    ''' is hidden, such as setting the box during loading, are not written.
    ''' </summary>
    Private Sub chkAffDetailMDO_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailMDO.CheckStateChanged
        If Me.Visible = True Then
            If chkAffDetailMDO.Checked = True Then
                g31RappFactureImpDetailMDO = 1
            Else
                g31RappFactureImpDetailMDO = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the parts detail setting: it is saved only while the form is visible.
    ''' </summary>
    Private Sub chkAffDetailPIECES_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailPIECES.CheckStateChanged
        If Me.Visible = True Then
            If chkAffDetailPIECES.Checked = True Then
                g38RappFactureImpDetailPIECES = 1
            Else
                g38RappFactureImpDetailPIECES = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the expenses detail setting.
    ''' </summary>
    Private Sub chkAffDetailDEP_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailDEP.CheckStateChanged
        If Me.Visible = True Then
            If chkAffDetailDEP.Checked = True Then
                g32RappFactureImpDetailDEP = 1
            Else
                g32RappFactureImpDetailDEP = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the adjustments detail setting.
    ''' </summary>
    Private Sub chkAffDetailAJU_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailAJU.CheckStateChanged
        If Me.Visible = True Then
            If chkAffDetailAJU.Checked = True Then
                g33RappFactureImpDetailAJU = 1
            Else
                g33RappFactureImpDetailAJU = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user choices, not when code sets SelectedIndex. Each
    ''' index is saved as a keyword in the same order that LanceImpression maps to grouping modes,
    ''' and any other index leaves the saved value unchanged.
    ''' </summary>
    Private Sub cmbGroupeMDO1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroupeMDO.SelectionChangeCommitted
        If cmbGroupeMDO.SelectedIndex = 0 Then
            gs30RappFactureMDOGroupePar = "activite"
        ElseIf cmbGroupeMDO.SelectedIndex = 1 Then
            gs30RappFactureMDOGroupePar = "date"
        ElseIf cmbGroupeMDO.SelectedIndex = 2 Then
            gs30RappFactureMDOGroupePar = "employe"
        ElseIf cmbGroupeMDO.SelectedIndex = 3 Then
            gs30RappFactureMDOGroupePar = "aucun"
        End If
    End Sub

    ''' <summary>
    ''' Printing from this button goes straight to the print dialog, without a preview.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        LanceImpression(False)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

End Class
