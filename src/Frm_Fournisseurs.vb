Imports System.Data.OleDb

''' <summary>
''' Liste des fournisseurs des pièces. La case de recherche filtre sur le nom; l'ajout et la
''' modification passent par Frm_FournisseursAjoutModif. Avec bAsFenetreSelection mis avant
''' l'affichage, elle sert à choisir un fournisseur, rendu dans gNoFournisseurSelEnCours.
''' </summary>
Public Class Frm_Fournisseurs
   ''' <summary>
   ''' Read in Load to choose the buttons and title, by ml_UpdateControls for the title, and by the
   ''' double-click and ModifierEnreg handlers; in selection mode a double-click acts as OK and
   ''' editing is blocked.
   ''' </summary>
   Public bAsFenetreSelection As Boolean = False
   ''' <summary>
   ''' The grid query puts the key column right after the visible fields, so with one field foNoSeq
   ''' sits at column index 1; RefreshGrid, RefreshFeuille and RemplirTabl_sTablSelectedRows all
   ''' read the key at index NB_ChampsGrid.
   ''' </summary>
   Private Const NB_ChampsGrid As Integer = 1
   Dim sChampsGrid(), sTitreChampsGrid(), sTypeChampsGrid() As String
   Dim LargeurColGrid() As Double
   Public Const NB_ChampsRecherche As Integer = 1
   Dim sChampsRecherche() As String
   ''' <summary>
   ''' Holds the search text as it was at KeyDown, so KeyUp can tell whether the keystroke changed
   ''' it.
   ''' </summary>
   Dim sMemChampsRecherche() As String
   Public sTable As String = "Fournisseurs"
   Public sTableSeule As String = "Fournisseurs"
   Public sChampsRef As String = "foNoSeq"
   Public sClauseGroupBy As String = ""
   Private NB_SelectedRowsEnCours As Integer
   ''' <summary>
   ''' Row 0 holds grid row indexes and row 1 the matching foNoSeq keys, one column per selected
   ''' row; it is sized by RemplirTabl_sTablSelectedRows.
   ''' </summary>
   Dim sTablSelectedRows(,) As Integer
   ''' <summary>
   ''' Stays 0 when no row is selected; btnOK and ModifierEnreg treat 0 as nothing chosen.
   ''' </summary>
   Public NoSeqEnCours As Long
   Dim FeuilleAjoutModif As Form
   Public sTxt_Rech() As String

   Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      ' Each upper bound is count minus one, so with NB_ChampsGrid = 1 every array gets the single
      ' index 0.
      ReDim sChampsGrid(NB_ChampsGrid - 1), sTitreChampsGrid(NB_ChampsGrid - 1), sTypeChampsGrid(NB_ChampsGrid - 1),
            LargeurColGrid(NB_ChampsGrid - 1), sChampsRecherche(NB_ChampsRecherche - 1),
            sMemChampsRecherche(NB_ChampsRecherche - 1), sTxt_Rech(NB_ChampsRecherche - 1)
      sChampsGrid(0) = "foNom"
      sTitreChampsGrid(0) = ml_string(112, "Nom")
      sTypeChampsGrid(0) = "texte"
      LargeurColGrid(0) = 400
      ' La recherche se fait en majuscules: RetClauseWHERESelonRech compare UPPER(champ).
      sChampsRecherche(0) = "UPPER(foNom)"

      ' Keeps the default instance of the add/edit form, which AjouterEnreg and ModifierEnreg then
      ' show modally.
      FeuilleAjoutModif = Frm_FournisseursAjoutModif

      ' The first load applies headers and widths and selects row 0, which also sets NoSeqEnCours
      ' through RefreshFeuille.
      RefreshGrid(True, False, False, True)

      ' En sélection, OK et Annuler prennent la place des boutons d'édition.
      btnAjouter.Visible = Not bAsFenetreSelection
      btnModifier.Visible = Not bAsFenetreSelection
      btnSupprimer.Visible = Not bAsFenetreSelection
      btnQuitter.Visible = Not bAsFenetreSelection
      btnOK.Visible = bAsFenetreSelection
      btnAnnuler.Visible = bAsFenetreSelection
      If bAsFenetreSelection Then
         Me.Text = ml_string(1562, "Sélection d'un fournisseur")
      Else
         Me.Text = ml_string(1561, "Gestion des fournisseurs")
      End If

      ' Niveau 2: lecture seule; niveau 3: tout permis.
      If gNA_Fournisseurs = 2 Then
         ' Levels other than 2 and 3 leave the buttons as the designer set them.
         btnAjouter.Enabled = False
         btnSupprimer.Enabled = False
         btnModifier.Enabled = False
      ElseIf gNA_Fournisseurs = 3 Then
         btnAjouter.Enabled = True
         btnSupprimer.Enabled = True
         btnModifier.Enabled = True
      End If
   End Sub

   ''' <summary>
   ''' KeyPreview est actif: le texte de recherche est gardé à l'enfoncement de la touche, et
   ''' KeyUp ne relit la base que si la frappe l'a changé.
   ''' </summary>
   Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
      sMemChampsRecherche(0) = Txt_Rech0.Text
   End Sub

   Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
      ' Only a keystroke in the search box that changed its text reloads the grid, so arrow keys
      ' and other focus moves cost no query.
      If Txt_Rech0.Focused And sMemChampsRecherche(0) <> Txt_Rech0.Text Then RefreshGrid()
   End Sub

   Public Function RetQueryGrid() As String
      ' Reads the search box text before the WHERE clause is built from sTxt_Rech.
      RetTexteRech(Me, True, GroupBox1)
      RetQueryGrid = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef) &
                     RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
   End Function

   Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
      ' Le nouveau DataTable remet le tri à zéro: la colonne et le sens sont gardés pour le refaire.
      Dim DC As DataGridViewColumn = DataGridView1.SortedColumn
      Dim iOrdreDeTri As SortOrder = DataGridView1.SortOrder

      Dim dtTable As New DataTable
      FillDataGrid(dtTable, RetQueryGrid)
      With DataGridView1
         .DataSource = dtTable

         ' The column is found again by name because the new DataSource brings new column objects;
         ' with no prior sort nothing is re-sorted.
         If DC IsNot Nothing AndAlso iOrdreDeTri <> SortOrder.None Then
            .Sort(.Columns(DC.Name), If(iOrdreDeTri = SortOrder.Ascending, System.ComponentModel.ListSortDirection.Ascending, System.ComponentModel.ListSortDirection.Descending))
         End If

         ' Mono makes new columns at each new DataSource (the hidden key column shows again).
         If bMiseEnFormeVisuelle Or .Columns(NB_ChampsGrid).Visible Then
            For I As Integer = 0 To NB_ChampsGrid - 1
               .Columns(I).HeaderText = sTitreChampsGrid(I)
               .Columns(I).Width = LargeurColGrid(I)
            Next
            ' La clé (foNoSeq) suit les champs de la grille, cachée.
            .Columns(NB_ChampsGrid).Visible = False
         End If

         ' Rows are picked again by their old position, not by key; positions past the new end are
         ' skipped.
         If bPointeSurEnregModifie Then
            .ClearSelection()
            For i As Integer = 0 To NB_SelectedRowsEnCours - 1
               If sTablSelectedRows(0, i) < .RowCount Then .Rows(sTablSelectedRows(0, i)).Selected = True
            Next
         End If

         ' Each option below clears the selection first, so when several are passed the last
         ' applicable one wins, e.g. both last and first gives row 0.
         If bPointeSurDernierEnreg And .RowCount > 0 Then
            .ClearSelection()
            .Rows(.RowCount - 1).Selected = True
         End If

         If bPointeSurPremierEnreg And .RowCount > 0 Then
            .ClearSelection()
            .Rows(0).Selected = True
         End If

         ' Une ligne au-delà de la fin devient la dernière.
         If NoRowAPointer > 0 And .RowCount > 0 Then
            ' An index past the end selects the last row, e.g. 7 with 5 rows selects row 4; a
            ' value of 0 sets nothing, so row 0 cannot be targeted this way.
            .ClearSelection()
            .Rows(Math.Min(NoRowAPointer, .RowCount - 1)).Selected = True
         End If

         ' Every row whose key cell equals NoSeqAPointer is selected.
         If NoSeqAPointer > 0 And .RowCount > 0 Then
            .ClearSelection()
            For i As Integer = 0 To .RowCount - 1
               If .Rows(i).Cells(NB_ChampsGrid).Value = NoSeqAPointer Then .Rows(i).Selected = True
            Next
         End If

         ' Scrolls so the first selected row is at the top of the view.
         If .SelectedRows.Count > 0 Then .FirstDisplayedScrollingRowIndex = .SelectedRows(0).Index
      End With

      ' Runs last so NoSeqEnCours and the counter follow the selection just made.
      RefreshFeuille()
   End Sub

   ''' <summary>
   ''' NoSeqEnCours et le compteur suivent la première ligne choisie; 0 quand il n'y en a aucune.
   ''' </summary>
   Public Sub RefreshFeuille()
      If DataGridView1.SelectedRows.Count > 0 Then
         NoSeqEnCours = DataGridView1.SelectedRows(0).Cells(NB_ChampsGrid).Value
         ' The counter is one-based, e.g. selected index 2 in 10 rows shows Enreg. 3 de 10.
         Lbl_RecCnt.Text = ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & ml_string(162, " de ") & DataGridView1.Rows.Count.ToString
      Else
         NoSeqEnCours = 0
         Lbl_RecCnt.Text = ml_string(163, "Aucun")
      End If
   End Sub

   ''' <summary>
   ''' Rang (0) et foNoSeq (1) de chaque ligne choisie.
   ''' </summary>
   Public Sub RemplirTabl_sTablSelectedRows()
      Dim j As Integer = 0
      NB_SelectedRowsEnCours = DataGridView1.SelectedRows.Count
      ' With no selection the second bound is -1, giving an empty table that the callers' loops
      ' skip.
      ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
      ' Scans all rows in grid order, so entries come out in ascending row order whatever order
      ' SelectedRows uses.
      For i As Integer = 0 To DataGridView1.RowCount - 1
         If DataGridView1.Rows(i).Selected Then
            sTablSelectedRows(0, j) = i
            sTablSelectedRows(1, j) = DataGridView1.Rows(i).Cells(NB_ChampsGrid).Value
            j += 1
         End If
      Next
   End Sub

   Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
      If bAsFenetreSelection Then
         btnOK.PerformClick()
      Else
         ' Tells the edit form which field the double-click targets, here the name.
         gChampsAModifier = sChampsGrid(0)
         ModifierEnreg()
      End If
   End Sub

   Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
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
      ' A key of 0 with action 2 asks the shared form for a new record; ModifierEnreg passes
      ' action 1 with the selected key.
      gNoSeqEnCours = 0
      gActionEnCours = 2
      FeuilleAjoutModif.ShowDialog()
   End Sub

   Public Sub ModifierEnreg()
      ' Also guards the double-click path, so users with level 2 or a selection window never reach
      ' the edit form.
      If Not btnModifier.Enabled Or bAsFenetreSelection Then Exit Sub
      ' Stores the selection before the dialog so a later RefreshGrid with bPointeSurEnregModifie
      ' can select the same rows again.
      RemplirTabl_sTablSelectedRows()
      gNoSeqEnCours = NoSeqEnCours
      gActionEnCours = 1
      ' No dialog opens when nothing is selected.
      If gNoSeqEnCours > 0 Then FeuilleAjoutModif.ShowDialog()
   End Sub

   ''' <summary>
   ''' Un fournisseur encore nommé par une pièce reste (VerifSiEnregPeutEtreSupprime le dit); les
   ''' autres lignes choisies sont supprimées.
   ''' </summary>
   Private Sub btnSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupprimer.Click
      RemplirTabl_sTablSelectedRows()
      ' An empty selection returns with no message, and any answer other than Yes cancels the
      ' whole batch.
      If NB_SelectedRowsEnCours = 0 Then Exit Sub
      If MsgBox(ml_string(242, "Êtes-vous certain de vouloir supprimer l'(les) enregistrement(s) en cours?"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

      For ii As Integer = 0 To NB_SelectedRowsEnCours - 1
         ' Counts parts still pointing at this supplier; only when the check passes is the row
         ' deleted.
         If VerifSiEnregPeutEtreSupprime("SELECT COUNT(piNoSeq) FROM Pieces WHERE piNoFournisseurs = " & sTablSelectedRows(1, ii),
                                         sTablSelectedRows(1, ii), sTableSeule, "foNom", sChampsRef, "pièce") Then
            ' The key goes in as a query parameter rather than being joined into the SQL text.
            ExecuteQuery("DELETE FROM " & sTableSeule & " WHERE " & sChampsRef & " = ?", sTablSelectedRows(1, ii))
         End If
      Next

      ' Reselects by the first deleted row's old position, so the cursor stays about where it was
      ' or falls on the new last row.
      RefreshGrid(, , , , sTablSelectedRows(0, 0))
   End Sub

   Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
      If NoSeqEnCours > 0 Then
         ' The chosen key is handed back through the global before the window closes.
         gNoFournisseurSelEnCours = NoSeqEnCours
         Me.Close()
      Else
         MsgBox(ml_string(1563, "Vous devez sélectionner un fournisseur!"), MsgBoxStyle.Exclamation, ml_string(571, "Attention"))
      End If
   End Sub

   Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
      Me.Close()
   End Sub

   Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
      Me.Close()
   End Sub

   Private Sub ml_UpdateControls()
      ' Rebuilds the labels when the language changes at run time; the title again follows the
      ' selection flag.
      Me.Text = If(bAsFenetreSelection, ml_string(1562, "Sélection d'un fournisseur"), ml_string(1561, "Gestion des fournisseurs"))
      Me.btnAjouter.Text = ml_string(25, "Ajouter")
      Me.btnModifier.Text = ml_string(27, "Modifier")
      Me.btnSupprimer.Text = ml_string(26, "Supprimer")
      Me.GroupBox1.Text = ml_string(29, "Recherche")
      Me.LblAff_Rech0.Text = ml_string(112, "Nom")
      Me.btnAnnuler.Text = ml_string(22, "Annuler")
   End Sub

   Public Sub New()
      ' This call is required by the designer.
      InitializeComponent()

      ' The handler is attached per instance here and removed in Disposed, so a disposed form no
      ' longer receives language-change calls.
      AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
   End Sub

   Private Sub Frm_Fournisseurs_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
      RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
   End Sub
End Class
