' Stand-in for the TenTec iGrid control (TenTec.Windows.iGridLib), which cannot be had here.
' Only the members that SelsaTor's code uses; the display, the selection and the clicks are handed on
' to a DataGridView inside it, which also holds the cell values.
Imports System.ComponentModel

Namespace Global.TenTec.Windows.iGridLib

    Public Class iGrid
        Inherits Control
        Implements ISupportInitialize

        Friend WithEvents fVue As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .MultiSelect = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .RowHeadersVisible = False}
        ' Set while the grid changes its own rows or selection: only the user's changes raise SelectionChanged.
        Friend fInterne As Boolean
        Private fColTri As Integer = -1, fTriDescendant As Boolean

        Public Event AfterCommitEdit As EventHandler(Of iGAfterCommitEditEventArgs)
        Public Event BeforeContentsGrouped As EventHandler
        Public Event AfterContentsGrouped As EventHandler
        Public Event SelectionChanged As EventHandler
        Public Event CellDoubleClick As EventHandler(Of iGCellDoubleClickEventArgs)
        Public Event CellMouseUp As EventHandler(Of iGCellMouseUpEventArgs)
        Public Event ColHdrClick As EventHandler(Of iGColHdrClickEventArgs)

        Public ReadOnly Property Cols As iGColCollection
        Public ReadOnly Property Rows As iGRowCollection
        Public ReadOnly Property Header As iGHeader
        ' Column keys (String) or indices (Integer) to group by, outermost first; Group() applies them.
        Public ReadOnly Property GroupObject As New List(Of Object)
        Public ReadOnly Property DefaultRow As New iGRowPattern
        Public ReadOnly Property DefaultCol As New iGColPattern
        Public ReadOnly Property RowTextCol As New iGColPattern
        Public ReadOnly Property TreeLines As New iGTreeLines
        Public ReadOnly Property UIStrings As New iGUIStrings
        ' Only row mode and whole-row selection are used: this setting is kept and changes nothing.
        Public Property RowSelectionInCellMode As iGRowSelectionInCellModeTypes
        ' True blocks the check-box cells, the only cells a user edits here.
        Public Property [ReadOnly] As Boolean

        Public Sub New()
            Cols = New iGColCollection(Me)
            Rows = New iGRowCollection(Me)
            Header = New iGHeader(Me)
            Controls.Add(fVue)
        End Sub

        Public Property RowMode As Boolean
            Get
                Return fVue.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End Get
            Set(ByVal valeur As Boolean)
                fVue.SelectionMode = If(valeur, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Property SelectionMode As iGSelectionMode
            Get
                Return If(fVue.MultiSelect, iGSelectionMode.MultiExtended, iGSelectionMode.One)
            End Get
            Set(ByVal valeur As iGSelectionMode)
                fVue.MultiSelect = (valeur = iGSelectionMode.MultiExtended)
            End Set
        End Property

        Public ReadOnly Property SelectedRows As List(Of iGRow)
            Get
                Return (From r In Rows Where r.Selected).ToList()
            End Get
        End Property

        ' One column per column of the table, in its order, then one row per record; no row selected.
        Public Sub FillWithData(ByVal table As DataTable)
            fInterne = True
            fVue.Rows.Clear()
            fVue.Columns.Clear()
            fColTri = -1
            For Each dc As DataColumn In table.Columns
                Dim col As New DataGridViewTextBoxColumn With {.HeaderText = dc.ColumnName, .SortMode = DataGridViewColumnSortMode.NotSortable}
                col.Tag = New iGCol(col)
                fVue.Columns.Add(col)
            Next
            For Each dr As DataRow In table.Rows
                Rows.Ajouter(Rows.Count, DefaultRow, dr.ItemArray)
            Next
            fVue.ClearSelection()
            fInterne = False
        End Sub

        ' Sorts the rows by the GroupObject columns (then by the column whose header was clicked) and puts
        ' a group row (AutoGroupRow, Level 0 for the outermost) above each group; data rows get the level
        ' below the last group. Rows other than group rows (subtotals the handlers did not remove) are kept.
        Public Sub Group()
            RaiseEvent BeforeContentsGrouped(Me, EventArgs.Empty)
            fInterne = True
            Dim colonnes = (From g In GroupObject Select If(TypeOf g Is String, Cols(CStr(g)).Index, CInt(g))).ToList()
            Dim lignes = Rows.Where(Function(r) r.Type <> iGRowType.AutoGroupRow).OrderBy(Function(r) 0)
            Dim cmp = Comparer(Of Object).Create(AddressOf Comparaison)
            For Each c In colonnes
                Dim k = c
                lignes = lignes.ThenBy(Function(r) r.Cells(k).Value, cmp)
            Next
            If fColTri >= 0 Then
                Dim k = fColTri
                lignes = If(fTriDescendant, lignes.ThenByDescending(Function(r) r.Cells(k).Value, cmp), lignes.ThenBy(Function(r) r.Cells(k).Value, cmp))
            End If
            Dim tries = lignes.ToList()
            fVue.Rows.Clear()
            Dim precedente As iGRow = Nothing
            For Each r In tries
                For niveau = 0 To colonnes.Count - 1
                    If precedente Is Nothing OrElse Enumerable.Range(0, niveau + 1).Any(Function(n) Comparaison(r.Cells(colonnes(n)).Value, precedente.Cells(colonnes(n)).Value) <> 0) Then
                        Dim g = Rows.Ajouter(Rows.Count, New iGRowPattern With {.Type = iGRowType.AutoGroupRow, .Level = niveau}, Nothing)
                        g.RowTextCell.Value = Texte(r.Cells(colonnes(niveau)).Value, Cols(colonnes(niveau)).CellStyle)
                        precedente = Nothing
                    End If
                Next
                r.Level = colonnes.Count
                fVue.Rows.Add(r.fLigne)
                precedente = r
            Next
            fInterne = False
            RaiseEvent AfterContentsGrouped(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginUpdate()
            fVue.SuspendLayout()
        End Sub

        Public Sub EndUpdate()
            fVue.ResumeLayout()
            fVue.Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Null and DBNull first, then the values' own order, else their text.
        Private Shared Function Comparaison(ByVal a As Object, ByVal b As Object) As Integer
            Dim videA = a Is Nothing OrElse IsDBNull(a), videB = b Is Nothing OrElse IsDBNull(b)
            If videA OrElse videB Then Return videB.CompareTo(videA)
            Try
                Return Collections.Comparer.Default.Compare(a, b)
            Catch ex As ArgumentException
                Return String.Compare(a.ToString, b.ToString)
            End Try
        End Function

        Private Shared Function Texte(ByVal valeur As Object, ByVal style As iGCellStyle) As String
            If style.FormatString = "" OrElse valeur Is Nothing OrElse IsDBNull(valeur) Then Return Convert.ToString(valeur)
            Return String.Format(style.FormatString, valeur)
        End Function

        ' The cell's own style wins, attribute by attribute, over its column's.
        Friend Function StyleDe(ByVal ligne As Integer, ByVal col As Integer) As iGCellStyle
            Dim c = Rows(ligne).Cells(col).Style, k = Cols(col).CellStyle
            If c Is Nothing Then Return k
            Return New iGCellStyle With {.FormatString = If(c.FormatString, k.FormatString),
                .TextAlign = If(c.TextAlign <> 0, c.TextAlign, k.TextAlign), .ReadOnly = If(c.ReadOnly <> 0, c.ReadOnly, k.ReadOnly),
                .SingleClickEdit = If(c.SingleClickEdit <> 0, c.SingleClickEdit, k.SingleClickEdit), .Type = If(c.Type <> 0, c.Type, k.Type),
                .BackColor = If(c.BackColor.IsEmpty, k.BackColor, c.BackColor), .ForeColor = If(c.ForeColor.IsEmpty, k.ForeColor, c.ForeColor)}
        End Function

        Private Shared Function Coche(ByVal valeur As Object) As Boolean
            Return valeur IsNot Nothing AndAlso Not IsDBNull(valeur) AndAlso CDec(valeur) <> 0
        End Function

        Private Sub fVue_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles fVue.CellFormatting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim st = StyleDe(e.RowIndex, e.ColumnIndex)
            If st.TextAlign <> 0 Then e.CellStyle.Alignment = CType(st.TextAlign, DataGridViewContentAlignment)
            If Not st.BackColor.IsEmpty Then e.CellStyle.BackColor = st.BackColor
            If Not st.ForeColor.IsEmpty Then e.CellStyle.ForeColor = st.ForeColor
            If st.FormatString <> "" Then
                e.Value = Texte(e.Value, st)
                e.FormattingApplied = True
            End If
        End Sub

        ' Check-box cells are drawn as a box; group rows as their text across the row.
        Private Sub fVue_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles fVue.CellPainting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If Rows(e.RowIndex).Type <> iGRowType.Normal OrElse StyleDe(e.RowIndex, e.ColumnIndex).Type <> iGCellType.Check Then Return
            e.PaintBackground(e.ClipBounds, True)
            Dim b = e.CellBounds
            ControlPaint.DrawCheckBox(e.Graphics, b.X + (b.Width - 13) \ 2, b.Y + (b.Height - 13) \ 2, 13, 13, If(Coche(e.Value), ButtonState.Checked, ButtonState.Normal))
            e.Handled = True
        End Sub

        Private Sub fVue_RowPrePaint(ByVal sender As Object, ByVal e As DataGridViewRowPrePaintEventArgs) Handles fVue.RowPrePaint
            Dim r = Rows(e.RowIndex)
            If r.Type = iGRowType.Normal Then Return
            Dim st = If(r.RowTextCell.Style, New iGCellStyle)
            Using fond As New SolidBrush(If(st.BackColor.IsEmpty, SystemColors.Control, st.BackColor))
                e.Graphics.FillRectangle(fond, e.RowBounds)
            End Using
            Dim zone = New Rectangle(e.RowBounds.X + 4 + 16 * r.Level, e.RowBounds.Y, e.RowBounds.Width, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, Convert.ToString(r.RowTextCell.Value), fVue.Font, zone, If(st.ForeColor.IsEmpty, ForeColor, st.ForeColor), TextFormatFlags.VerticalCenter)
            e.Handled = True
        End Sub

        ' One click on an editable check-box cell (SingleClickEdit) toggles it between 0 and 1, numbers that
        ' the code writes into SQL and compares with 1, and commits it.
        Private Sub fVue_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles fVue.CellMouseClick
            If e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse [ReadOnly] Then Return
            Dim st = StyleDe(e.RowIndex, e.ColumnIndex)
            If Rows(e.RowIndex).Type <> iGRowType.Normal OrElse st.Type <> iGCellType.Check OrElse st.ReadOnly = iGBool.True OrElse st.SingleClickEdit <> iGBool.True Then Return
            Dim cellule = Rows(e.RowIndex).Cells(e.ColumnIndex)
            cellule.Value = If(Coche(cellule.Value), 0, 1)
            fVue.InvalidateCell(e.ColumnIndex, e.RowIndex)
            RaiseEvent AfterCommitEdit(Me, New iGAfterCommitEditEventArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        Private Sub fVue_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles fVue.CellMouseUp
            If e.RowIndex >= 0 Then RaiseEvent CellMouseUp(Me, New iGCellMouseUpEventArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        Private Sub fVue_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles fVue.CellDoubleClick
            If e.RowIndex >= 0 Then RaiseEvent CellDoubleClick(Me, New iGCellDoubleClickEventArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        ' A click on a header sorts by that column inside the groups (again: the other way round).
        Private Sub fVue_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles fVue.ColumnHeaderMouseClick
            fTriDescendant = (fColTri = e.ColumnIndex) AndAlso Not fTriDescendant
            fColTri = e.ColumnIndex
            Group()
            RaiseEvent ColHdrClick(Me, New iGColHdrClickEventArgs(-1, e.ColumnIndex))
        End Sub

        Private Sub fVue_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fVue.SelectionChanged
            If Not fInterne Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub fVue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fVue.Click
            OnClick(e)
        End Sub

        Private Sub fVue_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles fVue.KeyUp
            OnKeyUp(e)
        End Sub
    End Class

End Namespace
