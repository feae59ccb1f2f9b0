' Stand-in for System.Data.OleDb (OleDbConnection, OleDbCommand, OleDbDataAdapter) as the program
' uses it with the Microsoft Access database. Mono does not implement OleDb, so these classes hand
' the program's SQL to the SQLite database bd.db through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Conexion As SqliteConnection

        ' Only the Data Source part of the connection string is used. |DataDirectory| stands for the
        ' AppDomain "DataDirectory" data, or the program folder when it is not set.
        Public Sub New(connectionString As String)
            Dim Ruta As String = Text.RegularExpressions.Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value.Trim()
            If Ruta.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then
                Dim Carpeta As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                If String.IsNullOrEmpty(Carpeta) Then Carpeta = AppDomain.CurrentDomain.BaseDirectory
                Ruta = IO.Path.Combine(Carpeta, Ruta.Substring("|DataDirectory|".Length).TrimStart("\"c, "/"c))
            End If
            Conexion = New SqliteConnection("Data Source=" & Ruta.Replace("\"c, IO.Path.DirectorySeparatorChar))
        End Sub

        ' Throws when the connection is already open, as OleDb does.
        Public Sub Open()
            Conexion.Open()
        End Sub

        Public Sub Close()
            Conexion.Close()
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Conexion.State
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Comando As SqliteCommand
        Public ReadOnly Property Parameters As OleDbParameterCollection

        ' Access accepts "DELETE * FROM", SQLite only "DELETE FROM".
        Public Sub New(cmdText As String, connection As OleDbConnection)
            Comando = New SqliteCommand(Text.RegularExpressions.Regex.Replace(cmdText, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", Text.RegularExpressions.RegexOptions.IgnoreCase), connection.Conexion)
            Parameters = New OleDbParameterCollection(Comando)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Comando.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Comando As SqliteCommand

        Friend Sub New(comando As SqliteCommand)
            Me.Comando = comando
        End Sub

        ' OleDb binds the "?" placeholders by position and ignores the name; SQLite does the same
        ' only for parameters without a name.
        Public Sub AddWithValue(parameterName As String, value As Object)
            Comando.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' Opens and closes a closed connection and leaves an open one open; adds the result's
        ' columns to a table that has none.
        Public Function Fill(dataTable As DataTable) As Integer
            Return New SqliteDataAdapter(SelectCommand.Comando).Fill(dataTable)
        End Function
    End Class

End Namespace
