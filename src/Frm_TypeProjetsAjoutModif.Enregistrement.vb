Imports System.Data.OleDb


Partial Public Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

#Region " Variables "

    ''' <summary>
    ''' Holds the largest sChampsRef value read back right after an INSERT; Enregistrer passes it to
    ''' Frm_TypeProjets.RefreshGrid after an add, and it stays 0 on the update path.
    ''' </summary>
    Private NouvNoSeq As Integer = 0

    Public NB_ComboBox As Integer = 0

    Public sTable As String = "TYPEPROJETS"
    ''' <summary>
    ''' sTableSeule is the table named in the INSERT, the UPDATE and the MAX lookup, and sChampsRef
    ''' is the key column used in the UPDATE's WHERE clause and in that MAX lookup.
    ''' </summary>
    Public sTableSeule As String = "TYPEPROJETS"
    Public sChampsRef As String = "tpNoSeq"

    Private FbComm As OleDbCommand = New OleDbCommand

    'Liste des objets (contrôles) de l'interface: on va remplir ces listes au chargement de la feuille (selon la classe de chaque contrôle)
    Dim CasesTexte As List(Of TextBox) = New List(Of TextBox)
    Dim CasesACocher As List(Of CheckBox) = New List(Of CheckBox)
    Dim BoitesImage As List(Of PictureBox) = New List(Of PictureBox)
    Dim DateTimePicks As List(Of DateTimePicker) = New List(Of DateTimePicker)
    Dim BoutonsRadio As List(Of RadioButton) = New List(Of RadioButton)
    Dim GroupBoxes As List(Of GroupBox) = New List(Of GroupBox)
    ''' <summary>
    ''' RemplirTabl_sValEnCoursChampsEditable finds controls only through these lists, by name. A
    ''' control that is not in its list is never read.
    ''' </summary>
    Dim ComboBoxes As List(Of ComboBox) = New List(Of ComboBox)

    'Pour chaque énumération (où l'on doit vérifier le type de contrôle), on définit un objet (contrôle) qui sera l'élément de cette énumération

#End Region

#Region " Méthodes "

#Region " TextBox "
    ''' <summary>
    ''' Sets the captions of the group boxes and of the radio buttons inside them. Only direct
    ''' children of the form are scanned, so a group box nested in another container is not reached.
    ''' Each radio button's caption comes from the row of sListeRadioButtons whose column 0 equals
    ''' the group number and whose column 1 equals the name suffix. Column 2 holds the text.
    ''' </summary>
    Public Sub FillLblRadButt()
        'On commence par cocher toutes les case GroupBox x suivi de RadioButton y_x

        Dim UnCtrl As Control
        Dim UnCtrl2 As Control
        Dim i As Integer
        Dim ii As Integer
        Dim X As Integer
        Dim test As Integer

        For Each UnCtrl In Me.Controls
            If UnCtrl.Name Like "GroupBox*" Then

                ' Group number taken from the characters after "GroupBox": "GroupBox7" gives Mid =
                ' "7", so 7; "GroupBox12" gives "12", so 12. Val stops at the first non-digit.
                X = Val(Mid(UnCtrl.Name, 9, 2))

                For ii = 0 To -1
                    If sListeGroupeOptions(ii, 2) = UnCtrl.Name Then

                        UnCtrl.Text = sListeGroupeOptions(ii, 0)

                        test = ii
                        Exit For
                    End If
                Next

                For Each UnCtrl2 In UnCtrl.Controls
                    ' The underscore right after the number keeps groups apart: for X = 3 the
                    ' pattern "RadioButton3_*" matches "RadioButton3_2" but not "RadioButton31_2".
                    If UnCtrl2.Name Like "RadioButton" + X.ToString + "_*" Then

                        For i = 0 To NB_TotalRadioButtonsFeuille - 1
                            ' And (not AndAlso) evaluates both tests for every row. Every matching
                            ' row overwrites the caption, so the last match wins.
                            If UnCtrl2.Name = "RadioButton" + X.ToString + "_" & sListeRadioButtons(i, 1) And sListeRadioButtons(i, 0) = X Then
                                UnCtrl2.Text = sListeRadioButtons(i, 2)
                            End If
                        Next
                    End If
                Next
            End If

        Next
    End Sub
#End Region

