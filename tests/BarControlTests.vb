Imports System.ComponentModel.Design

''' <summary>
''' The drawn progress bar in the copy/move progress window, and its design-time parts run by a
''' short example in place of the designer host.
''' </summary>
Public Class BarControlTests

    Private Shared Function Render(ByVal bar As BarControl) As Bitmap
        Dim bmp As New Bitmap(bar.Width, bar.Height)
        bar.DrawToBitmap(bmp, New Rectangle(0, 0, bar.Width, bar.Height))
        Return bmp
    End Function

    <Fact>
    Public Sub ProgressWindowFillsTheBarAndShowsThePercent()
        Using progress As New frmProgress
            progress.Maximum = 4
            progress.Show()
            progress.UpdateProgress(1)
            Dim bar As BarControl = progress.ProgBarPlusCurrentProgress
            Assert.Equal("25%", bar.GetLabelText())
            Using bmp As Bitmap = Render(bar)
                Dim y As Integer = bar.Height \ 2
                Assert.NotEqual(bar.StartColor.ToArgb(), bmp.GetPixel(bar.Width \ 8, y).ToArgb())
                Assert.Equal(bar.StartColor.ToArgb(), bmp.GetPixel(bar.Width * 7 \ 8, y).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CancelIsRecordedAndConfirmed()
        Using progress As New frmProgress
            progress.Show()
            progress.btnCancel.PerformClick()
            Assert.True(progress.IsCancelled)
            Assert.False(Answering(Function() progress.ConfirmCancel("stop?"), Sub(d) DialogAnswerer.Click(d, "No")).Count = 0)
            Assert.False(progress.IsCancelled)
        End Using
    End Sub

    <Theory>
    <InlineData("Solid")>
    <InlineData("Hatch")>
    <InlineData("GradientLinear")>
    <InlineData("GradientPath")>
    <InlineData("Texture")>
    Public Sub EachFillKindPaintsTheFilledPart(ByVal fill As String)
        Using bar As New BarControl With {.Width = 100, .Height = 20, .Value = 50, .FillStyle = CType([Enum].Parse(GetType(BarControl.FillKind), fill), BarControl.FillKind), .EndColor = Color.Red, .HatchBackColor = Color.Red, .StartColor = Color.White, .ShowBorder = False}
            bar.BackgroundImage = New Bitmap(4, 4)
            Using g = Graphics.FromImage(bar.BackgroundImage)
                g.Clear(Color.Red)
            End Using
            Using bmp As Bitmap = Render(bar)
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(25, 10).ToArgb())
                Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(75, 10).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LabelFormats()
        Using bar As New BarControl With {.Value = 30, .FormatText = "Copying"}
            bar.LabelFormat = BarControl.LabelFormatKind.FormatStrTextPerc
            Assert.Equal("Copying 30%", bar.GetLabelText())
            bar.LabelFormat = BarControl.LabelFormatKind.TextOnly
            Assert.Equal("Copying", bar.GetLabelText())
            bar.LabelFormat = BarControl.LabelFormatKind.None
            Assert.Equal("", bar.GetLabelText())
        End Using
    End Sub

    <Fact>
    Public Sub DesignerActionListAndCornerEditorWithoutAHost()
        Using bar As New BarControl With {.Width = 400, .Height = 40, .Spacing = 2}
            bar.Corners = New ProgBar.CornersProperty(4, 4, 4, 4)
            ' Mono's designer can't be disposed without a host, so it is left to the collector.
            bar.Site = New ExampleSite(bar)
            Dim designer As New DashedOutlineDesigner
            designer.Initialize(bar)
            Dim actions As BarActionList = CType(designer.ActionLists(0), BarActionList)
            Assert.Same(actions, designer.ActionLists(0))
            Assert.Equal(bar.Frame, actions.Frame)
            Assert.Equal(bar.TextPlacement, actions.LabelPosition)
            Dim seen = Answering(Sub() actions.EditLayout(), Answer(Of SettingsForm)(Sub(d)
                                                                                         d.HScrollBar_TopLeft.Value = 1
                                                                                         Assert.Equal(1, d.ThePanel.Corners.TopLeft)
                                                                                         DialogAnswerer.Click(d, "OK")
                                                                                     End Sub))
            Assert.Single(seen)
            Assert.Equal(4, bar.Corners.TopLeft)
        End Using
    End Sub

    <Fact>
    Public Sub GradientDialogSetsCentreAndFocusAndCancelRestores()
        Using dlg As New GradientDialog
            Answering(Sub() dlg.ShowDialog(), Sub(d)
                                                  dlg.FocalXTrackBar.Value = 250
                                                  dlg.UpdateLabels()
                                                  Assert.Equal(0.25F, dlg.Preview.GetGradient().GetFocus().X)
                                                  DialogAnswerer.Click(d, "Cancel")
                                              End Sub)
            Assert.Equal(0.0F, dlg.Preview.GetGradient().GetFocus().X)
        End Using
    End Sub

    <Fact>
    Public Sub CornersTextTakesTheCornersInConstructorOrder()
        Dim converter As New CornersConverter
        Dim corners = CType(converter.ConvertFrom(Nothing, Nothing, "1" & "39323628" & "2" & "39323628" & "3" & "39323628" & "4"), ProgBar.CornersProperty)
        Assert.Equal({1S, 2S, 3S, 4S}, {corners.BottomLeft, corners.BottomRight, corners.TopLeft, corners.TopRight})
        Assert.Throws(Of ArgumentException)(Function() converter.ConvertFrom(Nothing, Nothing, "1"))
    End Sub

End Class

''' <summary>
''' The site a designer host would give the bar: in design mode, with no services.
''' </summary>
Friend Class ExampleSite
    Implements ComponentModel.ISite

    Private ReadOnly bar As ComponentModel.IComponent

    Public Sub New(ByVal bar As ComponentModel.IComponent)
        Me.bar = bar
    End Sub

    Public ReadOnly Property Component As ComponentModel.IComponent Implements ComponentModel.ISite.Component
        Get
            Return bar
        End Get
    End Property

    Public ReadOnly Property Container As ComponentModel.IContainer Implements ComponentModel.ISite.Container
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property DesignMode As Boolean Implements ComponentModel.ISite.DesignMode
        Get
            Return True
        End Get
    End Property

    Public Property Name As String Implements ComponentModel.ISite.Name

    Public Function GetService(ByVal serviceType As Type) As Object Implements IServiceProvider.GetService
        Return Nothing
    End Function

End Class
