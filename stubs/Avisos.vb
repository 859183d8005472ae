' Stand-ins for the notices of the suite's Avisos module, which can't be had: modal forms that show
' their message and close with their button.
Imports System.Data.OleDb

Namespace Global.Avisos

    ''' <summary>
    ''' The items limit of that kind is reached.
    ''' </summary>
    Public Class frmAvisoLimite
        Inherits Form

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String, ByVal tipoItem As String)
            Componer(Me, "Se ha alcanzado el límite de elementos de su licencia: " & tipoItem)
        End Sub

    End Class

    ''' <summary>
    ''' The licence has expired.
    ''' </summary>
    Public Class frmModCaducado
        Inherits Form

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
            Componer(Me, "El periodo de su licencia ha caducado. Esta función no está disponible.")
        End Sub

    End Class

    Friend Module Aviso

        Friend Sub Componer(ByVal aviso As Form, ByVal mensaje As String)
            Dim lblMensaje As New Label With {.Text = mensaje, .Bounds = New Rectangle(12, 12, 336, 60)}
            Dim cmdAceptar As New Button With {.Text = "Aceptar", .Name = "cmdAceptar", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(136, 80, 88, 28)}
            aviso.Text = "Aviso"
            aviso.FormBorderStyle = FormBorderStyle.FixedDialog
            aviso.StartPosition = FormStartPosition.CenterScreen
            aviso.ClientSize = New Size(360, 120)
            aviso.Controls.AddRange(New Control() {lblMensaje, cmdAceptar})
            aviso.AcceptButton = cmdAceptar
        End Sub

    End Module

End Namespace
