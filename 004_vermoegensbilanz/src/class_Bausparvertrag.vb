' Represents one building-savings contract as a set of record objects: the contract, its partner,
' its asset/liability entry, details, an appointment, one income entry and a list of expense
' entries. Projektdaten_Laden fills them from the database, and Projektdaten_Speichern writes them
' in one transaction, branching on new, change or delete. After each save, income rows of type 101
' are rebuilt from the contract's type-177 expenses. The payment-schedule functions expand each
' live list entry into dated amounts, which feed the effective-rate calculation behind
' Wert_Aktualisiert and the report text.
Imports System.Text
Public Class class_Bausparvertrag
    Implements iVVDaten
    Implements iVVDatenAktualisieren
    Implements iVV_WertAktualisiert
    Implements iVVReportDaten

    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus
    Public oVermVerb As New cVermVerb
    Public oTermine As New cTermine
    Public oDetail As New cDetailBausparvertrag


    ''' <summary>
    ''' Holds cEinAus objects, each with its own Aenderart_EA flag; entries flagged Loeschen stay in
    ''' the list until a save completes and are skipped by every calculation.
    ''' </summary>
    Public ListEinAus As New ArrayList

    ''' <summary>
    ''' Mode of the last load; the save method takes its mode as a parameter instead of reading this
    ''' field.
    ''' </summary>
    Dim _AenderArt As M_Prog.eAenderArt
    Dim _ID_Vertrag As Guid

    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property


    ''' <summary>
    ''' oVertrag must be read first, because the IDs for the asset entry, partner and details are
    ''' taken from its properties. In Neu mode nothing is read and a fresh contract ID is created.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, _
                                  ByVal ID_Vertrag1 As Guid, _
                                  ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden

        _AenderArt = AenderArt
        If AenderArt = M_Prog.eAenderArt.Neu Then
            _ID_Vertrag = Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If

        If AenderArt <> M_Prog.eAenderArt.Neu Then
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.DatenLesenAusDB(oVertrag.VermVerb)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)

            ' The single income record is located by contract ID and loaded, while the expense
            ' rows (False) go into ListEinAus.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True)
            oEinAus.DatenLesenAusDB_EinAus()
            EinAus_laden(_ID_Vertrag, False)

            oTermine.DatenLesenAusDB(_ID_Vertrag, 1)
        End If
    End Sub

    ''' <summary>
    ''' Only rows whose JN__EINAUS flag equals jnEinnahme are loaded, and each is appended to
    ''' ListEinAus, so calling it twice duplicates entries.
    ''' </summary>
    Private Sub EinAus_laden(ByVal ID_V As Guid, ByVal jnEinnahme As Boolean)
        ' alle Ein- bzw. Ausgaben zu einem Vertrag lesen

        Dim sSQL As String = "SELECT * FROM EinAus " & _
            "WHERE ID__VERTRAG = {Guid {" & ID_V.ToString & "}} " & _
                  "AND JN__EINAUS = " & jnEinnahme.ToString
        Dim cmd As New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        Dim DR As OleDb.OleDbDataReader = Nothing
        Dim ID_EA As Guid
        Dim oEA As cEinAus
        Dim ListGuid As New ArrayList

        ' The row IDs are gathered first and the reader and connection are closed before any
        ' record is loaded, so no reader stays open on the shared connection during the per-record
        ' loads.
        M_Prog.oDB.Conn.Open()
        Try
            DR = cmd.ExecuteReader
            Do While DR.Read
                ListGuid.Add(DR.Item("ID"))
            Loop
        Finally
            If DR IsNot Nothing Then DR.Close()
            M_Prog.oDB.Conn.Close()
        End Try

        For Each ID_EA In ListGuid
            oEA = New cEinAus
            oEA.DatenLesenAusDB_EinAus(ID_EA)
            ' Loaded entries are flagged Leer, unlike those added by EinAusNeuanlage (Neu) or
            ' flagged by EinAusLoeschen (Loeschen).
            oEA.Aenderart_EA = M_Prog.eAenderArt.Leer
            ListEinAus.Add(oEA)
        Next

        ListGuid = Nothing
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' All database writes of the three modes share one transaction; the steps after Commit run
    ''' without it.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim oEA As cEinAus
        M_Prog.oDB.Conn.Open()
        Dim Transakt As OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction()
        Try
            If AenderArt = M_Prog.eAenderArt.Neu Then

                ' The asset entry and details are saved before the contract so their IDs can be
                ' copied into the contract's reference fields. The partner is not saved here; only
                ' its ID is used.
                oVermVerb.DatenSpeichernInDB(AenderArt, Transakt)
                oDetail.DatenSpeichernInDB(AenderArt, Transakt)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, Transakt)

                oTermine.idVertrag = _ID_Vertrag
                oTermine.DatenSpeichernInDB(AenderArt, Transakt)
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Transakt)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Transakt)
                Next
            End If

            If AenderArt = M_Prog.eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, Transakt)
                oVermVerb.DatenSpeichernInDB(AenderArt, Transakt)

                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, Transakt)

                ' A contract flagged as deleted also marks its appointment as done.
                If oVertrag.geloescht Then
                    oTermine.erledigt = True
                End If
                oTermine.DatenSpeichernInDB(AenderArt, Transakt)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Transakt)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Transakt)
                Next
            End If

            If AenderArt = M_Prog.eAenderArt.Loeschen Then
                oDetail.DatenSpeichernInDB(AenderArt, Transakt)
                oVermVerb.DatenSpeichernInDB(AenderArt, Transakt)
                oVertrag.DatenSpeichernInDB(AenderArt, Transakt)

                ' An appointment with a blank memo is deleted with the contract. One with text is
                ' detached from the contract (empty ID), flagged internal and done, and saved as a
                ' change so the memo survives.
                If Trim(oTermine.Memo).Length = 0 Then
                    ' termin ist leer und kann gelöscht werden
                    oTermine.DatenSpeichernInDB(AenderArt, Transakt)
                Else
                    oTermine.idVertrag = Guid.Empty
                    oTermine.intern = True
                    oTermine.erledigt = True
                    oTermine.DatenSpeichernInDB(M_Prog.eAenderArt.Aendern, Transakt)
                End If
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Transakt)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Transakt)
                Next
            End If
            Transakt.Commit()

            ' Committing the transaction leaves the shared connection open, so it is closed here
            ' before the cleanup steps, which issue their own commands.
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If

            ' EA-Listen DS löschen
            For i As Integer = ListEinAus.Count - 1 To 0 Step -1
                If CType(ListEinAus.Item(i), cEinAus).Aenderart_EA = M_Prog.eAenderArt.Loeschen Then
                    ListEinAus.Remove(CType(ListEinAus.Item(i), cEinAus))
                End If
            Next

            ' Runs on every save, including Loeschen, after the transaction has committed.
            EinnahmeFuerRiesterzulageErzeugen()

            If AenderArt = M_Prog.eAenderArt.Loeschen Then
                Class_DBCmd.db_ExecuteNonQuery("Delete FROM EinAusEinzeln " & _
                                               "WHERE ID__idFremd = {Guid {" & oVertrag.ID.ToString & "}}", _
                                               M_Prog.oDB.Conn)
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "cBV > BV_Projektdaten_Speichern")
            ' After a commit or rollback the transaction's Connection is Nothing, so an exception
            ' thrown after Commit skips the rollback, and the committed changes stand.
            If Transakt.Connection IsNot Nothing Then Transakt.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The entry is only queued; it reaches the database on the next Projektdaten_Speichern.
    ''' </summary>
    Public Sub EinAusNeuanlage(ByVal oEA As cEinAus)
        ListEinAus.Add(oEA)
        oEA.Aenderart_EA = M_Prog.eAenderArt.Neu
    End Sub

    ''' <summary>
    ''' Every list entry with a matching ID is flagged, and nothing is removed until the next save
    ''' succeeds.
    ''' </summary>
    Public Sub EinAusLoeschen(ByVal ID_EA1 As Guid)
        Dim oEA As Object
        For Each oEA In ListEinAus
            If CType(oEA, cEinAus).ID_EA = ID_EA1 Then
                CType(oEA, cEinAus).Aenderart_EA = M_Prog.eAenderArt.Loeschen
            End If
        Next
    End Sub


    ''' <summary>
    ''' The delete first removes income rows of type 101, the type this method writes, so repeated
    ''' saves rebuild the rows instead of piling them up. Each is saved individually, outside any
    ''' transaction, and is not added to ListEinAus.
    ''' </summary>
    Public Sub EinnahmeFuerRiesterzulageErzeugen()
        Dim sSql As String
        Dim I As Integer
        Dim oDr As DataRow
        Dim oEA As cEinAus
        '-------------------------

        '   Vorhandene Riesterzulage-Provisions-Einnahme löschen

        sSql = "DELETE FROM EinAus " & _
                "WHERE ID__VERTRAG = {Guid {" & _ID_Vertrag.ToString & "}}" & _
                " AND JN__EINAUS=TRUE AND LON_ART=101"
        I = Class_DBCmd.db_ExecuteNonQuery(sSql, M_Prog.oDB.Conn)

        '   Riesterzulage-Provision-Ausgaben suchen 
        sSql = "SELECT * FROM EINAUS " & _
                "WHERE (ID__VERTRAG={guid {" & _ID_Vertrag.ToString & "}})" & _
                " AND (JN__EINAUS=False) AND (LON_ART=177) "
        Dim DT As New Class_DBTabelle2("EinAus", M_Prog.oDB.Conn)
        DT.DT_aus_DB_fuellen(sSql)

        ' Each matching expense row yields one income with the same schedule, amounts and dynamic
        ' settings, stored as an income (EinAus True) of type 101.
        For Each oDr In DT.Get_DT.Rows

            '   Für jede Abrechnung eine neue Einnahme erzeugen.
            '   Gleiche Fälligkeiten müssen zusammengefasst werden
            oEA = New cEinAus

            With oEA
                .idKunde = oVertrag.idKunde
                .ID_Vertrag = oDr.Item("ID__Vertrag")
                .EinAus = True
                .Art = 101
                .Bezeichnung = "Riesterzulage"
                .bKat = 6
                .ArtBerechnung = Service.AusDB(oDr.Item("byt_ArtBerechnung"), 1)
                .Betrag = Service.AusDB(oDr.Item("wae_Betrag"), 4)
                .jahrBetrag = Service.AusDB(oDr.Item("wae_jahrBetrag"), 4)
                .jahrNetto = Service.AusDB(oDr.Item("wae_jahrNetto"), 4)

                .Intervallallmon = Service.AusDB(oDr.Item("byt_IntervallAllMon"), 1)
                .Faellig = Service.AusDB(oDr.Item("dat_faellig"), 6)
                .Ab = Service.AusDB(oDr.Item("dat_ab"), 6)
                .Bis = Service.AusDB(oDr.Item("dat_Bis"), 6)
                .Zahlungsart = 1
                .Dialogseite = 1

                .Variabel = False
                .Dynstart = Service.AusDB(oDr.Item("dat_Dynstart"), 6)
                .DynIntervall = Service.AusDB(oDr.Item("byt_dynIntervall"), 1)
                .DynProz = Service.AusDB(oDr.Item("dbl_dynProz"), 4)
                .DynStartBetrag = Service.AusDB(oDr.Item("wae_dynStartBetrag"), 4)
                .thesaurierend = True

                .ZAST = False
                .ZASTimmer = oDr.Item("jn__ZASTimmer")
                .lfdNr = 0
            End With

            oEA.DatenSpeichernInDB_EinAus(M_Prog.eAenderArt.Neu)
        Next
    End Sub

    ''' <summary>
    ''' Payments up to ZumDatum go in as negative cash flows and Kapital comes in as one positive
    ''' flow on ZumDatum. With no payments, Double.MinValue is returned, the same sentinel the
    ''' report uses to hide a value.
    ''' </summary>
    Friend Function Effektivzins_ermitteln(ByVal ZumDatum As Date, ByVal Kapital As Double) As Double
        Dim Liste As Generic.List(Of Daten.DatumBetrag)
        Dim oDB As Daten.DatumBetrag

        Liste = ListeAllerRatenBis(ZumDatum)
        Liste.Sort()

        If Liste.Count = 0 Then
            Return Double.MinValue
        End If

        Dim oEffZi As New Class_EffZiPAngV2000
        ' The first, earliest payment date is passed as the start date.
        oEffZi.Start(Liste.Item(0).Datum, 0)

        For Each oDB In Liste
            oEffZi.Hinzu(oDB.Datum, oDB.Betrag * -1)
        Next

        oEffZi.Hinzu(ZumDatum, Kapital)
        Liste.Clear()
        Liste = Nothing
        Effektivzins_ermitteln = oEffZi.GetEffzinssatz
    End Function

    ''' <summary>
    ''' Entries flagged Loeschen or without a start date are skipped. Each entry's schedule ends at
    ''' the earlier of dBis and its own Bis, or at dBis if Bis is unset, and the combined payments
    ''' are returned sorted.
    ''' </summary>
    Friend Function ListeAllerRatenBis(ByVal dBis As Date) As Generic.List(Of Daten.DatumBetrag)
        Dim oEA As cEinAus
        Dim objListe As New Generic.List(Of Daten.DatumBetrag)
        Dim dBisEA As Date
        Dim ListeAllerRaten As Generic.Dictionary(Of Date, Double)
        Dim Paar As KeyValuePair(Of Date, Double)

        For Each oEA In ListEinAus
            If oEA.Aenderart_EA = M_Prog.eAenderArt.Loeschen Then Continue For
            If oEA.Ab = Nothing Then Continue For
            If oEA.Bis = Nothing Then
                dBisEA = dBis
            ElseIf dBis < oEA.Bis Then
                dBisEA = dBis
            Else
                dBisEA = oEA.Bis
            End If

            ListeAllerRaten = Get_Zahlungsliste(oEA, oEA.Ab, dBisEA)
            Dim oDB As Daten.DatumBetrag
            For Each Paar In ListeAllerRaten
                oDB = New Daten.DatumBetrag(Paar.Key, Paar.Value)
                objListe.Add(oDB)
            Next
        Next

        objListe.Sort()
        Return objListe
    End Function

    ''' <summary>
    ''' Returns date-to-amount pairs within Dab..Dbis and the entry's own Ab/Bis. Only the branch
    ''' matching ArtBerechnung runs, so Zaehler starts at zero in whichever branch is taken.
    ''' </summary>
    Public Function Get_Zahlungsliste(ByVal oEA1 As cEinAus, ByVal Dab As Date, ByVal Dbis As Date) As Generic.Dictionary(Of Date, Double)
        Dim D1 As Date
        Dim dZ As Date
        Dim Z_Liste As New Generic.Dictionary(Of Date, Double)
        Dim Betrag As Double = 0
        Dim DbisAusOK As Date = Dbis
        Dim Zaehler As Long = 0
        Dim DynBetrag As Double

        With oEA1

            ' Counting starts one year before Dab on the due month and day, so the first steps
            ' cannot jump past Dab. For example, a June due date, Dab in March of year Y and a
            ' 3-month interval give candidates in September and December of Y-1 (dropped), then
            ' March and June of Y. The March date counts only if it is not before Dab's day.
            dZ = DateSerial(Dab.Year - 1, .Faellig.Month, .Faellig.Day)

            '----------------------------------------------------------------
            '   fester Betrag
            '----------------------------------------------------------------

            If .ArtBerechnung = M_Prog.eArtBerechnung.Fix Then
                Do
                    Zaehler += CType(.Intervallallmon, Int64)
                    ' DateSerial carries months above 12 into later years, so Zaehler can keep
                    ' growing.
                    D1 = DateSerial(dZ.Year, CType(dZ.Month + Zaehler, Integer), dZ.Day)
                    If D1 >= Dab And D1 <= Dbis And (D1 >= .Ab Or .Ab = Nothing) And (D1 <= .Bis Or .Bis = Nothing) Then
                        Z_Liste.Add(D1, .Betrag)
                    End If
                    ' The loop stops only after the first date beyond Dbis, so it needs a positive
                    ' interval to end.
                    If D1 > Dbis Then Exit Do
                Loop
            End If

            '----------------------------------------------------------------
            '   Einmalig
            '----------------------------------------------------------------

            If .ArtBerechnung = M_Prog.eArtBerechnung.einmalig Then
                ' A one-off payment is its Ab date and amount, if that date falls in the window.
                If .Ab >= Dab And .Ab <= Dbis Then
                    Z_Liste.Add(.Ab, .Betrag)
                End If
            End If

            '----------------------------------------------------------------
            '-Dynamischer Beitrag
            '----------------------------------------------------------------

            If .ArtBerechnung = M_Prog.eArtBerechnung.dynamisch Then

                ' Builds the member Beitragsliste that GetDynBeitragAm reads; it is discarded once
                ' this branch ends.
                ListeErstellenDynBetraege(oEA1)

                DynBetrag = 0
                Do
                    Zaehler += CType(.Intervallallmon, Int64)
                    D1 = DateSerial(dZ.Year, (dZ.Month + Zaehler), dZ.Day)

                    If D1 >= Dab And D1 <= Dbis And (D1 >= .Ab Or .Ab = Nothing) And (D1 <= .Bis Or .Bis = Nothing) Then
                        ' Each due date takes the contribution in force on that date from the step
                        ' table.
                        DynBetrag = GetDynBeitragAm(D1)
                        Z_Liste.Add(D1, DynBetrag)
                    End If
                    If D1 > Dbis Then Exit Do
                Loop

                ' Memberdictionary löschen
                Beitragsliste.Clear()
                Beitragsliste = Nothing
            End If
        End With

        Return Z_Liste
    End Function

    ''' <summary>
    ''' Step table of dynamic contributions, valid only while the dynamic branch of
    ''' Get_Zahlungsliste runs; it is Nothing outside that branch.
    ''' </summary>
    Dim Beitragsliste As Generic.Dictionary(Of Date, Double)

    ''' <summary>
    ''' Builds the steps in date order: the start amount at Ab, then the first raised amount at
    ''' Dynstart, then another raise every DynIntervall months after Dynstart, each rounded to two
    ''' decimals. The loop adds one step past Bis, or past a far-future cutoff when Bis is unset,
    ''' before it stops.
    ''' </summary>
    Private Sub ListeErstellenDynBetraege(ByVal oea2 As cEinAus)
        ' die Class Dictionary speichert die dynam. Beiträge ab
        Dim act_Datum, Bis As Date
        Dim ab_Datum As Date
        Dim Zaehler As Int64
        Dim Intervall As Byte
        Dim ab_Betrag, DynProz As Double

        With oea2
            ab_Datum = .Dynstart
            ab_Betrag = .DynStartBetrag
            DynProz = .DynProz
            Intervall = .DynIntervall
            Zaehler = 0
            Beitragsliste = New Generic.Dictionary(Of Date, Double)

            If .Bis = Nothing Then
                Bis = New Date(2200, 1, 1)
            Else
                Bis = .Bis
            End If

            Beitragsliste.Add(.Ab, ab_Betrag)

            ' ab_Betrag erhöhen und runden
            ab_Betrag += ab_Betrag * .DynProz / 100

            ' dieser Dyn-Betrag ist erst ab nächsten Jahr gültig
            ab_Betrag = Class_KfmRechnen.KfmRunden(ab_Betrag, 2)
            Beitragsliste.Add(ab_Datum, ab_Betrag)

            Do
                Zaehler += .DynIntervall
                act_Datum = DateSerial(.Dynstart.Year, .Dynstart.Month + Zaehler, .Dynstart.Day)
                ab_Betrag += ab_Betrag * .DynProz / 100

                ' ab_Betrag runden
                ab_Betrag = Class_KfmRechnen.KfmRunden(ab_Betrag, 2)
                Beitragsliste.Add(act_Datum, ab_Betrag)
                If act_Datum > Bis Then Exit Do
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Walks the steps in enumeration order and keeps the amount of the last step dated on or
    ''' before d, stopping at the first later step. With the steps 100, 103 and 106.09, a date
    ''' between the second and third step returns 103, and a date before Ab returns 0.
    ''' </summary>
    Private Function GetDynBeitragAm(ByVal d As Date) As Double
        Dim Betrag As Double
        Dim oP As KeyValuePair(Of Date, Double)

        GetDynBeitragAm = 0

        If Beitragsliste Is Nothing Then
            Class_Fehler.Fehler("GetDynBeitragAm > Beitragsliste ist noch nicht initialisiert.")
            Exit Function
        End If

        For Each oP In Beitragsliste
            If d < oP.Key Then
                Return Betrag
            End If

            Betrag = oP.Value
        Next

        Return Betrag
    End Function

    ''' <summary>
    ''' BeitraegeHeute returns Object, so the sum is converted explicitly; the rate becomes the
    ''' current monthly total with a monthly interval, and the income starts today.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        oEinAus.Ab = Today.Date
        oVermVerb.Rate = CType(BeitraegeHeute(), Double)
        oVermVerb.Intervall = M_Prog.eAllMon.monatlich
    End Sub

    ''' <summary>
    ''' The income amount is the credit-interest percentage of the current value, so 0.5 percent of
    ''' 10000 gives 50. The rendite is the effective rate of all payments up to the value date
    ''' against the current value.
    ''' </summary>
    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert
        Try
            If oDetail.PGuthabenzins > Double.MinValue Then
                oEinAus.Betrag = Math.Round(oDetail.PGuthabenzins * oVermVerb.WertAktuell / 100, 2)
            Else
                oEinAus.Betrag = 0
            End If
            oVermVerb.RenditeAktuell = Effektivzins_ermitteln(oVermVerb.Wertdatum, oVermVerb.WertAktuell)
            oVermVerb.Rendite = oVermVerb.RenditeAktuell
        Catch ex As Exception
            ' Any failure is swallowed, and values already assigned before it keep their new
            ' state.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' No return type is declared, so the Double sum comes back as Object.
    ''' </summary>
    Public Function SummeDerBeitraege(ByVal dBis As Date)
        Dim oEA As cEinAus
        Dim ret As Double = 0
        For Each oEA In ListEinAus
            If oEA.Aenderart_EA = M_Prog.eAenderArt.Loeschen Then Continue For
            ret += oEA.Summe_der_Betraege_berechnen(dBis)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Sums each live entry's current monthly amount, so monthly and other intervals are combined
    ''' on a monthly basis by Betraege_Mon_heute.
    ''' </summary>
    Public Function BeitraegeHeute()
        Dim oEA As cEinAus
        Dim ret As Double = 0
        For Each oEA In ListEinAus
            If oEA.Aenderart_EA = M_Prog.eAenderArt.Loeschen Then Continue For
            ret += oEA.Betraege_Mon_heute()
        Next
        Return ret
    End Function
