' Stand-in for System.Data.OleDb.OleDbDataReader, which Mono does not implement: reads on through
' the FirebirdSql.Data.FirebirdClient reader, or through the rows of an Excel sheet.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Private ReadOnly r As IDataReader

        Friend Sub New(ByVal lecteur As IDataReader)
            r = lecteur
        End Sub

        Public Function Read() As Boolean
            Return r.Read()
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property

        ''' <summary>
        ''' Only the ordinal indexer exists here; OleDbDataReader also has one that takes a column
        ''' name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return r.GetValue(i)
            End Get
        End Property

        Public Function GetValue(ByVal i As Integer) As Object
            Return r.GetValue(i)
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return r.GetString(i)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As DateTime
            Return r.GetDateTime(i)
        End Function

        Public Function GetTimeSpan(ByVal i As Integer) As TimeSpan
            Return CType(r.GetValue(i), TimeSpan)
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return r.GetInt32(i)
        End Function

        Public Function GetFieldType(ByVal i As Integer) As Type
            Return r.GetFieldType(i)
        End Function

        Public Function GetName(ByVal i As Integer) As String
            Return r.GetName(i)
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return r.IsDBNull(i)
        End Function

        Public Sub Close()
            r.Close()
        End Sub

    End Class

End Namespace
