' Lets the user pick employees, activity codes and a time period, then turns those choices into
' SQL condition fragments and title texts for the compiled-time view of Frm_Projets. Each time the
' form becomes visible, VisibleChanged defines the grid and search fields, loads the employee grid
' through RefreshGrid and the activity boxes through FillChkBoxActivite, then restores the last
' choices from shared variables (iTablNoEmplEnCoursCompilTemps,
' bTablNoCodeActiviteEnCoursCompilTemps, sTypePeriodeEnCoursCompilTemps, Date1EnCoursCompilTemps,
' Date2EnCoursCompilTemps). btnOK_Click rebuilds those shared variables, hands the fragments to
' Frm_Projets, refreshes it and closes. The selected week lives in DateSem1 and DateSem2, set by
' UpdSemEnCours and moved by NavSem. Typing in a search box refreshes the grid through the
' KeyDown/KeyUp pair.
Option Explicit On
Imports System.Data.OleDb

Public Class Frm_CompilTemps

    ''INIT
    Private sReqEmpl As String
    ''' <summary>
    ''' The three sReq* fields hold SQL condition fragments and the three sTexteReq* fields hold the
    ''' matching title texts. btnOK_Click clears and rebuilds all six on each click before copying
    ''' them to Frm_Projets.
    ''' </summary>
    Private sReqActivite As String
    Private sReqPeriode As String
    Private sTexteReqPeriode As String
    Private sTexteReqEmpl As String
    Private sTexteReqActivite As String


    ''' <summary>
    ''' UpdSemEnCours fixes the cutoff hour to 1 and the report weekday to "Dimanche".
    ''' iJrCrRappActif holds that weekday as a digit string with Sunday = 1, which matches Weekday
    ''' with FirstDayOfWeek.Sunday.
    ''' </summary>
    Private sHreCoupureActif As Integer
    Private sHreCoupFormatLong As String
    Private sJrCrRappActif As String
    Private iJrCrRappActif As String
    ''' <summary>
    ''' First and last day of the selected week, six days apart. When UpdSemEnCours sets them they
    ''' keep the time of day of Date.Now, and btnOK_Click uses them for the week period.
    ''' </summary>
    Private DateSem1 As Date
    Private DateSem2 As Date
    Private Datelimite As Date
    ''' <summary>
    ''' Class-level counter that UpdSemEnCours and the width loop in VisibleChanged reuse as their
    ''' loop variable; methods that declare their own X leave it alone.
    ''' </summary>
    Private X As Integer
    Private bModifImpliquantRefreshImageMain As Boolean = False

    'RAZ Filtre et Tri-------#INIT'GRID_ET_FEUILLE---------------------------------------------------------------------------------#INIT
    '-----------------------------------------------------
    Private Const NB_ChampsGrid As Integer = 5 ' <--- à définir !
    ''' <summary>
    ''' Per-column grid definitions, sized to NB_ChampsGrid in VisibleChanged: SQL expression,
    ''' header, sort field, width and type name. The grid also carries a column at index
    ''' NB_ChampsGrid (5), which RefreshGrid hides and whose value the other methods read as the
    ''' employee number.
    ''' </summary>
    Dim sChampsGrid() As String '(# du champ - 1 , infos du champ) (# du champ commence a 0 )
    Dim sTitreChampsGrid() As String '(# du champ - 1) (# du champ commence a 0 )
    Dim sChampsTriGrid() As String '(# du champ - 1) (# du champ commence a 0 )
    Dim LargeurColGrid() As Double '(# du champ - 1) (# du champ commence a 0 )
    Dim sTypeChampsGrid() As String '(# du champ - 1) (# du champ commence a 0 )
    '-----------------------------------------------------
    Public Const NB_ChampsFeuille As Integer = 33 ' <--- à définir !
    Public sChampsFeuille() As String '(# du champ - 1 , infos du champ) (# du champ commence a 0 )
    Public sTitreChampsFeuille() As String '(#du champ - 1 , infos du champ) (# du champ commence a 0 )
    Public sTypeChampsFeuille() As String '(#du champ - 1 , infos du champ) (# du champ commence a 0 )

    'RAZ Filtre et Tri-------#INIT'RECHERCHE--------------------------------------------------------------------------------------#INIT
    '-----------------------------------------------------
    Public Const NB_ChampsRecherche As Integer = 6 ' <--- à définir !
    ''' <summary>
    ''' Search definitions for the Txt_Rech0 to Txt_Rech5 boxes. VisibleChanged wraps each field
    ''' name in UPPER() before RetClauseWHERE passes them on.
    ''' </summary>
    Dim sChampsRecherche() As String '(# du champ - 1) (# du champ commence a 0 )
    Dim sTitreChampsRecherche() As String '(# du champ - 1) (# du champ commence a 0 )
    Dim sTypeChampsRecherche() As String '(# du champ - 1) (# du champ commence a 0 )
    '-----------------------------------------------------
    Dim sMemChampsRecherche() As String

    'RAZ Filtre et Tri-------#INIT'CHECK_BOXES------------------------------------------------------------------------------------#INIT
    '-----------------------------------------------------
    Public Const NB_GroupeOptions As Integer = 0 ' <--- à définir !
    Private NB_TotalRadioButtonsFeuille As Integer ' <--- Ne pas changer !
    Public sListeRadioButtons(,) As Object ' <--- Ne pas changer !
    Public sListeGroupeOptions(,) As String ' <--- Ne pas changer !

    'spécifique a chaque form !
    'Constantes et variables de Datareader----------------------------------------------------------#INIT'VAR DATAREADER---#INIT
    '-----------------------------------------------------
    ' Constantes de requêtes sur la (ou les) table(s) visées par le formulaire(form)
    Public sTable As String = "Employes LEFT JOIN Postes ON emNoPoste = poNoSeq LEFT JOIN Departements ON emNoDepartement = deNoSeq LEFT JOIN Quarts ON emNoQuart = quNoSeq" ' <--- à définir
    Public sTableSeule As String = "EMPLOYES" ' <--- à définir (la plus grande variable possible doit correspondre au nom de la table !)
    Public sChampsRef As String = "emNoSeq" ' Le champ de réf est celui a utiliser dans la clause WHERE construite avec sChampsRecherche()
    Public sClauseGroupBy As String = ""
    ' Variables relatives au found set courant
    Private NB_SelectedRowsEnCours As Integer ' <--- Ne pas changer !
    Private sTablSelectedRows(,) As Integer ' <--- Ne pas changer !
    Public NoSeqEnCours As Long
    ' Variables relatives à la feuille ajout ou modif en cours
    Public ActionEnCours As Integer
    Private FeuilleAjoutModif As Form
    ' Variables de recherche (ne pas enlevver - pour le reste des sub et fonctions (générique) ------
    Public sTxt_Rech() As String
    ' Le datareader racine
    Dim FBReader As OleDbDataReader
    Dim FbComm As New OleDbCommand


    'INIT-------------------------------------------------------------------------------------------------------------------#INIT
    'INIT'FORM_LOAD---------------------------------------------------------------------------------------------------------------------#INIT'FORM_LOAD
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Moves the selected week back (Index 0) or forward (Index 1) by seven days and shows it in
    ''' txtSem and both range pickers. The lower limit is 3656 days before the Sunday after today:
    ''' DateLimMax adds 7 - DayOfWeek days, so on a Wednesday (3) it lands four days ahead and on a
    ''' Sunday (0) a full week ahead. Moving forward has no upper limit. Any other Index only copies
    ''' the current week into the pickers.
    ''' </summary>
    Private Sub NavSem(ByVal Index As Integer)

        Dim DateLimMax As Date
        DateLimMax = Date.Now.AddDays(7 - Date.Now.DayOfWeek)
        Dim DateLimMin As Date
        DateLimMin = DateLimMax.Subtract(System.TimeSpan.FromDays(3656))
        If Index = 0 Then

            ' This test runs before the shift. The back button is disabled once a further step
            ' back, starting 14 days before the current start, would begin before DateLimMin, so
            ' the move being made now is still allowed.
            If Date.Compare(DateSem1.Subtract(System.TimeSpan.FromDays(14)), DateLimMin) < 0 Then
                btnSemRec.Enabled = False
            End If


            DateSem1 = DateSem1.Subtract(System.TimeSpan.FromDays(7))
            DateSem2 = DateSem2.Subtract(System.TimeSpan.FromDays(7))


            txtSem.Text = Format(DateSem1, "d") & " au " & Format(DateSem2, "d")

        ElseIf Index = 1 Then

            ' Checked before moving forward, so the back button returns as soon as the current
            ' start lies within the limit.
            If Date.Compare(DateSem1, DateLimMin) >= 0 Then
                btnSemRec.Enabled = True
            End If


            DateSem1 = DateSem1.AddDays(7)
            DateSem2 = DateSem2.AddDays(7)


            txtSem.Text = Format(DateSem1, "d") & " au " & Format(DateSem2, "d")

        End If

        DTPickPer1.Value = DateSem1
        DTPickPer2.Value = DateSem2
    End Sub

    ''' <summary>
    ''' Sets DateSem1 to the start of the current report week and DateSem2 to six days later. When
    ''' bPrendreDataSemEnCours is True, the existing DateSem1 and DateSem2 are kept and only txtSem
    ''' and the range pickers are refreshed from them. The cutoff hour and report weekday are fixed
    ''' here rather than read from elsewhere.
    ''' </summary>
    Public Sub UpdSemEnCours(Optional ByVal bPrendreDataSemEnCours As Boolean = False)
        sHreCoupureActif = CInt("1")
        sJrCrRappActif = "Dimanche"
        sHreCoupFormatLong = ConvIntTime(0, 0, sHreCoupureActif * 3600, False)
        ' Maps the French weekday name to Weekday numbering with Sunday = 1. With "Dimanche" fixed
        ' above, the result is "1".
        If sJrCrRappActif = "Dimanche" Then iJrCrRappActif = CStr(1)
        If sJrCrRappActif = "Lundi" Then iJrCrRappActif = CStr(2)
        If sJrCrRappActif = "Mardi" Then iJrCrRappActif = CStr(3)
        If sJrCrRappActif = "Mercredi" Then iJrCrRappActif = CStr(4)
        If sJrCrRappActif = "Jeudi" Then iJrCrRappActif = CStr(5)
        If sJrCrRappActif = "Vendredi" Then iJrCrRappActif = CStr(6)
        If sJrCrRappActif = "Samedi" Then iJrCrRappActif = CStr(7)
        If Not bPrendreDataSemEnCours Then
            ' Walks back from today, up to six days, to the most recent report weekday. Example:
            ' on a Wednesday, X = 3 matches Sunday, so the week runs from that Sunday to the
            ' following Saturday. When today is the report day, the week starts today only after
            ' the cutoff hour and is the previous week before it. At exactly the cutoff hour
            ' neither test holds, and the Else branch also starts the week today.
            For X = 0 To 6

                If Weekday(Date.Now.Subtract(System.TimeSpan.FromDays(X)), FirstDayOfWeek.Sunday) = CDbl(iJrCrRappActif) Then ' 1=dim, 2=lun...7=sam
                    If X = 0 And Date.Now.Hour > sHreCoupureActif Then
                        DateSem1 = Date.Now
                    ElseIf X = 0 And Date.Now.Hour < sHreCoupureActif Then
                        DateSem1 = Date.Now.Subtract(System.TimeSpan.FromDays(7))
                    Else
                        DateSem1 = (Date.Now.Subtract(System.TimeSpan.FromDays(X)))
                    End If
                    DateSem2 = DateSem1.AddDays(6)
                    Exit For
                End If

            Next
        End If
        txtSem.Text = Format(DateSem1, "d").ToString & " au " & Format(DateSem2, "d").ToString
        DTPickPer1.Value = DateSem1
        DTPickPer2.Value = DateSem2
    End Sub

    ''' <summary>
    ''' Labels the 30 activity check boxes from the project type of the current project
    ''' (gNoSeqEnCours). Column 0 is the tpCodeActif flag and columns 1 to 30 are tpDescrCode0 to
    ''' tpDescrCode29, so box N gets the text of tpDescrCode(N-1). Flag 1 labels and enables each
    ''' box. Flag 0 disables every box and gives it a fixed message. Any other value, or no row at
    ''' all, leaves the boxes as they were.
    ''' </summary>
    Private Sub FillChkBoxActivite()

        Dim tempobject As Object
        Dim tempcontrol As Control
        Dim FBReader As OleDbDataReader = Nothing
        ' The reader goes to LectureFBReader through an Object variable and is cast back
        ' afterwards, because the call fills that variable.
        tempobject = FBReader
        LectureFBReader(tempobject, "SELECT tpCodeActif, tpDescrCode0, tpDescrCode1, tpDescrCode2, tpDescrCode3, tpDescrCode4, tpDescrCode5, tpDescrCode6, tpDescrCode7, tpDescrCode8, tpDescrCode9, tpDescrCode10, tpDescrCode11, tpDescrCode12, tpDescrCode13, tpDescrCode14, tpDescrCode15, tpDescrCode16, tpDescrCode17, tpDescrCode18, tpDescrCode19, tpDescrCode20, tpDescrCode21, tpDescrCode22, tpDescrCode23, tpDescrCode24, tpDescrCode25, tpDescrCode26, tpDescrCode27, tpDescrCode28, tpDescrCode29 FROM TypeProjets JOIN Projets ON pjNoTypeProjet = tpNoSeq WHERE pjNoSeq = " & CStr(gNoSeqEnCours), Nothing)
        FBReader = CType(tempobject, OleDbDataReader)
        If FBReader.Read Then
            If FBReader.GetValue(0) = 1 Then
                For X As Integer = 1 To 30
                    ' Requires controls named ChkBoxActivite1 to ChkBoxActivite30 inside
                    ' GroupBoxActivite; the box number doubles as the reader column.
                    GroupBoxActivite.Controls("ChkBoxActivite" & X.ToString).Text = FBReader.GetString(X)
                    GroupBoxActivite.Controls("ChkBoxActivite" & X.ToString).Enabled = True
                Next
            ElseIf FBReader.GetValue(0) = 0 Then
                For Each tempcontrol In GroupBoxActivite.Controls

                    If tempcontrol.Name Like "ChkBoxActivite*" Then
                        tempcontrol.Enabled = False
                        tempcontrol.Text = ml_string(572, "(les activités sont inactives)")
                    End If
                Next

            End If

        End If
        FBReader.Close()
    End Sub
    ''Trapper les clic et pressions de touches conjointes au niveau du formulaire
    Private Sub FrmLst_Gabarit_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Before each key is processed, copies the text of every Txt_Rech box under GroupBoxEmpl >
        ' GroupBox1 into sMemChampsRecherche, at the index given by the digit in the box's name.
        ' KeyUp then uses this copy to tell whether the key changed the text. A form receives
        ' these key events for child boxes only when its KeyPreview is on.
        Dim tmpcontrol As Control
        Dim tmpcontrole As Control
        Dim tmpcontrole3 As Control
        For Each tmpcontrol In Controls
            If tmpcontrol.Name = "GroupBoxEmpl" Then
                For Each tmpcontrole In tmpcontrol.Controls
                    If tmpcontrole.Name = "GroupBox1" Then
                        For Each tmpcontrole3 In tmpcontrole.Controls
                            If tmpcontrole3.Name Like "Txt_Rech*" Then
                                For X As Integer = 0 To NB_ChampsRecherche - 1
                                    If tmpcontrole3.Name = "Txt_Rech" & X.ToString Then
                                        sMemChampsRecherche(X) = tmpcontrole3.Text
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next

            End If
        Next
    End Sub

    ''_____________________________________ Section spécifique pour gestion de FICHES, champs !  __________________________
    ''CLAUSES DE VARIABLES CONSTANTES POUR FICHE, GRID ET REQUETES
    Public Sub FillLabelsFeuille()
        FillLblAff_Rech()
    End Sub

    ''' <summary>
    ''' Full grid query: the SELECT built from the grid fields, sTable and sChampsRef, followed by
    ''' the WHERE clause from the current search boxes.
    ''' </summary>
    Public Function RetQueryGrid() As String
        Dim sQuery As String
        sQuery = RetQueryGridSelonRech(NB_ChampsGrid, sChampsGrid, sTable, sChampsRef)
        sQuery += RetClauseWHERE()
        Return sQuery
    End Function

    ''' <summary>
    ''' Returns the WHERE text as an Object. RetTexteRech runs first, against GroupBox1. sTxt_Rech
    ''' is then passed, with the UPPER-wrapped search fields and sClauseGroupBy, to
    ''' RetClauseWHERESelonRech.
    ''' </summary>
    Public Function RetClauseWHERE()
        Dim iSeq As Object
        RetTexteRech(Me, True, GroupBox1)
        iSeq = RetClauseWHERESelonRech(sTxt_Rech, NB_ChampsRecherche, sChampsRecherche, sClauseGroupBy)
        Return iSeq
    End Function

    Private Sub FrmLst_Gabarit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Refreshes the grid after a key only if the focused Txt_Rech box now holds different text
        ' from what KeyDown recorded, so keys such as arrows or Shift that leave the text
        ' unchanged cause no new query. Exit For leaves only the innermost loop.
        Dim bFlag As Boolean
        Dim tmpControl As Control
        Dim tmpControle As Control
        Dim tmpControle3 As Control
        For Each tmpControl In Controls
            If tmpControl.Name = "GroupBoxEmpl" Then
                For Each tmpControle In tmpControl.Controls
                    If tmpControle.Name = "GroupBox1" Then
                        For Each tmpControle3 In tmpControle.Controls
                            If tmpControle3.Name Like "Txt_Rech*" Then
                                For X As Integer = 0 To NB_ChampsRecherche - 1
                                    If tmpControle3.Name = "Txt_Rech" & X.ToString And _
                                       tmpControle3.Focused = True And sMemChampsRecherche(X) <> tmpControle3.Text Then
                                        RefreshGrid()
                                        bFlag = True
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next
        bFlag = False
    End Sub
    ''_____________________________________ le mécanisme de transport du texte est général2 !  ______________________________________
    Public Sub FillLblAff_Rech()
        ' Sets each LblAff_Rech label under GroupBoxEmpl > GroupBox1 to sTitreChampsRecherche at
        ' the index of its digit. Labels whose digit lies beyond NB_ChampsRecherche - 1 keep their
        ' text.
        Dim tmpControl As Control
        Dim tmpControle As Control
        Dim tmpControle3 As Control
        For Each tmpControl In Controls
            If tmpControl.Name = "GroupBoxEmpl" Then
                For Each tmpControle In tmpControl.Controls
                    If tmpControle.Name = "GroupBox1" Then
                        For Each tmpControle3 In tmpControle.Controls
                            If tmpControle3.Name Like "LblAff_Rech*" Then
                                For X As Integer = 0 To NB_ChampsRecherche - 1
                                    If tmpControle3.Name = "LblAff_Rech" & X.ToString Then
                                        tmpControle3.Text = sTitreChampsRecherche(X)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next

            End If
        Next
    End Sub
    ''
    Public Sub RefreshGrid(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, _
        Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, _
        Optional ByVal bPointeSurPremierEnreg As Boolean = False, _
        Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)
        ' Rebinds DataGridView1 to a fresh DataTable filled from RetQueryGrid, so the search typed
        ' in the Txt_Rech boxes is applied and the rows are replaced on every call.
        Dim X As Integer
        Dim tmpGrid As DataGridView
        Dim tmpTable As DataTable

        tmpTable = New DataTable
        ' Each call binds a new DataTable. Headers, formats and widths are applied when
        ' bMiseEnFormeVisuelle is True or the grid's columns are new.
        FillDataGrid(tmpTable, RetQueryGrid)
        tmpGrid = DataGridView1
        tmpGrid.DataSource = tmpTable

        ' Mono makes new columns at each new DataSource (the hidden key column shows again).
        If bMiseEnFormeVisuelle Or tmpGrid.Columns(NB_ChampsGrid).Visible Then
            ' Pour nommer les colonnes
            For X = 0 To NB_ChampsGrid - 1
                tmpGrid.Columns(X).HeaderText = sTitreChampsGrid(X)
                ' Formatting follows the type name. Mid takes the seventh character, the digit
                ' after the six-letter prefix, so "argent2" gives format "c2" (currency, two
                ' decimals) and "nombre0" gives "n0", both right-aligned. The types "date",
                ' "heure" and "heure:ss" use d, t and T. Widths come from LargeurColGrid.
                If sTypeChampsGrid(X) Like "argent*" Or sTypeChampsGrid(X) Like "nombre*" Then
                    If sTypeChampsGrid(X) Like "argent*" Then
                        tmpGrid.Columns(X).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGrid(X), 7, 1)
                        tmpGrid.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    If sTypeChampsGrid(X) Like "nombre*" Then
                        tmpGrid.Columns(X).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGrid(X), 7, 1)
                        tmpGrid.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                End If
                Select Case sTypeChampsGrid(X)
                    Case "date"
                        tmpGrid.Columns(X).DefaultCellStyle.Format = "d"
                        tmpGrid.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure"
                        tmpGrid.Columns(X).DefaultCellStyle.Format = "t"
                        tmpGrid.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure:ss"
                        tmpGrid.Columns(X).DefaultCellStyle.Format = "T"
                        tmpGrid.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select
                tmpGrid.Columns(X).Width = CInt(LargeurColGrid(X))
            Next
            ' Column NB_ChampsGrid (index 5) stays in the table so its value can be read through
            ' Cells(5), but it is kept out of view.
            tmpGrid.Columns(NB_ChampsGrid).Visible = False

        End If

        ' On est censé tout avoir terminé, on envoie le contenu du grid
        tmpGrid.RefreshEdit()
        tmpGrid = Nothing
    End Sub
    ''' <summary>
    ''' Fills sTablSelectedRows with two rows per selected grid line: row 0 holds the grid row index
    ''' and row 1 the column-5 value as an Integer. Rows are counted first so the array can be sized
    ''' exactly; with no selection the second dimension is sized -1, which gives an empty array.
    ''' Example: with rows 2 and 7 selected, (0,0) = 2, (0,1) = 7, and their column-5 values go in
    ''' (1,0) and (1,1).
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRows()
        Dim X As Integer
        NB_SelectedRowsEnCours = 0
        For X = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(X).Selected = True Then
                NB_SelectedRowsEnCours += 1
            End If
        Next
        Debug.Print(CStr(NB_SelectedRowsEnCours))
        ReDim sTablSelectedRows(1, NB_SelectedRowsEnCours - 1)
        Dim iCompteur As Integer = 0
        For X = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(X).Selected = True Then
                sTablSelectedRows(0, iCompteur) = X
                sTablSelectedRows(1, iCompteur) = CInt(DataGridView1.Rows(X).Cells(5).Value)
                iCompteur += 1
            End If
        Next
    End Sub
    Private Sub btnSelTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelTout.Click
        SelDeSelChkBoxes(1)
    End Sub


    ''' <summary>
    ''' Checks every ChkBoxActivite box when index is 1 and unchecks them for any other value;
    ''' disabled boxes change too.
    ''' </summary>
    Public Sub SelDeSelChkBoxes(ByVal index As Integer)
        Dim listcheckBoxes As New List(Of CheckBox)
        Dim tempcontrol As Control
        For Each tempcontrol In GroupBoxActivite.Controls
            If TypeOf tempcontrol Is CheckBox And tempcontrol.Name Like "ChkBoxActivite*" Then
                listcheckBoxes.Add(DirectCast(tempcontrol, CheckBox))
            End If
        Next
        For X As Integer = 0 To listcheckBoxes.Count - 1
            If index = 1 Then
                listcheckBoxes(X).Checked = True
            Else
                listcheckBoxes(X).Checked = False
            End If
        Next
    End Sub

    Private Sub btnDeselTout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeselTout.Click
        SelDeSelChkBoxes(0)
    End Sub
    Private Sub btnSemRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemRec.Click
        NavSem(0)
    End Sub

    Private Sub btnSemAv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSemAv.Click
        NavSem(1)
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns the current choices into three SQL fragments and three titles, stores the choices in
    ''' the shared variables that VisibleChanged reads back on the next showing, pushes everything
    ''' to Frm_Projets and closes. The shared variables are reset first, so nothing from a previous
    ''' run survives.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim dDate As Date
        Dim dFinMois As Date
        Dim iNbDaysInMonth As Integer
        Dim listcheckBoxes As New List(Of CheckBox)
        Dim ctrl As Control

        listcheckBoxes.Clear()
        sReqPeriode = ""
        sReqEmpl = ""
        sReqActivite = ""
        sTexteReqActivite = ""
        sTexteReqEmpl = ""
        sTexteReqPeriode = ""
        ' Sized to the number of selected rows. With none selected it becomes an empty array, and
        ' VisibleChanged then reselects nothing.
        ReDim iTablNoEmplEnCoursCompilTemps(DataGridView1.SelectedRows.Count - 1)
        ' All 30 activity flags start True; the loop further down then sets each flag from its
        ' box.
        For X As Integer = 0 To 29
            bTablNoCodeActiviteEnCoursCompilTemps(X) = True
        Next
        sTypePeriodeEnCoursCompilTemps = ""
        Date1EnCoursCompilTemps = Nothing
        Date2EnCoursCompilTemps = Nothing
        ' ---- Découpage des critères dans autant de WHERE que nécessaire -----

        ' --- Employé(s)
        sReqEmpl = RetReqListeValGrid(DataGridView1, 5)
        ' Ici, complément pour création d'un titre
        sTexteReqEmpl = RetReqListeValGrid(DataGridView1, 1)


        ' Si le résultat est vide, modifier la clause pour signifier ça !
        If sReqEmpl = "" Then
            ' An empty employee selection still yields a valid condition, a single test against
            ' the fixed number 999999, with a matching title.
            sReqEmpl = " etNoEmployes = 999999 "
            sTexteReqEmpl = "," & ml_string(573, "Aucun employé affiché")
        Else
            ' Remplacer les sq par des of pour respecter la ST des périodes  (complément)
            sReqEmpl = Replace(sReqEmpl, ",", " OR etNoEmployes = ")
            ' Mid from position 4 drops the first three characters, so a list that starts with a
            ' comma loses its leading " OR". The rest is wrapped in parentheses, the same rewrite
            ' as the activity clause below.
            sReqEmpl = " (" & Mid(sReqEmpl, 4, Len(sReqEmpl) - 3) & ") "
        End If
        For X As Integer = 0 To DataGridView1.SelectedRows.Count - 1
            ' Keeps the employee numbers from column 5 so VisibleChanged can reselect the same
            ' rows the next time the form is shown.
            iTablNoEmplEnCoursCompilTemps(X) = CInt(DataGridView1.SelectedRows(X).Cells(5).Value)
        Next
        For Each ctrl In GroupBoxActivite.Controls
            If TypeOf ctrl Is CheckBox And ctrl.Name Like "ChkBoxActivite*" Then
                listcheckBoxes.Add(DirectCast(ctrl, CheckBox))
            End If
        Next


        ' Expects exactly 30 matching boxes. The code number comes from the box name, not from the
        ' list order: "ChkBoxActivite" has 14 characters, so Mid(name, 15, 2) of
        ' "ChkBoxActivite12" is "12", giving code 11, and of "ChkBoxActivite7" is "7", giving code
        ' 6. Checked boxes add ", code" to sReqActivite and their text to the title, and every box
        ' sets its own flag.
        For X As Integer = 0 To 29
            '-- RECUPERE LES NO DE CODE ACTIVITE DANS ETNOCODEACTIVITECMB
            If listcheckBoxes(X).CheckState Then
                sReqActivite &= ", " & (Val(Mid(listcheckBoxes(X).Name, 15, 2).Trim) - 1).ToString
                If listcheckBoxes(X).Text <> "" Then
                    sTexteReqActivite &= ", " & listcheckBoxes(X).Text
                End If
                bTablNoCodeActiviteEnCoursCompilTemps(CInt(Val(CDbl(Mid(listcheckBoxes(X).Name, 15, 2)) - 1))) = True
            Else
                bTablNoCodeActiviteEnCoursCompilTemps(CInt(Val(CDbl(Mid(listcheckBoxes(X).Name, 15, 2)) - 1))) = False

            End If

        Next
        ' No checked box means no activity filter, since " 1 = 1 " is always true. Otherwise, with
        ' codes 0 and 4 checked, ", 0, 4" becomes " OR etNoCodeActivite =  0 OR etNoCodeActivite =
        ' 4". Mid from position 4 drops the leading " OR", and the result is wrapped as " (
        ' etNoCodeActivite =  0 OR etNoCodeActivite =  4) ".
        If sReqActivite = "" Then
            sReqActivite = " 1 = 1 "
            sTexteReqActivite = "," & ml_string(574, "Toutes les activités sont affichées")
        Else
            sReqActivite = Replace(sReqActivite, ",", " OR etNoCodeActivite = ")
            sReqActivite = " (" & Mid(sReqActivite, 4, Len(sReqActivite) - 3) & ") "
        End If
        ' CmbMois holds first-of-month dates formatted with "d", so its text converts back to a
        ' date. dFinMois adds the days left in the month: a date on day 1 of a 30-day month gets
        ' 29 more days and lands on the 30th.
        dDate = CmbMois.Text
        iNbDaysInMonth = Date.DaysInMonth(dDate.Year, dDate.Month)
        dFinMois = dDate.AddDays(iNbDaysInMonth - dDate.Day)
        ' Each period option sets the BETWEEN bounds, a title and a type code ("1" month, "2"
        ' week, "3" day, "4" range) that VisibleChanged restores later. The upper bound is always
        ' the day after the last wanted day, because etDebut carries a time of day and a bound at
        ' that day's midnight would leave out its later entries. If no option is checked,
        ' sReqPeriode stays empty.
        If radbtnPer1.Checked = True Then
            sReqPeriode = " etDebut BETWEEN " & FormatDateDBase(CDate(CmbMois.Text), "d") & " AND " & FormatDateDBase(dFinMois.AddDays(1), "d") & ""
            sTexteReqPeriode = ml_string(575, "Mois : ") & Format(CDate(CmbMois.Text), "d").ToString
            sTypePeriodeEnCoursCompilTemps = "1"
            Date1EnCoursCompilTemps = CDate(CmbMois.Text)
            Date2EnCoursCompilTemps = Nothing
        ElseIf radbtnPer4.Checked = True Then
            sReqPeriode = " etDebut BETWEEN " & FormatDateDBase(DTPickPer1.Value, "d") & " AND " & FormatDateDBase(DTPickPer2.Value.AddDays(1), "d") & " "
            sTexteReqPeriode = ml_string(576, "Entre le ") & Format(DTPickPer1.Value, "d").ToString & ml_string(577, " et ") & Format(DTPickPer2.Value, "d").ToString
            sTypePeriodeEnCoursCompilTemps = "4"
            Date1EnCoursCompilTemps = DTPickPer1.Value
            Date2EnCoursCompilTemps = DTPickPer2.Value
        ElseIf radbtnPer3.Checked = True Then
            sReqPeriode = " etDebut BETWEEN " & FormatDateDBase(DTPickJour.Value, "d") & " AND " & FormatDateDBase(DTPickJour.Value.AddDays(1), "d") & " "
            sTexteReqPeriode = ml_string(578, "Le ") & Format(DTPickJour.Value, "d").ToString
            sTypePeriodeEnCoursCompilTemps = "3"
            Date1EnCoursCompilTemps = DTPickJour.Value
            Date2EnCoursCompilTemps = Nothing

        ElseIf radbtnPer2.Checked = True Then
            sReqPeriode = " etDebut BETWEEN " & FormatDateDBase(DateSem1, "d") & " AND " & FormatDateDBase(DateSem2.AddDays(1), "d") & " "
            sTexteReqPeriode = ml_string(579, "La semaine du ") & Format(DateSem1, "d") & ml_string(580, " au ") & Format(DateSem2, "d")
            sTypePeriodeEnCoursCompilTemps = "2"
            Date1EnCoursCompilTemps = DateSem1
            Date2EnCoursCompilTemps = DateSem2
        End If

        ' Each fragment is passed with a trailing " AND " so it can be joined to further
        ' conditions.
        Frm_Projets.sReqPeriode = sReqPeriode & " AND "
        Frm_Projets.sReqEmpl = sReqEmpl & " AND "
        Frm_Projets.sReqActivite = sReqActivite & " AND "

        ' Mid from position 2 drops the first character, the leading comma of the activity list,
        ' so ", A, B" becomes " A, B".
        Frm_Projets.sTexteReqActivite = ml_string(581, "Activité(s) : ") & Mid(sTexteReqActivite, 2)
        Frm_Projets.sTexteReqEmpl = ml_string(582, "Employé(s) : ") & Mid(sTexteReqEmpl, 2, sTexteReqEmpl.Length - 1)
        Frm_Projets.sTexteReqPeriode = ml_string(583, "Période : ") & sTexteReqPeriode

        ' Rebuilds the compiled grid of Frm_Projets with the new fragments, then its criteria
        ' label, before this form closes.
        Frm_Projets.RefreshIGridCompil(999999, False, False, False, False)
        Frm_Projets.RefreshLblCritAffichage()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each period option enables only its own inputs: the month combo, the week buttons and text,
    ''' the day picker, or the two range pickers. Only the newly checked button acts, since
    ''' unchecking also raises CheckedChanged.
    ''' </summary>
    Private Sub radbtnPer1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPer1.CheckedChanged
        If radbtnPer1.Checked = True Then

            CmbMois.Enabled = True
            btnSemRec.Enabled = False
            btnSemAv.Enabled = False
            txtSem.Enabled = False
            DTPickJour.Enabled = False
            DTPickPer1.Enabled = False
            DTPickPer2.Enabled = False
        End If
    End Sub

    Private Sub radbtnPer2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPer2.CheckedChanged
        If radbtnPer2.Checked = True Then

            CmbMois.Enabled = False
            btnSemRec.Enabled = True
            btnSemAv.Enabled = True
            txtSem.Enabled = True
            DTPickJour.Enabled = False
            DTPickPer1.Enabled = False
            DTPickPer2.Enabled = False
        End If
    End Sub

    Private Sub radbtnPer3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPer3.CheckedChanged
        If radbtnPer3.Checked = True Then

            CmbMois.Enabled = False
            btnSemRec.Enabled = False
            btnSemAv.Enabled = False
            txtSem.Enabled = False
            DTPickJour.Enabled = True
            DTPickPer1.Enabled = False
            DTPickPer2.Enabled = False
        End If
    End Sub

    Private Sub radbtnPer4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPer4.CheckedChanged
        If radbtnPer4.Checked = True Then

            CmbMois.Enabled = False
            btnSemRec.Enabled = False
            btnSemAv.Enabled = False
            txtSem.Enabled = False
            DTPickJour.Enabled = False
            DTPickPer1.Enabled = True
            DTPickPer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs its setup every time the form becomes visible, not only at first load. Field
    ''' definitions, grid contents, activity labels and saved choices are therefore rebuilt on each
    ''' showing, while hiding the form does nothing.
    ''' </summary>
    Private Sub Frm_CompilTemps_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim tmpcontrole As Control
        Dim rw As DataGridViewRow
        If Me.Visible Then
            ' On fixe le nombre (moins 1) de colonnes de la grid
            ReDim sChampsGrid(NB_ChampsGrid - 1)
            ReDim sTitreChampsGrid(NB_ChampsGrid - 1)
            ReDim sChampsTriGrid(NB_ChampsGrid - 1)
            ReDim sTypeChampsGrid(NB_ChampsGrid - 1)
            ReDim LargeurColGrid(NB_ChampsGrid - 1)

            ' On fixe le nombre (moins 1) de propriétés de champs de la fiche (voir constante de nombre de champs colonne en tête de procedure
            ReDim sChampsFeuille(NB_ChampsFeuille - 1)
            ReDim sTitreChampsFeuille(NB_ChampsFeuille - 1)
            ReDim sTypeChampsFeuille(NB_ChampsFeuille - 1)

            ReDim sChampsRecherche(NB_ChampsRecherche - 1)
            ReDim sTitreChampsRecherche(NB_ChampsRecherche - 1)
            ReDim sTypeChampsRecherche(NB_ChampsRecherche - 1)
            ReDim sMemChampsRecherche(NB_ChampsRecherche - 1)
            ReDim sTxt_Rech(NB_ChampsRecherche - 1)

            ' APPEL DES FONCTIONS DE CONSTANTES DE VARIABLES POUR UTILISATION DANS GRID/FICHE DETAIL/ FONCTIONS TRANSACTIONS
            Text = ml_string(584, "Critères de sélection pour affichage des données de projet")


            ' SOUS SYSTEME TMP_DESSTRINGS_PROJETSETACTIVITES
            'FONCTION2.BAS
            'FEUILLE_DETAIL_REFERENTIEL_TMP_DESSTRINGS_PROJETSETACTIVITES
            'Obligation de refaire le 13400000000, + 4 en clé (FR, DE, SP, EN) et NoSeq / Desc ET FONCTION2.BAS
            sChampsGrid(0) = "emNoEmpl" ' Cle - ne pas supprimer, peut-etre cache mais jamais supprime.

            ' || is the standard SQL string concatenation operator, and the alias NomEmpl names
            ' the resulting column.
            sChampsGrid(1) = "(emPrenom || ' ' || emNom) AS NomEmpl"

            sChampsGrid(2) = "poDescription"
            sChampsGrid(3) = "deDescription"
            sChampsGrid(4) = "quNom"

            '------------------FIN GRID ap RECH------------------


            sTitreChampsGrid(0) = ml_string(184, "# Empl.")   'prefixe 190 = titre recherche; 200 = titre grid; 225 = nom de champ feuille
            sTitreChampsGrid(1) = ml_string(185, "Prénom et nom")
            sTitreChampsGrid(2) = ml_string(186, "Poste")
            sTitreChampsGrid(3) = ml_string(187, "Departement")
            sTitreChampsGrid(4) = ml_string(188, "Quart de travail")

            sTypeChampsGrid(0) = "texte"
            sTypeChampsGrid(1) = "texte"
            sTypeChampsGrid(2) = "texte"
            sTypeChampsGrid(3) = "texte"
            sTypeChampsGrid(4) = "texte"

            ' Default widths by type name; the per-column values right after this loop override
            ' them for columns 0 to 4.
            For X = 0 To NB_ChampsGrid - 1
                If sTypeChampsGrid(X) = "texte" Then
                    LargeurColGrid(X) = 100
                End If
                If sTypeChampsGrid(X) = "date" Then
                    LargeurColGrid(X) = 80
                End If
                If sTypeChampsGrid(X) = "heure" Then
                    LargeurColGrid(X) = 45
                End If
                If sTypeChampsGrid(X) = "heure:ss" Then
                    LargeurColGrid(X) = 60
                End If
                If sTypeChampsGrid(X) Like "argent*" Then
                    LargeurColGrid(X) = 80
                End If
                If sTypeChampsGrid(X) Like "nombre*" Then
                    LargeurColGrid(X) = 80
                End If
                If sTypeChampsGrid(X) = "chemin_image" Then
                    LargeurColGrid(X) = 200
                End If
            Next
            '
            ' Verifier si utiliser les 40 pixels pour l'ascenseur du grid !!!....
            LargeurColGrid(0) = 50
            LargeurColGrid(1) = 105
            LargeurColGrid(2) = 75
            LargeurColGrid(3) = 75
            LargeurColGrid(4) = 75

            'Pour utiliser des TRIM dans la comparaison des champs char avec values
            '... en général pour pourvoir tirr "like" sur des champs varchar
            'on doit mettre les champs db ET les values àla récherche dans un upper (): il serait bon d'avoir
            ' les valeurs de la form deja mises en upper apres chaque saisie...
            'fair3 une propriété dans les appels des db sur TEXTE (ou 'Dates' ?) de base : champs avec TRIM etleur appeler systématoquement
            'i.e. les noms de champs db sont TRIMés à partir d'ici, deje sChampsDataBaseXXX ne doivent pas etre avec && au milieu, remplacer aussi les virgules

            sChampsRecherche(0) = "emNoEmpl"
            sChampsRecherche(1) = "emPrenom"
            sChampsRecherche(2) = "emNom"
            sChampsRecherche(3) = "deDescription"
            sChampsRecherche(4) = "poDescription"
            sChampsRecherche(5) = "quNom"

            ' Wraps each search field in UPPER(), so emNom becomes UPPER(emNom) and the database
            ' side of each comparison is in upper case.
            For X = 0 To NB_ChampsRecherche - 1
                sChampsRecherche(X) = "UPPER(" & sChampsRecherche(X) & ")"
            Next

            sTitreChampsRecherche(0) = ml_string(190, "# Empl. :")
            sTitreChampsRecherche(1) = ml_string(189, "Prénom :")
            sTitreChampsRecherche(2) = ml_string(770, "Nom :")
            sTitreChampsRecherche(3) = ml_string(208, "Département :")
            sTitreChampsRecherche(4) = ml_string(210, "Poste :")
            sTitreChampsRecherche(5) = ml_string(209, "Quart de travail :")

            sTypeChampsRecherche(0) = "texte"
            sTypeChampsRecherche(1) = "texte"
            sTypeChampsRecherche(2) = "texte"
            sTypeChampsRecherche(3) = "texte"
            sTypeChampsRecherche(4) = "texte"
            sTypeChampsRecherche(5) = "texte"

            'Appel du traitement de chargement des combos
            FillLabelsFeuille()

            'RAZ +
            RefreshGrid(True, False, False, True)
            ' The grid and box labels load before the saved choices below are applied, because
            ' RefreshGrid replaces every row and reselection must come after it.
            FillChkBoxActivite()
            Dim listcheckBoxes As New List(Of CheckBox)


            ' An empty saved period type gets defaults built from the earliest and latest etDebut
            ' among the current project's time entries. Either bound falls back to Date.Now when
            ' the project has no entries.
            If sTypePeriodeEnCoursCompilTemps = "" Then
                Dim FBReader As OleDbDataReader
                Dim dDatePremierPrevu As Date
                Dim dDateDernierPrevu As Date
                Dim dDateTmp As Date
                Dim nbMois As Integer

                Dim dDatedefault As Date
                FBReader = Nothing
                LectureFBReader(FBReader, "SELECT MIN(etDebut) FROM EnregTemps JOIN Projets ON etNoProjets = pjNoSeq WHERE pjNoSeq = " & gNoSeqEnCours.ToString, Nothing)
                If FBReader.Read() And Not FBReader.GetValue(0) Is System.DBNull.Value Then
                    dDatePremierPrevu = FBReader.GetDateTime(0)
                Else
                    dDatePremierPrevu = Date.Now
                End If
                FBReader.Close()
                LectureFBReader(FBReader, "SELECT MAX(etDebut) FROM EnregTemps JOIN Projets ON etNoProjets = pjNoSeq WHERE pjNoSeq = " & gNoSeqEnCours.ToString, Nothing)
                If FBReader.Read() And Not FBReader.GetValue(0) Is System.DBNull.Value Then
                    dDateDernierPrevu = FBReader.GetDateTime(0)
                Else
                    dDateDernierPrevu = Date.Now
                End If
                FBReader.Close()
                'Search date prevu min in db + max
                ' arrondir la date min au debut du fisrt mois.
                'on lui rajoute des mois jusuq'au mois precedant celui de la date max arrondie +fin de mois?
                DTPickJour.Value = Format(Date.Now, "d")
                CmbMois.Items.Clear()
                dDatedefault = Date.Now
                ' DateDiff counts the month boundaries crossed, and adding 1 includes both the
                ' earliest and the current month. Zero is raised to 1 so the combo gets at least one item.
                nbMois = CInt(DateDiff(DateInterval.Month, dDatePremierPrevu, dDatedefault)) + 1
                If nbMois = 0 Then nbMois = 1
                ' Items go newest first. Example: earliest entry in March and now May of the same
                ' year, so DateDiff gives 2 and nbMois is 3. For x = 0, 1, 2 the loop adds 2, 1
                ' and 0 months to the earliest date, and subtracting Day - 1 days moves each to
                ' the first of its month: May 1, April 1, March 1. Index 0, the current month, is
                ' then selected.
                For x As Integer = 0 To nbMois - 1
                    dDateTmp = dDatePremierPrevu.AddMonths(nbMois - 1 - x)
                    dDateTmp = dDateTmp.Subtract(System.TimeSpan.FromDays(CInt(dDateTmp.Day) - 1))
                    CmbMois.Items.Add(Format(dDateTmp, "d"))
                Next
                CmbMois.SelectedIndex = 0
                'RAZ +
                UpdSemEnCours()
                ' UpdSemEnCours fills the week fields and pickers. The range pickers are then
                ' overwritten with the first and last entry dates, so the default range option
                ' covers the whole project.
                DTPickPer1.Value = dDatePremierPrevu
                DTPickPer2.Value = dDateDernierPrevu
                'RAZ +
                radbtnPer4.Checked = True
            ElseIf sTypePeriodeEnCoursCompilTemps = "1" Then
                ' Checking the option also raises its CheckedChanged handler, which decides which
                ' period inputs are enabled.
                radbtnPer1.Checked = True
                CmbMois.Text = CStr(Date1EnCoursCompilTemps)
            ElseIf sTypePeriodeEnCoursCompilTemps = "2" Then
                radbtnPer2.Checked = True
                ' The saved week goes back into DateSem1 and DateSem2 first, so
                ' UpdSemEnCours(True) only displays it instead of recomputing the current week.
                DateSem1 = Date1EnCoursCompilTemps
                DateSem2 = Date2EnCoursCompilTemps

                UpdSemEnCours(True)
                'RAZ +  
            ElseIf sTypePeriodeEnCoursCompilTemps = "3" Then
                radbtnPer3.Checked = True
                DTPickJour.Value = Date1EnCoursCompilTemps
            ElseIf sTypePeriodeEnCoursCompilTemps = "4" Then
                radbtnPer4.Checked = True
                DTPickPer1.Value = Date1EnCoursCompilTemps
                DTPickPer2.Value = Date2EnCoursCompilTemps
            End If

            For Each tmpcontrole In GroupBoxActivite.Controls

                If TypeOf tmpcontrole Is CheckBox And tmpcontrole.Name Like "ChkBoxActivite*" Then
                    listcheckBoxes.Add(DirectCast(tmpcontrole, CheckBox))
                End If
            Next

            ' Flags are matched by the digits in each box name, as in btnOK_Click, so the saved
            ' state does not depend on control order.
            For Each chkbox As CheckBox In listcheckBoxes
                chkbox.Checked = bTablNoCodeActiviteEnCoursCompilTemps(CInt(Val(Mid(chkbox.Name, 15, 2)) - 1))
            Next
            ' All rows are deselected first. Each saved employee number then reselects the first
            ' row whose column 5 equals it, and numbers no longer in the grid are skipped.
            For Each rw In DataGridView1.Rows
                rw.Selected = False
            Next
            For iEmpl As Integer = 0 To iTablNoEmplEnCoursCompilTemps.Length - 1
                For Each rw In DataGridView1.Rows
                    If rw.Cells(5).Value = iTablNoEmplEnCoursCompilTemps(iEmpl) Then
                        rw.Selected = True
                        Exit For
                    End If
                Next
            Next

        End If
    End Sub

    Private Sub CmbMois_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMois.SelectedIndexChanged

    End Sub
End Class
