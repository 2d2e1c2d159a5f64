Imports ADODB
Public Class Form_WPNeu
    Friend byteResult As Byte = 0
    Public ID_Depot As Guid
    Public ID_WP As Guid
    Public ID_Vertrag As Guid
    Public ISIN As String = ""
    Private Kategorie As String
    Private Absender As eAbsender
    Private Art As String
    ' Wertpapierdatenabanken
    Private oWpDb_Aktien As Class_WP_XETRA_DB               ' Öffnen der Datenbank für Aktien
    Private oWpDb_Fonds As Class_WP_FONDS_DB                ' Öffnen der Datenbank für Fonds
    Private Art13Anl14Akt18Fon As Byte
    ''' <summary>
    ''' Prüfung der Eingabe im Feld ISIN
    ''' </summary>
    Private Sub txt_ISIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_ISIN.Validating
        Dim oPruef As New Class_Pruefziffern

        ' The trimmed text is written back so later queries see it without blanks. An empty field
        ' skips the check so the user can clear it.
        txt_ISIN.Text = Trim(txt_ISIN.Text)
        If txt_ISIN.Text <> "" Then
            If oPruef.isISINok(txt_ISIN.Text) = False Then
                MessageBox.Show("ungültige ISIN" & vbNewLine & vbNewLine & _
                                "Geben Sie eine richtige ISIN ein oder löschen Sie das Feld.", "ISIN", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Cancelling keeps the focus in the field until the ISIN is valid or removed.
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Usersteuerelement Datenladen bei Neuanlage 
    ''' </summary>
    Private Sub Neuanlage_DatenLaden()
        Dim Aktion As Byte = 0
        Dim lID_Vertrag As Guid
        Dim lID_WP As Guid

        ' The IDs come back through ByRef locals and are copied into the public fields that the
        ' caller reads.
        Call NeuWP_AktionWahl(Aktion, lID_Vertrag, lID_WP)
        ID_Vertrag = lID_Vertrag
        ID_WP = lID_WP
        ' Aktion 5 (reactivated contract) ends as byteResult 4, the same as an existing entry.
        ' Aktion 0 matches no case and leaves byteResult unchanged.
        Select Case Aktion
            Case 1
                byteResult = 1
            Case 2
                byteResult = 2
            Case 3
                byteResult = 3
            Case 4
                MessageBox.Show("Das Wertpapier wurde bereits in diesem Depot angelegt." & vbNewLine & _
                                "Es wird geladen...", "Neuanlage")
                byteResult = 4
            Case 5
                MessageBox.Show("Das Wertpapier war bereits in diesem Depot vorhanden, wurde jedoch 'ausgebucht'." & vbNewLine & _
                                "Die Daten werden wieder in das Depot übernommen.", "Neuanlage")
                byteResult = 4
            Case 99
                byteResult = 99
        End Select
    End Sub
    ''' <summary>
    ''' Ermitteln der Vorgehensweise bei Neuanlage
    ''' </summary>
    ''' <param name="Aktion">Byte Variable, je nach Wahl das Ergebnis der Benutzeraktion</param>
    Private Sub NeuWP_AktionWahl(ByRef Aktion As Byte, ByRef ID_Vertrag As Guid, ByRef ID_WP As Guid)
        Dim rowDepotTitel As DataRow  ' Standortdaten für den ausgewählten Titel in der Datenbank
        Dim oFormWahl As Form_WpWahl
        Dim oDT As DataTable
        Dim myGuid As Guid = Guid.Empty
        Dim ScalarValue As Object

        ' When both ISIN and KennNr are filled, the ISIN query is assigned second and replaces the
        ' KennNr query, so the ISIN decides. The later queries in this method follow the same
        ' rule.
        Dim SQL As String = ""
        Dim oTable As Class_DBTabelleZumAnzeigen
        ' Prüfen, ob es für diesen Titel bereits einen Standort im Depot gibt (anhand der Kennnummer)
        If Trim(txt_KennNr.Text) <> "" Then SQL = " SELECT WP.ID " & _
                                                  " FROM (VermVerb INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) " & _
                                                  " WHERE WP.txt_KennNr = '" & Replace(Trim(txt_KennNr.Text).ToUpper, "'", "''") & _
                                                  "' AND VermVerb.ID__idDepot={Guid {" & ID_Depot.ToString & "}}"
        ' Prüfen, ob es für diesen Titel bereits einen Standort im Depot gibt (anhand der ISIN)
        If Trim(txt_ISIN.Text) <> "" Then SQL = " SELECT WP.ID " & _
                                                " FROM (VermVerb INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) " & _
                                                " WHERE WP.txt_ISIN = '" & Replace(Trim(txt_ISIN.Text).ToUpper, "'", "''") & _
                                                "' AND VermVerb.ID__idDepot={Guid {" & ID_Depot.ToString & "}}"

        ' SQL ausführen
        ScalarValue = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
        ' No link between this security and the depot yet. Aktion stays 0 and the method goes on
        ' to look up the master data in WP.
        If ScalarValue Is Nothing Then
            ' Der Titel wurde in diesem Depot noch nicht hinterlegt
            Aktion = 0                 ' Standortdaten aus der Wertpapier-Datenbank laden
        Else
            ' Das Wertpapier wurde in diesem Depot bereits hinterlegt
            myGuid = (CType(ScalarValue, Guid))
            ' For savings plans the existing security is reused as is. ID_Vertrag is not looked up
            ' and keeps the value it came in with.
            If Art = "Fonds-Ansparen" Then
                Aktion = 1
                ID_WP = myGuid
                Exit Sub
            End If
            ' Der WP ist bereits in diesem Depot -> 
            ' falls der WP als Abbrecher bzw. später zur Kenntnis genommen - ausgebucht - wurde,
            ' dann den Vertrag neu anlegen und die bereits erfasste WP_ID herausfinden
            If Art = "Fonds" Then
                ' Nachschauen, ob das Wertpapier als "nicht beachten" gekennzeichnet wurde
                If Trim(txt_KennNr.Text) <> "" Then SQL = " SELECT VermVerb.byt_Dialog, WP.ID " & _
                                                          " FROM (VermVerb INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) " & _
                                                          " WHERE WP.txt_KennNr = '" & Replace(Trim(txt_KennNr.Text).ToUpper, "'", "''") & _
                                                          "' AND VermVerb.ID__idDepot={Guid {" & ID_Depot.ToString & "}}"
                ' Prüfen, ob es für diesen Titel bereits einen Standort im Depot gibt (anhand der ISIN)
                If Trim(txt_ISIN.Text) <> "" Then SQL = " SELECT VermVerb.byt_Dialog, WP.ID " & _
                                                        " FROM (VermVerb INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) " & _
                                                        " WHERE WP.txt_ISIN = '" & Replace(Trim(txt_ISIN.Text).ToUpper, "'", "''") & _
                                                        "' AND VermVerb.ID__idDepot={Guid {" & ID_Depot.ToString & "}} "

                ' Rekordliste lesen
                oTable = New Class_DBTabelleZumAnzeigen("WP", oDB.Conn)
                oTable.DT_aus_DB_fuellen(SQL)
                Dim DataRowCol As IEnumerator = oTable.Get_DT.Rows.GetEnumerator
                Dim DataRow As DataRow
                While DataRowCol.MoveNext

                    DataRow = CType(DataRowCol.Current, DataRow)
                    ' Every row is scanned for 18 before any row is checked for 15, so 18 wins
                    ' whatever the row order.
                    If DataRow("byt_Dialog") = 18 Then
                        myGuid = CType(DataRow("ID"), Guid)
                        Aktion = 4
                        Exit While
                    End If
                End While

                ' Falls diese Bedingungen zutreffen, den Titel übernehmen, ohne den Dialog hervorzurufen
                If Aktion <> 4 Then
                    ' A new enumerator is needed because the first one has already been run
                    ' through or stopped.
                    DataRowCol = oTable.Get_DT.Rows.GetEnumerator
                    While DataRowCol.MoveNext

                        DataRow = CType(DataRowCol.Current, DataRow)
                        ' 15 takes the security over without asking and without the contract
                        ' lookup below. ID_Vertrag is not changed.
                        If DataRow("byt_Dialog") = 15 Then      ' Nachfrage unterbinden
                            myGuid = CType(DataRow("ID"), Guid)
                            ID_WP = myGuid
                            Aktion = 1
                            Exit Sub
                        End If
                    End While
                End If
                ' Entscheidung offen
                If Aktion <> 4 Then
                    ' A fund held in the depot with neither 18 nor 15 is left open for the caller.
                    Aktion = 99
                    Exit Sub
                End If
            End If
            ' Den Vertrag in diesem WP suchen
            SQL = " SELECT Vertrag.ID " & _
                  " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
                  " WHERE VermVerb.ID__idWP={Guid {" & myGuid.ToString & "}} AND VermVerb.ID__idDepot={Guid {" & ID_Depot.ToString & "}}"
            ' SQL ausführen
            ScalarValue = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
            ' Without a contract the error is reported and the method falls back to Aktion 1.
            ' ID_WP is set to the security already linked to the depot.
            If ScalarValue Is Nothing Then
                Class_Fehler.Fehler("Form_WPNeu > NeuWP_AktionWahl: ID_Vertrag nicht gefunden")
                ' Standortdaten aus der Wertpapier-Datenbank laden
                Aktion = 1
                ID_WP = myGuid
                Exit Sub
            End If
            ID_Vertrag = CType(ScalarValue, Guid)
            ' Prüfen, ob der Vertrag existiert, aber gelöscht worden ist
            SQL = " SELECT jn__geloescht " & _
                  " FROM   Vertrag " & _
                  " WHERE  ID={Guid {" & ID_Vertrag.ToString & "}}"
            ScalarValue = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
            ' The contract is marked deleted but still present, so it is reactivated by clearing
            ' the flag. Aktion 5 makes the caller show the 'ausgebucht' message.
            If ScalarValue = True Then
                ' Als Löschung gekennzeichnet, aber nicht bereinigt
                Class_DBCmd.db_ExecuteNonQuery("UPDATE Vertrag " & _
                                               "SET jn__geloescht=false " & _
                                               "WHERE ID={Guid {" & ID_Vertrag.ToString & "}}", oDB.Conn)
                Aktion = 5
            Else
                Aktion = 4
            End If
            ID_WP = myGuid

            Exit Sub
        End If
        ' Data Dictionary lesen (laden)
        If Trim(txt_KennNr.Text) <> "" Then SQL = " SELECT ID, txt_ISIN, txt_KennNr, txt_Bezeichnung, txt_BoersenKZ1, " & _
                                                  "txt_waehrungskuerzel, dbl_aktKurs, txt_KursAktu1, txt_KursAktu2, lon_WPArt1 " & _
                                                  " FROM WP " & _
                                                  " WHERE WP.txt_KennNr = '" & Replace(Trim(txt_KennNr.Text).ToUpper, "'", "''") & "'"

        If Trim(txt_ISIN.Text) <> "" Then SQL = " SELECT ID, txt_ISIN, txt_KennNr, txt_Bezeichnung, txt_BoersenKZ1, " & _
                                                "txt_waehrungskuerzel, dbl_aktKurs, txt_KursAktu1, txt_KursAktu2, lon_WPArt1 " & _
                                                " FROM WP " & _
                                                " WHERE WP.txt_ISIN = '" & Replace(Trim(txt_ISIN.Text).ToUpper, "'", "''") & "'"
        oTable = New Class_DBTabelleZumAnzeigen("WP", oDB.Conn)
        oTable.DT_aus_DB_fuellen(SQL)
        ' gibt es das Wertpapier schon im Data Dictionary
        ' wenn nicht, die Daten nach Xetra bzw. Internet ausgeben und diese weiterverarbeiten
        If oTable.Get_DT.Rows.Count = 0 Then
            Aktion = 3              ' Standortdaten aus der Wertpapier-Datenbank laden
            ID_WP = Guid.Empty
            ID_Vertrag = Guid.Empty
            Exit Sub
        End If
        ' Typvalidierung
        If (Art13Anl14Akt18Fon = 14 And oTable.Get_DT.Rows(0).Item("lon_WPArt1") <> 1) Or _
           (Art13Anl14Akt18Fon = 18 And oTable.Get_DT.Rows(0).Item("lon_WPArt1") <> 2) Or _
           (Art13Anl14Akt18Fon = 13 And oTable.Get_DT.Rows(0).Item("lon_WPArt1") <> 3) Then
            Aktion = 99
            Exit Sub
        End If
        ' Rekordliste lesen -> die Liste anzeigen
        oFormWahl = New Form_WpWahl
        oFormWahl.Aufruf(oTable.Get_DT)
        ' Any result other than 1, 2 or 3 leaves Aktion at 0.
        Select Case oFormWahl.Get_Result
            Case 1
                myGuid = oFormWahl.Get_WPID
                Aktion = 1
                ID_WP = myGuid
                ID_Vertrag = Guid.Empty
            Case 2 ' nicht hierbleiben
                myGuid = oFormWahl.Get_WPID        '  === Wertpapier in der Wertpapierdatenbank bereits vorhanden
                ID_WP = myGuid
                ID_Vertrag = Guid.Empty
                Aktion = 2
            Case 3 ' Wertpapier nicht gefunden
                Aktion = 3              ' Standortdaten aus der Wertpapier-Datenbank laden
                ID_WP = Guid.Empty
                ID_Vertrag = Guid.Empty
        End Select

    End Sub

    ''' <summary>
    ''' Validierung der Textausgabe, Pflichtfelder sind als 'Strikt' gekennzeichnet
    ''' </summary>
    ''' <param name="BeiSpeichern">Falls beim Speichern des Datensatzes keine Leerzeichen vorhanden
    ''' </param>
    ''' <returns>Falls eine Validierung nicht erfolgreich verlaufen ist: false</returns>
    Private Function Validierung(ByVal BeiSpeichern As Boolean) As Boolean
        Dim oValidText As Validierung1
        Dim Ergebnis As Boolean = False

        oValidText = New Validierung1
        If comiDepot.Text = "" Then
            Class_Fehler.Validierungsfehler(comiDepot, 1, "Depot", _
                                            "Bitte wählen Sie ein Depot. Wenn nicht verfügbar, bitte zuerst ein Depot anlegen.")
            Exit Function
        End If

        ' A non-empty return means the check failed, so the function exits with Ergebnis still
        ' False.
        If oValidText.Pruefe_Text(txt_ISIN, True, 12, 12) <> "" Then Exit Function
        If oValidText.Pruefe_Text(txt_KennNr, False, 0, 15) <> "" Then Exit Function
        oValidText = Nothing
        Ergebnis = True
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Neuanlage eines Wertpapiers (Dialog 13 Anleihe, 14 Aktie, 18 Fonds) im Depot sDepotID. Danach
    ''' stehen byteResult, ID_Depot, ID_WP, ID_Vertrag und ISIN für den Aufrufer bereit.
    ''' </summary>
    Friend Sub Aufruf(ByVal Absender_ As eAbsender, ByVal Kategorie_ As String, ByVal Art_ As String, ByVal Dialog As Byte, ByVal sDepotID As String)
        Absender = Absender_
        Kategorie = Kategorie_
        Art = Art_
        Art13Anl14Akt18Fon = Dialog
        Service.ComboFuellen_DepotNr(comiDepot, False)
        If sDepotID <> "" Then comiDepot.SelectedValue = sDepotID
        Me.ShowDialog()
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' Die Prüfung liest die Eingaben aus dem Tag.
        txt_ISIN.Tag = txt_ISIN.Text : txt_KennNr.Tag = txt_KennNr.Text
        If Validierung(True) = False Then Exit Sub
        ID_Depot = New Guid(comiDepot.SelectedValue.ToString)
        ISIN = Trim(txt_ISIN.Text).ToUpper
        Call Neuanlage_DatenLaden()
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' The form is hidden, not closed, so the caller can still read byteResult 0 and the
        ' fields.
        byteResult = 0
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub but_SuchenBezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SuchenBezeichnung.Click
        Dim myISIN As String = ""
        ' The current KennNr is handed to the search. The ISIN starts empty.
        Dim myKennNr As String = txt_KennNr.Text
        Dim myBezeichnung As String = ""
        Dim myBoersenKZ1 As String = ""
        Dim myBoersenKZ2 As String = ""
        Dim AbbruchJN As Boolean
        ' Art values starting with "fonds" in any case, such as "Fonds" and "Fonds-Ansparen", use
        ' the fund database; all others use the XETRA database.
        If Strings.Left(Art.ToLower, 5) = "fonds" Then
            ' The database object is created on first use and kept for later searches.
            If oWpDb_Fonds Is Nothing Then oWpDb_Fonds = New Class_WP_FONDS_DB
            AbbruchJN = oWpDb_Fonds.WPinWPDatenbankSuchen_Mit_Dialog(myISIN, myKennNr, myBezeichnung, myBoersenKZ2)
            ' The text fields are overwritten only when the search returns True.
            If AbbruchJN = True Then
                txt_ISIN.Text = myISIN
                txt_KennNr.Text = myKennNr
            End If
        Else
            If oWpDb_Aktien Is Nothing Then oWpDb_Aktien = New Class_WP_XETRA_DB
            AbbruchJN = oWpDb_Aktien.WPinWPDatenbankSuchen_Mit_Dialog(myISIN, myKennNr, myBezeichnung, myBoersenKZ1)
            If AbbruchJN = True Then
                txt_ISIN.Text = myISIN
                txt_KennNr.Text = myKennNr
            End If
        End If
    End Sub

End Class
