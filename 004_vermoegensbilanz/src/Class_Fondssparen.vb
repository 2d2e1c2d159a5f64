' Manages one fund savings contract: it loads the contract and its linked records from the
' database, keeps them in shared fields, and saves, changes or deletes them together in one
' transaction. The linked records are the asset entry, the fund detail, the security, the income
' record, the payment plans, the reminder and the sales. Payment plans sit in ListEinAus with a
' per-entry change mark, and deletions stay as marks until a save commits. Contribution dates come
' from Get_Zahlungsliste and are merged with sales into a cash-flow list, which
' Class_EffZiPAngV2000 turns into an effective yield. Kurs_aktualisiert reloads a contract after a
' price update, recomputes value, tax estimate, gain and yield, and writes them back.
' Projektdaten_Laden has to run before the save, yield and report methods, because they read the
' fields it fills.
Imports System.Data.OleDb
Imports vermoegensbilanz.Allg
''' <summary>
''' Serves the contract dialog, the report, the bulk data refresh and the post-price-update step
''' through four interfaces, all sharing the same loaded fields.
''' </summary>
Public Class Class_Fondssparen
    Implements iVVDaten
    Implements iVVReportDaten
    Implements iVVDatenAktualisieren
    Implements iVVNachKursaktualisierung

#Region " Klassendeklarationen "
    Public oVertrag As New cVertrag
    Public oEinAus_Ertraege As New cEinAus
    Public oVermVerb As New cVermVerb
    Public oTermine As New cTermine
    Public oWP As New cWP
    Public oDetail As New cDetailWertpapier
    ''' <summary>
    ''' Sale rows of EinAusEinzeln whose ID__idFremd is this contract. Projektdaten_Laden fills
    ''' them, Effektivzins_ermitteln uses them as cash flows back to the investor, and deleting a
    ''' contract removes them for good.
    ''' </summary>
    Public oTVerkaeufe As New Class_DBTabelle("EinAusEinzeln", oDB.Conn)
#End Region

#Region " Properties "
    Private _AenderArt As eAenderArt
    ''' <summary>
    ''' Set only by Projektdaten_Laden: a fresh Guid for a new contract, otherwise the passed ID.
    ''' </summary>
    Private _ID_Vertrag As Guid
    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    'Zur Überprüfung, ob ein Wertpapier bereits eingegeben wurde
    Private WPbeiNeuVorhanden As Boolean = False
    Public Property WPBeiNeuanlageVorhanden() As Boolean
        Get
            Return WPbeiNeuVorhanden
        End Get
        Set(ByVal Value As Boolean)
            WPbeiNeuVorhanden = Value
        End Set
    End Property

    ''' <summary>
    ''' Projektdaten_Laden reads the security from this ID for a new contract when
    ''' WPBeiNeuanlageVorhanden is set. Nothing in this class assigns it, so it must be set through
    ''' its property.
    ''' </summary>
    Private ID_WP_WPUebernahmeBeiNeuanlage As Guid = Guid.Empty
    Public Property ID_WP_WPUebernahmeBeiNeu() As Guid
        Get
            Return ID_WP_WPUebernahmeBeiNeuanlage
        End Get
        Set(ByVal Value As Guid)
            ID_WP_WPUebernahmeBeiNeuanlage = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' For Neu, only a new contract ID is created, plus the optional preloaded security. Otherwise
    ''' the records are read in chain order: the contract gives the asset entry and detail IDs, and
    ''' the asset entry gives the security ID. Swapping these reads would load with empty keys.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt

        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
            If WPbeiNeuVorhanden Then
                ' Reloads oWP from the stored ID, so any security loaded earlier by
                ' WP_Daten_Laden_Bei_Neuanlage is replaced.
                oWP.DatenLesenAusDB(ID_WP_WPUebernahmeBeiNeuanlage)
            End If
        Else
            _ID_Vertrag = ID_Vertrag1
        End If

        If Not AenderArt = eAenderArt.Neu Then
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVertrag.VermVerb)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)
            oWP.DatenLesenAusDB(oVermVerb.idWP)
            oEinAus_Ertraege.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True)
            oEinAus_Ertraege.DatenLesenAusDB_EinAus()
            ' Art 32 on the income record marks a foreign depot. Auslandsdepot_ermitteln_ob can
            ' set the same flag from the depot contract instead.
            Auslandsdepot = oEinAus_Ertraege.Art = 32
            ' False selects the expense rows, which are the contribution plans of this contract.
            EinAus_laden(_ID_Vertrag, False)
            oTermine.DatenLesenAusDB(_ID_Vertrag, 1)
        End If
        ' Runs for new contracts too; a freshly generated ID simply yields an empty sales table.
        oTVerkaeufe.DT_aus_DB_fuellen("Select * From EinAusEinzeln " & _
                                      "WHERE ID__idFremd={Guid {" & _ID_Vertrag.ToString & "}} ORDER BY dat_Datum", False)
    End Sub

    'Direkte Zahlregelungen
    Public ListEinAus As New ArrayList
    ''' <summary>
    ''' The Neu mark makes the next Projektdaten_Speichern insert this entry.
    ''' </summary>
    Public Sub EinAusNeuanlage(ByVal oEA As cEinAus)
        ListEinAus.Add(oEA)
        oEA.Aenderart_EA = eAenderArt.Neu
    End Sub

    ''' <summary>
    ''' Only marks every entry with a matching ID. The entry stays in the list until a save commits,
    ''' so the delete is written inside the transaction and can still be undone before that.
    ''' </summary>
    Public Sub EinAusLoeschen(ByVal ID_EA1 As Guid)
        Dim obj As Object
        For Each obj In ListEinAus
            If CType(obj, cEinAus).ID_EA = ID_EA1 Then CType(obj, cEinAus).Aenderart_EA = eAenderArt.Loeschen
        Next
    End Sub

    ''' <summary>
    ''' Adds each plan's own total up to dBis, leaving out entries marked for deletion. With no
    ''' entries the result is 0.
    ''' </summary>
    Public Function SummeDerBeitraegeBisHeute(ByVal dBis As Date)
        Dim Summe As Double = 0
        Dim oEinAus As cEinAus
        For Each oEinAus In ListEinAus
            If oEinAus.Aenderart_EA = eAenderArt.Loeschen Then 'Wenn gelöscht, nur berücksichtigen, falls in DB abgespeichert
            Else
                Summe += oEinAus.Summe_der_Betraege_berechnen(dBis)
            End If
        Next
        Return Summe
    End Function

    ''' <summary>
    ''' Sums each live plan's monthly amount as of today. Daten_Aktualisieren stores this as the
    ''' asset entry's rate.
    ''' </summary>
    Public Function BeitraegeHeute()
        Dim Betrag As Double = 0
        Dim oEinAus As cEinAus
        For Each oEinAus In ListEinAus
            If oEinAus.Aenderart_EA = eAenderArt.Loeschen Then 'Wenn gelöscht, nur berücksichtigen, falls in DB abgespeichert
            Else
                Betrag += oEinAus.Betraege_Mon_heute()
            End If
        Next
        Return Betrag
    End Function

    ''' <summary>
    ''' Date.MinValue stands for "no date" throughout. Plans without a start are skipped, and the
    ''' function returns MinValue when no live plan has one.
    ''' </summary>
    Public Function DatumDerErstenRate() As Date
        Dim DErste As Date = Date.MaxValue 'Damit man nach dem Minimum suchen kann...
        Dim oEinAus As cEinAus
        For Each oEinAus In ListEinAus
            If oEinAus.Aenderart_EA = eAenderArt.Loeschen Then 'Wenn gelöscht, nur berücksichtigen, falls in DB abgespeichert
            Else
                If Not oEinAus.Ab = Date.MinValue Then
                    If oEinAus.Ab < DErste Then DErste = oEinAus.Ab
                End If
            End If
        Next
        ' Turns the search sentinel back into the common "no date" value, so callers see MinValue
        ' and not MaxValue for an empty result.
        If DErste = Date.MaxValue Then DErste = Date.MinValue
        Return DErste
    End Function

    ''' <summary>
    ''' Open-ended plans (Bis = MinValue) do not count. If every plan is open-ended, the result is
    ''' MinValue even though payments continue.
    ''' </summary>
    Public Function DatumDerLetztenRate() As Date
        Dim DLetzte As Date = Date.MinValue
        Dim oEinAus As cEinAus
        For Each oEinAus In ListEinAus
            If oEinAus.Aenderart_EA = eAenderArt.Loeschen Then 'Wenn gelöscht, nur berücksichtigen, falls in DB abgespeichert
            Else
                If Not oEinAus.Bis = Date.MinValue Then
                    If oEinAus.Bis > DLetzte Then DLetzte = oEinAus.Bis
                End If
            End If
        Next
        Return DLetzte
    End Function

