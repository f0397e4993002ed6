Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports SelsaTor

''' <summary>
''' A user's machine for one test: a fresh database, the program's folder with the config.cfg that
''' the first start wrote (server and data folder), and the program's state put back afterwards.
''' </summary>
Friend NotInheritable Class Poste
    Implements IDisposable

    Public ReadOnly Db As New TestDatabase
    Public ReadOnly DossierApp As String

    ''' <summary>
    ''' Passing dossierDonnees writes that folder as the data path instead of the database's own,
    ''' which lets a test start against a missing base.
    ''' </summary>
    Public Sub New(Optional dossierDonnees As String = Nothing)
        DossierApp = Path.Combine(Db.Dossier, "app")
        Directory.CreateDirectory(Path.Combine(DossierApp, "images"))
        ' The first test expects an image in the photo box of an employee who has no photo. This
        ' copy gives the temporary program folder the images file it would have beside the
        ' executable.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "images", "default.png"), Path.Combine(DossierApp, "images", "default.png"))
        ' This points the program's global at the temporary folder. Dispose puts it back to the
        ' real startup path.
        sCheminApp = DossierApp
        AddHandler Application.ThreadException, AddressOf Erreur
        Dim cfg(45) As String
        cfg(14) = TestDatabase.Serveur
        cfg(15) = If(dossierDonnees, Db.Dossier)
        File.WriteAllLines(Path.Combine(DossierApp, "config.cfg"), cfg)
        ' For the test's own SQL; the start reads them again from config.cfg.
        gsServeurDBase = TestDatabase.Serveur
        sCheminData = Db.Dossier
    End Sub

    ' An exception in a form's event would otherwise only close every form (Mono).
    Private Sub Erreur(sender As Object, e As Threading.ThreadExceptionEventArgs)
        ' Throwing from the handler carries the form's exception, as the inner exception, out of
        ' the PerformClick or DoEvents call in the test, so the test fails there.
        Throw New Exception("Exception dans une feuille", e.Exception)
    End Sub

    Public Function Config() As String()
        Return File.ReadAllLines(Path.Combine(DossierApp, "config.cfg"))
    End Function

    ''' <summary>Starts the main window as the program does; Load runs the start-up.</summary>
    Public Function Demarrer() As Frm_Main
        ' Clearing these and gTablFichier makes the start read the server and data folder from
        ' config.cfg rather than reuse the values that New set.
        gsServeurDBase = "" : sCheminData = ""
        ReDim gTablFichier(45)
        ' This is the My.Forms default instance. Show raises Load, which runs the start-up.
        Dim f = Global.SelsaTor.My.MyProject.Forms.Frm_Main
        f.Show()
        ' Pumping pending messages lets posted work and responder handlers run before the window
        ' is returned.
        Application.DoEvents()
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Erreur
        ' ToList copies the list first, because closing a form removes it from OpenForms during
        ' the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        ' Disposing the default instance makes the next access to My.Forms create a new main
        ' window, so each test starts fresh.
        Global.SelsaTor.My.MyProject.Forms.Frm_Main.Dispose()
        Application.DoEvents()
        sCheminApp = Application.StartupPath
        ReDim gTablFichier(45)
        ' These globals are reset because tests change them, and a later test would otherwise
        ' start with a session, security or edition already set.
        gConnexionOK = False : bSecuriteActive = False : bProvLoadApp = False
        Version_Pro_Home = "D" : VersionEssaiXJrs = "1"
        g3DureeTimerAvantVerouillageParDefaut = "0"
        ' Every public static gNA_ field of GlobalVariable is set back to 3, except
        ' gNA_FeuilleTemps, which is set to 4. This undoes changes such as the first test's
        ' gNA_FeuilleTemps = 1.
        For Each champ In GetType(Frm_Main).Assembly.GetType("SelsaTor.GlobalVariable").GetFields(BindingFlags.Public Or BindingFlags.Static)
            If champ.Name.StartsWith("gNA_") Then champ.SetValue(Nothing, If(champ.Name = "gNA_FeuilleTemps", 4, 3))
        Next
    End Sub
End Class

Public Class DemarrageTests

    Private Shared Sub Cliquer(pb As PictureBox)
        ' OnMouseClick is protected, so it is invoked by reflection. It raises the box's
        ' MouseClick handlers as a left click at (5, 5) would.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pb, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub LeDemarrageSurUneBaseNeuveAtteintLaFenetrePrincipaleAvecLesPhotos()
        Using p As New Poste
            Dim photo = Path.Combine(p.Db.Dossier, "ann.png")
            Using b As New Bitmap(40, 30)
                b.Save(photo, Imaging.ImageFormat.Png)
            End Using
            ' The photo's full path goes into emPhoto. The 40 × 30 size checked below shows the
            ' picture was loaded from that file.
            ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom, emPhoto) VALUES ('E1', 'Ann', 'Roy', '" & photo & "')")
            ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('E2', 'Luc', 'Noel')")
            ' E3 is inactive, so only two employees are shown: the third label is hidden and the
            ' third box has no image.
            ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom, emInactif) VALUES ('E3', 'Eve', 'Gone', 1)")
            Dim noAnn = CInt(TestDatabase.Lire("SELECT emNoSeq FROM Employes WHERE emNoEmpl = 'E1'")(0)(0))

            Dim f = p.Demarrer()

            Assert.True(gConnexionOK)
            Assert.Equal({"E1 - Ann Roy", "E2 - Luc Noel"}, f.LabelsEmpl.Take(2).Select(Function(l) l.Text))
            Assert.False(f.LabelsEmpl(2).Visible)
            Assert.Equal(New Size(40, 30), f.PicBoxes(0).Image.Size)
            Assert.NotNull(f.PicBoxes(1).Image)
            Assert.Null(f.PicBoxes(2).Image)
            ' A trial copy offers the order page.
            Assert.True(f.MnuDemoActivationToolStripMenuItem.Visible)

            ' A click on a photo opens that employee's time sheet, here refused by the access level.
            gNA_FeuilleTemps = 1
            Using r As New Repondeur
                Cliquer(f.PicBoxes(0))
                ' The click records Ann's key as the current employee before the access level
                ' refuses the sheet, which produces exactly one message: text 653.
                Assert.Equal(noAnn, gNoEmplEnCours)
                Assert.Equal({ml_string(653, "")}, r.Messages)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LesRapportsSOuvrentSurUneBaseNeuveAvecSonQuart()
        Using p As New Poste
            p.Demarrer().ToolStripButton4.PerformClick()
            Dim f = Global.SelsaTor.My.MyProject.Forms.Frm_Rapports
            Assert.True(f.Visible)
            ' A fresh base already holds the shift 'Jour', and the reports form selects it.
            Assert.Equal("Jour", f.DataGridViewQuart.SelectedRows(0).Cells(0).Value)
            Assert.Equal({0, 0}, {f.DataGridViewEmpl.RowCount, f.DataGridViewClient.RowCount})
            Using r As New Repondeur
                f.btnShowEmpl.PerformClick()
                ' With no employees in the base, showing the employee list answers with message
                ' 1332 only.
                Assert.Equal({ml_string(1332, "")}, r.Messages)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UneBaseAbsenteFaitDemanderLeServeurEtLeDossierDesDonnees()
        ' The data folder written to config.cfg does not exist, so the start cannot reach the base
        ' and opens the connection dialog.
        Using p As New Poste(Path.Combine(Path.GetTempPath(), "aucune-base-" & Guid.NewGuid().ToString("N")))
            Dim demande As Boolean
            Using r = New Repondeur().Sur("Frm_InfoConnexion", Sub(d)
                                                                   demande = True
                                                                   Dim fi = CType(d, Frm_InfoConnexion)
                                                                   fi.txtServeurDBase.Text = TestDatabase.Serveur
                                                                   fi.txtCheminData.Text = p.Db.Dossier
                                                                   fi.btnEnregistrer.PerformClick()
                                                               End Sub)
                p.Demarrer()
            End Using
            Assert.True(demande)
            Assert.True(gConnexionOK)
            Assert.Equal({TestDatabase.Serveur, p.Db.Dossier}, p.Config().Skip(14).Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub LeChangementDeLangueRetraduitUneFeuilleOuverte()
        ' Changing the language changes the thread's UI culture, so the Finally block restores it
        ' for the tests that follow.
        Dim culture = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            Using p As New Poste
                Dim f = p.Demarrer()
                f.ToolStripButton1.PerformClick()
                Dim emp = Global.SelsaTor.My.MyProject.Forms.Frm_Employes
                Assert.Equal("Ajouter", emp.btnAjouter.Text)
                Using r = New Repondeur().Sur("SelectLanguage", Sub(d)
                                                                   Dim l = CType(d, ML.Windows.Forms.SelectLanguage)
                                                                   ' The language is picked by its index in
                                                                   ' SupportedCultures, so the test does not depend on
                                                                   ' how the list is ordered on screen.
                                                                   l.lstLangues.SelectedIndex = Array.IndexOf(SupportedCultures, "en")
                                                                   l.btnOK.PerformClick()
                                                               End Sub)
                    f.LangueToolStripMenuItem1.PerformClick()
                End Using
                ' The employee list was already open, and its button and tab are translated again
                ' without reopening it.
                Assert.Equal("Add", emp.btnAjouter.Text)
                Assert.Equal("Contact info", emp.TabPage1.Text)
                ' The choice is kept for the next start.
                Assert.Equal("en", p.Config()(1))
            End Using
        Finally
            ml_UseCulture(culture)
        End Try
    End Sub

    <Fact>
    Public Sub LesReglagesEnregistresSontRelusAuDemarrageSuivant()
        Using p As New Poste
            Dim f = p.Demarrer()
            ' Two handlers chained on one responder answer the parameters dialog and the warnings
            ' dialog, each when it opens.
            Using r = New Repondeur().Sur("Frm_Parametres", Sub(d)
                                                                Dim fp = CType(d, Frm_Parametres)
                                                                fp.txtLabelTaxe1.Text = "GST"
                                                                fp.txtTaxe1.Text = "5"
                                                                fp.RadBtn_ModeInsertionTemps1.Checked = True
                                                                fp.btnEnregistrer.PerformClick()
                                                            End Sub).Sur("Frm_OptionsAvertissements", Sub(d)
                                                                                                             Dim fa = CType(d, Frm_OptionsAvertissements)
                                                                                                             fa.txtHresMaxJour.Text = "12"
                                                                                                             fa.btnEnregistrer.PerformClick()
                                                                                                         End Sub)
                f.ParametresToolStripMenuItem.PerformClick()
                f.AvertissementsToolStripMenuItem.PerformClick()
                f.ToolStripMenuItem2.PerformClick()
                ' The security options form is worked directly after its menu click, so that click
                ' does not block waiting for it.
                Dim s = Global.SelsaTor.My.MyProject.Forms.Frm_OptionsSecurite
                s.Opt_Verouillage0.Checked = True
                s.Cmb_Verouillage.Text = "15"
                s.btnEnregistrer.PerformClick()
            End Using
            f.Close()
            ' Clearing the globals after the close makes the assertions below prove that the
            ' second start read the settings back, not that the values were left over.
            gLabelTaxe1 = "" : gTaxe1 = "0" : gModeInsertionTemps = 0 : g3DureeTimerAvantVerouillageParDefaut = "0"

            p.Demarrer()

            Assert.Equal({"GST", "5", "15"}, {gLabelTaxe1, gTaxe1, g3DureeTimerAvantVerouillageParDefaut})
            Assert.Equal(1, gModeInsertionTemps)
            ' The 12 daily hours typed in the warnings dialog are stored in ReglesCompil.
            Assert.Equal(12D, CDec(TestDatabase.Lire("SELECT rcGenAvertJour FROM ReglesCompil")(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub UnCodeDActivationErroneEstRefuse()
        Using p As New Poste
            Dim f = p.Demarrer()
            f.ÀProposToolStripMenuItem.PerformClick()
            Dim about = Global.SelsaTor.My.MyProject.Forms.Frm_About
            Using r = New Repondeur().Sur("Frm_Activation", Sub(d)
                                                                Dim a = CType(d, Frm_Activation)
                                                                a.Txt_CodeActivation.Text = "123456789"
                                                                ' Posted, so that the responder answers the message box it opens.
                                                                a.BeginInvoke(Sub()
                                                                                  a.btnActiverGestionFlotte.PerformClick()
                                                                                  a.Close()
                                                                              End Sub)
                                                            End Sub)
                about.btnEnregistrer.PerformClick()
                ' The refusal is message 559 followed by the support address and the closing "'.".
                Assert.Equal({ml_string(559, "") & gEmailSupport & "'."}, r.Messages)
            End Using
            ' A refused code leaves the rules row, the edition and the trial menu as they were.
            Assert.Equal({"D", "Marteau"}, TestDatabase.Lire("SELECT rcVISION, rcACTION FROM ReglesCompil")(0).ItemArray)
            Assert.Equal("D", Version_Pro_Home)
            Assert.Equal("Trial Edition", about.lblEdition.Text)
            Assert.True(f.MnuDemoActivationToolStripMenuItem.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LaSecuriteDemandeUneSessionEtRefuseUnMauvaisMotDePasse()
        Using p As New Poste
            ' With security on, the start asks for a login before the main window is usable.
            ExecuteQuery("UPDATE ReglesCompil SET rcSecuriteActive = '1'")
            ExecuteQuery("INSERT INTO NiveauxAcces (naDescription, naEmployes, naFeuillesTemps) VALUES ('Saisie', 1, 2)")
            ExecuteQuery("INSERT INTO Usagers (usUsername, usPassword, usNoNiveauxAcces) VALUES ('marie', 'secret', (SELECT MAX(naNoSeq) FROM NiveauxAcces))")
            Dim f As Frm_Main = Nothing
            Using r = New Repondeur().Sur("LoginForm1", Sub(d)
                                                            Dim l = CType(d, LoginForm1)
                                                            l.UsernameTextBox.Text = "marie"
                                                            l.PasswordTextBox.Text = "faux"
                                                            ' Enter in the password box logs in.
                                                            Dim entree = Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l.PasswordTextBox, {New KeyPressEventArgs(ChrW(Keys.Enter))})
                                                            ' Both logins are posted. The wrong password gives
                                                            ' message 744, and the second Enter with the right
                                                            ' one lets the start finish.
                                                            l.BeginInvoke(Sub()
                                                                              entree()
                                                                              l.PasswordTextBox.Text = "secret"
                                                                              entree()
                                                                          End Sub)
                                                        End Sub)
                f = p.Demarrer()
                Assert.Equal({ml_string(744, "")}, r.Messages)
            End Using
            Assert.True(bSecuriteActive)
            ' The session takes its values from marie's access level: 1 for employees and 2 for
            ' time sheets. At employee level 1, the employees button is disabled.
            Assert.Equal({1, 2}, {gNA_Employes, gNA_FeuilleTemps})
            Assert.False(f.ToolStripButton1.Enabled)
            Assert.Equal("marie", p.Config()(4))
        End Using
    End Sub

    <Fact>
    Public Sub LaTailleDesPhotosFixeLeNombreDePagesQueLOnFeuillette()
        Using p As New Poste
            For i = 1 To 3
                ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('E" & i & "', 'P" & i & "', 'N')")
            Next
            Dim f = p.Demarrer()
            Using r = New Repondeur().Sur("Dialog1", Sub(d)
                                                         Dim d1 = CType(d, Dialog1)
                                                         d1.TextBox1.Text = "400"
                                                         d1.TextBox2.Text = "4"
                                                         d1.OK_Button.PerformClick()
                                                     End Sub)
                ' The photo settings dialog sets the photo width to 400 and TextBox2 to 4. This
                ' produces the 400 × 300 boxes checked below.
                f.ToolStripMenuItem5.PerformClick()
            End Using
            ' Two 400 x 300 photos fit in the 1000 x 651 window: two pages, forward to the second.
            Assert.Equal(New Size(400, 300), f.PicBoxes(0).Size)
            Assert.Equal("Page 1 de 2", f.ToolStripLabel1.Text)
            Assert.False(f.ToolStripButtonRwd.Enabled)
            f.ToolStripButtonFwd.PerformClick()
            Assert.Equal("Page 2 de 2", f.ToolStripLabel1.Text)
            ' Page 2 begins with the third employee, E3.
            Assert.Equal("E3 - P3 N", f.LabelsEmpl(0).Text)
            Assert.True(f.ToolStripButtonRwd.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LaSauvegardeCopieLaBaseEtLaLaisseDeverrouillee()
        Using p As New Poste
            ' A symbolic link named nbackup.exe in the program folder points to the system's
            ' nbackup, which the backup needs.
            Process.Start("ln", "-s /usr/bin/nbackup " & Path.Combine(p.DossierApp, "nbackup.exe")).WaitForExit()
            Dim copie = Path.Combine(p.Db.Dossier, "copie.gbk")
            Dim f = p.Demarrer()
            ' The file dialog (a form without a name): the copy's path, then Save.
            Using r = New Repondeur().Sur("", Sub(d)
                                                  ' The file dialog is found by its controls: the
                                                  ' combo that holds the proposed file name takes the
                                                  ' copy's path.
                                                  d.Controls.OfType(Of ComboBox).First(Function(c) c.Text.StartsWith("SelriroTimeSheet_")).Text = copie
                                                  d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                              End Sub)
                f.SauvegardeBaseDeDonnéesToolStripMenuItem.PerformClick()
                Assert.Empty(r.Messages)
            End Using
            ' The copy is the same size as the database file.
            Assert.Equal(New FileInfo(p.Db.Chemin).Length, New FileInfo(copie).Length)
            ' In Firebird, a backup state of 0 means the database is no longer locked by nbackup.
            Assert.Equal(0, CInt(TestDatabase.Lire("SELECT MON$BACKUP_STATE FROM MON$DATABASE")(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub LeMotDePasseAdministrateurChangeSurLAncienSeulement()
        Using p As New Poste
            ExecuteQuery("UPDATE ReglesCompil SET rcMotPasseAdmin = 'admin'")
            Dim f = p.Demarrer()
            f.ToolStripMenuItem2.PerformClick()
            Using r = New Repondeur().Sur("Frm_ModifierMotPasseAdmin", Sub(d)
                                                                           Dim m = CType(d, Frm_ModifierMotPasseAdmin)
                                                                           m.Txt_AncMotPasse.Text = "autre"
                                                                           m.Txt_NouvMotPasse.Text = "neuf"
                                                                           m.Txt_Confirmation.Text = "neuf"
                                                                           ' The clicks are posted so that the responder
                                                                           ' answers each message box. The first save, with a
                                                                           ' wrong old password, must leave 'admin' in the
                                                                           ' base; the second, with the right one, stores
                                                                           ' 'neuf'.
                                                                           m.BeginInvoke(Sub()
                                                                                             m.btnEnregistrer.PerformClick()
                                                                                             Assert.Equal("admin", TestDatabase.Lire("SELECT rcMotPasseAdmin FROM ReglesCompil")(0)(0))
                                                                                             m.Txt_AncMotPasse.Text = "admin"
                                                                                             m.btnEnregistrer.PerformClick()
                                                                                         End Sub)
                                                                       End Sub)
                Global.SelsaTor.My.MyProject.Forms.Frm_OptionsSecurite.Button1.PerformClick()
                ' Exactly two messages appear: 664 for the refusal, then 668 for the change.
                Assert.Equal({ml_string(664, ""), ml_string(668, "")}, r.Messages)
            End Using
            Assert.Equal("neuf", TestDatabase.Lire("SELECT rcMotPasseAdmin FROM ReglesCompil")(0)(0))
        End Using
    End Sub

    ''' <summary>
    ''' Returns a responder that logs in as the given user with the password 'mdp' whenever the
    ''' login form opens.
    ''' </summary>
    Private Shared Function Session(usager As String) As Repondeur
        Return New Repondeur().Sur("LoginForm1", Sub(d)
                                                     Dim l = CType(d, LoginForm1)
                                                     l.UsernameTextBox.Text = usager
                                                     l.PasswordTextBox.Text = "mdp"
                                                     l.OK.PerformClick()
                                                 End Sub)
    End Function

    <Fact>
    Public Sub LeVerrouillageRedemandeUneSessionApresLeDelaiEtSurDemande()
        Using p As New Poste
            ExecuteQuery("UPDATE ReglesCompil SET rcSecuriteActive = '1'")
            ExecuteQuery("INSERT INTO NiveauxAcces (naDescription, naEmployes) VALUES ('Tout', 3)")
            ExecuteQuery("INSERT INTO NiveauxAcces (naDescription, naEmployes) VALUES ('Rien', 1)")
            ' MIN and MAX pick the two levels in the order they were inserted, so 'chef' gets
            ' naEmployes 3 and 'invite' gets 1.
            ExecuteQuery("INSERT INTO Usagers (usUsername, usPassword, usNoNiveauxAcces) SELECT 'chef', 'mdp', MIN(naNoSeq) FROM NiveauxAcces")
            ExecuteQuery("INSERT INTO Usagers (usUsername, usPassword, usNoNiveauxAcces) SELECT 'invite', 'mdp', MAX(naNoSeq) FROM NiveauxAcces")
            Dim cfg = p.Config()
            cfg(3) = "1"
            File.WriteAllLines(Path.Combine(p.DossierApp, "config.cfg"), cfg)
            Dim f As Frm_Main
            Using r = Session("chef")
                f = p.Demarrer()
            End Using
            Assert.True(f.ToolStripButton1.Enabled)

            ' One idle minute (the delay of config.cfg) locks the station.
            Using r = Session("invite")
                ' The current mouse position is recorded as the last one seen, so that the station
                ' counts as idle from here.
                g_MemPositionSouris = Control.MousePosition
                ' Setting g_TempsVerrouil to 60 matches the one-minute delay, so the lock does not
                ' wait a real minute.
                g_TempsVerrouil = 60
                ' The loop pumps messages for up to 5 seconds until the lock and the 'invite'
                ' login disable the employees button. If it times out, the assertion below fails.
                Dim fin = Date.Now.AddSeconds(5)
                While f.ToolStripButton1.Enabled AndAlso Date.Now < fin
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Using
            Assert.False(f.ToolStripButton1.Enabled)

            Using r = Session("chef")
                ' A lock asked for from the menu opens the login again, and 'chef' brings the full
                ' access back.
                f.VerouillerMenuItem.PerformClick()
            End Using
            Assert.True(f.ToolStripButton1.Enabled)
        End Using
    End Sub

End Class
