' Lists access-level records from the NIVEAUXACCES table in a grid and shows the selected record's
' 21 fields in a sheet of labels, with add, modify and delete actions. Load fills parallel arrays
' that describe the grid columns, the sheet fields, the search fields and the choices of each
' permission field, and every later method indexes into those arrays by position. RefreshGrid
' rebuilds the query from the search boxes, rebinds the grid, restores sort and selection, then
' calls RefreshFeuille, which reads the selected row's key from hidden column 1 and fills the
' labels. Edits go through one modal dialog after the shared values gNoSeqEnCours and
' gActionEnCours are set. Deletes run one statement per selected key before the grid is refreshed.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data

Public Class Frm_NiveauxAcces
    'variables reliées à chaque Projet, pour le lblgrid et autres
    Const NB_ChampsGrid As Integer = 1
    ''' <summary>
    ''' Database column names shown in the grid, in grid column order; a double-click on grid column
    ''' i reads entry i of this array.
    ''' </summary>
    Private sChampsGrid() As String
    Private sTitreChampsGrid() As String
    Private sChampsTriGrid() As String
    ''' <summary>
    ''' Column widths derived from the type in sTypeChampsGrid at load, then overridden for column
    ''' 0.
    ''' </summary>
    Private LargeurColGrid() As Double
    ''' <summary>
    ''' Type keys ("texte", "date", "heure", "heure:ss", "argentN", "nombreN", "chemin_image") that
    ''' choose the width, format and alignment of each grid column.
    ''' </summary>
    Private sTypeChampsGrid() As String
    ''' <summary>
    ''' Number of sheet fields; the three arrays below are parallel. RefreshFeuille reads field i
    ''' from reader column i and the key from column NB_ChampsFeuille, so the single-record query
    ''' must return them in that order.
    ''' </summary>
    Public Const NB_ChampsFeuille As Integer = 21
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    ''' <summary>
    ''' Type per sheet field; "optionN" marks a permission field with N choices, where N is read
    ''' from the seventh character on, so "option3" gives 3.
    ''' </summary>
    Public sTypeChampsFeuille() As String
    ''' <summary>
    ''' Two search fields, each bound by index to a Txt_RechN text box and a LblAff_RechN label
    ''' inside GroupBox1.
    ''' </summary>
    Public Const NB_ChampsRecherche As Integer = 2
    ''' <summary>
    ''' Search column expressions, each wrapped in UPPER( ) at load before being passed to the WHERE
    ''' builder.
    ''' </summary>
    Private sChampsRecherche() As String
    Private sTitreChampsRecherche() As String
    Private sTypeChampsRecherche() As String
    ''' <summary>
    ''' Text of each search box captured on KeyDown, so KeyUp can tell whether the text actually
    ''' changed.
    ''' </summary>
    Private sMemChampsRecherche() As String
    ''' <summary>
    ''' Must equal the number of "option*" entries in sTypeChampsFeuille (19 here, fields 2 to 20);
    ''' the load loop writes one group row per such field and would index past this array if there
    ''' were more.
    ''' </summary>
    Public Const NB_GroupeOptions As Integer = 19
    ''' <summary>
    ''' Sum of the choice counts of all groups, computed at load: 18 groups of 3 plus one group of 4
    ''' gives 58.
    ''' </summary>
    Private NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' One row per choice: column 0 holds the sheet field index, column 1 the stored value (1 up to
    ''' the group's count) and column 2 the displayed text. RefreshFeuille looks up the row whose
    ''' field and value both match the record.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    ''' <summary>
    ''' One row per permission group: column 0 the title, column 1 the choice count parsed from the
    ''' type, column 2 the text "GroupBox" followed by the sheet field index.
    ''' </summary>
    Public sListeGroupeOptions(,) As String
    ''' <summary>
    ''' Table used for the grid query, the single-record query and the DELETE statements.
    ''' </summary>
    Public sTable As String = "NIVEAUXACCES"
    Public sTableSeule As String = "NIVEAUXACCES"
    ''' <summary>
    ''' Key column, used in the WHERE of each DELETE and passed to the query builders; its values
    ''' are what the grid shows in hidden column 1.
    ''' </summary>
    Public sChampsRef As String = "naNoSeq"
    ''' <summary>
    ''' Passed with every grid query to the WHERE builder; empty for this form.
    ''' </summary>
    Public sClauseGroupBy As String = ""
    ''' <summary>
    ''' Snapshot taken by RemplirTabl_sTablSelectedRows: the count of selected rows, with row 0 of
    ''' sTablSelectedRows holding their grid positions and row 1 their keys.
    ''' </summary>
    Private NB_SelectedRowsEnCours As Integer
    Private sTablSelectedRows(,) As Integer
    ''' <summary>
    ''' Key of the record shown in the sheet; RefreshFeuille sets it from the reader and resets it
    ''' to 0 when no row is selected, and ModifierEnreg treats 0 as nothing to edit.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer
    ''' <summary>
    ''' Single dialog used for both adding and modifying, assigned at load and shown modally.
    ''' </summary>
    Private FeuilleAjoutModif As Form
    ''' <summary>
    ''' One entry per search field, sized at load and handed to RetClauseWHERESelonRech right after
    ''' RetTexteRech runs with this form.
    ''' </summary>
    Public sTxt_Rech() As String
    ''' <summary>
    ''' Reader reused by each RefreshFeuille call; it is passed to LectureFBReader with the
    ''' single-record query and then read one row.
    ''' </summary>
    Private FBReader As OleDbDataReader
    Private FbComm As New OleDbCommand

    ''' <summary>
    ''' Setup order matters: arrays are sized, then described, then the group table is derived from
    ''' the sheet types and the radio table from the groups. Only after that are the labels filled
    ''' and the grid loaded, since both read all of these arrays.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'initialisation des variables de GRID
        ReDim sChampsGrid(0 To NB_ChampsGrid - 1)
        ReDim sTitreChampsGrid(0 To NB_ChampsGrid - 1)
        ReDim sChampsTriGrid(0 To NB_ChampsGrid - 1)
        ReDim sTypeChampsGrid(0 To NB_ChampsGrid - 1)
        ReDim LargeurColGrid(0 To NB_ChampsGrid - 1)
        '----------------------
        ReDim sChampsFeuille(0 To NB_ChampsFeuille - 1)
        ReDim sTitreChampsFeuille(0 To NB_ChampsFeuille - 1)
        ReDim sTypeChampsFeuille(0 To NB_ChampsFeuille - 1)
        '----------------------
        ReDim sChampsRecherche(0 To NB_ChampsRecherche - 1)
        ReDim sTitreChampsRecherche(0 To NB_ChampsRecherche - 1)
        ReDim sTypeChampsRecherche(0 To NB_ChampsRecherche - 1)
        ReDim sMemChampsRecherche(0 To NB_ChampsRecherche - 1)
        ReDim sTxt_Rech(0 To NB_ChampsRecherche - 1)
        '------------------------------
        Me.Text = ml_string(217, "Gestion des niveaux d'accès")
        '------------------------------
        'initialisation GRID (BEGIN)

        sChampsGrid(0) = "naDescription"
        sTitreChampsGrid(0) = ml_string(122, "Niveaux d'accès")
        sTypeChampsGrid(0) = "texte"

        ' Width by column type; a type matching none of these keeps the array default of 0.
        Dim tmp_i As Integer
        For tmp_i = 0 To NB_ChampsGrid - 1
            If sTypeChampsGrid(tmp_i) = "texte" Then
                LargeurColGrid(tmp_i) = 100
            End If
            If sTypeChampsGrid(tmp_i) = "date" Then
                LargeurColGrid(tmp_i) = 80
            End If
            If sTypeChampsGrid(tmp_i) = "heure" Then
                LargeurColGrid(tmp_i) = 45
            End If
            If sTypeChampsGrid(tmp_i) = "heure:ss" Then
                LargeurColGrid(tmp_i) = 60
            End If
            If sTypeChampsGrid(tmp_i) Like "argent*" Then
                LargeurColGrid(tmp_i) = 80
            End If
            If sTypeChampsGrid(tmp_i) Like "nombre*" Then
                LargeurColGrid(tmp_i) = 80
            End If
            If sTypeChampsGrid(tmp_i) = "chemin_image" Then
                LargeurColGrid(tmp_i) = 200
            End If

        Next
        ' Column 0 gets a fixed width after the loop, so the type-based 100 for this "texte"
        ' column becomes 277.
        LargeurColGrid(0) = 277
        'initialisation GRID (END)
        '------------------------------------------------------
        'initialisation des champs FEUILLE (BEGIN)

        sChampsFeuille(0) = "naDescription"
        sChampsFeuille(1) = "naNote"
        sChampsFeuille(2) = "naEmployes"
        sChampsFeuille(3) = "naFeuillesTemps"
        sChampsFeuille(4) = "naPostes"
        sChampsFeuille(5) = "naDepartements"
        sChampsFeuille(6) = "naQuarts"
        sChampsFeuille(7) = "naTypeProjets"
        sChampsFeuille(8) = "naProjets"
        sChampsFeuille(9) = "naArchiveProjets"
        sChampsFeuille(10) = "naClients"
        sChampsFeuille(11) = "naCouts"
        sChampsFeuille(12) = "naNiveauxAcces"
        sChampsFeuille(13) = "naGestionUsagers"
        sChampsFeuille(14) = "naRapports"
        sChampsFeuille(15) = "naGeneralSettings"
        sChampsFeuille(16) = "naPersonalize"
        sChampsFeuille(17) = "naSecurityOptions"
        sChampsFeuille(18) = "naAvertissements"
        sChampsFeuille(19) = "naMessagerie"
        sChampsFeuille(20) = "naFacturation"

        ' Titles for the LblAff_FeuilleN labels, each obtained from ml_string with a number and a
        ' French default text.
        sTitreChampsFeuille(0) = ml_string(181, "Description :")
        sTitreChampsFeuille(1) = ml_string(157, "Note :")
        sTitreChampsFeuille(2) = ml_string(218, "Gestion des employés :")
        sTitreChampsFeuille(3) = ml_string(219, "Accès aux feuilles de temps :")
        sTitreChampsFeuille(4) = ml_string(220, "Gestion des postes de travail :")
        sTitreChampsFeuille(5) = ml_string(221, "Gestion des départements :")
        sTitreChampsFeuille(6) = ml_string(222, "Gestion des quarts :")
        sTitreChampsFeuille(7) = ml_string(223, "Gestion des catégories de projets :")
        sTitreChampsFeuille(8) = ml_string(224, "Gestion des projets :")
        sTitreChampsFeuille(9) = ml_string(225, "Gestion des archives de projets :")
        sTitreChampsFeuille(10) = ml_string(226, "Gestion des clients :")
        sTitreChampsFeuille(11) = ml_string(227, "Accès aux coûts :")
        sTitreChampsFeuille(12) = ml_string(228, "Gestion des niveaux d'accès :")
        sTitreChampsFeuille(13) = ml_string(229, "Gestion des usagers :")
        sTitreChampsFeuille(14) = ml_string(230, "Accès aux rapports :")
        sTitreChampsFeuille(15) = ml_string(670, "Paramètres globaux :")
        sTitreChampsFeuille(16) = ml_string(671, "Personnaliser :")
        sTitreChampsFeuille(17) = ml_string(672, "Options de sécurité :")
        sTitreChampsFeuille(18) = ml_string(843, "Gestion des avertissements :")
        sTitreChampsFeuille(19) = ml_string(844, "Gestion des messages :")
        sTitreChampsFeuille(20) = ml_string(1260, "Facturation :")

        ' Fields 0 and 1 are plain text; field 3 has four choices and every other field from 2 to
        ' 20 has three. Changing these types changes the group and radio tables built below.
        sTypeChampsFeuille(0) = "texte"
        sTypeChampsFeuille(1) = "texte"
        sTypeChampsFeuille(2) = "option3"
        sTypeChampsFeuille(3) = "option4"
        sTypeChampsFeuille(4) = "option3"
        sTypeChampsFeuille(5) = "option3"
        sTypeChampsFeuille(6) = "option3"
        sTypeChampsFeuille(7) = "option3"
        sTypeChampsFeuille(8) = "option3"
        sTypeChampsFeuille(9) = "option3"
        sTypeChampsFeuille(10) = "option3"
        sTypeChampsFeuille(11) = "option3"
        sTypeChampsFeuille(12) = "option3"
        sTypeChampsFeuille(13) = "option3"
        sTypeChampsFeuille(14) = "option3"
        sTypeChampsFeuille(15) = "option3"
        sTypeChampsFeuille(16) = "option3"
        sTypeChampsFeuille(17) = "option3"
        sTypeChampsFeuille(18) = "option3"
        sTypeChampsFeuille(19) = "option3"
        sTypeChampsFeuille(20) = "option3"

        'initialisation des champs FEUILLE (END)
        '------------------------------------------------------
        'initialisation des champs RECHERCHE (BEGIN)

        sChampsRecherche(0) = "naDescription"
        sChampsRecherche(1) = "naNote"

        For tmp_i = 0 To NB_ChampsRecherche - 1
            ' Each search name becomes an SQL expression before it reaches the WHERE builder, e.g.
            ' naDescription becomes UPPER(naDescription).
            sChampsRecherche(tmp_i) = "UPPER(" & sChampsRecherche(tmp_i) & ")"
        Next

        sTitreChampsRecherche(0) = "Description :"
        sTitreChampsRecherche(1) = "Note :"
        sTypeChampsRecherche(0) = "texte"
        sTypeChampsRecherche(1) = "texte"

        'initialisation des champs RECHERCHE (END)
        '------------------------------------------------------
        'initialisation des GROUPEOPTIONS (BEGIN)

        Dim tmp_j As Integer

        ' One row per option field, three columns each.
        ReDim sListeGroupeOptions(0 To NB_GroupeOptions - 1, 0 To 2)

        ' tmp_i counts only option fields, so group row k belongs to the k-th option field: field
        ' 2 goes to row 0 and field 20 to row 18.
        tmp_i = 0
        For tmp_j = 0 To NB_ChampsFeuille - 1
            If sTypeChampsFeuille(tmp_j) Like "option*" Then
                ' Position 7 is right after "option": "option3" gives 3 and "option4" gives 4, and
                ' Val turns that text into the choice count.
                sListeGroupeOptions(tmp_i, 1) = Val(Mid(sTypeChampsFeuille(tmp_j), 7, 2))
                ' Stores the sheet field index as text, e.g. field 20 gives "GroupBox20", which
                ' the radio loop parses back.
                sListeGroupeOptions(tmp_i, 2) = "GroupBox" & tmp_j.ToString
                tmp_i += 1
            End If
        Next

        ' Titles must follow the order of the option fields, since row k was bound to the k-th
        ' option field above.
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

        '------------------------------
        'initialisation des GROUPEOPTIONS (END)
        '---------------------------------------
        'selon groupeoptions (BEGIN)

        NB_TotalRadioButtonsFeuille = 0
        ' Totals the choice counts to size the radio table: 18 × 3 + 4 = 58 rows.
        For tmp_j = 0 To NB_GroupeOptions - 1
            NB_TotalRadioButtonsFeuille += sListeGroupeOptions(tmp_j, 1)
        Next

        ReDim sListeRadioButtons(0 To NB_TotalRadioButtonsFeuille - 1, 0 To 2)
        Dim tmp_NbSelRadios As Integer
        Dim tmp_DebutNumRadioEnCours As Integer
        Dim tmp_Inc_NumRadioTotal As Integer = 0


        ' Writes one row per choice; tmp_Inc_NumRadioTotal keeps running across groups, so rows
        ' 0–2 belong to field 2, rows 3–6 to field 3, and then three rows each to fields 4 through
        ' 20.
        For tmp_j = 0 To NB_GroupeOptions - 1
            tmp_NbSelRadios = sListeGroupeOptions(tmp_j, 1)
            For tmp_i = 0 To tmp_NbSelRadios - 1
                ' Position 9 is right after "GroupBox", so "GroupBox3" yields 3 and "GroupBox20"
                ' yields 20; column 0 thus holds the sheet field index.
                sListeRadioButtons(tmp_Inc_NumRadioTotal, 0) = Val(Mid(sListeGroupeOptions(tmp_j, 2), 9, 2))
                ' Choice values start at 1, matching the stored values that RefreshFeuille
                ' compares against column 1.
                sListeRadioButtons(tmp_Inc_NumRadioTotal, 1) = tmp_i + 1
                tmp_Inc_NumRadioTotal += 1
            Next tmp_i
        Next tmp_j

        'SI NON UTILISATION D'UN AUTRE EN PARTICULIER, INITIALISER SELON BOX OPTIONS0 (BEGIN)

        sListeRadioButtons(0, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(1, 2) = ml_string(232, "Lecture seule")
        sListeRadioButtons(2, 2) = ml_string(233, "Contrôle total")
        sListeRadioButtons(3, 2) = ml_string(231, "Accès refusé")
        sListeRadioButtons(4, 2) = ml_string(234, "Accès necessitant un NIP")
        sListeRadioButtons(5, 2) = ml_string(673, "Leture seule sans NIP")
        sListeRadioButtons(6, 2) = ml_string(674, "Contrôle total sans NIP")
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


        'SI NON UTILISATION D'UN AUTRE EN PARTICULIER, INITIALISER SELON BOX OPTIONS0 (END)

        '---------------------------------------            
        'selon groupeoptions (END)
        '-------------------------
        FeuilleAjoutModif = Frm_NiveauxAccesAjoutModif
        FillLabelsFeuille()
        ' First load formats the columns (first argument True) and selects the first row when rows
        ' exist (fourth argument True), which in turn fills the sheet.
        RefreshGrid(True, False, False, True)
        ' A level of 2 disables add, delete and modify, and 3 enables them; any other value leaves
        ' the buttons as designed. Because ModifierEnreg checks btnModifier.Enabled, the
        ' double-click edit paths are blocked too at level 2.
        If gNA_NiveauxAcces = 2 Then
            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False
        ElseIf gNA_NiveauxAcces = 3 Then
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Records each search box's text before a key is handled, so KeyUp can compare. Only boxes
    ''' named Txt_Rech0 up to the last search index, placed directly inside GroupBox1, are
    ''' considered.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim Control As Control
        Dim Control2 As Control
        Dim tmp_i As Integer

        For Each Control In Me.Controls
            If Control.Name = "GroupBox1" Then
                For Each Control2 In Control.Controls
                    If Control2.Name Like "Txt_Rech*" Then
                        For tmp_i = 0 To NB_ChampsRecherche - 1
                            If Control2.Name = "Txt_Rech" & tmp_i.ToString Then
                                sMemChampsRecherche(tmp_i) = Control2.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Requeries the grid only when the focused search box's text differs from its KeyDown
    ''' snapshot, so keys that leave the text unchanged, such as arrows or Shift, do not trigger a
    ''' query.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Dim Control As Control
        Dim Control2 As Control
        Dim tmp_i As Integer

        Dim Sortir As Boolean

        For Each Control In Me.Controls
            If Control.Name = "GroupBox1" Then
                For Each Control2 In Control.Controls
                    If Control2.Name Like "Txt_Rech*" Then
                        For tmp_i = 0 To NB_ChampsRecherche - 1
                            ' Both the name and the focus must match, so only the box being typed
                            ' in is compared.
                            If Control2.Name = "Txt_Rech" & tmp_i.ToString And Control2.Focused() = True Then
                                If sMemChampsRecherche(tmp_i) = Control2.Text Then
                                Else
                                    RefreshGrid()
                                    Sortir = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ' The jump lands on the outer Next, skipping GroupBox1's remaining children
                    ' after one refresh and going on with the next top-level control.
                    If Sortir = True Then GoTo SortirDuFor
                Next
            End If
SortirDuFor:
        Next

        Sortir = False
    End Sub

    ''' <summary>
    ''' Search titles first, then sheet titles; both read arrays filled at load, so this must run
    ''' after Load has set them.
    ''' </summary>
    Public Sub FillLabelsFeuille()
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    ''' <summary>
    ''' The SELECT text comes from RetQueryGridSelonRech with the grid fields, table and key, and
    ''' the WHERE clause built from the current search boxes is appended to it.
    ''' </summary>
    Public Function RetQueryGrid() As String
        RetQueryGrid = RetQueryGridSelonRech(1, sChampsGrid, sTable, sChampsRef)
        RetQueryGrid += RetClauseWHERE()
    End Function

    ''' <summary>
    ''' RetTexteRech runs first with this form and GroupBox1; the clause is then built from
    ''' sTxt_Rech, the UPPER-wrapped search columns and the group-by text.
    ''' </summary>
    Public Function RetClauseWHERE()
        RetTexteRech(Me, True, GroupBox1)
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
    End Function

    ''' <summary>
    ''' Fills each LblAff_RechN inside GroupBox1 with title N; a Like pattern without wildcards must
    ''' match the whole name, so LblAff_Rech1 only ever takes title 1.
    ''' </summary>
    Public Sub FillLblAff_Rech()
        Dim Control As Control
        Dim Control2 As Control
        Dim tmp_i As Integer

        For Each Control In Me.Controls
            If Control.Name = "GroupBox1" Then
                For Each Control2 In Control.Controls
                    If Control2.Name Like "LblAff_Rech*" Then
                        For tmp_i = 0 To NB_ChampsRecherche - 1
                            If Control2.Name Like "LblAff_Rech" & tmp_i.ToString Then
                                Control2.Text = sTitreChampsRecherche(tmp_i)
                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Finds LblAff_FeuilleN labels one level inside the TabPage controls of any TabControl, and
    ''' also directly on the form; labels nested deeper are not reached.
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        Dim Control As Control
        Dim Control2 As Control
        Dim Control3 As Control
        Dim tmp_i As Integer

        For Each Control In Me.Controls
            If Control.Name Like "TabControl*" Then
                For Each Control2 In Control.Controls
                    If Control2.Name Like "TabPage*" Then
                        For Each Control3 In Control2.Controls
                            If Control3.Name Like "LblAff_Feuille*" Then
                                For tmp_i = 0 To NB_ChampsFeuille - 1
                                    If Control3.Name Like "LblAff_Feuille" & tmp_i.ToString Then
                                        Control3.Text = sTitreChampsFeuille(tmp_i)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If

            If Control.Name Like "LblAff_Feuille*" Then
                For tmp_i = 0 To NB_ChampsFeuille - 1
                    If Control.Name Like "LblAff_Feuille" & tmp_i.ToString Then
                        Control.Text = sTitreChampsFeuille(tmp_i)
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Re-runs the grid query and rebinds, keeping the user's sort, then chooses a selection from
    ''' whichever options are set, and finally refreshes the sheet. The options apply in order
    ''' (saved positions, last row, first row, row number, key), and each one clears the previous
    ''' selection, so the last one that applies wins.
    ''' </summary>
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False,
                           Optional ByVal bPointeSurEnregModifie As Boolean = False,
                           Optional ByVal bPointeSurDernierEnreg As Boolean = False,
                           Optional ByVal bPointeSurPremierEnreg As Boolean = False,
                           Optional ByVal NoRowAPointer As Integer = 0,
                           Optional ByVal NoSeqAPointer As Integer = 0)
        Dim MyDGV As DataGridView
        Dim tmp_i As Integer
        Dim tmp_NoSeqEnCours As Long

        'trier
        Dim mySortColumn As DataGridViewColumn
        Dim mySortOrder As SortOrder
        Dim strSortOrder As String = ""

        ' Sort state is captured before the new DataSource replaces the rows: "1" means ascending,
        ' "2" descending, and an empty string means unsorted.
        mySortColumn = DataGridView1.SortedColumn
        mySortOrder = DataGridView1.SortOrder

        If mySortOrder = SortOrder.Ascending Then
            strSortOrder = "1"
        ElseIf mySortOrder = SortOrder.Descending Then
            strSortOrder = "2"
        End If

        'FIN - trier
        tmp_NoSeqEnCours = NoSeqEnCours

        Dim DTable As New DataTable
        FillDataGrid(DTable, RetQueryGrid)

        MyDGV = DataGridView1
        MyDGV.DataSource = DTable


        ' The saved column is looked up by name among the grid's current columns, so Sort receives
        ' a column of this grid.
        If Not mySortColumn Is Nothing Then
            For tmp_i = 0 To MyDGV.ColumnCount - 1
                If MyDGV.Columns(tmp_i).Name = mySortColumn.Name Then
                    mySortColumn = MyDGV.Columns(tmp_i)
                    Exit For
                End If
            Next

            If strSortOrder = "1" Then
                MyDGV.Sort(mySortColumn, System.ComponentModel.ListSortDirection.Ascending)
            ElseIf strSortOrder = "2" Then
                MyDGV.Sort(mySortColumn, System.ComponentModel.ListSortDirection.Descending)
            End If
        End If

        ' This assumes the query puts the grid fields first, in sChampsGrid order, with the key at
        ' index 1. That key column is hidden below and read by position as Cells(1) throughout the
        ' form.
        ' Mono makes new columns at each new DataSource (the hidden key column shows again).
        If bMiseEnFormeVisuelle Or MyDGV.Columns(1).Visible Then
            For tmp_i = 0 To NB_ChampsGrid - 1

                MyDGV.Columns(tmp_i).HeaderText = sTitreChampsGrid(tmp_i)

                If sTypeChampsGrid(tmp_i) Like "argent*" Or sTypeChampsGrid(tmp_i) Like "nombre*" Then
                    If sTypeChampsGrid(tmp_i) Like "argent*" Then
                        ' The digit after "argent" or "nombre" gives the number of decimals, e.g.
                        ' "argent2" gives format "c2" and "nombre0" gives "n0".
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(tmp_i), 7, 1)
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    If sTypeChampsGrid(tmp_i) Like "nombre*" Then
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(tmp_i), 7, 1)
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                End If

                Select Case sTypeChampsGrid(tmp_i)
                    Case "date"
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Format = "d"
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure"
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Format = "t"
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure:ss"
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Format = "T"
                        MyDGV.Columns(tmp_i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select

                MyDGV.Columns(tmp_i).Width = LargeurColGrid(tmp_i)
            Next

            'cacher le champ du numéro de séquence
            MyDGV.Columns(1).Visible = False

        End If

        MyDGV.RefreshEdit()

        'pointer sur le no seq sélectionné
        'les noSeq sont stockés dans la table sTablSelectedRows
        If bPointeSurEnregModifie Then
            MyDGV.ClearSelection()
            For tmp_i = 0 To NB_SelectedRowsEnCours - 1
                MyDGV.Rows(sTablSelectedRows(0, tmp_i)).Selected = True
            Next
        End If
        If bPointeSurDernierEnreg Then
            MyDGV.ClearSelection()
            MyDGV.Rows(MyDGV.Rows.Count - 1).Selected = True
        End If

        ' Selects the first row only when the grid has any rows.
        If bPointeSurPremierEnreg And MyDGV.Rows.Count > 0 Then
            MyDGV.ClearSelection()
            MyDGV.Rows(0).Selected = True
        End If


        'pointer avec le NoRow que l'on veut
        If NoRowAPointer > 0 And MyDGV.RowCount > 0 Then
            MyDGV.ClearSelection()
            If NoRowAPointer <= MyDGV.RowCount - 1 Then
                MyDGV.Rows(NoRowAPointer).Selected = True
            Else
                MyDGV.Rows(MyDGV.RowCount - 1).Selected = True
            End If
        End If


        'pointer avec le NOSEQ que l'on veut
        If NoSeqAPointer > 0 And MyDGV.RowCount > 0 Then
            MyDGV.ClearSelection()
            For tmp_i = 0 To MyDGV.Rows.Count - 1
                If MyDGV.Rows(tmp_i).Cells(1).Value = NoSeqAPointer Then
                    MyDGV.Rows(tmp_i).Selected = True
                End If
            Next
        End If

        ' Scrolls the first selected row to the top. With no selection, SelectedRows(0) throws,
        ' the exception is ignored, and the scroll position stays as it was.
        Try
            MyDGV.FirstDisplayedScrollingRowIndex = MyDGV.SelectedRows(0).Index
        Catch ex As Exception
        End Try

        MyDGV = Nothing

        'activer la feuille sous le grid qui a NoSeq =...
        RefreshFeuille()

    End Sub

    ''' <summary>
    ''' Fills the sheet labels from the record whose key sits in column 1 of the first selected grid
    ''' row. When nothing is selected, it clears the labels instead and sets NoSeqEnCours to 0.
    ''' </summary>
    Public Sub RefreshFeuille()
        Dim tmp_i As Integer
        Dim Control As Control
        Dim Control2 As Control
        Dim Control3 As Control
        Dim Control4 As Control
        Dim FoundRadioButtonSelonChamp As Boolean
        Dim tmp_j As Integer
        Dim mestabl_Lbl_Feuille As New List(Of Label)
        Dim singleMestabl_Lbl_Feuille As Label

        'pointer les composantes image
        Dim mestabl_PictureBox As New List(Of PictureBox)
        Dim singleMesTabl_PictureBox As PictureBox

        ' Labels are gathered from the form itself and from one level inside tab pages; picture
        ' boxes are gathered only from the form itself.
        For Each Control In Me.Controls
            If TypeOf Control Is Label = True And Control.Name Like "Lbl_Feuille*" Then
                mestabl_Lbl_Feuille.Add(Control)

                'pointer les composantes image
            ElseIf TypeOf Control Is PictureBox = True And Control.Name Like "PictureBox*" Then
                mestabl_PictureBox.Add(Control)

            End If

        Next

        For Each Control In Me.Controls
            If Control.Name Like "TabControl*" Then
                For Each Control2 In Control.Controls
                    If Control2.Name Like "TabPage*" Then
                        For Each Control3 In Control2.Controls
                            If TypeOf Control3 Is Label = True And Control3.Name Like "Lbl_Feuille*" Then
                                mestabl_Lbl_Feuille.Add(Control3)
                            End If
                        Next
                    End If
                Next
            End If
        Next
        tmp_i = 0
        tmp_j = 0

        If DataGridView1.SelectedRows.Count > 0 Then

            ' Builds the single-record query from the selected key, the sheet field list, the
            ' table and the key column. The loop below reads column tmp_i for field tmp_i and the
            ' key at NB_ChampsFeuille.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(1).Value, NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), Nothing)

            FBReader.Read()

            'VALEUR DES CHAMPS
            For tmp_i = 0 To NB_ChampsFeuille - 1
                ' Every type shown in a label goes through this branch; "image" fields use picture
                ' boxes in the branch below.
                If sTypeChampsFeuille(tmp_i) Like "argent*" Or sTypeChampsFeuille(tmp_i) Like "nombre*" _
                    Or sTypeChampsFeuille(tmp_i) = "texte" _
                    Or sTypeChampsFeuille(tmp_i) = "date" Or sTypeChampsFeuille(tmp_i) = "heure" _
                    Or sTypeChampsFeuille(tmp_i) Like "option*" Or sTypeChampsFeuille(tmp_i) = "heure:ss" _
                    Or sTypeChampsFeuille(tmp_i) = "date/heure" _
                    Or sTypeChampsFeuille(tmp_i) = "date/heure:ss" _
                    Or sTypeChampsFeuille(tmp_i) = "chemin_image" _
                    Or sTypeChampsFeuille(tmp_i) = "bool" Then
                    For Each singleMestabl_Lbl_Feuille In mestabl_Lbl_Feuille
                        ' Finds the label whose name ends in exactly this index:
                        ' Mid("Lbl_Feuille12", 12, 2) gives "12", which matches only tmp_i = 12
                        ' and not 1.
                        If Mid(singleMestabl_Lbl_Feuille.Name, 12, 2) = tmp_i.ToString Then
                            Select Case sTypeChampsFeuille(tmp_i)
                                Case "texte"
                                    singleMestabl_Lbl_Feuille.Text = FBReader.GetValue(tmp_i).ToString
                                Case "date"
                                    ' A null date shows N/D rather than reaching GetDateTime.
                                    If FBReader.Item(tmp_i) Is System.DBNull.Value Then
                                        singleMestabl_Lbl_Feuille.Text = "N/D"
                                    Else
                                        singleMestabl_Lbl_Feuille.Text = Format(FBReader.GetDateTime(tmp_i), "d")
                                    End If
                                Case "heure"
                                    singleMestabl_Lbl_Feuille.Text = Format(FBReader.GetDateTime(tmp_i), "t")
                                Case "heure:ss"
                                    singleMestabl_Lbl_Feuille.Text = Format(FBReader.GetDateTime(tmp_i), "T")
                                Case "chemin_image"
                                    singleMestabl_Lbl_Feuille.Text = FBReader.GetValue(tmp_i).ToString
                                Case "bool"
                                    ' A stored "1" shows the label and "0" hides it; any other
                                    ' value leaves its visibility unchanged.
                                    If FBReader.GetValue(tmp_i) = "1" Then
                                        singleMestabl_Lbl_Feuille.Visible = True
                                    ElseIf FBReader.GetValue(tmp_i) = "0" Then
                                        singleMestabl_Lbl_Feuille.Visible = False
                                    End If
                            End Select

                            ' Money and number values are formatted with the decimals digit from
                            ' their type and right-aligned.
                            If sTypeChampsFeuille(tmp_i) Like "argent*" Or sTypeChampsFeuille(tmp_i) Like "nombre*" Then
                                If sTypeChampsFeuille(tmp_i) Like "argent*" Then
                                    singleMestabl_Lbl_Feuille.Text = Format(FBReader.GetValue(tmp_i), "c" & Mid(sTypeChampsFeuille(tmp_i), 7, 1))
                                End If
                                If sTypeChampsFeuille(tmp_i) Like "nombre*" Then
                                    singleMestabl_Lbl_Feuille.Text = Format(FBReader.GetValue(tmp_i), "n" & Mid(sTypeChampsFeuille(tmp_i), 7, 1))
                                End If
                                singleMestabl_Lbl_Feuille.TextAlign = ContentAlignment.MiddleRight
                            End If

                            If sTypeChampsFeuille(tmp_i) Like "option*" Then
                                For tmp_j = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' Finds the choice row for this field and stored value. For
                                    ' example, field 3 with value 2 matches row 4, so the label
                                    ' shows that row's text and turns yellow. Values 1 to 4 map to
                                    ' red, yellow, green-yellow and green.
                                    If sListeRadioButtons(tmp_j, 0) = tmp_i And sListeRadioButtons(tmp_j, 1) = FBReader.GetValue(tmp_i) Then
                                        singleMestabl_Lbl_Feuille.Text = sListeRadioButtons(tmp_j, 2)
                                        If FBReader.GetValue(tmp_i) = 1 Then
                                            singleMestabl_Lbl_Feuille.BackColor = Color.Red
                                        End If
                                        If FBReader.GetValue(tmp_i) = 2 Then
                                            singleMestabl_Lbl_Feuille.BackColor = Color.Yellow
                                        End If
                                        If FBReader.GetValue(tmp_i) = 3 Then
                                            singleMestabl_Lbl_Feuille.BackColor = Color.GreenYellow
                                        End If
                                        If FBReader.GetValue(tmp_i) = 4 Then
                                            singleMestabl_Lbl_Feuille.BackColor = Color.Green
                                        End If
                                    End If
                                Next
                            End If
                            ' Only the first label matching the index is updated.
                            Exit For
                        End If
                    Next

                ElseIf sTypeChampsFeuille(tmp_i) = "image" Then
                    For Each singleMesTabl_PictureBox In mestabl_PictureBox
                        ' "PictureBox" has 10 characters, so the index starts at position 11, e.g.
                        ' "PictureBox5" gives "5"; if the file cannot be loaded from the stored
                        ' path, the image is cleared.
                        If Mid(singleMesTabl_PictureBox.Name, 11, 2) = tmp_i.ToString Then
                            Try
                                singleMesTabl_PictureBox.Image = Image.FromFile(FBReader.GetString(tmp_i))
                            Catch
                                singleMesTabl_PictureBox.Image = Nothing
                            End Try
                        End If
                    Next
                End If
            Next

            ' The key is read from the column right after the 21 sheet fields.
            NoSeqEnCours = FBReader.GetValue(NB_ChampsFeuille)
            ' Shows the position among all rows, e.g. the third of ten rows gives "Enreg. 3 de
            ' 10", with each text piece passed through ml_string.
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString

        Else
            ' Searches only controls placed directly on the form; option labels turn gray to show
            ' there is no value.
            For tmp_i = 0 To NB_ChampsFeuille - 1
                For Each Control In Me.Controls
                    If Control.Name = "Lbl_Feuille" & tmp_i.ToString Then
                        If sTypeChampsFeuille(tmp_i) Like "option*" Then
                            Control.BackColor = Color.Gray
                        End If
                        Control.Text = ""
                        Exit For
                    End If
                Next
            Next
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If

    End Sub

    ''' <summary>
    ''' Snapshots the selection in two passes: the first counts the selected rows so the array can
    ''' be sized, and the second stores each grid row index in row 0 and its key from hidden column
    ''' 1 in row 1. With nothing selected the second dimension is empty, so the loops that use it do
    ''' nothing.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        Dim tmp_pointGrid As Integer
        Dim tmp_CurrRowIndex As Integer

        NB_SelectedRowsEnCours = 0

        For tmp_pointGrid = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(tmp_pointGrid).Selected = True Then
                NB_SelectedRowsEnCours += 1
            End If
        Next
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)

        tmp_CurrRowIndex = 0

        For tmp_pointGrid = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(tmp_pointGrid).Selected = True Then
                sTablSelectedRows(0, tmp_CurrRowIndex) = tmp_pointGrid
                sTablSelectedRows(1, tmp_CurrRowIndex) = DataGridView1.Rows(tmp_pointGrid).Cells(1).Value
                tmp_CurrRowIndex += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' A negative column index comes from a row-header click and is ignored; otherwise the grid
    ''' field name for that column goes into gChampsAModifier before the edit path runs.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Clicking can change the selection, so the sheet is reloaded from the first selected row.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        RefreshFeuille()
    End Sub

    ''' <summary>
    ''' Arrow and paging keys move the selection, so the sheet is reloaded the same way as on a
    ''' click.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille()
    End Sub

    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    ''' <summary>
    ''' Key 0 and action 2 are placed in the shared globals before the dialog is shown modally;
    ''' unlike ModifierEnreg, no button state is checked here.
    ''' </summary>
    Public Sub AjouterEnreg()
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns early when modifying is disabled, so the double-click paths obey the access level.
    ''' The selection snapshot is taken first, so a later RefreshGrid with bPointeSurEnregModifie
    ''' can reselect those positions. The dialog opens with action 1 only when a record is loaded
    ''' (key above 0).
    ''' </summary>
    Public Sub ModifierEnreg()

        If btnModifier.Enabled = False Then
            Exit Sub
        End If

        RemplirTabl_sTablSelectedRows()
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        If gNoSeqEnCours > 0 Then
            FeuilleAjoutModif.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when rows are selected, and No or Cancel stops here. Each
    ''' selected key then gets its own DELETE whose WHERE compares the key column with that key, run
    ''' through ExecuteQuery.
    ''' </summary>
    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click

        Dim tmp_resultat_MsgBox As String
        Dim tmp_CurrRowIndex As Integer
        Dim tmp_QueryNoSeq As String

        RemplirTabl_sTablSelectedRows()
        If NB_SelectedRowsEnCours > 0 Then
            tmp_resultat_MsgBox = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)

            Select Case tmp_resultat_MsgBox
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If

        For tmp_CurrRowIndex = 0 To NB_SelectedRowsEnCours - 1
            tmp_QueryNoSeq = "DELETE FROM " & sTable & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, tmp_CurrRowIndex)
            ExecuteQuery(tmp_QueryNoSeq)
        Next

        ' The selected index read here still refers to the grid as it was before the requery.
        ' After the refresh, the row that took the deleted row's place is selected, or the last
        ' row if the index is now past the end. A grid with one row or no selection gets a plain
        ' refresh.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid()
        End If
    End Sub

    ''' <summary>
    ''' Each label handler takes the field index from its own name: "Lbl_Feuille0" gives "0", so
    ''' gChampsAModifier becomes naDescription before the edit path runs.
    ''' </summary>
    Private Sub Lbl_Feuille0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille0.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille1.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille1.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille2.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille2.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille3.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille3.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille4.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille4.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille5.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille6_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille6.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille6.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille7.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille7.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille8.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille8.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille9.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille9.Name, 12, 2))
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Two-digit names work the same way: "Lbl_Feuille10" gives "10", which selects naClients.
    ''' </summary>
    Private Sub Lbl_Feuille10_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille10.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille10.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille11_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille11.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille11.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille12_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille12.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille12.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille13_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille13.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille13.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille14_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille14.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille14.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille15_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille15.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille15.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille16_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille16.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille16.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille17_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille17.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille17.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille18_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille18.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille18.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille19_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille19.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille19.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille20_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille20.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille20.Name, 12, 2))
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Runs on LanguageChanged; resets the designer texts, then re-applies the titles stored at
    ''' load and reloads the sheet. The Nothing check matters because the event can arrive before
    ''' Load has filled the title arrays.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(217, "Gestion des niveaux d'accès")
        btnAjouter.Text = ml_string(25, "Ajouter")
        btnModifier.Text = ml_string(27, "Modifier")
        btnSupprimer.Text = ml_string(26, "Supprimer")
        GroupBox1.Text = ml_string(29, "Recherche")
        Label1.Text = ml_string(122, "Niveaux d'accès")
        Lbl_Feuille0.Text = ml_string(131, "Label2")
        Lbl_Feuille1.Text = ml_string(28, "Label1")
        Lbl_Feuille10.Text = ml_string(28, "Label1")
        Lbl_Feuille11.Text = ml_string(28, "Label1")
        Lbl_Feuille12.Text = ml_string(28, "Label1")
        Lbl_Feuille13.Text = ml_string(33, "Label13")
        Lbl_Feuille14.Text = ml_string(34, "Label21")
        Lbl_Feuille2.Text = ml_string(28, "Label1")
        Lbl_Feuille3.Text = ml_string(28, "Label1")
        Lbl_Feuille4.Text = ml_string(28, "Label1")
        Lbl_Feuille5.Text = ml_string(28, "Label1")
        Lbl_Feuille6.Text = ml_string(28, "Label1")
        Lbl_Feuille7.Text = ml_string(28, "Label1")
        Lbl_Feuille8.Text = ml_string(28, "Label1")
        Lbl_Feuille9.Text = ml_string(32, "Label5")
        Lbl_RecCnt.Text = ml_string(28, "Label1")
        LblAff_Feuille0.Text = ml_string(31, "Label2")
        LblAff_Feuille1.Text = ml_string(28, "Label1")
        LblAff_Feuille10.Text = ml_string(28, "Label1")
        LblAff_Feuille11.Text = ml_string(28, "Label1")
        LblAff_Feuille12.Text = ml_string(28, "Label1")
        LblAff_Feuille13.Text = ml_string(28, "Label1")
        LblAff_Feuille14.Text = ml_string(28, "Label1")
        LblAff_Feuille2.Text = ml_string(28, "Label1")
        LblAff_Feuille3.Text = ml_string(28, "Label1")
        LblAff_Feuille4.Text = ml_string(28, "Label1")
        LblAff_Feuille5.Text = ml_string(28, "Label1")
        LblAff_Feuille6.Text = ml_string(28, "Label1")
        LblAff_Feuille7.Text = ml_string(28, "Label1")
        LblAff_Feuille8.Text = ml_string(28, "Label1")
        LblAff_Feuille9.Text = ml_string(28, "Label1")
        LblAff_Rech0.Text = ml_string(28, "Label1")
        LblAff_Rech1.Text = ml_string(31, "Label2")
        If sTitreChampsFeuille IsNot Nothing Then
            FillLabelsFeuille()
            RefreshFeuille()
        End If
    End Sub

    ''' <summary>
    ''' Subscribes to the shared LanguageChanged event after InitializeComponent, since the handler
    ''' writes to the designer controls.
    ''' </summary>
    Public Sub New()
        '
        ' The Me.InitializeComponent call is required for Windows Forms designer support.

        InitializeComponent()
        '
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        '
        ' Add any initialization after the initializeComponent() call.

    End Sub

    ''' <summary>
    ''' Unsubscribes on dispose, so the shared event no longer holds this form or calls its handler
    ''' on disposed controls.
    ''' </summary>
    Private Sub Frm_NiveauxAcces_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

End Class
