' Saves the time entry being edited or added on the timesheet form, then keeps the employee's
' warnings in step with it. Enregistrer refuses billed entries and notes which type 1, 2 and 3
' warnings already exist for the day or week. It turns a start/end pair or a typed duration into
' decimal hours and prices them at cost, at the employee's billing rate and at the project type's
' rate card, then runs an UPDATE or INSERT on EnregTemps and refreshes the grid. Afterwards it
' inserts, deletes or rewrites Avertissements rows, comparing day and week totals with the shift
' thresholds and calling VerifTempsChevauche, which flags overlapping entries and tints their grid
' rows. State is shared through form members such as EtatRecordsetMan (1 edit, 2 add, 0 after a
' completed save), NoEmplEnCours, MomentDebutJourSelonQuart and the grid, and
' CalculChampsCoutantSpecial runs last when gVersionExploreStudio is 1.
Partial Public Class Frm_FeuilleTemps
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early Exit Sub (billed entry, missing start, end or duration) leaves EtatRecordsetMan
    ''' unchanged, so the form stays in edit or add mode and the user can correct the fields and
    ''' save again; only a full pass resets it to 0 before the text boxes and buttons are updated.
    ''' </summary>
    Public Sub Enregistrer()
        Dim bAvertDIssemaine As Boolean
        Dim bAvertSemaine As Boolean
        Dim bAvertDeuxLargis As Boolean
        Dim dblNbreHeureSelectionnees As Double
        Dim dblCoutInscrit As Double
        Dim dblSalEffectif As Double
        Dim dblTarifRemboursement As Double
        Dim dblMontantCoutant As Double
        Dim dblMontantRembours As Double
        Dim dblMontantVendant As Double
        Dim dblSeuilAvertJour As Double
        Dim dblSeuilAvertSem As Double
        Dim tpsDebutReelSauf As DateTime
        Dim tpsDebutReelFil As DateTime
        Dim tpsFinReelSauf As DateTime
        Dim tpsFinReelFil As DateTime
        Dim dateCreation As DateTime
        Dim dateDerniereMAJ As DateTime
        Dim FbReaderLocal As Data.OleDb.OleDbDataReader
        Dim intHeureDebutSauf As Integer
        Dim intHeureFinSauf As Integer
        Dim NoSeqEN As Integer
        Dim NoClientEnCours As Long
        Dim NoNumeroAvert As Integer
        Dim DureeEnCours As String = ""
        Dim NoCodeActiviteEnCoursIns As Integer
        Dim NoEmplEnCoursIns As Integer
        Dim NoteEnCoursIns As String
        Dim NoRefEnCoursIns As String
        Dim FacteurEnCoursIns As Double
        Dim NoProjetEnCoursIns As Integer
        Dim DureeFloatEnCoursIns As Double
        Dim intTempSec As Integer
        Dim intHeuresPartEntiere As Integer
        Dim intMinutesPartEntiere As Integer
        Dim dblTimeDecimalHeures As Double
        Dim dtDuree As DateTime
        Dim strMessage As String
        Dim tspQuart As TimeSpan

        NoNumeroAvert = 0
        FbReaderLocal = Nothing

        ' Only an edit of an existing row is checked here: a non-zero etNoFacture means the entry
        ' is already on an invoice, and the save stops before anything is written.
        If NoSeqEnregTempsEnCours > 0 And EtatRecordsetMan = 1 Then
            LectureFBReader(FbReaderLocal, "SELECT etNoFacture FROM EnregTemps " & _
                            "WHERE etNoSeq = " & NoSeqEnregTempsEnCours.ToString, Nothing)
            FbReaderLocal.Read()
            If FbReaderLocal.GetValue(0) > 0 Then
                MsgBox(ml_string(1307, "Impossible de modifier cet enregistrement car il est déjà facturé."), _
                        vbExclamation, ml_string(571, "Attention"))
                FbReaderLocal.Close()
                Exit Sub
            End If
            FbReaderLocal.Close()
        End If
        '----------- S'il y a des avertissements de temps trop long par journée ----
        'L'avertissement de temps trop long par journée possède le type 1
        LectureFBReader(FbReaderLocal, "SELECT COUNT(avNoSeq) AS Tot FROM Avertissements " & _
                       "WHERE avTypeAvert = 1 AND avNoEmpl = " & NoEmplEnCours.ToString & _
                       " AND (avDateDebutPeriodeProbleme >= " & _
                       FormatDateDBase(MomentDebutJourSelonQuart, "") & _
                       " AND avDateDebutPeriodeProbleme < " & _
                       FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & _
                       ")", Nothing)
        ' The three warning flags are read before anything is written; the blocks after the INSERT
        ' or UPDATE use them to choose between removing a warning that existed and inserting a new
        ' one. The day window runs one day from MomentDebutJourSelonQuart.
        FbReaderLocal.Read()
        If FbReaderLocal.GetValue(0) > 0 Then
            bAvertDIssemaine = True
        Else
            bAvertDIssemaine = False
        End If
        FbReaderLocal.Close()

        '----------- S'il y a des avertissements de temps insuffisant par semaine ----
        'L'avertissement de temps inscrit insuffisants par semaine possède le type 2
        LectureFBReader(FbReaderLocal, "SELECT COUNT(avNoSeq) AS Tot FROM Avertissements " & _
                       "WHERE avTypeAvert = 2 AND avNoEmpl = " & NoEmplEnCours.ToString & _
                       " AND (avDateDebutPeriodeProbleme >= " & _
                       FormatDateDBase(MomentDebutQuart, "") & _
                       " AND avDateDebutPeriodeProbleme < " & _
                       FormatDateDBase(MomentDebutQuart.AddDays(7), "") & _
                       ")", Nothing)
        FbReaderLocal.Read()
        ' Type 2 uses a seven-day window from MomentDebutQuart; the later block can only delete or
        ' rewrite such a warning, never insert one.
        If FbReaderLocal.GetValue(0) > 0 Then
            bAvertSemaine = True
        Else
            bAvertSemaine = False
        End If
        FbReaderLocal.Close()
        '----------- S'il y a des avertissements de temps inscrits en double ----
        'L'avertissement de temps inscrit en double possède le type 3
        LectureFBReader(FbReaderLocal, "SELECT COUNT(avNoSeq) AS Tot FROM Avertissements " & _
                       "WHERE avTypeAvert = 3 AND avNoEmpl = " & NoEmplEnCours.ToString & _
                       " AND (avDateDebutPeriodeProbleme >= " & _
                       FormatDateDBase(MomentDebutJourSelonQuart, "") & _
                       " AND avDateDebutPeriodeProbleme < " & _
                       FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & _
                       ")", Nothing)
        FbReaderLocal.Read()
        ' Type 3 (overlapping entries) uses the same one-day window as type 1.
        If FbReaderLocal.GetValue(0) > 0 Then
            bAvertDeuxLargis = True
        Else
            bAvertDeuxLargis = False
        End If
        FbReaderLocal.Close()

        '------ Mettre en mémoire les temps début et fin ---------------------------
        If ModeInsertionTempsEnCours = 2 Then
            ' Mode 2 is start/end entry; both text boxes must be filled, and focus goes to the
            ' matching button when one is empty.
            If txtDebut.Text = "" Then
                MsgBox(ml_string(647, "Aucune heure de début n'a été spécifiée pour l'enregistrement en cours!  " & _
                        "Veuillez spécifiez une heure de début.  "), 48, ml_string(648, "Erreur!"))
                btnDebut.Focus()
                Exit Sub
            End If
            If txtFin.Text = "" Then
                MsgBox(ml_string(649, "Aucune heure de fin n'a été spécifiée pour l'enregistrement en cours!  " & _
                        "Veuillez spécifiez une heure de fin.  "), 48, ml_string(648, "Erreur!"))
                btnFin.Focus()
                Exit Sub
            End If
            tpsDebutReelSauf = txtDebut.Text
            tpsFinReelSauf = txtFin.Text
            ' Comparing the parsed texts decides whether the span crosses midnight: for 22:00 to
            ' 02:00 the start is later, so the end is dated the day after DateEnCours; otherwise
            ' both times are placed on DateEnCours.
            If tpsDebutReelSauf > tpsFinReelSauf Then
                tpsDebutReelSauf = DateEnCours & " " & CDate(txtDebut.Text).TimeOfDay.ToString
                tpsFinReelSauf = DateEnCours.Add(TimeSpan.FromDays(1)).Date & _
                        " " & CDate(txtFin.Text).TimeOfDay.ToString
            Else
                'Mettre la date dans les temps
                tpsDebutReelSauf = DateEnCours & " " & CDate(txtDebut.Text).TimeOfDay.ToString
                tpsFinReelSauf = DateEnCours & " " & CDate(txtFin.Text).TimeOfDay.ToString
            End If

            ' Only hours and minutes count, so seconds and the date part are dropped; a span
            ' crossing midnight is handled on these second counts just below.
            intHeureDebutSauf = tpsDebutReelSauf.Hour * 3600 + tpsDebutReelSauf.Minute * 60
            intHeureFinSauf = tpsFinReelSauf.Hour * 3600 + tpsFinReelSauf.Minute * 60

            intTempSec = intHeureFinSauf - intHeureDebutSauf
            ' Worked example: 22:00 gives 79200 and 02:00 gives 7200, so the difference is -72000
            ' and the wrap gives 7200 + (86400 - 79200) = 14400 seconds, that is 4 hours. Equal
            ' start and end give 0 hours.
            If intTempSec < 0 Then
                'Plus d'un jour entre les 2 temps
                intTempSec = intHeureFinSauf + (86400 - intHeureDebutSauf)
            End If

            '------ Mettre en mémoire durées ---------------------------
            dblNbreHeureSelectionnees = intTempSec / 3600
            ' The decimal hours (14400 / 3600 = 4.0 in the example) feed every amount below and
            ' are stored as etDureeDix, while this hh:mm text is stored in etDuree.
            DureeEnCours = Trim(Mid(ConvIntTime(0, 0, intTempSec, False), 1, 5))
        ElseIf ModeInsertionTempsEnCours = 1 Then
            ' Mode 1 is duration entry; an empty duration stops the save.
            If txtDuree.Text = "" Then
                MsgBox(ml_string(1330, "La durée n'a pas été spécifiée pour l'enregistrement en cours!  " & _
                        "Veuillez spécifiez la durée.  "), 48, ml_string(648, "Erreur!"))
                btnDebut.Focus()
                Exit Sub
            End If
            Dim tspTimeCoupureQuart As TimeSpan = Nothing
            ' Duration entries still need etDebut and etFin, so both are anchored at the shift's
            ' cut-off time (quHreCoupure, column 1); an employee with no shift row gets midnight.
            LectureFBReader(FbReaderLocal, "SELECT quJrCoupure, quHreCoupure " & _
                      "FROM Employes JOIN Quarts ON emNoQuart = quNoSeq " & _
                      "WHERE emNoSeq = " & NoEmplEnCours.ToString, Nothing)
            If FbReaderLocal.Read Then
                tspTimeCoupureQuart = FbReaderLocal.GetTimeSpan(1)
            Else
                tspTimeCoupureQuart = TimeSerial(0, 0, 0).TimeOfDay
            End If
            FbReaderLocal.Close()
            ' Start and end get the same cut-off time, formatted with "t" so seconds are dropped;
            ' being equal, the start-after-end test below never takes its first branch here, and
            ' the stored entry has zero width on DateEnCours.
            tpsDebutReelSauf = _
                Format(CDate("1980-01-01 " & tspTimeCoupureQuart.ToString), "t")
            tpsFinReelSauf = _
                Format(CDate("1980-01-01 " & tspTimeCoupureQuart.ToString), "t")
            If tpsDebutReelSauf > tpsFinReelSauf Then
                tpsDebutReelSauf = DateEnCours & " " & tpsDebutReelSauf.TimeOfDay.ToString
                tpsFinReelSauf = DateEnCours.Add(TimeSpan.FromDays(1)).Date & _
                        " " & tpsFinReelSauf.TimeOfDay.ToString
            Else
                'Mettre la date dans les temps
                tpsDebutReelSauf = DateEnCours & " " & tpsDebutReelSauf.TimeOfDay.ToString
                tpsFinReelSauf = DateEnCours & " " & tpsFinReelSauf.TimeOfDay.ToString
            End If

            ' Only the hours and minutes of the typed duration are kept: "07:30" gives 7 * 3600 +
            ' 30 * 60 = 27000 seconds, so 7.5 decimal hours.
            dtDuree = CDate(txtDuree.Text)
            'Décimaliser les heures et minutes de la durée inscrite par l'utilisateur...
            intTempSec = dtDuree.Hour * 3600 + dtDuree.Minute * 60 'Convertir l'heure et les minutes inscrites par l'utilisateur en secondes
            'Calculer la durée en temps décimal...
            dblNbreHeureSelectionnees = intTempSec / 3600

            'Formater la durée en hh:mm
            DureeEnCours = Trim(Mid(ConvIntTime(0, 0, intTempSec, False), 1, 5))

        End If

        '------ Déterminer le coût inscrit, le salaire coûtant et le facteur ---------------------------
        LectureFBReader(FbReaderLocal, "SELECT emSalCoutant FROM Employes " & _
                        "WHERE emNoSeq = " & NoEmplEnCours.ToString, Nothing)
        FbReaderLocal.Read()
        ' emSalCoutant is the employee's base rate; with 30, 7.5 hours and a factor of 1.5 the
        ' cost is 30 * 7.5 * 1.5 = 337.5, written as etCout.
        dblSalEffectif = FbReaderLocal.GetValue(0)
        FbReaderLocal.Close()

        'Taux base employé * Nombre heures * Facteur
        dblMontantCoutant = (dblSalEffectif * dblNbreHeureSelectionnees * dblFacteurEnCoursModif)

        ' The values to write are copied here from the form's Modif members, and the rest of the
        ' method reads only these locals and the amounts computed above.
        FacteurEnCoursIns = dblFacteurEnCoursModif
        NoCodeActiviteEnCoursIns = NoActiviteEnCoursModif
        NoEmplEnCoursIns = NoEmplEnCours
        NoteEnCoursIns = NoteEnCoursModif
        NoRefEnCoursIns = NoRefEnCoursModif

        '------ Déterminer le no du projet ---------------------------
        'Déterminer si c'est une modif ou un ajout d'enreg. de temps
        If EtatRecordsetMan = 1 Then
            'Modification enreg. de temps
            dateDerniereMAJ = DateTime.Today
            ' An edit keeps the project already stored on the row, so the project cannot be
            ' changed through this path; dateCreation is set only when adding.
            NoSeqEN = NoSeqEnregTempsEnCours
            '------ Mettre dans une variable le no du projet  ---------------------------
            LectureFBReader(FbReaderLocal, "SELECT etNoProjets FROM EnregTemps " & _
                            "WHERE etNoSeq = " & NoSeqEN.ToString, Nothing)
            FbReaderLocal.Read()
            NoProjetEnCoursIns = FbReaderLocal.GetValue(0)
            FbReaderLocal.Close()
        ElseIf EtatRecordsetMan = 2 Then
            'Ajout enreg. de temps
            dateCreation = DateTime.Today
            dateDerniereMAJ = DateTime.Today
            ' A new entry takes the project chosen on the form.
            NoProjetEnCoursIns = NoProjetEnCoursModif
        End If

        '---- Déterminer le coût facturable selon le taux horaire spécial de l'employé ----
        Try
            ' Any exception in this block, including a failed read or conversion of the
            ' billing-rate column, closes the reader and sets etVendantSelonTauxEmpl to 0 instead
            ' of stopping the save.
            LectureFBReader(FbReaderLocal, "SELECT EMTAUXHORAIREFACTURATION FROM Employes " & _
                            "WHERE emNoSeq = " & NoEmplEnCoursIns.ToString, Nothing)
            FbReaderLocal.Read()
            dblTarifRemboursement = FbReaderLocal.GetValue(0)
            FbReaderLocal.Close()
            dblMontantVendant = dblTarifRemboursement * dblNbreHeureSelectionnees * dblFacteurEnCoursModif
        Catch ex As Exception
            If FbReaderLocal IsNot Nothing Then FbReaderLocal.Close()
            dblMontantVendant = 0
        End Try

        '------ Déterminer le prix vendant par défaut via la carte de tarif ---------------------------
        If NoCodeActiviteEnCoursIns >= 0 And NoCodeActiviteEnCoursIns <= 29 Then
            ' The project type holds one rate column per activity code, so the column name is
            ' built from the code: code 7 reads tpCode7TauxFacturation. Codes outside 0 to 29 get
            ' a rate of 0, which makes etVendant 0. The employee rate read above is overwritten,
            ' its amount being already computed.
            LectureFBReader(FbReaderLocal, _
                        "SELECT tpCode" & NoCodeActiviteEnCoursIns.ToString & "TauxFacturation FROM Projets" & _
                        " JOIN TypeProjets ON PJNOTYPEPROJET = tpNoSeq " & _
                        "WHERE pjNoSeq = " & NoProjetEnCoursIns.ToString, Nothing)
            FbReaderLocal.Read()
            dblTarifRemboursement = FbReaderLocal.GetValue(0)
            FbReaderLocal.Close()
        Else
            dblTarifRemboursement = 0
        End If

        'Calculer le coût prix de vente
        dblMontantRembours = dblTarifRemboursement * dblNbreHeureSelectionnees * dblFacteurEnCoursModif

        '------ Déterminer le no du client ---------------------------
        LectureFBReader(FbReaderLocal, "SELECT pjNoClient FROM Projets " & _
                        "WHERE pjNoSeq = " & NoProjetEnCoursIns.ToString, Nothing)
        FbReaderLocal.Read()
        ' The client number is written only by the INSERT; an edit leaves etNoClient as stored.
        NoClientEnCours = FbReaderLocal.GetValue(0)
        FbReaderLocal.Close()

        If EtatRecordsetMan = 1 Then
            '------ Modification enregistrement de temps ---------------------------
            LigneEnCoursPourModif = DataGridView1.SelectedRows(0).Index
            ExecuteQuery("UPDATE EnregTemps " & _
            "SET etVendantSelonTauxEmpl = " & FormatValMoneyDBase(dblMontantVendant.ToString) & _
            ", etModeInsertionTemps = " & ModeInsertionTempsEnCours.ToString & _
            ", etVendant = " & FormatValMoneyDBase(dblMontantRembours.ToString) & _
            ", etDateDerniereMAJ = " & FormatDateDBase(dateDerniereMAJ, "") & _
            ", etDebut = " & FormatDateDBase(tpsDebutReelSauf, "") & _
            ", etFin = " & FormatDateDBase(tpsFinReelSauf, "") & _
            ", etDuree = '" & DureeEnCours.ToString & _
            "', etDureeDix = " & FormatValMoneyDBase(dblNbreHeureSelectionnees.ToString) & _
            ", etFacteurTemps = " & FormatValMoneyDBase(FacteurEnCoursIns.ToString) & _
            ", etCout = " & FormatValMoneyDBase(dblMontantCoutant.ToString) & _
            ", etNoCodeActivite = " & NoCodeActiviteEnCoursIns.ToString & _
            ", etNote = '" & CheckApos(NoteEnCoursIns.ToString) & _
            "', etReference = '" & CheckApos(NoRefEnCoursIns.ToString) & _
            "' WHERE etNoSeq = " & NoSeqEN.ToString)
            RefreshGrid(False, LigneEnCoursPourModif, False)
        ElseIf EtatRecordsetMan = 2 Then
            '------ Ajout nouvel enregistrement de temps ---------------------------
            ExecuteQuery("INSERT INTO EnregTemps (etNoClient, etVendantSelonTauxEmpl, " & _
                "etModeInsertionTemps, etVendant, etDateDerniereMAJ, etDebut, etFin, " & _
                "etDuree, etDureeDix, etFacteurTemps, etCout, etNoCodeActivite, " & _
                "etNote, etReference, etNoEmployes, etNoProjets, etDateCreation) " & _
                "VALUES(" & NoClientEnCours.ToString & ", " & _
                FormatValMoneyDBase(dblMontantVendant.ToString) & ", " & _
                ModeInsertionTempsEnCours.ToString & ", " & _
                FormatValMoneyDBase(dblMontantRembours.ToString) & ", " & _
                FormatDateDBase(dateDerniereMAJ, "") & ", " & _
                FormatDateDBase(tpsDebutReelSauf, "") & ", " & _
                FormatDateDBase(tpsFinReelSauf, "") & ", '" & _
                DureeEnCours.ToString & "', " & _
                FormatValMoneyDBase(dblNbreHeureSelectionnees.ToString) & ", " & _
                FormatValMoneyDBase(FacteurEnCoursIns.ToString) & ", " & _
                FormatValMoneyDBase(dblMontantCoutant.ToString) & ", " & _
                NoCodeActiviteEnCoursIns.ToString & ", '" & _
                CheckApos(NoteEnCoursIns.ToString) & "', '" & _
                CheckApos(NoRefEnCoursIns.ToString) & "', " & _
                NoEmplEnCoursIns.ToString & ", " & NoProjetEnCoursIns.ToString & _
                ", " & FormatDateDBase(dateCreation, "") & ")")
            RefreshGrid(False, 0, True)
            ' The highest etNoSeq after the INSERT is taken as the new entry's key; it becomes
            ' avNoEnregTemps on any warning inserted below.
            LectureFBReader(FbReaderLocal, "SELECT MAX(etNoSeq) FROM EnregTemps", Nothing)
            FbReaderLocal.Read()
            NoSeqEN = FbReaderLocal.GetValue(0)
            FbReaderLocal.Close()

        End If

        '----------- S'il y a des avertissements de temps trop long au total par jour ----
        'Déterminer les seuils d'avertissement par journée et par semaine selon le quart
        LectureFBReader(FbReaderLocal, "SELECT quGENAVERTJOUR, quGENAVERTSEM FROM Quarts" & _
            " JOIN Employes ON emNoQuart = quNoSeq" & _
            " WHERE emNoSeq = " & NoEmplEnCours.ToString, Nothing)
        ' The warning thresholds come from the employee's shift: quGENAVERTJOUR for a day,
        ' quGENAVERTSEM for a week. An employee with no shift has no day limit to exceed.
        If FbReaderLocal.Read() Then
            dblSeuilAvertJour = FbReaderLocal.GetValue(0)
            dblSeuilAvertSem = FbReaderLocal.GetValue(1)
        Else
            ' dblSeuilAvertSem keeps its default of 0 in this branch, so in the week check below
            ' any non-negative total reaches it.
            dblSeuilAvertJour = Double.MaxValue
        End If
        FbReaderLocal.Close()
        '----------- S'il y a des avertissements au total par jour ----
        If bAvertDIssemaine = True Then
            ' A day warning that existed is removed once the day total is back at or under the
            ' threshold, and is left as is, message included, while it still applies. Without a
            ' prior warning, one is inserted only when the total is strictly over the threshold,
            ' e.g. 9.5 hours against 8.
            If NbreHeureJourSelonQuart <= dblSeuilAvertJour Then
                ExecuteQuery("DELETE FROM Avertissements WHERE avTypeAvert = 1" & _
                                " AND avNoEmpl = " & NoEmplEnCours.ToString & _
                                " AND (avDateDebutPeriodeProbleme >= " & _
                                FormatDateDBase(MomentDebutJourSelonQuart, "") & " AND avDateDebutPeriodeProbleme < " & FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & ")")
            End If
        Else
            If NbreHeureJourSelonQuart > dblSeuilAvertJour Then
                strMessage = ml_string(849, "Trop de temps a été inscrit pour cette journée (") & NbreHeureJourSelonQuart.ToString & ml_string(850, " hres)")
                ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, " & _
                             "avNoEnregTemps, avDateDebutPeriodeProbleme, avMessage) " & _
                             "VALUES(" & NoEmplEnCours.ToString & ", 1, " & _
                             NoSeqEN.ToString & ", " & _
                             FormatDateDBase(MomentDebutJourSelonQuart, "") & ",'" & _
                             CheckApos(strMessage) & "')")
            End If
        End If

        '----------- S'il y a des avertissements de temps insuffisant au total par semaine  ----
        If bAvertSemaine = True Then
            ' An existing week warning is deleted when the week total reaches the threshold, gets
            ' its message rewritten with the new total while the total is positive but short, and
            ' is left untouched when the total is 0.
            If NbreHeureSemSelonQuart >= dblSeuilAvertSem Then
                ExecuteQuery("DELETE FROM Avertissements WHERE avTypeAvert = 2" & _
                                " AND avNoEmpl = " & NoEmplEnCours.ToString & _
                                " AND (avDateDebutPeriodeProbleme >= " & _
                                FormatDateDBase(MomentDebutQuart, "") & " AND avDateDebutPeriodeProbleme < " & FormatDateDBase(MomentDebutQuart.AddDays(7), "") & ")")
            ElseIf NbreHeureSemSelonQuart > 0 Then
                strMessage = ml_string(848, "Trop peu de temps a été inscrit pour la semaine débutant le ") & MomentDebutQuart.Date & " (" & NbreHeureSemSelonQuart.ToString & ")"
                ExecuteQuery("UPDATE Avertissements SET avMessage = '" & CheckApos(strMessage) & _
                             "' WHERE avTypeAvert = 2 AND avNoEmpl = " & NoEmplEnCours.ToString & _
                             " AND (avDateDebutPeriodeProbleme >= " & _
                             FormatDateDBase(MomentDebutQuart, "") & _
                             " AND avDateDebutPeriodeProbleme < " & _
                             FormatDateDBase(MomentDebutQuart.AddDays(7), "") & ")")
            End If
        End If

        If bAvertDeuxLargis = True Then
            ' VerifTempsChevauche is called in both branches, so grid rows of overlapping entries
            ' are tinted on every save. In duration mode it returns False at once, so an existing
            ' type 3 warning for the day is deleted and none is inserted.
            If Not VerifTempsChevauche() Then
                ExecuteQuery("DELETE FROM Avertissements WHERE avTypeAvert = 3" & _
                                " AND avNoEmpl = " & NoEmplEnCours.ToString & _
                                " AND (avDateDebutPeriodeProbleme >= " & _
                                FormatDateDBase(MomentDebutJourSelonQuart, "") & " AND avDateDebutPeriodeProbleme < " & _
                                FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & ")")
            End If
        Else
            If VerifTempsChevauche() Then
                strMessage = ml_string(853, "Des temps sont incohérents pour cette journée!")
                ExecuteQuery("INSERT INTO Avertissements (avNoEmpl, avTypeAvert, " & _
                             "avNoEnregTemps, avDateDebutPeriodeProbleme, avMessage) " & _
                             "VALUES(" & NoEmplEnCours.ToString & ", 3, " & _
                             NoSeqEN.ToString & ", " & _
                             FormatDateDBase(MomentDebutJourSelonQuart, "") & ",'" & _
                             CheckApos(strMessage) & "')")
            End If
        End If

        '***** Mise à jour de quelques champs coutant ***************************
        If gVersionExploreStudio = 1 Then
            ' Runs after the entry is written, so the new or changed etDureeDix is part of the day
            ' total it divides by.
            CalculChampsCoutantSpecial()
        End If
        '****************************************************************

        EtatRecordsetMan = 0
        UpdCaseTxt()
        UpdateButtons()
    End Sub

    ''' <summary>
    ''' Splits the employee's daily cost (emSalCoutantJour) over each EnregTemps row of the employee
    ''' whose etDebut falls in the one-day window, in proportion to the row's decimal hours, and
    ''' stores each share in etCoutSpecial. Example: a daily cost of 200 and rows of 3 and 5 hours
    ''' (total 8) give 200 * 3 / 8 = 75 and 200 * 5 / 8 = 125, which add back to 200.
    ''' </summary>
    Public Sub CalculChampsCoutantSpecial()

        Dim dblTotHeureTempEMployé As Double = 0
        Dim dblSalCoutJournalierEmpl As Double = 0
        Dim dblSalCoutCalcChampsSpecial As Double = 0

        'Calcul du total des heures du temps de l'employé...
        LectureFBReader(FbReaderLOC, "SELECT SUM(etDureeDix) FROM EnregTemps " & _
         "WHERE " & _
         " etNoEmployes = " & NoEmplEnCours.ToString & _
         " AND (etDebut >= " & _
         FormatDateDBase(MomentDebutJourSelonQuart, "") & _
         " AND etDebut < " & _
         FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & _
         ")", Nothing)
        FbReaderLOC.Read()

        ' SUM yields NULL when the employee has no rows in the window, which is mapped to 0; the
        ' total passes through Format "n3", so it is rounded to three decimals before the division
        ' below.
        If Not FbReaderLOC.GetValue(0) Is DBNull.Value Then
            dblTotHeureTempEMployé = Format(FbReaderLOC.GetValue(0), "n3")
        Else
            dblTotHeureTempEMployé = Format(0, "n3")
        End If

        FbReaderLOC.Close()

        'Determiner le salaire coutant jounalier de l'employé .
        LectureFBReader(FbReaderLOC, _
         "SELECT emSalCoutantJour FROM Employes WHERE emNoSeq = " & NoEmplEnCours.ToString, Nothing)
        FbReaderLOC.Read()
        dblSalCoutJournalierEmpl = FbReaderLOC.GetValue(0)
        FbReaderLOC.Close()

        'Il faut diviser par le total des heures de temps dans EnregTemps pour une même journée.
        'Sur la ligne X: Salaire journalier X (etDureeDix de la ligne X / Total des heures pour une journée)

        'Lecture des heures de chaque enregistrement de temps de l'employé pour la journée...
        LectureFBReader(FbReaderLOC, "SELECT etDureeDix, etNoSeq FROM EnregTemps " & _
         "WHERE " & _
         " etNoEmployes = " & NoEmplEnCours.ToString & _
         " AND (etDebut >= " & _
         FormatDateDBase(MomentDebutJourSelonQuart, "") & _
         " AND etDebut < " & _
         FormatDateDBase(MomentDebutJourSelonQuart.AddDays(1), "") & _
         ")", Nothing)

        ' The rows read here use the same employee and window filter as the SUM, so the shares add
        ' up to the daily cost, within the three-decimal rounding of the total.
        While FbReaderLOC.Read
            dblSalCoutCalcChampsSpecial = FbReaderLOC.GetValue(0) / dblTotHeureTempEMployé * dblSalCoutJournalierEmpl
            ExecuteQuery("UPDATE EnregTemps SET etCoutSpecial = " & _
                 FormatValMoneyDBase(dblSalCoutCalcChampsSpecial).ToString & _
                 " WHERE etNoSeq = " & FbReaderLOC.GetValue(1).ToString)

        End While

        FbReaderLOC.Close()

    End Sub

    ''' <summary>
    ''' Returns True when at least one grid row was tinted as overlapping another entry of the
    ''' sReqEnCours query, and False when none was, when that query returns no rows, or in duration
    ''' mode, where it exits before reading anything. The keys (column 10) of overlapping entries
    ''' are collected in TablTempsChevauche and matching rows are painted CouleurRougePale.
    ''' </summary>
    Public Function VerifTempsChevauche() As Boolean
        Dim dtTempsDebutTemp As DateTime
        Dim bAvertDeuxLargis As Boolean
        Dim FbReaderLocal As Data.OleDb.OleDbDataReader
        Dim dtTempsFinTemp As DateTime
        Dim strNoFil As String
        Dim strTempsTemp(,) As String
        Dim intNbreLitRecords As Integer
        Dim intNoEntree As Integer
        Dim intJ As Integer
        Dim intK As Integer
        Dim i As Integer
        Dim j As Integer

        If ModeInsertionTempsEnCours = 1 Then
            'Ignorer cette méthode sauf si la mode d'insertion est octroyée en heure T
            Exit Function
        End If
        ' Room for 101 entries held as text. TablTempsChevauche is cleared first so keys from a
        ' previous call cannot tint rows.
        ReDim strTempsTemp(100, 2)
        FbReaderLocal = Nothing
        '2 premières cases conservent les temps de début/fin
        '3e case conserve le no de fil de la case
        For intK = 0 To 200
            TablTempsChevauche(intK) = ""
        Next

        intK = 0
        ' Columns 4 and 5 of the query are start and end, column 10 the key that grid cell 10 also
        ' holds. Formatting with "t" keeps only the short time, so the comparisons below ignore
        ' dates and seconds.
        LectureFBReader(FbReaderLocal, sReqEnCours, Nothing)
        Do While FbReaderLocal.Read
            strTempsTemp(intK, 0) = Format(FbReaderLocal.GetDateTime(4), "t")  'Temps départ temps
            strTempsTemp(intK, 1) = Format(FbReaderLocal.GetDateTime(5), "t")  'Temps fin temps
            strTempsTemp(intK, 2) = FbReaderLocal.GetValue(10)  'No de fil
            intK = intK + 1
        Loop
        FbReaderLocal.Close()
        intNbreLitRecords = intK
        If intNbreLitRecords = 0 Then
            Exit Function
        Else
            intNoEntree = 0
            For i = 0 To intNbreLitRecords - 1
                dtTempsDebutTemp = strTempsTemp(i, 0)
                dtTempsFinTemp = strTempsTemp(i, 1)
                strNoFil = strTempsTemp(i, 2)

                ' j runs one past the last filled row; that slot was never filled, and the
                ' empty-start test skips it, while the key test skips the entry itself.
                For j = 0 To intNbreLitRecords
                    If strNoFil <> strTempsTemp(j, 2) AndAlso strTempsTemp(j, 0) <> "" Then
                        bAvertDeuxLargis = (dtTempsDebutTemp < CDate(strTempsTemp(j, 1))) And _
                                            (dtTempsDebutTemp > CDate(strTempsTemp(j, 0)))

                        ' Overlap means the start of i lies strictly inside j, the end of i lies
                        ' strictly inside j, or both ends match exactly. 09:00-11:00 against
                        ' 10:00-12:00 matches on the end; an entry containing another is caught
                        ' when the pair is taken the other way round. Touching spans such as
                        ' 09:00-10:00 and 10:00-11:00 are not flagged, since the tests are strict.
                        If (dtTempsDebutTemp < CDate(strTempsTemp(j, 1)) And _
                            dtTempsDebutTemp > CDate(strTempsTemp(j, 0))) Or _
                            (dtTempsFinTemp > CDate(strTempsTemp(j, 0)) And _
                            dtTempsFinTemp < CDate(strTempsTemp(j, 1))) Or _
                            (dtTempsDebutTemp = CDate(strTempsTemp(j, 0)) And _
                            dtTempsFinTemp = CDate(strTempsTemp(j, 1))) Then

                            ' Both keys of a matching pair are appended, so the same key can
                            ' appear several times; repeats only tint the same row again.
                            TablTempsChevauche(intNoEntree) = strNoFil
                            intNoEntree = intNoEntree + 1
                            TablTempsChevauche(intNoEntree) = strTempsTemp(j, 2)
                            intNoEntree = intNoEntree + 1
                        End If
                    End If
                Next j
            Next i
            VerifTempsChevauche = False
            ' Each grid row whose cell 10 equals any stored key is tinted and makes the result
            ' True; the scan of TablTempsChevauche stops at its first empty entry or after index
            ' 200.
            For intJ = 0 To DataGridView1.RowCount - 1
                intK = 0
                Do
                    If TablTempsChevauche(intK) = "" Then Exit Do
                    If TablTempsChevauche(intK) = DataGridView1.Rows(intJ).Cells(10).Value.ToString _
                    And TablTempsChevauche(intK) <> "" _
                    And DataGridView1.Rows(intJ).Cells(10).Value.ToString <> "" Then
                        DataGridView1.Rows(intJ).DefaultCellStyle.BackColor = CouleurRougePale
                        VerifTempsChevauche = True
                    End If
                    intK = intK + 1
                Loop Until intK > 200
            Next intJ
        End If
    End Function
End Class
