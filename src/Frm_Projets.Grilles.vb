Imports System.data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Math
Imports System.ComponentModel

Imports Microsoft.VisualBasic
Imports TenTec.Windows.iGridLib
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel.Design
Imports System.Xml.XPath

Partial Public Class Frm_Projets

    Public Function RetProjetEnCoursATauxFixe(ByVal NoProjet As Integer) As Integer
        Dim DReader As OleDb.OleDbDataReader = Nothing

        Try
            ' Any error, including a project number with no row, lands in the Catch and reports
            ' the project as not fixed-rate (0).
            LectureFBReader2(DReader, "SELECT PJPROJETATAUXFIXE, pjTauxFixeMDO, pjTauxFixeDEP, pjTauxFixePIECES, pjProjetATauxFixeFacture FROM Projets WHERE pjNoSeq = " & NoProjet.ToString, Nothing)
            DReader.Read()

            ' A nonzero first column marks a fixed-rate project. A null value makes CInt throw,
            ' which also ends in the Catch with 0.
            RetProjetEnCoursATauxFixe = CInt(DReader.GetValue(0))
            ' The four current rates are reset here so that a non-fixed-rate project never keeps
            ' the rates of the project read before it.
            If RetProjetEnCoursATauxFixe = 0 Then
                TauxFixeMDOEnCours = 0
                TauxFixeDEPEnCours = 0
                TauxFixePIECESEnCours = 0
                ProjetATauxFixeFacture = 0
            Else
                ' Column indexes 1 to 4 follow the SELECT order above. Changing the query means
                ' changing these indexes.
                TauxFixeMDOEnCours = CDbl(DReader.GetValue(1))
                TauxFixeDEPEnCours = CDbl(DReader.GetValue(2))
                TauxFixePIECESEnCours = CDbl(DReader.GetValue(3))
                ProjetATauxFixeFacture = CInt(DReader.GetValue(4))
            End If
            DReader.Close()

        Catch pException As Exception
            RetProjetEnCoursATauxFixe = 0
            TauxFixeMDOEnCours = 0
            TauxFixeDEPEnCours = 0
            TauxFixePIECESEnCours = 0
            ProjetATauxFixeFacture = 0

        Finally
            If DReader IsNot Nothing Then DReader.Close()
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the photo grid for one project, keeping any user sort. When several positioning
    ''' flags are set, the later block wins: first row over last row over restored selection.
    ''' </summary>
    Public Sub RefreshDatagridImages(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)

        Dim SortColumn As DataGridViewColumn

        Dim i As Integer
        Dim SortOrder As SortOrder
        Dim TrieColonne As String = ""

        ' ---------- Vérification si une colonne était déjà 'sorted' dans la datagrid
        ' (dans ce cas l'ordre de tri sera le même sur la nouvelle table)
        SortColumn = DataGridViewImages.SortedColumn
        ' The sort must be captured before DataSource is replaced, because rebinding drops the
        ' previous sort state.
        SortOrder = DataGridViewImages.SortOrder

        ' With SortOrder.None, TrieColonne stays empty and no sort is reapplied.
        If SortOrder = SortOrder.Ascending Then
            TrieColonne = "1"
        ElseIf SortOrder = SortOrder.Descending Then
            TrieColonne = "2"
        End If

        ' ---------- Instanciation de la datatable
        Dim Mytable As New DataTable
        FillDataGrid(Mytable, "SELECT ppID, ppTitre, ppChemin, ppNoSeq FROM PHOTOSPROJETS WHERE ppNoProjet = " & NoProjet.ToString)

        ' ---------- Une fois la table lue, on la place dans le datagrid concerné 
        With DataGridViewImages
            .DataSource = Mytable

            ' Si une colonne était 'sorted' dans la datagrid précédente, on remet
            ' cet ordre de tri dans la nouvelle datagrid
            If SortColumn Is Nothing = False Then
                For i = 0 To .ColumnCount - 1
                    ' Rebinding regenerates the columns, so the old sorted column is matched by
                    ' Name to find its counterpart in the new set.
                    If .Columns.Item(i).Name = SortColumn.Name Then
                        SortColumn = .Columns.Item(i)
                        Exit For
                    End If
                Next
                If TrieColonne = "1" Then
                    .Sort(SortColumn, ListSortDirection.Ascending)
                ElseIf TrieColonne = "2" Then
                    .Sort(SortColumn, ListSortDirection.Descending)
                End If
            End If
            ' ---------- Affichage conditionnel des colonnes
            ' Binding a new table makes the grid's columns again under Mono (.NET keeps them), unformatted:
            ' a key column that shows means they are new, and they are formatted again. Same in the grids below.
            If bMiseEnFormeVisuelle = True Or .Columns(3).Visible Then
                ' Column indexes follow the SELECT order, so the indexes here must change with the
                ' query.
                .Columns(0).HeaderText = ml_string(714, "ID") 'ID
                .Columns(1).HeaderText = ml_string(715, "Titre") 'Titre
                .Columns(2).HeaderText = ml_string(716, "Chemin") 'Chemin

                ' The two width sets fill the same share of the screen: 40+80+230 = 350 on narrow
                ' screens, 60+130+415 = 605 otherwise.
                If ResW < 1024 Then
                    .Columns(0).Width = 40
                    .Columns(1).Width = 80
                    .Columns(2).Width = 230

                Else
                    .Columns(0).Width = 60
                    .Columns(1).Width = 130
                    .Columns(2).Width = 415

                End If

                ' Cache la colonne de numéro de séquence primaire dans la DB 
                .Columns(3).Visible = False
            End If

            ' ---------- Terminé le rafraîchissement de la présentation
            .RefreshEdit()

            ' ''' ---------------------------------------------------------------------------------
            ''' ------- Dans le cas ou il y avait plusieurs lignes sélectionnées
            ''' -------- on va les resélectionner de nouveau
            ''' ------- ATTENTION cela ne resélectionne pas bien, il resterait un flg
            ''' ------- infact c'est bien mais il a été demandé vers 2010 de le vérifier
            ''' ------- on veut que l'UI soit plus avancé et que l'utilisateur resélectionne
            ''' ------- lui même
            ''' ---------------------------------------------------------------------------------
            If bPointeSurEnregModifie = True Then
                ' Binding can leave a row selected, so the selection is cleared before the saved
                ' rows are marked.
                .ClearSelection()

                For i = 0 To NB_SelectedRowsEnCoursImages - 1
                    ' Entries are row positions in the refreshed grid. They point to the same
                    ' records only if the row order and row count are unchanged since they were
                    ' saved.
                    .Rows(sTablSelectedRowsImages(0, i)).Selected = True
                Next
            End If

            ' ''' Dans le cas d'une nouvelle ligne, la pointer
            If bPointeSurDernierEnreg = True Then
                .ClearSelection()
                ' This assumes the grid holds at least one row and that the new record sorts last.
                .Rows(.Rows.Count - 1).Selected = True
            End If

            ' ------- Choix pat-defaut 
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

        End With

        ''''' ---------------------------------------------------------------------------------
        ''''' Fin de la procédure
        ''''' ---------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Same pattern as the photo grid, for revenues. It also shows the revenue total of the
    ''' project.
    ''' </summary>
    Public Sub RefreshDatagridREV(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)

        Dim SortColumn As DataGridViewColumn

        Dim i As Integer
        Dim SortOrder As SortOrder
        Dim TrieColonne As String = ""

        ' ---------- Vérification si une colonne était déjà 'sorted' dans la datagrid
        ' (dans ce cas l'ordre de tri sera le même sur la nouvelle table)
        SortColumn = DataGridViewREV.SortedColumn
        SortOrder = DataGridViewREV.SortOrder

        If SortOrder = SortOrder.Ascending Then
            TrieColonne = "1"
        ElseIf SortOrder = SortOrder.Descending Then
            TrieColonne = "2"
        End If

        ' ---------- Instanciation de la datatable
        Dim Mytable As New DataTable
        ' The total below is computed on this table, so it covers every revenue of the project
        ' whatever the sort.
        FillDataGrid(Mytable, "SELECT revDate, revDescription, revReference, revMontant, revNoSeq FROM Revenus WHERE revNoProjet = " & NoProjet.ToString)

        ' ---------- Une fois la table lue, on la place dans le datagrid concerné 
        With DataGridViewREV
            .DataSource = Mytable

            ' Si une colonne était 'sorted' dans la datagrid précédente, on remet
            ' cet ordre de tri dans la nouvelle datagrid
            If SortColumn Is Nothing = False Then
                For i = 0 To .ColumnCount - 1
                    If .Columns.Item(i).Name = SortColumn.Name Then
                        SortColumn = .Columns.Item(i)
                        Exit For
                    End If
                Next
                If TrieColonne = "1" Then
                    .Sort(SortColumn, ListSortDirection.Ascending)
                ElseIf TrieColonne = "2" Then
                    .Sort(SortColumn, ListSortDirection.Descending)
                End If
            End If
            ' ---------- Affichage conditionnel des colonnes
            If bMiseEnFormeVisuelle = True Or .Columns(4).Visible Then
                .Columns(0).HeaderText = ml_string(468, "Date") 'Date
                ' "d" and "c" format with the current culture's short date and currency.
                .Columns(0).DefaultCellStyle.Format = "d" 'format date courte
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(1).HeaderText = ml_string(43, "Description") 'Description
                .Columns(2).HeaderText = ml_string(635, "Référence") 'Reference
                .Columns(3).HeaderText = ml_string(868, "Montant") 'Montant
                .Columns(3).DefaultCellStyle.Format = "c" 'format monétaire
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' The narrow set gives 80+140+70+60 = 350. The wide set gives 80+305+120+100 =
                ' 605.
                If ResW < 1024 Then
                    .Columns(0).Width = 80
                    .Columns(1).Width = 140
                    .Columns(2).Width = 70
                    .Columns(3).Width = 60

                Else
                    .Columns(0).Width = 80
                    .Columns(1).Width = 305
                    .Columns(2).Width = 120
                    .Columns(3).Width = 100

                End If

                ''''''''''''''''''   Si les revenus doivent être afficher à zero '''''''''''''''''
                ''''''''''''''''''                   ou non '''''''''''''''''
                If gNA_Couts = 1 Then
                    .Columns(3).Visible = False
                Else
                    .Columns(3).Visible = True
                End If
                ''''''''''''''''''''''''''''''  -- /

                ' Cache la colonne de numéro de séquence primaire dans la DB 
                .Columns(4).Visible = False

            End If

            ' ---------- Terminé le rafraîchissement de la présentation
            .RefreshEdit()

            ' ''' ---------------------------------------------------------------------------------
            ''' ------- Dans le cas ou il y avait plusieurs lignes sélectionnées
            ''' -------- on va les resélectionner de nouveau
            ''' ------- ATTENTION cela ne resélectionne pas bien, il resterait un flg
            ''' ------- infact c'est bien mais il a été demandé vers 2010 de le vérifier
            ''' ------- on veut que l'UI soit plus avancé et que l'utilisateur resélectionne
            ''' ------- lui même
            ''' ---------------------------------------------------------------------------------
            If bPointeSurEnregModifie = True Then
                .ClearSelection()

                For i = 0 To NB_SelectedRowsEnCoursREV - 1
                    ' Only the first dimension of the selection table is read. Each entry is a row
                    ' index.
                    .Rows(sTablSelectedRowsREV(0, i)).Selected = True

                Next
            End If

            ' ''' Dans le cas d'une nouvelle ligne, la pointer
            If bPointeSurDernierEnreg = True Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            ' ------- Choix pat-defaut 
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

        End With

        ''''' ---------------------------------------------------------------------------------
        ''''' Fin de la procédure
        ''''' ---------------------------------------------------------------------------------

        ' ++ 14-01-22 
        ' Ajout du total des revenus non facturé
        If gNA_Couts = 1 Then
            Lbl_TotalREV.Text = ""
        Else
            ' SUM over an empty table gives DBNull, which is shown as a zero amount. For example,
            ' 100.50 and 20 display as 120.50 in the local currency with 2 decimals.
            If Mytable.Compute("SUM(revMontant)", "") Is DBNull.Value = False Then
                Lbl_TotalREV.Text = FormatCurrency(Mytable.Compute("SUM(revMontant)", ""), 2)
            Else
                Lbl_TotalREV.Text = FormatCurrency(0, 2)
            End If

        End If
        ' --
    End Sub
    ''' <summary>
    ''' Same pattern for expenses. Rows already invoiced are then colored.
    ''' </summary>
    Public Sub RefreshDatagridDEP(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal bMiseEnFormeVisuelle As Boolean = False)

        Dim SortColumn As DataGridViewColumn

        Dim i As Integer
        Dim SortOrder As SortOrder
        Dim TrieColonne As String = ""

        ' ---------- Vérification si une colonne était déjà 'sorted' dans la datagrid
        ' (dans ce cas l'ordre de tri sera le même sur la nouvelle table)
        SortColumn = DataGridViewDEP.SortedColumn
        SortOrder = DataGridViewDEP.SortOrder

        If SortOrder = SortOrder.Ascending Then
            TrieColonne = "1"
        ElseIf SortOrder = SortOrder.Descending Then
            TrieColonne = "2"
        End If

        ' ---------- Instanciation de la datatable
        Dim Mytable As New DataTable
        ' depNoFacture is loaded only to mark invoiced rows. It stays hidden in the grid.
        FillDataGrid(Mytable, "SELECT depDate, depQte, depDescription, depReference, depMontant, depVendant, depNoFacture, depNoSeq FROM Depenses WHERE depNoProjet = " & NoProjet.ToString)

        ' ---------- Une fois la table lue, on la place dans le datagrid concerné 
        With DataGridViewDEP
            .DataSource = Mytable

            ' Si une colonne était 'sorted' dans la datagrid précédente, on remet
            ' cet ordre de tri dans la nouvelle datagrid
            If SortColumn Is Nothing = False Then
                For i = 0 To .ColumnCount - 1
                    If .Columns.Item(i).Name = SortColumn.Name Then
                        SortColumn = .Columns.Item(i)
                        Exit For
                    End If
                Next
                If TrieColonne = "1" Then
                    .Sort(SortColumn, ListSortDirection.Ascending)
                ElseIf TrieColonne = "2" Then
                    .Sort(SortColumn, ListSortDirection.Descending)
                End If
            End If
            ' ---------- Affichage conditionnel des colonnes
            If bMiseEnFormeVisuelle = True Or .Columns(7).Visible Then
                .Columns(0).HeaderText = ml_string(468, "Date") 'date
                .Columns(0).DefaultCellStyle.Format = "d" 'format date courte
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderText = ml_string(1280, "Qté.") 'Qté.
                .Columns(2).HeaderText = ml_string(43, "Description") 'Description
                .Columns(3).HeaderText = ml_string(635, "Référence") 'Réference
                .Columns(4).HeaderText = ml_string(868, "Montant") 'Montant
                .Columns(4).DefaultCellStyle.Format = "c" 'format monétaire
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(5).HeaderText = ml_string(914, "Facturable") 'Vendant
                .Columns(5).DefaultCellStyle.Format = "c" 'format monétaire
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' The column is renamed so that it can be found by name, both here and in
                ' RefreshColorDatagridDEP.
                .Columns(6).HeaderText = "NoFacture"
                .Columns(6).DefaultCellStyle.Format = "n" 'format numérique
                .Columns(6).Name = "ColNoFacture"


                ' The narrow set gives 80+40+70+60+50+50 = 350. The wide set gives
                ' 80+50+195+120+80+80 = 605.
                If ResW < 1024 Then
                    .Columns(0).Width = 80
                    .Columns(1).Width = 40
                    .Columns(2).Width = 70
                    .Columns(3).Width = 60
                    .Columns(4).Width = 50
                    .Columns(5).Width = 50
                Else
                    .Columns(0).Width = 80
                    .Columns(1).Width = 50
                    .Columns(2).Width = 195
                    .Columns(3).Width = 120
                    .Columns(4).Width = 80
                    .Columns(5).Width = 80
                End If

                ' Both the cost and billable columns hide together when gNA_Couts is 1.
                If gNA_Couts = 1 Then
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                Else
                    .Columns(4).Visible = True
                    .Columns(5).Visible = True
                End If

                ' Cache la colonne de numéro de séquence primaire dans la DB 
                .Columns(7).Name = "NoSeq"
                .Columns("ColNoFacture").Visible = False
                .Columns("NoSeq").Visible = False
            End If

            ' ---------- Terminé le rafraîchissement de la présentation
            .RefreshEdit()

            ' ''' ---------------------------------------------------------------------------------

            ''' ------- Dans le cas ou il y avait plusieurs lignes sélectionnées
            ''' -------- on va les resélectionner de nouveau
            ''' ------- ATTENTION cela ne resélectionne pas bien, il resterait un flg
            ''' ------- infact c'est bien mais il a été demandé vers 2010 de le vérifier
            ''' ------- on veut que l'UI soit plus avancé et que l'utilisateur resélectionne
            ''' ------- lui même

            ' ''' ---------------------------------------------------------------------------------
            If bPointeSurEnregModifie = True Then
                .ClearSelection()

                For i = 0 To NB_SelectedRowsEnCoursDEP - 1
                    .Rows(sTablSelectedRowsDEP(0, i)).Selected = True
                Next
            End If

            ' ''' Dans le cas d'une nouvelle ligne, la pointer
            If bPointeSurDernierEnreg = True Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            ' ------- Choix pat-defaut
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
        End With
        ''''' ---------------------------------------------------------------------------------
        ''''' Fin de la procédure
        ''''' ---------------------------------------------------------------------------------

        ' ++ 14-03-02
        ' --------------- Ajout de la couleur pour les dépenses déjà facturées
        RefreshColorDatagridDEP()

    End Sub
    ''' <summary>
    ''' Finds the invoice number by the column name "ColNoFacture" set in RefreshDatagridDEP's
    ''' formatting pass. That column must carry this name when this runs.
    ''' </summary>
    Public Sub RefreshColorDatagridDEP()

        For i As Integer = 0 To DataGridViewDEP.Rows.Count - 1
            ' Both "0" and an empty value (a null converts to "") mean not invoiced. For example,
            ' invoice 57 turns the row light green, while 0 or null leaves it unchanged.
            If DataGridViewDEP.Rows(i).Cells("ColNoFacture").Value.ToString <> "0" And DataGridViewDEP.Rows(i).Cells("ColNoFacture").Value.ToString <> "" Then
                ' Color is only ever added here. Rows are recreated on each rebind, so rows no
                ' longer invoiced start again with the default color.
                DataGridViewDEP.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
            End If
        Next
    End Sub
    Public Sub RefreshDatagridCompil(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False)
    End Sub

End Class
