Friend NotInheritable Class GradientStops

    Private mColors As System.Drawing.Color()
    Private mPositions As Single()

    Public Sub New()

    End Sub

    Public Sub New(ByVal colors As Drawing.Color(), ByVal positions As Single())
        SetColors(colors)
        SetPositions(positions)
    End Sub

    Public Function GetColors() As Drawing.Color()
        Return Me.mColors
    End Function

    Public Sub SetColors(ByVal Value As Drawing.Color())
        Me.mColors = Value
    End Sub

    Public Function GetPositions() As Single()
        Return Me.mPositions
    End Function

    Public Sub SetPositions(ByVal Value As Single())
        Me.mPositions = Value
    End Sub

    Public Overrides Function ToString() As String
        Return ResourceStringReader.ResolveString(39355821)
    End Function
End Class
