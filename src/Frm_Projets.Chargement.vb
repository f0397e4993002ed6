Imports System.Data
Imports System.Environment
Imports DevExpress.XtraReports.UI

Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    'Déclaration des variables globales

    'Les 2 variables suivantes servent pour mémoriser les enreg sélectionnés avant l'effacement de ces enreg et ce, pour le DATAGRIDEMPLOYE

    'Pour les documents


#Region "Procédure permettant de refresh le IGRID"
    ''' <summary>
    ''' Rebuilds the time-entry grid for one project and lays out, groups and colors it. The default
    ''' 999999 means no number was passed, so the current NoSeqEnCours is used instead.
    ''' </summary>
    Sub RefreshIGridCompil(Optional ByVal NoProjet As Integer = 999999, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)

        'Ajouté 2012-12-1 Au momement de cliquer sur un projet que l'on veut afficher, on passe le NO du projet, sauf quand on modifie une compilation
        If NoProjet = 999999 Then NoProjet = NoSeqEnCours

        ' FillDataGrid fills this table with the rows, and the grid is then loaded from it. The
        ' column indices set below assume sChampsCoutEnreg adds a single column, so that
        ' etNoFacture is column 10 and etNoSeq is column 11.
        Dim myDatatable As New DataTable

        'Revu septembre 2015
        'Révisé janvier 2018
        FillDataGrid(myDatatable, "SELECT Activite, sDateJour AS DateJour, emNoEmpl, NOMCOMPLET, (CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etDebut END) AS etDebut,  (CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etFin END) AS etFin, etDureeDix, etFacteurTemps, " & sChampsCoutEnreg & ", " & gsChampsEtVendant & " AS etVendant, etNoFacture, etNoSeq FROM V_COMPILTEMPSPROJETS WHERE " & sReqActivite & sReqEmpl & sReqPeriode & " pjNoSeq = " & NoProjet.ToString)

        ' The columns come from the query's order: activity, date, employee number, name, start,
        ' end, duration, time factor, cost, billable, invoice number and sequence number. The With
        ' block below refers to each one by that index.
        IGrid1.FillWithData(myDatatable)

        With IGrid1
            ' Row mode with full-cell selection highlights the whole entry when any cell is
            ' clicked. ReadOnly stops the user from editing values here.
            .RowMode = True
            .RowSelectionInCellMode = TenTec.Windows.iGridLib.iGRowSelectionInCellModeTypes.FullCell
            .ReadOnly = True

            .Header.Cells(0, 0).Value = MLString.ml_string(483, "Activité")
            ' A key is set on each column so that code can find a column by name instead of by
            ' position. RefreshColorIGrid relies on the key ColNoFacture.
            .Cols(0).Key = "Col0"

            .Header.Cells(0, 1).Value = MLString.ml_string(468, "Date")
            .Header.Cells(0, 1).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(1).CellStyle.FormatString = "{0:d}"
            .Cols(1).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(1).Key = "Col1"

            .Header.Cells(0, 2).Value = MLString.ml_string(717, "# empl.")
            .Header.Cells(0, 2).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(2).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(2).Key = "Col2"

            .Header.Cells(0, 3).Value = MLString.ml_string(506, "Employé")
            .Cols(3).Key = "Col3"

            .Header.Cells(0, 4).Value = MLString.ml_string(474, "Début")
            ' The query returns NULL for start and end when etModeInsertionTemps is 1. Those cells
            ' are left blank instead of showing a time.
            .Cols(4).CellStyle.FormatString = "{0:HH:mm}"
            .Header.Cells(0, 4).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(4).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(4).Key = "Col4"

            .Header.Cells(0, 5).Value = MLString.ml_string(473, "Fin")
            .Cols(5).CellStyle.FormatString = "{0:HH:mm}"
            .Header.Cells(0, 5).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(5).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(5).Key = "Col5"

            .Header.Cells(0, 6).Value = MLString.ml_string(599, "Durée")
            .Cols(6).CellStyle.FormatString = "{0:n2}"
            .Header.Cells(0, 6).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(6).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(6).Key = "Col6"

            .Header.Cells(0, 7).Value = MLString.ml_string(489, "Facteur temps")
            .Cols(7).CellStyle.FormatString = "{0:n2}"
            .Header.Cells(0, 7).TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(7).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.MiddleRight
            .Cols(7).Key = "Col7"

            .Header.Cells(0, 8).Value = MLString.ml_string(597, "Coût")
            .Cols(8).CellStyle.FormatString = "{0:c}"
            .Cols(8).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.BottomLeft   'Pour bien afficher le contenu du coût
            .Cols(8).Key = "Col8"

            .Header.Cells(0, 9).Value = MLString.ml_string(914, "Facturable")
            .Cols(9).CellStyle.FormatString = "{0:c}"
            .Cols(9).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.BottomLeft
            .Cols(9).Key = "Col9"

            ' The invoice-number header is not translated, because the column is hidden further
            ' down. The column is still needed so that RefreshColorIGrid can read its value.
            .Header.Cells(0, 10).Value = "NoFacture"
            .Cols(10).CellStyle.FormatString = "{0:n}"
            .Cols(10).CellStyle.TextAlign = TenTec.Windows.iGridLib.iGContentAlignment.BottomLeft
            .Cols(10).Key = "ColNoFacture"

            'La ligne suivante ajoutée le 2012-8-9 pour gérer la forme du grid
            .Cols(0).Width = 78
            ' Only columns 0 to 9 get a width, because columns 10 and 11 are always hidden.
            .Cols(1).Width = 75
            .Cols(2).Width = 40
            .Cols(3).Width = 120
            .Cols(4).Width = 50
            .Cols(5).Width = 50
            .Cols(6).Width = 85
            .Cols(7).Width = 55
            .Cols(8).Width = 75
            .Cols(9).Width = 75

            ' When gNA_Couts is 1, the cost and billable columns are hidden. Their data stays in
            ' the grid.
            If gNA_Couts = 1 Then   'On ne gère pas les coûts
                .Cols(8).Visible = False
                .Cols(9).Visible = False
            End If

            ' The invoice-number and sequence-number columns stay in the grid for lookups and are
            ' never shown.
            .Cols(10).Visible = False
            .Cols(11).Visible = False

            ' Clearing first stops a refresh from adding a new grouping level on top of the last
            ' one.
            .GroupObject.Clear() 's'assurer de bien vider la distribution lors du refresh
            ' The combo index picks the grouping column: 0 groups by activity, 1 by date and 2 by
            ' employee name (column 3). Any other index, such as -1 when nothing is selected,
            ' falls back to activity.
            If Cmb_GroupMDO.SelectedIndex = 0 Then
                .GroupObject.Add(0)
            ElseIf Cmb_GroupMDO.SelectedIndex = 1 Then
                .GroupObject.Add(1)
            ElseIf Cmb_GroupMDO.SelectedIndex = 2 Then
                .GroupObject.Add(3)
            Else
                .GroupObject.Add(0)
            End If

            ' Group applies the grouping column set above. AdjustSubtotals is called after it,
            ' once the groups exist.
            .Group()  'Pour regrouper au besoin

            'Pour ajouter un sous-total au groupage
            AdjustSubtotals()

        End With

        ' The colors are applied after all the data is loaded and grouped.
        RefreshColorIGrid()

    End Sub

    ''' <summary>
    ''' Paints a row light green when its hidden invoice-number column holds a value other than 0 or
    ''' empty. For example, invoice "1523" gives green, while "0" and "" leave the row as it is.
    ''' </summary>
    Sub RefreshColorIGrid()

        ' The loop covers every row index from 0 to Rows.Count - 1.
        For X = 0 To IGrid1.Rows.Count - 1

            ' The two tests are joined with And, which in Visual Basic evaluates both sides, so
            ' the cell value is read and converted twice.
            If ((Not ((IGrid1.Rows(X).Cells("ColNoFacture").Value).ToString = "0")) And (Not ((IGrid1.Rows(X).Cells("ColNoFacture").Value).ToString = ""))) Then
                IGrid1.Rows(X).BackColor = Color.LightGreen
            End If
        Next

    End Sub
