Public Class Frm_DEPAjoutModif

#Region "Déclarations"
    Private NouvNoSeq As Integer = 0

    'CHAMPS ÉDITABLES
    Public Const NB_ChampsEditable As Integer = 9
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As String
    Public sValAjoutParDefautChampsEditable() As String

    'CHAMPS SPÉCIAUX (choix toujours automatique lors d'un ajout, par exemple FACNoSeqDEP)
    Public Const NB_ChampsSpeciaux As Integer = 0
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    'COMBO BOXES
    Public NB_ComboBox As Integer = 0
    Public sTableComboBox(,) As String
    Public sChampsComboBox(,) As String

    'GROUP OPTIONS
    Public Const NB_GroupeOptions As Integer = 0 'radiobuttons
    Private NB_TotalRadioButtonsFeuille As Integer
    'sListeRadioButtons(numéro indexbase0 du bouton, numéro du champs auquel associer le bouton (doit commencer à 0), numéro interne de la sélection) 
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    'DE LA RECHERCHE
    Public sTable As String = "Depenses"
    Public sTableSeule As String = "Depenses"
    Public sChampsRef As String = "DEPNoSeq"

    'QUERIES
    Private FBReader As OleDb.OleDbDataReader
    Private FbComm As New OleDb.OleDbCommand

    Private CasesTexte As New List(Of TextBox)
    Private CasesACocher As New List(Of CheckBox)
    Private BoitesImage As New List(Of PictureBox)
    Private DateTimePicks As New List(Of DateTimePicker)
    Private BoutonsRadio As New List(Of RadioButton)
    Private GroupBoxes As New List(Of GroupBox)
    Private ComboBoxes As New List(Of ComboBox)

    ''' <summary>
    ''' These fields are the loop variables of the For Each loops below. A nested loop must not
    ''' reuse the same field as its outer loop, or the outer variable is overwritten.
    ''' </summary>
    Private Ctl As Control
    Private Txt As TextBox
    Private Chk As CheckBox
    Private PicBox As PictureBox
    Private DateTimePick As DateTimePicker
    Private RadButt As RadioButton
    Private GroupBox As GroupBox
    Private ComboBox As ComboBox
