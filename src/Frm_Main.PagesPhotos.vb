' Lays out a paged grid of pictures with name labels inside FlowLayoutPanel1 and fills it from the
' rows of TablEmpl. DisposePicBox rebuilds everything: it refills the PicBoxes and LabelsEmpl
' lists, sizes a page with CalcuNB_PicBoxParPage, adds alternating rows of pictures and labels to
' the panel, reloads the data and page count, then calls FillPicBoxes for the current page.
' FillPicBoxes finds controls by name, so the layout must keep names as PicBoxn and Lbl_Empln,
' with n the slot index on the page. It also sets the paging buttons and the page label. A menu
' handler opens Frm_Postes owned by this form.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Slot n of page PageEnCours (counted from 1) shows TablEmpl row Decalage+n, where Decalage =
    ''' NB_PicBoxParPage*(PageEnCours-1). With 12 slots per page on page 3, rows 24 to 35 go to
    ''' PicBox0..PicBox11 and Lbl_Empl0..Lbl_Empl11.
    ''' </summary>
    Sub FillPicBoxes(ByVal NB_PageTotal As Integer, ByVal PageEnCours As Integer)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim Decalage As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Dim TS As Date = My.Computer.Clock.LocalTime

        'Décalage pour pouvoir passer d'une page à l'autre
        For i = 0 To (NB_PicBoxParPage * PageEnCours) - NB_PicBoxParPage - 1
            ' Counts up to NB_PicBoxParPage*(PageEnCours-1). On page 1 or lower the body never
            ' runs and the offset stays 0.
            Decalage = Decalage + 1
        Next

        For i = Decalage To ((Decalage + NB_PicBoxParPage) - 1)
            For Each c As PictureBox In PicBoxes
                ' The compared suffix is i minus that same offset, which is the slot index from 0
                ' to NB_PicBoxParPage-1.
                If c.Name = ("PicBox" & (i - ((NB_PicBoxParPage * PageEnCours) - NB_PicBoxParPage))) Then
                    Try
                        ' Releases the previous page's bitmap before replacing it, because
                        ' Image.FromFile keeps its file locked until the image is disposed.
                        If c.Image IsNot Nothing Then c.Image.Dispose()
                        ' Column 3 of the row is the image path. Any exception from the row lookup
                        ' or the file load falls to the Catch below.
                        c.Image = Image.FromFile(TablEmpl(3, i))
                        c.Cursor = Cursors.Hand
                        c.BorderStyle = BorderStyle.FixedSingle
                        c.Tag = TablEmpl(0, i)
                        Exit For
                    Catch
                        ' A row below NB_Empl still gets the default picture, a hand cursor and
                        ' its column 0 Tag. A slot past the entries is blanked, with Tag 0 and no
                        ' border; with NB_Empl 25, row 25 is blanked.
                        If NB_Empl > i Then
                            c.Image = Image.FromFile(sCheminApp & "/images/default.png")
                            c.Cursor = Cursors.Hand
                            c.BorderStyle = BorderStyle.FixedSingle
                            c.Tag = TablEmpl(0, i)
                        Else
                            c.Cursor = Cursors.Arrow
                            c.Image = Nothing
                            c.Tag = 0
                            c.BorderStyle = BorderStyle.None
                        End If
                        Exit For
                    End Try
                End If
            Next

            For Each lb As Label In LabelsEmpl
                If lb.Name = ("Lbl_Empl" & (i - ((NB_PicBoxParPage * PageEnCours) - NB_PicBoxParPage))) Then
                    ' A label reads "column 2 - column 1" only for rows up to NB_Empl whose column
                    ' 0 is non-zero. Otherwise it is hidden and its border is removed.
                    If i <= NB_Empl Then
                        If TablEmpl(0, i) <> 0 Then
                            lb.Text = TablEmpl(2, i) & " - " & TablEmpl(1, i)
                            lb.Visible = True
                            lb.BorderStyle = BorderStyle.FixedSingle
                        Else
                            lb.Visible = False
                            lb.BorderStyle = BorderStyle.None
                        End If
                    Else
                        lb.Visible = False
                        lb.BorderStyle = BorderStyle.None
                    End If
                    Exit For
                End If
            Next
        Next

        ' Forward is disabled on the last page or beyond, for example page 3 of 3.
        If PageEnCours >= NB_PageTotal Then
            Me.ToolStripButtonFwd.Enabled = False
        ElseIf PageEnCours < NB_PageTotal Then
            Me.ToolStripButtonFwd.Enabled = True
        End If

        ' Rewind is disabled only on page 1. A page of 0 or less matches neither branch and leaves
        ' Rewind as it was.
        If PageEnCours = 1 Then
            Me.ToolStripButtonRwd.Enabled = False
        ElseIf PageEnCours > 1 Then
            Me.ToolStripButtonRwd.Enabled = True
        End If

        ' Each text piece comes from MLString.ml_string, which is given an id and a French string.
        Me.ToolStripLabel1.Text = MLString.ml_string(759, "Page ") & PageEnCours.ToString & MLString.ml_string(162, " de ") & NB_PageTotal.ToString
        Me.Cursor = Cursors.Arrow
        Dim TE As Date = My.Computer.Clock.LocalTime
    End Sub

    ''' <summary>
    ''' Refills the lists with all 70 pictures and labels in name order, so list index n holds
    ''' PicBoxn and Lbl_Empln when the layout loop renames by index.
    ''' </summary>
    Sub DisposePicBox()
        PicBoxes.Clear()
        LabelsEmpl.Clear()
        PicBoxes.Add(PicBox0)
        PicBoxes.Add(PicBox1)
        PicBoxes.Add(PicBox2)
        PicBoxes.Add(PicBox3)
        PicBoxes.Add(PicBox4)
        PicBoxes.Add(PicBox5)
        PicBoxes.Add(PicBox6)
        PicBoxes.Add(PicBox7)
        PicBoxes.Add(PicBox8)
        PicBoxes.Add(PicBox9)
        PicBoxes.Add(PicBox10)
        PicBoxes.Add(PicBox11)
        PicBoxes.Add(PicBox12)
        PicBoxes.Add(PicBox13)
        PicBoxes.Add(PicBox14)
        PicBoxes.Add(PicBox15)
        PicBoxes.Add(PicBox16)
        PicBoxes.Add(PicBox17)
        PicBoxes.Add(PicBox18)
        PicBoxes.Add(PicBox19)
        PicBoxes.Add(PicBox20)
        PicBoxes.Add(PicBox21)
        PicBoxes.Add(PicBox22)
        PicBoxes.Add(PicBox23)
        PicBoxes.Add(PicBox24)
        PicBoxes.Add(PicBox25)
        PicBoxes.Add(PicBox26)
        PicBoxes.Add(PicBox27)
        PicBoxes.Add(PicBox28)
        PicBoxes.Add(PicBox29)
        PicBoxes.Add(PicBox30)
        PicBoxes.Add(PicBox31)
        PicBoxes.Add(PicBox32)
        PicBoxes.Add(PicBox33)
        PicBoxes.Add(PicBox34)
        PicBoxes.Add(PicBox35)
        PicBoxes.Add(PicBox36)
        PicBoxes.Add(PicBox37)
        PicBoxes.Add(PicBox38)
        PicBoxes.Add(PicBox39)
        PicBoxes.Add(PicBox40)
        PicBoxes.Add(PicBox41)
        PicBoxes.Add(PicBox42)
        PicBoxes.Add(PicBox43)
        PicBoxes.Add(PicBox44)
        PicBoxes.Add(PicBox45)
        PicBoxes.Add(PicBox46)
        PicBoxes.Add(PicBox47)
        PicBoxes.Add(PicBox48)
        PicBoxes.Add(PicBox49)
        PicBoxes.Add(PicBox50)
        PicBoxes.Add(PicBox51)
        PicBoxes.Add(PicBox52)
        PicBoxes.Add(PicBox53)
        PicBoxes.Add(PicBox54)
        PicBoxes.Add(PicBox55)
        PicBoxes.Add(PicBox56)
        PicBoxes.Add(PicBox57)
        PicBoxes.Add(PicBox58)
        PicBoxes.Add(PicBox59)
        PicBoxes.Add(PicBox60)
        PicBoxes.Add(PicBox61)
        PicBoxes.Add(PicBox62)
        PicBoxes.Add(PicBox63)
        PicBoxes.Add(PicBox64)
        PicBoxes.Add(PicBox65)
        PicBoxes.Add(PicBox66)
        PicBoxes.Add(PicBox67)
        PicBoxes.Add(PicBox68)
        PicBoxes.Add(PicBox69)

        LabelsEmpl.Add(Lbl_Empl0)
        LabelsEmpl.Add(Lbl_Empl1)
        LabelsEmpl.Add(Lbl_Empl2)
        LabelsEmpl.Add(Lbl_Empl3)
        LabelsEmpl.Add(Lbl_Empl4)
        LabelsEmpl.Add(Lbl_Empl5)
        LabelsEmpl.Add(Lbl_Empl6)
        LabelsEmpl.Add(Lbl_Empl7)
        LabelsEmpl.Add(Lbl_Empl8)
        LabelsEmpl.Add(Lbl_Empl9)
        LabelsEmpl.Add(Lbl_Empl10)
        LabelsEmpl.Add(Lbl_Empl11)
        LabelsEmpl.Add(Lbl_Empl12)
        LabelsEmpl.Add(Lbl_Empl13)
        LabelsEmpl.Add(Lbl_Empl14)
        LabelsEmpl.Add(Lbl_Empl15)
        LabelsEmpl.Add(Lbl_Empl16)
        LabelsEmpl.Add(Lbl_Empl17)
        LabelsEmpl.Add(Lbl_Empl18)
        LabelsEmpl.Add(Lbl_Empl19)
        LabelsEmpl.Add(Lbl_Empl20)
        LabelsEmpl.Add(Lbl_Empl21)
        LabelsEmpl.Add(Lbl_Empl22)
        LabelsEmpl.Add(Lbl_Empl23)
        LabelsEmpl.Add(Lbl_Empl24)
        LabelsEmpl.Add(Lbl_Empl25)
        LabelsEmpl.Add(Lbl_Empl26)
        LabelsEmpl.Add(Lbl_Empl27)
        LabelsEmpl.Add(Lbl_Empl28)
        LabelsEmpl.Add(Lbl_Empl29)
        LabelsEmpl.Add(Lbl_Empl30)
        LabelsEmpl.Add(Lbl_Empl31)
        LabelsEmpl.Add(Lbl_Empl32)
        LabelsEmpl.Add(Lbl_Empl33)
        LabelsEmpl.Add(Lbl_Empl34)
        LabelsEmpl.Add(Lbl_Empl35)
        LabelsEmpl.Add(Lbl_Empl36)
        LabelsEmpl.Add(Lbl_Empl37)
        LabelsEmpl.Add(Lbl_Empl38)
        LabelsEmpl.Add(Lbl_Empl39)
        LabelsEmpl.Add(Lbl_Empl40)
        LabelsEmpl.Add(Lbl_Empl41)
        LabelsEmpl.Add(Lbl_Empl42)
        LabelsEmpl.Add(Lbl_Empl43)
        LabelsEmpl.Add(Lbl_Empl44)
        LabelsEmpl.Add(Lbl_Empl45)
        LabelsEmpl.Add(Lbl_Empl46)
        LabelsEmpl.Add(Lbl_Empl47)
        LabelsEmpl.Add(Lbl_Empl48)
        LabelsEmpl.Add(Lbl_Empl49)
        LabelsEmpl.Add(Lbl_Empl50)
        LabelsEmpl.Add(Lbl_Empl51)
        LabelsEmpl.Add(Lbl_Empl52)
        LabelsEmpl.Add(Lbl_Empl53)
        LabelsEmpl.Add(Lbl_Empl54)
        LabelsEmpl.Add(Lbl_Empl55)
        LabelsEmpl.Add(Lbl_Empl56)
        LabelsEmpl.Add(Lbl_Empl57)
        LabelsEmpl.Add(Lbl_Empl58)
        LabelsEmpl.Add(Lbl_Empl59)
        LabelsEmpl.Add(Lbl_Empl60)
        LabelsEmpl.Add(Lbl_Empl61)
        LabelsEmpl.Add(Lbl_Empl62)
        LabelsEmpl.Add(Lbl_Empl63)
        LabelsEmpl.Add(Lbl_Empl64)
        LabelsEmpl.Add(Lbl_Empl65)
        LabelsEmpl.Add(Lbl_Empl66)
        LabelsEmpl.Add(Lbl_Empl67)
        LabelsEmpl.Add(Lbl_Empl68)
        LabelsEmpl.Add(Lbl_Empl69)

        ' Empties the panel so repeated calls don't stack duplicates. The controls themselves stay
        ' referenced by the lists.
        Me.FlowLayoutPanel1.Controls.Clear()
        Dim i As Integer = 0 'compteur
        Dim j As Integer = 0 'compteur
        Dim k As Integer = 0 'compteur
        Dim l As Integer = 0 'compteur

        Call CalcuNB_PicBoxParPage()
        ' A page with no slots leaves the panel empty and skips the reload, which also keeps the
        ' page-count division below from using a zero divisor.
        If NB_PicBoxParPage = 0 Then Exit Sub

        'Ajoute des PicBox en nombre nécessaire
        For i = 0 To NB_PicBoxParPage * 2 - 1
            Try
                ' l is the position inside the current band. When it reaches 2*width it restarts
                ' at 0 and j counts the bands already done.
                If l >= NB_PicBoxLargeur * 2 Then
                    l = 0
                    j = j + 1
                End If

                If l < NB_PicBoxLargeur Then
                    ' In band j, i - j*width runs from j*width to j*width+width-1, so pictures
                    ' keep consecutive indexes across bands. Renaming by that index keeps names
                    ' matched to what FillPicBoxes looks up.
                    PicBoxes.Item(i - (j * NB_PicBoxLargeur)).Name = ("PicBox" & (i - (j * NB_PicBoxLargeur)).ToString)
                    Me.FlowLayoutPanel1.Controls.Add(PicBoxes.Item(i - (j * NB_PicBoxLargeur)))
                    l = l + 1
                ElseIf l < NB_PicBoxLargeur * 2 Then
                    ' Same index shifted back by width, so each label row gets the indexes of the
                    ' picture row above it.
                    LabelsEmpl.Item(i - (j * NB_PicBoxLargeur) - NB_PicBoxLargeur).Name = ("Lbl_Empl" & (i - (j * NB_PicBoxLargeur) - NB_PicBoxLargeur).ToString)
                    Me.FlowLayoutPanel1.Controls.Add(LabelsEmpl.Item(i - (j * NB_PicBoxLargeur) - NB_PicBoxLargeur))
                    l = l + 1
                End If
            Catch
                ' An index past the 70 listed controls throws here. That slot is skipped, but l
                ' still advances, so the later rows stay aligned.
                l = l + 1
            End Try
        Next

        Call FilTablEmpl()
        ' The / operator yields a Double, so 25 entries at 12 per page reach roundUp as about 2.08
        ' rather than being truncated by integer division.
        NB_PageNecessaire = CInt(roundUp(NB_Empl / NB_PicBoxParPage))
        Call InitPicBoxes()

        ' Redraws whatever page PageEnCours already holds, because nothing here resets it.
        Call FillPicBoxes(NB_PageNecessaire, PageEnCours)
    End Sub

    Sub CalcuNB_PicBoxParPage()
        ' The page size is columns times rows, so 4 columns and 2 rows give 8 slots. The row
        ' calculation is given a spacing 20 larger than the column calculation.
        Me.NB_PicBoxLargeur = Me.CalculEmplacementPicBoxDisponiblesLargeur(Me.LargeurPicBox, Me.FlowLayoutPanel1.Width, Me.EspaceEntrePicBox)
        Me.NB_PicBoxHauteur = Me.CalculEmplacementPicBoxDisponiblesHauteur(Me.HauteurPicBox, Me.FlowLayoutPanel1.Height, Me.EspaceEntrePicBox + 20)
        Me.NB_PicBoxParPage = Me.NB_PicBoxLargeur * Me.NB_PicBoxHauteur
    End Sub

    ''' <summary>
    ''' Rebuilds both lists from the panel's current controls, in panel order. Unlike DisposePicBox,
    ''' it lists only controls that were actually placed in the panel.
    ''' </summary>
    Sub FillListeControles()
        PicBoxes.Clear()
        LabelsEmpl.Clear()

        For Each c As Control In Me.FlowLayoutPanel1.Controls
            ' VB's And evaluates both operands, and both tests can run on any control. Like
            ' "PicBox*" matches any name starting with PicBox.
            If TypeOf c Is PictureBox And c.Name Like "PicBox*" Then
                PicBoxes.Add(DirectCast(c, PictureBox))
            End If
            If TypeOf c Is Label And c.Name Like "Lbl_Empl*" Then
                LabelsEmpl.Add(DirectCast(c, Label))
            End If
        Next
    End Sub

    Private Sub PostesTravailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostesTravailToolStripMenuItem.Click
        Try
            ' Show(Me) makes this form the owner, so the workstations window stays in front of it
            ' and closes with it. Any exception is shown in a message box.
            Frm_Postes.Show(Me)
            ' Moves keyboard focus to the window just shown.
            Frm_Postes.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The handler is empty, so closing proceeds unchanged.
    ''' </summary>
    Private Sub Frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

End Class
