Imports System.Data.OleDb
''' <summary>
''' Form for entering a fixed-rate invoice for the project open in Frm_Projets. Nine editable fields
''' are described by parallel arrays indexed 0 to 8, and each index is tied to a control by its name
''' suffix. Saving reads the controls into SQL literals, copies the client's contact data, computes
''' taxes on the client row, and inserts one row into Factures.
''' </summary>
Public Class Frm_FactureTauxFixeAjoutModif

    Dim sReqSelFacture As String = ""
    ''' <summary>
    ''' Tax percentages and tax mode filled by CalculMontants and written into faTaxe1, faTaxe2 and
    ''' faModeCalculTaxe by RetQueryINSERTINTO. They keep their previous values if the client lookup
    ''' returns no row.
    ''' </summary>
    Public pTaxe1PCT As Double = 0
    Public pTaxe2PCT As Double = 0
    Public pModeCalculTaxe As Double = 0
    Private FeuilleAppelante As Frm_Facturation = New Frm_Facturation
    ''' <summary>
    ''' Key of the invoice just inserted, read back as MAX(faNoSeq) right after the INSERT.
    ''' </summary>
    Private NouvNoSeq As Integer = 0
    'Conteneurs de valeurs
    Public Const NB_ChampsEditable = 9

    ''' <summary>
    ''' Parallel arrays sized NB_ChampsEditable in VisibleChanged. Index i holds the column name,
    ''' data type, control type and current SQL literal of one field. Its control is found by name:
    ''' Txt_Feuille{i}, DateTimePicker{i}, ChkBox{i} or GroupBox{i}.
    ''' </summary>
    Public sChampsEditable(), sTitreChampsEditable(), sTypeChampsEditable(), sTypeControleChampsEditable(), sValEnCoursChampsEditable() As String
    Public NB_ComboBox As Integer = 1
    Public sTableComboBox(,), sChampsComboBox(,) As String
    Public Const NB_GroupeOptions As Integer = 0
    Private NB_TotalRadioButtonsFeuille As Integer
    ''' <summary>
    ''' Columns read by FillLblRadButt: 0 is the group index, 1 is the button suffix after the
    ''' underscore, 2 is the caption. In sListeGroupeOptions, column 0 is the group caption and
    ''' column 2 is the GroupBox name.
    ''' </summary>
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String
    ''' <summary>
    ''' Target table of the INSERT. sChampsRef is its key column, whose maximum is taken as the new
    ''' invoice's number.
    ''' </summary>
    Public sTable As String = "Factures"
    Public sChampsRef As String = "faNoSeq"
    ''' <summary>
    ''' Reader shared by RetQueryINSERTINTO and CalculMontants. Each use closes it before the next
    ''' query, and CalculMontants is called only after the first reader in RetQueryINSERTINTO is
    ''' closed.
    ''' </summary>
    Private FBReader As OleDbDataReader
    Private FbComm As New OleDb.OleDbCommand
    'Variables propres à la feuille
    Dim Ctl As Control
    ''' <summary>
    ''' Control lists rebuilt by FillListeControles. The form-level variables Txt, Chk,
    ''' DateTimePick, GroupBox and RadButt below serve as loop variables in several methods.
    ''' </summary>
    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim ComboBoxes As New List(Of ComboBox)
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox
    Dim ComboBox As ComboBox

    ''' <summary>
    ''' Focus is placed again on every activation, not only on the first display.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub
    ''' <summary>
    ''' Copies the project's fixed-rate figures from Frm_Projets. Txt_Feuille6, 7 and 8 receive the
    ''' amounts still to bill for labour, parts and expenses. These are fields 6 to 8
    ''' (faVendantTemps, FAVENDANTPiecesProjets, FAVENDANTDEPENSES) and also the base that
    ''' CalculMontants taxes.
    ''' </summary>
    Public Sub RefreshFrame()
        ' The "c" format shows the value as currency in the current culture.
        Txt_SoumisMDO.Text = Format(Frm_Projets.TauxFixeMDOEnCours, "c")
        Txt_SoumisDEP.Text = Format(Frm_Projets.TauxFixeDEPEnCours, "c")
        Txt_SoumisPIECES.Text = Format(Frm_Projets.TauxFixePIECESEnCours, "c")
        Txt_FactureMDO.Text = Frm_Projets.Lbl_FactureMDO.Text
        Txt_FactureDEP.Text = Frm_Projets.Lbl_FactureDEP.Text
        Txt_FacturePIECES.Text = Frm_Projets.Lbl_FacturePIECES.Text
        Txt_Feuille6.Text = Frm_Projets.Lbl_AFacturerMDO.Text
        Txt_Feuille7.Text = Frm_Projets.Lbl_AFacturerPIECES.Text
        Txt_Feuille8.Text = Frm_Projets.Lbl_AFacturerDEP.Text
    End Sub
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' In mode 1, focuses the control of the field whose column equals gChampsAModifier; in mode 2,
    ''' focuses the first text field. Only text and date-picker fields are examined, so the combobox
    ''' field (index 2) is never chosen here.
    ''' </summary>
    Public Sub SetFocusControle()
        Dim i As Integer
        Dim FocusOK As Boolean
        'Definition des controles en fonction du type d'opï¿½ration

        If gActionEnCours = 1 Then 'Modification
            'Placer le focus sur le Textbox repï¿½sentant le champs cliquï¿½
            For i = 0 To NB_ChampsEditable - 1
                ' Each field's control is still located, but only the field matching
                ' gChampsAModifier gets focus.
                If sChampsEditable(i) = gChampsAModifier Then
                    FocusOK = True
                Else
                    FocusOK = False
                End If
                If sTypeControleChampsEditable(i) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & i.ToString Then
                            If FocusOK Then
                                ' Selecting the whole text lets typing replace the current value.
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
                            If FocusOK Then
                                DateTimePick.Focus()
                                Exit For
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
            'Placer le focus sur le premier champ Textbox et le slï¿½ectionner
        ElseIf gActionEnCours = 2 Then 'Ajout
            ' Txt_Feuille1 is faNumero, the first text field, because index 0 is the date picker.
            Txt_Feuille1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the control lists from three places: the form's direct children, the children of
    ''' each TabPage in a TabControl, and the children of each collected GroupBox. The lists are
    ''' cleared first, so repeated calls from VisibleChanged do not add duplicates.
    ''' </summary>
    Public Sub FillListeControles()
        'Associer les TextBox de la feuille
        Dim ctl2, ctl3, ctl4 As Control
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()
        ComboBoxes.Clear()
        For Each Ctl In Me.Controls
            ' Each control must match both the type and the name prefix. A TextBox not named
            ' Txt_Feuille* is ignored even if it is on the form.
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                CasesTexte.Add(DirectCast(Ctl, TextBox))
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(DirectCast(Ctl, CheckBox))
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(DirectCast(Ctl, PictureBox))
            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                DateTimePicks.Add(DirectCast(Ctl, DateTimePicker))
            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(DirectCast(Ctl, GroupBox))
            ElseIf TypeOf Ctl Is ComboBox And (Ctl.Name Like "ComboBox*" Or Ctl.Name Like "Txt_Feuille*") Then
                ComboBoxes.Add(DirectCast(Ctl, ComboBox))
            End If

        Next

        'Couvrir les cas ou les tabcontrols puissent contenir des "fausse cases a cocher"
        For Each ctl2 In Me.Controls
            If ctl2.Name Like "TabControl*" Then
                For Each ctl3 In ctl2.Controls
                    If ctl3.Name Like "TabPage*" Then
                        For Each ctl4 In ctl3.Controls
                            If TypeOf ctl4 Is TextBox And ctl4.Name Like "Txt_Feuille*" Then
                                CasesTexte.Add(DirectCast(ctl4, TextBox))
                            ElseIf TypeOf ctl4 Is CheckBox And ctl4.Name Like "ChkBox*" Then
                                CasesACocher.Add(DirectCast(ctl4, CheckBox))
                            ElseIf TypeOf ctl4 Is PictureBox And ctl4.Name Like "PictureBox*" Then
                                BoitesImage.Add(DirectCast(ctl4, PictureBox))
                            ElseIf TypeOf ctl4 Is DateTimePicker And ctl4.Name Like "DateTimePicker*" Then
                                DateTimePicks.Add(DirectCast(ctl4, DateTimePicker))
                            ElseIf TypeOf ctl4 Is GroupBox And ctl4.Name Like "GroupBox*" Then
                                GroupBoxes.Add(DirectCast(ctl4, GroupBox))
                            ElseIf TypeOf ctl4 Is ComboBox And (ctl4.Name Like "ComboBox*" Or ctl4.Name Like "Txt_Feuille*") Then
                                ComboBoxes.Add(DirectCast(ctl4, ComboBox))
                            End If
                        Next
                    End If
                Next
            End If
        Next

        'ï¿½No Options
        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                ' Radio buttons are collected only here, from inside group boxes. A RadioButton
                ' directly on the form is never listed.
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(DirectCast(Ctl, RadioButton))
                End If
                If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                    CasesTexte.Add(DirectCast(Ctl, TextBox))
                ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                    CasesACocher.Add(DirectCast(Ctl, CheckBox))
                ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                    BoitesImage.Add(DirectCast(Ctl, PictureBox))
                ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                    DateTimePicks.Add(DirectCast(Ctl, DateTimePicker))
                ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                    GroupBoxes.Add(DirectCast(Ctl, GroupBox))
                ElseIf TypeOf Ctl Is ComboBox And (Ctl.Name Like "ComboBox*" Or Ctl.Name Like "Txt_Feuille*") Then
                    ComboBoxes.Add(DirectCast(Ctl, ComboBox))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' In mode 2, resets every listed control to its default. In both modes it ends with
    ''' RefreshFrame, which runs after the clearing so that Txt_Feuille6 to 8 end up holding the
    ''' project amounts instead of being empty.
    ''' </summary>
    Public Sub LoadDataFeuille()
        Dim IndexBouton As Integer
        Dim j As Integer
        'Vider les TextBox
        If gActionEnCours = 1 Then 'Modification

        ElseIf gActionEnCours = 2 Then 'Ajout
            For Each Txt In CasesTexte
                If Txt.Name Like "Txt_Feuille*" Then
                    Txt.Text = ""
                End If
            Next
            For Each DateTimePick In DateTimePicks
                ' Pickers whose name contains "_Time" keep their format. "DateTimePicker" is 14
                ' characters, so characters 15 and 16 give the field index. For example,
                ' DateTimePicker0 gives 0, type "date", and the Short format.
                If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then
                    Select Case sTypeChampsEditable(Val(Mid(DateTimePick.Name, 15, 2)))
                        Case "date"
                            DateTimePick.Format = DateTimePickerFormat.Short
                        Case "heure"
                            ' For "heure", the locale time pattern loses its ":ss" part, so
                            ' "HH:mm:ss" becomes "HH:mm" and seconds are hidden.
                            DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                            DateTimePick.Format = DateTimePickerFormat.Custom
                        Case "heure:ss"
                            DateTimePick.Format = DateTimePickerFormat.Time
                    End Select
                End If
                ' Every picker is set to the current date and time, including those skipped by the
                ' format step.
                DateTimePick.Value = Now
            Next
            'Vider les checkbox
            For Each Chk In CasesACocher
                If Chk.Name Like "ChkBox*" Then
                    Chk.Checked = False
                End If
            Next
            'Vider les picturebox
            For Each PicBox In BoitesImage
                If PicBox.Name Like "PictureBox*" Then
                    PicBox.Image = Nothing
                End If
            Next
            'Configurer le focus sur les radiobuttons
            For Each GroupBox In GroupBoxes
                If GroupBox.Name Like "GroupBox*" Then
                    ' "GroupBox" is 8 characters, so GroupBox3 yields 3 and RadioButton3_1 becomes
                    ' the checked default.
                    IndexBouton = Val(Mid(GroupBox.Name, 9, 2))
                    For Each RadButt In BoutonsRadio
                        If RadButt.Name = "RadioButton" & IndexBouton.ToString & "_1" Then
                            RadButt.Checked = True
                        End If
                    Next
                End If
            Next
        End If
        Call RefreshFrame()
    End Sub

    Public Sub FillLblAff_Feuille()
    End Sub

    ''' <summary>
    ''' Sets the captions of group boxes and radio buttons from sListeGroupeOptions and
    ''' sListeRadioButtons. Only group boxes that are direct children of the form are scanned. With
    ''' NB_GroupeOptions at 0, the caption loop for groups does not run.
    ''' </summary>
    Public Sub FillLblRadButt()

        Dim ctl3 As Control
        Dim ctl4 As Control
        Dim j, k, l, IndexBouton As Integer

        'ï¿½No Options
        For Each ctl3 In Me.Controls
            If ctl3.Name Like "GroupBox*" Then
                IndexBouton = Val(Mid(ctl3.Name, 9, 2))
                For l = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(l, 2) = ctl3.Name Then
                        ctl3.Text = sListeGroupeOptions(l, 0)
                        k = l
                        Exit For
                    End If
                Next
                For Each ctl4 In ctl3.Controls
                    ' Limits the inner search to buttons of this group, e.g. RadioButton3_* for
                    ' GroupBox3.
                    If ctl4.Name Like "RadioButton" & IndexBouton.ToString & "_*" Then
                        For j = 0 To NB_TotalRadioButtonsFeuille - 1
                            ' A caption is applied only when both the name suffix and the group
                            ' index column match this button.
                            If ctl4.Name = "RadioButton" & IndexBouton.ToString & "_" & sListeRadioButtons(j, 1) And sListeRadioButtons(j, 0) = IndexBouton Then
                                ctl4.Text = sListeRadioButtons(j, 2)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Closes the form without writing anything.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds and runs the INSERT for a new fixed-rate invoice and returns its SQL text. The steps
    ''' run in order: read the controls, join their literals, copy the client's contact data through
    ''' the project, compute the taxes, insert, then read back the new key.
    ''' </summary>
    Public Function RetQueryINSERTINTO() '22 mars 2008
        Dim InsertQy As Object
        Dim IndexBouton As Integer
        Dim sChampsTous As String = ""
        Dim i As Integer
        Dim sNoProjet, sCoord, sTele, sTele2, sFax As String 'Infos de facturation (Nom et adresse)
        Dim sCourriel, sNomComplet As String
        Dim iFact As Integer


        ' Must run first, so that sValEnCoursChampsEditable reflects the values currently in the
        ' controls.
        Call RemplirTabl_sValEnCoursChampsEditable()

        'Remplir sChampsTous
        For i = 0 To NB_ChampsEditable - 1
            If sTypeChampsEditable(i) <> "image" Then
                ' A separator follows every field except the last. If the last field were skipped
                ' as an image, a trailing ", " would remain; the step below removes it.
                If i < NB_ChampsEditable - 1 Then
                    sChampsTous = sChampsTous & sValEnCoursChampsEditable(i) & ", "
                ElseIf i = NB_ChampsEditable - 1 Then
                    sChampsTous = sChampsTous & sValEnCoursChampsEditable(i)
                End If
            End If
        Next
        ' Checks the second-to-last character. For example, "a, b, " (length 6) has "," at
        ' position 5 and becomes "a, b" followed by a space.
        If Mid(sChampsTous, Len(sChampsTous) - 1, 1) = "," Then
            sChampsTous = Mid(sChampsTous, 1, Len(sChampsTous) - 2) & " "
        End If

        ' Reads the client attached to the current project. Its contact, phones, fax, e-mail and
        ' name are stored as copies in the new invoice row, and clNoSeq becomes faNoClient.
        ' Exactly one row is expected.
        LectureFBReader(FBReader, "SELECT clContact, clTel1, clTel2, clFax, clCourriel, clNom, clNoSeq FROM Projets JOIN Clients ON pjNoClient = clNoSeq WHERE pjNoSeq = " & Frm_Projets.NoSeqEnCours.ToString, mConn)
        FBReader.Read()
        sCoord = If(FBReader.IsDBNull(0), "", FBReader.GetString(0))
        sTele = If(FBReader.IsDBNull(1), "", FBReader.GetString(1))
        sTele2 = If(FBReader.IsDBNull(2), "", FBReader.GetString(2))
        sFax = If(FBReader.IsDBNull(3), "", FBReader.GetString(3))
        sCourriel = If(FBReader.IsDBNull(4), "", FBReader.GetString(4))
        sNomComplet = If(FBReader.IsDBNull(5), "", FBReader.GetString(5))
        iFact = FBReader.GetValue(6)
        FBReader.Close()
        mConn.Close()
        ' Fills pTaxe1PCT, pTaxe2PCT and pModeCalculTaxe, which the VALUES list uses, so it must
        ' come before the query is built.
        Call CalculMontants()

        'construction de la requete du PROJET
        InsertQy = "INSERT INTO " & sTable & " (faTaxe1, faTaxe2, faModeCalculTaxe, faclContact, faclTel1, faclTel2, faclFax, faclCourriel, faclNom, faNoClient, FANOPROJET, FAFACTUREATAUXFIXE, " & RetListeChamps(9, sChampsEditable, sTypeChampsEditable, "", True) & ") " & _
                    "VALUES(" & FormatValMoneyDBase(pTaxe1PCT) & ", " & FormatValMoneyDBase(pTaxe2PCT) & ", " & FormatValMoneyDBase(pModeCalculTaxe) & ", '" & CheckApos(sCoord) & "', '" & CheckApos(sTele) & "', '" & CheckApos(sTele2) & "', '" & CheckApos(sFax) & "', '" & CheckApos(sCourriel) & "', '" & CheckApos(sNomComplet) & "', " & iFact.ToString & ", " & Frm_Projets.NoSeqEnCours.ToString & ", 1, " & sChampsTous & ")"

        ' The column list is 12 fixed columns followed by the field names from RetListeChamps.
        ' VALUES follows the same order: tax percentages, mode, contact copies (escaped by
        ' CheckApos), client key, project key, 1 for FAFACTUREATAUXFIXE, then sChampsTous.
        ' sChampsTous must therefore stay in sChampsEditable order.
        ExecuteQuery(InsertQy)

        'Sauvegarder le no de séquence de la nouvelle facture dans la feuille appelante
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)
        FBReader.Read()
        NouvNoSeq = CInt(FBReader.GetValue(0))
        FBReader.Close()
        ' The returned SQL text is not used by Enregistrer.
        Return InsertQy

    End Function

    ''' <summary>
    ''' Sums the three amounts in Txt_Feuille6 to 8, then evaluates the taxes in a single SELECT on
    ''' the client row. Per-client settings or the global ones are chosen by CASE expressions. Tax 1
    ''' is rate1 × total. Tax 2 is rate2 × total in mode 0, or (total + tax1) × rate2 in mode 1. For
    ''' example, with a total of 1000, rates of 5 and 10, and mode 1: tax 1 is 50 and tax 2 is 105;
    ''' in mode 0, tax 2 would be 100.
    ''' </summary>
    Public Sub CalculMontants()

        'Taux unitaire
        Dim dMDOFact, dPiecesFact, dDEPFact As Double
        Dim iFact As Integer
        Dim reqTaxeApp As String = "" ' Variable qui contiendra la requete de recherche de la taxe applicable. On lia un champs avec IIF vers les valeur des variables taxes
        Dim reqModeCalTaxe As String = ""
        Dim reqCalculTaxe1 As String = ""
        Dim reqCalculTaxe2 As String = ""
        Dim resCalculCompose As String = ""
        Dim aTaxe1, aTaxe2 As Double
        Dim oConnecteur As OleDbDataReader = Nothing

        ' The amounts are converted implicitly from the text placed there by RefreshFrame or
        ' FormatString.
        dMDOFact = Txt_Feuille6.Text
        dPiecesFact = Txt_Feuille7.Text
        dDEPFact = Txt_Feuille8.Text
        ' Same project-to-client lookup as in RetQueryINSERTINTO, but only the client key is read.
        LectureFBReader(FBReader, "SELECT clNoSeq FROM Projets JOIN Clients ON pjNoClient = clNoSeq WHERE pjNoSeq = " & Frm_Projets.NoSeqEnCours.ToString, mConn)
        FBReader.Read()
        iFact = FBReader.GetValue(0)
        FBReader.Close()
        mConn.Close()

        ' clTaxeUtilise1 = 0 selects the global gTaxe1, otherwise the client's clTaxe1. Dividing
        ' by 100 turns a percentage into a fraction, so 5 becomes 0.05.
        reqTaxeApp = "(CAST(CASE clTaxeUtilise1 WHEN 0 THEN " & FormatValMoneyDBase(gTaxe1).ToString & " ELSE clTaxe1 END AS NUMERIC(15,4)) / 100 )"
        ' Despite its name, this holds the second rate as a fraction, not a tax amount.
        reqCalculTaxe2 = "(CAST(CASE clTaxeUtilise2 WHEN 0 THEN " & FormatValMoneyDBase(gTaxe2).ToString & " ELSE clTaxe2 END AS NUMERIC(15,4)) / 100 )"
        ' The mode is chosen the same way: the global gModeCalculTaxe when clModeCalculTaxeUtilise
        ' is 0, otherwise the client's own mode.
        reqModeCalTaxe = "(CASE clModeCalculTaxeUtilise WHEN 0 THEN " & gModeCalculTaxe.ToString & " ELSE clModeCalculTaxe END)"

        reqCalculTaxe1 = "( " & reqTaxeApp & " * " & FormatValMoneyDBase(dMDOFact + dPiecesFact + dDEPFact) & ")"
        ' Only modes 0 and 1 are covered; any other mode value gives NULL for Taxe2.
        resCalculCompose = "(CASE " & reqModeCalTaxe & " WHEN 0 THEN ( " & reqCalculTaxe2 & " * " & FormatValMoneyDBase(dMDOFact + dPiecesFact + dDEPFact) & ") WHEN 1 THEN ((" & FormatValMoneyDBase(dMDOFact + dPiecesFact + dDEPFact) & " + " & reqCalculTaxe1 & ") * " & reqCalculTaxe2 & ") END)"
        LectureFBReader(oConnecteur, "SELECT " & reqCalculTaxe1 & " AS Taxe1, " & resCalculCompose & " AS Taxe2, " & reqTaxeApp & " AS Taxe1PCT, " & reqCalculTaxe2 & " AS Taxe2PCT, " & reqModeCalTaxe & " AS ModeCalculTaxe FROM Clients WHERE clNoSeq = " & iFact.ToString, Nothing)
        ' Without a matching client row, the public tax fields keep their earlier values.
        If oConnecteur.Read Then
            aTaxe1 = oConnecteur.GetValue(0)
            aTaxe2 = oConnecteur.GetValue(1)
            ' The fractions are multiplied by 100 again, so the invoice stores percentages such as
            ' 5 rather than 0.05.
            pTaxe1PCT = (oConnecteur.GetValue(2) * 100)
            pTaxe2PCT = (oConnecteur.GetValue(3) * 100)
            pModeCalculTaxe = oConnecteur.GetValue(4)
        End If
        oConnecteur.Close()

    End Sub

    ''' <summary>
    ''' Turns each field's control value into a SQL literal according to its data type. Text is
    ''' quoted and escaped with CheckApos, money and numbers go through FormatValMoneyDBase, dates
    ''' through FormatDateDBase, and checkboxes become 1 or 0.
    ''' </summary>
    Public Sub RemplirTabl_sValEnCoursChampsEditable()
        Dim i As Integer
        Dim Index As Integer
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
                                ' "heure" is stored as a quoted 24-hour "HH:mm" string, while
                                ' "heure:ss" below uses the culture's long time pattern "T".
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(i) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(i) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select
                    End If
                Next
            End If
            If sTypeControleChampsEditable(i) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & i.ToString Then
                        If Chk.Checked Then
                            sValEnCoursChampsEditable(i) = "1"
                        Else
                            sValEnCoursChampsEditable(i) = "0"
                        End If
                    End If
                Next
            End If
            If sTypeControleChampsEditable(i) Like "boutons_radio*" Then
                Index = i
                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & i.ToString Then
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked And RadButt.Name Like "RadioButton" & i.ToString & "_*" Then
                                ' "RadioButton" is 11 characters. In RadioButton3_2, characters 14
                                ' and 15 are "2", giving 2. In RadioButton12_2, they are "_2",
                                ' which Val reads as 0, so the option number is taken from
                                ' position 15 instead.
                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                Else
                                    sValEnCoursChampsEditable(i) = Val(Mid(RadButt.Name, 15, 2)).ToString
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            If sTypeControleChampsEditable(i) = "combobox" Then
                ' Every combobox field reads ComboBox2. Its items are added with values 0 to 4 in
                ' order, so SelectedIndex equals the stored state value.
                sValEnCoursChampsEditable(i) = ComboBox2.SelectedIndex.ToString
            End If
            If sTypeControleChampsEditable(i) = "boite_image" Then
                If sTypeChampsEditable(i) = "image" Then
                    sValEnCoursChampsEditable(i) = sChampsEditable(i)
                End If
            End If
        Next
    End Sub

    Public Function RetQueryUPDATE()
        Dim sChampsTous As String = ""

        Return sChampsTous
    End Function
    Public Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub

    ''' <summary>
    ''' In mode 2, inserts the invoice, refreshes the profitability display of Frm_Projets after the
    ''' insert, then closes the form.
    ''' </summary>
    Public Sub Enregistrer()
        If gActionEnCours = 2 Then
            RetQueryINSERTINTO()
            Frm_Projets.RefreshFrameRentabilite()
            Me.Close()
        ElseIf gActionEnCours = 1 Then
        End If
    End Sub

    ''' <summary>
    ''' Handles the text fields 1 and 3 to 8; field 2 is the combobox. "Txt_Feuille" is 11
    ''' characters, so Txt_Feuille6 yields 6, and the box is reformatted for its type, here
    ''' "argent2".
    ''' </summary>
    Private Sub Txt_Feuille1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille8.Validated, Txt_Feuille7.Validated, Txt_Feuille6.Validated, Txt_Feuille5.Validated, Txt_Feuille4.Validated, Txt_Feuille3.Validated, Txt_Feuille1.Validated

        '**Notes: J'ai determiner a quel indexe dans la liste correspond le textbox convertir en dirigiant sur la sortie du champs. Ensuite je fais le calcul
        '         PLUS LOIN...
        Dim i As Integer = CInt(Mid(sender.name, 12, 2))

        Trace.WriteLine(sTypeChampsEditable(i))

        FormatString(sender, sTypeChampsEditable(i)) ' Permet le formatage du textbox prï¿½alablement ï¿½ l'envoi au serveur.

    End Sub

    ''' <summary>
    ''' Pressing Enter saves the form the same way as the save button.
    ''' </summary>
    Private Sub Frm_FactureTauxFixeAjoutModif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        '**Gère la méthode d'enregistrement via la touche Entrée du clavier.
        If e.KeyChar = Chr(13) Then
            Call Enregistrer()
        End If
    End Sub

    Private Sub Frm_FactureTauxFixeAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Each time the form becomes visible, it rebuilds the field descriptions, refills the state
    ''' combobox, relists the controls and resets them. The arrays must be filled first, because
    ''' LoadDataFeuille reads sTypeChampsEditable.
    ''' </summary>
    Private Sub Frm_FactureTauxFixeAjoutModif_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible = True Then
            ' ReDim without Preserve gives fresh, empty arrays on every display.
            ReDim sChampsEditable(NB_ChampsEditable - 1)
            ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
            ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
            ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
            ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)
            ReDim sTableComboBox(NB_ComboBox - 1, 1)
            ReDim sChampsComboBox(NB_ComboBox - 1, 1)

            ' The index ties the column to its control: 0 is DateTimePicker0, 1 and 3 to 8 are
            ' Txt_Feuille{i}, and 2 is ComboBox2.
            sChampsEditable(0) = "faDate"
            sChampsEditable(1) = "faNumero"
            sChampsEditable(2) = "faEtat"
            sChampsEditable(3) = "faInternalRef"
            sChampsEditable(4) = "faCustRef"
            sChampsEditable(5) = "faTerm"
            sChampsEditable(6) = "faVendantTemps"
            sChampsEditable(7) = "FAVENDANTPiecesProjets"
            sChampsEditable(8) = "FAVENDANTDEPENSES"

            'Types de champs ï¿½ï¿½diter
            sTypeChampsEditable(0) = "date"
            ' These type strings decide both the SQL literal form in
            ' RemplirTabl_sValEnCoursChampsEditable and the display formatting passed to
            ' FormatString.
            sTypeChampsEditable(1) = "nombre0"
            sTypeChampsEditable(2) = "texte"
            sTypeChampsEditable(3) = "texte"
            sTypeChampsEditable(4) = "texte"
            sTypeChampsEditable(5) = "texte"
            sTypeChampsEditable(6) = "argent2"
            sTypeChampsEditable(7) = "argent2"
            sTypeChampsEditable(8) = "argent2"

            'Types de controles
            sTypeControleChampsEditable(0) = "datetime_picker"
            sTypeControleChampsEditable(1) = "case_texte"
            sTypeControleChampsEditable(2) = "combobox"
            sTypeControleChampsEditable(3) = "case_texte"
            sTypeControleChampsEditable(4) = "case_texte"
            sTypeControleChampsEditable(5) = "case_texte"
            sTypeControleChampsEditable(6) = "case_texte"
            sTypeControleChampsEditable(7) = "case_texte"
            sTypeControleChampsEditable(8) = "case_texte"

            'Remplir la liste de combobox 2 avec les états de facture
            ComboBox2.Items.Clear()
            ' Invoice states take values 0 to 4 in this order, with captions from
            ' gLabelEtatFacture1 to 5.
            ComboBox2.Items.Add(New ValueDescriptionPair(0, gLabelEtatFacture1))
            ComboBox2.Items.Add(New ValueDescriptionPair(1, gLabelEtatFacture2))
            ComboBox2.Items.Add(New ValueDescriptionPair(2, gLabelEtatFacture3))
            ComboBox2.Items.Add(New ValueDescriptionPair(3, gLabelEtatFacture4))
            ComboBox2.Items.Add(New ValueDescriptionPair(4, gLabelEtatFacture5))
            ComboBox2.SelectedIndex = 0

            ' Runs after the arrays and combobox are ready: list the controls, then reset their
            ' values and reload the project amounts.
            FillListeControles()
            FillLblAff_Feuille()
            LoadDataFeuille()
        End If
    End Sub


End Class
