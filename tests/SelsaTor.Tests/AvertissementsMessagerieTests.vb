Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports SelsaTor

''' <summary>
''' Warnings (Frm_Avertissements and the main window's background checks) and messages to the
''' employees (Frm_Messagerie, Frm_MessagerieAjoutModif, Frm_SelEmployes, SendSMS).
''' </summary>
Public Class AvertissementsMessagerieTests
    Implements IDisposable

    ''' <summary>
    ''' A shared reference to the program's default form instances. Setting one of them to Nothing
    ''' closes and disposes it, and the next read of that property builds a new form, so each test
    ''' starts from fresh forms.
    ''' </summary>
    Private Shared ReadOnly Forms As SelsaTor.My.MyProject.MyForms = SelsaTor.My.MyProject.Forms

    ' The main window's timers stop with it; mConn keeps the connection string it was first given.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new instance of this class for each test and disposes it afterwards. The
        ' main window is therefore never carried from one test into the next.
        Forms.Frm_Main = Nothing
        gConnexionOK = False
        ' Emptied so that the next test's BaseDuProgramme can hand mConn the string of its own
        ' database.
        mConn.ConnectionString = ""
    End Sub

    ''' <summary>
    ''' Points the program's globals at a new TestDatabase: the server, the data and application
    ''' folders (where config.cfg is later read), and the connection, which is then marked good.
    ''' Callers here ignore the returned object and rely only on these globals.
    ''' </summary>
    Private Shared Function BaseDuProgramme() As TestDatabase
        Dim db As New TestDatabase
        gsServeurDBase = TestDatabase.Serveur
        sCheminData = db.Dossier
        sCheminApp = db.Dossier
        mConn.ConnectionString = ConnStr
        gConnexionOK = True
        Return db
    End Function

    Private Shared Function Valeur(sql As String) As Object
        ' The first column of the first row. Callers use it for one-value queries such as MAX,
        ' COUNT or a single field.
        Return TestDatabase.Lire(sql)(0)(0)
    End Function

    ' An employee with a department, a post and a shift (weekly minimum of minSem hours, cut-off
    ' on jrCoupure at midnight); returns emNoSeq.
    Private Shared Function Employe(noEmpl As String, courriel As String, Optional minSem As Integer = 40, Optional jrCoupure As Integer = 2, Optional nip As String = "") As Integer
        ' Each call also inserts its own department, post and shift, so two employees made here
        ' never share a shift. The MAX subqueries below then pick up these new rows.
        ExecuteQuery("INSERT INTO Departements (deDescription) VALUES ('Atelier')")
        ExecuteQuery("INSERT INTO Postes (poDescription) VALUES ('Soudeur')")
        ExecuteQuery("INSERT INTO Quarts (quNom, quJrCoupure, quHreCoupure, quGenAvertSem) VALUES ('Jour', " & jrCoupure & ", '00:00:00', " & minSem & ")")
        ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom, emCourriel, emSMS_Phone, emSMS_Carrier, emNIP, emNoDepartement, emNoPoste, emNoQuart) VALUES ('" & noEmpl & "', 'Prénom" & noEmpl & "', 'Nom', '" & courriel & "', '555" & noEmpl & "', '@sms.example', '" & nip & "', (SELECT MAX(deNoSeq) FROM Departements), (SELECT MAX(poNoSeq) FROM Postes), (SELECT MAX(quNoSeq) FROM Quarts))")
        ' The employee just inserted is taken to be the one with the highest emNoSeq.
        Return CInt(Valeur("SELECT MAX(emNoSeq) FROM Employes"))
    End Function

    Private Shared Sub Temps(noEmp As Integer, debut As Date, heures As Integer)
        ' One record of `heures` hours from debut, with etDureeDix equal to the same count and a
        ' time factor of 1. For example, Temps(emp, day + 8h, 10) runs from 08:00 to 18:00.
        ExecuteQuery("INSERT INTO EnregTemps (etNoEmployes, etDebut, etFin, etDureeDix, etFacteurTemps) VALUES (" & noEmp & ", " & FormatDateDBase(debut, "") & ", " & FormatDateDBase(debut.AddHours(heures), "") & ", " & heures & ", 1)")
    End Sub

    ' A user's click on a grid row: the row alone selected, then the grid's own mouse-up event.
    Private Shared Sub CliquerLigne(grille As DataGridView, ligne As Integer)
        ' The row is selected before the event is raised, so the form's mouse-up handler finds it
        ' as the current selection. The args give column 0 of that row, point (1, 1), and one
        ' left-button click.
        grille.ClearSelection()
        grille.Rows(ligne).Selected = True
        Declencher(grille, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, ligne, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
    End Sub

    Private Shared Sub Declencher(c As Control, methode As String, args As EventArgs)
        ' Looks up the protected On... method taking exactly the args' type, then invokes it to
        ' raise the event as real input would. If no such method exists, GetMethod returns Nothing
        ' and the call throws, failing the test.
        c.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(c, {args})
    End Sub

    ' A user's typing: each key goes to the control's window procedure, as the keyboard's messages do.
    Private Shared Sub Taper(c As Control, texte As String)
        ' Focus comes first so the control receives the keys. c.Handle forces a window handle to
        ' exist if there is none yet.
        c.Focus()
        ' The method is taken from Control, but Invoke on c runs c's own override of WndProc. The
        ' three messages carry the character's code as wParam.
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each ch In texte
            For Each msg In {&H100, &H102, &H101} ' WM_KEYDOWN, WM_CHAR, WM_KEYUP
                wndProc.Invoke(c, {Message.Create(c.Handle, msg, New IntPtr(AscW(ch)), IntPtr.Zero)})
            Next
        Next
    End Sub

    Private Shared Function Trouver(Of T As Control)(f As Form, nom As String) As T
        ' Searches nested containers too. An empty result makes the (0) index throw, so a misspelt
        ' name fails the test at once.
        Return CType(f.Controls.Find(nom, True)(0), T)
    End Function

    ' ====================================================================
    ' Background checks of the main window (jobs.md 39)
    ' ====================================================================

    <Fact>
    Public Sub UneSemaineSousLeMinimumDuQuartEstAvertieJusquaCeQueLesHeuresSoientEntrees()
        BaseDuProgramme()
        ' The cut-off is today's weekday: the last complete week starts seven days ago.
        Dim debut = Date.Today.AddDays(-7)
        ' Weekday gives 1 to 7, so the shift's cut-off day is today, as the comment above
        ' requires. The second employee's shift has a weekly minimum of 0.
        Dim emp = Employe("1", "a@example.com", 40, Weekday(Date.Today))
        Dim sansMinimum = Employe("2", "b@example.com", 0, Weekday(Date.Today))
        ' Ten hours on the day after debut, below the 40-hour minimum.
        Temps(emp, debut.AddDays(1).AddHours(8), 10)
        ' Type 2 warnings only, newest period first, so r(0) is the week starting at debut.
        Dim avert = Function(n As Integer) TestDatabase.Lire("SELECT avMessage, avDateDebutPeriodeProbleme FROM Avertissements WHERE avTypeAvert = 2 AND avNoEmpl = " & n & " ORDER BY avDateDebutPeriodeProbleme DESC")

        Forms.Frm_Main.VerifAvertSemaine()
        ' Run twice: the count of three below shows that the second run adds no duplicate
        ' warnings.
        Forms.Frm_Main.VerifAvertSemaine()

        ' Three weeks are checked: the one with too few hours and the two before it, without time.
        Dim r = avert(emp)
        Assert.Equal(3, r.Count)
        Assert.Equal(debut, CDate(r(0)(1)))
        Assert.StartsWith("Trop peu de temps a été inscrit pour la semaine débutant le ", CStr(r(0)(0)))
        ' The message quotes the ten hours that were entered.
        Assert.Contains("(10", CStr(r(0)(0)))
        Assert.StartsWith("Aucun temps n'a été inscrit", CStr(r(1)(0)))
        Assert.Equal(debut.AddDays(-14), CDate(r(2)(1)))
        ' A minimum of 0 never raises a weekly warning.
        Assert.Equal(0, avert(sansMinimum).Count)

        ' Thirty more hours bring the week to 40, the minimum. After the next check that week's
        ' warning is gone, and the newest one left is the week before.
        Temps(emp, debut.AddDays(2).AddHours(8), 30)
        Forms.Frm_Main.VerifAvertSemaine()
        r = avert(emp)
        Assert.Equal(2, r.Count)
        Assert.Equal(debut.AddDays(-7), CDate(r(0)(1)))
    End Sub

    <Fact>
    Public Sub LeBoutonDesAvertissementsClignoteTantQuUnAvertissementNEstPasVerifie()
        BaseDuProgramme()
        Dim emp = Employe("1", "a@example.com")
        ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, avDateDebutPeriodeProbleme, avMessage) VALUES (" & emp & ", 1, CURRENT_TIMESTAMP, 'Trop')")
        Dim main = Forms.Frm_Main

        ' One unverified warning is enough to start the flashing timer.
        main.VerifAvert()
        Assert.True(main.TimerAvertFlash.Enabled)

        ExecuteQuery("UPDATE Avertissements SET avIndVerif = 1")
        ' The button is painted red first, so the assertion below shows that VerifAvert itself
        ' puts the colour back.
        main.ToolStripButton6.BackColor = Color.Red
        main.VerifAvert()
        Assert.False(main.TimerAvertFlash.Enabled)
        Assert.Equal(SystemColors.Control, main.ToolStripButton6.BackColor)
    End Sub

    ' ====================================================================
    ' The warnings list (jobs.md 38)
    ' ====================================================================

    <Fact>
    Public Sub LesAvertissementsSeFiltrentSeMarquentSeSupprimentEtRappellentLEmploye()
        BaseDuProgramme()
        Dim emp = Employe("1", "a@example.com")
        For Each m In {"Premier", "Second"}
            ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, avDateDebutPeriodeProbleme, avMessage) VALUES (" & emp & ", 1, '2024-03-04 08:00:00', '" & m & "')")
        Next
        ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, avDateDebutPeriodeProbleme, avMessage, avIndVerif) VALUES (" & emp & ", 1, '2024-03-05 08:00:00', 'Vu', 1)")
        ' Config slots 18 and 19 set the list to show unverified warnings only, hence two rows
        ' instead of three.
        gs18ChkBox_AvertIndNonVerif = 1 : gs19ChkBox_AvertIndVerif = 0
        Dim verifie = Function(m As String) CInt(Valeur("SELECT avIndVerif FROM Avertissements WHERE avMessage = '" & m & "'"))

        Using r As New Repondeur(DialogResult.No)
            Dim f = Forms.Frm_Avertissements
            f.Show()
            Dim grille = f.DataGridView1
            Assert.Equal(2, grille.Rows.Count)
            ' Finds a row by the warning text, which sits in column 6. Rows are looked up by text
            ' because their order can change after each action.
            Dim ligneDe = Function(m As String) grille.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells(6).Value) = m).Index

            CliquerLigne(grille, ligneDe("Premier"))
            ' Once marked verified, the warning leaves the unverified-only list.
            f.btnMarquerVerifie.PerformClick()
            Assert.Equal(1, verifie("Premier"))
            Assert.Equal(1, grille.Rows.Count)

            ' Ticking "verified" shows all three and is kept in slot 19 when the list closes.
            Declencher(f.ChkBox_Verifies, "OnClick", EventArgs.Empty)
            Assert.Equal(3, grille.Rows.Count)
            ' Column 7 is kept hidden after the list reloads.
            Assert.False(grille.Columns(7).Visible)
            CliquerLigne(grille, ligneDe("Vu"))
            f.btnMarquerNonVerifie.PerformClick()
            Assert.Equal(0, verifie("Vu"))

            ' The first answer is No: nothing is deleted; then Yes.
            CliquerLigne(grille, ligneDe("Second"))
            f.btnSupprimer.PerformClick()
            Assert.Equal(3, grille.Rows.Count)
            CliquerLigne(grille, ligneDe("Second"))
            f.btnSupprimer.PerformClick()
            Assert.Equal(2, grille.Rows.Count)
            Assert.Equal(0, CInt(Valeur("SELECT COUNT(*) FROM Avertissements WHERE avMessage = 'Second'")))

            CliquerLigne(grille, ligneDe("Vu"))
            ' Sending from a warning must create one message holding the warning's text, linked to
            ' its employee and not yet read (0).
            f.btnEnvoiMessage.PerformClick()
            Assert.Equal("Le message a été envoyé!", r.Messages.Last())
            Dim envoi = TestDatabase.Lire("SELECT mesMessage, mempNoEmpl, mempLu FROM Messages JOIN MessagesEmpl ON mempNoMessage = mesNoSeq")
            Assert.Equal(1, envoi.Count)
            Assert.Equal({"Vu", CStr(emp), "0"}, envoi(0).ItemArray.Select(Function(v) CStr(v)).ToArray())

            f.btnQuitter.PerformClick()
        End Using
        Dim cfg = File.ReadAllLines(Path.Combine(sCheminApp, "config.cfg"))
        Assert.Equal({"1", "1"}, {cfg(18), cfg(19)})
    End Sub

    <Fact>
    Public Sub UnDoubleClicOuvreLaFeuilleDeTempsDeLEmployeALaDateDeLAvertissementApresSonNIP()
        BaseDuProgramme()
        ' The stored NIP is "abc1". The queue below answers first "ZZZ", which must be refused,
        ' then "ABC1", which the test expects to be accepted despite the different case.
        Dim emp = Employe("1", "a@example.com", nip:="abc1")
        ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, avDateDebutPeriodeProbleme, avMessage) VALUES (" & emp & ", 1, '2024-03-04 08:00:00', 'Trop')")
        gs18ChkBox_AvertIndNonVerif = 1 : gs19ChkBox_AvertIndVerif = 0
        Dim sauveAcces = gNA_FeuilleTemps
        ' Access level 2 is set for the time sheet. The global is restored in Finally so later
        ' tests see its usual value.
        gNA_FeuilleTemps = 2
        Dim nips As New Queue(Of String)({"ZZZ", "ABC1"})
        Dim vu As Object() = Nothing
        Try
            Using r As New Repondeur()
                r.Sur("Frm_InputNIP", Sub(d)
                                          Trouver(Of TextBox)(d, "txtRef").Text = nips.Dequeue()
                                          Trouver(Of Button)(d, "btnOK").PerformClick()
                                      End Sub)
                r.Sur("Frm_FeuilleTemps", Sub(d)
                                              ' Captures the employee, the flag saying the sheet
                                              ' was opened from the warnings, and the warning's
                                              ' period start at the moment the time sheet opens.
                                              vu = {gNoEmplEnCours, bProvFrm_Avertissements, Forms.Frm_Avertissements.DateDebutPeriodeProbleme}
                                              d.Close()
                                          End Sub)
                Dim f = Forms.Frm_Avertissements
                f.Show()
                CliquerLigne(f.DataGridView1, 0)
                Declencher(f.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                Assert.Equal({"Le NIP saisi est invalide!"}, r.Messages)
                f.Close()
            End Using
        Finally
            gNA_FeuilleTemps = sauveAcces
        End Try
        Assert.Equal(New Object() {emp, True, #3/4/2024 8:00:00 AM#}, vu)
        ' The flag is cleared again once the time sheet has closed.
        Assert.False(bProvFrm_Avertissements)
    End Sub

    ' ====================================================================
    ' Messages to the employees (jobs.md 40)
    ' ====================================================================

    ''' <summary>A local SMTP server that keeps each mail's recipients and text.</summary>
    Private NotInheritable Class ServeurSmtp
        Implements IDisposable
        ''' <summary>
        ''' Port 0 lets the system pick a free port; Adresse reads back the one chosen.
        ''' </summary>
        Private ReadOnly ecoute As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Courriels As New List(Of String)

        Public Sub New()
            ecoute.Start()
            ' A background thread, so it cannot keep the test process alive.
            Dim t As New Thread(AddressOf Servir) With {.IsBackground = True}
            t.Start()
        End Sub

        Public ReadOnly Property Adresse As String
            Get
                Return "localhost:" & CType(ecoute.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        ''' <summary>
        ''' Serves one client at a time, answering every command with a success code. For each mail,
        ''' the recipients' RCPT lines and then the DATA lines up to the lone "." are kept as one
        ''' string.
        ''' </summary>
        Private Sub Servir()
            Try
                While True
                    Using client = ecoute.AcceptTcpClient(), flux = client.GetStream(),
                          lecteur As New StreamReader(flux), ecrivain As New StreamWriter(flux) With {.AutoFlush = True, .NewLine = vbCrLf}
                        ecrivain.WriteLine("220 localhost")
                        Dim courriel = ""
                        Do
                            Dim ligne = lecteur.ReadLine()
                            If ligne Is Nothing Then Exit Do
                            Dim cmd = ligne.ToUpperInvariant()
                            If cmd.StartsWith("DATA") Then
                                ecrivain.WriteLine("354 go")
                                Do
                                    ligne = lecteur.ReadLine()
                                    If ligne Is Nothing OrElse ligne = "." Then Exit Do
                                    courriel &= ligne & vbLf
                                Loop
                                ' Locked because the test thread reads the list while this thread
                                ' may still add to it.
                                SyncLock Courriels
                                    Courriels.Add(courriel)
                                End SyncLock
                                ecrivain.WriteLine("250 ok")
                            ElseIf cmd.StartsWith("QUIT") Then
                                ecrivain.WriteLine("221 bye")
                                Exit Do
                            Else
                                ' Only RCPT lines are kept before the data, so each stored mail
                                ' begins with its first recipient.
                                If cmd.StartsWith("RCPT") Then courriel &= ligne & vbLf
                                ecrivain.WriteLine("250 ok")
                            End If
                        Loop
                    End Using
                End While
            Catch ex As SocketException
            Catch ex As ObjectDisposedException
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ecoute.Stop()
        End Sub
    End Class

    <Fact>
    Public Sub UnMessageEcritPourDeuxEmployesLeurParvientParCourrielEtParSMS()
        BaseDuProgramme()
        Employe("1", "a@example.com")
        Employe("2", "b@example.com")
        ' A third employee with no mail address or phone, named so that the search below leaves it
        ' out.
        ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('3', 'Luc', 'Autre')")
        ' Builds a Repondeur for the editing window. Its handler checks the current text, replaces
        ' it, and saves. Each use sits in a Using so the handler lasts for a single click.
        Dim modifier = Function(attendu As String, texte As String) New Repondeur().Sur("Frm_MessagerieAjoutModif",
            Sub(d)
                Dim t = Trouver(Of TextBox)(d, "Txt_Feuille0")
                Assert.Equal(attendu, t.Text)
                t.Text = texte
                Trouver(Of Button)(d, "btnEnregistrer").PerformClick()
            End Sub)
        Using smtp As New ServeurSmtp, r As New Repondeur()
            ' Points the program's sender and mail server at the local SMTP server.
            ExecuteQuery("UPDATE ReglesCompil SET rcSMS_Sender = 'selsa@example.com', rcSMS_MailServer = '" & smtp.Adresse & "'")
            ' The search on the name leaves the two employees out of three.
            r.Sur("Frm_SelEmployes", Sub(d)
                                         Taper(Trouver(Of TextBox)(d, "Txt_Rech2"), "no")
                                         Assert.Equal(2, Trouver(Of DataGridView)(d, "DataGridView1").Rows.Count)
                                         Assert.False(Trouver(Of DataGridView)(d, "DataGridView1").Columns(5).Visible)
                                         Trouver(Of DataGridView)(d, "DataGridView1").SelectAll()
                                         Trouver(Of Button)(d, "btnOK").PerformClick()
                                     End Sub)
            Dim f = Forms.Frm_Messagerie
            f.Show()
            Using modifier("", "Réunion lundi")
                f.btnAjouter.PerformClick()
            End Using
            Assert.Equal("Réunion lundi", CStr(f.DataGridView1.SelectedRows(0).Cells(1).Value))
            Using modifier("Réunion lundi", "Réunion mardi")
                f.btnModifier.PerformClick()
            End Using
            Assert.Equal("Réunion mardi", CStr(Valeur("SELECT mesMessage FROM Messages")))
            f.btnAjouterEmpl.PerformClick()
            Assert.Equal(2, f.DataGridViewEmpl.Rows.Count)

            f.DataGridViewEmpl.SelectAll()
            f.Button1.PerformClick()
            f.Button2.PerformClick()
            Assert.Equal({"Êtes-vous certain de vouloir envoyer le message aux employés sélectionnés?", "Envoi terminé!"}, r.Messages.Take(2).ToArray())
            f.Close()
            SyncLock smtp.Courriels
                ' Four mails for two employees: one to each mail address, then one to each SMS
                ' address built from the phone and the carrier.
                Assert.Equal(4, smtp.Courriels.Count)
                Dim destinataires = smtp.Courriels.Select(Function(c) c.Split({vbLf}, StringSplitOptions.None)(0)).ToArray()
                Assert.Equal({"RCPT TO:<a@example.com>", "RCPT TO:<b@example.com>", "RCPT TO:<5551@sms.example>", "RCPT TO:<5552@sms.example>"}, destinataires)
                For Each c In smtp.Courriels
                    Assert.Contains("From: selsa@example.com" & vbLf, c)
                    ' The body's last line is the text in Base64 of its UTF-8 bytes. Decoding it
                    ' must give the edited message.
                    Assert.Equal("Réunion mardi", System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(c.Trim().Split(vbLf.ToCharArray()).Last())))
                Next
            End SyncLock
        End Using
    End Sub

    <Fact>
    Public Sub UnServeurDeCourrielInjoignableEstSignaleEtLEnvoiSArrete()
        BaseDuProgramme()
        Employe("1", "a@example.com")
        Employe("2", "b@example.com")
        ExecuteQuery("INSERT INTO Messages (mesDateCreation, mesMessage) VALUES (CURRENT_TIMESTAMP, 'Bonjour')")
        ExecuteQuery("INSERT INTO MessagesEmpl (mempNoMessage, mempNoEmpl) SELECT MAX(mesNoSeq), emNoSeq FROM Messages, Employes GROUP BY emNoSeq")
        ' A port is reserved and then released, so nothing listens on it and every connection
        ' there fails.
        Dim libre As New TcpListener(IPAddress.Loopback, 0)
        libre.Start()
        Dim port = CType(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        ExecuteQuery("UPDATE ReglesCompil SET rcSMS_Sender = 'selsa@example.com', rcSMS_MailServer = 'localhost:" & port & "'")
        Using r As New Repondeur()
            Dim f = Forms.Frm_Messagerie
            f.Show()
            f.DataGridViewEmpl.SelectAll()
            f.Button1.PerformClick()
            f.Close()
            ' One report for the first employee, then the end of the sending.
            Assert.Equal(3, r.Messages.Count)
            ' The first message is not checked here; the report naming the employee is the second.
            Assert.StartsWith("Le message n'a pas pu être envoyé à l'employé ", r.Messages(1))
            Assert.Equal("Envoi terminé!", r.Messages(2))
        End Using
    End Sub

    <Fact>
    Public Sub LesDestinatairesEtLesMessagesSeSuppriment()
        BaseDuProgramme()
        Employe("1", "a@example.com")
        Employe("2", "b@example.com")
        For Each m In {"Un", "Deux"}
            ExecuteQuery("INSERT INTO Messages (mesDateCreation, mesMessage) VALUES (CURRENT_TIMESTAMP, '" & m & "')")
            ' Links the message just inserted to each employee, giving four MessagesEmpl rows in
            ' all.
            ExecuteQuery("INSERT INTO MessagesEmpl (mempNoMessage, mempNoEmpl) SELECT MAX(mesNoSeq), emNoSeq FROM Messages, Employes GROUP BY emNoSeq")
        Next
        Using r As New Repondeur()
            Dim f = Forms.Frm_Messagerie
            f.Show()
            Dim ligneDe = Function(m As String) f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells(1).Value) = m).Index
            CliquerLigne(f.DataGridView1, ligneDe("Deux"))
            CliquerLigne(f.DataGridViewEmpl, 1)
            ' Clicking a recipient row makes its MEMPNOSEQ the recipient in progress, which the
            ' delete button then acts on.
            Assert.Equal(CLng(f.DataGridViewEmpl.Rows(1).Cells("MEMPNOSEQ").Value), f.NoSeqEnCoursMessEmpl)
            f.btnSupprimerEmpl.PerformClick()
            Assert.Equal(1, f.DataGridViewEmpl.Rows.Count)
            Assert.False(f.DataGridViewEmpl.Columns(7).Visible)
            ' Deletes the selected message, "Deux", together with its remaining recipient.
            f.btnSupprimer.PerformClick()
            Assert.False(f.DataGridView1.Columns(2).Visible)
            f.Close()
        End Using
        ' Only "Un" is left, with its two recipients: four links, less the one removed and the one
        ' deleted with "Deux".
        Assert.Equal("Un", CStr(Valeur("SELECT LIST(mesMessage) FROM Messages")))
        Assert.Equal(2, CInt(Valeur("SELECT COUNT(*) FROM MessagesEmpl")))
    End Sub

End Class
