''' <summary>
''' Holds application-wide state shared by every form: flags set by one form and read by another,
''' dialog results, tax settings, and three selection contexts (employee numbers, period type, date
''' range) for time compilation, employee reports and client reports. It also offers two helpers
''' that join the values of checked or selected grid rows into a comma-prefixed list. A third
''' routine rebuilds the CodeActivite table from the per-code columns of TypeProjets. Because all
''' members are module-level, a value set anywhere stays visible everywhere until it is overwritten,
''' so callers must set the context before opening the form or report that reads it.
''' </summary>
Module ModuleTSM
    ''' <summary>
    ''' This is the only flag here that starts True; the bProvFrm_ flags below all start False and
    ''' keep whatever value a form last set.
    ''' </summary>
    Public bPremierOuverture As Boolean = True

#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_EmployesAjoutModif As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide
#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_ProjetsAjoutModif As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide
#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_Projets As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide
#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_SelProjets As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide
#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_FeuilleTemps As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide
#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_Avertissements As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide
#Disable Warning BC42321 ' Initialisation de champ non valide
    Public bProvFrm_Messagerie As Boolean = False
#Enable Warning BC42321 ' Initialisation de champ non valide

    ''' <summary>
    ''' In a VB.NET declaration list the trailing type covers every name, so all three are String;
    ''' the same holds for the paired Double and Date fields below.
    ''' </summary>
    Public gDialogResult, gDialogResult1, gDialogResult2 As String

    Public gFAModeCalculTaxeEnCours As Integer
    Public gFATaxe1EnCours, gFATaxe2EnCours As Double

    Public gModeInsertionTemps, gVersionExploreStudio As Integer

    ''' <summary>
    ''' This array, and the matching arrays for the employee and client reports, stays Nothing until
    ''' a caller assigns it, so readers must set the whole group (numbers, period type, both dates)
    ''' first.
    ''' </summary>
    Public iTablNoEmplEnCoursCompilTemps() As Integer
    Public sTypePeriodeEnCoursCompilTemps As String
    Public Date1EnCoursCompilTemps, Date2EnCoursCompilTemps As Date

    Public iTablNoEmplEnCoursRapportEmpl() As Integer
    Public sTypePeriodeEnCoursRapportEmpl As String
    Public Date1EnCoursRapportEmpl, Date2EnCoursRapportEmpl As Date

    Public iTablNoEmplEnCoursRapportClient() As Integer
    Public sTypePeriodeEnCoursRapportClient As String
    Public Date1EnCoursRapportClient, Date2EnCoursRapportClient As Date

    Public ResW, ResH As String

    Public gbAnnulationModif As Boolean


    ''' <summary>
    ''' Builds the list from rows whose check column (column 0 by default) holds 1; a DBNull check
    ''' cell is skipped rather than compared.
    ''' </summary>
    Public Function RetReqListeValIGrid(ByVal Grid As TenTec.Windows.iGridLib.iGrid, ByVal ColARetourner As Integer, Optional ByVal NoColCaseACocher As Integer = 0) As String
        Dim RetCh As String = "", Zv_Rows As Integer
        Dim ListeGridCopie As New List(Of TenTec.Windows.iGridLib.iGrid)

        ListeGridCopie.Clear()
        ListeGridCopie.Add(Grid)

        ' The grid is reached through a one-item list, so Item(0) is always the grid that was
        ' passed in.
        For Zv_Rows = 0 To ListeGridCopie.Item(0).Rows.Count - 1
            If ListeGridCopie.Item(0).Rows(Zv_Rows).Cells(NoColCaseACocher).Value IsNot DBNull.Value Then
                If ListeGridCopie.Item(0).Rows(Zv_Rows).Cells(NoColCaseACocher).Value = 1 Then
                    ' Each match is prefixed with ", ", so the result starts with a separator:
                    ' checked values 5 and 8 give ", 5, 8", and no match gives an empty string.
                    RetCh &= ", " & ListeGridCopie.Item(0).Rows(Zv_Rows).Cells(ColARetourner).Value.ToString
                End If
            End If
        Next

        RetReqListeValIGrid = RetCh
    End Function

    ''' <summary>
    ''' Same output format as RetReqListeValIGrid, but rows are chosen by the DataGridView row
    ''' Selected state instead of a check column.
    ''' </summary>
    Public Function RetReqListeValGrid(ByVal Grid As DataGridView, ByVal ColARetourner As Integer) As String
        Dim RetCh As String = "", Zv_Rows As Integer
        Dim ListeGridCopie As New List(Of DataGridView)

        ListeGridCopie.Clear()
        ListeGridCopie.Add(Grid)

        For Zv_Rows = 0 To ListeGridCopie.Item(0).Rows.Count - 1
            If ListeGridCopie.Item(0).Rows(Zv_Rows).Selected Then
                RetCh &= ", " & ListeGridCopie.Item(0).Rows(Zv_Rows).Cells(ColARetourner).Value.ToString
            End If
        Next

        RetReqListeValGrid = RetCh
    End Function


    ''' <summary>
    ''' Rebuilds CodeActivite from scratch, so every existing activity code row is lost even if
    ''' TypeProjets is empty.
    ''' </summary>
    Public Sub SynchCodeActivite()
        Dim FBReader As OleDb.OleDbDataReader = Nothing
        Dim Bcle1 As Integer = 0

        ExecuteQuery("DELETE FROM CodeActivite")
        ' The sequence restarts only after the delete, so the rebuild runs against an empty table
        ' with its numbering back at 1.
        ExecuteQuery("ALTER SEQUENCE GEN_CODEACTIVITE_ID RESTART WITH 1")

        ' Column 0 is the project type number, columns 1 to 40 are the descriptions of codes 0 to
        ' 39, columns 41 to 80 are their billable flags and columns 81 to 120 their billing rates.
        LectureFBReader2(FBReader, "SELECT tpNoSeq, " & _
                                   "TPDESCRCODE0, TPDESCRCODE1, TPDESCRCODE2, TPDESCRCODE3, TPDESCRCODE4, TPDESCRCODE5, TPDESCRCODE6, TPDESCRCODE7, TPDESCRCODE8, TPDESCRCODE9, TPDESCRCODE10, TPDESCRCODE11, TPDESCRCODE12, TPDESCRCODE13, TPDESCRCODE14, TPDESCRCODE15, TPDESCRCODE16, TPDESCRCODE17, TPDESCRCODE18, TPDESCRCODE19, " & _
                                   "TPDESCRCODE20, TPDESCRCODE21, TPDESCRCODE22, TPDESCRCODE23, TPDESCRCODE24, TPDESCRCODE25, TPDESCRCODE26, TPDESCRCODE27, TPDESCRCODE28, TPDESCRCODE29, TPDESCRCODE30, TPDESCRCODE31, TPDESCRCODE32, TPDESCRCODE33, TPDESCRCODE34, TPDESCRCODE35, TPDESCRCODE36, TPDESCRCODE37, TPDESCRCODE38, TPDESCRCODE39, " & _
                                   "TPCODE0FACTURABLE, TPCODE1FACTURABLE, TPCODE2FACTURABLE, TPCODE3FACTURABLE, TPCODE4FACTURABLE, TPCODE5FACTURABLE, TPCODE6FACTURABLE, TPCODE7FACTURABLE, TPCODE8FACTURABLE, TPCODE9FACTURABLE, TPCODE10FACTURABLE, TPCODE11FACTURABLE, TPCODE12FACTURABLE, TPCODE13FACTURABLE, TPCODE14FACTURABLE, TPCODE15FACTURABLE, TPCODE16FACTURABLE, TPCODE17FACTURABLE, TPCODE18FACTURABLE, TPCODE19FACTURABLE, " & _
                                   "TPCODE20FACTURABLE, TPCODE21FACTURABLE, TPCODE22FACTURABLE, TPCODE23FACTURABLE, TPCODE24FACTURABLE, TPCODE25FACTURABLE, TPCODE26FACTURABLE, TPCODE27FACTURABLE, TPCODE28FACTURABLE, TPCODE29FACTURABLE, TPCODE30FACTURABLE, TPCODE31FACTURABLE, TPCODE32FACTURABLE, TPCODE33FACTURABLE, TPCODE34FACTURABLE, TPCODE35FACTURABLE, TPCODE36FACTURABLE, TPCODE37FACTURABLE, TPCODE38FACTURABLE, TPCODE39FACTURABLE, " & _
                                   "TPCODE0TAUXFACTURATION, TPCODE1TAUXFACTURATION, TPCODE2TAUXFACTURATION, TPCODE3TAUXFACTURATION, TPCODE4TAUXFACTURATION, TPCODE5TAUXFACTURATION, TPCODE6TAUXFACTURATION, TPCODE7TAUXFACTURATION, TPCODE8TAUXFACTURATION, TPCODE9TAUXFACTURATION, TPCODE10TAUXFACTURATION, TPCODE11TAUXFACTURATION, TPCODE12TAUXFACTURATION, TPCODE13TAUXFACTURATION, TPCODE14TAUXFACTURATION, TPCODE15TAUXFACTURATION, TPCODE16TAUXFACTURATION, TPCODE17TAUXFACTURATION, TPCODE18TAUXFACTURATION, TPCODE19TAUXFACTURATION, " & _
                                   "TPCODE20TAUXFACTURATION, TPCODE21TAUXFACTURATION, TPCODE22TAUXFACTURATION, TPCODE23TAUXFACTURATION, TPCODE24TAUXFACTURATION, TPCODE25TAUXFACTURATION, TPCODE26TAUXFACTURATION, TPCODE27TAUXFACTURATION, TPCODE28TAUXFACTURATION, TPCODE29TAUXFACTURATION, TPCODE30TAUXFACTURATION, TPCODE31TAUXFACTURATION, TPCODE32TAUXFACTURATION, TPCODE33TAUXFACTURATION, TPCODE34TAUXFACTURATION, TPCODE35TAUXFACTURATION, TPCODE36TAUXFACTURATION, TPCODE37TAUXFACTURATION, TPCODE38TAUXFACTURATION, TPCODE39TAUXFACTURATION " & _
                                   "FROM TypeProjets", Nothing)

        Try
        While FBReader.Read()
            ' For Bcle1 = 1 the description comes from column 1, the billable flag from column 41
            ' and the rate from column 81, and the row is stored as code 0 (Bcle1 - 1).
            For Bcle1 = 1 To 40
                ' Codes with an empty description are not inserted, so code numbers in
                ' CodeActivite can have gaps.
                If FBReader.GetString(Bcle1) <> "" Then
                    ExecuteQuery("INSERT INTO CodeActivite (caNoTypeProjet, caNoCode, caDescription, caFacturable, caTauxFacturation) " & _
                                 "VALUES(" & FormatValMoneyDBase(FBReader.GetValue(0).ToString) & ", " & (Bcle1 - 1).ToString & ", '" & CheckApos(FBReader.GetString(Bcle1)) & "', " & FormatValMoneyDBase(FBReader.GetValue(Bcle1 + 40).ToString) & ", " & FormatValMoneyDBase(FBReader.GetValue(Bcle1 + 80).ToString) & ")")
                End If
            Next
        End While
        Finally
            ' The reader is closed even when an insert fails, and a failure stops the rebuild
            ' partway, leaving only the rows inserted so far.
            FBReader.Close()
        End Try
    End Sub


#Disable Warning BC42321 ' Initialisation de champ non valide
    Public gNoEmplEnCours As Integer

#Enable Warning BC42321 ' Initialisation de champ non valide
    Public Const sTitreApp As String = "Gestion de projets"

    ''' <summary>
    ''' 3650 days is roughly ten years.
    ''' </summary>
    Public Const NB_JoursPermisRetourEnArriere As Integer = 3650

    Public Const NB_CodesActivite As Integer = 30
    ''' <summary>
    ''' Sized with NB_CodesActivite - 1 as the upper bound, so it has 30 elements indexed 0 to 29.
    ''' </summary>
    Public bTablNoCodeActiviteEnCoursCompilTemps(NB_CodesActivite - 1) As Boolean

    Public Const bImpressionAvecBoiteDialogue As Boolean = True
End Module
