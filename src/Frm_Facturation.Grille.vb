' Builds and refreshes the invoice list grid (DataGridView1) and the adjustments grid (IGridAJ),
' and fills the form's caption labels from title arrays. KeyDown saves the text of each search box
' in GroupBox1, and KeyUp compares the focused box against that saved text, so a refresh runs only
' after a real edit. RefreshGrid gets its SQL from RetQueryGrid, which joins the select part to
' RetClauseWHERE (search texts plus the state checkboxes). It then restores the sort, formatting
' and selection, recolours the rows and calls RefreshFeuille. RemplirTabl_sTablSelectedRowsAJ
' saves the selected adjustment rows so a later RefreshGridAjustements can select them again.
Option Explicit On

Imports System
Imports TenTec.Windows.iGridLib

Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of grid fields passed to the query builder. It is also the index of the column after
    ''' the 14 shown ones (0 to 13), the key column that RefreshGrid hides, tests for visibility and
    ''' matches against NoSeqAPointer.
    ''' </summary>
    Private Const NB_ChampsGrid As Integer = 14

    'Déclaration des tableaux servant au remplissage du grid en fonction des Paramètres du gabarit associés à la table

    'Déclaration des tableaux servant au remplissage des several Labels (Label(s) Resume) en fonction des Paramètres du gabarit associés à la table

    'Déclaration des different variables servant à retenir les critères utilisés

    'Déclaration de variable servant à retenir les lignes "Selected" du grid principal

    'Déclaration de variable servant à retenir le No de Seq de la facture courante (et le nombre de seq différent(s) que l'on a parcouru pour en arriver là)

    'Déclaration du tableau servant à retenir le No de Ligne et No Seq du grid AJ des lignes sélectionnées

    'Tableau servant à récupérer les valeurs entrées par l'utilisation dans les divers TextRech

#Region " Frm standard: Gestion du filtre "

    'La procédure   Mot clé partiellement implémenté
    '   FrmLst_Gabarit_KeyDown()  évènement KeyDown pour la form
    '   FrmLst_Gabarit_KeyUp()  évènement KeyUp pour la form   

    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown
        ' Runs before the keystroke changes any text. It stores the current text of Txt_Rech0 to
        ' Txt_Rech8, found only among the direct children of GroupBox1, into sMemChampsRecherche
        ' at the same index, so KeyUp can tell whether the key altered the text.
        Dim ctrl As Control, ctrlName As Control
        For Each ctrl In Me.Controls
            If ctrl.Name = "GroupBox1" Then
                For Each ctrlName In ctrl.Controls
                    If ctrlName.Name Like "Txt_Rech*" Then
                        Dim i As Integer
                        ' Exact name match: "Txt_Rech3" is stored at index 3, and a name whose
                        ' suffix is outside 0 to 8 matches no i and is not stored.
                        For i = 0 To 8
                            If ctrlName.Name = "Txt_Rech" & i.ToString Then
                                sMemChampsRecherche(i) = ctrlName.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyUp
        'Cette procédure gere les caractère saisi dans les champs de recherche, ce code n'est pas généraliser car utilise donc des variables 
        'Private utilisées dans cette form pour mémorisé la saisie
        Dim bRefreshGrid As Boolean
        Dim ctrl As Control, ctrlName As Control
        For Each ctrl In Me.Controls
            If ctrl.Name = "GroupBox1" Then
                For Each ctrlName In ctrl.Controls
                    If ctrlName.Name Like "Txt_Rech*" Then
                        Dim i As Integer
                        For i = 0 To 8
                            ' All three tests must hold. Only the focused box counts, and keys
                            ' that leave the text as KeyDown saw it (arrows, Shift, Tab) do not
                            ' trigger a query.
                            If ctrlName.Name = "Txt_Rech" & i.ToString And ctrlName.Focused And sMemChampsRecherche(i) <> ctrlName.Text Then
                                RefreshGrid()
                                bRefreshGrid = True
                                Exit For
                            End If
                        Next
                    End If
                    ' Stops scanning GroupBox1's children once a refresh has run, so one keystroke
                    ' causes at most one RefreshGrid from this group.
                    If bRefreshGrid Then Exit For
                Next
            End If
        Next
        bRefreshGrid = False
    End Sub

    ''' <summary>
    ''' Search captions first, then the sheet captions. Both read title arrays that must already be
    ''' filled.
    ''' </summary>
    Public Sub FillLabelsFeuille()
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    Public Function RetQueryGrid() As String
        Dim sQuery As String

        ' The select part comes from the shared builder. The WHERE text is appended directly, so
        ' the builder's output must end where a clause can follow.
        sQuery = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        sQuery = sQuery + RetClauseWHERE()
        RetQueryGrid = sQuery

    End Function

    Public Function RetClauseWHERE()
        Dim sClauseEtats As String

        ' The search-text helper runs on GroupBox1 before the clause is assembled from sTxt_Rech
        ' below.
        RetTexteRech(Me, True, GroupBox1)

        sClauseEtats = ""
        ' Each checked box adds one state term: Chk_Etat1 to Chk_Etat5 map to faEtat 0 to 4.
        If Chk_Etat1.Checked Then sClauseEtats = sClauseEtats + " OR faEtat = 0"
        If Chk_Etat2.Checked Then sClauseEtats = sClauseEtats + " OR faEtat = 1"
        If Chk_Etat3.Checked Then sClauseEtats = sClauseEtats + " OR faEtat = 2"
        If Chk_Etat4.Checked Then sClauseEtats = sClauseEtats + " OR faEtat = 3"
        If Chk_Etat5.Checked Then sClauseEtats = sClauseEtats + " OR faEtat = 4"

        If sClauseEtats <> "" Then
            ' Mid is 1-based, so starting at 4 drops the leading " OR". With boxes 1 and 3
            ' checked, " OR faEtat = 0 OR faEtat = 2" becomes " faEtat = 0 OR faEtat = 2", then "
            ' AND ( faEtat = 0 OR faEtat = 2)".
            sClauseEtats = Mid(sClauseEtats, 4, sClauseEtats.Length)
            sClauseEtats = " AND (" & sClauseEtats & ")"
        Else
            ' With no box checked, an AND term is still appended, so the clause keeps the same
            ' shape and the filter is not dropped.
            sClauseEtats = " AND faEtat = 9999"
        End If

        ' The search clause uses the 9 search fields and the GROUP BY text. The state term is
        ' appended after it.
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, 9, sChampsRecherche, sClauseGroupBy) & sClauseEtats

    End Function

    ''' <summary>
    ''' Sets LblAff_Rech0 to LblAff_Rech8 inside GroupBox1 from sTitreChampsRecherche. A pattern
    ''' without wildcards must match the whole name, so each label gets exactly its own index.
    ''' </summary>
    Public Sub FillLblAff_Rech()
        Dim ctrl As Control, ctrlName As Control
        For Each ctrl In Me.Controls
            If ctrl.Name = "GroupBox1" Then
                For Each ctrlName In ctrl.Controls
                    If ctrlName.Name Like "LblAff_Rech*" Then
                        Dim i As Integer
                        For i = 0 To 8
                            If ctrlName.Name Like "LblAff_Rech" & i.ToString Then ctrlName.Text = sTitreChampsRecherche(i)
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks for LblAff_Feuille0 to LblAff_Feuille27 in three places: on the pages of any
    ''' TabControl* directly on the form, directly on the form, and in GroupBox2. A label nested
    ''' deeper than these is not reached.
    ''' </summary>
    Public Sub FillLblAff_Feuille()

        Dim ctrl As Control, ctrl1 As Control, ctrl2 As Control
        Dim i As Integer

        For Each ctrl In Me.Controls
            If ctrl.Name Like "TabControl*" Then
                For Each ctrl1 In ctrl.Controls
                    If ctrl1.Name Like "TabPage*" Then
                        For Each ctrl2 In ctrl1.Controls
                            If ctrl2.Name Like "LblAff_Feuille*" Then
                                For i = 0 To 27
                                    ' "LblAff_Feuille1" as a Like pattern does not match
                                    ' "LblAff_Feuille12", so a label never takes a neighbour's
                                    ' title.
                                    If ctrl2.Name Like "LblAff_Feuille" & i.ToString Then ctrl2.Text = sTitreChampsFeuille(i)
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            If ctrl.Name Like "LblAff_Feuille*" Then
                For i = 0 To 27
                    If ctrl.Name Like "LblAff_Feuille" & i.ToString Then ctrl.Text = sTitreChampsFeuille(i)
                Next
            End If
        Next

        For Each ctrl2 In Me.GroupBox2.Controls
            If ctrl2.Name Like "LblAff_Feuille*" Then
                For i = 0 To 27
                    If ctrl2.Name Like "LblAff_Feuille" & i.ToString Then ctrl2.Text = sTitreChampsFeuille(i)
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Loads the adjustment lines of the current invoice into IGridAJ, sets headers, formats and
    ''' keys, reselects rows as the flags ask, and recolours negative amounts.
    ''' </summary>
    Public Sub RefreshGridAjustements(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
                                      Optional ByVal bPointeSurEnregModifie As Boolean = False, _
                                      Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
                                      Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
                                      Optional ByVal NoRowAPointer As Integer = 0, _
                                      Optional ByVal NoSeqAPointer As Integer = 0)

        ' These indexes follow the SELECT order below: ajQte, ajDescription, ajMontant, the
        ' computed total, ajNoFacture, ajNoSeq.
        Const Qte = 0
        Const Description = 1
        Const MontantUnitaire = 2
        Const MontantTotal = 3
        Const ColNoFacture = 4
        Const ColNoSeq = 5

        Dim i As Integer

        ' A zero NoSeqEnCours is replaced before the filter is built, so the query never filters
        ' on 0.
        If NoSeqEnCours = 0 Then NoSeqEnCours = 9999999999

        Dim dTabl As New DataTable
        ' The total is computed in SQL as ajMontant * ajQte. For example, quantity 3 at 12.50
        ' gives 37.50. The invoice number is concatenated into the SQL text.
        FillDataGrid(dTabl, "SELECT ajQte, ajDescription, ajMontant" & _
                            ", (ajMontant * ajQte) AS MontantTotal, ajNoFacture, ajNoSeq " & _
                            "FROM AjustementsFacture " & _
                            "WHERE ajNoFacture = " & NoSeqEnCours.ToString)
        Me.IGridAJ.FillWithData(dTabl)

        With Me.IGridAJ
            .SelectionMode = iGSelectionMode.MultiExtended
            .RowMode = True
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.SingleRow
            .ReadOnly = True

            For i = 0 To .Cols.Count - 1
                ' Every header cell, including the hidden key columns, gets a bold Tahoma 8 font.
                .Header.Cells.Item(0, i).Font() = New Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
            Next

            .Header.Cells.Item(0, Qte).Value = ml_string(1099, "Qté")
            .Cols(Qte).CellStyle.FormatString = "{0:n}"
            .Header.Cells.Item(0, Description).Value = ml_string(43, "Description")
            .Header.Cells.Item(0, MontantUnitaire).Value = ml_string(1100, "Montant unitaire")
            .Cols(MontantUnitaire).CellStyle.FormatString = "{0:c}"
            ' RefreshCouleurGridAJ looks up the money columns by these keys. ColNoSeq is read by
            ' key in RemplirTabl_sTablSelectedRowsAJ.
            .Cols(MontantUnitaire).Key = "MontantUnitaire"
            .Header.Cells.Item(0, MontantTotal).Value = ml_string(1101, "Montant total")
            .Cols(MontantTotal).CellStyle.FormatString = "{0:c}"
            .Cols(MontantTotal).Key = "MontantTotal"

            .Header.Cells.Item(0, ColNoFacture).Value = "NoFacture"
            .Cols(ColNoFacture).Key = "ColNoFacture"
            .Header.Cells.Item(0, ColNoSeq).Value = "NoSeq"
            .Cols(ColNoSeq).Key = "ColNoSeq"

            .Cols(Qte).Width = 80
            .Cols(Description).Width = 626
            .Cols(MontantUnitaire).Width = 120
            .Cols(MontantTotal).Width = 120

            'Meme si ces deux colonnes ne sont pas affichées je dois 
            ' absolument les laisser comme colonne dans le grid pour 
            ' pouvoir retrouver la ligne correspondant à l'enregistrement choisi
            .Cols.Item("ColNoFacture").Visible = False
            .Cols.Item("ColNoSeq").Visible = False

        End With
        ' Reselects by the row index saved in slot 0 of sTablSelectedRowsAJ, not by sequence
        ' number. RemplirTabl_sTablSelectedRowsAJ must have run first, and if the row order
        ' changed, the selection follows the position.
        If bPointeSurEnregModifie Then
            For i = 0 To NB_SelectedRowsEnCoursAJ - 1
                Me.IGridAJ.Rows(sTablSelectedRowsAJ(0, i)).Selected = True
            Next
        End If

        If bPointeSurDernierEnreg Then
            Me.IGridAJ.Rows(Me.IGridAJ.Rows.Count - 1).Selected = True
        End If

        If bPointeSurPremierEnreg And Me.IGridAJ.Rows.Count > 0 Then
            Me.IGridAJ.Rows(0).Selected = True
        End If

        ' Colours are reapplied after each fill, because FillWithData rebuilds the rows.
        RefreshCouleurGridAJ()

    End Sub

    'Cette méthode rempli le tableau dans lequel seront stockés les index et No Seq des lignes sélectionnées du Grid AJ
    Public Sub RemplirTabl_sTablSelectedRowsAJ()
        Dim i As Integer
        Dim iCompt As Integer
        ' Two passes: count the selected rows, size the array to that count, then fill it. With no
        ' selection, ReDim (1, -1) leaves an empty array, and the count stays 0.
        NB_SelectedRowsEnCoursAJ = 0
        For i = 0 To Me.IGridAJ.Rows.Count - 1
            If Me.IGridAJ.Rows(i).Selected Then NB_SelectedRowsEnCoursAJ = NB_SelectedRowsEnCoursAJ + 1
        Next
        ReDim sTablSelectedRowsAJ(1, NB_SelectedRowsEnCoursAJ - 1) 'Ce tableau va servir à savoir
        iCompt = 0
        For i = 0 To Me.IGridAJ.Rows.Count - 1
            If Me.IGridAJ.Rows(i).Selected Then
                ' Slot 0 holds the row index and slot 1 holds the sequence number. For example,
                ' with rows 2 and 5 selected, (0,0)=2, (0,1)=5, and (1,0) and (1,1) hold their
                ' ajNoSeq values.
                sTablSelectedRowsAJ(0, iCompt) = i 'row Index 
                sTablSelectedRowsAJ(1, iCompt) = Me.IGridAJ.Rows(i).Cells.Item("ColNoSEq").Value 'No Seq 

                iCompt = iCompt + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reloads DataGridView1 from RetQueryGrid while keeping the user's sort. It then formats the
    ''' columns, moves the selection as asked, scrolls to it, colours the rows and refreshes the
    ''' detail sheet.
    ''' </summary>
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
                                      Optional ByVal bPointeSurEnregModifie As Boolean = False, _
                                      Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
                                      Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
                                      Optional ByVal NoRowAPointer As Integer = 0, _
                                      Optional ByVal NoSeqAPointer As Integer = 0)
        Dim i As Integer
        Dim SortedColumn As DataGridViewColumn
        Dim ColumnIndex As Integer
        Dim SortedColumnSortOrder As System.Windows.Forms.SortOrder
        Dim SortedColumnSortOrderText As String = ""
        Dim MemNoSeqPointe As Long
        Dim dTabl As New DataTable

        SortedColumn = DataGridView1.SortedColumn
        SortedColumnSortOrder = DataGridView1.SortOrder

        ' Only Ascending ("1") and Descending ("2") are recorded. With no sort, the text stays ""
        ' and no sort is reapplied below.
        If SortedColumnSortOrder = SortOrder.Ascending Then
            SortedColumnSortOrderText = "1"
        ElseIf SortedColumnSortOrder = SortOrder.Descending Then
            SortedColumnSortOrderText = "2"
        End If

        MemNoSeqPointe = NoSeqEnCours

        FillDataGrid(dTabl, RetQueryGrid)

        With Me.DataGridView1

            ' A new DataSource can replace the column objects, so the saved column is found again
            ' by its field name rather than reused.
            .DataSource = dTabl

            If Not (SortedColumn Is Nothing) Then
                Dim SortedColumnField As String = SortedColumn.DataPropertyName
                SortedColumn = Nothing
                For ColumnIndex = 0 To .ColumnCount - 1
                    If .Columns(ColumnIndex).DataPropertyName = SortedColumnField Then
                        SortedColumn = .Columns(ColumnIndex)
                        Exit For
                    End If
                Next

                ' If the new result has no column for the sorted field, the sort is dropped
                ' silently.
                If SortedColumn Is Nothing Then
                    'Aucune colonne du même champ: pas de tri
                ElseIf SortedColumnSortOrderText = "1" Then
                    .Sort(SortedColumn, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf SortedColumnSortOrderText = "2" Then
                    .Sort(SortedColumn, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(NB_ChampsGrid).Visible Then
                For i = 0 To 13
                    .Columns(i).HeaderText = sTitreChampsGrid(i)

                    ' The type string's prefix picks currency or number, and its 7th character
                    ' (Mid is 1-based) gives the decimals. For example, "argent2" becomes "c2" and
                    ' "nombre0" becomes "n0". A bare "argent" gives "c" with its default decimals.
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        If sTypeChampsGrid(i) Like "argent*" Then
                            .Columns(i).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If

                        If sTypeChampsGrid(i) Like "nombre*" Then
                            .Columns(i).ValueType = GetType(Integer)
                            .Columns(i).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).ValueType = GetType(Integer)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If

                    ' Exact type names map to the standard .NET formats: "d" for short date, "t"
                    ' for short time, "T" for long time.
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

                    ' Columns are renamed to their titles; the sort lookup on the next refresh
                    ' goes by the field (DataPropertyName), which the rename keeps.
                    .Columns(i).Name = sTitreChampsGrid(i)
                    .Columns(i).Width = CInt(LargeurColGrid(i))
                Next

                ' Column 13 holds the state that RefreshCouleurGrid reads for the row colour.
                ' Column 14 is the key column matched by NoSeqAPointer. Both are hidden.
                .Columns(13).Visible = False
                .Columns(NB_ChampsGrid).Visible = False
            End If

            .RefreshEdit()

            ' Reselects by saved row index. If a row was deleted, an index past the end throws and
            ' is ignored, so the selection falls on whatever row now has that index.
            If bPointeSurEnregModifie Then

                .ClearSelection()
                For i = 0 To NB_SelectedRowsEnCours - 1
                    Try
                        .Rows(sTablSelectedRows(0, i)).Selected = True
                    Catch ex As Exception
                        'Rien à faire car dans le cas d'un effacement on va sur la ligne suivante
                    End Try
                Next

            End If

            ' Each of the following options clears the selection first, so when several are given
            ' the last applicable one wins: NoSeqAPointer over NoRowAPointer over first row over
            ' last row.
            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                ' The target row is clamped to the last row. For example, 10 with 7 rows selects
                ' row 6. Because the test is > 0, row 0 cannot be targeted this way.
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows.Item(NoRowAPointer).Selected = True
                Else
                    .Rows.Item(.RowCount - 1).Selected = True
                End If
            End If

            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For i = 0 To .Rows.Count - 1
                    ' Compares the key column (index NB_ChampsGrid) with the sequence number.
                    ' Every matching row is selected.
                    If .Rows.Item(i).Cells.Item(NB_ChampsGrid).Value = NoSeqAPointer Then
                        .Rows.Item(i).Selected = True
                    End If
                Next
            End If

            ' Scrolls the first selected row to the top. With nothing selected, SelectedRows(0)
            ' throws, and the scroll position is left as it is.
            Try
                .FirstDisplayedScrollingRowIndex() = .SelectedRows(0).Index
            Catch ex2 As Exception

            End Try

            RefreshCouleurGrid()
        End With

        ' The detail sheet is refreshed after the grid selection is final, so it reflects the row
        ' just selected.
        RefreshFeuille()

    End Sub

    ''' <summary>
    ''' Sets each row's background from the state in column 13: 0 yellow, 1 green, 2 blue, 3 orange,
    ''' 4 white. Other values keep the current colour. Money cells below zero get a red font.
    ''' </summary>
    Public Sub RefreshCouleurGrid()
        Dim i As Integer
        Const ColEtat = 13
        With Me.DataGridView1
            For i = 0 To .Rows.Count - 1
                Select Case .Rows(i).Cells.Item(ColEtat).Value
                    Case 0
                        .Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.Yellow
                    Case 1
                        .Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LawnGreen
                    Case 2
                        .Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.SkyBlue
                    Case 3
                        .Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.Orange
                    Case 4
                        .Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.White
                    Case Else
                        'Rien
                End Select

                Dim j As Integer
                For j = 0 To 13
                    ' Only columns whose type starts with "argent" are tested. The comparison is
                    ' late-bound, so the cell value is converted at run time.
                    If sTypeChampsGrid(j) Like "argent*" Then
                        If .Rows(i).Cells(j).Value < 0 Then .Rows(i).Cells(j).Style.ForeColor() = Color.Red
                    End If
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Gives a red font to negative unit and total amounts. It depends on the column keys set in
    ''' RefreshGridAjustements, so it must run after them.
    ''' </summary>
    Public Sub RefreshCouleurGridAJ()
        Dim i As Integer
        With Me.IGridAJ
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells.Item("MontantTotal").Value < 0 Then .Rows(i).Cells.Item("MontantTotal").ForeColor() = Color.Red
                If .Rows(i).Cells.Item("MontantUnitaire").Value < 0 Then .Rows(i).Cells.Item("MontantUnitaire").ForeColor() = Color.Red
            Next
        End With
    End Sub


#End Region

End Class
