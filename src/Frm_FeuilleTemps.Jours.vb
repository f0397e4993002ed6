' Shows one employee's time entries for a single day picked from a strip of seven day buttons, and
' sets which editing controls are usable. ListeBtnJour and ListeLblDate are parallel lists indexed
' 0 to 6. A day click goes through ClickButtonJour, which sets NoJourEnCours and DateEnCours,
' reloads the grid through RefreshGrid, then calls UpdCaseTxt and UpdateButtons. The week buttons
' rewrite the seven date labels and replay ClickButtonJour on the same index. UpdateButtons
' enables controls from EtatRecordsetMan and gNA_FeuilleTemps, while pairs of timers turn a held
' plus or minus button into repeated one- or fifteen-minute steps on txtTemps.
Imports DevExpress.Utils
Imports System.Data.OleDb

Partial Public Class Frm_FeuilleTemps
    Inherits System.Windows.Forms.Form

    Private Sub Frm_FeuilleTemps_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub


    Private Sub Frm_FeuilleTemps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Attach this handler only to buttons held in ListeBtnJour: the button's position in that list
    ''' is the day index, which also picks the matching date label.
    ''' </summary>
    Sub btnJourClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClickButtonJour(ListeBtnJour.IndexOf(sender))
    End Sub


    ''' <summary>
    ''' NoJour is an index from 0 to 6 into both day lists. The label text is read back with CDate,
    ''' so it must be a date that parses in the current culture, as the week handlers' Format(...,
    ''' "d") writes it.
    ''' </summary>
    Public Sub ClickButtonJour(ByVal NoJour As Integer)

        Me.Cursor = Cursors.WaitCursor

        NoJourEnCours = NoJour

        ' DateEnCours has to be set before RefreshGrid, because the query's day filter is built
        ' from it.
        DateEnCours = CDate(ListeLblDate(NoJourEnCours).Text)

        ' No forced layout, no row index, and the last row selected. Columns are still laid out
        ' when the key column shows after rebinding.
        RefreshGrid(False, 0, True)

        ' All seven buttons are cleared first, so only the current day stays highlighted whichever
        ' day was highlighted before.
        For i = 0 To 6
            ListeBtnJour(i).BackColor = Color.Transparent
        Next i

        ListeBtnJour(NoJourEnCours).BackColor = CouleurBtnJour

        UpdCaseTxt()


        ' This runs after the refresh on purpose: RefreshGrid selects the last row when the day
        ' has rows, and an empty day leaves no selection. Outside state 2, that sends
        ' UpdateButtons into its reset branch.
        UpdateButtons()


        ' Mode 2 is the specific-time mode, as RefreshGrid's comments call it. In this mode the
        ' entry time is prefilled for the next entry.
        If ModeInsertionTempsEnCours = 2 Then

            '...heure par defaut

            If DataGridView1.RowCount = 0 Then
                ' An empty day starts from the default start hour, shown in short time format.
                txtTemps.Text = Format(Module1.g2HreDebutParDefaut, "t")
            Else
                If DataGridView1.RowCount > 0 Then
                    ' In the select list's order, column 5 holds etFin. The next entry therefore
                    ' starts where the day's last entry ended: if the last row ends at 10:45,
                    ' txtTemps shows 10:45.
                    txtTemps.Text = Format(CDate(DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(5).Value), "t")
                End If
            End If

        End If

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Builds the day's query, binds a fresh table to the grid, lays out columns when needed and
    ''' chooses the selected row. It then calls VerifTempsChevauche and CalculHresTot, so both see
    ''' the newly bound rows. NoRowAPointer 0 means no row is requested.
    ''' </summary>
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal bPointeSurDernierEnreg As Boolean = False)

        Dim sAcces As String


        Dim sAcces2 As String
        Dim sAcces3 As String

        sAcces = ""
        sAcces2 = ""
        sAcces3 = ""

        ' Maps the entry's activity number to one of the project type's description columns,
        ' tpDescrCode0 to tpDescrCode30. The value 99999 shows 'N/D', and any number without a
        ' WHEN gives NULL.
        sAcces = "(CASE etNoCodeActivite " & _
            "WHEN 0 THEN tpDescrCode0 " & _
            "WHEN 1 THEN tpDescrCode1 " & _
            "WHEN 2 THEN tpDescrCode2 " & _
            "WHEN 3 THEN tpDescrCode3 " & _
            "WHEN 4 THEN tpDescrCode4 " & _
            "WHEN 5 THEN tpDescrCode5 " & _
            "WHEN 6 THEN tpDescrCode6 " & _
            "WHEN  7THEN tpDescrCode7  " & _
            "WHEN 8 THEN tpDescrCode8 " & _
            "WHEN 9 THEN tpDescrCode9 " & _
            "WHEN 10 THEN tpDescrCode10 " & _
            "WHEN 11 THEN tpDescrCode11 " & _
            "WHEN 12 THEN  tpDescrCode12 " & _
            "WHEN 13 THEN tpDescrCode13 " & _
            "WHEN 14 THEN tpDescrCode14 " & _
            "WHEN 15 THEN tpDescrCode15 " & _
            "WHEN 16 THEN tpDescrCode16 " & _
            "WHEN 17  THEN tpDescrCode17 " & _
            "WHEN 18 THEN tpDescrCode18 " & _
            "WHEN 19 THEN tpDescrCode19 " & _
            "WHEN 20 THEN tpDescrCode20 " & _
            "WHEN 21 THEN tpDescrCode21  " & _
            "WHEN 22 THEN tpDescrCode22 " & _
            "WHEN 23 THEN tpDescrCode23 " & _
            "WHEN 24 THEN tpDescrCode24 " & _
            "WHEN 25 THEN tpDescrCode25 " & _
            "WHEN 26 THEN tpDescrCode26  " & _
            "WHEN 27 THEN tpDescrCode27 " & _
            "WHEN 28 THEN tpDescrCode28 " & _
            "WHEN 29 THEN tpDescrCode29 " & _
            "WHEN 30 THEN tpDescrCode30 " & _
            "WHEN 99999 THEN 'N/D' " & _
            "END) AS Activite"


        ' Turns the time factor into a label: 1.5 gives 'Et demi', and a factor without a WHEN
        ' gives NULL. The whole SQL fragment is passed through ml_string with key 754 as its
        ' default text.
        sAcces2 = ml_string(754, "(CASE etFacteurTemps " &
            "WHEN 1 THEN 'Simple' " &
            "WHEN 1.5 THEN 'Et demi' " &
            "WHEN 2 THEN 'Double' " &
            "WHEN 3 THEN 'Triple' " &
            "END) AS FacteurTemps ")

        ' Both modes produce two columns here: literal 'N/A' text in mode 1, the real start and
        ' end in mode 2. This keeps every later column index, such as 5 for the end and 10 for
        ' etNoSeq, the same in either mode.
        If ModeInsertionTempsEnCours = 1 Then 'Mode insertion non specifique
            sAcces3 = "'N/A', 'N/A' "
        ElseIf ModeInsertionTempsEnCours = 2 Then 'Mode insertion temps specifique
            sAcces3 = "etDebut, etFin "
        End If

        ' Keeps one employee's entries whose start falls in the half-open range from DateEnCours
        ' up to, but not including, one day later. DateEnCours comes from a short-date label, so
        ' it is midnight: an entry starting at 23:59 belongs to the day, and one at 00:00 the next
        ' day does not. The text is kept in the shared field sReqEnCours.
        sReqEnCours = "SELECT " & sChampsProjet & ", clNom, pjDescription, " & sAcces & ", " & _
        sAcces3 & ", etDuree," & sAcces2 & " , etReference, etNote, etNoSeq " & _
        "FROM EnregTemps " & _
        "JOIN Projets ON pjNoSeq = etNoProjets " & _
        "JOIN Clients ON  clNoSeq = pjNoClient " & _
        "JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet " & _
        "WHERE etNoEmployes = " & gNoEmplEnCours & _
        " AND etDebut >= " & FormatDateDBase(DateEnCours, "") & " AND etDebut < " & _
         FormatDateDBase(DateEnCours.Add(TimeSpan.FromDays(1)), "") & _
         " ORDER BY etDebut"

        Dim dtRecordset As DataTable
        ' A new table is filled for every refresh, so rows from the previous day never mix with
        ' the new ones.
        dtRecordset = New DataTable
        FillDataGrid(dtRecordset, sReqEnCours)

        With DataGridView1
            .DataSource = dtRecordset

            ' Mono makes new columns at each new DataSource (the hidden key column shows again):
            ' they are laid out again too.
            If bMiseEnFormeVisuelle Or .Columns(10).Visible Then 'Option:  mise en forme visuelle seulement si necessaire

                ' Indexes follow the SELECT order. Columns 9 (etNote) and 10 (etNoSeq) are hidden
                ' at the end of this block, and because the block also runs whenever column 10 is
                ' visible, hiding it marks the layout as done until the columns are rebuilt.
                .Columns(0).HeaderText = (MLString.ml_string(587, "Projet"))
                .Columns(1).HeaderText = (MLString.ml_string(497, "Client"))
                .Columns(2).HeaderText = (MLString.ml_string(43, "Description"))
                .Columns(3).HeaderText = (MLString.ml_string(483, "Activité"))
                .Columns(4).HeaderText = (MLString.ml_string(474, "Début"))
                .Columns(5).HeaderText = (MLString.ml_string(473, "Fin"))
                .Columns(6).HeaderText = (MLString.ml_string(599, "Durée"))
                .Columns(7).HeaderText = (MLString.ml_string(598, "Facteur"))
                .Columns(8).HeaderText = (MLString.ml_string(635, "Référence"))

                ' Widths are in pixels, one for each visible column from 0 to 8.
                .Columns(0).Width = 70
                .Columns(1).Width = 200
                .Columns(2).Width = 310
                .Columns(3).Width = 130
                .Columns(4).Width = 55
                .Columns(5).Width = 55
                .Columns(6).Width = 50
                .Columns(7).Width = 60
                .Columns(8).Width = 70

                ' Short time format shows start and end as hours and minutes. In mode 1 these
                ' columns hold the 'N/A' text instead.
                .Columns(4).DefaultCellStyle.Format = ("t")
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).DefaultCellStyle.Format = ("t")
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(9).Visible = False

                .Columns(10).Visible = False 'No seq

            End If

            ' A requested index past the end selects the last row: with 5 rows, NoRowAPointer 7
            ' selects row 4. Index 0 can't be requested this way, since 0 means no request.
            If NoRowAPointer > 0 And .RowCount > 0 Then
                .ClearSelection()
                If NoRowAPointer <= .RowCount - 1 Then
                    .Rows(NoRowAPointer).Selected = True
                Else
                    .Rows(.RowCount - 1).Selected = True
                End If
            End If

            ' Runs after the NoRowAPointer block, so it wins when both are given. (Mono's
            ' GetLastRow(None) finds no row, so the last row is taken by its index.)
            If bPointeSurDernierEnreg And .Rows.Count > 0 Then
                .ClearSelection()
                .Rows(.Rows.Count - 1).Selected = True
            End If

        End With

        ' Both calls come after binding and selection, so they work on the newly loaded day.
        VerifTempsChevauche()

        CalculHresTot()

    End Sub


    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    Private Sub btnJour5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJour5.Click

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Clock label, refreshed on each tick with the current date and time in the default
        ' format.
        Lbl_Date.Text = DateTime.Now.ToString
    End Sub

    ''' <summary>
    ''' Moves the displayed week back seven days from the first date label. It recomputes the two
    ''' week buttons, rewrites the labels, then replays ClickButtonJour on the same index, so the
    ''' same position in the week stays selected.
    ''' </summary>
    Public Sub btnSemPrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemPrec.Click

        Dim DateLundi As DateTime

        DateLundi = CDate(ListeLblDate(0).Text).Subtract(System.TimeSpan.FromDays(7))

        ' If the new first day is D, Next stays enabled only when today is D plus one day or
        ' later. UpdateButtons, called from ClickButtonJour, then sets it again from label 6
        ' against today.
        If DateTime.Today < (DateLundi.Add(System.TimeSpan.FromDays(1))) Then
            btnSemSuiv.Enabled = False
        Else
            btnSemSuiv.Enabled = True
        End If

        ' Going back is blocked once the new first day is earlier than DateLaPlusLoinPermise.
        If DateLaPlusLoinPermise > DateLundi Then 'Desactiver la semaine si on donne une date année plus passée.(2000 par exemple)
            btnSemPrec.Enabled = False
        Else
            btnSemPrec.Enabled = True
        End If

        For i = 0 To 6
            ' Each label i is the first day plus i days, in short date format, which is what
            ' ClickButtonJour parses back.
            ListeLblDate(i).Text = Format(DateLundi.Add(System.TimeSpan.FromDays(i)), "d")
        Next i

        For i = 0 To 6
            ' This match uses the DateEnCours from before the move. ClickButtonJour then sets
            ' DateEnCours and the highlight again for the new week.
            If ListeLblDate(i).Text = Format(DateEnCours, "d").ToString Then
                ListeBtnJour(i).BackColor = CouleurBtnJour
            Else
                ListeBtnJour(i).BackColor = Color.Transparent
            End If
        Next i

        ' NoJourEnCours is unchanged, so moving a week keeps the same day index and loads that
        ' day's date in the new week.
        ClickButtonJour(NoJourEnCours)

    End Sub

    ''' <summary>
    ''' Same steps as the previous-week handler, seven days forward.
    ''' </summary>
    Private Sub btnSemSuiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemSuiv.Click

        Dim DateLundi As DateTime

        DateLundi = CDate(ListeLblDate(0).Text).Add(System.TimeSpan.FromDays(7))

        ' Next is disabled unless the new week's last day, the first day plus 6, is today or
        ' earlier. If the new week starts on day D and today is D+3, D+6 is after today, so Next
        ' is disabled.
        If DateTime.Today < (DateLundi.Add(System.TimeSpan.FromDays(6))) Then 'Désactiver le bouton semaine suivante pcq on ne veut pas entrer dans le future
            btnSemSuiv.Enabled = False
        Else
            btnSemSuiv.Enabled = True
        End If


        If DateLaPlusLoinPermise > DateLundi Then 'Desactiver la semaine si on avance au lieu de reculer (2000 par exemple)
            btnSemPrec.Enabled = False
        Else
            btnSemPrec.Enabled = True
        End If
        For i = 0 To 6
            ListeLblDate(i).Text = Format(DateLundi.Add(System.TimeSpan.FromDays(i)), "d")
        Next i

        For i = 0 To 6
            If ListeLblDate(i).Text = Format(DateEnCours, "d").ToString Then
                ListeBtnJour(i).BackColor = CouleurBtnJour
            Else
                ListeBtnJour(i).BackColor = Color.Transparent
            End If
        Next i

        ClickButtonJour(NoJourEnCours)

    End Sub

    ''' <summary>
    ''' Timer5 is the hold delay for the plus buttons. Its first tick marks the hold with tim5, and
    ''' cmd1_mousedown then starts the repeat timer Timer3.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        tim5 = True
        cmd1_mousedown()
    End Sub
    ''' <summary>
    ''' Same delay step for the minus buttons: Timer6 sets tim6, and cmd2_mousedown starts Timer4.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        tim6 = True
        cmd2_mousedown()
    End Sub


    ''' <summary>
    ''' Timer5 is left running. Only the tim5 flag decides whether the repeat timer Timer3 starts.
    ''' </summary>
    Sub cmd1_mousedown()

        Timer5.Enabled = True

        If tim5 Then Timer3.Enabled = True

    End Sub

    Sub cmd2_mousedown()

        Timer6.Enabled = True

        If tim6 Then Timer4.Enabled = True

    End Sub
    ''' <summary>
    ''' On a fresh press tim5 is still False, so only the delay timer starts. The single step comes
    ''' from the Click handler, and repeats begin once Timer5 has ticked.
    ''' </summary>
    Private Sub btnPlus15_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPlus15.MouseDown

        Timer5.Enabled = True

        If tim5 Then Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' Releasing stops both timers and clears tim5, so the next press waits for the delay again.
    ''' </summary>
    Private Sub btnPlus15_Mouseup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPlus15.MouseUp
        Timer3.Enabled = False
        Timer5.Enabled = False
        tim5 = False
    End Sub


    Private Sub btnMoins15_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoins15.MouseDown

        Timer6.Enabled = True

        If tim6 Then Timer4.Enabled = True

    End Sub

    Private Sub btnMoins15_Mouseup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoins15.MouseUp
        Timer4.Enabled = False
        Timer6.Enabled = False
        tim6 = False
    End Sub

    ''' <summary>
    ''' btnPlus1 shares Timer5 and Timer3 with btnPlus15. CmdP1 is set first, so Timer3 repeats
    ''' one-minute steps instead of fifteen-minute ones.
    ''' </summary>
    Private Sub btnPlus1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPlus1.MouseDown

        CmdP1 = True

        Timer5.Enabled = True

        If tim5 Then Timer3.Enabled = True

    End Sub

    Private Sub btnPlus1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPlus1.MouseUp
        Timer3.Enabled = False
        Timer5.Enabled = False
        tim5 = False

        ' Clearing CmdP1 makes a later hold on btnPlus15 repeat by 15 minutes again.
        CmdP1 = False

    End Sub

    ''' <summary>
    ''' Mirror of btnPlus1 for the minus side: CmdM1 makes Timer4 repeat one-minute decrements.
    ''' </summary>
    Private Sub btnMoins1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoins1.MouseDown

        CmdM1 = True

        Timer6.Enabled = True

        If tim6 Then Timer4.Enabled = True

    End Sub

    Private Sub btnMoins1_Mouseup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMoins1.MouseUp
        Timer4.Enabled = False
        Timer6.Enabled = False
        tim6 = False
        CmdM1 = False

    End Sub

    ''' <summary>
    ''' Repeat step for any held plus button: one minute while CmdP1 is set, otherwise fifteen.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        If CmdP1 Then
            btnPlus1Click()
        Else
            btnPlus15Click()
        End If

    End Sub

    ''' <summary>
    ''' Repeat step for any held minus button, chosen by CmdM1.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        If CmdM1 Then
            btnMoins1Click()

        Else
            btnMoins15Click()

        End If


    End Sub
    ''' <summary>
    ''' Delay stage for the up control. It sets VTimUpDwn5 and then starts the repeat timer
    ''' TimUpDwn3 through cmdUpDwn1_mousedown.
    ''' </summary>
    Private Sub TimUpDwn5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimUpDwn5.Tick

        VTimUpDwn5 = True
        cmdUpDwn1_mousedown()

    End Sub

    Private Sub TimUpDwn6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimUpDwn6.Tick

        VTimUpDwn6 = True
        cmdUpDwn2_mousedown()

    End Sub

    ''' <summary>
    ''' Same pattern as cmd1_mousedown, using the TimUpDwn timers and the VTimUpDwn5 flag.
    ''' </summary>
    Sub cmdUpDwn1_mousedown()

        TimUpDwn5.Enabled = True

        If VTimUpDwn5 Then
            TimUpDwn3.Enabled = True
        End If

    End Sub

    Sub cmdUpDwn2_mousedown()

        TimUpDwn6.Enabled = True

        If VTimUpDwn6 Then
            TimUpDwn4.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Starts the delay timer. The repeat timer TimUpDwn3 only starts once VTimUpDwn5 is set.
    ''' </summary>
    Private Sub btnMonter_MouseDown(ByVal Button As Integer, ByVal Shift As Integer, ByVal X As Single, ByVal Y As Single)
        TimUpDwn5.Enabled = True
        If VTimUpDwn5 Then
            TimUpDwn3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stops both up timers and resets the flag, so a new press waits for the delay again.
    ''' </summary>
    Private Sub btnMonter_MouseUp(ByVal Button As Integer, ByVal Shift As Integer, ByVal X As Single, ByVal Y As Single)
        TimUpDwn3.Enabled = False
        TimUpDwn5.Enabled = False
        VTimUpDwn5 = False

    End Sub

    Private Sub Cmd_DWN_MouseDown(ByVal Button As Integer, ByVal Shift As Integer, ByVal X As Single, ByVal Y As Single)
        TimUpDwn6.Enabled = True
        If VTimUpDwn6 Then
            TimUpDwn4.Enabled = True
        End If
    End Sub

    Private Sub Cmd_DWN_MouseUp(ByVal Button As Integer, ByVal Shift As Integer, ByVal X As Single, ByVal Y As Single)

        TimUpDwn4.Enabled = False
        TimUpDwn6.Enabled = False
        VTimUpDwn6 = False

    End Sub

    ''' <summary>
    ''' Uses the same CmdP1 flag as Timer3, so its step size depends on which plus button last set
    ''' it.
    ''' </summary>
    Private Sub TimUpDwn3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimUpDwn3.Tick

        If CmdP1 Then
            btnPlus1Click()
        Else
            btnPlus15Click()
        End If

    End Sub

    ''' <summary>
    ''' Repeat step for the down timers, sized by CmdM1 like Timer4.
    ''' </summary>
    Private Sub TimUpDwn4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimUpDwn4.Tick

        If CmdM1 Then
            btnMoins1Click()
        Else
            btnMoins15Click()
        End If

    End Sub

    Private Sub btnPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.Click
        btnPlus1Click()
    End Sub

    Sub btnPlus1Click()

        ' The text must parse as a time, or CDate throws. Only the time of day is written back, so
        ' 23:50 plus one step of fifteen shows 00:05.
        txtTemps.Text = Format(CDate(txtTemps.Text).Add(System.TimeSpan.FromMinutes(1)), "t")

    End Sub

    Sub btnPlus15Click()

        txtTemps.Text = Format(CDate(txtTemps.Text).Add(System.TimeSpan.FromMinutes(15)), "t")

    End Sub

    Sub btnMoins1Click()

        txtTemps.Text = Format(CDate(txtTemps.Text).Subtract(System.TimeSpan.FromMinutes(1)), "t")

    End Sub

    Sub btnMoins15Click()

        txtTemps.Text = Format(CDate(txtTemps.Text).Subtract(System.TimeSpan.FromMinutes(15)), "t")

    End Sub

    Private Sub btnPlus15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus15.Click
        btnPlus15Click()
    End Sub

    Private Sub btnMoins15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoins15.Click
        btnMoins15Click()
    End Sub

    Private Sub btnMoins1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoins1.Click
        btnMoins1Click()
    End Sub

    ''' <summary>
    ''' Sets which controls are usable for the edit state EtatRecordsetMan and the grid selection,
    ''' then applies the gNA_FeuilleTemps restriction last, so it wins. Both the reset branch and
    ''' state 0 clear the in-progress edit values and set the factor back to 1.
    ''' </summary>
    Sub UpdateButtons()

        'Declare variables
        Dim i As Integer


        ' The reset branch runs when not in state 2 and no row is selected, for example on an
        ' empty day in state 0 or in state 1 with no selection. State 2 always takes the Else
        ' branch.
        If EtatRecordsetMan <> 2 AndAlso DataGridView1.SelectedRows.Count = 0 Then

            NoProjetEnCoursModif = 0
            NoActiviteEnCoursModif = 0
            NoteEnCoursModif = ""
            dblFacteurEnCoursModif = 1
            NoRefEnCoursModif = ""
            gRefEnCours = ""
            gNoteEnCours = ""

            For i = 0 To 6

                ListeBtnJour(i).Enabled = True

            Next i

            ' Next is disabled once the last label, index 6, is today or later. This keeps the
            ' user from moving into future weeks.
            If CDate(ListeLblDate(6).Text) >= DateTime.Today Then
                btnSemSuiv.Enabled = False
            Else
                btnSemSuiv.Enabled = True 'S'assurer de ne pas avancer dans le futur
            End If

            ' Previous is disabled once the first label is on or before DateLaPlusLoinPermise.
            If CDate(ListeLblDate(0).Text) <= DateLaPlusLoinPermise Then
                btnSemPrec.Enabled = False
            Else
                btnSemPrec.Enabled = True
            End If

            btnActivite.Enabled = False
            btnQuitter.Enabled = True
            btnMonter.Enabled = False
            btnDescendre.Enabled = False
            btnSupprimer.Enabled = False
            btnEnreg.Enabled = False
            btnAnnuler.Enabled = False
            btnAjusDuree.Enabled = False
            btnDebut.Enabled = False
            btnFin.Enabled = False
            btnFacteur.Enabled = False
            btnNote.Enabled = False
            btnRef.Enabled = False
            btnAnnuler.BackColor = Color.Transparent
            btnEnreg.BackColor = Color.Transparent
            btnAjusDuree.BackColor = Color.Transparent
            btnDebut.BackColor = Color.Transparent
            btnFin.BackColor = Color.Transparent
            btnFacteur.BackColor = Color.Transparent
            btnNote.BackColor = Color.Transparent
            btnRef.BackColor = Color.Transparent
            btnActivite.BackColor = Color.Transparent
            btnAjouter.Enabled = True

        Else

            ' State 1 locks the grid, the days and week navigation, and the quit button, and
            ' highlights save and cancel. Edit buttons not named here keep their earlier state.
            If EtatRecordsetMan = 1 Then
                DataGridView1.Enabled = False
                For i = 0 To 6
                    ListeBtnJour(i).Enabled = False
                Next i

                btnAjouter.Enabled = False
                btnMonter.Enabled = False
                btnDescendre.Enabled = False
                btnEnreg.Enabled = True
                btnEnreg.BackColor = CouleurBtnJour
                btnAnnuler.Enabled = True
                btnAnnuler.BackColor = CouleurBtnJour
                btnSemPrec.Enabled = False
                btnSemSuiv.Enabled = False
                btnQuitter.Enabled = False
                btnQuitter.BackColor = Color.Transparent
                btnSupprimer.Enabled = False
                btnActivite.Enabled = True

            End If

            ' State 2 also locks navigation, and it enables the full set of field buttons for the
            ' entry being edited.
            If EtatRecordsetMan = 2 Then

                DataGridView1.Enabled = False

                For i = 0 To 6
                    ListeBtnJour(i).Enabled = False
                Next i

                btnSemSuiv.Enabled = False
                btnSemPrec.Enabled = False
                btnQuitter.Enabled = False
                btnQuitter.BackColor = Color.Transparent
                btnMonter.Enabled = False
                btnDescendre.Enabled = False
                btnSupprimer.Enabled = False

                btnEnreg.Enabled = True
                btnEnreg.BackColor = CouleurBtnJour

                btnAnnuler.Enabled = True
                btnAnnuler.BackColor = CouleurBtnJour


                btnAjusDuree.Enabled = True
                btnDebut.Enabled = True


                ' The end button stays off until a start time is present, so an end can't be set
                ' before a start.
                If txtDebut.Text = "" Then
                    btnFin.Enabled = False
                Else
                    btnFin.Enabled = True

                End If

                btnFacteur.Enabled = True
                btnNote.Enabled = True
                btnNote.BackColor = Color.Transparent
                btnRef.Enabled = True
                btnRef.BackColor = Color.Transparent
                btnAjouter.Enabled = False

                btnActivite.Enabled = True
            End If

            ' State 0 with a selected row: navigation is open again with the same week rules as
            ' the reset branch, and every row operation is enabled.
            If EtatRecordsetMan = 0 Then

                NoProjetEnCoursModif = 0
                NoActiviteEnCoursModif = 0
                NoteEnCoursModif = ""
                dblFacteurEnCoursModif = 1
                NoRefEnCoursModif = ""
                gRefEnCours = ""
                gNoteEnCours = ""

                DataGridView1.Enabled = True

                For i = 0 To 6

                    ListeBtnJour(i).Enabled = True

                Next i

                If CDate(ListeLblDate(6).Text) >= DateTime.Today Then
                    btnSemSuiv.Enabled = False
                Else
                    btnSemSuiv.Enabled = True  'pour éviter qu'on avance dans le future
                End If

                If CDate(ListeLblDate(0).Text) <= DateLaPlusLoinPermise Then
                    btnSemPrec.Enabled = False
                Else
                    btnSemPrec.Enabled = True
                End If
                btnQuitter.Enabled = True
                btnMonter.Enabled = True
                btnDescendre.Enabled = True
                btnSupprimer.Enabled = True
                btnEnreg.Enabled = False
                btnEnreg.BackColor = Color.Transparent

                btnAnnuler.Enabled = False
                btnAnnuler.BackColor = Color.Transparent
                btnDebut.Enabled = True
                btnFin.Enabled = True
                btnAjusDuree.Enabled = True
                btnFacteur.Enabled = True
                btnNote.Enabled = True
                btnRef.Enabled = True
                btnAjouter.Enabled = True
                btnActivite.Enabled = True
            End If

        End If


        ' Level 3 disables adding, deleting and every field button, whatever the state branches
        ' set. The plus and minus buttons are changed only here in this method.
        If gNA_FeuilleTemps = 3 Then

            btnAjouter.Enabled = False
            btnSupprimer.Enabled = False
            btnAjusDuree.Enabled = False
            btnDebut.Enabled = False
            btnFin.Enabled = False
            btnPlus15.Enabled = False
            btnPlus1.Enabled = False
            btnMoins15.Enabled = False
            btnMoins1.Enabled = False
            btnActivite.Enabled = False
            btnFacteur.Enabled = False
            btnRef.Enabled = False
            btnNote.Enabled = False

            btnPlus15.BackColor = Color.Transparent
            btnPlus1.BackColor = Color.Transparent
            btnMoins15.BackColor = Color.Transparent
            btnMoins1.BackColor = Color.Transparent
            btnAnnuler.BackColor = Color.Transparent
            btnEnreg.BackColor = Color.Transparent
            btnAjusDuree.BackColor = Color.Transparent
            btnDebut.BackColor = Color.Transparent
            btnFin.BackColor = Color.Transparent
            btnFacteur.BackColor = Color.Transparent
            btnNote.BackColor = Color.Transparent
            btnRef.BackColor = Color.Transparent
            btnActivite.BackColor = Color.Transparent

        End If

    End Sub

    ''' <summary>
    ''' Sets the start to the adjusted time and recomputes the duration. A first edit in state 0
    ''' switches to state 1.
    ''' </summary>
    Private Sub btnDebut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebut.Click
        ' No type is given, so these variables are Object and hold whole seconds since midnight.
        Dim TimeDebSec, TimeFinSec, TimeDureeSec


        txtDebut.Text = txtTemps.Text

        If txtFin.Text = "" Then
            ' With no end yet, the end takes the start value, which gives a duration of zero.
            txtFin.Text = txtDebut.Text
        End If

        ' Only hours and minutes count: 08:15 gives 8*3600 + 15*60 = 29700 seconds.
        TimeDebSec = (CDate(txtDebut.Text).Hour * 3600) + (CDate(txtDebut.Text).Minute * 60)

        TimeFinSec = (CDate(txtFin.Text).Hour * 3600) + (CDate(txtFin.Text).Minute * 60)

        TimeDureeSec = TimeFinSec - TimeDebSec

        If TimeDureeSec < 0 Then
            ' A negative difference means the span crosses midnight. Start 22:30 (81000) and end
            ' 01:15 (4500) give 4500 + (86400 - 81000) = 9900 seconds, which is 2 h 45.
            TimeDureeSec = TimeFinSec + (86400 - TimeDebSec)
        End If

        ' Keeps the first five characters of ConvIntTime's text, trimmed.
        txtDuree.Text = Trim(Mid(CStr(ConvIntTime(0, 0, TimeDureeSec, False)), 1, 5))

        If txtDebut.Text <> "" Then
            btnFin.Enabled = True
        Else
            btnFin.Enabled = False
        End If

        ' Only the move from state 0 notes the values before editing and switches to state 1. A
        ' later click while already editing leaves the noted values as they are.
        If EtatRecordsetMan = 0 Then

            EtatRecordsetMan = 1
            NoterValeursAvantModifEnreg()
            UpdateButtons()

        End If

    End Sub

End Class
