Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Public Class Frm_AjustementsAjoutModif

#Region "Variables"

    Private FeuilleAppelante As New Frm_Departements
    'Numéro de séquence potentiel qui sera utilisé pour un enregistrement
    Private NouvNoSeq As Integer = 0

#Region "Définition tableau pour FEUILLE PRODUITS"

    'Nombre de champs présents dans la feuille
    Public Const NB_ChampsEditable As Integer = 3

    'Noms des champs EDITABLES contenus dans chaque feuille
    Public sChampsEditable As String()
    'Titres des champs EDITABLES
    Public sTitreChampsEditable As String()
    'Type des champs EDITABLES
    Public sTypeChampsEditable As String()
    'Type de controle des champs EDITABLES
    Public sTypeControleChampsEditable As String()
    'Variable qui contient sa valeur en cours dans l'enregistrement
    Public sValEnCoursChampsEditable As String()

#End Region

#Region "Définition tableau pour FEUILLE RH"

    'Nombre de groupe d'options
    Public Const NB_GroupeOptions As Integer = 0
    'Variable qui contient le nombre total de boutons radio dans la feuille
    Private NB_TotalRadioButtonsFeuille As Integer
    'Tableau qui contient le nom des champs et leur valeur établie dans base de données (ex: "Premier","1",)
    Public sListeRadioButtons As Object(,)
    'Tableau qui contient le nom des groupe d'options des feuilles et leur champ associé
    Public sListeGroupeOptions As String(,)

#End Region

    'Nom de la table
    Public sTable As String = "AjustementsFacture"
    'Champs clé servant de référence pour chaque enregistrement
    Public sChampsRef As String = "ajNoSeq"
    'DataReader contenant résultat d'une requete Select
    Private FBReader As System.Data.OleDb.OleDbDataReader
    Private FbComm As New System.Data.OleDb.OleDbCommand
    'Variable temporaire dynamique contenant objet control
    'TextBox
    Private CasesTexte As New List(Of TextBox)
    ' CheckBox
    Private CasesACocher As New List(Of CheckBox)
    'PictureBox
    Private BoitesImage As New List(Of PictureBox)
    'DateTimePicker
    Private DateTimePicks As New List(Of DateTimePicker)
    'RadioButton
    Private BoutonsRadio As New List(Of RadioButton)
    'Groupbox
    Private GroupBoxes As New List(Of GroupBox)
    'Autres variable de controle genérique
    Private Ctl As Control
    Private Txt As TextBox
    Private Chk As CheckBox
    Private PicBox As PictureBox
    Private DateTimePick As DateTimePicker
    Private RadButt As RadioButton
    Private GroupBox As GroupBox

#End Region

