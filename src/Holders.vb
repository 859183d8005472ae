' The values that the form compares with and hands back: no row and no form.
Public Class RowHolder
    Public Shared ReadOnly Value As DataGridViewRow = Nothing
End Class

Public Class FormHolder
    Public Shared ReadOnly Value As frm_Principal = Nothing
End Class

' The class of the program's starting variables; the form creates one and reads none of it.
Public Class VariablesIniciales
End Class
