' Records a customer's asset history and turns it into tables, charts and reports.
' Vermoegensentwicklung_autom_speichern and Manuell_Speichern each decide whether a snapshot may
' be taken now. Both then hand off to Vermoegensentwicklung_Stand_speichern, which writes one
' VermEntwicklung row per current asset inside a single transaction. For display,
' Daten_einlesenInDV loads the customer's history into the private DT. Daten_Chart_filtern works
' on a copy of DT in DV_Chart and, by mode, aggregates it into DT_Chart.
' DV_fuer_VE_Tabelle_erstellen builds a start-versus-end comparison straight from the database,
' and Report_VermEntwicklung binds one of these results to a report layout and shows or returns
' it.
Imports DevExpress.XtraReports.UI

Public Class Class_Vermoegensentwicklung

    ''' <summary>
    ''' Holds the history of one customer as loaded by Daten_einlesenInDV. Chart filtering works
    ''' on a copy of it.
    ''' </summary>
    Private DT As DataTable
    ''' <summary>
    ''' Rebuilt by every Daten_Chart_filtern call over a fresh copy of DT. Afterwards its RowFilter
    ''' holds the type, date and person filter, and rows removed by the interval thinning are
    ''' deleted from that copy.
    ''' </summary>
    Public DV_Chart As DataView
    ''' <summary>
    ''' Only the three aggregation methods assign this table, and Daten_Chart_filtern does not clear
    ''' it. In the other modes it keeps its previous content, which Report_VermEntwicklung binds for
    ''' Art 2 to 4.
    ''' </summary>
    Public DT_Chart As DataTable


    ''' <summary>
    ''' Each refusal sets ret to False and jumps to the single Return. ret becomes True only on the
    ''' NurPruefen path after all checks pass. The path that actually asks and saves leaves it
    ''' False, and exceptions are logged to the error file and also give False.
    ''' </summary>
    Public Function Vermoegensentwicklung_autom_speichern(ByVal NurPruefen As Boolean) As Boolean
        'Funktion: Speichern der Vermögensentwicklungswerte in Tabelle VermEntwicklung
        'wird automatisch gespeichert, immer zum Beginn eines Monats, und wenn noch nicht heute gespeichert wurde.

        Dim ret As Boolean = False

        Try
            If M_Prog.Testversion Then
                ret = False
                Exit Try
            End If

            If M_Prog.IDKunde = Guid.Empty Then
                ret = False
                Exit Try
            End If

            ' Both flag tests mask M_Prog.Funktion with one PrFunc bit. A set dp bit or a set vea
            ' bit stops the automatic save.
            If (M_Prog.Funktion And M_Prog.PrFunc.dp) <> 0 Then
                ret = False
                Exit Try
            End If

            If Not (M_Prog.Funktion And M_Prog.PrFunc.vea) = 0 Then
                ret = False
                Exit Try
            End If

            ' Reads the largest Lon_Zahl of the Daten rows with int_lfdNr 41. The next lines treat
            ' it as an OLE automation date of the last run.
            Dim sqlC As String = "SELECT TOP 1 Lon_Zahl FROM Daten WHERE int_lfdNr=41 ORDER BY lon_Zahl DESC"
            Dim r1 As Object = Class_DBCmd.DB_Scalar(sqlC, M_Prog.oDB.Conn)
            If Not IsNothing(r1) AndAlso IsNumeric(r1) Then
                'hier darf am ersten eines Monats einmal gespeichert werden
                Dim LetzteAusfuehrung As Date = Date.FromOADate(r1)
                ' Example: a last run 20 days ago gives 20 < 30, so the method stops. At 30 days
                ' or more it goes on. If the query returns nothing or a non-number, this whole
                ' check is skipped.
                If DateDiff(DateInterval.Day, LetzteAusfuehrung, Today) < 30 Then
                    ret = False
                    Exit Try
                End If
            Else
            End If

            'letzte Speicherung lesen - nur auf Kunde (nicht ID__idVV=Kunde)
            Dim sqlC1 As String = "SELECT TOP 1 dat_Datum FROM VermEntwicklung WHERE ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} ORDER BY dat_Datum DESC"
            ' Takes the newest snapshot date of the current customer. If there is none or it is
            ' not a date, the fixed fallback date below lies before any quarter start, so the
            ' following checks let the save proceed.
            Dim res As Object = Class_DBCmd.DB_Scalar(sqlC1, M_Prog.oDB.Conn)
            Dim Datum_LetzteAnderung As Date
            If Not IsNothing(res) AndAlso IsDate(res.ToString) Then
                Datum_LetzteAnderung = CDate(res.ToString)
            Else
                Datum_LetzteAnderung = #1/1/2000#
            End If

            Dim DatumErstenQuartalsMonats As Date
            ' Maps the current month to the first day of its quarter in the current year. Example:
            ' month 5 gives month 4, day 1. A snapshot on or after that day blocks the save, so
            ' this path saves at most once per quarter.
            Select Case Today.Date.Month
                Case 1, 2, 3 'Q1
                    DatumErstenQuartalsMonats = New Date(Today.Date.Year, 1, 1)  'ab hier können speichern
                Case 4, 5, 6 'Q2        
                    DatumErstenQuartalsMonats = New Date(Today.Date.Year, 4, 1)
                Case 7, 8, 9 'Q3
                    DatumErstenQuartalsMonats = New Date(Today.Date.Year, 7, 1)
                Case 10, 11, 12 'Q4
                    DatumErstenQuartalsMonats = New Date(Today.Date.Year, 10, 1)
            End Select
            If Datum_LetzteAnderung >= DatumErstenQuartalsMonats Then
                ret = False
                Exit Try
            End If

            If Datum_LetzteAnderung.Year = Today.Year AndAlso Datum_LetzteAnderung.Month = Today.Month Then
                ret = False
                Exit Try
            End If
            'hier wurde noch nicht in diesem Monat gespeichert

            'prüfen, obs den Datensatz in der DB nicht doch schon gibt:
            Dim sqlC3() As String = {"SELECT Count(*) FROM VermEntwicklung  WHERE id={Guid {" & M_Prog.IDKunde.ToString & "}}  AND Year(dat_Datum) = ", Today.Year.ToString, " AND MONTH(dat_Datum)=", Today.Month.ToString}
            ' Joins the current year and month as plain numbers into the Year() and MONTH()
            ' conditions. The Count(*) result is then converted implicitly to Integer, and any hit
            ' stops the save.
            Dim sql As String = String.Concat(sqlC3)
            Dim Anz As Integer = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)

            If Anz > 0 Then
                'hier wurde in DIESEM MONAT schon gespeichert
                ret = False
                Exit Try
            End If

            'wirklich speichern
            If NurPruefen Then
                ' Check-only mode: reports that a save is due without asking the user or writing
                ' anything.
                ret = True
                Exit Try
            End If
            'hier wurde im laufenden Monat noch nicht in die Warenkorb-DB geschrieben
            Dim frm As New Form2
            ' Form2 asks the user, showing the names returned by M_Prog.Get_NameAlle. Only an OK
            ' result leads to writing; any other answer leaves the history unchanged, and a later
            ' call runs all checks again.
            frm.Aufruf(0, "Für die Darstellung der Vermögensentwicklung muss das Programm vierteljährlich die Stände der Vermögenswerte in eine Historie abspeichern." & vbNewLine &
                       "Das Programm möchte nun die Stände für " & vbNewLine & "» " & M_Prog.Get_NameAlle() & " «" & vbNewLine &
                       "speichern, hierzu sollten jedoch die Kontostände, Wertpapierkurse und Devisenkurse aktuell sein." & vbNewLine &
                       "Wenn Sie jetzt nicht speichern, frägt das Programm zum Ende des nächsten Programmaufrufs wieder nach." & vbNewLine &
                       vbNewLine &
                       "Sollen die Stände der Vermögenswerte jetzt in die Historie gespeichert werden? ")
            If frm.Result = M_Prog.eAenderArt.OK Then
                Me.Vermoegensentwicklung_Stand_speichern()
            End If
        Catch ex As Exception
            Class_Fehler.SchreibeInFehlerdatei("autom. Sicherung in VermHistorie: " & ex.Message)
        End Try

        Return ret
    End Function
    ''' <summary>
    ''' Manual save from the tray icon. It repeats the month checks of the automatic path but skips
    ''' the test-version, function-flag, 30-day and quarter checks, and reports refusals by message
    ''' box. It returns True after the save was started and False on any refusal, including a No
    ''' from the user.
    ''' </summary>
    Public Function Manuell_Speichern() As Boolean
        'Wird aufgerufen vom Tray-Icon  zur manuellen Speicherung in die VermEntwicklungshistorie
        If M_Prog.IDKunde = Guid.Empty Then
            Return False
        End If

        Dim sql1 As String = ""
        'letzte Speicherung lesen
        Dim sqlC1 As String = "SELECT TOP 1 dat_Datum FROM VermEntwicklung WHERE id__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} ORDER BY dat_Datum DESC"
        Dim res As Object = Class_DBCmd.DB_Scalar(sqlC1, M_Prog.oDB.Conn)
        Dim Datum_LetzteAnderung As Date
        ' Same fallback as the automatic path: with no readable previous date, the month check
        ' below cannot match.
        If Not IsNothing(res) AndAlso IsDate(res.ToString) Then
            Datum_LetzteAnderung = CDate(res.ToString)
        Else
            Datum_LetzteAnderung = #1/1/2000#
        End If
        ' Example: a snapshot dated any day of the current calendar month refuses the manual save.
        If Datum_LetzteAnderung.Year = Today.Year AndAlso Datum_LetzteAnderung.Month = Today.Month Then
            'hier wurde bereits gespeichert
            MessageBox.Show("Im laufenden Kalendermonat wurde bereits eine Speicherung vorgenommen." & vbNewLine &
                            "Eine weitere Speicherung ist erst im nächsten Kalendermonat möglich.", "Für Vermögensentwicklung speichern", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        'prüfen, obs den Datensatz in der DB nicht doch schon gibt:
        Dim sqlC3() As String = {"SELECT Count(*) FROM VermEntwicklung  WHERE id={Guid {" & M_Prog.IDKunde.ToString & "}}  AND Year(dat_Datum) = ", Today.Year.ToString, " AND MONTH(dat_Datum)=", Today.Month.ToString}
        Dim sql As String = String.Concat(sqlC3)
        ' Second guard on a count for the current year and month; a non-zero count refuses with a
        ' plain message.
        Dim Anz As Integer = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
        If Anz > 0 Then
            'hier wurde in DIESEM MONAT schon gespeichert
            MessageBox.Show("Im laufenden Kalendermonat wurde bereits eine Speicherung vorgenommen." & vbNewLine &
                            "Eine weitere Speicherung ist erst im nächsten Kalendermonat möglich.", "Für Vermögensentwicklung speichern", MessageBoxButtons.OK, MessageBoxIcon.None)
            Return False
        End If
        'hier wurde im laufenden Monat noch nicht in die Warenkorb-DB geschrieben
        If MessageBox.Show("Stände in Historie speichern?" & vbNewLine & "Hierfür sollten die Kontostände, Wertpapierkurse und Devisenkurse auf dem aktuellen " _
                           & "Stand sein!" & vbNewLine _
                           & vbNewLine _
                           & "Sollen die Stände der Vermögenswerte jetzt in die Historie gespeichert werden? ", "Speichern in Historie", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            ' Exit Function returns the Boolean default, False.
            Exit Function
        End If

        ' A fresh instance performs the save; Vermoegensentwicklung_Stand_speichern reads only
        ' M_Prog and local objects, not this instance's fields.
        Dim oVermEntwicklung As New Class_Vermoegensentwicklung
        Call oVermEntwicklung.Vermoegensentwicklung_Stand_speichern()
        oVermEntwicklung = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Writes one snapshot dated today. It gathers current values through Class_VV_Datenerhebung,
    ''' stores each one as a new cVermEntwicklung record in one transaction, and ends with a notice
    ''' showing how many rows were written.
    ''' </summary>
    Public Sub Vermoegensentwicklung_Stand_speichern()

        Dim sql1 As String = ""
        If M_Prog.IDKunde = Guid.Empty Then
            Exit Sub
        End If
        Try
            'mit heutigem Datum in die Warenkorb-DB schreiben (Vermögenshistorie)
            Dim sqlC() As String = {"Select count(*) FROM VermEntwicklung WHERE dat_Datum=", Service.DatumInSQL(Today.Date), " AND id__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}"}
            Dim sql As String = String.Concat(sqlC)
            Dim anz As Integer = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
            If anz > 0 Then
                'hier wurde in DIESEM MONAT schon gespeichert
                MessageBox.Show("Daten können nicht gespeichert werden, da für heute bereits eine Datensicherung besteht!")
                Exit Sub
            End If
            'Daten einlesen
            Dim oErhebung As New Class_VV_Datenerhebung
            ' Fills oErhebung.DV with the current asset rows that the loop below reads; the
            ' argument values are passed through unchanged.
            oErhebung.A_Initialisierung(M_Prog.IDKunde, 0, False, False, True, 3, False, True, 0, 0, True)

            ' One VE object is reused for all rows. Every field it writes is reassigned in each
            ' iteration, and the ID gets a new Guid, so each stored record has its own key.
            Dim VE As New cVermEntwicklung
            Dim AnzGespeichert As Integer = 0

            ' BeginTransaction needs an open connection, so it is opened here and closed on both
            ' the commit path and the rollback path.
            M_Prog.oDB.Conn.Open()
            Dim myTrans As OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction

            ' Either every row is written or none is. On failure the rollback runs, the error is
            ' reported and the method exits.
            Try
                For i = 0 To oErhebung.DV.Count - 1
                    'Zeile weitergehen, wenn es sich um Sachwertkonto handelt
                    If oErhebung.DV(i)("lon_Art") = 702010001 Then Continue For
                    'hier nur wirtschaftliche Werte abspeichern

                    With VE
                        .ID = Guid.NewGuid
                        .Art = oErhebung.DV(i)("lon_Art")
                        .Beschreibung = oErhebung.DV(i)("txt_Bezeichnung")
                        .bKategorie = oErhebung.DV(i)("byt_bKategorie")
                        .Kategorie = oErhebung.DV(i)("txt_Kategorie")
                        .bPers = oErhebung.DV(i)("Inhaber")
                        .Datum = Today.Date
                        .idKunde = M_Prog.IDKunde
                        .idVV = oErhebung.DV(i)("id")
                        .VermFord = oErhebung.DV(i)("jn__VermFord")
                        .Wert = oErhebung.DV(i)("wae_WertAktuell")
                        ' A null wae_Wert1 or wae_Wert2 is stored as Double.MinValue rather than
                        ' as a null value.
                        .Wert1 = CDbl(IIf(IsDBNull(oErhebung.DV(i)("wae_Wert1")), Double.MinValue, oErhebung.DV(i)("wae_Wert1")))
                        .Wert2 = CDbl(IIf(IsDBNull(oErhebung.DV(i)("wae_Wert2")), Double.MinValue, oErhebung.DV(i)("wae_Wert2")))
                        ' Every insert joins myTrans, so a failure in any row can still undo the
                        ' rows written before it.
                        ._DatenSpeichernInDB1(M_Prog.eAenderArt.Neu, myTrans, True)
                        AnzGespeichert += 1
                    End With
                Next

                ' Commit is reached only after every qualifying row was written.
                myTrans.Commit()
                If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            Catch ex As Exception
                ' Rollback discards all rows of this run. Exit Sub then skips the success notice,
                ' so the count is shown only for committed data.
                myTrans.Rollback()
                If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
                Class_Fehler.Fehler(ex, "Class_Vermoegensentwicklung > Vermoegensentwicklung_Stand_Speichern")
                Exit Sub
            End Try

            ' Modal notice reporting how many rows were stored in the history.
            Dim Frm As New Form_KurzhinweisNEU(CType(1, Byte), "Vermögensentwicklung", AnzGespeichert.ToString & " Vermögenswerte" _
                & " wurden in die Historie gespeichert.", 2, 1)
            Frm.ShowDialog()
            Frm.Dispose()
        Catch ex As Exception
            ' Catches failures outside the transaction block, for example in the same-day count or
            ' in gathering the data.
            Class_Fehler.Fehler(ex, "Class_Vermoegensentwicklung > Vermoegensentwicklung_Stand_Speichern")
        End Try

    End Sub
    ''' <summary>
    ''' Changes wae_Wert only in rows with byt_bKategorie 6 or 7, filling it from the person columns
    ''' wae_Wert1 and wae_Wert2 according to bInhaber. The rows are edited in place in the table
    ''' behind MyDV, and all other rows keep their stored value.
    ''' </summary>
    Public Sub VermEntw_BeiImmoUndGegenstWerteSetzenAnhandPerson(ByVal bInhaber As Byte, ByRef MyDV As DataView)
        'Funktion: Bei Gegenstandswerten und Immobilienwerten muss ja der jeweilige
        'Partner-Anteil aus der H-Tabelle genommen werden. Als Standard werden die wae_Wert1 und wae_Wert2 Werte in den
        'Wert "wae_Wert" überschrieben
        For i = 0 To MyDV.Count - 1
            If MyDV(i)("byt_bKategorie") = 6 OrElse MyDV(i)("byt_bKategorie") = 7 Then
                'Gegenstand oder Immobilie
                Select Case bInhaber
                    Case 0 'alle
                        ' Example for bInhaber 0: Wert1 100 and Wert2 50 give wae_Wert 150. With
                        ' only Wert1 set the result is 100; with neither set the stored value
                        ' stays.
                        If MyDV(i)("wae_Wert1") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") = MyDV(i)("wae_Wert1")
                        If MyDV(i)("wae_Wert2") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") += MyDV(i)("wae_Wert2")
                    Case 2  'Person 2
                        ' For person 2, a joint row (byt_bPers 3) takes the second share, and any
                        ' other row takes Wert1.
                        If MyDV(i)("byt_bPers") = 3 Then
                            'beide
                            If MyDV(i)("wae_Wert2") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") = MyDV(i)("wae_Wert2")
                        Else
                            'einzel
                            If MyDV(i)("wae_Wert1") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") = MyDV(i)("wae_Wert1")
                        End If
                    Case 3 'beide
                        ' For both persons, a joint row gets the sum of both shares, and any other
                        ' row gets Wert1 only.
                        If MyDV(i)("byt_bPers") = 3 Then
                            'beide einzeln
                            If MyDV(i)("wae_Wert1") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") = MyDV(i)("wae_Wert1")
                            If MyDV(i)("wae_Wert2") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") += MyDV(i)("wae_Wert2")
                        Else
                            If MyDV(i)("wae_Wert1") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") = MyDV(i)("wae_Wert1")
                        End If
                    ' Person 1 and every value not listed above take Wert1.
                    Case Else 'Person 1
                        If MyDV(i)("wae_Wert1") IsNot System.DBNull.Value Then MyDV(i)("wae_Wert") = MyDV(i)("wae_Wert1")
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Replaces DT with all history rows of idKunde1, sorted by category and then by date.
    ''' Daten_Chart_filtern needs this to have run first, because it copies DT.
    ''' </summary>
    Public Sub Daten_einlesenInDV(ByVal idKunde1 As Guid)
        'Funktion: liest die Vermögenshistorie vollständig (Eventuell auf Kunde einschränken) ein
        Dim oDBTab As New Class_DBTabelleZumAnzeigen("VermEntwicklung", M_Prog.oDB.Conn)
        Dim sql1 As String = " SELECT * From VermEntwicklung WHERE id__idkunde={Guid {" & idKunde1.ToString & "}} ORDER BY txt_Kategorie, dat_Datum"
        oDBTab.DT_aus_DB_fuellen(sql1)

        DT = oDBTab.Get_DT

    End Sub
    ''' <summary>
    ''' Builds DV_Chart from a copy of DT. The steps are: person adjustment, type filter, date range
    ''' and person filter, optional thinning to one date per quarter (intervall 3) or per year
    ''' (intervall 12), and Startwert. Startwert is the signed sum at the earliest remaining date,
    ''' returned ByRef. Modes 3 and 5 and category views then fill DT_Chart.
    ''' </summary>
    Public Sub Daten_Chart_filtern(ByVal PersNr As Byte, ByVal Verm1Verb2Rein3VVReport4Reini5 As Byte, ByVal Ab As Date, ByVal Bis As Date, ByVal Kategorienansicht As Boolean, ByRef Startwert As Double, ByVal intervall As Byte)
        'Funktion: filtert die Daten passend zum "Person" und "Fordg./Verb." heraus in DV_Chart Funktioniert mit drei Filterstufen
        DV_Chart = New DataView(DT.Copy)
        ' This writes wae_Wert into the rows of a copy of DT, and it runs before any filter, so
        ' every row of the copy is adjusted for PersNr.
        VermEntw_BeiImmoUndGegenstWerteSetzenAnhandPerson(PersNr, DV_Chart)

        ' Example: mode 1 with PersNr 1 ends as "jn__VermFord=True AND (dat_Datum >= …) AND
        ' (dat_Datum <= …) AND (byt_bPers=1 OR byt_bPers=3 OR byt_bPers is NULL)".
        Dim sFilter As String = ""
        'Hier wird die Bool-Werte "jn__VermFord" benötigt. Wert der ver. oder verb. Tabelle kann nicht durch "jn__VermFord" erkannt werden,
        'es müsste noch die ver./verb. Tabelle geprüft werde.
        'deshalb: jn_VermFord=true/false (vermögen oder verbindl.)
        Select Case Verm1Verb2Rein3VVReport4Reini5
            Case 1 'überall eintragen, VV hat hier eigentl. den Sinn "Verm-Forderungen/Verb." siehe DA: Diagramme
                sFilter = "jn__VermFord=True AND "
            Case 2
                sFilter = "jn__VermFord=False AND "
            ' Modes 3, 4 and 5 keep both sides, because the later sums add or subtract each row by
            ' its jn__VermFord flag.
            Case 3, 4, 5
                sFilter = ""
        End Select

        sFilter &= "(dat_Datum >= " & Service.DatumInSQL(Ab) & ") AND " _
          & "(dat_Datum <= " & Service.DatumInSQL(Bis) & ") "

        Pers_Einschraenkung_zu_SQL_hinzufuegen(PersNr, sFilter)

        DV_Chart.RowFilter = sFilter
        ' The thinning loops depend on this date order. The first date met in each period is the
        ' one kept, and rows with equal dates sit next to each other.
        DV_Chart.Sort = "dat_Datum ASC"
        'doppelte Monats/Quartalswerte entfernen:
        If intervall = 3 Then 'Quartalsansicht
            ' Both start at the default Date, which differs from every real quarter start, so the
            ' first row always opens a new period.
            Dim quartaleralt As Date
            Dim Monatealt As Date
            For i = 0 To DV_Chart.Count - 1
                'leere Vermoegensentwicklungsdatensaetze loeschen (Kategoriewechsel)

                Dim aktQuartal As Date = QuartalsErster(DV_Chart(i)("dat_Datum"))
                Dim aktdat As Date = DV_Chart(i)("dat_Datum")
                If aktQuartal <> quartaleralt Then
                    quartaleralt = aktQuartal
                    Monatealt = aktdat
                Else
                    If aktdat = Monatealt Then Continue For
                    DV_Chart(i)("wae_Wert") = -999999.99
                End If
            Next

            For i = DV_Chart.Count - 1 To 0 Step -1
                ' Deleting runs backwards so the remaining indices do not shift.
                ' DataRowView.Delete marks the row in the copy only, so DT keeps it.
                If DV_Chart(i)("wae_Wert") = -999999.99 Then DV_Chart(i).Delete()
            Next
        End If
        ' Same thinning per calendar year. Example: snapshots in months 1, 4 and 7 of one year
        ' leave only the month-1 rows.
        If intervall = 12 Then 'Jahresansicht
            Dim Jahremonatealt As Date
            Dim Monatealt As Date
            For i = 0 To DV_Chart.Count - 1
                'leere Vermoegensentwicklungsdatensaetze loeschen (Kategoriewechsel)
                Dim JahrErster As Date = New Date(CDate(DV_Chart(i)("dat_Datum")).Year, 1, 1)
                Dim aktdat As Date = DV_Chart(i)("dat_Datum")
                If JahrErster <> Jahremonatealt Then
                    Jahremonatealt = JahrErster
                    Monatealt = aktdat
                Else
                    If aktdat = Monatealt Then Continue For
                    DV_Chart(i)("wae_Wert") = -999999.99
                End If
            Next

            For i = DV_Chart.Count - 1 To 0 Step -1
                If DV_Chart(i)("wae_Wert") = -999999.99 Then DV_Chart(i).Delete()
            Next
        End If

        Dim aktdat1 As Date
        Dim aktdat2 As Date
        ' With no rows left, aktdat1 keeps the default Date, the date filter below matches
        ' nothing, and Startwert becomes 0.
        If DV_Chart.Count > 0 Then
            aktdat1 = DV_Chart(0)("dat_Datum")
            aktdat2 = DV_Chart(DV_Chart.Count - 1)("dat_Datum")
        End If
        'Startwert ermitteln: alle Werte zu Beginn/Hinzufügearten addieren oder subtrahieren
        '    je nach Vermögensform
        sFilter = DV_Chart.RowFilter
        Dim VermAktStart As Double = 0
        ' Narrows the view to the earliest date only, adding assets and subtracting liabilities.
        ' Example: an asset of 1000 and a liability of 300 give Startwert 700. Rows deleted by the
        ' thinning are already gone from the view.
        DV_Chart.RowFilter = DV_Chart.RowFilter & " AND dat_Datum=" & Service.DatumInSQL(aktdat1)

        For i = 0 To DV_Chart.Count - 1
            If DV_Chart(i)("jn__VermFord") = True Then
                VermAktStart += DV_Chart(i)("wae_Wert")
            Else
                VermAktStart -= DV_Chart(i)("wae_Wert")
            End If
        Next

        Startwert = VermAktStart
        'wieder zurücksetzen:
        DV_Chart.RowFilter = sFilter
        'Ab hier wird noch gefiltert, je nach Art:
        'Quartalsansicht/(Monatsansicht)
        If Verm1Verb2Rein3VVReport4Reini5 = 3 Then
            ' Mode 3 puts monthly net worth in DT_Chart, mode 5 puts monthly assets and
            ' liabilities side by side, and mode 4 or Kategorienansicht gives sums per category.
            ' Otherwise DT_Chart is left as it was.
            DataTable_Reinvermoegen()
        ElseIf Verm1Verb2Rein3VVReport4Reini5 = 5 Then
            DataTable_Reinvermoegen2()
        ElseIf Verm1Verb2Rein3VVReport4Reini5 = 4 Then
            KategorieSummenBilden()
        ElseIf Kategorienansicht = True Then  'hier wird zwar nicht die "Art" "4", aber eine Variable "Kategorienansicht" benötigt
            KategorieSummenBilden()
        End If
        'Source:
        'http://www.devexpress.com/Support/Center/Example/Details/E1367#
    End Sub
    ''' <summary>
    ''' Appends a person condition to the string passed ByRef. The syntax works both as a DataView
    ''' RowFilter and inside the SQL text built elsewhere in this class. Pers 0 adds nothing, and
    ''' every other case also admits rows whose byt_bPers is null.
    ''' </summary>
    Public Sub Pers_Einschraenkung_zu_SQL_hinzufuegen(ByVal Pers As Byte, ByRef sql As String)
        'Funktion: den Filter so erweitern, dass er die Anfrage nach Personen filtert
        Select Case Pers
            Case 0
                'mach nichts
            Case 1
                ' Example: Pers 1 admits person-1 rows, joint rows (3) and rows with no person.
                sql &= " AND (byt_bPers=1 OR byt_bPers=3  OR byt_bPers is NULL)"
            Case 2
                sql &= " AND (byt_bPers=2 OR byt_bPers=3 OR byt_bPers is NULL)"
            Case 3
                'AB Version 2.1: Drei Möglichkeiten: Person 1; Person 2; beide
                sql &= " AND (byt_bPers=1 OR byt_bPers=2 OR byt_bPers=3 OR byt_bPers is NULL)"
            Case Else 'ab 4
                '01.04.2007: gemeinsame und Kind
                'ab 2.1: mehr als 4 Personen sind nicht zugelassen!
                sql &= " AND (byt_bPers=" & Pers.ToString & " OR byt_bPers is NULL )"
        End Select

    End Sub
    ''' <summary>
    ''' Produces one row per calendar month labelled "Reinvermögen", with wae_Wert equal to assets
    ''' minus liabilities. Each input row scans the rows built so far, so the work grows with the
    ''' input rows times the number of months.
    ''' </summary>
    Private Sub DataTable_Reinvermoegen()
        'Filterung nach "Reinvermögen"
        'Funktion: filtert den DataView DV_Chart heraus und gibt ihn als DataTable in DT_Chart aus
        Dim gefunden As Boolean = False
        Dim drNeu As DataRow
        DT_Chart = New DataTable("Reinvermoegen")
        ' ToTable followed by Clear gives an empty table with the view's columns, so new rows fit
        ' the schema the report expects.
        DT_Chart = DV_Chart.ToTable()
        DT_Chart.Clear()
        For i = 0 To DV_Chart.Count - 1
            gefunden = False
            For Each dr As DataRow In DT_Chart.Rows
                ' Rows are grouped by year and month only. Example: an asset of 500 and a
                ' liability of 200 in the same month give 300.
                If CDate(DV_Chart(i)("dat_Datum")).Year = CDate(dr("dat_Datum")).Year And _
                        CDate(DV_Chart(i)("dat_Datum")).Month = CDate(dr("dat_Datum")).Month Then
                    gefunden = True
                    If DV_Chart(i)("jn__VermFord") = True Then
                        dr("wae_Wert") += DV_Chart(i)("wae_Wert")
                    Else
                        dr("wae_Wert") -= DV_Chart(i)("wae_Wert")
                    End If
                Else
                    'in nächste Zeile weitergehen
                End If
            Next
            If gefunden = False Then
                drNeu = DT_Chart.NewRow
                ' The month row is dated on day 1. Columns other than date, category and value
                ' stay empty in the new row.
                drNeu("dat_Datum") = New Date(CDate(DV_Chart(i)("dat_Datum")).Year, CDate(DV_Chart(i)("dat_Datum")).Month, 1)
                drNeu("txt_Kategorie") = "Reinvermögen"
                If DV_Chart(i)("jn__VermFord") = True Then
                    drNeu("wae_Wert") = DV_Chart(i)("wae_Wert")
                Else
                    drNeu("wae_Wert") = DV_Chart(i)("wae_Wert") * -1
                End If
                DT_Chart.Rows.Add(drNeu)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Like DataTable_Reinvermoegen, but each month keeps the asset sum in wae_Wert1 and the
    ''' liability sum in wae_Wert2, then sets wae_Wert to their difference. Example: assets 800 and
    ''' 300 with a liability of 400 give 1100, 400 and 700.
    ''' </summary>
    Private Sub DataTable_Reinvermoegen2()
        Dim dt As DataTable
        Dim gefunden As Boolean = False
        Dim drNeu As DataRow

        dt = New DataTable
        dt = DV_Chart.ToTable()
        dt.Clear()

        For i = 0 To DV_Chart.Count - 1
            gefunden = False

            For Each dr As DataRow In dt.Rows
                If CDate(DV_Chart(i)("dat_Datum")).Year = CDate(dr("dat_Datum")).Year And _
                        CDate(DV_Chart(i)("dat_Datum")).Month = CDate(dr("dat_Datum")).Month Then

                    gefunden = True

                    If DV_Chart(i)("jn__VermFord") = True Then
                        dr("wae_Wert1") += DV_Chart(i)("wae_Wert")
                    Else
                        dr("wae_Wert2") += DV_Chart(i)("wae_Wert")
                    End If
                Else
                    'in nächste Zeile weitergehen
                End If
            Next
            If gefunden = False Then
                drNeu = dt.NewRow
                drNeu("dat_Datum") = New Date(CDate(DV_Chart(i)("dat_Datum")).Year, CDate(DV_Chart(i)("dat_Datum")).Month, 1)
                drNeu("txt_Kategorie") = "Reinvermögen"
                If DV_Chart(i)("jn__VermFord") = True Then
                    drNeu("wae_Wert1") = DV_Chart(i)("wae_Wert")
                    ' The side not matched is set to 0, so later += additions in the same month
                    ' start from a number instead of null.
                    drNeu("wae_Wert2") = 0
                Else
                    drNeu("wae_Wert2") = DV_Chart(i)("wae_Wert")
                    drNeu("wae_Wert1") = 0
                End If
                dt.Rows.Add(drNeu)
            End If

        Next

        For Each dr As DataRow In dt.Rows
            ' Runs after all months are built. IsNumeric turns a missing side into 0 before
            ' subtracting.
            dr("wae_Wert") = IIf(IsNumeric(dr("wae_Wert1")), dr("wae_Wert1"), 0) - IIf(IsNumeric(dr("wae_Wert2")), dr("wae_Wert2"), 0)
        Next

        DT_Chart = New DataTable
        ' DT_Chart receives a copy, and the work table is disposed afterwards.
        DT_Chart = dt.Copy
        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Groups rows by year, month and txt_Kategorie, signing liabilities negative. A negative total
    ''' is then made positive and flagged jn__VermFord False, so charts show amounts with a side
    ''' flag. Example: a category holding an asset of 200 and a liability of 500 ends as 300 with
    ''' the flag False.
    ''' </summary>
    Private Sub KategorieSummenBilden()
        'Funktion: erstellt eine Zusammenfassung der Werte, wenn die Unterteilung "Kategorie" gewählt ist
        'Datum wird zum ersten des Monats gemacht
        'idVV und id werden gelöscht

        Dim gefunden As Boolean = False
        Dim drNeu As DataRow
        DT_Chart = New DataTable("KategorienTabelle")
        DT_Chart = DV_Chart.ToTable()
        DT_Chart.Clear()
        For i = 0 To DV_Chart.Count - 1
            gefunden = False

            For Each dr As DataRow In DT_Chart.Rows
                ' A new result row is created only when no existing row matches all three keys, so
                ' each month-and-category pair appears exactly once.
                If CDate(DV_Chart(i)("dat_Datum")).Year = CDate(dr("dat_Datum")).Year And _
                        CDate(DV_Chart(i)("dat_Datum")).Month = CDate(dr("dat_Datum")).Month _
                        AndAlso DV_Chart(i)("txt_Kategorie") = dr("txt_Kategorie") Then
                    gefunden = True
                    If DV_Chart(i)("jn__VermFord") = True Then
                        dr("wae_Wert") += DV_Chart(i)("wae_Wert")
                    Else
                        dr("wae_Wert") += DV_Chart(i)("wae_Wert") * -1
                    End If

                Else
                    'in nächste Zeile weitergehen
                End If
            Next
            If gefunden = False Then
                drNeu = DT_Chart.NewRow
                drNeu("dat_Datum") = New Date(CDate(DV_Chart(i)("dat_Datum")).Year, CDate(DV_Chart(i)("dat_Datum")).Month, 1)
                drNeu("txt_Kategorie") = DV_Chart(i)("txt_Kategorie")
                If DV_Chart(i)("jn__VermFord") = True Then
                    drNeu("wae_Wert") = DV_Chart(i)("wae_Wert")
                Else
                    drNeu("wae_Wert") = DV_Chart(i)("wae_Wert") * -1
                End If
                DT_Chart.Rows.Add(drNeu)
            End If

        Next

        ' A total of zero counts as the asset side and gets jn__VermFord True.
        For Each dr As DataRow In DT_Chart.Rows
            'negative Summen umpolen!
            If dr("wae_Wert") < 0 Then
                dr("wae_Wert") = dr("wae_Wert") * -1
                dr("jn__Vermford") = False
            Else
                dr("jn__VermFord") = True
            End If
        Next

    End Sub
    ''' <summary>
    ''' Example: month 8 gives month 7, day 1 of the same year.
    ''' </summary>
    Private Function QuartalsErster(ByVal d As Date) As Date
        'Funktion: bestimmt zu einem Datum den ersten Tag des Quartals!
        Dim j As Integer
        Select Case d.Month
            Case 1, 2, 3
                j = 1
            Case 4, 5, 6
                j = 4
            Case 7, 8, 9
                j = 7
            Case 10, 11, 12
                j = 10
        End Select
        ' Returns Nothing without a value only for a month outside 1 to 12, which a Date cannot
        ' hold, so j is always set.
        Return New Date(d.Year, j, 1)
    End Function
    ''' <summary>
    ''' Compares each asset between the first and last snapshot dates found in the range. Those
    ''' dates are returned through DatumAb1 and DatumBis1, and GesamtP gets the overall relative
    ''' change. If fewer than two distinct dates exist, it shows a message and returns Nothing.
    ''' </summary>
    Public Function DV_fuer_VE_Tabelle_erstellen(ByVal DatumAb As Date, ByVal datumBis As Date, ByRef DatumAb1 As Date, ByRef DatumBis1 As Date, ByVal Verm1Verb2Beide3VVReport4RepRein5 As Byte, ByVal Pers As Byte, ByVal IDKunde As Guid, ByVal MitSummenzeile As Boolean, ByRef GesamtP As Double) As DataView
        'Funktion: erstellt einen Dataview für die Vermögensentwicklungs-Tabelle
        'idvv='idvv & "_" & "hinzu"=hinzufügeart; "Zins"=Zinsart
        'in Vermögensreport erfolgt Filterung Verm_ver Art: Art <300 und >6000 und aktuellstes Datum   

        'wenn Gesamtvermögen: Kategorie und Kategorien bei Hinzufügeart sind per Abfrage
        'Source:
        'http://www.devexpress.com/Support/Center/Example/Details/E1367#

        Dim sFilter As String = ""
        Dim sql As String
        'Hier müssen die Datensätze geholt werden, bei denen der anfangs- 
        'und sowie der Enddatum existieren -> Select Distinct Id__idvv
        Daten_einlesenInDV(IDKunde)
        Dim DVReport As New DataView(Me.DT)
        ' Choose picks by mode: 1 keeps non-negative values, 2 keeps negative values, and 3 to 5
        ' add nothing. An index outside 1 to 5 makes Choose return Nothing, which concatenates as
        ' an empty prefix.
        DVReport.RowFilter = Choose(Verm1Verb2Beide3VVReport4RepRein5, " wae_Wert>=0 AND ", _
                    " wae_Wert<0 AND ", _
                    "", _
                    "", _
                    "") & _
                    " (dat_Datum >= " & Service.DatumInSQL(DatumAb) & ") AND " & _
                    "(dat_Datum <= " & Service.DatumInSQL(datumBis) & ")"
        ' A property passed ByRef is copied back after the call in Visual Basic, so the person
        ' condition ends up in RowFilter.
        Pers_Einschraenkung_zu_SQL_hinzufuegen(Pers, DVReport.RowFilter)
        DVReport.Sort = "dat_Datum"

        Dim datAb1 As Date
        Dim datB1 As Date
        If DVReport.Count > 0 Then
            datAb1 = DVReport(0)("dat_Datum")
            datB1 = DVReport(DVReport.Count - 1)("dat_Datum")
        Else
            datAb1 = Nothing
            datB1 = Nothing
        End If
        DatumAb1 = datAb1
        DatumBis1 = datB1

        ' Needs two distinct dates. A single snapshot in the range makes the start and end dates
        ' equal and leads to the message.
        If IsDate(datAb1) And IsDate(datB1) And datAb1 < datB1 Then
            ' OK, nur dann kann der Report erstellt werden, ansonsten
            'MsgBox: keinen Report erstellen --> keinen Druck
        Else
            MessageBox.Show("Zur Erstellung des Reports ""Vermögensentwicklung in Zahlen"" stehen noch nicht genügend Daten zur Verfügung.", "Der Report kann nicht erstellt werden", MessageBoxButtons.OK)
            Return Nothing
        End If

        DVReport = Nothing

        ' Holds the distinct ID__idVV values present at either date; each one becomes exactly one
        ' row of the result.
        Dim oDBTabB As New Class_DBTabelle("VermEntwicklung", M_Prog.oDB.Conn)
        'Hier wird der "aktuellste Datensatz (Datum gleich) entnommen
        sFilter = " SELECT DISTINCT ID__idVV FROM VermEntwicklung " _
                     & " WHERE (dat_Datum=" & Service.DatumInSQL(datAb1) & " OR dat_Datum=" & Service.DatumInSQL(datB1) & ")" _
                     & " AND id__idkunde={Guid {" & M_Prog.IDKunde.ToString & "}} " _
                    & Choose(Verm1Verb2Beide3VVReport4RepRein5, " AND wae_Wert>=0 ", "AND wae_Wert<0 ", "", "", "")

        Pers_Einschraenkung_zu_SQL_hinzufuegen(Pers, sFilter)
        oDBTabB.DT_aus_DB_fuellen(sFilter, False)

        'Kategorie einfügen:
        Dim oDBTab As Class_DBTabelle
        sFilter = " SELECT ID, ID__idVV, dat_Datum, txt_Beschreibung, wae_Wert, byt_bPers, txt_Kategorie, lon_Art, jn__VermFord, byt_bKategorie, wae_Wert1, wae_Wert2 FROM VermEntwicklung " _
                        & " WHERE (dat_Datum=" & Service.DatumInSQL(datAb1) & " OR dat_Datum=" & Service.DatumInSQL(datB1) & ")" _
                        & " AND id__idkunde={Guid {" & M_Prog.IDKunde.ToString & "}} " _
                    & Choose(Verm1Verb2Beide3VVReport4RepRein5, " AND wae_Wert>=0", "AND wae_Wert<0 ", "", "", "")
        Pers_Einschraenkung_zu_SQL_hinzufuegen(Pers, sFilter)
        oDBTab = New Class_DBTabelle("VermEntwicklung", M_Prog.oDB.Conn)
        ' Loads the full rows at both dates, with the same type and person restrictions as the id
        ' query.
        oDBTab.DT_aus_DB_fuellen(sFilter, False)

        ' Applies the person shares to these detail rows before their values are copied into the
        ' result.
        VermEntw_BeiImmoUndGegenstWerteSetzenAnhandPerson(Pers, oDBTab.Get_DataView)

        Dim dt As DataTable
        ' Starts from a copy of the id table, then adds the comparison columns that the report
        ' reads.
        dt = oDBTabB.Get_DT.Copy

        With dt
            .Columns.Add("ID", GetType(Guid))
            .Columns.Add("txt_Beschreibung", GetType(String))
            .Columns.Add("wae_Wert_ab", GetType(Double)) 'Wert 1
            .Columns.Add("wae_Wert_bis", GetType(Double)) 'Wert 2
            .Columns.Add("wae_Veraenderung", GetType(Double)) 'Wert 2-1
            .Columns.Add("dbl_DiffProz", GetType(Double)) 'Änderung in %
            .Columns.Add("byt_bPers", GetType(Byte))
            .Columns.Add("txt_Kategorie", GetType(String))
            .Columns.Add("lon_Art", GetType(Integer))

            .Columns.Add("jn__VermFord_ab", GetType(Boolean))
            .Columns.Add("jn__VermFord_bis", GetType(Boolean))

            .Columns.Add("jnVermReport", GetType(Boolean))
        End With

        ' Each detail row goes to the result row with the same ID__idVV. Description, person and
        ' category come from whichever matching detail row comes last in view order.
        For i = 0 To oDBTab.Get_DataView.Count - 1
            For Each dr As DataRow In dt.Rows
                If dr("ID__idVV") = oDBTab.Get_DataView(i)("ID__idVV") Then

                    ' A new ID is assigned on every match, so the second date's match replaces the
                    ' first one's.
                    dr("ID") = Guid.NewGuid

                    ' A start-date row sets the _ab columns and fills lon_Art only if it is still
                    ' empty. An end-date row always overwrites lon_Art, so the end date's type
                    ' wins.
                    If oDBTab.Get_DataView(i)("dat_Datum") = datAb1 Then
                        'Verm_ver eintragen, noch so rum, weil reihenfolge datum, id..., das nimmt sonst das datum
                        dr("wae_Wert_ab") = oDBTab.Get_DataView(i)("wae_Wert")
                        dr("jn__VermFord_ab") = oDBTab.Get_DataView(i)("jn__VermFord") '(kein Mathefehler)

                        If dr("lon_Art") Is Nothing Or IsDBNull(dr("lon_Art")) Then
                            dr("lon_Art") = oDBTab.Get_DataView(i)("lon_Art")
                        End If
                        'anscheinend stimmt die Kategorie am 31.3. nicht, sie wird aber am 1.1. angezeigt.
                    End If
                    If oDBTab.Get_DataView(i)("dat_Datum") = datB1 Then
                        dr("wae_Wert_bis") = oDBTab.Get_DataView(i)("wae_Wert")
                        dr("jn__VermFord_bis") = oDBTab.Get_DataView(i)("jn__VermFord")
                        dr("lon_Art") = oDBTab.Get_DataView(i)("lon_Art")
                    End If

                    dr("txt_Beschreibung") = oDBTab.Get_DataView(i)("txt_Beschreibung")
                    dr("byt_bPers") = oDBTab.Get_DataView(i)("byt_bPers")
                    dr("txt_Kategorie") = oDBTab.Get_DataView(i)("txt_Kategorie")
                    Exit For
                End If
            Next
        Next

        'Differenzen bilden
        Dim Sa As Double = 0
        Dim Sb As Double = 0
        For Each dr As DataRow In dt.Rows
            ' An asset present on only one date gets 0 on the other. Example: 0 at start and 1000
            ' at end give a change of 1000 and dbl_DiffProz 0, because the start is 0.
            If dr("wae_Wert_ab") Is System.DBNull.Value Then dr("wae_Wert_ab") = 0
            If dr("wae_Wert_bis") Is System.DBNull.Value Then dr("wae_Wert_bis") = 0

            ' Liabilities are negated. Example: 400 at start and 300 at end become -400 and -300,
            ' giving a change of 100 and dbl_DiffProz Round(100 / -400, 4) = -0.25.
            If Not IsDBNull(dr("jn__VermFord_ab")) AndAlso dr("jn__VermFord_ab") = False Then
                dr("wae_Wert_ab") = dr("wae_wert_ab") * -1
            End If
            If Not IsDBNull(dr("jn__VermFord_bis")) AndAlso dr("jn__VermFord_bis") = False Then
                dr("wae_Wert_bis") = dr("wae_wert_bis") * -1
            End If

            Sa += dr("wae_Wert_ab")
            Sb += dr("wae_Wert_bis")
            dr("wae_Veraenderung") = Math.Round(dr("wae_Wert_bis") - dr("wae_Wert_ab"), 2)

            If dr("wae_Wert_ab") <> 0 Then
                dr("dbl_DiffProz") = Math.Round(dr("wae_Veraenderung") / dr("wae_Wert_ab"), 4)
            Else
                dr("dbl_DiffProz") = 0
            End If

            Try
                ' Takes the first digit of lon_Art; below 3 sets jnVermReport True. If the
                ' conversion fails, for example on an empty value, the row is also set True.
                If CInt(Mid(dr("lon_Art").ToString, 1, 1)) < 3 Then
                    dr("jnVermReport") = True
                Else
                    dr("jnVermreport") = False
                End If
            Catch ex As Exception
                dr("jnVermreport") = True
            End Try

        Next

        ' A ratio, not a percentage. Example: Sa 10000 and Sb 11000 give Round(1000 / 10000, 4) =
        ' 0.1.
        If Sa <> 0 Then
            GesamtP = Math.Round(Math.Round(Sb - Sa, 2) / Sa, 4)
        Else
            GesamtP = 0
        End If

        'summen bilden
        If MitSummenzeile Then
            Dim dr As DataRow
            ' Sa and Sb were summed before this row exists, so the sum row is not counted in
            ' itself. It is added with zeros and then found by its description to receive the
            ' totals.
            dr = dt.NewRow
            dr("ID") = Guid.NewGuid
            dr("wae_Wert_ab") = 0
            dr("wae_Wert_bis") = 0
            dr("txt_Beschreibung") = "SUMMEN:"
            dr("byt_bPers") = 0
            dr("wae_Veraenderung") = 0
            dr("dbl_DiffProz") = 0
            dr("txt_Kategorie") = ""
            dr("lon_Art") = 999999999
            dr("jn__VermFord_ab") = False
            dr("jn__VermFord_bis") = False
            dt.Rows.Add(dr)

            For Each r As DataRow In dt.Rows
                If r("txt_Beschreibung") = "SUMMEN:" Then
                    r("wae_Wert_ab") = Sa
                    r("wae_Wert_bis") = Sb
                    r("wae_Veraenderung") = Math.Round(r("wae_Wert_bis") - r("wae_Wert_ab"), 2)
                    If r("wae_Wert_ab") <> 0 Then
                        r("dbl_DiffProz") = Math.Round(r("wae_Veraenderung") / r("wae_Wert_ab"), 4)
                    Else
                        r("dbl_DiffProz") = 0
                    End If
                    Exit For
                End If
            Next

        End If

        Dim oDV As DataView
        ' The returned view has no filter or sort, so rows keep the order of the distinct-id
        ' query.
        oDV = New DataView(dt)
        Return oDV

    End Function
    ''' <summary>
    ''' Art 1 to 4 selects both the data preparation and the .repx file. Mode 3 of
    ''' b1Admin2Einzel3GesDoku returns the finished report to the caller without a wait form. Other
    ''' modes show a preview, or in development the designer, and return Nothing.
    ''' </summary>
    Public Function Report_VermEntwicklung(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3vvReport4X As Byte, ByVal bInhaberx As Byte, ByVal Art As Byte, ByVal DatumAb As Date, ByVal datumBis As Date) As XtraReport
        'Funktion: erstellt einen Vermögensentwicklungsreport
        'benötigt vier Dataview für die Instanzierung der Grafen (Anm. im Klass_RE_Chart_Vermoegensentwicklung)
        'Art1="Tabelle Vermögensentwicklung"
        'Art2="Chart Reinvermögen zeitlich"
        'Art3="Chart Vermögensentwicklung"     
        'Art4="kategoriensummen"      

        Dim DaAb As Date
        Dim daBis As Date
        Dim Formx As Form_warten
        Dim Ver As DataView
        ' The wait form exists only outside mode 3. That mode returns before Formx.Ende is called.
        If b1Admin2Einzel3GesDoku <> 3 Then
            Formx = New Form_warten("Vorschau wird erstellt ...", True)
            Formx.Show()
            Formx.Refresh()
        End If

        Dim GesamtP As Double = 0
        If Art = 1 Then
            '1. Tabelle Vermögensentwicklung
            Ver = DV_fuer_VE_Tabelle_erstellen(DatumAb, datumBis, DaAb, daBis, verm1Verb2Alle3vvReport4X, bInhaberx, M_Prog.IDKunde, False, GesamtP)
            ' The table function has already shown its own message, so only the wait form is
            ' closed here.
            If Ver Is Nothing Then
                'Fehlertext wird in Funktion "DV_fuer_VE_Tabelle_erstellen ausgegeben
                If Not Formx Is Nothing Then Formx.Ende()
                Return Nothing
            End If
        End If

        ' DT is loaded only when it is Nothing; an already loaded DT is reused as it is.
        If Art = 2 Then
            '2. Chart Reinvermögen
            If DT Is Nothing Then
                Daten_einlesenInDV(M_Prog.IDKunde) 'default für M_Prog
            End If
            Dim StartWert As Double
            ' Art 2 passes mode 4 with Kategorienansicht True, which leads to
            ' KategorieSummenBilden. Art 3 passes mode 3 for monthly net worth, and Art 4 passes
            ' mode 5 for the assets and liabilities split, all with quarterly thinning.
            Daten_Chart_filtern(bInhaberx, 4, DatumAb, datumBis, True, StartWert, 3)
        End If

        If Art = 3 Then
            '3.Chart Vermögensentwicklung
            If DT Is Nothing Then
                Daten_einlesenInDV(M_Prog.IDKunde) 'default für M_Prog
            End If
            Dim StartWert As Double
            Daten_Chart_filtern(bInhaberx, 3, DatumAb, datumBis, False, StartWert, 3)
        End If

        If Art = 4 Then
            '4.Chart kategoriensummen
            If DT Is Nothing Then
                Daten_einlesenInDV(M_Prog.IDKunde) 'default für M_Prog
            End If
            Dim StartWert As Double
            Daten_Chart_filtern(bInhaberx, 5, DatumAb, datumBis, False, StartWert, 3)
        End If

        Dim sReportdatei As String = ""
        ' An Art outside 1 to 4 leaves the file name empty.
        If Art = 1 Then
            sReportdatei = "XRVermEntw1.repx"
        End If
        If Art = 2 Then
            sReportdatei = "XRVermEntw2.repx"
        End If
        If Art = 3 Then
            sReportdatei = "XRVermEntw3.repx"
        End If
        If Art = 4 Then
            sReportdatei = "XRVermEntw4.repx"
        End If

        Dim report1 As New XtraReport
        report1.FilterString = ""
        ' Loads the layout file from the application directory, replacing the instance created
        ' just above.
        report1 = XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, sReportdatei), True)
        'Datquelle bestimmen
        If Art = 1 Then report1.DataSource = Ver
        If Art >= 2 Then
            'hier die Daten_Chart entsprechend einsetzen
            report1.DataSource = DT_Chart
        End If
        If Art = 1 Then
            report1.Bands("PageFooter").Controls("xrPersonen").Text = M_Prog.oPersonen.VertragsinhaberText
        End If
        Class_Report.StandardReportParameter(report1)

        Class_Report.SetTextWatermarkInDemoversion(report1)

        ' These parameter names must exist in the loaded layout; Item is looked up by name.
        report1.Parameters.Item("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaberx)

        'Fehler in Verm_EntwFilter: verm1Verb2Alle3vvReport4X wird in der Form bereits berücksichtigt
        If Art = 1 Then
            ' Mode 4 is shown to the report as 3; all other values pass unchanged.
            report1.Parameters.Item("verm1Verb2Alle3x").Value = IIf(verm1Verb2Alle3vvReport4X = 4, 3, verm1Verb2Alle3vvReport4X)
            report1.Parameters.Item("DatumAb").Value = DaAb
            report1.Parameters.Item("DatumBis").Value = daBis
            report1.Parameters.Item("GesamtP").Value = GesamtP
        End If

        If b1Admin2Einzel3GesDoku = 3 Then Return report1

        Formx.Ende()

        Dim p As Form_Druckvorschau
        Dim DesignerAufrufen As Boolean = False

        ' Only in development builds does the user choose between designer and preview. The
        ' designer path returns without showing a preview.
        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", System.Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DesignerAufrufen = True
            Else
                DesignerAufrufen = False
            End If
        End If
        If DesignerAufrufen Then

            'Reportdesigner starten und in entsprechendem Formular einbetten
            report1.ShowDesignerDialog()

            Return Nothing
        End If

        report1.ShowPreviewMarginLines = False

        ' The preview is modal. Once it closes, the form and the report are disposed and the
        ' method returns Nothing.
        p = New Form_Druckvorschau(report1, True, False)
        p.ShowDialog()
        p.Close()
        p.Dispose()
        report1.Dispose()
        Return Nothing

    End Function

End Class
