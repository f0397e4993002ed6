' Display and navigation side of the time-sheet form. When the form becomes visible it collects
' the seven day buttons and date labels in order, fills the labels with the Sunday-to-Saturday
' week around today, loads the employee, refreshes the grid and, when opened from the warnings
' form, walks back week by week to that warning's day. CalculHresTot sums weighted durations for
' the calendar day and week and for the shift-based day and week, and stores the shift start
' moments in form fields. btnSupprimer_Click reads those fields to clear warnings after a
' deletion. The other handlers move the grid selection, highlight boxes on hover, open the
' time-picker dialog and build a map search from the client's address.
Imports System.Data.OleDb

Partial Public Class Frm_FeuilleTemps
    Inherits Form

    ''' <summary>
    ''' Deletes the current time entry, refreshes the grid, then removes warnings that may no longer
    ''' apply to the employee's shift day, and returns the form to state 0.
    ''' </summary>
    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSupprimer.Click

        Dim choix As String
        Dim cumulNbreHeureJour As Double

        'Vérifier que l'enregistrement n'est pas déjà facturé
        LectureFBReader(FbReaderLOC, "SELECT etNoFacture FROM EnregTemps WHERE etNoSeq = " & NoSeqEnregTempsEnCours.ToString, Nothing)
        ' The entry is assumed to exist, since Read's result is ignored. A positive invoice number
        ' means the entry is billed, so the handler stops before the confirmation prompt.
        FbReaderLOC.Read()
        If FbReaderLOC.GetValue(0) > 0 Then
            MsgBox(ml_string(1308, "Impossible de supprimer cet enregistrement car il est déjà facturé."), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, ml_string(571, "Attention"))
            FbReaderLOC.Close()
            Exit Sub
        End If
        FbReaderLOC.Close()

        ' Only a Yes answer gets past the Select. The dialog has no Cancel button, so the vbCancel
        ' case is just a guard.
        choix = MsgBox(ml_string(650, "Êtes-vous certain de vouloir supprimer la ligne en cours?"), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton1)
        Select Case choix
            Case vbNo
                Exit Sub
            Case vbCancel
                Exit Sub
        End Select

        ExecuteQuery("DELETE FROM EnregTemps WHERE etNoSeq = " & NoSeqEnregTempsEnCours.ToString)

        ' When rows remain, the grid is refreshed with the index of the selected row. When it was
        ' the last row, index 0 is passed with the final flag set.
        If DataGridView1.RowCount > 1 Then
            RefreshGrid(False, DataGridView1.SelectedRows(0).Index, False)
        Else
            RefreshGrid(False, 0, True)
        End If
        'Si le cumul pour la journée selon le quart ne dépasse plus l'avertissement journalier du quart,
        'effacer les avertissements pour cette date et cette personne

        LectureFBReader(FbReaderLOC, "SELECT quGENAVERTJOUR FROM Quarts JOIN Employes ON emNoQuart = quNoSeq WHERE emNoSeq = " & NoEmplEnCours.ToString, Nothing)
        ' If the employee has no shift row, the threshold stays 0, so type 1 warnings are removed
        ' only when the shift-day total is 0 or less.
        If FbReaderLOC.Read() Then cumulNbreHeureJour = CDbl(FbReaderLOC.GetValue(0))
        FbReaderLOC.Close()

        ' NbreHeureJourSelonQuart and MomentDebutJourSelonQuart are the values last stored by
        ' CalculHresTot. The deletion window is the 24 hours that start at the shift-day start.
        If NbreHeureJourSelonQuart <= cumulNbreHeureJour Then
            ExecuteQuery("DELETE FROM Avertissements WHERE avTypeAvert = 1 AND avNoEmpl = " & NoEmplEnCours.ToString & " AND (avDateDebutPeriodeProbleme >= " & FormatDateDBase(MomentDebutJourSelonQuart, "") & " AND avDateDebutPeriodeProbleme < " & FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & ")")
        End If

        ' Type 3 warnings are cleared for the same 24-hour shift window once VerifTempsChevauche
        ' reports no remaining overlap.
        If VerifTempsChevauche() = False Then
            ExecuteQuery("DELETE FROM Avertissements WHERE avTypeAvert = 3 AND avNoEmpl = " & NoEmplEnCours.ToString & " AND (avDateDebutPeriodeProbleme >= " & FormatDateDBase(MomentDebutJourSelonQuart, "") & " AND avDateDebutPeriodeProbleme < " & FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & ")")
        End If

        'Si version Explore ou Studio, on recalcule les champs coutant.
        If gVersionExploreStudio = 1 Then
            CalculChampsCoutantSpecial()
        End If


        ' State 0 leaves edit mode, so the boxes and buttons are redrawn for browsing.
        EtatRecordsetMan = 0
        UpdCaseTxt()
        UpdateButtons()

    End Sub

    'Afficher la somme d'heures journalière et celle de la semaine dans les labels, et calculer celles selon le quart de travail en cours
    Public Sub CalculHresTot()
        ' Each total is SUM(etDureeDix * etFacteurTemps), so an entry of 1.5 with factor 2 counts
        ' as 3. A day with no entries gives NULL, which is shown as 0.000.
        Dim DebutDeSemaine As Date
        Dim FinDeSemaine As Date

        Dim NoQuartEnCours As Integer = 0
        Dim betweenVarEnCours As TimeSpan = New TimeSpan(0)
        Dim readerVersQuart As OleDbDataReader = Nothing

        'les premers labels en cours par défaut = saisie journalière ou hebdomadaire
        LectureFBReader(readerVersQuart, "SELECT SUM(etDureeDix * etFacteurTemps) FROM EnregTemps WHERE etNoEmployes = " & NoEmplEnCours.ToString & " AND (etDebut >= " & FormatDateDBase(DateEnCours, "") & " AND etDebut < " & FormatDateDBase(DateEnCours.Add(TimeSpan.FromDays(1)), "") & ")", Nothing)
        ' Calendar-day total for DateEnCours, taken from midnight up to but not including the next
        ' midnight.
        readerVersQuart.Read()
        If readerVersQuart.GetValue(0) IsNot DBNull.Value Then
            Me.txtHresJour.Text = Format(readerVersQuart.GetValue(0), "n3")
        Else
            Me.txtHresJour.Text = Format(0, "n3")
        End If
        readerVersQuart.Close()

        ' The week runs from the date in label 0 to the date in label 6. The query's upper bound
        ' adds one day so that all of label 6's day is included.
        DebutDeSemaine = CDate(ListeLblDate(0).Text)
        FinDeSemaine = CDate(ListeLblDate(6).Text)

        LectureFBReader(readerVersQuart, "SELECT SUM(etDureeDix * etFacteurTemps) FROM EnregTemps WHERE etNoEmployes = " & NoEmplEnCours.ToString & " AND (etDebut >= " & FormatDateDBase(DebutDeSemaine, "") & " AND etDebut < " & FormatDateDBase(FinDeSemaine.Add(TimeSpan.FromDays(1)), "") & ")", Nothing)
        readerVersQuart.Read()
        If readerVersQuart.GetValue(0) IsNot DBNull.Value Then
            Me.txtHresSem.Text = Format(readerVersQuart.GetValue(0), "n3")
        Else
            Me.txtHresSem.Text = Format(0, "n3")
        End If
        readerVersQuart.Close()

        ' Reads the shift's cutoff day and cutoff time for the employee. These define where a
        ' shift "day" and "week" begin, instead of midnight and label 0.
        LectureFBReader(readerVersQuart, "SELECT quJrCoupure, quHreCoupure FROM Employes JOIN Quarts ON emNoQuart = quNoSeq WHERE emNoSeq = " & NoEmplEnCours.ToString, Nothing)
        If readerVersQuart.Read Then
            ' The cutoff day is stored 1-based and turned into a label index. For example, a value
            ' of 2 gives index 1, the second label in the Sunday-first week.
            NoQuartEnCours = CInt(readerVersQuart.GetValue(0) - 1)
            betweenVarEnCours = CType(readerVersQuart.GetTimeSpan(1), TimeSpan)
        Else
            ' With no shift row, the start is label 0 at midnight. The shift week then matches the
            ' calendar week, and the shift day matches the calendar day of the selected label.
            NoQuartEnCours = 0
            betweenVarEnCours = TimeSerial(0, 0, 0).TimeOfDay
        End If

        ' Example: cutoff day 2 at 06:00 gives the date in label 1 plus 360 minutes.
        ' MomentDebutJourSelonQuart applies the same 06:00 to the selected day's label.
        MomentDebutQuart = CDate(ListeLblDate(NoQuartEnCours).Text).Date.AddMinutes(betweenVarEnCours.TotalMinutes)
        MomentDebutJourSelonQuart = CDate(ListeLblDate(NoJourEnCours).Text).Date.AddMinutes(betweenVarEnCours.TotalMinutes)

        '==================
        LectureFBReader(readerVersQuart, "SELECT SUM(etDureeDix * etFacteurTemps) FROM EnregTemps WHERE  etNoEmployes = " & NoEmplEnCours.ToString & " AND (etDebut >= " & FormatDateDBase(MomentDebutJourSelonQuart, "") & " AND etDebut < " & FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & ")", Nothing)
        ' Shift-day total over the 24 hours from MomentDebutJourSelonQuart. It is kept at three
        ' decimals, and btnSupprimer_Click compares it with the shift's daily threshold.
        readerVersQuart.Read()
        If readerVersQuart.GetValue(0) IsNot DBNull.Value Then
            NbreHeureJourSelonQuart = Format(readerVersQuart.GetValue(0), "n3")
        Else
            NbreHeureJourSelonQuart = Format(0, "n3")
        End If
        readerVersQuart.Close()


        '==================
        LectureFBReader(readerVersQuart, "SELECT SUM(etDureeDix * etFacteurTemps) FROM EnregTemps WHERE  etNoEmployes = " & NoEmplEnCours.ToString & " AND (etDebut >= " & FormatDateDBase(MomentDebutQuart, "") & " AND etDebut < " & FormatDateDBase(MomentDebutQuart.AddDays(7), "") & ")", Nothing)
        ' Shift-week total over the seven days that start at MomentDebutQuart.
        readerVersQuart.Read()
        If readerVersQuart.GetValue(0) IsNot DBNull.Value Then
            NbreHeureSemSelonQuart = Format(readerVersQuart.GetValue(0), "n3")
        Else
            NbreHeureSemSelonQuart = Format(0, "n3")
        End If
        readerVersQuart.Close()

    End Sub

    ''' <summary>
    ''' The selection moves up only when there are at least two rows and the selected row is not
    ''' already the first. The boxes are refreshed either way.
    ''' </summary>
    Private Sub btnMonter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonter.Click
        If Me.DataGridView1.RowCount > 1 Then
            If Me.DataGridView1.SelectedRows(0).Index > 0 Then
                Me.DataGridView1.Rows(Me.DataGridView1.SelectedRows(0).Index - 1).Selected = True
            End If
        End If
        ' The boxes show the line now selected, as after a click or an arrow key in the grid.
        UpdCaseTxt()

    End Sub
    ''' <summary>
    ''' Mirror of btnMonter_Click. The selection moves down unless the last row is already selected.
    ''' </summary>
    Private Sub btnDescendre_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDescendre.Click
        If Me.DataGridView1.RowCount > 1 Then
            If Me.DataGridView1.SelectedRows(0).Index < Me.DataGridView1.RowCount - 1 Then
                Me.DataGridView1.Rows(Me.DataGridView1.SelectedRows(0).Index + 1).Selected = True
            End If
        End If
        UpdCaseTxt()

    End Sub
    Private Sub Frm_FeuilleTemps_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize

    End Sub
    Private Sub Frm_FeuilleTemps_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

    End Sub
    Private Sub Frm_FeuilleTemps_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Validated
    End Sub
    ''' <summary>
    ''' All setup runs each time the form becomes visible, not only the first time it is shown.
    ''' </summary>
    Private Sub Frm_FeuilleTemps_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then

            ' Mode 1 (daily) shows GroupBox2, and mode 2 (weekly) shows GroupBox1. Any other value
            ' leaves both group boxes as they were.
            ModeInsertionTempsEnCours = RetrieveModeInsertionTemps(gNoEmplEnCours)
            If ModeInsertionTempsEnCours = 1 Then 'journalier
                GroupBox1.Visible = False
                GroupBox2.Visible = True
            ElseIf ModeInsertionTempsEnCours = 2 Then 'hebdo
                GroupBox1.Visible = True
                GroupBox2.Visible = False
            End If

            ' The earliest date allowed is 3650 days before today, roughly ten years.
            DateLaPlusLoinPermise = Date.Today().Subtract(TimeSpan.FromDays(3650))

            'Remplissage de la liste contenant les boutons des jours de la semaine
            Dim compteur As Integer = 0
            ' The scan restarts from the first control after each match, so the lists are filled
            ' in name order 0 to 6 whatever the order of Me.Controls. For example, if btnJour1
            ' comes before btnJour0, the first pass adds btnJour0, and the restart then adds
            ' btnJour1.
            Dim compteurLbl As Integer = 0