#End Region

#Region "Procédure permettant de refresh le DataGridViewDocuments"
    ''' <summary>
    ''' Reloads the list of documents for one project. It keeps the user's sort order, formats the
    ''' columns and restores a selection.
    ''' </summary>
    Sub RefreshDatagridDocuments(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)

        'Sauvegarde de la direction du tri
        Dim DirectionSortRows As String = ""
        ' The sort column and direction are saved before the new DataSource is set, because
        ' binding a new table rebuilds the columns and drops the sort.
        Dim column As DataGridViewColumn = DataGridViewDocuments.SortedColumn
        Dim SortDirection As SortOrder = DataGridViewDocuments.SortOrder
        ' The direction is stored as "1" for ascending or "2" for descending. It stays "" when the
        ' grid is not sorted, and then no sort is applied again.
        If SortDirection = SortOrder.Ascending Then
            DirectionSortRows = "1"
        ElseIf SortDirection = SortOrder.Descending Then
            DirectionSortRows = "2"
        End If

        Dim myDataTable As New DataTable
        ' The query returns four columns: ID, title, path and the sequence number. The code below
        ' refers to them as indices 0 to 3.
        FillDataGrid(myDataTable, "SELECT dpID, dpTitre, dpChemin, dpNoSeq FROM DOCUMENTSPROJETS WHERE dpNoProjet = " & NoProjet.ToString)

        With DataGridViewDocuments

            .DataSource = myDataTable

            'On tente de trier le grid en fonction de ce qui était
            If Not (column Is Nothing) Then
                ' The saved column belongs to the old binding, so it is looked up again by name
                ' among the new columns before Sort is called.
                For I = 0 To .ColumnCount - 1
                    If .Columns(I).Name = column.Name Then
                        column = .Columns(I)
                        Exit For
                    End If
                Next
                If DirectionSortRows = "1" Then
                    .Sort(column, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf DirectionSortRows = "2" Then
                    .Sort(column, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' A visible column 3 means the columns were just created by binding, so the headers,
            ' widths and hidden sequence column need to be set again. Passing bMiseEnFormeVisuelle
            ' forces this in any case.
            If bMiseEnFormeVisuelle Or .Columns(3).Visible Then

                .Columns(0).HeaderText = MLString.ml_string(714, "ID")
                .Columns(1).HeaderText = MLString.ml_string(715, "Titre")
                .Columns(2).HeaderText = MLString.ml_string(716, "Chemin")

                ' Below 1024 pixels of ResW, the three columns total 350 pixels wide instead of
                ' 605.
                If ResW < 1024 Then
                    .Columns(0).Width = 40
                    .Columns(1).Width = 80
                    .Columns(2).Width = 230
                Else
                    .Columns(0).Width = 60
                    .Columns(1).Width = 130
                    .Columns(2).Width = 415
                End If

                ' Hiding column 3 also makes the test above false on later refreshes, until a new
                ' binding brings the column back.
                .Columns(3).Visible = False

            End If

            ' RefreshEdit is called before the selection is set.
            .RefreshEdit()

            ' Each selection option first clears the selection, so when several flags are given,
            ' the last one that applies decides the result.
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For I As Integer = 0 To NB_SelectedRowsEnCoursDocuments - 1
                    ' Row 0 of sTablSelectedRowsDocuments holds grid row indices. Its first
                    ' NB_SelectedRowsEnCoursDocuments entries are selected again.
                    .Rows(sTablSelectedRowsDocuments(0, I)).Selected = True
                Next
            End If

            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            ' The row count is checked first, so an empty list selects nothing.
            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

        End With

    End Sub
#End Region

#Region "Procédure du formulaire"
    ''' <summary>
    ''' Saves the window size and state and the report settings into gTablFichier, then writes the
    ''' whole array to config.cfg.
    ''' </summary>
    Private Sub Frm_Projets_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Revu septembre 2015
        'Revu décembre 2018
        'Ces lignes sont exécutées lorsqu'on ferme la fenêtre projets
        'Pour sauver les dimensions de la fenêtre
        g43LargFenetreProjets = Me.Width
        ' When the window is maximized, the saved width and height are the maximized size.
        g44HautFenetreProjets = Me.Height
        If Me.WindowState = FormWindowState.Maximized Then
            ' The state is stored as 1 when maximized and 0 for any other state, minimized
            ' included.
            g45EtatFenetreProjets = 1 '0 = normal 1 = maximisé
        Else
            g45EtatFenetreProjets = 0 '0 = normal 1 = maximize
        End If
        ' Each setting has its own fixed slot in gTablFichier. Slots 43 to 45 hold this window's
        ' size and state, and slots 5 to 37 hold the project report options.
        gTablFichier(45) = g45EtatFenetreProjets.ToString

        gTablFichier(43) = g43LargFenetreProjets.ToString
        gTablFichier(44) = g44HautFenetreProjets.ToString

        'sauvegarde des informations de regroupement du rapport "Projets avec détails"
        gTablFichier(5) = gs5RappProjetGroupePar
        gTablFichier(6) = g6RappProjetAffCout
        gTablFichier(7) = g7RappProjetImpDetail

        gTablFichier(16) = gs16ChkBox_ProjetsEnCours
        gTablFichier(17) = gs17ChkBox_ProjetsFermes

        'Revu décembre 2015
        gTablFichier(25) = g25RappProjetImpDetailDEP
        gTablFichier(26) = g26RappProjetImpCoutDEP
        gTablFichier(27) = g27RappProjetImpMDO
        gTablFichier(28) = g28RappProjetImpDEP
        gTablFichier(29) = gs29RappProjetGroupeParDEP

        'Revu décembre 2018
        gTablFichier(35) = g35RappProjetImpPIECES
        gTablFichier(36) = g36RappProjetImpDetailPIECES
        gTablFichier(37) = g37RappProjetImpCoutPIECES

        'Écritude dans le fichier
        WriteFile("config.cfg", gTablFichier)

    End Sub

    ''' <summary>
    ''' Keeps the widths of the first three project columns in slots 40 to 42. The file is written
    ''' on every width change, even for a column that is not stored.
    ''' </summary>
    Private Sub DataGridView1_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        If e.Column.Index = 0 Then
            g40LargColonneProjetsGlobal0 = e.Column.Width
            gTablFichier(40) = g40LargColonneProjetsGlobal0.ToString
        ElseIf e.Column.Index = 1 Then
            g41LargColonneProjetsGlobal1 = e.Column.Width
            gTablFichier(41) = g41LargColonneProjetsGlobal1.ToString
        ElseIf e.Column.Index = 2 Then
            g42LargColonneProjetsGlobal2 = e.Column.Width
            gTablFichier(42) = g42LargColonneProjetsGlobal2.ToString
        End If
        WriteFile("config.cfg", gTablFichier)
    End Sub

    ''' <summary>
    ''' The Load handler is empty, so it adds nothing when the form starts.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    'On utilise cet événement pour bien s'assurer que les valeur des comboBox sont gérées correctement et pour refresh le grid
    Private Sub FrmLst_Gabarit_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Before the key takes effect, this keeps the current text of each search box Txt_Rech0 to
        ' Txt_Rech3 in sMemChampsRecherche. KeyUp compares against these values. The form only
        ' gets keys typed into child controls when its KeyPreview property is on.
        For Each ctrl As Control In Me.Controls
            If ctrl.Name = "GroupBox1" Then
                For Each ctrlGRP As Control In ctrl.Controls
                    If ctrlGRP.Name Like "Txt_Rech*" Then
                        For X As Integer = 0 To 3
                            ' The wildcard test above lets through names such as Txt_Rech7, and
                            ' this exact test keeps only indices 0 to 3.
                            If ctrlGRP.Name = "Txt_Rech" & X.ToString Then
                                sMemChampsRecherche(X) = ctrlGRP.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    'On utilise cet événement pour bien s'assurer que les valeur des comboBox sont gérées correctement et pour refresh le grid
    Private Sub FrmLst_Gabarit_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' This Boolean starts at False and is set back to False at the end. It lets the handler
        ' stop scanning once a refresh has been done.
        Dim bSortir As Boolean
        For Each ctrl As Control In Me.Controls
            If ctrl.Name = "GroupBox1" Then
                For Each ctrlGRP As Control In ctrl.Controls
                    If ctrlGRP.Name Like "Txt_Rech*" Then
                        For X As Integer = 0 To 3
                            ' The grid is refreshed only when the focused search box's text
                            ' differs from what KeyDown saved. Arrow keys or Shift, which leave
                            ' the text unchanged, cause no query.
                            If ctrlGRP.Name = "Txt_Rech" & X.ToString And ctrlGRP.Focused And (Not sMemChampsRecherche(X) = ctrlGRP.Text) Then
                                RefreshGrid()
                                bSortir = True
                                Exit For
                            End If
                        Next
                    End If
                    ' This only leaves the loop over the group's controls. The outer loop goes on,
                    ' but only GroupBox1 can match.
                    If bSortir Then Exit For
                Next
            End If
        Next

        bSortir = False

    End Sub

    Sub FillLabelsFeuille()
        ' The search titles are filled first, then the detail-sheet titles.
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    Function RetQueryGrid() As String
        ' The full grid query is the SELECT from RetQueryGridSelonRech followed by the WHERE text
        ' from RetClauseWHERE, with nothing between them. RetClauseWHERE must therefore return
        ' text that can follow the SELECT directly.
        RetQueryGrid = RetQueryGridSelonRech(3, sChampsGrid, sTable, sChampsRef)
        RetQueryGrid = RetQueryGrid + RetClauseWHERE()
    End Function

    Function RetClauseWHERE()
        'Pour remplir un table des champs de recherche
        Call RetTexteRech(Me, True, GroupBox1)
        ' The search-field filter is built from four search entries, after RetTexteRech has been
        ' called with this form and GroupBox1.
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, 4, sChampsRecherche, sClauseGroupBy)

        'Ajouté le 2010-05-02
        'Revu avec V-mensualités période décembre 2015. Gérer le I.V.
        'Révisé février 2018
        Dim sCritereActifFerme As String
        ' The two check boxes choose the project state: 1 when only "in progress" is checked, 2
        ' when only "closed" is checked, and either when both are checked. With neither checked,
        ' only state 999 is asked for. The final Else can't be reached, because the four cases
        ' above cover every combination.
        If ChkBox_ProjetsEnCours.Checked And Not ChkBox_ProjetsFermes.Checked Then
            sCritereActifFerme = " AND (pjEtat = 1) "
        ElseIf ChkBox_ProjetsEnCours.Checked And ChkBox_ProjetsFermes.Checked Then
            sCritereActifFerme = " AND (pjEtat = 1 OR pjEtat = 2) "
        ElseIf Not ChkBox_ProjetsEnCours.Checked And ChkBox_ProjetsFermes.Checked Then
            sCritereActifFerme = " AND (pjEtat = 2) "
        ElseIf Not ChkBox_ProjetsEnCours.Checked And Not ChkBox_ProjetsFermes.Checked Then
            sCritereActifFerme = " AND (pjEtat = 999) "
        Else
            sCritereActifFerme = " AND (pjEtat = 999) "
        End If

        ' The state filter starts with AND, so it assumes the text before it already holds a WHERE
        ' clause.
        RetClauseWHERE = RetClauseWHERE + sCritereActifFerme

    End Function

    Sub FillLblAff_Rech()
        'Pour afficher le titre des champs utilisés pour la recherche
        For Each ctrl As Control In Me.Controls
            If ctrl.Name = "GroupBox1" Then
                For Each ctrlGRP As Control In ctrl.Controls
                    If ctrlGRP.Name Like "LblAff_Rech*" Then
                        For X As Integer = 0 To 3
                            ' With no wildcard in the pattern, Like acts as an exact name match
                            ' here, so LblAff_Rech1 gets title 1 and not title 10.
                            If ctrlGRP.Name Like "LblAff_Rech" & X.ToString Then
                                ctrlGRP.Text = sTitreChampsRecherche(X)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks in three places inside Panel2 for labels named LblAff_Feuille0 to LblAff_Feuille20.
    ''' These are tab pages of a TabControl, group boxes, and the panel itself, each one level deep.
    ''' It sets each label's text from sTitreChampsFeuille, which needs at least 21 entries.
    ''' </summary>
    Sub FillLblAff_Feuille()
        'Pour afficher le titre des champs du grid dans la feuille
        For Each ctrl As Control In SplitContainer1.Panel2.Controls
            If ctrl.Name Like "TabControl*" Then
                For Each ctrcTab As Control In ctrl.Controls
                    If ctrcTab.Name Like "TabPage*" Then
                        For Each ctrlTabPage As Control In ctrcTab.Controls
                            If ctrlTabPage.Name Like "LblAff_Feuille*" Then
                                ' A label whose index is above 20 matches the wildcard test but is
                                ' never given a title.
                                For X As Integer = 0 To 20
                                    If ctrlTabPage.Name Like "LblAff_Feuille" & X.ToString Then
                                        ctrlTabPage.Text = sTitreChampsFeuille(X)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If

            If ctrl.Name Like "GroupBox*" Then
                For Each ctrlGroupBox As Control In ctrl.Controls
                    If ctrlGroupBox.Name Like "LblAff_Feuille*" Then
                        For X As Integer = 0 To 20
                            If ctrlGroupBox.Name Like "LblAff_Feuille" & X.ToString Then
                                ctrlGroupBox.Text = sTitreChampsFeuille(X)
                            End If
                        Next
                    End If
                Next
            End If

            If ctrl.Name Like "LblAff_Feuille*" Then
                For X As Integer = 0 To 20
                    If ctrl.Name Like "LblAff_Feuille" & X.ToString Then
                        ctrl.Text = sTitreChampsFeuille(X)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the main project grid from RetQueryGrid. It keeps the sort, formats the columns on
    ''' the first binding, chooses the rows to select, scrolls to the selection, then refreshes the
    ''' colors and the detail sheet.
    ''' </summary>
    Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        '*********************************
        'QUAND LE DATAGRID DOIT ÊTRE RÉINITIALISÉ
        'AVEC LA FONCTION "sQueryGrid" la variable globique sQueryGrid est remplie
        'Voir fonction intitulée FONCTION CONTENANT LES QUERYUILISÉES
        'Revu juin 2019
        '*********************************

        'Sauvegarde de la direction du tri
        Dim DirectionSortRows As String = ""
        ' As for the documents grid, the sort is saved here and put back by column name after the
        ' new binding.
        Dim column As DataGridViewColumn = DataGridView1.SortedColumn
        Dim SortDirection As SortOrder = DataGridView1.SortOrder
        If SortDirection = SortOrder.Ascending Then
            DirectionSortRows = "1"
        ElseIf SortDirection = SortOrder.Descending Then
            DirectionSortRows = "2"
        End If

        'Pour sauvegarder la sélection
        Dim MemoNoSeqEnCoursSelectedRowGrid As Long = NoSeqEnCours

        Dim myDataTable As New DataTable
        ' RetQueryGrid rebuilds the WHERE clause from the search boxes and state check boxes each
        ' time it is called, so every refresh uses the current criteria.
        FillDataGrid(myDataTable, RetQueryGrid)

        With DataGridView1

            .DataSource = myDataTable

            'On tente de trier le grid en fonction de ce qui était
            If Not (column Is Nothing) Then
                For I = 0 To .ColumnCount - 1
                    If .Columns(I).Name = column.Name Then
                        column = .Columns(I)
                        Exit For
                    End If
                Next
                If DirectionSortRows = "1" Then
                    .Sort(column, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf DirectionSortRows = "2" Then
                    .Sort(column, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' The formatting runs when asked, or when column 3 is visible because the binding just
            ' created it. Column 3 holds the sequence number and is hidden at the end.
            If bMiseEnFormeVisuelle Or .Columns(3).Visible Then

                For X = 0 To 2 'La dernière c'est le no seq
                    .Columns(X).HeaderText = sTitreChampsGrid(X)

                    ' The seventh character of the type gives the number of decimals. For example,
                    ' "argent2" gives format "c2" and "nombre3" gives "n3", while a plain "argent"
                    ' gives "c" with the culture's default.
                    If sTypeChampsGrid(X) Like "argent*" Or sTypeChampsGrid(X) Like "nombre*" Then
                        If sTypeChampsGrid(X) Like "argent*" Then
                            .Columns(X).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(X), 7, 1)
                            .Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(X) Like "nombre*" Then
                            .Columns(X).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(X), 7, 1)
                            .Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If

                    ' Date and time types get short date ("d"), short time ("t") or long time with
                    ' seconds ("T"). These are right-aligned like the numbers.
                    Select Case sTypeChampsGrid(X)
                        Case "date"
                            .Columns(X).DefaultCellStyle.Format = "d"
                            .Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure"
                            .Columns(X).DefaultCellStyle.Format = "t"
                            .Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure:ss"
                            .Columns(X).DefaultCellStyle.Format = "T"
                            .Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select

                    ' The widths come from LargeurColGrid, one for each of the three visible
                    ' columns.
                    .Columns(X).Width = LargeurColGrid(X)

                Next

                .Columns(3).Visible = False

            End If

            .RefreshEdit()

            ' The options are applied in this order, and each one clears the selection, so the
            ' last one that applies decides what is selected.
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For I As Integer = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, I)).Selected = True
                Next
            End If

            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

            ' A row index of 0 means no row was asked for, so row 0 is chosen through
            ' bPointeSurPremierEnreg instead. An index past the end picks the last row. For
            ' example, with 10 rows, 15 selects row 9.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            'Pour positionner le X avec la ligne contenant le NoSEq passé en paramètre
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For I As Integer = 0 To .Rows.Count - 1
                    ' Every row whose hidden column 3 equals the sequence number is selected, not
                    ' only the first one.
                    If .Rows.Item(I).Cells(3).Value = NoSeqAPointer Then 'Si le champs est égal au NoSeqAPointer
                        .Rows(I).Selected = True
                    End If
                Next
            End If

            ' The first selected row is scrolled to the top. When nothing is selected,
            ' SelectedRows(0) throws, the Catch ignores it, and the scroll position does not
            ' change.
            Try
                'Revu avril 2018 pour le problème de pointage sur le X
                'Revu juin 2019
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try

            ' The colors are set again after the selection and scrolling, since the new binding
            ' replaced all the rows.
            RefreshCouleurDataGrid()

        End With

        ' The formatting flag is passed on, so the detail sheet is refreshed along with the grid.
        RefreshFeuille(bMiseEnFormeVisuelle)

    End Sub

#End Region

End Class
