' Handles entry and editing of time-sheet lines: the grid of time records feeds the detail text
' boxes, while buttons and double-clicks change start, end, activity, note, reference and rate
' factor. EtatRecordsetMan is the shared state: 0 while browsing, 2 once a line is being added,
' and moved from 0 to 1 on the first edit of an existing line, when NoterValeursAvantModifEnreg
' loads the stored values. NoSeqEnregTempsEnCours is kept in step with the grid selection and
' names the EnregTemps row that every lookup here reads. Dialog forms hand back their results and
' a cancel flag through globals read right after ShowDialog returns.
Imports System.Data.OleDb
Partial Public Class Frm_FeuilleTemps
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the stored activity code, note, reference and rate factor of record
    ''' NoSeqEnregTempsEnCours into the ...EnCoursModif fields. Every caller runs it just as the
    ''' state moves from 0 to 1, so later edits (reference, note, factor, activity) start from the
    ''' database values.
    ''' </summary>
    Sub NoterValeursAvantModifEnreg()

        LectureFBReader(FbReaderLOC, "SELECT etNoCodeActivite, etNote, etReference, etFacteurTemps FROM EnregTemps WHERE etNoSeq = " & NoSeqEnregTempsEnCours, Nothing)
        FbReaderLOC.Read()
        NoActiviteEnCoursModif = FbReaderLOC.GetValue(0)
        NoteEnCoursModif = FbReaderLOC.GetString(1)
        NoRefEnCoursModif = FbReaderLOC.GetString(2)
        dblFacteurEnCoursModif = FbReaderLOC.GetValue(3)
        FbReaderLOC.Close()


    End Sub

    ''' <summary>
    ''' Takes the value in txtTemps as the end time, then recomputes the duration from the start and
    ''' end boxes.
    ''' </summary>
    Private Sub btnFin_Click(sender As Object, e As EventArgs) Handles btnFin.Click
        Dim DebutTotSec, FinTotSec, DureeTotSec


        txtFin.Text = txtTemps.Text

        ' An empty box becomes midnight so that CDate below always gets a time it can parse.
        If txtDebut.Text = "" Then txtDebut.Text = "00:00"
        If txtFin.Text = "" Then txtFin.Text = "00:00"

        ' Times become seconds since midnight; only hours and minutes count, so any seconds are
        ' dropped.
        DebutTotSec = CDate(txtDebut.Text).Hour * 3600 + CDate(txtDebut.Text).Minute * 60
        FinTotSec = CDate(txtFin.Text).Hour * 3600 + CDate(txtFin.Text).Minute * 60

        DureeTotSec = FinTotSec - DebutTotSec
        ' A line that crosses midnight wraps around: start 22:30 (81000 s) and end 01:15 (4500 s)
        ' give 4500 + (86400 - 81000) = 9900 s, which is 2 h 45.
        If DureeTotSec < 0 Then DureeTotSec = FinTotSec + (86400 - DebutTotSec)

        ' Only the first five characters of the ConvIntTime text are kept, trimmed, as the
        ' duration shown.
        txtDuree.Text = Trim(Mid(ConvIntTime(0, 0, DureeTotSec, False), 1, 5))

        ' The first change to a browsed line puts the form into state 1 and snapshots the record
        ' before it is modified.
        If EtatRecordsetMan = 0 Then
            EtatRecordsetMan = 1
            Call NoterValeursAvantModifEnreg()
            Call UpdateButtons()
        End If

    End Sub

    ''' <summary>
    ''' Fills the detail boxes from the selected grid row: cells 0 to 8 map to project, client,
    ''' description, activity, start, end, duration, factor and reference.
    ''' </summary>
    Sub UpdCaseTxt()
        If DataGridView1.SelectedRows.Count = 0 Then
            txtNoProjet.Text = ""
            txtClient.Text = ""
            txtDescription.Text = ""
            txtActivite.Text = ""
            txtDebut.Text = ""
            txtFin.Text = ""
            txtDuree.Text = ""
            txtFacteur.Text = ""
            txtRef.Text = ""
        Else
            ' The boxes are refilled only while browsing; in state 1 they are left alone so
            ' pending edits stay visible, and in state 2 they are cleared for the new line.
            If EtatRecordsetMan = 0 Then
                txtNoProjet.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(0).Value)
                txtClient.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(1).Value)
                txtDescription.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(2).Value)
                If DataGridView1.SelectedRows.Count > 0 Then
                    txtActivite.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(3).Value)
                Else
                    txtActivite.Text = "N/D"
                End If
                ' The "t" format keeps only the short time of the start and end cells.
                txtDebut.Text = Format(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(4).Value, "t")
                txtFin.Text = Format(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(5).Value, "t")
                txtDuree.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(6).Value)
                txtFacteur.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(7).Value)
                txtRef.Text = CStr(DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(8).Value)

            ElseIf EtatRecordsetMan = 2 Then

                txtNoProjet.Text = ""
                txtClient.Text = ""
                txtDescription.Text = ""
                txtActivite.Text = ""
                txtDebut.Text = ""
                txtFin.Text = ""
                txtDuree.Text = ""
                txtFacteur.Text = ""
                txtRef.Text = ""

            End If

        End If

        ' coloriage du bouton NOTE et REF
        If DataGridView1.SelectedRows.Count > 0 Then
            ' Cell 9 holds the note and cell 8 the reference; a non-empty value tints its button
            ' pale red.
            If DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(9).Value <> "" Then btnNote.BackColor = CouleurRougePale Else btnNote.BackColor = Color.Transparent
            If DataGridView1.Rows.Item(DataGridView1.SelectedRows(0).Index).Cells(8).Value <> "" Then btnRef.BackColor = CouleurRougePale Else btnRef.BackColor = Color.Transparent

        Else
            btnNote.BackColor = Color.Transparent
            btnRef.BackColor = Color.Transparent
        End If

        ' The adjusted duration always starts equal to the duration just shown.
        txtAjusDuree.Text = txtDuree.Text

        ' In insertion mode 1 start and end times are not used, so both boxes show N/A whatever
        ' was loaded above.
        If ModeInsertionTempsEnCours = 1 Then
            txtFin.Text = "N/A"
            txtDebut.Text = "N/A"
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim DebutTotSec, FinTotSec, DureeTotSec


        ' A double-click on the header row gives RowIndex -1, so Rows(-1) throws and the current
        ' record falls back to 0.
        Try
            NoSeqEnregTempsEnCours = DataGridView1.Rows(e.RowIndex).Cells(10).Value
        Catch ex As Exception
            NoSeqEnregTempsEnCours = 0
        End Try

        ' Times can be edited here only in insertion mode 2, and only from the start and end
        ' columns; not on a read-only sheet (gNA_FeuilleTemps 3), as its buttons.
        If (e.ColumnIndex = 4 Or e.ColumnIndex = 5) And ModeInsertionTempsEnCours = 2 And gNA_FeuilleTemps <> 3 Then

            ' The stored start and end are read so the time dialog opens on the saved value rather
            ' than the formatted text.
            LectureFBReader(FbReaderLOC, "SELECT etDebut, etFin FROM EnregTemps WHERE etNoSeq = " & NoSeqEnregTempsEnCours, Nothing)
            FbReaderLOC.Read()

            If e.ColumnIndex = 4 Then

                Frm_ModifHeureFeuilleTemps.TempsInitial = FbReaderLOC.GetDateTime(0)
                Frm_ModifHeureFeuilleTemps.ShowDialog(Me)
                txtDebut.Text = Format(Frm_ModifHeureFeuilleTemps.TempsFinal, "t")

                ' With no end time yet, the end is set equal to the new start, which gives a
                ' duration of zero.
                If txtFin.Text = "" Then txtFin.Text = txtDebut.Text

                DebutTotSec = CDate(txtDebut.Text).Hour * 3600 + CDate(txtDebut.Text).Minute * 60
                FinTotSec = CDate(txtFin.Text).Hour * 3600 + CDate(txtFin.Text).Minute * 60

                DureeTotSec = FinTotSec - DebutTotSec
                If DureeTotSec < 0 Then DureeTotSec = FinTotSec + (86400 - DebutTotSec)

                txtDuree.Text = Trim(Mid(ConvIntTime(0, 0, DureeTotSec, False), 1, 5))

                ' btnFin is usable only once a start time exists.
                If txtDebut.Text <> "" Then btnFin.Enabled = True Else btnFin.Enabled = False

                FbReaderLOC.Close()

            ElseIf e.ColumnIndex = 5 Then

                Frm_ModifHeureFeuilleTemps.TempsInitial = FbReaderLOC.GetDateTime(1)
                Frm_ModifHeureFeuilleTemps.ShowDialog(Me)
                txtFin.Text = Format(Frm_ModifHeureFeuilleTemps.TempsFinal, "t")

                If txtDebut.Text = "" Then txtDebut.Text = "00:00"
                If txtFin.Text = "" Then txtFin.Text = "00:00"

                DebutTotSec = CDate(txtDebut.Text).Hour * 3600 + CDate(txtDebut.Text).Minute * 60
                FinTotSec = CDate(txtFin.Text).Hour * 3600 + CDate(txtFin.Text).Minute * 60

                DureeTotSec = FinTotSec - DebutTotSec
                If DureeTotSec < 0 Then DureeTotSec = FinTotSec + (86400 - DebutTotSec)

                txtDuree.Text = Trim(Mid(ConvIntTime(0, 0, DureeTotSec, False), 1, 5))

                FbReaderLOC.Close()

            End If

            ' As with the other edits, the first change moves a browsed line into state 1 before
            ' saving.
            If EtatRecordsetMan = 0 Then
                EtatRecordsetMan = 1
                Call NoterValeursAvantModifEnreg()
                Call UpdateButtons()
            End If

            ' enregistrer
            Enregistrer()

        End If

    End Sub

    Private Sub DataGridView1_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp

        UpdCaseTxt()

    End Sub

    Private Sub btnAjouter_Click(sender As Object, e As EventArgs) Handles btnAjouter.Click

        Dim FbReaderLOC3 As OleDbDataReader = Nothing
        ' Counts projects whose pjIndArchives is 0; a new line needs at least one such project.
        LectureFBReader(FbReaderLOC3, "SELECT COUNT(pjNoSeq) as Tot FROM Projets WHERE pjIndArchives = 0", Nothing)
        FbReaderLOC3.Read()

        If FbReaderLOC3.GetValue(0) <= 0 Then
            MsgBox(ml_string(636, "Aucun projet n'est inscrit!  Impossible d'ajouter une ligne.  "), MsgBoxStyle.Exclamation, ml_string(304, "Attention!"))
        Else

            ' State 2 is set before UpdCaseTxt so that the detail boxes are cleared for the new
            ' line.
            EtatRecordsetMan = 2

            Call UpdCaseTxt()
            Call UpdateButtons()

            ' Setting the default instance to Nothing makes ShowDialog open a fresh project
            ' selector instead of reusing the previous one.
            Frm_SelProjet = Nothing
            Frm_SelProjet.ShowDialog(Me)

            ' The cancel flag read after the dialog decides between dropping the new line and
            ' filling it in.
            If gbAnnulationAjoutFeuilleTemps Then
                Call Annulation()
            Else

                ' A new line always starts at the Simple rate, factor 1.
                txtFacteur.Text = ml_string(617, "Simple")
                dblFacteurEnCoursModif = 1

                ' The project and activity chosen in the dialog come back through gNoProjetEnCours
                ' and gNoCodeActiviteEnCours.
                NoProjetEnCoursModif = gNoProjetEnCours
                NoActiviteEnCoursModif = gNoCodeActiviteEnCours

                RefreshDataPourEnregistrement(NoProjetEnCoursModif, NoActiviteEnCoursModif, NoEmplEnCours)
            End If
        End If
        FbReaderLOC3.Close()

    End Sub

    ''' <summary>
    ''' Reads project number, client name, project description and activity text for one project and
    ''' shows them in the first four detail boxes.
    ''' </summary>
    Sub RefreshDataPourEnregistrement(ByVal NoProjet As Integer, ByVal NoActivite As Integer, ByVal NoEmpl As Integer)
        Dim NomDescriptionActivite As String = ""

        ' Activity 99999 selects a literal text expression instead of a column; any other number
        ' builds a column name, so with the default text activity 3 reads tpDescrCode3.
        If NoActivite = 99999 Then
            NomDescriptionActivite = ml_string(637, "'N/D'")
        Else
            NomDescriptionActivite = ml_string(638, "tpDescrCode") & NoActivite.ToString
        End If

        ' The column order in this query must match the indexes 0 to 3 read below.
        LectureFBReader(FbReaderLOC, "SELECT " + sChampsProjet & ", clNom, pjDescription, " & NomDescriptionActivite & ", pjNoSeq" & " FROM Projets " & "JOIN Clients ON clNoSeq = pjNoClient JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet WHERE pjNoSeq = " + NoProjet.ToString, Nothing)
        FbReaderLOC.Read()

        txtNoProjet.Text = FbReaderLOC.GetString(0)
        txtClient.Text = FbReaderLOC.GetString(1)
        txtDescription.Text = FbReaderLOC.GetString(2)
        txtActivite.Text = FbReaderLOC.GetString(3)

        FbReaderLOC.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp

        Call UpdCaseTxt()

    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As EventArgs) Handles btnAnnuler.Click

        Call Annulation()

    End Sub

    ''' <summary>
    ''' Returns to browsing: state 0 is set before UpdCaseTxt so the boxes refill from the selected
    ''' row.
    ''' </summary>
    Sub Annulation()

        EtatRecordsetMan = 0
        Call UpdCaseTxt()
        Call UpdateButtons()
        ' The cancel flag is cleared so the next dialog does not start out cancelled.
        gbAnnulationAjoutFeuilleTemps = False

    End Sub

    Private Sub btnRef_Click(sender As Object, e As EventArgs) Handles btnRef.Click

        ' remettre valeurs precedentes car sinon les valeur de la selection derniere avant la modification
        ' continueraient a se reafficher dans la fiche si on reclique sur REF ou NOTE, et cela nous interesse
        ' seulement la premiere fois que l'on clique sur NOTE ou REF
        If NoRefEnCoursModif <> "" Then gRefEnCours = NoRefEnCoursModif

        ' In state 1 the pending reference is kept; otherwise the stored reference of the current
        ' record is loaded.
        If NoSeqEnregTempsEnCours > 0 And EtatRecordsetMan <> 1 Then
            LectureFBReader(FbReaderLOC, "SELECT etReference FROM EnregTemps WHERE etNoSeq = " + NoSeqEnregTempsEnCours.ToString, Nothing)
            FbReaderLOC.Read()
            gRefEnCours = FbReaderLOC.GetString(0)
        End If

        ' A line being added starts with an empty reference.
        If EtatRecordsetMan = 2 Then gRefEnCours = ""

        ' A fresh reference dialog is opened each time; it edits gRefEnCours.
        Frm_ModifRef = Nothing
        Frm_ModifRef.ShowDialog()

        ' On cancel the pending reference is emptied; otherwise the line enters state 1 and the
        ' dialog result is kept and shown.
        If gbAnnulationAjoutFeuilleTemps Then

            NoRefEnCoursModif = ""

        Else

            If EtatRecordsetMan = 0 Then
                EtatRecordsetMan = 1
                Call NoterValeursAvantModifEnreg()
                Call UpdateButtons()
            End If

            NoRefEnCoursModif = gRefEnCours
            txtRef.Text = NoRefEnCoursModif

        End If

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' C'EST POUR DÉSELECTIONNER TOUTES LES LIGNES SAUF LA PREMIERE

        ' (Under Mono, while a new DataSource is bound, the old rows stay a moment without columns.)
        If DataGridView1.RowCount > 0 And DataGridView1.ColumnCount > 10 Then
            ' Only the first selected row is kept: the last one is deselected until one is left.
            While DataGridView1.SelectedRows.Count > 1
                DataGridView1.SelectedRows(DataGridView1.SelectedRows.Count - 1).Selected = False
            End While

            If DataGridView1.SelectedRows.Count > 0 Then
                ' Cell 10 holds the record's etNoSeq, which becomes the current record.
                NoSeqEnregTempsEnCours = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells(10).Value
            Else
                ' When nothing is left selected, the first row is selected so a current record
                ' always exists while the grid has rows.
                DataGridView1.Rows(0).Selected = True

                NoSeqEnregTempsEnCours = DataGridView1.Rows(0).Cells(10).Value
            End If

        Else
            NoSeqEnregTempsEnCours = 0
        End If

    End Sub

    ''' <summary>
    ''' Changes the activity of the current record, only when the project type of its project has
    ''' activity codes enabled.
    ''' </summary>
    Private Sub btnActivite_Click(sender As Object, e As EventArgs) Handles btnActivite.Click
        Dim FbReaderLOC As OleDbDataReader = Nothing

        If NoSeqEnregTempsEnCours > 0 Then

            ' The project is taken from the stored record, not from the detail boxes.
            LectureFBReader(FbReaderLOC, "SELECT etNoProjets FROM EnregTemps WHERE etNoSeq = " + NoSeqEnregTempsEnCours.ToString, Nothing)
            FbReaderLOC.Read()
            gNoProjetEnCours = FbReaderLOC.GetValue(0)
            FbReaderLOC.Close()

            LectureFBReader(FbReaderLOC, "SELECT tpCodeActif FROM Projets JOIN TypeProjets ON tpNoSeq = pjNoTypeProjet WHERE pjNoSeq = " + gNoProjetEnCours.ToString, Nothing)
            FbReaderLOC.Read()

            ' tpCodeActif equal to 1 allows an activity choice; any other value leaves the click
            ' without effect.
            If FbReaderLOC.GetValue(0) = 1 Then

                If EtatRecordsetMan = 0 Then
                    EtatRecordsetMan = 1
                    Call NoterValeursAvantModifEnreg()
                    Call UpdateButtons()
                End If

                ' The flag is raised only while the activity dialog is open.
                bProvFrm_FeuilleTemps = True
                Frm_SelActivite.ShowDialog()
                bProvFrm_FeuilleTemps = False

                ' A cancelled choice returns the whole form to browsing; otherwise the new project
                ' and activity are shown.
                If gbAnnulationAjoutFeuilleTemps Then

                    Call Annulation()

                Else

                    NoProjetEnCoursModif = gNoProjetEnCours
                    NoActiviteEnCoursModif = gNoCodeActiviteEnCours

                    RefreshDataPourEnregistrement(NoProjetEnCoursModif, NoActiviteEnCoursModif, NoEmplEnCours)
                End If

            End If
            FbReaderLOC.Close()

        End If

    End Sub

    Private Sub btnNote_Click(sender As Object, e As EventArgs) Handles btnNote.Click
        ' la meme chose qe dans bloc note meme si ce n'est pas la meme fiche programme

        ' remettre valeurs precedentes car sinon les valeur de la selection derniere avant la modification
        ' continuerait a se reafficher dans la fiche si on reclique sur REF ou NOTE, et cela nous interesse
        ' seulement la premiere fois que l'on clique sur NOTE ou REF
        If NoteEnCoursModif <> "" Then gNoteEnCours = NoteEnCoursModif

        ' In state 1 the pending note is kept; otherwise the stored note of the current record is
        ' loaded.
        If NoSeqEnregTempsEnCours > 0 And EtatRecordsetMan <> 1 Then
            LectureFBReader(FbReaderLOC, "SELECT etNote FROM EnregTemps WHERE etNoSeq = " + NoSeqEnregTempsEnCours.ToString, Nothing)
            FbReaderLOC.Read()
            gNoteEnCours = FbReaderLOC.GetString(0)
        End If

        ' A line being added starts with an empty note.
        If EtatRecordsetMan = 2 Then gNoteEnCours = ""

        ' A fresh note dialog is opened each time; it edits gNoteEnCours.
        Frm_ModifNote = Nothing
        Frm_ModifNote.ShowDialog()

        ' On cancel the pending note is emptied; otherwise the line enters state 1 and the dialog
        ' result is kept.
        If gbAnnulationAjoutFeuilleTemps Then

            NoteEnCoursModif = ""

        Else

            If EtatRecordsetMan = 0 Then
                EtatRecordsetMan = 1
                Call NoterValeursAvantModifEnreg()
                Call UpdateButtons()
            End If

            ' Unlike the reference, the note has no text box, so only the pending value changes.
            NoteEnCoursModif = gNoteEnCours

        End If
    End Sub

    Private Sub btnFacteur_Click(sender As Object, e As EventArgs) Handles btnFacteur.Click
        ' comme pour le bloc note car independant de la fiche qui est differente a la base

        ' prog jamais appele sanas qu'il soit precede d'une tentative d'enregistrement,
        ' donc toute modif est annulee dans enregistrer  si aucune modif n'est observable
        ' donc toute modif est bien validee sinon annulee

        If EtatRecordsetMan = 0 Then
            EtatRecordsetMan = 1
            Call NoterValeursAvantModifEnreg()
            Call UpdateButtons()
        End If

        ' Each click moves to the next rate in the cycle Simple 1, Et demi 1.5, Double 2, Triple
        ' 3, then back to Simple; the text is compared with the translated labels, so a value
        ' matching none of them is left unchanged.
        If Trim(txtFacteur.Text) = ml_string(617, "Simple") Then
            txtFacteur.Text = ml_string(481, "Et demi")
            dblFacteurEnCoursModif = 1.5
        ElseIf Trim(txtFacteur.Text) = ml_string(481, "Et demi") Then
            txtFacteur.Text = ml_string(618, "Double")
            dblFacteurEnCoursModif = 2
        ElseIf Trim(txtFacteur.Text) = ml_string(618, "Double") Then
            txtFacteur.Text = ml_string(619, "Triple")
            dblFacteurEnCoursModif = 3
        ElseIf Trim(txtFacteur.Text) = ml_string(619, "Triple") Then
            txtFacteur.Text = ml_string(617, "Simple")
            dblFacteurEnCoursModif = 1
        End If

    End Sub

    ''' <summary>
    ''' Saves the pending changes through Enregistrer.
    ''' </summary>
    Sub btnEnreg_Click(sender As Object, e As EventArgs) Handles btnEnreg.Click
        ' utilise pour le double clic sur la case date

        Enregistrer()

    End Sub

End Class
