' Keeps the invoice's subtotal, taxes and grand total in step with the report's category
' summaries. Each summary label's SummaryCalculated handler copies its result into a shared total
' field and then calls CalculsTotaux, which rebuilds every figure from those fields. Because each
' handler triggers a full recalculation, the order in which the summaries finish does not matter:
' the labels reflect all totals once the last summary has fired. Which field feeds the subtotal
' depends on which detail band of each category is visible at the time of the call.
Imports DevExpress.XtraReports.UI

Partial Public Class XR_Facture
    Inherits Global.DevExpress.XtraReports.UI.XtraReport

#Region "Designer"

    ''' <summary>
    ''' Band visibility is what CalculsTotaux checks to decide which total of each category gets
    ''' counted.
    ''' </summary>
    Friend WithEvents DetailReport_DEPSansGroupe As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents lblSumDEP As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblSubTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaxe2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTaxe1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailReport_AJUSansGroupe As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents lblSumAJU As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailReport_MDOSommaire As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents lblSumMDOSommaire As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailReport_DEPSommaire As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents lblSumDEPSommaire As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailReport_AJUSommaire As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents DetailReport_PIECESSommaire As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents Detail9 As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents ReportHeader9 As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents ReportFooter9 As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents lblSumPIECESSommaire As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel92 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel91 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel90 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine28 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine29 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel87 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel88 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel89 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLine30 As DevExpress.XtraReports.UI.XRLine
#End Region

    Private Sub lblSumDEP_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumDEP.SummaryCalculated
        ' Until a summary fires, its field contributes whatever value it currently holds to the
        ' recalculation.
        TotalDEP = lblSumDEP.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumPIECES_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumPIECES.SummaryCalculated
        TotalPIECES = lblSumPIECES.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumAJU_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumAJU.SummaryCalculated
        TotalAJU = lblSumAJU.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumMDO_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumMDO.SummaryCalculated
        TotalMDO = lblSumMDO.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumDEPSommaire_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumDEPSommaire.SummaryCalculated
        TotalDEPSommaire = lblSumDEPSommaire.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumPIECESSommaire_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumPIECESSommaire.SummaryCalculated
        TotalPIECESSommaire = lblSumPIECESSommaire.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumAJUSommaire_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumAJUSommaire.SummaryCalculated
        TotalAJUSommaire = lblSumAJUSommaire.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumMDOSommaire_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumMDOSommaire.SummaryCalculated
        TotalMDOSommaire = lblSumMDOSommaire.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Private Sub lblSumMDOAvecGroupe_SummaryCalculated(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.TextFormatEventArgs) Handles lblSumMDOAvecGroupe.SummaryCalculated
        TotalMDOAvecGroupe = lblSumMDOAvecGroupe.Summary.GetResult()
        CalculsTotaux()
    End Sub

    Sub CalculsTotaux()
        ' Reset on every call so the repeated calls from the handlers recompute the subtotal
        ' rather than accumulate onto it.
        SubTotal = 0
        ' Each ElseIf chain counts at most one total per category, preferring SansGroupe, then
        ' Sommaire, then AvecGroupe. If MDOSansGroupe and MDOSommaire are both visible, only
        ' TotalMDO is added. With no band of a category visible, that category adds nothing.
        If DetailReport_MDOSansGroupe.Visible = True Then
            SubTotal += TotalMDO
        ElseIf DetailReport_MDOSommaire.Visible = True Then
            SubTotal += TotalMDOSommaire
        ElseIf DetailReport_MDOAvecGroupe.Visible = True Then
            SubTotal += TotalMDOAvecGroupe
        End If
        If DetailReport_DEPSansGroupe.Visible = True Then
            SubTotal += TotalDEP
        ElseIf DetailReport_DEPSommaire.Visible = True Then
            SubTotal += TotalDEPSommaire
        End If
        If DetailReport_PIECESSansGroupe.Visible = True Then
            SubTotal += TotalPIECES
        ElseIf DetailReport_PIECESSommaire.Visible = True Then
            SubTotal += TotalPIECESSommaire
        End If
        If DetailReport_AJUSansGroupe.Visible = True Then
            SubTotal += TotalAJU
        ElseIf DetailReport_AJUSommaire.Visible = True Then
            SubTotal += TotalAJUSommaire
        End If

        ' The "c" format renders amounts in the current culture's currency format.
        lblSubTotal.Text = Format(SubTotal, "c")
        ' Rates are percentages: with gFATaxe1EnCours = 5 and a subtotal of 100, Taxe1 shows 5.00.
        lblTaxe1.Text = Format(SubTotal * (ModuleTSM.gFATaxe1EnCours / 100), "c")
        ' Mode 0 applies the second rate to the subtotal alone, while mode 1 compounds it on the
        ' subtotal plus the first tax. With a 10 % second rate and the figures above, mode 0 gives
        ' 10.00 and mode 1 gives (100 + 5) × 10 % = 10.50. Any other mode value leaves lblTaxe2
        ' with its previous text.
        If ModuleTSM.gFAModeCalculTaxeEnCours = 0 Then
            lblTaxe2.Text = Format(SubTotal * (ModuleTSM.gFATaxe2EnCours / 100), "c")
        ElseIf ModuleTSM.gFAModeCalculTaxeEnCours = 1 Then
            ' The first tax is read back by converting the label's currency-formatted text, so the
            ' amount used is the displayed, rounded one.
            lblTaxe2.Text = Format((SubTotal + CDbl(lblTaxe1.Text)) * (ModuleTSM.gFATaxe2EnCours / 100), "c")
        End If
        ' Adds the two displayed tax amounts to the unrounded subtotal. In mode 1 above, this
        ' gives 5.00 + 10.50 + 100 = 115.50.
        lblTotal.Text = Format(CDbl(lblTaxe1.Text) + CDbl(lblTaxe2.Text) + SubTotal, "c")
    End Sub

    Private Sub lblSumDEPSommaire_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSumDEPSommaire.TextChanged

    End Sub
End Class
