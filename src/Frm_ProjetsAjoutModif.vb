Imports System.Data.OleDb

Public Class Frm_ProjetsAjoutModif

    'Variables reliées a la saisie des infos...
    Private bFormLoadFini As Boolean = False
    '
    Private FeuilleAppelante As New Frm_Projets
    Private NouvNoSeq As Integer = 0
    '
    Public Const NB_ChampsEditable = 11
    ''' <summary>
    ''' These arrays run in parallel and are indexed by field number. That number is also the
    ''' numeric suffix of the bound control's name (Txt_Feuille1, ComboBox4, ChkBox7,
    ''' DateTimePicker0), so renaming or renumbering a control unbinds it.
    ''' </summary>
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As String
    Public sValAjoutParDefautChampsEditable() As String
    '
    Public Const NB_ChampsSpeciaux = 3
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String
    '
    Public NB_ComboBox As Integer = 2
    ''' <summary>
    ''' Column 0 holds the table or column list, and column 1 holds the field index as text.
    ''' </summary>
    Public sTableComboBox(,) As String
    Public sChampsComboBox(,) As String
    '
    Public Const NB_GroupeOptions = 0
    'Tableau represent la liste des boutons radio qui sont compris dans les motions. Debut a un...
    Private NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String
    '
    Public sTable As String = "PROJETS LEFT JOIN Clients ON pjNoClient = clNoSeq LEFT JOIN TypeProjets ON pjNoTypeProjet = tpNoSeq"
    Public sTableSeule As String = "PROJETS"
    Public sChampsRef As String = "pjNoSeq"
    Private FBReader As OleDbDataReader
    Private FbComm As New OleDbCommand
    '
    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim ComboBoxes As New List(Of ComboBox)
    '
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox


    ''' <summary>
    ''' Activated fires again whenever the form regains focus, for example after the client dialogs
    ''' close, so focus returns to the target field each time.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub

    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.Enter, ComboBox4.Enter, DateTimePicker0.Enter, Txt_Feuille6.Enter, Txt_Feuille1.Enter, Txt_Feuille10.Enter, Txt_Feuille9.Enter, Txt_Feuille8.Enter, Txt_Feuille3.Enter, Txt_Feuille2.Enter

        sender.backcolor = Color.LightGoldenrodYellow

    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.Leave, ComboBox4.Leave, DateTimePicker0.Leave, Txt_Feuille6.Leave, Txt_Feuille1.Leave, Txt_Feuille10.Leave, Txt_Feuille9.Leave, Txt_Feuille8.Leave, Txt_Feuille3.Leave, Txt_Feuille2.Leave

        sender.backcolor = Color.White

    End Sub

    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sMySQL As String
        Dim i, j As Integer

        ' While False, ChkBox7_CheckedChanged does not call RefreshFrameTauxFixe, so loading
        ' values into ChkBox7 does not toggle the fixed-rate boxes. The Load handler calls it
        ' itself once the data is in.
        bFormLoadFini = False

        'Remplir le tableau par ordre de position des controls dans la feuille...
        sMySQL = ""
        '
        'Nombre de champs editables...
        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
        ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)
        'Champs speciaux...
        ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)
        'Valeurs pour les boites combo à remplir: Table et champs utiles...
        ReDim sTableComboBox(NB_ComboBox - 1, 1)
        ReDim sChampsComboBox(NB_ComboBox - 1, 1)
        '
        FillListeControles()
        Me.Text = ml_string(728, "Ajout/modification de projet")
        ' These limits cap the number, description and note lengths typed into the boxes.
        Txt_Feuille1.MaxLength = 9
        Txt_Feuille2.MaxLength = 250
        Txt_Feuille3.MaxLength = 500
        '****Attention, garder le ordre de la table des champs, ne pas remplir de facon numerique...*******
        sChampsEditable(0) = "pjDateDue"
        sChampsEditable(1) = "pjTempsEstime"
        sChampsEditable(2) = "pjDescription"
        sChampsEditable(3) = "pjNote"
        sChampsEditable(4) = "pjNoClient"
        sChampsEditable(5) = "pjNoTypeProjet"
        sChampsEditable(6) = "pjNumero"
        sChampsEditable(7) = "pjProjetATauxFixe"
        sChampsEditable(8) = "pjTauxFixeMDO"
        sChampsEditable(9) = "pjTauxFixePIECES"
        sChampsEditable(10) = "pjTauxFixeDEP"
        '
        sTitreChampsEditable(0) = ml_string(723, "Date d'échéance :")
        sTitreChampsEditable(1) = ml_string(725, "Temps estimé :")
        sTitreChampsEditable(2) = ml_string(181, "Description :")
        sTitreChampsEditable(3) = ml_string(157, "Note :")
        sTitreChampsEditable(4) = ml_string(524, "Client :")
        sTitreChampsEditable(5) = ml_string(726, "Catégorie de projet :")
        sTitreChampsEditable(6) = ml_string(886, "Notre numéro de projet :")
        sTitreChampsEditable(7) = ml_string(1605, "Ce projet sera facturé à taux fixe. Les montants suivants seront utilisés pour la facturation :")
        sTitreChampsEditable(8) = ml_string(1608, "$ Main d'oeuvre :")
        sTitreChampsEditable(9) = ml_string(1607, "$ Pièces :")
        sTitreChampsEditable(10) = ml_string(1606, "$ Dépenses :")
        '
        sTypeChampsEditable(0) = "date"
        sTypeChampsEditable(1) = "nombre2"
        sTypeChampsEditable(2) = "texte"
        sTypeChampsEditable(3) = "texte"
        sTypeChampsEditable(4) = "nombre0"
        sTypeChampsEditable(5) = "nombre0"
        sTypeChampsEditable(6) = "texte"
        sTypeChampsEditable(7) = "bool"
        sTypeChampsEditable(8) = "argent2"
        sTypeChampsEditable(9) = "argent2"
        sTypeChampsEditable(10) = "argent2"
        '
        'Valeur d'ajout par défaut...
        sValAjoutParDefautChampsEditable(0) = "NULL"
        ' Only entries whose control matches in LoadDataFeuille's add branch are used. "NULL"
        ' leaves the date picker unchecked, and "0" leaves ChkBox7 unchecked. The combo entries
        ' are unused because the combos keep their first item.
        sValAjoutParDefautChampsEditable(1) = ""
        sValAjoutParDefautChampsEditable(2) = ""
        sValAjoutParDefautChampsEditable(3) = ""
        sValAjoutParDefautChampsEditable(4) = ""
        sValAjoutParDefautChampsEditable(5) = ""
        sValAjoutParDefautChampsEditable(6) = ""
        sValAjoutParDefautChampsEditable(7) = "0"
        sValAjoutParDefautChampsEditable(8) = ""
        sValAjoutParDefautChampsEditable(9) = ""
        sValAjoutParDefautChampsEditable(10) = ""
        '
        sTypeControleChampsEditable(0) = "datetime_picker"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"
        sTypeControleChampsEditable(3) = "case_texte"
        sTypeControleChampsEditable(4) = "combobox"
        sTypeControleChampsEditable(5) = "combobox"
        sTypeControleChampsEditable(6) = "case_texte"
        sTypeControleChampsEditable(7) = "case_a_cocher"
        sTypeControleChampsEditable(8) = "case_texte"
        sTypeControleChampsEditable(9) = "case_texte"
        sTypeControleChampsEditable(10) = "case_texte"
        '
        'Gestion des ComboBox à portée de variable globale...
        If NB_ComboBox > 0 Then
            sTableComboBox(0, 0) = "Clients"
            sTableComboBox(0, 1) = "4"
            sTableComboBox(1, 0) = "TypeProjets"
            sTableComboBox(1, 1) = "5"
            '
            sChampsComboBox(0, 0) = "clNom, clNoSeq"
            sChampsComboBox(0, 1) = "4"
            sChampsComboBox(1, 0) = "tpDescription, tpNoSeq"
            sChampsComboBox(1, 1) = "5"
            '
            'Remplir les combo box ici****************************
            For i = 0 To 10
                'Verifier si le champ estime en est un avec un combo box...
                If sTypeControleChampsEditable(i) = "combobox" Then
                    'Ajouter les items qu'il contient si valeur sChampsComboBox positif...
                    For Each ComboBox In ComboBoxes
                        'Verifier si le combo box actuel est pour ce champs la... Comparaison avec le compteur de boucle...
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            ComboBox.Items.Clear()
                            For j = 0 To NB_ComboBox - 1
                                If sChampsComboBox(j, 1) = i Then
                                    sMySQL = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                                End If
                            Next
                            LectureFBReader(FBReader, sMySQL, Nothing)

                            While FBReader.Read()
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            End While


                            ' Preselecting the first row means a freshly opened add form already
                            ' passes the client and category checks in Enregistrer.
                            If ComboBox.Items.Count > 0 Then
                                'On va selectionner par defaut le 1er choix de la liste
                                'Ainsi on n'a pas le probleme de valider un enreg sans choix du user.
                                ComboBox.SelectedIndex = 0
                            End If
                        End If
                    Next
                End If
            Next '10 fois
        End If
        '
        'Remplir le tableau de champs speciaux...
        sNomChampsSpeciaux(0) = "pjNoProjet"
        sNomChampsSpeciaux(1) = "pjDateOuv"
        sNomChampsSpeciaux(2) = "pjCreePar"
        'Valeurs des changes speciaux editables lors de la creation...
        sValChampsSpeciaux(0) = 2
        'Date d'ouverture : la date d'aujourd'hui.
        sValChampsSpeciaux(1) = "" & FormatDateDBase(Date.Now, "d") & ""
        ' The user name is wrapped in quotes here because the values list is concatenated as SQL
        ' text.
        sValChampsSpeciaux(2) = "'" & CheckApos(ComputerUserName) & "'"
        sTypeChampsSpeciaux(0) = "nombre0"
        sTypeChampsSpeciaux(1) = "texte"
        '
        'Remplir le tableau de champs speciaux type date...
        sTypeChampsSpeciaux(2) = "date"
        '
        'Remplir les listes de controles...
        FillListeControles()
        'Realiser le Fill...
        FillLblAff_Feuille()
        LoadDataFeuille()
        '
        'Gestion du cadre taux fixe
        RefreshFrameTauxFixe()
        '
        'Empecher modifs de client dans mode Modif de Projet
        If gActionEnCours = 1 Then
            ComboBox4.Enabled = False
            Button1.Enabled = False
            btnAjoutClient.Enabled = False
        Else
            ComboBox4.Enabled = True
            Button1.Enabled = True
            btnAjoutClient.Enabled = True
        End If

        'gestion Custphoule
        If gCust_pelratix = 1 And gActionEnCours = 2 Then
            txtCustphoule.Visible = True
            chkCustphoule.Visible = True
            chkCustphoule.Checked = False
            Dim resultsCust As OleDbDataReader = Nothing
            LectureFBReader(resultsCust, "SELECT PJCUSTPHOULE_MONTANTENREGDEP FROM Projets WHERE PJCUSTPHOULE_MONTANTENREGDEP > 0 ORDER BY pjNoSeq DESC", mConn2)

            resultsCust.Read()
            Try
                txtCustphoule.Text = Format(resultsCust.GetValue(0), "c")
            Catch ex As Exception
                txtCustphoule.Text = Format(0, "c")
            End Try

            resultsCust.Close()
            ' mConn2 was passed to LectureFBReader for this read and is closed here once the
            ' reader is done.
            mConn2.Close()
        Else
            txtCustphoule.Visible = False
            chkCustphoule.Visible = False
        End If

        bFormLoadFini = True
    End Sub

    ''' <summary>
    ''' KeyPreview is True, so Enter pressed in any control reaches this handler and saves.
    ''' </summary>
    Private Sub Frm_KeyPressAjoutModif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Enregistrer()
        End If
    End Sub

    ''' <summary>
    ''' In edit mode this focuses the control bound to gChampsAModifier. In add mode it always
    ''' focuses the description box.
    ''' </summary>
    Public Sub SetFocusControle()
        Dim i As Integer
        Dim bSetFocus As Boolean

        If gActionEnCours = 1 Then
            For i = 0 To 10
                If sChampsEditable(i) = gChampsAModifier Then
                    bSetFocus = True
                Else
                    bSetFocus = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        'Verifier si la case de texte actuelle est pour ce champs la... Comparaison avec le compteur de boucle...
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If bSetFocus Then
                                ' Setting the length and then the start at 0 selects the whole
                                ' text, so typing replaces it.
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        'Verifier si la case de texte actuelle est pour ce champs la... Comparaison avec le compteur de boucle...
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If bSetFocus Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        'Verifier si la case de texte actuelle est pour ce champs la... Comparaison avec le compteur de boucle...
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            If bSetFocus Then
                                ComboBox.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        ElseIf gActionEnCours = 2 Then
            Txt_Feuille2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Collects the bound controls by type and name prefix from the form, from TabControl pages and
    ''' from group boxes. The lists are cleared first so a second call rebuilds them.
    ''' </summary>
    Public Sub FillListeControles()
        Dim Ctl1 As Control
        Dim Ctl2 As Control
        Dim Ctl3 As Control

        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        For Each Ctl In Me.Controls
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                CasesTexte.Add(Ctl)
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(Ctl)
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(Ctl)
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                DateTimePicks.Add(Ctl)
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(Ctl)
            ElseIf TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then
                ComboBoxes.Add(Ctl)
            End If
        Next

        For Each Ctl1 In Me.Controls
            If Ctl1.Name Like "TabControl*" Then
                For Each Ctl2 In Ctl1.Controls
                    If Ctl2.Name Like "TabPage*" Then
                        For Each Ctl3 In Ctl2.Controls
                            If TypeOf Ctl3 Is TextBox And Ctl3.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(Ctl3)
                            ElseIf TypeOf Ctl3 Is CheckBox And Ctl3.Name Like "ChkBox*" Then
                                CasesACocher.Add(Ctl3)
                            ElseIf TypeOf Ctl3 Is PictureBox And Ctl3.Name Like "PictureBox*" Then
                                BoitesImage.Add(Ctl3)
                            ElseIf TypeOf Ctl3 Is DateTimePicker And Ctl3.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(Ctl3)
                            ElseIf TypeOf Ctl3 Is GroupBox And Ctl3.Name Like "GroupBox*" Then
                                GroupBoxes.Add(Ctl3)
                            ElseIf TypeOf Ctl3 Is ComboBox And Ctl3.Name Like "ComboBox*" Then
                                ComboBoxes.Add(Ctl3)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        GroupBoxes.Add(GroupBox1)

        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                ElseIf TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                    CasesTexte.Add(Ctl)
                ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                    CasesACocher.Add(Ctl)
                ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                    BoitesImage.Add(Ctl)
                ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                    DateTimePicks.Add(Ctl)
                ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                    GroupBoxes.Add(Ctl)
                ElseIf TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then
                    ComboBoxes.Add(Ctl)
                End If
            Next
        Next

    End Sub
    Public Sub LoadDataFeuille()
        Dim i, n As Integer
        Dim bSetFocus As Boolean
        Dim soption As Integer

        If gActionEnCours = 1 Then
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Projets.NoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
            FBReader.Read()
            'Verifier si controle trouve afficher les donnees... Date, retour avec cases a cocher... etc.
            For i = 0 To 10
                If sChampsEditable(i) = gChampsAModifier Then
                    bSetFocus = True
                Else
                    bSetFocus = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            If bSetFocus Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            ' A NULL date leaves the picker unchecked but gives it a valid value.
                            ' RemplirTabl_sValEnCoursChampsEditable turns an unchecked picker back
                            ' into NULL, so the empty state round-trips.
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Value = Date.Now.ToString
                                DateTimePick.Checked = False
                            Else : DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If

                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    'pas de secondes
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select
                            '
                            If bSetFocus Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        'Verifier si la case a cocher actuel est pour ce champs la... Comparaison avec le compteur de boucle...
                        If Chk.Name = "ChkBox" & i.ToString Then
                            If FBReader.GetValue(i) = "1" Then
                                Chk.Checked = True
                            Else : Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                    'Verifier quel bouton est coche et enregistrer le no de ce bouton...
                    '*************
                    soption = FBReader.GetValue(i)
                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & soption.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next


                End If
                If sTypeControleChampsEditable(i) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        'Verifier si la boite image actuelle est pour ce champs la... Comparaison avec le compteur de boucle...
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            Try
                                PicBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If
                '
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        'Verifier si le combo box actuel est pour ce champs la... Comparaison avec le compteur de boucle...
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            For n = 0 To ComboBox.Items.Count - 1
                                ' If the stored key matches no item, the first item chosen during
                                ' Load stays selected.
                                If FBReader.GetValue(i) = CType(ComboBox.Items(n), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = n
                                End If
                            Next
                        End If
                    Next
                End If
            Next

        ElseIf gActionEnCours = 2 Then
            For i = 0 To 10
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then
                        ' "DateTimePicker" is 14 characters, so characters 15 and 16 are the field
                        ' index. Example: "DateTimePicker0" gives Val("0") = 0.
                        Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
                            Case "date"
                                DateTimePick.Format = DateTimePickerFormat.Short
                            Case "heure"
                                'pas de secondes
                                DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                DateTimePick.Format = DateTimePickerFormat.Custom
                            Case "heure:ss"
                                DateTimePick.Format = DateTimePickerFormat.Time
                        End Select
                    End If
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else : DateTimePick.Value = sValAjoutParDefautChampsEditable(i)
                        End If
                    End If
                Next
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = 0 Then
                            Chk.Checked = False
                        Else : Chk.Checked = True
                        End If
                    End If
                Next

                'Reinitialiser les cases a images...
                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then
                        PicBox.Image = Nothing
                    End If
                Next
                'Reinitialiser les boutons radios et les groupeoptions aux valeurs par defauts ici egalement... (la valeur par defaut dans le groubox est inscrite automatiquement lorsque le radio bouton est choisi... Elle corresond a la valeur qui doit etre enregistree!
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        ' "GroupBox" is 8 characters, so Mid from 9 gives the field index.
                        ' Example: "GroupBox1" gives 1.
                        soption = Val(Mid(GroupBox.Name, 9, 2))
                        For Each RadButt In BoutonsRadio
                            If RadButt.Name = "RadioButton" & soption.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                                RadButt.Checked = True
                            End If
                        Next
                    End If
                Next
            Next
        End If
    End Sub
    Public Sub FillLblAff_Feuille()
        'Remplir les labels du haut de la feuille avec les titres dans sTitreChampsEditable
        Dim Ctl As Control
        Dim Ctl2 As Control
        Dim Ctl3 As Control
        Dim i As Integer

        For Each Ctl In Me.Controls
            If Ctl.Name Like "TabControl*" Then
                For Each Ctl2 In Ctl.Controls
                    If Ctl2.Name Like "TabPage*" Then
                        For Each Ctl3 In Ctl2.Controls
                            If Ctl3.Name Like "LblAff_Feuille*" Then
                                For i = 0 To 10
                                    ' Like with no wildcard matches the whole name, so index 1
                                    ' does not hit "LblAff_Feuille10".
                                    If Ctl3.Name Like "LblAff_Feuille" & i.ToString Then
                                        Ctl3.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                            If Ctl3.Name Like "ChkBox*" Then
                                For i = 0 To 10
                                    If Ctl3.Name Like "ChkBox" & i.ToString Then
                                        Ctl3.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            If Ctl.Name Like "GroupBox*" Then
                For Each Ctl2 In Ctl.Controls
                    If Ctl2.Name Like "LblAff_Feuille*" Then
                        For i = 0 To 10
                            If Ctl2.Name Like "LblAff_Feuille" & i.ToString Then
                                Ctl2.Text = sTitreChampsEditable(i)
                            End If
                        Next
                    End If
                Next
            End If
            If Ctl.Name Like "LblAff_Feuille*" Then
                For i = 0 To 10
                    If Ctl.Name Like "LblAff_Feuille" & i.ToString Then
                        Ctl.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If

            If Ctl.Name Like "ChkBox*" Then
                For i = 0 To 10
                    If Ctl.Name Like "ChkBox" & i.ToString Then
                        Ctl.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If
        Next
        FillLblRadButt()
    End Sub
    ''' <summary>
    ''' With NB_GroupeOptions = 0 and NB_TotalRadioButtonsFeuille left at 0, neither lookup loop
    ''' runs. This means sListeGroupeOptions and sListeRadioButtons, which are never allocated, are
    ''' never read.
    ''' </summary>
    Public Sub FillLblRadButt()
        'Remplir l'affichage des boutons radio avec le titre visible dans sListeRadioButtons. Position 2
        Dim Ctl As Control
        Dim Ctl2 As Control
        Dim NoGroupOption As Integer
        Dim NoRadioButton As Integer
        Dim NoGroupOptionSel As Integer
        Dim val_i As Integer

        For Each Ctl In Me.Controls
            If Ctl.Name Like "GroupBox*" Then
                ' "GroupBox" is 8 characters. Example: "GroupBox1" gives 1.
                val_i = Val(Mid(Ctl.Name, 9, 2))
                For NoGroupOption = 0 To NB_GroupeOptions - 1
                    'Verifier si le groupe options de ce control est en cours de traitement...
                    If sListeGroupeOptions(NoGroupOption, 2) = Ctl.Name Then
                        'C'est le bon groupe options, donc on peut changer sont titre selon la valeur contenue dans le tableau...
                        Ctl.Text = sListeGroupeOptions(NoGroupOption, 0)
                        NoGroupOptionSel = NoGroupOption 'On entrera cette valeur pour variable cible du groupe optionnel a remplir
                        Exit For
                    End If
                Next
                'Continuer a l'interieur des radios boutons... Setter le titre en fonction de son i et numero de bouton...
                For Each Ctl2 In Ctl.Controls 'On selectionne les controles a l'interieur du group box & val(mid(ctl.name,values 0 et 2)=dont lui nom va debuter par radiobutton + i + _
                    If Ctl2.Name Like "RadioButton" & val_i.ToString & "_*" Then
                        For NoRadioButton = 0 To NB_TotalRadioButtonsFeuille - 1 Step 1
                            If Ctl2.Name = "RadioButton" & val_i.ToString & "_" & sListeRadioButtons(NoRadioButton, 1) And sListeRadioButtons(NoRadioButton, 0) = val_i Then
                                Ctl2.Text = CStr(sListeRadioButtons(NoRadioButton, 2))
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The SQL text is returned after it has already been executed. Callers use the side effects:
    ''' the new project number, the new key in NouvNoSeq, and the optional expense line.
    ''' </summary>
    Public Function RetQueryINSERTINTO()
        Dim i As Integer

        Dim sListeChampsEditables As String
        Dim sValeursChampsAjoutes As String

        Dim ChampsSuppl As String = ""

        'Champs editables lors de l'ajout
        'On cree la liste des champs editables qui sont rentres en ajoutant une virgule apres chacun sauf le dernier qui prend un espace...
        RemplirTabl_sValEnCoursChampsEditable()

        sListeChampsEditables = ""
        For i = 0 To NB_ChampsEditable - 1 Step 1
            If sTypeChampsEditable(i) <> "image" Then
                ' A comma follows every value except the last index. If the last field were
                ' skipped as "image", the list would end in ", ", and the check below removes it.
                If i < (NB_ChampsEditable - 1) Then sListeChampsEditables = sListeChampsEditables + sValEnCoursChampsEditable(i) + ", "
                If i = (NB_ChampsEditable - 1) Then sListeChampsEditables = sListeChampsEditables + sValEnCoursChampsEditable(i)
            End If
        Next

        'Confirmer qu'il y a aucun espace blanc entre la derniere virgule et les guemettes tout suite apres.
        'Parcourir la longueur moins 1 de la derniere virgule, si c'est une virgule, reprendre tout qui ne comprend pas cette virgule
        If Mid(sListeChampsEditables, Len(sListeChampsEditables) - 1, 1) = "," Then
            sListeChampsEditables = Mid(sListeChampsEditables, 1, Len(sListeChampsEditables) - 2) + " "
        End If

        'Obtenir le numero de compte du prochain projet...
        LectureFBReader(FBReader, "SELECT rcCompteNoProjet FROM ReglesCompil", Nothing)
        FBReader.Read()

        'Le no de compte a jouter par défaut et le mettre a jour immédiatement...
        sValChampsSpeciaux(0) = FBReader.GetValue(0) + 1

        'On libere les ressources et on  prepare les commandes...
        FBReader.Close()

        'MAJ le no de compte_du_prochain_projet
        ExecuteQuery("UPDATE ReglesCompil SET rcCompteNoProjet = " & sValChampsSpeciaux(0))

        'Champs ajoutes sur ajout de nouvel enregistrement...
        'On crée la liste des champs/Valeur ajoutés lors de la création lorsqu'un nouvel enregistrement est créé...
        sValeursChampsAjoutes = ""

        'On ajoute une virgule à la fin de la ligne des champs specifiques...
        sListeChampsEditables = sListeChampsEditables + ","

        'On ajoute les valeurs des champs speciaux...
        For i = 0 To (NB_ChampsSpeciaux - 1) Step 1
            If i < (NB_ChampsSpeciaux - 1) Then sListeChampsEditables = sListeChampsEditables + sValChampsSpeciaux(i) + ", "
            If i = (NB_ChampsSpeciaux - 1) Then sListeChampsEditables = sListeChampsEditables + sValChampsSpeciaux(i)
        Next

        'Confirmer qu'il y a aucun espace blanc entre la derniere virgule et les guemettes tout suite apres.
        'Parcourir la longueur moins 1 de la derniere virgule, si c'est une virgule, reprendre tout qui ne comprend pas cette virgule
        If Mid(sListeChampsEditables, Len(sListeChampsEditables) - 1, 1) = "," Then
            sListeChampsEditables = Mid(sListeChampsEditables, 1, Len(sListeChampsEditables) - 2) + " "
        End If

        ' The ", " prefix is added only when there are special columns, so the column list never
        ' ends with a stray comma.
        If RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            ChampsSuppl = ", " + RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else : ChampsSuppl = ""
        End If

        'Executions de la requete :JOUT de l'enregistrement...
        Dim RetQueryINSERTINTO_temp As Object = "INSERT INTO " & sTableSeule & " (" & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & ChampsSuppl + ") VALUES(" + sListeChampsEditables + sValeursChampsAjoutes + ")"

        ExecuteQuery(RetQueryINSERTINTO_temp)

        'Obtenir le nouveau no sequentiel de l'enregistrement pour setter un filtre approprie lors du reaffichage...
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTableSeule, Nothing)
        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)
        'Liberer les ressources reutilisees...
        FBReader.Close()

        'gestion Custphoule
        If gCust_pelratix = 1 And gActionEnCours = 2 And chkCustphoule.Checked = True Then
            ExecuteQuery("INSERT INTO Depenses (depVendant, depVendantUn, depQte, depNoProjet, depNoClient) VALUES(" & FormatValMoneyDBase(txtCustphoule.Text) & "," & FormatValMoneyDBase(txtCustphoule.Text) & ",1," & NouvNoSeq.ToString & ", (SELECT pjNoClient FROM Projets WHERE pjNoSeq = " & NouvNoSeq.ToString & "))")
            ExecuteQuery("UPDATE Projets SET PJCUSTPHOULE_MONTANTENREGDEP = " & FormatValMoneyDBase(txtCustphoule.Text) & ", PJCUSTPHOULE_CREATEENREGDEP = 1 WHERE pjNoSeq = " & NouvNoSeq.ToString)
        End If


        Return RetQueryINSERTINTO_temp
    End Function
    ''' <summary>
    ''' Converts each control to an SQL literal by field type. Text is quoted through CheckApos,
    ''' numbers and amounts go through FormatValMoneyDBase, and checkboxes become 1 or 0. The loop
    ''' bound of 11 equals NB_ChampsEditable.
    ''' </summary>
    Public Sub RemplirTabl_sValEnCoursChampsEditable()
        'Remplir le tableau des valeurs a editer et lire tous les controles...
        Dim i As Integer = 0

        'Verifier le type de controle et agir en consequance selon la procedure de type...
        Do

            If sTypeControleChampsEditable(i) = "case_texte" Then
                For Each Txt In CasesTexte
                    'Verifier si la case de texte actuelle est pour ce champs la... Comparaison avec le compteur de boucle...
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        If sTypeChampsEditable(i) = "texte" Then
                            sValEnCoursChampsEditable(i) = "'" & CheckApos(Txt.Text) & "'"
                        ElseIf sTypeChampsEditable(i) Like "argent*" Then
                            sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(i) Like "nombre*" Then
                            sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(i) Like "chemin_image" Then
                            sValEnCoursChampsEditable(i) = "'" & CheckApos(Txt.Text) & "'"
                        End If
                    End If
                Next
            End If
            '
            If sTypeControleChampsEditable(i) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks

                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then

                        Select Case sTypeChampsEditable(i)
                            Case "heure"
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                                '
                            Case "date"
                                sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")
                                '
                            Case "heure:ss"
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select

                        'Checked
                        If DateTimePick.Checked = False Then sValEnCoursChampsEditable(i) = "NULL"
                        '
                    End If
                Next
            End If

            '
            If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    'Verifier si la case a cocher actuel est pour ce champs la... Comparaison avec le compteur de boucle...
                    If Chk.Name = "ChkBox" & i.ToString Then
                        If Chk.Checked Then
                            'La valeur -1 correspond a la valeur la plus haute dans SQL, donc val = 1 = -1 dans SQL
                            'inscrire la valeur 1 seulement
                            sValEnCoursChampsEditable(i) = "1"
                        Else : sValEnCoursChampsEditable(i) = "0"
                        End If
                    End If
                Next
            End If
            '
            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                'Verifier quel bouton est coche et enregistrer le no de ce bouton...
                Dim i_bkp As Integer
                i_bkp = i
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        For Each RadButt In BoutonsRadio
                            'Verifier ici si c'est le bon bouton radio de coche dans le bon groupbox (forme)...
                            If RadButt.Checked And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then
                                'Verifier si le titre du bouton debute avec _, alors en prendre juste le 2eme et 3eme numero
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString
                                Else
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            '
            If sTypeControleChampsEditable(i) = "boite_image" Then
                'Note: Saisir le nom des champs qui sont des images mais pas encore programmer le systeme de rentrer des fichiers...
                If sTypeChampsEditable(i) = "image" Then
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If
            End If
            '
            If sTypeControleChampsEditable(i) = "combobox" Then
                For Each ComboBox In ComboBoxes
                    'Verifier si le combo box actuel est pour ce champs la... Comparaison avec le compteur de boucle...
                    If ComboBox.Name = "ComboBox" & i.ToString Then
                        'Remplir la valeur en cours avec la valeur associee a la description du combo box...
                        sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next
            End If

            i = i + 1
        Loop Until i = 11
    End Sub

    ''' <summary>
    ''' Every editable column is rewritten for gNoSeqEnCours, not just the changed ones.
    ''' </summary>
    Public Function RetQueryUPDATE()
        Dim i As Integer
        Dim sListeChampsEditables As String

        RemplirTabl_sValEnCoursChampsEditable()

        sListeChampsEditables = ""
        For i = 0 To NB_ChampsEditable - 1 Step 1
            If sTypeChampsEditable(i) <> "image" Then
                If i < (NB_ChampsEditable - 1) Then sListeChampsEditables = sListeChampsEditables + sChampsEditable(i) + " = " + sValEnCoursChampsEditable(i) + ", "
                If i = (NB_ChampsEditable - 1) Then sListeChampsEditables = sListeChampsEditables + sChampsEditable(i) + " = " + sValEnCoursChampsEditable(i)
            End If
        Next

        'Confirmer qu'il y a aucun espace blanc entre la derniere virgule et les guemettes tout suite apres.
        'Parcourir la longueur moins 1 de la derniere virgule, si c'est une virgule, reprendre tout qui ne comprend pas cette virgule
        If Mid(sListeChampsEditables, Len(sListeChampsEditables) - 1, 1) = "," Then
            sListeChampsEditables = Mid(sListeChampsEditables, 1, Len(sListeChampsEditables) - 2) + " "
        End If

        Dim RetQueryUPDATE_temp As Object = "UPDATE " & sTableSeule & " SET " & sListeChampsEditables & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString
        ' Sends the full statement to the trace listeners.
        Trace.WriteLine(RetQueryUPDATE_temp)

        'executer la requete
        ExecuteQuery(RetQueryUPDATE_temp)

        Return RetQueryUPDATE_temp

    End Function

    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' Save is blocked until both the client and the category combos pass isPieceSel. This also
    ''' keeps the SelectedItem cast in RemplirTabl_sValEnCoursChampsEditable from seeing an empty
    ''' selection.
    ''' </summary>
    Public Sub Enregistrer()
        'Valider que Client est selectionne...  ------>    Select val= ComboBox.Selected.Value
        '
        If Not isPieceSel(ComboBox4) Then
            MsgBox(ml_string(570, "Vous devez sélectionner un client!"))
            ComboBox4.Focus()
        ElseIf Not isPieceSel(ComboBox5) Then
            MsgBox(ml_string(1706, "Vous devez sélectionner un groupe de projets!"))
            ComboBox5.Focus()
        Else

            If gActionEnCours = 2 Then
                RetQueryINSERTINTO()
                ' NouvNoSeq is passed so the grid can point at the new row.
                Frm_Projets.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
                Me.Close()
            ElseIf gActionEnCours = 1 Then
                'Valider que le projet ne pourra pas etre a taux fixe si il y a des factures 'normales' impliquant ce projet
                If ChkBox7.Checked = True Then
                    'Verifier si facture standard avec etape
                    LectureFBReader(FBReader, "SELECT COUNT(etNoSeq) FROM EnregTemps JOIN Factures ON faNoSeq = etNoFacture WHERE faFactureATauxFixe = 0 AND etNoFacture > 0 AND etNoProjets = " & Frm_Projets.NoSeqEnCours.ToString, Nothing)
                    FBReader.Read()
                    If FBReader.GetValue(0) > 0 Then
                        MsgBox(ml_string(1660, "Il y a déjà une ou plusieurs facture standard pour ce projet. Il est impossible d'utiliser le mode de facturation à taux fixe. Veuillez corriger svp."), MsgBoxStyle.Exclamation, "SelsaTor")
                        ' Each reader is closed before Exit Sub so FBReader is free for the next
                        ' LectureFBReader call.
                        FBReader.Close()
                        Exit Sub
                    End If
                    FBReader.Close()

                    'Verifier si facture standard avec ligne de depense
                    LectureFBReader(FBReader, "SELECT COUNT(depNoSeq) FROM Depenses JOIN Factures ON faNoSeq = depNoFacture WHERE faFactureATauxFixe = 0 AND depNoFacture > 0 AND depNoProjet = " & Frm_Projets.NoSeqEnCours.ToString, Nothing)
                    FBReader.Read()
                    If FBReader.GetValue(0) > 0 Then
                        MsgBox(ml_string(1660, "Il y a déjà une ou plusieurs facture standard pour ce projet. Il est impossible d'utiliser le mode de facturation à taux fixe. Veuillez corriger svp."), MsgBoxStyle.Exclamation, "SelsaTor")
                        FBReader.Close()
                        Exit Sub
                    End If
                    FBReader.Close()

                    'Verifier si facture standard avec ligne de piece
                    LectureFBReader(FBReader, "SELECT COUNT(pipNoSeq) FROM PiecesProjets JOIN Factures ON faNoSeq = pipNoFacture WHERE faFactureATauxFixe = 0 AND pipNoFacture > 0 AND pipNoProjet = " & Frm_Projets.NoSeqEnCours.ToString, Nothing)
                    FBReader.Read()
                    If FBReader.GetValue(0) > 0 Then
                        MsgBox(ml_string(1660, "Il y a déjà une ou plusieurs facture standard pour ce projet. Il est impossible d'utiliser le mode de facturation à taux fixe. Veuillez corriger svp."), MsgBoxStyle.Exclamation, "SelsaTor")
                        FBReader.Close()
                        Exit Sub
                    End If
                    FBReader.Close()
                End If


                RetQueryUPDATE()
                Frm_Projets.RefreshGrid(True, True, False, False, 0, 0)
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Txt_Feuille_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress, Txt_Feuille2.KeyPress, Txt_Feuille1.KeyPress
        'Quand une touche est enfoncee... S'il s'agit de la touche RETURN, enregistrer.
        If e.KeyChar = Chr(Keys.Enter) AndAlso Not Me.KeyPreview Then
            Enregistrer()
        End If
    End Sub

    ''' <summary>
    ''' Each handler passes the type at the same index as the box's suffix. Renumbering a box means
    ''' changing both.
    ''' </summary>
    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Txt_Feuille1, sTypeChampsEditable(1))
    End Sub
    Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
        FormatString(Txt_Feuille2, sTypeChampsEditable(2))
    End Sub
    Private Sub Txt_Feuille3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated
        FormatString(Txt_Feuille3, sTypeChampsEditable(3))
    End Sub
    Private Sub Txt_Feuille8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille8.Validated
        FormatString(Txt_Feuille8, sTypeChampsEditable(8))
    End Sub
    Private Sub Txt_Feuille9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille9.Validated
        FormatString(Txt_Feuille9, sTypeChampsEditable(9))
    End Sub
    Private Sub Txt_Feuille10_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille10.Validated
        FormatString(Txt_Feuille10, sTypeChampsEditable(10))
    End Sub

    ''' <summary>
    ''' The client dialog reads the globals gActionEnCours, gNoSeqEnCours and gAnnulation. They are
    ''' saved, then set to add mode with key 0, and restored after the dialog so this form keeps its
    ''' own mode and record.
    ''' </summary>
    Private Sub btnAjoutClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAjoutClient.Click
        Dim i As Integer
        Dim sActionAncienne As Integer
        Dim NumSeqAncien As Long
        Dim bAnnulation As Boolean

        'Afin d'ajouter un client, il faut creer un nouvel enregistrement
        sActionAncienne = gActionEnCours
        NumSeqAncien = gNoSeqEnCours
        bAnnulation = gAnnulation
        gNoSeqEnCours = 0
        gActionEnCours = 2

        'Placer le programme en mode d'ajout de client
        bProvFrm_ProjetsAjoutModif = True
        Frm_ClientsAjoutModif.ShowDialog()
        bProvFrm_ProjetsAjoutModif = False

        'Remettre la valeur de l'ancienne action...
        gActionEnCours = sActionAncienne
        gNoSeqEnCours = NumSeqAncien

        ' gAnnulation is read here, as the dialog left it, before being restored below.
        If gAnnulation = False Then

            'Rafraichir la liste de client afin d'afficher le dernier client cree.
            ComboBox4.Items.Clear()
            ' The combo is reloaded with the same query as at load so the new client appears. It
            ' is then selected through gNoClientSelEnCours.
            LectureFBReader(FBReader, "SELECT " & sChampsComboBox(0, 0) & " FROM " & sTableComboBox(0, 0), Nothing)

            While FBReader.Read()
                ComboBox4.Items.Add(New ValueDescriptionPair(FBReader.GetInt32(1), FBReader.GetString(0)))
            End While

            'Trouver le no du client cree et le pointer pour affichage...
            For i = 0 To ComboBox4.Items.Count - 1
                If gNoClientSelEnCours = CType(ComboBox4.Items(i), ValueDescriptionPair).Value Then
                    ComboBox4.SelectedIndex = i
                End If
            Next

            FBReader.Close()
        End If

        'Remettre la valeur de gAnnulation
        gAnnulation = bAnnulation

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Select ComboBox4

        gNoClientSelEnCours = 0
        Frm_Clients.bAsFenetreSelection = True
        Frm_Clients.ShowDialog()
        Frm_Clients.bAsFenetreSelection = False

        'S'il y a un client selectionne, le setter comme selected value desire...

        'Setter le selected value du combo box = au client selectionne...
        Dim i As Integer
        For i = 0 To ComboBox4.Items.Count - 1

            If gNoClientSelEnCours = CType(ComboBox4.Items(i), ValueDescriptionPair).Value Then
                ComboBox4.SelectedIndex = i
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only Enabled changes. RemplirTabl_sValEnCoursChampsEditable still reads Txt_Feuille8 to 10
    ''' when they are disabled, so their amounts are saved either way.
    ''' </summary>
    Public Sub RefreshFrameTauxFixe()
        If ChkBox7.Checked = True Then
            Txt_Feuille8.Enabled = True
            Txt_Feuille9.Enabled = True
            Txt_Feuille10.Enabled = True
            Label1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
        Else
            Txt_Feuille8.Enabled = False
            Txt_Feuille9.Enabled = False
            Txt_Feuille10.Enabled = False
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
        End If
    End Sub

    Private Sub Txt_Feuille2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.TextChanged

    End Sub

    Private Sub Txt_Feuille9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille9.TextChanged

    End Sub

    Private Sub ChkBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox7.CheckedChanged
        If bFormLoadFini = True Then RefreshFrameTauxFixe()
    End Sub

    Private Sub Txt_Feuille1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.TextChanged

    End Sub

    Private Sub Txt_Feuille3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.TextChanged

    End Sub
End Class