' After all seven of a kind are found, the counter is 7 and every name falls into an empty case.
' The For Each then runs to its end without jumping back.
RecommencerParcours:
            For Each control_loc As Control In Me.Controls
                If TypeOf control_loc Is Button AndAlso control_loc.Name Like "btnJour*" Then
                    Select Case True
                        Case control_loc.Name = "btnJour0" And Not compteur = 0
                        Case control_loc.Name = "btnJour1" And Not compteur = 1
                        Case control_loc.Name = "btnJour2" And Not compteur = 2
                        Case control_loc.Name = "btnJour3" And Not compteur = 3
                        Case control_loc.Name = "btnJour4" And Not compteur = 4
                        Case control_loc.Name = "btnJour5" And Not compteur = 5
                        Case control_loc.Name = "btnJour6" And Not compteur = 6
                        Case Else
                            Select Case True
                                Case control_loc.Name = "btnJour0" And compteur = 0
                                    ListeBtnJour.Add(CType(control_loc, Button))
                                Case control_loc.Name = "btnJour1" And compteur = 1
                                    ListeBtnJour.Add(CType(control_loc, Button))
                                Case control_loc.Name = "btnJour2" And compteur = 2
                                    ListeBtnJour.Add(CType(control_loc, Button))
                                Case control_loc.Name = "btnJour3" And compteur = 3
                                    ListeBtnJour.Add(CType(control_loc, Button))
                                Case control_loc.Name = "btnJour4" And compteur = 4
                                    ListeBtnJour.Add(CType(control_loc, Button))
                                Case control_loc.Name = "btnJour5" And compteur = 5
                                    ListeBtnJour.Add(CType(control_loc, Button))
                                Case control_loc.Name = "btnJour6" And compteur = 6
                                    ListeBtnJour.Add(CType(control_loc, Button))
                            End Select
                            ' The counter moves on to the next expected suffix, and the jump back
                            ' is needed because the next control in the collection may not be the
                            ' next day.
                            compteur = compteur + 1
                            GoTo RecommencerParcours
                    End Select
                End If
                ' Same ordered collection for the date labels, with its own counter. A restart
                ' caused by a label also rescans the buttons, which is harmless once they are all
                ' collected.
                If TypeOf control_loc Is Label AndAlso control_loc.Name Like "lblDate*" Then
                    Select Case True
                        Case control_loc.Name = "lblDate0" And Not compteurLbl = 0
                        Case control_loc.Name = "lblDate1" And Not compteurLbl = 1
                        Case control_loc.Name = "lblDate2" And Not compteurLbl = 2
                        Case control_loc.Name = "lblDate3" And Not compteurLbl = 3
                        Case control_loc.Name = "lblDate4" And Not compteurLbl = 4
                        Case control_loc.Name = "lblDate5" And Not compteurLbl = 5
                        Case control_loc.Name = "lblDate6" And Not compteurLbl = 6
                        Case Else
                            Select Case True
                                Case control_loc.Name = "lblDate0" And compteurLbl = 0
                                    ListeLblDate.Add(CType(control_loc, Label))
                                Case control_loc.Name = "lblDate1" And compteurLbl = 1
                                    ListeLblDate.Add(CType(control_loc, Label))
                                Case control_loc.Name = "lblDate2" And compteurLbl = 2
                                    ListeLblDate.Add(CType(control_loc, Label))
                                Case control_loc.Name = "lblDate3" And compteurLbl = 3
                                    ListeLblDate.Add(CType(control_loc, Label))
                                Case control_loc.Name = "lblDate4" And compteurLbl = 4
                                    ListeLblDate.Add(CType(control_loc, Label))
                                Case control_loc.Name = "lblDate5" And compteurLbl = 5
                                    ListeLblDate.Add(CType(control_loc, Label))
                                Case control_loc.Name = "lblDate6" And compteurLbl = 6
                                    ListeLblDate.Add(CType(control_loc, Label))
                            End Select
                            compteurLbl = compteurLbl + 1
                            GoTo RecommencerParcours
                    End Select
                End If
            Next
            ListeBtnJour(0).Text = ml_string(259, "Dimanche")
            ListeBtnJour(1).Text = ml_string(253, "Lundi")
            ListeBtnJour(2).Text = ml_string(254, "Mardi")
            ListeBtnJour(3).Text = ml_string(255, "Mercredi")
            ListeBtnJour(4).Text = ml_string(256, "Jeudi")
            ListeBtnJour(5).Text = ml_string(257, "Vendredi")
            ListeBtnJour(6).Text = ml_string(258, "Samedi")
            ' The handler is removed and then added, so each day button keeps a single
            ' btnJourClick subscription, however many times the form becomes visible.
            For i = 0 To 6
                RemoveHandler ListeBtnJour(i).Click, AddressOf Me.btnJourClick
                AddHandler ListeBtnJour(i).Click, AddressOf Me.btnJourClick
                ListeBtnJour(i).BackColor = Color.Transparent

            Next
            ' Weekday returns 1 for Sunday, so subtracting 1 gives the Sunday-based index of the
            ' lists. For example, a Wednesday gives 4 - 1 = 3.
            NoJourEnCours = Weekday(Now) - 1 'certains numero de journee retourne par weekday() sont a + 1 ex: lundi retourne 2
            ListeLblDate(NoJourEnCours).Text = Date.Now().ToString
            ' Labels from today's index up to 6 get later dates. With index 3, label 6 is today
            ' plus 3 days, and the value written by the line above is replaced with the short date
            ' format.
            For i = NoJourEnCours To 6
                ListeLblDate(i).Text = Format(Date.Now.Add(TimeSpan.FromDays(i - NoJourEnCours)), "d")
            Next
            ' Labels from 0 up to today get earlier dates. With index 3, label 0 is today minus 3
            ' days, the Sunday of the current week.
            For i = 0 To NoJourEnCours
                ListeLblDate(i).Text = Format(Date.Now.Subtract(TimeSpan.FromDays(NoJourEnCours - i)), "d")
            Next
            DateEnCours = Date.Today()
            ListeBtnJour(NoJourEnCours).BackColor = CouleurBtnJour
            ' Builds "number - first last" in SQL with ||. It assumes the global employee exists,
            ' because Read's result is not checked.
            LectureFBReader(FbReaderLOC, "SELECT emNoEmpl || ' - ' || emPrenom || ' ' || emNom FROM Employes WHERE emNoSEq = " & gNoEmplEnCours.ToString, Nothing)
            FbReaderLOC.Read()
            Lbl_Empl.Text = FbReaderLOC.GetString(0)
            FbReaderLOC.Close()
            ' Later queries in this form use NoEmplEnCours, so it must be set before RefreshGrid
            ' and CalculHresTot run.
            NoEmplEnCours = gNoEmplEnCours
            Lbl_Date.Text = Date.Now().ToString
            ' The next-week button is enabled only when today falls on index 6. The previous-week
            ' button is always enabled.
            If NoJourEnCours = 6 Then
                btnSemSuiv.Enabled = True
            Else
                btnSemSuiv.Enabled = False
            End If
            btnSemPrec.Enabled = True
            RefreshGrid(True, 0, True)
            UpdCaseTxt()
            ' The time box is prefilled with the end time that UpdCaseTxt has just put in txtFin.
            ' When txtFin is empty, it uses the default start hour instead.
            If txtFin.Text <> "" Then
                txtTemps.Text = txtFin.Text
            Else
                txtTemps.Text = Format(g2HreDebutParDefaut, "t")
            End If
            UpdateButtons()

            'Code provenant de l'eve cliquer dans le form avertissement pour trouver l'avertissement
            Dim compteursem As Integer
            ' Looks for the warning's start date in the displayed week. If it is not there, it
            ' moves back one week and searches again, scanning at most 100 weeks (the current one
            ' plus 99 earlier).
            If bProvFrm_Avertissements = True Then
                compteursem = 0