#End Region

    ''' <summary>
    ''' Runs on every activation, not only the first. In modification it puts focus on the field
    ''' named by gChampsAModifier. In adding it goes to the description.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'J'ai mis cela ici (au lieu de un Form_Load), parce que dans Form_Activate, la query de sChampsEditable dans RelationMGT, irait chercher des valeur au CMD
        '5 digit..... ayant probablement déjà été ajouté. Donc on ne trouvait pas la bonne valeur.
        SetFocusControle()
    End Sub

    ''' <summary>
    ''' sender is late-bound, so any handled control only needs a BackColor property. Txt_Feuille3
    ''' is not listed and keeps its colour.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Enter, Txt_Feuille2.Enter, Txt_Feuille1.Enter, DateTimePicker0.Enter, Txt_Feuille5.Enter, Txt_Feuille6.Enter, Txt_Feuille7.Enter, Txt_Feuille8.Enter 'Note Enter remplace GotFocus (mais accepte la propagation de fc) - Avec _GotFocus, on doit gérer manuellement la propagation (en déclarant une var booleenne ou en gérant manuellement le SetFocus des contrôles)
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub
    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Leave, Txt_Feuille2.Leave, Txt_Feuille1.Leave, DateTimePicker0.Leave, Txt_Feuille5.Leave, Txt_Feuille6.Leave, Txt_Feuille7.Leave, Txt_Feuille8.Leave
        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' The arrays must be sized before the field tables are filled. Labels are set before data is
    ''' loaded, and both rely on the tables being complete.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
'VARIABLES
Dim sQuery As String = ""
Dim i As Integer
' NB_ChampsSpeciaux and NB_ComboBox are 0, so ReDim to -1 gives empty arrays rather than Nothing.
ReDim sChampsEditable(NB_ChampsEditable - 1)
ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)
ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)
ReDim sTableComboBox(NB_ComboBox - 1, 1)
ReDim sChampsComboBox(NB_ComboBox - 1, 1)

FillListeControles()

'TAILLE DES CASES--------------------------------------------------------------------------------------
Me.Text = ml_string(874, "Ajout/modification de dépense")

'LIMITER À LA TAILLE DES CHAMPS DE LA TABLE
Txt_Feuille1.MaxLength = 100
' Txt_Feuille3 and Txt_Feuille5 hold the computed totals. Txt_Feuille6 to Txt_Feuille8 keep the
' default length.
Txt_Feuille2.MaxLength = 50
Txt_Feuille3.MaxLength = 18
Txt_Feuille4.MaxLength = 500
Txt_Feuille5.MaxLength = 18

'TITRES Des Labels et ASSIGNATION DES CHAMPS D'UNE TABLE-----------------------------
sChampsEditable(0) = "DEPDate"
sChampsEditable(1) = "DEPDescription"
sChampsEditable(2) = "DEPReference"
sChampsEditable(3) = "DEPMontant"
sChampsEditable(4) = "DEPNote"
sChampsEditable(5) = "DEPVendant"
sChampsEditable(6) = "depQte"
sChampsEditable(7) = "depCoutUn"
sChampsEditable(8) = "depVendantUn"

sTitreChampsEditable(0) = ml_string(174, "Date :")
sTitreChampsEditable(1) = ml_string(181, "Description :")
sTitreChampsEditable(2) = ml_string(875, "Reference :")
sTitreChampsEditable(3) = ml_string(876, "Montant :")
sTitreChampsEditable(4) = ml_string(157, "Note :")
sTitreChampsEditable(5) = ml_string(1080, "Montant facturable :")
sTitreChampsEditable(6) = ml_string(1304, "Qté. :")
sTitreChampsEditable(7) = ml_string(1305, "Coût unitaire :")
sTitreChampsEditable(8) = ml_string(1306, "Vendant unitaire :")

'VALEURS PAR DÉFAUT POUR L'AJOUT DE DONNÉES-------------------------------------------------
sValAjoutParDefautChampsEditable(0) = Date.Today.ToString
sValAjoutParDefautChampsEditable(1) = ""
sValAjoutParDefautChampsEditable(2) = ""
sValAjoutParDefautChampsEditable(3) = ""
sValAjoutParDefautChampsEditable(4) = ""
sValAjoutParDefautChampsEditable(5) = ""
' Quantity starts at 1, so each total equals its unit price as soon as that price is typed.
sValAjoutParDefautChampsEditable(6) = "1"
sValAjoutParDefautChampsEditable(7) = ""
sValAjoutParDefautChampsEditable(8) = ""

sTypeChampsEditable(0) = "date"
sTypeChampsEditable(1) = "texte"
sTypeChampsEditable(2) = "texte"
sTypeChampsEditable(3) = "argent"
sTypeChampsEditable(4) = "texte"
sTypeChampsEditable(5) = "argent"
sTypeChampsEditable(6) = "nombre2"
sTypeChampsEditable(7) = "argent"
sTypeChampsEditable(8) = "argent"

sTypeControleChampsEditable(0) = "datetime_picker"
sTypeControleChampsEditable(1) = "case_texte"
sTypeControleChampsEditable(2) = "case_texte"
sTypeControleChampsEditable(3) = "case_texte"
sTypeControleChampsEditable(4) = "case_texte"
sTypeControleChampsEditable(5) = "case_texte"
sTypeControleChampsEditable(6) = "case_texte"
sTypeControleChampsEditable(7) = "case_texte"
sTypeControleChampsEditable(8) = "case_texte"

'COMPLÉTÉ LES COMBO______________________________________________________
If NB_ComboBox > 0 Then
    sTableComboBox(0, 0) = "POSTES"
    sTableComboBox(0, 1) = "29"

    sTableComboBox(1, 0) = "DEPARTEMENTS"
    sTableComboBox(1, 1) = "30"

    sTableComboBox(2, 0) = "QUARTS"
    sTableComboBox(2, 1) = "31"


    sChampsComboBox(0, 0) = "poDescription, poNoSeq"
    sChampsComboBox(0, 1) = "29"

    sChampsComboBox(1, 0) = "deDescription, deNoSeq"
    sChampsComboBox(1, 1) = "30"

    sChampsComboBox(2, 0) = "quNom, quNoSeq"
    sChampsComboBox(2, 1) = "31"


    For i = 0 To NB_ChampsEditable - 1 'NB DE CHAMPS
        If sTypeControleChampsEditable(i) = "combobox" Then
            For Each ComboBox In ComboBoxes
                If ComboBox.Name = "ComboBox" & i.ToString Then
                    ComboBox.Items.Clear()
                    Dim j As Integer
                    For j = 0 To NB_ComboBox - 1
                        If sChampsComboBox(j, 1) = i Then sQuery = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                    Next
                    LectureFBReader(FBReader, sQuery, Nothing)
                    'Ajoute les données de la comboBox à la combobox
                    Do While FBReader.Read()
                        ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                    Loop
                    ComboBox.Items.Add(New ValueDescriptionPair(0, ml_string(631, "N/D")))
                    If ComboBox.Items.Count > 0 Then ComboBox.SelectedIndex = 0
                End If
            Next ComboBox
        End If
    Next i
End If 'NB_ComboBox > 0

'______________________________________________________+
'remis ici pour le promblème d'affichage du label
Call FillListeControles()

Call FillLblAff_Feuille()
Call LoadDataFeuille()
End Sub

''' <summary>
''' Field names are compared with gChampsAModifier. The control found for that field gets focus, and
''' text boxes have their whole text selected.
''' </summary>
Public Sub SetFocusControle()
Dim i As Integer
If gActionDEPEnCours = 1 Then 'MODIFICATION
    For i = 0 To NB_ChampsEditable - 1
        Dim bEstCeCeChampRecherche As Boolean
        If sChampsEditable(i) = gChampsAModifier Then bEstCeCeChampRecherche = True Else bEstCeCeChampRecherche = False
        If sTypeControleChampsEditable(i) = "case_texte" Then
            For Each Txt In CasesTexte
                If Txt.Name = "Txt_Feuille" & i.ToString Then
                    If bEstCeCeChampRecherche Then
                        Txt.SelectionStart = 0
                        Txt.SelectionLength = Txt.Text.Length
                        Txt.Focus()
                    End If
                    Exit For
                End If
            Next
        End If
        If sTypeControleChampsEditable(i) = "datetime_picker" Then
            For Each DateTimePick In DateTimePicks
                If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                    If bEstCeCeChampRecherche Then
                        DateTimePick.Focus()
                    End If
                    Exit For
                End If
            Next
        End If
        If sTypeControleChampsEditable(i) = "combobox" Then
            For Each ComboBox In ComboBoxes
                If ComboBox.Name = "ComboBox" & i.ToString Then
                    If bEstCeCeChampRecherche Then
                        ComboBox.Focus()
                    End If
                    Exit For
                End If
            Next
        End If
    Next

ElseIf gActionDEPEnCours = 2 Then 'AJOUT
    Txt_Feuille1.Focus()
End If
End Sub

''' <summary>
''' Rebuilds the control lists from control type plus name prefix. Only direct children of the form
''' and children of TabPage* inside TabControl* are scanned. Radio buttons are taken only from the
''' GroupBoxes found. The lists are cleared first, so calling this twice adds no duplicates.
''' </summary>
Public Sub FillListeControles()
    'Remplace l'ancienne méthode de CasesTexte... Private Sub FormTextBoxes()....C'est donc ici que l'on va faire l'assignation des cases à des variables
    CasesTexte.Clear()
    CasesACocher.Clear()
    BoitesImage.Clear()
    DateTimePicks.Clear()
    GroupBoxes.Clear()
    BoutonsRadio.Clear()
    ComboBoxes.Clear()

    For Each Ctl In Me.Controls
        If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then CasesTexte.Add(Ctl)
        If TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then CasesACocher.Add(Ctl)
        If TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then BoitesImage.Add(Ctl)
        If TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then DateTimePicks.Add(Ctl)
        If TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then GroupBoxes.Add(Ctl)
        If TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then ComboBoxes.Add(Ctl)
    Next

    ' A local variable is used here so the inner loop can assign Ctl without disturbing this loop.
    For Each ctlContenantAutresCtl As Control In Me.Controls 'pas Ctl, car Ctl est sera réaffecté plus loin dans une boucle
        If ctlContenantAutresCtl.Name Like "TabControl*" Then
            For Each ctlTabPage As Control In ctlContenantAutresCtl.Controls
                If ctlTabPage.Name Like "TabPage*" Then
                    For Each Ctl In ctlTabPage.Controls
                        If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then CasesTexte.Add(Ctl)
                        If TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then CasesACocher.Add(Ctl)
                        If TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then BoitesImage.Add(Ctl)
                        If TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then DateTimePicks.Add(Ctl)
                        If TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then GroupBoxes.Add(Ctl)
                        If TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then ComboBoxes.Add(Ctl)
                    Next
                End If
            Next
        End If
    Next

    'Fill le contenus des groupbox (ie les radiobuttons dedans)---------
    'Pour ne pas fer d'erreur à l'exécution, on met le nb de radiobuttons dans un tableau(variable private). 
    For Each GroupBox In GroupBoxes
        'puis, remplissons le contenu des groupbox, en plaçant les boutons dedans
        For Each Ctl In GroupBox.Controls
            If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then BoutonsRadio.Add(Ctl)
        Next Ctl
    Next

