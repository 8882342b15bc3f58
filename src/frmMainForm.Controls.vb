' Declares the main form's child controls, menus, dialogs and column headers as event-bound
' fields, and exposes a chosen subset through Friend getter functions so other code in the
' assembly can reach them. Callers receive the live control reference rather than a copy, so
' anything they change, such as text, checked state or progress, shows on this form at once. The
' fields are the only state shared here, and every getter reads its field at call time. A getter
' called before its field is assigned returns Nothing, so callers depend on the form's controls
' existing first.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class bind to these controls with Handles clauses;
    ''' assigning a new instance to any of these fields moves those handlers from the old object to
    ''' the new one, while setting a field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents MenuItem07 As System.Windows.Forms.MenuItem
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    ''' <summary>
    ''' This menu and the ContextMenu below use the older MenuItem classes, while the
    ''' ContextMenuStrip further down uses ToolStripMenuItem; the two systems coexist here, so a
    ''' handler on one kind of item never fires for the other.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem112 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem08 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem102 As System.Windows.Forms.MenuItem
    Friend WithEvents SetQuarantineFolderMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem09 As System.Windows.Forms.MenuItem
    Friend WithEvents UseXpStyleButtonsMenu As System.Windows.Forms.MenuItem
    Friend WithEvents SetDisplayFontsMenu As System.Windows.Forms.MenuItem
    Friend WithEvents SetDisplayFontsTreeViewMenu As System.Windows.Forms.MenuItem
    Friend WithEvents SetDisplayFontsFileListMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem142 As System.Windows.Forms.MenuItem
    Friend WithEvents ImageThumbnailMenu As System.Windows.Forms.MenuItem
    Friend WithEvents FileExplorerMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem152 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem06 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem122 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem132 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button02 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Button05 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Shadows hides the inherited ContextMenu property by name, so Me.ContextMenu in this class
    ''' reaches this field; the base Form property is reached only through MyBase, and assigning
    ''' this field alone does not attach the menu to the form.
    ''' </summary>
    Friend WithEvents Shadows ContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents RenameSingleFileMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents RenameExtensionsMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem03 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem04 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents CopyFilesToSingleFolderMenu As System.Windows.Forms.MenuItem
    Friend WithEvents CopyFilesToReplicatedFoldersMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents QuarantineFilesMenu As System.Windows.Forms.MenuItem
    Friend WithEvents FileListSeparatorMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each dialog is a single reused instance; the folder dialog is also handed out by a getter,
    ''' so every caller shows the same object and sees the SelectedPath left by its last use.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' One ToolTip component serves the whole form; each control gets its text through SetToolTip
    ''' on this instance rather than owning a tooltip of its own.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Shadows here hides the inherited ContextMenuStrip property in the same way as the
    ''' ContextMenu field above, so code in this class reaches this field rather than the Control
    ''' property unless it goes through MyBase.
    ''' </summary>
    Friend WithEvents Shadows ContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FirstGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox50 As System.Windows.Forms.PictureBox
    Friend WithEvents CopyFilesToSingleFolderToolItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyFilesToStructuresToolItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents SecondGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroupingFoldersRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupingNoneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents ShowHiddenFilesMenu As System.Windows.Forms.MenuItem

#End Region

#Region " Control accessors "

    ''' <summary>
    ''' Every getter in this region returns the field's current reference with no checks and no
    ''' copying; because these are Windows Forms controls, callers must use them on the thread that
    ''' created the form, or the controls may throw or misbehave.
    ''' </summary>
    Friend Function GetFileListView() As PowerFileRenamer.FileListView
        Return FileListView
    End Function
    Friend Function GetStatusBar() As System.Windows.Forms.StatusBar
        Return StatusBar
    End Function
    Friend Function GetFolderBrowserDialog() As System.Windows.Forms.FolderBrowserDialog
        Return FolderBrowserDialog
    End Function
    ''' <summary>
    ''' The numbered text boxes are exposed by their own names, so callers tie themselves to these
    ''' fields; renaming a field means renaming its getter and every caller with it.
    ''' </summary>
    Friend Function GetTextBox35() As TextBox
        Return TextBox35
    End Function
    Friend Function GetDirectoryTree() As ExpTreeLib.ExpTree
        Return DirectoryTree
    End Function
    ''' <summary>
    ''' Setting Value on the returned progress bar outside its Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException, so callers that compute progress should clamp it first; with
    ''' the default range 0 to 100, a computed 101 fails while 100 fills the bar.
    ''' </summary>
    Friend Function GetMainProgressBar() As ProgressBar
        Return MainProgressBar
    End Function
    Friend Function GetButton1() As Button
        Return Button1
    End Function
    Friend Function GetButton2() As Button
        Return Button2
    End Function
    ''' <summary>
    ''' The getter's name and the field it returns differ: it hands back ColumnHeader4, so code that
    ''' asks for the type column gets that header, and any change to the column order must keep the
    ''' two paired.
    ''' </summary>
    Friend Function GetTypeColumnHeader() As ColumnHeader
        Return ColumnHeader4
    End Function
    ''' <summary>
    ''' Callers can read or change this header's Text and Width through the returned reference, and
    ''' the list view shows the change at once.
    ''' </summary>
    Friend Function GetColumnHeader1() As ColumnHeader
        Return ColumnHeader1
    End Function
    Friend Function GetColumnHeader2() As ColumnHeader
        Return ColumnHeader2
    End Function
    Friend Function GetTextBox40() As TextBox
        Return TextBox40
    End Function
    Friend Function GetTextBox29() As TextBox
        Return TextBox29
    End Function
    Friend Function GetTextBox21() As TextBox
        Return TextBox21
    End Function
    ''' <summary>
    ''' The picture box is returned as is; an Image that a caller assigns stays referenced by the
    ''' control until it is replaced.
    ''' </summary>
    Friend Function GetPictureBox50() As PictureBox
        Return PictureBox50
    End Function
    ''' <summary>
    ''' The font dialog's Font only reflects the user's choice when ShowDialog returns OK; after
    ''' Cancel it keeps its previous value, so callers check the result before applying it.
    ''' </summary>
    Friend Function GetFontPickerDialog() As FontDialog
        Return FontPickerDialog
    End Function
    ''' <summary>
    ''' Despite the getter's name, it returns FileExplorerMenu, so callers asking for the
    ''' disable-tree item work with that menu item's state.
    ''' </summary>
    Friend Function GetDisableTreeMenu() As MenuItem
        Return FileExplorerMenu
    End Function
    Friend Function GetSplitContainer() As System.Windows.Forms.SplitContainer
        Return SplitContainer
    End Function
    ''' <summary>
    ''' A MenuItem never flips its own Checked property on click, so whatever toggles this item's
    ''' check mark must set Checked itself; callers read that state through this reference.
    ''' </summary>
    Friend Function GetImageThumbnailMenu() As MenuItem
        Return ImageThumbnailMenu
    End Function
    ''' <summary>
    ''' The same holds for this item: its Checked value changes only when code sets it, so readers
    ''' of this getter see the last value assigned.
    ''' </summary>
    Friend Function GetShowHiddenFilesMenu() As MenuItem
        Return ShowHiddenFilesMenu
    End Function
    ''' <summary>
    ''' The getter creates no viewer form; it returns whatever instance the field currently holds,
    ''' which is Nothing until that field is assigned, and it is returned even after that form has
    ''' been closed.
    ''' </summary>
    Friend Function GetPreviewForm() As frmPicViewer
        Return PictureViewerForm
    End Function

#End Region

End Class
