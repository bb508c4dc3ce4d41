' Stand-in for the Access database engine (System.Data.OleDb with the ACE provider), which Mono
' does not implement. Each .accdb named by the connection string's Data Source is kept as a
' SQLite file through Mono.Data.Sqlite; backslashes in the path are turned into the local separator.
Imports Mono.Data.Sqlite

Namespace Global

    Public Class OleDbConnection

        Private _conexion As SqliteConnection
        Private _ConnectionString As String

        Public Sub New(ByVal connectionString As String)
            _ConnectionString = connectionString
            _conexion = New SqliteConnection("Data Source=" & DataSource.Replace("\", IO.Path.DirectorySeparatorChar))
        End Sub

        Public ReadOnly Property ConnectionString As String
            Get
                Return _ConnectionString
            End Get
        End Property

        ''' <summary>The Data Source part of the connection string, as written.</summary>
        Public ReadOnly Property DataSource As String
            Get
                For Each parte As String In _ConnectionString.Split(";"c)
                    If parte.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then
                        Return parte.Substring(parte.IndexOf("="c) + 1).Trim()
                    End If
                Next
                Return ""
            End Get
        End Property

        Public ReadOnly Property Database As String
            Get
                Return IO.Path.GetFileNameWithoutExtension(DataSource.Replace("\", "/"))
            End Get
        End Property

        Public Sub Open()
            _conexion.Open()
        End Sub

        Public Sub Close()
            _conexion.Close()
        End Sub

        Public Function CreateCommand() As IDbCommand
            Return _conexion.CreateCommand()
        End Function

    End Class

End Namespace
