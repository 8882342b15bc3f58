''' <summary>
''' Stand-ins for My.Forms and My.Computer.
''' </summary>
Public Module MyHelpers

    Public Class FormsInstance
        Public ReadOnly Property frmMain() As frmMainForm
            Get
                Return My.Forms.frmMainForm
            End Get
        End Property
    End Class

    Public Function GetFormsInstance() As FormsInstance
        Return New FormsInstance
    End Function

    Public Function GetDbInstance() As Microsoft.VisualBasic.Devices.Computer
        Return My.Computer
    End Function

End Module
