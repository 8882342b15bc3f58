' Runs application startup from Main in a fixed order. The date separator is set first, then the
' integrity flag from the app config file, then flags from the command line and install directory,
' and then the AppConstants values read through ResourceStringReader. A named mutex then ends the
' process if another instance is running. Only after that are the registry-backed EULA setting and
' the product details in AppConfig filled. Errors in those last two steps are shown in a message
' box and do not stop Main.
Option Strict On
Option Explicit On
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Text
Imports System.Configuration

Module StartupModule

#Region "Vars"
    Dim bIsReady As Boolean
    Dim tmain As Thread
    Dim sFindString As String

    Dim frmSplash As Form

    Private _rsaCSP As New RSACryptoServiceProvider
    ''' <summary>
    ''' ExportParameters(False) returns only the public modulus and exponent of the key pair that is
    ''' created when the module initializes.
    ''' </summary>
    Private _privateKeyValue As RSAParameters = _rsaCSP.ExportParameters(False)


    Public Registry As New RegistrySettings

    Private strEncoding As New ASCIIEncoding
    Private CS As New AppSettingsReader


#End Region

#Region "Sub Main"

    Public Sub Main()


        ThreadedInit()

        Try
            ' A missing key or a value that cannot be read as Boolean throws, and the catch sets
            ' the flag to False.
            AppConfig.intergity = CBool(CStr(CS.GetValue(ResourceStringReader.ResolveString(39350160), GetType(Boolean))))
        Catch ex As Exception

            AppConfig.intergity = False
        End Try



        If Not AppConfig.intergity Then
            Dim myCurrentDomain As AppDomain = AppDomain.CurrentDomain

        End If

        ' Command() returns the command-line arguments without the program path.
        AppConstants.CommandLine = Command()

        ' Only the last seven characters of the arguments are compared, so the marker must end the
        ' command line to set EInstall.
        If Right(AppConstants.CommandLine, 7) = ResourceStringReader.ResolveString(39350196) Then
            AppConfig.EInstall = True
        End If

        ' BaseDirectory ends with a path separator, and dropping its final character leaves the
        ' directory without one.
        AppConstants.AppDirectory = Left(AppDomain.CurrentDomain.BaseDirectory, _
            AppDomain.CurrentDomain.BaseDirectory.Length - 1)

        ' When the last 25 characters match the resource value, those 25 characters are cut off,
        ' and AppDirectory becomes the part of the path before them.
        If Right(AppConstants.AppDirectory, 25) = _
         ResourceStringReader.ResolveString(39349826) Then
            AppConstants.NotForDistribution = True
            AppConstants.AppDirectory = Left(AppConstants.AppDirectory, Len(AppConstants.AppDirectory) - _
             25)

        End If

        AppConstants.CurrentAppData = ResourceStringReader.ResolveString(39340043)
        AppConstants.CurrentAppDataFolder = ResourceStringReader.ResolveString(39349858)
        AppConstants.CurrentVersion = ResourceStringReader.ResolveString(39349872)
        AppConstants.CurrentType = ResourceStringReader.ResolveString(39349887)
        AppConstants.CurrentURL = ResourceStringReader.ResolveString(39349774)
        AppConstants.CurrentManUrl = ResourceStringReader.ResolveString(39349794)
        AppConstants.CopyrightYear = Now.Year.ToString

        If Environment.OSVersion.Platform.ToString = ResourceStringReader.ResolveString(39349807) Then

        End If

        If Not AppConstants.SkipInstanceCheck Then
            ' End stops the process at once, so a second instance never reaches the registry or
            ' product setup below.
            If CheckSingleInstance() Then End
        End If

        ' Both calls share one Try. If InitialDeclarations throws, product info and CurrentBeta
        ' are left unset, but Main still finishes after the message.
        Try
            InitialDeclarations()

            InitializeProductInfo()

            AppConfig.CurrentBeta = False
        Catch ex As Exception


            MsgBox(ResourceStringReader.ResolveString(39339374) & _
             ex.Message)


        End Try

        If Environment.OSVersion.Platform.ToString = ResourceStringReader.ResolveString(39349807) Then

        End If

    End Sub
#End Region


