' Reads, writes and deletes named values under Software\elrador\vermoegensbilanz, in the
' current-user hive when the Boolean argument is False and the local-machine hive when it is True.
' Each method builds the key path from the two constants, opens the key, acts on it and closes it.
' Writing creates the key if it is missing. Deleting the software entry removes the program key
' from beneath the company key.
Imports Microsoft.Win32
Public Class Class_Registry
    ''' <summary>
    ''' Every method builds its key path from these constants, so changing either one means values
    ''' written earlier are no longer found.
    ''' </summary>
    Const companyname As String = "elrador"                           'Der Name der Firma
    Const progname As String = "vermoegensbilanz"                         'Der Name des Programms

    ''' <summary>
    ''' Returns Nothing when either the key or the named value is missing, so callers must check for
    ''' Nothing. There is no Try here, so exceptions from opening or reading reach the caller.
    ''' </summary>
    Public Shared Function Aus_Registry_lesen(ByVal _0CurrentUser_1LocalMachine As Boolean, ByVal skey As String) As Object
        Dim oRegkey As RegistryKey
        Dim sSubkey As Object
        Dim oValue As Object

        sSubkey = "Software\" & companyname & "\" & progname

        ' The key is opened read-only, which is enough for GetValue.
        If _0CurrentUser_1LocalMachine = False Then
            oRegkey = Registry.CurrentUser.OpenSubKey(sSubkey)   'RegistryKey zu fasc_elrador_vermoegensbilanz_
        Else
            oRegkey = Registry.LocalMachine.OpenSubKey(sSubkey)   'RegistryKey zu fasc_elrador_vermoegensbilanz_
        End If

        If oRegkey Is Nothing Then                              ' Die RegistryKey gibt es nicht (mehr)
            Return Nothing
        End If

        ' GetValue returns Nothing when no value with this name exists.
        oValue = oRegkey.GetValue(skey)                  'Lesen. unter dem entsprechenden Parameter
        oRegkey.Close()

        If oValue Is Nothing Then Return Nothing
        Return oValue
    End Function

    Public Shared Sub In_Registry_schreiben(ByVal _0CurrentUser_1LocalMachine As Boolean, ByVal skey As String, ByVal MyValue As Object)
        Dim sSubkey As Object
        Dim oRegkey As RegistryKey
        Try
            sSubkey = "Software\" & companyname & "\" & progname
            If _0CurrentUser_1LocalMachine = False Then
                oRegkey = Registry.CurrentUser.OpenSubKey(sSubkey, True)
            Else
                oRegkey = Registry.LocalMachine.OpenSubKey(sSubkey, True)
            End If

            ' A missing key is created so that the first write succeeds on a fresh installation.
            If oRegkey Is Nothing Then                          ' Die RegistryKey gibt es nicht (mehr)
                If _0CurrentUser_1LocalMachine = False Then
                    oRegkey = Registry.CurrentUser.CreateSubKey(sSubkey)
                Else
                    oRegkey = Registry.LocalMachine.CreateSubKey(sSubkey)
                End If
            End If
            ' SetValue picks the registry type from the runtime type of MyValue: a String is
            ' stored as a string value, an Integer as a DWORD.
            oRegkey.SetValue(skey, MyValue)                 'Schreiben. überschreibt ggf.
            oRegkey.Close()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")
        End Try
    End Sub

    ''' <summary>
    ''' Any exception is caught and discarded, so a failed delete is not reported.
    ''' </summary>
    Public Shared Sub Registry_Eintrag_loeschen(ByVal _0CurrentUser_1LocalMachine As Boolean, ByVal skey As String)
        Dim sSubkey As Object
        Dim oRegkey As RegistryKey
        Try
            sSubkey = "Software\" & companyname & "\" & progname
            If _0CurrentUser_1LocalMachine = False Then
                oRegkey = Registry.CurrentUser.OpenSubKey(sSubkey, True)
            Else
                oRegkey = Registry.LocalMachine.OpenSubKey(sSubkey, True)
            End If
            If oRegkey Is Nothing Then                          ' Die RegistryKey gibt es nicht (mehr)
                Exit Sub
            End If
            ' Passing False means no exception is raised when the value does not exist.
            oRegkey.DeleteValue(skey, False)
            oRegkey.Close()
        Catch ex As Exception
        End Try
    End Sub
    Public Shared Sub Registry_Software_loeschen(ByVal _0CurrentUser_1LocalMachine As Boolean)
        Dim sSubkey As Object
        Dim oRegkey As RegistryKey
        Try
            ' The path stops at the company key, so the program key can be deleted as a child of
            ' its parent.
            sSubkey = "Software\" & companyname & "\"
            If _0CurrentUser_1LocalMachine = False Then
                oRegkey = Registry.CurrentUser.OpenSubKey(sSubkey, True)
            Else
                oRegkey = Registry.LocalMachine.OpenSubKey(sSubkey, True)
            End If
            If oRegkey Is Nothing Then                          ' Die RegistryKey gibt es nicht (mehr)
                Exit Sub
            End If
            ' False suppresses an error if the program key is absent. DeleteSubKey still throws if
            ' that key has child keys, and the Catch then reports it.
            oRegkey.DeleteSubKey(progname, False)
            oRegkey.Close()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")
        End Try
    End Sub
End Class
