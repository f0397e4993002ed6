' Stand-in for the object model of the TenTec iGrid control (TenTec.Windows.iGridLib): columns, rows,
' cells, styles, patterns, enums and event arguments, only the members that SelsaTor's code uses.
' Each object wraps the DataGridView column, row or cell of the grid that shows it.

Namespace Global.TenTec.Windows.iGridLib

    Public Enum iGBool
        NotSet
        [True]
        [False]
    End Enum

    Public Enum iGCellType
        Text
        Check
    End Enum

    ' Values of DataGridViewContentAlignment, so that one casts to the other.
    Public Enum iGContentAlignment
        MiddleCenter = 32
        MiddleRight = 64
        BottomLeft = 256
    End Enum

    Public Enum iGRowType
        Normal
        ManualGroupRow
        AutoGroupRow
    End Enum

    Public Enum iGSelectionMode
        One
        MultiExtended
    End Enum

    Public Enum iGRowSelectionInCellModeTypes
        CompleteRow
        FullCell
        MultipleRows
        SingleRow
    End Enum

    Public Class iGCellStyle
        Public Property FormatString As String
        Public Property TextAlign As iGContentAlignment
        Public Property [ReadOnly] As iGBool
        Public Property SingleClickEdit As iGBool
        Public Property Type As iGCellType
        Public Property BackColor As Color
        Public Property ForeColor As Color

        Public Sub New(Optional ByVal designer As Boolean = False)
        End Sub
    End Class

    Public Class iGColHdrStyle
        Public Sub New(Optional ByVal designer As Boolean = False)
        End Sub
    End Class

    Public Class iGColPattern
        Public Property CellStyle As iGCellStyle
        Public Property ColHdrStyle As iGColHdrStyle
    End Class

    Public Class iGRowPattern
        Public Property Type As iGRowType
        Public Property Tag As Object
        Public Property Level As Integer

        Public Function Clone() As iGRowPattern
            Return CType(MemberwiseClone(), iGRowPattern)
        End Function
    End Class

    Public Class iGCol
        Private ReadOnly fCol As DataGridViewColumn
        Public Property Key As String
        Public Property CellStyle As New iGCellStyle

        Friend Sub New(ByVal col As DataGridViewColumn)
            fCol = col
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return fCol.Index
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Return fCol.HeaderText
            End Get
        End Property

        Public Property Width As Integer
            Get
                Return fCol.Width
            End Get
            Set(ByVal valeur As Integer)
                fCol.Width = valeur
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return fCol.Visible
            End Get
            Set(ByVal valeur As Boolean)
                fCol.Visible = valeur
            End Set
        End Property
    End Class

    Public Class iGColCollection
        Private ReadOnly fGrille As iGrid

        Friend Sub New(ByVal grille As iGrid)
            fGrille = grille
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return fGrille.fVue.Columns.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As iGCol
            Get
                Return CType(fGrille.fVue.Columns(index).Tag, iGCol)
            End Get
        End Property

        ' The first column with this key, whatever its case (keys need not be unique).
        Default Public ReadOnly Property Item(ByVal key As String) As iGCol
            Get
                Return (From c As DataGridViewColumn In fGrille.fVue.Columns Select col = CType(c.Tag, iGCol)
                        Where String.Equals(col.Key, key, StringComparison.OrdinalIgnoreCase)).FirstOrDefault()
            End Get
        End Property
    End Class

    ' A column's header cell (the grid has one header row).
    Public Class iGColHdr
        Private ReadOnly fCol As DataGridViewColumn

        Friend Sub New(ByVal col As DataGridViewColumn)
            fCol = col
        End Sub

        Public Property Value As Object
            Get
                Return fCol.HeaderText
            End Get
            Set(ByVal valeur As Object)
                fCol.HeaderText = Convert.ToString(valeur)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return fCol.HeaderCell.Style.Font
            End Get
            Set(ByVal valeur As Font)
                fCol.HeaderCell.Style.Font = valeur
            End Set
        End Property

        Public Property TextAlign As iGContentAlignment
            Get
                Return CType(fCol.HeaderCell.Style.Alignment, iGContentAlignment)
            End Get
            Set(ByVal valeur As iGContentAlignment)
                fCol.HeaderCell.Style.Alignment = CType(valeur, DataGridViewContentAlignment)
            End Set
        End Property
    End Class

    Public Class iGHeader
        Private ReadOnly fGrille As iGrid
        Public ReadOnly Property Cells As iGColHdrCells

        Friend Sub New(ByVal grille As iGrid)
            fGrille = grille
            Cells = New iGColHdrCells(grille)
        End Sub

        ' Nothing in the form's resources gives 0: the height then stays as it is.
        Public Property Height As Integer
            Get
                Return fGrille.fVue.ColumnHeadersHeight
            End Get
            Set(ByVal valeur As Integer)
                If valeur > 0 Then fGrille.fVue.ColumnHeadersHeight = valeur
            End Set
        End Property
    End Class

    Public Class iGColHdrCells
        Private ReadOnly fGrille As iGrid

        Friend Sub New(ByVal grille As iGrid)
            fGrille = grille
        End Sub

        Default Public ReadOnly Property Item(ByVal ligne As Integer, ByVal col As Integer) As iGColHdr
            Get
                ' ligne is never read, so every row index gives the one header row of column col.
                Return New iGColHdr(fGrille.fVue.Columns(col))
            End Get
        End Property
    End Class

    Public Class iGCell
        Private ReadOnly fCellule As DataGridViewCell
        ' A row's text cell has no DataGridView cell: it keeps its value and style here.
        Private fValeur As Object, fStyle As iGCellStyle

        Friend Sub New(ByVal cellule As DataGridViewCell)
            fCellule = cellule
        End Sub

        Public Property Value As Object
            Get
                Return If(fCellule Is Nothing, fValeur, fCellule.Value)
            End Get
            Set(ByVal valeur As Object)
                If fCellule Is Nothing Then fValeur = valeur Else fCellule.Value = valeur
            End Set
        End Property

        Public Property Style As iGCellStyle
            Get
                Return If(fCellule Is Nothing, fStyle, CType(fCellule.Tag, iGCellStyle))
            End Get
            Set(ByVal valeur As iGCellStyle)
                If fCellule Is Nothing Then fStyle = valeur Else fCellule.Tag = valeur
            End Set
        End Property

        Public WriteOnly Property Font As Font
            Set(ByVal valeur As Font)
                fCellule.Style.Font = valeur
            End Set
        End Property

        Public WriteOnly Property BackColor As Color
            Set(ByVal valeur As Color)
                fCellule.Style.BackColor = valeur
            End Set
        End Property

        Public WriteOnly Property ForeColor As Color
            Set(ByVal valeur As Color)
                fCellule.Style.ForeColor = valeur
            End Set
        End Property
    End Class

    Public Class iGCellCollection
        Implements IEnumerable(Of iGCell)
        Private ReadOnly fRangee As iGRow

        Friend Sub New(ByVal rangee As iGRow)
            fRangee = rangee
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As iGCell
            Get
                Return New iGCell(fRangee.fLigne.Cells(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As iGCell
            Get
                Return Item(fRangee.fGrille.Cols(key).Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of iGCell) Implements IEnumerable(Of iGCell).GetEnumerator
            Return (From c As DataGridViewCell In fRangee.fLigne.Cells Select New iGCell(c)).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class iGRow
        Friend ReadOnly fGrille As iGrid, fLigne As DataGridViewRow
        Public Property Type As iGRowType
        Public Property Tag As Object
        Public Property Level As Integer
        Public ReadOnly Property RowTextCell As New iGCell(Nothing)
        Public ReadOnly Property Cells As iGCellCollection

        Friend Sub New(ByVal grille As iGrid, ByVal ligne As DataGridViewRow)
            fGrille = grille
            fLigne = ligne
            Cells = New iGCellCollection(Me)
        End Sub

        Public ReadOnly Property Visible As Boolean
            Get
                Return fLigne.Visible
            End Get
        End Property

        Public WriteOnly Property BackColor As Color
            Set(ByVal valeur As Color)
                fLigne.DefaultCellStyle.BackColor = valeur
            End Set
        End Property

        ' Selecting from the code does not raise SelectionChanged: the code refreshes by itself.
        Public Property Selected As Boolean
            Get
                Return fLigne.Selected
            End Get
            Set(ByVal valeur As Boolean)
                fGrille.fInterne = True
                fLigne.Selected = valeur
                fGrille.fInterne = False
            End Set
        End Property
    End Class

    Public Class iGRowCollection
        Implements IEnumerable(Of iGRow)
        Private ReadOnly fGrille As iGrid

        Friend Sub New(ByVal grille As iGrid)
            fGrille = grille
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return fGrille.fVue.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As iGRow
            Get
                Return CType(fGrille.fVue.Rows(index).Tag, iGRow)
            End Get
        End Property

        ' A new row from the pattern; its cells hold DBNull.
        Public Function Insert(ByVal index As Integer, ByVal pattern As iGRowPattern) As iGRow
            fGrille.fInterne = True
            Insert = Ajouter(index, pattern, Nothing)
            fGrille.fInterne = False
        End Function

        Public Sub RemoveAt(ByVal index As Integer)
            fGrille.fInterne = True
            fGrille.fVue.Rows.RemoveAt(index)
            fGrille.fInterne = False
        End Sub

        Friend Function Ajouter(ByVal index As Integer, ByVal pattern As iGRowPattern, ByVal valeurs As Object()) As iGRow
            Dim ligne As New DataGridViewRow
            ligne.CreateCells(fGrille.fVue, If(valeurs, Enumerable.Repeat(Of Object)(DBNull.Value, fGrille.Cols.Count).ToArray()))
            Dim rangee As New iGRow(fGrille, ligne) With {.Type = pattern.Type, .Tag = pattern.Tag, .Level = pattern.Level}
            ligne.Tag = rangee
            fGrille.fVue.Rows.Insert(index, ligne)
            Return rangee
        End Function

        Public Function GetEnumerator() As IEnumerator(Of iGRow) Implements IEnumerable(Of iGRow).GetEnumerator
            Return (From i In Enumerable.Range(0, Count) Select Item(i)).ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class iGTreeLines
        Public Property Color As Color
    End Class

    Public Class iGUIStrings
        Public Property SearchWindowLabelNext As String
        Public Property SearchWindowLabelPrev As String
    End Class

    Public Class iGCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property ColIndex As Integer

        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            Me.RowIndex = rowIndex
            Me.ColIndex = colIndex
        End Sub
    End Class

    Public Class iGAfterCommitEditEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    Public Class iGCellDoubleClickEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    Public Class iGCellMouseUpEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

    Public Class iGColHdrClickEventArgs
        Inherits iGCellEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            MyBase.New(rowIndex, colIndex)
        End Sub
    End Class

End Namespace
