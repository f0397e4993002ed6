' Event handlers for a form that works on rows of the Factures table joined to Clients, together
' with their adjustment rows in AjustementsFacture. Double-clicking a sheet label picks a field
' from the label's name and passes it to ModifierEnreg through gChampsAModifier. Clicks and key
' presses in IGridAJ keep NoSeqEnCoursAjustement in step with the selected adjustment. ModifierAJ
' and AjouterAJ then set the shared globals gNoSeqAJEnCours and gActionAJEnCours before opening
' Frm_AjustementsAjoutModif modally, so those globals must be set before the dialog is shown.
' State checkboxes write "1"/"0" flags and reload the main grid.
Imports System.Data.OleDb

Partial Public Class Frm_Facturation
    Inherits System.Windows.Forms.Form

    Dim bModifImpliquantRefreshImageMain As Boolean = False
    ''' <summary>
    ''' FROM expression that pairs each invoice with its client on faNoClient = clNoSeq; sTableSeule
    ''' names the invoice table without the join.
    ''' </summary>
    Public sTable As String = "Factures JOIN Clients ON faNoClient = clNoSeq"
    Public sTableSeule As String = "Factures"
    Public sChampsRef As String = "faNoSeq"
    Public sClauseGroupBy As String = ""
    Private FbComm As New OleDbCommand

    Private Sub Lbl_Feuille18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille18.Name, 12, 2))
        ModifierEnreg()
    End Sub

    ''' <summary>
    ''' Mid takes characters 12 and 13 of the control name, so "Lbl_Feuille25" yields "25". That
    ''' suffix is the key into sChampsFeuille, so renaming the label changes which field is edited.
    ''' </summary>
    Private Sub Lbl_Feuille25_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille25.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille25.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Lbl_Feuille26_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille26.DoubleClick
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille26.Name, 12, 2))
        ModifierEnreg()
    End Sub

    Private Sub Frm_Facturation_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    ''' <summary>
    ''' Relabels the form in the current language, with ml_string(id, fallback) supplying each text.
    ''' It runs on every LanguageChanged event. Some controls are assigned more than once here, and
    ''' the last assignment is the one shown.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = ml_string(2010, "Facturation")

        Me.btnAjouter.Text = ml_string(25, "Ajouter")
        Me.btnModifier.Text = ml_string(27, "Modifier")
        Me.btnSupprimer.Text = ml_string(26, "Supprimer")

        Me.GroupBox1.Text = ml_string(29, "Recherche")
        Me.LblAff_Feuille0.Text = ml_string(47, "Numéro")

        Me.Lbl_Feuille0.Text = ml_string(43, "Description")

        Me.Lbl_Feuille0.Text = ml_string(31, "Label2")
        Me.Lbl_Feuille1.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille19.Text = ml_string(31, "Label2")
        Me.Lbl_Feuille13.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille14.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille15.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille16.Text = ml_string(31, "Label2")
        Me.Lbl_Feuille17.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille16.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille17.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille18.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille2.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille25.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille26.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille3.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille4.Text = ml_string(31, "Label2")
        Me.Lbl_Feuille5.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille6.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille7.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille20.Text = ml_string(28, "Label1")
        Me.Lbl_Feuille18.Text = ml_string(28, "Label1")
        Me.Lbl_RecCnt.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille0.Text = ml_string(31, "Label2")
        Me.LblAff_Feuille1.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille14.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille15.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille16.Text = ml_string(31, "Label2")
        Me.LblAff_Feuille17.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille16.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille17.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille18.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille2.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille25.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille26.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille3.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille4.Text = ml_string(31, "Label2")
        Me.LblAff_Feuille5.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille6.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille20.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille20.Text = ml_string(28, "Label1")
        Me.LblAff_Feuille18.Text = ml_string(28, "Label1")
        Me.LblAff_Rech0.Text = ml_string(28, "Label1")
        Me.LblAff_Rech1.Text = ml_string(31, "Label2")
        Me.LblAff_Rech2.Text = ml_string(28, "Label1")
        Me.LblAff_Rech4.Text = ml_string(28, "Label1")
        Me.LblAff_Rech3.Text = ml_string(31, "Label2")
        Me.LblAff_Rech5.Text = ml_string(28, "Label1")

        Me.TabPage2.Text = ml_string(83, "General")
        ' The sheet labels and contents are rebuilt only while the form is shown. A hidden
        ' instance just gets its fixed captions updated.
        If Visible Then
            FillLabelsFeuille()
            RefreshFeuille()
        End If

    End Sub
    ''' <summary>
    ''' Subscribes to a Shared event, so the runtime holds a reference to this form until the
    ''' handler is removed in the Disposed handler.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Call whenever language changed (after calling [init])
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_Facturation_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Detaches the same delegate that New attached. Without this, a disposed form would keep
        ' receiving language changes and stay reachable through the Shared event.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Lbl_Feuille18_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_Feuille18.DoubleClick
        ' "Lbl_Feuille18" gives "18" at positions 12–13, which selects the field to modify before
        ' ModifierEnreg runs.
        gChampsAModifier = sChampsFeuille(Mid(Lbl_Feuille18.Name, 12, 2))
        ModifierEnreg()

    End Sub

    Private Sub btnQuitter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    Private Sub Lbl_Feuille25_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Txt_Rech0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets NoSeqEnCoursAjustement from the first selected row of IGridAJ, or to 0 when nothing is
    ''' selected. ModifierAJ treats 0 as "no adjustment" and skips the dialog.
    ''' </summary>
    Public Sub RefreshNoSeqAJ()
        Dim SelectRowsAjustements = New List(Of Label)()
        Dim SelectRowsAjustementsPic = New List(Of PictureBox)()

        If IGridAJ.SelectedRows.Count > 0 Then
            ' The last column of the grid holds the adjustment's ajNoSeq. That value is
            ' concatenated into the query and read back from the first result row.
            LectureFBReader(FBReader, "SELECT ajNoSeq FROM AjustementsFacture WHERE ajNoSeq = " & IGridAJ.SelectedRows(0).Cells(IGridAJ.Cols.Count - 1).Value, Nothing)
            FBReader.Read()
            NoSeqEnCoursAjustement = FBReader.GetValue(0)
        Else
            NoSeqEnCoursAjustement = 0
        End If

    End Sub

    Public Sub ModifierAJ()

        ' Grid double-clicks also call this method, so checking the button's Enabled state makes a
        ' double-click obey the same restriction as the button.
        If Not btnModifierAJUS.Enabled Then
            Exit Sub
        End If

        ' An adjustment is only edited against a selected invoice. NoSeqEnCours = 0 means no
        ' invoice is current.
        If NoSeqEnCours = 0 Then
            MsgBox(ml_string(1103, "Vous devez sélectionner une facture!"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Exit Sub
        End If

        ' Fills sTablSelectedRowsAJ and NB_SelectedRowsEnCoursAJ from the current selection before
        ' the dialog opens.
        RemplirTabl_sTablSelectedRowsAJ()

        gNoSeqAJEnCours = NoSeqEnCoursAjustement
        ' gActionAJEnCours = 1 tells Frm_AjustementsAjoutModif to edit the row gNoSeqAJEnCours.
        ' AjouterAJ uses 2 with an id of 0.
        gActionAJEnCours = 1
        If gNoSeqAJEnCours > 0 Then
            Frm_AjustementsAjoutModif.ShowDialog()
        End If

    End Sub

    Private Sub btnModifierAJUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifierAJUS.Click
        ModifierAJ()
    End Sub

    '======= Procedure permettant d'ajouter un poste dans le DataGridView =====
    Private Sub btnAjouterAJUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjouterAJUS.Click
        AjouterAJ()

    End Sub

    Public Sub AjouterAJ()

        If NoSeqEnCours = 0 Then
            MsgBox(ml_string(1103, "Vous devez sélectionner une facture!"), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
            Exit Sub
        End If

        ' Id 0 together with action 2 opens the shared dialog for a new adjustment rather than an
        ' existing one.
        gNoSeqAJEnCours = 0
        gActionAJEnCours = 2
        Frm_AjustementsAjoutModif.ShowDialog()

    End Sub

    Private Sub DataGridViewAjustements_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewAjustements.CellDoubleClick

        ModifierAJ()

    End Sub

    '======= Procedure permettant de supprimer plusieurs postes dans la DataGridView =====
    Private Sub btnSupprimerAJUS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimerAJUS.Click

        Dim Msgbox_Mess As String

        ' The selection array must be refreshed first, because the delete loop below reads only
        ' sTablSelectedRowsAJ and NB_SelectedRowsEnCoursAJ.
        RemplirTabl_sTablSelectedRowsAJ()

        If NB_SelectedRowsEnCoursAJ > 0 Then
            ' The MsgBoxResult is stored as a string and compared with vbNo after conversion. Any
            ' answer other than No falls through to the deletion.
            Msgbox_Mess = MsgBox(ml_string(164, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo)

            Select Case Msgbox_Mess


                Case vbNo

                    Exit Sub

                Case vbCancel

                    Exit Sub

            End Select

        End If

        ' Deletes one row per selected entry, taking the adjustment id from index 1 of the first
        ' dimension. With no selection, the loop runs zero times and only the refreshes below
        ' happen.
        For i As Integer = 0 To NB_SelectedRowsEnCoursAJ - 1
            ExecuteQuery("DELETE FROM AjustementsFacture WHERE ajNoSeq = " & sTablSelectedRowsAJ(1, i))
        Next

        ' Both grids are reloaded after deleting. The main grid's call passes NoSeqEnCours as its
        ' last argument, and the adjustments grid receives NoSeqEnCours <> 0 as its first.
        RefreshGridAjustements(NoSeqEnCours <> 0, False, False, True, 0, 0)
        RefreshGrid(False, False, False, False, 0, NoSeqEnCours)

    End Sub
    Private Sub Chk_Etat1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Etat1.CheckedChanged
        ' The global flag changes only while the form is visible. Checking the box in code before
        ' the form is shown leaves gs20EtatFacture1 untouched.
        If Chk_Etat1.Checked Then
            If Me.Visible Then : gs20EtatFacture1 = "1" : End If
        Else
            If Me.Visible Then : gs20EtatFacture1 = "0" : End If
        End If
        ' The refresh is skipped while bFormLoadEnCours is set, so setting the five state boxes
        ' during load does not reload the grid five times.
        If Not bFormLoadEnCours Then
            RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub
    Private Sub Chk_Etat2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Etat2.CheckedChanged
        ' Same pattern as Chk_Etat1, writing gs21EtatFacture2 instead.
        If Chk_Etat2.Checked Then
            If Me.Visible Then : gs21EtatFacture2 = "1" : End If
        Else
            If Me.Visible Then : gs21EtatFacture2 = "0" : End If
        End If
        If Not bFormLoadEnCours Then
            RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub
    Private Sub Chk_Etat3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Etat3.CheckedChanged
        ' Same pattern as Chk_Etat1, writing gs22EtatFacture3 instead.
        If Chk_Etat3.Checked Then
            If Me.Visible Then : gs22EtatFacture3 = "1" : End If
        Else
            If Me.Visible Then : gs22EtatFacture3 = "0" : End If
        End If
        If Not bFormLoadEnCours Then
            RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub
    Private Sub Chk_Etat4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Etat4.CheckedChanged
        ' Same pattern as Chk_Etat1, writing gs23EtatFacture4 instead.
        If Chk_Etat4.Checked Then
            If Me.Visible Then : gs23EtatFacture4 = "1" : End If
        Else
            If Me.Visible Then : gs23EtatFacture4 = "0" : End If
        End If
        If Not bFormLoadEnCours Then
            RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub
    Private Sub Chk_Etat5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Etat5.CheckedChanged
        ' Same pattern as Chk_Etat1, writing gs24EtatFacture5 instead.
        If Chk_Etat5.Checked Then
            If Me.Visible Then : gs24EtatFacture5 = "1" : End If
        Else
            If Me.Visible Then : gs24EtatFacture5 = "0" : End If
        End If
        If Not bFormLoadEnCours Then
            RefreshGrid(False, False, False, False, 0, 0)
        End If
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.Sorted
        ' Sorting reorders the rows, so RefreshCouleurGrid runs again after every sort.
        RefreshCouleurGrid()
    End Sub

    ''' <summary>
    ''' A double-click edits the adjustment that the preceding mouse-up recorded in
    ''' NoSeqEnCoursAjustement.
    ''' </summary>
    Private Sub IGridAJ_CellDoubleClick(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGCellDoubleClickEventArgs) Handles IGridAJ.CellDoubleClick
        ModifierAJ()
    End Sub

    Private Sub IGridAJ_CellMouseUp(ByVal sender As System.Object, ByVal e As TenTec.Windows.iGridLib.iGCellMouseUpEventArgs) Handles IGridAJ.CellMouseUp
        ' Runs on mouse-up so the recorded adjustment id matches the row the click just selected.
        RefreshNoSeqAJ()
    End Sub

    Private Sub IGridAJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGridAJ.Click

    End Sub

    Private Sub IGridAJ_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IGridAJ.KeyUp
        ' Keyboard navigation changes the selection too, so key-up refreshes the recorded
        ' adjustment id in the same way as mouse-up.
        RefreshNoSeqAJ()
    End Sub

    Private Sub DataGridViewAjustements_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        ' Starts LanceImpression with True.
        LanceImpression(True)

    End Sub
End Class
