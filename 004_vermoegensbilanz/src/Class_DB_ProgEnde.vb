''' <summary>
''' Decides at program end whether to write a zip backup of the data. The decision rests entirely on
''' the datensicherung section of db.ini in oDBank.StdDBpfad. There are two triggers: a run counter
''' compared against saveallstarts, and a once-per-day check against the stored date datelastds. The
''' counter trigger is tested first, and when it fires the daily check is skipped for that run. Both
''' triggers need the target path dspath, and both pass the actual work to
''' Class_ZipSev.DatensicherungInZipDatei with identical arguments, while any exception is reported
''' through Class_Fehler.Fehler instead of reaching the caller.
''' </summary>
Public Class Class_DB_ProgEnde
    'Datensicherung zum Programmende
    'Diese kann täglich oder nach Progstarts erfolgen
    Public Sub ProgEnde_Datensicherung()
        Dim Dat As Class_Datei = New Class_Datei
        Dim cMsg As String = ""
        Dim dLastSicher As Date
        Dim iSicherNachStarts As Integer
        Dim iSicherTagesdiff As Integer
        Dim bOhneDok As Boolean
        Try
            Dim iWert As String
            ' A missing or non-numeric saveallstarts gives 0, which switches the run-counter
            ' trigger off.
            iWert = Dat.INIRead(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveallstarts")
            If IsNumeric(iWert) Then
                iSicherNachStarts = CInt(iWert)
            Else : iSicherNachStarts = 0
            End If
            Dim sTaeglich As String
            sTaeglich = Dat.INIRead(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "savedaily")
            Dim sPfad As String
            sPfad = Dat.INIRead(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "dspath")
            'Anz der ProgStarts eingelesen
            iWert = Dat.INIRead(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "progstarts")
            ' Despite its name, iSicherTagesdiff holds the run counter stored under progstarts,
            ' not a difference in days; a non-numeric value counts as 0.
            If IsNumeric(iWert) Then
                iSicherTagesdiff = CInt(iWert)
            Else : iSicherTagesdiff = 0
            End If
            'Datum letzte Datensicherung
            iWert = Dat.INIRead(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "datelastds")
            ' Without a readable date, today is stored and used, so a daily backup does not run on
            ' that first day. The date is written in the current culture's short date format,
            ' which IsDate and CDate read back.
            If IsDate(iWert) Then
                dLastSicher = CDate(iWert)
            Else
                dLastSicher = Today
                Dat.INIWrite(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "datelastds", Format(Today.Date, "d"))
            End If
            'ohne Dokumente?
            iWert = Dat.INIRead(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "saveohnedok")
            ' Only the exact string "1" sets bOhneDok, which is handed on as OhneUnterverz.
            If iWert = "1" Then bOhneDok = True Else bOhneDok = False

            '----------------------------------------------
            If iSicherNachStarts > 0 OrElse sTaeglich = "1" Then 'DS soll gemacht werden
                ' This check runs only when a trigger is on. Leaving here also skips the counter
                ' update, so the run counter does not advance while no path is set.
                If sPfad = "" Then
                    MessageBox.Show("Im Programm ist kein Sicherungspfad für die Datensicherung erfasst." & vbNewLine &
                                "Bitte erfassen Sie in den Einstellungen einen Pfad für die Datensicherungsdateien." & vbNewLine &
                                "Es werden jetzt keine Daten gesichert.", "Datensicherung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            If iSicherNachStarts > 0 Then 'Abhängigkeit von Anzahl Programmstarts
                'Anzahl der Progstarts erreicht?
                If iSicherTagesdiff >= iSicherNachStarts Then
                    ' The counter is reset before the backup starts, so it restarts even if the
                    ' backup throws. Example with saveallstarts = 3: a stored 1 becomes 2, 2
                    ' becomes 3, and at 3 the backup runs and the counter returns to 1, giving a
                    ' backup on every third program end.
                    Dat.INIWrite(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "progstarts", "1")
                    Dim ds As New Class_ZipSev 'Datensicherung durchführen
                    ds.DatensicherungInZipDatei(Art:=2,
                                            ZielpfadDatei:=sPfad,
                                            MitPWEingabe:=False,
                                            Abschlussdialog:=True,
                                            TextBox:=Nothing,
                                            MitProgressbar1:=True,
                                            OhneUnterverz:=bOhneDok)
                    ds = Nothing
                    ' Returning here leaves datelastds untouched even when the daily trigger is
                    ' also on.
                    Exit Sub
                Else 'Progstarts hochzählen
                    Dat.INIWrite(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "progstarts", CStr(iSicherTagesdiff + 1))
                End If
            End If
            If sTaeglich = "1" Then
                ' The date is stored before the backup runs, so a failed backup is not retried on
                ' the same day.
                If dLastSicher <> Today Then
                    Dat.INIWrite(System.IO.Path.Combine(oDBank.StdDBpfad, "db.ini"), "datensicherung", "datelastds", Format(Today.Date, "d"))
                    Dim ds As New Class_ZipSev 'Datensicherung durchführen
                    ds.DatensicherungInZipDatei(Art:=2,
                                            ZielpfadDatei:=sPfad,
                                            MitPWEingabe:=False,
                                            Abschlussdialog:=True,
                                            TextBox:=Nothing,
                                            MitProgressbar1:=True,
                                            OhneUnterverz:=bOhneDok)
                    ds = Nothing
                End If
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_DB_ProgEnde, ProgEnde_Datensicherung")
        End Try
    End Sub

End Class
