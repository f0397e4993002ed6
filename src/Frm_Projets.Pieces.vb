' Manages the project parts grid on the project form. Selecting a row, by mouse or keyboard,
' stores that part's sequence number in NoSeqEnCoursPiecesProjets. Deleting first copies the
' selected rows into sTablSelectedRowsPiecesProjets. It then removes each part that has no invoice
' number and reloads the grid and the profitability frame. Other handlers open the add, modify,
' Excel import and invoicing forms, and save the splitter position to the configuration file.
Option Strict Off
Option Explicit On

Imports iGrid = TenTec.Windows.iGridLib.iGrid
Imports iGCellStyle = TenTec.Windows.iGridLib.iGCellStyle
Imports iGColPattern = TenTec.Windows.iGridLib.iGColPattern
Imports iGCellType = TenTec.Windows.iGridLib.iGCellType
Imports iGTextAlign = TenTec.Windows.iGridLib.iGContentAlignment
Imports iGColHdrTextAlign = TenTec.Windows.iGridLib.iGContentAlignment
Imports DevExpress.XtraReports.UI

Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

#Region "Declarations..."

#End Region

    ''' <summary>
    ''' Looks up pipNoSeq in the database for the first selected grid row and makes it the current
    ''' part. It sets 0 when no row is selected, so 0 means "no current part".
    ''' </summary>
    Public Sub RefreshNoSeqPiecesProjets()
        Dim aLabels As New List(Of Label)
        Dim aPictureBoxs As New List(Of PictureBox)

        If dgvPiecesProjets.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, "SELECT pipNoSeq FROM PiecesProjets" + " WHERE pipNoSeq = " & dgvPiecesProjets.SelectedRows.Item(0).Cells.Item("NoSeq").Value)
            FBReader.Read()
            NoSeqEnCoursPiecesProjets = FBReader.GetValue(0)
        Else
            NoSeqEnCoursPiecesProjets = 0
        End If

    End Sub

    ''' <summary>
    ''' Confirmation is asked only when at least one row is selected. Each selected part is then
    ''' checked on its own, so invoiced parts are kept with a warning while the others in the same
    ''' selection are still deleted.
    ''' </summary>
    Private Sub btnSupprimerPiecesProjets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupprimerPiecesProjets.Click
        Dim sMessage2 As String
        Dim Rep As String
        Dim a As Integer

        RemplirTabl_sTablSelectedRowsPiecesProjets()

        If NB_SelectedRowsEnCoursPiecesProjets > 0 Then
            ' MsgBox returns a result that is turned into a string here, so the Select compares it
            ' against the string form of vbNo and vbCancel.
            sMessage2 = CStr(MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo))
            Rep = sMessage2

            Select Case Rep
                Case CStr(vbNo)
                    Exit Sub
                Case CStr(vbCancel)
                    Exit Sub
            End Select
        End If

        ' With no selection the upper bound is -1, so the loop does not run, but the grid and
        ' profitability frame are still refreshed.
        For a = 0 To NB_SelectedRowsEnCoursPiecesProjets - 1
            LectureFBReader(FBReader, "SELECT pipNoFacture FROM PiecesProjets WHERE pipNoSeq = " & CStr(sTablSelectedRowsPiecesProjets(1, a)))
            FBReader.Read()

            ' Any invoice number above zero blocks deletion. The shared reader is closed on both
            ' branches before the next query or DELETE runs.
            If FBReader.GetValue(0) > 0 Then '' 1xxxx
                MsgBox(ml_string(1308, "Impossible de supprimer cet enregistrement car il est déjà facturé."), MsgBoxStyle.Exclamation, ml_string(571, "Attention"))
                FBReader.Close()
            Else '' 2xxxx
                FBReader.Close()

                ExecuteQuery("DELETE FROM PiecesProjets" + " WHERE pipNoSeq = " & CStr(sTablSelectedRowsPiecesProjets(1, a)))
            End If
        Next

        RefreshDatagridPiecesProjets(NoSeqEnCours, False, False, True, False)

        RefreshFrameRentabilite()
    End Sub

    ''' <summary>
    ''' Fills a two-row array with one column per selected grid row, in grid order. Row 0 holds the
    ''' grid index and row 1 holds the NoSeq cell value. Example: if grid rows 1 and 4 are selected,
    ''' the count is 2, (0,0)=1, (0,1)=4, and row 1 of the array holds their NoSeq values.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsPiecesProjets()
        Dim Row As Integer
        Dim a As Integer

        NB_SelectedRowsEnCoursPiecesProjets = 0
        For Row = 0 To dgvPiecesProjets.RowCount - 1  'Balaie toutes les rangées
            If dgvPiecesProjets.Rows(Row).Selected Then
                NB_SelectedRowsEnCoursPiecesProjets = NB_SelectedRowsEnCoursPiecesProjets + 1
            End If
        Next Row

        ' The rows are counted first so the array can be sized exactly. Zero selected rows gives
        ' an upper bound of -1, which is an empty second dimension.
        ReDim sTablSelectedRowsPiecesProjets(1, NB_SelectedRowsEnCoursPiecesProjets - 1)

        a = 0
        For Row = 0 To dgvPiecesProjets.RowCount - 1  'Balaie toutes les rangées
            If dgvPiecesProjets.Rows(Row).Selected Then
                sTablSelectedRowsPiecesProjets(0, a) = Row
                sTablSelectedRowsPiecesProjets(1, a) = dgvPiecesProjets.Rows(Row).Cells.Item("NoSeq").Value
                a = a + 1
            End If
        Next Row
    End Sub

    Private Sub btnAjouterPiecesProjets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAjouterPiecesProjets.Click
        AjouterPiecesProjets()
    End Sub

    Private Sub btnModifierPiecesProjets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifierPiecesProjets.Click
        ModifierPiecesProjets()
    End Sub

    ''' <summary>
    ''' Double-clicking a cell does the same thing as the Modify button.
    ''' </summary>
    Private Sub dgvPiecesProjets_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPiecesProjets.CellDoubleClick
        ModifierPiecesProjets()
    End Sub

    ''' <summary>
    ''' Mouse-up and key-up both resync the current part after the selection may have changed.
    ''' </summary>
    Private Sub dgvPiecesProjets_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvPiecesProjets.CellMouseUp
        RefreshNoSeqPiecesProjets()
    End Sub

    Private Sub dgvPiecesProjets_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvPiecesProjets.KeyUp
        RefreshNoSeqPiecesProjets()
    End Sub

    ''' <summary>
    ''' The import type depends on the gCust_pelratix flag, and the current project number is passed
    ''' before the modal dialog opens. Once it closes, the grid and the current part are reloaded.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        If gCust_pelratix = 1 Then
            Frm_ImportExcel.sTypeImportation = "SPECIAL_PiecesETProjets"
        Else
            Frm_ImportExcel.sTypeImportation = "PiecesProjets"
        End If
        Frm_ImportExcel.iNoProjetEnCours = NoSeqEnCours
        Frm_ImportExcel.ShowDialog()

        RefreshDatagridPiecesProjets(NoSeqEnCours, False, False, True, False)
        RefreshNoSeqPiecesProjets()

    End Sub

    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As System.Object, e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' The position is saved only after the form has finished loading, so splitter moves during
        ' layout do not overwrite the stored value. It goes into slot 39 and the whole array is
        ' rewritten to config.cfg.
        If Me.bFormLoadFini = True Then
            g39SplitContainerProjets_SplitterDistance = Me.SplitContainer1.SplitterDistance
            REM ON SAUVE LES CHANGEMENTS (EX: ON ÉCRIT LE FICHIER "CONFIG.CFG").
            gTablFichier(39) = g39SplitContainerProjets_SplitterDistance.ToString
            WriteFile("config.cfg", gTablFichier)
        End If
    End Sub

    Private Sub Chk_PrintPIECES_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Chk_PrintPIECES.CheckedChanged
        RefreshControlesRapportPIECES()
    End Sub

    Private Sub btnAccesFacturation_Click(sender As System.Object, e As System.EventArgs) Handles btnAccesFacturation.Click
        ' The invoicing form is shown with this form as its owner. Any exception from showing or
        ' focusing it is ignored.
        Try
            Frm_Facturation.Show(Me)
            Frm_Facturation.Focus()
        Catch myerror As Exception
            REM ON NE FAIT RIEN DU TOUT.
        End Try
    End Sub

    Private Sub btnGenererFacture_Click(sender As System.Object, e As System.EventArgs) Handles btnGenererFacture.Click
        ' The global action code is set before the modal invoice dialog opens.
        gActionEnCours = 2 REM AVEC FACTURE
        Frm_FactureTauxFixeAjoutModif.ShowDialog()
    End Sub

End Class
