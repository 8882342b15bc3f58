''' <summary>
''' Stand-in for the program's hidden string table: it decodes nothing and returns the id written
''' as text, so a value set and read under the same id still meets and screens show the ids.
''' </summary>
Public NotInheritable Class ResourceStringReader

    Public Shared Function ResolveString(ByVal id As Integer) As String
        Return id.ToString()
    End Function

End Class
