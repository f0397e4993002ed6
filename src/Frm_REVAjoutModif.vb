Imports System.Data.OleDb

''' <summary>
''' Add/edit form for one row of the Revenus table. Every field is described by position 0 to 4 in
''' the parallel arrays below, and the form finds the matching control by a name ending in the same
''' number, such as Txt_Feuille2 or DateTimePicker0. gActionREVEnCours chooses between filling the
''' fields with defaults for a new row (Ajout) and loading an existing row for editing
''' (Modification).
''' </summary>
Public Class Frm_REVAjoutModif

    ''' <summary>
    ''' Set after an INSERT to the largest revNoSeq in the table, which is read back straight after
    ''' the new row is written.
    ''' </summary>
    Private NouvNoSeq As Integer = 0

    ''' <summary>
    ''' The loops written as 0 To 4, and the separator tests index &lt; 4 and index = 4 in the query
    ''' builders, assume this count of 5 fields.
    ''' </summary>
    Public Const NB_ChampsEditable As Integer = 5
    ''' <summary>
    ''' Column names. Position n is also the reader ordinal in LoadDataFeuille and the suffix of the
    ''' control that edits the column.
    ''' </summary>
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    ''' <summary>
    ''' Value kinds such as "date", "texte" or "argent". They decide the picker format and how the
    ''' value is turned into a SQL literal.
    ''' </summary>
    Public sTypeChampsEditable() As String
    ''' <summary>
    ''' Control kinds: "case_texte", "datetime_picker", "combobox", "case_a_cocher",
    ''' "boutons_radio*" or "boite_image".
    ''' </summary>
    Public sTypeControleChampsEditable() As String
    ''' <summary>
    ''' SQL literals for the current control values, rebuilt by
    ''' RemplirTabl_sValEnCoursChampsEditable before each INSERT or UPDATE.
    ''' </summary>
    Public sValEnCoursChampsEditable() As String
    ''' <summary>
    ''' Initial values in add mode. "NULL" on a picker means it starts unchecked.
    ''' </summary>
    Public sValAjoutParDefautChampsEditable() As String

    ''' <summary>
    ''' With a count of 0, the special-field arrays are redimensioned to zero length and add no
    ''' columns to the INSERT.
    ''' </summary>
    Public Const NB_ChampsSpeciaux As Integer = 0
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    ''' <summary>
    ''' While this is 0, the combo box setup in Load is skipped. That block writes rows 0 to 2, so
    ''' it needs a value of at least 3.
    ''' </summary>
    Public NB_ComboBox As Integer = 0
    ''' <summary>
    ''' Column 0 holds a table name, and column 1 holds, as text, the field index whose combo box
    ''' the row feeds.
    ''' </summary>
    Public sTableComboBox(,) As String
    ''' <summary>
    ''' Column 0 is a "description, key" select list, and column 1 is the field index, as in
    ''' sTableComboBox.
    ''' </summary>
    Public sChampsComboBox(,) As String

    ''' <summary>
    ''' With no option groups, the caption loop over groups in FillLblRadButt runs zero times.
    ''' </summary>
    Public Const NB_GroupeOptions As Integer = 0
    ''' <summary>
    ''' Number of rows FillLblRadButt scans in sListeRadioButtons. It starts at 0.
    ''' </summary>
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' Per row: column 0 is the group number, column 1 the option number from the
    ''' RadioButton{group}_{option} name, and column 2 the caption.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    ''' <summary>
    ''' Per row: column 0 is the group caption, and column 2 is the GroupBox control name it applies
    ''' to.
    ''' </summary>
    Public sListeGroupeOptions(,) As String

    Public sTable As String = "Revenus"
    Public sTableSeule As String = "Revenus"
    ''' <summary>
    ''' Key column. UPDATE uses it in its WHERE clause, and the INSERT reads it back with MAX.
    ''' </summary>
    Public sChampsRef As String = "revNoSeq"

    ''' <summary>
    ''' Reader shared by the methods below. LectureFBReader opens it for a query, and the methods
    ''' close it after reading where shown.
    ''' </summary>
    Dim FBReader As OleDbDataReader

    Dim FbComm As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' These lists are filled by FillListeControles and searched by control name to find the
    ''' control for field n.
    ''' </summary>
    Dim CasesTexte As New List(Of TextBox)     ' A list of text box controls
    Dim CasesACocher As New List(Of CheckBox) 'A list of check box controls
    Dim BoitesImage As New List(Of PictureBox) 'A list of picture box controls
    Dim DateTimePicks As New List(Of DateTimePicker) 'A list of DateTimePicker controls
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim ComboBoxes As New List(Of ComboBox)
    ''' <summary>
    ''' Fields used as For Each iteration variables across the methods, so each loop assigns its
    ''' current item here rather than to a local.
    ''' </summary>
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

    ''' <summary>
    ''' Runs on every activation, so focus is put back on the field chosen for editing each time the
    ''' form comes to the front.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SetFocusControle()
    End Sub
    ''' <summary>
    ''' Highlights the field that has the input focus. sender is late-bound, so any control with a
    ''' BackColor works. Field 0 is a date picker, which is why DateTimePicker0 is listed instead of
    ''' a text box.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Enter, Txt_Feuille3.Enter, Txt_Feuille2.Enter, Txt_Feuille1.Enter, DateTimePicker0.Enter
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub
    ''' <summary>
    ''' Restores the white background when focus leaves, undoing the highlight set on Enter.
    ''' </summary>
    Private Sub Txt_Feuille1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Leave, DateTimePicker0.Leave, Txt_Feuille3.Leave, Txt_Feuille2.Leave, Txt_Feuille4.Leave
        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' Order matters here. The arrays are sized first, then the control lists are built so the
    ''' combo block can search ComboBoxes, then the field tables are filled, and only then are
    ''' labels and data loaded, since those steps read the titles and types.
    ''' </summary>
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim index As Integer
        Dim index2 As Integer
        Dim sChampsComboBoxAAfficherSelonCeTableau As String = ""

        ' Each array gets NB_ChampsEditable slots, indices 0 to 4.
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

        Me.Text = MLString.ml_string(877, "Ajout/modification de revenus")

        ' Fields 1 to 4 are description, reference, amount and note, so these caps of 100, 50, 18
        ' and 500 characters apply to those text boxes.
        Txt_Feuille1.MaxLength = 100
        Txt_Feuille2.MaxLength = 50
        Txt_Feuille3.MaxLength = 18

        Txt_Feuille4.MaxLength = 500

        sChampsEditable(0) = "revDate"
        sChampsEditable(1) = "revDescription"
        sChampsEditable(2) = "revReference"
        sChampsEditable(3) = "revMontant"
        sChampsEditable(4) = "revNote"


        sTitreChampsEditable(0) = MLString.ml_string(174, "Date :")
        sTitreChampsEditable(1) = MLString.ml_string(181, "Description :")
        sTitreChampsEditable(2) = MLString.ml_string(875, "Reference :")
        sTitreChampsEditable(3) = MLString.ml_string(876, "Montant :")
        sTitreChampsEditable(4) = MLString.ml_string(157, "Note :")

        ' The date field starts at today. The string is converted back to a date when it is
        ' assigned to the picker in LoadDataFeuille.
        sValAjoutParDefautChampsEditable(0) = Date.Today.ToString
        sValAjoutParDefautChampsEditable(1) = ""
        sValAjoutParDefautChampsEditable(2) = ""
        sValAjoutParDefautChampsEditable(3) = ""
        sValAjoutParDefautChampsEditable(4) = ""

        ' Field 3 is "argent", so RemplirTabl passes its text through FormatValMoneyDBase instead
        ' of quoting it.
        sTypeChampsEditable(0) = "date"
        sTypeChampsEditable(1) = "texte"
        sTypeChampsEditable(2) = "texte"
        sTypeChampsEditable(3) = "argent"
        sTypeChampsEditable(4) = "texte"

        ' Only field 0 uses a picker, and the other four are text boxes named Txt_Feuille1 to
        ' Txt_Feuille4.
        sTypeControleChampsEditable(0) = "datetime_picker"
        sTypeControleChampsEditable(1) = "case_texte"
        sTypeControleChampsEditable(2) = "case_texte"
        sTypeControleChampsEditable(3) = "case_texte"
        sTypeControleChampsEditable(4) = "case_texte"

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

            ' For each field whose control is a combo box, finds ComboBox{n}, builds "SELECT
            ' description, key FROM table" from the row whose column 1 equals n, and fills the
            ' list from the result.
            For index = 0 To 4
                If sTypeControleChampsEditable(index) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & index.ToString Then
                            ComboBox.Items.Clear()

                            For index2 = 0 To NB_ComboBox - 1
                                ' The stored index is text and is compared with the Integer index
                                ' through implicit conversion, so "29" matches field 29.
                                If sChampsComboBox(index2, 1) = index Then
                                    sChampsComboBoxAAfficherSelonCeTableau = "SELECT " & sChampsComboBox(index2, 0) & " FROM " & sTableComboBox(index2, 0)
                                End If
                            Next

                            LectureFBReader(FBReader, sChampsComboBoxAAfficherSelonCeTableau, Nothing)
                            Do While FBReader.Read()
                                ' Ordinal 1 is the key and ordinal 0 the description, following
                                ' the order of the select list.
                                ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                            Loop

                            ' "N/D" with value 0 is added after the database rows. Selecting index
                            ' 0 therefore picks the first database row when there is one, and
                            ' "N/D" only when the query returned nothing.
                            ComboBox.Items.Add(New ValueDescriptionPair(0, MLString.ml_string(631, "N/D")))
                            If ComboBox.Items.Count > 0 Then ComboBox.SelectedIndex = 0
                        End If
                    Next
                End If
            Next
        End If


        ' Rebuilding the lists is harmless because FillListeControles clears each list before
        ' scanning.
        FillListeControles()
        FillLblAff_Feuille()

        LoadDataFeuille()
    End Sub

    ''' <summary>
    ''' In edit mode, gives focus to the control of the column named in gChampsAModifier and selects
    ''' all its text, so typing replaces the old value. In add mode the description box gets focus,
    ''' because the date already defaults to today.
    ''' </summary>
    Public Sub SetFocusControle()
        If gActionREVEnCours = e_Action.Modification Then
            For index = 0 To 4
                Dim bFocus As Boolean
                If sChampsEditable(index) = gChampsAModifier Then
                    bFocus = True
                Else
                    bFocus = False
                End If

                ' The search stops at the control whose name matches, whether or not it is the one
                ' to focus.
                If sTypeControleChampsEditable(index) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & index.ToString Then
                            If bFocus Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & index.ToString Then
                            If bFocus Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & index.ToString Then
                            If bFocus Then
                                ComboBox.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next

        ElseIf gActionREVEnCours = e_Action.Ajout Then
            ' Field 1 is the description.
            Txt_Feuille1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Collects the editable controls by type and name pattern from three places: the form itself,
    ''' each TabPage* inside a TabControl*, and radio buttons directly inside the collected group
    ''' boxes. Controls nested any deeper are not found.
    ''' </summary>
    Public Sub FillListeControles()

        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        For Each Ctl In Me.Controls()
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                CasesTexte.Add(CType(Ctl, TextBox))
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(CType(Ctl, CheckBox))
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(CType(Ctl, PictureBox))
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                DateTimePicks.Add(CType(Ctl, DateTimePicker))
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(CType(Ctl, GroupBox))
            ElseIf TypeOf Ctl Is ComboBox And Ctl.Name Like "ComboBox*" Then
                ComboBoxes.Add(CType(Ctl, ComboBox))

            End If
        Next

        Dim TabControl, TabPage, Controle_Dans_TabPage As Control

        For Each TabControl In Me.Controls()
            If TabControl.Name Like "TabControl*" Then
                For Each TabPage In TabControl.Controls()
                    If TabPage.Name Like "TabPage*" Then
                        For Each Controle_Dans_TabPage In TabPage.Controls()
                            If TypeOf Controle_Dans_TabPage Is TextBox And Controle_Dans_TabPage.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(CType(Controle_Dans_TabPage, TextBox))
                            ElseIf TypeOf Controle_Dans_TabPage Is CheckBox And Controle_Dans_TabPage.Name Like "ChkBox*" Then
                                CasesACocher.Add(CType(Controle_Dans_TabPage, CheckBox))
                            ElseIf TypeOf Controle_Dans_TabPage Is PictureBox And Controle_Dans_TabPage.Name Like "PictureBox*" Then
                                BoitesImage.Add(CType(Controle_Dans_TabPage, PictureBox))
                            ElseIf TypeOf Controle_Dans_TabPage Is DateTimePicker And Controle_Dans_TabPage.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(CType(Controle_Dans_TabPage, DateTimePicker))
                            ElseIf TypeOf Controle_Dans_TabPage Is GroupBox And Controle_Dans_TabPage.Name Like "GroupBox*" Then
                                GroupBoxes.Add(CType(Controle_Dans_TabPage, GroupBox))
                            ElseIf TypeOf Controle_Dans_TabPage Is ComboBox And Controle_Dans_TabPage.Name Like "ComboBox*" Then
                                ComboBoxes.Add(CType(Controle_Dans_TabPage, ComboBox))

                            End If
                        Next
                    End If
                Next
            End If
        Next


        ' Radio buttons are gathered only from group boxes already in GroupBoxes, so a radio
        ' button placed straight on the form or a tab page is not collected.
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls()
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(CType(Ctl, RadioButton))
                End If
            Next
        Next


    End Sub
    ''' <summary>
    ''' Puts values into the controls. In edit mode it reads one row whose columns follow
    ''' sChampsEditable, so reader ordinal n is field n. In add mode it applies
    ''' sValAjoutParDefautChampsEditable.
    ''' </summary>
    Public Sub LoadDataFeuille()

        If gActionREVEnCours = e_Action.Modification Then
            Dim bFocus As Boolean
            Dim index As Integer
            Dim Num As Integer

            ' The row is chosen by Frm_Projets.NoSeqEnCoursREV. The 5 is the number of columns
            ' requested from sChampsEditable.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Projets.NoSeqEnCoursREV, 5, sChampsEditable, sTable, sChampsRef), Nothing)

            ' A single Read, so a matching row is assumed and only the first one is used.
            FBReader.Read()

            For index = 0 To 4

                If sChampsEditable(index) = gChampsAModifier Then
                    bFocus = True
                Else
                    bFocus = False
                End If

                If sTypeControleChampsEditable(index) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & index.ToString Then
                            ' FormatChampsDBase turns the column into display text according to
                            ' the field type.
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(index), FBReader, index)

                            If bFocus Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & index.ToString Then

                            ' FormatChampsDBase returns "NULL" for an empty date. The picker then
                            ' shows the current time but is left unchecked, and RemplirTabl turns
                            ' an unchecked picker back into NULL on save.
                            If FormatChampsDBase(sTypeChampsEditable(index), FBReader, index) = "NULL" Then
                                DateTimePick.Value = Date.Now.ToString
                                DateTimePick.Checked = False
                            Else
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(index), FBReader, index)
                            End If

                            Select Case sTypeChampsEditable(index)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' Uses the locale time pattern without seconds, for example
                                    ' "HH:mm:ss" becomes "HH:mm".
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select

                            If bFocus Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & index.ToString Then
                            ' A stored value of "1" means checked. Anything else leaves the box
                            ' clear.
                            If FBReader.GetValue(index) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) Like "boutons_radio*" Then
                    ' The stored number picks the option. For example, field 2 holding 3 checks
                    ' RadioButton2_3 inside GroupBox2.
                    Num = CInt(FBReader.GetValue(index))

                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & index.ToString Then
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & index.ToString & "_" & Num.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & index.ToString Then
                            ' Column n holds an image file path. Any load error, such as a missing
                            ' file, leaves the box empty instead of failing the form.
                            Try
                                PicBox.Image = Image.FromFile(FBReader.GetString(index))
                            Catch ex As Exception
                                PicBox.Image = Nothing
                            End Try

                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(index) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & index.ToString Then
                            ' There is no Exit For, so if several items carry the stored value,
                            ' the last one stays selected.
                            For indexNom = 0 To ComboBox.Items.Count - 1
                                If FBReader.GetValue(index) = CType(ComboBox.Items(indexNom), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = indexNom
                                End If
                            Next
                        End If
                    Next
                End If

            Next index
            ' Closed only after all five columns are read, because every branch above reads from
            ' the same current row.
            FBReader.Close()


        ElseIf gActionREVEnCours = e_Action.Ajout Then
            Dim Num As Integer

            For index = 0 To 4

                ' Text boxes get their default text. For this form, fields 1 to 4 start empty.
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & index.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(index)
                    End If
                Next

                For Each DateTimePick In DateTimePicks
                    ' Characters 15 and 16 follow the 14-character "DateTimePicker" prefix and
                    ' hold the field number, so "DateTimePicker0" gives 0. Pickers whose name
                    ' contains "_Time" keep their designer format.
                    If DateTimePick.Name = "DateTimePicker" & index.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then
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
                    If DateTimePick.Name = "DateTimePicker" & index.ToString Then
                        ' "NULL" shows the picker's check box unchecked, so the field is saved as
                        ' NULL unless the user ticks it.
                        If sValAjoutParDefautChampsEditable(index) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = sValAjoutParDefautChampsEditable(index)
                        End If
                    End If
                Next

                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & index.ToString Then
                        If sValAjoutParDefautChampsEditable(index) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If
                    End If
                Next

                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & index.ToString Then
                        PicBox.Image = Nothing
                    End If
                Next


                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & index.ToString Then
                        ' Characters 9 and 10 follow the 8-character "GroupBox" prefix, so
                        ' "GroupBox3" gives 3. The default value then names the option to check,
                        ' for example RadioButton3_1 for a default of "1".
                        Num = Val(Mid(GroupBox.Name, 9, 2))
                        For Each RadButt In BoutonsRadio
                            If RadButt.Name = "RadioButton" & Num.ToString & "_" & sValAjoutParDefautChampsEditable(index) Then
                                RadButt.Checked = True
                            End If
                        Next
                    End If
                Next


            Next index
        End If

    End Sub
    ''' <summary>
    ''' Sets label and check box captions from sTitreChampsEditable. A control ending in i gets
    ''' title i. With no wildcard, Like requires an exact name, so LblAff_Feuille1 does not also
    ''' match LblAff_Feuille10.
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        Dim TabControl, TabPage, Controle_Dans_TabPage, Controle_Via_la_GroupBox As Control

        For Each TabControl In Me.Controls()
            If TabControl.Name Like "TabControl*" Then
                For Each TabPage In TabControl.Controls()
                    If TabPage.Name Like "TabPage*" Then
                        For Each Controle_Dans_TabPage In TabPage.Controls()
                            If Controle_Dans_TabPage.Name Like "LblAff_Feuille*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If Controle_Dans_TabPage.Name Like "LblAff_Feuille" & i.ToString Then
                                        Controle_Dans_TabPage.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If

                            If Controle_Dans_TabPage.Name Like "ChkBox*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If Controle_Dans_TabPage.Name Like "ChkBox" & i.ToString Then
                                        Controle_Dans_TabPage.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If

                        Next
                    End If
                Next
            End If
        Next

        ' Second pass over the form's own controls, this time looking inside top-level group
        ' boxes, where only labels are captioned.
        For Each TabControl In Me.Controls()
            If TabControl.Name Like "GroupBox*" Then
                For Each Controle_Via_la_GroupBox In TabControl.Controls()
                    If Controle_Via_la_GroupBox.Name Like "LblAff_Feuille*" Then
                        For i = 0 To NB_ChampsEditable - 1
                            If Controle_Via_la_GroupBox.Name Like "LblAff_Feuille" & i.ToString Then
                                Controle_Via_la_GroupBox.Text = sTitreChampsEditable(i)
                            End If
                        Next
                    End If
                Next
            End If
        Next

        ' Champs ne faisant pas partie d'onglets

        For Each Controle_Dans_TabPage In Me.Controls()
            If Controle_Dans_TabPage.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If Controle_Dans_TabPage.Name Like "LblAff_Feuille" & i.ToString Then
                        Controle_Dans_TabPage.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If
            If Controle_Dans_TabPage.Name Like "ChkBox*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If Controle_Dans_TabPage.Name Like "ChkBox" & i.ToString Then
                        Controle_Dans_TabPage.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If
        Next

        ' Option group and radio button captions are set last, after the field labels.
        FillLblRadButt()


    End Sub


    ''' <summary>
    ''' Captions for option groups and their buttons come from sListeGroupeOptions and
    ''' sListeRadioButtons. Only group boxes placed directly on the form are scanned.
    ''' </summary>
    Public Sub FillLblRadButt()

        Dim Controle_Dans_TabPage, Controle_Via_la_GroupBox As Control
        Dim index As Integer
        Dim index2 As Integer
        Dim NumGroupeOptions As Integer
        Dim Num As Integer

        For Each Controle_Via_la_GroupBox In Me.Controls()
            If Controle_Via_la_GroupBox.Name Like "GroupBox*" Then
                ' The group number comes from the text after "GroupBox", for example "GroupBox12"
                ' gives 12. It is used to match buttons named RadioButton12_*.
                Num = Val(Mid(Controle_Via_la_GroupBox.Name, 9, 2))
                For index = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(index, 2) = Controle_Via_la_GroupBox.Name Then
                        Controle_Via_la_GroupBox.Text = sListeGroupeOptions(index, 0)
                        NumGroupeOptions = index
                        Exit For
                    End If
                Next

                For Each Controle_Dans_TabPage In Controle_Via_la_GroupBox.Controls()
                    If Controle_Dans_TabPage.Name Like "RadioButton" & Num.ToString & "_" & "*" Then
                        For index2 = 0 To NB_TotalRadioButtonsFeuille - 1

                            ' A button gets a caption only when both its group number and its
                            ' option suffix match the same row of sListeRadioButtons.
                            If Controle_Dans_TabPage.Name = "RadioButton" & Num.ToString & "_" & sListeRadioButtons(index2, 1) And
                            sListeRadioButtons(index2, 0) = Num Then
                                Controle_Dans_TabPage.Text = sListeRadioButtons(index2, 2)
                            End If

                        Next
                    End If
                Next


            End If
        Next

    End Sub

    ''' <summary>
    ''' Closes without saving, so nothing is written to the database.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds and runs the INSERT for a new row, then reads back its key. The column list and the
    ''' value list both follow sChampsEditable order, so value n lines up with column n.
    ''' </summary>
    Public Function RetQueryINSERTINTO()
        Dim index As Integer
        Dim sNoteTexte As String
        Dim sChampsSupplementaires As String = ""
        Dim sQuery_Id As String

        ' Refreshes the SQL literals from the controls before they are joined.
        RemplirTabl_sValEnCoursChampsEditable()

        sNoteTexte = ""
        index = 0
        ' Joins the literals with ", " after fields 0 to 3 and nothing after field 4. Fields of
        ' type "image" are skipped, which can leave a trailing ", ".
        Do
            If sTypeChampsEditable(index) <> "image" Then
                If index < 4 Then
                    sNoteTexte += sValEnCoursChampsEditable(index) & ", "
                ElseIf index = 4 Then
                    sNoteTexte += sValEnCoursChampsEditable(index)
                End If
            End If

            index = index + 1
        Loop Until index = NB_ChampsEditable

        ' Removes a trailing ", " left by skipped fields. For example, "a, b, " has a comma at
        ' position Len-1 = 5 and becomes "a, b ".
        If Mid(sNoteTexte, Len(sNoteTexte) - 1, 1) = "," Then
            sNoteTexte = Mid(sNoteTexte, 1, Len(sNoteTexte) - 2) & " "
        End If

        sQuery_Id = ""

        If Mid(sNoteTexte, Len(sNoteTexte) - 1, 1) = "," Then
            sNoteTexte = Mid(sNoteTexte, 1, Len(sNoteTexte) - 2) & " "
        End If

        If RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            sChampsSupplementaires = ", " & RetListeChamps(NB_ChampsSpeciaux, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else
            sChampsSupplementaires = ""
        End If
        ' revNoProjet comes first, with Frm_Projets.NoSeqEnCours as its value. For project 12 the
        ' values start with "12, " followed by the five literals.
        RetQueryINSERTINTO = "INSERT INTO " & sTableSeule & " (revNoProjet, " &
            RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & sChampsSupplementaires & ") VALUES(" & Frm_Projets.NoSeqEnCours & ", " & sNoteTexte & sQuery_Id & ")"


        ' The function has no declared type and returns Object, hence the cast to String.
        ExecuteQuery(CType(RetQueryINSERTINTO, String))

        ' The largest revNoSeq is read and taken as the key of the row just inserted.
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTableSeule, Nothing)
        FBReader.Read()

        NouvNoSeq = FBReader.GetValue(0)
        FBReader.Close()

    End Function

    ''' <summary>
    ''' Converts each control's content into a SQL literal in sValEnCoursChampsEditable, using the
    ''' same name-suffix lookup as LoadDataFeuille.
    ''' </summary>
    Public Sub RemplirTabl_sValEnCoursChampsEditable()

        Dim index As Integer
        Dim indexNumGroup As Integer

        For index = 0 To NB_ChampsEditable - 1
            If sTypeControleChampsEditable(index) = "case_texte" Then
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & index.ToString Then
                        If sTypeChampsEditable(index) = "texte" Then
                            ' Text is quoted after passing through CheckApos, so the content sits
                            ' between single quotes.
                            sValEnCoursChampsEditable(index) = "'" & CheckApos(Txt.Text) & "'"
                        ElseIf sTypeChampsEditable(index) Like "argent*" Then
                            sValEnCoursChampsEditable(index) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(index) Like "nombre*" Then
                            sValEnCoursChampsEditable(index) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(index) Like "chemin_image" Then
                            sValEnCoursChampsEditable(index) = "'" & CheckApos(Txt.Text) & "'"
                        End If
                    End If
                Next
            End If

            If sTypeControleChampsEditable(index) = "datetime_picker" Then

                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & index.ToString Then
                        Select Case sTypeChampsEditable(index)
                            Case "heure"
                                ' Hour fields are stored as quoted "HH:mm" text, and
                                ' hour-with-seconds fields use the "T" long time pattern.
                                sValEnCoursChampsEditable(index) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(index) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(index) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select
                        ' An unchecked picker overrides whatever value was computed above with
                        ' NULL.
                        If Not DateTimePick.Checked Then
                            sValEnCoursChampsEditable(index) = "NULL"
                        End If
                    End If
                Next

            End If

            If sTypeControleChampsEditable(index) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & index.ToString Then
                        If Chk.Checked Then
                            sValEnCoursChampsEditable(index) = "1"
                        Else
                            sValEnCoursChampsEditable(index) = "0"
                        End If

                    End If
                Next
            End If

            If sTypeControleChampsEditable(index) Like "boutons_radio*" Then
                indexNumGroup = index

                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & index.ToString Then
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked And RadButt.Name Like "RadioButton" & index.ToString & "_" & "*" Then
                                ' The option number is read from characters 14 and 15. For
                                ' RadioButton2_3 this is "3". For RadioButton12_3 it is "_3", so
                                ' the underscore is removed first, giving 3.
                                If InStr(Mid(RadButt.Name, 14, 2), "_") > 0 Then
                                    sValEnCoursChampsEditable(index) = Val(Replace(Mid(RadButt.Name, 14, 2), "_", "")).ToString
                                Else
                                    sValEnCoursChampsEditable(index) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next


            End If

            If sTypeControleChampsEditable(index) = "boite_image" Then
                If sTypeChampsEditable(index) = "image" Then
                    ' For image fields the column name itself is stored. The query builders skip
                    ' "image" fields.
                    sValEnCoursChampsEditable(index) = sChampsEditable(index)
                End If
            End If

            If sTypeControleChampsEditable(index) = "combobox" Then
                For Each ComboBox In ComboBoxes
                    If ComboBox.Name = "ComboBox" & index.ToString Then
                        ' Stores the Value of the selected item, which is 0 when "N/D" is
                        ' selected.
                        sValEnCoursChampsEditable(index) = CType(ComboBox.SelectedItem, ValueDescriptionPair).Value
                    End If
                Next
            End If

        Next

    End Sub
    ''' <summary>
    ''' Builds "column = literal" pairs in sChampsEditable order and runs the UPDATE on the row
    ''' whose revNoSeq equals gNoSeqREVEnCours.
    ''' </summary>
    Public Function RetQueryUPDATE()

        Dim index As Integer
        Dim sNoteTexte As String

        RemplirTabl_sValEnCoursChampsEditable()

        sNoteTexte = ""

        index = 0
        Do
            If sTypeChampsEditable(index) <> "image" Then
                If index < 4 Then
                    ' For example, this produces "revDate = ..., revDescription = 'x', ..." with
                    ' no separator after field 4.
                    sNoteTexte = sNoteTexte & sChampsEditable(index) & " = " & sValEnCoursChampsEditable(index) & ", "
                ElseIf index = 4 Then
                    sNoteTexte = sNoteTexte & sChampsEditable(index) & " = " & sValEnCoursChampsEditable(index)
                End If
            End If
            index = index + 1
        Loop Until index = NB_ChampsEditable

        ' Same trailing-separator trim as in the INSERT builder, for when the last fields are
        ' "image" fields.
        If Mid(sNoteTexte, Len(sNoteTexte) - 1, 1) = "," Then
            sNoteTexte = Mid(sNoteTexte, 1, Len(sNoteTexte) - 2) & " "
        End If

        Dim sQuery_Id As String
        sQuery_Id = ""

        If Mid(sNoteTexte, Len(sNoteTexte) - 1, 1) = "," Then
            sNoteTexte = Mid(sNoteTexte, 1, Len(sNoteTexte) - 2) & " "
        End If

        RetQueryUPDATE = "UPDATE " & sTableSeule & " SET " & sNoteTexte & " WHERE " & sChampsRef & " = " & gNoSeqREVEnCours.ToString
        ExecuteQuery(CType(RetQueryUPDATE, String))

    End Function


    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()

    End Sub

    ''' <summary>
    ''' Saves according to gActionREVEnCours, refreshes the project's revenue grid, and closes the
    ''' form. The two refresh calls differ only in their fourth argument.
    ''' </summary>
    Public Sub Enregistrer()
        If gActionREVEnCours = e_Action.Ajout Then
            RetQueryINSERTINTO()
            Frm_Projets.RefreshDatagridREV(CInt(Frm_Projets.NoSeqEnCours), True, False, True, False)
            Me.Close()

        ElseIf gActionREVEnCours = e_Action.Modification Then
            RetQueryUPDATE()
            Frm_Projets.RefreshDatagridREV(CInt(Frm_Projets.NoSeqEnCours), True, False, False, False)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in any of the four text boxes saves the form at once.
    ''' </summary>
    Private Sub Txt_Feuille1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Enregistrer()
    End Sub
    Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Enregistrer()
    End Sub
    Private Sub Txt_Feuille3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Enregistrer()
    End Sub
    Private Sub Txt_Feuille4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille4.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Enregistrer()
    End Sub

    ''' <summary>
    ''' After validation, each box is formatted by FormatString using the type of its own field
    ''' index. Field 3 is handled as "argent", and fields 1, 2 and 4 as "texte".
    ''' </summary>
    Private Sub Txt_Feuille4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Validated
        FormatString(Txt_Feuille4, sTypeChampsEditable(4))
    End Sub
    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Txt_Feuille1, sTypeChampsEditable(1))
    End Sub
    Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
        FormatString(Txt_Feuille2, sTypeChampsEditable(2))
    End Sub
    Private Sub Txt_Feuille3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated
        FormatString(Txt_Feuille3, sTypeChampsEditable(3))
    End Sub
End Class
