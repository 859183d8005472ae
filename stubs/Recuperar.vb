' Stand-in for the recovery of the suite's Recuperar module, which can't be had: a modal list of the
' deleted suppliers (Borrado not 0); recovering one clears its mark.
Imports System.Data.OleDb
Imports Utilidades

Namespace Global.Recuperar

    Public Class Proveedores

        ''' <summary>
        ''' "code||name" of the supplier recovered, or "PROVEEDORES" when none is.
        ''' </summary>
        Public Function Recuperar(ByVal conexion As OleDbConnection) As String
            Using lista As New Buscar.ListaProveedores(New ConexionBD(conexion), 1, "Recuperar proveedor")
                If lista.ShowDialog() = DialogResult.OK Then
                    lista.Database.ConsultaBD_DataTable("UPDATE PROVEEDORES SET Borrado=0 WHERE CODCLIENTE=?", Split(lista.Elegido, "||")(0))
                End If
                Return lista.Elegido
            End Using
        End Function

    End Class

End Namespace
