' Stand-in for the help button control of the suite's BotonAyuda module, which can't be had: a click
' opens the help file that WebAyuda names, beside the executable.
Imports System.IO

Namespace Global.BotonAyuda

    Public Class BotonAyuda
        Inherits Button

        Public Property WebAyuda As String

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Utilidades.Redimensionar.AbrirAyuda("", Path.Combine(Application.StartupPath, WebAyuda))
        End Sub

    End Class

End Namespace
