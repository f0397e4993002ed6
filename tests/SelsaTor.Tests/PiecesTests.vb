Imports System.IO
Imports System.Reflection
Imports SelsaTor

''' <summary>
''' Units of measure, suppliers, parts and the parts import, through the forms as the program opens
''' them (default instances; the list forms shown, their dialogs modal and answered by a Repondeur).
''' </summary>
Public Class PiecesTests

    Private Shared Sub BaseDuProgramme()
        ' A new database for each test; the globals point the program's queries at it.
        Dim db As New TestDatabase
        gsServeurDBase = TestDatabase.Serveur
        sCheminData = db.Dossier
        ' The import's connection keeps the first string it gets: a new database each test.
        FbConn5.Close()
        FbConn5.ConnectionString = ""
    End Sub

    Private Shared Function Lire(sql As String) As String()
        Dim dt As New DataTable
        ' Joins each row's values with |, so a unit row reads as 1|pc.
        FillDataGrid(dt, sql)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray
    End Function

    ''' <summary>Clicks bouton; the dialog of type T that it opens gets action, the message boxes reponses.</summary>
    Private Shared Function Dialogue(Of T As Form)(bouton As Button, action As Action(Of T), ParamArray reponses() As DialogResult) As List(Of String)
        ' The reponses answer message boxes in the order given. With Form as T and no action, the
        ' call only answers and collects the messages.
        Using r As New Repondeur(reponses)
            ' Keyed by the dialog's type name, so only a dialog of type T gets the action.
            r.Sur(GetType(T).Name, Sub(d) action(CType(d, T)))
            bouton.PerformClick()
            Return r.Messages
        End Using
    End Function

    ''' <summary>A click on the row whose cell in column col reads texte.</summary>
    Private Shared Sub Choisir(grille As DataGridView, texte As String, Optional col As Integer = 0)
        ' First throws when no row reads texte, which fails the test on a missing row.
        Dim ligne = grille.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(col).Value.ToString = texte).Index
        ' The click lands 5 pixels into the cell and halfway down it. Down then up goes through
        ' the grid's own mouse handlers, so the row is selected as a user would select it.
        Dim zone = grille.GetCellDisplayRectangle(col, ligne, False)
        Dim clic As New MouseEventArgs(MouseButtons.Left, 1, zone.X + 5, zone.Y + zone.Height \ 2, 0)
        For Each nom In {"OnMouseDown", "OnMouseUp"}
            GetType(DataGridView).GetMethod(nom, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grille, {clic})
        Next
    End Sub

    ''' <summary>A window message to the control, as the keyboard sends it (KeyPreview forms see it first).</summary>
    Private Shared Sub Touche(ctl As Control, msg As Integer, code As Integer)
        ' Reading Handle creates the window handle if needed; WndProc is protected, hence the
        ' reflection.
        Dim args As Object() = {Message.Create(ctl.Handle, msg, New IntPtr(code), IntPtr.Zero)}
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, args)
    End Sub

    Private Shared Sub Taper(boite As TextBox, texte As String)
        boite.Focus()
        ' The text is set between a key-down and a key-up, so a search that reacts to either key
        ' event runs with the new text.
        Touche(boite, &H100, Keys.A)
        boite.Text = texte
        Touche(boite, &H101, Keys.A)
    End Sub

    <Fact>
    Public Sub LesUnitesDeMesureSeGerentEtUneUniteUtiliseeReste()
        BaseDuProgramme()
        Dim f = SelsaTor.My.MyProject.Forms.Frm_UniteMesure
        ' Shown modelessly; its add, edit and delete dialogs are modal and answered by the
        ' Repondeur.
        f.Show()
        Try
            For Each nom In {"pc", "kg"}
                Dialogue(Of Frm_UniteMesureAjoutModif)(f.btnAjouter, Sub(d)
                                                                       d.Txt_Feuille0.Text = nom
                                                                       d.btnEnregistrer.PerformClick()
                                                                   End Sub)
            Next
            ' The unit just added is selected, and the counter reads 2 of 2.
            Assert.Equal("kg", f.DataGridView1.SelectedRows(0).Cells(0).Value)
            Assert.Equal("Enreg. 2 de 2", f.Lbl_RecCnt.Text)

            Dim lu As String = Nothing
            Dialogue(Of Frm_UniteMesureAjoutModif)(f.btnModifier, Sub(d)
                                                                    lu = d.Txt_Feuille0.Text
                                                                    d.Txt_Feuille0.Text = "m"
                                                                    d.btnEnregistrer.PerformClick()
                                                                End Sub)
            ' The edit dialog opens on the selected unit, kg, and the rename keeps its number 2.
            Assert.Equal("kg", lu)
            Assert.Equal({"1|pc", "2|m"}, Lire("SELECT umNoSeq, umNomUnite FROM UniteMesure ORDER BY umNoSeq"))

            ' A part now uses unit 1, pc.
            ExecuteQuery("INSERT INTO Pieces (piNumero, piNoUniteMesure) VALUES ('P-1', 1)")
            Choisir(f.DataGridView1, "pc")
            Dim messages = Dialogue(Of Form)(f.btnSupprimer, Nothing, DialogResult.Yes)
            ' The second message names the unit. pc stays, while m, which nothing uses, is deleted
            ' after the Yes.
            Assert.Contains("« pc »", messages(1))
            Choisir(f.DataGridView1, "m")
            Dialogue(Of Form)(f.btnSupprimer, Nothing, DialogResult.Yes)
            Assert.Equal({"pc"}, Lire("SELECT umNomUnite FROM UniteMesure"))
            Assert.Equal(1, f.DataGridView1.RowCount)
            ' Column 1 stays hidden after the reload.
            Assert.False(f.DataGridView1.Columns(1).Visible)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnFournisseurSeChoisitOuSAjouteDepuisLaPiece()
        BaseDuProgramme()
        ExecuteQuery("INSERT INTO UniteMesure (umNomUnite) VALUES ('pc')")
        Dim fo = SelsaTor.My.MyProject.Forms.Frm_Fournisseurs
        fo.Show()
        For Each nom In {"Acme", "Beta"}
            Dialogue(Of Frm_FournisseursAjoutModif)(fo.btnAjouter, Sub(d)
                                                                     d.Txt_Feuille0.Text = nom
                                                                     d.btnEnregistrer.PerformClick()
                                                                 End Sub)
        Next
        ' The row to edit must be selected first.
        Choisir(fo.DataGridView1, "Acme")
        Dialogue(Of Frm_FournisseursAjoutModif)(fo.btnModifier, Sub(d)
                                                                  d.Txt_Feuille0.Text = "Acme inc."
                                                                  d.btnEnregistrer.PerformClick()
                                                              End Sub)
        Assert.Equal({"Acme inc.", "Beta"}, Lire("SELECT foNom FROM Fournisseurs ORDER BY foNoSeq"))
        fo.Close()

        ' From the part dialog: pick a supplier, then add one (it comes back selected).
        Dim p = SelsaTor.My.MyProject.Forms.Frm_Pieces
        p.Show()
        Dim choisi As String = Nothing
        Dim premier As String = Nothing
        Using r As New Repondeur
            ' The supplier list handler picks Beta and clicks OK; the add dialog handler creates
            ' Gamma.
            r.Sur("Frm_Fournisseurs", Sub(l)
                                          Choisir(CType(l, Frm_Fournisseurs).DataGridView1, "Beta")
                                          CType(l, Frm_Fournisseurs).btnOK.PerformClick()
                                      End Sub)
            r.Sur("Frm_FournisseursAjoutModif", Sub(d)
                                                    CType(d, Frm_FournisseursAjoutModif).Txt_Feuille0.Text = "Gamma"
                                                    CType(d, Frm_FournisseursAjoutModif).btnEnregistrer.PerformClick()
                                                End Sub)
            ' The part dialog's actions are deferred with BeginInvoke because they open the list
            ' and the add dialog. The handlers above must meet those inside its modal loop.
            r.Sur("Frm_PiecesAjoutModif", Sub(d) d.BeginInvoke(New Action(
                Sub()
                    Dim pa = CType(d, Frm_PiecesAjoutModif)
                    pa.Txt_Feuille2.Text = "P-7"
                    pa.btnSelFournisseur.PerformClick()
                    choisi = pa.ComboBox7.Text
                    ' Button4 adds a supplier; the combo then reloads.
                    pa.Button4.PerformClick()
                    premier = pa.ComboBox7.Items(0).ToString
                    pa.btnEnregistrer.PerformClick()
                End Sub)))
            p.btnAjouter.PerformClick()
        End Using
        p.Close()
        Assert.Equal("Beta", choisi)
        ' The reloaded list still offers no supplier (N/D) first.
        Assert.Equal("N/D", premier)
        ' The saved part keeps Gamma, the supplier selected last.
        Assert.Equal({"P-7|Gamma"}, Lire("SELECT piNumero, foNom FROM Pieces JOIN Fournisseurs ON foNoSeq = piNoFournisseurs"))
    End Sub

    <Fact>
    Public Sub LesPiecesSeGerentSeCherchentEtSeChoisissent()
        BaseDuProgramme()
        ExecuteQuery("INSERT INTO UniteMesure (umNomUnite) VALUES ('pc')")
        ExecuteQuery("INSERT INTO Pieces (piNumero, piDescription, piNoUniteMesure) VALUES ('C-1', 'Clou', 1)")
        Dim f = SelsaTor.My.MyProject.Forms.Frm_Pieces
        f.Show()
        ' Enter in the part number saves once (the form's KeyPreview handler).
        Dialogue(Of Frm_PiecesAjoutModif)(f.btnAjouter, Sub(d)
                                                          d.Txt_Feuille2.Text = "V-1"
                                                          d.Txt_Feuille3.Text = "Vis"
                                                          d.Txt_Feuille4.Text = "2.5"
                                                          ' Enter is sent as a character message to the number
                                                          ' box.
                                                          Touche(d.Txt_Feuille2, &H102, 13)
                                                      End Sub)
        ' C-1 was given no cost, so it reads 0; V-1 is saved once, with 2.5.
        Assert.Equal({"C-1|Clou|0", "V-1|Vis|2.5"}, Lire("SELECT piNumero, piDescription, CAST(piCout AS DOUBLE PRECISION) FROM Pieces ORDER BY piNumero"))
        ' Column 2 of the list holds the part number, which is why Choisir uses column 2 below.
        Assert.Equal("V-1", f.DataGridView1.SelectedRows(0).Cells(2).Value)

        Dim lu As String = Nothing
        Dialogue(Of Frm_PiecesAjoutModif)(f.btnModifier, Sub(d)
                                                           ' The edit dialog opens with the description, and
                                                           ' the unit shown in its combo.
                                                           lu = d.Txt_Feuille3.Text & " " & d.ComboBox1.Text
                                                           d.Txt_Feuille3.Text = "Vis à bois"
                                                           d.btnEnregistrer.PerformClick()
                                                       End Sub)
        Assert.Equal("Vis pc", lu)

        Taper(f.Txt_Rech1, "vis")
        ' Column 3 holds the description; only the renamed part matches vis.
        Assert.Equal({"Vis à bois"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value))
        Taper(f.Txt_Rech1, "")
        Assert.False(f.DataGridView1.Columns(10).Visible)

        ' C-1 is now used by a project part, so its delete is refused and both parts stay.
        ExecuteQuery("INSERT INTO PiecesProjets (pipNoPieces) VALUES (1)")
        Choisir(f.DataGridView1, "C-1", 2)
        Dim messages = Dialogue(Of Form)(f.btnSupprimer, Nothing, DialogResult.Yes)
        Assert.Contains("« C-1 Clou »", messages(1))
        Assert.Equal(2, Lire("SELECT piNoSeq FROM Pieces").Length)
        f.btnQuitter.PerformClick()

        ' Picker mode, as the project parts dialog opens it.
        gNoPieceSelEnCours = 9999999
        ' btnQuitter closed the previous list, so a fresh default instance is made here and put in
        ' picker mode before it shows.
        f = SelsaTor.My.MyProject.Forms.Frm_Pieces
        f.bAsFenetreSelection = True
        Dim boutons As String = Nothing
        Using r As New Repondeur
            r.Sur("Frm_Pieces", Sub(l)
                                    Dim liste = CType(l, Frm_Pieces)
                                    boutons = String.Join(",", liste.Controls.OfType(Of Button).Where(Function(b) b.Visible).Select(Function(b) b.Name).OrderBy(Function(n) n))
                                    Choisir(liste.DataGridView1, "C-1", 2)
                                    liste.btnOK.PerformClick()
                                End Sub)
            f.ShowDialog()
        End Using
        ' In picker mode only these three buttons are visible.
        Assert.Equal("btnAnnuler,btnOK,Button4", boutons)
        Assert.Equal(1L, gNoPieceSelEnCours)
    End Sub

    ''' <summary>
    ''' Frm_Pieces' import button, the file chosen in the file dialog, the sheet's columns mapped to the
    ''' grid's fields (number, unit, description, cost, supplier), then Valider and Importer.
    ''' </summary>
    Private Shared Function Importer(colonnes As String(), ByRef feuilles As String, ParamArray reponses() As DialogResult) As List(Of String)
        ' The import form's default instance is read before it opens, so the file dialog handler
        ' can reach its OpenFileDialog1.
        Dim p = SelsaTor.My.MyProject.Forms.Frm_Pieces
        p.Show()
        Dim ie = SelsaTor.My.MyProject.Forms.Frm_ImportExcel
        Dim fichier = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".xlsx")
        ' Row values are in unit, number, description, cost, supplier order whatever the headers
        ' say; the second row has no supplier.
        ExcelTests.EcrireXlsx(fichier, "Pieces", colonnes, {"pc", "V-1", "Vis", 0.25, "Acme"}, {"kg", "C-2", "Clou", 2, Nothing})
        Dim lues As String = Nothing
        Try
            Using r As New Repondeur(reponses)
                ' The handler under an empty name answers the file dialog: it sets the chosen file
                ' and closes the dialog with OK.
                r.Sur("", Sub(d)
                              ie.OpenFileDialog1.FileName = fichier
                              d.DialogResult = DialogResult.OK
                          End Sub)
                r.Sur("Frm_ImportExcel", Sub(d) d.BeginInvoke(New Action(
                    Sub()
                        ' Loads the workbook. The sheet list read here is Pieces$ in the
                        ' successful import test.
                        ie.btnSelImage2.PerformClick()
                        lues = String.Join(",", ie.ComboBoxTables.Items.Cast(Of String))
                        ' Rows 1 to 4 and 7 of the mapping grid take unit, number, description,
                        ' cost and supplier. A header missing from the sheet leaves its row
                        ' unmapped, as Num leaves the number row empty.
                        For Each champ In {1, 2, 3, 4, 7}
                            Dim colonne = {"", "Unite", "Numero", "Description", "Cout", "", "", "Fournisseur"}(champ)
                            If colonnes.Contains(colonne) Then ie.DataGridView1.Rows(champ).Cells(1).Value = colonne
                        Next
                        ' Clicks Valider first, and Importer only if validation enabled it; the
                        ' import form is then closed so its modal loop ends.
                        ie.Button1.PerformClick()
                        If ie.Button2.Enabled Then ie.Button2.PerformClick()
                        d.Close()
                    End Sub)))
                p.Button4.PerformClick()
                Return r.Messages
            End Using
        Finally
            ' Set in Finally, so the ByRef caller gets the sheet list even if the import fails;
            ' the workbook file is deleted either way.
            feuilles = lues
            p.Close()
            File.Delete(fichier)
        End Try
    End Function

    <Fact>
    Public Sub UnFichierExcelValideSImporteEnPieces()
        BaseDuProgramme()
        For Each u In {"pc", "kg"}
            ExecuteQuery("INSERT INTO UniteMesure (umNomUnite) VALUES ('" & u & "')")
        Next
        ' Both units and the supplier exist, so every row validates.
        ExecuteQuery("INSERT INTO Fournisseurs (foNom) VALUES ('Acme')")
        Dim feuilles As String = Nothing
        Dim messages = Importer({"Unite", "Numero", "Description", "Cout", "Fournisseur"}, feuilles)
        Assert.Equal("Pieces$", feuilles)
        ' One message comes from Valider for the two rows, and one from the import.
        Assert.Equal(2, messages.Count)
        Assert.StartsWith("Les 2 enregistrements", messages(0))
        Assert.StartsWith("2 enregistrements ont été importés", messages(1))
        ' C-2 has no supplier and gets 0; V-1 is linked to Acme, supplier 1.
        Assert.Equal({"C-2|Clou|kg|2|0", "V-1|Vis|pc|0.25|1"},
                     Lire("SELECT piNumero, piDescription, umNomUnite, CAST(piCout AS DOUBLE PRECISION), piNoFournisseurs FROM Pieces JOIN UniteMesure ON umNoSeq = piNoUniteMesure ORDER BY piNumero"))
    End Sub

    <Fact>
    Public Sub UneFeuilleSansColonneObligatoireEstRefusee()
        BaseDuProgramme()
        ExecuteQuery("INSERT INTO UniteMesure (umNomUnite) VALUES ('pc')")
        ExecuteQuery("INSERT INTO Fournisseurs (foNom) VALUES ('Acme')")
        ' No part number column; the second part's unit (A3) is unknown: the user stops there.
        Dim messages = Importer({"Unite", "Num", "Description", "Cout", "Fournisseur"}, Nothing, DialogResult.Yes, DialogResult.No)
        Assert.Equal(2, messages.Count)
        Assert.Contains("dans la cellule 2 est vide", messages(0))
        Assert.StartsWith("L'unité de mesure inscrite dans la cellule A3 ", messages(1))
        ' Nothing is imported.
        Assert.Empty(Lire("SELECT piNoSeq FROM Pieces"))
    End Sub

End Class
