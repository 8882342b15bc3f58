' Holds the main file-renaming window's state: the controls it wires with WithEvents, and the
' fields for folder navigation, undo history, sorting, registry settings, drag and drop, picture
' preview, counters and selection buffers. Field initializers run in declaration order when the
' form is built, before the constructor body calls InitializeComponent. So the picture viewer
' form, the RSA provider with its exported public key, the ASCII encoder and the collections and
' stacks already exist when the controls are created. Dispose releases the component container
' before handing the rest of the cleanup to the base Form.
Imports System.ComponentModel
Imports System.Threading
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Text
Imports ExpTreeLib

Partial Public Class frmMainForm
    Inherits Form

#Region "Controls"

    ''' <summary>
    ''' Container for designer-created components; it stays Nothing if none are added, which is why
    ''' Dispose checks it before disposing.
    ''' </summary>
    Private Components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field rebinds any Handles-clause handlers whenever a new instance is
    ''' assigned to it, so replacing a control at runtime keeps its event wiring without AddHandler
    ''' calls.
    ''' </summary>
    Friend WithEvents ViewImagePreviewerItem As MenuItem
    Friend WithEvents ImageColumnHeader As ColumnHeader
    Friend WithEvents ClearListItem As MenuItem
    Friend WithEvents ShowToolTipsItem As MenuItem
    Friend WithEvents DirectoryTree As ExpTree
    Friend WithEvents FolderComboBox As ComboBox
    Friend WithEvents FileExplorerContextMenu As ContextMenuStrip
    Friend WithEvents LoadAllFilesItem As ToolStripMenuItem
    Friend WithEvents ExpandBranchItem As ToolStripMenuItem
    Friend WithEvents CollapseBranchItem As ToolStripMenuItem
    Friend WithEvents TreeBackButton As Button
    Friend WithEvents MainSplitContainer As SplitContainer
    Friend WithEvents MainMenuBar As MainMenu
    Friend WithEvents FileMenu As MenuItem
    Friend WithEvents AddFolderItem As MenuItem
    Friend WithEvents ExitAppItem As MenuItem
    Friend WithEvents HelpMenu As MenuItem
    Friend WithEvents AboutItem As MenuItem
    Friend WithEvents MainStatusBar As StatusBar
    Friend WithEvents FileListView As PowerFileRenamer.FileListView
    Friend WithEvents FileNameColumn As ColumnHeader
    Friend WithEvents PlaylistAddFolderButton As Button
    Friend WithEvents PlaylistAddFilesButton As Button
    Friend WithEvents AddFilesItem As MenuItem
    Friend WithEvents AddFilesDialog As OpenFileDialog
    Friend WithEvents FileListContextMenu As ContextMenu
    Friend WithEvents RemoveSelectedItem As MenuItem
    Friend WithEvents LaunchExplorerItem As MenuItem
    Friend WithEvents SelectAllItem As MenuItem
    Friend WithEvents SelectFolderDialog As FolderBrowserDialog
    Friend WithEvents SaveListItem As MenuItem
    Friend WithEvents LoadListItem As MenuItem
    Friend WithEvents ClearListButton As Button
    Friend WithEvents FullFileNameColumn As ColumnHeader
    Friend WithEvents StatusColumn As ColumnHeader
    Friend WithEvents ClearAllItem As MenuItem
    Friend WithEvents HelpTopicsItem As MenuItem
    Friend WithEvents ViewMenu As MenuItem
    Friend WithEvents ShowFileNamesItem As MenuItem
    Friend WithEvents PlaylistCopyFromItem As MenuItem
    Friend WithEvents ShowExistingTagsItem As MenuItem
    Friend WithEvents FileListSeparator1 As MenuItem
    Friend WithEvents ShowTipBarItem As MenuItem
    Friend WithEvents PrefixTrackNumberItem As MenuItem
    Friend WithEvents CopyFilesItem As MenuItem
    Friend WithEvents DeleteFilesItem As MenuItem
    Friend WithEvents TrimmingItem As MenuItem
    Friend WithEvents FileManipulationItem As MenuItem
    Friend WithEvents TrimCustomButton As Button
    Friend WithEvents RenameFileButton As Button
    Friend WithEvents RenameFileItem As MenuItem
    Friend WithEvents OptionsMenu As MenuItem
    Friend WithEvents TrimSpecialCharactersItem As MenuItem
    Friend WithEvents TrimCustomItem As MenuItem
    Friend WithEvents TrimLeadingDigitsItem As MenuItem
    Friend WithEvents ItemTypeColumn As ColumnHeader
    Friend WithEvents RelPathGroupColumn As ColumnHeader
    Friend WithEvents FileSizeColumn As ColumnHeader
    Friend WithEvents colFileDate As ColumnHeader
    Friend WithEvents RefreshItem As MenuItem
    Friend WithEvents UsingProductItem As MenuItem
    Friend WithEvents TestExceptionHandlerItem As MenuItem
    Friend WithEvents MainToolTip As ToolTip
    Friend WithEvents DevelopmentMenu As MenuItem
    Friend WithEvents OnlineHelpGuideItem As MenuItem
    Friend WithEvents EditMenu As MenuItem
    Friend WithEvents EditSelectAllItem As MenuItem
    Friend WithEvents CheckForUpdatesItem As MenuItem
    Friend WithEvents RevisionHistoryItem As MenuItem
    Friend WithEvents ShellSelectFolderItem As MenuItem
    Friend WithEvents TestNewSearchItem As MenuItem
    Friend WithEvents NormalizeTextButton As Button
    Friend WithEvents NormalizeTextItem As MenuItem
    Friend WithEvents AppendTrackNumberItem As MenuItem
    Friend WithEvents SelectAllButton As Button
    Friend WithEvents PurchaseItem As MenuItem
    Friend WithEvents mnuItmHelpSendFeedback As MenuItem
    Friend WithEvents UndoEditItem As MenuItem
    Friend WithEvents SetMaxUndoLevelsItem As MenuItem
    Friend WithEvents ClearUndoHistoryItem As MenuItem
    Friend WithEvents PlaceholderMenuItem As MenuItem
    Friend WithEvents PopulateListViewItem As MenuItem
    Friend WithEvents TestWaitWindowItem As MenuItem
    Friend WithEvents RegisterProductItem As MenuItem
    Friend WithEvents CreatePpcConfigItem As MenuItem
    Friend WithEvents TrimSpecialButton As Button
    Friend WithEvents TrimLeadingDigitsButton As Button
    Friend WithEvents FileRenamingGroup As GroupBox
    Friend WithEvents InsertAndNumberGroup As GroupBox
    Friend WithEvents btnNumberPrefixFile As Button
    Friend WithEvents FileExtensionFilterBox As TextBox
    Friend WithEvents RenameExtButton As Button
    Friend WithEvents InsertTextButton As Button
    Friend WithEvents PrimaryLabel As Label
    Friend WithEvents TextInsertPositionBox As TextBox
    Friend WithEvents btnAppendText As Button
    Friend WithEvents InsertNumbersMaskLabel As Label
    Friend WithEvents DigitMaskBox As TextBox
    Friend WithEvents TextToInsertBox As TextBox
    Friend WithEvents NewFileExtBox As TextBox
    Friend WithEvents FileManipGroup As GroupBox
    Friend WithEvents CopyFilesButton As Button
    Friend WithEvents QuarantineButton As Button
    Friend WithEvents MoveFilesButton As Button
    Friend WithEvents NewFileNameBox As TextBox
    Friend WithEvents FieldLabel As Label
    Friend WithEvents NumberStepBox As TextBox
    Friend WithEvents InsertNumbersGroup As GroupBox
    Friend WithEvents InsertMaskSeparatorLabel As Label
    Friend WithEvents SeparatorBox As TextBox
    Friend WithEvents NumberAppendFileButton As Button
    Friend WithEvents TrimTrailingDigitsButton As Button
    Friend WithEvents DateModifiedColumn As ColumnHeader
    Friend WithEvents ReloadListButton As Button
    Friend WithEvents ClearInsertTextButton As Button
    Friend WithEvents TrimTrailingDigitsItem As MenuItem
    Friend WithEvents LoadInExplorerItem As ToolStripMenuItem
    Friend WithEvents InsertParentFolderButton As Button
    Friend WithEvents InsertParentFolderItem As MenuItem
    Friend WithEvents PreviewPictureBox As PictureBox
    Friend WithEvents InsertDateButton As Button
    Friend WithEvents BulkRenameFilesButton As Button
    Friend WithEvents SeriesIdColumn As ColumnHeader
    Friend WithEvents MoveToSingleFolderItem As MenuItem
    Friend WithEvents MoveToReplicatedFoldersItem As MenuItem
    Friend WithEvents RemoveEmptyFoldersItem As ToolStripMenuItem
    Friend WithEvents InsertTextPasteButton As Button

#End Region

#Region "Properties"

    Private IsHoverEffectsOn As Boolean = False
    Private SortColumnHeader As ColumnHeader

    ''' <summary>
    ''' A Visual Basic Collection, so its items are indexed from 1 rather than 0 and can also be
    ''' keyed by string.
    ''' </summary>
    Public colRecursiveSearchResults As New Collection

    Public iFoldersProcessed As Integer   ' total number of folders iterated through
    Public iFilesFoundCnt As Integer    ' total number of files found

    ''' <summary>
    ''' IsGoingBack, CurrentFolder, NavigationStack and IsNavigating start as False, empty, an empty
    ''' non-generic Stack (items come back typed as Object) and False.
    ''' </summary>
    Private IsGoingBack As Boolean = False
    Private CurrentFolder As String = String.Empty
    Private NavigationStack As Stack = New Stack
    Private IsNavigating As Boolean
    ''' <summary>
    ''' Both times default to DateTime.MinValue until first assigned, so any elapsed-time comparison
    ''' against them is very large at first.
    ''' </summary>
    Private LastRefreshTime As DateTime
    Private LastSearchTime As DateTime

    ''' <summary>
    ''' Public, so code outside this form can read or set whether the file list holds unsaved
    ''' changes.
    ''' </summary>
    Public booFileListDirtyFlag As Boolean

#Region "Undo Stack"

    ' declare the undo stack for the filerenamer
    Public stackUndo As Stack = New Stack
    ''' <summary>
    ''' A typed Stack(Of Integer) kept beside the untyped stackUndo; both start empty and pop in
    ''' last-in, first-out order.
    ''' </summary>
    Public stackUndoElements As New Stack(Of Integer)

    Private LastSortColumn As Integer = 0
    ''' <summary>
    ''' UndoCount starts at 0, and MaxUndoLevels below defaults to 2.
    ''' </summary>
    Private UndoCount As Integer = 0

