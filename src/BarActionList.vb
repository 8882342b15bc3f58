' Supplies the Windows Forms designer's smart-tag panel for a BarControl. Each property mirrors
' one control property. Its getter reads the control directly, and its setter goes through
' SetValue, which writes by name via TypeDescriptor so the designer is told of the change.
' GetSortedActionItems rebuilds the item list from the control's current BarStyle, Layout,
' FillStyle, ShowLabels, DisplayMode, LabelFormat and ShowPercent. Setters that change one of
' those therefore ask the UI service to reshow or refresh the panel afterwards. EditLayout opens a
' SettingsForm preview scaled to the control and writes edited corner radii back inside a designer
' transaction.
Imports System.ComponentModel
Imports System.ComponentModel.Design

#Region " Designer "
''' <summary>
''' The same resolved string names both a property of this list, used as a smart-tag member name,
''' and the control property that SetValue writes. Any rename on one side must therefore be matched
''' on the other.
''' </summary>
Friend NotInheritable Class BarActionList
    Inherits DesignerActionList

#Region " Private fields "
    ''' <summary>
    ''' The control being edited. Every getter reads from it, and EditLayout sizes its preview from
    ''' its current Width, Height, Spacing and Corners.
    ''' </summary>
    Private _ProgBar As BarControl
    ''' <summary>
    ''' Fetched once in the constructor and then used by the setters whose values decide which items
    ''' appear. Those setters assume the host supplied this service.
    ''' </summary>
    Private _UIService As DesignerActionUIService = Nothing
#End Region

#Region " Boilerplate "
    ''' <summary>
    ''' The component is assigned to _ProgBar by implicit conversion, so anything other than a
    ''' BarControl fails here with a cast error. AutoShow makes the designer open the panel by
    ''' itself once the list is created.
    ''' </summary>
    Public Sub New(ByVal component As IComponent)
        MyBase.New(component)
        ' Set the component and the user interface service
        _ProgBar = component
        _UIService = GetService(GetType(DesignerActionUIService))
        ' Automatic displaying
        Me.AutoShow = True
    End Sub
