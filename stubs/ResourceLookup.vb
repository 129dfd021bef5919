' Stand-in for the program's hidden-string lookup. The strings it serves are hidden from readers
' of this source and are not reproduced here: every call throws NotSupportedException naming the
' id it was asked for.
Friend Module ResourceLookup

    Public Function hWnPklmODr(ByVal id As Integer) As String
        Throw New NotSupportedException("ResourceLookup.hWnPklmODr(" & id & ") is a stand-in; the hidden string is not available.")
    End Function

End Module
