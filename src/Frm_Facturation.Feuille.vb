' Loads the invoice selected in DataGridView1 into the Lbl_Feuille labels and PictureBox controls
' when the user clicks the grid or types in it. It stores that invoice's key in NoSeqEnCours,
' refreshes the time, expense, parts and adjustment grids, and disables the editing controls when
' the invoice is fixed-rate. The add, modify and delete actions pass the shared gNoSeqEnCours,
' gActionEnCours and gChampsAModifier values to their dialogs. ModifierEnreg and the delete
' handler first fill sTablSelectedRows from the grid selection. Deleting an invoice also sets the
' invoice number of its time, parts and expense records back to 0 and removes its adjustments.
Option Explicit On
Imports SelsaTor.MLString
Imports DevExpress.XtraReports.UI
Imports System.Text
Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    Public Sub RefreshFeuille()
        Dim m_c As Control
        ' Labels and picture boxes are gathered from three places: the form itself, every TabPage
        ' inside a TabControl, and GroupBox2. Controls nested any deeper are not found, so a new
        ' display control must sit in one of these containers.
        Dim lTabl_Label As New List(Of Label)
        Dim aLabel As Label
        Dim lTabl_Picturebox As New List(Of PictureBox)
        Dim aPictureBox As PictureBox
        For Each m_c In Me.Controls
            If TypeOf (m_c) Is Label And m_c.Name Like "Lbl_Feuille*" Then
                lTabl_Label.Add(m_c)
            ElseIf TypeOf (m_c) Is PictureBox And m_c.Name Like "PictureBox*" Then
                lTabl_Picturebox.Add(m_c)
            End If
        Next
        For Each m_c In Me.Controls
            If m_c.Name Like "TabControl*" Then
                For Each m_c_C As Control In m_c.Controls
                    If m_c_C.Name Like "TabPage*" Then
                        For Each m_c_C_C As Control In m_c_C.Controls
                            If TypeOf (m_c_C_C) Is Label And m_c_C_C.Name Like "Lbl_Feuille*" Then
                                lTabl_Label.Add(m_c_C_C)
                            ElseIf TypeOf (m_c_C_C) Is PictureBox And m_c_C_C.Name Like "PictureBox*" Then
                                lTabl_Picturebox.Add(m_c_C_C)
                            End If
                        Next
                    End If
                Next
            End If
        Next
        For Each m_c_C As Control In GroupBox2.Controls
            If TypeOf (m_c_C) Is Label And m_c_C.Name Like "Lbl_Feuille*" Then
                lTabl_Label.Add(m_c_C)
            ElseIf TypeOf (m_c_C) Is PictureBox And m_c_C.Name Like "PictureBox*" Then
                lTabl_Picturebox.Add(m_c_C)
            End If
        Next
        Dim i As Integer = 0
        Dim k As Integer = 0
        ' Only the first selected row is shown. Its key is read from grid column NB_ChampsGrid and
        ' used to query the sheet fields for that one record.
        If DataGridView1.SelectedRows.Count > 0 Then
            Dim cnFeuille2 As New Data.OleDb.OleDbConnection
            Try

            ' cnFeuille2 is handed to the reader helper, and the Finally block closes it even if
            ' reading or formatting throws.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(DataGridView1.SelectedRows(0).Cells(NB_ChampsGrid).Value, NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), cnFeuille2)
            FBReader.Read()

            ' Field indexes 0 to 27 are fixed here. sTypeChampsFeuille holds a type keyword for
            ' each index, and that keyword picks how the value is formatted.
            For i = 0 To 27
                If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Or sTypeChampsFeuille(i) = "texte" Or sTypeChampsFeuille(i) = "date" Or sTypeChampsFeuille(i) = "heure" Or sTypeChampsFeuille(i) Like "option*" Or sTypeChampsFeuille(i) = "heure:ss" Or sTypeChampsFeuille(i) = "date/heure" Or sTypeChampsFeuille(i) = "date/heure:ss" Or sTypeChampsFeuille(i) = "chemin_image" Or sTypeChampsFeuille(i) = "bool" Then
                    For Each aLabel In lTabl_Label
                        ' "Lbl_Feuille" is 11 characters long, so characters 12 and 13 hold the
                        ' field index. For example, "Lbl_Feuille7" gives "7" and "Lbl_Feuille20"
                        ' gives "20". The comparison is on whole strings, so field 2 does not
                        ' match Lbl_Feuille20.
                        If Mid(aLabel.Name, 12, 2) = i.ToString Then
                            Select Case sTypeChampsFeuille(i)
                                Case "texte"
                                    aLabel.Text = FBReader.GetValue(i).ToString
                                Case "date"
                                    ' A null date or time is shown as "N/D". The "heure:ss" case
                                    ' below has no such check, so it relies on the column holding
                                    ' a value.
                                    If FBReader(i) Is System.DBNull.Value Then
                                        aLabel.Text = "N/D"
                                    Else
                                        aLabel.Text = Format(FBReader.GetDateTime(i), "d")
                                    End If
                                Case "heure"
                                    If FBReader(i) Is System.DBNull.Value Then
                                        aLabel.Text = "N/D"
                                    Else
                                        aLabel.Text = Format(FBReader.GetDateTime(i), "t")
                                    End If
                                Case "heure:ss"
                                    aLabel.Text = Format(FBReader.GetDateTime(i), "T")
                                Case "chemin_image"
                                    aLabel.Text = FBReader.GetValue(i).ToString

                                Case "bool"
                                    ' A bool field controls only the label's visibility: "1" shows
                                    ' it and "0" hides it. Any other value leaves the visibility
                                    ' unchanged.
                                    If FBReader.GetValue(i) = "1" Then
                                        'OUI
                                        aLabel.Visible = True
                                    ElseIf FBReader.GetValue(i) = "0" Then
                                        'NON
                                        aLabel.Visible = False
                                    End If

                            End Select
                            ' The digit after the six-letter prefix sets the number of decimals.
                            ' For example, "argent2" gives format "c2", so 1234.5 is shown as
                            ' currency with two decimals. "nombre0" gives "n0", a grouped number
                            ' with no decimals. Numeric labels are right-aligned.
                            If sTypeChampsFeuille(i) Like "argent*" Or sTypeChampsFeuille(i) Like "nombre*" Then
                                If sTypeChampsFeuille(i) Like "argent*" Then
                                    aLabel.Text = Format(FBReader.GetValue(i), "c" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                If sTypeChampsFeuille(i) Like "nombre*" Then
                                    aLabel.Text = Format(FBReader.GetValue(i), "n" & Mid(sTypeChampsFeuille(i), 7, 1))
                                End If
                                aLabel.TextAlign = ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(i) Like "option*" Then
                                ' sListeRadioButtons maps a field to its display text. Column 0 is
                                ' the field index, column 1 is the stored value, and column 2 is
                                ' the text to show. Every matching entry is written, so the last
                                ' match wins.
                                For k = 0 To NB_TotalRadioButtonsFeuille - 1
                                    If sListeRadioButtons(k, 0) = i And sListeRadioButtons(k, 1) = FBReader.GetValue(i) Then
                                        aLabel.Text = sListeRadioButtons(k, 2)
                                    End If
                                Next
                            End If
                            ' Only the first label that matches a field index is filled. A second
                            ' label with the same index would keep its old text.
                            Exit For
                        End If
                    Next
                End If
                If sTypeChampsFeuille(i) = "image" Then
                    For Each aPictureBox In lTabl_Picturebox
                        ' "PictureBox" is 10 characters long, so the index starts at character 11.
                        ' Every matching picture box is loaded, because this loop has no Exit For.
                        If Mid(aPictureBox.Name, 11, 2) = i.ToString Then
                            Try
                                ' The field holds a file path. If the file is missing or not a
                                ' valid image, the box is cleared instead of throwing.
                                aPictureBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                aPictureBox.Image = Nothing
                            End Try

                        End If
                    Next
                End If
            Next

            ' The column just past the NB_ChampsFeuille sheet fields holds the record key. The
            ' refreshes and the fixed-rate check below use that key.
            NoSeqEnCours = FBReader.GetValue(NB_ChampsFeuille)
            ' Shows the 1-based position of the selected row. For example, the third row of 10
            ' gives "Enreg. 3 de 10".
            Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
            Finally
                cnFeuille2.Close()
            End Try
        Else
            ' With no selection, only direct form controls named exactly Lbl_Feuille0 to
            ' Lbl_Feuille27 are cleared. Labels in GroupBox2 and on tab pages are cleared by
            ' pattern below.
            For i = 0 To 27
                For Each m_c In Me.Controls
                    If m_c.Name = "Lbl_Feuille" & i.ToString Then
                        m_c.Text = ""
                        Exit For
                    End If
                Next
            Next
            For Each m_c In GroupBox2.Controls
                If m_c.Name Like "Lbl_Feuille*" Then
                    m_c.Text = ""
                End If
            Next
            For Each m_c In Me.Controls
                If m_c.Name Like "TabControl*" Then
                    For Each m_c_C As Control In m_c.Controls
                        If m_c_C.Name Like "TabPage*" Then
                            For Each m_c_C_C As Control In m_c_C.Controls
                                If m_c_C_C.Name Like "Lbl_Feuille*" Then
                                    m_c_C_C.Text = ""
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            ' A key of 0 marks that no invoice is loaded. ModifierEnreg checks for it, and the
            ' adjustments refresh below receives False because of it.
            NoSeqEnCours = 0
            Lbl_RecCnt.Text = ml_string(163, "Aucun")
        End If
        ' These refreshes run on both paths, so the detail grids always follow the current
        ' NoSeqEnCours, including 0.
        RefreshIGridCompil(999999, False, False, False, False)
        RefreshIGridCompilDepenses(1)
        RefreshIGridCompilPieces(1)
        RefreshGridAjustements((NoSeqEnCours <> 0), False, False, False, -1, 0)
        RefreshNoSeqAJ()
        ' The controls are locked only when the function returns exactly 1, or when the key is
        ' 9999999999. A nonzero flag other than 1 leaves them enabled.
        If RetFactureEnCoursATauxFixe(NoSeqEnCours) = 1 Or NoSeqEnCours = 9999999999 Then
            'FACTURE À TAUX FIXE
            ComboBox1.Enabled = False
            Label1.Enabled = False
            IGridTEMPS.Enabled = False
            IGridDEP.Enabled = False
            IGridAJ.Enabled = False
            btnAjouterAJUS.Enabled = False
            btnModifierAJUS.Enabled = False
            btnSupprimerAJUS.Enabled = False
        Else
            'FACTURE EN TAUX RÉGULIER
            ComboBox1.Enabled = True
            Label1.Enabled = True
            IGridTEMPS.Enabled = True
            IGridDEP.Enabled = True
            IGridAJ.Enabled = True
            btnAjouterAJUS.Enabled = True
            btnModifierAJUS.Enabled = True
            btnSupprimerAJUS.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the FAFACTUREATAUXFIXE flag of invoice NoFacture. As a side effect it fills the
    ''' shared TauxFixe*EnCours and FactureATauxFixe values: the three faVendant columns and the
    ''' flag when the flag is nonzero, all zeros when it is 0. If no row matches (for example key
    ''' 0), GetValue throws, the catch returns 0, and the shared values keep their previous
    ''' contents.
    ''' </summary>
    Public Function RetFactureEnCoursATauxFixe(ByVal NoFacture As Long) As Integer
        Dim DataReaderFact As System.Data.OleDb.OleDbDataReader = Nothing
        Dim i As Integer
        Dim sQuery As String
        Try
            sQuery = "SELECT FAFACTUREATAUXFIXE, faVendantTemps, faVendantDepenses, faVendantPiecesProjets FROM Factures WHERE faNoSeq = " & NoFacture.ToString
            LectureFBReader2(DataReaderFact, sQuery, Nothing)
            DataReaderFact.Read()
            i = DataReaderFact.GetValue(0)
            If i = 0 Then
                TauxFixeMDOEnCours = 0
                TauxFixeDEPEnCours = 0
                TauxFixePIECESEnCours = 0
                FactureATauxFixe = 0
            Else
                TauxFixeMDOEnCours = DataReaderFact.GetValue(1)
                TauxFixeDEPEnCours = DataReaderFact.GetValue(2)
                TauxFixePIECESEnCours = DataReaderFact.GetValue(3)
                FactureATauxFixe = DataReaderFact.GetValue(0)
            End If
            DataReaderFact.Close()
        Catch ex As Exception
            If DataReaderFact IsNot Nothing Then DataReaderFact.Close()
            i = 0
        End Try
        Return i
    End Function
    
    ''' <summary>
    ''' Makes two passes over the grid. The first counts the selected rows so the array can be
    ''' sized. The second stores, in row order, each row index in slot 0 and its key from column
    ''' NB_ChampsGrid in slot 1. For example, if rows 2 and 5 are selected, the array holds (2,
    ''' key2) and (5, key5). With no selection the second dimension is empty.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        NB_SelectedRowsEnCours = 0
        Dim i As Integer
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                NB_SelectedRowsEnCours += 1
            End If
        Next
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        Dim k As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Selected = True Then
                sTablSelectedRows(0, k) = i
                sTablSelectedRows(1, k) = DataGridView1.Rows(i).Cells(NB_ChampsGrid).Value
                k += 1
            End If
        Next
    End Sub
      
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A negative column index is the row header. It has no field name in sChampsGrid, so it is
        ' ignored.
        If e.ColumnIndex < 0 Then Exit Sub
        ' The double-clicked column's field name tells the edit dialog which field to focus.
        gChampsAModifier = sChampsGrid(e.ColumnIndex)
        Call ModifierEnreg()
    End Sub
     
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        ' Clicking and keyboard navigation both reload the sheet, so the labels follow the current
        ' grid row.
        Call RefreshFeuille()
    End Sub

    Private Sub DataGridView1_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Call RefreshFeuille()
    End Sub


    Public Sub btnModifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifier.Click
        Call ModifierEnreg()
    End Sub


    Public Sub btnAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouter.Click
        Call AjouterEnreg()
    End Sub

    ''' <summary>
    ''' gNoSeqEnCours = 0 and gActionEnCours = 2 tell the shared dialog to add a record. The refresh
    ''' flag is raised only if the grid gained rows while the dialog was open.
    ''' </summary>
    Public Sub AjouterEnreg()
        Dim gNBbRowAvantAjout As Integer
        gNBbRowAvantAjout = DataGridView1.RowCount
        gNoSeqEnCours = 0
        gActionEnCours = 2
        FeuilleAjoutModif.ShowDialog()
        If DataGridView1.RowCount > gNBbRowAvantAjout Then
            bModifImpliquantRefreshImageMain = True
        End If
    End Sub


    ''' <summary>
    ''' The label and cell double-click handlers also call this, so they respect the same enabled
    ''' state as the Modifier button.
    ''' </summary>
    Public Sub ModifierEnreg()
        If btnModifier.Enabled = False Then
            Exit Sub
        End If
        Call RemplirTabl_sTablSelectedRows()
        gNoSeqEnCours = NoSeqEnCours
        gActionEnCours = 1
        ' NoSeqEnCours is 0 when RefreshFeuille found no selection, so the edit dialog opens only
        ' for a loaded invoice.
        If gNoSeqEnCours > 0 Then
            Frm_FacturationModif.ShowDialog()
        End If
    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
        Dim gNbRowAvant As Integer
        gNbRowAvant = DataGridView1.RowCount
        Dim sMessageSuppression As String
        Dim i As Integer
        Call RemplirTabl_sTablSelectedRows()
        ' Confirmation is asked only when rows are selected. With none selected, the loop below
        ' does nothing and the grid is simply refreshed.
        If NB_SelectedRowsEnCours > 0 Then
            sMessageSuppression = MsgBox(ml_string(1102, "Êtes-vous certain de vouloir supprimer la(les) facture(s) en cours? ATTENTION : Prenez note que tout les enregistrements de temps et de dépenses liés à cette(ces) facture(s) retourneront à l'état 'Non facturés'."), MsgBoxStyle.YesNo)
            Select Case sMessageSuppression
                Case vbNo
                    Exit Sub
                Case vbCancel
                    Exit Sub
            End Select
        End If
        For i = 0 To NB_SelectedRowsEnCours - 1
            ' Each selected key is handled in turn. The invoice row is deleted, its time, parts
            ' and expense records have their invoice number reset to 0, and its adjustments are
            ' deleted. The key is inserted directly into each statement.
            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = " & sTablSelectedRows(1, i))
            ExecuteQuery("UPDATE EnregTemps SET etNoFacture = 0 WHERE etNoFacture = " & sTablSelectedRows(1, i))
            ExecuteQuery("UPDATE PiecesProjets SET pipNoFacture = 0 WHERE pipNoFacture = " & sTablSelectedRows(1, i))
            ExecuteQuery("UPDATE Depenses SET depNoFacture = 0 WHERE depNoFacture = " & sTablSelectedRows(1, i))
            ExecuteQuery("DELETE FROM AjustementsFacture WHERE ajNoFacture = " & sTablSelectedRows(1, i))
        Next
        ' When rows remain and one is still selected, the refresh keeps that row's index.
        ' Otherwise it passes 0.
        If DataGridView1.RowCount > 1 AndAlso DataGridView1.SelectedRows.Count > 0 Then
            Call RefreshGrid(False, False, False, False, DataGridView1.SelectedRows(0).Index, 0)
        Else
            Call RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Each label handler works out its field from its own name, in the same way as RefreshFeuille.
    ''' For example, "Lbl_Feuille0" gives "0", which is field 0 of sChampsFeuille. It then opens the
    ''' edit dialog on that field.
    ''' </summary>
    Private Sub Lbl_Feuille0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille0.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille0.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille1.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille1.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille2.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille2.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille3.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille3.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille4.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille4.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille5.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille5.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille6_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille6.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille6.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille7.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille7.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Two-digit names work the same way: "Lbl_Feuille20" gives 20, so sChampsFeuille(20) is the
    ''' field to edit.
    ''' </summary>
    Private Sub Lbl_Feuille20_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille20.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille20.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille18.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille19_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille19.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille19.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub
    ''' <summary>
    ''' This handler is attached to Lbl_Feuille13 and reads that label's name, so it selects field
    ''' 13.
    ''' </summary>
    Private Sub Lbl_Feuille11_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille13.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille13.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille12_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille14.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille14.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille13_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille15.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille15.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille14_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille16.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille15_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille17.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille16_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille16.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille16.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

    ''' <summary>
    ''' This handler is attached to Lbl_Feuille17, so a double-click there selects
    ''' sChampsFeuille(17) for editing.
    ''' </summary>
    Private Sub Lbl_Feuille17_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Feuille17.DoubleClick
        gChampsAModifier = sChampsFeuille(CInt(Mid(Lbl_Feuille17.Name, 12, 2)))
        Call ModifierEnreg()
    End Sub

End Class