#Region "Formulaire"

    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille1.Enter, Txt_Feuille2.Enter
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille1.Leave, Txt_Feuille2.Leave
        sender.backcolor = Color.White
    End Sub

    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub

    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Redimensionnement tableaux d'informations de la feuille
        'FEUILLE PRODUITS
        ReDim sChampsEditable(Me.NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(Me.NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(Me.NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(Me.NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(Me.NB_ChampsEditable - 1)

        Me.Text = ml_string(1078, "Ajout/modification d'ajustement de facture")

        '- Définition des informations propres à la feuille (Champs,Titres,Types Champs,Types Controle)

        'sChampsEditable et sTitreChampsEditable contiennent les valeurs associées des champs
        'et leurs titres respectifs.
        'Ces tableaux seront utilisés par les fonctions génériques.

        sChampsEditable(0) = "ajQte"
        sChampsEditable(1) = "ajDescription"
        sChampsEditable(2) = "ajMontant"

        sTitreChampsEditable(0) = ml_string(1079, "Qté :")
        sTitreChampsEditable(1) = ml_string(181, "Description :")
        sTitreChampsEditable(2) = ml_string(876, "Montant :")

        'sTypeChampsEditable contient les types de champs EDITABLES contenus dans la feuille.
        'Ce tableau va nous permettre de savoir comment il y aura lieu de traiter le contenu
        'lors de la sauvegarde de même que pour aller chercher la valeur à afficher à l'écran.

        '(ex: non     = nom de personne → sera enregistré entre apostrophes " dans la base de données
        '     argent2 = salaire → sera formater pour validation lors de l'enregistrement)

        'Types possibles:
        '                  "numero"          → champ de type numéro
        '                  "nom_personne"    → champ de type nom de personne
        '                  "adresse"         → champ de type adresse (incluant: adresses civique,postale,couriel et ainsi de suite)
        '                  "texte"           → champ de type texte (description, commentaires etc.)
        '                  "pourcent"        → pourcentage 
        '                  "chemin_image"    → chemin complet d'un fichier image
        '                  "image"           → photo de personne ou autre champ image enregistré directement dans le champs de la base de données
        '                  "argent*"         → montant de type argent(incluant argent, argent2, argent_pret etc.)
        '                  "nombre*"         → nombre

        '                  "date_case_texte" → case de type texte contenant une date
        '                  "heure_case_texte" → case de type texte contenant une heure
        '                  "heure:ss_case_texte" → case de type texte contenant une heure avec secondes

        sTypeChampsEditable(0) = "nombre"
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "argent2"

        'sTypeControleChampsEditable contient les types de controle de champs EDITABLES contenus dans la feuille.
        'Ce tableau va nous permettre de savoir comment traiter le contenu.

        'Types possibles:
        '                   "case_texte"     → case texte modifiable 
        '                   "boite_image"    → case image
        '                   "case_a_cocher"  → case à cocher (seulement pour champs de type boolean genre: vrai / faux ou yes / no)
        '                   "datetime_picker"→ Case de date avec calendrier deroulant
        '                   "boutons_radio"  → Groupe d'options bouton radio (ex: sexe=masculin OU féminin)

        sTypeControleChampsEditable(0) = "case_texte"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"


        FillListeControles()

        'Afficher titre des champs
        FillLblAff_Feuille()

        LoadDataFeuille()

    End Sub

    'Placer le focus sur le champ à modifier (modification) ou sur le premier champ (ajout)
    Public Sub SetFocusControle()

        If gActionAJEnCours = enumActionAJ.Modifier Then

            For i As Integer = 0 To NB_ChampsEditable - 1

                Dim bChampSearch As Boolean

                'Déterminer si champ est champ à rechercher
                If sChampsEditable(i) = gChampsAModifier Then
                    bChampSearch = True
                Else
                    bChampSearch = False
                End If

                'Si controle = case de texte
                If sTypeControleChampsEditable(i) = "case_texte" Then

                    For Each Txt In CasesTexte

                        If Txt.Name = "Txt_Feuille" & i.ToString Then

                            'Sélectionner texte si champ à modifier
                            If bChampSearch Then

                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()

                            End If

                            Exit For

                        End If

                    Next

                End If

                'Si control = datetime picker
                If sTypeControleChampsEditable(i) = "datetime_picker" Then

                    For Each DateTimePick In DateTimePicks

                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then

                            If bChampSearch Then

                                DateTimePick.Focus()

                            End If

                            Exit For

                        End If

                    Next

                End If

            Next

        ElseIf gActionAJEnCours = enumActionAJ.Ajouter Then

            Txt_Feuille0.Focus()

        End If

    End Sub

#End Region

#Region "Fonctions Génériques"

    'Fonction qui permet de remplir la longue liste des controles
    'que contient chaque feuille; Textbox - CheckBox - PictureBox-
    'Boutons Radio etc.Cette liste sera ensuite utilisée par toutes:
    'les fonctions génériques (Ex: fonction de rechargement des données de la feuille).
    Public Sub FillListeControles()

        'Remettre à 0 les listes de controles des feuilles
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()

        'Remplir listes de contrôles principaux
        For Each Ctl In Me.Controls

            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                'Textbox
                CasesTexte.Add(Ctl)
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                'CheckBox
                CasesACocher.Add(Ctl)
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                'PictureBox
                BoitesImage.Add(Ctl)
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                'DateTimePicker
                DateTimePicks.Add(Ctl)
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                'GroupBox
                GroupBoxes.Add(Ctl)
            End If
        Next

        'Remplir liste spéciales:

        'RadioButtons
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next

    End Sub

    'Fonction qui charge les données dans la feuille lors du changement de personnes,d'emploi,du
    '   changement du contenu des TextBox,de la recherche etc.
    Public Sub LoadDataFeuille()

        If gActionAJEnCours = enumActionAJ.Modifier Then

            'Créer le DataReader permettant de lire l'enregistrement sur lequel
            'on est présentement positionné.

            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Facturation.NoSeqEnCoursAjustement, enumQuerySelonNoSeq.Pres, sChampsEditable, sTable, sChampsRef), Nothing)

            FBReader.Read()

            'Charger controles
            For i As Integer = 0 To NB_ChampsEditable - 1

                Dim bChampSearch As Boolean

                'Déterminer si champ est champ à rechercher
                If sChampsEditable(i) = gChampsAModifier Then
                    bChampSearch = True
                Else
                    bChampSearch = False
                End If

                'Si controle = case de texte
                If sTypeControleChampsEditable(i) = "case_texte" Then

                    For Each Txt In CasesTexte

                        If Txt.Name = "Txt_Feuille" & i.ToString Then

                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)

                            'Sélectionner texte si champ à modifier
                            If bChampSearch Then

                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()

                            End If

                            Exit For

                        End If

                    Next

                End If

                'Si control = datetime picker
                If sTypeControleChampsEditable(i) = "datetime_picker" Then

                    For Each DateTimePick In DateTimePicks

                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then

                            DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)

                            'DateTimePicker formatage: date ou heure
                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.[Short]

                                Case "heure"
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString(), ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom

                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time

                            End Select

                            If bChampSearch Then

                                DateTimePick.Focus()

                            End If

                            Exit For

                        End If

                    Next

                End If

                'Si control = case à cocher
                If sTypeControleChampsEditable(i) = "case_a_cocher" Then

                    For Each Chk In CasesACocher

                        If Chk.Name = "ChkBox" & i.ToString Then

                            'Vérifier si champs = "1"
                            If FBReader.GetValue(i) = "1" Then

                                Chk.Checked = True

                            Else

                                Chk.Checked = False

                            End If

                            Exit For

                        End If

                    Next

                End If

                'Si control = bouton radio
                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then

                    Dim iRadButt As Integer = FBReader.GetValue(i)

                    For Each GroupBox In GroupBoxes

                        If GroupBox.Name = "GroupBox" & i.ToString Then

                            For Each RadButt In BoutonsRadio

                                If RadButt.Name = "RadioButton" & i.ToString & "_" & iRadButt.ToString Then

                                    RadButt.Checked = True
                                End If

                            Next

                        End If

                    Next

                End If

                'Si control = boite image
                If sTypeControleChampsEditable(i) = "boite_image" Then

                    For Each PicBox In BoitesImage

                        If PicBox.Name = "PictureBox" & i.ToString Then

                            Try

                                'Si chemin image valide
                                PicBox.Image = Image.FromFile(FBReader.GetString(i))

                            Catch
                                'Sinon image invalide ou vide
                                PicBox.Image = Nothing

                            End Try

                            Exit For

                        End If

                    Next

                End If

            Next

        ElseIf gActionAJEnCours = enumActionAJ.Ajouter Then

            For Each Txt In CasesTexte

                If Txt.Name Like "Txt_Feuille*" Then

                    'Textbox
                    Txt.Text = ""

                End If
            Next

            For Each DateTimePick In DateTimePicks

                If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then

                    Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))

                        Case "date"
                            DateTimePick.Format = DateTimePickerFormat.[Short]

                        Case "heure"
                            DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString(), ":ss", "")
                            DateTimePick.Format = DateTimePickerFormat.Custom

                        Case "heure:ss"
                            DateTimePick.Format = DateTimePickerFormat.Time

                    End Select

                End If

                DateTimePick.Value = Now()
            Next

            For Each Chk In CasesACocher

                If Chk.Name Like "ChkBox*" Then

                    'CheckBox
                    Chk.Checked = False

                End If

            Next

            For Each PicBox In BoitesImage

                If PicBox.Name Like "PictureBox*" Then

                    'PictureBox
                    PicBox.Image = Nothing

                End If

            Next

            For Each GroupBox In GroupBoxes

                If GroupBox.Name Like "GroupBox*" Then

                    Dim iTagNum As Integer = Val(Mid(GroupBox.Name, 9, 2))

                    'BoutonsRadio
                    For Each RadButt In BoutonsRadio

                        If RadButt.Name = "RadioButton" & iTagNum.ToString & "_1" Then

                            RadButt.Checked = True

                        End If

                    Next

                End If

            Next

        End If

    End Sub

    'Remplir titre des champs des feuilles
    Public Sub FillLblAff_Feuille()

        For Each Ctl As Control In Me.Controls

            'Remplir labels
            If Ctl.Name Like "LblAff_Feuille*" Then

                For i As Integer = 0 To NB_ChampsEditable - 1

                    If Ctl.Name Like "LblAff_Feuille" & i.ToString Then

                        Ctl.Text = sTitreChampsEditable(i)

                    End If

                Next

            End If

            'Remplir checkboxes
            If Ctl.Name Like "ChkBox*" Then

                For i As Integer = 0 To NB_ChampsEditable - 1

                    If Ctl.Name Like "ChkBox" & i.ToString Then

                        Ctl.Text = sTitreChampsEditable(i)

                    End If

                Next

            End If

        Next

        'Remplir labels pour controles boutons radio
        FillLblRadButt()

    End Sub

    'Fonction permettant de remplir les titres des
    'groupes et boutons d'options des feuilles
    Public Sub FillLblRadButt()

        For Each GroupBox As Control In Me.Controls

            If GroupBox.Name Like "GroupBox*" Then

                Dim iNumFeuille As Integer = Val(Mid(GroupBox.Name, 9, 2))

                Dim i As Integer
                Dim iNumChampsRadio As Integer

                For i = 0 To NB_GroupeOptions - 1

                    If sListeGroupeOptions(i, 2) = GroupBox.Name Then

                        GroupBox.Text = sListeGroupeOptions(i, 0)
                        iNumChampsRadio = i

                        Exit For

                    End If

                Next

                'RadioButtons
                For Each RadButt As Control In GroupBox.Controls

                    If RadButt.Name Like "RadioButton" & iNumFeuille.ToString & "_*" Then

                        For j As Integer = 0 To NB_TotalRadioButtonsFeuille - 1

                            If RadButt.Name = ("RadioButton" & iNumFeuille.ToString & "_") & sListeRadioButtons(j, 1) And _
                                sListeRadioButtons(j, 0) = iNumFeuille Then

                                RadButt.Text = sListeRadioButtons(j, 2)

                            End If

                        Next

                    End If

                Next

            End If

        Next

    End Sub

