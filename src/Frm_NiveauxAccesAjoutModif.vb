' A Windows Forms dialog that adds or edits one row of the NIVEAUXACCES table: a description, a
' note and nineteen permission levels, each picked from a group of radio buttons. Load fills
' parallel arrays indexed by field number, and that number is also the suffix of each control's
' name (Txt_Feuille0, GroupBox5, RadioButton5_2), which is how every method pairs a column with
' its control. In edit mode (gActionEnCours = 1) LoadDataFeuille copies the current row into the
' controls; in add mode (2) it applies the default values. Saving turns the control states into
' SQL literals through RemplirTabl_sValEnCoursChampsEditable, runs an INSERT or an UPDATE,
' refreshes the list form and closes. A language-change event relabels the controls.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Text
Imports System.Environment

Public Class Frm_NiveauxAccesAjoutModif

    Dim FeuilleAppelante As Frm_NiveauxAcces = New Frm_NiveauxAcces
    ''' <summary>
    ''' Key of the row just inserted, read back by RetQueryINSERTINTO as the highest naNoSeq and
    ''' passed to RefreshGrid so the list can move to the new row.
    ''' </summary>
    Dim NouvNoSeq As Integer = 0

    ''' <summary>
    ''' Field count of the form. Most loops below use the literal 20 as the last index rather than
    ''' this constant, so they assume it stays 21.
    ''' </summary>
    Public Const NB_ChampsEditable As Integer = 21 'Champ ID21
    ''' <summary>
    ''' Parallel arrays: index i in each describes the same column, from its name and caption to its
    ''' data type, control kind, current SQL literal and add-mode default.
    ''' </summary>
    Public sChampsEditable(), sTitreChampsEditable(), sTypeChampsEditable(), sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable(), sValAjoutParDefautChampsEditable() As String

    ''' <summary>
    ''' With this at 0, the ReDim calls in Load give the special-field arrays no elements, and
    ''' RetQueryINSERTINTO adds no extra column names for them.
    ''' </summary>
    Public Const NB_ChampsSpeciaux As Integer = 0
    Public sNomChampsSpeciaux(), sValChampsSpeciaux(), sTypeChampsSpeciaux() As String
    ''' <summary>
    ''' At 0 the combo box set-up in Load is skipped. Each row of the two 2-D arrays holds a table
    ''' or column list in column 0 and, in column 1, the field index it feeds, as text.
    ''' </summary>
    Public NB_ComboBox As Integer = 0
    Public sTableComboBox(,), sChampsComboBox(,) As String

    ''' <summary>
    ''' One group per field whose type starts with "option", which are fields 2 to 20. The loops
    ''' over groups use the literal 18 as their last index.
    ''' </summary>
    Public Const NB_GroupeOptions As Integer = 19
    ''' <summary>
    ''' Sum of the option counts of all groups, computed in Load. It sizes sListeRadioButtons and
    ''' bounds the search in FillLblRadButt.
    ''' </summary>
    Dim NB_TotalRadioButtonsFeuille As Integer

    ''' <summary>
    ''' One row per radio button. Column 0 is the group's field number, column 1 the option number
    ''' from 1 up, column 2 the caption.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    ''' <summary>
    ''' One row per option group. Column 0 is the caption, column 1 the number of options, column 2
    ''' the name of the GroupBox that holds them.
    ''' </summary>
    Public sListeGroupeOptions(,) As String

    ''' <summary>
    ''' Target table and key column for every query the form builds. The key is left out of
    ''' sChampsEditable, so it is never written by INSERT or UPDATE.
    ''' </summary>
    Public sTable As String = "NIVEAUXACCES"
    Public sChampsRef As String = "naNoSeq"


    ''' <summary>
    ''' A single reader shared by the combo fill, the row load and the read-back after INSERT, each
    ''' of which refills it through LectureFBReader.
    ''' </summary>
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    ''' <summary>
    ''' Lists of the form's controls, grouped by type and rebuilt by FillListeControles. The other
    ''' methods search these lists by name instead of walking the control tree again.
    ''' </summary>
    Private CasesTexte As New System.Collections.Generic.List(Of System.Windows.Forms.TextBox)
    Private CasesACocher As New System.Collections.Generic.List(Of System.Windows.Forms.CheckBox)
    Private BoitesImage As New System.Collections.Generic.List(Of System.Windows.Forms.PictureBox)
    Private DateTimePicks As New System.Collections.Generic.List(Of System.Windows.Forms.DateTimePicker)
    Private BoutonsRadio As New System.Collections.Generic.List(Of System.Windows.Forms.RadioButton)
    Private GroupBoxes As New System.Collections.Generic.List(Of System.Windows.Forms.GroupBox)
    Private ComboBoxes As New System.Collections.Generic.List(Of System.Windows.Forms.ComboBox)

    ''' <summary>
    ''' Loop variables shared across methods. Each For Each below reassigns one of them, so none
    ''' holds a value that lasts between calls.
    ''' </summary>
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

    ''' <summary>
    ''' Activation can happen more than once, so the focus and text selection are set again each
    ''' time the dialog becomes active.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SetFocusControle()
    End Sub

    ''' <summary>
    ''' Shared by both text boxes. The field being typed into is tinted, and the Leave handler below
    ''' turns it back to white.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille1.Enter
        sender.backcolor = System.Drawing.Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille1.Leave
        sender.backcolor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' The order of steps matters. The arrays must be sized and filled before the labels and data
    ''' can use them, and the combo boxes must be filled before LoadDataFeuille can select a stored
    ''' value in them.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i, j, k, WNB_Options As Integer
        Dim sNomTempo As String
        sNomTempo = ""



        ' Upper bound NB_ChampsEditable - 1 gives indices 0 to 20, one slot per editable column.
        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1) 'Attention au iCode relatif
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1) 'Val à Afficher
        ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1) 'Valeurs d'affichage des controles lors d'ajout avec bouton "Ajouter"

        ' ReDim with an upper bound of -1 creates arrays with no elements, which keeps later
        ' passes over the special fields empty.
        ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)


        ReDim sTableComboBox(0 To NB_ComboBox - 1, 0 To 1)
        ReDim sChampsComboBox(0 To NB_ComboBox - 1, 0 To 1)

        ' The first pass fills ComboBoxes so the combo set-up below can find controls by name. It
        ' runs again near the end of Load.
        FillListeControles()

        Me.Text = ml_string(237, "Ajout/modification de niveau d'accès")

        ' The limits probably match the column sizes. Text longer than this cannot be typed, so
        ' the INSERT or UPDATE never receives it.
        Txt_Feuille0.MaxLength = 250
        Txt_Feuille1.MaxLength = 500

        ' Column names in table order. Index i here is the suffix of the matching control name,
        ' and LoadDataFeuille reads reader column i for field i, so the query built from this
        ' array must keep the same order.
        sChampsEditable(0) = "naDescription"
        sChampsEditable(1) = "naNote"
        sChampsEditable(2) = "naEmployes"
        sChampsEditable(3) = "naFeuillesTemps"
        sChampsEditable(4) = "naPostes"
        sChampsEditable(5) = "naDepartements"
        sChampsEditable(6) = "naQuarts"
        sChampsEditable(7) = "naTypeProjets"
        sChampsEditable(8) = "naProjets"
        sChampsEditable(9) = "naArchiveProjets"
        sChampsEditable(10) = "naClients"
        sChampsEditable(11) = "naCouts"
        sChampsEditable(12) = "naNiveauxAcces"
        sChampsEditable(13) = "naGestionUsagers"
        sChampsEditable(14) = "naRapports"
        sChampsEditable(15) = "naGeneralSettings"
        sChampsEditable(16) = "naPersonalize"
        sChampsEditable(17) = "naSecurityOptions"
        sChampsEditable(18) = "naAvertissements"
        sChampsEditable(19) = "naMessagerie"
        sChampsEditable(20) = "naFacturation"


        'Titre des champs affichés sur chaque Gabarit à remplir
        sTitreChampsEditable(0) = ml_string(181, "Description :")
        ' Titles from index 2 up are empty because those fields show their captions on GroupBox
        ' and radio button texts, filled from sListeGroupeOptions and sListeRadioButtons.
        sTitreChampsEditable(1) = ml_string(157, "Note :")
        sTitreChampsEditable(2) = ""
        sTitreChampsEditable(3) = ""
        sTitreChampsEditable(4) = ""
        sTitreChampsEditable(5) = ""
        sTitreChampsEditable(6) = ""
        sTitreChampsEditable(7) = ""
        sTitreChampsEditable(8) = ""
        sTitreChampsEditable(9) = ""
        sTitreChampsEditable(10) = ""
        sTitreChampsEditable(11) = ""
        sTitreChampsEditable(12) = ""
        sTitreChampsEditable(13) = ""
        sTitreChampsEditable(14) = ""
        sTitreChampsEditable(15) = ""
        sTitreChampsEditable(16) = ""
        sTitreChampsEditable(17) = ""
        sTitreChampsEditable(18) = ""
        sTitreChampsEditable(19) = ""
        sTitreChampsEditable(20) = ""

        'Valeurs par defaut
        sValAjoutParDefautChampsEditable(0) = "" 'Description
        ' Used only in add mode. A text default goes straight into the text box. For radio fields,
        ' LoadDataFeuille checks the button whose name ends in "_" plus this value.
        sValAjoutParDefautChampsEditable(1) = "" 'Note
        sValAjoutParDefautChampsEditable(2) = "0" 'Employés
        sValAjoutParDefautChampsEditable(3) = "0" 'Feuilles de temps
        sValAjoutParDefautChampsEditable(4) = "0" 'Postes de travail
        sValAjoutParDefautChampsEditable(5) = "0" ' Départements
        sValAjoutParDefautChampsEditable(6) = "0" 'Quarts de travail
        sValAjoutParDefautChampsEditable(7) = "0" 'Catégories de projets
        sValAjoutParDefautChampsEditable(8) = "0" 'Projets
        sValAjoutParDefautChampsEditable(9) = "0" 'Archives de projets
        sValAjoutParDefautChampsEditable(10) = "0" 'Clients
        sValAjoutParDefautChampsEditable(11) = "0" 'Coûts
        sValAjoutParDefautChampsEditable(12) = "0" 'Niveaux d'accès
        sValAjoutParDefautChampsEditable(13) = "0" 'Gestion des usagers
        sValAjoutParDefautChampsEditable(14) = "0" 'Rapports
        sValAjoutParDefautChampsEditable(15) = "0" 'Paramètres globaux
        sValAjoutParDefautChampsEditable(16) = "0" 'Personnaliser
        sValAjoutParDefautChampsEditable(17) = "0" 'Options de sécurité
        sValAjoutParDefautChampsEditable(18) = "0" 'Avertissements
        sValAjoutParDefautChampsEditable(19) = "0" 'Messagerie
        sValAjoutParDefautChampsEditable(20) = "0" 'facturation

        'Type des champs Editable
        sTypeChampsEditable(0) = "texte"
        ' The digit after "option" is the number of radio buttons in the group. Load reads it with
        ' Mid from position 7, so "option4" on field 3 gives four buttons.
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "option3"
        sTypeChampsEditable(3) = "option4"
        sTypeChampsEditable(4) = "option3"
        sTypeChampsEditable(5) = "option3"
        sTypeChampsEditable(6) = "option3"
        sTypeChampsEditable(7) = "option3"
        sTypeChampsEditable(8) = "option3"
        sTypeChampsEditable(9) = "option3"
        sTypeChampsEditable(10) = "option3"
        sTypeChampsEditable(11) = "option3"
        sTypeChampsEditable(12) = "option3"
        sTypeChampsEditable(13) = "option3"
        sTypeChampsEditable(14) = "option3"
        sTypeChampsEditable(15) = "option3"
        sTypeChampsEditable(16) = "option3"
        sTypeChampsEditable(17) = "option3"
        sTypeChampsEditable(18) = "option3"
        sTypeChampsEditable(19) = "option3"
        sTypeChampsEditable(20) = "option3"

        ' The control kind decides which control list is searched when loading and saving. Field 3
        ' uses a four-button group; every other radio field has three buttons.
        sTypeControleChampsEditable(0) = "case_texte"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "boutons_radio3"
        sTypeControleChampsEditable(3) = "boutons_radio4"
        sTypeControleChampsEditable(4) = "boutons_radio3"
        sTypeControleChampsEditable(5) = "boutons_radio3"
        sTypeControleChampsEditable(6) = "boutons_radio3"
        sTypeControleChampsEditable(7) = "boutons_radio3"
        sTypeControleChampsEditable(8) = "boutons_radio3"
        sTypeControleChampsEditable(9) = "boutons_radio3"
        sTypeControleChampsEditable(10) = "boutons_radio3"
        sTypeControleChampsEditable(11) = "boutons_radio3"
        sTypeControleChampsEditable(12) = "boutons_radio3"
        sTypeControleChampsEditable(13) = "boutons_radio3"
        sTypeControleChampsEditable(14) = "boutons_radio3"
        sTypeControleChampsEditable(15) = "boutons_radio3"
        sTypeControleChampsEditable(16) = "boutons_radio3"
        sTypeControleChampsEditable(17) = "boutons_radio3"
        sTypeControleChampsEditable(18) = "boutons_radio3"
        sTypeControleChampsEditable(19) = "boutons_radio3"
        sTypeControleChampsEditable(20) = "boutons_radio3"

        'Remplissage des ComboBoxes avec leurs listes de valeurs respectives
        If NB_ComboBox > 0 Then

            ' Column 1 must equal the field index of a ComboBox control. The query selects the
            ' description first and the key second, so GetString(0) becomes the shown text and
            ' GetValue(1) the stored value.
            sTableComboBox(0, 0) = "POSTES"
            sTableComboBox(0, 1) = "29"
            sTableComboBox(1, 0) = "DEPARTEMENTS"
            sTableComboBox(1, 1) = "30"
            sTableComboBox(2, 0) = "QUARTS"
            sTableComboBox(2, 1) = "31"


            sChampsComboBox(0, 0) = "poDescription, poNoSeq"
            sChampsComboBox(0, 1) = "29"
            sChampsComboBox(1, 0) = "deDescription, deNoSeq"
            sChampsComboBox(1, 1) = "30"
            sChampsComboBox(2, 0) = "quNom, quNoSeq"
            sChampsComboBox(2, 1) = "31"

            ' Only fields whose control kind is "combobox" are filled. None is set that way now,
            ' so nothing would run here even if NB_ComboBox were raised.
            For i = 0 To 20
                If sTypeControleChampsEditable(i) = "combobox" Then

                    For Each ComboBox In Me.ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then

                            ComboBox.Items.Clear()

                            For k = 0 To NB_ComboBox - 1
                                If sChampsComboBox(k, 1) = i Then
                                    sNomTempo = "SELECT " & sChampsComboBox(k, 0) & " FROM " & sTableComboBox(k, 0)
                                End If
                            Next
                            ' If no row in sChampsComboBox names this field, sNomTempo still holds
                            ' the query from the previous combo box, or an empty string for the
                            ' first one.
                            LectureFBReader(FBReader, sNomTempo, Nothing)

                            Do While FBReader.Read
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            Loop
                            ' Selecting the first item ensures SelectedItem is never Nothing when
                            ' RemplirTabl_sValEnCoursChampsEditable reads it, as long as the table
                            ' returned rows.
                            If ComboBox.Items.Count > 0 Then
                                ComboBox.SelectedIndex = 0
                            End If

                        End If
                    Next
                End If
            Next
        End If 'NB_ComboBox > 0

        'Remplissage tableau des types de checkbox et des leurs titres de Label


        ReDim sListeGroupeOptions(NB_GroupeOptions - 1, 2)

        ' Row j gets the option count and group name of the j-th option field, so row j maps to
        ' field j + 2. For example, field 3 with "option4" fills row 1 with 4 and "GroupBox3".
        j = 0
        For i = 0 To 20
            If sTypeChampsEditable(i) Like "option*" Then
                sListeGroupeOptions(j, 1) = Val(Mid(sTypeChampsEditable(i), 7, 2))
                sListeGroupeOptions(j, 2) = "GroupBox" & i.ToString
                j = j + 1
            End If
        Next
        ' Captions are assigned by row, so their order must follow the field order 2 to 20 that
        ' the loop above used.
        sListeGroupeOptions(0, 0) = ml_string(218, "Gestion des employés :")
        sListeGroupeOptions(1, 0) = ml_string(219, "Accès aux feuilles de temps :")
        sListeGroupeOptions(2, 0) = ml_string(220, "Gestion des postes de travail :")
        sListeGroupeOptions(3, 0) = ml_string(221, "Gestion des départements :")
        sListeGroupeOptions(4, 0) = ml_string(222, "Gestion des quarts :")
        sListeGroupeOptions(5, 0) = ml_string(223, "Gestion des catégories de projets :")
        sListeGroupeOptions(6, 0) = ml_string(224, "Gestion des projets :")
        sListeGroupeOptions(7, 0) = ml_string(225, "Gestion des archives de projets :")
        sListeGroupeOptions(8, 0) = ml_string(226, "Gestion des clients :")
        sListeGroupeOptions(9, 0) = ml_string(227, "Accès aux coûts :")
        sListeGroupeOptions(10, 0) = ml_string(228, "Gestion des niveaux d'accès :")
        sListeGroupeOptions(11, 0) = ml_string(229, "Gestion des usagers :")
        sListeGroupeOptions(12, 0) = ml_string(230, "Accès aux rapports :")
        sListeGroupeOptions(13, 0) = ml_string(670, "Paramètres globaux :")
        sListeGroupeOptions(14, 0) = ml_string(671, "Personnaliser :")
        sListeGroupeOptions(15, 0) = ml_string(672, "Options de sécurité :")
        sListeGroupeOptions(16, 0) = ml_string(843, "Gestion des avertissements :")
        sListeGroupeOptions(17, 0) = ml_string(844, "Gestion des messages :")
        sListeGroupeOptions(18, 0) = ml_string(1260, "Facturation :")

        'Remplissage tableau des types de Radiobutton
        NB_TotalRadioButtonsFeuille = 0
        ' With eighteen 3-option groups and one 4-option group, the total is 18 × 3 + 4 = 58
        ' buttons.
        For j = 0 To 18 'Car 19 groupes de radiobuttons
            NB_TotalRadioButtonsFeuille = NB_TotalRadioButtonsFeuille + sListeGroupeOptions(j, 1)
        Next j

        ' Rows 0 to 57, one per radio button.
        ReDim sListeRadioButtons(NB_TotalRadioButtonsFeuille - 1, 2)

        k = 0

        ' Rows are filled group by group. The group number comes from Mid(name, 9, 2) after
        ' "GroupBox": "GroupBox3" gives 3 and "GroupBox12" gives 12. So rows 3 to 6 become (3,1)
        ' to (3,4).
        For j = 0 To 18 'Car 19 groupes de radiobuttons
            WNB_Options = sListeGroupeOptions(j, 1)
            For i = 0 To WNB_Options - 1
                sListeRadioButtons(k, 0) = Val(Mid(sListeGroupeOptions(j, 2), 9, 2))
                sListeRadioButtons(k, 1) = i + 1
                k = k + 1
            Next i
        Next j

        ' Rows 0 to 2 belong to field 2 and rows 3 to 6 to the four-option field 3. From row 7 on,
        ' every three rows repeat the refused, read-only and full-control captions for the next
        ' field.
        sListeRadioButtons(0, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(1, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(2, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(3, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(4, 2) = ml_string(238, "Accès necessitant la saisie du NIP")
        sListeRadioButtons(5, 2) = ml_string(239, "Accès à toutes les feuilles en lecture seule (le NIP ne sera pas demandé)")
        sListeRadioButtons(6, 2) = ml_string(240, "Accès à toutes les feuilles avec contrôle total (le NIP ne sera pas demandé)")
        sListeRadioButtons(7, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(8, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(9, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(10, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(11, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(12, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(13, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(14, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(15, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(16, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(17, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(18, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(19, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(20, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(21, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(22, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(23, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(24, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(25, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(26, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(27, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(28, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(29, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(30, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(31, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(32, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(33, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(34, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(35, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(36, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(37, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(38, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(39, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(40, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(41, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(42, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(43, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(44, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(45, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(46, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(47, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(48, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(49, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(50, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(51, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(52, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(53, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(54, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(55, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(56, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(57, 2) = ml_string(233, "Contrôle total")

        ' The lists are rebuilt before labelling. Because FillListeControles clears them first,
        ' calling it a second time does not duplicate entries.
        FillListeControles()
        FillLblAff_Feuille()
        LoadDataFeuille()

    End Sub


    ''' <summary>
    ''' In edit mode the focus goes to the control of the column named in gChampsAModifier. A text
    ''' box also gets its whole text selected. In add mode the description box always gets the
    ''' focus.
    ''' </summary>
    Public Sub SetFocusControle()

        Dim i As Integer

        If gActionEnCours = 1 Then 'Car focus ne fonctionne que pour un Textbox déjà existant

            Dim bObtientLeFocus As Boolean = False 'On initialise à Faux par défaut

            ' When gChampsAModifier matches no column, no control is focused in edit mode.
            For i = 0 To 20

                If sChampsEditable(i) = gChampsAModifier Then

                    bObtientLeFocus = True
                Else
                    bObtientLeFocus = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In Me.CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If bObtientLeFocus = True Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In Me.DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If bObtientLeFocus = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next i


        ElseIf gActionEnCours = 2 Then
            Txt_Feuille0.Focus()

        End If

    End Sub


    ''' <summary>
    ''' Collects controls whose names start with a known prefix and whose type matches. It looks at
    ''' the form itself and at pages one level down inside a TabControl, and takes only radio
    ''' buttons that sit directly inside a collected GroupBox.
    ''' </summary>
    Public Sub FillListeControles()

        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        ' A control is added only if both its type and its name prefix match, so a text box not
        ' named Txt_Feuille... is ignored by every loading and saving loop.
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

        'Remplir liste des controles lorsqu'ils sont dans le tabcontrol
        Dim CtlTab, Ctl2, Ctl3 As Control
        For Each CtlTab In Me.Controls
            If CtlTab.Name Like "TabControl*" Then
                For Each Ctl2 In CtlTab.Controls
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

        'remplissage de la liste des Radiobuttons
        For Each GroupBox In Me.GroupBoxes
            For Each Ctl In GroupBox.Controls

                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If

            Next
        Next

    End Sub




    ''' <summary>
    ''' Edit mode reads the row whose key is Frm_NiveauxAcces.NoSeqEnCours and sets each control
    ''' from reader column i. Add mode puts add-mode defaults into the controls instead.
    ''' </summary>
    Public Sub LoadDataFeuille()

        Dim sChainReqEnCours As String = ""
        Dim i, k, WNoSeq As Integer
        Dim bObtientLeFocus As Boolean

        If gActionEnCours = 1 Then

            sChainReqEnCours = RetQuerySelonNoSeq(Frm_NiveauxAcces.NoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef)
            LectureFBReader(FBReader, sChainReqEnCours, Nothing)

            ' Only the first row is used. The controls are then filled field by field from that
            ' row's columns.
            FBReader.Read()

            For i = 0 To 20

                If sChampsEditable(i) = gChampsAModifier Then

                    bObtientLeFocus = True
                Else
                    bObtientLeFocus = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In Me.CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)

                            If bObtientLeFocus = True Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For

                        End If
                    Next
                End If
                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In Me.DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            ' FormatChampsDBase returns "NULL" for an empty date. The picker then
                            ' shows the current time but is unchecked, and saving turns an
                            ' unchecked picker back into NULL.
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Value = System.DateTime.Now.ToString
                                DateTimePick.Checked = False
                            Else
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If

                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' Removing ":ss" from the locale time pattern shows hours and
                                    ' minutes only. For example, "HH:mm:ss" becomes "HH:mm".
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "") 'Changement au format 24 h 'HH:mm"
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select

                            If bObtientLeFocus = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                    For Each Chk In Me.CasesACocher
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
                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                    ' The stored number picks the button by name. For example, the value 2 in
                    ' field 5 checks RadioButton5_2. A value with no such button leaves the group
                    ' as it was.
                    WNoSeq = FBReader.GetValue(i)
                    For Each GroupBox In Me.GroupBoxes
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            For Each RadButt In Me.BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & WNoSeq.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next

                End If
                If sTypeControleChampsEditable(i) = "boite_image" Then
                    For Each PicBox In Me.BoitesImage
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            ' Any failure while loading the image file, such as a missing path,
                            ' leaves the box empty instead of stopping the load.
                            Try 'Si l'image n'est pas accessible, on met une image nulle dans le PictureBox
                                PicBox.Image = System.Drawing.Image.FromFile(FBReader.GetString(i))
                            Catch 'Si l'image n'est pas accessible, on met une image nulle dans le PictureBox
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In Me.ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            ' The item whose Value equals the stored key is selected. If several
                            ' items match, the last one stays selected.
                            For k = 0 To ComboBox.Items.Count - 1
                                If FBReader.GetValue(i) = CType(ComboBox.Items(k), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = k
                                End If
                            Next
                        End If
                    Next
                End If

            Next i


        ElseIf gActionEnCours = 2 Then

            For i = 0 To 20
                For Each Txt In Me.CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)

                    End If
                Next
                For Each DateTimePick In Me.DateTimePicks
                    ' Pickers whose name contains "_Time" are excluded, so only the date picker
                    ' itself is formatted. Mid from position 15 reads the digits after
                    ' "DateTimePicker": "DateTimePicker12" gives field 12.
                    If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then 'On exclue les controle a heure qui sont des enfants de controle a date 

                        Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))

                            Case "date"
                                DateTimePick.Format = DateTimePickerFormat.Short
                            Case "heure"
                                DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "") 'Changement au format 24 h 'HH:mm"
                                DateTimePick.Format = DateTimePickerFormat.Custom
                            Case "heure:ss"
                                DateTimePick.Format = DateTimePickerFormat.Time
                        End Select

                    End If

                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        ' The string "NULL" as a default means no date. The picker gets a check
                        ' box and starts unchecked.
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = sValAjoutParDefautChampsEditable(i)
                        End If
                    End If
                Next
                For Each Chk In Me.CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If
                    End If
                Next
                For Each PicBox In Me.BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then

                        PicBox.Image = Nothing

                    End If
                Next
                For Each GroupBox In Me.GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        ' Mid from position 9 reads the group number after "GroupBox". It then
                        ' selects RadioButton{n}_{default}, so a default of "2" on GroupBox7
                        ' checks RadioButton7_2.
                        WNoSeq = Val(Mid(GroupBox.Name, 9, 2))
                        For Each RadButt In Me.BoutonsRadio
                            If RadButt.Name = "RadioButton" & WNoSeq.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                                RadButt.Checked = True
                            End If
                        Next 'RadButt
                    End If
                Next 'GroupBox

            Next i

        End If

    End Sub


    ''' <summary>
    ''' Writes the titles from sTitreChampsEditable into labels and check boxes named with a field
    ''' index. It looks on the form and on tab pages, then hands radio captions to FillLblRadButt.
    ''' </summary>
    Public Sub FillLblAff_Feuille()

        Dim Ctl As Control
        Dim Ctl2, Ctl3 As Control
        Dim i As Integer

        For Each Ctl In Me.Controls
            If Ctl.Name Like "TabControl*" Then
                For Each Ctl2 In Ctl.Controls
                    If Ctl2.Name Like "TabPage*" Then
                        For Each Ctl3 In Ctl2.Controls

                            If Ctl3.Name Like "LblAff_Feuille*" Then

                                For i = 0 To 20
                                    ' The pattern has no wildcard, so only an exact name matches.
                                    ' LblAff_Feuille1 does not take the title of field 10.
                                    If Ctl3.Name Like "LblAff_Feuille" & i.ToString Then
                                        Ctl3.Text = sTitreChampsEditable(i)
                                    End If
                                Next 'i
                            End If
                            If Ctl3.Name Like "ChkBox*" Then
                                For i = 0 To 20
                                    If Ctl3.Name Like "ChkBox" & i.ToString Then
                                        Ctl3.Text = sTitreChampsEditable(i)
                                    End If
                                Next 'i
                            End If
                        Next
                    End If
                Next
            End If

            If Ctl.Name Like "LblAff_Feuille*" Then

                For i = 0 To 20
                    If Ctl.Name Like "LblAff_Feuille" & i.ToString Then
                        Ctl.Text = sTitreChampsEditable(i)
                    End If
                Next 'i
            End If

        Next

        FillLblRadButt()

    End Sub

    ''' <summary>
    ''' Labels each GroupBox that sits directly on the form, then each of its radio buttons.
    ''' Captions are looked up in the tables Load built, so this must run after Load has filled
    ''' them.
    ''' </summary>
    Public Sub FillLblRadButt()

        Dim Rad As Control
        Dim Ctl As Control
        Dim i, j, m, WIConstante As Integer

        For Each Ctl In Me.Controls
            If Ctl.Name Like "GroupBox*" Then

                ' The number after "GroupBox" is used both to find the group row and as the prefix
                ' of the button names, so GroupBox3 matches RadioButton3_1 to RadioButton3_4.
                WIConstante = Val(Mid(Ctl.Name, 9, 2))
                For i = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(i, 2) = Ctl.Name Then
                        Ctl.Text = sListeGroupeOptions(i, 0)
                        m = i
                        Exit For
                    End If
                Next i

                For Each Rad In Ctl.Controls
                    If Rad.Name Like "RadioButton" & WIConstante.ToString & "_*" Then
                        For j = 0 To NB_TotalRadioButtonsFeuille - 1
                            ' A button gets a caption only when both its option number and its
                            ' group number match a row. This keeps RadioButton3_2 from taking the
                            ' caption of RadioButton2_2.
                            If Rad.Name = "RadioButton" & WIConstante.ToString & "_" & sListeRadioButtons(j, 1) And sListeRadioButtons(j, 0) = WIConstante Then
                                Rad.Text = sListeRadioButtons(j, 2)
                            End If
                        Next j
                    End If
                Next

            End If
        Next

    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the value list in sChampsEditable order so it lines up with the column list from
    ''' RetListeChamps, runs the INSERT, then reads the new row's key into NouvNoSeq. The built SQL
    ''' text is returned.
    ''' </summary>
    Public Function RetQueryINSERTINTO()

        Dim sReqImporttio, sChamps, sNomTempo, sNoSeq As String
        Dim i As Integer

        ' Must run first, because the SQL literals for every field are read from the controls into
        ' sValEnCoursChampsEditable.
        RemplirTabl_sValEnCoursChampsEditable()
        sChamps = ""

        For i = 0 To 20

            If sTypeChampsEditable(i) <> "image" Then

                ' Every value but the last is followed by ", ". For example, the start of the list
                ' is 'Admin', 'Full', 2, 4, ... and field 20 closes it without a comma.
                If i < 20 Then
                    sChamps = sChamps & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = 20 Then
                    sChamps = sChamps & sValEnCoursChampsEditable(i)
                End If
            End If
        Next


        ' Mid at Len - 1 looks at the second-to-last character, so a list ending in ", " is cut
        ' back. This only happens when the last field is skipped as an image.
        If Mid(sChamps, Len(sChamps) - 1, 1) = "," Then
            sChamps = Mid(sChamps, 1, Len(sChamps) - 2) & " "
        End If

        sNomTempo = ""
        sNoSeq = ""
        If Mid(sChamps, Len(sChamps) - 1, 1) = "," Then
            sChamps = Mid(sChamps, 1, Len(sChamps) - 2) & " "
        End If
        ' No special fields are defined, so sNomTempo stays empty and the column list contains
        ' only the editable fields.
        If RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            sNomTempo = ", " & RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else : sNomTempo = ""
        End If
        sReqImporttio = "INSERT INTO " & sTable & " (" & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & sNomTempo & ") VALUES(" & sChamps & sNoSeq & ")"

        ExecuteQuery(sReqImporttio)

        ' The highest key in the table is taken as the key of the row just inserted.
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)

        FBReader.Read()

        NouvNoSeq = FBReader.GetValue(0)

        Return sReqImporttio

    End Function


    ''' <summary>
    ''' Turns each field's control state into a ready SQL literal in sValEnCoursChampsEditable(i).
    ''' Text is quoted, numbers go through FormatValMoneyDBase, an unchecked date becomes NULL, and
    ''' a radio group becomes its option number.
    ''' </summary>
    Public Sub RemplirTabl_sValEnCoursChampsEditable()

        Dim i, j As Integer

        i = 0
        Do

            If sTypeControleChampsEditable(i) = "case_texte" Then
                For Each Txt In Me.CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        If sTypeChampsEditable(i) = "texte" Then
                            ' Text is wrapped in single quotes after CheckApos, so the literal can
                            ' be put straight into the INSERT or UPDATE.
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
            If sTypeControleChampsEditable(i) = "datetime_picker" Then

                For Each DateTimePick In Me.DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        Select Case sTypeChampsEditable(i)
                            Case "heure"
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
            If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                For Each Chk In Me.CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then

                        If Chk.Checked = True Then
                            sValEnCoursChampsEditable(i) = "1"
                        Else : sValEnCoursChampsEditable(i) = "0"
                        End If

                    End If
                Next
            End If

            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then

                j = i

                For Each GroupBox In Me.GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        For Each RadButt In Me.BoutonsRadio
                            ' The Like pattern needs "_" right after the field number, so group 2
                            ' does not pick up the buttons of group 20.
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then

                                ' The option number is read from position 14, right after
                                ' "RadioButton" and one digit. For RadioButton2_3 that gives "3".
                                ' For RadioButton12_3 it gives "_3", and removing "_" leaves "3".
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString
                                Else : sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next


            End If

            If sTypeControleChampsEditable(i) = "boite_image" Then
                If sTypeChampsEditable(i) = "image" Then
                    ' For an image field the column name itself is stored as the value. INSERT and
                    ' UPDATE then skip every field of type "image".
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If
            End If

            If sTypeControleChampsEditable(i) = "combobox" Then
                For Each ComboBox In Me.ComboBoxes
                    If ComboBox.Name = "ComboBox" & i.ToString Then
                        ' The stored value is the key of the selected pair, not the text shown to
                        ' the user.
                        sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next
            End If

            i = i + 1

        Loop While i <= 20

    End Sub

    ''' <summary>
    ''' Builds "column = literal" pairs in field order, trims a trailing comma if the last field was
    ''' skipped, and updates the row whose key is gNoSeqEnCours. The built SQL text is returned.
    ''' </summary>
    Public Function RetQueryUPDATE()

        Dim sReqImporttio, sChamps, sNomTempo As String
        Dim i As Integer

        RemplirTabl_sValEnCoursChampsEditable()
        sChamps = ""

        i = 0
        Do
            If sTypeChampsEditable(i) <> "image" Then

                If i < 20 Then
                    sChamps = sChamps & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = 20 Then
                    sChamps = sChamps & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i)
                End If
            End If

            i = i + 1

        Loop While i <= 20


        If Mid(sChamps, Len(sChamps) - 1, 1) = "," Then
            sChamps = Mid(sChamps, 1, Len(sChamps) - 2) & " "
        End If

        sNomTempo = ""
        If Mid(sChamps, Len(sChamps) - 1, 1) = "," Then
            sChamps = Mid(sChamps, 1, Len(sChamps) - 2) & " "
        End If

        ' The WHERE clause uses gNoSeqEnCours, while LoadDataFeuille reads the row from
        ' Frm_NiveauxAcces.NoSeqEnCours.
        sReqImporttio = "UPDATE " & sTable & " SET " & sChamps & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString

        ExecuteQuery(sReqImporttio)

        Return sReqImporttio

    End Function

    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click

        Enregistrer()

    End Sub
    ''' <summary>
    ''' Shared by the Save button and the Enter key. If gActionEnCours is neither 1 nor 2, nothing
    ''' is saved and the dialog stays open.
    ''' </summary>
    Public Sub Enregistrer()

        If gActionEnCours = 2 Then
            RetQueryINSERTINTO()

            ' The new key is passed to the list form's RefreshGrid, so it must already be set by
            ' the INSERT above.
            Frm_NiveauxAcces.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
            Me.Close()

        ElseIf gActionEnCours = 1 Then
            RetQueryUPDATE()

            Frm_NiveauxAcces.RefreshGrid(True, True, False, False, 0, 0)
            Me.Close()

        End If


    End Sub


    Private Sub Txt_Feuille0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        ' Pressing Enter in either text box saves and closes the dialog at once.
        If e.KeyChar = Chr(Keys.Enter) Then
            Enregistrer()
        End If
    End Sub
    Private Sub Txt_Feuille1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Enregistrer()
        End If
    End Sub
    Private Sub Txt_Feuille0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        ' Runs once focus has left the box, reformatting its text by the field's type with
        ' FormatString.
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))
    End Sub

    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Txt_Feuille1, sTypeChampsEditable(1))
    End Sub

    Private Sub GroupBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox10.Enter

    End Sub

    Private Sub GroupBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox7.Enter

    End Sub

    Private Sub GroupBox13_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox13.Enter

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter, GroupBox14.Enter

    End Sub

    Private Sub RadioButton14_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14_1.CheckedChanged

    End Sub
    ''' <summary>
    ''' Called on each language change. It resets the designer captions, then, once Load has filled
    ''' the arrays, FillLblAff_Feuille writes the computed titles over them.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = ml_string(237, "Ajout/modification de niveau d'accès")
        Me.btnAnnuler.Text = ml_string(22, "Annuler")
        Me.btnEnregistrer.Text = ml_string(23, "Enregistrer")
        Me.GroupBox10.Text = ml_string(98, "GroupBox10")
        Me.GroupBox11.Text = ml_string(37, "GroupBox1")
        Me.GroupBox12.Text = ml_string(100, "GroupBox12")
        Me.GroupBox13.Text = ml_string(102, "GroupBox13")
        Me.GroupBox14.Text = ml_string(37, "GroupBox1")
        Me.GroupBox2.Text = ml_string(89, "GroupBox2")
        Me.GroupBox3.Text = ml_string(89, "GroupBox2")
        Me.GroupBox4.Text = ml_string(91, "GroupBox4")
        Me.GroupBox5.Text = ml_string(93, "GroupBox5")
        Me.GroupBox6.Text = ml_string(95, "GroupBox6")
        Me.GroupBox7.Text = ml_string(97, "GroupBox7")
        Me.GroupBox8.Text = ml_string(37, "GroupBox1")
        Me.GroupBox9.Text = ml_string(104, "GroupBox9")
        Me.LblAff_Feuille0.Text = ml_string(31, "Label2")
        Me.LblAff_Feuille1.Text = ml_string(28, "Label1")
        Me.OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")
        Me.RadioButton10_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton10_2.Text = ml_string(99, "RadioButton23")
        Me.RadioButton10_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton11_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton11_2.Text = ml_string(39, "RadioButton2")
        Me.RadioButton11_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton12_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton12_2.Text = ml_string(101, "RadioButton29")
        Me.RadioButton12_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton13_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton13_2.Text = ml_string(103, "RadioButton32")
        Me.RadioButton13_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton14_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton14_2.Text = ml_string(39, "RadioButton2")
        Me.RadioButton14_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton2_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton2_2.Text = ml_string(90, "RadioButton5")
        Me.RadioButton2_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton3_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton3_2.Text = ml_string(39, "RadioButton2")
        Me.RadioButton3_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton3_4.Text = ml_string(38, "RadioButton3")
        Me.RadioButton4_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton4_2.Text = ml_string(92, "RadioButton11")
        Me.RadioButton4_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton5_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton5_2.Text = ml_string(94, "RadioButton14")
        Me.RadioButton5_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton6_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton6_2.Text = ml_string(96, "RadioButton17")
        Me.RadioButton6_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton7_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton7_2.Text = ml_string(39, "RadioButton2")
        Me.RadioButton7_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton8_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton8_2.Text = ml_string(39, "RadioButton2")
        Me.RadioButton8_3.Text = ml_string(38, "RadioButton3")
        Me.RadioButton9_1.Text = ml_string(40, "RadioButton1")
        Me.RadioButton9_2.Text = ml_string(105, "RadioButton38")
        Me.RadioButton9_3.Text = ml_string(38, "RadioButton3")
        ' sTitreChampsEditable is Nothing until Load runs, which keeps a language change before
        ' Load from indexing empty arrays.
        If sTitreChampsEditable IsNot Nothing Then FillLblAff_Feuille()

    End Sub


    Public Sub New()

        ' Cet appel est requis par Windows Form Designer.
        InitializeComponent()


        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_NiveauxAccesAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

End Class