#Region " Kirchensteuer, KESt u.a. berechnen "
    Public Auslandsdepot As Boolean = False 'Von Klassen-Modul gefüllt

    ''' <summary>
    ''' Reads the contract type text of the given depot contract. Only the exact text "ausland" sets
    ''' the flag; a missing row, a DBNull or any other text clears it.
    ''' </summary>
    Public Sub Auslandsdepot_ermitteln_ob(ByVal ID__idDepot As Guid)
        Dim o As Object = DB_Scalar("SELECT txt_Vertragsart1 FROM Vertrag WHERE ID={Guid {" & ID__idDepot.ToString & "}}", oDB.Conn)
        If o Is Nothing Then
            Auslandsdepot = False
        ElseIf IsDBNull(o) Then
            Auslandsdepot = False
        ElseIf o.ToString = "ausland" Then
            Auslandsdepot = True
        Else
            Auslandsdepot = False
        End If
    End Sub

    ''' <summary>
    ''' Fills ListEinAus from the database with each plan marked Leer, so a later save leaves it
    ''' untouched unless it was edited. The list is added to, not replaced.
    ''' </summary>
    Private Sub EinAus_laden(ByVal ID_V As Guid, ByVal jnEinnahme As Boolean)
        Dim Cmd As New OleDbCommand("SELECT * FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID_V.ToString & "}} AND JN__EINAUS = " & jnEinnahme.ToString, oDB.Conn)
        Dim Reader As OleDbDataReader = Nothing
        Dim ID As Guid
        Dim oEinAus As cEinAus

        ' IDs are collected first and the shared connection is closed before each cEinAus reads
        ' its own data. This way the reader is not held open during those reads.
        Dim ArrID As New ArrayList
        oDB.Conn.Open()
        Try
            Reader = Cmd.ExecuteReader
            While Reader.Read
                ArrID.Add(Reader("ID"))
            End While
        Finally
            oDB.Conn.Close()
        End Try
        For Each ID In ArrID
            oEinAus = New cEinAus
            oEinAus.DatenLesenAusDB_EinAus(ID)
            oEinAus.Aenderart_EA = eAenderArt.Leer
            ListEinAus.Add(oEinAus)
        Next
        ArrID = Nothing
        Cmd.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' All writes share one transaction on oDB.Conn, so a failure in any record rolls back the
    ''' others.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        oDB.Conn.Open()
        Dim myT As OleDbTransaction = oDB.Conn.BeginTransaction
        Dim bCommitted As Boolean = False

        Try
            If AenderArt = eAenderArt.Neu Then
                ' A security found by ISIN already exists, so it is updated instead of inserted
                ' again (as Class_Fonds does).
                If WPbeiNeuVorhanden Then
                    ' A security that already existed is not inserted again, only updated (as Class_Fonds does).
                    oWP.DatenSpeichernInDB(eAenderArt.Aendern, myT)
                Else
                    oWP.DatenSpeichernInDB(AenderArt, myT)
                End If
                ' The security is saved first so that its ID can go into the asset entry. The
                ' asset entry and the detail are then saved before the contract, which stores both
                ' their IDs as links.
                oVermVerb.idWP = oWP.ID
                oVermVerb.DatenSpeichernInDB(AenderArt, myT)
                oDetail.DatenSpeichernInDB(AenderArt, myT)
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, myT)

                oEinAus_Ertraege.ID_Vertrag = _ID_Vertrag
                oEinAus_Ertraege.DatenSpeichernInDB_EinAus(AenderArt, myT)

                oTermine.idVertrag = _ID_Vertrag
                oTermine.DatenSpeichernInDB(AenderArt, myT)

                Dim ea As cEinAus
                For Each ea In ListEinAus
                    ea.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, myT)
                Next
            End If

            If AenderArt = eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, myT)
                oVermVerb.DatenSpeichernInDB(AenderArt, myT)
                oVertrag.DatenSpeichernInDB(AenderArt, myT)
                oWP.DatenSpeichernInDB(AenderArt, myT)
                oEinAus_Ertraege.DatenSpeichernInDB_EinAus(AenderArt, myT)

                ' A contract flagged as deleted but saved as a change closes its reminder, so the
                ' reminder no longer shows as open.
                If oVertrag.geloescht Then oTermine.erledigt = True
                oTermine.DatenSpeichernInDB(AenderArt, myT)

                Dim ea As cEinAus
                For Each ea In ListEinAus
                    ea.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, myT)
                Next
            End If

            If AenderArt = eAenderArt.Loeschen Then
                oDetail.DatenSpeichernInDB(AenderArt, myT)
                oVermVerb.DatenSpeichernInDB(AenderArt, myT)
                oVertrag.DatenSpeichernInDB(AenderArt, myT)
                oEinAus_Ertraege.DatenSpeichernInDB_EinAus(AenderArt, myT)
                ' A reminder without memo text is deleted with the contract. One with text is
                ' kept, detached from the contract and marked internal and done, so the note
                ' survives.
                If Trim(oTermine.Memo).Length = 0 Then
                    oTermine.DatenSpeichernInDB(AenderArt, myT)
                Else
                    oTermine.idVertrag = Guid.Empty
                    oTermine.intern = True
                    oTermine.erledigt = True
                    oTermine.DatenSpeichernInDB(eAenderArt.Aendern, myT)
                End If

                Dim ea As cEinAus
                For Each ea In ListEinAus
                    ea.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, myT)
                Next
            End If

            ' Everything after the commit runs outside the transaction. A failure there is
            ' reported, but bCommitted stops a rollback of the already committed data.
            myT.Commit()
            bCommitted = True
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()

            Dim i As Integer
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i = ListEinAus.Count - 1 To 0 Step -1
                'alle zum Löschung markierten EinAus wirklich löschen
                If CType(ListEinAus.Item(i), cEinAus).Aenderart_EA = eAenderArt.Loeschen Then
                    ListEinAus.Remove(CType(ListEinAus.Item(i), cEinAus))
                End If
            Next

            ' The security is shared through VermVerb.ID__idWP. It is deleted only when no asset
            ' entry refers to it any more, which is checked after the contract's own entry was
            ' deleted; a non-numeric count also counts as unused.
            If AenderArt = eAenderArt.Loeschen Then 'Wertpapier prüfen, ob es noch in anderen Verträgen vorkommt
                Dim s As String = " Select count(*) From VermVerb WHERE ID__idWP = {guid {" & oWP.ID.ToString & "}}"
                Dim o As Object = DB_Scalar(s, oDB.Conn)
                If Not IsNumeric(o) OrElse CType(o, Integer) <= 0 Then
                    oWP.DatenSpeichernInDB(AenderArt)
                Else
                    'Nichts tun
                End If

                'auch Verkäufe endgültig löschen
                db_ExecuteNonQuery("DELETE * FROM EinAusEinzeln WHERE ID__idFremd={Guid {" & oVertrag.ID.ToString() & "}}", oDB.Conn)
            End If
        Catch ex As Exception
            ' Rollback is only valid while the transaction is still open, hence the bCommitted
            ' check.
            If Not bCommitted Then myT.Rollback()
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()
            Fehler(ex, "Class_Fondssparen > Projektdaten_Speichern" & vbNewLine & _
            "ÄnderArt: " & AenderArt.ToString & vbNewLine & _
            "IDV : " & oVertrag.ID.ToString & vbNewLine & _
            "Vertrag: " & oVertrag.Vertragsbezeichnung & vbNewLine & _
            "IDVV: " & oVermVerb.ID.ToString & vbNewLine & _
            "IDWP: " & oWP.ID.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the security up by trimmed ISIN and doubles single quotes so the value fits inside the
    ''' SQL literal. If found, oWP is loaded and WPBeiNeuanlageVorhanden is set, which makes a later
    ''' save of a new contract update that security instead of inserting one.
    ''' </summary>
    Friend Function WP_Daten_Laden_Bei_Neuanlage(ByVal ISIN As String) As Boolean
        Dim sql As String = "SELECT ID FROM WP WHERE txt_ISIN='" & Replace(Trim(ISIN), "'", "''") & "'"
        Dim obj As Object = DB_Scalar(sql, oDB.Conn)
        If obj Is Nothing OrElse IsDBNull(obj) Then
            WPbeiNeuVorhanden = False
            Return False
        Else
            oWP.DatenLesenAusDB(obj)
            WPbeiNeuVorhanden = True
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds the cash flows up to ZumDatum: contributions from ListeAllerRatenBis, plus each sale
    ''' up to that date added with a negative sign. It returns Double.MinValue when there is no flow
    ''' at all.
    ''' </summary>
    Friend Function Effektivzins_ermitteln(ByVal ZumDatum As Date, ByVal Kapital As Double) As Double
        'bei Fondssparverträgen wird der Effektivzins bezogen zum Zeitpunkt der Aufnahme ermittelt
        Dim RateList As List(Of Daten.DatumBetrag) = ListeAllerRatenBis(ZumDatum)

        Dim DBRow As DataRow
        For Each DBRow In oTVerkaeufe.Get_DT.Rows
            If DBRow("dat_datum") <= ZumDatum Then
                RateList.Add(New Daten.DatumBetrag(DBRow("dat_datum"), DBRow("wae_Netto") * -1))
            End If
        Next

        'nötig wegen Listenänderungen
        RateList.Sort()
        ' Double.MinValue is the "no yield" value that Kurs_aktualisiert and the report treat as
        ' empty.
        If 0 = RateList.Count Then Return Double.MinValue

        Dim ZiPAngV As New Class_EffZiPAngV2000
        Dim Zahlung As Daten.DatumBetrag
        ' The first element after sorting gives the start date of the calculation.
        ZiPAngV.Start(RateList(0).Datum, 0)
        For Each Zahlung In RateList
            ' The sign flip makes contributions outflows and sales inflows. For example, a rate of
            ' 100 enters as -100 and a sale whose negated net was -300 enters as +300. The current
            ' value Kapital is then the final inflow at ZumDatum.
            ZiPAngV.Hinzu(Zahlung.Datum, Zahlung.Betrag * -1)
        Next
        ZiPAngV.Hinzu(ZumDatum, Kapital)

        RateList.Clear()
        RateList = Nothing
        Return ZiPAngV.GetEffzinssatz
    End Function

    ''' <summary>
    ''' Expands each live plan with a start date into dated payments, from its start to whichever
    ''' comes first of its end and dBis. An open end means dBis. For example, a plan with Bis after
    ''' dBis stops at dBis.
    ''' </summary>
    Friend Function ListeAllerRatenBis(ByVal dBis As Date) As List(Of Daten.DatumBetrag)
        Dim RateList As New List(Of Daten.DatumBetrag)

        Dim oEinAus As cEinAus
        For Each oEinAus In ListEinAus
            If oEinAus.Aenderart_EA = eAenderArt.Loeschen Then 'Wenn gelöscht, nur berücksichtigen, falls in DB abgespeichert
            Else
                Dim BisDat As Date
                If oEinAus.Ab = Date.MinValue Then 'Wenn Startdatum nicht eingegeben wurde, den Betrag nicht berechnen
                    Continue For
                Else
                    If oEinAus.Bis = Date.MinValue Then 'Leeres Enddatum? - dann dBis nehmen
                        BisDat = dBis
                    Else 'Vorhandenes Enddatum >= dBis oder dBis
                        If dBis < oEinAus.Bis Then
                            BisDat = dBis
                        Else
                            BisDat = oEinAus.Bis
                        End If
                    End If
                End If

                Dim ZList As Dictionary(Of Date, Double) = Get_Zahlungsliste(oEinAus, oEinAus.Ab, BisDat)
                Dim Zahlung As KeyValuePair(Of Date, Double)
                For Each Zahlung In ZList
                    RateList.Add(New vermoegensbilanz.Daten.DatumBetrag(Zahlung.Key, Zahlung.Value))
                Next
            End If
        Next

        RateList.Sort()
        Return RateList
    End Function

