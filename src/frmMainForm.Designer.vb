Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents CopyToSingleFolderItem As System.Windows.Forms.MenuItem
    Friend WithEvents CopyToReplicatedFoldersItem As System.Windows.Forms.MenuItem
    Friend WithEvents UseXpStyleButtonsItem As System.Windows.Forms.MenuItem
    Friend WithEvents ExtraButton As System.Windows.Forms.Button
    Friend WithEvents SetQuarantineFolderItem As System.Windows.Forms.MenuItem
    Friend WithEvents QuarantineFilesItem As System.Windows.Forms.MenuItem
    Friend WithEvents ExtraGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RenameSingleFileItem As System.Windows.Forms.MenuItem
    Friend WithEvents RenameExtensionsItem As System.Windows.Forms.MenuItem
    Friend WithEvents BulkRenameExtensionButton As System.Windows.Forms.Button
    Friend WithEvents SetDisplayFontsItem As System.Windows.Forms.MenuItem
    Friend WithEvents SetTreeViewFontItem As System.Windows.Forms.MenuItem
    Friend WithEvents SetFileListFontItem As System.Windows.Forms.MenuItem
    Friend WithEvents FontPickerDialog As System.Windows.Forms.FontDialog
    Friend WithEvents TreeImageList As System.Windows.Forms.ImageList
    Friend WithEvents FileExtensionColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileExplorerItem As System.Windows.Forms.MenuItem
    Friend WithEvents CopyFilesContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToSingleFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToStructuresMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterAllButton As System.Windows.Forms.Button
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents MainProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents SecondaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ImageThumbnailItem As System.Windows.Forms.MenuItem
    Friend WithEvents GroupByFoldersRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupByNoneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupingLabel As System.Windows.Forms.Label
    Friend WithEvents ShowHiddenFilesItem As System.Windows.Forms.MenuItem
    Friend WithEvents FileListSeparator2 As System.Windows.Forms.MenuItem
End Class
