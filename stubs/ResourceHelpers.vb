' Stand-in for the readers of the program's hidden values. The original reads them from embedded
' data that this project does not have; this stand-in decodes nothing and holds none of them: every
' number is 0 and every text is "". The README says what this stops.
Namespace Global.ResourceHelpers

    Public Module EmbeddedDataReader
        Public Function ReadInt32(ByVal offset As Integer) As Integer
            Return 0
        End Function
    End Module

    Public Module StringResourceReader
        Public Function ReadString(ByVal offset As Integer) As String
            Return ""
        End Function
    End Module

End Namespace
