' Stand-ins for Redimensionar, Colorear, Idiomas and Comprobaciones of the suite's shared library
' Utilidades, which can't be had: small working replacements with only the members the form calls.
Imports System.Data.OleDb
Imports System.IO

Namespace Global.Utilidades

    ''' <summary>
    ''' Scales a form and its controls from one size to another.
    ''' </summary>
    Public Class Redimensionar

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
        End Sub

        ''' <summary>
        ''' The working area of the primary screen.
        ''' </summary>
        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.WorkingArea.Width
            alto = Screen.PrimaryScreen.WorkingArea.Height
        End Sub

        ''' <summary>
        ''' Sizes the form to the new size and scales the position, size and font of every control in
        ''' it by the ratio of the new size to the old one. The caller's flag is not used here.
        ''' </summary>
        Public Sub CambiarTamaño(ByVal formulario As Form, ByVal anchoAnt As Double, ByVal altoAnt As Double,
                                 ByVal anchoNuevo As Double, ByVal altoNuevo As Double, Optional ByVal flag As Boolean = False)
            Dim fx As Double = anchoNuevo / anchoAnt
            Dim fy As Double = altoNuevo / altoAnt
            formulario.SuspendLayout()
            formulario.Size = New Size(CInt(anchoNuevo), CInt(altoNuevo))
            Escalar(formulario.Controls, fx, fy)
            formulario.ResumeLayout()
        End Sub

        ''' <summary>
        ''' The children are scaled before their container: a control with no font of its own shows
        ''' its container's, which would otherwise be scaled once more at each level.
        ''' </summary>
        Private Sub Escalar(ByVal controles As Control.ControlCollection, ByVal fx As Double, ByVal fy As Double)
            For Each c As Control In controles
                Escalar(c.Controls, fx, fy)
                c.SetBounds(CInt(c.Left * fx), CInt(c.Top * fy), CInt(c.Width * fx), CInt(c.Height * fy))
                c.Font = New Font(c.Font.FontFamily, CSng(c.Font.Size * Math.Min(fx, fy)), c.Font.Style)
            Next
        End Sub

        ''' <summary>
        ''' Makes the form a tenth smaller.
        ''' </summary>
        Public Sub ReducirResolucion(ByVal formulario As Form)
            CambiarTamaño(formulario, formulario.Width, formulario.Height, formulario.Width * 0.9, formulario.Height * 0.9)
        End Sub

        ''' <summary>
        ''' Opens the help file at ruta, or tells the user that it is not there.
        ''' </summary>
        Public Shared Sub AbrirAyuda(ByVal ventana As String, ByVal ruta As String)
            If File.Exists(ruta) Then
                Process.Start(ruta)
            Else
                MsgBox("No se encuentra la ayuda: " & ruta, MsgBoxStyle.Information, "Ayuda")
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Paints forms with one of a cycle of colour themes.
    ''' </summary>
    Public Class Colorear

        ' Each theme: background, focused box, text box.
        Private Shared ReadOnly Temas()() As Color = {
            New Color() {Color.FromArgb(150, 186, 219), Color.LightYellow, Color.White},
            New Color() {Color.Silver, Color.LightCyan, Color.WhiteSmoke},
            New Color() {Color.DarkSeaGreen, Color.Honeydew, Color.White}}

        Private _indice As Integer
        Private _database As ConexionBD

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal nombre As String)
            _database = New ConexionBD(conexion)
        End Sub

        Public Sub AumentarIndicecol()
            _indice = (_indice + 1) Mod Temas.Length
        End Sub

        Public Function ObtenerColor_Foco() As Color
            Return Temas(_indice)(1)
        End Function

        Public Function ObtenercolorTextBox() As Color
            Return Temas(_indice)(2)
        End Function

        ''' <summary>
        ''' Panels take the theme's background and text boxes its text-box colour.
        ''' </summary>
        Public Sub ColorearFormulario(ByVal formulario As Control)
            For Each c As Control In formulario.Controls
                If TypeOf c Is Panel Then c.BackColor = Temas(_indice)(0)
                If TypeOf c Is TextBox OrElse TypeOf c Is NumericUpDown Then c.BackColor = ObtenercolorTextBox()
                ColorearFormulario(c)
            Next
        End Sub

        ''' <summary>
        ''' Whether the form may be changed: the Modificar of its row in Restricciones, True with no row.
        ''' </summary>
        Public Function ObtenerRestriccionModificar(ByVal nombreFormulario As String) As Boolean
            Dim lector As DataTableReader = _database.ConsultaBD_DataTableReader("SELECT Modificar FROM Restricciones WHERE Formulario=?", nombreFormulario)
            Return Not lector.Read() OrElse CBool(lector("Modificar"))
        End Function

    End Class

    ''' <summary>
    ''' Translates forms from the Traducciones table.
    ''' </summary>
    Public Class Idiomas

        ''' <summary>
        ''' Replaces the text of the form and its controls by its translation; text with none stays.
        ''' </summary>
        Public Sub TraducirFormulario(ByVal conexion As OleDbConnection, ByVal formulario As Control)
            Dim traducciones As New Dictionary(Of String, String)
            For Each fila As DataRow In New ConexionBD(conexion).ConsultaBD_DataTable("SELECT Texto, Traduccion FROM Traducciones").Rows
                traducciones(fila("Texto")) = fila("Traduccion")
            Next
            Traducir(formulario, traducciones)
        End Sub

        Private Sub Traducir(ByVal control As Control, ByVal traducciones As Dictionary(Of String, String))
            If traducciones.ContainsKey(control.Text) Then control.Text = traducciones(control.Text)
            For Each c As Control In control.Controls
                Traducir(c, traducciones)
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Key filters for the input boxes: a refused key comes back as ChrW(0).
    ''' </summary>
    Public Class Comprobaciones

        Public Function textoSoloNumeros(ByVal tecla As Char) As Char
            If Char.IsDigit(tecla) OrElse Char.IsControl(tecla) Then Return tecla
            Return ChrW(0)
        End Function

        ''' <summary>
        ''' As textoSoloNumeros, and one decimal separator when the box holds none yet.
        ''' </summary>
        Public Function textoNumerico(ByVal tecla As Char, ByVal sender As Object) As Char
            Dim texto As String = sender.Text
            If (tecla = "."c OrElse tecla = ","c) AndAlso Not (texto.Contains(".") OrElse texto.Contains(",")) Then Return tecla
            Return textoSoloNumeros(tecla)
        End Function

    End Class

End Namespace
