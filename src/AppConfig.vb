''' <summary>
''' The program's settings, held in memory for the session. A value that callers read and nothing
''' sets starts with the plainest value its callers need.
''' </summary>
Public NotInheritable Class AppConfig

    Public Shared intergity As Boolean
    Public Shared EInstall As Boolean
    Public Shared CurrentBeta As Boolean
    Public Shared NormalMode As Boolean = True
    Public Shared HoverBackColor As Color = Color.LightSteelBlue
    Public Shared aev As String = String.Empty
    Public Shared aez As Boolean = True
    Public Shared TotalSelectedFiles As Integer
    Public Shared FileFilter As String = "*"

    Public NotInheritable Class ProductDetails
        Public Shared ProductName, CompanyName, ProductUrl, SupportEmail, RegistrationKey, LicenseType, LicenseStatus, AppDataName, UserName, ProductKey, ProductType, ProductCode, HelpUrl, Title As String
        Public Shared BuildDate As String = IO.File.GetLastWriteTime(Reflection.Assembly.GetExecutingAssembly().Location).ToShortDateString()
        Public Shared INVAPAGE As String = String.Empty
        Public Shared akz As String = String.Empty

        Public Shared ReadOnly Property Version() As String
            Get
                Return AppConstants.CurrentVersion
            End Get
        End Property
        Public Shared ReadOnly Property VersionInfo() As String
            Get
                Return AppConstants.CurrentVersion
            End Get
        End Property
        Public Shared ReadOnly Property CurrentVersionShort() As String
            Get
                Return AppConstants.CurrentVersion
            End Get
        End Property
        Public Shared ReadOnly Property HomePage() As String
            Get
                Return ProductUrl
            End Get
        End Property
        Public Shared ReadOnly Property CompanyWebSite() As String
            Get
                Return ProductUrl
            End Get
        End Property
        Public Shared ReadOnly Property PFR_HOMEPAGE() As String
            Get
                Return ProductUrl
            End Get
        End Property
        Public Shared ReadOnly Property AdUrl() As String
            Get
                Return ProductUrl
            End Get
        End Property
        Public Shared ReadOnly Property AppDataFileName() As String
            Get
                Return AppDataName
            End Get
        End Property
    End Class

    Public NotInheritable Class LicenseDetails
        Public Shared LicensedTo As String = ResourceStringReader.ResolveString(39327100)
        Public Shared Company As String = ResourceStringReader.ResolveString(39326988)
        Public Shared LicenseKey As String = ResourceStringReader.ResolveString(39327005)
        Public Shared SerialNumber As String = ResourceStringReader.ResolveString(39327022)
    End Class

    Public NotInheritable Class UiSettings
        Public Shared HoverEffects As Boolean = True
        Public Shared ShowAd As Boolean = True
        Public Shared ShowEulaAtStartup As Boolean = True
        Public Shared ShowHiddenFiles As Boolean
        Public Shared ShowTree As Boolean = True
        Public Shared AskForDestination As Boolean = True
        Public Shared MaxUndoLevels As Integer
        Public Shared CurrentPath, DestinationFolder, LastCopyPath, LastCopyFolder, LastMoveFolder As String
        Public Shared ReplaceSquareBrackets, ReplaceRoundBrackets, ReplaceCurlyBraces, ReplaceSharpChar, ReplacePercentTwenty, ReplaceDashes, ReplaceUnderscores, ReplaceSpaces As Boolean
        Public Shared ReplaceSquareBracketsWith, ReplaceRoundBracketsWith, ReplaceCurlyBracesWith, ReplaceSharpCharWith, ReplacePercentTwentyWith, ReplaceDashWith, ReplaceUnderscoreWith, ReplaceSpaceWith As String
        Public Shared ReplaceDashQty, ReplaceUnderscoreQty, ReplaceSpaceQty As Integer
    End Class

    Public NotInheritable Class WindowSettings
        Public Shared ImageSizeLeft, ImageSizeTop, ImageSizeWidth, ImageSizeHeight, ScreenLeft, ScreenTop, TrimmingOptionsLeft, TrimmingOptionsTop As Integer
        Public Shared frmCustomStringReplaceX, frmCustomStringReplaceY, frmRenameExt_Left, frmRenameExt_Top, strWindowLeft, strWindowTop As Integer
    End Class

    Public NotInheritable Class NumberingMask
        Public Shared booAppend As Boolean
        Public Shared strDigitMask, strSeparator As String
        Public Shared intNumberStep As Integer = 1
    End Class

    Public NotInheritable Class FontSettings
        Public Shared Font, ListFont As String
        Public Shared FontStyle, FontSize, ListFontStyle, ListFontSize As Integer
    End Class

End Class
