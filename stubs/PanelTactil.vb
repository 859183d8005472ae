' Stand-in for PanelTactil.ObjetoPanel, the touch panel of another module of the suite, which can't
' be had: the form declares a field of this type and calls none of its members.
Namespace Global.PanelTactil

    Public Class ObjetoPanel
    End Class

End Namespace
