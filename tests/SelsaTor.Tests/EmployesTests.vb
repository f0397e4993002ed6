Imports SelsaTor

Public Class EmployesTests

    ''' <summary>Starts the program and opens the employee list from the toolbar, as a user does.</summary>
    Private Shared Function OuvrirEmployes(p As Poste) As Frm_Employes
        ' Starts the program, then clicks the toolbar's employee button. The list is then taken
        ' from the My.Forms default instance.
        p.Demarrer().ToolStripButton1.PerformClick()
        Return Global.SelsaTor.My.MyProject.Forms.Frm_Employes
    End Function

    ''' <summary>
    ''' Lets the responder handlers use the add/edit dialog's controls without repeating the cast.
    ''' </summary>
    Private Shared Function Dialogue(d As Form) As Frm_EmployesAjoutModif
        Return CType(d, Frm_EmployesAjoutModif)
    End Function

    <Fact>
    Public Sub AjouterModifierEtSupprimerUnEmploye()
        Using p As New Poste
            ' 'Soudeur' is the only post in the base, so ComboBox22 index 0 selects it, as the
            ' join below confirms.
            ExecuteQuery("INSERT INTO Postes (poDescription) VALUES ('Soudeur')")
            Dim emp = OuvrirEmployes(p)

            Using r = New Repondeur().Sur("Frm_EmployesAjoutModif", Sub(d)
                                                                        With Dialogue(d)
                                                                            .Txt_Feuille0.Text = "Ann"
                                                                            .Txt_Feuille1.Text = "O'Neil"
                                                                            .Txt_Feuille2.Text = "E7"
                                                                            ' The 45.5 typed here is stored as
                                                                            ' emTauxHoraireFacturation.
                                                                            .Txt_Feuille19.Text = "45.5"
                                                                            .ComboBox22.SelectedIndex = 0
                                                                            ' A new department, made from its own dialog, becomes the choice.
                                                                            Dim a = Dialogue(d)
                                                                            a.TabControl1.SelectedTab = a.TabPage2
                                                                            ' The clicks are posted so that they run after the
                                                                            ' dialog is shown. The department dialog, answered
                                                                            ' by the second handler, must close before the
                                                                            ' employee is saved.
                                                                            a.BeginInvoke(Sub()
                                                                                              a.btnAjoutDepartement.PerformClick()
                                                                                              a.btnEnregistrer.PerformClick()
                                                                                          End Sub)
                                                                        End With
                                                                    End Sub).Sur("Frm_DepartementsAjoutModif", Sub(d)
                                                                                                                   CType(d, Frm_DepartementsAjoutModif).Txt_Feuille0.Text = "Atelier"
                                                                                                                   CType(d, Frm_DepartementsAjoutModif).btnEnregistrer.PerformClick()
                                                                                                               End Sub)
                emp.btnAjouter.PerformClick()
            End Using
            Dim ligne = TestDatabase.Lire("SELECT emPrenom, emNom, emTauxHoraireFacturation, poDescription, emDateCreation, emDateDepart, deDescription FROM Employes JOIN Postes ON emNoPoste = poNoSeq JOIN Departements ON emNoDepartement = deNoSeq")(0)
            Assert.Equal({"Ann", "O'Neil", "Soudeur", "Atelier"}, {ligne(0), ligne(1), ligne(3), ligne(6)})
            Assert.Equal(45.5D, CDec(ligne(2)))
            ' A new employee gets today's date as its creation date and a NULL departure date.
            Assert.Equal(Date.Today, CDate(ligne(4)))
            Assert.True(IsDBNull(ligne(5)))
            Assert.Equal("Ann", emp.Lbl_Feuille0.Text)
            Assert.Equal("Soudeur", emp.Lbl_Feuille29.Text)

            ' Double-clicking the name opens the dialog on it; the other fields keep their values.
            Using r = New Repondeur().Sur("Frm_EmployesAjoutModif", Sub(d)
                                                                        Assert.Equal("O'Neil", Dialogue(d).Txt_Feuille1.Text)
                                                                        Assert.True(Dialogue(d).Txt_Feuille1.Focused)
                                                                        Dialogue(d).Txt_Feuille1.Text = "Leblanc"
                                                                        Dialogue(d).btnEnregistrer.PerformClick()
                                                                    End Sub)
                ' The handler is private, so it is invoked by reflection with the name label as
                ' sender.
                GetType(Frm_Employes).GetMethod("Lbl_Feuille1_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(emp, {emp.Lbl_Feuille1, EventArgs.Empty})
            End Using
            ligne = TestDatabase.Lire("SELECT emNom, emTauxHoraireFacturation, emNoPoste, emDateCreation FROM Employes")(0)
            Assert.Equal("Leblanc", ligne(0))
            Assert.Equal(45.5D, CDec(ligne(1)))
            ' Only the name changes: the rate, the post key 1 and the creation date stay as they
            ' were.
            Assert.Equal(1, CInt(ligne(2)))
            Assert.Equal(Date.Today, CDate(ligne(3)))
            Assert.Equal("Leblanc", emp.Lbl_Feuille1.Text)

            ' Closing the list rebuilds the main window's photo wall.
            emp.Close()
            Application.DoEvents()
            Assert.Equal("E7 - Ann Leblanc", Global.SelsaTor.My.MyProject.Forms.Frm_Main.LabelsEmpl(0).Text)

            ' The delete takes the employee's warnings with it.
            ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert) SELECT emNoSeq, 1 FROM Employes")
            Global.SelsaTor.My.MyProject.Forms.Frm_Main.ToolStripButton1.PerformClick()
            emp = Global.SelsaTor.My.MyProject.Forms.Frm_Employes
            ' Answering Yes confirms the delete.
            Using r As New Repondeur(DialogResult.Yes)
                emp.btnSupprimer.PerformClick()
            End Using
            Assert.Equal(0, TestDatabase.Lire("SELECT COUNT(*) FROM Employes")(0)(0))
            Assert.Equal(0, TestDatabase.Lire("SELECT COUNT(*) FROM Avertissements")(0)(0))
            Assert.Equal(0, emp.DataGridView1.Rows.Count)
            ' Once the list is empty, column 5 is hidden.
            Assert.False(emp.DataGridView1.Columns(5).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LaSuppressionEstRefuseeTantQueDuTempsEstInscrit()
        Using p As New Poste
            ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('E1', 'Ann', 'Roy')")
            ' A time entry for the employee blocks the delete.
            ExecuteQuery("INSERT INTO EnregTemps (etNoEmployes, etDureeDix) SELECT emNoSeq, 2 FROM Employes")
            Dim emp = OuvrirEmployes(p)
            Using r As New Repondeur(DialogResult.Yes)
                emp.btnSupprimer.PerformClick()
                ' There are two messages: the confirmation, then a refusal whose text names 'E1 -
                ' Ann Roy'. The employee stays in the base and in the grid.
                Assert.Equal(2, r.Messages.Count)
                Assert.Contains("E1 - Ann Roy", r.Messages(1))
            End Using
            Assert.Equal(1, TestDatabase.Lire("SELECT COUNT(*) FROM Employes")(0)(0))
            Assert.Equal(1, emp.DataGridView1.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LEditionPro3RefuseUnQuatriemeEmploye()
        Using p As New Poste
            For i = 1 To 3
                ExecuteQuery("INSERT INTO Employes (emNoEmpl, emPrenom, emNom) VALUES ('E" & i & "', 'P', 'N')")
            Next
            Dim emp = OuvrirEmployes(p)
            ' The PRO3 edition is set after the list opens. With three employees already in the
            ' base, Add shows message 794 and never opens the dialog.
            Version_Pro_Home = "PRO3"
            Dim ouvert As Boolean
            Using r = New Repondeur().Sur("Frm_EmployesAjoutModif", Sub(d)
                                                                        ouvert = True
                                                                        d.Close()
                                                                    End Sub)
                emp.btnAjouter.PerformClick()
                Assert.Equal({ml_string(794, "")}, r.Messages)
            End Using
            Assert.False(ouvert)
            Assert.Equal(3, TestDatabase.Lire("SELECT COUNT(*) FROM Employes")(0)(0))
        End Using
    End Sub

End Class
