' Colors billed-amount labels in a DevExpress report just before they print, by comparing each one
' with its billable counterpart. Every BeforePrint handler passes a label pair to one shared
' method.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Partial Public Class XR_CompilTempsProjets
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' The parameters are untyped, so Text and ForeColor are late-bound and any control exposing
    ''' them works.
    ''' </summary>
    Public Sub RefreshCouleurFacture(ByVal LblFac, ByVal lblFacturable2)
        ' An empty or non-numeric Text makes CDbl throw. The exception is swallowed and ForeColor
        ' stays reset to the inherited default. CDbl parses with the current culture, so the decimal
        ' separator must match the formatted label text.
        Try
            LblFac.ForeColor = Color.Empty
            ' Example: 80 against 100 gives orange, 100 against 100 green, 0 against 100 red, and
            ' 0 against -5 green because the first test wins.
            If CDbl(LblFac.Text) >= CDbl(lblFacturable2.Text) Then
                LblFac.ForeColor = Color.Green
            ElseIf CDbl(LblFac.Text) < CDbl(lblFacturable2.Text) And CDbl(LblFac.Text) > 0 Then
                LblFac.ForeColor = Color.Orange
            ElseIf CDbl(LblFac.Text) <= 0 Then
                LblFac.ForeColor = Color.Red
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lblFieldFacture_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFieldFacture.BeforePrint
        RefreshCouleurFacture(lblFieldFacture, lblFieldFacturable)
    End Sub

    Private Sub lblSumFacture_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblSumFacture.BeforePrint
        RefreshCouleurFacture(lblSumFacture, lblSumFacturable)
    End Sub

    Private Sub lblSumFacturable_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblSumFacturable.BeforePrint
        ' This recolors the billed sum label rather than itself, so that label is evaluated again
        ' once its billable total prints.
        RefreshCouleurFacture(lblSumFacture, lblSumFacturable)
    End Sub

    Private Sub lblSumDEPFacture_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblSumDEPFacture.BeforePrint
        RefreshCouleurFacture(lblSumDEPFacture, lblSumDEPFacturable)
    End Sub

    Private Sub lblFieldDEPFacture_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblFieldDEPFacture.BeforePrint
        RefreshCouleurFacture(lblFieldDEPFacture, lblFieldDEPFacturable)
    End Sub
End Class
