''' <summary>
''' Values fixed for the session: most are filled by StartupModule.Main; the others hand on to the
''' value that holds the same thing, or start with the plainest value their callers need.
''' </summary>
Public NotInheritable Class AppConstants

    Public Shared CommandLine, AppDirectory, CurrentAppData, CurrentAppDataFolder, CurrentVersion, CurrentType, CurrentURL, CurrentManUrl, CopyrightYear, DateSeparator As String
    Public Shared NotForDistribution, SkipInstanceCheck, bfq As Boolean
    Public Shared AppPath As String = AppDomain.CurrentDomain.BaseDirectory
    ' Index 8 is the row cap of a folder listing, which stops at half of it.
    Public Shared SettingValues() As Integer = {0, 0, 0, 0, 0, 0, 0, 0, 10000}
    Public Shared REGISTRY_KEY_ROOT As String = "Software"
    Public Shared ber As String = String.Empty
    ' Index 2 names the registration server's host; no licence server can be reached from here, so
    ' it points at a port of this machine where nothing answers.
    Public Shared bfi() As String = {"", "", "localhost:9/", "", "", ""}
    Public Shared bfo As String = AppPath
    Public Shared bfm As String = AppPath

    Public Shared ReadOnly Property ProductName() As String
        Get
            Return AppConfig.ProductDetails.ProductName
        End Get
    End Property
    Public Shared ReadOnly Property PRODUCT_NAME() As String
        Get
            Return AppConfig.ProductDetails.ProductName
        End Get
    End Property
    Public Shared ReadOnly Property ApplicationName() As String
        Get
            Return AppConfig.ProductDetails.ProductName
        End Get
    End Property
    Public Shared ReadOnly Property beq() As String
        Get
            Return AppConfig.ProductDetails.ProductName
        End Get
    End Property
    Public Shared ReadOnly Property ApplicationVersion() As String
        Get
            Return CurrentVersion
        End Get
    End Property
    Public Shared ReadOnly Property ProgramDirectory() As String
        Get
            Return AppDirectory
        End Get
    End Property
    Public Shared ReadOnly Property LocalDataPath() As String
        Get
            Return AppDirectory
        End Get
    End Property
    Public Shared ReadOnly Property DataDirectory() As String
        Get
            Return AppDirectory
        End Get
    End Property

End Class