#Region "Key Declarations"

    Public Sub InitializeProductInfo()
        AppConfig.ProductDetails.ProductName = ResourceStringReader.ResolveString(39349821)
        AppConfig.ProductDetails.CompanyName = ResourceStringReader.ResolveString(39349982)
        AppConfig.ProductDetails.ProductUrl = ResourceStringReader.ResolveString(39349895)
        AppConfig.ProductDetails.SupportEmail = ResourceStringReader.ResolveString(39349943)
        AppConfig.ProductDetails.RegistrationKey = ResourceStringReader.ResolveString(39349604)
        AppConfig.ProductDetails.LicenseType = ResourceStringReader.ResolveString(39349618)
        AppConfig.ProductDetails.LicenseStatus = ResourceStringReader.ResolveString(39349537)
        ' AppDataName and ProductType reuse the resource ids that Main already used for
        ' CurrentAppData and CurrentType.
        AppConfig.ProductDetails.AppDataName = ResourceStringReader.ResolveString(39340043)
        AppConfig.ProductDetails.UserName = String.Empty
        AppConfig.ProductDetails.ProductKey = ResourceStringReader.ResolveString(39347613)
        AppConfig.ProductDetails.ProductType = ResourceStringReader.ResolveString(39349887)
        AppConfig.ProductDetails.ProductCode = ResourceStringReader.ResolveString(39349549)
        AppConfig.ProductDetails.HelpUrl = ResourceStringReader.ResolveString(39349713)
        AppConfig.ProductDetails.Title = ResourceStringReader.ResolveString(39349821)
    End Sub


    ''' <summary>
    ''' The EULA shows at start until the agreement that frmAppMsgEULA writes is read back.
    ''' </summary>
    Private Sub InitialDeclarations()
        Dim regSettings As New RegistryAccess(AppConstants.REGISTRY_KEY_ROOT & ResourceStringReader.ResolveString(39322866) & RegistryConstants.APP_SUBKEY)
        ' The default of True means the EULA shows when nothing has been stored under the setting
        ' yet.
        AppConfig.UiSettings.ShowEulaAtStartup = CBool(regSettings.ReadSetting(ResourceStringReader.ResolveString(39326054), ResourceStringReader.ResolveString(39326068), True))
    End Sub
#End Region

#Region "Threaded Init"
    ''' <summary>
    ''' If the date separator cannot be read, the user is told and DateSeparator falls back to a
    ''' fixed resource value.
    ''' </summary>
    Private Sub ThreadedInit()

        Try
            ' Called first in Main, so DateSeparator is set before any later step can use it.
            AppConstants.DateSeparator = LocaleInfo.GetDateSeparator()
        Catch ex As Exception
            MsgBox(ResourceStringReader.ResolveString(39349746) & AppConstants.CurrentAppData & ResourceStringReader.ResolveString(39349314))
            ' The fallback resource id is the same one that fnDateNicefier uses as its month
            ' marker and date joiner.
            AppConstants.DateSeparator = ResourceStringReader.ResolveString(39339037)
        End Try


    End Sub
#End Region

#Region " UI Startup "

    Public Function CheckSingleInstance() As Boolean
        ' The Static local keeps the mutex referenced after the call returns, so the name stays
        ' held while the process runs.
        Static objMutex As Mutex
        objMutex = New Mutex(True, Application.ProductName)

        ' Initial ownership is granted only if no other process holds the named mutex. Otherwise
        ' WaitOne times out after 10 ms, the running instance is activated, and the function
        ' returns True; by default it returns False.
        If (Not objMutex.WaitOne(10, False)) Then
            On Error Resume Next
            AppActivate(Application.ProductName)
            CheckSingleInstance = True
        End If
    End Function
#End Region

#Region " UI Startup "

    Private Function fnDateNicefier(ByVal sDate As String) As String


        Try

            Dim intDayPos As Integer = sDate.IndexOf(ResourceStringReader.ResolveString(39322432))
            Dim intMonthPos As Integer = sDate.IndexOf(ResourceStringReader.ResolveString(39339037))
            Dim intYearPos As Integer = sDate.IndexOf(ResourceStringReader.ResolveString(39322866))
            Dim intAtPos As Integer = sDate.IndexOf(ResourceStringReader.ResolveString(39322452))

            ' Text that already contains any of the four resource markers is treated as formatted
            ' and returned unchanged.
            If intDayPos > -1 Or intMonthPos > -1 Or intYearPos > -1 Or intAtPos > -1 Then
                Return sDate
            End If

            If sDate.Length = 8 Then
                ' Only 8-character input is rebuilt, split 4/2/2 and joined by the separator
                ' resource. For example, "12345678" becomes "1234", "56" and "78" with the
                ' separator between them.
                Dim dateString As String = sDate.Substring(0, 4) + ResourceStringReader.ResolveString(39339037) _
                + sDate.Substring(4, 2) + ResourceStringReader.ResolveString(39339037) + sDate.Substring(6, 2)

                Dim provider As System.Globalization.CultureInfo = _
                    System.Globalization.CultureInfo.InvariantCulture

                ' The invariant culture is used for parsing against the resource format, while
                ' ToShortDateString formats the result in the current culture. A parse failure
                ' returns the fallback resource string.
                Return DateTime.ParseExact(dateString, ResourceStringReader.ResolveString(39349374), _
                                           provider, _
                                    System.Globalization. _
                                        DateTimeStyles.NoCurrentDateDefault).ToShortDateString()

            End If


        Catch ex As Exception
            Return ResourceStringReader.ResolveString(39327149)
        End Try

        ' Reached only for input of any length other than 8 that holds none of the markers.
        Return String.Empty
    End Function


#End Region

End Module
