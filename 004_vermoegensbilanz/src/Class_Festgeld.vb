' Loads, edits, saves and reports one fixed-term deposit, made up of a contract, its asset record,
' the contract partner, a main income/expense entry, a reminder and a list of further
' income/expense entries. Projektdaten_Laden fills these objects from the database, or only
' assigns a new contract ID for a new record. The caller then changes them and adds or marks list
' entries through EinAusNeuanlage and EinAusLoeschen. Projektdaten_Speichern writes everything in
' one transaction, after Daten_neu_ermitteln has reclassified term and liquidity. ReportdatenLesen
' turns the loaded state into one row of report text.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Public Class Class_Festgeld

    Implements iVVDaten, iVV_WertAktualisiert, iVVReportDaten

    Private _AenderArt As eAenderArt
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus
    Public oTermine As New cTermine
    ''' <summary>
    ''' Extra income/expense entries; each carries its own change mode (Aenderart_EA), which decides
    ''' how it is written when the whole record is saved.
    ''' </summary>
    Public ListEinAus As New ArrayList

    Public oZP As New Class_Zahlungsplan


    Private _ID_Vertrag As Guid

    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    ''' <summary>
    ''' For a new record only a fresh contract ID is created and nothing is read. Otherwise the
    ''' contract is read first, because the asset, the partner and the entries are looked up through
    ''' the IDs it supplies.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden

        _AenderArt = AenderArt

        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If

        If AenderArt <> eAenderArt.Neu Then
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)

            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 0, 0)

            oEinAus.DatenLesenAusDB_EinAus()
            oTermine.DatenLesenAusDB(_ID_Vertrag, 1)
            EinAus_laden(_ID_Vertrag, True)
        End If
    End Sub


    ''' <summary>
    ''' IDs are collected first and the connection closed before each entry is loaded, so the shared
    ''' connection is not held open across those loads. Loaded entries get mode Leer and are
    ''' appended to ListEinAus without clearing it, so a second call would add duplicates.
    ''' </summary>
    Private Sub EinAus_laden(ByVal ID_V As Guid, ByVal jnEinnahme As Boolean)
        Dim oEA As cEinAus
        Dim ID_EA As Guid
        Dim sSql As String = "SELECT * FROM EinAus WHERE ID__VERTRAG = ? AND JN__EINAUS = ? AND byt_lfdNr=10 "

        Dim cmdEa As New OleDbCommand(sSql, oDB.Conn)
        ' OleDb binds the ? placeholders by position, so these parameters must stay in the same
        ' order as in the SQL; their names are ignored.
        cmdEa.Parameters.AddWithValue("@ID_V", ID_V)
        cmdEa.Parameters.AddWithValue("@jnEinnahme", jnEinnahme)
        Dim drEa As OleDbDataReader = Nothing
        Dim zzListenID_EA As New ArrayList
        oDB.Conn.Open()
        Try
            drEa = cmdEa.ExecuteReader
            While drEa.Read
                zzListenID_EA.Add(drEa.Item("ID"))
            End While
        Finally
            oDB.Conn.Close()
        End Try

        For Each ID_EA In zzListenID_EA
            oEA = New cEinAus
            oEA.DatenLesenAusDB_EinAus(ID_EA)
            oEA.Aenderart_EA = eAenderArt.Leer
            ListEinAus.Add(oEA)
        Next

        zzListenID_EA = Nothing
        cmdEa.Dispose()

    End Sub

    ''' <summary>
    ''' All parts are saved inside one transaction, so a failure in any part rolls back the rest.
    ''' The exception is passed to Class_Fehler and not rethrown, so the caller cannot tell from
    ''' this method whether saving succeeded.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim t As OleDbTransaction
        Dim oEA As cEinAus
        Dim i As Integer

        oDB.Conn.Open()
        t = oDB.Conn.BeginTransaction

        ' Term and liquidity are recalculated before saving, except on delete, where the stored
        ' values are left as they are.
        If AenderArt <> eAenderArt.Loeschen Then
            Daten_neu_ermitteln()
        End If

        Try
            If AenderArt = eAenderArt.Neu Then ' kostet Zeit .Aber man hat was davon
                oVermVerb.DatenSpeichernInDB(AenderArt, t)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, t)
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, t)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, t)
                Next

                oTermine.idVertrag = _ID_Vertrag
                oTermine.DatenSpeichernInDB(AenderArt, t)

            End If

            If AenderArt = eAenderArt.Aendern Then
                oVermVerb.DatenSpeichernInDB(AenderArt, t)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, t)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, t)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, t)
                Next
                If oVertrag.geloescht = True Then
                    oTermine.erledigt = True
                End If
                oTermine.DatenSpeichernInDB(AenderArt, t)
            End If

            ' When the reminder has a memo it is kept: it is detached from the contract with an
            ' empty ID, marked internal and done, and saved as a change instead of being deleted.
            If AenderArt = eAenderArt.Loeschen Then
                oVermVerb.DatenSpeichernInDB(AenderArt, t)
                oVertrag.DatenSpeichernInDB(AenderArt, t)

                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, t)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, t)
                Next
                If Trim(oTermine.Memo).Length = 0 Then
                    oTermine.DatenSpeichernInDB(AenderArt, t)
                Else
                    oTermine.idVertrag = System.Guid.Empty
                    oTermine.intern = True
                    oTermine.erledigt = True
                    oTermine.DatenSpeichernInDB(eAenderArt.Aendern, t)

                End If

            End If
            ' Entries marked for deletion leave the list only after they were written. The loop
            ' runs backwards so removing an item does not shift the ones still to be checked.
            For i = ListEinAus.Count - 1 To 0 Step -1
                If CType(ListEinAus(i), cEinAus).Aenderart_EA = eAenderArt.Loeschen Then
                    ListEinAus.Remove(CType(ListEinAus(i), cEinAus))
                End If
            Next
            t.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class Festgeld > Projektdaten_Speichern")
            t.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try


    End Sub


    Public Sub EinAusNeuanlage(ByVal oEA As cEinAus)
        ListEinAus.Add(oEA)
        oEA.Aenderart_EA = eAenderArt.Neu
    End Sub

    ''' <summary>
    ''' Only marks matching entries; they are deleted from the database and the list on the next
    ''' save. Every entry with that ID is marked, and an unknown ID changes nothing.
    ''' </summary>
    Public Sub EinAusLoeschen(ByVal ID_EA1 As Guid)
        Dim i As Object
        For Each i In ListEinAus
            If CType(i, cEinAus).ID_EA = ID_EA1 Then
                CType(i, cEinAus).Aenderart_EA = eAenderArt.Loeschen
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the whole months from today to the end date onto classes 1 to 5, e.g. an end date 8
    ''' months ahead falls in 4 To 12 and gives 2 for both values. A past end date gives a negative
    ''' count that matches no case, so both values stay unchanged.
    ''' </summary>
    Private Sub Daten_neu_ermitteln()
        With oVermVerb
            ' Phaenomenu: Datum noch nicht valid. Im Designer ist Holder einfach leer.
            If IsDate(.Enddatum) Then

                ' real Zahlenverhaeltnis
                Select Case DateDiff(DateInterval.Month, Today.Date, .Enddatum)
                    Case 0 To 3
                        .Anlagedauer = 1
                        .Liquiditaet = 1
                    Case 4 To 12
                        .Anlagedauer = 2
                        .Liquiditaet = 2
                    Case 13 To 36
                        .Anlagedauer = 3
                        .Liquiditaet = 3
                    Case 37 To 72
                        .Anlagedauer = 4
                        .Liquiditaet = 4
                    Case Is > 72
                        .Anlagedauer = 5
                        .Liquiditaet = 5
                End Select
            End If
        End With
    End Sub

    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert
        oTermine.Betrag = oVermVerb.WertAktuell
    End Sub

    ''' <summary>
    ''' The plan is built in a fixed order: reset, then the deposit with start date, rate and
    ''' amount, then the end with interest capitalisation, and only then the calculation.
    ''' </summary>
    Public Sub Zahlungsplan_Fuellen(ByVal Anlagebetrag1 As Double, ByVal Startdatum1 As Date, ByVal Enddatum1 As Date, ByVal Zinssatz1 As Double)
        oZP.Do_1NeueBerechnung()
        oZP.Do_Anlage(Startdatum1, Zinssatz1, Anlagebetrag1)
        oZP.Do_EndeMitZinskapitalisierung(Enddatum1)
        oZP.Zahlungsplan_berechnen()
    End Sub


    ''' <summary>
    ''' Appends one row to DT_Report, whose text is built as markup with &lt;br&gt; line breaks and
    ''' holds the name, currency details, rate, yield, term, account and bank data, and any loan
    ''' collateral.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim dr As DataRow
        Dim waehrung, land, kurs As Object
        Dim sSQL As String
        Dim dr_SQL As OleDbDataReader
        Dim sb As New System.Text.StringBuilder("", 200)

        waehrung = Nothing
        land = Nothing
        kurs = Nothing

        sb.Append("<b>" & Me.oVermVerb.Bezeichnung & "</b>")
        ' The currency lookup runs only for a nonzero currency code. If several rows match, the
        ' last one wins. With no match all three values stay Nothing and their parts are left out
        ' of the text.
        If Not (oVermVerb.Whrg = 0) Then
            sSQL = "SELECT Land, Whrg, KursBrief FROM Laender WHERE ISONum=" & oVermVerb.Whrg.ToString
            Dim cmdSQL = New OleDbCommand(sSQL, oDB.Conn)
            Try
                If (oDB.Conn.State <> ConnectionState.Open) Then oDB.Conn.Open()
                dr_SQL = cmdSQL.ExecuteReader()
                Using dr_SQL
                    While dr_SQL.Read
                        waehrung = dr_SQL.Item("Whrg")
                        land = dr_SQL.Item("Land")
                        kurs = dr_SQL.Item("KursBrief")
                    End While
                End Using
            Finally
                If (oDB.Conn.State = ConnectionState.Open) Then oDB.Conn.Close()
            End Try
            ' The country name is cut to 30 characters and the rate is shown with four decimals.
            sb.Append("<br>" & FormatNumber(oVermVerb.WertAktuell_WHRG(), -1, , , ) & "  " & If(waehrung Is Nothing, "", waehrung.ToString()) & "  " & If((land Is Nothing), "", "(" & Left(land.ToString, 30).Trim & ")  ") & If(kurs Is Nothing, "", "Kurs " & Format(kurs, "##0.0000")))
        End If
        sb.Append("<br>" & Format(CDbl(oVermVerb.Res1), "##0.00#") & "%  " & Format(oVermVerb.Rendite, "##0.00#") & "% eff.  " & oVermVerb.Art2 & " Monate  " & oVermVerb.Startdatum.ToShortDateString & " - " & oVermVerb.Enddatum.ToShortDateString)
        sb.Append("<br>" & "Kto Nr. " & Me.oVertrag.Vertragsnummer & "  " & oVP.Firma1 & CStr(IIf(Me.oVP.BLZ > 0, "  BLZ: " & Me.oVP.BLZ.ToString, "")))
        If oVermVerb.JN_Kreditsicherheit() Then
            sb.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim oKreditSicherheiten As New Class_Sicherheiten
            sb.Append(oKreditSicherheiten.Sicherheit(Me.oVermVerb.ID))
            oKreditSicherheiten = Nothing
        End If

        dr = DT_Report.NewRow
        dr.Item("WertAktuell") = Me.oVermVerb.WertAktuell
        dr.Item("Vertragseigner") = Me.oVertrag.Vertragseigner
        dr.Item("Art") = Me.oVertrag.VArt
        dr.Item("txtText") = sb.ToString
        dr.Item("jnVermFord") = Me.oVermVerb.VermFord
        dr.Item("txt_Kategorie") = Me.oVermVerb.Kategorie()
        dr.Item("byt_bKategorie") = Me.oVermVerb.bKategorie()
        ' The owner name comes from the shared oPersonen list, keyed by the contract owner ID.
        dr.Item("sInhaber") = oPersonen.Get_Name(Me.oVertrag.Vertragseigner)
        dr.Item("sVermFord") = CStr(IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten"))
        DT_Report.Rows.Add(dr)
    End Sub

End Class
