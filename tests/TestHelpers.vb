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
    Private ReadOnly Answering As New HashSet(Of Form)
    Private ReadOnly Answered As New List(Of Form)

    Public Sub New(ByVal answer As Action(Of Form))
        Me.Answer = answer
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        ' A dialog being answered can open another; the ticker keeps running for that one.
        If dialog Is Nothing OrElse Answering.Contains(dialog) Then Return
        Answering.Add(dialog)
        Answered.Add(dialog)
        Seen.Add(dialog.GetType().Name & ":" & TextOf(dialog))
        ' Answered from the message loop, not inside the tick, so that the ticker also runs in
        ' the loop of a dialog the answer opens.
        dialog.BeginInvoke(New Action(Sub()
                                          Try
                                              Answer(dialog)
                                          Catch ex As Exception
                                              Seen.Add("error: " & ex.Message)
                                              dialog.Close()
                                          Finally
                                              Answering.Remove(dialog)
                                          End Try
                                      End Sub))
    End Sub

    ''' <summary>
    ''' Also disposes the dialogs it answered, last first: Mono would finalize them later against
    ''' owners already gone and crash the process.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        ' A common dialog's form serves each of its showings; MainWindow.Close disposes those.
        For Each dialog As Form In Answered.AsEnumerable().Reverse().Where(Function(f) f.GetType().Name <> "DialogForm")
            dialog.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' The dialog's title and the texts of its labels and text boxes, or a message box's message.
    ''' </summary>
    Public Shared Function TextOf(ByVal dialog As Control) As String
        Dim messageField = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If messageField IsNot Nothing Then Return dialog.Text & "|" & CStr(messageField.GetValue(dialog))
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

''' <summary>
''' The main window as the program makes it, with rows for files the test made.
''' </summary>
Friend Module MainWindow

    ''' <summary>
    ''' StartupModule.Main first, then the My.Forms instance, shown. The start's dialogs (the
    ''' locale message, the EULA, the ad) are handed to answer; by default each is closed, as a
    ''' user who neither agrees nor opts out would.
    ''' </summary>
    Public Function Show(Optional ByVal answer As Action(Of Form) = Nothing) As frmMainForm
        Dim frm As frmMainForm
        Using New DialogAnswerer(If(answer, Sub(d) d.Close()))
            StartupModule.Main()
            frm = Global.PowerFileRenamer.My.MyProject.Forms.frmMainForm
            frm.Show()
            Application.DoEvents()
        End Using
        Return frm
    End Function

    ''' <summary>
    ''' Closes the window after the dialogs it owns, which Mono would otherwise
    ''' finalize later against the closed window and crash the process.
    ''' </summary>
    Public Sub Close(ByVal frm As frmMainForm)
        Dim formField = GetType(CommonDialog).GetField("form", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each dialog As CommonDialog In {frm.FontPickerDialog, frm.FolderBrowserDialog, frm.OpenFileDialog}
            CType(formField.GetValue(dialog), Form)?.Dispose()
        Next
        DisposeOwnedForms(frm)
        frm.Close()
        ' Drops the instance My.Forms holds, which may be a new one a closing screen asked for.
        Global.PowerFileRenamer.My.MyProject.Forms.frmMainForm = Nothing
    End Sub

    ''' <summary>
    ''' The dialogs the program showed and left for the collector, innermost first.
    ''' </summary>
    Private Sub DisposeOwnedForms(ByVal owner As Form)
        For Each owned As Form In owner.OwnedForms
            DisposeOwnedForms(owned)
            owned.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Makes the files in a new folder and lists them as the folder listing does, with the
    ''' backslash paths the list's routines split; all rows are selected. Returns the folder.
    ''' </summary>
    Public Function AddFiles(ByVal frm As frmMainForm, ByVal ParamArray names() As String) As String
        Dim dir As String = NewFolder()
        frm.GetFileListView().Items.Clear()
        For Each name As String In names
            IO.File.WriteAllText(IO.Path.Combine(dir, name), name)
            frm.AddFileListItem(False, dir, dir & "\" & name, False, True)
        Next
        Return dir
    End Function

    ''' <summary>
    ''' The text of the row's cell in the column with the given tag id.
    ''' </summary>
    Public Function Cell(ByVal frm As frmMainForm, ByVal row As Integer, ByVal tagId As Integer) As String
        Return frm.GetFileListView().Items(row).SubItems(FileHelpers.FindColumnIndexByTag(frm.GetFileListView(), tagId.ToString())).Text
    End Function

    ''' <summary>
    ''' Runs the action while answer handles each dialog it opens; returns what was seen.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal answer As Action(Of Form)) As List(Of String)
        Using d As New DialogAnswerer(answer)
            action()
            Application.DoEvents()
            Return d.Seen
        End Using
    End Function

    ''' <summary>
    ''' An answer that acts on dialogs of type T and closes any other dialog.
    ''' </summary>
    Public Function Answer(Of T As Form)(ByVal act As Action(Of T)) As Action(Of Form)
        Return Sub(d)
                   If TypeOf d Is T Then act(CType(d, T)) Else d.Close()
               End Sub
    End Function

    Public Function Files(ByVal dir As String) As String()
        Return IO.Directory.GetFiles(dir).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

End Module
