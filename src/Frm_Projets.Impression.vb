' Builds and outputs the project time-and-cost report for the project whose sequence number is
' NoSeqEnCours, using a new XR_CompilTempsProjets instance. LanceImpression first turns the
' grouping choices in ComboBox1 and CmbGroupeDEP into label bindings and group fields. It then
' composes SQL for detailed and summarized labour, expense and piece data and fills one DataTable
' per report section. Section visibility comes from the print, detail and cost check boxes and is
' narrowed further by row checks, while header, client and total texts are copied from the form's
' own labels. FBReader and one OleDbConnection are shared by several reads, each closed before the
' next, and the result goes to the print dialog or a preview.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports TenTec.Windows.iGridLib
Imports DevExpress.XtraReports.UI


Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Configures and outputs the report in a fixed order: grouping, queries, data sources,
    ''' visibility, texts, then output. Later steps can override visibility set by earlier ones, so
    ''' moving a block changes what is shown. bShowOnly = True opens a preview, and False opens the
    ''' print dialog.
    ''' </summary>
    Public Sub LanceImpression(ByVal bShowOnly As Boolean)
        Dim sReq As String
        Dim sReqMDO As String
        Dim sReqDEP As String
        Dim sReqPiece As String
        Dim sReqMDOSansDetail As String
        Dim sReqDEPSansDetail As String
        Dim sReqPIECESSansDetail As String
        Dim sReqSommeFacture As String
        Dim sTitre As String
        Dim sReqVerif As String
        Dim temp As String
        Dim cnComptage As OleDbConnection
        Dim GrFactureMDO As DevExpress.XtraReports.UI.GroupField
        Dim GrFactureDEP As DevExpress.XtraReports.UI.GroupField
        Dim nCritActivite As Integer
        Dim nCritDEP As Integer

        ' The wait cursor stays on through all the queries and is reset only just before the
        ' report is shown.
        Me.Cursor = Cursors.WaitCursor

        sReq = ""
        sReqDEPSansDetail = ""
        sReqSommeFacture = ""
        sReqMDO = ""
        sReqDEP = ""
        sReqPiece = ""
        sReqPIECESSansDetail = ""
        sReqMDOSansDetail = ""
        sTitre = ""
        sReqVerif = ""
        ' A new report is created on each call, so the bindings and group fields added below never
        ' pile up across calls.
        Dim rpt As New XR_CompilTempsProjets
        nCritActivite = 0
        nCritDEP = 0
        ' Both group fields are created empty here; their FieldName is set by the grouping
        ' branches below before they are added to the group headers.
        GrFactureMDO = New GroupField()
        GrFactureDEP = New GroupField()

        'Définit si on groupe par activité ou non
        If ComboBox1.SelectedIndex <> 0 And ComboBox1.SelectedIndex <> 1 And ComboBox1.SelectedIndex <> 2 And ComboBox1.SelectedIndex <> 3 Then
            nCritActivite = 0
        Else
            nCritActivite = ComboBox1.SelectedIndex
        End If

        ' Each branch rebinds lblGroupement2 to the column that names the group and sets the group
        ' field to match. For example, index 2 binds the label to NOMCOMPLET and groups on
        ' NomComplet. The label stays at x = 10 unless the caption label is shown.
        If nCritActivite = 0 Then
            rpt.lblGroupement2.DataBindings.Clear()
            rpt.lblGroupement2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.Activite")})
            GrFactureMDO.FieldName = "Activite"
            rpt.lblGroupement2.LocationF = New System.Drawing.Point(10, 0)
            rpt.lblAffFacture3.Visible = False
        ElseIf nCritActivite = 1 Then
            rpt.lblGroupement2.DataBindings.Clear()
            rpt.lblGroupement2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.sDateJour")})
            GrFactureMDO.FieldName = "sDateJour"
            rpt.lblGroupement2.LocationF = New System.Drawing.Point(10, 0)
            rpt.lblAffFacture3.Visible = False
        ElseIf nCritActivite = 2 Then
            rpt.lblGroupement2.DataBindings.Clear()
            rpt.lblGroupement2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.NOMCOMPLET")})
            GrFactureMDO.FieldName = "NomComplet"
            rpt.lblGroupement2.LocationF = New System.Drawing.Point(10, 0)
            rpt.lblAffFacture3.Visible = False
        ElseIf nCritActivite = 3 Then
            rpt.lblGroupement2.DataBindings.Clear()
            rpt.lblGroupement2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_COMPILTEMPSPROJETS.AffFacture")})
            ' The invoice grouping moves the group label to x = 128 to make room for the caption
            ' in lblAffFacture3. The label shows AffFacture, but the rows are grouped on
            ' etNoFacture.
            rpt.lblGroupement2.LocationF = New System.Drawing.Point(128, 0)
            rpt.lblAffFacture3.Visible = True
            rpt.lblAffFacture3.Text = MLString.ml_string(997, "Facture :")
            GrFactureMDO.FieldName = "etNoFacture"
        End If
        ' Adds the labour group field only after its FieldName has been chosen.
        rpt.GroupHeader1.GroupFields.Add(GrFactureMDO)

        'Définit le groupement des dépenses
        If CmbGroupeDEP.SelectedIndex <> 0 And CmbGroupeDEP.SelectedIndex <> 1 And CmbGroupeDEP.SelectedIndex <> 2 Then
            nCritDEP = 0
        Else
            nCritDEP = CmbGroupeDEP.SelectedIndex
        End If

        'Formate le rapport
        If nCritDEP = 0 Then
            rpt.lblGroupementDEP.DataBindings.Clear()
            rpt.lblGroupementDEP.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.sDateJour")})
            GrFactureDEP.FieldName = "sDateJour"
            rpt.lblGroupementDEP.LocationF = New System.Drawing.Point(10, 0)
            rpt.lblAffFactureDEP.Visible = False
        ElseIf nCritDEP = 1 Then
            rpt.lblGroupementDEP.DataBindings.Clear()
            rpt.lblGroupementDEP.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "V_DEPENSES.AffFacture")})
            rpt.lblGroupementDEP.LocationF = New System.Drawing.Point(128, 0)
            rpt.lblAffFactureDEP.Visible = True
            rpt.lblAffFactureDEP.Text = MLString.ml_string(997, "Facture :")
            GrFactureDEP.FieldName = "AffFacture"
        ElseIf nCritDEP = 2 Then
            ' With no expense grouping, the label loses its binding and is hidden, and
            ' GrFactureDEP keeps no FieldName. It is still added to GroupHeader2 below.
            rpt.lblGroupementDEP.DataBindings.Clear()
            rpt.lblAffFactureDEP.Visible = False
            rpt.lblGroupementDEP.Visible = False
        End If
        ' Adds the expense group field to the second group header, whichever branch ran.
        rpt.GroupHeader2.GroupFields.Add(GrFactureDEP)

        'Formule la requête principale du rapport
        sReq = "SELECT TEMPSSIMPLE, TEMPSETDEMI, TEMPSDOUBLE,  " & _
               "TEMPSTRIPLE, etDureeDix, TEMPSAVECFACTEUR, MontantFacture, " & _
               gsChampsEtVendant & " AS etVendant, etDuree, etReference, Activite, emNoEmpl, NOMCOMPLET, " & _
               "(CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etDebut END) AS etDebut, " & _
               " (CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etFin END) AS etFin, " & _
               " etFacteurTemps, " & sChampsCoutEnreg & ", etNoSeq, etNoFacture, etDebut AS sDateJour, " & _
               "(CASE WHEN AffFacture IS NULL THEN 'N/D' ELSE AffFacture END) AS AffFacture " & _
               "FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & _
               NoSeqEnCours.ToString & " ORDER BY sDateJour, etDebut"

        'Formule les deux requêtes pour les montants de dépense
        sReqDEP = "SELECT depVendantUn, depCoutUn, depQte, (CASE WHEN AffFacture IS NULL THEN 'N/D' ELSE AffFacture END) AS AffFacture, depDate, depMontant, depVendant, depReference, " & _
                  "depDescription, MontantFacture, depNoFacture FROM V_Depenses WHERE PJNOSEQ = " & NoSeqEnCours.ToString & _
                  " ORDER BY depDate"
        ' Piece rows for the current project, ordered by PieceAuLong. A NULL AffFacture is
        ' replaced by 'N/D', as in the other queries.
        sReqPiece = "SELECT  pipVendantUn, pipCoutUn, pipQtePrevue, QteFinale, (CASE WHEN AffFacture IS NULL THEN 'N/D' ELSE AffFacture END) AS AffFacture, pipDateLivraison, CoutTotal, VendantTotal, PieceAuLong," & _
                    "MontantFacture, pipNoFacture FROM V_PiecesProjets WHERE PJNOSEQ = " & NoSeqEnCours.ToString & " ORDER BY PieceAuLong"
        ' Writes the piece query to the trace listeners so the generated SQL can be inspected.
        Trace.WriteLine(sReqPiece)

        'Formule la requête pour la partie sans détail d'employés
        If nCritActivite = 0 Then
            sReqMDOSansDetail = "SELECT SUM(TEMPSSIMPLE) AS TempsSimple, SUM(TEMPSETDEMI) AS TempsEtDemi, SUM(TEMPSDOUBLE) AS TempsDouble, " & _
                 " SUM(TEMPSTRIPLE) AS TempsTriple, SUM(etDureeDix) AS etDureeDix, SUM(TEMPSAVECFACTEUR) AS TempsAvecFacteur, SUM(MontantFacture) AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, Activite " & _
                 " ,SUM(" & sChampsCoutEnreg & ") AS etCout FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString & " GROUP BY Activite ORDER BY Activite"
            rpt.lblGroupeSansDetailMDO.Text = MLString.ml_string(1261, "Groupé par activité")
        ElseIf nCritActivite = 1 Then
            sReqMDOSansDetail = "SELECT SUM(TEMPSSIMPLE) AS TempsSimple, SUM(TEMPSETDEMI) AS TempsEtDemi, SUM(TEMPSDOUBLE) AS TempsDouble, " & _
                 " SUM(TEMPSTRIPLE) AS TempsTriple, SUM(etDureeDix) AS etDureeDix, SUM(TEMPSAVECFACTEUR) AS TempsAvecFacteur, SUM(MontantFacture) AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, sDateJour AS Activite " & _
                 " ,SUM(" & sChampsCoutEnreg & ") AS etCout FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString & " GROUP BY sDateJour ORDER BY sDateJour"
            rpt.lblGroupeSansDetailMDO.Text = MLString.ml_string(1262, "Groupé par date")
        ElseIf nCritActivite = 2 Then
            ' The employee key joins number and name with the SQL || operator. For example,
            ' employee number 12 gives "12 - " followed by the full name. The grouping uses both
            ' columns, so the same name under two numbers yields two rows.
            sReqMDOSansDetail = "SELECT SUM(TEMPSSIMPLE) AS TempsSimple, SUM(TEMPSETDEMI) AS TempsEtDemi, SUM(TEMPSDOUBLE) AS TempsDouble, " & _
                " SUM(TEMPSTRIPLE) AS TempsTriple, SUM(etDureeDix) AS etDureeDix, SUM(TEMPSAVECFACTEUR) AS TempsAvecFacteur, SUM(MontantFacture) AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, " & _
                "(emNoEmpl || ' - ' || NomComplet) AS Activite " & _
                " ,SUM(" & sChampsCoutEnreg & ") AS etCout FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString & " GROUP BY emNoEmpl, NomComplet ORDER BY emNoEmpl, NomComplet"
            rpt.lblGroupeSansDetailMDO.Text = MLString.ml_string(1263, "Groupé par employé")
        ElseIf nCritActivite = 3 Then
            ' Rows with a NULL AffFacture form one group, shown as 'N/D' by the CASE, because the
            ' GROUP BY uses the raw column.
            sReqMDOSansDetail = "SELECT SUM(TEMPSSIMPLE) AS TempsSimple, SUM(TEMPSETDEMI) AS TempsEtDemi, SUM(TEMPSDOUBLE) AS TempsDouble, " & _
                " SUM(TEMPSTRIPLE) AS TempsTriple, SUM(etDureeDix) AS etDureeDix, SUM(TEMPSAVECFACTEUR) AS TempsAvecFacteur, SUM(MontantFacture) AS MontantFacture, SUM(" & gsChampsEtVendant & ") AS etVendant, " & _
                "(CASE WHEN AffFacture IS NULL THEN 'N/D' ELSE AffFacture END) AS Activite " & _
                " ,SUM(" & sChampsCoutEnreg & ") AS etCout FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString & " GROUP BY AffFacture  ORDER BY AffFacture"
            rpt.lblGroupeSansDetailMDO.Text = MLString.ml_string(1264, "Groupé par facture")
        End If

        'Formule la requête pour montants de frais de déplacement groupés
        If nCritDEP = 0 Then
            sReqDEPSansDetail = "SELECT  depDate AS AffFacture, SUM(depMontant) AS depMontant, " & _
                            "SUM(depVendant) AS depVendant, SUM(MontantFacture) AS MontantFacture " & _
                            "FROM V_Depenses WHERE PJNOSEQ = " & NoSeqEnCours.ToString & " GROUP BY depDate ORDER BY depDate"
            rpt.lblGroupeFactureSansDetail.Text = MLString.ml_string(1262, "Groupé par date")
        ElseIf nCritDEP = 1 Then
            sReqDEPSansDetail = "SELECT (CASE WHEN AffFacture IS NULL THEN 'N/D' ELSE AffFacture END) AS AffFacture, SUM(depMontant) AS depMontant, " & _
                            "SUM(depVendant) AS depVendant, SUM(MontantFacture) AS MontantFacture " & _
                            "FROM V_Depenses WHERE PJNOSEQ = " & NoSeqEnCours.ToString & " GROUP BY AffFacture ORDER BY AffFacture"
            rpt.lblGroupeFactureSansDetail.Text = MLString.ml_string(1264, "Groupé par facture")
        ElseIf nCritDEP = 2 Then
            'Pas de groupement
            sReqDEPSansDetail = "SELECT 'N/D' AS AffFacture, SUM(depMontant) AS depMontant, " & _
                            "SUM(depVendant) AS depVendant, SUM(MontantFacture) AS MontantFacture " & _
                            "FROM V_Depenses WHERE PJNOSEQ = " & NoSeqEnCours.ToString & " GROUP BY PJNOSEQ"
            rpt.lblGroupeFactureSansDetail.Text = MLString.ml_string(1265, "(Pas de groupement)")
        End If

        'Requête pour le coût des pièces
        sReqSommeFacture = "SELECT SUM(CoutTotal) AS CoutTotal, SUM(VendantTotal) AS VendantTotal, SUM(MontantFacture) AS MontantFacture " & _
                "FROM V_PIECESPROJETS WHERE PJNOSEQ = " & NoSeqEnCours.ToString & ""

        'Remplit les datatables nécessaires pour les datasources
        Dim dt As New System.Data.DataTable()
        Dim dtDEP As New System.Data.DataTable()
        Dim dtPIECES As New System.Data.DataTable()
        Dim dtMDOSansDetail As New System.Data.DataTable()
        Dim dtDEPSansDetail As New System.Data.DataTable()
        Dim dtPIECESSansDetail As New System.Data.DataTable()
        ' Each section's table is filled through FillDataGrid with its matching query, before any
        ' visibility decision is made.
        FillDataGrid(dt, sReq)
        Trace.WriteLine(sReq)
        FillDataGrid(dtDEP, sReqDEP)
        FillDataGrid(dtPIECES, sReqPiece)
        FillDataGrid(dtMDOSansDetail, sReqMDOSansDetail)
        FillDataGrid(dtDEPSansDetail, sReqDEPSansDetail)
        FillDataGrid(dtPIECESSansDetail, sReqSommeFacture)

        'Affiche la section MDO non groupée ou groupée selon la situation
        temp = ""
        ' Uses the same WHERE clause as the detailed labour query, so this COUNT agrees with what
        ' dt was loaded from. When the check returns False, the detailed labour section gets no
        ' data source.
        sReqVerif = "SELECT COUNT(1) FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString
        If VerifSiReqRetourneEnreg(sReqVerif) = False Then
            rpt.DetailReport_MDO.DataSource = Nothing
        Else
            rpt.DetailReport_MDO.DataSource = dt
            rpt.DetailReport_MDO.DataMember = "V_COMPILTEMPSPROJETS"
        End If

        'Définit les données de chaque section : DEP, PIECES, Details et Sans Details
        rpt.DetailReport_DEP.DataSource = dtDEP
        rpt.DetailReport_DEP.DataMember = "Depenses"
        rpt.DetailReport_PIECES.DataSource = dtPIECES
        rpt.DetailReport_PIECES.DataMember = "V_PiecesProjets"
        rpt.DetailReport_MDOSansDetail.DataSource = dtMDOSansDetail
        rpt.DetailReport_MDOSansDetail.DataMember = "V_COMPILTEMPSPROJETS"
        rpt.DetailReport_DEPSansDetail.DataSource = dtDEPSansDetail
        rpt.DetailReport_DEPSansDetail.DataMember = "V_DEPENSES"
        rpt.DetailReport_PIECESSansDetail.DataSource = dtPIECESSansDetail
        rpt.DetailReport_PIECESSansDetail.DataMember = "V_PIECESPROJETS"

        ' Writes the number of detailed labour rows to the trace listeners.
        Trace.WriteLine(dt.Rows.Count)

        'Affiche le détail ou seulement les totaux en colonnes pour le MDO
        If Chk_PrintMDO.Checked = True Then
            If chkAffDetailMDO.Checked = True Then
                rpt.DetailReport_MDO.Visible = True
                rpt.DetailReport_MDOSansDetail.Visible = False
            Else
                rpt.DetailReport_MDO.Visible = False
                rpt.DetailReport_MDOSansDetail.Visible = True
            End If
        Else
            rpt.DetailReport_MDO.Visible = False
            rpt.DetailReport_MDOSansDetail.Visible = False
        End If

        'Affiche le détail ou seulement les totaux en colonnes pour les dépenses
        If Chk_PrintDEP.Checked = True Then
            If chkAffDetailDEP.Checked = True Then
                rpt.DetailReport_DEP.Visible = True
                rpt.DetailReport_DEPSansDetail.Visible = False
            Else
                rpt.DetailReport_DEP.Visible = False
                rpt.DetailReport_DEPSansDetail.Visible = True
            End If
        Else
            rpt.DetailReport_DEP.Visible = False
            rpt.DetailReport_DEPSansDetail.Visible = False
        End If

        'Affiche le détail ou seulement les totaux en colonnes pour les pièces
        If Chk_PrintPIECES.Checked = True Then
            If chkAffDetailPIECES.Checked = True Then
                rpt.DetailReport_PIECES.Visible = True
                rpt.DetailReport_PIECESSansDetail.Visible = False
            Else
                rpt.DetailReport_PIECES.Visible = False
                rpt.DetailReport_PIECESSansDetail.Visible = True
            End If
        Else
            rpt.DetailReport_PIECES.Visible = False
            rpt.DetailReport_PIECESSansDetail.Visible = False
        End If

        'Définit les different labels du rapport
        rpt.lblCritEmployes.Text = lblCritEmpl.Text
        rpt.lblCritPeriode.Text = Me.lblCritPeriode.Text
        rpt.lblCritActivites.Text = Me.lblCritActivite.Text

        ' This one connection object is passed to every LectureFBReader call below. After each
        ' read, both FBReader and the connection are closed before the next call reuses them.
        cnComptage = New OleDb.OleDbConnection()

        'Vérifie si on affiche la section DEP
        LectureFBReader(FBReader, sReqDEP, cnComptage)
        If FBReader.Read() Then
        Else

            rpt.DetailReport_DEP.Visible = False
            'Montre rien
        End If
        ' Closing the reader and the connection here lets the same objects be reused for the piece
        ' query.
        FBReader.Close()
        cnComptage.Close()

        'Vérifie si on affiche la section PIECES
        LectureFBReader(FBReader, sReqPiece, cnComptage)
        If FBReader.Read() Then
        Else
            rpt.DetailReport_PIECES.Visible = False
            'Montre rien
        End If
        FBReader.Close()
        cnComptage.Close()
        ' Reads the settings row from ReglesCompil: column 0 chooses the project-number caption
        ' and column 1 holds the company name. The result of Read is not checked, so a row must be
        ' present before GetValue is called.
        LectureFBReader(FBReader, "SELECT rcTypeNoProjet, rcCIEName FROM ReglesCompil", cnComptage)
        FBReader.Read()

        'Définit le libellé du numéro de projet
        If FBReader.GetValue(0) = "1" Then
            rpt.lblNoProjet.Text = Lbl_Feuille18.Text
        ElseIf FBReader.GetValue(0) = "2" Then
            rpt.lblNoProjet.Text = Lbl_Feuille20.Text
        End If

        'Récupère le nom de la compagnie
        temp = If(FBReader.IsDBNull(1), "", FBReader.GetString(1))
        FBReader.Close()
        cnComptage.Close()

        'Récupère le temps total effectué uniquement pour la section Détail
        sReqVerif = "SELECT COUNT(1) FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString
        ' Repeats the labour COUNT check. With no matching rows, every total is "0" formatted to
        ' two decimals, and both labour sections are hidden, overriding the check-box choices made
        ' above.
        If VerifSiReqRetourneEnreg(sReqVerif) = False Then
            rpt.lblTOTTempsSimple.Text = Format(0, "n2")
            rpt.lblTOTTempsEtDemi.Text = Format(0, "n2")
            rpt.lblTOTTempsDouble.Text = Format(0, "n2")
            rpt.lblTOTTempsTriple.Text = Format(0, "n2")
            rpt.lblTOTTempsTravaille.Text = Format(0, "n2")
            rpt.lblTOTTempsAvecFacteur.Text = Format(0, "n2")
            rpt.DetailReport_MDO.Visible = False
            rpt.DetailReport_MDOSansDetail.Visible = False
        Else
            ' The COUNT check guarantees that at least one row matches, so this aggregate row is
            ' read by position. Columns 0 to 5 map in order to the six total labels.
            LectureFBReader(FBReader, "SELECT SUM(TEMPSSIMPLE) AS TempsSimple, SUM(TEMPSETDEMI) AS TempsEtDemi, SUM(TEMPSDOUBLE) AS TempsDouble, " & _
                    " SUM(TEMPSTRIPLE) AS TempsTriple, SUM(etDureeDix) AS Duree, SUM(TEMPSAVECFACTEUR) AS TempsTotAvecFacteur FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoSeqEnCours.ToString, cnComptage)
            FBReader.Read()

            ' The "n2" format gives two decimals with digit grouping in the current culture. For
            ' example, a sum of 1234.5 prints as 1,234.50 under a US English culture.
            rpt.lblTOTTempsSimple.Text = Format(FBReader.GetValue(0), "n2")
            rpt.lblTOTTempsEtDemi.Text = Format(FBReader.GetValue(1), "n2")
            rpt.lblTOTTempsDouble.Text = Format(FBReader.GetValue(2), "n2")
            rpt.lblTOTTempsTriple.Text = Format(FBReader.GetValue(3), "n2")
            rpt.lblTOTTempsTravaille.Text = Format(FBReader.GetValue(4), "n2")
            rpt.lblTOTTempsAvecFacteur.Text = Format(FBReader.GetValue(5), "n2")
            ' The reader and the connection are closed only in this branch, which is the only one
            ' that opened them here.
            FBReader.Close()
            cnComptage.Close()
        End If

        '_____________________________________________________________________________________________________
        'Renseigne les champs textes
        rpt.lblHeader.Text = temp
        rpt.lblFooter.Text = temp
        rpt.lbl_TempsEstime.Text = Lbl_Feuille3.Text
        rpt.lbl_TempsEffectue.Text = Me.lblTempsEffectue.Text
        rpt.lbl_PourcentageEffectue.Text = Me.lblPCTEffectue.Text
        rpt.lblDescription.Text = Lbl_Feuille4.Text
        rpt.lblCreeLe.Text = Lbl_Feuille0.Text
        rpt.lblCLNom.Text = Me.Lbl_Feuille8.Text
        rpt.lblCLAdresse.Text = Me.Lbl_Feuille11.Text
        rpt.lblCLVille.Text = Me.Lbl_Feuille12.Text
        rpt.lblCLContact.Text = Me.Lbl_Feuille10.Text
        rpt.lblCLTelephone.Text = Me.Lbl_Feuille9.Text


        'Affiche ou non les coûts pour la section DEP
        If chkAffCoutDEP.Checked = True Then
            rpt.lblDEPVendantUn.Visible = True
            rpt.lblDEPCoutUn.Visible = True
            rpt.lblDEPCout.Visible = True
            rpt.lblDEPFacturable.Visible = True
            rpt.lblDEPFacture.Visible = True
            rpt.lblFieldDEPCout.Visible = True
            rpt.lblFieldDEPFacturable.Visible = True
            rpt.lblFieldDEPFacture.Visible = True
            rpt.lblSumDEPCout.Visible = True
            rpt.lblSumDEPFacturable.Visible = True
            rpt.lblSumDEPFacture.Visible = True
            rpt.lblDEPTotal.Visible = True
            rpt.lblCoutDEP.Visible = True
            rpt.lblFactureDEP.Visible = True
            rpt.lblAFacturerDEP.Visible = True
            rpt.lblProfitDEP.Visible = True
            rpt.lblAffDEP.Visible = True
            rpt.lblCoutGT.Visible = True
            rpt.lblFactureGT.Visible = True
            rpt.lblAFacturerGT.Visible = True
            rpt.lblProfitGT.Visible = True
            rpt.lblAffGT.Visible = True
            rpt.lblCoutDEPSansDetail.Visible = True
            rpt.lblFacturableDEPSansDetail.Visible = True
            rpt.lblFactureDEPSansDetail.Visible = True
            rpt.lblFieldDEPVendantUn.Visible = True
            rpt.lblFieldDEPCoutUn.Visible = True
        Else
            rpt.lblDEPVendantUn.Visible = False
            rpt.lblDEPCoutUn.Visible = False
            rpt.lblDEPCout.Visible = False
            rpt.lblDEPFacturable.Visible = False
            rpt.lblDEPFacture.Visible = False
            rpt.lblFieldDEPCout.Visible = False
            rpt.lblFieldDEPFacturable.Visible = False
            rpt.lblFieldDEPFacture.Visible = False
            rpt.lblSumDEPCout.Visible = False
            rpt.lblSumDEPFacturable.Visible = False
            rpt.lblSumDEPFacture.Visible = False
            rpt.lblDEPTotal.Visible = False
            rpt.lblCoutDEP.Visible = False
            rpt.lblFactureDEP.Visible = False
            rpt.lblAFacturerDEP.Visible = False
            rpt.lblProfitDEP.Visible = False
            rpt.lblAffDEP.Visible = False
            rpt.lblCoutGT.Visible = False
            rpt.lblFactureGT.Visible = False
            rpt.lblAFacturerGT.Visible = False
            rpt.lblProfitGT.Visible = False
            rpt.lblAffGT.Visible = False
            rpt.lblCoutDEPSansDetail.Visible = False
            rpt.lblFacturableDEPSansDetail.Visible = False
            rpt.lblFactureDEPSansDetail.Visible = False
            rpt.lblFieldDEPVendantUn.Visible = False
            rpt.lblFieldDEPCoutUn.Visible = False
        End If

        'Affiche les couts pour la section PIECES
        If chkAffCoutPIECES.Checked = True Then
            ' Writes the data type of the unit-cost column to the trace listeners.
            Trace.WriteLine(rpt.DS_V_CompilTempsProjet1.V_PIECESPROJETS.PIPCOUTUNColumn.DataType.ToString)
            ' Builds a currency format with the configured number of decimals. For example,
            ' gNbreDecimalePrixPieces = 3 gives "{0:c3}", so 1.5 prints with three decimals. This
            ' requires both labels to already have at least one data binding.
            rpt.lblFieldPIECESCoutUn.DataBindings(0).FormatString = "{0:c" & gNbreDecimalePrixPieces.ToString & "}"
            rpt.lblFieldPIECESVendantUn.DataBindings(0).FormatString = "{0:c" & gNbreDecimalePrixPieces.ToString & "}"
            rpt.lblPIECESVendantUn.Visible = True
            rpt.lblPIECESCoutUn.Visible = True
            rpt.lblPIECESCout.Visible = True
            rpt.lblPIECESFacturable.Visible = True
            rpt.lblPIECESFacture.Visible = True
            rpt.lblFieldPIECESCout.Visible = True
            rpt.lblFieldPIECESFacturable.Visible = True
            rpt.lblFieldPIECESFacture.Visible = True
            rpt.lblSumPIECESCout.Visible = True
            rpt.lblSumPIECESFacturable.Visible = True
            rpt.lblSumPIECESFacture.Visible = True
            rpt.lblPIECESTotal.Visible = True
            rpt.lblCoutPIECES.Visible = True
            rpt.lblFacturePIECES.Visible = True
            rpt.lblAFacturerPIECES.Visible = True
            rpt.lblProfitPIECES.Visible = True
            rpt.lblAffPIECES.Visible = True
            rpt.lblCoutGT.Visible = True
            rpt.lblFactureGT.Visible = True
            rpt.lblAFacturerGT.Visible = True
            rpt.lblProfitGT.Visible = True
            rpt.lblAffGT.Visible = True
            rpt.lblCoutPIECESSansDetail.Visible = True
            rpt.lblFacturablePIECESSansDetail.Visible = True
            rpt.lblFacturePIECESSansDetail.Visible = True
            rpt.lblFieldPIECESVendantUn.Visible = True
            rpt.lblFieldPIECESCoutUn.Visible = True
        Else
            ' Hiding pieces costs also hides the grand-total labels at this point, which the
            ' labour block and the lines after it can turn back on.
            rpt.lblPIECESVendantUn.Visible = False
            rpt.lblPIECESCoutUn.Visible = False
            rpt.lblPIECESCout.Visible = False
            rpt.lblPIECESFacturable.Visible = False
            rpt.lblPIECESFacture.Visible = False
            rpt.lblFieldPIECESCout.Visible = False
            rpt.lblFieldPIECESFacturable.Visible = False
            rpt.lblFieldPIECESFacture.Visible = False
            rpt.lblSumPIECESCout.Visible = False
            rpt.lblSumPIECESFacturable.Visible = False
            rpt.lblSumPIECESFacture.Visible = False
            rpt.lblPIECESTotal.Visible = False
            rpt.lblCoutPIECES.Visible = False
            rpt.lblFacturePIECES.Visible = False
            rpt.lblAFacturerPIECES.Visible = False
            rpt.lblProfitPIECES.Visible = False
            rpt.lblAffPIECES.Visible = False
            rpt.lblCoutGT.Visible = False
            rpt.lblFactureGT.Visible = False
            rpt.lblAFacturerGT.Visible = False
            rpt.lblProfitGT.Visible = False
            rpt.lblAffGT.Visible = False
            rpt.lblCoutPIECESSansDetail.Visible = False
            rpt.lblFacturablePIECESSansDetail.Visible = False
            rpt.lblFacturePIECESSansDetail.Visible = False
            rpt.lblFieldPIECESVendantUn.Visible = False
            rpt.lblFieldPIECESCoutUn.Visible = False
        End If

        'Affiche les total pour la section MDO
        If chkAffCoutMDO.Checked = True Then
            rpt.lblCout.Visible = True
            rpt.lblFacture.Visible = True
            rpt.lblFacturable.Visible = True
            rpt.lblSumCout.Visible = True
            rpt.lblSumFacturable.Visible = True
            rpt.lblSumFacture.Visible = True
            rpt.lblAffSousTotal.Visible = True
            rpt.lblFieldCout.Visible = True
            rpt.lblFieldFacturable.Visible = True
            rpt.lblFieldFacture.Visible = True
            rpt.lblCoutMDO.Visible = True
            rpt.lblFactureMDO.Visible = True
            rpt.lblAFacturerMDO.Visible = True
            rpt.lblProfitMDO.Visible = True
            rpt.lblAffMDO.Visible = True
            rpt.lblCoutGT.Visible = True
            rpt.lblFactureGT.Visible = True
            rpt.lblAFacturerGT.Visible = True
            rpt.lblProfitGT.Visible = True
            rpt.lblAffGT.Visible = True
            rpt.lblCoutMDOSansDetail.Visible = True
            rpt.lblFacturableMDOSansDetail.Visible = True
            rpt.lblFactureMDOSansDetail.Visible = True
        Else
            rpt.lblCout.Visible = False
            rpt.lblFacture.Visible = False
            rpt.lblFacturable.Visible = False
            rpt.lblSumCout.Visible = False
            rpt.lblSumFacturable.Visible = False
            rpt.lblSumFacture.Visible = False
            rpt.lblAffSousTotal.Visible = False
            rpt.lblFieldCout.Visible = False
            rpt.lblFieldFacturable.Visible = False
            rpt.lblFieldFacture.Visible = False
            rpt.lblCoutMDO.Visible = False
            rpt.lblFactureMDO.Visible = False
            rpt.lblAFacturerMDO.Visible = False
            rpt.lblProfitMDO.Visible = False
            rpt.lblAffMDO.Visible = False
            rpt.lblCoutGT.Visible = False
            rpt.lblFactureGT.Visible = False
            rpt.lblAFacturerGT.Visible = False
            rpt.lblProfitGT.Visible = False
            rpt.lblAffGT.Visible = False
            rpt.lblCoutMDOSansDetail.Visible = False
            rpt.lblFacturableMDOSansDetail.Visible = False
            rpt.lblFactureMDOSansDetail.Visible = False
        End If

        ' The statistics panel is hidden only when all three cost boxes are unchecked. The five
        ' grand-total labels are then made visible regardless of what the three blocks above set.
        If chkAffCoutDEP.Checked = False And chkAffCoutMDO.Checked = False And chkAffCoutPIECES.Checked = False Then
            rpt.PanelStats.Visible = False
        End If
        rpt.lblCoutGT.Visible = True
        rpt.lblFactureGT.Visible = True
        rpt.lblAFacturerGT.Visible = True
        rpt.lblProfitGT.Visible = True
        rpt.lblAffGT.Visible = True

        'Retire tous les labels en rapport à la facturation lorsque le projet est à taux fixe
        If RetProjetEnCoursATauxFixe(NoSeqEnCours) = 1 Then
            rpt.lblFacturable.Visible = False
            rpt.lblFacture.Visible = False
            rpt.lblPIECESFacturable.Visible = False
            rpt.lblPIECESFacture.Visible = False
            rpt.lblDEPFacturable.Visible = False
            rpt.lblDEPFacture.Visible = False
            rpt.lblFieldFacturable.Visible = False
            rpt.lblSumFacturable.Visible = False
            rpt.lblFieldFacture.Visible = False
            rpt.lblSumFacture.Visible = False
            rpt.lblAffFacturableMDOSansDetail.Visible = False
            rpt.lblFacturableMDOSansDetail.Visible = False
            rpt.lblAffFactureMDOSansDetail.Visible = False
            rpt.lblFactureMDOSansDetail.Visible = False
            rpt.lblFieldDEPFacturable.Visible = False
            rpt.lblFieldDEPFacture.Visible = False
            rpt.lblFieldPIECESFacturable.Visible = False
            rpt.lblFieldPIECESFacture.Visible = False
            rpt.lblSumPIECESFacturable.Visible = False
            rpt.lblSumPIECESFacture.Visible = False
            rpt.lblSumDEPFacturable.Visible = False
            rpt.lblSumDEPFacture.Visible = False
            rpt.lblAffFacturablePIECESSansDetail.Visible = False
            rpt.lblFacturablePIECESSansDetail.Visible = False
            rpt.lblAffFacturePIECESSansDetail.Visible = False
            rpt.lblFacturePIECESSansDetail.Visible = False
            rpt.lblAffFacturableDEPSansDetail.Visible = False
            rpt.lblFacturableDEPSansDetail.Visible = False
            rpt.lblAffFactureDEPSansDetail.Visible = False
            rpt.lblFactureDEPSansDetail.Visible = False
        End If

        'Met les labels dans les différentes terminaisons du rapport
        rpt.lblCoutMDO.Text = Lbl_CoutMDO.Text
        rpt.lblCoutDEP.Text = Lbl_CoutDEP.Text
        rpt.lblCoutPIECES.Text = Lbl_CoutPIECES.Text
        rpt.lblCoutGT.Text = Lbl_GrandTotalCout.Text
        rpt.lblFactureMDO.Text = Lbl_FactureMDO.Text
        rpt.lblFacturePIECES.Text = Lbl_FacturePIECES.Text
        rpt.lblFactureDEP.Text = Lbl_FactureDEP.Text
        rpt.lblFactureGT.Text = Lbl_GrandTotalFacture.Text
        rpt.lblAFacturerMDO.Text = Lbl_AFacturerMDO.Text
        rpt.lblAFacturerPIECES.Text = Lbl_AFacturerPIECES.Text
        rpt.lblAFacturerDEP.Text = Lbl_AFacturerDEP.Text
        rpt.lblAFacturerGT.Text = Lbl_GrandTotalAFacturer.Text
        rpt.lblProfitPIECES.Text = Lbl_ProfitPIECES.Text
        rpt.lblProfitDEP.Text = Lbl_ProfitDEP.Text
        rpt.lblProfitMDO.Text = Lbl_ProfitMDO.Text
        rpt.lblProfitGT.Text = Lbl_GrandTotalProfit.Text


        ' The label text is compared with 0 through Visual Basic's implicit string-to-number
        ' conversion. A negative profit turns red, and zero or a positive profit turns green. The
        ' same rule applies to the piece, labour and grand-total profits below.
        If Lbl_ProfitDEP.Text < 0 Then
            rpt.lblProfitDEP.ForeColor = Color.Red
        Else
            rpt.lblProfitDEP.ForeColor = Color.Green
        End If

        If Lbl_ProfitPIECES.Text < 0 Then
            rpt.lblProfitPIECES.ForeColor = Color.Red
        Else
            rpt.lblProfitPIECES.ForeColor = Color.Green
        End If

        If Lbl_ProfitMDO.Text < 0 Then
            rpt.lblProfitMDO.ForeColor = Color.Red
        Else
            rpt.lblProfitMDO.ForeColor = Color.Green
        End If

        If Lbl_GrandTotalProfit.Text < 0 Then
            rpt.lblProfitGT.ForeColor = Color.Red
        Else
            rpt.lblProfitGT.ForeColor = Color.Green
        End If

        ' The cursor is restored before the modal print dialog or the preview opens, so the user
        ' does not see a wait cursor while interacting with it.
        Me.Cursor = Cursors.Default

        ' False sends the report to the print dialog; True only opens a preview.
        If bShowOnly = False Then
            rpt.PrintDialog()
        Else
            rpt.ShowPreview()
        End If

    End Sub

End Class
