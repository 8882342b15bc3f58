<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the dialogs a test's action opens: every few milliseconds it hands the newest modal
''' form to the test's answer, which clicks what a user would click.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Private ReadOnly Answer As Action(Of Form)
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(ByVal answer As Action(Of Form))
        Me.Answer = answer
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        Ticker.Stop()
        Seen.Add(dialog.GetType().Name & ":" & TextOf(dialog))
        Answer(dialog)
        Ticker.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub

    ''' <summary>
    ''' The dialog's title and the texts of its labels and text boxes.
    ''' </summary>
    Public Shared Function TextOf(ByVal dialog As Control) As String
        Return dialog.Text & "|" & String.Join("|", AllControls(dialog).Where(Function(c) TypeOf c Is Label OrElse TypeOf c Is TextBoxBase).Select(Function(c) c.Text))
    End Function

    Public Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) (New Control() {c}).Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Clicks the dialog's first visible button whose text starts with the given text.
    ''' </summary>
    Public Shared Sub Click(ByVal dialog As Form, ByVal buttonText As String)
        AllControls(dialog).OfType(Of Button)().First(Function(b) b.Visible AndAlso b.Text.Replace("&", "").StartsWith(buttonText)).PerformClick()
    End Sub

End Class

Friend Module TestFolders

    ''' <summary>
    ''' A new empty folder under the temporary folder.
    ''' </summary>
    Public Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "pfr" & Guid.NewGuid().ToString("N").Substring(0, 8))
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

End Module
