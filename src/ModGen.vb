''' <summary>
''' General text helpers.
''' </summary>
Module ModGen

    ''' <summary>
    ''' The text ending in exactly one backslash.
    ''' </summary>
    Public Function AddBackSlash(ByVal Text As String) As String
        Return Text.TrimEnd("\"c) & "\"
    End Function

End Module
