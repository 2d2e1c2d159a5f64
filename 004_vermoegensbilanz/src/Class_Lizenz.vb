' Checks at startup whether the program runs as an unregistered trial or under a registered
' licence, and turns the licence's user-info string into the global limits and flags held in
' M_Prog (Funktion, MaxKunden, MaxUser, Testversion, Privatversion, Lizenznehmer).
' BerechtigungPruefenBeiProgStart initialises the licensing library, runs the trial flow with its
' forms, then reads the info string by fixed character positions. Registrierungstext reads the
' same positions to describe the licence, and the in-program registration path stores the
' registration in the Daten table and restarts. A second class rebuilds the info string and key
' from a key kept in the database and ends the process whenever that fails. KundenNeuanlage
' enforces the customer limit parsed at startup.
Imports vermoegensbilanz.Lizenz
Imports System.text


Friend Class Class_Lizenz
    Friend AlteProfVersionVorhanden As Boolean = False 'VersionsnrenSequenznummer=="2"
    Private _sProgNr As String
    Private _ProgrammURL As String
    Private _ProgrammBezeichnung As String
    Private ProgStart As Boolean = True

    Public Sub New()
        ' Program number handed to StartUp, CreateNewKey and the registration forms; several
        ' methods here and in Class_LizenzProf repeat the literal "100202" instead, so a change
        ' has to be made in all of those places.
        _sProgNr = "100202"
        _ProgrammURL = M_Prog.ProgrammURL
        _ProgrammBezeichnung = M_Prog.Programmbezeichnung
    End Sub
    ''' <summary>
    ''' Returns True only when a registration completes during this call, in the trial form, the
    ''' expired form or the expired-licence dialog; a copy that is already registered and not
    ''' expired gets False. Several paths end the process outright with End. It also sets the limit
    ''' globals, so it must run before they are used.
    ''' </summary>
    Public Function BerechtigungPruefenBeiProgStart(ByVal TryTage As Integer) As Boolean
        ProgStart = True
        Dim Ergebnis As Boolean = False

        Const Firma As String = "Caldaro Vellavo"
        Const Straße As String = ""
        Dim Lizenzkey As String = GetLicKey()

        sevLock_Init(Firma, Straße, Lizenzkey)

        ' The DLL's verification result has to equal GetVerifyKey exactly; on a mismatch the
        ' process terminates via End before any licence state is read.
        If sevLock_VerifyDLL() <> GetVerifyKey() Then
            MessageBox.Show("Ungültige Sicherungs-DLL !!!", _
                            "Sharewareprüfung", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            End
        End If

        ' A failed StartUp is tolerated: error codes 0 and 7 are ignored and any other code is
        ' only written to the error file, so the checks below still run.
        If sevLock_StartUp(_sProgNr) = 0 Then
            Dim nErrCode As Integer = sevLock_LastErrorCode()
            Select Case nErrCode
                Case 0 'sevOK 
                Case 7
                Case Else
                    Class_Fehler.SchreibeInFehlerdatei("sevLock_StartUp-Fehler: " & nErrCode.ToString & " " & nErrCode.ToString())
            End Select
        End If


        '###TESTVERSION### 1. 2. 3.

        If sevLock_IsRegistered() = 0 Then 'Nicht registriert?
            M_Prog.Testversion = True

            If sevLock_HasExpired() = 0 Then 'Nicht abgelaufen (erster Start bis Zeit erreicht)
                ' Marks the trial expired once the usage days exceed TryTage. For example, TryTage
                ' 10 with 11 days used sets it, while 10 days used does not.
                If sevLock_DaysUsed() > TryTage Then 'lt. Ablauf (in sevLOCK festgelegt)
                    sevLock_SetExpired(1)
                End If
                ' Queried again because SetExpired may have just changed it; only a start still
                ' inside the trial period shows the trial form in non-expired mode.
                If sevLock_HasExpired() = 0 Then 'Immer >noch< innerhalb der Testtage = Start möglich?

                    Dim frmProgStart As New Form_ProgStart_Testversion(_sProgNr, M_Prog.ProgrammURL, M_Prog.Programmbezeichnung)

                    '>>   Form_ProgStart_Testversion wird aufgerufen und mit angezeigt   <<
                    frmProgStart.Aufruf(False) 'wird in Form_ProgStart_Testversion_Load weitergegeben

                    'Ermöglicht den Programmstart bei registriertem Benutzer ohne Neustart
                    If frmProgStart.Registriert Then Ergebnis = True
                    frmProgStart.Dispose()
                End If
            End If

            ' Reached both when the trial was already expired and when it expired just above. The
            ' form is shown in expired mode and, unless the user registered there, the process
            ' ends.
            If sevLock_HasExpired() = 1 Then 'Testversion abgelaufen!

                Dim frmProgStart As New Form_ProgStart_Testversion(_sProgNr, _ProgrammURL, _ProgrammBezeichnung)
                frmProgStart.Aufruf(True)
                '>>   Form_ProgStart_Testversion wird aufgerufen und mit angezeigt   <<
                'Beim Start bereits abgelaufen

                If sevLock_IsRegistered() = 0 Then End

                'Ermöglicht den Programmstart bei registriertem Benutzer ohne Neustart
                If frmProgStart.Registriert Then Ergebnis = True
                frmProgStart.Dispose()
            End If

        End If

        '###LIZENZVERSION### 4.

        If sevLock_IsRegistered() = 0 Then

            ' Defaults for an unregistered copy: standard function, one customer, zero users,
            ' trial, and no licensee.
            Funktion = PrFunc.std 'Nicht gewerblich
            MaxKunden = 1
            MaxUser = 0
            Testversion = True
            Lizenznehmer = ""
            IsSevlockRegistered = False
        Else
            ' The user-info string is read by fixed 1-based positions: 1 is 'P' for private, 3 the
            ' function digit, 4 the key-type letter ('T' trial, 'C' modular key), 5–10 a two-digit
            ' year, month and day, 11–13 the customer limit and 14–15 the user limit.
            Dim s As String = sevlock_GetUserData(eUserData.UserOtherInfo) 'z.B.:"P2F010815052701"
            ' Fallback expiry one year ahead, kept only if the date parsing below does not replace
            ' it.
            Dim Ablaufdatum As Date = Today.AddMonths(12) 'wenns was Ungültiges enthält nimmmer nu as Datum
            'NEUER SCHLÜSSEL ()
            If s.Length < 4 Then
                'In Lizenznummer war Version und PROFI bzw. Standard vorhanden (1=Standard)

                Dim Wert As String = s
                ' Info strings shorter than 4 characters come from older keys; a '2' in position 3
                ' marks an old professional version.
                If Mid(Wert, 3, 1) = "2" Then
                    AlteProfVersionVorhanden = True
                End If
                ' Rebuilds a 15-character string from the short one. A third character '4' gives
                ' "P24F00000000101" and anything else gives "P20F00000000101". The date fields are
                ' all zero, so the expiry check is skipped, and the string yields 1 customer and 1
                ' user.
                s = "P2" 'P für Privatversion, 2 für Programmoption
                If Mid(Wert, 3, 1) = "4" Then s += "4" Else s += "0" 'Depotverwaltung
                s += "F" '+F für Funktion
                s += "00000000101" '10/11 kunde, 12-14 User default 1 user 
                sevlock_SetUserData(eUserData.UserOtherInfo, s)
                ' The rebuilt info is made permanent by creating a new key for it; key and data
                ' are saved only when CheckKey accepts it (non-zero).
                Dim NewKey As String = Lizenz.sevLock_CreateNewKey(_sProgNr)
                If Lizenz.sevLock_CheckKey(NewKey) <> 0 Then
                    Lizenz.sevLock_SetUserData(eUserData.UserKey, NewKey)
                    Lizenz.sevLock_SaveUserData()
                End If
            End If
            '      PN  U  P  Option   TJ JJ Mo TT  KKK User
            '~~  "100202" Lieanznummer, Nutzerversion, Programmoptionen(TJJMo ist bei Demo-Nr. entsprechend zu berücksichtigen TT= Tag für Datum Kunden user
            'Ziel ist >   SpeicherID = P2F4003080801051f
            'Loizenzschlüssel: ohne Name, Ort, Firma
            s = s.PadLeft(15, " "c)
            ' Left-padding to 15 characters with spaces keeps the positions aligned for short
            ' strings. A field that holds spaces or non-digits makes CInt throw, and the Catch
            ' turns that into a jump past the expiry checks.
            Try
                ' Year, month and day fields that are all zero mark a key without an expiry date;
                ' such a key is still accepted, without date checks.
                If CInt(Mid(s, 5, 2)) + CInt(Mid(s, 7, 2)) + CInt(Mid(s, 9, 2)) = 0 Then
                    GoTo Alt_noch
                    'Den alten Key auch noch zulassen
                Else
                    ' The two-digit year is read as 2000 plus its value. An impossible month or
                    ' day throws inside New Date and likewise skips the expiry checks.
                    Ablaufdatum = New Date(CDbl(Mid(s, 5, 2)) + 2000, CInt(Mid(s, 7, 2)), CInt(Mid(s, 9, 2)))
                End If
            Catch ex As Exception
                GoTo Alt_noch
            End Try

            If Not IsDate(Ablaufdatum) Then GoTo Alt_noch
            If Ablaufdatum < Today.Date Then 'Datum abgelaufen
                ' An expired modular key ('C' in position 4) gets a request for a new licence file
                ' instead of the renewal message; both cases then open the registration dialog.
                If Mid(s, 4, 1).ToUpper = "C" Then
                    'Key wegen Tagen abgelaufen aber neue ModulLiz möglich weil neuer Key
                    MessageBox.Show("Der Lizenzkey muss erneuert werden. Bitte importieren Sie die neue Lizenzdatei." & vbNewLine & "Wenn Sie diese noch nicht bekommen haben, wenden Sie sich bitte an elradorSoftware!", _
                            "Nutzungslizenz", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Die Nutzungslizenz ist zum " & Ablaufdatum.ToShortDateString & " abgelaufen." & vbNewLine & vbNewLine & "Bitte erneuern Sie Ihre Lizenz.", _
                        "Nutzungslizenz", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)
                End If
                Dim rdr_abg As New Form_Registrierungsdialog("100202", Not Mid(s, 4, 1).ToUpper = "C") 'Nein, falls kein modularer Extra.Key
                rdr_abg.StartPosition = FormStartPosition.CenterScreen
                rdr_abg.ShowDialog()

                ' Only a successful registration lets the program continue, with True returned;
                ' any other result ends the process.
                If rdr_abg.Get_Result = eAenderArt.OK Then
                    Ergebnis = True
                    rdr_abg.Dispose()
                    ' Read again so that the fields parsed below come from the newly registered
                    ' info.
                    s = sevlock_GetUserData(eUserData.UserOtherInfo) 'z.B.:"P5A6"
                Else
                    MessageBox.Show("Das Programm wird jetzt beendet.")
                    End
                End If

            Else
                'Datum nur P1M
                If Mid(s, 4, 1).ToUpper <> "C" Then 'Keine Info, falls Modullizenz (=modularer Schlüssel)

                    ' From 14 days before expiry, the main form's status label shows the date in
                    ' red, except for modular keys.
                    If Ablaufdatum.AddDays(-14) < Today.Date Then 'Ablaufzeitraum
                        With M_Prog.MainForm.ToolStripSL_Hinweis
                            .Text = "Lizenzablauf " & Ablaufdatum.ToShortDateString
                            .ForeColor = Color.Red
                            .BorderStyle = Border3DStyle.SunkenOuter
                            .Visible = True
                        End With
                    End If

                End If
                ' Within the last 7 days a message box also appears on each start; its text
                ' differs for modular keys.
                If Ablaufdatum.AddDays(-7) < Today.Date Then 'Sehr bald Ablauf
                    If Mid(s, 4, 1).ToUpper <> "C" Then
                        MessageBox.Show("Die Lizenz läuft zum " & Ablaufdatum.ToShortDateString & " ab." & vbNewLine & _
                        "Bitte erneuern Sie die Lizenz beim Lizenzgeber!", _
                        "Lizenzhinweis", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Das Programm muss bis zum " & Ablaufdatum.ToShortDateString & " anhand einer neuen Lizenzdatei freigeschaltet werden." & vbNewLine & _
                        "Bitte importieren Sie die neue Lizenzdatei, die Sie zwischenzeitlich per E-Mail-Anhang bekommen haben." & vbNewLine & _
                        "Sollten Sie die Datei noch nicht bekommen haben, wenden Sie sich bitte an elradorSoftware.", _
                            "Hinweis", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
                    End If
                End If
            End If
Alt_noch:

            ' The function digit in position 3 becomes Funktion; a non-numeric character falls
            ' back to 0.
            Dim F As String = Mid(s, 3, 1)
            REM 1=standard, 2=professional, 3=Arztsoftware
            Dim mNum As Long
            If IsNumeric(F) Then
                mNum = CLng(Val(F))
            Else
                mNum = 0 'FUNC_STANDARD
            End If
            Funktion = mNum
            ' A zero limit is raised to 1, so "000" customers or "00" users still allow one. For
            ' example, "005" in positions 11–13 and "02" in 14–15 give MaxKunden 5 and MaxUser 2.
            MaxKunden = CInt(Mid(s, 11, 3))
            If MaxKunden = 0 Then MaxKunden = 1
            MaxUser = CInt(Mid(s, 14, 2))
            If MaxUser = 0 Then MaxUser = 1
            '{OLD}:=MyProductType >>I= Testversion -> F=Vollversion
            Testversion = (Mid(s, 4, 1) = "T") '"I"(MyProductType = 0) //"I"=Testversion, sevT(MyProductType = 3)
            Privatversion = (Mid(s, 1, 1) = "P") 'In 1. Stelle als P für Privatversion
            IsSevlockRegistered = True
            Lizenznehmer = sevlock_GetUserData(eUserData.UserName).ToString
            ' A registered user name that matches any of the fixed names below, compared in upper
            ' case, is treated as a revoked purchase. After the message and the registration
            ' dialog the process ends, whatever the dialog returned.
            If sevlock_GetUserData(eUserData.UserName).ToString.ToUpper = "MAX BEISPIEL" Or _
               sevlock_GetUserData(eUserData.UserName).ToString.ToUpper = "ERIKA PROBE" Or _
                sevlock_GetUserData(eUserData.UserName).ToString.ToUpper = "KARL TESTER" Or _
                sevlock_GetUserData(eUserData.UserName).ToString.ToUpper = "HANNA MUSTERFRAU" Then
                MessageBox.Show("Lizenzkauf widerrufen", "Programm wird beendet", _
                 MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)

                Dim rdr_abg As New Form_Registrierungsdialog("100202", True) 'Neustart erforderlich
                rdr_abg.StartPosition = FormStartPosition.CenterScreen
                rdr_abg.ShowDialog()
                rdr_abg.Dispose()
                MessageBox.Show("Das Programm wird jetzt beendet.")
                End
            End If
        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Builds the text shown for the current licence state by reading the same positions as the
    ''' startup check; it only reads data and changes no state.
    ''' </summary>
    Friend Function Registrierungstext() As String
        Dim r As New System.Text.StringBuilder

        If Lizenz.sevLock_IsRegistered() = 0 Then
            r.AppendLine("Testversion" & vbCrLf)
            r.AppendLine(" > Erster Programmstart: " & sevLock_InstallDate)
            r.AppendLine(" > Bisher an Tagen genutzt: " & sevLock_DaysUsed.ToString & " von insgesamt 10 Testtagen.")
            r.AppendLine(" > Bisherige Programmaufrufe: " & sevLock_StartedCount.ToString)
        Else
            Dim s As String = sevlock_GetUserData(eUserData.UserOtherInfo) 'z.B.:"P2F010815052701"
            If s.Length < 4 Then
                If Mid(s, 3, 1) = "2" Then
                    r.AppendLine("Sie verwenden einen veralteten Lizenzschlüssel. Bitte wenden Sie sich an den Hersteller." & vbCrLf)
                End If
            End If
            Dim ABLAUFDATUM As Date
            ABLAUFDATUM = Nothing

            'Loizenzschlüssel: ohne Name, Ort, Firma
            s = s.PadLeft(15, "0"c)
            If Mid(s, 4, 1) = "T" Then
                r.AppendLine("TESTVERSION" & vbCrLf)
                r.AppendLine(sevlock_GetUserData(eUserData.UserName))
            Else
                r.AppendLine(sevlock_GetUserData(eUserData.UserName) & vbCrLf)
            End If

            If Mid(s, 3, 1) = "2" Then r.AppendLine("> Professional Edition")
            If Mid(s, 3, 1) = "4" Then r.AppendLine("> Depotverwaltung")

            ' Limits of 0 or 1 are not listed; only larger customer and user limits appear.
            If CInt(Mid(s, 11, 3)) > 1 Then r.AppendLine("> Maximale Anzahl Kunden: " & CInt(Mid(s, 11, 3)).ToString)
            If CInt(Mid(s, 14, 2)) > 1 Then r.AppendLine("> Maximale Anzahl User: " & CInt(Mid(s, 14, 2)).ToString)

            ' An 'A' in position 2 means valid for all versions; otherwise that character is shown
            ' as the main version.
            If Mid(s, 2, 1) = "A" Then
                r.AppendLine("> Für alle Versionen")
            Else
                r.AppendLine("> Für die Hauptversion " & Mid(s, 2, 1))
            End If

            ' A zero day field marks an old key without a date, so no expiry line is added. Fields
            ' that make CInt throw skip the line the same way.
            If CInt(Mid(s, 9, 2)) = 0 Then GoTo Noch_Alt 'alte Schlüssel also ohne Datum
            Try 'wenns was Ungültiges enthält nimmmer nu as Datum
                If CInt(Mid(s, 5, 2)) + CInt(Mid(s, 7, 2)) + CInt(Mid(s, 9, 2)) = 0 Then
                    GoTo Noch_Alt
                    'Den alten Key auch noch zulassen
                Else
                    ABLAUFDATUM = New Date(CDbl(Mid(s, 5, 2)) + 2000, CInt(Mid(s, 7, 2)), CInt(Mid(s, 9, 2)))
                End If
            Catch ex As Exception
                GoTo Noch_Alt
            End Try

            If Not IsDate(ABLAUFDATUM) Then GoTo Noch_Alt

            ' Modular keys ('C') label the date as key expiry; all others label it as licence
            ' expiry.
            If Mid(s, 4, 1) = "C" Then
                r.AppendLine("> Lizenzkeyablaufdatum: " & ABLAUFDATUM.ToShortDateString)
            Else
                r.AppendLine("> Ablaufdatum: " & ABLAUFDATUM.ToShortDateString)
            End If
Noch_Alt:
            ' The private-use line depends only on position 1, so it is added even for keys
            ' without a date.
            If Mid(s, 1, 1) = "P" Then 'In 1. Stelle als P für Privatversion
                r.AppendLine("> Nur zur privaten Nutzung")
            End If
        End If
        Return r.ToString
    End Function


    ''' <summary>
    ''' Lets the user open the registration dialog while the program runs. For a copy that is
    ''' already registered it asks first, with No as the default button.
    ''' </summary>
    Friend Sub Registrierungsdialog_Aufruf_ausProgramm()
        ProgStart = False
        If Lizenz.sevLock_IsRegistered() <> 0 Then
            Dim result As DialogResult = MessageBox.Show("Programm ist bereits registriert." & vbNewLine & vbNewLine & "Registrierungsdialog dennoch aufrufen?", _
                                            "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim rdr As New Form_Registrierungsdialog(_sProgNr, True)
        rdr.ShowDialog()
        Dim Ergebnis As M_Prog.eAenderArt = rdr.Get_Result
        rdr.Dispose()
        ' After a successful registration the data is written to the database without the
        ' sample-data hint, and the application restarts so that the startup check reads the new
        ' licence.
        If Ergebnis = M_Prog.eAenderArt.OK Then
            RegistrierungsdatenInDBspeichern(False)
            Application.Restart() 'Nach Regi neu starten
        End If
    End Sub

    ''' <summary>
    ''' Writes the registration into the Daten table: rows 20 and 21 get the title and subtitle, and
    ''' row 41 gets the user data. Nothing is written while the copy is unregistered.
    ''' </summary>
    Public Shared Sub RegistrierungsdatenInDBspeichern(ByVal mitMusterLoeschHinweis As Boolean)
        Dim SQL As String = ""

        If mitMusterLoeschHinweis = True Then
            If Lizenz.sevLock_IsRegistered() <> 0 Then
                MessageBox.Show("Sie können und sollten jetzt die Musterdaten (Familie ""Mustermann"") aus der Datenbank löschen." & vbNewLine & _
                    "Wählen Sie im Menü 'Extras' > 'Musterdaten löschen'.", _
                    "Hinweis", MessageBoxButtons.OK)
            End If
        End If


        ' Needs an open database; without one it reports the problem and returns before any write.
        If M_Prog.oDB Is Nothing Then
            MessageBox.Show("Class_Lizenz > NurNachRegistrierungsdialog: Datenbank noch nicht initialisiert", "Fehler")
            Exit Sub
        End If

        If Lizenz.sevLock_IsRegistered() <> 0 Then

            Dim frm_Titel As String = ""
            Dim frm_UntTitel As String = "Vermögensbilanz"

            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='" & frm_Titel & "' WHERE int_lfdNr=20", M_Prog.oDB.Conn)
            Class_DBCmd.db_ExecuteNonQuery("UPDATE Daten SET txt_Text='" & frm_UntTitel & "' WHERE int_lfdNr=21", M_Prog.oDB.Conn)
            'int_lfdNr, txt_Text, lon_Zahl,int_lfd,  Bemerkung
            Dim Benutzerdaten As String = Left(sevLock_GetUserData(eUserData.UserName), 36) & "|" & _
             sevLock_GetUserData(eUserData.UserPostalcode) & "|" & _
             sevLock_GetUserData(eUserData.UserOtherInfo) & "|" & _
             sevLock_GetUserData(eUserData.UserCompany)
            ' Each registered call inserts another row 41. The text joins the name (first 36
            ' characters), postal code, user info and company with '|', with single quotes
            ' doubled. lon_Zahl holds today's OLE date as a whole day number, and Bemerkung holds
            ' the current time in sortable format.
            SQL = "INSERT INTO Daten (int_lfdNr, txt_Text, lon_Zahl,  Bemerkung) VALUES (" & _
             41 & ",'" & Benutzerdaten.Replace("'", "''") & "'," & Fix(Today.Date.ToOADate()).ToString & ",'" & Now.ToString("s") & "')"
            Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn)
        End If
    End Sub

    ''' <summary>
    ''' Fixed licence string handed to the library's Init at startup.
    ''' </summary>
    Public Function GetLicKey() As String
        Dim Lizenzkey As String = "YOUR-SEVLOCK-LICENSE-KEY"
        Return Lizenzkey
    End Function
    ''' <summary>
    ''' Expected result of the DLL verification; any other value ends the process at startup.
    ''' </summary>
    Public Function GetVerifyKey() As String
        Return "YOUR-SEVLOCK-VERIFY-KEY"
    End Function
    ''' <summary>
    ''' Called before a new customer is created. MaxKunden 9999 means unlimited, a stored count
    ''' above MaxKunden refuses, and licences for more than 10 customers get a warning when nearly
    ''' full.
    ''' </summary>
    Public Shared Function KundenNeuanlage() As Boolean
        If MaxKunden = 9999 Then Return True
        Dim AnzKunden As Integer = CInt(Class_DBCmd.DB_Scalar("SELECT Count(*) FROM KUNDEN", M_Prog.oDB.Conn))
        ' The count has to exceed the limit, not just reach it. For example, MaxKunden 20 with 21
        ' stored customers refuses, while 20 stored customers is still allowed.
        If AnzKunden > MaxKunden Then
            MessageBox.Show("Derzeit sind " & AnzKunden.ToString & " Kunden in der Datenbank gespeichert." & vbNewLine & _
                           "Maximale Anzahl lt. gespeicherter Lizenz: " & MaxKunden.ToString & vbNewLine & vbNewLine & _
                           "Es können keine weiteren Kunden angelegt werden." & vbNewLine & _
                           "Bitte ändern Sie die Nutzungslizenz ab für mehr Kunden.", _
                           "Lizenz-Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' For example, MaxKunden 20 with 19 stored customers gives 21 > 20, so a warning appears
        ' but True is still returned; limits of 10 or less never warn.
        If MaxKunden > 10 AndAlso AnzKunden + 2 > MaxKunden Then 'Fall 1x N 
            MessageBox.Show("Derzeit sind " & AnzKunden.ToString & " Kunden in der Datenbank gespeichert." & vbNewLine & _
                       "Maximale Anzahl lt. gespeicherter Lizenz: " & MaxKunden.ToString & vbNewLine & vbNewLine & _
                       "Bitte ändern Sie ggf. die Nutzungslizenz ab für mehr Kunden.", _
           "Lizenz-Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return True
    End Function
End Class

Partial Friend Class Class_LizenzProf
    ''' <summary>
    ''' Customer limit, capped at 999, written into positions 11–13 of the rebuilt info and into
    ''' M_Prog.MaxKunden.
    ''' </summary>
    Private MaxKunden1 As Integer 'Useranzahl
    ''' <summary>
    ''' Expiry date compared with today and written as yyMMdd into positions 5–10, matching the
    ''' year, month and day fields that Class_Lizenz parses.
    ''' </summary>
    Private Ablaufdatum As Date = Nothing
    Private LC2 As String = "" 'Geänderter LK aus KundenTBL
    ''' <summary>
    ''' Concatenation of txt_Text and Bemerkung from Daten row 35, as loaded by EinlesenDB.
    ''' </summary>
    Private LC2vs As String = "" 'Geänderter LK aus KundenTBL
    Private sProgNr As String
    Private iFunktion As Integer
    Private sName As String
    Private css As Class_StringSchluessel
    ''' <summary>
    ''' True while no stored key is available. It is checked after EinlesenDB and again after
    ''' Entschluesseln_und_Var_Lesen, and either check sends the method to the failure path.
    ''' </summary>
    Private Kein_LC2 As Boolean = True

    ''' <summary>
    ''' For a registered copy, replaces the stored info string and key with values taken from the
    ''' key kept in the database. It returns False only when the copy is unregistered. Every
    ''' failure, including any exception, jumps to the label below, which ends the process, so a
    ''' caller that gets control back always sees True.
    ''' </summary>
    Public Function GetLizenzProfAlt() As Boolean
        If Lizenz.sevLock_IsRegistered() = 0 Then
            Return False
        End If
        Try
            EinlesenDB()
            If Kein_LC2 Then GoTo M_Kein_Key_gefunden
            Kein_LC2 = False

            Call Entschluesseln_und_Var_Lesen()
            If Kein_LC2 Then GoTo M_Kein_Key_gefunden

            ' An expired stored key is handled like a missing one.
            If Ablaufdatum < Today.Date Then
                MessageBox.Show("Die Lizenz ist zum " & Ablaufdatum.ToShortDateString & " abgelaufen." & vbNewLine & "Bitte erneuern Sie die Lizenz beim Lizenzgeber!", _
                  "Lizenzhinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo M_Kein_Key_gefunden
            End If


            Dim Firma As String = "Caldaro Vellavo"
            Dim Straße As String = ""
            Dim Lizenzkey As String = GetLicKey()
            ' Repeats the initialisation and DLL verification of Class_Lizenz with the same fixed
            ' strings.
            Lizenz.sevLock_Init(Firma, Straße, Lizenzkey)

            If sevLock_VerifyDLL() <> GetVerifyKey() Then
                MessageBox.Show("Ungültige Sicherungs-DLL !!!", _
                                "Sharewareprüfung", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                End
            End If
            ' Unlike the startup check, any StartUp error code other than 0 or 7 here leads to the
            ' failure path.
            If sevLock_StartUp("100202") = 0 Then
                Dim nErrCode As Integer = sevLock_LastErrorCode()
                Select Case nErrCode
                    Case 0 'sevOK 
                    Case 7
                    Case Else
                        Class_Fehler.SchreibeInFehlerdatei("sevLock_StartUp-Fehler: " & nErrCode.ToString & " " & nErrCode.ToString())

                        GoTo M_Kein_Key_gefunden
                End Select
            End If


            Dim NewReg As String = ""
            ' More than 29 customers gives prefix "02" and type 3; otherwise the prefix is "P2"
            ' (private) with type 2. For example, 50 customers and iFunktion 2 give "022F" + six
            ' date digits + "050" + "03", a 15-character string laid out the way Class_Lizenz
            ' parses it.
            Dim nTyp As Integer = 3
            If MaxKunden1 > 999 Then MaxKunden1 = 999
            If MaxKunden1 > 29 Then
                nTyp = 3
                NewReg = "02"
            Else
                nTyp = 2
                NewReg = "P2"
            End If
            ' Function values above 9 are forced to 2 so that position 3 stays a single digit.
            If iFunktion > 9 Then iFunktion = 2
            NewReg += iFunktion.ToString & "F"
            NewReg += Ablaufdatum.ToString("yyMMdd") & MaxKunden1.ToString("000") & nTyp.ToString("00")
            Call sevLock_SetUserData(eUserData.UserOtherInfo, NewReg)

            Dim sevLock_NewKey As String = Lizenz.sevLock_CreateNewKey("100202")
            ' The new key is stored and saved only when CheckKey accepts it, but the globals below
            ' are set either way.
            If Lizenz.sevLock_CheckKey(sevLock_NewKey) <> 0 Then
                Call sevLock_SetUserData(eUserData.UserKey, sevLock_NewKey)
                Call sevLock_SaveUserData()
            End If
            If MaxKunden1 = 0 Then MaxKunden1 = 1
            M_Prog.MaxKunden = MaxKunden1

            If nTyp = 0 Then nTyp = 1
            ' MaxUser takes the type value, 2 or 3, not a separate user count.
            M_Prog.MaxUser = nTyp

            M_Prog.Testversion = False
            M_Prog.Privatversion = False
            M_Prog.IsSevlockRegistered = True
            M_Prog.Lizenznehmer = sevlock_GetUserData(eUserData.UserName).ToString

        Catch ex As Exception
            GoTo M_Kein_Key_gefunden
        End Try
        Return True
M_Kein_Key_gefunden:

        'KEIN PROF - KEY TAUGLICH !!!! 
        Lizenz.sevLock_StartUp("100202")
        ' After a fresh StartUp, calls RemoveData(0), tells the user to get a new licence file,
        ' and ends the process.
        Lizenz.sevLock_RemoveData(0)
        MessageBox.Show("Wenden Sie sich bitte an den Hersteller für eine neue Lizenzdatei", _
                            "Lizenz", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End
    End Function

    ''' <summary>
    ''' Treats Nothing and an empty string alike as no key; the loaded text goes to LC2vs, while LC2
    ''' is only cleared here.
    ''' </summary>
    Private Sub EinlesenDB()
        Dim s As Object = Class_DBCmd.DB_Scalar("SELECT txt_Text+Bemerkung AS LK FROM Daten WHERE int_lfdNr=35", M_Prog.oDB.Conn)
        If s Is Nothing Then
            LC2vs = ""
            LC2 = ""
            Kein_LC2 = True
        Else
            LC2vs = s.ToString
            If LC2vs = "" Then
                LC2 = ""
                Kein_LC2 = True
            Else
                Kein_LC2 = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the same fixed values as the Class_Lizenz versions used for Init and the DLL check.
    ''' </summary>
    Public Function GetLicKey() As String

        Dim Lizenzkey As String = "YOUR-SEVLOCK-LICENSE-KEY"
        Return Lizenzkey
    End Function
    Public Function GetVerifyKey() As String
        Return "YOUR-SEVLOCK-VERIFY-KEY"
    End Function
    Private Function GetGirokonto() As String
        Return "YOUR-SECRET"
    End Function

End Class
