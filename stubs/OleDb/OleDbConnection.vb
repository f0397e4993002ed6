' Stand-in for System.Data.OleDb.OleDbConnection, which Mono does not implement. A Firebird string
' ("Provider=Firebird;Data Source=<server>;Initial Catalog=<file>;User ID=...;Password=...") is
' handed on to FirebirdSql.Data.FirebirdClient; a "Provider=Microsoft.ACE.OLEDB..." Excel string
' to ExcelDataReader, which reads the whole workbook at Open, one table per sheet.
Imports System.Data.Common
Imports System.IO
Imports ExcelDataReader
Imports FirebirdSql.Data.FirebirdClient

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend FbConn As FbConnection
        ' Excel: the sheets by their ACE name ("Feuil1$"), first row as column names.
        Friend Feuilles As Dictionary(Of String, DataTable)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                ' An Excel connection stays Open from Open to Close without holding the file,
                ' since the workbook was read whole into Feuilles.
                If Feuilles IsNot Nothing OrElse (FbConn IsNot Nothing AndAlso FbConn.State = ConnectionState.Open) Then Return ConnectionState.Open
                Return ConnectionState.Closed
            End Get
        End Property

        Public Sub Open()
            Dim cs As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            If cs("Provider").ToString.StartsWith("Microsoft.ACE.OLEDB", StringComparison.OrdinalIgnoreCase) Then
                Feuilles = LireClasseur(cs("Data Source").ToString)
            Else
                ' Charset, dialect and client library are fixed here, whatever the connection
                ' string holds.
                Dim fb As New FbConnectionStringBuilder With {.DataSource = cs("Data Source").ToString, .Database = cs("Initial Catalog").ToString,
                    .UserID = cs("User ID").ToString, .Password = cs("Password").ToString, .Charset = "UTF8", .Dialect = 3, .ClientLibrary = "libfbclient.so.2"}
                FbConn = New FbConnection(fb.ToString)
                FbConn.Open()
            End If
        End Sub

        Public Sub Close()
            If FbConn IsNot Nothing Then FbConn.Close()
            Feuilles = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ' Only the Excel sheet list (OleDbSchemaGuid.Tables), sorted by name as the ACE provider gives it.
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' restrictions is ignored, unlike OleDbConnection, which filters the rows by it; any
            ' schema but Tables, or a Firebird connection, throws NotSupportedException here.
            If Feuilles Is Nothing OrElse schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException("GetOleDbSchemaTable")
            Dim dt As New DataTable("Tables")
            For Each nom In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(nom)
            Next
            For Each nom In Feuilles.Keys.OrderBy(Function(s) s, StringComparer.OrdinalIgnoreCase)
                dt.Rows.Add(Nothing, Nothing, nom, "TABLE")
            Next
            Return dt
        End Function

        Private Shared Function LireClasseur(ByVal fichier As String) As Dictionary(Of String, DataTable)
            Dim feuilles As New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
            Using flux = File.Open(fichier, FileMode.Open, FileAccess.Read), xl = ExcelReaderFactory.CreateReader(flux)
                Do
                    Dim lignes As New List(Of Object())
                    While xl.Read()
                        Dim ligne(xl.FieldCount - 1) As Object
                        For i = 0 To xl.FieldCount - 1
                            ligne(i) = xl.GetValue(i)
                        Next
                        lignes.Add(ligne)
                    End While
                    Dim nom = xl.Name & "$"
                    If nom.Any(Function(c) Not Char.IsLetterOrDigit(c) AndAlso c <> "_"c AndAlso c <> "$"c) Then nom = "'" & nom & "'"
                    feuilles(nom) = TableFeuille(lignes, xl.FieldCount)
                Loop While xl.NextResult()
            End Using
            Return feuilles
        End Function

        ' Row 1 names the columns (F1, F2 ... when empty); a column takes the type of its first value
        ' below, and a value of another type reads as text in a text column, else as DBNull.
        Private Shared Function TableFeuille(ByVal lignes As List(Of Object()), ByVal nbCols As Integer) As DataTable
            Dim dt As New DataTable
            For c = 0 To nbCols - 1
                Dim i = c
                Dim entete = If(lignes.Count > 0, lignes(0)(i), Nothing)
                Dim type = lignes.Skip(1).Select(Function(l) l(i)).FirstOrDefault(Function(v) v IsNot Nothing AndAlso v IsNot DBNull.Value)
                dt.Columns.Add(If(entete Is Nothing OrElse entete.ToString = "", "F" & (i + 1), entete.ToString), If(type Is Nothing, GetType(String), type.GetType))
            Next
            For Each ligne In lignes.Skip(1)
                Dim rangee = dt.NewRow
                For i = 0 To nbCols - 1
                    Dim v = ligne(i)
                    If v Is Nothing OrElse v Is DBNull.Value Then Continue For
                    If v.GetType Is dt.Columns(i).DataType Then
                        rangee(i) = v
                    ElseIf dt.Columns(i).DataType Is GetType(String) Then
                        rangee(i) = v.ToString
                    End If
                Next
                dt.Rows.Add(rangee)
            Next
            Return dt
        End Function

    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("5e1f3a52-8d2b-4c3e-9a41-7b0c6f2d9e15")
    End Class

End Namespace
