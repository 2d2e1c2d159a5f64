' Loads, saves and evaluates one contract with its linked asset/liability record, contract
' partner, pension entry, appointment and a list of income/expense entries. Projektdaten_Laden
' fills these objects from the database, or only assigns a fresh Guid for a new contract. Callers
' then edit the objects and flag list entries through EinAusNeuanlage and EinAusLoeschen, and
' Projektdaten_Speichern writes everything in one transaction according to the change kind.
' Get_Zahlungsliste expands each entry into dated payments, ListeAllerRatenBis merges them, and
' Effektivzins_ermitteln turns them into a rate that Wert_Aktualisiert stores. ReportdatenLesen
' builds one tagged text row for a report table.
Imports vermoegensbilanz.Daten

Public Class class_Lebensversicherung
    Implements iVVDaten, iVVDatenAktualisieren, iVV_WertAktualisiert, iVVReportDaten
    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oEinAus_Rente As New cEinAus
    Public oVermVerb As New cVermVerb
    Public oTermine As New cTermine
    ''' <summary>
    ''' Holds cEinAus objects whose own Aenderart_EA flag decides how each is saved; entries flagged
    ''' Loeschen stay here until a successful save removes them, and every sum or schedule in this
    ''' class skips them.
    ''' </summary>
    Public ListEinAus As New ArrayList
    Private _AenderArt As eAenderArt
    ''' <summary>
    ''' Set by Projektdaten_Laden and used as the key for every save and for the Riester queries, so
    ''' Projektdaten_Laden must run before any of them.
    ''' </summary>
    Private _ID_Vertrag As Guid
    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property
    ''' <summary>
    ''' For Neu only the id is assigned and nothing is read, so all child objects keep their
    ''' defaults until the caller fills them.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt
        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid()
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If

        If Not AenderArt = eAenderArt.Neu Then
            ' The contract is read first because its VermVerb and Vertragspartner fields supply
            ' the keys for the next two reads.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.DatenLesenAusDB(oVertrag.VermVerb)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)

            oEinAus_Rente.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True)
            oEinAus_Rente.DatenLesenAusDB_EinAus()


            ' Passing False selects only rows whose JN__EINAUS is false; the pension entry is
            ' loaded separately above.
            EinAus_laden(_ID_Vertrag, False)

            oTermine.DatenLesenAusDB(_ID_Vertrag, 1)
        End If

    End Sub

    ''' <summary>
    ''' Collects the matching ids first and closes the connection in Finally before loading each
    ''' entry, so the reader is never open while a cEinAus does its own read; entries are appended
    ''' without clearing ListEinAus.
    ''' </summary>
    Private Sub EinAus_laden(ByVal ID_V As Guid, ByVal jnEinnahme As Boolean)
        ' OleDb binds ? placeholders by position, so the parameter names are ignored and the Add
        ' order must match the order of the ? marks.
        Const sSQL As String = "SELECT * FROM EinAus WHERE ID__VERTRAG = ? AND JN__EINAUS = ?"
        Dim CmdZ As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        CmdZ.Parameters.Add("@ID__VERTRAG", OleDb.OleDbType.Guid).Value = ID_V
        CmdZ.Parameters.Add("@JN__EINAUS", OleDb.OleDbType.Boolean).Value = jnEinnahme
        Dim RdrZ As OleDb.OleDbDataReader = Nothing
        Dim IDs As New ArrayList
        Dim ID_EA As Guid
        oDB.Conn.Open()

        Try
            RdrZ = CmdZ.ExecuteReader()
            Do While RdrZ.Read
                IDs.Add(RdrZ("ID"))
            Loop
        Finally
            oDB.Conn.Close()
        End Try

        For Each ID_EA In IDs
            Dim oEA As New cEinAus
            oEA.DatenLesenAusDB_EinAus(ID_EA)
            ' Marking loaded entries Leer distinguishes them from entries added through
            ' EinAusNeuanlage (Neu) or flagged by EinAusLoeschen.
            oEA.Aenderart_EA = eAenderArt.Leer
            ListEinAus.Add(oEA)
        Next

        IDs = Nothing
        CmdZ.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the connection and runs every write in a single transaction. Liquidity is recomputed
    ''' first unless deleting. Any exception is reported through Class_Fehler, rolled back and not
    ''' rethrown, so the caller gets no failure signal. A change kind other than Neu, Aendern or
    ''' Loeschen writes nothing but still commits.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern

        oDB.Conn.Open()
        Dim Tr As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction()
        Try

            If Not AenderArt = eAenderArt.Loeschen Then Call Liquiditaet_ermitteln()

            If AenderArt = eAenderArt.Neu Then
                ' The asset record is saved before the contract so that its ID exists when it is
                ' linked as oVertrag.VermVerb below.
                oVermVerb.DatenSpeichernInDB(AenderArt, Tr)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, Tr)

                oTermine.idVertrag = _ID_Vertrag
                oTermine.DatenSpeichernInDB(AenderArt, Tr)

                oEinAus_Rente.ID_Vertrag = _ID_Vertrag
                oEinAus_Rente.DatenSpeichernInDB_EinAus(AenderArt, Tr)

                For Each oEA As cEinAus In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next

            End If
            If AenderArt = eAenderArt.Aendern Then
                oVermVerb.DatenSpeichernInDB(AenderArt, Tr)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, Tr)

                ' Saving a contract marked deleted also marks its appointment as done.
                If oVertrag.geloescht Then oTermine.erledigt = True
                oTermine.DatenSpeichernInDB(AenderArt, Tr)

                oEinAus_Rente.DatenSpeichernInDB_EinAus(AenderArt, Tr)

                For Each oEA As cEinAus In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next

            End If
            If AenderArt = eAenderArt.Loeschen Then
                oVermVerb.DatenSpeichernInDB(AenderArt, Tr)
                oVertrag.DatenSpeichernInDB(AenderArt, Tr)
                ' An appointment without memo text is deleted with the contract; one with a memo
                ' is detached (Guid.Empty), marked internal and done, and saved as a change so the
                ' memo survives.
                If Trim(oTermine.Memo).Length = 0 Then
                    oTermine.DatenSpeichernInDB(AenderArt, Tr)
                Else
                    oTermine.idVertrag = Guid.Empty
                    oTermine.intern = True
                    oTermine.erledigt = True
                    oTermine.DatenSpeichernInDB(eAenderArt.Aendern, Tr)
                End If

                oEinAus_Rente.DatenSpeichernInDB_EinAus(AenderArt, Tr)

                For Each oEA As cEinAus In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next


            End If
            Tr.Commit()

            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited; only entries flagged Loeschen are dropped.
            For i As Integer = CInt(ListEinAus.Count - 1) To 0 Step -1
                If CType(ListEinAus.Item(i), cEinAus).Aenderart_EA = eAenderArt.Loeschen Then
                    ListEinAus.Remove(CType(ListEinAus.Item(i), cEinAus))
                End If

            Next
            ' Runs after the commit and outside the transaction; if it throws, the Catch still
            ' runs, but Tr.Connection is Nothing after a commit, so no rollback is attempted.
            EinnahmeFuerRiesterzulageErzeugen()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "cLV > LV_Projektdaten_Speichern")
            ' Rollback only while the transaction still has a connection, i.e. it was neither
            ' committed nor rolled back yet.
            If Tr.Connection IsNot Nothing Then Tr.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The entry is stored as given and saved with the next Projektdaten_Speichern.
    ''' </summary>
    Public Sub EinAusNeuanlage(ByVal oEA As cEinAus)
        ListEinAus.Add(oEA)
        oEA.Aenderart_EA = eAenderArt.Neu
    End Sub
    ''' <summary>
    ''' Only flags every entry with the matching id; no match changes nothing, and removal happens
    ''' only after a successful save.
    ''' </summary>
    Public Sub EinAusLoeschen(ByVal ID_EA1 As Guid)
        Dim objx As Object
        For Each objx In ListEinAus
            If CType(objx, cEinAus).ID_EA = ID_EA1 Then
                CType(objx, cEinAus).Aenderart_EA = eAenderArt.Loeschen
            End If
        Next
    End Sub
    ''' <summary>
    ''' Deletes the contract's income rows with LON_ART 101, then creates one such income entry per
    ''' expense row with LON_ART 183, copying amount, schedule and dynamic fields from that row and
    ''' fixing type, text and category. The new entries are saved directly with Neu and are not
    ''' added to ListEinAus, so repeated runs rebuild the same set. The delete and inserts are not
    ''' in a transaction.
    ''' </summary>
    Public Sub EinnahmeFuerRiesterzulageErzeugen()
        Const sSQLLV As String = "DELETE FROM EinAus WHERE ID__VERTRAG = {Guid {%1}} AND JN__EINAUS=TRUE AND LON_ART=101"
        ' The Guid is spliced into the SQL text by replacing %1, producing the {guid {...}}
        ' literal form.
        Dim sql As String = sSQLLV.Replace("%1", _ID_Vertrag.ToString)
        Dim intx As Integer = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)

        Const sSQL As String = "SELECT * FROM EINAUS WHERE (ID__VERTRAG={guid {%1}}) AND (JN__EINAUS=False) AND (LON_ART=183) "
        sql = sSQL.Replace("%1", _ID_Vertrag.ToString)

        Dim Tabelle As New Class_DBTabelle2("EinAus", oDB.Conn)
        Tabelle.DT_aus_DB_fuellen(sql)

        Dim DBRow As DataRow
        For Each DBRow In Tabelle.Get_DT.Rows
            Dim oEA As New cEinAus
            With oEA
                .idKunde = oVertrag.idKunde
                .ID_Vertrag = DBRow("ID__Vertrag")
                .EinAus = True
                .Art = 101
                .Bezeichnung = "Riesterzulage"
                .bKat = 6
                .ArtBerechnung = CByte(Service.AusDB(DBRow("byt_ArtBerechnung"), 1))
                .Betrag = CDbl(Service.AusDB(DBRow("wae_Betrag"), 4))
                .jahrBetrag = CDbl(Service.AusDB(DBRow("wae_jahrBetrag"), 4))
                .jahrNetto = CDbl(Service.AusDB(DBRow("wae_jahrNetto"), 4))
                .Intervallallmon = CByte(Service.AusDB(DBRow("byt_IntervallAllMon"), 1))
                .Faellig = CDate(Service.AusDB(DBRow("dat_faellig"), 6))
                .Ab = CDate(Service.AusDB(DBRow("dat_ab"), 6))
                .Bis = CType(Service.AusDB(DBRow("dat_Bis"), 6), Date)
                .Zahlungsart = 1
                .Dialogseite = 1
                .Variabel = False
                .Dynstart = CDate(Service.AusDB(DBRow("dat_Dynstart"), 6))
                .DynIntervall = CByte(Service.AusDB(DBRow("byt_dynIntervall"), 1))
                .DynProz = CDbl(Service.AusDB(DBRow("dbl_dynProz"), 4))
                .DynStartBetrag = CDbl(Service.AusDB(DBRow("wae_dynStartBetrag"), 4))
                .thesaurierend = True
                .ZAST = False
                ' Read with CBool directly, unlike the other fields that go through Service.AusDB.
                .ZASTimmer = CBool(DBRow("jn__ZASTimmer"))
                .lfdNr = 0
            End With
            oEA.DatenSpeichernInDB_EinAus(eAenderArt.Neu)
        Next
    End Sub

    ''' <summary>
    ''' Uses every non-deleted payment up to ZumDatum as an outflow and Kapital as the single inflow
    ''' at ZumDatum, starting the calculation at the earliest payment date. Example: payments of 100
    ''' and 100 followed by Kapital 210 give cash flows -100, -100, +210 for Class_EffZiPAngV2000.
    ''' With no payments it returns Double.MinValue.
    ''' </summary>
    Friend Function Effektivzins_ermitteln(ByVal ZumDatum As Date, ByVal Kapital As Double) As Double
        Dim liste As List(Of DatumBetrag) = ListeAllerRatenBis(ZumDatum)
        Dim intCount As Integer
        Dim DatBetr As DatumBetrag
        Dim oeff As Class_EffZiPAngV2000
        liste.Sort()
        intCount = liste.Count
        If intCount = 0 Then Return Double.MinValue
        oeff = New Class_EffZiPAngV2000
        oeff.Start(liste.Item(0).Datum, 0)

        For Each DatBetr In liste
            oeff.Hinzu(DatBetr.Datum, DatBetr.Betrag * (-1))

        Next
        oeff.Hinzu(ZumDatum, Kapital)
        liste.Clear()
        liste = Nothing

        Return oeff.GetEffzinssatz
    End Function
    ''' <summary>
    ''' Each entry is expanded from its own Ab to the earlier of dBis and its Bis (dBis when Bis is
    ''' unset); entries without Ab are skipped. Equal dates from different entries stay separate
    ''' items because each entry has its own dictionary.
    ''' </summary>
    Friend Function ListeAllerRatenBis(ByVal dBis As Date) As List(Of DatumBetrag)
        Dim dictx As Dictionary(Of Date, Double)
        Dim Liste As New List(Of DatumBetrag)
        Dim datumEnde As Date
        Dim oEA As cEinAus
        For Each oEA In ListEinAus
            If oEA.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            If oEA.Ab = Nothing Then Continue For
            If oEA.Bis = Nothing Then
                datumEnde = dBis
            Else
                If dBis < oEA.Bis Then
                    datumEnde = dBis
                Else
                    datumEnde = oEA.Bis
                End If
            End If

            dictx = Get_Zahlungsliste(oEA, oEA.Ab, datumEnde)
            For Each kvp As KeyValuePair(Of Date, Double) In dictx
                Liste.Add(New DatumBetrag(kvp.Key, kvp.Value))
            Next

        Next
        Liste.Sort()
        Return Liste
    End Function
    ''' <summary>
    ''' ArtBerechnung 0 repeats Betrag, 3 pays Betrag once on Ab, 1 uses the dynamic amounts; any
    ''' other value gives an empty result. Candidates step by Intervallallmon months from D1, the
    ''' Faellig day and month in the year before Dab. Example: Faellig 15 March, Dab in year Y,
    ''' interval 3 gives D1 = 15 March Y-1 and candidates 15 June Y-1, 15 September Y-1, and so on;
    ''' only those within Dab..Dbis and the entry's own Ab..Bis are kept.
    ''' </summary>
    Public Function Get_Zahlungsliste(ByVal oEA1 As cEinAus, ByVal Dab As Date, ByVal Dbis As Date) As Dictionary(Of Date, Double)
        Dim dictx As New Dictionary(Of Date, Double)
        Dim DatumBeitrag As Double = 0
        Dim D1 As DateTime
        Dim DatumBis As DateTime = Dbis
        Dim intnn As Long = 0
        Dim Zahlungsdatum As Date
        With oEA1
            D1 = DateSerial(Dab.Year - 1, .Faellig.Month, .Faellig.Day)

            If .ArtBerechnung = 0 Then
                Do
                    intnn += .Intervallallmon
                    ' DateSerial carries months above 12 into later years, so the growing D1.Month
                    ' + intnn stays valid; a day past the month's end rolls into the next month.
                    Zahlungsdatum = DateSerial(D1.Year, D1.Month + intnn, D1.Day)
                    ' An Ab or Bis equal to Nothing (the Date default) counts as unset, so that
                    ' bound is not applied.
                    If (Zahlungsdatum >= Dab And Zahlungsdatum <= Dbis) _
                        And (Zahlungsdatum >= .Ab Or .Ab = Nothing) _
                        And (Zahlungsdatum <= .Bis Or .Bis = Nothing) Then
                        dictx.Add(Zahlungsdatum, .Betrag)
                    End If


                Loop Until Zahlungsdatum > Dbis
            End If
            If .ArtBerechnung = 3 Then
                If .Ab >= Dab And .Ab <= Dbis Then
                    dictx.Add(.Ab, .Betrag)
                End If

            End If
            If .ArtBerechnung = 1 Then
                ' Builds Beitragsliste before the loop, and each payment takes the amount valid on
                ' its date; the list is discarded afterwards, so GetDynBeitragAm works only inside
                ' this branch.
                ListeErstellenDynBetraege(oEA1)
                DatumBeitrag = 0
                Do
                    intnn += .Intervallallmon
                    Zahlungsdatum = DateSerial(D1.Year, D1.Month + intnn, D1.Day)
                    If (Zahlungsdatum >= Dab And Zahlungsdatum <= Dbis) _
                        And (Zahlungsdatum >= .Ab Or .Ab = Nothing) _
                        And (Zahlungsdatum <= .Bis Or .Bis = Nothing) Then
                        DatumBeitrag = GetDynBeitragAm(Zahlungsdatum)
                        dictx.Add(Zahlungsdatum, DatumBeitrag)
                    End If


                Loop Until Zahlungsdatum > Dbis
                Beitragsliste.Clear()
                Beitragsliste = Nothing
            End If
        End With


        Return dictx
    End Function

    ''' <summary>
    ''' Shared between ListeErstellenDynBetraege and GetDynBeitragAm; Nothing outside a dynamic
    ''' expansion in Get_Zahlungsliste.
    ''' </summary>
    Private Beitragsliste As Dictionary(Of Date, Double)
    ''' <summary>
    ''' Records the start amount at Ab, a first raised amount at Dynstart, then a further raise
    ''' every DynIntervall months after Dynstart until past Bis (or a fixed far-future date when Bis
    ''' is unset). Example: start 100, DynProz 5 gives 100, 105, 110.25, then 115.76 after rounding
    ''' 115.7625. Ab, Dynstart and later step dates must all differ, as Dictionary.Add throws on a
    ''' repeated date.
    ''' </summary>
    Private Sub ListeErstellenDynBetraege(ByVal oea2 As cEinAus)
        Dim DatumBeitrag As Double
        Dim D1 As Date
        Dim Zahlungsdatum As Date
        Dim intNN As Long
        Dim dynIntervall As Byte
        Dim Dynproz As Double
        With oea2
            D1 = .Dynstart
            DatumBeitrag = .DynStartBetrag

            Dynproz = .DynProz
            dynIntervall = .DynIntervall
            intNN = 0
            Beitragsliste = New Dictionary(Of Date, Double)
            Dim DatumBis As Date
            If .Bis = Nothing Then
                DatumBis = #1/1/2200#
            Else
                DatumBis = .Bis
            End If

            Beitragsliste.Add(.Ab, DatumBeitrag)

            ' The raise is applied before the Dynstart entry, so the amount at Dynstart is already
            ' increased once over the start amount.
            DatumBeitrag += DatumBeitrag * oea2.DynProz / 100
            DatumBeitrag = Class_KfmRechnen.KfmRunden(DatumBeitrag, 2)
            Beitragsliste.Add(D1, DatumBeitrag)
            Do
                intNN = intNN + oea2.DynIntervall
                Zahlungsdatum = DateSerial(oea2.Dynstart.Year, oea2.Dynstart.Month + intNN, oea2.Dynstart.Day)



                DatumBeitrag += DatumBeitrag * oea2.DynProz / 100
                DatumBeitrag = Class_KfmRechnen.KfmRunden(DatumBeitrag, 2)
                Beitragsliste.Add(Zahlungsdatum, DatumBeitrag)
            Loop Until Zahlungsdatum > DatumBis
        End With


    End Sub
    ''' <summary>
    ''' Walks the entries in enumeration order and returns the value of the last key reached before
    ''' a key later than d. Example: keys Ab→100 and Dynstart→105; a date between them yields 100,
    ''' Dynstart itself yields 105, and a date before Ab yields 0.
    ''' </summary>
    Private Function GetDynBeitragAm(ByVal d As Date) As Double
        Dim dbetrag As Double = 0
        If Beitragsliste Is Nothing Then
            Class_Fehler.Fehler("GetDynBeitragAm > Beitragsliste ist noch nicht initialisiert.")
            Return 0
        End If
        For Each kvp As KeyValuePair(Of Date, Double) In Beitragsliste
            If d < kvp.Key Then Return dbetrag
            dbetrag = kvp.Value
        Next
        Return dbetrag
    End Function


    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert
        Try
            ' Any error is swallowed, leaving the previous RenditeAktuell and Rendite in place;
            ' Rendite is overwritten with the current value.
            oVermVerb.RenditeAktuell = Effektivzins_ermitteln(oVermVerb.Wertdatum, oVermVerb.WertAktuell)

            oVermVerb.Rendite = oVermVerb.RenditeAktuell
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        Call Liquiditaet_ermitteln()
        ' The rate is the sum of each live entry's Betraege_Mon_heute, with the interval set to
        ' monthly alongside it.
        oVermVerb.Rate = BeitraegeHeute()
        oVermVerb.Intervall = M_Prog.eAllMon.monatlich

    End Sub

    ''' <summary>
    ''' Buckets the months from today to Enddatum: 0–3 → 1, 4–12 → 2, 13–36 → 3, 37–72 → 4, over 72
    ''' → 5; a past end date leaves Liquiditaet unchanged. Example: 18 months gives 3. DateDiff
    ''' counts month boundaries crossed, not full months.
    ''' </summary>
    Private Sub Liquiditaet_ermitteln()
        With oVermVerb

            If IsDate(.Enddatum) Then

                Dim Monate As Long = DateDiff(DateInterval.Month, Today.Date, .Enddatum)
                If 0 <= Monate And Monate <= 3 Then
                    .Liquiditaet = 1
                ElseIf 4 <= Monate And Monate <= 12 Then
                    .Liquiditaet = 2
                ElseIf 13 <= Monate And Monate <= 36 Then
                    .Liquiditaet = 3
                ElseIf 37 <= Monate And Monate <= 72 Then
                    .Liquiditaet = 4
                ElseIf Monate > 72 Then
                    .Liquiditaet = 5
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Declared without a return type, so the Double sum comes back as Object; deleted entries are
    ''' skipped.
    ''' </summary>
    Public Function SummeDerBeitraege(ByVal dBis As Date)
        Dim Fordx As Double = 0
        For Each objx As cEinAus In ListEinAus
            If objx.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            Fordx = Fordx + objx.Summe_der_Betraege_berechnen(dBis)
        Next
        Return Fordx
    End Function

    ''' <summary>
    ''' Sums each live entry's monthly amount as of today; also returned as Object.
    ''' </summary>
    Public Function BeitraegeHeute()
        Dim GesamtBetrag As Double = 0
        For Each objx As cEinAus In ListEinAus
            If objx.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            GesamtBetrag = GesamtBetrag + objx.Betraege_Mon_heute()
        Next
        Return GesamtBetrag
    End Function
    ''' <summary>
    ''' Builds a text with b, br and u tags plus one data row appended to DT_Report per call. Values
    ''' equal to -Double.MaxValue are treated as unset and shown blank.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As System.Data.DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim DBRow As DataRow
        Dim sbtextx As New System.Text.StringBuilder("", 200)
        Dim sTodesfallLeistung As String = ""

        sbtextx.Append("<b>" & oVermVerb.Art1 & "</b>")
        sbtextx.Append("<br>" & oVermVerb.Art2 & ",  ")
        ' Art3 is appended only when it is neither empty nor just a dash.
        If Not oVermVerb.Art3 = "" And Not Trim(oVermVerb.Art3) = "-" Then sbtextx.Append(oVermVerb.Art3)
        sbtextx.Append("<br>Ende Ansparphase: " & oVertrag.Vertragsende.ToShortDateString)
        ' The pension line appears only when the pension entry has a start date and a set amount.
        If oEinAus_Rente.Ab > Nothing And oEinAus_Rente.Betrag > -Double.MaxValue Then
            sbtextx.Append("  monatl. Rente ab " & oEinAus_Rente.Ab.ToShortDateString & ":  " & FormatNumber(oEinAus_Rente.Betrag, -1))
        End If

        sbtextx.Append("<br>Versicherungssumme: " + IIf(oVermVerb.Nominalbetrag > -Double.MaxValue, FormatNumber(oVermVerb.Nominalbetrag, -1), "") + "  RW: " + IIf(oVermVerb.WertAktuell > -Double.MaxValue, FormatNumber(oVermVerb.WertAktuell, -1), ""))
        sbtextx.Append(IIf(oVermVerb.RenditeAktuell > -Double.MaxValue, "  (Rendite: " & FormatNumber(oVermVerb.RenditeAktuell, -1) & "%)", ""))
        ' Res1 is shown as the death benefit only when it parses as a number that is not the unset
        ' value.
        If IsNumeric(oVermVerb.Res1) Then
            If CDbl(oVermVerb.Res1) = -Double.MaxValue Then
                sTodesfallLeistung = ""
            Else
                sTodesfallLeistung = FormatNumber(CDbl(oVermVerb.Res1), -1)
            End If

        End If
        sbtextx.Append("<br>Todesfallleistung: " & sTodesfallLeistung & "  Begünstigte(r): " & oVertrag.Vertragsart2.ToString)

        ' The bank code is appended only when it is greater than zero.
        sbtextx.Append(("<br>LV Nr. " & oVertrag.Vertragsnummer & "  " & oVP.Firma1) + IIf(oVP.BLZ > 0, "  BLZ: " & oVP.BLZ.ToString, ""))

        ' Only contracts flagged as loan collateral get the extra section listing the linked
        ' securities.
        If oVermVerb.JN_Kreditsicherheit Then
            sbtextx.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim oSich As New Class_Sicherheiten
            sbtextx.Append(oSich.Sicherheit(oVermVerb.ID))
            oSich = Nothing
        End If


        DBRow = DT_Report.NewRow
        DBRow("WertAktuell") = oVermVerb.WertAktuell
        DBRow("Vertragseigner") = oVertrag.Vertragseigner
        DBRow("Art") = oVertrag.VArt

        DBRow("txtText") = sbtextx.ToString
        DBRow("jnVermFord") = oVermVerb.VermFord

        DBRow("txt_Kategorie") = oVermVerb.Kategorie
        DBRow("byt_bKategorie") = oVermVerb.bKategorie
        DBRow("sInhaber") = oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' The flag selects the label text: true gives assets, false gives liabilities.
        DBRow("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(DBRow)

    End Sub

End Class
