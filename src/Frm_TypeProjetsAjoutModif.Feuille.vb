' Fills and focuses the controls of a record entry form, where each editable field index i is tied
' to a control whose name ends in i (Txt_Feuille, DateTimePicker, ChkBox, ComboBox, PictureBox, or
' GroupBox holding RadioButton{i}_{value}). FillListeControles collects those controls into shared
' lists, which LoadDataFeuille and SetFocusControle then search by name, so it must run before
' them. The mode is set by gActionEnCours. Mode 1 reads the current record and focuses the field
' named in gChampsAModifier. Mode 2 fills in default values for a new record and focuses the first
' text box. FillLblAff_Feuille separately writes the field titles onto labels and check box
' captions.
Imports System.Data.OleDb
Partial Public Class Frm_TypeProjetsAjoutModif
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In edit mode, gives focus to the control of the field whose name equals gChampsAModifier.
    ''' The field's control type in sTypeControleChampsEditable decides which list is searched. A
    ''' field whose control was not collected, or whose type is none of the three handled here, gets
    ''' no focus.
    ''' </summary>
    Public Sub SetFocusControle()

        If gActionEnCours = 1 Then

            Dim i As Integer
            Dim bTrouve As Boolean

            ' Every index is visited even after a match, and bTrouve is recomputed on each pass,
            ' so only the matching index takes focus; if several names matched, the last one would
            ' end with focus.
            For i = 0 To NB_ChampsEditable - 1

                If sChampsEditable(i) = gChampsAModifier Then
                    bTrouve = True
                Else
                    bTrouve = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If bTrouve Then
                                ' SelectionStart is set before the length, so the whole text ends
                                ' up selected when the field gets focus.
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            ' The search stops at the first control named for this index, whether
                            ' or not it was focused.
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            If bTrouve Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            If bTrouve Then
                                ComboBox.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

            Next

        ElseIf gActionEnCours = 2 Then
            ' Txt_Feuille0 is referenced directly rather than through CasesTexte, so this branch
            ' does not depend on the lists being filled.
            Txt_Feuille0.Focus() ' Gère aussi le cas d'une fiche vierge en ajout de feuil2(en une seule fois)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds all seven control lists from scratch; clearing first keeps repeated calls from
    ''' adding duplicates. A control is kept only when both its type and its name prefix match, so a
    ''' TextBox named otherwise is ignored.
    ''' </summary>
    Public Sub FillListeControles()
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()
        ' First pass: only controls sitting directly on the form.
        For Each Ctl In Controls
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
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

        Dim C, C2, C3 As Control
        ' Si les controles sont dans un Groupbox qui lui est directement sur l'interface:
        For Each C In Controls
            ' Only direct children of a TabPage are collected; controls inside a GroupBox on a tab
            ' page are not, though that GroupBox itself is added.
            If C.Name Like "TabControl*" Then
                For Each C2 In C.Controls
                    If C2.Name Like "TabPage*" Then
                        For Each C3 In C2.Controls
                            If TypeOf C3 Is TextBox And C3.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(C3)
                            ElseIf TypeOf C3 Is CheckBox And C3.Name Like "ChkBox*" Then
                                CasesACocher.Add(C3)
                            ElseIf TypeOf C3 Is PictureBox And C3.Name Like "PictureBox*" Then
                                BoitesImage.Add(C3)
                            ElseIf TypeOf C3 Is DateTimePicker And C3.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(C3)
                            ElseIf TypeOf C3 Is GroupBox And C3.Name Like "GroupBox*" Then
                                GroupBoxes.Add(C3)
                            ElseIf TypeOf C3 Is ComboBox And C3.Name Like "ComboBox*" Then
                                ComboBoxes.Add(C3)
                            End If

                        Next
                    End If
                Next
            End If
            ' Direct children of a top-level GroupBox, one level deep; a nested GroupBox found
            ' here is added too, so the last loop can gather its radio buttons.
            If C.Name Like "GroupBox*" Then
                For Each C2 In C.Controls
                    If TypeOf C2 Is TextBox And C2.Name Like "Txt_Feuille*" Then
                        CasesTexte.Add(C2)
                    ElseIf TypeOf C2 Is CheckBox And C2.Name Like "ChkBox*" Then
                        CasesACocher.Add(C2)
                    ElseIf TypeOf C2 Is PictureBox And C2.Name Like "PictureBox*" Then
                        BoitesImage.Add(C2)
                    ElseIf TypeOf C2 Is DateTimePicker And C2.Name Like "DateTimePicker*" Then
                        DateTimePicks.Add(C2)
                    ElseIf TypeOf C2 Is GroupBox And C2.Name Like "GroupBox*" Then
                        GroupBoxes.Add(C2)
                    ElseIf TypeOf C2 Is ComboBox And C2.Name Like "ComboBox*" Then
                        ComboBoxes.Add(C2)
                    End If
                Next
            End If
        Next

        ' Runs after both passes so GroupBoxes from tab pages are included; radio buttons are
        ' taken only as direct children of collected GroupBoxes, so buttons placed directly on the
        ' form or a tab page are never listed.
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Loads the form's values: in mode 1 from the stored record, in mode 2 from the per-field
    ''' defaults in sValAjoutParDefautChampsEditable. Each value goes to the control chosen by the
    ''' field's control type and index suffix.
    ''' </summary>
    Public Sub LoadDataFeuille()

        If gActionEnCours = 1 Then
            ' The query is built from the same sChampsEditable array, so reader column i holds
            ' field i; every GetValue(i) and FormatChampsDBase(..., i) below relies on that
            ' ordering. The record is chosen by Frm_TypeProjets.NoSeqEnCours.
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_TypeProjets.NoSeqEnCours, NB_ChampsEditable, sChampsEditable, sTable, sChampsRef), Nothing)
            ' Only the first row is read; all fields come from it.
            FBReader.Read()
            Dim i As Integer
            Dim CaseEnCours As Integer
            Dim bTrouve As Boolean
            Dim CurrentOptRadio As Integer

            For i = 0 To NB_ChampsEditable - 1

                If sChampsEditable(i) = gChampsAModifier Then
                    bTrouve = True
                Else
                    bTrouve = False
                End If

                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            ' FormatChampsDBase turns the column into display text according to
                            ' the field's data type in sTypeChampsEditable.
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            If bTrouve Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Dates
                If sTypeControleChampsEditable(i) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                            ' FormatChampsDBase returns the text "NULL" for an empty date, which
                            ' is the marker tested here.
                            If FormatChampsDBase(sTypeChampsEditable(i), FBReader, i) = "NULL" Then
                                ' An empty date still needs a valid Value to display, so the
                                ' picker is set to the current time and unchecked.
                                DateTimePick.Value = Date.Now.ToString
                                DateTimePick.Checked = False
                            Else
                                DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(i), FBReader, i)
                            End If
                            ' Example: with a locale time format of "HH:mm:ss", a field typed
                            ' "heure" gets the custom format "HH:mm" and hides seconds, while
                            ' "heure:ss" uses the standard Time format with seconds.
                            Select Case sTypeChampsEditable(i)
                                Case "date" : DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString(), ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss" : DateTimePick.Format = DateTimePickerFormat.Time
                            End Select
                            If bTrouve Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Cases à cocher
                If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & i.ToString Then
                            ' Only a stored value equal to 1 checks the box; anything else,
                            ' including 0, clears it.
                            If FBReader.GetValue(i) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Boutons radio
                If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                    ' The stored value picks the button by name suffix: field 3 holding 2 checks
                    ' RadioButton3_2. If no button has that name, nothing is changed.
                    CurrentOptRadio = FBReader.GetValue(i)

                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & i.ToString Then
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & i.ToString & "_" & CurrentOptRadio.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next

                End If

                ' Image
                If sTypeControleChampsEditable(i) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & i.ToString Then
                            ' The previous image is detached and disposed before a new load, so
                            ' reloading a record does not keep old bitmaps alive.
                            Dim OldImage As System.Drawing.Image = PicBox.Image
                            PicBox.Image = Nothing
                            If OldImage IsNot Nothing Then OldImage.Dispose()
                            Try
                                ' The column holds a file path. Copying into a new Bitmap lets the
                                ' Using block dispose the image from Image.FromFile, which keeps
                                ' its file locked while alive. Any failure, such as a missing file
                                ' or a bad path, leaves the box empty.
                                Using Img As System.Drawing.Image = System.Drawing.Image.FromFile(FBReader.GetString(i))
                                    PicBox.Image = New System.Drawing.Bitmap(Img)
                                End Using
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If

                ' combobox
                If sTypeControleChampsEditable(i) = "combobox" Then
                    For Each ComboBox In ComboBoxes
                        If ComboBox.Name = "ComboBox" & i.ToString Then
                            ' There is no early exit, so if several items share the stored value
                            ' the last one is selected; if none matches, the previous selection
                            ' stays.
                            For CaseEnCours = 0 To ComboBox.Items.Count - 1
                                If FBReader.GetValue(i) = DirectCast(ComboBox.Items(CaseEnCours), ValueDescriptionPair).Value Then
                                    ComboBox.SelectedIndex = CaseEnCours
                                End If
                            Next
                        End If
                    Next
                End If

            Next

        ElseIf gActionEnCours = 2 Then
            ' Add mode: controls get the per-field defaults. The loops have no early exit, so
            ' every control whose name matches the index is updated.
            Dim i As Integer
            Dim CurrentOptRadio As Integer
            For i = 0 To NB_ChampsEditable - 1
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & i.ToString Then
                        Txt.Text = sValAjoutParDefautChampsEditable(i)
                    End If
                Next
                For Each DateTimePick In DateTimePicks
                    ' "DateTimePicker" is 14 characters long, so Mid$ from position 15 reads up to
                    ' two index digits: DateTimePicker12 gives 12, the same as i since the name
                    ' matched exactly.
                    If DateTimePick.Name = "DateTimePicker" & i.ToString And InStr(DateTimePick.Name, "_Time") = 0 Then
                        Select Case sTypeChampsEditable(CInt(Val(Mid$(DateTimePick.Name, 15, 2))))
                            Case "date" : DateTimePick.Format = DateTimePickerFormat.Short
                            Case "heure"
                                DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString(), ":ss", "")
                                DateTimePick.Format = DateTimePickerFormat.Custom
                            Case "heure:ss" : DateTimePick.Format = DateTimePickerFormat.Time
                        End Select
                    End If
                    If DateTimePick.Name = "DateTimePicker" & i.ToString Then
                        ' A "NULL" default shows the picker's check box and leaves it cleared. Any
                        ' other default goes through CDate, so it must be valid date text or CDate
                        ' throws.
                        If sValAjoutParDefautChampsEditable(i) = "NULL" Then ' Date sans valeur
                            DateTimePick.ShowCheckBox = True
                            DateTimePick.Checked = False
                        Else
                            DateTimePick.Value = CDate(sValAjoutParDefautChampsEditable(i))
                        End If
                    End If
                Next

                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        ' The default must be numeric text for CDbl. "0" clears the box; any other
                        ' number, such as "1" or "-1", checks it.
                        If CDbl(sValAjoutParDefautChampsEditable(i)) = 0 Then
                            Chk.Checked = False
                        Else
                            Chk.Checked = True
                        End If
                    End If
                Next

                For Each PicBox In BoitesImage
                    If PicBox.Name = "PictureBox" & i.ToString Then
                        ' A new record starts without an image.
                        PicBox.Image = Nothing
                    End If
                Next

                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        ' "GroupBox" has 8 characters, so Mid$ from position 9 yields the index:
                        ' GroupBox4 gives 4. With a default of "2", RadioButton4_2 is checked.
                        CurrentOptRadio = Val(Mid$(GroupBox.Name, 9, 2))
                        For Each RadButt In BoutonsRadio
                            If RadButt.Name = "RadioButton" & CurrentOptRadio.ToString & "_" & sValAjoutParDefautChampsEditable(i) Then
                                RadButt.Checked = True
                            End If
                        Next
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes each field's title from sTitreChampsEditable onto the label LblAff_Feuille{i} and the
    ''' check box ChkBox{i}. A Like pattern without wildcard characters is an exact match, so
    ''' LblAff_Feuille1 is not matched by LblAff_Feuille10.
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        Dim C, C2, C3 As Control
        Dim i As Integer

        For Each C In Controls
            ' Si les labels sont dans un Groupbox qui lui est directement sur l'interface:
            If C.Name Like "TabControl*" Then
                For Each C2 In C.Controls
                    If C2.Name Like "TabPage*" Then
                        For Each C3 In C2.Controls
                            If C3.Name Like "LblAff_Feuille*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If C3.Name Like "LblAff_Feuille" & i.ToString Then
                                        C3.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                            If C3.Name Like "ChkBox*" Then
                                For i = 0 To NB_ChampsEditable - 1
                                    If C3.Name Like "ChkBox" & i.ToString Then
                                        C3.Text = sTitreChampsEditable(i)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            ' Inside a top-level GroupBox only labels get titles; check box captions there are
            ' left as they are.
            If C.Name Like "GroupBox*" Then
                For Each C2 In C.Controls
                    If C2.Name Like "LblAff_Feuille*" Then
                        For i = 0 To NB_ChampsEditable - 1
                            If C2.Name Like "LblAff_Feuille" & i.ToString Then
                                C2.Text = sTitreChampsEditable(i)
                            End If
                        Next
                    End If
                Next
            End If

            If C.Name Like "LblAff_Feuille*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If C.Name Like "LblAff_Feuille" & i.ToString Then
                        C.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If

            If C.Name Like "ChkBox*" Then
                For i = 0 To NB_ChampsEditable - 1
                    If C.Name Like "ChkBox" & i.ToString Then
                        C.Text = sTitreChampsEditable(i)
                    End If
                Next
            End If

        Next

        ' Runs once after all titles are written.
        FillLblRadButt()
    End Sub
End Class
