Imports System.Drawing
Imports System.Reflection
Imports SelsaTor

''' <summary>
''' The time sheet: from the employee's photo, through the PIN and the messages, to the
''' lines entered, saved, warned about and locked once invoiced.
''' </summary>
Public Class FeuilleTempsTests

    ''' <summary>
    ''' The program's default form instances. Setting one to Nothing makes the next read build a
    ''' fresh form, which is how each test gets a newly loaded time sheet or dialog.
    ''' </summary>
    Private Shared ReadOnly Forms As SelsaTor.My.MyProject.MyForms = SelsaTor.My.MyProject.Forms
    ''' <summary>
    ''' Holds the exception that Agir caught inside a dialog callback until Verifier rethrows it.
    ''' xUnit builds a new instance of the class for each test, so it starts as Nothing every time.
    ''' </summary>
    Private erreur As Exception

    ''' <summary>Shift with an 8-hour day, Marie (cost 20/h, rate 50/h), a client and two projects of two clients.</summary>
    Private Shared Function Base(Optional nip As String = "") As TestDatabase
        ' Makes a new database on each call. The two globals below send every ExecuteQuery and the
        ' program's own queries to it, so they must be set before any insert.
        Dim db As New TestDatabase
        gsServeurDBase = TestDatabase.Serveur
        sCheminData = db.Dossier
        ' The 'Jour' shift gets a cut-off day of 1 and a warning threshold of 8 hours, so a 9-hour
        ' day raises a type 1 warning.
        ExecuteQuery("UPDATE Quarts SET quJrCoupure = 1, quGenAvertJour = 8 WHERE quNom = 'Jour'")
        ' The PIN is spliced into the SQL as given. Employee 1 costs 20 an hour and bills 50, so
        ' 2.5 hours give a cost of 50 and an employee-rate sale of 125.
        ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom, emNIP, emSalCoutant, emTauxHoraireFacturation, emNoQuart) VALUES ('007', 'Marie', 'Tremblay', '" & nip & "', 20, 50, 1)")
        ExecuteQuery("INSERT INTO Clients (clNom, clAdresse, clVille) VALUES ('Bouchard inc.', '12 rue Principale', 'Québec')")
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Gagnon')")
        ' Activity 1 of this project type is 'Chantier', billed at 80 an hour, so 2.5 hours on it
        ' sell for 200. The CO abbreviation with project number 12 is displayed as CO000012.
        ExecuteQuery("INSERT INTO TypeProjets (tpDescrAbr, tpDescription, tpCodeActif, tpDescrCode0, tpDescrCode1, tpCode1TauxFacturation) VALUES ('CO', 'Construction', 1, 'Plans', 'Chantier', 80)")
        ' Project 12 belongs to client 1 and project 34 to client 2, so the client stored on a
        ' line follows the project picked.
        ExecuteQuery("INSERT INTO Projets (pjNoProjet, pjNumero, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (12, 'P-12', 'Garage', 1, 1)")
        ExecuteQuery("INSERT INTO Projets (pjNoProjet, pjNumero, pjDescription, pjNoClient, pjNoTypeProjet) VALUES (34, 'P-34', 'Remise', 2, 1)")
        ' Reloads the compilation rules from the database just created, once the paths and the
        ' inserts are in place.
        ChargerReglesCompil()
        ' The default start time. A line whose start is taken without moving the hour box begins
        ' at 08:00, as the first test's stored etDebut shows.
        Module1.g2HreDebutParDefaut = #8:00:00 AM#
        Return db
    End Function

    ''' <summary>
    ''' The back colour a grid row is expected to carry when its times overlap another line.
    ''' </summary>
    Private Shared ReadOnly CouleurRouge As Color = Color.IndianRed

    ''' <summary>The time sheet as the photo opens it, but left open for the test to click.</summary>
    Private Shared Function Ouvrir(noEmpl As Integer) As Frm_FeuilleTemps
        ' Sets the employee whose sheet opens. Show returns at once rather than blocking, so the
        ' test drives the form directly and must Close it afterwards.
        gNoEmplEnCours = noEmpl
        Forms.Frm_FeuilleTemps = Nothing
        Forms.Frm_FeuilleTemps.Show()
        Return Forms.Frm_FeuilleTemps
    End Function

    ''' <summary>
    ''' Acts on a dialog once its modal loop runs, so that the dialogs it opens get answered too. A
    ''' failure closes the dialog and is thrown again by Verifier.
    ''' </summary>
    Private Sub Agir(f As Form, action As Action)
        ' BeginInvoke defers the action until the dialog's message loop pumps. By then ShowDialog
        ' has started, and any dialog the action opens is met by the Repondeur in turn.
        f.BeginInvoke(Sub()
                          Try
                              action()
                          Catch ex As Exception
                              ' Closing the dialog lets its modal loop return so the test does not
                              ' hang; the exception waits in erreur.
                              erreur = ex
                              f.Close()
                          End Try
                      End Sub)
    End Sub

    Private Sub Verifier()
        ' Wrapping keeps the original exception and its stack as InnerException. Call this after
        ' each click that may have opened answered dialogs.
        If erreur IsNot Nothing Then Throw New Exception("Dans un dialogue", erreur)
    End Sub

    ''' <summary>Frm_SelProjet answers with the project typed on its keypad, Frm_SelActivite with its activity.</summary>
    Private Function ChoisirProjet(r As Repondeur, touches As String, activite As Integer) As Repondeur
        ' Register these handlers before the click that opens the picker. Each character clicks
        ' btnChiffre plus that character. With no keys only OK is clicked, which gives CO000012 in
        ' the first test, while "3" leads to the second project row in the overlap test.
        Return r.Sur("Frm_SelProjet", Sub(p) Agir(p, Sub()
                                                         Dim sp = CType(p, Frm_SelProjet)
                                                         For Each c In touches
                                                             CType(sp.GroupBoxClavier.Controls("btnChiffre" & c), Button).PerformClick()
                                                         Next
                                                         sp.btnOK.PerformClick()
                                                     End Sub)) _
                .Sur("Frm_SelActivite", Sub(a) Agir(a, Sub()
                                                           ' Activity n ticks RadBtnActivite n. Here 1 is
                                                           ' 'Chantier', and 0 is stored as code 0 in the
                                                           ' daily-mode test.
                                                           CType(a.Controls("RadBtnActivite" & activite), RadioButton).Checked = True
                                                           CType(a, Frm_SelActivite).btnOK.PerformClick()
                                                       End Sub))
    End Function

    ''' <summary>Brings the hour box to hh:mm with the +15 and -15 buttons.</summary>
    Private Shared Sub Heure(f As Frm_FeuilleTemps, cible As String)
        ' Makes at most 96 quarter-hour clicks, one full day, so an unreachable target cannot loop
        ' forever. Text is compared as times through CDate; from 08:00 to 10:30 takes ten clicks
        ' of +15.
        For k = 1 To 96
            If f.txtTemps.Text = cible Then Exit Sub
            If CDate(f.txtTemps.Text) < CDate(cible) Then f.btnPlus15.PerformClick() Else f.btnMoins15.PerformClick()
        Next
    End Sub

    ''' <summary>A new line on the project typed, from debut to fin, saved.</summary>
    Private Sub Ligne(f As Frm_FeuilleTemps, r As Repondeur, projet As String, debut As String, fin As String)
        ' The picker handlers go in before btnAjouter, whose click opens them. Verifier then
        ' surfaces any dialog failure before the hour box is touched.
        ChoisirProjet(r, projet, 1)
        f.btnAjouter.PerformClick()
        Verifier()
        Heure(f, debut)
        ' Start and end are each read from the hour box when their button is clicked, so the box
        ' is moved before each one.
        f.btnDebut.PerformClick()
        Heure(f, fin)
        f.btnFin.PerformClick()
        f.btnEnreg.PerformClick()
    End Sub

    Private Shared Sub Evenement(c As Control, nom As String, e As EventArgs)
        ' Finds the protected On... handler whose single parameter matches the runtime type of e
        ' and calls it, raising the grid event as a mouse would.
        c.GetType().GetMethod(nom, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    <Fact>
    Public Sub LaPhotoDemandeLeNipJusquAuBonMontreLesMessagesPuisLaFeuilleEnregistreUneLigne()
        ' The stored PIN is ab12. The first keypad try, AB21, is refused and AB12 is accepted, so
        ' the PIN dialog opens twice and dequeues one try each time.
        Dim db = Base(nip:="ab12")
        ExecuteQuery("INSERT INTO Messages (mesDateCreation, mesMessage) VALUES (CURRENT_TIMESTAMP, 'Réunion lundi à 8 h')")
        ' Links message 1 to employee 1, Marie, so it is shown after the PIN and marked as read.
        ExecuteQuery("INSERT INTO MessagesEmpl (mempNoMessage, mempNoEmpl) VALUES (1, 1)")
        Dim essais As New Queue(Of String)({"AB21", "AB12"})
        Dim message = ""
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The time sheet access level for this test. Finally puts back 4, the level the other
        ' tests run with.
        gNA_FeuilleTemps = 2
        Try
            ' As a French user's machine runs it.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-CA")
            Using r As New Repondeur
                r.Sur("Frm_InputNIP", Sub(n) Agir(n, Sub()
                                                         Dim fn = CType(n, Frm_InputNIP)
                                                         For Each c In essais.Dequeue()
                                                             CType(fn.GroupBoxClavier.Controls(If(Char.IsDigit(c), "btnChiffre", "btnLettre") & c), Button).PerformClick()
                                                         Next
                                                         fn.btnOK.PerformClick()
                                                     End Sub))
                r.Sur("Frm_AffMessage", Sub(m) Agir(m, Sub()
                                                           message = CType(m, Frm_AffMessage).txtMessage.Text
                                                           CType(m, Frm_AffMessage).btnOK.PerformClick()
                                                       End Sub))
                ' No keys and activity 1 give project CO000012, activity Chantier and factor
                ' Simple, as asserted once Ajouter is clicked.
                ChoisirProjet(r, "", 1)
                ' Here the program itself opens the sheet from the photo as a dialog, so its
                ' actions go through Agir like the other dialogs.
                r.Sur("Frm_FeuilleTemps", Sub(ft) Agir(ft, Sub()
                                                              Dim f = CType(ft, Frm_FeuilleTemps)
                                                              Assert.Equal("007 - Marie Tremblay", f.Lbl_Empl.Text)
                                                              f.btnAjouter.PerformClick()
                                                              Assert.Equal({"CO000012", "Chantier", "Simple"}, {f.txtNoProjet.Text, f.txtActivite.Text, f.txtFacteur.Text})
                                                              f.btnDebut.PerformClick()
                                                              ' The +1 and -1 clicks bring the box back to 10:30,
                                                              ' so the line runs from 08:00 to 10:30, a duration
                                                              ' of 02:30.
                                                              Heure(f, "10:30")
                                                              f.btnPlus1.PerformClick()
                                                              f.btnMoins1.PerformClick()
                                                              f.btnFin.PerformClick()
                                                              Assert.Equal("02:30", f.txtDuree.Text)
                                                              f.btnEnreg.PerformClick()
                                                              ' Under fr-CA the decimal separator is a comma,
                                                              ' hence 2,500 for both the day and the week, which
                                                              ' hold only this line.
                                                              Assert.Equal({"2,500", "2,500"}, {f.txtHresJour.Text, f.txtHresSem.Text})
                                                              ' Quitting closes the sheet so the chain of modal
                                                              ' dialogs unwinds back into the click below.
                                                              f.btnQuitter.PerformClick()
                                                          End Sub))
                Using p As New Poste(db.Dossier)
                    Dim main = p.Demarrer()
                    ' Raises the protected OnMouseClick of the first employee photo. Every dialog
                    ' above runs and is answered inside this one call.
                    GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.PicBoxes(0), {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                End Using
                Verifier()
                ' The only message box is the one refusing the first PIN.
                Assert.Equal({"Le NIP saisi est invalide!"}, r.Messages)
            End Using
        Finally
            gNA_FeuilleTemps = 4
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Contains("Réunion lundi à 8 h", message)
        ' Reading the message sets mempLu to 1 and fills mempDateLu.
        Assert.Equal({1S, True}, {TestDatabase.Lire("SELECT mempLu FROM MessagesEmpl")(0)(0), Not IsDBNull(TestDatabase.Lire("SELECT mempDateLu FROM MessagesEmpl")(0)(0))})
        Dim l = TestDatabase.Lire("SELECT etNoProjets, etNoClient, etNoCodeActivite, etDuree, etDureeDix, etFacteurTemps, etCout, etVendant, etVendantSelonTauxEmpl, etDebut, etFin FROM EnregTemps")
        Assert.Equal(1, l.Count)
        ' Project, client and activity are all 1, with 2.5 hours at factor 1. Cost is 20 x 2.5 =
        ' 50, the activity-rate sale 80 x 2.5 = 200 and the employee-rate sale 50 x 2.5 = 125,
        ' from 08:00 to 10:30 today.
        Assert.Equal(New Object() {1, 1, 1, "02:30", 2.5D, 1D, 50D, 200D, 125D, Today.AddHours(8), Today.AddHours(10.5)}, l(0).ItemArray)
    End Sub

    <Fact>
    Public Sub UneJourneeTropLongueEtDesTempsQuiSeChevauchentSontSignalesPuisEffaces()
        Base()
        Dim f = Ouvrir(1)
        Try
            Using r As New Repondeur
                ' Nine hours exceed the shift's 8-hour threshold, so a type 1 warning naming 9
                ' hres is stored.
                Ligne(f, r, "", "08:00", "17:00")
                Assert.Equal({"Trop de temps a été inscrit pour cette journée (9 hres)"}, TestDatabase.Lire("SELECT avMessage FROM Avertissements WHERE avTypeAvert = 1").Cast(Of DataRow).Select(Function(a) a(0)))
                ' The second line, on the other project typed on the keypad, starts before the first ends.
                Ligne(f, r, "3", "16:00", "17:30")
                Verifier()
                ' The second line is on the second project, and the grid shows both lines.
                Assert.Equal({2, 2}, {CInt(TestDatabase.Lire("SELECT etNoProjets FROM EnregTemps WHERE etNoSeq = 2")(0)(0)), f.DataGridView1.RowCount})
                Assert.Equal(CouleurRouge, f.DataGridView1.Rows(1).DefaultCellStyle.BackColor)
                Dim l = TestDatabase.Lire("SELECT avTypeAvert, avNoEnregTemps, avDateDebutPeriodeProbleme FROM Avertissements ORDER BY avTypeAvert")
                ' Ordered by type, the second warning is type 3, tied to the second time line and
                ' dated today, beside the type 1 warning for the day.
                Assert.Equal(New Object() {3S, 2, Today}, l(1).ItemArray)
                ' Its start moved to 17:00 in the time picker opened from the grid is saved at once.
                r.Sur("Frm_ModifHeureFeuilleTemps", Sub(h) Agir(h, Sub()
                                                                       CType(h, Frm_ModifHeureFeuilleTemps).DateTimePicker1.Value = Today.AddHours(17)
                                                                       CType(h, Frm_ModifHeureFeuilleTemps).btnOK.PerformClick()
                                                                   End Sub))
                ' A mouse-up on column 4 of row 1 comes first, as a real double-click would send
                ' it, then the double-click that opens the time picker. Column 4 holds the start.
                Evenement(f.DataGridView1, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(4, 1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                Evenement(f.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(4, 1))
                Verifier()
                ' Starting at 17:00 and still ending at 17:30, the second line now lasts 0.5 hour.
                Assert.Equal({Today.AddHours(17), 0.5D}, TestDatabase.Lire("SELECT etDebut, etDureeDix FROM EnregTemps WHERE etNoSeq = 2")(0).ItemArray)
                ' The overlap warning is gone. The day still totals 9 hours, so the type 1 warning
                ' stays.
                Assert.Equal({1S}, TestDatabase.Lire("SELECT avTypeAvert FROM Avertissements").Cast(Of DataRow).Select(Function(a) a(0)))
                ' Once the long line is deleted the day is back under its limit.
                f.btnMonter.PerformClick()
                Assert.Equal("08:00", f.txtDebut.Text)
                f.btnSupprimer.PerformClick()
                Assert.Equal({"Êtes-vous certain de vouloir supprimer la ligne en cours?"}, r.Messages)
                Assert.Equal(0, TestDatabase.Lire("SELECT avNoSeq FROM Avertissements").Count)
                ' Only the half-hour line is left, under the limit, so no warning remains.
                Assert.Equal({"0.500", 1}, {f.txtHresJour.Text, TestDatabase.Lire("SELECT etNoSeq FROM EnregTemps").Count})
            End Using
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UneLigneFactureeNeSeModifieNiNeSeSupprime()
        Base()
        ' Inserts a line already invoiced (invoice 7) straight into the table, using the program's
        ' own date literals.
        ExecuteQuery("INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoClient, etNoCodeActivite, etDebut, etFin, etDuree, etDureeDix, etNoFacture) VALUES (1, 1, 1, 1, " &
                     FormatDateDBase(Today.AddHours(8), "") & ", " & FormatDateDBase(Today.AddHours(9), "") & ", '01:00', 1, 7)")
        Dim f = Ouvrir(1)
        Try
            Using r As New Repondeur
                ' The factor changes on screen to Et demi, but the save that follows is refused.
                f.btnFacteur.PerformClick()
                Assert.Equal("Et demi", f.txtFacteur.Text)
                f.btnEnreg.PerformClick()
                ' This delete, clicked while the change is pending, adds no message. After
                ' Annuler, the next delete is refused.
                f.btnSupprimer.PerformClick()
                f.btnAnnuler.PerformClick()
                f.btnSupprimer.PerformClick()
                Assert.Equal({"Impossible de modifier cet enregistrement car il est déjà facturé.",
                              "Impossible de supprimer cet enregistrement car il est déjà facturé."}, r.Messages)
            End Using
            Dim l = TestDatabase.Lire("SELECT COUNT(*), MAX(etFacteurTemps) FROM EnregTemps")(0)
            ' The table still holds one line, and its factor is still 1.
            Assert.Equal({1D, 1D}, {CDec(l(0)), CDec(l(1))})
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EnModeJournalierLaDureeSeulePasseAuJourChoisiDeLaSemainePrecedente()
        Base()
        ' Daily insertion mode: lines carry only a duration, and the sheet shows GroupBox2 instead
        ' of GroupBox1.
        ExecuteQuery("UPDATE ReglesCompil SET rcModeInsertionTemps = 1")
        Dim f = Ouvrir(1)
        Try
            Using r As New Repondeur
                Assert.Equal({False, True}, {f.GroupBox1.Visible, f.GroupBox2.Visible})
                f.btnSemPrec.PerformClick()
                ' Jour1 of the previous week, which the final assertion places on that week's
                ' Monday.
                f.btnJour1.PerformClick()
                ' OK with no activity ticked cancels the new line.
                Forms.Frm_SelActivite = Nothing
                ChoisirProjet(r, "", 0).Sur("Frm_SelActivite", Sub(a) Agir(a, Sub() CType(a, Frm_SelActivite).btnOK.PerformClick()))
                f.btnAjouter.PerformClick()
                Verifier()
                ' The project is cleared and Ajouter is enabled again, so no line was started.
                Assert.Equal({"", "True"}, {f.txtNoProjet.Text, f.btnAjouter.Enabled.ToString})
                ' Activity 0 this time, stored as code 0.
                ChoisirProjet(r, "", 0)
                f.btnAjouter.PerformClick()
                r.Sur("Frm_ModifHeureFeuilleTemps", Sub(h) Agir(h, Sub()
                                                                       ' The picker's time of day serves as the duration:
                                                                       ' 1.75 hours, shown as 01:45.
                                                                       CType(h, Frm_ModifHeureFeuilleTemps).DateTimePicker1.Value = Today.AddHours(1.75)
                                                                       CType(h, Frm_ModifHeureFeuilleTemps).btnOK.PerformClick()
                                                                   End Sub))
                f.btnAjusDuree.PerformClick()
                f.btnEnreg.PerformClick()
                Verifier()
                Assert.Empty(r.Messages)
                ' No start time is shown in this mode.
                Assert.Equal({"N/A", "01:45", "1.750"}, {f.txtDebut.Text, f.txtDuree.Text, f.txtHresJour.Text})
                ' The line of Monday 00:00 is not Sunday's.
                f.btnJour0.PerformClick()
                ' Jour0, the day before that Monday, shows no line, because the line sits at
                ' Monday 00:00.
                Assert.Equal({"0", "0.000"}, {f.DataGridView1.RowCount.ToString, f.txtHresJour.Text})
                f.btnSemSuiv.PerformClick()
                Assert.Equal("0.000", f.txtHresSem.Text)
            End Using
        Finally
            f.Close()
        End Try
        ' Weekday counts Sunday as 1, so this gives the Monday of the previous week. On a
        ' Wednesday (4) it is 1 - 4 - 6 = 9 days back.
        Dim lundi = Today.AddDays(1 - Weekday(Today) - 6)
        ' Start and end are both that Monday at midnight, with duration 01:45 or 1.75, activity
        ' code 0 and insertion mode 1.
        Assert.Equal(New Object() {lundi, lundi, "01:45", 1.75D, 0, 1S}, TestDatabase.Lire("SELECT etDebut, etFin, etDuree, etDureeDix, etNoCodeActivite, etModeInsertionTemps FROM EnregTemps")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub EnLectureSeuleLaFeuilleSeConsulteSansSeModifier()
        Base()
        ExecuteQuery("INSERT INTO EnregTemps (etNoEmployes, etNoProjets, etNoClient, etDebut, etFin, etDuree, etDureeDix) VALUES (1, 1, 1, " &
                     FormatDateDBase(Today.AddHours(8), "") & ", " & FormatDateDBase(Today.AddHours(9), "") & ", '01:00', 1)")
        ' Access level 3 makes the sheet read only; Finally restores 4.
        gNA_FeuilleTemps = 3
        Dim f = Ouvrir(1)
        Try
            Assert.Equal("CO000012", f.txtNoProjet.Text)
            Assert.Equal({False, False, False, False, False, False, True, True},
                         {f.btnAjouter.Enabled, f.btnSupprimer.Enabled, f.btnDebut.Enabled, f.btnPlus15.Enabled, f.btnFacteur.Enabled, f.btnNote.Enabled, f.btnDescendre.Enabled, f.btnQuitter.Enabled})
            ' Nor does a double-click on its start time open the time picker that saves it.
            Using r As New Repondeur
                r.Sur("Frm_ModifHeureFeuilleTemps", Sub(h) Agir(h, Sub()
                                                                       CType(h, Frm_ModifHeureFeuilleTemps).DateTimePicker1.Value = Today.AddHours(10)
                                                                       CType(h, Frm_ModifHeureFeuilleTemps).btnOK.PerformClick()
                                                                   End Sub))
                ' Whether or not the picker opens, the stored start must remain 08:00.
                Evenement(f.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(4, 0))
            End Using
            Assert.Equal(Today.AddHours(8), TestDatabase.Lire("SELECT etDebut FROM EnregTemps")(0)(0))
        Finally
            gNA_FeuilleTemps = 4
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnEmployeSansQuartEnregistreEtSupprimeSesLignesSansAvertissement()
        Base()
        ' Paul has no emNoQuart, so his sheet has no shift to raise warnings from.
        ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom, emSalCoutant) VALUES ('008', 'Paul', 'Roy', 20)")
        Dim f = Ouvrir(2)
        Try
            Using r As New Repondeur
                Ligne(f, r, "", "08:00", "17:00")
                Ligne(f, r, "", "17:00", "18:00")
                Verifier()
                ' Ten hours in the day, both lines saved, and no warning at all.
                Assert.Equal({2, 0}, {TestDatabase.Lire("SELECT etNoSeq FROM EnregTemps").Count, TestDatabase.Lire("SELECT avNoSeq FROM Avertissements").Count})
                ' Deletes the current line, the last one saved (17:00 to 18:00), leaving nine
                ' hours.
                f.btnSupprimer.PerformClick()
                Assert.Equal({"Êtes-vous certain de vouloir supprimer la ligne en cours?"}, r.Messages)
                Assert.Equal({"9.000", 1}, {f.txtHresJour.Text, TestDatabase.Lire("SELECT etNoSeq FROM EnregTemps").Count})
            End Using
        Finally
            f.Close()
        End Try
    End Sub

End Class
