' Drives the project form's five grids (projects, images, documents, revenues and expenses) by
' routing mouse, key and button events to add, modify and delete routines for each grid. Add and
' modify routines write a record number and an action code into shared g-prefixed variables and
' then open the matching edit dialog modally. Delete routines first rebuild a two-row array of the
' selected rows through a RemplirTabl_ routine, then issue one SQL statement per stored key and
' reload the grid. Expense rows whose depNoFacture is positive are refused for both modification
' and deletion.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects the selected rows of the documents grid in two passes: the first counts them into
    ''' NB_SelectedRowsEnCoursDocuments so the array can be sized exactly, the second fills it. Row
    ''' 0 of the array holds the grid row index and row 1 the record key read from column 3. Entries
    ''' follow grid order, not the order in which rows were clicked. Example: rows 1 and 4 selected
    ''' with keys 57 and 12 give (0,0)=1, (1,0)=57, (0,1)=4, (1,1)=12.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsDocuments()
        Dim i As Integer
        Dim intNB_SelectedRowsEnCours As Integer

        ' The count is reset first because the field keeps its value between calls, and
        ' btnSupprimerDocuments_Click reads it afterwards to bound its loop.
        NB_SelectedRowsEnCoursDocuments = 0
        For intNB_SelectedRowsEnCours = 0 To DataGridViewDocuments.RowCount - 1
            If DataGridViewDocuments.Rows(intNB_SelectedRowsEnCours).Selected = True Then
                NB_SelectedRowsEnCoursDocuments = NB_SelectedRowsEnCoursDocuments + 1
            End If
        Next intNB_SelectedRowsEnCours

        ' With no selected row the upper bound is -1, which VB accepts as an empty second
        ' dimension, so a caller looping 0 To count - 1 simply does nothing.
        ReDim sTablSelectedRowsDocuments(1, NB_SelectedRowsEnCoursDocuments - 1)
        i = 0
        For intNB_SelectedRowsEnCours = 0 To DataGridViewDocuments.RowCount - 1
            If DataGridViewDocuments.Rows(intNB_SelectedRowsEnCours).Selected = True Then
                sTablSelectedRowsDocuments(0, i) = intNB_SelectedRowsEnCours
                ' Column 3 is taken by position, so reordering the grid's columns changes which
                ' value becomes the key; CInt needs the cell to hold a value convertible to
                ' Integer.
                sTablSelectedRowsDocuments(1, i) = CInt(DataGridViewDocuments.Rows(intNB_SelectedRowsEnCours).Cells(3).Value)
                i = i + 1
            End If
        Next intNB_SelectedRowsEnCours

    End Sub

    ''' <summary>
    ''' Same two-pass build as the documents version, for the revenues grid; the key comes from
    ''' column 4 and the count is left in NB_SelectedRowsEnCoursREV for btnSupprimerREV_Click.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsREV()
        Dim i As Integer
        Dim intNB_SelectedRowsEnCours As Integer

        NB_SelectedRowsEnCoursREV = 0
        For intNB_SelectedRowsEnCours = 0 To DataGridViewREV.RowCount - 1
            If DataGridViewREV.Rows(intNB_SelectedRowsEnCours).Selected = True Then
                NB_SelectedRowsEnCoursREV = NB_SelectedRowsEnCoursREV + 1
            End If
        Next intNB_SelectedRowsEnCours

        ReDim sTablSelectedRowsREV(1, NB_SelectedRowsEnCoursREV - 1)
        i = 0
        For intNB_SelectedRowsEnCours = 0 To DataGridViewREV.RowCount - 1
            If DataGridViewREV.Rows(intNB_SelectedRowsEnCours).Selected = True Then
                sTablSelectedRowsREV(0, i) = intNB_SelectedRowsEnCours
                sTablSelectedRowsREV(1, i) = CInt(DataGridViewREV.Rows(intNB_SelectedRowsEnCours).Cells(4).Value)
                i = i + 1
            End If
        Next intNB_SelectedRowsEnCours

    End Sub

    ''' <summary>
    ''' Same two-pass build for the expenses grid, except that the key is looked up by the column
    ''' name NoSeq, so it does not depend on column order as long as that column name is kept.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsDEP()
        Dim i As Integer
        Dim intNB_SelectedRowsEnCours As Integer

        NB_SelectedRowsEnCoursDEP = 0
        For intNB_SelectedRowsEnCours = 0 To DataGridViewDEP.RowCount - 1
            If DataGridViewDEP.Rows(intNB_SelectedRowsEnCours).Selected = True Then
                NB_SelectedRowsEnCoursDEP = NB_SelectedRowsEnCoursDEP + 1
            End If
        Next intNB_SelectedRowsEnCours

        ReDim sTablSelectedRowsDEP(1, NB_SelectedRowsEnCoursDEP - 1)
        i = 0
        For intNB_SelectedRowsEnCours = 0 To DataGridViewDEP.RowCount - 1
            If DataGridViewDEP.Rows(intNB_SelectedRowsEnCours).Selected = True Then
                sTablSelectedRowsDEP(0, i) = intNB_SelectedRowsEnCours
                sTablSelectedRowsDEP(1, i) = CInt(DataGridViewDEP.Rows(intNB_SelectedRowsEnCours).Cells("NoSeq").Value)
                i = i + 1
            End If
        Next intNB_SelectedRowsEnCours

    End Sub

    ''' <summary>
    ''' A double-click on the row header reports ColumnIndex -1 and is ignored. Otherwise the
    ''' clicked column's index picks the field name from sChampsGrid into gChampsAModifier before
    ''' the edit path starts, so sChampsGrid must follow the grid's column order.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.ColumnIndex < 0 Then Exit Sub
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Mouse release and key release both call RefreshFeuille(False), so a selection changed by
    ''' clicking or by arrow keys is handled the same way.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        RefreshFeuille(False)
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        RefreshFeuille(False)
    End Sub

    Private Sub DataGridViewImages_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewImages.CellDoubleClick
        ModifierImage()
    End Sub

    ''' <summary>
    ''' Mouse-up and key-up both call RefreshNoSeqImages, mirroring the main grid; the documents,
    ''' expenses and revenues grids below follow the same pattern with their own refresh routine.
    ''' </summary>
    Private Sub DataGridViewImages_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewImages.CellMouseUp
        RefreshNoSeqImages()
    End Sub
    Private Sub DataGridViewImages_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewImages.KeyUp
        RefreshNoSeqImages()
    End Sub
    Private Sub DataGridViewDocuments_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewDocuments.CellDoubleClick
        ModifierDocument()
    End Sub

    Private Sub DataGridViewDocuments_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewDocuments.CellMouseUp
        RefreshNoSeqDocuments()
    End Sub
    Private Sub DataGridViewDocuments_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewDocuments.KeyUp
        RefreshNoSeqDocuments()
    End Sub
    Private Sub DataGridViewDEP_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewDEP.CellDoubleClick
        ModifierDEP()
    End Sub

    Private Sub DataGridViewDEP_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewDEP.CellMouseUp
        RefreshNoSeqDEP()
    End Sub
    Private Sub DataGridViewDEP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewDEP.KeyUp
        RefreshNoSeqDEP()
    End Sub
    Private Sub DataGridViewREV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewREV.CellDoubleClick
        ModifierREV()
    End Sub

    Private Sub DataGridViewREV_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewREV.CellMouseUp
        RefreshNoSeqREV()
    End Sub
    Private Sub DataGridViewREV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewREV.KeyUp
        RefreshNoSeqREV()
    End Sub

    ''' <summary>
    ''' Shares ModifierEnreg with the grid and label double-clicks, but unlike those paths leaves
    ''' gChampsAModifier at whatever value it last held.
    ''' </summary>
    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        ModifierEnreg()
    End Sub

    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        AjouterEnreg()
    End Sub

    ''' <summary>
    ''' Record number 0 with action code 2 is the add combination used by every Ajouter routine
    ''' here; FeuilleAjoutModif is shown modally, so this call returns only once the dialog closes.
    ''' Unlike the other Ajouter routines, no project needs to be selected.
    ''' </summary>
    Public Sub AjouterEnreg()
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()
    End Sub
    ''' <summary>
    ''' Adding an image, document, revenue or expense is refused while NoSeqEnCours is 0; the user
    ''' is warned and the dialog does not open.
    ''' </summary>
    Public Sub AjouterImage()
        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If
        gNoSeqImagesEnCours = 0
        gActionImagesEnCours = 2
        Frm_ImagesAjoutModif.ShowDialog()
    End Sub

    Public Sub AjouterDocument()
        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If
        gNoSeqDocumentsEnCours = 0
        gActionDocumentsEnCours = 2
        Frm_DocumentsAjoutModif.ShowDialog()
    End Sub

    Public Sub AjouterREV()
        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If
        gNoSeqREVEnCours = 0
        gActionREVEnCours = 2
        Frm_REVAjoutModif.ShowDialog()
    End Sub

    ''' <summary>
    ''' Leaves silently while btnModifier is disabled, so double-clicks on the grid or on labels
    ''' obey the same state as the button. The selection array is rebuilt before NoSeqEnCours is
    ''' copied into gNoSeqEnCours with action code 1, and the dialog opens only when that number is
    ''' positive.
    ''' </summary>
    Public Sub ModifierEnreg()
        If Not btnModifier.Enabled Then Exit Sub

        RemplirTabl_sTablSelectedRows()
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        If gNoSeqEnCours > 0 Then FeuilleAjoutModif.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same sequence as ModifierEnreg with an extra project check: enabled-button guard, then
    ''' project guard, then selection rebuild, then the image number copied from NoSeqEnCoursImage
    ''' with action 1, opening the dialog only for a positive number.
    ''' </summary>
    Public Sub ModifierImage()
        If Not btnModifierImage.Enabled Then Exit Sub

        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If
        RemplirTabl_sTablSelectedRowsImages()
        gNoSeqImagesEnCours = NoSeqEnCoursImage
        gActionImagesEnCours = 1
        If gNoSeqImagesEnCours > 0 Then Frm_ImagesAjoutModif.ShowDialog()
    End Sub

    ''' <summary>
    ''' Document counterpart of ModifierImage, taking the record number from NoSeqEnCoursDocument
    ''' after the documents selection array has been rebuilt.
    ''' </summary>
    Public Sub ModifierDocument()
        If Not btnModifierDocuments.Enabled Then Exit Sub

        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If

        RemplirTabl_sTablSelectedRowsDocuments()
        gNoSeqDocumentsEnCours = NoSeqEnCoursDocument
        gActionDocumentsEnCours = 1
        If gNoSeqDocumentsEnCours > 0 Then Frm_DocumentsAjoutModif.ShowDialog()
    End Sub

    ''' <summary>
    ''' Revenue counterpart, taking NoSeqEnCoursREV after the revenue selection array has been
    ''' rebuilt.
    ''' </summary>
    Public Sub ModifierREV()
        If Not btnModifierREV.Enabled Then Exit Sub

        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If

        RemplirTabl_sTablSelectedRowsREV()
        gNoSeqREVEnCours = NoSeqEnCoursREV
        gActionREVEnCours = 1
        If gNoSeqREVEnCours > 0 Then Frm_REVAjoutModif.ShowDialog()
    End Sub

    ''' <summary>
    ''' RefreshFrameRentabilite runs only after the modal dialog closes, so whatever the dialog
    ''' saved is already in place when the frame is rebuilt.
    ''' </summary>
    Public Sub AjouterDEP()
        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If
        gNoSeqDEPEnCours = 0
        gActionDEPEnCours = 2
        Frm_DEPAjoutModif.ShowDialog()
        RefreshFrameRentabilite()
    End Sub

    ''' <summary>
    ''' Expense edits are gated on depNoFacture: when the record number is positive, that column is
    ''' read for it and a value above 0 blocks the edit with a message. The shared FBReader is
    ''' closed on both branches before leaving, so it is free for the next LectureFBReader call.
    ''' gActionDEPEnCours is set only after the check passes.
    ''' </summary>
    Public Sub ModifierDEP()
        If Not btnModifierDEP.Enabled Then Exit Sub

        If NoSeqEnCours = 0 Then
            Call MsgBox(MLString.ml_string(846, "Vous devez sélectionner un projet!"), MsgBoxStyle.Exclamation, MLString.ml_string(304, "Attention!"))
            Exit Sub
        End If
        RemplirTabl_sTablSelectedRowsDEP()
        gNoSeqDEPEnCours = NoSeqEnCoursDEP
        '-----------------------------------------------------------------------
        ' Facturé
        If gNoSeqDEPEnCours > 0 Then
            LectureFBReader(FBReader, "SELECT depNoFacture FROM Depenses WHERE depNoSeq = " & NoSeqEnCoursDEP.ToString, Nothing)
            FBReader.Read()
            ' With Option Strict Off, GetValue returns Object and the comparison with 0 is
            ' resolved at run time; any positive depNoFacture counts as invoiced.
            If FBReader.GetValue(0) > 0 Then
                Call MsgBox(MLString.ml_string(1307, "Impossible de modifier cet enregistrement car il est déjà facturé."), MsgBoxStyle.Exclamation, MLString.ml_string(571, "Attention"))
                FBReader.Close()
                Exit Sub
            End If
            FBReader.Close()
        End If
        '-----------------------------------------------------------------------
        gActionDEPEnCours = 1
        ' Tested again because a record number of 0 skips the invoice check; in that case no
        ' dialog opens and the frame is not refreshed.
        If gNoSeqDEPEnCours > 0 Then
            Frm_DEPAjoutModif.ShowDialog()
            RefreshFrameRentabilite()
        End If
    End Sub

    ''' <summary>
    ''' Selected projects are not removed from the table: each one gets pjEtat set to 2 in
    ''' sTableSeule, matched on sChampsRef against the key in row 1 of sTablSelectedRows. The
    ''' confirmation appears only when at least one row is selected; with none, the loop runs zero
    ''' times and the grid is still refreshed.
    ''' </summary>
    Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        Dim i As Integer
        Dim response As String

        Call RemplirTabl_sTablSelectedRows()
        If NB_SelectedRowsEnCours > 0 Then
            ' MsgBox returns a numeric result; with Option Strict Off it is stored in a String and
            ' converted back when compared with vbNo.
            response = MsgBox(MLString.ml_string(778, "Êtes-vous certain de vouloir fermer le(les) projets(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case response
                Case vbNo
                    Exit Sub ' User chose No.
                Case vbCancel
                    Exit Sub ' User chose Cancel.
            End Select
        End If

        For i = 0 To NB_SelectedRowsEnCours - 1
            ExecuteQuery("UPDATE " & sTableSeule & " SET pjEtat = 2 WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i))
        Next
        ' AndAlso keeps SelectedRows(0) from being read when the selection is empty; in that case,
        ' or with at most one row, position 0 is passed instead.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index, 0)
        Else
            RefreshGrid(False, False, False, False, 0, 0)
        End If

    End Sub
    ''' <summary>
    ''' The field index is parsed from the control's own name: Mid from position 12 skips the 11
    ''' characters of Lbl_Feuille and takes up to two digits, so Lbl_Feuille5 gives 5 and
    ''' Lbl_Feuille20 gives 20. Renaming a label therefore changes which entry of sChampsFeuille is
    ''' edited.
    ''' </summary>
    Private Sub Lbl_Feuille0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille0.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille1.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille1.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille2.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille2.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille3.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille3.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille4.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille4.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille5.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    ''' <summary>
    ''' Sits between labels 5 and 6 here but still maps to sChampsFeuille(20), since only the name
    ''' decides the index.
    ''' </summary>
    Private Sub Lbl_Feuille20_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille20.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille20.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille6_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille6.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille6.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille7.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille7.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille8.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille8.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille9.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille9.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille10_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille10.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille10.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille11_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille11.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille11.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille12_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille12.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille12.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille13_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille13.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille13.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille14_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille14.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille14.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille15_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille15.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille15.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille16_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille16.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille16.Name, 12, 2)))
        ModifierEnreg()
    End Sub
    Private Sub Lbl_Feuille17_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille17.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille17.Name, 12, 2)))
        ModifierEnreg()
    End Sub

    Private Sub btnAjouterImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouterImage.Click
        AjouterImage()
    End Sub

    Private Sub btnModifierImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifierImage.Click
        ModifierImage()
    End Sub

    Private Sub btnAjouterREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouterREV.Click
        AjouterREV()
    End Sub

    Private Sub btnModifierREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifierREV.Click
        ModifierREV()
    End Sub

    Private Sub btnAjouterDEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouterDEP.Click
        AjouterDEP()
    End Sub

    Private Sub btnModifierDEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifierDEP.Click
        ModifierDEP()
    End Sub

    ''' <summary>
    ''' Each selected image is removed from PHOTOSPROJETS by the key in row 1 of
    ''' sTablSelectedRowsImages, one statement per row, after a single confirmation; the grid is
    ''' then reloaded for the project in NoSeqEnCours.
    ''' </summary>
    Private Sub btnSupprimerImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerImage.Click
        Dim i As Integer
        Dim response As String

        RemplirTabl_sTablSelectedRowsImages()
        If NB_SelectedRowsEnCoursImages > 0 Then
            response = MsgBox(MLString.ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case response
                Case vbNo
                    Exit Sub ' User chose No.
                Case vbCancel
                    Exit Sub ' User chose Cancel.
            End Select
        End If

        For i = 0 To NB_SelectedRowsEnCoursImages - 1
            ExecuteQuery("DELETE FROM PHOTOSPROJETS WHERE ppNoSeq = " & sTablSelectedRowsImages(1, i))
        Next
        RefreshDatagridImages(NoSeqEnCours, False, False, True, False)
    End Sub

    ''' <summary>
    ''' Same flow as the image deletion, against DOCUMENTSPROJETS with keys taken from column 3
    ''' through sTablSelectedRowsDocuments.
    ''' </summary>
    Private Sub btnSupprimerDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerDocuments.Click
        Dim i As Integer
        Dim response As String

        RemplirTabl_sTablSelectedRowsDocuments()
        If NB_SelectedRowsEnCoursDocuments > 0 Then
            response = MsgBox(MLString.ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case response
                Case vbNo
                    Exit Sub ' User chose No.
                Case vbCancel
                    Exit Sub ' User chose Cancel.
            End Select
        End If

        For i = 0 To NB_SelectedRowsEnCoursDocuments - 1
            ExecuteQuery("DELETE FROM DOCUMENTSPROJETS WHERE dpNoSeq = " & sTablSelectedRowsDocuments(1, i))
        Next
        RefreshDatagridDocuments(NoSeqEnCours, False, False, True, False)
    End Sub

    ''' <summary>
    ''' Same flow against Revenus, with keys taken from column 4 through sTablSelectedRowsREV.
    ''' </summary>
    Private Sub btnSupprimerREV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerREV.Click
        Dim i As Integer
        Dim response As String

        RemplirTabl_sTablSelectedRowsREV()
        If NB_SelectedRowsEnCoursREV > 0 Then
            response = MsgBox(MLString.ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case response
                Case vbNo
                    Exit Sub ' User chose No.
                Case vbCancel
                    Exit Sub ' User chose Cancel.
            End Select
        End If

        For i = 0 To NB_SelectedRowsEnCoursREV - 1
            ExecuteQuery("DELETE FROM Revenus WHERE revNoSeq = " & sTablSelectedRowsREV(1, i))
        Next
        RefreshDatagridREV(NoSeqEnCours, False, False, True, False)
    End Sub

    ''' <summary>
    ''' Unlike the other deletions, each selected expense is checked separately: one with
    ''' depNoFacture above 0 is kept and produces its own message, while the others are deleted. The
    ''' loop does not stop at an invoiced row, so with three selected rows of which the second is
    ''' invoiced, the first and third are deleted and one message is shown. The grid and
    ''' RefreshFrameRentabilite run once, after the loop.
    ''' </summary>
    Private Sub btnSupprimerDEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerDEP.Click
        Dim i As Integer
        Dim response As String

        RemplirTabl_sTablSelectedRowsDEP()
        If NB_SelectedRowsEnCoursDEP > 0 Then
            response = MsgBox(MLString.ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)
            Select Case response
                Case vbNo
                    Exit Sub ' User chose No.
                Case vbCancel
                    Exit Sub ' User chose Cancel.
            End Select
        End If

        For i = 0 To NB_SelectedRowsEnCoursDEP - 1
            ' Facturé
            LectureFBReader(FBReader, "SELECT depNoFacture FROM Depenses WHERE depNoSeq = " & sTablSelectedRowsDEP(1, i), Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) > 0 Then
                Call MsgBox(MLString.ml_string(1308, "Impossible de supprimer cet enregistrement car il est déjà facturé."), MsgBoxStyle.Exclamation, MLString.ml_string(571, "Attention"))
                FBReader.Close()
            Else
                ' The reader is closed before ExecuteQuery runs, so the shared FBReader is not
                ' left open during the delete.
                FBReader.Close()
                ExecuteQuery("DELETE FROM Depenses WHERE depNoSeq = " & sTablSelectedRowsDEP(1, i))
            End If
        Next
        RefreshDatagridDEP(NoSeqEnCours, False, False, True, False)
        RefreshFrameRentabilite()
    End Sub

    Private Sub btnAjouterDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouterDocuments.Click
        AjouterDocument()
    End Sub

    Private Sub btnModifierDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifierDocuments.Click
        ModifierDocument()
    End Sub

    Private Sub btnOpenFileImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFileImage.Click
        OpenFileImage()
    End Sub

    ''' <summary>
    ''' Opens the file of the current image row with its associated program, reading the path from
    ''' ppChemin in PhotosProjets. gNoSeqImagesEnCours is overwritten here as a side effect; it is
    ''' the same variable AjouterImage and ModifierImage set before opening Frm_ImagesAjoutModif.
    ''' Dir returns an empty string when nothing matches the path, which shows the not-found message
    ''' instead of calling ShellExecute.
    ''' </summary>
    Public Sub OpenFileImage()
        ' A local reader is used rather than the shared FBReader, and it is closed before the file
        ' is opened.
        Dim OLDRread As OleDbDataReader = Nothing
        Dim sChemin As String

        gNoSeqImagesEnCours = NoSeqEnCoursImage
        If gNoSeqImagesEnCours > 0 Then
            LectureFBReader(OLDRread, "SELECT ppChemin FROM PhotosProjets WHERE ppNoSeq = " & gNoSeqImagesEnCours.ToString, Nothing)
            OLDRread.Read()
            sChemin = OLDRread.GetString(0)
            OLDRread.Close()
            If Dir(sChemin) = "" Then    'Le fichier n'existe pas??
                MsgBox(MLString.ml_string(718, "Le fichier que vous tentez d'ouvrir est introuvable! Vérifiez si le chemin est valide."), MsgBoxStyle.Critical, MLString.ml_string(568, "Erreur"))
            Else
                ShellExecute(0, "open", sChemin, "", "", 3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands off to OpenFileDoc with no logic of its own, like the image button above.
    ''' </summary>
    Private Sub btnOpenFileDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFileDoc.Click
        OpenFileDoc()
    End Sub

End Class
