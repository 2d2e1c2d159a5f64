' Handles the currency and security-type dropdowns of the security form, and pushes changes of
' ISIN, name, security class and security type from the form's oWP into the database for every
' depot holding that security. Each change routine runs only when AufrufAusEinstellungen is set.
' The ISIN and name routines first ask for confirmation. Each routine then finds the affected rows
' through queries keyed by oWP.ID or oWP.ISIN, rewrites them on oDB.Conn, and only afterwards
' updates oWP and the controls. The ISIN, name and type routines finish by writing a line through
' Class_Fehler.SchreibeInFehlerdatei. The name and type routines load each affected contract into
' a Class_Wertpapier or Class_Fondssparen, rebuild its derived texts and save it back.
Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

#Region " Deklarationen / ComboBox Füllen "

#End Region

#Region " Drop downs "

    ''' <summary>
    ''' Takes the code and the rate from the selected currency row. The code reaches oWP, LabelW3
    ''' and the Waehrung_Changed listeners before the KursBrief rate is cast. The dividend is
    ''' recalculated only while Start is false. Any exception is swallowed, so the handler never
    ''' reports a failure.
    ''' </summary>
    Private Sub comzWaehrung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comzWaehrung.SelectedIndexChanged
        Try
            ' Without a selected row the first cast yields Nothing and indexing throws. The
            ' handler then ends with oWP unchanged. A currency whose rate was never fetched keeps
            ' the old rate, but takes its code.
            oWP.waehrungskuerzel = CType(comzWaehrung.SelectedItem, DataRowView)("whrg").ToString
            LabelW3.Text = CType(comzWaehrung.SelectedItem, DataRowView)("whrg").ToString
            ' event feuern
            RaiseEvent Waehrung_Changed(CType(comzWaehrung.SelectedItem, DataRowView)("whrg").ToString)
            ' If KursBrief cannot be cast to Double, the throw happens here, after the code and
            ' the event have already gone out, so the dividend recalculation below is skipped as
            ' well.
            oWP.waehrungskurs = CType(CType(comzWaehrung.SelectedItem, DataRowView)("KursBrief"), Double)
            ' Dividende in Euro umrechnen und Anzeigen
            If Not Start Then DividendeRechnen()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Selects the currency whose code matches WhrgKuerzel, ignoring case and surrounding spaces: "
    ''' usd " becomes "USD" and matches a WHRG of "usd" or "USD". The argument must not be Nothing,
    ''' because ToUpper runs before the Try.
    ''' </summary>
    Public Sub Waehrung_setzen_anhand_Kuerzel(ByVal WhrgKuerzel As String)
        Dim Kuerzel As String = Trim(WhrgKuerzel.ToUpper)
        Dim row As DataRow
        Try
            If Kuerzel = "" Then
                ' An empty or blank code only clears the combo's selected text and skips the
                ' search.
                comzWaehrung.SelectedText = ""
                Return
            End If
            ' Only the first matching row counts. When no row matches, the selection stays as it
            ' was.
            For Each row In DTLaender.Get_DT.Rows
                If row("WHRG").ToString.ToUpper = Kuerzel Then
                    ' The combo is set through the row's ISONum value, not its code. If this
                    ' changes the selection, the SelectedIndexChanged handler above runs.
                    comzWaehrung.SelectedValue = row("ISONum")
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the asset-class button and label only for investment funds whose selected type has
    ''' lon_SGzuo1 = 0 in VNR. AssetErfassungErforderlich records whether asset classes must be
    ''' entered.
    ''' </summary>
    Private Sub comiWPArt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiWPArt.SelectedIndexChanged
        Dim iZahl As Integer
        ' Bei Investmentfonds Assetklassen abfragen.
        If oWP.WPArt1 = WP_ART.Investmentfonds = False Then
            but_Assets.Visible = False
            labelAssetklassen.Visible = False
            AssetErfassungErforderlich = False
            Exit Sub
        End If
        ' Wenn schon Assets erfasst sind, aber der Typ wird nochmal geändert auf Fonds...ohne Asset
        iZahl = CType(comiWPArt.SelectedItem, cSSI).iZahl
        Dim scalarResult As Object = Class_DBCmd.DB_Scalar( _
            "SELECT lon_SGzuo1 from VNR WHERE lon_VNr=" & iZahl.ToString, oDB.Conn)
        ' gucken ob das Resultat numerisch ist...
        If Not IsNothing(scalarResult) AndAlso IsNumeric(scalarResult) Then
            ' Assets buttons anpassen...
            If scalarResult = 0 Then
                but_Assets.Visible = True
                labelAssetklassen.Visible = True
                AssetErfassungErforderlich = True
            Else
                but_Assets.Visible = False
                labelAssetklassen.Visible = False
                AssetErfassungErforderlich = False
            End If
        End If
        ' ausgabe von assets weiter anpassen:
        AssetButtonBeschriftung()
    End Sub

