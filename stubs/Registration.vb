' Stand-in for the product key check: the rule that accepts a registration key is not in the
' program's files, so this stand-in refuses every key. It is compiled into the program.
Module Registration

    Public Function CheckRegKey(ByVal strName As String, ByVal strKey As String) As Boolean
        Return False
    End Function
End Module
