Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets methods declaring Handles on this column header receive its events.
    ''' </summary>
    Friend WithEvents FileDateColumn As System.Windows.Forms.ColumnHeader

#End Region

End Class
