Public Class Frm_MessagerieAjoutModif

    'Variables
    Dim FeuilleAppelante As Frm_Messagerie = New Frm_Messagerie
    ''' <summary>
    ''' NouvNoSeq stays 0 until an insert reads the new sequence number.
    ''' </summary>
    Dim NouvNoSeq As Integer = 0

    'Variables à paramétrer par l'utilisateur ========================================================================================================================================================

    'Variables facultatives (Feuilles qui modifient/ajoutent plus d'un champ)
    Public Const NB_ChampsEditable As Integer = 1 'Correspond au nombre de champs modifiés/ajoutés dans cette feuille 
    ''' <summary>
    ''' These arrays run in parallel. Entry i of each describes the same editable field.
    ''' </summary>
    Public sChampsEditable() As String   'Dimensionner le tableau au nb de champs modifiables dans cette feuille : REDIM tabl(NB_ChampsEditable)
    Public sTitreChampsEditable() As String   'Dimensionner le tableau au nb de champs modifiables dans cette feuille : REDIM tabl(NB_ChampsEditable)
    Public sTypeChampsEditable() As String 'Dimensionner le tableau au nb de champs modifiables dans cette feuille : REDIM tabl(NB_ChampsEditable)
    Public sTypeControleChampsEditable() As String 'Dimensionner le tableau au nb de champs modifiables dans cette feuille : REDIM tabl(NB_ChampsEditable)
    Public sValEnCoursChampsEditable() As String 'Dimensionner le tableau au nb de champs modifiables dans cette feuille : REDIM tabl(NB_ChampsEditable)

    'Variables facultatives regroupement en boutons radio ============================================================================================================================================

    'Etablir une liste des champs regroupés par mots clé. Champs qui se trouvent dans la même option Case à cocher. 
    'MOTS CLES : mot clé stocké dans la table, cpt_type par ex, puis apparait en clair dans le tableau dans la deuxième colonne
    'MODULE 1 : Variables globales à remplir correspondant au groupement du tableau ci-dessous

    Public Const NB_GroupeOptions As Integer = 0

    'NB_TotalRadioButtonsFeuille = Nb total de boutons radio sur la FeuilleModif
    Dim NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) 'Dimensionner à NB_TotalRadioButtonsFeuille : REDIM sListeRadioButtons(NB_TotalRadioButtonsFeuille, 2)
    'Colonne 0 = groupe du bouton radio. Tableau colonne 0 = index radiobutton. Nom du radioButton RadioButtonX_index
    '0 = champ. Tableau colonne 1 = index. Tableau colonne 2 = valeur associée au code cocher dans la feuille
    'colonne 1 = valeur associée. Tableau colonne 0 = Nom groupe+"_"+valeur associée dans le tableau. ex. "Groupe 0 c'est à dire cpt_type_C" court = c
    'colonne 2 = valeur associée au code valeur cochée dans  le FORM

    'Etablir une liste des groupes d'options à remplir, en fonction du nombre de champs de bouton radio ayant la même origine
    Public sListeGroupeOptions(,) As String 'Dimensionner à NB_GroupeOptions: REDIM sListeGroupeOptions(NB_GroupeOptions, 2)
    'Colonne 0 = Texte dans le champ par défaut
    'Colonne 1 = Index
    'Colonne 2 = Nom du Groupbox

    Public sTable As String = "Messages" 'Variable contenant le nom de la table
    ''' <summary>
    ''' mesNoSeq is the key used both for the MAX after an insert and in the WHERE clause of the
    ''' update.
    ''' </summary>
    Public sChampsRef As String = "mesNoSeq" 'Variable contenant le champ de référence dans la table

    Dim FBReader As OleDb.OleDbDataReader
    Dim FbComm As New OleDb.OleDbCommand

    Dim CasesTexte As New List(Of TextBox)
    Dim CasesACocher As New List(Of CheckBox)
    Dim BoitesImage As New List(Of PictureBox)
    Dim DateTimePicks As New List(Of DateTimePicker)
    Dim BoutonsRadio As New List(Of RadioButton)
    Dim GroupBoxes As New List(Of GroupBox)
    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox

    Public Sub New()

        InitializeComponent()

        ' The labels are refreshed whenever the interface language changes.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub Frm_MessagerieAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#Region "CHARGEMENT DE LA FEUILLE"
    ''' <summary>
    ''' Activated fires every time the dialog regains focus, so the target field gets focus again
    ''' each time.
    ''' </summary>
    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFocusControle()
    End Sub
    Private Sub Txt_Feuille0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter
        ' The field is highlighted while it has focus, and the Leave handler restores white.
        sender.backcolor = System.Drawing.Color.LightGoldenrodYellow
    End Sub
    Private Sub Txt_Feuille0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave
        sender.backcolor = Color.White
    End Sub
    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'Faire correspondre avec la feuille appellante NB_ChampsEditable
        'REDIM pour adapter le nombre d'items dans les tableaux au nombre de champs NB_ChampsEditable



        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)

        ' The title is set at load time from ml_string 810.
        Me.Text = ml_string(810, "Ajout/modification de message")


        sChampsEditable(0) = "mesMessage"

        sTitreChampsEditable(0) = ml_string(840, "Message :")

        sTypeChampsEditable(0) = "texte"

        'Selon le type de controle associé  :  "case_texte, "datetime_picker", "case_a_cocher", "boutons_radio3" en 1, 2 ou 3 colonnes ou "boutons_radio6" en 1, 2 ou 3 colonnes ou "boite_image"
        'Si "case_texte" : champs numériques, de texte et dates
        'Si "datetime_picker" : champs date et heure
        'Si "case_a_cocher" : champs booleans
        'Si "boutons_radio3" : Pour les types de champs boutons_radio 2, 3 ou 4 lignes
        'Si "boutons_radio6" : Pour les types de champs boutons_radio 5, 6, 7, 8, 9 ou 10 lignes
        'Si "boite_image" : champs avec boite image

        sTypeControleChampsEditable(0) = "case_texte"

        ' The control lists must be filled before LoadDataFeuille and SetFocusControle, which only
        ' search these lists and never Me.Controls.
        FillListeControles() 'Remplit les tableaux liés aux types de controles 

        FillLblAff_Feuille()

        LoadDataFeuille()

    End Sub
    Sub SetFocusControle()

        ' gActionEnCours 1 means edit and 2 means add. Any other value sets no focus.
        If gActionEnCours = 1 Then 'Si choix modification

            For counter As Integer = 0 To NB_ChampsEditable - 1

                Dim bFocus As Boolean

                ' Only the field named in gChampsAModifier receives focus and full selection. The
                ' other fields are left as they are.
                If sChampsEditable(counter) = gChampsAModifier Then 'Si le champs à modifier est celui en cours d'examen dans la feuille

                    bFocus = True

                Else

                    bFocus = False

                End If


                'case_texte
                If sTypeControleChampsEditable(counter) = "case_texte" Then

                    For Each Txt In CasesTexte

                        ' Controls are matched to fields by name, "Txt_Feuille" plus the field
                        ' index, for example Txt_Feuille0 for field 0.
                        If Txt.Name = "Txt_Feuille" & counter.ToString Then

                            If bFocus = True Then

                                ' The whole text is selected so typing replaces the current
                                ' message.
                                Txt.SelectionLength = Txt.Text.Length

                                Txt.SelectionStart = 0

                                Txt.Focus()

                                Exit For

                            Else

                                Exit For

                            End If

                        End If

                    Next

                End If

                'DateTimePicker

                If sTypeControleChampsEditable(counter) = "datetime_picker" Then

                    For Each DateTimePick In DateTimePicks

                        If DateTimePick.Name = "DateTimePicker" & counter.ToString Then

                            If bFocus = True Then

                                DateTimePick.Focus()

                                Exit For

                            Else

                                Exit For

                            End If

                        End If

                    Next

                End If

            Next

        ElseIf gActionEnCours = 2 Then

            Txt_Feuille0.Focus()

        End If

    End Sub
    Sub FillListeControles()

        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()

        'Remplit les tableaux liés aux types de controles 
        For Each Ctl In Me.Controls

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

            End If

        Next

        ' Radio buttons are collected only from inside GroupBoxes, never from the form directly.
        For Each GroupBox In GroupBoxes

            For Each Ctl In GroupBox.Controls

                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then

                    BoutonsRadio.Add(Ctl)

                End If

            Next

        Next

    End Sub
    Sub LoadDataFeuille()

        If gActionEnCours = 1 Then 'Modif

            'Note : Pour ajouter des champs date/Heure : DTP.CustomFormat et DTP.Format (DateTimePickerFormat.Custom)

            'CHARGER LES DONNEES
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Messagerie.NoSeqEnCours, 1, sChampsEditable, sTable, sChampsRef), Nothing)
            ' Only the first row is read. GetValue(counter) reads by position, so column i of the
            ' result must hold sChampsEditable(i).
            FBReader.Read()

            Dim bFocus As Boolean
            Dim GroupBoxName As String
            Dim ValToCheck As Integer

            For counter As Integer = 0 To NB_ChampsEditable - 1

                If sChampsEditable(counter) = gChampsAModifier Then

                    bFocus = True

                Else

                    bFocus = False

                End If


                If sTypeControleChampsEditable(counter) = "case_texte" Then

                    For Each Txt In CasesTexte

                        If Txt.Name = "Txt_Feuille" & counter.ToString Then

                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(counter), FBReader, counter)

                            If bFocus = True Then

                                Txt.SelectionLength = Txt.Text.Length

                                Txt.SelectionStart = 0

                                Txt.Focus()

                                Exit For

                            Else

                                Exit For

                            End If

                        End If

                    Next

                End If

                If sTypeControleChampsEditable(counter) = "datetime_picker" Then

                    For Each DateTimePick In DateTimePicks

                        If DateTimePick.Name = "DateTimePicker" & counter.ToString Then

                            DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(counter), FBReader, counter)

                            'Mettre format pour les champs heure
                            Select Case sTypeChampsEditable(counter)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    ' This removes the seconds from the regional time pattern, so
                                    ' "HH:mm:ss" becomes "HH:mm".
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select

                            If bFocus = True Then

                                DateTimePick.Focus()

                                Exit For

                            Else

                                Exit For

                            End If

                        End If

                    Next

                End If

                If sTypeControleChampsEditable(counter) = "case_a_cocher" Then

                    For Each Chk In CasesACocher

                        If Chk.Name = "ChkBox" & counter.ToString Then

                            ' The box is checked only when the stored value equals "1". Any other
                            ' value leaves it unchecked.
                            If FBReader.GetValue(counter) = "1" Then

                                Chk.Checked = True

                            Else

                                Chk.Checked = False

                            End If

                            Exit For

                        End If

                    Next

                End If

                If sTypeControleChampsEditable(counter) Like "boutons_radio*" Then

                    ' The stored value picks the button named "RadioButton<field>_<value>". If no
                    ' button has that suffix, none is checked.
                    ValToCheck = FBReader.GetValue(counter) 'Valeur associée en base à cocher

                    For Each GroupBox In GroupBoxes

                        If GroupBox.Name = "GroupBox" & counter.ToString Then

                            For Each RadButt In BoutonsRadio

                                If RadButt.Name = "RadioButton" & counter.ToString & "_" & ValToCheck.ToString Then

                                    RadButt.Checked = True

                                End If

                            Next

                        End If

                    Next

                End If

                If sTypeControleChampsEditable(counter) = "boite_image" Then

                    For Each PicBox In BoitesImage

                        If PicBox.Name = "PictureBox" & counter.ToString Then

                            Try

                                ' If the stored path cannot be loaded as an image, the box is
                                ' cleared instead of raising an error.
                                PicBox.Image = Image.FromFile(FBReader.GetString(counter))

                            Catch

                                PicBox.Image = Nothing 'Etablit un fond blanc comme nothing

                            End Try

                            Exit For

                        End If

                    Next

                End If

            Next

            FBReader.Close()

        ElseIf gActionEnCours = 2 Then 'Ajout

            For Each Txt In CasesTexte

                If Txt.Name Like "Txt_Feuille*" Then

                    ' In add mode, every text box starts empty.
                    Txt.Text = ""

                End If

            Next

            For Each DateTimePick In DateTimePicks

                If DateTimePick.Name Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then

                    ' "DateTimePicker" is 14 characters, so the field index starts at position 15.
                    ' For example "DateTimePicker3" gives 3 and "DateTimePicker12" gives 12. That
                    ' index selects the format from sTypeChampsEditable.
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

                ' This is outside the name test, so every picker starts at Now() in add mode,
                ' including the "_Time" ones that got no format.
                DateTimePick.Value = Now()

            Next

            For Each Chk In CasesACocher

                If Chk.Name Like "ChkBox*" Then

                    Chk.Checked = False

                End If

            Next

            For Each PicBox In BoitesImage

                If PicBox.Name Like "PictureBox*" Then

                    ' Clearing the image leaves the box blank.
                    PicBox.Image = Nothing 'Etablit un fond blanc comme nothing

                End If

            Next

            For Each GroupBox In GroupBoxes

                If GroupBox.Name Like "GroupBox*" Then

                    ' "GroupBox" is 8 characters, so position 9 holds the field index. For example
                    ' "GroupBox2" gives 2.
                    Dim GBCounter As Integer = Val(Mid(GroupBox.Name, 9, 2))

                    For Each RadButt In BoutonsRadio

                        ' In add mode, the option whose name ends in "_1" is the default selection
                        ' in each group.
                        If RadButt.Name = "RadioButton" & GBCounter.ToString & "_1" Then

                            RadButt.Checked = True

                        End If

                    Next

                End If

            Next

        End If

    End Sub
    Sub FillLblAff_Feuille()

        Dim Ctl As Control

        For Each Ctl In Me.Controls

            If Ctl.Name Like "LblAff_Feuille*" Then

                For counter As Integer = 0 To NB_ChampsEditable - 1

                    ' Labels are matched by name, "LblAff_Feuille" plus the field index, and get
                    ' the title of that field.
                    If Ctl.Name Like "LblAff_Feuille" & counter.ToString Then

                        Ctl.Text = sTitreChampsEditable(counter)

                    End If

                Next

            End If

            If Ctl.Name Like "ChkBox*" Then

                For counter As Integer = 0 To NB_ChampsEditable - 1

                    If Ctl.Name Like "ChkBox" & counter.ToString Then

                        Ctl.Text = sTitreChampsEditable(counter)

                    End If

                Next

            End If

        Next

        FillLblRadButt()

    End Sub
    Sub FillLblRadButt()

        Dim GroupBox As Control
        Dim CTL_Feuille As Control
        Dim counter As Integer
        Dim Row_ListeGroupeOptions As Integer
        Dim Row_ListeRadioButtons As Integer
        Dim GBCounter As Integer

        For Each GroupBox In Me.Controls

            If GroupBox.Name Like "GroupBox*" Then

                GBCounter = Val(Mid(GroupBox.Name, 9, 2))

                ' With NB_GroupeOptions = 0 and NB_TotalRadioButtonsFeuille = 0, these loops never
                ' run, so the arrays that were never sized are not read.
                For Row_ListeGroupeOptions = 0 To NB_GroupeOptions - 1

                    If sListeGroupeOptions(Row_ListeGroupeOptions, 2) = GroupBox.Name Then

                        GroupBox.Text = sListeGroupeOptions(Row_ListeGroupeOptions, 0)

                        counter = Row_ListeGroupeOptions

                        Exit For

                    End If

                Next

                For Each CTL_Feuille In GroupBox.Controls

                    If CTL_Feuille.Name Like "RadioButton" & GBCounter.ToString & "_*" Then

                        For Row_ListeRadioButtons = 0 To NB_TotalRadioButtonsFeuille - 1
                            If CTL_Feuille.Name = "RadioButton" & GBCounter.ToString & "_" & sListeRadioButtons(Row_ListeRadioButtons, 1) And sListeRadioButtons(Row_ListeRadioButtons, 0) = GBCounter Then
                                CTL_Feuille.Text = sListeRadioButtons(Row_ListeRadioButtons, 2)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub
