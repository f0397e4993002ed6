Option Explicit On
Imports System.Data.OleDb
''' <summary>
''' Changes the administrator password stored in ReglesCompil after checking the old password and
''' the confirmation, with Enter moving through the three fields in order.
''' </summary>
Public Class Frm_ModifierMotPasseAdmin

    ''' <summary>
    ''' The checks run in order: the old password must equal the stored value, then the new password
    ''' must equal its confirmation. The update runs only when both pass, and a failure focuses and
    ''' selects the offending field so typing replaces it.
    ''' </summary>
    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click

        Dim vMotPasse As String
        Dim rs As OleDbDataReader = Nothing

        'Vérifie si ancien mot passe valide
        LectureFBReader(rs, "SELECT rcMotPasseAdmin FROM ReglesCompil", Nothing)
        ' The result of Read is not tested; GetString(0) expects ReglesCompil to hold a row with a
        ' non-null string in its first column.
        rs.Read()

        vMotPasse = rs.GetString(0)

        rs.Close()

        ' Strings are compared with =, so the typed text must match the stored text exactly.
        If Not (vMotPasse = Txt_AncMotPasse.Text) Then
            MsgBox(ml_string(664, "L'ancien mot de passe saisi est invalide. Veuillez vérifier et corriger s.v.p."), MsgBoxStyle.Exclamation, ml_string(665, "SelsaTor"))
            Txt_AncMotPasse.Focus()
            Txt_AncMotPasse.SelectionStart = 0
            Txt_AncMotPasse.SelectionLength = Len(Txt_AncMotPasse.Text)
            Exit Sub

        ElseIf Txt_NouvMotPasse.Text <> Txt_Confirmation.Text Then
            MsgBox(ml_string(666, "La confirmation du mot de passe est invalide. Veuillez vérifier et corriger s.v.p."), MsgBoxStyle.Exclamation, ml_string(667, "SelsaTor"))
            Txt_Confirmation.Focus()
            Txt_Confirmation.SelectionStart = 0
            Txt_Confirmation.SelectionLength = Len(Txt_Confirmation.Text)
            Exit Sub
        End If

        ' Doubling single quotes keeps them inside the SQL literal, e.g. ab'c is sent as 'ab''c'.
        ' With no WHERE clause, every row of ReglesCompil gets the new value.
        ExecuteQuery("UPDATE ReglesCompil SET rcMotPasseAdmin = '" & Replace(Txt_NouvMotPasse.Text, "'", "''") & "'")

        MsgBox(ml_string(668, "Le mot de passe administrateur a été modifié avec succès!"), MsgBoxStyle.Information, ml_string(669, "SelsaTor"))

        Close()

    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    Private Sub Txt_AncMotPasse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_AncMotPasse.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Txt_NouvMotPasse.Focus()
        End If
    End Sub

    Private Sub Txt_Confirmation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Confirmation.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter in the confirmation field runs the same save routine; the handler never reads
            ' sender or e, so passing Nothing is harmless.
            Call btnEnregistrer_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub Txt_NouvMotPasse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_NouvMotPasse.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Txt_Confirmation.Focus()
        End If
    End Sub

    ''' <summary>
    ''' All three text boxes share this handler and its Leave counterpart. The focused field turns
    ''' light yellow and goes back to white when it loses focus; backcolor is resolved late-bound on
    ''' sender.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_AncMotPasse.Enter, Txt_Confirmation.Enter, Txt_NouvMotPasse.Enter
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_AncMotPasse.Leave, Txt_Confirmation.Leave, Txt_NouvMotPasse.Leave
        sender.backcolor = Color.White
    End Sub

    Private Sub Frm_ModifierMotPasseAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
