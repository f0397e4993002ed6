' Handles the main window's file, help and toolbar commands and runs two periodic warning checks.
' Most menu and toolbar clicks open another form, either modally or as a window owned by this one.
' Other clicks open help pages or a mail draft, or start an external updater. TimerVerifAvert
' drives VerifAvert, which counts unverified warnings and turns TimerAvertFlash on or off so that
' the warnings button blinks. TimerVerifAvertSemaine drives VerifAvertSemaine, which inserts or
' deletes type 2 warnings from each active employee's weekly time totals over three seven-day
' windows. Both checks return at once while gConnexionOK is false.
Imports System.Data.OleDb
Imports System.Threading
Imports DevExpress.XtraReports.UI

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

#Region "Menu Opérations Fichier"

    ' *****************************************************
    ' "Menu Fichier - RestaurationBaseDeDonnées" 
    ' ***************************************************** 
    Private Sub RestaurationBaseDeDonnéesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestaurationBaseDeDonnéesToolStripMenuItem.Click

        ' Nothing is restored here; the message only gives instructions. In the local case the
        ' user only has to close this program. Otherwise every client must be closed, and the file
        ' must be replaced on the named server computer.
        If gsServeurDBase = "(local)" Then
            MsgBox(ml_string(659, "Pour effectuer une restauration de la base de données, vous devez d'abord fermer le programme. Ensuite, remplacez le fichier """) & sCheminData & ml_string(660, "\TS_DBASE.FDB"" par un fichier de sauvegarde (*.gbk) et renommez ce dernier avec le nom ""TS_DBASE.FDB"""), MsgBoxStyle.OkOnly, "SelsaTor")
        Else
            MsgBox(ml_string(661, "Pour effectuer une restauration de la base de données, vous devez d'abord fermer toutes les applications cliente. Ensuite, remplacez le fichier """) & sCheminData & ml_string(662, "\TS_DBASE.FDB"" sur l'ordinateur """) & gsServeurDBase & ml_string(663, """, par un fichier de sauvegarde (*.gbk) et renommez ce dernier avec le nom ""TS_DBASE.FDB"""), MsgBoxStyle.OkOnly, "SelsaTor")
        End If
    End Sub

