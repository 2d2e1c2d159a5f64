''' <summary>
''' Binds the functions of the native sevLock.dll licensing library through Declare statements. The
''' rest of the program uses them to initialise the library, run the application start-up check and
''' query registration, expiry and usage counters. They also read and write user data and key files
''' and list MAC addresses and volume serial numbers. Nothing here runs on its own: each member is a
''' direct call into the DLL, which is loaded only when the first of them is made, so a missing DLL
''' shows up at that call, not at program start. The two enums give names to the user-data slots and
''' to the codes LastErrorCode reports.
''' </summary>
Module Lizenz

    ''' <summary>
    ''' Declare without Ansi, Unicode or Auto marshals String arguments and results as ANSI, so text
    ''' outside the current code page does not pass through unchanged. This applies to every String
    ''' function in this module.
    ''' </summary>
    Declare Function sevLock_Init Lib "sevLock.dll" Alias "Init" (ByVal sUserName As String, ByVal sOrganization As String, ByVal sLicenseKey As String) As Integer

    Declare Function sevLock_VerifyDLL Lib "sevLock.dll" Alias "VerifyDLL" () As String

    Declare Function sevLock_StartUp Lib "sevLock.dll" Alias "StartUp" (ByVal sAppID As String) As Integer

    Declare Function sevLock_AppID Lib "sevLock.dll" Alias "AppID" () As String

    Declare Function sevLock_InstallDate Lib "sevLock.dll" Alias "InstallDate" () As String

    Declare Function sevLock_StartedCount Lib "sevLock.dll" Alias "StartedCount" () As Integer

    Declare Function sevLock_DaysUsed Lib "sevLock.dll" Alias "DaysUsed" () As Integer

    Declare Function sevLock_LastRunDate Lib "sevLock.dll" Alias "LastRunDate" () As String

    Declare Function sevLock_IsRegistered Lib "sevLock.dll" Alias "IsRegistered" () As Integer

    Declare Function sevLock_HasExpired Lib "sevLock.dll" Alias "HasExpired" () As Integer

    Declare Function sevLock_SetExpired Lib "sevLock.dll" Alias "SetExpired" (ByVal nExpired As Integer) As Integer

    ''' <summary>
    ''' Names the numeric slots passed to GetUserData and SetUserData. The values are not
    ''' contiguous: they jump from 5 to 9 for UserKey.
    ''' </summary>
    Public Enum eUserData
        UserName = 0
        UserCompany = 1
        UserAddress = 2
        ''' <summary>
        ''' UserStreet repeats value 2, so it and UserAddress select the same slot in either
        ''' direction.
        ''' </summary>
        UserStreet = 2
        UserPostalcode = 3
        UserCity = 4
        UserOtherInfo = 5
        UserKey = 9
    End Enum

    Declare Function sevLock_GetUserData Lib "sevLock.dll" Alias "GetUserData" (ByVal nData As eUserData) As String

    Declare Function sevLock_SetUserData Lib "sevLock.dll" Alias "SetUserData" (ByVal nData As eUserData, ByVal sData As String) As Integer

    ''' <summary>
    ''' Numeric codes returned by LastErrorCode. Because VB enums are not range-checked, the DLL can
    ''' still hand back a number that has no name here.
    ''' </summary>
    Public Enum eErrorCode
        ErrorCode_None = 0
        ErrorCode_NoDevLicense = 1
        ErrorCode_NoInit = 2
        ErrorCode_NoAppID = 3
        ErrorCode_MissingUserData = 4
        ErrorCode_SaveReg = 5
        ErrorCode_DeleteReg = 6
        ErrorCode_WrongDate = 7
        ErrorCode_RestartExceeded = 8
        ErrorCode_InvalidFile = 9
        ErrorCode_NoUserData = 10
        ErrorCode_DeleteFile = 11
        ErrorCode_Unknown = 99
    End Enum

    Declare Function sevLock_LastErrorCode Lib "sevLock.dll" Alias "LastErrorCode" () As eErrorCode

    Declare Function sevLock_Version Lib "sevLock.dll" Alias "Version" () As String

    Declare Function sevLock_CheckKey Lib "sevLock.dll" Alias "CheckKey" (ByVal sKey As String) As Integer

    Declare Function sevLock_SaveUserData Lib "sevLock.dll" Alias "SaveUserData" () As Integer

    ''' <summary>
    ''' bDeleteFile is passed as a plain Integer, not a Boolean, so the caller supplies the numeric
    ''' flag the DLL expects.
    ''' </summary>
    Declare Function sevLock_ReadKeyFile Lib "sevLock.dll" Alias "ReadKeyFile" (ByVal sFile As String, ByVal bDeleteFile As Integer) As Integer

    Declare Function sevLock_WriteKeyFile Lib "sevLock.dll" Alias "WriteKeyFile" (ByVal sFile As String) As Integer

    Declare Sub sevLock_ReadUserData Lib "sevLock.dll" Alias "ReadUserData" ()

    Declare Function sevLock_RemoveData Lib "sevLock.dll" Alias "RemoveData" (ByVal nOption As Integer) As Integer

    Declare Function sevLock_ResetData Lib "sevLock.dll" Alias "ResetData" (ByVal nData As Integer, ByVal nMaxRestart As Integer) As Integer

    Declare Function sevLock_CreateNewKey Lib "sevLock.dll" Alias "CreateNewKey" (ByVal sAppID As String) As String

    ''' <summary>
    ''' Returns a count. MacAddress and MacAdapter then take an index to read the individual
    ''' entries.
    ''' </summary>
    Declare Function sevLock_EnumMacAddresses Lib "sevLock.dll" Alias "EnumMacAddresses" () As Integer

    Declare Function sevLock_MacAddress Lib "sevLock.dll" Alias "MacAddress" (ByVal nIndex As Integer) As String

    Declare Function sevLock_MacAdapter Lib "sevLock.dll" Alias "MacAdapter" (ByVal nIndex As Integer) As String

    Declare Function sevLock_VolumeID Lib "sevLock.dll" Alias "VolumeSerialNumber" (ByVal sDriveLetter As String) As String

End Module
