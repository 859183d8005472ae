' Stand-in for the search of the suite's Buscar module, which can't be had: a modal list of the
' suppliers that are not deleted, filtered by the text typed.
Imports System.Data.OleDb
Imports Utilidades

Namespace Global.Buscar

    Public Class Proveedores

        ''' <summary>
        ''' "code||name" of the supplier accepted, or "PROVEEDORES" when none is.
        ''' </summary>
        Public Function Buscar(ByVal conexion As OleDbConnection) As String
            Using lista As New ListaProveedores(New ConexionBD(conexion), 0, "Buscar proveedor")
                lista.ShowDialog()
                Return lista.Elegido
            End Using
        End Function

    End Class

    ''' <summary>
    ''' The suppliers whose Borrado is that value and whose code or name contains txtBuscar's text.
    ''' </summary>
    Friend Class ListaProveedores
        Inherits Form

        Friend txtBuscar As New TextBox With {.Name = "txtBuscar", .Bounds = New Rectangle(12, 12, 376, 24)}
        Friend grid As New DataGridView With {.Name = "grid", .Bounds = New Rectangle(12, 44, 376, 220), .ReadOnly = True,
            .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Friend cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Bounds = New Rectangle(300, 272, 88, 28)}
        Friend Elegido As String = "PROVEEDORES"
        Friend ReadOnly Database As ConexionBD
        Private ReadOnly _borrado As Integer

        Friend Sub New(ByVal database As ConexionBD, ByVal borrado As Integer, ByVal titulo As String)
            Me.Database = database
            _borrado = borrado
            Text = titulo
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(400, 312)
            Controls.AddRange(New Control() {txtBuscar, grid, cmdAceptar})
            AddHandler txtBuscar.TextChanged, AddressOf Cargar
            AddHandler cmdAceptar.Click, AddressOf Aceptar
            AddHandler grid.CellDoubleClick, AddressOf Aceptar
            Cargar(Nothing, Nothing)
        End Sub

        Private Sub Cargar(ByVal sender As Object, ByVal e As EventArgs)
            Dim patron As String = "%" & txtBuscar.Text & "%"
            grid.DataSource = Database.ConsultaBD_DataTable("SELECT CODCLIENTE, Proveedor FROM PROVEEDORES WHERE Borrado=? AND (CODCLIENTE LIKE ? OR Proveedor LIKE ?) ORDER BY CODCLIENTE", _borrado, patron, patron)
        End Sub

        Private Sub Aceptar(ByVal sender As Object, ByVal e As EventArgs)
            If grid.CurrentRow Is Nothing Then Exit Sub
            Elegido = grid.CurrentRow.Cells("CODCLIENTE").Value & "||" & grid.CurrentRow.Cells("Proveedor").Value
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
