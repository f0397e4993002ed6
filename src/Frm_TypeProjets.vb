Imports System.Data.SqlClient
Imports System.Data.Oledb
Imports System.Drawing.Drawing2D
Imports TenTec.Windows.iGridLib
Imports MlRuntime

''' <summary>
''' Screen listing project categories. The grid shows tpDescription in column 0 and the sequence
''' number in column 1, which is hidden but read through Cells(1) everywhere. The detail labels
''' below it show the row selected in the grid.
''' </summary>
Public Class Frm_TypeProjets
    '*********************************************GRID******************************************************************************************************
    'Total Nbre de champs qui seront affichés dans le datagrid
    Const NB_ChampsGrid As Integer = 1
    'Tableau des champs affichés dans le datagrid et ceux utilisés pour fin de tri
    Private sChampsGrid() As String
    'Tableau des descriptions des champs  affichés dans le datagrid
    Private sTitreChampsGrid() As String
    'Tableau des champs utilisés pour fin de tri par click de la colonne header du datagrid
    Private sChampsTriGrid() As String
    'Tableau des largeurs de chaque colonne
    Private LargeurColGrid() As Double
    'Tableau des types de champs
    Private sTypeChampsGrid() As String


    '*********************************************FEUILLE******************************************************************************************************
    'Nbre de champs dans feuille 
    Public Const NB_ChampsFeuille As Integer = 63
    'Tableau des champs 
    Public sChampsFeuille() As String
    'Tableau des descriptions des champs
    Public sTitreChampsFeuille() As String
    'Tableau des types de champs 
    Public sTypeChampsFeuille() As String

    '*********************************************RECHERCHE****************************************************************************************************
    'Total Nbre de champs qui seront affichés dans le groupe de recherche
    Public Const NB_ChampsRecherche As Integer = 2
    'Tableau des champs 
    Private sChampsRecherche() As String
    'Tableau des descriptions des champs 
    Private sTitreChampsRecherche() As String
    'Tableau des types de champs 
    Private sTypeChampsRecherche() As String
    'Mémoire du texte recherché pour fin de vérif. de changement
    Private sMemChampsRecherche() As String

    '*******************************************GROUPE OPTIONS****************************************************************************************************
    'Nbre Total de groupe options dans la feuille - Désigné par n#
    Public Const NB_GroupeOptions As Integer = 0
    ''' <summary>
    ''' Count of rows in sListeRadioButtons that RefreshFeuille scans for "option" fields.
    ''' </summary>
    Private NB_TotalRadioButtonsFeuille As Integer
    'Array contenant les radio buttons dans la feuille. La première dimension est le no du radio buttons.
    'La deuxième dimension est la colonne 0 = NoChamps, colonne 1 = ValeurPourCeChamps et Colonne 2 = NomLabel ou seront 
    'affichés dans la feuille la valeur du radio button. (voir fonction remplissage de Lbl_Feuille&0)
    Public sListeRadioButtons As Object(,)   'Désigné par ROnn ou nn est le numéro de la liste dans la feuille
    'Array contenant les titres des groupe option ou radio button. La première colonne contient le nom du groupe option et la
    'deuxième colonne contient la liste des no de champs contenus dans ce groupe option, séparés par un point-virgule (;).
    Public sListeGroupeOptions As String(,)  'Désigné par FRC

    '*******************************************VARIABLES DIVERSES****************************************************************************************************
    Public sTable As String = "TYPEPROJETS" 'Nom de la table principale utilisé pour le remplissage du grid
    ''' <summary>
    ''' Table that btnSupprimer_Click deletes from. It can differ from sTable when sTable is a view.
    ''' </summary>
    Public sTableSeule As String = "TYPEPROJETS" 'Nom de la table utilisé en cas d'effacement
    ''' <summary>
    ''' Key column used both in the DELETE and as the trailing field read back in RefreshFeuille.
    ''' </summary>
    Public sChampsRef As String = "tpNoSeq" 'Champs de sTableSeule utilisé pour les effacements
    ''' <summary>
    ''' Passed to RetClauseWHERESelonRech with every search. Left empty here because the table is
    ''' read directly.
    ''' </summary>
    Public sClauseGroupBy As String = "" 'Utilisation dans les vues
    ''' <summary>
    ''' Number of entries filled in the second dimension of sTablSelectedRows. It is 0 when no row
    ''' is selected.
    ''' </summary>
    Private NB_SelectedRowsEnCours As Integer 'Garde le total de selectedrows en cours
    ''' <summary>
    ''' Index (0, n) holds the grid row position and (1, n) the sequence number of the n-th selected
    ''' row. RefreshGrid reselects by position, and the delete uses the sequence number.
    ''' </summary>
    Private sTablSelectedRows(,) As Integer ' Mémorise les rows sélectionnées au cas où l'usager vienne de modifier des valeurs 1ère Colonne = no de la row sélectionnée selon la vue en cours, 2e colonne = no seq
    ''' <summary>
    ''' Set by RefreshFeuille from the selected row. 0 means nothing is selected, and ModifierEnreg
    ''' then opens no dialog.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer
    ''' <summary>
    ''' Reader filled by LectureFBReader for the selected row. Fields are read by position in
    ''' sChampsFeuille order.
    ''' </summary>
    Dim FBReader As OleDb.OleDbDataReader 'Lecteur de table qui nous permet de remplir la feuille
    Dim FbComm As New OleDbCommand
    ''' <summary>
    ''' Points at the default instance of the add/edit dialog as it exists at load time.
    ''' </summary>
    Dim FeuilleAjoutModif As Form
    ''' <summary>
    ''' One entry per search field, refreshed from the search boxes by RetTexteRech before each
    ''' WHERE clause is built.
    ''' </summary>
    Public sTxt_Rech() As String

    '****************************************************FORM LOAD****************************************************************

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Redimensionnement des tableaux des champs selon le nombre de champs prédéfinit
        ReDim sChampsGrid(NB_ChampsGrid - 1)
        ' ReDim takes the upper bound, so each array gets exactly its count of slots. For example,
        ' NB_ChampsFeuille 63 gives indices 0 to 62.
        ReDim sTitreChampsGrid(NB_ChampsGrid - 1)
        ReDim sChampsTriGrid(NB_ChampsGrid - 1)
        ReDim sTypeChampsGrid(NB_ChampsGrid - 1)
        ReDim LargeurColGrid(NB_ChampsGrid - 1)
        ReDim sChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sTitreChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sTypeChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTitreChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTypeChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sMemChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTxt_Rech(NB_ChampsRecherche - 1)


        'Titre de la feuille
        Me.Text = ml_string(260, "Gestion des catégories de projets")
        '************************************************DATAGRID****************************************************************************************************
        'Déclaration des champs du grid et leur titre à afficher dans la colonne
        '(Pour fin de synchronisation, le premier champs dans le tableau doit être le nom réel en Francais sans accent ni caractères de controle)
        sChampsGrid(0) = "tpDescription" : sTitreChampsGrid(0) = ml_string(43, "Description")
        'Déclaration du type de champ, si c'est une string, inscrire texte, sinon argent, sinon nombre.
        'Si on a un montant avec décimal, inscrire le nombre de décimal après argent,ex: argent2, argent3
        'Si on a un nombre avec décimal, inscrire le nombre de décimal  après nombre,ex : nombre2  nombre3
        'si nombre sans aucun décimal, inscrire juste nombre
        'si on ne veut pas d'espace pour la virgule, mettre nombre2_ ou argent2_
        'Si on a une date, inscrire date
        'Si on a un heure inscrire heure
        sTypeChampsGrid(0) = "texte"
        'Déclaration de la largeur de chacune des colonnes (laisser tel quel pour utiliser ValeurParDefautGrid, sinon mettre largeur)
        Dim i As Integer
        ' Default width by type. Column 0 is overridden to 283 right after the loop.
        For i = 0 To NB_ChampsGrid - 1
            If sTypeChampsGrid(i) = "texte" Then
                LargeurColGrid(i) = 100
            End If
            If sTypeChampsGrid(i) = "date" Then
                LargeurColGrid(i) = 80
            End If
            If sTypeChampsGrid(i) = "heure" Then
                LargeurColGrid(i) = 45
            End If
            If sTypeChampsGrid(i) = "heure:ss" Then
                LargeurColGrid(i) = 60
            End If
            If sTypeChampsGrid(i) Like "argent*" Then
                LargeurColGrid(i) = 80
            End If
            If sTypeChampsGrid(i) Like "nombre*" Then
                LargeurColGrid(i) = 80
            End If
            If sTypeChampsGrid(i) = "chemin_image" Then
                LargeurColGrid(i) = 200
            End If
        Next
        'Largeur de la colonne Description
        LargeurColGrid(0) = 283
        '************************************************FEUILLE****************************************************************************************************

        'Déclaration des champs de la feuille.

        sChampsFeuille(0) = "tpDescrAbr"
        ' The index here must match the number in the Lbl_Feuille label name. RefreshFeuille puts
        ' field i into Lbl_Feuille{i}, and a double-click on Lbl_Feuille{i} edits
        ' sChampsFeuille(i).
        sChampsFeuille(1) = "tpDescription"
        sChampsFeuille(2) = "tpNote"
        'Codes d'activités
        sChampsFeuille(3) = "tpDescrCode0"
        ' Activity code k sits at index 3 + k and is titled k + 1. For example, tpDescrCode5 is
        ' index 8, shown as "6 :".
        sChampsFeuille(4) = "tpDescrCode1"
        sChampsFeuille(5) = "tpDescrCode2"
        sChampsFeuille(6) = "tpDescrCode3"
        sChampsFeuille(7) = "tpDescrCode4"
        sChampsFeuille(8) = "tpDescrCode5"
        sChampsFeuille(9) = "tpDescrCode6"
        sChampsFeuille(10) = "tpDescrCode7"
        sChampsFeuille(11) = "tpDescrCode8"
        sChampsFeuille(12) = "tpDescrCode9"
        sChampsFeuille(13) = "tpDescrCode10"
        sChampsFeuille(14) = "tpDescrCode11"
        sChampsFeuille(15) = "tpDescrCode12"
        sChampsFeuille(16) = "tpDescrCode13"
        sChampsFeuille(17) = "tpDescrCode14"
        sChampsFeuille(18) = "tpDescrCode15"
        sChampsFeuille(19) = "tpDescrCode16"
        sChampsFeuille(20) = "tpDescrCode17"
        sChampsFeuille(21) = "tpDescrCode18"
        sChampsFeuille(22) = "tpDescrCode19"
        sChampsFeuille(23) = "tpDescrCode20"
        sChampsFeuille(24) = "tpDescrCode21"
        sChampsFeuille(25) = "tpDescrCode22"
        sChampsFeuille(26) = "tpDescrCode23"
        sChampsFeuille(27) = "tpDescrCode24"
        sChampsFeuille(28) = "tpDescrCode25"
        sChampsFeuille(29) = "tpDescrCode26"
        sChampsFeuille(30) = "tpDescrCode27"
        sChampsFeuille(31) = "tpDescrCode28"
        sChampsFeuille(32) = "tpDescrCode29"

        'Taux de facturation
        sChampsFeuille(33) = "tpCode0TauxFacturation"
        ' Billing rate for code k sits at index 33 + k. For example, tpCode5TauxFacturation is
        ' index 38, which pairs with tpDescrCode5 at index 8. Inserting a field shifts both
        ' blocks.
        sChampsFeuille(34) = "tpCode1TauxFacturation"
        sChampsFeuille(35) = "tpCode2TauxFacturation"
        sChampsFeuille(36) = "tpCode3TauxFacturation"
        sChampsFeuille(37) = "tpCode4TauxFacturation"
        sChampsFeuille(38) = "tpCode5TauxFacturation"
        sChampsFeuille(39) = "tpCode6TauxFacturation"
        sChampsFeuille(40) = "tpCode7TauxFacturation"
        sChampsFeuille(41) = "tpCode8TauxFacturation"
        sChampsFeuille(42) = "tpCode9TauxFacturation"
        sChampsFeuille(43) = "tpCode10TauxFacturation"
        sChampsFeuille(44) = "tpCode11TauxFacturation"
        sChampsFeuille(45) = "tpCode12TauxFacturation"
        sChampsFeuille(46) = "tpCode13TauxFacturation"
        sChampsFeuille(47) = "tpCode14TauxFacturation"
        sChampsFeuille(48) = "tpCode15TauxFacturation"
        sChampsFeuille(49) = "tpCode16TauxFacturation"
        sChampsFeuille(50) = "tpCode17TauxFacturation"
        sChampsFeuille(51) = "tpCode18TauxFacturation"
        sChampsFeuille(52) = "tpCode19TauxFacturation"
        sChampsFeuille(53) = "tpCode20TauxFacturation"
        sChampsFeuille(54) = "tpCode21TauxFacturation"
        sChampsFeuille(55) = "tpCode22TauxFacturation"
        sChampsFeuille(56) = "tpCode23TauxFacturation"
        sChampsFeuille(57) = "tpCode24TauxFacturation"
        sChampsFeuille(58) = "tpCode25TauxFacturation"
        sChampsFeuille(59) = "tpCode26TauxFacturation"
        sChampsFeuille(60) = "tpCode27TauxFacturation"
        sChampsFeuille(61) = "tpCode28TauxFacturation"
        sChampsFeuille(62) = "tpCode29TauxFacturation"

        'Déclaration des titres des label de la feuille qui serviront à donner la signification du contenu
        sTitreChampsFeuille(0) = ml_string(261, "Description abrégée (2 charactères max.) :")
        ' Only indices 0 to 32 get a title, since there are no LblAff_Feuille labels for the rate
        ' fields 33 to 62.
        sTitreChampsFeuille(1) = ml_string(262, "Description (1 ou 2 mots) :")
        sTitreChampsFeuille(2) = ml_string(157, "Note :")

        'Codes d'activités
        sTitreChampsFeuille(3) = "1 :"
        sTitreChampsFeuille(4) = "2 :"
        sTitreChampsFeuille(5) = "3 :"
        sTitreChampsFeuille(6) = "4 :"
        sTitreChampsFeuille(7) = "5 :"
        sTitreChampsFeuille(8) = "6 :"
        sTitreChampsFeuille(9) = "7 :"
        sTitreChampsFeuille(10) = "8 :"
        sTitreChampsFeuille(11) = "9 :"
        sTitreChampsFeuille(12) = "10 :"
        sTitreChampsFeuille(13) = "11 :"
        sTitreChampsFeuille(14) = "12 :"
        sTitreChampsFeuille(15) = "13 :"
        sTitreChampsFeuille(16) = "14 :"
        sTitreChampsFeuille(17) = "15 :"
        sTitreChampsFeuille(18) = "16 :"
        sTitreChampsFeuille(19) = "17 :"
        sTitreChampsFeuille(20) = "18 :"
        sTitreChampsFeuille(21) = "19 :"
        sTitreChampsFeuille(22) = "20 :"
        sTitreChampsFeuille(23) = "21 :"
        sTitreChampsFeuille(24) = "22 :"
        sTitreChampsFeuille(25) = "23 :"
        sTitreChampsFeuille(26) = "24 :"
        sTitreChampsFeuille(27) = "25 :"
        sTitreChampsFeuille(28) = "26 :"
        sTitreChampsFeuille(29) = "27 :"
        sTitreChampsFeuille(30) = "28 :"
        sTitreChampsFeuille(31) = "29 :"
        sTitreChampsFeuille(32) = "30 :"

        'Déclaration des types des champs de la feuille
        'Si on a une string, inscrire "texte", sinon "argent", sinon nombre
        'Si on a un montant avec décimal, inscrire le nombre de décimal après argent,ex: argent2, argent3
        'Si on a un nombre avec décimal, inscrire le nombre de décimal  après nombre,ex : nombre2  nombre3
        'si nombre sans aucun décimal, inscrire juste nombre
        'si ne veut pas de virgule, inscrire nombre2_ ou argent2_(si on veut enlever des espaces laissés pour la virgule)
        'Si on a une date, inscrire date
        'Si option, inscrire option, et il faut être certain d'inscrire la bonne information dans la fonction de remplissage du groupe option
        'Si heure, inscrire heure, si heure avec secondes, inscrire heure:ss
        'Si image, inscrire image
        'Si date et heure inscrire date/heure
        'Si date et heure avec secondes inscrire date/heure:ss
        sTypeChampsFeuille(0) = "texte"
        ' Only the types listed in RefreshFeuille's check are shown in a label. Any other string
        ' leaves the label untouched.
        sTypeChampsFeuille(1) = "texte"
        sTypeChampsFeuille(2) = "texte"
        'Codes d'activités
        sTypeChampsFeuille(3) = "texte"
        sTypeChampsFeuille(4) = "texte"
        sTypeChampsFeuille(5) = "texte"
        sTypeChampsFeuille(6) = "texte"
        sTypeChampsFeuille(7) = "texte"
        sTypeChampsFeuille(8) = "texte"
        sTypeChampsFeuille(9) = "texte"
        sTypeChampsFeuille(10) = "texte"
        sTypeChampsFeuille(11) = "texte"
        sTypeChampsFeuille(12) = "texte"
        sTypeChampsFeuille(13) = "texte"
        sTypeChampsFeuille(14) = "texte"
        sTypeChampsFeuille(15) = "texte"
        sTypeChampsFeuille(16) = "texte"
        sTypeChampsFeuille(17) = "texte"
        sTypeChampsFeuille(18) = "texte"
        sTypeChampsFeuille(19) = "texte"
        sTypeChampsFeuille(20) = "texte"
        sTypeChampsFeuille(21) = "texte"
        sTypeChampsFeuille(22) = "texte"
        sTypeChampsFeuille(23) = "texte"
        sTypeChampsFeuille(24) = "texte"
        sTypeChampsFeuille(25) = "texte"
        sTypeChampsFeuille(26) = "texte"
        sTypeChampsFeuille(27) = "texte"
        sTypeChampsFeuille(28) = "texte"
        sTypeChampsFeuille(29) = "texte"
        sTypeChampsFeuille(30) = "texte"
        sTypeChampsFeuille(31) = "texte"
        sTypeChampsFeuille(32) = "texte"

        'Taux de facturation
        sTypeChampsFeuille(33) = "argent2"
        ' "argent2" shows a currency with 2 decimals. The digit after "argent" becomes the format
        ' precision ("c2"), and a rate of 0 is shown as blank.
        sTypeChampsFeuille(34) = "argent2"
        sTypeChampsFeuille(35) = "argent2"
        sTypeChampsFeuille(36) = "argent2"
        sTypeChampsFeuille(37) = "argent2"
        sTypeChampsFeuille(38) = "argent2"
        sTypeChampsFeuille(39) = "argent2"
        sTypeChampsFeuille(40) = "argent2"
        sTypeChampsFeuille(41) = "argent2"
        sTypeChampsFeuille(42) = "argent2"
        sTypeChampsFeuille(43) = "argent2"
        sTypeChampsFeuille(44) = "argent2"
        sTypeChampsFeuille(45) = "argent2"
        sTypeChampsFeuille(46) = "argent2"
        sTypeChampsFeuille(47) = "argent2"
        sTypeChampsFeuille(48) = "argent2"
        sTypeChampsFeuille(49) = "argent2"
        sTypeChampsFeuille(50) = "argent2"
        sTypeChampsFeuille(51) = "argent2"
        sTypeChampsFeuille(52) = "argent2"
        sTypeChampsFeuille(53) = "argent2"
        sTypeChampsFeuille(54) = "argent2"
        sTypeChampsFeuille(55) = "argent2"
        sTypeChampsFeuille(56) = "argent2"
        sTypeChampsFeuille(57) = "argent2"
        sTypeChampsFeuille(58) = "argent2"
        sTypeChampsFeuille(59) = "argent2"
        sTypeChampsFeuille(60) = "argent2"
        sTypeChampsFeuille(61) = "argent2"
        sTypeChampsFeuille(62) = "argent2"

        '************************************************RECHERCHE****************************************************************************************************

        'Déclaration des champs sur lesquels portent les recherches

        sChampsRecherche(0) = "tpDescrAbr"
        ' These fields must stay in the same order as Txt_Rech0 and Txt_Rech1, since box i filters
        ' on sChampsRecherche(i).
        sChampsRecherche(1) = "tpDescription"

        'Déclaration des titres des champs de recherche qui seront affichés dans la feuille
        sTitreChampsRecherche(0) = ml_string(761, "Description abr. :")
        sTitreChampsRecherche(1) = ml_string(181, "Description :")

        'Déclaration des types des champs de la feuille 
        'Si on a une String ou date: inscrire "texte"
        'Si on a un nombre on inscrire "nombre"
        'Si option inscrire option
        sTypeChampsRecherche(0) = "texte"
        sTypeChampsRecherche(1) = "texte"

        'Ajouter UPPER devant les champs STRING afin de faire les recherches insensibles à la case et au accents
        Dim n As Integer
        ' Wraps each search field in UPPER() so comparisons are made in upper case. This must run
        ' once only, after the names are set, or the wrap is doubled.
        For n = 0 To NB_ChampsRecherche - 1
            sChampsRecherche(n) = "UPPER(" & sChampsRecherche(n) & ")"
        Next

        '************************************************FENETRE MESSAGE****************************************************************************************************
        'Déclaration des forms
        FeuilleAjoutModif = Frm_TypeProjetsAjoutModif
        '************************************************FEUILLE****************************************************************************************************
        FillLabelsFeuille()
        ' First load applies headers, widths and formats, and selects the first row so the details
        ' are filled.
        RefreshGrid(True, , , True)

        ' Access level 2 is read-only and level 3 allows changes. Any other value leaves the
        ' buttons as set in the designer. ModifierEnreg also checks btnModifier.Enabled, so a
        ' read-only user cannot edit by double-clicking either.
        If gNA_TypeProjets = 2 Then
            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False
        ElseIf gNA_TypeProjets = 3 Then
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True
        End If

    End Sub
    '***************************************************KEYDOWN*******************************************************************************************

    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so the form sees each key before the search box does. The box text is
        ' saved here, before the keystroke changes it, so KeyUp can tell whether the text really
        ' changed.
        Dim tControl As Control
        Dim UnControl As Control
        Dim i As Integer


        'Parcourir tous les contrôles du form
        For Each tControl In Me.Controls
            If tControl.Name = "GroupBox1" Then
                For Each UnControl In tControl.Controls
                    If UnControl.Name Like "Txt_Rech*" Then
                        'Trouver le contrôle qui a le même nom que le label et qui débute par Txt_Rech
                        For i = 0 To NB_ChampsRecherche - 1
                            If UnControl.Name = "Txt_Rech" & i.ToString Then
                                sMemChampsRecherche(i) = UnControl.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    '***************************************************KEYUP******************************************************************************************
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Refreshes the grid only when the focused search box's text differs from what KeyDown
        ' saved. Arrow keys, Shift and similar keys therefore do not trigger a query.
        Dim tControl As Control
        Dim UnControl As Control
        Dim i As Integer
        Dim bFnRefresh As Boolean


        'Parcourir tous les contrôles du form
        For Each tControl In Me.Controls
            If tControl.Name = "GroupBox1" Then
                For Each UnControl In tControl.Controls
                    If UnControl.Name Like "Txt_Rech*" Then
                        'Trouver le contrôle qui a le même nom que le label et qui débute par Txt_Rech
                        For i = 0 To NB_ChampsRecherche - 1
                            ' Only the box with focus counts, so a single key release triggers at
                            ' most one refresh.
                            If UnControl.Name = "Txt_Rech" & i.ToString And UnControl.Focused = True And Not (sMemChampsRecherche(i) = UnControl.Text) Then
                                RefreshGrid()
                                bFnRefresh = True
                                Exit For
                            End If
                        Next
                    End If
                    ' Stops the scan once the grid has been refreshed for this keystroke.
                    If bFnRefresh = True Then Exit For
                Next
            End If
        Next
        bFnRefresh = False
    End Sub

    '*********************************************************FILL LABEL FEUILLE***********************************************************************
    '*************************************************************************************************************************************************************
    Public Sub FillLabelsFeuille()
        ' Search titles and detail titles both come from the arrays filled in Form1_Load. This
        ' must be called after those arrays are set.
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub
    '*********************************************************RETQUERYGRID************************************************************************

    Public Function RetQueryGrid() As String
        Dim sQuery As String
        ' Builds the grid SELECT from the grid fields and the reference field, then appends the
        ' WHERE clause from the current search text.
        sQuery = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        sQuery += RetClauseWHERE()
        Return sQuery
    End Function
    '*********************************************************RetClauseWHERE************************************************************************
    Public Function RetClauseWHERE()
        'Mise à jour de sTxt_Rech
        RetTexteRech(Me, True, GroupBox1)
        Dim sQuery As Object
        ' The search text array must be updated by RetTexteRech before this call, or the previous
        ' search text is used.
        sQuery = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
        Return sQuery
    End Function
    '*********************************************************FILL LABEL RECHERCHE************************************************************************
    '*********************************************************FILL LABEL RECHERCHE************************************************************************

    Public Sub FillLblAff_Rech()
        Dim tControl As Control
        Dim UnControl As Control
        Dim i As Integer

        'Parcourir tous les contrôles du form
        For Each tControl In Me.Controls
            If tControl.Name = "GroupBox1" Then
                For Each UnControl In tControl.Controls
                    If UnControl.Name Like "LblAff_Rech*" Then
                        'Trouver le contrôle qui a le même nom que le label et qui débute par LblAff_Rech
                        For i = 0 To NB_ChampsRecherche - 1
                            ' The pattern has no wildcard, so Like needs the whole name to match.
                            ' LblAff_Rech1 therefore cannot match LblAff_Rech10.
                            If UnControl.Name Like "LblAff_Rech" & i.ToString Then
                                'Placer le texte du label sur le contrôle
                                UnControl.Text = sTitreChampsRecherche(i)
                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    '*********************************************************FILL LABEL FEUILLE************************************************************************
    Public Sub FillLblAff_Feuille()
        ' Detail titles may sit in TabControl pages, in a GroupBox, or directly on the form, so
        ' all three places are scanned. On this form they are in GroupBox2 and on the form itself.
        Dim tControl As Control
        Dim UnControl As Control
        Dim LaTabPage As Control
        Dim i As Integer

        'Parcourir tous les contrôles du form
        For Each tControl In Me.Controls
            'Si le contrôle est un TabControl
            If tControl.Name Like "TabControl*" Then
                'Parcourir tous les TabPage du TabControl
                For Each LaTabPage In tControl.Controls
                    'SI le contrôle est un TabPage 
                    If LaTabPage.Name Like "TabPage*" Then
                        'Parcourir tous les contrôles du ternpage
                        For Each UnControl In LaTabPage.Controls
                            'SI c'est un LblAff_Feuille*
                            If UnControl.Name Like "LblAff_Feuille*" Then
                                ' A full-name match, so LblAff_Feuille1 is not confused with
                                ' LblAff_Feuille10 to LblAff_Feuille19.
                                For i = 0 To NB_ChampsFeuille - 1
                                    'Trouver le contrôle qui a le même nom que le label et qui débute par Txt_Feuille
                                    If UnControl.Name Like "LblAff_Feuille" & i.ToString Then
                                        'Placer le texte du label sur le contrôle
                                        UnControl.Text = sTitreChampsFeuille(i)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            'S'il s'agit de contrôle directement dans le groupbox ou des contrôle directement sur le formulaire
            'SI le contrôle est un GroupBox
            If tControl.Name Like "GroupBox*" Then
                'Parcourir tous les contrôles du GroupBox
                For Each UnControl In tControl.Controls
                    'SI le contrôle est un LblAff_Feuille
                    If UnControl.Name Like "LblAff_Feuille*" Then
                        For i = 0 To NB_ChampsFeuille - 1
                            'Trouver le contrôle qui a le même nom que le label et qui débute par LblAff_Feuille
                            If UnControl.Name Like "LblAff_Feuille" & i.ToString Then
                                'Placer le texte du label sur le contrôle
                                UnControl.Text = sTitreChampsFeuille(i)
                            End If
                        Next
                    End If
                Next
            End If
            ' Labels placed directly on the form, such as LblAff_Feuille0 to LblAff_Feuille2.
            If tControl.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsFeuille - 1
                    'Trouver le contrôle qui a le même nom que le label et qui débute par LblAff_Feuille
                    If tControl.Name Like "LblAff_Feuille" & i.ToString Then
                        'Placer le texte du label sur le contrôle
                        tControl.Text = sTitreChampsFeuille(i)
                    End If
                Next
            End If

        Next


    End Sub

    '*********************************************************REFRESH GRID************************************************************************
    '*********************************************************************************************************************************************************
    'Fonction de refresh des lignes selon la table et les clauses where indiquées
    Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        ' Setting a new DataSource drops the sort, so the sorted column and direction are captured
        ' before the reload and applied again after it.
        Dim sSortOrder As String
        sSortOrder = ""
        Dim LaSortedCol As DataGridViewColumn
        LaSortedCol = DataGridView1.SortedColumn
        Dim MonSortOrder As SortOrder
        MonSortOrder = DataGridView1.SortOrder

        If MonSortOrder = SortOrder.Ascending Then
            sSortOrder = "1"
        ElseIf MonSortOrder = SortOrder.Descending Then
            sSortOrder = "2"
        End If

        Dim lPosRectePositionCourante As Long
        lPosRectePositionCourante = NoSeqEnCours
        Dim TablGrid As New DataTable

        ' The grid is reloaded from the database on every refresh, with the current search filter
        ' applied.
        FillDataGrid(TablGrid, RetQueryGrid())

        With DataGridView1
            .DataSource = TablGrid

            'Remettre le tri par click sur header
            Dim i As Integer
            If LaSortedCol Is Nothing Then
            Else
                ' The old column object belongs to the replaced binding, so the column is found
                ' again by name in the new one.
                For i = 0 To .ColumnCount - 1
                    If .Columns(i).Name = LaSortedCol.Name Then
                        LaSortedCol = .Columns(i)
                        Exit For
                    End If
                Next
                If sSortOrder = "1" Then
                    .Sort(LaSortedCol, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sSortOrder = "2" Then
                    .Sort(LaSortedCol, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            'Mise en forme visuelle du grid
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle = True Or .Columns(1).Visible Then
                For i = 0 To NB_ChampsGrid - 1

                    ' Only the first NB_ChampsGrid columns are formatted. The extra column at
                    ' index 1 is the sequence number.
                    .Columns(i).HeaderText = sTitreChampsGrid(i)

                    'Alignement et format selon le type de champ
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then ' nombre, nombre1, nombre2 ...
                        If sTypeChampsGrid(i) Like "argent*" Then
                            ' Characters 7 onward follow the 6-letter "argent" or "nombre". For
                            ' example, "argent2" gives "c2", while plain "nombre" gives "n" with
                            ' the culture's default precision. Only one digit is read.
                            .Columns(i).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(i) Like "nombre*" Then
                            .Columns(i).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If
                    Select Case sTypeChampsGrid(i)
                        Case "date"
                            .Columns(i).DefaultCellStyle.Format = "d"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure"
                            .Columns(i).DefaultCellStyle.Format = "t"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure:ss"
                            .Columns(i).DefaultCellStyle.Format = "T"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select
                    .Columns(i).Width = LargeurColGrid(i)
                Next
                ' Column 1 holds the sequence number. It is hidden from the user but still read
                ' through Cells(1).
                .Columns(1).Visible = False
            End If

            'Rafraichir l'affichage des données
            .RefreshEdit()

            'Pointage de la bonne ligne
            If bPointeSurEnregModifie = True Then
                ' Reselects by the row positions saved in sTablSelectedRows(0, n), not by sequence
                ' number.
                .ClearSelection()
                For i = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, i)).Selected = True
                Next
            End If
            If bPointeSurDernierEnreg = True Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If
            ' Guarded by the row count, so an empty result selects nothing.
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

            ' 0 means "not requested", so the first row is reached through bPointeSurPremierEnreg
            ' instead. A position past the end falls back to the last row, which is the case after
            ' deleting the final row.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For i = 0 To .Rows.Count - 1
                    ' Compares against the hidden sequence number column. Every matching row is
                    ' selected.
                    If .Rows(i).Cells(1).Value = NoSeqAPointer Then
                        .Rows(i).Selected = True
                    End If
                Next
            End If

            'Pour afficher la première position de RecordSet
            Try
                'Poiçtionner la liste sur la première ligne
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try
        End With

        ' Runs after the selection is set, so the detail labels follow the newly selected row.
        RefreshFeuille()
    End Sub

    '*********************************************************REFRESH FEUILLE************************************************************************
    '***********************************************************************************************************************************************************
    'Cette fonction sert à remplir la feuille lorsqu'une ligne est pointée
    Sub RefreshFeuille()
        'Array utilitaire
        Dim i As Integer
        Dim j As Integer
        Dim MesControles As Control
        Dim MesControlesSimple As Control
        Dim LaTabPage As Control
        Dim MonLabel As Label
        Dim MonPictureBox As PictureBox
        Dim MesControlesLabels As New List(Of Label)
        Dim MesControlesPictureBox As New List(Of PictureBox)

        'Parcourir tous les contrôles du form
        For Each MesControles In Me.Controls
            ' Collects the detail labels and picture boxes placed directly on the form. Those
            ' inside tab pages and group boxes are added by the next loop.
            If TypeOf MesControles Is Label And MesControles.Name Like "Lbl_Feuille*" Then
                MesControlesLabels.Add(MesControles)
            ElseIf TypeOf MesControles Is PictureBox And MesControles.Name Like "PictureBox*" Then
                MesControlesPictureBox.Add(MesControles)
            End If
        Next

        'Parcourir tous les contrôles du form pour host
        For Each MesControles In Me.Controls
            'Si le contrôle est un TabControl
            If MesControles.Name Like "TabControl*" Then
                'Parcourir tous les TabPage du TabControl
                For Each LaTabPage In MesControles.Controls
                    'SI le contrôle est un TabPage 
                    If LaTabPage.Name Like "TabPage*" Then
                        'Parcourir tous les contrôles du ternpage
                        For Each MesControlesSimple In LaTabPage.Controls
                            'SI c'est un Label
                            If TypeOf MesControlesSimple Is Label And MesControlesSimple.Name Like "Lbl_Feuille*" Then
                                MesControlesLabels.Add(MesControlesSimple)
                            End If
                        Next
                    End If
                    'Suivant SI le contrôle est un TabPage
                Next
                'Suivant TabPage trouvé dans le Tabcontrol
            End If

            'S'il s'agit de contrôle directement dans le groupbox ou des contrôle directement sur le formulaire
            'SI le contrôle est un GroupBox
            If MesControles.Name Like "GroupBox*" Then
                'Parcourir tous les label du groupe
                For Each MesControlesSimple In MesControles.Controls
                    'SI said contrôle est un Label
                    If TypeOf MesControlesSimple Is Label And MesControlesSimple.Name Like "Lbl_Feuille*" Then
                        'ajouter le Label à la collection du grid en cours
                        MesControlesLabels.Add(MesControlesSimple)
                    End If
                Next
            End If
        Next

        i = 0 'Réinitialiser la valeur de la variable
        j = 0 'Rénitialiser la valeur de la variable
        ' With no selected row, the else branch shows N/A and resets NoSeqEnCours to 0.
        If DataGridView1.SelectedRows.Count > 0 Then
            'Pour chaque ligne sélectionnée, prendre la première seulement car c'est elle qui aura l'ancrage.
            Call LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(1).Value, NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), Nothing)
            ' Moves to the single row for the selected sequence number. Fields are then read by
            ' index in sChampsFeuille order.
            FBReader.Read()
            'Boucler pour mettre le contenu des contrôle dans la feuille
            For i = 0 To NB_ChampsFeuille - 1
                ' The label for field i is found from the characters at position 12 of its name,
                ' right after the 11-character prefix Lbl_Feuille. For example, Lbl_Feuille38
                ' gives "38", so field numbers must stay below 100.
                If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" _
                    Or sTypeChampsFeuille(i) = "texte" Or sTypeChampsFeuille(i) = "date" Or sTypeChampsFeuille(i) = "heure" _
                    Or sTypeChampsFeuille(i) Like "option*" Or sTypeChampsFeuille(i) = "heure:ss" _
                    Or sTypeChampsFeuille(i) = "date/heure" Or sTypeChampsFeuille(i) = "date/heure:ss" _
                    Or sTypeChampsFeuille(i) = "chemin_image" Or sTypeChampsFeuille(i) = "bool" Then
                    'Parcourir tous les contrôles du Array des Label 
                    For Each MonLabel In MesControlesLabels
                        'SI c'est le bon numéro
                        If Mid(MonLabel.Name, 12, 2) = i.ToString Then
                            Select Case sTypeChampsFeuille(i)
                                Case "texte"

                                    ' A database null becomes an empty string here.
                                    MonLabel.Text = FBReader.GetValue(i).ToString
                                Case "date"
                                    ' A null date is shown as N/D instead of raising an error.
                                    If FBReader(i) Is DBNull.Value Then
                                        MonLabel.Text = "N/D"
                                    Else
                                        MonLabel.Text = Format(FBReader.GetDateTime(i), "d")
                                    End If
                                Case "heure"
                                    MonLabel.Text = Format(FBReader.GetDateTime(i), "t")
                                Case "heure:ss"
                                    MonLabel.Text = Format(FBReader.GetDateTime(i), "T")
                                Case "chemin_image"
                                    MonLabel.Text = FBReader.GetValue(i).ToString
                                Case "bool"
                                    If FBReader.GetValue(i) = "1" Then
                                        MonLabel.Visible = True
                                    ElseIf FBReader.GetValue(i) = "0" Then
                                        MonLabel.Visible = False
                                    End If

                            End Select

                            ' Money and number types have no branch in the Select above, so their
                            ' text is set only here.
                            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                                'Alignement et format selon le type de champ
                                If sTypeChampsFeuille(i) Like "argent*" Then 'nombre, nombre1, nombre2 ...
                                    ' A rate of 0 is left blank. Any other value uses the
                                    ' culture's currency format with the precision taken from the
                                    ' type, for example "c2".
                                    If FBReader.GetValue(i) = 0 Then
                                        MonLabel.Text = ""
                                    Else
                                        MonLabel.Text = Format(FBReader.GetValue(i), "c" & Mid(sTypeChampsFeuille(i), 7, 1))
                                    End If
                                End If
                                If sTypeChampsFeuille(i) Like "nombre*" Then
                                    MonLabel.Text = Format(FBReader.GetValue(i), "n" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                MonLabel.TextAlign = ContentAlignment.MiddleRight
                            End If

                            'Traitement spéciale pour les options 
                            If sTypeChampsFeuille(i) Like "option*" Then
                                For j = 0 To NB_TotalRadioButtonsFeuille - 1
                                    If sListeRadioButtons(j, 0) = i And sListeRadioButtons(j, 1) = FBReader.GetValue(i) Then
                                        MonLabel.Text = sListeRadioButtons(j, 2)
                                    End If
                                Next
                            End If
                            ' Each field fills one label only.
                            Exit For
                        End If 'SI c'est le bon numéro de contrôle
                    Next 'Next contrôle trouvé dans le control Array
                End If

                If sTypeChampsFeuille(i) = "image" Then
                    'Parcourir tous les contrôles du Array des Picturebox
                    For Each MonPictureBox In MesControlesPictureBox
                        'SI c'est le bon numéro
                        If Mid(MonPictureBox.Name, 11, 2) = i.ToString Then
                            Try
                                ' A missing or unreadable image file leaves the box empty instead
                                ' of raising an error.
                                MonPictureBox.Image = System.Drawing.Bitmap.FromFile(FBReader.GetString(i))
                            Catch
                                MonPictureBox.Image = Nothing
                            End Try
                        End If
                    Next 'Next contrôle trouvé dans le control Array
                End If
            Next

            'Mettre à jour la variable de no seq en cours et de la rangée active (Nbre de lignes reçues)
            NoSeqEnCours = FBReader.GetValue(NB_ChampsFeuille)

            'Afficher Record Counter
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
        Else
            'Boucler pour mettre le contenu des contrôle à N/A
            'Parcourir tous les contrôles du form
            For Each MesControles In Me.Controls
                'Si le contrôle est un TabControl
                If MesControles.Name Like "TabControl*" Then
                    'Parcourir tous les TabPage du TabControl
                    For Each LaTabPage In MesControles.Controls
                        'SI le contrôle est un TabPage 
                        If LaTabPage.Name Like "TabPage*" Then
                            'Parcourir tous les contrôles du ternpage
                            For Each MesControlesSimple In LaTabPage.Controls
                                'SI c'est un Label
                                If MesControlesSimple.Name Like "Lbl_Feuille*" Then
                                    ' Labels inside tab pages and group boxes get the literal N/A.
                                    ' Only those placed directly on the form go through ml_string.
                                    MesControlesSimple.Text = "N/A"
                                End If
                            Next
                        End If
                    Next
                End If

                'S'il s'agit de contrôle directement dans le groupbox ou des contrôle directement sur le formulaire
                'SI le contrôle est un GroupBox
                If MesControles.Name Like "GroupBox*" Then
                    'Parcourir tous les label du groupe
                    For Each MesControlesSimple In MesControles.Controls
                        'SI said contrôle est un Label
                        If MesControlesSimple.Name Like "Lbl_Feuille*" Then
                            MesControlesSimple.Text = "N/A"
                        End If
                    Next
                End If

                If MesControles.Name Like "Lbl_Feuille*" Then
                    MesControles.Text = ml_string(182, "N/A")
                End If

            Next
            ' No current record, so ModifierEnreg will not open the dialog.
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If
    End Sub

    '************************************************************************************************************
    '********************************************REMPLIR TABL_SELECTEDROWS*******************************************
    'But : Remplir en entier la variable de tableau qui sert à garder en mémoire les lignes sélectionnées
    '      advenant le cas que l'usager change des valeurs de champs de tri ou la clause where sera affectée 
    '      et que le même enregistrement reste pointé. Cette fonction est lancée de imprimer (utilisée par Preview) 
    '      et Modifier.
    'Entrée : Aucune
    'Retourne : Pas de valeur, mais remplit Tabl_selectedRows(L,C)
    Sub RemplirTabl_sTablSelectedRows()
        ' Runs in two passes because the array must be sized before it is filled. With no
        ' selection, the second dimension is empty and both loops do nothing.
        Dim i As Integer
        Dim j As Integer
        NB_SelectedRowsEnCours = 0

        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                NB_SelectedRowsEnCours += 1
            End If
        Next
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        j = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                sTablSelectedRows(0, j) = i 'Colonne 1 = sa position dans la gridview 
                ' Column 1 is the hidden sequence number.
                sTablSelectedRows(1, j) = DataGridView1.Rows(i).Cells(1).Value 'Colonne 2 = No seq du champ 1 (qui doit toujours être NoSeq)
                j += 1
            End If
        Next
    End Sub

    '********************************************TRAITEMENT DES DOUBLE CLICK*****************************************
    '***************************************************************************************************************
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' The name of the clicked grid field goes to the edit dialog. Only column 0 is visible, and
        ' the row header gives -1, which has no entry in sChampsGrid.
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    '**********************************************TRAITEMENT BOUTON DROIT****************************************************
    '**************************************************************************************************************************
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        ' Clicking a row changes the selection, so the details are reloaded for it.
        RefreshFeuille()
    End Sub

    '**************************************************TRAITEMENT DES KEY UP**********************************************
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Keyboard navigation in the grid also changes the selection.
        RefreshFeuille()
    End Sub

    '**************************************************FONCTION MODIFIER****************************************************
    '***********************************************************************************************************************

    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    '***************************************************FONCTION AJOUTER****************************************************
    '***********************************************************************************************************************
    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    '************************************************FONCTION AJOUTER********************************************
    Public Sub AjouterEnreg()
        ' Sequence number 0 with action 2 tells the dialog to create a new record. ModifierEnreg
        ' uses action 1 with the current number.
        gNoSeqEnCours = 0
        gActionEnCours = 2
        ' Releasing the default instance makes the next reference build a fresh dialog, with no
        ' values left from an earlier use.
        Frm_TypeProjetsAjoutModif = Nothing
        Frm_TypeProjetsAjoutModif.ShowDialog()
    End Sub

    '*************************************************FONCTION MODIFIER******************************************
    Public Sub ModifierEnreg()
        ' Keeps double-clicks from editing when access level 2 has disabled the button.
        If btnModifier.Enabled = False Then Exit Sub
        ' Saves the selected row positions so RefreshGrid can reselect them after the edit.
        Call RemplirTabl_sTablSelectedRows()

        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        ' Nothing selected means no record to edit, so no dialog is shown.
        If gNoSeqEnCours > 0 Then
            Frm_TypeProjetsAjoutModif = Nothing
            Frm_TypeProjetsAjoutModif.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every selected category, but only after confirmation and only where no time entry
    ''' uses it.
    ''' </summary>
    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        'sTablSelectedRows(0,n) =Grid row against sTablSelectedRows(1,n)
        RemplirTabl_sTablSelectedRows()

        Dim i As Integer

        ' With no selection, no question is asked and the delete loop does nothing.
        If NB_SelectedRowsEnCours > 0 Then
            ' MsgBox returns a MsgBoxResult stored as a string. The Case values go through CStr
            ' the same way, so both sides hold the same numeric text.
            Dim sReponse As String = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            '
            Select Case sReponse
                Case CStr(vbNo)
                    Exit Sub
                Case CStr(vbCancel)
                    Exit Sub
            End Select
        End If
        'Faire autant de fois qu'il y a de lignes sélectionnées
        For i = 0 To NB_SelectedRowsEnCours - 1
            ' Counts time entries whose project has this category. Only when the check returns
            ' True is the row deleted, so each selected category is kept or deleted on its own.
            If VerifSiEnregPeutEtreSupprime("SELECT COUNT(etNoSeq) FROM EnregTemps JOIN Projets ON pjNoSeq = etNoProjets WHERE PJNOTYPEPROJET = " & sTablSelectedRows(1, i), sTablSelectedRows(1, i), "TypeProjets", "tpDescription", "tpNoSeq", ml_string(1351, "enregistrement de temps")) = True Then
                'Table principale
                ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i))
            End If
        Next i

        'Après avoir fait les effacements, pointer sur la ligne suivante ou la précédente si la suivante n'existe plus.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            ' The old selection is still in place because the grid has not reloaded yet. Its
            ' position is reused, and RefreshGrid moves it to the last row when that position no
            ' longer exists.
            RefreshGrid(, , , , DataGridView1.SelectedRows(0).Index)
        Else
            ' With one row or fewer, a plain refresh is done without a position.
            RefreshGrid()
        End If

    End Sub

    '*******************************TRAITEMENT DES DOUBLE CLICK________SUR LES LABEL DE LA FEUILLE**************
    '*********************************************************************************************************
    Private Sub Lbl_Feuille0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.DoubleClick
        ' The number taken from the label name is the index of the field in sChampsFeuille, so the
        ' dialog knows which field was double-clicked. Only labels 0 to 32 have such handlers; the
        ' rate labels 33 to 62 do not.
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille0.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille1.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille1.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille2.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille2.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille3.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille3.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille4.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille4.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille5.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille6.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille6.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille7.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille7.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille8.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille8.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille9.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille9.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille10.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille10.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille11.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille11.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille12.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille12.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille13.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille13.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille14.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille14.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille15.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille15.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille16_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille16.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille16.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille17_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille17.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille17.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille18.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille18.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille19.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille19.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille20.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille20.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille21_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille21.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille21.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille22_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille22.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille22.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille23.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille23.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille24_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille24.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille24.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille25_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille25.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille25.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille26_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille26.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille26.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille27_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille27.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille27.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille28_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille28.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille28.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille29_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille29.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille29.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille30_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille30.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille30.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille31_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille31.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille31.Name, 12, 2))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille32_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille32.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille32.Name, 12, 2))
        ModifierEnreg()
    End Sub

