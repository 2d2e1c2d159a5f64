Imports Registratur = vermoegensbilanz.Lizenz
Imports System.IO
Imports System.Windows.Forms

Public Class Form_Registrierungsdialog


    ''' <summary>
    ''' Starts as Abbruch, so the dialog reports a cancel unless a registration path explicitly sets
    ''' OK.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' Program number handed to sevLock_CreateNewKey and sevLock_StartUp, so every key produced or
    ''' read here is bound to this program.
    ''' </summary>
    Private _sProgNr As String

    ''' <summary>
    ''' Lets the caller read the outcome after the dialog has closed or been hidden.
    ''' </summary>
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' The homepage button is hidden unless the caller passes True.
    ''' </summary>
    Sub New(ByVal sProgNr As String, Optional ByVal mitHomepageButton As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _sProgNr = sProgNr
        but_homepage.Visible = mitHomepageButton

    End Sub

    ''' <summary>
    ''' Registration with a first name, name, postal code and a key whose first three characters
    ''' carry a key version.
    ''' </summary>
    Private Sub but_Registrieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Registrieren.Click

        ' Company is always passed empty on this path.
        Dim bErfolg As Boolean = Me.Registrieren(txt_Vorname.Text, txt_Name.Text, txt_PLZ.Text, txt_FC.Text, "")

        If bErfolg = False Then

            MessageBox.Show("Die Registrierung war nicht erfolgreich." & ControlChars.NewLine & _
                            "Bitte achten Sie auf korrekte Eingabe der Daten." & ControlChars.NewLine & _
                            "Entnehmen Sie diese Ihrem Registrierungsschreiben.", "Registrierung fehlgeschlagen", MessageBoxButtons.OK)

            ' Only the key field is cleared, so the user can paste a corrected key without
            ' retyping the name and postal code.
            txt_FC.Text = ""
            Result = eAenderArt.Abbruch

        Else

            MessageBox.Show("Die Software wurde erfolgreich registriert.", "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Result = eAenderArt.OK
            ' This success path closes the form, while the other exits only hide it; in both cases
            ' the outcome is read through Get_Result.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Validates a key from the older scheme against the entered data and, if it passes, replaces
    ''' it with a newly created key that is then saved. Any exception, including a non-numeric
    ''' version prefix, ends in False.
    ''' </summary>
    Private Function Registrieren(ByVal vorname As String, ByVal name As String, ByVal plz As String, ByVal lk As String, ByVal company As String) As Boolean

        Try

            vorname = Trim(UCase(vorname))
            name = Trim(UCase(name))
            plz = Trim(UCase(plz))
            Dim lkey As String = Trim(UCase(lk))
            company = Trim(UCase(company))

            ' The version is cut from the raw key before trimming. Example: a key of just "1"
            ' gives "1", which is padded below to "  1" and then to "001".
            Dim skeyver As String = Trim(UCase(Strings.Left(lk, 3)))

            If skeyver.Length < 3 Then
                skeyver = RSet(skeyver, 3).Replace(" ", "0")
            End If

            ' The remaining characters after the three version characters are what
            ' sevLock_CheckKey validates.
            lkey = Mid(lkey, 4)

            ' Builds the user name as "FIRST LAST", or just the name when no first name was given.
            Dim nn As String = ""
            If vorname <> "" Then
                nn = vorname & " "
            End If
            nn = nn & name

            ' CInt throws for a non-numeric prefix, which the Catch turns into False; version 2 is
            ' rejected outright.
            If CInt(skeyver) = 2 Then Return False


            ' These entered values are set before the check below, so sevLock_CheckKey runs with
            ' them in place.
            Registratur.sevLock_SetUserData(Registratur.eUserData.UserName, nn)
            Registratur.sevLock_SetUserData(Registratur.eUserData.UserCompany, company)
            Registratur.sevLock_SetUserData(Registratur.eUserData.UserStreet, "")
            Registratur.sevLock_SetUserData(Registratur.eUserData.UserPostalcode, plz)
            Registratur.sevLock_SetUserData(Registratur.eUserData.UserCity, "")
            Registratur.sevLock_SetUserData(Registratur.eUserData.UserOtherInfo, skeyver)

            ' On success, the entered postal code and version are replaced by blank fields and a
            ' synthesized key text before a new key is generated.
            If Registratur.sevLock_CheckKey(lkey) Then ' Key vor 01072017 -> Lizenzkeyversion 1 oder 2 oder F/C
                ' Example: version "001" gives CInt 1 and the key "P21F00000000101", which is 15
                ' characters long; its fourth character "F" is the marker that Form_Load and the
                ' two-argument Registrieren look for.
                Dim key As String = "P2" & CInt(skeyver).ToString() & "F00000000101"
                Registratur.sevLock_SetUserData(Registratur.eUserData.UserName, nn)
                Registratur.sevLock_SetUserData(Registratur.eUserData.UserCompany, "")
                Registratur.sevLock_SetUserData(Registratur.eUserData.UserStreet, "")
                Registratur.sevLock_SetUserData(Registratur.eUserData.UserPostalcode, "")
                Registratur.sevLock_SetUserData(Registratur.eUserData.UserCity, "")
                Registratur.sevLock_SetUserData(Registratur.eUserData.UserOtherInfo, key)  'Muss 15 Zeichen lang sein !!!
                ' The new key is derived from the user data set just above, so these lines must
                ' run before this call.
                Dim newkey As String = Registratur.sevLock_CreateNewKey(_sProgNr)


                ' The created key is checked again before being stored and saved; only then does
                ' the method return True.
                If Registratur.sevLock_CheckKey(newkey) Then

                    Registratur.sevLock_SetUserData(Registratur.eUserData.UserKey, newkey)
                    ' Man muss die neu angelegten Informationen auch abspeichern!
                    Registratur.sevLock_SaveUserData()

                    Class_Fehler.SchreibeInFehlerdatei("Reg True / alter Lizenzkey - neues Verfahren")
                    Return True
                End If

                ' Reloads the stored user data, so the values set above, which were never saved,
                ' do not stay in effect.
                Registratur.sevLock_ReadUserData()
                Class_Fehler.SchreibeInFehlerdatei("Reg False: " & nn & "|" & key)
                Return False
            Else
                'Neue Lizenzkeys siehe Function Registrieren( name,key)
                Registratur.sevLock_ReadUserData()
                Class_Fehler.SchreibeInFehlerdatei("Reg False: " & nn & "|" & plz & "|" & lk & "|" & skeyver & "|NeuLK: " & lk)
                Return False
            End If


        Catch ex As Exception
            ' Every exception becomes a plain failure, which the caller reports with its generic
            ' message.
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Copies clipboard text into the old-scheme key field; clipboard errors are shown rather than
    ''' raised.
    ''' </summary>
    Private Sub but_PasteA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PasteA.Click

        Try

            txt_FC.Text = My.Computer.Clipboard.GetText()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Hides rather than closes, leaving the form instance and its Result available to the caller.
    ''' </summary>
    Private Sub but_SchliessenA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessenA.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' If the program is already registered under the newer scheme, the new-key controls are
    ''' disabled so the same procedure cannot be repeated.
    ''' </summary>
    Private Sub Form_Registrierungsdialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Wenn Programm schon registriert ist, darf es mit dem alten Key nicht noch einmal registriert werden
        If Registratur.sevLock_IsRegistered Then

            Dim skeyver As String = Registratur.sevLock_GetUserData(Registratur.eUserData.UserOtherInfo)
            ' Left-padding to 15 keeps Mid at position 4 valid for short stored values.
            skeyver = skeyver.PadLeft(15, " "c)

            ' Position 4 holds "C" for keys built in the two-argument Registrieren and "F" for
            ' keys built in the older path.
            If Mid(skeyver, 4, 1).ToUpper() = "C" OrElse Mid(skeyver, 4, 1).ToUpper() = "F" Then

                'Bereits mit neuem Lizenzverfahren registriert > Tab deaktivieren
                but_Lizenzkey.Enabled = False
                txt_Lizenzkey.Enabled = False
                txt_lizenznehmer.Enabled = False
                but_PasteN.Enabled = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Registration with a licensee name and a 36-character key under the newer scheme.
    ''' </summary>
    Private Sub but_Lizenzkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Lizenzkey.Click

        Dim bErfolg As Boolean = Me.Registrieren(txt_lizenznehmer.Text, txt_Lizenzkey.Text)

        If bErfolg = False Then

            MessageBox.Show("Die Registrierung war nicht erfolgreich." & ControlChars.NewLine & _
                            "Bitte achten Sie auf korrekte Eingabe der Daten." & ControlChars.NewLine & _
                            "Entnehmen Sie diese Ihrem Registrierungsschreiben.", "Registrierung fehlgeschlagen", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            txt_FC.Text = ""
            Result = eAenderArt.Abbruch

        Else

            MessageBox.Show("Die Software wurde erfolgreich registriert." & ControlChars.NewLine & ControlChars.NewLine & _
                            "Sie erhalten nach ca. 1 Monat per E-Mail eine Lizenzdatei zur endgültigen Freischaltung." & ControlChars.NewLine & _
                            "Der Lizenzkey ist auf Sie registriert, die Weitergabe ist untersagt.", "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Result = eAenderArt.OK
            ' Hides the form so the caller can read Get_Result.
            Me.Hide()

        End If

    End Sub

    ''' <summary>
    ''' Checks whether the key is blocked, scores it with Flasche, and for the two accepted scores
    ''' stores a generated key that carries an expiry two months ahead. Returns False for every
    ''' other outcome.
    ''' </summary>
    Private Function Registrieren(ByVal name As String, ByVal lk As String) As Boolean

        Dim Ablaufdatum As Date
        Dim ProgFunktion As Integer

        Dim return_wert As Boolean = False

        ' Applies the same C/F marker test as Form_Load, in case the controls were used anyway.
        If Registratur.sevLock_IsRegistered Then
            'prüfen, ob nicht der alte Key registriert werden soll
            Dim skeyver As String = Registratur.sevLock_GetUserData(Registratur.eUserData.UserOtherInfo)
            skeyver = skeyver.PadLeft(15, " "c)

            If Mid(skeyver, 4, 1).ToUpper() = "C" OrElse Mid(skeyver, 4, 1).ToUpper() = "F" Then
                'Already registered (Personal)
                MessageBox.Show("Software kann mit diesem Key nicht mehr registriert werden." & ControlChars.NewLine & _
                        "Bitte wenden Sie sich an peldaRio.", "Lizenz", MessageBoxButtons.OK, MessageBoxIcon.None)
                Return False
            End If

        End If


        'neu im Mai 2017
        Dim heute As Date = Today
        Ablaufdatum = heute.AddMonths(2)
        ' Builds "C" + two-digit year offset from 2000 + month + day + "00101", giving 12
        ' characters; the three-character prefix added below brings it to 15.
        Dim Key As String = "C" & (Ablaufdatum.Year - 2000).ToString("00") & Ablaufdatum.Month.ToString("00") & Ablaufdatum.Day.ToString("00") & "00101"

        ' Trimming happens before the revocation list and the scoring, so leading or trailing
        ' blanks do not change the outcome.
        lk = Trim(lk)
        name = Trim(name)

        'Welche Kennungen sind im Moment in Verwendung
        Registratur.sevLock_SetUserData(Registratur.eUserData.UserName, name)
        ' Only the name is kept; the other address fields are blanked before the key is created.
        Registratur.sevLock_SetUserData(Registratur.eUserData.UserCompany, "")
        Registratur.sevLock_SetUserData(Registratur.eUserData.UserStreet, "")
        Registratur.sevLock_SetUserData(Registratur.eUserData.UserPostalcode, "")
        Registratur.sevLock_SetUserData(Registratur.eUserData.UserCity, "")

        ' The comparison is exact and case-sensitive, so the listed keys are refused before any
        ' scoring.
        If lk = "03c94554-b2e9-4443-8440-78558432650f" Or lk = "06c405c5-8704-4a77-9896-62202155b976" Or lk = "89668224-d592-4a04-8455-621374c863cd" Or lk = "9fa91045-0620-4529-9597-5c9356632952" Or lk = "111" Then
            'Lizenzkeys wurden widerrufen
            Registratur.sevLock_ReadUserData()

            ' Logs the refused key and skips the scoring entirely.
            Class_Fehler.SchreibeInFehlerdatei("Reg widerrufen:" & lk.ToString)
            Return False
        End If


        'Sonst Version testen
        ProgFunktion = CInt(Flasche(lk))
        ' The score from Flasche selects the feature level; each case stores a different prefix in
        ' front of the expiry key.
        Select Case ProgFunktion
            Case 947
                ' The prefix here is "020"; the other accepted score uses "024".
                Key = "020" & Key

                Registratur.sevLock_SetUserData(Registratur.eUserData.UserOtherInfo, Key)
                Dim newkey As String = Registratur.sevLock_CreateNewKey(_sProgNr)
                If Registratur.sevLock_CheckKey(newkey) Then
                    Registratur.sevLock_SetUserData(Registratur.eUserData.UserKey, newkey)
                    ' Man muss die neu angelegten Informationen auch abspeichern!
                    Registratur.sevLock_SaveUserData()

                    ' Sets the program-wide feature level to std; the other accepted score sets
                    ' dp.
                    Funktion = PrFunc.std

                    Class_Fehler.SchreibeInFehlerdatei("Registrierung erfolgreich MC")
                    Return True
                End If

            Case 1046
                Key = "024" & Key

                Registratur.sevLock_SetUserData(Registratur.eUserData.UserOtherInfo, Key)
                Dim newkey As String = Registratur.sevLock_CreateNewKey(_sProgNr)
                If Registratur.sevLock_CheckKey(newkey) Then
                    Registratur.sevLock_SetUserData(Registratur.eUserData.UserKey, newkey)
                    ' Man muss die neu angelegten Informationen auch abspeichern!
                    Registratur.sevLock_SaveUserData()

                    Funktion = PrFunc.dp
                    Class_Fehler.SchreibeInFehlerdatei("Registrierung erfolgreich MC")
                    Return True
                End If

            Case Else
                ' Any other score, including 0 for a key with the wrong length, waits one second
                ' and then falls through to failure.
                Threading.Thread.Sleep(1000)
        End Select
        ' A case whose generated key fails the check also ends up here, so unsaved user data is
        ' reloaded before failing.
        Registratur.sevLock_ReadUserData()


        Class_Fehler.SchreibeInFehlerdatei("Registrierung fehlgeschlagen: " & name & "  " & lk)
        ' return_wert is never changed, so reaching this point always returns False.
        Return return_wert

    End Function

    ''' <summary>
    ''' Turns a key into a numeric score: it removes every space, then scores only strings of
    ''' exactly 36 characters and returns 0 for any other length.
    ''' </summary>
    Private Function Flasche(ByVal Est As String) As Long

        Flasche = 0
        Est.Trim()
        Est = Est.Replace("     ", "")
        Est = Est.Replace("    ", "")
        Est = Est.Replace("   ", "")
        Est = Est.Replace("  ", "")
        Est = Est.Replace(" ", "")

        If Est.Length <> 36 Then
            Flasche = 0
        Else
            Flasche = Bierflasche(Est)

        End If
        Return Flasche
    End Function
    ''' <summary>
    ''' Sums a value over positions 2 to Length-2, so the first and last two characters never count;
    ''' hyphens count as non-numeric characters.
    ''' </summary>
    Private Function Bierflasche(ByVal s As String) As Integer
        Dim Bier As Integer = 0
        For s_dec As Byte = 2 To s.Length - 2
            If IsNumeric(Mid(s, s_dec, 1)) Then
                ' A digit subtracts its value minus its position; for example, "5" at position 2
                ' subtracts 3.
                Bier = Bier - (CInt(Mid(s, s_dec, 1)) - s_dec)
            Else
                ' Any other character adds its character code plus its position; for example, "a"
                ' (code 97) at position 3 adds 100.
                Bier = Bier + (Asc(Mid(s, s_dec, 1)) + s_dec)
            End If
        Next
        ' The sign is dropped, so the result is never negative.
        If Bier < 0 Then
            Bier *= -1
        End If
        Return Bier
    End Function

    ''' <summary>
    ''' Copies clipboard text into the newer-scheme key field; clipboard errors are shown rather
    ''' than raised.
    ''' </summary>
    Private Sub but_PasteN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PasteN.Click
        Try

            txt_Lizenzkey.Text = My.Computer.Clipboard.GetText()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Registers from a .key file; success is judged by both the read result and the registration
    ''' state that follows.
    ''' </summary>
    Private Sub but_Lizenzdatei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Lizenzdatei.Click
        Dim LizenzDateiName As String = ""
        Dim Reg As Long = 0
        Dim sPath As String = ""

        ' Reset first, so cancelling the file dialog or any failure leaves Abbruch.
        Result = eAenderArt.Abbruch

        ' sPath is empty at this point, so the file dialog opens in the startup folder.
        If Len(sPath) = 0 Then sPath = Application.StartupPath

        Dim f As New System.Windows.Forms.OpenFileDialog()
        With f
            .Filter = "KeyDatei (*.key)|*.key"
            .Title = "Key-Datei einlesen"
            .InitialDirectory = sPath
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                LizenzDateiName = .FileName
            End If
        End With

        If Len(LizenzDateiName) > 0 Then

            sPath = System.IO.Path.GetFullPath(LizenzDateiName)

            ' sevLock is started with this program's number before the file is read.
            Registratur.sevLock_StartUp(_sProgNr)
            Reg = Registratur.sevLock_ReadKeyFile(LizenzDateiName, 0)
            ' A zero result means the file could not be read, and the library's last error code is
            ' shown; a non-zero result still needs the registration check.
            If Reg <> 0 Then
                If Registratur.sevLock_IsRegistered() Then
                    ' Loads the user data from the file so the confirmation text and the log entry
                    ' show the new licensee.
                    Registratur.sevLock_ReadUserData()

                    Dim Txt As String = "Die Software wurde erfolgreich registriert für " & ControlChars.NewLine & ControlChars.NewLine
                    Dim lic As New Class_Lizenz
                    Txt = Txt & lic.Registrierungstext() & ControlChars.NewLine

                    Txt = Txt & "Das Programm wird neu gestartet."
                    MessageBox.Show(Txt, "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Class_Fehler.SchreibeInFehlerdatei("Registrierung: " & Registratur.sevLock_GetUserData(Registratur.eUserData.UserOtherInfo))

                    Result = eAenderArt.OK
                    Me.Hide()
                Else
                    ' The file was read but did not register the program, so the read result is
                    ' shown as the error code.
                    Class_Fehler.Fehler("Die Software konnte anhand Key-Datei nicht registriert werden." & ControlChars.NewLine & "Fehlercode: " & Reg.ToString)
                    Result = eAenderArt.Abbruch
                End If

            Else
                Class_Fehler.Fehler("Fehler beim Einlesen der Key-Datei!" & ControlChars.NewLine & "Fehler: " & Registratur.sevLock_LastErrorCode().ToString)
                Result = eAenderArt.Abbruch

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same as the other close button: hides the form and reports a cancel.
    ''' </summary>
    Private Sub but_SchließenN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SchliessenN.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens ProgrammURL; any failure is silently ignored.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_homepage.Click
        Try
            Class_InternetInfo.AmDesktopOeffnen(ProgrammURL)

        Catch ex As Exception
        End Try
    End Sub

End Class
