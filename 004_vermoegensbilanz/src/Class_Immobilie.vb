' Keeps one property asset (a VermVerb row plus its DetailImmobilie row) in public objects and,
' when its type code starts with "20202", also the linked contract, contract partner,
' income/expense link and two appointment sets. Projektdaten_Laden fills these shared objects from
' the database, and Projektdaten_Speichern later writes them all in one OleDb transaction, so a
' change or delete needs a load first. Wert_Aktualisiert splits the current value into owner
' shares, and Daten_Aktualisieren moves a recurring payment's start date past today.
' ErmittleRendite computes a yield from income and expense sums and stores it. ReportdatenLesen
' builds one HTML-formatted row for the yield report from the loaded objects.
Imports ADODB
Public Class Class_Immobilie
    Implements iVVDaten
    Implements iVVDatenAktualisieren
    Implements iVV_WertAktualisiert
    Implements iVVReportDaten

#Region " Deklarationen "
    'Globale Instanzen der Klassen cVertrag und cVermVerb
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    ''' <summary>
    ''' The partner, income/expense link, property details and the two appointment sets are filled
    ''' by Projektdaten_Laden or by the UI, and Projektdaten_Speichern copies IDs between them.
    ''' </summary>
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus
    Public oDetailImmo As New cDetailImmobilie
    Public oTermine1 As New cTermine
    Public oTermine2 As New cTermine

    ''' <summary>
    ''' Holds the mode passed to the last Projektdaten_Laden call.
    ''' </summary>
    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As Guid
    ''' <summary>
    ''' Set only when the DetailImmobilie lookup finds a row; otherwise it keeps its earlier value,
    ''' which starts as Guid.Empty.
    ''' </summary>
    Private _ID_Details As Guid = Guid.Empty
    Private Erbbaurcht As Boolean = False
#End Region
    Public ReadOnly Property ID_Vertrag As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property
    Public ReadOnly Property Get_Erbbaurecht As Boolean
        Get
            Return Erbbaurcht
        End Get
    End Property

#Region " Daten laden oder neuen Datensatz vorbereiten "
    ''' <summary>
    ''' For Neu nothing is read and the objects stay empty for the UI to fill. Otherwise the
    ''' VermVerb row is loaded, then its detail row is found by the VermVerb ID. For the "20202"
    ''' type prefix the chain continues in dependency order: the contract found by VermVerb ID, its
    ''' partner taken from the contract, the income/expense link and both appointment sets found by
    ''' contract ID.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden

        Dim WertObject As Object
        _AenderArt = AenderArt

        'Neue Einträge speichern
        If AenderArt = eAenderArt.Neu Then
            'Hier nichts weiter tun. Neuer neuer Datensatz wird in Projektdaten_Speichern angelegt.
        Else
            'Datensatz öffnen
            oVermVerb.ID = ID_VermVerb1

            'Vermögensverbindlichkeit laden
            If AenderArt <> eAenderArt.Neu Then
                oVermVerb.DatenLesenAusDB(oVermVerb.ID)
                'ID_Details ermitteln
                WertObject = DB_Scalar("SELECT ID FROM DetailImmobilie WHERE ID__VermVerb = {Guid {" & oVermVerb.ID.ToString & "}}", M_Prog.oDB.Conn)
                ' DB_Scalar can give Nothing or DBNull when no row matches; both cases only report
                ' through Fehler, and loading continues with the current _ID_Details.
                If Not WertObject Is Nothing Then
                    If Not IsDBNull(WertObject) Then
                        _ID_Details = CType(WertObject, Guid)
                    Else
                        Fehler("Datensatz von Immobilie nicht gefunden. Class_IM > Projektdaten_laden")
                    End If
                Else
                    Fehler("Datensatz von Immobilie nicht gefunden. Class_IM > Projektdaten_laden")
                End If
                'Immobiliendaten einlesen
                oDetailImmo.DatenLesenAusDB(_ID_Details)

                'Bei Erbbaurecht ID_Vertrag ermitteln
                If oVermVerb.Art.ToString.StartsWith("20202") Then
                    ' The contract is located through its back-reference to the VermVerb ID, which
                    ' Projektdaten_Speichern sets when it creates the contract.
                    WertObject = DB_Scalar("SELECT ID FROM Vertrag WHERE ID__VermVerb = {Guid {" & oVermVerb.ID.ToString & "}}", M_Prog.oDB.Conn)
                    If Not WertObject Is Nothing Then
                        If Not IsDBNull(WertObject) Then
                            _ID_Vertrag = CType(WertObject, Guid)
                        Else
                            Fehler("Datensatz von Vertrag nicht gefunden. Class_IM > Projektdaten_laden")
                        End If
                    Else
                        Fehler("Datensatz von Vertrag nicht gefunden. Class_IM > Projektdaten_laden")
                    End If
                    'Vertrag laden
                    oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
                    'Vertragspartner laden
                    oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
                    'Einnahme-Ausgaben
                    oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False)
                    ' Needs the EA ID found on the previous line before it can read the row.
                    oEinAus.DatenLesenAusDB_EinAus()
                    'Termine laden
                    oTermine1.DatenLesenAusDB(_ID_Vertrag, 1)
                    ' The second argument picks which of the two appointment sets is read, and the
                    ' same numbers apply in each set's own load.
                    oTermine2.DatenLesenAusDB(_ID_Vertrag, 2)
                End If
            End If
        End If
    End Sub
#End Region

#Region " Daten in DB schreiben "
    ''' <summary>
    ''' Every save below gets the same transaction, so the asset, details, contract, links and
    ''' appointments commit or roll back together. On failure the error is shown through Fehler and
    ''' the transaction is rolled back, and the caller gets no exception.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim Trans As OleDb.OleDbTransaction
        M_Prog.oDB.Conn.Open()
        Trans = M_Prog.oDB.Conn.BeginTransaction()
        Try
            'Neue Einträge speichern
            If AenderArt = eAenderArt.Neu Then
                ' For a new record the VermVerb row is saved first so that its ID exists before it
                ' is written into the detail row, the contract and the income/expense link.
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oDetailImmo.VermVerb = oVermVerb.ID
                oDetailImmo.DatenSpeichernInDB(AenderArt, Trans)
                If oVermVerb.Art.ToString.StartsWith("20202") Then
                    oVertrag.Vertragspartner = oVP.ID
                    oVertrag.VermVerb = oVermVerb.ID
                    ' The contract stores IDs of the partner, the asset and the detail row, so
                    ' those three must already be saved or loaded.
                    oVertrag.Vertragsdetails = oDetailImmo.ID
                    oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                    'Einnahme-Ausgabe-Beziehung VermVerb-Vertragdaten speichern
                    oEinAus.ID_Vertrag = oVertrag.ID
                    ' The contract ID exists only after its save; it is kept here and copied into
                    ' both appointment sets before they are saved.
                    _ID_Vertrag = oVertrag.ID
                    oEinAus.ID_LV_VermVerb = oVermVerb.ID
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
                    'Termine speichern
                    oTermine1.idVertrag() = _ID_Vertrag
                    oTermine1.DatenSpeichernInDB(AenderArt, Trans)
                    oTermine2.idVertrag() = _ID_Vertrag
                    oTermine2.DatenSpeichernInDB(AenderArt, Trans)
                End If
            End If

            'Aenderungen speichern 
            If AenderArt = eAenderArt.Aendern Then
                oDetailImmo.DatenSpeichernInDB(AenderArt, Trans)
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                If oVermVerb.Art.ToString.StartsWith("20202") Then
                    oVertrag.Vertragspartner = oVP.ID
                    oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
                    ' When the contract is flagged as deleted, its appointments are marked done
                    ' and are still saved under the same mode.
                    If oVertrag.geloescht Then oTermine1.erledigt = True
                    oTermine1.DatenSpeichernInDB(AenderArt, Trans)
                    If oVertrag.geloescht Then oTermine2.erledigt = True
                    oTermine2.DatenSpeichernInDB(AenderArt, Trans)
                End If
            End If

            'Loeschen
            If AenderArt = eAenderArt.Loeschen Then
                oDetailImmo.DatenSpeichernInDB(AenderArt, Trans)
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                If oVermVerb.Art.ToString.StartsWith("20202") Then
                    oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
                    ' An appointment with no memo text is deleted along with the contract. One
                    ' that carries a memo is kept: it is unlinked from the contract, marked
                    ' internal and done, and saved as LoescheIntern.
                    If Trim(oTermine1.Memo).Length = 0 Then
                        oTermine1.DatenSpeichernInDB(AenderArt, Trans)
                    Else
                        oTermine1.idVertrag = Guid.Empty
                        oTermine1.intern = True
                        oTermine1.erledigt = True
                        oTermine1.DatenSpeichernInDB(eAenderArt.LoescheIntern, Trans)
                    End If
                    If Trim(oTermine2.Memo).Length = 0 Then
                        oTermine2.DatenSpeichernInDB(AenderArt, Trans)
                    Else
                        oTermine2.idVertrag = Guid.Empty
                        oTermine2.intern = True
                        oTermine2.erledigt = True
                        oTermine2.DatenSpeichernInDB(eAenderArt.LoescheIntern, Trans)
                    End If
                End If
            End If
            Trans.Commit()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
        Catch ex As Exception
            Fehler(ex, "class Immo > Projektdaten_Speichern")
            Trans.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try
    End Sub
#End Region

#Region " Daten aktualisieren "
    ''' <summary>
    ''' Only contracts whose type starts with "20202" are updated. The start date moves forward by
    ''' whole intervals until it lies after today. Example: a start seven months back with
    ''' DynIntervall 3 gives start+3, start+6 and then start+9 months, and the loop stops at the
    ''' first date past today. A start equal to today still moves forward once.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren

        If oVertrag.VArt.ToString.StartsWith("20202") Then
            With oEinAus
                'Enddatum von Dauerauftraegen aktualisieren:
                If (.Dynstart <> Nothing) And (.Dynstart <= Today.Date) Then
                    Dim Startdatum As Date
                    Dim neuesDatum As Date
                    neuesDatum = .Dynstart
                    Startdatum = .Dynstart
                    Dim Anzahlmonate As Integer = 1
                    Do
                        ' Each pass adds a multiple of the interval to the original start instead
                        ' of the previous result, so no rounding from month-end dates builds up
                        ' across steps.
                        neuesDatum = Startdatum.AddMonths(.DynIntervall * Anzahlmonate)
                        Anzahlmonate += 1
                    Loop Until neuesDatum > Today.Date
                    .Dynstart = neuesDatum
                End If
            End With
        End If
    End Sub