#Region "Traduction"
    '************************************************************************************************************
    '*********************************************TRADUCTION*****************************************************
    Private Sub ml_UpdateControls()
        ' Runs on every language change. It sets the form title and labels to these strings, then
        ' applies the field titles again through FillLabelsFeuille once the form is loaded.
        Me.Text = ml_string(260, "Gestion des catégories de projets")
        btnAjouter.Text = ml_string(25, "Ajouter")
        btnModifier.Text = ml_string(27, "Modifier")
        btnSupprimer.Text = ml_string(26, "Supprimer")
        GroupBox1.Text = ml_string(29, "Recherche")
        GroupBox2.Text = ml_string(89, "Codes d'activités")
        Lbl_Feuille0.Text = ml_string(31, "Label2")
        Lbl_Feuille1.Text = ml_string(28, "Label1")
        Lbl_Feuille2.Text = ml_string(28, "Label1")
        Lbl_RecCnt.Text = ml_string(28, "Label1")
        LblAff_Feuille0.Text = ml_string(31, "Label2")
        LblAff_Feuille1.Text = ml_string(28, "Label1")
        LblAff_Feuille10.Text = ml_string(74, "Label10")
        LblAff_Feuille11.Text = ml_string(73, "Label32")
        LblAff_Feuille12.Text = ml_string(72, "Label30")
        LblAff_Feuille13.Text = ml_string(71, "Label28")
        LblAff_Feuille14.Text = ml_string(70, "Label26")
        LblAff_Feuille15.Text = ml_string(69, "Label24")
        LblAff_Feuille16.Text = ml_string(68, "Label22")
        LblAff_Feuille17.Text = ml_string(67, "Label20")
        LblAff_Feuille18.Text = ml_string(66, "Label60")
        LblAff_Feuille19.Text = ml_string(65, "Label58")
        LblAff_Feuille2.Text = ml_string(28, "Label1")
        LblAff_Feuille20.Text = ml_string(64, "Label56")
        LblAff_Feuille21.Text = ml_string(NB_ChampsFeuille, "Label54")
        LblAff_Feuille22.Text = ml_string(62, "Label52")
        LblAff_Feuille23.Text = ml_string(61, "Label50")
        LblAff_Feuille24.Text = ml_string(60, "Label48")
        LblAff_Feuille25.Text = ml_string(59, "Label46")
        LblAff_Feuille26.Text = ml_string(58, "Label44")
        LblAff_Feuille27.Text = ml_string(57, "Label42")
        LblAff_Feuille28.Text = ml_string(56, "Label40")
        LblAff_Feuille29.Text = ml_string(55, "Label38")
        LblAff_Feuille3.Text = ml_string(28, "Label1")
        LblAff_Feuille30.Text = ml_string(54, "Label36")
        LblAff_Feuille31.Text = ml_string(53, "Label34")
        LblAff_Feuille32.Text = ml_string(52, "Label18")
        LblAff_Feuille4.Text = ml_string(80, "Label4")
        LblAff_Feuille5.Text = ml_string(79, "Label8")
        LblAff_Feuille6.Text = ml_string(78, "Label6")
        LblAff_Feuille7.Text = ml_string(77, "Label16")
        LblAff_Feuille8.Text = ml_string(76, "Label14")
        LblAff_Feuille9.Text = ml_string(75, "Label12")
        LblAff_Rech0.Text = ml_string(28, "Label1")
        LblAff_Rech1.Text = ml_string(31, "Label2")
        If sTitreChampsFeuille IsNot Nothing Then
            sTitreChampsFeuille(0) = ml_string(261, "Description abrégée (2 charactères max.) :")
            sTitreChampsFeuille(1) = ml_string(262, "Description (1 ou 2 mots) :")
            sTitreChampsFeuille(2) = ml_string(157, "Note :")
            sTitreChampsRecherche(0) = ml_string(761, "Description abr. :")
            sTitreChampsRecherche(1) = ml_string(181, "Description :")
            FillLabelsFeuille()
            RefreshFeuille()
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent must run before the handler is added, because ml_UpdateControls touches
    ''' the controls.
    ''' </summary>
    Sub New()
        InitializeComponent()
        ' MlRuntime raises LanguageChanged as a shared event, so this form's handler runs for
        ' every language switch.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_TypeProjets_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        ' Closing only this screen. Deletions have already been executed one by one.
        Me.Close()
    End Sub
End Class
