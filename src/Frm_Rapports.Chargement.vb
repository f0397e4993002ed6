' Loads the report form's employee and client pick lists and sets up its report options. When the
' form becomes visible, the handler rebuilds the shared field arrays for the quarter, employee and
' client grids. These arrays hold the SQL column expressions, titles, value types, widths and
' search columns. The handler then reads the company name and the date span of recorded time,
' fills the grids, and sets the period and option controls from stored user settings. The refresh
' methods bind a fresh DataTable and format it from those arrays, so the arrays must be filled
' before any refresh runs. The selection methods copy the selected rows' grid indexes and hidden
' keys into two-row arrays.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports System.Drawing.Imaging
Imports TenTec.Windows.iGridLib
Imports System.Data.Common
Imports DevExpress.XtraEditors


Partial Public Class Frm_Rapports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebinds the employee grid to a new DataTable and, when needed, styles columns 0 to 4 from
    ''' the sTitre, sType and Largeur employee arrays. Column 5 is the hidden sequence key that
    ''' RemplirTabl_sTablSelectedRowsEmpl reads, so the bound query must yield at least six columns
    ''' with the key at index 5.
    ''' </summary>
    Public Sub RefreshGridEmpl(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)

        Dim iCpt As Integer
        Dim NoSeqSel As Long = NoSeqEnCoursEmpl

        Dim DataTablEmpl As New DataTable()

        ' The table receives the rows of the query built for this grid. The binding on the next
        ' lines replaces whatever the grid showed before.
        FillDataGrid(DataTablEmpl, RetQueryGridEmpl())

        Dim datagridEmpl As DataGridView = DataGridViewEmpl
        datagridEmpl.DataSource = DataTablEmpl

        ' Mono makes new columns at each new DataSource (the hidden key column shows again).
        If bMiseEnFormeVisuelle Or datagridEmpl.Columns(5).Visible Then

            For iCpt = 0 To 4
                datagridEmpl.Columns(iCpt).HeaderText = sTitreChampsGridEmpl(iCpt)

                ' Value types carry their decimal count as a seventh character. For example,
                ' "argent2" gives Mid(...,7,1) = "2" and the format "c2" (currency, two decimals),
                ' while "nombre0" gives "n0". A bare "argent" gives "c", which uses the culture's
                ' default decimals.
                If sTypeChampsGridEmpl(iCpt) Like "argent*" Or sTypeChampsGridEmpl(iCpt) Like "nombre*" Then
                    If sTypeChampsGridEmpl(iCpt) Like "argent*" Then
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGridEmpl(iCpt), 7, 1)
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    If sTypeChampsGridEmpl(iCpt) Like "nombre*" Then
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGridEmpl(iCpt), 7, 1)
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                End If

                ' Date and time types map to the short date ("d"), short time ("t") and long time
                ' ("T") patterns. Any other type, such as "texte", keeps the default format and
                ' left alignment.
                Select Case sTypeChampsGridEmpl(iCpt)
                    Case "date"
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Format = "d"
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure"
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Format = "t"
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure:ss"
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Format = "T"
                        datagridEmpl.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select

                ' Widths come from the Largeur array filled in the visible-changed handler, where
                ' the fixed values set after each loop are the ones that apply.
                datagridEmpl.Columns(iCpt).Width = CInt(LargeurColGridEmpl(iCpt))

            Next iCpt

            datagridEmpl.Columns(5).Visible = False

        End If

        ' Ends any pending cell edit so the grid shows the freshly bound values.
        datagridEmpl.RefreshEdit()
        datagridEmpl = Nothing

    End Sub

    ''' <summary>
    ''' Same rebinding and styling as the employee grid, but with three visible columns (0 to 2) and
    ''' the hidden sequence key at index 3, the column RemplirTabl_sTablSelectedRowsClient reads.
    ''' </summary>
    Public Sub RefreshGridClient(Optional ByVal bMiseEnFormeVisuelle As Boolean = False, Optional ByVal bPointeSurEnregModifie As Boolean = False, Optional ByVal bPointeSurDernierEnreg As Boolean = False, Optional ByVal bPointeSurPremierEnreg As Boolean = False, Optional ByVal NoRowAPointer As Integer = 0, Optional ByVal NoSeqAPointer As Integer = 0)

        Dim iCpt As Integer
        Dim NoSeqSel As Long = NoSeqEnCoursClient

        Dim DataTablClient As New DataTable()
        FillDataGrid(DataTablClient, RetQueryGridClient())

        Dim datagridClient As DataGridView = DataGridViewClient
        datagridClient.DataSource = DataTablClient

        ' Mono makes new columns at each new DataSource (the hidden key column shows again).
        If bMiseEnFormeVisuelle Or datagridClient.Columns(3).Visible Then

            For iCpt = 0 To 2
                datagridClient.Columns(iCpt).HeaderText = sTitreChampsGridClient(iCpt)

                If sTypeChampsGridClient(iCpt) Like "argent*" Or sTypeChampsGridClient(iCpt) Like "nombre*" Then
                    If sTypeChampsGridClient(iCpt) Like "argent*" Then
                        datagridClient.Columns(iCpt).DefaultCellStyle.Format = "c" & Mid(sTypeChampsGridClient(iCpt), 7, 1)
                        datagridClient.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    If sTypeChampsGridClient(iCpt) Like "nombre*" Then
                        datagridClient.Columns(iCpt).DefaultCellStyle.Format = "n" & Mid(sTypeChampsGridClient(iCpt), 7, 1)
                        datagridClient.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                End If

                Select Case sTypeChampsGridClient(iCpt)
                    Case "date"
                        datagridClient.Columns(iCpt).DefaultCellStyle.Format = "d"
                        datagridClient.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure"
                        datagridClient.Columns(iCpt).DefaultCellStyle.Format = "t"
                        datagridClient.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "heure:ss"
                        datagridClient.Columns(iCpt).DefaultCellStyle.Format = "T"
                        datagridClient.Columns(iCpt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select

                datagridClient.Columns(iCpt).Width = CInt(LargeurColGridClient(iCpt))

            Next iCpt

            ' Hiding the key column also marks the grid as styled for the test above.
            datagridClient.Columns(3).Visible = False

        End If

        datagridClient.RefreshEdit()
        datagridClient = Nothing

    End Sub

    ''' <summary>
    ''' Two passes over the rows: the first counts the selected rows so the array is sized exactly,
    ''' and the second fills it. Row 0 of the array holds the grid row index and row 1 the key from
    ''' column 5. For example, with rows 2 and 7 selected the count is 2, giving (0,0)=2, (0,1)=7,
    ''' and their keys in (1,0) and (1,1).
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsEmpl()

        Dim iCpt, iCpt2 As Integer

        NB_SelectedRowsEnCoursEmpl = 0
        For iCpt = 0 To DataGridViewEmpl.RowCount - 1
            If DataGridViewEmpl.Rows(iCpt).Selected Then
                NB_SelectedRowsEnCoursEmpl += 1
            End If
        Next iCpt

        ' With no row selected the count is 0, and ReDim (1, -1) leaves an array with no columns
        ' rather than failing.
        ReDim sTablSelectedRowsEmpl(1, NB_SelectedRowsEnCoursEmpl - 1)

        iCpt2 = 0
        For iCpt = 0 To DataGridViewEmpl.RowCount - 1
            If DataGridViewEmpl.Rows(iCpt).Selected Then
                sTablSelectedRowsEmpl(0, iCpt2) = iCpt
                sTablSelectedRowsEmpl(1, iCpt2) = CInt(DataGridViewEmpl.Rows(iCpt).Cells(5).Value) 'DataGridViewCol_EmplNoSeq
                iCpt2 += 1
            End If
        Next iCpt

    End Sub

    ''' <summary>
    ''' Client counterpart of the employee selection copy, reading the key from column 3. The row
    ''' order, the two-row layout and the empty-selection behaviour are the same.
    ''' </summary>
    Public Sub RemplirTabl_sTablSelectedRowsClient()

        Dim iCpt, iCpt2 As Integer

        NB_SelectedRowsEnCoursClient = 0
        For iCpt = 0 To DataGridViewClient.RowCount - 1
            If DataGridViewClient.Rows(iCpt).Selected Then
                NB_SelectedRowsEnCoursClient += 1
            End If
        Next iCpt

        ReDim sTablSelectedRowsClient(1, NB_SelectedRowsEnCoursClient - 1)

        iCpt2 = 0
        For iCpt = 0 To DataGridViewClient.RowCount - 1
            If DataGridViewClient.Rows(iCpt).Selected Then
                sTablSelectedRowsClient(0, iCpt2) = iCpt
                sTablSelectedRowsClient(1, iCpt2) = CInt(DataGridViewClient.Rows(iCpt).Cells(3).Value) 'DataGridViewCol_ClNoSeq
                iCpt2 += 1
            End If
        Next iCpt

    End Sub

    Private Sub Frm_Rapports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' All setup runs here rather than in Load, so it repeats every time the form is shown and each
    ''' run rebuilds the arrays from scratch. The whole body is skipped when the form is being
    ''' hidden.
    ''' </summary>
    Private Sub Frm_Rapports_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then

            '*****************************  Fenetre IQuartier ****************************
            ReDim sChampsGridQuart(2)
            ReDim sTitreChampsGridQuart(2)
            ReDim sChampsTriGridQuart(2)
            ReDim sTypeChampsGridQuart(2)
            ReDim LargeurColGridQuart(2)

            ' ReDim to -1 leaves zero-length arrays, so the quarter grid has no sheet or search
            ' fields.
            ReDim sChampsFeuilleQuart(-1)
            ReDim sTitreChampsFeuilleQuart(-1)
            ReDim sTypeChampsFeuilleQuart(-1)

            ReDim sChampsRechercheQuart(-1)
            ReDim sTitreChampsRechercheQuart(-1)
            ReDim sTypeChampsRechercheQuart(-1)

            ReDim sMemChampsRechercheQuart(-1)

            ReDim sTxt_RechQuart(-1)

            Dim iCpt As Integer

            Dim MonFBReader As OleDbDataReader = Nothing
            Dim MonFBconnect As New OleDbConnection

            ' Only the first row is read. A NULL name leaves sCompanyName as it was.
            LectureFBReader(MonFBReader, "SELECT rcCIEName FROM ReglesCompil", MonFBconnect)

            If MonFBReader.Read AndAlso Not MonFBReader.IsDBNull(0) Then
                sCompanyName = MonFBReader.GetString(0)
            End If
            MonFBReader.Close()
            MonFBconnect.Close()


            '################# CHAMPS ROWS-EACH NO QUART #######################


            sChampsGridQuart(0) = "quNom"
            ' The two ml_string pieces join into a single CASE expression that turns the stored
            ' day number into a day name (1 is Sunday, 2 Monday, up to 7 Saturday). It is aliased
            ' back to quJrCoupure so the column keeps its name. Both pieces must stay valid SQL
            ' when concatenated.
            sChampsGridQuart(1) = ml_string(729, "(CASE quJrCoupure WHEN 2 THEN 'Lundi' WHEN 3 THEN 'Mardi' WHEN 4 THEN 'Mercredi' WHEN 5 THEN 'Jeudi' WHEN 6 THEN ") &
            ml_string(755, "'Vendredi' WHEN 7 THEN 'Samedi' WHEN 1 THEN 'Dimanche' end) AS quJrCoupure")

            sChampsGridQuart(2) = "quHreCoupure"

            sTitreChampsGridQuart(0) = ml_string(734, "Quart")
            sTitreChampsGridQuart(1) = ml_string(731, "Jour début")
            sTitreChampsGridQuart(2) = ml_string(732, "Heure début")

            sTypeChampsGridQuart(0) = "texte"
            sTypeChampsGridQuart(1) = "texte"
            sTypeChampsGridQuart(2) = "heure"

            ' Gives each column a default width by value type. The fixed widths assigned after the
            ' loop override all three values.
            For iCpt = 0 To 2

                If sTypeChampsGridQuart(iCpt) = "texte" Then
                    LargeurColGridQuart(iCpt) = 100
                End If

                If sTypeChampsGridQuart(iCpt) = "date" Then
                    LargeurColGridQuart(iCpt) = 80
                End If

                If sTypeChampsGridQuart(iCpt) = "heure" Then
                    LargeurColGridQuart(iCpt) = 45
                End If

                If sTypeChampsGridQuart(iCpt) = "heure:ss" Then
                    LargeurColGridQuart(iCpt) = 60
                End If

                If sTypeChampsGridQuart(iCpt) Like "argent*" Then
                    LargeurColGridQuart(iCpt) = 80
                End If

                If sTypeChampsGridQuart(iCpt) Like "nombre*" Then
                    LargeurColGridQuart(iCpt) = 80
                End If

                If sTypeChampsGridQuart(iCpt) = "chemin_image" Then
                    LargeurColGridQuart(iCpt) = 200
                End If

            Next iCpt

            LargeurColGridQuart(0) = 412
            LargeurColGridQuart(1) = 80
            LargeurColGridQuart(2) = 80

            '*****************************  Fenetre IEmploye *****************************
            ReDim sChampsGridEmpl(4)
            ReDim sTitreChampsGridEmpl(4)
            ReDim sChampsTriGridEmpl(4)
            ReDim sTypeChampsGridEmpl(4)
            ReDim LargeurColGridEmpl(4)

            ' The sheet arrays are sized from NB_ChampsFeuilleEmpl, so a count of 0 gives empty
            ' arrays.
            ReDim sChampsFeuilleEmpl(NB_ChampsFeuilleEmpl - 1)
            ReDim sTitreChampsFeuilleEmpl(NB_ChampsFeuilleEmpl - 1)
            ReDim sTypeChampsFeuilleEmpl(NB_ChampsFeuilleEmpl - 1)

            ReDim sChampsRechercheEmpl(5)
            ReDim sTitreChampsRechercheEmpl(5)
            ReDim sTypeChampsRechercheEmpl(5)

            ReDim sMemChampsRechercheEmpl(5)

            ReDim sTxt_RechEmpl(5)

            '################# CHAMPS ROWS-EACH NO EMPL #######################

            sChampsGridEmpl(0) = "emNoEmpl"
            ' Joins first and last name with a space using the SQL || operator, returned under the
            ' alias NomEmpl.
            sChampsGridEmpl(1) = "(emPrenom || ' ' || emNom) AS NomEmpl"
            sChampsGridEmpl(2) = "poDescription"
            sChampsGridEmpl(3) = "deDescription"
            sChampsGridEmpl(4) = "quNom"

            sTitreChampsGridEmpl(0) = ml_string(184, "# Empl.")
            sTitreChampsGridEmpl(1) = ml_string(185, "Prénom et nom")
            sTitreChampsGridEmpl(2) = ml_string(186, "Poste")
            sTitreChampsGridEmpl(3) = ml_string(187, "Departement")
            sTitreChampsGridEmpl(4) = ml_string(188, "Quart de travail")

            sTypeChampsGridEmpl(0) = "texte"
            sTypeChampsGridEmpl(1) = "texte"
            sTypeChampsGridEmpl(2) = "texte"
            sTypeChampsGridEmpl(3) = "texte"
            sTypeChampsGridEmpl(4) = "texte"

            For iCpt = 0 To 4

                If sTypeChampsGridEmpl(iCpt) = "texte" Then
                    LargeurColGridEmpl(iCpt) = 100
                End If

                If sTypeChampsGridEmpl(iCpt) = "date" Then
                    LargeurColGridEmpl(iCpt) = 80
                End If

                If sTypeChampsGridEmpl(iCpt) = "heure" Then
                    LargeurColGridEmpl(iCpt) = 45
                End If

                If sTypeChampsGridEmpl(iCpt) = "heure:ss" Then
                    LargeurColGridEmpl(iCpt) = 60
                End If

                If sTypeChampsGridEmpl(iCpt) Like "argent*" Then
                    LargeurColGridEmpl(iCpt) = 80
                End If

                If sTypeChampsGridEmpl(iCpt) Like "nombre*" Then
                    LargeurColGridEmpl(iCpt) = 80
                End If

                If sTypeChampsGridEmpl(iCpt) = "chemin_image" Then
                    LargeurColGridEmpl(iCpt) = 200
                End If

            Next iCpt

            ' These widths are the ones RefreshGridEmpl applies to columns 0 to 4.
            LargeurColGridEmpl(0) = 50
            LargeurColGridEmpl(1) = 162
            LargeurColGridEmpl(2) = 130
            LargeurColGridEmpl(3) = 130
            LargeurColGridEmpl(4) = 100


            '################ CHAMPS PANEL RECHERCHE EMPLOYE #############################
            sChampsRechercheEmpl(0) = "emNoEmpl"
            sChampsRechercheEmpl(1) = "emPrenom"
            sChampsRechercheEmpl(2) = "emNom"
            sChampsRechercheEmpl(3) = "deDescription"
            sChampsRechercheEmpl(4) = "poDescription"
            sChampsRechercheEmpl(5) = "quNom"

            ' Each search entry becomes an expression, for example "emNom" becomes "UPPER(emNom)".
            ' Code that uses these entries receives the wrapped form, not a bare column name.
            For iCpt = 0 To 5
                sChampsRechercheEmpl(iCpt) = "UPPER(" & sChampsRechercheEmpl(iCpt) & ")"
            Next iCpt

            sTitreChampsRechercheEmpl(0) = ml_string(190, "# Empl. :")
            sTitreChampsRechercheEmpl(1) = ml_string(189, "Prénom :")
            sTitreChampsRechercheEmpl(2) = ml_string(770, "Nom :")
            sTitreChampsRechercheEmpl(3) = ml_string(208, "Département :")
            sTitreChampsRechercheEmpl(4) = ml_string(210, "Poste :")
            sTitreChampsRechercheEmpl(5) = ml_string(209, "Quart de travail :")

            sTypeChampsRechercheEmpl(0) = "texte"
            sTypeChampsRechercheEmpl(1) = "texte"
            sTypeChampsRechercheEmpl(2) = "texte"
            sTypeChampsRechercheEmpl(3) = "texte"
            sTypeChampsRechercheEmpl(4) = "texte"
            sTypeChampsRechercheEmpl(5) = "texte"

            '*****************************  Fenetre IClient *****************************
            ReDim sChampsGridClient(2)
            ReDim sTitreChampsGridClient(2)
            ReDim sChampsTriGridClient(2)
            ReDim sTypeChampsGridClient(2)
            ReDim LargeurColGridClient(2)

            ' Four sheet slots are reserved for the client. They are not filled in this handler.
            ReDim sChampsFeuilleClient(3)
            ReDim sTitreChampsFeuilleClient(3)
            ReDim sTypeChampsFeuilleClient(3)

            ReDim sChampsRechercheClient(2)
            ReDim sTitreChampsRechercheClient(2)
            ReDim sTypeChampsRechercheClient(2)

            ReDim sMemChampsRechercheClient(2)

            ReDim sTxt_RechClient(2)

            '################# CHAMPS ROWS-EACH NO Client #######################

            sChampsGridClient(0) = "clNom"
            sChampsGridClient(1) = "clTel1"
            sChampsGridClient(2) = "clVille"

            sTitreChampsGridClient(0) = ml_string(497, "Client")
            sTitreChampsGridClient(1) = ml_string(735, "Téléphone")
            sTitreChampsGridClient(2) = ml_string(109, "Ville")

            sTypeChampsGridClient(0) = "texte"
            sTypeChampsGridClient(1) = "texte"
            sTypeChampsGridClient(2) = "texte"

            For iCpt = 0 To 2

                If sTypeChampsGridClient(iCpt) = "texte" Then
                    LargeurColGridClient(iCpt) = 100
                End If

                If sTypeChampsGridClient(iCpt) = "texte" Then
                    LargeurColGridClient(iCpt) = 80
                End If

                If sTypeChampsGridClient(iCpt) = "texte" Then
                    LargeurColGridClient(iCpt) = 45
                End If

            Next iCpt

            ' These fixed widths replace whatever the loop above left and are the ones
            ' RefreshGridClient applies.
            LargeurColGridClient(0) = 352
            LargeurColGridClient(1) = 100
            LargeurColGridClient(2) = 120

            '################ CHAMPS PANEL RECHERCHE CLIENT #############################
            sChampsRechercheClient(0) = "clNom"
            sChampsRechercheClient(1) = "clTel1"
            sChampsRechercheClient(2) = "clVille"

            For iCpt = 0 To 2
                sChampsRechercheClient(iCpt) = "UPPER(" & sChampsRechercheClient(iCpt) & ")"
            Next iCpt

            sTitreChampsRechercheClient(0) = ml_string(524, "Client :")
            sTitreChampsRechercheClient(1) = ml_string(736, "Téléphone :")
            sTitreChampsRechercheClient(2) = ml_string(146, "Ville :")

            sTypeChampsRechercheClient(0) = "texte"
            sTypeChampsRechercheClient(1) = "texte"
            sTypeChampsRechercheClient(2) = "texte"

            FillLabelsFeuilleQuart()
            ' Each FillLabels call runs before its refresh. Passing True forces the titles,
            ' formats, widths and hidden key to be applied on this first bind.
            RefreshGridQuart(True, False, False, True, 0, 0)

            FillLabelsFeuilleEmpl()
            RefreshGridEmpl(True, False, False, True, 0, 0)

            ' The client grid sits on the tab not shown yet: its window is made now, or it binds again
            ' when that tab is first shown and loses the titles, widths and hidden key column set here.
            Dim hGrilleClient As IntPtr = DataGridViewClient.Handle
            FillLabelsFeuilleClient()
            RefreshGridClient(True, False, False, True, 0, 0)

            '############################################# PARAMETRES GENERAL DE REGLES USAGERS ################################################

            If gs9RappTempsEmplTypeRapport = "detail" Then
                ' Each stored setting checks the matching radio button. A value other than the two
                ' expected ones leaves the buttons as they were.
                radbtnTempsDetailEmpl.Checked = True
            ElseIf gs9RappTempsEmplTypeRapport = "sommaire" Then
                radbtnTempsSommaireEmpl.Checked = True
            End If

            If gs12RappTempsClientTypeRapport = "detail" Then
                radbtnTempsDetailClient.Checked = True
            ElseIf gs12RappTempsClientTypeRapport = "sommaire" Then
                radbtnTempsSommaireClient.Checked = True
            End If

            If gs10RappTempsEmplTypeSel = "sel" Then
                radbtnPrintEmplSel.Checked = True
            ElseIf gs10RappTempsEmplTypeSel = "tous" Then
                radbtnPrintTousEmpl.Checked = True
            End If

            If gs13RappTempsClientTypeSel = "sel" Then
                radbtnPrintClientSel.Checked = True
            ElseIf gs13RappTempsClientTypeSel = "tous" Then
                radbtnPrintTousClient.Checked = True
            End If


            'Garder la date minimum et maximum de la table Enreg temps dans le temps pour initiliser les controles de séléction de date
            Dim DateTempsEmplJourMin, DateTempsEmplJourMax As Date

            ' MIN and MAX over EnregTemps return one row holding NULL when the table is empty.
            ' That case falls back to the current date and time.
            LectureFBReader(MonFBReader, "SELECT MIN(etDebut) FROM EnregTemps", Nothing)
            If MonFBReader.Read And Not MonFBReader(0) Is DBNull.Value Then
                DateTempsEmplJourMin = MonFBReader.GetDateTime(0)
            Else
                DateTempsEmplJourMin = Date.Now
            End If
            MonFBReader.Close()

            LectureFBReader(MonFBReader, "SELECT MAX(etDebut) FROM EnregTemps", Nothing)
            If MonFBReader.Read And Not MonFBReader(0) Is DBNull.Value Then
                DateTempsEmplJourMax = MonFBReader.GetDateTime(0)
            Else
                DateTempsEmplJourMax = Date.Now
            End If
            MonFBReader.Close()

            Try
                ' Format "d" followed by CDate drops the time, so the bounds fall at midnight. If
                ' either assignment throws, the picker falls back to the last 365 days ending
                ' today.
                DTPickJourEmpl.MinDate = CDate(Format(DateTempsEmplJourMin, "d"))
                DTPickJourEmpl.MaxDate = CDate(Format(DateTempsEmplJourMax, "d"))
            Catch ex As Exception
                DTPickJourEmpl.MinDate = CDate(Format(Date.Today.AddDays(-365), "d"))
                DTPickJourEmpl.MaxDate = CDate(Format(Date.Today, "d"))
            End Try

            Try
                ' Today can lie past MaxDate when the last recorded entry is older. Setting Value
                ' then throws, and the picker shows that last entry's date instead. For example,
                ' with the last entry on the 10th and today the 15th, the picker shows the 10th.
                DTPickJourEmpl.Value = CDate(Format(Date.Now, "d"))
            Catch ex As Exception
                DTPickJourEmpl.Value = CDate(Format(DateTempsEmplJourMax, "d"))
            End Try

            CmbMoisEmpl.Items.Clear()
            CmbAnneeEmpl.Items.Clear()
            Dim iCpt2 As Integer
            For iCpt2 = 1 To 12
                CmbMoisEmpl.Items.Add(Format(iCpt2, "00"))
            Next
            ' Items are "01" to "12" at indexes 0 to 11, so the index is the month minus one. For
            ' example, March selects index 2, which is "03".
            CmbMoisEmpl.SelectedIndex = CDate(Date.Now).Month - 1 'On choisi le mois en cours dans la liste combobox des mois

            ' The year list starts with next year, followed by the current year back through 15
            ' earlier years (17 items). Index 1 is therefore the current year: for a current year
            ' Y, the items are Y+1, Y, Y-1 … Y-15.
            CmbAnneeEmpl.Items.Add(Date.Now.AddYears(+1).Year.ToString)
            For iCpt2 = 0 To 15
                CmbAnneeEmpl.Items.Add(Date.Now.AddYears(iCpt2 * -1).Year.ToString)
            Next
            CmbAnneeEmpl.SelectedIndex = 1

            UpdSemEnCoursEmpl(False) 'Choix de la semaine
            ' The free-period pickers span the full recorded range, with the time of day kept.
            DTPickPer1Empl.Value = DateTempsEmplJourMin
            DTPickPer2Empl.Value = DateTempsEmplJourMax

            ' Checks the radio button for the stored period (month, week, day or free period). Any
            ' other value leaves all four unchecked by this code.
            If gs8RappTempsEmplPeriode = "mois" Then
                radbtnPer1Empl.Checked = True
            ElseIf gs8RappTempsEmplPeriode = "semaine" Then
                radbtnPer2Empl.Checked = True
            ElseIf gs8RappTempsEmplPeriode = "jour" Then
                radbtnPer3Empl.Checked = True
            ElseIf gs8RappTempsEmplPeriode = "periode" Then
                radbtnPer4Empl.Checked = True
            End If


            '#### Partie Client ######

            Try
                ' The client pickers reuse the employee date bounds computed from EnregTemps
                ' above, with the same fallbacks.
                DTPickJourClient.MinDate = CDate(Format(DateTempsEmplJourMin, "d"))
                DTPickJourClient.MaxDate = CDate(Format(DateTempsEmplJourMax, "d"))
            Catch ex As Exception
                DTPickJourClient.MinDate = CDate(Format(Date.Today.AddDays(-365), "d"))
                DTPickJourClient.MaxDate = CDate(Format(Date.Today, "d"))
            End Try

            Try
                DTPickJourClient.Value = CDate(Format(Date.Now, "d"))
            Catch ex As Exception
                DTPickJourClient.Value = CDate(Format(DateTempsEmplJourMax, "d"))
            End Try

            CmbMoisClient.Items.Clear()
            CmbAnneeClient.Items.Clear()
            iCpt2 = 0
            For iCpt2 = 1 To 12
                CmbMoisClient.Items.Add(Format(iCpt2, "00"))
            Next
            CmbMoisClient.SelectedIndex = CDate(Date.Now).Month - 1 'On choisi le mois en cours dans la liste combobox des mois

            ' Same year list as the employee side: next year first, then the current year at index
            ' 1 and 15 earlier years.
            CmbAnneeClient.Items.Add(Date.Now.AddYears(+1).Year.ToString)
            For iCpt2 = 0 To 15
                CmbAnneeClient.Items.Add(Date.Now.AddYears(iCpt2 * -1).Year.ToString)
            Next
            CmbAnneeClient.SelectedIndex = 1

            UpdSemEnCoursClient(False) 'Choix de la semaine
            DTPickPer1Client.Value = DateTempsEmplJourMin
            DTPickPer2Client.Value = DateTempsEmplJourMax

            ' Stored client period mapped to its radio button the same way as the employee period.
            If gs11RappTempsClientPeriode = "mois" Then
                radbtnPer1Client.Checked = True
            ElseIf gs11RappTempsClientPeriode = "semaine" Then
                radbtnPer2Client.Checked = True
            ElseIf gs11RappTempsClientPeriode = "jour" Then
                radbtnPer3Client.Checked = True
            ElseIf gs11RappTempsClientPeriode = "periode" Then
                radbtnPer4Client.Checked = True
            End If

        End If

    End Sub

End Class
