' Stand-in for DevExpress XtraReports (DevExpress.XtraReports.UI.XtraReport, a report renderer not served here).
' It lays the report out as plain text from the data it was given: report header, page header, group
' headers, one detail band per row of the DataSource (a DataTable, or the DataMember table of a DataSet),
' the detail reports, group footers with their summaries, report footer and page footer. Controls are
' placed by their Location (one text column per 8 hundredths of an inch), bound texts are formatted with
' the binding's FormatString, and BeforePrint, SummaryCalculated and TextChanged are raised as the report
' code expects. ShowPreview shows that text in a window; PrintDialog writes it to
' <temp folder>/SelsaTor-<report class>.txt, the printer being a device.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text

Namespace Global.DevExpress.XtraReports.UI

    Public Class XtraReportBase
        Inherits Band

        Public ReadOnly Property Bands As New List(Of Band)
        Public Property DataSource As Object
        Public Property DataMember As String
        ''' <summary>A table adapter whose Fill(DataTable) loads the DataSet given as DataSource.</summary>
        Public Property DataAdapter As Object
        Public Property PrintOnEmptyDataSource As Boolean = True

        ''' <summary>The rows to print; a report without data source has Nothing, and prints its detail once, a detail report without one has none.</summary>
        Private Function GetRows() As List(Of DataRow)
            Dim table As DataTable = TryCast(DataSource, DataTable)
            Dim ds As DataSet = TryCast(DataSource, DataSet)
            If ds IsNot Nothing Then
                If DataMember = "" OrElse Not ds.Tables.Contains(DataMember) Then Return New List(Of DataRow)
                table = ds.Tables(DataMember)
                If DataAdapter IsNot Nothing Then DataAdapter.Fill(table)
            End If
            If table Is Nothing Then Return If(TypeOf Me Is DetailReportBand, New List(Of DataRow), Nothing)
            Return table.Rows.Cast(Of DataRow).ToList()
        End Function

        Private Shared Function Value(ByVal row As DataRow, ByVal member As String) As Object
            If row Is Nothing OrElse member Is Nothing Then Return Nothing
            Dim i As Integer = row.Table.Columns.IndexOf(member.Substring(member.LastIndexOf("."c) + 1))
            Return If(i < 0, Nothing, row(i))
        End Function

        Private Shared Function Formatted(ByVal v As Object, ByVal fmt As String) As String
            If fmt = "" Then Return If(v Is Nothing, "", v.ToString())
            Return String.Format(fmt, v)
        End Function

        Private Shared Function GroupKey(ByVal g As GroupHeaderBand, ByVal row As DataRow) As String
            Return String.Join(ChrW(1), g.GroupFields.Select(Function(f) Convert.ToString(Value(row, f.FieldName))))
        End Function

        ''' <summary>The controls of a band with their places, panels opened, hidden ones left out.</summary>
        Private Shared Sub Flatten(ByVal parent As XRControl, ByVal origin As PointF, ByVal list As List(Of KeyValuePair(Of XRControl, PointF)))
            For Each c As XRControl In parent.Controls
                If Not c.Visible Then Continue For
                Dim p As New PointF(origin.X + c.LocationF.X, origin.Y + c.LocationF.Y)
                If TypeOf c Is XRPanel Then Flatten(c, p, list) Else list.Add(New KeyValuePair(Of XRControl, PointF)(c, p))
            Next
        End Sub

        Private Shared Function SummaryLabels(ByVal band As Band) As IEnumerable(Of XRLabel)
            Dim list As New List(Of KeyValuePair(Of XRControl, PointF))
            Flatten(band, PointF.Empty, list)
            Return list.Select(Function(kv) TryCast(kv.Key, XRLabel)).Where(Function(l) l IsNot Nothing AndAlso l.Summary IsNot Nothing)
        End Function

        Private Sub PrintBand(ByVal band As Band, ByVal row As DataRow, ByVal sb As StringBuilder, ByVal width As Integer)
            If band Is Nothing OrElse Not band.Visible Then Return
            Dim items As New List(Of KeyValuePair(Of XRControl, PointF))
            Flatten(band, PointF.Empty, items)
            For Each kv In items
                Dim lbl As XRLabel = TryCast(kv.Key, XRLabel)
                Dim b As XRBinding = kv.Key.DataBindings.FirstOrDefault(Function(x) x.PropertyName = "Text")
                If lbl IsNot Nothing AndAlso lbl.Summary IsNot Nothing Then
                    Dim fmt As String = lbl.Summary.FormatString
                    If fmt = "" AndAlso b IsNot Nothing Then fmt = b.FormatString
                    lbl.Text = Formatted(lbl.Summary.GetResult(), fmt)
                    lbl.OnSummaryCalculated()
                ElseIf b IsNot Nothing Then
                    kv.Key.Text = Formatted(Value(row, b.DataMember), b.FormatString)
                ElseIf TypeOf kv.Key Is XRPageInfo Then
                    kv.Key.Text = If(CType(kv.Key, XRPageInfo).PageInfo = XtraPrinting.PageInfo.DateTime, Date.Now.ToString(), "1 / 1")
                End If
            Next
            For Each kv In items
                kv.Key.OnBeforePrint()
            Next
            For Each rowItems In items.GroupBy(Function(kv) kv.Value.Y).OrderBy(Function(g) g.Key)
                Dim line As New StringBuilder
                For Each kv In rowItems.OrderBy(Function(x) x.Value.X)
                    If TypeOf kv.Key Is XRLine Then Continue For
                    Dim col As Integer = CInt(kv.Value.X / 8)
                    If line.Length < col Then line.Append(" "c, col - line.Length) Else If line.Length > 0 Then line.Append(" "c)
                    line.Append(kv.Key.Text.Replace(vbCrLf, " ").Replace(vbLf, " "))
                Next
                If line.ToString().Trim() <> "" Then
                    sb.AppendLine(line.ToString().TrimEnd())
                ElseIf rowItems.All(Function(kv) TypeOf kv.Key Is XRLine) Then
                    sb.AppendLine(New String("-"c, width))
                End If
            Next
        End Sub

        Friend Sub Render(ByVal sb As StringBuilder, ByVal width As Integer)
            If Not Visible Then Return
            Dim rows As List(Of DataRow) = GetRows()
            If rows IsNot Nothing AndAlso rows.Count = 0 AndAlso Not PrintOnEmptyDataSource Then Return
            Dim groups As List(Of GroupHeaderBand) = Bands.OfType(Of GroupHeaderBand).OrderByDescending(Function(g) g.Level).ToList()
            Dim footers As List(Of GroupFooterBand) = Bands.OfType(Of GroupFooterBand).OrderBy(Function(g) g.Level).ToList()
            Dim details As List(Of DetailReportBand) = Bands.OfType(Of DetailReportBand).OrderBy(Function(d) d.Level).ToList()
            ' Each summary label of this report, with the Level of its band when that is a group band.
            Dim sums As New Dictionary(Of XRLabel, Integer)
            For Each b In Bands.Where(Function(x) Not TypeOf x Is DetailReportBand)
                For Each l In SummaryLabels(b)
                    sums(l) = LevelOf(b)
                    l.Summary.Reset()
                Next
            Next

            If rows IsNot Nothing Then
                Dim sorted As IOrderedEnumerable(Of DataRow) = rows.OrderBy(Function(r) 0)
                For Each g In groups
                    For Each f In g.GroupFields.Where(Function(x) x.SortOrder <> XRColumnSortOrder.None)
                        Dim name As String = f.FieldName
                        If f.SortOrder = XRColumnSortOrder.Ascending Then
                            sorted = sorted.ThenBy(Function(r) Value(r, name), ValueComparer.Instance)
                        Else
                            sorted = sorted.ThenByDescending(Function(r) Value(r, name), ValueComparer.Instance)
                        End If
                    Next
                Next
                rows = sorted.ToList()
            End If
            Dim items As List(Of DataRow) = If(rows, New List(Of DataRow) From {Nothing})
            Dim first As DataRow = items.FirstOrDefault()

            PrintBands(Of TopMarginBand)(first, sb, width)
            PrintBands(Of ReportHeaderBand)(first, sb, width)
            PrintBands(Of PageHeaderBand)(first, sb, width)
            Dim prev As DataRow = Nothing
            For i As Integer = 0 To items.Count - 1
                Dim row As DataRow = items(i)
                Dim start As Integer = 0
                If i > 0 Then
                    start = groups.Count
                    For g As Integer = 0 To groups.Count - 1
                        If GroupKey(groups(g), prev) <> GroupKey(groups(g), row) Then start = g : Exit For
                    Next
                    For g As Integer = groups.Count - 1 To start Step -1
                        Dim level As Integer = groups(g).Level
                        footers.Where(Function(f) f.Level = level).ToList().ForEach(Sub(f) PrintBand(f, prev, sb, width))
                    Next
                End If
                For g As Integer = start To groups.Count - 1
                    Dim level As Integer = groups(g).Level
                    For Each kv In sums.Where(Function(s) s.Value = level AndAlso s.Key.Summary.Running = SummaryRunning.Group)
                        kv.Key.Summary.Reset()
                    Next
                    PrintBand(groups(g), row, sb, width)
                Next
                For Each l In sums.Keys
                    l.Summary.Add(Value(row, l.DataBindings.Select(Function(b) b.DataMember).FirstOrDefault()))
                Next
                PrintBands(Of DetailBand)(row, sb, width)
                details.ForEach(Sub(d) d.Render(sb, width))
                prev = row
            Next
            If items.Count > 0 Then footers.ForEach(Sub(f) PrintBand(f, prev, sb, width))
            PrintBands(Of ReportFooterBand)(prev, sb, width)
            PrintBands(Of PageFooterBand)(prev, sb, width)
            PrintBands(Of BottomMarginBand)(prev, sb, width)
        End Sub

        Private Shared Function LevelOf(ByVal b As Band) As Integer
            If TypeOf b Is GroupHeaderBand Then Return CType(b, GroupHeaderBand).Level
            If TypeOf b Is GroupFooterBand Then Return CType(b, GroupFooterBand).Level
            Return -1
        End Function

        Private Sub PrintBands(Of T As Band)(ByVal row As DataRow, ByVal sb As StringBuilder, ByVal width As Integer)
            For Each b In Bands.OfType(Of T)()
                PrintBand(b, row, sb, width)
            Next
        End Sub

        ''' <summary>Orders group values: empty first, then by the values themselves, or their text when they differ in type.</summary>
        Private Class ValueComparer
            Implements IComparer(Of Object)
            Public Shared ReadOnly Instance As New ValueComparer

            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer(Of Object).Compare
                Dim xEmpty As Boolean = x Is Nothing OrElse TypeOf x Is DBNull
                Dim yEmpty As Boolean = y Is Nothing OrElse TypeOf y Is DBNull
                If xEmpty OrElse yEmpty Then Return yEmpty.CompareTo(xEmpty)
                If x.GetType() Is y.GetType() AndAlso TypeOf x Is IComparable Then Return CType(x, IComparable).CompareTo(y)
                Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture)
            End Function
        End Class
    End Class

    Public Class XtraReport
        Inherits XtraReportBase
        Implements ISupportInitialize

        Public ReadOnly Property CalculatedFields As New List(Of CalculatedField)
        Public ReadOnly Property StyleSheet As New List(Of XRControlStyle)
        Public ReadOnly Property ExportOptions As New Global.DevExpress.XtraPrinting.ExportOptions
        Public Property Landscape As Boolean
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property Version As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The report laid out as text, as ShowPreview shows it and PrintDialog writes it.</summary>
        Public Function CreateText() As String
            Dim sb As New StringBuilder
            Render(sb, Math.Max(20, (PageWidth - Margins.Left - Margins.Right) \ 8))
            Return sb.ToString()
        End Function

        Public Sub ShowPreview()
            Dim f As New Form With {.Text = Me.GetType().Name, .Size = New Size(1000, 700)}
            Dim t As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both,
                                       .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
            t.Lines = CreateText().Split(New String() {Environment.NewLine}, StringSplitOptions.None)
            f.Controls.Add(t)
            f.Show()
        End Sub

        Public Sub PrintDialog()
            File.WriteAllText(Path.Combine(Path.GetTempPath(), "SelsaTor-" & Me.GetType().Name & ".txt"), CreateText())
        End Sub
    End Class

End Namespace
