' Stand-in for the program's hidden string table: it returns the placeholder "res:" & n for every
' number and decodes nothing. The placeholder is an absolute URI, as the designer's callers need.
Friend Module ResourceStrings2

    Public Function cl(ByVal n As Integer) As String
        Return "res:" & n
    End Function

    Public Function Data(ByVal n As Integer) As String
        Return cl(n)
    End Function

    Public Function GetString(ByVal n As Integer) As String
        Return cl(n)
    End Function

End Module
