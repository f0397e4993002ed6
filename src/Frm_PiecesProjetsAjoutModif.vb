Imports DevExpress.XtraReports.UI
Imports System.Data.OleDb


Public Class Frm_PiecesProjetsAjoutModif


#Region "Variables propres à chaque fiche"

    Private bFormLoadFini As Boolean = False

    'Nouveau no de sequence engendré (pour y aller par la suite)
    Dim NouvNoSeq As Integer = 0
#End Region

#Region "Canevas de code réutilisable"

#Region "Variables"

#Region "Tableau des champs éditables"

    'Nb de champs dans le tableau
    Public Const NB_ChampsEditable As Integer = 10

    'Nom des champs
    Public sChampsEditable() As String
    'Titre usage interne des champs
    Public sTitreChampsEditable() As String
    'Type des champs
    'voir tableau des types de champs dans frm_projets
    Public sTypeChampsEditable() As String
    'Type du controle pour chacun des champs
    'pour l'instant : case_a_cocher, case_texte, datetime_picker ou combobox
    Public sTypeControleChampsEditable() As String
    'Valeur en cours (à mettre à jour chaque fois qu'un champ prend le focus, change ou est sauvegardé)
    Public sValEnCoursChampsEditable() As String
    'Valeur à mettre dans les champs lorsque l'on est en mode ajout de fiche (laisser vide si champ vide)
    Public sValAjoutParDefautChampsEditable() As String
#End Region

#Region "Tableau des différents champs spéciaux à joindre à la table en cours"
    'Proposition non utilisable en ce moment

    'Nb de channps dans le tableau
    Public Const NB_ChampsSpeciaux As Integer = 0
    'Nom des champs (séparés par une comma si plus d'un champ)
    Public sNomChampsSpeciaux() As String
    'Valeur correspondante à chacun des champs
    Public sValChampsSpeciaux() As String
    'Type correspondant à chacun des champs
    Public sTypeChampsSpeciaux() As String
#End Region

#Region "Tableau des différents champs spéciaux constituant un combobox"
    'Nb de combobox avec remplissage auto. Remplir table des channps ci-après
    Public NB_ComboBox As Integer = 1

    'Table contenant le nom des tables constituant les sources d'alimentation 
    'des combobox, et 1 si la table n'est pas aussi la table en cours
    'ou 0 si elle l'est
    Public sTableComboBox(,) As String
    'Table contenant le nom des champs utilisés pour remplir les combobox, 
    'le champs de description (celui que l'usager voit)
    'et champ de valeur (celui attribué à la valeur du champ)
    Public sChampsComboBox(,) As String
#End Region

#Region "Tableau des groupes d'options"
    'Nombre de groupes d'options (ex. boutons radio)
    Public Const NB_GroupeOptions As Integer = 0

    'Nombre total de radio buttons individuels dans la feuille
    Dim NB_TotalRadioButtonsFeuille As Integer

    'Table des radio buttons dont l'usager a choisis dans la feuille pour une fiche,
    '- no de l'option (issue de la base de donnée) selon la position du groupe de
    '  radio buttons ; et
    '- son equivalent nom de textbox
    Public sListeRadioButtons(,) As Object
    '- valeur de l'option (en mémoire par défaut de la table de valeur)
    '- nom du radiobutton à mettre en checked par défaut pour que rien ne soit choisi
    '- nom du groupbox conteneur
    Public sListeGroupeOptions(,) As String

#End Region

#End Region

#Region "Autres variables "
    'Table en mémoire
    Public sTable As String = "PiecesProjets"
    Public sTableSeule As String = "PiecesProjets"
    Public sChampsRef As String = "pipNoSeq"

    'Reader en mémoire nous permettant de créer des queries
    Dim FBReader As OleDbDataReader


    Dim FbComm As New OleDbCommand

    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim ComboBoxes As New List(Of ComboBox)

    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

#End Region

