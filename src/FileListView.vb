''' <summary>
''' The main window's file list.
''' </summary>
Public Class FileListView
    Inherits ListView
End Class

''' <summary>
''' The type of the main window's explorer helper field, which nothing uses.
''' </summary>
Friend Class ExplorerHelper
End Class
