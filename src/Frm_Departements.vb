' Shows the departments in a grid, each with a count of its employees, and filters it by
' description as the user types. The grid is filled from SQL that shared helpers build out of the
' arrays set in Form1_Load. The selected row's key is stored in NoSeqEnCours and handed, with an
' action code, to a modal add/edit form. Delete first checks each selected department for
' employees. Access level gNA_Departements decides whether the add, edit and delete buttons work.
Imports System.Data.OleDb


Public Class Frm_Departements
    'Dimensionne clauses SELECT *************************************************************
    Private Const NB_ChampsGrid As Integer = 2
    ''' <summary>
    ''' Parallel arrays indexed by grid column: field expression, header, sort field, type tag and
    ''' width, all sized to NB_ChampsGrid in Form1_Load.
    ''' </summary>
    Dim sChampsGrid() As String
    Dim sTitreChampsGrid() As String
    Dim sChampsTriGrid() As String
    Dim LargeurColGrid() As Double
    Dim sTypeChampsGrid() As String
    '****************************************************************************************

    'Dimensionne champs de la feuille
    Public Const NB_ChampsFeuille As Integer = 0
    ''' <summary>
    ''' Per-field arrays for the detail labels; with NB_ChampsFeuille at 0, the ReDim to -1 in
    ''' Form1_Load leaves them empty, so the field loops in RefreshFeuille never run.
    ''' </summary>
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String
    '****************************************************************************************

    'Dimensionne champs de recherche
    Public Const NB_ChampsRecherche As Integer = 1
    ''' <summary>
    ''' Per-field search arrays; sMemChampsRecherche keeps each Txt_Rech box's text from KeyDown so
    ''' KeyUp can tell whether it changed.
    ''' </summary>
    Dim sChampsRecherche() As String
    Dim sTitreChampsRecherche() As String
    Dim sTypeChampsRecherche() As String
    Dim sMemChampsRecherche() As String
    '****************************************************************************************

    'Dimensionne le nombre de groupe d'options (Radiobuttons) sur la feuille
    Public Const NB_GroupeOptions As Integer = 0
    ''' <summary>
    ''' Never set in this class, so it stays 0 and the option lookup loop in RefreshFeuille does not
    ''' run.
    ''' </summary>
    Dim NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object '1re colonne = Numero du Champ/2e colonne = Valeur numérique/
    '3e colonne = Option de RadioButton

    Public sListeGroupeOptions(,) As String
    ''' <summary>
    ''' The LEFT JOIN keeps departments that have no employees, and sClauseGroupBy folds the joined
    ''' employee rows back into one row per department.
    ''' </summary>
    Public sTable As String = "Departements LEFT JOIN EMPLOYES ON emNoDepartement = deNoSeq"
    ''' <summary>
    ''' Deletes use this single table because the joined sTable cannot be a DELETE target.
    ''' </summary>
    Public sTableSeule As String = "Departements"
    Public sChampsRef As String = "deNoSeq"
    Public sClauseGroupBy As String = " GROUP BY deNoSeq, deDescription"

    ''' <summary>
    ''' Filled by RemplirTabl_sTablSelectedRows: row 0 of sTablSelectedRows holds grid row indices
    ''' and row 1 holds the matching keys from cell 2.
    ''' </summary>
    Dim NB_SelectedRowsEnCours As Integer
    Dim sTablSelectedRows(,) As Integer
    ''' <summary>
    ''' Key of the record shown in the detail area; RefreshFeuille sets it, or sets 0 when no row is
    ''' selected.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer
    Dim FeuilleAjoutModif As Form

    ''' <summary>
    ''' Search texts, one per search field, passed to RetClauseWHERESelonRech when the WHERE clause
    ''' is built.
    ''' </summary>
    Public sTxt_Rech() As String

    ''' <summary>
    ''' Arrays must be sized and filled here, before FillLabelsFeuille and RefreshGrid, because both
    ''' read them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        Me.Text = ml_string(169, "Départements")
        '*** Initialise la requête SQL pour remplir le Grid *******************************************
        'Ne renommer que celui-ci
        sChampsGrid(0) = "deDescription"
        ' A correlated subquery counts each department's employees as TotEmpl, so the type tag
        ' "nombre0" formats it with no decimals.
        sChampsGrid(1) = "(SELECT COUNT(emNoSeq) FROM Employes WHERE emNoDepartement = deNoSeq) AS TotEmpl"
        sTitreChampsGrid(0) = ml_string(43, "Description")
        sTitreChampsGrid(1) = ml_string(170, "Nbre d'employés")

        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "nombre0"
        'Donne aux colonnes du grid une largeur selon leur type
        Dim y As Integer
        ' Sets a default width from the type tag; for example "nombre0" matches "nombre*" and gets
        ' 80.
        For y = 0 To NB_ChampsGrid - 1
            If sTypeChampsGrid(y) = "texte" Then LargeurColGrid(y) = 100
            If sTypeChampsGrid(y) = "date" Then LargeurColGrid(y) = 80
            If sTypeChampsGrid(y) = "heure" Then LargeurColGrid(y) = 45
            If sTypeChampsGrid(y) = "heure:ss" Then LargeurColGrid(y) = 60
            If sTypeChampsGrid(y) Like "argent*" Then LargeurColGrid(y) = 80
            If sTypeChampsGrid(y) Like "nombre*" Then LargeurColGrid(y) = 80
            If sTypeChampsGrid(y) = "chemin_image" Then LargeurColGrid(y) = 200
        Next

        '**************************Si désire modifier largeur pour chaque colonne
        LargeurColGrid(0) = 207
        ' These fixed widths replace the defaults from the loop, so column 0 ends up 207 wide and
        ' column 1 ends up 69.
        LargeurColGrid(1) = 69
        '***********************************************************************************************

        '*** Initialise la requête SQL pour remplir Cb_Recherche *************************************
        'Ne renommer que celui-ci

        sChampsRecherche(0) = "deDescription"

        ' Each search field is wrapped, so "deDescription" becomes "UPPER(deDescription)" in the
        ' WHERE clause.
        For y = 0 To NB_ChampsRecherche - 1
            sChampsRecherche(y) = "UPPER(" & sChampsRecherche(y) & ")"
        Next
        sTitreChampsRecherche(0) = ml_string(181, "Description :")
        sTypeChampsRecherche(0) = "texte"

        '**************************************************************************************************

        FeuilleAjoutModif = Frm_DepartementsAjoutModif

        FillLabelsFeuille()

        ' The last True selects the first row, so the detail area and NoSeqEnCours show a record
        ' from the start.
        RefreshGrid(True, False, False, True, 0, 0)

        ' Level 2 turns off add, edit and delete, and level 3 turns them on; any other value
        ' leaves the buttons as the designer set them.
        If gNA_Departements = 2 Then
            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnModifier.Enabled = False
        ElseIf gNA_Departements = 3 Then
            btnAjouter.Enabled = True
            btnSupprimer.Enabled = True
            btnModifier.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Saves each search box's text before the key takes effect, so KeyUp can compare the before
    ''' and after text.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim myctrl As Control
        Dim myctrl2 As Control
        Dim y As Integer

        For Each myctrl In Me.Controls
            If myctrl.Name = "GroupBox1" Then
                For Each myctrl2 In myctrl.Controls
                    If myctrl2.Name Like "Txt_Rech*" Then
                        For y = 0 To NB_ChampsRecherche - 1
                            ' The box name suffix is matched to a search index, for example
                            ' Txt_Rech0 to index 0.
                            If myctrl2.Name = ("Txt_Rech" & y.ToString) Then
                                sMemChampsRecherche(y) = myctrl2.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the grid only when the focused search box's text differs from its KeyDown copy, so
    ''' arrow or shift keys do not run the query again.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim bCmpTxt As Boolean
        Dim y As Integer

        For Each myctrl As Control In Me.Controls
            If myctrl.Name = "GroupBox1" Then
                For Each myctrl2 As Control In myctrl.Controls
                    If myctrl2.Name Like "Txt_Rech*" Then
                        For y = 0 To NB_ChampsRecherche - 1
                            If myctrl2.Name = ("Txt_Rech" & y.ToString) And myctrl2.Focused And (sMemChampsRecherche(y) <> myctrl2.Text) Then
                                RefreshGrid()
                                bCmpTxt = True
                                Exit For
                            End If
                        Next
                    End If
                    ' Stops scanning the other boxes after one refresh.
                    If bCmpTxt Then Exit For
                Next

            End If
        Next

        bCmpTxt = False

    End Sub

    Public Sub FillLabelsFeuille()
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    ''' <summary>
    ''' The SELECT part comes from the grid fields, the joined table and the key field; the search
    ''' WHERE and GROUP BY text is then appended.
    ''' </summary>
    Public Function RetQueryGrid() As String
        Dim sTxtReq As String

        sTxtReq = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        sTxtReq = sTxtReq + RetClauseWHERE()

        Return sTxtReq

    End Function
    Public Function RetClauseWHERE()

        ' RetTexteRech is given this form and GroupBox1 before sTxt_Rech, the search fields and
        ' the GROUP BY clause are used to build the clause.
        RetTexteRech(Me, True, GroupBox1)

        Return RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)

    End Function
    Public Sub FillLblAff_Rech()
        Dim ctrl As Control
        Dim myctrl As Control

        For Each myctrl In Me.Controls
            If myctrl.Name = "GroupBox1" Then
                For Each ctrl In myctrl.Controls
                    If ctrl.Name Like "LblAff_Rech*" Then
                        Dim y As Integer
                        For y = 0 To NB_ChampsRecherche - 1
                            ' Label suffix picks the title, for example LblAff_Rech0 gets
                            ' sTitreChampsRecherche(0).
                            If ctrl.Name Like "LblAff_Rech" & y.ToString Then
                                ctrl.Text = sTitreChampsRecherche(y)
                            End If
                        Next y
                    End If
                Next
            End If
        Next
    End Sub
    Public Sub FillLblAff_Feuille()
        Dim myctrl As Control
        Dim y As Integer

        For Each myctrl In Me.Controls
            If myctrl.Name Like "LblAff_Feuille*" Then
                For y = 0 To NB_ChampsFeuille - 1 'Remplit les labels qui contrôlent les champs
                    If myctrl.Name Like "LblAff_Feuille" & y.ToString Then
                        myctrl.Text = sTitreChampsFeuille(y)
                    End If
                Next
            End If

        Next
    End Sub
    ''' <summary>
    ''' Refills the grid while keeping the user's sort, then picks the row to select: the rows saved
    ''' before an edit, the last row, the first row, a row index, or a key. It then calls
    ''' RefreshFeuille to match the detail area to the selection.
    ''' </summary>
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)

        Dim sOrderGrid As String = ""
        ' Sort column and direction are read before the DataSource is replaced, because new data
        ' drops the grid's sort.
        Dim sNoColGrid As DataGridViewColumn = DataGridView1.SortedColumn
        Dim sSortOrder As SortOrder = DataGridView1.SortOrder

        If sSortOrder = SortOrder.Ascending Then sOrderGrid = "1"
        If sSortOrder = SortOrder.Descending Then sOrderGrid = "2"

        Dim NoSeqRowAModifier As Long = NoSeqEnCours

        Dim FBTable As New DataTable
        FillDataGrid(FBTable, RetQueryGrid)
        With DataGridView1
            .DataSource = FBTable

            If Not (sNoColGrid Is Nothing) Then
                Dim x As Integer
                For x = 0 To .ColumnCount - 1
                    ' The old column object belongs to the previous data, so the column with the
                    ' same name is found again in the new columns.
                    If .Columns(x).Name = sNoColGrid.Name Then
                        sNoColGrid = .Columns(x)
                        Exit For
                    End If
                Next
                If sOrderGrid = "1" Then
                    .Sort(sNoColGrid, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sOrderGrid = "2" Then
                    .Sort(sNoColGrid, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle = True Or .Columns(2).Visible Then
                ' Formats only the two visible columns; for example "nombre0" gives format "n"
                ' plus Mid(...,7,1) = "n0", right aligned, width 69. Column 2 holds the key and is
                ' hidden after this.
                Dim y As Integer
                For y = 0 To 1
                    .Columns(y).HeaderText = sTitreChampsGrid(y)
                    'Pour le nombre de décimale des ARGENTS, le zéro pour 0 décimale, la virgule pour 2 décimales
                    If sTypeChampsGrid(y) Like "argent*" Or sTypeChampsGrid(y) Like "nombre*" Then
                        If sTypeChampsGrid(y) Like "argent*" Then
                            .Columns(y).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(y), 7, 1)
                            .Columns(y).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(y) Like "nombre*" Then
                            .Columns(y).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(y), 7, 1)
                            .Columns(y).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If


                    Select Case sTypeChampsGrid(y)
                        Case "date"
                            .Columns(y).DefaultCellStyle.Format = "d"
                            .Columns(y).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure"
                            .Columns(y).DefaultCellStyle.Format = "t"
                            .Columns(y).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure:ss"
                            .Columns(y).DefaultCellStyle.Format = "T"
                            .Columns(y).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select

                    .Columns(y).Width = LargeurColGrid(y)
                Next y

                .Columns(2).Visible = False
            End If

            .RefreshEdit()

            ' Reselects the grid row indices saved by RemplirTabl_sTablSelectedRows before the
            ' edit form opened; these are positions, not keys, so they refer to the old row order.
            If bPointeSurEnregModifie = True Then
                .ClearSelection()
                Dim y As Integer
                For y = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, y)).Selected = True
                Next
            End If

            If bPointeSurDernierEnreg = True Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

            ' Index 0 never enters this branch. A too-large index falls back to the last row; for
            ' example 5 with 4 rows selects row 3.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= (.RowCount - 1) Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            ' Selects every row whose hidden key cell equals NoSeqAPointer.
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                Dim NoSeqAPointer_i As Integer
                For NoSeqAPointer_i = 0 To .Rows.Count - 1
                    If .Rows(NoSeqAPointer_i).Cells(2).Value = NoSeqAPointer Then
                        .Rows(NoSeqAPointer_i).Selected = True
                    End If
                Next

            End If

            ' With no selected row, SelectedRows(0) throws and the catch leaves the scroll
            ' position as it is.
            Try
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try

        End With

        RefreshFeuille()
    End Sub
    ''' <summary>
    ''' Puts the selected row's record into the Lbl_Feuille labels and PictureBox controls and
    ''' updates NoSeqEnCours and the record counter; with no selection it shows N/A and sets the key
    ''' to 0.
    ''' </summary>
    Public Sub RefreshFeuille()
        Dim y As Integer
        Dim Lbl_Feuille As New List(Of Label)
        Dim myctrl As Control
        Dim lblCharger As Label
        Dim PictureBox1 As Control
        Dim lstPictureBox As New List(Of PictureBox)
        Dim picLoader As PictureBox

        For Each myctrl In Me.Controls
            If TypeOf myctrl Is Label And myctrl.Name Like "Lbl_Feuille*" Then
                Lbl_Feuille.Add(DirectCast(myctrl, Label))
            ElseIf TypeOf myctrl Is PictureBox And myctrl.Name Like "PictureBox*" Then
                lstPictureBox.Add(DirectCast(myctrl, PictureBox))
            End If
        Next

        Dim z As Integer = 0

        Dim w As Integer = 0
        If DataGridView1.SelectedRows.Count > 0 Then
            ' The record is queried again by the hidden key in cell 2 of the first selected row,
            ' and FBReader is then positioned on its first row.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(2).Value, 0, sChampsFeuille, sTable, sChampsRef), Nothing)
            FBReader.Read()

            For y = 0 To NB_ChampsFeuille - 1
                If sTypeChampsFeuille(y) Like "argent*" Or sTypeChampsFeuille(y) Like "nombre*" Or sTypeChampsFeuille(y) = "texte" Or sTypeChampsFeuille(y) = "date" Or sTypeChampsFeuille(y) = "heure" Or sTypeChampsFeuille(y) Like "option*" Or sTypeChampsFeuille(y) = "heure:ss" Or sTypeChampsFeuille(y) = "date/heure" Or sTypeChampsFeuille(y) = "date/heure:ss" Or sTypeChampsFeuille(y) = "chemin_image" Or sTypeChampsFeuille(y) = "bool" Then
                    For Each lblCharger In Lbl_Feuille
                        ' Characters 12-13 follow the 11-character prefix "Lbl_Feuille", so
                        ' Lbl_Feuille3 gives "3" and matches field 3.
                        If Mid(lblCharger.Name, 12, 2) = y.ToString Then
                            Select Case sTypeChampsFeuille(y)
                                Case "texte"
                                    lblCharger.Text = FBReader.GetValue(y).ToString
                                Case "date"
                                    lblCharger.Text = Format(FBReader.GetDateTime(y), "d")
                                Case "heure"
                                    lblCharger.Text = Format(FBReader.GetDateTime(y), "t")
                                Case "heure:ss"
                                    lblCharger.Text = Format(FBReader.GetDateTime(y), "T")
                                Case "chemin_image"
                                    lblCharger.Text = FBReader.GetValue(y).ToString
                                Case "bool"
                                    ' For "bool", the label's visibility shows the value; values
                                    ' other than "1" or "0" leave it unchanged.
                                    If FBReader.GetValue(y) = "1" Then
                                        lblCharger.Visible = True
                                    ElseIf FBReader.GetValue(y) = "0" Then
                                        lblCharger.Visible = False
                                    End If
                            End Select

                            'Remplis le nombre de décimale pour les argents ou nombres
                            If sTypeChampsFeuille(y) Like "argent*" Or sTypeChampsFeuille(y) Like "nombre*" Then
                                If sTypeChampsFeuille(y) Like "argent*" Then
                                    lblCharger.Text = Format(FBReader.GetValue(y), "c" & Mid(sTypeChampsFeuille(y), 7, 1))
                                End If
                                If sTypeChampsFeuille(y) Like "nombre*" Then
                                    lblCharger.Text = Format(FBReader.GetValue(y), "n" & Mid(sTypeChampsFeuille(y), 7, 1))
                                End If
                                lblCharger.TextAlign = ContentAlignment.MiddleRight
                            End If

                            If sTypeChampsFeuille(y) Like "option*" Then
                                For w = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' Looks up the option text whose field number and stored value
                                    ' match the value read.
                                    If sListeRadioButtons(w, 0) = y And sListeRadioButtons(w, 1) = FBReader.GetValue(y) Then
                                        lblCharger.Text = sListeRadioButtons(w, 2)
                                    End If
                                Next
                            End If
                            Exit For
                        End If
                    Next lblCharger
                End If

                If sTypeChampsFeuille(y) = "image" Then
                    For Each picLoader In lstPictureBox
                        ' Characters 11-12 follow the 10-character prefix "PictureBox"; a path
                        ' that cannot be loaded clears the image.
                        If Mid(picLoader.Name, 11, 2) = y.ToString Then
                            Try
                                picLoader.Image = Image.FromFile(FBReader.GetString(y))
                            Catch
                                picLoader.Image = Nothing
                            End Try
                        End If
                    Next picLoader
                End If

            Next y

            ' The first value read becomes the current key that ModifierEnreg hands to the edit
            ' form.
            NoSeqEnCours = FBReader.GetValue(0)
            ' Shows position and total, for example "Enreg. 3 de 10" for the third of ten rows.
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
        Else
            For y = 0 To NB_ChampsFeuille - 1
                For Each PictureBox1 In Me.Controls
                    If PictureBox1.Name = ("Lbl_Feuille" & y.ToString) Then
                        PictureBox1.Text = ml_string(182, "N/A")
                        Exit For
                    End If
                Next
            Next
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If

    End Sub

    ''' <summary>
    ''' Counts the selected rows first so the array can be sized exactly, then stores each row's
    ''' index and key. With nothing selected the count stays 0 and later loops over it do nothing.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        NB_SelectedRowsEnCours = 0
        Dim y As Integer

        For y = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(y).Selected Then NB_SelectedRowsEnCours = NB_SelectedRowsEnCours + 1
        Next

        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)

        Dim x As Integer
        x = 0
        For y = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(y).Selected Then
                sTablSelectedRows(0, x) = y
                ' Cell 2 is the hidden key column, the same one used for NoSeqAPointer.
                sTablSelectedRows(1, x) = CInt(DataGridView1.Rows(y).Cells(2).Value)
                x = x + 1
            End If
        Next

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' A negative index is the row header, which has no field.
        If e.ColumnIndex < 0 Then Exit Sub
        ' Records which grid field was double-clicked, for example "deDescription" for column 0,
        ' before the edit form opens.
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Mouse and keyboard changes to the selection both reload the detail area so NoSeqEnCours
    ''' stays in step with the grid.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille()
    End Sub

    Public Sub btnModifier_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ModifierEnreg()

    End Sub
    Public Sub btnAjouter_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        AjouterEnreg()

    End Sub

    ''' <summary>
    ''' Key 0 with action 2 sends the shared add/edit form into add mode; it opens modally, so this
    ''' call returns only after it closes.
    ''' </summary>
    Public Sub AjouterEnreg()

        gNoSeqEnCours = 0
        gActionEnCours = 2

        FeuilleAjoutModif.ShowDialog()

    End Sub

    Public Sub ModifierEnreg()

        ' This check lets a grid double-click follow the same access level as the button.
        If btnModifier.Enabled = False Then Exit Sub

        RemplirTabl_sTablSelectedRows()

        ' Action 1 means edit; with key 0 (no selection) the form is not opened.
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        If gNoSeqEnCours > 0 Then FeuilleAjoutModif.ShowDialog()

    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim x As Integer

        RemplirTabl_sTablSelectedRows()

        If NB_SelectedRowsEnCours > 0 Then
            Dim sRep As String
            sRep = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case sRep
                Case MsgBoxResult.No
                    Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        For x = 0 To NB_SelectedRowsEnCours - 1
            ' Each selected key is deleted from Departements alone, using the keys saved in row 1
            ' of sTablSelectedRows.
            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, x))
        Next

        If DataGridView1.RowCount > 1 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid()
        End If

    End Sub


    ''' <summary>
    ''' These handlers are bound to the designer buttons through Handles.
    ''' </summary>
    Private Sub btnAjouter_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    Private Sub btnModifier_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Asks once for all selected rows; a No or Cancel answer returns before any delete runs, and
    ''' with nothing selected no question is asked.
    ''' </summary>
    Private Sub btnSupprimer_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        Dim x As Integer

        RemplirTabl_sTablSelectedRows()

        If NB_SelectedRowsEnCours > 0 Then
            Dim sRep As String
            sRep = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case sRep
                Case MsgBoxResult.No
                    Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        'Modifier le libelé dernier paramètre avec le message d'erreur désiré
        For x = 0 To NB_SelectedRowsEnCours - 1
            ' Each department is deleted only when VerifSiEnregPeutEtreSupprime returns True; it
            ' gets a query counting that department's employees along with the table, description
            ' field, key field and an "employé" label.
            If VerifSiEnregPeutEtreSupprime("SELECT COUNT(emNoSeq) FROM Employes WHERE emNoDepartement = " & sTablSelectedRows(1, x), sTablSelectedRows(1, x), "Departements", "deDescription", "deNoSeq", ml_string(633, "employé")) = True Then
                ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, x))
            End If

        Next

        ' With rows and a selection left, the selected index is reselected after the refresh;
        ' otherwise RefreshGrid runs with no row target.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid()
        End If


    End Sub

#Region "Multi-language support"
    ''' <summary>
    ''' Resets all translated texts when the language changes, including the record counter, which
    ''' depends on the current selection.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(169, "Départements")
        Me.btnAjouter.Text = ml_string(25, "Ajouter")
        Me.btnModifier.Text = ml_string(27, "Modifier")
        Me.btnSupprimer.Text = ml_string(26, "Supprimer")
        Me.GroupBox1.Text = ml_string(29, "Recherche")
        If DataGridView1.SelectedRows.Count > 0 Then
            Me.Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
        Else
            Me.Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If

        Me.LblAff_Rech0.Text = ml_string(181, "Description :")
    End Sub
#End Region

    ''' <summary>
    ''' FBReader is loaded by LectureFBReader in RefreshFeuille and read there for the selected
    ''' record.
    ''' </summary>
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the handler added in New, using the same method address.
    ''' </summary>
    Private Sub Frm_Departements_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
End Class
