'microline magic begin dpi
'microline magic end dpi
Imports MlRuntime
Imports System
Imports System.ComponentModel
Imports System.Data

''' <summary>
''' Provides the add and edit dialog for one measurement-unit record, with a single text field bound
''' to column umNomUnite of table UniteMesure. On load it sizes the parallel field arrays, collects
''' the form's controls into typed lists, and either fills them from the selected row
''' (gActionEnCours = 1) or clears them (gActionEnCours = 2). Fields and controls are linked only by
''' index: field i is shown in the control named with suffix i, such as Txt_Feuille0. On save it
''' reads the controls back into quoted SQL literals, runs an INSERT or an UPDATE, refreshes the
''' grid of Frm_UniteMesure and closes.
''' </summary>
Public Class Frm_UniteMesureAjoutModif

  Dim FeuilleAppelante As New Frm_UniteMesure
  ''' <summary>
  ''' Key of the newly inserted row; RetQueryINSERTINTO sets it and Enregistrer passes it to
  ''' RefreshGrid, so the insert must run first.
  ''' </summary>
  Dim NouvNoSeq As Integer = 0

  ''' <summary>
  ''' Sizes every field array in Load and bounds every field loop; index i of each array belongs to
  ''' the controls whose names end in i.
  ''' </summary>
  Public Const NB_ChampsEditable = 1 'Les champs à modifier seront affichés sur cette feuille
  Public sChampsEditable() As String
  Public sTitreChampsEditable() As String
  Public sTypeChampsEditable() As String
  Public sTypeControleChampsEditable() As String
  Public sValEnCoursChampsEditable() As String 'Valeur à modifier

  ''' <summary>
  ''' With zero groups, the group-title loop in FillLblRadButt never runs.
  ''' </summary>
  Public Const NB_GroupeOptions = 0 'Lorsque des 'Option Button' existent DANS LE GRID
  Dim NB_TotalRadioButtonsFeuille As Integer
  ''' <summary>
  ''' Row layout as read by FillLblRadButt: column 0 is the group number, column 1 the option
  ''' number, column 2 the caption.
  ''' </summary>
  Public sListeRadioButtons(,) As Object 'Toute la liste des valeurs des RadioButtons de la feuille
  ''' <summary>
  ''' Column 0 holds the group title and column 2 the GroupBox name it applies to.
  ''' </summary>
  Public sListeGroupeOptions(,) As String 'Lorsque des 'Option Button' existent DANS LE GRID

  Public sTable As String = "UniteMesure"
  Public sChampsRef As String = "umNoSeq"

  ''' <summary>
  ''' Shared by the load path and by the key lookup after an insert; each use reads a single row.
  ''' </summary>
  Dim FBReader As OleDb.OleDbDataReader
  Dim FbComm As New OleDb.OleDbCommand

  Dim CasesTexte As List(Of System.Windows.Forms.TextBox) = New List(Of System.Windows.Forms.TextBox)
  Dim CasesACocher As List(Of System.Windows.Forms.CheckBox) = New List(Of System.Windows.Forms.CheckBox)
  Dim BoitesImage As List(Of System.Windows.Forms.PictureBox) = New List(Of System.Windows.Forms.PictureBox)
  Dim DateTimePicks As List(Of System.Windows.Forms.DateTimePicker) = New List(Of System.Windows.Forms.DateTimePicker)
  Dim BoutonsRadio As List(Of System.Windows.Forms.RadioButton) = New List(Of System.Windows.Forms.RadioButton)
  Dim GroupBoxes As List(Of System.Windows.Forms.GroupBox) = New List(Of System.Windows.Forms.GroupBox)

  ''' <summary>
  ''' Loop variables kept at class level and reused by the For Each loops below, so after a loop
  ''' each one holds the last control it visited.
  ''' </summary>
  Dim Ctl As Control
  Dim Txt As TextBox
  Dim Chk As CheckBox
  Dim PicBox As PictureBox
  Dim DateTimePick As DateTimePicker
  Dim RadButt As RadioButton
  Dim GroupBox As GroupBox


  ''' <summary>
  ''' Runs on every activation, not only the first, so coming back to the dialog puts the focus back
  ''' on the edited field.
  ''' </summary>
  Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles MyBase.Activated

    SetFocusControle()

  End Sub

  ''' <summary>
  ''' Highlights the text box while it has focus; Leave below restores white.
  ''' </summary>
  Private Sub Txt_Feuille0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter
    sender.backcolor = Color.LightGoldenrodYellow
  End Sub

  Private Sub Txt_Feuille0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave
    sender.backcolor = Color.White
  End Sub

  ''' <summary>
  ''' Order matters: the arrays must be sized and described before FillListeControles and
  ''' LoadDataFeuille read them, and the control lists must be filled before LoadDataFeuille
  ''' searches them. sTitreChampsEditable is sized here but left empty.
  ''' </summary>
  Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles MyBase.Load
    'A REAJUSTER DANS CHAQUE FENETRE DUPLIQUEE: EDITABLE
    ReDim sChampsEditable(NB_ChampsEditable - 1)
    ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
    ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
    ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
    ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)

    sChampsEditable(0) = "umNomUnite"
    sTypeChampsEditable(0) = "texte" 'Date, Heure, Heure:ss, Texte, Chemin_Fichier, Chemin_Image, Argent, Nombre, Alpha_Nombre
    sTypeControleChampsEditable(0) = "case_texte"

    FillListeControles()

    LoadDataFeuille()

  End Sub

  ''' <summary>
  ''' In edit mode, focuses the control of the field named by gChampsAModifier and selects all its
  ''' text, so typing replaces the old value. In add mode it focuses the first text box.
  ''' </summary>
  Sub SetFocusControle()
    Dim Index As Integer
    Dim FocusOK As Boolean

    If gActionEnCours = 1 Then 'Modif
      For Index = 0 To NB_ChampsEditable - 1
        If sChampsEditable(Index) = gChampsAModifier Then
          FocusOK = True
        Else
          FocusOK = False
        End If

        If sTypeControleChampsEditable(Index) = "case_texte" Then
          For Each Txt In CasesTexte
            If Txt.Name = "Txt_Feuille" & Index.ToString Then
              If FocusOK = True Then
                Txt.SelectionStart = 0
                Txt.SelectionLength = Txt.Text.Length
                Txt.Focus()
              End If
              Exit For
            End If
          Next Txt
        End If

        If sTypeControleChampsEditable(Index) = "datetime_picker" Then
          For Each DateTimePick In DateTimePicks
            If DateTimePick.Name = "DateTimePicker" & Index.ToString Then
              If FocusOK = True Then
                DateTimePick.Focus()
              End If
              Exit For
            End If
          Next DateTimePick
        End If
      Next Index
    ElseIf gActionEnCours = 2 Then 'Ajout, on place le focus sur le premier champs
      Txt_Feuille0.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Rebuilds the typed control lists from scratch so they never hold duplicates; the other methods
  ''' find controls by name only through these lists.
  ''' </summary>
  Sub FillListeControles()
    CasesTexte.Clear()
    CasesACocher.Clear()
    BoitesImage.Clear()
    DateTimePicks.Clear()
    GroupBoxes.Clear()
    BoutonsRadio.Clear()

    ' Only direct children of the form are scanned, so a field control inside a panel would not be
    ' found; radio buttons are handled separately below.
    For Each Ctl In Me.Controls
      If TypeOf (Ctl) Is System.Windows.Forms.TextBox And Ctl.Name Like "Txt_Feuille*" Then
        CasesTexte.Add(Ctl)
      ElseIf TypeOf (Ctl) Is System.Windows.Forms.CheckBox And Ctl.Name Like "ChkBox*" Then
        CasesACocher.Add(Ctl)
      ElseIf TypeOf (Ctl) Is System.Windows.Forms.PictureBox And Ctl.Name Like "PictureBox*" Then
        BoitesImage.Add(Ctl)
      ElseIf TypeOf (Ctl) Is System.Windows.Forms.DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
        DateTimePicks.Add(Ctl)
      ElseIf TypeOf (Ctl) Is System.Windows.Forms.GroupBox And Ctl.Name Like "GroupBox*" Then
        GroupBoxes.Add(Ctl)
      End If
    Next Ctl

    ' Radio buttons are collected only from inside the group boxes found above.
    For Each GroupBox In GroupBoxes
      For Each Ctl In GroupBox.Controls
        If TypeOf (Ctl) Is System.Windows.Forms.RadioButton And Ctl.Name Like "RadioButton*" Then
          BoutonsRadio.Add(Ctl)
        End If
      Next Ctl
    Next GroupBox

  End Sub

  ''' <summary>
  ''' Edit mode loads one row and copies each column into its control by type; add mode resets every
  ''' control to a blank or default state.
  ''' </summary>
  Sub LoadDataFeuille()
    Dim Index As Integer
    Dim FocusOK As Boolean
    Dim i As Integer
    Dim NoOptionParGroupBox As Integer

    If gActionEnCours = 1 Then 'Modif
      '----- on rempli les controles selon les valeurs de la BD
      LectureFBReader(FBReader, _
                      RetQuerySelonNoSeq(Frm_UniteMesure.NoSeqEnCours, 1, _
                                             sChampsEditable, _
                                             sTable, sChampsRef), Nothing)

      ' Only the first row is read, and column Index is taken for field Index, so the query must
      ' return its columns in sChampsEditable order.
      FBReader.Read()
      For Index = 0 To NB_ChampsEditable - 1
        If sChampsEditable(Index) = gChampsAModifier Then
          FocusOK = True
        Else
          FocusOK = False
        End If

        If sTypeControleChampsEditable(Index) = "case_texte" Then
          For Each Txt In CasesTexte
            If Txt.Name = "Txt_Feuille" & Index.ToString Then
              Txt.Text = FormatChampsDBase(sTypeChampsEditable(Index), FBReader, Index)
              If FocusOK = True Then
                Txt.SelectionLength = Txt.Text.Length
                Txt.SelectionStart = 0
                Txt.Focus()
              End If
              Exit For
            End If
          Next Txt
        End If

        If sTypeControleChampsEditable(Index) = "datetime_picker" Then
          For Each DateTimePick In DateTimePicks
            If DateTimePick.Name = "DateTimePicker" & Index.ToString Then
              DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(Index), FBReader, Index)
              Select Case sTypeChampsEditable(Index)
                Case Is = "date"
                  DateTimePick.Format() = DateTimePickerFormat.Short
                Case Is = "heure"
                  DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, _
                                    ":ss", "")
                  DateTimePick.Format() = DateTimePickerFormat.Custom
                Case Is = "heure:ss"
                  DateTimePick.Format() = DateTimePickerFormat.Time
              End Select

              If FocusOK = True Then
                DateTimePick.Focus()
              End If
              Exit For
            End If
          Next DateTimePick
        End If

        If sTypeControleChampsEditable(Index) = "case_a_cocher" Then
          For Each Chk In CasesACocher
            If Chk.Name = "ChkBox" & Index.ToString Then
              ' Check boxes are stored as "1" when checked; any other value leaves the box
              ' unchecked.
              If FBReader.GetValue(Index) = "1" Then
                Chk.Checked = True
              Else
                Chk.Checked = False
              End If
              Exit For
            End If
          Next Chk
        End If

        If sTypeControleChampsEditable(Index) Like "boutons_radio*" Then
          ' The stored number selects the option by name, for example field 2 with value 3 checks
          ' RadioButton2_3.
          NoOptionParGroupBox = FBReader.GetValue(Index)
          For Each GroupBox In GroupBoxes
            If GroupBox.Name = "GroupBox" & Index.ToString Then
              For Each RadButt In BoutonsRadio
                If RadButt.Name = "RadioButton" & Index.ToString & "_" & NoOptionParGroupBox.ToString Then
                  RadButt.Checked = True
                End If
              Next RadButt
            End If
          Next GroupBox
        End If

        If sTypeControleChampsEditable(Index) = "boite_image" Then
          For Each PicBox In BoitesImage
            If PicBox.Name = "PictureBox" & Index.ToString Then
              ' If the stored path cannot be loaded as an image, the box is left empty instead of
              ' the error stopping the load.
              Try
                PicBox.Image = System.Drawing.Image.FromFile(FBReader.GetString(Index))
              Catch
                PicBox.Image = Nothing
              End Try
              Exit For
            End If
          Next PicBox
        End If

      Next Index

    ElseIf gActionEnCours = 2 Then 'Ajout
      '----- on vide les champs

      For Each Txt In CasesTexte
        If Txt.Name Like "Txt_Feuille*" Then
          Txt.Text = ""
        End If
      Next Txt

      For Each DateTimePick In DateTimePicks
        ' Pickers whose name contains "_Time" keep their designer format; every picker is still
        ' reset to the current time below.
        If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then
          'Garder le format s'il s'agit d'un picker de date
          Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
            Case Is = "date"
              DateTimePick.Format() = DateTimePickerFormat.Short
            Case Is = "heure"
              ' Removes the seconds from the system time pattern, for example HH:mm:ss becomes
              ' HH:mm.
              DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, _
                                ":ss", "")
              DateTimePick.Format() = DateTimePickerFormat.Custom
            Case Is = "heure:ss"
              DateTimePick.Format() = DateTimePickerFormat.Time
          End Select
        End If
        DateTimePick.Value = Now
      Next DateTimePick

      For Each Chk In CasesACocher
        If Chk.Name Like "ChkBox*" Then
          Chk.Checked = False
        End If
      Next Chk

      For Each PicBox In BoitesImage
        If PicBox.Name Like "PictureBox*" Then
          PicBox.Image = Nothing
        End If
      Next PicBox

      For Each GroupBox In GroupBoxes
        If GroupBox.Name Like "GroupBox*" Then
          ' "GroupBox" is 8 characters, so GroupBox3 gives group 3, and that group's first option
          ' RadioButton3_1 becomes the default.
          NoOptionParGroupBox = Val(Mid(GroupBox.Name, 9, 2))
          For Each RadButt In BoutonsRadio
            If RadButt.Name = "RadioButton" & NoOptionParGroupBox.ToString & "_1" Then
              RadButt.Checked = True
            End If
          Next RadButt
        End If
      Next GroupBox

    End If

  End Sub

  ''' <summary>
  ''' Sets each field label and check box caption from sTitreChampsEditable, matching them by index
  ''' suffix, then fills the radio button captions.
  ''' </summary>
  Sub FillLblAff_Feuille()
    Dim Ctl As Control
    Dim Index As Integer

    For Each Ctl In Me.Controls
      If Ctl.Name Like "LblAff_Feuille*" Then
        For Index = 0 To NB_ChampsEditable - 1
          If Ctl.Name Like "LblAff_Feuille" & Index.ToString Then
            Ctl.Text = sTitreChampsEditable(Index)
          End If
        Next Index
      End If

      If Ctl.Name Like "ChkBox*" Then
        For Index = 0 To NB_ChampsEditable - 1
          If Ctl.Name Like "ChkBox" & Index.ToString Then
            Ctl.Text = sTitreChampsEditable(Index)
          End If
        Next Index
      End If
    Next Ctl

    FillLblRadButt()
  End Sub

  ''' <summary>
  ''' Group titles come from sListeGroupeOptions and option captions from sListeRadioButtons.
  ''' </summary>
  Sub FillLblRadButt()
    'Remplit les labels des radioButtons par leurs textes correspondants
    Dim Ctl As Control
    Dim CtlRadButt As Control
    Dim i As Integer
    Dim NoGroupeTrouve As Integer
    Dim NoOptionGroupBox As Integer
    Dim RecNoOptionGroupBox As Integer
    For Each Ctl In Me.Controls
      If Ctl.Name Like "GroupBox*" Then
        NoOptionGroupBox = Val(Mid(Ctl.Name, 9, 2))
        ' The option loop below runs only when NB_TotalRadioButtonsFeuille is above zero.
        For RecNoOptionGroupBox = 0 To NB_GroupeOptions - 1
          If sListeGroupeOptions(RecNoOptionGroupBox, 2) = Ctl.Name Then
            Ctl.Text = sListeGroupeOptions(RecNoOptionGroupBox, 0) 'Fill le "groupBOX" avec le bon titre
            NoGroupeTrouve = RecNoOptionGroupBox
            Exit For
          End If
        Next RecNoOptionGroupBox
        For Each CtlRadButt In Ctl.Controls
          If CtlRadButt.Name Like "RadioButton" & NoOptionGroupBox.ToString & "_*" Then
            For i = 0 To NB_TotalRadioButtonsFeuille - 1
              ' A caption is applied only when both the option number in the name and the group
              ' number in column 0 match.
              If CtlRadButt.Name = "RadioButton" & NoOptionGroupBox.ToString & "_" & sListeRadioButtons(i, 1) _
                              And sListeRadioButtons(i, 0) = NoOptionGroupBox Then
                CtlRadButt.Text = sListeRadioButtons(i, 2)
              End If

            Next i

          End If
        Next CtlRadButt
      End If
    Next Ctl

  End Sub

  Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Builds and runs the INSERT, then looks up the new row's key into NouvNoSeq.
  ''' </summary>
  Function RetQueryINSERTINTO()
    'Va aller chercher le contenu de tous les champs et va créer la requête INSERT (SQL)
    Dim sValeurs As String
    Dim Index As Integer

    ' Reloads the SQL literals from the controls first, so the query reflects what is on screen
    ' now.
    RemplirTabl_sValEnCoursChampsEditable()
    sValeurs = ""
    For Index = 0 To NB_ChampsEditable - 1
      ' Image fields are left out of the value list.
      If Not sTypeChampsEditable(Index) = "image" Then
        If Index < (NB_ChampsEditable - 1) Then
          sValeurs = sValeurs & sValEnCoursChampsEditable(Index) & ", "
        ElseIf Index = (NB_ChampsEditable - 1) Then 'À la dernière itération, doit être enlevé
          sValeurs = sValeurs & sValEnCoursChampsEditable(Index)
        End If
      End If
    Next Index

    ' Removes a trailing ", " left when the last field is skipped, for example "a, " (length 3)
    ' has "," at position 2 and becomes "a ". With the one text field here, no comma is added.
    If Mid(sValeurs, Len(sValeurs) - 1, 1) = "," Then 'Enlève la dernière virgule "," qui n'est pas nécessaire
      sValeurs = Mid(sValeurs, 1, Len(sValeurs) - 2) & " "
    End If

    ' The column list from RetListeChamps must list the fields in the same order as sValeurs.
    RetQueryINSERTINTO = "INSERT INTO " & sTable & " (" & RetListeChamps(1, sChampsEditable, sTypeChampsEditable, "", True) & ") VALUES(" & sValeurs & ")"

    ExecuteQuery(RetQueryINSERTINTO)

    ' Finds the highest key among rows whose first field equals the value just inserted; the value
    ' is already quoted, for example WHERE umNomUnite = 'kg'.
    LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable & _
                    " WHERE " & sChampsEditable(0) & " = " & sValEnCoursChampsEditable(0), Nothing)

    FBReader.Read()
    NouvNoSeq = FBReader.GetValue(0)
    FBReader.Close()

  End Function

  ''' <summary>
  ''' Turns each control into an SQL literal in sValEnCoursChampsEditable according to its control
  ''' type and field type.
  ''' </summary>
  Sub RemplirTabl_sValEnCoursChampsEditable()
    Dim Index As Integer = 0
    Dim RecNoOptionGroupBox As Integer


    Do While Index <= (NB_ChampsEditable - 1)
      If sTypeControleChampsEditable(Index) = "case_texte" Then
        For Each Txt In CasesTexte
          If Txt.Name = "Txt_Feuille" & Index.ToString Then
            If sTypeChampsEditable(Index) = "texte" Then
              ' Text is wrapped in single quotes after CheckApos, so kg becomes 'kg'.
              sValEnCoursChampsEditable(Index) = "'" & CheckApos(Txt.Text) & "'"
            ElseIf sTypeChampsEditable(Index) Like "argent*" Then
              ' Money and number types are formatted the same way, through FormatValMoneyDBase.
              sValEnCoursChampsEditable(Index) = FormatValMoneyDBase(Txt.Text)
            ElseIf sTypeChampsEditable(Index) Like "nombre*" Then
              sValEnCoursChampsEditable(Index) = FormatValMoneyDBase(Txt.Text)
            ElseIf sTypeChampsEditable(Index) Like "chemin_image" Then
              sValEnCoursChampsEditable(Index) = "'" & CheckApos(Txt.Text) & "'"
            End If
          End If
        Next Txt
      End If

      If sTypeControleChampsEditable(Index) = "datetime_picker" Then
        For Each DateTimePick In DateTimePicks
          If DateTimePick.Name = "DateTimePicker" & Index.ToString Then
            Select Case sTypeChampsEditable(Index)
              Case Is = "heure"
                ' Only hours and minutes are kept, for example 14:05 is stored as '14:05';
                ' "heure:ss" below uses the long time pattern "T".
                sValEnCoursChampsEditable(Index) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
              Case Is = "date"
                sValEnCoursChampsEditable(Index) = FormatDateDBase(DateTimePick.Value, "d")
              Case Is = "heure:ss"
                sValEnCoursChampsEditable(Index) = "'" & Format(DateTimePick.Value, "T") & "'"
            End Select
          End If
        Next DateTimePick
      End If

      If sTypeControleChampsEditable(Index) = "case_a_cocher" Then
        For Each Chk In CasesACocher
          If Chk.Name = "ChkBox" & Index.ToString Then
            If Chk.Checked = True Then
              sValEnCoursChampsEditable(Index) = "1"
            Else
              sValEnCoursChampsEditable(Index) = "0"
            End If
          End If
        Next Chk
      End If

      If sTypeControleChampsEditable(Index) Like "boutons_radio*" Then
        RecNoOptionGroupBox = Index
        For Each GroupBox In GroupBoxes
          If GroupBox.Name = "GroupBox" & Index.ToString Then
            For Each RadButt In BoutonsRadio
              If RadButt.Checked = True And RadButt.Name Like "RadioButton" & Index.ToString & "_*" Then
                ' "RadioButton" is 11 characters, so for RadioButton2_3 positions 14 and 15 hold
                ' "3" and give option 3. For RadioButton12_3 the same slice is "_3", which Val
                ' reads as 0, so the slice is taken one position later and gives 3.
                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                  sValEnCoursChampsEditable(Index) = Val(Mid(RadButt.Name, 14, 2)).ToString
                Else
                  sValEnCoursChampsEditable(Index) = Val(Mid(RadButt.Name, 15, 2)).ToString
                End If
              End If
            Next RadButt
          End If
        Next GroupBox
      End If

      If sTypeControleChampsEditable(Index) = "boite_image" Then
        If sTypeChampsEditable(Index) = "image" Then
          ' An image field stores its own column name, but the INSERT and UPDATE builders skip
          ' image fields.
          sValEnCoursChampsEditable(Index) = sChampsEditable(Index)

        End If
      End If
      Index = Index + 1
    Loop
  End Sub

  ''' <summary>
  ''' Builds "column = value" pairs from the current controls and runs an UPDATE on the row whose
  ''' key is gNoSeqEnCours.
  ''' </summary>
  Function RetQueryUPDATE()
    'Va aller chercher le contenu de tous les champs et va créer la requête UPDATE (SQL)
    Dim sValeurs As String
    Dim Index As Integer

    RemplirTabl_sValEnCoursChampsEditable()
    sValeurs = ""
    For Index = 0 To NB_ChampsEditable - 1
      If Not sTypeChampsEditable(Index) = "image" Then
        If Index < (NB_ChampsEditable - 1) Then
          sValeurs = sValeurs & _
                     sChampsEditable(Index) & " = " & sValEnCoursChampsEditable(Index) & ", "
        ElseIf Index = (NB_ChampsEditable - 1) Then 'À la dernière itération, doit être enlevé
          sValeurs = sValeurs & _
                     sChampsEditable(Index) & " = " & sValEnCoursChampsEditable(Index)
        End If
      End If
    Next Index

    ' Same trailing-comma removal as in RetQueryINSERTINTO, used when the last field is an image.
    If Mid(sValeurs, Len(sValeurs) - 1, 1) = "," Then 'Enlève la dernière virgule "," qui n'est pas nécessaire
      sValeurs = Mid(sValeurs, 1, Len(sValeurs) - 2) & " "
    End If

    RetQueryUPDATE = "UPDATE " & sTable & " SET " & sValeurs & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString

    ExecuteQuery(RetQueryUPDATE)

  End Function

  Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
    Enregistrer()
  End Sub
  ''' <summary>
  ''' Saves according to gActionEnCours, refreshes the caller's grid, and closes. An insert passes
  ''' NouvNoSeq, which is why the query must run before RefreshGrid.
  ''' </summary>
  Sub Enregistrer()

    If gActionEnCours = 2 Then
      RetQueryINSERTINTO()
      Frm_UniteMesure.RefreshGrid(True, False, False, False, 0, NouvNoSeq)
      Me.Close()
    ElseIf gActionEnCours = 1 Then
      RetQueryUPDATE()
      Frm_UniteMesure.RefreshGrid(True, True, False, False, 0, 0)
      Me.Close()
    End If

  End Sub
  Private Sub Txt_Feuille0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
    ' Pressing Enter in the text box saves and closes at once.
    If e.KeyChar = ChrW(Keys.Enter) Then
      Enregistrer()
    End If
  End Sub
  Private Sub Txt_Feuille0_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
    ' Reformats the text to its field type once the box has been validated.
    FormatString(Txt_Feuille0, sTypeChampsEditable(0))
  End Sub


  Private Sub ml_UpdateControls()

    ' UserControls must be set manually (every occurrence)
  End Sub

  Public Sub New()

    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    '###########################################################################################################
    'Added code for manage languages
    AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    'End added code for manage languages
    '###########################################################################################################

  End Sub

  Private Sub Frm_UniteMesureAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
  End Sub

End Class
