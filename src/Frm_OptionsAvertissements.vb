''' <summary>
''' Edits the three warning settings kept in ReglesCompil: a daily maximum of hours, a weekly
''' minimum of hours and an overlap-warning flag. Load reads the first row into two text boxes and a
''' checkbox. The numbers are formatted with FormatString "nombre2" on load and again whenever
''' either box loses focus. The save button and the Enter key in either box both run Enregistrer,
''' which checks the ranges, writes all three columns in one UPDATE and closes the form.
''' </summary>
Public Class Frm_OptionsAvertissements

    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    Sub Enregistrer()
        Dim sChkChevauche As String

        ' Val yields 0 for text that is not numeric, so "abc" fails this first check. On either
        ' failure the offending box gets focus with its text selected, and the form stays open.
        If Val(txtHresMaxJour.Text) < 2.0# Or Val(txtHresMaxJour.Text) > 24.0# Then
            MsgBox(MLString.ml_string(841, "Veuillez inscrire une valeur comprise entre 2 et 24 pour le temps maximum quotidien!"))
            txtHresMaxJour.Focus()
            txtHresMaxJour.SelectAll()
        ElseIf Val(txtHresMinSem.Text) < 0.0# Or Val(txtHresMinSem.Text) > 168.0# Then
            MsgBox(MLString.ml_string(842, "Veuillez inscrire une valeur comprise entre 0 et 168 pour le temps minimum hebdomadaire!"))
            txtHresMinSem.Focus()
            txtHresMinSem.SelectAll()
        Else
            ' The flag goes into the SQL as a bare 1 or 0 literal, the same values Load compares
            ' against.
            If chkAvertChevauche.CheckState = CheckState.Checked Then
                sChkChevauche = "1"
            Else
                sChkChevauche = "0"
            End If
            ExecuteQuery("UPDATE ReglesCompil SET RCGENAVERTJOUR = " & FormatValMoneyDBase(txtHresMaxJour.Text) & " , RCGENAVERTSEM = " & FormatValMoneyDBase(txtHresMinSem.Text) & ", RCGENAVERTCHEVAUCHE = " & sChkChevauche & "")

            Me.Close()
        End If

    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' When bProvLoadApp is True, End terminates the whole application instead of only closing
        ' this form.
        If bProvLoadApp = True Then
            End
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Frm_OptionsAvertissements_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rec As OleDb.OleDbDataReader = Nothing

        LectureFBReader(rec, "SELECT rcGENAVERTJOUR, rcGENAVERTSEM, rcGENAVERTCHEVAUCHE FROM ReglesCompil", Nothing)

        'Ouvrir, lire et fermer le recordset
        rec.Read()
        txtHresMaxJour.Text = rec.GetString(0)
        txtHresMinSem.Text = rec.GetString(1)
        FormatString(txtHresMaxJour, "nombre2")
        FormatString(txtHresMinSem, "nombre2")

        ' Only a stored 1 or 0 changes the checkbox; any other value leaves it in its designer
        ' state.
        If rec.GetValue(2) = 1 Then
            chkAvertChevauche.Checked = True
        ElseIf rec.GetValue(2) = 0 Then
            chkAvertChevauche.Checked = False
        End If

        rec.Close()

        ' A value of 2 disables saving and 3 enables it; any other value keeps the button's
        ' designer state.
        If gNA_Avertissements = 2 Then
            btnEnregistrer.Enabled = False
        ElseIf gNA_Avertissements = 3 Then
            btnEnregistrer.Enabled = True
        End If
    End Sub

    Private Sub Txt_Feuille_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHresMaxJour.KeyPress, txtHresMinSem.KeyPress
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub

    Private Sub txtHresMaxJour_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHresMaxJour.LostFocus
        FormatString(txtHresMaxJour, "nombre2")
    End Sub

    Private Sub txtHresMinSem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHresMinSem.LostFocus
        FormatString(txtHresMinSem, "nombre2")
    End Sub
End Class
