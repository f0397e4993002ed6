' A DevExpress report whose constructor calls InitializeComponent, holding Double totals that all
' start at zero, and whose Dispose frees its components container before the base report.
Imports DevExpress.XtraReports.UI
Imports SelsaTor.GlobalVariable

Partial Public Class XR_Facture 
    Inherits DevExpress.XtraReports.UI.XtraReport

    Private components As System.ComponentModel.IContainer

    Private TotalMDO As Double = 0
    Private TotalDEP As Double = 0
    Private TotalPIECES As Double = 0
    Private TotalAJU As Double = 0
    Private SubTotal As Double = 0
    Private TotalMDOAvecGroupe As Double = 0
    Private TotalMDOSommaire As Double = 0
    Private TotalDEPSommaire As Double = 0
    Private TotalPIECESSommaire As Double = 0
    Private TotalAJUSommaire As Double = 0
    Private SubTotalSommaire As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call and only if it was created;
        ' the base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
