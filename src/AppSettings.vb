Imports System.Configuration
Imports System.IO

''' <summary>
''' The program's settings: the colours, texts and modes of the file list, the data folder, the
''' activation server's address (read from the program's .config) and the activation values, which
''' the registry keeps encrypted.
''' </summary>
Friend Module AppSettings

    ''' <summary>How a row of the file list is painted.</summary>
    Friend Enum ItemState
        ini
        sel
        wasSelected
        dragMove
        dragCopy
    End Enum

    ''' <summary>The view pages over the file list; None once every page is closed.</summary>
    Friend Enum ViewMode
        None
        Web
        WebStack
        Search
    End Enum

    Friend ReadOnly DefaultNavigation As TransferNavigation = TransferNavigation.FolderList

    Friend ReadOnly ErrorColor As Color = Color.Firebrick
    Friend ReadOnly DragMoveColor As Color = Color.LightSkyBlue
    Friend ReadOnly DragCopyColor As Color = Color.LightGreen
    Friend ReadOnly TextBackColor As Color = Color.FromArgb(70, 81, 100)
    Friend ReadOnly TitleColorFrom As Color = Color.FromArgb(230, 238, 246)
    Friend ReadOnly TitleColorTo As Color = Color.White
    Friend ReadOnly TitleSelectedFrom As Color = Color.FromArgb(170, 200, 235)
    Friend ReadOnly TitleSelectedTo As Color = Color.FromArgb(215, 230, 250)

    Friend Const PathColumnText As String = "Folder"
    Friend Const HoverOnText As String = "Hover over file: click the list to select files by hovering"
    Friend Const HoverSelectText As String = "Hover selection: moving the mouse over a file selects it"
    Friend Const HoverOffText As String = "Hover over file is off"
    Friend Const DropNotAllowedText As String = "This folder takes no files"
    Friend Const DropSameFolderText As String = "The files are in this folder"

    ''' <summary>Library.xml, Actions.xml and a directory for each folder of the library.</summary>
    Friend DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ScoopTheWeb")

    Friend ReadOnly Property Global_AppDataFolderTemp As String
        Get
            Return Path.Combine(DataFolder, "Temp")
        End Get
    End Property

    Friend Const Global_AllyName As String = "Desktop"
    ''' <summary>
    ''' The vendor's trial key is not known. This placeholder holds lower-case letters, which the
    ''' activation screen's upper-case key box never holds, so the trial stays closed.
    ''' </summary>
    Friend Const Global_TrialKey As String = "your_trial_key"

    Friend Global_URLServer As String = "http://localhost:8731/"
    Friend Const URLtoLoadActivate As String = "activation/status"
    Friend Const URLtoLoadWelcome As String = "activation/welcome"
    Friend Const Global_URLFuzzy As String = "activation/wait"
    Friend Const Global_URLActivateKey As String = "activation/activate"
    Friend Const Global_URLActivateKeySchool As String = "activation/activate-school"
    Friend Const Global_URLActivated As String = "activation/activated"
    Friend Const Global_URLTransferActivation As String = "activation/transfer-offer"
    Friend Const Global_URLKeyRejected As String = "activation/rejected"
    Friend Const Global_URLTransferKey As String = "activation/transfer"
    Friend Const Global_URLTransferred As String = "activation/transferred"
    Friend Const Global_URLConvertKeyAPIvFivePoint As String = "activation/key-date"
    Friend Const Global_URLConvertKeyAPIvFivePointSchool As String = "activation/key-date-school"

    ''' <summary>The activation values that the registry keeps, by the names of their fields here.</summary>
    Friend ReadOnly RegistryValueNames() As String = {"Global_IDKey", "Global_IDSubName", "Global_IDEMail", "Global_IDEMailConfirm",
                                                      "Global_IDActivatedDate", "Global_IDDateEnd", "Global_IDDateLastChecked", "Global_IDServerDate_Read"}

    Friend Global_IDKey As String = String.Empty
    Friend Global_IDSubName As String = String.Empty
    Friend Global_IDEMail As String = String.Empty
    Friend Global_IDEMailConfirm As String = String.Empty
    Friend Global_IDActivatedDate As String = String.Empty
    Friend Global_IDDateEnd As String = String.Empty
    Friend Global_IDDateLastChecked As String = String.Empty
    Friend Global_IDServerDate_Read As String = String.Empty

    ''' <summary>
    ''' Reads the server address and the data folder from the program's .config, and the activation
    ''' values from the registry, decrypted.
    ''' </summary>
    Friend Sub LoadSettings()
        Dim config As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        If config("Global_URLServer") <> String.Empty Then Global_URLServer = config("Global_URLServer")
        If config("DataFolder") <> String.Empty Then DataFolder = config("DataFolder")

        Dim registry As New RegistryStore()
        For Each name As String In RegistryValueNames
            RegistryValue(name) = ReadEncrypted(registry, name)
        Next
    End Sub

    ''' <summary>The activation value of one of RegistryValueNames.</summary>
    Friend Property RegistryValue(ByVal name As String) As String
        Get
            Return CStr(GetType(AppSettings).GetField(name, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing))
        End Get
        Set(ByVal value As String)
            GetType(AppSettings).GetField(name, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).SetValue(Nothing, value)
        End Set
    End Property

    ''' <summary>A registry value decrypted; empty when it is missing or does not decrypt.</summary>
    Private Function ReadEncrypted(ByVal registry As RegistryStore, ByVal name As String) As String
        Dim value As String = registry.LoadVariable(name)
        If value = String.Empty Then Return String.Empty
        Return UrlSafeCipher.UrlSafeDecrypt(value)
    End Function

    Friend Function GetVersionNameDots() As String
        Return Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
    End Function

    ''' <summary>True for a school key, which begins with SCH.</summary>
    Friend Function ValidSchoolCode(ByVal key As String) As Boolean
        Return key IsNot Nothing AndAlso key.StartsWith("SCH", StringComparison.Ordinal)
    End Function

End Module
