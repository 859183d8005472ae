' Stand-in for Utilidades.ConexionBD of the suite's shared library, which can't be had: it runs the
' program's SQL on the SQLite database behind the OleDbConnection stand-in. A failing statement
' raises its error, as OleDb does.
Imports System.Data.OleDb
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Global.Utilidades

    Public Class ConexionBD

        Public _conexion As OleDbConnection

        ''' <summary>
        ''' Keeps the connection and opens it when it is closed.
        ''' </summary>
        Public Sub New(ByVal conexion As OleDbConnection)
            _conexion = conexion
            If _conexion.State <> ConnectionState.Open Then _conexion.Open()
        End Sub

        ''' <summary>
        ''' Opens Recursos\BD.mdb beside the executable.
        ''' </summary>
        Public Shared Function AbrirConexion() As ConexionBD
            Return New ConexionBD(New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Recursos\BD.mdb;"))
        End Function

        ''' <summary>
        ''' Runs a statement and returns its rows; each ? in the text takes the next of valores. As Jet
        ''' does, a column that is an unnamed expression is named Expr1000 for the first column of the
        ''' select list, Expr1001 for the second, and so on (SQLite names it by its text).
        ''' </summary>
        Public Function ConsultaBD_DataTable(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
            Dim tabla As New DataTable
            Using orden As New SqliteCommand(sql, _conexion.Sqlite)
                For Each valor As Object In valores
                    orden.Parameters.Add(New SqliteParameter With {.Value = valor})
                Next
                Using lector As SqliteDataReader = orden.ExecuteReader()
                    tabla.Load(lector)
                End Using
            End Using
            For Each columna As DataColumn In tabla.Columns
                If Not Regex.IsMatch(columna.ColumnName, "^[^\W\d]\w*$") Then columna.ColumnName = "Expr" & (1000 + columna.Ordinal)
            Next
            Return tabla
        End Function

        Public Function ConsultaBD_DataTableReader(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTableReader
            Return ConsultaBD_DataTable(sql, valores).CreateDataReader()
        End Function

        ''' <summary>
        ''' Runs the statement it is given on the local database.
        ''' </summary>
        Public Sub Update_BD_Local(ByVal tabla As String, ByVal sql As String, ByVal codigo As String, ByVal esNuevo As Boolean, ByVal condicion As String,
                                   ByVal registrar As Boolean, ByVal valor As String, ByVal campo As String, ByVal campo2 As String, ByVal id As Long)
            ConsultaBD_DataTable(sql)
        End Sub

    End Class

End Namespace