#Region "gestion form"

    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub

    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Enter, Txt_Feuille2.Enter, Txt_Feuille4.Enter, Txt_Feuille5.Enter, Txt_Feuille6.Enter, Txt_Feuille7.Enter, Txt_Feuille8.Enter, Txt_Feuille9.Enter, DateTimePicker3.Enter
        sender.backcolor = Drawing.Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Leave, Txt_Feuille2.Leave, Txt_Feuille4.Leave, Txt_Feuille5.Leave, Txt_Feuille6.Leave, Txt_Feuille7.Leave, Txt_Feuille8.Leave, Txt_Feuille9.Leave, DateTimePicker3.Leave
        sender.backcolor = Drawing.Color.White
    End Sub

    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'La portion de code remplacée par la procédure SetFocusControle


    End Sub


    'Détermine le premier champ prenant le focus sur la feuille en se basant s'il est actif ou non
    Sub SetFocusControle()
        If gActionPiecesProjetsEnCours = 1 Then
            Dim i As Integer
            'i = no de champ
            For i = 0 To NB_ChampsEditable - 1
                Dim bEstChampAModifier As Boolean
                If sChampsEditable(i) = gChampsAModifier Then
                    bEstChampAModifier = True
                Else
                    bEstChampAModifier = False
                End If

                'case_texte
                If sTypeControleChampsEditable(i) = "case_texte" Then

                    For Each Txt In CasesTexte

                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If bEstChampAModifier = True Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If

                    Next

                End If

                'datetime_picker
                If sTypeControleChampsEditable(i) = "datetime_picker" Then

                    For Each DateTimePick In DateTimePicks

                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If bEstChampAModifier = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If

                    Next

                End If

                'combobox
                If sTypeControleChampsEditable(i) = "combobox" Then

                    For Each ComboBox In ComboBoxes

                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            If bEstChampAModifier = True Then
                                ComboBox.Focus()
                            End If
                            Exit For
                        End If

                    Next

                End If

            Next

        ElseIf gActionPiecesProjetsEnCours = 2 Then
            Txt_Feuille1.Focus()
        End If

    End Sub

    Sub FillListeControles()

        'Remet la liste des textbox à vide
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        'Remplie les divers tableaux de textbox, checkbox, pictureboxes, etc.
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

        For Each Ctl1 As Control In Me.Controls
            If Ctl1.Name Like "TabControl*" Then
                For Each TabPage As Control In Ctl1.Controls
                    If TabPage.Name Like "TabPage*" Then
                        For Each Ctl2 As Control In TabPage.Controls
                            'si tabcontrol*, for each tabpage*, for each textbox : les mettre
                            'dans la textbox générique
                            If TypeOf Ctl2 Is TextBox And Ctl2.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(Ctl2)
                            ElseIf TypeOf Ctl2 Is CheckBox And Ctl2.Name Like "ChkBox*" Then
                                CasesACocher.Add(Ctl2)
                            ElseIf TypeOf Ctl2 Is PictureBox And Ctl2.Name Like "PictureBox*" Then
                                BoitesImage.Add(Ctl2)
                            ElseIf TypeOf Ctl2 Is DateTimePicker And Ctl2.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(Ctl2)
                            ElseIf TypeOf Ctl2 Is GroupBox And Ctl2.Name Like "GroupBox*" Then
                                GroupBoxes.Add(Ctl2)
                            ElseIf TypeOf Ctl2 Is ComboBox And Ctl2.Name Like "ComboBox*" Then
                                ComboBoxes.Add(Ctl2)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'Radio buttons
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next

    End Sub

    'Rempli toutes les cases de la feuille avec les données de la fiche sélectionnée
    Sub LoadDataFeuille()

        Dim i, a As Integer
        Dim bEstChampAModifier As Boolean

        If gActionPiecesProjetsEnCours = 1 Then
            'Charge les données de la fiche sélectionnée
            Trace.WriteLine(RetQuerySelonNoSeq(gNoSeqPiecesProjetsEnCours, _
                                              NB_ChampsEditable, _
                                              sChampsEditable, sTable, sChampsRef))
            LectureFBReader(FBReader, RetQuerySelonNoSeq(gNoSeqPiecesProjetsEnCours, _
                                              NB_ChampsEditable, _
                                              sChampsEditable, sTable, sChampsRef), Nothing)
            FBReader.Read()


            'Boucle pour chacun des champs, remplit les cases blanches
            For i = 0 To NB_ChampsEditable - 1

                If sChampsEditable(i) = gChampsAModifier Then
                    bEstChampAModifier = True
                Else
                    bEstChampAModifier = False
                End If

                'case_texte
                If sTypeControleChampsEditable(i) = "case_texte" Then

                    For Each Txt In CasesTexte

                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)

                            If bEstChampAModifier = True Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If

                    Next

                End If

                'datetime_picker
                If sTypeControleChampsEditable(i) = "datetime_picker" Then

                    For Each DateTimePick In DateTimePicks

                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Value = Date.Now.ToString
                                DateTimePick.Checked = False
                            Else
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If
                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo _
                                        (GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, _
                                        ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select

                            If bEstChampAModifier = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If

                    Next

                End If

                'case_a_cocher
                If sTypeControleChampsEditable(i) = "case_a_cocher" Then

                    For Each Chk In CasesACocher

                        If Chk.Name = "ChkBox" & i.ToString Then
                            If FBReader.GetValue(i) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If

                    Next

                End If

                'boutons_radio
                Dim MonNoGroupe As Integer

                'boutons_radio :
                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                    'Va chercher le champ correspondant au groupe d'option dans la table principale
                    MonNoGroupe = FBReader.GetValue(i)

                    For Each GroupBox In GroupBoxes
                        'Identifie le nom du groupbox du groupe d'option
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            'Puis identifie dans ce groupbox le radiobutton correspondant
                            'à la valeur trouvée dans la table principale
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & MonNoGroupe.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If

                'boite_image
                If sTypeControleChampsEditable(i) = "boite_image" Then

                    For Each PicBox In BoitesImage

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

                'Combobox
                If sTypeControleChampsEditable(i) = "combobox" Then

                    For Each ComboBox In ComboBoxes

                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            For a = 0 To ComboBox.Items.Count - 1
                                If FBReader.GetValue(i) = CType(ComboBox.Items(a), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = a
                                End If
                            Next


                        End If

                    Next

                End If

            Next

            'Proposition alternative de code, utilisable pour une fiche d'ajout
        ElseIf gActionPiecesProjetsEnCours = 2 Then

            For i = 0 To NB_ChampsEditable - 1

                'case_texte
                'Remplis tout avec blanc si texte
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next
                'datetime_picker
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString _
                    And InStr(DateTimePick.Name, "_Time") = 0 Then

                        Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
                            Case "date"
                                DateTimePick.Format = DateTimePickerFormat.Short
                            Case "heure"
                                DateTimePick.CustomFormat = Replace(GetLocaleInfo _
                                    (GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, _
                                    ":ss", "")
                                DateTimePick.Format = DateTimePickerFormat.Custom
                            Case "heure:ss"
                                DateTimePick.Format = DateTimePickerFormat.Time
                        End Select
                    End If
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = CDate(sValAjoutParDefautChampsEditable(i))
                        End If
                    End If
                Next
                'case_a_cocher		
                For Each Chk In CasesACocher

                    If Chk.Name = "ChkBox" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If
                    End If

                Next

                'boite_image
                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then
                        PicBox.Image = Nothing
                    End If
                Next

                'boutons_radio
                For Each GroupBox In GroupBoxes
                    'Identifie le nom du groupbox du groupe d'option
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        'No de l'option (plus tard peut-être à mettre en paramètre dans 
                        'sNoGroupeDOptions plutôt que d'être extrait de GroupBox.Name
                        'Ainsi, les radiobuttons n'auraient pas à porter dans leur nom le no de
                        'valeur par défaut
                        a = Val(Mid(GroupBox.Name, 9, 2))
                        'Puis identifie dans ce groupbox le radiobutton à rendre actif au lieu
                        'du premier bouton qui est en mode checked
                        For Each RadButt In BoutonsRadio
                            If RadButt.Name = "RadioButton" & a.ToString _
                            & "_" & sValAjoutParDefautChampsEditable(i) Then
                                RadButt.Checked = True
                            End If
                        Next
                    End If
                Next

            Next

            RefreshCoutVendant()

        End If

    End Sub

    'Met à jour les couts et vendants originaux selon la pièce sélectionnée
    Public Sub RefreshCoutVendant()

        If Not bFormLoadFini Then Exit Sub
        If ComboBox0.SelectedIndex < 0 Then Exit Sub

        Dim myCoutOriginal, myVendantOriginal As Double
        Dim myReader As OleDbDataReader = Nothing

        'Utilise variable globale connection
        LectureFBReader6(myReader, "SELECT piCout, piVendant FROM Pieces WHERE piNoSeq = " _
                         & CType(ComboBox0.Items(ComboBox0.SelectedIndex), ValueDescriptionPair).Value, mConn2)
        myReader.Read()
        myCoutOriginal = myReader.GetValue(0)
        myVendantOriginal = myReader.GetValue(1)
        myReader.Close()

        'Ferme la connection normale sans effacer la connection
        mConn2.Close()

        lbl_CoutOriginal.Text = Format(myCoutOriginal, "c" & gNbreDecimalePrixPieces)
        lbl_VendantOriginal.Text = Format(myVendantOriginal, "c" & gNbreDecimalePrixPieces)

    End Sub

    Sub FillLblAff_Feuille()

        For Each Ctl As Control In Me.Controls
            If Ctl.Name Like "TabControl*" Then
                For Each TabPage As Control In Ctl.Controls
                    If TabPage.Name Like "TabPage*" Then
                        For Each Ctl2 As Control In TabPage.Controls
                            'si tabcontrol*, for each tabpage*, for each textbox : les mettre
                            'dans la textbox générique
                            If Ctl2.Name Like "LblAff_Feuille*" Then
                                For i As Integer = 0 To NB_ChampsEditable - 1
                                    If Ctl2.Name Like "LblAff_Feuille" & i.ToString Then
                                        Ctl2.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                            If Ctl2.Name Like "ChkBox*" Then
                                For i As Integer = 0 To NB_ChampsEditable - 1
                                    If Ctl2.Name Like "ChkBox" & i.ToString Then
                                        Ctl2.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If

                        Next
                    End If
                Next
            End If
            If Ctl.Name Like "GroupBox*" Then
                For Each GB_Ctl2 As Control In Ctl.Controls
                    If GB_Ctl2.Name Like "LblAff_Feuille*" Then
                        For i As Integer = 0 To NB_ChampsEditable - 1
                            If GB_Ctl2.Name Like "LblAff_Feuille" & i.ToString Then
                                GB_Ctl2.Text = sTitreChampsEditable(i)
                            End If
                        Next
                    End If
                Next
            End If
            If Ctl.Name Like "LblAff_Feuille*" Then
                For i As Integer = 0 To NB_ChampsEditable - 1
                    If Ctl.Name Like "LblAff_Feuille" & i.ToString Then
                        Ctl.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If
            If Ctl.Name Like "ChkBox*" Then
                For i As Integer = 0 To NB_ChampsEditable - 1
                    If Ctl.Name Like "ChkBox" & i.ToString Then
                        Ctl.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If

        Next

        'Radio buttons
        FillLblRadButt()

    End Sub

    Sub FillLblRadButt()

        'Remplie les radio buttons seulement s'ils sont là
        Dim IndGroupeTrouve As Integer
        Dim MonNoGroupe As Integer
        Dim GroupInd, Ind As Integer

        'Boucle pour chacun des contrôles radiobuttons
        For Each Ctl As Control In Me.Controls

            If Ctl.Name Like "GroupBox*" Then

                'Va chercher le no du groupbox (à même le nom)
                'Ainsi, s'il y a 2 groupbox, ils doivent s'appeler GroupBox0 et GroupBox1
                MonNoGroupe = Val(Mid(Ctl.Name, 9, 2))
                'Me sert à retrouver le titre du groupe d'options (dans une table de 2 fois: à 
                'son index et à son titre
                'Cherche le groupe d'options
                For GroupInd = 0 To NB_GroupeOptions - 1
                    'Test pour savoir si on a trouvé le bon groupe d'options
                    If sListeGroupeOptions(GroupInd, 2) = Ctl.Name Then
                        'Remplis le titre du groupbox à partir de la table des gropue d'option
                        Ctl.Text = sListeGroupeOptions(GroupInd, 0)
                        IndGroupeTrouve = GroupInd
                        Exit For
                    End If
                Next

                'Puis boucle pour chacun des radiobuttons dans le groupbox
                For Each Ctl2 As Control In Ctl.Controls

                    'Si c'est un radiobuttons
                    If Ctl2.Name Like "RadioButton" & MonNoGroupe.ToString & "_*" Then
                        For Ind = 0 To NB_TotalRadioButtonsFeuille - 1
                            'Teste si c'est le bon groupbox et le bon radio button
                            If Ctl2.Name = "RadioButton" & MonNoGroupe.ToString _
                            & "_" & sListeRadioButtons(Ind, 1) _
                            And sListeRadioButtons(Ind, 0) = MonNoGroupe Then
                                'Remplis le label du radiobuttons à partir de la table des
                                'options
                                Ctl2.Text = sListeRadioButtons(Ind, 2)
                            End If
                        Next
                    End If
                Next
            End If

        Next

    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    Function RetQueryINSERTINTO()
        'Instructions communes pour requete insérer des données dans la table en cours

        'Créations de diverses variables
        Dim i As Integer
        Dim sListeChampsEditable, sValChampsParticuliers As String
        'Doit initialiser les variables
        sValChampsParticuliers = ""

        'Rempli le tableau des valeurs en cours
        RemplirTabl_sValEnCoursChampsEditable()

        'Construit le filtre pour les champs éditables
        sListeChampsEditable = ""
        For i = 0 To NB_ChampsEditable - 1
            If sTypeChampsEditable(i) <> "image" Then
                If i < NB_ChampsEditable - 1 Then
                    sListeChampsEditable = sListeChampsEditable & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    sListeChampsEditable = sListeChampsEditable & sValEnCoursChampsEditable(i)
                End If
            End If
        Next
        'Supprime l'espace et la coma en surplus à la fin de sListeChampsEditable
        If Mid(sListeChampsEditable, Len(sListeChampsEditable) - 1, 1) = "," Then
            sListeChampsEditable = Mid(sListeChampsEditable, 1, Len(sListeChampsEditable) - 2) & " "
        End If

        'Supprime l'espace et la coma en surplus à la fin de sListeChampsEditable
        Dim sMaRequete As String = ""
        If Mid(sListeChampsEditable, Len(sListeChampsEditable) - 1, 1) = "," Then
            sListeChampsEditable = Mid(sListeChampsEditable, 1, Len(sListeChampsEditable) - 2) & " "
        End If

        'Rempli la variable avec la liste des champs additionels et les barres de 
        'séparations (;). Exemple, procId, piecesId, etc.
        If RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            sValChampsParticuliers = ", " & RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else : sValChampsParticuliers = ""
        End If

        Dim NoClient As Integer
        LectureFBReader(FBReader, "SELECT pjNoClient FROM Projets WHERE pjNoSeq = " _
                        & Frm_Projets.NoSeqEnCours.ToString, Nothing)
        FBReader.Read()
        NoClient = FBReader.GetValue(0)
        FBReader.Close()

        'Along the way, rempli le no de sequence de la nouvelle fiche et détermine sa position dans la du datagrid
        Dim sQueryPourNouvNoSeq As Object

        sQueryPourNouvNoSeq = "INSERT INTO " & sTableSeule _
        & " (pipNoClient, pipNoProjet, " & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) _
        & sValChampsParticuliers _
        & ") VALUES(" & NoClient.ToString & ", " & Frm_Projets.NoSeqEnCours & ", " & sListeChampsEditable _
        & sMaRequete & ")"

        ExecuteQuery(sQueryPourNouvNoSeq)
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTableSeule, Nothing)
        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)
        Return sQueryPourNouvNoSeq

    End Function

    Sub RemplirTabl_sValEnCoursChampsEditable()

        'Créations de diverses variables
        Dim i As Integer
        Dim sTypeAFormater As String
        Dim IndInt As Integer

        'Rempli le tableau des valeurs
        For i = 0 To NB_ChampsEditable - 1

            'case_texte
            If sTypeControleChampsEditable(i) = "case_texte" Then

                For Each Txt In CasesTexte

                    If Txt.Name = "Txt_Feuille" & i.ToString Then

                        'Selon le type du champs, détermine le formattage pour la condition SQL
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

            'datetime_picker
            If sTypeControleChampsEditable(i) = "datetime_picker" Then

                For Each DateTimePick In DateTimePicks

                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then

                        'Selon le type du champs, détermine le formattage pour la condition SQL
                        sTypeAFormater = sTypeChampsEditable(i)

                        Select Case sTypeAFormater

                            Case "heure"
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"

                            Case "date"
                                sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")

                            Case "heure:ss"
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "T") & "'"

                        End Select

                        'Voir si picker est "null"
                        If DateTimePick.Checked = False Then
                            sValEnCoursChampsEditable(i) = "NULL"
                        End If

                    End If

                Next

            End If

            'case_a_cocher		
            If sTypeControleChampsEditable(i) = "case_a_cocher" Then

                For Each Chk In CasesACocher

                    If Chk.Name = "ChkBox" & i.ToString Then

                        If Chk.Checked = True Then
                            sValEnCoursChampsEditable(i) = "1"
                        Else
                            sValEnCoursChampsEditable(i) = "0"
                        End If

                    End If

                Next

            End If

            'boutons_radio
            'Valeurs en dure selon groupbox
            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then

                'Met dans variable pour l'utiliser par la suite
                IndInt = i
                For Each GroupBox In GroupBoxes
                    'Validation que le bon groupbox est choisis
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        'Pour tout radio button dans le groupbox
                        For Each RadButt In BoutonsRadio
                            'Si radio button coché
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then
                                'Si 2ième position = un _
                                If InStr(Mid(RadButt.Name, 14, 2), "_") Then
                                    'Retranch le _ et renvoit le no d'option du radio button de 
                                    'la forme "*_*"
                                    sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), _
                                                              "_", "")).ToString
                                Else
                                    'Renvoit le no d'option du radio button de la forme "*_*"
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If

            'boite_image
            If sTypeControleChampsEditable(i) = "boite_image" Then

                If sTypeChampsEditable(i) = "image" Then
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If

            End If

            'Combobox
            If sTypeControleChampsEditable(i) = "combobox" Then
                For Each ComboBox In ComboBoxes


                    If ComboBox.Name = "ComboBox" & i.ToString Then

                        sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value

                    End If
                Next
            End If


        Next

    End Sub

    Function RetQueryUPDATE()

        'Créations de diverses variables
        Dim i As Integer
        Dim sListeChampsEditable, sValChampsParticuliers As String

        'Rempli le tableau des valeurs en cours
        RemplirTabl_sValEnCoursChampsEditable()

        'Construit le filtre pour les champs éditables
        sListeChampsEditable = ""
        For i = 0 To NB_ChampsEditable - 1
            If sTypeChampsEditable(i) <> "image" Then
                If i < NB_ChampsEditable - 1 Then
                    sListeChampsEditable = sListeChampsEditable _
                    & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    sListeChampsEditable = sListeChampsEditable _
                    & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i)
                End If
            End If
        Next

        'supprime l'espace et la coma en surplus à la fin de sListeChampsEditable
        If Mid(sListeChampsEditable, Len(sListeChampsEditable) - 1, 1) = "," Then
            sListeChampsEditable = Mid(sListeChampsEditable, 1, Len(sListeChampsEditable) - 2) & " "
        End If

        sValChampsParticuliers = ""

        'Supprime l'espace et la coma en surplus à la fin de sListeChampsEditable
        If Mid(sListeChampsEditable, Len(sListeChampsEditable) - 1, 1) = "," Then
            sListeChampsEditable = Mid(sListeChampsEditable, 1, Len(sListeChampsEditable) - 2) & " "
        End If

        RetQueryUPDATE = "UPDATE " & sTableSeule & " SET " & sListeChampsEditable _
                & " WHERE " & sChampsRef & " = " & gNoSeqPiecesProjetsEnCours.ToString
        ExecuteQuery(RetQueryUPDATE)

    End Function

    Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    Sub Enregistrer()
        If Not isPieceSel(ComboBox0) Then
            MsgBox(MLString.ml_string(1572, "Vous devez sélectionner une pièce!"))
            ComboBox0.Focus()
            Exit Sub
        End If

        If gActionPiecesProjetsEnCours = 2 Then
            RetQueryINSERTINTO()
            Frm_Projets.RefreshDatagridPiecesProjets(Frm_Projets.NoSeqEnCours, False, False, True, False)
            Me.Close()

        ElseIf gActionPiecesProjetsEnCours = 1 Then
            RetQueryUPDATE()
            Frm_Projets.RefreshDatagridPiecesProjets(Frm_Projets.NoSeqEnCours, True, False, False, False)
            Me.Close()

        End If
    End Sub

    Private Sub Txt_Feuille1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille4.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille5.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille6.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

