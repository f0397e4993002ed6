' Builds SQL filter fragments from the form's grids, radio buttons and date pickers, then produces
' the client and employee time reports from the view V_COMPILTEMPSPROJETS. For clients,
' LanceImpressionClient calls TrouverReqPeriodeClient and TrouverReqListeClient to fill the shared
' period and client fragments. It joins them into a data query and a count query, and once rows
' are confirmed it hands the query to a ShowReport method that fills a DataTable, binds it to a
' report and labels it with translated strings. The ShowReport methods read the form-level
' bShowOnly flag, which the button handlers set before calling, to choose between the print dialog
' and a preview. Impression resets the employee fragments and the state kept for the compilation,
' then rebuilds them, and the radio-button handlers record the chosen report type and scope in
' settings fields.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraReports.UI

Partial Public Class Frm_Rapports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sReqClient with a condition that is appended after the period condition, so it always
    ''' starts with " AND " or is empty. The trimming assumes the list from column 3 starts with a
    ''' comma. For example ",12,34" becomes " OR pjNoClient = 12 OR pjNoClient = 34" after Replace.
    ''' Mid from position 4 then drops the leading " OR", which yields " AND ( pjNoClient = 12 OR
    ''' pjNoClient = 34) ".
    ''' </summary>
    Public Sub TrouverReqListeClient()

        'Trouver requête client à partir des valeurs sélectionnées dans la datagrid
        sReqClient = RetReqListeValGrid(DataGridViewClient, 3)
        sTexteReqClient = RetReqListeValGrid(DataGridViewClient, 1)

        ' With no client selected, the fragment filters on a fixed client number instead of being
        ' left empty. The WHERE clause stays well-formed, and the result is still a client filter
        ' rather than no filter.
        If sReqClient = "" Then
            sReqClient = " AND pjNoClient = 999999 "
        Else
            sReqClient = Replace(sReqClient, ",", " OR pjNoClient = ")
            sReqClient = " AND (" & Mid(sReqClient, 4, Len(sReqClient) - 3) & ") "
        End If


        ' Checked after the list is built, so "print all clients" overrides any grid selection and
        ' leaves only the period condition in the WHERE clause.
        If radbtnPrintTousClient.Checked Then
            sReqClient = ""
        End If

    End Sub

    ''' <summary>
    ''' Runs the summary or the detail client report depending on which type radio button is
    ''' checked, and does nothing if neither is. The output mode comes from the form field bShowOnly
    ''' set by the calling button, not from this parameter.
    ''' </summary>
    Public Sub LanceImpressionClient(ByVal bShowOnly As Boolean)
        Dim sReqCountValid As String

        Dim sOther As String = ""

        ' The period fragment must be rebuilt before the client fragment is used, because the
        ' WHERE clause starts with sReqPeriodeClient and relies on sReqClient to supply its own
        ' leading AND.
        If radbtnTempsSommaireClient.Checked Then
            TrouverReqPeriodeClient()
            TrouverReqListeClient()

            'Créer la requête et le texte pour les critères
            sCritPeriode = sTexteReqPeriodeClient
            ' Totals each time bucket per client and project. The grouping is CLNOM, PROJET,
            ' pjDescription, so sChampsProjet3 must resolve to columns compatible with that GROUP
            ' BY.
            sReqEnCours = "SELECT CLNOM, " & sChampsProjet3 _
                & ", pjDescription, SUM(etDureeDix) AS etDureeDix, " _
                & "SUM(TEMPSSIMPLE) AS TEMPSSIMPLE, SUM(TEMPSETDEMI) AS TEMPSETDEMI, " _
                & "SUM(TEMPSDOUBLE) AS TEMPSDOUBLE,  SUM(TEMPSTRIPLE) AS TEMPSTRIPLE, " _
                & "SUM(TEMPSAVECFACTEUR) AS TEMPSAVECFACTEUR " _
                & "FROM V_COMPILTEMPSPROJETS " _
                & "WHERE " & sReqPeriodeClient & sReqClient _
                & " GROUP BY CLNOM, PROJET, pjDescription ORDER BY clNom"

            'Vérifier si la requête retourne des enreg?
            sReqCountValid = "SELECT COUNT(1) FROM V_COMPILTEMPSPROJETS WHERE " & sReqPeriodeClient & sReqClient & " GROUP BY CLNOM, PROJET, pjDescription"
            ' The count query reuses the same WHERE clause and grouping, so the check matches
            ' exactly the rows the report would list. When nothing is returned, the user gets the
            ' translated message and no report is built.
            If VerifSiReqRetourneEnreg(sReqCountValid) = False Then
                MsgBox(ml_string(1332, "Ce rapport ne peut être généré car il ne contient aucune donnée. La génération du rapport est annulée."))
            Else
                ' sTypeRapport is set just before display, so it names the last report actually
                ' produced.
                sTypeRapport = "tempsclientsommaire"
                ShowReportTempsClientSommaire(sReqEnCours)
            End If

        ElseIf radbtnTempsDetailClient.Checked Then

            TrouverReqPeriodeClient()
            TrouverReqListeClient()

            'Créer la requête et le texte pour les critères
            sCritPeriode = sTexteReqPeriodeClient

            ' The sort choice only adds an ORDER BY; if neither sort radio button is checked,
            ' sOther stays empty and rows come in database order.
            If RadioButtonClientTrierParDate.Checked Then
                sOther = " ORDER BY clNom, sDateJour, etDebut"
            ElseIf RadioButtonClientTrierParProjet.Checked Then
                sOther = " ORDER BY clNom, " & sChampsProjet2 & ", sDateJour, etDebut"
            End If

            ' etDebut is read twice. The raw value becomes sDateJour for the date column and for
            ' sorting, while the displayed start and end are nulled when etModeInsertionTemps is
            ' 1. A non-empty note is appended to the description after a backslash using the ||
            ' concatenation operator.
            sReqEnCours = "SELECT Activite, clNom, (CASE etNote WHEN '' THEN pjDescription " _
                 & "ELSE pjDescription || '\' || etNote END) AS pjDescription, " _
                & " etDebut AS sDateJour, " _
                    & "(CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etDebut END) AS etDebut, " _
                    & " (CASE etModeInsertionTemps WHEN 1 THEN NULL ELSE etFin END) AS etFin, " _
                & "etDuree, etDureeDix, etFacteurTemps, " & sChampsCoutEnreg _
                & ", etNoSeq, " _
                & " etReference, " & sChampsProjet3 & ", etDureeDix, TEMPSSIMPLE, TEMPSETDEMI, TEMPSDOUBLE, " _
                & " TEMPSTRIPLE, TEMPSAVECFACTEUR " _
                & "FROM V_COMPILTEMPSPROJETS WHERE " & sReqPeriodeClient & sReqClient _
                & sOther

            'Vérifier si la requête retourne des enreg?
            sReqCountValid = "SELECT COUNT(1) FROM V_COMPILTEMPSPROJETS WHERE " & sReqPeriodeClient & sReqClient

            ' Unlike the summary branch, this count has no GROUP BY, because the detail report
            ' lists individual rows.
            If VerifSiReqRetourneEnreg(sReqCountValid) = False Then
                MsgBox(ml_string(1332, "Ce rapport ne peut être généré car il ne contient aucune donnée. La génération du rapport est annulée."))
            Else
                sTypeRapport = "tempsclientdetail"
                ShowReportTempsClientDetail(sReqEnCours)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Only the "empl" branch does work. It resets and rebuilds the employee, period and activity
    ''' fragments and the compilation state fields but runs no query itself, and the "projet" and
    ''' "client" branches leave everything unchanged.
    ''' </summary>
    Public Sub Impression(ByVal bShowOnly As Boolean,
                          ByVal sTypeRapport As String)

        'Impression PROJET -----------------------------------------------------------------------------------
        If sTypeRapport = "projet" Then

            'Impression EMPLOYÉ -----------------------------------------------------------------------------------
        ElseIf sTypeRapport = "empl" Then
            'Initialisation des critères pour recol?
            Dim ListCheckBoxWeekDay As New List(Of CheckBox)
            ListCheckBoxWeekDay.Clear()

            ' Clearing every fragment first keeps conditions and texts from a previous run from
            ' leaking into this one.
            sReqPeriodeEmpl = ""
            sReqEmpl = ""
            sReqActivite = ""
            sTexteReqActivite = ""
            sTexteReqEmpl = ""
            sTexteReqPeriodeEmpl = ""

            'Stocke les nos des employés sélectionnés pour vérif si un seul selectionné impression solde vacances
            ReDim iTablNoEmplEnCoursCompilTemps(DataGridViewEmpl.SelectedRows.Count - 1)

            ' Marks all 30 activity slots as included for the compilation about to run.
            For i As Integer = 0 To 29
                bTablNoCodeActiviteEnCoursCompilTemps(i) = True
            Next
            sTypePeriodeEnCoursCompilTemps = ""
            Date1EnCoursCompilTemps = Nothing
            Date2EnCoursCompilTemps = Nothing

            'Rechercher employé 
            sReqEmpl = RetReqListeValGrid(DataGridViewEmpl, 5)
            sTexteReqEmpl = RetReqListeValGrid(DataGridViewEmpl, 1)

            ' Same empty/trim logic as the client list, but on employee numbers from column 5 and
            ' without a leading AND, since a trailing " AND " is added later. The empty-case text
            ' starts with a comma so that the later Mid(…, 2) strips it just as it strips the
            ' comma of a real list.
            If sReqEmpl = "" Then
                sReqEmpl = " etNoEmployes = 999999 "
                sTexteReqEmpl = "," & ml_string(573, "Aucun employé affiché")
            Else
                sReqEmpl = Replace(sReqEmpl, ",", " OR etNoEmployes = ")
                sReqEmpl = " (" & Mid(sReqEmpl, 4, Len(sReqEmpl) - 3) & ") "
            End If

            ' Copies the selected employee numbers into the array sized just above. With no
            ' selection, the ReDim to -1 gives an empty array and this loop does not run.
            For i As Integer = 0 To DataGridViewEmpl.SelectedRows.Count - 1
                iTablNoEmplEnCoursCompilTemps(i) = CInt(DataGridViewEmpl.SelectedRows(i).Cells(5).Value)
            Next

            'Rechercher période
            Dim dDateDeb2, dDateFin2 As Date
            Dim iNbJoursMois2 As Integer

            'Pour chaque cas, on vérifie quel RadioButton est sélectionné
            'Si le RadioButton est sélectionné
            '1er cas : on recherche par mois
            'On doit afficher la requête en fonction du mois comparé à la date de début (inclusivement),
            'et l'information sur la période dans l'entête du rapport.
            Dim dateRecupCmbMoisEmpl As Date = CmbAnneeEmpl.Text & "-" & CmbMoisEmpl.Text & "-01"
            ' The first day of the month comes from the year and month combo texts through VB's
            ' implicit string-to-Date conversion. The end date adds the days remaining in the
            ' month: for February 2024, DaysInMonth is 29 and Day is 1, so AddDays(28) gives
            ' February 29.
            iNbJoursMois2 = Date.DaysInMonth(dateRecupCmbMoisEmpl.Year, dateRecupCmbMoisEmpl.Month)
            dDateDeb2 = dateRecupCmbMoisEmpl
            dDateFin2 = dDateDeb2.AddDays(iNbJoursMois2 - dDateDeb2.Day)

            ' Each period case writes the SQL condition, the header text, a type code ("1" month,
            ' "2" week, "3" day, "4" range) and the one or two dates kept for the compilation.
            ' After the chain, each fragment gets a trailing " AND " so they can be chained, and
            ' sReqActivite is then just " AND ".
            If radbtnPer1Empl.Checked Then
                sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(dDateDeb2, "d") & " AND " _
                    & FormatDateDBase(dDateFin2, "d") & ""
                sTexteReqPeriodeEmpl = ml_string(575, "Mois : ") & Format(dDateDeb2, "d").ToString
                sTypePeriodeEnCoursCompilTemps = "1"
                Date1EnCoursCompilTemps = dDateDeb2
                Date2EnCoursCompilTemps = Nothing

                '2e cas : on recherche par période
            ElseIf radbtnPer4Empl.Checked Then
                ' Range case: both picker values are used exactly as they are, including their
                ' time of day, formatted with an empty format code.
                sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(DTPickPer1Empl.Value, "") _
                    & " AND " & FormatDateDBase(DTPickPer2Empl.Value, "") & " "
                sTexteReqPeriodeEmpl = ml_string(739, "Entre le ") & Format(DTPickPer1Empl.Value, "d").ToString _
                 & ml_string(740, " et le ") & Format(DTPickPer2Empl.Value, "d").ToString
                sTypePeriodeEnCoursCompilTemps = "4"
                Date1EnCoursCompilTemps = DTPickPer1Empl.Value
                Date2EnCoursCompilTemps = DTPickPer2Empl.Value

                '3e cas : on recherche par jour
            ElseIf radbtnPer3Empl.Checked Then

                ' Day case: the range runs from the picked value to the same moment one day later,
                ' so BETWEEN covers a full 24 hours.
                sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(DTPickJourEmpl.Value, "") _
                    & " AND " & FormatDateDBase(DTPickJourEmpl.Value.AddDays(1), "") & " "
                sTexteReqPeriodeEmpl = ml_string(578, "Le ") & Format(DTPickJourEmpl.Value, "d").ToString
                sTypePeriodeEnCoursCompilTemps = "3"
                Date1EnCoursCompilTemps = DTPickJourEmpl.Value
                Date2EnCoursCompilTemps = Nothing

                '4e cas : on recherche par semaine
            ElseIf radbtnPer2Empl.Checked Then
                ' Week case: the bounds come from the form fields DateSem1Empl and DateSem2Empl
                ' rather than from a picker, so they must be current before Impression runs.
                sReqPeriodeEmpl = " etDebut BETWEEN " & FormatDateDBase(DateSem1Empl, "") & " AND " _
                    & FormatDateDBase(DateSem2Empl, "") & " "
                sTexteReqPeriodeEmpl = ml_string(579, "La semaine du ") & Format(DateSem1Empl, "d") & ml_string(580, " au ") & Format(DateSem2Empl, "d")
                sTypePeriodeEnCoursCompilTemps = "2"
                Date1EnCoursCompilTemps = DateSem1Empl
                Date2EnCoursCompilTemps = DateSem2Empl

            End If

            'Requête période
            sReqPeriodeEmpl &= " AND "
            'Requête employé
            sReqEmpl &= " AND "
            'Requête code activité
            sReqActivite &= " AND "

            'Texte code activité
            sTexteReqActivite = ml_string(581, "Activité(s) : ") & Mid(sTexteReqActivite, 2)

            'Texte employé
            sTexteReqEmpl = ml_string(582, "Employé(s) : ") & Mid(sTexteReqEmpl, 2, sTexteReqEmpl.Length - 1)

            'Créer la requête et le texte pour les critères
            sTexteReqPeriodeEmpl = ml_string(583, "Période : ") & sTexteReqPeriodeEmpl

        ElseIf sTypeRapport = "client" Then

        End If


    End Sub

    ''' <summary>
    ''' Passes 0 from the btnSemRec buttons and 1 from the btnSemAv buttons; NavSemEmpl and
    ''' NavSemClient interpret that code.
    ''' </summary>
    Private Sub btnSemRecEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemRecEmpl.Click
        NavSemEmpl(0)
    End Sub

    Private Sub btnSemAvEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemAvEmpl.Click
        NavSemEmpl(1)
    End Sub

    Private Sub btnSemRecClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemRecClient.Click
        NavSemClient(0)
    End Sub

    Private Sub btnSemAvClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemAvClient.Click
        NavSemClient(1)
    End Sub

    ''' <summary>
    ''' After a shift row is clicked, the employee grid is refreshed first and then the current-week
    ''' display is updated with the new grid contents.
    ''' </summary>
    Private Sub DataGridViewQuart_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewQuart.CellMouseUp
        RefreshGridEmpl(False, False, False, False, 0, 0)
        UpdSemEnCoursEmpl(False)
    End Sub

    ''' <summary>
    ''' Same refresh as the mouse handler, so selecting a shift with the keyboard also updates the
    ''' employee list and week.
    ''' </summary>
    Private Sub DataGridViewQuart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridViewQuart.KeyUp
        RefreshGridEmpl(False, False, False, False, 0, 0)
        UpdSemEnCoursEmpl(False)
    End Sub

    ''' <summary>
    ''' The field must be set before the call because the ShowReport methods read bShowOnly from the
    ''' form, not the argument passed here.
    ''' </summary>
    Private Sub btnShowClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowClient.Click
        bShowOnly = True
        LanceImpressionClient(True)
    End Sub

    Private Sub btnPrintClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintClient.Click
        bShowOnly = False
        LanceImpressionClient(False)
    End Sub

    Private Sub btnPrintEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintEmpl.Click
        bShowOnly = False
        LanceImpressionEmpl(False)
    End Sub

    ''' <summary>
    ''' Events are ignored while the form is not visible, so setting the buttons in code before the
    ''' form shows does not rewrite the stored choice. The sort options are enabled only for the
    ''' detail report.
    ''' </summary>
    Private Sub radbtnTempsDetailEmpl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnTempsDetailEmpl.CheckedChanged
        If Me.Visible Then
            If radbtnTempsDetailEmpl.Checked Then
                gs9RappTempsEmplTypeRapport = "detail"
                GroupBoxTri.Enabled = True
            Else
                GroupBoxTri.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button being checked and the one being unchecked, so only
    ''' the newly checked button writes its value.
    ''' </summary>
    Private Sub radbtnTempsSommaireEmpl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnTempsSommaireEmpl.CheckedChanged
        If radbtnTempsSommaireEmpl.Checked AndAlso Me.Visible Then
            gs9RappTempsEmplTypeRapport = "sommaire"
        End If
    End Sub

    ''' <summary>
    ''' Client counterpart of the employee detail handler: it stores "detail" and enables the client
    ''' sort group only while the detail button is checked and the form is visible.
    ''' </summary>
    Private Sub radbtnTempsDetailClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnTempsDetailClient.CheckedChanged
        If Me.Visible Then
            If radbtnTempsDetailClient.Checked Then
                gs12RappTempsClientTypeRapport = "detail"
                GroupBoxTriClient.Enabled = True
            Else
                GroupBoxTriClient.Enabled = False
            End If
        End If
    End Sub

    Private Sub radbtnTempsSommaireClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnTempsSommaireClient.CheckedChanged
        If radbtnTempsSommaireClient.Checked AndAlso Me.Visible Then
            gs12RappTempsClientTypeRapport = "sommaire"
        End If
    End Sub

    ''' <summary>
    ''' Stores the employee selection scope ("sel" or "tous") in the settings field, only for the
    ''' button that becomes checked while the form is visible.
    ''' </summary>
    Private Sub radbtnPrintEmplSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPrintEmplSel.CheckedChanged
        If radbtnPrintEmplSel.Checked AndAlso Me.Visible Then
            gs10RappTempsEmplTypeSel = "sel"
        End If
    End Sub

    Private Sub radbtnPrintTousEmpl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPrintTousEmpl.CheckedChanged
        If radbtnPrintTousEmpl.Checked AndAlso Me.Visible Then
            gs10RappTempsEmplTypeSel = "tous"
        End If
    End Sub

    Private Sub radbtnPrintClientSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPrintClientSel.CheckedChanged
        If radbtnPrintClientSel.Checked AndAlso Me.Visible Then
            gs13RappTempsClientTypeSel = "sel"
        End If
    End Sub

    Private Sub radbtnPrintTousClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPrintTousClient.CheckedChanged
        If radbtnPrintTousClient.Checked AndAlso Me.Visible Then
            gs13RappTempsClientTypeSel = "tous"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        LanceImpressionRevenus(True)
    End Sub


    ''' <summary>
    ''' Fills a DataTable through FillDataGrid with the given query, binds it to the report with the
    ''' view name as DataMember, and labels the header, footer, criteria and columns. Each label
    ''' uses ml_string with a numeric text id and a French default. The period label shows
    ''' sCritPeriode, so the caller must set it first.
    ''' </summary>
    Public Sub ShowReportTempsClientDetail(ByVal sRequete As String)

        Dim xr As New XR_CompilTempsClient
        Dim da As OleDbDataAdapter, ds As DataSet
        ds = New DataSet

        da = New OleDbDataAdapter(sRequete, ConnStr)

        ' The wait cursor covers only the data load and labelling; it is restored before the print
        ' dialog or preview opens.
        Cursor = Cursors.WaitCursor

        Dim MDT2 As New DataTable
        FillDataGrid(MDT2, sRequete)
        xr.DataSource = MDT2
        xr.DataMember = "V_COMPILTEMPSPROJETS"
        xr.lblHeader.Text = sCompanyName
        xr.lblFooter.Text = sCompanyName
        xr.lblAffCritere.Text = ml_string(387, "Critères d'affichage")
        xr.lblTitre.Text = ml_string(765, "Rapport détaillé de temps client")
        xr.lblPeriode.Text = sCritPeriode
        xr.lblDescription.Text = ml_string(43, "Description")
        xr.lblDate.Text = ml_string(468, "Date")
        xr.lblProjet.Text = ml_string(587, "Projet")
        xr.lblDebut.Text = ml_string(474, "Début")
        xr.lblFin.Text = ml_string(473, "Fin")
        xr.lblDuree.Text = ml_string(766, "Durée")
        xr.lblFacteur.Text = ml_string(606, "Facteur")
        xr.lblActivite.Text = ml_string(483, "Activité")
        xr.lblRef.Text = ml_string(607, "# Ref.")

        xr.lblTempsSimple.Text = ml_string(608, "Temps simple :")
        xr.lblTempsEtDemi.Text = ml_string(609, "Temps et demi :")
        xr.lblTempsDouble.Text = ml_string(610, "Temps double :")
        xr.lblTempsTriple.Text = ml_string(611, "Temps triple :")
        xr.lblTempsTotalTravaille.Text = ml_string(612, "Temps total travaillé :")
        xr.lblTempsTotalAvecFacteur.Text = ml_string(613, "Temps total avec facteur :")

        Cursor = Cursors.Default

        ' False sends the report to the print dialog, and True opens an on-screen preview.
        If Not bShowOnly Then
            xr.PrintDialog()
        Else
            xr.ShowPreview()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the client detail report, bound to the employee report with a client column
    ''' added; sCritPeriode must already hold the period text.
    ''' </summary>
    Public Sub ShowReportTempsEmplDetail(ByVal sRequete As String)

        Dim xr As New XR_CompilTempsEmpl
        Dim da As OleDbDataAdapter, ds As DataSet
        ds = New DataSet

        da = New OleDbDataAdapter(sRequete, ConnStr)

        Cursor = Cursors.WaitCursor

        Dim MDT2 As New DataTable
        FillDataGrid(MDT2, sRequete)
        xr.DataSource = MDT2
        xr.DataMember = "V_COMPILTEMPSPROJETS"
        xr.lblHeader.Text = sCompanyName
        xr.lblFooter.Text = sCompanyName
        xr.lblAffCritere.Text = ml_string(387, "Critères d'affichage")
        xr.lblTitre.Text = ml_string(614, "Rapport détaillé de temps employé")
        xr.lblPeriode.Text = sCritPeriode
        xr.lblDescription.Text = ml_string(43, "Description")
        xr.lblClient.Text = ml_string(497, "Client")
        xr.lblDate.Text = ml_string(468, "Date")
        xr.lblProjet.Text = ml_string(587, "Projet")
        xr.lblDebut.Text = ml_string(474, "Début")
        xr.lblFin.Text = ml_string(473, "Fin")
        xr.lblDuree.Text = ml_string(766, "Durée")
        xr.lblFacteur.Text = ml_string(606, "Facteur")
        xr.lblActivite.Text = ml_string(483, "Activité")
        xr.lblRef.Text = ml_string(607, "# Ref.")

        xr.lblTempsSimple.Text = ml_string(608, "Temps simple :")
        xr.lblTempsEtDemi.Text = ml_string(609, "Temps et demi :")
        xr.lblTempsDouble.Text = ml_string(610, "Temps double :")
        xr.lblTempsTriple.Text = ml_string(611, "Temps triple :")
        xr.lblTempsTotalTravaille.Text = ml_string(612, "Temps total travaillé :")
        xr.lblTempsTotalAvecFacteur.Text = ml_string(613, "Temps total avec facteur :")

        Cursor = Cursors.Default

        If Not bShowOnly Then
            xr.PrintDialog()
        Else
            xr.ShowPreview()
        End If

    End Sub

    ''' <summary>
    ''' Employee summary: binds the query result the same way and sets both the column headings (the
    ''' "2" labels) and the captions of the total lines.
    ''' </summary>
    Public Sub ShowReportTempsEmplSommaire(ByVal sRequete As String)

        Dim xr As New XR_SommaireEmpl
        Dim da As OleDbDataAdapter, ds As DataSet
        ds = New DataSet

        da = New OleDbDataAdapter(sRequete, ConnStr)

        Cursor = Cursors.WaitCursor

        Dim MDT2 As New DataTable
        FillDataGrid(MDT2, sRequete)
        xr.DataSource = MDT2

        xr.DataMember = "V_COMPILTEMPSPROJETS"
        xr.lblHeader.Text = sCompanyName
        xr.lblFooter.Text = sCompanyName
        xr.lblAffCritere.Text = ml_string(387, "Critères d'affichage")
        xr.lblTitre.Text = ml_string(616, "Sommaire de temps employé")
        xr.lblPeriode.Text = sCritPeriode
        xr.lblNomComplet.Text = ml_string(506, "Employé")
        xr.lblNoEmpl.Text = ml_string(184, "# Empl.")

        xr.lblTempsEtDemi2.Text = ml_string(474, "Début")
        xr.lblTempsDouble2.Text = ml_string(473, "Fin")
        xr.lblTempsTriple2.Text = ml_string(766, "Durée")
        xr.lblFacteur.Text = ml_string(606, "Facteur")

        xr.lblTempsSimple2.Text = ml_string(617, "Simple")
        xr.lblTempsEtDemi2.Text = ml_string(481, "Et demi")
        xr.lblTempsDouble2.Text = ml_string(618, "Double")
        xr.lblTempsTriple2.Text = ml_string(619, "Triple")
        xr.lblTempsTotalTravaille2.Text = ml_string(620, "Temps travaillé")
        xr.lblTempsTotalAvecFacteur2.Text = ml_string(621, "Temps avec facteur")

        xr.lblTempsSimple.Text = ml_string(608, "Temps simple :")
        xr.lblTempsEtDemi.Text = ml_string(609, "Temps et demi :")
        xr.lblTempsDouble.Text = ml_string(610, "Temps double :")
        xr.lblTempsTriple.Text = ml_string(611, "Temps triple :")
        xr.lblTempsTotalTravaille.Text = ml_string(612, "Temps total travaillé :")
        xr.lblTempsTotalAvecFacteur.Text = ml_string(613, "Temps total avec facteur :")

        Cursor = Cursors.Default

        If Not bShowOnly Then
            xr.PrintDialog()
        Else
            xr.ShowPreview()
        End If

    End Sub

    ''' <summary>
    ''' Client summary: binds the grouped query from LanceImpressionClient and labels project and
    ''' description columns plus the per-bucket headings and total captions.
    ''' </summary>
    Public Sub ShowReportTempsClientSommaire(ByVal sRequete As String)

        Dim xr As New XR_SommaireClient
        Dim da As OleDbDataAdapter, ds As DataSet
        ds = New DataSet

        da = New OleDbDataAdapter(sRequete, ConnStr)

        Cursor = Cursors.WaitCursor

        Dim MDT2 As New DataTable
        FillDataGrid(MDT2, sRequete)
        xr.DataSource = MDT2

        xr.DataMember = "V_COMPILTEMPSPROJETS"
        xr.lblHeader.Text = sCompanyName
        xr.lblFooter.Text = sCompanyName
        xr.lblAffCritere.Text = ml_string(387, "Critères d'affichage")
        xr.lblTitre.Text = ml_string(765, "Rapport détaillé de temps client")
        xr.lblPeriode.Text = sCritPeriode
        xr.lblDescription.Text = ml_string(43, "Description")
        xr.lblProjet.Text = ml_string(587, "Projet")

        xr.lblTempsEtDemi2.Text = ml_string(474, "Début")
        xr.lblTempsDouble2.Text = ml_string(473, "Fin")
        xr.lblTempsTriple2.Text = ml_string(766, "Durée")
        xr.lblFacteur.Text = ml_string(606, "Facteur")

        xr.lblTempsSimple2.Text = ml_string(617, "Simple")
        xr.lblTempsEtDemi2.Text = ml_string(481, "Et demi")
        xr.lblTempsDouble2.Text = ml_string(618, "Double")
        xr.lblTempsTriple2.Text = ml_string(619, "Triple")
        xr.lblTempsTotalTravaille2.Text = ml_string(620, "Temps travaillé")
        xr.lblTempsTotalAvecFacteur2.Text = ml_string(621, "Temps avec facteur")

        xr.lblTempsSimple.Text = ml_string(608, "Temps simple :")
        xr.lblTempsEtDemi.Text = ml_string(609, "Temps et demi :")
        xr.lblTempsDouble.Text = ml_string(610, "Temps double :")
        xr.lblTempsTriple.Text = ml_string(611, "Temps triple :")
        xr.lblTempsTotalTravaille.Text = ml_string(612, "Temps total travaillé :")
        xr.lblTempsTotalAvecFacteur.Text = ml_string(613, "Temps total avec facteur :")


        Cursor = Cursors.Default

        ' Like the other ShowReport methods, this reads the form-level bShowOnly flag, so the
        ' output mode follows the last button pressed.
        If Not bShowOnly Then
            xr.PrintDialog()
        Else
            xr.ShowPreview()
        End If

    End Sub

    Private Sub RadioButtonTriParDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTriParDate.CheckedChanged

    End Sub
End Class
