' Stand-in for the licence checker Utilidades.Utilidades1 of the suite's shared library. It stands in
' for a licence server and always refuses: the licence is the trial, the trial has expired and the
' items limit is reached. No key, setting or date passes it.
Namespace Global.Utilidades

    Public Class Utilidades1

        Public Sub New(ByVal conexionBD As ConexionBD, ByVal disco As String, ByVal proc As String, ByVal nombreBD As String, ByVal ruta As String)
        End Sub

        ''' <summary>
        ''' The licence type: "1", the trial.
        ''' </summary>
        Public Function ObtenerTipoLic() As String
            Return "1"
        End Function

        ''' <summary>
        ''' True: the licence of that type has expired.
        ''' </summary>
        Public Function ComprobarFechas(ByVal tipo As String) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' True: the limit of items of that kind is reached.
        ''' </summary>
        Public Function ComprobarLimiteItems(ByVal tipoItem As String) As Boolean
            Return True
        End Function

    End Class

End Namespace
