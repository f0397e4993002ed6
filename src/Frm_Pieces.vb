Imports System.Data.OleDb
Public Class Frm_Pieces
    ''' <summary>
    ''' Selects the mode. When True, Enter, a double-click or btnOK stores the current piece and
    ''' closes the form, and the add, edit and delete paths do nothing. VisibleChanged reads it to
    ''' choose the buttons and title, so it must be set before the form is shown.
    ''' </summary>
    Public bAsFenetreSelection As Boolean = False

    ''' <summary>
    ''' Grid columns 0 to 9 are the visible fields. The column at index NB_ChampsGrid (10) holds the
    ''' record number that RefreshGrid hides and that every key lookup on a row reads.
    ''' </summary>
    Const NB_ChampsGrid = 10
    Private sChampsGrid() As String
    Private sTitreChampsGrid() As String
    Private sChampsTriGrid() As String
    Private LargeurColGrid() As Double
    Private sTypeChampsGrid() As String

    ''' <summary>
    ''' With zero sheet fields, VisibleChanged sizes the sheet arrays with an upper bound of -1,
    ''' which makes them empty, and the field loop in RefreshFeuille runs no times.
    ''' </summary>
    Public Const NB_ChampsFeuille = 0
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String

    ''' <summary>
    ''' There are four search boxes, matched by name as Txt_Rech0 to Txt_Rech3 inside GroupBox1.
    ''' Index i of each search array pairs with box Txt_Rech + i.
    ''' </summary>
    Public Const NB_ChampsRecherche = 4
    Private sChampsRecherche() As String
    Private sTitreChampsRecherche() As String
    Private sTypeChampsRecherche() As String
    ''' <summary>
    ''' Holds a snapshot of each search box taken on KeyDown, which KeyUp compares against to detect
    ''' a real text change.
    ''' </summary>
    Private sMemChampsRecherche() As String
    Public Const NB_GroupeOptions = 0
    Private NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' Each row holds a field index, a stored value and the text to display, in columns 0, 1 and 2.
    ''' RefreshFeuille scans the first NB_TotalRadioButtonsFeuille rows.
    ''' </summary>
    Public sListeRadioButtons(,) As String
    Public sListeGroupeOptions(,) As String

    ''' <summary>
    ''' Used as the FROM text for the grid and sheet queries. The LEFT JOIN keeps pieces that have
    ''' no supplier, with foNom empty. The plain JOIN keeps only pieces whose piNoUniteMesure
    ''' matches a umNoSeq.
    ''' </summary>
    Public sTable As String = "Pieces LEFT JOIN Fournisseurs ON foNoSeq = piNoFournisseurs JOIN UniteMesure ON piNoUniteMesure = umNoSeq"
    ''' <summary>
    ''' DELETE targets this single table because the joined sTable text cannot be a delete target.
    ''' </summary>
    Public sTableSeule As String = "Pieces"
    Public sChampsRef As String = "piNoSeq"
    Public sClauseGroupBy As String = ""

    Dim NB_SelectedRowsEnCours As Integer
    ''' <summary>
    ''' Column 0 holds the grid row index and column 1 holds the record number of each selected row.
    ''' It is filled by RemplirTabl_sTablSelectedRows before an edit or delete.
    ''' </summary>
    Dim sTablSelectedRows(,) As Integer

    ''' <summary>
    ''' Key of the piece shown in the sheet. RefreshFeuille sets it, or sets 0 when no row is
    ''' selected, and OK and ModifierEnreg refuse to act on 0.
    ''' </summary>
    Public NoSeqEnCours As Integer
    Public ActionEnCours As Integer

    ''' <summary>
    ''' Nothing is done on closing, so the selection, the search texts and NoSeqEnCours survive
    ''' until btnAnnuler, btnQuitter or OK dispose the form.
    ''' </summary>
    Private Sub Frm_Entretiens_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Frm_KeyPressAjoutModif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                ' Enter confirms the selection only in selection mode. In list mode the key does
                ' nothing here.
                If bAsFenetreSelection Then OK()
        End Select
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        dgvRightClickSel(sender, e, DataGridView1)
    End Sub

    Private Sub Frm_Entretien_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        ' Each column resize rewrites config.cfg from gTablFichier. The widths RefreshGrid applies
        ' come from LargeurColGrid.
        WriteFile("config.cfg", gTablFichier)
    End Sub

    ''' <summary>
    ''' Takes a snapshot of every search box's text before the key is processed, so KeyUp can tell
    ''' whether this keystroke changed it.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim i As Integer
        For Each CtlEnCours As Control In Me.Controls
            If CtlEnCours.Name = "GroupBox1" Then
                For Each CtlTxtBox As Control In CtlEnCours.Controls
                    If CtlTxtBox.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If CtlTxtBox.Name = "Txt_Rech" + i.ToString Then
                                sMemChampsRecherche(i) = CtlTxtBox.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the focused search box whose text differs from its KeyDown snapshot triggers a query,
    ''' so navigation keys and unchanged text do not re-read the database.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim bModifierRech As Boolean
        Dim i As Integer
        For Each CtlEnCours As Control In Me.Controls
            If CtlEnCours.Name = "GroupBox1" Then
                For Each CtlTxtBox As Control In CtlEnCours.Controls
                    If CtlTxtBox.Name Like "Txt_Rech*" Then
                        For i = 0 To NB_ChampsRecherche - 1
                            If CtlTxtBox.Name = "Txt_Rech" + i.ToString And CtlTxtBox.Focused And Not sMemChampsRecherche(i) = CtlTxtBox.Text Then
                                ' Refreshes with every flag false: no column formatting and no
                                ' reselection beyond the grid's own default.
                                RefreshGrid(False, False, False, False)
                                bModifierRech = True
                                Exit For
                            End If
                        Next
                    End If
                    ' Leaves the control loop after the first refresh so one keystroke runs one
                    ' query.
                    If bModifierRech Then Exit For
                Next
            End If
        Next
        bModifierRech = False
    End Sub

    ''' <summary>
    ''' Joins the SELECT built from the ten grid fields, the table and the key field with the WHERE
    ''' text built from the search boxes.
    ''' </summary>
    Function RetQueryGrid() As String
        RetQueryGrid = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        RetQueryGrid += RetClauseWHERE()
    End Function

    Function RetClauseWHERE() As String
        ' Order matters: RetTexteRech receives this form and GroupBox1 before the public sTxt_Rech
        ' array is passed on the next line, together with the four UPPER-wrapped search fields and
        ' sClauseGroupBy.
        RetTexteRech(Me, True, GroupBox1)
        RetClauseWHERE = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
    End Function


    ''' <summary>
    ''' Reloads the grid and then restores sort, formatting and selection. The selection options are
    ''' applied in order: stored rows, last row, first row, row index, record number. Each one
    ''' clears the selection first, so the last one requested wins. RefreshFeuille then updates the
    ''' sheet from the outcome.
    ''' </summary>
    Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        Dim myColumn As DataGridViewColumn
        Dim I As Integer
        Dim SCurNoSeqEnCours As Long
        Dim SCurSortColumn As String = ""
        Dim sCurSortOrder As SortOrder

        ' The sort column and direction are saved before DataSource is replaced, since the new
        ' DataTable arrives unsorted. Here "1" means ascending and "2" means descending.
        myColumn = DataGridView1.SortedColumn
        sCurSortOrder = DataGridView1.SortOrder
        If sCurSortOrder = SortOrder.Ascending Then
            SCurSortColumn = "1"
        ElseIf sCurSortOrder = SortOrder.Descending Then
            SCurSortColumn = "2"
        End If

        SCurNoSeqEnCours = NoSeqEnCours

        Dim DT As New DataTable
        FillDataGrid(DT, RetQueryGrid)

        With Me.DataGridView1
            .DataSource = DT

            ' The saved column object belongs to the previous column set, so the new column with
            ' the same name is looked up before sorting again.
            If Not myColumn Is Nothing Then
                For I = 0 To .ColumnCount - 1
                    If .Columns(I).Name = myColumn.Name Then
                        myColumn = .Columns(I)
                        Exit For
                    End If
                Next
                If SCurSortColumn = "1" Then
                    .Sort(myColumn, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf SCurSortColumn = "2" Then
                    .Sort(myColumn, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle = True Or .Columns(NB_ChampsGrid).Visible Then
                For I = 0 To NB_ChampsGrid - 1
                    .Columns(I).HeaderText = sTitreChampsGrid(I)
                    If sTypeChampsGrid(I) Like "argent*" Or sTypeChampsGrid(I) Like "nombre*" Then
                        If sTypeChampsGrid(I) Like "argent*" Then
                            ' The digit count is the seventh character, right after the six
                            ' letters of "argent" or "nombre". For example,
                            ' gNbreDecimalePrixPieces = 3 gives "argent3", then "c3", a currency
                            ' with three decimals. "nombre2" gives "n2". Only one digit is read.
                            .Columns(I).DefaultCellStyle.Format = "c" + Mid(sTypeChampsGrid(I), 7, 1)
                            .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(I) Like "nombre*" Then
                            .Columns(I).DefaultCellStyle.Format = "n" + Mid(sTypeChampsGrid(I), 7, 1)
                            .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If
                    Select Case sTypeChampsGrid(I)
                        Case "date"
                            .Columns(I).DefaultCellStyle.Format = "d"
                            .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure"
                            .Columns(I).DefaultCellStyle.Format = "t"
                            .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case "heure:ss"
                            .Columns(I).DefaultCellStyle.Format = "T"
                            .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End Select
                    .Columns(I).Width = CInt(LargeurColGrid(I))
                Next
                ' Hiding the key column also marks the formatting as done, so a later refresh with
                ' bMiseEnFormeVisuelle False skips this block unless the column comes back
                ' visible.
                .Columns(NB_ChampsGrid).Visible = False
            End If

            .RefreshEdit()

            ' Reselects by the row positions stored before the edit, not by record number, so it
            ' relies on the rows keeping their order.
            If bPointeSurEnregModifie = True Then
                .ClearSelection()
                For I = 0 To NB_SelectedRowsEnCours - 1
                    .Rows(sTablSelectedRows(0, I)).Selected = True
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

            ' Row 0 cannot be requested this way since 0 means "none". An index past the end is
            ' clamped to the last row: with 5 rows, NoRowAPointer 7 selects row 4.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= (.RowCount - 1) Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            ' Scans every row and selects each one whose hidden key column equals NoSeqAPointer.
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For I = 0 To .Rows.Count - 1
                    If CInt(.Rows(I).Cells(NB_ChampsGrid).Value) = NoSeqAPointer Then
                        .Rows(I).Selected = True
                    End If
                Next
            End If

            ' Scrolls so the first selected row is on top. The Try covers the case with no
            ' selected row, where SelectedRows(0) does not exist.
            Try
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
            Catch ex As Exception
            End Try
        End With

        RefreshFeuille()

    End Sub

    Private labels As New List(Of Label)
    Private pictures As New List(Of PictureBox)
    Public sTxt_Rech() As String
    Private FBReader As OleDbDataReader
    Private FbComm As New OleDbCommand

    ''' <summary>
    ''' Collects the Lbl_Feuille* labels and PictureBox* controls that are direct children of the
    ''' form; controls inside containers are not seen. Each label's Tag gets the field index from
    ''' characters 12 and 13 of its name, after the 11 letters of "Lbl_Feuille". For example,
    ''' Lbl_Feuille3 gets 3 and Lbl_Feuille12 gets 12.
    ''' </summary>
    Sub LoadControles()
        For Each c As Control In Me.Controls
            If TypeOf (c) Is Label And c.Name Like "Lbl_Feuille*" Then
                labels.Add(CType(c, Label))
            ElseIf TypeOf (c) Is PictureBox And c.Name Like "PictureBox*" Then
                pictures.Add(CType(c, PictureBox))
            End If
        Next
        For Each l As Label In labels
            l.Tag = Val(Mid(l.Name, 12, 2))
        Next
    End Sub

    ''' <summary>
    ''' Reads the selected row's record again by its hidden key and writes each sheet field into the
    ''' label whose name carries that field's index, formatting it by its type string. It then sets
    ''' NoSeqEnCours and the record counter. With no selection it blanks the sheet and sets
    ''' NoSeqEnCours to 0.
    ''' </summary>
    Sub RefreshFeuille()
        Dim i As Integer = 0
        Dim j As Integer
        Dim ctl As Control
        If DataGridView1.SelectedRows.Count > 0 Then
            ' Only the first selected row is used, even when several are selected.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(NB_ChampsGrid).Value, 0, sChampsFeuille, sTable, sChampsRef), Nothing)
            FBReader.Read()
            For i = 0 To NB_ChampsFeuille - 1
                If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Or sTypeChampsFeuille(i) = "texte" Or sTypeChampsFeuille(i) = "date" Or sTypeChampsFeuille(i) = "heure" Or sTypeChampsFeuille(i) Like "option*" Or sTypeChampsFeuille(i) = "heure:ss" Or sTypeChampsFeuille(i) = "date/heure" Or sTypeChampsFeuille(i) = "date/heure:ss" Or sTypeChampsFeuille(i) = "chemin_image" Or sTypeChampsFeuille(i) = "bool" Then
                    For Each c As Label In labels
                        ' Matches the label by the text of characters 12 and 13 of its name
                        ' against the field index. For example, Lbl_Feuille3 gives "3".
                        If Mid(c.Name, 12, 2) = i.ToString Then
                            Select Case sTypeChampsFeuille(i)
                                Case "texte"
                                    c.Text = FBReader.GetValue(i).ToString
                                Case "date"
                                    If FBReader(i) Is System.DBNull.Value Then
                                        c.Text = "N/D"
                                        c.Text = ""
                                    Else
                                        c.Text = Format((FBReader.GetDateTime(i)), "d")
                                    End If
                                Case "heure"
                                    c.Text = Format((FBReader.GetDateTime(i)), "t")
                                Case "heure:ss"
                                    c.Text = Format((FBReader.GetDateTime(i)), "T")
                                Case "chemin_image"
                                    c.Text = FBReader.GetValue(i).ToString
                                Case "bool"
                                    ' A value of 1 shows the label, 0 hides it, and any other
                                    ' value leaves its visibility unchanged.
                                    If CInt(FBReader.GetValue(i)) = 1 Then
                                        c.Visible = True
                                    ElseIf CInt(FBReader.GetValue(i)) = 0 Then
                                        c.Visible = False
                                    End If
                            End Select
                            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                                If sTypeChampsFeuille(i) Like "argent*" Then c.Text = Format(FBReader.GetValue(i), "c" + Mid(sTypeChampsFeuille(i), 7, 1))
                                If sTypeChampsFeuille(i) Like "nombre*" Then c.Text = Format(FBReader.GetValue(i), "n" + Mid(sTypeChampsFeuille(i), 7, 1))
                                c.TextAlign = System.Drawing.ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(i) Like "option*" Then
                                For j = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' Shows the text of the option whose field index and stored
                                    ' value both match. When several rows match, the last one
                                    ' wins.
                                    If sListeRadioButtons(j, 0) = i.ToString And sListeRadioButtons(j, 1) = FBReader.GetValue(i).ToString Then
                                        c.Text = sListeRadioButtons(j, 2)
                                    End If
                                Next
                            End If
                            ' Only the first label carrying this field index is filled.
                            Exit For
                        End If
                    Next
                End If
                If sTypeChampsFeuille(i) = "image" Then
                    For Each p As PictureBox In pictures
                        ' PictureBox has 10 letters, so characters 11 and 12 of the name give the
                        ' field index. A path that fails to load leaves the picture empty instead
                        ' of raising.
                        If Mid(p.Name, 11, 2) = i.ToString Then
                            Try
                                p.Image = System.Drawing.Image.FromFile(FBReader.GetString(i))
                            Catch
                                p.Image = Nothing
                            End Try
                        End If
                    Next
                End If
            Next
            ' Field 0 of the record read is taken as the current piece key.
            NoSeqEnCours = CInt(FBReader.GetValue(0))
            ' The counter is 1-based. Selected index 2 of 20 rows gives "Enreg. 3 de 20" with the
            ' default texts.
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") + (DataGridView1.SelectedRows(0).Index + 1).ToString + ml_string(162, " de ") + (DataGridView1.Rows.Count).ToString
        Else
            For Each ctl In labels
                ' The Tag set by LoadControles gives each label's field index, so its type decides
                ' between blanking and hiding.
                If ctl.Name Like "Lbl_Feuille*" And Not sTypeChampsFeuille(CInt(ctl.Tag)) = "bool" Then
                    ctl.Text = ""
                ElseIf ctl.Name Like "Lbl_Feuille*" And sTypeChampsFeuille(CInt(ctl.Tag)) = "bool" Then
                    ctl.Visible = False
                End If
            Next
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")

        End If
    End Sub

    ''' <summary>
    ''' Uses two passes: it first counts the selected rows to size the array, then stores each row's
    ''' position and key. With no selection the second dimension is sized with an upper bound of -1,
    ''' leaving it empty, so later loops over it run no times.
    ''' </summary>
    Sub RemplirTabl_sTablSelectedRows()
        Dim i As Integer
        Dim j As Integer

        NB_SelectedRowsEnCours = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                NB_SelectedRowsEnCours += 1
            End If
        Next

        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)

        j = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                sTablSelectedRows(0, j) = i
                sTablSelectedRows(1, j) = CInt(DataGridView1.Rows(i).Cells(NB_ChampsGrid).Value)
                j += 1
            End If
        Next
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If bAsFenetreSelection Then
            OK()
        Else
            ' Records the clicked column's field for the edit form. The row header has ColumnIndex
            ' -1, so clicking it opens the edit form without naming a field.
            If e.ColumnIndex >= 0 Then gChampsAModifier = sChampsGrid(e.ColumnIndex)
            ModifierEnreg()
        End If
    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        ' The sheet follows the selection after both mouse and keyboard navigation.
        RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille()
    End Sub

    Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    ''' <summary>
    ''' Hands the request to Frm_PiecesAjoutModif through the Module1 globals: record number 0 with
    ''' action code 2, whereas ModifierEnreg sends the current key with code 1.
    ''' </summary>
    Sub AjouterEnreg()
        If Not bAsFenetreSelection Then
            Module1.gNoSeqEnCours = 0
            Module1.gActionEnCours = 2
            Frm_PiecesAjoutModif.ShowDialog()
        End If
    End Sub

    Sub ModifierEnreg()
        ' Checking the button state also blocks the double-click path when editing is disabled,
        ' for example by gNA_ListePiecesMateriel.
        If Not btnModifier.Enabled Then Exit Sub

        If Not bAsFenetreSelection Then
            ' The selected rows are stored before the dialog opens so a later RefreshGrid with
            ' bPointeSurEnregModifie can reselect them.
            RemplirTabl_sTablSelectedRows()
            Module1.gNoSeqEnCours = NoSeqEnCours
            Module1.gActionEnCours = 1
            If Module1.gNoSeqEnCours > 0 Then Frm_PiecesAjoutModif.ShowDialog()
        End If
    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        If Not bAsFenetreSelection Then
            RemplirTabl_sTablSelectedRows()
            Dim sRep As String
            Dim i As Integer
            ' Confirmation is asked only when rows are selected. With none, the delete loop below
            ' runs no times.
            If NB_SelectedRowsEnCours > 0 Then
                sRep = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo).ToString
                Select Case sRep
                    Case MsgBoxResult.No.ToString
                        Exit Sub
                    Case MsgBoxResult.Cancel.ToString
                        Exit Sub
                End Select
            End If
            For i = 0 To NB_SelectedRowsEnCours - 1
                ' Each selected key is deleted only after VerifSiEnregPeutEtreSupprime has been
                ' given a count of PiecesProjets rows that reference the piece.
                If VerifSiEnregPeutEtreSupprime("SELECT COUNT(pipNoSeq) FROM PiecesProjets WHERE pipNoPieces = " + sTablSelectedRows(1, i).ToString, sTablSelectedRows(1, i), "Pieces", "(piNumero || ' ' || piDescription)", "piNoSeq", "pièce liée à un projet") Then ExecuteQuery("DELETE FROM " + sTableSeule + " WHERE " + sChampsRef + " = " + sTablSelectedRows(1, i).ToString)
            Next
            ' After deleting, selection moves back to the first selected row's index, and
            ' RefreshGrid clamps it if the grid is now shorter.
            If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
                RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)
            Else
                RefreshGrid(False, False, False, False, 0)
            End If
        End If
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Close()
        Dispose()
    End Sub


    Private Sub ml_UpdateControls()

    End Sub

    ''' <summary>
    ''' Subscribes to language changes. The Disposed handler removes a new delegate built for the
    ''' same method on the same instance, which matches this one, so the form is released from the
    ''' event.
    ''' </summary>
    Sub New()

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        AddHandler MlRuntime.MlRuntime.LanguageChanged, New MlRuntime.MlRuntime.LanguageChangedEventHandler(AddressOf ml_UpdateControls)

    End Sub

    Private Sub Frm_Pieces_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, New MlRuntime.MlRuntime.LanguageChangedEventHandler(AddressOf ml_UpdateControls)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
    End Sub

    ''' <summary>
    ''' Stores the chosen piece in gNoPieceSelEnCours for the caller and closes. It refuses when no
    ''' row is selected, since NoSeqEnCours is then 0.
    ''' </summary>
    Sub OK()
        If NoSeqEnCours > 0 Then
            gNoPieceSelEnCours = NoSeqEnCours
            Close()
            Dispose()
        Else
            MsgBox(ml_string(1572, "Vous devez sélectionner une pièce!"), MsgBoxStyle.Exclamation, ml_string(571, "Attention"))
        End If
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Close()
        Dispose()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Runs each time the form becomes visible. It rebuilds every field, title, type and width
    ''' array, then loads the controls and refreshes the grid with formatting and the first row
    ''' selected. Because of this, field lists changed from outside are replaced when the form is
    ''' shown.
    ''' </summary>
    Private Sub Frm_Pieces_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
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

            ' The order here fixes the grid column order. Title, type and width entries with the
            ' same index describe the same column.
            sChampsGrid(0) = "PIQTEENMAIN"
            sChampsGrid(1) = "(umNomUnite) AS Unite"
            sChampsGrid(2) = "piNumero"
            sChampsGrid(3) = "piDescription"
            sChampsGrid(4) = "piCout"
            sChampsGrid(5) = "piDateMAJPrix"
            sChampsGrid(6) = "piVendant"
            sChampsGrid(7) = "foNom"
            sChampsGrid(8) = "piManufacturier"
            sChampsGrid(9) = "piNote"

            sTitreChampsGrid(0) = ml_string(1573, "Qté en main")
            sTitreChampsGrid(1) = ml_string(1574, "Unité")
            sTitreChampsGrid(2) = ml_string(47, "Numéro")
            sTitreChampsGrid(3) = ml_string(43, "Description")
            sTitreChampsGrid(4) = ml_string(1310, "Coût un.")
            sTitreChampsGrid(5) = ml_string(1575, "Prix mis à jour le")
            sTitreChampsGrid(6) = ml_string(1576, "Prix de vente")
            sTitreChampsGrid(7) = ml_string(1570, "Fournisseur")
            sTitreChampsGrid(8) = ml_string(1577, "Manufacturier")
            sTitreChampsGrid(9) = ml_string(50, "Note")

            sTypeChampsGrid(0) = "nombre2"
            sTypeChampsGrid(1) = "texte"
            sTypeChampsGrid(2) = "texte"
            sTypeChampsGrid(3) = "texte"
            ' The price decimal count becomes part of the type string. For example, 2 gives
            ' "argent2", which RefreshGrid turns into format "c2".
            sTypeChampsGrid(4) = "argent" + gNbreDecimalePrixPieces.ToString
            sTypeChampsGrid(5) = "date"
            sTypeChampsGrid(6) = "argent" + gNbreDecimalePrixPieces.ToString
            sTypeChampsGrid(7) = "texte"
            sTypeChampsGrid(8) = "texte"
            sTypeChampsGrid(9) = "texte"

            Dim i As Integer
            For i = 0 To NB_ChampsGrid - 1
                If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 100
                If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
                If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
                If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
                If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80
                If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80
                If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
            Next

            ' These per-index widths replace the type defaults above for all ten columns.
            LargeurColGrid(0) = 57
            LargeurColGrid(1) = 50
            LargeurColGrid(2) = 130
            LargeurColGrid(3) = 200
            LargeurColGrid(4) = 70
            LargeurColGrid(5) = 70
            LargeurColGrid(6) = 70
            LargeurColGrid(7) = 100
            LargeurColGrid(8) = 100
            LargeurColGrid(9) = 110

            sChampsRecherche(0) = "piNumero"
            sChampsRecherche(1) = "piDescription"
            sChampsRecherche(2) = "foNom"
            sChampsRecherche(3) = "piManufacturier"
            For i = 0 To NB_ChampsRecherche - 1
                ' Each search field is wrapped in UPPER(), so piNumero becomes UPPER(piNumero) and
                ' comparisons are made on the upper-case column value.
                sChampsRecherche(i) = "UPPER(" + sChampsRecherche(i) + ")"
            Next

            sTypeChampsRecherche(0) = "texte"
            sTypeChampsRecherche(1) = "texte"
            sTypeChampsRecherche(2) = "texte"
            sTypeChampsRecherche(3) = "texte"

            Me.LoadControles()
            RefreshGrid(True, False, False, True, 0)

            ' Selection mode shows only OK and Cancel. List mode shows add, edit, delete and quit.
            If bAsFenetreSelection Then
                btnAjouter.Visible = False
                btnModifier.Visible = False
                btnSupprimer.Visible = False
                btnQuitter.Visible = False
                btnOK.Visible = True
                btnAnnuler.Visible = True
                Me.Text = ml_string(1578, "Sélection de pièce")
            Else
                btnAjouter.Visible = True
                btnModifier.Visible = True
                btnSupprimer.Visible = True
                btnQuitter.Visible = True
                btnOK.Visible = False
                btnAnnuler.Visible = False
                Me.Text = ml_string(1579, "Pièces")
            End If

            ' When the value is 2, the three editing buttons are disabled in either mode.
            If gNA_ListePiecesMateriel = 2 Then
                btnAjouter.Enabled = False
                btnSupprimer.Enabled = False
                btnModifier.Enabled = False
            End If

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The import form reads its type from sTypeImportation, so it is set before the dialog is
        ' shown.
        Frm_ImportExcel.sTypeImportation = "Pieces"
        Frm_ImportExcel.ShowDialog()
    End Sub
End Class