#End Region

    Public Property Frame As BarControl.BorderStyle2
        Get
            Return _ProgBar.Frame
        End Get
        Set(ByVal Value As BarControl.BorderStyle2)
            ' Every setter writes through SetValue instead of assigning the control property. The
            ' property descriptor then raises the designer's component-change notifications, which
            ' undo and code generation rely on.
            SetValue(ResourceStringReader.ResolveString(39355416), Value)
        End Set
    End Property
    Public Property Glow As BarControl.GlowStyle
        Get
            Return _ProgBar.Glow
        End Get
        Set(ByVal Value As BarControl.GlowStyle)
            SetValue(ResourceStringReader.ResolveString(39355436), Value)
        End Set
    End Property
    Public Property BarStyle As BarControl.BarStyleKind
        Get
            Return _ProgBar.BarStyle
        End Get
        Set(ByVal Value As BarControl.BarStyleKind)
            ' BarStyle chooses between two different item sets in GetSortedActionItems. The value
            ' is written first and ShowUI is then called so the panel is rebuilt from the new
            ' style, not the old one.
            SetValue(ResourceStringReader.ResolveString(39355454), Value)
            _UIService.ShowUI(_ProgBar)
        End Set
    End Property
    Public Property Opacity As Single
        Get
            Return _ProgBar.Opacity
        End Get
        Set(ByVal Value As Single)
            SetValue(ResourceStringReader.ResolveString(39355596), Value)
        End Set
    End Property
    Public Property BorderWidth As Short
        Get
            Return _ProgBar.BorderWidth
        End Get
        Set(ByVal Value As Short)
            SetValue(ResourceStringReader.ResolveString(39355612), Value)
        End Set
    End Property
    Public Property Animated As Boolean
        Get
            Return _ProgBar.Animated
        End Get
        Set(ByVal Value As Boolean)
            SetValue(ResourceStringReader.ResolveString(39355632), Value)
        End Set
    End Property
    Public Property Layout As BarControl.SizeMode
        Get
            Return _ProgBar.Layout
        End Get
        Set(ByVal Value As BarControl.SizeMode)
            ' Layout decides whether the Margin item is listed for the Bar style, so the panel is
            ' reshown after the write.
            SetValue(ResourceStringReader.ResolveString(39355521), Value)
            _UIService.ShowUI(_ProgBar)
        End Set
    End Property
    Public Property Margin As Short
        Get
            Return _ProgBar.Margin
        End Get
        Set(ByVal Value As Short)
            SetValue(ResourceStringReader.ResolveString(39355537), Value)
        End Set
    End Property
    Public Property DisplayMode As BarControl.ContentKind
        Get
            Return _ProgBar.DisplayMode
        End Get
        Set(ByVal Value As BarControl.ContentKind)
            ' DisplayMode selects which content items follow its header, so the panel is reshown
            ' after each change.
            SetValue(ResourceStringReader.ResolveString(39355556), Value)
            _UIService.ShowUI(_ProgBar)
        End Set
    End Property
    Public Property Alignment As BarControl.AlignmentMode
        Get
            Return _ProgBar.Alignment
        End Get
        Set(ByVal Value As BarControl.AlignmentMode)
            SetValue(ResourceStringReader.ResolveString(39355568), Value)
        End Set
    End Property
    Public Property Caption As String
        Get
            Return _ProgBar.Caption
        End Get
        Set(ByVal Value As String)
            SetValue(ResourceStringReader.ResolveString(39355205), Value)
        End Set
    End Property
    Public Property TextFont As Font
        Get
            Return _ProgBar.TextFont
        End Get
        Set(ByVal Value As Font)
            SetValue(ResourceStringReader.ResolveString(39355221), Value)
        End Set
    End Property
    Public Property LabelStyle As BarControl.LabelStyleKind
        Get
            Return _ProgBar.LabelStyle
        End Get
        Set(ByVal Value As BarControl.LabelStyleKind)
            SetValue(ResourceStringReader.ResolveString(39355241), Value)
        End Set
    End Property
    Public Property FillStyle As BarControl.FillKind
        Get
            Return _ProgBar.FillStyle
        End Get
        Set(ByVal Value As BarControl.FillKind)
            ' FillStyle picks which fill items are listed, from none up to three, so the panel
            ' must be rebuilt after the write or stale items remain.
            SetValue(ResourceStringReader.ResolveString(39355263), Value)
            _UIService.ShowUI(_ProgBar)
        End Set
    End Property
    Public Property StartColor As Color
        Get
            Return _ProgBar.StartColor
        End Get
        Set(ByVal Value As Color)
            SetValue(ResourceStringReader.ResolveString(39355152), Value)
        End Set
    End Property
    Public Property EndColor As Color
        Get
            Return _ProgBar.EndColor
        End Get
        Set(ByVal Color As Color)
            SetValue(ResourceStringReader.ResolveString(39355173), Color)
            ' Under Hatch fill the EndColor item carries a different description than under Solid.
            ' The open panel is refreshed only for that fill, and every other fill skips the call.
            If _ProgBar.FillStyle = BarControl.FillKind.Hatch Then
                _UIService.Refresh(_ProgBar)
            End If
        End Set
    End Property
    Public Property HatchBackColor As Color
        Get
            Return _ProgBar.HatchBackColor
        End Get
        Set(ByVal Value As Color)
            SetValue(ResourceStringReader.ResolveString(39355193), Value)
            ' Same rule as EndColor: a refresh happens only while the fill is Hatch.
            If _ProgBar.FillStyle = BarControl.FillKind.Hatch Then
                _UIService.Refresh(_ProgBar)
            End If
        End Set
    End Property
    Public Property Gradient As GradientStops
        Get
            Return _ProgBar.Gradient
        End Get
        Set(ByVal Value As GradientStops)
            SetValue(ResourceStringReader.ResolveString(39355340), Value)
        End Set
    End Property
    Public Property GradientAngle As Drawing2D.LinearGradientMode
        Get
            Return _ProgBar.GradientAngle
        End Get
        Set(ByVal Value As Drawing2D.LinearGradientMode)
            SetValue(ResourceStringReader.ResolveString(39355360), Value)
        End Set
    End Property
    Public Property HatchPattern As Drawing2D.HatchStyle
        Get
            Return _ProgBar.HatchPattern
        End Get
        Set(ByVal Value As Drawing2D.HatchStyle)
            SetValue(ResourceStringReader.ResolveString(39355383), Value)
        End Set
    End Property
    Public Property BackgroundImage As Image
        Get
            Return _ProgBar.BackgroundImage
        End Get
        Set(ByVal Value As Image)
            SetValue(ResourceStringReader.ResolveString(39355275), Value)
        End Set
    End Property
    Public Property ImageWrapMode As Drawing2D.WrapMode
        Get
            Return _ProgBar.ImageWrapMode
        End Get
        Set(ByVal Value As Drawing2D.WrapMode)
            SetValue(ResourceStringReader.ResolveString(39355297), Value)
        End Set
    End Property
    Public Property TextureOffset As GradientEndPoints
        Get
            Return _ProgBar.TextureOffset
        End Get
        Set(ByVal Value As GradientEndPoints)
            SetValue(ResourceStringReader.ResolveString(39355318), Value)
        End Set
    End Property
    Public Property ShowLabels As Boolean
        Get
            Return _ProgBar.ShowLabels
        End Get
        Set(ByVal Value As Boolean)
            ' ShowLabels hides or shows the label colour and spacing items, so the panel is
            ' reshown.
            SetValue(ResourceStringReader.ResolveString(39354952), Value)
            _UIService.ShowUI(_ProgBar)
        End Set
    End Property
    Public Property LabelColor As Color
        Get
            Return _ProgBar.LabelColor
        End Get
        Set(ByVal Value As Color)
            SetValue(ResourceStringReader.ResolveString(39354967), Value)
        End Set
    End Property
    Public Property Spacing As Integer
        Get
            Return _ProgBar.Spacing
        End Get
        Set(ByVal Value As Integer)
            SetValue(ResourceStringReader.ResolveString(39354985), Value)
        End Set
    End Property
    Public Property LabelFormat As BarControl.LabelFormatKind
        Get
            Return _ProgBar.LabelFormat
        End Get
        Set(ByVal Value As BarControl.LabelFormatKind)
            ' LabelFormat decides which text items appear below it, so the panel is refreshed
            ' after every write, whatever the new value.
            SetValue(ResourceStringReader.ResolveString(39355003), Value)
            _UIService.Refresh(_ProgBar)
        End Set
    End Property
    Public Property TextColor As Color
        Get
            Return _ProgBar.ForeColor
        End Get
        Set(ByVal Value As Color)
            SetValue(ResourceStringReader.ResolveString(39354888), Value)
        End Set
    End Property
    Public Property FormatText As String
        Get
            Return _ProgBar.FormatText
        End Get
        Set(ByVal Value As String)
            SetValue(ResourceStringReader.ResolveString(39354904), Value)
        End Set
    End Property
    Public Property PercentFormat As String
        Get
            Return _ProgBar.PercentFormat
        End Get
        Set(ByVal Value As String)
            SetValue(ResourceStringReader.ResolveString(39354920), Value)
        End Set
    End Property
    Public Property LabelPosition As BarControl.LabelPosition
        Get
            Return _ProgBar.TextPlacement
        End Get
        Set(ByVal Value As BarControl.LabelPosition)
            SetValue(ResourceStringReader.ResolveString(39354939), Value)
        End Set
    End Property
    Public Property TextHorizontalAlignment As StringAlignment
        Get
            Return _ProgBar.TextHorizontalAlignment
        End Get
        Set(ByVal Value As StringAlignment)
            SetValue(ResourceStringReader.ResolveString(39355087), Value)
        End Set
    End Property
    Public Property TextVerticalAlignment As StringAlignment
        Get
            Return _ProgBar.TextVerticalAlignment
        End Get
        Set(ByVal Value As StringAlignment)
            SetValue(ResourceStringReader.ResolveString(39355107), Value)
        End Set
    End Property
    Public Property ShowBorder As Boolean
        Get
            Return _ProgBar.ShowBorder
        End Get
        Set(ByVal Value As Boolean)
            SetValue(ResourceStringReader.ResolveString(39355131), Value)
        End Set
    End Property
    Public Property TextStyle As BarControl.LabelStyleKind
        Get
            Return _ProgBar.TextStyle
        End Get
        Set(ByVal Value As BarControl.LabelStyleKind)
            SetValue(ResourceStringReader.ResolveString(39355016), Value)
        End Set
    End Property
    Public Property ShowPercent As Boolean
        Get
            Return _ProgBar.ShowPercent
        End Get
        Set(ByVal Value As Boolean)
            ' ShowPercent controls whether the BorderColor item is listed, so the panel is
            ' reshown.
            SetValue(ResourceStringReader.ResolveString(39355035), Value)
            _UIService.ShowUI(_ProgBar)
        End Set
    End Property
    Public Property BorderColor As Color
        Get
            Return _ProgBar.BorderColor
        End Get
        Set(ByVal Value As Color)
            SetValue(ResourceStringReader.ResolveString(39355050), Value)
        End Set
    End Property

    ' Public functions to access underlying control
    Public Function Control() As BarControl
        ' Returns the edited control itself. Changes made through it bypass SetValue and so raise
        ' no designer change notifications.
        Return _ProgBar
    End Function
    ''' <summary>
    ''' Edits the corner radii on a preview panel that keeps the control's aspect ratio. Rat
    ''' converts control pixels to preview pixels, and Offset is the shared upper limit for every
    ''' slider.
    ''' </summary>
    Public Sub EditLayout()
        Dim ChangeCorners As New SettingsForm
        Dim Offset As Integer
        Dim Rat As Single

        ' Example for a wide bar of 200 by 50 with a preview 180 wide: the height becomes CInt(180
        ' * 0.25) = 45, centred vertically in the picture box. With Spacing 5, Offset is CInt(22.5
        ' - 10) = 12, because CInt rounds half to even, and Rat is 45 / 50 = 0.9.
        If _ProgBar.Width > _ProgBar.Height Then
            ChangeCorners.ThePanel.Height = CInt(ChangeCorners.ThePanel.Width * (_ProgBar.Height / _ProgBar.Width))
            ChangeCorners.ThePanel.Top = CInt((ChangeCorners.PictureBox.Height - ChangeCorners.ThePanel.Height) / 2)
            Offset = CInt((ChangeCorners.ThePanel.Height / 2) - (_ProgBar.Spacing * 2))
            Rat = ChangeCorners.ThePanel.Height / _ProgBar.Height
        Else
            ChangeCorners.ThePanel.Width = CInt(ChangeCorners.ThePanel.Height * (_ProgBar.Width / _ProgBar.Height))
            ChangeCorners.ThePanel.Left = CInt((ChangeCorners.PictureBox.Width - ChangeCorners.ThePanel.Width) / 2)
            Offset = CInt((ChangeCorners.ThePanel.Width / 2) - (_ProgBar.Spacing * 2))
            Rat = ChangeCorners.ThePanel.Width / _ProgBar.Width
        End If

        ' All five sliders share the same maximum, with tick marks at half of it; an Offset of 12
        ' gives a tick step of 6.
        ChangeCorners.HScrollBar_TopLeft.Maximum = Offset
        ChangeCorners.HScrollBar_TopRight.Maximum = Offset
        ChangeCorners.HScrollBar_BottomLeft.Maximum = Offset
        ChangeCorners.HScrollBar_BottomRight.Maximum = Offset
        ChangeCorners.HScrollBar_MainBarRounding.Maximum = Offset
        ChangeCorners.HScrollBar_TopLeft.TickFrequency = CInt(Offset / 2)
        ChangeCorners.HScrollBar_TopRight.TickFrequency = CInt(Offset / 2)
        ChangeCorners.HScrollBar_BottomLeft.TickFrequency = CInt(Offset / 2)
        ChangeCorners.HScrollBar_BottomRight.TickFrequency = CInt(Offset / 2)
        ChangeCorners.HScrollBar_MainBarRounding.TickFrequency = CInt(Offset / 2)

        ' The shared-rounding slider is preset only when MainBarRounding is zero or more; a value
        ' of -1 or less leaves that slider at its default.
        If _ProgBar.Corners.MainBarRounding > -1 Then
            ChangeCorners.HScrollBar_MainBarRounding.Value = CInt(Math.Min((_ProgBar.Corners.TopLeft * Rat), Offset))
        End If
        ' Each slider starts at the stored radius scaled into preview pixels and clipped to
        ' Offset. With Rat 0.9, a radius of 20 gives 18, then Math.Min(18, 12) = 12.
        ChangeCorners.HScrollBar_TopLeft.Value = CInt(Math.Min((_ProgBar.Corners.TopLeft * Rat), Offset))
        ChangeCorners.HScrollBar_TopRight.Value = CInt(Math.Min((_ProgBar.Corners.TopRight * Rat), Offset))
        ChangeCorners.HScrollBar_BottomLeft.Value = CInt(Math.Min((_ProgBar.Corners.BottomLeft * Rat), Offset))
        ChangeCorners.HScrollBar_BottomRight.Value = CInt(Math.Min((_ProgBar.Corners.BottomRight * Rat), Offset))

        ' Copies the control's appearance onto the preview so it draws like the real control while
        ' corners are edited.
        ChangeCorners.ThePanel.DisplayMode = _ProgBar.DisplayMode
        ChangeCorners.ThePanel.FillStyle = _ProgBar.FillStyle
        ChangeCorners.ThePanel.GradientAngle = _ProgBar.GradientAngle
        ChangeCorners.ThePanel.Layout = _ProgBar.Layout
        ChangeCorners.ThePanel.Margin = _ProgBar.Margin
        ChangeCorners.ThePanel.StartColor = _ProgBar.StartColor
        ChangeCorners.ThePanel.EndColor = _ProgBar.EndColor
        ChangeCorners.ThePanel.Frame = _ProgBar.Frame
        ChangeCorners.ThePanel.Glow = _ProgBar.Glow
        ChangeCorners.ThePanel.Alignment = _ProgBar.Alignment
        ChangeCorners.ThePanel.HatchBackColor = _ProgBar.HatchBackColor
        ChangeCorners.ThePanel.ShowLabels = _ProgBar.ShowLabels
        ChangeCorners.ThePanel.Spacing = _ProgBar.Spacing
        ChangeCorners.ThePanel.LabelColor = _ProgBar.LabelColor
        ChangeCorners.ThePanel.HatchPattern = _ProgBar.HatchPattern
        ' The preview gets a separately constructed GradientStops built from the control's colours
        ' and positions, not the control's own instance.
        ChangeCorners.ThePanel.Gradient = New GradientStops(_ProgBar.Gradient.GetColors(), _ProgBar.Gradient.GetPositions())
        ' Preview corners are scaled by Rat but not clipped to Offset. The arguments go
        ' bottom-left, bottom-right, top-left, top-right, the same order used when writing back.
        ChangeCorners.ThePanel.Corners = New ProgBar.CornersProperty(CShort(_ProgBar.Corners.BottomLeft * Rat), CShort(_ProgBar.Corners.BottomRight * Rat), CShort(_ProgBar.Corners.TopLeft * Rat), CShort(_ProgBar.Corners.TopRight * Rat))
        ChangeCorners.ThePanel.TextureOffset = _ProgBar.TextureOffset
        ' Places the transparency slider at the preview's bottom edge in form coordinates: picture
        ' box top plus panel top plus panel height.
        ChangeCorners.HScrollBar_TransPercent.Location = New Point(ChangeCorners.HScrollBar_TransPercent.Location.X, ChangeCorners.PictureBox.Location.Y + ChangeCorners.ThePanel.Location.Y + ChangeCorners.ThePanel.Height)
        ' Nothing is written to the control unless the dialog closes with OK.
        If ChangeCorners.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Wrapping the write in a transaction makes the corner change a single designer undo
            ' step. Without an IDesignerHost the edited values are dropped.
            Dim dt As IDesignerHost = CType(Component.Site.GetService(GetType(IDesignerHost)), IDesignerHost)
            If dt IsNot Nothing Then
                Dim dx As DesignerTransaction = dt.CreateTransaction()
                Try
                    ' Dividing by Rat maps preview pixels back to control pixels. With Rat 0.9, a
                    ' preview radius of 12 becomes CShort(13.33) = 13, so a round trip through
                    ' clipping and rounding can change a radius.
                    Me.SetValue(ResourceStringReader.ResolveString(39354688), New ProgBar.CornersProperty(CShort(ChangeCorners.ThePanel.Corners.BottomLeft / Rat), CShort(ChangeCorners.ThePanel.Corners.BottomRight / Rat), CShort(ChangeCorners.ThePanel.Corners.TopLeft / Rat), CShort(ChangeCorners.ThePanel.Corners.TopRight / Rat)))
                    dx.Commit()
                Catch
                    ' Any exception from the write cancels the transaction, rolling back its
                    ' changes, and is not rethrown.
                    dx.Cancel()
                End Try
            End If
        End If
        ' Runs after either dialog result: the control repaints, then the form is released.
        _ProgBar.Refresh()
        ChangeCorners.Dispose()
    End Sub

    ' Private sub to set the component's properties
    Private Sub SetValue(ByVal PropName As String, ByVal Value As Object)
        ' Use the TypeDescriptor to set the properties
        TypeDescriptor.GetProperties(_ProgBar)(PropName).SetValue(_ProgBar, Value)
    End Sub

#Region " Smart Tag "
    ''' <summary>
    ''' The designer calls this each time the panel is built or reshown. Each header's text is also
    ''' the category argument of the items that follow it, so items group under the matching header.
    ''' Conditions are read from the control's current values.
    ''' </summary>
    Public Overrides Function GetSortedActionItems() As DesignerActionItemCollection
        ' Create a new collection of smart tags
        Dim Actions As New DesignerActionItemCollection
        ' Add the smart tags
        Actions.Add(New DesignerActionHeaderItem(ResourceStringReader.ResolveString(39354702)))
        ' The BarStyle item is always listed; the branch below adds only the items the chosen
        ' style uses.
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355454), ResourceStringReader.ResolveString(39354719), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354732)))
        ' Bar style lists Layout, then Margin only when Layout is Fixed, then Frame. Any other
        ' style lists Margin only for CylonBar, then Animated, Opacity and BorderWidth. Glow
        ' follows in every case.
        If _ProgBar.BarStyle = BarControl.BarStyleKind.Bar Then
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355521), ResourceStringReader.ResolveString(39354659), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354681)))
            If _ProgBar.Layout = BarControl.SizeMode.Fixed Then
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355537), ResourceStringReader.ResolveString(39354853), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354874)))
            End If
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355416), ResourceStringReader.ResolveString(39354787), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354810)))
        Else
            If _ProgBar.BarStyle = BarControl.BarStyleKind.CylonBar Then
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355537), ResourceStringReader.ResolveString(39354853), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354874)))
            End If
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355632), ResourceStringReader.ResolveString(39354465), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354478)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355596), ResourceStringReader.ResolveString(39354378), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354398)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355612), ResourceStringReader.ResolveString(39354426), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354573)))
        End If
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355436), ResourceStringReader.ResolveString(39354603), ResourceStringReader.ResolveString(39354702), ResourceStringReader.ResolveString(39354810)))

        Actions.Add(New DesignerActionHeaderItem(ResourceStringReader.ResolveString(39354497)))
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355263), ResourceStringReader.ResolveString(39354516), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39354536)))
        ' Solid adds two items, Hatch three, GradientLinear, GradientPath and Texture two each,
        ' and any other fill adds none. StartColor is appended after the Select whatever the fill.
        Select Case _ProgBar.FillStyle
            Case BarControl.FillKind.Solid
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355173), ResourceStringReader.ResolveString(39358294), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358320)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355193), ResourceStringReader.ResolveString(39358233), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358261)))
            ' Hatch reuses the EndColor and HatchBackColor keys from Solid with other description
            ' strings and adds HatchPattern.
            Case BarControl.FillKind.Hatch
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355173), ResourceStringReader.ResolveString(39358294), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358428)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355193), ResourceStringReader.ResolveString(39358233), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358341)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355383), ResourceStringReader.ResolveString(39358380), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358398)))
            Case BarControl.FillKind.GradientLinear
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355340), ResourceStringReader.ResolveString(39358047), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358064)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355360), ResourceStringReader.ResolveString(39357984), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358064)))
            Case BarControl.FillKind.GradientPath
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355340), ResourceStringReader.ResolveString(39358047), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358064)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355318), ResourceStringReader.ResolveString(39355318), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358005)))
            Case BarControl.FillKind.Texture
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355275), ResourceStringReader.ResolveString(39358177), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358197)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355297), ResourceStringReader.ResolveString(39358096), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39358120)))
        End Select
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355152), ResourceStringReader.ResolveString(39357774), ResourceStringReader.ResolveString(39354497), ResourceStringReader.ResolveString(39354810)))

        Actions.Add(New DesignerActionHeaderItem(ResourceStringReader.ResolveString(39354952)))
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354952), ResourceStringReader.ResolveString(39357799), ResourceStringReader.ResolveString(39354952), ResourceStringReader.ResolveString(39357817)))
        ' Label colour and spacing appear only while ShowLabels is True.
        If _ProgBar.ShowLabels = True Then
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354967), ResourceStringReader.ResolveString(39357727), ResourceStringReader.ResolveString(39354952), ResourceStringReader.ResolveString(39358005)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354985), ResourceStringReader.ResolveString(39357744), ResourceStringReader.ResolveString(39354952), ResourceStringReader.ResolveString(39357893)))
        End If

        Actions.Add(New DesignerActionHeaderItem(ResourceStringReader.ResolveString(39355556)))
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39357937)))
        Select Case _ProgBar.DisplayMode
            ' Rectangle adds Alignment plus a method item. Its final True also exposes that item
            ' as a designer verb on the control's context menu. Text adds font, caption and
            ' label-style items, and any other mode adds nothing.
            Case BarControl.ContentKind.Rectangle
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355568), ResourceStringReader.ResolveString(39357842), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39357862)))
                ' The member-name string must name a public method of this list for the designer
                ' to invoke it.
                Actions.Add(New DesignerActionMethodItem(Me, ResourceStringReader.ResolveString(39357537), ResourceStringReader.ResolveString(39357557), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39357451), True))
            Case BarControl.ContentKind.Text
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355221), ResourceStringReader.ResolveString(39357470), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39357493)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355205), ResourceStringReader.ResolveString(39357665), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39357684)))
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355241), ResourceStringReader.ResolveString(39357600), ResourceStringReader.ResolveString(39355556), ResourceStringReader.ResolveString(39357493)))
        End Select

        Actions.Add(New DesignerActionHeaderItem(ResourceStringReader.ResolveString(39329659)))
        Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355003), ResourceStringReader.ResolveString(39357618), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357250)))
        ' With LabelFormat None, none of the text items below are listed.
        If _ProgBar.LabelFormat <> BarControl.LabelFormatKind.None Then
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354888), ResourceStringReader.ResolveString(39357307), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357198)))
            ' FormatText shows for FormatStrText, FormatStrTextPerc and TextOnly, and
            ' PercentFormat for FormatStrPercent, FormatStrText and FormatStrTextPerc. So
            ' FormatStrText lists both, TextOnly only the first, and FormatStrPercent only the
            ' second.
            If _ProgBar.LabelFormat = BarControl.LabelFormatKind.FormatStrText Or _
                _ProgBar.LabelFormat = BarControl.LabelFormatKind.FormatStrTextPerc Or _
                _ProgBar.LabelFormat = BarControl.LabelFormatKind.TextOnly Then
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354904), ResourceStringReader.ResolveString(39357665), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            End If
            If _ProgBar.LabelFormat = BarControl.LabelFormatKind.FormatStrPercent Or _
                 _ProgBar.LabelFormat = BarControl.LabelFormatKind.FormatStrText Or _
                 _ProgBar.LabelFormat = BarControl.LabelFormatKind.FormatStrTextPerc Then
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354920), ResourceStringReader.ResolveString(39357234), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            End If
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39354939), ResourceStringReader.ResolveString(39357382), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355087), ResourceStringReader.ResolveString(39357407), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355107), ResourceStringReader.ResolveString(39357429), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355035), ResourceStringReader.ResolveString(39357320), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            ' BorderColor is listed only while ShowPercent is True.
            If _ProgBar.ShowPercent Then
                Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355050), ResourceStringReader.ResolveString(39357320), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            End If
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355016), ResourceStringReader.ResolveString(39357338), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
            Actions.Add(New DesignerActionPropertyItem(ResourceStringReader.ResolveString(39355131), ResourceStringReader.ResolveString(39357353), ResourceStringReader.ResolveString(39329659), ResourceStringReader.ResolveString(39357684)))
        End If

        ' A closing text item made of two resolved strings padded with 20 and 28 spaces, given an
        ' empty category.
        Actions.Add(New DesignerActionTextItem(Space(20) & ResourceStringReader.ResolveString(39357369) & Space(28) & ResourceStringReader.ResolveString(39357010), String.Empty))

        Return Actions
    End Function
#End Region

End Class
#End Region
