' Fetches current security prices from web pages or takes them from manual input, stores them in
' the WP and Kurse tables, and then recalculates the header data of the affected contracts. It
' also copies currency rates into WP, converts foreign-currency amounts and keeps a per-day
' currency rate history in WKurse. In the automatic path, KurseAktualisierenXetraUndTextvorkurs
' fills otWP and sends each row's URL template through Kurs_ermitteln and Start. Start uses
' Internetpage_lesen to download the page, StripTags and EntfernenHTMLdiverse to clean it, and
' ZahlAusString to read the number after a marker text. The fields Kunde1_DB2, otWP, dtDepots and
' f are set by the public entry points before the private helpers read them, so those helpers must
' not be called on their own.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports vb = Microsoft.VisualBasic
Imports system.IO

Public Class Class_KursAktualisierung

    ''' <summary>
    ''' Downloaded page text used only inside Start, which replaces it on each call and shortens it
    ''' while it searches for the marker.
    ''' </summary>
    Private GanzerText As String
    ''' <summary>
    ''' Scope flag read by the SQL branches and by HeaderDaten_nach_Kursaktualisierung_berechnen: 2
    ''' means every matching record in the database, and any other value restricts queries to
    ''' IDKunde.
    ''' </summary>
    Private Kunde1_DB2 As Byte
    ''' <summary>
    ''' Securities loaded by the current public entry point. The automatic and manual paths add
    ''' extra columns to its DataTable after loading.
    ''' </summary>
    Private otWP As Class_DBTabelleZumAnzeigen
    ''' <summary>
    ''' Depot summary rows for one customer. DepotWerteErmitteln(True) creates them and
    ''' DepotWerteErmitteln(False) completes them and appends a total row, so the calls must come in
    ''' that order.
    ''' </summary>
    Private dtDepots As DataTable
    ''' <summary>
    ''' Progress and result window of the automatic update. DepotWerteErmitteln(False) writes to its
    ''' label, so it must be created before that call.
    ''' </summary>
    Private f As Form_KursTabelle

    ''' <summary>
    ''' Automatic price update: asks for a price date, loads the securities marked for web updates,
    ''' fetches each price, writes each found price to the database at once and finally shows the
    ''' results modally.
    ''' </summary>
    Public Sub KurseAktualisierenXetraUndTextvorkurs(ByVal Kunde1_DB2_ As Byte)

        Dim KursErmittelt As Boolean
        Dim ZeilenOK As Integer
        Dim WertGesamtAktuell As Double
        Dim KursdatumNeu As Date
        Dim Kompletttext As String

        ZeilenOK = 0
        WertGesamtAktuell = 0
        KursdatumNeu = Date.Today.Date
        Kompletttext = ""

        Kunde1_DB2 = Kunde1_DB2_

        otWP = New Class_DBTabelleZumAnzeigen("WP", oDB.Conn)

        Dim f_Datumsabfrage As New Form_Datum_abfragen
        f_Datumsabfrage.ShowDialog()
        ' The date picker's value is read after the dialog closes, so it replaces the default of
        ' today however the dialog was left.
        KursdatumNeu = f_Datumsabfrage.dtp_Kursdatum.Value
        f_Datumsabfrage.Dispose()

        ' Both queries take securities with byt_ArtKursAktu=1 and lon_WPArt1 below 4 that belong
        ' to a non-deleted contract; DISTINCTROW keeps one row per WP record even when several
        ' contracts join to it. The customer branch also filters by IDKunde and sorts by depot.
        If Kunde1_DB2 = 2 Then
            otWP.DT_aus_DB_fuellen(" SELECT DISTINCTROW WP.ID, WP.txt_Bezeichnung, txt_WPArt, dat_Kursdatum, dbl_aktKurs, txt_waehrungskuerzel, " & _
                                    " txt_ISIN, txt_KennNr, txt_WPKZ1, txt_WPKZ2, txt_WPKZ3, WP.byt_ArtKursAktu, txt_KursAktu1 " & _
                                   " FROM (WP INNER JOIN VermVerb ON WP.ID = VermVerb.ID__idWP) INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb " & _
                                   " WHERE byt_ArtKursAktu=1 " & _
                                   " AND WP.lon_WPArt1 < 4 " & _
                                   " AND Vertrag.jn__geloescht = false" & _
                                   " ORDER BY lon_WPArt1")

        Else
            otWP.DT_aus_DB_fuellen(" SELECT DISTINCTROW WP.ID, WP.txt_Bezeichnung, WP.txt_WPArt, WP.dat_Kursdatum, WP.dbl_aktKurs, WP.txt_waehrungskuerzel, " & _
                                   " WP.txt_ISIN, WP.txt_KennNr, WP.txt_WPKZ1, WP.txt_WPKZ2, WP.txt_WPKZ3, WP.byt_ArtKursAktu, WP.txt_KursAktu1 " & _
                                   " FROM (WP INNER JOIN VermVerb ON WP.ID = VermVerb.ID__idWP) INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb " & _
                                   " WHERE WP.byt_ArtKursAktu=1" & _
                                   " AND VermVerb.ID__idKunde ={Guid {" & IDKunde.ToString & "}}" & _
                                   " AND WP.lon_WPArt1 < 4" & _
                                   " AND Vertrag.jn__geloescht = false" & _
                                   " ORDER BY VermVerb.ID__idDepot, WP.lon_WPArt1 ")
        End If

        ' With no matching securities the method ends before any window is opened or any column is
        ' added.
        If otWP.Get_DT.Rows.Count = 0 Then
            MessageBox.Show("Keine entspr. Wertpapiere vorhanden.", "Kursaktualisierung")
            Exit Sub
        End If

        ' These columns hold the new price, the absolute change, the change as a fraction, the new
        ' date and the source text. The loop fills them and the form shows them through
        ' Erstaufruf.
        otWP.Get_DT.Columns.Add("dbl_NKurs", GetType(Double))
        otWP.Get_DT.Columns.Add("dbl_Veraenderung", GetType(Double))
        otWP.Get_DT.Columns.Add("dbl_VeraenderungP", GetType(Double))
        otWP.Get_DT.Columns.Add("dat_KursdatumNeu", GetType(Date))
        otWP.Get_DT.Columns.Add("txt_KursVon", GetType(String))

        ' Depot start values are taken before any price is written, and only when the flag is
        ' exactly 1. Any value other than 2 still filters the queries by customer but gets no
        ' depot panel.
        If Kunde1_DB2_ = 1 Then DepotWerteErmitteln(True)

        f = New Form_KursTabelle
        f.PictureBoxDownload.Visible = False
        f.PictureBoxSuchen.Visible = True

        If Kunde1_DB2_ = 1 Then
            f.DGV_Depot_Einrichten(dtDepots)
        Else
            ' Without depot data the second panel is collapsed, so the grid of securities takes
            ' the whole window.
            With f
                .Panel2.Visible = False
                .DGV_Depot.Visible = False
                .SplitContainer1.Panel2Collapsed = True
            End With
        End If
        ' The form is shown non-modally so the loop below can keep updating it. DoEvents lets it
        ' paint before the blocking connection check and downloads.
        f.Show()
        f.Cursor = Cursors.WaitCursor
        f.Erstaufruf(otWP.Get_DT)
        f.TopMost = True
        f.Refresh()

        System.Windows.Forms.Application.DoEvents()

        ' Without a connection the form and the loaded table are discarded and nothing is written.
        If Not InternetVerbindung() Then
            MessageBox.Show("Keine Internetverbindung vorhanden!", "Kursaktualisierung", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            f.Close()
            f.Dispose()

            otWP.Get_DT.Dispose()
            otWP = Nothing
            Exit Sub

        End If

        With f
            .LabelHW.ForeColor = Drawing.Color.DarkGreen
            .LabelHW.Text = "Kurse werden aktualisiert, bitte warten ... "
            .LabelHW.Font = New System.Drawing.Font(f.LabelHW.Font, FontStyle.Regular)
            .PictureBoxDownload.Visible = True
            .PictureBoxSuchen.Visible = False
            .Refresh()
        End With

        System.Windows.Forms.Application.DoEvents()


        Dim drK As DataRow
        Dim Text As String
        Dim arr() As String
        Dim Kurstext As String
        Dim Kurs As Double
        Dim jn_KommaIstDezi As Boolean

        For Each drK In otWP.Get_DT.Rows

            KursErmittelt = False
            Kompletttext = ""

            ' The query only returns rows with value 1, so this test passes for every loaded row.
            If IsDBNull(drK.Item("byt_ArtKursAktu")) OrElse drK.Item("byt_ArtKursAktu") <> 0 Then

                If Not IsDBNull(drK.Item("txt_KursAktu1")) Then

                    Text = CStr(drK.Item("txt_KursAktu1"))
                    ' txt_KursAktu1 must hold exactly three parts separated by "|": a URL
                    ' template, the marker text that comes before the price, and a flag. Any other
                    ' shape leaves the row without a new price.
                    arr = Text.Split(New Char() {"|"c})

                    If arr.Length = 3 Then

                        Kompletttext = arr(0)
                        Kurstext = arr(1)
                        ' Flag "1" makes the comma the decimal separator; any other value makes
                        ' the period the decimal separator.
                        jn_KommaIstDezi = IIf(arr(2) = "1", True, False)

                        ' Placeholders are replaced with the security's identifiers; a DBNull
                        ' field becomes an empty string through ToString.
                        Kompletttext = Kompletttext.Replace("#isin#", drK.Item("txt_ISIN").ToString)
                        Kompletttext = Kompletttext.Replace("#kennnr#", drK.Item("txt_KennNr").ToString)
                        Kompletttext = Kompletttext.Replace("#symbol1#", drK.Item("txt_WPKZ1").ToString)
                        Kompletttext = Kompletttext.Replace("#symbol2#", drK.Item("txt_WPKZ2").ToString)
                        Kompletttext = Kompletttext.Replace("#symbol3#", drK.Item("txt_WPKZ3").ToString)
                        Kurs = 0
                        KursErmittelt = Kurs_ermitteln(Kompletttext, Kurstext, jn_KommaIstDezi, Kurs)

                        If KursErmittelt Then
                            drK.Item("dbl_Nkurs") = Kurs

                            If Not IsDBNull(drK.Item("dbl_aktKurs")) Then
                                ' Example: old price 50 and new price 55 give a change of 5 and,
                                ' in the next step, a fraction of 0.1. Without an old price, or
                                ' with an old price of zero or less, the fraction and
                                ' dat_KursdatumNeu stay empty, but the database still gets the new
                                ' date.
                                drK.Item("dbl_Veraenderung") = CDbl(Kurs) - drK.Item("dbl_aktKurs")
                                If drK.Item("Dbl_aktkurs") > 0 Then
                                    drK.Item("dbl_VeraenderungP") = drK.Item("dbl_Veraenderung") / drK.Item("dbl_aktKurs")
                                    drK.Item("dat_KursdatumNeu") = KursdatumNeu
                                End If
                            End If

                            drK.Item("txt_KursVon") = "Webseite"
                            ' The price is stored for each row as soon as it is found, so a later
                            ' cancel in the form does not undo it.
                            NeuerWPKursInDBschreiben_und_Berechnen(drK.Item("ID"), CDbl(Kurs), KursdatumNeu)

                        End If

                    End If
                End If
            End If

            ' ZeilenOK counts every row, found or not, so the grid cursor follows the loop
            ' position; this relies on the grid rows being in the same order as the table.
            f.DGV.CurrentCell = f.DGV.Rows(ZeilenOK).Cells(4)
            f.Refresh()

            ZeilenOK = ZeilenOK + 1

        Next

        System.Threading.Thread.Sleep(200)

        With f
            .Update()
            .DGV.ClearSelection()
            .LabelHW.Text = "Wertpapierwerte werden neu berechnet, bitte warten ..."
            .LabelHW.Font = New System.Drawing.Font(f.LabelHW.Font, FontStyle.Bold)
            .Update()
        End With

        ' Runs only after all prices are stored, because the contract recalculation reads the
        ' stored WP prices.
        HeaderDaten_nach_Kursaktualisierung_berechnen()

        If Kunde1_DB2_ = 1 Then
            DepotWerteErmitteln(False)
            ' The last row of dtDepots is the total row just appended by
            ' DepotWerteErmitteln(False). Its wae_EndWert is the overall current value minus the
            ' overall start value.
            WertGesamtAktuell = CDbl(dtDepots.Rows(dtDepots.Rows.Count - 1).Item("wae_EndWert"))
            f.lbl_Wertveraenderung.Text = FormatNumber(WertGesamtAktuell)
            f.Summenzeile_formatieren()
        End If

        ' The form is hidden and then shown again modally, so this method returns only when the
        ' user closes the results.
        With f
            .TopMost = False
            .Ende()
            .DGV.CurrentCell = .DGV.Rows(0).Cells(4)
            .Hide()
            .Cursor = Cursors.Default
            .PictureBoxDownload.Visible = False
            .PictureBoxSuchen.Visible = False
            .ShowDialog()
        End With


    End Sub

    ''' <summary>
    ''' With True, builds one row per depot contract of the customer, holding its current summed
    ''' value as the start value. With False, sums again after the update and works out the change
    ''' and the return per depot, plus a total row.
    ''' </summary>
    Private Sub DepotWerteErmitteln(ByVal vorAktualisierung As Boolean)

        Dim rc As Object
        Dim Sql As String = ""
        Dim ltWert As Decimal = 0
        Dim otVtrg As Class_DBTabelleZumAnzeigen
        Dim drVtrg As DataRow

        Dim gtDepotwertStart, gtDepotwertAkt As Decimal
        Dim gtDepotwertDif As Decimal

        Dim dr As DataRow
        Dim drNEU As DataRow

        If vorAktualisierung Then

            ' Selects the customer's non-deleted contracts whose lon_VArt has the one value used
            ' here, together with their linked VermVerb and partner data.
            Sql = " SELECT Vertrag.txt_Vertragsnummer, " & _
                  " Vertragspartner.txt_Firma1, " & _
                  " VermVerb.txt_Bezeichnung, " & _
                  " VermVerb.wae_Startwert, VermVerb.wae_WertAktuell, VermVerb.wae_Endwert, VermVerb.dbl_Rendite, " & _
                  " Vertrag.byt_Vertragseigner, Vertrag.ID AS IDVtrg, VermVerb.ID AS IDVV " & _
                  " FROM ((Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN " & _
                  " Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " & _
                  " WHERE Vertrag.lon_VArt = 702010001 AND Vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}} AND Vertrag.jn__geloescht=false"

            otVtrg = New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)

            otVtrg.DT_aus_DB_fuellen(Sql)

            Try
                For Each drVtrg In otVtrg.Get_DT.Rows

                    ' Sums wae_WertAktuell of all non-deleted positions whose ID__IDDepot equals
                    ' this contract's ID, so the contract ID serves as the depot key.
                    Sql = " Select Sum(wae_WertAktuell) " & _
                          " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
                          " WHERE VermVerb.ID__IDDepot={Guid {" & drVtrg("IDVtrg").ToString & "}} AND Vertrag.jn__geloescht=false"

                    rc = DB_Scalar(Sql, oDB.Conn)
                    ' A sum over no rows is NULL, which fails IsNumeric and is counted as 0.
                    If IsNumeric(rc) Then
                        ltWert = CDec(rc)
                    Else
                        ltWert = 0
                    End If

                    ' The pre-update sum becomes the start value; current and end values are
                    ' cleared until the second phase, and the description is replaced by the
                    ' owner's name.
                    drVtrg("wae_Startwert") = ltWert
                    drVtrg("wae_Wertaktuell") = DBNull.Value
                    drVtrg("wae_Endwert") = DBNull.Value
                    drVtrg("txt_Bezeichnung") = oPersonen.Get_Name(CByte(drVtrg("byt_Vertragseigner")))

                Next
            Finally
                ' The connection is closed even when a row throws, so later database helpers start
                ' from a closed connection.
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try

            dtDepots = otVtrg.Get_DT

        End If

        If Not vorAktualisierung Then

            gtDepotwertStart = 0
            gtDepotwertAkt = 0
            gtDepotwertDif = 0

            f.LabelHW.Visible = False

            Try
                For Each drNEU In dtDepots.Rows

                    Sql = " Select Sum(wae_WertAktuell) " & _
                         " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
                         " WHERE VermVerb.ID__IDDepot={Guid {" & drNEU("IDVtrg").ToString & "}} AND Vertrag.jn__geloescht=false"

                    rc = DB_Scalar(Sql, oDB.Conn)
                    If IsNumeric(rc) Then
                        ltWert = CDec(rc)
                    Else
                        ltWert = 0
                    End If

                    drNEU("wae_WertAktuell") = ltWert
                    ' Example: start 10000 and current 10500 give an end value of 500 and, below,
                    ' a return of 0.05. A start value of zero or less gives a return of 0 instead
                    ' of a division by zero.
                    drNEU("Wae_Endwert") = drNEU("wae_Wertaktuell") - drNEU("wae_Startwert")
                    gtDepotwertDif = gtDepotwertDif + drNEU("Wae_Endwert")

                    If drNEU("wae_Startwert") > 0 Then
                        drNEU("dbl_Rendite") = drNEU("Wae_Endwert") / drNEU("wae_Startwert")
                    Else
                        drNEU("dbl_Rendite") = 0
                    End If

                    gtDepotwertStart = gtDepotwertStart + drNEU("wae_Startwert")
                    gtDepotwertAkt = gtDepotwertAkt + drNEU("wae_wertaktuell")
                    f.Update()

                Next

                System.Threading.Thread.Sleep(1000)
                f.Update()

                ' Total row: start and current values are summed over all depots, and its return
                ' is computed from the totals, not averaged from the per-depot returns.
                drNEU = dtDepots.NewRow()
                drNEU.Item("txt_Vertragsnummer") = ""
                drNEU.Item("txt_Firma1") = ""
                drNEU.Item("txt_Bezeichnung") = "        Gesamt:"
                drNEU.Item("wae_Startwert") = gtDepotwertStart
                drNEU.Item("wae_WertAktuell") = gtDepotwertAkt
                drNEU.Item("wae_EndWert") = gtDepotwertAkt - gtDepotwertStart

                If gtDepotwertStart > 0 Then
                    drNEU.Item("dbl_Rendite") = (gtDepotwertAkt - gtDepotwertStart) / gtDepotwertStart
                Else
                    drNEU.Item("dbl_Rendite") = 0
                End If

                dtDepots.Rows.Add(drNEU)

            Finally
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Public entry to the web lookup; on failure it returns False and sets kurs to 0.
    ''' </summary>
    Public Function Kurs_ermitteln(ByVal URL As String, ByVal TextVorKurs As String, ByVal jnKomma As Boolean, ByRef kurs As Double) As Boolean

        If Not Start(URL, TextVorKurs, jnKomma, kurs) Then kurs = 0 : Return False
        Return True

    End Function

    ''' <summary>
    ''' Downloads the page, strips markup and searches for the first marker occurrence that is
    ''' followed by a readable number. It returns False when the download is empty, the marker is
    ''' missing, no number is found or an exception occurs.
    ''' </summary>
    Private Function Start(ByVal Url As String, ByVal TextDavor As String, ByVal deziKomma As Boolean, ByRef kurs As Double) As Boolean

        Dim Wert As Double
        Dim Position As Integer = 0
        Dim Kurstext As String
        Wert = 0

        GanzerText = ""
        GanzerText = Internetpage_lesen(Url)
        If GanzerText = "" Then
            Return False
        End If

        Try

            ' Tags are removed first and line breaks afterwards, so a marker and a price in
            ' separate cells or lines end up next to each other in one string.
            GanzerText = StripTags(GanzerText)
            GanzerText = EntfernenHTMLdiverse(GanzerText)

            ' Tries each occurrence of the marker in turn. When no number follows one occurrence,
            ' the text up to the end of that marker is dropped and the search repeats. The loop
            ' ends when a number is parsed, the marker is no longer found, or the marker is empty
            ' and no number follows; each pass shortens
            ' the text only if the marker is non-empty.
            Do

                Position = vb.InStr(GanzerText, TextDavor)
                If Position = 0 Then
                    kurs = 0
                    Return False
                End If

                Kurstext = ""

                ' Up to 200 characters after the marker are examined. Example: cleaned text "Kurs:
                ' 12,34 EUR" with marker "Kurs:" gives " 12,34 EUR", which ZahlAusString reads as
                ' 12.34 in comma mode.
                Kurstext = vb.Mid(GanzerText, Position + vb.Len(TextDavor), 200)
                Wert = ZahlAusString(Kurstext, deziKomma)

                If Wert <> Double.MinValue Then Exit Do
                If vb.Len(TextDavor) = 0 Then Exit Do

                ' Mid is 1-based, so this keeps the text starting just after the marker; the next
                ' InStr then finds the following occurrence.
                GanzerText = vb.Mid(GanzerText, Position + TextDavor.Length)

            Loop

        Catch ex As Exception
            kurs = 0
            Return False
        End Try

        ' Reached when an empty marker stopped the loop without a number.
        If Wert = Double.MinValue Then
            kurs = 0
            Return False
        End If

        kurs = Wert

        Return True

    End Function

    ''' <summary>
    ''' Plain GET download of the whole response as a string. Any exception, such as a failed
    ''' request or an error status, returns an empty string, which Start treats as failure.
    ''' </summary>
    Private Function Internetpage_lesen(ByVal sUrl) As String

        Try

            Dim oWebRQ As System.Net.WebRequest
            Dim oWebResp As System.Net.WebResponse
            Dim oReader As StreamReader
            Dim sResult As String

            oWebRQ = System.Net.WebRequest.Create(sUrl)
            oWebRQ.Method = "GET"

            oWebResp = oWebRQ.GetResponse
            Using oWebResp
                oReader = New StreamReader(oWebResp.GetResponseStream)
                Using oReader
                    sResult = oReader.ReadToEnd
                    oReader.Close()
                    oWebResp.Close()
                End Using
            End Using

            Return sResult

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Alternative download through WebClient, using the system's default encoding and a policy
    ''' that bypasses the cache; any exception returns an empty string.
    ''' </summary>
    Private Function Internetpage_lesen1(ByVal sUrl) As String

        Try

            Dim web As New System.Net.WebClient
            With web
                .Encoding = System.Text.Encoding.Default
                .CachePolicy = New System.Net.Cache.RequestCachePolicy( _
                               System.Net.Cache.RequestCacheLevel.NoCacheNoStore)
            End With

            Try
                Return web.DownloadString(sUrl)
            Catch ex As Exception
                Return ""
            End Try

        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Deletes everything from each "&lt;" up to the next "&gt;", so "&lt;td&gt;12,34&lt;/td&gt;"
    ''' becomes "12,34".
    ''' </summary>
    Private Function StripTags(ByVal HTML As String) As String
        Return Regex.Replace(HTML, "<[^>]*>", "")
    End Function

    ''' <summary>
    ''' Turns non-breaking space entities into spaces and removes CR/LF pairs, lone line feeds and
    ''' tabs. A lone carriage return stays in the text.
    ''' </summary>
    Private Function EntfernenHTMLdiverse(ByVal HTML As String) As String

        Dim ZaehlerPosition As Integer = 0

        HTML = HTML.Replace("&nbsp;", " ")
        HTML = HTML.Replace(vbCrLf, "")
        HTML = HTML.Replace(vbLf, "")
        HTML = HTML.Replace(vbTab, "")
        Return HTML

    End Function

    ''' <summary>
    ''' Reads digits from the start of s, skips spaces and ignores the separator that is not the
    ''' decimal one (thousands). It accepts the decimal separator once, stops at a second one and
    ''' stops at any other character. Example in comma mode: "1.234,56 EUR" gives "1234,56".
    ''' </summary>
    Private Function ZahlAusString(ByVal s As String, ByVal KommaIstDezimal As Boolean) As Double
        ' Nur positive Zahlen erfasst

        Dim c As Char
        Dim i As Integer
        Dim ErfasseZeichen As String = ""
        Dim KommaVorhanden As Boolean = False

        For i = 1 To vb.Len(s)
            c = Mid$(s, i, 1)

            Select Case c

                ' Spaces are skipped, so "1 234" is read as 1234.
                Case " "c

                Case "0"c To "9"c
                    ErfasseZeichen = ErfasseZeichen & c
                Case ","c
                    If KommaIstDezimal = True Then
                        If KommaVorhanden Then Exit For
                        KommaVorhanden = True
                        ErfasseZeichen = ErfasseZeichen & c
                    End If
                Case "."c
                    If KommaIstDezimal = False Then
                        If KommaVorhanden Then Exit For
                        KommaVorhanden = True
                        ' The period is stored as a comma, so the collected string always uses a
                        ' comma decimal mark. IsNumeric and CDbl below read it with the current
                        ' culture, which must treat the comma as the decimal separator for 12,34
                        ' to become 12.34.
                        ErfasseZeichen = ErfasseZeichen & ","
                    End If
                Case Else

                    ' A minus sign or leading text also ends the scan, so " EUR 12,34" collects
                    ' nothing and gives the failure value.
                    Exit For
            End Select

        Next

        If IsNumeric(ErfasseZeichen) Then
            Return CDbl(ErfasseZeichen)
        Else
            ' Double.MinValue is the "no number" value that Start checks for.
            Return Double.MinValue
        End If

    End Function


    ''' <summary>
    ''' Manual price entry: loads the same set of securities plus txt_UrlWPInfo, lets the user type
    ''' prices in a modal form, and on OK writes them with the form's date.
    ''' </summary>
    Public Sub Kurse_Aktualisieren_Manuell(ByVal Kunde1_DB2_ As Byte)
        ' anlegen neuer Kurse

        Kunde1_DB2 = Kunde1_DB2_

        otWP = New Class_DBTabelleZumAnzeigen("WP", oDB.Conn)
        If Kunde1_DB2 = 2 Then
            otWP.DT_aus_DB_fuellen(" SELECT DISTINCTROW WP.ID, WP.txt_ISIN, WP.txt_Bezeichnung, WP.dbl_aktKurs, WP.txt_WPArt, WP.dat_Kursdatum, " & _
                                       " WP.txt_waehrungskuerzel, " & _
                                       "  WP.txt_KennNr, WP.txt_WPKZ1, WP.txt_WPKZ2, WP.txt_WPKZ3, WP.txt_KursAktu1 , txt_UrlWPInfo " & _
                                       " FROM (WP INNER JOIN VermVerb ON WP.ID = VermVerb.ID__idWP) INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb " & _
                                       " WHERE byt_ArtKursAktu=1 " & _
                                       " AND WP.lon_WPArt1 < 4 " & _
                                       " AND Vertrag.jn__geloescht = false" & _
                                       " ORDER BY lon_WPArt1, WP.txt_Bezeichnung")
        Else
            otWP.DT_aus_DB_fuellen(" SELECT DISTINCTROW WP.ID, WP.txt_ISIN, WP.txt_Bezeichnung, WP.dbl_aktKurs, WP.txt_WPArt, WP.dat_Kursdatum, " & _
                                   " WP.txt_waehrungskuerzel, " & _
                                   "  WP.txt_KennNr, WP.txt_WPKZ1, WP.txt_WPKZ2, WP.txt_WPKZ3, WP.txt_KursAktu1 , txt_UrlWPInfo " & _
                                   " FROM (WP INNER JOIN VermVerb ON WP.ID = VermVerb.ID__idWP) INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb " & _
                                   " WHERE WP.byt_ArtKursAktu=1" & _
                                   " AND VermVerb.ID__idKunde ={Guid {" & IDKunde.ToString & "}}" & _
                                   " AND WP.lon_WPArt1 < 4" & _
                                   " AND Vertrag.jn__geloescht = false" & _
                                   " ORDER BY VermVerb.ID__idDepot, WP.lon_WPArt1, WP.txt_Bezeichnung ")
        End If

        If otWP.Get_DT.Rows.Count = 0 Then
            MessageBox.Show("Keine Wertpapiere vorhanden.", "Kursaktualisierung")
            Exit Sub
        End If

        ' Receives the prices the user types in Form_KurseManuell; rows left non-numeric are not
        ' changed.
        otWP.Get_DT.Columns.Add("NeuerKurs", GetType(Double))

        Dim f As New Form_KurseManuell(Kunde1_DB2, otWP)
        ' Owned by the main window: the calling dialog hides itself meanwhile, and under Mono a
        ' dialog owned by a hidden window is hidden with it.
        f.ShowDialog(M_Prog.MainForm)

        ' Kursaktualisierung in Tabelle Kurse
        If f.Get_result = eAenderArt.OK Then

            ' Loads every WP record so the entered prices can be saved through a DataTable in one
            ' batch at the end.
            Dim ot As New Class_DBTabelle("WP", oDB.Conn)
            ot.DT_aus_DB_fuellen("SELECT ID, dbl_aktKurs, dat_Kursdatum FROM WP ORDER BY ID", False)

            Dim dr, dr1 As DataRow
            Dim IsNum As Boolean

            For Each dr In otWP.Get_DT.Rows

                For Each dr1 In ot.Get_DT.Rows

                    ' Nested scan matches each edited security to its WP row by ID.
                    If dr("ID") = dr1("ID") Then

                        IsNum = IsNumeric(dr("NeuerKurs"))
                        If IsNum Then
                            dr1("dat_Kursdatum") = f.dtp_Kursdatum.Value.Date
                            dr1("dbl_AktKurs") = dr("NeuerKurs")
                            ' The history row is written at once by SQL, while the WP price and
                            ' date are saved only when Daten_Speichern_in_DB runs after the loops.
                            NeuerWPKursInHistorieSchreiben(dr.Item("ID"), CDbl(dr("NeuerKurs")), f.dtp_Kursdatum.Value.Date)
                        End If
                    End If
                Next
            Next

            ot.Daten_Speichern_in_DB()
            ' Recalculation follows the save so it reads the new WP prices.
            HeaderDaten_nach_Kursaktualisierung_berechnen()
        End If
        f.Close()

    End Sub

    ''' <summary>
    ''' Sets the price and date of one WP record directly by SQL, then records the same price in the
    ''' history table.
    ''' </summary>
    Private Sub NeuerWPKursInDBschreiben_und_Berechnen(ByVal IDWP As Guid, ByVal KursNeu As Double, ByVal KursDatum As Date)

        Dim sSQL As String

        ' ToString uses the current culture, so a comma decimal mark is replaced with the period
        ' that the SQL text needs; for example 12,5 becomes 12.5.
        sSQL = " UPDATE WP SET dat_Kursdatum=" & DatumInSQL(KursDatum) & _
               ", dbl_aktKurs=" & KursNeu.ToString.Replace(",", ".") & _
               " WHERE ID={Guid {" & IDWP.ToString & "}}"
        db_ExecuteNonQuery(sSQL, oDB.Conn)

        NeuerWPKursInHistorieSchreiben(IDWP, KursNeu, KursDatum)

    End Sub

    ''' <summary>
    ''' Keeps one Kurse row per security and date. With no row it inserts one that holds only the
    ''' closing price; with exactly one row it updates it and clears the first, high and low prices.
    ''' With more than one row it changes nothing.
    ''' </summary>
    Private Sub NeuerWPKursInHistorieSchreiben(ByVal IDWP As Guid, ByVal KursNeu As Double, ByVal KursDatum As Date)

        Dim rc As Integer
        Dim lAnzahl As Integer
        Dim Sql As String

        lAnzahl = CType(DB_Scalar("SELECT Count(*) FROM Kurse WHERE ID__IDWP={Guid {" & IDWP.ToString & "}} AND Dat_Datum=" & _
                                  DatumInSQL(KursDatum), oDB.Conn), Integer)

        If lAnzahl = 0 Then
            ' neues Datum eintragen

            Sql = "INSERT INTO Kurse (ID__IDWP, Dat_Datum, dbl_Erster, dbl_Hoch, dbl_Tief, dbl_Schluss) VALUES ({Guid {" & _
                   IDWP.ToString & "}}, " & DatumInSQL(KursDatum) & ", " & _
                    " NULL, NULL, NULL, " & KursNeu.ToString.Replace(",", ".") & ")"
            db_ExecuteNonQuery(Sql, oDB.Conn)

        End If

        If lAnzahl = 1 Then
            ' vorhanden, update, andersrum geht nicht

            Sql = " UPDATE Kurse  SET Dat_Datum=" & DatumInSQL(KursDatum) & ", dbl_Schluss=" & KursNeu.ToString.Replace(",", ".") & _
                  ", dbl_Erster=NULL, dbl_Hoch=NULL, dbl_Tief=NULL " & _
                  " WHERE ID__IDWP={Guid {" & IDWP.ToString & "}}" & _
                  " AND Dat_Datum=" & DatumInSQL(KursDatum)

            rc = db_ExecuteNonQuery(Sql, oDB.Conn)

            ' The update should affect exactly that one row; any other count is shown to the user.
            If rc <> 1 Then MsgBox(" Kurs wurde nicht gespeichert")

        End If

    End Sub

    ''' <summary>
    ''' Currency update for the whole database: it copies the rates into WP first, then recalculates
    ''' the contracts, then converts the stored foreign amounts with the same rates.
    ''' </summary>
    Public Sub Kurse_Aktualisieren_Waehrungskurse()

        Kunde1_DB2 = 2

        WaehrungskurseInWPTabelle()

        HeaderDaten_nach_Kursaktualisierung_berechnen()
        VermVerb_EinAus_WertAktuell_wgWhrg_neuberechnen()

    End Sub

    ''' <summary>
    ''' Converts foreign-currency amounts to the home currency by dividing by Laender.KursBrief,
    ''' matched on the ISO number. Example: 1100 at KursBrief 1.1 becomes 1000. Then it recomputes
    ''' annual amounts from the converted EinAus values, so the statement order matters.
    ''' </summary>
    Private Sub VermVerb_EinAus_WertAktuell_wgWhrg_neuberechnen()

        Dim Sql As String
        Dim rc As Integer

        ' Positions with jn__VermFord false are converted only when a non-deleted contract links
        ' to them.
        Sql = " Update VermVerb, Vertrag, Laender " & _
              " SET VermVerb.wae_WertAktuell = (VermVerb.wae_WertAktuell_WHRG / Laender.KursBrief) " & _
              " WHERE Vertrag.ID__VermVerb = VermVerb.ID " & _
              " AND Laender.ISONum = VermVerb.lon_Whrg " & _
              " AND Vertrag.jn__geloescht=false " & _
              " AND VermVerb.lon_Whrg<>0 " & _
              " AND VermVerb.jn__VermFord = false "
        db_ExecuteNonQuery(Sql, oDB.Conn)

        ' Positions with jn__VermFord true are converted without a contract join.
        Sql = " Update VermVerb, Laender " & _
              " SET VermVerb.wae_WertAktuell = (VermVerb.wae_WertAktuell_WHRG / Laender.KursBrief) " & _
              " WHERE Laender.ISONum = VermVerb.lon_Whrg " & _
              " AND VermVerb.lon_Whrg<>0 " & _
              " AND VermVerb.jn__VermFord = True "
        db_ExecuteNonQuery(Sql, oDB.Conn)

        Sql = " Update EinAus, Vertrag, Laender " & _
              " SET EinAus.wae_BETRAG = (EinAus.wae_BETRAG_WHRG / Laender.KursBrief) " & _
              " WHERE Vertrag.ID = EinAus.ID__Vertrag " & _
              " AND Laender.ISONum = EinAus.lon_waehrung " & _
              " AND Vertrag.jn__geloescht=false " & _
              " AND EinAus.lon_Waehrung<>0" & _
              " AND EinAus.lon_waehrung is not null "
        rc = db_ExecuteNonQuery(Sql, oDB.Conn)

        ' Intervals up to 12 are annualized as amount divided by interval times 12; for example
        ' 300 with interval 3 gives 1200.
        Sql = " Update EinAus, Vertrag " & _
              " SET EinAus.wae_jahrBetrag = (EinAus.wae_BETRAG / EinAus.BYT_INTERVALLALLMON * 12) " & _
              " WHERE EinAus.lon_waehrung <> 0" & _
              " AND EinAus.lon_waehrung is not null " & _
              " AND EinAus.byt_intervallAllMon <= 12 " & _
              " AND EinAus.ID__Vertrag=Vertrag.ID " & _
              " AND Vertrag.jn__geloescht=false "
        rc = db_ExecuteNonQuery(Sql, oDB.Conn)

        ' Interval value 13 is annualized with the factor 365/7; for example 10 gives about
        ' 521.43.
        Sql = " Update EinAus, Vertrag " & _
              " SET EinAus.wae_jahrBetrag = (EinAus.wae_BETRAG * 365 / 7) " & _
              " WHERE EinAus.lon_waehrung <> 0" & _
              " AND EinAus.lon_waehrung is not null " & _
              " AND EinAus.byt_intervallAllMon = 13 " & _
              " AND EinAus.ID__Vertrag=Vertrag.ID " & _
              " AND Vertrag.jn__geloescht=false "
        rc = db_ExecuteNonQuery(Sql, oDB.Conn)

        ' Interval value 99 gets an annual amount of 0.
        Sql = " Update EinAus, Vertrag " & _
              " SET EinAus.wae_jahrBetrag = 0 " & _
              " WHERE EinAus.lon_waehrung <> 0" & _
              " AND EinAus.lon_waehrung is not null " & _
              " AND EinAus.byt_intervallAllMon = 99 " & _
              " AND EinAus.ID__Vertrag=Vertrag.ID " & _
              " AND Vertrag.jn__geloescht=false "
        rc = db_ExecuteNonQuery(Sql, oDB.Conn)

    End Sub

    ''' <summary>
    ''' Copies KursBrief into WP.dbl_waehrungskurs for every security whose currency number matches
    ''' a country flagged WK with a positive ISO number.
    ''' </summary>
    Private Sub WaehrungskurseInWPTabelle()

        Dim Sql As String

        Sql = "  UPDATE Laender, WP " & _
          " SET  WP.dbl_waehrungskurs = Laender.KursBrief " & _
          " WHERE WP.lon_wahrung = Laender.ISONum " & _
          " AND Laender.ISONum >0 AND Laender.WK=true "

        db_ExecuteNonQuery(Sql, oDB.Conn)

    End Sub

    Private Sub ErtragAufgrundWaehrungskurs_setzen()

    End Sub

    ''' <summary>
    ''' Records today's rate of each flagged currency that has a KursBrief in WKurse, adding a row
    ''' for today or overwriting the existing one, and saves all changes in one batch. Errors are
    ''' reported through Fehler, not raised.
    ''' </summary>
    Public Shared Sub Waehrungskurse_In_Historie_schreiben()

        Dim drWK As DataRow
        Dim daAry() As DataRow
        Dim otWK As Class_DBTabelleZumAnzeigen
        Dim otWKer As Class_DBTabelle
        Dim dr As DataRow

        Try

            otWKer = New Class_DBTabelle("WKurse", oDB.Conn)
            ' Only rows from the last year are loaded; that is enough because only today's date is
            ' looked up below.
            otWKer.DT_aus_DB_fuellen("SELECT * FROM WKurse WHERE dat_Datum>" & DatumInSQL(Date.Today.Date.AddYears(-1)), False)

            otWK = New Class_DBTabelleZumAnzeigen("Laender", oDB.Conn)
            otWK.DT_aus_DB_fuellen("SELECT ISONum, KursBrief FROM Laender WHERE (WK=true) AND (KursBrief IS NOT NULL)")

            For Each drWK In otWK.Get_DT.Rows

                ' ISO number 0 is skipped, so no history row is kept for it.
                If drWK("ISONum") = 0 Then Continue For

                daAry = otWKer.Get_DT.Select("dat_Datum=" & DatumInSQL(Date.Today.Date) & " AND int_waehrung=" & drWK("ISONum").ToString)

                If daAry.Length = 0 Then
                    dr = otWKer.Get_NeueDataRow
                    dr("int_waehrung") = drWK("ISONum")
                    dr("dat_Datum") = Date.Today.Date
                    dr("dbl_Kurs") = drWK("KursBrief")
                    otWKer.NeueZeile_zu_DT_Hinzufuegen(dr)
                Else
                    daAry(0).Item("dbl_Kurs") = drWK("KursBrief")

                End If

            Next

            otWKer.Daten_Speichern_in_DB()

        Catch ex As Exception
            Fehler(ex, "Class_KursAktualisierung > Waehrungskurse_in_Historie_schreiben :" & ControlChars.NewLine & _
                    "Fehler beim Speichern der aktuellen Währungskurse in die Kurstabelle")
        End Try

    End Sub

    ''' <summary>
    ''' Writes one currency rate for a given date: it inserts a row when none exists for that date
    ''' and currency, otherwise it overwrites the rate. A count that is not numeric is treated as 0
    ''' and leads to an insert.
    ''' </summary>
    Public Shared Sub Waehrungskurs_In_Historie_schreiben(ByVal Datum As Date, ByVal ISONum As Integer, ByVal Kurs As Double)
        '22.01.08

        ' am übergebenen Datum

        Dim rc As Object = Nothing
        Dim lAnzahl As Integer = 0
        Dim Sql As String
        Dim lResult As Object

        Try

            rc = DB_Scalar(" SELECT Count(*) FROM WKurse WHERE dat_Datum=" & _
                              DatumInSQL(Datum) & " AND int_waehrung=" & ISONum.ToString, oDB.Conn)

            If IsNumeric(rc) Then lAnzahl = CType(rc, Integer)

            If lAnzahl = 0 Then
                ' neues Datum eintragen

                Sql = " INSERT INTO WKurse " & _
                      " (int_waehrung, dat_Datum, dbl_Kurs) VALUES " & _
                      " (" & ISONum.ToString & ", " & _
                      DatumInSQL(Datum) & ", " & _
                      Kurs.ToString.Replace(",", ".") & ")"

                lResult = db_ExecuteNonQuery(Sql, oDB.Conn)

            Else
                ' vorhanden, update, andersrum geht nicht

                Sql = " Update WKurse " & _
                      " SET int_waehrung=" & ISONum.ToString & _
                      ", dat_Datum=" & DatumInSQL(Datum) & _
                      ", dbl_Kurs=" & Kurs.ToString.Replace(",", ".") & _
                      " WHERE dat_Datum=" & DatumInSQL(Datum) & _
                      " AND int_waehrung=" & ISONum.ToString

                lResult = db_ExecuteNonQuery(Sql, oDB.Conn)

            End If

        Catch ex As Exception
            Fehler(ex, "Class_KursAktualisierung > Waehrungskurs_in_Historie_schreiben :" & ControlChars.NewLine & _
                    "Fehler beim Speichern eines Währungskurses in die Kurstabelle")
        End Try

    End Sub

    ''' <summary>
    ''' Recalculates the header data of every qualifying contract in the database. The scope field
    ''' stays at 2 for later calls on this instance.
    ''' </summary>
    Public Sub Headerdaten_Aller_Wertpapiere_Neu_berechnen_und_Speichern()
        '07.11.11

        Kunde1_DB2 = 2
        HeaderDaten_nach_Kursaktualisierung_berechnen()

    End Sub

    ''' <summary>
    ''' Loads the non-deleted contracts with byt_Dialog 13, 14, 15 or 18, limited to IDKunde unless
    ''' the scope is 2. It hands each one to Class_Fondssparen for value 15 or to Class_Wertpapier
    ''' otherwise, and shows progress in a wait window.
    ''' </summary>
    Private Sub HeaderDaten_nach_Kursaktualisierung_berechnen()

        Dim ot As Class_DBTabelleZumAnzeigen
        Dim Sql As String
        Dim wp As Class_Wertpapier
        Dim FondsSparen As Class_Fondssparen
        Dim dr As DataRow
        Dim formW As Form_warten

        ' 15=Fondssparen
        Try

            formW = New Form_warten("Daten werden berechnet..", False)
            formW.ProgressBar1.Step = 1
            Sql = " SELECT ID, byt_Dialog FROM Vertrag WHERE byt_Dialog in(13,14,15,18) AND jn__geloescht=false "

            If Kunde1_DB2 = 1 Then
                Sql = Sql & " AND (ID__idKunde ={Guid {" & IDKunde.ToString & "}})"
            End If

            ot = New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
            ot.DT_aus_DB_fuellen(Sql)

            ' The progress bar advances one step per contract, so its maximum is the number of
            ' contracts.
            formW.ProgressBar1.Maximum = ot.Get_DT.Rows.Count
            formW.Show()
            formW.Update()

            wp = New Class_Wertpapier
            FondsSparen = New Class_Fondssparen

            For Each dr In ot.Get_DT.Rows

                If dr("byt_Dialog") = 15 Then
                    FondsSparen.Kurs_aktualisiert(CType(dr("ID"), Guid))
                Else
                    wp.Kurs_aktualisiert(CType(dr("ID"), Guid))
                End If
                formW.ProgressBar1.PerformStep()
                formW.Update()
            Next
            formW.Ende()
            formW.Dispose()
            wp = Nothing : FondsSparen = Nothing

        Catch ex As Exception
            Fehler(ex, "Class_Kursaktualisierung > HeaderDaten_nach_Kursaktualisierung_berechnen1")
        End Try

    End Sub


End Class