End Sub

''' <summary>
''' Modification needs Frm_Projets.NoSeqEnCoursDEP to name an existing row, because columns are read
''' right after Read without looking at its result. Adding fills each control from
''' sValAjoutParDefautChampsEditable.
''' </summary>
Public Sub LoadDataFeuille()
Dim i As Integer
Dim bEstCeCeChampRecherche As Boolean
If gActionDEPEnCours = 1 Then 'MODIFICATION
    LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Projets.NoSeqEnCoursDEP, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
    FBReader.Read()
    For i = 0 To NB_ChampsEditable - 1
        If sChampsEditable(i) = gChampsAModifier Then bEstCeCeChampRecherche = True Else bEstCeCeChampRecherche = False

        'REMPLISSAGE
        If sTypeControleChampsEditable(i) = "case_texte" Then
            For Each Txt In CasesTexte
                If Txt.Name = "Txt_Feuille" & i.ToString Then
                    Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                    If bEstCeCeChampRecherche Then
                        Txt.SelectionLength = Txt.Text.Length
                        Txt.SelectionStart = 0
                        Txt.Focus()
                    End If
                    Exit For
                End If
            Next
        End If


        If sTypeControleChampsEditable(i) = "datetime_picker" Then
            For Each DateTimePick In DateTimePicks
                If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                    'Si datetimepicker est "NULL", alors ne pas mettre date courante dans DateTimePicker. Laiiser cochée false(i.e que ControlButtonBox est non click) par défault.
                    If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                        DateTimePick.Value = Date.Now.ToString
                        DateTimePick.Checked = False
                    Else
                        DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                    End If

                    ' Format is set here because only the date type is used on this form. The time
                    ' types are kept for other layouts.
                    Select Case sTypeChampsEditable(i)
                        Case "date"
                            DateTimePick.Format = DateTimePickerFormat.Short
                        Case "heure"
                            DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                            DateTimePick.Format = DateTimePickerFormat.Custom
                        Case "heure:ss"
                            DateTimePick.Format = DateTimePickerFormat.Time
                    End Select

                    If bEstCeCeChampRecherche Then DateTimePick.Focus()
                    Exit For
                End If
            Next
        End If

        If sTypeControleChampsEditable(i) = "case_a_cocher" Then
            For Each Chk In CasesACocher
                If Chk.Name = "ChkBox" & i.ToString Then
                    If FBReader.GetValue(i) = "1" Then
                        Chk.Checked = True
                    Else
                        Chk.Checked = False
                    End If
                    Exit For
                End If
            Next
        End If

        ' Column i holds the option number j, and the matching button is named RadioButton{i}_{j}.
        If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
            Dim j As Integer
            j = FBReader.GetValue(i)

            For Each GroupBox In GroupBoxes
                If GroupBox.Name = "GroupBox" & i.ToString Then
                    For Each RadButt In BoutonsRadio
                        If RadButt.Name = "RadioButton" & i.ToString & "_" & j.ToString Then RadButt.Checked = True
                    Next
                End If
            Next
        End If

        If sTypeControleChampsEditable(i) = "boite_image" Then
            For Each PicBox In BoitesImage
                If PicBox.Name = "PictureBox" & i.ToString Then
                    'Si aucune image dans BDD, alors ne pas essayer de charger une image. Laiiser PictureBox vide
                    Try
                        PicBox.Image = Image.FromFile(FBReader.GetString(i))
                    Catch
                        PicBox.Image = Nothing
                    End Try
                    Exit For
                End If
            Next
        End If

        If sTypeControleChampsEditable(i) = "combobox" Then
            For Each ComboBox In ComboBoxes
                If ComboBox.Name = "ComboBox" & i.ToString Then
                    'Si Valueindex = NoSeq de la combobox à remplir
                    Dim k As Integer
                    For k = 0 To ComboBox.Items.Count - 1
                        If FBReader.GetValue(i) = CType(ComboBox.Items(k), ValueDescriptionPair).Value Then ComboBox.SelectedIndex = k
                    Next
                End If
            Next
        End If

    Next i
    FBReader.Close()

ElseIf gActionDEPEnCours = 2 Then 'AJOUT
    For i = 0 To NB_ChampsEditable - 1
        'REMPLISSAGE
        For Each Txt In CasesTexte
            If Txt.Name = "Txt_Feuille" & i.ToString Then Txt.Text = sValAjoutParDefautChampsEditable(i)
        Next
        For Each DateTimePick In DateTimePicks
            ' "DateTimePicker" has 14 characters, so Mid from 15 takes the field index. For
            ' example, "DateTimePicker0" gives 0 and "DateTimePicker12" gives 12. Names containing
            ' "_Time" keep their own format.
            If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then 'Pour Ne pas appliquer le CustomFormat au DateTimePickerTime
                Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
                    Case "date"
                        DateTimePick.Format = DateTimePickerFormat.Short
                    Case "heure"
                        DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                        DateTimePick.Format = DateTimePickerFormat.Custom
                    Case "heure:ss"
                        DateTimePick.Format = DateTimePickerFormat.Time
                End Select
            End If
            If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                'Si Valeur par défaut = "NULL", mettre ControlsButtonBox de DateTimePicker à zéro (ie décocher par défaut)
                If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                    DateTimePick.ShowCheckBox = True
                    DateTimePick.Checked = False
                Else
                    ' The default is a culture-formatted string (Date.Today.ToString) and is
                    ' converted back to a Date on assignment.
                    DateTimePick.Value = sValAjoutParDefautChampsEditable(i)
                End If
            End If
        Next
        For Each Chk In CasesACocher
            If Chk.Name = "ChkBox" & i.ToString Then
                ' Check box defaults must be numeric text, since the comparison converts them to a
                ' number.
                If sValAjoutParDefautChampsEditable(i) = 0 Then Chk.Checked = False Else Chk.Checked = True
            End If
        Next
        For Each PicBox In BoitesImage
            If PicBox.Name = "PictureBox" & i.ToString Then PicBox.Image = Nothing
        Next
        For Each GroupBox In GroupBoxes
            If GroupBox.Name = "GroupBox" & i.ToString Then
                Dim j As Integer
                ' "GroupBox" has 8 characters, so characters 9-10 are the field index. For
                ' example, "GroupBox7" gives 7. Only two digits are read.
                j = Val(Mid(GroupBox.Name, 9, 2))
                For Each RadButt In BoutonsRadio
                    If RadButt.Name = "RadioButton" & j.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                        RadButt.Checked = True
                    End If
                Next
            End If
        Next
    Next

End If
End Sub

''' <summary>
''' Titles go to LblAff_Feuille{i} and ChkBox{i} controls placed on TabPages, in GroupBoxes or
''' directly on the form. The Like patterns have no wildcards after the index, so "LblAff_Feuille1"
''' does not match field 10.
''' </summary>
Public Sub FillLblAff_Feuille()
    'REMPLI LES LIBELLÉS
    'Noter que l'on part d'abord dans tout les formulaires contenu (ie Form1....Formn) contenu dans le gabarit(ie Formmaster_gabarit), où l'on trouve des contrôles tabcontrol et des contrôles groupebox, puis,nous entrons dans ces controles...qui continnent eux-mêmmes des labels
    For Each Ctl In Me.Controls
        If Ctl.Name Like "TabControl*" Then
            For Each ctlTabPage As Control In Ctl.Controls
                If ctlTabPage.Name Like "TabPage*" Then 'les bien nommer comme ça
                    For Each ctlController As Control In ctlTabPage.Controls
                        If ctlController.Name Like "LblAff_Feuille*" Then
                            Dim i As Integer
                            For i = 0 To NB_ChampsEditable - 1
                                If ctlController.Name Like "LblAff_Feuille" & i.ToString Then ctlController.Text = sTitreChampsEditable(i)
                            Next
                        End If
                        If ctlController.Name Like "ChkBox*" Then
                            Dim i As Integer
                            For i = 0 To NB_ChampsEditable - 1
                                If ctlController.Name Like "ChkBox" & i.ToString Then ctlController.Text = sTitreChampsEditable(i)
                            Next
                        End If
                    Next ctlController
                End If
            Next ctlTabPage
        End If
        If Ctl.Name Like "GroupBox*" Then
            For Each ctlController As Control In Ctl.Controls
                If ctlController.Name Like "LblAff_Feuille*" Then
                    Dim i As Integer
                    For i = 0 To NB_ChampsEditable - 1
                        If ctlController.Name Like "LblAff_Feuille" & i.ToString Then ctlController.Text = sTitreChampsEditable(i)
                    Next
                End If
            Next ctlController
        End If

        'En dehors du If vérifiant si c'est un TabControl ou un Groupebox, au cas ou on ait placé le contrôle directement sur la form
        If Ctl.Name Like "LblAff_Feuille*" Then
            Dim i As Integer
            For i = 0 To NB_ChampsEditable - 1
                If Ctl.Name Like "LblAff_Feuille" & i.ToString Then Ctl.Text = sTitreChampsEditable(i)
            Next
        End If

        'En dehors du If vérifiant si c'est un TabControl ou un Groupebox, au cas ou on ait placé le contrôle directement sur la form
        If Ctl.Name Like "ChkBox*" Then
            Dim i As Integer
            For i = 0 To NB_ChampsEditable - 1
                If Ctl.Name Like "ChkBox" & i.ToString Then Ctl.Text = sTitreChampsEditable(i)
            Next
        End If
    Next Ctl

    Call FillLblRadButt() 'Remplisson le nom des radiobuttons

