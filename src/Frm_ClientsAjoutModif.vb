Imports System.Data.OleDb
Imports System.windows.forms
Imports System.xml
Imports System.Drawing

Public Class Frm_ClientsAjoutModif

    ''' <summary>
    ''' A second Frm_Clients instance created along with this form; the code in this class reaches
    ''' the client list through Frm_Clients itself (NoSeqEnCours, RefreshGrid), not through this
    ''' field.
    ''' </summary>
    Dim FeuilleAppelante As Frm_Clients = New Frm_Clients

 

    ''' <summary>
    ''' Key of the record just inserted. RetQueryINSERTINTO sets it from MAX of the key column, and
    ''' Enregistrer either hands it to gNoClientSelEnCours or passes it to the client grid refresh.
    ''' </summary>
    Dim NouvNoSeq As Integer = 0

    Public Const NB_ChampsEditable As Integer = 22
    ''' <summary>
    ''' Parallel arrays indexed by field number: column name, caption, data type, control kind, and
    ''' the SQL literal built from the control. They are re-created with ReDim on every
    ''' VisibleChanged.
    ''' </summary>
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As String

    ''' <summary>
    ''' Extra columns written only by the INSERT (creation date and creator). The UPDATE leaves them
    ''' untouched.
    ''' </summary>
    Public Const NB_ChampsSpeciaux As Integer = 2
    Public sNomChampsSpeciaux() As String
    Public sValChampsSpeciaux() As String
    Public sTypeChampsSpeciaux() As String

    ''' <summary>
    ''' Rows of sListeGroupeOptions. This must equal the number of fields whose type is Like
    ''' "option*" (fields 16 to 19 here), because VisibleChanged fills one row per such field.
    ''' </summary>
    Public Const NB_GroupeOptions As Integer = 4
    ''' <summary>
    ''' Sum of the button counts of all option groups. With four "option2" fields this is 2+2+2+2 =
    ''' 8, which sizes sListeRadioButtons.
    ''' </summary>
    Dim NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' One row per radio button: (k,0) group number taken from the GroupBox name, (k,1) button
    ''' number starting at 1, (k,2) caption.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    ''' <summary>
    ''' One row per option group: (m,0) frame caption, (m,1) button count as text, (m,2) GroupBox
    ''' name.
    ''' </summary>
    Public sListeGroupeOptions(,) As String

    ''' <summary>
    ''' Table named in the record SELECT and in the UPDATE. sTableSeule below is used for the INSERT
    ''' and for the MAX query.
    ''' </summary>
    Public sTable As String = "Clients"

    Public sTableSeule As String = "Clients"

    ''' <summary>
    ''' Key column. The UPDATE filters on it, the record load selects by it, and the new key is read
    ''' back as its MAX after an insert.
    ''' </summary>
    Public sChampsRef As String = "clNoSeq"

    ''' <summary>
    ''' Reader filled by LectureFBReader. It is reused for loading the edited record and for reading
    ''' the new key after an insert.
    ''' </summary>
    Dim FBReader As OleDbDataReader
    Dim FbComm As OleDbCommand = New OleDbCommand

    ''' <summary>
    ''' Lookup lists rebuilt by FillListeControles. Every method finds a field's control by scanning
    ''' these lists for the exact name built from the field index.
    ''' </summary>
    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim GroupBoxes2 As New List(Of GroupBox) 'ajouté pour FormatTaxes
    Dim GroupBoxes3 As New List(Of GroupBox) 'ajouté pour FormatTaxes
    ''' <summary>
    ''' Form-level loop variables shared by the For Each loops of several methods. Each loop
    ''' overwrites them, so nested loops always use two different ones (GroupBox with Ctl or
    ''' RadButt).
    ''' </summary>
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim GroupBox2 As GroupBox 'ajouté pour FormatTaxes
    Dim ListeCasesTexte As New List(Of TextBox)

    ''' <summary>
    ''' Runs on every activation, so returning to this window puts focus back on the field chosen by
    ''' gChampsAModifier, or on the first text box in creation mode.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub

    Private Sub Frm_ClientsAjoutModif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Pairs with the AddHandler in New, so a disposed form no longer receives LanguageChanged.
    ''' </summary>
    Private Sub Frm_ClientsAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls
    End Sub

    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' In mode 1 (edit, the mode in which Enregistrer updates), focuses the control of the field
    ''' whose column name equals gChampsAModifier; a text box also gets its whole text selected.
    ''' Only text boxes and date pickers can receive focus this way. In mode 2 (creation) the first
    ''' text box gets focus, and any other value of gActionEnCours does nothing.
    ''' </summary>
    Public Sub SetFocusControle()
        Dim I As Integer
        If gActionEnCours = 1 Then
            For I = 0 To (Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
                Dim bChampsAModifier As Boolean
                ' Example: gChampsAModifier = "clVille" matches index 2, so Txt_Feuille2 is
                ' selected and focused.
                If Me.sChampsEditable(I) = gChampsAModifier Then
                    bChampsAModifier = True
                Else
                    bChampsAModifier = False
                End If
                If Me.sTypeControleChampsEditable(I) = "case_texte" Then
                    For Each Txt In Me.CasesTexte
                        ' The comparison is exact, so "Txt_Feuille1" does not match Txt_Feuille12.
                        ' The scan stops at the matching box whether or not it is the one to
                        ' focus.
                        If Txt.Name = "Txt_Feuille" & I.ToString Then
                            If bChampsAModifier = True Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If Me.sTypeControleChampsEditable(I) = "datetime_picker" Then
                    For Each DateTimePick In Me.DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & I.ToString Then
                            If bChampsAModifier = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next I
        ElseIf gActionEnCours = 2 Then 'cas de création
            Txt_Feuille0.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the lookup lists from the form's direct children only; controls placed inside a
    ''' container are not enumerated. Txt_Feuille20/21 and GroupBox16 to 19 are therefore appended
    ''' by reference. Radio buttons are then gathered from the direct children of every listed group
    ''' box. Must run before LoadDataFeuille, FillLblRadButt and
    ''' RemplirTabl_sValEnCoursChampsEditable, which all search these lists.
    ''' </summary>
    Public Sub FillListeControles()
        Me.CasesTexte.Clear()
        Me.CasesACocher.Clear()
        Me.BoitesImage.Clear()
        Me.DateTimePicks.Clear()
        Me.GroupBoxes.Clear()
        Me.BoutonsRadio.Clear()
        For Each Ctl In Me.Controls
            ' The name pattern keeps other boxes of the same type (for example Label3 or
            ' OpenFileDialog-related controls) out of the lists; only the Txt_Feuille*, ChkBox*,
            ' PictureBox*, DateTimePicker* and GroupBox* naming scheme takes part in field
            ' mapping.
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                Me.CasesTexte.Add(Ctl)
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                Me.CasesACocher.Add(Ctl)
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                Me.BoitesImage.Add(Ctl)
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                Me.DateTimePicks.Add(Ctl)
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                Me.GroupBoxes.Add(Ctl)
            End If
        Next Ctl
        Me.CasesTexte.Add(Txt_Feuille20)
        Me.CasesTexte.Add(Txt_Feuille21)

        Me.GroupBoxes.Add(Me.GroupBox16)
        Me.GroupBoxes.Add(Me.GroupBox17)
        Me.GroupBoxes.Add(Me.GroupBox18)
        Me.GroupBoxes.Add(Me.GroupBox19)

        ' Scans the direct children of each listed group box. Because GroupBox19 is added
        ' explicitly, its buttons are collected too, whichever container holds it.
        For Each GroupBox In Me.GroupBoxes
            'Ajout pour GroupBoxes qui comportent d'autres GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next Ctl
        Next GroupBox
    End Sub

    Public Sub LoadDataFeuille()
        Dim bChampsAModifier As Boolean
        Dim I As Integer
        Dim indChkSel As Integer
        If gActionEnCours = 1 Then
            ' Writes the same query text that the next line executes to the trace output.
            System.Diagnostics.Trace.WriteLine(RetQuerySelonNoSeq(Frm_Clients.NoSeqEnCours, Frm_ClientsAjoutModif.NB_ChampsEditable, Me.sChampsEditable, Me.sTable, Me.sChampsRef))
            LectureFBReader(Me.FBReader, RetQuerySelonNoSeq(Frm_Clients.NoSeqEnCours, Frm_ClientsAjoutModif.NB_ChampsEditable, Me.sChampsEditable, Me.sTable, Me.sChampsRef), Nothing)
            ' Only the first row is read; every GetValue below relies on that row existing.
            Me.FBReader.Read()

            For I = 0 To (Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
                If Me.sChampsEditable(I) = gChampsAModifier Then
                    bChampsAModifier = True
                Else
                    bChampsAModifier = False
                End If
                If Me.sTypeControleChampsEditable(I) = "case_texte" Then
                    For Each Txt In Me.CasesTexte
                        If Txt.Name = "Txt_Feuille" & I.ToString Then
                            ' The display text comes from FormatChampsDBase, given the field's
                            ' declared type, the open reader and the column index.
                            Txt.Text = FormatChampsDBase(Me.sTypeChampsEditable(I), Me.FBReader, I)
                            If bChampsAModifier = True Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If Me.sTypeControleChampsEditable(I) = "datetime_picker" Then
                    For Each DateTimePick In Me.DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & I.ToString Then
                            ' CDate parses the formatted text, so FormatChampsDBase must return a
                            ' date or time string readable in the current culture.
                            DateTimePick.Value = CDate(FormatChampsDBase(Me.sTypeChampsEditable(I), Me.FBReader, I))
                            Select Case Me.sTypeChampsEditable(I)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' Takes the locale time format and drops the seconds, so a
                                    ' pattern such as "HH:mm:ss" becomes "HH:mm", matching the
                                    ' "HH:mm" text that RemplirTabl_sValEnCoursChampsEditable
                                    ' writes back for "heure".
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select
                            If bChampsAModifier = True Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
                If Me.sTypeControleChampsEditable(I) = "case_a_cocher" Then
                    For Each Chk In Me.CasesACocher
                        If Chk.Name = "ChkBox" & I.ToString Then
                            ' A stored value equal to "1" checks the box, and any other value
                            ' clears it. RemplirTabl_sValEnCoursChampsEditable writes "1" or "0"
                            ' back.
                            If Me.FBReader.GetValue(I) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If
                If Me.sTypeControleChampsEditable(I) Like "boutons_radio*" Then
                    ' The stored integer selects the button. Example: field 16 holding 2 checks
                    ' RadioButton16_2. Checking a tax button raises CheckedChanged, so
                    ' UpdateControles enables or disables the linked controls while loading.
                    indChkSel = CInt(FBReader.GetValue(I))
                    For Each GroupBox In Me.GroupBoxes
                        If GroupBox.Name = "GroupBox" & I.ToString Then
                            'Ajout pour GroupBoxes qui comportent d'autres GroupBoxes
                            For Each RadButt In Me.BoutonsRadio
                                If RadButt.Name = "RadioButton" & I.ToString & "_" & indChkSel.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If
                If Me.sTypeControleChampsEditable(I) = "boite_image" Then
                    For Each PicBox In Me.BoitesImage
                        If PicBox.Name = "PictureBox" & I.ToString Then
                            Try
                                ' The column holds a file path. Any failure to open or decode it
                                ' leaves the picture box empty instead of stopping the load.
                                PicBox.Image = System.Drawing.Image.FromFile(CStr(Me.FBReader.GetString(I)))
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If
            Next I
        ElseIf gActionEnCours = 2 Then 'cas de création
            ' Creation mode: text boxes are emptied, pickers set to the current time, check boxes
            ' cleared, images removed and option 1 chosen in every group.
            Dim s As String

            For Each Txt In Me.CasesTexte
                If Txt.Name Like "Txt_Feuille*" Then
                    Txt.Text = ""
                End If
            Next
            For Each DateTimePick In Me.DateTimePicks
                ' The field index is read from position 15 of the name, just after the 14 letters
                ' of "DateTimePicker". "DateTimePicker7" gives 7 and "DateTimePicker12" gives 12.
                ' Pickers whose name contains "_Time" skip the format step but still get the
                ' current time below.
                If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then
                    s = Me.sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
                    Select Case s
                        Case "date"
                            DateTimePick.Format = DateTimePickerFormat.Short
                        Case "heure"
                            DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                            DateTimePick.Format = DateTimePickerFormat.Custom
                        Case "heure:ss"
                            DateTimePick.Format = DateTimePickerFormat.Time
                    End Select
                End If
                DateTimePick.Value = Now
            Next
            For Each Chk In Me.CasesACocher
                If Chk.Name Like "ChkBox*" Then
                    Chk.Checked = False
                End If
            Next
            For Each PicBox In Me.BoitesImage
                If PicBox.Name Like "PictureBox*" Then
                    PicBox.Image = Nothing
                End If
            Next
            For Each GroupBox In Me.GroupBoxes
                If GroupBox.Name Like "GroupBox*" Then
                    ' Position 9 follows the 8 letters of "GroupBox", so "GroupBox17" gives 17 and
                    ' RadioButton17_1 is checked. Through CheckedChanged and UpdateControles, that
                    ' disables Txt_Feuille21.
                    indChkSel = Val(Mid(GroupBox.Name, 9, 2))
                    'Ajout pour GroupBoxes qui comportent d'autres GroupBoxes
                    For Each RadButt In Me.BoutonsRadio
                        If RadButt.Name = "RadioButton" & indChkSel.ToString & "_" & "1" Then
                            RadButt.Checked = True
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets the captions of labels LblAff_Feuille{I} and check boxes ChkBox{I} from
    ''' sTitreChampsEditable, then the group box and radio button captions. Only direct children of
    ''' the form are examined here.
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        Dim Ctl As Control


        For Each Ctl In Me.Controls
            If Ctl.Name Like "LblAff_Feuille*" Then
                Dim I As Integer
                For I = 0 To (Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
                    ' A pattern with no wildcard is an exact match, so LblAff_Feuille1 does not
                    ' take the caption of index 12.
                    If Ctl.Name Like "LblAff_Feuille" & I.ToString Then
                        Ctl.Text = Me.sTitreChampsEditable(I)
                    End If
                Next I
            End If
            If Ctl.Name Like "ChkBox*" Then
                Dim I As Integer
                For I = 0 To (Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
                    If Ctl.Name Like "ChkBox" & I.ToString Then
                        Ctl.Text = Me.sTitreChampsEditable(I)
                    End If
                Next I
            End If

        Next Ctl
        FillLblRadButt()
    End Sub

    ''' <summary>
    ''' For each listed group box, the frame caption comes from the sListeGroupeOptions row whose
    ''' stored name matches; a box with no row keeps its current caption. Each button named
    ''' RadioButton{group}_{n} directly inside that box gets the caption of the sListeRadioButtons
    ''' row with the same group and button number. Example: GroupBox18 and RadioButton18_2 match row
    ''' 5, the "mode de calcul spécifique" caption.
    ''' </summary>
    Public Sub FillLblRadButt()
        Dim Ctl As Control
        Dim i, k, m, GroupNo As Integer
        For Each GroupBox In Me.GroupBoxes
            If (GroupBox.Name) Like "GroupBox*" Then
                GroupNo = CInt(Val(Mid(GroupBox.Name, 9, 2)))
                ' The upper bound 3 is NB_GroupeOptions − 1, written as a literal.
                For m = 0 To 3
                    If Me.sListeGroupeOptions(m, 2) = GroupBox.Name Then
                        GroupBox.Text = Me.sListeGroupeOptions(m, 0)
                        k = m
                        Exit For
                    End If
                Next m
                'Ajout pour GroupBoxes qui comportent d'autres GroupBoxes
                For Each Ctl In GroupBox.Controls 'On charge uniquement les radiobuttons. Les groupbox niveau 2 sont incluses.
                    ' The underscore in the pattern keeps group 1 from matching buttons of group
                    ' 16 ("RadioButton1_*" does not match "RadioButton16_2").
                    If Ctl.Name Like ("RadioButton" & GroupNo.ToString & "_*") Then
                        For i = 0 To Me.NB_TotalRadioButtonsFeuille - 1
                            If (Ctl.Name = "RadioButton" & GroupNo.ToString & "_" & Me.sListeRadioButtons(i, 1)) And (sListeRadioButtons(i, 0) = GroupNo) Then
                                Ctl.Text = Me.sListeRadioButtons(i, 2)
                            End If
                        Next i
                    End If
                Next Ctl
            End If
        Next
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds and runs the INSERT, then reads back the new key. The VALUES list is positional, and
    ''' the column list comes from RetListeChamps with the same arrays. Both lists must therefore
    ''' cover the same fields in the same order: the 22 editable fields except "image" types,
    ''' followed by the two special fields. The returned query text is not used by Enregistrer.
    ''' </summary>
    Public Function RetQueryINSERTINTO() As Object
        Dim I As Integer
        Dim sVals As String
        Dim RetQuery As Object
        Dim sChampsSpeciaux As String = ""
        Dim sValsSpeciaux As String
        Me.RemplirTabl_sValEnCoursChampsEditable()
        sVals = ""
        ' The literal 21 is the last editable index. Fields of type "image" are left out of the
        ' value list.
        For I = 0 To 21
            If Me.sTypeChampsEditable(I) <> "image" Then
                If I < 21 Then
                    sVals = sVals & Me.sValEnCoursChampsEditable(I) & ", "
                ElseIf I = 21 Then
                    sVals = sVals & Me.sValEnCoursChampsEditable(I)
                End If
            End If
        Next I
        
        'Trim enlèves les espaces même apres une virgule. il faut savoir s'il reste une virgule à la fin pour obtenir 
        If (Mid(sVals, Len(sVals) - 1, 1)) = "," Then                                               ' si l'avant dernier caractère est une virgule
            sVals = Mid(sVals, 1, Len(sVals) - 2) & " "                                            ' alors omettre le dernier espace
        End If
        
        sValsSpeciaux = ""
        ' A comma is always added here, then the creation date and creator literals. With the
        ' current arrays the list ends as "..., <clTaxe2 value>,<date>, '<user>'".
        sVals = sVals + ","
        For I = 0 To 1
            If I < 1 Then
                sVals = sVals & Me.sValChampsSpeciaux(I) & ", "
            ElseIf I = 1 Then
                sVals = sVals & Me.sValChampsSpeciaux(I)
            End If
        Next I
        
         'Trim enlèves les espaces même apres une virgule. il faut savoir s'il reste une virgule à la fin pour obtenir 
        If (Mid(sVals, Len(sVals) - 1, 1)) = "," Then                                               ' si l'avant dernier caractère est une virgule
            sVals = Mid(sVals, 1, Len(sVals) - 2) & " "                                            ' alors omettre le dernier espace
        End If

        ' The leading ", " is added only when RetListeChamps returns a non-empty list for the
        ' special columns.
        If RetListeChamps(Me.NB_ChampsSpeciaux, Me.sNomChampsSpeciaux, Me.sTypeChampsSpeciaux, "", True) <> "" Then
            sChampsSpeciaux = ", " & RetListeChamps(Me.NB_ChampsSpeciaux, Me.sNomChampsSpeciaux, Me.sTypeChampsSpeciaux, "", True)
        Else
            sChampsSpeciaux = ""
        End If

        RetQuery = "INSERT INTO " & Me.sTableSeule & " (" & RetListeChamps(Me.NB_ChampsEditable, Me.sChampsEditable, Me.sTypeChampsEditable, "", True) & sChampsSpeciaux & ") VALUES(" & sVals & sValsSpeciaux & ")"

        ExecuteQuery(RetQuery)

        ' The new record's key is taken as the largest value of the key column in the table.
        LectureFBReader(Me.FBReader, "SELECT MAX(" + Me.sChampsRef + ") FROM " + Me.sTableSeule, Nothing)
        FBReader.Read()
        Me.NouvNoSeq = Me.FBReader.GetValue(0)

        RetQueryINSERTINTO = RetQuery
    End Function

    Public Sub RemplirTabl_sValEnCoursChampsEditable()
        Dim I As Integer
        Dim J As Integer

        'J'adapte les valeurs saisies selon un format correct
        I = 0
        Do
            If Me.sTypeControleChampsEditable(I) = "case_texte" Then
                For Each Txt In Me.CasesTexte
                    If Txt.Name = "Txt_Feuille" & I.ToString Then
                        If Me.sTypeChampsEditable(I) = "texte" Then
                            Me.sValEnCoursChampsEditable(I) = "'" & CheckApos(Txt.Text) & "'"
                        ElseIf Me.sTypeChampsEditable(I) Like "argent*" Then
                            Me.sValEnCoursChampsEditable(I) = FormatValMoneyDBase(Txt.Text)
                        ElseIf Me.sTypeChampsEditable(I) Like "nombre*" Then
                            Me.sValEnCoursChampsEditable(I) = FormatValMoneyDBase(Txt.Text)
                        ElseIf Me.sTypeChampsEditable(I) Like "chemin_image" Then
                            Me.sValEnCoursChampsEditable(I) = "'" & CheckApos(Txt.Text) & "'"
                        End If
                    End If
                Next
            End If
            If Me.sTypeControleChampsEditable(I) = "datetime_picker" Then
                For Each DateTimePick In Me.DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & I.ToString Then
                        Select Case Me.sTypeChampsEditable(I)
                            Case "heure"
                                ' "heure" is stored as quoted "HH:mm". "heure:ss" uses the "T"
                                ' pattern (the culture's long time format), and dates go through
                                ' FormatDateDBase.
                                Me.sValEnCoursChampsEditable(I) = ("'" & Format(DateTimePick.Value, "HH:mm") & "'")
                            Case "date"
                                Me.sValEnCoursChampsEditable(I) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                Me.sValEnCoursChampsEditable(I) = ("'" & Format(DateTimePick.Value, "T") & "'")
                        End Select
                    End If
                Next
            End If
            If Me.sTypeControleChampsEditable(I) = "case_a_cocher" Then
                For Each Chk In Me.CasesACocher
                    If Chk.Name = "ChkBox" & I.ToString Then
                        If Chk.Checked = True Then
                            Me.sValEnCoursChampsEditable(I) = "1"
                        Else
                            Me.sValEnCoursChampsEditable(I) = "0"
                        End If
                    End If
                Next
            End If
            If Me.sTypeControleChampsEditable(I) Like "boutons_radio*" Then
                J = I
                For Each GroupBox In Me.GroupBoxes
                    If GroupBox.Name = "GroupBox" & I.ToString Then
                        'Ajout pour GroupBoxes qui comportent d'autres GroupBoxes
                        For Each RadButt In Me.BoutonsRadio
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & I.ToString & "_*" Then
                                ' Extracts the option number from the button name. "RadioButton"
                                ' has 11 letters, so for a two-digit group such as
                                ' "RadioButton16_2", position 14 holds "_" and Val gives 0; the
                                ' else branch then reads position 15 and gets 2. For a one-digit
                                ' group such as "RadioButton5_2", position 14 already holds "2".
                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                                    Me.sValEnCoursChampsEditable(I) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                Else
                                    Me.sValEnCoursChampsEditable(I) = Val(Mid(RadButt.Name, 15, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            ' The value stored for image fields is the column name itself. Fields of type "image"
            ' are dropped from both the INSERT and the UPDATE lists.
            If Me.sTypeControleChampsEditable(I) = "boite_image" Then
                If Me.sTypeChampsEditable(I) = "image" Then
                    Me.sValEnCoursChampsEditable(I) = Me.sChampsEditable(I)
                End If
            End If
            I = I + 1
        Loop Until I = 22
    End Sub

    ''' <summary>
    ''' Builds and runs "UPDATE table SET col = value, ... WHERE key = gNoSeqEnCours" over fields 0
    ''' to 21, skipping "image" types. The row is chosen by gNoSeqEnCours, while LoadDataFeuille
    ''' read it through Frm_Clients.NoSeqEnCours, so both must hold the same key. The special
    ''' creation fields are not written.
    ''' </summary>
    Public Function RetQueryUPDATE() As Object
        Dim I As Integer
        Dim sVals As String
        Dim RetQuery As Object

        Me.RemplirTabl_sValEnCoursChampsEditable()

        sVals = ""

        For I = 0 To 21
            If Me.sTypeChampsEditable(I) <> "image" Then
                If I < 21 Then
                    sVals = sVals & Me.sChampsEditable(I) & " = " & Me.sValEnCoursChampsEditable(I) & ", "
                ElseIf I = 21 Then
                    sVals = sVals & Me.sChampsEditable(I) & " = " & Me.sValEnCoursChampsEditable(I)
                End If
            End If
        Next I

        'Trim enlèves les espaces même apres une virgule. il faut savoir s'il reste une virgule à la fin pour obtenir 
        If (Mid(sVals, Len(sVals) - 1, 1)) = "," Then                                               ' si l'avant dernier caractère est une virgule
            sVals = Mid(sVals, 1, Len(sVals) - 2) & " "                                            ' alors omettre le dernier espace
        End If

        RetQuery = "UPDATE " & Me.sTable & " SET " & sVals & " WHERE " & Me.sChampsRef & " = " & gNoSeqEnCours.ToString

        ExecuteQuery(RetQuery)

        RetQueryUPDATE = RetQuery

    End Function

    ''' <summary>
    ''' Public, so other code can trigger the save the same way the button does.
    ''' </summary>
    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' Mode 2 inserts the record. When the form was opened from the project form
    ''' (bProvFrm_ProjetsAjoutModif), the new key goes to gNoClientSelEnCours; otherwise the client
    ''' grid is refreshed with the new key. Mode 1 updates the record and refreshes the grid. In
    ''' both modes the form then closes; any other mode does nothing.
    ''' </summary>
    Public Sub Enregistrer()
        If gActionEnCours = 2 Then
            Me.RetQueryINSERTINTO()

            If bProvFrm_ProjetsAjoutModif = True Then
                gNoClientSelEnCours = Me.NouvNoSeq
            Else
                Frm_Clients.RefreshGrid(True, False, False, False, 0, Me.NouvNoSeq)
            End If
            Me.Close()
        ElseIf gActionEnCours = 1 Then
            Me.RetQueryUPDATE()
            Frm_Clients.RefreshGrid(True, True, False, False, 0, 0)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Highlights the text box that has focus; the Leave handler below restores white.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter, Txt_Feuille1.Enter, Txt_Feuille2.Enter, Txt_Feuille4.Enter, Txt_Feuille5.Enter, Txt_Feuille6.Enter, Txt_Feuille7.Enter, Txt_Feuille8.Enter, Txt_Feuille9.Enter, Txt_Feuille10.Enter, Txt_Feuille11.Enter, Txt_Feuille12.Enter, Txt_Feuille13.Enter, Txt_Feuille20.Enter, Txt_Feuille21.Enter
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille0_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave, Txt_Feuille1.Leave, Txt_Feuille2.Leave, Txt_Feuille4.Leave, Txt_Feuille5.Leave, Txt_Feuille6.Leave, Txt_Feuille7.Leave, Txt_Feuille8.Leave, Txt_Feuille9.Leave, Txt_Feuille10.Leave, Txt_Feuille11.Leave, Txt_Feuille12.Leave, Txt_Feuille13.Leave, Txt_Feuille20.Leave, Txt_Feuille21.Leave
        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' Pressing Enter (character 13) saves and closes the form. Fields 0 to 13 have such a handler;
    ''' fields 20 and 21 do not.
    ''' </summary>
    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille1.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille2.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille3.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille4.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille5.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille6.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille7.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille8.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille9.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille10.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille11.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille12.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    Private Sub Txt_Feuille13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille13.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Enregistrer()
        End If
    End Sub

    ''' <summary>
    ''' Runs once the box has passed validation and reformats its text with FormatString according
    ''' to the field's declared type, before the value is converted for SQL.
    ''' </summary>
    Private Sub Txt_Feuille0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        FormatString(Me.Txt_Feuille0, Me.sTypeChampsEditable(0))
    End Sub

    Private Sub Txt_Feuille1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille1.Validated
        FormatString(Me.Txt_Feuille1, Me.sTypeChampsEditable(1))
    End Sub

    Private Sub Txt_Feuille2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille2.Validated
        FormatString(Me.Txt_Feuille2, Me.sTypeChampsEditable(2))
    End Sub

    Private Sub Txt_Feuille3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille3.Validated
        FormatString(Me.Txt_Feuille3, Me.sTypeChampsEditable(3))
    End Sub

    Private Sub Txt_Feuille4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille4.Validated
        FormatString(Me.Txt_Feuille4, Me.sTypeChampsEditable(4))
    End Sub

    Private Sub Txt_Feuille5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille5.Validated
        FormatString(Me.Txt_Feuille5, Me.sTypeChampsEditable(5))
    End Sub

    Private Sub Txt_Feuille6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille6.Validated
        FormatString(Me.Txt_Feuille6, Me.sTypeChampsEditable(6))
    End Sub

    Private Sub Txt_Feuille7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille7.Validated
        FormatString(Me.Txt_Feuille7, Me.sTypeChampsEditable(7))
    End Sub

    Private Sub Txt_Feuille8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille8.Validated
        FormatString(Me.Txt_Feuille8, Me.sTypeChampsEditable(8))
    End Sub

    Private Sub Txt_Feuille9_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille9.Validated
        FormatString(Me.Txt_Feuille9, Me.sTypeChampsEditable(9))
    End Sub

    Private Sub Txt_Feuille10_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille10.Validated
        FormatString(Me.Txt_Feuille10, Me.sTypeChampsEditable(10))
    End Sub

    Private Sub Txt_Feuille11_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille11.Validated
        FormatString(Me.Txt_Feuille11, Me.sTypeChampsEditable(11))
    End Sub

    Private Sub Txt_Feuille12_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille12.Validated
        FormatString(Me.Txt_Feuille12, Me.sTypeChampsEditable(12))
    End Sub

    Private Sub Txt_Feuille13_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille13.Validated
        FormatString(Me.Txt_Feuille13, Me.sTypeChampsEditable(13))
    End Sub

    ''' <summary>
    ''' Help text for the ChkBox14 flag, taken from ml_string.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox(ml_string(167, "Permet d'indiquer si le client est considéré comme étant non solvable. Un avertissement sera généré lors de la création d'un projet avec un client non solvable."), MsgBoxStyle.Information)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox(ml_string(168, "Permet d'indiquer si le client est considéré comme étant inactif. Un client inactif n'apparaîtra pas dans les divers emplacement ou il peut normalement être sélectionné. Par contre, toutes les données des rapports pour ce client demeurent inchangées."), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Called on LanguageChanged, it re-reads the fixed captions listed here. The titles array, tax
    ''' group captions and radio captions are rebuilt only by the next VisibleChanged, and
    ''' FillLblAff_Feuille overwrites these labels from sTitreChampsEditable on each show.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = ml_string(165, "Ajout/modification de client")
        Me.btnAnnuler.Text = ml_string(22, "Annuler")
        Me.btnEnregistrer.Text = ml_string(23, "Enregistrer")
        Me.Button1.Text = ml_string(51, "?")
        Me.Button2.Text = ml_string(51, "?")
        Me.ChkBox14.Text = ml_string(158, "Non solvable")
        Me.ChkBox15.Text = ml_string(166, "Client inactif")
        Me.Label3.Text = ml_string(47, "Numéro")
        Me.Label4.Text = ml_string(43, "Description")
        Me.LblAff_Feuille0.Text = ml_string(316, "Nom :")
        Me.LblAff_Feuille1.Text = ml_string(145, "Adresse :")
        Me.LblAff_Feuille12.Text = ml_string(156, "Courriel :")
        Me.LblAff_Feuille13.Text = ml_string(157, "Note :")
        Me.LblAff_Feuille2.Text = ml_string(146, "Ville :")
        Me.LblAff_Feuille3.Text = ml_string(147, "Prov/État :")
        Me.LblAff_Feuille4.Text = ml_string(148, "Pays :")
        Me.LblAff_Feuille5.Text = ml_string(149, "Code postal :")
        Me.LblAff_Feuille6.Text = ml_string(150, "Contacter :")
        Me.LblAff_Feuille7.Text = ml_string(151, "Tél. #1 :")
        Me.LblAff_Feuille8.Text = ml_string(152, "Tél. #2 :")
        Me.LblAff_Feuille9.Text = ml_string(153, "Télécopieur :")
        Me.OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")

    End Sub

    ''' <summary>
    ''' Subscribes to LanguageChanged after InitializeComponent, because ml_UpdateControls uses the
    ''' designer controls; the Disposed handler removes the subscription.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls
        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Option 1 of groups 16 and 17 uses the general rate and disables the matching rate box
    ''' (Txt_Feuille20/21); option 2 enables it. Option 1 of group 18 hides GroupBox19 and option 2
    ''' shows it. When neither button of a pair is checked, that control keeps its state.
    ''' </summary>
    Public Sub UpdateControles()
        If Me.RadioButton16_1.Checked Then
            Me.Txt_Feuille20.Enabled = False
        ElseIf Me.RadioButton16_2.Checked Then
            Me.Txt_Feuille20.Enabled = True
        End If
        If Me.RadioButton17_1.Checked Then
            Me.Txt_Feuille21.Enabled = False
        ElseIf Me.RadioButton17_2.Checked Then
            Me.Txt_Feuille21.Enabled = True
        End If
        If Me.RadioButton18_1.Checked Then
            Me.GroupBox19.Visible = False
        ElseIf Me.RadioButton18_2.Checked Then
            Me.GroupBox19.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Switching options raises CheckedChanged on both buttons of the pair, so this runs twice.
    ''' UpdateControles only sets states from the current selection, so the second run changes
    ''' nothing.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton16_1.CheckedChanged, RadioButton16_2.CheckedChanged, RadioButton17_1.CheckedChanged, RadioButton17_2.CheckedChanged, RadioButton18_1.CheckedChanged, RadioButton18_2.CheckedChanged
        UpdateControles()
    End Sub

    Private Sub Txt_Feuille0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.TextChanged

    End Sub

    ''' <summary>
    ''' Every time the form becomes visible, this rebuilds all field metadata, then runs
    ''' FillListeControles, FillLblAff_Feuille and LoadDataFeuille in that order. The later two
    ''' search the lists filled by the first. Hiding and showing the form again reloads the record
    ''' and discards unsaved input. gActionEnCours and the record key must be set before the form is
    ''' shown.
    ''' </summary>
    Private Sub Frm_ClientsAjoutModif_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then

            ' ReDim without Preserve empties the arrays, so every value is set again below.
            ReDim sChampsEditable(Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
            ReDim sTitreChampsEditable(Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
            ReDim sTypeChampsEditable(Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
            ReDim sTypeControleChampsEditable(Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
            ReDim sValEnCoursChampsEditable(Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
            ReDim sNomChampsSpeciaux(1)
            ReDim sValChampsSpeciaux(1)
            ReDim sTypeChampsSpeciaux(1)

            Dim i, j As Integer

            Me.Text = ml_string(165, "Ajout/modification de client")

            'Longueur maximale
            Me.Txt_Feuille0.MaxLength = 50
            ' These limits bound the input; the tax rate boxes Txt_Feuille20/21 accept at most 6
            ' characters.
            Me.Txt_Feuille1.MaxLength = 250
            Me.Txt_Feuille2.MaxLength = 50
            Me.Txt_Feuille3.MaxLength = 25
            Me.Txt_Feuille4.MaxLength = 25
            Me.Txt_Feuille5.MaxLength = 10
            Me.Txt_Feuille6.MaxLength = 75
            Me.Txt_Feuille7.MaxLength = 18
            Me.Txt_Feuille8.MaxLength = 18
            Me.Txt_Feuille9.MaxLength = 18
            Me.Txt_Feuille10.MaxLength = 50
            Me.Txt_Feuille11.MaxLength = 50
            Me.Txt_Feuille12.MaxLength = 200
            Me.Txt_Feuille13.MaxLength = 500
            Me.Txt_Feuille20.MaxLength = 6
            Me.Txt_Feuille21.MaxLength = 6

            'Champs correspondents
            Me.sChampsEditable(0) = "clNom"
            ' The index of each column name is the numeric suffix of its control name.
            Me.sChampsEditable(1) = "clAdresse"
            Me.sChampsEditable(2) = "clVille"
            Me.sChampsEditable(3) = "clProvEtat"
            Me.sChampsEditable(4) = "clPays"
            Me.sChampsEditable(5) = "clCodePostal"
            Me.sChampsEditable(6) = "clContact"
            Me.sChampsEditable(7) = "clTel1"
            Me.sChampsEditable(8) = "clTel2"
            Me.sChampsEditable(9) = "clFax"
            Me.sChampsEditable(10) = "clDescrTel1"
            Me.sChampsEditable(11) = "clDescrTel2"
            Me.sChampsEditable(12) = "clCourriel"
            Me.sChampsEditable(13) = "clNote"
            Me.sChampsEditable(14) = "clSolvable"
            Me.sChampsEditable(15) = "clInactif"
            Me.sChampsEditable(16) = "clTaxeUtilise1"
            Me.sChampsEditable(17) = "clTaxeUtilise2"
            Me.sChampsEditable(18) = "clModeCalculTaxeUtilise"
            Me.sChampsEditable(19) = "clModeCalculTaxe"
            Me.sChampsEditable(20) = "clTaxe1"
            Me.sChampsEditable(21) = "clTaxe2"

            'Titres
            Me.sTitreChampsEditable(0) = ml_string(316, "Nom :")
            ' Titles 19 to 21 are empty: field 19's choice is captioned through its radio buttons,
            ' and the rate boxes sit beside their radio buttons.
            Me.sTitreChampsEditable(1) = ml_string(145, "Adresse :")
            Me.sTitreChampsEditable(2) = ml_string(146, "Ville :")
            Me.sTitreChampsEditable(3) = ml_string(147, "Prov/État :")
            Me.sTitreChampsEditable(4) = ml_string(148, "Pays :")
            Me.sTitreChampsEditable(5) = ml_string(149, "Code postal :")
            Me.sTitreChampsEditable(6) = ml_string(150, "Contacter :")
            Me.sTitreChampsEditable(7) = ml_string(151, "Tél. #1 :")
            Me.sTitreChampsEditable(8) = ml_string(152, "Tél. #2 :")
            Me.sTitreChampsEditable(9) = ml_string(153, "Télécopieur :")
            Me.sTitreChampsEditable(10) = ml_string(154, "Descr. tél.#1 :")
            Me.sTitreChampsEditable(11) = ml_string(155, "Descr. tél.#2 :")
            Me.sTitreChampsEditable(12) = ml_string(156, "Courriel :")
            Me.sTitreChampsEditable(13) = ml_string(157, "Note :")
            Me.sTitreChampsEditable(14) = ml_string(158, "Non solvable")
            Me.sTitreChampsEditable(15) = ml_string(166, "Client inactif")
            Me.sTitreChampsEditable(16) = gLabelTaxe1
            Me.sTitreChampsEditable(17) = gLabelTaxe2
            Me.sTitreChampsEditable(18) = ml_string(944, "Mode de calcul ") & gLabelTaxe2
            Me.sTitreChampsEditable(19) = ("")
            Me.sTitreChampsEditable(20) = ("")
            Me.sTitreChampsEditable(21) = ("")

            'Déclaration des champs
            Me.sTypeChampsEditable(0) = "texte"
            ' Types drive conversion: "texte" is quoted, "bool" comes from a check box, "nombre2"
            ' goes through FormatValMoneyDBase, and the digits after "option" give the number of
            ' radio buttons.
            Me.sTypeChampsEditable(1) = "texte"
            Me.sTypeChampsEditable(2) = "texte"
            Me.sTypeChampsEditable(3) = "texte"
            Me.sTypeChampsEditable(4) = "texte"
            Me.sTypeChampsEditable(5) = "texte"
            Me.sTypeChampsEditable(6) = "texte"
            Me.sTypeChampsEditable(7) = "texte"
            Me.sTypeChampsEditable(8) = "texte"
            Me.sTypeChampsEditable(9) = "texte"
            Me.sTypeChampsEditable(10) = "texte"
            Me.sTypeChampsEditable(11) = "texte"
            Me.sTypeChampsEditable(12) = "texte"
            Me.sTypeChampsEditable(13) = "texte"
            Me.sTypeChampsEditable(14) = "bool"
            Me.sTypeChampsEditable(15) = "bool"
            Me.sTypeChampsEditable(16) = "option2"
            Me.sTypeChampsEditable(17) = "option2"
            Me.sTypeChampsEditable(18) = "option2"
            Me.sTypeChampsEditable(19) = "option2"
            Me.sTypeChampsEditable(20) = "nombre2"
            Me.sTypeChampsEditable(21) = "nombre2"

            'Déclaration des types de contrôle
            Me.sTypeControleChampsEditable(0) = "case_texte"
            ' Control kinds select the branch in LoadDataFeuille and
            ' RemplirTabl_sValEnCoursChampsEditable. "boutons_radio*" is matched with Like, so the
            ' trailing digit does not matter there.
            Me.sTypeControleChampsEditable(1) = "case_texte"
            Me.sTypeControleChampsEditable(2) = "case_texte"
            Me.sTypeControleChampsEditable(3) = "case_texte"
            Me.sTypeControleChampsEditable(4) = "case_texte"
            Me.sTypeControleChampsEditable(5) = "case_texte"
            Me.sTypeControleChampsEditable(6) = "case_texte"
            Me.sTypeControleChampsEditable(7) = "case_texte"
            Me.sTypeControleChampsEditable(8) = "case_texte"
            Me.sTypeControleChampsEditable(9) = "case_texte"
            Me.sTypeControleChampsEditable(10) = "case_texte"
            Me.sTypeControleChampsEditable(11) = "case_texte"
            Me.sTypeControleChampsEditable(12) = "case_texte"
            Me.sTypeControleChampsEditable(13) = "case_texte"
            Me.sTypeControleChampsEditable(14) = "case_a_cocher"
            Me.sTypeControleChampsEditable(15) = "case_a_cocher"
            Me.sTypeControleChampsEditable(16) = "boutons_radio2"
            Me.sTypeControleChampsEditable(17) = "boutons_radio2"
            Me.sTypeControleChampsEditable(18) = "boutons_radio2"
            Me.sTypeControleChampsEditable(19) = "boutons_radio2"
            Me.sTypeControleChampsEditable(20) = "case_texte"
            Me.sTypeControleChampsEditable(21) = "case_texte"

            'Déclaration des champs spéciaux
            Me.sNomChampsSpeciaux(0) = "clDateCreation"
            ' Both values are SQL literals ready to be placed in the INSERT.
            Me.sNomChampsSpeciaux(1) = "clCreePar"

            ' The creation date is taken when the form becomes visible, not when the record is
            ' saved.
            Me.sValChampsSpeciaux(0) = "" & FormatDateDBase(Now, "d") & ""
            Me.sValChampsSpeciaux(1) = "'" & CheckApos(ComputerUserName) & "'"

            Me.sTypeChampsSpeciaux(0) = "date"
            Me.sTypeChampsSpeciaux(1) = "texte"

            'Déclaration des groupes d'options boutons radios en tablant sur le fait que les champs options prennent le format, par exemple, option2
            Me.sListeGroupeOptions = New String(3, 2) {}
            i = 0
            For j = 0 To (Frm_ClientsAjoutModif.NB_ChampsEditable - 1)
                If Me.sTypeChampsEditable(j) Like "option*" Then
                    Me.sListeGroupeOptions(i, 1) = Val(Mid(Me.sTypeChampsEditable(j), 7, 2))
                    Me.sListeGroupeOptions(i, 2) = "GroupBox" & j.ToString
                    i += 1
                End If
            Next j
            ' Captions follow the row order above: the two tax labels, the calculation mode label,
            ' then an empty caption for GroupBox19.
            Me.sListeGroupeOptions(0, 0) = gLabelTaxe1
            Me.sListeGroupeOptions(1, 0) = gLabelTaxe2
            Me.sListeGroupeOptions(2, 0) = ml_string(944, "Mode de calcul ") & gLabelTaxe2
            Me.sListeGroupeOptions(3, 0) = ("")

            'Déclaration de TOUT les boutons radio par GroupBoxes (ici Txt_Feuille16, 17 et 18)
            Me.NB_TotalRadioButtonsFeuille = 0
            For j = 0 To (Me.NB_GroupeOptions - 1)
                ' The counts are stored as text and converted when summed: 2+2+2+2 = 8.
                Me.NB_TotalRadioButtonsFeuille += Me.sListeGroupeOptions(j, 1)
            Next j
            
            ' Eight rows (0 to 7), each with three columns.
            ReDim Me.sListeRadioButtons(Me.NB_TotalRadioButtonsFeuille - 1, 2)
            Dim k As Integer
            Dim m As Integer
            Dim n As Integer
            k = 0
            For m = 0 To (Me.NB_GroupeOptions - 1)
                n = Me.sListeGroupeOptions(m, 1)
                For j = 0 To (n - 1)
                    ' Position 9 of "GroupBox16" gives 16; button numbers run from 1 to the
                    ' group's count, so rows 0 to 7 are 16/1, 16/2, 17/1, 17/2, 18/1, 18/2, 19/1,
                    ' 19/2.
                    Me.sListeRadioButtons(k, 0) = Val(Mid(Me.sListeGroupeOptions(m, 2), 9, 2))
                    Me.sListeRadioButtons(k, 1) = j + 1
                    k = k + 1
                Next
            Next

            ' Captions are assigned by fixed row index, which assumes four groups of exactly two
            ' buttons in the order 16, 17, 18, 19.
            Me.sListeRadioButtons(0, 2) = ml_string(1036, "Utiliser le taux utilisé dans les paramètres généraux")
            Me.sListeRadioButtons(1, 2) = ml_string(1035, "Utiliser le taux spécifique suivant :")
            Me.sListeRadioButtons(2, 2) = ml_string(1036, "Utiliser le taux utilisé dans les paramètres généraux")
            Me.sListeRadioButtons(3, 2) = ml_string(1035, "Utiliser le taux spécifique suivant :")
            Me.sListeRadioButtons(4, 2) = ml_string(1033, "Utiliser celui configuré dans les paramètres généraux")
            Me.sListeRadioButtons(5, 2) = ml_string(1032, "Utiliser le mode de calcul spécifique suivant :")
            Me.sListeRadioButtons(6, 2) = gLabelTaxe2 & ml_string(1075, " = Sous-total * Taux ") & gLabelTaxe2                 '"TPS = Sous-total * Taux TPS"
            Me.sListeRadioButtons(7, 2) = gLabelTaxe2 & ml_string(1076, " = (Sous-total +  ") & gLabelTaxe1 & ml_string(1077, ") * Taux ") & gLabelTaxe2             '"TVQ = (Sous-total + TPS) * Taux TVQ"


            'Appel de la  SS qui remplit la ListeCasesTexte
            Call FillListeControles()

            'Appel de la SS qui rempli les Label
            Call FillLblAff_Feuille()

            'Appel de la  SS qui charge les données pour les champs "Texte"
            Call LoadDataFeuille()
        End If
    End Sub


End Class