#End Region

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ' *****************************************************
    ' "Menu Aide - Demo" - Ouvre la page web de commandea 
    ' *****************************************************
    Private Sub MnuDemoActivationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDemoActivationToolStripMenuItem.Click
        GotoOrderPage()
    End Sub

    ' ***********************************************
    ' "Menu Aide - Aide" - Ouvre l'aide Web
    ' ***********************************************
    Private Sub AideToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AideToolStripMenuItem1.Click
        HelpFiles()
    End Sub

    ''' <summary>
    ''' Opens the help page, with a fallback if the system cannot open it.
    ''' </summary>
    Public Sub HelpFiles()
        Try
            ' The page address goes through ml_string so it can differ by language. If opening it
            ' throws, the program's own browser form shows a fixed page instead.
            OuvrirPageWeb(ml_string(807, "http://www.help-portal.example/help/fr/application.htm"))
        Catch ex As Exception
            Frm_WebBrowser.WebBrowser1.Navigate("http://www.help-portal.example/help/application.htm")
            Frm_WebBrowser.Show()
        End Try
    End Sub

    Private Sub Frm_Main_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub VérifierLesMisesÀJourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VérifierLesMisesÀJourToolStripMenuItem.Click
        ' Shell starts the updater from the application folder, minimized and without taking
        ' focus, and returns without waiting for it to finish.
        Shell(sCheminApp & "\btm_updateclient.exe", AppWinStyle.MinimizedNoFocus)
    End Sub

    Private Sub AvertissementsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvertissementsToolStripMenuItem.Click
        ' The options and settings dialogs are modal, so the main window stays blocked until they
        ' close.
        Frm_OptionsAvertissements.ShowDialog()
    End Sub

    Private Sub ParametresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametresToolStripMenuItem.Click
        Frm_Parametres.ShowDialog()
    End Sub

    Private Sub ToolStripButton6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            ' Show(Me) makes the warnings form owned by the main window so it stays above it. Any
            ' failure while opening it is shown to the user rather than raised.
            Frm_Avertissements.Show(Me)
            Frm_Avertissements.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Timer vérification avertissements
    Public Sub TimerVerifAvert_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVerifAvert.Tick
        ' Each tick reruns the count so that the button's blinking follows warnings as they are
        ' verified elsewhere.
        VerifAvert()
    End Sub

    ' ***************************************************************************************************************************
    '
    '               Message à l'écran si il y a des avertissements non vérifiés
    '
    ' ***************************************************************************************************************************
    Public Sub VerifAvert()
        ' Without a working connection the check is skipped silently, and the next tick tries
        ' again.
        If Not gConnexionOK Then Exit Sub

        ' Déclare un Reader
        Dim Reader As OleDb.OleDbDataReader = Nothing

        ' Nombre d'avertissements non vérifié
        LectureFBReader(Reader, "SELECT COUNT(*) " & _
                       "FROM AVERTISSEMENTS " & _
                       "JOIN EMPLOYES ON avNoEmpl = emNoSeq " & _
                       "LEFT JOIN QUARTS ON emNoQuart = quNoSeq " & _
                       "LEFT JOIN DEPARTEMENTS ON emNoDepartement = deNoSeq " & _
                       "LEFT JOIN POSTES ON emNoPoste = poNoSeq " & _
                       "WHERE UPPER(emNoEmpl) LIKE '%%'" & _
                       " AND UPPER(emPrenom) LIKE '%%'" & _
                       " AND UPPER(emNom) LIKE '%%'" & _
                       " AND UPPER(deDescription) LIKE '%%'" & _
                       " AND UPPER(poDescription) LIKE '%%'" & _
                       " AND UPPER(quNom) LIKE '%%'" & _
                       " AND (avIndVerif = 0)", _
                       mConn)

        ' Each LIKE '%%' matches any non-null text. UPPER of a NULL column from the LEFT JOINs is
        ' NULL, so warnings for employees with no shift, department or post are not counted.
        ' COUNT(*) always returns exactly one row, so a single Read is enough.
        Reader.Read()

        ' Nombre d'avertissements non vérifiés
        Trace.WriteLine(Reader.GetValue(0))
        ' Any non-zero count starts the blinking. A zero count stops it and restores the normal
        ' color, because the flash timer may have left the button red.
        If Reader.GetValue(0) > 0 Then
            TimerAvertFlash.Enabled = True
        Else
            TimerAvertFlash.Enabled = False
            ToolStripButton6.BackColor = SystemColors.Control
        End If

        ' Ferme le reader
        Reader.Close()

        ' Ferme la connexion
        mConn.Close()

    End Sub

    Private Sub TimerAvertFlash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAvertFlash.Tick
        ' Each tick swaps the button between red and the normal control color, so one full blink
        ' takes two timer intervals.
        If ToolStripButton6.BackColor <> Color.Red Then
            ToolStripButton6.BackColor = Color.Red
        Else
            ToolStripButton6.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub TimerVerifAvertSemaine_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVerifAvertSemaine.Tick
        Call VerifAvertSemaine()
    End Sub


    ' **************************************************************************
    '
    '               Vérifie le temps inscrit par semaine 
    '
    ' **************************************************************************
    Public Sub VerifAvertSemaine()
        ' Same guard as VerifAvert: no connection means no weekly check until the next tick.
        If Not gConnexionOK Then Exit Sub

        Dim nbrjournnormal As Integer
        ' Despite its name, this holds the shift's cut-off time of day read from quHreCoupure, not
        ' a total of recorded time.
        Dim TotalTempsInscrit As TimeSpan = Nothing
        ' The weekly threshold from quGENAVERTSEM. A week whose weighted time sum falls below it
        ' gets a warning.
        Dim MontantTempsQuart As Double
        Dim Description As String
        ' True when a type 2 warning already exists for the week being checked. It prevents
        ' duplicate inserts and decides whether a warning should be removed.
        Dim CheckSem As Boolean
        Dim DerniereDateDebutFermeture As Date
        Dim DateDebutSemaine As Date = Nothing
        Dim DateDebutSemaine2 As Date = Nothing
        ' Separate connections are needed because the employee reader stays open while the shift
        ' and warning queries run. Each inner connection is closed after every use and closed
        ' again in Finally.
        Dim ConnectionReader As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
        Dim ConnectionReaderCheckSem As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
        Dim ConnectionReaderCheckSem2 As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
        Dim ConnectionReaderMontantQuart As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)

        Dim ReaderMontantQuart As OleDb.OleDbDataReader = Nothing
        Dim ReaderCheckSem As OleDb.OleDbDataReader = Nothing
        Dim Reader As OleDb.OleDbDataReader = Nothing


        Try
        ' One row per active employee, inner-joined to their shift, so employees without a shift
        ' are skipped. Column 2 is the cut-off weekday, column 3 the cut-off time and column 4 the
        ' weekly threshold.
        LectureFBReader(Reader, "SELECT emNoSeq, emNoQuart, quJrCoupure, quHreCoupure, QUGENAVERTSEM FROM Employes" & _
                                " JOIN Quarts ON emNoQuart = quNoSeq" & _
                                " WHERE emInactif = 0", _
                                ConnectionReader)

        ' Lit chaque utilisateur
        While Reader.Read()
            ' Compared below with Weekday, which by default numbers Sunday as 1 through Saturday
            ' as 7.
            nbrjournnormal = Reader.GetValue(2)
            TotalTempsInscrit = Reader.GetTimeSpan(3)
            Dim NoEmp As Integer = Reader.GetValue(0)

            ' Lecture du quart de l'employé
            Call LectureFBReader4(ReaderMontantQuart, "SELECT quGENAVERTSEM FROM Quarts" & _
                                    " JOIN Employes ON emNoQuart = quNoSeq" & _
                                    " WHERE emNoSeq = " & NoEmp.ToString, _
                                    ConnectionReaderMontantQuart)

            ' Reads the threshold for this employee again through a second connection, and uses
            ' the first row returned.
            ReaderMontantQuart.Read()
            MontantTempsQuart = ReaderMontantQuart.GetValue(0)
            ReaderMontantQuart.Close()
            ConnectionReaderMontantQuart.Close()

            ' Debut de semaine
            For k As Integer = -6 To 0
                Dim jourdatetest As Date
                jourdatetest = DateTime.Now
                ' Scans today and the six days before it for the cut-off weekday, then steps back
                ' one more week and adds the cut-off time. Example: run on a Wednesday with
                ' cut-off weekday 2 and time 08:00. Then k = -2 matches Monday, k - 7 = -9 gives
                ' the previous week's Monday, and DateDebutSemaine becomes that Monday at 08:00.
                If Weekday(jourdatetest.Add(TimeSpan.FromDays(k))) = nbrjournnormal Then
                    Dim jour As Date
                    jour = DateTime.Now
                    DerniereDateDebutFermeture = jour.Add(TimeSpan.FromDays(k - 7))
                    DateDebutSemaine = DerniereDateDebutFermeture.Date.AddMinutes(TotalTempsInscrit.TotalMinutes)
                    Exit For
                End If
            Next

            ' Vérifie les 3 semaines
            For m As Integer = 0 To 2

                ' m = 0, 1 and 2 give windows starting at DateDebutSemaine and one and two weeks
                ' earlier. Each window covers seven days, with the start included and the end
                ' excluded. In the example above, m = 2 starts on the Monday three weeks before
                ' the current one, at 08:00.
                DateDebutSemaine2 = DateDebutSemaine.Add(TimeSpan.FromDays(m * -7))

                ' Lit s'il y a un avertissement généré par le système
                LectureFBReader2(ReaderCheckSem, "SELECT COUNT(avNoSeq) AS Tot FROM Avertissements " & _
                                        " WHERE avTypeAvert = 2" & _
                                        " AND avNoEmpl = " & NoEmp.ToString & _
                                        " AND (avDateDebutPeriodeProbleme >= " & FormatDateDBase(DateDebutSemaine2, "") & _
                                        " AND avDateDebutPeriodeProbleme < " & FormatDateDBase(DateDebutSemaine2.Add(TimeSpan.FromDays(7)), "") & ")", _
                                        ConnectionReaderCheckSem)
                ' COUNT returns one row even when nothing matches, so the single read always
                ' yields a number.
                ReaderCheckSem.Read()

                ' Vérifie si l'avertissement existe déjà
                If ReaderCheckSem.GetValue(0) > 0 Then
                    CheckSem = True
                Else
                    CheckSem = False
                End If

                ReaderCheckSem.Close()
                ' Closed here because the next query reuses the same reader and connection
                ' variables.
                ConnectionReaderCheckSem.Close()

                ' Somme du tmeps inscrit par semaine
                LectureFBReader2(ReaderCheckSem, "SELECT SUM(etDureeDix * etFacteurTemps) FROM EnregTemps" & _
                                    " WHERE etNoEmployes = " & NoEmp.ToString & _
                                    " AND (etDebut >= " & FormatDateDBase(DateDebutSemaine2, "") & _
                                    " AND etDebut < " & FormatDateDBase(DateDebutSemaine2.Add(TimeSpan.FromDays(7)), "") & ")", _
                                    ConnectionReaderCheckSem)
                ' Each time entry counts as etDureeDix multiplied by etFacteurTemps. SUM returns
                ' NULL when the window has no entries, which sends the flow to the "no time"
                ' branch.
                ReaderCheckSem.Read()

                If ReaderCheckSem.GetValue(0) IsNot DBNull.Value Then
                    ' Below the threshold, a warning is inserted only if none exists for this
                    ' window. At or above it, an existing warning for the window is deleted, so
                    ' warnings follow later corrections to the time entries.
                    If ReaderCheckSem.GetValue(0) < MontantTempsQuart Then

                        If CheckSem = False Then

                            ' The message carries the window's start date and the weighted sum
                            ' that fell short. It is placed between quotes in the INSERT text.
                            Description = ml_string(848, "Trop peu de temps a été inscrit pour la semaine débutant le ") & DateDebutSemaine2.Date & " (" & ReaderCheckSem.GetValue(0).ToString & ")"

                            ' Inscrit l'avertissement dans la table
                            ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, avNoEnregTemps, avDateDebutPeriodeProbleme, avMessage) VALUES(" & NoEmp.ToString & ", 2, 0, " & FormatDateDBase(DateDebutSemaine2, "") & ",'" & Description & "')")

                        End If
                    Else
                        ' Le temps inscrit est suffusant, on démarre à zéro la semaine trop petite
                        If CheckSem = True Then
                            ' On supprime l'avertissement car le temps est maintenant suffisant
                            ExecuteQuery("DELETE FROM Avertissements" & _
                                        " WHERE avNoEmpl = " & NoEmp.ToString & _
                                         " AND avTypeAvert = 2" & _
                                        " AND (avDateDebutPeriodeProbleme >= " & FormatDateDBase(DateDebutSemaine2, "") & _
                                        " AND avDateDebutPeriodeProbleme < " & FormatDateDBase(DateDebutSemaine2.Add(TimeSpan.FromDays(7)), "") & ")")
                        End If
                    End If
                Else
                    ' With no entries at all, a warning is written only when the shift threshold
                    ' (column 4 of the employee row) is above zero. Shifts with a zero threshold
                    ' therefore never get the "no time" warning.
                    If Reader.GetValue(4) > 0 Then
                        If CheckSem = False Then

                            ' The doubled apostrophe in the default text keeps the message valid
                            ' inside the quoted SQL literal of the INSERT.
                            Description = ml_string(847, "Aucun temps n''a été inscrit pour la semaine débutant le ") & DateDebutSemaine2.Date

                            ' Inscrit l'avertissement dans la table
                            ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, avNoEnregTemps, avDateDebutPeriodeProbleme, avMessage) VALUES(" & NoEmp.ToString & ", 2, 0, " & FormatDateDBase(DateDebutSemaine2, "") & ",'" & Description & "')")

                        End If
                    End If
                End If

                ReaderCheckSem.Close()
                ConnectionReaderCheckSem.Close()
            Next

        End While

        Finally
            ' Runs whether the loop ends normally or a query throws. There is no Catch, so an
            ' exception still reaches the caller after everything is closed. Closing a reader or
            ' connection that is already closed has no effect.
            If ReaderCheckSem IsNot Nothing Then ReaderCheckSem.Close()
            ConnectionReaderCheckSem.Close()
            If ReaderMontantQuart IsNot Nothing Then ReaderMontantQuart.Close()
            ConnectionReaderMontantQuart.Close()
            If Reader IsNot Nothing Then Reader.Close()
            ConnectionReader.Close()
        End Try

    End Sub

    Private Sub Frm_Main_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            ' The toolbar button and the menu item open the same messaging window in the same way,
            ' owned by the main window.
            Frm_Messagerie.Show(Me)
            Frm_Messagerie.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MessagerieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessagerieToolStripMenuItem.Click
        Try
            Frm_Messagerie.Show(Me)
            Frm_Messagerie.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub AvertissementsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvertissementsToolStripMenuItem1.Click
        Try
            ' Same behavior as the warnings toolbar button: an owned window brought to the front,
            ' with errors shown in a message box.
            Frm_Avertissements.Show(Me)
            Frm_Avertissements.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FlowLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            ' The billing window is also shown as an owned, modeless window, so the main window
            ' stays usable.
            Frm_Facturation.Show(Me)
            Frm_Facturation.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SoumettreUnProblèmeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoumettreUnProblèmeToolStripMenuItem.Click


        Dim sSujet As String = ml_string(1318, "Signalement d'un problème - SelsaTor")
        Dim sMessage As String

        ' %0A is the URL encoding of a line feed, so each label in the mail body is followed by a
        ' blank line for the user to fill in.
        sMessage = ml_string(1319, "Message d'erreur reçu :") & "%0A%0a"
        sMessage = sMessage & ml_string(1321, "Étapes pour reproduire le problème : ") & "%0A%0a"
        OuvrirPageWeb("mailto:support@helpdesk.example?subject=" & sSujet & "&body=" & sMessage)

    End Sub

    Private Sub CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentEffectuerLaSaisieDeFeuillesDeTempsToolStripMenuItem.Click
        TutorialTimesheet()
    End Sub

    Private Sub CommentCréerDesFacturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentCréerDesFacturesToolStripMenuItem.Click
        TutorialInvoices()
    End Sub

    Private Sub CommentCréerUnProjetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentCréerUnProjetToolStripMenuItem.Click
        TutorialProject()
    End Sub

    Private Sub CommentCréerUnGroupeDeProjetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentCréerUnGroupeDeProjetsToolStripMenuItem.Click
        TutorialProjectGroups()
    End Sub

    Private Sub CommentCréerDesMessagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentCréerDesMessagesToolStripMenuItem.Click
        TutorialMessages()
    End Sub

    Private Sub CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentConfigurerLaGestionDesUsagersSécuritéToolStripMenuItem.Click
        TutorialSecurityFeatures()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Suppliers, parts and units of measure open as modal dialogs. The menu items below open
        ' the same dialogs as these toolbar buttons.
        Frm_Fournisseurs.ShowDialog()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Frm_Pieces.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Frm_UniteMesure.ShowDialog()
    End Sub

    ' *****************************************************************************
    '           Menu barre d'outils -> Pièces 
    ' *****************************************************************************
    Private Sub PiècesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PiècesToolStripMenuItem.Click
        Frm_Pieces.ShowDialog()
    End Sub

    ' *****************************************************************************
    '           Menu barre d'outils -> Fournisseurs 
    ' *****************************************************************************
    Private Sub FournisseursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FournisseursToolStripMenuItem.Click
        Frm_Fournisseurs.ShowDialog()
    End Sub
End Class
