''' <summary>
''' Provides the add/edit dialog for one project document row in DOCUMENTSPROJETS, with four text
''' fields (dpID, dpTitre, dpChemin, dpNote). On Load it sizes parallel per-field arrays by
''' NB_ChampsEditable, fills them with column names, captions, data types and control kinds, gathers
''' the form's controls into typed lists by name prefix, sets captions, then fills the controls from
''' the stored row (gActionDocumentsEnCours = 1) or from defaults (= 2). Field index i ties array
''' slot i to the controls whose names end in i, so Txt_Feuille2 edits dpChemin. Saving reads the
''' controls back into SQL literal text, builds and runs an INSERT or UPDATE, refreshes the
''' Frm_Projets documents grid and closes. The module-level control variables are shared For Each
''' iterators across these methods.
''' </summary>
Public Class Frm_DocumentsAjoutModif

    ' Variables propres à chaque feuille (table en cours d'édition)
    Private NouvNoSeq As Integer = 0

    ''' <summary>
    ''' Every per-field array is ReDim'd to indices 0 to NB_ChampsEditable - 1 in Load, and each
    ''' loop over fields uses this bound, so changing the count requires matching controls and array
    ''' entries for each new index.
    ''' </summary>
    Public Const NB_ChampsEditable As Integer = 4
    Public sChampsEditable() As String      'Noms de champs de la table éditée
    Public sTitreChampsEditable() As String 'Titre des champs
    Public sTypeChampsEditable() As String  'Types des champs
    Public sTypeControleChampsEditable() As String 'Types des contrôles dans Visio
    ''' <summary>
    ''' Filled by RemplirTabl_sValEnCoursChampsEditable with text ready to splice into SQL: quoted
    ''' strings, "NULL", "1"/"0" or unquoted numbers.
    ''' </summary>
    Public sValEnCoursChampsEditable() As String    'Valeurs éditées dans les controles visuels
    ''' <summary>
    ''' In add mode LoadDataFeuille copies these into the controls; the text "NULL" leaves a date
    ''' picker unchecked, and for check boxes the value is compared numerically with 0.
    ''' </summary>
    Public sValAjoutParDefautChampsEditable() As String    'Valeurs à afficher dans les contrôles visuels avant l'ajout d'un enregistrement

    ''' <summary>
    ''' A count of 0 makes the ReDim below use an upper bound of -1, which yields zero-length
    ''' arrays, so no special fields are added to the INSERT column list.
    ''' </summary>
    Public Const NB_ChampsSpeciaux As Integer = 0
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    'combobox
    Public NB_ComboBox As Integer = 0
    ''' <summary>
    ''' Row j holds a table name in column 0 and, as text, the index of the field it feeds in column
    ''' 1.
    ''' </summary>
    Public sTableComboBox(,) As String
    ''' <summary>
    ''' Column 0 is a select list whose first column is the displayed description and whose second
    ''' is the stored value, matching how the reader is read in Load.
    ''' </summary>
    Public sChampsComboBox(,) As String

    'groupe d'options
    Public Const NB_GroupeOptions As Integer = 0

    ''' <summary>
    ''' Upper bound of the button loop in FillLblRadButt; it keeps its default of 0 in the shown
    ''' code, so that loop does not run.
    ''' </summary>
    Private NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' Read by FillLblRadButt as column 0 = group number, column 1 = button number suffix, column 2
    ''' = button caption.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    ''' <summary>
    ''' Read by FillLblRadButt as column 0 = group caption and column 2 = GroupBox control name,
    ''' matched for each top-level GroupBox.
    ''' </summary>
    Public sListeGroupeOptions(,) As String

    ' DataBase
    Public sTable As String = "DOCUMENTSPROJETS"
    Public sTableSeule As String = "DOCUMENTSPROJETS"              'nom de la table lors de l'ajout d'un enregistrement
    ''' <summary>
    ''' Key column used in the UPDATE WHERE clause and in the MAX() query that follows an INSERT.
    ''' </summary>
    Public sChampsRef As String = "dpNoSeq"

    ''' <summary>
    ''' A single reader reused for every query of the form (combo lists, the edited row, the MAX
    ''' after insert); each LectureFBReader call fills it with a new result.
    ''' </summary>
    Private FBReader As OleDb.OleDbDataReader
    Private FbComm As New OleDb.OleDbCommand

    ''' <summary>
    ''' These typed lists are cleared and rebuilt by FillListeControles; every lookup below scans
    ''' them and matches the control name built from the field index.
    ''' </summary>
    Private CasesTexte As New List(Of System.Windows.Forms.TextBox)
    Private CasesACocher As New List(Of System.Windows.Forms.CheckBox)
    Private BoitesImage As New List(Of System.Windows.Forms.PictureBox)
    Private DateTimePicks As New List(Of System.Windows.Forms.DateTimePicker)
    Private BoutonsRadio As New List(Of System.Windows.Forms.RadioButton)
    Private GroupBoxes As New List(Of System.Windows.Forms.GroupBox)
    Private ComboBoxes As New List(Of System.Windows.Forms.ComboBox)

    ''' <summary>
    ''' Shared iterators: several methods use these fields as For Each variables, so after a loop
    ''' they still point at the last control visited.
    ''' </summary>
    Private Ctl As System.Windows.Forms.Control
    Private Txt As System.Windows.Forms.TextBox
    Private Chk As System.Windows.Forms.CheckBox
    Private PicBox As System.Windows.Forms.PictureBox
    Private DateTimePick As System.Windows.Forms.DateTimePicker
    Private RadButt As System.Windows.Forms.RadioButton
    Private GroupBox As System.Windows.Forms.GroupBox
    Private ComboBox As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Runs each time the form becomes active, not only on first display, so focus returns to the
    ''' target field whenever the user comes back to the form.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub

    'Spécifique à la feuille =======================================================
    Private Sub Txt_Feuille0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille1.Enter, Txt_Feuille2.Enter, Txt_Feuille3.Enter
        ' sender is typed Object, so this property access is late-bound and relies on Option
        ' Strict Off; it highlights the box being edited until Leave resets it.
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Leave, Txt_Feuille2.Leave, Txt_Feuille3.Leave, Txt_Feuille0.Leave
        ' Restores the normal background set aside by the Enter handler.
        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' Order matters: arrays are sized first, controls are collected before the combo boxes are
    ''' filled, captions come after the metadata is set, and data loading comes last because it
    ''' reads all of the above.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sQuery As String = ""

        Dim i As Integer
        Dim j As Integer

        ' ReDim with NB_ChampsEditable - 1 gives indices 0..3, one slot per editable field.
        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
        ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)
        ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
        ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)

        ' With NB_ComboBox = 0 these become arrays with no rows and two columns.
        ReDim sTableComboBox(NB_ComboBox - 1, 1)
        ReDim sChampsComboBox(NB_ComboBox - 1, 1)

        ' First collection of controls so the combo box filling below can find the ComboBox
        ' controls by name.
        FillListeControles()
        Me.Text = ml_string(627, "Ajout/modification de documents de projet")

        '************VALEURS IMPOSEES************
        Txt_Feuille0.MaxLength = 10
        ' Together with the 10-character cap on Txt_Feuille0 just above, these caps bound the
        ' length of dpTitre (50), dpChemin (500) and dpNote (500) as typed.
        Txt_Feuille1.MaxLength = 50
        Txt_Feuille2.MaxLength = 500
        Txt_Feuille3.MaxLength = 500

        ' Position is significant: column i of the row read in LoadDataFeuille and control
        ' Txt_Feuille i both belong to sChampsEditable(i).
        sChampsEditable(0) = "dpID"
        sChampsEditable(1) = "dpTitre"
        sChampsEditable(2) = "dpChemin"
        sChampsEditable(3) = "dpNote"

        ' These captions are placed on LblAff_Feuille0..3 by FillLblAff_Feuille.
        sTitreChampsEditable(0) = ml_string(628, "ID :")
        sTitreChampsEditable(1) = ml_string(629, "Titre :")
        sTitreChampsEditable(2) = ml_string(630, "Emplacement :")
        sTitreChampsEditable(3) = ml_string(157, "Note :")

        ' Empty defaults mean an added record starts with four blank text boxes.
        sValAjoutParDefautChampsEditable(0) = ""
        sValAjoutParDefautChampsEditable(1) = ""
        sValAjoutParDefautChampsEditable(2) = ""
        sValAjoutParDefautChampsEditable(3) = ""

        ' "texte" makes RemplirTabl_sValEnCoursChampsEditable wrap the text in single quotes, and
        ' is passed to FormatString when a box is validated.
        sTypeChampsEditable(0) = "texte"
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "texte"
        sTypeChampsEditable(3) = "texte"

        ' With all four fields set to "case_texte", only the text-box branches of the load, focus
        ' and read-back loops apply to this form's fields.
        sTypeControleChampsEditable(0) = "case_texte"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"
        sTypeControleChampsEditable(3) = "case_texte"

        ' Runs only when NB_ComboBox is positive; the three rows written here need NB_ComboBox to
        ' be at least 3 because the arrays are sized NB_ComboBox - 1.
        If NB_ComboBox > 0 Then
            sTableComboBox(0, 0) = "POSTES" : sTableComboBox(0, 1) = "29"
            sTableComboBox(1, 0) = "DEPARTEMENTS" : sTableComboBox(1, 1) = "30"
            sTableComboBox(2, 0) = "QUARTS" : sTableComboBox(2, 1) = "31"
            sChampsComboBox(0, 0) = "poDescription, poNoSeq" : sChampsComboBox(0, 1) = "29"
            sChampsComboBox(1, 0) = "deDescription, deNoSeq" : sChampsComboBox(1, 1) = "30"
            sChampsComboBox(2, 0) = "quNom, quNoSeq" : sChampsComboBox(2, 1) = "31"

            'combo
            For i = 0 To NB_ChampsEditable - 1
                ' For each field shown in a combo box, the matching ComboBox i is cleared and
                ' refilled from its lookup table.
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes     'On remplit la combobox concernée
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            ComboBox.Items.Clear()      'on vide les items avant de les ajouter

                            For j = 0 To NB_ComboBox - 1
                                ' Column 1 is text compared with the integer field index; the
                                ' first matching row gives the query, e.g. field 29 yields "SELECT
                                ' poDescription, poNoSeq FROM POSTES". If no row matches, sQuery
                                ' keeps its previous value.
                                If sChampsComboBox(j, 1) = i Then
                                    sQuery = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                                    Exit For
                                End If
                            Next

                            ' Reader column 0 is the description shown and column 1 the key stored
                            ' as the item's Value.
                            LectureFBReader(FBReader, sQuery, Nothing)
                            While FBReader.Read
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            End While
                            ' An "N/D" item with value 0 is appended after the database rows, so
                            ' the list has at least one item and index 0 selects the first
                            ' database row, or N/D when the table is empty.
                            ComboBox.Items.Add(New ValueDescriptionPair(0, ml_string(631, "N/D")))
                            If ComboBox.Items.Count > 0 Then ComboBox.SelectedIndex = 0
                        End If
                    Next
                End If
            Next
        End If
        ' Collected again after the combo boxes are filled; the lists are cleared first, so no
        ' control is added twice.
        FillListeControles()
        FillLblAff_Feuille()

        ' Fills the controls last, since it needs the field metadata, the collected controls and
        ' the filled combo lists.
        LoadDataFeuille()
    End Sub

    ''' <summary>
    ''' In edit mode (1), focuses the control of the field whose column name equals
    ''' gChampsAModifier, selecting all text in a text box; in add mode (2) focuses the first box;
    ''' any other mode leaves focus alone.
    ''' </summary>
    Sub SetFocusControle()
        Dim i As Integer
        If gActionDocumentsEnCours = 1 Then
            For i = 0 To NB_ChampsEditable - 1
                Dim Tmp As Boolean
                ' Only the field whose column name equals gChampsAModifier gets focus; if no name
                ' matches, no control is focused here.
                If sChampsEditable(i) = gChampsAModifier Then
                    Tmp = True
                Else
                    Tmp = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If Tmp = True Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            ' Leaves the search once the control for field i is found, whether or
                            ' not it was the one to focus.
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If Tmp = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            If Tmp = True Then
                                ComboBox.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        ElseIf gActionDocumentsEnCours = 2 Then
            Txt_Feuille0.Focus()            'avec les case cochées par ex, dans un ajout, le focus va dessus alors que ce n'est pas pratique
        End If
    End Sub

    ''' <summary>
    ''' Lists only controls that are direct children of the form or of a TabPage directly inside a
    ''' TabControl, plus radio buttons directly inside collected group boxes; controls in other
    ''' containers are not collected.
    ''' </summary>
    Sub FillListeControles()
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        Dim Ctl1 As Control
        For Each Ctl In Me.Controls
            ' Name Like "prefix*" matches any name starting with the prefix; the Add of a Control
            ' into a typed list relies on implicit narrowing conversion.
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then CasesTexte.Add(Ctl)
            If TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then CasesACocher.Add(Ctl)
            If TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then BoitesImage.Add(Ctl)
            If TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then DateTimePicks.Add(Ctl)
            If TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then GroupBoxes.Add(Ctl)
            If TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then ComboBoxes.Add(Ctl)
        Next
        ' Second pass reaches controls placed one level down, inside the TabPages of any
        ' TabControl on the form.
        For Each Ctl As Control In Me.Controls
            If Ctl.Name Like "TabControl*" Then
                For Each Ctl1 In Ctl.Controls
                    If Ctl1.Name Like "TabPage*" Then
                        For Each Ctl2 As Control In Ctl1.Controls
                            If TypeOf Ctl2 Is TextBox And Ctl2.Name Like "Txt_Feuille*" Then CasesTexte.Add(Ctl2)
                            If TypeOf Ctl2 Is CheckBox And Ctl2.Name Like "ChkBox*" Then CasesACocher.Add(Ctl2)
                            If TypeOf Ctl2 Is PictureBox And Ctl2.Name Like "PictureBox*" Then BoitesImage.Add(Ctl2)
                            If TypeOf Ctl2 Is DateTimePicker And Ctl2.Name Like "DateTimePicker*" Then DateTimePicks.Add(Ctl2)
                            If TypeOf Ctl2 Is GroupBox And Ctl2.Name Like "GroupBox*" Then GroupBoxes.Add(Ctl2)
                            If TypeOf Ctl2 Is ComboBox And Ctl2.Name Like "ComboBox*" Then ComboBoxes.Add(Ctl2)
                        Next
                    End If
                Next
            End If
        Next
        'boutons radio
        For Each GroupBox In GroupBoxes
            ' Radio buttons are found only inside the GroupBoxes list, so group boxes must be
            ' collected before this loop runs.
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Edit mode reads the stored row and fills each control by its kind; add mode writes the
    ''' default values into every control that carries the field's index, whatever its kind.
    ''' </summary>
    Sub LoadDataFeuille()
        Dim i As Integer
        Dim j As Integer

        Dim Tmp As Boolean

        If gActionDocumentsEnCours = 1 Then
            ' The loop below reads reader column i for field i, so the select list built here must
            ' follow the order of sChampsEditable.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Projets.NoSeqEnCoursDocument, 4, sChampsEditable, sTable, sChampsRef), Nothing)

            ' Advances to the row for the edited document before any column is read.
            FBReader.Read()

            For i = 0 To NB_ChampsEditable - 1
                If sChampsEditable(i) = gChampsAModifier Then
                    Tmp = True
                Else
                    Tmp = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            ' FormatChampsDBase turns reader column i into display text according
                            ' to the field's type.
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            If Tmp = True Then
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
                            ' A "NULL" result means no stored date: the picker shows today but is
                            ' unchecked, and RemplirTabl_sValEnCoursChampsEditable turns an
                            ' unchecked picker back into NULL on save.
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Value = Date.Now.ToString
                                DateTimePick.Checked = False
                            Else
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If
                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' Uses the system time pattern without seconds, e.g.
                                    ' "HH:mm:ss" becomes "HH:mm".
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select
                            If Tmp = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & i.ToString Then
                            ' A stored value of "1" checks the box; any other value unchecks it.
                            If FBReader.GetValue(i) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                    Dim NoSeqGrp As Integer

                    ' The stored value is the number of the selected option; for field 2 holding
                    ' 3, RadioButton2_3 is checked.
                    NoSeqGrp = FBReader.GetValue(i)
                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & NoSeqGrp.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If
                If sTypeControleChampsEditable(i) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            Try
                                ' The column holds an image file path; any exception while reading
                                ' or loading it, such as a missing file, leaves the picture empty.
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
                            For j = 0 To ComboBox.Items.Count - 1
                                ' Compares the stored key with each item's Value; there is no Exit
                                ' For, so the last matching item is the one selected.
                                If FBReader.GetValue(i) = DirectCast(ComboBox.Items(j), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = j
                                End If
                            Next
                        End If
                    Next
                End If
            Next
        ElseIf gActionDocumentsEnCours = 2 Then
            ' Add mode: every control list is scanned for each field index, so defaults are
            ' applied whichever kind of control carries that index.
            For i = 0 To NB_ChampsEditable - 1
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next
                For Each DateTimePick In DateTimePicks
                    ' Pickers whose name contains "_Time" are not reformatted; "DateTimePicker" is
                    ' 14 characters, so Mid(..., 15, 2) is the field index, e.g. "DateTimePicker3"
                    ' gives Val("3") = 3.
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
                        ' A default of "NULL" shows the picker's check box unchecked so the field
                        ' saves as NULL; any other default is converted to the picker's date.
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = sValAjoutParDefautChampsEditable(i)
                        End If
                    End If
                Next
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        ' The default text is compared numerically with 0: 0 unchecks the box, any
                        ' other number checks it.
                        If sValAjoutParDefautChampsEditable(i) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If

                    End If
                Next
                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then
                        PicBox.Image = Nothing
                    End If
                Next

                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        ' "GroupBox" is 8 characters, so characters 9-10 hold the group number,
                        ' e.g. GroupBox1 gives j = 1, the same as i here.
                        j = Val(Mid(GroupBox.Name, 9, 2))
                        For Each RadButt In BoutonsRadio
                            ' The default value is the option number suffix, so a default of "2"
                            ' for group 1 checks RadioButton1_2.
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
    ''' Sets caption i from sTitreChampsEditable on LblAff_Feuille i and ChkBox i at form level and
    ''' inside TabPages, and on labels inside top-level GroupBoxes, then captions the radio buttons.
    ''' </summary>
    Sub FillLblAff_Feuille()
        Dim i As Integer
        For Each Ctl As Control In Me.Controls
            If Ctl.Name Like "TabControl*" Then
                For Each Ctl1 As Control In Ctl.Controls
                    If Ctl1.Name Like "TabPage*" Then
                        For Each Ctl2 As Control In Ctl1.Controls
                            If Ctl2.Name Like "LblAff_Feuille*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    ' The pattern has no wildcard once i is appended, so Like acts
                                    ' as an exact name match: "LblAff_Feuille1" matches only that
                                    ' label.
                                    If Ctl2.Name Like "LblAff_Feuille" + i.ToString Then Ctl2.Text = sTitreChampsEditable(i)
                                Next
                            End If
                            If Ctl2.Name Like "ChkBox*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If Ctl2.Name Like "ChkBox" + i.ToString Then Ctl2.Text = sTitreChampsEditable(i)
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            ' Inside group boxes only labels are captioned, not check boxes.
            If Ctl.Name Like "GroupBox*" Then
                For Each Ctl3 As Control In Ctl.Controls
                    If Ctl3.Name Like "LblAff_Feuille*" Then
                        For i = 0 To NB_ChampsEditable - 1
                            If Ctl3.Name Like "LblAff_Feuille" + i.ToString Then Ctl3.Text = sTitreChampsEditable(i)
                        Next
                    End If
                Next
            End If
            If Ctl.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If Ctl.Name Like "LblAff_Feuille" + i.ToString Then Ctl.Text = sTitreChampsEditable(i)
                Next
            End If
            If Ctl.Name Like "ChkBox*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If Ctl.Name Like "ChkBox" + i.ToString Then Ctl.Text = sTitreChampsEditable(i)
                Next
            End If
        Next

        ' Radio captions come last, after the field labels.
        FillLblRadButt()
    End Sub

    ''' <summary>
    ''' For each top-level GroupBox, takes its number from characters 9-10 of the name, sets its
    ''' caption from the sListeGroupeOptions row naming that box, then captions buttons
    ''' RadioButton{j}_{n} from sListeRadioButtons; both loops run zero times while the counts are
    ''' 0.
    ''' </summary>
    Sub FillLblRadButt()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        For Each Ctl As Control In Me.Controls
            If Ctl.Name Like "GroupBox*" Then
                j = Val(Mid(Ctl.Name, 9, 2)) 'on extrait le numéro d'ordre du groupe
                For i = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(i, 2) = Ctl.Name Then
                        Ctl.Text = sListeGroupeOptions(i, 0)
                        k = i
                        Exit For
                    End If

                Next
                For Each Ctl1 As Control In Ctl.Controls
                    If Ctl1.Name Like "RadioButton" + j.ToString + "_*" Then
                        For i = 0 To NB_TotalRadioButtonsFeuille - 1
                            ' A row must match both the group number and the button suffix: row
                            ' (2, "1", "A") gives RadioButton2_1 the caption "A".
                            If Ctl1.Name = "RadioButton" & j.ToString & "_" & sListeRadioButtons(i, 1) And sListeRadioButtons(i, 0) = j Then
                                Ctl1.Text = sListeRadioButtons(i, 2)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes without building or running any query, so nothing is written.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    'Prise en compte de la modification dans la base de données
    Public Function RetQueryINSERTINTO()
        ' Reads the controls, builds "INSERT INTO table (dpNoProjet, columns) VALUES(project,
        ' values)", runs it, then stores the table's highest key in NouvNoSeq; returns the SQL
        ' text, typed Object since no return type is declared.
        Dim ValeursPrisesParChamps As String    'les différentes valeurs prises par les champs et qui seront insérés dans la Query
        Dim ValeursPrisesParAutresChamps As String
        Dim sQuery As Object
        Dim AutresChamps As String = ""
        Dim i As Integer

        'On remplit sValEnCoursChampsEditable avec les valeurs des contrôles visuels
        RemplirTabl_sValEnCoursChampsEditable() 'obligatoire à faire

        ' Values are joined in sChampsEditable order, e.g. with four text fields "'A1', 'Plan',
        ' 'c:\x', ''".
        ValeursPrisesParChamps = ""
        For i = 0 To NB_ChampsEditable - 1 'On construit la liste des valeurs prises par les champs normaux
            ' Fields typed "image" are skipped; if the skipped field is the last one, a trailing
            ' ", " is left for the trim below.
            If sTypeChampsEditable(i) = "image" Then
            Else
                If i < NB_ChampsEditable - 1 Then
                    ValeursPrisesParChamps = ValeursPrisesParChamps + sValEnCoursChampsEditable(i) + ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    ValeursPrisesParChamps = ValeursPrisesParChamps + sValEnCoursChampsEditable(i)
                End If
            End If
        Next
        ' Mid(s, Len - 1, 1) is the second-to-last character, a comma when the text ends in ", ";
        ' for "'a', " (length 5) it keeps "'a'" and adds a space.
        If Mid(ValeursPrisesParChamps, Len(ValeursPrisesParChamps) - 1, 1) = "," Then
            ValeursPrisesParChamps = Mid(ValeursPrisesParChamps, 1, Len(ValeursPrisesParChamps) - 2) + " "
        End If

        ValeursPrisesParAutresChamps = ""
        ' Same test again; after the first trim the text ends in a space, so it matches only if
        ' the character before that space is also a comma.
        If Mid(ValeursPrisesParChamps, Len(ValeursPrisesParChamps) - 1, 1) = "," Then
            ValeursPrisesParChamps = Mid(ValeursPrisesParChamps, 1, Len(ValeursPrisesParChamps) - 2) + " "
        End If

        ' The special-field columns are appended with a leading comma only when RetListeChamps
        ' returns a non-empty list.
        If RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            AutresChamps = ", " + RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else
            AutresChamps = ""
        End If

        ' dpNoProjet, the current project key from Frm_Projets, is always the first column, so the
        ' value list starts with it; values are spliced in as text, with quoting already applied
        ' by RemplirTabl_sValEnCoursChampsEditable.
        sQuery = "INSERT INTO " + sTableSeule + " (dpNoProjet, " + RetListeChamps(4, sChampsEditable, sTypeChampsEditable, "", True) + AutresChamps + ") VALUES(" & Frm_Projets.NoSeqEnCours & ", " + ValeursPrisesParChamps + ValeursPrisesParAutresChamps + ")"
        ExecuteQuery(sQuery)

        ' The highest key in the table is read right after the insert and taken as the key of the
        ' new row.
        LectureFBReader(FBReader, "SELECT MAX(" + sChampsRef + ") FROM " + sTableSeule, Nothing)

        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)

        Return sQuery
    End Function

    ''' <summary>
    ''' For each field, turns the content of its control into SQL literal text in
    ''' sValEnCoursChampsEditable(i); both query builders call this first and depend on it.
    ''' </summary>
    Sub RemplirTabl_sValEnCoursChampsEditable()
        Dim i As Integer
        Dim j As Integer
        'On remplit sValEnCoursChampsEditable avec les valeurs des contrôles
        For i = 0 To NB_ChampsEditable - 1
            'Case texte
            If sTypeControleChampsEditable(i) = "case_texte" Then
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        If (sTypeChampsEditable(i) = "texte") Then
                            ' Text fields are passed through CheckApos and wrapped in single
                            ' quotes, e.g. abc becomes 'abc'.
                            sValEnCoursChampsEditable(i) = "'" + CheckApos(Txt.Text) + "'"
                        ElseIf sTypeChampsEditable(i) Like "argent*" Then
                            ' Money-like and number-like fields both go through
                            ' FormatValMoneyDBase and are left unquoted.
                            sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(i) Like "nombre*" Then
                            sValEnCoursChampsEditable(i) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(i) Like "chemin_image" Then
                            sValEnCoursChampsEditable(i) = "'" + CheckApos(Txt.Text) + "'"
                        End If
                    End If
                Next
            End If

            'DateTimePicker
            If sTypeControleChampsEditable(i) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        Select Case sTypeChampsEditable(i)
                            Case "heure"
                                ' "heure" gives a quoted 24-hour time without seconds, e.g.
                                ' '14:05'; "heure:ss" uses the culture's long time pattern ("T").
                                sValEnCoursChampsEditable(i) = "'" + Format(DateTimePick.Value, "HH:mm") + "'"
                            Case "date"
                                sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(i) = "'" + Format(DateTimePick.Value, "T") + "'"
                        End Select

                        ' An unchecked picker overrides any formatted value with NULL.
                        If DateTimePick.Checked = False Then sValEnCoursChampsEditable(i) = "NULL"

                    End If
                Next
            End If

            'Case à cocher
            If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        ' Check boxes are saved as "1" or "0", the values LoadDataFeuille tests
                        ' when reloading.
                        If Chk.Checked = True Then
                            sValEnCoursChampsEditable(i) = "1"
                        Else
                            sValEnCoursChampsEditable(i) = "0"
                        End If
                    End If
                Next
            End If

            'boutons radios
            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                j = i
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        For Each RadButt In BoutonsRadio
                            ' "RadioButton" is 11 characters, so the option number starts at
                            ' character 14: RadioButton2_3 gives "3"; for a two-digit group such
                            ' as RadioButton12_3 the slice is "_3", and removing "_" gives "3".
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & i.ToString + "_*" Then
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString
                                Else
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If

                            End If
                        Next
                    End If
                Next
            End If

            'Boites Image
            If sTypeControleChampsEditable(i) = "boite_image" Then
                ' The column name itself is stored, but fields typed "image" are left out when the
                ' INSERT and UPDATE lists are built.
                If sTypeChampsEditable(i) = "image" Then
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If
            End If

            'Combobox
            If sTypeControleChampsEditable(i) = "combobox" Then
                For Each ComboBox In ComboBoxes
                    If ComboBox.Name = "ComboBox" & i.ToString Then
                        ' Saves the selected item's Value, the key read from column 1 of the
                        ' lookup query, or 0 for the N/D item.
                        sValEnCoursChampsEditable(i) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next
            End If
        Next
    End Sub

    'Prise en compte de la modification dans la base de données
    Public Function RetQueryUPDATE()
        ' Reads the controls and builds "UPDATE table SET col = value, ... WHERE key =
        ' gNoSeqDocumentsEnCours"; LoadDataFeuille loaded the row for
        ' Frm_Projets.NoSeqEnCoursDocument, so both must designate the same document. Returns the
        ' SQL text.
        Dim ValeursPrisesParChamps As String    'les différentes valeurs prises par les champs et qui seront insérés dans la Query
        Dim ValeursPrisesParAutresChamps As String
        Dim sQuery As Object
        Dim i As Integer

        'On remplit sValEnCoursChampsEditable avec les valeurs des contrôles visuels
        RemplirTabl_sValEnCoursChampsEditable() 'obligatoire à faire

        ' Pairs follow sChampsEditable order, e.g. "dpID = 'A1', dpTitre = 'Plan', dpChemin =
        ' 'c:\x', dpNote = ''".
        ValeursPrisesParChamps = ""
        For i = 0 To NB_ChampsEditable - 1 'On construit la liste des valeurs prises par les champs normaux
            If sTypeChampsEditable(i) = "image" Then
            Else
                If i < NB_ChampsEditable - 1 Then
                    ValeursPrisesParChamps = ValeursPrisesParChamps + sChampsEditable(i) + " = " + sValEnCoursChampsEditable(i) + ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    ValeursPrisesParChamps = ValeursPrisesParChamps + sChampsEditable(i) + " = " + sValEnCoursChampsEditable(i)
                End If
            End If
        Next

        ' Same trailing-comma trim as in RetQueryINSERTINTO, needed when the last field is of type
        ' "image".
        If Mid(ValeursPrisesParChamps, Len(ValeursPrisesParChamps) - 1, 1) = "," Then
            ValeursPrisesParChamps = Mid(ValeursPrisesParChamps, 1, Len(ValeursPrisesParChamps) - 2) + " "
        End If

        ValeursPrisesParAutresChamps = ""

        If Mid(ValeursPrisesParChamps, Len(ValeursPrisesParChamps) - 1, 1) = "," Then
            ValeursPrisesParChamps = Mid(ValeursPrisesParChamps, 1, Len(ValeursPrisesParChamps) - 2) + " "
        End If

        ' Example result: "UPDATE DOCUMENTSPROJETS SET dpID = 'A1', ... WHERE dpNoSeq = 7".
        sQuery = "UPDATE " + sTableSeule + " SET " + ValeursPrisesParChamps + " WHERE " + sChampsRef + " = " + gNoSeqDocumentsEnCours.ToString
        ExecuteQuery(sQuery)

        Return sQuery
    End Function

    ''' <summary>
    ''' Same path as pressing Enter in a text box.
    ''' </summary>
    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' Mode 2 inserts and mode 1 updates; both refresh the current project's document grid and
    ''' close, the third Boolean argument being True after an insert and False after an update. Any
    ''' other mode does nothing and the form stays open.
    ''' </summary>
    Sub Enregistrer()
        If gActionDocumentsEnCours = 2 Then
            RetQueryINSERTINTO()
            Frm_Projets.RefreshDatagridDocuments(Frm_Projets.NoSeqEnCours, True, False, True, False)
            Me.Close()
        ElseIf gActionDocumentsEnCours = 1 Then
            RetQueryUPDATE()
            Frm_Projets.RefreshDatagridDocuments(Frm_Projets.NoSeqEnCours, True, False, False, False)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in this box saves and closes the form, like the Save button.
    ''' </summary>
    Private Sub Txt_Feuille0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the title box also saves and closes.
    ''' </summary>
    Private Sub Txt_Feuille1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the path box also saves and closes.
    ''' </summary>
    Private Sub Txt_Feuille2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the note box also saves and closes.
    ''' </summary>
    Private Sub Txt_Feuille3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick a file and writes its full path into the dpChemin box; cancelling leaves
    ''' the box unchanged.
    ''' </summary>
    Private Sub btnSelImage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelImage2.Click
        Dim chemin As String = ""


        ' Cleared so the dialog does not start with the previously chosen file name.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        chemin = OpenFileDialog1.FileName
        Txt_Feuille2.Text = chemin
    End Sub

    ''' <summary>
    ''' After the box passes validation on leaving, FormatString reformats its text according to
    ''' field 0's type.
    ''' </summary>
    Private Sub Txt_Feuille0_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))
    End Sub

    ''' <summary>
    ''' Same reformatting for field 1.
    ''' </summary>
    Private Sub Txt_Feuille1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Txt_Feuille1, sTypeChampsEditable(1))
    End Sub

    ''' <summary>
    ''' Same reformatting for field 2, including a path set by the browse button once the box is
    ''' left.
    ''' </summary>
    Private Sub Txt_Feuille2_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
        FormatString(Txt_Feuille2, sTypeChampsEditable(2))

    End Sub

    ''' <summary>
    ''' Same reformatting for field 3.
    ''' </summary>
    Private Sub Txt_Feuille3_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated

        FormatString(Txt_Feuille3, sTypeChampsEditable(3))
    End Sub

    Private Sub Txt_Feuille0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.TextChanged

    End Sub
End Class
