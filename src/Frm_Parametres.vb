Option Explicit On
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.Text
Imports Microsoft.VisualBasic.FileIO
''' <summary>
''' Settings form that edits the single settings row of ReglesCompil. Load copies that row's columns
''' into the controls, and Enregistrer writes every control back and refreshes the global variables
''' that other code reads from.
''' </summary>
Public Class Frm_Parametres
    ''' <summary>
    ''' Saving goes through Enregistrer, which also closes the form, so nothing more is needed here.
    ''' </summary>
    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub
    ''' <summary>
    ''' Order matters here: flag strings are built from the controls first, then persisted with one
    ''' UPDATE, and only after that call are the globals and SQL fragments refreshed and the form
    ''' closed.
    ''' </summary>
    Sub Enregistrer()
        Dim Cond1SMS_ACTIVATION As String
        Dim Cond2TypeNoProjet As String
        Dim Cond7ModeInsertionTemps As String
        Dim Cond8TaxeModelCalcul As String
        Dim Cond7VersionExploreStudio As String

        ' Written to RCGENAVERTCHEVAUCHE, the same column Load reads back at ordinal 2 to set this
        ' checkbox.
        If chkAvertChevauche.CheckState = CheckState.Checked Then Cond1SMS_ACTIVATION = "1" Else Cond1SMS_ACTIVATION = "0"

        ' Preset to "1" so the value is numeric even if neither radio is checked; it is inserted
        ' unquoted in the UPDATE (rcTypeNoProjet = 1), so an empty string would leave the
        ' statement without a value.
        Cond2TypeNoProjet = "1"
        If RadBtn_NoProjet1.Checked = True Then
            Cond2TypeNoProjet = "1"
        ElseIf RadBtn_NoProjet2.Checked = True Then
            Cond2TypeNoProjet = "2"
        End If

        ' Preset to "2" when none of the three radios is checked; the value goes into the UPDATE
        ' unquoted and is later passed through Val into gModeInsertionTemps.
        Cond7ModeInsertionTemps = "2"
        If RadBtn_ModeInsertionTemps1.Checked = True Then
            Cond7ModeInsertionTemps = "1"
        ElseIf RadBtn_ModeInsertionTemps2.Checked = True Then
            Cond7ModeInsertionTemps = "2"
        ElseIf RadBtn_ModeInsertionTemps3.Checked = True Then
            Cond7ModeInsertionTemps = "3"
        End If

        ' The mapping is offset: radio 1 gives "0" and radio 2 gives "1". This matches Load, which
        ' checks radio 1 when column 10 is 0 and radio 2 for any other value.
        Cond8TaxeModelCalcul = "1"
        If radbtnModeCalculTaxe1.Checked = True Then
            Cond8TaxeModelCalcul = "0"
        ElseIf radbtnModeCalculTaxe2.Checked = True Then
            Cond8TaxeModelCalcul = "1"
        End If

        ' Besides the flag, this chooses the cost column used elsewhere. sChampsCoutEnreg is a
        ' select-list item aliased back to etCout when the box is checked, and sChampsCoutEnreg2
        ' is the bare column name; for example, checked gives "etCoutSpecial AS etCout" and
        ' "etCoutSpecial".
        Cond7VersionExploreStudio = "0"
        If chkVersionExploreStudio.Checked = True Then
            Cond7VersionExploreStudio = "1"
            sChampsCoutEnreg = "etCoutSpecial AS etCout"
            sChampsCoutEnreg2 = "etCoutSpecial"

        ElseIf chkVersionExploreStudio.Checked = False Then
            Cond7VersionExploreStudio = "0"
            sChampsCoutEnreg = "etCout"
            sChampsCoutEnreg2 = "etCout"
        End If


        ' If neither radio is checked, gModeInsertionTauxFacturation keeps its previous value, and
        ' that value is what gets saved and tested below.
        If radbtnTauxActivite.Checked = True Then
            gModeInsertionTauxFacturation = "1"
        ElseIf radbtnTauxEmpl.Checked = True Then
            gModeInsertionTauxFacturation = "2"
        End If

        ' The statement has no WHERE clause, so it applies to every row of ReglesCompil. Text
        ' fields are quoted after CheckApos, and amounts go through FormatValMoneyDBase. Most Cond
        ' flags are unquoted, but rcModeCalculTaxe and rcModeInsertionTauxFacturation are quoted.
        ' The column order differs from Load's SELECT, which reads by ordinal, so a change here
        ' must not be mirrored by position.
        ExecuteQuery("UPDATE ReglesCompil SET rcNbreDecimalePrixPieces = " & FormatValMoneyDBase(txtNbreDecimalePrixPieces.Text) & ", rcModeInsertionTauxFacturation = '" & gModeInsertionTauxFacturation & "', rcModeInsertionTemps = " & Cond7ModeInsertionTemps & ", rcLabelTaxe1 = '" & CheckApos(txtLabelTaxe1.Text) & "',  rcLabelTaxe2 = '" & CheckApos(txtLabelTaxe2.Text) & "',  rcTaxe1 = '" & FormatValMoneyDBase(txtTaxe1.Text) & "',  rcTaxe2 = '" & FormatValMoneyDBase(txtTaxe2.Text) & "',  rcModeCalculTaxe = '" & Cond8TaxeModelCalcul & "',  rcProchainNoFacture = '" & FormatValMoneyDBase(txtProchainNoFacture.Text) & "',  rcLabelEtatFacture1 = '" & CheckApos(txtLabelEtatFacture1.Text) & "',  rcLabelEtatFacture2 = '" & CheckApos(txtLabelEtatFacture2.Text) & "',  rcLabelEtatFacture3 = '" & CheckApos(txtLabelEtatFacture3.Text) & "',  rcLabelEtatFacture4 = '" & CheckApos(txtLabelEtatFacture4.Text) & "',  rcLabelEtatFacture5 = '" & CheckApos(txtLabelEtatFacture5.Text) & "',   rcCIEName = '" & CheckApos(txtCIEName.Text) & "',  rcCIEPhone = '" & CheckApos(txtCIEPhone.Text) & "',  rcCIEFax = '" & CheckApos(txtCIEFax.Text) & "',  rcCIEAddress = '" & CheckApos(txtCIEAddress.Text) & "',  rcCIECity = '" & CheckApos(txtCIECity.Text) & "',  rcCIECountry = '" & CheckApos(txtCIECountry.Text) & "',  rcCIEState = '" & CheckApos(txtCIEState.Text) & "',  rcCIEZipCode = '" & CheckApos(txtCIEZipCode.Text) & "',  rcCIEWebsite = '" & CheckApos(txtCIEWebsite.Text) & "',  rcCIEEmail = '" & CheckApos(txtCIEEmail.Text) & "',  rcVersionExploreStudio = " & Cond7VersionExploreStudio & ", rcSMS_MailServer = '" & CheckApos(txtMailServer.Text) & "', rcSMS_Sender = '" & CheckApos(txtSender.Text) & "', rcTypeNoProjet = " & Cond2TypeNoProjet & ",  RCGENAVERTCHEVAUCHE = " & Cond1SMS_ACTIVATION & "")

        ' Val turns the "0" to "3" flag strings into numbers; for example, "2" gives 2.
        gModeInsertionTemps = Val(Cond7ModeInsertionTemps)
        gVersionExploreStudio = Val(Cond7VersionExploreStudio)

        ' These prebuilt SQL fragments give the project identifier. Type 1 joins tpDescrAbr to
        ' pjNoProjet left-padded with zeros to six characters: 'AB' with '42' (length 2) becomes
        ' 'AB' || '0000' || '42' = 'AB000042'. A pjNoProjet longer than six characters matches no
        ' WHEN, so the CASE yields NULL and so does the whole concatenation.
        If Cond2TypeNoProjet = "1" Then
            ' sChampsProjet2 has no alias and sChampsProjet ends in AS Projet. sChampsProjet3 is
            ' only the alias name for type 1, but a full aliased expression for type 2.
            sChampsProjet2 = "(tpDescrAbr || (CASE CHAR_LENGTH(pjNoProjet) WHEN 1 THEN '00000' || pjNoProjet WHEN 2 THEN '0000' ||  pjNoProjet WHEN 3 THEN '000' || pjNoProjet WHEN 4 THEN '00' || pjNoProjet WHEN 5 THEN '0' || pjNoProjet WHEN 6 THEN pjNoProjet END))"
            sChampsProjet = "(tpDescrAbr || (CASE CHAR_LENGTH(pjNoProjet) WHEN 1 THEN '00000' || pjNoProjet WHEN 2 THEN '0000' ||  pjNoProjet WHEN 3 THEN '000' || pjNoProjet WHEN 4 THEN '00' || pjNoProjet WHEN 5 THEN '0' || pjNoProjet WHEN 6 THEN pjNoProjet END))  AS Projet"
            sChampsProjet3 = "Projet"
        ElseIf Cond2TypeNoProjet = "2" Then
            sChampsProjet2 = "pjNumero"
            sChampsProjet = "pjNumero AS Projet"
            sChampsProjet3 = "pjNumero AS Projet"
        End If

        ' The global is compared with an integer literal, so VB converts it numerically; "1"
        ' matches 1. Any other value leaves gsChampsEtVendant unchanged.
        If gModeInsertionTauxFacturation = 1 Then
            gsChampsEtVendant = "etVendant"
        ElseIf gModeInsertionTauxFacturation = 2 Then
            gsChampsEtVendant = "etVendantSelonTauxEmpl"
        End If

        ' The globals take the raw text box contents, not the FormatValMoneyDBase form that was
        ' written to the database.
        gTaxe1 = txtTaxe1.Text
        gTaxe2 = txtTaxe2.Text
        gModeCalculTaxe = Val(Cond8TaxeModelCalcul)
        gLabelEtatFacture1 = txtLabelEtatFacture1.Text
        gLabelEtatFacture2 = txtLabelEtatFacture2.Text
        gLabelEtatFacture3 = txtLabelEtatFacture3.Text
        gLabelEtatFacture4 = txtLabelEtatFacture4.Text
        gLabelEtatFacture5 = txtLabelEtatFacture5.Text
        gLabelTaxe1 = txtLabelTaxe1.Text
        gLabelTaxe2 = txtLabelTaxe2.Text
        ' CDbl then CInt, so "2" gives 2 and CInt rounds halves to even ("2.5" gives 2). Empty or
        ' non-numeric text makes CDbl throw here, after the UPDATE has already run and before the
        ' form closes.
        gNbreDecimalePrixPieces = CInt(CDbl(txtNbreDecimalePrixPieces.Text))

        Me.Close()

    End Sub
    ''' <summary>
    ''' When bProvLoadApp is True, End terminates the whole application instead of only closing this
    ''' form.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        If bProvLoadApp = True Then End Else Me.Close()
    End Sub
    ''' <summary>
    ''' The same list of text boxes is handled on Leave, so each one highlighted on entry returns to
    ''' white when focus moves on. Setting backcolor through the Object-typed sender is a late-bound
    ''' call. txtNbreDecimalePrixPieces is not in the list and gets no highlight.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSender.Enter, txtCIEState.Enter, txtCIEPhone.Enter, txtCIEName.Enter, txtCIEFax.Enter, txtCIEEmail.Enter, txtCIEEmail.Enter, txtCIEAddress.Enter, txtCIECity.Enter, txtCIECountry.Enter, txtCIEWebsite.Enter, txtCIEZipCode.Enter, txtLabelEtatFacture1.Enter, txtLabelEtatFacture2.Enter, txtLabelEtatFacture3.Enter, txtLabelEtatFacture4.Enter, txtLabelEtatFacture5.Enter, txtMailServer.Enter, txtProchainNoFacture.Enter, txtTaxe1.Enter, txtTaxe2.Enter, txtLabelTaxe1.Enter, txtLabelTaxe2.Enter
        sender.backcolor = System.Drawing.Color.LightGoldenrodYellow
    End Sub
    Private Sub Txt_Feuille0_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSender.Leave, txtCIEState.Leave, txtCIEPhone.Leave, txtCIEName.Leave, txtCIEFax.Leave, txtCIEEmail.Leave, txtCIEEmail.Leave, txtCIEAddress.Leave, txtCIECity.Leave, txtCIECountry.Leave, txtCIEWebsite.Leave, txtCIEZipCode.Leave, txtLabelEtatFacture1.Leave, txtLabelEtatFacture2.Leave, txtLabelEtatFacture3.Leave, txtLabelEtatFacture4.Leave, txtLabelEtatFacture5.Leave, txtMailServer.Leave, txtProchainNoFacture.Leave, txtTaxe1.Leave, txtTaxe2.Leave, txtLabelTaxe1.Leave, txtLabelTaxe2.Leave
        sender.backcolor = System.Drawing.Color.White
    End Sub
    ''' <summary>
    ''' Ordinals 0 and 1 (rcGENAVERTJOUR, rcGENAVERTSEM) are selected but never read below; all
    ''' other reads depend on the column order of this SELECT.
    ''' </summary>
    Private Sub Frm_Parametres_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RS_SMS_ACTIVATION As OleDbDataReader = Nothing
        LectureFBReader(RS_SMS_ACTIVATION, "SELECT rcGENAVERTJOUR, rcGENAVERTSEM, rcGENAVERTCHEVAUCHE, rcTypeNoProjet, rcSMS_Sender, rcSMS_MailServer, rcLabelTaxe1, rcLabelTaxe2, rcTaxe1, rcTaxe2, rcModeCalculTaxe, rcProchainNoFacture,rcLabelEtatFacture1, rcLabelEtatFacture2, rcLabelEtatFacture3, rcLabelEtatFacture4, rcLabelEtatFacture5,  rcCIEName, rcCIEPhone, rcCIEFax, rcCIEAddress, rcCIECity, rcCIECountry, rcCIEState, rcCIEZipCode, rcCIEWebsite, rcCIEEmail, rcVersionExploreStudio, rcModeInsertionTemps, rcModeInsertionTauxFacturation,rcNbreDecimalePrixPieces FROM ReglesCompil", Nothing)
        ' The return value of Read is not checked, so an empty table makes the first GetValue
        ' throw; the Finally block still closes the reader.
        Try
        RS_SMS_ACTIVATION.Read()

        ' Values other than 1 or 0 leave the checkbox in its design-time state; the same holds for
        ' the other If/ElseIf blocks below.
        If RS_SMS_ACTIVATION.GetValue(2) = 1 Then
            chkAvertChevauche.Checked = True
        ElseIf RS_SMS_ACTIVATION.GetValue(2) = 0 Then
            chkAvertChevauche.Checked = False
        End If

        If RS_SMS_ACTIVATION.GetValue(3) = 1 Then
            RadBtn_NoProjet1.Checked = True
        ElseIf RS_SMS_ACTIVATION.GetValue(3) = 2 Then
            RadBtn_NoProjet2.Checked = True
        End If

        ' GetString throws if the column holds NULL, so every text column read here must be
        ' non-null.
        txtSender.Text = RS_SMS_ACTIVATION.GetString(4)
        txtMailServer.Text = RS_SMS_ACTIVATION.GetString(5)
        txtLabelTaxe1.Text = RS_SMS_ACTIVATION.GetString(6)
        txtLabelTaxe2.Text = RS_SMS_ACTIVATION.GetString(7)
        ' "n1" gives one decimal place with group separators, so a stored 5 displays as "5.0"; the
        ' LostFocus handlers reformat with "nombre1".
        txtTaxe1.Text = Format(CType(RS_SMS_ACTIVATION.GetValue(8), Object), "n1").ToString
        txtTaxe2.Text = Format(CType(RS_SMS_ACTIVATION.GetValue(9), Object), "n1").ToString

        ' Every value other than 0, including 1, selects the second calculation mode.
        If RS_SMS_ACTIVATION.GetValue(10) = 0 Then radbtnModeCalculTaxe1.Checked = True Else radbtnModeCalculTaxe2.Checked = True
        txtProchainNoFacture.Text = RS_SMS_ACTIVATION.GetValue(11).ToString
        FormatString(txtProchainNoFacture, "nombre0")

        txtLabelEtatFacture1.Text = RS_SMS_ACTIVATION.GetString(12)
        txtLabelEtatFacture2.Text = RS_SMS_ACTIVATION.GetString(13)
        txtLabelEtatFacture3.Text = RS_SMS_ACTIVATION.GetString(14)
        txtLabelEtatFacture4.Text = RS_SMS_ACTIVATION.GetString(15)
        txtLabelEtatFacture5.Text = RS_SMS_ACTIVATION.GetString(16)
        txtCIEName.Text = RS_SMS_ACTIVATION.GetString(17)
        txtCIEPhone.Text = RS_SMS_ACTIVATION.GetString(18)
        txtCIEFax.Text = RS_SMS_ACTIVATION.GetString(19)
        txtCIEAddress.Text = RS_SMS_ACTIVATION.GetString(20)
        txtCIECity.Text = RS_SMS_ACTIVATION.GetString(21)
        txtCIECountry.Text = RS_SMS_ACTIVATION.GetString(22)
        txtCIEState.Text = RS_SMS_ACTIVATION.GetString(23)
        txtCIEZipCode.Text = RS_SMS_ACTIVATION.GetString(24)
        txtCIEWebsite.Text = RS_SMS_ACTIVATION.GetString(25)
        txtCIEEmail.Text = RS_SMS_ACTIVATION.GetString(26)

        If RS_SMS_ACTIVATION.GetValue(27) = 1 Then
            chkVersionExploreStudio.Checked = True
        ElseIf RS_SMS_ACTIVATION.GetValue(27) = 0 Then
            chkVersionExploreStudio.Checked = False
        End If

        If RS_SMS_ACTIVATION.GetValue(28) = 1 Then
            RadBtn_ModeInsertionTemps1.Checked = True
        ElseIf RS_SMS_ACTIVATION.GetValue(28) = 2 Then
            RadBtn_ModeInsertionTemps2.Checked = True
        ElseIf RS_SMS_ACTIVATION.GetValue(28) = 3 Then
            RadBtn_ModeInsertionTemps3.Checked = True
        End If

        If RS_SMS_ACTIVATION.GetValue(29) = 1 Then
            radbtnTauxActivite.Checked = True
        ElseIf RS_SMS_ACTIVATION.GetValue(29) = 2 Then
            radbtnTauxEmpl.Checked = True
        End If

        ' The column value is assigned to Text by implicit conversion from Object.
        txtNbreDecimalePrixPieces.Text = RS_SMS_ACTIVATION.GetValue(30)

        Finally
            If RS_SMS_ACTIVATION IsNot Nothing Then RS_SMS_ACTIVATION.Close()
        End Try

        ' A setting of 2 makes the form read-only by disabling save, and 3 enables it; any other
        ' value keeps the button's design-time state.
        If gNA_GeneralSettings = 2 Then
            btnEnregistrer.Enabled = False
        ElseIf gNA_GeneralSettings = 3 Then
            btnEnregistrer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' No Handles clause is attached here; wherever it is wired, pressing Enter (ChrW(13)) saves
    ''' and closes the form.
    ''' </summary>
    Private Sub Txt_Feuille_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case ChrW(13)
                Enregistrer()
        End Select
    End Sub
    Private Sub txtTaxe1_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxe1.LostFocus
        FormatString(txtTaxe1, "nombre1")
    End Sub
    Private Sub txtTaxe2_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxe2.LostFocus
        FormatString(txtTaxe2, "nombre1")
    End Sub
    Private Sub txtNbreDecimalePrixPieces_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNbreDecimalePrixPieces.LostFocus
        FormatString(txtNbreDecimalePrixPieces, "nombre0")
    End Sub
    Private Sub txtProchainNoFacture_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProchainNoFacture.LostFocus
        FormatString(txtProchainNoFacture, "nombre0")
    End Sub
    Private Sub txtProchainNoFacture_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProchainNoFacture.TextChanged

    End Sub
    ''' <summary>
    ''' Both tax labels feed the captions, so an edit to either one refreshes them; this also runs
    ''' during Load when the texts are assigned.
    ''' </summary>
    Private Sub txtLabelTaxe1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLabelTaxe1.TextChanged
        UpdateTextTaxes()
    End Sub

    Private Sub txtLabelTaxe2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLabelTaxe2.TextChanged
        UpdateTextTaxes()
    End Sub
    ''' <summary>
    ''' The captions spell out both formulas with the current tax labels. With labels "A" and "B"
    ''' and the French texts given with ids 944 to 947, radio 2 reads "B = (Sous-total + A) * taux
    ''' B", which matches the mode where tax 2 applies to the subtotal plus tax 1.
    ''' </summary>
    Sub UpdateTextTaxes()
        GroupBoxCalculTaxe.Text = MLString.ml_string(944, "Mode de calcul ") & txtLabelTaxe2.Text
        radbtnModeCalculTaxe1.Text = txtLabelTaxe2.Text & MLString.ml_string(945, " = Sous-total * taux ") & txtLabelTaxe2.Text
        radbtnModeCalculTaxe2.Text = txtLabelTaxe2.Text & MLString.ml_string(946, " = (Sous-total + ") & txtLabelTaxe1.Text & MLString.ml_string(947, ") * taux ") & txtLabelTaxe2.Text
    End Sub
    Private Sub chkVersionExploreStudio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVersionExploreStudio.CheckedChanged
        If chkVersionExploreStudio.Checked = True Then

        Else

        End If
    End Sub
    Sub CalculChampsCoutantSpecial()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This help button only shows an explanation of the billing rate choice and changes no
        ' setting.
        MsgBox("Sert à définir le taux horaire de facturation qui sera utilisé. Selon l'option sélectionnée, vous devrez configurer les taux horaire des employés ou des activités.", MsgBoxStyle.Information)
    End Sub
End Class
