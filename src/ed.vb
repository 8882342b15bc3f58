''' <summary>
''' The type of frmAppRegister's download field, which nothing raises or handles.
''' </summary>
Public Class ed
End Class
