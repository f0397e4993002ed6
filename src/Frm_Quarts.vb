Imports System.Data
Imports System.Data.OleDb

Public Class Frm_Quarts
    Const NB_ChampsGrid As Integer = 4
    ''' <summary>
    ''' Parallel arrays indexed by grid column: the SQL expression, the header text, a sort field
    ''' and a display type such as "texte", "heure" or "nombre0". The type string drives both the
    ''' default width and the cell format in RefreshGrid.
    ''' </summary>
    Dim sChampsGrid(), sTitreChampsGrid(), sChampsTriGrid(), sTypeChampsGrid() As String
    Dim LargeurColGrid() As Double

    ''' <summary>
    ''' No detail-sheet fields are defined here, so the ReDim in Form1_Load makes these arrays empty
    ''' and the field loops in FillLblAff_Feuille and RefreshFeuille run zero times.
    ''' </summary>
    Public Const NB_ChampsFeuille As Integer = 0
    Public sChampsFeuille(), sTitreChampsFeuille(), sTypeChampsFeuille() As String

    ''' <summary>
    ''' The single search box Txt_Rech0 filters on the shift name. sMemChampsRecherche holds the box
    ''' text as it was at KeyDown, so KeyUp can tell whether a keystroke changed it.
    ''' </summary>
    Public Const NB_ChampsRecherche As Integer = 1
    Dim sChampsRecherche(), sTitreChampsRecherche(), sTypeChampsRecherche(), sMemChampsRecherche() As String


    Public Const NB_GroupeOptions As Integer = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' Each row of sListeRadioButtons is read by RefreshFeuille as (field index, stored value,
    ''' display text) for "option" fields. NB_TotalRadioButtonsFeuille bounds that loop.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    ''' <summary>
    ''' The join with EMPLOYES can return several rows per shift, which is why sClauseGroupBy groups
    ''' on every quarts column shown. sTableSeule names the bare table used for DELETE.
    ''' </summary>
    Public sTable As String = "Quarts LEFT JOIN EMPLOYES ON emNoQuart = quNoSeq"
    Public sTableSeule As String = "QUARTS"
    Public sChampsRef As String = "quNoSeq"

    Public sClauseGroupBy As String = " GROUP BY quNoSeq, quNom, quJrCoupure, quHreCoupure"

    ''' <summary>
    ''' sTablSelectedRows is filled by RemplirTabl_sTablSelectedRows. Row 0 holds grid row indexes
    ''' and row 1 holds record keys, and NB_SelectedRowsEnCours is the count of columns in use.
    ''' </summary>
    Dim NB_SelectedRowsEnCours As Integer
    Dim sTablSelectedRows(,) As Integer
    ''' <summary>
    ''' NoSeqEnCours is set by RefreshFeuille to the key of the displayed record, or 0 when nothing
    ''' is selected. ModifierEnreg refuses to open the edit form while it is 0.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer

    Dim FeuilleAjoutModif As Form
    Public sTxt_Rech() As String

    ''' <summary>
    ''' FBReader is reused by every RefreshFeuille call through LectureFBReader, and FbComm is kept
    ''' alongside it at form level.
    ''' </summary>
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every array is sized from its constant. A constant of 0 gives ReDim x(-1), which is a
        ' zero-length array rather than an error.
        ReDim sChampsGrid(NB_ChampsGrid - 1), sTitreChampsGrid(NB_ChampsGrid - 1), sChampsTriGrid(NB_ChampsGrid - 1), sTypeChampsGrid(NB_ChampsGrid - 1)
        ReDim LargeurColGrid(NB_ChampsGrid - 1)
        ReDim sChampsFeuille(NB_ChampsFeuille - 1), sTitreChampsFeuille(NB_ChampsFeuille - 1), sTypeChampsFeuille(NB_ChampsFeuille - 1)
        ReDim sChampsRecherche(NB_ChampsRecherche - 1), sTitreChampsRecherche(NB_ChampsRecherche - 1), sTypeChampsRecherche(NB_ChampsRecherche - 1), sMemChampsRecherche(NB_ChampsRecherche - 1)
        ReDim sTxt_Rech(NB_ChampsRecherche - 1)

        Me.Text = ml_string(244, "Gestion des quarts de travail")
        'Définitions des champs de la grille
        sChampsGrid(0) = "quNom"
        ' The day number stored in quJrCoupure is turned into a day name by SQL, with 1 giving
        ' Dimanche, 2 giving Lundi, and so on up to 7 giving Samedi. The CASE text is built from
        ' two ml_string calls joined together, and the result is aliased JourCoupure.
        sChampsGrid(1) = ml_string(729, "(CASE quJrCoupure WHEN 2 THEN 'Lundi' WHEN 3 THEN 'Mardi' WHEN 4 THEN 'Mercredi' WHEN 5 THEN 'Jeudi' WHEN 6 THEN ") & _
                ml_string(730, "'Vendredi' WHEN 7 THEN 'Samedi' WHEN 1 THEN 'Dimanche' end) AS JourCoupure")
        sChampsGrid(2) = "quHreCoupure"
        ' A correlated subquery counts the employees assigned to each shift, so the grid shows 0
        ' for a shift with none.
        sChampsGrid(3) = "(SELECT COUNT(emNoSeq) FROM Employes WHERE emNoQuart = quNoSeq) AS TotEmpl"
        sTitreChampsGrid(0) = ml_string(112, "Nom")
        sTitreChampsGrid(1) = ml_string(731, "Jour début")
        sTitreChampsGrid(2) = ml_string(732, "Heure début")
        sTitreChampsGrid(3) = ml_string(170, "Nbre d'employés")
        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "texte"
        sTypeChampsGrid(2) = "heure"
        sTypeChampsGrid(3) = "nombre0"

        ' Widths are first derived from the display type, for example "texte" gives 100 and
        ' "nombre0" matches "nombre*" and gives 80. The fixed widths just below then override all
        ' four.
        For i = 0 To NB_ChampsGrid - 1
            If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 100
            If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
            If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
            If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
        Next i
        LargeurColGrid(0) = 220
        LargeurColGrid(1) = 80
        LargeurColGrid(2) = 80
        LargeurColGrid(3) = 80
        'Définitions des champs de la(les) barre(s) de recherche (Utiliser la majuscule Mot Clé dans la deuxième moitié de chaque mot du nom d'un champs)
        sChampsRecherche(0) = "quNom"
        ' Each search field is wrapped for case-insensitive matching, so "quNom" becomes
        ' "UPPER(quNom)".
        For i = 0 To NB_ChampsRecherche - 1
            sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
        Next i
        sTitreChampsRecherche(0) = ml_string(249, "Nom du quart :")
        sTypeChampsRecherche(0) = "texte"

        ' This keeps the default instance of the add/edit form, which AjouterEnreg and
        ' ModifierEnreg show modally.
        FeuilleAjoutModif = Frm_QuartsAjoutModif
        
        FillLabelsFeuille()
        ' The first load passes bMiseEnFormeVisuelle, so headers, formats and widths are applied
        ' and column 4 is hidden. It also selects the first row, which lets RefreshFeuille show a
        ' record at once.
        RefreshGrid(True, False, False, True)

        ' A value of 2 disables the three edit buttons and 3 enables them. Any other value leaves
        ' the buttons as the designer set them.
        If gNA_Quarts = 2 Then
            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False
        ElseIf gNA_Quarts = 3 Then
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True
        End If
    End Sub

    'On sauvegarde le contenu des champs de recherche pour détecter s'il y aurait un changement
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only controls named Txt_Rech followed by an index inside GroupBox1 are snapshotted. The
        ' index picks the slot in sMemChampsRecherche.
        For Each ctl As Control In Me.Controls
            If ctl.Name = "GroupBox1" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If ctl2.Name = "Txt_Rech" & i.ToString Then
                                sMemChampsRecherche(i) = ctl2.Text
                                Exit For
                            End If
                        Next i
                    End If
                Next ctl2
            End If
        Next ctl
    End Sub

    'Si le contenu d'un champ de recherche a changé on raffraichit la grille...
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Dim bKeepLooking As Boolean
        For Each ctl As Control In Me.Controls
            If ctl.Name = "GroupBox1" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            ' The grid is refreshed only for the focused search box whose text
                            ' differs from its KeyDown snapshot. Keys such as arrows or Shift that
                            ' leave the text unchanged therefore cause no requery.
                            If ctl2.Name = "Txt_Rech" & i.ToString And ctl2.Focused And sMemChampsRecherche(i) <> ctl2.Text Then
                                RefreshGrid()
                                bKeepLooking = True
                                Exit For
                            End If
                        Next i
                    End If
                    ' bKeepLooking stops scanning the remaining boxes once a refresh has run, so
                    ' one keystroke refreshes the grid at most once per group box.
                    If bKeepLooking Then Exit For
                Next ctl2
            End If
        Next ctl
        bKeepLooking = False
    End Sub

    Sub FillLabelsFeuille()
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    Function RetQueryGrid() As String
        ' The SELECT part comes from the grid fields, the joined table and the key field, and
        ' RetClauseWHERE appends the filter and grouping.
        Dim QueryGrid As String = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        QueryGrid += RetClauseWHERE()
        Return QueryGrid
    End Function


    Function RetClauseWHERE()
        ' RetTexteRech is called before sTxt_Rech is passed on, and the count 1 matches
        ' NB_ChampsRecherche.
        RetTexteRech(Me, True, GroupBox1)
        Dim QueryClauseWhere As Object = RetClauseWHERESelonRech(sTxt_Rech, 1, sChampsRecherche, sClauseGroupBy)
        Return QueryClauseWhere
    End Function

    Sub FillLblAff_Rech()
        For Each ctl2 As Control In Me.Controls
            If ctl2.Name = "GroupBox1" Then
                For Each ctl As Control In ctl2.Controls
                    If ctl.Name Like "LblAff_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            ' Labels are matched by exact name, so LblAff_Rech0 receives
                            ' sTitreChampsRecherche(0).
                            If ctl.Name Like "LblAff_Rech" & i.ToString Then
                                ctl.Text = sTitreChampsRecherche(i)
                            End If
                        Next i
                    End If
                Next ctl
            End If
        Next ctl2
    End Sub

    Sub FillLblAff_Feuille()
        For Each ctl As Control In Me.Controls
            If ctl.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsFeuille - 1
                    If ctl.Name Like "LblAff_Feuille" & i.ToString Then
                        ctl.Text = sTitreChampsFeuille(i)
                    End If
                Next i
            End If
        Next ctl
    End Sub

    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
        Optional ByVal bPointeSurEnregModifie As Boolean = False, _
        Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
        Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
        Optional ByVal NoRowAPointer As Integer = 0, _
        Optional ByVal NoSeqAPointer As Integer = 0)
        ' The sort column and direction are captured before DataSource is replaced, with "1" for
        ' ascending, "2" for descending and an empty string for unsorted.
        Dim sTypeTri As String = ""
        Dim SortedColumn As DataGridViewColumn = DataGridView1.SortedColumn
        Dim sSortOrder As SortOrder = DataGridView1.SortOrder
        If sSortOrder = SortOrder.Ascending Then
            sTypeTri = "1"
        ElseIf sSortOrder = SortOrder.Descending Then
            sTypeTri = "2"
        End If
        Dim lNoSeqAPointer As Long = NoSeqEnCours

        Dim Table As New Data.DataTable
        FillDataGrid(Table, RetQueryGrid)

        With DataGridView1
            .DataSource = Table
            'trier la grille sur la colonne si c'était trié avant le raffraichissement
            If SortedColumn IsNot Nothing Then
                ' A new DataSource can produce new column objects, so the old sorted column is
                ' looked up again by name among the current columns before sorting.
                For i As Integer = 0 To .ColumnCount - 1
                    If .Columns.Item(i).Name = SortedColumn.Name Then
                        SortedColumn = .Columns.Item(i)
                        Exit For
                    End If
                Next i
                If sTypeTri = "1" Then
                    .Sort(SortedColumn, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sTypeTri = "2" Then
                    .Sort(SortedColumn, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If


            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(4).Visible Then
                'définitions des titres de colonnes et format
                For i = 0 To NB_ChampsGrid - 1
                    ' An "argent" or "nombre" type takes its decimal count from character 7 of the
                    ' type string. For example, "nombre0" gives the format "n0", and "argent2"
                    ' would give "c2".
                    .Columns(i).HeaderText = sTitreChampsGrid(i)
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        If sTypeChampsGrid(i) Like "argent*" Then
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
                Next i
                ' Column 4 is the extra column after the four defined fields. Its cell value is
                ' used everywhere as the record key, and it is hidden here, which also marks the
                ' formatting as done until it shows again.
                . _
                Columns(4).Visible = False
            End If

            .RefreshEdit()

            'Gérer l'affichage des pointeurs de la grille
            If bPointeSurEnregModifie Then
                .ClearSelection()
                ' Rows are reselected by their stored row index, not by key, so this assumes the
                ' refreshed grid keeps the same row order.
                For i = 0 To NB_SelectedRowsEnCours - 1
                    . _
                    Rows(sTablSelectedRows(0, i)).Selected = True
                Next i
            End If
            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If
            If bPointeSurPremierEnreg And . _
                Rows.Count > 0 Then
                .ClearSelection()
                . _
                Rows(0).Selected = True
            End If
            ' A requested row past the end is clamped to the last row, for example NoRowAPointer 7
            ' with 5 rows selects row 4. A value of 0 means no request, so row 0 cannot be
            ' targeted this way.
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
                    ' The key in hidden column 4 is compared, and each matching row is selected.
                    If .Rows(i).Cells(4).Value = NoSeqAPointer Then
                        .Rows(i).Selected = True
                    End If
                Next i
            End If

            'On positionne la vue de la grille de façon à ce que la première ligne en haut de la grille soit la ligne sélectionnée
            Try
                ' Scrolling fails when nothing is selected, for example on an empty grid, and that
                ' case is ignored.
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try
        End With

        ' The detail area and record counter are always rebuilt from whatever selection the grid
        ' ends with.
        RefreshFeuille()
    End Sub

    Public Sub RefreshFeuille()
        Dim index As Integer

        Dim Lbl_FeuilleList As New List(Of Label)
        Dim Lbl As Label
        Dim PictureBox1List As New List(Of PictureBox)
        Dim Pic As PictureBox

        For Each ctl As Control In Me.Controls
            ' Only direct children of the form are collected, so labels or pictures inside
            ' containers are not found.
            If TypeOf ctl Is Label And ctl.Name Like "Lbl_Feuille*" Then
                Lbl_FeuilleList.Add(DirectCast(ctl, Label))

            ElseIf TypeOf ctl Is PictureBox And ctl.Name Like "PictureBox*" Then
                PictureBox1List.Add(DirectCast(ctl, PictureBox))

            End If
        Next ctl
        Dim NbTotalEnreg, index2 As Integer
        If DataGridView1.SelectedRows.Count > 0 Then

            ' The selected row's hidden key is used to fetch one record, and Read moves the reader
            ' onto it.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows.Item(0).Cells(4).Value, NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), Nothing)

            FBReader.Read()

            For i = 0 To NB_ChampsFeuille - 1
                If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Or sTypeChampsFeuille(i) = "texte" Or sTypeChampsFeuille(i) = "date" Or sTypeChampsFeuille(i) = "heure" _
                Or sTypeChampsFeuille(i) Like "option*" Or sTypeChampsFeuille(i) = "heure:ss" Or sTypeChampsFeuille(i) = "date/heure" Or sTypeChampsFeuille(i) = "date/heure:ss" _
                Or sTypeChampsFeuille(i) = "chemin_image" Or sTypeChampsFeuille(i) = "bool" Then
                    For Each Lbl In Lbl_FeuilleList
                        ' The field index is taken from the label name after the 11-character
                        ' prefix, so Lbl_Feuille3 yields "3". PictureBox names are read the same
                        ' way from character 11.
                        If Mid(Lbl.Name, 12, 2) = i.ToString Then
                            Select Case sTypeChampsFeuille(i)
                                Case "texte"
                                    Lbl.Text = FBReader.GetValue(i).ToString
                                Case "date"
                                    Lbl.Text = Format(FBReader.GetDateTime(i), "d")
                                Case "heure"
                                    Lbl.Text = Format(FBReader.GetDateTime(i), "t")
                                Case "heure:ss"
                                    Lbl.Text = Format(FBReader.GetDateTime(i), "T")
                                Case "chemin_image"
                                    Lbl.Text = FBReader.GetValue(i).ToString
                                Case "bool"
                                    ' A "bool" field shows or hides the label instead of setting
                                    ' its text, with "1" showing it and "0" hiding it.
                                    If FBReader.GetValue(i) = "1" Then Lbl.Visible = True Else If FBReader.GetValue(i) = "0" Then Lbl.Visible = False
                            End Select
                            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                                If sTypeChampsFeuille(i) Like "argent*" Then
                                    Lbl.Text = Format(FBReader.GetValue(i), "c" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                If sTypeChampsFeuille(i) Like "nombre*" Then
                                    Lbl.Text = Format(FBReader.GetValue(i), "n" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(i) Like "option*" Then
                                For index2 = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' For an "option" field, the stored value is replaced by the
                                    ' display text of the matching radio-button entry for the same
                                    ' field index.
                                    If sListeRadioButtons(index2, 0) = i And sListeRadioButtons(index2, 1) = FBReader.GetValue(i) Then
                                        Lbl.Text = sListeRadioButtons(index2, 2)
                                    End If
                                Next index2
                            End If

                            Exit For
                        End If
                    Next Lbl

                End If

                If sTypeChampsFeuille(i) = "image" Then
                    For Each Pic In PictureBox1List
                        If Mid(Pic.Name, 11, 2) = i.ToString Then
                            Try
                                Pic.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                Pic.Image = Nothing
                            End Try
                        End If
                    Next Pic
                End If
            Next i

            ' The first column of the fetched record becomes the current key, which ModifierEnreg
            ' later hands to the edit form.
            NoSeqEnCours = FBReader.GetValue(0)

            ' The counter is 1-based, so a selected row index of 2 in a 10-row grid reads "Enreg.
            ' 3 de 10".
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
        Else
            ' With no selection, the detail labels are blanked and the key is reset to 0, which
            ' blocks editing.
            For index = 0 To NB_ChampsFeuille - 1
                For Each ctl As Control In Me.Controls
                    If ctl.Name = "Lbl_Feuille" & index.ToString Then
                        ctl.Text = ""
                        Exit For
                    End If
                Next ctl
            Next index
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If
    End Sub

    Public Sub RemplirTabl_sTablSelectedRows()
        NB_SelectedRowsEnCours = 0
        ' Two passes are made: the first counts the selected rows so the array can be sized, and
        ' the second stores each row's index and key.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected Then NB_SelectedRowsEnCours += 1
        Next i
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        Dim NumLigne As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected Then
                sTablSelectedRows(0, NumLigne) = i
                sTablSelectedRows(1, NumLigne) = DataGridView1.Rows(i).Cells(4).Value
                NumLigne += 1
            End If
        Next i
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A negative column index is the row-header cell and is ignored. Otherwise the clicked
        ' column picks the field expression handed to the edit form through gChampsAModifier.
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        ' Mouse clicks and key presses in the grid can change the selection, so the detail area is
        ' re-read after each.
        RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille()
    End Sub

    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    Public Sub AjouterEnreg()
        ' A key of 0 with action 2 tells the shared edit form to create a record, while
        ' ModifierEnreg passes the current key with action 1.
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()
    End Sub

    Public Sub ModifierEnreg()
        ' Checking the button state makes a double-click obey the same permission as the Modifier
        ' button.
        If Not btnModifier.Enabled Then Exit Sub
        ' The selection is saved first so a later RefreshGrid(bPointeSurEnregModifie) can reselect
        ' the same rows.
        RemplirTabl_sTablSelectedRows()
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        If gNoSeqEnCours > 0 Then FeuilleAjoutModif.ShowDialog()
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = ml_string(244, "Gestion des quarts de travail")
        Me.btnAjouter.Text = ml_string(25, "Ajouter")
        Me.btnModifier.Text = ml_string(27, "Modifier")
        Me.btnSupprimer.Text = ml_string(26, "Supprimer")
        Me.GroupBox1.Text = ml_string(29, "Recherche")
        Me.Lbl_RecCnt.Text = ml_string(28, "Label1")
        Me.LblAff_Rech0.Text = ml_string(28, "Label1")
        ' Label titles and record details are rebuilt only while the form is shown, because they
        ' depend on the grid's current data.
        If Visible Then
            FillLabelsFeuille()
            RefreshFeuille()
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The form subscribes to a shared language event here and unsubscribes when disposed, so a
        ' closed form is not updated after a language change.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_Quarts_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        RemplirTabl_sTablSelectedRows()

        ' Confirmation is asked only when rows are selected. With none, the loop below runs zero
        ' times.
        If NB_SelectedRowsEnCours > 0 Then
            Select Case MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        For i As Integer = 0 To NB_SelectedRowsEnCours - 1
            ' Each selected key is first checked for employees still assigned to that shift, and
            ' only keys that pass the check are deleted.
            If VerifSiEnregPeutEtreSupprime("SELECT COUNT(emNoSeq) FROM Employes WHERE emNoQuart = " & sTablSelectedRows(1, i).ToString, _
            sTablSelectedRows(1, i), "Quarts", "quNom", "quNoSeq", ml_string(633, "employé")) Then
                ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i).ToString)
            End If
        Next i
        ' The old selected row index is passed so RefreshGrid reselects the same position, clamped
        ' to the last row if the grid shrank. With one row or none, a plain refresh is done.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid()
        End If
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub
End Class
