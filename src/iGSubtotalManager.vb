Imports TenTec.Windows.iGridLib

''' <summary>
''' All members are Shared, so the style and display mode apply to every grid, while the subtotaled
''' column indices are kept per grid, keyed by the grid object.
''' </summary>
Public Class iGSubtotalManager
    'This hashtable stores key-value pairs - i.e. grids-colIndices (or grids-subtotalManagers) pairs
    Private Shared fGridsIndices As New Hashtable
    'Style used with the subtotals
    Private Shared fCellStyleSubtotal As New iGCellStyle
    'This flag indicates whether we want to display the subtotals in cells of new rows or just as text in row header's cell
    Private Shared fShowSubtotalsInCells As Boolean
    'Bold font shared by all subtotal cells
    Private Shared fSubtotalFont As Font

    'This method shows the subtotals for columns with indices in the colIndices array
    Public Shared Sub ShowSubtotals(ByVal grid As iGrid, ByVal ParamArray colIndices As Integer())
        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")
        If colIndices Is Nothing Then _
            Throw New ArgumentNullException("colIndices")

        'Copy the elements of colIndices array into a completely new array
        Dim colIndicesNew(colIndices.Length - 1) As Integer
        ' The copy means later changes to the caller's array do not change which columns are
        ' subtotaled.
        Array.Copy(colIndices, colIndicesNew, colIndices.Length)

        ' Handlers are attached only on first registration; a repeat call just replaces the
        ' indices and recomputes, so handlers never fire twice.
        If Not fGridsIndices.ContainsKey(grid) Then
            'Assign an event handlers necessary to show the subtotals
            AssignEventHandlers(grid)
            'Store the column indices for the current grid
            fGridsIndices.Add(grid, colIndicesNew)
        Else
            'If the subtotals are already visible, just store the new indices
            fGridsIndices(grid) = colIndicesNew
        End If
        'Adjust the subtotals for the current grid
        AdjustSubtotals(grid)
    End Sub


    'This method removes the subtotals from the specified grid
    Public Shared Sub HideSubtotals(ByVal grid As iGrid)
        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")

        ' An unregistered grid is ignored, so a second call does nothing.
        If fGridsIndices.ContainsKey(grid) Then
            'Remove the subtotals from current grid if visible
            RemoveSubtotals(grid)
            'Remove the event handlers that were asigned when displaying the subtotals 
            RemoveEventHandlers(grid)
            'Remove the current grid from the hashtable
            fGridsIndices.Remove(grid)
        End If
    End Sub

    'This method checks whether the specified row is a subtotal row
    Public Shared Function IsSubtotal(ByVal row As iGRow) As Boolean
        ' Subtotal rows are recognised only by Tag being "Subtotal", the value AdjustSubtotals
        ' puts on its row pattern; the two strings must stay identical.
        If row Is Nothing Then _
            Throw New ArgumentNullException("row")

        'We use Tag property of the row to recognize the subtotals
        Return row.Tag = "Subtotal"
    End Function

    'These 3 properties can be used for easy setting of subtotals visuals
    Public Shared Property BackColor()
        Get
            Return fCellStyleSubtotal.BackColor
        End Get
        Set(ByVal Value)
            fCellStyleSubtotal.BackColor = Value
        End Set
    End Property
    Public Shared Property ForeColor()
        Get
            Return fCellStyleSubtotal.ForeColor
        End Get
        Set(ByVal Value)
            fCellStyleSubtotal.ForeColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Changing this does not redraw existing subtotals; it takes effect the next time the
    ''' subtotals are recomputed.
    ''' </summary>
    Public Shared Property ShowSubtotalsInCells()
        Get
            Return fShowSubtotalsInCells
        End Get
        Set(ByVal Value)
            fShowSubtotalsInCells = Value
        End Set
    End Property

    Private Shared Sub AssignEventHandlers(ByVal grid As iGrid)
        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")

        'This event handler gets raised when a grid is grouped by a column
        AddHandler grid.BeforeContentsGrouped, AddressOf BeforeContentsGrouped
        'This event handler gets raised after a grid has been re-arranged by the current grouping
        AddHandler grid.AfterContentsGrouped, AddressOf AfterContentsGrouped
        'This event handler gets raised after new cell value has been committed
        AddHandler grid.AfterCommitEdit, AddressOf AfterCommitEdit
    End Sub

    Private Shared Sub RemoveEventHandlers(ByVal grid As iGrid)
        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")

        'Remove the event handlers
        RemoveHandler grid.BeforeContentsGrouped, AddressOf BeforeContentsGrouped
        RemoveHandler grid.AfterContentsGrouped, AddressOf AfterContentsGrouped
        RemoveHandler grid.AfterCommitEdit, AddressOf AfterCommitEdit
    End Sub

    'Keep things fast by suspending the update while regroupping grid
    Private Shared Sub BeforeContentsGrouped(ByVal sender As Object, ByVal e As EventArgs)
        ' The BeginUpdate here is paired with EndUpdate in AfterContentsGrouped. Old subtotal rows
        ' are removed first so they are not grouped as data.
        Dim grid As iGrid = DirectCast(sender, iGrid)
        grid.BeginUpdate()
        RemoveSubtotals(grid)
    End Sub

    Private Shared Sub AfterContentsGrouped(ByVal sender As Object, ByVal e As EventArgs)
        Dim grid As iGrid = DirectCast(sender, iGrid)
        ' Subtotals for the new grouping are built before painting resumes.
        AdjustSubtotals(grid)
        grid.EndUpdate()
    End Sub

    'Removes all subtotal rows
    Private Shared Sub RemoveSubtotals(ByVal grid As iGrid)
        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")

        'Remove the subtotal rows starting with the last one and moving up
        For i As Integer = grid.Rows.Count - 1 To 0 Step -1
            ' Going from the last row up means RemoveAt never shifts a row still to be checked.
            If iGSubtotalManager.IsSubtotal(grid.Rows(i)) Then
                grid.Rows.RemoveAt(i)
            End If
        Next
    End Sub

    'Adjusts subtotal rows
    Private Shared Sub AdjustSubtotals(ByVal grid As iGrid)
        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")
        If Not fGridsIndices.Contains(grid) Then _
            Throw New ArgumentException("grid")

        'Get the indices of the cells that need subtotaling
        Dim colIndices() As Integer = DirectCast(fGridsIndices(grid), Integer())

        Dim r As iGRow
        ' subtotalValues has one row per subtotaled column and a slot per level 0 to
        ' GroupObject.Count; with 2 columns and 2 grouping columns it is 2 x 3.
        Dim KK As Integer, NewValue As Decimal, K As Integer

        'Create array that holds the subtotal values for each group level and each specified group
        Dim subtotalValues(colIndices.Length - 1, grid.GroupObject.Count) As Decimal
        'Create a default subtotal rowpattern which is used when a new row is added to show a subtotal
        Dim rowPat As iGRowPattern = grid.DefaultRow.Clone()
        If fShowSubtotalsInCells Then
            'Make the subtotal row a normal row - it will display the subtotal fields in cells
            rowPat.Type = iGRowType.Normal
        Else
            'Make the subtotal row a group row - it will display the subtotal fields right in the row header
            rowPat.Type = iGRowType.ManualGroupRow
        End If
        'Use Tag property to set a flag 
        rowPat.Tag = "Subtotal"

        'Holds the level of the previous data row
        Dim oldLevel As Integer = 0
        Dim j As Integer = 0
        ' A While loop rereads Rows.Count each pass, because the inner call inserts rows and moves
        ' j forward by reference.
        While j < grid.Rows.Count
            r = grid.Rows(j)
            ' Hidden rows neither add to totals nor close groups.
            If r.[Visible] Then
                'Store the row's level
                Dim level As Integer = r.Level
                ' A subtotal row at level m is treated as a boundary at m - 1, so the call below
                ' reuses it instead of inserting another; this is how a recompute after an edit
                ' keeps the existing rows.
                If r.Type = iGRowType.AutoGroupRow Or iGSubtotalManager.IsSubtotal(r) Then
                    If iGSubtotalManager.IsSubtotal(r) Then
                        level -= 1
                    End If
                    ' j comes back past any inserted rows, so j += 1 still steps past the row that
                    ' triggered the call.
                    AdjustSubtotals(grid, j, subtotalValues, oldLevel, level, rowPat)
                Else
                    For K = 0 To colIndices.Length - 1
                        Try
                            'Try to convert the cell value to a number

                            NewValue = CType(r.Cells(colIndices(K)).Value, Decimal)
                        Catch
                            ' A value that cannot convert to Decimal adds 0 instead of stopping
                            ' the total.
                            NewValue = 0
                        End Try
                        ' Each value goes into every level slot, and a slot is zeroed when its
                        ' subtotal row is written. For values 2 and 3 in one inner group, every
                        ' slot holds 5; after the inner subtotal only the inner slot resets.
                        For KK = grid.GroupObject.Count To 0 Step -1
                            'Add the value to the subtotals of all group levels
                            subtotalValues(K, KK) += NewValue
                        Next
                    Next
                End If
                'Save the level
                oldLevel = level
            End If
            j += 1
        End While

        'Add ending subtotal rows, if any...
        AdjustSubtotals(grid, j, subtotalValues, oldLevel, -1, rowPat)
    End Sub

    ''' <summary>
    ''' Writes subtotal rows at rowIndex for levels oldLevel down to level + 1. For oldLevel 2 and
    ''' level 0, rows at levels 2 and then 1 are written; level -1 also writes level 0, the grand
    ''' total.
    ''' </summary>
    Private Shared Sub AdjustSubtotals(ByVal grid As iGrid, ByRef rowIndex As Integer, ByVal subtotalValues As Decimal(,), _
                                       ByVal oldLevel As Integer, ByVal level As Integer, ByVal rowPat As iGRowPattern)
        ' A grid with no columns gets no subtotal rows.
        If grid.Cols.Count = 0 Then Exit Sub

        If grid Is Nothing Then _
            Throw New ArgumentNullException("grid")
        If Not fGridsIndices.Contains(grid) Then _
            Throw New ArgumentException("grid")
        ' rowIndex may equal Rows.Count, which appends after the last row.
        If rowIndex < 0 OrElse rowIndex > grid.Rows.Count Then _
            Throw New ArgumentOutOfRangeException("rowIndex")
        If subtotalValues Is Nothing Then _
            Throw New ArgumentNullException("subtotalValues")
        If oldLevel < -1 OrElse oldLevel > grid.GroupObject.Count Then _
            Throw New ArgumentOutOfRangeException("oldLevel")
        ' -1 is allowed so the final call can close every level.
        If level < -1 OrElse level > grid.GroupObject.Count Then _
            Throw New ArgumentOutOfRangeException("level")
        If rowPat Is Nothing Then _
            Throw New ArgumentNullException("rowPat")

        'Get the indices of the cells that need subtotaling
        Dim colIndices() As Integer = DirectCast(fGridsIndices(grid), Integer())

        Dim isSbt As Boolean
        Dim rw As iGRow
        Dim cl As iGCell
        Dim KK As Integer, ss As String, str As String, NewValue As Decimal, K As Integer

        While oldLevel > level
            'Check whether the current row is subtotal
            If rowIndex < grid.Rows.Count Then
                isSbt = iGSubtotalManager.IsSubtotal(grid.Rows(rowIndex))
            Else
                isSbt = False
            End If

            If Not isSbt Then
                'Create a new subtotal row if the current row is not subtotal 
                rowPat.Level = oldLevel
                rw = grid.Rows.Insert(rowIndex, rowPat)
                ' Moving past the inserted row puts each outer subtotal below the inner one.
                rowIndex += 1
            Else
                'Use the existing subtotal row
                rw = grid.Rows(rowIndex)
            End If

            If fShowSubtotalsInCells Then
                'Make sure every cell in the row has subtotal style
                For Each cl In rw.Cells
                    cl.Style = fCellStyleSubtotal
                Next

                For KK = 0 To subtotalValues.GetLength(0) - 1
                    'Construct the subtotal and set it to the last selected cell in the subtotal row
                    ss = ""
                    ' The first matching pattern wins, so the one-decimal and two-decimal checks
                    ' come before the plain ":n" and ":c" checks. A column whose format string
                    ' matches none of them gets an empty subtotal.
                    If grid.Cols(colIndices(KK)).CellStyle.FormatString Like "*:n2*" Then
                        ss = Format(subtotalValues(KK, oldLevel), "n2")
                    ElseIf grid.Cols(colIndices(KK)).CellStyle.FormatString Like "*:c2*" Then
                        ss = Format(subtotalValues(KK, oldLevel), "c2")
                    ElseIf grid.Cols(colIndices(KK)).CellStyle.FormatString Like "*:n1*" Then
                        ss = Format(subtotalValues(KK, oldLevel), "n1")
                    ElseIf grid.Cols(colIndices(KK)).CellStyle.FormatString Like "*:c1*" Then
                        ss = Format(subtotalValues(KK, oldLevel), "c1")
                    ElseIf grid.Cols(colIndices(KK)).CellStyle.FormatString Like "*:n*" Then
                        ss = Format(subtotalValues(KK, oldLevel), "n")
                    ElseIf grid.Cols(colIndices(KK)).CellStyle.FormatString Like "*:c*" Then
                        ss = Format(subtotalValues(KK, oldLevel), "c")
                    End If

                    rw.Cells(colIndices(KK)).Value = "" & ss
                    If fSubtotalFont Is Nothing Then fSubtotalFont = New Font(frm_Projets.Lbl_Feuille0.Font, FontStyle.Bold)
                    rw.Cells(colIndices(KK)).Font = fSubtotalFont
                    rw.Cells(colIndices(KK)).BackColor = If(fCellStyleSubtotal.BackColor.IsEmpty, Color.PeachPuff, fCellStyleSubtotal.BackColor)

                    'Reset to zero
                    subtotalValues(KK, oldLevel) = 0
                Next
            Else
                'Display the subtotal fields in the row header and make sure the row header has subtotal style
                str = "Subtotals: "
                For K = 0 To subtotalValues.GetLength(0) - 1
                    NewValue = subtotalValues(K, oldLevel)
                    ' Each column adds its header text and unformatted sum, for example
                    ' "Subtotals: Hours = 12; ".
                    str = str & grid.Cols(colIndices(K)).Text & " = " & NewValue.ToString & "; "
                    'Reset to zero
                    subtotalValues(K, oldLevel) = 0
                Next
                rw.RowTextCell.Style = fCellStyleSubtotal
                rw.RowTextCell.Value = str
            End If

            'Decrement the oldLevel
            oldLevel -= 1
        End While
    End Sub

    Private Shared Sub AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs)
        Dim grid As iGrid = DirectCast(sender, iGrid)
        Dim colIndices() As Integer = DirectCast(fGridsIndices(grid), Integer())
        For Each i As Integer In colIndices
            ' Only an edit in a subtotaled column triggers a recompute. Finally restores painting
            ' even if the recompute throws.
            If i = e.ColIndex Then
                'If cell is in the specified column, adjust subtotals
                grid.BeginUpdate()
                Try
                    AdjustSubtotals(grid)
                Finally
                    grid.EndUpdate()
                End Try
                Exit For
            End If
        Next
    End Sub
End Class