#End Region

#Region "Validations des informations saisies à la source"

    Private Sub Txt_Feuille4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Validated
        FormatString(Txt_Feuille4, sTypeChampsEditable(4))
    End Sub

    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Txt_Feuille1, sTypeChampsEditable(1))
    End Sub

    Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
        FormatString(Txt_Feuille2, sTypeChampsEditable(2))
    End Sub

    Private Sub Txt_Feuille5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille5.Validated
        'Nbr décimale selon valeur dans provider
        FormatString(Txt_Feuille5, sTypeChampsEditable(6))
    End Sub

    Private Sub Txt_Feuille7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille6.Validated
        'Nbr décimale selon valeur dans provider
        FormatString(Txt_Feuille6, sTypeChampsEditable(6))
    End Sub

#End Region

#End Region

    Private Sub Txt_Feuille2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.TextChanged
        RefreshQteFinale()
    End Sub

    Private Sub Txt_Feuille4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.TextChanged
        RefreshQteFinale()
    End Sub

    Public Sub RefreshQteFinale()
        Try
            Txt_QteFinale.Text = Format(CDbl(Txt_Feuille2.Text) - CDbl(Txt_Feuille4.Text), "n2").ToString
        Catch ex As Exception
            Txt_QteFinale.Text = ""
        End Try

    End Sub

    Private Sub Frm_PiecesProjetsAjoutModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then

            Dim i, a As Integer
            Dim sCurQuery As String = ""

            'Initialise les tableaux
            ReDim sChampsEditable(NB_ChampsEditable - 1)
            ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
            ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
            ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
            ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
            ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)
            ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
            ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
            ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)
            ReDim sTableComboBox(NB_ComboBox - 1, 1)
            ReDim sChampsComboBox(NB_ComboBox - 1, 1)

            bFormLoadFini = False

            'Identifie les contrôles de différents types dans la feuille
            'et les mettre dans les tableaux s'y rapportant
            FillListeControles()

            'Titre du la form
            Me.Text = MLString.ml_string(1373, "Ajout/modification de pièces au projet")

            'Remplis les champs suivants :

            sChampsEditable(0) = "pipNoPieces"
            sChampsEditable(1) = "pipQtePrevue"
            sChampsEditable(2) = "pipQteLivree"
            sChampsEditable(3) = "pipDateLivraison"
            sChampsEditable(4) = "pipQteRetournee"
            sChampsEditable(5) = "PIPCOUTUN"
            sChampsEditable(6) = "PIPVendantUN"
            sChampsEditable(7) = "PIPREFINTERNE"
            sChampsEditable(8) = "PIPREFCLIENT"
            sChampsEditable(9) = "pipNote"

            sValAjoutParDefautChampsEditable(0) = "0"
            sValAjoutParDefautChampsEditable(1) = "0"
            sValAjoutParDefautChampsEditable(2) = "0"
            sValAjoutParDefautChampsEditable(3) = Date.Today.ToString
            sValAjoutParDefautChampsEditable(4) = "0"
            sValAjoutParDefautChampsEditable(5) = "0"
            sValAjoutParDefautChampsEditable(6) = "0"
            sValAjoutParDefautChampsEditable(7) = ""
            sValAjoutParDefautChampsEditable(8) = ""
            sValAjoutParDefautChampsEditable(9) = ""

            sTypeChampsEditable(0) = "nombre0"
            sTypeChampsEditable(1) = "nombre2"
            sTypeChampsEditable(2) = "nombre2"
            sTypeChampsEditable(3) = "date"
            sTypeChampsEditable(4) = "nombre2"
            sTypeChampsEditable(5) = "argent" & gNbreDecimalePrixPieces.ToString
            sTypeChampsEditable(6) = "argent" & gNbreDecimalePrixPieces.ToString
            sTypeChampsEditable(7) = "texte"
            sTypeChampsEditable(8) = "texte"
            sTypeChampsEditable(9) = "texte"

            sTypeControleChampsEditable(0) = "combobox"
            sTypeControleChampsEditable(1) = "case_texte"
            sTypeControleChampsEditable(2) = "case_texte"
            sTypeControleChampsEditable(3) = "datetime_picker"
            sTypeControleChampsEditable(4) = "case_texte"
            sTypeControleChampsEditable(5) = "case_texte"
            sTypeControleChampsEditable(6) = "case_texte"
            sTypeControleChampsEditable(7) = "case_texte"
            sTypeControleChampsEditable(8) = "case_texte"
            sTypeControleChampsEditable(9) = "case_texte"


            If NB_ComboBox > 0 Then

                sTableComboBox(0, 0) = "Pieces"
                sTableComboBox(0, 1) = "0"
                sChampsComboBox(0, 0) = "(piNumero || ' - ' || piDescription), piNoSeq"
                sChampsComboBox(0, 1) = "0"

                ' Boucle pour chacun des champs, remplit les combobox.
                For i = 0 To NB_ChampsEditable - 1

                    If sTypeControleChampsEditable(i) = "combobox" Then

                        For Each ComboBox In ComboBoxes

                            If ComboBox.Name = "ComboBox" & i.ToString Then

                                'Supprime les items actuels
                                ComboBox.Items.Clear()

                                'Trouve l'index dans la table de sChampsComboBox (utilise après pour créer la query dans sCurQuery)
                                For a = 0 To NB_ComboBox - 1
                                    If sChampsComboBox(a, 1) = i Then
                                        sCurQuery = "SELECT " & sChampsComboBox(a, 0) & " FROM " & sTableComboBox(a, 0)
                                    End If
                                Next

                                'Rempli les items avec les values trouvées dans la base de données
                                LectureFBReader(FBReader, sCurQuery, Nothing)
                                Do While FBReader.Read()
                                    ComboBox.Items.Add(New ValueDescriptionPair _
                                                       (FBReader.GetValue(1), FBReader.GetString(0)))
                                Loop

                                'S'il y a des valeurs de present, choisit comme choix par defaut la premiere qui se
                                'trouve dans la database

                                If ComboBox.Items.Count > 0 Then
                                    ComboBox.SelectedIndex = 0
                                End If

                            End If

                        Next

                    End If

                Next

            End If

            'Au cas ou on aurait changé un champ dans ChargerTabl_sTypeControleChampsEditable
            FillListeControles()

            'Mets les valeurs dans les champs, selon query (grammaire SQL), rempli les champs
            LoadDataFeuille()

            bFormLoadFini = True

            RefreshCoutVendant()

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim i As Integer

        Dim MaRequete As String = ""

        Dim sSaveActionEnCours As Integer
        Dim lSaveNoSeqEnCours As Long
        Dim bSaveAnnulation As Boolean
        sSaveActionEnCours = gActionEnCours
        lSaveNoSeqEnCours = gNoSeqEnCours
        bSaveAnnulation = gAnnulation

        gNoSeqEnCours = 0
        gActionEnCours = 2
        bProvFrm_PiecesProjetsAjoutModif = True

        Frm_PiecesAjoutModif.ShowDialog()
        bProvFrm_PiecesProjetsAjoutModif = False

        gActionEnCours = sSaveActionEnCours
        gNoSeqEnCours = lSaveNoSeqEnCours

        'Si gAnnulation = false alors pais
        If Not gAnnulation Then

            'vide la combobox
            Me.ComboBox0.Items.Clear()

            'trouve la valeur a selectionner
            'Remplit la comboGabarit à partir de la grille gabarit 
            'selectionne le gabarit en cours dans la comboGabarit si
            'le gabarit est présent dans la comboGabarit
            MaRequete = "SELECT " & sChampsComboBox(0, 0) & " FROM " & sTableComboBox(0, 0)
            LectureFBReader(FBReader, MaRequete, Nothing)
            Do While FBReader.Read()
                Me.ComboBox0.Items.Add(New ValueDescriptionPair _
                                       (CInt(FBReader.GetValue(1)), FBReader.GetString(0)))
            Loop

            For i = 0 To ComboBox0.Items.Count - 1
                If gNoPieceSelEnCours = CType(Me.ComboBox0.Items(i), ValueDescriptionPair).Value Then
                    Me.ComboBox0.SelectedIndex = i
                End If
            Next

            FBReader.Close()
        End If

        gAnnulation = bSaveAnnulation

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer

        gNoPieceSelEnCours = 9999999
        Frm_Pieces.bAsFenetreSelection = True
        Frm_Pieces.ShowDialog()
        Frm_Pieces.bAsFenetreSelection = False

        For i = 0 To ComboBox0.Items.Count - 1
            If gNoPieceSelEnCours = CType(Me.ComboBox0.Items(i), ValueDescriptionPair).Value Then
                Me.ComboBox0.SelectedIndex = i
            End If
        Next

    End Sub

    Private Sub ComboBox0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox0.SelectedIndexChanged
        RefreshCoutVendant()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Txt_Feuille5.Text = lbl_CoutOriginal.Text
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Txt_Feuille6.Text = lbl_VendantOriginal.Text
    End Sub
End Class
