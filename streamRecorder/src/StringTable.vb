' Stand-in for the program's hidden string table, which is not part of these sources.
' It decodes nothing: every id comes back as its own digits.
Public Module StringTable
    Public Function GetString(ByVal id As Integer) As String
        Return id.ToString()
    End Function
End Module

' The same table under the names ConversionPresets and FFConverter use.
Public Module ResourceStrings
    Public Function ne(ByVal id As Integer) As String
        Return StringTable.GetString(id)
    End Function

    Public Function GetString(ByVal id As Integer) As String
        Return StringTable.GetString(id)
    End Function
End Module