#Region "Reportdaten"

    ''' <summary>
    ''' Appends exactly one row to DT_Report with an HTML-like description. Fields holding
    ''' Double.MinValue or Long.MinValue count as unset and are left out of the text.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim oDr As DataRow
        Dim Txt As New StringBuilder("", 200)
        Dim Laufzeit As String
        Dim cSicherheiten As Class_Sicherheiten

        Txt.Append("<b>Bausparvertrag</b>")
        ' Term is the number of month boundaries between the contract start and today.
        Laufzeit = DateDiff(DateInterval.Month, oVertrag.Vertragsbeginn, Today.Date).ToString

        ' The minimum balance is a percentage of the nominal amount, so 40 percent of 10000 is
        ' shown as 4000.
        Txt.Append("<br>BS " & FormatNumber(oVermVerb.Nominalbetrag) & _
                   "  Tarif: " & oVermVerb.Art3.ToString & "  " & _
                   IIf(oDetail.PGuthabenzins > Double.MinValue, _
                       "HZ: " & FormatNumber(oDetail.PGuthabenzins) & "% ", _
                       " ") & _
                   IIf(oVermVerb.RenditeAktuell > Double.MinValue, _
                       "  Rendite: " & FormatNumber(oVermVerb.RenditeAktuell) & "%", _
                       "") & _
                   IIf(oDetail.PDarlehen > Double.MinValue, _
                       "  DZ: " & FormatNumber(oDetail.PDarlehen) & "% ", _
                       " ") & _
                    "<br>" & _
                   "Zuteilung: Lfzt: " & _
                   Laufzeit & " von mind. " & _
                   IIf(oDetail.Mindestsparzeit > Long.MinValue, _
                       oDetail.Mindestsparzeit.ToString & " Mon., ", _
                       "") & _
                   IIf(oDetail.Mindesguthaben > Double.MinValue, " MindGuth: " & FormatNumber((oDetail.Mindesguthaben * oVermVerb.Nominalbetrag / 100)) & "€  (" & oDetail.Mindesguthaben.ToString & "%) ", " ") & _
                   IIf(oDetail.Bewertungszahl > Long.MinValue, " BZ: " & oDetail.Bewertungszahl.ToString, "") & _
                   IIf(oDetail.zugeteilt, " - zugeteilt", " - nicht zugeteilt"))

        Txt.Append("<br>BV Nr. " & oVertrag.Vertragsnummer & _
                   "  " & oVP.Firma1 & _
                   IIf(oVP.BLZ > 0, "  BLZ: " & oVP.BLZ.ToString, ""))

        ' Only contracts marked as collateral get the list of secured loans, looked up by the
        ' asset entry's ID.
        If oVermVerb.JN_Kreditsicherheit Then
            Txt.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            cSicherheiten = New Class_Sicherheiten
            Txt.Append(cSicherheiten.Sicherheit(oVermVerb.ID))
            cSicherheiten = Nothing
        End If

        oDr = DT_Report.NewRow
        oDr.Item("WertAktuell") = oVermVerb.WertAktuell
        oDr.Item("Vertragseigner") = oVertrag.Vertragseigner
        oDr.Item("Art") = oVertrag.VArt
        oDr.Item("txtText") = Txt.ToString
        oDr.Item("jnVermFord") = oVermVerb.VermFord
        oDr.Item("txt_Kategorie") = oVermVerb.Kategorie
        oDr.Item("byt_bKategorie") = oVermVerb.bKategorie
        ' The owner's name is resolved from the owner ID through the global person list.
        oDr.Item("sInhaber") = M_Prog.oPersonen.Get_Name(oVertrag.Vertragseigner)
        oDr.Item("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(oDr)
    End Sub
#End Region

End Class
