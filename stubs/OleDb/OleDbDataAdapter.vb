' Stand-in for System.Data.OleDb.OleDbDataAdapter, which Mono does not implement: Fill reads the
' select command's rows into a DataTable, opening and closing the connection when it was closed.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        ' Columns are matched by name and added when missing; a repeated name gets 1, 2 ... after it.
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim cn = SelectCommand.Connection
            Dim ouverte = cn.State = ConnectionState.Open
            If Not ouverte Then cn.Open()
            Dim n = 0
            Dim r = SelectCommand.ExecuteReader()
            Try
                Dim noms(r.FieldCount - 1) As String
                For i = 0 To r.FieldCount - 1
                    noms(i) = r.GetName(i)
                    Dim k = 0
                    While Array.IndexOf(noms, noms(i)) < i
                        k += 1
                        noms(i) = r.GetName(i) & k
                    End While
                    If Not dataTable.Columns.Contains(noms(i)) Then dataTable.Columns.Add(noms(i), r.GetFieldType(i))
                Next
                While r.Read()
                    Dim rangee = dataTable.NewRow
                    For i = 0 To noms.Length - 1
                        rangee(noms(i)) = r.GetValue(i)
                    Next
                    dataTable.Rows.Add(rangee)
                    n += 1
                End While
            Finally
                r.Close()
                If Not ouverte Then cn.Close()
            End Try
            Return n
        End Function

    End Class

End Namespace