#End Region

    Public booFormMaximized As Boolean

    ''' <summary>
    ''' Two separate StateNotifier references, both Nothing until assigned.
    ''' </summary>
    Private PrimarySettings As StateNotifier
    Private BackupSettings As StateNotifier

#Region "Registry Settings"

    ''' <summary>
    ''' Nothing until a key is opened; RegistryPath holds the path string separately.
    ''' </summary>
    Private SettingsRegistryKey As Microsoft.Win32.RegistryKey
    Private RegistryPath As String

    Private CurrentScreen As Screen

#End Region

#Region "Drag Drop"

    ''' <summary>
    ''' Public string of drag-and-drop types, while DragDropHint starts empty.
    ''' </summary>
    Public strSupportedDragDropTypes As String
    Private DragDropHint As String = String.Empty

#End Region

    Private ExplorerHelperInstance As ExplorerHelper
    Private IsDragging As Boolean
    Private IsRenaming As Boolean

#Region "PictureViewer"

    ''' <summary>
    ''' Created by its field initializer, so the viewer form exists as soon as frmMainForm is
    ''' constructed even if it is never shown; WithEvents lets this form handle the viewer's events.
    ''' </summary>
    Friend WithEvents PictureViewerForm As New frmPicViewer

    ''' <summary>
    ''' Public preview switch defaulting to False, alongside the private IsPreviewing flag.
    ''' </summary>
    Public m_booShowPicPreview As Boolean = False
    Private IsPreviewing As Boolean

