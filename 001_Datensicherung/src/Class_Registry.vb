' Reads, writes and deletes single values, and removes the whole program key, in the registry of
' the current user or the machine. Each shared method builds the key path and opens the key
' itself, so no state is kept between calls. Reads throw on access errors, while writes and
' deletes catch every exception and show the same fixed message.
Imports Microsoft.Win32

''' <summary>
''' All values live under Software\elrador\vermoegensbilanz. The first parameter of each method
''' picks the hive: 0 means CurrentUser and any other value means LocalMachine.
''' </summary>
Public Class Class_Registry

    Private Const companyname As String = "elrador"
    Private Const progname As String = "vermoegensbilanz"

    ''' <summary>
    ''' Opens the key read-only and returns the stored object as is, or Nothing when the key or the
    ''' value does not exist.
    ''' </summary>
    Public Shared Function Aus_Registry_lesen(ByVal _0CurrentUser_1LocalMachine As Integer, ByVal skey As String) As Object
        Dim SubKeyString As String = "Software\" & companyname & "\" & progname
        Dim MyReturnValue As Object
        Dim pKey As RegistryKey

        'Zugriff auf den Schlüssel erlangen.... 
        If _0CurrentUser_1LocalMachine = 0 Then
            pKey = Registry.CurrentUser.OpenSubKey(SubKeyString)
        Else
            pKey = Registry.LocalMachine.OpenSubKey(SubKeyString)
        End If

        ' Returning here skips Close, which is only needed when a key was actually opened.
        If pKey Is Nothing Then Return Nothing

        'Wert auslesen. 
        MyReturnValue = pKey.GetValue(skey)
        pKey.Close()
        If MyReturnValue Is Nothing Then Return Nothing

        Return MyReturnValue

    End Function

    Public Shared Sub In_Registry_schreiben(ByVal _0CurrentUser_1LocalMachine As Integer, ByVal skey As String, ByVal MyValue As Object)
        Dim SubKeyString As String
        Dim pKey As RegistryKey

        Try
            'Zugriff auf den Schlüssel erlangen... 
            SubKeyString = "Software\" & companyname & "\" & progname
            If _0CurrentUser_1LocalMachine = 0 Then
                ' The second argument opens the key writable; without it SetValue would throw.
                pKey = Registry.CurrentUser.OpenSubKey(SubKeyString, True)
            Else
                pKey = Registry.LocalMachine.OpenSubKey(SubKeyString, True)
            End If
            'Schlüssel ggf. neu anlegen... 
            If pKey Is Nothing Then
                If _0CurrentUser_1LocalMachine = 0 Then
                    pKey = Registry.CurrentUser.CreateSubKey(SubKeyString)
                Else
                    ' Writing below LocalMachine usually needs administrator rights; a refusal
                    ' ends in the catch block.
                    pKey = Registry.LocalMachine.CreateSubKey(SubKeyString)
                End If


            End If
            ' SetValue picks the registry type from the .NET type, for example REG_SZ for a String
            ' and REG_DWORD for an Integer.
            pKey.SetValue(skey, MyValue)

            pKey.Close()
        Catch ex As Exception
            MessageBox.Show("Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")
        End Try

    End Sub

    Public Shared Sub Registry_Eintrag_loeschen(ByVal _0CurrentUser_1LocalMachine As Integer, ByVal skey As String)
        Dim SubKeyString As String
        Dim pKey As RegistryKey

        Try
            'Zugriff auf den Schlüssel erlangen... 
            SubKeyString = "Software\" & companyname & "\" & progname
            If _0CurrentUser_1LocalMachine = 0 Then
                pKey = Registry.CurrentUser.OpenSubKey(SubKeyString, True)
            Else
                pKey = Registry.LocalMachine.OpenSubKey(SubKeyString, True)
            End If

            If pKey Is Nothing Then

                Exit Sub

            Else
                ' False makes a missing value a no-op instead of an exception.
                pKey.DeleteValue(skey, False)
                pKey.Close()
            End If


        Catch ex As Exception
            MessageBox.Show("Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")
        End Try

    End Sub

    Public Shared Sub Registry_Software_loeschen(ByVal _0CurrentUser_1LocalMachine As Integer)
        Dim SubKeyString As String
        Dim pKey As RegistryKey

        Try
            'Zugriff auf den Schlüssel erlangen... 
            SubKeyString = "Software\" & companyname & "\"
            If _0CurrentUser_1LocalMachine = 0 Then
                pKey = Registry.CurrentUser.OpenSubKey(SubKeyString, True)
            Else
                pKey = Registry.LocalMachine.OpenSubKey(SubKeyString, True)
            End If

            If pKey Is Nothing Then

                Exit Sub

            Else
                ' DeleteSubKey throws if the program key still has subkeys, which lands in the
                ' catch block; False ignores an already missing key.
                pKey.DeleteSubKey(progname, False)
                pKey.Close()
            End If


        Catch ex As Exception
            MessageBox.Show("Fehler bei Schreiben des DB-Pfades in Registry. M_Prog > DBpfad_in_Registry_schreiben")
        End Try

    End Sub

End Class
