Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' A drawn progress bar: the bar is filled to Value out of Maximum with a solid colour, a hatch,
''' a linear or path gradient or a texture, inside rounded corners, with an optional border and
''' label. Its settings go by three sets of names (the smart-tag list's, the progress dialog's and
''' the gradient editor's Set methods); each setting has one backing value and the other names
''' hand on to it.
''' </summary>
<Designer(GetType(DashedOutlineDesigner))> _
Friend Class BarControl
    Inherits Control

    Public Enum BarStyleKind
        Bar
        CylonBar
    End Enum

    Public Enum SizeMode
        Full
        Fixed
    End Enum

    Public Enum FillKind
        Solid
        Hatch
        GradientLinear
        GradientPath
        Texture
    End Enum

    Public Enum ContentKind
        Rectangle
        Text
    End Enum

    Public Enum AlignmentMode
        Bar
        Both
    End Enum

    Public Enum LabelStyleKind
        None
    End Enum

    Public Enum LabelFormatKind
        None
        FormatStrText
        FormatStrTextPerc
        TextOnly
        FormatStrPercent
    End Enum

    Public Enum LabelPosition
        OverBar
    End Enum

    Public Enum BorderStyle2
        Up_Right
    End Enum

    Public Enum GlowStyle
        Horizontal
    End Enum

    ''' <summary>
    ''' The outline of the control's shape.
    ''' </summary>
    Public Class OutlineShape
        Public Path As New GraphicsPath
    End Class

    Private m_Value As Integer
    Private m_Maximum As Integer = 100

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    ''' <summary>
    ''' Setting it draws the bar again.
    ''' </summary>
    Public Property Value() As Integer
        Get
            Return m_Value
        End Get
        Set(ByVal value As Integer)
            m_Value = value
            Invalidate()
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return m_Maximum
        End Get
        Set(ByVal value As Integer)
            m_Maximum = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Full: the bar's length follows Value; Fixed: a bar of Margin length.
    ''' </summary>
    Public Shadows Property Layout As SizeMode = SizeMode.Full
    Public Shadows Property Margin As Short = 25

    Public Property Frame As BorderStyle2 = BorderStyle2.Up_Right
    Public Property Glow As GlowStyle = GlowStyle.Horizontal
    Public Property BarStyle As BarStyleKind = BarStyleKind.Bar
    Public Property Opacity As Single = 100
    Public Property BorderWidth As Short = 1
    Public Property Animated As Boolean
    Public Property DisplayMode As ContentKind = ContentKind.Rectangle
    Public Property Alignment As AlignmentMode = AlignmentMode.Both
    Public Property Caption As String = String.Empty
    Public Property TextFont As Font = New Font("Microsoft Sans Serif", 30.0!)
    Public Property LabelStyle As LabelStyleKind = LabelStyleKind.None
    Public Property FillStyle As FillKind = FillKind.Solid
    Public Property StartColor As Color = Color.LightGray
    Public Property EndColor As Color = Color.RoyalBlue
    Public Property HatchBackColor As Color = Color.White
    Public Property Gradient As GradientStops = New GradientStops
    Public Property GradientAngle As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Horizontal
    Public Property HatchPattern As Drawing2D.HatchStyle = Drawing2D.HatchStyle.SmallCheckerBoard
    Public Property ImageWrapMode As Drawing2D.WrapMode = Drawing2D.WrapMode.Tile
    Public Property TextureOffset As GradientEndPoints = New GradientEndPoints
    Public Property ShowLabels As Boolean
    Public Property LabelColor As Color = Color.Black
    Public Property Spacing As Integer
    Public Property LabelFormat As LabelFormatKind = LabelFormatKind.None
    Public Property FormatText As String = String.Empty
    Public Property PercentFormat As String = "{0}%"
    Public Property TextHorizontalAlignment As StringAlignment = StringAlignment.Center
    Public Property TextVerticalAlignment As StringAlignment = StringAlignment.Center
    Public Property ShowBorder As Boolean = True
    Public Property TextStyle As LabelStyleKind = LabelStyleKind.None
    Public Property ShowPercent As Boolean
    Public Property BorderColor As Color = Color.Black
    Public Property Corners As ProgBar.CornersProperty = New ProgBar.CornersProperty
    Public Property TextPlacement As LabelPosition = LabelPosition.OverBar
    Public Property BarPadding As Padding
    Public Property EdgeWidth As Integer
    Public Property EdgeSpacing As Single
    Public Property Show3D As Boolean
    Public Property FrameStyle As BorderStyle = BorderStyle.None

    Public Property BarBackColor() As Color
        Get
            Return StartColor
        End Get
        Set(ByVal value As Color)
            StartColor = value
        End Set
    End Property
    Public Property BarGradient() As GradientStops
        Get
            Return Gradient
        End Get
        Set(ByVal value As GradientStops)
            Gradient = value
        End Set
    End Property
    Public Property BarColor() As Color
        Get
            Return EndColor
        End Get
        Set(ByVal value As Color)
            EndColor = value
        End Set
    End Property
    Public Property BarColorAlt() As Color
        Get
            Return HatchBackColor
        End Get
        Set(ByVal value As Color)
            HatchBackColor = value
        End Set
    End Property
    Public Property BarLengthMode() As SizeMode
        Get
            Return Layout
        End Get
        Set(ByVal value As SizeMode)
            Layout = value
        End Set
    End Property
    Public Property BarLengthValue() As Short
        Get
            Return Margin
        End Get
        Set(ByVal value As Short)
            Margin = value
        End Set
    End Property
    Public Property BarFill() As FillKind
        Get
            Return FillStyle
        End Get
        Set(ByVal value As FillKind)
            FillStyle = value
        End Set
    End Property
    Public Property BarHatchStyle() As Drawing2D.HatchStyle
        Get
            Return HatchPattern
        End Get
        Set(ByVal value As Drawing2D.HatchStyle)
            HatchPattern = value
        End Set
    End Property
    Public Property BarGradientMode() As Drawing2D.LinearGradientMode
        Get
            Return GradientAngle
        End Get
        Set(ByVal value As Drawing2D.LinearGradientMode)
            GradientAngle = value
        End Set
    End Property
    Public Property BarTexture() As Image
        Get
            Return BackgroundImage
        End Get
        Set(ByVal value As Image)
            BackgroundImage = value
        End Set
    End Property
    Public Property BarWrapMode() As Drawing2D.WrapMode
        Get
            Return ImageWrapMode
        End Get
        Set(ByVal value As Drawing2D.WrapMode)
            ImageWrapMode = value
        End Set
    End Property
    Public Property Border() As Boolean
        Get
            Return ShowBorder
        End Get
        Set(ByVal value As Boolean)
            ShowBorder = value
        End Set
    End Property
    Public Property CornersApply() As AlignmentMode
        Get
            Return Alignment
        End Get
        Set(ByVal value As AlignmentMode)
            Alignment = value
        End Set
    End Property
    Public Property FillDirection() As BorderStyle2
        Get
            Return Frame
        End Get
        Set(ByVal value As BorderStyle2)
            Frame = value
        End Set
    End Property
    Public Property FocalPoints() As GradientEndPoints
        Get
            Return TextureOffset
        End Get
        Set(ByVal value As GradientEndPoints)
            TextureOffset = value
        End Set
    End Property
    Public Property Orientation() As GlowStyle
        Get
            Return Glow
        End Get
        Set(ByVal value As GlowStyle)
            Glow = value
        End Set
    End Property
    Public Property Shape() As ContentKind
        Get
            Return DisplayMode
        End Get
        Set(ByVal value As ContentKind)
            DisplayMode = value
        End Set
    End Property
    Public Property ShapeTextFont() As Font
        Get
            Return TextFont
        End Get
        Set(ByVal value As Font)
            TextFont = value
        End Set
    End Property
    Public Property Shadow() As LabelStyleKind
        Get
            Return LabelStyle
        End Get
        Set(ByVal value As LabelStyleKind)
            LabelStyle = value
        End Set
    End Property
    Public Property TextAlignment() As StringAlignment
        Get
            Return TextHorizontalAlignment
        End Get
        Set(ByVal value As StringAlignment)
            TextHorizontalAlignment = value
        End Set
    End Property
    Public Property TextLineAlignment() As StringAlignment
        Get
            Return TextVerticalAlignment
        End Get
        Set(ByVal value As StringAlignment)
            TextVerticalAlignment = value
        End Set
    End Property
    Public Property TextMain() As String
        Get
            Return FormatText
        End Get
        Set(ByVal value As String)
            FormatText = value
        End Set
    End Property
    Public Property TextShadow() As LabelStyleKind
        Get
            Return TextStyle
        End Get
        Set(ByVal value As LabelStyleKind)
            TextStyle = value
        End Set
    End Property
    Public Property TextType() As LabelFormatKind
        Get
            Return LabelFormat
        End Get
        Set(ByVal value As LabelFormatKind)
            LabelFormat = value
        End Set
    End Property

    Public Sub SetBarStops(ByVal value As GradientStops)
        Gradient = value
    End Sub
    Public Sub SetBarColor(ByVal value As Color)
        EndColor = value
    End Sub
    Public Sub SetBackgroundColor(ByVal value As Color)
        StartColor = value
    End Sub
    Public Sub SetSizeMode(ByVal value As SizeMode)
        Layout = value
    End Sub
    Public Sub SetBarSize(ByVal value As Short)
        Margin = value
    End Sub
    Public Sub SetBarPadding(ByVal value As Padding)
        BarPadding = value
    End Sub
    Public Sub SetFillKind(ByVal value As FillKind)
        FillStyle = value
    End Sub
    Public Sub SetHatchStyle(ByVal value As Drawing2D.HatchStyle)
        HatchPattern = value
    End Sub
    Public Sub SetGradientMode(ByVal value As Drawing2D.LinearGradientMode)
        GradientAngle = value
    End Sub
    Public Sub SetTexture(ByVal value As Image)
        BackgroundImage = value
    End Sub
    Public Sub SetWrapMode(ByVal value As Drawing2D.WrapMode)
        ImageWrapMode = value
    End Sub
    Public Sub SetBarStyle(ByVal value As BarStyleKind)
        BarStyle = value
    End Sub
    Public Sub SetCornerRadius(ByVal value As Single)
        EdgeSpacing = value
    End Sub
    Public Sub SetFrameStyle(ByVal value As BorderStyle)
        FrameStyle = value
    End Sub
    Public Sub SetBorderWidth(ByVal value As Short)
        BorderWidth = value
    End Sub
    Public Sub SetAlignment(ByVal value As AlignmentMode)
        Alignment = value
    End Sub
    Public Sub SetBorderStyle(ByVal value As BorderStyle2)
        Frame = value
    End Sub
    Public Sub SetGradient(ByVal value As GradientEndPoints)
        TextureOffset = value
    End Sub
    Public Sub SetSpacing(ByVal value As Integer)
        Spacing = value
    End Sub
    Public Sub SetGlowStyle(ByVal value As GlowStyle)
        Glow = value
    End Sub
    Public Sub SetContentKind(ByVal value As ContentKind)
        DisplayMode = value
    End Sub
    Public Sub SetLabelFont(ByVal value As Font)
        TextFont = value
    End Sub
    Public Sub SetLabelStyle(ByVal value As LabelStyleKind)
        LabelStyle = value
    End Sub
    Public Sub SetTextAlignH(ByVal value As StringAlignment)
        TextHorizontalAlignment = value
    End Sub
    Public Sub SetTextAlignV(ByVal value As StringAlignment)
        TextVerticalAlignment = value
    End Sub
    Public Sub SetLabelPosition(ByVal value As LabelPosition)
        TextPlacement = value
    End Sub
    Public Sub SetThemeLabelStyle(ByVal value As LabelStyleKind)
        TextStyle = value
    End Sub
    Public Sub SetLabelFormat(ByVal value As LabelFormatKind)
        LabelFormat = value
    End Sub
    Public Sub SetTransparency(ByVal value As Single)
        Opacity = value
    End Sub

    Public Function GetBarMargins() As ProgBar.CornersProperty
        Return Corners
    End Function

    Public Function GetGradient() As GradientEndPoints
        Return TextureOffset
    End Function

#Region " Design-time outline "

    ''' <summary>
    ''' The designer outlines the control where no border shows it.
    ''' </summary>
    Public Function ShowDesignOutline() As Boolean
        Return Not ShowBorder
    End Function

    Public Function GetAlignmentMode() As AlignmentMode
        Return Alignment
    End Function

    Public Function GetContentKind() As ContentKind
        Return DisplayMode
    End Function

    Public Function GetLabelStyle() As LabelStyleKind
        Return LabelStyle
    End Function

    Public Function GetRotationAngle(ByVal style As LabelStyleKind) As Single
        Return 0
    End Function

    Public Function GetShapeTransform(ByVal shape As OutlineShape) As Matrix
        Return New Matrix
    End Function

    ''' <summary>
    ''' The rounded outline of bounds, drawn inset by inset pixels; with fixedRadius the corners
    ''' take the Margin radius instead of Corners.
    ''' </summary>
    Public Function BuildOutlineShape(ByVal bounds As Rectangle, ByVal fixedRadius As Boolean, ByVal inset As Integer) As OutlineShape
        Dim shape As New OutlineShape
        bounds.Inflate(-inset, -inset)
        If fixedRadius Then
            shape.Path = RoundedPath(bounds, Margin, Margin, Margin, Margin)
        Else
            shape.Path = RoundedPath(bounds, Corners.TopLeft, Corners.TopRight, Corners.BottomRight, Corners.BottomLeft)
        End If
        Return shape
    End Function

#End Region

#Region " Drawing "

    Private Shared Function RoundedPath(ByVal r As Rectangle, ByVal tl As Integer, ByVal tr As Integer, ByVal br As Integer, ByVal bl As Integer) As GraphicsPath
        Dim path As New GraphicsPath
        If r.Width <= 0 OrElse r.Height <= 0 Then Return path
        Dim maxR As Integer = Math.Min(r.Width, r.Height) \ 2
        tl = Math.Min(Math.Max(tl, 0), maxR) : tr = Math.Min(Math.Max(tr, 0), maxR)
        br = Math.Min(Math.Max(br, 0), maxR) : bl = Math.Min(Math.Max(bl, 0), maxR)
        If tl > 0 Then path.AddArc(r.Left, r.Top, tl * 2, tl * 2, 180, 90) Else path.AddLine(r.Left, r.Top, r.Left, r.Top)
        If tr > 0 Then path.AddArc(r.Right - tr * 2, r.Top, tr * 2, tr * 2, 270, 90) Else path.AddLine(r.Right, r.Top, r.Right, r.Top)
        If br > 0 Then path.AddArc(r.Right - br * 2, r.Bottom - br * 2, br * 2, br * 2, 0, 90) Else path.AddLine(r.Right, r.Bottom, r.Right, r.Bottom)
        If bl > 0 Then path.AddArc(r.Left, r.Bottom - bl * 2, bl * 2, bl * 2, 90, 90) Else path.AddLine(r.Left, r.Bottom, r.Left, r.Bottom)
        path.CloseFigure()
        Return path
    End Function

    ''' <summary>
    ''' The share of the bar that Value fills, from 0 to 1.
    ''' </summary>
    Public Function GetFraction() As Single
        If m_Maximum <= 0 Then Return 0
        Return CSng(Math.Min(Math.Max(m_Value / m_Maximum, 0), 1))
    End Function

    ''' <summary>
    ''' The label the LabelFormat asks for: the percent, FormatText, or both.
    ''' </summary>
    Public Function GetLabelText() As String
        Dim strPercent As String = String.Format(PercentFormat, CInt(GetFraction() * 100))
        Select Case LabelFormat
            Case LabelFormatKind.FormatStrPercent
                Return strPercent
            Case LabelFormatKind.FormatStrText, LabelFormatKind.TextOnly
                Return FormatText
            Case LabelFormatKind.FormatStrTextPerc
                Return FormatText & " " & strPercent
            Case Else
                Return String.Empty
        End Select
    End Function

    Private Function MakeBrush(ByVal area As Rectangle, ByVal path As GraphicsPath) As Brush
        Select Case FillStyle
            Case FillKind.Hatch
                Return New HatchBrush(HatchPattern, EndColor, HatchBackColor)
            Case FillKind.GradientLinear
                Dim linear As New LinearGradientBrush(area, EndColor, HatchBackColor, GradientAngle)
                If Gradient IsNot Nothing AndAlso Gradient.GetColors() IsNot Nothing AndAlso Gradient.GetPositions() IsNot Nothing Then
                    Dim blend As New ColorBlend
                    blend.Colors = Gradient.GetColors()
                    blend.Positions = Gradient.GetPositions()
                    linear.InterpolationColors = blend
                End If
                Return linear
            Case FillKind.GradientPath
                Dim pathBrush As New PathGradientBrush(path)
                pathBrush.CenterColor = EndColor
                pathBrush.SurroundColors = New Color() {HatchBackColor}
                pathBrush.CenterPoint = New PointF(area.Left + area.Width * TextureOffset.GetCenter().X, area.Top + area.Height * TextureOffset.GetCenter().Y)
                pathBrush.FocusScales = TextureOffset.GetFocus()
                Return pathBrush
            Case FillKind.Texture
                If BackgroundImage IsNot Nothing Then Return New TextureBrush(BackgroundImage, ImageWrapMode)
        End Select
        Return New SolidBrush(EndColor)
    End Function

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        e.Graphics.Clear(If(Parent Is Nothing, BackColor, Parent.BackColor))
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim area As Rectangle = ClientRectangle
        area = New Rectangle(area.Left + BarPadding.Left, area.Top + BarPadding.Top, area.Width - BarPadding.Horizontal - 1, area.Height - BarPadding.Vertical - 1)
        Using outline As GraphicsPath = RoundedPath(area, Corners.TopLeft, Corners.TopRight, Corners.BottomRight, Corners.BottomLeft)
            Using back As New SolidBrush(StartColor)
                g.FillPath(back, outline)
            End Using
            Dim barArea As Rectangle = area
            If Layout = SizeMode.Fixed Then
                barArea.X = area.Left + CInt((area.Width - Margin) * GetFraction())
                barArea.Width = Math.Min(CInt(Margin), area.Width)
            Else
                barArea.Width = CInt(area.Width * GetFraction())
            End If
            If barArea.Width > 0 AndAlso barArea.Height > 0 Then
                Using barPath As GraphicsPath = If(Alignment = AlignmentMode.Both, RoundedPath(barArea, Corners.TopLeft, Corners.TopRight, Corners.BottomRight, Corners.BottomLeft), New GraphicsPath)
                    If Alignment <> AlignmentMode.Both Then barPath.AddRectangle(barArea)
                    Using fill As Brush = MakeBrush(barArea, barPath)
                        g.FillPath(fill, barPath)
                    End Using
                End Using
            End If
            If ShowBorder AndAlso BorderWidth > 0 Then
                Using pen As New Pen(BorderColor, BorderWidth)
                    g.DrawPath(pen, outline)
                End Using
            End If
        End Using
        Dim strLabel As String = GetLabelText()
        If strLabel <> String.Empty Then
            Using format As New StringFormat
                format.Alignment = TextHorizontalAlignment
                format.LineAlignment = TextVerticalAlignment
                Using textBrush As New SolidBrush(ForeColor)
                    g.DrawString(strLabel, Font, textBrush, ClientRectangle, format)
                End Using
            End Using
        End If
        MyBase.OnPaint(e)
    End Sub

#End Region

End Class