#End Region


#Region "ENREGISTRER"
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click

        Me.Close()

    End Sub
    Function RetQueryINSERTINTO()


        'SI AJOUT 
        '-------------------------------------------------------------------------------------------------------------------------------

        RemplirTabl_sValEnCoursChampsEditable()

        Dim ListeValeurs As String
        ListeValeurs = ""

        For counter As Integer = 0 To NB_ChampsEditable - 1 ' INSERT INTO TableName (Column1, Column2)VALUES ('Val1', 'Val2'), ('Val1', 'Val2')

            'Construit la liste des champs editables avec les valeurs respectives en cours
            If sTypeChampsEditable(counter) <> "image" Then

                If counter < (NB_ChampsEditable - 1) Then

                    ListeValeurs = ListeValeurs & sValEnCoursChampsEditable(counter) & ", "

                ElseIf counter = NB_ChampsEditable - 1 Then

                    ListeValeurs = ListeValeurs & sValEnCoursChampsEditable(counter)

                End If

            End If

        Next

        ' Mid reads the second-to-last character, which is the comma of a trailing ", ". For
        ' example "'a', " becomes "'a' ". With a single field no comma is added, so the list
        ' passes unchanged.
        If Mid(ListeValeurs, Len(ListeValeurs) - 1, 1) = "," Then ListeValeurs = Mid(ListeValeurs, 1, Len(ListeValeurs) - 2) & " "

        ' The column list from RetListeChamps must be in the same order as ListeValeurs, after
        ' mesDateCreation. The creation date is always the first value and always takes Now().
        RetQueryINSERTINTO = "INSERT INTO " & sTable & " (mesDateCreation, " & RetListeChamps(1, sChampsEditable, sTypeChampsEditable, "", True) & ") VALUES(" & FormatDateDBase(Now(), "").ToString & ", " & ListeValeurs & ")"

        ExecuteQuery(RetQueryINSERTINTO)

        'Charge le nouveau numéro de séquence
        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)
        FBReader.Read()

        NouvNoSeq = FBReader.GetValue(0)
        FBReader.Close()

    End Function
    Sub RemplirTabl_sValEnCoursChampsEditable()


        For counter As Integer = 0 To NB_ChampsEditable - 1 ' INSERT INTO TableName (Column1, Column2)VALUES ('Val1', 'Val2'), ('Val1', 'Val2')


            'Pour chaque donnée du tableau sChampsEditable(), récupère la valeur en cours



            'case_texte
            If sTypeControleChampsEditable(counter) = "case_texte" Then

                For Each Txt In CasesTexte

                    If Txt.Name = "Txt_Feuille" & counter.ToString Then

                        If sTypeChampsEditable(counter) = "texte" Then

                            'Enregistre la valeur en cours pour le champs donné pour remplir plus tard la requete
                            sValEnCoursChampsEditable(counter) = "'" & CheckApos(Txt.Text) & "'"

                        ElseIf sTypeChampsEditable(counter) Like "argent*" Then

                            ' Money and number fields are not quoted. FormatValMoneyDBase supplies
                            ' the literal as written into the query.
                            sValEnCoursChampsEditable(counter) = FormatValMoneyDBase(Txt.Text)

                        ElseIf sTypeChampsEditable(counter) Like "nombre*" Then

                            sValEnCoursChampsEditable(counter) = FormatValMoneyDBase(Txt.Text)

                        ElseIf sTypeChampsEditable(counter) Like "chemin_image" Then

                            sValEnCoursChampsEditable(counter) = "'" & CheckApos(Txt.Text) & "'"

                        End If

                    End If

                Next

            End If


            'DateTimePicker

            If sTypeControleChampsEditable(counter) = "datetime_picker" Then

                For Each DateTimePick In DateTimePicks

                    If DateTimePick.Name = "DateTimePicker" & counter.ToString Then

                        Select Case sTypeChampsEditable(counter)
                            Case "heure"
                                ' "HH:mm" is a 24-hour time without seconds, for example "14:05".
                                ' "T" below uses the long time pattern of the current culture.
                                sValEnCoursChampsEditable(counter) = "'" & Format(DateTimePick.Value, "HH:mm") & "'"
                            Case "date"
                                sValEnCoursChampsEditable(counter) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(counter) = "'" & Format(DateTimePick.Value, "T") & "'"
                        End Select

                    End If

                Next

            End If

            'case_a_cocher
            If sTypeControleChampsEditable(counter) = "case_a_cocher" Then

                For Each Chk In CasesACocher

                    If Chk.Name = "ChkBox" & counter.ToString Then

                        ' Checkboxes are stored as "1" or "0", the same values the load step
                        ' compares against.
                        If Chk.Checked = True Then

                            sValEnCoursChampsEditable(counter) = "1"

                        Else

                            sValEnCoursChampsEditable(counter) = "0"

                        End If

                    End If

                Next

            End If


            'boutons_radio3 & boutons_radio6
            If sTypeControleChampsEditable(counter) Like "boutons_radio*" Then

                Dim Ind_sChampsEditable As Integer = counter

                For Each GroupBox In GroupBoxes

                    If GroupBox.Name = "GroupBox" & counter.ToString Then

                        For Each RadButt In BoutonsRadio

                            If RadButt.Checked = True And RadButt.Name Like "RadioButton" & counter.ToString & "_*" Then

                                ' "RadioButton" is 11 characters, so position 14 follows the group
                                ' digit and underscore. For "RadioButton0_3", Mid gives "3" and
                                ' the value is 3. For a two-digit group, "RadioButton12_3" gives
                                ' "_3", Val returns 0, and the next line reads from position 15
                                ' instead.
                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then

                                    sValEnCoursChampsEditable(counter) = Val(Mid(RadButt.Name, 14, 2)).ToString

                                Else

                                    sValEnCoursChampsEditable(counter) = Val(Mid(RadButt.Name, 15, 2)).ToString

                                End If

                            End If

                        Next

                    End If

                Next

            End If


            'boite_image
            If sTypeControleChampsEditable(counter) = "boite_image" Then

                ' Image fields are left out of both the INSERT and UPDATE value lists by their
                ' "image" type test.
                If sTypeChampsEditable(counter) = "image" Then 'Si l'image est au sein de la table (stockée en varbinary)

                    sValEnCoursChampsEditable(counter) = sChampsEditable(counter)

                End If

            End If

        Next

    End Sub
    Function RetQueryUPDATE()

        'MODIF 
        '-------------------------------------------------------------------------------------------------------------------------------

        'UPDATE Table SET ListeChampValeurs Where ChampRef = valref

        RemplirTabl_sValEnCoursChampsEditable()

        Dim ListeChampValeur As String
        ListeChampValeur = ""

        For counter As Integer = 0 To NB_ChampsEditable - 1

            'Construit la liste des champs editables avec les valeurs respectives en cours

            If sTypeChampsEditable(counter) <> "image" Then

                If counter < 0 Then

                    ListeChampValeur = ListeChampValeur & sChampsEditable(counter) & " = " & sValEnCoursChampsEditable(counter) & ", "

                ElseIf counter = 0 Then

                    ListeChampValeur = ListeChampValeur & sChampsEditable(counter) & " = " & sValEnCoursChampsEditable(counter)

                End If

            End If

        Next

        If Mid(ListeChampValeur, Len(ListeChampValeur) - 1, 1) = "," Then ListeChampValeur = Mid(ListeChampValeur, 1, Len(ListeChampValeur) - 2) & " "

        ' The statement takes the form UPDATE Messages SET mesMessage = '...' WHERE mesNoSeq =
        ' <gNoSeqEnCours>.
        RetQueryUPDATE = "UPDATE " & sTable & " SET " & ListeChampValeur & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString

        ExecuteQuery(RetQueryUPDATE)

    End Function
    Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()
    End Sub
    Sub Enregistrer()

        If gActionEnCours = 2 Then

            RetQueryINSERTINTO()
            ' In add mode the grid refresh receives the new sequence number. In edit mode it
            ' receives 0.
            Frm_Messagerie.RefreshGrid(True, False, False, False, 0, NouvNoSeq)

            Me.Close()

        ElseIf gActionEnCours = 1 Then

            RetQueryUPDATE()
            Frm_Messagerie.RefreshGrid(True, True, False, False, 0, 0)

            Me.Close()

        End If

    End Sub
    Private Sub Txt_Feuille0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        ' Chr(13) is the Enter key, which saves the message directly from the text box.
        If e.KeyChar = Chr(13) Then
            Enregistrer()
        End If
    End Sub
    Private Sub Txt_Feuille0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        ' When leaving the box, the text is reformatted according to the field type, here "texte".
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))
    End Sub
#End Region

#Region "MULTILANGUES"
    Private Sub ml_UpdateControls()
        Me.Text = ml_string(810, "Ajout/modification de message")
        Me.btnAnnuler.Text = ml_string(22, "Annuler")
        Me.btnEnregistrer.Text = ml_string(23, "Enregistrer")
        Me.LblAff_Feuille0.Text = ml_string(840, "Message :")
    End Sub

#End Region
End Class
