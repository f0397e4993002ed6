' Computes and shows the current project's profitability and time figures, builds its revenue
' report, and records which rows are selected in several grids. Every database read goes through
' LectureFBReader into one OleDbDataReader that is read and then closed before the next query
' reuses it. Most queries are filtered by NoSeqEnCours, so that field must hold the current
' project's key before any refresh or report runs. RefreshFrameRentabilite fills the billed,
' to-bill and cost labels for labour, expenses and parts, then parses those labels back to get
' totals and profits. The RefreshNoSeq methods copy the selected grid row's key into a form field,
' and the RemplirTabl methods store every selected row's index and key in a two-row array.
Imports MlRuntime
Imports TenTec.Windows.iGridLib
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports TenTec.Windows.iGridLib.iGEnums
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI
Imports System.Collections.Generic

Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    Public Sub RefreshFrameRentabilite()
        Dim FBReader As OleDbDataReader = Nothing


        ' When gNA_Couts is 1 the whole profitability group is hidden and no query runs, so the
        ' labels keep whatever values they had before.
        If gNA_Couts = 1 Then
            GroupBoxRentabilite.Visible = False
        Else
            GroupBoxRentabilite.Visible = True

            ' In the normal mode, billed and to-bill amounts come from the detail tables and are
            ' split by invoice number: rows with a positive invoice number count as billed, and
            ' rows with 0 count as still to bill.
            If ProjetEnCoursATauxFixe = 0 Then
                GroupBoxRentabilite.Text = ml_string(1048, "Rentabilité")

                ' The time-entry selling column is taken from gsChampsEtVendant and pasted into
                ' the SQL, so it must be a valid column expression on EnregTemps.
                LectureFBReader(FBReader, "SELECT SUM(" & gsChampsEtVendant & ") FROM EnregTemps WHERE etNoFacture > 0 AND etNoProjets = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                ' SUM over no matching rows returns NULL, which arrives as DBNull and is shown as
                ' a zero amount instead.
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_FactureMDO.Text = FormatCurrency(FBReader.GetValue(0), 2)
                Else
                    Lbl_FactureMDO.Text = FormatCurrency(0, 2)
                End If
                FBReader.Close()

                LectureFBReader(FBReader, "SELECT SUM(" & gsChampsEtVendant & ") FROM EnregTemps WHERE etNoFacture = 0 AND etNoProjets = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_AFacturerMDO.Text = FormatCurrency(FBReader.GetValue(0), 2)
                Else
                    Lbl_AFacturerMDO.Text = FormatCurrency(0, 2)
                End If
                FBReader.Close()

                LectureFBReader(FBReader, "SELECT SUM(depVendant) FROM Depenses WHERE depNoFacture > 0 AND depNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_FactureDEP.Text = FormatCurrency(FBReader.GetValue(0), 2)
                Else
                    Lbl_FactureDEP.Text = FormatCurrency(0, 2)
                End If
                FBReader.Close()

                LectureFBReader(FBReader, "SELECT SUM(depVendant) FROM Depenses WHERE depNoFacture = 0 AND depNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_AFacturerDEP.Text = FormatCurrency(FBReader.GetValue(0), 2)
                Else
                    Lbl_AFacturerDEP.Text = FormatCurrency(0, 2)
                End If
                FBReader.Close()


                ' Parts are valued at net quantity times unit price: for example, 10 delivered, 2
                ' returned at 5.00 each gives 40.00.
                LectureFBReader(FBReader, "SELECT SUM((pipQteLivree - pipQteRetournee) * pipVendantUn) FROM PiecesProjets WHERE pipNoFacture > 0 AND pipNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_FacturePIECES.Text = FormatCurrency(FBReader.GetValue(0), 2)
                Else
                    Lbl_FacturePIECES.Text = FormatCurrency(0, 2)
                End If
                FBReader.Close()

                LectureFBReader(FBReader, "SELECT SUM((pipQteLivree - pipQteRetournee) * pipVendantUn) FROM PiecesProjets WHERE pipNoFacture = 0 AND pipNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_AFacturerPIECES.Text = FormatCurrency(FBReader.GetValue(0), 2)
                Else
                    Lbl_AFacturerPIECES.Text = FormatCurrency(0, 2)
                End If
                FBReader.Close()

            Else
                ' In fixed-rate mode, billed amounts are the per-category sums on the project's
                ' invoices, and to-bill is the fixed amount for that category minus what was
                ' billed.
                GroupBoxRentabilite.Text = ml_string(1610, "Rentabilité - Facturation à taux fixe")

                LectureFBReader(FBReader, "SELECT SUM(faVendantTemps) FROM Factures WHERE faNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_FactureMDO.Text = FormatCurrency(FBReader.GetValue(0), 2)
                    ' For example, TauxFixeMDOEnCours of 1000 with 600 already invoiced shows 400
                    ' to bill. If invoices exceed the fixed amount, the result is negative.
                    Lbl_AFacturerMDO.Text = FormatCurrency(TauxFixeMDOEnCours - FBReader.GetValue(0), 2)
                Else
                    Lbl_FactureMDO.Text = FormatCurrency(0, 2)
                    Lbl_AFacturerMDO.Text = FormatCurrency(TauxFixeMDOEnCours, 2)
                End If
                FBReader.Close()

                LectureFBReader(FBReader, "SELECT SUM(faVendantDepenses) FROM Factures WHERE faNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_FactureDEP.Text = FormatCurrency(FBReader.GetValue(0), 2)
                    Lbl_AFacturerDEP.Text = FormatCurrency(TauxFixeDEPEnCours - FBReader.GetValue(0), 2)
                Else
                    Lbl_FactureDEP.Text = FormatCurrency(0, 2)
                    Lbl_AFacturerDEP.Text = FormatCurrency(TauxFixeDEPEnCours, 2)
                End If
                FBReader.Close()

                LectureFBReader(FBReader, "SELECT SUM(faVendantPiecesProjets) FROM Factures WHERE faNoProjet = " & NoSeqEnCours.ToString, Nothing)
                FBReader.Read()
                If FBReader.GetValue(0) IsNot DBNull.Value Then
                    Lbl_FacturePIECES.Text = FormatCurrency(FBReader.GetValue(0), 2)
                    Lbl_AFacturerPIECES.Text = FormatCurrency(TauxFixePIECESEnCours - FBReader.GetValue(0), 2)
                Else
                    Lbl_FacturePIECES.Text = FormatCurrency(0, 2)
                    Lbl_AFacturerPIECES.Text = FormatCurrency(TauxFixePIECESEnCours, 2)
                End If
                FBReader.Close()
            End If

            ' Costs are computed the same way in both modes. They cover every row of the project
            ' whatever its invoice number, and the time-entry cost expression comes from
            ' sChampsCoutEnreg2.
            LectureFBReader(FBReader, "SELECT SUM(" & sChampsCoutEnreg2 & ") FROM EnregTemps WHERE etNoProjets = " & NoSeqEnCours.ToString, Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) IsNot DBNull.Value Then
                Lbl_CoutMDO.Text = FormatCurrency(FBReader.GetValue(0), 2)
            Else
                Lbl_CoutMDO.Text = FormatCurrency(0, 2)
            End If
            FBReader.Close()

            LectureFBReader(FBReader, "SELECT SUM(depMontant) FROM Depenses WHERE depNoProjet = " & NoSeqEnCours.ToString, Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) IsNot DBNull.Value Then
                Lbl_CoutDEP.Text = FormatCurrency(FBReader.GetValue(0), 2)
            Else
                Lbl_CoutDEP.Text = FormatCurrency(0, 2)
            End If
            FBReader.Close()

            LectureFBReader(FBReader, "SELECT SUM((pipQteLivree - pipQteRetournee) * pipCoutUn) FROM PiecesProjets WHERE pipNoProjet = " & NoSeqEnCours.ToString, Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) IsNot DBNull.Value Then
                Lbl_CoutPIECES.Text = FormatCurrency(FBReader.GetValue(0), 2)
            Else
                Lbl_CoutPIECES.Text = FormatCurrency(0, 2)
            End If
            FBReader.Close()

            ' Totals and profits are rebuilt by parsing the formatted label text with CDbl. This
            ' relies on FormatCurrency and CDbl using the same current culture, so changing how
            ' these labels are formatted would break the sums.
            Lbl_GrandTotalCout.Text = FormatCurrency(CDbl(Lbl_CoutMDO.Text) + CDbl(Lbl_CoutDEP.Text) + CDbl(Lbl_CoutPIECES.Text), 2)
            Lbl_GrandTotalFacture.Text = FormatCurrency(CDbl(Lbl_FactureMDO.Text) + CDbl(Lbl_FactureDEP.Text) + CDbl(Lbl_FacturePIECES.Text), 2)
            Lbl_GrandTotalAFacturer.Text = FormatCurrency(CDbl(Lbl_AFacturerMDO.Text) + CDbl(Lbl_AFacturerDEP.Text) + CDbl(Lbl_AFacturerPIECES.Text), 2)
            ' Profit per category is billed plus to-bill minus cost: for example, 600 + 400 − 700
            ' gives 300.
            Lbl_ProfitMDO.Text = FormatCurrency(CDbl(Lbl_FactureMDO.Text) + CDbl(Lbl_AFacturerMDO.Text) - CDbl(Lbl_CoutMDO.Text), 2)
            Lbl_ProfitDEP.Text = FormatCurrency(CDbl(Lbl_FactureDEP.Text) + CDbl(Lbl_AFacturerDEP.Text) - CDbl(Lbl_CoutDEP.Text), 2)
            Lbl_ProfitPIECES.Text = FormatCurrency(CDbl(Lbl_FacturePIECES.Text) + CDbl(Lbl_AFacturerPIECES.Text) - CDbl(Lbl_CoutPIECES.Text), 2)
            Lbl_GrandTotalProfit.Text = FormatCurrency(CDbl(Lbl_GrandTotalFacture.Text) + CDbl(Lbl_GrandTotalAFacturer.Text) - CDbl(Lbl_GrandTotalCout.Text), 2)

            ' Only a strictly negative profit is painted red; zero and positive values are green.
            If CDbl(Lbl_ProfitMDO.Text) < 0 Then
                Lbl_ProfitMDO.ForeColor = System.Drawing.Color.Red
            Else
                Lbl_ProfitMDO.ForeColor = System.Drawing.Color.Green
            End If

            If CDbl(Lbl_ProfitDEP.Text) < 0 Then
                Lbl_ProfitDEP.ForeColor = System.Drawing.Color.Red
            Else
                Lbl_ProfitDEP.ForeColor = System.Drawing.Color.Green
            End If

            If CDbl(Lbl_ProfitPIECES.Text) < 0 Then
                Lbl_ProfitPIECES.ForeColor = System.Drawing.Color.Red
            Else
                Lbl_ProfitPIECES.ForeColor = System.Drawing.Color.Green
            End If


            If CDbl(Lbl_GrandTotalProfit.Text) < 0 Then
                Lbl_GrandTotalProfit.ForeColor = System.Drawing.Color.Red
            Else
                Lbl_GrandTotalProfit.ForeColor = System.Drawing.Color.Green
            End If

        End If

    End Sub
    ''' <summary>
    ''' Shows time statistics for the current project from a single grouped query. Because the query
    ''' uses an inner join, it returns a row only when the project has at least one time entry;
    ''' otherwise every label shows zero.
    ''' </summary>
    Public Sub RefreshDataStats()
        Dim FBReader As OleDbDataReader = Nothing

        ' Columns are the duration weighted by etFacteurTemps, the raw duration, the project
        ' estimate, and the cost expression from sChampsCoutEnreg2. Grouping by pjTempsEstime lets
        ' the estimate sit beside the sums.
        LectureFBReader(FBReader, "SELECT SUM(etDureeDix * etFacteurTemps), SUM(etDureeDix), pjTempsEstime, SUM(" & sChampsCoutEnreg2 & ") FROM Projets JOIN EnregTemps ON etNoProjets = pjNoSeq WHERE pjNoSeq = " & NoSeqEnCours.ToString & " GROUP BY pjTempsEstime", Nothing)

        If FBReader.Read() = True Then
            lblTempsInclSuppl.Text = Format(FBReader.GetValue(0), "n2")
            lblTempsEffectue.Text = Format(FBReader.GetValue(1), "n2")
            lblTempsEstime.Text = Format(FBReader.GetValue(2), "n2")
            ' The percentage is computed only when the estimate is positive: 30 hours done on a
            ' 40-hour estimate shows 75.00%. A zero estimate shows the N/A text instead.
            If FBReader.GetValue(2) > 0 Then
                lblPCTEffectue.Text = Format(FBReader.GetValue(1) / FBReader.GetValue(2), "Percent")
            Else
                lblPCTEffectue.Text = ml_string(182, "N/A")
            End If
            lblCoutCourant.Text = Format(FBReader.GetValue(3), "c2")
        Else
            lblTempsInclSuppl.Text = Format(0, "n2")
            lblTempsEffectue.Text = Format(0, "n2")
            lblTempsEstime.Text = Format(0, "n2")
            ' With no time entries the percentage shows 0%, not N/A.
            lblPCTEffectue.Text = Format(0, "Percent")
            lblCoutCourant.Text = Format(0, "c2")
        End If
        FBReader.Close()

    End Sub
    ''' <summary>
    ''' Sets NoSeqEnCoursImage to the key in column 3 of the first selected image row, re-read from
    ''' PHOTOSPROJETS, or to 0 when nothing is selected. The first row is read without checking
    ''' Read's result, so the key in the grid is expected to exist in the table.
    ''' </summary>
    Public Sub RefreshNoSeqImages()
        Dim Lbls As New List(Of Label)
        Dim Pics As New List(Of PictureBox)

        If DataGridViewImages.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, "SELECT ppNoSeq FROM PHOTOSPROJETS WHERE ppNoSeq = " & DataGridViewImages.SelectedRows(0).Cells(3).Value, Nothing)
            FBReader.Read()
            NoSeqEnCoursImage = FBReader.GetValue(0)
            FBReader.Close()
        Else
            NoSeqEnCoursImage = 0
        End If


    End Sub
    ''' <summary>
    ''' Does the same for documents: takes the key from column 3, looks it up in DOCUMENTSPROJETS,
    ''' and falls back to 0 when no row is selected.
    ''' </summary>
    Public Sub RefreshNoSeqDocuments()
        Dim Lbls As New List(Of Label)
        Dim Pics As New List(Of PictureBox)

        If DataGridViewDocuments.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, "SELECT dpNoSeq FROM DOCUMENTSPROJETS WHERE dpNoSeq = " & DataGridViewDocuments.SelectedRows(0).Cells(3).Value, Nothing)
            FBReader.Read()
            NoSeqEnCoursDocument = FBReader.GetValue(0)
            FBReader.Close()
        Else
            NoSeqEnCoursDocument = 0
        End If

    End Sub
    ''' <summary>
    ''' The revenue and expense report of the selected project on XR_CompilTempsProjets: its header
    ''' filled as LanceImpression fills it, the project's expenses in their section with their sums,
    ''' and its revenues, then their total, in the section that lists expenses without detail. The
    ''' labour and parts sections, the criteria and the time and profitability footer stay out.
    ''' bShowOnly previews it; otherwise it is printed.
    ''' </summary>
    Public Sub LanceImpressionRevenus(ByVal bShowOnly As Boolean)
        Dim rpt As New XR_CompilTempsProjets
        Dim dtDEP As New DataTable
        Dim dtREV As New DataTable
        Dim FBReader As OleDbDataReader = Nothing

        ' The expense columns fetched here are the ones the DEP section of XR_CompilTempsProjets
        ' binds to, sorted by date.
        FillDataGrid(dtDEP, "SELECT depVendantUn, depCoutUn, depQte, depDate, depMontant, depVendant, depReference, depDescription, MontantFacture, depNoFacture FROM V_Depenses WHERE PJNOSEQ = " & NoSeqEnCours.ToString & " ORDER BY depDate")
        ' In this SQL, || joins the description and reference with two spaces into AffFacture. The
        ' amount is aliased MontantFacture so it fills the same column the no-detail section
        ' displays.
        FillDataGrid(dtREV, "SELECT revDate, (revDescription || '  ' || revReference) AS AffFacture, revMontant AS MontantFacture FROM Revenus WHERE revNoProjet = " & NoSeqEnCours.ToString & " ORDER BY revDate, revNoSeq")
        For Each r As DataRow In dtREV.Rows
            ' Each revenue line is prefixed with its short date, for example the date, two spaces,
            ' then the description and reference.
            r("AffFacture") = Format(r("revDate"), "d") & "  " & r("AffFacture").ToString
        Next
        ' A total row is added, carrying Lbl_AffTotalREV's text and the sum. The sum is computed
        ' before this row is added, so it is not counted in itself; for example, revenues of 100
        ' and 250 give a total row of 350. An empty table gets an explicit 0.
        dtREV.Rows.Add(DBNull.Value, Lbl_AffTotalREV.Text, If(dtREV.Rows.Count = 0, 0, dtREV.Compute("SUM(MontantFacture)", "")))

        ' Only the first row of ReglesCompil is used. An rcTypeNoProjet of "2" selects
        ' Lbl_Feuille20's text for the project number, and any other value selects Lbl_Feuille18's
        ' text.
        LectureFBReader(FBReader, "SELECT rcTypeNoProjet, rcCIEName FROM ReglesCompil", Nothing)
        FBReader.Read()
        rpt.lblNoProjet.Text = If(FBReader.GetValue(0).ToString = "2", Lbl_Feuille20.Text, Lbl_Feuille18.Text)
        ' The company name is used for both the header and the footer, and an empty string is used
        ' when it is NULL.
        rpt.lblHeader.Text = If(FBReader.IsDBNull(1), "", FBReader.GetString(1))
        rpt.lblFooter.Text = If(FBReader.IsDBNull(1), "", FBReader.GetString(1))
        FBReader.Close()
        rpt.lblTitre.Text = GroupBox4.Text & " / " & rpt.lblDEPTitre.Text
        rpt.lblDescription.Text = Lbl_Feuille4.Text
        rpt.lblCreeLe.Text = Lbl_Feuille0.Text
        rpt.lblCLNom.Text = Lbl_Feuille8.Text
        rpt.lblCLAdresse.Text = Lbl_Feuille11.Text
        rpt.lblCLVille.Text = Lbl_Feuille12.Text
        rpt.lblCLContact.Text = Lbl_Feuille10.Text
        rpt.lblCLTelephone.Text = Lbl_Feuille9.Text
        rpt.lblAffCritere.Visible = False
        rpt.lblCritEmployes.Visible = False
        rpt.lblCritPeriode.Visible = False
        rpt.lblCritActivites.Visible = False
        ' Hiding these bands removes the labour and parts sections, along with the time and
        ' profitability footer, from the printout.
        rpt.DetailReport_MDO.Visible = False
        rpt.DetailReport_MDOSansDetail.Visible = False
        rpt.DetailReport_PIECES.Visible = False
        rpt.DetailReport_PIECESSansDetail.Visible = False
        rpt.ReportFooterBand1.Visible = False

        ' The expenses, all in one group.
        rpt.DetailReport_DEP.DataSource = dtDEP
        ' The group heading and invoice caption are hidden so all expenses print as one ungrouped
        ' list.
        rpt.lblGroupementDEP.Visible = False
        rpt.lblAffFactureDEP.Visible = False

        ' The revenues: their description and amount only.
        rpt.DetailReport_DEPSansDetail.DataSource = dtREV
        ' The no-detail section is reused for revenues: it is retitled with GroupBox4's text, and
        ' only the amount column is kept, under the "Montant" caption.
        rpt.XrLabel37.Text = GroupBox4.Text
        rpt.lblGroupeFactureSansDetail.Text = ""
        rpt.lblAffFactureDEPSansDetail.Text = ml_string(868, "Montant")
        rpt.lblAffCoutDEPSansDetail.Visible = False
        rpt.lblCoutDEPSansDetail.Visible = False
        rpt.lblAffFacturableDEPSansDetail.Visible = False
        rpt.lblFacturableDEPSansDetail.Visible = False

        ' False opens the print dialog; true opens a preview only.
        If bShowOnly = False Then
            rpt.PrintDialog()
        Else
            rpt.ShowPreview()
        End If
    End Sub
    ''' <summary>
    ''' Sets NoSeqEnCoursREV from column 4 of the first selected revenue row, confirmed against
    ''' Revenus, or sets it to 0 when nothing is selected.
    ''' </summary>
    Public Sub RefreshNoSeqREV()
        Dim Lbls As New List(Of Label)
        Dim Pics As New List(Of PictureBox)

        If DataGridViewREV.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, "SELECT revNoSeq FROM Revenus WHERE revNoSeq = " & DataGridViewREV.SelectedRows(0).Cells(4).Value, Nothing)
            FBReader.Read()
            NoSeqEnCoursREV = FBReader.GetValue(0)
            FBReader.Close()
        Else
            NoSeqEnCoursREV = 0
        End If

    End Sub
    ''' <summary>
    ''' Sets NoSeqEnCoursDEP the same way, but finds the key by the column named NoSeq rather than
    ''' by position.
    ''' </summary>
    Public Sub RefreshNoSeqDEP()
        Dim Lbls As New List(Of Label)
        Dim Pics As New List(Of PictureBox)

        If DataGridViewDEP.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, "SELECT depNoSeq FROM Depenses WHERE depNoSeq = " & DataGridViewDEP.SelectedRows(0).Cells("NoSeq").Value, Nothing)
            FBReader.Read()
            NoSeqEnCoursDEP = FBReader.GetValue(0)
            FBReader.Close()
        Else
            NoSeqEnCoursDEP = 0
        End If

    End Sub
    ''' <summary>
    ''' Works in two passes: the first counts the selected rows so the array can be sized, and the
    ''' second fills it. Row 0 holds the grid index and row 1 holds the column 3 key; for example,
    ''' with rows 1 and 4 selected, column 0 holds (1, key of row 1) and column 1 holds (4, key of
    ''' row 4).
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        Dim j As Integer = 0
        Dim i As Integer = 0

        Me.NB_SelectedRowsEnCours = 0
        For j = 0 To Me.DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Selected = True Then
                Me.NB_SelectedRowsEnCours = Me.NB_SelectedRowsEnCours + 1
            End If
        Next

        ' The second dimension is sized to exactly NB_SelectedRowsEnCours, so the filling loop
        ' must see the same selection as the counting loop.
        ReDim sTablSelectedRows(1, Me.NB_SelectedRowsEnCours - 1)

        i = 0
        For j = 0 To Me.DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Selected = True Then
                sTablSelectedRows(0, i) = j
                sTablSelectedRows(1, i) = Me.DataGridView1.Rows(j).Cells(3).Value
                i = i + 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Mirrors RemplirTabl_sTablSelectedRows for the image grid, filling
    ''' NB_SelectedRowsEnCoursImages and sTablSelectedRowsImages with each selected row's index and
    ''' column 3 key.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsImages()
        Dim j As Integer = 0
        Dim i As Integer = 0

        Me.NB_SelectedRowsEnCoursImages = 0
        For j = 0 To Me.DataGridViewImages.RowCount - 1
            If DataGridViewImages.Rows(j).Selected = True Then
                Me.NB_SelectedRowsEnCoursImages = Me.NB_SelectedRowsEnCoursImages + 1
            End If
        Next

        ReDim sTablSelectedRowsImages(1, Me.NB_SelectedRowsEnCoursImages - 1)

        i = 0
        For j = 0 To Me.DataGridViewImages.RowCount - 1
            If DataGridViewImages.Rows(j).Selected = True Then
                sTablSelectedRowsImages(0, i) = j
                sTablSelectedRowsImages(1, i) = Me.DataGridViewImages.Rows(j).Cells(3).Value
                i = i + 1
            End If
        Next

    End Sub
End Class