#Region "Kopie von (Class_EinnahmeAusgabe)"
    ''' <summary>
    ''' Only ArtBerechnung 0 (fixed amount at a month interval), 1 (dynamic amount) and 3 (single
    ''' payment on Ab) produce entries; any other value gives an empty list. Dates come from the
    ''' Faellig day and month and are kept only inside both Dab..Dbis and the plan's own Ab..Bis
    ''' range.
    ''' </summary>
    Public Function Get_Zahlungsliste(ByVal oEA1 As cEinAus, ByVal Dab As Date, ByVal Dbis As Date) As Dictionary(Of Date, Double)
        Dim datum As Date
        Dim Startdatum As Date
        Dim Betrag As Double
        Dim i As Long
        Dim Zahlungsliste As New Dictionary(Of Date, Double)

        Betrag = 0
        Dim Bis As Date = Dbis
        i = 0

        With oEA1

            'Fälligkeitstag und -monat im Jahr vor Dab als Ausgangspunkt
            'Der Tag ist das auszahlungsdatum im weiteren Verlauf
            Startdatum = DateSerial(Dab.Year - 1, .Faellig.Month, .Faellig.Day)

            'Zahlweise monatlich
            If .ArtBerechnung = 0 Then
                Do
                    i = i + .Intervallallmon
                    ' The month offset i grows by Intervallallmon from the Faellig month of the
                    ' year before Dab. DateSerial carries month overflow into later years, so
                    ' month 3 plus 12 is month 3 of the next year. Dates before Dab are produced
                    ' but not kept, and the loop stops after the first date past Dbis.
                    datum = DateSerial(Startdatum.Year, Startdatum.Month + i, Startdatum.Day)
                    If (datum >= Dab) And (datum <= Dbis) And (datum >= .Ab Or .Ab = Date.MinValue) And (datum <= .Bis Or .Bis = Date.MinValue) Then
                        Zahlungsliste.Add(datum, .Betrag)
                    End If
                Loop While datum <= Dbis
            End If

            If .ArtBerechnung = 3 Then
                If .Ab >= Dab And .Ab <= Dbis Then
                    Zahlungsliste.Add(.Ab, .Betrag)
                End If
            End If

            If .ArtBerechnung = 1 Then
                ' Builds Beitragsliste, which GetDynBeitragAm reads in the loop below. The list is
                ' released again after the loop.
                ListeErstellenDynBetraege(oEA1)
                Dim DynBetrag As Double = 0
                Do
                    i = i + .Intervallallmon
                    datum = DateSerial(Startdatum.Year, Startdatum.Month + i, Startdatum.Day)
                    If (datum >= Dab) And (datum <= Dbis) And (datum >= .Ab Or .Ab = Date.MinValue) And (datum <= .Bis Or .Bis = Date.MinValue) Then
                        DynBetrag = GetDynBeitragAm(datum)
                        Zahlungsliste.Add(datum, DynBetrag)
                    End If
                Loop While datum <= Dbis
                Beitragsliste.Clear()
                Beitragsliste = Nothing
            End If
        End With
        Return Zahlungsliste
    End Function

    ''' <summary>
    ''' Builds the dated amounts of a dynamic plan. The start amount applies from Ab, is raised by
    ''' DynProz at Dynstart and raised again every DynIntervall months, each time rounded to cents.
    ''' For example, 100 at 5 percent gives 105.00 at Dynstart, then 110.25, then 115.76.
    ''' </summary>
    Private Sub ListeErstellenDynBetraege(ByVal oea2 As cEinAus)
        Dim datum As Date
        Dim Dynstart As Date
        Dim DynBetrag As Double
        Dim DynProz As Double
        Dim DynIntervall As Byte

        Dim Dynend As Date
        Dim i As Long
        With oea2
            Dynstart = .Dynstart
            DynBetrag = .DynStartBetrag
            DynProz = .DynProz
            DynIntervall = .DynIntervall
            i = 0

            Beitragsliste = New Dictionary(Of Date, Double)

            If .Bis = Date.MinValue Then
                ' An open-ended plan caps the schedule at this far-off date so the loop ends.
                Dynend = #1/1/2200#
            Else
                Dynend = .Bis
            End If

            ' The start amount holds from Ab. If Dynstart equals Ab, the raised amount below
            ' replaces it.
            Beitragsliste.Add(.Ab, DynBetrag)

            DynBetrag = DynBetrag + DynBetrag * .DynProz / 100
            DynBetrag = KfmRunden(DynBetrag, 2)

            ' Assigning by key adds Dynstart, or overwrites the Ab entry when both dates are
            ' equal.
            Beitragsliste(Dynstart) = DynBetrag
            Do
                i = i + .DynIntervall
                datum = DateSerial(.Dynstart.Year, .Dynstart.Month + i, .Dynstart.Day)
                DynBetrag = DynBetrag + DynBetrag * .DynProz / 100
                DynBetrag = KfmRunden(DynBetrag, 2)
                Beitragsliste.Add(datum, DynBetrag)
            Loop While datum <= Dynend
        End With
    End Sub

    ''' <summary>
    ''' Returns the amount of the last entry whose date is not after d, and stops at the first later
    ''' entry. It therefore depends on entries being listed in ascending date order. A date before
    ''' the first entry gives 0.
    ''' </summary>
    Private Function GetDynBeitragAm(ByVal d As Date) As Double
        Dim tmp As Double = 0
        If Beitragsliste Is Nothing Then
            Fehler("GetDynBeitragAm > Beitragsliste ist noch nicht initialisiert.")
            Return 0
        End If
        Dim Entry As KeyValuePair(Of Date, Double)
        For Each Entry In Beitragsliste
            If d >= Entry.Key Then
                tmp = Entry.Value
            Else
                GetDynBeitragAm = tmp
                Exit Function
            End If
        Next
        Return tmp
    End Function
#End Region

    ''' <summary>
    ''' Schedule of dynamic amounts; it exists only while Get_Zahlungsliste processes an
    ''' ArtBerechnung 1 plan.
    ''' </summary>
    Private Beitragsliste As Dictionary(Of Date, Double)
    ''' <summary>
    ''' Estimates the withholding tax on the difference between Nennwert and Kaufpreis. For example,
    ''' 1000 and 950 give a taxable 50; a loss or zero difference gives 0. SteuerArt picks the rules
    ''' of the bucket for the purchase date and, for older purchases, whether a year has passed.
    ''' </summary>
    Public Function VslSteuernBerechnen(ByVal byt_Vertragseigner As Byte, ByVal Kaufdatum As Date, _
                                        ByVal Kaufpreis As Double, ByVal Nennwert As Double) As Double
        ' Exit Function on a Double returns 0, so a negative price and an owner exempt from
        ' withholding (obZast) both give no tax.
        If Kaufpreis < 0 Then
            Exit Function
        End If

        Dim t As New Class_Steuerrechnen
        Dim SteuerArt As Long = 0 ' 0 = Standard; 25,26,27  = Festverz It. DIalog

        Dim obZast, Kirche As Boolean
        Dim Kirchensteuersatz As Double
        obZast = False : Kirche = False : Kirchensteuersatz = 0

        Dim dSteuer, dNetto As Double

        Dim BetragC_1_3, BetragNameAltC_4, BetragNeuC_2 As Double
        BetragC_1_3 = 0 : BetragNameAltC_4 = 0 : BetragNeuC_2 = 0

        Dim SteuernAmEndeBetrag As Double
        ' Fills the exemption flag, church tax flag and church tax rate for the owner through the
        ' ByRef arguments.
        oPersonen.SteuerZastKirche(byt_Vertragseigner, obZast, Kirche, Kirchensteuersatz)
        If obZast Then
            Exit Function
        End If
        ' The church tax rate is only applied when the owner is liable for church tax.
        If Not Kirche Then Kirchensteuersatz = 0

        SteuernAmEndeBetrag = Nennwert - Kaufpreis

        If Kaufdatum > New Date(2008, 12, 31) Then
            SteuerArt = 27
            BetragNeuC_2 += SteuernAmEndeBetrag
        End If

        If Kaufdatum < New Date(2009, 1, 1) Then
            If (Kaufdatum.AddYears(1) > Today.Date) Then  ' < 1 Jahr
                SteuerArt = 25
                BetragC_1_3 += SteuernAmEndeBetrag
            Else 'länger als 1 Jahr
                SteuerArt = 26
                BetragNameAltC_4 += SteuernAmEndeBetrag
            End If
        End If

        Dim Summeaus2Kat As Double = 0
        If BetragC_1_3 > 0 Then
            ' Class_Steuerrechnen returns the net amount for the current year, and the tax is the
            ' gross minus that net, rounded to cents.
            dNetto = t.NettoBerechnen(SteuerArt, Today.Year, BetragC_1_3, BetragC_1_3, Kirchensteuersatz, 0, 0)
            dSteuer = BetragC_1_3 - dNetto
            dSteuer = KfmRunden(dSteuer, 2)
            Summeaus2Kat += dSteuer
        End If

        If BetragNameAltC_4 > 0 Then
            dNetto = t.NettoBerechnen(SteuerArt, Today.Year, BetragNameAltC_4, BetragNameAltC_4, Kirchensteuersatz, 0, 0)
            dSteuer = BetragNameAltC_4 - dNetto
            dSteuer = KfmRunden(dSteuer, 2)
            Summeaus2Kat += dSteuer
        End If

        If BetragNeuC_2 > 0 Then
            dNetto = t.NettoBerechnen(SteuerArt, Today.Year, BetragNeuC_2, BetragNeuC_2, Kirchensteuersatz, 0, 0)
            dSteuer = BetragNeuC_2 - dNetto
            dSteuer = KfmRunden(dSteuer, 2)
            Summeaus2Kat += dSteuer
        End If

        ' Sum of the rounded taxes of the filled buckets.
        Return Summeaus2Kat
    End Function

#Region " Interface Implementations "
    ''' <summary>
    ''' Starts the income record today and sets the asset entry's rate to today's monthly
    ''' contributions with a one-month interval.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        oEinAus_Ertraege.Ab = Today.Date
        oVermVerb.Rate = BeitraegeHeute()
        oVermVerb.Intervall = 1
    End Sub

    ''' <summary>
    ''' Reloads the contract as a change and recomputes its values from the new price. The asset
    ''' entry, detail and income record are then saved one by one without a transaction. Errors are
    ''' reported and not passed on.
    ''' </summary>
    Public Sub Kurs_aktualisiert(ByVal ID__IDVertrag As System.Guid) Implements iVVNachKursaktualisierung.Kurs_aktualisiert
        Dim KStand As Double
        Try
            Projektdaten_Laden(eAenderArt.Aendern, ID__IDVertrag, Guid.Empty)

            With oDetail
                .AktKurs = oWP.aktKurs
                ' Double.MinValue means no price is available; the method leaves without computing
                ' or saving anything.
                If .AktKurs = Double.MinValue Then 'Button-Aufforderung
                    Exit Sub
                End If
                ' Value in home currency. For example, 10 units at 50 with rate 1 gives 500; a NaN
                ' result, as from 0 over 0, is stored as 0.
                .Stand = .Stueck * oWP.aktKurs / oWP.waehrungskurs
                If Double.IsNaN(.Stand) = True Then .Stand = 0.00
                .Stand_vS = .Stand

                KStand = 0
                If Not .GSteuersatz = Double.MinValue Then
                    ' Estimated tax on the gain at the detail's rate, only when a rate is set. For
                    ' example, 500 value, 400 invested and 25 percent gives 25, so Stand_St is 475
                    ' and GVp is 25. A loss makes it negative.
                    KStand = (.Stand - .investiert) * oDetail.GSteuersatz / 100
                End If
                If Double.IsNaN(KStand) Then KStand = 0
                .Stand_St = .Stand - KStand
                .Stand_vS_St = .Stand_St

                .GewinnVerlust = .Stand - .investiert
                .maxSteuerabzug = KStand

                .Kaufspesen = 0
                .vsVerkSpesen = 0
                .ErtragB = 0

                ' The percentage is only computed for a positive invested amount, which avoids
                ' dividing by zero.
                If .investiert > 0 Then
                    .GVp = .GewinnVerlust * 100 / .investiert
                Else
                    .GVp = 0
                End If
                .Rendite = Effektivzins_ermitteln(Today.Date, .Stand)
                If Double.IsNaN(.Rendite) Then
                    .Rendite = Double.MinValue
                End If

                .GVgesamt = .GewinnVerlust
            End With

            With oVermVerb
                If oDetail.Stand >= 0 Then
                    .WertAktuell = oDetail.Stand
                Else
                    .WertAktuell = 0
                End If

                .Kurs = oWP.aktKurs

                ' Contract type codes map to an investment-period class, with 5 for any other
                ' type.
                Select Case oVertrag.VArt
                    Case 105030601
                        .Anlagedauer = 6
                    Case 105030100
                        .Anlagedauer = 1
                    Case 105030200
                        .Anlagedauer = 4
                    Case Else
                        .Anlagedauer = 5
                End Select

                Dim j As Integer
                ' With a contract end set, the class is raised to at least 5 when j from
                ' Alter_berechnen is 6 or more, or to at least 4 when j is 3 or more.
                If Not oVertrag.Vertragsende = Date.MinValue Then
                    j = Alter_berechnen(Today, oVertrag.Vertragsende)
                    If j >= 6 And .Anlagedauer < 5 Then
                        .Anlagedauer = 5
                    ElseIf j >= 3 And .Anlagedauer < 4 Then
                        .Anlagedauer = 4
                    End If
                End If
            End With

            With oEinAus_Ertraege
                ' Yearly income is the nominal amount times the security's yield per KursProXNW.
                ' BETRAG_WHRG keeps it in the security's currency, while Betrag also divides by
                ' the exchange rate.
                .Betrag = oVermVerb.Nominalbetrag * oWP.Ertrag / oWP.KursProXNW / oWP.waehrungskurs
                .jahrBetrag = .Betrag
                .BETRAG_WHRG = oVermVerb.Nominalbetrag * oWP.Ertrag / oWP.KursProXNW
            End With

            'Speicherung in DB
            oVermVerb.DatenSpeichernInDB(eAenderArt.Aendern)
            oDetail.DatenSpeichernInDB(eAenderArt.Aendern)
            oEinAus_Ertraege.DatenSpeichernInDB_EinAus(eAenderArt.Aendern)

        Catch ex As Exception
            Fehler(ex, "Class_Fondssparen > Kurs_Aktualisiert " & vbNewLine & oVermVerb.Bezeichnung & " " & oWP.ISIN.ToString)
        End Try
    End Sub
#End Region

#Region " Report Implementierung "
    ''' <summary>
    ''' Adds one row per contract to DT_Report, with an HTML-formatted description and the values
    ''' for grouping by owner and category. Contracts without units are skipped.
    ''' </summary>
    Public Sub ReportDatenLesen(ByRef DT_Report As System.Data.DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim DBRow As DataRow 'Datenfelder bzw. Spalten
        Dim ID As Object
        Dim sb As New System.Text.StringBuilder("", 200)

        If oDetail.Stueck <= 0 Then Exit Sub

        sb.Append("<b>Fondssparvertrag</b><br>")
        sb.Append(IIf(oDetail.Stueck = Double.MinValue, "0", FormatNumber(oDetail.Stueck)) + " Stück " + _
                                                oWP.Bezeichnung + "  (" + _
                                                oVertrag.Vertragsart1.ToString + ")  ISIN: " + oVertrag.Vertragsnummer)

        sb.Append("<br>Gewinn/Verlust: " & FormatNumber(oDetail.GewinnVerlust) + _
                                                IIf(oVermVerb.RenditeAktuell = Double.MinValue, "   ", _
                                                    "   Rendite: " & Format(oVermVerb.RenditeAktuell, "#0.000") & "%    "))

        ' The bank name is appended only when the lookup returns a value.
        ID = DB_Scalar("SELECT txt_Firma1 FROM Vertragspartner WHERE ID={Guid {" & oVertrag.Depotbank.ToString & "}}", oDB.Conn)
        If Not ID Is Nothing Then sb.Append("<br>bei: " & ID.ToString)

        ' When the asset secures a loan, the collateral text from Class_Sicherheiten is appended
        ' under an underlined heading.
        If oVermVerb.JN_Kreditsicherheit Then
            sb.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim oSicherh As New Class_Sicherheiten
            sb.Append(oSicherh.Sicherheit(oVermVerb.ID))
            oSicherh = Nothing
        End If

        DBRow = DT_Report.NewRow 'neue Zeile (entspricht einem Datensatz)
        DBRow("WertAktuell") = oVermVerb.WertAktuell
        DBRow("Vertragseigner") = oVertrag.Vertragseigner
        DBRow("Art") = oVertrag.VArt
        DBRow("txtText") = sb.ToString
        DBRow("jnVermFord") = oVermVerb.VermFord
        DBRow("txt_Kategorie") = oVermVerb.Kategorie
        DBRow("byt_bKategorie") = oVermVerb.bKategorie
        DBRow("sInhaber") = oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' The flag decides between the asset and the liability label, while jnVermFord keeps the
        ' raw flag for sorting.
        DBRow("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(DBRow) 'neue Zeile in der OK_Tabelle einfügen

    End Sub
#End Region
End Class
