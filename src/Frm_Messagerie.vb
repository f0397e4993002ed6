''' <summary>
''' Manages messages and their recipients. The upper grid lists MESSAGES rows filtered by a search
''' box. The detail labels and the lower employee grid follow the message selected in the upper
''' grid. RefreshGrid rebuilds the upper grid from RetQueryGrid, restores sort and selection, then
''' calls RefreshFeuille. RefreshFeuille reads the selected message, sets NoSeqEnCours and passes it
''' on to RefreshDatagridEmpl and RefreshNoSeqMessEmpl. The configuration arrays must be sized and
''' filled by the VisibleChanged handler before any refresh runs, and delete, modify and send
''' actions first snapshot the selected rows into the sTablSelectedRows arrays and then work only
''' from those snapshots.
''' </summary>
Public Class Frm_Messagerie
    Public sReqEmpl As String
    Public sReqActivite As String

    Public sReqPeriode As String
    Public sTexteReqPeriode As String
    Public sTexteReqEmpl As String
    Public sTexteReqActivite As String
    ''' <summary>
    ''' Mirrors NoSeqEnCours: RefreshFeuille sets both to the shown message's key, or both to 0 when
    ''' no message is selected.
    ''' </summary>
    Public NoMessageEnCours As Long = 0
    'Constantes pour la gestion de la table dans le DataGrid------------------------------------------------------------------------------
    Private Const NB_ChampsGrid As Integer = 2
    ''' <summary>
    ''' Database column names for the upper grid, indexed like the grid columns; CellDoubleClick
    ''' also copies one of these into gChampsAModifier.
    ''' </summary>
    Private sChampsGrid() As String
    Private sTitreChampsGrid() As String
    Private sChampsTriGrid() As String
    ''' <summary>
    ''' Column widths in pixels, assigned by type in VisibleChanged and then overridden per column.
    ''' </summary>
    Private LargeurColGrid() As Double
    ''' <summary>
    ''' Type tags read by RefreshGrid: "texte", "date", "heure", "heure:ss", or "argent"/"nombre"
    ''' followed by one digit giving the number of decimals.
    ''' </summary>
    Private sTypeChampsGrid() As String
    'Constantes pour la gestion de la feuille ------------------------------------------------------------------------------
    Public Const NB_ChampsFeuille As Integer = 0
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String
    'Constantes pour la gestion des champs de recherche ------------------------------------------------------------------------------
    Public Const NB_ChampsRecherche As Integer = 1
    Private sChampsRecherche() As String
    Private sTitreChampsRecherche() As String
    Private sTypeChampsRecherche() As String
    ''' <summary>
    ''' Search box text captured on KeyDown and compared on KeyUp to detect a real text change.
    ''' </summary>
    Private sMemChampsRecherche() As String
    'Constantes pour la gestion des options ------------------------------------------------------------------------------
    Public Const NB_GroupeOptions As Integer = 0
    Private NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' Rows read by RefreshFeuille as (field index, stored value, text to display) for option-type
    ''' fields.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String
    ' Autre  ------------------------------------------------------------------------------
    Public sTable As String = "MESSAGES"
    ''' <summary>
    ''' Used only to build the DELETE statements, while sTable feeds the SELECT queries.
    ''' </summary>
    Public sTableSeule As String = "MESSAGES" 'Utilisé pour les requêtes DELETE
    ''' <summary>
    ''' Key column of MESSAGES, used in the WHERE clause for both detail reads and deletes.
    ''' </summary>
    Public sChampsRef As String = "mesNoSeq"
    Public sClauseGroupBy As String = ""
    Private NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' Snapshot of the selected message rows: row 0 holds the grid row index and row 1 holds the
    ''' message key from column 2.
    ''' </summary>
    Private sTablSelectedRows(,) As Integer
    Private NB_SelectedRowsEnCoursMessEmpl As Integer
    ''' <summary>
    ''' Snapshot of the selected recipient rows: row 0 holds the grid row index, row 1 holds
    ''' mempNoSeq and row 2 holds mempNoEmpl, read from the database.
    ''' </summary>
    Private sTablSelectedRowsMessEmpl(,) As Integer

    Private NB_SelectedRowsEnCoursDocuments As Integer
    Private sTablSelectedRowsDocuments(,) As Integer

    ''' <summary>
    ''' Key of the first selected recipient row, set by RefreshNoSeqMessEmpl; 0 when no recipient
    ''' row is selected.
    ''' </summary>
    Public NoSeqEnCoursMessEmpl As Long
    Public NoSeqEnCoursDocument As Long
    ''' <summary>
    ''' Key of the message shown in the detail area. 0 means none, and AjouterMessEmpl, Button1 and
    ''' Button2 refuse to run on 0.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public EtatProjetEnCours As Long
    Public ActionEnCours As Integer

    ''' <summary>
    ''' Assigned Frm_MessagerieAjoutModif in VisibleChanged. AjouterEnreg and ModifierEnreg open it
    ''' modally, so it must be assigned before either one runs.
    ''' </summary>
    Dim FeuilleAjoutModif As Form

    Public sTxt_Rech() As String
    ''' <summary>
    ''' One reader shared by every lookup in this form, so each lookup has to finish with it before
    ''' the next one reuses the variable.
    ''' </summary>
    Dim FBReader As OleDb.OleDbDataReader
    Dim FbComm As New OleDb.OleDbCommand
    '=================================================================================================================================
    Public Sub RefreshDatagridEmpl(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)
        Dim CrtColDataGrid As DataGridViewColumn
        Dim i As Integer
        Dim CurSortOrder As SortOrder
        Dim sSortOrder As String = ""
        ' Sort state is captured before DataSource is replaced, because the grid's columns are
        ' rebuilt from the new DataTable.
        CrtColDataGrid = DataGridViewEmpl.SortedColumn
        CurSortOrder = DataGridViewEmpl.SortOrder
        ' Direction is encoded as "1" ascending or "2" descending; it stays empty when the grid is
        ' unsorted, so no sort is reapplied.
        If CurSortOrder = SortOrder.Ascending Then
            sSortOrder = "1"
        ElseIf CurSortOrder = SortOrder.Descending Then
            sSortOrder = "2"
        End If
        Dim TablDataGrid As New DataTable
        ' The key is appended after the query text; for example NoProjet 42 ends the query with
        ' "WHERE mempNoMessage = 42", and with no message selected the caller passes 0.
        FillDataGrid(TablDataGrid, ml_string(911, "SELECT emNoEmpl, (emPrenom || ' ' || emNom) AS NomEmpl, poDescription, deDescription, quNom, " & _
                                    "(CASE WHEN mempLu = 0 THEN 'Non lu' WHEN mempLu = 1 THEN 'Lu' END) AS mempLu, mempDateLu, mempNoSeq FROM MESSAGESEMPL " & _
                                    "JOIN EMPLOYES ON mempNoEmpl = emNoSeq LEFT JOIN QUARTS ON emNoQuart = quNoSeq LEFT JOIN DEPARTEMENTS ON emNoDepartement = deNoSeq " & _
                                    "LEFT JOIN POSTES ON emNoPoste = poNoSeq WHERE mempNoMessage = ") & NoProjet.ToString)
        With DataGridViewEmpl
            .DataSource = TablDataGrid
            If Not CrtColDataGrid Is Nothing Then
                ' The saved column belongs to the previous column set, so the column with the same
                ' name is looked up in the new set; if no name matches, CrtColDataGrid keeps the
                ' old reference.
                For i = 0 To .ColumnCount - 1
                    If .Columns(i).Name = CrtColDataGrid.Name Then
                        CrtColDataGrid = .Columns(i)
                        Exit For
                    End If
                Next
                If sSortOrder = "1" Then
                    .Sort(CrtColDataGrid, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sSortOrder = "2" Then
                    .Sort(CrtColDataGrid, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(7).Visible Then
                .Columns(0).HeaderText = ml_string(184, "# Empl.")
                .Columns(1).HeaderText = ml_string(185, "Prénom et nom")
                .Columns(2).HeaderText = ml_string(186, "Poste")
                .Columns(3).HeaderText = ml_string(187, "Departement")
                .Columns(4).HeaderText = ml_string(188, "Quart de travail")
                .Columns(5).HeaderText = ml_string(835, "État")
                .Columns(6).HeaderText = ml_string(836, "Lu le:")
                ' "d" is the short date pattern, so the read date shows without its time.
                .Columns(6).DefaultCellStyle.Format = "d"
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(0).Width = 56
                .Columns(1).Width = 117
                .Columns(2).Width = 100
                .Columns(3).Width = 100
                .Columns(4).Width = 100
                .Columns(5).Width = 60
                .Columns(6).Width = 80
                .Columns(7).Visible = False
            End If
            .RefreshEdit()
            'Repointage sur l'enregModif après Refresh si grille non vide et pointeSurEnregModif
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For i = 0 To NB_SelectedRowsEnCoursMessEmpl - 1
                    .Rows(sTablSelectedRowsMessEmpl(0, i)).Selected = True
                Next
            End If
            'Repointage sur dernierEnreg après Refresh si grille non vide et pointeSurDernier
            If bPointeSurDernierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If
            'Repointage sur premier enreg après Refresh si grille non vide
            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
            ' Colouring runs after rebinding because the new rows start with default styles.
            RefreshCouleurDataGridEmpl()
        End With
    End Sub
    ''' <summary>
    ''' Before a key is processed, copies the text of each Txt_Rech&lt;i&gt; box in GroupBox1 into
    ''' sMemChampsRecherche(i), giving KeyUp a before-value for the same keystroke.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enregistrement de la valeur dans les cellules de recherche qui prennent le foyer
        Dim MonControlUserMaster As Control
        Dim MonControlUserGRBSaisieACT As Control
        Dim i As Integer
        For Each MonControlUserMaster In Controls
            If MonControlUserMaster.Name = "GroupBox1" Then
                For Each MonControlUserGRBSaisieACT In MonControlUserMaster.Controls
                    ' Like "Txt_Rech*" is a quick prefilter; the exact name comparison below maps
                    ' the box to index i, so Txt_Rech0 goes to slot 0.
                    If MonControlUserGRBSaisieACT.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If MonControlUserGRBSaisieACT.Name = "Txt_Rech" & i.ToString Then
                                sMemChampsRecherche(i) = MonControlUserGRBSaisieACT.Text
                                Exit For
                            End If
                        Next i
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Requeries only when the focused search box's text differs from the value KeyDown stored, so
    ''' keys such as arrows or Shift cause no reload.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Seulement si la valeur de ces cellules a changé (ne pas utiliser l'événement .TextChanged car ce n'est pas un contrôle constant)
        ' on refresh l'écran
        Dim MonControlUserMaster As Control
        Dim MonControlUserGRBSaisieACT As Control
        Dim i As Integer
        Dim EventRaised As Boolean
        For Each MonControlUserMaster In Controls
            If MonControlUserMaster.Name = "GroupBox1" Then
                For Each MonControlUserGRBSaisieACT In MonControlUserMaster.Controls
                    If MonControlUserGRBSaisieACT.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If MonControlUserGRBSaisieACT.Name = "Txt_Rech" & i.ToString _
                             And MonControlUserGRBSaisieACT.Focused _
                             And sMemChampsRecherche(i) <> MonControlUserGRBSaisieACT.Text Then
                                Call RefreshGrid()
                                EventRaised = True
                                Exit For
                            End If
                        Next i
                    End If
                    ' Stops scanning GroupBox1's children after the first refresh; the outer loop
                    ' goes on, but only GroupBox1 can match its name test.
                    If EventRaised Then Exit For
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Both fillers read the title arrays, so this must run after VisibleChanged fills them; the
    ''' search titles are written before the detail titles.
    ''' </summary>
    Public Sub FillLabelsFeuille()
        ' Remplissage des entêtes via des libellés (on ne sauvegarde plus dans les contrôles pour améliorer les perfs de backup)
        Call FillLblAff_Rech()
        Call FillLblAff_Feuille()
    End Sub

    ''' <summary>
    ''' Builds the base SELECT from the grid columns, table and key, then appends the WHERE clause
    ''' built from the search boxes.
    ''' </summary>
    Public Function RetQueryGrid() As String
        Dim Req As String
        Req = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef) ' Requête initiale
        Req = Req + RetClauseWHERE()
        RetQueryGrid = Req
    End Function

    ''' <summary>
    ''' RetTexteRech is given the form and GroupBox1 before sTxt_Rech is passed on. The search
    ''' columns it is combined with were already wrapped as UPPER(mesMessage) in VisibleChanged.
    ''' </summary>
    Public Function RetClauseWHERE()
        ' Retourne la clause WHERE de la quête. En parcourant les contrôles RECHERCHE, on plonge chaque valeur dans la requete
        Call RetTexteRech(Me, True, GroupBox1)
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
    End Function

    ''' <summary>
    ''' Writes sTitreChampsRecherche(i) into the label named exactly LblAff_Rech&lt;i&gt; inside
    ''' GroupBox1. A Like pattern without wildcards matches the whole name, so LblAff_Rech0 does not
    ''' also match LblAff_Rech01.
    ''' </summary>
    Public Sub FillLblAff_Rech()
        ' On itère parmi les contrôles LIBELLES de la feuille pour y afficher le titre des champs de recherche
        Dim MonControlUserMaster As Control
        Dim MonControlUserGRBSaisieACT As Control
        Dim i As Integer
        For Each MonControlUserMaster In Controls
            If MonControlUserMaster.Name = "GroupBox1" Then
                For Each MonControlUserGRBSaisieACT In MonControlUserMaster.Controls
                    If MonControlUserGRBSaisieACT.Name Like "LblAff_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If MonControlUserGRBSaisieACT.Name Like "LblAff_Rech" & i.ToString Then
                                MonControlUserGRBSaisieACT.Text = sTitreChampsRecherche(i)
                            End If
                        Next i
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks for LblAff_Feuille&lt;i&gt; labels at three depths: directly on the form, one level
    ''' inside GroupBox* controls, and inside TabPage* pages of TabControl* controls. Each label
    ''' gets sTitreChampsFeuille(i).
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        ' On itère parmi les contrôles LIBELLES de la feuille pour y afficher le titre des champs de type "Lbl_Feuille"
        ' ou contenus dans les contrôles de type TabPageX et GroupBoxX
        Dim MonControlUserMaster As Control
        Dim MonControlUserTabControl As Control
        Dim MonControlUserTabPage As Control
        Dim MonControlUserGroupBox As Control
        Dim i As Integer

        For Each MonControlUserMaster In Controls
            ' Cas 1 : le contrôle s'appelle TabControlX ou GroupBoxX :
            '- on itère chacun de ses TabPageX ou GroupBoxX pour accéder aux libellés "LblAff_Feuille*" qu'ils contiennent
            If MonControlUserMaster.Name Like "TabControl*" Then
                For Each MonControlUserTabControl In MonControlUserMaster.Controls
                    If MonControlUserTabControl.Name Like "TabPage*" Then
                        For Each MonControlUserTabPage In MonControlUserTabControl.Controls
                            If MonControlUserTabPage.Name Like "LblAff_Feuille*" Then
                                ' With NB_ChampsFeuille at 0 this is For 0 To -1, so the loop
                                ' writes nothing; the same holds for the two loops below.
                                For i = 0 To NB_ChampsFeuille - 1
                                    If MonControlUserTabPage.Name Like "LblAff_Feuille" & i.ToString Then
                                        MonControlUserTabPage.Text = sTitreChampsFeuille(i)
                                    End If
                                Next i
                            End If
                        Next
                    End If
                Next
            End If
            ' Cas 2 : le contrôle s'appelle GroupBoxX :
            '- on itère chacun de ses GroupBoxX pour accéder aux libellés "LblAff_Feuille*" qu'ils contiennent
            If MonControlUserMaster.Name Like "GroupBox*" Then
                For Each MonControlUserGroupBox In MonControlUserMaster.Controls
                    If MonControlUserGroupBox.Name Like "LblAff_Feuille*" Then
                        For i = 0 To NB_ChampsFeuille - 1
                            If MonControlUserGroupBox.Name Like "LblAff_Feuille" & i.ToString Then
                                MonControlUserGroupBox.Text = sTitreChampsFeuille(i)
                            End If
                        Next i
                    End If
                Next
            End If
            ' Cas 3 : le contrôle s'appelle "LblAff_Feuille*" : on y affiche le titre du champ
            If MonControlUserMaster.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsFeuille - 1
                    If MonControlUserMaster.Name Like "LblAff_Feuille" & i.ToString Then
                        MonControlUserMaster.Text = sTitreChampsFeuille(i)
                    End If
                Next i
            End If
        Next
    End Sub

    ''' <summary>
    ''' Requeries the message grid and repositions the selection. NoRowAPointer is a row position
    ''' and NoSeqAPointer is a key compared with column 2; a value of 0 for either means "not
    ''' given". bMiseEnFormeVisuelle forces headers, formats and widths to be applied and is passed
    ''' on to RefreshFeuille.
    ''' </summary>
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
    Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
    Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        ' Procédure de refresh (Requery) du datagrid en conservant le tri initial si géré par programmation
        ' Sauvegarde de l'état du tri
        Dim CrtColDataGrid As DataGridViewColumn
        Dim i As Integer
        Dim CurSortOrder As SortOrder
        Dim sSortOrder As String = ""
        CrtColDataGrid = DataGridView1.SortedColumn
        CurSortOrder = DataGridView1.SortOrder
        If CurSortOrder = SortOrder.Ascending Then
            sSortOrder = "1"
        ElseIf CurSortOrder = SortOrder.Descending Then
            sSortOrder = "2"
        End If
        Dim TablDataGrid As New DataTable
        ' FillDataGrid loads the rows of the query built from the search boxes into the new table.
        FillDataGrid(TablDataGrid, RetQueryGrid)
        With DataGridView1
            .DataSource = TablDataGrid
            If Not CrtColDataGrid Is Nothing Then
                For i = 0 To .ColumnCount - 1
                    If .Columns(i).Name = CrtColDataGrid.Name Then
                        CrtColDataGrid = .Columns(i)
                        Exit For
                    End If
                Next
                If sSortOrder = "1" Then
                    .Sort(CrtColDataGrid, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sSortOrder = "2" Then
                    .Sort(CrtColDataGrid, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(2).Visible Then
                For i = 0 To NB_ChampsGrid - 1
                    .Columns(i).HeaderText = sTitreChampsGrid(i)
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        If sTypeChampsGrid(i) Like "argent*" Then
                            ' "argent" and "nombre" are 6 characters long, so Mid(…, 7, 1) takes
                            ' the decimal digit: "argent2" gives format "c2" (currency with 2
                            ' decimals) and "nombre3" gives "n3".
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
                .Columns(2).Visible = False
            End If
            .RefreshEdit()
            'Repointage sur l'enregModif après Refresh si grille non vide et pointeSurEnregModif
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For i = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, i)).Selected = True
                Next
            End If
            'Repointage sur le dernier enreg après Refresh si grille non vide et pointeSurDernier
            If bPointeSurDernierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If
            'Repointage sur premier enreg après Refresh si grille non vide
            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
            'Repointage sur un numero de ligne (pas enreg) en paramètre s'il est passé
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If
            'Repointage sur un numero d'enreg en paramètre s'il est passé
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(2).Value = NoSeqAPointer Then
                        .Rows(i).Selected = True
                    End If
                Next
            End If
            'Visibilité de la ligne sélectionnée dans le grid
            Try
                .FirstDisplayedScrollingRowIndex = .SelectedRows.Item(0).Index
            Catch ex As Exception
            End Try
        End With
        ' The detail area is refreshed last so that it follows whatever selection the steps above
        ' left.
        Call RefreshFeuille(bMiseEnFormeVisuelle)
    End Sub

    ''' <summary>
    ''' Runs one query per recipient row, looked up by its mempNoSeq: mempLu 1 gives a LawnGreen
    ''' background and 0 gives White, while any other value leaves the row's colour unchanged.
    ''' </summary>
    Public Sub RefreshCouleurDataGridEmpl()
        ' Couleur de fond des lignes selon que le message a été lu ou non par l'employé
        Dim i As Integer
        For i = 0 To DataGridViewEmpl.Rows.Count - 1
            LectureFBReader(FBReader, "SELECT mempLu FROM MessagesEmpl WHERE mempNoSeq = " & CStr(DataGridViewEmpl.Rows(i).Cells("MEMPNOSEQ").Value))
            FBReader.Read()
            If FBReader.GetValue(0) = 1 Then
                DataGridViewEmpl.Rows(i).DefaultCellStyle.BackColor = Color.LawnGreen
            ElseIf FBReader.GetValue(0) = 0 Then
                DataGridViewEmpl.Rows(i).DefaultCellStyle.BackColor = Color.White
            End If
            FBReader.Close()
        Next i
    End Sub

    ''' <summary>
    ''' Gathers the Lbl_Feuille* labels and PictureBox* images, reads the selected message by key,
    ''' and writes each detail field into the control whose name carries its index. With no
    ''' selection, the labels show "N/A" and the keys drop to 0. In both cases it then reloads the
    ''' recipient grid for the resulting key.
    ''' </summary>
    Public Sub RefreshFeuille(Optional ByVal bMiseEnFormeVisuelle As Boolean = False)
        ' Affichage dans les libellés "Lbl_Feuille*" et les images "PictureBox*" des valeurs de l'enreg sélectionné dans le grid
        Dim MonControlUserMaster As Control
        Dim MonControlUserTabControl As Control
        Dim MonControlUserTabPage As Control
        Dim i As Integer
        Dim j As Integer
        Dim ListeLabels As New List(Of Label)
        Dim MonLabel As Label
        Dim MaPictureBox As PictureBox
        Dim ListePictureBoxes As New List(Of PictureBox)
        ' Libellés et images placés directement sur la feuille
        For Each MonControlUserMaster In Controls
            ' Top-level labels and pictures are collected here; labels inside tab pages and group
            ' boxes are added by the next loop, and images are looked for only at top level.
            If TypeOf MonControlUserMaster Is Label And MonControlUserMaster.Name Like "Lbl_Feuille*" Then
                ListeLabels.Add(CType(MonControlUserMaster, Label))
            ElseIf TypeOf MonControlUserMaster Is PictureBox And MonControlUserMaster.Name Like "PictureBox*" Then
                ListePictureBoxes.Add(CType(MonControlUserMaster, PictureBox))
            End If
        Next
        ' Libellés contenus dans les TabPageX des TabControlX et dans les GroupBoxX
        For Each MonControlUserMaster In Controls
            If MonControlUserMaster.Name Like "TabControl*" Then
                For Each MonControlUserTabControl In MonControlUserMaster.Controls
                    If MonControlUserTabControl.Name Like "TabPage*" Then
                        For Each MonControlUserTabPage In MonControlUserTabControl.Controls
                            If TypeOf MonControlUserTabPage Is Label And MonControlUserTabPage.Name Like "Lbl_Feuille*" Then
                                ListeLabels.Add(CType(MonControlUserTabPage, Label))
                            End If
                        Next
                    End If
                Next
            End If
            If MonControlUserMaster.Name Like "GroupBox*" Then
                For Each MonControlUserTabControl In MonControlUserMaster.Controls
                    If TypeOf MonControlUserTabControl Is Label And MonControlUserTabControl.Name Like "Lbl_Feuille*" Then
                        ListeLabels.Add(CType(MonControlUserTabControl, Label))
                    End If
                Next
            End If
        Next
        If DataGridView1.SelectedRows.Count > 0 Then
            ' The detail row is fetched by the key in column 2 of the first selected row, through
            ' the column list in sChampsFeuille.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(CLng(DataGridView1.SelectedRows(0).Cells(2).Value), NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef))
            FBReader.Read()
            For i = 0 To NB_ChampsFeuille - 1
                ' Only these types are written into labels; "image" is handled separately below,
                ' and any other tag is skipped.
                If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Or sTypeChampsFeuille(i) = "texte" _
                 Or sTypeChampsFeuille(i) = "date" Or sTypeChampsFeuille(i) = "heure" Or sTypeChampsFeuille(i) Like "option*" _
                 Or sTypeChampsFeuille(i) = "heure:ss" Or sTypeChampsFeuille(i) = "date/heure" Or sTypeChampsFeuille(i) = "date/heure:ss" _
                 Or sTypeChampsFeuille(i) = "chemin_image" Or sTypeChampsFeuille(i) = "bool" Then
                    For Each MonLabel In ListeLabels
                        ' "Lbl_Feuille" is 11 characters, so characters 12–13 hold the field
                        ' index: "Lbl_Feuille3" gives "3" and "Lbl_Feuille12" gives "12", compared
                        ' with i.ToString.
                        If Mid(MonLabel.Name, 12, 2) = i.ToString Then
                            Select Case sTypeChampsFeuille(i)
                                Case "texte"
                                    MonLabel.Text = FBReader.GetValue(i).ToString
                                Case "date"
                                    ' A null date shows "N/D" instead of failing in GetDateTime.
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
                                    ' A "bool" field drives the label's visibility rather than its
                                    ' text: "1" shows it and "0" hides it.
                                    If FBReader.GetValue(i) = "1" Then
                                        MonLabel.Visible = True
                                    ElseIf FBReader.GetValue(i) = "0" Then
                                        MonLabel.Visible = False
                                    End If
                            End Select
                            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                                If sTypeChampsFeuille(i) Like "argent*" Then
                                    MonLabel.Text = Format(FBReader.GetValue(i), "c" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                If sTypeChampsFeuille(i) Like "nombre*" Then
                                    MonLabel.Text = Format(FBReader.GetValue(i), "n" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                MonLabel.TextAlign = ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(i) Like "option*" Then
                                For j = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' Finds the entry in sListeRadioButtons for this field index
                                    ' and stored value, and shows its display text.
                                    If sListeRadioButtons(j, 0) = i And sListeRadioButtons(j, 1) = FBReader.GetValue(i) Then
                                        MonLabel.Text = sListeRadioButtons(j, 2)
                                    End If
                                Next j
                            End If
                            ' Only one label is filled per field index; the loop stops at the
                            ' first match.
                            Exit For
                        End If
                    Next
                End If
                If sTypeChampsFeuille(i) = "image" Then
                    For Each MaPictureBox In ListePictureBoxes
                        ' "PictureBox" is 10 characters, so characters 11–12 hold the field index,
                        ' which is compared the same way as for the labels.
                        If Mid(MaPictureBox.Name, 11, 2) = i.ToString Then
                            ' If the stored path cannot be loaded as an image, the picture is
                            ' cleared instead of the exception propagating.
                            Try
                                MaPictureBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                MaPictureBox.Image = Nothing
                            End Try
                        End If
                    Next
                End If
            Next i
            ' The first column of the detail row is taken as the message key for the rest of the
            ' form.
            NoSeqEnCours = FBReader.GetValue(0)
            NoMessageEnCours = NoSeqEnCours
            ' Shows the position and the total: a selected row at index 2 out of 10 rows reads
            ' "Enreg. 3 de 10" with the default texts.
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
        Else
            ' Aucun enreg sélectionné : on vide les libellés
            For Each MonControlUserMaster In Controls
                If MonControlUserMaster.Name Like "TabControl*" Then
                    For Each MonControlUserTabControl In MonControlUserMaster.Controls
                        If MonControlUserTabControl.Name Like "TabPage*" Then
                            For Each MonControlUserTabPage In MonControlUserTabControl.Controls
                                If MonControlUserTabPage.Name Like "Lbl_Feuille*" Then
                                    MonControlUserTabPage.Text = "N/A"
                                End If
                            Next
                        End If
                    Next
                End If
                If MonControlUserMaster.Name Like "GroupBox*" Then
                    For Each MonControlUserTabControl In MonControlUserMaster.Controls
                        If MonControlUserTabControl.Name Like "Lbl_Feuille*" Then
                            MonControlUserTabControl.Text = "N/A"
                        End If
                    Next
                End If
                If MonControlUserMaster.Name Like "Lbl_Feuille*" Then
                    MonControlUserMaster.Text = ml_string(182, "N/A")
                End If
            Next
            ' Resetting both keys to 0 makes the add-recipient and send actions refuse to run
            ' until a message is selected again.
            btnSupprimer.Visible = True
            EtatProjetEnCours = 1
            NoSeqEnCours = 0
            NoMessageEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If
        ' bMiseEnFormeVisuelle is passed through, so recipient headers and widths are set when
        ' the caller asks for formatting, as on first show, or when the columns are new.
        Call RefreshDatagridEmpl(NoSeqEnCours, False, False, False, bMiseEnFormeVisuelle)
        ' Runs after the recipient grid is rebuilt, so it reads the new grid's selection.
        Call RefreshNoSeqMessEmpl()
    End Sub

    ''' <summary>
    ''' Takes the mempNoSeq of the first selected recipient row, reading it back from MessagesEmpl
    ''' by that same value; the result is 0 when no recipient row is selected.
    ''' </summary>
    Public Sub RefreshNoSeqMessEmpl()
        ' Mémorise le NoSeq du destinataire sélectionné dans le grid des employés
        If DataGridViewEmpl.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, "SELECT mempNoSeq FROM MessagesEmpl WHERE mempNoSeq = " & DataGridViewEmpl.SelectedRows(0).Cells("MEMPNOSEQ").Value)
            FBReader.Read()
            NoSeqEnCoursMessEmpl = FBReader.GetValue(0)
        Else
            NoSeqEnCoursMessEmpl = 0
        End If
    End Sub

    ''' <summary>
    ''' Makes two passes, one to count the selected rows and one to fill the array. For example,
    ''' rows 1 and 4 with keys 17 and 30 give (0,0)=1, (1,0)=17, (0,1)=4, (1,1)=30. With nothing
    ''' selected, ReDim (1, -1) leaves an empty second dimension and the count stays 0.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        ' Mémorise les lignes sélectionnées du grid des messages (no de ligne, NoSeq)
        Dim i As Integer
        Dim j As Integer
        NB_SelectedRowsEnCours = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected Then
                NB_SelectedRowsEnCours = NB_SelectedRowsEnCours + 1
            End If
        Next i
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        j = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected Then
                sTablSelectedRows(0, j) = i
                ' Column 2 holds the message key.
                sTablSelectedRows(1, j) = DataGridView1.Rows(i).Cells(2).Value
                j = j + 1
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Counts and fills like RemplirTabl_sTablSelectedRows, but adds a third row holding
    ''' mempNoEmpl, read with one query per selected row; the send buttons use it as the employee
    ''' key.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsMessEmpl()
        ' Mémorise les lignes sélectionnées du grid des destinataires (no de ligne, NoSeq, no de l'employé)
        Dim i As Integer
        Dim j As Integer
        NB_SelectedRowsEnCoursMessEmpl = 0
        For i = 0 To DataGridViewEmpl.RowCount - 1
            If DataGridViewEmpl.Rows(i).Selected Then
                NB_SelectedRowsEnCoursMessEmpl = NB_SelectedRowsEnCoursMessEmpl + 1
            End If
        Next i
        ReDim sTablSelectedRowsMessEmpl(2, NB_SelectedRowsEnCoursMessEmpl - 1)
        j = 0
        For i = 0 To DataGridViewEmpl.RowCount - 1
            If DataGridViewEmpl.Rows(i).Selected Then
                sTablSelectedRowsMessEmpl(0, j) = i
                sTablSelectedRowsMessEmpl(1, j) = DataGridViewEmpl.Rows(i).Cells("mempNoSeq").Value
                LectureFBReader2(FBReader, "SELECT mempNoEmpl FROM MessagesEmpl WHERE mempNoSeq = " & sTablSelectedRowsMessEmpl(1, j))
                FBReader.Read()
                sTablSelectedRowsMessEmpl(2, j) = FBReader.GetValue(0)
                FBReader.Close()
                j = j + 1
            End If
        Next i
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A click on the row header gives ColumnIndex -1 and is ignored. Only columns 0 and 1 are
        ' visible, so the index stays within sChampsGrid.
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        Call ModifierEnreg()
    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        ' The detail area follows a selection change made with the mouse.
        Call RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Handled on KeyUp so that the selection has already moved when the detail area is
        ' refreshed.
        Call RefreshFeuille()
    End Sub
    Private Sub DataGridViewEmpl_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewEmpl.CellMouseUp
        ' Keeps NoSeqEnCoursMessEmpl in step with the recipient row clicked.
        Call RefreshNoSeqMessEmpl()

    End Sub

    Private Sub DataGridViewEmpl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewEmpl.KeyUp
        ' Keeps NoSeqEnCoursMessEmpl in step with keyboard moves in the recipient grid.
        Call RefreshNoSeqMessEmpl()
    End Sub
    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        Call ModifierEnreg()
    End Sub

    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        Call AjouterEnreg()
    End Sub
    ''' <summary>
    ''' Key 0 with action 2 is the pair passed to the add/modify dialog for adding; ModifierEnreg
    ''' passes the current key with action 1.
    ''' </summary>
    Public Sub AjouterEnreg()
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()

    End Sub
    ''' <summary>
    ''' Needs a selected message. bProvFrm_Messagerie is True only while Frm_SelEmployes is open
    ''' modally and is reset once it closes.
    ''' </summary>
    Public Sub AjouterMessEmpl()
        If Me.NoSeqEnCours = 0 Then
            MsgBox(ml_string(845, "Vous devez sélectionner un message!"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Exit Sub
        End If
        gNoSeqMessEmplEnCours = 0
        gActionMessEmplEnCours = 2
        bProvFrm_Messagerie = True
        Frm_SelEmployes.ShowDialog()
        bProvFrm_Messagerie = False
    End Sub

    ''' <summary>
    ''' The Enabled check also covers the double-click path, which does not go through the button.
    ''' The row snapshot is taken before the dialog opens, and the dialog opens only when a message
    ''' is selected.
    ''' </summary>
    Public Sub ModifierEnreg()
        If Me.btnModifier.Enabled = False Then Exit Sub
        Call RemplirTabl_sTablSelectedRows()
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        If gNoSeqEnCours > 0 Then FeuilleAjoutModif.ShowDialog()
    End Sub
    ''' <summary>
    ''' Snapshots the selection and asks for confirmation only when rows are selected. It then
    ''' deletes each message and its recipient rows, and requeries with the selection placed near
    ''' the first deleted row.
    ''' </summary>
    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        Dim Ctn As String
        Dim i As Integer
        Call RemplirTabl_sTablSelectedRows()
        If NB_SelectedRowsEnCours > 0 Then
            Ctn = MsgBox(ml_string(837, "Êtes-vous certain de vouloir supprimer le(les) message(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case Ctn
                Case vbYes
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        For i = 0 To NB_SelectedRowsEnCours - 1
            ' Deletes the message row first, then its recipient rows: key 17 removes the MESSAGES
            ' row with mesNoSeq = 17 and every MessagesEmpl row with mempNoMessage = 17.
            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i))
            ExecuteQuery("DELETE FROM MessagesEmpl WHERE mempNoMessage = " & sTablSelectedRows(1, i))
        Next i
        ' The first selected row's position from before the refresh is passed as NoRowAPointer,
        ' and RefreshGrid clamps it. For example, deleting row 3 of 5 selects row 3 of the
        ' remaining 4, the next message; position 0 leaves the selection unset.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            ' S'il y a un ou plusieurs enreg après refresh : pointage sur le premier
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)
        Else
            ' Pas fantastique mais ne pointe alors nulle part
            RefreshGrid(False, False, False, False, 0)
        End If

    End Sub

    ''' <summary>
    ''' Runs each time the form becomes visible. It re-sizes and refills every configuration array,
    ''' assigns the dialog form, writes the titles, and requeries with formatting forced and the
    ''' first row selected. It then sets the buttons from gNA_Messagerie: 2 disables editing, 3
    ''' enables it, and any other value leaves them as they were.
    ''' </summary>
    Private Sub Frm_Projets_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim i As Integer
        If Me.Visible Then
            ' Every refresh indexes these arrays, so they must be sized here before any refresh
            ' runs; with NB_ChampsFeuille at 0, ReDim (-1) yields arrays with no elements.
            ReDim sChampsGrid(NB_ChampsGrid - 1) ' Ajuste le nombre de champs dans la table, en fonction de chaque feuille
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
            'Remplissage des tableaux contenant les champs, titres, types et largeurs de colonnes->Au lancement de la feuille
            'Ainsi que la table de réf (1 TABLE seulement !)
            Me.Text = ml_string(812, "Gestion des messages")

            sChampsGrid(0) = "mesDateCreation"
            sChampsGrid(1) = "mesMessage"
            sTitreChampsGrid(0) = ml_string(838, "Date de création")
            sTitreChampsGrid(1) = ml_string(839, "Message")
            sTypeChampsGrid(0) = "date"
            sTypeChampsGrid(1) = "texte"
            ' Gives each column a width by type (for example "date" gets 80 and "texte" gets 100);
            ' the two lines after the loop then override these for the current columns.
            For i = 0 To NB_ChampsGrid - 1
                If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 100
                If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
                If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
                If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
                If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
                If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
                If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
            Next i
            LargeurColGrid(0) = 80
            LargeurColGrid(1) = 270

            sChampsRecherche(0) = "mesMessage"
            For i = 0 To NB_ChampsRecherche - 1
                ' Wraps each search column, so "mesMessage" becomes "UPPER(mesMessage)".
                sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
            Next i

            sTitreChampsRecherche(0) = ml_string(840, "Message :")

            sTypeChampsRecherche(0) = "texte"

            ' Must be assigned before AjouterEnreg or ModifierEnreg can show it.
            FeuilleAjoutModif = Frm_MessagerieAjoutModif
            Call FillLabelsFeuille() ' Enregistre les libellés (Controles "LBLAFF_GBFEUILLE*" de type labels) dans les contrôles de type labels
            ' The titles are written first, then the grid is built with formatting forced and the
            ' first record selected, which also fills the detail area and the recipient grid.
            Call RefreshGrid(True, False, False, True)
            If gNA_Messagerie = 2 Then
                btnAjouter.Enabled = False
                btnSupprimer.Enabled = False
                btnModifier.Enabled = False
                btnAjouterEmpl.Enabled = False
                btnSupprimerEmpl.Enabled = False
            ElseIf gNA_Messagerie = 3 Then
                btnAjouter.Enabled = True
                btnSupprimer.Enabled = True
                btnModifier.Enabled = True
                btnAjouterEmpl.Enabled = True
                btnSupprimerEmpl.Enabled = True
            End If
        End If
    End Sub
    Private Sub DataGridViewEmpl_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub


    Private Sub btnAjouterEmpl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAjouterEmpl.Click
        Call AjouterMessEmpl()
    End Sub

    ''' <summary>
    ''' Snapshots the selected recipient rows, confirms when there are any, deletes each one by
    ''' mempNoSeq, and reloads the current message's recipients with the first row selected.
    ''' </summary>
    Private Sub btnSupprimerEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerEmpl.Click
        Dim Ctn As String
        Dim i As Integer
        Call RemplirTabl_sTablSelectedRowsMessEmpl()
        If NB_SelectedRowsEnCoursMessEmpl > 0 Then
            Ctn = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case Ctn
                Case vbYes
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        For i = 0 To NB_SelectedRowsEnCoursMessEmpl - 1
            ExecuteQuery("DELETE FROM MESSAGESEMPL WHERE mempNoSeq = " & sTablSelectedRowsMessEmpl(1, i))
        Next i
        Call RefreshDatagridEmpl(NoSeqEnCours, False, False, True)

    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends the current message by SMS to each selected recipient. Recipients with a null phone or
    ''' carrier are skipped, the address is the two stored values joined with no separator, and a
    ''' False result from SendSMS stops the remaining sends. "Envoi terminé!" is shown even when no
    ''' rows were selected.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.NoSeqEnCours = 0 Then
            MsgBox(ml_string(845, "Vous devez sélectionner un message!"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Exit Sub
        End If
        Call RemplirTabl_sTablSelectedRowsMessEmpl()
        Dim i As Integer
        Dim Ctn As String
        Dim EmplEmailAdress, SMS_Sender, SMS_MailServer, SMS_Title As String
        Dim SMS_Message As String
        If NB_SelectedRowsEnCoursMessEmpl > 0 Then
            Ctn = MsgBox(ml_string(902, "Êtes-vous certain de vouloir envoyer le message aux employés sélectionnés?"), MsgBoxStyle.YesNo)
            Select Case Ctn
                Case vbYes
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        ' The message body is read once, before the loop, and reused for every recipient.
        LectureFBReader(FBReader, "SELECT mesMessage FROM Messages WHERE mesNoSeq = " & NoSeqEnCours)
        FBReader.Read()
        SMS_Title = ml_string(903, "Un message de SelsaTor")
        SMS_Message = FBReader.GetString(0)
        FBReader.Close()
        For i = 0 To NB_SelectedRowsEnCoursMessEmpl - 1
            ' Conditions d'envoi du message
            LectureFBReader(FBReader, "SELECT emSMS_Phone, emSMS_Carrier FROM Employes WHERE emNoSeq = " & sTablSelectedRowsMessEmpl(2, i))
            FBReader.Read()
            ' Both values are needed to build the address, so a null in either one skips this
            ' employee.
            If FBReader.IsDBNull(0) Or FBReader.IsDBNull(1) Then
                FBReader.Close()
                Continue For
            End If
            EmplEmailAdress = FBReader.GetString(0) & FBReader.GetString(1)
            FBReader.Close()

            ' Sender and mail server come from the first row of ReglesCompil and are read again
            ' for each recipient.
            LectureFBReader(FBReader, "SELECT rcSMS_Sender, rcSMS_MailServer FROM ReglesCompil")
            FBReader.Read()
            SMS_Sender = FBReader.GetString(0)
            SMS_MailServer = FBReader.GetString(1)
            FBReader.Close()
            ' Row 2 of the snapshot, mempNoEmpl, is passed both as the employee key and to
            ' SendSMS.
            If Not SendSMS(EmplEmailAdress, SMS_Sender, SMS_Title, SMS_MailServer, SMS_Message, sTablSelectedRowsMessEmpl(2, i)) Then Exit For
        Next i
        MsgBox(ml_string(904, "Envoi terminé!"), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Same flow as Button2_Click, but the destination is the employee's emCourriel, and only a
    ''' null in that column skips the employee; the message still goes through SendSMS with the same
    ''' title and settings.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.NoSeqEnCours = 0 Then
            MsgBox(ml_string(845, "Vous devez sélectionner un message!"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Exit Sub
        End If
        Call RemplirTabl_sTablSelectedRowsMessEmpl()
        Dim i As Integer
        Dim Ctn As String
        Dim EmplEmailAdress, SMS_Sender, SMS_MailServer, SMS_Title As String
        Dim SMS_Message As String
        If NB_SelectedRowsEnCoursMessEmpl > 0 Then
            Ctn = MsgBox(ml_string(902, "Êtes-vous certain de vouloir envoyer le message aux employés sélectionnés?"), MsgBoxStyle.YesNo)
            Select Case Ctn
                Case vbYes
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        LectureFBReader(FBReader, "SELECT mesMessage FROM Messages WHERE mesNoSeq = " & NoSeqEnCours)
        FBReader.Read()
        SMS_Title = ml_string(903, "Un message de SelsaTor")
        SMS_Message = FBReader.GetString(0)
        FBReader.Close()
        For i = 0 To NB_SelectedRowsEnCoursMessEmpl - 1
            ' Conditions d'envoi du message
            LectureFBReader(FBReader, "SELECT emCourriel FROM Employes WHERE emNoSeq = " & sTablSelectedRowsMessEmpl(2, i))
            FBReader.Read()
            ' A null emCourriel skips this employee.
            If FBReader.IsDBNull(0) Then
                FBReader.Close()
                Continue For
            End If
            EmplEmailAdress = FBReader.GetString(0)
            FBReader.Close()

            LectureFBReader(FBReader, "SELECT rcSMS_Sender, rcSMS_MailServer FROM ReglesCompil")
            FBReader.Read()
            SMS_Sender = FBReader.GetString(0)
            SMS_MailServer = FBReader.GetString(1)
            FBReader.Close()
            If Not SendSMS(EmplEmailAdress, SMS_Sender, SMS_Title, SMS_MailServer, SMS_Message, sTablSelectedRowsMessEmpl(2, i)) Then Exit For
        Next i
        MsgBox(ml_string(904, "Envoi terminé!"), MsgBoxStyle.Information)
    End Sub
End Class
