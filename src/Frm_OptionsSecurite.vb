''' <summary>
''' Edits the inactivity lock: whether security is active, and the delay before locking, chosen from
''' 1 to 120 or stored as "0" for never. Load fills the combo, selects the stored delay from
''' g3DureeTimerAvantVerouillageParDefaut, sets the checkbox from bSecuriteActive and greys or
''' enables the lock controls to match. Saving writes the flag to ReglesCompil and the delay to slot
''' 3 of gTablFichier, then rewrites config.cfg and asks for a restart.
''' </summary>
Public Class Frm_OptionsSecurite

    Private Sub Frm_OptionsSecurite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 1

        'Remplir la liste déroulante
        Cmb_Verouillage.Items.Clear()

        For i = 1 To 120
            Cmb_Verouillage.Items.Add(i)
        Next i

        'On va chercher le delai d'inactivité par defaut
        Dim iDelai As Integer
        ' The combo holds 1..120 in order, so value n sits at index n-1; for example, a stored 15
        ' selects index 14. "0", non-numeric text and out-of-range values fall back to index 0,
        ' which is the entry 1.
        If Integer.TryParse(CStr(g3DureeTimerAvantVerouillageParDefaut), iDelai) AndAlso iDelai >= 1 AndAlso iDelai <= Cmb_Verouillage.Items.Count Then
            Cmb_Verouillage.SelectedIndex = iDelai - 1
        Else
            Cmb_Verouillage.SelectedIndex = 0
        End If


        'On met le check mark pour dire que le verouillage est active
        If bSecuriteActive = True Then
            Chk_Activer.Checked = True
        Else
            Chk_Activer.Checked = False
        End If

        'Si la valeur est 0 = jamais barrer donc on check le 2nd radio
        If g3DureeTimerAvantVerouillageParDefaut = "0" Then
            Opt_Verouillage0.Checked = False
            Opt_Verouillage1.Checked = True
        Else
            Cmb_Verouillage.Text = g3DureeTimerAvantVerouillageParDefaut
            Opt_Verouillage1.Checked = False
            Opt_Verouillage0.Checked = True
        End If

        'Griser ou non son panel de search
        If Chk_Activer.Checked = True Then
            Lbl_Verouillage.Enabled = True
            Cmb_Verouillage.Enabled = True
            Frame_Verouillage.Enabled = True
            Opt_Verouillage0.Enabled = True
            Opt_Verouillage1.Enabled = True

        Else
            Lbl_Verouillage.Enabled = False
            Cmb_Verouillage.Enabled = False
            Frame_Verouillage.Enabled = False
            Opt_Verouillage0.Enabled = False
            Opt_Verouillage1.Enabled = False
        End If

        ' A value of 2 disables both saving and the password button, and 3 enables both.
        If gNA_SecurityOptions = 2 Then
            btnEnregistrer.Enabled = False
            Button1.Enabled = False
        ElseIf gNA_SecurityOptions = 3 Then
            btnEnregistrer.Enabled = True
            Button1.Enabled = True
        End If
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click

        ' The radio choice takes priority over the combo. Never-lock stores "0"; otherwise the
        ' combo's text is stored as it is.
        If Opt_Verouillage1.Checked = True Then
            g3DureeTimerAvantVerouillageParDefaut = "0"
        Else
            g3DureeTimerAvantVerouillageParDefaut = Cmb_Verouillage.Text
        End If

        If Chk_Activer.Checked = True Then
            ExecuteQuery("UPDATE ReglesCompil SET rcSecuriteActive = '1'")
            bSecuriteActive = True
        Else
            ExecuteQuery("UPDATE ReglesCompil SET rcSecuriteActive = '0'")
            bSecuriteActive = False
        End If

        'Mise a jour de la table
        gTablFichier(3) = g3DureeTimerAvantVerouillageParDefaut
        WriteFile("config.cfg", gTablFichier)

        MsgBox(MLString.ml_string(713, "Vous devrez redémarrer le logiciel avant que les modifications ne prennent effets.  "), MsgBoxStyle.Question, MLString.ml_string(304, "Attention!"))
        Me.Close()
    End Sub


    Private Sub Chk_Activer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Activer.CheckedChanged
        If Chk_Activer.Checked = True Then
            Lbl_Verouillage.Enabled = True
            Cmb_Verouillage.Enabled = True
            Frame_Verouillage.Enabled = True
            Opt_Verouillage0.Enabled = True
            Opt_Verouillage1.Enabled = True

        Else
            Lbl_Verouillage.Enabled = False
            Cmb_Verouillage.Enabled = False
            Frame_Verouillage.Enabled = False
            Opt_Verouillage0.Enabled = False
            Opt_Verouillage1.Enabled = False
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Frm_ModifierMotPasseAdmin.ShowDialog(Me)
    End Sub
End Class
