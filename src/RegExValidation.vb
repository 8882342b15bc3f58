' PatternFilter pairs a regular expression with enabled and inverted flags. It compiles the
' pattern whenever the pattern is set. PatternCollection keeps these filters in an indexable list
' built on CollectionBase.
Imports System.Text.RegularExpressions

Friend Class PatternFilter

#Region "Declarations"

    Private _regex As Regex
    ''' <summary>
    ''' A filter made with the parameterless constructor is enabled, not inverted, and has an empty
    ''' pattern. Its _regex stays Nothing until SetPattern runs.
    ''' </summary>
    Private _enabled As Boolean = True
    Private _expression As String = String.Empty
    Private _inverted As Boolean

#End Region

    Public Sub New()

    End Sub

    ' Constructor that sets the pattern and both flags
    '
    Public Sub New(ByVal regExp As String, ByVal isEnabled As Boolean, ByVal isInverted As Boolean)
        SetPattern(regExp)
        _enabled = isEnabled
        _inverted = isInverted
    End Sub

    Public Function IsEnabled() As Boolean
        Return _enabled
    End Function

    Public Sub SetEnabled(ByVal IsEnabled As Boolean)
        _enabled = IsEnabled
    End Sub

    Public Function IsInverted() As Boolean
        Return _inverted
    End Function

    Public Sub SetInverted(ByVal isInverted As Boolean)
        _inverted = isInverted
    End Sub

    Public Function GetPattern() As String
        Return _expression
    End Function

    Public Sub SetPattern(ByVal expression As String)
        _expression = expression
        ' An invalid pattern makes the Regex constructor throw ArgumentException here.
        _regex = New Regex(_expression)
    End Sub

    Friend Function GetRegex() As Regex
        Return _regex
    End Function

End Class ' PatternFilter

<System.Reflection.DefaultMember("Item")> _
Friend Class PatternCollection
    Inherits CollectionBase

#Region "Constructors"

    Public Sub New()

    End Sub

    Public Sub New(ByVal items() As PatternFilter)

        For Each ri As PatternFilter In items
            ' Filters are stored as given, in array order.
            Me.InnerList.Add(ri)
        Next ri

    End Sub

#End Region

    Public Sub Add(ByVal range As PatternFilter)
        ' Adding through InnerList bypasses CollectionBase's OnInsert and OnValidate hooks.
        Me.InnerList.Add(range)
    End Sub

    Public Function GetAt(ByVal index As Integer) As PatternFilter
        ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException.
        Return DirectCast(InnerList.Item(index), PatternFilter)
    End Function

    Public Sub SetAt(ByVal index As Integer, ByVal value As PatternFilter)
        InnerList.Item(index) = value
    End Sub

End Class ' PatternCollection