#Region " Boutons de bas de page "

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' Closes without reading any control, so nothing is written to the table.
        Me.Close()
    End Sub

#End Region

#Region " Boutons et procédures associées aux requetes SQL: SELECT, INSERT INTO, UPDATE, DELETE "

    ''' <summary>
    ''' Refreshes the value array from the controls, then builds and runs an INSERT. The column list
    ''' comes from RetListeChamps and the values from indices 0 to 93, with "image" fields skipped.
    ''' It then reads back the new key into NouvNoSeq and returns the SQL text.
    ''' </summary>
    Function RetQueryINSERTINTO()

        RemplirTabl_sValEnCoursChampsEditable()

        Dim i As Integer

        Dim strListeValeurs As String
        Dim strListeChampsSpeciaux As String
        Dim strListeValChpsSpeciaux As String
        Dim query As Object

        strListeValeurs = ""

        ' The range is fixed at 0–93 whatever NB_ChampsEditable is, so both arrays must have at
        ' least 94 entries. Indices at or above NB_ChampsEditable are not refreshed and contribute
        ' whatever the arrays already hold.
        For i = 0 To 93
            If sTypeChampsEditable(i) <> "image" Then
                If i < 93 Then
                    strListeValeurs = strListeValeurs + sValEnCoursChampsEditable(i) + ", "
                ElseIf i = 93 Then
                    strListeValeurs = strListeValeurs + sValEnCoursChampsEditable(i)
                End If
            End If
        Next
        'On Vérifie si on a une virgule en fin de SrtListeValeurs:
        If Mid(strListeValeurs, Len(strListeValeurs) - 1, 1) = "," Then
            ' When index 93 is an "image" field, the string ends in ", ". The second-to-last
            ' character is then the comma, so the last two characters are cut: "'x', 5, " (8
            ' chars) becomes "'x', 5" plus a space.
            strListeValeurs = Mid(strListeValeurs, 1, Len(strListeValeurs) - 2) + " "
        End If

        strListeValChpsSpeciaux = ""

        If Mid(strListeValeurs, Len(strListeValeurs) - 1, 1) = "," Then
            strListeValeurs = Mid(strListeValeurs, 1, Len(strListeValeurs) - 2) + " "
        End If

        ' The leading ", " is added only when RetListeChamps returns something, so the column list
        ' never ends in a lone comma.
        If RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            strListeChampsSpeciaux = ", " + RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else
            strListeChampsSpeciaux = ""
        End If

        ' Values are emitted in index order, skipping "image" types. The column list from
        ' RetListeChamps must come out in the same order and count, or the columns and values will
        ' not line up.
        query = "INSERT INTO " + sTableSeule + " (" + _
                   RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) + _
                   strListeChampsSpeciaux + ") VALUES(" + strListeValeurs + strListeValChpsSpeciaux + ")"
        ' Writes the full statement to the trace listeners, which helps when a generated INSERT
        ' fails.
        Trace.WriteLine(query)
        ExecuteQuery(CStr(query))

        ' After the insert, the largest key in the table is read back through the shared FBReader
        ' and taken as the new row's number. The table holds at least the row just inserted, so
        ' MAX returns a value for CInt.
        Call LectureFBReader(FBReader, "SELECT MAX(" + sChampsRef + ") FROM " + sTableSeule, Nothing)
        FBReader.Read()
        NouvNoSeq = CInt(FBReader.GetValue(0))

        ' The function has no declared return type, so the SQL string is returned as Object.
        Return query
    End Function

    ''' <summary>
    ''' For each index from 0 to NB_ChampsEditable - 1, reads the control chosen by
    ''' sTypeControleChampsEditable(X) and named from X. Its state is turned into an SQL literal in
    ''' sValEnCoursChampsEditable(X). Do…Loop Until runs the body once before testing X.
    ''' </summary>
    Public Sub RemplirTabl_sValEnCoursChampsEditable()
        Dim X As Integer
        Dim j As Integer
        Dim SelectedTypeCtrl As String

        X = 0
        Do
            ' Text boxes are named "Txt_Feuille" & X. "texte" and "chemin_image" values are quoted
            ' after CheckApos, and "argent*" and "nombre*" values go through FormatValMoneyDBase.
            ' Any other type leaves the previous array value in place.
            If sTypeControleChampsEditable(X) = "case_texte" Then
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" + X.ToString Then
                        If sTypeChampsEditable(X) = "texte" Then
                            sValEnCoursChampsEditable(X) = "'" + CheckApos(Txt.Text) + "'"
                        ElseIf sTypeChampsEditable(X) Like "argent*" Then ' Gestion des champs argent et nombre...
                            sValEnCoursChampsEditable(X) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(X) Like "nombre*" Then ' par souci de simplification, on applique la fonction FormatValMoneyDBase à tous les champs numériques qq soit le nombre de décimal
                            sValEnCoursChampsEditable(X) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(X) Like "chemin_image" Then
                            sValEnCoursChampsEditable(X) = "'" + CheckApos(Txt.Text) + "'"
                        End If
                    End If
                Next
            End If
            ' Pickers are named "DateTimePicker" & X. For example, "heure" at 14:05 gives '14:05',
            ' "date" is formatted by FormatDateDBase, and "heure:ss" uses the culture's long time
            ' pattern.
            If sTypeControleChampsEditable(X) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" + X.ToString Then
                        SelectedTypeCtrl = sTypeChampsEditable(X)
                        Select Case SelectedTypeCtrl
                            Case "heure"
                                sValEnCoursChampsEditable(X) = "'" + Format(DateTimePick.Value, "HH:mm") + "'"
                            Case "date"
                                sValEnCoursChampsEditable(X) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(X) = "'" + Format(DateTimePick.Value, "T") + "'"
                        End Select
                        ' Runs after the Select Case, so an unchecked picker stores NULL whatever
                        ' the field type.
                        If DateTimePick.Checked = False Then
                            sValEnCoursChampsEditable(X) = "NULL"
                        End If
                    End If
                Next
            End If

            ' Check boxes are named "ChkBox" & X and give 1 when checked, 0 otherwise.
            If sTypeControleChampsEditable(X) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" + X.ToString Then
                        If Chk.Checked = True Then
                            sValEnCoursChampsEditable(X) = "1"
                        Else
                            sValEnCoursChampsEditable(X) = "0"
                        End If
                    End If
                Next
            End If

            ' The stored value is the number after the underscore of a checked "RadioButton" & X &
            ' "_n" button. The group box check only confirms that a box named "GroupBox" & X
            ' exists. All radio buttons in BoutonsRadio are then searched, and if several match,
            ' the last checked one wins.
            If sTypeControleChampsEditable(X) Like "boutons_radio*" Then
                j = X
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" + X.ToString Then
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" + X.ToString + "_*" Then
                                ' Characters 14–15 start just past "RadioButton" plus one digit.
                                ' For "RadioButton3_7" they are "7", giving 7. For
                                ' "RadioButton12_4" they are "_4", so the underscore is removed,
                                ' giving 4.
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(X) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString
                                Else
                                    sValEnCoursChampsEditable(X) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If

            If sTypeControleChampsEditable(X) = "boite_image" Then
                If sTypeChampsEditable(X) = "image" Then
                    ' The value becomes the column name itself. Both query builders skip "image"
                    ' fields, so this value does not reach their SQL.
                    sValEnCoursChampsEditable(X) = sChampsEditable(X)
                End If
            End If

            If sTypeControleChampsEditable(X) = "combobox" Then
                For Each ComboBox In ComboBoxes
                    If ComboBox.Name = "ComboBox" + X.ToString Then
                        ' SelectedItem must be a ValueDescriptionPair. With nothing selected, the
                        ' cast yields Nothing and reading .Value throws.
                        sValEnCoursChampsEditable(X) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next
            End If
            X = X + 1
        Loop Until X = NB_ChampsEditable
    End Sub

    ''' <summary>
    ''' Same value refresh and 0–93 walk as the INSERT, but it builds "column = value" pairs and
    ''' targets the row whose sChampsRef equals gNoSeqEnCours. For example, "UPDATE TYPEPROJETS SET
    ''' A = 'x', B = 1 WHERE tpNoSeq = 42".
    ''' </summary>
    Function RetQueryUPDATE()
        RemplirTabl_sValEnCoursChampsEditable()

        Dim i As Integer

        Dim strListeValeurs As String
        Dim query As Object

        strListeValeurs = ""

        For i = 0 To 93
            If sTypeChampsEditable(i) <> "image" Then
                If i < 93 Then
                    strListeValeurs = strListeValeurs + sChampsEditable(i) + " = " + sValEnCoursChampsEditable(i) + ", "
                ElseIf i = 93 Then
                    strListeValeurs = strListeValeurs + sChampsEditable(i) + " = " + sValEnCoursChampsEditable(i)
                End If
            End If
        Next
        'On Vérifie si on a une virgule en fin de SrtListeValeurs:
        If Mid(strListeValeurs, Len(strListeValeurs) - 1, 1) = "," Then
            ' Same trailing ", " trim as the INSERT, needed when index 93 is an "image" field.
            strListeValeurs = Mid(strListeValeurs, 1, Len(strListeValeurs) - 2) + " "
        End If

        Dim strListeChampsSpeciaux As String = ""

        If Mid(strListeValeurs, Len(strListeValeurs) - 1, 1) = "," Then
            strListeValeurs = Mid(strListeValeurs, 1, Len(strListeValeurs) - 2) + " "
        End If

        query = "UPDATE " + sTableSeule + " SET " + strListeValeurs + " WHERE " + _
        sChampsRef + " = " + gNoSeqEnCours.ToString
        ExecuteQuery(CStr(query))
        Return query
    End Function

#End Region

    ''' <summary>
    ''' The save button and the Enter key in the text boxes both go through Enregistrer.
    ''' </summary>
    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' A value of 2 inserts and 1 updates. Each branch refreshes the parent grid and closes the
    ''' form. Close does not leave this method, so SynchCodeActivite still runs afterwards, and it
    ''' also runs when gActionEnCours is any other value.
    ''' </summary>
    Public Sub Enregistrer()
        If gActionEnCours = 2 Then    ' 2: on ajoute un enregistrement...
            RetQueryINSERTINTO()
            ' The add path passes NouvNoSeq, which was set by RetQueryINSERTINTO just before. The
            ' update path passes 0 in that position.
            Frm_TypeProjets.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
            Me.Close()
        ElseIf gActionEnCours = 1 Then 'REM: gActionEnCours=1 quand on veut modifier un enregistrement (gActionEnCours=2 quand on veut ajouter un enregistrement)
            RetQueryUPDATE()
            Frm_TypeProjets.RefreshGrid(True, True, False, False, 0, 0)
            Me.Close()
        End If
        SynchCodeActivite()

    End Sub

    ''' <summary>
    ''' Character 13 (Enter) in any listed text box saves. The key is not marked handled, so the
    ''' text box still receives it.
    ''' </summary>
    Private Sub Txt_Feuille5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress, Txt_Feuille0.KeyPress, Txt_Feuille17.KeyPress, Txt_Feuille16.KeyPress, Txt_Feuille15.KeyPress, Txt_Feuille14.KeyPress, Txt_Feuille13.KeyPress, Txt_Feuille12.KeyPress, Txt_Feuille11.KeyPress, Txt_Feuille10.KeyPress, Txt_Feuille9.KeyPress, Txt_Feuille8.KeyPress, Txt_Feuille7.KeyPress, Txt_Feuille6.KeyPress, Txt_Feuille5.KeyPress, Txt_Feuille4.KeyPress, Txt_Feuille3.KeyPress, Txt_Feuille32.KeyPress, Txt_Feuille31.KeyPress, Txt_Feuille30.KeyPress, Txt_Feuille29.KeyPress, Txt_Feuille28.KeyPress, Txt_Feuille27.KeyPress, Txt_Feuille26.KeyPress, Txt_Feuille25.KeyPress, Txt_Feuille24.KeyPress, Txt_Feuille23.KeyPress, Txt_Feuille22.KeyPress, Txt_Feuille21.KeyPress, Txt_Feuille20.KeyPress, Txt_Feuille19.KeyPress, Txt_Feuille18.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Enregistrer()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reapplies every caption through MLString.ml_string by message number, with the French text
    ''' as fallback. The per-field labels are refilled by FillLblAff_Feuille only once
    ''' sTitreChampsEditable has been loaded.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(293, "Ajout/modification catégorie de projet")
        Me.btnAnnuler.Text = MLString.ml_string(22, "Annuler")
        Me.btnEnregistrer.Text = MLString.ml_string(23, "Enregistrer")
        Me.ChkBox33.Text = MLString.ml_string(46, "CheckBox1")
        Me.GroupBox1.Text = MLString.ml_string(37, "GroupBox1")
        Me.LblAff_Feuille0.Text = MLString.ml_string(31, "Label2")
        Me.LblAff_Feuille1.Text = MLString.ml_string(28, "Label1")
        Me.LblAff_Feuille10.Text = MLString.ml_string(74, "Label10")
        Me.LblAff_Feuille11.Text = MLString.ml_string(73, "Label32")
        Me.LblAff_Feuille12.Text = MLString.ml_string(72, "Label30")
        Me.LblAff_Feuille13.Text = MLString.ml_string(71, "Label28")
        Me.LblAff_Feuille14.Text = MLString.ml_string(70, "Label26")
        Me.LblAff_Feuille15.Text = MLString.ml_string(69, "Label24")
        Me.LblAff_Feuille16.Text = MLString.ml_string(68, "Label22")
        Me.LblAff_Feuille17.Text = MLString.ml_string(67, "Label20")
        Me.LblAff_Feuille18.Text = MLString.ml_string(66, "Label60")
        Me.LblAff_Feuille19.Text = MLString.ml_string(65, "Label58")
        Me.LblAff_Feuille2.Text = MLString.ml_string(28, "Label1")
        Me.LblAff_Feuille20.Text = MLString.ml_string(64, "Label56")
        Me.LblAff_Feuille21.Text = MLString.ml_string(63, "Label54")
        Me.LblAff_Feuille22.Text = MLString.ml_string(62, "Label52")
        Me.LblAff_Feuille23.Text = MLString.ml_string(61, "Label50")
        Me.LblAff_Feuille24.Text = MLString.ml_string(60, "Label48")
        Me.LblAff_Feuille25.Text = MLString.ml_string(59, "Label46")
        Me.LblAff_Feuille26.Text = MLString.ml_string(58, "Label44")
        Me.LblAff_Feuille27.Text = MLString.ml_string(57, "Label42")
        Me.LblAff_Feuille28.Text = MLString.ml_string(56, "Label40")
        Me.LblAff_Feuille29.Text = MLString.ml_string(55, "Label38")
        Me.LblAff_Feuille3.Text = MLString.ml_string(28, "Label1")
        Me.LblAff_Feuille30.Text = MLString.ml_string(54, "Label36")
        Me.LblAff_Feuille31.Text = MLString.ml_string(53, "Label34")
        Me.LblAff_Feuille32.Text = MLString.ml_string(52, "Label18")
        Me.LblAff_Feuille4.Text = MLString.ml_string(80, "Label4")
        Me.LblAff_Feuille5.Text = MLString.ml_string(79, "Label8")
        Me.LblAff_Feuille6.Text = MLString.ml_string(78, "Label6")
        Me.LblAff_Feuille7.Text = MLString.ml_string(77, "Label16")
        Me.LblAff_Feuille8.Text = MLString.ml_string(76, "Label14")
        Me.LblAff_Feuille9.Text = MLString.ml_string(75, "Label12")
        Me.OpenFileDialog1.Filter = MLString.ml_string(24, "Images|*.jpg;*.bmp")
        If sTitreChampsEditable IsNot Nothing Then FillLblAff_Feuille()
    End Sub
    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le concepteur.
        InitializeComponent()

        ' LanguageChanged is subscribed here and removed in the Disposed handler. Without that
        ' removal, the static event would keep a reference to the disposed form and keep calling
        ' ml_UpdateControls on it.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    Private Sub Frm_TypeProjetsAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Txt_Feuille0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.LostFocus
        ' The field is forced to upper case whenever it loses focus, before any save reads it.
        Me.Txt_Feuille0.Text = UCase(Me.Txt_Feuille0.Text)
    End Sub

    Private Sub Txt_Feuille2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.TextChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub ChkBox34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBox34.CheckedChanged

    End Sub

    Private Sub Frm_TypeProjetsAjoutModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    Private Sub ChkBox39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBox39.CheckedChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows only an information message and changes no data.
        MsgBox(MLString.ml_string(1350, "Pour que le taux horaire des activités soit utilisé lors de la facturation, vous devez activer l'option correspondante dans l'onglet 'Facturation' de la fenêtre des paramètres accessible via le menu 'Options - Paramètres'"), _
               MsgBoxStyle.Information)
    End Sub

End Class
