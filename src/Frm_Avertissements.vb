Imports DevExpress.XtraReports.UI
Imports System.Data.OleDb

Public Class Frm_Avertissements

    ''' <summary>
    ''' Filled from the selected warning's avDateDebutPeriodeProbleme by the double-click handler,
    ''' just before the time-sheet dialog is shown.
    ''' </summary>
    Public DateDebutPeriodeProbleme As Date

    ''' <summary>
    ''' Copies the two filter globals into slots 18 and 19 of the shared configuration array, writes
    ''' the whole array to config.cfg, then calls Frm_Main.VerifAvert once the changes made here are
    ''' in the database.
    ''' </summary>
    Private Sub Frm_Avertissements_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        gTablFichier(18) = gs18ChkBox_AvertIndNonVerif
        gTablFichier(19) = gs19ChkBox_AvertIndVerif
        WriteFile("config.cfg", gTablFichier)
        Frm_Main.VerifAvert()
    End Sub
    ''Zone de définition des variables
    'GRILLE
    Const NB_ChampsGrid = 7 ',emNoEmpl, emPrenom, emNom, deDescription, poDescription,
    ''' <summary>
    ''' Parallel arrays where index i describes grid column i (0 to 6); Load sizes them from
    ''' NB_ChampsGrid before filling them.
    ''' </summary>
    Dim sChampsGrid() As String
    Dim sTitreChampsGrid() As String
    Dim sChampsTriGrid() As String
    Dim LargeurColGrid() As Double
    Dim sTypeChampsGrid() As String
    ''' <summary>
    ''' With no sheet fields the sheet arrays are zero-length, so the field loops in
    ''' FillLblAff_Feuille and RefreshFeuille never run.
    ''' </summary>
    Public Const NB_ChampsFeuille = 0
    Public sChampsFeuille() As String
    Public sTitreChampsFeuille() As String
    Public sTypeChampsFeuille() As String
    'RECHERCHE
    Public Const NB_ChampsRecherche = 6
    Dim sChampsRecherche() As String
    Dim sTitreChampsRecherche() As String
    Dim sTypeChampsRecherche() As String
    Dim sMemChampsRecherche() As String

    Public Const NB_GroupeOptions = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' RefreshFeuille reads each row of sListeRadioButtons as field index, stored value and display
    ''' text.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    ''' <summary>
    ''' Warnings are inner-joined to employees, so a warning whose employee row is missing is not
    ''' listed, while missing shift, department or post rows only leave those columns empty.
    ''' </summary>
    Public sTable As String = "AVERTISSEMENTS JOIN EMPLOYES ON avNoEmpl = emNoSeq LEFT JOIN QUARTS ON emNoQuart = quNoSeq LEFT JOIN DEPARTEMENTS ON emNoDepartement = deNoSeq LEFT JOIN POSTES ON emNoPoste = poNoSeq"
    Public sTableSeule As String = "AVERTISSEMENTS"
    ''' <summary>
    ''' Key column of the warnings table; its value reaches the grid as column 7, which the
    ''' selection and action code uses as the row key.
    ''' </summary>
    Public sChampsRef As String = "avNoSeq"
    Public sClauseGroupBy As String = ""

    ''' <summary>
    ''' sTablSelectedRows holds the grid index in its first row and the avNoSeq key in its second;
    ''' NB_SelectedRowsEnCours is the number of entries.
    ''' </summary>
    Dim NB_SelectedRowsEnCours As Integer
    Dim sTablSelectedRows(,) As Integer
    ''' <summary>
    ''' Key of the record shown in the sheet; RefreshFeuille sets it, and it falls back to 0 when
    ''' nothing is selected.
    ''' </summary>
    Public NoSeqEnCours As Long
    Public ActionEnCours As Integer
    Dim FeuilleAjoutModif As Form
    Public sTxt_Rech() As String

    ''' <summary>
    ''' Shared reader reused by RefreshFeuille, RefreshCouleurDataGrid and EnvoyerRappel; the
    ''' double-click handler declares its own local reader instead.
    ''' </summary>
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Arrays are sized from their constants before anything else, because every later
        ' assignment indexes them; a constant of 0 gives an empty array.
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

        ' Column 2 is a SQL concatenation aliased NomEmpl, so the grid gets one name column built
        ' from the employee's first and last names.
        sChampsGrid(0) = "avDateDebutPeriodeProbleme" : sChampsGrid(1) = "emNoEmpl" : sChampsGrid(2) = "(emPrenom || ' ' || emNom) AS NomEmpl" : sChampsGrid(3) = "poDescription" : sChampsGrid(4) = "deDescription" : sChampsGrid(5) = "quNom" : sChampsGrid(6) = "avMessage"
        sTitreChampsGrid(0) = ml_string(468, "Date") : sTitreChampsGrid(1) = ml_string(184, "# Empl.") : sTitreChampsGrid(2) = ml_string(185, "Prénom et nom") : sTitreChampsGrid(3) = ml_string(186, "Poste") : sTitreChampsGrid(4) = ml_string(187, "Departement") : sTitreChampsGrid(5) = ml_string(188, "Quart de travail") : sTitreChampsGrid(6) = ml_string(833, "Avertissement")
        sTypeChampsGrid(0) = "date" : sTypeChampsGrid(1) = "texte" : sTypeChampsGrid(2) = "texte" : sTypeChampsGrid(3) = "texte" : sTypeChampsGrid(4) = "texte" : sTypeChampsGrid(5) = "texte" : sTypeChampsGrid(6) = "texte"

        ' Per-type default widths; the explicit widths set right after replace them for all seven
        ' columns.
        For i = 0 To 6
            If sTypeChampsGrid(i) = "texte" Then LargeurColGrid(i) = 180
            If sTypeChampsGrid(i) = "date" Then LargeurColGrid(i) = 80
            If sTypeChampsGrid(i) = "heure" Then LargeurColGrid(i) = 45
            If sTypeChampsGrid(i) = "heure:ss" Then LargeurColGrid(i) = 60
            ' Types such as "argent2" or "nombre3" hold their decimal count in the seventh
            ' character, which Mid(type, 7, 1) reads later.
            If sTypeChampsGrid(i) Like "argent*" Then LargeurColGrid(i) = 80 'CAD 2
            If sTypeChampsGrid(i) Like "nombre*" Then LargeurColGrid(i) = 80 '0 -> 6
            If sTypeChampsGrid(i) = "chemin_image" Then LargeurColGrid(i) = 200
        Next
        LargeurColGrid(0) = 80
        LargeurColGrid(1) = 60
        LargeurColGrid(2) = 125
        LargeurColGrid(3) = 110
        LargeurColGrid(4) = 110
        LargeurColGrid(5) = 103
        LargeurColGrid(6) = 378

        sChampsRecherche(0) = "emNoEmpl" : sChampsRecherche(1) = "emPrenom" : sChampsRecherche(2) = "emNom" : sChampsRecherche(3) = "deDescription" : sChampsRecherche(4) = "poDescription" : sChampsRecherche(5) = "quNom"
        ' Each search field becomes UPPER(field), e.g. UPPER(emNom), so the WHERE builder compares
        ' against the uppercased column value.
        For i = 0 To 5
            sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
        Next
        sTitreChampsRecherche(0) = ml_string(190, "# Empl. :") : sTitreChampsRecherche(1) = ml_string(189, "Prénom :") : sTitreChampsRecherche(2) = ml_string(770, "Nom :") : sTitreChampsRecherche(3) = ml_string(208, "Département :") : sTitreChampsRecherche(4) = ml_string(210, "Poste :") : sTitreChampsRecherche(5) = ml_string(209, "Quart de travail :")
        sTypeChampsRecherche(0) = "texte" : sTypeChampsRecherche(1) = "texte" : sTypeChampsRecherche(2) = "texte" : sTypeChampsRecherche(3) = "texte" : sTypeChampsRecherche(4) = "texte" : sTypeChampsRecherche(5) = "texte"

        Me.Text = ml_string(834, "Gestion des avertissements")
        FeuilleAjoutModif = Frm_PostesAjoutModif

        ' Restores the filter boxes from the saved globals; a value other than 0 or 1 leaves the
        ' designer's state.
        If gs18ChkBox_AvertIndNonVerif = 0 Then ChkBox_NonVerifies.Checked = False
        If gs18ChkBox_AvertIndNonVerif = 1 Then ChkBox_NonVerifies.Checked = True
        If gs19ChkBox_AvertIndVerif = 0 Then ChkBox_Verifies.Checked = False
        If gs19ChkBox_AvertIndVerif = 1 Then ChkBox_Verifies.Checked = True

        FillLabelsFeuille()

        ' The first refresh asks for column formatting and selects row 0, so the sheet shows the
        ' first warning on opening.
        RefreshGrid(True, False, False, True)

        ' Access level 2 disables all four action buttons and the context menu, level 3 enables
        ' them; any other level keeps the designer settings.
        If gNA_Avertissements = 2 Then
            btnMarquerVerifie.Enabled = False
            btnSupprimer.Enabled = False
            btnEnvoiMessage.Enabled = False
            btnMarquerNonVerifie.Enabled = False
            ContextMenuStrip1.Enabled = False
        ElseIf gNA_Avertissements = 3 Then
            btnMarquerVerifie.Enabled = True
            btnSupprimer.Enabled = True
            btnEnvoiMessage.Enabled = True
            btnMarquerNonVerifie.Enabled = True
            ContextMenuStrip1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Before the key is applied, store the current text of every Txt_Rech&lt;i&gt; box so KeyUp
    ''' can compare against it.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        For Each c As Control In Me.Controls
            If c.Name = "GroupBox1" Then
                For Each ctl As Control In c.Controls
                    If ctl.Name Like "Txt_Rech*" Then
                        For i As Integer = 0 To NB_ChampsRecherche - 1
                            If ctl.Name = "Txt_Rech" & i.ToString Then
                                sMemChampsRecherche(i) = ctl.Text
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the grid only when the focused search box's text differs from what KeyDown stored,
    ''' e.g. typing "A" into an empty Txt_Rech1 gives "" versus "A" and refreshes, while an arrow
    ''' key leaves the text unchanged and does not.
    ''' </summary>
    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim bRafraichi As Boolean
        For Each c As Control In Me.Controls
            If c.Name = "GroupBox1" Then
                For Each ctl As Control In c.Controls
                    If ctl.Name Like "Txt_Rech*" Then
                        For i As Integer = 0 To NB_ChampsRecherche - 1
                            If ctl.Name = "Txt_Rech" & i.ToString And ctl.Focused = True Then
                                ' VB evaluates the comparisons left to right, so this reads
                                ' (stored = current) = False, i.e. the text changed.
                                If sMemChampsRecherche(i) = ctl.Text = False Then
                                    RefreshGrid()
                                    bRafraichi = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ' After one refresh, leave the scan of GroupBox1 so a single key press runs at
                    ' most one query.
                    If bRafraichi Then GoTo AH
                Next
            End If
