''' <summary>
''' Shows and edits the two tax amounts and the tax calculation mode of the invoice whose sequence
''' number is Frm_Facturation.NoSeqEnCours. Load fills the controls from the Factures row, and
''' Enregistrer writes all three values back in one UPDATE; Annuler closes without saving.
''' </summary>
Public Class Frm_FacturationAjustTaxes

    Private Sub Frm_FacturationAjustTaxes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim con As New OleDb.OleDbConnection
        Try
        LectureFBReader(reader, "SELECT faTaxe1, faTaxe2, faModeCalculTaxe FROM Factures WHERE faNoSeq = " & Frm_Facturation.NoSeqEnCours, con)
        reader.Read()

        txtTaxe1.Text = reader.GetValue(0).ToString()
        txtTaxe2.Text = reader.GetValue(1).ToString()

        ' Stored mode 0 checks the first button and 1 the second; any other value leaves both
        ' radio buttons as they were.
        If reader.GetValue(2) = 0 Then
            Me.RadioButtonTaxe1.Checked = True
        ElseIf reader.GetValue(2) = 1 Then
            Me.RadioButtonTaxe2.Checked = True
        End If

        Finally
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try

        LblAff_Taxe1.Text = gLabelTaxe1
        LblAff_Taxe2.Text = gLabelTaxe2

        Me.GroupBoxCalculTaxe.Text = ml_string(944, "Mode de calcul ") & gLabelTaxe2
        ' The captions state the two modes: mode 0 applies the second tax rate to the subtotal
        ' alone, and mode 1 applies it to the subtotal plus the first tax.
        Me.RadioButtonTaxe1.Text = gLabelTaxe2 & ml_string(945, " = Sous-total * taux ") & gLabelTaxe2
        Me.RadioButtonTaxe2.Text = gLabelTaxe2 & ml_string(946, " = (Sous-total + ") & gLabelTaxe1 & ml_string(947, ") * taux ") & gLabelTaxe2

    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click

        ' Defaults to "0" so the UPDATE still gets a mode when neither button is checked.
        Dim modeCalculTaxes As String = "0"
        If Me.RadioButtonTaxe1.Checked = True Then
            modeCalculTaxes = "0"
        ElseIf Me.RadioButtonTaxe2.Checked = True Then
            modeCalculTaxes = "1"
        End If

        ExecuteQuery("UPDATE Factures SET faTaxe1 = " & FormatValMoneyDBase(txtTaxe1.Text) & ", faTaxe2 = " & FormatValMoneyDBase(txtTaxe2.Text) & ", faModeCalculTaxe = " & modeCalculTaxes & " WHERE faNoSeq = " & Frm_Facturation.NoSeqEnCours)

        Me.Close()
    End Sub

End Class
