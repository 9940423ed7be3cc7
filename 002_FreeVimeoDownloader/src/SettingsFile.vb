''' <summary>
''' The settings file under its other name: fr is IniWriter.ReadValue.
''' </summary>
Module SettingsFile

    Public Function fr(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Return IniWriter.ReadValue(section, key, defaultValue)
    End Function

End Module
