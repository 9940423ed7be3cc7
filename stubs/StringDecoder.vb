''' <summary>
''' Stand-in for the code's hidden-string decoder. It decodes nothing: each key comes back as its
''' own digits, so every hidden string stays hidden.
''' </summary>
Public Module StringDecoder

    Public Function js(ByVal key As Integer) As String
        Return key.ToString()
    End Function

End Module
