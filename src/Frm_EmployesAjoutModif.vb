Imports System.Data.OleDb

''' <summary>
''' Ajout ou modification d'un employé, ouverte par Frm_Employes (gActionEnCours: 1 = modifier
''' l'employé gNoSeqEnCours, 2 = ajouter). Le poste, le département et le quart se choisissent dans
''' leurs tables; leurs boutons « + » en ajoutent un par sa feuille d'édition
''' (bProvFrm_EmployesAjoutModif).
''' </summary>
Public Class Frm_EmployesAjoutModif

    Dim NouvNoSeq As Integer = 0

    ''' <summary>
    ''' Tableaux parallèles indexés par numéro de champ, le même que celui du nom des contrôles
    ''' (Txt_Feuille, DateTimePicker, ComboBox, ChkBox et LblAff_Feuille).
    ''' </summary>
    Public Const NB_ChampsEditable As Integer = 28
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As Object
    ''' <summary>Listes des boîtes de choix (champs 22 à 24): description, puis numéro.</summary>
    Public sReqComboBox() As String

    Public sTable As String = "Employes"
    Public sChampsRef As String = "emNoSeq"

    Dim FBReader As OleDbDataReader

    Private Sub Frm_EmployesAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sChampsEditable = New String() {"emPrenom", "emNom", "emNoEmpl", "emAdresse", "emVille", "emProvEtat", "emPays", "emCodePostal", _
            "emTel1", "emTel2", "emDescrTel1", "emDescrTel2", "emCourriel", "emNIP", "emDateCreation", "emDateEmbauche", "emDateDepart", _
            "emNaissance", "emPhoto", "emTauxHoraireFacturation", "emSalCoutant", "emSalCoutantJour", "emNoPoste", "emNoDepartement", _
            "emNoQuart", "emSMS_Phone", "emSMS_Carrier", "emInactif"}
        sTypeChampsEditable = New String() {"texte", "texte", "texte", "texte", "texte", "texte", "texte", "texte", _
            "texte", "texte", "texte", "texte", "texte", "texte", "date", "date", "date", _
            "date", "chemin_image", "argent2", "argent2", "argent2", "nombre0", "nombre0", _
            "nombre0", "texte", "texte", "bool"}
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
        ReDim sReqComboBox(NB_ChampsEditable - 1)
        For I As Integer = 0 To NB_ChampsEditable - 1
            Select Case sTypeChampsEditable(I)
                Case "date" : sTypeControleChampsEditable(I) = "datetime_picker"
                Case "nombre0" : sTypeControleChampsEditable(I) = "combobox"
                Case "bool" : sTypeControleChampsEditable(I) = "case_a_cocher"
                Case Else : sTypeControleChampsEditable(I) = "case_texte"
            End Select
        Next
        sReqComboBox(22) = "SELECT poDescription, poNoSeq FROM Postes ORDER BY poDescription"
        sReqComboBox(23) = "SELECT deDescription, deNoSeq FROM Departements ORDER BY deDescription"
        sReqComboBox(24) = "SELECT quNom, quNoSeq FROM Quarts ORDER BY quNom"

        ml_UpdateControls()

        ' Les coûts suivent Frm_Employes: cachés au niveau d'accès 1, et le salaire quotidien sans
        ' la version Explore Studio.
        LblAff_Feuille19.Visible = (gNA_Couts <> 1) : Txt_Feuille19.Visible = (gNA_Couts <> 1)
        LblAff_Feuille20.Visible = (gNA_Couts <> 1) : Txt_Feuille20.Visible = (gNA_Couts <> 1)
        LblAff_Feuille21.Visible = (gNA_Couts <> 1 And gVersionExploreStudio <> 0)
        Txt_Feuille21.Visible = LblAff_Feuille21.Visible

        LoadDataFeuille()
        TabControl1.SelectedIndex = gTabEnCours
    End Sub

    ''' <summary>
    ''' Le contrôle du champ I: Txt_Feuille, DateTimePicker, ComboBox ou ChkBox selon son type.
    ''' </summary>
    Function RetControle(ByVal I As Integer) As Control
        Dim sPrefixe As String = "Txt_Feuille"
        Select Case sTypeControleChampsEditable(I)
            Case "datetime_picker" : sPrefixe = "DateTimePicker"
            Case "combobox" : sPrefixe = "ComboBox"
            Case "case_a_cocher" : sPrefixe = "ChkBox"
        End Select
        Return Me.Controls.Find(sPrefixe & I.ToString, True)(0)
    End Function

    ''' <summary>
    ''' En modification, les valeurs de l'employé gNoSeqEnCours; en ajout, des champs vides, la
    ''' date de création du jour et les autres dates non cochées (NULL).
    ''' </summary>
    Sub LoadDataFeuille()
        Dim I As Integer
        Dim Ctl As Control

        For I = 22 To 24
            RemplirComboBox(CType(RetControle(I), ComboBox))
        Next

        If gActionEnCours = 1 Then
            LectureFBReader(FBReader, RetQuerySelonNoSeq(gNoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
            FBReader.Read()
        End If

        For I = 0 To NB_ChampsEditable - 1
            Ctl = RetControle(I)
            Dim bValeur As Boolean = (gActionEnCours = 1 AndAlso Not FBReader.IsDBNull(I))
            Select Case sTypeControleChampsEditable(I)
                Case "case_texte"
                    Ctl.Text = If(bValeur, FormatChampsDBase(sTypeChampsEditable(I), FBReader, I), "")
                Case "datetime_picker"
                    With CType(Ctl, DateTimePicker)
                        .Value = If(bValeur, FBReader.GetDateTime(I), Date.Today)
                        .Checked = bValeur Or (gActionEnCours = 2 And sChampsEditable(I) = "emDateCreation")
                    End With
                Case "combobox"
                    SelectionnerValeur(CType(Ctl, ComboBox), If(bValeur, CLng(FBReader.GetValue(I)), 0))
                Case "case_a_cocher"
                    CType(Ctl, CheckBox).Checked = (bValeur AndAlso FBReader.GetValue(I).ToString = "1")
            End Select
        Next

        If gActionEnCours = 1 Then FBReader.Close()
    End Sub

    ''' <summary>Remplit la boîte de choix avec la liste de son champ (sReqComboBox).</summary>
    Sub RemplirComboBox(ByVal cb As ComboBox)
        cb.Items.Clear()
        LectureFBReader(FBReader, sReqComboBox(CInt(Mid(cb.Name, 9))), Nothing)
        While FBReader.Read()
            cb.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetValue(0).ToString))
        End While
        FBReader.Close()
    End Sub

    ''' <summary>Choisit l'élément de numéro NoSeq; aucun choix quand il n'y est pas (0).</summary>
    Sub SelectionnerValeur(ByVal cb As ComboBox, ByVal NoSeq As Long)
        cb.SelectedIndex = -1
        For iNo As Integer = 0 To cb.Items.Count - 1
            If CLng(CType(cb.Items(iNo), ValueDescriptionPair).Value) = NoSeq Then cb.SelectedIndex = iNo
        Next
    End Sub

    ''' <summary>
    ''' En modification, le curseur va au champ double-cliqué dans Frm_Employes (gChampsAModifier),
    ''' sur son onglet; en ajout, au prénom.
    ''' </summary>
    Private Sub Frm_EmployesAjoutModif_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim I As Integer = Array.IndexOf(sChampsEditable, gChampsAModifier)
        If gActionEnCours = 2 Then I = 0
        If I < 0 Then Exit Sub
        Dim Ctl As Control = RetControle(I)
        Dim Page As Control = Ctl.Parent
        While Not TypeOf Page Is TabPage
            Page = Page.Parent
        End While
        TabControl1.SelectedTab = CType(Page, TabPage)
        Ctl.Focus()
    End Sub

    ''' <summary>
    ''' Valeurs des champs lues dans leurs contrôles, dans l'ordre de sChampsEditable: texte, nombre,
    ''' date (NULL quand elle n'est pas cochée), numéro choisi (0 sans choix) ou 1/0.
    ''' </summary>
    Sub RemplirTabl_sValEnCoursChampsEditable()
        For I As Integer = 0 To NB_ChampsEditable - 1
            Dim Ctl As Control = RetControle(I)
            Select Case sTypeControleChampsEditable(I)
                Case "case_texte"
                    If sTypeChampsEditable(I) Like "argent*" Then
                        sValEnCoursChampsEditable(I) = RetValeurNumerique(Ctl.Text)
                    Else
                        sValEnCoursChampsEditable(I) = Ctl.Text
                    End If
                Case "datetime_picker"
                    With CType(Ctl, DateTimePicker)
                        sValEnCoursChampsEditable(I) = If(.Checked, CObj(.Value.Date), DBNull.Value)
                    End With
                Case "combobox"
                    With CType(Ctl, ComboBox)
                        sValEnCoursChampsEditable(I) = If(.SelectedIndex >= 0, CType(.SelectedItem, ValueDescriptionPair).Value, 0)
                    End With
                Case "case_a_cocher"
                    sValEnCoursChampsEditable(I) = If(CType(Ctl, CheckBox).Checked, 1, 0)
            End Select
        Next
    End Sub

    ''' <summary>Exécute sQuery avec les valeurs des champs, puis valeursSuite, à la place des « ? ».</summary>
    Sub ExecuterAvecValeurs(ByVal sQuery As String, ByVal ParamArray valeursSuite() As Object)
        RemplirTabl_sValEnCoursChampsEditable()
        ExecuteQuery(sQuery, sValEnCoursChampsEditable.Concat(valeursSuite).ToArray())
    End Sub

    Function RetQueryINSERTINTO() As String
        RetQueryINSERTINTO = "INSERT INTO " & sTable & " (" & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & ") VALUES(" & _
                             String.Join(", ", Enumerable.Repeat("?", NB_ChampsEditable)) & ")"
        ExecuterAvecValeurs(RetQueryINSERTINTO)

        ' Récupère le dernier numéro enregistré
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)
        FBReader.Read()
        NouvNoSeq = CInt(FBReader.GetValue(0))
        FBReader.Close()
    End Function

    Function RetQueryUPDATE() As String
        RetQueryUPDATE = "UPDATE " & sTable & " SET " & String.Join(" = ?, ", sChampsEditable) & " = ? WHERE " & sChampsRef & " = ?"
        ExecuterAvecValeurs(RetQueryUPDATE, gNoSeqEnCours)
    End Function

    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>Enregistre, puis Frm_Employes se place sur l'employé ajouté ou modifié.</summary>
    Public Sub Enregistrer()
        If gActionEnCours = 2 Then
            RetQueryINSERTINTO()
            Frm_Employes.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
        ElseIf gActionEnCours = 1 Then
            RetQueryUPDATE()
            Frm_Employes.RefreshGrid(True, True, False, False, 0, 0)
        End If
        gbAnnulationModif = False
        Me.Close()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ' Frm_Employes lit ce drapeau après une modification.
        gbAnnulationModif = True
        Me.Close()
    End Sub

    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then Txt_Feuille18.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Txt_Feuille18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille18.TextChanged
        ' Un fichier absent ou illisible laisse l'aperçu vide.
        Try
            PicPhoto.Image = Image.FromFile(Txt_Feuille18.Text)
        Catch
            PicPhoto.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Ouvre la feuille d'ajout d'un poste, d'un département ou d'un quart; elle rend le numéro
    ''' ajouté (gNoPosteSelEnCours, ...), qui devient le choix de la boîte. L'action de cette feuille
    ''' est gardée.
    ''' </summary>
    Sub AjouterReference(ByVal Feuille As Form, ByVal cb As ComboBox, ByRef NoSelEnCours As Long)
        Dim iAction As Integer = gActionEnCours
        NoSelEnCours = 0
        bProvFrm_EmployesAjoutModif = True
        gActionEnCours = 2
        Feuille.ShowDialog()
        gActionEnCours = iAction
        bProvFrm_EmployesAjoutModif = False
        If NoSelEnCours > 0 Then
            RemplirComboBox(cb)
            SelectionnerValeur(cb, NoSelEnCours)
        End If
    End Sub

    Private Sub btnAjoutPoste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjoutPoste.Click
        AjouterReference(Frm_PostesAjoutModif, ComboBox22, gNoPosteSelEnCours)
    End Sub

    Private Sub btnAjoutDepartement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjoutDepartement.Click
        AjouterReference(Frm_DepartementsAjoutModif, ComboBox23, gNoDepartementSelEnCours)
    End Sub

    Private Sub btnAjoutQuart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjoutQuart.Click
        AjouterReference(Frm_QuartsAjoutModif, ComboBox24, gNoQuartSelEnCours)
    End Sub

#Region " Interface multilingue "
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(1845, "Ajout/modification d'employé")
        btnAnnuler.Text = ml_string(22, "Annuler")
        btnEnregistrer.Text = ml_string(23, "Enregistrer")
        TabPage1.Text = ml_string(81, "Info de contact")
        TabPage2.Text = ml_string(83, "General")
        GroupBoxSMS.Text = ml_string(1847, "Messagerie texte (SMS)")
        ChkBox27.Text = ml_string(1846, "Employé inactif")
        OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")
        sTitreChampsEditable = New String() {ml_string(189, "Prénom :"), ml_string(770, "Nom :"), ml_string(190, "# Empl. :"), _
            ml_string(145, "Adresse :"), ml_string(146, "Ville :"), ml_string(191, "Prov./État :"), ml_string(148, "Pays :"), _
            ml_string(149, "Code postal :"), ml_string(151, "Tél. #1 :"), ml_string(152, "Tél. #2 :"), ml_string(154, "Descr. tél.#1 :"), _
            ml_string(155, "Descr. tél.#2 :"), ml_string(156, "Courriel :"), ml_string(192, "NIP :"), ml_string(193, "Date de création :"), _
            ml_string(194, "Date d'embauche :"), ml_string(195, "Date de départ :"), ml_string(196, "Date de naissance :"), _
            ml_string(197, "Photo :"), ml_string(203, "Taux horaire de facturation :"), ml_string(204, "Salaire horaire coûtant :"), _
            ml_string(943, "Salaire quotidien coûtant :"), ml_string(207, "Poste de travail :"), ml_string(208, "Département :"), _
            ml_string(209, "Quart de travail :"), ml_string(898, "Numéro de téléphone à dix chiffres :"), _
            ml_string(899, "Fournisseur de messagerie :"), ""}
        For I As Integer = 0 To NB_ChampsEditable - 1
            Dim Lbl() As Control = Me.Controls.Find("LblAff_Feuille" & I.ToString, True)
            If Lbl.Length > 0 Then Lbl(0).Text = sTitreChampsEditable(I)
        Next
    End Sub

    Public Sub New()
        InitializeComponent()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_EmployesAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

End Class
