Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Modification d'une facture de Frm_Facturation (gNoSeqEnCours, gActionEnCours = 1): les champs de
''' Factures que sa feuille montre. Le champ double-cliqué (gChampsAModifier) reçoit le focus.
''' </summary>
Public Class Frm_FacturationModif

#Region "Variables"

    'Nombre de champs présents dans la feuille
    Public Const NB_ChampsEditable As Integer = 13

    'Noms et titres des champs EDITABLES (Txt_Feuille<i>, DateTimePicker1, ComboBox2)
    Public sChampsEditable As String()
    Public sTitreChampsEditable As String()

    'Nom de la table et champ clé
    Public sTable As String = "Factures"
    Public sChampsRef As String = "faNoSeq"

#End Region

#Region "Formulaire"

    ''' <summary>
    ''' The arrays and the state list are rebuilt each time the form becomes visible, so every
    ''' opening reloads the current invoice instead of reusing earlier contents.
    ''' </summary>
    Private Sub Frm_FacturationModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then

            ' The position of each name is its field index everywhere in the form. Index 1 must
            ' stay faDate and index 2 must stay faEtat, because RetControleChamps, LoadDataFeuille
            ' and Enregistrer switch on those positions.
            sChampsEditable = New String() {"faNumero", "faDate", "faEtat", "faCustRef", "faInternalRef", "faTerm", "faNote", _
                                            "faCLNom", "faCLContact", "faCLTel1", "faCLTel2", "faCLFax", "faCLCourriel"}

            ' The titles follow the same order as sChampsEditable, so title i goes into label
            ' LblAff_Feuille<i>.
            sTitreChampsEditable = New String() {ml_string(2011, "Numéro :"), ml_string(174, "Date :"), ml_string(2012, "État :"), _
                ml_string(2013, "Réf. client :"), ml_string(2014, "Réf. interne :"), ml_string(2015, "Terme :"), ml_string(157, "Note :"), _
                ml_string(144, "Nom :"), ml_string(150, "Contacter :"), ml_string(151, "Tél. #1 :"), ml_string(152, "Tél. #2 :"), _
                ml_string(153, "Télécopieur :"), ml_string(156, "Courriel :")}

            'États de facture selon les paramètres
            ComboBox2.Items.Clear()
            ' The item position equals its stored value, 0 to 4, which lets LoadDataFeuille set
            ' SelectedIndex directly from faEtat.
            ComboBox2.Items.Add(New ValueDescriptionPair(0, gLabelEtatFacture1))
            ComboBox2.Items.Add(New ValueDescriptionPair(1, gLabelEtatFacture2))
            ComboBox2.Items.Add(New ValueDescriptionPair(2, gLabelEtatFacture3))
            ComboBox2.Items.Add(New ValueDescriptionPair(3, gLabelEtatFacture4))
            ComboBox2.Items.Add(New ValueDescriptionPair(4, gLabelEtatFacture5))

            Me.Text = ml_string(2039, "Modification de facture")
            ' The labels and lists are filled before loading, and the focus is set last so that
            ' SelectAll covers the loaded text.
            FillLblAff_Feuille()
            LoadDataFeuille()
            SetFocusControle()

        End If

    End Sub

    'Placer le focus sur le champ double-cliqué
    Public Sub SetFocusControle()
        For i As Integer = 0 To NB_ChampsEditable - 1
            ' The name comparison ignores case. When no name matches, the focus is left where it
            ' was.
            If String.Equals(sChampsEditable(i), gChampsAModifier, StringComparison.OrdinalIgnoreCase) Then
                Dim ctl As Control = RetControleChamps(i)
                If TypeOf ctl Is TextBox Then CType(ctl, TextBox).SelectAll()
                Me.ActiveControl = ctl
                Exit For
            End If
        Next
    End Sub

    'Contrôle du champ i: Txt_Feuille<i>, DateTimePicker1 (date) ou ComboBox2 (état)
    Private Function RetControleChamps(ByVal i As Integer) As Control
        If i = 1 Then Return DateTimePicker1
        If i = 2 Then Return ComboBox2
        ' Indexes 0 and 3 to 12 map to text boxes named after their index; for example, 7 gives
        ' Txt_Feuille7 for faCLNom.
        Return Me.Controls("Txt_Feuille" & i.ToString)
    End Function

