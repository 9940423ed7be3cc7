''' <summary>
''' Sealed and without members, so instances carry no state.
''' </summary>
Public NotInheritable Class DefaultHost

End Class
