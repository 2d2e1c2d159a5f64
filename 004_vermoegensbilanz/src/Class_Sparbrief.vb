' Loads, saves and evaluates one fixed-interest investment contract, together with the linked
' records: the asset entry, the security, the partner, the detail record, two income/expense
' records and the appointments. Projektdaten_Laden must run first: it sets the contract ID and,
' for existing contracts, fills every record object by following the IDs stored in the contract.
' Projektdaten_Speichern writes those objects back inside one OleDb transaction, in an order
' chosen so each record gets the IDs of the ones it points to. Daten_Aktualisieren,
' VslSteuernBerechnen and Zahlungsplan_Fuellen derive interest, pro-rated yield, tax and a payment
' schedule from the loaded values. ReportdatenLesen adds one formatted row per contract to a
' report table.
Option Explicit On
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Text
Imports System.Data.OleDb

Public Class Class_Sparbrief
    Implements iVVReportDaten, iVVDaten, iVVDatenAktualisieren

    ''' <summary>
    ''' Each object mirrors one database record. Loading and saving link them through the IDs they
    ''' hold: the contract points to the asset entry, the partner and the detail record, and the
    ''' asset entry points to the security.
    ''' </summary>
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oWP As New cWP
    Public oVP As New cVertragspartner
    ''' <summary>
    ''' The two income/expense objects differ only in the numeric arguments used to look up their
    ''' IDs at load time. Daten_Aktualisieren reads the Betrag of oEinAus_KG as the total yield.
    ''' </summary>
    Public oEinAus_Zins As New cEinAus
    Public oEinAus_KG As New cEinAus
    Public oDetail As New cDetailWertpapier
    ''' <summary>
    ''' Filled only by Zahlungsplan_Fuellen; it is neither loaded nor saved by this class.
    ''' </summary>
    Public oZP As New Class_Zahlungsplan
    Public oTermine As New cTermine


    Private _AenderArt As M_Prog.eAenderArt
    Private _ID_Vertrag As Guid
    ''' <summary>
    ''' Set by WP_Daten_Laden_Bei_Neuanlage. When a new contract is saved, True makes the existing
    ''' security record be updated instead of inserted.
    ''' </summary>
    Public WPbeiNeuVorhanden As Boolean = False
    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    ' -------------------------------------------------------------------
    ' Daten laden
    ' -------------------------------------------------------------------

    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt
        ' A new contract gets a fresh GUID at once, so every later save links its records to the
        ' same ID. Nothing is read from the database in that case.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            _ID_Vertrag = Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If


        ' The order is required: the contract supplies the IDs of the asset entry, the partner and
        ' the detail record, and only the loaded asset entry supplies the security ID.
        If AenderArt <> M_Prog.eAenderArt.Neu Then
            Dim StrError As String = ""
            oVertrag.DatenLesenAusDB(_ID_Vertrag, StrError)
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)

            oWP.DatenLesenAusDB(oVermVerb.idWP)

            ' The arguments 1,1 and 2,2 are what keep the two income/expense records apart;
            ' swapping them would swap their roles.
            oEinAus_Zins.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 1, 1)
            oEinAus_Zins.DatenLesenAusDB_EinAus()
            oEinAus_KG.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 2, 2)
            oEinAus_KG.DatenLesenAusDB_EinAus()

            oTermine.DatenLesenAusDB(_ID_Vertrag, 1)
        End If

    End Sub
    ''' <summary>
    ''' Looks up a security by ISIN. The ISIN is trimmed and each single quote is doubled before it
    ''' goes into the SQL literal, so O'X is sent as O''X.
    ''' </summary>
    Friend Function WP_Daten_Laden_Bei_Neuanlage(ByVal ISIN As String) As Boolean
        Dim StrSQl As String = "SELECT ID FROM WP WHERE txt_ISIN='" & Replace(Trim(ISIN), "'", "''") & "'"
        Dim IDX As Object = Class_DBCmd.DB_Scalar(StrSQl, M_Prog.oDB.Conn)
        ' No matching row yields Nothing or DBNull. The flag then stays False, and saving will
        ' insert oWP as a new security.
        If IDX Is Nothing OrElse IsDBNull(IDX) Then
            WPbeiNeuVorhanden = False
            Return False
        Else
            oWP.DatenLesenAusDB(CType(IDX, Guid))
            WPbeiNeuVorhanden = True
            Return True
        End If
    End Function



    ' -------------------------------------------------------------------
    ' Daten speichern
    ' -------------------------------------------------------------------
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        ' The connection is opened here and closed on both the success path and the error path.
        ' Every write up to the commit shares DBTrans, so those writes are committed together or
        ' rolled back together.
        M_Prog.oDB.Conn.Open()

        Dim DBTrans As OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction
        Dim StrError As String = ""
        Try

            ' For a new contract the security is saved first, because the asset entry needs its
            ' ID. The asset entry, detail and partner IDs are then copied into the contract before
            ' it is saved. The income/expense records and the appointments receive the contract ID
            ' last.
            If AenderArt = M_Prog.eAenderArt.Neu Then
                If WPbeiNeuVorhanden = True Then
                    oWP.DatenSpeichernInDB(M_Prog.eAenderArt.Aendern, DBTrans)
                Else
                    oWP.DatenSpeichernInDB(AenderArt, DBTrans)
                End If
                oVermVerb.idWP = oWP.ID
                oVermVerb.DatenSpeichernInDB(AenderArt, DBTrans)
                oDetail.DatenSpeichernInDB(AenderArt, DBTrans)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, DBTrans)
                oEinAus_Zins.ID_Vertrag = _ID_Vertrag
                oEinAus_Zins.DatenSpeichernInDB_EinAus(AenderArt, DBTrans)
                oEinAus_KG.ID_Vertrag = _ID_Vertrag
                oEinAus_KG.DatenSpeichernInDB_EinAus(AenderArt, DBTrans)


                oTermine.idVertrag = _ID_Vertrag
                oTermine.DatenSpeichernInDB(AenderArt, DBTrans)

            End If

            ' On a change, the records keep their existing IDs and only the partner link is
            ' refreshed. A contract flagged as deleted also marks its appointments as done.
            If AenderArt = M_Prog.eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, DBTrans)
                oVermVerb.DatenSpeichernInDB(AenderArt, DBTrans)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, DBTrans)
                oWP.DatenSpeichernInDB(AenderArt, DBTrans)
                oEinAus_Zins.DatenSpeichernInDB_EinAus(AenderArt, DBTrans)
                oEinAus_KG.DatenSpeichernInDB_EinAus(AenderArt, DBTrans)

                If oVertrag.geloescht Then
                    oTermine.erledigt = True
                End If
                oTermine.DatenSpeichernInDB(AenderArt, DBTrans)
            End If
            ' On delete, the security is not removed inside the transaction. Whether it can go is
            ' decided after the commit.
            If AenderArt = M_Prog.eAenderArt.Loeschen Then
                oDetail.DatenSpeichernInDB(AenderArt, DBTrans)
                oVermVerb.DatenSpeichernInDB(AenderArt, DBTrans)
                oVertrag.DatenSpeichernInDB(AenderArt, DBTrans)
                oEinAus_Zins.DatenSpeichernInDB_EinAus(AenderArt, DBTrans)
                oEinAus_KG.DatenSpeichernInDB_EinAus(AenderArt, DBTrans)

                ' Appointments with an empty (trimmed) memo are deleted along with the contract.
                ' Appointments that carry memo text are kept: they are detached from the contract
                ' (empty GUID), marked internal and done, and saved as a change.
                If Trim(oTermine.Memo).Length = 0 Then
                    oTermine.DatenSpeichernInDB(AenderArt, DBTrans)
                Else
                    oTermine.idVertrag = System.Guid.Empty
                    oTermine.intern = True
                    oTermine.erledigt = True
                    oTermine.DatenSpeichernInDB(M_Prog.eAenderArt.Aendern, DBTrans)
                End If


            End If
            DBTrans.Commit()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If

            ' -------------------------------------------------------------------------
            ' Prüfen ob WP aus der DB gelöscht werden kann (max. 1 verweis auf WP)
            ' -------------------------------------------------------------------------
            If AenderArt = M_Prog.eAenderArt.Loeschen Then
                ' Runs after the commit, so the deleted asset entry is no longer counted. The GUID
                ' is embedded as a {guid {...}} literal. The security is deleted only when the
                ' count is not a positive number.
                Dim StrSQL As String = " Select count(*) From VermVerb WHERE ID__idWP = {guid {" & _
                oWP.ID.ToString & "}}"
                Dim anzahl As Object = Class_DBCmd.DB_Scalar(StrSQL, M_Prog.oDB.Conn)
                If IsNumeric(anzahl) AndAlso CInt(anzahl) > 0 Then
                    ' nichts unternehmen
                Else
                    ' Called without DBTrans, so this delete is outside the committed transaction.
                    oWP.DatenSpeichernInDB(AenderArt)
                End If
            End If


        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class Anleihe > Projektdaten_Speichern")
            ' A committed transaction no longer has a connection. An exception raised in the
            ' reference-count step therefore skips the rollback.
            If DBTrans.Connection IsNot Nothing Then
                DBTrans.Rollback()
            End If
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Computes the tax on the gain Nennwert − Kaufpreis. It returns 0 when the owner code is 255,
    ''' when the owner is exempt, or when the gain is not positive. Example: Kaufpreis 950, Nennwert
    ''' 1000, bought in 2010 gives a gain of 50, StReg 27, and a tax equal to 50 minus the net
    ''' amount from NettoBerechnen.
    ''' </summary>
    Public Function VslSteuernBerechnen(ByVal Kaufdatum As Date, ByVal Kaufpreis As Double, ByVal Nennwert As Double) As Double

        Dim oStR As New Class_Steuerrechnen
        ' --------- Daten Inhaber/Steuer ermitteln ---------------------------------
        Dim jnZastBefreit As Boolean = False
        Dim Kirchenste As Boolean = False
        Dim Kirchensteprozentsatz As Double = 0

        If oVertrag.Vertragseigner = 255 Then
            Class_Fehler.Fehler("Steuer kann nicht berechnet werden, da Vertragsinhaber noch nicht gesetzt wurde. Class_Sparbrief > VlsSteuernBerechnen")
            Return 0
        End If

        M_Prog.oPersonen.SteuerZastKirche(oVertrag.Vertragseigner, jnZastBefreit, Kirchenste, Kirchensteprozentsatz)
        ' When jnZastBefreit is set for the owner, no tax is due here.
        If jnZastBefreit = True Then
            Return 0
        End If
        ' A church-tax rate is passed on only when the owner is liable for church tax.
        If Kirchenste = False Then
            Kirchensteprozentsatz = 0
        End If
        ' --------- Daten Inhaber/Steuer ermitteln -------------------------------------------

        Dim kGewinn As Double
        Dim Steuer As Double
        Dim SteuerMax As Double

        Dim Gewinn25 As Double = 0
        Dim Gewinn26 As Double = 0
        Dim GewinnStfrei As Double = 0

        Dim StReg As Long = 0

        Dim a As Double = Nennwert - Kaufpreis

        ' The two date tests exclude each other, so the gain lands in exactly one bucket, and
        ' StReg belongs to that bucket.
        If Kaufdatum > #12/31/2008# Then
            StReg = 27
            GewinnStfrei = GewinnStfrei + a
        End If

        If Kaufdatum < #1/1/2009# Then
            ' A purchase before 2009 that is less than a year old goes to StReg 25. An older one
            ' goes to StReg 26.
            If Kaufdatum.AddYears(1) > Today.Date Then
                StReg = 25
                Gewinn25 = Gewinn25 + a
            Else
                StReg = 26
                Gewinn26 = Gewinn26 + a
            End If
        End If

        ' Only positive buckets add tax. Each bucket is taxed for the current year, and its tax is
        ' the gain minus the net amount, rounded to two decimals.
        SteuerMax = 0
        If Gewinn25 > 0 Then
            kGewinn = oStR.NettoBerechnen(StReg, Today.Year, CDec(Gewinn25), CDec(Gewinn25), Kirchensteprozentsatz, 0, 0)
            Steuer = Gewinn25 - kGewinn
            Steuer = Class_KfmRechnen.KfmRunden(Steuer, 2)
            SteuerMax = SteuerMax + Steuer
        End If
        If Gewinn26 > 0 Then
            kGewinn = oStR.NettoBerechnen(StReg, Today.Year, CDec(Gewinn26), CDec(Gewinn26), Kirchensteprozentsatz, 0, 0)
            Steuer = Gewinn26 - kGewinn
            Steuer = Class_KfmRechnen.KfmRunden(Steuer, 2)
            SteuerMax = SteuerMax + Steuer
        End If
        If GewinnStfrei > 0 Then
            kGewinn = oStR.NettoBerechnen(StReg, Today.Year, CDec(GewinnStfrei), CDec(GewinnStfrei), Kirchensteprozentsatz, 0, 0)
            Steuer = GewinnStfrei - kGewinn
            Steuer = Class_KfmRechnen.KfmRunden(Steuer, 2)
            SteuerMax = SteuerMax + Steuer
        End If
        Return SteuerMax


    End Function
    ''' <summary>
    ''' Counts coupon dates by stepping from a base date: Enddatum moved to the year Kaufdatum.Year
    ''' − 2. Each date after Kaufdatum and up to Enddatum adds a coupon to Gesamtzins, and dates up
    ''' to today also add to ZinsBisHeute. Example: Kaufdatum 1 Mar 2020, Enddatum 30 Jun 2025,
    ''' yearly interval gives a base of 30 Jun 2018 and counts six coupons (2020–2025).
    ''' </summary>
    Public Sub ZINS_Ertrag_Ermitteln(ByVal Kaufdatum As Date, ByVal Enddatum As Date, ByVal Nennwert As Double, ByVal Zinssatz As Double, ByVal ZinsIntervall As Integer, ByVal verlZinsschein As Boolean, ByVal ZinslaufAb As Date, ByVal ErsterZinstermin As Date, ByRef Gesamtzins As Double, ByRef ZinsBisHeute As Double)
        Dim Anz As Integer = 0
        Dim z1 As Double = 0
        Gesamtzins = 0
        ZinsBisHeute = 0
        Try

            ' One period's coupon, computed over ZinsIntervall × 30 days (360 days for a 12-month
            ' interval).
            Dim EinerZins As Double = Class_KfmRechnen.Zins(0, Nennwert, Zinssatz, ZinsIntervall * 30)

            Dim d As Date
            If verlZinsschein = False Then
                d = Enddatum.Date.AddYears(Kaufdatum.Year - 2 - Enddatum.Year)
                Anz = 0
                Gesamtzins = 0
                Do
                    Anz = Anz + 1
                    ' Each date is derived from the base date, not from the previous date, so
                    ' month-end clipping does not accumulate.
                    Dim e As Date = d.AddMonths(Anz * ZinsIntervall)
                    If e > Kaufdatum And e <= Enddatum Then
                        Gesamtzins = Gesamtzins + EinerZins
                        If e <= Today.Date Then
                            ZinsBisHeute = ZinsBisHeute + EinerZins
                        End If
                    End If
                    If e > Enddatum Then
                        Exit Do
                    End If
                Loop
            Else
                d = Enddatum.Date.AddYears(Kaufdatum.Year - 2 - Enddatum.Year)
                Anz = 0
                Gesamtzins = 0
                Do
                    Anz = Anz + 1
                    Dim e As Date = d.AddMonths(Anz * ZinsIntervall)
                    If e > Kaufdatum And e <= Enddatum Then
                        ' Only a coupon date exactly equal to ErsterZinstermin is replaced, using
                        ' interest computed from ZinslaufAb to ErsterZinstermin.
                        If verlZinsschein = True And e = ErsterZinstermin Then
                            Dim EinZinsBerechnet As Double = Class_KfmRechnen.Zins(1, Nennwert, Zinssatz, ZinslaufAb, ErsterZinstermin)
                            Gesamtzins = Gesamtzins + EinZinsBerechnet
                            If e <= Today.Date Then
                                ZinsBisHeute = ZinsBisHeute + EinZinsBerechnet
                            End If
                        Else
                            Gesamtzins = Gesamtzins + EinerZins
                            If e <= Today.Date Then
                                ZinsBisHeute = ZinsBisHeute + EinerZins
                            End If
                        End If
                    End If
                    If e > Enddatum Then
                        Exit Do
                    End If
                Loop
            End If
        Catch ex As Exception
            ' After an error, the ByRef outputs keep whatever had been summed so far.
            Class_Fehler.Fehler(ex, "Class_Sparbrief > Zins_Ertrag_Ermitteln")


        End Try
    End Sub
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        Dim Gewinn As Double
        Dim ZinsBisHeute As Double
        ' Refreshes the asset entry's Anlagedauer band before the values are recomputed.
        Daten_neu_ermitteln()

        Try
            ZINS_Ertrag_Ermitteln(oVertrag.Vertragsbeginn, oVertrag.Vertragsende, oVermVerb.Nominalbetrag, oWP.Zinssatz1, oWP.Zinsintervall, oWP.JN1, oWP.ZinslaufAb, oWP.ErsterZinsTermin, Gewinn, ZinsBisHeute)

            Dim ErtragGesamt As Double = oEinAus_KG.Betrag
            ' Uses the Stand_St stored by the previous run; the With block below overwrites it.
            Dim maxSteuer As Object = oDetail.Stand - oDetail.Stand_St

            ' kleine Probleme dass ZinsBisHeute nur ganzzahlig Monate zählt (manchmal zuwenig anrechnet)
            Dim kErtrag As Double = 0
            Dim kSteuer As Double = 0
            ' This test is separate from the branch that follows, which can still set the values
            ' when today also lies after Vertragsbeginn.
            If Today.Date <= oVermVerb.Startdatum Then
                kErtrag = 0 : kSteuer = 0 : ZinsBisHeute = 0
            End If
            If Today.Date >= oVertrag.Vertragsende Then
                ' At or after the contract end, the full yield and tax apply, and ZinsBisHeute is
                ' replaced by the total interest.
                kErtrag = ErtragGesamt : kSteuer = maxSteuer : ZinsBisHeute = Gewinn
            ElseIf Today > oVertrag.Vertragsbeginn AndAlso Today.Date < oVertrag.Vertragsende Then
                ' Pro-rated by whole days. That branch requires the end to lie after the start, so
                ' Tage is at least 1. Example: a 366-day term with 182 days elapsed gives
                ' ErtragGesamt × 182 / 366.
                Dim Tage As Integer = CInt(DateDiff(DateInterval.Day, oVertrag.Vertragsbeginn, oVertrag.Vertragsende))
                kErtrag = (ErtragGesamt / Tage) * DateDiff(DateInterval.Day, oVertrag.Vertragsbeginn, Today.Date)
                kSteuer = (maxSteuer / Tage) * DateDiff(DateInterval.Day, oVertrag.Vertragsbeginn, Today.Date)
            End If


            With oDetail
                .GewinnVerlust = kErtrag
                .maxSteuerabzug = kSteuer
                .ErtragB = ZinsBisHeute

                .vsVerkSpesen = 0
                .Stand_vS = .Stand
                .Stand_St = .Stand - kSteuer
                .Stand_vS_St = .Stand_St
                ' Gain as a percentage of the invested amount: a gain of 30 on 1000 invested gives
                ' 3.
                .GVp = (.GewinnVerlust * 100) / .investiert
                .GVrealisiert = 0
                .GVgesamt = .GewinnVerlust
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Sparbrief > Daten_aktualisieren")
        End Try

    End Sub
    Private Sub Daten_neu_ermitteln()

        With oVermVerb
            If IsDate(.Enddatum) Then
                ' DateDiff counts month boundaries crossed, not full months: 31 Jan to 1 Feb
                ' counts 1. A negative count (end already past) leaves Anlagedauer unchanged.
                Dim Monate As Long = DateDiff(DateInterval.Month, Today.Date, .Enddatum)
                If Monate >= 0 AndAlso Monate <= 3 Then
                    .Anlagedauer = 1
                ElseIf Monate >= 4 AndAlso Monate <= 12 Then
                    .Anlagedauer = 2
                ElseIf Monate >= 13 AndAlso Monate <= 36 Then
                    .Anlagedauer = 3
                ElseIf Monate >= 37 AndAlso Monate <= 72 Then
                    .Anlagedauer = 4
                ElseIf Monate >= 73 Then
                    .Anlagedauer = 5
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Rebuilds oZP from scratch in this order: reset, purchase entry, coupons, end entry with
    ''' Kursgewinn, an optional current-value entry, and finally the calculation.
    ''' </summary>
    Public Sub Zahlungsplan_Fuellen(ByVal intervallAllMon As Integer, ByVal StartDatum As Date, ByVal Zinssatz As Double, ByVal NominalBetrag As Double, ByVal Stueckzins As Double, ByVal StartWert As Double, ByVal Enddatum As Date, ByVal verlZinsSchein As Boolean, ByVal dNaechsterZinstermin As Date, ByVal KursDatum As Date, ByVal AktKursWert As Double, ByVal AktWertInclZins As Double, ByVal Kursgewinn As Double)

        Try

            oZP.Do_1NeueBerechnung()
            Dim intOffset = intervallAllMon

            oZP.Do_AnlageAnleihe(StartDatum, Zinssatz, NominalBetrag, Stueckzins, StartWert, intervallAllMon)
            Dim anzM As Integer = 0
            Dim d As Date
            If verlZinsSchein = False Then
                Dim s1 As Date = dNaechsterZinstermin.Date
                ' Starting one interval before dNaechsterZinstermin makes that date the first
                ' candidate. Only dates strictly between StartDatum and Enddatum become coupons; a
                ' coupon falling on Enddatum is left to the end entry.
                d = s1.AddMonths(intervallAllMon * -1)
                Do
                    anzM = anzM + intOffset
                    Dim t As Date = (d.AddMonths(anzM))
                    If t > StartDatum And t < Enddatum Then
                        oZP.Do_ZinsKuponAuszahlung(t)
                    End If
                    If t > Enddatum Then
                        Exit Do
                    End If
                Loop
            Else
                ' --- Termine so ermitteln, dass Zinsertrag-Datum im Fälligkeitsmonat steht
                Dim s1 As Date = dNaechsterZinstermin.Date
                d = s1.AddMonths(intervallAllMon * -1)
                Dim IntZinstage As Integer
                ' The amount and day count for the first coupon are computed once. They are used
                ' only for the date equal to dNaechsterZinstermin.
                Dim ZinsVerlZinsschein As Double = Zins_verl_Zinsschein(IntZinstage, StartDatum, dNaechsterZinstermin, NominalBetrag, Zinssatz, intervallAllMon)
                Do
                    anzM = anzM + intOffset
                    Dim t As Date = (d.AddMonths(anzM))
                    If t > StartDatum And t < Enddatum Then
                        If t = dNaechsterZinstermin Then
                            oZP.Do_ZinsauszahlungVerlZS(t, ZinsVerlZinsschein, CInt(IntZinstage))
                        Else
                            oZP.Do_ZinsKuponAuszahlung(t)
                        End If
                    End If
                    If t > Enddatum Then
                        Exit Do
                    End If
                Loop
            End If
            oZP.Do_EndeOhneZinskapitalisierung_KursGewinnSteuer(Enddatum, Kursgewinn)

            ' ------------------------------------------------
            ' aktuellen Kurswert aufnehmen
            ' ------------------------------------------------
            If KursDatum = Nothing = False Then
                If Enddatum > KursDatum And StartDatum < KursDatum Then
                    oZP.Do_AktWert(KursDatum, AktKursWert, AktWertInclZins - AktKursWert)
                End If
            End If
            ' Must run after all entries have been added.
            oZP.Zahlungsplan_berechnen()

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Splits the span from Zinslaufab to dnaechsterZinstermin at Zinsende, one interval before the
    ''' next coupon. Each part earns Nominal × rate × days / (year length × 100), where the year
    ''' length is 366 or 365 as Jahrestage366 decides, and each part is rounded to two decimals.
    ''' Example: 10000 at 3% over 366 days of a 366-day year gives 300. The day total is returned
    ''' through ZinstageR.
    ''' </summary>
    Private Function Zins_verl_Zinsschein(ByRef ZinstageR As Integer, ByVal Zinslaufab As Date, ByVal dnaechsterZinstermin As Date, ByVal Nominalbetrag As Double, ByVal Zinssatz As Double, ByVal IntervallAllMon As Integer) As Double
        Dim Zinsende As Date
        Dim ZinssatzSchaltjahr As Boolean
        Dim Teiltage1J As Integer
        Dim Teiltage2J As Integer
        Dim letzterZT As Date
        Dim AnzTageGesJ As Integer
        Dim Teiltage1J_Zins As Double
        Dim Teiltage2J_Zins As Double
        Dim Zinsen As Double
        Try

            Zinslaufab = Zinslaufab
            letzterZT = dnaechsterZinstermin
            Zinsende = (letzterZT.AddMonths(IntervallAllMon * -1))
            ZinssatzSchaltjahr = Class_KfmRechnen.Jahrestage366(Zinslaufab, Zinsende)
            If ZinssatzSchaltjahr = True Then
                AnzTageGesJ = 366
            Else
                AnzTageGesJ = 365
            End If
            ' When Zinslaufab lies after Zinsende, this day count is negative and reduces the
            ' total.
            Teiltage1J = CInt(DateDiff(DateInterval.Day, Zinslaufab, Zinsende))
            Teiltage1J_Zins = Nominalbetrag * Zinssatz * Teiltage1J / (AnzTageGesJ * 100)
            Teiltage1J_Zins = Class_KfmRechnen.KfmRunden(Teiltage1J_Zins, 2)

            ZinssatzSchaltjahr = Class_KfmRechnen.Jahrestage366(Zinsende, letzterZT)
            If ZinssatzSchaltjahr = True Then
                AnzTageGesJ = 366
            Else
                AnzTageGesJ = 365
            End If
            Teiltage2J = CInt(DateDiff(DateInterval.Day, Zinsende, letzterZT))
            Teiltage2J_Zins = Nominalbetrag * Zinssatz * Teiltage2J / (AnzTageGesJ * 100)
            Teiltage2J_Zins = Class_KfmRechnen.KfmRunden(Teiltage2J_Zins, 2)

            Zinsen = Teiltage1J_Zins + Teiltage2J_Zins
            ZinstageR = Teiltage1J + Teiltage2J
            Return Zinsen
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class_Anleihe > Zins_verl_Zinsschein")
            Return 0
        End Try
    End Function
    Friend Sub ReportdatenLesen(ByRef DT_Report As System.Data.DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim row As Data.DataRow
        Dim sb As New System.Text.StringBuilder("", 200)
        ' Contracts with no positive quantity add no row.
        If oDetail.Stueck <= 0 Then
            Exit Sub
        End If
        ' The text uses HTML-style tags (<b>, <br>, <u>) for the report renderer.
        sb.Append("<b>" & IIf(oDetail.Stueck = Double.MinValue, "0", FormatNumber(oDetail.Stueck)) & " " & _
                  oWP.waehrungskuerzel & "  " & _
                  oVertrag.Vertragsart1 & "</b> " & _
                  oWP.Bezeichnung)
        sb.Append("<br>Zinssatz: " & Format(oWP.Zinssatz1, "#0.000") & "%    ")
        sb.Append("  Fällig: " & oVermVerb.Enddatum.ToShortDateString)
        ' The BLZ is shown only when it is positive.
        sb.Append("<br>Nr. " & oVertrag.Vertragsnummer & "  " & oVP.Firma1 & IIf(oVP.BLZ > 0, "  BLZ: " & oVP.BLZ.ToString, ""))

        ' For assets flagged as loan collateral, the collateral text for this asset entry is
        ' appended.
        If oVermVerb.JN_Kreditsicherheit = True Then
            sb.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim oSI As New Class_Sicherheiten
            sb.Append(oSI.Sicherheit(oVermVerb.ID))
            oSI = Nothing
        End If


        row = DT_Report.NewRow
        row.Item("WertAktuell") = oVermVerb.WertAktuell
        row.Item("Vertragseigner") = oVertrag.Vertragseigner
        row.Item("Art") = oVertrag.VArt
        row.Item("txtText") = sb.ToString
        row.Item("jnVermFord") = oVermVerb.VermFord
        row.Item("txt_Kategorie") = oVermVerb.Kategorie
        row.Item("byt_bKategorie") = oVermVerb.bKategorie
        row.Item("sInhaber") = M_Prog.oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' Maps the asset flag to the German section labels used for grouping in the report.
        row.Item("sVermFord") = IIf(oVermVerb.VermFord = True, "Vermögen", "Verbindlichkeiten")
        DT_Report.Rows.Add(row)
    End Sub


End Class
