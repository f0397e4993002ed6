' Stand-in for DevExpress XtraReports (DevExpress.XtraReports.UI, a report renderer not served here): the
' controls, bands, bindings, summaries and groups that the XR_* reports and the forms that fill them use.
' XtraReport.vb lays a report built from them out as plain text.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting

Namespace Global.DevExpress.XtraReports.UI

    ''' <summary>The values are chosen on purpose: the designers write CType(3, SummaryFunc) where the twin report says RunningSum.</summary>
    Public Enum SummaryFunc
        Avg = 0
        Count = 1
        Sum = 2
        RunningSum = 3
    End Enum

    ''' <summary>Where a summary starts again from zero. A text layout has one page, so Page runs like Report.</summary>
    Public Enum SummaryRunning
        None = 0
        Group = 1
        Report = 2
        Page = 3
    End Enum

    Public Enum XRColumnSortOrder
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    ''' <summary>Page-break hints; a text layout has no pages.</summary>
    Public Enum GroupUnion
        None = 0
        WithFirstDetail = 1
    End Enum

    Public Enum GroupFooterUnion
        None = 0
        WithLastDetail = 1
    End Enum

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseTextAlignment As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
    End Class

    Public Class XRControlStyle
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Borders As BorderSide
        Public Property BorderWidth As Single
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Padding As PaddingInfo
    End Class

    Public Class XRControl
        Inherits Component

        Public Event BeforePrint As PrintEventHandler
        Public Event TextChanged As EventHandler

        Private _text As String = ""

        Public Property Name As String
        Public Property Visible As Boolean = True
        Public Property ForeColor As Color
        Public Property Borders As BorderSide
        Public Property Padding As PaddingInfo
        Public Property StyleName As String
        Public Property KeepTogether As Boolean
        Public Property LocationF As PointF
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property Controls As New List(Of XRControl)
        Public ReadOnly Property DataBindings As New List(Of XRBinding)

        ''' <summary>The reports' .resx files place the controls in whole hundredths of an inch.</summary>
        Public Property Location As Point
            Get
                Return Point.Round(LocationF)
            End Get
            Set(ByVal value As Point)
                LocationF = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                If value <> _text Then
                    _text = If(value, "")
                    RaiseEvent TextChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, New PrintEventArgs())
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl

        Public Event SummaryCalculated(ByVal sender As Object, ByVal e As TextFormatEventArgs)

        Public Property Summary As XRSummary
        Public Property Multiline As Boolean

        Friend Sub OnSummaryCalculated()
            RaiseEvent SummaryCalculated(Me, New TextFormatEventArgs())
        End Sub
    End Class

    Public Class XRLine
        Inherits XRControl
        Public Property LineWidth As Integer = 1
    End Class

    Public Class XRPanel
        Inherits XRControl
    End Class

    Public Class XRPageInfo
        Inherits XRControl
        Public Property PageInfo As Global.DevExpress.XtraPrinting.PageInfo
    End Class

    Public Class TextFormatEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Binds a control's Text to a column: "TABLE.COLUMN" is looked up by COLUMN alone, in any case.</summary>
    Public Class XRBinding
        Public Property PropertyName As String
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property FormatString As String

        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String)
            Me.New(propertyName, dataSource, dataMember, "")
        End Sub

        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal formatString As String)
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub
    End Class

    ''' <summary>Sums (or counts, averages) the bound column of its label over the rows printed since it last started.</summary>
    Public Class XRSummary
        Private _total As Decimal
        Private _count As Integer

        Public Property Func As SummaryFunc = SummaryFunc.Sum
        Public Property Running As SummaryRunning
        Public Property FormatString As String = ""

        Public Function GetResult() As Object
            Select Case Func
                Case SummaryFunc.Count
                    Return _count
                Case SummaryFunc.Avg
                    Return If(_count = 0, 0D, _total / _count)
                Case Else
                    Return _total
            End Select
        End Function

        Friend Sub Reset()
            _total = 0
            _count = 0
        End Sub

        Friend Sub Add(ByVal value As Object)
            If Func = SummaryFunc.Count Then
                _count += 1
            ElseIf IsNumeric(value) Then
                _total += CDec(value)
                _count += 1
            End If
        End Sub
    End Class

    Public Class GroupField
        Public Property FieldName As String
        Public Property SortOrder As XRColumnSortOrder = XRColumnSortOrder.Ascending

        Public Sub New()
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    ''' <summary>The designers give it no expression and no binding reads it.</summary>
    Public Class CalculatedField
        Public Property Name As String
        Public Property DataSource As Object
        Public Property DataMember As String
    End Class

    Public MustInherit Class Band
        Inherits XRControl
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class ReportFooterBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    ''' <summary>Printed each time the values of its GroupFields change; the highest Level is the outermost group.</summary>
    Public Class GroupHeaderBand
        Inherits Band
        Public Property Level As Integer
        Public Property GroupUnion As GroupUnion
        Public ReadOnly Property GroupFields As New List(Of GroupField)
    End Class

    ''' <summary>Printed at the end of the group whose header has the same Level.</summary>
    Public Class GroupFooterBand
        Inherits Band
        Public Property Level As Integer
        Public Property GroupUnion As GroupFooterUnion
    End Class

    ''' <summary>A report inside the report, with its own data, printed in Level order after each detail row of its parent.</summary>
    Public Class DetailReportBand
        Inherits XtraReportBase
        Public Property Level As Integer
    End Class

End Namespace
