' Loads, saves and evaluates one securities holding: a contract (oVertrag), its asset link
' (oVermVerb), the security (oWP), a detail record (oDetail), an income/expense record and two
' deadline records. Projektdaten_Laden fills these objects. Projektdaten_Speichern writes them in
' one transaction and, on delete, then removes dependent rows. WP_Daten_Berechnen_KVE_FIFO replays
' purchases and disposals into the lot table DT_FiFo, spreads distributions or coupon interest
' over the lots and computes per-lot yields. WP_HeaderDaten_berechnen refuses to run before that
' step and condenses the open lots into the public summary fields, the stop hint and
' oDetail/oVermVerb values, which the reports, plausibility checks and the price-update hook
' Kurs_aktualisiert use.
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI

''' <summary>
''' One instance holds the objects of a single contract. Almost every method reads oVertrag,
''' oVermVerb and oWP as Projektdaten_Laden left them, so loading has to come before any
''' calculation, report or check.
''' </summary>
Public Class Class_Wertpapier
    Implements iVVDaten, iVVDatenAktualisieren, iVVReportDaten, iVVNachKursaktualisierung

    '###################################################################################
    '**** alle Daten anhand Feld ID Vertrag ermitteln
    Public oVertrag As New cVertrag
    ''' <summary>
    ''' Asset link record. Its ID keys the KaufVerkauf rows of this holding. Its idWP leads to the
    ''' security, and its idDepot leads to the depot contract used by the depot, bank and
    ''' foreign-depot lookups.
    ''' </summary>
    Public oVermVerb As New cVermVerb
    ''' <summary>
    ''' Security master data. KursProXNW divides every pieces × price product in this class. The
    ''' exchange rate waehrungskurs divides security-currency amounts to convert them.
    ''' </summary>
    Public oWP As New cWP
    ''' <summary>
    ''' Income/expense record of the contract. It is loaded and saved only for contract types
    ''' outside the excluded VArt ranges, and Kurs_aktualisiert rewrites its amounts after a price
    ''' update.
    ''' </summary>
    Public oEinAus As New cEinAus
    ''' <summary>
    ''' Detail record. It holds the stop limits read by StopHinweis_ermitteln_setzen, receives all
    ''' computed header values and keeps the tax rate GSteuersatz that price-only updates reuse.
    ''' </summary>
    Public oDetail As New cDetailWertpapier

    ''' <summary>
    ''' Projektdaten_Laden loads oTermin with kind 1 and oTerminFaellig with kind 2. Both are saved
    ''' with the contract key, marked done when the contract is flagged deleted, and on delete are
    ''' either removed or kept as internal tasks.
    ''' </summary>
    Public oTermin As New cTermine
    Public oTerminFaellig As New cTermine

    ''' <summary>
    ''' Payment plan, filled and calculated by Zahlungsplan_Fuellen.
    ''' </summary>
    Public oZP As New Class_Zahlungsplan

    ''' <summary>
    ''' Change mode of the last Projektdaten_Laden call.
    ''' </summary>
    Private _AenderArt As eAenderArt
    ''' <summary>
    ''' Contract key: a fresh Guid on Neu, otherwise the ID passed to Projektdaten_Laden. Income
    ''' rows in EinAusEinzeln and the income/expense record are found by it.
    ''' </summary>
    Private _ID_Vertrag As Guid

    ''' <summary>
    ''' beim Speichern wird auch das WP gespeichert
    ''' WPbeiNeuVorhanden=true, dann wird WP übernommen
    ''' </summary>
    ''' <remarks></remarks>
    Private WPbeiNeuVorhanden As Boolean = False
    ''' <summary>
    ''' Security that is loaded on Neu when WPbeiNeuVorhanden is set. Projektdaten_Speichern then
    ''' updates that existing security instead of inserting a new one.
    ''' </summary>
    Private ID_WP_WPUebernahmeBeiNeuanlage As Guid = Guid.Empty

    ''' <summary>
    ''' Set by Auslandsdepot_ermitteln_ob from the depot partner's flag. Zinsertraege_Speichern
    ''' chooses the income Art from it.
    ''' </summary>
    Public Auslandsdepot As Boolean = False
    ''' <summary>
    ''' Set only by Kurs_aktualisiert. While true, the header step derives the expected tax from the
    ''' stored oDetail.GSteuersatz instead of VslSteuernBerechnen and does not overwrite that rate.
    ''' Nothing shown resets it, so it stays in force for the rest of this instance.
    ''' </summary>
    Private KursAktualisierungsAufruf As Boolean = False
    Private Ladefehler As Boolean = False

    ''' <summary>
    ''' Trade list behind Get_DT_KV, created on first use and kept for later calls.
    ''' </summary>
    Private oKVE_Liste As Class_DBTabelle
    ''' <summary>
    ''' Income list behind Get_DT_Ertraege, created on first use and refreshed afterwards.
    ''' </summary>
    Private oErtrag_Liste As Class_DBTabelle

    '###################################################################################
    '**** FIFO
    Public Steuerabzug As Boolean = False

    ''' <summary>
    ''' Lot table with the schema of KVE. Each row is one purchase lot or one part of a split lot,
    ''' with its purchase fields, its sale fields once disposed of, the jn__verkauft flag, its
    ''' income share and yields.
    ''' </summary>
    Public DT_FiFo As New DataTable
    ''' <summary>
    ''' View over DT_FiFo, created once in New and never given a sort. The FIFO routines add rows
    ''' through it and walk it by index, so "first" always means first in this view.
    ''' </summary>
    Public DV_FiFo As DataView
    ''' <summary>
    ''' View of the trades last loaded by WP_Daten_Berechnen_KVE_FIFO, ordered by date and then by
    ''' byt_Kauf.
    ''' </summary>
    Public DV_KaufVerkauf As DataView

    ''' <summary>
    ''' Adapter used only to read the KVE schema into DT_FiFo.
    ''' </summary>
    Public DA As OleDbDataAdapter

    ''' <summary>
    ''' Set at the end of WP_Daten_Berechnen_KVE_FIFO. WP_HeaderDaten_berechnen does nothing while
    ''' it is false.
    ''' </summary>
    Private jnFIFOberechnet As Boolean = False
    ''' <summary>
    ''' Set at the end of WP_HeaderDaten_berechnen. Zinsertraege_Speichern writes nothing while it
    ''' is false.
    ''' </summary>
    Private jnHeaderDatenberechnet As Boolean = False
    ''' <summary>
    ''' Collects shortage messages from FIFO and is emptied at the start of each FIFO run.
    ''' </summary>
    Private sFehler As String = ""

    '###################################################################################
    '**** Headerdaten
    Public SuSoAE As Double
    Public SuSoAE_Bestand As Double
    ''' <summary>
    ''' Copy of Summe_KaufGesamt_Bestand made by the header step.
    ''' </summary>
    Public SuKSpBestand As Double
    ''' <summary>
    ''' Pieces of all lots, sold or open. Stueck_Verkauft is this value minus Stueck_Bestand.
    ''' </summary>
    Public Stueck As Double
    ''' <summary>
    ''' Price value of the open lots in security currency, before any conversion. Divided by
    ''' Stueck_Bestand it gives the average entry price.
    ''' </summary>
    Public KW_Whrg_Bestand As Double
    ''' <summary>
    ''' Sum over the open lots of pieces × purchase exchange rate. Divided by Stueck_Bestand it
    ''' gives the piece-weighted average purchase rate.
    ''' </summary>
    Public StxWKurs_Bestand As Double
    ''' <summary>
    ''' Converted price value of the open lots. It also serves as the base for the cost percentage
    ''' and as Investiert_oG.
    ''' </summary>
    Public Summe_Kurswerte_Bestand As Double
    Public Summe_Kaufspesen_Bestand As Double
    Public Summe_KaufSoEA_Bestand As Double
    Public Summe_KaufGesamt_Bestand As Double
    Public Summe_KaufGesamt_Verkauft As Double
    Public Summe_Ertraege_Verkauft As Double
    Public Summe_VerkaufGesamt As Double
    ''' <summary>
    ''' Purchase costs of the open lots as a percentage of their price value. It is reused to
    ''' estimate the selling costs, the net value in the tax estimate and the break-even price.
    ''' </summary>
    Public DSKSpesenPr As Double
    ''' <summary>
    ''' Pieces still held. A value of 0 switches off the average prices, the break-even price and
    ''' the current yield.
    ''' </summary>
    Public Stueck_Bestand As Double
    Public Einstandskurs As Double
    Public AktKurs As Double
    Public Kurs_Veraenderung As Double
    Public Kurs_Veraenderung_Proz As Double
    ''' <summary>
    ''' Break-even price in quote units. It is computed only when oWP.wahrung is 0 and is 0
    ''' otherwise.
    ''' </summary>
    Public Gewinnschwelle As Double
    ''' <summary>
    ''' Value change caused by the security price alone, converted at the average purchase rate.
    ''' </summary>
    Public WertVeraenderung_durch_WPKurs As Double
    Public Einstandskurs_Waehrung As Double
    Public Waehrungskurs_Veraenderung As Double
    Public WaehrungsKurs_Veraenderung_Proz As Double
    ''' <summary>
    ''' Value change caused by the exchange rate alone. Together with WertVeraenderung_durch_WPKurs
    ''' it adds up to GV_Kursveraendg.
    ''' </summary>
    Public WertVeraenderung_durch_DevKurs As Double
    ''' <summary>
    ''' Current converted value of the open lots minus their entry value converted at the average
    ''' purchase rate.
    ''' </summary>
    Public GV_Kursveraendg As Double
    Public Summe_Ertraege_Bestand As Double
    Public Ertraege_Bestand As Double
    Public VoraussVerkSpesen As Double
    ''' <summary>
    ''' Estimated tax on the unrealised gain of the open lots.
    ''' </summary>
    Public VslSteuern As Double
    Public GV_oG As Double
    ''' <summary>
    ''' Unrealised result after the adjustments that the WP_* settings switch on.
    ''' </summary>
    Public GV As Double
    Public GV_mSS As Double
    Public Investiert_oG As Double
    Public Investiert As Double
    Public Stand_aktuell_oG As Double
    Public Stand_aktuell_vVS As Double
    Public Stand As Double
    Public Stand_vS As Double
    Public Stand_St As Double
    Public Stand_vS_St As Double
    Public Stueck_Verkauft As Double
    ''' <summary>
    ''' Realised result of the sold lots, including their income.
    ''' </summary>
    Public GV_Realisiert As Double
    Public GV_Gesamt As Double

    ''' <summary>
    ''' Reads only the KVE schema, so DT_FiFo has its columns and key before any FIFO run. The view
    ''' is built once and stays bound, because later runs only clear the rows.
    ''' </summary>
    Public Sub New()
        DT_aus_DB_fuellen_NurSchema()
        DV_FiFo = New DataView(DT_FiFo)
    End Sub

    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    ''' <summary>
    ''' Must be set, together with ID_WP_WPUebernahmeBeiNeu, before Projektdaten_Laden and
    ''' Projektdaten_Speichern are called with Neu.
    ''' </summary>
    Public Property WPBeiNeuanlageVorhanden() As Boolean
        Get
            Return WPbeiNeuVorhanden
        End Get
        Set(ByVal value As Boolean)
            WPbeiNeuVorhanden = value

        End Set
    End Property
    Public Property ID_WP_WPUebernahmeBeiNeu() As Guid
        Get
            Return ID_WP_WPUebernahmeBeiNeuanlage
        End Get
        Set(ByVal value As Guid)
            ID_WP_WPUebernahmeBeiNeuanlage = value
        End Set
    End Property
    ''' <summary>
    ''' Fills the member objects for one contract. On Neu it only assigns a new contract key and, if
    ''' requested, loads the security to take over, leaving the other objects as constructed.
    ''' ID_VermVerb1 is not read, because the link record is reached through the loaded contract.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt
        Dim sInfo As String
        ' Neu takes a fresh Guid and puts it on oVertrag, so the later save and every child record
        ' share this key.
        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
            If WPbeiNeuVorhanden Then
                oWP.DatenLesenAusDB(ID_WP_WPUebernahmeBeiNeuanlage)
            End If
        Else
            _ID_Vertrag = ID_Vertrag1
        End If
        ' The reads depend on each other: the contract gives the link ID and the detail ID, and
        ' the link gives the security ID. Reordering them would read with empty keys.
        If AenderArt <> eAenderArt.Neu Then
            sInfo = ""
            oVertrag.DatenLesenAusDB(_ID_Vertrag, sInfo)

            'ID VermVerb muss aus Vertrag übertragen werden
            'VermVerb enthält Datum vom und bis (netto und brutto)
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVertrag.VermVerb)
            ' The security is reached through the link record, not through the contract.
            oWP.DatenLesenAusDB(oVermVerb.idWP)

            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)

            ' VB evaluates And before Or, so this condition means VArt in 105010000–105019999 or
            ' VArt equal to 102020401. The same test returns in the save, in
            ' Zinsertraege_Speichern, in ReportdatenLesen and in Kurs_aktualisiert.
            If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Or oVertrag.VArt = 102020401 Then
                'keine Ein/Ausgaben
            Else
                ' The income/expense ID has to be resolved from the contract before the record can
                ' be read.
                oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 1, 1)
                oEinAus.DatenLesenAusDB_EinAus()
            End If
            ' The kind argument, 1 or 2, separates the two deadline records of the same contract.
            oTermin.DatenLesenAusDB(_ID_Vertrag, 1)
            oTerminFaellig.DatenLesenAusDB(_ID_Vertrag, 2)
            ' Refreshes Auslandsdepot from the link's depot on every non-Neu load.
            Auslandsdepot_ermitteln_ob(oVermVerb.idDepot)

        End If
    End Sub
    ''' <summary>
    ''' Writes all member objects in one transaction on the shared connection and, on delete,
    ''' afterwards removes dependent rows with separate statements. It expects the objects to be
    ''' loaded, or prepared for Neu, by Projektdaten_Laden.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        '###################################################################################
        '**** Speichern
        oDB.Conn.Open()
        Dim trn As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            ' Neu saves parents before children, so that IDs known only after a save can be copied
            ' into the records that reference them.
            If AenderArt = eAenderArt.Neu Then
                'bei "Neu" werden alle Werte gesetzt, selbst wenn sie 
                'schon vorhanden sind (z.B. bei Mehrfachverwendung)
                If WPbeiNeuVorhanden Then
                    ' A taken-over security already exists, so it is updated rather than inserted.
                    oWP.DatenSpeichernInDB(eAenderArt.Aendern, trn)
                Else
                    oWP.DatenSpeichernInDB(AenderArt, trn)
                End If

                ' The link record is saved after the security because it needs the security's ID.
                oVermVerb.idWP = oWP.ID
                oVermVerb.DatenSpeichernInDB(AenderArt, trn)

                oDetail.DatenSpeichernInDB(AenderArt, trn)


                ' The link and detail IDs go onto the contract before the contract itself is
                ' saved.
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID


                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, trn)


                ' Same VArt test as in loading: these types carry no income/expense record, so
                ' none is saved.
                If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Or oVertrag.VArt = 102020401 Then
                    'keine Ein/Ausgaben
                Else
                    oEinAus.ID_Vertrag = _ID_Vertrag
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, trn)
                End If

                ' Both deadline records are keyed to the contract ID before they are saved.
                oTermin.idVertrag = _ID_Vertrag
                oTermin.DatenSpeichernInDB(AenderArt, trn)
                oTerminFaellig.idVertrag = _ID_Vertrag
                oTerminFaellig.DatenSpeichernInDB(AenderArt, trn)
            End If
            If AenderArt = eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, trn)
                oVermVerb.DatenSpeichernInDB(AenderArt, trn)
                oVertrag.DatenSpeichernInDB(AenderArt, trn)
                oWP.DatenSpeichernInDB(AenderArt, trn)

                If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Or oVertrag.VArt = 102020401 Then
                    'keine Ein/Ausgaben
                Else
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, trn)
                End If
                ' With the contract flagged geloescht, each deadline record is saved as done
                ' instead of being removed. The same happens below for the due-date record.
                If oVertrag.geloescht Then
                    'Termin löschen (in DB auf erledigt=true setzen)
                    'im Steuerbereich muss in oVertrag "geloescht" zugewiesen sein
                    oTermin.erledigt = True
                End If
                oTermin.DatenSpeichernInDB(AenderArt, trn)
                If oVertrag.geloescht Then
                    'FälligkeitsTermin löschen (in DB auf erledigt=true setzen)
                    'im Steuerbereich muss in oVertrag "geloescht" zugewiesen sein
                    oTerminFaellig.erledigt = True
                End If
                oTerminFaellig.DatenSpeichernInDB(AenderArt, trn)
            End If
            ' Delete removes the records through their own Loeschen saves inside the transaction.
            ' The security is not touched here because another holding may still use it.
            If AenderArt = eAenderArt.Loeschen Then
                oDetail.DatenSpeichernInDB(AenderArt, trn)

                oVermVerb.DatenSpeichernInDB(AenderArt, trn)
                oVertrag.DatenSpeichernInDB(AenderArt, trn)
                If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Or oVertrag.VArt = 102020401 Then
                    'keine Ein/Ausgaben
                Else
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, trn)
                End If
                ' A deadline without memo text is deleted. One with text is kept as an internal
                ' task: it is detached from the contract, marked done and saved with Aendern.
                If Trim(oTermin.Memo).Length = 0 Then
                    oTermin.DatenSpeichernInDB(AenderArt, trn)
                Else
                    'Aufgabenbeschreibung
                    'sie werden mit den vorhandenen Daten in die Tabelle "interne Aufgaben" übertragen
                    oTermin.idVertrag = Guid.Empty
                    oTermin.intern = True
                    oTermin.erledigt = True
                    oTermin.DatenSpeichernInDB(eAenderArt.Aendern, trn)
                End If
                If Trim(oTerminFaellig.Memo).Length = 0 Then
                    oTerminFaellig.DatenSpeichernInDB(AenderArt, trn)
                Else
                    'Aufgabenbeschreibung
                    'sie werden mit den vorhandenen Daten in die Tabelle "interne Aufgaben" übertragen
                    oTerminFaellig.idVertrag = Guid.Empty
                    oTerminFaellig.intern = True
                    oTerminFaellig.erledigt = True
                    oTerminFaellig.DatenSpeichernInDB(eAenderArt.Aendern, trn)
                End If
            End If
            ' Commit and close come before the cleanup below, which runs outside this transaction.
            trn.Commit()
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()

        Catch ex As Exception
            ' A failure rolls back every save above. The error message carries the change mode,
            ' the IDs and the contract name.
            trn.Rollback()
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()
            'Fehler abfangen
            Fehler(ex, "Class Wertpapier > Projektdaten_Speichern:" & vbNewLine & "ÄnderArt: " & AenderArt.ToString & vbNewLine & _
            "IDV : " & oVertrag.ID.ToString & vbNewLine & _
            "Vertrag: " & oVertrag.Vertragsbezeichnung & vbNewLine & _
            "IDVV: " & oVermVerb.ID.ToString & vbNewLine & _
            "IDWP: " & oWP.ID.ToString)
            ' Leaving here skips the cleanup below. That cleanup runs after the commit as separate
            ' statements. Cash rows go first because they are found by joining KaufVerkauf and
            ' EinAusEinzeln, which are removed next. The personal EinAus rows follow.
            Exit Sub
        End Try

        'bei der Steuer gab es Probleme, deshalb muss dieser Teil nach Rollback 
        'und Close Conn erfolgen
        If AenderArt = eAenderArt.Loeschen Then
            'Kauf_Verkauf Cash löschen
            db_ExecuteNonQuery("DELETE DISTINCTROW Cash.* " & _
                                  "FROM Cash INNER JOIN KaufVerkauf ON Cash.ID__IDKaufVerkauf = KaufVerkauf.ID " & _
                                  "WHERE KaufVerkauf.id__idVermVerb = {Guid {" & oVermVerb.ID.ToString & "}}", oDB.Conn)
            'Ein_Ausgaben Cash löschen
            db_ExecuteNonQuery("DELETE DISTINCTROW Cash.* " & _
                                  "FROM Cash INNER JOIN EinAusEinzeln ON Cash.ID__IDKaufVerkauf = EinAusEinzeln.ID " & _
                                  "WHERE EinAusEinzeln.id__idFremd = {Guid {" & oVertrag.ID.ToString & "}}", oDB.Conn)
            'Käufe/Verkäufe löschen
            db_ExecuteNonQuery("Delete FROM KaufVerkauf " & _
                                  "WHERE ID__idVermVerb = {Guid {" & oVermVerb.ID.ToString & "}}", oDB.Conn)
            'Erträge löschen
            db_ExecuteNonQuery("Delete FROM EinAusEinzeln " & _
                                  "WHERE ID__idFremd = {Guid {" & oVertrag.ID.ToString & "}}", oDB.Conn)
            'Ein_Ausgaben persönlich löschen
            db_ExecuteNonQuery("Delete FROM EinAus " & _
                                  "WHERE ID__Vertrag = {Guid {" & oVertrag.ID.ToString & "}}", oDB.Conn)

            'Wertpapier löschen, aber nur wenn es in keinem weiteren VermVerb mehr verwendet wird
            Dim sC As String = " Select count(*) From VermVerb " & _
                                  "WHERE ID__idWP = {Guid {" & oWP.ID.ToString & "}}"
            ' The link record was already deleted in the committed transaction, so the count sees
            ' only other links that still use this security.
            Dim o As Object = DB_Scalar(sC, oDB.Conn)
            ' Only a numeric count above zero keeps the security. A count of zero, or a result
            ' that is not a number, deletes the security together with its prices and splits.
            If IsNumeric(o) AndAlso CInt(o) > 0 Then
            Else
                ' Saved without a transaction, because the transaction is already committed.
                oWP.DatenSpeichernInDB(AenderArt)
                db_ExecuteNonQuery("DELETE FROM Kurse " & _
                     "WHERE ID__IDWP = {Guid {" & oWP.ID.ToString & "}}", oDB.Conn)
                db_ExecuteNonQuery("Delete FROM Splits " & _
                                      "WHERE ID__idWP = {Guid {" & oWP.ID.ToString & "}}", oDB.Conn)
            End If
        End If
    End Sub


    '###################################################################################
    '**** Auslandsdepot_ermitteln_ob
    ''' <summary>
    ''' Kopie von Form_Wertpapier_neuaender.ID_DepotBank_ermitteln
    ''' </summary>
    ''' <param name="ID__idDepot"></param>
    ''' <remarks></remarks>
    Public Sub Auslandsdepot_ermitteln_ob(ByVal ID__idDepot As Guid)
        'das Feld ID__Vertragspartner
        Dim o As Object
        Dim s As String = ""

        ' The ID passed is a depot contract. The jn__Auslandsbank flag of that contract's partner
        ' decides the result.
        s = " SELECT Vertragspartner.jn__Auslandsbank " & _
                                " FROM (Vertrag INNER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " & _
                                " WHERE Vertrag.ID={Guid {" & ID__idDepot.ToString & "}}"
        o = db_Scalar(s, oDB.Conn)

        ' A null flag counts as a domestic depot.
        If IsDBNull(o) Then
            Auslandsdepot = False
        Else
            Auslandsdepot = CBool(o)
        End If
    End Sub

    ''' <summary>
    ''' Builds oDetail.StopHinweis from the limits in oDetail. Each check that fires overwrites the
    ''' text, so when several hold, the last one in this order wins: price above, gain percent,
    ''' profit, price below, loss percent, loss. Double.MinValue marks an unset limit or value.
    ''' WP_HeaderDaten_berechnen sets AktKurs, Einstandskurs and GewinnVerlust just before calling
    ''' it.
    ''' </summary>
    Private Sub StopHinweis_ermitteln_setzen()
        With oDetail
            .StopHinweis = ""
            Dim b As Boolean
            '************watchlimit
            b = .StopPKurs > Double.MinValue And .AktKurs > Double.MinValue
            ' Both the upper price limit and the current price must be set. The comparison is
            ' strict, so a price equal to the limit gives no hint.
            If b Then
                b = .AktKurs > .StopPKurs
                If b Then .StopHinweis = " Kurs größer als " & _
                FormatNumber(.StopPKurs, , , , ) & " " & IIf(oWP.waehrungskuerzel <> "", oWP.waehrungskuerzel, " €")
            End If

            '************warnlimit
            b = .StopPProzent > Double.MinValue AndAlso _
                .Einstandskurs > Double.MinValue AndAlso .Einstandskurs > 0 AndAlso _
                .AktKurs > Double.MinValue
            If b Then
                ' The threshold is the entry price plus the rounded percentage. Entry 50.00 with
                ' 10 % gives 5.00, so the hint starts at 55.01.
                b = .AktKurs > Math.Round(.Einstandskurs * .StopPProzent / 100, 2) + .Einstandskurs
                If b Then .StopHinweis = " Kursgewinn größer als " & _
                Format(.StopPProzent, "#0.0") & " %"
            End If

            '************watchlimit
            b = .StopPGewinn > Double.MinValue
            If b Then
                ' Only an actual profit counts. GewinnVerlust here is the gain before costs and
                ' taxes that the header step has just written into it.
                b = .GewinnVerlust > 0 And _
                    .GewinnVerlust > .StopPGewinn
                If b Then .StopHinweis = " Gewinn ist größer als " & _
                FormatNumber(.StopPGewinn, , , , ) & " EUR"
            End If

            '************watchlimit
            b = .StopMKurs > Double.MinValue AndAlso .AktKurs > Double.MinValue
            If b Then
                ' The hint fires when the price falls strictly below the lower limit.
                b = .AktKurs < .StopMKurs
                If b Then .StopHinweis = " Kurs ist kleiner als " & _
                FormatNumber(.StopMKurs, , , , ) & " " & IIf(oWP.waehrungskuerzel <> "", oWP.waehrungskuerzel, " €")
            End If

            '************warnlimit
            b = .StopMProzent > Double.MinValue AndAlso _
                .Einstandskurs > Double.MinValue AndAlso .Einstandskurs > 0 AndAlso _
                .AktKurs > Double.MinValue
            If b Then
                ' Entry 50.00 with 8 % gives 4.00, so prices below 46.00 give the hint.
                b = .AktKurs < .Einstandskurs - Math.Round(.Einstandskurs * .StopMProzent / 100, 2)
                If b Then .StopHinweis = " Kursverlust ist größer als " & _
                 Format(.StopMProzent, "#0.0") & " %"
            End If

            '************watchlimit
            b = .StopMGewinn > Double.MinValue
            If b Then
                ' The loss is compared as a positive amount: GewinnVerlust −300 against a limit of
                ' 250 gives the hint.
                b = .GewinnVerlust < 0 And _
                    .GewinnVerlust * -1 > .StopMGewinn
                If b Then .StopHinweis = " Verlust ist größer als " & _
                FormatNumber(.StopMGewinn, , , , ) & " EUR"
            End If


        End With
    End Sub

    ''' <summary>
    ''' Loads the income list on first access only. Later reads return the cached table without
    ''' refreshing it; Daten_laden_Ertraege_Liste refreshes it.
    ''' </summary>
    Public ReadOnly Property Get_DT_Ertraege() As Object
        Get
            If oErtrag_Liste Is Nothing Then
                Daten_laden_Ertraege_Liste()
            End If
            Return oErtrag_Liste.Get_DT
        End Get
    End Property
    ''' <summary>
    ''' Same lazy pattern for the trade list. Calling Daten_laden_KV_Liste re-reads it.
    ''' </summary>
    Public ReadOnly Property Get_DT_KV() As Object
        Get
            If oKVE_Liste Is Nothing Then
                Daten_laden_KV_Liste()
            End If
            Return oKVE_Liste.Get_DT
        End Get
    End Property

    ''' <summary>
    ''' The first call builds the table with its query. Later calls refresh the existing table with
    ''' that same query.
    ''' </summary>
    Public Sub Daten_laden_Ertraege_Liste()
        'hier wird die Tabelle in der aktuellen Form reduziert auf die aktuellen Daten geladen
        If oErtrag_Liste Is Nothing Then
            oErtrag_Liste = New Class_DBTabelle("EinAusEinzeln", oDB.Conn)
            Const cMEL_ARTTEXT As Byte = 20
            ' Selects the incomes of this contract with jn__einaus true and byt_ArtText up to the
            ' constant, ordered by date. This is the same filter the FIFO income pass uses.
            oErtrag_Liste.DT_aus_DB_fuellen(" SELECT ID, dat_datum, txt_Bezeichnung, txt_waehrung, wae_Brutto, wae_Netto " & _
                                            " FROM EinAusEinzeln " & _
                                            " WHERE id__idFremd = {Guid {" & ID_Vertrag.ToString & "}} " & _
                                            " AND jn__einaus=true " & _
                                            " AND byt_ArtText<=" & cMEL_ARTTEXT & " " & _
                                            " ORDER BY dat_Datum", False)

        Else
            'die vorhandene Tabelle nur aktualisieren
            oErtrag_Liste.DT_aus_DB_Aktualisieren()
        End If
    End Sub
    Public Sub Daten_laden_KV_Liste()
        'hier wird die Tabelle in der aktuellen Form reduziert auf die aktuellen Daten geladen
        If oKVE_Liste Is Nothing Then
            ' The table object is reused, but its rows are read again on every call.
            oKVE_Liste = New Class_DBTabelle("KaufVerkauf", oDB.Conn)
        End If
        ' Ordered by date and then byt_Kauf, the same order the FIFO replay uses.
        oKVE_Liste.DT_aus_DB_fuellen(" SELECT ID,dat_Datum,txt_Art,dbl_Stueck,dbl_Kurs, dbl_WhrgKurs, wae_Stueckzins, wae_SpesenGesamt, wae_soEAGesamt, wae_Boni, " & _
                                        "wae_Abgeltungssteuer, wae_Kirchensteuer, wae_Soli, wae_Gesamt, " & _
                                        " byt_Kauf " & _
                                        " FROM KaufVerkauf " & _
                                        "Where ID__IDVermVerb = {Guid {" & oVermVerb.ID.ToString & "}} " & _
                                        "ORDER BY dat_Datum, Byt_Kauf", False)

        'falls keine KW und Steuern in Tabelle sind, hinzufügen
        With oKVE_Liste.Get_DT
            ' The derived columns are added only once, because the table object persists between
            ' calls.
            If Not .Columns.Contains("KW") Then .Columns.Add("KW", GetType(Double))
            If Not .Columns.Contains("Steuern") Then .Columns.Add("Steuern", GetType(Double))
        End With
        ' An error in a row, such as a null field, leaves that row's derived cells unset and moves
        ' on instead of ending the loop.
        On Error Resume Next
        For Each dr As DataRow In oKVE_Liste.Get_DT.Rows
            With dr
                Select Case .Item("byt_Kauf")
                    Case 1
                        ' Converted price value: 100 pieces at 50.00 with KursProXNW 1 and
                        ' exchange rate 1.10 give 5,000.00 / 1.10 = 4,545.45.
                        .Item("KW") = KfmRunden((.Item("dbl_Stueck") * .Item("dbl_Kurs") / oWP.KursProXNW) _
                                        / .Item("dbl_WhrgKurs"), 2)
                    ' Code 2 gets no price value here.
                    Case 2
                        'Ertrag wurde einberechnet
                    Case 3, 4
                        .Item("KW") = KfmRunden((.Item("dbl_Stueck") * .Item("dbl_Kurs") / oWP.KursProXNW) _
                                        / .Item("dbl_WhrgKurs"), 2)
                        ' Sum of the three tax fields, with nulls read as 0 through AusDB.
                        .Item("Steuern") = AusDB(.Item("wae_Abgeltungssteuer"), 4) + AusDB(.Item("wae_Kirchensteuer"), 4) + AusDB(.Item("wae_Soli"), 4)
                    Case Else

                End Select
            End With
        Next
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Reads only the schema and key of KVE, so DT_FiFo starts as an empty lot table with the right
    ''' columns.
    ''' </summary>
    Private Sub DT_aus_DB_fuellen_NurSchema()
        'DataTable und Adapter erstellen
        DT_FiFo.Reset()
        ' Reset drops columns and constraints, so a repeated call does not add the columns twice.
        DT_FiFo.Clear()
        Dim cmd_KVE As OleDbCommand
        Dim SQL_I As String = "SELECT * FROM KVE"
        cmd_KVE = New OleDbCommand(SQL_I, oDB.Conn)

        DA = New OleDbDataAdapter(cmd_KVE)
        ' AddWithKey carries the primary key over into DT_FiFo.
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.FillSchema(DT_FiFo, SchemaType.Source)
        ' Closes the shared connection if it was left open.
        If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds DT_FiFo from scratch. It clears all lots and replays the holding's trades in date
    ''' order. Depending on VArt it then spreads incomes or coupon interest over the lots and
    ''' computes yields. Last it stores the taxable gain of the sold lots. It sets jnFIFOberechnet
    ''' so that the header step may run.
    ''' </summary>
    Public Sub WP_Daten_Berechnen_KVE_FIFO()
        '###################################################################################
        '**** Wertpapier KaufVerkauf
        sFehler = ""
        'kompletten DataTable löschen
        DT_FiFo.Rows.Clear()

        'die bestehende ID_KaufVerkauf sortiert in DT_FiFo durchgehen
        Dim drv As DataRowView
        ' Trades are read freshly from the database on each run, not from the cached list.
        Dim oKVT As New Class_DBTabelle("KaufVerkauf", oDB.Conn)
        oKVT.DT_aus_DB_fuellen("Select * From KaufVerkauf WHERE ID__idVermVerb = {Guid {" & oVermVerb.ID.ToString & "}} ORDER BY dat_Datum, byt_Kauf", False)
        DV_KaufVerkauf = oKVT.Get_DataView
        ' Within one day, byt_Kauf puts purchases (1) before disposals (3, 4), so a same-day
        ' purchase can cover a same-day disposal.
        DV_KaufVerkauf.Sort = "dat_Datum, byt_Kauf"
        For i As Integer = 0 To DV_KaufVerkauf.Count - 1
            ' Changes only the in-memory row. With exchange rate 1.10, a Stückzins of 110.00
            ' becomes 100.00 before FIFO copies it.
            If IsNumeric(DV_KaufVerkauf(i).Item("wae_Stueckzins")) AndAlso DV_KaufVerkauf(i).Item("wae_Stueckzins") > 0 Then
                'weil die Stückzinsen über die Kaufspesen im FIFO verteilt werden müssen, 
                'muss zuerst 
                'die ursprüngliche Währung wieder rausgerechnet werden
                'bei Neuanlage wurde nur schon in Wert gerechnet
                DV_KaufVerkauf(i).Item("wae_Stueckzins") = DV_KaufVerkauf(i).Item("wae_Stueckzins") / DV_KaufVerkauf(i).Item("dbl_WhrgKurs")
            End If
            drv = DV_KaufVerkauf(i)
            ' Only codes 1, 3 and 4 go into FIFO. Other codes in the trade table are ignored.
            If drv.Item("byt_Kauf") = 1 Or drv.Item("byt_Kauf") = 3 Or drv.Item("byt_Kauf") = 4 Then
                'Kauf, Ein erhalten, Aus geliefert
                FIFO(drv)
            End If
        Next
        oKVT = Nothing

        ' For VArt 105020000–105039999, incomes are distributed over the lots held on each income
        ' date.
        If oVertrag.VArt >= 105020000 And oVertrag.VArt <= 105039999 Then

            '########################################
            '######    Erträge einarbeiten    #######
            '########################################
            Dim oErtraege As Class_DBTabelle
            oErtraege = New Class_DBTabelle("EinAusEinzeln", oDB.Conn)

            ' Same filter as Daten_laden_Ertraege_Liste. The incomes are applied one by one in
            ' date order.
            oErtraege.DT_aus_DB_fuellen(" Select * From EinAusEinzeln " & _
                                        " WHERE ID__idFremd = {Guid {" & _ID_Vertrag.ToString & "}} " & _
                                        " AND jn__einaus=True " & _
                                        " AND byt_ArtText<=20 " & _
                                        " ORDER BY dat_Datum", False)

            Dim dr As DataRow
            For i As Integer = 0 To oErtraege.Get_DT.Rows.Count - 1
                dr = oErtraege.Get_DT.Rows(i)
                FIFO_Ertrag(dr)
            Next
            oErtraege = Nothing

        End If

        ' For VArt 102020401 or 105010000–105010199, interest is handled instead of incomes. The
        ' running-yield pass comes first and sets oVermVerb.RenditeAktuell. The full-term pass
        ' then sets oVermVerb.Rendite.
        If oVertrag.VArt = 102020401 _
        Or (oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105010199) Then
            '########################################
            '######   Zins Erträge einarbeiten  #####
            '########################################
            FIFO_ZINS_Ertrag()
            FIFO_Effzi_Anleihen_GesLaufzeit()
        End If
        ' A sold lot gets its gain before tax. VerkaufGesamt already had the tax subtracted, so
        ' the tax is added back. A sale of 1,080 after 20 tax against a purchase of 1,000 gives
        ' 100.
        For i As Integer = 0 To DV_FiFo.Count - 1
            If DV_FiFo(i).Item("jn__verkauft") = True Then

                DV_FiFo(i).Item("wae_GVzuVersteuern") = DV_FiFo(i).Item("wae_VerkaufGesamt") - _
                    DV_FiFo(i).Item("wae_KaufGesamt") + _
                    IIf(Not IsDBNull(DV_FiFo(i).Item("wae_Gewinnsteuer")), DV_FiFo(i).Item("wae_Gewinnsteuer"), 0)
            End If
        Next
        ' The flag is also set when FIFO reported a shortage in sFehler.
        jnFIFOberechnet = True
    End Sub

    ''' <summary>
    ''' Applies one trade row to the lot table. A purchase (1) adds an open lot. A disposal (3, 4)
    ''' consumes open lots bought up to the trade date, earliest in view order first. A larger lot
    ''' is split into a sold part and a new open remainder. An equal lot is closed. A smaller lot is
    ''' closed with its share of the sale costs before the loop moves on.
    ''' </summary>
    Private Sub FIFO(ByVal drvKV As DataRowView)
        '###################################################################################
        '**** FIFO KaufVerkauf Berechnung
        Dim drv As DataRowView
        Dim b As Boolean
        Dim dat As Date
        Dim Stueck As Double = 0
        Dim Spesen As Double
        Dim soEA As Double
        Dim Kurs As Double
        Dim WKurs As Double
        Dim lfdNr As Integer
        Dim KW_Stand As Double
        Dim Abgang As Double
        Dim jj As Integer
        b = False   'wenn genügend Stück für einen Verkauf vorhanden sind, wird b=True
        Try
            ' A new lot starts with lfdNr 0 and jn__verkauft false. Its purchase costs are taken
            ' as booked, not recalculated.
            If drvKV.Item("byt_Kauf") = 1 Then
                'Käufe übertragen
                drv = DV_FiFo.AddNew
                With drv
                    .BeginEdit()
                    'ID=Primärschlüssel=Key
                    .Item("byt_lfdNr") = 0

                    .Item("dat_Kaufdatum") = drvKV.Item("dat_Datum")
                    .Item("dbl_KaufStueck") = drvKV.Item("dbl_Stueck")
                    .Item("dbl_Kaufkurs") = drvKV.Item("dbl_Kurs")

                    ' Price value in security currency: 10,000 pieces at 98.50 with KursProXNW 100
                    ' give 9,850.00.
                    .Item("wae_KaufKursWertWhrg") = KfmRunden(.Item("dbl_KaufStueck") * .Item("dbl_Kaufkurs") _
                                                / oWP.KursProXNW, 2)
                    .Item("dbl_KaufWkurs") = drvKV.Item("dbl_WhrgKurs")
                    ' Pieces × purchase exchange rate. The header step sums this value to get the
                    ' weighted average rate.
                    .Item("dbl_StxWKurs") = .Item("dbl_KaufStueck") * .Item("dbl_KaufWkurs")
                    ' Converted price value: 9,850.00 at rate 1.00 stays 9,850.00, while at rate
                    ' 1.25 it becomes 7,880.00.
                    .Item("wae_KaufkursWert") = KfmRunden(.Item("dbl_KaufStueck") * .Item("dbl_Kaufkurs") _
                                                / .Item("dbl_KaufWkurs") / oWP.KursProXNW, 2)
                    'Spesen und Boni stecken bereits im Kaufkurs
                    .Item("wae_KaufStueckzins") = drvKV.Item("wae_Stueckzins")
                    .Item("wae_Kaufspesen") = drvKV.Item("wae_SpesenGesamt")
                    .Item("wae_KaufsoEA") = drvKV.Item("wae_soEAGesamt")

                    ' The booked total is used as it is, not rebuilt from its parts.
                    .Item("wae_KaufGesamt") = drvKV.Item("wae_Gesamt")

                    .Item("jn__verkauft") = False

                    .EndEdit()
                End With
            End If

            ' The disposal's total costs, Stückzins, other charges and taxes are taken from the
            ' trade row once. The branches below assign them to the lots consumed.
            If drvKV.Item("byt_Kauf") = 3 Or drvKV.Item("byt_Kauf") = 4 Then
                'Ein/Aus erhalten 'wurde früher Verkauf gerechnet
                Stueck = drvKV.Item("dbl_stueck")
                ' Selling costs of the whole disposal.
                Dim spesenWas As Double = drvKV.Item("wae_spesenGesamt")
                ' For disposals, the Stückzins field feeds the sale-side Stückzins of the consumed
                ' lots, with null read as 0.
                Dim steuernEG As Double = AusDB(drvKV.Item("wae_Stueckzins"), 4)
                Dim steuernWas As Double = AusDB(drvKV.Item("wae_Abgeltungssteuer"), 4) + _
                                            AusDB(drvKV.Item("wae_Kirchensteuer"), 4) + _
                                            AusDB(drvKV.Item("wae_Soli"), 4)
                ' Other charges: the euro part, plus the foreign part converted at the trade's
                ' rate and rounded, minus bonuses. 5.00 plus 11.00 at 1.10, less a 2.00 bonus,
                ' gives 13.00.
                Dim soEAWas As Double = AusDB(drvKV.Item("wae_soEAEUR"), 4) + _
                                        KfmRunden((AusDB(drvKV.Item("wae_soEAWhrg"), 4) / drvKV.Item("dbl_WhrgKurs")), 2) - _
                                        AusDB(drvKV.Item("wae_Boni"), 4)

                ' Each pass finds one open lot and consumes as much of it as possible. The loop
                ' ends when the pieces still to assign reach zero.
                Do
                    'suchen nach Kaufdatum <= Verkaufdatum 
                    'und dat_Verkaufs = null

                    b = False
                    ' Open means the lot has no sale date yet. Lots bought after the trade date
                    ' cannot be used.
                    For jj = 0 To DV_FiFo.Count - 1
                        If IsDBNull(DV_FiFo(jj).Item("dat_Verkaufdatum")) And _
                            DV_FiFo(jj).Item("dat_Kaufdatum") <= drvKV.Item("dat_Datum") Then
                            b = True
                            Exit For
                        End If
                    Next

                    ' With no usable lot, the shortage is noted in sFehler and the rest of this
                    ' trade is dropped. Lots closed in earlier passes of the same trade stay
                    ' closed.
                    If b = False Then
                        sFehler &= vbNewLine & "Nicht genügend WP vorhanden für Verkauf"
                        Exit Sub
                    End If

                    'jj ist der Index des allerersten übereinstimmenden Eintrages
                    If DV_FiFo(jj).Item("dbl_KaufStueck") > Stueck Then
                        'splitten, Bestand > Verkauf
                        lfdNr = DV_FiFo(jj).Item("byt_lfdnr")
                        ' The old lot's values are saved before its row is overwritten, because
                        ' the remainder row needs them.
                        dat = DV_FiFo(jj).Item("dat_Kaufdatum")
                        KW_Stand = DV_FiFo(jj).Item("dbl_KaufStueck") 'die alte Stückzahl
                        Kurs = DV_FiFo(jj).Item("dbl_KaufKurs")
                        WKurs = DV_FiFo(jj).Item("dbl_KaufWKurs")
                        Spesen = ISN_D(DV_FiFo(jj).Item("wae_KaufSpesen"))
                        soEA = ISN_D(DV_FiFo(jj).Item("wae_KaufsoEA"))
                        Abgang = ISN_D(DV_FiFo(jj).Item("wae_Ertrag"))
                        Dim steuernEGBestand As Double = ISN_D(DV_FiFo(jj).Item("wae_KaufStueckzins"))
                        ' The existing row becomes the sold part and holds exactly the pieces
                        ' disposed of.
                        DV_FiFo(jj).Item("dbl_KaufStueck") = Stueck
                        DV_FiFo(jj).Item("wae_KaufKursWertWhrg") = KfmRunden(DV_FiFo(jj).Item("dbl_KaufStueck") * DV_FiFo(jj).Item("dbl_KaufKurs") _
                                        / oWP.KursProXNW, 2)
                        DV_FiFo(jj).Item("dbl_StxWKurs") = DV_FiFo(jj).Item("dbl_KaufStueck") * DV_FiFo(jj).Item("dbl_KaufWKurs")
                        DV_FiFo(jj).Item("wae_KaufKursWert") = KfmRunden(DV_FiFo(jj).Item("wae_KaufkursWertWhrg") / DV_FiFo(jj).Item("dbl_KaufWKurs"), 2)
                        ' Costs are split by pieces, and the remainder later gets the difference,
                        ' so no cent is lost to rounding. Costs of 10.00 on 100 pieces with 30
                        ' sold give 3.00 here and 7.00 on the remainder.
                        DV_FiFo(jj).Item("Wae_KaufStueckzins") = KfmRunden(steuernEGBestand / KW_Stand * Stueck, 2)
                        DV_FiFo(jj).Item("wae_KaufSpesen") = KfmRunden(Spesen / KW_Stand * Stueck, 2)
                        DV_FiFo(jj).Item("wae_KaufsoEA") = KfmRunden(soEA / KW_Stand * Stueck, 2)
                        ' The sold part's purchase total is rebuilt from its split parts instead
                        ' of using the booked total.
                        DV_FiFo(jj).Item("Wae_KaufGesamt") = DV_FiFo(jj).Item("wae_KaufKursWert") _
                                                             + AusDB(DV_FiFo(jj).Item("wae_KaufStueckzins"), 4) _
                                                             + DV_FiFo(jj).Item("wae_Kaufspesen") _
                                                             + DV_FiFo(jj).Item("wae_KaufsoEA")
                        ' Income already booked on the lot is split the same way. A zero share
                        ' becomes null.
                        DV_FiFo(jj).Item("Wae_Ertrag") = KfmRunden(Abgang / KW_Stand * Stueck, 2)
                        If DV_FiFo(jj).Item("Wae_Ertrag") = 0 Then
                            DV_FiFo(jj).Item("Wae_Ertrag") = DBNull.Value
                        End If
                        ' Sale fields come from the trade row. The whole sale costs go to this
                        ' part, because it covers the full disposal.
                        DV_FiFo(jj).Item("dat_Verkaufdatum") = drvKV.Item("dat_Datum")
                        DV_FiFo(jj).Item("dbl_VerkaufKurs") = drvKV.Item("dbl_Kurs")
                        DV_FiFo(jj).Item("dbl_VerkaufWKurs") = drvKV.Item("dbl_WhrgKurs")
                        ' Sale price value: sale price × pieces / sale rate / KursProXNW.
                        DV_FiFo(jj).Item("wae_VerkaufKursWert") = KfmRunden(DV_FiFo(jj).Item("dbl_Verkaufkurs") * _
                        DV_FiFo(jj).Item("dbl_KaufStueck") / _
                        DV_FiFo(jj).Item("dbl_VerkaufWKurs") / oWP.KursProXNW, 2)
                        DV_FiFo(jj).Item("wae_VerkaufStueckzins") = steuernEG
                        DV_FiFo(jj).Item("wae_VerkaufSpesen") = spesenWas
                        DV_FiFo(jj).Item("wae_VerkaufSoEA") = soEAWas
                        DV_FiFo(jj).Item("wae_Gewinnsteuer") = steuernWas
                        ' Net proceeds: price value plus Stückzins, minus costs, other charges and
                        ' tax.
                        DV_FiFo(jj).Item("wae_VerkaufGesamt") = DV_FiFo(jj).Item("wae_VerkaufKursWert") _
                            + AusDB(DV_FiFo(jj).Item("wae_VerkaufStueckzins"), 4) _
                            - DV_FiFo(jj).Item("wae_VerkaufSpesen") _
                            - DV_FiFo(jj).Item("wae_VerkaufSoEA") _
                            - DV_FiFo(jj).Item("wae_Gewinnsteuer")
                        ' Realised result before income. FIFO_Ertrag and FIFO_ZINS_Ertrag may add
                        ' income to it later.
                        DV_FiFo(jj).Item("wae_GVrealisiert") = DV_FiFo(jj).Item("wae_VerkaufGesamt") - DV_FiFo(jj).Item("wae_KaufGesamt")
                        DV_FiFo(jj).Item("jn__verkauft") = True

                        'Kaufdaten für Differenz eintragen
                        drv = DV_FiFo.AddNew
                        ' The remainder row keeps the purchase date and prices and gets lfdNr + 1,
                        ' so the parts of one purchase are numbered.
                        With drv
                            .BeginEdit()
                            .Item("byt_lfdNr") = lfdNr + 1
                            .Item("dat_Kaufdatum") = dat
                            ' For example, 100 pieces with 30 sold leave 70.
                            .Item("dbl_KaufStueck") = KW_Stand - Stueck
                            .Item("dbl_Kaufkurs") = Kurs
                            .Item("wae_KaufKursWertWhrg") = KfmRunden(.Item("dbl_KaufStueck") * .Item("dbl_KaufKurs") _
                                                            / oWP.KursProXNW, 2)
                            .Item("dbl_KaufWkurs") = WKurs
                            .Item("dbl_StxWKurs") = .Item("dbl_KaufStueck") * .Item("dbl_KaufWKurs")
                            .Item("wae_KaufKursWert") = KfmRunden(.Item("wae_KaufkurswertWhrg") / .Item("dbl_KaufwKurs"), 2)
                            ' These are differences rather than fresh shares, so the two parts add
                            ' up exactly to the original values.
                            .Item("wae_KaufStueckzins") = steuernEGBestand - DV_FiFo(jj).Item("wae_KaufStueckzins")
                            .Item("wae_Kaufspesen") = Spesen - DV_FiFo(jj).Item("wae_Kaufspesen")
                            .Item("wae_KaufsoEA") = soEA - DV_FiFo(jj).Item("wae_KaufsoEA")
                            .Item("wae_KaufGesamt") = .Item("wae_KaufkursWert") _
                                                      + AusDB(.Item("wae_KaufStueckzins"), 4) _
                                                      + .Item("wae_Kaufspesen") _
                                                      + .Item("wae_KaufsoEA")
                            ' The remainder's income is the original income minus the sold part's
                            ' share, and null when that is zero.
                            .Item("Wae_Ertrag") = Abgang - ISN_D(DV_FiFo(jj).Item("Wae_Ertrag"))
                            If .Item("Wae_Ertrag") = 0 Then
                                .Item("Wae_Ertrag") = DBNull.Value
                            End If
                            .Item("jn__verkauft") = False
                            .EndEdit()

                        End With
                        'Spesen, Zins und soEA braucht man als Variable nicht mehr
                        spesenWas = 0
                        steuernEG = 0
                        soEAWas = 0
                        steuernWas = 0
                        Stueck = 0
                        ' The whole disposal has been assigned, so the loop ends here.
                        Exit Do

                    ElseIf DV_FiFo(jj).Item("dbl_KaufStueck") = Stueck Then
                        'kein Split, sondern Verkauf
                        DV_FiFo(jj).Item("dat_Verkaufdatum") = drvKV.Item("dat_Datum")
                        ' The lot holds exactly the pieces still to assign. It closes and takes
                        ' the full remaining sale costs and taxes.
                        DV_FiFo(jj).Item("dbl_VerkaufKurs") = drvKV.Item("dbl_Kurs")
                        DV_FiFo(jj).Item("dbl_VerkaufWKurs") = drvKV.Item("dbl_WhrgKurs")
                        DV_FiFo(jj).Item("wae_VerkaufKursWert") = KfmRunden(DV_FiFo(jj).Item("dbl_Verkaufkurs") * _
                            DV_FiFo(jj).Item("dbl_KaufStueck") / _
                            DV_FiFo(jj).Item("dbl_VerkaufWKurs") / oWP.KursProXNW, 2)
                        DV_FiFo(jj).Item("wae_VerkaufSpesen") = spesenWas
                        DV_FiFo(jj).Item("wae_VerkaufStueckzins") = steuernEG
                        DV_FiFo(jj).Item("wae_VerkaufSoEA") = soEAWas
                        DV_FiFo(jj).Item("wae_GewinnSteuer") = steuernWas
                        ' Rounded to cents here, unlike in the split branch.
                        DV_FiFo(jj).Item("wae_VerkaufGesamt") = KfmRunden(DV_FiFo(jj).Item("wae_VerkaufKursWert") + _
                        AusDB(DV_FiFo(jj).Item("wae_VerkaufStueckzins"), 4) - _
                        DV_FiFo(jj).Item("wae_VerkaufSpesen") - _
                        DV_FiFo(jj).Item("wae_VerkaufSoEA") - _
                        DV_FiFo(jj).Item("wae_Gewinnsteuer"), 2)
                        DV_FiFo(jj).Item("wae_GVrealisiert") = KfmRunden(DV_FiFo(jj).Item("wae_VerkaufGesamt") - _
                        DV_FiFo(jj).Item("wae_KaufGesamt"), 2)
                        DV_FiFo(jj).Item("jn__verkauft") = True
                        '
                        spesenWas = 0
                        steuernEG = 0
                        soEAWas = 0
                        steuernWas = 0
                        Stueck = 0
                        Exit Do

                    ElseIf DV_FiFo(jj).Item("dbl_KaufStueck") < Stueck Then
                        'Kein Split, sondern Verkauf, auch wenn Kurswerte komplett oder temporär 0
                        DV_FiFo(jj).Item("dat_Verkaufdatum") = drvKV.Item("dat_Datum")
                        ' The lot is smaller than the pieces still to assign. It is closed, and
                        ' the loop continues with the next open lot.
                        DV_FiFo(jj).Item("dbl_VerkaufKurs") = drvKV.Item("dbl_Kurs")
                        DV_FiFo(jj).Item("dbl_VerkaufWKurs") = drvKV.Item("dbl_WhrgKurs")
                        DV_FiFo(jj).Item("wae_VerkaufKursWert") = KfmRunden(DV_FiFo(jj).Item("dbl_VerKaufkurs") * _
                            DV_FiFo(jj).Item("dbl_KaufStueck") / _
                            DV_FiFo(jj).Item("dbl_VerkaufWKurs") / oWP.KursProXNW, 2)
                        ' Sale costs go to this lot in proportion to its pieces. Costs of 15.00 on
                        ' 150 pieces with a 100-piece lot give 10.00 here and leave 5.00 for the
                        ' next lot.
                        DV_FiFo(jj).Item("wae_VerkaufStueckzins") = KfmRunden(steuernEG / Stueck * DV_FiFo(jj).Item("dbl_KaufStueck"), 2)
                        DV_FiFo(jj).Item("wae_VerkaufSpesen") = KfmRunden(spesenWas / Stueck * DV_FiFo(jj).Item("dbl_KaufStueck"), 2)
                        DV_FiFo(jj).Item("wae_VerkaufSoEA") = KfmRunden(soEAWas / Stueck * DV_FiFo(jj).Item("dbl_KaufStueck"), 2)
                        DV_FiFo(jj).Item("wae_Gewinnsteuer") = KfmRunden(steuernWas / Stueck * DV_FiFo(jj).Item("dbl_KaufStueck"), 2)
                        DV_FiFo(jj).Item("wae_VerkaufGesamt") = KfmRunden(DV_FiFo(jj).Item("wae_VerkaufKursWert") + _
                        AusDB(DV_FiFo(jj).Item("wae_VerkaufStueckzins"), 4) - _
                        DV_FiFo(jj).Item("wae_VerkaufSpesen") - _
                        DV_FiFo(jj).Item("wae_VerkaufSoEA") - _
                        DV_FiFo(jj).Item("wae_Gewinnsteuer"), 2)
                        DV_FiFo(jj).Item("wae_GVrealisiert") = KfmRunden(DV_FiFo(jj).Item("wae_VerkaufGesamt") - _
                        DV_FiFo(jj).Item("wae_KaufGesamt"), 2)
                        ' The remaining amounts shrink by what this lot took. The piece count
                        ' below is rounded to six places, so a floating-point residue such as
                        ' 1E-12 cannot keep the loop from reaching exactly 0.
                        spesenWas = spesenWas - DV_FiFo(jj).Item("wae_VerkaufSpesen")
                        steuernEG = steuernEG - DV_FiFo(jj).Item("wae_VerkaufStueckzins")
                        'hier muss die 0 unbedingt gerechnet werden 
                        Stueck = Math.Round(Stueck - DV_FiFo(jj).Item("dbl_KaufStueck"), 6)
                        steuernWas = steuernWas - DV_FiFo(jj).Item("wae_gewinnsteuer")
                        ' Marked closed, so the search skips this lot on the next pass.
                        DV_FiFo(jj).Item("jn__verkauft") = True

                    End If
                Loop Until Stueck = 0

            End If
        Catch ex As Exception
            ' Any exception abandons the current trade and reports the routine.
            Fehler(ex, "Class Aktie > FIFO")
        End Try
    End Sub

    ''' <summary>
    ''' Distributes one net income over the lots held on its date in proportion to their pieces. The
    ''' share is added to wae_Ertrag and, for lots already sold, also to wae_GVrealisiert.
    ''' </summary>
    Private Sub FIFO_Ertrag(ByVal drErtrag As DataRow)
        Dim Tot_Stueck As Double = 0 'insgesamt vorhandene Aktien
        Dim ErtraegeNetto As Double = 0 'insgesamt ausgeschüttete Erträge 
        Try
            Dim dat As Date = drErtrag.Item("dat_Datum")
            ErtraegeNetto = drErtrag.Item("wae_Netto")
            ' The first pass counts the pieces held on the income date. It also sets a null
            ' jn__verkauft to false, because later comparisons and filters need a value.
            For i As Integer = 0 To DV_FiFo.Count - 1
                ' A lot counts as held if it was bought on or before the date and is unsold or was
                ' sold strictly after it. A lot sold on the income date itself gets nothing.
                If DV_FiFo(i).Item("dat_Kaufdatum") <= dat And _
                   (IsDBNull(DV_FiFo(i).Item("dat_Verkaufdatum")) OrElse _
                   dat < DV_FiFo(i).Item("dat_Verkaufdatum")) Then
                    'KaufAnzahl in Variable
                    Tot_Stueck += DV_FiFo(i).Item("dbl_KaufStueck")
                End If
                If IsDBNull(DV_FiFo(i).Item("jn__verkauft")) Then
                    'wenn kein Verkauf vorhanden ist, muss false zugewiesen werden,
                    'weil das Feld im Laufe des Programms benötigt wird
                    DV_FiFo(i).Item("jn__verkauft") = False
                End If

            Next
            ' With no pieces held nothing is distributed. The message with customer name, depot
            ' number and IDs is only reported.
            If Tot_Stueck = 0 Then
                'wenn kein Artikel im Bestand ist, kann kein Ertrag kassiert werden
                Dim msg As String = String.Empty
                Dim Name As String = ""
                Dim Depot As String = ""
                Dim o As Object
                'Name ermitteln
                o = db_Scalar("SELECT txt_name FROM Kunden WHERE ID={Guid {" & oVertrag.idKunde.ToString & "}}", oDB.Conn)
                ' A missing customer row gives an empty name.
                If IsNothing(o) Then
                    Name = ""
                Else
                    Name = o.ToString
                End If
                'Depot (=Vertrag) ermitteln
                Depot = ""
                ' The depot number is read through oDetail.IDDepot.
                o = db_Scalar("SELECT txt_Vertragsnummer FROM Vertrag WHERE ID={Guid {" & oDetail.IDDepot.ToString & "}}", oDB.Conn)
                If IsNothing(o) Then
                    Depot = ""
                Else
                    Depot = o.ToString
                End If

                msg = "Class Wertpapier > FIFO_Ertrag:" & vbNewLine & _
                    "Zum Zeitpunkt der Ertragsausschüttung ist kein Wertpapier im Bestand!" & vbNewLine & _
                    "Das ist nicht schlimm, wenn noch weitere Käufe oder Verkäufe erfasst werden, die diesen Fehler berichtigen." & vbNewLine & _
                    "NAME: " & Name & vbNewLine & _
                    "DEPOT NR: " & Depot & vbNewLine & _
                    "VERTRAG: " & oVertrag.Vertragsbezeichnung & "  ART: " & _
                    oVertrag.Vertragsart1 & "  VertragsNr: " & oVertrag.Vertragsnummer.ToString & vbNewLine & _
                    "ERTRAG: " & dat.ToShortDateString & " / " & ErtraegeNetto.ToString & " / " & drErtrag.Item("txt_Bezeichnung") & _
                    vbNewLine & vbNewLine & "IDV : " & oVertrag.ID.ToString & vbNewLine & _
                    "IDDepot : " & oVertrag.Depotbank.ToString & vbNewLine & _
                    "IDKunde : " & oVertrag.idKunde.ToString & vbNewLine & _
                    "IDVV: " & oVermVerb.ID.ToString & vbNewLine & _
                    "IDWP: " & oWP.ID.ToString() & vbNewLine & _
                    "IDEAE: " & drErtrag.Item("ID").ToString
                ' Reports and returns, so this income is not assigned to any lot.
                Fehler(msg)
                Exit Sub
            End If
            'den Anteils-Ertrag berechnen
            For i As Integer = 0 To DV_FiFo.Count - 1
                ' The second pass uses the same held-on-date test as the first, so the shares add
                ' up to the income apart from rounding.
                If DV_FiFo(i).Item("dat_Kaufdatum") <= dat And _
                   (IsDBNull(DV_FiFo(i).Item("dat_Verkaufdatum")) OrElse _
                   dat < DV_FiFo(i).Item("dat_Verkaufdatum")) Then
                    'Ertragsanteil berechnen und als Ertrag dazugeben
                    If Not IsDBNull(DV_FiFo(i).Item("wae_Ertrag")) Then
                        ' Share per lot: an income of 30.00 with lots of 100 and 50 pieces held
                        ' gives 20.00 and 10.00.
                        DV_FiFo(i).Item("wae_Ertrag") += Math.Round(ErtraegeNetto / Tot_Stueck * DV_FiFo(i).Item("dbl_KaufStueck"), 2)
                    Else
                        DV_FiFo(i).Item("wae_Ertrag") = Math.Round(ErtraegeNetto / Tot_Stueck * DV_FiFo(i).Item("dbl_KaufStueck"), 2)
                    End If

                    ' For a sold lot, the income also raises its realised result.
                    If DV_FiFo(i).Item("jn__verkauft") = True Then
                        If Not IsDBNull(DV_FiFo(i).Item("wae_GVrealisiert")) Then
                            DV_FiFo(i).Item("wae_GVrealisiert") += Math.Round(ErtraegeNetto / Tot_Stueck * DV_FiFo(i).Item("dbl_KaufStueck"), 2)
                        Else
                            DV_FiFo(i).Item("wae_GVrealisiert") = Math.Round(ErtraegeNetto / Tot_Stueck * DV_FiFo(i).Item("dbl_KaufStueck"), 2)
                        End If
                    End If

                End If

            Next

        Catch ex As Exception
            Fehler(ex, "Class_Aktie > FIFO_Ertrag")
        End Try
    End Sub
    ''' <summary>
    ''' For each lot, builds a cash-flow series for Class_EffZiPAngV2000. The series starts with the
    ''' purchase total at the purchase date, adds each coupon after the purchase up to the sale or
    ''' end date and not after today, and ends with the sale proceeds or the current value plus
    ''' accrued interest. The yield goes to dbl_Rendite and the coupon sum to wae_Ertrag. The
    ''' piece-weighted yield of the open lots goes to oVermVerb.RenditeAktuell.
    ''' </summary>
    Private Sub FIFO_ZINS_Ertrag()
        '##################################################################
        '###############     ZINSEN   ZINSEN     ##########################
        '##################################################################

        Dim i As Integer
        Dim dat_Start As Date
        Dim dat_temp As Date
        Dim dat_End As Date
        Dim dat_Termin As Date
        Dim dat_LetzterTermin As Date
        Dim Anteil_Tot As Double = 0 'insgesamt vorhandenes Nominal
        Dim Anteil_Geld As Double = 0 'Geldwerter Anteil von Anteil_Tot

        ' Decimal sum of the coupons of one lot.
        Dim Zins_gesamt As Decimal = 0 'Summe der Zinsen eines Kaufdatum bis Laufzeitende oder VerkaufDatum

        Dim Zinstage As Integer = 0
        Dim oEffzins As Class_EffZiPAngV2000

        ' Each lot runs in its own Try, so a faulty lot gets zero income and the loop goes on.
        For i = 0 To DV_FiFo.Count - 1
            '###########################################
            '########### jeder Kauf                ######
            '###########################################
            'jeder Kauf gilt als eine Anschaffung, so wie ein Sparbuch.
            'Nur hier muss je Kauf berechnet werden 
            'und der akt. Wert = Nominal + vorhandener Zins
            Try
                ' A fresh calculator for each lot.
                oEffzins = New Class_EffZiPAngV2000
                'hier muss auch für Verkäufe berechnet werden, 
                'was zwar im akt. Jahr nicht notwendig ist aber wichtig sein kann für letztes Jahr
                If IsDBNull(DV_FiFo(i).Item("dat_Kaufdatum")) Then
                    ' Rows without a purchase date are skipped.
                    Exit Try
                Else
                    dat_Start = DV_FiFo(i).Item("dat_Kaufdatum")
                End If
                ' Sold lots run to their sale date, open lots to the holding's end date.
                If DV_FiFo(i).Item("jn__verkauft") = True Then
                    dat_End = DV_FiFo(i).Item("dat_Verkaufdatum")
                Else
                    dat_End = oVermVerb.Enddatum.Date
                End If

                ' Regular coupon of this lot, from Zins with mode 0, the pieces, oWP.Zinssatz1 and
                ' Zinsintervall × 30 as the period.
                Dim zinsKupon As Double = Zins(0, DV_FiFo(i).Item("dbl_KaufStueck"), oWP.Zinssatz1, oWP.Zinsintervall * 30)
                ' Converted by the exchange rate and rounded to cents.
                zinsKupon = Math.Round(zinsKupon / oWP.waehrungskurs, 2)

                ' With JN1 false every coupon has the regular amount. Otherwise the coupon that
                ' falls on ErsterZinsTermin is computed separately.
                If oWP.JN1 = False Then
                    'es besteht keine Kupon-Verlängerung
                    'die nominale Anlage wird verzinst

                    oEffzins.Start(dat_Start, DV_FiFo(i).Item("wae_KaufGesamt"))

                    dat_temp = CDate(DV_FiFo(i).Item("dat_Kaufdatum"))
                    ' Coupon dates are derived from the end date. Its day and month are moved to
                    ' two years before the purchase year (shift = purchase year − 2 − end year).
                    ' From there the loop steps by Zinsintervall months, so the first candidate
                    ' dates lie before the purchase and are skipped.
                    Dim dat_Temp_Ertrag_von As Date = oVermVerb.Enddatum.Date.AddYears(dat_temp.Year - 2 - oVermVerb.Enddatum.Year)

                    Zinstage = 0
                    Zins_gesamt = 0
                    ' Each pass takes the next coupon date. Zinstage counts intervals, not days.
                    Do
                        Zinstage = Zinstage + 1

                        dat_Termin = dat_Temp_Ertrag_von.AddMonths((Zinstage * oWP.Zinsintervall))
                        '###################################################################
                        '######## Falls Termin größer als HEUTE diesen Satz nicht mehr berechnen

                        If dat_Termin > Today.Date Then
                            ' The loop stops at the first date after today and keeps the coupon
                            ' date before it, from which accrued interest is counted.
                            dat_LetzterTermin = dat_Termin.AddMonths(oWP.Zinsintervall * -1)
                            Exit Do
                        End If
                        '###################################################################

                        If dat_Termin > dat_Start And dat_Termin <= dat_End Then

                            ' Only coupons strictly after the purchase and up to the end date
                            ' count.
                            Zins_gesamt += zinsKupon
                            oEffzins.Hinzu(dat_Termin, zinsKupon)

                        End If
                        If dat_Termin > dat_End Then
                            ' Also keeps the last coupon date when the end date is passed before
                            ' today.
                            dat_LetzterTermin = dat_Termin.AddMonths(oWP.Zinsintervall * -1)
                        End If

                    Loop While dat_Termin <= dat_End

                    ' A sold lot ends with its net proceeds at the sale date.
                    If DV_FiFo(i).Item("jn__verkauft") = True Then
                        oEffzins.Hinzu(dat_End, DV_FiFo(i).Item("wae_VerkaufGesamt"))

                    Else
                        Dim akt_zins As Double
                        ' An open lot ends with today's value: pieces × current price /
                        ' KursProXNW, converted by the exchange rate.
                        akt_zins = DV_FiFo(i).Item("dbl_KaufStueck") * oWP.aktKurs / oWP.KursProXNW / oWP.waehrungskurs
                        ' Interest accrued since the last coupon date is added, computed by Zins
                        ' with mode 1.
                        akt_zins += Zins(1, CDbl(DV_FiFo(i).Item("dbl_KaufStueck")), oWP.Zinssatz1, dat_LetzterTermin, Today)

                        oEffzins.Hinzu(Today, akt_zins)
                    End If
                    ' Double.MinValue means no result and becomes 0. Any other result is divided
                    ' by 100, so 4.5 is stored as 0.045.
                    DV_FiFo(i).Item("dbl_Rendite") = oEffzins.GetEffzinssatz
                    If DV_FiFo(i).Item("dbl_Rendite") <> Double.MinValue Then DV_FiFo(i).Item("dbl_Rendite") = DV_FiFo(i).Item("dbl_Rendite") / 100
                    If DV_FiFo(i).Item("dbl_Rendite") = Double.MinValue Then DV_FiFo(i).Item("dbl_Rendite") = 0
                Else
                    'hier ist ein kupongebundenes Wertpapier
                    'mit oder ohne Verlängerung

                    oEffzins.Start(dat_Start, DV_FiFo(i).Item("wae_KaufGesamt"))

                    dat_temp = CDate(DV_FiFo(i).Item("dat_Kaufdatum"))
                    ' Same date anchor as in the branch above.
                    Dim dat_Temp_Ertrag_von As Date = oVermVerb.Enddatum.Date.AddYears(dat_temp.Year - 2 - oVermVerb.Enddatum.Year)

                    Zinstage = 0
                    Zins_gesamt = 0
                    Do
                        Zinstage = Zinstage + 1

                        dat_Termin = dat_Temp_Ertrag_von.AddMonths((Zinstage * oWP.Zinsintervall))
                        '###################################################################
                        '######## Falls Termin größer als HEUTE diesen Satz nicht mehr berechnen

                        If dat_Termin > Today.Date Then
                            dat_LetzterTermin = dat_Termin.AddMonths(oWP.Zinsintervall * -1)
                            Exit Do
                        End If
                        '###################################################################

                        If dat_Termin > dat_Start And dat_Termin <= dat_End Then
                            'Berechnung bei ungleichem Zinskupon
                            If oWP.JN1 = True And dat_Termin = oWP.ErsterZinsTermin Then
                                'hier für den ungleichen Zinsbetrag
                                Dim zins13 As Double = Zins(1, DV_FiFo(i).Item("dbl_KaufStueck"), oWP.Zinssatz1, oWP.ZinslaufAb, oWP.ErsterZinsTermin)

                                ' The first coupon runs from ZinslaufAb to ErsterZinsTermin
                                ' instead of having the regular amount.
                                Zins_gesamt += zins13
                                oEffzins.Hinzu(dat_Termin, zins13)

                            Else
                                Zins_gesamt += zinsKupon
                                oEffzins.Hinzu(dat_Termin, zinsKupon)
                            End If

                        End If

                    Loop While dat_Termin <= dat_End

                    If DV_FiFo(i).Item("jn__verkauft") = True Then
                        oEffzins.Hinzu(dat_End, DV_FiFo(i).Item("wae_VerkaufGesamt"))

                    Else
                        Dim akt_zins As Double
                        ' An open lot is valued at today's price, as in the branch above.
                        akt_zins = DV_FiFo(i).Item("dbl_KaufStueck") * oWP.aktKurs / oWP.KursProXNW / oWP.waehrungskurs
                        'bei gleichem Jahr kann oWP.ErsterZinsTermin = Date.MinValue
                        If dat_LetzterTermin < oWP.ErsterZinsTermin Then dat_LetzterTermin = oWP.ZinslaufAb

                        ' Accrued interest therefore runs from ZinslaufAb when no regular coupon
                        ' was due yet.
                        akt_zins += Zins(1, CDbl(DV_FiFo(i).Item("dbl_KaufStueck")), oWP.Zinssatz1, dat_LetzterTermin, Today)

                        oEffzins.Hinzu(Today, akt_zins)
                    End If
                    DV_FiFo(i).Item("dbl_Rendite") = oEffzins.GetEffzinssatz
                    If DV_FiFo(i).Item("dbl_Rendite") <> Double.MinValue Then DV_FiFo(i).Item("dbl_Rendite") = DV_FiFo(i).Item("dbl_Rendite") / 100
                    If DV_FiFo(i).Item("dbl_Rendite") = Double.MinValue Then DV_FiFo(i).Item("dbl_Rendite") = 0

                End If
                ' Replaces any income FIFO had split onto the lot with this lot's coupon sum.
                DV_FiFo(i).Item("wae_Ertrag") = Convert.ToDouble(Zins_gesamt)
                ' Open lots feed the weighted average, and then their per-lot rate is cleared.
                ' Sold lots keep their rate.
                If DV_FiFo(i).Item("jn__verkauft") = False Then
                    Anteil_Geld += DV_FiFo(i).Item("dbl_Rendite") * DV_FiFo(i).Item("dbl_KaufStueck")
                    Anteil_Tot += DV_FiFo(i).Item("dbl_KaufStueck")
                    DV_FiFo(i).Item("dbl_Rendite") = DBNull.Value
                End If
                ' A sold lot adds its coupons to its realised result.
                If DV_FiFo(i).Item("jn__verkauft") = True Then
                    'noch Ertrag in Realisiert aufnehmen
                    If Not IsDBNull(DV_FiFo(i).Item("wae_GVrealisiert")) Then
                        DV_FiFo(i).Item("wae_GVrealisiert") += DV_FiFo(i).Item("wae_Ertrag")
                    Else
                        DV_FiFo(i).Item("wae_GVrealisiert") = DV_FiFo(i).Item("wae_Ertrag")
                    End If
                End If

                '###########################################
                '########### Ende jeder Kauf   #############
                '###########################################
            Catch ex As Exception
                ' A failed lot shows zero income and is left out of the average.
                DV_FiFo(i).Item("wae_Ertrag") = 0
                Fehler(ex, "Class_Aktie > Fifo_Zins_Ertrag")
            End Try
        Next
        ' The average is weighted by pieces. Lots of 100 at 0.04 and 50 at 0.01 give (4 + 0.5) /
        ' 150 × 100 = 3.0.
        If Anteil_Tot = 0 Then
            oVermVerb.RenditeAktuell = 0
        Else
            oVermVerb.RenditeAktuell = Anteil_Geld / Anteil_Tot * 100
        End If
    End Sub

    ''' <summary>
    ''' Full-term yield per lot. It works like FIFO_ZINS_Ertrag, except that coupons run to the sale
    ''' or end date without stopping at today, and an open lot ends with its pieces repaid and
    ''' converted. Results go to dbl_RenditeGesLfz, and the piece-weighted average of the open lots
    ''' goes to oVermVerb.Rendite.
    ''' </summary>
    Private Sub FIFO_Effzi_Anleihen_GesLaufzeit()
        '##################################################################
        '##############  Effektivzins Gesamtlaufzeit    ###################
        '##################################################################
        'die Gesamtdauer aus der Sicht des heutigen Tages im voraus (bis alle Zinsen da sind)

        Dim i As Integer
        Dim dat_Start As Date
        Dim dat_temp As Date
        Dim dat_End As Date
        Dim Anteil_Tot As Double = 0 'insgesamt vorhandenes Nominal
        Dim Anteil_Geld As Double = 0 'Geldwerter Anteil von Anteil_Tot
        Dim Zins_gesamtLfz As Decimal = 0 'Summe der Zinsen eines Kaufdatum bis Laufzeitende oder VerkaufDatum

        Dim Zinstage As Integer = 0
        Dim oEffzins As Class_EffZiPAngV2000
        ' When oWP.wahrung is above zero, no full-term yield is computed and Rendite is set to 0.
        If oWP.wahrung > 0 Then
            oVermVerb.Rendite = 0

        Else
            For i = 0 To DV_FiFo.Count - 1

                '###########################################
                '########### jeder Kauf                ######
                '###########################################
                'jeder Kauf gilt als eine Anschaffung, so wie ein Sparbuch.
                'Nur hier muss je Kauf berechnet werden
                Try
                    oEffzins = New Class_EffZiPAngV2000
                    If IsDBNull(DV_FiFo(i).Item("dat_Kaufdatum")) Then
                        Exit Try
                    Else
                        dat_Start = DV_FiFo(i).Item("dat_Kaufdatum")
                    End If
                    If DV_FiFo(i).Item("jn__verkauft") = True Then
                        dat_End = DV_FiFo(i).Item("dat_Verkaufdatum")
                    Else
                        dat_End = oVermVerb.Enddatum.Date
                    End If
                    ' Regular coupon. Unlike in FIFO_ZINS_Ertrag, it is not divided by the
                    ' exchange rate here.
                    Dim zinsKupon As Double = Zins(0, DV_FiFo(i).Item("dbl_KaufStueck"), oWP.Zinssatz1, oWP.Zinsintervall * 30)
                    If oWP.JN1 = False Then
                        'es besteht keine Kupon-Verlängerung
                        oEffzins.Start(dat_Start, DV_FiFo(i).Item("wae_KaufGesamt"))

                        dat_temp = CDate(DV_FiFo(i).Item("dat_Kaufdatum"))
                        ' Same date anchor as in FIFO_ZINS_Ertrag.
                        Dim dat_Temp_Ertrag_von As Date = oVermVerb.Enddatum.Date.AddYears(dat_temp.Year - 2 - oVermVerb.Enddatum.Year)

                        Zinstage = 0
                        Zins_gesamtLfz = 0
                        Dim dat_ZinsGesLfz As Date
                        ' Runs until the coupon date passes the end date, with no stop at today.
                        Do
                            Zinstage = Zinstage + 1

                            dat_ZinsGesLfz = dat_Temp_Ertrag_von.AddMonths((Zinstage * oWP.Zinsintervall))

                            If dat_ZinsGesLfz > dat_Start And dat_ZinsGesLfz <= dat_End Then
                                oEffzins.Hinzu(dat_ZinsGesLfz, zinsKupon)
                            End If

                        Loop While dat_ZinsGesLfz <= dat_End

                        ' A sold lot ends with its proceeds at the sale date.
                        If DV_FiFo(i).Item("jn__verkauft") = True Then
                            oEffzins.Hinzu(dat_End, DV_FiFo(i).Item("wae_VerkaufGesamt"))

                        Else
                            'Ende voraussichtliche Laufzeit also Enddatum
                            oEffzins.Hinzu(dat_End, DV_FiFo(i).Item("dbl_KaufStueck") / oWP.waehrungskurs)

                        End If

                        ' Same scaling as dbl_Rendite: MinValue becomes 0, and other results are
                        ' divided by 100.
                        DV_FiFo(i).Item("dbl_RenditeGesLfz") = oEffzins.GetEffzinssatz
                        If DV_FiFo(i).Item("dbl_RenditeGesLfz") <> Double.MinValue Then DV_FiFo(i).Item("dbl_RenditeGesLfz") = DV_FiFo(i).Item("dbl_RenditeGesLfz") / 100
                        If DV_FiFo(i).Item("dbl_RenditeGesLfz") = Double.MinValue Then DV_FiFo(i).Item("dbl_RenditeGesLfz") = 0
                    Else
                        'hier ist ein kupongebundenes Wertpapier
                        'mit oder ohne Verlängerung

                        'gewollt ist wae_KaufGesamt, so wie sie gekauft wurde (dat_Start)
                        oEffzins.Start(dat_Start, DV_FiFo(i).Item("wae_KaufGesamt"))

                        dat_temp = CDate(DV_FiFo(i).Item("dat_Kaufdatum"))
                        Dim dat_Temp_Ertrag_von As Date = oVermVerb.Enddatum.Date.AddYears(dat_temp.Year - 2 - oVermVerb.Enddatum.Year)

                        Zinstage = 0
                        Zins_gesamtLfz = 0

                        Dim dat_ZinsGesLfz As Date
                        Do
                            Zinstage = Zinstage + 1
                            dat_ZinsGesLfz = dat_Temp_Ertrag_von.AddMonths((Zinstage * oWP.Zinsintervall))

                            If dat_ZinsGesLfz > dat_Start And dat_ZinsGesLfz <= dat_End Then
                                If oWP.JN1 = True And _
                                    dat_ZinsGesLfz = oWP.ErsterZinsTermin Then
                                    'hier für den ungleichen Zinsbetrag
                                    Dim zins13 As Double = Zins(1, DV_FiFo(i).Item("dbl_KaufStueck"), oWP.Zinssatz1, oWP.ZinslaufAb, oWP.ErsterZinsTermin)

                                    Zins_gesamtLfz += zins13
                                    oEffzins.Hinzu(dat_ZinsGesLfz, zins13)
                                Else
                                    Zins_gesamtLfz += zinsKupon
                                    oEffzins.Hinzu(dat_ZinsGesLfz, zinsKupon)
                                End If
                            End If

                        Loop While dat_ZinsGesLfz <= dat_End

                        Dim akt_Kurs As Double

                        If DV_FiFo(i).Item("jn__verkauft") = True Then
                            oEffzins.Hinzu(dat_End, DV_FiFo(i).Item("wae_VerkaufGesamt"))

                        Else
                            ' An open lot ends with its pieces converted by the exchange rate,
                            ' dated today.
                            akt_Kurs = DV_FiFo(i).Item("dbl_KaufStueck") / oWP.waehrungskurs
                            oEffzins.Hinzu(Today, akt_Kurs)

                        End If

                        DV_FiFo(i).Item("dbl_RenditeGesLfz") = oEffzins.GetEffzinssatz
                        If DV_FiFo(i).Item("dbl_RenditeGesLfz") <> Double.MinValue Then DV_FiFo(i).Item("dbl_RenditeGesLfz") = DV_FiFo(i).Item("dbl_RenditeGesLfz") / 100
                        If DV_FiFo(i).Item("dbl_RenditeGesLfz") = Double.MinValue Then DV_FiFo(i).Item("dbl_RenditeGesLfz") = 0

                    End If
                    '###########################################
                    '########### Ende jeder Kauf   #############
                    '###########################################

                    If DV_FiFo(i).Item("jn__verkauft") = False Then
                        ' Only open lots count toward the average.
                        Anteil_Geld += DV_FiFo(i).Item("dbl_RenditeGesLfz") * DV_FiFo(i).Item("dbl_KaufStueck")
                        Anteil_Tot += DV_FiFo(i).Item("dbl_KaufStueck")
                    End If
                Catch ex As Exception
                    ' A single failure ends the whole pass and leaves oVermVerb.Rendite as it was.
                    Fehler(ex, "Class_Aktie > Fifo_Effzi_GesLaufzeit")
                    Exit Sub
                End Try
            Next
            ' Same piece weighting as in FIFO_ZINS_Ertrag.
            If Anteil_Tot = 0 Then
                oVermVerb.Rendite = 0
            Else
                oVermVerb.Rendite = Anteil_Geld / Anteil_Tot * 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Condenses DT_FiFo into the public summary fields, copies them into oDetail and oVermVerb,
    ''' and sets the stop hint. If In_DB_speichern is true, it then saves those two records. A FIFO
    ''' run on this instance must come first.
    ''' </summary>
    Public Sub WP_HeaderDaten_berechnen(ByVal In_DB_speichern As Boolean)
        '###################################################################################
        '**** Wertpapier Headerdaten
        '###################################################################################
        '**** Überprüfung, ob FIFO durchgeführt wurde
        If jnFIFOberechnet = False Then
            ' Shows a message and returns without changing any value.
            MsgBox("zuerst FIFO berechnen")
            Exit Sub
        End If

        Dim dr As DataRow
        ' Null flags become false, because the Compute filters on jn__verkauft would skip rows
        ' with null.
        For Each dr In DT_FiFo.Rows
            If IsDBNull(dr.Item("jn__verkauft")) Then dr.Item("jn__verkauft") = False
        Next

        '###################################################################################
        '**** Werte für die Form setzen
        'Stuecke

        Try
            ' Compute returns DBNull when no row matches, and converting or rounding that throws,
            ' so each Catch turns an empty selection into 0.
            Stueck = DT_FiFo.Compute("Sum(dbl_KaufStueck)", "")
            Stueck = Math.Round(Stueck, 6)
        Catch ex As Exception
            Stueck = 0
        End Try
        '------------------------------------------------------------
        Try
            ' Open lots only.
            Stueck_Bestand = DT_FiFo.Compute("Sum(dbl_KaufStueck)", "jn__verkauft=false")
            Stueck_Bestand = Math.Round(Stueck_Bestand, 6)
        Catch ex As Exception
            Stueck_Bestand = 0
        End Try
        Try
            ' Price value of the open lots in security currency, the base of the average entry
            ' price.
            KW_Whrg_Bestand = DT_FiFo.Compute("Sum(wae_KaufKursWertWhrg)", "jn__verkauft=false")
            KW_Whrg_Bestand = Math.Round(KW_Whrg_Bestand, 6)
        Catch ex As Exception
            KW_Whrg_Bestand = 0
        End Try
        Try
            ' Feeds the average purchase exchange rate.
            StxWKurs_Bestand = DT_FiFo.Compute("Sum(dbl_StxWKurs)", "jn__verkauft=false")
            StxWKurs_Bestand = Math.Round(StxWKurs_Bestand, 6)
        Catch ex As Exception
            StxWKurs_Bestand = 0
        End Try
        Try
            ' Sums are rounded to six places to strip floating-point noise.
            Summe_Kurswerte_Bestand = Math.Round(DT_FiFo.Compute("Sum(wae_KaufKursWert)", "jn__verkauft=false"), 6)
        Catch ex As Exception
            Summe_Kurswerte_Bestand = 0
        End Try
        Try
            ' Purchase costs of the open lots, the numerator of DSKSpesenPr.
            Summe_Kaufspesen_Bestand = Math.Round(DT_FiFo.Compute("Sum(wae_KaufSpesen)", "jn__verkauft=false"), 6)
        Catch ex As Exception
            Summe_Kaufspesen_Bestand = 0
        End Try
        Try
            Summe_KaufSoEA_Bestand = Math.Round(DT_FiFo.Compute("Sum(wae_KaufSoEA)", "jn__verkauft=false"), 6)
        Catch ex As Exception
            Summe_KaufSoEA_Bestand = 0
        End Try
        Try
            Summe_KaufGesamt_Bestand = Math.Round(DT_FiFo.Compute("Sum(wae_KaufGesamt)", "jn__verkauft=false"), 6)
        Catch ex As Exception
            Summe_KaufGesamt_Bestand = 0
        End Try
        Try
            ' Purchase totals of the sold lots, for the realised result.
            Summe_KaufGesamt_Verkauft = Math.Round(DT_FiFo.Compute("Sum(wae_KaufGesamt)", "jn__verkauft=true"), 6)
        Catch ex As Exception
            Summe_KaufGesamt_Verkauft = 0
        End Try
        Try
            ' Income of the open lots, added to GV when WP_Ertraege is on.
            Summe_Ertraege_Bestand = Math.Round(DT_FiFo.Compute("Sum(wae_Ertrag)", "jn__verkauft=false"), 6)
        Catch ex As Exception
            Summe_Ertraege_Bestand = 0
        End Try
        Try
            ' Income of the sold lots, part of GV_Realisiert.
            Summe_Ertraege_Verkauft = Math.Round(DT_FiFo.Compute("Sum(wae_Ertrag)", "jn__verkauft=true"), 6)
        Catch ex As Exception
            Summe_Ertraege_Verkauft = 0
        End Try
        Try
            ' No filter is needed, because only sold lots carry a sale total.
            Summe_VerkaufGesamt = Math.Round(DT_FiFo.Compute("Sum(wae_VerkaufGesamt)", ""), 6)
        Catch ex As Exception
            Summe_VerkaufGesamt = 0
        End Try

        'Kurs-Daten aktualisieren
        AktKurs = oWP.aktKurs
        ' A missing price (MinValue) is treated as 0, both here and on oWP.
        If AktKurs = Double.MinValue Then
            AktKurs = 0
            oWP.aktKurs = 0
        End If
        If Stueck_Bestand > 0 Then
            ' Average entry price in quote units: 9,850.00 on 10,000 pieces with KursProXNW 100
            ' gives 98.50.
            Einstandskurs = KfmRunden(KW_Whrg_Bestand / Stueck_Bestand * oWP.KursProXNW, 2)
        Else
            Einstandskurs = 0
        End If

        ' Absolute price change. The percentage needs an entry price: 98.50 to 100.00 gives +1.5
        ' %.
        Kurs_Veraenderung = AktKurs - Einstandskurs
        If Einstandskurs > 0 Then
            Kurs_Veraenderung_Proz = KfmRunden(Kurs_Veraenderung / Einstandskurs * 100, 1)
        Else
            Kurs_Veraenderung_Proz = 0
        End If

        If Stueck_Bestand > 0 Then
            ' Weighted average purchase rate: 100 pieces at 1.10 and 100 at 1.20 give 1.15.
            Einstandskurs_Waehrung = StxWKurs_Bestand / Stueck_Bestand
        Else
            Einstandskurs_Waehrung = 0
        End If
        Einstandskurs_Waehrung = Math.Round(Einstandskurs_Waehrung, 5)

        If Einstandskurs_Waehrung > 0 Then
            ' Current exchange rate minus the average purchase rate, rounded to five places.
            Waehrungskurs_Veraenderung = oWP.waehrungskurs - Einstandskurs_Waehrung
            Waehrungskurs_Veraenderung = Math.Round(Waehrungskurs_Veraenderung, 5)
        Else
            Waehrungskurs_Veraenderung = 0
        End If

        If Einstandskurs_Waehrung > 0 Then
            WaehrungsKurs_Veraenderung_Proz = KfmRunden(Waehrungskurs_Veraenderung / Einstandskurs_Waehrung * 100, 1)
        Else
            WaehrungsKurs_Veraenderung_Proz = 0
        End If
        '-----------------------------------------------------------------------------------
        ' The entry value is the open lots' value itself: Einstandskurs is rounded to the cent per
        ' piece for display, so pieces × Einstandskurs would be off by the rounding times the pieces.
        Dim KW_Einstand_Whrg As Decimal = KW_Whrg_Bestand
        ' Current price value of the open lots in security currency.
        Dim KW_Akt_Whrg As Decimal = Stueck_Bestand * AktKurs / oWP.KursProXNW
        Dim KW_Akt_EinstWKurs As Decimal = 0
        Dim KW_Einstand_Euro As Decimal
        Dim KW_Akt_Euro As Decimal
        Dim Kursveraenderung_Euro As Decimal
        ' Without an average purchase rate, both values converted at that rate stay 0.
        If Einstandskurs_Waehrung > 0 Then
            'NKA geht nur, wenn Kursanstieg, z.B. Kurs=0 geht nicht in Wechselkurs für Kursveränderung
            KW_Akt_EinstWKurs = KW_Akt_Whrg / Einstandskurs_Waehrung
            KW_Einstand_Euro = KW_Einstand_Whrg / Einstandskurs_Waehrung
        Else
            KW_Einstand_Euro = 0
        End If
        ' Entry 10,000 and current 11,500 in security currency at an average rate of 1.15 give
        ' 10,000.00 − 8,695.65 = 1,304.35 from the price alone.
        WertVeraenderung_durch_WPKurs = KW_Akt_EinstWKurs - KW_Einstand_Euro
        '-----------------------------------------------------------------------------------
        KW_Akt_Euro = KW_Akt_Whrg / oWP.waehrungskurs

        ' At today's rate of 1.25 the current value is 9,200.00, so the total change is 9,200.00 −
        ' 8,695.65 = 504.35.
        GV_Kursveraendg = KW_Akt_Euro - KW_Einstand_Euro
        Kursveraenderung_Euro = KW_Einstand_Euro - KW_Einstand_Whrg

        ' The rest is the exchange effect: 9,200.00 − 10,000.00 = −800.00, and 1,304.35 − 800.00 =
        ' 504.35.
        WertVeraenderung_durch_DevKurs = KW_Akt_Euro - KW_Akt_EinstWKurs
        '--------------------------------------------------------------------------------
        '"_oG = ohne Gesamtkosten" 
        '"_vS = abzgl. voraussichtliche Spesen" 
        '"_St = abzgl. Steuern" 
        '------------------------------------------------------------------------------

        'Wert der Aktien
        Stand_aktuell_oG = KfmRunden(AktKurs * Stueck_Bestand / oWP.KursProXNW / oWP.waehrungskurs, 2)

        Investiert_oG = Summe_Kurswerte_Bestand

        SuKSpBestand = Summe_KaufGesamt_Bestand

        Ertraege_Bestand = Summe_Ertraege_Bestand

        'voraussichtlicher Verkaufspesen-Anteil
        If Summe_Kurswerte_Bestand > 0 Then
            ' Costs of 25.00 on a price value of 5,000.00 give 0.5 %. A current value of 6,000.00
            ' then gives 30.00 expected selling costs.
            DSKSpesenPr = Summe_Kaufspesen_Bestand / Summe_Kurswerte_Bestand * 100
        Else
            DSKSpesenPr = 0
        End If

        VoraussVerkSpesen = KfmRunden(Stand_aktuell_oG * DSKSpesenPr / 100, 2)

        'Bei nur noch Kursaktualisierung soll nicht neu berechnet werden
        If Not KursAktualisierungsAufruf Then
            ' Full calculation from the open lots and the owner's tax settings.
            VslSteuern = VslSteuernBerechnen()
        Else
            'hier muss anhand des Prozentsatzes, 
            'welcher bei der Neuanlage gesetzt wurde, die zu versteuernden Steuern berechnet werden
            If Not oDetail.GSteuersatz = Double.MinValue Then
                ' On the price-update path, the rate stored by the last full run scales the
                ' current gain: 26.4 % on 600.00 gives 158.40.
                VslSteuern = GV_Kursveraendg * oDetail.GSteuersatz / 100
            Else
                VslSteuern = 0
            End If
            ' A NaN result is reset to 0.
            If Double.IsNaN(VslSteuern) Then VslSteuern = 0
        End If

        ' GV_oG is the plain price and exchange gain. GV adds or subtracts parts according to the
        ' WP_* settings.
        GV_oG = GV_Kursveraendg
        GV = GV_oG
        If WP_Kaufspesen Then GV -= (Summe_Kaufspesen_Bestand + Summe_KaufSoEA_Bestand)
        If WP_voraussVerkaufSpesen Then GV -= VoraussVerkSpesen
        If WP_Ertraege Then GV += Summe_Ertraege_Bestand
        If WP_maxSteuerabzug Then GV -= VslSteuern
        ' The percentage base follows the cost setting: the total cost when purchase costs are
        ' deducted, otherwise the price value. A base of 0 gives 0.
        Dim GVp As Double = 0
        If WP_Kaufspesen Then
            If Summe_KaufGesamt_Bestand > 0 Then
                GVp = KfmRunden(GV / Summe_KaufGesamt_Bestand * 100, 1)
            Else
                GVp = 0
            End If
        Else
            If Summe_Kurswerte_Bestand > 0 Then
                GVp = KfmRunden(GV / Summe_Kurswerte_Bestand * 100, 1)
            Else
                GVp = 0
            End If

        End If

        Investiert_oG = Summe_Kurswerte_Bestand
        Investiert = Summe_KaufGesamt_Bestand
        '---------------------
        Stand_aktuell_vVS = Stand_aktuell_oG - VoraussVerkSpesen

        'Anlagevermögen
        Stand = Stand_aktuell_oG

        'Nettovermögen
        Stand_vS = Stand_aktuell_oG - VoraussVerkSpesen
        ' The net values subtract the tax estimate, the expected selling costs, or both, from the
        ' plain current value.
        Stand_St = Stand_aktuell_oG - VslSteuern
        Stand_vS_St = Stand_aktuell_oG - VslSteuern - VoraussVerkSpesen

        'Stückzahl verkauft
        Stueck_Verkauft = Stueck - Stueck_Bestand

        '---------------------
        'Gewinn realisiert
        GV_Realisiert = Math.Round(Summe_VerkaufGesamt - Summe_KaufGesamt_Verkauft + Summe_Ertraege_Verkauft, 2)
        'Gewinn realisiert inkl. nicht realisiert (Summe aus beiden)
        GV_Gesamt = GV_Realisiert + GV

        ' The break-even price is computed only when oWP.wahrung is 0.
        If oWP.wahrung = 0 Then
            'Gewinnschwelle
            If Stueck_Bestand > 0 Then
                ' This is the price at which the value after expected selling costs covers the
                ' invested total. With 5,025.00 invested, 0.5 % costs and 100 pieces: 5,025 /
                ' 0.995 / 100 = 50.5025, rounded to 50.503.
                Gewinnschwelle = (Investiert * 100) / (100 - DSKSpesenPr) / Stueck_Bestand
            Else
                Gewinnschwelle = 0
            End If

            Gewinnschwelle = KfmRunden(Gewinnschwelle, 3)
        Else
            'keine Kurs-Anstieg-Rechnung
            Gewinnschwelle = 0
        End If

        '**** Effektivzins
        If oVertrag.VArt >= 105020000 And oVertrag.VArt <= 105039999 Then
            ' For VArt 105020000–105039999 the yields come from the lots' cash flows. The ByRef
            ' arguments write RenditeAktuell and Rendite back into oVermVerb.
            Rendite_AktienFonds_Bestand_berechnen(oVermVerb.RenditeAktuell, oVermVerb.Rendite)
        End If

        '#############################################################
        '############ 	In Form übertragen      ##############
        '#############################################################
        oDetail.DSKSpesen = DSKSpesenPr
        ' From here on the computed values are copied into oDetail for display and saving.
        oDetail.Einstandskurs = Einstandskurs
        oDetail.Gewinnschwelle = Gewinnschwelle

        oDetail.Stueck = Stueck_Bestand
        oDetail.Stueckverkauft = Stueck_Verkauft
        oDetail.AktKurs = AktKurs
        oDetail.GVp = GVp
        With oDetail
            ' GewinnVerlust receives the gain before costs and taxes, while GV holds the adjusted
            ' figure.
            .GewinnVerlust = GV_oG
            .ErtragB = Ertraege_Bestand
            .vsVerkSpesen = VoraussVerkSpesen
            .maxSteuerabzug = VslSteuern
            .Kaufspesen = Summe_Kaufspesen_Bestand + Summe_KaufSoEA_Bestand
            .GV = GV
        End With
        oDetail.investiert = Investiert
        oDetail.investiertoG = Investiert_oG

        With oDetail
            .Stand = Stand
            .Stand_vS = Stand_vS
            .Stand_St = Stand_St
            .Stand_vS_St = Stand_vS_St
        End With
        oDetail.GVrealisiert = GV_Realisiert
        oDetail.GVgesamt = GV_Gesamt

        '################################################################################
        '##### der Gewinnsteuersatz wird nicht beim Kursaktualisierungsaufruf ermittelt ##
        '################################################################################
        If Not KursAktualisierungsAufruf Then
            'Steuersatz
            If GV_Kursveraendg > 0 Then
                ' Stores the effective tax rate for later price updates: 132.00 on a gain of
                ' 500.00 gives 26.4 %. This is skipped on the price-update path so that the stored
                ' rate stays.
                oDetail.GSteuersatz = VslSteuern * 100 / GV_Kursveraendg
            Else
                oDetail.GSteuersatz = 0
            End If

        End If

        'VermVerb-Werte
        oVermVerb.Nominalbetrag = Stueck_Bestand
        ' The link record gets today as value date, the current price and the pieces held.
        oVermVerb.Wertdatum = Date.Today.Date
        oVermVerb.Kurs = AktKurs
        ' Setting row 31 in Daten chooses the value: 0 gives the plain value and 1 the value after
        ' expected selling costs. A non-numeric setting uses the plain value. Any other number
        ' leaves WertAktuell unchanged.
        Dim o_stand As Object = db_Scalar("Select lon_Zahl from Daten WHERE int_lfdNr=31", oDB.Conn)
        If IsNumeric(o_stand) Then
            If o_stand = 0 Then oVermVerb.WertAktuell = Stand_aktuell_oG
            If o_stand = 1 Then oVermVerb.WertAktuell = Stand_aktuell_vVS
        Else
            oVermVerb.WertAktuell = Stand_aktuell_oG
        End If
        o_stand = Nothing

        ' Runs after oDetail has its new price, entry price and gain.
        StopHinweis_ermitteln_setzen()

        Try
            '############################
            '#####  Speichern   #########
            '############################
            If In_DB_speichern Then
                ' Save errors are reported, but the header still counts as computed.
                oDetail.DatenSpeichernInDB(eAenderArt.Aendern)
                oVermVerb.DatenSpeichernInDB(eAenderArt.Aendern)
            End If
        Catch ex As Exception
            Fehler(ex, "Class Aktie > WP_HeaderDaten_berechnen2")
        End Try
        ' This flag allows Zinsertraege_Speichern to run.
        jnHeaderDatenberechnet = True
    End Sub

    ''' <summary>
    ''' Estimates tax on the unrealised gains of the open lots. For each lot it takes the current
    ''' value, less the purchase-cost percentage, less the purchase total. The gains are summed into
    ''' buckets 25, 26 and 27 by purchase date and holding time, and each positive bucket is taxed
    ''' through Class_Steuerrechnen. It returns 0 on the price-update path or when SteuerZastKirche
    ''' reports ZahlerVeranlagt.
    ''' </summary>
    Private Function VslSteuernBerechnen() As Double

        '###################################################################################
        '**** Ermitteln der voraussichtlichen Steuer, regelbasiert nach Kaufdatum
        '###################################################################################
        Dim oStR As New Class_Steuerrechnen

        Dim Netto As Double
        Dim Abzug As Double
        Dim StReg As Long = 0
        Dim sum_StReg25 As Double = 0
        Dim sum_StReg26 As Double = 0
        Dim sum_StReg27 As Double = 0

        Dim ZahlerVeranlagt As Boolean = False
        Dim Kirchensteuer As Boolean = False
        Dim Kist_Satz As Double = 0

        ' Exit Function returns 0 here.
        If KursAktualisierungsAufruf Then Exit Function
        ' Reads ZahlerVeranlagt, the church-tax flag and the church-tax rate for the contract
        ' owner.
        oPersonen.SteuerZastKirche(oVertrag.Vertragseigner, ZahlerVeranlagt, Kirchensteuer, Kist_Satz)
        If ZahlerVeranlagt Then Return 0
        ' The church-tax rate counts only when church tax applies.
        If Not Kirchensteuer Then Kist_Satz = 0
        For Each dr As DataRow In DT_FiFo.Rows
            'wenn Verkauf vorhanden, dann keine Steuern einberechnen
            If dr.Item("jn__verkauft") Then Continue For

            'aktuelle Bestandswerte errechnen
            Netto = dr.Item("dbl_Kaufstueck") * AktKurs / oWP.KursProXNW / oWP.waehrungskurs
            'Spesen abziehen
            Netto -= Netto * DSKSpesenPr / 100
            ' Example: 100 pieces at 60.00, rate 1 and 0.5 % costs give 6,000 − 30 = 5,970.
            ' Against a purchase total of 5,025, the lot adds 945.00.
            Abzug = Netto - dr.Item("wae_Kaufgesamt")
            Abzug = KfmRunden(Abzug, 2)

            ' Purchases after the cut-off date in the code go to bucket 27. Earlier ones go to 25
            ' if bought less than a year ago, otherwise to 26.
            If dr.Item("dat_Kaufdatum") > New Date(2008, 12, 31) Then
                'Kauf nach dem 31.12.2008
                StReg = 27
                sum_StReg27 += Abzug

            End If

            If dr.Item("dat_Kaufdatum") < New Date(2009, 1, 1) Then
                Dim dat_temp As Date = CDate(dr.Item("dat_Kaufdatum")).AddYears(1)
                If dat_temp > Today.Date Then
                    'weniger als 1 Jahr gehalten
                    StReg = 25
                    sum_StReg25 += Abzug
                Else
                    'über ein Jahr gehalten
                    StReg = 26
                    sum_StReg26 += Abzug
                End If

            End If

        Next

        '##############################################################################
        '###########           Steuerberechnung

        Dim steuer As Double = 0
        Dim steuerNetto As Double
        Dim steuer1 As Double

        ' Only a positive bucket is taxed, so a net loss in one bucket does not offset another.
        ' The tax is the bucket gain minus the net amount from NettoBerechnen, rounded to cents.
        If sum_StReg25 > 0 Then
            steuerNetto = oStR.NettoBerechnen(StReg, Today.Year, CDec(sum_StReg25), CDec(sum_StReg25), Kist_Satz, 0, 0)
            steuer1 = sum_StReg25 - steuerNetto
            steuer1 = KfmRunden(steuer1, 2)
            steuer += steuer1
        End If

        If sum_StReg26 > 0 Then
            steuerNetto = oStR.NettoBerechnen(StReg, Today.Year, CDec(sum_StReg26), CDec(sum_StReg26), Kist_Satz, 0, 0)
            steuer1 = sum_StReg26 - steuerNetto
            steuer1 = KfmRunden(steuer1, 2)
            steuer += steuer1
        End If

        If sum_StReg27 > 0 Then
            steuerNetto = oStR.NettoBerechnen(StReg, Today.Year, CDec(sum_StReg27), CDec(sum_StReg27), Kist_Satz, 0, 0)
            steuer1 = sum_StReg27 - steuerNetto
            steuer1 = KfmRunden(steuer1, 2)
            steuer += steuer1
        End If
        '##################################################################
        '################ End Steuerberechnung   ####################
        '##################################################################
        Return steuer
    End Function

    ''' <summary>
    ''' Computes two yields with Class_EffZiPAngV2000: one over the open lots only and one over all
    ''' lots including sales. Both end with Stand at today, so the header values must be set before.
    ''' The results come back through the ByRef arguments.
    ''' </summary>
    Private Sub Rendite_AktienFonds_Bestand_berechnen(ByRef RenditeBisHeute As Double, ByRef RenditeGesamt As Double)
        'effektiven Zinsfuß berechnen
        Dim oEffzins As New Class_EffZiPAngV2000
        ' The first lot found is the start payment. Each later purchase is added as a negative
        ' flow.
        Dim b As Boolean = True 'True=StartBetrag, False=Ertrag oder EndBetrag
        Dim returnz As Object
        '################################################
        '#############     Rendite-Bestand     ##########
        '################################################

        For i As Integer = 0 To DV_FiFo.Count - 1
            ' Lots with a null jn__verkauft are skipped in this first series.
            If Not IsDBNull(DV_FiFo(i).Item("jn__verkauft")) Then
                If DV_FiFo(i).Item("jn__verkauft") = False Then
                    If b Then
                        oEffzins.Start(DV_FiFo(i).Item("dat_Kaufdatum"), DV_FiFo(i).Item("wae_KaufGesamt"))
                        b = False
                    Else
                        'jeder weitere Kauf wird als Auszahlung gewertet
                        oEffzins.Hinzu(DV_FiFo(i).Item("dat_Kaufdatum"), DV_FiFo(i).Item("wae_KaufGesamt") * -1)
                    End If
                    ' The income of an open lot is dated at its purchase date.
                    If Not IsDBNull(DV_FiFo(i).Item("wae_Ertrag")) AndAlso IsNumeric(DV_FiFo(i).Item("wae_Ertrag")) Then
                        oEffzins.Hinzu(DV_FiFo(i).Item("dat_Kaufdatum"), DV_FiFo(i).Item("wae_Ertrag"))
                    End If
                End If
            End If
        Next

        'Stand, Verkauf zum heutigen Datum
        oEffzins.Hinzu(Date.Today.Date, Stand)
        'jetzt das Yield rechnen
        returnz = oEffzins.GetEffzinssatz
        oEffzins = Nothing
        ' With no pieces left the current yield is MinValue, which callers treat as no value.
        RenditeBisHeute = returnz
        If Stueck_Bestand = 0 Then
            RenditeBisHeute = Double.MinValue
        End If
        '################################################
        '#############     Rendite-Gesamt     ##########
        '################################################


        oEffzins = New Class_EffZiPAngV2000
        b = True 'True=StartBetrag, False=Ertrag oder EndBetrag
        ' The second series covers every lot. Sales add their proceeds at the sale date. Income
        ' lands at the sale date for sold lots and at the purchase date for open ones.
        For i As Integer = 0 To DV_FiFo.Count - 1
            If b Then
                oEffzins.Start(DV_FiFo(i).Item("dat_Kaufdatum"), DV_FiFo(i).Item("wae_KaufGesamt"))
                b = False
            Else
                oEffzins.Hinzu(DV_FiFo(i).Item("dat_Kaufdatum"), DV_FiFo(i).Item("wae_KaufGesamt") * -1)
            End If
            If DV_FiFo(i).Item("jn__verkauft") = True Then
                oEffzins.Hinzu(DV_FiFo(i).Item("dat_Verkaufdatum"), DV_FiFo(i).Item("wae_VerkaufGesamt"))
            End If
            If Not IsDBNull(DV_FiFo(i).Item("wae_Ertrag")) AndAlso IsNumeric(DV_FiFo(i).Item("wae_Ertrag")) Then
                If DV_FiFo(i).Item("jn__verkauft") = False Then
                    oEffzins.Hinzu(DV_FiFo(i).Item("dat_Kaufdatum"), DV_FiFo(i).Item("wae_Ertrag"))
                Else
                    oEffzins.Hinzu(DV_FiFo(i).Item("dat_Verkaufdatum"), DV_FiFo(i).Item("wae_Ertrag"))
                End If
            End If
        Next

        'Stand, Verkauf zum heutigen Datum
        oEffzins.Hinzu(Date.Today.Date, Stand)
        'jetzt das Yield rechnen
        returnz = oEffzins.GetEffzinssatz
        RenditeGesamt = returnz
        oEffzins = Nothing
    End Sub

    ''' <summary>
    ''' Reads a database value as Double, with null as 0.
    ''' </summary>
    Private Function ISN_D(ByVal o As Object) As Double
        '###################################################################################
        '**** Object ISN In Double umwandeln
        If IsDBNull(o) Then Return 0
        Return CDbl(o)
    End Function

    ''' <summary>
    ''' Checks a proposed change to a purchase or disposal against the holding. It loads the stored
    ''' trades, adds the incomes as code-2 rows, applies the change in memory and replays the rows
    ''' in date order. It returns false with a message in s when the holding goes negative or an
    ''' income date finds no pieces.
    ''' </summary>
    Friend Function TesteKaufVerkaufAufAnzahlOK(ByVal Aenderart As eAenderArt, _
                                                ByVal byt_Kauf As Byte, ByVal ID_KV As Guid, _
                                                ByVal datum As Date, _
                                                ByVal Stueck As Double, ByRef s As String) As Boolean
        '###################################################################################
        '**** Wertpapier Testen bei Änderungen KaufVerkauf ob Verkaufanzahl nicht größer als Bestand
        Dim expt_dt As Class_DBTabelle 'gesamter Bestand vor und nach der übergebenen Änderung
        Dim ExptBestand As Decimal 'Bestand auf einen Tag bezogen
        Dim bOK As Boolean = True
        Dim dv As DataView

        expt_dt = New Class_DBTabelle("KaufVerkauf", oDB.Conn)
        expt_dt.DT_aus_DB_fuellen("Select * From KaufVerkauf WHERE ID__IDVermVerb = {Guid {" & _
                                                           oVermVerb.ID.ToString & "}}", False)

        'Einlesen der Erträge, Aufzeichnen am Tag der Ertragsgewährung
        Dim dt As Class_DBTabelle
        ' Every income row of the contract counts here, without the jn__einaus and byt_ArtText
        ' filter used elsewhere.
        dt = New Class_DBTabelle("EinAusEinzeln", oDB.Conn)
        dt.DT_aus_DB_fuellen("Select * From EinAusEinzeln WHERE ID__idFremd = {Guid {" & _
                                                            _ID_Vertrag.ToString & "}}", False)
        Dim dr_neu As DataRow
        Dim dr_neu1 As DataRow
        Dim drErtrag As DataRow
        For Each drErtrag In dt.Get_DT.Rows
            dr_neu = expt_dt.Get_NeueDataRow
            dr_neu.Item("id") = Guid.NewGuid
            dr_neu.Item("ID__IDVermVerb") = oVermVerb.ID
            ' Code 2 sorts after same-day purchases, so a purchase on the income day counts for
            ' that income.
            dr_neu.Item("byt_Kauf") = 2
            dr_neu.Item("dat_Datum") = drErtrag.Item("dat_datum")
            expt_dt.NeueZeile_zu_DT_Hinzufuegen(dr_neu)
        Next
        dt = Nothing

        ' Neu adds the proposed trade as an extra row.
        If Aenderart = eAenderArt.Neu Then
            'neue Zeile zu expt_dt hinzufügen, um richtig zu rechnen
            dr_neu1 = expt_dt.Get_NeueDataRow
            dr_neu1.Item("id") = Guid.NewGuid
            dr_neu1.Item("ID__IDVermVerb") = oVermVerb.ID
            dr_neu1.Item("byt_Kauf") = byt_Kauf
            dr_neu1.Item("dat_Datum") = datum
            dr_neu1.Item("dbl_Stueck") = Stueck
            expt_dt.NeueZeile_zu_DT_Hinzufuegen(dr_neu1)

        End If
        If Aenderart = eAenderArt.Aendern Then

            ' Aendern overwrites the type, date and pieces of the existing row. An unknown ID
            ' shows a message and fails.
            Dim dr_aendern As DataRow = expt_dt.Get_DataRowByID(ID_KV)
            If dr_aendern Is Nothing Then
                MessageBox.Show("Datensatz nicht gefunden")
                bOK = False
                Return bOK
            End If
            dr_aendern.Item("byt_Kauf") = byt_Kauf
            dr_aendern.Item("dat_Datum") = datum
            dr_aendern.Item("dbl_Stueck") = Stueck
        End If

        If Aenderart = eAenderArt.Loeschen Then
            Dim dr_aendern As DataRow = expt_dt.Get_DataRowByID(ID_KV)
            If dr_aendern Is Nothing Then
                MessageBox.Show("Datensatz nicht gefunden")
                bOK = False
                Return bOK
            End If
            ' Delete only marks the row. The view shows current rows, so the row drops out of the
            ' replay.
            dr_aendern.Delete()
        End If

        ExptBestand = 0
        dv = expt_dt.Get_DataView
        ' Same order as the FIFO replay: purchases before disposals within one day.
        dv.Sort = "dat_datum, Byt_Kauf"
        For i As Integer = 0 To dv.Count - 1
            ' Example: buying 100 and later disposing of 120 gives "-20 Stück am" followed by the
            ' disposal date.
            Select Case dv(i).Item("byt_Kauf")
                Case 1 'Kauf
                    ExptBestand += dv(i).Item("dbl_Stueck")
                Case 3, 4 'Ein erhalten, Aus geliefert
                    ExptBestand -= dv(i).Item("dbl_Stueck")
                Case 2 'Ertragsausschüttung
                    ' An income needs a positive holding, so a holding of exactly 0 fails too.
                    If ExptBestand <= 0 Then
                        s = ExptBestand.ToString & " Stück bei Ertragausschüttung am " & _
           dv(i).Item("dat_Datum").toshortdatestring
                        bOK = False
                        Return bOK
                    End If
                Case Else
                    'andere
            End Select
            If ExptBestand < 0 Then
                s = ExptBestand.ToString & " Stück am " & _
                    dv(i).Item("dat_Datum").toshortdatestring

                bOK = False
                Return bOK
            End If

        Next
        expt_dt = Nothing
        Return bOK
    End Function


    ''' <summary>
    ''' Checks only a new income date. It replays the stored trades in date order with one code-2
    ''' row added at that date and fails if no pieces are held then. Existing incomes are not
    ''' checked again.
    ''' </summary>
    Friend Function TesteErtragAufAnzahlOK(ByVal datum As Date, ByRef s As String) As Boolean
        '###################################################################################
        '**** Wertpapier Testen bei Änderungen Ertrag ob zum Ertrag ein Bestand vorhanden ist

        Dim expt_dt As Class_DBTabelle
        Dim dv As DataView
        'Bestand auf einen Tag bezogen
        Dim ExptBestand As Double
        Dim bOK As Boolean = True
        Dim dr_neu As DataRow

        'prüfen ob an der neuen Stelle genügend Bestand vorhanden ist, um den Ertrag auszahlen zu können

        expt_dt = New Class_DBTabelle("KaufVerkauf", oDB.Conn)
        expt_dt.DT_aus_DB_fuellen("Select * From KaufVerkauf WHERE ID__idVermVerb = {Guid {" & _
                                                           oVermVerb.ID.ToString & "}}", False)
        'einen neuen Ertrag anfügen, um richtig rechnen zu können
        dr_neu = expt_dt.Get_NeueDataRow
        dr_neu.Item("id") = Guid.NewGuid
        dr_neu.Item("ID__IDVermVerb") = oVermVerb.ID
        ' Code 2 sorts after same-day purchases and before same-day disposals.
        dr_neu.Item("byt_Kauf") = 2
        dr_neu.Item("dat_Datum") = datum
        expt_dt.NeueZeile_zu_DT_Hinzufuegen(dr_neu)

        dv = expt_dt.Get_DataView
        dv.Sort = "dat_Datum, byt_Kauf"
        For i As Integer = 0 To dv.Count - 1
            Select Case dv(i).Item("byt_Kauf")
                Case 1 'Kauf
                    ExptBestand += dv(i).Item("dbl_Stueck")
                Case 3, 4 'Ein erhalten, Aus geliefert
                    ExptBestand -= dv(i).Item("dbl_Stueck")
                Case 2 'Ertragsausschüttung
                    If ExptBestand <= 0 Then
                        s = ExptBestand.ToString & " Stück bei Ertrag am " & _
                          dv(i).Item("dat_Datum").toshortdatestring

                        bOK = False
                        Return bOK
                    End If
                Case Else
                    'andere
            End Select

        Next
        expt_dt = Nothing
        Return bOK
    End Function

    Public Sub ErtragAusSpekGewinn_Speichern()
        '###################################################################################
        '**** Ertragsfelder Spekulationsgewinn nicht angefügt
    End Sub


    ''' <summary>
    ''' Rewrites the interest income records of bond-type contracts. It deletes the earlier
    ''' generated ones (lfdNr 2) and creates one cEinAus per FIFO lot, sold or open. Each record
    ''' gets the interest per interval, a validity from purchase to sale or end date, and the income
    ''' account of the depot.
    ''' </summary>
    Public Sub Zinsertraege_Speichern()
        '###################################################################################
        '**** Ertrag zuweisen für die Zinsen
        '###################################################################################
        Dim id_Konto As Guid = Guid.Empty
        Dim i As Integer
        ' Header values from this instance are required first.
        If Not jnHeaderDatenberechnet Then
            'ohne Berechnung nicht speichern
            Exit Sub
        End If
        ' Only VArt 105010000–105019999 or 102020401 continue.
        If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Or oVertrag.VArt = 102020401 Then
        Else
            Exit Sub
        End If
        Dim o As Object
        Dim s As String

        ' Removes all previously generated records of this contract, so running the method again
        ' does not duplicate them.
        s = "DELETE FROM EINAUS WHERE byt_lfdNr=2 AND ID__VERTRAG={Guid {" & oVertrag.ID.ToString & "}}"
        i = db_ExecuteNonQuery(s, oDB.Conn)

        'das Ertragskonto ist beim Depot hinterlegt
        s = "SELECT EinAus.ID__KONTONR FROM (Vertrag INNER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG)" & _
            " WHERE Vertrag.ID = {Guid {" & oVermVerb.idDepot.ToString & "}}"
        ' Account of an EinAus row of the depot contract. A null result leaves Guid.Empty.
        o = db_Scalar(s, oDB.Conn)
        If Not IsDBNull(o) Then
            id_Konto = CType(o, Guid)
        Else
            id_Konto = Guid.Empty
        End If


        Dim drv As DataRow
        ' One record per lot row, including split remainders and sold lots.
        For Each drv In DT_FiFo.Rows

            Dim EinAus As New cEinAus
            With EinAus
                .idKunde = oVertrag.idKunde
                .ID_Vertrag = oVertrag.ID
                .EinAus = True

                'EA_ArtText
                .Art = 1

                ' Art is 1 by default, 3 for a foreign depot, and 4 for a domestic depot with a
                ' positive Quellensteuersatz on the detail. The depot status is read again for
                ' each lot.
                Auslandsdepot_ermitteln_ob(oVermVerb.idDepot)
                If Auslandsdepot Then .Art = 3 'Auslandsdepot
                If Not Auslandsdepot And oDetail.Quellensteuersatz > 0 Then .Art = 4 'Inland, mit Steuersatz größer 0

                ' The label is cut to 50 characters.
                .Bezeichnung = Left("WP-Zins: " & oVermVerb.Bezeichnung, 50)
                .bKat = 3

                'EA_BrutBasNetto
                .ArtBerechnung = 0

                'WP
                .Ab = CDate(drv.Item("dat_Kaufdatum"))
                ' End of validity: the sale date for sold lots, otherwise the holding's end date.
                .Bis = IIf(drv.Item("jn__verkauft") = True, _
                    drv.Item("dat_Verkaufdatum"), oVermVerb.Enddatum)
                'Zinsbetrag je Anleihekauf, vom Kauf bis zum Ende
                'bzw. bis zum Verkaufsdatum

                .Betrag = ((oWP.Zinssatz1 * drv.Item("dbl_KaufStueck")) _
                    / 100) / oWP.waehrungskurs / 360 * (oWP.Zinsintervall * 30)
                ' Interest per interval in security currency, on a 360-day year with 30-day
                ' months: 4 % on 10,000 every 6 months gives 400 / 360 × 180 = 200.00. Betrag
                ' above is the same amount divided by the exchange rate.
                .BETRAG_WHRG = (oWP.Zinssatz1 * drv.Item("dbl_KaufStueck")) _
                                    / 100 / 360 * (oWP.Zinsintervall * 30)
                .waehrung = oWP.wahrung
                ' The taxable gross equals the converted amount.
                .Steuerbrutto = .Betrag
                .Intervallallmon = oWP.Zinsintervall
                .Faellig = oVermVerb.Enddatum
                .KontoNr = id_Konto
                .Zahlungsart = 4
                .Dialogseite = 3

                'Variabler Betrag
                .Variabel = False
                .Dynstart = Date.MinValue
                .DynIntervall = 0
                .DynProz = 0
                .DynStartBetrag = 0

                'thesaurierend
                .thesaurierend = False

                '###########################################################
                '######          Steuerabzug                   #############
                '###########################################################
                .ZAST = True
                .ZASTimmer = False

                ' lfdNr 2 marks these generated records for the delete above.
                .lfdNr = 2
                .Quellensteuersatz = oWP.Quellensteuersatz

                ' The yearly amount is derived by the record itself from the values set above.
                .jahrBetrag = .JahrBetrag_setzen

                ' Saved as new records outside any transaction.
                .DatenSpeichernInDB_EinAus(eAenderArt.Neu)

            End With
        Next

    End Sub


    Private Sub Effzi_ZP_berechnen()
        oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Try

        Catch ex As Exception
            Fehler(ex, "Form_Anleihe > Zahlungsplan")
        End Try
    End Sub


    ''' <summary>
    ''' Builds and calculates the payment plan in oZP. The calls run in a fixed order: reset,
    ''' purchase, coupon payments, end with price gain, optional current value, calculation. Errors
    ''' are only reported.
    ''' </summary>
    Public Sub Zahlungsplan_Fuellen(ByVal intervallAllMon As Int32, _
                                        ByVal StartDatum As Date, _
                                        ByVal Zinssatz As Double, _
                                        ByVal NominalBetrag As Double, _
                                        ByVal Stueckzins As Double, _
                                        ByVal StartWert As Double, _
                                        ByVal Enddatum As Date, _
                                        ByVal verlZinsSchein As Boolean, _
                                        ByVal dNaechsterZinstermin As Date, _
                                        ByVal KursDatum As Date, _
                                        ByVal AktKursWert As Double, _
                                        ByVal AktWertInclZins As Double, _
                                        ByVal Kursgewinn As Double)
        '##################################################################
        '## übergebene Daten müssen richtig geliefert werden,
        '## sonst werden Plausi-Fehler eingeworfen
        '##################################################################
        Try
            oZP.Do_1NeueBerechnung()
            ' Holds the interval as an Object. Each loop step adds it to j, so j counts months.
            Dim b As Object = intervallAllMon
            ' Purchase flow with start date, rate, nominal, Stückzins and start value.
            oZP.Do_AnlageAnleihe(StartDatum, Zinssatz, NominalBetrag, Stueckzins, StartWert, intervallAllMon)
            Dim j As Integer = 0

            '##################################################################
            '################### alles ohne verlorene Zinsscheine ##############
            '##################################################################
            If Not verlZinsSchein Then
                Dim dat_Zinstermin As Date = Convert.ToDateTime(dNaechsterZinstermin)
                Dim dnChk As Date = dat_Zinstermin.Date
                ' Coupon dates start one interval before dNaechsterZinstermin, so the first date
                ' produced is dNaechsterZinstermin itself.
                Dim datB1 As Date = dnChk.AddMonths(intervallAllMon * -1)


                Dim dat As Date
                Do
                    j = CInt(j + b)
                    dat = datB1.AddMonths(j)
                    ' Only dates strictly between start and end pay a coupon. The end date is
                    ' covered by the closing call.
                    If dat > StartDatum And dat < Enddatum Then
                        oZP.Do_ZinsKuponAuszahlung(dat)
                    End If
                Loop While dat <= Enddatum

            Else
                '##################################################################
                '################### für verlorene Zinsscheine  ##############
                '##################################################################
                Dim dat_Zinstermin As Date = Convert.ToDateTime(dNaechsterZinstermin)
                Dim dnChk As Date = dat_Zinstermin.Date
                Dim datB1 As Date = dnChk.AddMonths(intervallAllMon * -1)
                Dim ZinstageR As Integer
                Dim zinsVerl As Double = Zins_verl_Zinsschein(ZinstageR, StartDatum, dNaechsterZinstermin, NominalBetrag, _
                                                             Zinssatz, intervallAllMon)

                Dim dat As Date
                Do
                    j = CInt(j + b)
                    dat = datB1.AddMonths(j)
                    If dat > StartDatum And dat < Enddatum Then
                        ' The skipped coupon is paid together with the next regular one at
                        ' dNaechsterZinstermin, using the amount and days from
                        ' Zins_verl_Zinsschein.
                        If dat = dNaechsterZinstermin Then
                            oZP.Do_ZinsauszahlungVerlZS(dat, zinsVerl, ZinstageR)
                        Else
                            oZP.Do_ZinsKuponAuszahlung(dat)
                        End If
                    End If
                Loop While dat <= Enddatum
            End If

            ' End flow at Enddatum with the expected price gain.
            oZP.Do_EndeOhneZinskapitalisierung_KursGewinnSteuer(Enddatum, Kursgewinn)
            If Not KursDatum = Date.MinValue Then
                ' The current value enters only when the price date lies strictly inside the term.
                ' Its second amount is the accrued-interest part.
                If Enddatum > KursDatum And StartDatum < KursDatum Then
                    oZP.Do_AktWert(KursDatum, AktKursWert, AktWertInclZins - AktKursWert)
                End If
            End If

            ' The calculation has to come last, after all flows are added.
            oZP.Zahlungsplan_berechnen()

        Catch ex As Exception
            Fehler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the contract number of the account in oEinAus.KontoNr, read through AusDB with mode
    ''' 5.
    ''' </summary>
    Public Function Get_sErtragskonto() As String
        Dim s As String
        Dim o As Object

        s = "SELECT txt_Vertragsnummer FROM Vertrag WHERE ID={Guid {" & oEinAus.KontoNr.ToString & "}}"
        o = db_Scalar(s, oDB.Conn)

        Return AusDB(o, 5)
    End Function

    ''' <summary>
    ''' Reads the owner number, bank name and depot number of the link's depot and resolves the
    ''' owner's name. If the query fails, the outputs keep their previous values.
    ''' </summary>
    Public Sub Depotdaten_ermitteln(ByRef bVertragseigner As Object, ByRef sVertragseigner As Object, _
                               ByRef sDepotNr As Object, ByRef sDepotbank As Object)
        '###################################################################################
        '**** Depotdaten ermitteln ID Vertragseigner, Name Vertragseigner, Depot, KI

        'das Depot ist über VermVerb mit dem WP verbunden und nicht direkt mit dem Kunden
        Dim s As String
        Dim c As OleDbCommand
        Dim dr As OleDbDataReader

        Dim idDepot As Guid = oVermVerb.idDepot
        s = " SELECT Vertrag.ID, Vertragspartner.txt_Firma1, Vertrag.txt_Vertragsnummer, Vertrag.byt_Vertragseigner " & _
            " FROM   (Vertrag INNER JOIN " & _
            "        Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID)" & _
            " WHERE  (Vertrag.ID ={Guid {" & idDepot.ToString & "}})"
        c = New OleDbCommand(s, oDB.Conn)
        dr = Nothing
        Try
            oDB.Conn.Open()

            ' CloseConnection closes the shared connection when the reader is closed.
            dr = c.ExecuteReader(CommandBehavior.SingleRow Or CommandBehavior.CloseConnection)
            dr.Read()

            ' The ByRef Object parameters are converted back to the callers' variable types on
            ' return.
            bVertragseigner = dr.Item("byt_Vertragseigner")
            sDepotbank = dr.Item("txt_Firma1")
            sDepotNr = dr.Item("txt_Vertragsnummer")
            sVertragseigner = oPersonen.Get_Name(CType(bVertragseigner, Byte))

            dr.Close()
        Catch ex As Exception
            Fehler(ex, "Depotdaten_ermitteln")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the depot bank's name and partner ID for the link's depot.
    ''' </summary>
    Public Sub DepotID_DepotBank_ermitteln(ByRef sKI As String, ByRef idKI As Guid)
        'hier werden nur die KI-Bank und die ID ermittelt
        Dim s As String
        Dim c As OleDbCommand
        Dim dr As OleDbDataReader

        s = " SELECT Vertragspartner.txt_Firma1, Vertragspartner.ID " & _
            " FROM   (Vertrag INNER JOIN " & _
            "        Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID)" & _
            " WHERE  (Vertrag.ID ={Guid {" & oVermVerb.idDepot.ToString & "}})"
        c = New OleDbCommand(s, oDB.Conn)
        dr = Nothing
        Try
            oDB.Conn.Open()

            ' SingleRow with CloseConnection: only the first row is read, and closing the reader
            ' closes the connection.
            dr = c.ExecuteReader(CommandBehavior.SingleRow Or CommandBehavior.CloseConnection)
            dr.Read()

            sKI = dr.Item("txt_Firma1")
            idKI = dr.Item("ID")

            dr.Close()
        Catch ex As Exception
            Fehler(ex, "Class Aktie > DepotID_DepotBank_ermitteln")
        End Try
    End Sub


    ''' <summary>
    ''' Interest for a skipped coupon, over two periods. The first runs from Zinslaufab to the
    ''' regular date one interval before dnaechsterZinstermin, the second from there to
    ''' dnaechsterZinstermin. Each counts actual days over 365 or 366, as Jahrestage366 decides.
    ''' ZinstageR returns the total days.
    ''' </summary>
    Private Function Zins_verl_Zinsschein(ByRef ZinstageR As Integer, _
                                          ByVal Zinslaufab As Date, _
                                          ByVal dnaechsterZinstermin As Date, _
                                          ByVal Nominalbetrag As Double, _
                                           ByVal Zinssatz As Double, _
                                            ByVal IntervallAllMon As Int32) _
                                                    As Double
        Try
            'Die Zinsen laufen ab Zinslaufab bis zum naechsterZinstermin, der aber nicht eingelöst wurde.
            'Erst der nachnaechste Zinstermin wird ausgezahlt.

            Dim naechstZinsLvordat As Date = Zinslaufab
            Dim naechstZinsNZahlung As Date = dnaechsterZinstermin.AddMonths((IntervallAllMon * -1))
            Dim Zinstage As Integer
            If Jahrestage366(naechstZinsLvordat, naechstZinsNZahlung) Then
                Zinstage = 366
            Else
                Zinstage = 365
            End If
            Dim tage1 As Integer = CInt(DateDiff(DateInterval.Day, naechstZinsLvordat, naechstZinsNZahlung))
            ' 10,000 at 3 % over 181 days of a 365-day year give 148.77. A second period of 184
            ' days gives 151.23, so 300.00 in all over 365 days.
            Dim zins1 As Double = (Nominalbetrag * Zinssatz * tage1) / (Zinstage * 100)
            zins1 = KfmRunden(zins1, 2)

            'bis zum nachnaechsten Zinstermin
            If Jahrestage366(naechstZinsNZahlung, dnaechsterZinstermin) Then
                Zinstage = 366
            Else
                Zinstage = 365
            End If
            Dim tage2 As Integer = CInt(DateDiff(DateInterval.Day, naechstZinsNZahlung, dnaechsterZinstermin))
            Dim zins2 As Double = (Nominalbetrag * Zinssatz * tage2) / (Zinstage * 100)
            zins2 = KfmRunden(zins2, 2)

            zins1 += zins2
            ZinstageR = tage1 + tage2

            Return zins1

        Catch ex As Exception
            ' On error the function returns 0, and ZinstageR may be left unset.
            Fehler(ex, "class_Anleihe > Zins_verl_Zinsschein")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Refreshes the time-dependent classes on oVermVerb, first the term class and then the
    ''' liquidity class.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        '###################################################################################
        '**** Daten aktualisieren setzen
        Daten_neu_ermitteln()
        Liquiditaet_ermitteln()
    End Sub
    Private Sub Daten_neu_ermitteln()
        '###################################################################################
        '**** Daten aktualisieren, welche laufend ermittelt werden müssen
        If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Then
            ' For VArt 105010000–105019999 the term class follows the whole months until Enddatum:
            ' 0–3 gives 1, 4–12 gives 2, 13–36 gives 3, 37–72 gives 4, more gives 5. A past date
            ' (negative months) leaves the class unchanged.
            With oVermVerb
                If IsDate(.Enddatum) Then
                    Select Case DateDiff(DateInterval.Month, Date.Today.Date, .Enddatum)
                        Case 0 To 3
                            .Anlagedauer = 1
                        Case 4 To 12
                            .Anlagedauer = 2
                        Case 13 To 36
                            .Anlagedauer = 3
                        Case 37 To 72
                            .Anlagedauer = 4
                        Case Is > 72
                            .Anlagedauer = 5
                    End Select
                End If
            End With
            'Wertpapiere Anleihen
            '#######################################
            If oVermVerb.Enddatum < Date.Today.Date Then
                ' With the end date passed, the price is set to 100 and the value to the nominal
                ' converted. FIFO and header values are then computed again without saving.
                oWP.aktKurs = 100
                oVermVerb.Kurs = 100
                oVermVerb.WertAktuell = oVermVerb.Nominalbetrag / oWP.waehrungskurs
                WP_Daten_Berechnen_KVE_FIFO()
                WP_HeaderDaten_berechnen(False)
            End If
        Else
            ' For other types, only the income record's start date moves to today.
            oEinAus.Ab = Date.Today.Date
        End If
    End Sub

    Private Sub Liquiditaet_ermitteln()
        '###################################################################################
        '**** Liquidität anhand gesperrt_bis
        If oDetail.gesperrt_bis > Date.MinValue Then
            ' The lock-up date uses the same month classes. An unset date leaves the liquidity
            ' class unchanged.
            Select Case DateDiff(DateInterval.Month, Date.Today.Date, oDetail.gesperrt_bis)
                Case 0 To 3
                    oVermVerb.Liquiditaet = 1
                Case 4 To 12
                    oVermVerb.Liquiditaet = 2
                Case 13 To 36
                    oVermVerb.Liquiditaet = 3
                Case 37 To 72
                    oVermVerb.Liquiditaet = 4
                Case Is > 72
                    oVermVerb.Liquiditaet = 5
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Shows the lot report. It copies DT_FiFo, adds two cost columns, loads the layout file from
    ''' the program folder, fills parameters from the header fields and hides result lines that the
    ''' WP_* settings switch off. Entwicklung opens the designer instead of the preview.
    ''' </summary>
    Public Sub ReportAufruf_Aktie(ByVal Entwicklung As Boolean)
        '###################################################################################
        '**** Report erstellen
        '###################################################################################

        Dim reportname As String = "XRAktieFifo.repx"
        ' WPArt1 equal to 3 selects the Anleihe layout.
        If oWP.WPArt1 = 3 Then reportname = "XRAnleiheFifo.repx"
        ' Wait form, closed with Ende before the preview opens.
        Dim frm As New Form_warten("Vorschau wird erstellt ...", True)
        frm.Show()
        frm.Refresh()

        '#################################################
        'Wertpapier FIFO
        '#################################################
        Dim dTDat_FIFO As DataTable
        Dim dVDat As DataView

        If DV_FiFo Is Nothing Then
            WP_Daten_Berechnen_KVE_FIFO()
        End If
        ' Works on a copy, so the added columns do not change DT_FiFo.
        dTDat_FIFO = DT_FiFo.Copy
        dTDat_FIFO.Columns.Add("AlleKaufSpesenEtc", GetType(Double))
        dTDat_FIFO.Columns.Add("AlleVerkaufSpesenEtc", GetType(Double))
        For Each dr As DataRow In dTDat_FIFO.Rows
            ' Everything paid beyond the price value: a total of 5,025.00 on a price value of
            ' 5,000.00 gives 25.00.
            dr.Item("AlleKaufSpesenEtc") = Math.Round(AusDB(dr.Item("wae_Kaufgesamt"), 4) - _
                                                AusDB(dr.Item("wae_KaufKurswert"), 4), 2)
            dr.Item("AlleVerkaufSpesenEtc") = Math.Round(AusDB(dr.Item("wae_VerkaufSpesen"), 4) + _
                                                AusDB(dr.Item("wae_VerkaufSoEA"), 4), 2)
            ' Left empty for unsold lots.
            If IsDBNull(dr.Item("wae_Verkaufgesamt")) Then dr.Item("AlleVerkaufSpesenEtc") = DBNull.Value
        Next
        Dim report1 As New XtraReport
        report1.FilterString = ""
        report1.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, reportname))
        ' Rows are ordered by purchase date.
        dVDat = New DataView(dTDat_FIFO, "", "dat_Kaufdatum", DataViewRowState.CurrentRows)

        report1.DataSource = dVDat
        XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, reportname), True)

        Dim Name As String = ""
        Dim Depot As String = ""
        Dim KI As String = ""
        Dim bInhaber As Byte

        ' Depot details for the report header.
        Depotdaten_ermitteln(bInhaber, Name, Depot, KI)

        '###############################
        '############ Daten füllen  ####
        '###############################
        With report1
            .Parameters("Wertpapier").Value = oWP.Bezeichnung & "  " & oWP.ISIN & "  " & _
                                              oWP.WPArt & " (" & oWP.waehrungskuerzel & ")"
            .Parameters("Depot").Value = Depot & "  " & KI
            .Parameters("Inhaber").Value = Name
            .Parameters("StueckBestand").Value = Stueck_Bestand
            .Parameters("Einstandskurs").Value = Einstandskurs
            .Parameters("Kurs_Veraenderung").Value = Kurs_Veraenderung
            .Parameters("AktKurs").Value = AktKurs
            ' Percentages are handed over as fractions, so 1.5 becomes 0.015.
            .Parameters("Kurs_Veraenderung_Proz").Value = Kurs_Veraenderung_Proz / 100
            .Parameters("Gewinnschwelle").Value = Gewinnschwelle
            .Parameters("GV_Kursaendg_WPKurs").Value = WertVeraenderung_durch_WPKurs
            .Parameters("Einstandskurs_Waehrung").Value = Einstandskurs_Waehrung
            .Parameters("Waehrungskurs_Veraenderung").Value = Waehrungskurs_Veraenderung
            .Parameters("waehrungskurs").Value = oWP.waehrungskurs
            .Parameters("WaehrungsKurs_Veraenderung_Proz").Value = WaehrungsKurs_Veraenderung_Proz / 100
            .Parameters("GV_Kursaendg_DevKurs").Value = WertVeraenderung_durch_DevKurs
            .Parameters("GV_Kursgewinn").Value = GV_Kursveraendg
            .Parameters("GV_Ertrag").Value = Ertraege_Bestand
            ' Cost and tax lines are passed as negative values.
            .Parameters("GV_Kaufspesen").Value = (Summe_Kaufspesen_Bestand + Summe_KaufSoEA_Bestand) * -1
            .Parameters("GV_VerkSpesen").Value = VoraussVerkSpesen * -1
            .Parameters("GV_Steuern").Value = VslSteuern * -1
            .Parameters("GV").Value = GV
            If oWP.WPArt1 = 3 Then
                ' A MinValue yield is shown as 0.
                .Parameters("GV_Proz").Value = IIf(oVermVerb.RenditeAktuell = Double.MinValue, 0, oVermVerb.RenditeAktuell / 100)
                .Parameters("RenditeGesLfzt").Value = IIf(oVermVerb.Rendite = Double.MinValue, 0, oVermVerb.Rendite / 100)
            Else
                .Parameters("GV_Proz").Value = IIf(oVermVerb.RenditeAktuell = Double.MinValue, 0, oVermVerb.RenditeAktuell / 100)
                .Parameters("RenditeGesamt").Value = IIf(oVermVerb.Rendite = Double.MinValue, 0, oVermVerb.Rendite / 100)
            End If

            .Parameters("Investiert").Value = Investiert

            .Parameters("Stand_Depot").Value = Stand
            .Parameters("Stand_Spesen").Value = Stand_vS
            .Parameters("Stand_effektiv").Value = Stand_vS_St

            .Parameters("Stueck_Verkauft").Value = Stueck_Verkauft

            .Parameters("GV_Realisiert").Value = GV_Realisiert
            .Parameters("GV_Gesamt").Value = GV_Gesamt

            .Parameters("Waehrung").Value = oWP.waehrungskuerzel

            ' Parameters are filled above, so the viewer does not ask for them.
            .RequestParameters = False
            'Kundendaten
            StandardReportParameter(report1)
            SetTextWatermarkInDemoversion(report1)

            ' Each result line and its label follow the setting that includes it in GV.
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_ertrag").Visible = WP_Ertraege
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_ertraege").Visible = WP_Ertraege
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_kaufspesen").Visible = WP_Kaufspesen
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_kaufspesen1").Visible = WP_Kaufspesen
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_verkspesen").Visible = WP_voraussVerkaufSpesen
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_verkspesen1").Visible = WP_voraussVerkaufSpesen
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_steuern").Visible = WP_maxSteuerabzug
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_steuern1").Visible = WP_maxSteuerabzug

            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand2a").Visible = True
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand2b").Visible = True

            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand3a").Visible = True
            .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand3b").Visible = True

            ' The net value lines need the expected selling costs. The third line also needs the
            ' tax setting.
            If Not WP_voraussVerkaufSpesen Then
                .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand2a").Visible = False
                .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand2b").Visible = False

                .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand3a").Visible = False
                .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand3b").Visible = False
            End If

            If Not WP_maxSteuerabzug Then
                .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand3a").Visible = False
                .Bands("ReportHeader").Controls("panel_bestand").Controls("label_stand3b").Visible = False
            End If


        End With
        frm.Ende()

        ' Entwicklung opens the designer, otherwise a modal preview form is shown and disposed
        ' afterwards.
        If Entwicklung Then
            report1.ShowDesignerDialog()
        Else
            report1.ShowPreviewMarginLines = False
            Dim frm1 As New Form_Druckvorschau(report1, True, False)
            frm1.ShowDialog()
            frm1.Close()
            frm1.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Shows a chronological list. Trades from the cached list (type 1) and incomes (type 2) go
    ''' into one table, sorted by type and then date, so all trades come before all incomes.
    ''' </summary>
    Public Sub ReportAufruf_AktieKVE_chrono2(ByVal Entwicklung As Boolean)
        '###################################################################################
        '**** Report erstellen
        '###################################################################################

        Dim reportname As String = "XRAktieChrono2.repx"

        Dim frm As New Form_warten("Vorschau wird erstellt ...", True)
        frm.Show()
        frm.Refresh()

        Dim dTDat As DataTable
        Dim dVDat As DataView


        Dim report1 As New XtraReport

        ' Copy of the cached trade list. Get_DT_KV loads it on first use; otherwise the cached
        ' rows are used as they are.
        dTDat = Get_DT_KV.Copy
        dTDat.Columns.Add("Art", GetType(Byte))
        dTDat.Columns.Add("sArt", GetType(String))
        For Each dr As DataRow In dTDat.Rows
            dr.Item("Art") = 1
        Next
        For Each dr As DataRow In dTDat.Rows
            ' The tax column is computed again from the three tax fields.
            dr.Item("Steuern") = AusDB(dr.Item("wae_soli"), 4) + AusDB(dr.Item("wae_abgeltungssteuer"), 4) + _
                    AusDB(dr.Item("wae_Kirchensteuer"), 4)
            dr.Item("sArt") = AusDB(dr.Item("txt_Art"), 5)
        Next
        ' Each income becomes a single row of type 2.
        Dim drdt As DataTable = CType(Get_DT_Ertraege, DataTable).Copy
        For Each dr As DataRow In drdt.Rows
            'Ertrag = Einzeiler
            Dim DrNeu As DataRow = dTDat.NewRow
            DrNeu.Item("ID") = Guid.NewGuid
            DrNeu.Item("Art") = 2
            DrNeu.Item("dat_Datum") = dr.Item("Dat_Datum")
            DrNeu.Item("txt_Art") = Left(dr.Item("txt_Bezeichnung"), 10)
            DrNeu.Item("sArt") = dr.Item("txt_Bezeichnung")
            ' For incomes, the tax column carries the gross amount and the total column the net
            ' amount.
            DrNeu.Item("Steuern") = dr.Item("wae_Brutto")
            DrNeu.Item("wae_Gesamt") = dr.Item("wae_Netto")

            dTDat.Rows.Add(DrNeu)
        Next

        report1.FilterString = ""
        report1.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, reportname))
        ' Sorted by type first, then by date.
        dVDat = New DataView(dTDat, "", "Art, dat_Datum", DataViewRowState.CurrentRows)

        report1.DataSource = dVDat
        XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, reportname), True)

        Dim Name As String = ""
        Dim Depot As String = ""
        Dim KI As String = ""
        Dim bInhaber As Byte

        Depotdaten_ermitteln(bInhaber, Name, Depot, KI)

        '###############################
        '############ Daten füllen  ####
        '###############################
        With report1
            .Parameters("Wertpapier").Value = oWP.Bezeichnung & "  " & oWP.ISIN & "  " & _
                                              oWP.WPArt & " (" & oWP.waehrungskuerzel & ")"
            .Parameters("Depot").Value = Depot & "  " & KI
            .Parameters("Inhaber").Value = Name

            .Parameters("StueckBestand").Value = Stueck_Bestand
            .Parameters("Einstandskurs").Value = Einstandskurs
            .Parameters("Einstandskurs_Waehrung").Value = Einstandskurs_Waehrung
            .Parameters("Investiert").Value = Investiert
            .Parameters("Stueck_Verkauft").Value = Stueck_Verkauft
            .Parameters("GV_Realisiert").Value = GV_Realisiert

            .Parameters("Waehrung").Value = oWP.waehrungskuerzel

            .RequestParameters = False
            'Kundendaten
            StandardReportParameter(report1)
            SetTextWatermarkInDemoversion(report1)

        End With
        frm.Ende()

        If Entwicklung Then
            report1.ShowDesignerDialog()
        Else
            report1.ShowPreviewMarginLines = False
            Dim frm1 As New Form_Druckvorschau(report1, True, False)
            frm1.ShowDialog()
            frm1.Close()
            frm1.Dispose()
        End If
    End Sub



    ''' <summary>
    ''' Adds one summary row for the asset report. Holdings with no pieces are skipped. The text
    ''' column uses &lt;b&gt; and &lt;br&gt; markup.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim dr As DataRow
        Dim dt1 As New Text.StringBuilder("", 200)
        If oDetail.Stueck <= 0 Then
            'kein Bestand = kein Report
            Exit Sub
        End If

        ' Bond-type VArt show pieces with currency, coupon rate, price, full-term yield and due
        ' date. Other types show pieces, price, gain and current yield.
        If oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 Or oVertrag.VArt = 102020401 Then
            dt1.Append("<b>" & IIf(oDetail.Stueck = Double.MinValue, "0", _
                                                 FormatNumber(KfmRunden(oDetail.Stueck, 3), , , , )) & " " & _
                                                 oWP.waehrungskuerzel & "  " & oVertrag.Vertragsart1 & "</b> " & _
                                                 oWP.Bezeichnung)
            dt1.Append("<br>Zinssatz: " & oWP.Zinssatz1.ToString & "%   Kurs: " & _
                                                IIf(oDetail.AktKurs = Double.MinValue, "    ", FormatNumber(oDetail.AktKurs, , , , )))
            dt1.Append(IIf(oVermVerb.Rendite = Double.MinValue, "   ", "   Rendite: " & Format(oVermVerb.Rendite, "##0.00") & "%"))
            dt1.Append("  Fällig: " & oVermVerb.Enddatum.ToShortDateString)
        Else
            dt1.Append("<b>" & IIf(oDetail.Stueck = Double.MinValue, "0", _
                                 KfmRunden(oDetail.Stueck, 3).ToString) & " Stück   " & oVertrag.Vertragsart1 & "</b> " & _
                                 oWP.Bezeichnung)
            dt1.Append("   Kurs: " & IIf(oDetail.AktKurs = Double.MinValue, "    ", FormatNumber(oDetail.AktKurs, , , , )) & _
                                     "   GV: " & IIf(oDetail.GewinnVerlust = Double.MinValue, "    ", _
                                                                            FormatNumber(oDetail.GewinnVerlust, , , , )))
            dt1.Append(IIf(oVermVerb.RenditeAktuell = Double.MinValue, "   ", _
                       "   Rendite: " & Format(oVermVerb.RenditeAktuell, "##0.00") & "%"))

        End If


        dr = DT_Report.NewRow
        dr.Item("WertAktuell") = oVermVerb.WertAktuell
        dr.Item("Vertragseigner") = oVertrag.Vertragseigner
        dr.Item("Art") = oVertrag.VArt
        dr.Item("txtText") = dt1.ToString
        dr.Item("jnVermFord") = oVermVerb.VermFord
        dr.Item("txt_Kategorie") = oVermVerb.Kategorie
        dr.Item("byt_bKategorie") = oVermVerb.bKategorie
        dr.Item("sInhaber") = oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' The label is chosen from VermFord.
        dr.Item("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Runs after a price update for one contract. It loads the contract, recomputes FIFO and
    ''' header values with saving, and rewrites the interest records. For other types it sets the
    ''' expected income from the new holding. Errors are reported with the security name and ISIN.
    ''' </summary>
    Public Sub Kurs_aktualisiert(ByVal ID__IDVertrag As Guid) Implements iVVNachKursaktualisierung.Kurs_aktualisiert
        '##########################################################################
        'Anzahl, Ertrag, Wert und somit Vermögen wird hier aktualisiert
        '##########################################################################
        Try

            ' Set before loading, so the header step reuses the stored tax rate.
            KursAktualisierungsAufruf = True
            ' Loaded as Aendern, so every related record is read with the contract's own IDs.
            Projektdaten_Laden(eAenderArt.Aendern, ID__IDVertrag, Guid.Empty)

            WP_Daten_Berechnen_KVE_FIFO()
            ' Saves oDetail and oVermVerb and sets the flag that Zinsertraege_Speichern requires.
            WP_HeaderDaten_berechnen(True)
            'Ertrag von FIFO_ZINS einarbeiten
            Zinsertraege_Speichern()

            If Not (oVertrag.VArt >= 105010000 And oVertrag.VArt <= 105019999 _
            Or oVertrag.VArt = 102020401) Then
                ' Expected income: pieces × oWP.Ertrag / KursProXNW, converted. 100 pieces with
                ' 1.20 each, KursProXNW 1 and rate 1 give 120.00.
                oEinAus.Betrag = oVermVerb.Nominalbetrag * oWP.Ertrag / oWP.KursProXNW / oWP.waehrungskurs
                oEinAus.jahrBetrag = oEinAus.Betrag
                oEinAus.BETRAG_WHRG = oVermVerb.Nominalbetrag * oWP.Ertrag / oWP.KursProXNW

                '#######################
                '#########    Speichern
                '#######################
                oEinAus.DatenSpeichernInDB_EinAus(eAenderArt.Aendern)
            End If

        Catch ex As Exception
            Fehler(ex, "Class_Wertpapier > Kurs_aktualisiert " & vbNewLine & _
            oWP.Bezeichnung.ToString & " " & oWP.ISIN.ToString)
        End Try
    End Sub

End Class
