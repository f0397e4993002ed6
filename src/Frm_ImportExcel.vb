Imports System.Data.OleDb

Public Class Frm_ImportExcel
    ''' <summary>
    ''' Chooses the import mode. RefreshGrid and InsertionDBase recognise "Pieces", "PiecesProjets"
    ''' and "SPECIAL_PiecesETProjets". Any other value leaves the mapping grid empty, and
    ''' NB_LignesEnCours keeps its previous value.
    ''' </summary>
    Public sTypeImportation As String = ""
    ''' <summary>
    ''' Used as the pipNoProjet value for every PiecesProjets row written by the two project modes,
    ''' so it must be set before an import in those modes.
    ''' </summary>
    Public iNoProjetEnCours As Integer
    ''' <summary>
    ''' Path of the spreadsheet taken from Txt_Feuille2. ChargerFichier and RefreshGrid refresh it,
    ''' and InsertionDBase reuses whatever value they last stored.
    ''' </summary>
    Dim sNomFichierExcel As String = ""
    ''' <summary>
    ''' Column names of the selected sheet, followed by one extra "N/D" entry. With 3 columns it
    ''' holds names at 0 to 2 and "N/D" at 3.
    ''' </summary>
    Dim sNomChampsExcel() As String
    ''' <summary>
    ''' Number of real sheet columns. It excludes the trailing "N/D" slot, so RetIndexChampsExcel
    ''' never matches "N/D".
    ''' </summary>
    Dim NB_ChampsExcelEnCours As Integer = 0
    ''' <summary>
    ''' Number of mapping rows built for the current mode: 10, 10 or 12. This sets the size of both
    ''' value arrays and the loops that read the grid.
    ''' </summary>
    Dim NB_LignesEnCours As Integer = 0
    ''' <summary>
    ''' These counters are shared by RefreshGrid, FillValChampsPourInsert and InsertionDBase.
    ''' RetIndexChampsExcel declares its own local i, so calling it inside these loops leaves this
    ''' one untouched.
    ''' </summary>
    Dim i As Integer = 0
    Dim j As Integer = 0
    ''' <summary>
    ''' Raw text read from the current sheet row, one entry per grid row. Index n always means the
    ''' field labelled in grid row n. The markers "" (empty) and "err" (a blank cell in a numeric or
    ''' date column) are checked during validation.
    ''' </summary>
    Dim sValChampsPourInsert() As String
    ''' <summary>
    ''' SQL fragments built from sValChampsPourInsert for the INSERT statements. These are quoted
    ''' strings, subqueries, NULL or formatted numbers, kept at the same index as the raw value they
    ''' came from.
    ''' </summary>
    Dim sValChampsPourInsertFinal() As String
    ''' <summary>
    ''' Set to True for the duration of ChargerFichier and reset at its end.
    ''' </summary>
    Dim bChargementFichierEnCours As Boolean

    ''' <summary>
    ''' Opens the chosen workbook, lists its sheets in ComboBoxTables, selects the first one and
    ''' builds the mapping grid. The connection is opened first so that a locked or unreadable file
    ''' is reported before any control is touched.
    ''' </summary>
    Sub ChargerFichier()
        bChargementFichierEnCours = True
        Dim msgVBChargerFichier As String
        Dim Excel03ConString As String
        Dim schemaTable As DataTable

        Dim FbReader As OleDbDataReader = Nothing

        ' The path comes from the text box that btnSelImage2_Click fills just before calling this
        ' method.
        sNomFichierExcel = Me.Txt_Feuille2.Text

        ' Extended Properties gives no HDR setting, so the provider's default applies and the
        ' first sheet row supplies the column names. InsertionDBase relies on this when it numbers
        ' data rows from 2.
        Excel03ConString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sNomFichierExcel & ";Extended Properties=Excel 8.0"

        Dim objConn As OleDbConnection = New OleDbConnection(Excel03ConString)
        Dim objCmd As Object = New OleDbCommand
        objCmd.connection = objConn

        Dim daExcel As OleDbDataAdapter = New OleDbDataAdapter(objCmd)

        Try
            ' If the open fails, the user gets a message and the method stops. The sheet list and
            ' grid keep whatever they showed before.
            objConn.Open()
        Catch ex As Exception
            msgVBChargerFichier = MsgBox(ml_string(1612, "Le fichier excel n'a pas pu être ouvert. S'il est ouvert en mode exclusif, fermez-le et réessayez."), MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "SelsaTor").ToString
            Exit Sub
        End Try

        ' The "TABLE" restriction limits the schema rows to sheets and named ranges. Their
        ' TABLE_NAME values are what the later SELECT statements put in brackets.
        schemaTable = objConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        ComboBoxTables.Items.Clear()
        'Ajoute les feuilles du fichier trouvé dans une combobox
        Dim I As Integer
        ' The list is cleared first, so reloading a file never keeps sheet names from the previous
        ' workbook.
        For I = 0 To schemaTable.Rows.Count - 1
            ComboBoxTables.Items.Add(schemaTable.Rows(I).Item("TABLE_NAME"))
        Next I

        'Sélectionne une feuille par défaut
        ComboBoxTables.SelectedIndex = 0

        'Ferme le fichier
        objConn.Close()

        ' Assigning SelectedIndex = 0 on the freshly cleared list already raises
        ' SelectedIndexChanged, which calls RefreshGrid. This explicit call therefore builds the
        ' grid a second time. The assignment also requires at least one sheet in the list.
        RefreshGrid()

        bChargementFichierEnCours = False

    End Sub

    ''' <summary>
    ''' Rebuilds the mapping grid for the selected sheet. It reads the sheet's column names into
    ''' sNomChampsExcel, writes one labelled row per target field for the current mode, and fills
    ''' each row's combo cell with the column names plus "N/D". The grid row order is the index
    ''' contract used by FillValChampsPourInsert and InsertionDBase.
    ''' </summary>
    Sub RefreshGrid()
        Dim FbReader As OleDbDataReader = Nothing

        sNomFichierExcel = Me.Txt_Feuille2.Text

        Dim Excel03ConString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sNomFichierExcel & ";Extended Properties=Excel 8.0"
        Dim objConn As OleDbConnection = New OleDbConnection(Excel03ConString)

        ' The reader is only used afterwards through FbReader, so this relies on LectureFBReader
        ' assigning the reader through its first argument.
        LectureFBReader(FbReader, "SELECT * FROM [" & ComboBoxTables.Text & "]", objConn)

        FbReader.Read()

        'Prend le maximum de champs de la feuille excel
        ReDim sNomChampsExcel(FbReader.FieldCount)
        ' ReDim with an upper bound of FieldCount gives FieldCount + 1 slots, which leaves room
        ' for the "N/D" entry after the real column names.
        NB_ChampsExcelEnCours = FbReader.FieldCount

        'Ajoute les champs de la feuille excel dans un tableau
        For i = 0 To FbReader.FieldCount - 1
            sNomChampsExcel(i) = FbReader.GetName(i)
        Next i

        ' This line depends on the loop above leaving the shared i at FieldCount, one past its
        ' last value. With 4 columns the loop ends with i = 4, so "N/D" lands in the spare slot 4.
        sNomChampsExcel(i) = "N/D"

        'Ferme le fichier
        FbReader.Close()

        ' The connection is closed here, so later reads through InsertionDBase open their own
        ' connection on the same file.
        objConn.Close()

        'Remplie la grid view
        DataGridView1.Rows.Clear()

        ' Each branch lists the target fields in the exact order InsertionDBase indexes them. For
        ' "Pieces", index 1 is the unit of measure, 2 the part number, 5 the cost-update date and
        ' 7 the supplier.
        If sTypeImportation = "Pieces" Then

            ' Must equal the number of rows added in this branch, because the colouring loop and
            ' both value arrays are sized from it.
            NB_LignesEnCours = 10
            DataGridView1.Rows.Add()
            DataGridView1.Rows(0).Cells(0).Value = ml_string(1613, "Qté. en main")

            DataGridView1.Rows.Add()
            DataGridView1.Rows(1).Cells(0).Value = ml_string(1614, "Unité de mesure")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(2).Cells(0).Value = ml_string(1615, "Numéro de pièce")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(3).Cells(0).Value = ml_string(1616, "Description de la pièce")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(4).Cells(0).Value = ml_string(1617, "Coût unitaire")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(5).Cells(0).Value = ml_string(1618, "Date de mise à jour du coût unitaire")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(6).Cells(0).Value = ml_string(1576, "Prix de vente")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(7).Cells(0).Value = ml_string(1570, "Fournisseur")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(8).Cells(0).Value = ml_string(1577, "Manufacturier")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(9).Cells(0).Value = ml_string(50, "Note")
            ' Rows tagged "obligatoire" are shown in red by the loop below. The tag affects colour
            ' only; the required-value checks are written separately in InsertionDBase.
            DataGridView1.Rows(1).Tag = "obligatoire"
            DataGridView1.Rows(2).Tag = "obligatoire"

        ElseIf sTypeImportation = "PiecesProjets" Then

            ' For "PiecesProjets", index 3 is the delivery date, 4 the part number, 5 and 6 the
            ' unit cost and selling price, and 7 to 9 are text fields.
            NB_LignesEnCours = 10
            DataGridView1.Rows.Add()
            DataGridView1.Rows(0).Cells(0).Value = ml_string(1583, "Qté. prévue")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(1).Cells(0).Value = ml_string(1636, "Qté. livrée")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(2).Cells(0).Value = ml_string(1585, "Qté. retournée")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(3).Cells(0).Value = ml_string(1621, "Date de livraison")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(4).Cells(0).Value = ml_string(1615, "Numéro de pièce")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(5).Cells(0).Value = ml_string(1617, "Coût unitaire")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(6).Cells(0).Value = ml_string(1622, "Prix de vente unitaire")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(7).Cells(0).Value = ml_string(1256, "Référence interne")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(8).Cells(0).Value = ml_string(1623, "Référence client")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(9).Cells(0).Value = ml_string(50, "Note")
            ' Only the part-number row is marked as required in this mode.
            DataGridView1.Rows(4).Tag = "obligatoire"


        ElseIf sTypeImportation = "SPECIAL_PiecesETProjets" Then

            ' For the combined mode, index 3 is the unit, 4 the part number, 7 the cost-update
            ' date and 9 the supplier. 0 to 2 are project quantities and 6 and 8 are prices, so
            ' the same row feeds both the Pieces and the PiecesProjets inserts.
            NB_LignesEnCours = 12
            DataGridView1.Rows.Add()
            DataGridView1.Rows(0).Cells(0).Value = ml_string(1583, "Qté. prévue")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(1).Cells(0).Value = ml_string(1584, "Qté. livrée")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(2).Cells(0).Value = ml_string(1585, "Qté. retournée")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(3).Cells(0).Value = ml_string(1614, "Unité de mesure")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(4).Cells(0).Value = ml_string(1615, "Numéro de pièce")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(5).Cells(0).Value = ml_string(1616, "Description de la pièce")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(6).Cells(0).Value = ml_string(1617, "Coût unitaire")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(7).Cells(0).Value = ml_string(1618, "Date de mise à jour du coût unitaire")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(8).Cells(0).Value = ml_string(1576, "Prix de vente")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(9).Cells(0).Value = ml_string(1570, "Fournisseur")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(10).Cells(0).Value = ml_string(1577, "Manufacturier")
            DataGridView1.Rows.Add()
            DataGridView1.Rows(11).Cells(0).Value = ml_string(50, "Note")
            ' Only the unit-of-measure row is marked as required in this mode.
            DataGridView1.Rows(3).Tag = "obligatoire"

        End If

        ' Column 0 holds the field labels. Column 1 holds the combo cell whose selected text names
        ' the sheet column mapped to that field.
        DataGridView1.Columns(0).Width = 220
        DataGridView1.Columns(1).Width = 222

        Dim dgv As DataGridViewComboBoxCell

        For i = 0 To NB_LignesEnCours - 1
            dgv = Nothing

            ' With no tag set, the comparison with "obligatoire" is simply false, so only the
            ' tagged rows turn red.
            If DataGridView1.Rows(i).Tag = "obligatoire" Then
                DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Red
            End If

            ' Column 1 of every row is treated as a combo cell, so the grid's second column must
            ' be a combo-box column for this cast to work.
            dgv = DataGridView1.Rows(i).Cells(1)

            ' The bound runs to NB_ChampsExcelEnCours inclusive so that "N/D" is offered as a
            ' choice. Selecting it makes RetIndexChampsExcel return -1, which reads as an empty
            ' value.
            For j = 0 To NB_ChampsExcelEnCours
                dgv.Items.Add(sNomChampsExcel(j))
                dgv.Items.IndexOf(sNomChampsExcel(j))
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Validation only: InsertionDBase(True) checks every row and enables Button2 only when no
    ''' error was found.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        InsertionDBase(True)
    End Sub

    ''' <summary>
    ''' Reads the current row of FBReaderLoc into sValChampsPourInsert, one entry per grid row,
    ''' using the sheet column chosen in that row's combo cell. The array must already be sized to
    ''' NB_LignesEnCours, as InsertionDBase does, because UBound is taken from it.
    ''' </summary>
    Public Sub FillValChampsPourInsert(ByVal FBReaderLoc As OleDbDataReader)
        Dim iIndexChampsExcelLoc As Integer = 0
        Dim sNomChampsEnCoursLoc As String

        ' Every entry is blanked first, so a value from the previous sheet row never survives into
        ' this one.
        For i = 0 To UBound(sValChampsPourInsert)
            sValChampsPourInsert(i) = ""
        Next i

        For i = 0 To NB_LignesEnCours - 1

            sNomChampsEnCoursLoc = DataGridView1.Rows(i).Cells(1).Value

            ' A row whose combo is unset or set to "N/D" gets -1 here and ends up as "".
            iIndexChampsExcelLoc = RetIndexChampsExcel(sNomChampsEnCoursLoc)

            If iIndexChampsExcelLoc > -1 Then

                ' A blank cell is turned into a marker that depends on the column's type. Text and
                ' other types give "", while numeric and date columns give "err". So a blank cell
                ' in a Double column later fails the numeric check, but a blank in a text column
                ' becomes "0" and passes.
                If FBReaderLoc.GetValue(iIndexChampsExcelLoc) Is DBNull.Value Then

                    sValChampsPourInsert(i) = ""

                    ' The field type is compared by its full .NET name, so only exactly String,
                    ' Double and DateTime get the special handling.
                    Select Case FBReaderLoc.GetFieldType(iIndexChampsExcelLoc).ToString

                        Case "System.String"
                            sValChampsPourInsert(i) = ""

                        Case "System.Double"
                            ' The "err" marker is rejected both by the IsNumeric tests and by the
                            ' IsDate tests in InsertionDBase.
                            sValChampsPourInsert(i) = "err"

                        Case "System.DateTime"
                            sValChampsPourInsert(i) = "err"

                        Case Else
                            sValChampsPourInsert(i) = ""

                    End Select

                Else

                    ' Non-blank values are stored as text through implicit conversion. Doubles and
                    ' dates take the current culture's string form, which the later IsNumeric,
                    ' IsDate and format helpers then parse.
                    Select Case FBReaderLoc.GetFieldType(iIndexChampsExcelLoc).ToString

                        Case "System.String"
                            sValChampsPourInsert(i) = FBReaderLoc.GetString(RetIndexChampsExcel(sNomChampsEnCoursLoc))

                        Case "System.Double"
                            sValChampsPourInsert(i) = FBReaderLoc.GetValue(RetIndexChampsExcel(sNomChampsEnCoursLoc))

                        Case "System.DateTime"
                            sValChampsPourInsert(i) = FBReaderLoc.GetDateTime(RetIndexChampsExcel(sNomChampsEnCoursLoc))

                        Case Else
                            sValChampsPourInsert(i) = FBReaderLoc.GetValue(RetIndexChampsExcel(sNomChampsEnCoursLoc))

                    End Select

                End If

            Else

                ' A field with no mapped column is treated the same as a blank text cell.
                sValChampsPourInsert(i) = ""

            End If

        Next i

    End Sub

    ''' <summary>
    ''' Runs in two phases over the same sheet. Phase one validates every row, asks Yes/No after
    ''' each problem, and jumps to Etape2 on No. Phase two runs only when
    ''' bValidationFichierSeulement is False and no problem was found at all. It rereads the sheet
    ''' and inserts each row. Button2 passes False, so even an import revalidates first.
    ''' </summary>
    Sub InsertionDBase(ByVal bValidationFichierSeulement As Boolean)

        Dim Excel03ConString As String
        Dim FbReader As OleDbDataReader = Nothing
        Dim FbReader2 As OleDbDataReader = Nothing
        Dim FbReaderNoSeq As OleDbDataReader = Nothing

        ' Holds the last key read back with MAX(), which links the PiecesProjets row to its part
        ' and to its client update.
        Dim iNoSeqEnregistrement As Long = 0

        ' Sheet row number used in messages. The first data row sits below the header row, so
        ' counting starts at 2. The third data row is therefore reported as row 4.
        Dim iNoLigneDbase As Integer = 2
        Dim iNoEnregEnCours As Integer = 0
        Dim msgVBEnregEnCours As String
        Dim iIndexLoc As Integer = 0

        Dim bErreurDetectee As Boolean = False

        ' Both arrays are sized to the current grid, because each index must line up with a grid
        ' row.
        ReDim sValChampsPourInsert(NB_LignesEnCours - 1)
        ReDim sValChampsPourInsertFinal(NB_LignesEnCours - 1)

        ' Uses the path stored by the last RefreshGrid rather than rereading the text box.
        Excel03ConString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & sNomFichierExcel & ";Extended Properties=Excel 8.0"

        Dim objConn As OleDbConnection = New OleDbConnection(Excel03ConString)
        Try
            objConn.Open()
        Catch ex As Exception
            msgVBEnregEnCours = MsgBox(ml_string(1612, "Le fichier excel n'a pas pu être ouvert. S'il est ouvert en mode exclusif, fermez-le et réessayez."), MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "SelsaTor").ToString
            Exit Sub
        End Try

        LectureFBReader(FbReader, "SELECT * FROM [" & ComboBoxTables.Text & "]", objConn)

        ' Validation loop: one pass per data row. Each check that fails sets bErreurDetectee, and
        ' that flag alone blocks phase two even when the user answers Yes and continues.
        While FbReader.Read()

            'Appelle la sub qui effectue la lecture des valeurs excel et qui les classes dans un tableau
            FillValChampsPourInsert(FbReader)

            ' Pieces checks: the unit must exist, and the part number must be text-typed,
            ' non-empty and not already in Pieces. A filled date must parse, a filled supplier
            ' must exist, and fields 0, 4 and 6 must be numeric.
            If sTypeImportation = "Pieces" Then

                ' The unit is looked up even when the cell is empty, so an empty unit passes only
                ' if UniteMesure has a unit with that name.
                LectureFBReader2(FbReader2, "SELECT COUNT(umNoSeq) FROM UniteMesure WHERE umNomUnite = '" & CheckApos(sValChampsPourInsert(1)) & "'", FbConn5)

                FbReader2.Read()

                ' Choosing No jumps straight to Etape2, which ends validation without touching
                ' Button2. Yes falls through to the next check for the same row.
                If FbReader2.GetValue(0) = 0 Then
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(1).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1625, "L'unité de mesure inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1626, " du fichier excel est introuvable dans la base de données. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString

                    ' MsgBox results are compared by their enum names. A Yes/No box cannot return
                    ' Cancel, but that case is routed the same way as No.
                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                    End Select
                End If

                FbReader2.Close()
                FbConn5.Close()

                'Valide que le no de pièce est du texte
                iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(2).Cells(1).Value)
                ' The index is tested first, so an unmapped part-number field skips the type check
                ' instead of asking GetFieldType for column -1.
                If iIndexLoc > -1 AndAlso FbReader.GetFieldType(iIndexLoc).ToString <> "System.String" Then

                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(2).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1693, "La cellule associé au numéro de pièce doit être au format 'Texte'. Cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1694, ". Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                        ' Yes jumps to Etape3, skipping the empty and duplicate part-number checks
                        ' for this row, and carries on with the date check.
                        Case Else
                            GoTo Etape3
                    End Select
                End If

                'No de pièce vide
                If sValChampsPourInsert(2) = "" Then
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(2).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox("Le numéro de pièce dans la cellule " & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1695, " est vide. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                        Case Else
                            GoTo Etape3
                    End Select
                End If

                ' A count above zero means the part number is already stored, which this mode
                ' rejects because it creates new parts.
                LectureFBReader2(FbReader2, "SELECT COUNT(piNoSeq) FROM Pieces WHERE piNumero = '" & CheckApos(sValChampsPourInsert(2)) & "'", FbConn5)

                FbReader2.Read()

                If FbReader2.GetValue(0) > 0 Then
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(2).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1632, "Le numéro de pièce inscrit dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1696, " du fichier excel existe déjà dans la base de données. Vous ne pouvez inscrire deux pièces avec le même numéro dans la base de données. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString

                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                    End Select
                End If

                FbReader2.Close()
                FbConn5.Close()

                'Valide que la cellule possède une date valide lorsque qu'elle n'est pas vide
Etape3:         If CheckApos(sValChampsPourInsert(5)) <> "" Then
                    ' The date check runs only when the field is non-empty. Either a string IsDate
                    ' cannot parse or the "err" marker from a blank date column is reported.
                    If Not (IsDate(sValChampsPourInsert(5))) Or sValChampsPourInsert(5) = "err" Then
                        bErreurDetectee = True
                        iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(5).Cells(1).Value)
                        msgVBEnregEnCours = MsgBox(ml_string(1627, "La date inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1628, " du fichier excel est invalide. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString

                        Select Case msgVBEnregEnCours
                            Case MsgBoxResult.No.ToString
                                GoTo Etape2
                            Case MsgBoxResult.Cancel.ToString
                                GoTo Etape2
                        End Select
                    End If
                End If

                'Valide que le fournisseur existe dans la base de données
                If CheckApos(sValChampsPourInsert(7)) <> "" Then
                    ' The supplier must match an existing Fournisseurs name exactly, because the
                    ' insert later resolves it with a subquery on foNom.
                    LectureFBReader2(FbReader2, "SELECT COUNT(foNoSeq) FROM Fournisseurs WHERE foNom = '" & CheckApos(sValChampsPourInsert(7)) & "'", FbConn5)

                    FbReader2.Read()

                    If FbReader2.GetValue(0) = 0 Then
                        bErreurDetectee = True
                        iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(7).Cells(1).Value)
                        msgVBEnregEnCours = MsgBox(ml_string(1629, "Le fournisseur inscrit dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1626, " du fichier excel est introuvable dans la base de données. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString

                        Select Case msgVBEnregEnCours
                            Case MsgBoxResult.No.ToString
                                GoTo Etape2
                            Case MsgBoxResult.Cancel.ToString
                                GoTo Etape2
                        End Select
                    End If

                    FbReader2.Close()
                    FbConn5.Close()
                End If

                'Valide que les valeurs associés aux champs de la grid view ci-dessous sont numériques
                For i = 0 To 9
                    Select Case i
                        ' Rows 0, 4 and 6 are quantity on hand, unit cost and selling price. An
                        ' empty value becomes "0" so that blank text cells pass, while "err" or
                        ' other text fails.
                        Case 0, 4, 6

                            If sValChampsPourInsert(i) = "" Then
                                sValChampsPourInsert(i) = "0"
                            End If

                            ' IsNumeric parses with the current culture, so decimal separators in
                            ' the sheet must match the machine's regional settings.
                            If Not IsNumeric(sValChampsPourInsert(i)) Or sValChampsPourInsert(i) = "err" Then
                                bErreurDetectee = True
                                iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(i).Cells(1).Value)
                                msgVBEnregEnCours = MsgBox(ml_string(1630, "La valeur inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1631, " du fichier excel doit être numérique. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                                Select Case msgVBEnregEnCours
                                    Case MsgBoxResult.No.ToString
                                        GoTo Etape2
                                    Case MsgBoxResult.Cancel.ToString
                                        GoTo Etape2
                                End Select
                            End If

                    End Select
                Next i

            ElseIf sTypeImportation = "PiecesProjets" Then

                'Valide que le no de pièce est du texte
                If FbReader.GetFieldType(RetIndexChampsExcel(DataGridView1.Rows(4).Cells(1).Value)).ToString <> "System.String" Then
                    ' GetFieldType is called with whatever index the lookup returns, so in this
                    ' mode the part-number row must be mapped to a real column.
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(4).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1693, "La cellule associé au numéro de pièce doit être au format 'Texte'. Cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1694, ". Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                        Case Else
                            ' Yes jumps to Etape1, skipping only the empty-value check. The
                            ' existence check in Pieces still runs for this row.
                            GoTo Etape1
                    End Select
                End If

                'No de pièce vide
                If sValChampsPourInsert(4) = "" Then
                    ' An empty part number is reported. Yes still leads into the existence check,
                    ' where an empty number counts as missing unless a part with an empty number
                    ' exists.
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(4).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1697, "Le numéro de pièce dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1695, " est vide. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                    End Select
                End If

                'Valide que la pièce existe dans la base de données
Etape1:         LectureFBReader2(FbReader2, "SELECT COUNT(piNoSeq) FROM Pieces WHERE piNumero = '" & CheckApos(sValChampsPourInsert(4)) & "'", FbConn5)

                FbReader2.Read()

                ' Unlike the Pieces mode, this mode requires the part to exist already, because
                ' the insert looks up its key, cost and price by piNumero.
                If FbReader2.GetValue(0) = 0 Then
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(4).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1632, "Le numéro de pièce inscrit dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1626, " du fichier excel est introuvable dans la base de données. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                    End Select
                End If

                FbReader2.Close()
                FbConn5.Close()

                'Valide que la cellule possède une date valide lorsque qu'elle n'est pas vide
                If CheckApos(sValChampsPourInsert(3)) <> "" Then
                    ' Same rule as the Pieces date check, applied to the delivery-date field at
                    ' index 3.
                    If Not (IsDate(sValChampsPourInsert(3))) Or sValChampsPourInsert(3) = "err" Then
                        bErreurDetectee = True
                        iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(3).Cells(1).Value)
                        msgVBEnregEnCours = MsgBox(ml_string(1627, "La date inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1628, " du fichier excel est invalide. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                        Select Case msgVBEnregEnCours
                            Case MsgBoxResult.No.ToString
                                GoTo Etape2
                            Case MsgBoxResult.Cancel.ToString
                                GoTo Etape2
                        End Select
                    End If
                End If

                'Valide que les valeurs associés aux champs de la grid view ci-dessous sont numériques
                For i = 0 To 7
                    Select Case i
                        ' Indexes 0, 1 and 2 are the planned, delivered and returned quantities; 5
                        ' and 6 are unit cost and selling price. Blank becomes "0" before the
                        ' IsNumeric test.
                        Case 0, 1, 2, 5, 6
                            If sValChampsPourInsert(i) = "" Then
                                sValChampsPourInsert(i) = "0"
                            End If
                            If Not IsNumeric(sValChampsPourInsert(i)) Or sValChampsPourInsert(i) = "err" Then
                                bErreurDetectee = True
                                iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(i).Cells(1).Value)
                                msgVBEnregEnCours = MsgBox(ml_string(1630, "La valeur inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1631, " du fichier excel doit être numérique. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                                Select Case msgVBEnregEnCours
                                    Case MsgBoxResult.No.ToString
                                        GoTo Etape2
                                    Case MsgBoxResult.Cancel.ToString
                                        GoTo Etape2
                                End Select
                            End If

                    End Select
                Next i

            ElseIf sTypeImportation = "SPECIAL_PiecesETProjets" Then

                ' The combined mode validates the unit at index 3 but has no duplicate or
                ' existence check for the part number.
                LectureFBReader2(FbReader2, "SELECT COUNT(umNoSeq) FROM UniteMesure WHERE umNomUnite = '" & CheckApos(sValChampsPourInsert(3)) & "'", FbConn5)

                FbReader2.Read()

                If FbReader2.GetValue(0) = 0 Then
                    bErreurDetectee = True
                    iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(3).Cells(1).Value)
                    msgVBEnregEnCours = MsgBox(ml_string(1625, "L'unité de mesure inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1626, " du fichier excel est introuvable dans la base de données. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString

                    Select Case msgVBEnregEnCours
                        Case MsgBoxResult.No.ToString
                            GoTo Etape2
                        Case MsgBoxResult.Cancel.ToString
                            GoTo Etape2
                    End Select
                End If

                FbReader2.Close()
                FbConn5.Close()

                'Valide que la cellule possède une date valide lorsque qu'elle n'est pas vide
                If CheckApos(sValChampsPourInsert(7)) <> "" Then
                    ' The date check here applies to index 7, the cost-update date in this mode's
                    ' grid.
                    If Not (IsDate(sValChampsPourInsert(7))) Or sValChampsPourInsert(7) = "err" Then
                        bErreurDetectee = True
                        iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(7).Cells(1).Value)
                        msgVBEnregEnCours = MsgBox(ml_string(1627, "La date inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1628, " du fichier excel est invalide. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                        Select Case msgVBEnregEnCours
                            Case MsgBoxResult.No.ToString
                                GoTo Etape2
                            Case MsgBoxResult.Cancel.ToString
                                GoTo Etape2
                        End Select
                    End If
                End If

                'Valide que le fournisseur existe dans la base de données
                If CheckApos(sValChampsPourInsert(9)) <> "" Then
                    LectureFBReader2(FbReader2, "SELECT COUNT(foNoSeq) FROM Fournisseurs WHERE foNom = '" & CheckApos(sValChampsPourInsert(9)) & "'", FbConn5)

                    FbReader2.Read()

                    ' The supplier at index 9 must exist by exact name, matching the subquery used
                    ' during insertion.
                    If FbReader2.GetValue(0) = 0 Then
                        bErreurDetectee = True
                        iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(9).Cells(1).Value)
                        msgVBEnregEnCours = MsgBox(ml_string(1629, "Le fournisseur inscrit dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1626, " du fichier excel est introuvable dans la base de données. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString

                        Select Case msgVBEnregEnCours
                            Case MsgBoxResult.No.ToString
                                GoTo Etape2
                            Case MsgBoxResult.Cancel.ToString
                                GoTo Etape2
                        End Select
                    End If

                    FbReader2.Close()
                    FbConn5.Close()
                End If

                'Valide que les valeurs associés aux champs de la grid view ci-dessous sont numériques
                For i = 0 To 9
                    Select Case i
                        ' Indexes 0, 1 and 2 are quantities, 6 is unit cost and 8 is selling
                        ' price. Blank becomes "0"; "err" or text fails.
                        Case 0, 1, 2, 6, 8

                            If sValChampsPourInsert(i) = "" Then
                                sValChampsPourInsert(i) = "0"
                            End If

                            If Not IsNumeric(sValChampsPourInsert(i)) Or sValChampsPourInsert(i) = "err" Then
                                bErreurDetectee = True
                                iIndexLoc = RetIndexChampsExcel(DataGridView1.Rows(i).Cells(1).Value)
                                msgVBEnregEnCours = MsgBox(ml_string(1630, "La valeur inscrite dans la cellule ") & RetLettreSelonChiffre(iIndexLoc + 1).ToString & iNoLigneDbase.ToString & ml_string(1631, " du fichier excel doit être numérique. Voulez-vous continuer la validation du fichier?"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.YesNo, "SelsaTor").ToString
                                Select Case msgVBEnregEnCours
                                    Case MsgBoxResult.No.ToString
                                        GoTo Etape2
                                    Case MsgBoxResult.Cancel.ToString
                                        GoTo Etape2
                                End Select
                            End If

                    End Select
                Next i

            End If

            ' Both counters advance for every row read, including rows where the user chose to
            ' continue past an error.
            iNoLigneDbase += 1
            iNoEnregEnCours += 1

        End While

        ' Button2 is enabled only after a validation-only pass that found no problem. Any detected
        ' error, or a full import run, disables it here.
        If bValidationFichierSeulement And bErreurDetectee = False Then

            msgVBEnregEnCours = MsgBox(ml_string(1633, "Les ") & iNoEnregEnCours.ToString & ml_string(1634, " enregistrements du fichier excel en cours ont été validés avec succès! "), MsgBoxStyle.OkOnly, "SelsaTor").ToString
            Me.Button2.Enabled = True

        Else

            Me.Button2.Enabled = False

        End If

' Jump target for every No answer. The reader and file connection are closed, and because
' bErreurDetectee is True, no import follows.
Etape2:

        FbReader.Close()
        objConn.Close()

        ' Phase two: it runs only for an import request with a clean validation. It reopens the
        ' same connection object and rereads the sheet from the first row.
        If bValidationFichierSeulement = False And bErreurDetectee = False Then

            iNoEnregEnCours = 0
            Try
                ' The file is reopened here, so it can fail just like the first open and end the
                ' import with the same message.
                objConn.Open()
            Catch ex As Exception
                msgVBEnregEnCours = MsgBox(ml_string(1612, "Le fichier excel n'a pas pu être ouvert. S'il est ouvert en mode exclusif, fermez-le et réessayez."), MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, "SelsaTor").ToString
                Exit Sub
            End Try

            LectureFBReader(FbReader, "SELECT * FROM [" & ComboBoxTables.Text & "]", objConn)

            ' FillValChampsPourInsert is called again for each row, so values replaced with "0"
            ' during validation are read afresh here from the sheet.
            While FbReader.Read()

                'Appelle la sub qui effectue la lecture des valeurs excel et qui les classes dans un tableau
                FillValChampsPourInsert(FbReader)

                If sTypeImportation = "Pieces" Then

                    'UNITÉ DE MESURE

                    If CheckApos(sValChampsPourInsert(1)) = "" Then
                        ' An empty unit stores 0. Otherwise the key is resolved inside the INSERT
                        ' through a subquery on the unit name.
                        sValChampsPourInsertFinal(1) = "0"
                    Else
                        sValChampsPourInsertFinal(1) = "(SELECT umNoSeq FROM UniteMesure WHERE umNomUnite = '" & CheckApos(sValChampsPourInsert(1)) & "')"
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'DATE MAJ PRIX

                    If sValChampsPourInsert(5) = "" Then
                        ' An empty date is written as SQL NULL. Any other value goes through
                        ' FormatDateDBase with the "d" format.
                        sValChampsPourInsertFinal(5) = "NULL"
                    Else
                        sValChampsPourInsertFinal(5) = FormatDateDBase(sValChampsPourInsert(5), "d")
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'FOURNISSEUR

                    If CheckApos(sValChampsPourInsert(7)) = "" Then
                        ' An empty supplier stores 0. Otherwise its key comes from a subquery on
                        ' foNom, which validation has already confirmed exists.
                        sValChampsPourInsertFinal(7) = "0"
                    Else
                        sValChampsPourInsertFinal(7) = "(SELECT foNoSeq FROM Fournisseurs WHERE foNom = '" & CheckApos(sValChampsPourInsert(7)) & "')"
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'FORMAT VALEUR MONETAIRE

                    For i = 0 To 9
                        Select Case i
                            Case 0, 4, 6
                                ' Quantity on hand, cost and selling price are passed to
                                ' FormatValMoneyDBase. The other indexes keep the fragments set
                                ' above or below.
                                sValChampsPourInsertFinal(i) = FormatValMoneyDBase(sValChampsPourInsert(i))
                        End Select
                    Next i

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'FORMAT STRING

                    For i = 2 To 9
                        Select Case i
                            ' Part number, description, manufacturer and note are wrapped in
                            ' single quotes after CheckApos, so they enter the INSERT as string
                            ' literals.
                            Case 2, 3, 8, 9
                                sValChampsPourInsertFinal(i) = "'" & CheckApos(sValChampsPourInsert(i)) & "'"
                        End Select
                    Next i

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'INSERTION BASE DE DONNÉES

                    ExecuteQuery("INSERT INTO Pieces (piQteEnMain, piNoUniteMesure, piNumero, piDescription, piCout, piDateMAJPrix, piVendant, piNoFournisseurs, piManufacturier, piNote) VALUES(" & sValChampsPourInsertFinal(0) & "," & sValChampsPourInsertFinal(1) & "," & sValChampsPourInsertFinal(2) & "," & sValChampsPourInsertFinal(3) & "," & sValChampsPourInsertFinal(4) & "," & sValChampsPourInsertFinal(5) & "," & sValChampsPourInsertFinal(6) & "," & sValChampsPourInsertFinal(7) & "," & sValChampsPourInsertFinal(8) & "," & sValChampsPourInsertFinal(9) & ")")

                    ''''''''''''''''''''''''''''''''''''''''''''''

                ElseIf sTypeImportation = "PiecesProjets" Then

                    'COÛT UN. PIE. PROJET

                    If sValChampsPourInsert(5) = "0" Or sValChampsPourInsert(5) = "" Then
                        ' A cost of "0" or empty is replaced by the part's stored piCout. For
                        ' example, a blank cost for part "A-12" inserts the value from Pieces
                        ' where piNumero = 'A-12'.
                        sValChampsPourInsertFinal(5) = "(SELECT piCout FROM Pieces WHERE piNumero = '" & CheckApos(sValChampsPourInsert(4)) & "')"
                    Else
                        sValChampsPourInsertFinal(5) = FormatValMoneyDBase(sValChampsPourInsert(5))
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'VENDANT UN. PIE. PROJET

                    If sValChampsPourInsert(6) = "0" Or sValChampsPourInsert(6) = "" Then
                        sValChampsPourInsertFinal(6) = "(SELECT piVendant FROM Pieces WHERE piNumero = '" & CheckApos(sValChampsPourInsert(4)) & "')"
                    Else
                        sValChampsPourInsertFinal(6) = FormatValMoneyDBase(sValChampsPourInsert(6))
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'NO. PIÈCE

                    If CheckApos(sValChampsPourInsert(4)) = "" Then
                        ' The part key comes from the raw number at index 4. This line must stay
                        ' after the cost and price lines only as long as those lines also read the
                        ' raw array rather than Final(4).
                        sValChampsPourInsertFinal(4) = "0"
                    Else
                        sValChampsPourInsertFinal(4) = "(SELECT piNoSeq FROM Pieces WHERE piNumero = '" & CheckApos(sValChampsPourInsert(4)) & "')"
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'DATE DE LIVRAISON

                    If sValChampsPourInsert(3) = "" Then
                        ' Delivery date follows the same NULL-or-formatted rule as the Pieces
                        ' date.
                        sValChampsPourInsertFinal(3) = "NULL"
                    Else
                        sValChampsPourInsertFinal(3) = FormatDateDBase(sValChampsPourInsert(3), "d")
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'FORMAT VALEUR MONETAIRE

                    For i = 0 To 9
                        Select Case i
                            Case 0, 1, 2
                                ' Only the three quantities are passed through FormatValMoneyDBase
                                ' here. Indexes 5 and 6 were already set above, either as
                                ' subqueries or as formatted values.
                                sValChampsPourInsertFinal(i) = FormatValMoneyDBase(sValChampsPourInsert(i))
                        End Select
                    Next i

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'FORMAT STRING

                    For i = 5 To 10
                        Select Case i
                            ' The loop reaches 10, but only 7, 8 and 9 match a Case, so the
                            ' ten-slot array is never indexed past 9.
                            Case 7, 8, 9
                                sValChampsPourInsertFinal(i) = "'" & CheckApos(sValChampsPourInsert(i)) & "'"
                        End Select
                    Next i

                    ''''''''''''''''''''''''''''''''''''''''''''''

                    'INSERTION BASE DE DONNÉES

                    ExecuteQuery("INSERT INTO PiecesProjets (pipNoProjet, PIPQTEPREVUE, PIPQTELivree, PIPQTERetournee, PIPDATELIVRAISON, PIPNOPIECES, pipCoutUn, pipVendantUn, pipRefInterne, pipRefClient, pipNote) VALUES(" & iNoProjetEnCours.ToString & "," & sValChampsPourInsertFinal(0) & "," & sValChampsPourInsertFinal(1) & "," & sValChampsPourInsertFinal(2) & "," & sValChampsPourInsertFinal(3) & "," & sValChampsPourInsertFinal(4) & "," & sValChampsPourInsertFinal(5) & "," & sValChampsPourInsertFinal(6) & "," & sValChampsPourInsertFinal(7) & "," & sValChampsPourInsertFinal(8) & "," & sValChampsPourInsertFinal(9) & ")")

                    'Récupère le no seq de l'enregistrement inséré ci-dessus.
                    LectureFBReader(FbReaderNoSeq, "SELECT MAX(pipNoSeq) FROM PiecesProjets", Nothing)

                    ' The new row's key is taken as the highest pipNoSeq in the table right after
                    ' the insert, and it is used only to fill in the client below.
                    FbReaderNoSeq.Read()
                    iNoSeqEnregistrement = FbReaderNoSeq.GetValue(0)
                    FbReaderNoSeq.Close()

                    ' The client is copied from the linked project onto the row just inserted,
                    ' through pipNoProjet.
                    ExecuteQuery("UPDATE PiecesProjets SET pipNoClient = (SELECT pjNoClient FROM Projets WHERE pjNoSeq = pipNoProjet) WHERE pipNoSeq = " & iNoSeqEnregistrement.ToString)

                ElseIf sTypeImportation = "SPECIAL_PiecesETProjets" Then


                    'PIÈCES

                    'UNITÉ DE MESURE

                    If CheckApos(sValChampsPourInsert(3)) = "" Then
                        ' The combined mode first creates the part, then links it to the project.
                        ' The same unit, date and supplier rules as Pieces apply at indexes 3, 7
                        ' and 9.
                        sValChampsPourInsertFinal(3) = "0"
                    Else
                        sValChampsPourInsertFinal(3) = "(SELECT umNoSeq FROM UniteMesure WHERE umNomUnite = '" & CheckApos(sValChampsPourInsert(3)) & "')"
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'DATE MAJ PRIX

                    If sValChampsPourInsert(7) = "" Then
                        sValChampsPourInsertFinal(7) = "NULL"
                    Else
                        sValChampsPourInsertFinal(7) = FormatDateDBase(sValChampsPourInsert(7), "d")
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'FOURNISSEUR

                    If CheckApos(sValChampsPourInsert(9)) = "" Then
                        sValChampsPourInsertFinal(9) = "0"
                    Else
                        sValChampsPourInsertFinal(9) = "(SELECT foNoSeq FROM Fournisseurs WHERE foNom = '" & CheckApos(sValChampsPourInsert(9)) & "')"
                    End If

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'FORMAT VALEUR MONETAIRE

                    For i = 0 To 9
                        Select Case i
                            ' Quantities 0 to 2 and prices 6 and 8 are formatted once and reused:
                            ' 6 and 8 feed both piCout/piVendant and pipCoutUn/pipVendantUn.
                            Case 0, 1, 2, 6, 8
                                sValChampsPourInsertFinal(i) = FormatValMoneyDBase(sValChampsPourInsert(i))
                        End Select
                    Next i

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'FORMAT STRING

                    For i = 4 To 11
                        Select Case i
                            Case 4, 5, 10, 11
                                ' Part number, description, manufacturer and note, at indexes 4,
                                ' 5, 10 and 11, become quoted literals. The note is reused as
                                ' pipNote.
                                sValChampsPourInsertFinal(i) = "'" & CheckApos(sValChampsPourInsert(i)) & "'"
                        End Select
                    Next i

                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                    'INSERTION BASE DE DONNÉES

                    ExecuteQuery("INSERT INTO Pieces (piNoUniteMesure, piNumero, piDescription, piCout, piDateMAJPrix, piVendant, piNoFournisseurs, piManufacturier, piNote) VALUES(" & sValChampsPourInsertFinal(3) & "," & sValChampsPourInsertFinal(4) & "," & sValChampsPourInsertFinal(5) & "," & sValChampsPourInsertFinal(6) & "," & sValChampsPourInsertFinal(7) & "," & sValChampsPourInsertFinal(8) & "," & sValChampsPourInsertFinal(9) & "," & sValChampsPourInsertFinal(10) & "," & sValChampsPourInsertFinal(11) & ")")

                    'Récupère le no seq de l'enregistrement inséré ci-dessus.
                    LectureFBReader(FbReaderNoSeq, "SELECT MAX(piNoSeq) FROM Pieces", Nothing)

                    ' MAX(piNoSeq) is read back as the new part's key and inserted directly as
                    ' PIPNOPIECES in the next statement.
                    FbReaderNoSeq.Read()
                    iNoSeqEnregistrement = FbReaderNoSeq.GetValue(0)
                    FbReaderNoSeq.Close()

                    'PI. PROJET

                    ExecuteQuery("INSERT INTO PiecesProjets (pipNoProjet, PIPQTEPREVUE, PIPQTELivree, PIPQTERetournee, PIPNOPIECES, pipNote, pipCoutUn, pipVendantUn) VALUES(" & iNoProjetEnCours.ToString & "," & sValChampsPourInsertFinal(0) & "," & sValChampsPourInsertFinal(1) & "," & sValChampsPourInsertFinal(2) & "," & iNoSeqEnregistrement.ToString & "," & sValChampsPourInsertFinal(11) & "," & sValChampsPourInsertFinal(6) & "," & sValChampsPourInsertFinal(8) & ")")

                    'Récupère le no seq de l'enregistrement inséré ci-dessus.
                    LectureFBReader(FbReaderNoSeq, "SELECT MAX(pipNoSeq) FROM PiecesProjets", Nothing)

                    ' The key is read again, this time for the project row, so the client update
                    ' targets the row just inserted.
                    FbReaderNoSeq.Read()
                    iNoSeqEnregistrement = FbReaderNoSeq.GetValue(0)
                    FbReaderNoSeq.Close()

                    ' Same client copy as in the PiecesProjets mode, keyed by the new pipNoSeq.
                    ExecuteQuery("UPDATE PiecesProjets SET pipNoClient = (SELECT pjNoClient FROM Projets WHERE pjNoSeq = pipNoProjet) WHERE pipNoSeq = " & iNoSeqEnregistrement.ToString)

                End If

                ' Counts the rows inserted, which is the number reported in the final message.
                iNoEnregEnCours += 1

            End While

            ' The reader and connection are closed only after every row has been inserted.
            FbReader.Close()
            objConn.Close()

            ' Button2 is disabled after an import, so the same sheet cannot be imported again
            ' without another successful validation.
            msgVBEnregEnCours = MsgBox(iNoEnregEnCours.ToString & ml_string(1635, " enregistrements ont été importés avec succès! "), MsgBoxStyle.OkOnly, "SelsaTor").ToString
            Me.Button2.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Returns the 0-based position of the first sheet column whose name equals sNomChamps, or -1
    ''' when none matches. Empty or unset values and "N/D" always give -1, because the scan stops
    ''' before the "N/D" slot.
    ''' </summary>
    Public Function RetIndexChampsExcel(ByVal sNomChamps As String) As Integer
        Dim i As Integer

        ' -1 is the "not mapped" result that FillValChampsPourInsert turns into "", and that the
        ' Pieces part-number type check tests for.
        RetIndexChampsExcel = -1

        ' This local i shadows the class field, so calls made from inside the shared-counter loops
        ' do not move those loops.
        For i = 0 To NB_ChampsExcelEnCours - 1
            If sNomChampsExcel(i) = sNomChamps Then
                RetIndexChampsExcel = i
                Exit For
            End If
        Next i

    End Function

    ''' <summary>
    ''' Import: InsertionDBase(False) revalidates every row before inserting anything.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        InsertionDBase(False)
        Me.Button2.Enabled = False
    End Sub

    Private Sub btnSelImage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelImage2.Click

        Dim sCheminAcces As String = ""

        ' Clearing the name first means a cancelled dialog leaves "", which the next check treats
        ' as no selection.
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.ShowDialog()
        sCheminAcces = OpenFileDialog1.FileName

        ' Cancelling the dialog leaves the current file, sheet list and grid unchanged.
        If sCheminAcces = "" Then Exit Sub

        Me.Txt_Feuille2.Text = sCheminAcces

        ' Loading the file refills the sheet list and grid from the new path.
        ChargerFichier()

        Me.Button1.Enabled = True
        ' A newly chosen file must pass validation through Button1 before Button2 can import it.
        Me.Button2.Enabled = False

    End Sub

    ''' <summary>
    ''' Changing the sheet rebuilds the column list and resets every mapping selection in the grid.
    ''' </summary>
    Private Sub ComboBoxTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTables.SelectedIndexChanged
        RefreshGrid()
    End Sub

    Private Sub Frm_ImportExcel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form disposes itself once closed, so each import needs a new instance of the form.
        Me.Dispose()
    End Sub

    Private Sub Frm_ImportExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