End Sub

''' <summary>
''' Does nothing while NB_GroupeOptions and NB_TotalRadioButtonsFeuille are 0. Raising either
''' requires filling sListeGroupeOptions (column 2 is the group name, column 0 the caption) or
''' sListeRadioButtons (columns: group number, option suffix, caption) first.
''' </summary>
Public Sub FillLblRadButt()
'Remplisson le nom des radiobuttons
Dim i, j, k, l As Integer
For Each ctlGroupe As Control In Me.Controls 'On entre dans toutes les forms contenues (form principale et form contenue dans une tabpage)
    If ctlGroupe.Name Like "GroupBox*" Then
        ' Same two-digit index taken from after "GroupBox" as in LoadDataFeuille.
        l = Val(Mid(ctlGroupe.Name, 9, 2))
        'On compare les noms de GroupBox.....
        For j = 0 To NB_GroupeOptions - 1
            'si le text de la groupbox est le nom de GroupBox "GroupBox_" & l.ToString (j'ai fait correspondre le numéro de boutonradio au numéro du GroupBox qui le contient.....mais dans la boucle de la sub Remp_LblAff, on se servira du LabelCaption... pour associer les labels au boutons au lieux des noms...donc c'est pas critique.....à moins que ... attention au plantage)
            If sListeGroupeOptions(j, 2) = ctlGroupe.Name Then 'Name = Nom de l'objet par défaut dans VB, Text = le texte qu'on entre manuellement pour p-e décrire qu'est-ce que contient le GroupBox ou le bouton
                ctlGroupe.Text = sListeGroupeOptions(j, 0) 'Attention le numéro de position du radiobutton.text doit être en Column 0 ici
                k = j
                Exit For
            End If
        Next j

        For Each ctlBouton As Control In ctlGroupe.Controls
            If ctlBouton.Name Like "RadioButton" & l.ToString & "_*" Then
                For i = 0 To NB_TotalRadioButtonsFeuille - 1
                    'Si le name du radiobutton  = "RadioButton_*_" & sListeRadioButtons(i, 1)(i.e le text dans la correspondance du tableau des boutons radio)...et si la bonne correspondance entre les GroupBox........Note la numérotation par sListeRadioButtons(i, 0)
                    If ctlBouton.Name = "RadioButton" & l.ToString & "_" & sListeRadioButtons(i, 1) And sListeRadioButtons(i, 0) = l Then ctlBouton.Text = sListeRadioButtons(i, 2) 'sListeRadioButtons(i, 2) est le text-valeur à mettre dans le radiobutton(son label) Ex. :"Mme"
                Next i
            End If
        Next ctlBouton
    End If
Next ctlGroupe
End Sub

'-------------------------------------------------------------------------------------------
'---------------------------------------------------------------------------------------- CONSULTATION
'-------------------------------------------------------------------------------------------
Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
Me.Close()
End Sub

''' <summary>
''' Inserts the expense for the current project and returns the SQL text. Fields of type "image" are
''' left out of the values.
''' </summary>
Public Function RetQueryINSERTINTO()
Dim sQuery As String = ""

Call RemplirTabl_sValEnCoursChampsEditable()

Dim sChampsVal As String = ""
'__________________________________________________________-
Dim i As Integer

sChampsVal = ""
For i = 0 To NB_ChampsEditable - 1
    If sTypeChampsEditable(i) <> "image" Then 'Pour annuler l'ajout du champs SignatureImage par défaut, mais on pourra toujours l'ajouter ultérieurement en mode modification
        If i < NB_ChampsEditable - 1 Then 'Si ce n'est pas le dernier élément de la query
            sChampsVal = sChampsVal & sValEnCoursChampsEditable(i) & ", "
        ElseIf i = NB_ChampsEditable - 1 Then 'Si c'est le dernier élément
            sChampsVal = sChampsVal & sValEnCoursChampsEditable(i)
        End If
    End If
Next

' This removes a trailing ", " left when the last field is skipped. For example, "a, b, " (length
' 6) has "," at position 5 and becomes "a, b ". sChampsVal must hold at least 2 characters, since
' Mid with a start below 1 throws.
If Mid(sChampsVal, Len(sChampsVal) - 1, 1) = "," Then sChampsVal = Mid(sChampsVal, 1, Len(sChampsVal) - 2) & " "

'__________________________________________________________
Dim sComplementAutrTable As String = ""
If Mid(sChampsVal, Len(sChampsVal) - 1, 1) = "," Then sChampsVal = Mid(sChampsVal, 1, Len(sChampsVal) - 2) & " " 'Si sans libellés spéciaux la dernière valeur termine avec ", ", alors pour terminer une query on prend la dernière valeur sans ", " donc -2 lettres leur soustraire 2

' The ", " separator is added only when there are special fields. With NB_ChampsSpeciaux = 0,
' their arrays are empty.
If RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
    sComplementAutrTable = ", " & RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
Else
    sComplementAutrTable = ""
End If

Dim NuClient As Integer
' The client number comes from the current project, Frm_Projets.NoSeqEnCours. That project must
' exist. The reader is closed here because FBReader is reused for the MAX query.
LectureFBReader(FBReader, "SELECT pjNoClient FROM Projets WHERE pjNoSeq = " & Frm_Projets.NoSeqEnCours.ToString, Nothing)
FBReader.Read()
NuClient = FBReader.GetValue(0)
FBReader.Close()

' Columns are depNoClient, DEPNoProjet, then the editable fields. The VALUES list is NuClient, the
' project key, then sChampsVal in the same order, so both lists must skip the same fields. The key
' column is left out.
sQuery = "INSERT INTO " & sTableSeule & " (depNoClient, DEPNoProjet, " & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & _
                        sComplementAutrTable & ") VALUES(" & NuClient.ToString & ", " & Frm_Projets.NoSeqEnCours & ", " & sChampsVal & ")"

'**************************On récupère dans la bonne origine ce qu'on dois sauvegarder
'Indices :il n'y a pas de prmière valeur, le NOSEQ aouto incrément

ExecuteQuery(sQuery)
'ON récupère le MAX du champs de référence :
LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTableSeule, Nothing)
FBReader.Read()
NouvNoSeq = FBReader.GetValue(0)
FBReader.Close()
'IL FAUT METTRE A JOUR LA DÉPENSE ET METTRE LE BON NUMÉRO DE CLIENT

ExecuteQuery("UPDATE Depenses SET depNoClient = (SELECT pjNoClient FROM Projets WHERE pjNoSeq = depNoProjet) WHERE depNoSeq = " & NouvNoSeq.ToString)

RetQueryINSERTINTO = sQuery

End Function

''' <summary>
''' Builds the SQL text for each field from its control. Field i is read from the control whose name
''' ends in i, and the value is formatted by sTypeChampsEditable(i). Text is quoted after CheckApos,
''' money and number fields go through FormatValMoneyDBase, and an unchecked date picker gives NULL.
''' </summary>
Public Sub RemplirTabl_sValEnCoursChampsEditable()
'On parcours les cases et vérifie si valeur vide. Si vide alors valeur NULL. Sauf pour combobox
    Dim i As Integer = 0
    Dim j As Integer
    For i = 0 To NB_ChampsEditable - 1
        If sTypeControleChampsEditable(i) = "case_texte" Then
            For Each Txt In CasesTexte
                If Txt.Name = "Txt_Feuille" & i.ToString Then
                    If sTypeChampsEditable(i) = "texte" Then
                        sValEnCoursChampsEditable(i) = "'" & CheckApos(Txt.Text) & "'"
                    ElseIf sTypeChampsEditable(i) Like "argent*" Then
                        sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)
                    ElseIf sTypeChampsEditable(i) Like "nombre*" Then
                        sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)
                    ElseIf sTypeChampsEditable(i) Like "chemin_image" Then
                        sValEnCoursChampsEditable(i) = "'" & CheckApos(Txt.Text) & "'"
                    End If
                End If
            Next
        End If
        If sTypeControleChampsEditable(i) = "datetime_picker" Then
            For Each DateTimePick In DateTimePicks
                If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                    Select Case sTypeChampsEditable(i)
                        Case "heure"
                            sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "HH:mm") & "'" 'Utilisons une formule fixe pour mettre les heure (au lieu de ShortTime(PErso) ou dateformat(tel que défini au niveau windows pour mettre )tel que l'utilisateur l'a défini dans l'odre régionnal
                        Case "date"
                            sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")
                        Case "heure:ss"
                            sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "T") & "'" 'LongTime pour afficher les heure secondes minutes. T pour time, tel que défini ddans la fonction formatMORE
                    End Select

                    'Pou voir si le DateHeureMinute à été checké alors 'NULL
                    'Ici le builtin ControlsButtonBox doit toujours être vrai si on veut noter la valeur réelle...sinon NULL
                    If DateTimePick.Checked = False Then
                        ' This must come after the Select Case, because an unchecked picker
                        ' overrides whatever value was formatted above.
                        sValEnCoursChampsEditable(i) = "NULL"
                    End If
                End If
            Next
        End If

        If sTypeControleChampsEditable(i) = "case_a_cocher" Then
            For Each Chk In CasesACocher
                If Chk.Name = "ChkBox" & i.ToString Then
                    If Chk.Checked = True Then
                        sValEnCoursChampsEditable(i) = "1"
                    Else
                        sValEnCoursChampsEditable(i) = "0"
                    End If
                End If
            Next
        End If

        'Pour les boutons radio
        If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
            j = i
            For Each GroupBox In GroupBoxes
                If GroupBox.Name = "GroupBox" & i.ToString Then
                    For Each RadButt In BoutonsRadio
                        If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then 'il y a  plusieurrs radiobutontocker à la fois sur la form. Celui qui sera check ne sera sélectionné que selon qu'il a le même N et NO_
                            If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                ' RadioButton has 11 characters, so characters 14-15 sit after the
                                ' group index. In "RadioButton3_12" they are "12". In
                                ' "RadioButton12_4" they are "_4", which becomes 4. A one-digit
                                ' group allows options up to 99. A two-digit group keeps only one
                                ' digit of the option.
                                sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString 'Récup les 2 derniers digits pour avoir l'index du bouton radio 
                            Else
                                sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString 'Récup les 2 derniers digits pour avoir l'index du bouton radio
                            End If
                        End If
                    Next
                End If
            Next
        End If


        If sTypeControleChampsEditable(i) = "boite_image" Then
            If sTypeChampsEditable(i) = "image" Then
                sValEnCoursChampsEditable(i) = sChampsEditable(i)
            End If
        End If
        'COMBO BOXES
        If sTypeControleChampsEditable(i) = "combobox" Then
            For Each ComboBox In ComboBoxes
                If ComboBox.Name = "ComboBox" & i.ToString Then
                    ' SelectedItem must be set, since the value is read straight from the
                    ' ValueDescriptionPair.
                    sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                End If
            Next
        End If


    Next i