#End Region

#Region " ISIN, WP-Bezeichnung, Art, Sicherheit ändern "

    ''' <summary>
    ''' Changes the ISIN of the current security everywhere it is stored, after the user confirms,
    ''' enters a new ISIN and two count checks pass. The four updates run in one transaction.
    ''' </summary>
    Private Sub but_ISIN_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ISIN_aendern.Click
        ' Outside the settings the button does nothing.
        If AufrufAusEinstellungen = False Then Exit Sub

        Dim Liste As String = ""
        Dim NeueIsin As String = ""
        ' The old ISIN is kept here because oWP.ISIN is overwritten after the update, and the
        ' final message and the log line still need the old value.
        Dim ISINalt As String = oWP.ISIN
        ' Meldung
        If MessageBox.Show("Die ISIN des Wertpapiers wird mit dieser Funktion geändert." & vbCrLf & _
                       "Die Änderung bezieht sich nicht nur auf Wertpapiere in einem Depot," & vbCrLf & _
                       "sondern auf das Wertpapier mit diese ISIN in allen Depots aller Personen bzw. Mandanten." & vbCrLf & vbCrLf & _
                       "Möchten Sie fortfahren?", _
                       "ISIN ändern", _
                       MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then Exit Sub

        ' neuen Namen übergeben
        Using form_neueISIN As New Form_ISIN(oWP.ID, oWP.ISIN)
        ' Result is read after ShowDialog returns. Any value other than eAenderArt.OK skips all
        ' checks and updates.
        form_neueISIN.ShowDialog()

        If form_neueISIN.Result = eAenderArt.OK Then
            ' ISIN aus der Form zuweisen, plus ändern!
            NeueIsin = form_neueISIN.get_ISIN
            Dim scalarResult As Object

            ' ÜBERPRÜFUNG DURCHFÜHREN:
            ' 1. Gibt es nur ein WP mit der ALTEN ISIN?

            scalarResult = Class_DBCmd.DB_Scalar( _
                "SELECT count(*) FROM WP WHERE txt_ISIN='" & Replace(oWP.ISIN, "'", "''") & "'", oDB.Conn)
            ' Zero or one rows with the old ISIN allow the change. Two or more abort with an error
            ' message, and a non-numeric count aborts silently.
            If IsNumeric(scalarResult) Then
                If CInt(scalarResult) > 1 Then
                    MessageBox.Show("Es gibt bereits mehrere Wertpapiere mit der 'alten' ISIN." & _
                                    " Diese Aktion wird abgebrochen. Bitte wenden Sie sich ggf. an den Hersteller des Programms.", _
                                    "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            Else
                ' Anzahl der WP mit der 'ALTEN' ISIN ist nicht numerisch, also dann auf jeden Fall abbrechen!
                Return
            End If

            ' 2. Wird eine ISIN, welche bereits vorhanden ist als Ersatz ausgewählt?
            ' Dann Hinweis, dass es dieses vielleicht als anderes WP im Programm gibt und nach Verwendung dann 2 WP mit gleicher ISIN existieren.
            scalarResult = Class_DBCmd.DB_Scalar( _
                "SELECT count(*) FROM WP WHERE txt_ISIN='" & Replace(NeueIsin, "'", "''") & "'", oDB.Conn)
            ' A count of 0 goes straight on. A count of 1 or more lists the names already using
            ' the new ISIN and asks whether to continue.
            If IsNumeric(scalarResult) Then
                If CInt(scalarResult) > 0 Then
                    ' Wenn es eine Treffermenge gibt, dann die Details dazu auflisten
                    Dim sql As String = "SELECT txt_Bezeichnung FROM WP WHERE txt_ISIN=?"
                    Dim command As New OleDb.OleDbCommand(sql, oDB.Conn)
                    ' OleDb binds "?" placeholders by position, so the name "@ISIN" serves only as
                    ' a label.
                    command.Parameters.AddWithValue("@ISIN", NeueIsin)
                    Try
                        ' The connection is opened only when needed and closed in Finally, so
                        ' reading the list leaves it closed even if the reader fails.
                        If oDB.Conn.State <> ConnectionState.Open Then
                            oDB.Conn.Open()
                        End If
                        Using reader As OleDb.OleDbDataReader = command.ExecuteReader
                            While reader.Read
                                Liste += vbCrLf + reader.Item("txt_Bezeichnung")
                            End While
                        End Using
                    Finally
                        If oDB.Conn.State = ConnectionState.Open Then
                            oDB.Conn.Close()
                        End If
                    End Try
                    Dim fehlerMeldung As String = "Es gibt bereits Wertpapiere mit der neuen ISIN " & NeueIsin & ":" & vbCrLf & _
                    Liste & vbCrLf & vbCrLf & _
                    "Wenn Sie fortsetzen, dann werden in der Wertpapierdatenbank" & vbCrLf & _
                    "2 oder mehr Wertpapiere mit der gleichen ISIN vorhanden sein!" & _
                    "Dies ist normalerweise nicht sinnvoll, aber auch nicht schädlich. Die Wertpapiere werden jedoch nicht zusammengefasst, sondern als eigenständige Wertpapiere behandelt." & vbCrLf & vbCrLf & _
                    "ISIN ändern?"

                    ' Answering No stops here, before any row has been written.
                    If MessageBox.Show(fehlerMeldung, "ISIN ändern", MessageBoxButtons.YesNo, MessageBoxIcon.Error) _
                        = Windows.Forms.DialogResult.No Then
                        Return
                    End If
                End If
            Else
                ' Anzahl der WP mit der 'NeueISIN' ist nicht numerisch, also dann auf jeden Fall abbrechen!
                Return
            End If

            ' Los geht's (ISIN wird geändert!!)
            oDB.Conn.Open()
            ' All four updates share this transaction, so they are committed together or rolled
            ' back together. The connection is opened just before, because BeginTransaction needs
            ' an open connection.
            Dim Trans As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction
            ' Each literal doubles its single quotes, so an ISIN such as AB'1 is written as
            ' 'AB''1'. Besides the master data, the old ISIN is also matched in contract numbers,
            ' account numbers and trades, because those columns hold it too.
            Try
                ' 1. WP-Stammdaten: txt_ISIN
                Class_DBCmd.db_ExecuteNonQuery( _
                    "UPDATE WP SET txt_ISIN='" & Replace(NeueIsin, "'", "''") & "' WHERE txt_ISIN='" & Replace(oWP.ISIN, "'", "''") & "'", oDB.Conn, Trans)
                ' 2. Vertrag-Tabelle: txt_Vertragsnummer
                Class_DBCmd.db_ExecuteNonQuery( _
                    "UPDATE Vertrag SET txt_Vertragsnummer='" & Replace(NeueIsin, "'", "''") & "' WHERE txt_Vertragsnummer='" & Replace(oWP.ISIN, "'", "''") & "'", oDB.Conn, Trans)
                ' 3. VermVerb-Tabelle: txt_KontoNr
                Class_DBCmd.db_ExecuteNonQuery( _
                    "UPDATE VermVerb SET txt_KontoNr='" & Replace(NeueIsin, "'", "''") & "' WHERE txt_KontoNr='" & Replace(oWP.ISIN, "'", "''") & "'", oDB.Conn, Trans)
                ' 4. KaufVerkauf-Tabelle: txt_ISIN
                Class_DBCmd.db_ExecuteNonQuery( _
                    "UPDATE KaufVerkauf SET txt_ISIN='" & Replace(NeueIsin, "'", "''") & "' WHERE txt_ISIN='" & Replace(oWP.ISIN, "'", "''") & "'", oDB.Conn, Trans)

                Trans.Commit()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Catch ex As Exception
                ' On any failure the error is logged with the old and new ISIN and the transaction
                ' is rolled back. The label and oWP keep the old ISIN.
                Class_Fehler.Fehler(ex, "Form Wertpapierdaten > but_ISIN_aendern: " & oWP.ISIN & " > " & NeueIsin)
                Trans.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                Exit Sub
            End Try

            ' Änderung im label anzeigen
            lbl_ISIN.Text = NeueIsin

            ' The security in memory takes the new ISIN only after the commit has succeeded.
            oWP.ISIN = NeueIsin

            ' Hinweis anzeigen.
            MessageBox.Show("Die ISIN " & ISINalt & " wurde geändert in " & NeueIsin & vbCrLf & vbCrLf & _
            "Bitte vergessen Sie nicht, jetzt eventuell auch die Wertpapierkennnummer (WKN) abzuändern!" & _
            vbCrLf & vbCrLf & "Die ISIN wird geändert, auch wenn Sie den Wertpapierdialog mit 'Abbrechen' beenden. ", _
            "ISIN wurde geändert!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Eintrag in Fehlerdatei
            Class_Fehler.SchreibeInFehlerdatei("ISIN geändert: von " & ISINalt & " auf " & NeueIsin)

        End If

        ' The Returns inside the Using block skip these two calls, but the Using block still
        ' disposes the dialog.
        form_neueISIN.Close()
        form_neueISIN.Dispose()
        End Using

    End Sub

    ''' <summary>
    ''' Renames the security in every contract linked to its ID, rebuilding each contract's derived
    ''' names and term texts, then updates the form's field and textbox.
    ''' </summary>
    Private Sub but_WPBezeichnung_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPBezeichnung_aendern.Click

        If AufrufAusEinstellungen = False Then Exit Sub

        Dim NeueBez As String = ""
        Dim AlteBez As String = oWP.Bezeichnung
        ' Meldung
        If MessageBox.Show("Die Bezeichnung des Wertpapiers wird mit dieser Funktion geändert." & vbCrLf &
                           "Die Änderung bezieht sich nicht nur auf Wertpapiere in einem Depot," & vbCrLf & _
                           "sondern auf das Wertpapier (mit dieser ISIN) in allen Depots aller Personen bzw. Mandanten." & vbCrLf & _
                           vbCrLf & _
                           "Möchten Sie fortfahren?", _
                           "Bezeichnung ändern", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then Exit Sub
        ' neuen Namen übergeben
        NeueBez = InputBox("Neue Bezeichnung für das Wertpapier" & vbCrLf & _
                           vbCrLf & _
                           oWP.Bezeichnung & vbCrLf & vbCrLf & _
                           " (max. 50 Stellen)", "Bezeichnung ändern", oWP.Bezeichnung)
        ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both end here
        ' with nothing changed.
        If Trim(NeueBez) = "" Then Exit Sub
        ' Longer names are cut to 50 characters; a 60-character entry keeps its first 50.
        If Len(NeueBez) > 50 Then NeueBez = Strings.Left(NeueBez, 50)
        Dim ofrm As Form_warten = Nothing
        Try
            ' Alle betroffenen Verträge ermitteln...
            Dim ssql As String = " Select Vertrag.ID, Vertrag.lon_VArt FROM (Vertrag INNER JOIN " & _
            " VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID)  WHERE VermVerb.ID__idWP ={Guid {" & Me.oWP.ID.ToString & "}}"
            ' DT-Klasse instanzieren und mit den betroffenen Verträgen füllen:
            Dim dt_Verträge As New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
            ' The query selects every contract whose asset record points to this security's ID, so
            ' the rename reaches all depots. The GUID is embedded as a Jet {Guid {...}} literal.
            dt_Verträge.DT_aus_DB_fuellen(ssql)

            ' Nun Durchlauf und jeden Vertrag ändern:
            Dim oWP As New Class_Wertpapier
            ' From here to End Try, oWP names this local Class_Wertpapier and hides the form's
            ' field, which is reachable only as Me.oWP. Both loader objects are created once and
            ' reloaded for each contract.
            Dim oF_S As New Class_Fondssparen
            ofrm = New Form_warten("bitte warten ..", True)
            ofrm.Show()
            Application.DoEvents()
            ' Only contracts whose VArt starts with 105 are changed. Those starting with 10504 go
            ' through the fund-savings loader and the rest through the securities loader; every
            ' other VArt is skipped.
            For Each row As DataRow In dt_Verträge.Get_DT.Rows
                ' Fondssparen: oF_S , ALLE ANDEREN: oWP 
                ' FONDSSPAREN ODER ANDERE
                If Strings.Left(row("lon_VArt").ToString, 3) = "105" Then
                    If Strings.Left(row("lon_VArt").ToString, 5) = "10504" Then
                        ' Objekt instanzieren:
                        oF_S.Projektdaten_Laden(eAenderArt.Aendern, CType(row("ID"), Guid), Guid.Empty)
                        ' 1. WP-Bezeichnung
                        oF_S.oWP.Bezeichnung = NeueBez
                        ' Res1 = "1" selects the prefix "VL Fondssparen : ", any other value
                        ' "Fondssparen : ". The result is cut to 50, so a 45-character name gives
                        ' "Fondssparen : " plus the first 36 characters.
                        If oF_S.oVermVerb.Res1 = "1" Then
                            ' Vertragsbezeichnung ändern
                            oF_S.oVertrag.Vertragsbezeichnung = Strings.Left("VL Fondssparen : " & NeueBez, 50)
                            ' Verm-Verb-Bezeichnung ebenso:
                            oF_S.oVermVerb.Bezeichnung = oF_S.oVertrag.Vertragsbezeichnung
                        Else
                            ' Vertragsbezeichnung ändern
                            oF_S.oVertrag.Vertragsbezeichnung = Strings.Left("Fondssparen : " & NeueBez, 50)
                            ' Verm-Verb-Bezeichnung ebenso:
                            oF_S.oVermVerb.Bezeichnung = oF_S.oVertrag.Vertragsbezeichnung
                        End If
                        ' zusätzliche trigger beim Fondssparen
                        oF_S.oEinAus_Ertraege.Bezeichnung = Strings.Left("Fondsertrag: " & NeueBez, 50)
                        ' The lock-period text is built from the asset name set just above, so it
                        ' must come after those assignments. Term texts allow 100 characters.
                        oF_S.oTermine.sText = Strings.Left("Ende der VL-Sperrfrist: " & oF_S.oVermVerb.Bezeichnung, 100)
                        ' Objekt Daten Speichern:
                        oF_S.Projektdaten_Speichern(eAenderArt.Aendern)
                    Else
                        ' Objekt instanzieren:
                        oWP.Projektdaten_Laden(eAenderArt.Aendern, CType(row("ID"), Guid), Guid.Empty)
                        ' 1. WP-Bezeichnung
                        oWP.oWP.Bezeichnung = NeueBez
                        ' 2. Vertragsbezeichung
                        If oWP.oWP.WPArt1 > WP_ART.Investmentfonds Then
                            ' Types above Investmentfonds take the bare name. The others are
                            ' prefixed with the contract type, so Vertragsart1 "Aktie" and name
                            ' "XY" give "Aktie: XY".
                            oWP.oVertrag.Vertragsbezeichnung = Strings.Left(NeueBez, 50)
                            ' Verm-Verb-Bezeichnung ebenso:
                            oWP.oVermVerb.Bezeichnung = oWP.oVertrag.Vertragsbezeichnung
                        Else
                            oWP.oVertrag.Vertragsbezeichnung = Strings.Left(oWP.oVertrag.Vertragsart1 & ": " & NeueBez, 50)
                            ' Verm-Verb-Bezeichnung ebenso:
                            oWP.oVermVerb.Bezeichnung = oWP.oVertrag.Vertragsbezeichnung
                        End If
                        ' 3. oEinAus.Bezeichnung wenn Wertpapiere selbst gehalten
                        If oWP.oWP.WPArt1 < 3 Then
                            ' Only types below 3 have their income entry renamed: shares get
                            ' "Dividende: ", investment funds get "Fondsertrag: ", and any other
                            ' type below 3 keeps its income name.
                            If oWP.oWP.WPArt1 = WP_ART.Aktie Then
                                ' hier Änderung für Dividende
                                oWP.oEinAus.Bezeichnung = Strings.Left("Dividende: " & NeueBez, 50)
                            End If
                            If oWP.oWP.WPArt1 = WP_ART.Investmentfonds Then
                                ' hier Änderung für Ertrag
                                oWP.oEinAus.Bezeichnung = Strings.Left("Fondsertrag: " & NeueBez, 50)
                            End If
                        End If
                        ' 4. oTermin   -   oTerminFaellig
                        If oWP.oTermin.Datum > Date.MinValue Then
                            ' Wenn vorhanden ...
                            oWP.oTermin.sText = Strings.Left("Ende der Sperrfrist: " & NeueBez, 100)
                        Else
                            ' Without a lock-period date, the term text is cleared.
                            oWP.oTermin.sText = ""
                        End If
                        ' The due-date text is built from the asset name set above and the
                        ' contract's current ISIN, cut to 100 characters.
                        oWP.oTerminFaellig.sText = Strings.Left("Endfällig:  " & oWP.oVermVerb.Bezeichnung & _
                        " - ISIN: " & oWP.oWP.ISIN, 100)
                        ' und speichern in WP-Datenbank!
                        oWP.Projektdaten_Speichern(eAenderArt.Aendern)
                        ' Interest income is saved in a separate call after the project data.
                        oWP.Zinsertraege_Speichern()
                    End If
                End If
            Next
            ' Objekt oWP ändern und später Übergeben...:
            Me.oWP.Bezeichnung = oWP.oWP.Bezeichnung
            ofrm.Ende()
        Catch ex As Exception
            ' Failures are logged with the old and new names, the wait form and the connection are
            ' closed, and the textbox, the field and the log line are left unchanged.
            Class_Fehler.Fehler(ex, "Form Wertpapierdaten > but_WPBezeichnung_aendern: " & AlteBez & " > " & NeueBez)
            If ofrm IsNot Nothing Then ofrm.Ende()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Exit Sub
        End Try
        ' Textbox Anpassen
        txt_Bezeichnung.Text = Trim(NeueBez)

        ' The local oWP went out of scope with the Try block, so this assigns the form's field.
        ' The field holds the untrimmed, possibly truncated NeueBez, while the textbox shows it
        ' trimmed.
        oWP.Bezeichnung = NeueBez

        ' Hinweis anzeigen.
        MessageBox.Show("Die Bezeichnung " & AlteBez & " wurde geändert in " & NeueBez & vbCrLf & vbCrLf & _
        "Die Bezeichnung wird geändert, auch wenn Sie den Wertpapierdialog mit 'Abbrechen' beenden. ", _
        "Wertpapierbezeichnung wurde geändert!", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Eintrag in Fehlerdatei
        Class_Fehler.SchreibeInFehlerdatei("WP-Bezeichnung geändert: von " & AlteBez & " auf " & NeueBez)

    End Sub

    ''' <summary>
    ''' Funktion: Sicherheitsklasse ändern für das aktuelle WP, und alle depotkonten geführten WP. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Sicherheit_aendern()
        ' Runs only from the settings, and only when comiSicherheit.Tag differs from
        ' l_Sicherheit_alt.
        If AufrufAusEinstellungen = False Then Exit Sub
        If comiSicherheit.Tag = l_Sicherheit_alt Then Exit Sub
        ' Änderung vornehmen...
        Dim sql As String = "Update VermVerb SET byt_Sicherheit=" & _
        oWP.Risiko.ToString & " WHERE ID__idWP={Guid {" & _
        oWP.ID.ToString & "}}"
        ' The value written is oWP.Risiko, so it must already hold the chosen class. This single
        ' UPDATE sets it on every asset record of this security's ID, across all depots.
        Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)
    End Sub

    ''' <summary>
    ''' Funktion: WP-Art, Vertragsart etc. ändern für das aktuelle WP, und alle depotkonten geführten WP. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WPArt_aendern()
        ' Rewrites the security type of every 105 contract linked to this security's ID, with
        ' separate rules for fund-savings contracts and other contracts.
        If AufrufAusEinstellungen = False Then Exit Sub
        ' Leaves at once when comiWPArt.Tag still equals l_WPArt_alt, meaning the type has not
        ' changed.
        If comiWPArt.Tag = l_WPArt_alt Then Exit Sub
        Dim NeueWPArtNr As Long
        Dim NeueWPArtText As String = comiWPArt.Text.Trim
        ' The numeric type comes from oWP.WPArt2 and the text from the combo, so both must already
        ' reflect the new choice before this method is called.
        NeueWPArtNr = oWP.WPArt2
        Dim ofrm As Form_warten = Nothing
        ' Alle betroffenen Verträge ermitteln...
        Try
            Dim ssql As String = " Select Vertrag.ID, Vertrag.lon_VArt, Vertrag.byt_Dialog FROM (Vertrag INNER JOIN " & _
            " VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID)  WHERE VermVerb.ID__idWP ={Guid {" & Me.oWP.ID.ToString & "}}"
            ' DT-Klasse instanzieren und mit den betroffenen Verträgen füllen:
            Dim dt_Verträge As New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
            dt_Verträge.DT_aus_DB_fuellen(ssql)

            ' Nun Durchlauf und jeden Vertrag ändern:
            Dim oWP As New Class_Wertpapier
            Dim oF_S As New Class_Fondssparen
            ofrm = New Form_warten("bitte warten ..", True)
            ofrm.Show()
            Application.DoEvents()
            For Each row As DataRow In dt_Verträge.Get_DT.Rows
                ' Fondssparen: oF_S , alle anderen: oWP 
                ' bei Fondssparen ist auch der VArt betroffen, sonst nur Vertragsbezeichnung
                If Strings.Left(row("lon_VArt").ToString, 3) = "105" Then
                    If Strings.Left(row("lon_VArt").ToString, 5) = "10504" Then
                        ' Zwischenabfrage, ob es ein klassischer FS-Vertrag ist, denn nur DER hat diese Vertragsart.
                        If row("byt_Dialog") <> 15 Then
                            Class_Fehler.Fehler("Form Wertpapierdaten > WPArt_aendern: " & vbCrLf & _
                            "In Vertrag mit VArt 10504* ist byt_Dialog <>15, nämlich: " & row("byt_Dialog").ToString & _
                            " IDV: " & row("ID").ToString)
                            Continue For
                        End If
                        ' Objekt instanzieren:
                        oF_S = New Class_Fondssparen
                        ' Each contract gets a fresh loader object, unlike in the rename routine.
                        oF_S.Projektdaten_Laden(eAenderArt.Aendern, CType(row("ID"), Guid), Guid.Empty)
                        'VEREINFACHUNG: Bei FS-Verträgen in Kl. Fondssparen geht die neue Art 4 iVm der Wertpapierart 3 verloren.
                        Dim FS_WPArtNr As Long = NeueWPArtNr
                        ' Fund-savings contracts replace a 3 in the fifth digit with 4, so 105031
                        ' becomes 105041. A number with fewer than five digits makes Substring
                        ' throw, which ends the whole loop in the Catch.
                        If FS_WPArtNr.ToString.Substring(4, 1) = "3" Then
                            FS_WPArtNr = CLng(FS_WPArtNr.ToString.Remove(4, 1).Insert(4, "4"))
                        End If
                        ' In DB:Vertrag  VArt und Vertragsart1
                        oF_S.oVermVerb.Art = FS_WPArtNr
                        oF_S.oVermVerb.Art2 = NeueWPArtText
                        oF_S.oVertrag.VArt = FS_WPArtNr
                        oF_S.oVertrag.Vertragsart1 = NeueWPArtText
                        ' The name is rebuilt as the new type text plus the security name, cut to
                        ' 50 characters.
                        oF_S.oVertrag.Vertragsbezeichnung = Strings.Left(NeueWPArtText & ": " & oF_S.oWP.Bezeichnung, 50)
                        oF_S.oVermVerb.Bezeichnung = oF_S.oVertrag.Vertragsbezeichnung

                        oF_S.Projektdaten_Speichern(eAenderArt.Aendern)

                    Else
                        ' FONDSSPAREN ODER ANDERE
                        ' Zwischenabfrage, ob es ein klassischer FS-Vertrag ist, denn nur DER hat diese Vertragsart.
                        If row("byt_Dialog") = 15 Then
                            ' A non-10504 contract in the 105 range must not have dialog 15. Such
                            ' a contract is logged and skipped.
                            Class_Fehler.Fehler("Form Wertpapierdaten > WPArt_aendern: " & vbCrLf & _
                            "In Vertrag mit VArt 1050(nicht 4)* ist byt_Dialog = 15, VArt: " & row("lon_VArt").ToString & _
                             " IDV: " & row("ID").ToString)
                            Continue For
                        End If
                        ' Objekt instanzieren:
                        oWP = New Class_Wertpapier
                        oWP.Projektdaten_Laden(eAenderArt.Aendern, CType(row("ID"), Guid), Guid.Empty)
                        ' In DB:Vertrag  VArt und Vertragsart1
                        oWP.oVermVerb.Art = NeueWPArtNr
                        oWP.oVermVerb.Art2 = NeueWPArtText
                        oWP.oVertrag.VArt = NeueWPArtNr
                        oWP.oVertrag.Vertragsart1 = NeueWPArtText
                        ' Above Investmentfonds the contract keeps the bare security name;
                        ' otherwise the new type text is put in front of it.
                        If oWP.oWP.WPArt1 > WP_ART.Investmentfonds Then
                            oWP.oVertrag.Vertragsbezeichnung = Strings.Left(oWP.oWP.Bezeichnung, 50)
                        Else
                            oWP.oVertrag.Vertragsbezeichnung = Strings.Left(NeueWPArtText & ": " & oWP.oWP.Bezeichnung, 50)
                        End If
                        ' VermVerbBezeichnung ändern
                        oWP.oVermVerb.Bezeichnung = oWP.oVertrag.Vertragsbezeichnung
                        ' In Datenbank: WP: WPArt
                        If oWP.oWP.WPArt1 = WP_ART.Aktie Then
                            ' Only shares also store the type text on the security itself, cut to
                            ' 20 characters.
                            oWP.oWP.WPArt = Strings.Left(NeueWPArtText, 20)
                        End If
                        ' JETZT DATENBANKEINTRÄGE FEUERN
                        oWP.Projektdaten_Speichern(eAenderArt.Aendern)
                        oWP.Zinsertraege_Speichern()
                    End If
                End If
            Next

            ofrm.Ende()

        Catch ex As Exception
            ' Errors are logged with the new number and text, the wait form and the connection are
            ' closed, and the final log line is skipped.
            Class_Fehler.Fehler(ex, "Form Wertpapierdaten > but_WPArt_aendern: " & NeueWPArtNr.ToString & " " & NeueWPArtText)
            If ofrm IsNot Nothing Then ofrm.Ende()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Exit Sub
        End Try

        ' Eintrag in Fehlerdatei
        Class_Fehler.SchreibeInFehlerdatei("WP-Art geändert auf: " & NeueWPArtNr.ToString & " " & NeueWPArtText)

    End Sub

    ''' <summary>
    ''' Continues past its checks only when called from the settings and when the date in
    ''' txtdEnddatum.Tag differs from d_enddatum.
    ''' </summary>
    Public Sub Enddatun_aendern()
        If AufrufAusEinstellungen = False Then Exit Sub
        If CType(txtdEnddatum.Tag, Date) = d_enddatum Then Exit Sub
    End Sub

#End Region

End Class
