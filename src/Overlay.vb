'holds percent, color and visibility for a progress display
Friend NotInheritable Class Overlay

#Region "Fields"

    ''' <summary>
    ''' Kept as a fraction rather than a percent (0.5 means half), with no range check;
    ''' FormatOpacityPercent does the scaling by 100.
    ''' </summary>
    Private fActualPercent As Single
    Private fActualColor As Color
    Private fShow As Boolean

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Sets the initial values through the public setters, so the constructor and later updates
    ''' store values the same way.
    ''' </summary>
    Public Sub New(ByVal actualPercent As Single, ByVal actualColor As Color, ByVal show As Boolean)

        Me.SetOpacity(actualPercent)
        Me.SetColor(actualColor)
        Me.SetVisible(show)

    End Sub 'New

#End Region

#Region "Public-Methods"

    ''' <summary>
    ''' Returns the raw fraction, not the scaled value.
    ''' </summary>
    Public Function GetOpacity() As Single
        Return Me.fActualPercent
    End Function 'GetOpacity

    Public Sub SetOpacity(ByVal actualPercent As Single)
        Me.fActualPercent = actualPercent
    End Sub 'SetOpacity

    Public Function GetColor() As Color
        Return Me.fActualColor
    End Function 'GetColor

    Public Sub SetColor(ByVal actualColor As Color)
        Me.fActualColor = actualColor
    End Sub 'SetColor

    Public Function GetVisible() As Boolean
        Return Me.fShow
    End Function 'GetVisible

    Public Sub SetVisible(ByVal show As Boolean)
        Me.fShow = show
    End Sub 'SetVisible

    ' return percent complete value string
    Public Function FormatOpacityPercent() As String
        ' For example, 0.1234 becomes "12.34" and 0.5 becomes "50". ToString drops trailing zeros,
        ' uses the current culture's decimal separator and adds no percent sign.
        Return Math.Round(Me.fActualPercent * 100, 2).ToString
    End Function 'FormatOpacityPercent

#End Region

End Class 'Overlay