End Sub

''' <summary>
''' Writes every editable field except "image" as name = value on the current row, and returns the
''' SQL text.
''' </summary>
Public Function RetQueryUPDATE()
Dim sQuery As String = ""

Call RemplirTabl_sValEnCoursChampsEditable() 'met les champs en coninue de modif à jour dans le tablea sValEnCoursChampsEditable

Dim sChampsVal As String = ""
'__________________________________________________________-
Dim i As Integer

sChampsVal = ""
For i = 0 To NB_ChampsEditable - 1
    If sTypeChampsEditable(i) <> "image" Then 'Pour annuler l'ajout du champs SignatureImage par défaut, mais on pourra toujours l'ajouter ultérieurement en mode modification
        If i < NB_ChampsEditable - 1 Then 'Si ce n'est pas le dernier élément de la query
            sChampsVal = sChampsVal & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i) & ", "
        ElseIf i = NB_ChampsEditable - 1 Then 'Si c'est le dernier élément
            sChampsVal = sChampsVal & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i)
        End If
    End If
Next

' Same trailing ", " removal as in RetQueryINSERTINTO, with the same need for at least 2
' characters.
If Mid(sChampsVal, Len(sChampsVal) - 1, 1) = "," Then sChampsVal = Mid(sChampsVal, 1, Len(sChampsVal) - 2) & " "

