Module TextReplacer

    ''' <summary>
    ''' Replaces every occurrence of find in text.
    ''' </summary>
    Public Function iz(ByVal text As String, ByVal find As String, ByVal replacement As String) As String
        Return text.Replace(find, replacement)
    End Function

End Module
