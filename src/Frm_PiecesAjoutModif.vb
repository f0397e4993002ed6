Partial Public Class Frm_PiecesAjoutModif
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default values for add mode, one per editable field index. They are filled in the
    ''' VisibleChanged handler and applied by LoadDataFeuille. Text boxes get them as text, combo
    ''' boxes as a number string used as a SelectedIndex, date pickers as "NULL" or a date string,
    ''' and check boxes as a numeric string where zero means unchecked.
    ''' </summary>
    Public sValAjoutParDefautChampsEditable() As String
    'Valeur pré-remplies dans la feuille d'ajout (dont certaines récupérées par précaution si chps SiValRepDeclFacteur)
    Private NouvNoSeq As Integer = 0 'No Seq de l'enregistrement dans le mode ajout

    'Lors du Showdialog de cette feuille (mode ajout ou modif.), ces variables récupèrent l'info sur enregistrement concerné.
    Public Const NB_ChampsEditable As Integer = 10
    ''' <summary>
    ''' Parallel arrays indexed 0 to NB_ChampsEditable - 1: entry i holds a database column, its
    ''' title, its data type and its control kind. The control that shows it carries the same suffix
    ''' i, as in Txt_Feuille3, ComboBox7 or DateTimePicker5. This column order is also the order of
    ''' the reader columns in LoadDataFeuille and of the field list passed to the INSERT.
    ''' </summary>
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String 'PIECES
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As String

    ''' <summary>
    ''' With zero special fields, the VisibleChanged handler redimensions the three arrays below
    ''' with an upper bound of -1, which gives empty arrays.
    ''' </summary>
    Public Const NB_ChampsSpeciaux As Integer = 0
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    'Dans feuille ajout Pce, No fourn, no unité mesure pour afficher tous les codes ds ComboBox
    Public NB_ComboBox As Integer = 2
    ''' <summary>
    ''' Row j describes one combo box. Column 0 is the source table; column 1 is, as text, the
    ''' editable field index whose ComboBox it fills: row 0 Fournisseurs for index 7, row 1
    ''' UniteMesure for index 1.
    ''' </summary>
    Public sTableComboBox(,) As String
    ''' <summary>
    ''' Column 0 is the SELECT list, with the display text first and the key second, because the
    ''' fill loop reads GetString(0) as the description and GetValue(1) as the value. Column 1
    ''' repeats the field index.
    ''' </summary>
    Public sChampsComboBox(,) As String

    Public Const NB_GroupeOptions As Integer = 0
    Private NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As String 'Nom du texte des boutons options, Valeur de chaque boutons option
    Public sListeGroupeOptions(,) As String 'Valeur et champ correspondants au control "Groupe Options"

    ''' <summary>
    ''' sTable is used by the record read and the UPDATE, sTableSeule by the INSERT and the MAX
    ''' query; both are "Pieces" here.
    ''' </summary>
    Public sTable As String = "Pieces"
    Public sTableSeule As String = "Pieces" 'Nom de la 'primary table' (sTable utilisée comme ss-query avec SELECT)
    ''' <summary>
    ''' Key column: it filters the row for reading and updating, and its maximum gives the new
    ''' number after an insert.
    ''' </summary>
    Public sChampsRef As String = "piNoSeq"

    ''' <summary>
    ''' One reader shared by every query in the form; each LectureFBReader call reuses this
    ''' variable.
    ''' </summary>
    Private FBReader As OleDb.OleDbDataReader
    Private FbComm As New OleDb.OleDbCommand

    ''' <summary>
    ''' Filled by FillListeControles from controls with known name prefixes. All lookups then match
    ''' names such as "Txt_Feuille" &amp; i against these lists instead of referencing controls
    ''' directly.
    ''' </summary>
    Public CasesTexte As New List(Of TextBox)
    Public CasesACocher As New List(Of CheckBox)
    Public BoitesImage As New List(Of PictureBox)
    Public DateTimePicks As New List(Of DateTimePicker)
    Public BoutonsRadio As New List(Of RadioButton)
    Public GroupBoxes As New List(Of GroupBox)
    Public GroupBoxes2 As New List(Of GroupBox)
    Public GroupBoxes3 As New List(Of GroupBox)
    Public ComboBoxes As New List(Of ComboBox)

    ''' <summary>
    ''' Loop variables kept at class level and reused by the For Each loops of several methods, so
    ''' after a loop they hold whatever that loop last assigned.
    ''' </summary>
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox
    Dim ListeCasesTexte As New List(Of TextBox)

    ''' <summary>
    ''' Focus is reapplied each time the form becomes active, not only on its first showing.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SetFocusControle() 'Met le focus au premier champ des feuilles Ajout/Modif
    End Sub

    ''' <summary>
    ''' In modify mode, scans every field index and, for the one whose column equals
    ''' gChampsAModifier, focuses its text box with all text selected, or its date picker; combo
    ''' boxes and other kinds get no focus. In add mode it always focuses Txt_Feuille2, the piNumero
    ''' field. Other action values do nothing.
    ''' </summary>
    Public Sub SetFocusControle()
        'Met le focus au premier champ des feuilles Ajout/Modif

        If gActionEnCours = gACTION_MODIF Then
            Dim i As Integer
            Dim bChampAModifier As Boolean

            For i = 0 To NB_ChampsEditable - 1

                If sChampsEditable(i) = gChampsAModifier Then
                    bChampAModifier = True
                Else
                    bChampAModifier = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        ' Controls are matched by name suffix; Exit For stops at the first match
                        ' because each index has a single control.
                        If Txt.Name = "Txt_Feuille" & i.ToString Then

                            If bChampAModifier = True Then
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

                            If bChampAModifier = True Then
                                DateTimePick.Focus()
                            End If

                            Exit For
                        End If
                    Next
                End If

            Next i

        ElseIf gActionEnCours = gACTION_AJOUT Then
            Txt_Feuille2.Focus()  'le feuille Ajout, le premier champ éditable 
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the control lists. Each list is cleared first, so calling this on every showing
    ''' doesn't duplicate entries. A control is collected only if both its type and its name prefix
    ''' match; a TextBox named "TextBox1" is ignored. Top-level controls are scanned, plus the
    ''' direct children of each collected GroupBox. Radio buttons are taken only from inside group
    ''' boxes.
    ''' </summary>
    Public Sub FillListeControles()

        '*** Etablie la liste de tous les contrôles predefinis dans le Forms Designer ***

        'Initialize

        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()

        For Each Ctl In Me.Controls  'Cases de texte
            ' Like with "Txt_Feuille*" accepts any name starting with that prefix, so
            ' "Txt_Feuille10" would be collected as well.
            If TypeOf (Ctl) Is TextBox And Ctl.Name Like "Txt_Feuille" & "*" Then
                CasesTexte.Add(Ctl)

            ElseIf TypeOf (Ctl) Is CheckBox And Ctl.Name Like "ChkBox" & "*" Then
                CasesACocher.Add(Ctl)

            ElseIf TypeOf (Ctl) Is PictureBox And Ctl.Name Like "PictureBox" & "*" Then
                BoitesImage.Add(Ctl)

            ElseIf TypeOf (Ctl) Is DateTimePicker And Ctl.Name Like "DateTimePicker" & "*" Then
                DateTimePicks.Add(Ctl)

            ElseIf TypeOf (Ctl) Is GroupBox And Ctl.Name Like "GroupBox" & "*" Then
                GroupBoxes.Add(Ctl)

            ElseIf TypeOf (Ctl) Is ComboBox And Ctl.Name Like "ComboBox" & "*" Then
                ComboBoxes.Add(Ctl)

            End If
        Next

        'Groupes Options
        For Each GroupBox In GroupBoxes
            ' Only GroupBoxes found at the top level are searched, and only their direct children;
            ' containers nested deeper are not scanned.
            For Each Ctl In GroupBox.Controls

                If TypeOf (Ctl) Is RadioButton And Ctl.Name Like "RadioButton" & "*" Then
                    BoutonsRadio.Add(Ctl)
                End If

                If TypeOf (Ctl) Is TextBox And Ctl.Name Like "Txt_Feuille" & "*" Then
                    CasesTexte.Add(Ctl)

                ElseIf TypeOf (Ctl) Is CheckBox And Ctl.Name Like "ChkBox" & "*" Then
                    CasesACocher.Add(Ctl)

                ElseIf TypeOf (Ctl) Is PictureBox And Ctl.Name Like "PictureBox" & "*" Then
                    BoitesImage.Add(Ctl)

                ElseIf TypeOf (Ctl) Is DateTimePicker And Ctl.Name Like "DateTimePicker" & "*" Then
                    DateTimePicks.Add(Ctl)

                ElseIf TypeOf (Ctl) Is ComboBox And Ctl.Name Like "ComboBox" & "*" Then
                    ComboBoxes.Add(Ctl)

                End If

            Next Ctl
        Next GroupBox

    End Sub

    ''' <summary>
    ''' Fills the controls either from the stored record (modify) or from the defaults (add). It
    ''' must run after FillListeControles and after the combo boxes are filled, because it finds
    ''' controls through the lists and selects combo items by matching their values.
    ''' </summary>
    Public Sub LoadDataFeuille()
        Dim bChampAModifier As Boolean
        Dim iNoOptionGrp As Integer
        Dim iNoOptionRadio As Integer
        Dim iNo As Integer

        Dim i As Integer

        If gActionEnCours = gACTION_MODIF Then
            'Feuille servira à Modifier un enregistrement existant ---

            '------------------ Partie Custom CODE
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Pieces.NoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)

            ' Only the first row is read. The query selects the NB_ChampsEditable columns in
            ' sChampsEditable order for key Frm_Pieces.NoSeqEnCours, so reader column i belongs to
            ' field i. If no row matches, Read returns False and the GetValue calls below throw
            ' because there is no current row.
            FBReader.Read()

            For i = 0 To NB_ChampsEditable - 1

                If sChampsEditable(i) = gChampsAModifier Then
                    bChampAModifier = True
                Else
                    bChampAModifier = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            ' The text comes from FormatChampsDBase using the field's type string,
                            ' for example "nombre2" or "argent2".
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            If bChampAModifier = True Then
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

                            ' A value that formats as "NULL" shows today's date with the check box
                            ' cleared, so the picker still holds a valid DateTime. A non-null
                            ' value is parsed with CDate and checked only when the picker shows a
                            ' check box.
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                DateTimePick.Value = CDate(DateTime.Now.ToString)
                                DateTimePick.Checked = False
                            Else
                                DateTimePick.Value = CDate(FormatChampsDBase(sTypeChampsEditable(i), FBReader, i))

                                If DateTimePick.ShowCheckBox Then
                                    DateTimePick.Checked = True
                                End If
                            End If

                            Select Case sTypeChampsEditable(i)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.[Short]
                                Case "heure"
                                    Dim CustomFormat As String
                                    ' Builds a time format without seconds from the locale
                                    ' pattern; "HH:mm:ss" becomes "HH:mm". The "heure:ss" type
                                    ' uses the standard Time format, which keeps the seconds.
                                    CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.CustomFormat = CustomFormat
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select

                            If bChampAModifier = True Then
                                DateTimePick.Focus()
                            End If

                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "case_a_cocher" Then  'Case à cocher
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & i.ToString Then
                            ' A stored 1 checks the box; any other number leaves it unchecked.
                            If CInt(FBReader.GetValue(i)) = 1 Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Like "boutons_radio*" accepts any suffix on the control kind. The stored integer
                ' picks the button named RadioButton{i}_{value}, so field 4 with value 2 checks
                ' RadioButton4_2. No field configured in this form uses this kind.
                If sTypeControleChampsEditable(i) Like "boutons_radio" & "*" Then  'Un Group Options de champs
                    'Déterminer quel boutons radio doit être affiché 'Checked = True'

                    iNoOptionRadio = CInt(FBReader.GetValue(i))

                    With Me
                        For Each GroupBox In GroupBoxes
                            If GroupBox.Name = "GroupBox" & i.ToString Then
                                For Each RadButt In BoutonsRadio
                                    If RadButt.Name = "RadioButton" & i.ToString & "_" & iNoOptionRadio.ToString Then
                                        RadButt.Checked = True
                                    End If
                                Next RadButt
                            End If
                        Next GroupBox
                    End With

                End If

                If sTypeControleChampsEditable(i) = "boite_image" Then  'PictureBox
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            Try
                                ' The column holds an image file path. Any failure loading it,
                                ' such as a missing file, a bad path or a null value, leaves the
                                ' box empty instead of raising.
                                PicBox.Image = Image.FromFile(FBReader.GetString(i))
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "combobox" Then  'ComboBox
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            For iNo = 0 To ComboBox.Items.Count - 1
                                ' Selects the item whose ValueDescriptionPair.Value equals the
                                ' stored integer. A supplier key of 12 selects the item built from
                                ' foNoSeq 12, and a stored 0 for field 7 selects "N/D". If nothing
                                ' matches, the index 0 set during filling stays.
                                If CInt(FBReader.GetValue(i)) = CInt(CType(ComboBox.Items(iNo), ValueDescriptionPair).Value) Then
                                    ComboBox.SelectedIndex = iNo
                                    Exit For
                                End If
                            Next iNo
                        End If
                    Next
                End If

            Next i


        ElseIf gActionEnCours = gACTION_AJOUT Then
            'Feuille servira à Ajouter un enregistrement ---

            For i = 0 To NB_ChampsEditable - 1

                ' In add mode the combo default is used as an index, not a value: "0" selects the
                ' first item, which for field 7 is "N/D".
                For Each ComboBox In ComboBoxes
                    If ComboBox.Name = "ComboBox" & i.ToString Then
                        ComboBox.SelectedIndex = CInt(sValAjoutParDefautChampsEditable(i))
                    End If
                Next

                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next

                For Each DateTimePick In DateTimePicks

                    ' "DateTimePicker" has 14 characters, so Mid from position 15 takes the index:
                    ' "DateTimePicker5" gives "5" and "DateTimePicker12" gives "12". Because the
                    ' name already equals "DateTimePicker" & i, this index equals i.
                    If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then
                        Select Case sTypeChampsEditable(CInt(Mid(DateTimePick.Name, 15, 2)))
                            Case "date"
                                DateTimePick.Format = DateTimePickerFormat.[Short]
                            Case "heure"
                                Dim CustomFormat As String
                                CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                DateTimePick.CustomFormat = CustomFormat
                                DateTimePick.Format = DateTimePickerFormat.Custom
                            Case "heure:ss"
                                DateTimePick.Format = DateTimePickerFormat.Time
                        End Select
                    End If

                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        ' A "NULL" default shows the check box unchecked. Otherwise the default
                        ' goes through CDate; for field 5 it is Date.Today.ToString, so the picker
                        ' starts at today.
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = CDate(sValAjoutParDefautChampsEditable(i))
                        End If

                    End If
                Next

                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        ' The default is converted with CDbl, so "0" unchecks the box and any
                        ' nonzero number checks it.
                        If CDbl(sValAjoutParDefautChampsEditable(i)) = 0 Then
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
                        ' "GroupBox" has 8 characters, so Mid from position 9 takes the index:
                        ' "GroupBox3" gives 3. The default value is then appended to pick
                        ' RadioButton3_{default}.
                        iNoOptionGrp = CInt(Mid(GroupBox.Name, 9, 2))
                        With Me

                            'Déterminer quel boutons radio doit être affiché 'Checked = True'
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & iNoOptionGrp.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                                    RadButt.Checked = True
                                End If
                            Next RadButt

                        End With
                    End If
                Next GroupBox


            Next i

        End If


    End Sub

    ''' <summary>
    ''' Cancel closes and disposes the form without saving; it sets no global such as gAnnulation
    ''' here.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds and runs the INSERT, then finds the new key. The field list comes from RetListeChamps
    ''' over the editable names, plus the special fields after a comma only when that list isn't
    ''' empty. The values come from RetListeValuesINSERT reading this form's controls. Returns the
    ''' INSERT text; the new key goes into NouvNoSeq.
    ''' </summary>
    Public Function RetQueryINSERTINTO() As String
        '======================================================================================
        Dim sQuery As String
        Dim sValues As String
        Dim sCrLieeA As String = ""

        Dim sChampSup As String = ""

        sValues = RetListeValuesINSERT(Me, NB_ChampsEditable, 0, sTypeChampsEditable, sValEnCoursChampsEditable, sValChampsSpeciaux)

        If RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True) <> "" Then
            sChampSup = ", " & RetListeChamps(0, sNomChampsSpeciaux, sTypeChampsSpeciaux, "", True)
        Else
            sChampSup = ""
        End If
        sQuery = "INSERT INTO " & sTableSeule & " (" & RetListeChamps(NB_ChampsEditable, sChampsEditable, sTypeChampsEditable, "", True) & sChampSup & ") VALUES(" & sValues & sCrLieeA & ")"
        ExecuteQuery(sQuery)

        'Pour avoir le No Seq du nouvel enregistrement
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTableSeule, Nothing)
        ' The new key is taken as the largest piNoSeq in the table after the insert, so this
        ' assumes the new row holds the highest key.
        FBReader.Read()
        NouvNoSeq = CInt(FBReader.GetValue(0))
        ' With that number, sets pipNoClient in PiecesProjets from the Projets row referenced by
        ' pipNoProjet, for the PiecesProjets row whose pipNoSeq equals the number.
        ExecuteQuery("UPDATE PiecesProjets SET pipNoClient = (SELECT pjNoClient FROM Projets WHERE pjNoSeq = pipNoProjet) WHERE pipNoSeq = " & NouvNoSeq.ToString)

        Return sQuery

    End Function

    ''' <summary>
    ''' Builds "UPDATE Pieces SET ... WHERE piNoSeq = n", with n taken from gNoSeqEnCours, runs it
    ''' and returns the text. The SET list comes from RetListeValuesUPDATE reading the form's
    ''' controls.
    ''' </summary>
    Public Function RetQueryUPDATE() As String
        '===================================================================================

        Dim sQuery As String
        Dim sValues As String
        sValues = RetListeValuesUPDATE(Me, sChampsEditable, NB_ChampsEditable, 0, sTypeChampsEditable, sValEnCoursChampsEditable, sValChampsSpeciaux, sNomChampsSpeciaux)

        sQuery = "UPDATE " & sTable & " SET " & sValues & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString
        ExecuteQuery(sQuery)

        Return sQuery

    End Function


    Public Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' Shared save path for the Save button and the Enter key. After an insert, when
    ''' bProvFrm_PiecesProjetsAjoutModif is set, the new key goes to gNoPieceSelEnCours for the
    ''' caller; otherwise the parts grid is refreshed to it. The form is closed and disposed in
    ''' every case, including when the action is neither add nor modify.
    ''' </summary>
    Public Sub Enregistrer()
        If gActionEnCours = gACTION_AJOUT Then
            RetQueryINSERTINTO()

            If bProvFrm_PiecesProjetsAjoutModif Then
                gNoPieceSelEnCours = NouvNoSeq
            Else
                Frm_Pieces.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
            End If

        ElseIf gActionEnCours = gACTION_MODIF Then
            RetQueryUPDATE()
            Frm_Pieces.RefreshGrid(True, True, False, False, 0, 0)
        End If

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then  '*** ENTER ***

            Enregistrer()

        End If
    End Sub

    Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then  '*** ENTER ***

            Enregistrer()

        End If
    End Sub

    Private Sub Txt_Feuille4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then  '*** ENTER ***

            Enregistrer()

        End If
    End Sub

    Private Sub Txt_Feuille5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then  '*** ENTER ***
            Enregistrer()
        End If
    End Sub

    Private Sub Frm_PiecesAjoutModif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Runs the whole setup each time the form becomes visible, in this order: size the arrays,
    ''' collect the controls, define the fields, types, control kinds and defaults, fill the combo
    ''' boxes, then load the record or the defaults. The order matters because the lookups need the
    ''' control lists and field kinds, and selecting combo items needs them filled.
    ''' </summary>
    Private Sub Frm_PiecesAjoutModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged

        If Visible = True Then

            Dim i, j As Integer
            Dim s As String = ""

            ' ReDim without Preserve discards earlier contents, so each showing starts from fresh
            ' arrays.
            ReDim sValAjoutParDefautChampsEditable(NB_ChampsEditable - 1)
            ReDim sChampsEditable(NB_ChampsEditable - 1)
            ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
            ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
            ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
            ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)

            ReDim sNomChampsSpeciaux(NB_ChampsSpeciaux - 1)
            ReDim sValChampsSpeciaux(NB_ChampsSpeciaux - 1)
            ReDim sTypeChampsSpeciaux(NB_ChampsSpeciaux - 1)
            'Dans feuille ajout Pce, No fourn, no unité mesure pour afficher tous les codes ds ComboBox
            ReDim sTableComboBox(NB_ComboBox - 1, 1)
            ReDim sChampsComboBox(NB_ComboBox - 1, 1)

            Call FillListeControles() 'Construit la liste des contrôles prédéfinis sur la feuille

            '*************************  PIECES
            sChampsEditable(0) = "piQteEnMain"
            sChampsEditable(1) = "piNoUniteMesure"
            sChampsEditable(2) = "piNumero"
            sChampsEditable(3) = "piDescription"
            sChampsEditable(4) = "piCout"
            sChampsEditable(5) = "piDateMAJPrix"
            sChampsEditable(6) = "piVendant"
            sChampsEditable(7) = "piNoFournisseurs"
            sChampsEditable(8) = "piManufacturier"
            sChampsEditable(9) = "piNote"

            ' Defaults are locale-formatted text. Format("0","Standard") gives zero with two
            ' decimals, and Format("0","currency") gives zero with the locale currency symbol.
            sValAjoutParDefautChampsEditable(0) = Format("0", "Standard")
            sValAjoutParDefautChampsEditable(1) = "0" 'UniteMesure
            sValAjoutParDefautChampsEditable(2) = ""
            sValAjoutParDefautChampsEditable(3) = "" 'Description
            sValAjoutParDefautChampsEditable(4) = Format("0", "currency")
            sValAjoutParDefautChampsEditable(5) = Date.Today.ToString
            sValAjoutParDefautChampsEditable(6) = Format("0", "currency")
            sValAjoutParDefautChampsEditable(7) = "0"
            sValAjoutParDefautChampsEditable(8) = ""
            sValAjoutParDefautChampsEditable(9) = ""

            sTypeChampsEditable(0) = "nombre2" 'Qte En Main
            sTypeChampsEditable(1) = "nombre0" 'No Unite de mesure
            sTypeChampsEditable(2) = "texte" 'sNumero
            sTypeChampsEditable(3) = "texte" 'sDescription
            ' The money type carries its decimal count in its name; with gNbreDecimalePrixPieces =
            ' 3 the type is "argent3".
            sTypeChampsEditable(4) = "argent" & gNbreDecimalePrixPieces.ToString  'Prix Piece
            sTypeChampsEditable(5) = "date" 'Date Maj Prix
            sTypeChampsEditable(6) = "argent" & gNbreDecimalePrixPieces.ToString 'piVendant
            sTypeChampsEditable(7) = "nombre0" 'No Fournisseur
            sTypeChampsEditable(8) = "texte" ' Manufacturier
            sTypeChampsEditable(9) = "texte" 'piNote

            sTypeControleChampsEditable(0) = "case_texte"
            sTypeControleChampsEditable(1) = "combobox"
            sTypeControleChampsEditable(2) = "case_texte"
            sTypeControleChampsEditable(3) = "case_texte"
            sTypeControleChampsEditable(4) = "case_texte"
            sTypeControleChampsEditable(5) = "datetime_picker"
            sTypeControleChampsEditable(6) = "case_texte"
            sTypeControleChampsEditable(7) = "combobox"
            sTypeControleChampsEditable(8) = "case_texte"
            sTypeControleChampsEditable(9) = "case_texte"

            If NB_ComboBox > 0 Then

                'No Fournisseur
                '------------------
                sTableComboBox(0, 0) = "Fournisseurs"
                ' The "7" and "1" in column 1 tie these rows to fields 7 and 1, which are the two
                ' fields of kind "combobox".
                sTableComboBox(0, 1) = "7"
                sChampsComboBox(0, 0) = "foNom, foNoSeq"
                sChampsComboBox(0, 1) = "7"
                'No Unite de mesure
                '------------------
                sTableComboBox(1, 0) = "UniteMesure"
                sTableComboBox(1, 1) = "1"
                sChampsComboBox(1, 0) = "umNomUnite, umNoSeq"
                sChampsComboBox(1, 1) = "1"

                For i = 0 To NB_ChampsEditable - 1

                    If sTypeControleChampsEditable(i) = "combobox" Then  'ComboBox

                        For Each ComboBox In ComboBoxes

                            If ComboBox.Name = "ComboBox" & i.ToString Then

                                ComboBox.Items.Clear()

                                For j = 0 To NB_ComboBox - 1
                                    ' For field i, picks the row whose column 1 converts to i: i =
                                    ' 7 matches row 0 and gives "SELECT foNom, foNoSeq FROM
                                    ' Fournisseurs". If no row matches, s keeps its previous
                                    ' value.
                                    If CDbl(sChampsComboBox(j, 1)) = i Then
                                        s = "SELECT " & sChampsComboBox(j, 0) & " FROM " & sTableComboBox(j, 0)
                                    End If
                                Next
                                LectureFBReader(FBReader, s, Nothing)

                                ' Only the supplier list gets a leading "N/D" item with value 0,
                                ' so a part with supplier 0 has an item to select.
                                If i = 7 Then
                                    ComboBox.Items.Add(New ValueDescriptionPair(0, "N/D"))
                                End If

                                While FBReader.Read()
                                    ' The value comes from column 1 (the key) and the description
                                    ' from column 0 (the name).
                                    ComboBox.Items.Add(New ValueDescriptionPair(FBReader.GetValue(1), FBReader.GetString(0)))
                                End While

                                ' The first item is preselected; LoadDataFeuille may then change
                                ' the selection.
                                If ComboBox.Items.Count > 0 Then ComboBox.SelectedIndex = 0

                            End If
                        Next
                    End If

                Next i

            End If

            'Chargement de l'enregistrement
            '------------------------------------------
            Call LoadDataFeuille()

        End If

    End Sub

    ''' <summary>
    ''' Enter received by the form saves and closes, just like the Save button.
    ''' </summary>
    Private Sub Frm_KeyPressAjoutModif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then  '*** ENTER ***

            Enregistrer()

        End If
    End Sub

    ''' <summary>
    ''' The selection is set to 9999999 before opening. If the dialog leaves it unchanged, no item
    ''' has that value and the current selection stays. The supplier form runs as a selection window
    ''' only during this ShowDialog, and the flag is reset afterwards.
    ''' </summary>
    Private Sub btnSelFournisseur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelFournisseur.Click

        gNoFournisseurSelEnCours = 9999999  'Init

        Frm_Fournisseurs.bAsFenetreSelection = True
        Frm_Fournisseurs.ShowDialog()
        Frm_Fournisseurs.bAsFenetreSelection = False

        Dim i As Integer
        For i = 0 To ComboBox7.Items.Count - 1
            ' The loop doesn't stop at a match, so the last matching item wins.
            If gNoFournisseurSelEnCours = CType(ComboBox7.Items(i), ValueDescriptionPair).Value Then
                ComboBox7.SelectedIndex = i
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Adds a supplier from this form. It saves the action, the current key and the cancel flag,
    ''' then opens the supplier form in add mode with key 0 and bProvFrm_PiecesAjoutModif set, and
    ''' restores the action and key afterwards. Unless that dialog was cancelled, it reloads
    ''' ComboBox7 and selects gNoFournisseurSelEnCours. gAnnulation is restored last, so that
    ''' dialog's outcome doesn't carry over to this form's caller.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim sQuery As String = ""
        Dim i As Integer
        Dim NoSeqEnCoursProv As Long
        Dim ActionEnCoursProv As Integer
        Dim AnnulationProv As Boolean

        ActionEnCoursProv = gActionEnCours
        NoSeqEnCoursProv = gNoSeqEnCours
        AnnulationProv = gAnnulation

        gNoSeqEnCours = 0
        gActionEnCours = gACTION_AJOUT
        bProvFrm_PiecesAjoutModif = True
        Frm_FournisseursAjoutModif.ShowDialog()
        bProvFrm_PiecesAjoutModif = False

        gActionEnCours = ActionEnCoursProv
        gNoSeqEnCours = NoSeqEnCoursProv

        If gAnnulation = False Then
            'Relire les fournisseurs dans la dernière combobox(index 7)
            ComboBox7.Items.Clear()

            ' The list is rebuilt from row 0 of the combo configuration (suppliers), with the same
            ' leading "N/D" item as the first fill, so item positions stay consistent.
            sQuery = "SELECT " & sChampsComboBox(0, 0) & " FROM " & sTableComboBox(0, 0)
            LectureFBReader(FBReader, sQuery, Nothing)
            ComboBox7.Items.Add(New ValueDescriptionPair(0, "N/D"))
            While FBReader.Read()
                ComboBox7.Items.Add(New ValueDescriptionPair(CInt(FBReader.GetValue(1)), FBReader.GetString(0)))
            End While

            For i = 0 To ComboBox7.Items.Count - 1
                If gNoFournisseurSelEnCours = CType(ComboBox7.Items(i), ValueDescriptionPair).Value Then
                    ComboBox7.SelectedIndex = i
                End If
            Next i
            FBReader.Close()

        End If

        gAnnulation = AnnulationProv

    End Sub

    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille2.Enter, Txt_Feuille3.Enter, Txt_Feuille4.Enter, Txt_Feuille6.Enter, Txt_Feuille8.Enter, Txt_Feuille9.Enter, DateTimePicker5.Enter
        ' Sender is Object, so backcolor is resolved at run time on the TextBox or DateTimePicker
        ' that gained focus and is highlighted.
        sender.backcolor = System.Drawing.Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille0_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille2.Leave, Txt_Feuille3.Leave, Txt_Feuille4.Leave, Txt_Feuille6.Leave, Txt_Feuille8.Leave, Txt_Feuille9.Leave, DateTimePicker5.Leave
        ' Restores a white background when focus leaves; the handled controls are the same as for
        ' the Enter highlight.
        sender.backcolor = System.Drawing.Color.White
    End Sub


End Class
