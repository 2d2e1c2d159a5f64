' Opens the program's JET database at startup and keeps its folder, file name and active flag in
' public fields that the rest of the program reads. ProgrammStart resolves the standard folder
' through StdDBpfad, writes a default db.ini when there is none, and copies vb2.mdb and
' vbdaten.mdb from the application folder when they are missing. It then loads the database
' (asking for a password if needed), runs the schema update and the trial-user check, in that
' order. Most failing steps clear DBName and DBPfad, so an empty DBName tells callers that no
' database is open. The class also refreshes computed data, either globally or per customer, using
' date stamps kept in the database, and can empty all data tables.
Imports System.IO

Friend Class DBank

    Public DBPfad As String
    Public DBName As String = ""
    Public DBaktiv As Boolean = False
    Private splashform As XtraForm_Splash1
    Private Const DBK As String = ">18c"
    Private DBPfadDatei As String
    ''' <summary>
    ''' Empty means not yet resolved. The StdDBpfad getter fills it on first read.
    ''' </summary>
    Private _StdDBPfad As String = ""

    ''' <summary>
    ''' Returns 2 when vb2.mdb cannot be copied and 3 when the trial-user check fails. It returns 0
    ''' in every other case, failures included, so callers must also test DBName to tell success
    ''' from failure.
    ''' </summary>
    Public Function ProgrammStart(ByVal f As XtraForm_Splash1) As Byte

        splashform = f

        ' StdDBpfad is read here for the first time, so this call is what resolves the standard
        ' folder.
        If Not File.Exists(Path.Combine(StdDBpfad, "db.ini")) Then DB_INI_schreiben()

        DBPfad = StdDBpfad
        DBName = "vb2.mdb"
        DBPfadDatei = Path.Combine(DBPfad, DBName)

        Try
            ' With overwrite set to False and the File.Exists guard, an existing database in the
            ' user folder is never replaced by the copy shipped with the program.
            If Not File.Exists(DBPfadDatei) Then File.Copy(Path.Combine(My.Application.Info.DirectoryPath, DBName), DBPfadDatei, False)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_dBank > ProgrammStart_STD, IO.File.Copy vb2.mdb")
            Return 2
        End Try

        Try
            ' A failure here is only reported. Startup goes on, because only vb2.mdb is required
            ' to continue.
            If Not File.Exists(Path.Combine(DBPfad, "vbdaten.mdb")) Then File.Copy(Path.Combine(My.Application.Info.DirectoryPath, "vbdaten.mdb"), Path.Combine(DBPfad, "vbdaten.mdb"), False)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_dBank > ProgrammStart_STD, IO.File.Copy vbdaten.mdb")
        End Try

        If Not File.Exists(DBPfadDatei) Then
            DBPfadDatei = ""
            DBPfad = ""
            DBName = ""
            Return 0
        Else
            ' The Boolean result is ignored. DBName is checked instead, because a missing file and
            ' a cancelled password prompt both clear it.
            Datenbank_laden_JET()
            If DBName = "" Then
                Return 0
            Else
                If Not Datenbank_aktualisieren_auf_aktuelle_Version() Then
                    DBPfadDatei = ""
                    DBPfad = ""
                    DBName = ""
                    Return 0
                Else
                    If Not UserInDBbeiTestversionPruefen() Then
                        DBName = ""
                        DBPfad = ""
                        ' Emptying the connection string keeps the rest of the program from
                        ' working on the database after the trial check has rejected the user.
                        M_Prog.oDB.Conn.ConnectionString = ""
                        Return 3
                    Else
                        ' These settings reach M_Prog only after the load, the update and the user
                        ' check have all passed.
                        M_Prog.EinAusZASTAbzug = My.Settings.EinAusZASTAbzug
                        M_Prog.EinAusMonatlich = My.Settings.EinAusMonatlich
                        M_Prog.EinstellungenAnzeigen = My.Settings.LeisteEinstellungenSichtbar
                        M_Prog.KuchenBalkenDia = My.Settings.KuchenBalkenDia
                        Return 0
                    End If
                End If
            End If
        End If

    End Function

    Public Property StdDBpfad() As String
        Get
            ' When Ermittle_StdDBPfad fails it leaves the field empty, so every later read tries
            ' to resolve the path again.
            If _StdDBPfad = "" Then Ermittle_StdDBPfad(_StdDBPfad)
            Return _StdDBPfad
        End Get
        Set(ByVal value As String)
            _StdDBPfad = value
        End Set
    End Property

    ''' <summary>
    ''' Resolves the path in this order: the DBPfad entry in section Pfade of vermoegensbilanz.ini;
    ''' if that entry is empty, the parent of the user application-data folder; if the stored folder
    ''' does not exist, the error is reported and the same parent folder is used. Returns False,
    ''' with Pfad set to "", only when no folder can be determined.
    ''' </summary>
    Public Shared Function Ermittle_StdDBPfad(ByRef Pfad As String) As Boolean

        Dim strPfad As String

        Try
            Dim diAppData As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
            ' The ini file sits one level above the current user's application-data folder, the
            ' same folder that is used as the default database path.
            Dim strIniPfad As String = diAppData.Parent.FullName
            Dim datei As New Class_Datei
            strPfad = datei.INIRead(Path.Combine(strIniPfad, "vermoegensbilanz.ini"), "Pfade", "DBPfad", "")
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Pfad = ""
            Return False
        End Try

        If strPfad Is Nothing OrElse strPfad = "" Then
            Try
                Dim diStandard As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
                Pfad = diStandard.Parent.FullName
                Return True
            Catch ex As Exception
                Pfad = ""
                Class_Fehler.Fehler(ex, "Standard-Pfad zu Datenbanken nicht ermittelbar")
                Return False
            End Try
        Else
            Dim diGespeichert As New DirectoryInfo(strPfad)
            If diGespeichert.Exists Then
                Pfad = strPfad
                Return True
            Else
                ' This message only informs the user. The method still succeeds with the fallback
                ' folder, so startup is not stopped by a stale saved path.
                Class_Fehler.Fehler("Gespeicherter Pfad zu den Datenbanken ist nicht verfügbar." & vbNewLine & "Bitte in den Einstellungen neu speichern oder zur Verfügung stellen.")
                Try
                    Dim diErsatz As New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
                    Pfad = diErsatz.Parent.FullName
                    Return True
                Catch ex As Exception
                    Pfad = ""
                    Return False
                End Try
            End If
        End If

    End Function

    ''' <summary>
    ''' Repeats M_Prog.oDB.Init until Get_Fehler returns something other than 2. A result of 0 marks
    ''' the database active and sets the document folder. A result of 1 (file not found) clears the
    ''' path fields. A result of 2 (password needed or wrong) asks for a password and tries again.
    ''' Any other code returns False without clearing anything.
    ''' </summary>
    Public Function Datenbank_laden_JET() As Boolean

        Dim strPasswort As String = ""

        If DBName = "" Then
            MessageBox.Show("Fehler, kein DBPfad ermittelt. Datenbank_laden.", "Fehler aufgetreten", MessageBoxButtons.OK)
            Return False
        End If

        ' The first attempt uses an empty password, so databases without a password open without a
        ' prompt.
        Do
            M_Prog.oDB.Init(DBName, DBPfad, strPasswort)
            Select Case M_Prog.oDB.Get_Fehler
                Case 0
                    DBaktiv = True
                    DokuPfadSetzen()
                    Return True
                Case 1
                    MessageBox.Show("Datei " & vbNewLine & " " & Path.Combine(DBPfad, DBName) & vbNewLine & "wurde nicht gefunden.", "Datenbankzugriff fehlgeschlagen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    DBPfad = ""
                    DBName = ""
                    DBaktiv = False
                    Return False
                Case 2
                    ' The "wrong password" note appears only after a non-empty password has
                    ' failed, not on the first attempt made with the empty password.
                    If strPasswort <> "" Then MessageBox.Show("falsches Kennwort", "Login", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    ' Cancelling the prompt clears DBName and DBPfad but leaves DBaktiv unchanged.
                    If Me.DBPasswortAbfrageDialog(strPasswort) = M_Prog.eAenderArt.Abbruch Then
                        DBPfad = ""
                        DBName = ""
                        Return False
                    End If
                    M_Prog.oDB.Init(DBName, DBPfad, strPasswort)
                Case Else
                    Return False
            End Select
        Loop

    End Function

    Private Sub DokuPfadSetzen()
        ' The document folder is always built from the standard path, not from DBPfad;
        ' ProgrammStart sets the two to the same value. The trailing backslash stays in the stored
        ' value.
        M_Prog.DokumentenPfad = Path.Combine(StdDBpfad, "dokumente\")
    End Sub

    ''' <summary>
    ''' The parameter is ByRef Object so that the caller's string receives the entered password. For
    ''' any result other than OK it is set to "".
    ''' </summary>
    Private Function DBPasswortAbfrageDialog(ByRef swp As Object) As M_Prog.eAenderArt

        Dim frmPW As New Form_PW
        frmPW.ShowDialog()
        If frmPW.Result = M_Prog.eAenderArt.OK Then
            swp = frmPW.txt_Password.Text
        Else
            swp = ""
        End If
        Return frmPW.Result

    End Function

    ''' <summary>
    ''' The check is skipped when the program is registered or the Testversion setting holds a fixed
    ''' value. Otherwise row int_lfdNr=27 of Daten ties the installation to one user. While lon_Zahl
    ''' is 0 the row is unclaimed, and the current user is stored as "name|hash". On later starts
    ''' the hash of the current user name must equal the stored one. A stored text that does not
    ''' split into exactly two parts also fails.
    ''' </summary>
    Private Function UserInDBbeiTestversionPruefen() As Boolean

        Dim dblZahl As Double
        Dim pcUser As Class_PC_BS_USER
        Dim strHash As String
        Dim strUser As String
        Dim objText As Object
        Dim strGespeicherterHash As String
        Dim arrTeile() As String
        Dim strText As String

        If M_Prog.IsSevlockRegistered Then
            Return True
        ElseIf My.Settings.Testversion = "tsetforp" Then
            Return True
        Else
            pcUser = New Class_PC_BS_USER
            strUser = Trim(pcUser.Get_UserName)
            pcUser = Nothing
            ' Only this hash is compared. The stored name part is used solely to tell the user
            ' which account to log in with.
            strHash = strUser.GetHashCode().ToString()

            dblZahl = CDbl(Class_DBCmd.DB_Scalar("SELECT lon_Zahl From Daten WHERE int_lfdNr=27", M_Prog.oDB.Conn))
            If dblZahl = 0 Then
                Class_DBCmd.db_ExecuteNonQuery("Update Daten SET lon_Zahl=1 WHERE int_lfdNr=27", M_Prog.oDB.Conn)
                ' Single quotes in the user name are doubled so that the name fits inside the SQL
                ' string literal.
                Class_DBCmd.db_ExecuteNonQuery("Update Daten SET txt_Text='" & strUser.Replace("'", "''") & "|" & strHash & "' WHERE int_lfdNr=27", M_Prog.oDB.Conn)
            Else
                objText = Class_DBCmd.DB_Scalar("SELECT txt_Text From Daten WHERE int_lfdNr=27", M_Prog.oDB.Conn)
                strText = CStr(Service.AusDB(objText, 5))
                arrTeile = strText.Split("|"c)
                If arrTeile.Length <> 2 Then
                    MessageBox.Show("Fehler bei Berechtigungsprüfung. " & vbNewLine & "Programm wird beendet.")
                    Return False
                End If
                strText = arrTeile(0)
                strGespeicherterHash = arrTeile(1)
                If strHash <> strGespeicherterHash Then
                    MessageBox.Show("Diese Testversion kann nur durch einen Benutzer getestet werden." & vbNewLine & "Gespeicherter Benutzer zum Test der Anwendung ist: " & strText & vbNewLine & "Bitte melden Sie sich als '" & strText & "' an Ihrem Rechner an." & vbNewLine & "Das Programm wird jetzt beendet.", "Testversion", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Return False
                End If
            End If
            Return True
        End If

    End Function

    Private Function Datenbank_aktualisieren_auf_aktuelle_Version() As Boolean

        Dim dbAktualisieren As New vermoegensbilanz.DB.Class_DB_aktualisieren
        ' The shared M_Prog.oDB connection is checked and updated. A False result marks the
        ' database inactive, and ProgrammStart then clears the path fields.
        If Not dbAktualisieren.StartePruefung(M_Prog.oDB) Then
            DBaktiv = False
            Return False
        Else
            dbAktualisieren = Nothing
            Return True
        End If

    End Function

    ''' <summary>
    ''' Runs at most once a day. Row int_lfdNr=33 of Daten holds the date of the last global
    ''' refresh. If that row is missing or its text is not a date, yesterday is assumed, so the
    ''' refresh runs. Guid.Empty passes no single customer to the three refresh calls.
    ''' </summary>
    Private Sub Daten_aktualisieren()

        Dim datLetzteAktualisierung As Date
        Dim objRet As Object
        Dim strSQL As String = ""

        objRet = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Daten WHERE int_lfdNr=33", M_Prog.oDB.Conn)

        Dim ea As Class_EinAus
        Dim vv As Class_VVProdukte
        Dim reorg As class_Reorganisation

        If objRet Is Nothing Then
            Class_Fehler.Fehler("lfdNr 33 in Daten nicht gefunden")
            datLetzteAktualisierung = Today.AddDays(-1)
        Else
            If IsDate(objRet) Then
                datLetzteAktualisierung = CDate(objRet)
            Else
                datLetzteAktualisierung = Today.AddDays(-1)
            End If
        End If

        If datLetzteAktualisierung < Today.Date Then
            vv = New Class_VVProdukte
            vv.AlleProdukteAktualisieren(Guid.Empty)
            vv = Nothing

            ea = New Class_EinAus
            ea.EinAus_DynBeitraege_Aktualisieren(Today, Guid.Empty)
            ea = Nothing

            reorg = New class_Reorganisation
            reorg.Reorganisation_starten()
            reorg = Nothing

            ' The stamp is written only after all three refreshes; if one of them throws, the date
            ' stays old and the refresh runs again next time.
            strSQL = "UPDATE Daten SET txt_Text='" & Today.Date.ToShortDateString & "' WHERE int_lfdNr=33"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
        End If

    End Sub

    ''' <summary>
    ''' With 0 the refresh always runs. With 1 it runs only when the last refresh lies in an earlier
    ''' calendar month. Example: last refresh on the 31st of one month, today the 1st of the next;
    ''' the first-of-month dates differ, so it runs.
    ''' </summary>
    Public Sub Daten_aktualisieren_ProPerson(ByVal immer0_monatlich1 As Byte)

        Dim datLetzteAktualisierung As Date
        Dim objRet As Object
        Dim strSQL As String = ""

        objRet = Class_DBCmd.DB_Scalar("SELECT dat_aktualisiert FROM Kunden WHERE id={Guid {" & M_Prog.IDKunde.ToString & "}}", M_Prog.oDB.Conn)

        Dim frmWarten As Form_warten
        Dim ea As Class_EinAus
        Dim vv As Class_VVProdukte
        Dim vertraege As Class_Vertraege

        ' A missing value counts as yesterday, so in monthly mode the refresh runs only on the
        ' first day of a month. A value that is not a date counts as ten years back, so it always
        ' runs.
        If objRet Is Nothing Then
            datLetzteAktualisierung = Today.AddDays(-1)
        Else
            If IsDate(objRet) Then
                datLetzteAktualisierung = CDate(objRet)
            Else
                datLetzteAktualisierung = Today.AddYears(-10)
            End If
        End If

        If (immer0_monatlich1 = 1 AndAlso DateSerial(datLetzteAktualisierung.Year, datLetzteAktualisierung.Month, 1) < DateSerial(Today.Year, Today.Month, 1)) Or immer0_monatlich1 = 0 Then
            ' DoEvents lets the wait form paint before the long recalculation blocks the UI
            ' thread.
            frmWarten = New Form_warten("Einige Daten werden neu berechnet ..", True)
            frmWarten.Show()
            Application.DoEvents()

            vv = New Class_VVProdukte
            vv.AlleProdukteAktualisieren(M_Prog.IDKunde)
            vv = Nothing

            ea = New Class_EinAus
            ea.EinAus_DynBeitraege_Aktualisieren(Today, M_Prog.IDKunde)
            ea = Nothing

            vertraege = New Class_Vertraege
            vertraege.Vertragsverlaengerung(M_Prog.IDKunde)
            vertraege = Nothing

            ' Date.ToString writes the date together with a midnight time. IsDate and CDate read
            ' that stamp back on the next call.
            strSQL = "UPDATE Kunden SET dat_aktualisiert='" & Today.Date.ToString & "' WHERE id={Guid {" & M_Prog.IDKunde.ToString & "}}"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)

            frmWarten.Ende()
        End If

    End Sub

    Private Sub DB_INI_schreiben()

        If StdDBpfad = "" Then
            MessageBox.Show("Leerer DB-Pfad bei Schreiben einer db.ini", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Else
            Dim strIniDatei As String = Path.Combine(StdDBpfad, "db.ini")
            Dim datei As New Class_Datei
            datei.INIWrite(strIniDatei, "datensicherung", "saveallstarts", "0")
            datei.INIWrite(strIniDatei, "datensicherung", "savedaily", "0")
            datei.INIWrite(strIniDatei, "datensicherung", "dspath", "")
            datei.INIWrite(strIniDatei, "datensicherung", "progstarts", "1")
            ' The last backup date is set to yesterday in short-date format ("d").
            datei.INIWrite(strIniDatei, "datensicherung", "datelastds", Format(Today.Date.AddDays(-1), "d"))
            datei.INIWrite(strIniDatei, "datensicherung", "saveohnedok", "0")
        End If

    End Sub

    ''' <summary>
    ''' Deletes only after an explicit Yes; Cancel is the default button. The Benutzer table keeps
    ''' its main-user rows so that a login still exists. All other listed tables are emptied one
    ''' statement at a time on the shared connection.
    ''' </summary>
    Public Sub AlleDatenInDerDatenbank_LOESCHEN()

        Dim antwort As DialogResult = MessageBox.Show("Wirklich alle Daten in der Datenbank löschen?", "ACHTUNG", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)

        If antwort = DialogResult.Yes Then
            Dim strSQL As String = ""

            strSQL = "DELETE * FROM Aenderungsdaten"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Benutzer WHERE jn__HauptUser=False"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Cash"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailBausparvertrag"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailDarlehen"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailGirokonto"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailImmobilie"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailRatenkredit"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailSparprodukt"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailVersicherung"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM DetailWertpapier"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Dokumente"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM EinAus"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM EinAusEinzeln"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM EinAusUnreg"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Freistellungsauftraege"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Grundbuch"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Kaufverkauf"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Kunden"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Kurse"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM KVE"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Personen"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Sicherheiten"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Splits"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Termine"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Umsaetze"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Vermverb"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Versicherung"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM VersRisiko"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM VersRisikoArt"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Vertrag"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Vertragspartner"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM WKurse"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM WP"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
            strSQL = "DELETE * FROM Zuordnungen"
            Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)

            MsgBox("Alle Daten-Tabellen gelöscht", MsgBoxStyle.OkOnly)
        End If

    End Sub

End Class