'__________________________________________________________
Dim sComplementAutrTable As String = ""
If Mid(sChampsVal, Len(sChampsVal) - 1, 1) = "," Then sChampsVal = Mid(sChampsVal, 1, Len(sChampsVal) - 2) & " " 'Si sans libellés spéciaux la dernière valeur termine avec ", ", alors pour terminer une query on prend la dernière valeur sans ", " donc -2 lettres leur soustraire 2

' The row written is keyed by gNoSeqDEPEnCours, while LoadDataFeuille loaded
' Frm_Projets.NoSeqEnCoursDEP. Both must name the same expense.
sQuery = "UPDATE " & sTableSeule & " SET " & sChampsVal & " WHERE " & sChampsRef & " = " & gNoSeqDEPEnCours.ToString
ExecuteQuery(sQuery)

RetQueryUPDATE = sQuery

End Function


Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
Call Enregistrer()
End Sub
''' <summary>
''' gActionDEPEnCours 2 inserts and 1 updates. Any other value saves nothing and leaves the form
''' open. The project's expense grid is refreshed before the form closes.
''' </summary>
Public Sub Enregistrer()
    If gActionDEPEnCours = 2 Then 'AJOUT
        Call RetQueryINSERTINTO()
        Call Frm_Projets.RefreshDatagridDEP(Frm_Projets.NoSeqEnCours, False, False, True, False)
        Me.Close()

    ElseIf gActionDEPEnCours = 1 Then 'MODIFICATION
        Call RetQueryUPDATE()
        Call Frm_Projets.RefreshDatagridDEP(Frm_Projets.NoSeqEnCours, True, False, False, False)
        Me.Close()
    End If
