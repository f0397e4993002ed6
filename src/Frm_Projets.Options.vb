' Runs the project form's option and action controls. Report check boxes copy their state into
' shared numeric report flags, but only while the form is visible. The restore and
' permanent-delete buttons act on the keys gathered by RemplirTabl_sTablSelectedRows and then
' refresh the main grid. Parts attached to a project are added or edited through a modal dialog.
' Before it opens, the action code is placed in gActionPiecesProjetsEnCours and the part sequence
' number in gNoSeqPiecesProjetsEnCours, and the profitability frame is refreshed after it closes.
' RefreshDatagridPiecesProjets reloads the parts grid, keeps the user's sort, formats the columns,
' restores the selection and then colours invoiced rows.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Text


Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    Private Sub DataGridViewDocuments_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewDocuments.CellContentClick

    End Sub

    Private Sub DataGridViewDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewDocuments.Click

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening


    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        OpenFileImage()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        OpenFileDoc()

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Passes 0, the same value the print button of the revenue report passes to
        ' LanceImpressionRevenus; the show button there passes 1.
        LanceImpression(0)

    End Sub

    Private Sub chkAffCoutMDO_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffCoutMDO.CheckStateChanged
        ' The check box state is copied into the shared flag only while the form is visible, so
        ' state changes made while it is hidden leave g6RappProjetAffCout as it was; checked
        ' stores 1, unchecked stores 0.
        If Me.Visible Then
            If chkAffCoutMDO.Checked Then
                g6RappProjetAffCout = 1
            Else
                g6RappProjetAffCout = 0
            End If
        End If

    End Sub

    Private Sub chkAffDetailMDO_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailMDO.CheckStateChanged
        ' Same visibility-guarded copy, storing 1 or 0 in g7RappProjetImpDetail.
        If Me.Visible Then
            If chkAffDetailMDO.Checked Then
                g7RappProjetImpDetail = 1
            Else
                g7RappProjetImpDetail = 0
            End If
        End If
    End Sub

    Private Sub chkAffDetailDEP_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailDEP.CheckStateChanged
        ' Same visibility-guarded copy, storing 1 or 0 in g25RappProjetImpDetailDEP.
        If Me.Visible Then
            If chkAffDetailDEP.Checked Then
                g25RappProjetImpDetailDEP = 1
            Else
                g25RappProjetImpDetailDEP = 0
            End If
        End If
    End Sub


    Private Sub chkAffDetailPIECES_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffDetailPIECES.CheckStateChanged
        ' Same visibility-guarded copy, storing 1 or 0 in g36RappProjetImpDetailPIECES.
        If Me.Visible Then
            If chkAffDetailPIECES.Checked Then
                g36RappProjetImpDetailPIECES = 1
            Else
                g36RappProjetImpDetailPIECES = 0
            End If
        End If
    End Sub


    Private Sub ChkBox_ProjetsEnCours_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_ProjetsEnCours.CheckStateChanged
        ' Stores the project filter state as 1 or 0 in gs16ChkBox_ProjetsEnCours, but only while
        ' the form is visible.
        If Me.Visible Then
            If ChkBox_ProjetsEnCours.Checked Then
                gs16ChkBox_ProjetsEnCours = 1
            Else
                gs16ChkBox_ProjetsEnCours = 0
            End If
        End If
    End Sub

    Private Sub ChkBox_ProjetsEnCours_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_ProjetsEnCours.Click
        ' A WinForms check box toggles its state before raising Click, so the CheckStateChanged
        ' handler has already updated the filter flag when the grid is reloaded here.
        RefreshGrid(0, 0, 0, 0, 0, 0)


    End Sub

    Private Sub ChkBox_ProjetsFermes_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_ProjetsFermes.CheckStateChanged
        ' Stores the filter state as 1 or 0 in gs17ChkBox_ProjetsFermes, but only while the form
        ' is visible.
        If Me.Visible Then
            If ChkBox_ProjetsFermes.Checked Then
                gs17ChkBox_ProjetsFermes = 1
            Else
                gs17ChkBox_ProjetsFermes = 0
            End If
        End If
    End Sub


    Private Sub ChkBox_ProjetsFermes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_ProjetsFermes.Click
        ' Reloads the grid after the flag update made in ChkBox_ProjetsFermes_CheckStateChanged.
        RefreshGrid(0, 0, 0, 0, 0, 0)


    End Sub


    Private Sub btnRestaurer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestaurer.Click
        Dim I As Integer
        Dim rep As String

        ' Fills NB_SelectedRowsEnCours and the two-dimensional sTablSelectedRows from the grid
        ' selection. Index 1 of the first dimension holds the project key used in the queries
        ' below.
        RemplirTabl_sTablSelectedRows()

        If NB_SelectedRowsEnCours > 0 Then

            ' With the YesNo style only Yes or No can come back, so answering No is the way out.
            ' If no row is selected, no question is asked and the loop below runs zero times.
            rep = MsgBox(MLString.ml_string(779, "Êtes-vous certain de vouloir restaurer le(les) projets(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case rep
                Case vbNo
                    Exit Sub

                Case vbCancel
                    Exit Sub
            End Select
        End If

        ' Each selected project gets pjEtat = 1 in the table named by sTableSeule, matched on the
        ' field in sChampsRef. The key is inserted without quotes, so it must be a numeric
        ' literal.
        For I = 0 To NB_SelectedRowsEnCours - 1

            ExecuteQuery("UPDATE " & sTableSeule & " SET pjEtat = 1 WHERE " & sChampsRef & " = " & sTablSelectedRows(1, I))

        Next

        ' If the grid has more than one row and a selection, the index of the first selected row
        ' is passed as the fifth argument. For example, a selection starting at row 4 gives
        ' RefreshGrid(0, 0, 0, 0, 4, 0); otherwise every argument is 0.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(0, 0, 0, 0, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid(0, 0, 0, 0, 0, 0)
        End If

    End Sub

    Private Sub ChkBox_ProjetsEnCours_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_ProjetsEnCours.CheckedChanged

    End Sub

    Private Sub ChkBox_ProjetsFermes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_ProjetsFermes.CheckedChanged

    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ' Row colouring of the main grid is reapplied after each sort.
        RefreshCouleurDataGrid()
    End Sub

    Private Sub DataGridView1_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DataGridView1.SortCompare


    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click

        Me.Close()
    End Sub

    Private Sub btnShowRevDep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowRevDep.Click
        ' Mode 1 is used by the show button and mode 0 by the print button that follows.
        LanceImpressionRevenus(1)
    End Sub

    Private Sub btnPrintRevDep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintRevDep.Click
        LanceImpressionRevenus(0)
    End Sub

    Private Sub btnSupprimerDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerDef.Click
        Dim I As Integer
        Dim rep As String


        ' Builds the same selection table as the restore button. Index 1 of the first dimension
        ' holds the key of each project to delete.
        RemplirTabl_sTablSelectedRows()

        If NB_SelectedRowsEnCours > 0 Then

            ' Deletion needs two Yes answers in a row: the general confirmation, then the warning
            ' that time entries and costs are lost for good. A No at either step returns before
            ' anything is deleted.
            rep = MsgBox(MLString.ml_string(879, "Êtes-vous certain de vouloir supprimer le(les) projets(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case rep
                Case vbYes
                    rep = MsgBox(MLString.ml_string(880, "ATTENTION! Ce projet sera supprimé définitivement ainsi que tout les temps des employés y étant associé. Ces données de temps et de coûts ne pourront plus être utilisées pour la génération de rapports éventuels. Êtes-vous certain de vouloir continuer?"), MsgBoxStyle.YesNo)
                    Select Case rep
                        Case vbNo
                            Exit Sub

                        Case vbCancel
                            Exit Sub
                    End Select
                Case vbNo
                    Exit Sub

                Case vbCancel
                    Exit Sub

            End Select
        End If


        ' For each selected project, the project row is removed first, then every row in the
        ' dependent tables sharing its number: time entries, revenues, expenses, documents, photos
        ' and parts. Each statement is sent separately through ExecuteQuery.
        For I = 0 To NB_SelectedRowsEnCours - 1

            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, I))
            ExecuteQuery("DELETE FROM EnregTemps WHERE etNoProjets = " & sTablSelectedRows(1, I))
            ExecuteQuery("DELETE FROM Revenus WHERE revNoProjet = " & sTablSelectedRows(1, I))
            ExecuteQuery("DELETE FROM Depenses WHERE depNoProjet = " & sTablSelectedRows(1, I))
            ExecuteQuery("DELETE FROM DocumentsProjets WHERE dpNoProjet = " & sTablSelectedRows(1, I))
            ExecuteQuery("DELETE FROM PhotosProjets WHERE ppNoProjet = " & sTablSelectedRows(1, I))
            ExecuteQuery("DELETE FROM PiecesProjets WHERE pipNoProjet = " & sTablSelectedRows(1, I))

        Next

        ' Re-selects the row index of the first selected row after the reload, as the restore
        ' button does, or passes zeros when the grid has one row or none.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(0, 0, 0, 0, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid(0, 0, 0, 0, 0, 0)
        End If

    End Sub

    Private Sub Lbl_Feuille5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only shows where the project number rule is set; it changes nothing.
        MsgBox(MLString.ml_string(887, "Pour définir quel numéro de projet doit être utilisé, rendez-vous dans le menu 'Options - Paramètres'"))
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Cmb_GroupMDO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_GroupMDO.SelectedIndexChanged
        ' Recolours the iGrid whenever the grouping choice changes.
        RefreshColorIGrid()
    End Sub

    Private Sub DataGridViewDEP_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewDEP.CellContentClick
    End Sub


    Private Sub DataGridViewDEP_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewDEP.ColumnHeaderMouseClick

        ' The selection is cleared before recolouring so that selected rows do not hide the
        ' colours just reapplied after the header-click sort.
        DataGridViewDEP.ClearSelection()
        RefreshColorDatagridDEP()
    End Sub

    Private Sub dgvPiecesProjets_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvPiecesProjets.ColumnHeaderMouseClick

        Me.dgvPiecesProjets.ClearSelection()
        RefreshColorDatagridPiecesProjets()
    End Sub


    Private Sub IGrid1_ColHdrClick(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGColHdrClickEventArgs) Handles IGrid1.ColHdrClick
        RefreshColorIGrid()
    End Sub

    Private Sub DataGridViewDEP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewDEP.Validated
    End Sub

    Private Sub DataGridViewDEP_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGridViewDEP.Paint
        ' Paint fires on every redraw, so this flag limits the colouring pass to the first paint.
        ' It is set to 1, which counts as true, and nothing here clears it again.
        If Not bPaintDEPUneFois Then
            RefreshColorDatagridDEP()
            bPaintDEPUneFois = 1
        End If

    End Sub
    Private Sub dgvPiecesProjets_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvPiecesProjets.Paint
        ' Same once-only colouring on first paint for the parts grid, guarded by
        ' bPaintPiecesProjetsUneFois.
        If Not bPaintPiecesProjetsUneFois Then
            RefreshColorDatagridPiecesProjets()
            bPaintPiecesProjetsUneFois = 1
        End If

    End Sub


    Private Sub DataGridViewImages_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewImages.CellContentClick

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub btnShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

    End Sub


    Private Sub Chk_PrintMDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_PrintMDO.CheckedChanged
        ' Fires on every change, even while the form is hidden, unlike the visibility-guarded flag
        ' handlers, so the enabled state of the controls always follows the box.
        RefreshControlesRapport()
    End Sub

    ''' <summary>
    ''' Enables the labour report options (combo, detail and cost boxes, group box and both buttons)
    ''' only while Chk_PrintMDO is checked, and disables them all otherwise.
    ''' </summary>
    Public Sub RefreshControlesRapport()

        If Chk_PrintMDO.Checked = True Then
            Me.Label1.Enabled = True
            Me.ComboBox1.Enabled = True
            Me.chkAffDetailMDO.Enabled = True
            Me.chkAffCoutMDO.Enabled = True
            Me.GroupBox3.Enabled = True
            Me.btnDetailTemps.Enabled = True
            Me.Button1.Enabled = True
        Else
            Me.Label1.Enabled = False
            Me.ComboBox1.Enabled = False
            Me.chkAffDetailMDO.Enabled = False
            Me.chkAffCoutMDO.Enabled = False
            Me.GroupBox3.Enabled = False
            Me.btnDetailTemps.Enabled = False
            Me.Button1.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' Same pattern for the expense report options, driven by Chk_PrintDEP.
    ''' </summary>
    Public Sub RefreshControlesRapportDEP()

        If Chk_PrintDEP.Checked = True Then
            Me.Label10.Enabled = True
            Me.CmbGroupeDEP.Enabled = True
            Me.chkAffDetailDEP.Enabled = True
            Me.chkAffCoutDEP.Enabled = True
        Else
            Me.Label10.Enabled = False
            Me.CmbGroupeDEP.Enabled = False
            Me.chkAffDetailDEP.Enabled = False
            Me.chkAffCoutDEP.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Same pattern for the parts report options, driven by Chk_PrintPIECES.
    ''' </summary>
    Public Sub RefreshControlesRapportPIECES()

        If Chk_PrintPIECES.Checked = True Then
            Me.chkAffDetailPIECES.Enabled = True
            Me.chkAffCoutPIECES.Enabled = True
        Else
            Me.chkAffDetailPIECES.Enabled = False
            Me.chkAffCoutPIECES.Enabled = False
        End If


    End Sub


    Private Sub chkAffDetailMDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffDetailMDO.CheckedChanged

    End Sub

    Private Sub chkAffCoutMDO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffCoutMDO.CheckedChanged

    End Sub

    Private Sub chkAffCoutDEP_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffCoutDEP.CheckStateChanged
        ' Stores 1 or 0 in g26RappProjetImpCoutDEP, but only while the form is visible.
        If Me.Visible = True Then
            If chkAffCoutDEP.Checked = True Then
                g26RappProjetImpCoutDEP = 1
            Else
                g26RappProjetImpCoutDEP = 0
            End If
        End If
    End Sub

    Private Sub chkAffCoutPIECES_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAffCoutPIECES.CheckStateChanged
        ' Stores 1 or 0 in g37RappProjetImpCoutPIECES, but only while the form is visible.
        If Me.Visible = True Then
            If chkAffCoutPIECES.Checked = True Then
                g37RappProjetImpCoutPIECES = 1
            Else
                g37RappProjetImpCoutPIECES = 0
            End If
        End If
    End Sub

    Private Sub chkAffDetailDEP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAffDetailDEP.CheckedChanged

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub Chk_PrintMDO_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintMDO.CheckStateChanged
        ' Stores 1 or 0 in g27RappProjetImpMDO while visible. The enabling of the matching
        ' controls is done separately, in the CheckedChanged handler.
        If Me.Visible = True Then
            If Chk_PrintMDO.Checked = True Then
                g27RappProjetImpMDO = 1
            Else
                g27RappProjetImpMDO = 0
            End If
        End If
    End Sub

    Private Sub Chk_PrintDEP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_PrintDEP.CheckedChanged
        ' Keeps the expense option controls in step with the box, whether the form is visible or
        ' not.
        RefreshControlesRapportDEP()
    End Sub

    Private Sub Chk_PrintDEP_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintDEP.CheckStateChanged
        ' Stores 1 or 0 in g28RappProjetImpDEP, but only while the form is visible.
        If Me.Visible Then

            If Chk_PrintDEP.Checked Then
                g28RappProjetImpDEP = 1
            Else
                g28RappProjetImpDEP = 0
            End If
        End If
    End Sub

    Private Sub Chk_PrintPIECES_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintPIECES.CheckStateChanged
        ' Stores 1 or 0 in g35RappProjetImpPIECES, but only while the form is visible.
        If Me.Visible = True Then
            If Chk_PrintPIECES.Checked = True Then
                g35RappProjetImpPIECES = 1
            Else
                g35RappProjetImpPIECES = 0
            End If
        End If
    End Sub

    Private Sub Txt_Rech0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Rech0.TextChanged

    End Sub

    ''' <summary>
    ''' Builds a map search query from the address labels and opens it in the browser; any exception
    ''' is shown in a message box instead of being raised.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Try

            ' Init
            Dim sAdrLat As String = String.Empty
            Dim sAdrLong As String = String.Empty
            Dim sAdrVille As String = String.Empty
            Dim sAdrProv As String = String.Empty
            Dim sAdrPays As String = String.Empty
            Dim sAdrCP As String = String.Empty

            Dim sAdresseConcatenee As StringBuilder = New StringBuilder()
            ' Every part of the address is appended after "q=". Empty labels are skipped, so they
            ' add neither text nor separators.
            sAdresseConcatenee.Append("http://maps.google.com/maps?q=")

            ' Recuperer données
            If Lbl_Feuille11.Text <> String.Empty Then
                ' Spaces become "+" and each part is followed by ",+". For example, latitude
                ' "45.5" and city "Saint Jean" give "45.5,+Saint+Jean,+".
                sAdrLat = Lbl_Feuille11.Text.Replace(" ", "+")
                sAdresseConcatenee.Append(sAdrLat & ",+")
            End If

            If Lbl_Feuille12.Text <> String.Empty Then
                sAdrLong = Lbl_Feuille12.Text.Replace(" ", "+")
                sAdresseConcatenee.Append(sAdrLong & ",+")
            End If

            If Lbl_Feuille13.Text <> String.Empty Then
                sAdrVille = Lbl_Feuille13.Text.Replace(" ", "+")
                sAdresseConcatenee.Append(sAdrVille & ",+")
            End If

            If Lbl_Feuille14.Text <> String.Empty Then
                sAdrProv = Lbl_Feuille14.Text.Replace(" ", "+")
                sAdresseConcatenee.Append(sAdrProv & ",+")
            End If

            If Lbl_Feuille15.Text <> String.Empty Then
                ' The country comes last, so no separator follows it, and its text is appended as
                ' it stands. With the example above and "Canada", the query ends
                ' "Saint+Jean,+Canada".
                sAdrPays = Lbl_Feuille15.Text.ToString()
                sAdresseConcatenee.Append(sAdrPays)
            End If

            ' Lancer google maps
            OuvrirPageWeb(sAdresseConcatenee.ToString())

        Catch ex As System.Exception
            ' The exception text is the message; the localised string is the title.
            MessageBox.Show(ex.Message.ToString(), MLString.ml_string(1611, "Impossible d'afficher la carte"))

        End Try

    End Sub

    ''' <summary>
    ''' Adds a part to the current project. NoSeqEnCours = 0 means no project is selected, and the
    ''' method warns and stops.
    ''' </summary>
    Sub AjouterPiecesProjets()

        If NoSeqEnCours = 0 Then
            MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        Else
            ' Sequence number 0 with action code 2 sets up the dialog for a new part; the edit
            ' path uses action 1 with the selected part's number. Both values must be set before
            ' ShowDialog.
            gNoSeqPiecesProjetsEnCours = 0
            gActionPiecesProjetsEnCours = 2

            Frm_PiecesProjetsAjoutModif.ShowDialog()

            ' Runs after the modal dialog closes, whatever the user did in it, so the
            ' profitability totals reflect any part that was added.
            RefreshFrameRentabilite()
        End If

    End Sub

    Sub ModifierPiecesProjets()

        ' Returns at once when the edit button is disabled, so every caller is held to the
        ' button's state.
        If btnModifierPiecesProjets.Enabled = False Then Exit Sub

        If NoSeqEnCours = 0 Then
            MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))

            Exit Sub
        End If

        ' Fills NoSeqEnCoursPiecesProjets and the selected-row table from the parts grid
        ' selection.
        RemplirTabl_sTablSelectedRowsPiecesProjets()
        gNoSeqPiecesProjetsEnCours = NoSeqEnCoursPiecesProjets

        ' Vérifier si l'enregistrement a été facturé
        If gNoSeqPiecesProjetsEnCours > 0 Then
            ' A part is locked once invoiced: a non-null pipNoFacture greater than 0 blocks the
            ' edit. A null value or 0 lets it through. The reader is closed on both paths.
            LectureFBReader(FBReader, "SELECT pipNoFacture FROM PiecesProjets WHERE pipNoSeq = " & NoSeqEnCoursPiecesProjets.ToString(), Nothing)
            If FBReader.Read() AndAlso Not FBReader.IsDBNull(0) AndAlso FBReader.GetValue(0) > 0 Then
                MsgBox(MLString.ml_string(1307, "Impossible de modifier cet enregistrement car il est déjà facturé."), MsgBoxStyle.Exclamation, MLString.ml_string(571, "Attention"))
                FBReader.Close()
                Exit Sub
            End If
            FBReader.Close()
        End If

        ' Action code 1 means edit. If no part was selected the number stays 0, and the method
        ' ends without a message or dialog.
        gActionPiecesProjetsEnCours = 1

        If gNoSeqPiecesProjetsEnCours > 0 Then
            Frm_PiecesProjetsAjoutModif.ShowDialog()
            RefreshFrameRentabilite()
        End If

    End Sub

    ''' <summary>
    ''' The selection flags are applied in order: the modified rows, then the last row, then the
    ''' first row (the first row only when rows exist). If more than one flag is True, the later one
    ''' overrides the earlier.
    ''' </summary>
    Sub RefreshDatagridPiecesProjets(ByVal NoProjet As Integer, Optional ByVal bPointeSurEnregModifie As Boolean = False, _
                                                                Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
                                                                Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
                                                                Optional ByVal bMiseEnFormeVisuelle As Boolean = False)

        ' ####################################################################
        ' Rafraichir les donnees dans la datagridview dgvPiecesProjets
        ' Parametres :
        '           Pointer_sur_enregistrement_modifie = SEULEMENT si on retourne du mode Modification
        '           Pointer_sur_dernier_enregistrement = SEULEMENT si on retourne du mode Ajout
        '           Pointer_sur_premier_enregistrement = Les 2 autres bool sont à False
        ' ####################################################################

        Dim I As Integer
        Dim sSortdirection As String
        Dim SortedCol As DataGridViewColumn
        Dim Tri As System.Windows.Forms.SortOrder

        ' On recupere la facon dont est trier la colonne : ascendante ou descendante pour la reappliquer
        sSortdirection = ""

        ' Get the column header cell.  
        SortedCol = Me.dgvPiecesProjets.SortedColumn
        ' The sort column and order are saved before the new DataSource is bound, because the sort
        ' is reapplied afterwards from these saved values.
        Tri = Me.dgvPiecesProjets.SortOrder

        ' Déterminer le type de tri appliqué à la colonne.  
        If Tri = SortOrder.Ascending Then
            ' "1" means ascending and "2" descending. An empty string means the grid was unsorted,
            ' and no sort is reapplied.
            sSortdirection = "1"
        ElseIf Tri = SortOrder.Descending Then
            sSortdirection = "2"
        End If


        Dim tblPiecesProjets As New DataTable()

        ' QteFinale is delivered minus returned, and both totals are unit price times QteFinale.
        ' For example, 10 delivered, 2 returned and a unit cost of 5 give QteFinale 8 and
        ' CoutTotal 40. The select order fixes the column indexes 0 to 15 used below. The LEFT
        ' JOIN keeps parts with no supplier, leaving foNom null.
        FillDataGrid(tblPiecesProjets, "SELECT pipQtePrevue, pipQteLivree, pipQteRetournee, (pipQteLivree - pipQteRetournee) AS QteFinale, pipDateLivraison, piNumero, piDescription, " & _
                    "PIPCOUTUN, (PIPCOUTUN * (pipQteLivree - pipQteRetournee)) AS CoutTotal, PIPVendantUN, (PIPVendantUN * (pipQteLivree - pipQteRetournee)) AS VendantTotal, " & _
                    "foNom, PIPREFINTERNE, PIPREFCLIENT, pipNoFacture, pipNoSeq " & _
                    "FROM PiecesProjets JOIN Pieces ON PIPNOPIECES = piNoSeq " & _
                    "LEFT JOIN Fournisseurs ON piNoFournisseurs = foNoSeq " & _
                    "WHERE pipNoProjet = " & NoProjet.ToString())


        With dgvPiecesProjets

            .DataSource = tblPiecesProjets
            ' Appliquer la premiere SortedColumn et SortDirection
            If SortedCol IsNot Nothing Then
                ' Find the DataGridView column with the same name as the SortedColumn.  
                For I = 0 To .ColumnCount - 1
                    ' The saved column belongs to the previous binding, so the matching column of
                    ' the new binding is found by name.
                    If .Columns(I).Name = SortedCol.Name Then
                        SortedCol = .Columns(I)
                        Exit For
                    End If
                Next
                'Retaper la colonne triee
                If sSortdirection = "1" Then
                    .Sort(SortedCol, System.ComponentModel.ListSortDirection.Ascending)
                ElseIf sSortdirection = "2" Then
                    .Sort(SortedCol, System.ComponentModel.ListSortDirection.Descending)
                End If
            End If

            ' GESTION DES LIBELLES ET DES FORMULES DE CALCULS
            ' ######################################

            If bMiseEnFormeVisuelle Or .Columns(15).Visible Then

                ' Libellés personnalisés
                .Columns(0).HeaderText = MLString.ml_string(1583, "Qté. prévue")
                .Columns(1).HeaderText = MLString.ml_string(1584, "Qté. livrée")
                .Columns(2).HeaderText = MLString.ml_string(1585, "Qté. retournée")
                .Columns(3).HeaderText = MLString.ml_string(1586, "Qté. finale")

                .Columns(4).HeaderText = MLString.ml_string(1587, "Date livraison")
                .Columns(5).HeaderText = MLString.ml_string(47, "Numéro")
                .Columns(6).HeaderText = MLString.ml_string(43, "Description")
                .Columns(7).HeaderText = MLString.ml_string(1310, "Coût un.")
                .Columns(8).HeaderText = MLString.ml_string(1309, "Coût total")
                .Columns(9).HeaderText = MLString.ml_string(1589, "Prix de vente un.")
                .Columns(10).HeaderText = MLString.ml_string(1590, "Prix de vente total")
                .Columns(11).HeaderText = MLString.ml_string(1352, "Fournisseurs")
                .Columns(12).HeaderText = MLString.ml_string(1083, "Réf. interne")
                .Columns(13).HeaderText = MLString.ml_string(1082, "Réf. client")

                .Columns(0).DefaultCellStyle.Format = "n2"
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(1).DefaultCellStyle.Format = "n2"
                .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(2).DefaultCellStyle.Format = "n2"
                .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(3).DefaultCellStyle.Format = "n2"
                .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(4).DefaultCellStyle.Format = "d"
                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Prices use currency format with the decimal count from gNbreDecimalePrixPieces.
                ' For example, 3 gives "c3", which shows three decimals.
                .Columns(7).DefaultCellStyle.Format = "c" & gNbreDecimalePrixPieces.ToString()
                .Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(8).DefaultCellStyle.Format = "c" & gNbreDecimalePrixPieces.ToString()
                .Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(9).DefaultCellStyle.Format = "c" & gNbreDecimalePrixPieces.ToString()
                .Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(10).DefaultCellStyle.Format = "c" & gNbreDecimalePrixPieces.ToString()
                .Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Libellés personnalisés
                .Columns(0).HeaderText = MLString.ml_string(1583, "Qté. prévue")
                .Columns(1).HeaderText = MLString.ml_string(1584, "Qté. livrée")
                .Columns(2).HeaderText = MLString.ml_string(1585, "Qté. retournée")
                .Columns(3).HeaderText = MLString.ml_string(1586, "Qté. finale")

                .Columns(4).HeaderText = MLString.ml_string(1587, "Date livraison")
                .Columns(5).HeaderText = MLString.ml_string(47, "Numéro")
                .Columns(6).HeaderText = MLString.ml_string(43, "Description")
                .Columns(7).HeaderText = MLString.ml_string(1310, "Coût un.")
                .Columns(8).HeaderText = MLString.ml_string(1309, "Coût total")
                .Columns(9).HeaderText = MLString.ml_string(1589, "Prix de vente un.")
                .Columns(10).HeaderText = MLString.ml_string(1590, "Prix de vente total")
                .Columns(11).HeaderText = MLString.ml_string(1352, "Fournisseurs")
                .Columns(12).HeaderText = MLString.ml_string(1083, "Réf. interne")
                .Columns(13).HeaderText = MLString.ml_string(1082, "Réf. client")

                ' Dimmensionner Colonnes
                .Columns(0).Width = 60
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 60

                .Columns(4).Width = 80
                .Columns(5).Width = 150
                .Columns(6).Width = 200
                .Columns(7).Width = 70
                .Columns(8).Width = 70
                .Columns(9).Width = 70
                .Columns(10).Width = 70
                .Columns(11).Width = 120
                .Columns(12).Width = 120
                .Columns(13).Width = 120

                ' Cacher les colonnes des prix...
                If gNA_Couts = 1 Then
                    .Columns(7).Visible = 0
                    .Columns(8).Visible = 0
                    .Columns(9).Visible = 0
                    .Columns(10).Visible = 0
                Else
                    .Columns(7).Visible = 1
                    .Columns(8).Visible = 1
                    .Columns(9).Visible = 1
                    .Columns(10).Visible = 1
                End If

                ' Columns 14 and 15 are given fixed names here. RefreshColorDatagridPiecesProjets
                ' looks up "ColNoFacture" by that name.
                .Columns(14).Name = "ColNoFacture"
                .Columns(15).Name = "NoSeq"

                ' Colonnes cachees
                .Columns("ColNoFacture").Visible = False
                .Columns("NoSeq").Visible = False

            End If ' Fin mise en forme visuelle

            .RefreshEdit()

            ' Recharger les elements selectionnes dans la datagridview en conservant le highlight blanc

            If bPointeSurEnregModifie Then

                .ClearSelection()

                For I = 0 To NB_SelectedRowsEnCoursPiecesProjets - 1
                    ' Index 0 of the first dimension holds grid row indexes captured before the
                    ' reload. They select the right rows only if the reload kept the same row
                    ' order.
                    .Rows(sTablSelectedRowsPiecesProjets(0, I)).Selected = True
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

        End With

        ' Colorer les enregistrements facturés en vert.
        RefreshColorDatagridPiecesProjets()

    End Sub

    ''' <summary>
    ''' Colours each parts row whose invoice number, read as text, is neither "0" nor empty in light
    ''' green. A DBNull value reads as empty, so it counts as not invoiced, and a row with "125"
    ''' turns green. Rows that don't qualify keep the back colour they already had.
    ''' </summary>
    Sub RefreshColorDatagridPiecesProjets()
        Dim NoLigne As Integer

        For NoLigne = 0 To dgvPiecesProjets.Rows.Count - 1
            If dgvPiecesProjets.Rows(NoLigne).Cells("ColNoFacture").Value.ToString() <> "0" And dgvPiecesProjets.Rows(NoLigne).Cells("ColNoFacture").Value.ToString() <> "" Then
                dgvPiecesProjets.Rows(NoLigne).DefaultCellStyle.BackColor = Color.LightGreen
            End If
        Next

    End Sub

End Class
