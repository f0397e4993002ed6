' Shows the time entries billed on the current invoice in IGridTEMPS, groups them by the user's
' choice and adds subtotals. RefreshIGridCompil queries V_COMPILTEMPSPROJETS for rows whose
' etNoFacture equals NoSeqEnCours, lays out the columns, then groups by the key picked in
' ComboBox1 and calls AdjustSubtotals. The grouping calls find columns by the keys that
' RefreshIGridCompil assigns. The combo handler regroups the loaded rows without querying again
' and stores the choice in gs5RappProjetGroupePar, which FormClosing writes to config.cfg along
' with the other report settings.
Option Strict Off
Option Explicit On
Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call: a new DataTable is filled, then every column's
    ''' header, format, key and width is set again.
    ''' </summary>
    Public Sub RefreshIGridCompil(Optional ByVal NoProjet As Integer = 999999, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)
        Dim dt As DataTable

        ' 999999 marks "no project given", so NoProjet then takes the current invoice sequence.
        If NoProjet = 999999 Then NoProjet = NoSeqEnCours
        ' This runs after the line above, so when NoSeqEnCours is 0, NoProjet stays 0 and the
        ' query then filters on etNoFacture = 9999999999 instead of 0.
        If NoSeqEnCours = 0 Then NoSeqEnCours = 9999999999

        dt = New DataTable
        ' Rows with etModeInsertionTemps = 1 get NULL start and end times, so those cells show
        ' blank. The select order fixes the grid indexes used below: 0 Activite through 9
        ' etFacteurTemps, 10 the cost expression in sChampsCoutEnreg, 11 etVendant and 12 etNoSeq.
        ' The cost expression must therefore give exactly one column.
        FillDataGrid(dt, "SELECT Activite, sDateJour AS DateJour, PROJET, pjDescription, emNoEmpl, NomComplet, " & "(CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etDebut END) AS etDebut, " & " (CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etFin END) AS etFin, etDureeDix, etFacteurTemps, " & sChampsCoutEnreg & ", " & gsChampsEtVendant & " AS etVendant, etNoSeq FROM V_COMPILTEMPSPROJETS WHERE " & " etNoFacture = " & NoSeqEnCours.ToString)
        IGridTEMPS.FillWithData(dt)

        With IGridTEMPS
            .RowMode = True
            .RowSelectionInCellMode = TenTec.Windows.iGridLib.iGRowSelectionInCellModeTypes.CompleteRow
            .ReadOnly = True
            .Header.Cells(0, 0).Value = MLString.ml_string(483, "Activité")
            .Header.Cells(0, 0).Font = New Font("Tahoma", 8, FontStyle.Bold)
            ' Grouping and other code refer to columns by these keys, not by their position.
            .Cols(0).Key = "ColActivite"
            .Header.Cells(0, 1).Value = MLString.ml_string(468, "Date")
            .Header.Cells(0, 1).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Header.Cells(0, 1).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            ' "{0:d}" shows the short date of the current culture.
            .Cols(1).CellStyle.FormatString = "{0:d}"
            .Cols(1).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(1).Key = "ColDate"
            .Header.Cells(0, 2).Value = MLString.ml_string(587, "Projet")
            .Header.Cells(0, 2).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(2).Key = "Col2"
            .Header.Cells(0, 3).Value = MLString.ml_string(43, "Description")
            .Header.Cells(0, 3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(3).Key = "Col3"
            .Header.Cells(0, 4).Value = MLString.ml_string(717, "# empl.")
            .Header.Cells(0, 4).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Header.Cells(0, 4).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(4).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(4).Key = "ColNoEmpl"
            .Header.Cells(0, 5).Value = MLString.ml_string(506, "Employé")
            .Header.Cells(0, 5).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(5).Key = "ColEmpl"
            .Header.Cells(0, 6).Value = MLString.ml_string(474, "Début")
            .Header.Cells(0, 6).Font = New Font("Tahoma", 8, FontStyle.Bold)
            ' "{0:HH:mm}" shows a 24-hour time, for example 13:05, and a NULL time shows as an
            ' empty cell.
            .Cols(6).CellStyle.FormatString = "{0:HH:mm}"
            .Header.Cells(0, 6).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(6).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(6).Key = "Col4"
            .Header.Cells(0, 7).Value = MLString.ml_string(473, "Fin")
            .Header.Cells(0, 7).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(7).CellStyle.FormatString = "{0:HH:mm}"
            .Header.Cells(0, 7).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(7).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(7).Key = "Col5"
            .Header.Cells(0, 8).Value = MLString.ml_string(599, "Durée")
            .Header.Cells(0, 8).Font = New Font("Tahoma", 8, FontStyle.Bold)
            ' Duration and time factor both show two decimals, for example 7.5 shows as 7.50.
            .Cols(8).CellStyle.FormatString = "{0:n2}"
            .Header.Cells(0, 8).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(8).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(8).Key = "Col6"
            .Header.Cells(0, 9).Value = MLString.ml_string(489, "Facteur temps")
            .Header.Cells(0, 9).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(9).CellStyle.FormatString = "{0:n2}"
            .Header.Cells(0, 9).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(9).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Cols(9).Key = "Col7"
            .Header.Cells(0, 10).Value = MLString.ml_string(597, "Coût")
            .Header.Cells(0, 10).Font = New Font("Tahoma", 8, FontStyle.Bold)
            ' "{0:c}" uses the current culture's currency format.
            .Cols(10).CellStyle.FormatString = "{0:c}"
            .Cols(10).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(10).Key = "ColCout"
            .Header.Cells(0, 11).Value = MLString.ml_string(965, "Facturé")
            .Header.Cells(0, 11).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(11).CellStyle.FormatString = "{0:c}"
            .Cols(11).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(11).Key = "ColVendant"

            .Cols(0).Width = 76
            .Cols(1).Width = 76
            .Cols(2).Width = 74
            .Cols(3).Width = 200
            .Cols(4).Width = 40
            .Cols(5).Width = 120
            .Cols(6).Width = 50
            .Cols(7).Width = 50
            .Cols(8).Width = 85
            .Cols(9).Width = 55
            .Cols(10).Width = 80
            .Cols(11).Width = 80

            ' When gNA_Couts is 1, the billed column is hidden, though its data stays loaded.
            If gNA_Couts = 1 Then .Cols(11).Visible = False
            ' Column 12 is etNoSeq. It stays in each row but is never shown.
            .Cols(12).Visible = False

            .GroupObject.Clear()

            ' Any index other than 1 or 2, including -1 when nothing is selected, groups by
            ' activity.
            If ComboBox1.SelectedIndex = 0 Then
                .GroupObject.Add("ColActivite")
            ElseIf ComboBox1.SelectedIndex = 1 Then
                .GroupObject.Add("ColDate")
            ElseIf ComboBox1.SelectedIndex = 2 Then
                .GroupObject.Add("ColEmpl")
            Else
                .GroupObject.Add("ColActivite")
            End If
            .Group()

            ' Subtotals are added after Group(), because they are built on the groups that call
            ' creates.
            AdjustSubtotals()
        End With
    End Sub

    Private Sub AdjustSubtotals()
        ' Subtotals from an earlier refresh are removed first, then added again for the current
        ' grouping.
        iGSubtotalManager.HideSubtotals(IGridTEMPS)
        iGSubtotalManager.ShowSubtotalsInCells = True
        ' Totals columns 8, 10 and 11, which are duration, cost and billed amount.
        iGSubtotalManager.ShowSubtotals(IGridTEMPS, 8, 10, 11)
    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted
        ' There is no Else branch here, so an index above 2 leaves the grid ungrouped and
        ' gs5RappProjetGroupePar unchanged.
        IGridTEMPS.GroupObject.Clear()

        If ComboBox1.SelectedIndex = 0 Then
            IGridTEMPS.GroupObject.Add("ColActivite")
            ' These words are what FormClosing saves into slot 5 of the configuration.
            gs5RappProjetGroupePar = "activite"
        ElseIf ComboBox1.SelectedIndex = 1 Then
            IGridTEMPS.GroupObject.Add("ColDate")
            gs5RappProjetGroupePar = "date"
        ElseIf ComboBox1.SelectedIndex = 2 Then
            IGridTEMPS.GroupObject.Add("ColEmpl")
            gs5RappProjetGroupePar = "employe"
        End If
        IGridTEMPS.Group()
    End Sub

    Private Sub Frm_Facturation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each setting goes into a fixed slot of gTablFichier, and numeric or boolean values are
        ' turned into text with CStr, before the whole array is written.
        gTablFichier(20) = gs20EtatFacture1
        gTablFichier(21) = gs21EtatFacture2
        gTablFichier(22) = gs22EtatFacture3
        gTablFichier(23) = gs23EtatFacture4
        gTablFichier(24) = gs24EtatFacture5
        gTablFichier(5) = gs5RappProjetGroupePar
        gTablFichier(30) = gs30RappFactureMDOGroupePar
        gTablFichier(31) = CStr(g31RappFactureImpDetailMDO)
        gTablFichier(32) = CStr(g32RappFactureImpDetailDEP)
        gTablFichier(33) = CStr(g33RappFactureImpDetailAJU)
        gTablFichier(38) = CStr(g38RappFactureImpDetailPIECES)
        ' The file is written on every close, whether or not any setting changed.
        WriteFile("config.cfg", gTablFichier)
    End Sub

End Class