#End Region

#Region " Wert aktualisieren "
    ''' <summary>
    ''' Example: WertAktuell 250000 and Anteil1 60 give Wert1 = 150000.00. Anteil2 is treated the
    ''' same way, and Wert2 becomes 0 only when Anteil2 is not above Double.MinValue.
    ''' </summary>
    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert
        With oVermVerb
            .Wert1 = Math.Round(CDbl(.WertAktuell * .Anteil1 / 100), 2)
            If .Anteil2 > Double.MinValue Then
                .Wert2 = Math.Round(CDbl(.WertAktuell * .Anteil2 / 100), 2)
            Else
                .Wert2 = 0
            End If
        End With
    End Sub
#End Region

#Region " Rendite des Wertpapiere ermitteln "
    ''' <summary>
    ''' Yield = (yearly income − yearly expenses) × 100 / the asset's start value, rounded to two
    ''' places. Example: income 12000, expenses 3000, start value 300000 give 3.00. The result is
    ''' written to both yield columns of the VermVerb row, and the computed number is returned even
    ''' when NULL is written.
    ''' </summary>
    Public Function ErmittleRendite(ByVal ID_VermVerb2 As Guid) As Double
        Dim EinnahmeBetrag As Double = 0.0
        Dim AusgabeBetrag As Double = 0.0
        Dim WertObject As Object
        Dim sSQL As String
        Dim sRendite As String
        Dim dblRendite As Double = 0.0
        Dim dblWert As Double = 0.0
        Dim LV_VermVerb_Art As String = ""

        Dim dblPreisAktuell As Double = 0.0

        'Summe der Einnahmen berechnen
        sRendite = ""
        sSQL = "SELECT Sum(EinAus.wae_jahrBetrag)"
        sSQL = sSQL & " FROM EinAus"
        sSQL = sSQL & " WHERE EinAus.ID__LV_VermVerb = {Guid {" & ID_VermVerb2.ToString & "}} "
        sSQL = sSQL & " AND EinAus.JN__EINAUS = True"
        WertObject = DB_Scalar(sSQL, oDB.Conn)
        ' Sum returns NULL when there are no matching rows; IsNumeric rejects that, so the amount
        ' stays 0.
        If IsNumeric(WertObject) Then
            EinnahmeBetrag = CDbl(WertObject)
        End If

        'Summe der Ausgaben berechnen
        sSQL = "SELECT Sum(EinAus.wae_jahrBetrag) "
        sSQL = sSQL & " FROM EinAus "
        sSQL = sSQL & " WHERE EinAus.ID__LV_VermVerb = {Guid {" & ID_VermVerb2.ToString & "}} "
        sSQL = sSQL & " AND EinAus.JN__EINAUS = False"
        WertObject = DB_Scalar(sSQL, oDB.Conn)
        If IsNumeric(WertObject) Then
            AusgabeBetrag = CDbl(WertObject)
        End If

        'Startbetrag
        sSQL = "SELECT wae_Startwert "
        sSQL = sSQL & " FROM VermVerb "
        sSQL = sSQL & " WHERE ID = {Guid {" & ID_VermVerb2.ToString & "}} "
        WertObject = DB_Scalar(sSQL, oDB.Conn)
        If IsNumeric(WertObject) Then
            dblPreisAktuell = CDbl(WertObject)
        End If

        'Rendite ermittlen
        Try
            ' A zero start value would divide by zero, so NULL is stored and 0 is returned.
            If dblPreisAktuell <> 0 Then
                dblWert = (EinnahmeBetrag - AusgabeBetrag) * 100 / dblPreisAktuell
                dblWert = Math.Round(dblWert, 2)
                ' The number is put straight into the SQL text, and a culture that uses a comma as
                ' the decimal separator would break the statement, so the comma becomes a dot.
                sRendite = dblWert.ToString.Replace(",", ".")
                ' A yield of exactly zero is stored as NULL, not 0.
                If dblWert = 0 Then sRendite = "NULL"
            Else
                sRendite = "NULL"
            End If
        Catch ex As Exception
            sRendite = "NULL"
        End Try

        sSQL = "SELECT lon_Art "
        sSQL = sSQL & " FROM VermVerb "
        sSQL = sSQL & " WHERE ID = {Guid {" & ID_VermVerb2.ToString & "}} "
        WertObject = DB_Scalar(sSQL, oDB.Conn)
        ' The type code is read as a string only when the column value is numeric; otherwise it
        ' stays empty and the prefix tests below do not match.
        If IsNumeric(WertObject) Then
            LV_VermVerb_Art = WertObject.ToString
        End If

        If LV_VermVerb_Art.StartsWith("2020101") Or LV_VermVerb_Art.StartsWith("2020201") Then 'Dann ist bereits ein neuer Rendite-Wert beim Aktualisieren des Preises eingegeben worden
            sRendite = "NULL"
        End If

        sSQL = "Update VermVerb " _
        & " SET dbl_RenditeAktuell = " & sRendite _
        & ", dbl_Rendite = " & sRendite _
        & " WHERE ID = {Guid {" & ID_VermVerb2.ToString & "}} "

        WertObject = db_ExecuteNonQuery(sSQL, oDB.Conn)
        ' Zero affected rows means no VermVerb row had this ID; this is shown to the user and the
        ' computed value is still returned.
        If CInt(WertObject) = 0 Then
            MessageBox.Show("Datensatz wurde nicht geändert.", "Fehler in Class_IMMO > ErmittleRendite")
        End If
        Return dblWert
    End Function
