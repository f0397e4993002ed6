Imports System.Data.OleDb
Imports MlRuntime

Public Class Frm_Usagers

    '+++ Variables globales pour grille d'enregistrements +++
    Private Const NB_ChampsGrid As Integer = 4 'Nb champs pour grille (sChampsGrid() - sTitreChampsGrid(), etc...)
    Private sChampsGrid() As String
    Private sTitreChampsGrid() As String
    Private sChampsTriGrid() As String 'Pour clause ORDER BY
    Private sTypeChampsGrid() As String 'Ex: texte, argent2, etc..
    Private LargeurColGrid() As Double

    '+++ Variables globales pour feuille(s) +++
    Public Const NB_ChampsFeuille As Integer = 0
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String 'Ex: texte, argent, etc..

    '+++ Variables globales pour recherche(s) +++
    Public Const NB_ChampsRecherche As Integer = 4 'Nb champs de recherche (sChampsRecherche() - sTitreChampsRecherche(), etc...)
    Private sChampsRecherche() As String
    Private sTitreChampsRecherche() As String
    Private sTypeChampsRecherche() As String 'Ex: texte, argent2, etc..
    Private sMemChampsRecherche() As String

    '+++ Variables globales pour boutons radio +++
    Public Const NB_GroupeOptions As Integer = 0
    Private NB_TotalRadioButtonsFeuille As Integer
    '(Pour tous les groupes d'options de la feuille)
    Public sListeRadioButtons(,) As Object
    '(Contient valeur BD + nom du bouton radio)
    Public sListeGroupeOptions(,) As String

    '+++ Variables globales diverses +++
    Public sTable As String = "USAGERS LEFT JOIN NiveauxAcces ON usNoNiveauxAcces = naNoSeq"
    Public sTableSeule As String = "USAGERS"
    Public sChampsRef As String = "usNoSeq"
    Public sClauseGroupBy As String = ""
    Private NB_SelectedRowsEnCours As Integer
    Private sTablSelectedRows(,) As Integer '(contient l'index des rows sélectionnées + contenu du champ de référence pointant sur la row)
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer '1=Modifier, 2=Ajouter, etc..

    Private FeuilleAjoutModif As System.Windows.Forms.Form
    Public sTxt_Rech() As String
    Private FBReader As OleDbDataReader
    Private FbComm As New OleDbCommand

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++ REMPLIR LA FEUILLE D'ACCUEIL ++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Redimensionner tableaux nécessaires
        ReDim sChampsGrid(NB_ChampsGrid - 1)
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

        ReDim sTxt_Rech(NB_ChampsRecherche - 1) 'Variable pour contenir texte en cours pour champs de recherche

        '1) Titre de la feuille
        Me.Text = ml_string(295, "Gestion des usagers")

        '+++ Branchement au contrôle de la grille d'enregistrements +++
        '2) Champs à mettre dans grille (Correspondance champ-position dans grille)
        sChampsGrid(0) = "usPrenom"
        sChampsGrid(1) = "usNom"
        sChampsGrid(2) = "usUsername"
        sChampsGrid(3) = "naDescription"

        '3) Titre des champs pour grille (Correspondance champ-titre fenêtre)
        sTitreChampsGrid(0) = ml_string(296, "Prénom")
        sTitreChampsGrid(1) = ml_string(742, "Nom")
        sTitreChampsGrid(2) = ml_string(297, "Nom d'usager")
        sTitreChampsGrid(3) = ml_string(298, "Niveau d'accès")

        '4) Type de champ pour grille (Correspondance champ-type)
        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "texte"
        sTypeChampsGrid(2) = "texte"
        sTypeChampsGrid(3) = "texte"

        '5) Largeur des colonnes pour grille
        Dim i As Integer
        For i = 0 To NB_ChampsGrid - 1
            If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 119
            If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
            If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
            If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
        Next
        LargeurColGrid(3) = 118

        '+++ Branchement aux contrôles de recherche +++
        '6) Champs utilisés emplacement de recherche (Correspondance champ-position)
        sChampsRecherche(0) = "usPrenom"
        sChampsRecherche(1) = "usNom"
        sChampsRecherche(2) = "usUsername"
        sChampsRecherche(3) = "naDescription"
        For i = 0 To NB_ChampsRecherche - 1
            sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
        Next

        '7) Titre des champs de recherche (Correspondance champ-titre fenêtre)
        sTitreChampsRecherche(0) = ml_string(189, "Prénom :")
        sTitreChampsRecherche(1) = ml_string(770, "Nom :")
        sTitreChampsRecherche(2) = ml_string(300, "Nom d'usager :")
        sTitreChampsRecherche(3) = ml_string(302, "Niveau d'accès :")

        '8) Type de recherche à effectuer (! Pas utilisé pour le moment car recherche bien le caractère)
        sTypeChampsRecherche(0) = "texte"
        sTypeChampsRecherche(1) = "texte"
        sTypeChampsRecherche(2) = "texte" 'Ex: entier, partielle2, etc..
        sTypeChampsRecherche(3) = "texte"

        'Ne peut être un tableau car champs pour DATE/HEURE et DATE/HEURE+annee, ils suivent
        '...le même bloc (sTxt_Rech) pour condition SQL.

        '+++ Variables pour feuille d'ajout/modif +++
        FeuilleAjoutModif = Frm_UsagersAjoutModif

        '+++ Variables dynamiques +++
        FillLabelsFeuille()  'Remplir tous les labels de la feuille
        RefreshGrid(True, False, False, True) 'Remplir le grid des enregs

        'Gestion niveau d'accès aux composants
        If gNA_GestionUsagers = 2 Then
            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False
        ElseIf gNA_GestionUsagers = 3 Then
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True
        End If

    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++ GRANDE FONCTION +++++++++++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    '*** C'est ici que l'événement est branché pour permettre de lancer une recherche +++
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim NomControleCourant As System.Windows.Forms.Control
        Dim CtrlCourant As System.Windows.Forms.Control

        '2010-08-19 +++++++++++++++++++++++++++++
        Dim i As Integer
        '-------------------------------------------

        'Parcourir tous les contrôles
        For Each NomControleCourant In Me.Controls
            If NomControleCourant.Name = "GroupBox1" Then
                For Each CtrlCourant In NomControleCourant.Controls
                    If CtrlCourant.Name Like "Txt_Rech*" Then
                        '2010-08-19 +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                        For i = 0 To NB_ChampsRecherche - 1
                            'Mémoriser valeur en cours pour contrôles de recherche
                            If CtrlCourant.Name = "Txt_Rech" & i.ToString Then
                                sMemChampsRecherche(i) = CtrlCourant.Text
                                Exit For 'Sortir de la boucle For i
                            End If
                        Next
                        '----------------------------------------------------------------------------
                    End If
                Next
            End If
        Next

    End Sub


    '*** C'est ici que l'événement est branché pour permettre de lancer une recherche +++
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Dim NomControleCourant As System.Windows.Forms.Control
        Dim CtrlCourant As System.Windows.Forms.Control
        Dim i As Integer
        Dim Trouve As Boolean

        'Parcourir tous les contrôles
        For Each NomControleCourant In Me.Controls
            If NomControleCourant.Name = "GroupBox1" Then
                For Each CtrlCourant In NomControleCourant.Controls
                    'Rechercher uniquement dans les contrôles de recherche.
                    If CtrlCourant.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If CtrlCourant.Name = "Txt_Rech" & i.ToString And CtrlCourant.Focused Then
                                'Si la valeur change, refaire afficher la liste
                                If sMemChampsRecherche(i) <> CtrlCourant.Text Then
                                    RefreshGrid(False) 'Remplir le grid des enregs
                                    Trouve = True 'Sert à sortir des boucles For Each
                                    Exit For 'Sortir de la boucle For i
                                End If
                            End If
                        Next
                    End If
                    If Trouve Then Exit For
                Next
            End If
        Next
        Trouve = False

    End Sub

    '*****************************************
    '**** REMPLIR LES LABELS DE LA FEUILLE ****
    '*****************************************
    Public Sub FillLabelsFeuille()
        'Remplir tous les labels de la feuille
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    '*****************************************
    '**** REMPLIR LA GRILLE D'ENREGISTRMENT ****
    '*****************************************
    Public Function RetQueryGrid() As String
        Dim sQuery As String

        'Retourner la clause SELECT
        sQuery = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        sQuery += RetClauseWHERE()

        Return sQuery

    End Function

    Public Function RetClauseWHERE()

        'Transférer le contenu des contrôles dans tableau de recherche
        RetTexteRech(Me, True, GroupBox1)

        'Retourner la clause WHERE
        Return RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)

    End Function

    '*********************************************
    '**** REMPLIR LE LABEL DE RECHERCHE EN COURS ****
    '*********************************************
    Public Sub FillLblAff_Rech()
        Dim CtrlCourant As System.Windows.Forms.Control
        Dim NomCtrlCourant As System.Windows.Forms.Control
        Dim i As Integer

        'Parcourir tous les contrôles
        For Each NomCtrlCourant In Me.Controls
            If NomCtrlCourant.Name = "GroupBox1" Then
                For Each CtrlCourant In NomCtrlCourant.Controls
                    'Rechercher uniquement dans les contrôle-label pour recherche.
                    If CtrlCourant.Name Like "LblAff_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If CtrlCourant.Name Like "LblAff_Rech" & i.ToString Then CtrlCourant.Text = sTitreChampsRecherche(i)
                        Next
                    End If
                Next
            End If
        Next

    End Sub

    '***************************************************
    '**** REMPLIR LES LABELS-ENREG DE LA FEUILLE COURANTE ****
    '***************************************************
    Public Sub FillLblAff_Feuille()
        Dim CtrlCourant As System.Windows.Forms.Control
        Dim NomCtrlTabCourant As System.Windows.Forms.Control
        Dim NomCtrlGroupeCourant As System.Windows.Forms.Control
        Dim NomCtrlCourant As System.Windows.Forms.Control
        Dim i As Integer

        'Parcourir tous les contrôles
        For Each NomCtrlTabCourant In Me.Controls
            '+++++++++ Pour TABCONTROL +++++++++
            If NomCtrlTabCourant.Name Like "TabControl*" Then 'Pour contrôle de type TabControl
                For Each NomCtrlGroupeCourant In NomCtrlTabCourant.Controls
                    If NomCtrlGroupeCourant.Name Like "TabPage*" Then 'Pour contrôle de type TabPage
                        For Each CtrlCourant In NomCtrlGroupeCourant.Controls
                            'Rechercher uniquement dans les contrôle-label pour feuille enreg.
                            If CtrlCourant.Name Like "LblAff_Feuille*" Then 'SPÉCIFIQUE AU CHAMP
                                For i = 0 To NB_ChampsFeuille - 1 'SPÉCIFIQUE AU CHAMP
                                    If CtrlCourant.Name Like "LblAff_Feuille" & i.ToString Then CtrlCourant.Text = sTitreChampsFeuille(i)
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            '+++++++++++++++++++++++++++++++++++
            'Rechercher uniquement dans les contrôle-label pour feuille enreg.
            If NomCtrlTabCourant.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsFeuille - 1
                    If NomCtrlTabCourant.Name Like "LblAff_Feuille" & i.ToString Then NomCtrlTabCourant.Text = sTitreChampsFeuille(i)
                Next
            End If
        Next

    End Sub

    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
                           Optional ByVal bPointeSurEnregModifie As Boolean = False, _
                           Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
                           Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
                           Optional ByVal NoRowAPointer As Integer = 0, _
                           Optional ByVal NoSeqAPointer As Integer = 0)

        Dim CurrentColumn As System.Windows.Forms.DataGridViewColumn
        Dim OrdreTri As String = ""
        Dim sSortOder As System.Windows.Forms.SortOrder
        Dim i As Integer
        Dim j As Long
        Dim MonGrid As System.Windows.Forms.DataGridView

        'Récupérer infos pour reconstituer tri
        CurrentColumn = DataGridView1.SortedColumn
        sSortOder = DataGridView1.SortOrder
        If sSortOder = System.Windows.Forms.SortOrder.Ascending Then
            OrdreTri = "1"
        ElseIf sSortOder = System.Windows.Forms.SortOrder.Descending Then
            OrdreTri = "2"
        End If

        'Récup No seq courant pour réaffichage au même endroit
        j = NoSeqEnCours

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++ REFRESH ++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        'Récupérer une table de données en remplissant notre objet
        'oMaTableDonnees à partir de notre connexion de données
        Dim oMaTableDonnees As New DataTable

        'Remplir une structure de données avec les données à utiliser pour chacune des
        'colonnes.
        'En utilisant la fonction générale qui travaille sur les données.
        Call FillDataGrid(oMaTableDonnees, RetQueryGrid)

        'Connecter notre structure de données avec notre table de données
        With DataGridView1
            .DataSource = oMaTableDonnees

            If Not CurrentColumn Is Nothing Then
                For i = 0 To .ColumnCount - 1
                    If .Columns(i).Name = CurrentColumn.Name Then
                        CurrentColumn = .Columns(i)
                        Exit For
                    End If
                Next
                If OrdreTri = "1" Then
                    .Sort(CurrentColumn, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf OrdreTri = "2" Then
                    .Sort(CurrentColumn, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '++++++++++++++++++++++++++++ MISE EN FORME VISUELLE ++++++++++++++++
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'BOUCLE-COLONNE : MISE EN FORME VISUELLE

            'Mettre les titres des colonnes ainsi que leur largeur
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(NB_ChampsGrid).Visible Then
                For i = 0 To NB_ChampsGrid - 1
                    .Columns(i).HeaderText = sTitreChampsGrid(i)

                    'Pour colonne de type nombre ou montant
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        If sTypeChampsGrid(i) Like "argent*" Then .Columns(i).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(i), 7, 1)
                        If sTypeChampsGrid(i) Like "nombre*" Then .Columns(i).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(i), 7, 1)
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If

                    Select Case sTypeChampsGrid(i)
                        'Pour colonne de type date
                        Case "date"
                            .Columns(i).DefaultCellStyle.Format = "d"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            'Pour colonne de type heure
                        Case "heure"
                            .Columns(i).DefaultCellStyle.Format = "t"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            'Pour colonne de type heure avec secondes
                        Case "heure:ss"
                            .Columns(i).DefaultCellStyle.Format = "T"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select

                    .Columns(i).Width = LargeurColGrid(i)
                Next

                'Rendre cachée la colonne contenant le no seq
                .Columns(NB_ChampsGrid).Visible = False
            End If
            .RefreshEdit() 'Pour mettre à jour grille

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '++++++++++++++++++++++++++++ POINTER SUR LIGNE ++++++++++++++++++++
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'FAIRE POINTER SUR ENREG VENANT D'ÊTRE MODIFIÉ
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For i = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, i)).Selected = True
                Next
            End If

            'POINTER SUR DERNIER ENREG SI DEMANDÉ
            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            'POINTER SUR PREMIER ENREG SI DEMANDÉ
            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

            'POINTER SUR UN NO DE ROW SPÉCIFIQUE SI DEMANDÉ
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else 'Dans cas où reste juste 1 enreg et qu'on arrive de la liste déroulante, toujours pointer sur dernière row
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            'POINTER SUR UN NO SEQ SPÉCIFIQUE SI DEMANDÉ (Changera d'emplacement dans grille selon tri)
            If NoSeqAPointer > 0 And .RowCount > 0 Then 'USAGERS
                .ClearSelection()
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(NB_ChampsGrid).Value = NoSeqAPointer Then
                        .Rows(i).Selected = True
                    End If
                Next
            End If

            Try
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch sErr As Exception
            End Try
        End With

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++ REMPLISSAGE DES AUTRES CHAMPS ++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        RefreshFeuille()

    End Sub

    '*****************************************************************************
    '*** REMPLIR LA FEUILLE EN FONCTION DE L'ENREG POINTÉ DANS LA GRILLE EN COURS ***
    '*****************************************************************************
    Public Sub RefreshFeuille()

        Dim CtrlCourant As System.Windows.Forms.Control
        Dim NomCtrlTabCourant As System.Windows.Forms.Control
        Dim NomCtrlGroupeCourant As System.Windows.Forms.Control
        Dim NomCtrlCourant As System.Windows.Forms.Control
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        'Insérer valeurs des champs
        Dim LstLbl_Feuille As New List(Of Label)
        Dim MonEtiquette As Label
        Dim MonImage As PictureBox
        Dim LstImg_Feuille As New List(Of PictureBox)

        '+++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++ OPTIMISATION DES LOOPS ++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++++++
        'Le but est de prendre une collection de contrôles et de filtrer par nom pendant
        'que l'on parcours la collection au lieu de faire des boucles plusieurs fois.
        'Par exemple, récupérer dans une collection de contrôles tous les objets de type
        'Label avec comme nom commençant par Lbl_Feuille dans une liste des Labels. même
        'chose pour les objets Pictures et après, faire notre boucle seulement avec notre
        'liste et non avec la collection de contrôles.

        'Parcourir tous les contrôles
        For Each NomCtrlCourant In Me.Controls
            '+++++++++ LABELS +++++++++
            'Si Label alors on prend les Labels dans une liste de Labels.
            If TypeOf (NomCtrlCourant) Is Label And NomCtrlCourant.Name Like "Lbl_Feuille*" Then
                LstLbl_Feuille.Add(NomCtrlCourant)
            End If
            '++++++++++ IMAGES +++++++++
            'Si Image alors on prends les objets PictureBox dans une liste de Pictures.
            If TypeOf (NomCtrlCourant) Is PictureBox And NomCtrlCourant.Name Like "PictureBox*" Then
                LstImg_Feuille.Add(NomCtrlCourant)
            End If
        Next

        'Parcourir tous les contrôles/un à la fois
        For Each NomCtrlTabCourant In Me.Controls
            '+++++++++ Pour TABCONTROL +++++++++
            'SPÉCIFIQUE À L'APPLICATION
            'Parcourir tous les contrôles/un à la fois à l'intérieur des contrôles
            If NomCtrlTabCourant.Name Like "TabControl*" Then 'Pour contrôle de type TabControl
                For Each NomCtrlGroupeCourant In NomCtrlTabCourant.Controls
                    If NomCtrlGroupeCourant.Name Like "TabPage*" Then 'Pour contrôle de type TabPage
                        For Each CtrlCourant In NomCtrlGroupeCourant.Controls
                            'Rechercher uniquement dans les contrôle-label pour feuille enreg.
                            '2010-09-21 CODE OPTIMISÉ
                            If TypeOf (CtrlCourant) Is Label And CtrlCourant.Name Like "Lbl_Feuille*" Then
                                LstLbl_Feuille.Add(CtrlCourant)
                            End If
                        Next
                    End If
                Next
            End If
            '++++++++++++++++++++++++++++++++++++
        Next

        'Remet à 0 pour parcourir grille et cumuler montants et autres
        i = 0 'Compte no de ligne lue pour position du curseur

        If DataGridView1.SelectedRows.Count > 0 Then
            'Lecture d'un enreg spécifique pour remplir feuille
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(NB_ChampsGrid).Value, 0, sChampsFeuille, sTable, sChampsRef), Nothing)

            'Faire lecture
            FBReader.Read()

            '2) POUR CHAQUE CHAMP, DÉTERMINER SON TYPE
            For j = 0 To NB_ChampsFeuille - 1
                If sTypeChampsFeuille(j) Like "argent*" Or _
                    sTypeChampsFeuille(j) Like "nombre*" Or _
                    sTypeChampsFeuille(j) = "texte" Or _
                    sTypeChampsFeuille(j) = "date" Or _
                    sTypeChampsFeuille(j) = "heure" Or _
                    sTypeChampsFeuille(j) Like "option*" Or _
                    sTypeChampsFeuille(j) = "heure:ss" Or _
                    sTypeChampsFeuille(j) = "date/heure" Or _
                    sTypeChampsFeuille(j) = "date/heure:ss" Or _
                    sTypeChampsFeuille(j) = "chemin_image" Or _
                    sTypeChampsFeuille(j) = "bool" Then
                    'Rechercher dans tous les contrôles-label pour grille d'enreg.
                    '2010-09-21 CODE OPTIMISÉ
                    Dim sTypeCourant As String
                    For Each MonEtiquette In LstLbl_Feuille
                        sTypeCourant = Strings.Mid(MonEtiquette.Name, 12, 2)
                        If sTypeCourant = j.ToString Then '...comparer le type avec le chiffre récupéré dans nom contrôle...
                            Select Case sTypeChampsFeuille(j) 'Plaquer valeur dans feuille selon type

                                '*** TYPE TEXTE/INTEGER ***
                                Case "texte"
                                    'Insérer valeurs des champs dans tous les contrôles label
                                    MonEtiquette.Text = FBReader.GetValue(j).ToString

                                    '*** TYPE DATE ***
                                Case "date"
                                    If FBReader(j) Is DBNull.Value Then
                                        MonEtiquette.Text = "N/D"
                                    Else
                                        MonEtiquette.Text = Strings.Format(FBReader.GetDateTime(j), "d")
                                    End If

                                    '*** TYPE HEURE ***
                                Case "heure"
                                    MonEtiquette.Text = Strings.Format(FBReader.GetDateTime(j), "t")

                                    '*** TYPE HEURE AVEC SECONDES ***
                                Case "heure:ss"
                                    MonEtiquette.Text = Strings.Format(FBReader.GetDateTime(j), "T")

                                    '*** TYPE CHEMIN_IMAGE (pour image) ***
                                Case "chemin_image"
                                    MonEtiquette.Text = FBReader.GetValue(j).ToString

                                    '*** TYPE BOOL (RECODAGE OUI/NON MAINTENANT FAIT PAR MODIF FBReader.Item) ***
                                Case "bool"
                                    If FBReader.GetValue(j) = "1" Then
                                        MonEtiquette.Visible = True
                                    ElseIf FBReader.GetValue(j) = "0" Then 'NOTE Booleen -- = Non...
                                        MonEtiquette.Visible = False
                                    End If

                            End Select

                            'Tous types confondus
                            If sTypeChampsFeuille(j) Like "argent*" Or sTypeChampsFeuille(j) Like "nombre*" Then

                                If sTypeChampsFeuille(j) Like "argent*" Then
                                    MonEtiquette.Text = Strings.Format(FBReader.GetValue(j), "c" & Mid(sTypeChampsFeuille(j), 7, 1))
                                End If
                                If sTypeChampsFeuille(j) Like "nombre*" Then
                                    MonEtiquette.Text = Strings.Format(FBReader.GetValue(j), "n" & Mid(sTypeChampsFeuille(j), 7, 1))
                                End If
                                MonEtiquette.TextAlign = ContentAlignment.MiddleRight
                            End If

                            'Si le type d'option est BOUTON RADIO...
                            If sTypeChampsFeuille(j) Like "option*" Then
                                For k = 0 To NB_TotalRadioButtonsFeuille - 1
                                    'S'il y a une correspondance entre valeur BD et nom bouton, alors...
                                    If sListeRadioButtons(k, 0) = j And sListeRadioButtons(k, 1) = FBReader.GetValue(j) Then
                                        'Mettre nom du bouton dans l'étiquette
                                        MonEtiquette.Text = sListeRadioButtons(k, 2)
                                    End If
                                Next
                            End If
                            Exit For

                        End If
                    Next
                End If


                'NOTE Tous types confondus
                'Rechercher dans tous les contrôles-picturebox pour affichage des images
                'Note : Il y aura autant d'image que de Pictures présentes dans la grille
                If sTypeChampsFeuille(j) = "image" Then
                    '2010-09-21 CODE OPTIMISÉ
                    Dim sTypeImgCourant As String
                    For Each MonImage In LstImg_Feuille
                        sTypeImgCourant = Strings.Mid(MonImage.Name, 11, 2)
                        If sTypeImgCourant = j.ToString Then '...comparer le type avec le chiffre récupéré dans nom contrôle...
                            Try 'Insérer valeurs des images
                                MonImage.Image = Image.FromFile(FBReader.GetString(j)) 'Corrigé le 18 février
                            Catch
                                MonImage.Image = Nothing
                            End Try
                        End If
                    Next
                End If
            Next

            NoSeqEnCours = FBReader.GetValue(0)
            'Mettre à jour le label affichant le no de l'enreg en cours/nb total d'enreg
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & DataGridView1.SelectedRows(0).Index + 1 _
            & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString

        Else 'Si aucun enreg de sélectionneé
            For Each NomCtrlTabCourant In Me.Controls
                '+++++++++ Pour TABCONTROL +++++++++
                If NomCtrlTabCourant.Name Like "TabControl*" Then 'Pour contrôle de type TabControl
                    For Each NomCtrlGroupeCourant In NomCtrlTabCourant.Controls
                        If NomCtrlGroupeCourant.Name Like "TabPage*" Then 'Pour contrôle de type TabPage
                            For Each CtrlCourant In NomCtrlGroupeCourant.Controls
                                'Dès que l'on veut savoir valeur aff. sur feuille, c'est pour
                                'voir la valeur du champ de l'enreg en cours, ... alors ici...
                                'Rechercher uniquement dans les contrôle-label pour feuille enreg.
                                If CtrlCourant.Name Like "Lbl_Feuille*" Then 'Vider la feuille
                                    CtrlCourant.Text = ""
                                End If
                            Next
                        End If
                    Next
                End If
                '++++++++++++++++++++++++++++++++++++
            Next
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If

    End Sub

    '***************************************************************
    '*** REMPLIR TABLEAU DE SÉLECTION D'ENREG DEPUIS GRILLE D'ENREG.***
    '***************************************************************
    Public Sub RemplirTabl_sTablSelectedRows()
        Dim i As Integer, j As Integer

        NB_SelectedRowsEnCours = 0
        For j = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Selected = True Then
                NB_SelectedRowsEnCours += 1
            End If
        Next
        ReDim sTablSelectedRows(0 To 1, 0 To NB_SelectedRowsEnCours - 1)
        i = 0
        For j = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(j).Selected = True Then
                sTablSelectedRows(0, i) = j
                sTablSelectedRows(1, i) = DataGridView1.Rows(j).Cells(NB_ChampsGrid).Value
                i += 1
            End If
        Next

    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++++++++ POINTEUR ++++++++++++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    'Aller chercher le champ de la colonne où double-click dans la grille et
    'appeler fonction de modif
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        '2010-08-19
        RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        '2010-08-19
        RefreshFeuille()
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++++ GESTION DES BOUTONS ++++++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    Public Sub btnModifier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    Public Sub btnAjouter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    Public Sub AjouterEnreg()

        gNoSeqEnCours = 0
        gActionEnCours = 2 '1=Modifier, 2=Ajouter, etc...
        FeuilleAjoutModif.ShowDialog() 'Montrer fenêtre en mode modal

    End Sub

    Public Sub ModifierEnreg()

        If Not btnModifier.Enabled Then Exit Sub

        'Remplir tableau de sélection d'enreg depuis grille d'enreg.
        RemplirTabl_sTablSelectedRows()

        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1 '1=Modifier, 2=Ajouter, etc..
        If gNoSeqEnCours > 0 Then FeuilleAjoutModif.ShowDialog() 'Montrer fenêtre en mode modal

    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click

        'Remplir tableau de sélection d'enreg depuis grille d'enreg.
        RemplirTabl_sTablSelectedRows()

        Dim i As Integer
        Dim Rep As String

        If NB_SelectedRowsEnCours > 0 Then
            Rep = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), _
            MsgBoxStyle.YesNo)
            Select Case Rep
                Case 7 'NON
                    Exit Sub
                Case MsgBoxResult.Cancel     ' User chose Cancel.
                    Exit Sub
            End Select
        End If

        For i = 0 To NB_SelectedRowsEnCours - 1
            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i))
        Next

        'Rafraîchir grid
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            '...Pointer ligne contenant ancien enreg modifié
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)
        Else
            RefreshGrid(False, False, False, False, 0, 0)
        End If

    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++ GÉRER LES TRADUCTIONS DES CONTRÔLES DE LA FORM ++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    Private Sub ml_UpdateControls()
        Text = ml_string(295, "Gestion des usagers")

        btnAjouter.Text = ml_string(25, "Ajouter")
        btnModifier.Text = ml_string(27, "Modifier")
        btnSupprimer.Text = ml_string(26, "Supprimer")
        GroupBox1.Text = ml_string(29, "Recherche")
        RefreshFeuille()

        LblAff_Rech0.Text = ml_string(189, "Prénom :")
        LblAff_Rech1.Text = ml_string(770, "Nom :")
        LblAff_Rech2.Text = ml_string(300, "Nom d'usager :")
        LblAff_Rech3.Text = ml_string(302, "Niveau d'accès :")
    End Sub

    ''' <summary>
    ''' Section d'initialisation qui s'occupe de gérer les autres événements
    ''' </summary>
    ''' <remarks>Pour connecter l'événement de mise à jour du language du module
    ''' MLRuntime pour le mettre à jour à partir de la form.</remarks>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_Usagers_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++ QUITTER PAR CLIC DE BOUTON +++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    Private Sub btnQuitter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

End Class
