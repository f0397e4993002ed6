''' <summary>
''' Lists employees in a grid and shows the selected employee's details in labels beside it. The
''' layout is driven by parallel arrays that map each grid column, detail field and search field to
''' a database column, a display title and a type string. Form1_Load fills those arrays; RefreshGrid
''' then builds the query from the grid columns and search boxes, binds the result, restores the
''' sort and selection, and hands off to RefreshFeuille. RefreshFeuille reads the full record of the
''' first selected row and writes each field into the label whose name ends in that field's index.
''' Adding and changing go through one modal entry form, with the action, the sequence number and
''' the field to change passed in shared globals. Deletes, edition limits on the employee count and
''' bulk copying of overtime settings run SQL directly from this form.
''' </summary>
Public Class Frm_Employes
    ''' <summary>
    ''' Set by AjouterEnreg, ModifierEnreg and the delete handler when rows were added, changed or
    ''' removed. FormClosed reads it to make the main window dispose its picture, then clears it.
    ''' </summary>
    Private bModifImpliquantRefreshImageMain As Boolean = False

    ' 1- Grid principal
    Private Const NB_ChampsGrid As Integer = 5
    ''' <summary>
    ''' Parallel arrays indexed 0 to NB_ChampsGrid - 1: index i of the SQL expressions, titles, sort
    ''' fields, widths and type strings all describe grid column i. The grid also holds one more
    ''' column, at index NB_ChampsGrid, whose value the code uses as the record's sequence number.
    ''' </summary>
    Private sChampsGrid() As String
    Private sTitreChampsGrid() As String
    Private sChampsTriGrid() As String
    Private LargeurColGrid() As Double
    Private sTypeChampsGrid() As String

    ' 2- Feuille ajout/modif
    Public Const NB_ChampsFeuille As Integer = 36
    ''' <summary>
    ''' Field i of the detail record is read from reader column i and shown in the label named
    ''' Lbl_Feuille followed by i, under the title label LblAff_Feuille followed by i. The type
    ''' string picks the formatting, e.g. argent2 gives currency with two decimals.
    ''' </summary>
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String

    ' 3- Critère de recherche 
    Public Const NB_ChampsRecherche As Integer = 6
    ''' <summary>
    ''' Search field j is tied to the text box Txt_Rech followed by j and the title label
    ''' LblAff_Rech followed by j. sMemChampsRecherche keeps each box's text as it was at key-down,
    ''' so KeyUp can tell whether it changed.
    ''' </summary>
    Private sChampsRecherche() As String
    Private sTitreChampsRecherche() As String
    Private sTypeChampsRecherche() As String
    Private sMemChampsRecherche() As String

    ' 4- Option à mettre dans les combos
    Public Const NB_GroupeOptions As Integer = 0
    ''' <summary>
    ''' Number of entries in sListeRadioButtons that RefreshFeuille scans for option fields. Each
    ''' entry holds a field index in column 0, a stored value in column 1 and the text to show in
    ''' column 2.
    ''' </summary>
    Private NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    ' 5 - Infos dans base de données
    Public sTable As String = "Employes LEFT JOIN Postes ON emNoPoste = poNoSeq LEFT JOIN Departements ON emNoDepartement = deNoSeq LEFT JOIN Quarts ON emNoQuart = quNoSeq"
    ''' <summary>
    ''' Bare table name used for DELETE, because sTable is a join and only Employes rows are removed
    ''' by the key sChampsRef.
    ''' </summary>
    Public sTableSeule As String = "EMPLOYES"
    Public sChampsRef As String = "emNoSeq"
    Public sClauseGroupBy As String = ""

    ' 6- Enreg gardés en mémoire
    Private NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' Filled by RemplirTabl_sTablSelectedRows: row 0 holds the grid row indexes of the selected
    ''' rows and row 1 their sequence numbers, with NB_SelectedRowsEnCours entries. RefreshGrid
    ''' reselects by the row indexes, while the delete handler deletes by the sequence numbers.
    ''' </summary>
    Private sTablSelectedRows(,) As Integer
    ''' <summary>
    ''' Sequence number of the record shown in the detail labels. RefreshFeuille sets it, and sets
    ''' it to 0 when nothing is selected; ModifierEnreg and AppliquerTempsSuppl act on it.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer

    ' 7 - Feuilles de saisie à utiliser
    Private FeuilleAjoutModif As System.Windows.Forms.Form

    ' 8 - Critères de recherche
    Public sTxt_Rech() As String


    ' Reader utilisé avec la base de données Firebird
    Private FBReader As OleDb.OleDbDataReader
    Private FbComm As New OleDb.OleDbCommand


    ''' <summary>
    ''' The main window's picture is disposed only when a change was made while this form was open,
    ''' so closing after just browsing leaves it alone.
    ''' </summary>
    Private Sub Frm_Employes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If bModifImpliquantRefreshImageMain Then
            Frm_Main.DisposePicBox()
            bModifImpliquantRefreshImageMain = False
        End If
    End Sub

    ''' <summary>
    ''' Load runs in a fixed order: the arrays must be sized and filled before FillLabelsFeuille
    ''' copies their titles to labels and before RefreshGrid builds its query from them. The
    ''' access-level buttons are set last.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        ' 1- Init des variables

        ' Grid principal
        ReDim sChampsGrid(NB_ChampsGrid - 1)
        ' All arrays are sized from the constants, so adding a column means raising the constant
        ' and filling every array at the new index.
        ReDim sTitreChampsGrid(NB_ChampsGrid - 1)
        ReDim sChampsTriGrid(NB_ChampsGrid - 1)
        ReDim sTypeChampsGrid(NB_ChampsGrid - 1)
        ReDim LargeurColGrid(NB_ChampsGrid - 1)

        ' Feuille ajout/modif
        ReDim sChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sTitreChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sTypeChampsFeuille(NB_ChampsFeuille - 1)

        ' Recherche
        ReDim sChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTitreChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTypeChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sMemChampsRecherche(NB_ChampsRecherche - 1)

        ' Critères de recherche
        ReDim sTxt_Rech(NB_ChampsRecherche - 1)

        ' Titre de la fenêtre
        Me.Text = ml_string(183, "Gestion des employés")

        ' Champs dans le grid principal
        sChampsGrid(0) = "emNoEmpl"
        ' Column expressions go straight into the SELECT list. This one joins first and last name
        ' with the SQL || operator and names the result NomEmpl.
        sChampsGrid(1) = "(emPrenom || ' ' || emNom) AS NomEmpl"
        sChampsGrid(2) = "poDescription"
        sChampsGrid(3) = "deDescription"
        sChampsGrid(4) = "quNom"

        ' Tire du grid principal
        sTitreChampsGrid(0) = ml_string(184, "# Empl.")
        sTitreChampsGrid(1) = ml_string(185, "Prénom et nom")
        sTitreChampsGrid(2) = ml_string(186, "Poste")
        sTitreChampsGrid(3) = ml_string(187, "Departement")
        sTitreChampsGrid(4) = ml_string(188, "Quart de travail")

        ' Type des champs dans le grid principal
        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "texte"
        sTypeChampsGrid(2) = "texte"
        sTypeChampsGrid(3) = "texte"
        sTypeChampsGrid(4) = "texte"

        ' Largeur des colonnes dans le grid principal
        For i = 0 To NB_ChampsGrid - 1
            ' Default width from the type, e.g. texte gives 100 and date 80. A type that matches
            ' none of these leaves the width at 0.
            If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 100
            If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
            If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
            If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
        Next
        ' Largeur des colonnes dans le grid principal
        LargeurColGrid(0) = 50
        ' The fixed widths assigned here replace the per-type defaults from the loop for all five
        ' columns, e.g. column 0 ends at 50, not 100.
        LargeurColGrid(1) = 180
        LargeurColGrid(2) = 140
        LargeurColGrid(3) = 140
        LargeurColGrid(4) = 75

        ' Champs de la table de base
        sChampsFeuille(0) = "emPrenom"
        sChampsFeuille(1) = "emNom"
        sChampsFeuille(2) = "emNoEmpl"
        sChampsFeuille(3) = "emAdresse"
        sChampsFeuille(4) = "emVille"
        sChampsFeuille(5) = "emProvEtat"
        sChampsFeuille(6) = "emPays"
        sChampsFeuille(7) = "emCodePostal"
        sChampsFeuille(8) = "emTel1"
        sChampsFeuille(9) = "emTel2"
        sChampsFeuille(10) = "emDescrTel1"
        sChampsFeuille(11) = "emDescrTel2"
        sChampsFeuille(12) = "emCourriel"
        sChampsFeuille(13) = "emNIP"
        sChampsFeuille(14) = "emDateCreation"
        sChampsFeuille(15) = "emDateEmbauche"
        sChampsFeuille(16) = "emDateDepart"
        sChampsFeuille(17) = "emNaissance"
        sChampsFeuille(18) = "emPhoto"
        sChampsFeuille(19) = "emTempsSupplSemHres"
        sChampsFeuille(20) = "emTempsSupplSemFacteur"
        sChampsFeuille(21) = "emTempsSupplJrHres"
        sChampsFeuille(22) = "emTempsSupplJrFacteur"
        sChampsFeuille(23) = "emTempsSupplSamFacteur"
        sChampsFeuille(24) = "emTempsSupplDimFacteur"
        sChampsFeuille(25) = "emTauxHoraireFacturation"
        sChampsFeuille(26) = "emSalCoutant"
        sChampsFeuille(27) = "emTempsSupplSem"
        sChampsFeuille(28) = "emTempsSupplJr"
        sChampsFeuille(29) = "poDescription"
        sChampsFeuille(30) = "deDescription"
        sChampsFeuille(31) = "quNom"
        ' Same column as index 18. Index 18 is typed chemin_image, so its label shows the stored
        ' path. Index 32 is typed image, so RefreshFeuille loads the file at that path into the
        ' picture box named PictureBox32.
        sChampsFeuille(32) = "emPhoto"
        sChampsFeuille(33) = "emSMS_Phone"
        sChampsFeuille(34) = "emSMS_Carrier"
        sChampsFeuille(35) = "emSalCoutantJour"

        ' Titres à afficher
        sTitreChampsFeuille(0) = ml_string(189, "Prénom :")
        sTitreChampsFeuille(1) = ml_string(770, "Nom :")
        sTitreChampsFeuille(2) = ml_string(190, "# Empl. :")
        sTitreChampsFeuille(3) = ml_string(145, "Adresse :")
        sTitreChampsFeuille(4) = ml_string(146, "Ville :")
        sTitreChampsFeuille(5) = ml_string(191, "Prov./État :")
        sTitreChampsFeuille(6) = ml_string(148, "Pays :")
        sTitreChampsFeuille(7) = ml_string(149, "Code postal :")
        sTitreChampsFeuille(8) = ml_string(151, "Tél. #1 :")
        sTitreChampsFeuille(9) = ml_string(152, "Tél. #2 :")
        sTitreChampsFeuille(10) = ml_string(154, "Descr. tél.#1 :")
        sTitreChampsFeuille(11) = ml_string(155, "Descr. tél.#2 :")
        sTitreChampsFeuille(12) = ml_string(156, "Courriel :")
        sTitreChampsFeuille(13) = ml_string(192, "NIP :")
        sTitreChampsFeuille(14) = ml_string(193, "Date de création :")
        sTitreChampsFeuille(15) = ml_string(194, "Date d'embauche :")
        sTitreChampsFeuille(16) = ml_string(195, "Date de départ :")
        sTitreChampsFeuille(17) = ml_string(196, "Date de naissance :")
        sTitreChampsFeuille(18) = ml_string(197, "Photo :")
        sTitreChampsFeuille(19) = ml_string(198, "Nombre d'heures hebdomadaire maximal :")
        sTitreChampsFeuille(20) = ml_string(199, "Facteur en cas de temps supplémentaire :")
        sTitreChampsFeuille(21) = ml_string(200, "Nombre d'heures quotidienne maximal :")
        sTitreChampsFeuille(22) = ml_string(199, "Facteur en cas de temps supplémentaire :")
        sTitreChampsFeuille(23) = ml_string(201, "Facteur pour travail le samedi :")
        sTitreChampsFeuille(24) = ml_string(202, "Facteur pour travail le dimanche :")
        sTitreChampsFeuille(25) = ml_string(203, "Taux horaire de facturation :")
        sTitreChampsFeuille(26) = ml_string(204, "Salaire horaire coûtant :")
        sTitreChampsFeuille(27) = ml_string(205, "Activer la règle de temps suppl./semaine :")
        sTitreChampsFeuille(28) = ml_string(206, "Activer la règle de temps suppl./jour :")
        sTitreChampsFeuille(29) = ml_string(207, "Poste de travail :")
        sTitreChampsFeuille(30) = ml_string(208, "Département :")
        sTitreChampsFeuille(31) = ml_string(209, "Quart de travail :")
        ' Left empty because field 32 is shown as a picture rather than as labelled text.
        sTitreChampsFeuille(32) = ""
        sTitreChampsFeuille(33) = ml_string(898, "Numéro de téléphone à dix chiffres :")
        sTitreChampsFeuille(34) = ml_string(899, "Fournisseur de messagerie :")
        sTitreChampsFeuille(35) = ml_string(943, "Salaire quotidien coûtant :")

        ' Types des champs de la table de base
        sTypeChampsFeuille(0) = "texte"
        sTypeChampsFeuille(1) = "texte"
        sTypeChampsFeuille(2) = "texte"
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
        ' RefreshFeuille shows N/D for a NULL date. Field 17 also drives the age shown in Lbl_Age.
        sTypeChampsFeuille(14) = "date"
        sTypeChampsFeuille(15) = "date"
        sTypeChampsFeuille(16) = "date"
        sTypeChampsFeuille(17) = "date"
        sTypeChampsFeuille(18) = "chemin_image"
        ' The digit after nombre or argent is the number of decimals: nombre2 becomes format n2
        ' and nombre1 becomes n1.
        sTypeChampsFeuille(19) = "nombre2"
        sTypeChampsFeuille(20) = "nombre1"
        sTypeChampsFeuille(21) = "nombre2"
        sTypeChampsFeuille(22) = "nombre1"
        sTypeChampsFeuille(23) = "nombre1"
        sTypeChampsFeuille(24) = "nombre1"
        sTypeChampsFeuille(25) = "argent2"
        sTypeChampsFeuille(26) = "argent2"
        ' bool fields hold 0 or 1. RefreshFeuille shows the label for 1 and hides it for 0.
        sTypeChampsFeuille(27) = "bool"
        sTypeChampsFeuille(28) = "bool"
        sTypeChampsFeuille(29) = "texte"
        sTypeChampsFeuille(30) = "texte"
        sTypeChampsFeuille(31) = "texte"
        sTypeChampsFeuille(32) = "image"
        sTypeChampsFeuille(33) = "texte"
        sTypeChampsFeuille(34) = "texte"
        sTypeChampsFeuille(35) = "argent2"

        ' Noms complets des champs pour le critère de recherche
        sChampsRecherche(0) = "emNoEmpl"
        sChampsRecherche(1) = "emPrenom"
        sChampsRecherche(2) = "emNom"
        sChampsRecherche(3) = "deDescription"
        sChampsRecherche(4) = "poDescription"
        sChampsRecherche(5) = "quNom"
        ' Wraps each search column in UPPER, e.g. emNom becomes UPPER(emNom). The WHERE clause
        ' built from these names then compares the column's uppercase value.
        For i = 0 To NB_ChampsRecherche - 1
            sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
        Next

        ' Titres des champs pour le critère de recherche
        sTitreChampsRecherche(0) = ml_string(190, "# Empl. :")
        sTitreChampsRecherche(1) = ml_string(189, "Prénom :")
        sTitreChampsRecherche(2) = ml_string(770, "Nom :")
        sTitreChampsRecherche(3) = ml_string(208, "Département :")
        sTitreChampsRecherche(4) = ml_string(210, "Poste :")
        sTitreChampsRecherche(5) = ml_string(209, "Quart de travail :")

        ' Types des champs pour le critère de recherche
        sTypeChampsRecherche(0) = "texte"
        sTypeChampsRecherche(1) = "texte"
        sTypeChampsRecherche(2) = "texte"
        sTypeChampsRecherche(3) = "texte"
        sTypeChampsRecherche(4) = "texte"
        sTypeChampsRecherche(5) = "texte"

        ' Feuille utilisée lors des ajouts et modifications
        FeuilleAjoutModif = Frm_EmployesAjoutModif

        ' With gNA_Couts at 1, the billing rate, hourly cost and daily cost fields are hidden
        ' along with their titles.
        If gNA_Couts = 1 Then
            Lbl_Feuille25.Visible = False       ' Taux de fact.
            Lbl_Feuille26.Visible = False       ' Sal. coutant
            LblAff_Feuille25.Visible = False    ' Label du taux de fact.
            LblAff_Feuille26.Visible = False    ' Label du salaire coutant
            Lbl_Feuille35.Visible = False           ' Salaire coutant
            LblAff_Feuille35.Visible = False        ' Label du salaire coutant
        End If
        ' Daily cost is also hidden when gVersionExploreStudio is 0, whatever gNA_Couts is.
        If gVersionExploreStudio = 0 Then
            Lbl_Feuille35.Visible = False           ' Salaire coutant
            LblAff_Feuille35.Visible = False        ' Label du salaire coutant
        End If

        ' 2- Mise à jour visuelle des labels utilisés dans la feuille du détail
        FillLabelsFeuille()

        ' 3- Remplissage du grid principal
        RefreshGrid(True, , , True)

        ' 4- Gestion de la sécurité

        If gNA_Employes = 2 Then
            ' Accès limité à l'employé

            ' Bouttons
            btnAjouter.Enabled = False
            ' Access level 2 disables add, delete and change. ModifierEnreg returns when
            ' btnModifier is disabled, so this also blocks the double-click shortcuts. Levels
            ' other than 2 and 3 leave the buttons as the designer set them.
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False

        ElseIf gNA_Employes = 3 Then
            ' Accès Complet

            ' Bouttons
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True

        End If

    End Sub


    ''' <summary>
    ''' Saves each search box's text in sMemChampsRecherche before the key changes it, so KeyUp can
    ''' compare old and new text. Only controls directly inside GroupBox1 are scanned.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Mémorisation des valeurs actuelles des champs de recherche

        Dim ctrl, ctrl_1 As Control

        ' --- 1er niveau ---
        For Each ctrl In Me.Controls

            ' --- 2ème niveau ---
            If ctrl.Name = "GroupBox1" Then
                For Each ctrl_1 In ctrl.Controls

                    ' Vérification du nom du champ
                    If ctrl_1.Name Like "Txt_Rech*" Then
                        ' Mémorisation des valeurs actuelles des champs de recherche
                        For j As Integer = 0 To NB_ChampsRecherche - 1
                            ' Maps a box to its slot by exact name, e.g. Txt_Rech3 goes to slot 3.
                            If ctrl_1.Name = "Txt_Rech" & (j).ToString Then
                                sMemChampsRecherche(j) = ctrl_1.Text
                                Exit For
                            End If
                        Next
                    End If

                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Refreshes the grid only when the focused search box's text differs from what KeyDown saved.
    ''' Keys that do not change the text, such as arrows or Shift, do not query the database again.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Dim ctrl_1, ctrl As Control
        Dim ModifChampRech As Boolean

        ' --- 1er niveau ---
        For Each ctrl_1 In Me.Controls

            ' --- 2ème niveau ---
            If ctrl_1.Name = "GroupBox1" Then
                For Each ctrl In ctrl_1.Controls

                    ' Vérification du nom du champ
                    If ctrl.Name Like "Txt_Rech*" Then
                        ' Vérification si la valeur à changé et si le champs a le focus
                        For j As Integer = 0 To NB_ChampsRecherche - 1
                            ' Only the focused box counts, and only if its text changed since
                            ' KeyDown.
                            If ctrl.Name = "Txt_Rech" & (j).ToString And ctrl.Focused And Not (sMemChampsRecherche(j) = ctrl.Text) Then
                                ' Remplissage du grid avec les enreg à afficher selon les nouveaux critères de recherche
                                RefreshGrid()
                                ModifChampRech = True
                                Exit For
                            End If
                        Next
                    End If

                    ' Leaves the GroupBox1 scan once a refresh has run, so one keystroke triggers
                    ' at most one query.
                    If ModifChampRech Then Exit For

                Next
            End If
        Next

        ModifChampRech = False

    End Sub

    ''' <summary>
    ''' Must run after Form1_Load fills the title arrays, since it only copies their contents onto
    ''' labels.
    ''' </summary>
    Public Sub FillLabelsFeuille()
        ' Met à jour visuellement les labels utilisés dans la feuille du dtéail
        FillLblAff_Rech()   ' Labels du critère de recherche
        FillLblAff_Feuille() ' Labels de la feuille de détails
    End Sub

    ''' <summary>
    ''' The SELECT list comes from sChampsGrid over the sTable join, with sChampsRef passed along,
    ''' and the WHERE clause from the search boxes is appended. Each call therefore reflects the
    ''' current contents of the search boxes.
    ''' </summary>
    Public Function RetQueryGrid() As String
        ' Retourne la QUERY nécessaire à l'affichage du grid principal

        ' Retourne la QUERY selon les champs à afficher et l'aglorithme de recherche
        RetQueryGrid = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)

        ' Ajoute la clause WHERE
        RetQueryGrid = RetQueryGrid + RetClauseWHERE()

    End Function

    ''' <summary>
    ''' RetTexteRech runs first, with this form and GroupBox1, before sTxt_Rech is passed on.
    ''' RetClauseWHERESelonRech pairs sTxt_Rech by index with the UPPER-wrapped column names in
    ''' sChampsRecherche.
    ''' </summary>
    Public Function RetClauseWHERE()
        ' Retourne une condition WHERE selon les differents critère de recherche

        ' Récupère les valeurs saisies dans les champs de recherche
        RetTexteRech(Me, True, GroupBox1)

        ' Retourne la condition WHERE correspondante aux valeurs saisies dans les champs de recherche
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)

    End Function

    ''' <summary>
    ''' Copies sTitreChampsRecherche(j) into the label named LblAff_Rech followed by j inside
    ''' GroupBox1.
    ''' </summary>
    Public Sub FillLblAff_Rech()
        ' Met à jour les labels utilisés dans le critère de recherche

        Dim ctrl_1, ctrl As Control

        ' --- 1er niveau ---
        For Each ctrl_1 In Me.Controls

            ' --- 2ème niveau ---
            If ctrl_1.Name = "GroupBox1" Then
                For Each ctrl In ctrl_1.Controls

                    ' Vérification du nom du champ
                    If ctrl.Name Like "LblAff_Rech*" Then

                        ' Remplissage du label des champs de recherche
                        For j As Integer = 0 To NB_ChampsRecherche - 1
                            ' The pattern has no wildcard, so Like is an exact match here and
                            ' LblAff_Rech1 matches only j = 1.
                            If ctrl.Name Like "LblAff_Rech" & (j).ToString Then
                                ctrl.Text = sTitreChampsRecherche(j)
                            End If
                        Next

                    End If

                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets titles on LblAff_Feuille labels that sit on TabControl pages or directly on the form.
    ''' Labels inside other containers are not reached.
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        ' Met à jour les labels utilisés dans la feuille du détail

        Dim ctrl, ctrl_1, ctrl_2 As Control

        ' --- 1er niveau ---
        For Each ctrl In Me.Controls

            If ctrl.Name Like "TabControl*" Then
                For Each ctrl_1 In ctrl.Controls
                    If ctrl_1.Name Like "TabPage*" Then
                        For Each ctrl_2 In ctrl_1.Controls

                            ' Remplissage du label des champs de la feuille des détails
                            If ctrl_2.Name Like "LblAff_Feuille*" Then
                                For j As Integer = 0 To NB_ChampsFeuille - 1
                                    ' This matches the full name exactly, so LblAff_Feuille1 is
                                    ' not matched by LblAff_Feuille12 and each title lands on a
                                    ' single label.
                                    If ctrl_2.Name Like "LblAff_Feuille" & (j).ToString Then
                                        ctrl_2.Text = sTitreChampsFeuille(j)
                                    End If
                                Next
                            End If

                        Next
                    End If
                Next
            End If

            ' --- 2ème niveau ---
            If ctrl.Name Like "LblAff_Feuille*" Then
                For j As Integer = 0 To NB_ChampsFeuille - 1
                    If ctrl.Name Like "LblAff_Feuille" & (j).ToString Then
                        ctrl.Text = sTitreChampsFeuille(j)
                    End If
                Next
            End If

        Next

    End Sub

    '-- RefreshGrid --
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
             Optional ByVal bPointeSurEnregModifie As Boolean = False, _
             Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
             Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
             Optional ByVal NoRowAPointer As Integer = 0, _
             Optional ByVal NoSeqAPointer As Integer = 0)
        ' Affiche les enregistrements en fonction du pointeur de recherche

        ' Déclaration des variables
        Dim col_tri As DataGridViewColumn
        Dim i As Integer
        Dim sTri As String = ""
        Dim sOldNoSeq As Long

        ' The sort column and direction are captured before the DataSource is replaced, because
        ' binding a new DataTable recreates the columns. The sort is reapplied afterwards by
        ' matching the column name; sTri stays empty when the grid is unsorted.
        col_tri = DataGridView1.SortedColumn
        Select Case DataGridView1.SortOrder
            Case SortOrder.Ascending
                sTri = "1"
            Case SortOrder.Descending
                sTri = "2"
        End Select

        sOldNoSeq = NoSeqEnCours

        ' Affiche la query dans la sortie de trace
        Trace.WriteLine(RetQueryGrid)

        ' Remplissage du grid
        Dim dt As New DataTable
        ' RetQueryGrid is evaluated again here, so the search boxes are read a second time. dt is
        ' filled before it becomes the DataSource.
        FillDataGrid(dt, RetQueryGrid)
        With DataGridView1
            .DataSource = dt

            ' Trie selon l'ordre normal
            If Not (col_tri Is Nothing) Then
                ' Trouver l'index de la colonne de tri
                For i = 0 To .ColumnCount - 1
                    ' The saved column belongs to the replaced binding, so the column with the
                    ' same name in the new set is used for sorting.
                    If .Columns(i).Name = col_tri.Name Then
                        col_tri = .Columns(i)
                        Exit For
                    End If
                Next

                ' Trie à faire
                If sTri = "1" Then
                    .Sort(col_tri, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sTri = "2" Then
                    .Sort(col_tri, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' Mise en forme visuelle des champs affichés dans le grid
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(NB_ChampsGrid).Visible Then
                For i = 0 To NB_ChampsGrid - 1
                    ' Titre des champs à afficher
                    .Columns(i).HeaderText = sTitreChampsGrid(i)

                    ' Alignement à droite pour les champs numériques
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        ' Alignement à droite des nombres
                        If sTypeChampsGrid(i) Like "argent*" Then
                            ' Mid takes the seventh character of the type as the decimal count:
                            ' argent2 gives format c2 (currency, two decimals) and nombre1 gives
                            ' n1.
                            .Columns(i).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(i) Like "nombre*" Then
                            .Columns(i).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If

                    ' Format des DateTimePicker
                    Select Case sTypeChampsGrid(i)
                        ' d, t and T are the .NET standard short date, short time and long time
                        ' patterns.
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

                    ' Largeur des colonnes
                    .Columns(i).Width = LargeurColGrid(i)
                Next
                .Columns((NB_ChampsGrid)).Visible = False
            End If

            .RefreshEdit()

            ' Pointage sur le ou les enregistrements déjà sélectionnés

            ' A partir du premier enreg déjà sélectionné
            If bPointeSurEnregModifie Then
                ' The selection options are applied in this order and each one starts with
                ' ClearSelection, so when several are passed the last one wins.
                .ClearSelection()
                For i = 0 To NB_SelectedRowsEnCours - 1
                    ' Reselects by the row indexes saved before the change, not by sequence
                    ' number, so the same grid positions are selected again after the requery.
                    .Rows(sTablSelectedRows(0, i)).Selected = True
                Next
            End If
            ' Pointage sur le dernier enreg (après une modif)
            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If
            ' Pointage sur le premier enregistrement (après changement de critère de rech.)
            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
            ' Pointage sur un enreg donné par la fonction appelante
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                ' An index past the end is clamped to the last row, e.g. NoRowAPointer 7 with 5
                ' rows selects row 4. A value of 0 means no request, so row 0 cannot be asked for
                ' this way.
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If
            ' Pointage sur un enreg donné par la fonction appelante
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For i = 0 To .Rows.Count - 1
                    ' Compares the hidden key column with the wanted sequence number; every row
                    ' that matches is selected.
                    If .Rows(i).Cells((NB_ChampsGrid)).Value = NoSeqAPointer Then
                        .Rows(i).Selected = True
                    End If
                Next
            End If

            Try
                ' Scrolls the first selected row into view. With no selection, SelectedRows(0)
                ' throws; the exception is ignored and the scroll position is left as it is.
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try

        End With

        ' The detail labels are reloaded from the new selection every time. When nothing is
        ' selected they are cleared instead.
        RefreshFeuille()

    End Sub

    ''' <summary>
    ''' Collects the Lbl_Feuille labels and PictureBox controls from the form and from each
    ''' TabControl page, then reads the first selected row's record and fills each field's label by
    ''' index. With no selection it clears the labels and sets NoSeqEnCours to 0.
    ''' </summary>
    Public Sub RefreshFeuille()
        ' Affiche les informations de l'enre sélectionné

        Dim ctrl, ctrl_1, ctrl_2 As Control
        Dim i, iValNoGroupeOption As Integer
        Dim ListeLabels As New List(Of Label)
        Dim Lbl As Label
        Dim PictureBox As PictureBox
        Dim ListeLabelsImage As New List(Of Label)
        Dim ListePictureBox As New List(Of PictureBox)
        Dim j As Integer

        ' Constitue une liste contenant l'adresse de tous les labels de la form
        '======================================================================
        For Each ctrl In Me.Controls
            ' Only direct children of the form are gathered here; controls on tab pages are
            ' gathered in the next loop.
            If TypeOf ctrl Is Label And ctrl.Name Like "Lbl_Feuille*" Then
                ListeLabels.Add(ctrl)
            ElseIf TypeOf ctrl Is PictureBox And ctrl.Name Like "PictureBox*" Then
                ListePictureBox.Add(ctrl)
            End If
        Next

        ' --- 1er niveau ---
        For Each ctrl In Me.Controls
            If ctrl.Name Like "TabControl*" Then
                ' --- 2ème niveau ---
                For Each ctrl_1 In ctrl.Controls
                    If ctrl_1.Name Like "TabPage*" Then
                        ' --- 3ème niveau ---
                        For Each ctrl_2 In ctrl_1.Controls
                            If TypeOf ctrl_2 Is Label And ctrl_2.Name Like "Lbl_Feuille*" Then
                                ListeLabels.Add(ctrl_2)
                            ElseIf TypeOf ctrl_2 Is PictureBox And ctrl_2.Name Like "PictureBox*" Then
                                ListePictureBox.Add(ctrl_2)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' Ajout des labels non contenus dans les onglets
        ListeLabels.Add(Lbl_Feuille33)
        ' These two are added by reference. The lookup below stops at the first label whose name
        ' matches, so a label that appears twice in the list is still written once.
        ListeLabels.Add(Lbl_Feuille34)

        ' Affichage dans les zones ad-hoc
        '================================

        iValNoGroupeOption = 0
        i = 0

        ' Affichage de l'info sélectionnée
        If DataGridView1.SelectedRows.Count > 0 Then

            ' Récupère les infos de la base de données
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells((NB_ChampsGrid)).Value, NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), Nothing)
            ' Field i is read from reader column i and the sequence number from column
            ' NB_ChampsFeuille, so the query must return the fields in sChampsFeuille order
            ' followed by the key.
            FBReader.Read()

            ' Affichage dans les zones ad-hoc
            For i = 0 To NB_ChampsFeuille - 1

                ' Types handled through labels. Image fields go through the picture-box branch
                ' below instead.
                If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Or _
                   sTypeChampsFeuille(i) = "texte" Or sTypeChampsFeuille(i) = "date" Or _
                   sTypeChampsFeuille(i) = "heure" Or sTypeChampsFeuille(i) Like "option*" Or sTypeChampsFeuille(i) = "heure:ss" Or _
                   sTypeChampsFeuille(i) = "date/heure" Or sTypeChampsFeuille(i) = "date/heure:ss" Or sTypeChampsFeuille(i) = "chemin_image" Or _
                   sTypeChampsFeuille(i) = "bool" Then

                    ' Parcours des labels une premier fois pour trouver son index
                    For Each Lbl In ListeLabels
                        ' The Lbl_Feuille prefix has 11 characters, so the index starts at
                        ' character 12. Mid returns up to two characters, e.g. Lbl_Feuille7 gives
                        ' 7 and Lbl_Feuille29 gives 29, compared as text with i.
                        If Mid(Lbl.Name, 12, 2) = (i).ToString Then

                            Select Case sTypeChampsFeuille(i)
                                Case "texte"
                                    Lbl.Text = FBReader.GetValue(i).ToString
                                Case "date"
                                    ' A NULL date shows N/D instead of reaching GetDateTime.
                                    If FBReader(i) Is System.DBNull.Value Then
                                        Lbl.Text = "N/D"
                                    Else
                                        Lbl.Text = Format(FBReader.GetDateTime(i), "d")
                                    End If
                                Case "heure"
                                    Lbl.Text = Format(FBReader.GetDateTime(i), "t")
                                Case "heure:ss"
                                    Lbl.Text = Format(FBReader.GetDateTime(i), "T")
                                Case "chemin_image"
                                    ' The photo path is shown as text; the same column also feeds
                                    ' field 32's picture.
                                    Lbl.Text = FBReader.GetValue(i).ToString
                                Case "bool"
                                    ' Champs à valeur logique
                                    If FBReader.GetValue(i) = "1" Then
                                        ' Any value other than 0 or 1 leaves the label's
                                        ' visibility unchanged.
                                        Lbl.Visible = True
                                    ElseIf FBReader.GetValue(i) = "0" Then
                                        Lbl.Visible = False
                                    End If
                                    If FBReader.GetValue(i) = "1" Then
                                        If Lbl.Name = "Lbl_Feuille27" Then
                                        End If

                                        If Lbl.Name = "Lbl_Feuille28" Then
                                        End If

                                    ElseIf FBReader.GetValue(i) = "0" Then
                                        If Lbl.Name = "Lbl_Feuille27" Then
                                        End If

                                        If Lbl.Name = "Lbl_Feuille28" Then
                                        End If

                                    End If
                            End Select

                            ' Affichage des argents et des nombres 
                            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                                ' Alignement à droite des nombres
                                If sTypeChampsFeuille(i) Like "argent*" Then Lbl.Text = Format(FBReader.GetValue(i), "c" & Mid(sTypeChampsFeuille(i), 7, 1))
                                ' Applied after the Select Case, which has no argent or nombre
                                ' branch. For example, 25.5 with argent2 shows as currency with
                                ' two decimals in the current culture; the label is right-aligned.
                                If sTypeChampsFeuille(i) Like "nombre*" Then Lbl.Text = Format(FBReader.GetValue(i), "n" & Mid(sTypeChampsFeuille(i), 7, 1))
                                Lbl.TextAlign = ContentAlignment.MiddleRight
                            End If

                            ' Mise à jour des labels contenaus dans les combos

                            '------ champs option ------

                            If sTypeChampsFeuille(i) Like "option*" Then

                                ' Searches the option table for the entry with this field index
                                ' and stored value and shows its text. If several entries match,
                                ' the last one wins.
                                For iValNoGroupeOption = 0 To NB_TotalRadioButtonsFeuille - 1
                                    If sListeRadioButtons(iValNoGroupeOption, 0) = i And sListeRadioButtons(iValNoGroupeOption, 1) = FBReader.GetValue(i) Then
                                        Lbl.Text = sListeRadioButtons(iValNoGroupeOption, 2)
                                    End If
                                Next

                            End If
                            Exit For
                        End If
                    Next

                End If

                ' -------------------
                ' --- cas des image ---
                ' -------------------
                If sTypeChampsFeuille(i) = "image" Then
                    For Each PictureBox In ListePictureBox
                        ' The PictureBox prefix has 10 characters, so the index starts at
                        ' character 11, e.g. PictureBox32 gives 32.
                        If Mid(PictureBox.Name, 11, 2) = (i).ToString Then
                            Try
                                ' The previous image is disposed before a new one is loaded, so
                                ' its memory and file handle are released. Image.FromFile keeps
                                ' its file open for as long as the image exists.
                                If PictureBox.Image IsNot Nothing Then PictureBox.Image.Dispose()
                                PictureBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                ' A missing or unreadable file, or an empty path, leaves the box
                                ' blank instead of raising an error.
                                PictureBox.Image = Nothing
                            End Try
                        End If
                    Next
                End If

            Next
            NoSeqEnCours = FBReader.GetValue(NB_ChampsFeuille)

            ' Affiche le compte de la position en cours sur le total d'enregistrements
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString

            ' Calcul l'âge de la personne
            If IsDate(Lbl_Feuille17.Text) Then
                ' The age comes from the displayed birth-date text. The code takes the whole days
                ' since that date, subtracts one day per four years for leap days, and divides by
                ' 365.
                Dim iDiffJours, iDiffAnnee, iDiffFevier As Integer

                iDiffJours = 0
                iDiffAnnee = 0
                iDiffFevier = 0

                iDiffJours = Date.Today.Subtract(CDate(Lbl_Feuille17.Text)).Days
                ' Assigning to an Integer rounds rather than truncates, e.g. 548 days / 365 = 1.50
                ' is stored as 2.
                iDiffAnnee = iDiffJours / 365
                iDiffFevier = iDiffAnnee / 4
                iDiffJours = iDiffJours - iDiffFevier
                ' Example: 10,000 days gives 10000 / 365 = 27.4, stored as 27. Then 27 / 4 = 6.75,
                ' stored as 7, and 9,993 / 365 = 27.4, so Int shows 27. At 365 days or fewer the
                ' age shows 0.
                If iDiffJours > 365 Then Lbl_Age.Text = Format(Int(iDiffJours / 365), "###") Else Lbl_Age.Text = "0"
            Else
                ' A NULL birth date leaves N/D in Lbl_Feuille17, which is not a date, so the age
                ' also shows N/D.
                Lbl_Age.Text = "N/D"
            End If

        Else
            ' Si aucun enregistrement
            For i = 0 To NB_ChampsFeuille - 1
                ' Top-level labels are cleared by exact name and tab-page labels in the next loop.
                ' Picture boxes keep their last image.
                For Each ctrl In Me.Controls
                    If ctrl.Name = "Lbl_Feuille" & (i).ToString Then
                        ctrl.Text = ""
                        Exit For
                    End If
                Next
            Next
            ' --- 1er niveau ---
            For Each ctrl In Me.Controls
                If ctrl.Name Like "TabControl*" Then
                    ' --- 2ème niveau ---
                    For Each ctrl_1 In ctrl.Controls
                        If ctrl_1.Name Like "TabPage*" Then
                            ' --- 3ème niveau ---
                            For Each ctrl_2 In ctrl_1.Controls
                                If ctrl_2.Name Like "Lbl_Feuille*" Then
                                    ctrl_2.Text = ""
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            ' A value of 0 tells ModifierEnreg there is no record to change.
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
            Lbl_Age.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Makes two passes over the rows: the first counts the selected rows to size the array, the
    ''' second stores each one's grid row index and sequence number. With no selection, the array's
    ''' second dimension has zero length.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        ' Mémorise les numéro de sélection dans le grid principal et les numéro de sequence des enreg sélectionnés

        Dim j As Integer

        NB_SelectedRowsEnCours = 0
        For j = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Selected Then NB_SelectedRowsEnCours = NB_SelectedRowsEnCours + 1
        Next

        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        Dim k As Integer = 0
        For j = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Selected Then
                ' Mémorise le # de la sélection dans le grid principal et le # de sequence de l'enreg sélectionné
                sTablSelectedRows(0, k) = j
                sTablSelectedRows(1, k) = DataGridView1.Rows(j).Cells(NB_ChampsGrid).Value
                k = k + 1
            End If
        Next
    End Sub


    ''' <summary>
    ''' Double-clicking a cell opens the change form with that column's SELECT expression in
    ''' gChampsAModifier. For column 1 this is the whole concatenation with its alias. e.ColumnIndex
    ''' is -1 for the row header, which is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Sélection de la colonne à modifier
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Mouse-up and key-up on the grid both reload the details, so clicking or moving with the
    ''' arrow keys shows the newly selected record.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        RefreshFeuille()
    End Sub


    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille()
    End Sub

    Public Sub btnModifier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    Public Sub btnAjouter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    ''' <summary>
    ''' Checks the edition's employee limit, then opens the entry form in add mode. The main picture
    ''' is flagged for refresh only if the grid has more rows once the form closes.
    ''' </summary>
    Public Sub AjouterEnreg()
        ' Ajout d'un nouvel enreg

        Dim lLigneAvantModif As Integer

        ' Vérifier le nombre d'employés
        If Not Version_Pro_Home = "PRO_UNL" Then
            ' PRO_UNL skips the count. For PRO3, PRO10, PRO25 and PRO50 the add is refused once
            ' the count reaches the limit, e.g. PRO10 with 10 employees shows the message and
            ' stops. Any other edition value is counted, but no limit is set here.
            LectureFBReader(FBReader, "SELECT COUNT(emNoSeq) AS Tot FROM Employes", Nothing)
            FBReader.Read()
            If Version_Pro_Home = "PRO3" And FBReader.GetValue(0) >= 3 Then
                MsgBox(ml_string(794, "L'édition PRO 3 permet un maximum de 3 employés! Impossible d'ajouter un employé supplémentaire. Contactez nous à l'adresse suivante si vous désirez augmenter votre édition : sales@software-vendor.example"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
                Exit Sub
            End If
            If Version_Pro_Home = "PRO10" And FBReader.GetValue(0) >= 10 Then
                MsgBox(ml_string(795, "L'édition PRO 10 permet un maximum de 10 employés! Impossible d'ajouter un employé supplémentaire. Contactez nous à l'adresse suivante si vous désirez augmenter votre édition : sales@software-vendor.example"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
                Exit Sub
            End If
            If Version_Pro_Home = "PRO25" And FBReader.GetValue(0) >= 25 Then
                MsgBox(ml_string(796, "L'édition PRO 25 permet un maximum de 25 employés! Impossible d'ajouter un employé supplémentaire. Contactez nous à l'adresse suivante si vous désirez augmenter votre édition : sales@software-vendor.example"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
                Exit Sub
            End If
            If Version_Pro_Home = "PRO50" And FBReader.GetValue(0) >= 50 Then
                MsgBox(ml_string(797, "L'édition PRO 50 permet un maximume de 50 employés! Impossible d'ajouter un employé supplémentaire. Contactez nous à l'adresse suivante si vous désirez augmenter votre édition : sales@software-vendor.example"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
                Exit Sub
            End If
            FBReader.Close()
        End If

        ' Mémorise le nombre d'enreg avant l'ajout
        lLigneAvantModif = DataGridView1.RowCount

        ' These globals are set before the modal form opens: sequence 0 with action 2 here, and
        ' the current record with action 1 in ModifierEnreg.
        gNoSeqEnCours = 0
        gActionEnCours = 2
        ' ShowDialog blocks until the entry form closes, so the row count below is taken after it.
        FeuilleAjoutModif.ShowDialog()

        ' Détermine s'il faut ou non rafficher l'image principale
        If DataGridView1.RowCount > lLigneAvantModif Then
            bModifImpliquantRefreshImageMain = True
        End If

    End Sub

    ''' <summary>
    ''' Works only when btnModifier is enabled, so every double-click handler obeys the access level
    ''' too. The selection is saved first so that RefreshGrid can later reselect the same rows.
    ''' </summary>
    Public Sub ModifierEnreg()
        ' Gestion des modifications

        If btnModifier.Enabled = False Then Exit Sub

        RemplirTabl_sTablSelectedRows()

        ' Appelle l'écran de saisie
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        ' Nothing opens when NoSeqEnCours is 0, which is the case when nothing was selected at the
        ' last RefreshFeuille.
        If gNoSeqEnCours > 0 Then
            ' The current tab index is passed in gTabEnCours and reset to 0 once the form closes.
            gTabEnCours = TabControl1.SelectedIndex
            FeuilleAjoutModif.ShowDialog()
            gTabEnCours = 0
            ' When gbAnnulationModif is True, no flag is set and it is reset to False so it does
            ' not carry over into the next call.
            If gbAnnulationModif = False Then
                ' Détermine s'il faut ou non rafficher l'image principale
                bModifImpliquantRefreshImageMain = True
            Else
                gbAnnulationModif = False
            End If
        End If

    End Sub


    ''' <summary>
    ''' Deletes every selected employee after one confirmation. Each one is checked against
    ''' EnregTemps first, and only those that VerifSiEnregPeutEtreSupprime approves lose their rows
    ''' in Employes, MessagesEmpl and Avertissements.
    ''' </summary>
    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click

        Dim j, iNbAvantModif As Integer
        Dim Response As String

        ' Mémorise le nombre d'enreg avant la suppression
        iNbAvantModif = DataGridView1.RowCount()

        ' Mémorise les numéro de sélection dans le grid principal et les numéro de sequence des enreg sélectionnés
        RemplirTabl_sTablSelectedRows()

        ' With no selection, no question is asked and the loop below does nothing.
        If NB_SelectedRowsEnCours > 0 Then
            Response = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case Response
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If

        For j = 0 To NB_SelectedRowsEnCours - 1

            ' Vérifier si des temps de projet sont associé à cet élément
            If VerifSiEnregPeutEtreSupprime("SELECT COUNT(etNoSeq) FROM EnregTemps WHERE etNoEmployes = " & sTablSelectedRows(1, j), sTablSelectedRows(1, j), "Employes", "(emNoEmpl || ' - ' || emPrenom || ' ' || emNom)", "emNoSeq", ml_string(632, "enregistrement de temps de projet")) Then

                ' Supprimer enreg de la table de base
                ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, j))

                ' Supprimer enreg dans MessageEmpl
                ExecuteQuery("DELETE FROM MessagesEmpl WHERE mempNoEmpl = " & sTablSelectedRows(1, j))

                ' Supprimer enreg dans Avertissements
                ExecuteQuery("DELETE FROM Avertissements WHERE avNoEmpl = " & sTablSelectedRows(1, j))

            End If

        Next

        ' Affichage du grid principal

        ' Affiche l'enreg suivant la ligne sélectionnée
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            ' Reselects by the old row index, which RefreshGrid clamps to the last row when the
            ' deleted rows were at the end. If the selected row is row 0, 0 is passed and treated
            ' as no request.
            RefreshGrid(, , , , DataGridView1.SelectedRows(0).Index)
        Else
            RefreshGrid()
        End If

        ' Détermine s'il faut ou non rafficher l'image principale
        If DataGridView1.RowCount < iNbAvantModif Then
            ' Only a real drop in the row count flags the main picture, so a refused delete leaves
            ' it alone.
            bModifImpliquantRefreshImageMain = True
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a detail label opens the change form for that label's field. The index comes
    ''' from characters 12 onward of the label's name, e.g. Lbl_Feuille0 gives 0, and is converted
    ''' to an Integer for the sChampsFeuille lookup.
    ''' </summary>
    Private Sub Lbl_Feuille0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille0.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille1.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille1.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille2.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille2.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille3.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille3.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille4.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille4.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille5.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille6.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille6.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille7.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille7.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille8.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille8.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille9.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille9.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille10.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille10.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille11.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille11.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille12.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille12.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille13.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille13.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille14.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille14.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille15.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille15.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille16_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille16.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille16.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille17_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille17.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille17.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille18.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille25_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille25.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille25.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille26_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille26.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille26.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille33_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille33.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille33.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille34_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille34.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille34.Name, 12, 2))
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Fields 29 to 31 show descriptions from the joined tables, so these handlers name the
    ''' Employes key columns emNoPoste, emNoDepartement and emNoQuart instead of the displayed
    ''' columns.
    ''' </summary>
    Private Sub Lbl_Feuille29_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille29.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = "emNoPoste"
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille30_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille30.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = "emNoDepartement"
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille31_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille31.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = "emNoQuart"
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Names the column directly instead of deriving it from the label name; the result equals
    ''' sChampsFeuille(35).
    ''' </summary>
    Private Sub Lbl_Feuille35_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille35.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = "emSalCoutantJour"
        ModifierEnreg()
    End Sub

    Private Sub Frm_Employes_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Information sur le NumIDPersonnel

        MsgBox(ml_string(213, "Ce NIP permet l'accès à la feuille de temps de l'employé. Si vous ne voulez pas utiliser de NIP, laissez ce champs vide."), MsgBoxStyle.Information)

    End Sub

    Private Sub Lbl_Feuille29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille29.Click

    End Sub

    ''' <summary>
    ''' Uses the same string numbers as Form1_Load for the caption, so a live language switch shows
    ''' the same title as a fresh open.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(183, "Gestion des employés")
        btnAjouter.Text = ml_string(25, "Ajouter")
        btnModifier.Text = ml_string(27, "Modifier")
        btnSupprimer.Text = ml_string(26, "Supprimer")
        Button1.Text = ml_string(51, "?")
        GroupBox1.Text = ml_string(29, "Recherche")
        Label1.Text = ml_string(47, "Numéro")
        Label2.Text = ml_string(43, "Description")
        Lbl_Age.Text = ml_string(28, "Label1")
        Lbl_Feuille0.Text = ml_string(31, "Label2")
        Lbl_Feuille1.Text = ml_string(28, "Label1")
        Lbl_Feuille10.Text = ml_string(31, "Label2")
        Lbl_Feuille11.Text = ml_string(28, "Label1")
        Lbl_Feuille12.Text = ml_string(28, "Label1")
        Lbl_Feuille13.Text = ml_string(28, "Label1")
        Lbl_Feuille14.Text = ml_string(31, "Label2")
        Lbl_Feuille15.Text = ml_string(28, "Label1")
        Lbl_Feuille16.Text = ml_string(28, "Label1")
        Lbl_Feuille17.Text = ml_string(28, "Label1")
        Lbl_Feuille18.Text = ml_string(28, "Label1")
        Lbl_Feuille2.Text = ml_string(28, "Label1")
        Lbl_Feuille25.Text = ml_string(28, "Label1")
        Lbl_Feuille26.Text = ml_string(28, "Label1")
        Lbl_Feuille29.Text = ml_string(28, "Label1")
        Lbl_Feuille3.Text = ml_string(28, "Label1")
        Lbl_Feuille30.Text = ml_string(28, "Label1")
        Lbl_Feuille31.Text = ml_string(28, "Label1")
        Lbl_Feuille4.Text = ml_string(31, "Label2")
        Lbl_Feuille5.Text = ml_string(28, "Label1")
        Lbl_Feuille6.Text = ml_string(28, "Label1")
        Lbl_Feuille7.Text = ml_string(28, "Label1")
        Lbl_Feuille8.Text = ml_string(28, "Label1")
        Lbl_Feuille9.Text = ml_string(28, "Label1")
        Lbl_RecCnt.Text = ml_string(28, "Label1")
        LblAFF_Age.Text = ml_string(106, "Age :")
        LblAff_Feuille0.Text = ml_string(31, "Label2")
        LblAff_Feuille1.Text = ml_string(28, "Label1")
        LblAff_Feuille12.Text = ml_string(28, "Label1")
        LblAff_Feuille13.Text = ml_string(28, "Label1")
        LblAff_Feuille14.Text = ml_string(31, "Label2")
        LblAff_Feuille15.Text = ml_string(28, "Label1")
        LblAff_Feuille16.Text = ml_string(28, "Label1")
        LblAff_Feuille17.Text = ml_string(28, "Label1")
        LblAff_Feuille18.Text = ml_string(28, "Label1")
        LblAff_Feuille2.Text = ml_string(28, "Label1")
        LblAff_Feuille25.Text = ml_string(28, "Label1")
        LblAff_Feuille26.Text = ml_string(28, "Label1")
        LblAff_Feuille29.Text = ml_string(28, "Label1")
        LblAff_Feuille3.Text = ml_string(28, "Label1")
        LblAff_Feuille30.Text = ml_string(28, "Label1")
        LblAff_Feuille31.Text = ml_string(28, "Label1")
        LblAff_Feuille4.Text = ml_string(31, "Label2")
        LblAff_Feuille5.Text = ml_string(28, "Label1")
        LblAff_Feuille6.Text = ml_string(28, "Label1")
        LblAff_Feuille7.Text = ml_string(28, "Label1")
        LblAff_Feuille8.Text = ml_string(28, "Label1")
        LblAff_Feuille9.Text = ml_string(28, "Label1")
        LblAff_Rech0.Text = ml_string(28, "Label1")
        LblAff_Rech1.Text = ml_string(31, "Label2")
        LblAff_Rech2.Text = ml_string(28, "Label1")
        LblAff_Rech3.Text = ml_string(28, "Label1")
        LblAff_Rech4.Text = ml_string(31, "Label2")
        LblAff_Rech5.Text = ml_string(28, "Label1")
        TabPage1.Text = ml_string(81, "Info de contact")
        TabPage2.Text = ml_string(83, "General")
        ' Restoring only while Visible avoids querying the database before Form1_Load has filled
        ' the arrays and the grid.
        If Visible Then
            FillLabelsFeuille()
            RefreshFeuille()
        End If
    End Sub

    ''' <summary>
    ''' ml_UpdateControls also resets the data labels to placeholder text, then, once the form is
    ''' loaded, shows the field titles and the record data again.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        '# Live-Language-Change
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ''' <summary>
    ''' Removes the handler added in New. Otherwise the static event would keep a reference to this
    ''' form and call ml_UpdateControls on it after disposal.
    ''' </summary>
    Private Sub Frm_Employes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ''' <summary>
    ''' Passes 1 for the shift; the handlers below pass 2 for the department, 3 for the position and
    ''' 4 for all employees.
    ''' </summary>
    Private Sub btnApplQuart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applique les temps suppl. du quart à tous les employés de ce quart

        AppliquerTempsSuppl(1)

    End Sub

    ''' <summary>
    ''' Copies the current employee's six overtime settings to every employee in the same shift (1),
    ''' department (2) or position (3), or to all employees (4), after an OK/Cancel confirmation.
    ''' The values are read back from the database by NoSeqEnCours, not taken from the labels.
    ''' </summary>
    Public Sub AppliquerTempsSuppl(ByVal iQuartDepPosteTous As Integer)
        ' Applique les temps suppl. du quart à tous les employés de ce quart

        Dim TempsSupl_Sem_Hres, TempsSupl_Sem_Fact As Double
        Dim TempsSupl_Jr_Hres, TempsSupl_Jr_Fact As Double
        Dim TempsSupl_Sam_fact, TempsSupl_Dim_Fact As Double
        Dim FBLecteur As OleDb.OleDbDataReader = Nothing
        Dim NoQuart, NoDept, NoPoste As Integer
        Dim Reponse As String = Nothing
        Dim Texte As String = Nothing

        Select Case iQuartDepPosteTous
            Case 1
                Texte = "Êtes-vous certain de vouloir appliquer ces modifications à tous les employés de ce quart?"
            Case 2
                Texte = "Êtes-vous certain de vouloir appliquer ces modifications à tous les employés de ce département?"
            Case 3
                Texte = "Êtes-vous certain de vouloir appliquer ces modifications à tous les employés de ce poste?"
            Case 4
                Texte = "Êtes-vous certain de vouloir appliquer ces modifications à tous les employés?"
        End Select
        ' Reponse holds the MsgBox result converted to text, and only Cancel stops here. An
        ' iQuartDepPosteTous outside 1 to 4 leaves Texte as Nothing and updates nothing.
        Reponse = MsgBox(Texte, MsgBoxStyle.OkCancel, ml_string(304, "Attention!"))

        Select Case Reponse
            Case vbCancel
                Exit Sub
        End Select

        ' Récupère les informations de temps suppl
        LectureFBReader(FBLecteur, "SELECT emNoQuart, emNoDepartement, emNoPoste, emTempsSupplSemHres, emTempsSupplSemFacteur, emTempsSupplJrHres, " & _
                        " emTempsSupplJrFacteur, emTempsSupplSamFacteur, emTempsSupplDimFacteur FROM Employes WHERE emNoSeq = " & NoSeqEnCours, Nothing)
        FBLecteur.Read()
        ' CInt and CDbl throw on NULL, so the current employee needs a shift, a department, a
        ' position and all six overtime values set.
        NoQuart = CInt(FBLecteur.GetValue(0))
        NoDept = CInt(FBLecteur.GetValue(1))
        NoPoste = CInt(FBLecteur.GetValue(2))
        TempsSupl_Sem_Hres = CDbl(FBLecteur.GetValue(3))
        TempsSupl_Sem_Fact = CDbl(FBLecteur.GetValue(4))
        TempsSupl_Jr_Hres = CDbl(FBLecteur.GetValue(5))
        TempsSupl_Jr_Fact = CDbl(FBLecteur.GetValue(6))
        TempsSupl_Sam_fact = CDbl(FBLecteur.GetValue(7))
        TempsSupl_Dim_Fact = CDbl(FBLecteur.GetValue(8))

        ' The reader is closed before ExecuteQuery runs the UPDATE.
        FBLecteur.Close()

        ' Mise à jour dans la table de base
        Select Case iQuartDepPosteTous
            ' Example: if the current employee has emNoQuart 4, every row with emNoQuart = 4, the
            ' current one included, gets the same six values.
            Case 1
                ' Le quart
                ExecuteQuery("UPDATE Employes SET emTempsSupplSemHres = " & FormatValMoneyDBase(TempsSupl_Sem_Hres).ToString & _
                             ", emTempsSupplJrHres = " & FormatValMoneyDBase(TempsSupl_Jr_Hres).ToString & _
                             ", emTempsSupplSemFacteur = " & FormatValMoneyDBase(TempsSupl_Sem_Fact).ToString & _
                             ", emTempsSupplJrFacteur = " & FormatValMoneyDBase(TempsSupl_Jr_Fact).ToString & _
                             ", emTempsSupplSamFacteur = " & FormatValMoneyDBase(TempsSupl_Sam_fact).ToString & _
                             ", emTempsSupplDimFacteur = " & FormatValMoneyDBase(TempsSupl_Dim_Fact).ToString & _
                             " WHERE emNoQuart = " & NoQuart.ToString)
            Case 2
                ' le departement
                ExecuteQuery("UPDATE Employes SET emTempsSupplSemHres = " & FormatValMoneyDBase(TempsSupl_Sem_Hres).ToString & _
                             ", emTempsSupplJrHres = " & FormatValMoneyDBase(TempsSupl_Jr_Hres).ToString & _
                             ", emTempsSupplSemFacteur = " & FormatValMoneyDBase(TempsSupl_Sem_Fact).ToString & _
                             ", emTempsSupplJrFacteur = " & FormatValMoneyDBase(TempsSupl_Jr_Fact).ToString & _
                             ", emTempsSupplSamFacteur = " & FormatValMoneyDBase(TempsSupl_Sam_fact).ToString & _
                             ", emTempsSupplDimFacteur = " & FormatValMoneyDBase(TempsSupl_Dim_Fact).ToString & _
                             " WHERE emNoDepartement = " & NoDept.ToString)
            Case 3
                ' Le poste
                ExecuteQuery("UPDATE Employes SET emTempsSupplSemHres = " & FormatValMoneyDBase(TempsSupl_Sem_Hres).ToString & _
                             ", emTempsSupplJrHres = " & FormatValMoneyDBase(TempsSupl_Jr_Hres).ToString & _
                             ", emTempsSupplSemFacteur = " & FormatValMoneyDBase(TempsSupl_Sem_Fact).ToString & _
                             ", emTempsSupplJrFacteur = " & FormatValMoneyDBase(TempsSupl_Jr_Fact).ToString & _
                             ", emTempsSupplSamFacteur = " & FormatValMoneyDBase(TempsSupl_Sam_fact).ToString & _
                             ", emTempsSupplDimFacteur = " & FormatValMoneyDBase(TempsSupl_Dim_Fact).ToString & _
                             " WHERE emNoPoste = " & NoPoste.ToString)
            ' No WHERE clause here, so every employee row is updated.
            Case 4
                ' Tous
                ExecuteQuery("UPDATE Employes SET emTempsSupplSemHres = " & FormatValMoneyDBase(TempsSupl_Sem_Hres).ToString & _
                             ", emTempsSupplJrHres = " & FormatValMoneyDBase(TempsSupl_Jr_Hres).ToString & _
                             ", emTempsSupplSemFacteur = " & FormatValMoneyDBase(TempsSupl_Sem_Fact).ToString & _
                             ", emTempsSupplJrFacteur = " & FormatValMoneyDBase(TempsSupl_Jr_Fact).ToString & _
                             ", emTempsSupplSamFacteur = " & FormatValMoneyDBase(TempsSupl_Sam_fact).ToString & _
                             ", emTempsSupplDimFacteur = " & FormatValMoneyDBase(TempsSupl_Dim_Fact).ToString)
        End Select

    End Sub


    Private Sub btnApplDepartement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applique les temps suppl. du quart à tous les employés de ce département

        AppliquerTempsSuppl(2)

    End Sub

    Private Sub btnApplPoste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applique les temps suppl. du quart à tous les employés de ce poste

        AppliquerTempsSuppl(3)

    End Sub

    Private Sub btnApplTous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applique les temps suppl. du quart à tous les employés

        AppliquerTempsSuppl(4)

    End Sub

    Private Sub Lbl_Feuille0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.Click

    End Sub

    Private Sub Lbl_Feuille18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille18.Click

    End Sub

    ''' <summary>
    ''' Field 18 is the photo path, so this opens the change form on emPhoto.
    ''' </summary>
    Private Sub Lbl_Feuille18_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille18.DoubleClick
        ' Sélection de la colonne à modifier
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille18.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    Private Sub Lbl_Feuille25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille25.Click

    End Sub

    Private Sub Txt_Rech0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Rech0.TextChanged

    End Sub
End Class
