Imports MlRuntime
Imports System.Data.OleDb

Public Class Frm_PostesAjoutModif
    ' Numéro de la feuille appelante
    Dim FeuilleAppelante As New Frm_Postes
    ''' <summary>
    ''' Key of the row just inserted; RetQueryINSERTINTO sets it from a SELECT MAX and Enregistrer
    ''' reads it right after, so it stays 0 until an insert has run.
    ''' </summary>
    Dim NouvNoSeq As Integer = 0

    ''' <summary>
    ''' Count of editable fields; the arrays below get one slot in Load and every per-field loop
    ''' runs For I = 0 To 0 to match this single field.
    ''' </summary>
    Public Const NB_ChampsEditable As Integer = 1
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    ''' <summary>
    ''' Holds each field as a SQL literal ready to concatenate; it is only filled by
    ''' RemplirTabl_sValEnCoursChampsEditable just before a query is built.
    ''' </summary>
    Public sValEnCoursChampsEditable() As String

    ''' <summary>
    ''' Radio-button labelling tables read by FillLblRadButt: sListeGroupeOptions(I, 0) is a group
    ''' caption and (I, 2) a GroupBox name; sListeRadioButtons(K, 0) is a group index, (K, 1) an
    ''' option suffix and (K, 2) the button text. With NB_GroupeOptions at 0, the group loop reads
    ''' no entry.
    ''' </summary>
    Public Const NB_GroupeOptions As Integer = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String

    ''' <summary>
    ''' Table and key column used by every query this form builds; the key column also drives the
    ''' SELECT MAX that finds a new row's number.
    ''' </summary>
    Public sTable As String = "POSTES"
    Public sChampsRef As String = "poNoSeq"

    ''' <summary>
    ''' Shared reader: it is passed to LectureFBReader with a query, then Read is called on it
    ''' before values are taken by ordinal.
    ''' </summary>
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    ' Listes 
    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)

    ' Controle
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox


    ''' <summary>
    ''' Runs on every activation, not only the first, so focus goes back to the target field each
    ''' time the form regains the foreground.
    ''' </summary>
    Private Sub Frm_PostesAjoutModif_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Positionne le curseur
        SetFocusControle()
    End Sub

    ''' <summary>
    ''' Highlights the box while it has focus, and Leave restores white; sender is reached
    ''' late-bound through its BackColor property.
    ''' </summary>
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave
        sender.backcolor = Color.White
    End Sub

    ''' <summary>
    ''' Order matters: the field arrays must be set before titles are copied from
    ''' sTitreChampsEditable, and the control lists must exist before LoadDataFeuille searches them.
    ''' </summary>
    Private Sub Frm_PostesAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Variables 1 à laisser =========================================
        ReDim sChampsEditable(0)
        ReDim sTitreChampsEditable(0)
        ReDim sTypeChampsEditable(0)
        ReDim sTypeControleChampsEditable(0)
        ReDim sValEnCoursChampsEditable(0)

        ' Variables 2 à modifier =========================================
        sChampsEditable(0) = "poDescription"
        ' ml_string is called with a numeric key and a French default text, and the result becomes
        ' the field's title.
        sTitreChampsEditable(0) = ml_string(207, "Poste de travail :")
        sTypeChampsEditable(0) = "texte"
        sTypeControleChampsEditable(0) = "case_texte"
        ' ================================================================
        Me.Text = ml_string(243, "Ajout/modification de poste")
        ' =================================================================

        ' Listes des controles
        FillListeControles()
        ' Remplit les intitulés des champs
        FillLblAff_Feuille()
        ' Charge les données
        LoadDataFeuille()
    End Sub

    ''' <summary>
    ''' In edit mode (1), focuses the control of the field named by gChampsAModifier and selects all
    ''' its text so typing replaces it; in add mode (2), always starts on Txt_Feuille0. Controls are
    ''' found by name, e.g. field 0 of kind case_texte is Txt_Feuille0.
    ''' </summary>
    Sub SetFocusControle()
        Dim I As Integer
        Dim bFocus As Boolean

        If gActionEnCours = 1 Then
            For I = 0 To 0
                If sChampsEditable(I) = gChampsAModifier Then
                    bFocus = True
                Else
                    bFocus = False
                End If
                If sTypeControleChampsEditable(I) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & I.ToString Then
                            If bFocus Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(I) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & I.ToString Then
                            If bFocus Then
                                DateTimePick.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        ElseIf gActionEnCours = 2 Then
            Txt_Feuille0.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only direct children of the form are scanned, plus the children of each GroupBox found, so a
    ''' control inside any other container is not collected. A control must match both its type and
    ''' its name prefix: a TextBox named Txt_Feuille0 joins CasesTexte, while a TextBox with another
    ''' name is ignored.
    ''' </summary>
    Sub FillListeControles()
        ' Remplit les listes de controles à partir de la selection de type de données
        ' Devrait être lancé à l'entrée de la feuille
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()

        ' Remplit les listes de boutons de sorte à
        For Each Ctl In Me.Controls
            ' Case textes
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                CasesTexte.Add(Ctl)
                ' Cases à cocher
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(Ctl)
                ' boites images
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(Ctl)
                ' Date time picks
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                DateTimePicks.Add(Ctl)
                ' GroupBox
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(Ctl)
            End If
        Next

        ' Remplit les listes de boutons de sorte à
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                ' boites boutons radios
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next
    End Sub

    Sub LoadDataFeuille()
        Dim I As Integer
        Dim bFocus As Boolean
        Dim iVal As Integer

        If gActionEnCours = 1 Then
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Postes.NoSeqEnCours, 1, sChampsEditable, sTable, sChampsRef), Nothing)
            ' Only the first row returned is used.
            FBReader.Read()

            For I = 0 To 0
                If sChampsEditable(I) = gChampsAModifier Then
                    bFocus = True
                Else
                    bFocus = False
                End If
                If sTypeControleChampsEditable(I) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & I.ToString Then
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(I), FBReader, I)
                            If bFocus Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                            End If
                            Exit For
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(I) = "datetime_picker" Then
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & I.ToString Then
                            DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(I), FBReader, I)
                            Select Case sTypeChampsEditable(I)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' Drops the seconds from the locale's time pattern, e.g.
                                    ' HH:mm:ss becomes HH:mm, so the picker shows only hours and
                                    ' minutes.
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

                ' Cases à cocher
                If sTypeControleChampsEditable(I) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & I.ToString Then
                            ' The column is compared with "1"; any other value leaves the box
                            ' unchecked, matching the 1/0 written back on save.
                            If FBReader.GetValue(I) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Boutons radio
                If sTypeControleChampsEditable(I) Like "boutons_radio*" Then
                    ' The stored integer picks the option: value 2 in field 0 checks
                    ' RadioButton0_2 inside GroupBox0.
                    iVal = FBReader.GetValue(I)
                    ' Groupbox
                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & I.ToString Then
                            ' Boutons radio
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & I.ToString & "_" & iVal.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If

                ' Boites image
                If sTypeControleChampsEditable(I) = "boite_image" Then
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & I.ToString Then
                            Try
                                PicBox.Image = System.Drawing.Image.FromFile(FBReader.GetString(I))
                            Catch
                                PicBox.Image = Nothing
                            End Try
                            Exit For
                        End If
                    Next
                End If
            Next

        ElseIf gActionEnCours = 2 Then
            ' Réinitialise les variables des controles à des valeurs pas defaut
            ' Cases textes
            For Each Txt In CasesTexte
                If Txt.Name Like "Txt_Feuille*" Then
                    Txt.Text = ""
                End If
            Next

            ' Date time picks
            For Each DateTimePick In DateTimePicks
                ' Pickers whose name contains _Time keep their designer format. The field index
                ' comes from characters 15–16, after the 14-letter prefix, so DateTimePicker0
                ' gives index 0.
                If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then ' Pas d'heure !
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
                ' Every picker, _Time ones included, starts at the current date and time.
                DateTimePick.Value = Now
            Next

            ' Cases à cocher
            For Each Chk In CasesACocher
                If Chk.Name Like "ChkBox*" Then
                    Chk.Checked = False
                End If
            Next

            ' Boites image
            For Each PicBox In BoitesImage
                If PicBox.Name Like "PictureBox*" Then
                    PicBox.Image = Nothing
                End If
            Next

            ' Boutons radio
            For Each GroupBox In GroupBoxes
                If (GroupBox.Name Like "GroupBox*") Then
                    ' Characters 9–10 follow the 8-letter GroupBox prefix, so GroupBox3 yields 3
                    ' and RadioButton3_1 becomes the default choice.
                    iVal = Val(Mid(GroupBox.Name, 9, 2))
                    For Each RadButt In BoutonsRadio
                        If RadButt.Name = "RadioButton" & iVal.ToString & "_1" Then
                            RadButt.Checked = True
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies titles from sTitreChampsEditable by matching the trailing field index in the control
    ''' name, so LblAff_Feuille0 and ChkBox0 both get field 0's title; only direct children of the
    ''' form are visited.
    ''' </summary>
    Public Sub FillLblAff_Feuille()
        Dim Ctl As Control, I As Integer
        ' Remplit les labels d'intitulé de champs selon ce qui a été rempli dans sTitreChampsEditable()
        For Each Ctl In Me.Controls
            If Ctl.Name Like "LblAff_Feuille*" Then
                For I = 0 To 0
                    If Ctl.Name Like "LblAff_Feuille" & I.ToString Then
                        Ctl.Text = sTitreChampsEditable(I)
                    End If
                Next
            End If
            If Ctl.Name Like "ChkBox*" Then
                For I = 0 To 0
                    If Ctl.Name Like "ChkBox" & I.ToString Then
                        Ctl.Text = sTitreChampsEditable(I)
                    End If
                Next
            End If
        Next

        ' Libellés des boutons radio
        FillLblRadButt()
    End Sub

    ''' <summary>
    ''' Captions each GroupBox and its radio buttons from the lookup tables. The group index L comes
    ''' from the GroupBox name, and a button named RadioButtonL_V gets the text of the table row
    ''' whose group is L and whose suffix is V.
    ''' </summary>
    Sub FillLblRadButt()
        Dim Ctl As Control, CtlBase As Control
        Dim I, J, K, L As Integer

        ' Remplit les labels des boutons radio
        For Each CtlBase In Me.Controls
            If CtlBase.Name Like "GroupBox*" Then
                L = Val(Mid(CtlBase.Name, 9, 2))
                For I = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(I, 2) = CtlBase.Name Then
                        CtlBase.Text = sListeGroupeOptions(I, 0)
                        J = I
                        Exit For
                    End If
                Next
                For Each Ctl In CtlBase.Controls
                    If Ctl.Name Like "RadioButton" & L.ToString & "_*" Then
                        For K = 0 To NB_TotalRadioButtonsFeuille - 1
                            If Ctl.Name = "RadioButton" & L.ToString & "_" & sListeRadioButtons(K, 1) And _
                                sListeRadioButtons(K, 0) = L Then
                                Ctl.Text = sListeRadioButtons(K, 2)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Signals cancellation through gAnnulation and closes without touching the database.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        gAnnulation = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds, runs and returns the INSERT, then reads back the highest key so Enregistrer can
    ''' select or report the new row; fields of data type image are left out of the value list.
    ''' </summary>
    Function RetQueryINSERTINTO()
        Dim I As Integer
        Dim sListeValeurs As String = ""

        ' Remplit la table avec les valeurs actuelles des controles
        RemplirTabl_sValEnCoursChampsEditable()

        ' Prepare la liste des valeurs à insérer
        For I = 0 To 0
            If sTypeChampsEditable(I) <> "image" Then
                If I < 0 Then
                    sListeValeurs &= sValEnCoursChampsEditable(I) & ", "
                ElseIf I = 0 Then
                    sListeValeurs &= sValEnCoursChampsEditable(I)
                End If
            End If
        Next

        ' Corrige la virgule supplémentaire
        If Mid(sListeValeurs, Len(sListeValeurs) - 1, 1) = "," Then
            sListeValeurs = Mid(sListeValeurs, 1, Len(sListeValeurs) - 2) & " "
        End If

        ' Retourne l'Insert
        RetQueryINSERTINTO = "INSERT INTO " & sTable & " (" & RetListeChamps(1, sChampsEditable, sTypeChampsEditable, "", True) & ") VALUES(" & sListeValeurs & ")"

        ' Execute le INSERT
        ExecuteQuery(RetQueryINSERTINTO)

        ' Récupère le dernier numéro enregistré
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)
        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)
    End Function

    ''' <summary>
    ''' Converts each field's control into a SQL literal: text and image paths are quoted after
    ''' CheckApos, money and number fields go through FormatValMoneyDBase, times are quoted,
    ''' checkboxes become 1 or 0, and radio groups give the checked option's number.
    ''' </summary>
    Sub RemplirTabl_sValEnCoursChampsEditable()
        Dim I As Integer, J As Integer

        ' Pour chaque champ éditable
        For I = 0 To 0
            ' Case de texte
            If sTypeControleChampsEditable(I) = "case_texte" Then
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & I.ToString Then
                        If sTypeChampsEditable(I) = "texte" Then
                            sValEnCoursChampsEditable(I) = "'" & CheckApos(Txt.Text) & "'"
                        ElseIf sTypeChampsEditable(I) Like "argent*" Then
                            sValEnCoursChampsEditable(I) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(I) Like "nombre*" Then
                            sValEnCoursChampsEditable(I) = FormatValMoneyDBase(Txt.Text)
                        ElseIf sTypeChampsEditable(I) Like "chemin_image" Then
                            sValEnCoursChampsEditable(I) = "'" & CheckApos(Txt.Text) & "'"
                        End If
                    End If
                Next
            End If

            ' Date time pickers
            If sTypeControleChampsEditable(I) = "datetime_picker" Then
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & I.ToString Then
                        Select Case sTypeChampsEditable(I)
                            Case "heure"
                                ' e.g. 14:05 is stored as '14:05', while heure:ss uses the long
                                ' time pattern instead.
                                sValEnCoursChampsEditable(I) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(I) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(I) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select
                    End If
                Next
            End If

            ' Case à cocher
            If sTypeControleChampsEditable(I) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & I.ToString Then
                        If Chk.Checked = True Then
                            sValEnCoursChampsEditable(I) = "1"
                        Else
                            sValEnCoursChampsEditable(I) = "0"
                        End If
                    End If
                Next
            End If

            ' Boutons radio
            If sTypeControleChampsEditable(I) Like "boutons_radio*" Then
                J = I
                ' Groupbox
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & I.ToString Then
                        ' Boutons radio
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & I.ToString & "_*" Then
                                ' With a one-digit group index the option sits at characters
                                ' 14–15, so RadioButton0_3 gives 3. With a two-digit group,
                                ' RadioButton10_3 gives "_3", whose Val is 0, so characters 15–16
                                ' are read instead, again giving 3.
                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                                    sValEnCoursChampsEditable(I) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                Else
                                    sValEnCoursChampsEditable(I) = Val(Mid(RadButt.Name, 15, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If

            ' Boites images
            If sTypeControleChampsEditable(I) = "boite_image" Then
                If sTypeChampsEditable(I) = "image" Then
                    ' Image fields store the column name itself, and both query builders skip data
                    ' type image, so this value is not written.
                    sValEnCoursChampsEditable(I) = sChampsEditable(I)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same conversion as the insert, but as column = value pairs; the WHERE clause selects the row
    ''' by gNoSeqEnCours.
    ''' </summary>
    Function RetQueryUPDATE()
        Dim I As Integer
        Dim sListeValeurs As String = ""

        ' Remplit la table avec les valeurs actuelles des controles
        RemplirTabl_sValEnCoursChampsEditable()

        ' Prepare la liste des valeurs à mettre à jour
        For I = 0 To 0
            If sTypeChampsEditable(I) <> "image" Then
                If I < 0 Then
                    sListeValeurs &= sChampsEditable(I) & " = " & sValEnCoursChampsEditable(I) & ", "
                ElseIf I = 0 Then
                    sListeValeurs &= sChampsEditable(I) & " = " & sValEnCoursChampsEditable(I)
                End If
            End If
        Next

        ' Corrige la virgule supplémentaire
        If Mid(sListeValeurs, Len(sListeValeurs) - 1, 1) = "," Then
            sListeValeurs = Mid(sListeValeurs, 1, Len(sListeValeurs) - 2) & " "
        End If

        ' Retourne l'Update
        RetQueryUPDATE = "UPDATE " & sTable & " SET " & sListeValeurs & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString

        ' Execute le UPDATE
        ExecuteQuery(RetQueryUPDATE)
    End Function

    Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' Add (2) inserts, then either hands the new key back through gNoPosteSelEnCours when
    ''' bProvFrm_EmployesAjoutModif is set, or refreshes the Frm_Postes grid with NouvNoSeq. Edit
    ''' (1) updates and refreshes. Any other gActionEnCours value does nothing and leaves the form
    ''' open.
    ''' </summary>
    Public Sub Enregistrer()
        ' Lance les bonnes fonctions correspondantes
        If gActionEnCours = 2 Then ' Ajout
            RetQueryINSERTINTO()
            If bProvFrm_EmployesAjoutModif Then
                gNoPosteSelEnCours = NouvNoSeq
            Else
                Frm_Postes.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
            End If
            Me.Close()
        ElseIf gActionEnCours = 1 Then ' Modif
            RetQueryUPDATE()
            Frm_Postes.RefreshGrid(True, True, False, False, 0, 0)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter (character 13) in the description box saves at once, the same as the save button.
    ''' </summary>
    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub


#Region " Interface multilingue "
    ''' <summary>
    ''' Re-applies translated captions whenever MlRuntime raises LanguageChanged.
    ''' </summary>
    Private Sub ml_UpdateControls()
        ' Traduction du formulaire en cours
        Me.Text = ml_string(243, "Ajout/modification de poste")
        btnAnnuler.Text = ml_string(22, "Annuler")
        btnEnregistrer.Text = ml_string(23, "Enregistrer")
        LblAff_Feuille0.Text = ml_string(21, "Postes de travail :")
        OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")
    End Sub

    ''' <summary>
    ''' Subscribes to the shared LanguageChanged event; the matching RemoveHandler in Disposed keeps
    ''' the event from holding and calling a disposed form.
    ''' </summary>
    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_PostesAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

End Class
