Imports System.ComponentModel

Namespace ProgBar

    ''' <summary>
    ''' The rounding radius of each corner of a BarControl, and of its main bar (MainBarRounding;
    ''' -1 means unset). The progress dialog calls the same values LowerLeft, LowerRight,
    ''' UpperLeft, UpperRight and All.
    ''' </summary>
    <TypeConverter(GetType(CornersConverter))> _
    Friend Class CornersProperty

        Public Property BottomLeft As Short
        Public Property BottomRight As Short
        Public Property TopLeft As Short
        Public Property TopRight As Short
        Public Property MainBarRounding As Short = -1

        Public Sub New()
        End Sub

        Public Sub New(ByVal bottomLeft As Short, ByVal bottomRight As Short, ByVal topLeft As Short, ByVal topRight As Short)
            Me.BottomLeft = bottomLeft
            Me.BottomRight = bottomRight
            Me.TopLeft = topLeft
            Me.TopRight = topRight
        End Sub

        Public Property LowerLeft() As Short
            Get
                Return BottomLeft
            End Get
            Set(ByVal value As Short)
                BottomLeft = value
            End Set
        End Property

        Public Property LowerRight() As Short
            Get
                Return BottomRight
            End Get
            Set(ByVal value As Short)
                BottomRight = value
            End Set
        End Property

        Public Property UpperLeft() As Short
            Get
                Return TopLeft
            End Get
            Set(ByVal value As Short)
                TopLeft = value
            End Set
        End Property

        Public Property UpperRight() As Short
            Get
                Return TopRight
            End Get
            Set(ByVal value As Short)
                TopRight = value
            End Set
        End Property

        Public Property All() As Short
            Get
                Return MainBarRounding
            End Get
            Set(ByVal value As Short)
                MainBarRounding = value
            End Set
        End Property

        Public Sub SetAll(ByVal value As Short)
            MainBarRounding = value
        End Sub

        Public Sub SetBottom(ByVal value As Short)
            BottomLeft = value
            BottomRight = value
        End Sub

        Public Sub SetTop(ByVal value As Short)
            TopLeft = value
            TopRight = value
        End Sub

        Public Sub SetLeft(ByVal value As Short)
            TopLeft = value
            BottomLeft = value
        End Sub

        Public Sub SetRight(ByVal value As Short)
            TopRight = value
            BottomRight = value
        End Sub

    End Class

End Namespace
