Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents MenuItem07 As System.Windows.Forms.MenuItem
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button

#End Region

End Class
