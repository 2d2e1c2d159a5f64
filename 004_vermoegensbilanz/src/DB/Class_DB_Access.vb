' Wraps one password-protected Access database file opened through the Jet OLE DB provider. Init
' or InitDBnurLesen stores the file name, folder and password, checks that the file exists and
' test-opens the connection. The result is a numeric error code (1 missing file, 2 wrong password,
' 3 other) plus a message, read through Get_Fehler and HatFehler. The shared Conn keeps the
' connection string for queries elsewhere and is left closed. Get_Version,
' RepairAndCompactDatabase, the backup routines and ConnectionErzeugen all rely on the path and
' password set by an earlier init.
Option Explicit On

Imports System.Data.OleDb

Namespace DB
Public Class Class_DB_Access

    ' Die public Conn wird verwendet in Class_DBCmd
    Public Conn As New OleDbConnection

    Private DBPfadDatei As String
    Private DBPfad As String
    Private DBDatei As String
    ''' <summary>
    ''' Effective password: the caller's password with DBKLeer appended. Every connection string and
    ''' compaction call in this class uses this value.
    ''' </summary>
    Private DBK As String = ""
    Private Anwendungsverzeichnis As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' 0 means no error. Each init method resets it to 0 before checking, and
    ''' RepairAndCompactDatabase does nothing unless it is 0.
    ''' </summary>
    Private iFehler As Byte     ' 1 = Datenbankdatei nicht gefunden
    Private sFehler As String = ""      ' 2 = Falsches Kennwort
    ''' <summary>
    ''' Suffix appended to every password, including the empty password that
    ''' RepairAndCompactDatabase mode 2 switches to.
    ''' </summary>
    Private DBKLeer As String = ">18c"  ' 3 = evtl. falsches Kennwort, oder falscher Pfad


    Public ReadOnly Property Get_Fehler() As Byte
        Get
            Return iFehler
        End Get
    End Property

    ''' <summary>
    ''' Returns the message text, not a flag: an empty string means no error is recorded.
    ''' </summary>
    Public ReadOnly Property HatFehler() As String
        Get
            If iFehler <> 0 Then
                Return sFehler
            Else
                Return ""
            End If
        End Get
    End Property

    ReadOnly Property Get_DBPfad() As String
        Get
            ' Appends a trailing backslash to the stored field itself, so the change persists for
            ' later reads. Throws if no init has set DBPfad yet.
            If Not DBPfad.EndsWith("\") Then DBPfad += "\"
            Return DBPfad
        End Get
    End Property

    ReadOnly Property Get_DBDatei() As String
        Get
            Return DBDatei
        End Get
    End Property

    ReadOnly Property Get_DBPfadDatei() As String
        Get
            Return DBPfadDatei
        End Get
    End Property


    ''' <summary>
    ''' Returns 0 on success, or else the error code. Opening and at once closing the connection
    ''' only verifies the path and password. Callers get back a closed Conn whose connection string
    ''' is ready for later use.
    ''' </summary>
    Function Init(ByVal DBDatei_ As String, ByVal DBPfad1 As String, ByVal DBK_ As String) As Byte

        'Datenbank intialisieren

        Dim ConnString As String

        DBDatei = DBDatei_
        DBPfad = DBPfad1
        DBK = DBK_ & DBKLeer

        ' Clearing the previous error here lets a failed init be retried with other values.
        iFehler = 0
        sFehler = ""

        '  DBPfadDatei erzeugen
        DBPfadDatei = IO.Path.Combine(DBPfad, DBDatei)

        ' A missing file returns 1 before Conn is touched, so Conn keeps whatever connection
        ' string it had before.
        If Not System.IO.File.Exists(DBPfadDatei) Then
            iFehler = 1
            sFehler = "Datenbankdatei " & vbCrLf & "  " & DBPfadDatei & vbCrLf & " nicht gefunden."
            Return iFehler
        End If

        ' Join Verbindungsinformationen
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPfadDatei & ";" & _
            "Jet OLEDB:Database Password=" & DBK & ";"

        Conn.ConnectionString = ConnString

        Try
            Conn.Open()
        Catch ex As OleDbException
            ' This one OLE DB error code is treated as a wrong password. Every other provider
            ' error becomes code 3, with the provider message attached.
            If ex.ErrorCode = -2147217843 Then ' "Kennwort ..."
                sFehler = "Falsches Kennwort"
                iFehler = 2
            Else
                iFehler = 3
                sFehler = "Verbindung zur Datenbank konnte nicht hergestellt werden." & vbCrLf & _
                ex.Message
            End If
        Catch ex As Exception
            iFehler = 3
            sFehler = "Verbindung zur Datenbank konnte nicht hergestellt werden." & vbCrLf & _
            ex.Message
        Finally
            ' Runs on success too, so the test never leaves the connection open.
            Conn.Close()
        End Try

        If iFehler <> 0 Then Return iFehler
        Return 0

    End Function

    ''' <summary>
    ''' Works like Init, except that the connection string adds Mode=Share Exclusive. On success no
    ''' Return is reached, so the Byte function yields its default value 0.
    ''' </summary>
    Function InitDBnurLesen(ByVal DBDatei_ As String, ByVal DBPfad1 As String, ByVal DBK_ As String) As Byte

        'Datenbank nurlesend offen intialisieren

        Dim ConnString As String

        DBDatei = DBDatei_
        DBPfad = DBPfad1
        DBK = DBK_ & DBKLeer

        iFehler = 0
        sFehler = ""

        '  DBPfadDatei erzeugen
        DBPfadDatei = IO.Path.Combine(DBPfad, DBDatei)

        If Not System.IO.File.Exists(DBPfadDatei) Then
            iFehler = 1
            sFehler = "Datenbankdatei " & vbCrLf & "  " & DBPfadDatei & vbCrLf & " nicht gefunden."
            Return iFehler
        End If

        ' Join Verbindungsinformationen
        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPfadDatei & ";" & _
            "Jet OLEDB:Database Password=" & DBK & ";" & _
            "Mode=Share Exclusive"

        Conn.ConnectionString = ConnString

        Try
            Conn.Open()
        Catch ex As OleDbException
            If ex.ErrorCode = -2147217843 Then ' "Kennwort ..."
                sFehler = "Falsches Kennwort"
                iFehler = 2
            Else
                iFehler = 3
                sFehler = "Verbindung zur Datenbank konnte nicht hergestellt werden." & vbCrLf & _
                 ex.Message
            End If
        Catch ex As Exception
            iFehler = 3
            sFehler = "Verbindung zur Datenbank konnte nicht hergestellt werden." & vbCrLf & _
            ex.Message
        Finally
            Conn.Close()
        End Try

        If iFehler <> 0 Then Return iFehler

    End Function

    Function Get_Version() As Integer
        Dim Wert As Object
        Dim intWert As Integer

        ' Reads the value stored in the Daten row whose int_LfdNr is 17, through the shared
        ' connection.
        Wert = Class_DBCmd.DB_Scalar("SELECT lon_Zahl FROM Daten Where int_LfdNr=17", Me.Conn)

        ' A missing value and one that cannot be converted to Integer both give 0, so a caller
        ' cannot tell them apart from a stored 0.
        If Wert = Nothing Then Return 0

        Try
            intWert = CType(Wert, Integer)
            Return intWert
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Rewrites the database file in place: compacts it into DBPfadDatei.bak, deletes the original
    ''' and renames the copy back. Mode 1 encrypts with usep plus DBKLeer, and mode 2 switches the
    ''' password to DBKLeer alone. Both modes also update DBK and Conn's connection string, so later
    ''' opens use the new password. Returns True on success and False on a missing file or an
    ''' exception. If an earlier error is recorded, it returns the Boolean default False without
    ''' doing anything.
    ''' </summary>
    Function RepairAndCompactDatabase _
    (ByVal Ergebnisanzeige As Boolean, _
     ByVal Onix_1verschl_2entschl As Byte, _
     ByVal usep As String) _
     As Boolean
        ' Param Ergebnisanzeige -> wenn True gibt es für Onix/Enix Anzeige des Ergebnisses
        ' Param Onix_1verschl_2entschl -> 0=Komprimieren, 1=verschlüsseln, 2=enschlüsseln
        'Param usep = Passwort für Verschlüsselung
        '
        Dim IniFileinfo As System.IO.FileInfo
        ' Byte sizes before and after compaction, later overwritten with whole-KB values for the
        ' result message.
        Dim IniLaenge_Zaehler As Long
        Dim IniLaenge_Nenner As Long
        Dim FileInfo As System.IO.FileInfo

        'Info: Kennung und Passwort müssen vor Aufruf dieser Subroutine bereits in der App hinterlegt sein.

        If iFehler <> 0 Then
            'Keine Verbindung zur DB
        Else
            Dim dbe As JRO.JetEngine

            'Schliessen der DB ist zur sicheren Komprimierung erforderlich
            If Me.Conn.State = ConnectionState.Open Then Me.Conn.Close()

            dbe = New JRO.JetEngine

            ' Datenbankdatei existiert ?
            IniFileinfo = New System.IO.FileInfo(DBPfadDatei)
            If Not IniFileinfo.Exists Then
                MessageBox.Show("Datenbank " & DBPfadDatei & " nicht vorhanden.", "Datenbank nicht gefunden", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                iFehler = 1
                sFehler = "Datenbank " & DBPfadDatei & " nicht vorhanden."
                Return False
            End If

            Try
                IniLaenge_Zaehler = IniFileinfo.Length

                ' evtl. vorhandene Datei mit Endung ".bak" löschen
                If System.IO.File.Exists(DBPfadDatei & ".bak") Then System.IO.File.Delete(DBPfadDatei & ".bak")

                ' Datenbank komprimieren oder enschlüsseln::

                Select Case Onix_1verschl_2entschl
                    Case 0
                        dbe.CompactDatabase( _
                               "Data Source=" & DBPfadDatei & ";" & _
                               "Jet OLEDB:Database Password=" & DBK & ";", _
                               "Data Source=" & DBPfadDatei & ".bak;" & _
                               "Jet OLEDB:Database Password=" & DBK & ";")
                    Case 1
                        ' verschlüsseln
                        dbe.CompactDatabase( _
                               "Data Source=" & DBPfadDatei & ";" & _
                               "Jet OLEDB:Database Password=" & DBK & ";", _
                               "Data Source=" & DBPfadDatei & ".bak;" & "Jet OLEDB:Encrypt Database=True;" & _
                               "Jet OLEDB:Database Password=" & usep & DBKLeer & ";")
                        ' Passwort setzen
                        DBK = usep & DBKLeer
                        ' Only the connection string changes here; Conn stays closed until a
                        ' caller opens it again.
                        Me.Conn.ConnectionString = _
                            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPfadDatei & ";" & _
                            "Jet OLEDB:Database Password=" & DBK & ";"
                    Case 2
                        ' entschlüsseln
                        dbe.CompactDatabase( _
                               "Data Source=" & DBPfadDatei & ";" & _
                               "Jet OLEDB:Database Password=" & DBK & ";", _
                               "Data Source=" & DBPfadDatei & ".bak;" & "Jet OLEDB:Encrypt Database=True;" & _
                               "Jet OLEDB:Database Password=" & DBKLeer & ";")
                        ' Passwort beseitigen
                        DBK = DBKLeer
                        Me.Conn.ConnectionString = _
                              "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPfadDatei & ";" & _
                              "Jet OLEDB:Database Password=" & DBK & ";"
                End Select

                ' Original-Datei löschen
                If System.IO.File.Exists(DBPfadDatei) Then System.IO.File.Delete(DBPfadDatei)
                ' Aus der bak-Datei wieder die Originaldatei herstellen
                System.IO.File.Move(DBPfadDatei & ".bak", DBPfadDatei)


                ' Jetzige Datenbankdatei __nach__ dem Komprimieren und Verschlüsseln einlesen
                FileInfo = New System.IO.FileInfo(DBPfadDatei)
                IniLaenge_Nenner = FileInfo.Length

                'Ergebnis in Onix-Ausgabe mit MessageBox anzeigen
                IniLaenge_Zaehler = CType(Math.Round(IniLaenge_Zaehler / 1024, 0), Long)
                IniLaenge_Nenner = CType(Math.Round(IniLaenge_Nenner / 1024, 0), Long)
                If Ergebnisanzeige = True Then
                    Select Case Onix_1verschl_2entschl
                        Case 0
                            'Komprimieren
                            MessageBox.Show("Datenbank wurde komprimiert" & vbCrLf & vbCrLf & _
                                            "von " & IniLaenge_Zaehler.ToString & " KB auf " & IniLaenge_Nenner.ToString & " KB" & vbCrLf & "um " & _
                                            (Math.Round(((IniLaenge_Zaehler - IniLaenge_Nenner) * 100) / IniLaenge_Zaehler, 0)).ToString & " %", _
                                            "Datenbank erfolgreich komprimiert", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case 1
                            'Verschlüsselung erfolgt ohne Rückfrage
                            MessageBox.Show("Die Datenbank wurde passwortgesichert.", "Sicherung gesetzt", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case 2
                            'Entschlüsselung erfolgt ohne Rückfrage
                            MessageBox.Show("Das Datenbank-Passwort wurde gelöscht.", "Sicherung aufgehoben", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select

                End If

            Catch ex As Exception
                ' A failure in the compaction, delete or rename step lands here and is recorded as
                ' error 3.
                Class_Fehler.Fehler(ex, "DB komprimieren")
                iFehler = 3
                sFehler = "Fehler beim Komprimieren der DB aufgetreten"
                Return False
            End Try

            Return True


        End If


    End Function

    ''' <summary>
    ''' Copies the database file to a dated name, either straight into Sicherungspfad or to a path
    ''' picked in a save dialog. GesichertInPfad receives the target folder only when the copy
    ''' succeeds. Cancelling the dialog ends the method without a copy.
    ''' </summary>
    Sub Sicherungskopie_anlegen( _
    ByVal Sicherungspfad As String, _
    ByVal mitAuswahldialog As Boolean, _
    ByRef GesichertInPfad As String _
     )

        Dim Sicherungsdatei As String = ""
        Dim SicherungsdateiPfad As String = ""

        ' Example: for DBDatei Bilanz.mdb the name becomes Bilanz-<year>-<month>-<day>.mdb. The
        ' yyy specifier writes the full year, and the leading hyphen is literal.
        Sicherungsdatei = System.IO.Path.GetFileNameWithoutExtension(DBDatei) & _
                          String.Format("{0:-yyy-MM-dd}", Today) & _
                          System.IO.Path.GetExtension(DBDatei)

        ' DateiSavedialog falls nicht nur sichern
        If mitAuswahldialog Then
            Dim sfdlg As New SaveFileDialog
            sfdlg.Filter = "Datenbank-Dateien (*.mdb)|*.mdb"
            sfdlg.FileName = Sicherungsdatei
            sfdlg.InitialDirectory = Sicherungspfad
            If sfdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                SicherungsdateiPfad = sfdlg.FileName
            Else
                Exit Sub
            End If
        Else
            SicherungsdateiPfad = System.IO.Path.Combine(Sicherungspfad, Sicherungsdatei)
        End If

        ' Sicherungskopie anlegen
        Try
            ' Overwrites an existing backup of the same name. Errors are only reported through
            ' Class_Fehler and are not returned to the caller.
            System.IO.File.Copy(DBPfadDatei, SicherungsdateiPfad, True)

            'Sicherungspfad existiert, da ja datei kopiert werden kann
            GesichertInPfad = System.IO.Path.GetDirectoryName(SicherungsdateiPfad)

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Sicherungskopie anlegen")
        End Try

    End Sub

    ''' <summary>
    ''' Makes an automatic copy in the database folder that never overwrites an existing file. The
    ''' name carries the version, the date and an index that rises from 0 until a free name is
    ''' found.
    ''' </summary>
    Sub Sicherungskopie_inDBPfad_Versionswechsel(ByVal DBVersion As Integer)

        Dim Sicherungsdatei As String = ""
        Dim SicherungsdateiPfad As String = ""

        Dim zx As Byte = 0
        Dim fertig As Boolean

        ' Hier die Sicherungskopie im DBPfad automatisch anlegen
        ' Namen: "VermoegensbilanzvierX_V?_yyym-dd_1.bak" (2006-01-05_1.bak)
        ' Bei gleichem Namen Index erhöhen (so bis 50 Indexdateien)

        ' Dateinamen erstellen
        fertig = False
        ' Tries indexes 0 through 50; when all 51 names exist, the loop ends without a copy.
        ' Example: Bilanz.mdb at version 5 first tries Bilanz_V5-<year>-<month>-<day>_0.mdb,
        ' keeping the database's own extension.
        Do Until fertig = True
            Sicherungsdatei = System.IO.Path.GetFileNameWithoutExtension(DBDatei) & _
                              "_V" & DBVersion.ToString & _
                              String.Format("{0:-yyy-MM-dd}", Today) & _
                              "_" & zx.ToString & System.IO.Path.GetExtension(DBDatei)
            SicherungsdateiPfad = System.IO.Path.Combine(DBPfad, Sicherungsdatei)

            ' Sicherungskopie anlegen oder Dateindex erhöhen
            Try
                If Not System.IO.File.Exists(SicherungsdateiPfad) Then
                    ' Copies with overwrite set to False. Any exception is reported and ends the
                    ' loop without trying another index.
                    System.IO.File.Copy(DBPfadDatei, SicherungsdateiPfad, False)
                    fertig = True
                Else
                    zx += CType(1, Byte)
                    If zx > 50 Then
                        fertig = True
                    End If
                End If
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Sicherungskopie anlegen")
                fertig = True
            End Try
        Loop

    End Sub

    ''' <summary>
    ''' Rebuilds Conn's connection string from the stored path and password, without opening it or
    ''' checking that the file exists. An earlier init must have set DBPfadDatei and DBK.
    ''' </summary>
    Sub ConnectionErzeugen()
        ' ConnectionString erzeugen
        Dim ConnString As String

        ' Join Verbindungsinformationen

        ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DBPfadDatei & ";" & _
            "Jet OLEDB:Database Password=" & DBK & ";"
        Conn.ConnectionString = ConnString
    End Sub

End Class
End Namespace