#End Region

#Region "Enregistrement"

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click

        Me.Close()

    End Sub

    'Retourner requete d'insertion base de données de la feuille
    Public Function RetQueryINSERTINTO()


        'Remplir tableau avec valeur des controles 
        '(Les enregistrer,formatter etc.)
        RemplirTabl_sValEnCoursChampsEditable()

        'Crée la requête INSERT INTO
        Dim sCriteres As String = ""

        For i As Integer = 0 To NB_ChampsEditable - 1

            If sTypeChampsEditable(i) <> "image" Then

                If i < NB_ChampsEditable - 1 Then

                    sCriteres = sCriteres & sValEnCoursChampsEditable(i) & ", "

                ElseIf i = NB_ChampsEditable - 1 Then

                    sCriteres = sCriteres & sValEnCoursChampsEditable(i)

                End If

            End If

        Next

        'Enlever virgule si dernier charactere de la chaine des valeurs
        'est une virgule
        If Mid(sCriteres, Len(sCriteres) - 1, 1) = "," Then sCriteres = Mid(sCriteres, 1, Len(sCriteres) - 2) & " "

        'Créer requete
        Dim rq As Object
        rq = "INSERT INTO " & sTable & " (ajNoFacture, " & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & ") VALUES" & _
                "(" & Frm_Facturation.NoSeqEnCours & ", " & sCriteres & ")"

        'Exécution commande Insert Into
        ExecuteQuery(rq)

        'Récupérer le numéro de séquence du nouvel enregistrement
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)

        FBReader.Read()

        NouvNoSeq = FBReader.GetValue(0)

        Return rq

    End Function

    Public Sub RemplirTabl_sValEnCoursChampsEditable()

        Dim iNumFeuille As Integer = 0

        'Remplir tableau avec valeur des controles
        For i As Integer = 0 To NB_ChampsEditable - 1

            'Si controle = case de texte
            If sTypeControleChampsEditable(i) = "case_texte" Then

                For Each Txt In CasesTexte

                    If Txt.Name = "Txt_Feuille" & i.ToString Then

                        'Vérifier si texte ou montant
                        If sTypeChampsEditable(i) = "texte" Then

                            sValEnCoursChampsEditable(i) = ("'" & CheckApos(Txt.Text) & "'")

                        ElseIf sTypeChampsEditable(i) Like "argent*" Then

                            sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)

                        ElseIf sTypeChampsEditable(i) Like "nombre*" Then

                            sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)

                        ElseIf sTypeChampsEditable(i) Like "chemin_image" Then

                            sValEnCoursChampsEditable(i) = ("'" & CheckApos(Txt.Text) & "'")

                        End If

                    End If

                Next

            End If

            'Si control = datetime picker
            If sTypeControleChampsEditable(i) = "datetime_picker" Then


                For Each DateTimePick In DateTimePicks

                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then

                        Select Case sTypeChampsEditable(i)
                            Case "heure"
                                sValEnCoursChampsEditable(i) = ("'" & Format(DateTimePick.Value, "HH:mm") & "'")
                            Case "date"
                                sValEnCoursChampsEditable(i) = (FormatDateDBase(DateTimePick.Value, "d"))
                            Case "heure:ss"
                                sValEnCoursChampsEditable(i) = ("'" & Format(DateTimePick.Value, "T") & "'")
                        End Select

                    End If

                Next

            End If

            'Si control = case à cocher
            If sTypeControleChampsEditable(i) = "case_a_cocher" Then

                For Each Chk In CasesACocher

                    If Chk.Name = "ChkBox" & i.ToString Then

                        'Vérifier si champs = "1"
                        If Chk.Checked = True Then

                            sValEnCoursChampsEditable(i) = "1"

                        Else

                            sValEnCoursChampsEditable(i) = "0"

                        End If

                    End If

                Next

            End If

            'Si control = bouton radio
            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then

                iNumFeuille = i

                For Each GroupBox In GroupBoxes

                    If GroupBox.Name = "GroupBox" & i.ToString Then

                        For Each RadButt In BoutonsRadio

                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then

                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                Else
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 15, 2)).ToString
                                End If

                            End If

                        Next

                    End If

                Next

            End If

            'Si control = boite image
            If sTypeControleChampsEditable(i) = "boite_image" Then

                If sTypeChampsEditable(i) = "image" Then

                    sValEnCoursChampsEditable(i) = sChampsEditable(i)

                End If

            End If

        Next

    End Sub

    Public Function RetQueryUPDATE()

        'Remplir tableau avec valeur des controles 
        '(Les enregistrer,formatter etc.)
        RemplirTabl_sValEnCoursChampsEditable()

        'Crée la requête UPDATE
        Dim sCriteres As String = ""

        For i As Integer = 0 To NB_ChampsEditable - 1

            'Vérifier si champs est vide ou non et déterminer si c'est champ numéro
            'ou texte
            If sTypeChampsEditable(i) <> "image" Then

                If i < NB_ChampsEditable - 1 Then

                    sCriteres = sCriteres & sChampsEditable(i) _
                                    & " = " & sValEnCoursChampsEditable(i) & ", "

                ElseIf i = NB_ChampsEditable - 1 Then

                    sCriteres = sCriteres & sChampsEditable(i) _
                                    & " = " & sValEnCoursChampsEditable(i)

                End If

            End If

        Next

        'Enlever virgule si dernier charactere de la chaine des valeurs
        'est une virgule
        If Mid(sCriteres, Len(sCriteres) - 1, 1) = "," Then sCriteres = Mid(sCriteres, 1, Len(sCriteres) - 2) & " "

        'Créer requete
        Dim Rq As Object
        Rq = ("UPDATE " & sTable & " SET " & sCriteres & " WHERE " & sChampsRef & " = " & gNoSeqAJEnCours.ToString)

        'Exécution commande Update
        ExecuteQuery(Rq)

        'Retourner commande Update
        Return Rq

    End Function

    Public Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    Public Sub Enregistrer()

        If gActionAJEnCours = enumActionAJ.Ajouter Then

            'Enregistrer
            RetQueryINSERTINTO()

            Frm_Facturation.RefreshGridAjustements(True, False, False, False, 0, NouvNoSeq)
            Frm_Facturation.RefreshGrid(False, False, False, False, 0, Frm_Facturation.NoSeqEnCours)

            Me.Close()

        ElseIf gActionAJEnCours = enumActionAJ.Modifier Then

            RetQueryUPDATE()

            Frm_Facturation.RefreshGridAjustements(True, True, False, False, 0, 0)
            Frm_Facturation.RefreshGrid(False, False, False, False, 0, Frm_Facturation.NoSeqEnCours)

            Me.Close()

        End If

    End Sub

