Option Explicit On 

Imports System
Imports System.IO
Imports System.Media.SystemSounds
Imports System.Data.DataException
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainForm))
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.Components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem112 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem08 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.ShowToolTipsItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem102 = New System.Windows.Forms.MenuItem()
        Me.SetQuarantineFolderMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem09 = New System.Windows.Forms.MenuItem()
        Me.UseXpStyleButtonsMenu = New System.Windows.Forms.MenuItem()
        Me.SetDisplayFontsMenu = New System.Windows.Forms.MenuItem()
        Me.SetDisplayFontsTreeViewMenu = New System.Windows.Forms.MenuItem()
        Me.SetDisplayFontsFileListMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem142 = New System.Windows.Forms.MenuItem()
        Me.ImageThumbnailMenu = New System.Windows.Forms.MenuItem()
        Me.ViewImagePreviewerItem = New System.Windows.Forms.MenuItem()
        Me.FileExplorerMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem152 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem06 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem07 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem122 = New System.Windows.Forms.MenuItem()
        Me.MenuItem132 = New System.Windows.Forms.MenuItem()
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button02 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.FilterAllButton = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Button05 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ContextMenu = New System.Windows.Forms.ContextMenu()
        Me.RenameSingleFileMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.RenameExtensionsMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem46 = New System.Windows.Forms.MenuItem()
        Me.MenuItem03 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem04 = New System.Windows.Forms.MenuItem()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem54 = New System.Windows.Forms.MenuItem()
        Me.MenuItem55 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.CopyFilesToSingleFolderMenu = New System.Windows.Forms.MenuItem()
        Me.CopyFilesToReplicatedFoldersMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.QuarantineFilesMenu = New System.Windows.Forms.MenuItem()
        Me.FileListSeparatorMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.Components)
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.BulkRenameExtensionButton = New System.Windows.Forms.Button()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.DirectoryTree = New ExpTreeLib.ExpTree()
        Me.ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileListView = New PowerFileRenamer.FileListView()
        Me.ImageColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.FileExtensionColumn = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.FirstGroupBox = New System.Windows.Forms.GroupBox()
        Me.FolderComboBox = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.Components)
        Me.PictureBox50 = New System.Windows.Forms.PictureBox()
        Me.FontPickerDialog = New System.Windows.Forms.FontDialog()
        Me.CopyFilesContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.CopyFilesToSingleFolderToolItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyFilesToStructuresToolItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.MainProgressBar = New System.Windows.Forms.ProgressBar()
        Me.SecondGroupBox = New System.Windows.Forms.GroupBox()
        Me.GroupingFoldersRadio = New System.Windows.Forms.RadioButton()
        Me.GroupingNoneRadio = New System.Windows.Forms.RadioButton()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.ShowHiddenFilesMenu = New System.Windows.Forms.MenuItem()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.ContextMenuStrip.SuspendLayout()
        Me.FirstGroupBox.SuspendLayout()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CopyFilesContextMenu.SuspendLayout()
        Me.SecondGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem35, Me.MenuItem26, Me.MenuItem142, Me.MenuItem4, Me.MenuItem33})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem6, Me.MenuItem40, Me.MenuItem10, Me.MenuItem112, Me.MenuItem3})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = ResourceStringReader.ResolveString(39329720)
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = ResourceStringReader.ResolveString(39329369)
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 2
        Me.MenuItem40.Text = ResourceStringReader.ResolveString(39329397)
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = ResourceStringReader.ResolveString(39329288)
        Me.MenuItem10.Visible = False
        '
        'MenuItem112
        '
        Me.MenuItem112.Index = 4
        Me.MenuItem112.Text = ResourceStringReader.ResolveString(39329325)
        Me.MenuItem112.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = ResourceStringReader.ResolveString(39329486)
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 1
        Me.MenuItem35.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem36, Me.MenuItem08})
        Me.MenuItem35.Text = "&Edit"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 0
        Me.MenuItem36.Text = ResourceStringReader.ResolveString(39329516)
        '
        'MenuItem08
        '
        Me.MenuItem08.Enabled = False
        Me.MenuItem08.Index = 1
        Me.MenuItem08.Text = ResourceStringReader.ResolveString(39329535)
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 2
        Me.MenuItem26.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ShowToolTipsItem, Me.MenuItem102, Me.SetQuarantineFolderMenu, Me.MenuItem09, Me.UseXpStyleButtonsMenu, Me.ShowHiddenFilesMenu, Me.SetDisplayFontsMenu})
        Me.MenuItem26.Text = "V&iew"
        '
        'ShowToolTipsItem
        '
        Me.ShowToolTipsItem.Index = 0
        Me.ShowToolTipsItem.Text = ResourceStringReader.ResolveString(39329441)
        '
        'MenuItem102
        '
        Me.MenuItem102.Enabled = False
        Me.MenuItem102.Index = 1
        Me.MenuItem102.Text = ResourceStringReader.ResolveString(39329460)
        '
        'SetQuarantineFolderMenu
        '
        Me.SetQuarantineFolderMenu.Index = 2
        Me.SetQuarantineFolderMenu.Text = ResourceStringReader.ResolveString(39329103)
        '
        'MenuItem09
        '
        Me.MenuItem09.Index = 3
        Me.MenuItem09.Text = ResourceStringReader.ResolveString(39329131)
        '
        'UseXpStyleButtonsMenu
        '
        Me.UseXpStyleButtonsMenu.Index = 4
        Me.UseXpStyleButtonsMenu.Text = ResourceStringReader.ResolveString(39329033)
        '
        'SetDisplayFontsMenu
        '
        Me.SetDisplayFontsMenu.Index = 6
        Me.SetDisplayFontsMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SetDisplayFontsTreeViewMenu, Me.SetDisplayFontsFileListMenu})
        Me.SetDisplayFontsMenu.Text = ResourceStringReader.ResolveString(39329056)
        '
        'SetDisplayFontsTreeViewMenu
        '
        Me.SetDisplayFontsTreeViewMenu.Index = 0
        Me.SetDisplayFontsTreeViewMenu.Text = ResourceStringReader.ResolveString(39329080)
        '
        'SetDisplayFontsFileListMenu
        '
        Me.SetDisplayFontsFileListMenu.Index = 1
        Me.SetDisplayFontsFileListMenu.Text = ResourceStringReader.ResolveString(39329224)
        '
        'MenuItem142
        '
        Me.MenuItem142.Index = 3
        Me.MenuItem142.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ImageThumbnailMenu, Me.ViewImagePreviewerItem, Me.FileExplorerMenu, Me.MenuItem152, Me.MenuItem17, Me.MenuItem19, Me.MenuItem41})
        Me.MenuItem142.Text = ResourceStringReader.ResolveString(39329240)
        '
        'ImageThumbnailMenu
        '
        Me.ImageThumbnailMenu.Index = 0
        Me.ImageThumbnailMenu.Text = ResourceStringReader.ResolveString(39329253)
        '
        'ViewImagePreviewerItem
        '
        Me.ViewImagePreviewerItem.Index = 1
        Me.ViewImagePreviewerItem.Text = ResourceStringReader.ResolveString(39329275)
        '
        'FileExplorerMenu
        '
        Me.FileExplorerMenu.Checked = True
        Me.FileExplorerMenu.Index = 2
        Me.FileExplorerMenu.Text = ResourceStringReader.ResolveString(39329164)
        '
        'MenuItem152
        '
        Me.MenuItem152.Checked = True
        Me.MenuItem152.Index = 3
        Me.MenuItem152.Text = ResourceStringReader.ResolveString(39329184)
        Me.MenuItem152.Visible = False
        '
        'MenuItem17
        '
        Me.MenuItem17.Checked = True
        Me.MenuItem17.Index = 4
        Me.MenuItem17.Text = ResourceStringReader.ResolveString(39329207)
        Me.MenuItem17.Visible = False
        '
        'MenuItem19
        '
        Me.MenuItem19.Checked = True
        Me.MenuItem19.Index = 5
        Me.MenuItem19.Text = ResourceStringReader.ResolveString(39328842)
        Me.MenuItem19.Visible = False
        '
        'MenuItem41
        '
        Me.MenuItem41.Enabled = False
        Me.MenuItem41.Index = 6
        Me.MenuItem41.Text = ResourceStringReader.ResolveString(39328858)
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem34, Me.MenuItem37, Me.MenuItem06, Me.MenuItem14, Me.MenuItem38, Me.MenuItem07, Me.MenuItem5})
        Me.MenuItem4.Text = ResourceStringReader.ResolveString(39328879)
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 0
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem31})
        Me.MenuItem13.Text = "&Add Sort ()"
        Me.MenuItem13.Visible = False
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 0
        Me.MenuItem31.Text = "Recents..."
        Me.MenuItem31.Visible = False
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 1
        Me.MenuItem34.Text = ResourceStringReader.ResolveString(39328879)
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 2
        Me.MenuItem37.Text = ResourceStringReader.ResolveString(39328806)
        '
        'MenuItem06
        '
        Me.MenuItem06.Index = 3
        Me.MenuItem06.Text = ResourceStringReader.ResolveString(39328830)
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = ResourceStringReader.ResolveString(39328983)
        '
        'MenuItem38
        '
        Me.MenuItem38.Enabled = False
        Me.MenuItem38.Index = 5
        Me.MenuItem38.Text = ResourceStringReader.ResolveString(39329004)
        '
        'MenuItem07
        '
        Me.MenuItem07.Index = 6
        Me.MenuItem07.Text = ResourceStringReader.ResolveString(39328901)
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 7
        Me.MenuItem5.Text = ResourceStringReader.ResolveString(39327069)
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 5
        Me.MenuItem33.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem32, Me.MenuItem39, Me.MenuItem42, Me.MenuItem11, Me.MenuItem122, Me.MenuItem132})
        Me.MenuItem33.Text = ResourceStringReader.ResolveString(39328921)
        Me.MenuItem33.Visible = False
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = ResourceStringReader.ResolveString(39328939)
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 1
        Me.MenuItem32.Text = ResourceStringReader.ResolveString(39328956)
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 2
        Me.MenuItem39.Text = ResourceStringReader.ResolveString(39328603)
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 3
        Me.MenuItem42.Text = ResourceStringReader.ResolveString(39328632)
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = ResourceStringReader.ResolveString(39328526)
        '
        'MenuItem122
        '
        Me.MenuItem122.Index = 5
        Me.MenuItem122.Text = ResourceStringReader.ResolveString(39328543)
        '
        'MenuItem132
        '
        Me.MenuItem132.Index = 6
        Me.MenuItem132.Text = ResourceStringReader.ResolveString(39328570)
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Location = New System.Drawing.Point(0, 346)
        Me.StatusBar.Name = "StatusBar1"
        Me.StatusBar.Size = New System.Drawing.Size(1008, 22)
        Me.StatusBar.TabIndex = 0
        Me.StatusBar.Text = "Status"
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.SystemColors.Control
        Me.Button42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Location = New System.Drawing.Point(600, 130)
        Me.Button42.Name = "cmdPreviewRen"
        Me.Button42.Size = New System.Drawing.Size(108, 25)
        Me.Button42.TabIndex = 15
        Me.Button42.Tag = ""
        Me.Button42.Text = "&Preview Fuzz"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.Control
        Me.Button16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(372, 130)
        Me.Button16.Name = "cmdSaveRenamed"
        Me.Button16.Size = New System.Drawing.Size(108, 25)
        Me.Button16.TabIndex = 13
        Me.Button16.Tag = ""
        Me.Button16.Text = "&Apply Names"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.Control
        Me.Button17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(486, 130)
        Me.Button17.Name = "cmdUndoPreview"
        Me.Button17.Size = New System.Drawing.Size(108, 25)
        Me.Button17.TabIndex = 14
        Me.Button17.Tag = ""
        Me.Button17.Text = "Undo Last Preview"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(258, 130)
        Me.Button5.Name = "cmdShiftRight"
        Me.Button5.Size = New System.Drawing.Size(108, 25)
        Me.Button5.TabIndex = 12
        Me.Button5.Tag = ""
        Me.Button5.Text = "Shift Right"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button02
        '
        Me.Button02.BackColor = System.Drawing.SystemColors.Control
        Me.Button02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button02.Location = New System.Drawing.Point(714, 130)
        Me.Button02.Name = "cmdShiftLeft"
        Me.Button02.Size = New System.Drawing.Size(102, 25)
        Me.Button02.TabIndex = 16
        Me.Button02.Tag = ""
        Me.Button02.Text = "Shift Left"
        Me.Button02.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(7, 20)
        Me.Button6.Name = "cmdShiftDown"
        Me.Button6.Size = New System.Drawing.Size(58, 24)
        Me.Button6.TabIndex = 3
        Me.Button6.Tag = ""
        Me.Button6.Text = "Down"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(6, 62)
        Me.Button4.Name = "cmdShiftUp"
        Me.Button4.Size = New System.Drawing.Size(76, 24)
        Me.Button4.TabIndex = 6
        Me.Button4.Tag = ""
        Me.Button4.Text = "Shift Up"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'FilterAllButton
        '
        Me.FilterAllButton.BackColor = System.Drawing.SystemColors.Control
        Me.FilterAllButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterAllButton.Location = New System.Drawing.Point(171, 4)
        Me.FilterAllButton.Name = "cmdSortUp"
        Me.FilterAllButton.Size = New System.Drawing.Size(33, 24)
        Me.FilterAllButton.TabIndex = 3
        Me.FilterAllButton.Tag = ""
        Me.FilterAllButton.Text = "Up"
        Me.FilterAllButton.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.SystemColors.Control
        Me.Button44.Enabled = False
        Me.Button44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.Location = New System.Drawing.Point(6, 33)
        Me.Button44.Name = "txtListStartValue"
        Me.Button44.Size = New System.Drawing.Size(77, 24)
        Me.Button44.TabIndex = 4
        Me.Button44.Tag = ""
        Me.Button44.Text = "1"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(87, 35)
        Me.TextBox21.Name = "cmdGetFiles"
        Me.TextBox21.Size = New System.Drawing.Size(117, 21)
        Me.TextBox21.TabIndex = 5
        Me.TextBox21.Text = "G:\temp"
        '
        'Button05
        '
        Me.Button05.BackColor = System.Drawing.SystemColors.Control
        Me.Button05.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button05.Location = New System.Drawing.Point(87, 131)
        Me.Button05.Name = ResourceStringReader.ResolveString(39328111)
        Me.Button05.Size = New System.Drawing.Size(78, 24)
        Me.Button05.TabIndex = 10
        Me.Button05.Tag = ""
        Me.Button05.Text = ResourceStringReader.ResolveString(39329516)
        Me.Button05.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(89, 4)
        Me.Button3.Name = "cmdSortDown"
        Me.Button3.Size = New System.Drawing.Size(77, 24)
        Me.Button3.TabIndex = 2
        Me.Button3.Tag = ""
        Me.Button3.Text = "Move Down"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(6, 4)
        Me.Button2.Name = "cmdAddSort"
        Me.Button2.Size = New System.Drawing.Size(77, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = ""
        Me.Button2.Text = "Add sort "
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ContextMenu
        '
        Me.ContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.RenameSingleFileMenu, Me.MenuItem25, Me.RenameExtensionsMenu, Me.MenuItem23, Me.MenuItem03, Me.MenuItem20, Me.MenuItem04, Me.MenuItem49, Me.MenuItem43, Me.MenuItem24, Me.MenuItem21, Me.MenuItem22, Me.QuarantineFilesMenu, Me.FileListSeparatorMenu, Me.MenuItem16, Me.MenuItem8, Me.MenuItem7, Me.MenuItem12, Me.MenuItem9})
        '
        'RenameSingleFileMenu
        '
        Me.RenameSingleFileMenu.Index = 0
        Me.RenameSingleFileMenu.Text = ResourceStringReader.ResolveString(39328214)
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = ResourceStringReader.ResolveString(39328232)
        '
        'RenameExtensionsMenu
        '
        Me.RenameExtensionsMenu.Index = 2
        Me.RenameExtensionsMenu.Text = ResourceStringReader.ResolveString(39328128)
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 3
        Me.MenuItem23.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem28, Me.MenuItem27, Me.MenuItem29, Me.MenuItem46})
        Me.MenuItem23.Text = ResourceStringReader.ResolveString(39328161)
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 0
        Me.MenuItem28.Text = "Shift Right"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 1
        Me.MenuItem27.Text = ResourceStringReader.ResolveString(39328190)
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 2
        Me.MenuItem29.Text = ResourceStringReader.ResolveString(39327833)
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 3
        Me.MenuItem46.Text = ResourceStringReader.ResolveString(39327852)
        '
        'MenuItem03
        '
        Me.MenuItem03.Index = 4
        Me.MenuItem03.Text = ResourceStringReader.ResolveString(39327746)
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = ResourceStringReader.ResolveString(39327777)
        '
        'MenuItem04
        '
        Me.MenuItem04.Index = 6
        Me.MenuItem04.Text = ResourceStringReader.ResolveString(39327937)
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 7
        Me.MenuItem49.Text = ResourceStringReader.ResolveString(39327967)
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 8
        Me.MenuItem43.Text = ResourceStringReader.ResolveString(39327149)
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 9
        Me.MenuItem24.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem54, Me.MenuItem55})
        Me.MenuItem24.Text = ResourceStringReader.ResolveString(39327877)
        Me.MenuItem24.Visible = False
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 0
        Me.MenuItem54.Text = ResourceStringReader.ResolveString(39327899)
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 1
        Me.MenuItem55.Text = ResourceStringReader.ResolveString(39327919)
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 10
        Me.MenuItem21.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CopyFilesToSingleFolderMenu, Me.CopyFilesToReplicatedFoldersMenu})
        Me.MenuItem21.Text = ResourceStringReader.ResolveString(39331654)
        '
        'CopyFilesToSingleFolderMenu
        '
        Me.CopyFilesToSingleFolderMenu.Index = 0
        Me.CopyFilesToSingleFolderMenu.Text = ResourceStringReader.ResolveString(39331676)
        '
        'CopyFilesToReplicatedFoldersMenu
        '
        Me.CopyFilesToReplicatedFoldersMenu.Index = 1
        Me.CopyFilesToReplicatedFoldersMenu.Text = ResourceStringReader.ResolveString(39331696)
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 11
        Me.MenuItem22.Text = ResourceStringReader.ResolveString(39331595)
        Me.MenuItem22.Visible = False
        '
        'QuarantineFilesMenu
        '
        Me.QuarantineFilesMenu.Index = 12
        Me.QuarantineFilesMenu.Text = ResourceStringReader.ResolveString(39331617)
        '
        'FileListSeparatorMenu
        '
        Me.FileListSeparatorMenu.Index = 13
        Me.FileListSeparatorMenu.Text = ResourceStringReader.ResolveString(39327149)
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 14
        Me.MenuItem16.Text = ResourceStringReader.ResolveString(39331640)
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 15
        Me.MenuItem8.Text = ResourceStringReader.ResolveString(39331802)
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 16
        Me.MenuItem7.Text = ResourceStringReader.ResolveString(39331835)
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 17
        Me.MenuItem12.Text = "Shift Up"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 18
        Me.MenuItem9.Text = ResourceStringReader.ResolveString(39329516)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "All files (*.*)|*.*"
        Me.OpenFileDialog.Multiselect = True
        Me.OpenFileDialog.RestoreDirectory = True
        Me.OpenFileDialog.Title = "Select Source for List"
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'GroupBox18
        '
        Me.GroupBox18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox18.Controls.Add(Me.Button48)
        Me.GroupBox18.Controls.Add(Me.TextBox35)
        Me.GroupBox18.Controls.Add(Me.Button6)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(403, 73)
        Me.GroupBox18.Name = "GroupBox2"
        Me.GroupBox18.Size = New System.Drawing.Size(599, 51)
        Me.GroupBox18.TabIndex = 20
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Name Fuzz"
        '
        'Button48
        '
        Me.Button48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button48.BackColor = System.Drawing.SystemColors.Control
        Me.Button48.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(509, 19)
        Me.Button48.Name = "cmdNameFuzzNameWFilter"
        Me.Button48.Size = New System.Drawing.Size(84, 24)
        Me.Button48.TabIndex = 2
        Me.Button48.Tag = ""
        Me.Button48.Text = "Filter (All*)"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'TextBox35
        '
        Me.TextBox35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(71, 22)
        Me.TextBox35.Name = "txtNameFuzzNameWFilter"
        Me.TextBox35.Size = New System.Drawing.Size(432, 21)
        Me.TextBox35.TabIndex = 1
        '
        'BulkRenameExtensionButton
        '
        Me.BulkRenameExtensionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BulkRenameExtensionButton.BackColor = System.Drawing.SystemColors.Control
        Me.BulkRenameExtensionButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BulkRenameExtensionButton.Location = New System.Drawing.Point(100, 20)
        Me.BulkRenameExtensionButton.Name = "cmdNameFuzzNameWRange"
        Me.BulkRenameExtensionButton.Size = New System.Drawing.Size(81, 24)
        Me.BulkRenameExtensionButton.TabIndex = 2
        Me.BulkRenameExtensionButton.Tag = ""
        Me.BulkRenameExtensionButton.Text = "Name Range"
        Me.BulkRenameExtensionButton.UseVisualStyleBackColor = True
        '
        'TextBox30
        '
        Me.TextBox30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(13, 20)
        Me.TextBox30.Name = "txtNameFuzzNameWRange"
        Me.TextBox30.Size = New System.Drawing.Size(52, 21)
        Me.TextBox30.TabIndex = 2
        '
        'Button52
        '
        Me.Button52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button52.BackColor = System.Drawing.SystemColors.Control
        Me.Button52.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(5, 20)
        Me.Button52.Name = "cmdNameFuzzNameWLast"
        Me.Button52.Size = New System.Drawing.Size(89, 24)
        Me.Button52.TabIndex = 1
        Me.Button52.Tag = ""
        Me.Button52.Text = "Name Last"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button22.BackColor = System.Drawing.SystemColors.Control
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(91, 18)
        Me.Button22.Name = ResourceStringReader.ResolveString(39331495)
        Me.Button22.Size = New System.Drawing.Size(52, 23)
        Me.Button22.TabIndex = 3
        Me.Button22.Tag = ""
        Me.Button22.Text = "Down"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox19.Controls.Add(Me.Button57)
        Me.GroupBox19.Controls.Add(Me.Button51)
        Me.GroupBox19.Controls.Add(Me.Button45)
        Me.GroupBox19.Controls.Add(Me.TextBox29)
        Me.GroupBox19.Controls.Add(Me.Button23)
        Me.GroupBox19.Controls.Add(Me.Label24)
        Me.GroupBox19.Controls.Add(Me.TextBox25)
        Me.GroupBox19.Controls.Add(Me.Button26)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(456, 0)
        Me.GroupBox19.Name = "GroupBox11"
        Me.GroupBox19.Size = New System.Drawing.Size(344, 72)
        Me.GroupBox19.TabIndex = 18
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Modify With RegExp"
        '
        'Button57
        '
        Me.Button57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button57.BackColor = System.Drawing.SystemColors.Control
        Me.Button57.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button57.Location = New System.Drawing.Point(289, 15)
        Me.Button57.Name = "cmdReExtensions"
        Me.Button57.Size = New System.Drawing.Size(48, 24)
        Me.Button57.TabIndex = 6
        Me.Button57.Tag = ""
        Me.Button57.Text = "Ext"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.BackColor = System.Drawing.SystemColors.Control
        Me.Button51.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button51.Location = New System.Drawing.Point(211, 42)
        Me.Button51.Name = "btnReExt"
        Me.Button51.Size = New System.Drawing.Size(72, 24)
        Me.Button51.TabIndex = 5
        Me.Button51.Tag = ""
        Me.Button51.Text = "RegEx Ext"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.SystemColors.Control
        Me.Button45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(289, 42)
        Me.Button45.Name = "btnFIX_cs_s"
        Me.Button45.Size = New System.Drawing.Size(48, 24)
        Me.Button45.TabIndex = 7
        Me.Button45.Tag = ""
        Me.Button45.Text = "FIX_s"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'TextBox29
        '
        Me.TextBox29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(8, 17)
        Me.TextBox29.Name = "txtReExTextbox"
        Me.TextBox29.Size = New System.Drawing.Size(275, 21)
        Me.TextBox29.TabIndex = 1
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.SystemColors.Control
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(83, 42)
        Me.Button23.Name = "btnReplaceRegExp"
        Me.Button23.Size = New System.Drawing.Size(55, 24)
        Me.Button23.TabIndex = 3
        Me.Button23.Tag = ""
        Me.Button23.Text = "Replace"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 46)
        Me.Label24.Name = "label10"
        Me.Label24.Size = New System.Drawing.Size(41, 15)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Using:"
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(49, 44)
        Me.TextBox25.Name = "txtReReplaceWith"
        Me.TextBox25.Size = New System.Drawing.Size(29, 21)
        Me.TextBox25.TabIndex = 2
        Me.TextBox25.Text = "|</"
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.SystemColors.Control
        Me.Button26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 42)
        Me.Button26.Name = "label9"
        Me.Button26.Size = New System.Drawing.Size(61, 24)
        Me.Button26.TabIndex = 4
        Me.Button26.Tag = ""
        Me.Button26.Text = ResourceStringReader.ResolveString(39330880)
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(160, 47)
        Me.Label36.Name = "txtReSearchFor"
        Me.Label36.Size = New System.Drawing.Size(32, 15)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "With:"
        '
        'TextBox37
        '
        Me.TextBox37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(194, 44)
        Me.TextBox37.Name = "btnNameFuzzReName1"
        Me.TextBox37.Size = New System.Drawing.Size(36, 21)
        Me.TextBox37.TabIndex = 5
        Me.TextBox37.Text = ResourceStringReader.ResolveString(39330939)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(4, 20)
        Me.Label27.Name = "txtNameFuzzReName1"
        Me.Label27.Size = New System.Drawing.Size(37, 15)
        Me.Label27.TabIndex = 26
        Me.Label27.Text = "Pattern"
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(44, 18)
        Me.TextBox28.Name = "txtNameFuzzReName2"
        Me.TextBox28.Size = New System.Drawing.Size(91, 21)
        Me.TextBox28.TabIndex = 1
        Me.TextBox28.Text = "Replacement"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.SystemColors.Control
        Me.Button20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(7, 42)
        Me.Button20.Name = "btnNameFuzzReName2"
        Me.Button20.Size = New System.Drawing.Size(57, 24)
        Me.Button20.TabIndex = 3
        Me.Button20.Tag = ""
        Me.Button20.Text = "Replace"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox31.Controls.Add(Me.FirstButton)
        Me.GroupBox31.Controls.Add(Me.Button32)
        Me.GroupBox31.Controls.Add(Me.Button34)
        Me.GroupBox31.Controls.Add(Me.Button33)
        Me.GroupBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox31.Location = New System.Drawing.Point(806, 0)
        Me.GroupBox31.Name = ResourceStringReader.ResolveString(39331039)
        Me.GroupBox31.Size = New System.Drawing.Size(196, 72)
        Me.GroupBox31.TabIndex = 21
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = ResourceStringReader.ResolveString(39331056)
        '
        'FirstButton
        '
        Me.FirstButton.BackColor = System.Drawing.SystemColors.Control
        Me.FirstButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstButton.Location = New System.Drawing.Point(97, 43)
        Me.FirstButton.Name = ResourceStringReader.ResolveString(39331068)
        Me.FirstButton.Size = New System.Drawing.Size(93, 24)
        Me.FirstButton.TabIndex = 4
        Me.FirstButton.Tag = ""
        Me.FirstButton.Text = ResourceStringReader.ResolveString(39330954)
        Me.FirstButton.UseVisualStyleBackColor = True
        Me.FirstButton.Visible = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.SystemColors.Control
        Me.Button32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(8, 16)
        Me.Button32.Name = ResourceStringReader.ResolveString(39330975)
        Me.Button32.Size = New System.Drawing.Size(83, 24)
        Me.Button32.TabIndex = 1
        Me.Button32.Tag = ""
        Me.Button32.Text = ResourceStringReader.ResolveString(39330992)
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.SystemColors.Control
        Me.Button34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(8, 43)
        Me.Button34.Name = ResourceStringReader.ResolveString(39330627)
        Me.Button34.Size = New System.Drawing.Size(83, 24)
        Me.Button34.TabIndex = 3
        Me.Button34.Tag = ""
        Me.Button34.Text = ResourceStringReader.ResolveString(39330644)
        Me.Button34.UseVisualStyleBackColor = True
        Me.Button34.Visible = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.SystemColors.Control
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(97, 16)
        Me.Button33.Name = ResourceStringReader.ResolveString(39330663)
        Me.Button33.Size = New System.Drawing.Size(93, 24)
        Me.Button33.TabIndex = 2
        Me.Button33.Tag = ""
        Me.Button33.Text = ResourceStringReader.ResolveString(39330683)
        Me.Button33.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Button41)
        Me.GroupBox38.Controls.Add(Me.Label39)
        Me.GroupBox38.Controls.Add(Me.TextBox40)
        Me.GroupBox38.Controls.Add(Me.Label36)
        Me.GroupBox38.Controls.Add(Me.Button20)
        Me.GroupBox38.Controls.Add(Me.TextBox37)
        Me.GroupBox38.Controls.Add(Me.TextBox28)
        Me.GroupBox38.Controls.Add(Me.Label27)
        Me.GroupBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox38.Location = New System.Drawing.Point(211, 0)
        Me.GroupBox38.Name = "GroupBox5"
        Me.GroupBox38.Size = New System.Drawing.Size(239, 72)
        Me.GroupBox38.TabIndex = 17
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Add Text"
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.SystemColors.Control
        Me.Button41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.Location = New System.Drawing.Point(70, 42)
        Me.Button41.Name = "cmdExtensionLast"
        Me.Button41.Size = New System.Drawing.Size(61, 24)
        Me.Button41.TabIndex = 4
        Me.Button41.Tag = ""
        Me.Button41.Text = ResourceStringReader.ResolveString(39330880)
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(140, 20)
        Me.Label39.Name = "cmdFileNameLast"
        Me.Label39.Size = New System.Drawing.Size(61, 15)
        Me.Label39.TabIndex = 34
        Me.Label39.Text = "File Name:"
        '
        'TextBox40
        '
        Me.TextBox40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox40.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(202, 18)
        Me.TextBox40.Name = "cmdExtAddWith"
        Me.TextBox40.Size = New System.Drawing.Size(28, 21)
        Me.TextBox40.TabIndex = 2
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SplitContainer
        '
        Me.SplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer.Location = New System.Drawing.Point(5, 161)
        Me.SplitContainer.Name = "SplitContainer1"
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.DirectoryTree)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.FileListView)
        Me.SplitContainer.Panel2.Controls.Add(Me.FirstGroupBox)
        Me.SplitContainer.Size = New System.Drawing.Size(997, 179)
        Me.SplitContainer.SplitterDistance = 199
        Me.SplitContainer.TabIndex = 11
        '
        'DirectoryTree
        '
        Me.DirectoryTree.AllowDragDrop = False
        Me.DirectoryTree.AllowDrop = True
        Me.DirectoryTree.AutoSize = True
        Me.DirectoryTree.ContextMenuStrip = Me.ContextMenuStrip
        Me.DirectoryTree.Cursor = System.Windows.Forms.Cursors.Default
        Me.DirectoryTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DirectoryTree.Location = New System.Drawing.Point(0, 0)
        Me.DirectoryTree.Name = "TreeView1"
        Me.DirectoryTree.ShowHiddenFolders = False
        Me.DirectoryTree.ShowRootLines = False
        Me.DirectoryTree.Size = New System.Drawing.Size(199, 179)
        Me.DirectoryTree.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.DirectoryTree.TabIndex = 1
        '
        'ContextMenuStrip
        '
        Me.ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem47, Me.ToolStripMenuItem56})
        Me.ContextMenuStrip.Name = "ContextMenu5"
        Me.ContextMenuStrip.Size = New System.Drawing.Size(196, 114)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem1.Text = "Add Path To Source Files"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem2.Text = "Remove Path From File List"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem3.Text = "Remove Path From Dest. Files"
        '
        'ToolStripMenuItem47
        '
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem47.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem47.Text = "Add Path To Dest. Files"
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem56.Text = "textext"
        Me.ToolStripMenuItem56.Visible = False
        '
        'FileListView
        '
        Me.FileListView.AllowColumnReorder = True
        Me.FileListView.AllowDrop = True
        Me.FileListView.BackColor = System.Drawing.Color.Ivory
        Me.FileListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ImageColumnHeader, Me.ColumnHeader1, Me.FileExtensionColumn, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader43, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader4, Me.ColumnHeader2, Me.ColumnHeader53})
        Me.FileListView.ContextMenu = Me.ContextMenu
        Me.FileListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileListView.Font = New System.Drawing.Font("Ms Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileListView.ForeColor = System.Drawing.Color.Black
        Me.FileListView.FullRowSelect = True
        Me.FileListView.HideSelection = False
        Me.FileListView.Location = New System.Drawing.Point(0, 0)
        Me.FileListView.Name = "ListView1"
        Me.FileListView.ShowItemToolTips = True
        Me.FileListView.Size = New System.Drawing.Size(794, 179)
        Me.FileListView.TabIndex = 2
        Me.FileListView.UseCompatibleStateImageBehavior = False
        Me.FileListView.View = System.Windows.Forms.View.Details
        '
        'ImageColumnHeader
        '
        Me.ImageColumnHeader.Tag = "image"
        Me.ImageColumnHeader.Text = ""
        Me.ImageColumnHeader.Width = 22
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Tag = ResourceStringReader.ResolveString(39330094)
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 542
        '
        'FileExtensionColumn
        '
        Me.FileExtensionColumn.Tag = ResourceStringReader.ResolveString(39330256)
        Me.FileExtensionColumn.Text = "Exist"
        Me.FileExtensionColumn.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Tag = ResourceStringReader.ResolveString(39330290)
        Me.ColumnHeader6.Text = "Path"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 120
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Tag = ResourceStringReader.ResolveString(39330196)
        Me.ColumnHeader7.Text = "New Name"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 127
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Tag = ResourceStringReader.ResolveString(39330235)
        Me.ColumnHeader43.Text = "Last Change"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader43.Width = 115
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Tag = ResourceStringReader.ResolveString(39329893)
        Me.ColumnHeader3.Text = "Modified"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Tag = ResourceStringReader.ResolveString(39329792)
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Tag = ResourceStringReader.ResolveString(39329814)
        Me.ColumnHeader4.Text = "Hidden"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Tag = ResourceStringReader.ResolveString(39329848)
        Me.ColumnHeader2.Text = "Color"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Tag = ResourceStringReader.ResolveString(39330019)
        Me.ColumnHeader53.Text = "Size"
        Me.ColumnHeader53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader53.Width = 0
        '
        'FirstGroupBox
        '
        Me.FirstGroupBox.Controls.Add(Me.Button22)
        Me.FirstGroupBox.Controls.Add(Me.TextBox30)
        Me.FirstGroupBox.Location = New System.Drawing.Point(590, 41)
        Me.FirstGroupBox.Name = "GroupBox14"
        Me.FirstGroupBox.Size = New System.Drawing.Size(159, 48)
        Me.FirstGroupBox.TabIndex = 125
        Me.FirstGroupBox.TabStop = False
        Me.FirstGroupBox.Text = "Sort"
        Me.FirstGroupBox.Visible = False
        '
        'FolderComboBox
        '
        Me.FolderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FolderComboBox.Location = New System.Drawing.Point(889, 131)
        Me.FolderComboBox.Name = "ComboBox3"
        Me.FolderComboBox.Size = New System.Drawing.Size(107, 23)
        Me.FolderComboBox.TabIndex = 122
        Me.FolderComboBox.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList
        Me.Button1.Location = New System.Drawing.Point(5, 131)
        Me.Button1.Name = "Button35"
        Me.Button1.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.Button1.Size = New System.Drawing.Size(76, 24)
        Me.Button1.TabIndex = 9
        Me.Button1.Tag = ""
        Me.Button1.Text = "Recents.."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, ResourceStringReader.ResolveString(39333747))
        '
        'PictureBox50
        '
        Me.PictureBox50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox50.Location = New System.Drawing.Point(131, 63)
        Me.PictureBox50.Name = "PictureBox1"
        Me.PictureBox50.Size = New System.Drawing.Size(71, 61)
        Me.PictureBox50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox50.TabIndex = 124
        Me.PictureBox50.TabStop = False
        '
        'CopyFilesContextMenu
        '
        Me.CopyFilesContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyFilesToSingleFolderToolItem, Me.CopyFilesToStructuresToolItem})
        Me.CopyFilesContextMenu.Name = "ContextMenu5"
        Me.CopyFilesContextMenu.Size = New System.Drawing.Size(180, 48)
        '
        'CopyFilesToSingleFolderToolItem
        '
        Me.CopyFilesToSingleFolderToolItem.Name = "ToolStripMenuItem7"
        Me.CopyFilesToSingleFolderToolItem.Size = New System.Drawing.Size(179, 22)
        Me.CopyFilesToSingleFolderToolItem.Text = "menuListDeleteImageFile"
        '
        'CopyFilesToStructuresToolItem
        '
        Me.CopyFilesToStructuresToolItem.Name = "ToolStripMenuItem8"
        Me.CopyFilesToStructuresToolItem.Size = New System.Drawing.Size(179, 22)
        Me.CopyFilesToStructuresToolItem.Text = "Move Selected Images To..."
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondLabel.Location = New System.Drawing.Point(169, 135)
        Me.SecondLabel.Name = "Label5"
        Me.SecondLabel.Size = New System.Drawing.Size(90, 15)
        Me.SecondLabel.TabIndex = 126
        Me.SecondLabel.Text = "Total File Count"
        '
        'MainProgressBar
        '
        Me.MainProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainProgressBar.Location = New System.Drawing.Point(806, 350)
        Me.MainProgressBar.Name = "ProgressBar_SetListFilesHiddenAttributes"
        Me.MainProgressBar.Size = New System.Drawing.Size(180, 15)
        Me.MainProgressBar.TabIndex = 127
        Me.MainProgressBar.Visible = False
        '
        'SecondGroupBox
        '
        Me.SecondGroupBox.Controls.Add(Me.Button52)
        Me.SecondGroupBox.Controls.Add(Me.BulkRenameExtensionButton)
        Me.SecondGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SecondGroupBox.Location = New System.Drawing.Point(210, 73)
        Me.SecondGroupBox.Name = "GroupBox13"
        Me.SecondGroupBox.Size = New System.Drawing.Size(187, 51)
        Me.SecondGroupBox.TabIndex = 19
        Me.SecondGroupBox.TabStop = False
        Me.SecondGroupBox.Text = "ReName"
        '
        'GroupingFoldersRadio
        '
        Me.GroupingFoldersRadio.AutoSize = True
        Me.GroupingFoldersRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupingFoldersRadio.Location = New System.Drawing.Point(8, 108)
        Me.GroupingFoldersRadio.Name = "rdoIncludeExtNo"
        Me.GroupingFoldersRadio.Size = New System.Drawing.Size(63, 17)
        Me.GroupingFoldersRadio.TabIndex = 7
        Me.GroupingFoldersRadio.TabStop = True
        Me.GroupingFoldersRadio.Text = "Apply -"
        Me.GroupingFoldersRadio.UseVisualStyleBackColor = True
        '
        'GroupingNoneRadio
        '
        Me.GroupingNoneRadio.AutoSize = True
        Me.GroupingNoneRadio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupingNoneRadio.Location = New System.Drawing.Point(74, 108)
        Me.GroupingNoneRadio.Name = "rdoIncludeExtYes"
        Me.GroupingNoneRadio.Size = New System.Drawing.Size(53, 17)
        Me.GroupingNoneRadio.TabIndex = 8
        Me.GroupingNoneRadio.TabStop = True
        Me.GroupingNoneRadio.Text = "All *."
        Me.GroupingNoneRadio.UseVisualStyleBackColor = True
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThirdLabel.Location = New System.Drawing.Point(6, 90)
        Me.ThirdLabel.Name = "Label6"
        Me.ThirdLabel.Size = New System.Drawing.Size(83, 15)
        Me.ThirdLabel.TabIndex = 131
        Me.ThirdLabel.Text = "Filter Display"
        '
        'ShowHiddenFilesMenu
        '
        Me.ShowHiddenFilesMenu.Index = 5
        Me.ShowHiddenFilesMenu.Text = "Sort"
        '
        'frmMainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1008, 368)
        Me.Controls.Add(Me.GroupingNoneRadio)
        Me.Controls.Add(Me.GroupingFoldersRadio)
        Me.Controls.Add(Me.ThirdLabel)
        Me.Controls.Add(Me.SecondGroupBox)
        Me.Controls.Add(Me.MainProgressBar)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.FilterAllButton)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SecondLabel)
        Me.Controls.Add(Me.Button02)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.GroupBox31)
        Me.Controls.Add(Me.GroupBox38)
        Me.Controls.Add(Me.Button05)
        Me.Controls.Add(Me.PictureBox50)
        Me.Controls.Add(Me.FolderComboBox)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.StatusBar)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu
        Me.Name = "frmMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PowerFileRenamer"
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.ContextMenuStrip.ResumeLayout(False)
        Me.FirstGroupBox.ResumeLayout(False)
        Me.FirstGroupBox.PerformLayout()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CopyFilesContextMenu.ResumeLayout(False)
        Me.SecondGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
