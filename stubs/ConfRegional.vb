' Stand-in for the regional configuration window of the suite's ConfRegional module, which can't be
' had: one open instance at a time, showing and saving the regional identification kept in the
' Configuracion row whose campo is 'IdentificacionRegional'.
Imports System.Data.OleDb
Imports Utilidades

Namespace Global.ConfRegional

    Public Class frm_Principal
        Inherits Form

        Private Shared _instance As frm_Principal
        Private ReadOnly _database As ConexionBD
        Friend txtIdentificacion As New TextBox With {.Name = "txtIdentificacion", .Bounds = New Rectangle(12, 32, 296, 24)}
        Friend cmdGuardar As New Button With {.Name = "cmdGuardar", .Text = "Guardar", .Bounds = New Rectangle(220, 68, 88, 28)}

        Private Sub New(ByVal conexion As OleDbConnection)
            _database = New ConexionBD(conexion)
            Text = "Configuración regional"
            ClientSize = New Size(320, 108)
            Controls.AddRange(New Control() {New Label With {.Text = "Identificación regional", .Bounds = New Rectangle(12, 8, 296, 20)}, txtIdentificacion, cmdGuardar})
            Dim lector As DataTableReader = _database.ConsultaBD_DataTableReader("SELECT Sql FROM Configuracion WHERE campo='IdentificacionRegional'")
            If lector.Read() Then txtIdentificacion.Text = lector("Sql").ToString()
            AddHandler cmdGuardar.Click, AddressOf Guardar
            AddHandler FormClosed, Sub() _instance = Nothing
        End Sub

        Public Shared Function Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frm_Principal
            If _instance Is Nothing Then _instance = New frm_Principal(conexion)
            Return _instance
        End Function

        Private Sub Guardar(ByVal sender As Object, ByVal e As EventArgs)
            _database.ConsultaBD_DataTable("DELETE FROM Configuracion WHERE campo='IdentificacionRegional'")
            _database.ConsultaBD_DataTable("INSERT INTO Configuracion (campo, Sql) VALUES ('IdentificacionRegional', ?)", txtIdentificacion.Text)
            Close()
        End Sub

    End Class

End Namespace
