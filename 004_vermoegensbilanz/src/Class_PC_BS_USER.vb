''' <summary>
''' Reports facts about the running Windows system and the signed-in account. Is64BitWin asks WMI
''' for the computer's system type, and GetOSVersion maps the platform and version numbers reported
''' by .NET to a name and a numeric code. Each read-only property first calls DoUSER. DoUSER splits
''' the current account name into computer and user, asks User_LogInState for the first matching
''' built-in role, and rewrites both private fields, so every property read refreshes them.
''' Is64BitWin and GetOSVersion share no state with the account members.
''' </summary>
Public Class Class_PC_BS_USER

    ''' <summary>
    ''' Block of five CR LF-ended lines (dashes, computer, user, rights, dashes), rebuilt by each
    ''' DoUSER call and unset until DoUSER first runs.
    ''' </summary>
    Private sUserInfo As String
    ''' <summary>
    ''' Account name without its domain or computer prefix, set by DoUSER.
    ''' </summary>
    Private UserName As String

    Public Enum USER_PRIV
        USER_PRIV_GUEST = 0      ' Guest rights
        USER_PRIV_USER = 1       ' User rights
        USER_PRIV_POWERUSER = 2  ' Power user rights
        USER_PRIV_ADMIN = 3      ' Administrator rights
    End Enum

    Public Function Is64BitWin() As Boolean
        ' Any WMI failure jumps to EH, so the function returns False unless an item already set
        ' the result; the cleanup below runs on both paths.
        On Error GoTo EH

        Dim objWMIService, objItem, colItems
        objWMIService = GetObject("winmgmts:\\.\root\CIMV2")
        colItems = objWMIService.ExecQuery("SELECT * FROM Win32_ComputerSystem")

        ' Compare mode 1 makes InStr case-insensitive, and with several items the last one
        ' decides; for example a SystemType of "x64-based PC" yields True.
        For Each objItem In colItems
            Is64BitWin = InStr(1, objItem.SystemType, "64-bit", 1) > 0 Or _
                         InStr(1, objItem.SystemType, "x64", 1) > 0
        Next

        On Error GoTo 0
EH:
        objItem = Nothing
        colItems = Nothing
        objWMIService = Nothing
    End Function


    ''' <summary>
    ''' Returns a code from 0 to 10 and writes the matching name to sVersion; both are cleared
    ''' first, so a platform other than Win32Windows or Win32NT returns 0 with an empty name.
    ''' </summary>
    Public Function GetOSVersion(ByRef sVersion As String) As Integer
        Dim verMajor As Integer, verMinor As Integer
        Dim lval As Integer

        verMajor = Environment.OSVersion.Version.Major
        verMinor = Environment.OSVersion.Version.Minor

        sVersion = String.Empty
        lval = 0

        Select Case Environment.OSVersion.Platform

            ' Win 95, 98, ME, ohne XP
            Case System.PlatformID.Win32Windows
                Select Case verMinor
                    Case 90
                        sVersion = "Windows ME"
                        lval = 3
                    Case 10
                        sVersion = "Windows 98"
                        lval = 2
                    Case 0
                        sVersion = "Windows 95"
                        lval = 1
                End Select

            Case System.PlatformID.Win32NT
                Select Case verMajor
                    Case 4
                        sVersion = "Windows NT 4.0"
                        lval = 4
                    Case 5

                        If verMinor = 0 Then
                            sVersion = "Windows 2000"
                            lval = 5
                        ElseIf verMinor = 1 Then
                            sVersion = "Windows XP"
                            lval = 6
                        ElseIf verMinor = 2 Then
                            sVersion = "Windows Server 2003"
                            lval = 7
                        Else
                            ' NT 5.x above 5.2 keeps code 0 with an empty name.
                            sVersion = ""
                        End If
                    Case 6

                        If verMinor = 0 Then
                            sVersion = "Windows Vista | Windows Server 2008"
                            lval = 8
                        ElseIf verMinor = 1 Then
                            sVersion = "Windows 7"
                            lval = 9
                        Else
                            ' Any 6.x from 6.2 up gets code 10 with an empty name, while 6.1 gives
                            ' 9 and "Windows 7".
                            sVersion = ""
                            lval = 10
                        End If

                    ' Majors other than 4, 5 and 6 give "unknown" with code 0, the same code as an
                    ' unmatched platform.
                    Case Else
                        sVersion = "unknown"
                        lval = 0
                End Select

        End Select

        GetOSVersion = lval

    End Function


    ReadOnly Property Get_UserInfo() As String
        Get
            ' Each access re-reads the identity and roles before returning the block.
            DoUSER()
            Get_UserInfo = sUserInfo
        End Get
    End Property


    ReadOnly Property Get_UserName() As String
        Get
            ' Calls DoUSER so the name reflects the identity at the time of this read.
            DoUSER()
            Get_UserName = UserName
        End Get
    End Property


    Sub DoUSER()
        Dim UName As String, Rechner As String, Rechte As String

        Dim windowsIdentity As System.Security.Principal.WindowsIdentity = _
                System.Security.Principal.WindowsIdentity.GetCurrent()

        Dim p As New System.Security.Principal.WindowsPrincipal(windowsIdentity)
        Rechte = ""
        UName = ""
        Rechner = ""
        ' The name is read before the identity is disposed. It is then split at its first
        ' backslash, so "PC\root" gives computer "PC" and user "root". A name without a backslash
        ' first gets the machine name prepended.
        Dim accountName As String = p.Identity.Name
        windowsIdentity.Dispose()
        ' Mono names the account without its computer ("root" instead of "PC\root")
        If accountName.IndexOf("\") < 0 Then accountName = Environment.MachineName & "\" & accountName
        ' Hole den Account-Namen ohne Domain oder Computer-Namen
        UName = accountName.Substring(accountName.IndexOf("\") + 1)

        ' Extrahiere den Domain- oder Computer-Namen aus dem 
        ' Account-Namen
        Rechner = accountName.Substring(0, accountName.IndexOf("\"))
        accountName = Nothing

        Dim priv As USER_PRIV
        ' Maps each privilege level to the German label shown in the rights line.
        Select Case User_LogInState()
            Case USER_PRIV.USER_PRIV_ADMIN
                Rechte = "Administrator"
            Case USER_PRIV.USER_PRIV_GUEST
                Rechte = "Gast"
            Case USER_PRIV.USER_PRIV_POWERUSER
                Rechte = "PowerUser"
            Case USER_PRIV.USER_PRIV_USER
                Rechte = "User"
        End Select

        ' Starting from empty replaces the block on each call instead of appending to it.
        sUserInfo = ""
        sUserInfo &= "---------------------------------------------" & vbCrLf
        sUserInfo &= "Rechnername : " & Rechner & vbCrLf
        sUserInfo &= "Benutzername: " & UName & vbCrLf
        sUserInfo &= "Rechte      : " & Rechte & vbCrLf
        sUserInfo &= "---------------------------------------------" & vbCrLf

        UserName = UName
    End Sub


    ''' <summary>
    ''' Checks roles from highest to lowest and keeps the first match; if none matches, priv keeps
    ''' its default 0, which is USER_PRIV_GUEST, so DoUSER then shows "Gast".
    ''' </summary>
    Function User_LogInState() As USER_PRIV
        Dim windowsIdentity As System.Security.Principal.WindowsIdentity = _
            System.Security.Principal.WindowsIdentity.GetCurrent()
        Dim p As New System.Security.Principal.WindowsPrincipal(windowsIdentity)
        Dim priv As USER_PRIV

        If p.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator) Then
            priv = USER_PRIV.USER_PRIV_ADMIN
        ElseIf p.IsInRole(System.Security.Principal.WindowsBuiltInRole.PowerUser) Then
            priv = USER_PRIV.USER_PRIV_POWERUSER
        ElseIf p.IsInRole(System.Security.Principal.WindowsBuiltInRole.User) Then
            priv = USER_PRIV.USER_PRIV_USER
        ElseIf p.IsInRole(System.Security.Principal.WindowsBuiltInRole.Guest) Then
            priv = USER_PRIV.USER_PRIV_GUEST
        Else
        End If

        ' Disposed only after all IsInRole checks, since the principal wraps this identity.
        windowsIdentity.Dispose()
        User_LogInState = priv
    End Function


End Class
