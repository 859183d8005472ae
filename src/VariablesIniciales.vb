' The class of the program's starting variables; the form creates one and reads none of it.
Public Class VariablesIniciales
End Class
