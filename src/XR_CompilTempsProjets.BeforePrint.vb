' Five BeforePrint handlers each pass an invoiced-amount label and its matching invoiceable label
' to RefreshCouleurFacture. The call therefore runs each time the reporting engine is about to
' print that label. The handlers share no state, and each pairing is fixed in its own handler.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Partial Public Class XR_CompilTempsProjets
    Inherits DevExpress.XtraReports.UI.XtraReport

#Region "Coloration"

			''' <summary>
			''' The argument order is the invoiced label first and the invoiceable label second, and
			''' every handler here keeps that order.
			''' </summary>
			Private Sub lblSumPIECESFacture_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblSumPIECESFacture.BeforePrint
				RefreshCouleurFacture(Me.lblSumPIECESFacture, Me.lblSumPIECESFacturable)
			End Sub

			Private Sub lblFieldPIECESFacture_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFieldPIECESFacture.BeforePrint
				RefreshCouleurFacture(Me.lblFieldPIECESFacture, Me.lblFieldPIECESFacturable)
			End Sub

			Private Sub lblFactureMDOSansDetail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFactureMDOSansDetail.BeforePrint
				RefreshCouleurFacture(Me.lblFactureMDOSansDetail, Me.lblFacturableMDOSansDetail)
			End Sub

			Private Sub lblFactureDEPSansDetail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFactureDEPSansDetail.BeforePrint
				RefreshCouleurFacture(Me.lblFactureDEPSansDetail, Me.lblFacturableDEPSansDetail)
			End Sub

			''' <summary>
			''' This pairs the PIECES SansDetail label with its Facturable counterpart, like the MDO
			''' and DEP handlers above.
			''' </summary>
			Private Sub lblFacturePIECESSansDetail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFacturePIECESSansDetail.BeforePrint
				RefreshCouleurFacture(Me.lblFacturePIECESSansDetail, Me.lblFacturablePIECESSansDetail)
			End Sub
#End Region


End Class
