' Draws a gray dashed design-time outline over a BarControl when the control asks for one, and
' supplies a cached smart-tag action list. Initialize must run before painting, because painting
' reads the control stored there.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Design

Friend NotInheritable Class DashedOutlineDesigner
    Inherits ControlDesigner

    ''' <summary>
    ''' Set in Initialize and read without a null check by OnPaintAdornments.
    ''' </summary>
    Private targetControl As BarControl = Nothing
    ''' <summary>
    ''' Built on the first ActionLists read and returned unchanged afterwards.
    ''' </summary>
    Private actionListCollection As DesignerActionListCollection

    Public Overrides Sub Initialize(component As IComponent)
        MyBase.Initialize(component)
        Me.targetControl = DirectCast(component, BarControl)
    End Sub

    Protected Overrides Sub OnPaintAdornments(pe As PaintEventArgs)
        If Me.targetControl.ShowDesignOutline() Then
            Dim g As Graphics = pe.Graphics
            Dim outlinePen As New Pen(Color.Gray, 1.0F)
            ' One pixel is taken off the width and height so the right and bottom dashed edges
            ' fall inside the control.
            Dim bounds As New Rectangle(0, 0, Me.targetControl.Width - 1, Me.targetControl.Height - 1)
            outlinePen.DashStyle = DashStyle.Dash
            ' Bar mode outlines the whole control; every other mode outlines a shape built from
            ' DisplayRectangle.
            If Me.targetControl.GetAlignmentMode() = BarControl.AlignmentMode.Bar Then
                g.DrawRectangle(outlinePen, bounds)
            Else
                Dim shape As BarControl.OutlineShape
                shape = Me.targetControl.BuildOutlineShape(Me.targetControl.DisplayRectangle, False, 2)
                If Me.targetControl.GetContentKind() = BarControl.ContentKind.Text Then
                    If Me.targetControl.GetLabelStyle() <> BarControl.LabelStyleKind.None Then
                        ' The path is rotated about the origin first; the shape transform set
                        ' below then places it.
                        Dim rotation As New Matrix()
                        rotation.Rotate(CSng(Me.targetControl.GetRotationAngle(Me.targetControl.GetLabelStyle())))
                        shape.Path.Transform(rotation)
                        rotation.Dispose()
                    End If
                    g.Transform = Me.targetControl.GetShapeTransform(shape)
                    g.DrawPath(outlinePen, shape.Path)
                    ' Resetting keeps the shape transform from affecting later drawing on this
                    ' Graphics.
                    g.ResetTransform()
                Else
                    ' Non-text content draws the path without rotation or shape transform.
                    pe.Graphics.DrawPath(outlinePen, shape.Path)
                End If
            End If
            outlinePen.Dispose()
        End If
    End Sub

    Public Overrides ReadOnly Property ActionLists As DesignerActionListCollection
        Get
            If Me.actionListCollection Is Nothing Then
                Me.actionListCollection = New DesignerActionListCollection()
                Me.actionListCollection.Add(New BarActionList(Me.Component))
            End If
            Return Me.actionListCollection
        End Get
    End Property

End Class
