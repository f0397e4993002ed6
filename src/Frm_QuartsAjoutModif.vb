' Drives the add/edit form for one work-shift record in the Quarts table, keyed by quNoSeq. On
' load, parallel arrays describe five editable fields: column name, title, data type, control kind
' and add-mode default. Controls are then matched to those fields purely by naming convention
' (Txt_FeuilleN, DateTimePickerN, ChkBoxN, PictureBoxN, GroupBoxN holding RadioButtonN_K).
' gActionEnCours picks the mode: 1 reads the current record into the controls and saves with
' UPDATE, 2 fills defaults and saves with INSERT. Load must build the arrays and control lists
' before the fill, focus, save and language-change routines run, since all of them index those
' arrays.
Imports System.Data.OleDb

Public Class Frm_QuartsAjoutModif
    Private FeuilleAppelante As New Frm_Quarts
    ''' <summary>
    ''' Receives the key of the row just inserted by RetQueryINSERTINTO, which Enregistrer then
    ''' passes on to the caller or to the parent grid.
    ''' </summary>
    Dim NouvNoSeq As New Integer


    'Constantes (ou moins) générales :
    Public sValAjoutParDefautChampsEditable() As String
	
    ''' <summary>
    ''' Every sXxxChampsEditable array is sized from this count, and the index of each field doubles
    ''' as the numeric suffix of its control's name, e.g. field 2 is GroupBox2.
    ''' </summary>
    Public Const NB_ChampsEditable = 5
    'Tableaux qui contiennent les informations générales sur chacun des champs éditables de la feuille : 
    Public sChampsEditable() As String 'doit contenir le nom du champ dans la table. Donné par l'utilisateur du gabarit.
    Public sTitreChampsEditable() As String 'titre qui sera donné au champ éditable. Donné par l'utilisateur du gabarit.
    Public sTypeChampsEditable() As String 'type de données : 
    'Voici les types de champs possibles :
    'texte, image, chemin_image, nombre, chemin_audio, argent, argent3, argent4, option, option2, option3, option4, option5, ... optionX, date, heure, date_heure
    'Les champs argent, argent3, argent4 et nombre ne peuvent avoir que les appellations suivantes, respectivement : argent2, nombre2, argent33 et nombre3.
    'Adapter la sub RetListeChampsNotNot() lorsqu'un nouveau type de champ s'ajoute.

    Public sTypeControleChampsEditable() As String 'type de formulaire. Adapter la sub Form_Open pour la création du formulaire.
    ''' <summary>
    ''' Filled by RemplirTabl_sValEnCoursChampsEditable with SQL-ready literals (quoted text,
    ''' numbers, 1/0), consumed by the INSERT and UPDATE builders.
    ''' </summary>
    Public sValEnCoursChampsEditable() As String
    'Ces mêmes constantes pour les champs spéciaux(externes à la table)
    Public Const NB_ChampsSpeciaux = 0
    ''' <summary>
    ''' With NB_ChampsSpeciaux at 0, Load's ReDim to -1 leaves these three arrays empty, so nothing
    ''' is appended for special fields.
    ''' </summary>
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String
	


    '************************************************************************************************************************************
    'Variables nécessaires pour la gestion du formulaire :
    'Ces 2 constantes ont une valeur pour l'instant gérées au design.
    Public Const NB_GroupeOptions = 1
    '------------
    Dim NB_TotalRadioButtonsFeuille As Integer

    ''' <summary>
    ''' Column 0 holds the number of the owning GroupBox, column 1 the button suffix (1, 2, ...),
    ''' column 2 the caption; one row per radio button on the whole form.
    ''' </summary>
    Public sListeRadioButtons(,) As Object 'servira à remplir toutes les informations pour les boutons radio.
    'sListeGroupeOptions(X,0) = titre du groupeOption
    'sListeGroupeOptions(X,1) = nombre de valeurs possible pour un GroupeOption
    'sListeGroupeOptions(X,2) = nom interne du conteneur des RadioButtons de ce groupeOption.
    Public sListeGroupeOptions(,) As String
	
    ''' <summary>
    ''' Table and key column used by every query the form builds: the record read, the UPDATE's
    ''' WHERE and the MAX lookup after INSERT.
    ''' </summary>
    Public sTable As String = "Quarts"
    Public sChampsRef As String = "quNoSeq"
    '************************************************************************************************************************************


    Private FBReader As OleDbDataReader

    Private FbComm As New OleDbCommand
	
    ''' <summary>
    ''' Filled by FillListeControles and scanned by name in every fill and save routine instead of
    ''' referring to designer controls directly.
    ''' </summary>
    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    ''' <summary>
    ''' These fields serve as shared For Each variables across methods, so after any loop they keep
    ''' pointing at the last element visited.
    ''' </summary>
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox

    ''' <summary>
    ''' Runs on every activation, not only the first, so focus is re-applied each time the form
    ''' comes back to the front; the control lists are already filled by then because Load precedes
    ''' Activated.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Ces lignes sont importantes pour retirer le focus à quoi que ce soit qui serait au 1er plan dans la feuille appelante.
        SetFocusControle()
    End Sub


    Private Sub Txt_Feuille0_Enter(sender As Object, e As EventArgs) Handles Txt_Feuille0.Enter, DateTimePicker1.Enter, Txt_Feuille3.Enter, Txt_Feuille4.Enter
        ' Late-bound property set on sender, so any attached control exposing BackColor works; the
        ' yellow marks the field that has focus.
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    ''' <summary>
    ''' Restores white when focus leaves, pairing with the Enter handler above for the same four
    ''' controls.
    ''' </summary>
    Private Sub Txt_Feuille1_Leave(sender As Object, e As EventArgs) Handles Txt_Feuille0.Leave, DateTimePicker1.Leave, Txt_Feuille3.Leave, Txt_Feuille4.Leave
        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' Order matters: arrays are sized, then described, then option groups and radio rows are
    ''' derived, and only then are controls collected, labelled and filled from data.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Every array takes upper bound NB_ChampsEditable - 1, giving indices 0..4 for the five
        ' fields.
        ReDim sChampsEditable(NB_ChampsEditable - 1) 'nom de champs
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1) ' titres
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1) 'type de données
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1) 'type de formulaire
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1) 'valeur en cours
        ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)

        ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1) 'nom de champs
        ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1) 'valeurs
        ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1) 'type de données

        'Texte title bar :
        Me.Text = ml_string(250, "Ajout/modification de quart de travail")
        'Maximum length Txt_Feuille0:
        Txt_Feuille0.MaxLength = 25
        ' Column names in this order define reader column positions and the order of values in
        ' INSERT/UPDATE.
        sChampsEditable(0) = "quNom" 'nom de champs
        sChampsEditable(1) = "quHreCoupure"
        sChampsEditable(2) = "quJrCoupure"
        sChampsEditable(3) = "quGENAVERTJOUR"
        sChampsEditable(4) = "quGENAVERTSEM"

        sTitreChampsEditable(0) = ml_string(144, "Nom :") 'titre
        sTitreChampsEditable(1) = ml_string(251, "Heure de début du quart :") 'titre
        ' Fields 2 to 4 get no LblAff title; field 2's caption comes from its GroupBox title set
        ' below.
        sTitreChampsEditable(2) = "" ' titre
        sTitreChampsEditable(3) = "" ' titre
        sTitreChampsEditable(4) = "" ' titre

        sValAjoutParDefautChampsEditable(0) = ""
        sValAjoutParDefautChampsEditable(1) = ""
        sValAjoutParDefautChampsEditable(2) = ""
        ' Add-mode defaults used only for text boxes: Txt_Feuille3 starts at 10 and Txt_Feuille4
        ' at 40.
        sValAjoutParDefautChampsEditable(3) = "10"
        sValAjoutParDefautChampsEditable(4) = "40"

        sTypeChampsEditable(0) = "texte" 'type de données
        sTypeChampsEditable(1) = "heure" 'type de données
        ' The digits after "option" give the number of choices; here 7, one per weekday.
        sTypeChampsEditable(2) = "option7" 'type de données
        sTypeChampsEditable(3) = "nombre2" 'type de données
        sTypeChampsEditable(4) = "nombre2" 'type de données

        sTypeControleChampsEditable(0) = "case_texte" 'type de formulaire
        sTypeControleChampsEditable(1) = "datetime_picker" 'type de formulaire
        ' Any control kind starting with boutons_radio is handled as a radio group; the trailing
        ' digit is not read anywhere in this form.
        sTypeControleChampsEditable(2) = "boutons_radio7" 'type de formulaire
        sTypeControleChampsEditable(3) = "case_texte" 'type de formulaire
        sTypeControleChampsEditable(4) = "case_texte" 'type de formulaire

        ' One row per option group with columns title, button count and GroupBox name; the number
        ' of option* fields must not exceed NB_GroupeOptions or the row index overflows.
        ReDim sListeGroupeOptions(NB_GroupeOptions - 1, 2)
        Dim iOnOptionGroupe As Integer = 0
        For iOnChamp As Integer = 0 To NB_ChampsEditable - 1
            ' Any field typed option* becomes an option group entry, in field order.
            If sTypeChampsEditable(iOnChamp) Like "option*" Then
                ' Mid from position 7 skips the six letters of "option": "option7" gives "7", so
                ' Val yields 7 buttons; up to two digits are read.
                sListeGroupeOptions(iOnOptionGroupe, 1) = Val(Mid(sTypeChampsEditable(iOnChamp), 7, 2))
                ' The group's container name is built from the field index, so field 2 maps to
                ' "GroupBox2".
                sListeGroupeOptions(iOnOptionGroupe, 2) = "GroupBox" & iOnChamp.ToString
                iOnOptionGroupe = iOnOptionGroupe + 1
            End If
        Next
        ' Only row 0 gets a title, matching the single option group.
        sListeGroupeOptions(0, 0) = ml_string(252, "Jour de début du quart")

        ' Sums the button counts of all groups to size sListeRadioButtons; with one group of 7
        ' this gives 7 rows (0..6).
        NB_TotalRadioButtonsFeuille = 0
        For iOnGroupeOptions = 0 To NB_GroupeOptions - 1
            NB_TotalRadioButtonsFeuille = NB_TotalRadioButtonsFeuille + sListeGroupeOptions(iOnGroupeOptions, 1)
        Next
        ReDim sListeRadioButtons(NB_TotalRadioButtonsFeuille - 1, 2)
        Dim iOnRadButt As Integer
        Dim iNbRadButtPourOptionGroupeEnCours As Integer
        Dim iOnRadioButtons As Integer = 0
        ' Walks groups in order, appending one row per button with a running index shared across
        ' groups.
        For iOnOptionGroupe = 0 To NB_GroupeOptions - 1
            iNbRadButtPourOptionGroupeEnCours = sListeGroupeOptions(iOnOptionGroupe, 1)
            For iOnRadButt = 0 To iNbRadButtPourOptionGroupeEnCours - 1
                ' Mid from position 9 skips the eight letters of "GroupBox": "GroupBox2" gives 2,
                ' stored as the owning group number.
                sListeRadioButtons(iOnRadioButtons, 0) = Val(Mid(sListeGroupeOptions(iOnOptionGroupe, 2), 9, 2)) ' Le nom du GroupeBox qui le contient. jusqu'à 99 Option Buttons.
                ' Suffixes run from 1, so group 2's buttons are RadioButton2_1 through
                ' RadioButton2_7.
                sListeRadioButtons(iOnRadioButtons, 1) = iOnRadButt + 1 ' Le chiffre suffisant à identifier chaque Radio Button 
                iOnRadioButtons = iOnRadioButtons + 1
            Next
        Next

        ' Radio Buttons pour le groupe d'options No. 0
        sListeRadioButtons(0, 2) = ml_string(259, "Dimanche")
        ' Row k labels RadioButtonN_(k+1): _1 is Sunday through _7 Saturday, so a stored day value
        ' of 2 selects Monday.
        sListeRadioButtons(1, 2) = ml_string(253, "Lundi")
        sListeRadioButtons(2, 2) = ml_string(254, "Mardi")
        sListeRadioButtons(3, 2) = ml_string(255, "Mercredi")
        sListeRadioButtons(4, 2) = ml_string(256, "Jeudi")
        sListeRadioButtons(5, 2) = ml_string(257, "Vendredi")
        sListeRadioButtons(6, 2) = ml_string(258, "Samedi")

        ' Controls must be collected before labels and data can be applied by name lookup.
        FillListeControles()
        FillLblAff_Feuille()
        LoadDataFeuille()
    End Sub
    
    ''' <summary>
    ''' In edit mode (1), focuses and selects the control whose field name equals gChampsAModifier;
    ''' in add mode (2), always starts on the name box. Other modes leave focus untouched.
    ''' </summary>
    Sub SetFocusControle()
        If gActionEnCours = 1 Then
            For iOnChamp = 0 To NB_ChampsEditable - 1
                Dim bFocusSurChampsAModifier As Boolean = False
                ' Recomputed per field so only the matching field grabs focus; if none matches,
                ' focus stays where it was.
                If sChampsEditable(iOnChamp) = gChampsAModifier Then bFocusSurChampsAModifier = True Else bFocusSurChampsAModifier = False
                If sTypeControleChampsEditable(iOnChamp) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & iOnChamp.ToString Then
                            If bFocusSurChampsAModifier Then
                                ' Selecting all text lets the user overwrite the value by typing
                                ' straight away.
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(iOnChamp) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & iOnChamp.ToString Then
                            If bFocusSurChampsAModifier Then DateTimePick.Focus()
                            Exit For
                        End If
                    Next
                End If
            Next
        ElseIf gActionEnCours = 2 Then
            Txt_Feuille0.Focus()
        End If
    End Sub
	
    ''' <summary>
    ''' Clears then rebuilds the lists so repeated calls never duplicate entries.
    ''' </summary>
    Sub FillListeControles()
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ' Only controls directly on the form are scanned; apart from the GroupBox pass below,
        ' controls nested in other containers are never found.
        For Each Ctl In Me.Controls
            ' A control qualifies only if both its type and its name prefix match, so same-typed
            ' controls with other names are ignored.
            If TypeOf (Ctl) Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                CasesTexte.Add(Ctl)
            ElseIf TypeOf (Ctl) Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(Ctl)
            ElseIf TypeOf (Ctl) Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(Ctl)
            ElseIf TypeOf (Ctl) Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                DateTimePicks.Add(Ctl)
            ElseIf TypeOf (Ctl) Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(Ctl)
            End If
        Next
        'Pour les radio buttons qui sont contenus dans le groupbox
        For Each GroupBox In GroupBoxes
            ' Radio buttons are only collected from inside GroupBoxes; text boxes inside a
            ' GroupBox are picked up here too.
            For Each Ctl In GroupBox.Controls
                If TypeOf (Ctl) Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                ElseIf TypeOf (Ctl) Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                    CasesTexte.Add(Ctl)
                End If
            Next
        Next
    End Sub
	
    ''' <summary>
    ''' Edit mode reads one row and pushes each column into its control by field index; add mode
    ''' puts defaults everywhere.
    ''' </summary>
    Sub LoadDataFeuille()
        Dim iOnChamp As Integer
        Dim bFocusChampsAModifier As Boolean
        Dim iValEtat As Integer
        If gActionEnCours = 1 Then
            ' The record to edit is taken from Frm_Quarts.NoSeqEnCours, and the select is built
            ' from sChampsEditable, so column i of the reader is field i.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Quarts.NoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
            ' Only the first row is read, so one row per key is expected.
            FBReader.Read()
            For iOnChamp = 0 To NB_ChampsEditable - 1
                If sChampsEditable(iOnChamp) = gChampsAModifier Then bFocusChampsAModifier = True Else bFocusChampsAModifier = False
                If sTypeControleChampsEditable(iOnChamp) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & iOnChamp.ToString Then
                            ' FormatChampsDBase turns the raw column into display text according
                            ' to the field's data type.
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(iOnChamp), FBReader, iOnChamp)
                            If bFocusChampsAModifier Then
                                ' Selection is applied before Focus so the whole value is
                                ' highlighted when the box becomes active.
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(iOnChamp) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & iOnChamp.ToString Then
                            DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(iOnChamp), FBReader, iOnChamp)
                            Select Case sTypeChampsEditable(iOnChamp)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' Takes the locale's time format and strips ":ss" so the
                                    ' picker shows hours and minutes only, matching the HH:mm
                                    ' saved by RemplirTabl_sValEnCoursChampsEditable.
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select
                            If bFocusChampsAModifier Then DateTimePick.Focus()
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(iOnChamp) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & iOnChamp.ToString Then
                            ' Only the value "1" checks the box; any other value, such as 0,
                            ' leaves it unchecked.
                            If FBReader.GetValue(iOnChamp) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(iOnChamp) Like "boutons_radio*" Then
                    ' The stored number is the radio suffix: a value of 3 checks RadioButton2_3,
                    ' captioned Tuesday; a value with no matching button leaves the group
                    ' unchanged.
                    iValEtat = FBReader.GetValue(iOnChamp)
                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & iOnChamp.ToString Then 'on garde le même nom de groupe de Radio Buttons entre la structure interne ici et le nom de l'objet visible.
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & iOnChamp.ToString & "_" & iValEtat.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(iOnChamp) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & iOnChamp.ToString Then
                            Try
                                ' The column holds a file path; a missing or unreadable file falls
                                ' to the Catch and clears the picture instead of failing the load.
                                PicBox.Image = Image.FromFile(FBReader.GetString(iOnChamp))
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If
            Next
            ' The reader is closed only in edit mode, once every field has been copied out.
            FBReader.Close()
        ElseIf gActionEnCours = 2 Then 'Si la feuille fonctionne en mode ajout.
            For iOnChamp = 0 To NB_ChampsEditable - 1
                For Each Txt In CasesTexte
                    ' Each text box named for field i receives that field's default, e.g.
                    ' Txt_Feuille4 gets "40".
                    If Txt.Name = "Txt_Feuille" & iOnChamp.ToString Then Txt.Text = sValAjoutParDefautChampsEditable(iOnChamp)
                Next
            Next
            For Each DateTimePick In DateTimePicks
                ' Pickers whose name contains "_Time" keep their designer format; the others are
                ' formatted from their field's data type.
                If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then
                    ' Mid from position 15 skips the fourteen letters of "DateTimePicker":
                    ' "DateTimePicker1" gives 1, so field 1's type "heure" applies.
                    Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
                        Case "date"
                            DateTimePick.Format = DateTimePickerFormat.Short
                        Case "heure"
                            DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                            DateTimePick.Format = DateTimePickerFormat.Custom
                        Case "heure:ss"
                            DateTimePick.Format = DateTimePickerFormat.Time
                    End Select
                End If
                ' Every picker, including the "_Time" ones, starts at the current date and time in
                ' add mode.
                DateTimePick.Value = Now()
            Next

            For Each Chk In CasesACocher
                If Chk.Name Like "ChkBox*" Then
                    Chk.Checked = False
                End If
            Next
            For Each PicBox In BoitesImage
                If PicBox.Name Like "PictureBox*" Then PicBox.Image = Nothing
            Next
            For Each GroupBox In GroupBoxes
                If GroupBox.Name Like "GroupBox*" Then
                    ' Reads the group number from the GroupBox name and checks its _1 button, so
                    ' new shifts default to Sunday.
                    iValEtat = Val(Mid(GroupBox.Name, 9, 2))
                    For Each RadButt In BoutonsRadio
                        If RadButt.Name = "RadioButton" & iValEtat.ToString & "_1" Then
                            RadButt.Checked = True
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Gives each LblAff_FeuilleN label and ChkBoxN box the title of field N, then moves on to the
    ''' option-group captions.
    ''' </summary>
    Sub FillLblAff_Feuille()
        Dim Ctrl As Control
        Dim i As Integer
        For Each Ctrl In Me.Controls
            If Ctrl.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsEditable - 1
                    ' The pattern holds no wildcard, so Like acts as an exact match:
                    ' LblAff_Feuille1 gets the start-time title.
                    If Ctrl.Name Like "LblAff_Feuille" & i.ToString Then Ctrl.Text = sTitreChampsEditable(i)
                Next
            End If
            If Ctrl.Name Like "ChkBox*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If Ctrl.Name Like "ChkBox" & i.ToString Then Ctrl.Text = sTitreChampsEditable(i)
                Next
            End If
        Next
        FillLblRadButt()
    End Sub

    ''' <summary>
    ''' Sets each option group's frame title and each radio button's caption from
    ''' sListeGroupeOptions and sListeRadioButtons.
    ''' </summary>
    Sub FillLblRadButt()
        Dim Ctrl, GroupBox As Control
        Dim iOnRadButt As Integer
        Dim iOnGroupeOptions As Integer
        Dim iGroupeOptionEnCoursOuIlFaut As Integer
        Dim iNoEnChaineDuGroupeBox As Integer

        For Each GroupBox In Me.Controls
            If GroupBox.Name Like "GroupBox*" Then
                ' Group number from the name, e.g. 2 from "GroupBox2", used to pick matching
                ' buttons and rows.
                iNoEnChaineDuGroupeBox = Val(Mid(GroupBox.Name, 9, 2))
                'Trouver la position du groupeoption en question dans la feuille
                For iOnGroupeOptions = 0 To NB_GroupeOptions - 1
                    ' A GroupBox whose name is absent from sListeGroupeOptions keeps its designer
                    ' title.
                    If sListeGroupeOptions(iOnGroupeOptions, 2) = GroupBox.Name Then
                        'Mise en place du titre au-dessus du groupe d'option
                        GroupBox.Text = sListeGroupeOptions(iOnGroupeOptions, 0)
                        iGroupeOptionEnCoursOuIlFaut = iOnGroupeOptions
                        Exit For
                    End If
                Next
                'Mise en place des labels pour chaque RadioButtons de ce groupbox
                For Each Ctrl In GroupBox.Controls
                    If Ctrl.Name Like "RadioButton" & iNoEnChaineDuGroupeBox.ToString & "_*" Then
                        For iOnRadButt = 0 To NB_TotalRadioButtonsFeuille - 1
                            ' A caption is applied only when both the suffix and the stored group
                            ' number match, so groups with overlapping suffixes do not take each
                            ' other's captions.
                            If Ctrl.Name = "RadioButton" & iNoEnChaineDuGroupeBox.ToString & "_" & sListeRadioButtons(iOnRadButt, 1) And _
                             sListeRadioButtons(iOnRadButt, 0) = iNoEnChaineDuGroupeBox Then Ctrl.Text = sListeRadioButtons(iOnRadButt, 2)
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds and runs the INSERT from the current control values, then reads back the new key into
    ''' NouvNoSeq.
    ''' </summary>
    Function RetQueryINSERTINTO()
        'Prépare le début de la ligne de commande INSERT INTO :
        Dim iOnChamp As Integer
        Dim sSQLValeurs As String = ""

        ' Control values must be turned into SQL literals before the VALUES list is assembled.
        RemplirTabl_sValEnCoursChampsEditable()

        'Champs
        Dim sSQLChamps As String

        sSQLChamps = ""
        For iOnChamp = 0 To NB_ChampsEditable - 1
            ' Fields typed image are left out of the values; their column names come from
            ' RetListeChamps.
            If sTypeChampsEditable(iOnChamp) <> "image" Then
                ' Every value but the last gets a trailing ", " separator.
                If iOnChamp < NB_ChampsEditable - 1 Then
                    sSQLChamps = sSQLChamps & sValEnCoursChampsEditable(iOnChamp) & ", "
                ElseIf iOnChamp = NB_ChampsEditable - 1 Then
                    sSQLChamps = sSQLChamps & sValEnCoursChampsEditable(iOnChamp)
                End If
            End If
        Next

        ' When the last field was skipped, the list ends in ", "; the second-to-last character is
        ' then a comma and both are trimmed off.
        If Mid(sSQLChamps, Len(sSQLChamps) - 1, 1) = "," Then sSQLChamps = Mid(sSQLChamps, 1, Len(sSQLChamps) - 2) & " "

        'Valeurs du Champs spéciaux s'il y a.
        Dim sSQLChampsSpeciaux As String = ""

        If Mid(sSQLChamps, Len(sSQLChamps) - 1, 1) = "," Then sSQLChamps = Mid(sSQLChamps, 1, Len(sSQLChamps) - 2) & " "

        'Valeurs des Champs spéciaux s'il y a.
        Dim sSQLChampsValSpec As String = ""
        'Ajout des 2 commandes ensemble.
        RetQueryINSERTINTO = "INSERT INTO " & _
         sTable & " (" & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & sSQLChampsSpeciaux & ") VALUES(" & sSQLChamps & sSQLChampsValSpec & ")"
        ' Runs the statement right away; the function's return value also holds the SQL text.
        ExecuteQuery(RetQueryINSERTINTO)

        ' The new row's key is taken as the highest quNoSeq in the table once the insert has run.
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)
        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)
        FBReader.Close()

    End Function

    ''' <summary>
    ''' Converts each field's control into an SQL literal in sValEnCoursChampsEditable, chosen by
    ''' control kind and data type.
    ''' </summary>
    Sub RemplirTabl_sValEnCoursChampsEditable()

        'Textes
        Dim iValEtat As Integer
        For iOnChamp = 0 To NB_ChampsEditable - 1
            If sTypeControleChampsEditable(iOnChamp) = "case_texte" Then
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & iOnChamp.ToString Then
                        If sTypeChampsEditable(iOnChamp) = "texte" Then
                            ' Text is wrapped in single quotes after passing through CheckApos,
                            ' e.g. Nuit becomes 'Nuit'.
                            sValEnCoursChampsEditable(iOnChamp) = "'" & CheckApos(Txt.Text) & "'"
                        ElseIf sTypeChampsEditable(iOnChamp) Like "argent*" Then
                            sValEnCoursChampsEditable(iOnChamp) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(iOnChamp) Like "nombre*" Then
                            ' Number fields go through the same FormatValMoneyDBase routine as
                            ' money fields.
                            sValEnCoursChampsEditable(iOnChamp) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(iOnChamp) Like "chemin_image" Then
                            sValEnCoursChampsEditable(iOnChamp) = "'" & CheckApos(Txt.Text) & "'"
                        End If
                    End If
                Next
            End If
            If sTypeControleChampsEditable(iOnChamp) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & iOnChamp.ToString Then
                        Select Case sTypeChampsEditable(iOnChamp)
                            Case "heure"
                                ' Times are saved as quoted 24-hour hours and minutes: 10:30 PM
                                ' becomes '22:30'.
                                sValEnCoursChampsEditable(iOnChamp) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(iOnChamp) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(iOnChamp) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select
                    End If
                Next
            End If
            If sTypeControleChampsEditable(iOnChamp) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & iOnChamp.ToString Then
                        ' Checkbox state is stored as 1 or 0, mirroring the read in
                        ' LoadDataFeuille.
                        If Chk.Checked = True Then sValEnCoursChampsEditable(iOnChamp) = "1" Else sValEnCoursChampsEditable(iOnChamp) = "0"
                    End If
                Next
            End If
            If sTypeControleChampsEditable(iOnChamp) Like "boutons_radio*" Then
                ' Unlike LoadDataFeuille, iValEtat holds the field index here, used to store the
                ' chosen suffix.
                iValEtat = iOnChamp
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & iOnChamp.ToString Then 'on garde le même nom de groupe de Radio Buttons entre la structure interne ici et le nom de l'objet visible.
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & iOnChamp.ToString & "_*" Then
                                ' Position 14 follows "RadioButtonN_" for a one-digit group:
                                ' RadioButton2_5 gives 5. For a two-digit group, position 14 is
                                ' the underscore and Val gives 0, so the suffix is read from 15.
                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                                    sValEnCoursChampsEditable(iValEtat) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                Else
                                    sValEnCoursChampsEditable(iValEtat) = Val(Mid(RadButt.Name, 15, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            If sTypeControleChampsEditable(iOnChamp) = "boite_image" Then
                ' Image fields store their own column name rather than a value; the INSERT and
                ' UPDATE builders skip them.
                If sTypeChampsEditable(iOnChamp) = "image" Then sValEnCoursChampsEditable(iOnChamp) = sChampsEditable(iOnChamp)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds "col = value" pairs for every non-image field and updates the row whose key is
    ''' gNoSeqEnCours, e.g. SET quNom = 'Jour', quHreCoupure = '07:00', quJrCoupure = 2, ... WHERE
    ''' quNoSeq = 12.
    ''' </summary>
    Function RetQueryUPDATE()
        'Prépare le début de la ligne de commande UPDATE :
        RemplirTabl_sValEnCoursChampsEditable()

        'Champs
        Dim iOnChamp As Integer
        Dim sSQLChamps As String
        sSQLChamps = ""
        For iOnChamp = 0 To NB_ChampsEditable - 1
            If sTypeChampsEditable(iOnChamp) <> "image" Then
                If iOnChamp < NB_ChampsEditable - 1 Then
                    sSQLChamps = sSQLChamps & sChampsEditable(iOnChamp) & " = " & sValEnCoursChampsEditable(iOnChamp) & ", "
                Else
                    sSQLChamps = sSQLChamps & sChampsEditable(iOnChamp) & " = " & sValEnCoursChampsEditable(iOnChamp)
                End If
            End If
        Next

        ' Same trailing-separator trim as in the INSERT builder, for the case where the last field
        ' is an image.
        If Mid(sSQLChamps, Len(sSQLChamps) - 1, 1) = "," Then sSQLChamps = Mid(sSQLChamps, 1, Len(sSQLChamps) - 2) & " "

        'Ajout des 2 commandes ensemble.
        RetQueryUPDATE = "UPDATE " & sTable & " SET " & sSQLChamps & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString
        ExecuteQuery(RetQueryUPDATE)
    End Function
	
    Sub btnEnregistrer_Click(sender As Object, e As EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub
	
    ''' <summary>
    ''' Saves by mode, then closes; for any mode other than 1 or 2 nothing is saved and the form
    ''' stays open.
    ''' </summary>
    Sub Enregistrer()
        If gActionEnCours = 2 Then
            RetQueryINSERTINTO()
            ' When the form was opened from the employee form, the new key goes into
            ' gNoQuartSelEnCours for that form; otherwise the shift grid is refreshed with the new
            ' key.
            If bProvFrm_EmployesAjoutModif Then
                gNoQuartSelEnCours = NouvNoSeq
            Else
                Frm_Quarts.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
            End If
            Me.Close()
        ElseIf gActionEnCours = 1 Then
            RetQueryUPDATE()
            ' After an update the grid is refreshed with 0 as the key argument.
            Frm_Quarts.RefreshGrid(True, True, False, False, 0, 0)
            Me.Close()
        End If

    End Sub

    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        ' Enter in the name box or the time picker saves at once, same as clicking Enregistrer.
        If e.KeyChar = ChrW(Keys.Enter) Then Enregistrer()
    End Sub

    Private Sub DateTimePicker1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateTimePicker1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Enregistrer()
    End Sub

    Private Sub Txt_Feuille0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        ' Reformats the name box by field 0's data type ("texte") once its content has been
        ' validated.
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))
    End Sub

    Private Sub Txt_Feuille0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.TextChanged

    End Sub

    ''' <summary>
    ''' Called on language change: first resets designer texts, then, if Load has already built the
    ''' arrays, re-applies localized titles and captions.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(20, "Frm_GabaritAjoutModif")
        Me.btnAnnuler.Text = ml_string(22, "Annuler")
        Me.btnEnregistrer.Text = ml_string(23, "Enregistrer")
        Me.GroupBox2.Text = ml_string(37, "GroupBox1")
        Me.LblAff_Feuille0.Text = ml_string(31, "Label2")
        Me.LblAff_Feuille1.Text = ml_string(31, "Label2")
        Me.OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")
        Me.RadioButton2_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton2_2.Text = ml_string(39, "RadioButton2")
        Me.RadioButton2_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton2_4.Text = ml_string(40, "RadioButton1")
        Me.RadioButton2_5.Text = ml_string(39, "RadioButton2")
        Me.RadioButton2_6.Text = ml_string(38, "RadioButton3")
        Me.RadioButton2_7.Text = ml_string(38, "RadioButton3")
        ' sListeRadioButtons is still Nothing before Load has run, and the array updates below
        ' would fail without it.
        If sListeRadioButtons Is Nothing Then Exit Sub
        Me.Text = ml_string(250, "Ajout/modification de quart de travail")
        sTitreChampsEditable(0) = ml_string(144, "Nom :")
        sTitreChampsEditable(1) = ml_string(251, "Heure de début du quart :")
        sListeGroupeOptions(0, 0) = ml_string(252, "Jour de début du quart")
        sListeRadioButtons(0, 2) = ml_string(259, "Dimanche")
        sListeRadioButtons(1, 2) = ml_string(253, "Lundi")
        sListeRadioButtons(2, 2) = ml_string(254, "Mardi")
        sListeRadioButtons(3, 2) = ml_string(255, "Mercredi")
        sListeRadioButtons(4, 2) = ml_string(256, "Jeudi")
        sListeRadioButtons(5, 2) = ml_string(257, "Vendredi")
        sListeRadioButtons(6, 2) = ml_string(258, "Samedi")
        ' Must come last so captions rebuilt from the arrays overwrite the designer placeholder
        ' texts set above.
        FillLblAff_Feuille()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The form subscribes to language changes for its whole lifetime; the Disposed handler
        ' below removes it.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_QuartsAjoutModif_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Unsubscribing stops the language event from calling ml_UpdateControls on a disposed
        ' form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
	
	
End Class
