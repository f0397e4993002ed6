''' <summary>
''' Lists client records in a grid that is filtered as the user types in four search boxes, and
''' shows the selected record's fields in detail labels. Users add, modify or delete clients through
''' one shared modal dialog, or, in selection mode, pick one client and hand its key back through
''' gNoClientSelEnCours. Load fills parallel configuration arrays and then calls RefreshGrid, which
''' rebuilds the query through RetQueryGrid, rebinds the grid, restores sort and selection, and ends
''' in RefreshFeuille. RefreshFeuille rereads the record whose key sits in hidden grid column 3 and
''' sets NoSeqEnCours, which ModifierEnreg and btnOK then depend on. Labels and picture boxes are
''' tied to fields by the digits at the end of their names, and language changes rerun
''' ml_UpdateControls through a shared event attached in New and detached on Disposed.
''' </summary>
Public Class Frm_Clients
    ' ====================================================================
    ' ====================================================================
    Public bAsFenetreSelection As Boolean = False
    ' ==========================================================
    ' CONFIGURATION DE LA FEUILLE ET DE LA TABLE
    ' ==========================================================
    Const NB_ChampsGrid As Integer = 3
    ''' <summary>
    ''' The grid arrays are parallel: entry i of each describes grid column i. For example, index 1
    ''' holds field clVille, its title, type texte and width 100.
    ''' </summary>
    Dim sChampsGrid() As String
    Dim sTitreChampsGrid() As String
    Dim sChampsTriGrid() As String
    Dim LargeurColGrid() As Double
    Dim sTypeChampsGrid() As String

    '***************************
    Public Const NB_ChampsFeuille As Integer = 16
    ''' <summary>
    ''' Parallel detail arrays indexed by field number. That number is also the digit suffix of the
    ''' Lbl_FeuilleN and LblAff_FeuilleN labels, so index 7 is clTel1, shown in Lbl_Feuille7.
    ''' </summary>
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String

    '***************************
    Public Const NB_ChampsRecherche As Integer = 4
    ''' <summary>
    ''' Search arrays indexed like the Txt_RechN and LblAff_RechN controls inside GroupBox1.
    ''' sMemChampsRecherche holds each box's text as it stood at the last form KeyDown.
    ''' </summary>
    Dim sChampsRecherche() As String
    Dim sTitreChampsRecherche() As String
    Dim sTypeChampsRecherche() As String
    Dim sMemChampsRecherche() As String
    '***************************
    Public Const NB_GroupeOptions As Integer = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' RefreshFeuille reads each row of sListeRadioButtons as field index, stored value and display
    ''' text. NB_TotalRadioButtonsFeuille bounds that scan.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String
    '***************************
    Public sTable As String = "Clients"
    Public sTableSeule As String = "Clients"
    Public sChampsRef As String = "clNoSeq"
    Public sClauseGroupBy As String = ""
    '***************************
    '***************************
    ' ====================================================================
    ' TABLEAU MÉMORISANT LES NoSeq SÉLECTIONNÉS DANS LE GRID
    ' ====================================================================
    Private NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' Filled by RemplirTabl_sTablSelectedRows. The row numbers are grid positions at snapshot
    ''' time, so RefreshGrid reselects by position, not by key.
    ''' </summary>
    Private sTablSelectedRows(,) As Integer    ' (0) No Row WindowsGrid, (1) NoSeq
    ' ====================================================================
    ' POUR SAUVEGARDER LE NOSEQ ENCOURS DE LA FEUILLE DE DÉTAIL
    ' ====================================================================
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer
    ' ====================================================================
    ' POUR SAUVEGARDER LE NOM DE LA FEUILLE DE DÉTAIL
    ' ====================================================================
    Dim FeuilleAjoutModif As Form
    ' ====================================================================
    ' Contient le texte des "sChampsRecherche" sur un (Resultat de la requete)
    ' Pour afficher le résultat de la recherche à l'écran
    ' ====================================================================
    Public sTxt_Rech() As String
    ''' <summary>
    ''' Reader opened by LectureFBReader in RefreshFeuille for the single selected record, then read
    ''' one row.
    ''' </summary>
    Private FBReader As OleDb.OleDbDataReader
    Private FbComm As New OleDb.OleDbCommand
    '=========================================================================
    '=========================================================================
    '=========================================================================
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every array is sized before anything touches it. The label fills and the RefreshGrid
        ' call at the end of Load index these arrays, so this block must come first.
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
        ReDim sTxt_Rech(NB_ChampsRecherche - 1)
        '====================================================
        Me.Text = ml_string(142, "Gestion des clients")
        '***************************
        sChampsGrid(0) = "clNom"
        sChampsGrid(1) = "clVille"
        sChampsGrid(2) = "clTel1"
        '***************************
        sTitreChampsGrid(0) = ml_string(112, "Nom")
        sTitreChampsGrid(1) = ml_string(109, "Ville")
        sTitreChampsGrid(2) = ml_string(143, "Tél. #1")
        '***************************
        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "texte"
        sTypeChampsGrid(2) = "texte"
        '***************************
        For i As Integer = 0 To 2
            ' Picks a default width for each column type. With all three grid fields typed texte,
            ' each gets 100 here, and the fixed widths set just after the loop then replace those
            ' defaults.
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
        Next i
        '***************************
        LargeurColGrid(0) = 326
        LargeurColGrid(1) = 100
        LargeurColGrid(2) = 100
        '***************************
        sChampsFeuille(0) = "clNom"
        sChampsFeuille(1) = "clAdresse"
        sChampsFeuille(2) = "clVille"
        sChampsFeuille(3) = "clProvEtat"
        sChampsFeuille(4) = "clPays"
        sChampsFeuille(5) = "clCodePostal"
        sChampsFeuille(6) = "clContact"
        sChampsFeuille(7) = "clTel1"
        sChampsFeuille(8) = "clTel2"
        sChampsFeuille(9) = "clFax"
        sChampsFeuille(10) = "clDescrTel1"
        sChampsFeuille(11) = "clDescrTel2"
        sChampsFeuille(12) = "clCourriel"
        sChampsFeuille(13) = "clNote"
        sChampsFeuille(14) = "clSolvable"
        sChampsFeuille(15) = "clInactif"
        '***************************
        sTitreChampsFeuille(0) = ml_string(313, "Nom :")
        sTitreChampsFeuille(1) = ml_string(314, "Adresse :")
        sTitreChampsFeuille(2) = ml_string(146, "Ville :")
        sTitreChampsFeuille(3) = ml_string(147, "Prov/État :")
        sTitreChampsFeuille(4) = ml_string(148, "Pays :")
        sTitreChampsFeuille(5) = ml_string(149, "Code postal :")
        sTitreChampsFeuille(6) = ml_string(150, "Contacter :")
        sTitreChampsFeuille(7) = ml_string(151, "Tél. #1 :")
        sTitreChampsFeuille(8) = ml_string(152, "Tél. #2 :")
        sTitreChampsFeuille(9) = ml_string(153, "Télécopieur :")
        sTitreChampsFeuille(10) = ml_string(154, "Descr. tél.#1 :")
        sTitreChampsFeuille(11) = ml_string(155, "Descr. tél.#2 :")
        sTitreChampsFeuille(12) = ml_string(156, "Courriel :")
        sTitreChampsFeuille(13) = ml_string(157, "Note :")
        sTitreChampsFeuille(14) = ml_string(158, "Non solvable")
        sTitreChampsFeuille(15) = ml_string(159, "Inactif :")
        '***************************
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
        sTypeChampsFeuille(14) = "bool"
        sTypeChampsFeuille(15) = "bool"
        '***************************
        sChampsRecherche(0) = "clNom"
        sChampsRecherche(1) = "clVille"
        sChampsRecherche(2) = "clContact"
        sChampsRecherche(3) = "clTel1"
        '***************************
        For i As Integer = 0 To 3
            ' Each search column becomes an expression such as UPPER(clNom). The wrapped string is
            ' what RetClauseWHERESelonRech receives, not the bare field name.
            sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
        Next i
        '***************************
        sTitreChampsRecherche(0) = ml_string(315, "Nom :")
        sTitreChampsRecherche(1) = ml_string(146, "Ville :")
        sTitreChampsRecherche(2) = ml_string(150, "Contacter :")
        sTitreChampsRecherche(3) = ml_string(151, "Tél. #1 :")
        '***************************
        sTypeChampsRecherche(0) = "texte"
        sTypeChampsRecherche(1) = "texte"
        sTypeChampsRecherche(2) = "texte"
        sTypeChampsRecherche(3) = "texte"
        '********************************
        FeuilleAjoutModif = Frm_ClientsAjoutModif
        '********************************
        FillLabelsFeuille()
        RefreshGrid(True, False, False, True)
        '********************************
        '********************************
        If bAsFenetreSelection Then
            btnAjouter.Visible = False
            btnModifier.Visible = False
            btnSupprimer.Visible = False
            btnQuitter.Visible = False
            btnOK.Visible = True
            btnAnnuler.Visible = True
            Me.Text = ml_string(760, "Sélection d'un client")
        Else
            btnAjouter.Visible = True
            btnModifier.Visible = True
            btnSupprimer.Visible = True
            btnQuitter.Visible = True
            btnOK.Visible = False
            btnAnnuler.Visible = False
            Me.Text = ml_string(142, "Gestion des clients")
        End If

        ' Value 2 disables add, delete and modify, value 3 enables them, and any other value
        ' leaves the designer's state. Because ModifierEnreg checks btnModifier.Enabled, value 2
        ' also blocks edits by double-click.
        If gNA_Clients = 2 Then
            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False
        ElseIf gNA_Clients = 3 Then
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True
        End If
    End Sub
    '****************************************************************************
    ' ÉVÉNEMENT DÉCLANCHÉ LORSQUE L'ON APPUIE SUR UN "KEY" DU CLAVIER
    ' !!!!! DOIT ÊTRE AU NIVEAU DE LA FORM ET NON DU GRID !!!!!
    '****************************************************************************
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Before each key takes effect, the current text of every Txt_RechN box in GroupBox1 is
        ' saved into sMemChampsRecherche. This gives KeyUp a before value to compare with.
        Dim Ctl, CtlParent As Control
        For Each CtlParent In Me.Controls
            If CtlParent.Name = "GroupBox1" Then
                For Each Ctl In CtlParent.Controls
                    If Ctl.Name Like "Txt_Rech*" Then
                        For ix As Integer = 0 To NB_ChampsRecherche - 1
                            ' The name match is exact, so Txt_Rech1 stores into index 1 only, and
                            ' Exit For stops at the matching index.
                            If Ctl.Name = "Txt_Rech" & ix.ToString Then sMemChampsRecherche(ix) = Ctl.Text : Exit For
                        Next ix
                    End If
                Next Ctl
            End If
        Next CtlParent
    End Sub
    '****************************************************************************
    ' ÉVÉNEMENT DÉCLANCHÉ LORSQUE L'ON LÂCHE UN "KEY" DU CLAVIER
    '****************************************************************************
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' The grid is refreshed only when the focused search box's text differs from the copy
        ' saved at KeyDown, so arrows or Shift alone never requery. For example, typing b into a
        ' box holding a gives a versus ab, which triggers RefreshGrid.
        Dim bSortirSurOuiModifRech As Boolean
        Dim Ctl, CtlParent As Control
        For Each CtlParent In Me.Controls
            If CtlParent.Name = "GroupBox1" Then
                For Each Ctl In CtlParent.Controls
                    If Ctl.Name Like "Txt_Rech*" Then
                        For ix As Integer = 0 To NB_ChampsRecherche - 1
                            If Ctl.Name = "Txt_Rech" & ix.ToString And Ctl.Focused And sMemChampsRecherche(ix) <> Ctl.Text Then
                                RefreshGrid()
                                bSortirSurOuiModifRech = True
                                Exit For
                            End If
                        Next ix
                    End If
                    ' Leaves the control loop after one refresh, so a single keystroke never
                    ' requeries twice.
                    If bSortirSurOuiModifRech Then Exit For
                Next Ctl
            End If
        Next CtlParent
        bSortirSurOuiModifRech = False
    End Sub
    '
    Public Sub FillLabelsFeuille()
        ' Search titles first, then detail titles. Both calls read only the title arrays filled in
        ' Load.
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub
    '
    Public Function RetQueryGrid() As String
        ' The query is the SELECT built by RetQueryGridSelonRech from the grid fields, table and
        ' key column, followed by the WHERE text from RetClauseWHERE. They are concatenated with
        ' no separator added here.
        Dim QueryGrid As String
        '
        QueryGrid = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        QueryGrid = QueryGrid + RetClauseWHERE()
        RetQueryGrid = QueryGrid
    End Function
    '
    Public Function RetClauseWHERE()
        Dim ClauseWhere As Object
        '
        RetTexteRech(Me, True, GroupBox1)
        ClauseWhere = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
        RetClauseWHERE = ClauseWhere
    End Function
    '
    Public Sub FillLblAff_Rech()
        ' Only controls directly inside GroupBox1 are scanned. Like without wildcards acts as an
        ' exact match here, so LblAff_Rech1 receives title 1 and nothing else.
        Dim Ctl, CtlParent As Control
        For Each CtlParent In Me.Controls
            If CtlParent.Name = "GroupBox1" Then
                For Each Ctl In CtlParent.Controls
                    If Ctl.Name Like "LblAff_Rech*" Then
                        For ix As Integer = 0 To NB_ChampsRecherche - 1
                            If Ctl.Name Like ("LblAff_Rech" & ix.ToString) Then Ctl.Text = sTitreChampsRecherche(ix)
                        Next ix
                    End If
                Next Ctl
            End If
        Next CtlParent
    End Sub
    '
    Public Sub FillLblAff_Feuille()
        ' Scans only the form's direct children. The exact Like match gives LblAff_Feuille10 title
        ' 10, never title 1.
        Dim Ctl As Control
        For Each Ctl In Me.Controls
            If Ctl.Name Like "LblAff_Feuille*" Then
                For ix As Integer = 0 To NB_ChampsFeuille - 1
                    If Ctl.Name Like ("LblAff_Feuille" & ix.ToString) Then Ctl.Text = sTitreChampsFeuille(ix)
                Next ix
            End If
        Next Ctl
    End Sub
    '
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
                       Optional ByVal bPointeSurEnregModifie As Boolean = False, _
                       Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
                       Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
                       Optional ByVal NoRowAPointer As Integer = 0, _
                       Optional ByVal NoSeqAPointer As Integer = 0)
        '
        Dim QueryGrid As String
        '******************************************
        Dim sStrTemp As String = ""
        ' The sort column and direction are captured before rebinding, because the new DataSource
        ' brings new column objects and the user's sort would otherwise be lost.
        Dim GridColSortEnCours As DataGridViewColumn = DataGridView1.SortedColumn
        Dim GridSortOrderEnCours As System.Windows.Forms.SortOrder = DataGridView1.SortOrder
        '
        If GridSortOrderEnCours = SortOrder.Ascending Then
            sStrTemp = "1"
        ElseIf GridSortOrderEnCours = SortOrder.Descending Then
            sStrTemp = "2"
        End If
        ' Sauvegarde du Noseq actuellement sélectionné
        Dim lNoSeqSauveAvantRefresh As Long = NoSeqEnCours
        '****************************************************************************
        ' LIER LE RÉSULTAT DE LECTURE À UNE TABLE ET LA DÉCLARER COMME SOURCE DE DONNÉE
        ' DU CONTRÔLE GRID. (MÉTHODE INDIRECTE)
        '****************************************************************************
        QueryGrid = RetQueryGrid()
        Dim DataTable As New DataTable
        ' FillDataGrid loads the query result into a fresh table before it becomes the grid's
        ' source.
        FillDataGrid(DataTable, QueryGrid)
        '
        Dim ix As Integer
        Dim e As Exception
        With DataGridView1
            .DataSource = DataTable	  ' Faire le lien entre les données récupérées et le GridView1
            '****************************************************************************
            ' METTRE DE NOUVEAU LE GRID EN ORDRE DE TRI EN ACCORD AVEC LE TRI DE DÉPART
            '****************************************************************************
            If Not (GridColSortEnCours Is Nothing) Then
                ' The saved column belongs to the old binding, so a column with the same name is
                ' looked up among the new columns before sorting.
                For ix = 0 To .ColumnCount - 1
                    If .Columns(ix).Name = GridColSortEnCours.Name Then
                        GridColSortEnCours = .Columns(ix)
                        Exit For
                    End If
                Next ix
                If sStrTemp = "1" Then
                    .Sort(GridColSortEnCours, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sStrTemp = "2" Then
                    .Sort(GridColSortEnCours, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If
            '****************************************************************************
            '****************************************************************************
            '****************************************************************************
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(3).Visible Then
                '****************************************************************************
                ' FAIRE LA MISE EN FORME DES LIGNES DU GRID
                '****************************************************************************
                For ix = 0 To NB_ChampsGrid - 1
                    '********************************
                    ' FORMATTAGE DU TITRE DE COL.
                    '********************************
                    .Columns(ix).HeaderText = sTitreChampsGrid(ix)
                    '********************************
                    ' FORMATTAGE DES NOMBRES ET MONNAIES
                    '********************************
                    If sTypeChampsGrid(ix) Like "argent*" Or sTypeChampsGrid(ix) Like "nombre*" Then
                        ' The character after the six-letter prefix is the decimal count: argent2
                        ' gives format c2 and nombre0 gives n0. Both are right-aligned.
                        If sTypeChampsGrid(ix) Like "argent*" Then
                            .Columns(ix).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(ix), 7, 1)
                            .Columns(ix).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(ix) Like "nombre*" Then
                            .Columns(ix).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(ix), 7, 1)
                            .Columns(ix).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If
                    '
                    Select Case sTypeChampsGrid(ix)
                        ' Date and time types use the standard patterns d for short date, t for
                        ' short time and T for long time.
                        Case "date"
                            .Columns(ix).DefaultCellStyle.Format = "d"
                            .Columns(ix).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure"
                            .Columns(ix).DefaultCellStyle.Format = "t"
                            .Columns(ix).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure:ss"
                            .Columns(ix).DefaultCellStyle.Format = "T"
                            .Columns(ix).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select
                    .Columns(ix).Width = LargeurColGrid(ix)
                Next ix
                ' Column 3 is the fourth grid column, the one after the three sChampsGrid fields.
                ' It holds the NoSeq that this form reads back through Cells(3). It is hidden each
                ' time the columns are laid out. Every fixed index 3 in this form assumes
                ' NB_ChampsGrid stays 3.
                .Columns(3).Visible = False
                '****************************************************************************
                '****************************************************************************
                '****************************************************************************
            End If
            .RefreshEdit()
        End With
        ' ----------------------------------------------
        ' POINTER SUR LES ENREGISTREMENTS MODIFIÉS (DEMANDÉ)
        ' ----------------------------------------------
        If bPointeSurEnregModifie Then
            ' ----------------------------------------------
            ' EFFACER TOUTE SÉLECTION DANS LA GRID
            ' ----------------------------------------------
            DataGridView1.ClearSelection()
            ' ****************************************************************************
            ' METTRE DANS LA SÉLECTION, TOUTES LES LIGNES DE ÉLECTIONNÉES AVANT LE REFRESH
            ' ****************************************************************************
            For ix = 0 To NB_SelectedRowsEnCours - 1
                ' Reselects the saved grid positions. After a refresh, those positions hold
                ' whatever rows the new result puts there.
                DataGridView1.Rows(sTablSelectedRows(0, ix)).Selected = True
            Next ix
        End If
        ' ----------------------------------------------
        ' POINTER SUR LE DERNIER ENREGISTREMENT (DEMANDÉ)
        ' ----------------------------------------------
        If bPointeSurDernierEnreg Then
            ' ----------------------------------------------
            ' EFFACER TOUTE SÉLECTION DANS LA GRID
            ' ----------------------------------------------
            DataGridView1.ClearSelection()
            ' ****************************************************************************
            ' METTRE DANS LA SÉLECTION LA DERNIÈRE LIGNES DU GRID
            ' ****************************************************************************
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Selected = True
        End If
        ' ----------------------------------------------
        ' POINTER SUR LE PREMIER ENREGISTREMENT (DEMANDÉ)
        ' ----------------------------------------------
        If bPointeSurPremierEnreg And DataGridView1.Rows.Count > 0 Then
            ' ----------------------------------------------
            ' EFFACER TOUTE SÉLECTION DANS LA GRID
            ' ----------------------------------------------
            DataGridView1.ClearSelection()
            ' ****************************************************************************
            ' METTRE DANS LA SÉLECTION LA PREMIÈRE LIGNE DU GRID
            ' ****************************************************************************
            DataGridView1.Rows(0).Selected = True
        End If
        ' ----------------------------------------------
        ' POINTER SUR LE NO. DE LIGNE DU GRID À SE POSITIONNER
        ' ----------------------------------------------
        If NoRowAPointer > 0 And DataGridView1.RowCount > 0 Then
            ' ----------------------------------------------
            ' EFFACER TOUTE SÉLECTION DANS LA GRID
            ' ----------------------------------------------
            DataGridView1.ClearSelection()
            ' ****************************************************************************
            ' METTRE DANS LA SÉLECTION LA LIGNE "NoRowAPointer" DÉSIRÉE (DEMANDÉE)
            ' ****************************************************************************
            '
            ' VÉRIFIER QUE LA LIGNE "NoRowAPointer" EXISTE VRAIMENT SINON PRENDRE LA DERNIÈRE
            If NoRowAPointer <= DataGridView1.RowCount - 1 Then
                ' The selection requests run in order, and each clears the earlier ones, so the
                ' last request that applies wins. For example, NoRowAPointer 5 with 3 rows selects
                ' row 2, the last row. NoRowAPointer 0 counts as no request, so row 0 is reached
                ' through bPointeSurPremierEnreg instead.
                DataGridView1.Rows(NoRowAPointer).Selected = True
            Else
                DataGridView1.Rows(DataGridView1.RowCount - 1).Selected = True
            End If
        End If
        ' ----------------------------------------------
        ' POINTER SUR LE NO. DE NOSEQ DU GRID À SE POSITIONNER
        ' ----------------------------------------------
        If NoSeqAPointer > 0 And DataGridView1.RowCount > 0 Then
            ' ----------------------------------------------
            ' EFFACER TOUTE SÉLECTION DANS LA GRID
            ' ----------------------------------------------
            DataGridView1.ClearSelection()
            ' ****************************************************************************
            ' METTRE DANS LA SÉLECTION LA LIGNE "NoSeqAPointer" DÉSIRÉE (DEMANDÉE)
            ' ****************************************************************************
            For ix = 0 To DataGridView1.Rows.Count - 1
                ' Compares the hidden key cell with the requested key, and every row whose key
                ' matches is selected.
                If DataGridView1.Rows(ix).Cells(3).Value = NoSeqAPointer Then
                    DataGridView1.Rows(ix).Selected = True
                End If
            Next ix
        End If
        '
        ' ----------------------------------------------
        ' SCROLLER AU LIEU DE LA DERNIÈRE LIGNE DE SÉLECTION
        ' ----------------------------------------------
        With DataGridView1
            Try
                ' Scrolls so the first selected row is at the top. When nothing is selected,
                ' SelectedRows(0) throws, the exception is caught and kept, and the scroll
                ' position stays as it was.
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
                e = ex
            End Try
        End With
        ' The detail labels are always reloaded from the new selection, so NoSeqEnCours is updated
        ' or reset at the end of every refresh.
        RefreshFeuille()
    End Sub
    '
    Public Sub RefreshFeuille()
        ' Collects the form's direct Lbl_Feuille* labels and PictureBox* boxes once. It then fills
        ' them from a fresh read of the first selected row's record, or blanks the text labels
        ' when nothing is selected.
        Dim Ctl, CtlParent As Control
        Dim old_lab As New List(Of Label)
        Dim lab_fenetre As Label
        Dim old_pic As New List(Of PictureBox)
        Dim pic_fenetre As PictureBox
        For Each CtlParent In Me.Controls
            If TypeOf CtlParent Is Label And CtlParent.Name Like "Lbl_Feuille*" Then
                old_lab.Add(CtlParent)
            ElseIf TypeOf CtlParent Is PictureBox And CtlParent.Name Like "PictureBox*" Then
                old_pic.Add(CtlParent)
            End If
        Next CtlParent
        '
        Dim iChampEtu As Integer = 0
        Dim iChampAjour As Integer = 0
        '****************************************************************************
        ' LE GRID CONTIENT AU MOINS UN ENREGISTREMENT
        '****************************************************************************
        If DataGridView1.SelectedRows.Count > 0 Then
            '
            ' LIRE L'ENREGISTREMENT DEPUIS LA TABLE
            LectureFBReader(Me.FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(3).Value, NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), Nothing)
            '*****************************************************************
            FBReader.Read()
            '
            For iChampsEtu As Integer = 0 To NB_ChampsFeuille - 1
                If sTypeChampsFeuille(iChampsEtu) Like "argent*" _
                          Or sTypeChampsFeuille(iChampsEtu) Like "nombre*" _
                          Or sTypeChampsFeuille(iChampsEtu) = "texte" _
                          Or sTypeChampsFeuille(iChampsEtu) = "date" _
                          Or sTypeChampsFeuille(iChampsEtu) = "heure" _
                          Or sTypeChampsFeuille(iChampsEtu) Like "option*" _
                          Or sTypeChampsFeuille(iChampsEtu) = "heure:ss" _
                          Or sTypeChampsFeuille(iChampsEtu) = "date/heure" _
                          Or sTypeChampsFeuille(iChampsEtu) = "date/heure:ss" _
                          Or sTypeChampsFeuille(iChampsEtu) = "chemin_image" _
                          Or sTypeChampsFeuille(iChampsEtu) = "bool" _
                       Then
                    ' A label is matched by the characters from position 12 of its name, the part
                    ' after Lbl_Feuille: Lbl_Feuille5 yields 5 and Lbl_Feuille13 yields 13. These
                    ' are compared with the field index as text.
                    For Each lab_fenetre In old_lab
                        If Mid(lab_fenetre.Name, 12, 2) = iChampsEtu.ToString Then
                            Select Case sTypeChampsFeuille(iChampsEtu)
                                Case "texte"
                                    lab_fenetre.Text = FBReader.GetValue(iChampsEtu).ToString
                                Case "date"
                                    lab_fenetre.Text = Format(FBReader.GetDateTime(iChampsEtu), "d")
                                Case "heure"
                                    lab_fenetre.Text = Format(FBReader.GetDateTime(iChampsEtu), "t")
                                Case "heure:ss"
                                    lab_fenetre.Text = Format(FBReader.GetDateTime(iChampsEtu), "T")
                                Case "chemin_image"
                                    lab_fenetre.Text = (FBReader.GetValue(iChampsEtu)).ToString
                                Case "bool"
                                    ' bool fields drive visibility rather than text. A stored 1
                                    ' shows the label's fixed message, 0 hides it, and any other
                                    ' value leaves its visibility as it was.
                                    If FBReader.GetValue(iChampsEtu) = "1" Then
                                        lab_fenetre.Visible = 1
                                    ElseIf FBReader.GetValue(iChampsEtu) = "0" Then
                                        lab_fenetre.Visible = 0
                                    End If
                            End Select
                            '*****************************************************************
                            ' GESTION DU FORMATTAGE D'AFFICHAGE DES NOMBRES ET DES MONNAIES
                            '*****************************************************************
                            If sTypeChampsFeuille(iChampsEtu) Like "argent*" Or sTypeChampsFeuille(iChampsEtu) Like "nombre*" Then
                                If sTypeChampsFeuille(iChampsEtu) Like "argent*" Then
                                    ' For numeric types, the text is replaced using the digit
                                    ' after the prefix. For example, argent2 formats 12.5 as
                                    ' currency with two decimals.
                                    lab_fenetre.Text = Format(FBReader.GetValue(iChampsEtu), "c" & Mid(sTypeChampsFeuille(iChampsEtu), 7, 1))
                                End If
                                If sTypeChampsFeuille(iChampsEtu) Like "nombre*" Then
                                    lab_fenetre.Text = Format(FBReader.GetValue(iChampsEtu), "n" & Mid(sTypeChampsFeuille(iChampsEtu), 7, 1))
                                End If
                                lab_fenetre.TextAlign = ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(iChampsEtu) Like "option*" Then
                                For jOptions As Integer = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' The label takes the display text of the row whose field
                                    ' index matches this field and whose stored value equals the
                                    ' record's value.
                                    If sListeRadioButtons(jOptions, 0) = iChampsEtu _
                                          And sListeRadioButtons(jOptions, 1) = FBReader.GetValue(iChampsEtu) Then
                                        lab_fenetre.Text = sListeRadioButtons(jOptions, 2)
                                    End If
                                Next jOptions
                            End If
                            '*****************************************************************
                            Exit For
                        End If
                    Next lab_fenetre
                End If
                If sTypeChampsFeuille(iChampsEtu) = ml_string(160, "image") Then
                    For Each pic_fenetre In old_pic
                        ' PictureBox names carry the field index from position 11, after
                        ' PictureBox, so PictureBox3 belongs to field 3.
                        If Mid(pic_fenetre.Name, 11, 2) = iChampsEtu.ToString Then
                            Try
                                ' A path that cannot be loaded leaves the box empty instead of
                                ' raising an error.
                                pic_fenetre.Image = Image.FromFile(FBReader.GetString(iChampsEtu))
                            Catch ex1 As Exception
                                pic_fenetre.Image = Nothing
                            End Try
                        End If
                    Next pic_fenetre
                End If
            Next iChampsEtu
            ' The key is read from reader column 16, just after the 16 detail fields. The detail
            ' query therefore returns the sChampsFeuille fields in order, followed by the key.
            NoSeqEnCours = FBReader.GetValue(NB_ChampsFeuille)
            ' The position shown is the first selected row's index plus one. For example, grid row
            ' 2 of 10 reads as Enreg. 3 de 10.
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & (DataGridView1.Rows.Count).ToString
        Else
            '****************************************************************************
            ' CLEARER LE CONTENU DES LABELS PRENANT UNE VALEUR
            '****************************************************************************
            For i As Integer = 0 To NB_ChampsFeuille - 1
                For Each objControl As Control In Me.Controls
                    ' bool labels are skipped, so their fixed message and visibility are left as
                    ' they were when nothing is selected.
                    If objControl.Name = "Lbl_Feuille" & i.ToString And Not (sTypeChampsFeuille(i) = "bool") Then
                        objControl.Text = ""
                        Exit For
                    End If
                Next objControl
            Next i
            ' Resetting the key to 0 makes ModifierEnreg and btnOK treat the form as having no
            ' record.
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If
    End Sub
    '
    Public Sub RemplirTabl_sTablSelectedRows()
        ' ====================================================================
        ' COMPTER ET NOTER LE NOMBRE DE LIGNES SÉLECTIONNÉES DANS LE GRID
        ' ====================================================================
        NB_SelectedRowsEnCours = 0
        ' Counts first so the array can be sized exactly. With no selection, the second bound is
        ' -1 and the array is empty, and loops up to NB_SelectedRowsEnCours - 1 then do nothing.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected Then
                NB_SelectedRowsEnCours += 1
            End If
        Next i
        ' ====================================================================
        ' REDÉFINIR LE TABLEAU DES LIGNES SÉLECTIONNÉES DANS LE GRID
        ' ====================================================================
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)        ' (0) No Row WindowsGrid, (1) NoSeq
        ' ====================================================================
        ' REMPLIR LE TABLEAU DES LIGNES SÉLECTIONNÉES DANS LE GRID
        ' ====================================================================
        Dim j As Integer = 0
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected Then
                sTablSelectedRows(0, j) = i           ' No Row WindowsGrid
                ' Cell 3 is the hidden key column, so the snapshot keeps each selected record's
                ' key next to its grid position.
                sTablSelectedRows(1, j) = DataGridView1.Rows(i).Cells(3).Value    ' NoSeq
                j += 1
            End If
        Next i
    End Sub
    '
    '*********************************************************
    '*********************************************************
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
       Handles DataGridView1.CellDoubleClick
        ' Row-header clicks, whose column index is below 0, are ignored. Otherwise the clicked
        ' column's field name goes into gChampsAModifier before the edit path runs.
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub
    '
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
       Handles DataGridView1.CellMouseUp
        ' Mouse selection changes end here, so the detail labels follow the clicked row.
        RefreshFeuille()
    End Sub
    '
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
       Handles DataGridView1.KeyUp
        ' Arrow, Page and Home keys move the selection without a click, so the detail labels are
        ' also reloaded on key release.
        RefreshFeuille()
    End Sub
    '
    '
    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles btnModifier.Click
        ModifierEnreg()
    End Sub
    '
    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles btnAjouter.Click
        AjouterEnreg()
    End Sub
    '
    Public Sub AjouterEnreg()
        ' Selection mode never adds. Key 0 with action 2 marks an add for the shared dialog, while
        ' ModifierEnreg passes the shown key with action 1.
        If bAsFenetreSelection = True Then Exit Sub
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()
    End Sub
    '
    Public Sub ModifierEnreg()
        ' Exits when modify is disabled, which also applies the permission check to the
        ' double-click paths that bypass the button.
        If btnModifier.Enabled = False Then Exit Sub

        If bAsFenetreSelection = True Then Exit Sub
        ' ====================================================================
        ' POINTER SUR LE (1ER) OU LES ENREGISTREMENTS MODIFIÉS
        ' ====================================================================
        RemplirTabl_sTablSelectedRows()
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        ' The dialog opens only when a record is displayed, with NoSeqEnCours above 0. With an
        ' empty grid, nothing happens.
        If gNoSeqEnCours > 0 Then
            FeuilleAjoutModif.ShowDialog()
        End If
    End Sub
    '
    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnSupprimer.Click
        If bAsFenetreSelection = True Then Exit Sub
        '
        ' ====================================================================
        ' ON A CLIQUÉ SUPPRMIER, ON RETIRE DE LA BD
        ' ====================================================================
        RemplirTabl_sTablSelectedRows()
        Dim idelete As String
        ' Confirmation is asked only when at least one row is selected. With none, the loop below
        ' does nothing and the grid is simply refreshed.
        If NB_SelectedRowsEnCours > 0 Then
            idelete = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case idelete
                Case vbNo : Exit Sub
                Case vbCancel : Exit Sub
            End Select
        End If
        '
        For i As Integer = 0 To NB_SelectedRowsEnCours - 1
            ' ----------------------------------------------
            ' VÉRIFIER SI LE CLIENT EST UTILISÉ PAR UN PROJET
            ' ----------------------------------------------
            If Not VerifSiEnregPeutEtreSupprime("SELECT COUNT(pjNoSeq) FROM Projets WHERE pjNoClient = " & sTablSelectedRows(1, i), sTablSelectedRows(1, i), "Clients", "clNom", "clNoSeq", "projet") Then
            Else
                ' A client is deleted only when VerifSiEnregPeutEtreSupprime returns True for it.
                ' It receives the count query over Projets rows whose pjNoClient equals that key,
                ' and one DELETE runs per approved record.
                ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i))

            End If
        Next i
        ' Reselects by the grid position of the first row that was selected, which RefreshGrid
        ' caps at the last row if the list got shorter. Position 0 counts as no row request, so
        ' the detail then follows whatever the rebind left selected.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)  ' Mettre à True pour venir à la fin
        Else
            RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub
    '
    '*********************************************************
    ' MODIFIER UN ITEM DE LA FEUILLE
    '*********************************************************
    Private Sub Lbl_Feuille0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.DoubleClick
        ' The digits after Lbl_Feuille give the field index, so this label maps to clNom. The
        ' handlers below work the same way, so Lbl_Feuille10 maps to clDescrTel2.
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille0.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille1.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille1.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille2.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille2.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille3.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille3.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille4.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille4.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille5.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille6.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille6.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille7.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille7.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille8.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille8.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille9.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille9.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille10.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille10.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille11.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille11.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille12.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille12.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    '
    Private Sub Lbl_Feuille13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille13.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille13.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    ''' <summary>
    ''' Cancel and Quit both close without touching gNoClientSelEnCours. Only btnOK hands a key
    ''' back.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on each language change. It reloads titles and the designer placeholder texts from the
    ''' translation table, then, once the form is loaded, the field titles and the record labels.
    ''' </summary>
    Private Sub ml_UpdateControls()
        ' The title follows the same mode test as Load, so selection mode keeps its own title in
        ' every language.
        Text = If(bAsFenetreSelection, ml_string(760, "Sélection d'un client"), ml_string(142, "Gestion des clients"))
        btnAjouter.Text = ml_string(25, "Ajouter")
        btnModifier.Text = ml_string(27, "Modifier")
        btnSupprimer.Text = ml_string(26, "Supprimer")
        GroupBox1.Text = ml_string(29, "Recherche")
        Label1.Text = ml_string(47, "Numéro")
        Label2.Text = ml_string(43, "Description")
        ' Detail labels get placeholder texts here. The RefreshFeuille call at the end replaces
        ' them with the record's values.
        Lbl_Feuille0.Text = ml_string(31, "Label2")
        Lbl_Feuille1.Text = ml_string(28, "Label1")
        Lbl_Feuille10.Text = ml_string(28, "Label1")
        Lbl_Feuille11.Text = ml_string(28, "Label1")
        Lbl_Feuille12.Text = ml_string(118, "Lbl_Feuille12")
        Lbl_Feuille13.Text = ml_string(119, "Label3")
        Lbl_Feuille14.Text = ml_string(120, "Ce client est non solvable!")
        Lbl_Feuille15.Text = ml_string(121, "Ce client est inactif!")
        Lbl_Feuille2.Text = ml_string(28, "Label1")
        Lbl_Feuille3.Text = ml_string(28, "Label1")
        Lbl_Feuille4.Text = ml_string(31, "Label2")
        Lbl_Feuille5.Text = ml_string(28, "Label1")
        Lbl_Feuille6.Text = ml_string(28, "Label1")
        Lbl_Feuille7.Text = ml_string(28, "Label1")
        Lbl_Feuille8.Text = ml_string(28, "Label1")
        Lbl_Feuille9.Text = ml_string(28, "Label1")
        Lbl_RecCnt.Text = ml_string(28, "Label1")
        LblAff_Feuille0.Text = ml_string(112, "Nom")
        LblAff_Feuille1.Text = ml_string(108, "Adresse")
        LblAff_Feuille12.Text = ml_string(49, "Courriel")
        LblAff_Feuille13.Text = ml_string(50, "Note")
        LblAff_Feuille2.Text = ml_string(109, "Ville")
        LblAff_Feuille3.Text = ml_string(111, "Prov/Etat")
        LblAff_Feuille4.Text = ml_string(110, "Pays")
        LblAff_Feuille5.Text = ml_string(113, "Code postal")
        LblAff_Feuille6.Text = ml_string(117, "Contact")
        LblAff_Feuille7.Text = ml_string(114, "Tel. #1")
        LblAff_Feuille8.Text = ml_string(115, "Tel. #2")
        LblAff_Feuille9.Text = ml_string(116, "Fax")
        LblAff_Rech0.Text = ml_string(28, "Label1")
        LblAff_Rech1.Text = ml_string(31, "Label2")
        LblAff_Rech2.Text = ml_string(28, "Label1")
        LblAff_Rech3.Text = ml_string(28, "Label1")
        ' RefreshFeuille runs after FillLabelsFeuille, so the record values and bool visibility
        ' overwrite the placeholder texts set above.
        If Visible Then
            FillLabelsFeuille()
            RefreshFeuille()
        End If
    End Sub
    Sub New()

        InitializeComponent()
        ' LanguageChanged is reached through the type name, so it is a shared event. The handler
        ' keeps this form referenced until the Disposed handler removes it.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, New MlRuntime.MlRuntime.LanguageChangedEventHandler(AddressOf ml_UpdateControls)

    End Sub

    Private Sub Frm_Clients_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' A new delegate to the same method of the same instance compares equal, so this removes
        ' the handler added in New.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, New MlRuntime.MlRuntime.LanguageChangedEventHandler(AddressOf ml_UpdateControls)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A key of 0 means nothing is shown, so the user is warned and the form stays open.
        If NoSeqEnCours > 0 Then
            gNoClientSelEnCours = NoSeqEnCours
            Me.Close()
        Else
            MsgBox(ml_string(570, "Vous devez sélectionner un client!"), MsgBoxStyle.Exclamation, ml_string(571, "Attention"))
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    Private Sub Txt_Rech2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Rech2.TextChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' --------------------------------------------
        ' Lance l'adresse du client dans Google Maps
        ' --------------------------------------------

        '
        Try
            Dim Rue As String = String.Empty
            Dim Ville As String = String.Empty
            Dim State As String = String.Empty
            Dim Country As String = String.Empty
            Dim Zip As String = String.Empty
            Dim Url As String = String.Empty
            '
            Dim URLstBulder As New System.Text.StringBuilder()
            ' Builds a Google Maps search from the detail labels, so the map shows the client
            ' selected in the grid. Each non-empty part has its spaces turned into "+" and is
            ' followed by ",+". The postal code comes last, as typed. With only "Rue A" and "Ville
            ' B" filled, the query is "q=Rue+A,+Ville+B,+", and with every label empty the URL
            ' ends at "q=". OuvrirPageWeb opens the URL in the
            ' default browser. Any failure shows the exception message.
            URLstBulder.Append("http://maps.google.com/maps?q=")
            '
            If Me.Lbl_Feuille1.Text <> String.Empty Then
                ' Lbl_Feuille1 to Lbl_Feuille5 show fields 1 to 5 of sChampsFeuille: address,
                ' city, province or state, country and postal code, in that order.
                Rue = Me.Lbl_Feuille1.Text.Replace(" ", "+")
                URLstBulder.Append(Rue + ",+")
            End If
            If Lbl_Feuille2.Text <> String.Empty Then
                Ville = Lbl_Feuille2.Text.Replace(" ", "+")
                URLstBulder.Append(Ville + ",+")
            End If
            If Lbl_Feuille3.Text <> String.Empty Then
                State = Lbl_Feuille3.Text.Replace(" ", "+")
                URLstBulder.Append(State + ",+")
            End If
            If Lbl_Feuille4.Text <> String.Empty Then
                Country = Lbl_Feuille4.Text.Replace(" ", "+")
                URLstBulder.Append(Country + ",+")
            End If
            If Lbl_Feuille5.Text <> String.Empty Then
                Zip = Lbl_Feuille5.Text.ToString
                URLstBulder.Append(Zip)
            End If
            '
            '
            OuvrirPageWeb(URLstBulder.ToString)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message.ToString(), "Unable to Retrieve Map")
        End Try
    End Sub

End Class