#End Region

#Region "Fonctions Génériques"

    Public Sub FillLblAff_Feuille()
        For i As Integer = 0 To NB_ChampsEditable - 1
            Me.Controls("LblAff_Feuille" & i.ToString).Text = sTitreChampsEditable(i)
        Next
    End Sub

    'Charger la facture en cours dans les contrôles
    Public Sub LoadDataFeuille()
        ' The SELECT lists the columns in sChampsEditable order, so reader ordinal i is field i.
        ' The key is passed as a positional parameter.
        Dim rdr As OleDbDataReader = LectureParam("SELECT " & String.Join(", ", sChampsEditable) & " FROM " & sTable & " WHERE " & sChampsRef & " = ?", gNoSeqEnCours)
        If rdr.Read() Then
            For i As Integer = 0 To NB_ChampsEditable - 1
                Select Case i
                    Case 1
                        ' A null date leaves the picker's current value.
                        If Not rdr.IsDBNull(i) Then DateTimePicker1.Value = rdr.GetDateTime(i)
                    Case 2
                        ComboBox2.SelectedIndex = CInt(rdr.GetValue(i))
                    Case Else
                        RetControleChamps(i).Text = If(rdr.IsDBNull(i), "", rdr.GetValue(i).ToString)
                End Select
            Next
        End If
        ' The reader is closed whether or not a row was found. With no row, the controls keep
        ' their previous contents.
        rdr.Close()
    End Sub

#End Region

#Region "Enregistrement"

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    Public Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    'UPDATE de la facture, valeurs en paramètres, puis la liste des factures pointe la facture modifiée
    Public Sub Enregistrer()
        Dim sSet As String = ""
        For i As Integer = 0 To NB_ChampsEditable - 1
            ' For three fields this builds "faNumero = ?, faDate = ?, faEtat = ?"; with all 13 it
            ' names every editable field.
            sSet &= If(i > 0, ", ", "") & sChampsEditable(i) & " = ?"
        Next

        ' A VB array declared with bound 13 has 14 slots. Slots 0 to 12 match the SET placeholders
        ' in order, and slot 13 is for the WHERE key, since OleDb binds "?" by position.
        Dim valeurs(NB_ChampsEditable) As Object
        For i As Integer = 0 To NB_ChampsEditable - 1
            Select Case i
                Case 0
                    valeurs(i) = CLng(RetValeurNumerique(Txt_Feuille0.Text))
                Case 1
                    ' Only the date part is stored; the time of day is dropped.
                    valeurs(i) = DateTimePicker1.Value.Date
                Case 2
                    ' With no state selected, 0 is stored.
                    valeurs(i) = If(ComboBox2.SelectedIndex < 0, 0, CType(ComboBox2.SelectedItem, ValueDescriptionPair).Value)
                Case Else
                    valeurs(i) = RetControleChamps(i).Text
            End Select
        Next
        valeurs(NB_ChampsEditable) = gNoSeqEnCours
        ExecuteQuery("UPDATE " & sTable & " SET " & sSet & " WHERE " & sChampsRef & " = ?", valeurs)

        Frm_Facturation.RefreshGrid(False, True, False, False, 0, 0)
        Me.Close()
    End Sub

#End Region

#Region "GESTION MULTILINGUE"

    ''' <summary>
    ''' Only the window title and the two buttons follow a language change. The field labels are
    ''' refreshed by FillLblAff_Feuille when the form becomes visible.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(2039, "Modification de facture")
        btnAnnuler.Text = ml_string(22, "Annuler")
        btnEnregistrer.Text = ml_string(23, "Enregistrer")
    End Sub

#End Region

    Public Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        ' Appelée à chaque changement de langue
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_FacturationModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' AddressOf gives an equal delegate for the same instance and method, so this removes the
        ' handler added in New and the shared event stops calling this form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

End Class
