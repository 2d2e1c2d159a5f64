''' <summary>
''' Keeps one interest-bearing security contract as a set of linked records (contract, asset entry,
''' security, detail, partner, cash flow, appointments) and moves them between the database, the
''' calculations and the report. Projektdaten_Laden either assigns a fresh contract ID for a new
''' entry or reads the contract first and follows its keys to the other records.
''' WP_Daten_Laden_Bei_Neuanlage can attach an already stored security by ISIN before saving.
''' Projektdaten_Speichern writes all records in one transaction, wiring their IDs together.
''' Daten_Aktualisieren derives time-proportional gain and tax figures on the detail object, which
''' ReportDatenLesen turns into a report row.
''' </summary>
Public Class Class_Finanzierungsschatz
    Implements iVVDaten, iVVDatenAktualisieren, iVVReportDaten

    ''' <summary>
    ''' These public record objects are shared by every method here and by callers;
    ''' Projektdaten_Laden fills them, or the caller does before a new entry is saved.
    ''' </summary>
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oWP As New cWP
    Public oDetail As New cDetailWertpapier
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus
    ''' <summary>
    ''' Used only by Zahlungsplan_Fuellen; it is neither loaded nor saved by this class.
    ''' </summary>
    Public oZP As New Class_Zahlungsplan
    Public oTermine As New cTermine
    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As Guid
    ''' <summary>
    ''' Set by WP_Daten_Laden_Bei_Neuanlage; when True, saving a new entry updates the found
    ''' security instead of inserting another one.
    ''' </summary>
    Public WPbeiNeuVorhanden As Boolean = False

    ' ____________________________________________________________ Eigenschaften ____________________________________________________
    ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property
    #Region "Projektdaten_Laden_NEU"
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt
        ' A new entry gets its contract ID here, so Projektdaten_Speichern can link cash flow and
        ' appointments to it before any row exists.
        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid()
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If
        If AenderArt <> eAenderArt.Neu Then
            Dim dbEOF As String = ""
            ' The contract must be read first because its VermVerb, Vertragspartner and
            ' Vertragsdetails fields are the keys for the following reads; the security key in
            ' turn comes from the asset entry.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, dbEOF)
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)
            oWP.DatenLesenAusDB(oVermVerb.idWP)
            ' The cash-flow record is located by contract ID before it is read; appointments are
            ' also read by contract ID.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, CByte(1), CByte(1))
            oEinAus.DatenLesenAusDB_EinAus()
            oTermine.DatenLesenAusDB(_ID_Vertrag, 1)
        End If
    End Sub
    #End Region
    #Region "WP_Daten_Laden_Bei_Neuanlage"
    Friend Function WP_Daten_Laden_Bei_Neuanlage(ByVal ISIN As String) As Boolean
        ' Single quotes in the trimmed ISIN are doubled so the value stays inside the SQL literal.
        ' No match or a null result leaves oWP untouched and the flag False, so saving will insert
        ' a new security.
        Dim s As String = "SELECT ID FROM WP WHERE txt_ISIN='" & Replace(Trim(ISIN), "'", "''") & "'"
        Dim obj As Object = Class_DBCmd.DB_Scalar(s, M_Prog.oDB.Conn)
        If obj Is Nothing OrElse IsDBNull(obj) Then
            WPbeiNeuVorhanden = False
            Return False
        End If
        oWP.DatenLesenAusDB(CType(obj, Guid))
        WPbeiNeuVorhanden = True
        Return True
    End Function
    #End Region
    #Region "Projektdaten_Speichern_NEU"
    ''' <summary>
    ''' One transaction covers all writes; on any exception before commit it is rolled back, and
    ''' errors are logged, not rethrown. Open is outside Try, so the connection must be closed on entry.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim obj As Object
        Dim s As String
        M_Prog.oDB.Conn.Open()
        Dim Trans As System.Data.OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction()
        Dim bCommitted As Boolean = False
        Try
            If AenderArt = eAenderArt.Neu Then
                ' A security found by ISIN is updated rather than inserted, which avoids a second
                ' row for the same ISIN.
                If WPbeiNeuVorhanden = True Then
                    oWP.DatenSpeichernInDB(eAenderArt.Aendern, Trans)
                Else
                    oWP.DatenSpeichernInDB(AenderArt, Trans)
                End If
                ' Order matters: the security is saved first so its ID can go into the asset
                ' entry, and the asset entry and detail are saved before the contract, which
                ' stores their IDs; cash flow and appointments then take the contract ID.
                oVermVerb.idWP = oWP.ID
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oDetail.DatenSpeichernInDB(AenderArt, Trans)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
                oTermine.idVertrag = _ID_Vertrag
                oTermine.DatenSpeichernInDB(AenderArt, Trans)
            End If
            If AenderArt = eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, Trans)
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                oWP.DatenSpeichernInDB(AenderArt, Trans)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
                ' A contract marked as deleted closes its appointments in the same update by
                ' flagging them done.
                If oVertrag.geloescht = True Then
                    oTermine.erledigt = True
                End If
                oTermine.DatenSpeichernInDB(AenderArt, Trans)
            End If
            If AenderArt = eAenderArt.Loeschen Then
                oDetail.DatenSpeichernInDB(AenderArt, Trans)
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
                ' Appointments without memo text are deleted with the contract; ones with a memo
                ' are kept as internal, done entries detached from the contract through an empty
                ' ID, so the note survives.
                If Trim(oTermine.Memo).Length = 0 Then
                    oTermine.DatenSpeichernInDB(AenderArt, Trans)
                Else
                    oTermine.idVertrag = System.Guid.Empty
                    oTermine.intern = True
                    oTermine.erledigt = True
                    oTermine.DatenSpeichernInDB(eAenderArt.Aendern, Trans)
                End If
            End If
            Trans.Commit()
            bCommitted = True
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
            ' The security check runs after commit and outside the transaction, so the security
            ' deletion is not part of the rollback. A count above zero keeps the security; zero or
            ' a non-numeric result deletes it.
            If AenderArt = eAenderArt.Loeschen Then
                s = " Select count(*) From VermVerb WHERE ID__idWP = {guid {" & oWP.ID.ToString & "}}"
                obj = Class_DBCmd.DB_Scalar(s, M_Prog.oDB.Conn)
                If IsNumeric(obj) = True AndAlso CInt(obj) > 0 Then
                    ' Wertpapier loeschen wenn nicht mehr referenziert, bleibt sonst unsichtbar weil nicht mehr referenziert
                Else
                    oWP.DatenSpeichernInDB(AenderArt)
                End If
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class Finanzierungsschatz > Projektdaten_Speichern")
            ' Rollback is skipped once Commit has succeeded, because errors from closing or from
            ' the later security deletion also end up here.
            If Not bCommitted Then
                Trans.Rollback()
            End If
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try
    End Sub
    #End Region
    #Region "VSL_Steuern_berechnen"
    ''' <summary>
    ''' Returns the tax on the discount (Nennwert minus Kaufpreis); the sum collected in Netto is
    ''' tax, each bucket's amount minus the NettoBerechnen result, rounded to cents. Example:
    ''' Nennwert 1000 and Kaufpreis 950 give 50 in one bucket; if NettoBerechnen returned 36.81, the
    ''' result would be 13.19. A zero or negative discount, or an owner for whom BO_EVST comes back
    ''' True, yields 0.
    ''' </summary>
    Public Function VslSteuernBerechnen(ByVal byt_Vertragseigner As Byte, ByVal Kaufdatum As Date, ByVal Kaufpreis As Double, _
                                                                       ByVal Nennwert As Double) As Double
        Dim StRechnen As New Class_Steuerrechnen
        Dim BO_EVST As Boolean
        Dim BO_Kirchensteuer As Boolean
        Dim dbl_KirSt As Double
        Dim int_Jahresendung As Long = 0
        BO_EVST = False
        BO_Kirchensteuer = False
        dbl_KirSt = 0
        ' Fills both flags and the church tax rate by reference for the given owner; the rate is
        ' zeroed below unless church tax applies.
        M_Prog.oPersonen.SteuerZastKirche(byt_Vertragseigner, BO_EVST, BO_Kirchensteuer, dbl_KirSt)
        If BO_EVST = True Then
            Return 0
        End If
        If BO_Kirchensteuer = False Then
            dbl_KirSt = 0
        End If

        Dim WG As Double
        Dim Steuer, Netto As Double
        Dim dbl_Zins_550_Tage As Double = 0 '__25%
        Dim dbl_Zins_Altbestand As Double = 0 '__25%
        Dim dbl_Zins_ab_2009 As Double = 0 '__?%
        WG = Nennwert - Kaufpreis
        ' The purchase date selects the bucket and the code passed to NettoBerechnen: after the
        ' cutoff 27; before it 25 if bought less than a year ago, otherwise 26. For date-only
        ' values just one bucket receives the discount.
        If Kaufdatum > New Date(2008, 12, 31) Then
            int_Jahresendung = 27
            dbl_Zins_ab_2009 += WG
        End If
        If Kaufdatum < New Date(2009, 1, 1) Then
            If Kaufdatum.AddYears(1) > Today.Date Then
                int_Jahresendung = 25
                dbl_Zins_550_Tage += WG
            Else
                int_Jahresendung = 26
                dbl_Zins_Altbestand += WG
            End If
        End If
        Netto = 0
        If dbl_Zins_550_Tage > 0 Then
            Dim brutto As Double
            ' The bucket amount is passed as both decimal arguments; the returned value is taken
            ' as the amount left after tax.
            brutto = StRechnen.NettoBerechnen(int_Jahresendung, Today.Year, CDec(dbl_Zins_550_Tage), CDec(dbl_Zins_550_Tage), dbl_KirSt, 0, 0)
            Steuer = dbl_Zins_550_Tage - brutto
            Steuer = Class_KfmRechnen.KfmRunden(Steuer, 2)
            Netto += Steuer
        End If
        If dbl_Zins_Altbestand > 0 Then
            Dim brutto As Double
            brutto = StRechnen.NettoBerechnen(int_Jahresendung, Today.Year, CDec(dbl_Zins_Altbestand), CDec(dbl_Zins_Altbestand), dbl_KirSt, 0, 0)
            Steuer = dbl_Zins_Altbestand - brutto
            Steuer = Class_KfmRechnen.KfmRunden(Steuer, 2)
            Netto += Steuer
        End If
        If dbl_Zins_ab_2009 > 0 Then
            Dim brutto As Double
            brutto = StRechnen.NettoBerechnen(int_Jahresendung, Today.Year, CDec(dbl_Zins_ab_2009), CDec(dbl_Zins_ab_2009), dbl_KirSt, 0, 0)
            Steuer = dbl_Zins_ab_2009 - brutto
            Steuer = Class_KfmRechnen.KfmRunden(Steuer, 2)
            Netto += Steuer
        End If
        Return Netto
    End Function
    #End Region
    #Region "Daten_Aktualisieren_NEU"
    ''' <summary>
    ''' Spreads the gain (Endwert minus Startwert) and the detail's Stand minus Stand_St linearly
    ''' over the term: 0 up to the start date, the full difference from the end date on, otherwise
    ''' difference / term days * elapsed days. Example: a 365-day term with 182 days elapsed and a
    ''' difference of 100 gives 100 / 365 * 182 ≈ 49.86.
    ''' </summary>
    Friend Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        Dim Gewinn, Stand As Double
        Dim Tage As Integer

        ' Called outside the Try, so an error there propagates to the caller instead of being
        ' logged here.
        Anlagedauer_und_Liquiditaet_ermitteln()

        Try
            ' Double.MinValue marks an unset Stand_St; copying Stand makes the first tax
            ' difference zero.
            If oDetail.Stand_St = Double.MinValue Then
                oDetail.Stand_St = oDetail.Stand
            End If

            Dim diffW As Double = oVermVerb.Endwert - oVermVerb.Startwert  'Bewertung (entspricht Gewinn/Verlust vor Steuern)
            Dim diffS As Object = oDetail.Stand - oDetail.Stand_St
            If Today.Date <= oVermVerb.Startdatum Then
                Gewinn = 0
                Stand = 0
            End If

            ' If start and end date are equal and today is on or past them, this branch overwrites
            ' the zeros set just above.
            If Today.Date >= oVermVerb.Enddatum Then
                'korrekte GUV
                Gewinn = diffW
                Stand = CDbl(diffS)
            End If

            If Today > oVermVerb.Startdatum AndAlso Today.Date < oVermVerb.Enddatum Then
                Tage = DateDiff(DateInterval.Day, oVermVerb.Startdatum, oVermVerb.Enddatum)
                Gewinn = diffW / Tage * DateDiff(DateInterval.Day, oVermVerb.Startdatum, Today.Date)
                Stand = diffS / Tage * DateDiff(DateInterval.Day, oVermVerb.Startdatum, Today.Date)
            End If

            With oDetail
                .GewinnVerlust = Gewinn
                .Kaufspesen = 0  'da bei FinSchatz keine Kaufspesen als Wert
                .maxSteuerabzug = Stand
                .vsVerkSpesen = 0  'da bei FinSchatz keine Verkaufsspesen als Wert
                .ErtragB = 0   'da bei FinSchatz keine Entnahmen als Wert
                .Stand = .Stand
                .Stand_vS = .Stand
                ' Stand_St is lowered by the pro-rated amount, and the next run measures its
                ' difference against this new value.
                .Stand_St = .Stand - Stand
                .Stand_vS_St = .Stand_St  'da bei FinSchatz kein Verkaufsspesenabzug als Wert
                ' Gain as a percentage of the invested amount, e.g. 50 on 1000 gives 5.
                .GVp = .GewinnVerlust * 100 / .investiert 'Gewinn/Verlust%
                .GVgesamt = .GewinnVerlust
            End With
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Finanzierungsschatz > Daten_Aktualisieren")
        End Try
    End Sub
    #End Region
    #Region "Anlagedauer_und_Liquiditaet_ermitteln - Berechnung"
    ''' <summary>
    ''' Buckets the calendar months from today to the end date into classes 1 to 5 (0–3, 4–12,
    ''' 13–36, 37–72, 73 and more) and copies the class to Liquiditaet. An end date already passed
    ''' gives a negative count matching no bucket, so Anlagedauer keeps its previous value, which is
    ''' still copied. DateDiff counts month boundaries crossed, so an end date one day into the next
    ''' month counts as 1.
    ''' </summary>
    Public Sub Anlagedauer_und_Liquiditaet_ermitteln()
        With oVermVerb
            If IsDate(.Enddatum) Then
                Dim Monate As Long = DateDiff(DateInterval.Month, Today.Date, .Enddatum)
                If Monate >= 0 AndAlso Monate <= 3 Then  '0 bis 3  kurz
                    .Anlagedauer = 1
                ElseIf Monate >= 4 AndAlso Monate <= 12 Then  '4 bis 12  kurz
                    .Anlagedauer = 2
                ElseIf Monate >= 13 AndAlso Monate <= 36 Then   '13 bis 36  mittel
                    .Anlagedauer = 3
                ElseIf Monate >= 37 AndAlso Monate <= 72 Then   '37 bis 72  lang
                    .Anlagedauer = 4
                ElseIf Monate >= 73 Then  '>=73  unbestimmt
                    .Anlagedauer = 5
                End If
                .Liquiditaet = .Anlagedauer
            End If
        End With
    End Sub
    #End Region
    ''' <summary>
    ''' Rebuilds the payment plan from scratch: reset, one investment on the start date, an end
    ''' without interest capitalisation paying Zinsbetrag, then the calculation; errors are logged,
    ''' not rethrown.
    ''' </summary>
    Public Sub Zahlungsplan_Fuellen(ByVal StartDatum As Date, ByVal StartWert As Double, ByVal Zinsbetrag As Double, ByVal Enddatum As Date)
        Try
            oZP.Do_1NeueBerechnung()
            oZP.Do_Anlage(StartDatum, 0, StartWert)
            oZP.Do_EndeOhneZinskapitalisierungFinSchatz(Enddatum, Zinsbetrag)
            oZP.Zahlungsplan_berechnen()
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub
    #Region "ReportDatenLesen_NEU"
    ''' <summary>
    ''' Adds one row describing this security to DT_Report; a zero or negative quantity adds
    ''' nothing. The text uses HTML-like tags and lists quantity with currency, name, interest rate
    ''' to three decimals, due date, contract number, partner, bank code when positive, and
    ''' collateral details when the entry is flagged as security for a loan.
    ''' </summary>
    Public Sub ReportDatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim drNew As DataRow
        Dim strText As New System.Text.StringBuilder("", 200)
        If oDetail.Stueck <= 0 Then
            ' sollte nie sein wenn, dann muesste man auch die Buchungen anschauen ob nur VT enthalten sind
            Exit Sub
        Else
            strText.Append("<b>" & _
                IIf(oDetail.Stueck = Double.MinValue, "0", FormatNumber(oDetail.Stueck, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)) & " " & _
                oWP.waehrungskuerzel & "  </b> " & oWP.Bezeichnung)
            strText.Append("<br>Zinssatz: " & Format(oWP.Zinssatz1, "#0.000") & "%    ")
            strText.Append("  Fällig: " & oVermVerb.Enddatum.ToShortDateString)
            strText.Append("<br>Nr. " & oVertrag.Vertragsnummer & "  " & oVP.Firma1 & _
                IIf(oVP.BLZ > 0, "  BLZ: " & oVP.BLZ.ToString, ""))
            If oVermVerb.JN_Kreditsicherheit = True Then
                strText.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
                Dim oSicherheit As New Class_Sicherheiten
                strText.Append(oSicherheit.Sicherheit(oVermVerb.ID))
                oSicherheit = Nothing
            End If

            drNew = DT_Report.NewRow
            drNew.Item("WertAktuell") = oVermVerb.WertAktuell
            drNew.Item("Vertragseigner") = oVertrag.Vertragseigner
            drNew.Item("Art") = oVertrag.VArt
            drNew.Item("txtText") = strText.ToString
            drNew.Item("jnVermFord") = oVermVerb.VermFord
            drNew.Item("txt_Kategorie") = oVermVerb.Kategorie
            drNew.Item("byt_bKategorie") = oVermVerb.bKategorie
            ' The owner's display name comes from the shared person list via the contract owner
            ' key.
            drNew.Item("sInhaber") = M_Prog.oPersonen.Get_Name(oVertrag.Vertragseigner)
            drNew.Item("sVermFord") = IIf(oVermVerb.VermFord = True, "Vermögen", "Verbindlichkeiten")
            DT_Report.Rows.Add(drNew)
        End If
    End Sub
    #End Region
End Class
