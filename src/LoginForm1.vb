' Checks a username and password and, on success, saves the username to config.cfg and then takes
' one of two paths chosen by the global flags bProvMenuSecurite and bProvMainLogin. The first path
' opens the security options form; the second closes the listed forms and has Frm_Main recheck
' user access. While this form is loaded the main form's TimerVerouillage is disabled, and closing
' the form re-enables it and clears bProvMenuSecurite. Pressing Enter in either text box runs the
' same OK path.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class LoginForm1

	Public Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        ' On a failed check the username text is fully selected for retyping, and nothing is
        ' written to config.cfg.
        If RetrieveAccessData(UsernameTextBox.Text, PasswordTextBox.Text) = False Then
            MsgBox(ml_string(744, "Le nom d'usager ou le mot de passe saisi est invalide!"), MsgBoxStyle.Exclamation, ml_string(745, "SelsaTor"))
            UsernameTextBox.Focus()
            UsernameTextBox.SelectionStart = 0
            UsernameTextBox.SelectionLength = Len(UsernameTextBox.Text)
            Exit Sub
        End If

        ' Activated reads slot 4 back to prefill the username, so the last successful login name
        ' is remembered.
        gTablFichier(4) = UsernameTextBox.Text
        WriteFile("config.cfg", gTablFichier)

        If bProvMenuSecurite Then
            ' Security options open only when both access levels equal 3; otherwise this form
            ' stays open after the warning.
            If gNA_GestionUsagers = 3 And gNA_NiveauxAcces = 3 Then
                Frm_OptionsSecurite.Show(Frm_Main)
                Me.Close()
            Else
                MsgBox(ml_string(746, "Votre niveau d'accès ne permet pas la modification des paramètres de sécurité. L'accès est refusé."), 48, ml_string(1, "SelsaTor"))
            End If
        ElseIf bProvMainLogin Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Each listed form is closed before CheckUserAccess runs, so none of them is still
            ' open when access is rechecked.
            UnloadToutesLesPages()
            Frm_Main.CheckUserAccess()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Close()
        End If
    End Sub

    Public Sub UnloadToutesLesPages()
        Frm_Clients.Close()
        Frm_ClientsAjoutModif.Close()
        Frm_Departements.Close()
        Frm_DepartementsAjoutModif.Close()
        Frm_DocumentsAjoutModif.Close()
        Frm_Employes.Close()
        Frm_EmployesAjoutModif.Close()
        Frm_FeuilleTemps.Close()
        Frm_ImagesAjoutModif.Close()
        Frm_ModifNote.Close()
        Frm_ModifRef.Close()
        Frm_NiveauxAcces.Close()
        Frm_NiveauxAccesAjoutModif.Close()
        Frm_OptionsSecurite.Close()
        Frm_Postes.Close()
        Frm_PostesAjoutModif.Close()
        Frm_Projets.Close()
        Frm_ProjetsAjoutModif.Close()
        Frm_Quarts.Close()
        Frm_QuartsAjoutModif.Close()
        Frm_SelActivite.Close()
        Frm_SelProjet.Close()
        Frm_TypeProjets.Close()
        Frm_TypeProjetsAjoutModif.Close()
        Frm_Usagers.Close()
        Frm_UsagersAjoutModif.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' For the startup login, cancelling closes the main form and ends the program; otherwise
        ' only this dialog closes.
        If bProvMainLogin Then
            Me.Close()
            Frm_Main.Close()
            End
        Else
            Me.Close()
        End If
    End Sub

    Private Sub LoginForm1_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the password is cleared and the stored username reloaded
        ' whenever the form regains focus.
        Me.TopMost = True
        Me.UsernameTextBox.Text = Trim(gTablFichier(4))
        Me.UsernameTextBox.Focus()
        Me.UsernameTextBox.SelectionStart = 0
        Me.UsernameTextBox.SelectionLength = Len(Me.UsernameTextBox.Text)
        Me.PasswordTextBox.Text = ""
    End Sub

    Private Sub LoginForm1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Frm_Main.TimerVerouillage.Enabled = True
        bProvMenuSecurite = False
    End Sub

    Private Sub LoginForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Main.TimerVerouillage.Enabled = False
    End Sub

    Private Sub UsernameTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UsernameTextBox.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Enter acts like clicking OK; sender and e are passed as Nothing, which OK_Click does
            ' not read.
            OK_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub PasswordTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            OK_Click(Nothing, Nothing)
        End If
    End Sub

End Class
