' Builds a plain-text diagnostic report about the machine and one installed application, shows it
' in TextBox1 and lets the user save it as a text file. When the form is first shown,
' Daten_Ermitteln calls the helper functions for CPU (WMI), operating system, .NET versions
' (registry), user account, screen, ADO, drives and folder listings. Each helper returns a
' finished text block that is appended to one string in a fixed order. Ermittle_DBPfad supplies
' the data folder, through a ByRef argument and its return value, and later steps read db.ini and
' Error.log from that folder. The sevLock_ functions supply the licence section.
Option Explicit On

Imports System.IO
Imports System.Management
Imports Microsoft.Win32

Public Class Form_SI

    Dim exepfad As String

    ''' <summary>
    ''' Shown fires after the form is first painted, so the user sees the window, the wait cursor
    ''' and the status text while the slow WMI and registry queries run.
    ''' </summary>
    Private Sub Form_SI_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call Daten_Ermitteln()
    End Sub
    ''' <summary>
    ''' Gathers every section into the local s and writes it to TextBox1 only once, at the end.
    ''' lpfad holds the program folder and dbpfad the data folder; both feed the drive and folder
    ''' listings.
    ''' </summary>
    Private Sub Daten_Ermitteln()
        Dim s As String = ""
        Dim lpfad As String = ""
        Dim pfad_appl As String
        Dim dbpfad As String
        Dim strDBpfad As String
        Dim slfileinfo As FileInfo
        Dim ddatei As FileInfo
        Dim dateien As FileInfo()

        ' With Resume Next, any statement that fails is skipped and the report goes on. A failed
        ' section is left out or only partly written, and no error reaches the user.
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ToolStripStatusLabel1.Text = "                    Bitte warten...."

        ' Prozessor runs first, so the report always opens with the CPU block, or with a WMI error
        ' message if the query failed.
        s = s & Prozessor() & vbNewLine & vbNewLine

        'Betriebssystem:
        s = s & "BETRIEBSSYSTEM: " + vbNewLine + vbNewLine
        s = s & vbTab & My.Computer.Info.OSFullName & vbNewLine
        s = s & vbTab & My.Computer.Info.OSVersion.ToString & vbNewLine

        '     Land und Region ermitteln 
        s = s & vbTab & "Land:  " & My.Application.Culture.Name.ToString & vbNewLine
        '     Währung und Datumsformat 
        s = s & vbTab & "Währung: " & Format(1234.123456, "c") & vbNewLine
        s = s & vbTab & "Benutzer: " & Environment.UserName() & vbNewLine
        ' Framework returns tab-indented lines that are appended straight after the user name,
        ' inside the operating-system section.
        s = s & Framework()

        'Konto:
        Dim GetUser As New Class_PC_BS_USER
        ' DoUSER has to run before Get_UserInfo is read. The instance is released straight after
        ' its text is taken.
        GetUser.DoUSER()
        s = s & GetUser.Get_UserInfo
        GetUser = Nothing

        'Bildschirmauflösung:
        s = s & "Bildschirmauflösung: " & Bildschirmaufloesung() & " Pixel" & vbNewLine

        'Bildschirm-Arbeitsbereich:

        s = s & "Working Area: " & Screen.PrimaryScreen.WorkingArea.Width.ToString & " x " & Screen.PrimaryScreen.WorkingArea.Height.ToString & " Pixel" & vbNewLine

        ' ADOV returns either the ADO version or the COM error text, so this line always adds
        ' something.
        s = s & ADOV() & vbNewLine
        s = s & vbNewLine
        s = s & "VERMÖGENSBILANZ: " + vbNewLine + vbNewLine

        ' The program folder is looked for only under the 64-bit or native Program Files path that
        ' the platform reports. If it is not there, lpfad stays empty.
        strDBpfad = My.Computer.FileSystem.SpecialDirectories.ProgramFiles


        If Directory.Exists(System.IO.Path.Combine(strDBpfad, "elrador\vermoegensbilanz")) Then
            pfad_appl = System.IO.Path.Combine(strDBpfad, "elrador\vermoegensbilanz")
            s = s & "Programm: " & pfad_appl & vbNewLine
            lpfad = pfad_appl
        End If

        ' dbpfad is passed ByRef and set by Ermittle_DBPfad, which also returns the same path for
        ' display. If that call fails, dbpfad keeps this empty value.
        dbpfad = ""
        s = s & "DB-Pfad:  " & Ermittle_DBPfad(dbpfad)
        s = s & vbNewLine & vbNewLine

        'Laufwerke und Verzeichnis-Inhalte auflisten:
        s = s & Laufwerk(Strings.Left(lpfad, 2)) & vbNewLine
        ' Strings.Left(path, 2) keeps the drive designator, e.g. "C:\Data" gives "C:", which
        ' matches the DeviceID format of Win32_LogicalDisk. An empty path gives "", and Laufwerk
        ' then returns the WMI error text.
        s = s & Laufwerk(Strings.Left(dbpfad, 2)) & vbNewLine
        s = s & vbNewLine
        s = s & "VERZEICHNIS-INHALTE:" & vbNewLine

        ' The folder listing is skipped when the folder is missing or lpfad is empty, because
        ' Directory.Exists returns False in both cases.
        If Directory.Exists(lpfad) Then
            Dim dirinfo As New DirectoryInfo(lpfad)
            s = s & vbNewLine & "Dateien in " & lpfad & vbNewLine
            dateien = dirinfo.GetFiles
            For Each ddatei In dateien
                ' LSet pads or cuts the name to 36 characters and the size to 10, so the
                ' tab-separated columns line up in the fixed-width text. The database listing
                ' below uses 20 characters for the name.
                s = s & vbTab & LSet(ddatei.Name, 36) & vbTab &
                LSet(ddatei.Length.ToString(), 10) & " bytes " & vbTab & ddatei.CreationTime.ToLocalTime().ToString & vbTab & ddatei.Attributes.ToString & vbNewLine
            Next
        End If

        s = s & vbNewLine

        If Directory.Exists(dbpfad) Then
            Dim dbdirinfo As New DirectoryInfo(dbpfad)
            s = s & vbNewLine & "Dateien in " & dbpfad & vbNewLine
            dateien = dbdirinfo.GetFiles
            For Each ddatei In dateien
                s = s & vbTab & LSet(ddatei.Name, 20) & LSet(ddatei.Length.ToString, 10) & " bytes " & vbTab & ddatei.CreationTime.ToLocalTime().ToString & vbTab & ddatei.Attributes.ToString & vbNewLine
            Next
            dbdirinfo.GetFileSystemInfos()
        End If

        ' db.ini and Error.log are both read from the data folder. Path.Combine with an empty
        ' dbpfad gives just the file name, which is resolved against the current directory.
        If File.Exists(System.IO.Path.Combine(dbpfad, "db.ini")) Then
            s = s & vbNewLine & vbNewLine & "DB.INI:" & vbNewLine & vbNewLine
            s = s & My.Computer.FileSystem.ReadAllText(System.IO.Path.Combine(dbpfad, "db.ini"))
            s = s & vbNewLine
        End If

        ' FileInfo does not need the file to exist. For a missing DLL, Exists is False and the
        ' time properties return the platform's placeholder date, so the block below is printed in
        ' either case.
        slfileinfo = New FileInfo(System.IO.Path.Combine(Environment.SystemDirectory, "sevlock.dll"))


        s = s & "REGISTRIERUNG" & vbNewLine
        s = s & vbTab & "SL Exists: " & slfileinfo.Exists.ToString & vbNewLine
        s = s & vbTab & slfileinfo.FullName & vbNewLine
        s = s & vbTab & "CreationTime: " & slfileinfo.CreationTime.ToLongDateString & vbNewLine
        s = s & vbTab & "LastWriteTime: " & slfileinfo.LastWriteTime.ToLongDateString & vbNewLine
        s = s & vbTab & "LastAccessTime: " & slfileinfo.LastAccessTime.ToLongDateString & vbNewLine
        s = s & vbTab & "Attribute: " & slfileinfo.Attributes.ToString & vbNewLine


        s = s & vbNewLine


        Dim ulic As String = ""

        ' The licence check runs only when the DLL is present in the system directory, because the
        ' sevLock_ calls depend on it.
        If slfileinfo.Exists Then
            Dim ddd = "Max Mustermann"
            Dim ooo = ""

            Dim sss = GetLicKey()

            ' The library is initialised with a user name, an empty second value and the key from
            ' GetLicKey. This has to happen before sevLock_VerifyDLL and the registration queries.
            sevLock_Init(ddd, ooo, sss)
            Dim vkey As String = sevLock_VerifyDLL()
            ' A mismatch between the DLL's verification string and GetVerifyKey only adds a
            ' warning line; the registration checks below still run.
            If vkey <> GetVerifyKey() Then s = s & "Ungültige sevLock-Sicherungs-DLL !!!" & vbNewLine

            s = s & sevRegistriert(100201)
            s = s & sevRegistriert(100202)
        End If

        s = s & vbNewLine


        If File.Exists(System.IO.Path.Combine(dbpfad, "Error.log")) Then
            s = s & vbNewLine & vbNewLine & "ERROR.LOG: ===" & vbNewLine & vbNewLine
            s = s & My.Computer.FileSystem.ReadAllText(System.IO.Path.Combine(dbpfad, "Error.log"))
            s = s & "ENDE ERROR.LOG ===" & vbNewLine & vbNewLine
        End If


        ' The text box is filled in one assignment, so the user never sees a half-built report.
        TextBox1.Text = s


        Me.Cursor = Cursors.Default
        ToolStripStatusLabel1.Text = ""

        ' Turns the Resume Next handling off again before the method returns.
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Reports the licence state for one program number. sevLock_StartUp selects that number, and
    ''' the later sevLock_ queries refer to it. A result of 0 means the call failed, and only the
    ''' library's last error code is returned.
    ''' </summary>
    Private Function sevRegistriert(ProgNr As Integer) As String
        Dim stxt As String = ""
        Try
            Dim result As String = ProgNr.ToString
            If sevLock_StartUp(result) = 0 Then
                stxt = "SevLock-Aufruffehler: " & (sevLock_LastErrorCode.ToString)
                Return (stxt)
            End If
            ' For a registered program, the user-data fields are read as strings. UserOtherInfo is
            ' converted to an integer and turned into an edition name by Get_Umfang.
            If sevLock_IsRegistered <> 0 Then
                stxt = stxt & ProgNr.ToString & " registriert für " &
                    CStr(sevLock_GetUserData(eUserData.UserName)) & ", Umfang: " &
                    Get_Umfang(CInt(sevLock_GetUserData(eUserData.UserOtherInfo))) &
                    ", Company: " & CStr(sevLock_GetUserData(eUserData.UserCompany)) & vbNewLine
            Else
                ' For an unregistered program the trial details are listed: days used, start count
                ' and install date. sevLock_HasExpired returning exactly 1 counts as expired; any
                ' other value counts as not expired.
                stxt = stxt & ProgNr.ToString & " NICHT registriert, "
                stxt = stxt & "Nutzungstage: " &
                       sevLock_DaysUsed().ToString & ", " &
                       "(Aufrufe: " & sevLock_StartedCount().ToString & "), " &
                       "InstallDate: " & CDate(sevLock_InstallDate()).ToShortDateString & ", "
                If sevLock_HasExpired() = 1 Then
                    stxt = stxt & "Test abgelaufen " & vbNewLine
                Else
                    stxt = stxt & "Test nicht abgelaufen " & vbNewLine
                End If

            End If
            Return (stxt)
        Catch ex As Exception
            ' If an exception occurs, its message is appended to whatever text was already built,
            ' so a partly written line is kept.
            Return stxt & vbNewLine & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Maps the edition code stored in the licence to a name. Codes that are not listed, such as 3
    ''' or 5, give "unbekannt (3)" and so on, so the number is still visible.
    ''' </summary>
    Private Function Get_Umfang(Nr As Integer) As String

        Select Case Nr
            Case 0
                Return "VB Personal"
            Case 1
                Return "EAM Personal"
            Case 2
                Return "VB Professional"
            Case 4
                Return "DP Personal"
            Case 6
                Return "DP Professional"
        End Select
        Return ("unbekannt (" & Nr.ToString & ")")

    End Function

    ''' <summary>
    ''' Finds the application's data folder. The INI value Pfade/DBPfad wins if it is present and
    ''' not empty; otherwise the default folder under the per-user data root is used. The result is
    ''' written to the ByRef argument and also returned.
    ''' </summary>
    Public Shared Function Ermittle_DBPfad(ByRef dbpfad As String) As String
        Dim pfad As String = ""
        Try
            Dim dinfo As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
            ' CurrentUserApplicationData ends in company, product and version folders, so going up
            ' three parents reaches the roaming AppData root. The vendor and product folders are
            ' then added below it.
            pfad = dinfo.Parent.Parent.Parent.FullName
            pfad = System.IO.Path.Combine(pfad, "elrador")
            pfad = System.IO.Path.Combine(pfad, "Vermoegensbilanz")

            Dim ci As New Class_Datei
            Dim result As String = ci.INIRead(System.IO.Path.Combine(pfad, "vermoegensbilanz.ini"), "Pfade", "DBPfad", "")
            ' The fourth INIRead argument is the default "", so a missing file, section or key all
            ' fall back to the default folder.
            If IsNothing(result) OrElse result = "" Then
                dbpfad = pfad
            Else
                dbpfad = result
            End If
            ci = Nothing
            Return dbpfad
        Catch ex As Exception
            ' On failure a message box is shown and the function ends without a Return, so it
            ' returns Nothing and the ByRef argument keeps whatever value it had.
            MessageBox.Show(ex.Message)
        End Try

    End Function

    Private Function GetLicKey() As String

        Dim U As String

        U = "YOUR-SEVLOCK-LICENSE-KEY"

        Return U
    End Function
    Private Function GetVerifyKey() As String

        Dim V As String
        V = "YOUR-SEVLOCK-VERIFY-KEY"

        Return V

    End Function
    ''' <summary>
    ''' Lists every subkey of the .NET setup key whose name starts with "v" together with its
    ''' Version value. If a subkey has no Version value, the default 0 prints as "Version 0".
    ''' </summary>
    Private Function Framework() As String


        Dim p As String = "Software\Microsoft\NET Framework Setup\NDP\"
        Dim k As RegistryKey = Nothing
        Dim k2 As RegistryKey
        Dim vers As String = ""
        Dim s As String = ""
        Dim subKey As Object
        Try
            k = Registry.LocalMachine.OpenSubKey(p, False)

            s = s & vbTab & ".NET-Framework-Versionen: " & vbNewLine
            ' If the NDP key is missing, k is Nothing and this call throws. The Catch then adds
            ' the error line to the lines already collected.
            For Each subKey In k.GetSubKeyNames()
                If subKey.StartsWith("v") Then
                    k2 = Registry.LocalMachine.OpenSubKey(p & subKey.ToString & "\", False)
                    Using k2
                        vers = "Version " & k2.GetValue("Version", 0).ToString
                        s = s & vbTab & vers & vbNewLine
                    End Using
                End If

            Next subKey
        Catch ex As Exception
            s = s & "Fehler bei Zugriff auf Registryschlüssel LocalMachine\SOFTWARE\Microsoft\NET Framework Setup\NDP\  Exception-Message: " & ex.Message.ToString
            Return s
        Finally
            ' The Finally closes the parent key on both the normal and the error path. Each subkey
            ' is disposed by its own Using block.
            If k IsNot Nothing Then k.Close()
        End Try

        Return s
    End Function
    ''' <summary>
    ''' Turns the version and platform numbers into a Windows name. For example, Win32NT 6.1 gives
    ''' "Windows 7". A ", Revision n" suffix and a line with OperatingSystem.ToString are then
    ''' added.
    ''' </summary>
    Private Function Betriebssystem() As String

        Dim vBetriebssystem As String = ""

        Try

            Dim os As System.OperatingSystem = _
            System.Environment.OSVersion

            ' The Win32Windows platform covers the 9x family. There, minor version 10 means 98 and
            ' 90 means Me.
            If os.Platform = System.PlatformID.Win32Windows Then
                If os.Version.Minor = 10 Then
                    vBetriebssystem = "Windows 98"
                End If
                If os.Version.Minor = 90 Then
                    vBetriebssystem = "Windows Me"
                End If
            End If

            If os.Platform = System.PlatformID.Win32NT Then
                If os.Version.Major = 4 Then
                    vBetriebssystem = "Windows NT 4.0"
                End If

                If os.Version.Major = 5 Then
                    Select Case os.Version.Minor
                        Case 0
                            vBetriebssystem = "Windows 2000"
                        Case 1
                            vBetriebssystem = "Windows XP"
                        Case 2
                            vBetriebssystem = "Windows Server 2003"
                    End Select
                End If

                If os.Version.Major = 6 Then
                    If os.Version.Minor = 0 Then
                        vBetriebssystem = "Windows Vista"
                    End If
                    If os.Version.Minor = 1 Then
                        vBetriebssystem = "Windows 7"
                    End If
                End If

            End If

            vBetriebssystem = vBetriebssystem & ", Revision " & os.Version.Revision.ToString

            If vBetriebssystem = "" Then
                vBetriebssystem = "unbekannte Windows-Version"
            End If

            vBetriebssystem = vBetriebssystem & vbNewLine & os.ToString

            Return vBetriebssystem

        Catch ex As Exception

            Return ex.Message


        End Try


    End Function
    ''' <summary>
    ''' Queries Win32_Processor and describes only the first instance returned, because the Return
    ''' sits inside the loop. If no processor is returned, the result is an empty string.
    ''' </summary>
    Private Function Prozessor() As String
        Dim result As String = ""
        Try
            Dim oquery As New ObjectQuery("SELECT * FROM Win32_Processor")
            Dim osearcher As New ManagementObjectSearcher(oquery)
            Dim obj As ManagementObject
            For Each obj In osearcher.Get()
                result = "Prozessor:" & vbNewLine
                result = result + ("  Name: " & obj("Name") + vbNewLine)
                result = result + ("  Beschreibung: " & obj("Description") + vbNewLine)
                ' WMI reports CurrentClockSpeed and MaxClockSpeed in MHz. Convert.ToUInt64 turns
                ' them into plain numbers for display.
                result = result & "  Taktrate: " & Convert.ToUInt64(obj("CurrentClockSpeed")).ToString & "  "
                result = result & "  Max. Taktrate: " & Convert.ToUInt64(obj("MaxClockSpeed")).ToString & vbNewLine
                result = result + ("  Hersteller: " & obj("Manufacturer"))
                Return result
            Next obj
        Catch ex As Exception
            Return ex.Message
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Expects a designator such as "C:" and builds the WMI path Win32_LogicalDisk.DeviceID="C:".
    ''' Any failure, such as an unknown letter or a missing property value, replaces the whole block
    ''' with the exception message.
    ''' </summary>
    Private Function Laufwerk(sLW As String) As String
        Try
            Dim screenstr As String = ""
            Dim LW As New ManagementObject("Win32_LogicalDisk.DeviceID=" + "" + Chr(34) & sLW & Chr(34))
            screenstr = screenstr & "Laufwerk:"
            screenstr = screenstr & vbTab & "Caption: " & CStr(LW.GetPropertyValue("Caption")) & vbNewLine
            screenstr = screenstr & vbTab & "VolumeSerialNumber: " & CStr(LW.GetPropertyValue("VolumeSerialNumber")) & vbNewLine
            screenstr = screenstr & vbTab & "Description: " & CStr(LW.GetPropertyValue("Description")) & vbNewLine
            screenstr = screenstr & vbTab & "SystemName: " & CStr(LW.GetPropertyValue("SystemName")) & vbNewLine
            screenstr = screenstr & vbTab & "Free Space: " & LW.GetPropertyValue("FreeSpace").ToString & vbNewLine
            screenstr = screenstr & vbTab & "DriveType: " & CUInt(LW.GetPropertyValue("DriveType")).ToString & " = "
            ' DriveType codes 0 to 6 follow the Win32_LogicalDisk definition. For any other value,
            ' nothing is written after " = ".
            Select Case LW.GetPropertyValue("DriveType").ToString
                Case "0"
                    screenstr = screenstr & "unbekannt"
                Case "1"
                    screenstr = screenstr & "Datenträger ohne Wurzelverzeichnis"
                Case "2"
                    screenstr = screenstr & "Diskette (o.anderer nicht fest angeschl. Datenträger)"
                Case "3"
                    screenstr = screenstr & "lokale (Fest-)Platte"
                Case "4"
                    screenstr = screenstr & "Netzwerkverzeichnis"
                Case "5"
                    screenstr = screenstr & "CD/DVD-Laufwerk"
                Case "6"
                    screenstr = screenstr & "RAM-Disk"
            End Select
            screenstr = screenstr & vbNewLine
            screenstr = screenstr & vbTab & "FileSystem: " & CStr(LW.GetPropertyValue("FileSystem"))
            Return screenstr
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Creates the ADO connection object by late-bound COM, so no reference to the ADO library is
    ''' needed. If the object is not registered, the exception text takes the place of the version.
    ''' </summary>
    Private Function ADOV() As String

        Dim AdoVerbindung As Object     'ADODB.Connection
        Dim txt As String
        Try

            AdoVerbindung = CreateObject("ADODB.Connection")
            txt = "ADO-Version: " & AdoVerbindung.Version.ToString
        Catch ex As Exception
            txt = "ADO-Version: " & ex.Message
        End Try
        Return txt
    End Function
    ''' <summary>
    ''' Bounds is the full size of the primary screen. The report shows WorkingArea next to it,
    ''' which leaves out the taskbar and docked bars.
    ''' </summary>
    Private Function Bildschirmaufloesung() As String

        Bildschirmaufloesung = _
                    Screen.PrimaryScreen.Bounds.Width.ToString & " x " & Screen.PrimaryScreen.Bounds.Height.ToString

    End Function

    Private Sub but_schliessen_Click(sender As Object, e As EventArgs) Handles But_Schliessen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the text currently in TextBox1, starting in My Documents with a suggested file name.
    ''' </summary>
    Private Sub But_Speichern_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim saveFileDIalog As New SaveFileDialog

        saveFileDIalog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        saveFileDIalog.Filter = "Text-Dateien (*.txt)|*.txt"

        saveFileDIalog.FileName = "SystemInfo.txt"

        If (saveFileDIalog.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' The False argument means an existing file is overwritten, not appended to.
            My.Computer.FileSystem.WriteAllText(saveFileDIalog.FileName, TextBox1.Text, False)

        End If

    End Sub

    ''' <summary>
    ''' Process.Start with a web address opens it in the system's default handler.
    ''' </summary>
    Private Sub ToolStripStatusLabel3_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel3.Click
        Process.Start("http://www.bilanz-software.example")

    End Sub
End Class
