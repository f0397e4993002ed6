Imports System.Reflection
Imports SelsaTor

''' <summary>
''' The reference-data lists (clients, positions, departments, shifts, project categories, access
''' levels, users), opened as Frm_Main's menu handlers open them (default instance, Show(owner)), with
''' their add/modify dialogs answered through Repondeur.
''' </summary>
Public Class ReferenceDataTests
    Implements IDisposable

    Private ReadOnly db As New TestDatabase
    Private ReadOnly principale As New Form

    Public Sub New()
        ' sCheminApp is left as it is; these forms only use the database.
        gsServeurDBase = TestDatabase.Serveur : sCheminData = db.Dossier
        principale.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the owner also closes any list form still owned by it.
        principale.Close()
    End Sub

    Private Shared Function Ctl(Of T As Control)(frm As Form, nom As String) As T
        Return CType(frm.Controls.Find(nom, True)(0), T)
    End Function

    Private Shared Sub Cliquer(frm As Form, bouton As String)
        Ctl(Of Button)(frm, bouton).PerformClick()
    End Sub

    ''' <summary>
    ''' Every list form names its grid DataGridView1.
    ''' </summary>
    Private Shared Function Lignes(frm As Form) As Integer
        Return Ctl(Of DataGridView)(frm, "DataGridView1").Rows.Count
    End Function

    Private Shared Function Selection(frm As Form, Optional col As Integer = 0) As String
        ' This reads the first selected row and throws if nothing is selected, so a call after an
        ' add also checks that the new row became the selection.
        Return Ctl(Of DataGridView)(frm, "DataGridView1").SelectedRows(0).Cells(col).FormattedValue.ToString
    End Function

    ' The titles of the columns shown (Mono makes new, unformatted columns at each new DataSource).
    Private Shared Function Titres(frm As Form) As String()
        Return Ctl(Of DataGridView)(frm, "DataGridView1").Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray
    End Function

    Private Shared Function Lire(sql As String) As Object()
        Dim dt As New DataTable
        FillDataGrid(dt, sql)
        ' This returns the first row's values; a query that matches nothing throws.
        Return dt.Rows(0).ItemArray
    End Function

    ' The dialog's action: fills the named boxes, then clicks Enregistrer.
    Private Shared Function Saisir(ParamArray champs() As String) As Action(Of Form)
        ' champs alternates a control name with its text. The action runs later, inside the
        ' dialog, when Repondeur sees it open.
        Return Sub(f)
                   For i = 0 To champs.Length - 1 Step 2
                       f.Controls.Find(champs(i), True)(0).Text = champs(i + 1)
                   Next
                   Cliquer(f, "btnEnregistrer")
               End Sub
    End Function

    ' Typing in a search box: the form sees KeyDown and KeyUp first (KeyPreview).
    Private Shared Sub Chercher(frm As Form, boite As String, texte As String)
        Dim txt = frm.Controls.Find(boite, True)(0)
        txt.Focus()
        ' The form's protected OnKeyDown and OnKeyUp are called through reflection, with the text
        ' set between them, so that the key-up handler filters on the new text.
        Dim touche = Sub(nom As String) GetType(Control).GetMethod(nom, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {New KeyEventArgs(Keys.A)})
        touche("OnKeyDown")
        txt.Text = texte
        touche("OnKeyUp")
    End Sub

    ' A click on the row whose first cell is texte: the list shows that row's detail.
    Private Shared Sub Choisir(frm As Form, texte As String)
        Dim g = Ctl(Of DataGridView)(frm, "DataGridView1")
        Dim ligne = g.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString = texte)
        ' CurrentCell is set before the selection, so that the mouse-up handler finds this row as
        ' the current one.
        g.CurrentCell = ligne.Cells(0)
        g.ClearSelection()
        ligne.Selected = True
        GetType(DataGridView).GetMethod("OnCellMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellMouseEventArgs(0, ligne.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub

    ''' <summary>
    ''' Adds two rows, finds the first with the search box, modifies it and deletes the second, through
    ''' the list form's buttons and its dialog. champ0: what the dialog shows in Txt_Feuille0 for the
    ''' first row (its name by default).
    ''' </summary>
    Private Sub Cycle(frm As Form, dialogue As String, ajout1 As Action(Of Form), nom1 As String, ajout2 As Action(Of Form), nom2 As String,
                      modif As Action(Of Form), nomModifie As String, Optional champ0 As String = Nothing)
        frm.Show(principale)
        Dim colonnes = Titres(frm)
        ' Repondeur.Sur runs the given action when the named dialog opens; after the save, the new
        ' row must be the grid's selection.
        Using New Repondeur().Sur(dialogue, ajout1) : Cliquer(frm, "btnAjouter") : End Using
        Assert.Equal(nom1, Selection(frm))
        Using New Repondeur().Sur(dialogue, ajout2) : Cliquer(frm, "btnAjouter") : End Using
        Assert.Equal(2, Lignes(frm))
        Assert.Equal(nom2, Selection(frm))

        ' Two lowercase letters of nom1 must match one row only, so the search ignores case and
        ' the two names in each test differ in their first two letters.
        Chercher(frm, "Txt_Rech0", Left(nom1, 2).ToLower)
        Assert.Equal(1, Lignes(frm))
        Assert.Equal(nom1, Selection(frm))
        Chercher(frm, "Txt_Rech0", "")
        Assert.Equal(2, Lignes(frm))

        Choisir(frm, nom1)
        Dim lu As String = Nothing
        ' Txt_Feuille0 is read before modif changes it, to prove that the dialog was loaded from
        ' the chosen row.
        Using New Repondeur().Sur(dialogue, Sub(f)
                                                 lu = Ctl(Of Control)(f, "Txt_Feuille0").Text
                                                 modif(f)
                                             End Sub)
            Cliquer(frm, "btnModifier")
        End Using
        Assert.Equal(If(champ0, nom1), lu)
        Assert.Equal(nomModifie, Selection(frm))

        ' Delete with no row selected: nothing goes, the list stays.
        Ctl(Of DataGridView)(frm, "DataGridView1").ClearSelection()
        ' With no selection, the plain Repondeur is there only to answer any box that appears; the
        ' row count proves nothing was deleted.
        Using New Repondeur() : Cliquer(frm, "btnSupprimer") : End Using
        Assert.Equal(2, Lignes(frm))

        Choisir(frm, nom2)
        ' Answering No to the confirmation keeps the row.
        Using New Repondeur(DialogResult.No) : Cliquer(frm, "btnSupprimer") : End Using
        Assert.Equal(2, Lignes(frm))
        Using r As New Repondeur()
            Cliquer(frm, "btnSupprimer")
            ' An accepted delete shows exactly one message box.
            Assert.Single(r.Messages)
        End Using
        Assert.Equal(1, Lignes(frm))
        Assert.Equal(nomModifie, Selection(frm))
        ' The column titles must survive the reloads done by the add, search, modify and delete
        ' steps.
        Assert.Equal(colonnes, Titres(frm))
    End Sub

    ' A delete refused while the selected row is used elsewhere: the list keeps it and says why.
    Private Shared Sub SuppressionRefusee(frm As Form)
        Dim n As Integer = Lignes(frm)
        Using r As New Repondeur()
            Cliquer(frm, "btnSupprimer")
            ' A refused delete shows two message boxes, and the count of rows stays as it was.
            Assert.Equal(2, r.Messages.Count)
        End Using
        Assert.Equal(n, Lignes(frm))
    End Sub

    <Fact>
    Public Sub Postes()
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_Postes
        Cycle(frm, "Frm_PostesAjoutModif", Saisir("Txt_Feuille0", "Soudeur"), "Soudeur", Saisir("Txt_Feuille0", "Peintre"), "Peintre",
              Saisir("Txt_Feuille0", "Soudeur-monteur"), "Soudeur-monteur")
        ' NoSeqEnCours is used as the key of the row left selected, so the new employee points at
        ' Soudeur-monteur.
        ExecuteQuery("INSERT INTO Employes (emNom, emNoPoste) VALUES ('Roy', " & frm.NoSeqEnCours & ")")
        frm.RefreshGrid()
        ' After the refresh, column 1 of the selected position reads 1, for the one employee now
        ' linked to it.
        Assert.Equal("1", Selection(frm, 1))
        SuppressionRefusee(frm)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Departements()
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_Departements
        Cycle(frm, "Frm_DepartementsAjoutModif", Saisir("Txt_Feuille0", "Usinage"), "Usinage", Saisir("Txt_Feuille0", "Bureau"), "Bureau",
              Saisir("Txt_Feuille0", "Usinage CNC"), "Usinage CNC")
        ExecuteQuery("INSERT INTO Employes (emNom, emNoDepartement) VALUES ('Roy', " & frm.NoSeqEnCours & ")")
        SuppressionRefusee(frm)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Quarts()
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_Quarts
        ' The shift of a new database, used by nothing, can be deleted.
        frm.Show(principale)
        ' The new database has one shift and nothing uses it, so deleting it empties the list, and
        ' Cycle's counts of one and two rows then hold.
        Using New Repondeur() : Cliquer(frm, "btnSupprimer") : End Using
        Assert.Equal(0, Lignes(frm))
        Cycle(frm, "Frm_QuartsAjoutModif", Sub(f)
                                               Ctl(Of RadioButton)(f, "RadioButton2_3").Checked = True
                                               ' Only the time of day, 06:30, is kept from this
                                               ' value; Lire below finds it as quHreCoupure.
                                               Ctl(Of DateTimePicker)(f, "DateTimePicker1").Value = #2024-01-01 06:30#
                                               Saisir("Txt_Feuille0", "Jour")(f)
                                           End Sub, "Jour", Saisir("Txt_Feuille0", "Nuit"), "Nuit", Saisir("Txt_Feuille0", "Jour A", "Txt_Feuille3", "8"), "Jour A")
        ' Cutoff day 3 (the value stored by RadioButton2_3) is shown as Mardi in column 1; Trim
        ' removes the padding.
        Assert.Equal("Mardi", Trim(Selection(frm, 1)))
        Assert.Equal({3S, New TimeSpan(6, 30, 0), 8D, 40D}, Lire("SELECT quJrCoupure, quHreCoupure, quGENAVERTJOUR, quGENAVERTSEM FROM Quarts WHERE quNom = 'Jour A'"))
        ExecuteQuery("INSERT INTO Employes (emNom, emNoQuart) VALUES ('Roy', " & frm.NoSeqEnCours & ")")
        SuppressionRefusee(frm)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Clients()
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_Clients
        Cycle(frm, "Frm_ClientsAjoutModif", Saisir("Txt_Feuille0", "Acier Nord", "Txt_Feuille1", "12 rue King", "Txt_Feuille2", "Trois-Rivieres", "Txt_Feuille5", "G9A 1A1"), "Acier Nord",
              Saisir("Txt_Feuille0", "Bois Sud"), "Bois Sud", Saisir("Txt_Feuille0", "Acier Nord Ltee", "Txt_Feuille4", "Canada"), "Acier Nord Ltee")
        ' The detail labels show the modified client; Lbl_Feuille3 was never filled, and
        ' Lbl_Feuille15 stays hidden.
        Assert.Equal({"Acier Nord Ltee", "12 rue King", "Trois-Rivieres", "Canada", "G9A 1A1"}, {0, 1, 2, 4, 5}.Select(Function(i) Ctl(Of Label)(frm, "Lbl_Feuille" & i).Text))
        Assert.False(Ctl(Of Label)(frm, "Lbl_Feuille15").Visible)

        ' The map button opens the address in the browser (xdg-open here).
        Dim dossier = IO.Path.Combine(db.Dossier, "bin")
        IO.Directory.CreateDirectory(dossier)
        ' The script writes its first argument, the address that would be opened, to the file url
        ' in the same folder.
        IO.File.WriteAllText(IO.Path.Combine(dossier, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & dossier & "/url" & vbLf)
        Process.Start("chmod", "+x " & dossier & "/xdg-open").WaitForExit()
        Dim chemin = Environment.GetEnvironmentVariable("PATH")
        ' The folder goes first on PATH, so this script runs instead of any xdg-open already
        ' installed.
        Environment.SetEnvironmentVariable("PATH", dossier & ":" & chemin)
        Try
            Using r As New Repondeur()
                Cliquer(frm, "Button3")
                Assert.Empty(r.Messages)
            End Using
            Dim url = IO.Path.Combine(dossier, "url")
            ' The script is started without waiting for it, so the file is polled for up to 50 ×
            ' 100 ms, five seconds.
            For i = 1 To 50
                If IO.File.Exists(url) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The street, city, country and postal code are joined in that order with ",+", and
            ' the street's spaces appear as +.
            Assert.Equal("http://maps.google.com/maps?q=12+rue+King,+Trois-Rivieres,+Canada,+G9A 1A1", IO.File.ReadAllText(url).Trim())
        Finally
            ' Finally restores PATH even when an assertion fails, so later tests start external
            ' programs normally.
            Environment.SetEnvironmentVariable("PATH", chemin)
        End Try

        ' A project that points at the selected client makes the next delete be refused.
        ExecuteQuery("INSERT INTO Projets (pjNoClient) VALUES (" & frm.NoSeqEnCours & ")")
        SuppressionRefusee(frm)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ClientChoisiDansLaFenetreDeSelection()
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Acier Nord')")
        ExecuteQuery("INSERT INTO Clients (clNom) VALUES ('Bois Sud')")
        ' The global is reset to 0, so that the value 2 checked below can only come from the OK
        ' click.
        gNoClientSelEnCours = 0
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_Clients
        Dim boutons As Boolean() = Nothing
        ' As Frm_ProjetsAjoutModif opens it to pick a project's client.
        frm.bAsFenetreSelection = True
        Using New Repondeur().Sur("Frm_Clients", Sub(f)
                                                      boutons = {Ctl(Of Button)(f, "btnAjouter").Visible, Ctl(Of Button)(f, "btnOK").Visible}
                                                      Choisir(f, "Bois Sud")
                                                      Cliquer(f, "btnOK")
                                                  End Sub)
            ' ShowDialog blocks; the Repondeur action runs inside its modal loop, on the form
            ' itself.
            frm.ShowDialog()
        End Using
        frm.bAsFenetreSelection = False
        Assert.Equal({False, True}, boutons)
        ' Bois Sud was inserted second, so its key is 2.
        Assert.Equal(2, gNoClientSelEnCours)
        ' The form is disposed rather than closed, because a form shown with ShowDialog is only
        ' hidden when it closes; this also drops the default instance.
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub NiveauxAcces()
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_NiveauxAcces
        Cycle(frm, "Frm_NiveauxAccesAjoutModif", Sub(f)
                                                     ' RadioButton10_2 sets field 10, which the detail
                                                     ' label later shows as "Lecture seule".
                                                     Ctl(Of RadioButton)(f, "RadioButton10_2").Checked = True
                                                     Saisir("Txt_Feuille0", "Commis", "Txt_Feuille1", "Bureau")(f)
                                                 End Sub, "Commis", Saisir("Txt_Feuille0", "Patron"), "Patron", Saisir("Txt_Feuille0", "Commis senior"), "Commis senior")
        Assert.Equal({"Commis senior", "Bureau", "Lecture seule"}, {0, 1, 10}.Select(Function(i) Ctl(Of Label)(frm, "Lbl_Feuille" & i).Text))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Usagers()
        ' One access level is inserted first, so ComboBox4 in the user dialog has an entry at
        ' index 0.
        ExecuteQuery("INSERT INTO NiveauxAcces (naDescription, naClients) VALUES ('Commis', 2)")
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_Usagers
        Dim niveau = Sub(f As Form) Ctl(Of ComboBox)(f, "ComboBox4").SelectedIndex = 0
        Cycle(frm, "Frm_UsagersAjoutModif", Sub(f)
                                                niveau(f)
                                                Saisir("Txt_Feuille0", "Marie", "Txt_Feuille1", "Roy", "Txt_Feuille2", "marie", "Txt_Feuille3", "secret")(f)
                                            End Sub, "Marie", Saisir("Txt_Feuille0", "Paul", "Txt_Feuille2", "paul"), "Paul", Saisir("Txt_Feuille0", "Marie-Eve"), "Marie-Eve")
        ' Column 3 of the user list shows the name of the access level.
        Assert.Equal("Commis", Selection(frm, 3))
        ' What the sign-in reads: the name, password and level given.
        Assert.Equal({"Roy", "marie", "secret", "Commis"}, Lire("SELECT usNom, usUsername, usPassword, naDescription FROM Usagers JOIN NiveauxAcces ON usNoNiveauxAcces = naNoSeq WHERE usPrenom = 'Marie-Eve'"))
        ' A second user under a name already taken is refused and the dialog stays open.
        Dim messages As List(Of String) = Nothing
        Using r = New Repondeur().Sur("Frm_UsagersAjoutModif", Sub(f)
                                                                    ' After this action, so that the message box is answered.
                                                                    f.BeginInvoke(Sub()
                                                                                      ' "marie" is the username that Marie-Eve still
                                                                                      ' holds, so the save is refused with one message and
                                                                                      ' the dialog stays open until Annuler.
                                                                                      Saisir("Txt_Feuille0", "Autre", "Txt_Feuille2", "marie")(f)
                                                                                      Cliquer(f, "btnAnnuler")
                                                                                  End Sub)
                                                                End Sub)
            Cliquer(frm, "btnAjouter")
            messages = r.Messages
        End Using
        Assert.Single(messages)
        ' Only Marie-Eve remains: Cycle deleted Paul and the refused add stored nothing.
        Assert.Equal(1, Lignes(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TypeProjets()
        Dim frm = SelsaTor.My.MyProject.Forms.Frm_TypeProjets
        Dim facturable As Boolean
        Cycle(frm, "Frm_TypeProjetsAjoutModif", Sub(f)
                                                    ' A click (button down, up) on the billable box of code 1 opens its rate box.
                                                    Dim chk = Ctl(Of CheckBox)(f, "ChkBox34")
                                                    For Each msg In {&H201, &H202}
                                                        ' The mouse messages go to the CheckBox's protected
                                                        ' WndProc through reflection, so the control's own
                                                        ' click handling toggles it and raises its events.
                                                        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(chk, {Message.Create(chk.Handle, msg, New IntPtr(If(msg = &H201, 1, 0)), New IntPtr(&H20002))})
                                                    Next
                                                    ' Txt_Feuille64 (the rate box) must be enabled right
                                                    ' after the click, before it is filled with 55.
                                                    facturable = Ctl(Of TextBox)(f, "Txt_Feuille64").Enabled
                                                    Saisir("Txt_Feuille0", "SO", "Txt_Feuille1", "Soudure", "Txt_Feuille3", "Coupe", "Txt_Feuille4", "Assemblage", "Txt_Feuille64", "55")(f)
                                                End Sub, "Soudure", Saisir("Txt_Feuille0", "PE", "Txt_Feuille1", "Peinture"), "Peinture",
              Saisir("Txt_Feuille1", "Soudure MIG"), "Soudure MIG", "SO")
        Assert.True(facturable)
        Assert.Equal({"SO", "Soudure MIG", "Coupe", "Assemblage"}, {0, 1, 3, 4}.Select(Function(i) Ctl(Of Label)(frm, "Lbl_Feuille" & i).Text))
        ' The activity codes of the categories are rebuilt on each save.
        Dim dt As New DataTable
        FillDataGrid(dt, "SELECT caNoCode, caDescription, caFacturable, caTauxFacturation FROM CodeActivite ORDER BY caNoCode")
        ' After the last save, only the codes of the remaining category are present: Coupe is code
        ' 0, billable at 55, and Assemblage is code 1, not billable.
        Assert.Equal({"0 Coupe 1 55", "1 Assemblage 0 0"}, dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))))
        ExecuteQuery("INSERT INTO Projets (pjNoTypeProjet) VALUES (" & frm.NoSeqEnCours & ")")
        ' A project of this category and a time entry on project 1 together make the delete be
        ' refused.
        ExecuteQuery("INSERT INTO EnregTemps (etNoProjets) VALUES (1)")
        SuppressionRefusee(frm)
        frm.Close()
    End Sub

    <Fact>
    Public Sub LeNiveauLectureSeuleNeLaisseQueConsulter()
        ' A row is inserted so that the positions grid has a row 0 for the double-click below.
        ExecuteQuery("INSERT INTO Postes (poDescription) VALUES ('Soudeur')")
        Dim f = SelsaTor.My.MyProject.Forms
        ' Level 2 is set on every list, and the lists must then show no enabled add, modify or
        ' delete button; Finally sets 3 back for the other tests.
        gNA_Postes = 2 : gNA_Departements = 2 : gNA_Quarts = 2 : gNA_TypeProjets = 2 : gNA_Clients = 2 : gNA_NiveauxAcces = 2 : gNA_GestionUsagers = 2
        Try
            For Each frm As Form In {f.Frm_Postes, f.Frm_Departements, f.Frm_Quarts, f.Frm_TypeProjets, f.Frm_Clients, f.Frm_NiveauxAcces, f.Frm_Usagers}
                frm.Show(principale)
                Assert.Equal({False, False, False}, {"btnAjouter", "btnModifier", "btnSupprimer"}.Select(Function(b) Ctl(Of Button)(frm, b).Enabled))
                If frm.Name = "Frm_Postes" Then
                    ' A double-click on a row opens no dialog either.
                    Dim ouvert As Boolean
                    Using New Repondeur().Sur("Frm_PostesAjoutModif", Sub(d)
                                                                          ouvert = True
                                                                          Cliquer(d, "btnAnnuler")
                                                                      End Sub)
                        ' OnCellDoubleClick is called through reflection on row 0; if it opened
                        ' the dialog, the action would set ouvert and cancel.
                        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ctl(Of DataGridView)(frm, "DataGridView1"), {New DataGridViewCellEventArgs(0, 0)})
                    End Using
                    Assert.False(ouvert)
                End If
                frm.Close()
            Next
        Finally
            gNA_Postes = 3 : gNA_Departements = 3 : gNA_Quarts = 3 : gNA_TypeProjets = 3 : gNA_Clients = 3 : gNA_NiveauxAcces = 3 : gNA_GestionUsagers = 3
        End Try
    End Sub

End Class
