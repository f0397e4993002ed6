Imports System
Imports System.Data.OleDb
Imports TenTec.Windows.iGridLib
Public Class Frm_DepartementsAjoutModif
    Dim FeuilleAppelante As New Frm_Departements
    Dim NouvNoSeq As Integer = 0 'Va contenir le Noseq nouvellement saisi

    'On a déjà présumé que la table était actualisable, donc pas d'actualisation des données

    'Tableau contenant les descriptions des zones à afficher
    Public Const NB_ChampsEditable = 1
    Public sChampsEditable() As String
    Public sTitreChampsEditable() As String
    Public sTypeChampsEditable() As String
    Public sTypeControleChampsEditable() As String
    Public sValEnCoursChampsEditable() As String


    Public Const NB_GroupeOptions = 0
    Dim NB_TotalRadioButtonsFeuille As Integer
    Public sListeRadioButtons(,) As Object
    Public sListeGroupeOptions(,) As String 'Pour tous les Groupeoption (afin de prendre le texte)

    Public sTable As String = "Departements" 'C; 09/01/2006 - Ajoutée pour la réutilisation du gabarit
    Public sChampsRef As String = "deNoSeq" 'C; 09/01/2006 - Ajoutée pour la réutilisation du gabarit


    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand

    'Objets de contrôle génériques
    Dim CasesTexte As List(Of TextBox) = New List(Of TextBox)()
    Dim CasesACocher As List(Of CheckBox) = New List(Of CheckBox)()
    Dim BoitesImage As List(Of PictureBox) = New List(Of PictureBox)()
    Dim DateTimePicks As List(Of DateTimePicker) = New List(Of DateTimePicker)()
    Dim BoutonsRadio As List(Of RadioButton) = New List(Of RadioButton)()
    Dim GroupBoxes As List(Of GroupBox) = New List(Of GroupBox)()

    Dim Ctl As Control
    Dim Txt As TextBox
    Dim Chk As CheckBox
    Dim PicBox As PictureBox
    Dim DateTimePick As DateTimePicker
    Dim RadButt As RadioButton
    Dim GroupBox As GroupBox


    Private Sub FrmAjMod_Gabarit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        'C; 20/12/2005
        SetFocusControle()
    End Sub


    Private Sub Txt_Feuille0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Enter
        'Ajouté 05/04/2008
        sender.backcolor = Color.LightGoldenrodYellow
    End Sub

    Private Sub Txt_Feuille0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Leave
        'Ajouté 05/04/2008
        sender.backcolor = Color.White
    End Sub

    Private Sub Frm_GabaritAjoutModif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ReDim sChampsEditable(NB_ChampsEditable - 1)
        ReDim sTitreChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeChampsEditable(NB_ChampsEditable - 1)
        ReDim sTypeControleChampsEditable(NB_ChampsEditable - 1)
        ReDim sValEnCoursChampsEditable(NB_ChampsEditable - 1)

        Me.Text = ml_string(30, "Ajout/modification de département")

        'Ici il faut remplir le tableau titre des champs et des contrôles du formulaire
        'C; 04/01/2006 - Ajout du départements (ajout de toutes les cases Options)


        'Titres des différentes zones affichés sur le formulaire et nom des champs dans la base de données
        sChampsEditable(0) = "deDescription"
        sTitreChampsEditable(0) = ml_string(181, "Description :")


        'Titres des types de contrôles pour ceux que tu veux leur faire utiliser (voir plus bas la liste)
        sTypeChampsEditable(0) = "texte" 'Généralement un texte (numérique ou alphanumérique)

        'Types de contrôles à utiliser pour représenter les types de données précédents
        sTypeControleChampsEditable(0) = "case_texte"


        FillListeControles()
        FillLblAff_Feuille()
        LoadDataFeuille()

    End Sub

    Sub SetFocusControle()
        'C; 20/12/2005 - Procédure semblable à celle del 'activate du formulaire principal


        If gActionEnCours = 1 Then 'Modif

            Dim n As Integer 'Compteur de "champs à afficher"
            Dim iStopAutresTxt As Boolean

            'Focus sur le premier Field qui n'est pas ReadOnly
            For n = 0 To (NB_ChampsEditable - 1)
                If sChampsEditable(n) = gChampsAModifier Then
                    iStopAutresTxt = True
                Else
                    iStopAutresTxt = False
                End If

                If sTypeControleChampsEditable(n) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & n.ToString Then
                            If iStopAutresTxt Then
                                Txt.SelectionStart = 0
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.Focus()
                                Exit Sub
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(n) = "datetime_picker" Then
                    'C; 17/01/2006

                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & n.ToString Then
                            If iStopAutresTxt Then
                                DateTimePick.Focus()
                                Exit Sub
                            Else
                                Exit For
                            End If
                        End If
                    Next

                End If

            Next n


        ElseIf gActionEnCours = 2 Then 'Ajout
            Txt_Feuille0.Focus()
        End If
        'C; 07/01/2006


    End Sub
    Sub FillListeControles()
        ' Creates an List<Control> of all buttons on this Form.
        CasesTexte.Clear()
        CasesACocher.Clear()
        BoitesImage.Clear()
        DateTimePicks.Clear()
        GroupBoxes.Clear()
        BoutonsRadio.Clear()


        ' Add all controls in the form to the group.
        For Each Ctl In Me.Controls
            ' TextBoxes.
            If TypeOf Ctl Is TextBox And Ctl.Name Like "Txt_Feuille*" Then
                CasesTexte.Add(Ctl)
                ' CheckBoxes.
            ElseIf TypeOf Ctl Is CheckBox And Ctl.Name Like "ChkBox*" Then
                CasesACocher.Add(Ctl)
                ' PictureBoxes.
            ElseIf TypeOf Ctl Is PictureBox And Ctl.Name Like "PictureBox*" Then
                BoitesImage.Add(Ctl)

            ElseIf TypeOf Ctl Is DateTimePicker And Ctl.Name Like "DateTimePicker*" Then
                'C; 17/01/2006 - Ajouté au cas où il y aurait des dates dans un formulaire
                DateTimePicks.Add(Ctl)

            ElseIf TypeOf Ctl Is GroupBox And Ctl.Name Like "GroupBox*" Then
                GroupBoxes.Add(Ctl)

            End If
        Next

        For Each GroupBox In GroupBoxes
            For Each Ctl In GroupBox.Controls
                If TypeOf Ctl Is RadioButton And Ctl.Name Like "RadioButton*" Then
                    BoutonsRadio.Add(Ctl)
                End If
            Next
        Next


    End Sub

    Sub LoadDataFeuille()
        Dim n As Integer 'Compteur de "champs à afficher"
        Dim o As Integer
        Dim NoOption As Integer
        Dim iAControler As Boolean

        If gActionEnCours = 1 Then
            LectureFBReader(FBReader, RetQuerySelonNoSeq(Frm_Departements.NoSeqEnCours, 1, sChampsEditable, sTable, sChampsRef), Nothing)
            Try
            FBReader.Read()
            For n = 0 To (NB_ChampsEditable - 1)
                If sChampsEditable(n) = gChampsAModifier Then
                    iAControler = True
                Else
                    iAControler = False
                End If

                If sTypeControleChampsEditable(n) = "case_texte" Then
                    For Each Txt In CasesTexte
                        If Txt.Name = "Txt_Feuille" & n.ToString Then
                            Txt.Text = FormatChampsDBase(sTypeChampsEditable(n), FBReader, n)
                            If iAControler Then
                                Txt.SelectionLength = Txt.Text.Length
                                Txt.SelectionStart = 0
                                Txt.Focus()
                                Exit Sub
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If

                If sTypeControleChampsEditable(n) = "datetime_picker" Then
                    'C; 17/01/2006
                    For Each DateTimePick In DateTimePicks
                        If DateTimePick.Name = "DateTimePicker" & n.ToString Then

                            DateTimePick.Value = FormatChampsDBase(sTypeChampsEditable(n), FBReader, n)

                            Select Case sTypeChampsEditable(n)
                                Case "date"
                                    DateTimePick.Format = DateTimePickerFormat.Short
                                Case "heure"
                                    DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                                    DateTimePick.Format = DateTimePickerFormat.Custom
                                Case "heure:ss"
                                    DateTimePick.Format = DateTimePickerFormat.Time
                            End Select


                            If iAControler Then
                                DateTimePick.Focus()
                                Exit Sub
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If
                'Fin Traitement "Case_texte"

                If sTypeControleChampsEditable(n) = "case_a_cocher" Then
                    For Each Chk In CasesACocher
                        If Chk.Name = "ChkBox" & n.ToString Then

                            If FBReader.GetValue(n) = "1" Then
                                Chk.Checked = True
                            Else
                                Chk.Checked = False
                            End If

                            Exit For
                        End If
                    Next
                End If
                'Fin Traitement "Case_a_cocher"

                If sTypeControleChampsEditable(n) Like "boutons_radio*" Then
                    NoOption = FBReader.GetValue(n)

                    For Each GroupBox In GroupBoxes
                        If GroupBox.Name = "GroupBox" & n.ToString Then
                            'On a trouvé le bon groupe, on doit trouver l'option...
                            For Each RadButt In BoutonsRadio
                                If RadButt.Name = "RadioButton" & n.ToString & "_" & NoOption.ToString Then
                                    RadButt.Checked = True
                                End If
                            Next
                        End If
                    Next
                End If


                'Fin Traitement "boutons_radio"

                If sTypeControleChampsEditable(n) = "boite_image" Then
                    'C; 24/01/2006 - Ajout partie image
                    'Questionner DB pour la récupération de ce champ et l'afficher dans la boite à image
                    For Each PicBox In BoitesImage
                        If PicBox.Name = "PictureBox" & n.ToString Then
                            'On a trouvé le bon controle, on va l'ajouter à la collection

                            'C; 05/06/2007 - Traitement d'erreur
                            Try
                                'Code générant l'erreur peut-être 
                                PicBox.Image = Image.FromFile(FBReader.GetString(n))

                            Catch ex As Exception
                                'Action correctrice, si on peut corriger
                                PicBox.Image = Nothing
                            End Try
                            'C; 05/06/2007 - Traitement d'erreur


                            Exit For
                        End If
                    Next
                End If
                'Fin Traitement "boite_image"




            Next
            Finally
                FBReader.Close()
            End Try
        ElseIf gActionEnCours = 2 Then
            'Clean de TOUS LES FIELDS

            For Each Txt In CasesTexte
                If CType(Txt.Name, String) Like "Txt_Feuille*" Then
                    Txt.Text = ""
                End If
            Next

            For Each DateTimePick In DateTimePicks
                If CType(DateTimePick.Name, String) Like "DateTimePicker*" And InStr(DateTimePick.Name, "_Time") = 0 Then

                    Select Case sTypeChampsEditable(CType(Val(Mid(DateTimePick.Name, 15, 2)), Integer))
                        Case "date"
                            DateTimePick.Format = DateTimePickerFormat.Short
                        Case "heure"
                            DateTimePick.CustomFormat = Replace(GetLocaleInfo(GetLocaleInfoFlags.LOCALE_STIMEFORMAT).ToString, ":ss", "")
                            DateTimePick.Format = DateTimePickerFormat.Custom
                        Case "heure:ss"
                            DateTimePick.Format = DateTimePickerFormat.Time
                    End Select

                End If
                DateTimePick.Value = Now()
            Next

            For Each Chk In CasesACocher
                If CType(Chk.Name, String) Like "ChkBox*" Then
                    Chk.Checked = False
                End If
            Next

            For Each PicBox In BoitesImage
                If CType(PicBox.Name, String) Like "PictureBox*" Then
                    PicBox.Image = Nothing
                End If
            Next

            For Each GroupBox In GroupBoxes
                If CType(GroupBox.Name, String) Like "GroupBox*" Then

                    NoOption = CType(Val(Mid(GroupBox.Name, 9, 2)), Integer)

                    'À l'ajout, on coche l'option 1 de chaque groupe
                    For Each RadButt In BoutonsRadio
                        If RadButt.Name = "RadioButton" & NoOption.ToString & "_1" Then
                            RadButt.Checked = True
                        End If
                    Next
                End If
            Next


        End If
    End Sub

    Sub FillLblAff_Feuille()
        Dim Ctl As Control
        Dim n As Integer

        For Each Ctl In Me.Controls

            If Ctl.Name Like "LblAff_Feuille*" Then 'Dans , tu peux faire un Like "LabelAffichage*" pour multiplier le nombre de ces champs si nécessaire
                For n = 0 To (NB_ChampsEditable - 1)
                    If Ctl.Name Like "LblAff_Feuille" & n.ToString Then
                        Ctl.Text = sTitreChampsEditable(n)
                    End If
                Next n


            End If

            If Ctl.Name Like "ChkBox*" Then
                For n = 0 To (NB_ChampsEditable - 1)
                    If Ctl.Name Like "ChkBox" & n.ToString Then
                        Ctl.Text = sTitreChampsEditable(n)
                    End If
                Next n
            End If
        Next

        FillLblRadButt()
    End Sub

    Sub FillLblRadButt()
        'C; 17/02/2006
        Dim rb, obj As Control
        Dim nb, i As Integer

        Dim iField As Integer
        Dim iCompteur As Integer

        For Each obj In Me.Controls
            If obj.Name Like "GroupBox*" Then

                iField = CType(Val(Mid(obj.Name, 9, 2)), Integer)

                For iCompteur = 0 To NB_GroupeOptions - 1
                    If sListeGroupeOptions(iCompteur, 2) = obj.Name Then
                        obj.Text = sListeGroupeOptions(iCompteur, 0)
                        nb = iCompteur
                        Exit For
                    End If
                Next
                'Va mettre le texte correspondant au numéro à tous les éléments radio de la feuille
                For Each rb In obj.Controls
                    If rb.Name Like "RadioButton" & iField.ToString & "_*" Then
                        For i = 0 To NB_TotalRadioButtonsFeuille - 1
                            'Vérifie si le nom et la table sont dans la ListeRadioButtons
                            If rb.Name = "RadioButton" & iField.ToString & "_" & sListeRadioButtons(i, 1) _
                                And sListeRadioButtons(i, 0) = iField Then
                                'Nom et table sont dans la liste, alors mettre le texte associé au
                                'nom et à la table dans le RadioBouton
                                rb.Text = sListeRadioButtons(i, 2)
                            End If
                        Next i
                    End If
                Next rb
            End If
        Next obj
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        'C; 23/05/2006 - Correction d'un bug

        Me.Close()
    End Sub


    Function RetQueryINSERTINTO()

        Dim sChampsValeurs As String = ""
        Dim n As Integer
        Dim Query1

        'On doit entrer ces valeurs dans Departements
        'SAUF le NoSeq (Autoincrémentable manuellement par Access)

        RemplirTabl_sValEnCoursChampsEditable()


        For n = 0 To (NB_ChampsEditable - 1)

            If Not sTypeChampsEditable(n) = "image" Then

                If n < (NB_ChampsEditable - 1) Then
                    sChampsValeurs = sChampsValeurs & sValEnCoursChampsEditable(n) & ", "
                ElseIf n = (NB_ChampsEditable - 1) Then
                    sChampsValeurs = sChampsValeurs & sValEnCoursChampsEditable(n)
                End If
            End If
        Next n

        If Mid(sChampsValeurs, Len(sChampsValeurs) - 1, 1) = "," Then
            sChampsValeurs = Mid(sChampsValeurs, 1, Len(sChampsValeurs) - 2) & " "
        End If

        Query1 = "INSERT INTO " & sTable & " (" & RetListeChamps(1, sChampsEditable, sTypeChampsEditable, "", True) & ") VALUES(" & sChampsValeurs & ")"

        ExecuteQuery(CType(Query1, String))

        LectureFBReader(FBReader, "SELECT MAX(" & sChampsRef & ") FROM " & sTable, Nothing)

        FBReader.Read()
        NouvNoSeq = FBReader.GetValue(0)
        FBReader.Close()

        Return Query1
    End Function


    Sub RemplirTabl_sValEnCoursChampsEditable()

        Dim n As Integer = 0 'Compteur de "champs à afficher"
        Dim nbis As Integer
        Const Apostrophe = "'"
        Dim GroupboxControl As Short

        Do While n <= 0

            If sTypeControleChampsEditable(n) = "case_texte" Then
                For Each Txt In CasesTexte
                    If Txt.Name = "Txt_Feuille" & n.ToString Then

                        'Selon le type de données, prépare la valeur pour la passer à valeurchamp
                        If sTypeChampsEditable(n) = "texte" Then
                            sValEnCoursChampsEditable(n) = Apostrophe & CheckApos(Txt.Text) & Apostrophe

                        ElseIf sTypeChampsEditable(n) Like "argent*" Then
                            sValEnCoursChampsEditable(n) = FormatValMoneyDBase(Txt.Text)

                        ElseIf sTypeChampsEditable(n) Like "nombre*" Then
                            sValEnCoursChampsEditable(n) = FormatValMoneyDBase(Txt.Text)

                        ElseIf sTypeChampsEditable(n) Like "chemin_image" Then
                            sValEnCoursChampsEditable(n) = Apostrophe & CheckApos(Txt.Text) & Apostrophe
                        End If

                        'Si on a trouvé la cible avec précision on doit sortir. non, on doit continuer pour le 2e.
                    End If
                Next
            End If

            'Fin Traitement "Case_texte"

            If sTypeControleChampsEditable(n) = "datetime_picker" Then
                'C; 17/01/2006
                For Each DateTimePick In DateTimePicks
                    If DateTimePick.Name = "DateTimePicker" & n.ToString Then

                        'Selon le type de données, prépare la valeur pour la passer à valeurchamp
                        Select Case sTypeChampsEditable(n)
                            Case "heure"
                                sValEnCoursChampsEditable(n) = Apostrophe & Format(DateTimePick.Value, "HH:mm") & Apostrophe
                            Case "date"
                                sValEnCoursChampsEditable(n) = FormatDateDBase(DateTimePick.Value, "d")
                            Case "heure:ss"
                                sValEnCoursChampsEditable(n) = Apostrophe & Format(DateTimePick.Value, "T") & Apostrophe
                        End Select

                        'Si on a trouvé la cible avec précision on doit sortir. non, on doit continuer pour le 2e.
                    End If
                Next
            End If
            'Fin Traitement "datetime_picker"

            If sTypeControleChampsEditable(n) = "case_a_cocher" Then
                For Each Chk In CasesACocher
                    If Chk.Name = "ChkBox" & n.ToString Then

                        If Chk.Checked = True Then
                            sValEnCoursChampsEditable(n) = "1"
                        Else
                            sValEnCoursChampsEditable(n) = "0"
                        End If

                        'Si on a trouvé la cible avec précision on doit sortir. non, on doit continuer pour le 2e.
                    End If
                Next
            End If
            'Fin Traitement "Case_a_cocher"

            If sTypeControleChampsEditable(n) Like "boutons_radio*" Then

                'On a uniquement besoin du numéro de la colonne dans la vraie table
                'can't have two objects called the same in the same place: sValEnCoursChampsEditable(n) = obj.name. Name must be unique.

                nbis = n

                For Each GroupBox In GroupBoxes
                    If GroupBox.Name = "GroupBox" & n.ToString Then
                        'On a trouvé le bon groupe, on doit trouver l'option...
                        For Each RadButt In BoutonsRadio
                            If RadButt.Checked And RadButt.Name Like "RadioButton" & n.ToString & "_*" Then
                                If Val(Mid(RadButt.Name, 14, 2)).ToString > 0 Then
                                    sValEnCoursChampsEditable(n) = Val(Mid(RadButt.Name, 14, 2)).ToString
                                Else
                                    sValEnCoursChampsEditable(n) = Val(Mid(RadButt.Name, 15, 2)).ToString
                                End If

                            End If
                        Next
                    End If
                Next
            End If

            'Fin Traitement "boutons_radio"

            If sTypeControleChampsEditable(n) = "boite_image" Then
                'C; 24/01/2006 - Ajout partie image
                If sTypeChampsEditable(n) = "image" Then
                    'C; 30/01/2008
                    sValEnCoursChampsEditable(n) = sChampsEditable(n)
                End If
            End If
            'Fin Traitement "boite_image"

            'C; 23/01/2006
            n = n + 1
        Loop
    End Sub

    Function RetQueryUPDATE()
        Dim sChampsValeurs As String = ""
        Dim n As Integer
        Dim Query1

        RemplirTabl_sValEnCoursChampsEditable()

        For n = 0 To (NB_ChampsEditable - 1)

            If Not sTypeChampsEditable(n) = "image" Then
                If n < (NB_ChampsEditable - 1) Then
                    sChampsValeurs = sChampsValeurs & sChampsEditable(n) & " = " & sValEnCoursChampsEditable(n) & ", "
                ElseIf n = (NB_ChampsEditable - 1) Then
                    sChampsValeurs = sChampsValeurs & sChampsEditable(n) & " = " & sValEnCoursChampsEditable(n)
                End If
            End If

        Next n

        If Mid(sChampsValeurs, Len(sChampsValeurs) - 1, 1) = "," Then
            sChampsValeurs = Mid(sChampsValeurs, 1, Len(sChampsValeurs) - 2) & " "
        End If

        Query1 = "UPDATE " & sTable & " SET " & sChampsValeurs & " WHERE " & sChampsRef & " = " & gNoSeqEnCours.ToString


        ExecuteQuery(CType(Query1, String))

        Return Query1
    End Function


    Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        Enregistrer()

    End Sub

    Sub Enregistrer()


        If gActionEnCours = 2 Then 'Ajout
            RetQueryINSERTINTO()


            'Sauvegarde les informations qu'on nous a demandé au préalable (comme NoSeq)

            If bProvFrm_EmployesAjoutModif = True Then
                'C; 13/02/2006
                gNoDepartementSelEnCours = NouvNoSeq 'C; 23/12/2005
                'On a déjà sauvegardé le dernier NoSeq entré.

            Else
                'C; 13/02/2006
                Frm_Departements.RefreshGrid(True, False, False, False, 0, NouvNoSeq) 'Ajouté variable pour savoir si c'est un ajout d'employé ou un item modifié... C; 31/12/2005
                'C; 13/02/2006
            End If
            Me.Close()


        ElseIf gActionEnCours = 1 Then 'Modif
            RetQueryUPDATE()
            Frm_Departements.RefreshGrid(True, True, False, False, 0, 0) 'Ajouté variable pour savoir si c'est un ajout d'employé ou un item modifié
            Me.Close()
        End If

    End Sub

    Private Sub Txt_Feuille0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Feuille0.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Enregistrer()
        End If
    End Sub


    Private Sub Txt_Feuille0_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Feuille0.Validated
        'Formater le nombre décimal 
        FormatString(Txt_Feuille0, sTypeChampsEditable(0))
    End Sub

    Private Sub ml_UpdateControls()
        Me.Text = ml_string(30, "Ajout/modification de département")
        btnAnnuler.Text = ml_string(22, "Annuler")
        btnEnregistrer.Text = ml_string(23, "Enregistrer")
        LblAff_Feuille0.Text = ml_string(181, "Description :")
        OpenFileDialog1.Filter = ml_string(24, "Images|*.jpg;*.bmp")
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Update controls when MlRuntime.LanguageChanged event is raised.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub Frm_DepartementsAjoutModif_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
End Class