#End Region

    ''' <summary>
    ''' Constructed at field-initialization time; a fresh key pair is generated for the provider, so
    ''' each form instance gets its own key.
    ''' </summary>
    Private RsaProvider As New RSACryptoServiceProvider
    ''' <summary>
    ''' Relies on declaration order: RsaProvider is initialized on the line above before this
    ''' initializer runs. Passing False exports only the public parameters, modulus and exponent,
    ''' with no private key material.
    ''' </summary>
    Private RsaKeyParameters As RSAParameters = RsaProvider.ExportParameters(False)
    ''' <summary>
    ''' ASCII encoding maps each character above code 127 to a question mark, so non-ASCII text does
    ''' not round-trip through it.
    ''' </summary>
    Private AsciiEncoder As ASCIIEncoding = New ASCIIEncoding

    ''' <summary>
    ''' Selection buffers are Nothing until assigned, so code reading them must handle a missing
    ''' array.
    ''' </summary>
    Private SelectedFiles() As String
    Private SelectedIndexes() As Integer
    Private IsThumbnailShown As Boolean

    ' used to track the focus control
    Private LastFocusedControl As Control = Nothing
    ''' <summary>
    ''' Fonts start as Nothing, and IsFirstRun starts True so first-time behavior can be told apart.
    ''' </summary>
    Private TreeFont As Font = Nothing
    Private FileListFont As Font = Nothing
    Private IsFirstRun As Boolean = True

    ' running total of the number of files found
    Public FileMatches As Integer
    ''' <summary>
    ''' Long rather than Integer, so the skip count can pass Integer.MaxValue without overflow.
    ''' </summary>
    Public SkippedFiles As Long

    Private LastLoadedListFile As String
    Private MaxUndoLevels As Integer = 2
    Private GroupingMode As Integer = 0
    Private SortColumnIndex As Integer = 4
    Private IsTrimming As Boolean

    ''' <summary>
    ''' These arrays, TotalBytes (0) and ScanResults (Nothing) hold no data until assigned.
    ''' </summary>
    Private PlaylistFiles() As String
    Private FolderNames() As String
    Private ExtensionFilters() As String
    Private UndoNames() As String
    Private TotalBytes As Long
    Private ScanResults As ArrayList

    ''' <summary>
    ''' Shared, so one event gates every instance of this form. It starts signaled (True), so
    ''' WaitOne returns at once until Reset is called, and waiting threads then block until Set.
    ''' </summary>
    Private Shared ResumeGate As New Threading.ManualResetEvent(True)

#End Region

#Region "Native Methods"

    ''' <summary>
    ''' Win32 call that synthesizes a keystroke: bVk is the virtual-key code and dwFlags selects
    ''' key-down or key-up, so a full press takes two calls.
    ''' </summary>
    Private Declare Ansi Sub keybd_event Lib "user32.dll" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    ''' <summary>
    ''' Public Win32 query; the result's most significant bit is set, giving a negative Short, while
    ''' the key is physically down at the moment of the call.
    ''' </summary>
    Public Declare Ansi Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

#End Region

#Region "Form Constructor"

    ''' <summary>
    ''' By the time this runs, every field initializer above has already executed;
    ''' InitializeComponent then creates and lays out the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Application.EnableVisualStyles()
    End Sub

    ''' <summary>
    ''' disposing is True on an explicit Dispose call and False from the finalizer, and managed
    ''' components are released only in the first case. MyBase.Dispose always runs, so the form's
    ''' own resources are freed either way.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Components IsNot Nothing Then
            Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
