' Stand-in for System.Data.OleDb.OleDbConnection: Mono does not implement OleDb and there is no Jet
' engine on Linux, so this connection hands on to SQLite (Mono.Data.Sqlite). The Data Source of the
' connection string names the database file; when that file does not exist it is created from the
' schema .sql file of the same name beside it.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Private _sqlite As SqliteConnection

        Public Property ConnectionString As String

        Public Sub New(ByVal cadena As String)
            ConnectionString = cadena
        End Sub

        ''' <summary>
        ''' The value of "Data Source" in the connection string with its backslashes made slashes, the
        ''' separator here, or "" when it has none.
        ''' </summary>
        Public ReadOnly Property DataSource As String
            Get
                For Each parte As String In ConnectionString.Split(";"c)
                    Dim par() As String = parte.Split(New Char() {"="c}, 2)
                    If par.Length = 2 AndAlso String.Equals(par(0).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return par(1).Trim().Replace("\", "/")
                    End If
                Next
                Return ""
            End Get
        End Property

        Public ReadOnly Property Database As String
            Get
                Return Path.GetFileNameWithoutExtension(DataSource)
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If _sqlite Is Nothing Then Return ConnectionState.Closed
                Return _sqlite.State
            End Get
        End Property

        ''' <summary>
        ''' The open SQLite connection that the Utilidades stand-ins run their statements on.
        ''' </summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return _sqlite
            End Get
        End Property

        Public Sub Open()
            Dim ruta As String = DataSource
            If Not File.Exists(ruta) Then
                Dim esquema As String = File.ReadAllText(Path.ChangeExtension(ruta, ".sql"))
                Using nueva As New SqliteConnection("Data Source=" & ruta)
                    nueva.Open()
                    Using orden As New SqliteCommand(esquema, nueva)
                        orden.ExecuteNonQuery()
                    End Using
                End Using
            End If
            _sqlite = New SqliteConnection("Data Source=" & ruta)
            _sqlite.Open()
        End Sub

        Public Sub Close()
            If _sqlite IsNot Nothing Then _sqlite.Close()
        End Sub

    End Class

End Namespace