AH:
        Next
        bRafraichi = False
    End Sub

    Sub FillLabelsFeuille()
        FillLblAff_Rech()
        FillLblAff_Feuille()
    End Sub

    ''' <summary>
    ''' Rebuilt on every call, so the query always reflects the current search boxes and check
    ''' boxes: the SELECT over the joined tables, then the conditions from RetClauseWHERE.
    ''' </summary>
    Function RetQueryGrid() As String
        Dim s As String
        s = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef) & RetClauseWHERE()
        Return s
    End Function

    ''' <summary>
    ''' Returns the search conditions followed by a verification filter; exactly one of the four
    ''' check box combinations below sets sIndVerif.
    ''' </summary>
    Function RetClauseWHERE()
        Dim s, clw As Object
        RetTexteRech(Me, True, GroupBox1)
        clw = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
        Dim sIndVerif As String
        ' E.g. only "non vérifiés" checked appends " AND (avIndVerif = 0) "; neither box checked
        ' appends a test on 999, a value that MarquerVerifie and MarquerNonVerifie never write.
        If ChkBox_NonVerifies.Checked = True And ChkBox_Verifies.Checked = False Then sIndVerif = " AND (avIndVerif = 0) "
        If ChkBox_NonVerifies.Checked = True And ChkBox_Verifies.Checked = True Then sIndVerif = " AND (avIndVerif = 1 OR avIndVerif = 0) "
        If ChkBox_NonVerifies.Checked = False And ChkBox_Verifies.Checked = True Then sIndVerif = " AND (avIndVerif = 1) "
        If ChkBox_NonVerifies.Checked = False And ChkBox_Verifies.Checked = False Then sIndVerif = " AND (avIndVerif = 999) "
        s = clw & sIndVerif
        Return s
    End Function

    ''' <summary>
    ''' Puts each search title on label LblAff_Rech&lt;i&gt; inside GroupBox1; the pattern has no
    ''' wildcards, so Like matches the whole name.
    ''' </summary>
    Sub FillLblAff_Rech()
        For Each c As Control In Me.Controls
            If c.Name = "GroupBox1" Then
                For Each ctl As Control In c.Controls
                    If ctl.Name Like "LblAff_Rech*" Then
                        For i As Integer = 0 To NB_ChampsRecherche - 1
                            If ctl.Name Like "LblAff_Rech" & i.ToString Then
                                ctl.Text = sTitreChampsRecherche(i)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same scheme for top-level labels LblAff_Feuille&lt;l&gt;; with no sheet fields nothing
    ''' changes.
    ''' </summary>
    Sub FillLblAff_Feuille()
        Dim l As Integer
        For Each c As Control In Me.Controls
            If c.Name Like "LblAff_Feuille*" Then
                For l = 0 To NB_ChampsFeuille - 1
                    If c.Name Like "LblAff_Feuille" & l.ToString Then
                        c.Text = sTitreChampsFeuille(l)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebinds the grid and then applies the selection options in order (saved rows, last row,
    ''' first row, row index, key), so when several are passed the last one that runs decides the
    ''' final selection.
    ''' </summary>
    Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        Dim ColTriee As DataGridViewColumn
        Dim sNoSeqEnreg As String = ""

        ' Captures the sort before rebinding; sNoSeqEnreg is reused as a code here, "1" ascending,
        ' "2" descending, empty when unsorted.
        ColTriee = DataGridView1.SortedColumn
        Select Case DataGridView1.SortOrder()
            Case SortOrder.Ascending
                sNoSeqEnreg = "1"
            Case SortOrder.Descending
                sNoSeqEnreg = "2"
            Case Else
        End Select

        Dim NoSeqUpd As Long = NoSeqEnCours

        ' The query is built twice, once for the trace output, and both calls re-read the search
        ' inputs.
        Trace.WriteLine(RetQueryGrid())
        Dim Query As String = RetQueryGrid()
        Dim Table As New DataTable
        FillDataGrid(Table, Query)
        With Me.DataGridView1
            .DataSource = Table

            ' A new DataSource brings new column objects, so the old sorted column is matched by
            ' name before the sort is applied again.
            If ColTriee Is Nothing = False Then
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    If .Columns(i).Name = ColTriee.Name Then
                        ColTriee = .Columns(i)
                        Exit For
                    End If
                Next
                If sNoSeqEnreg = "1" Then .Sort(ColTriee, System.ComponentModel.ListSortDirection.Ascending)
                If sNoSeqEnreg = "2" Then .Sort(ColTriee, System.ComponentModel.ListSortDirection.Descending)
            End If

            ' Mono makes new columns at each new DataSource (the hidden key column shows again).
            If bMiseEnFormeVisuelle Or .Columns(7).Visible Then
                ' Sets headers, formats and widths for columns 0 to 6, then hides key column 7;
                ' e.g. type "argent2" would give format "c2", right-aligned.
                Dim i As Integer
                For i = 0 To NB_ChampsGrid - 1
                    .Columns(i).HeaderText = sTitreChampsGrid(i)
                    If sTypeChampsGrid(i) Like "argent*" Or sTypeChampsGrid(i) Like "nombre*" Then
                        If sTypeChampsGrid(i) Like "argent*" Then
                            .Columns(i).DefaultCellStyle.Format = "c" & Microsoft.VisualBasic.Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        If sTypeChampsGrid(i) Like "nombre*" Then
                            .Columns(i).DefaultCellStyle.Format = "n" & Microsoft.VisualBasic.Mid(sTypeChampsGrid(i), 7, 1)
                            .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                    End If

                    ' Standard .NET formats: "d" short date, "t" short time, "T" long time.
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
                .Columns(7).Visible = False

            End If
            .RefreshEdit()

            ' Re-selects rows saved by RemplirTabl_sTablSelectedRows by grid index; if the index
            ' no longer exists the previous one is tried, e.g. saved row 5 in a 5-row grid selects
            ' row 4, and a second failure selects nothing.
            If bPointeSurEnregModifie Then
                .ClearSelection()
                For i As Integer = 0 To NB_SelectedRowsEnCours - 1
                    Try
                        .Rows(sTablSelectedRows(0, i)).Selected = True
                    Catch ex As Exception
                        Try
                            .Rows(sTablSelectedRows(0, i) - 1).Selected = True
                        Catch exx As Exception
                        End Try
                    End Try
                Next
            End If
            ' Needs at least one row, since an empty grid has no last row to select.
            If bPointeSurDernierEnreg Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If
            If bPointeSurPremierEnreg = True And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(0).Selected = True
            End If
            ' The index is clamped to the last row, e.g. 12 on a 10-row grid selects row 9; 0
            ' means no request, so row 0 is reached through bPointeSurPremierEnreg instead.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else

                    .Rows(.RowCount - 1).Selected = True
                End If

            End If
            ' Selects every row whose key column matches the requested avNoSeq.
            If NoSeqAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                For i As Integer = 0 To .Rows.Count - 1
                    If .Rows(i).Cells(7).Value = NoSeqAPointer Then .Rows(i).Selected = True
                Next

            End If
            ' Scrolls the first selected row into view; with no selection the index lookup throws
            ' and is ignored.
            Try
                .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index 'Scroll it into view.
            Catch ex As Exception
            End Try

            ' Colours and sheet come last, after the selection is final, because RefreshFeuille
            ' reads SelectedRows(0).
            RefreshCouleurDataGrid()

        End With
        RefreshFeuille()

    End Sub

    ''' <summary>
    ''' Fills the sheet labels and picture boxes from the selected grid row and updates NoSeqEnCours
    ''' and the record counter; with nothing selected it clears the labels and sets NoSeqEnCours to
    ''' 0.
    ''' </summary>
    Sub RefreshFeuille()
        Dim NoColGrid As Integer
        Dim NoCol As Integer
        Dim c As Control
        Dim l, o As Integer
        Dim sTxt As String
        Dim lblCol As New List(Of Label)
        Dim lbl As Label
        Dim PB As PictureBox
        Dim PBCol As New List(Of PictureBox)

        For Each c In Me.Controls
            ' Collects the controls once; label and picture box names end in the field index they
            ' display.
            If TypeOf c Is Label And c.Name Like "Lbl_Feuille*" Then
                lblCol.Add(c)
            ElseIf TypeOf c Is PictureBox And c.Name Like "PictureBox*" Then
                PBCol.Add(c)
            End If
        Next

        NoColGrid = 0
        NoCol = 0

        If DataGridView1.SelectedRows.Count > 0 Then
            ' Reads the selected row's record by its column 7 key, and the reader's column l is
            ' then used for sheet field l.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(7).Value, 0, sChampsFeuille, sTable, sChampsRef), Nothing)
            FBReader.Read()

            Dim sType As String
            For l = 0 To NB_ChampsFeuille - 1
                If sTypeChampsFeuille(l) Like "argent*" Or sTypeChampsFeuille(l) Like "nombre*" Or sTypeChampsFeuille(l) = "texte" Or sTypeChampsFeuille(l) = "date" Or sTypeChampsFeuille(l) = "heure" Or sTypeChampsFeuille(l) Like "option*" Or sTypeChampsFeuille(l) = "heure:ss" Or sTypeChampsFeuille(l) = "date/heure" Or sTypeChampsFeuille(l) = "date/heure:ss" Or sTypeChampsFeuille(l) = "chemin_image" Or sTypeChampsFeuille(l) = "bool" Then
                    For Each lbl In lblCol
                        ' "Lbl_Feuille" is 11 characters, so the index starts at position 12, e.g.
                        ' Lbl_Feuille3 gives "3" and Lbl_Feuille12 gives "12".
                        If Microsoft.VisualBasic.Mid(lbl.Name, 12, 2) = l.ToString Then
                            sType = sTypeChampsFeuille(l)
                            Select Case sType
                                Case "texte"
                                    lbl.Text = FBReader.GetValue(l).ToString
                                Case "date"
                                    lbl.Text = Format(FBReader.GetDateTime(l), "d")
                                Case "heure"
                                    lbl.Text = Format(FBReader.GetDateTime(l), "t")
                                Case "heure:ss"
                                    lbl.Text = Format(FBReader.GetDateTime(l), "T")
                                Case "chemin_image"
                                    lbl.Text = FBReader.GetValue(l).ToString
                                Case "bool"
                                    ' A bool field only shows or hides its label, for "1" or "0";
                                    ' other values leave it unchanged.
                                    If FBReader.GetValue(l) = "1" Then lbl.Visible = True
                                    If FBReader.GetValue(l) = "0" Then lbl.Visible = False
                            End Select

                            If sTypeChampsFeuille(l) Like "argent*" Or sTypeChampsFeuille(l) Like "nombre*" Then
                                If sTypeChampsFeuille(l) Like "argent*" Then lbl.Text = Format(FBReader.GetValue(l), "c" & Microsoft.VisualBasic.Mid(sTypeChampsFeuille(l), 7, 1))
                                If sTypeChampsFeuille(l) Like "nombre*" Then lbl.Text = Format(FBReader.GetValue(l), "n" & Microsoft.VisualBasic.Mid(sTypeChampsFeuille(l), 7, 1))
                                lbl.TextAlign = ContentAlignment.MiddleRight
                            End If

                            If sTypeChampsFeuille(l) Like "option*" Then
                                For o = 0 To NB_TotalRadioButtonsFeuille - 1
                                    ' Shows the display text of the radio entry whose field index
                                    ' and stored value match this field.
                                    If sListeRadioButtons(o, 0) = l And sListeRadioButtons(o, 1) = FBReader.GetValue(l) Then
                                        lbl.Text = sListeRadioButtons(o, 2)
                                    End If
                                Next
                            End If

                            ' Stop at the first label for this field and go on to the image check.
                            GoTo PPP
                        End If
                    Next
                End If
PPP:
                If sTypeChampsFeuille(l) = "image" Then
                    For Each PB In PBCol
                        ' "PictureBox" is 10 characters, so the field index starts at position 11.
                        If Microsoft.VisualBasic.Mid(PB.Name, 11, 2) = l.ToString Then
                            Try
                                ' A path that cannot be loaded leaves the picture box empty
                                ' instead of failing the refresh.
                                PB.Image = Image.FromFile(FBReader.GetString(l))
                            Catch
                                PB.Image = Nothing
                            End Try
                        End If
                    Next
                End If
            Next
            Try
                ' Column 0 of the reader becomes the current key; any failure sets 0.
                NoSeqEnCours = FBReader.GetValue(0)
            Catch ex As Exception
                NoSeqEnCours = 0
            End Try

            ' E.g. selected index 2 in a 10-row grid shows "Enreg. 3 de 10".
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
        Else
            ' Nothing is selected: blank every sheet label and show "Aucun".
            For l = 0 To NB_ChampsFeuille - 1
                For Each c In Me.Controls
                    If c.Name = "Lbl_Feuille" & l.ToString Then c.Text = "" : Exit For
                Next
            Next

            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If
    End Sub

    ''' <summary>
    ''' Counts the selected rows, then stores them in grid order (not click order), e.g. rows 2 and
    ''' 5 with keys 40 and 41 give (0,0)=2, (1,0)=40, (0,1)=5, (1,1)=41.
    ''' </summary>
    Sub RemplirTabl_sTablSelectedRows()
        NB_SelectedRowsEnCours = 0
        For k = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(k).Selected = True Then NB_SelectedRowsEnCours = NB_SelectedRowsEnCours + 1
        Next

        ' With no selection the second dimension is empty, and the loops of the callers run zero
        ' times.
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)

        Dim j As Integer
        j = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                sTablSelectedRows(0, j) = i
                sTablSelectedRows(1, j) = DataGridView1.Rows(i).Cells(7).Value
                j = j + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the time sheet of the warning's employee, using NoSeqEnCours (the sheet's current
    ''' record) rather than the clicked cell, and sets gNoEmplEnCours and DateDebutPeriodeProbleme
    ''' for that dialog.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim FBReader As OleDbDataReader = Nothing

        LectureFBReader(FBReader, "SELECT avNoEmpl, avDateDebutPeriodeProbleme FROM Avertissements WHERE avNoSeq = " & NoSeqEnCours.ToString, Nothing)
        If Not FBReader.Read() Then FBReader.Close() : Exit Sub
        gNoEmplEnCours = FBReader.GetValue(0)
        DateDebutPeriodeProbleme = FBReader.GetDateTime(1)
        FBReader.Close()

        Dim NIP As String

        ' Access level 1 blocks time sheets entirely, before any NIP check.
        If gNA_FeuilleTemps = 1 Then MsgBox(ml_string(653, "Vous n'avez pas les droits d'accès aux feuilles de temps!"), MsgBoxStyle.Critical, ml_string(654, "SelsaTor")) : Exit Sub
        If gNoEmplEnCours > 0 Then
            'Lecture du NIP de l'employé
            LectureFBReader(FBReader, "SELECT emNIP FROM Employes WHERE emNoSeq = " & gNoEmplEnCours.ToString, Nothing)
            FBReader.Read()
            NIP = UCase$(FBReader.GetString(0))
            FBReader.Close()

            If NIP.ToString.Length > 0 Then
                If gNA_FeuilleTemps = 2 Then
                    ' At level 2 an employee with a NIP must have it entered; the prompt repeats
                    ' until it matches or the user cancels, and cancelling resets both globals and
                    ' leaves without opening the time sheet.
                    While gNIPEnCours <> NIP
                        ' Assigning Nothing to the form's default instance makes the next access
                        ' create a fresh dialog.
                        Frm_InputNIP = Nothing
                        Frm_InputNIP.ShowDialog()
                        If gbAnnulationEntreeFeuilleTemps Then
                            gNIPEnCours = ""
                            gbAnnulationEntreeFeuilleTemps = False
                            Exit Sub
                        Else
                            If gNIPEnCours <> NIP Then MsgBox(ml_string(655, "Le NIP saisi est invalide!"), MsgBoxStyle.OkOnly, ml_string(648, "Erreur!"))
                        End If
                    End While
                End If

                ' Clears the accepted NIP so the next time sheet asks for it again.
                gNIPEnCours = ""
                gbAnnulationEntreeFeuilleTemps = False

                ' bProvFrm_Avertissements is true only while the time-sheet dialog is open from
                ' this form.
                bProvFrm_Avertissements = True
                Frm_FeuilleTemps = Nothing
                Frm_FeuilleTemps.ShowDialog(Frm_Main)
                bProvFrm_Avertissements = False
            Else
                bProvFrm_Avertissements = True
                Frm_FeuilleTemps = Nothing
                Frm_FeuilleTemps.ShowDialog(Frm_Main)
                bProvFrm_Avertissements = False
            End If

            ' Saves the selection before rebinding so RefreshGrid can restore it by index.
            RemplirTabl_sTablSelectedRows()
            RefreshGrid(False, True)
        End If

    End Sub

    ''' <summary>
    ''' A click or a key can change the selected row without a rebind, so the sheet and NoSeqEnCours
    ''' are read again from the new row.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        RefreshFeuille()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille()
    End Sub

    ''' <summary>
    ''' Sets the shared globals gNoSeqEnCours and gActionEnCours before FeuilleAjoutModif is shown
    ''' as a modal dialog.
    ''' </summary>
    Public Sub AjouterEnreg()
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()
    End Sub

    Sub ModifierEnreg()
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)

    End Sub

    ''' <summary>
    ''' Runs on language change; the sheet is redrawn only while the form is visible.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(834, "Gestion des avertissements")
        Me.GroupBox1.Text = ml_string(29, "Recherche")
        If Visible Then RefreshFeuille()
        Me.LblAff_Rech0.Text = ml_string(190, "# Empl. :")
    End Sub

    ''' <summary>
    ''' The language handler is static, so it is removed in Disposed; otherwise the event would keep
    ''' calling a disposed form.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' Appel requis par le concepteur.
        InitializeComponent()

        ' Ajout des gestionnaires d'événement
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_Avertissements_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub ChkBox_Verifies_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBox_Verifies.CheckedChanged
    End Sub

    ''' <summary>
    ''' Copies the box state to the saved global, but only while the form is visible.
    ''' </summary>
    Private Sub ChkBox_Verifies_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_Verifies.CheckStateChanged
        If Me.Visible Then
            If ChkBox_Verifies.Checked = True Then gs19ChkBox_AvertIndVerif = 1 Else gs19ChkBox_AvertIndVerif = 0
        End If
    End Sub

    ''' <summary>
    ''' Click comes after the check state has toggled, so the refresh reads the new state.
    ''' </summary>
    Private Sub ChkBox_Verifies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_Verifies.Click
        RefreshGrid()
    End Sub

    Private Sub ChkBox_NonVerifies_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBox_NonVerifies.CheckedChanged

    End Sub

    Private Sub ChkBox_NonVerifies_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_NonVerifies.CheckStateChanged
        If Me.Visible Then
            If ChkBox_NonVerifies.Checked = True Then gs18ChkBox_AvertIndNonVerif = 1 Else gs18ChkBox_AvertIndNonVerif = 0
        End If
    End Sub

    Private Sub ChkBox_NonVerifies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_NonVerifies.Click
        RefreshGrid()
    End Sub

    Private Sub Frm_Avertissements_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    ''' <summary>
    ''' Runs one query per grid row on its AVNOSEQ cell: white for avIndVerif 0, LawnGreen for 1,
    ''' while other values keep the current colour.
    ''' </summary>
    Sub RefreshCouleurDataGrid()
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            LectureFBReader(FBReader, "SELECT avIndVerif FROM Avertissements WHERE avNoSeq = " & DataGridView1.Rows(i).Cells("AVNOSEQ").Value, Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) = 0 Then DataGridView1.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.White
            If FBReader.GetValue(0) = 1 Then DataGridView1.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LawnGreen
            FBReader.Close()
        Next

    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so the colours are applied again from each row's key.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        RefreshCouleurDataGrid()
    End Sub

    ''' <summary>
    ''' The context menu items and buttons all call the same Public routines.
    ''' </summary>
    Private Sub MarquéCommeÉtantVérifiéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarquéCommeÉtantVérifiéToolStripMenuItem.Click
        MarquerVerifie()
    End Sub

    ''' <summary>
    ''' Sets avIndVerif to 1 for each selected key, then refreshes.
    ''' </summary>
    Public Sub MarquerVerifie()
        RemplirTabl_sTablSelectedRows()
        For i As Integer = 0 To NB_SelectedRowsEnCours - 1
            ExecuteQuery("UPDATE Avertissements SET avIndVerif = 1 WHERE avNoSeq = " & sTablSelectedRows(1, i))
        Next

        ' Refreshes with the first selected index as target row; if the filter now hides the
        ' updated rows, that index holds the following record. Index 0 or a single-row grid falls
        ' back to a plain refresh.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)
        Else
            RefreshGrid()
        End If
    End Sub

    ''' <summary>
    ''' Same as MarquerVerifie, but writes avIndVerif = 0.
    ''' </summary>
    Public Sub MarquerNonVerifie()
        RemplirTabl_sTablSelectedRows()
        For i As Integer = 0 To NB_SelectedRowsEnCours - 1
            ExecuteQuery("UPDATE Avertissements SET avIndVerif = 0 WHERE avNoSeq = " & sTablSelectedRows(1, i))
        Next

        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)
        Else
            RefreshGrid()
        End If
    End Sub

    ''' <summary>
    ''' For each selected warning, creates one message with the warning text and the current date,
    ''' then links it to the warning's employee.
    ''' </summary>
    Public Sub EnvoyerRappel()
        RemplirTabl_sTablSelectedRows()

        For i As Integer = 0 To NB_SelectedRowsEnCours - 1

            LectureFBReader(FBReader, "SELECT avNoEmpl, avMessage FROM Avertissements WHERE " & " avNoSeq = " & sTablSelectedRows(1, i), Nothing)
            FBReader.Read()
            Dim NoEmpl As Long = FBReader.GetValue(0)
            Dim MessageTxt As String = FBReader.GetString(1)
            FBReader.Close()
            ' Apostrophes in the text go through CheckApos before the text is embedded in the SQL
            ' literal.
            ExecuteQuery("INSERT INTO Messages (mesDateCreation, mesMessage) VALUES(" & FormatDateDBase(Date.Now, "") & ", '" & CheckApos(MessageTxt) & "')")
            ' The new message's key is read back as the highest mesNoSeq, and that key is what the
            ' MessagesEmpl link row uses.
            LectureFBReader(FBReader, "SELECT MAX(mesNoSeq) FROM Messages", Nothing)
            FBReader.Read()
            Dim NoMessage As Long = FBReader.GetValue(0)
            FBReader.Close()
            ExecuteQuery("INSERT INTO MessagesEmpl (mempNoMessage, mempNoEmpl) VALUES(" & NoMessage.ToString & ", " & NoEmpl.ToString & ")")
        Next
        ' The confirmation appears even when no rows were selected and nothing was sent.
        MsgBox(ml_string(851, "Le message a été envoyé!"), MsgBoxStyle.Information, ml_string(852, "Message envoyé!"))
    End Sub

    ''' <summary>
    ''' Deletes the selected warnings after a Yes/No confirmation, then refreshes at the first
    ''' selected index as in MarquerVerifie.
    ''' </summary>
    Public Sub SupprimerAvertissements()
        RemplirTabl_sTablSelectedRows()

        If NB_SelectedRowsEnCours > 0 Then
            ' The question is only asked when something is selected; with no selection the delete
            ' loop runs zero times.
            Dim s As String = MsgBox(ml_string(242, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case s
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If

        For i As Integer = 0 To NB_SelectedRowsEnCours - 1
            ExecuteQuery("DELETE FROM Avertissements WHERE avNoSeq = " & sTablSelectedRows(1, i))
        Next

        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index)
        Else
            RefreshGrid()
        End If
    End Sub

    Private Sub MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarquéLesAvertissementsSélectionnésCommeÉtantNONVÉRIFIÉSToolStripMenuItem.Click
        MarquerNonVerifie()
    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        SupprimerAvertissements()
    End Sub

    Private Sub btnMarquerVerifie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarquerVerifie.Click
        MarquerVerifie()
    End Sub

    Private Sub btnMarquerNonVerifie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarquerNonVerifie.Click
        MarquerNonVerifie()
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick

    End Sub

    Private Sub EnvoyerUnMessageÀLemployéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnvoyerUnMessageÀLemployéToolStripMenuItem.Click
        EnvoyerRappel()
    End Sub

    Private Sub btnEnvoiMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnvoiMessage.Click
        EnvoyerRappel()
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub
End Class
