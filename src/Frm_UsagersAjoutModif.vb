Imports MlRuntime
Imports MlRuntime.MLString

Public Class Frm_UsagersAjoutModif

#Region "Gabarits_EnglobantToutLeProgramme"

#Region "GabaritsDeclarations"

    Private sInitUsername As String

    Private FeuilleAppelante As New Frm_Usagers

    Private NouvNoSeq As Integer = 0

    Public Const NB_ChampsEditable = 5      'Nombre de champs dans FrmGabarit dans lesquels l'usager entre des données
    Public sChampsEditable() As String  'Nom des champs dans les tables de la BD
    Public sTitreChampsEditable() As String  'Titre des champs modifiables (tels qu'inscrits à l'écran)
    Public sTypeChampsEditable() As String  'Type des champs modifiables (texte, numérique, ...)
    Public sTypeControleChampsEditable() As String  'Types de controles (case_a_cocher, case_de_texte, ...)
    Public sValEnCoursChampsEditable() As String    'Valeur à mettre dans les champs du Datareader
    Public sValAjoutParDefautChampsEditable() As String 'valeurs par défaut à afficher lors de l'ajout d'un enregistrement

    'Champs spéciaux correspondent aux champs qui sont contrôlé par le fonctionnement
    'du programme qui ne sont pas affichés et dont le # se retrouve dans la variable 
    'des champs spéciaux (au début du fichier constantes)
    Public Const NB_ChampsSpeciaux = 0
    Public sNomChampsSpeciaux() As String   'titres on ne peut plus concrets!
    Public sValChampsSpeciaux() As String   'Title is self explicit :D
    Public sTypeChampsSpeciaux() As String  'traduction pas necessaire

    'Declarations des champs Combobox
    Public NB_ComboBox As Integer = 1   'Monter pour chaque combo box
    Public sTableComboBox(,) As String  'Table où trouver la liste des items à mettre dans la liste
    Public sChampsComboBox(,) As String 'Champs à utiliser pour faire la description (element 0) et la valeur (element 1)

    'Declarations des champs de type Groupes d'options
    Public Const NB_GroupeOptions = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    'Declaration de la requete permettant la lecture de la table principal des usagers
    Public sTable As String = "USAGERS LEFT JOIN NiveauxAcces ON usNoNiveauxAcces = naNoSeq"
    Public sTableSeule As String = "USAGERS"
    Public sChampsRef As String = "usNoSeq"

    'Paramètres généraux
    Dim FBReader As System.Data.OleDb.OleDbDataReader
    Dim FbComm As New System.Data.OleDb.OleDbCommand

    'Listes de changements utilisés génériquement
    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim ComboBoxes As New List(Of ComboBox)

    'declaration des permutations courantes
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

#End Region

#Region "Gabarits_ControlesGeneraux"
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
       SetFocusControle()
    End Sub

    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille2.Enter, Txt_Feuille1.Enter, Txt_Feuille3.Enter
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub
    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille2.Leave, Txt_Feuille1.Leave, Txt_Feuille3.Leave
        sender.backcolor = Color.White
    End Sub
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cmd As String = ""

        'Dimensionnement des tableaux de champs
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

        'Empiler les différents controles de la feuille dans les listes appropriees par type
        FillListeControles()

        'Titre de la feuille
        Me.Text = ml_string(299, "Ajout/modification d'usager") 'Titre de la feuille

        'Longueur max permise à la main pour chaque case de texte
        Txt_Feuille0.MaxLength = 25
        Txt_Feuille1.MaxLength = 25
        Txt_Feuille2.MaxLength = 25
        Txt_Feuille3.MaxLength = 25

