' Stand-in for System.Data.OleDb.OleDbCommand, which Mono does not implement. On a Firebird
' connection it runs through a FirebirdSql.Data.FirebirdClient FbCommand (positional "?" markers,
' each statement in its own transaction, committed at once); on an Excel connection it reads
' "SELECT * FROM [Feuil1$]" from the sheets the connection loaded.
Imports FirebirdSql.Data.FirebirdClient

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly fb As New FbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public ReadOnly Property Parameters As FbParameterCollection
            Get
                Return fb.Parameters
            End Get
        End Property

        Private Function Prepare() As FbCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("OleDbCommand: la connexion n'est pas ouverte.")
            fb.CommandText = CommandText
            fb.Connection = Connection.FbConn
            Return fb
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Prepare()
            If Connection.Feuilles Is Nothing Then Return New OleDbDataReader(fb.ExecuteReader())
            Dim debut = CommandText.IndexOf("["c)
            ' Only the name between the first [ and the last ] counts, so [Feuil1$] gives sheet
            ' Feuil1$; the rest of the SELECT is ignored, where the ACE provider would run it
            ' whole.
            Dim nom = CommandText.Substring(debut + 1, CommandText.LastIndexOf("]"c) - debut - 1).Trim("'"c)
            Dim feuille = Connection.Feuilles.FirstOrDefault(Function(f) f.Key.Trim("'"c).TrimEnd("$"c).Equals(nom.TrimEnd("$"c), StringComparison.OrdinalIgnoreCase)).Value
            If feuille Is Nothing Then Throw New InvalidOperationException("Feuille introuvable : " & nom)
            Return New OleDbDataReader(feuille.CreateDataReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepare().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Prepare().ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            fb.Dispose()
        End Sub

    End Class

End Namespace
