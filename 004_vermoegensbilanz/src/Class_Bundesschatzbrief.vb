''' <summary>
''' Keeps one fixed-interest bond holding in two variants, one paying interest out each year (type
''' A) and one capitalising it (type B), and links its contract, holding, detail, security,
''' cash-flow and two appointment records through the public objects below. Projektdaten_Laden fills
''' those objects from the database, or only creates a new contract ID for a new entry; for a new
''' entry, WP_Daten_Laden_Bei_Neuanlage can then pick up an existing security by ISIN.
''' Daten_Aktualisieren builds a payment plan in oZP from the bond's yearly rates and uses it to set
''' current value, yield, current rate, gain, tax and a liquidity class. Projektdaten_Speichern
''' writes every object in a single OleDb transaction. Get_Umsaetze_Unreg and ReportDatenLesen turn
''' the loaded state into income rows and a report row.
''' </summary>
Public Class class_Bundesschatzbrief

    Implements iVVDaten
    Implements iVVDatenAktualisieren
    Implements iVVReportDaten
    Implements iVV_Umsaetze_unreg



    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oDetail As New cDetailWertpapier
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus
    ''' <summary>
    ''' Payment plan shared by Zahlungsplan_Fuellen, which fills and computes it, and
    ''' Daten_Aktualisieren, which reads value, yield and interest from it.
    ''' </summary>
    Public oZP As New Class_Zahlungsplan
    ''' <summary>
    ''' The two appointment records are told apart by the index 1 or 2 passed when loading them in
    ''' Projektdaten_Laden.
    ''' </summary>
    Public oTermine1 As New cTermine
    Public oTermine2 As New cTermine
    Public oWP As New cWP

    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As System.Guid


    ''' <summary>
    ''' Set by WP_Daten_Laden_Bei_Neuanlage; for a new entry it makes Projektdaten_Speichern save
    ''' the security with SpeichernIgnorieren instead of Neu.
    ''' </summary>
    Public WPbeiNeuVorhanden As Boolean = False


    ReadOnly Property ID_Vertrag() As System.Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    ''' <summary>
    ''' For Neu only a fresh contract ID is made and nothing is read, so the objects keep their
    ''' defaults; otherwise the contract row is read first because its keys point to the holding,
    ''' partner and detail rows, and the holding's idWP then points to the security.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden

        _AenderArt = AenderArt


        If AenderArt = M_Prog.eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If


        If AenderArt <> M_Prog.eAenderArt.Neu Then

            ' Haupttabelle lesen ...
            oVertrag.DatenLesenAusDB(_ID_Vertrag)

            ' weitere Tabellen lesen ...
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)

            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)
            oWP.DatenLesenAusDB(oVermVerb.idWP)

            ' Finds the cash-flow record that belongs to this contract before reading it.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 1, 1)
            oEinAus.DatenLesenAusDB_EinAus()

            oTermine1.DatenLesenAusDB(_ID_Vertrag, 1)
            oTermine2.DatenLesenAusDB(_ID_Vertrag, 2)

        End If

    End Sub

    ''' <summary>
    ''' Looks the security up by trimmed ISIN, with single quotes doubled for the SQL literal.
    ''' Returns False and clears WPbeiNeuVorhanden when no row or a DBNull comes back; otherwise
    ''' loads that security into oWP and sets the flag.
    ''' </summary>
    Friend Function WP_Daten_Laden_Bei_Neuanlage(ByVal ISIN As String) As Boolean

        Dim sql As String = "SELECT ID FROM WP WHERE txt_ISIN='" & Replace(Trim(ISIN), "'", "''") & "'"
        Dim ID As Object = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)

        If ID Is Nothing OrElse IsDBNull(ID) Then
            WPbeiNeuVorhanden = False
            Return False
        Else
            ' --- WP Daten laden ---
            oWP.DatenLesenAusDB(ID)
            WPbeiNeuVorhanden = True
            Return True
        End If

    End Function

    ''' <summary>
    ''' Opens the shared connection and runs all writes in one transaction, so a failure in any
    ''' object rolls back the rest. The order inside each branch matters: for Neu the security is
    ''' saved before the holding so that oWP.ID can be copied into idWP, and holding and detail come
    ''' before the contract, whose foreign keys are taken from them.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern

        ' Alle Daten innerhalb einer Transaktion speichern ...
        Dim tn As System.Data.OleDb.OleDbTransaction

        M_Prog.oDB.Conn.Open()  ' Conn öffnen, Transaktion starten, Daten speichern, Transaktion abschliessen, Conn schliessen
        tn = M_Prog.oDB.Conn.BeginTransaction

        Try
            If AenderArt = M_Prog.eAenderArt.Neu Then
                '-- falls Wertpapier neu angelegt wurde, dieses als 'zusätzliches' Wertpapier anlegen --
                If WPbeiNeuVorhanden Then
                    oWP.DatenSpeichernInDB(M_Prog.eAenderArt.SpeichernIgnorieren, tn)
                Else
                    oWP.DatenSpeichernInDB(AenderArt, tn)
                End If

                ' Links the holding to the security that was either found by ISIN or newly saved
                ' just above.
                oVermVerb.idWP = oWP.ID
                oVermVerb.DatenSpeichernInDB(AenderArt, tn)

                oDetail.DatenSpeichernInDB(AenderArt, tn)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, tn)

                ' Cash-flow and appointment records get the contract ID assigned before saving,
                ' because for Neu they had none when loaded.
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tn)

                oTermine1.idVertrag = _ID_Vertrag
                oTermine1.DatenSpeichernInDB(AenderArt, tn)
                oTermine2.idVertrag = _ID_Vertrag
                oTermine2.DatenSpeichernInDB(AenderArt, tn)

            End If

            If AenderArt = M_Prog.eAenderArt.Aendern Then

                oDetail.DatenSpeichernInDB(AenderArt, tn)
                oVermVerb.DatenSpeichernInDB(AenderArt, tn)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, tn)

                oWP.DatenSpeichernInDB(AenderArt, tn)

                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tn)

                ' When the contract is marked as deleted, both appointments are marked done before
                ' they are written.
                If oVertrag.geloescht Then
                    oTermine1.erledigt = True
                End If
                oTermine1.DatenSpeichernInDB(AenderArt, tn)

                If oVertrag.geloescht Then
                    oTermine2.erledigt = True
                End If
                oTermine2.DatenSpeichernInDB(AenderArt, tn)

            End If

            If AenderArt = M_Prog.eAenderArt.Loeschen Then

                oDetail.DatenSpeichernInDB(AenderArt, tn)
                oVermVerb.DatenSpeichernInDB(AenderArt, tn)
                oVertrag.DatenSpeichernInDB(AenderArt, tn)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tn)

                ' An appointment without memo text is deleted with the contract. One with a memo
                ' is kept, detached from the contract with an empty ID, flagged internal and done,
                ' and written with SpeichernIgnorieren instead of Loeschen.
                If Trim(oTermine1.Memo).Length = 0 Then
                    oTermine1.DatenSpeichernInDB(AenderArt, tn)
                Else
                    oTermine1.idVertrag = System.Guid.Empty
                    oTermine1.intern = True
                    oTermine1.erledigt = True
                    oTermine1.DatenSpeichernInDB(M_Prog.eAenderArt.SpeichernIgnorieren, tn)
                End If


                If Trim(oTermine2.Memo).Length = 0 Then
                    oTermine2.DatenSpeichernInDB(AenderArt, tn)
                Else
                    oTermine2.idVertrag = System.Guid.Empty
                    oTermine2.intern = True
                    oTermine2.erledigt = True
                    oTermine2.DatenSpeichernInDB(M_Prog.eAenderArt.SpeichernIgnorieren, tn)
                End If

            End If


            ' After a successful commit the transaction's Connection is Nothing, so the Catch
            ' block skips the rollback for errors that occur later in this Try.
            tn.Commit()  ' Commit (alle Tabellen wurden aktualisiert) ...
            If Not M_Prog.oDB.Conn.State() = ConnectionState.Closed Then M_Prog.oDB.Conn.Close()


            ' After a delete, the security row is removed as well, but only when the count query
            ' returns a number and no holding references the security anymore. Example: a count of
            ' 1 keeps it, 0 deletes it. This step runs outside the committed transaction.
            If AenderArt = M_Prog.eAenderArt.Loeschen Then

                Dim sql As String = " Select count(*) From VermVerb WHERE ID__idWP = {guid {" & oWP.ID.ToString & "}}"
                Dim ob As Object = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)

                If Not IsNumeric(ob) OrElse CInt(ob) > 0 Then
                    ' --- Schritt entfernt, da immer ein eigener Datensatz bei Neuanlage eines Titel erfolgt (gleicher Titel kann mehrfach im Depot existieren) ---
                Else
                    oWP.DatenSpeichernInDB(AenderArt)
                End If

            End If


        Catch ex As Exception
            ' Errors are reported, the open transaction is rolled back and the connection is
            ' closed; the exception is not passed on.
            Class_Fehler.Fehler(ex, "class Bundesschatzbrief > Projektdaten_Speichern")

            If tn.Connection IsNot Nothing Then tn.Rollback()
            If Not M_Prog.oDB.Conn.State() = ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the bond's derived values from the loaded objects. The liquidity class is set
    ''' first, outside the Try. An unknown holding type reports an error and leaves the routine
    ''' before the plan is filled, so none of the later values change.
    ''' </summary>
    Friend Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren

        Dim TypABC As Char
        Dim zahlweise As Byte
        Dim Brutto As Double

        Liquiditaet_ermitteln()
        ' Resets the payment plan's settings before Zahlungsplan_Fuellen clears and refills it.
        oZP.Vorgaben_Setzen(0, 0, 0, 0, 0, 0, 2000, 0)

        Try

            ' Rückkaufswert ermitteln

            Brutto = Class_KfmRechnen.Zins(1, oVermVerb.Nominalbetrag, oWP.Zinssatz1, oWP.ZinslaufAb, oVertrag.Vertragsbeginn)
            ' Only the two holding types below are handled: the first maps to type A (interest
            ' paid out), the second to type B (interest capitalised). Both use 12 as the interval
            ' in months.
            Select Case oVermVerb.Art
                Case 105010501 : TypABC = "A" : zahlweise = 12
                Case 105010502 : TypABC = "B" : zahlweise = 12
                Case Else : Class_Fehler.Fehler("Falsche Art in Bundesschatzbrief") : Exit Sub
            End Select
            ' Brutto, the interest from ZinslaufAb up to the contract start, is handed in as the
            ' Stueckzins argument.
            Zahlungsplan_Fuellen(zahlweise, oVertrag.Vertragsbeginn, oWP.Zinssatz1, oVermVerb.Nominalbetrag, Brutto, oVermVerb.Startwert, oWP.ZinslaufAb, TypABC, oWP.Zinssatz2, oWP.Zinssatz3, oWP.Zinssatz4, oWP.Zinssatz5, oWP.Zinssatz6, oWP.Zinssatz7)

            oDetail.Rueckkaufswert = FormatNumber(oZP.Get_Rueckkaufswert)
            oVermVerb.WertAktuell = oDetail.Rueckkaufswert
            oVermVerb.Wertdatum = Today.Date
            ' The current value is the repurchase value at today from the plan, the date is today,
            ' and the yield is rounded to 2 places.
            oVermVerb.RenditeAktuell = Class_KfmRechnen.KfmRunden(oZP.GetRenditeHEUTE, 2)

            ' Alter counts from the interest start to today. Values 0 to 6 pick rates 1 to 7, one
            ' per year. Example: Alter 2 selects Zinssatz3. Alter 7 or more, or a negative value,
            ' leaves the holding's rate unchanged.
            Dim Alter As Integer = Allg.Alter_berechnen(oWP.ZinslaufAb, Date.Today.Date)

            ' --- aktuellen Zinssatz ermitteln ---
            With oVermVerb
                If IsNumeric(Alter) And Alter < 7 Then
                    Select Case Alter
                        Case 0 : .Zinssatz = oWP.Zinssatz1
                        Case 1 : .Zinssatz = oWP.Zinssatz2
                        Case 2 : .Zinssatz = oWP.Zinssatz3
                        Case 3 : .Zinssatz = oWP.Zinssatz4
                        Case 4 : .Zinssatz = oWP.Zinssatz5
                        Case 5 : .Zinssatz = oWP.Zinssatz6
                        Case 6 : .Zinssatz = oWP.Zinssatz7
                    End Select
                End If
            End With


            ' Betragszahlung
            If TypABC = "A" Then
                ' Only type A has a recurring payout, so only then the next interest payment from
                ' the plan becomes the cash-flow amount.
                oEinAus.Betrag = oZP.GetnaechsteZinsZahlung
                oEinAus.jahrBetrag = oEinAus.JahrBetrag_setzen
            End If


            Dim VSt As Double = 0

            ' Gewinn
            With oDetail

                ' Type A pays interest out, so the repurchase value stays near the amount invested
                ' and the gross interest paid so far must be added. Example: invested 10000, value
                ' 10000, interest paid 300 gives 300. For type B the interest is already in the
                ' value: invested 10000, value 10600 gives 600.
                .GewinnVerlust = Math.Round(oDetail.Rueckkaufswert - .investiert, 2) + IIf(TypABC = "A", oZP.GetZinsBruttoBisDatum(Today.Date), 0)

                ' Steuern
                If TypABC = "B" Then VSt = VslSteuernBerechnen(Today.Date, .GewinnVerlust) : .maxSteuerabzug = VSt   ' Verwendung: Zin, Gwv und ErtragB
                ' maxSteuerabzug is the tax on the whole gain, including the paid-out interest for
                ' type A.
                If TypABC = "A" Then VSt = VslSteuernBerechnen(Today.Date, .GewinnVerlust) : .maxSteuerabzug = VSt   ' Verwendung: Zin, Gwv und ErtragB


                .ErtragB = 0                ' // --- Bruttoertrag im lfd. Jahr ---
                .vsVerkSpesen = 0

                .Stand = oDetail.Rueckkaufswert

                If TypABC = "B" Then
                    .Stand = oDetail.Rueckkaufswert
                    .Stand_vS = .Stand
                    .Stand_St = .Stand - VSt
                    .Stand_vS_St = .Stand_St
                End If

                If TypABC = "A" Then
                    ' For type A the tax for the net Stand is recomputed on value growth only, and
                    ' it replaces the VSt used for maxSteuerabzug. Example: Stand 10000, invested
                    ' 10000 gives VSt 0 and Stand_St 10000.
                    VSt = VslSteuernBerechnen(Today.Date, .Stand - .investiert) ' Verwendung: Zin, Gwv und ErtragB
                    .Stand_vS = .Stand
                    .Stand_St = .Stand - VSt
                    .Stand_vS_St = .Stand_St
                End If

                ' für Statusanzeige 
                .GVp = .GewinnVerlust * 100 / .investiert
                .GVgesamt = .GewinnVerlust
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Bundesschatzbrief > Daten_Aktualisieren")
        End Try

    End Sub

    ''' <summary>
    ''' Sorts the holding into liquidity classes 1 to 5 from a month count. The count starts at the
    ''' truncated nominal divided by 5000 and is capped at the months from dGetVon to the end date.
    ''' If today is still within the first year, the months until dGetVon are added.
    ''' </summary>
    Public Sub Liquiditaet_ermitteln()

        Dim bGetAbErstesFaelligkeitsdatum As Boolean = False    ' für Bundesschatzbriefe
        Dim dGetVon As Date

        With oVermVerb

            ' The start is taken back from the end date by the term of each type, 6 years for the
            ' first and 7 for the second, matching the yearly schedules in Zahlungsplan_Fuellen.
            ' For any other type dGetVon stays at the default date.
            If .Art = 105010501 Then dGetVon = .Enddatum.AddYears(-6)
            If .Art = 105010502 Then dGetVon = .Enddatum.AddYears(-7)


            ' In the first year no early access is counted, so the start moves to the first
            ' anniversary and the months until then are added further below.
            If Today.Date < dGetVon.AddYears(1) Then
                dGetVon = dGetVon.AddYears(1)
                bGetAbErstesFaelligkeitsdatum = True
            End If


            Dim anzQChinzu As Integer = Fix(.Nominalbetrag / 5000)

            If DateDiff(DateInterval.Month, dGetVon, .Enddatum) < anzQChinzu Then
                ' Example: a nominal of 20000 gives 4; with 40 months left it stays 4; if the
                ' first anniversary is 8 months away, 8 is added, giving 12 and class 2.
                anzQChinzu = DateDiff(DateInterval.Month, dGetVon, .Enddatum)
            End If

            ' Jahre zu Monaten addieren ...

            If bGetAbErstesFaelligkeitsdatum Then
                anzQChinzu += DateDiff(DateInterval.Month, Today.Date, dGetVon)
            End If

            ' A negative count, for example when the end date is already past, matches no case and
            ' leaves Liquiditaet unchanged.
            Select Case anzQChinzu
                Case 0 To 3 : .Liquiditaet = 1
                Case 4 To 12 : .Liquiditaet = 2
                Case 13 To 36 : .Liquiditaet = 3
                Case 37 To 72 : .Liquiditaet = 4
                Case Is > 72 : .Liquiditaet = 5
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Adds this bond's expected income rows within dAb to dBis inclusive to DT_Ums. It returns
    ''' without rows when the owner filter, the account filter or an outflow-only request excludes
    ''' it.
    ''' </summary>
    Public Sub Get_Umsaetze_Unreg(ByVal dAb As Date, ByVal dBis As Date, ByVal bInhaber As Byte, ByVal sKontoNr As String, ByVal ein1aus2einaus0 As Byte, ByVal NurKapitalErtraege As Boolean, ByVal MitThesaurierende As Boolean, ByRef DT_Ums As DataTable) Implements iVV_Umsaetze_unreg.Get_Umsaetze_Unreg

        ' Owner filter: 0 takes every owner; 1 and 2 also accept owner 3; 3 accepts any owner up
        ' to 3; any other value needs an exact match.
        Select Case bInhaber
            Case 0 ' gesamter Haushalt
            Case 1 : If oVertrag.Vertragseigner <> 1 And oVertrag.Vertragseigner <> 3 Then Exit Sub
            Case 2 : If oVertrag.Vertragseigner <> 2 And oVertrag.Vertragseigner <> 3 Then Exit Sub
            Case 3 : If oVertrag.Vertragseigner > 3 Then Exit Sub
            Case Else : If oVertrag.Vertragseigner <> bInhaber Then Exit Sub
        End Select

        Dim KontoNr As String
        Dim idKI As System.Guid = System.Guid.Empty, idVP As System.Guid = System.Guid.Empty
        Dim ret As Object
        Dim sql As String

        Try
            ' --------------- idKI und KontoNr ermitteln -----------------------
            sql = "SELECT ID__Vertragspartner "
            sql &= " FROM Vertrag "
            sql &= " WHERE  ID = {Guid {" & oVermVerb.idDepot.ToString & "}}"
            ret = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
            idKI = ret
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Bundesschatzbrief > Get_Umsaetze_Unreg")
            Exit Sub
        End Try

        ' The account number is the contract number of the contract referenced by the cash-flow
        ' record's KontoNr.
        sql = "SELECT txt_Vertragsnummer FROM Vertrag WHERE ID={Guid {" & oEinAus.KontoNr.ToString & "}}"
        ret = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
        KontoNr = Service.AusDB(ret, 5)

        ' An empty sKontoNr means no account filter.
        If sKontoNr <> "" Then If sKontoNr <> KontoNr Then Exit Sub

        ' Nur Einnahmen werden hierüber betrachtet ...
        If ein1aus2einaus0 = 2 Then Exit Sub

        Dim DatumNochAddieren As Date = oVertrag.Vertragsende

        Dim BetragNochAddieren As Double
        Dim DatumNeu As Date

        Dim i As Integer
        ' Type A yields six yearly interest rows, counted back from the contract end. Example: i =
        ' 1 uses Zinssatz1 and a date five years before the end, and i = 6 uses Zinssatz6 at the
        ' end itself. Each amount is the interest on the nominal for 360 days.
        If oVermVerb.Art = 105010501 Then
            For i = 6 To 1 Step -1
                Select Case i
                    Case 6
                        DatumNeu = DatumNochAddieren
                        BetragNochAddieren = Class_KfmRechnen.Zins(0, oVermVerb.Nominalbetrag, Me.oWP.Zinssatz6, 360)
                    Case 5
                        DatumNeu = DatumNochAddieren.AddYears(-1)
                        BetragNochAddieren = Class_KfmRechnen.Zins(0, oVermVerb.Nominalbetrag, Me.oWP.Zinssatz5, 360)
                    Case 4
                        DatumNeu = DatumNochAddieren.AddYears(-2)
                        BetragNochAddieren = Class_KfmRechnen.Zins(0, oVermVerb.Nominalbetrag, Me.oWP.Zinssatz4, 360)
                    Case 3
                        DatumNeu = DatumNochAddieren.AddYears(-3)
                        BetragNochAddieren = Class_KfmRechnen.Zins(0, oVermVerb.Nominalbetrag, Me.oWP.Zinssatz3, 360)
                    Case 2
                        DatumNeu = DatumNochAddieren.AddYears(-4)
                        BetragNochAddieren = Class_KfmRechnen.Zins(0, oVermVerb.Nominalbetrag, Me.oWP.Zinssatz2, 360)
                    Case 1
                        DatumNeu = DatumNochAddieren.AddYears(-5)
                        BetragNochAddieren = Class_KfmRechnen.Zins(0, oVermVerb.Nominalbetrag, Me.oWP.Zinssatz1, 360)
                End Select

                ' Only dates within the requested range produce a row; the rest of the schedule is
                ' skipped.
                If DatumNeu >= dAb And DatumNeu <= dBis Then

                    Dim row As DataRow = DT_Ums.NewRow
                    row("Brutto") = BetragNochAddieren
                    row("ID") = oEinAus.ID_EA
                    row("Datum") = DatumNeu
                    row("EinAus") = True    ' 1=Ein, 0=Aus
                    row("Bezeichnung") = oEinAus.Bezeichnung
                    row("Zahlungsart") = "Überweisung"
                    row("Variabel") = False
                    row("KontoNr") = KontoNr
                    row("Vertrag") = oVertrag.Vertragsbezeichnung & " " & oVertrag.Vertragsnummer
                    row("bKat") = oEinAus.bKat
                    row("Art") = oEinAus.Art
                    row("KI") = idKI
                    row("sKI") = "(Depot)"
                    row("Inhaber") = oVertrag.Vertragseigner
                    row("ZASTimmer") = oEinAus.ZASTimmer
                    row("jnZAST") = True
                    row("pZAST") = 0
                    row("QStP") = 0

                    DT_Ums.Rows.Add(row)

                End If
            Next
        End If

        ' Zu Vertragsende Wert auszahlen ...
        If oVermVerb.Art = 105010502 Then
            DatumNeu = oVertrag.Vertragsende

            If DatumNeu >= dAb And DatumNeu <= dBis Then

                Dim row As DataRow = DT_Ums.NewRow
                row("Brutto") = Me.oEinAus.Betrag
                row("ID") = oEinAus.ID_EA
                row("Datum") = DatumNeu
                row("EinAus") = True    ' 1=Ein, 0=Aus
                row("Bezeichnung") = oEinAus.Bezeichnung
                row("Zahlungsart") = "Überweisung"
                row("Variabel") = False
                row("KontoNr") = KontoNr
                row("bKat") = oEinAus.bKat
                row("Art") = oEinAus.Art
                row("KI") = idKI
                row("sKI") = "Depot"
                row("Inhaber") = oVertrag.Vertragseigner
                row("ZASTimmer") = oEinAus.ZASTimmer
                row("jnZAST") = True
                row("pZAST") = 0
                row("QStP") = 0

                DT_Ums.Rows.Add(row)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns the tax as the gross amount minus the net from Class_Steuerrechnen, rounded to 2
    ''' places. Example: if NettoBerechnen returns 450 for 600, the result is 150.00. It returns 0
    ''' when the owner is still 255, which the message treats as not set, or when SteuerZastKirche
    ''' reports obZast.
    ''' </summary>
    Public Function VslSteuernBerechnen(ByVal Zuflussdatum As Date, ByVal zuVersteuern As Double) As Double
        ' ---------------------------------------------------------------------------
        '           Kapitalertragsteuer und ggf. Solidaritätszuschlag
        '            und ggf. auch Kirchensteuer berechnen
        ' ---------------------------------------------------------------------------
        Dim StRechnen As New Class_Steuerrechnen

        Dim obZast As Boolean
        Dim ergebnis1 As Double, ergebnis2 As Double
        Dim AbgeltungsJahr As Long = 1

        Dim Ergebnis As Double
        Dim Kirche As Boolean = False
        Dim Kirchensteuersatz As Double = 0

        If oVertrag.Vertragseigner = 255 Then
            Class_Fehler.Fehler("Steuer kann nicht berechnet werden, da Vertragsinhaber noch nicht gesetzt wurde. Class_Bundesschatzbrief > VlsSteuernBerechnen")
            Return 0
        End If

        ' --- Kirchensteuer ermitteln ---
        M_Prog.oPersonen.SteuerZastKirche(oVertrag.Vertragseigner, obZast, Kirche, Kirchensteuersatz)
        If obZast Then Return 0

        ' The church tax rate only counts when the person pays church tax.
        If Not Kirche Then Kirchensteuersatz = 0

        Ergebnis = 0
        ergebnis1 = StRechnen.NettoBerechnen(AbgeltungsJahr, Zuflussdatum.Year, zuVersteuern, zuVersteuern, Kirchensteuersatz, 0, 0)
        ergebnis2 = zuVersteuern - ergebnis1
        Ergebnis = Class_KfmRechnen.KfmRunden(ergebnis2, 2)

        Return Ergebnis

    End Function

    ''' <summary>
    ''' Rebuilds oZP from scratch: it clears the plan, adds the purchase with the first rate and the
    ''' accrued interest, then schedules yearly events from dZinslaufAb, and finally values the plan
    ''' and computes it. Type A books payouts in years 1 to 5 with rates 2 to 6 and ends in year 6
    ''' without capitalisation. Type B capitalises in years 1 to 6 with rates 2 to 7 and ends in
    ''' year 7.
    ''' </summary>
    Public Sub Zahlungsplan_Fuellen(ByVal intervallAllMon As Integer, _
                                  ByVal StartDatum As Date, _
                                  ByVal Zinssatz As Double, _
                                  ByVal NominalBetrag As Double, _
                                  ByVal Stueckzins As Double, _
                                  ByVal StartWert As Double, _
                                  ByVal dZinslaufAb As Date, _
                                  ByVal typ As Char, _
                                  ByVal zinssatz2 As Double, ByVal zinssatz3 As Double, ByVal zinssatz4 As Double, ByVal zinssatz5 As Double, ByVal zinssatz6 As Double, ByVal zinssatz7 As Double)

        Try
            Dim DatumNeu As Date
            Dim Faelligkeit As Date
            Dim intervall As Object = intervallAllMon
            oZP.Do_1NeueBerechnung()                                        ' Zahlungsplan löschen
            oZP.Do_AnlageAnleihe(StartDatum, Zinssatz, NominalBetrag, Stueckzins, StartWert, intervallAllMon)
            '       zinsart 1 = Ausschüttung
            '       zinsart 2 = Thesaurierung (ohne Zinseszins)
            '       zinsart 3 = ohne Zinsen (nur Kapital) (Sachwerte)

            Dim TranchenZins As Integer = 0

            DatumNeu = dZinslaufAb

            If typ = "A" Then
                Faelligkeit = DatumNeu.AddYears(1)
                oZP.Do_ZinsauszahlungBUSCH(Faelligkeit, zinssatz2)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinsauszahlungBUSCH(Faelligkeit, zinssatz3)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinsauszahlungBUSCH(Faelligkeit, zinssatz4)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinsauszahlungBUSCH(Faelligkeit, zinssatz5)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinsauszahlungBUSCH(Faelligkeit, zinssatz6)
                Faelligkeit = Faelligkeit.AddYears(1)
                ' Faelligkeit now holds the maturity date, which also caps the valuation date
                ' below.
                oZP.Do_EndeOhneZinskapitalisierung(Faelligkeit)
            End If

            If typ = "B" Then
                Faelligkeit = DatumNeu.AddYears(1)
                oZP.Do_ZinskapitalisierungBUSCH(Faelligkeit, zinssatz2)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinskapitalisierungBUSCH(Faelligkeit, zinssatz3)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinskapitalisierungBUSCH(Faelligkeit, zinssatz4)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinskapitalisierungBUSCH(Faelligkeit, zinssatz5)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinskapitalisierungBUSCH(Faelligkeit, zinssatz6)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_ZinskapitalisierungBUSCH(Faelligkeit, zinssatz7)
                Faelligkeit = Faelligkeit.AddYears(1)
                oZP.Do_EndeMitZinskapitalisierungBUSCH_B(Faelligkeit)
            End If


            ' Zahlungsplan berechnen ...
            ' after maturity the value stays at that of the maturity date
            oZP.Do_Rueckkaufswert(IIf(Date.Today < Faelligkeit, Date.Today.Date, Faelligkeit))
            oZP.Zahlungsplan_berechnen()

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try

    End Sub

#Region "Interface"

    ''' <summary>
    ''' Adds one report row for the holding and skips holdings whose Stueck is zero or negative. The
    ''' text carries markup for the report: nominal, type, name and ISIN, then the yearly rates,
    ''' yield and maturity, and security details if the holding backs a loan.
    ''' </summary>
    Public Sub ReportDatenLesen(ByRef DT_Report As System.Data.DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen

        Dim row As DataRow
        Dim txt As New System.Text.StringBuilder("", 200)

        If oDetail.Stueck <= 0 Then Exit Sub

        txt.Append("<b>" + IIf(oDetail.Stueck = Double.MinValue, "0", FormatNumber(oDetail.Stueck)) + " EUR  " + oVertrag.Vertragsart1 + "</b> " + Me.oWP.Bezeichnung + "  ISIN " + oVertrag.Vertragsnummer)
        txt.Append("<br>Zinssätze: " & Format(Me.oWP.Zinssatz1, "#0.00#") & "%   " & Format(Me.oWP.Zinssatz2, "#0.00#") & "%   " & Format(Me.oWP.Zinssatz3, "#0.00#") & "%   " & Format(Me.oWP.Zinssatz4, "#0.00#") & "%   " & Format(Me.oWP.Zinssatz5, "#0.00#") & "%   " & Format(Me.oWP.Zinssatz6, "#0.00#") & "%   ")
        ' Only the second type has a seventh rate, matching its seven-year schedule.
        If oVermVerb.Art = 105010502 Then txt.Append(Format(Me.oWP.Zinssatz7, "#0.00#") & "% ")

        txt.Append("<br>Rendite: " & Format(oVermVerb.Rendite, "#0.00##") & "%   Fällig: " & oVermVerb.Enddatum.ToShortDateString)

        If oVermVerb.JN_Kreditsicherheit Then
            txt.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim oSich As New Class_Sicherheiten
            ' Appends the description of what this holding secures, looked up by the holding ID.
            txt.Append(oSich.Sicherheit(oVermVerb.ID))
            oSich = Nothing
        End If

        row = DT_Report.NewRow

        row("WertAktuell") = Me.oVermVerb.WertAktuell
        row("Vertragseigner") = Me.oVertrag.Vertragseigner
        row("Art") = Me.oVertrag.VArt
        row("txtText") = txt.ToString

        row("jnVermFord") = oVermVerb.VermFord
        row("txt_Kategorie") = oVermVerb.Kategorie
        row("byt_bKategorie") = oVermVerb.bKategorie

        row("sInhaber") = M_Prog.oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' The label follows the same flag stored in jnVermFord: True shows assets, False shows
        ' liabilities.
        row("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(row)


    End Sub

#End Region

End Class