#Region "Gabarits_ListeDuTypeDesChampsEditables"
        'Liste des champs sur lesquels l'usager peut entrer de l'information
        'Le nombre déclaré à partir de la section constante doit correspondre au
        'nombre dans cette section sans quoi l'application plantera
        sChampsEditable(0) = "usPrenom"  '# pour np
        sChampsEditable(1) = "usNom"      '# pour np
        sChampsEditable(2) = "usUsername"
        sChampsEditable(3) = "usPassword"
        sChampsEditable(4) = "usNoNiveauxAcces"

        'Titres de l'entree des champs editables visibles par l'usager
        'i.e pour sChampsEditable(0) = "cgEntreeName", sTitreChampsEditable(0) = "Entree du nom :"
        sTitreChampsEditable(0) = ml_string(189, "Prénom :")  '# pour np
        sTitreChampsEditable(1) = ml_string(770, "Nom :")      '# pour np
        sTitreChampsEditable(2) = ml_string(300, "Nom d'usager :")
        sTitreChampsEditable(3) = ml_string(301, "Mot de passe :")
        sTitreChampsEditable(4) = ml_string(302, "Niveau d'accès :")

        'Liste des valeurs par défaut a mettre dans les controles
        sValAjoutParDefautChampsEditable(0) = ""  'prenom
        sValAjoutParDefautChampsEditable(1) = ""  'nom
        sValAjoutParDefautChampsEditable(2) = "" 'username
        sValAjoutParDefautChampsEditable(3) = "" 'password
        sValAjoutParDefautChampsEditable(4) = "" 'Noniveauxacces

        'Type des champs éditables (type_object_menu avec object = cg, usagers, radiobuttons ou projets)
        'A entrer dans ChampsEditable quand usager peut entrer des données
        '4 premiers caractères = origine du champ (pour avoir tout au début par origine)
        '.....reste de la chaine = type du champ
        'Descriptions des types de champs
        'Ajouter code dans GabaritsAjoutModif paramètres géneraux
        'texte - texte simple
        'chemin : pour entrer le chemin d'accès à un import
        'Type de donber de base modifiables
        'Dans sTypeChampsEditable(c) on a le type pur de la donnee a modifier (i.e. texte, nombre, date....)
        'Pour les boites combos (sTypeChampsEditable(c) = combobox_entreprise)
        'Pour les boutons radios (sTypeChampsEditable(c) = boutons_radio_prog_paiement)
        'Pour les checkbox (sTypeChampsEditable(c) = case_a_cocher)
        'SH = SuperHeadline
        'SL = SubLine
        'TX = Texte

        'type des champs editables
        sTypeChampsEditable(0) = "texte"
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "texte"
        sTypeChampsEditable(3) = "texte"
        sTypeChampsEditable(4) = ""

        'Type de controle dans le logiciel
        'Possibilites: case_texte, case_a_cocher, datetime_picker, combobox at radiobuttons.
        sTypeControleChampsEditable(0) = "case_texte"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"
        sTypeControleChampsEditable(3) = "case_texte"
        sTypeControleChampsEditable(4) = "combobox"
