' Fills the project form's detail sheet from the row selected in DataGridView1, and colours grid
' rows by project state. RefreshFeuille first collects target labels and picture boxes by name
' pattern. It then reads one record through LectureFBReader into the shared FBReader and writes
' each field into the control whose name carries that field's index, formatted according to
' sTypeChampsFeuille. Afterwards it sets the shared state EtatProjetEnCours, NoSeqEnCours and
' ProjetEnCoursATauxFixe, toggles the action buttons, and passes NoSeqEnCours to the refreshes of
' every dependent grid.
Imports System.Data.OleDb
Imports ml_runtime
Imports TenTec.Windows.iGridLib
Imports DevExpress.XtraPrinting

Partial Public Class Frm_Projets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one query per grid row on the shared FBReader, closing it each time so the next
    ''' LectureFBReader call can reuse it. A pjEtat of 1 paints the row white, 2 paints it red, and
    ''' any other value leaves the row's current colour unchanged.
    ''' </summary>
    Public Sub RefreshCouleurDataGrid()
        Dim k As Integer

        For k = 0 To DataGridView1.Rows.Count - 1
            ' The row's PJNOSEQ cell goes through CLng before being concatenated, so a non-numeric
            ' cell throws here instead of reaching the SQL text.
            LectureFBReader(FBReader, "SELECT pjEtat FROM Projets WHERE pjNoSeq = " & _
                CLng(DataGridView1.Rows(k).Cells("PJNOSEQ").Value).ToString, Nothing)
            FBReader.Read()
            If FBReader.GetValue(0) = 1 Then
                DataGridView1.Rows(k).DefaultCellStyle.BackColor = Color.White
            ElseIf FBReader.GetValue(0) = 2 Then
                DataGridView1.Rows(k).DefaultCellStyle.BackColor = Color.Red
            End If
            FBReader.Close()
        Next k
    End Sub

    Public Sub RefreshFeuille(Optional ByVal bMiseEnFormeVisuelle As Boolean = False)
        Dim IndexDataGrid As Integer
        Dim IndexDataRec As Integer
        Dim iChamp As Integer
        Dim I As Integer
        Dim Control As Control
        Dim InCntrl As Control
        Dim InInCntrl As Control

        '------------------------------------------------------------------------------
        'Initialise liste contenant NB_ChampsFeuille
        'controles labels nommés "Lbl_Feuillexx" 
        'le champ utilisé pour l'insertion de la valeur
        'dans la feuille de propriété sera extrait
        'du nom du champ Contrôle.Mid(12,2): le numéro du champ
        '------------------------------------------------------------------------------
        Dim lstLabel As New List(Of Label)       'contiendra la liste des labels contenant le champs
        Dim lpLabel As Label
        Dim lstImagesPB As New List(Of PictureBox)       'contiendra la liste des picture box contenant les images
        Dim lpImagesPB As PictureBox

        '------------------------------------------------------------------------------
        '   Premier niveau: les labels et picture box contenus dans le Panel2 de SplitContainer1
        '------------------------------------------------------------------------------
        For Each Control In SplitContainer1.Panel2.Controls
            ' Top level of Panel2 only: labels and picture boxes placed directly on the panel.
            ' Only labels are searched inside containers below, so picture boxes must sit directly
            ' on Panel2 to be filled.
            If TypeOf (Control) Is Label And (Control.Name Like "Lbl_Feuille*") Then
                lstLabel.Add(Control)
            ElseIf TypeOf (Control) Is PictureBox And (Control.Name Like "PictureBox*") Then
                lstImagesPB.Add(Control)
            End If
        Next

        '------------------------------------------------------------------------------
        '   Deuxieme  niveau: les Tabpages des Tabcontrol et Groupe box contenus dans SplitContainer1
        '------------------------------------------------------------------------------
        For Each Control In SplitContainer1.Panel2.Controls
            ' Labels are found only one level inside each TabPage of a TabControl, or directly
            ' inside a GroupBox; anything nested deeper is not collected.
            If Control.Name Like "TabControl*" Then
                For Each InCntrl In Control.Controls
                    If InCntrl.Name Like "TabPage*" Then
                        For Each InInCntrl In InCntrl.Controls
                            If TypeOf (InInCntrl) Is Label And (InInCntrl.Name Like "Lbl_Feuille*") Then
                                lstLabel.Add(InInCntrl)
                            End If
                        Next
                    End If
                Next
            End If
            If Control.Name Like "GroupBox*" Then
                For Each InCntrl In Control.Controls
                    If TypeOf (InCntrl) Is Label And (InCntrl.Name Like "Lbl_Feuille*") Then
                        lstLabel.Add(InCntrl)
                    End If
                Next
            End If
        Next

        IndexDataGrid = 0
        IndexDataRec = 0

        ' Only the first selected row is used, and its cell 3 supplies the sequence number for the
        ' query. The record's column iChamp holds field iChamp, column NB_ChampsFeuille - 2 holds
        ' the state, and column NB_ChampsFeuille holds the sequence number.
        If DataGridView1.SelectedRows.Count > 0 Then
            LectureFBReader(FBReader, RetQuerySelonNoSeq(CType(DataGridView1.SelectedRows(0).Cells(3).Value, Long), _
                        NB_ChampsFeuille, sChampsFeuille, sTable, sChampsRef), Nothing)
            FBReader.Read()
            For iChamp = 0 To NB_ChampsFeuille - 1
                ' Types in this list are written into labels, and "image" is handled separately
                ' below; a field of any other type leaves its controls untouched.
                If sTypeChampsFeuille(iChamp) Like "argent*" Or _
                    sTypeChampsFeuille(iChamp) Like "nombre*" Or _
                    sTypeChampsFeuille(iChamp) = "texte" Or _
                    sTypeChampsFeuille(iChamp) = "date" Or _
                    sTypeChampsFeuille(iChamp) = "heure" Or _
                    sTypeChampsFeuille(iChamp) Like "option*" Or _
                    sTypeChampsFeuille(iChamp) = "heure:ss" Or _
                    sTypeChampsFeuille(iChamp) = "date/heure" Or _
                    sTypeChampsFeuille(iChamp) = "date/heure:ss" Or _
                    sTypeChampsFeuille(iChamp) = "chemin_image" Or _
                    sTypeChampsFeuille(iChamp) = "bool" Then
                    For Each lpLabel In lstLabel
                        ' The field index is read from the characters right after the 11-character
                        ' "Lbl_Feuille" prefix and compared with iChamp without padding.
                        ' "Lbl_Feuille5" and "Lbl_Feuille12" match fields 5 and 12, while
                        ' "Lbl_Feuille05" would never match.
                        If Mid(lpLabel.Name, 12, 2) = iChamp.ToString Then
                            ' Types beginning with "argent", "nombre" or "option" match no Case
                            ' here and are handled by the If blocks that follow. Only "date"
                            ' checks for DBNull before reading.
                            Select Case sTypeChampsFeuille(iChamp)
                                Case "texte"
                                    lpLabel.Text = FBReader.GetValue(iChamp).ToString
                                Case "date"
                                    Select Case FBReader(iChamp) Is DBNull.Value
                                        Case True
                                            lpLabel.Text = "N/D"
                                        Case Else
                                            ' "d", "t" and "T" give the short date, short time and
                                            ' long time of the current culture.
                                            lpLabel.Text = Format(FBReader.GetDateTime(iChamp), "d")
                                    End Select
                                Case "heure"
                                    lpLabel.Text = Format(FBReader.GetDateTime(iChamp), "t")
                                Case "heure:ss"
                                    lpLabel.Text = Format(FBReader.GetDateTime(iChamp), "T")
                                Case "chemin_image"
                                    lpLabel.Text = FBReader.GetValue(iChamp).ToString
                                Case "bool"
                                    ' A "bool" field drives the label's visibility, not its text;
                                    ' values other than "1" or "0" leave the visibility as it was.
                                    If FBReader.GetValue(iChamp) = "1" Then
                                        lpLabel.Visible = True
                                    ElseIf FBReader.GetValue(iChamp) = "0" Then
                                        lpLabel.Visible = False
                                    End If
                            End Select
                            If sTypeChampsFeuille(iChamp) Like "argent*" Or _
                                sTypeChampsFeuille(iChamp) Like "nombre*" Then
                                If sTypeChampsFeuille(iChamp) Like "argent*" Then
                                    ' The decimal count is the 7th character of the type, since
                                    ' both prefixes are six letters long. For example, "argent2"
                                    ' becomes format "c2", currency with two decimals, and
                                    ' "nombre0" becomes "n0".
                                    lpLabel.Text = Format(FBReader.GetValue(iChamp), "c" & Mid(sTypeChampsFeuille(iChamp), 7, 1))
                                End If
                                If sTypeChampsFeuille(iChamp) Like "nombre*" Then
                                    lpLabel.Text = Format(FBReader.GetValue(iChamp), "n" & Mid(sTypeChampsFeuille(iChamp), 7, 1))
                                End If
                                lpLabel.TextAlign = ContentAlignment.MiddleRight
                            End If
                            If sTypeChampsFeuille(iChamp) Like "option*" Then
                                ' Each sListeRadioButtons row holds the field index in column 0,
                                ' the stored value in column 1 and the display text in column 2.
                                ' If several rows match, the last one wins.
                                For I = 0 To NB_TotalRadioButtonsFeuille - 1
                                    If sListeRadioButtons(I, 0) = iChamp And sListeRadioButtons(I, 1) = FBReader.GetValue(iChamp) Then
                                        lpLabel.Text = sListeRadioButtons(I, 2)
                                    End If
                                Next I
                            End If
                            ' Stops after the first label whose name matches, so each field fills
                            ' at most one label.
                            Exit For
                        End If
                    Next
                End If
                If sTypeChampsFeuille(iChamp) = "image" Then
                    For Each lpImagesPB In lstImagesPB
                        ' Picture boxes carry the index right after the 10-character "PictureBox"
                        ' prefix, unpadded as with labels. The previous image is disposed only
                        ' after the new one is assigned, so the box never holds a disposed image.
                        ' If loading fails, the box is cleared.
                        If Mid(lpImagesPB.Name, 11, 2) = iChamp.ToString Then
                            Dim ancienneImage As Image = lpImagesPB.Image
                            Try
                                lpImagesPB.Image = Image.FromFile(FBReader.GetString(iChamp))
                            Catch
                                lpImagesPB.Image = Nothing
                            End Try
                            If ancienneImage IsNot Nothing Then ancienneImage.Dispose()
                        End If
                    Next
                End If
            Next
            ' A state of 1 offers deletion, and a state of 2 offers restore and permanent
            ' deletion. Any other value leaves the buttons and EtatProjetEnCours as they were.
            If FBReader.GetValue(NB_ChampsFeuille - 2) = 1 Then
                btnSupprimer.Visible = True
                btnRestaurer.Visible = False
                btnSupprimerDef.Visible = False
                EtatProjetEnCours = 1
            ElseIf FBReader.GetValue(NB_ChampsFeuille - 2) = 2 Then
                btnSupprimer.Visible = False
                btnRestaurer.Visible = True
                btnSupprimerDef.Visible = True
                EtatProjetEnCours = 2
            End If
            ' The sequence number sits one column past the state column; every dependent refresh
            ' below is driven by it.
            NoSeqEnCours = CType(FBReader.GetValue(NB_ChampsFeuille), Long)
            ProjetEnCoursATauxFixe = RetProjetEnCoursATauxFixe(NoSeqEnCours)
            ' Shows a 1-based counter such as "Enreg. 3 de 10", using translated strings with
            ' these defaults.
            Lbl_RecCnt.Text = MLString.ml_string(161, "Enreg. ") & (DataGridView1.SelectedRows(0).Index + 1).ToString & MLString.ml_string(162, " de ") _
                & DataGridView1.Rows.Count.ToString
        Else
            ' With no selection, the same label search resets texts to "N/A": top-level labels use
            ' translated string 182, nested ones the literal. Picture boxes keep their current
            ' image.
            For Each Control In SplitContainer1.Panel2.Controls
                If Control.Name Like "TabControl*" Then
                    For Each InCntrl In Control.Controls
                        If InCntrl.Name Like "TabPage*" Then
                            For Each InInCntrl In InCntrl.Controls
                                If InInCntrl.Name Like "Lbl_Feuille*" Then
                                    InInCntrl.Text = "N/A"
                                End If
                            Next
                        End If
                    Next
                End If
                If Control.Name Like "GroupBox*" Then
                    For Each InCntrl In Control.Controls
                        If InCntrl.Name Like "Lbl_Feuille*" Then
                            InCntrl.Text = "N/A"
                        End If
                    Next
                End If
                If Control.Name Like "Lbl_Feuille*" Then
                    Control.Text = MLString.ml_string(182, "N/A")
                End If
            Next
            btnSupprimer.Visible = True
            btnRestaurer.Visible = False
            btnSupprimerDef.Visible = False
            EtatProjetEnCours = 1
            ' A NoSeqEnCours of 0 means no current project. It sends the billing buttons to the
            ' disabled case below and passes 0 to every dependent grid.
            NoSeqEnCours = 0
            ProjetEnCoursATauxFixe = 0
            Lbl_RecCnt.Text = MLString.ml_string(163, "Aucun")
            ProjetEnCoursATauxFixe = 0
        End If
        ' There are three cases. A fixed-rate project shows invoice generation, a non-fixed
        ' project shows enabled billing access, and no project shows billing access disabled.
        If ProjetEnCoursATauxFixe = 1 And NoSeqEnCours > 0 Then
            btnAccesFacturation.Enabled = True
            btnAccesFacturation.Visible = False
            btnGenererFacture.Visible = True
        ElseIf ProjetEnCoursATauxFixe = 0 And NoSeqEnCours > 0 Then
            btnAccesFacturation.Enabled = True
            btnAccesFacturation.Visible = True
            btnGenererFacture.Visible = False
        Else
            btnAccesFacturation.Visible = True
            btnAccesFacturation.Enabled = False
            btnGenererFacture.Visible = False
        End If
        ' These refreshes run on every call, after NoSeqEnCours is settled. Each grid refresh is
        ' followed by its matching RefreshNoSeq call, and RefreshIGridCompil is the only one
        ' passed False as its fourth argument.
        RefreshDataStats()
        RefreshDatagridImages(NoSeqEnCours, False, False, True, bMiseEnFormeVisuelle)
        RefreshNoSeqImages()
        RefreshDatagridREV(NoSeqEnCours, False, False, True, bMiseEnFormeVisuelle)
        RefreshNoSeqREV()
        RefreshDatagridDEP(NoSeqEnCours, False, False, True, bMiseEnFormeVisuelle)
        RefreshNoSeqDEP()
        RefreshDatagridPiecesProjets(NoSeqEnCours, False, False, True, bMiseEnFormeVisuelle)
        RefreshNoSeqPiecesProjets()
        RefreshDatagridDocuments(NoSeqEnCours, False, False, True, bMiseEnFormeVisuelle)
        RefreshNoSeqDocuments()
        RefreshIGridCompil(NoSeqEnCours, False, False, False, bMiseEnFormeVisuelle)
        RefreshFrameRentabilite()
        InitVariableMemCriteres(True)
    End Sub
End Class
