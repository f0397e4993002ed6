' Adds or edits one image record of a project in the PHOTOSPROJETS table. On load, parallel arrays
' describe five editable fields (column, caption, data type, control kind, add default), the
' form's controls are gathered into typed lists by name pattern, captions are applied, and the
' fields are filled from the stored row or from defaults. Controls are tied to fields only by a
' name suffix equal to the array index, so Txt_Feuille2 and PictureBox4 serve indexes 2 and 4. The
' mode is read from the global gActionImagesEnCours: 1 edits, 2 adds. On save,
' RemplirTabl_sValEnCoursChampsEditable turns the control contents into SQL literals,
' RetQueryINSERTINTO or RetQueryUPDATE joins them into a statement and runs it, and the project
' form's image grid is then refreshed before this form closes.
Imports System.Data.OleDb

Imports System.Math
Imports VB = Microsoft.VisualBasic
Public Class Frm_ImagesAjoutModif

    '---------------------------------------------------------------------------------------------------------------------------
    '---- Tables et integers le nouveau NoSeq en cours

    Dim NouvNoSeq As Integer = 0

    '---------------------------------------------------------------------------------------------------------------------------
    '---- Déclaration des champs

    'Pour les champs editables dans le datagrid
    Public Const NB_ChampsEditable As Integer = 5
    ''' <summary>
    ''' The six field arrays are parallel, indexed 0 to NB_ChampsEditable - 1 and sized in Load;
    ''' entry i of each describes the field whose controls end in i, such as Txt_Feuille1 for the
    ''' title.
    ''' </summary>
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    ''' <summary>
    ''' Holds the literal ready for SQL for each field, such as a quoted string, a number or NULL;
    ''' it is filled just before a query is built and is read by both query builders.
    ''' </summary>
    Public sValEnCoursChampsEditable() As String
    Public sValAjoutParDefautChampsEditable() As String

    'Pour les champs spéciaux
    Public Const NB_ChampsSpeciaux As Integer = 0
    ''' <summary>
    ''' With NB_ChampsSpeciaux at 0, Load ReDims these to an upper bound of -1, which gives empty
    ''' arrays, so the special-field column list passed to RetListeChamps has no entries.
    ''' </summary>
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    'Pour le groupe de combobox
    Public NB_ComboBox As Integer = 0
    ''' <summary>
    ''' Row j of sTableComboBox holds a table name and, as text, the field index it feeds; the same
    ''' row of sChampsComboBox holds the select list, with the description first and the key second,
    ''' plus that index again.
    ''' </summary>
    Public sTableComboBox(,) As String
    Public sChampsComboBox(,) As String

    'Les groupes d'options et radio buttons
    Public Const NB_GroupeOptions As Integer = 0
    ''' <summary>
    ''' In sListeRadioButtons, column 0 is the group number, column 1 is the option number and
    ''' column 2 is the caption. In sListeGroupeOptions, column 0 is the group caption and column 2
    ''' is the GroupBox name. FillLblRadButt loops over these only up to the counts NB_GroupeOptions
    ''' and NB_TotalRadioButtonsFeuille.
    ''' </summary>
    Dim NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    'Les tables
    Public sTable As String = "PHOTOSPROJETS"
    Public sTableSeule As String = "PHOTOSPROJETS"
    Public sChampsRef As String = "ppNoSeq"

    '---------------------------------------------------------------------------------------------------------------------------
    '---- Déclaration Pour faire les requetes
    Dim FBReader As Data.OleDb.OleDbDataReader
    Dim FbComm As New Data.OleDb.OleDbCommand

    '---------------------------------------------------------------------------------------------------------------------------
    '---- Déclaration Pour les lists contenant les contrôles

    Dim CasesTexte As New List(Of TextBox)
    ''' <summary>
    ''' These typed lists, together with CasesTexte, are rebuilt by FillListeControles. The methods
    ''' then search them by name to find the control of field i.
    ''' </summary>
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim ComboBoxes As New List(Of ComboBox)

    '-----

    Dim Ctl As Control
    ''' <summary>
    ''' These module-level variables serve as the loop variables of the For Each loops in several
    ''' methods, so after any loop each one holds the last control it visited.
    ''' </summary>
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

    '---------------------------------------------------------------------------------------------------------------------------
    '---- Évènements au formulaire

    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so focus goes back to the field named in gChampsAModifier each
        ' time the form comes to the front.
        SetFocusControle()
    End Sub

    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille1.Enter, Txt_Feuille2.Enter, Txt_Feuille3.Enter

        ' sender is late-bound here; the four text boxes share this highlight on entry, and the
        ' Leave handler below restores white.
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille1.Leave, Txt_Feuille2.Leave, Txt_Feuille3.Leave

        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' The order matters. The arrays are sized first, then the controls are listed, the field
    ''' tables are filled and the combos are loaded. Captions and data come last, because
    ''' LoadDataFeuille reads every table set here.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim i As Integer
        Dim Query As String = ""

        ' An upper bound of NB_ChampsEditable - 1 = 4 gives indexes 0 to 4, which matches the
        ' hard-coded For i = 0 To 4 loops elsewhere in the form.
        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
        ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)
        ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ' With NB_ComboBox at 0, the first dimension gets an upper bound of -1, so the arrays are
        ' empty and the combo block below is skipped.
        ReDim sTableComboBox(NB_ComboBox - 1, 1)
        ReDim sChampsComboBox(NB_ComboBox - 1, 1)

        ' The controls must be listed before the combo block, because that block finds its
        ' ComboBox through the ComboBoxes list.
        FillListeControles()

        Me.Text = ml_string(651, "Ajout/modification d'image de projet")

        ' These limits cap what the user can type into the ID, title, path and note boxes.
        Txt_Feuille0.MaxLength = 10 '...pour montant, qté, n° etc.
        Txt_Feuille1.MaxLength = 50
        Txt_Feuille2.MaxLength = 500
        Txt_Feuille3.MaxLength = 500

        '--------------------------------------------------------------------------------------------------------------
        '---- REMPLISSAGE DES COMBOBOXES

        sChampsEditable(0) = "ppID"
        ' Index 2 and index 4 both name ppChemin, so the stored path is read twice: into
        ' Txt_Feuille2 as text and into PictureBox4 as a picture. The "image" type of index 4
        ' keeps it out of the value lists built for saving.
        sChampsEditable(1) = "ppTitre"
        sChampsEditable(2) = "ppChemin"
        sChampsEditable(3) = "ppNote"
        sChampsEditable(4) = "ppChemin"

        sTitreChampsEditable(0) = ml_string(628, "ID :") '"ID :"
        sTitreChampsEditable(1) = ml_string(629, "Titre :") '"Titre :"
        sTitreChampsEditable(2) = ml_string(630, "Emplacement :") '"Emplacement :"
        sTitreChampsEditable(3) = ml_string(157, "Note :") '"Note :"
        ' Index 4 has no caption, so no LblAff_Feuille4 label receives text.
        sTitreChampsEditable(4) = ""

        ' In add mode these defaults go into the controls; the empty strings clear all four text
        ' boxes.
        sValAjoutParDefautChampsEditable(0) = ""
        sValAjoutParDefautChampsEditable(1) = ""
        sValAjoutParDefautChampsEditable(2) = ""
        sValAjoutParDefautChampsEditable(3) = ""
        sValAjoutParDefautChampsEditable(4) = ""

        ' The data type codes choose the conversion applied in FormatChampsDBase and FormatString
        ' and the literal built in RemplirTabl_sValEnCoursChampsEditable; "chemin_image" is quoted
        ' like text.
        sTypeChampsEditable(0) = "texte"
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "chemin_image"
        sTypeChampsEditable(3) = "texte"
        sTypeChampsEditable(4) = "image"

        ' The control kind codes choose which typed list is searched for field i. Only
        ' "case_texte" and "boite_image" occur in this form.
        sTypeControleChampsEditable(0) = "case_texte"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"
        sTypeControleChampsEditable(3) = "case_texte"
        sTypeControleChampsEditable(4) = "boite_image"


        ' Runs only when NB_ComboBox is above zero. Each row pairs a table with a "description,
        ' key" select list and the text of the field index it feeds.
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

            For i = 0 To 4
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            ComboBox.Items.Clear()
                            For j = 0 To NB_ComboBox - 1
                                ' The text in column 1 is compared with the integer i through late
                                ' binding, which converts it to a number. If several rows match,
                                ' the last one sets Query; if none matches, Query keeps its
                                ' earlier value.
                                If sChampsComboBox(j, 1) = i Then
                                    Query = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                                End If
                            Next j
                            LectureFBReader(FBReader, Query, Nothing)
                            Do While FBReader.Read
                                ' Reader column 1 is the key and column 0 is the description,
                                ' following the "description, key" order of the select list.
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            Loop
                            ' An N/D item with value 0 is added after the database rows, so index
                            ' 0 selects the first database row, or N/D when the query returned
                            ' nothing.
                            ComboBox.Items.Add(New ValueDescriptionPair(0, ml_string(631, "N/D"))) '"N/D"
                            If ComboBox.Items.Count > 0 Then
                                ComboBox.SelectedIndex = 0
                            End If
                        End If
                    Next ComboBox
                End If
            Next i

        End If

        ' Each list is cleared before it is refilled, so this second pass rebuilds the lists
        ' without duplicating entries.
        FillListeControles()

        ' Captions are set before the data is loaded; LoadDataFeuille may then move focus to the
        ' field being changed.
        FillLblAff_Feuille()

        LoadDataFeuille()

    End Sub

    '---------------------------------------------------------------------------------------------------------------------------
    '---- Sub

    Public Sub SetFocusControle()


        ' In edit mode the control whose column equals gChampsAModifier receives focus, with its
        ' text fully selected in a text box. In add mode focus goes to Txt_Feuille0. Any other
        ' mode leaves focus as it is.
        If gActionImagesEnCours = 1 Then
            Dim IsChampsAModifier As Boolean

            For i = 0 To 4

                ' Indexes 2 and 4 share ppChemin, so both are flagged when it is the field being
                ' changed. Index 4 is a picture box, which none of the branches below handles, so
                ' only Txt_Feuille2 takes focus.
                If sChampsEditable(i) = gChampsAModifier Then
                    IsChampsAModifier = True
                Else
                    IsChampsAModifier = False
                End If
                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If IsChampsAModifier Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            ' The search stops at the first name match, whether or not the control
                            ' was focused.
                            Exit For
                        End If
                    Next Txt
                End If
                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If IsChampsAModifier Then DateTimePick.Focus()
                            Exit For
                        End If
                    Next DateTimePick
                End If
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            If IsChampsAModifier Then ComboBox.Focus()
                            Exit For
                        End If
                    Next ComboBox
                End If

            Next i

        ElseIf gActionImagesEnCours = 2 Then

            Txt_Feuille0.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Builds the lists in three passes: direct children of the form, then children of TabPage*
    ''' controls inside TabControl* controls, then RadioButton* controls inside the GroupBoxes
    ''' already found. Controls nested any deeper are not found. A control must match both its type
    ''' and its name prefix, so a Label named Txt_FeuilleX is ignored.
    ''' </summary>
    Public Sub FillListeControles()

        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        For Each Ctl In Me.Controls
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                ' Ctl is typed Control; the implicit narrowing to TextBox is accepted through late
                ' binding, and the TypeOf test above ensures it succeeds.
                CasesTexte.Add(Ctl)
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(Ctl)
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(Ctl)
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                DateTimePicks.Add(Ctl)
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(Ctl)
            ElseIf TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then
                ComboBoxes.Add(Ctl)
            End If
        Next

        '---------------------------------------------------------------------------------------------------------------------------
        '---- Pour les combobox, etc...

        For Each ctrl As Control In Me.Controls
            ' Only containers whose names begin with TabControl are searched, and inside them only
            ' pages whose names begin with TabPage.
            If ctrl.Name Like "TabControl*" Then

                For Each tab As Control In ctrl.Controls
                    If tab.Name Like "TabPage*" Then

                        For Each MonCtrl As Control In tab.Controls

                            If TypeOf MonCtrl Is TextBox And MonCtrl.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(MonCtrl)
                            ElseIf TypeOf MonCtrl Is CheckBox And MonCtrl.Name Like "ChkBox*" Then
                                CasesACocher.Add(MonCtrl)
                            ElseIf TypeOf MonCtrl Is PictureBox And MonCtrl.Name Like "PictureBox*" Then
                                BoitesImage.Add(MonCtrl)
                            ElseIf TypeOf MonCtrl Is DateTimePicker And MonCtrl.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(MonCtrl)
                            ElseIf TypeOf MonCtrl Is GroupBox And MonCtrl.Name Like "GroupBox*" Then
                                GroupBoxes.Add(MonCtrl)
                            ElseIf TypeOf MonCtrl Is ComboBox And MonCtrl.Name Like "ComboBox*" Then
                                ComboBoxes.Add(MonCtrl)
                            End If

                        Next MonCtrl

                    End If
                Next tab

            End If
        Next ctrl

        '---------------------------------------------------------------------------------------------------------------------------
        '---- Pour les boutons radio...

        For Each GroupBox In GroupBoxes
            ' Radio buttons are picked up only from the GroupBoxes listed in the two passes above,
            ' so a radio button outside those group boxes is never added.
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next Ctl
        Next GroupBox

    End Sub

    ''' <summary>
    ''' In edit mode one row is read and column i feeds field i, so the SELECT built by
    ''' RetQuerySelonNoSeq must list its columns in sChampsEditable order. In add mode every kind of
    ''' control named for index i receives its default.
    ''' </summary>
    Public Sub LoadDataFeuille()

        Dim i As Integer
        Dim IsChampsAModifier As Boolean
        Dim iNoRadButtOption As Integer

        If gActionImagesEnCours = 1 Then

            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Projets.NoSeqEnCoursImage, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
            ' Only the first row is used; the query selects a single record by the key value
            ' Frm_Projets.NoSeqEnCoursImage.
            FBReader.Read()

            For i = 0 To 4

                If sChampsEditable(i) = gChampsAModifier Then
                    IsChampsAModifier = True
                Else
                    IsChampsAModifier = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            If IsChampsAModifier Then
                                ' The text is selected and focused only for the field named in
                                ' gChampsAModifier, which matches the behaviour of
                                ' SetFocusControle.
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next Txt
                End If

                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            ' The text "NULL" returned by FormatChampsDBase marks a missing date;
                            ' the picker is then unchecked and set to the current time so that it
                            ' still holds a valid value.
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Checked = False
                                DateTimePick.Value = Date.Now.ToString
                            Else
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If

                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' "heure" shows hours and minutes only, by taking the locale
                                    ' time format and removing ":ss", so "HH:mm:ss" becomes
                                    ' "HH:mm".
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select
                            If IsChampsAModifier Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next DateTimePick
                End If

                If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & i.ToString Then
                            ' The value is compared with "1" through late binding; any other
                            ' value, including 0, leaves the box unchecked.
                            If FBReader.GetValue(i) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next Chk
                End If

                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                    ' The column holds the option number. Field 3 with value 2, for example,
                    ' checks the button named RadioButton3_2 inside GroupBox3.
                    iNoRadButtOption = FBReader.GetValue(i)
                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & iNoRadButtOption.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next RadButt
                        End If
                    Next GroupBox
                End If

                If sTypeControleChampsEditable(i) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            ' The previous image is disposed before a new file is opened. If
                            ' Image.FromFile fails because the path is missing, bad or not an
                            ' image, the box is left empty and no error is shown.
                            ViderImage(PicBox)
                            Try
                                PicBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next PicBox
                End If

                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            ' Every item is scanned and the last item whose Value equals the
                            ' column is selected. When no item matches, the current selection is
                            ' kept.
                            For j = 0 To ComboBox.Items.Count - 1
                                If FBReader.GetValue(i) = CType(ComboBox.Items.Item(j), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = j
                                End If
                            Next j
                        End If
                    Next ComboBox
                End If

            Next i

        ElseIf gActionImagesEnCours = 2 Then '---- CAS DU AJT

            ' The add branch does not consult the control kind codes; it fills any control whose
            ' name ends in i with default i.
            For i = 0 To 4

                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next Txt

                For Each DateTimePick In DateTimePicks
                    ' Pickers with "_Time" in their name are not reformatted. Mid from position 15
                    ' takes the digits that follow the 14 letters of "DateTimePicker", so
                    ' "DateTimePicker3" gives field 3.
                    If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then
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
                        ' A default of "NULL" shows the picker's check box unchecked; any other
                        ' default is converted to a date and assigned.
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = sValAjoutParDefautChampsEditable(i)
                        End If
                    End If
                Next DateTimePick

                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        If sValAjoutParDefautChampsEditable(i) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If
                    End If
                Next Chk

                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then
                        PicBox.Image = Nothing
                    End If
                Next PicBox

                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        ' Mid from position 9 takes the digits that follow the 8 letters of
                        ' "GroupBox", so GroupBox3 with default "1" checks RadioButton3_1.
                        iNoRadButtOption = Val(Mid(GroupBox.Name, 9, 2))
                        For Each RadButt In BoutonsRadio
                            If RadButt.Name = "RadioButton" & iNoRadButtOption.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                                RadButt.Checked = True
                            End If
                        Next RadButt
                    End If
                Next GroupBox

            Next i

        End If

    End Sub

    ''' <summary>
    ''' Copies sTitreChampsEditable(i) into labels named LblAff_Feuille{i} and check boxes named
    ''' ChkBox{i}. It searches tab pages, GroupBox* containers (labels only) and the form's direct
    ''' children. A Like pattern without wildcards matches only the exact name, so LblAff_Feuille1
    ''' does not match LblAff_Feuille10.
    ''' </summary>
    Public Sub FillLblAff_Feuille()

        For Each ctrl As Control In Me.Controls
            If ctrl.Name Like "TabControl*" Then

                For Each tab As Control In ctrl.Controls
                    If tab.Name Like "TabPage*" Then

                        For Each MonCtrl As Control In tab.Controls

                            If MonCtrl.Name Like "LblAff_Feuille*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If MonCtrl.Name Like "LblAff_Feuille" & i.ToString Then
                                        MonCtrl.Text = sTitreChampsEditable(i)
                                    End If
                                Next i
                            End If

                            If MonCtrl.Name Like "ChkBox*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If MonCtrl.Name Like "ChkBox" & i.ToString Then
                                        MonCtrl.Text = sTitreChampsEditable(i)
                                    End If
                                Next i
                            End If

                        Next MonCtrl

                    End If
                Next tab

            End If

            If ctrl.Name Like "GroupBox*" Then
                For Each MonCtrl As Control In ctrl.Controls

                    If MonCtrl.Name Like "LblAff_Feuille*" Then
                        For i = 0 To NB_ChampsEditable - 1
                            If MonCtrl.Name Like "LblAff_Feuille" & i.ToString Then
                                MonCtrl.Text = sTitreChampsEditable(i)
                            End If
                        Next i
                    End If

                Next MonCtrl
            End If

            If ctrl.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If ctrl.Name Like "LblAff_Feuille" & i.ToString Then
                        ctrl.Text = sTitreChampsEditable(i)
                    End If
                Next i
            End If
            If ctrl.Name Like "ChkBox*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If ctrl.Name Like "ChkBox" & i.ToString Then
                        ctrl.Text = sTitreChampsEditable(i)
                    End If
                Next i
            End If

        Next ctrl

        ' Radio captions come from separate tables and are set in FillLblRadButt after the field
        ' captions.
        FillLblRadButt()

    End Sub

    ''' <summary>
    ''' Searches only GroupBoxes placed directly on the form. The group caption comes from the
    ''' sListeGroupeOptions row whose column 2 equals the box name. Each radio caption comes from
    ''' the sListeRadioButtons row with the same group and option numbers. With both counts at 0 no
    ''' text is changed.
    ''' </summary>
    Public Sub FillLblRadButt()

        Dim idxGroupO As Integer
        Dim idxGroupOTrouve As Integer
        Dim NoRadButtFeuille As Integer

        For Each Ctrl As Control In Me.Controls
            If Ctrl.Name Like "GroupBox*" Then

                NoRadButtFeuille = Val(Mid(Ctrl.Name, 9, 2))

                For idxGroupO = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(idxGroupO, 2) = Ctrl.Name Then
                        Ctrl.Text = sListeGroupeOptions(idxGroupO, 0)
                        idxGroupOTrouve = idxGroupO
                        Exit For
                    End If
                Next idxGroupO

                For Each Ctrl2 As Control In Ctrl.Controls
                    ' For the box GroupBox2 the pattern is "RadioButton2_*", so buttons belonging
                    ' to other groups are skipped.
                    If Ctrl2.Name Like "RadioButton" & NoRadButtFeuille.ToString & "_*" Then
                        For i = 0 To NB_TotalRadioButtonsFeuille - 1
                            If Ctrl2.Name = "RadioButton" & NoRadButtFeuille.ToString & "_" & sListeRadioButtons(i, 1) And sListeRadioButtons(i, 0) = NoRadButtFeuille Then
                                Ctrl2.Text = sListeRadioButtons(i, 2)
                            End If
                        Next i
                    End If
                Next Ctrl2

            End If
        Next Ctrl

    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click

        ' Closes without saving; no query runs and the project grid is not refreshed.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Inserts a new image row for the current project. The values must follow the same order as
    ''' the column list from RetListeChamps, and ppNoProjet comes first from
    ''' Frm_Projets.NoSeqEnCours. The statement text is returned, and the new key is kept in
    ''' NouvNoSeq.
    ''' </summary>
    Public Function RetQueryINSERTINTO()

        Dim ValeurVariabls As String
        Dim NomChampsSpeciaux As String = ""
        Dim ValeurChampsSpeciaux As String
        Dim Query As Object

        RemplirTabl_sValEnCoursChampsEditable()

        ValeurVariabls = ""

        For i = 0 To NB_ChampsEditable - 1
          ' Fields of type "image" add no value. With this table the loop appends indexes 0 to 3,
          ' each followed by ", ", and skips index 4.
          If sTypeChampsEditable(i) <> "image" Then
            If i < 4 Then
              ValeurVariabls = ValeurVariabls & sValEnCoursChampsEditable(i) & ", "
            ElseIf i = NB_ChampsEditable - 1 Then
              ValeurVariabls = ValeurVariabls & sValEnCoursChampsEditable(i)
            End If
          End If
        Next i

        ' Mid(s, Len - 1, 1) is the second-to-last character. For "'a', 'b', ", which is 10
        ' characters long, character 9 is ",", so the text becomes "'a', 'b'" followed by a space.
        If Mid(ValeurVariabls, Len(ValeurVariabls) - 1, 1) = "," Then ValeurVariabls = Mid(ValeurVariabls, 1, Len(ValeurVariabls) - 2) & " "

        ValeurChampsSpeciaux = ""

        If Mid(ValeurVariabls, Len(ValeurVariabls) - 1, 1) = "," Then ValeurVariabls = Mid(ValeurVariabls, 1, Len(ValeurVariabls) - 2) & " "

        ' The ", " prefix is added only when the special-field list is not empty, so no stray
        ' comma reaches the column list.
        If RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            NomChampsSpeciaux = ", " & RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else
            NomChampsSpeciaux = ""
        End If

        Query = "INSERT INTO " & sTableSeule & " (ppNoProjet, " & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & NomChampsSpeciaux & ") VALUES(" & Frm_Projets.NoSeqEnCours & ", " & ValeurVariabls & ValeurChampsSpeciaux & ")"

        ExecuteQuery(Query)

        ' After the insert, the highest value of the key column is read into NouvNoSeq.
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTableSeule, Nothing)
        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)

        Return Query

    End Function

    ''' <summary>
    ''' Converts each field's control into a SQL literal according to its data type. Text and paths
    ''' are quoted after CheckApos, money and numbers go through FormatValMoneyDBase, and dates and
    ''' times are formatted. Check boxes give 1 or 0, radio buttons give the option number, and
    ''' combos give the selected value.
    ''' </summary>
    Public Sub RemplirTabl_sValEnCoursChampsEditable()

        Dim i As Integer

        For i = 0 To 4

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
                Next Txt
            End If

            If sTypeControleChampsEditable(i) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then


                        Select Case sTypeChampsEditable(i)
                            Case "heure"
                                ' "HH:mm" is a 24-hour time, so 2:05 PM is stored as '14:05'.
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                ' "T" is the long time pattern of the current culture, so the
                                ' stored text follows the user's regional settings.
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select

                        ' An unchecked picker gives NULL whatever value it shows, and this
                        ' overrides the formatted value above.
                        If DateTimePick.Checked = False Then
                            sValEnCoursChampsEditable(i) = "NULL"
                        End If

                    End If
                Next DateTimePick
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
                Next Chk
            End If

            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                Dim j As Integer = i
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then
                                ' Characters 14 and 15 follow "RadioButton" plus a one-digit group
                                ' and "_". With a two-digit group such as "RadioButton10_2" they
                                ' are "_2", so the underscore is removed and Val gives 2.
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString
                                Else
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next RadButt
                    End If
                Next GroupBox
            End If

            If sTypeControleChampsEditable(i) = "boite_image" Then
                If sTypeChampsEditable(i) = "image" Then
                    ' An image field receives its column name rather than a value; both query
                    ' builders skip "image" fields, so this value is not written.
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If
            End If

            If sTypeControleChampsEditable(i) = "combobox" Then
                For Each ComboBox In ComboBoxes
                    If ComboBox.Name = "ComboBox" & i.ToString Then
                        ' The stored value is the key of the selected ValueDescriptionPair, not
                        ' the text that is shown.
                        sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next ComboBox
            End If


        Next i

    End Sub

    ''' <summary>
    ''' Builds "column = literal" pairs for indexes 0 to 3, skips the image field and runs the
    ''' UPDATE on the row whose key is gNoSeqImagesEnCours. That global and
    ''' Frm_Projets.NoSeqEnCoursImage, which LoadDataFeuille reads from, must point to the same
    ''' record.
    ''' </summary>
    Public Function RetQueryUPDATE()

        Dim sText As String
        Dim ValeurChampsSpeciaux As String
        Dim Query As Object
        Dim i As Integer

        Call RemplirTabl_sValEnCoursChampsEditable()

        '--- On remplit la variable ValeurVariables

        sText = ""

        For i = 0 To NB_ChampsEditable - 1
            If sTypeChampsEditable(i) <> "image" Then
                If i < 4 Then
                    sText = sText & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    sText = sText & sChampsEditable(i) & " = " & sValEnCoursChampsEditable(i)
                End If
            End If
        Next i

        ' "ppID = 'x', ppTitre = 'y', ppChemin = 'z', ppNote = 'n', " loses its trailing ", " and
        ' gains a space before WHERE is appended.
        If Mid(sText, Len(sText) - 1, 1) = "," Then sText = Mid(sText, 1, Len(sText) - 2) & " "

        '--- On détermine s'il y a des valeur a rajouter à la fin de la requete et on les y place

        ValeurChampsSpeciaux = ""
        If Mid(sText, Len(sText) - 1, 1) = "," Then sText = Mid(sText, 1, Len(sText) - 2) & " " 'on enlève la dernière virgule s'il n'y pas de champs spéciaux

        Query = "UPDATE " & sTableSeule & " SET " & sText & " WHERE " & sChampsRef & " = " & gNoSeqImagesEnCours.ToString

        ExecuteQuery(Query)

        Return Query

    End Function

    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click


        Enregistrer()

    End Sub

    ''' <summary>
    ''' Mode 2 inserts and mode 1 updates. Each then refreshes the project's image grid and closes
    ''' the form; the two refresh calls differ only in their third argument. Any other mode does
    ''' nothing and leaves the form open.
    ''' </summary>
    Public Sub Enregistrer()

        If gActionImagesEnCours = 2 Then
            RetQueryINSERTINTO()
            Frm_Projets.RefreshDatagridImages(Frm_Projets.NoSeqEnCours, True, False, True, False)
            Me.Close()
        ElseIf gActionImagesEnCours = 1 Then
            RetQueryUPDATE()
            Frm_Projets.RefreshDatagridImages(Frm_Projets.NoSeqEnCours, True, False, False, False)
            Me.Close()
        End If

    End Sub

    Private Sub Txt_Feuille0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        ' Pressing Return in any of the four text boxes saves at once, just like the save button.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub

    Private Sub btnSelImage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelImage2.Click

        Dim sCheminImage As String = ""

        ' Resetting FileName means a cancelled dialog returns an empty string, so Txt_Feuille2
        ' is only updated when a file is chosen.
        OpenFileDialog1.FileName = ""
        ' FileName was reset above, so a cancelled dialog leaves Txt_Feuille2 unchanged; choosing
        ' a file sets the path, and its TextChanged handler then loads the preview.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            sCheminImage = OpenFileDialog1.FileName
            Txt_Feuille2.Text = sCheminImage
        End If

    End Sub

    ''' <summary>
    ''' The image is detached from the box before it is disposed, so the box never holds a disposed
    ''' image, and the file and memory behind it are released.
    ''' </summary>
    Private Sub ViderImage(ByVal Boite As PictureBox)
        Dim AncienneImage As Image = Boite.Image
        Boite.Image = Nothing
        If AncienneImage IsNot Nothing Then AncienneImage.Dispose()
    End Sub

    Private Sub Txt_Feuille2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.TextChanged

        ' Runs on every change to the path, including each keystroke. A partial or invalid path
        ' makes FromFile fail and leaves PictureBox4 empty, and this is the same box that
        ' LoadDataFeuille fills for index 4.
        ViderImage(PictureBox4)
        Try
            PictureBox4.Image = Image.FromFile(Txt_Feuille2.Text)
        Catch
            PictureBox4.Image = Nothing
        End Try

    End Sub

    Private Sub Txt_Feuille0_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated

        ' Once the box is validated, its text is reformatted according to the field's data type
        ' code; the other three boxes do the same with their own index.
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))

    End Sub

    Private Sub Txt_Feuille1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated

        FormatString(Txt_Feuille1, sTypeChampsEditable(1))

    End Sub

    Private Sub Txt_Feuille2_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated

        FormatString(Txt_Feuille2, sTypeChampsEditable(2))

    End Sub

    Private Sub Txt_Feuille3_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated

        FormatString(Txt_Feuille3, sTypeChampsEditable(3))

    End Sub

    Private Sub Txt_Feuille0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.TextChanged

    End Sub

End Class
