' Lets the user pick one or more employees from a filterable grid and links them to the message
' currently open in Frm_Messagerie. On load, the form fills parallel arrays that describe the grid
' columns and the search fields. It then builds its query from these arrays and the search boxes
' and loads the grid through RefreshGrid, which ends by calling RefreshFeuille to show the
' selected record and the record counter. A search is detected by comparing the text saved in
' KeyDown with the text present in KeyUp, and a change reloads the grid. Validating, by
' double-click or OK, saves the selected rows with RemplirTabl_sTablSelectedRows and inserts each
' missing message–employee pair before refreshing the messaging form and closing.
Imports System.Data.OleDb
Public Class Frm_SelEmployes
    Dim bModifImpliquantRefreshImageMain As Boolean = False

    'Nombre de champs à afficher dans la grille - Pour l'instant une seule valeur ne peut être changée
    Const NB_ChampsGrid As Integer = 5
    ''' <summary>
    ''' Parallel arrays indexed 0 to NB_ChampsGrid - 1, where slot i of each describes grid column i
    ''' (SQL expression, header, type and width), so all of them must be filled in the same order as
    ''' the SELECT.
    ''' </summary>
    Dim sChampsGrid(), sTitreChampsGrid(), sChampsTriGrid(), sTypeChampsGrid() As String
    Dim LargeurColGrid() As Double

    'Nombre de champs à afficher dans la feuille - Pour l'instant, c'est toujours le même nombre que dans le grid - sauf disparation de champs prévue ultérieurement
    Public Const NB_ChampsFeuille As Integer = 0
    ''' <summary>
    ''' With NB_ChampsFeuille at 0 these arrays have no elements, so FillLblAff_Feuille and
    ''' RefreshFeuille loop over no field.
    ''' </summary>
    Public sChampsFeuille(), sTitreChampsFeuille(), sTypeChampsFeuille() As String

    'Nombre de champs sur lesquels des recherches ponctuelles sont possibles
    Public Const NB_ChampsRecherche As Integer = 6
    ''' <summary>
    ''' Slot m of the search arrays goes with the box Txt_Rech{m} and the label LblAff_Rech{m}
    ''' inside GroupBox1, and sMemChampsRecherche(m) holds that box's text as it was at the last key
    ''' down.
    ''' </summary>
    Dim sChampsRecherche(), sTitreChampsRecherche(), sTypeChampsRecherche(), sMemChampsRecherche() As String

    'Nombre de groupe de boutons d'options sur la feuille d'ajout/modification, et tableau des différents groupes
    Public Const NB_GroupeOptions As Integer = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' RefreshFeuille reads each row k as (field index, stored value, text to show) and matches the
    ''' first two against the record just read.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    'Table et champ Reférence utilisés pour cette feuille
    Public sTable As String = "Employes " & _
                              "LEFT JOIN Postes " & _
                              "ON emNoPoste = poNoSeq " & _
                              "LEFT JOIN Departements " & _
                              "ON emNoDepartement = deNoSeq " & _
                              "LEFT JOIN Quarts " & _
                              "ON emNoQuart = quNoSeq"
    ''' <summary>
    ''' sTable above is the FROM clause of every query, and its LEFT JOINs keep employees that have
    ''' no post, department or shift, whose joined columns then come back empty.
    ''' </summary>
    Public sTableSeule As String = "EMPLOYES"
    ''' <summary>
    ''' Key column passed to the query builders, and the values in grid column NB_ChampsGrid (the
    ''' hidden column) are read as this key when a record is reread or selected.
    ''' </summary>
    Public sChampsRef As String = "emNoSeq"
    Public sClauseGroupBy As String = ""

    'Tableau des lignes sélectionnées, pour le re-pointage sur ces lignes après mise à jour
    Dim NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' Slot (0, n) holds the grid row index of the n-th selected row and slot (1, n) holds its key,
    ''' with NB_SelectedRowsEnCours giving n's upper bound plus one.
    ''' </summary>
    Dim sTablSelectedRows(,) As Integer

    'Variables à régler avant tout feuille appelante
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer '1 : Ajout - 2 : Modification
    Dim FeuilleAjoutModif As System.Windows.Forms.Form

    ''' <summary>
    ''' One entry per search field, passed with sChampsRecherche to RetClauseWHERESelonRech to build
    ''' the WHERE clause.
    ''' </summary>
    Public sTxt_Rech() As String
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every array is sized from its constant, and NB_ChampsFeuille - 1 = -1 gives zero-length
        ' arrays rather than an error.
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

        Me.Text = ml_string(811, "Sélection d'employe(s)")

        'En attendant la possibilité de modifier cela depuis la feuille, les tailles des colonnes sont fixées ici
        sChampsGrid(0) = "emNoEmpl"
        ' The || operator joins first and last name, separated by a space, into one column aliased
        ' NomEmpl, and a double-click on this column copies the whole expression into
        ' gChampsAModifier.
        sChampsGrid(1) = "(emPrenom || ' ' || emNom) AS NomEmpl"
        sChampsGrid(2) = "poDescription"
        sChampsGrid(3) = "deDescription"
        sChampsGrid(4) = "quNom"

        sTitreChampsGrid(0) = ml_string(184, "# Empl.")
        sTitreChampsGrid(1) = ml_string(185, "Prénom et nom")
        sTitreChampsGrid(2) = ml_string(186, "Poste")
        sTitreChampsGrid(3) = ml_string(187, "Departement")
        sTitreChampsGrid(4) = ml_string(188, "Quart de travail")


        sTypeChampsGrid(0) = "texte"
        sTypeChampsGrid(1) = "texte"
        sTypeChampsGrid(2) = "texte"
        sTypeChampsGrid(3) = "texte"
        sTypeChampsGrid(4) = "texte"

        ' Default width by type, for example 100 for "texte" and 80 for "argent2" or "nombre0"
        ' through the Like patterns.
        For i As Integer = 0 To NB_ChampsGrid - 1
            If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 100
            If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
            If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
            If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
        Next

        ' These fixed widths override the loop above. Column 0, of type "texte", gets 100 from the
        ' loop and then 50 here.
        LargeurColGrid(0) = 50
        LargeurColGrid(1) = 200
        LargeurColGrid(2) = 160
        LargeurColGrid(3) = 160
        LargeurColGrid(4) = 77

        sChampsRecherche(0) = "emNoEmpl"
        sChampsRecherche(1) = "emPrenom"
        sChampsRecherche(2) = "emNom"
        sChampsRecherche(3) = "deDescription"
        sChampsRecherche(4) = "poDescription"
        sChampsRecherche(5) = "quNom"


        For i As Integer = 0 To NB_ChampsRecherche - 1
            ' Each search field is wrapped, so emNom becomes UPPER(emNom) and the WHERE clause
            ' compares the uppercased column.
            sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
        Next

        sTitreChampsRecherche(0) = ml_string(190, "# Empl. :")
        sTitreChampsRecherche(1) = ml_string(189, "Prénom :")
        sTitreChampsRecherche(2) = ml_string(770, "Nom :")
        sTitreChampsRecherche(3) = ml_string(208, "Département :")
        sTitreChampsRecherche(4) = ml_string(210, "Poste :")
        sTitreChampsRecherche(5) = ml_string(209, "Quart de travail :")


        sTypeChampsRecherche(0) = "texte"
        sTypeChampsRecherche(1) = "texte"
        sTypeChampsRecherche(2) = "texte"
        sTypeChampsRecherche(3) = "texte"
        sTypeChampsRecherche(4) = "texte"
        sTypeChampsRecherche(5) = "texte"

        FeuilleAjoutModif = Frm_EmployesAjoutModif
        ' Labels are filled before the first load. RefreshGrid(True, , , True) asks for column
        ' formatting and selects the first row, and it then shows that row's record and the
        ' counter.
        FillLabelsFeuille()
        RefreshGrid(True, , , True)
    End Sub


    ''' <summary>
    ''' Saves the text of each search box before the key acts on it, for the comparison in KeyUp.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        For Each ctl As Control In Me.Controls
            If ctl.Name = "GroupBox1" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "Txt_Rech*" Then
                        For m As Integer = 0 To NB_ChampsRecherche - 1
                            If ctl2.Name = "Txt_Rech" & m.ToString Then
                                sMemChampsRecherche(m) = ctl2.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim bSortirBoucle As Boolean
        For Each ctl As Control In Me.Controls
            If ctl.Name = "GroupBox1" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "Txt_Rech*" Then
                        For m As Integer = 0 To NB_ChampsRecherche - 1
                            ' Only the focused box whose text differs from the value saved at key
                            ' down reloads the grid. Keys that change no text, such as arrows,
                            ' cause no query.
                            If ctl2.Name = "Txt_Rech" & m.ToString And ctl2.Focused And sMemChampsRecherche(m) <> ctl2.Text Then
                                RefreshGrid()
                                bSortirBoucle = True
                                Exit For
                            End If
                        Next
                    End If
                    ' After one reload the scan of GroupBox1 stops, so a single key press never
                    ' reloads twice.
                    If bSortirBoucle Then Exit For
                Next
            End If
        Next
        bSortirBoucle = False
    End Sub

    Sub FillLabelsFeuille()
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    Function RetQueryGrid() As String
        ' The SELECT part is built from the grid fields, FROM clause and key, and the search WHERE
        ' clause is appended to it.
        RetQueryGrid = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        RetQueryGrid += RetClauseWHERE()
    End Function

    Function RetClauseWHERE()
        ' RetTexteRech runs first, before sTxt_Rech is handed to the WHERE builder with the search
        ' fields and sClauseGroupBy.
        RetTexteRech(Me, True, GroupBox1)
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
    End Function

    Sub FillLblAff_Rech()
        'Remplissage des labels
        For Each ctl As Control In Me.Controls
            If ctl.Name = "GroupBox1" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "LblAff_Rech*" Then
                        For m As Integer = 0 To NB_ChampsRecherche - 1
                            ' A Like pattern with no wildcard acts as an exact name match, so
                            ' "LblAff_Rech1" does not also match "LblAff_Rech10".
                            If ctl2.Name Like "LblAff_Rech" & m.ToString Then ctl2.Text = sTitreChampsRecherche(m)
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Sub FillLblAff_Feuille()
        'Remplissage des labels
        For Each ctl As Control In Me.Controls
            If ctl.Name Like "TabControl*" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "TabPage*" Then

                        For Each ctl3 As Control In ctl2.Controls
                            If ctl3.Name Like "LblAff_Feuille*" Then
                                ' With NB_ChampsFeuille at 0 this loop makes no pass, so no label
                                ' is changed.
                                For m As Integer = 0 To NB_ChampsFeuille - 1
                                    If ctl3.Name Like "LblAff_Feuille" & m.ToString Then ctl3.Text = sTitreChampsFeuille(m)
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            ' Labels placed directly on the form, outside any tab page, are handled the same way.
            If ctl.Name Like "LblAff_Feuille*" Then
                For m As Integer = 0 To NB_ChampsFeuille - 1
                    If ctl.Name Like "LblAff_Feuille" & m.ToString Then ctl.Text = sTitreChampsFeuille(m)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the grid from the current search boxes, keeps the user's sort, and formats the
    ''' columns when asked. It then selects rows by the first of the optional modes given (saved
    ''' selection, last row, first row, row index or key), where each later mode clears the one
    ''' before, and finally shows the selected record.
    ''' </summary>
    Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        Dim OldCol As DataGridViewColumn
        Dim OldSortOrder As SortOrder
        Dim CodeSortOrder As String = ""

        ' The sort column and direction are read before rebinding so they can be applied again to
        ' the column with the same name.
        OldCol = DataGridView1.SortedColumn
        OldSortOrder = DataGridView1.SortOrder
        If OldSortOrder = SortOrder.Ascending Then
            CodeSortOrder = "1"
        ElseIf OldSortOrder = SortOrder.Descending Then
            CodeSortOrder = "2"
        End If

        Dim OldNoSeq As Long = NoSeqEnCours
        Dim FBTable As New DataTable

        FillDataGrid(FBTable, RetQueryGrid())

        With DataGridView1
            .DataSource = FBTable

            If Not OldCol Is Nothing Then
                For i As Integer = 0 To .ColumnCount - 1
                    ' The matching column is looked up by name in the rebound grid, because the
                    ' old column object may no longer be one of its columns.
                    If .Columns(i).Name = OldCol.Name Then
                        OldCol = .Columns(i)
                        Exit For
                    End If
                Next i

                If CodeSortOrder = "1" Then
                    .Sort(OldCol, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf CodeSortOrder = "2" Then
                    .Sort(OldCol, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' Formatting is applied when asked, as on the first load, or on new columns. Column i is formatted
            ' from slot i of the grid arrays, so their order must match the SELECT order.
            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(NB_ChampsGrid).Visible Then
                For i As Integer = 0 To NB_ChampsGrid - 1
                    .Columns(i).HeaderText = sTitreChampsGrid(i)
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        ' The digit after the 6-letter prefix sets the decimals, so "argent2"
                        ' gives format "c2" (currency, 2 decimals) and "nombre0" gives "n0".
                        If sTypeChampsGrid(i) Like "argent*" Then .Columns(i).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(i), 7, 1)
                        If sTypeChampsGrid(i) Like "nombre*" Then .Columns(i).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(i), 7, 1)
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    Select Case sTypeChampsGrid(i)
                        Case Is = "date"
                            .Columns(i).DefaultCellStyle.Format = "d"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case Is = "heure"
                            .Columns(i).DefaultCellStyle.Format = "t"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case Is = "heure:ss"
                            .Columns(i).DefaultCellStyle.Format = "T"
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select
                    ' Width is taken from LargeurColGrid, so column 1 (first and last name) gets
                    ' 200.
                    .Columns(i).Width = LargeurColGrid(i)
                Next

                'la colonne contenant les numéros seq est masquée
                .Columns(NB_ChampsGrid).Visible = False
            End If

            .RefreshEdit()

            ' The saved selection is restored by row position taken from sTablSelectedRows, not by
            ' key.
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For i As Integer = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, i)).Selected = True
                Next
            End If

            If bPointeSurDernierEnreg Then
                .ClearSelection()
                ' Selects the last row, for example after a record has been added at the end.
                .Rows(.Rows.Count - 1).Selected = True
            End If

            If bPointeSurPremierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If

            ' A row index of 0 means "not asked", so row 0 is reached through
            ' bPointeSurPremierEnreg. A too-large index is clamped, so asking for row 10 in a
            ' 4-row grid selects row 3.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            ' Every row whose hidden key cell equals NoSeqAPointer is selected.
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For i As Integer = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(NB_ChampsGrid).Value = NoSeqAPointer Then .Rows(i).Selected = True
                Next
            End If

            ' With no selected row, SelectedRows(0) throws and the exception is ignored, so the
            ' scroll position stays as it is.
            Try
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try

        End With

        ' Runs after the selection is set, so the record panel and counter follow the newly
        ' selected row.
        RefreshFeuille()
    End Sub

    Sub RefreshFeuille()
        Dim ListeLblFeuille As New List(Of Label)
        Dim LblTrouve As Label
        Dim ListePictureBox As New List(Of PictureBox)
        Dim PBTrouve As PictureBox

        ' Candidate labels and picture boxes are gathered both from the form itself and from the
        ' pages of any TabControl.
        For Each ctl As Control In Me.Controls
            If TypeOf (ctl) Is Label And ctl.Name Like "Lbl_Feuille*" Then
                ListeLblFeuille.Add(ctl)
            ElseIf TypeOf (ctl) Is PictureBox And ctl.Name Like "PictureBox*" Then
                ListePictureBox.Add(ctl)
            End If
        Next

        For Each ctl As Control In Me.Controls
            If ctl.Name Like "TabControl*" Then
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Name Like "TabPage*" Then
                        For Each ctl3 As Control In ctl2.Controls
                            If TypeOf (ctl3) Is Label And ctl3.Name Like "Lbl_Feuille*" Then
                                ListeLblFeuille.Add(ctl3)
                            ElseIf TypeOf (ctl3) Is PictureBox And ctl3.Name Like "PictureBox*" Then
                                ListePictureBox.Add(ctl3)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        Dim NumCountControl, NumCountOption As Integer

        NumCountControl = 0
        NumCountOption = 0

        ' The record is read again by its key, taken from the hidden column of the first selected
        ' row.
        If DataGridView1.SelectedRows.Count > 0 Then
            'Lecture d'un enreg, tri sur un numero seq passé en param
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows.Item(0).Cells(NB_ChampsGrid).Value, , sChampsFeuille, sTable, sChampsRef))
            ' Only the first row returned is used.
            FBReader.Read()

            For NumCountControl = 0 To NB_ChampsFeuille - 1

                ' Types shown as text in a label are handled here, and "image" is handled after
                ' this block through a PictureBox.
                If sTypeChampsFeuille(NumCountControl) Like "argent*" Or sTypeChampsFeuille(NumCountControl) Like "nombre*" Or sTypeChampsFeuille(NumCountControl) = "texte" Or sTypeChampsFeuille(NumCountControl) = "date" Or sTypeChampsFeuille(NumCountControl) = "heure" Or sTypeChampsFeuille(NumCountControl) Like "option*" Or sTypeChampsFeuille(NumCountControl) = "heure:ss" Or sTypeChampsFeuille(NumCountControl) = "date/heure" Or sTypeChampsFeuille(NumCountControl) = "date/heure:ss" Or sTypeChampsFeuille(NumCountControl) = "chemin_image" Or sTypeChampsFeuille(NumCountControl) = "bool" Then

                    'Champ visuels - Affichage de labels ou textbox existants
                    For Each LblTrouve In ListeLblFeuille
                        ' "Lbl_Feuille" has 11 characters, so characters 12 and 13 hold the field
                        ' index: "Lbl_Feuille3" gives "3" and "Lbl_Feuille12" gives "12".
                        If Mid(LblTrouve.Name, 12, 2) = NumCountControl.ToString Then
                            Select Case sTypeChampsFeuille(NumCountControl)
                                Case Is = "texte"
                                    LblTrouve.Text = FBReader.GetValue(NumCountControl).ToString
                                Case Is = "date"
                                    ' Only the date type checks for a null value and shows "N/D"
                                    ' in that case.
                                    If FBReader.Item(NumCountControl) Is DBNull.Value Then
                                        LblTrouve.Text = "N/D"
                                    Else
                                        LblTrouve.Text = Format(FBReader.GetDateTime(NumCountControl), "d")
                                    End If
                                Case Is = "heure"
                                    LblTrouve.Text = Format(FBReader.GetDateTime(NumCountControl), "t")
                                Case Is = "heure:ss"
                                    LblTrouve.Text = Format(FBReader.GetDateTime(NumCountControl), "T")
                                Case Is = "chemin_image"
                                    LblTrouve.Text = FBReader.GetValue(NumCountControl).ToString
                                Case Is = "bool"
                                    ' A value of "1" shows the label and "0" hides it, while any
                                    ' other value leaves its visibility unchanged.
                                    If FBReader.GetValue(NumCountControl) = "1" Then
                                        LblTrouve.Visible = True
                                    ElseIf FBReader.GetValue(NumCountControl) = "0" Then
                                        LblTrouve.Visible = False
                                    End If

                            End Select
                            If sTypeChampsFeuille(NumCountControl) Like "argent*" Or sTypeChampsFeuille(NumCountControl) Like "nombre*" Then
                                If sTypeChampsFeuille(NumCountControl) Like "argent*" Then LblTrouve.Text = Format(FBReader.GetValue(NumCountControl), "c" & Mid(sTypeChampsFeuille(NumCountControl), 7, 1))
                                If sTypeChampsFeuille(NumCountControl) Like "nombre*" Then LblTrouve.Text = Format(FBReader.GetValue(NumCountControl), "n" & Mid(sTypeChampsFeuille(NumCountControl), 7, 1))
                                LblTrouve.TextAlign = ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(NumCountControl) Like "option*" Then
                                'Gestion des boutons options
                                For k As Integer = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' The label shows the text of the option whose field index and
                                    ' stored value both match the record.
                                    If sListeRadioButtons(k, 0) = NumCountControl And sListeRadioButtons(k, 1) = FBReader.GetValue(NumCountControl) Then LblTrouve.Text = sListeRadioButtons(k, 2)
                                Next
                            End If
                            Exit For
                        End If
                    Next

                End If

                If sTypeChampsFeuille(NumCountControl) = "image" Then
                    For Each PBTrouve In ListePictureBox
                        ' "PictureBox" has 10 characters, so characters 11 and 12 hold the field
                        ' index, as in "PictureBox4".
                        If Mid(PBTrouve.Name, 11, 2) = NumCountControl.ToString Then
                            Try
                                ' The field holds a file path, and a missing or unreadable file
                                ' leaves the box empty instead of raising an error.
                                PBTrouve.Image = Image.FromFile(FBReader.GetString(NumCountControl))
                            Catch
                                PBTrouve.Image = Nothing
                            End Try
                        End If
                    Next
                End If

            Next

            ' The first column of the record read becomes the current key.
            NoSeqEnCours = FBReader.GetValue(0)
            ' The counter is 1-based, so a selected index of 2 in a 10-row grid shows "Enreg. 3 de
            ' 10".
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows.Item(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString

        Else

            ' With no selected row, every field label is blanked, both on the form and on the tab
            ' pages.
            For NumCountControl = 0 To NB_ChampsFeuille - 1
                'Champ visuel
                For Each ctl2 As Control In Me.Controls
                    If ctl2.Name = "Lbl_Feuille" & NumCountControl.ToString Then
                        ctl2.Text = ""
                        Exit For
                    End If
                Next
            Next

            'Gestion des objets d'inputs
            For Each ctl As Control In Me.Controls
                If ctl.Name Like "TabControl*" Then
                    For Each ctl2 As Control In ctl.Controls
                        If ctl2.Name Like "TabPage*" Then
                            For Each ctl3 As Control In ctl2.Controls
                                If ctl3.Name Like "Lbl_Feuille*" Then
                                    ctl3.Text = ""
                                End If
                            Next
                        End If
                    Next
                End If
            Next

            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If

    End Sub

    ''' <summary>
    ''' Makes two passes over the rows, the first to count the selected rows and size the array, the
    ''' second to fill it.
    ''' </summary>
    Sub RemplirTabl_sTablSelectedRows()
        'Remplissage du tableau des lignes sélectionnées, pour le re-pointage après mise à jour
        NB_SelectedRowsEnCours = 0

        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then NB_SelectedRowsEnCours = NB_SelectedRowsEnCours + 1
        Next
        ' With selected rows 2 and 5 holding keys 17 and 40, the array ends as (0,0)=2, (1,0)=17,
        ' (0,1)=5, (1,1)=40. With no row selected, the second dimension is empty and the fill loop
        ' makes no pass.
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        NB_SelectedRowsEnCours = 0
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                sTablSelectedRows(0, NB_SelectedRowsEnCours) = i
                sTablSelectedRows(1, NB_SelectedRowsEnCours) = DataGridView1.Rows(i).Cells(NB_ChampsGrid).Value
                NB_SelectedRowsEnCours = NB_SelectedRowsEnCours + 1
            End If
        Next
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A negative index means the row header was clicked, and in that case gChampsAModifier is
        ' left as it was.
        If e.ColumnIndex >= 0 Then gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ValiderSel()
    End Sub

    Public Sub ValiderSel()
        Dim dr As OleDbDataReader = Nothing
        ' The selection is saved first because the loop below works from the saved keys in row 1
        ' of the array.
        RemplirTabl_sTablSelectedRows()
        For i As Integer = 0 To NB_SelectedRowsEnCours - 1
            ' Counts the links that already exist between the open message and this employee's
            ' key.
            LectureFBReader(dr, "SELECT COUNT(mempNoSeq) FROM MessagesEmpl WHERE mempNoMessage = " & Frm_Messagerie.NoMessageEnCours.ToString & " AND mempNoEmpl = " & sTablSelectedRows(1, i))
            dr.Read()
            ' A link is inserted only when none exists, so selecting an employee already attached
            ' adds no duplicate.
            If dr.GetValue(0) = 0 Then ExecuteQuery("INSERT INTO MessagesEmpl (mempNoMessage, mempNoEmpl) VALUES(" & Frm_Messagerie.NoMessageEnCours.ToString & ", " & sTablSelectedRows(1, i) & ")")
            dr.Close()
        Next

        ' The messaging form's employee list is refreshed to show the new links before this form
        ' closes.
        Frm_Messagerie.RefreshDatagridEmpl(Frm_Messagerie.NoMessageEnCours, , True)
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        ' The record panel and counter follow a selection made with the mouse.
        RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' The record panel and counter follow a selection moved with the keyboard.
        RefreshFeuille()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Same validation as a double-click, but it leaves gChampsAModifier unchanged.
        ValiderSel()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' Closes without writing any link.
        Me.Close()
    End Sub

End Class