End Sub

''' <summary>
''' Enter in Txt_Feuille1 to Txt_Feuille7 saves the form. Txt_Feuille8 has no such handler.
''' </summary>
Private Sub Txt_Feuille1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub
Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub
Private Sub Txt_Feuille3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub
Private Sub Txt_Feuille4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille4.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub
'-------------------------------------------------------------
Private Sub Txt_Feuille5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille5.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub
Private Sub Txt_Feuille6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille6.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub
Private Sub Txt_Feuille7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille7.KeyPress
    If e.KeyChar = ChrW(13) Then
        Enregistrer()
    End If
End Sub  

'_______________________________________________________________________________


Private Sub Txt_Feuille4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Validated
    ' Formatting happens on leaving the box so it does not run on each keystroke. Txt_Feuille8 has
    ' no Validated handler.
    FormatString(Txt_Feuille4, sTypeChampsEditable(4)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub
Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
    FormatString(Txt_Feuille1, sTypeChampsEditable(1)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub
Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
    FormatString(Txt_Feuille2, sTypeChampsEditable(2)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub
Private Sub Txt_Feuille3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated
    FormatString(Txt_Feuille3, sTypeChampsEditable(3)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub
'---------------------------------------------------------------
Private Sub Txt_Feuille5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille5.Validated
    FormatString(Txt_Feuille5, sTypeChampsEditable(5)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub
Private Sub Txt_Feuille6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille6.Validated
    FormatString(Txt_Feuille6, sTypeChampsEditable(6)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub
Private Sub Txt_Feuille7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille7.Validated
    FormatString(Txt_Feuille7, sTypeChampsEditable(7)) 'Ne formater les champs que lorsqu,on quitte la case. Sinon formate à chaque clic!!
End Sub

''' <summary>
''' Txt_Feuille3 = quantity × unit cost, shown as currency with 2 decimals in the current culture.
''' For example, 2 × 12.5 gives 25 as "$25.00" in en-US. If either text does not parse, such as an
''' empty unit cost, the previous total stays. DEPMontant is saved from this text.
''' </summary>
Public Sub RefreshCoutantTot()
    Try
        Txt_Feuille3.Text = Format(CDbl(Txt_Feuille6.Text) * CDbl(Txt_Feuille7.Text), "c2").ToString
    Catch ex As Exception
    End Try
