' Manages templates in the CSVEinstellungen table that build web addresses from a security's
' identifiers, in two kinds: 'textvorkurs' price-update templates (URL, text before the price,
' decimal separator) and 'wpinfo' information pages. Choosing a template opens
' Form_KursAktuVorlage as a dialog, reads its selected row and replaces the placeholders #isin#,
' #kennnr#, #symbol1#, #symbol2# and #symbol3# with the form's current identifier fields. Saving
' works the other way round: Url_SetzePlatzhalter turns those values in the typed URL into
' placeholders, a lookup blocks a duplicate, and a row with a new Guid is inserted. Other handlers
' test a price query, open addresses in the desktop browser and show help topics.
Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

    Private Sub but_VorlageWaehlen2_Click(sender As Object, e As EventArgs) Handles but_VorlageWaehlen2.Click
        Dim FKAV As New Form_KursAktuVorlage("textvorkurs")
        Dim txt_msg As String
        Dim datenok As Boolean
        Dim DGV_Row As System.Windows.Forms.DataGridViewRow
        Dim url As String

        ' ShowDialog blocks until the dialog closes; only a Result of eAenderArt.OK leads to
        ' reading the selection, while the dialog is closed and disposed on every path.
        FKAV.ShowDialog()
        If FKAV.Result = eAenderArt.OK Then
            Try
                ' SelectedRows(0) throws when no row is selected; the Catch reports this through
                ' Class_Fehler like any other failure and leaves the fields unchanged.
                DGV_Row = FKAV.DGV.SelectedRows(0)

                ' Rejoins a template URL that was split when saved: the first 255 characters are
                ' in txt_Url, the rest in txt_Importverzeichnis.
                url = DGV_Row.Cells("txt_Url").Value.ToString & DGV_Row.Cells("txt_Importverzeichnis").Value.ToString
                datenok = True : txt_msg = ""
                ' Each placeholder the template uses whose form field is empty adds its label plus
                ' ", " and clears datenok, because substitution would otherwise put an empty value
                ' into the address.
                If InStr(url, "#isin#") > 0 And lbl_ISIN.Text = "" Then txt_msg &= "ISIN, " : datenok = False
                If InStr(url, "#kennnr#") > 0 And txt_KennNr.Text = "" Then txt_msg &= "KennNr, " : datenok = False
                If InStr(url, "#symbol1#") > 0 And txtswpkz1.Text = "" Then txt_msg &= "Symbol1, " : datenok = False
                If InStr(url, "#symbol2#") > 0 And txtswpkz2.Text = "" Then txt_msg &= "Symbol2, " : datenok = False
                If InStr(url, "#symbol3#") > 0 And txtswpkz3.Text = "" Then txt_msg &= "Reuters Instr. Code (RIC), " : datenok = False

                If datenok = False Then
                    ' Es fehlen Daten
                    txt_msg = Mid(txt_msg, 1, txt_msg.Length - 2)
                    txt_msg = "Das Feld » " & txt_msg & " « ist bei diesem Wertpapier nicht gefüllt (sh. Register ""Wertpapierdaten"")." & vbNewLine & _
                              " Diese Vorlage benötigt dieses Feld jedoch für die Kursaktualisierung und ist damit nicht möglich."
                    MessageBox.Show(txt_msg, "Vorlage für Kursaktalisierung setzen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Leaving the Try here keeps the previous URL, text and separator in the form.
                    Exit Try
                End If
                ' Replace is case-sensitive and matches the lowercase placeholders that
                ' Url_SetzePlatzhalter writes.
                url = url.Replace("#isin#", lbl_ISIN.Text)
                url = url.Replace("#kennnr#", txt_KennNr.Text)
                url = url.Replace("#symbol3#", txtswpkz3.Text)
                url = url.Replace("#symbol1#", txtswpkz1.Text)
                url = url.Replace("#symbol2#", txtswpkz2.Text)
                Txt_UrlKursAkt.Text = url
                txt_TextVorKurs.Text = DGV_Row.Cells("txt_Feldzuordnung").Value.ToString
                ' Exactly one radio button is set from the stored flag; but_TestAbfrage1_Click
                ' passes rad_DezKomma.Checked on to the price query.
                If DGV_Row.Cells("jn__DecimalKomma").Value = True Then rad_DezKomma.Checked = True Else rad_DezPunkt.Checked = True
                DGV_Row = Nothing
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Fehler bei Vorlagenauswahl")
            End Try
        End If
        FKAV.Close()
        FKAV.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the current price-update settings as a new 'textvorkurs' template; URL, text before
    ''' the price and a decimal separator must all be filled, otherwise it stops with a message.
    ''' </summary>
    Private Sub but_VorlageAnlegen2_Click(sender As Object, e As EventArgs) Handles but_VorlageAnlegen2.Click
        Dim rows As Integer
        Dim ID As System.Guid
        Dim obj As Object
        Dim sql As String
        Dim bez As String
        Dim uebergeben As String
        Dim url As String
        Dim url_DbV As String
        Dim url_ErwV As String

        If Trim(Txt_UrlKursAkt.Text) = "" Then MessageBox.Show("Keine URL erfasst.", "Fehlende Eingabe") : Exit Sub
        If Trim(txt_TextVorKurs.Text) = "" Then MessageBox.Show("Kein Text vor Kurs erfasst.", "Fehlende Eingabe") : Exit Sub
        If rad_DezKomma.Checked = False And rad_DezPunkt.Checked = False Then MessageBox.Show("Kein Dezimaltrennzeichen für Kursangabe erfasst.", "Fehlende Eingabe") : Exit Sub

        url = Trim(Txt_UrlKursAkt.Text)
        Dim gefunden As Boolean : gefunden = False
        ' At least one identifier must be found and replaced, otherwise the stored URL would not
        ' depend on the security it is used for.
        Url_SetzePlatzhalter(url, gefunden)
        If gefunden = False Then MessageBox.Show("Zum Speichern in einer Vorlage muss in der Internetadresse (URL) " + _
                                                             "die ISIN, die WKN oder ein Wertpapier-Symbol enthalten sein!", "Fehler", MessageBoxButtons.OK) : Exit Sub

        'Prüfen, ob der Eintrag bereits vorhanden ist.
        uebergeben = Strings.Left(url, 255)
        ' The duplicate check uses only the first 255 characters, which is what txt_Url holds,
        ' together with the trimmed text before the price; single quotes are doubled so they stay
        ' literal inside the SQL string. Any result other than Nothing is shown as the existing
        ' template's name and stops the save.
        obj = Class_DBCmd.DB_Scalar("SELECT txt_Bezeichnung FROM CSVEinstellungen WHERE txt_Url='" + uebergeben.Replace("'", "''") + "' AND txt_Feldzuordnung='" + Trim(txt_TextVorKurs.Text).Replace("'", "''") + "'  AND txt_Art='textvorkurs'", oDB.Conn)
        If obj Is Nothing Then
        Else
            MessageBox.Show("Die Vorlage wurde bereits angelegt unter der Bezeichnung: " + obj.ToString, "Vorlage anlegen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' InputBox returns an empty string on Cancel as well, so both an empty entry and Cancel
        ' end without saving.
        bez = InputBox("Bitte erfassen Sie eine Bezeichnung für diese Vorlage (Anbieter etc.):", "Bezeichnung der Vorlage") : If bez = "" Then MessageBox.Show("Vorlage nicht gespeichert.", "", MessageBoxButtons.OK) : Exit Sub

        url_DbV = "" : url_ErwV = "" 'Aufteilung der URL
        ' Splits long URLs over two columns; e.g. 300 characters give url_DbV characters 1–255 and
        ' url_ErwV characters 256–300, and the second part holds at most 255 characters.
        If url.Length <= 255 Then
            url_DbV = url : url_ErwV = ""
        Else
            url_DbV = Strings.Left(url, 255)
            url_ErwV = Mid(url, 256, 255)
        End If

        ID = System.Guid.NewGuid          ' --> neue UID erstzellen
        ' Vorlage anlegen
        sql = " INSERT INTO CSVEinstellungen "
        sql += "(ID, txt_Art, txt_Bezeichnung, jn__DecimalKomma, txt_Feldzuordnung, txt_Url, txt_Importverzeichnis)"
        sql += " VALUES "
        ' The Guid is written in braces and the decimal flag as its ToString text "True" or
        ' "False"; the name is cut to 50 characters before its quotes are doubled.
        sql += "({" + ID.ToString + "}, 'textvorkurs', '" + Strings.Left(bez, 50).Replace("'", "''") + "', " + rad_DezKomma.Checked.ToString + ", '" + txt_TextVorKurs.Text.Replace("'", "''") + "', '" + url_DbV.Replace("'", "''") + "', '" + url_ErwV.Replace("'", "''") + "')"
        rows = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)
        ' Anything other than exactly one affected row counts as failure, and the full SQL text is
        ' handed to Class_Fehler.
        If rows <> 1 Then
            MessageBox.Show("Vorlage wurde nicht gespeichert", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Class_Fehler.Fehler("Fehler beim Speichern einer Vorlage: " + sql)
        Else
            MessageBox.Show("Vorlage  '" + Strings.Left(bez, 50) + "'  gespeichert." + vbNewLine + vbNewLine +
                            url, "Vorlage", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Works like the price-update selection but for 'wpinfo' templates: only txt_Url is read and
    ''' fields are not checked, so a placeholder whose field is empty becomes an empty string in the
    ''' address.
    ''' </summary>
    Private Sub but_VorlageInfoWaehlen_Click(sender As Object, e As EventArgs) Handles but_VorlageInfoWaehlen.Click
        Dim FKAV As New Form_KursAktuVorlage("wpinfo")
        Dim DGV_Row As System.Windows.Forms.DataGridViewRow
        Dim url As String

        FKAV.Text = " Vorlage für Internetseite "
        FKAV.ShowDialog()
        If FKAV.Result = eAenderArt.OK Then
            Try
                DGV_Row = FKAV.DGV.SelectedRows(0)

                url = DGV_Row.Cells("txt_Url").Value.ToString
                url = url.Replace("#isin#", lbl_ISIN.Text)
                url = url.Replace("#kennnr#", txt_KennNr.Text)
                url = url.Replace("#symbol3#", txtswpkz3.Text)
                url = url.Replace("#symbol1#", txtswpkz1.Text)
                url = url.Replace("#symbol2#", txtswpkz2.Text)
                Txt_UrlWPInfo.Text = url
                DGV_Row = Nothing
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Fehler bei Vorlagenauswahl")
            End Try
        End If
        FKAV.Close()
        FKAV.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the information-page URL as a 'wpinfo' template; unlike price templates, the URL is
    ''' neither cut nor split, and the duplicate check compares the whole URL and the kind only.
    ''' </summary>
    Private Sub but_VorlageInfoAnlegen_Click(sender As Object, e As EventArgs) Handles but_VorlageInfoAnlegen.Click
        Dim rows As Integer
        Dim ID As System.Guid
        Dim obj As Object
        Dim sql As String
        Dim bez As String
        Dim uebergeben As String
        Dim url As String

        If Trim(Txt_UrlWPInfo.Text) = "" Then MessageBox.Show("Keine URL erfasst.", "Fehlende Eingabe") : Exit Sub

        url = Trim(Txt_UrlWPInfo.Text)
        Dim gefunden As Boolean : gefunden = False
        Url_SetzePlatzhalter(url, gefunden)
        If gefunden = False Then MessageBox.Show("Zum Speichern in einer Vorlage muss in der Internetadresse (URL) " + _
                                                             "die ISIN, die WKN oder ein Wertpapier-Symbol enthalten sein!", "Fehler", MessageBoxButtons.OK) : Exit Sub

        'Prüfen, ob der Eintrag bereits vorhanden ist.
        uebergeben = url
        obj = Class_DBCmd.DB_Scalar("SELECT txt_Bezeichnung FROM CSVEinstellungen WHERE txt_Url='" + uebergeben.Replace("'", "''") + "' AND txt_Art='wpinfo'", oDB.Conn)
        If obj Is Nothing Then
        Else
            MessageBox.Show("Die Vorlage wurde bereits angelegt unter der Bezeichnung: " + obj.ToString, "Vorlage anlegen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        bez = InputBox("Bitte erfassen Sie eine Bezeichnung für diese Vorlage (Anbieter etc.):", "Bezeichnung der Vorlage") : If bez = "" Then MessageBox.Show("Vorlage nicht gespeichert.", "", MessageBoxButtons.OK) : Exit Sub

        ID = System.Guid.NewGuid          ' --> neue UID erstzellen
        ' Vorlage anlegen
        sql = " INSERT INTO CSVEinstellungen "
        sql += "(ID, txt_Art, txt_Bezeichnung, txt_Url)"
        sql += " VALUES "
        sql += "({" + ID.ToString + "}, 'wpinfo', '" + Strings.Left(bez, 50).Replace("'", "''") + "', '" + url.Replace("'", "''") + "')"
        rows = Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)
        If rows <> 1 Then
            MessageBox.Show("Vorlage wurde nicht gespeichert", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Class_Fehler.Fehler("Fehler beim Speichern einer Vorlage: " + sql)
        Else
            MessageBox.Show("Vorlage  '" + Strings.Left(bez, 50) + "'  gespeichert." + vbNewLine + vbNewLine +
                            url, "Vorlage", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Both parameters are ByRef: url is rewritten in place and gefunden reports whether any
    ''' replacement happened. For each non-empty identifier, in the order ISIN, KennNr, symbol3,
    ''' symbol1, symbol2, the first case-insensitive occurrence is replaced by its placeholder; e.g.
    ''' ISIN "DE0001" in "q?id=de0001&amp;x" is found at 5 and gives "q?id=#isin#&amp;x".
    ''' </summary>
    Private Sub Url_SetzePlatzhalter(ByRef url As String, ByRef gefunden As Boolean)
        Dim pos As Integer

        gefunden = False

        If Trim(lbl_ISIN.Text) <> "" Then
            ' The search runs on a lowercased copy, and the position found is then used to cut the
            ' same span from the original URL; only the first match is replaced.
            If url.ToLower.IndexOf(Trim(lbl_ISIN.Text.ToLower)) >= 0 Then    ' #isin#
                pos = url.ToLower.IndexOf(Trim(lbl_ISIN.Text.ToLower))
                gefunden = True
                url = url.Remove(pos, Trim(lbl_ISIN.Text).Length)
                url = url.Insert(pos, "#isin#")
            End If
        End If
        'Ist in der URL eine Kennnummer vorhanden ( Auf1 )
        If Trim(txt_KennNr.Text) <> "" Then
            If url.ToLower.IndexOf(Trim(txt_KennNr.Text.ToLower)) >= 0 Then
                pos = url.ToLower.IndexOf(Trim(txt_KennNr.Text.ToLower))
                url = url.Remove(pos, Trim(txt_KennNr.Text).Length)
                url = url.Insert(pos, "#kennnr#")
                gefunden = True
            End If
        End If
        ' Each later identifier is searched in the URL that already contains the earlier
        ' placeholders, so the order of these blocks decides which placeholder wins when values
        ' overlap.
        If Trim(txtswpkz3.Text) <> "" Then
            If url.ToLower.IndexOf(Trim(txtswpkz3.Text.ToLower)) >= 0 Then
                pos = url.ToLower.IndexOf(Trim(txtswpkz3.Text.ToLower))
                url = url.Remove(pos, Trim(txtswpkz3.Text).Length)
                url = url.Insert(pos, "#symbol3#")
                gefunden = True
            End If
        End If
        If Trim(txtswpkz1.Text) <> "" Then
            If url.ToLower.IndexOf(Trim(txtswpkz1.Text.ToLower)) >= 0 Then
                pos = url.ToLower.IndexOf(Trim(txtswpkz1.Text.ToLower))
                url = url.Remove(pos, Trim(txtswpkz1.Text).Length)
                url = url.Insert(pos, "#symbol1#")
                gefunden = True
            End If
        End If
        If Trim(txtswpkz2.Text) <> "" Then
            If url.ToLower.IndexOf(Trim(txtswpkz2.Text.ToLower)) >= 0 Then
                pos = url.ToLower.IndexOf(Trim(txtswpkz2.Text.ToLower))
                url = url.Remove(pos, Trim(txtswpkz2.Text).Length)
                url = url.Insert(pos, "#symbol2#")
                gefunden = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends the URL, text and separator exactly as they stand in the fields, so after choosing a
    ''' template the concrete identifiers are queried; the wait cursor is reset in both branches
    ''' before the message appears.
    ''' </summary>
    Private Sub but_TestAbfrage1_Click(sender As Object, e As EventArgs) Handles but_TestAbfrage1.Click
        Dim ka As New Class_KursAktualisierung
        Dim Kurs As Double = 0
        Me.Cursor = Cursors.WaitCursor
        If ka.Kurs_ermitteln(Txt_UrlKursAkt.Text, txt_TextVorKurs.Text, rad_DezKomma.Checked, Kurs) = True Then
            Me.Cursor = Cursors.Default
            ' FormatNumber with -1 uses the regional default number of decimal places.
            MessageBox.Show("Folgender Kurs wurde ermittelt: " + FormatNumber(Kurs, -1), "Kursaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Me.Cursor = Cursors.Default
            MessageBox.Show("Kurs konnte NICHT ermittelt werden", "Kursaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ka = Nothing
    End Sub

    ''' <summary>
    ''' Opens the price-update URL from the field in the desktop browser; any exception is shown as
    ''' a message instead of being passed on.
    ''' </summary>
    Private Sub but_wwwSeitenaufruf_Click(sender As Object, e As EventArgs) Handles but_wwwSeitenaufruf.Click
        Try
            Class_InternetInfo.AmDesktopOeffnen(Txt_UrlKursAkt.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Internet-Seite aufrufen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fixed example page for price-update templates in the desktop browser.
    ''' </summary>
    Private Sub but_wwwElradorMusterAufruf_Click(sender As Object, e As EventArgs) Handles but_wwwWokalMuster.Click
        Try
            Class_InternetInfo.AmDesktopOeffnen("https://www.elrador.example/infos/pb/paufruf/kursetext.html")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Internet-Seite aufrufen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub but_wwwSeitenaufrufInfo_Click(sender As Object, e As EventArgs) Handles but_wwwSeitenaufrufInfo.Click
        Try
            Class_InternetInfo.AmDesktopOeffnen(Txt_UrlWPInfo.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Internet-Seite aufrufen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Both help buttons open a topic in the help file given by HilfePfad.
    ''' </summary>
    Private Sub but_HilfeTextVorKurs_Click(sender As Object, e As EventArgs) Handles but_HilfeTextVorKurs.Click
        Help.ShowHelp(Me, HilfePfad, "kursaktueinstellung.htm")
    End Sub

    Private Sub but_HilfeInfoSeite_Click(sender As Object, e As EventArgs) Handles but_HilfeInfoSeite.Click
        Help.ShowHelp(Me, HilfePfad, "wpinfoeinstellung.htm")
    End Sub
End Class
