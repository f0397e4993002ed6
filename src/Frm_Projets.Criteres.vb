' Sets up the project management form and handles its criteria. Each time the form becomes
' visible, it fills shared field, title and type arrays for the main grid, the detail sheet and
' the search. It also restores window layout, grouping choices and report checkboxes from global
' settings, and enables buttons by access level. The grouping combo boxes write their choice into
' global strings, which the visible handler reads back to reselect them. Filter criteria are query
' strings paired with display texts, and InitVariableMemCriteres resets the employee, period and
' activity selections used for time compilation.
Imports System.Data.OleDb
Imports TenTec.Windows.iGridLib
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports SelsaTor.ModuleTSM
Imports SelsaTor.MlRuntime.MLString

Partial Public Class Frm_Projets

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Size of the three detail-sheet arrays (field, title, type), which are filled at indices 0 to
    ''' 20; adding a sheet field means raising this and filling all three arrays at the new index.
    ''' </summary>
    Public Const NB_ChampsFeuille As Int32 = 21



    ''' <summary>
    ''' Looks up the stored path of the currently selected project document and hands it to the
    ''' shell to open with its associated program; nothing happens when no document is selected
    ''' (sequence number 0 or less).
    ''' </summary>
    Sub OpenFileDoc()

        Dim dtrCheminImage As OleDbDataReader = Nothing
        gNoSeqDocumentsEnCours = NoSeqEnCoursDocument

        If gNoSeqDocumentsEnCours > 0 Then

            Dim sChemin As String

            LectureFBReader(dtrCheminImage, "SELECT dpChemin FROM DocumentsProjets WHERE dpNoSeq = " & gNoSeqDocumentsEnCours.ToString, Nothing)

            ' The query selects by sequence number, so only the first row is read and its single
            ' column is the path.
            dtrCheminImage.Read()
            sChemin = dtrCheminImage.GetString(0)
            dtrCheminImage.Close()

            ' Dir$ returns an empty string when nothing exists at the path, so a moved or deleted
            ' file stops here with a message instead of a failed shell call.
            If Dir$(sChemin) = "" Then
                MsgBox(ml_string(718, "Le fichier que vous tentez d'ouvrir est introuvable! Vérifiez si le chemin est valide."), MsgBoxStyle.Critical, ml_string(568, "Erreur"))
                Exit Sub
            End If

            ' Uses the shell's "open" verb, so the file's registered application decides how it
            ' opens; show command 3 is the Win32 value for a maximized window.
            Call ShellExecute(0, "open", sChemin, "", "", 3)

        End If

    End Sub

    ''' <summary>
    ''' Maps the report grouping combo's position to the global grouping key; the order here must
    ''' match the order of the combo's items and the reverse mapping in the VisibleChanged handler.
    ''' </summary>
    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted

        If ComboBox1.SelectedIndex = 0 Then
            gs5RappProjetGroupePar = "activite"
        ElseIf ComboBox1.SelectedIndex = 1 Then
            gs5RappProjetGroupePar = "date"
        ElseIf ComboBox1.SelectedIndex = 2 Then
            gs5RappProjetGroupePar = "employe"
        ElseIf ComboBox1.SelectedIndex = 3 Then
            gs5RappProjetGroupePar = "facture"
        End If

    End Sub

    ''' <summary>
    ''' Same index-to-key mapping for the grouping of the DEP report; index 2 ("aucun") stores a
    ''' no-grouping choice.
    ''' </summary>
    Private Sub cmbGroupeDEP_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGroupeDEP.SelectionChangeCommitted
        If CmbGroupeDEP.SelectedIndex = 0 Then
            gs29RappProjetGroupeParDEP = "date"
        ElseIf CmbGroupeDEP.SelectedIndex = 1 Then
            gs29RappProjetGroupeParDEP = "facture"
        ElseIf CmbGroupeDEP.SelectedIndex = 2 Then
            gs29RappProjetGroupeParDEP = "aucun"
        End If
    End Sub
    ''' <summary>
    ''' Regroups the grid on the chosen column and also stores the choice in the same global key
    ''' that ComboBox1 writes, so whichever combo was changed last wins. Columns are not
    ''' consecutive: "employe" groups on column 3, not 2.
    ''' </summary>
    Private Sub Cmb_GroupMDO_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_GroupMDO.SelectionChangeCommitted

        ' Existing grouping is cleared first, otherwise the new column would be added as a second
        ' grouping level.
        IGrid1.GroupObject.Clear()

        If Cmb_GroupMDO.SelectedIndex = 0 Then
            IGrid1.GroupObject.Add(0)
            gs5RappProjetGroupePar = "activite"
        ElseIf Cmb_GroupMDO.SelectedIndex = 1 Then
            IGrid1.GroupObject.Add(1)
            gs5RappProjetGroupePar = "date"
        ElseIf Cmb_GroupMDO.SelectedIndex = 2 Then
            IGrid1.GroupObject.Add(3)
            gs5RappProjetGroupePar = "employe"
        End If

        IGrid1.Group()

    End Sub

    ''' <summary>
    ''' Removes any subtotals before showing them again, so repeated calls do not pile up; subtotals
    ''' are computed for columns 6, 8 and 9 and drawn inside the group rows' cells.
    ''' </summary>
    Private Sub AdjustSubtotals()
        Call iGSubtotalManager.HideSubtotals(IGrid1)
        iGSubtotalManager.ShowSubtotalsInCells = True
        Call iGSubtotalManager.ShowSubtotals(IGrid1, New Integer() {6, 8, 9})
    End Sub

    ''' <summary>
    ''' An empty query string means the filter is not applied, so the label shows the "all shown"
    ''' default; otherwise it shows the readable text built alongside that query.
    ''' </summary>
    Sub RefreshLblCritAffichage()

        If sReqActivite = "" Then
            lblCritActivite.Text = ml_string(719, "Activités : toutes affichées")
        Else
            lblCritActivite.Text = sTexteReqActivite
        End If

        If sReqEmpl = "" Then
            lblCritEmpl.Text = ml_string(720, "Employés : tous affichés")
        Else
            lblCritEmpl.Text = sTexteReqEmpl
        End If

        If sReqPeriode = "" Then
            lblCritPeriode.Text = ml_string(721, "Période : toutes affichées")
        Else
            lblCritPeriode.Text = sTexteReqPeriode
        End If

    End Sub

    Private Sub btnDetailTemps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailTemps.Click
        ' Copies the selected row's sequence number into the global before the dialog opens; 0 or
        ' less means no row is selected and the dialog is skipped.
        gNoSeqEnCours = NoSeqEnCours

        If gNoSeqEnCours > 0 Then

            Frm_CompilTemps.ShowDialog(Me)
        End If

    End Sub

    Private Sub lblCritEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Annuler les filtres

        sReqActivite = ""
        ' With all three query strings empty, RefreshLblCritAffichage below falls back to the "all
        ' shown" labels.
        sReqEmpl = ""
        sReqPeriode = ""

        ' Resets the employee list, period and activity flags before the grid is rebuilt, so the
        ' refresh runs without the old selections.
        InitVariableMemCriteres()

        RefreshIGridCompil(999999, False, False, False, False)

        RefreshLblCritAffichage()

    End Sub

    ''' <summary>
    ''' Rebuilds the remembered selection used for time compilation: every employee and no period,
    ''' then all 30 activity flags. With bInitOnlyActivite True, only the activity flags are reset
    ''' and the employee and period choices are kept.
    ''' </summary>
    Sub InitVariableMemCriteres(Optional ByVal bInitOnlyActivite As Boolean = False)

        Dim i As Int32 = 0
        Dim dtrTemp As OleDbDataReader = Nothing

        If bInitOnlyActivite = False Then

            LectureFBReader(dtrTemp, "SELECT COUNT(emNoSeq) FROM Employes", Nothing)

            dtrTemp.Read()

            ' The array is sized from the row count (count minus one as upper bound), so it holds
            ' exactly one slot per employee; with zero employees it becomes an empty array.
            ReDim iTablNoEmplEnCoursCompilTemps(dtrTemp.GetValue(0) - 1)
            dtrTemp.Close()

            LectureFBReader(dtrTemp, "SELECT emNoSeq FROM Employes", Nothing)

            ' Fills slots in read order; the index i is shared with the activity loop below, which
            ' resets it with its own For.
            While dtrTemp.Read
                iTablNoEmplEnCoursCompilTemps(i) = dtrTemp.GetValue(0)

                i += 1
            End While

            dtrTemp.Close()


            sTypePeriodeEnCoursCompilTemps = ""
            ' A default DateTime and an empty period type together mean no period is selected.
            Date1EnCoursCompilTemps = New DateTime
            Date2EnCoursCompilTemps = New DateTime

        End If


        ' Indices 0 to 29 cover the whole activity flag array as used here; True marks each
        ' activity code as included.
        For i = 0 To 29
            bTablNoCodeActiviteEnCoursCompilTemps(i) = True
        Next

    End Sub

    ''' <summary>
    ''' Runs on every show, not just the first: arrays are reallocated and refilled, and saved
    ''' settings are reapplied each time the form becomes visible.
    ''' </summary>
    Private Sub Frm_Projets_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then

            ' Three main-grid columns, 21 detail-sheet fields and four search fields; the index
            ' ranges used below depend on these sizes.
            ReDim sChampsGrid(2)
            ReDim sTitreChampsGrid(2)
            ReDim sChampsTriGrid(2)
            ReDim sTypeChampsGrid(2)
            ReDim LargeurColGrid(2)

            ReDim sChampsFeuille(NB_ChampsFeuille - 1)
            ReDim sTitreChampsFeuille(NB_ChampsFeuille - 1)
            ReDim sTypeChampsFeuille(NB_ChampsFeuille - 1)

            ReDim sChampsRecherche(3)
            ReDim sTitreChampsRecherche(3)
            ReDim sTypeChampsRecherche(3)
            ReDim sMemChampsRecherche(3)
            ReDim sTxt_Rech(3)

            Me.Text = ml_string(722, "Gestion des projets")

            'Texte qui s'affiche dans les onglets au-dessus de la feuille principale
            'Pour chaque champ dans la deuxième feuille (feuille des détails), il faut spécifier :
            '    -le nom du champ dans la base de données
            '    -le titre qui sera affiché devant
            '    -le type de champ, pour le traitement particulier de certains types de champs

            sChampsGrid(0) = "" & sChampsProjet & ""
            ' Index 0 takes its field expression from sChampsProjet, while the other columns are
            ' plain field names.
            sChampsGrid(1) = "clNom"
            sChampsGrid(2) = "pjDescription"

            sTitreChampsGrid(0) = ml_string(587, "Projet")
            sTitreChampsGrid(1) = ml_string(497, "Client")
            sTitreChampsGrid(2) = ml_string(43, "Description")

            sTypeChampsGrid(0) = "texte"
            sTypeChampsGrid(1) = "texte"
            sTypeChampsGrid(2) = "texte"

            Dim i As Int32
            For i = 0 To 2

                If sTypeChampsGrid(i) = "texte" Then
                    LargeurColGrid(i) = 100

                End If

                If sTypeChampsGrid(i) = "date" Then
                    LargeurColGrid(i) = 80

                End If

                If sTypeChampsGrid(i) = "heure" Then
                    LargeurColGrid(i) = 45
                End If

                If sTypeChampsGrid(i) = "heure:ss" Then
                    LargeurColGrid(i) = 60
                End If

                If sTypeChampsGrid(i) Like "argent*" Then
                    LargeurColGrid(i) = 80
                End If

                If sTypeChampsGrid(i) Like "nombre*" Then
                    LargeurColGrid(i) = 80
                End If

                If sTypeChampsGrid(i) = "chemin_image" Then
                    LargeurColGrid(i) = 200
                End If

            Next

            LargeurColGrid(0) = 80
            LargeurColGrid(1) = 100
            LargeurColGrid(2) = 161

            ' The three column widths finally handed to the grid are the saved global widths.
            LargeurColGrid(0) = g40LargColonneProjetsGlobal0
            LargeurColGrid(1) = g41LargColonneProjetsGlobal1
            LargeurColGrid(2) = g42LargColonneProjetsGlobal2


            ' Size, maximized state and splitter position are restored from saved globals; a state
            ' value of 1 means maximized and any other value means normal.
            Me.Width = g43LargFenetreProjets
            Me.Height = g44HautFenetreProjets

            If g45EtatFenetreProjets = 1 Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.WindowState = FormWindowState.Normal
            End If

            ' A saved distance of zero or less is ignored, so the splitter keeps its designed
            ' position.
            If g39SplitContainerProjets_SplitterDistance > 0 Then
                Me.SplitContainer1.SplitterDistance = g39SplitContainerProjets_SplitterDistance
            End If


            'Texte qui s'affiche dans les onglets au-dessus de la deuxième feuille

            sChampsFeuille(0) = "pjDateOuv"
            sChampsFeuille(1) = "pjDateDue"
            sChampsFeuille(2) = "pjCreePar"
            sChampsFeuille(3) = "pjTempsEstime"
            sChampsFeuille(4) = "pjDescription"
            sChampsFeuille(5) = "pjNote"
            ' Indices 6 and 7 both read clSolvable as "bool" fields with empty titles, so they
            ' show no caption.
            sChampsFeuille(6) = "clSolvable"
            sChampsFeuille(7) = "clSolvable"
            sChampsFeuille(8) = "clNom"
            sChampsFeuille(9) = "clTel1"
            sChampsFeuille(10) = "clContact"
            sChampsFeuille(11) = "clAdresse"
            sChampsFeuille(12) = "clVille"
            sChampsFeuille(13) = "clProvEtat"
            sChampsFeuille(14) = "clPays"
            sChampsFeuille(15) = "clCodePostal"
            sChampsFeuille(16) = "tpDescription"
            sChampsFeuille(17) = "clNom"
            ' Builds the displayed project code as the category abbreviation followed by the
            ' number padded to six digits. For example, pjNoProjet 42 has length 2 and becomes
            ' '0000' || 42 = '000042'. A number longer than six characters matches no WHEN, so the
            ' CASE yields NULL.
            sChampsFeuille(18) = "(tpDescrAbr || (CASE CHAR_LENGTH(pjNoProjet) WHEN 1 THEN '00000' || pjNoProjet WHEN 2 THEN '0000' ||  pjNoProjet WHEN 3 THEN '000' || pjNoProjet WHEN 4 THEN '00' || pjNoProjet WHEN 5 THEN '0' || pjNoProjet WHEN 6 THEN pjNoProjet END))  AS Projet"
            sChampsFeuille(19) = "pjEtat"
            sChampsFeuille(20) = "pjNumero"



            sTitreChampsFeuille(0) = ml_string(193, "Date de création :")
            sTitreChampsFeuille(1) = ml_string(723, "Date d'échéance :")
            sTitreChampsFeuille(2) = ml_string(724, "Créer sur l'ordinateur :")
            sTitreChampsFeuille(3) = ml_string(725, "Temps estimé :")
            sTitreChampsFeuille(4) = ml_string(181, "Description :")
            sTitreChampsFeuille(5) = ml_string(157, "Note :")
            sTitreChampsFeuille(6) = ""
            sTitreChampsFeuille(7) = ""
            sTitreChampsFeuille(8) = ml_string(144, "Nom :")
            sTitreChampsFeuille(9) = ml_string(151, "Tél. #1 :")
            sTitreChampsFeuille(10) = ml_string(150, "Contacter :")
            sTitreChampsFeuille(11) = ml_string(145, "Adresse :")
            sTitreChampsFeuille(12) = ml_string(146, "Ville :")
            sTitreChampsFeuille(13) = ml_string(191, "Prov./État :")
            sTitreChampsFeuille(14) = ml_string(148, "Pays :")
            sTitreChampsFeuille(15) = ml_string(149, "Code postal :")
            sTitreChampsFeuille(16) = ml_string(726, "Catégorie de projet :")
            sTitreChampsFeuille(17) = ml_string(524, "Client :")
            sTitreChampsFeuille(18) = ml_string(521, "Projet :")
            sTitreChampsFeuille(19) = ""   'Etat Projet
            sTitreChampsFeuille(20) = ml_string(886, "Notre numéro de projet :")

            sTypeChampsFeuille(0) = "date"
            sTypeChampsFeuille(1) = "date"
            sTypeChampsFeuille(2) = "texte"
            sTypeChampsFeuille(3) = "nombre2"
            sTypeChampsFeuille(4) = "texte"
            sTypeChampsFeuille(5) = "texte"
            sTypeChampsFeuille(6) = "bool"
            sTypeChampsFeuille(7) = "bool"
            sTypeChampsFeuille(8) = "texte"
            sTypeChampsFeuille(9) = "texte"
            sTypeChampsFeuille(10) = "texte"
            sTypeChampsFeuille(11) = "texte"
            sTypeChampsFeuille(12) = "texte"
            sTypeChampsFeuille(13) = "texte"
            sTypeChampsFeuille(14) = "texte"
            sTypeChampsFeuille(15) = "texte"
            sTypeChampsFeuille(16) = "texte"
            sTypeChampsFeuille(17) = "texte"
            sTypeChampsFeuille(18) = "texte"
            sTypeChampsFeuille(19) = "nombre"
            sTypeChampsFeuille(20) = "texte"


            ' Search field 0 comes from sChampsProjet2, a different expression than the grid's
            ' sChampsProjet.
            sChampsRecherche(0) = sChampsProjet2
            sChampsRecherche(1) = "pjDescription"
            sChampsRecherche(2) = "clNom"
            sChampsRecherche(3) = "pjDateOuv"

            ' Wraps each search field in UPPER, e.g. "clNom" becomes "UPPER(clNom)", so the search
            ' compares uppercased values; the date field is wrapped too.
            For i = 0 To 3
                sChampsRecherche(i) = "UPPER(" & sChampsRecherche(i) & ")"
            Next

            sTitreChampsRecherche(0) = ml_string(521, "Projet :")
            sTitreChampsRecherche(1) = ml_string(181, "Description :")
            sTitreChampsRecherche(2) = ml_string(727, "Nom du client :")
            sTitreChampsRecherche(3) = ml_string(193, "Date de création :")

            sTypeChampsRecherche(0) = "texte"
            sTypeChampsRecherche(1) = "texte"
            sTypeChampsRecherche(2) = "texte"
            sTypeChampsRecherche(3) = "date"

            ' Points the shared add/modify form reference at the project editing form, so add and
            ' modify actions open it.
            FeuilleAjoutModif = Frm_ProjetsAjoutModif

            ' Saved checkbox settings are strings converted to numbers: 0 clears, 1 checks, any
            ' other value leaves the checkbox as it was.
            If CDbl(gs16ChkBox_ProjetsEnCours) = 0 Then
                ChkBox_ProjetsEnCours.Checked = False
            ElseIf CDbl(gs16ChkBox_ProjetsEnCours) = 1 Then
                ChkBox_ProjetsEnCours.Checked = True
            End If

            If CDbl(gs17ChkBox_ProjetsFermes) = 0 Then
                ChkBox_ProjetsFermes.Checked = False
            ElseIf CDbl(gs17ChkBox_ProjetsFermes) = 1 Then
                ChkBox_ProjetsFermes.Checked = True
            End If

            ' Reselects both grouping combos from the stored key. "facture" exists only in
            ' ComboBox1 (index 3), so Cmb_GroupMDO falls back to index 0 for it.
            If gs5RappProjetGroupePar = "activite" Then
                ComboBox1.SelectedIndex = 0
                Cmb_GroupMDO.SelectedIndex = 0
            ElseIf gs5RappProjetGroupePar = "date" Then
                ComboBox1.SelectedIndex = 1
                Cmb_GroupMDO.SelectedIndex = 1
            ElseIf gs5RappProjetGroupePar = "employe" Then
                ComboBox1.SelectedIndex = 2
                Cmb_GroupMDO.SelectedIndex = 2
            ElseIf gs5RappProjetGroupePar = "facture" Then
                ComboBox1.SelectedIndex = 3
                Cmb_GroupMDO.SelectedIndex = 0
            End If

            If gs29RappProjetGroupeParDEP = "date" Then
                CmbGroupeDEP.SelectedIndex = 0
            ElseIf gs29RappProjetGroupeParDEP = "facture" Then
                CmbGroupeDEP.SelectedIndex = 1
            ElseIf gs29RappProjetGroupeParDEP = "aucun" Then
                CmbGroupeDEP.SelectedIndex = 2
            End If

            ' Called after the sheet titles are filled, since the labels are built from those
            ' arrays.
            FillLabelsFeuille()

            ' Mono binds a grid again when its window is made, with new unformatted columns: the
            ' grids of the tabs not shown yet get their window before they are filled.
            For Each g As DataGridView In {DataGridViewDEP, dgvPiecesProjets, DataGridViewImages, DataGridViewDocuments}
                ' Reading Handle forces the control's window to be created now if it does not
                ' exist yet.
                g.Handle.ToString()
            Next

            ' The grid is refreshed before the criteria are reset and labelled, so the labels
            ' below describe the state just reset.
            RefreshGrid(True, False, False, True, 0, 0)

            InitVariableMemCriteres()
            RefreshLblCritAffichage()

            ' Report options are stored as 0 or 1; any other value leaves the checkbox unchanged.
            If g6RappProjetAffCout = 0 Then
                chkAffCoutMDO.Checked = False
            ElseIf g6RappProjetAffCout = 1 Then
                chkAffCoutMDO.Checked = True
            End If

            If g7RappProjetImpDetail = 0 Then
                chkAffDetailMDO.Checked = False
            ElseIf g7RappProjetImpDetail = 1 Then
                chkAffDetailMDO.Checked = True
            End If

            If g25RappProjetImpDetailDEP = 0 Then
                chkAffDetailDEP.Checked = False
            ElseIf g25RappProjetImpDetailDEP = 1 Then
                chkAffDetailDEP.Checked = True
            End If

            If g26RappProjetImpCoutDEP = 0 Then
                chkAffCoutDEP.Checked = False
            ElseIf g26RappProjetImpCoutDEP = 1 Then
                chkAffCoutDEP.Checked = True
            End If

            If g27RappProjetImpMDO = 0 Then
                Chk_PrintMDO.Checked = False
            ElseIf g27RappProjetImpMDO = 1 Then
                Chk_PrintMDO.Checked = True
            End If

            If g28RappProjetImpDEP = 0 Then
                Chk_PrintDEP.Checked = False
            ElseIf g28RappProjetImpDEP = 1 Then
                Chk_PrintDEP.Checked = True
            End If


            If g35RappProjetImpPIECES = 0 Then
                Chk_PrintPIECES.Checked = False
            ElseIf g35RappProjetImpPIECES = 1 Then
                Chk_PrintPIECES.Checked = True
            End If

            If g36RappProjetImpDetailPIECES = 0 Then
                chkAffDetailPIECES.Checked = False
            ElseIf g36RappProjetImpDetailPIECES = 1 Then
                chkAffDetailPIECES.Checked = True
            End If

            If g37RappProjetImpCoutPIECES = 0 Then
                chkAffCoutPIECES.Checked = False
            ElseIf g37RappProjetImpCoutPIECES = 1 Then
                chkAffCoutPIECES.Checked = True
            End If


            ' Run after all report checkboxes are set, so the dependent report controls follow the
            ' restored choices.
            RefreshControlesRapportPIECES()
            RefreshControlesRapportDEP()
            RefreshControlesRapport()


            ' Project access level 2 disables every add, modify, delete and restore button, and 3
            ' enables them all; other levels leave the buttons as they are.
            If gNA_Projets = 2 Then

                btnAjouter.Enabled = False
                btnSupprimer.Enabled = False
                btnRestaurer.Enabled = False
                btnSupprimerDef.Enabled = False
                btnModifier.Enabled = False
                btnAjouterImage.Enabled = False
                btnSupprimerImage.Enabled = False
                btnModifierImage.Enabled = False
                btnAjouterDocuments.Enabled = False
                btnSupprimerDocuments.Enabled = False
                btnModifierDocuments.Enabled = False
                btnAjouterREV.Enabled = False
                btnSupprimerREV.Enabled = False
                btnModifierREV.Enabled = False
                btnAjouterDEP.Enabled = False
                btnSupprimerDEP.Enabled = False
                btnModifierDEP.Enabled = False


            ElseIf gNA_Projets = 3 Then

                btnAjouter.Enabled = True
                btnSupprimer.Enabled = True
                btnRestaurer.Enabled = True
                btnSupprimerDef.Enabled = True
                btnModifier.Enabled = True
                btnAjouterImage.Enabled = True
                btnSupprimerImage.Enabled = True
                btnModifierImage.Enabled = True
                btnAjouterDocuments.Enabled = True
                btnSupprimerDocuments.Enabled = True
                btnModifierDocuments.Enabled = True
                btnAjouterREV.Enabled = True
                btnSupprimerREV.Enabled = True
                btnModifierREV.Enabled = True
                btnAjouterDEP.Enabled = True
                btnSupprimerDEP.Enabled = True
                btnModifierDEP.Enabled = True

            End If

            ' Report access level 1 turns off printing, preview, time detail, filter reset and the
            ' report options.
            If gNA_Rapports = 1 Then
                btnPrint.Enabled = False
                btnShow.Enabled = False
                btnDetailTemps.Enabled = False
                Button1.Enabled = False
                ComboBox1.Enabled = False
                CmbGroupeDEP.Enabled = False
                chkAffCoutMDO.Enabled = False
                chkAffDetailMDO.Enabled = False
            End If

            ' Applied after the project rights, so cost level 1 wins. With gNA_Projets = 3 and
            ' gNA_Couts = 1, the DEP and REV add, modify and delete buttons still end up disabled.
            If gNA_Couts = 1 Then
                btnShowRevDep.Enabled = False
                btnPrintRevDep.Enabled = False
                btnAjouterDEP.Enabled = False
                btnAjouterREV.Enabled = False
                btnSupprimerDEP.Enabled = False
                btnSupprimerREV.Enabled = False
                btnModifierDEP.Enabled = False
                btnModifierREV.Enabled = False
            Else
                btnShowRevDep.Enabled = True
                btnPrintRevDep.Enabled = True
            End If


            ' Set last, once every control has been filled and restored.
            bFormLoadFini = True

        End If

    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        ' Calls the shared report routine with True.
        LanceImpression(True)


    End Sub

End Class
