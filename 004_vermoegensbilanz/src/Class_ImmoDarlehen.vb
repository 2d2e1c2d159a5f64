' Loads, saves, recalculates and reports one real-estate loan contract, held in the public objects
' oVertrag, oVermVerb, oVP, oDetail, oEinAus and the two appointment objects. Projektdaten_Laden
' must run first: it either assigns a fresh contract Guid or reads every object from the database,
' starting from oVertrag, whose key fields point to the others. Projektdaten_Speichern writes all
' objects back in one OleDb transaction, with a write order that depends on the change kind.
' Daten_Aktualisieren and Get_Umsaetze_Unreg both build a repayment plan in oTP from the loaded
' start values. The first copies current values back into the objects in memory; the second turns
' plan rows in a date window into payment rows.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports DevExpress.XtraReports.UI

Public Class Class_ImmoDarlehen
    Implements iVVDaten
    Implements iVVDatenAktualisieren
    Implements iVV_Umsaetze_unreg
    Implements iVVReportDaten

    ''' <summary>
    ''' The objects below are the state shared by every method; they hold data only after
    ''' Projektdaten_Laden has run, or after a caller has filled them for a new contract.
    ''' </summary>
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oVP As New cVertragspartner
    Public oDetail As New cDetailDarlehen
    Public oEinAus As New cEinAus
    Public oTermine1 As New cTermine
    Public oTermine2 As New cTermine
    ''' <summary>
    ''' Replaced by a new plan on each call to Daten_Aktualisieren or Get_Umsaetze_Unreg, so it
    ''' holds whichever plan was built last; Nothing until then.
    ''' </summary>
    Public oTP As Class_TP_Annuitaetendarlehen

    Dim _AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' Key of the contract; set only by Projektdaten_Laden and used by the save method to link the
    ''' contract, income/expense entry and appointments.
    ''' </summary>
    Dim _ID_Vertrag As Guid

    ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get

    End Property

    ''' <summary>
    ''' For eAenderArt.Neu only a new Guid is created and given to oVertrag; all other objects keep
    ''' their defaults until the caller fills them.
    ''' </summary>
    Friend Overloads Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, _
                                                            ByVal ID_Vertrag1 As Guid, _
                                                            ByVal ID_VermVerb1 As Guid)
        Me._AenderArt = AenderArt

        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If


        ' Daten laden
        If AenderArt <> eAenderArt.Neu Then

            ' oVertrag is read first because the keys of the other records (VermVerb,
            ' Vertragspartner, Vertragsdetails) come from its fields.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)
            ' The income/expense key is looked up by contract ID before DatenLesenAusDB_EinAus,
            ' which takes no key argument and so depends on this lookup.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False)
            oEinAus.DatenLesenAusDB_EinAus()
            ' The two appointments are told apart by contract ID plus slot number 1 or 2.
            oTermine1.DatenLesenAusDB(_ID_Vertrag, 1)
            oTermine2.DatenLesenAusDB(_ID_Vertrag, 2)

        End If

    End Sub

    ''' <summary>
    ''' Interface entry point that forwards unchanged to the Friend overload.
    ''' </summary>
    Private Sub iVVDaten_Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, _
                                             ByVal ID_Vertrag1 As Guid, _
                                             ByVal ID_VermVerb1 As Guid) _
                                             Implements iVVDaten.Projektdaten_Laden

        Me.Projektdaten_Laden(AenderArt, ID_Vertrag1, ID_VermVerb1)

    End Sub

    ''' <summary>
    ''' Opens the shared connection oDB.Conn, so it must be closed on entry; an OleDbConnection that
    ''' is already open throws on Open. All writes share one transaction: either every record is
    ''' written or, on any exception, the error is logged, the transaction is rolled back, the
    ''' connection is closed and the exception is rethrown.
    ''' </summary>
    Friend Overloads Sub Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt)

        oDB.Conn.Open()
        Dim tmpTA As OleDbTransaction
        tmpTA = oDB.Conn.BeginTransaction

        Try
            ' For a new contract, VermVerb and Detail are saved before their ID values are copied
            ' into oVertrag, and the contract is saved before EinAus and both appointments receive
            ' its Guid.
            If AenderArt = eAenderArt.Neu Then

                oVermVerb.DatenSpeichernInDB(AenderArt, tmpTA)
                oDetail.DatenSpeichernInDB(AenderArt, tmpTA)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID

                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, tmpTA)
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tmpTA)
                oTermine1.idVertrag = _ID_Vertrag
                oTermine1.DatenSpeichernInDB(AenderArt, tmpTA)
                oTermine2.idVertrag = _ID_Vertrag
                oTermine2.DatenSpeichernInDB(AenderArt, tmpTA)

            End If

            ' On change, only the partner link is refreshed on oVertrag; if the contract is
            ' flagged as deleted, both appointments are marked done before they are saved.
            If AenderArt = eAenderArt.Aendern Then

                oDetail.DatenSpeichernInDB(AenderArt, tmpTA)
                oVermVerb.DatenSpeichernInDB(AenderArt, tmpTA)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, tmpTA)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tmpTA)
                If oVertrag.geloescht Then oTermine1.erledigt = True
                oTermine1.DatenSpeichernInDB(AenderArt, tmpTA)
                If oVertrag.geloescht Then oTermine2.erledigt = True
                oTermine2.DatenSpeichernInDB(AenderArt, tmpTA)

            End If

            ' On delete, an appointment whose memo is blank after Trim is deleted with the
            ' contract. One with text is kept: it is detached by setting an empty Guid, marked
            ' internal and done, and saved as a change. Example: a memo of "   " trims to length 0
            ' and is deleted.
            If AenderArt = eAenderArt.Loeschen Then

                oDetail.DatenSpeichernInDB(AenderArt, tmpTA)
                oVermVerb.DatenSpeichernInDB(AenderArt, tmpTA)
                oVertrag.DatenSpeichernInDB(AenderArt, tmpTA)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tmpTA)

                If Trim(oTermine1.Memo).Length = 0 Then
                    oTermine1.DatenSpeichernInDB(AenderArt, tmpTA)
                Else
                    oTermine1.idVertrag = System.Guid.Empty
                    oTermine1.intern = True
                    oTermine1.erledigt = True
                    oTermine1.DatenSpeichernInDB(eAenderArt.Aendern, tmpTA)
                End If

                If Trim(oTermine2.Memo).Length = 0 Then
                    oTermine2.DatenSpeichernInDB(AenderArt, tmpTA)
                Else
                    oTermine2.idVertrag = System.Guid.Empty
                    oTermine2.intern = True
                    oTermine2.erledigt = True
                    oTermine2.DatenSpeichernInDB(eAenderArt.Aendern, tmpTA)
                End If

            End If

            ' Commit happens only after every write in the chosen branch succeeded; the connection
            ' is closed afterwards.
            tmpTA.Commit()

            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "class_ImmoDarlehen > Projektdaten_Speichern, ID_Vtrg: " & _ID_Vertrag.ToString)
            tmpTA.Rollback()
            If Not oDB.Conn.State = ConnectionState.Closed Then oDB.Conn.Close()
            Throw
        End Try


    End Sub

    Private Sub iVVDaten_Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt) _
                                                    Implements iVVDaten.Projektdaten_Speichern

        Me.Projektdaten_Speichern(AenderArt)

    End Sub

#Region "Tilgungsplan"

    ''' <summary>
    ''' Recalculates at most once per day: Wertdatum is set to today only at the end, after a plan
    ''' was computed. A failed plan therefore leaves Wertdatum unchanged, and the next call tries
    ''' again.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        ' Aktuelle Daten und Konditionen im Vermögensverbindlichkeit übertragen
        Dim dWertdatum As System.DateTime = oVermVerb.Wertdatum
        Dim VerEnde As Date
        Dim dAktWert As Object
        Dim DatumDarlehenwandlung As Object
        Dim AktMonat As Object
        Dim aktWichtigsteZinssatz As Object
        Dim aktWichtigsteRate As Object
        Dim aktWichtigsteMonatsrate As Object
        Dim AenderungAm As Date
        Dim LetzteZinsaenderung As Object

        If dWertdatum = Date.Today.Date Then Exit Sub

        ' The end date depends on the liability type: 301020000 (labelled "Festdarlehen" in the
        ' report) uses the contract end, and 301010000 ("Annuitätendarlehen") uses the day before
        ' the contract start. Any other type leaves VerEnde at the default Date.
        If oVermVerb.Art = 301020000 Then VerEnde = oVertrag.Vertragsende
        If oVermVerb.Art = 301010000 Then VerEnde = oVertrag.Vertragsbeginn.AddDays(-1)

        oTP = New Class_TP_Annuitaetendarlehen

        oTP.StartDaten_uebergeben(oVermVerb.Art, _
                                    oVermVerb.Startwert, _
                                    oDetail.StartAnnuitaet, _
                                    oDetail.StartZinssatz, _
                                    oEinAus.Faellig, _
                                    oEinAus.Intervallallmon, _
                                    oDetail.StartZinsfestBis, _
                                    oVermVerb.ID, _
                                    oVertrag.Vertragsbeginn, _
                                    VerEnde)

        oTP.Tilgungsplan_erstellen()

        ' Without a computed plan, nothing is changed.
        If Not oTP.TP_berechnet Then
            Exit Sub
        End If

        ' All outputs come back as Object by reference; below, each one that is Nothing (or the
        ' default date) leaves the matching field as it was.
        oTP.AktuelleDatenZurueckgeben(dAktWert, _
                           DatumDarlehenwandlung, _
                           AktMonat, _
                           aktWichtigsteZinssatz, _
                           aktWichtigsteRate, _
                           aktWichtigsteMonatsrate, _
                           AenderungAm, _
                           LetzteZinsaenderung)

        If Not IsNothing(dAktWert) Then oVermVerb.WertAktuell = dAktWert

        ' CDate(Nothing) yields the default Date, so an empty result compares equal to Nothing and
        ' is skipped.
        If Not CDate(DatumDarlehenwandlung) = Nothing Then _
           oDetail.ZinsFestBis = DatumDarlehenwandlung

        ' A month interval of 0 is ignored as well as a missing one; the accepted value is
        ' mirrored into oVermVerb so both records agree.
        If Not IsNothing(AktMonat) And AktMonat <> 0 Then
            oEinAus.Intervallallmon = AktMonat
            oVermVerb.Intervall = oEinAus.Intervallallmon
        End If

        ' Interest rate and rate are copied into oDetail/oEinAus first, then mirrored into
        ' oVermVerb.
        If Not IsNothing(aktWichtigsteZinssatz) Then
            oDetail.Zinssatz = aktWichtigsteZinssatz
            oVermVerb.Zinssatz = oDetail.Zinssatz
        End If

        If Not IsNothing(aktWichtigsteRate) Then
            oEinAus.Betrag = aktWichtigsteRate
            oVermVerb.Rate = oEinAus.Betrag
        End If

        ' Stored as a short date string in the current culture's format.
        If Not CDate(LetzteZinsaenderung) = Nothing Then _
           oDetail.vorDarlEnde = CDate(LetzteZinsaenderung).ToShortDateString

        ' Changes stay in memory; they reach the database only through a later
        ' Projektdaten_Speichern call.
        oVermVerb.Wertdatum = Date.Today.Date

        oEinAus.Ab = AenderungAm

    End Sub
#End Region

#Region "Umsätze"

    ''' <summary>
    ''' Appends outgoing payment rows from the repayment plan to DT_Ums; every early Exit Sub leaves
    ''' the table untouched. Owner filter: 0 accepts all; 1 accepts owners 1 or 3; 2 accepts owners
    ''' 2 or 3; 3 accepts owners up to 3; any other value needs an exact match. Example: bInhaber 2
    ''' with owner 3 passes, with owner 1 exits.
    ''' </summary>
    Public Sub Get_Umsaetze_Unreg(ByVal dAb As Date, _
                                    ByVal dBis As Date, _
                                    ByVal bInhaber As Byte, _
                                    ByVal sKontoNr As String, _
                                    ByVal ein1aus2einaus0 As Byte, _
                                    ByVal NurKapitalErtraege As Boolean, _
                                    ByVal MitThesaurierende As Boolean, _
                                    ByRef DT_Ums As DataTable) Implements iVV_Umsaetze_unreg.Get_Umsaetze_Unreg

        Select Case bInhaber
            Case Is = 0
            Case Is = 1
                If Not oVertrag.Vertragseigner = 1 And _
                    Not oVertrag.Vertragseigner = 3 Then Exit Sub
            Case Is = 2
                If Not oVertrag.Vertragseigner = 2 And _
                    Not oVertrag.Vertragseigner = 3 Then Exit Sub
            Case Is = 3
                If oVertrag.Vertragseigner > 3 Then Exit Sub
            Case Else
                If Not oVertrag.Vertragseigner = bInhaber Then Exit Sub
        End Select


        Dim ZinsVerEnde As Date

        ' Fetches the contract number of the contract whose ID is stored in oEinAus.KontoNr; an
        ' empty sKontoNr disables the account filter.
        Dim oKontoNrZAS As Object = Class_DBCmd.DB_Scalar("SELECT txt_Vertragsnummer FROM Vertrag WHERE ID={Guid {" & oEinAus.KontoNr.ToString & "}}", oDB.Conn)
        Dim sKontoNrZAS As String = AusDB(oKontoNrZAS, 5)
        If Not sKontoNr = "" Then
            If Not sKontoNr = sKontoNrZAS Then Exit Sub
        End If

        ' A request for income only (1) adds nothing; rows come only for the other values, and all
        ' of them are outgoing.
        If ein1aus2einaus0 = 1 Then
            '   Einnahme!
        Else

            ' Exits when only capital income is wanted, and exits for entries flagged
            ' thesaurierend unless MitThesaurierende is set.
            If NurKapitalErtraege Then Exit Sub

            If Not MitThesaurierende Then
                If oEinAus.thesaurierend Then Exit Sub
            End If

            ' Same end-date choice by liability type as in Daten_Aktualisieren.
            If oVermVerb.Art = 301020000 Then ZinsVerEnde = Me.oVertrag.Vertragsende
            If oVermVerb.Art = 301010000 Then ZinsVerEnde = Me.oVertrag.Vertragsbeginn.AddDays(-1)

            Me.oTP = New Class_TP_Annuitaetendarlehen

            Me.oTP.StartDaten_uebergeben(Me.oVermVerb.Art, _
                                        Me.oVermVerb.Startwert, _
                                        Me.oDetail.StartAnnuitaet, _
                                        Me.oDetail.StartZinssatz, _
                                        Me.oEinAus.Faellig, _
                                        Me.oEinAus.Intervallallmon, _
                                        Me.oDetail.StartZinsfestBis, _
                                        Me.oVermVerb.ID, _
                                        Me.oVertrag.Vertragsbeginn, _
                                        ZinsVerEnde)

            Me.oTP.Tilgungsplan_erstellen()

            If Not Me.oTP.TP_berechnet Then Exit Sub

            Dim dR1 As DataRow
            Dim i As Integer
            Dim drv As DataRowView

            ' Keeps plan rows whose Datum lies within dAb to dBis, both ends included, and whose
            ' FaelligeRate is set and greater than 0.
            For i = 0 To oTP.GetDV.Count - 1

                drv = oTP.GetDV.Item(i)

                If (drv.Item("Datum") >= dAb AndAlso _
                        drv.Item("Datum") <= dBis) Then


                    If Not IsDBNull(drv.Item("FaelligeRate")) Then
                        If drv.Item("FaelligeRate") > 0 Then

                            dR1 = DT_Ums.NewRow
                            ' Every row gets the same income/expense ID, so rows from one contract
                            ' are told apart only by date and text.
                            dR1.Item("ID") = oEinAus.ID_EA
                            dR1.Item("Datum") = drv.Item("Datum")
                            dR1.Item("EinAus") = False

                            ' The gross amount depends on the plan row type: 11 takes bezZins, 9
                            ' and 10 take FaelligeRate. Any other type still adds the row, but
                            ' with Brutto not set.
                            If drv.Item("Art") = 11 Then
                                dR1.Item("Brutto") = AusDB(drv.Item("bezZins"), 4)
                            ElseIf drv.Item("Art") = 9 Then
                                dR1.Item("Brutto") = AusDB(drv.Item("FaelligeRate"), 4)
                            ElseIf drv.Item("Art") = 10 Then
                                dR1.Item("Brutto") = AusDB(drv.Item("FaelligeRate"), 4)
                            End If

                            dR1.Item("Bezeichnung") = drv.Item("sText")
                            dR1.Item("Vertrag") = oVertrag.Vertragsbezeichnung & " " & oVertrag.Vertragsnummer
                            dR1.Item("Zahlungsart") = ""
                            dR1.Item("Variabel") = False
                            dR1.Item("KontoNr") = sKontoNrZAS
                            dR1.Item("bKat") = oEinAus.bKat
                            dR1.Item("Art") = oEinAus.Art
                            dR1.Item("KI") = oVP.ID
                            dR1.Item("sKI") = oVP.Firma1
                            dR1.Item("Inhaber") = oVertrag.Vertragseigner
                            ' The tax-related columns are always filled with fixed "none" values.
                            dR1.Item("ZASTimmer") = oEinAus.ZASTimmer
                            dR1.Item("jnZAST") = False
                            dR1.Item("pZAST") = 0
                            dR1.Item("QStP") = 0

                            DT_Ums.Rows.Add(dR1)

                        End If
                    End If

                End If

            Next

        End If
    End Sub

    Private Sub NeuenHZUmsatzSchreiben(ByVal Datum As Date, _
                                        ByVal Betrag As Double, _
                                        ByRef DT_Ums As DataTable)

        Dim dR As DataRow = DT_Ums.NewRow

    End Sub

#End Region

#Region "Report"

    ''' <summary>
    ''' Adds exactly one summary row to DT_Report. Its text is built with &lt;b&gt;, &lt;br&gt; and
    ''' &lt;u&gt; tags for the report's formatted text.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) _
                                Implements iVVReportDaten.ReportDatenLesen

        Dim dr As DataRow

        Dim oSicherheit As Class_Sicherheiten

        Dim sb As New System.Text.StringBuilder("", 200)

        Dim Sicherheiten As String = ""

        sb.Append("<b>Immobiliendarlehen</b>  " & FormatNumber(oVermVerb.Startwert, -1))
        sb.Append("<br>")
        ' Drops the last 8 characters of Bezeichnung, so the name must be at least 8 characters
        ' long, or Left receives a negative length and throws. Example: a 20-character name keeps
        ' its first 12.
        sb.Append(Left(oVermVerb.Bezeichnung, (Len(oVermVerb.Bezeichnung) - 8)))
        sb.Append("<br>")

        If oVertrag.VArt = 301020000 Then
            sb.Append("Festdarlehen  bis " & oVertrag.Vertragsende.ToShortDateString)
        End If

        If oVertrag.VArt = 301010000 Then
            sb.Append("Annuitätendarlehen")
        End If

        ' The paid-out amount is shown only when it is below the start value; otherwise only a
        ' line break is added, so the next line starts fresh.
        If oDetail.Ausbezahlt < oVermVerb.Startwert Then
            sb.Append("<br>" & "Ausbezahlt: " & FormatNumber(oDetail.Ausbezahlt, -1) & " EUR   ")
        Else
            sb.Append("<br>")
        End If

        ' Double.MinValue marks a current rate that was never set; the start rate and start
        ' fixed-until date are used then. Date.MinValue prints "variabel". Format "#0.00#" renders
        ' 3.5 as "3.50" and 3.125 as "3.125".
        If Not oDetail.Zinssatz = System.Double.MinValue Then

            sb.Append("Zinssatz:  " & Format(oDetail.Zinssatz, "#0.00#") & "%   " & _
                         IIf(oDetail.ZinsFestBis > Date.MinValue, _
                             "fest bis " & oDetail.ZinsFestBis.ToShortDateString, _
                             "variabel"))
        Else

            sb.Append("Zinssatz:  " & Format(oDetail.StartZinssatz, "#0.00#") & "%   " & _
                         IIf(oDetail.StartZinsfestBis > Date.MinValue, _
                                "fest bis " & oDetail.StartZinsfestBis.ToShortDateString, _
                                "variabel"))

        End If

        ' The bank code is appended only when it is greater than 0.
        sb.Append("<br>Darl. Nr. " & oVertrag.Vertragsnummer & "  " & oVP.Firma1 & _
                        IIf(oVP.BLZ > 0, "  BLZ: " & CStr(oVP.BLZ), ""))

        ' Collateral text is added under its own heading only when the lookup returns a non-empty
        ' string.
        oSicherheit = New Class_Sicherheiten
        Sicherheiten = oSicherheit.Sicherheit_Verbindlichkeit(oVermVerb.ID)
        If Not Sicherheiten = "" Then
            sb.Append("<br><u>Kreditsicherheiten</u>")
            sb.Append(Sicherheiten)
        End If
        oSicherheit = Nothing

        dr = DT_Report.NewRow
        dr.Item("WertAktuell") = oVermVerb.WertAktuell
        dr.Item("Vertragseigner") = oVertrag.Vertragseigner
        dr.Item("Art") = oVertrag.VArt
        dr.Item("txtText") = sb.ToString
        dr.Item("jnVermFord") = oVermVerb.VermFord
        dr.Item("txt_Kategorie") = oVermVerb.Kategorie
        dr.Item("byt_bKategorie") = oVermVerb.bKategorie
        dr.Item("sInhaber") = oPersonen.Get_Name(oVertrag.Vertragseigner)
        ' The boolean VermFord flag selects the German group label for the report.
        dr.Item("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")
        DT_Report.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' Loads the layout file XRDarlehenTP.repx from the application directory, binds the given view
    ''' as data source and sets the header parameter from contract, partner and owner. Mode 1 opens
    ''' the designer, mode 2 a modal preview; any other mode shows nothing. Every branch returns
    ''' vbNullString.
    ''' </summary>
    Public Function Report_Tilgungsplan(ByVal dv As DataView, ByVal b1Admin2Einzel As Byte) As Object

        ' Anzeigen des Tilgungsplans eines Annuitätendarlehens

        Dim strReportvorlage As String
        Dim xr_Tilgungsplan As XtraReport
        Dim oVorschau As Form_Druckvorschau

        Report_Tilgungsplan = Nothing

        strReportvorlage = "XRDarlehenTP.repx"
        xr_Tilgungsplan = New XtraReport
        xr_Tilgungsplan.FilterString = ""
        xr_Tilgungsplan.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, strReportvorlage))
        xr_Tilgungsplan.DataSource = dv
        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, strReportvorlage), True)

        Class_Report.StandardReportParameter(xr_Tilgungsplan)
        Class_Report.SetTextWatermarkInDemoversion(xr_Tilgungsplan)

        ' Header befüllen
        xr_Tilgungsplan.Parameters("ParDarlehen").Value = "Darl.Nr. " & oVertrag.Vertragsnummer & "  bei " & oVP.Firma1 & "  -  " & oPersonen.Get_Name(oVertrag.Vertragseigner)

        ' Vorschau bzw Designer
        Select Case b1Admin2Einzel

            Case 1
                xr_Tilgungsplan.ShowDesignerDialog()
                Report_Tilgungsplan = vbNullString
            Case 2
                xr_Tilgungsplan.ShowPreviewMarginLines = False

                ' The preview form is closed and disposed after the modal dialog returns, and the
                ' report is disposed with it.
                oVorschau = New Form_Druckvorschau(xr_Tilgungsplan, True, False)

                oVorschau.ShowDialog()
                oVorschau.Close()
                oVorschau.Dispose()
                xr_Tilgungsplan.Dispose()

                Report_Tilgungsplan = vbNullString
            Case Else
                Report_Tilgungsplan = vbNullString
        End Select


    End Function
#End Region

End Class
