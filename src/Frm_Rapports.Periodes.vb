' Lets the user choose the reporting period (month, week, day or date range) for the employee and
' client time reports, then turns that choice into SQL conditions and launches the employee
' report. Week windows are computed by UpdSemEnCoursEmpl or UpdSemEnCoursClient from a cut-off day
' and hour, and are then stepped a week at a time by NavSemEmpl or NavSemClient. The radio
' handlers enable only the controls of the chosen mode. TrouverReqPeriodeEmpl,
' TrouverReqPeriodeClient and TrouverReqListeEmpl fill the form fields that LanceImpressionEmpl
' concatenates into its queries. Both sides share the cut-off fields and the
' Date1/Date2EnCoursCompilTemps fields, so whichever routine ran last sets their values.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports System.Drawing.Printing
Imports System.Math
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraReports.UI
Imports TenTec.Windows.iGridLib

Partial Public Class Frm_Rapports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the employee week window by seven days: Index 0 steps back, Index 1 steps forward, and
    ''' any other value does nothing. Both ends move together, so the window keeps its length, and
    ''' the text box is rebuilt from them. Only the back button is toggled here, and there is no
    ''' limit going forward.
    ''' </summary>
    Private Sub NavSemEmpl(ByVal Index As Integer)

        Dim TmpDateDeb As Date
        Dim TmpDate As Date

        ' DayOfWeek counts Sunday as 0, so adding 7 minus it lands on the coming Sunday, or a full
        ' week ahead when today is Sunday. On a Wednesday (3), for example, it adds 4 days. The
        ' lower limit is that Sunday minus 3656 days.
        TmpDate = Now.AddDays(7 - DateTime.Now.DayOfWeek)
        TmpDateDeb = TmpDate.Subtract(TimeSpan.FromDays(3656))

        If Index = 0 Then '-
            ' The test runs before the shift and looks two weeks back. The button is disabled when
            ' one more step after this one would start before the limit, and the current step is
            ' still taken.
            If DateSem1Empl.Subtract(TimeSpan.FromDays(2 * 7)) < TmpDateDeb Then
                btnSemRecEmpl.Enabled = False
            End If
            DateSem1Empl = DateSem1Empl.Subtract(TimeSpan.FromDays(1 * 7))
            DateSem2Empl = DateSem2Empl.Subtract(TimeSpan.FromDays(1 * 7))
            txtSemEmpl.Text = [String].Format("{0:d}", DateSem1Empl) & MLString.ml_string(580, " au ") & [String].Format("{0:d}", DateSem2Empl)
        ElseIf Index = 1 Then '+
            ' Going forward re-enables the back button once the current start is at or after the
            ' limit, which undoes the disable above.
            If DateSem1Empl >= TmpDateDeb Then
                btnSemRecEmpl.Enabled = True
            End If
            DateSem1Empl = DateSem1Empl.AddDays(1 * 7)
            DateSem2Empl = DateSem2Empl.AddDays(1 * 7)
            txtSemEmpl.Text = [String].Format("{0:d}", DateSem1Empl) & MLString.ml_string(580, " au ") & [String].Format("{0:d}", DateSem2Empl)
        End If

    End Sub

    ''' <summary>
    ''' Reads the cut-off day and hour of the shift selected in DataGridViewQuart. Unless
    ''' bPrendreDataSemEnCours is True, it then sets DateSem1Empl and DateSem2Empl to the seven-day
    ''' week that began on the latest cut-off day. With True the stored dates are kept and only the
    ''' text box is refreshed. It also records lNoQuartEnCours, which TrouverReqListeEmpl uses for
    ''' the all-employees filter.
    ''' </summary>
    Public Sub UpdSemEnCoursEmpl(Optional ByVal bPrendreDataSemEnCours As Boolean = False)

        'METTRE À JOUR LA SEMAINE COMPLETE ACTUELLE

        Dim SQL_SemActif As OleDb.OleDbDataReader = Nothing

        ' The shift number comes from cell 3 of the first selected row, so at least one row must
        ' be selected or SelectedRows(0) throws. The CASE turns quJrCoupure 1 to 7 into day names,
        ' with 1 for Sunday. Because the SQL text passes through MLString.ml_string, any
        ' translated string must keep the same SQL.
        LectureFBReader(SQL_SemActif, MLString.ml_string(737, "SELECT quHreCoupure, (CASE quJrCoupure WHEN 2 THEN 'Lundi' WHEN 3 THEN 'Mardi' WHEN 4 THEN 'Mercredi' WHEN 5 THEN 'Jeudi' WHEN 6 THEN ") & MLString.ml_string(738, "'Vendredi' WHEN 7 THEN 'Samedi' WHEN 1 THEN 'Dimanche' end) AS JourCoupure FROM Quarts ") & _
                                       "WHERE quNoSeq = " & DataGridViewQuart.SelectedRows(0).Cells(3).Value.ToString(), Nothing)

        ' When no shift row matches, the cut-off fields keep the values an earlier call left,
        ' including values written by UpdSemEnCoursClient.
        If SQL_SemActif.Read = True Then
            lNoQuartEnCours = CLng(DataGridViewQuart.SelectedRows(0).Cells(3).Value)
            ' The cut-off TimeSpan is converted and divided by 3600 so it can be compared with
            ' DateTime.Now.Hour below. The long form keeps the raw TimeSpan text.
            sHreCoupureActif = ConvTimeIntAsTime(SQL_SemActif.GetTimeSpan(0)) / 3600
            sHreCoupFormatLong = SQL_SemActif.GetTimeSpan(0).ToString
            sJrCrRappActif = Trim(SQL_SemActif.GetString(1))
        End If
        SQL_SemActif.Close()

        ' French and English names are both accepted and mapped to 1 (Sunday) through 7
        ' (Saturday), the numbering Weekday uses with FirstDayOfWeek.Sunday. A name that matches
        ' none of them leaves iJrCrRappActif at its previous value.
        If sJrCrRappActif = "Dimanche" Or sJrCrRappActif = "Sunday" Then
            iJrCrRappActif = 1
        End If
        If sJrCrRappActif = "Lundi" Or sJrCrRappActif = "Monday" Then
            iJrCrRappActif = 2
        End If
        If sJrCrRappActif = "Mardi" Or sJrCrRappActif = "Tuesday" Then
            iJrCrRappActif = 3
        End If
        If sJrCrRappActif = "Mercredi" Or sJrCrRappActif = "Wednesday" Then
            iJrCrRappActif = 4
        End If
        If sJrCrRappActif = "Jeudi" Or sJrCrRappActif = "Thursday" Then
            iJrCrRappActif = 5
        End If
        If sJrCrRappActif = "Vendredi" Or sJrCrRappActif = "Friday" Then
            iJrCrRappActif = 6
        End If
        If sJrCrRappActif = "Samedi" Or sJrCrRappActif = "Saturday" Then
            iJrCrRappActif = 7
        End If

        If bPrendreDataSemEnCours = False Then
            X = 0
            ' Walks back from today, at most six days, to the latest date whose weekday is the
            ' cut-off day. Every weekday occurs once in seven consecutive days, so a valid day
            ' number always matches. Example: on a Wednesday (4) with a Monday cut-off (2), X=0
            ' gives 4, X=1 gives 3 and X=2 gives 2, so the week starts two days ago.
            Do Until X > 6
                If Weekday(DateTime.Now.Subtract(TimeSpan.FromDays(X)), FirstDayOfWeek.Sunday) = CDbl(iJrCrRappActif) Then
                    'trouvé le dans la semaine en cours, ce rapport, et recommence la semaine correspondante
                    If X = 0 And DateTime.Now.Hour > sHreCoupureActif Then 'Si c'est aujourdhui journée, mais après l'heure de coupure
                        ' When today is the cut-off day, the hour decides. After the cut-off hour
                        ' the week starts today, and before it the week that began seven days ago
                        ' is still current. At exactly the cut-off hour neither test holds, so the
                        ' Else branch with X=0 also starts today.
                        DateSem1Empl = DateTime.Now
                    ElseIf X = 0 And DateTime.Now.Hour < sHreCoupureActif Then 'Si c'est aujourdhui journée, mais avant l'heure de coupure
                        DateSem1Empl = DateTime.Now.Subtract(TimeSpan.FromDays(1 * 7))
                    Else
                        DateSem1Empl = DateTime.Now.Subtract(TimeSpan.FromDays(X))
                    End If
                    ' The start keeps the current time of day because it is derived from
                    ' DateTime.Now. The end is six days later, so the window covers seven calendar
                    ' days.
                    DateSem2Empl = DateSem1Empl.AddDays(6)

                    Exit Do
                End If
                X = X + 1
            Loop
        End If 'bPrendreDataSemEnCours

        ' The text box is refreshed in both modes, so a call with True simply redisplays the
        ' stored week.
        txtSemEmpl.Text = [String].Format("{0:d}", DateSem1Empl).ToString & MLString.ml_string(580, " au ") & [String].Format("{0:d}", DateSem2Empl).ToString

    End Sub

    ''' <summary>
    ''' Applies the same seven-day stepping and the same back limit as NavSemEmpl, but to the client
    ''' week fields, text box and buttons.
    ''' </summary>
    Private Sub NavSemClient(ByVal Index As Integer)

        Dim TmpDateDeb As Date
        Dim TmpDate As Date

        TmpDate = Now.AddDays(7 - DateTime.Now.DayOfWeek)
        TmpDateDeb = TmpDate.Subtract(TimeSpan.FromDays(3656))

        If Index = 0 Then '-
            If DateSem1Client.Subtract(TimeSpan.FromDays(2 * 7)) < TmpDateDeb Then
                btnSemRecClient.Enabled = False
            End If
            DateSem1Client = DateSem1Client.Subtract(TimeSpan.FromDays(1 * 7))
            DateSem2Client = DateSem2Client.Subtract(TimeSpan.FromDays(1 * 7))
            txtSemClient.Text = [String].Format("{0:d}", DateSem1Client) & MLString.ml_string(580, " au ") & [String].Format("{0:d}", DateSem2Client)
        ElseIf Index = 1 Then '+
            If DateSem1Client >= TmpDateDeb Then
                btnSemRecClient.Enabled = True
            End If
            DateSem1Client = DateSem1Client.AddDays(1 * 7)
            DateSem2Client = DateSem2Client.AddDays(1 * 7)
            txtSemClient.Text = [String].Format("{0:d}", DateSem1Client) & MLString.ml_string(580, " au ") & [String].Format("{0:d}", DateSem2Client)
        End If

    End Sub

    ''' <summary>
    ''' Computes the client week from a fixed cut-off of Sunday at hour 1 instead of a database
    ''' lookup, and copies the result into the two period pickers. It writes the same
    ''' sHreCoupureActif, sJrCrRappActif, sHreCoupFormatLong and iJrCrRappActif fields as
    ''' UpdSemEnCoursEmpl, so the last of the two to run sets them.
    ''' </summary>
    Public Sub UpdSemEnCoursClient(Optional ByVal bPrendreDataSemEnCours As Boolean = False)

        'METTRE À JOUR LA SEMAINE COMPLETE ACTUELLE
        sHreCoupureActif = "1"
        sJrCrRappActif = "Dimanche" 'Sunday
        ' The hour is multiplied by 3600 to give seconds for ConvIntTime, so "1" gives 3600.
        sHreCoupFormatLong = ConvIntTime(0, 0, sHreCoupureActif * 3600, False)

        ' With the fixed "Dimanche" only the first test matches, so iJrCrRappActif becomes 1.
        If sJrCrRappActif = "Dimanche" Or sJrCrRappActif = "Sunday" Then
            iJrCrRappActif = 1
        End If
        If sJrCrRappActif = "Lundi" Or sJrCrRappActif = "Monday" Then
            iJrCrRappActif = 2
        End If
        If sJrCrRappActif = "Mardi" Or sJrCrRappActif = "Tuesday" Then
            iJrCrRappActif = 3
        End If
        If sJrCrRappActif = "Mercredi" Or sJrCrRappActif = "Wednesday" Then
            iJrCrRappActif = 4
        End If
        If sJrCrRappActif = "Jeudi" Or sJrCrRappActif = "Thursday" Then
            iJrCrRappActif = 5
        End If
        If sJrCrRappActif = "Vendredi" Or sJrCrRappActif = "Friday" Then
            iJrCrRappActif = 6
        End If
        If sJrCrRappActif = "Samedi" Or sJrCrRappActif = "Saturday" Then
            iJrCrRappActif = 7
        End If

        If bPrendreDataSemEnCours = False Then
            X = 0
            Do Until X > 6
                ' Uses the same backward search as the employee version. Example: on a Sunday at
                ' 00:30 the hour 0 is below 1, so the week that began the previous Sunday is kept.
                ' At 01:xx the hour equals the cut-off, and from 02:00 it exceeds it; in both
                ' cases the week starts today.
                If Weekday(DateTime.Now.Subtract(TimeSpan.FromDays(X)), FirstDayOfWeek.Sunday) = CDbl(iJrCrRappActif) Then
                    'trouvé le dans la semaine en cours, ce rapport, et recommence la semaine correspondante
                    If X = 0 And DateTime.Now.Hour > sHreCoupureActif Then 'Si c'est aujourdhui journée, mais après l'heure de coupure
                        DateSem1Client = DateTime.Now
                    ElseIf X = 0 And DateTime.Now.Hour < sHreCoupureActif Then 'Si c'est aujourdhui journée, mais avant l'heure de coupure
                        DateSem1Client = DateTime.Now.Subtract(TimeSpan.FromDays(1 * 7))
                    Else
                        DateSem1Client = DateTime.Now.Subtract(TimeSpan.FromDays(X))
                    End If
                    DateSem2Client = DateSem1Client.AddDays(6)

                    Exit Do
                End If
                X = X + 1
            Loop
        End If 'bPrendreDataSemEnCours

        txtSemClient.Text = [String].Format("{0:d}", DateSem1Client).ToString & MLString.ml_string(580, " au ") & [String].Format("{0:d}", DateSem2Client).ToString
        ' The pickers are set even when bPrendreDataSemEnCours is True, so they then mirror the
        ' stored week.
        DTPickPer1Client.Value = DateSem1Client
        DTPickPer2Client.Value = DateSem2Client

    End Sub

    ''' <summary>
    ''' In month mode only the month and year combos are enabled. Each handler acts only when its
    ''' radio becomes checked; the radio being unchecked also fires, but changes nothing.
    ''' </summary>
    Private Sub radbtnPer1Empl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer1Empl.CheckedChanged
        If Me.radbtnPer1Empl.Checked Then
            Me.CmbMoisEmpl.Enabled = True
            Me.CmbAnneeEmpl.Enabled = True
            Me.btnSemRecEmpl.Enabled = False
            Me.btnSemAvEmpl.Enabled = False
            Me.txtSemEmpl.Enabled = False
            Me.DTPickJourEmpl.Enabled = False
            Me.DTPickPer1Empl.Enabled = False
            Me.DTPickPer2Empl.Enabled = False
            ' The mode is stored only while the form is visible, so checks made before the form is
            ' shown leave the stored choice as it was.
            If Me.Visible Then
                gs8RappTempsEmplPeriode = "mois"
            End If
        End If
    End Sub

    ''' <summary>
    ''' In week mode the week navigation buttons and text are enabled, and all pickers and combos
    ''' are disabled.
    ''' </summary>
    Private Sub radbtnPer2Empl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer2Empl.CheckedChanged
        If Me.radbtnPer2Empl.Checked Then
            Me.CmbMoisEmpl.Enabled = False
            Me.CmbAnneeEmpl.Enabled = False
            Me.btnSemRecEmpl.Enabled = True
            Me.btnSemAvEmpl.Enabled = True
            Me.txtSemEmpl.Enabled = True
            Me.DTPickJourEmpl.Enabled = False
            Me.DTPickPer1Empl.Enabled = False
            Me.DTPickPer2Empl.Enabled = False
            If Me.Visible Then
                gs8RappTempsEmplPeriode = "semaine"
            End If
        End If
    End Sub

    ''' <summary>
    ''' In day mode only the single-day picker is enabled.
    ''' </summary>
    Private Sub radbtnPer3Empl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer3Empl.CheckedChanged
        If Me.radbtnPer3Empl.Checked Then
            Me.CmbMoisEmpl.Enabled = False
            Me.CmbAnneeEmpl.Enabled = False
            Me.btnSemRecEmpl.Enabled = False
            Me.btnSemAvEmpl.Enabled = False
            Me.txtSemEmpl.Enabled = False
            Me.DTPickJourEmpl.Enabled = True
            Me.DTPickPer1Empl.Enabled = False
            Me.DTPickPer2Empl.Enabled = False
            If Me.Visible Then
                gs8RappTempsEmplPeriode = "jour"
            End If
        End If
    End Sub

    ''' <summary>
    ''' In period mode only the two range pickers are enabled.
    ''' </summary>
    Private Sub radbtnPer4Empl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer4Empl.CheckedChanged
        If Me.radbtnPer4Empl.Checked Then
            Me.CmbMoisEmpl.Enabled = False
            Me.CmbAnneeEmpl.Enabled = False
            Me.btnSemRecEmpl.Enabled = False
            Me.btnSemAvEmpl.Enabled = False
            Me.txtSemEmpl.Enabled = False
            Me.DTPickJourEmpl.Enabled = False
            Me.DTPickPer1Empl.Enabled = True
            Me.DTPickPer2Empl.Enabled = True
            If Me.Visible Then
                gs8RappTempsEmplPeriode = "periode"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The client handlers follow the same pattern and store the same mode strings ("mois",
    ''' "semaine", "jour", "periode") in gs11RappTempsClientPeriode.
    ''' </summary>
    Private Sub radbtnPer1Client_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer1Client.CheckedChanged
        If Me.radbtnPer1Client.Checked Then
            Me.CmbMoisClient.Enabled = True
            Me.CmbAnneeClient.Enabled = True
            Me.btnSemRecClient.Enabled = False
            Me.btnSemAvClient.Enabled = False
            Me.txtSemClient.Enabled = False
            Me.DTPickJourClient.Enabled = False
            Me.DTPickPer1Client.Enabled = False
            Me.DTPickPer2Client.Enabled = False
            If Me.Visible Then
                gs11RappTempsClientPeriode = "mois"
            End If
        End If
    End Sub

    Private Sub radbtnPer2Client_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer2Client.CheckedChanged
        If Me.radbtnPer2Client.Checked Then
            Me.CmbMoisClient.Enabled = False
            Me.CmbAnneeClient.Enabled = False
            Me.btnSemRecClient.Enabled = True
            Me.btnSemAvClient.Enabled = True
            Me.txtSemClient.Enabled = True
            Me.DTPickJourClient.Enabled = False
            Me.DTPickPer1Client.Enabled = False
            Me.DTPickPer2Client.Enabled = False
            If Me.Visible Then
                gs11RappTempsClientPeriode = "semaine"
            End If
        End If
    End Sub

    Private Sub radbtnPer3Client_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer3Client.CheckedChanged
        If Me.radbtnPer3Client.Checked Then
            Me.CmbMoisClient.Enabled = False
            Me.CmbAnneeClient.Enabled = False
            Me.btnSemRecClient.Enabled = False
            Me.btnSemAvClient.Enabled = False
            Me.txtSemClient.Enabled = False
            Me.DTPickJourClient.Enabled = True
            Me.DTPickPer1Client.Enabled = False
            Me.DTPickPer2Client.Enabled = False
            If Me.Visible Then
                gs11RappTempsClientPeriode = "jour"
            End If
        End If
    End Sub

    Private Sub radbtnPer4Client_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnPer4Client.CheckedChanged
        If Me.radbtnPer4Client.Checked Then
            Me.CmbMoisClient.Enabled = False
            Me.CmbAnneeClient.Enabled = False
            Me.btnSemRecClient.Enabled = False
            Me.btnSemAvClient.Enabled = False
            Me.txtSemClient.Enabled = False
            Me.DTPickJourClient.Enabled = False
            Me.DTPickPer1Client.Enabled = True
            Me.DTPickPer2Client.Enabled = True
            If Me.Visible Then
                gs11RappTempsClientPeriode = "periode"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the bShowOnly field and also passes True; inside LanceImpressionEmpl the parameter of
    ''' the same name hides the field.
    ''' </summary>
    Private Sub btnShowEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowEmpl.Click
        'AFFICHER LE RAPPORT À L'ÉCRAN SANS L'IMPRIMER, SAUF SI SPÉCIFIÉ
        bShowOnly = True
        LanceImpressionEmpl(True)
    End Sub

    ''' <summary>
    ''' Turns the selected mode into a SQL condition on etDebut (sReqPeriodeEmpl), a header text, a
    ''' mode code and Date1/Date2EnCoursCompilTemps. The codes are "1" month, "2" week, "3" day and
    ''' "4" period. Modes are tested in the order month, period, day, week; if none is checked, the
    ''' fields keep their earlier values.
    ''' </summary>
    Sub TrouverReqPeriodeEmpl()

        'TROUVER L'INTERVAL DES DATES DE LA REQUÊTE
        Dim sDateP1, sDateP2 As Date

        ' The month start is parsed before the mode is tested. The combos must therefore form a
        ' date that CDate accepts even when another mode is selected, or CDate throws.
        sDateP1 = CDate(CmbAnneeEmpl.Text & "-" & CmbMoisEmpl.Text & "-01")
        Dim iNoJour As Integer
        iNoJour = System.DateTime.DaysInMonth(sDateP1.Year, sDateP1.Month)
        ' Adding days-in-month minus the start day (1) gives the last day of the month: for a
        ' 30-day month, 1 + (30 - 1) = 30.
        sDateP2 = sDateP1.AddDays(iNoJour - sDateP1.Day)

        If radbtnPer1Empl.Checked Then 'Mois
            ' Every upper bound is the day after the last day wanted, so rows starting at any time
            ' on that last day fall inside BETWEEN.
            sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(sDateP1, "d") & " AND " & FormatDateDBase(sDateP2.AddDays(1), "d") & ""
            sTexteReqPeriodeEmpl = MLString.ml_string(575, "Mois : ") & [String].Format("{0:d}", sDateP1).ToString
            sTypePeriodeEnCoursCompilTemps = "1"
            Date1EnCoursCompilTemps = sDateP1
            ' Month and day modes clear Date2 because a single date defines them.
            Date2EnCoursCompilTemps = Nothing

        ElseIf radbtnPer4Empl.Checked Then 'Période
            sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(Me.DTPickPer1Empl.Value, "d") & " AND " & FormatDateDBase(Me.DTPickPer2Empl.Value.AddDays(1), "d") & " "
            sTexteReqPeriodeEmpl = MLString.ml_string(739, "Entre le ") & [String].Format("{0:d}", Me.DTPickPer1Empl.Value).ToString & MLString.ml_string(740, " et le ") & [String].Format("{0:d}", Me.DTPickPer2Empl.Value).ToString
            sTypePeriodeEnCoursCompilTemps = "4"
            Date1EnCoursCompilTemps = Me.DTPickPer1Empl.Value
            Date2EnCoursCompilTemps = Me.DTPickPer2Empl.Value

        ElseIf radbtnPer3Empl.Checked Then 'Jour
            sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(Me.DTPickJourEmpl.Value, "d") & " AND " & FormatDateDBase(Me.DTPickJourEmpl.Value.AddDays(1), "d") & " "
            sTexteReqPeriodeEmpl = MLString.ml_string(578, "Le ") & [String].Format("{0:d}", Me.DTPickJourEmpl.Value).ToString
            sTypePeriodeEnCoursCompilTemps = "3"
            Date1EnCoursCompilTemps = Me.DTPickJourEmpl.Value
            Date2EnCoursCompilTemps = Nothing

        ElseIf radbtnPer2Empl.Checked Then 'Semaine
            sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(Me.DateSem1Empl, "d") & " AND " & FormatDateDBase(Me.DateSem2Empl.AddDays(1), "d") & " "
            sTexteReqPeriodeEmpl = MLString.ml_string(579, "La semaine du ") & [String].Format("{0:d}", Me.DateSem1Empl) & MLString.ml_string(580, " au ") & [String].Format("{0:d}", Me.DateSem2Empl)
            sTypePeriodeEnCoursCompilTemps = "2"
            Date1EnCoursCompilTemps = Me.DateSem1Empl
            Date2EnCoursCompilTemps = Me.DateSem2Empl

        End If

        Me.sReqPeriodeEmpl = sReqPeriodeEmpl
    End Sub

    ''' <summary>
    ''' Builds sReqEmpl, an AND clause appended after the period condition, from column 5 of
    ''' DataGridViewEmpl. It builds the header text sTexteReqEmpl from column 1.
    ''' </summary>
    Sub TrouverReqListeEmpl()

        sReqEmpl = RetReqListeValGrid(DataGridViewEmpl, 5) 'retourne la liste des no seq
        sTexteReqEmpl = RetReqListeValGrid(DataGridViewEmpl, 1) 'retourne la liste des noms
        'ET CONSTRUIRE LE TEXTE DANS L'EN-TÊTE

        If sReqEmpl = "" Then
            ' An empty selection still yields a clause, so the WHERE stays well formed; it matches
            ' one fixed employee number.
            sReqEmpl = " AND etNoEmployes = 999999 "
        Else
            ' Mid starts at position 4, which drops the first three characters. For a list ",5,8"
            ' the replace gives " OR etNoEmployes = 5 OR etNoEmployes = 8". Mid then removes the
            ' leading " OR", giving " AND ( etNoEmployes = 5 OR etNoEmployes = 8) ".
            sReqEmpl = Replace(sReqEmpl, ",", " OR etNoEmployes = ")
            sReqEmpl = " AND (" & Mid(sReqEmpl, 4, Len(sReqEmpl) - 3) & ") "
        End If

        ' The all-employees option replaces the whole list clause with a shift filter on
        ' lNoQuartEnCours, so the grid selection is then ignored.
        If radbtnPrintTousEmpl.Checked = True Then
            sReqEmpl = " AND emNoQuart = " & lNoQuartEnCours.ToString
        End If

    End Sub

    ''' <summary>
    ''' Builds the summary or detail employee query and checks with a count query that it returns
    ''' data. It then sets sTypeRapport and hands the query to the matching Show routine. Both
    ''' branches call the period and list builders first, because the queries concatenate
    ''' sReqPeriodeEmpl and sReqEmpl. If neither report radio is checked, nothing happens.
    ''' </summary>
    Public Sub LanceImpressionEmpl(ByVal bShowOnly As Boolean)

        'sReqEmpl = Req d'affichage des projets

        If radbtnTempsSommaireEmpl.Checked = True Then 'RAPPORT SOMMAIRE

            TrouverReqPeriodeEmpl()
            TrouverReqListeEmpl()

            ' sCritPeriode carries the period wording into the report header.
            sCritPeriode = sTexteReqPeriodeEmpl

            'DÉTERMINER LES DONNÉES DU RAPPORT
            sReqEnCours = "SELECT emNoEmpl, NOMCOMPLET, " &
                     "SUM(etDureeDix) AS etDureeDix, SUM(TEMPSSIMPLE) AS TEMPSSIMPLE, SUM(TEMPSETDEMI) AS TEMPSETDEMI, " &
                     "SUM(TEMPSDOUBLE) AS TEMPSDOUBLE,  SUM(TEMPSTRIPLE) AS TEMPSTRIPLE, " &
                     "SUM(TEMPSAVECFACTEUR) AS TEMPSAVECFACTEUR " &
                     "FROM V_COMPILTEMPSPROJETS " &
                     "WHERE " & sReqPeriodeEmpl & sReqEmpl & " GROUP BY emNoEmpl, NOMCOMPLET ORDER BY emNoEmpl, NomComplet"

            ' The count uses the same WHERE and GROUP BY as the summary, so the emptiness check
            ' covers the rows the report would show.
            Dim sReq As String = "SELECT COUNT(1) FROM V_COMPILTEMPSPROJETS " &
                         "WHERE " & sReqPeriodeEmpl & sReqEmpl & " GROUP BY emNoEmpl, NOMCOMPLET"

            ' On an empty result a message is shown and the method exits before sTypeRapport is
            ' set.
            If VerifSiReqRetourneEnreg(sReq) = False Then
                MsgBox(MLString.ml_string(1332, "Ce rapport ne peut être généré car il ne contient aucune donnée. La génération du rapport est annulée."))
                Exit Sub
            End If

            sTypeRapport = "tempsemplsommaire"

            'AFFICHER LE RAPPORT
            ShowReportTempsEmplSommaire(sReqEnCours)

        ElseIf radbtnTempsDetailEmpl.Checked = True Then 'RAPPORT DÉTAILLÉ

            ' sCleOrdre stays empty when neither sort radio is checked, and the detail query then
            ' has no ORDER BY.
            Dim sCleOrdre As String = ""

            TrouverReqPeriodeEmpl()
            TrouverReqListeEmpl()

            sCritPeriode = sTexteReqPeriodeEmpl

            If RadioButtonTriParDate.Checked = True Then
                sCleOrdre = " ORDER BY NOMCOMPLET, sDateJour, etDebut"
            ElseIf RadioButtonTriParProjet.Checked = True Then
                ' Sorting by project inserts sChampsProjet2 between the name and the date, so it
                ' must name columns of V_COMPILTEMPSPROJETS.
                sCleOrdre = " ORDER BY NOMCOMPLET, " & sChampsProjet2 & ", sDateJour, etDebut"
            End If

            'DÉTERMINER LES DONNÉES DU RAPPORT
            sReqEnCours = "SELECT Activite, emNoEmpl, NOMCOMPLET, clNom, " &
                          "(CASE etNote WHEN '' THEN pjDescription ELSE pjDescription || '\' || etNote END) AS pjDescription, " &
                          "etDebut AS sDateJour, " &
                          "(CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etDebut END) AS etDebut, " &
                          " (CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etFin END) AS etFin, etDuree, " &
                          "etDureeDix, etFacteurTemps, " & sChampsCoutEnreg & ", etNoSeq, " &
                          " etReference, " & sChampsProjet3 & "," &
                          " TEMPSSIMPLE, TEMPSETDEMI, TEMPSDOUBLE, " &
                          " TEMPSTRIPLE, TEMPSAVECFACTEUR " &
                         "FROM V_COMPILTEMPSPROJETS " &
                         "WHERE " & sReqPeriodeEmpl & sReqEmpl & sCleOrdre

            ' The detail query above appends etNote to pjDescription with a backslash, using ||,
            ' when the note is not empty. For rows with etModeInsertionTemps 1 it returns NULL
            ' start and end times, while sDateJour still carries etDebut for sorting and display.
            ' Its count has no GROUP BY because the detail rows are not grouped.
            Dim sReq As String = "SELECT COUNT(1) FROM V_COMPILTEMPSPROJETS " &
                         "WHERE " & sReqPeriodeEmpl & sReqEmpl

            If VerifSiReqRetourneEnreg(sReq) = False Then
                MsgBox(MLString.ml_string(1332, "Ce rapport ne peut être généré car il ne contient aucune donnée. La génération du rapport est annulée."))
                Exit Sub
            End If

            sTypeRapport = "tempsempldetail"

            'AFFICHER LE RAPPORT
            ShowReportTempsEmplDetail(sReqEnCours)

        End If

    End Sub

    Public Sub LanceImpressionRevenus(ByVal bShowOnly As Boolean)

    End Sub

    ''' <summary>
    ''' Mirrors TrouverReqPeriodeEmpl with the client controls and fills sReqPeriodeClient and
    ''' sTexteReqPeriodeClient. It overwrites the same sTypePeriodeEnCoursCompilTemps and
    ''' Date1/Date2EnCoursCompilTemps fields, so the last builder called decides them.
    ''' </summary>
    Sub TrouverReqPeriodeClient()

        'TROUVER L'INTERVAL DES DATES DE LA REQUÊTE
        Dim sDateP1, sDateP2 As Date

        ' The same precondition applies: the client year and month combos must parse through
        ' CDate, whatever mode is selected.
        sDateP1 = CDate(CmbAnneeClient.Text & "-" & CmbMoisClient.Text & "-01")
        Dim iNoJour As Integer
        iNoJour = System.DateTime.DaysInMonth(sDateP1.Year, sDateP1.Month)
        sDateP2 = sDateP1.AddDays(iNoJour - sDateP1.Day)

        If radbtnPer1Client.Checked Then 'Mois
            sReqPeriodeClient = " etDebut BETWEEN " & FormatDateDBase(sDateP1, "d") & " AND " & FormatDateDBase(sDateP2.AddDays(1), "d") & ""
            sTexteReqPeriodeClient = MLString.ml_string(575, "Mois : ") & [String].Format("{0:d}", sDateP1).ToString
            sTypePeriodeEnCoursCompilTemps = "1"
            Date1EnCoursCompilTemps = sDateP1
            Date2EnCoursCompilTemps = Nothing

        ElseIf radbtnPer4Client.Checked Then 'Période
            sReqPeriodeClient = " etDebut BETWEEN " & FormatDateDBase(Me.DTPickPer1Client.Value, "d") & " AND " & FormatDateDBase(Me.DTPickPer2Client.Value.AddDays(1), "d") & " "
            sTexteReqPeriodeClient = MLString.ml_string(739, "Entre le ") & [String].Format("{0:d}", Me.DTPickPer1Client.Value).ToString & MLString.ml_string(740, " et le ") & [String].Format("{0:d}", Me.DTPickPer2Client.Value).ToString
            sTypePeriodeEnCoursCompilTemps = "4"
            Date1EnCoursCompilTemps = Me.DTPickPer1Client.Value
            Date2EnCoursCompilTemps = Me.DTPickPer2Client.Value

        ElseIf radbtnPer3Client.Checked Then 'Jour
            sReqPeriodeClient = " etDebut BETWEEN " & FormatDateDBase(Me.DTPickJourClient.Value, "d") & " AND " & FormatDateDBase(Me.DTPickJourClient.Value.AddDays(1), "d") & " "
            sTexteReqPeriodeClient = MLString.ml_string(578, "Le ") & [String].Format("{0:d}", Me.DTPickJourClient.Value).ToString
            sTypePeriodeEnCoursCompilTemps = "3"
            Date1EnCoursCompilTemps = Me.DTPickJourClient.Value
            Date2EnCoursCompilTemps = Nothing

        ElseIf radbtnPer2Client.Checked Then 'Semaine
            ' Week mode reads DateSem1Client and DateSem2Client as last set by UpdSemEnCoursClient
            ' or NavSemClient.
            sReqPeriodeClient = " etDebut BETWEEN " & FormatDateDBase(Me.DateSem1Client, "d") & " AND " & FormatDateDBase(Me.DateSem2Client.AddDays(1), "d") & " "
            sTexteReqPeriodeClient = MLString.ml_string(579, "La semaine du ") & [String].Format("{0:d}", Me.DateSem1Client) & MLString.ml_string(580, " au ") & [String].Format("{0:d}", Me.DateSem2Client)
            sTypePeriodeEnCoursCompilTemps = "2"
            Date1EnCoursCompilTemps = Me.DateSem1Client
            Date2EnCoursCompilTemps = Me.DateSem2Client

        End If

        Me.sReqPeriodeClient = sReqPeriodeClient
    End Sub

End Class
