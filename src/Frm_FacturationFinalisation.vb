' Lets the user review the billing groups (one per client or one per project) prepared by
' Frm_FacturationAjoutModif, choose which time entries, expenses and parts to bill, and turn the
' ticked groups into invoices. Showing the form clears the FacturationEnCours flag in all three
' line tables, then sets it on every row the shared detail queries return, fills the group grid
' and selects its first row. Selecting a group stores its NoSeq and client in the public fields,
' rebuilds the sReqSelFacture filter, reloads the three detail grids and recomputes the totals.
' Each check-box edit or select-all button writes the AFacturer flag straight to the database and
' recomputes. btnOK inserts one Factures row per ticked group, attaches the flagged lines to it,
' advances the invoice counter, resets AFacturer to 1 everywhere and closes both billing forms.
Imports System.Data.OleDb
Imports TenTec.Windows.iGridLib
Public Class Frm_FacturationFinalisation

    ''' <summary>
    ''' SQL suffix starting with " AND " that is appended to the shared detail queries to keep only
    ''' the current group's lines. For example, when grouping by client with group NoSeq 42, it is "
    ''' AND clNoSeq = 42". It is set by UpdateNoFactureEnCours and by CalculMontants, and the three
    ''' detail refresh methods read it, so one of those two must run before them.
    ''' </summary>
    Dim sReqSelFacture As String = ""

    ''' <summary>
    ''' Tax rates as percentages (5 means 5%) and the tax calculation mode of the current group's
    ''' client. CalculMontants fills them from the Clients row, and btnOK writes them into the new
    ''' Factures row. They keep their previous values when CalculMontants finds no client row.
    ''' </summary>
    Public pTaxe1PCT As Double = 0
    Public pTaxe2PCT As Double = 0
    Public pModeCalculTaxe As Double = 0

    ''' <summary>
    ''' NoSeq of the selected group row. It is a client or a project key depending on
    ''' lGroupeParClientOuProjet, not a Factures key.
    ''' </summary>
    Public lNoSeqFactureEnCours As Long
    ''' <summary>
    ''' Client of the selected group row. CalculMontants reads the tax settings from this Clients
    ''' row, whatever lNoFacture it is given.
    ''' </summary>
    Public lNoSeqClientEnCours As Long


    Private Sub Frm_FacturationFinalisation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Reloads the expense grid from the shared expense query narrowed by sReqSelFacture. The
    ''' layout below addresses columns 0 to 9 by position, so the query must return them in the
    ''' order the headers name: flag, date, quantity, expense, reference, subtotal, tax 1, tax 2,
    ''' total, NoSeq.
    ''' </summary>
    Public Sub RefreshIGridCompilDepenses(Optional ByVal SelectAll As Integer = 1)

        Dim DTViewDetailDepenses1 As New DataTable
        FillDataGrid(DTViewDetailDepenses1, Frm_FacturationAjoutModif.sReqDetailDepenses & sReqSelFacture)

        Me.IGridDepenses.FillWithData(DTViewDetailDepenses1)

        With IGridDepenses
            .SelectionMode = iGSelectionMode.MultiExtended
            .RowMode = True
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.MultipleRows
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.SingleRow
            .ReadOnly = False

            ' Column 0 becomes a one-click check box showing depAFacturer. It is the only column
            ' left editable, so IGridDepenses_AfterCommitEdit only ever fires for it.
            .Header.Cells(0, 0).Value = ""
            .Cols(0).CellStyle.Type = iGCellType.Check
            .Cols(0).CellStyle.SingleClickEdit = iGBool.True
            .Cols(0).Key = "Col0"

            .Header.Cells(0, 1).Value = ml_string(468, "Date")
            .Header.Cells(0, 1).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(1).CellStyle.ReadOnly = iGBool.True
            .Cols(1).CellStyle.FormatString = "{0:d}"
            .Cols(1).Key = "Col1"

            .Header.Cells(0, 2).Value = ml_string(1280, "Qté.")
            .Header.Cells(0, 2).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(2).CellStyle.ReadOnly = iGBool.True

            .Header.Cells(0, 3).Value = ml_string(1098, "Dépense")
            .Header.Cells(0, 3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(3).CellStyle.ReadOnly = iGBool.True
            .Cols(3).Key = "Col2"

            .Header.Cells(0, 4).Value = ml_string(635, "Référence")
            .Header.Cells(0, 4).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(4).CellStyle.ReadOnly = iGBool.True
            .Cols(4).Key = "Col3"

            ' Column 5 is the line subtotal. CalculMontants sums the same ordinal from the raw
            ' query, so its position must stay in step with this grid.
            .Header.Cells(0, 5).Value = ml_string(1087, "Sous-total")
            .Header.Cells(0, 5).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(5).CellStyle.ReadOnly = iGBool.True
            .Cols(5).CellStyle.FormatString = "{0:C}"
            .Cols(5).Key = "STDepenses"

            .Header.Cells(0, 6).Value = ml_string(1037, "Taxe #1")
            .Header.Cells(0, 6).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(6).CellStyle.ReadOnly = iGBool.True
            .Cols(6).CellStyle.FormatString = "{0:C}"
            .Cols(6).Key = "Col5"

            .Header.Cells(0, 7).Value = ml_string(1034, "Taxe #2")
            .Header.Cells(0, 7).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(7).CellStyle.ReadOnly = iGBool.True
            .Cols(7).CellStyle.FormatString = "{0:C}"
            .Cols(7).Key = "Col6"

            .Header.Cells(0, 8).Value = ml_string(1020, "Total")
            .Header.Cells(0, 8).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(8).CellStyle.ReadOnly = iGBool.True
            .Cols(8).CellStyle.FormatString = "{0:C}"
            .Cols(8).Key = "Col7"

            ' Column 9 carries depNoSeq under the key ColNoSeq. The edit handler and the
            ' select-all buttons use it to address the database row, and UpdateFacturationEnCours
            ' reads the same ordinal from the query.
            .Header.Cells(0, 9).Value = "NoSeq"
            .Cols(9).CellStyle.ReadOnly = iGBool.True
            .Cols(9).Key = "ColNoSeq"

            .Cols(0).Width = 17
            .Cols(1).Width = 75
            .Cols(2).Width = 50
            .Cols(3).Width = 265
            .Cols(4).Width = 180
            .Cols(5).Width = 100
            .Cols(6).Width = 75
            .Cols(7).Width = 75
            .Cols(8).Width = 100
            .Cols("ColNoSeq").Visible = False


        End With


    End Sub

    ''' <summary>
    ''' Same layout and column rules as the expense grid, applied to project parts from
    ''' sReqDetailPieces. Here column 9 holds pipNoSeq and column 0 mirrors pipAFacturer.
    ''' </summary>
    Public Sub RefreshIGridCompilPieces(Optional ByVal SelectAll As Integer = 1)

        Dim DTViewDetailPieces1 As New DataTable
        FillDataGrid(DTViewDetailPieces1, Frm_FacturationAjoutModif.sReqDetailPieces & sReqSelFacture)

        Trace.WriteLine(Frm_FacturationAjoutModif.sReqDetailPieces & sReqSelFacture)

        Me.IGridPieces.FillWithData(DTViewDetailPieces1)

        With IGridPieces
            .SelectionMode = iGSelectionMode.MultiExtended
            .RowMode = True
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.MultipleRows
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.SingleRow
            .ReadOnly = False

            .Header.Cells(0, 0).Value = ""
            .Cols(0).CellStyle.Type = iGCellType.Check
            .Cols(0).CellStyle.SingleClickEdit = iGBool.True
            .Cols(0).Key = "Col0"

            .Header.Cells(0, 1).Value = ml_string(468, "Date")
            .Header.Cells(0, 1).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(1).CellStyle.ReadOnly = iGBool.True
            .Cols(1).CellStyle.FormatString = "{0:d}"
            .Cols(1).Key = "Col1"

            .Header.Cells(0, 2).Value = ml_string(1280, "Qté.")
            .Header.Cells(0, 2).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(2).CellStyle.ReadOnly = iGBool.True

            .Header.Cells(0, 3).Value = ml_string(1581, "Pièce")
            .Header.Cells(0, 3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(3).CellStyle.ReadOnly = iGBool.True
            .Cols(3).Key = "Col2"

            .Header.Cells(0, 4).Value = ml_string(1673, "Référence (interne/client)")
            .Header.Cells(0, 4).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(4).CellStyle.ReadOnly = iGBool.True
            .Cols(4).Key = "Col3"

            .Header.Cells(0, 5).Value = ml_string(1087, "Sous-total")
            .Header.Cells(0, 5).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(5).CellStyle.ReadOnly = iGBool.True
            .Cols(5).CellStyle.FormatString = "{0:C}"
            .Cols(5).Key = "STPieces"

            .Header.Cells(0, 6).Value = ml_string(1037, "Taxe #1")
            .Header.Cells(0, 6).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(6).CellStyle.ReadOnly = iGBool.True
            .Cols(6).CellStyle.FormatString = "{0:C}"
            .Cols(6).Key = "Col5"

            .Header.Cells(0, 7).Value = ml_string(1034, "Taxe #2")
            .Header.Cells(0, 7).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(7).CellStyle.ReadOnly = iGBool.True
            .Cols(7).CellStyle.FormatString = "{0:C}"
            .Cols(7).Key = "Col6"

            .Header.Cells(0, 8).Value = ml_string(1020, "Total")
            .Header.Cells(0, 8).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(8).CellStyle.ReadOnly = iGBool.True
            .Cols(8).CellStyle.FormatString = "{0:C}"
            .Cols(8).Key = "Col7"

            .Header.Cells(0, 9).Value = "NoSeq"
            .Cols(9).CellStyle.ReadOnly = iGBool.True
            .Cols(9).Key = "ColNoSeq"

            .Cols(0).Width = 17
            .Cols(1).Width = 75
            .Cols(2).Width = 50
            .Cols(3).Width = 265
            .Cols(4).Width = 180
            .Cols(5).Width = 100
            .Cols(6).Width = 75
            .Cols(7).Width = 75
            .Cols(8).Width = 100
            .Cols("ColNoSeq").Visible = False


        End With


    End Sub

    ''' <summary>
    ''' Same pattern for time entries. Column 2 is the employee, column 3 the activity and column 4
    ''' the duration. Column 5 is still the subtotal and column 9 is etNoSeq, which CalculMontants
    ''' and UpdateFacturationEnCours rely on by ordinal.
    ''' </summary>
    Public Sub RefreshIGridCompilTemps(Optional ByVal SelectAll As Integer = 1)

        Dim DTViewDetailTemps1 As New DataTable
        Trace.WriteLine(Frm_FacturationAjoutModif.sReqDetailTemps & sReqSelFacture)
        FillDataGrid(DTViewDetailTemps1, Frm_FacturationAjoutModif.sReqDetailTemps & sReqSelFacture)

        Me.IGridTemps.FillWithData(DTViewDetailTemps1)

        With IGridTemps
            .SelectionMode = iGSelectionMode.MultiExtended
            .RowMode = True
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.MultipleRows
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.SingleRow
            .ReadOnly = False

            .Header.Cells(0, 0).Value = ""
            .Cols(0).CellStyle.Type = iGCellType.Check
            .Cols(0).CellStyle.SingleClickEdit = iGBool.True
            .Cols(0).Key = "Col0"

            .Header.Cells(0, 1).Value = ml_string(468, "Date")
            .Header.Cells(0, 1).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(1).CellStyle.ReadOnly = iGBool.True
            .Cols(1).CellStyle.FormatString = "{0:d}"
            .Cols(1).Key = "Col1"

            .Header.Cells(0, 2).Value = ml_string(506, "Employé")
            .Header.Cells(0, 2).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(2).CellStyle.ReadOnly = iGBool.True
            .Cols(2).Key = "Col2"

            .Header.Cells(0, 3).Value = ml_string(483, "Activité")
            .Header.Cells(0, 3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(3).CellStyle.ReadOnly = iGBool.True
            .Cols(3).Key = "Col3"

            .Header.Cells(0, 4).Value = ml_string(599, "Durée")
            .Header.Cells(0, 4).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(4).CellStyle.ReadOnly = iGBool.True
            ' Duration is shown with two decimals, so 1.5 hours displays as 1.50.
            .Cols(4).CellStyle.FormatString = "{0:n2}"
            .Cols(4).Key = "Col4"

            .Header.Cells(0, 5).Value = ml_string(1087, "Sous-total")
            .Header.Cells(0, 5).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(5).CellStyle.ReadOnly = iGBool.True
            .Cols(5).CellStyle.FormatString = "{0:C}"
            .Cols(5).Key = "STTemps"

            .Header.Cells(0, 6).Value = ml_string(1037, "Taxe #1")
            .Header.Cells(0, 6).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(6).CellStyle.ReadOnly = iGBool.True
            .Cols(6).CellStyle.FormatString = "{0:C}"
            .Cols(6).Key = "Col6"

            .Header.Cells(0, 7).Value = ml_string(1034, "Taxe #2")
            .Header.Cells(0, 7).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(7).CellStyle.ReadOnly = iGBool.True
            .Cols(7).CellStyle.FormatString = "{0:C}"
            .Cols(7).Key = "Col7"

            .Header.Cells(0, 8).Value = ml_string(1020, "Total")
            .Header.Cells(0, 8).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(8).CellStyle.ReadOnly = iGBool.True
            .Cols(8).CellStyle.FormatString = "{0:C}"
            .Cols(8).Key = "Col8"

            .Header.Cells(0, 9).Value = "NoSeq"
            .Cols(9).CellStyle.ReadOnly = iGBool.True
            .Cols(9).Key = "ColNoSeq"

            .Cols(0).Width = 17
            .Cols(1).Width = 75
            .Cols(2).Width = 170
            .Cols(3).Width = 250
            .Cols(4).Width = 75
            .Cols(5).Width = 100
            .Cols(6).Width = 75
            .Cols(7).Width = 75
            .Cols(8).Width = 100
            .Cols("ColNoSeq").Visible = False

        End With

    End Sub

    ''' <summary>
    ''' Lists every billing group from sReqFactures with no sReqSelFacture filter, one row per
    ''' candidate invoice.
    ''' </summary>
    Public Sub RefreshIGridCompilFactures(Optional ByVal SelectAll As Integer = 1)

        Dim DTViewFactures1 As New DataTable
        FillDataGrid(DTViewFactures1, Frm_FacturationAjoutModif.sReqFactures)
        Trace.WriteLine(Frm_FacturationAjoutModif.sReqFactures)

        Me.IGridFactures.FillWithData(DTViewFactures1)

        With IGridFactures
            .SelectionMode = iGSelectionMode.MultiExtended
            .RowMode = True
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.MultipleRows
            .RowSelectionInCellMode = iGRowSelectionInCellModeTypes.SingleRow
            .ReadOnly = False

            ' The tick in column 0 is kept only in the grid. btnOK reads it to decide which groups
            ' become invoices, and nothing writes it to the database.
            .Header.Cells(0, 0).Value = ""
            .Cols(0).CellStyle.Type = iGCellType.Check
            .Cols(0).CellStyle.SingleClickEdit = iGBool.True
            .Cols(0).Key = "Col0"

            .Header.Cells(0, 1).Value = ml_string(497, "Client")
            .Header.Cells(0, 1).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(1).CellStyle.ReadOnly = iGBool.True
            .Cols(1).Key = "Col1"

            .Header.Cells(0, 2).Value = ml_string(587, "Projet")
            .Header.Cells(0, 2).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(2).CellStyle.ReadOnly = iGBool.True
            .Cols(2).Key = "Col2"

            .Header.Cells(0, 3).Value = ml_string(1256, "Référence interne")
            .Header.Cells(0, 3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            .Cols(3).CellStyle.ReadOnly = iGBool.True
            .Cols(3).Key = "Col3"

            ' Hidden key columns: column 4 is the group's client, used for tax settings and
            ' contact details, and column 5 is the group key itself, either a client or a project.
            .Header.Cells(0, 4).Value = "clNoSeq"
            .Cols(4).CellStyle.ReadOnly = iGBool.True
            .Cols(4).Key = "NoSeqClient"

            .Header.Cells(0, 5).Value = "NoSeq"
            .Cols(5).CellStyle.ReadOnly = iGBool.True
            .Cols(5).Key = "ColNoSeq"

            .Cols(0).Width = 17
            .Cols(1).Width = 200
            .Cols(2).Width = 369
            .Cols(3).Width = 130
            .Cols("NoSeqClient").Visible = False
            .Cols("ColNoSeq").Visible = False

        End With

    End Sub

    ''' <summary>
    ''' Ticking a group changes no line flags, so only the totals of the current group are
    ''' recomputed.
    ''' </summary>
    Private Sub IGridFactures_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridFactures.AfterCommitEdit
        CalculMontants(Me.lNoSeqFactureEnCours)
    End Sub

    Private Sub IGridFactures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGridFactures.Click
    End Sub

    ''' <summary>
    ''' Copies the first selected group's keys into the public fields and builds sReqSelFacture from
    ''' them. The filter column is clNoSeq when grouping by client (1) and pjNoSeq when grouping by
    ''' project (2).
    ''' </summary>
    Public Sub UpdateNoFactureEnCours()

        If Me.IGridFactures.SelectedRows.Count > 0 Then
            Me.lNoSeqFactureEnCours = CLng(Me.IGridFactures.SelectedRows(0).Cells("ColNoSeq").Value)
            Me.lNoSeqClientEnCours = CLng(Me.IGridFactures.SelectedRows(0).Cells("NoSeqClient").Value)

            ' A grouping value other than 1 or 2 leaves the previous filter in place.
            If Frm_FacturationAjoutModif.lGroupeParClientOuProjet = 1 Then
                Me.sReqSelFacture = " AND clNoSeq = " & Me.lNoSeqFactureEnCours.ToString
            ElseIf Frm_FacturationAjoutModif.lGroupeParClientOuProjet = 2 Then
                Me.sReqSelFacture = " AND pjNoSeq = " & Me.lNoSeqFactureEnCours.ToString
            End If
        Else
            ' With no selected row, the filter becomes a fixed clNoSeq value and the current keys
            ' keep their previous values.
            Me.sReqSelFacture = " AND clNoSeq = 9999999"
        End If

    End Sub
    ''' <summary>
    ''' The order matters here: the keys and filter are updated first, so the three grids and the
    ''' totals all load the newly selected group.
    ''' </summary>
    Private Sub IGridFactures_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGridFactures.SelectionChanged

        UpdateNoFactureEnCours()

        RefreshIGridCompilTemps()


        RefreshIGridCompilDepenses()


        RefreshIGridCompilPieces()

        CalculMontants(Me.lNoSeqFactureEnCours)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub GroupBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox1.Paint

    End Sub

    ''' <summary>
    ''' Valeur 0 clears the in-progress flag on every row of the three tables. Any other value is
    ''' written only onto the rows returned by the unfiltered detail queries, one UPDATE per row,
    ''' using column 9 (the NoSeq) as the key.
    ''' </summary>
    Public Sub UpdateFacturationEnCours(Optional ByVal Valeur As Integer = 1)
        Dim drTheDataReader As OleDb.OleDbDataReader = Nothing

        If Valeur = 0 Then
            ExecuteQuery("UPDATE EnregTemps SET etFacturationEnCours = 0")
            ExecuteQuery("UPDATE Depenses SET depFacturationEnCours = 0")
            ExecuteQuery("UPDATE PiecesProjets SET pipFacturationEnCours = 0")


        Else

            ' No sReqSelFacture is appended here, so all groups' lines are marked, not just the
            ' selected one. btnOK later only attaches lines that carry flag 1.
            LectureFBReader(drTheDataReader, Frm_FacturationAjoutModif.sReqDetailTemps, Nothing)
            Do While drTheDataReader.Read()
                ExecuteQuery("UPDATE EnregTemps SET etFacturationEnCours = " & Valeur.ToString & " WHERE etNoSeq = " & drTheDataReader.GetValue(9).ToString)

            Loop
            drTheDataReader.Close()

            LectureFBReader(drTheDataReader, Frm_FacturationAjoutModif.sReqDetailDepenses, Nothing)
            Do While drTheDataReader.Read()
                ExecuteQuery("UPDATE Depenses SET depFacturationEnCours = " & Valeur.ToString & " WHERE depNoSeq = " & drTheDataReader.GetValue(9).ToString)

            Loop
            drTheDataReader.Close()

            LectureFBReader(drTheDataReader, Frm_FacturationAjoutModif.sReqDetailPieces, Nothing)
            Do While drTheDataReader.Read()
                ExecuteQuery("UPDATE PiecesProjets SET pipFacturationEnCours = " & Valeur.ToString & " WHERE pipNoSeq = " & drTheDataReader.GetValue(9).ToString)
            Loop
            drTheDataReader.Close()


        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the filter from lNoFacture and then sums the billable lines of that group. It then
    ''' asks the database to compute both taxes for the client in lNoSeqClientEnCours, fills the
    ''' amount labels, and stores the rates and mode in the p fields. A zero or negative lNoFacture
    ''' uses the fixed clNoSeq filter.
    ''' </summary>
    Public Sub CalculMontants(Optional ByVal lNoFacture As Long = 0)

        Dim dTotalTemps As Double
        Dim dTotalDepenses As Double
        Dim dTotalPieces As Double

        Dim dTempsTaxe1 As Double
        Dim dTempsTaxe2 As Double
        Dim sTaxe1PCTExpression As String = ""
        Dim sTaxe1Expression As String = ""
        Dim sTaxe2Expression As String = ""
        Dim sModeCalculTaxe As String = ""
        Dim sTaxe2PCTExpression As String = ""
        Dim drTheDataReader As OleDb.OleDbDataReader = Nothing

        If lNoFacture > 0 Then
            If Frm_FacturationAjoutModif.lGroupeParClientOuProjet = 1 Then
                Me.sReqSelFacture = " AND clNoSeq = " & lNoFacture.ToString
            ElseIf Frm_FacturationAjoutModif.lGroupeParClientOuProjet = 2 Then
                Me.sReqSelFacture = " AND pjNoSeq = " & lNoFacture.ToString
            End If
        Else
            Me.sReqSelFacture = " AND clNoSeq = 9999999"
        End If

        '*** Calcul des totaux de temps, dépenses et pièces projets
        '*** Utiliser le mode de calcul de taxe du client

        Dim MyDSConnection As New System.Data.OleDb.OleDbConnection(ConnStr)

        ' Only lines with AFacturer = 1 are summed, and column 5 is the subtotal. Unticking a line
        ' in a grid therefore removes it from these totals on the next call.
        LectureFBReader(drTheDataReader, Frm_FacturationAjoutModif.sReqDetailTemps & " AND etAFacturer = 1" & Me.sReqSelFacture, MyDSConnection)
        Do While drTheDataReader.Read()
            dTotalTemps = dTotalTemps + drTheDataReader.GetValue(5)
        Loop
        drTheDataReader.Close()
        MyDSConnection.Close()

        LectureFBReader(drTheDataReader, Frm_FacturationAjoutModif.sReqDetailDepenses & " AND depAFacturer = 1" & Me.sReqSelFacture, Nothing)
        Do While drTheDataReader.Read()
            dTotalDepenses = dTotalDepenses + drTheDataReader.GetValue(5)
        Loop
        drTheDataReader.Close()


        LectureFBReader(drTheDataReader, Frm_FacturationAjoutModif.sReqDetailPieces & " AND pipAFacturer = 1" & Me.sReqSelFacture, Nothing)
        Do While drTheDataReader.Read()
            dTotalPieces = dTotalPieces + drTheDataReader.GetValue(5)
        Loop
        drTheDataReader.Close()

        ' These label texts are not just display: btnOK reads them back through
        ' FormatValMoneyDBase as the invoice's time, parts and expense amounts.
        lblMontantTemps.Text = Format(CDbl(dTotalTemps), "c")
        lblMontantDepenses.Text = Format(CDbl(dTotalDepenses), "c")
        lblMontantPieces.Text = Format(CDbl(dTotalPieces), "c")
        lblSousTotal.Text = Format(CDbl(dTotalTemps + dTotalDepenses + dTotalPieces), "c")

        '*** Calcul du total pour la facture


        sTaxe1PCTExpression = "(CAST(CASE clTaxeUtilise1 WHEN 0 THEN " & FormatValMoneyDBase(gTaxe1).ToString & _
        " ELSE clTaxe1 END AS NUMERIC(15,4)) / 100 )"

        ' Each rate uses the global gTaxe value when the client's clTaxeUtilise flag is 0 and the
        ' client's own rate otherwise. The result is cast to NUMERIC(15,4) and divided by 100, so
        ' a rate of 5 becomes 0.05.
        sTaxe2PCTExpression = "(CAST(CASE clTaxeUtilise2 WHEN 0 THEN " & FormatValMoneyDBase(gTaxe2).ToString & _
        " ELSE clTaxe2 END AS NUMERIC(15,4)) / 100 )"

        ' The mode likewise falls back to gModeCalculTaxe when clModeCalculTaxeUtilise is 0.
        sModeCalculTaxe = "(CASE clModeCalculTaxeUtilise WHEN 0 THEN " & gModeCalculTaxe.ToString & _
        " ELSE clModeCalculTaxe END)"

        ' The sum of the three totals is embedded as a literal in the SQL, so the database only
        ' multiplies it by the client's rates.
        sTaxe1Expression = "( " & sTaxe1PCTExpression & " * " & _
        FormatValMoneyDBase(dTotalTemps + dTotalDepenses + dTotalPieces) & ")"

        ' In mode 0, tax 2 applies to the subtotal alone. In mode 1, it applies to the subtotal
        ' plus tax 1. For a subtotal of 200 with rates of 5% and 8%: tax 1 is 10, tax 2 is 16 in
        ' mode 0 or (200 + 10) × 0.08 = 16.80 in mode 1. Only modes 0 and 1 have a branch.
        sTaxe2Expression = "(CASE " & sModeCalculTaxe & " WHEN 0 THEN ( " & sTaxe2PCTExpression & " * " & FormatValMoneyDBase(dTotalTemps + dTotalDepenses + dTotalPieces) & ") " & _
                                "WHEN 1 THEN ((" & FormatValMoneyDBase(dTotalTemps + dTotalDepenses + dTotalPieces) & " + " & sTaxe1Expression & ") * " & sTaxe2PCTExpression & ") END)"


        ' Taxes are computed by the database against one Clients row, the one in
        ' lNoSeqClientEnCours, which UpdateNoFactureEnCours sets from the selected invoice row
        ' and btnOK sets from each ticked row.
        ' lNoFacture only affects the line filter.
        LectureFBReader(drTheDataReader, "SELECT " & sTaxe1Expression & " AS Taxe1, " & sTaxe2Expression & " AS Taxe2, " & sTaxe1PCTExpression & " AS Taxe1PCT, " & sTaxe2PCTExpression & " AS Taxe2PCT, " & sModeCalculTaxe & " AS ModeCalculTaxe FROM Clients WHERE clNoSeq = " & Me.lNoSeqClientEnCours.ToString, Nothing)

        ' If no Clients row matches, both taxes stay 0 for the labels, while the p fields keep
        ' their earlier values.
        If drTheDataReader.Read Then
            dTempsTaxe1 = drTheDataReader.GetValue(0)
            dTempsTaxe2 = drTheDataReader.GetValue(1)
            ' The rates come back as fractions and are multiplied back to percentages, so 0.05 is
            ' stored as 5.
            Me.pTaxe1PCT = drTheDataReader.GetValue(2) * 100
            Me.pTaxe2PCT = drTheDataReader.GetValue(3) * 100
            Me.pModeCalculTaxe = drTheDataReader.GetValue(4)
        End If
        drTheDataReader.Close()

        lblTaxe1.Text = Format(CDbl(dTempsTaxe1), "c")
        lblTaxe2.Text = Format(CDbl(dTempsTaxe2), "c")

        lblAffTaxe1.Text = gLabelTaxe1
        lblAffTaxe2.Text = gLabelTaxe2

        ' Grand total is the three subtotals plus both taxes. In the mode 1 example above, that is
        ' 200 + 10 + 16.80 = 226.80.
        lblTotal.Text = Format(CDbl(dTempsTaxe1 + dTempsTaxe2 + dTotalTemps + dTotalDepenses + dTotalPieces), "c")

    End Sub

    ''' <summary>
    ''' Writes the committed check-box value of column 0 into etAFacturer for the row's etNoSeq,
    ''' then recomputes so the labels reflect the change at once.
    ''' </summary>
    Private Sub IGridTemps_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridTemps.AfterCommitEdit
        ExecuteQuery("UPDATE EnregTemps SET etAFacturer = " & IGridTemps.Rows(e.RowIndex).Cells(e.ColIndex).Value.ToString & " WHERE etNoSeq = " & IGridTemps.Rows(e.RowIndex).Cells("ColNoSeq").Value.ToString)
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    Private Sub IGridDepenses_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridDepenses.AfterCommitEdit

        ExecuteQuery("UPDATE Depenses SET depAFacturer = " & IGridDepenses.Rows(e.RowIndex).Cells(e.ColIndex).Value.ToString & " WHERE depNoSeq = " & IGridDepenses.Rows(e.RowIndex).Cells("ColNoSeq").Value.ToString)
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    Private Sub IGridPieces_AfterCommitEdit(ByVal sender As Object, ByVal e As TenTec.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridPieces.AfterCommitEdit

        ExecuteQuery("UPDATE PiecesProjets SET pipAFacturer = " & IGridPieces.Rows(e.RowIndex).Cells(e.ColIndex).Value.ToString & " WHERE pipNoSeq = " & IGridPieces.Rows(e.RowIndex).Cells("ColNoSeq").Value.ToString)
        CalculMontants(Me.lNoSeqFactureEnCours)
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Marks every time entry shown in the grid as billable. The grid is re-queried afterwards so
    ''' the check boxes show the values now stored in the database.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Integer

        For i = 0 To IGridTemps.Rows.Count - 1
            ExecuteQuery("UPDATE EnregTemps SET etAFacturer = 1 WHERE etNoSeq = " & IGridTemps.Rows(i).Cells("ColNoSeq").Value.ToString)
        Next

        RefreshIGridCompilTemps()
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    ''' <summary>
    ''' Same as Button2 but clears etAFacturer for every time entry shown, which takes them all out
    ''' of the totals.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer

        For i = 0 To IGridTemps.Rows.Count - 1
            ExecuteQuery("UPDATE EnregTemps SET etAFacturer = 0 WHERE etNoSeq = " & IGridTemps.Rows(i).Cells("ColNoSeq").Value.ToString)
        Next

        RefreshIGridCompilTemps()
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    ''' <summary>
    ''' Marks every expense shown as billable, then reloads the grid and the totals.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer

        For i = 0 To IGridDepenses.Rows.Count - 1
            ExecuteQuery("UPDATE Depenses SET depAFacturer = 1 WHERE depNoSeq = " & IGridDepenses.Rows(i).Cells("ColNoSeq").Value.ToString)
        Next

        RefreshIGridCompilDepenses()
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    ''' <summary>
    ''' Clears depAFacturer for every expense shown, then reloads the grid and the totals.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer

        For i = 0 To IGridDepenses.Rows.Count - 1
            ExecuteQuery("UPDATE Depenses SET depAFacturer = 0 WHERE depNoSeq = " & IGridDepenses.Rows(i).Cells("ColNoSeq").Value.ToString)
        Next

        RefreshIGridCompilDepenses()
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    Private Sub IGridTemps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGridTemps.Click

    End Sub

    ''' <summary>
    ''' Puts AFacturer back to 1 on every row of all three tables, discarding the user's unticks.
    ''' This is also the state btnOK leaves behind.
    ''' </summary>
    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        ExecuteQuery("UPDATE Depenses SET depAFacturer = 1")
        ExecuteQuery("UPDATE PiecesProjets SET pipAFacturer = 1")
        ExecuteQuery("UPDATE EnregTemps SET etAFacturer = 1")
    End Sub

    ''' <summary>
    ''' Creates one invoice per ticked group, in grid order. Each invoice takes the current
    ''' lProchainNoFacture as its number and gets the matching flagged lines attached. Afterwards
    ''' the counter is saved, the flags are reset and the forms are closed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim drTheDataReader As OleDb.OleDbDataReader = Nothing

        Dim i As Integer
        Dim lNoSeqFacture As Long = 0

        Dim sCLContact As String
        Dim sCLTel1 As String
        Dim sCLTel2 As String
        Dim sCLFax As String
        Dim sCLCourriel As String
        Dim sCLNom As String

        Dim sNoProjet As String

        sCLContact = ""
        sCLTel1 = ""
        sCLTel2 = ""
        sCLFax = ""
        sCLCourriel = ""
        sCLNom = ""

        For i = 0 To Me.IGridFactures.Rows.Count - 1
            ' A tick cell that was never set holds DBNull, so it is checked first. Only a value of
            ' 1 selects the group.
            If Not IGridFactures.Rows(i).Cells(0).Value Is DBNull.Value Then
                If IGridFactures.Rows(i).Cells(0).Value = 1 Then

                    ' When grouping by client the invoice has no project (0). When grouping by
                    ' project, the group key is the project.
                    If Frm_FacturationAjoutModif.lGroupeParClientOuProjet = 1 Then
                        sNoProjet = "0"
                    Else
                        sNoProjet = CStr(IGridFactures.Rows(i).Cells("ColNoSeq").Value)

                    End If

                    ' This call must come before the insert. It refills the amount labels and the
                    ' p tax fields for this row's group, which the INSERT below reads. It also
                    ' leaves sReqSelFacture pointing at this row. The taxes follow this row's client.
                    Me.lNoSeqClientEnCours = CLng(IGridFactures.Rows(i).Cells("NoSeqClient").Value)
                    CalculMontants(IGridFactures.Rows(i).Cells("ColNoSeq").Value)

                    ' Copies the client's contact details onto the invoice. Each value is quoted
                    ' and passed through CheckApos, and a NULL column becomes ''.
                    LectureFBReader(drTheDataReader, "SELECT CLContact, CLTel1, CLTel2, CLFax, CLCourriel, CLNom FROM Clients WHERE clNoSeq = " & IGridFactures.Rows(i).Cells("NoSeqClient").Value.ToString, mConn2)
                    drTheDataReader.Read()
                    sCLContact = "'" & CheckApos(If(drTheDataReader.IsDBNull(0), "", drTheDataReader.GetString(0))) & "'"
                    sCLTel1 = "'" & CheckApos(If(drTheDataReader.IsDBNull(1), "", drTheDataReader.GetString(1))) & "'"
                    sCLTel2 = "'" & CheckApos(If(drTheDataReader.IsDBNull(2), "", drTheDataReader.GetString(2))) & "'"
                    sCLFax = "'" & CheckApos(If(drTheDataReader.IsDBNull(3), "", drTheDataReader.GetString(3))) & "'"
                    sCLCourriel = "'" & CheckApos(If(drTheDataReader.IsDBNull(4), "", drTheDataReader.GetString(4))) & "'"
                    sCLNom = "'" & CheckApos(If(drTheDataReader.IsDBNull(5), "", drTheDataReader.GetString(5))) & "'"

                    drTheDataReader.Close()
                    mConn2.Close()

                    ' The amounts and rates come from the labels and p fields that CalculMontants
                    ' has just filled for this group. The date is today, the number is
                    ' lProchainNoFacture and the status is lNoEtatParDefaut.
                    ExecuteQuery("INSERT INTO Factures (FAMODEINSERTIONTAUXFACTURATION, faCreeParOrdi, faCLContact, faCLTel1, faCLTel2, faCLFax, faCLCourriel, faCLNom" & _
                    ", faNoClient, faNoProjet, faEtat, faDate, faTaxe1, faTaxe2, faModeCalculTaxe" & _
                    ", faNumero, faNote, faVendantTemps, FAVENDANTPIECESPROJETS, faVendantDepenses, faCustRef, faInternalRef, faTerm) VALUES(" & gModeInsertionTauxFacturation _
                    & ", '" & CheckApos(ComputerUserName) & "', " & _
                    sCLContact & ", " & _
                    sCLTel1 & ", " & _
                    sCLTel2 & ", " & _
                    sCLFax & ", " & _
                    sCLCourriel & ", " & _
                    sCLNom & ", " & _
                    IGridFactures.Rows(i).Cells("NoSeqClient").Value.ToString & ", " & _
                    sNoProjet & ", " & _
                    Frm_FacturationAjoutModif.lNoEtatParDefaut.ToString & ", " & _
                    FormatDateDBase(Now.Date, "") & ", " & _
                    FormatValMoneyDBase(Me.pTaxe1PCT) & ", " & _
                        FormatValMoneyDBase(Me.pTaxe2PCT) & ", " & _
                        FormatValMoneyDBase(Me.pModeCalculTaxe) & ", " & _
                        Frm_FacturationAjoutModif.lProchainNoFacture.ToString & ", " & _
                        "'', " & _
                        FormatValMoneyDBase(Me.lblMontantTemps.Text) & ", " & _
                        FormatValMoneyDBase(Me.lblMontantPieces.Text) & ", " & _
                        FormatValMoneyDBase(Me.lblMontantDepenses.Text) & ", '', '" & _
                        CheckApos(Frm_FacturationAjoutModif.sReferenceInterne) & "', '' )")

                    ' The highest faNoSeq is read back and taken as the key of the invoice just
                    ' inserted.
                    LectureFBReader(drTheDataReader, "SELECT MAX(faNoSeq) FROM Factures", Nothing)
                    drTheDataReader.Read()
                    lNoSeqFacture = drTheDataReader.GetValue(0)
                    drTheDataReader.Close()

                    ' Only lines that are in progress, ticked and not yet on an invoice (NoFacture
                    ' = 0) are attached. The NoFacture = 0 condition keeps a line from moving onto
                    ' a second invoice. The group key is matched against the client column or the
                    ' project column depending on the grouping mode.
                    If Frm_FacturationAjoutModif.lGroupeParClientOuProjet = 1 Then
                        ExecuteQuery("UPDATE EnregTemps SET etNofacture = " & lNoSeqFacture & _
                                    " WHERE etFacturationEnCours = 1 AND etAFacturer = 1 AND etNoFacture = 0 AND etNoClient = " & IGridFactures.Rows(i).Cells("ColNoSeq").Value.ToString)
                        ExecuteQuery("UPDATE Depenses SET depNofacture = " & lNoSeqFacture & _
                                    " WHERE depFacturationEnCours = 1 AND depAFacturer = 1 AND depNoFacture = 0 AND depNoClient = " & IGridFactures.Rows(i).Cells("ColNoSeq").Value.ToString)
                        ExecuteQuery("UPDATE PiecesProjets SET pipNofacture = " & lNoSeqFacture & _
                                    " WHERE pipFacturationEnCours = 1 AND pipAFacturer = 1 AND pipNoFacture = 0 AND pipNoClient = " & IGridFactures.Rows(i).Cells("ColNoSeq").Value.ToString)
                    Else
                        ExecuteQuery("UPDATE EnregTemps SET etNofacture = " & lNoSeqFacture & _
                                    " WHERE etFacturationEnCours = 1 AND etAFacturer = 1 AND etNoFacture = 0 AND etNoProjets = " & IGridFactures.Rows(i).Cells("ColNoSeq").Value.ToString)
                        ExecuteQuery("UPDATE Depenses SET depNofacture = " & lNoSeqFacture & _
                                    " WHERE depFacturationEnCours = 1 AND depAFacturer = 1 AND depNoFacture = 0 AND depNoProjet = " & IGridFactures.Rows(i).Cells("ColNoSeq").Value.ToString)
                        ExecuteQuery("UPDATE PiecesProjets SET pipNofacture = " & lNoSeqFacture & _
                                    " WHERE pipFacturationEnCours = 1 AND pipAFacturer = 1 AND pipNoFacture = 0 AND pipNoProjet = " & IGridFactures.Rows(i).Cells("ColNoSeq").Value.ToString)
                    End If

                    ' Incremented once per invoice created, so three ticked groups with a starting
                    ' value of 100 get numbers 100, 101 and 102, and 103 is left for next time.
                    Frm_FacturationAjoutModif.lProchainNoFacture = Frm_FacturationAjoutModif.lProchainNoFacture + 1

                End If
            End If
        Next
        ' Saved even when no group was ticked, in which case the stored value is unchanged.
        ExecuteQuery("UPDATE ReglesCompil SET RCPROCHAINNOFACTURE = " & Frm_FacturationAjoutModif.lProchainNoFacture.ToString)

        ' Restores the default billable state for the next billing run.
        ExecuteQuery("UPDATE Depenses SET depAFacturer = 1")
        ExecuteQuery("UPDATE EnregTemps SET etAFacturer = 1")
        ExecuteQuery("UPDATE PiecesProjets SET pipAFacturer = 1")

        Me.Close()
        Frm_FacturationAjoutModif.Close()

        ' lNoSeqFacture holds the last invoice created, or 0 if none was ticked.
        Frm_Facturation.RefreshGrid(False, False, False, False, 0, lNoSeqFacture)
    End Sub

    ''' <summary>
    ''' Runs both when the form is shown and when it is hidden.
    ''' </summary>
    Private Sub Frm_FacturationFinalisation_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        ' Clears every in-progress flag first, so a hidden form leaves no lines marked and a shown
        ' form starts from a clean state.
        UpdateFacturationEnCours(0)

        If Me.Visible = True Then
            RefreshIGridCompilFactures()
            ' Selects the first group so the detail grids and totals open on it, if there is any
            ' group.
            If Me.IGridFactures.Rows.Count > 0 Then
                Me.IGridFactures.Rows(0).Selected = True
            End If

            UpdateNoFactureEnCours()
            RefreshIGridCompilTemps()
            RefreshIGridCompilDepenses()
            RefreshIGridCompilPieces()

            CalculMontants(Me.lNoSeqFactureEnCours)

            ' The lines of all groups are marked only after everything is loaded. btnOK requires
            ' this flag to attach lines to an invoice.
            UpdateFacturationEnCours(1)
        End If

    End Sub

    ''' <summary>
    ''' Marks every part shown as billable, then reloads the parts grid and the totals.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim i As Integer

        For i = 0 To IGridPieces.Rows.Count - 1
            ExecuteQuery("UPDATE PiecesProjets SET pipAFacturer = 1 WHERE pipNoSeq = " & IGridPieces.Rows(i).Cells("ColNoSeq").Value.ToString)
        Next

        RefreshIGridCompilPieces()
        CalculMontants(Me.lNoSeqFactureEnCours)

    End Sub

    ''' <summary>
    ''' Clears pipAFacturer for every part shown, then reloads the parts grid and the totals.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim i As Integer

        For i = 0 To IGridPieces.Rows.Count - 1
            ExecuteQuery("UPDATE PiecesProjets SET pipAFacturer = 0 WHERE pipNoSeq = " & IGridPieces.Rows(i).Cells("ColNoSeq").Value.ToString)
        Next

        RefreshIGridCompilPieces()
        CalculMontants(Me.lNoSeqFactureEnCours)
    End Sub
End Class