#End Region

#Region "Sauvegarde des champs pour pouvoir quitter avec Entrée"

    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress

        'Enregistrer et quitter si l'usager appuie sur Entree
        If e.KeyChar = Chr(13) Then

            Enregistrer()

        End If

    End Sub

    Private Sub Txt_Feuille0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated

        FormatString(Txt_Feuille0, sTypeChampsEditable(0))

    End Sub

    Private Sub Txt_Feuille1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress

        'Enregistrer et quitter si l'usager appuie sur Entree
        If e.KeyChar = Chr(13) Then

            Enregistrer()

        End If

    End Sub

    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated

        FormatString(Txt_Feuille1, sTypeChampsEditable(1))

    End Sub

    Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress

        'Enregistrer et quitter si l'usager appuie sur Entree
        If e.KeyChar = Chr(13) Then

            Enregistrer()

        End If

    End Sub

    Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated

        FormatString(Txt_Feuille2, sTypeChampsEditable(2))

    End Sub

#End Region

#Region "GESTION MULTILINGUE"

    Private Sub ml_UpdateControls()

        Me.Text = ml_string(1078, "Ajout/modification d'ajustement de facture")
        btnAnnuler.Text = ml_string(22, "Annuler")
        btnEnregistrer.Text = ml_string(23, "Enregistrer")

        LblAff_Feuille0.Text = ml_string(1079, "Qté :")

    End Sub

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Gestion multilingue : abonnement aux changements de langue
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_AjustementsAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' Gestion multilingue : désabonnement aux changements de langue
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Txt_Feuille2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.TextChanged

    End Sub
End Class
