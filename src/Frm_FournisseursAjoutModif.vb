Imports System.Data.OleDb

''' <summary>
''' Ajout (gActionEnCours = 2) ou modification (1) du fournisseur gNoSeqEnCours. Ouverte de
''' Frm_PiecesAjoutModif (bProvFrm_PiecesAjoutModif), elle rend le nouveau fournisseur dans
''' gNoFournisseurSelEnCours au lieu de rafraîchir Frm_Fournisseurs; gAnnulation dit à
''' l'appelant si elle a été annulée.
''' </summary>
Public Class Frm_FournisseursAjoutModif

  ''' <summary>
  ''' Key of the row just inserted. RetQueryINSERTINTO sets it, and Enregistrer then hands it on or
  ''' uses it to refresh the grid.
  ''' </summary>
  Dim NouvNoSeq As Integer = 0

  ''' <summary>
  ''' Sizes both field arrays in the Load handler. Entry 0 is the only field the form edits.
  ''' </summary>
  Public Const NB_ChampsEditable = 1
  Public sChampsEditable() As String
  Public sTypeChampsEditable() As String

  Public sTable As String = "Fournisseurs"
  Public sChampsRef As String = "foNoSeq"

  Dim FBReader As OleDbDataReader

  Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    SetFocusControle()
  End Sub

  Private Sub Txt_Feuille0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter
    sender.backcolor = Color.LightGoldenrodYellow
  End Sub

  Private Sub Txt_Feuille0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave
    sender.backcolor = Color.White
  End Sub

  Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The arrays must be filled before LoadDataFeuille, because its query is built from them.
    ReDim sChampsEditable(NB_ChampsEditable - 1), sTypeChampsEditable(NB_ChampsEditable - 1)
    sChampsEditable(0) = "foNom"
    sTypeChampsEditable(0) = "texte"

    LoadDataFeuille()
  End Sub

  ''' <summary>
  ''' Le seul champ reçoit le curseur, son texte choisi pour être remplacé à la frappe.
  ''' </summary>
  Sub SetFocusControle()
    ' Selecting the whole text means the first key typed replaces the current name.
    Txt_Feuille0.SelectionStart = 0
    Txt_Feuille0.SelectionLength = Txt_Feuille0.Text.Length
    Txt_Feuille0.Focus()
  End Sub

  Sub LoadDataFeuille()
    If gActionEnCours = 1 Then 'Modif
      ' In modification mode, reads the single editable field of row gNoSeqEnCours into the text
      ' box. If the mode is neither 1 nor 2, the box is left unchanged.
      LectureFBReader(FBReader, RetQuerySelonNoSeq(gNoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
      FBReader.Read()
      Txt_Feuille0.Text = FormatChampsDBase(sTypeChampsEditable(0), FBReader, 0)
      FBReader.Close()
    ElseIf gActionEnCours = 2 Then 'Ajout
      Txt_Feuille0.Text = ""
    End If
  End Sub

  Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
    gAnnulation = True
    Me.Close()
  End Sub

  Sub RetQueryINSERTINTO()
    ' The name is passed as the value of the ? parameter, not joined into the SQL text.
    ExecuteQuery("INSERT INTO " & sTable & " (" & sChampsEditable(0) & ") VALUES (?)", Txt_Feuille0.Text)

    ' The new key is taken as the largest foNoSeq after the insert. For example, with keys 1 to 7
    ' already present, the new row gives 8.
    LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)
    FBReader.Read()
    NouvNoSeq = FBReader.GetValue(0)
    FBReader.Close()
  End Sub

  Sub RetQueryUPDATE()
    ExecuteQuery("UPDATE " & sTable & " SET " & sChampsEditable(0) & " = ? WHERE " & sChampsRef & " = ?", Txt_Feuille0.Text, gNoSeqEnCours)
  End Sub

  Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
    Enregistrer()
  End Sub

  Sub Enregistrer()
    ' Cleared before saving so that the caller can tell the form was not cancelled.
    gAnnulation = False
    If gActionEnCours = 2 Then
      RetQueryINSERTINTO()
      ' When opened from the parts form, the new supplier goes back through
      ' gNoFournisseurSelEnCours and Frm_Fournisseurs is not refreshed.
      If bProvFrm_PiecesAjoutModif Then
        gNoFournisseurSelEnCours = NouvNoSeq
      Else
        Frm_Fournisseurs.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
      End If
      Me.Close()
    ElseIf gActionEnCours = 1 Then
      RetQueryUPDATE()
      Frm_Fournisseurs.RefreshGrid(True, True, False, False, 0, 0)
      Me.Close()
    End If
  End Sub

  Private Sub Txt_Feuille0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
    ' Pressing Enter in the name field saves, just as the Enregistrer button does.
    If e.KeyChar = ChrW(Keys.Enter) Then
      Enregistrer()
    End If
  End Sub

  Private Sub ml_UpdateControls()
    ' Each text is looked up by its number, and the French wording is used as the default.
    Me.Text = ml_string(1564, "Ajout/modification de fournisseur")
    btnAnnuler.Text = ml_string(22, "Annuler")
    btnEnregistrer.Text = ml_string(23, "Enregistrer")
    LblAff_Feuille0.Text = ml_string(144, "Nom :")
  End Sub

  Public Sub New()
    InitializeComponent()

    ' The handler added here is removed in the Disposed handler, so a closed form no longer
    ' receives language changes.
    AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
  End Sub

  Private Sub Frm_FournisseursAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
  End Sub

End Class