#End Region

        'Dans le champs sTable, on peut y ajouter des champs pour la requete SELECT des combobox
        'Table parente et table esclave
        'Ajouter table1 puis inner join table(x) avec les 2 tables dans le left
        If NB_ComboBox > 0 Then

            'ComboBox(0) : niveauacces
            sTableComboBox(0, 0) = "NIVEAUXACCES"
            sTableComboBox(0, 1) = "4"
            sChampsComboBox(0, 0) = "naDescription, naNoSeq"
            sChampsComboBox(0, 1) = "4" 'lie avec la combobox au hard schema

            'Boucle permettant d'aller remplir le nom dans la combobox
            For p = 0 To 4
                If sTypeControleChampsEditable(p) = "combobox" Then

                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & p.ToString Then

                            'Vider le contenu des combobox
                            ComboBox.Items.Clear()

                            Dim j As Integer = 0
                            'Trouver le cmd dans la variable sChampsComboBox (tableau)
                            'Pour savoir quels champs aller chercher
                            For j = 0 To NB_ComboBox - 1
                                If sChampsComboBox(j, 1) = p Then
                                    Cmd = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                                End If
                            Next

                            'Prendre les fichiers disponibles dans la table specifiee par le cmd
                            LectureFBReader(FBReader, Cmd, Nothing)

                            'Remplir les items de la combobox par le contenu de la table
                            Do Until FBReader.Read() = False
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            Loop

                            'N.B.
                            'Concernant les éléments 'non-définie" dans les combobox, 
                            'la raison d'être de ceux-ci a été de dépanner en cours de route pour les 
                            'importations de données (on oublie parfois de sélectionner un usager, client ou librairie).
                            'La jeune BD n'étant pas toujours très propre, il fallait bien dépanner d'autant
                            'plus que les importations de données se faisaient sous un horaire début/fin de soirée
                            'et fin de semaine.

                            'Garder cette ligne dans le projet (utile pour les rares moments où un utilisateur
                            'fait erreur sur la feuille).  Cela évite que l'application plante.
                            ComboBox.Items.Add(New ValueDescriptionPair(0, "N/D"))

                            'Si la combobox à des valeurs, afficher lla premiere
                            If ComboBox.Items.Count > 0 Then
                                ComboBox.SelectedIndex = 0
                            End If
                        End If
                    Next
                End If
            Next
        End If

        FillListeControles()
        FillLblAff_Feuille()
        LoadDataFeuille()

        'N.B.
        'On doit sauvegarder le nom d'usager initial pour savoir s'il a été modifié
        sInitUsername = Txt_Feuille2.Text

    End Sub

    Public Sub SetFocusControle()

        'Si c'est une modification, on positionne le focus sur le champ à modifier
        'Si c'est un ajout, on positionne le focus sur le premier champ
        If gActionEnCours = 1 Then
            For i = 0 To 4  'leave this 4-->  no need for admin. changes everytime NB_champs_modifiable - 1

                'Si le champs permet à l'usager de modifier le contenu
                Dim bChampAFocuser As Boolean
                If sChampsEditable(i) = gChampsAModifier Then
                    bChampAFocuser = True
                Else
                    bChampAFocuser = False
                End If

                'Si c'est une case de texte, mettre le focus sur la case de texte du champs qu'on peut editer
                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If bChampAFocuser = True Then
                                Txt.SelectionStart = 0                    'démarre le surlignage au début du mot
                                Txt.SelectionLength = Txt.Text.Length   'surligne le mot
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                'Si c'est un datetmepicker, mettre le focus sur la case de texte du champs qu'on peut editer
                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If bChampAFocuser = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                'Si c'est une combobox,mettre le focus sur la combobox
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            If bChampAFocuser = True Then
                                ComboBox.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        ElseIf gActionEnCours = 2 Then
            Txt_Feuille0.Focus()
        End If
    End Sub

    Public Sub FillListeControles()
        'Cette procédure a pour but de remplir les différentes listes de controles déclarées en haut de 
        'l'application.  Cela simplifie grandement la programmation subséquente.  
        'Fait également du ménage dans les listes avant de les remplir

        'Supprimer le contenu des listes
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        'Remplir les listes de controles
        'On fait une distinction pour les controles dans les tabcontrol et ceux à remplir en tant que tel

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

        'Remplissage des controles des différentes feuilles (si tabcontrol)
        'Mettre cette section en commentaires au besoin
        For Each ctl As Control In Me.Controls
            If ctl.Name Like ("TabControl*") Then
                For Each feuill As Control In ctl.Controls
                    If feuill.Name Like ("TabPage*") Then
                        For Each objet As Control In feuill.Controls
                            If TypeOf objet Is TextBox And objet.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(objet)
                            ElseIf TypeOf objet Is CheckBox And objet.Name Like "ChkBox*" Then
                                CasesACocher.Add(objet)
                            ElseIf TypeOf objet Is PictureBox And objet.Name Like "PictureBox*" Then
                                BoitesImage.Add(objet)
                            ElseIf TypeOf objet Is DateTimePicker And objet.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(objet)
                            ElseIf TypeOf objet Is GroupBox And objet.Name Like "GroupBox*" Then
                                GroupBoxes.Add(objet)
                            ElseIf TypeOf objet Is ComboBox And objet.Name Like "ComboBox*" Then
                                ComboBoxes.Add(objet)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'Remplissage de la liste groupbox
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next

    End Sub

    Public Sub LoadDataFeuille()
        'This load all the subs down there when the feuille is initiated
        Dim i As Integer

        Dim NoOption, j As Integer


        'Si on affecte la fiche d'un enregistrement
        'Si gActionEnCours 1, alors charger les données
        If gActionEnCours = 1 Then  'if the fsfeuill is loaded only when editing

            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Usagers.NoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
            FBReader.Read()

            For i = 0 To 4

                'Si le champs permet à l'usager de modifier le contenu
                Dim bChampAFocuser As Boolean
                If sChampsEditable(i) = gChampsAModifier Then
                    bChampAFocuser = True
                Else
                    bChampAFocuser = False
                End If

                'Si c'est une case de texte, charger l'information du fbreader dans la case texte 
                'du champs qu'on peut editer
                If sTypeControleChampsEditable(i) = "case_texte" Then
                    'boucler dans la Key et mettre le focus au endroit deisré
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            'Prendre la valeur du champ lu en DB et le mettre dans la feuille en tenant compte du type
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)

                            If bChampAFocuser = True Then
                                Txt.SelectionLength = Txt.Text.Length   'surligne le mot
                                Txt.SelectionStart = 0                    'démarre le surlignage au début du mot
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                'Si c'est un datetmepicker, mettre le focus sur la case de texte du champs qu'on peut editer
                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then

                            Dim DateVal As Date

                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Value = DateVal.Now.ToString
                                DateTimePick.Checked = False
                            Else
                                'Prendre la valeur du champ lu en DB et le mettre dans la feuille en tenant compte du type
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If

                            'Ajuster le format affichage selon importance du pick
                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    'Format 12/24 hrs selon paramètres utilisateur
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select

                            If bChampAFocuser = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                'Si c'est une case a cocher, lire le fbreader et déterminer si oui ou non la case doit être cochée avec la valeur du recordset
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

                'Si c'est un bouton radio, modifier la valeur du radio associé au # d'option contenu dans fbreader.getvalue(c)
                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then

                    'Prendre le no d'option se retrouvant dans le reader
                    'N.B.  Le reader aura toujours le no d'option avec le numéro (ie 01, 02, ...)
                    NoOption = CInt(FBReader.GetValue(i))

                    'Boucle dans les groupbox pour trouver le groupox voulu
                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            'Boucler dans les radiobuttons pour trouver le radiobutton ayant le bon numéro d'option
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & NoOption.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If

                'Si c'est une boite image, chercher le path du fichier à associé 
                If sTypeControleChampsEditable(i) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            Try
                                PicBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                'Si le path de l'image n'existe plus, alors on n'affiche rien
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If

                'Si c'est une combobox, aller chercher la valeur dans le recordset et chercher
                'dans IDs de la combobox celle qui correspond
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then

                            'boucler dans le recordset
                            For j = 0 To ComboBox.Items.Count - 1
                                If FBReader.GetValue(i) = CType(ComboBox.Items(j), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = j
                                End If
                            Next
                        End If
                    Next
                End If
            Next

        ElseIf gActionEnCours = 2 Then
            'Sinon, si l'usager est en mode création de ligne
            For i = 0 To 4  'leave this 4-->  no need for admin. changes everytime NB_champs_modifiable - 1
                'Contient les valeurs par défaut dans chaque case

                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next

                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then

                        'd = curseur de départ dans choice type champs
                        'id est composé du type d'origine (ex. SH) + no d'id (0 à ...)
                        'SH0, SH1, ... est le type d'origine et le no séquentiel pour cette définition d'origine dans ce seul cas
                        'Il faut par la suite mettre un type de format pour la date + time
                        'd est la première lettre de date.  ID0 est la position du premier caractère du numéro d'id.
                        'd doit être la position à l'intérieur de IDxz du premier zéro dans la chaine

                        'ID00 = d et doit être -1 caractères à gauche
                        'Le type de champs doit être sHSx de la même façon que champs type principale (HS00110)
                        Dim s_d As String = sTypeChampsEditable(CInt(Val(Mid(DateTimePick.Name, 15, 2))))

                        Select Case s_d
                            Case "date"
                                DateTimePick.Format = DateTimePickerFormat.Short
                            Case "heure"
                                'Format 12/24 hrs selon paramètres utilisateur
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
                        Else
                            DateTimePick.Value = sValAjoutParDefautChampsEditable(i)
                        End If
                    End If
                Next

                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If
                    End If
                Next

                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then
                        PicBox.Image = Nothing
                    End If
                Next

                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        NoOption = CInt(Val(Mid(GroupBox.Name, 9, 2)))
                        For Each RadButt In BoutonsRadio
                            If RadButt.Name = "RadioButton" & NoOption.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                                RadButt.Checked = True
                            End If
                        Next
                    End If
                Next
            Next
        End If
    End Sub

    Public Sub FillLblAff_Feuille()

        'Remplir les boites de texte statique avec leur titre approprié donné par la variable sTitreChampsEditable

        For Each ctl As Control In Me.Controls
            If ctl.Name Like ("TabControl*") Then   'pour effectuer le changement de libelé dans le tabcontrol (section apparaissant ci-dessous)
                For Each feuill As Control In ctl.Controls
                    If feuill.Name Like ("TabPage*") Then   'utiliser seulement si Tabcontrol présent
                        For Each objet As Control In feuill.Controls
                            If objet.Name Like "LblAff_Feuille*" Then
                                For i = 0 To 4  'leave this 4-->  no need for admin. changes everytime NB_champs_modifiable - 1
                                    If objet.Name Like "LblAff_Feuille" & i.ToString Then
                                        objet.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                            'Si c'est une case a cocher, mettre son titre
                            If objet.Name Like "ChkBox*" Then
                                For i = 0 To 4  'leave this 4-->  no need for admin. changes everytime NB_champs_modifiable - 1

                                    If objet.Name Like "ChkBox" & i.ToString Then
                                        objet.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If

            'Feuille sans tabcontrol
            If ctl.Name Like "LblAff_Feuille*" Then
                For i = 0 To 4  'leave this 4-->  no need for admin. changes everytime NB_champs_modifiable - 1
                    If ctl.Name Like "LblAff_Feuille" & i.ToString Then
                        ctl.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If
        Next

        FillLblRadButt()
    End Sub

    Public Sub FillLblRadButt()

        Dim NoGroupe, j, Ind As Integer

        'Gestion des boutons radios
        For Each ctl As Control In Me.Controls
            If ctl.Name Like ("GroupBox*") Then
                NoGroupe = CInt(Val(Mid(ctl.Name, 9, 2)))
                For k = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(k, 2) = ctl.Name Then
                        ctl.Text = sListeGroupeOptions(k, 0)
                        Ind = k
                        Exit For
                    End If
                Next

                'Aller chercher les radiobuttons dans le groupbox
                For Each radiobox As Control In ctl.Controls
                    If radiobox.Name Like ("RadioButton" & NoGroupe.ToString & "_*") Then
                        For j = 0 To NB_TotalRadioButtonsFeuille - 1
                            If radiobox.Name = "RadioButton" & NoGroupe.ToString & "_" & sListeRadioButtons(j, 1) And sListeRadioButtons(j, 0) = NoGroupe Then
                                radiobox.Text = sListeRadioButtons(j, 2)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

#End Region

#Region "Gabarits_Boutons_enregistrer_et_annuler"

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    Public Function RetQueryINSERTINTO(Optional ByRef bCancel As Boolean = False)
        'INSERT utilisee lors de la creation d'un nouvel
        'enregistrement dans la table

        'Passer les listes des champs éditables dans une lignes de commande
        RemplirTabl_sValEnCoursChampsEditable()

        'On concatene a la commande les valeurs formattees de chaque champs numériques et textes
        Dim i As Integer
        Dim Cmd As String = ""
        For i = 0 To NB_ChampsEditable - 1
            If Not sTypeChampsEditable(i) = "image" Then
                If i < NB_ChampsEditable - 1 Then
                    Cmd = Cmd & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    Cmd = Cmd & sValEnCoursChampsEditable(i)
                End If
            End If
        Next

        'Concatener a la commande les valeurs des champs speciaux si elles existent
        Dim sAddInsertInto As String
        Dim sAdd As String = ""
        If RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            sAddInsertInto = ", " & RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else
            sAddInsertInto = ""
        End If

        'N.B.  Les champs speciaux doivent toujours être un code séquentiel
        Dim sInsertInto As Object = "INSERT INTO " & sTableSeule & " (" & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & sAddInsertInto & ") VALUES(" & Cmd & sAdd & ")"
        LectureFBReader(FBReader, "SELECT COUNT(usNoSeq) AS Tot FROM " & sTableSeule & " WHERE usUsername = '" & CheckApos(Txt_Feuille2.Text.ToString) & "'", Nothing)
        FBReader.Read()
        If FBReader.GetValue(0) > 0 Then
            MsgBox(ml_string(303, "Le nom d'usager inscrit existe déjà.  Corrigez s.v.p.  "), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Txt_Feuille2.Focus()
            Txt_Feuille2.SelectionStart = 0
            Txt_Feuille2.SelectionLength = Len(Txt_Feuille2.Text)
            bCancel = True
            Return sInsertInto
        End If
        ExecuteQuery(sInsertInto)

        'Trouver l'index du nouvel enregistrement
        Dim NoSeq As Integer
        LectureFBReader(FBReader, "SELECT " & sChampsRef & " FROM " & sTableSeule & " WHERE usUsername = '" & CheckApos(Txt_Feuille2.Text.ToString) & "'", Nothing)
        FBReader.Read()
        NoSeq = FBReader.GetValue(0)
        NouvNoSeq = NoSeq

        Return sInsertInto
    End Function

    Public Sub RemplirTabl_sValEnCoursChampsEditable()
        'Cette fonction met les valeurs des différentes variables 
        'contenues dans les champs de la feuille dans le tableau sValEnCoursChampsEditable(0-10)
        'pour lequel chaque # de control correspond à un numéro de champs dans sChampsEditable(0-10)

        Dim i As Integer
        Dim NoGroupe As Integer

        For i = 0 To NB_ChampsEditable - 1

            'Si le champs est une case de texte
            If sTypeControleChampsEditable(i) = "case_texte" Then
                For Each Txt In CasesTexte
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

            'Si le champs est un datetimepick
            If sTypeControleChampsEditable(i) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        Select Case sTypeChampsEditable(i)
                            Case "heure"
                                'Format d'inscription heure DBase: ‘14:52’ pour l'Union europeenne et Canada selon DBase
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select
                        If DateTimePick.Checked = False Then
                            sValEnCoursChampsEditable(i) = "NULL"
                        End If
                    End If
                Next
            End If

            'Si le champs est une case à cocher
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

            'Si c'est un bouton radio, la valeur entrée doit être l'index du radiobutton sélectionné
            'dont le # de RadioButtonxx_yy correspond à xx, idéalement correspondant à sa place dans l'array
            'sListeRadioButtons(x, 0).  Si on implante une base de données plus tard, ça serait la meilleure façon
            'car plus facilement empilable...
            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then

                NoGroupe = i
                'Boucler dans les groupbox lies aux radio buttons
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then     'Après avoir localisé le groupbox, aller chercher le radio button associé en vérifiant lequel est vrai

                        'Aller chercher le radiobox cocher
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "", 1)).ToString
                                Else
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next

                    End If
                Next
            End If

            'Si le champs est un image, alors l'image
            'On garde la valeur en memoire pour pouvoir mettre le path dans gChampsAModifier
            If sTypeControleChampsEditable(i) = "boite_image" Then
                If sTypeChampsEditable(i) = "image" Then
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If
            End If

            'Si le champs est une form avec boite combo
            'Si combobox lire les values du combobox
            If sTypeControleChampsEditable(i) = "combobox" Then
                For Each ComboBox In ComboBoxes
                    If ComboBox.Name = "ComboBox" & i.ToString Then
                        'Récupérer la value de l'item de la combobox qui est sélectionnée
                        sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next
            End If
        Next
    End Sub

    Public Function RetQueryUPDATE(Optional ByRef bCancel As Boolean = False)
        'UPDATE utilisee lors de la modification d'un
        'enregistrement existant dans la table

        'Passer les listes des champs éditables dans une lignes de commande
        RemplirTabl_sValEnCoursChampsEditable()

        'Concatener a la commande les valeurs formattees de chaque champs numériques et textes
        Dim i As Integer
        Dim Cmd As String = ""
        For i = 0 To NB_ChampsEditable - 1
            If sTypeChampsEditable(i) = "image" Then
            Else
                If i < NB_ChampsEditable - 1 Then
                    Cmd = Cmd & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    Cmd = Cmd & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i)
                End If
            End If
        Next

        Dim sAddTotInserts As String = ""

        'N.B. les champs spéciaux doivent toujours être un code séquentiel
        Dim sUpdate As Object = "UPDATE " & sTableSeule & " SET " & Cmd & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString

        If sInitUsername <> Txt_Feuille2.Text Then
            LectureFBReader(FBReader, "SELECT COUNT(usNoSeq) AS Tot FROM " & sTableSeule & " WHERE usUsername = '" & CheckApos(Txt_Feuille2.Text.ToString) & "'", Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) > 0 Then
                MsgBox(ml_string(303, "Le nom d'usager inscrit existe déjà.  Corrigez s.v.p.  "), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
                Txt_Feuille2.Focus()
                Txt_Feuille2.SelectionStart = 0
                Txt_Feuille2.SelectionLength = Len(Txt_Feuille2.Text)
                bCancel = True
                Return sUpdate
            End If
        End If

        ExecuteQuery(sUpdate)

        Return sUpdate
    End Function

    Public Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub
    Public Sub Enregistrer()
        'On vérifie si l'enregistrement a été fait à partir d'un ajout ou d'une modification
        'i.e. gActionEnCours = 2 (ajout) ou 1 (modif)

        Dim bCancel As Boolean = False
        If gActionEnCours = 2 Then
            RetQueryINSERTINTO(bCancel)
            If bCancel <> True Then
                Frm_Usagers.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
                Me.Close()
            End If
        ElseIf gActionEnCours = 1 Then
            RetQueryUPDATE(bCancel)
            If bCancel <> True Then
                Frm_Usagers.RefreshGrid(True, True, False, False, 0, 0)
                Me.Close()
            End If
        End If
    End Sub

#End Region

#Region "Gabarits_EnregistrementAutomatique"
    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub
    Private Sub Txt_Feuille1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub
    Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub
    Private Sub Txt_Feuille3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub
#End Region

#Region "Gabarit_Formatage"

    Private Sub Txt_Feuille0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))
    End Sub

    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Txt_Feuille1, sTypeChampsEditable(1))
    End Sub

    Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
        FormatString(Txt_Feuille2, sTypeChampsEditable(2))
    End Sub

    Private Sub Txt_Feuille3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated
        FormatString(Txt_Feuille3, sTypeChampsEditable(3))
    End Sub

#End Region

#End Region

    Private Sub Txt_Feuille0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.TextChanged

    End Sub

    ' mlstring framework : update the screen controls when the language has changed
    Private Sub ml_UpdateControls()
        ' Titre de la fiche
        Me.Text = ml_string(299, "Ajout/modification d'usager")

        btnAnnuler.Text = ml_string(22, "Annuler")
        btnEnregistrer.Text = ml_string(23, "Enregistrer")

        ' BLOC : Libellés globaux
        LblAff_Feuille0.Text = ml_string(189, "Prénom :")
        LblAff_Feuille1.Text = ml_string(770, "Nom :")
        LblAff_Feuille2.Text = ml_string(300, "Nom d'usager :")
        LblAff_Feuille3.Text = ml_string(301, "Mot de passe :")
        LblAff_Feuille4.Text = ml_string(302, "Niveau d'accès :")

        ' BLOC : Autres composants
        OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' le formulaire va réagir à l'évenement qui controle le changement 
        ' de langue de l'interface
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_UsagersAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

End Class
