''' <summary>
''' The centre and the focus of a path gradient, each as a fraction (0 to 1) of the filled area.
''' The progress dialog calls them StartPoint and EndPoint.
''' </summary>
Friend Class GradientEndPoints

    Private m_Center As New PointF(0.5, 0.5)
    Private m_Focus As PointF

    Public Sub New()
    End Sub

    Public Sub New(ByVal centerX As Single, ByVal centerY As Single, ByVal focusX As Single, ByVal focusY As Single)
        m_Center = New PointF(centerX, centerY)
        m_Focus = New PointF(focusX, focusY)
    End Sub

    Public Function GetCenter() As PointF
        Return m_Center
    End Function

    Public Sub SetCenter(ByVal value As PointF)
        m_Center = value
    End Sub

    Public Function GetFocus() As PointF
        Return m_Focus
    End Function

    Public Sub SetFocus(ByVal value As PointF)
        m_Focus = value
    End Sub

    Public Property StartPoint() As PointF
        Get
            Return m_Center
        End Get
        Set(ByVal value As PointF)
            m_Center = value
        End Set
    End Property

    Public Property EndPoint() As PointF
        Get
            Return m_Focus
        End Get
        Set(ByVal value As PointF)
            m_Focus = value
        End Set
    End Property

End Class