End Sub

''' <summary>
''' Txt_Feuille5 = quantity × unit selling price, with the same formatting and the same behaviour on
''' unparsable input as the cost total. DEPVendant is saved from this text.
''' </summary>
Public Sub RefreshVendantTot()
    Try
        Txt_Feuille5.Text = Format(CDbl(Txt_Feuille6.Text) * CDbl(Txt_Feuille8.Text), "c2").ToString
    Catch ex As Exception
    End Try
End Sub

''' <summary>
''' The quantity enters both totals. Unit cost (Txt_Feuille7) only changes the cost total, and unit
''' selling price (Txt_Feuille8) only changes the selling total.
''' </summary>
Private Sub Txt_Feuille6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille6.TextChanged
    Call RefreshCoutantTot()
    Call RefreshVendantTot()
End Sub

Private Sub Txt_Feuille7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille7.TextChanged
    Call RefreshCoutantTot()
End Sub

Private Sub Txt_Feuille8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille8.TextChanged
    Call RefreshVendantTot()
End Sub

''' <summary>
''' Recomputes both totals each time the form becomes visible, after LoadDataFeuille has filled the
''' quantity and unit fields.
''' </summary>
Private Sub Frm_DEPAjoutModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
  If Me.Visible = True Then
        Me.RefreshCoutantTot()
        Me.RefreshVendantTot()
    End If
End Sub

End Class