WaitApresSem:
                For i = 0 To 6
                    ' Both sides are formatted as yyyy/MM/dd, so the time of day is ignored in the
                    ' comparison.
                    If Format(CDate(ListeLblDate(i).Text), "yyyy/MM/dd") = Format(Frm_Avertissements.DateDebutPeriodeProbleme, "yyyy/MM/dd") Then
                        Select Case i
                            Case 0
                                btnJourClick(btnJour0, Nothing)
                            Case 1
                                btnJourClick(btnJour1, Nothing)
                            Case 2
                                btnJourClick(btnJour2, Nothing)
                            Case 3
                                btnJourClick(btnJour3, Nothing)
                            Case 4
                                btnJourClick(btnJour4, Nothing)
                            Case 5
                                btnJourClick(btnJour5, Nothing)
                            Case 6
                                btnJourClick(btnJour6, Nothing)
                        End Select
                        Exit Sub
                    End If
                Next
                ' The handler stops without selecting a day if the date is not found within the
                ' 100 weeks.
                compteursem = compteursem + 1
                If compteursem < 100 Then
                    Call btnSemPrec_Click(Me, Nothing)
                    GoTo WaitApresSem
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hovering an edit button highlights the box or boxes it is tied to, and leaving the button
    ''' restores the control color.
    ''' </summary>
    Private Sub btnDebut_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnDebut.MouseHover
        txtDebut.BackColor = Color.Khaki
    End Sub
    Private Sub btnDebut_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnDebut.MouseLeave
        txtDebut.BackColor = SystemColors.Control
    End Sub
    Private Sub btnFin_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnFin.MouseHover
        txtFin.BackColor = Color.Khaki
    End Sub
    Private Sub btnFin_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnFin.MouseLeave
        txtFin.BackColor = SystemColors.Control
    End Sub
    Private Sub btnRef_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnRef.MouseHover
        txtRef.BackColor = Color.Khaki
    End Sub
    Private Sub btnRef_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnRef.MouseLeave
        txtRef.BackColor = SystemColors.Control
    End Sub
    Private Sub btnActivite_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnActivite.MouseHover
        txtActivite.BackColor = Color.Khaki
    End Sub
    Private Sub btnActivite_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnActivite.MouseLeave
        txtActivite.BackColor = SystemColors.Control
    End Sub
    Private Sub btnFacteur_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnFacteur.MouseHover
        txtFacteur.BackColor = Color.Khaki
    End Sub
    Private Sub btnFacteur_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnFacteur.MouseLeave
        txtFacteur.BackColor = SystemColors.Control
    End Sub
    ''' <summary>
    ''' The ±15 and ±1 buttons highlight both the start box and the end box.
    ''' </summary>
    Private Sub btnPlus15_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus15.MouseHover
        txtDebut.BackColor = Color.Khaki
        txtFin.BackColor = Color.Khaki
    End Sub
    Private Sub btnPlus15_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus15.MouseLeave
        txtDebut.BackColor = SystemColors.Control
        txtFin.BackColor = SystemColors.Control
    End Sub
    Private Sub btnMoins15_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoins15.MouseHover
        txtDebut.BackColor = Color.Khaki
        txtFin.BackColor = Color.Khaki
    End Sub
    Private Sub btnMoins15_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoins15.MouseLeave
        txtDebut.BackColor = SystemColors.Control
        txtFin.BackColor = SystemColors.Control
    End Sub
    Private Sub btnPlus1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus1.MouseHover
        txtDebut.BackColor = Color.Khaki
        txtFin.BackColor = Color.Khaki
    End Sub
    Private Sub btnPlus1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus1.MouseLeave
        txtDebut.BackColor = SystemColors.Control
        txtFin.BackColor = SystemColors.Control
    End Sub
    Private Sub btnMoins1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoins1.MouseHover
        txtDebut.BackColor = Color.Khaki
        txtFin.BackColor = Color.Khaki
    End Sub
    Private Sub btnMoins1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnMoins1.MouseLeave
        txtDebut.BackColor = SystemColors.Control
        txtFin.BackColor = SystemColors.Control
    End Sub
    Private Sub btnJour2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJour2.Click
    End Sub
    Private Sub btnJour1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJour1.Click
    End Sub
    Private Sub btnJour3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJour3.Click
    End Sub
    Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TimerPourAvert_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerPourAvert.Tick
    End Sub
    Private Sub txtTemps_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtTemps.Click
        ' The fixed date prefix lets CDate parse the text as a full date and time. Only the time
        ' part matters to the dialog.
        Frm_ModifHeureFeuilleTemps.TempsInitial = CDate("1980-01-01 " & txtTemps.Text)
        Frm_ModifHeureFeuilleTemps.ShowDialog(Me)
        ' The dialog is modal, so TempsFinal is read after it closes and shown as a short time.
        txtTemps.Text = Format(Frm_ModifHeureFeuilleTemps.TempsFinal, "t")
    End Sub
    Private Sub txtTemps_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTemps.TextChanged
    End Sub
    Private Sub Lbl_Date_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_Date.Click
    End Sub
    Private Sub txtDebut_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDebut.TextChanged
    End Sub
    Private Sub txtAjusDuree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtAjusDuree.Click
        Call AjustementDuree()
    End Sub
    Private Sub txtAjusDuree_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAjusDuree.TextChanged
    End Sub
    Private Sub btnAjusDuree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAjusDuree.Click
        Call AjustementDuree()
    End Sub
    ''' <summary>
    ''' Shared by the click handlers of the duration box and the duration button, so both paths obey
    ''' the same enabled check.
    ''' </summary>
    Sub AjustementDuree()
        If btnAjusDuree.Enabled Then
            Frm_ModifHeureFeuilleTemps.TempsInitial = CDate("1980-01-01 " & txtAjusDuree.Text)
            Frm_ModifHeureFeuilleTemps.ShowDialog(Me)
            ' The chosen duration is written to both txtDuree and txtAjusDuree in HH:mm format.
            Me.txtDuree.Text = Format(Frm_ModifHeureFeuilleTemps.TempsFinal, "HH:mm")
            Me.txtAjusDuree.Text = Format(Frm_ModifHeureFeuilleTemps.TempsFinal, "HH:mm")
            ' Only the first change from state 0 records the pre-edit values and switches to state
            ' 1. Later adjustments in the same edit leave that snapshot alone.
            If EtatRecordsetMan = 0 Then
                EtatRecordsetMan = 1
                NoterValeursAvantModifEnreg()
                UpdateButtons()
            End If
        End If
    End Sub
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub
    ''' <summary>
    ''' Opens a map search for the address of the client that owns the project of the current time
    ''' entry.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        Try

            Dim adresseClient = String.Empty
            Dim adresseVille = String.Empty
            Dim adresseProvince = String.Empty
            Dim adresseCommunaute = String.Empty
            Dim adressePays = String.Empty
            Dim adresseCodePostal = String.Empty

            Dim builder As New Text.StringBuilder()
            builder.Append("http://maps.google.com/maps?q=")

            Dim r As OleDb.OleDbDataReader = Nothing
            ' The query joins EnregTemps to Projets to Clients to reach the client's address
            ' fields.
            LectureFBReader(r, "SELECT clAdresse, clVille, CLPROVETAT, clPays, clCodePostal FROM Clients JOIN Projets ON pjNoClient = clNoSeq JOIN EnregTemps ON etNoProjets = pjNoSeq WHERE etNoSeq = " & NoSeqEnregTempsEnCours.ToString, Nothing)

            Try
                ' If there is no row, or a field is NULL, GetString throws. The Finally still
                ' closes the reader, and the outer Catch shows the error.
                r.Read()
                adresseClient = r.GetString(0)
                adresseVille = r.GetString(1)
                adresseProvince = r.GetString(2)
                adressePays = r.GetString(3)
                adresseCodePostal = r.GetString(4)
            Finally
                r.Close()
            End Try

            ' Spaces become "+" and each non-empty part ends with ",+". For example, "12 Rue
            ' Principale" and "Laval" give "12+Rue+Principale,+Laval,+".
            If adresseClient <> String.Empty Then
                adresseClient = adresseClient.Replace(" ", "+")
                builder.Append(adresseClient & ",+")
            End If

            If adresseVille <> String.Empty Then
                adresseVille = adresseVille.Replace(" ", "+")
                builder.Append(adresseVille & ",+")
            End If

            If adresseProvince <> String.Empty Then
                adresseProvince = adresseProvince.Replace(" ", "+")
                builder.Append(adresseProvince & ",+")
            End If

            If adressePays <> String.Empty Then
                adressePays = adressePays.Replace(" ", "+")
                builder.Append(adressePays & ",+")
            End If

            If adresseCodePostal <> String.Empty Then
                ' The postal code is appended last, without a trailing separator and with its
                ' spaces unchanged.
                adresseCodePostal = adresseCodePostal.ToString()
                builder.Append(adresseCodePostal)
            End If


            ' OuvrirPageWeb opens the URL in the default browser.
            OuvrirPageWeb(builder.ToString)

        Catch ex As Exception
            ' Any failure while reading the address or opening the page is shown as a message, not
            ' raised further.
            MessageBox.Show(ex.Message.ToString, ml_string(1345, "Impossible d'afficher la carte"))
        End Try
    End Sub
End Class