#End Region

#Region " losen Verbindungen loeschen "
    ''' <summary>
    ''' Income/expense rows that point at this asset are not deleted; their link is reset to
    ''' Guid.Empty. Uses the ID of the currently loaded oVermVerb, and errors go to Fehler.
    ''' </summary>
    Public Sub LoseVerbindungenLoeschen()
        Try
            'EinAus
            Dim Anzahl As Integer
            Dim StrSQL As String = "Update EinAus Set ID__LV_VermVerb={Guid {" & Guid.Empty.ToString & "}} Where ID__LV_VermVerb={Guid {" & oVermVerb.ID.ToString & "}}"
            Anzahl = db_ExecuteNonQuery(StrSQL, oDB.Conn)
        Catch ex As Exception
            Fehler(ex, "Class_Immo > LoseVerbindungenLoeschen")
        End Try
    End Sub
#End Region
#Region " Daten für Rendite-Report einlesen "
    ''' <summary>
    ''' Builds one HTML-formatted text block (name, type and use labels, address, ground-lease
    ''' details, value and shares, land register, securities) and adds it as a new row in DT_Report.
    ''' Inhaber picks which owner's value goes into WertAktuell when two owners share the asset.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal Inhaber As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim S As New System.Text.StringBuilder("", 200)
        Dim byt_b As Byte

        S.Append("<b>" & oVermVerb.Bezeichnung & "</b>")
        ' Characters 6–7 and 8–9 of the type code are read as numbers for the two Listen lookups.
        ' Example: if those characters are "03" and "12", byt_a is 3 (use) and byt_b is 12 (kind).
        ' Convert.ToByte throws if they are not digits.
        Dim byt_a As Byte = Convert.ToByte(Mid(oVermVerb.Art, 6, 2))
        byt_b = Convert.ToByte(Mid(oVermVerb.Art, 8, 2))
        Dim oTEXT = DB_Scalar("SELECT txt_Text FROM Listen WHERE txt_Kategorie ='ImmoArt' AND lon_IdentNr=" & byt_b.ToString, oDB.Conn)
        ' A missing list entry gives an empty label, so the separator is still written with no
        ' text after it.
        Dim Kategorie As String = CType(If(oTEXT Is Nothing, "", oTEXT.ToString), String)
        S.Append("<br>" & Kategorie)

        oTEXT = DB_Scalar("SELECT txt_Text FROM Listen WHERE txt_Kategorie ='ImmoNutzung' AND lon_IdentNr=" & byt_a.ToString, oDB.Conn)
        Kategorie = CType(If(oTEXT Is Nothing, "", oTEXT.ToString), String)
        S.Append(", " & Kategorie)

        'Damit bei Immo aus Interne ID kein Blindzeile auftaucht.
        If oDetailImmo.Adresse.Trim <> "" Then
            S.Append("<br>" & oDetailImmo.Adresse)
        End If

        If oVermVerb.Art.ToString.StartsWith("20202") Then
            S.Append("<br>" & "Erbbaurecht")
            S.Append("  " & "Eigentümer: " & oVP.Firma1)
            ' The contract end date is formatted with the current culture's short date pattern.
            S.Append("  " & "Heimfall: " & oVertrag.Vertragsende.ToShortDateString)
        End If

        'Inhaber vermerken:
        S.Append("<br>" & "Verkehrswert: " & FormatNumber(oVermVerb.WertAktuell))
        ' Owner code 3 lists both persons with their shares; any other code lists just that one
        ' person with Anteil1 and Wert1.
        If oVermVerb.Eigentuemer = 3 Then
            S.Append("<br>" & "Eigentumsanteile: " & oPersonen.Get_Name(1) & ": " & oVermVerb.Anteil1.ToString & "%  " & FormatNumber(oVermVerb.Wert1))
            S.Append(", " & " " & oPersonen.Get_Name(2) & ": " & oVermVerb.Anteil2.ToString & "%  " & FormatNumber(oVermVerb.Wert2))
        Else
            S.Append("<br>" & "Eigentumsanteil: " & oPersonen.Get_Name(oVermVerb.Eigentuemer) & ": " & oVermVerb.Anteil1.ToString & "%  " & FormatNumber(oVermVerb.Wert1))
        End If

        'Grundbuch
        S.Append("<br>" & "<u>" & "Grundbuch:" & "</u>  " & oDetailImmo.GBDaten.Replace("  ", " "))

        'Neu: Vollstreckungen anhaengen:
        Dim oSicherheit As New Class_Sicherheiten
        ' The text returned by Class_Sicherheiten for this VermVerb ID is appended directly to the
        ' report text.
        S.Append(oSicherheit.SicherheitenImmo(oVermVerb.ID))
        oSicherheit = Nothing
        Dim NewRow As DataRow = DT_Report.NewRow

        'Wert der aktuellen Person (Nur für Kundenansicht) neu: 13.06.08
        If oVermVerb.Eigentuemer = 3 Then
            ' For joint ownership, Inhaber 1 or 2 reports that person's share and 0 or 3 reports
            ' the sum. Any other value leaves WertAktuell unset in the new row.
            Select Case Inhaber
                Case 1
                    NewRow("WertAktuell") = oVermVerb.Wert1
                Case 2
                    NewRow("WertAktuell") = oVermVerb.Wert2
                Case 0, 3
                    NewRow("WertAktuell") = oVermVerb.Wert1 + oVermVerb.Wert2
                Case Else
            End Select
        Else
            NewRow("WertAktuell") = oVermVerb.Wert1
        End If

        NewRow("Vertragseigner") = oVermVerb.Eigentuemer
        NewRow("Art") = oVermVerb.Art
        NewRow("txtText") = S.ToString
        NewRow("jnVermFord") = oVermVerb.VermFord
        NewRow("txt_Kategorie") = oVermVerb.Kategorie
        NewRow("byt_bKategorie") = oVermVerb.bKategorie
        NewRow("sInhaber") = oPersonen.Get_Name(oVermVerb.Eigentuemer)
        ' The VermFord flag chooses between the assets and liabilities labels for the report
        ' grouping.
        NewRow("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")
        DT_Report.Rows.Add(NewRow)
    End Sub
#End Region
End Class
