' Loads a cash holding record into oVermVerb, saves it through an OleDb transaction on the shared
' connection oDB.Conn, records a new balance, and adds a report row for it.
' Neuen_Kontostand_speichern chains the other two methods: Projektdaten_Laden reads the record by
' ID, the balance and value date are set (converted when Whrg is non-zero), and
' Projektdaten_Speichern writes it back with Aendern. ReportdatenLesen only reads whatever
' oVermVerb holds at that moment, so a load or new entry must come first.
Imports System.Data.OleDb

Public Class Class_Bargeld
    Implements iVVDaten, iVVReportDaten

    ''' <summary>
    ''' Shared record that load, save and report all work on; it is never replaced, only refilled.
    ''' </summary>
    Friend oVermVerb As New cVermVerb
    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As Guid = Guid.Empty

#Region "Projektdaten"
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        Me._AenderArt = AenderArt

        ' For Neu nothing is read, so oVermVerb keeps the values already set on it; otherwise the
        ' ID is assigned before the read.
        If Not AenderArt = M_Prog.eAenderArt.Neu Then
            oVermVerb.ID = ID_VermVerb1
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
        End If
    End Sub

    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        'Allgemeine Daten speichern
        oDB.Conn.Open()
        ' The transaction begins only after Open; an AenderArt other than Neu, Aendern or Loeschen
        ' commits without writing anything.
        Dim oTrans As OleDbTransaction = oDB.Conn.BeginTransaction
        Try
            If AenderArt = eAenderArt.Neu Then
                oVermVerb.DatenSpeichernInDB(AenderArt, oTrans)
            End If
            If AenderArt = eAenderArt.Aendern Then
                oVermVerb.DatenSpeichernInDB(AenderArt, oTrans)
            End If
            If AenderArt = eAenderArt.Loeschen Then
                oVermVerb.DatenSpeichernInDB(AenderArt, oTrans)
            End If
            oTrans.Commit()

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
        Catch ex As Exception
            ' The error is reported before the rollback, and the connection is closed on this path
            ' as well as on success.
            Class_Fehler.Fehler(ex, "class Bargeld > LV_Projektdaten_Speichern")
            oTrans.Rollback()
            'connection wieder schließen
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
        End Try
    End Sub 'Projektdaten_Speichern

    ''' <summary>
    ''' Guid.Empty is passed as the contract ID because Projektdaten_Laden only uses the record ID.
    ''' </summary>
    Public Sub Neuen_Kontostand_speichern(ByVal IDV As Guid, ByVal Kontostand As Double, ByVal Datum As Date)
        Dim Kurs As Double = 0

        'objekt laden
        Projektdaten_Laden(M_Prog.eAenderArt.Aendern, Guid.Empty, IDV)

        'Wert aktuell,wertdatum,wertaktuell_whrg umrechnen
        If oVermVerb.Whrg = 0 Then
            ' With Whrg 0 the balance is stored as is, and WertAktuell_WHRG is left unchanged.
            oVermVerb.WertAktuell = Kontostand
        Else
            'Währungskurse lesen
            Dim r As Object = Class_DBCmd.DB_Scalar("SELECT KursBrief FROM Laender WHERE isoNum=" & oVermVerb.Whrg.ToString, oDB.Conn)
            If IsNumeric(r) Then
                Kurs = CType(r, Double)
            Else
                Class_Fehler.Fehler("Währungskurs kann nicht ermittelt werden (IDV: " & IDV.ToString & ")")
                Exit Sub
            End If

            'umrechnen
            oVermVerb.WertAktuell_WHRG = Kontostand
            ' The entered amount is kept in WertAktuell_WHRG and its WaehrungToEuro conversion
            ' with KursBrief goes into WertAktuell.
            oVermVerb.WertAktuell = Class_KfmRechnen.WaehrungToEuro(Kontostand, Kurs)
        End If
        oVermVerb.Wertdatum = Datum
        Projektdaten_Speichern(M_Prog.eAenderArt.Aendern)
    End Sub
#End Region

#Region "Report"
    ''' <summary>
    ''' Appends exactly one row built from the currently loaded oVermVerb; the text column is the
    ''' bold heading plus Bezeichnung.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim sText As New Text.StringBuilder("", 200)

        sText.Append("<b>Bargeld</b><br>")
        sText.Append(oVermVerb.Bezeichnung)

        Dim oDataRow As DataRow = DT_Report.NewRow
        oDataRow.Item("WertAktuell") = oVermVerb.WertAktuell
        oDataRow.Item("Vertragseigner") = oVermVerb.Eigentuemer
        oDataRow.Item("Art") = oVermVerb.Art
        oDataRow.Item("txtText") = sText.ToString
        oDataRow.Item("jnVermFord") = oVermVerb.VermFord
        oDataRow.Item("txt_Kategorie") = oVermVerb.Kategorie
        oDataRow.Item("byt_bKategorie") = oVermVerb.bKategorie
        oDataRow.Item("sInhaber") = oPersonen.Get_Name(oVermVerb.Eigentuemer)
        ' True gives "Vermögen", False gives "Verbindlichkeiten".
        oDataRow.Item("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(oDataRow)
    End Sub
#End Region

End Class
