' Collects the securities detail records (DetailWertpapier IDs) for a chosen set of depots or
' portfolios, then builds DataTables from them: a list for display, a day-by-day value history,
' and value breakdowns by sector, country, safety class, security name and security type. WPSaetze
' must run first, because it fills the private IDsWPD array. Every other public method reads that
' array to build its WHERE filter, as an OR chain of Guid literals, or as "(1=2)" when it is
' empty. Database access goes through the shared oDB.Conn connection, directly with OleDbCommand
' in WPSaetze and through the table and command helper classes elsewhere. The SQL field is scratch
' text that several methods overwrite.
Imports System.Data.OleDb
Public Class Class_Depotauswertungen
    ''' <summary>
    ''' Stays Nothing until WPSaetze runs, so calling any other public method first fails at
    ''' IDsWPD.Length; after WPSaetze it is an array, possibly empty, and every filter below is
    ''' built from it.
    ''' </summary>
    Private IDsWPD() As Guid ' Array der Wpsätze, die für Berechnungen herangezogen werden
    ''' <summary>
    ''' Overwritten by each WPSaetze call and picks which of its two query branches runs.
    ''' </summary>
    Private Tdepots_Fportfolios As Boolean = True   ' Es wurden Depots ausgewählt. (evtl auch alle) wenn false dann Portfolios
    Private Depots() As Guid   ' ID's der selektierten Depots, wenn Depots selektiert
    ''' <summary>
    ''' Expected as names separated by ';'; WPSaetze splits on that character and trims each part
    ''' before querying.
    ''' </summary>
    Private Portfolios As String   ' Namen der selektierten Portfolios, wenn Portfolios selektiert.
    ' gemeinsam genutzt
    Private SQL As String = "" ' Filter zusammenstellen
    ''' <summary>
    ''' Daten_WPs_ermitteln replaces this reference with a new table on each call, so callers should
    ''' read the field again afterwards rather than keep the old reference.
    ''' </summary>
    Public DTDEGES As New DataTable ' Tabelle mit allen Wertpapiersätzen, nur Dgeschlossene eleminiert
    ' Funkion ist ein Object von außerhalb Klasse
    Public Sub WPSaetze(ByVal Tdepots_Fportfolios1 As Boolean, ByVal Depots1() As Guid, ByVal Portfolios1 As String)
        Tdepots_Fportfolios = Tdepots_Fportfolios1
        Depots = Depots1
        Portfolios = Portfolios1
        ' The two Ifs test the same Boolean, so exactly one branch runs per call.
        If Tdepots_Fportfolios = True Then ' Depots wurden selektiert
            ' jetzt Wertpapiersätze ermitteln, die die auch alle Verträge auswerten
            Dim IDsWPDE As New List(Of Guid)
            ' An empty Depots array skips the loop and leaves IDsWPD as an empty array, which
            ' later filters turn into "(1=2)".
            For i As Integer = 0 To Depots.Length - 1
                ' Jet/Access syntax for a Guid literal; the value comes from Guid.ToString, so
                ' only hex digits and dashes enter the SQL text.
                SQL = " Select Vertrag.ID__Vertragsdetails " _
                & " FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " _
                & " WHERE VermVerb.ID__idDepot = {Guid {" & Depots(i).ToString & "}}"
                Dim cmd As New OleDbCommand(SQL, oDB.Conn)
                Try
                    ' The connection is shared, so it is opened only when it is not already open.
                    If oDB.Conn.State <> ConnectionState.Open Then
                        oDB.Conn.Open()
                    End If
                    Using dr As OleDbDataReader = cmd.ExecuteReader()
                        Do While dr.Read() = True
                            IDsWPDE.Add(CType(dr("ID__Vertragsdetails"), Guid))
                        Loop
                    End Using
                Finally
                    ' Closing after every depot means the next iteration reopens the connection;
                    ' the loop body relies on the Open check above for that.
                    If oDB.Conn.State = ConnectionState.Open Then
                        oDB.Conn.Close()
                    End If
                End Try
            Next i
            ' Converted once after all depots, so IDsWPD holds the IDs of every selected depot in
            ' depot order.
            IDsWPD = IDsWPDE.ToArray
        End If
        If Tdepots_Fportfolios = False Then ' Portfolios wurden selektiert
            Dim IDsWPDE As New List(Of Guid)
            ' String.Split always yields at least one element, so the loop below runs at least
            ' once; a Nothing string would throw here instead.
            Dim St() As String = Portfolios.Split(";"c)
            For i As Integer = 0 To St.Length - 1
                ' jetzt Wertpapiersätze ermitteln
                SQL = " Select ID " _
                 & " FROM DetailWertpapier" _
                & " WHERE txt_Portfolio=?"
                Dim cmd As New OleDbCommand(SQL, oDB.Conn)
                ' OleDb binds parameters by position to the '?' marker, so the name given here
                ' does not matter, only the order. Trim turns "A; B" into the names "A" and "B".
                cmd.Parameters.AddWithValue("@Portfolio", Trim(St(i)))
                Try
                    If oDB.Conn.State <> ConnectionState.Open Then
                        oDB.Conn.Open()
                    End If
                    Using dr As OleDbDataReader = cmd.ExecuteReader()
                        Do While dr.Read() = True
                            IDsWPDE.Add(CType(dr("ID"), Guid))
                        Loop
                    End Using
                Finally
                    If oDB.Conn.State = ConnectionState.Open Then
                        oDB.Conn.Close()
                    End If
                End Try
                ' Runs after each portfolio while the list keeps growing, so after the last pass
                ' IDsWPD holds the IDs of all listed portfolios.
                IDsWPD = IDsWPDE.ToArray
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Loads, for the selected detail records, the current value, gain/loss, invested amount, yield
    ''' and security name. It joins through Vertrag and VermVerb to WP, keeps only records with
    ''' dbl_Stueck &gt; 0, sorts by name and leaves the result in DTDEGES.
    ''' </summary>
    Public Sub Daten_WPs_ermitteln() ' für WPS für Tabelle zum anzeigen
        Dim sqlID As String = ""
        ' "(1=2)" is never true, so with no IDs the query still runs and returns the expected
        ' columns with zero rows.
        If IDsWPD.Length = 0 Then
            sqlID = "(1=2)"
        Else
            sqlID = "("
            ' With IDs a and b this builds "(DetailWertpapier.ID={Guid {a}} OR
            ' DetailWertpapier.ID={Guid {b}} OR " before trimming.
            For Each woID As Guid In IDsWPD
                sqlID = sqlID & "DetailWertpapier.ID={Guid {" & woID.ToString & "}} OR "
            Next
            ' Cuts the three characters "OR " from the end, leaving a trailing space before the
            ' closing parenthesis is appended.
            sqlID = sqlID.Substring(0, sqlID.Length - 3)
            sqlID = sqlID & ")"
        End If
        Dim Tabell As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        ' Zunächst nur die WPDS abfüllen
        Dim SqlWP As String = " SELECT DetailWertpapier.wae_Stand, " _
        & "DetailWertpapier.wae_GewinnVerlust, " _
        & "DetailWertpapier.wae_investiert, " _
        & "WP.txt_Bezeichnung, " _
        & "DetailWertpapier.dbl_Rendite " _
        & "FROM  (((DetailWertpapier INNER JOIN " _
        & "       Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN " _
        & "       VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN " _
        & "       WP ON VermVerb.ID__idWP = WP.ID) " _
        & " WHERE " & sqlID & " AND (DetailWertpapier.dbl_Stueck > 0) ORDER BY WP.txt_Bezeichnung"

        Tabell.DT_aus_DB_fuellen(SqlWP)
        ' Clear empties the previous table in place, so any caller still holding that old
        ' reference sees no rows before DTDEGES points to the new one.
        DTDEGES.Clear()
        DTDEGES = Tabell.Get_DT
    End Sub 'DTDEGES mit allen DEGE zum Anzeigen belegen.

    ''' <summary>
    ''' Builds a value history per date across all selected records. For each record it collects
    ''' trades, closing prices, currency rates and cash movements into the scratch table DTZeit,
    ''' carries missing values forward in date order and computes Gesamt and GesamtmC. It then
    ''' writes these into that record's own columns of DTDepEnt under the matching date. Finally it
    ''' carries each column forward over all dates and adds per-date totals. It returns Nothing
    ''' after a message when there are more than 120 records.
    ''' </summary>
    Public Function Daten_Depotentwicklung_ermitteln(ByVal TSProgressbar As ToolStripProgressBar) As DataTable ' für WP-Entwicklung.
        Dim zähler As Integer = 0 ' für Progressbar
        Dim XNW As Integer = 1 ' Kurs pro XNW
        Dim AnzahlDetailsDeges As Integer = 0
        AnzahlDetailsDeges = IDsWPD.Length
        ' The limit bounds the width of DTDepEnt: at 120 records it already has 10 fixed columns
        ' plus 240 S-columns.
        If AnzahlDetailsDeges > 120 Then
            MessageBox.Show("Mehr als 120 Wertpapiersätze können nicht verarbeitet werden. (" & AnzahlDetailsDeges.ToString & ")", "Depot-/Portfolioentwicklung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If
        ' N is the number of records: N Value updates happen in the record loop, and the +4 leaves
        ' room for the four PerformStep calls after it.
        TSProgressbar.Maximum = AnzahlDetailsDeges + 4
        TSProgressbar.Minimum = 0
        TSProgressbar.Visible = True
        ' Zunächst wird die Ablage für die Entwicklung des gesamten Depots erstellt - DTGeputzt. 
        Dim DTDepEnt As New DataTable 'Zunächst leere Tabelle mit den DEGES erstellen.
        ' Dann die Tabelle für die Summenberechnung erstellen.
        Dim DTZeit As New DataTable
        ' Scratch timeline for one record at a time: it is filled per record and emptied again at
        ' the end of each pass, so rows never leak into the next record.
        With DTZeit
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Stueck", GetType(Double)) ' Tagesbestand je Vertrag
            .Columns.Add("Kurs", GetType(Double)) ' Kurs Tagesbestand je Vertrag
            .Columns.Add("WKurs", GetType(Double)) ' Kurs Tagesbestand je Vertrag
            .Columns.Add("KuProXNW", GetType(Integer))
            .Columns.Add("Gesamt", GetType(Double))
            .Columns.Add("Cash", GetType(Double))
            .Columns.Add("CashSaldo", GetType(Double))
            .Columns.Add("GesamtmC", GetType(Double))
            ' The code below writes only 1 (trade-day and cash rows) and 2 (price and currency
            ' rate rows). Sorting by "Datum, Art" therefore puts a record's trade or cash row
            ' ahead of price rows of the same date.
            .Columns.Add("Art", GetType(Byte)) ' 0=kauf, 1=Cash, 2=KurseE, 3=KurseW
            .Columns.Add("Loe", GetType(Byte)) ' wenn Datum schon in DT gleichen Datums
        End With
        ' Column layout by index: 0 Datum, 1 Cash, 2 to 9 Summe1 to Summe8, then from index 10 the
        ' S-columns. For N records, S1 to SN hold Gesamt and S(N+1) to S(2N) hold GesamtmC, and
        ' column Sj sits at index 9+j.
        With DTDepEnt
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Cash", GetType(Double))
            .Columns.Add("Summe1", GetType(Double))
            .Columns.Add("Summe2", GetType(Double))
            .Columns.Add("Summe3", GetType(Double))
            .Columns.Add("Summe4", GetType(Double))
            .Columns.Add("Summe5", GetType(Double))
            .Columns.Add("Summe6", GetType(Double))
            .Columns.Add("Summe7", GetType(Double))
            .Columns.Add("Summe8", GetType(Double))
        End With
        With DTDepEnt ' Wertpapiertabellenfelder erzeugen.
            For j As Integer = 1 To AnzahlDetailsDeges * 2 '*2, Stückzahl und gesamt
                .Columns.Add("S" & j.ToString, GetType(Double))
            Next
        End With
        '----------------------------
        Dim TabellKV As New Class_DBTabelleZumAnzeigen("KaufVerkauf", oDB.Conn)
        Dim tabKurse As New Class_DBTabelleZumAnzeigen("Kurse", oDB.Conn)
        Dim tabWKurse As New Class_DBTabelleZumAnzeigen("WKurse", oDB.Conn)
        Dim DTKV As DataTable  ' Tabelle der KaufVerkauf-Sätze
        Dim WaeID As Object
        ' zähler counts records from 1 and also serves as the column offset when writing into
        ' DTDepEnt below.
        For Each ID As Guid In IDsWPD
            zähler = zähler + 1
            TSProgressbar.Value = zähler
            SQL = " Select VermVerb.ID__idWP " _
            & "FROM  ((DetailWertpapier INNER JOIN " _
            & "      Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN " _
            & "      VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " _
            & "WHERE DetailWertpapier.ID = {Guid {" & ID.ToString & "}} "
            ' Finds the security (WP) of the record via Vertrag and VermVerb. Its lon_KursProXNW
            ' becomes XNW, which later divides Stück × Kurs in the Gesamt formula.
            Dim WpID0 As Guid = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
            XNW = Class_DBCmd.DB_Scalar("Select lon_KursProXNW FROM WP WHERE ID={Guid {" & WpID0.ToString & "}}", oDB.Conn)
            ' Werte einfüllen
            ' Kaufverkaufsätze ermitteln, korrekt sortieren, aber alle Kaufverkaufsätze im Vertrag.
            SQL = " SELECT  KaufVerkauf.*  " _
            & "FROM    ((DetailWertpapier INNER JOIN " _
            & "          Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN " _
            & "          (VermVerb INNER JOIN " _
            & "          KaufVerkauf ON VermVerb.ID = KaufVerkauf.ID__idVermVerb) ON Vertrag.ID__VermVerb = VermVerb.ID) " _
            & " WHERE   DetailWertpapier.ID = {Guid {" & ID.ToString & "}} AND" _
            & "     byt_Kauf <> 2 " _
            & " ORDER BY dat_Datum, byt_Kauf "
            ' Loads every buy/sell row of the contract except byt_Kauf = 2. The rows are ordered
            ' by date and then byt_Kauf, so on one day type 1 rows are handled before type 3 rows.
            TabellKV.DT_aus_DB_fuellen(SQL)
            DTKV = TabellKV.Get_DT
            ' Date.MinValue marks that no trade date has been seen yet, so the first row never
            ' emits a summary row.
            Dim duKV As Date = Date.MinValue
            Dim StPo As Double = 0 ' Bestand nach 
            Dim DblKu As Double = 0
            Dim cash As Double = 0
            Dim DblWKu As Double = 0

            ' in die eigentliche Tabelle kopieren.
            If DTKV.Rows.Count = 0 Then
                ' A record without trades writes nothing into DTDepEnt; its S-columns stay empty
                ' and are filled with 0 by the forward-fill after the loop.
                DTZeit.Rows.Clear()
            Else ' Tabelle bearbeiten
                For Each DR As DataRow In DTKV.Rows
                    ' On each date change, one Art 1 row is emitted for the previous date. It
                    ' holds the running share count StPo, which carries across dates, and only
                    ' that day's cash, which then resets. Example: buy 10 for 500 on 1 Mar and
                    ' sell 4 for 240 on 5 Mar give 1 Mar Stück 10 Cash -500 and 5 Mar Stück 6 Cash
                    ' +240.
                    If DR("Dat_Datum") <> duKV And duKV <> Date.MinValue Then
                        Dim nrB As DataRow = DTZeit.NewRow
                        nrB("Datum") = duKV
                        nrB("Kurs") = DblKu
                        nrB("WKurs") = DblWKu
                        nrB("KuProXNW") = XNW
                        nrB("Stueck") = StPo
                        nrB("Cash") = cash
                        nrB("Art") = 1
                        DTZeit.Rows.Add(nrB)
                        duKV = DR("dat_Datum")
                        DblKu = DR("dbl_Kurs")
                        DblWKu = DR("dbl_WhrgKurs")
                        cash = 0
                    End If
                    DblKu = DR("dbl_Kurs")
                    DblWKu = DR("dbl_WhrgKurs")
                    duKV = DR("dat_Datum")
                    ' Type 1 adds shares and books wae_Gesamt as an outflow; type 3 removes shares
                    ' and books it as an inflow. Any other type only updates the date and the
                    ' prices.
                    If DR("byt_Kauf") = 1 Then
                        StPo = StPo + DR("dbl_Stueck")        ' Stückzahl kaufen
                    End If
                    If DR("Byt_Kauf") = 3 Then
                        StPo = StPo - DR("dbl_Stueck")        ' Stückzahl verkaufen
                    End If
                    If DR("byt_Kauf") = 1 Then
                        cash = cash + (DR("wae_Gesamt") * -1)     ' Kauf
                    End If
                    If DR("Byt_Kauf") = 3 Then
                        cash = cash + DR("wae_Gesamt")            ' Verkauf
                    End If
                Next
                ' Letzten Satz schreiben
                Dim nr As DataRow = DTZeit.NewRow
                ' The loop emits a row only when the date changes, so the last date is written
                ' here after the loop.
                nr("Datum") = duKV
                nr("Kurs") = DblKu
                nr("WKurs") = DblWKu
                nr("KuProXNW") = XNW
                nr("Stueck") = StPo
                nr("Cash") = cash
                nr("Art") = 1
                DTZeit.Rows.Add(nr)
                ' Kurse ergänzen
                Dim drKE() As DataRow = DTKV.Select("", "dat_datum ASC")
                Dim dat As Date = drKE(0)("dat_Datum")
                ' Going back one day makes the strict "dat_Datum >" in the following queries
                ' include prices from the first trade day itself.
                dat = dat.AddDays(-1)
                ' Each closing price becomes an Art 2 row with Kurs set and Stück and WKurs left
                ' empty; the forward-fill below supplies those values.
                SQL = " SELECT * FROM Kurse WHERE ID__IDWP={Guid {" & WpID0.ToString & "}} AND dat_Datum>" & Service.DatumInSQL(dat) & " ORDER BY dat_Datum"
                tabKurse.DT_aus_DB_fuellen(SQL)
                Dim DTKurse As DataTable = tabKurse.Get_DT
                For Each drk As DataRow In DTKurse.Rows
                    Dim nr2 As DataRow = DTZeit.NewRow
                    nr2("Datum") = drk("dat_Datum")
                    nr2("Kurs") = drk("dbl_Schluss")
                    nr2("KuProXNW") = XNW
                    nr2("Art") = 2
                    DTZeit.Rows.Add(nr2)
                Next

                ' Auch noch die WKurse, jedoch nur, wenn WP nicht währunsglos ist.
                WaeID = Class_DBCmd.DB_Scalar("SELECT lon_wahrung FROM WP WHERE ID={Guid {" & WpID0.ToString & "}}", oDB.Conn)
                If (IsNumeric(WaeID) AndAlso CInt(WaeID) > 0) Then
                    SQL = " SELECT WP.lon_KursProXNW, " _
                    & "WKurse.dat_Datum, " _
                    & "WKurse.dbl_Kurs " _
                    & " FROM   (WKurse INNER JOIN " _
                    & "        WP ON WKurse.int_waehrung = WP.lon_wahrung) " _
                    & "WHERE  (WP.ID = {Guid {" & WpID0.ToString & "}} )  AND " _
                    & "   WKurse.dat_Datum>" & Service.DatumInSQL(dat) & " ORDER BY  WKurse.dat_Datum "
                    ' Reuses the price helper; DTKurse now points to the currency rate rows.
                    tabKurse.DT_aus_DB_fuellen(SQL)
                    DTKurse = tabKurse.Get_DT
                    For Each drk As DataRow In DTKurse.Rows
                        Dim nr2 As DataRow = DTZeit.NewRow
                        nr2("Datum") = drk("dat_Datum")
                        nr2("WKurs") = drk("dbl_Kurs")
                        ' This comes from the WP row joined for the same security, so it holds the
                        ' same lon_KursProXNW as XNW.
                        nr2("KuProXNW") = drk("lon_KursProXNw")
                        nr2("Art") = 2
                        DTZeit.Rows.Add(nr2)
                    Next
                End If

                ' Cash movements are found through Vertrag.ID = ID__idFremd without any date
                ' limit. Each becomes an Art 1 row with only Cash set, and the forward-fill later
                ' gives it the share count and price in force on that date.
                SQL = " SELECT  EinAusEinzeln.wae_Netto, " _
                & "EinAusEinzeln.dat_Datum " _
                & " FROM    ((DetailWertpapier INNER JOIN " _
                & "          Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN " _
                & "         EinAusEinzeln ON Vertrag.ID = EinAusEinzeln.ID__idFremd) " _
                & " WHERE   (DetailWertpapier.ID = {Guid {" & ID.ToString & "}}) "
                Dim tabsEA As New Class_DBTabelleZumAnzeigen("EinAusEinzeln", oDB.Conn)
                tabsEA.DT_aus_DB_fuellen(SQL)
                For Each dre As DataRow In tabsEA.Get_DT.Rows ' Alle EinAusEinzeln-Sätze auswerten.
                    Dim nrE As DataRow = DTZeit.NewRow
                    nrE("Datum") = dre("dat_Datum")
                    nrE("KuProXNW") = XNW
                    nrE("Art") = 1
                    nrE("Cash") = dre("wae_Netto")
                    DTZeit.Rows.Add(nrE)
                Next

                ' Edits made through the DataRowView items write directly into the DTZeit rows, so
                ' sorting the view never reorders the table itself.
                Dim DVZeit As New DataView(DTZeit)
                DVZeit.Sort = "Datum"
                Dim SumSK As Double = 0
                DblKu = 0
                Dim summeG As Double = 0
                Dim DblTaWKu As Double = 1 ' Taageswhrungskurs zurückstellen.
                ' Carries values forward in date order. An empty Stück takes the last count (0
                ' before any trade), an empty Kurs takes the last price (0 at first), and an empty
                ' WKurs takes the last rate (1 at first). Example: a trade on 1 Mar with Stück 10
                ' Kurs 50, then a price row on 2 Mar with Kurs 52, gives the 2 Mar row Stück 10.
                For k As Long = 0 To DVZeit.Count - 1
                    If DVZeit(CInt(k))("Stueck") Is DBNull.Value Then
                        DVZeit(CInt(k))("Stueck") = SumSK
                    Else
                        SumSK = DVZeit(CInt(k))("Stueck")
                    End If
                    If DVZeit(CInt(k))("Kurs") Is DBNull.Value Then
                        DVZeit(CInt(k))("Kurs") = DblKu
                    Else
                        DblKu = DVZeit(CInt(k))("Kurs")
                    End If
                    If DVZeit(CInt(k))("WKurs") Is DBNull.Value Then
                        DVZeit(CInt(k))("WKurs") = DblTaWKu
                    Else
                        DblTaWKu = DVZeit(CInt(k))("WKurs")
                    End If
                Next
                ' jetzt die Gesamtgeldwerte ermitteln
                For j As Long = 0 To DVZeit.Count - 1
                    ' Gesamt = round(Stück × Kurs / KuProXNW / WKurs, 2). Example: 10 × 52 / 1 /
                    ' 1.1 = 472.727… gives 472.73.
                    DVZeit(CInt(j))("Gesamt") = Math.Round((DVZeit(CInt(j))("Stueck") * DVZeit(CInt(j))("Kurs") / DVZeit(CInt(j))("KuProXNW")) / DVZeit(CInt(j))("WKurs"), 2)
                Next
                ' Cash bereits vorhanden, der CashSaldo kann noch ergänzt werden.
                Dim CashSaldo As Double = 0
                ' CashSaldo is the running sum of Cash in date order, with rows lacking cash
                ' adding nothing. GesamtmC adds it to Gesamt; for example, Cash -500 then +240
                ' gives CashSaldo -500 then -260.
                For l As Long = 0 To DVZeit.Count - 1
                    If Not (DVZeit(CInt(l))("Cash") Is DBNull.Value) Then
                        CashSaldo = CashSaldo + DVZeit(CInt(l))("Cash")
                    End If
                    DVZeit(CInt(l))("CashSaldo") = CashSaldo
                    DVZeit(CInt(l))("GesamtmC") = Math.Round(DVZeit(CInt(l))("Gesamt") + DVZeit(CInt(l))("CashSaldo"), 2)
                Next
                ' Des Weiteren kann der Kurs der Cashwerte gleich der Kurswerte von Aktien gesetzt werden
                ' jetzt die Filterung der DT auf identische Daten.
                DVZeit.Sort = "Datum, Art"
                Dim DatZ As Date = Date.MinValue
                For m As Long = 0 To DVZeit.Count - 1
                    If DVZeit(CInt(m))("Datum") = DatZ Then
                        DVZeit(CInt(m))("Loe") = 1
                    Else
                        DatZ = DVZeit(CInt(m))("Datum")
                        DVZeit(CInt(m))("Loe") = 0
                    End If
                    DatZ = DVZeit(CInt(m))("Datum")
                Next
                ' Loops backwards because each Delete takes the row out of the view and shifts the
                ' later positions. These rows were added and never accepted, so Delete also
                ' removes them from DTZeit.Rows.
                For n As Long = DVZeit.Count - 1 To 0 Step -1
                    If DVZeit(CInt(n))("Loe") = 1 Then
                        DVZeit(CInt(n)).Delete()
                    End If
                Next
                ' jetzt wieder sortieren
                DVZeit.Sort = "Datum, Art"
                '   jetzt den Inhalt der DVZeit in die DTDepG einfügen, aber nur dort wo das Datum passt.
                For o As Integer = 0 To DTZeit.Rows.Count - 1 ' nach Anzahl Kauf/Verkaufsätze
                    ' Walks DTZeit.Rows in table order, which holds only the rows kept above, and
                    ' looks for the DTDepEnt row with the same date. The date is written as a
                    ' literal by Service.DatumInSQL.
                    Dim Darr() As DataRow = DTDepEnt.Select("Datum=" & Service.DatumInSQL(CDate(DTZeit.Rows(o)("Datum"))))  ' alle drin haben Datum
                    If Darr.Length = 0 Then
                        ' jetzt Zeile einfügen, falls Datum nicht vorhanden.
                        Dim newr As DataRow = DTDepEnt.NewRow
                        newr(0) = DTZeit.Rows(o)("Datum")
                        ' Index 9 + zähler is column S(zähler). For N = 3, the second record
                        ' writes Gesamt to index 11 (S2) and GesamtmC to index 14 (S5).
                        newr(9 + zähler) = DTZeit.Rows(o)("Gesamt") ' Gesamtgesamt einfügen.
                        newr(9 + AnzahlDetailsDeges + zähler) = DTZeit.Rows(o)("GesamtmC") ' GesamtmC einfügen.
                        DTDepEnt.Rows.Add(newr)
                    Else ' gesamt einsetzen
                        ' hier liegt ein Fehler die Gesamtsummen werden nur bei der letzten Spalte gefüllt, wenn hier Kursseinträge
                        ' undatiert vorkommen, hat das immer den Wert aus dem davor liegenden Datum.
                        Darr(0)(9 + zähler) = DTZeit.Rows(o)("Gesamt")
                        Darr(0)(9 + AnzahlDetailsDeges + zähler) = DTZeit.Rows(o)("GesamtmC") ' GesamtmC einfügen.
                    End If
                Next
                ' Tabelle leeren
                DTZeit.Rows.Clear()
            End If
        Next
        ' Disposes the DataTables handed out by the two reused helpers; the per-record tabsEA
        ' helpers are left as they are.
        TabellKV.Get_DT.Dispose()
        TabellKV = Nothing
        tabKurse.Get_DT.Dispose()
        tabKurse = Nothing
        TSProgressbar.PerformStep()
        TSProgressbar.PerformStep()
        ' Tabelle geputzt, jetzt in DTDeput Summe Cash und Summe der anderen Werte eintragen 
        ' Sortierte Ansicht kopieren 
        Dim DVGeput As New DataView(DTDepEnt)
        ' Carries each S-column forward over the date-sorted rows, so a record without its own
        ' entry on a date shows its last known value, or 0 before its first one. The range 10 to
        ' 9+2N covers all S-columns.
        DVGeput.Sort = "Datum"
        Dim SoSu As Double ' SummenZeilenzähler.
        For jj As Integer = 10 To 9 + AnzahlDetailsDeges * 2 ' Beginnen bei Gesamtwerten erstes Wertpapier.
            SoSu = 0
            For zeil As Long = 0 To DVGeput.Count - 1
                If DVGeput(CInt(zeil))(jj) Is DBNull.Value Then
                    DVGeput(CInt(zeil))(jj) = SoSu
                Else
                    SoSu = DVGeput(CInt(zeil))(jj)
                End If
            Next
        Next
        ' Jetzt die Summenspalte 1 ausrechnen und danach Summe 2
        SoSu = 0
        ' Fills empty Cash cells with the last value above them in date order, starting from 0.
        For zeil1 As Long = 0 To DVGeput.Count - 1
            If DVGeput(CInt(zeil1))("Cash") Is DBNull.Value Then
                DVGeput(CInt(zeil1))("Cash") = SoSu
            Else
                SoSu = DVGeput(CInt(zeil1))("Cash")
            End If
        Next
        TSProgressbar.PerformStep()
        Dim Zellwert As Object
        ' For each date, Summe1 sums the Gesamt columns S1 to SN and Summe2 sums the GesamtmC
        ' columns S(N+1) to S(2N); IsNumeric skips non-numeric cells and each sum is rounded to
        ' two places. Example with N = 2: S1 472.73, S2 100, S3 212.73 and S4 150 give Summe1
        ' 572.73 and Summe2 362.73.
        For zeil2 As Long = 0 To DVGeput.Count - 1
            SoSu = 0 ' Einzelsumme je Zeile
            ' jetzt die Erste Summenzeile erstellen.
            For AD As Integer = 10 To (9 + AnzahlDetailsDeges)
                Zellwert = DVGeput(CInt(zeil2))(AD)
                If IsNumeric(Zellwert) Then
                    SoSu = SoSu + CDbl(Zellwert)
                End If
            Next
            SoSu = Math.Round(SoSu, 2)
            DVGeput(CInt(zeil2))("Summe1") = SoSu
            SoSu = 0 ' Einzelsumme je Zeile
            ' jetzt die Zweite Summenzeile 
            For ADD As Integer = (9 + AnzahlDetailsDeges + 1) To (9 + AnzahlDetailsDeges * 2)
                Zellwert = DVGeput(CInt(zeil2))(ADD)
                If IsNumeric(Zellwert) Then
                    SoSu = SoSu + CDbl(Zellwert)
                End If
            Next
            SoSu = Math.Round(SoSu, 2)
            DVGeput(CInt(zeil2))("Summe2") = SoSu
        Next
        TSProgressbar.PerformStep()
        TSProgressbar.Visible = False
        ' The sorted view was used only for filling, so the table's rows stay in insertion order;
        ' callers needing date order must sort it themselves.
        Return DTDepEnt
    End Function

    ''' <summary>
    ''' Builds one combined table for pie-chart data. Four queries give value totals by sector
    ''' (Liste), by country (Laender) and by safety class (Listen, category 'Sicherheit'), plus
    ''' single values per security name. They are merged so each row fills BrSu plus only its own
    ''' label column. Finally one row per security-type total above 0 is appended with the label in
    ''' WPArten. Which label column is filled tells which breakdown a row belongs to.
    ''' </summary>
    Public Function Chart_Daten_LBS_ermitteln() As DataTable ' Tabelle mit Daten für die Liverpoolauswertung. 
        Dim DWertP As Double = 0 ' Wert Festverzinsliche
        Dim DAkti As Double = 0 ' Wert Aktien
        Dim DFonds As Double = 0 ' Wert Fonds
        Dim DFoGe As Double = 0 ' Wert geschlossene Fonds
        Dim DZert As Double = 0 ' Wert Zertifikate
        Dim dOptS As Double = 0 ' Wert Optionsscheine
        Dim DBeli As Double = 0 ' Wert Beteiligungen
        Dim DSoWa As Double = 0 ' Wert Sonstige
        Dim SqlID As String
        ' Same filter construction as in the other chart methods, but on
        ' Vertrag.ID__Vertragsdetails so the joins can start from VermVerb.
        If IDsWPD.Length > 0 Then
            SqlID = "("
            For Each ID As Guid In IDsWPD
                SqlID = SqlID & "Vertrag.ID__Vertragsdetails={Guid {" & ID.ToString & "}} OR "
            Next
            SqlID = SqlID.Substring(0, SqlID.Length - 3) ' die letzten drei entfernen.
            SqlID = SqlID & ")"
        Else
            SqlID = "(1=2)"
        End If
        Dim TabN As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = " SELECT sum(VermVerb.wae_WertAktuell) as BrSu, " _
        & "Liste.txt_Text" _
        & " FROM   (((VermVerb INNER JOIN " _
        & "        WP ON VermVerb.ID__idWP = WP.ID) INNER JOIN " _
        & "        Liste ON WP.lon_Branche = Liste.lon_lID) INNER JOIN " _
        & "        Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " _
        & " WHERE " & SqlID & " AND (VermVerb.wae_WertAktuell>0)  " _
        & "GROUP BY liste.txt_Text "
        TabN.DT_aus_DB_fuellen(SQL)

        Dim TabLa As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = " SELECT    sum(VermVerb.wae_WertAktuell) as BrSu, " _
        & "Laender.Land " _
        & " FROM      (((VermVerb INNER JOIN " _
        & "            WP ON VermVerb.ID__idWP = WP.ID) INNER JOIN " _
        & "            Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
        & "            Laender ON WP.lon_Region = Laender.ISONum) " _
        & " WHERE " & SqlID & " AND (VermVerb.wae_WertAktuell>0)  " _
        & "GROUP BY Laender.Land "
        TabLa.DT_aus_DB_fuellen(SQL)

        Dim TabBr As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = " SELECT sum(VermVerb.wae_WertAktuell) as BrSu, " _
        & "Listen.txt_text " _
        & " FROM   (((VermVerb INNER JOIN " _
        & "        Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
        & "        Listen ON VermVerb.byt_Sicherheit = Listen.lon_IdentNr) INNER JOIN " _
        & "        WP ON VermVerb.ID__idWP = WP.ID) " _
        & " WHERE  " & SqlID & " AND (Listen.txt_kategorie = 'Sicherheit')  AND (VermVerb.wae_WertAktuell>0) " _
        & " GROUP BY Listen.txt_Text "
        TabBr.DT_aus_DB_fuellen(SQL)
        ' Renaming gives the safety label its own column name, so the merge does not mix it with
        ' the sector label txt_Text from TabN. The column lookup ignores case, so the query's
        ' "txt_text" is found.
        TabBr.Get_DT.Columns("txt_Text").ColumnName = "Sicherheit"

        Dim TabBez As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        ' Does not group: it lists the current value per security name, with a comma join to
        ' DetailWertpapier in the FROM clause.
        SQL = " SELECT DISTINCTROW VermVerb.wae_WertAktuell as BrSu, " _
        & "WP.txt_Bezeichnung " _
        & " FROM    ((VermVerb INNER JOIN " _
        & "          Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
        & "          WP ON VermVerb.ID__idWP = WP.ID), DetailWertpapier " _
        & " WHERE    " & SqlID & " AND (VermVerb.wae_WertAktuell>0)  "
        TabBez.DT_aus_DB_fuellen(SQL)

        Dim TabArt As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = " SELECT VermVerb.wae_WertAktuell as BrSu, " _
        & "VermVerb.lon_Art " _
        & " FROM   (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " _
        & "WHERE  " & SqlID & " "
        ' Unlike the other queries, this one has no "> 0" condition on the value. Compute sums
        ' BrSu over each lon_Art range and returns DBNull when no row matches; IsNumeric then
        ' fails and the total stays 0. Example: lon_Art 105023400 falls into 105020000–105029999
        ' and counts as Aktien.
        TabArt.DT_aus_DB_fuellen(SQL)
        Dim Sum As Object = Nothing
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105010000 AND lon_Art<=105019999")
        If IsNumeric(Sum) Then DWertP = Sum ' Festverzinsliche
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105020000 AND lon_Art<=105029999")
        If IsNumeric(Sum) Then DAkti = Sum ' Aktien
        ' This range spans two blocks of ten thousand, unlike the others.
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105030000 AND lon_Art<=105049999")
        If IsNumeric(Sum) Then DFonds = Sum ' Fonds
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105050000 AND lon_Art<=105059999")
        If IsNumeric(Sum) Then DFoGe = Sum ' geschlossene Fonds
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105060000 AND lon_Art<=105069999")
        If IsNumeric(Sum) Then DZert = Sum ' Zertifikate
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105070000 AND lon_Art<=105079999")
        If IsNumeric(Sum) Then dOptS = Sum ' Optionsscheine
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105080000 AND lon_Art<=105089999")
        If IsNumeric(Sum) Then DBeli = Sum ' Beteiligungen
        Sum = TabArt.Get_DT.Compute("SUM(BrSu)", "lon_Art>=105090000 AND lon_Art<=105099999")
        If IsNumeric(Sum) Then DSoWa = Sum ' Sonstige
        ' Each table gets the label columns it lacks, so all four share BrSu, txt_Text, Land,
        ' Sicherheit and txt_Bezeichnung. Merge without primary keys then just appends the rows of
        ' TabN, TabBr and TabBez to TabLa.
        TabN.Get_DT.Columns.Add("Land", GetType(String))
        TabN.Get_DT.Columns.Add("Sicherheit", GetType(String))
        TabN.Get_DT.Columns.Add("txt_Bezeichnung", GetType(String))
        TabLa.Get_DT.Columns.Add("txt_Text", GetType(String))
        TabLa.Get_DT.Columns.Add("Sicherheit", GetType(String))
        TabLa.Get_DT.Columns.Add("txt_Bezeichnung", GetType(String))
        TabBr.Get_DT.Columns.Add("Land", GetType(String))
        TabBr.Get_DT.Columns.Add("txt_Text", GetType(String))
        TabBr.Get_DT.Columns.Add("txt_Bezeichnung", GetType(String))
        TabBez.Get_DT.Columns.Add("Land", GetType(String))
        TabBez.Get_DT.Columns.Add("txt_Text", GetType(String))
        TabBez.Get_DT.Columns.Add("Sicherheit", GetType(String))
        TabLa.Get_DT.Merge(TabN.Get_DT)
        TabLa.Get_DT.Merge(TabBr.Get_DT)
        TabLa.Get_DT.Merge(TabBez.Get_DT)
        ' Added only after the merges, so only the type-total rows below carry a WPArten label.
        TabLa.Get_DT.Columns.Add("WPArten", GetType(String))
        ' Only positive totals get a row, always in the same order of the eight fixed labels.
        If DWertP > 0 Then
            Dim NZ1 As DataRow = TabLa.Get_DT.NewRow
            NZ1("BrSu") = DWertP
            NZ1("WPArten") = "Festverz. WP"
            TabLa.Get_DT.Rows.Add(NZ1)
        End If
        If DAkti > 0 Then
            Dim NZ2 As DataRow = TabLa.Get_DT.NewRow
            NZ2("BrSu") = DAkti
            NZ2("WPArten") = "Aktien"
            TabLa.Get_DT.Rows.Add(NZ2)
        End If
        If DFonds > 0 Then
            Dim NZ3 As DataRow = TabLa.Get_DT.NewRow
            NZ3("BrSu") = DFonds
            NZ3("WPArten") = "Fonds"
            TabLa.Get_DT.Rows.Add(NZ3)
        End If
        If DFoGe > 0 Then
            Dim NZ4 As DataRow = TabLa.Get_DT.NewRow
            NZ4("BrSu") = DFoGe
            NZ4("WPArten") = "geschlossene Fonds"
            TabLa.Get_DT.Rows.Add(NZ4)
        End If
        If DZert > 0 Then
            Dim NZ5 As DataRow = TabLa.Get_DT.NewRow
            NZ5("BrSu") = DZert
            NZ5("WPArten") = "Zertifikate"
            TabLa.Get_DT.Rows.Add(NZ5)
        End If
        If dOptS > 0 Then
            Dim NZ6 As DataRow = TabLa.Get_DT.NewRow
            NZ6("BrSu") = dOptS
            NZ6("WPArten") = "Optionsscheine"
            TabLa.Get_DT.Rows.Add(NZ6)
        End If
        If DBeli > 0 Then
            Dim NZ7 As DataRow = TabLa.Get_DT.NewRow
            NZ7("BrSu") = DBeli
            NZ7("WPArten") = "Beteiligungen"
            TabLa.Get_DT.Rows.Add(NZ7)
        End If
        If DSoWa > 0 Then
            Dim NZ8 As DataRow = TabLa.Get_DT.NewRow
            NZ8("BrSu") = DSoWa
            NZ8("WPArten") = "Sonstige"
            TabLa.Get_DT.Rows.Add(NZ8)
        End If
        ' The merged TabLa table is the result; the other helper tables are not returned.
        Return TabLa.Get_DT
    End Function 'Tabelle aufbauen auf Bedingungen welches Kreisdiagramm,

    ''' <summary>
    ''' Lists each contract with a current value above 0, with its security name and country, sorted
    ''' by country.
    ''' </summary>
    Public Function DT_fuer_Liv_Laender() As DataTable
        Dim SqlID As String
        If IDsWPD.Length > 0 Then
            SqlID = "("
            For Each ID As Guid In IDsWPD
                SqlID = SqlID & "Vertrag.ID__Vertragsdetails={Guid {" & ID.ToString & "}} OR "
            Next
            SqlID = SqlID.Substring(0, SqlID.Length - 3) ' die letzten drei entfernen.
            SqlID = SqlID & ")"
        Else
            SqlID = "(1=2)"
        End If
        Dim Tb As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        Dim SqlLa As String = " SELECT     VermVerb.wae_WertAktuell, " _
        & "WP.txt_Bezeichnung, " _
        & "Laender.Land " _
         & "FROM      (((VermVerb INNER JOIN " _
         & "           WP ON VermVerb.ID__idWP = WP.ID) INNER JOIN " _
         & "           Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
         & "           Laender ON WP.lon_Region = Laender.ISONum) " _
         & "WHERE " & SqlID & " AND (VermVerb.wae_WertAktuell>0)  ORDER BY Laender.Land"
        Tb.DT_aus_DB_fuellen(SqlLa)
        ' Renames the country column to txt_Text, so the category column has the same name as in
        ' DT_fuer_Liv_Branchen and DT_fuer_Liv_Sicherheit.
        Tb.Get_DT.Columns("Land").ColumnName = "txt_Text"
        Return Tb.Get_DT
    End Function

    ''' <summary>
    ''' Lists each contract with a current value above 0, with its sector text from Liste (joined on
    ''' WP.lon_Branche) and its security name, sorted by sector.
    ''' </summary>
    Public Function DT_fuer_Liv_Branchen() As DataTable ' Tabelle mit Branchen erstellen.
        ' Bedingung soll IDsWPD sein
        Dim SqlID As String
        If IDsWPD.Length > 0 Then
            SqlID = "("
            For Each ID As Guid In IDsWPD
                SqlID = SqlID & "Vertrag.ID__Vertragsdetails={Guid {" & ID.ToString & "}} OR "
            Next
            SqlID = SqlID.Substring(0, SqlID.Length - 3) ' die letzten drei entfernen.
            SqlID = SqlID & ")"
        Else
            SqlID = "(1=2)"
        End If
        Dim Tba As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = " SELECT VermVerb.wae_WertAktuell, " _
        & "Liste.txt_Text, " _
        & "WP.txt_Bezeichnung " _
        & " FROM   (((VermVerb INNER JOIN " _
        & "        WP ON VermVerb.ID__idWP = WP.ID) INNER JOIN " _
        & "        Liste ON WP.lon_Branche = Liste.lon_lID) INNER JOIN " _
        & "        Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " _
        & " WHERE " & SqlID & " AND (VermVerb.wae_WertAktuell>0)  ORDER BY Liste.txt_Text"
        Tba.DT_aus_DB_fuellen(SQL)
        Return Tba.Get_DT
    End Function

    ''' <summary>
    ''' Lists each contract with a current value above 0, with its safety class text and security
    ''' name, sorted by that text. The Listen join is limited to category 'Sicherheit', so only that
    ''' category's texts match byt_Sicherheit.
    ''' </summary>
    Public Function DT_fuer_Liv_Sicherheit() As DataTable
        ' Bedingung soll IDsWPD sein
        Dim SqlID As String
        If IDsWPD.Length > 0 Then
            SqlID = "("
            For Each ID As Guid In IDsWPD
                SqlID = SqlID & "Vertrag.ID__Vertragsdetails={Guid {" & ID.ToString & "}} OR "
            Next
            SqlID = SqlID.Substring(0, SqlID.Length - 3) ' die letzten drei entfernen.
            SqlID = SqlID & ")"
        Else
            SqlID = "(1=2)"
        End If
        Dim Tba As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = "  SELECT VermVerb.wae_WertAktuell, " _
        & "Listen.txt_Text, " _
        & "WP.txt_Bezeichnung " _
        & "  FROM   (((VermVerb INNER JOIN " _
        & "         Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
        & "         Listen ON VermVerb.byt_Sicherheit = Listen.lon_IdentNr) INNER JOIN " _
        & "         WP ON VermVerb.ID__idWP = WP.ID) " _
        & " WHERE   " & SqlID & " AND (VermVerb.wae_WertAktuell>0) AND (Listen.txt_kategorie = 'Sicherheit')  ORDER BY Listen.txt_Text"
        Tba.DT_aus_DB_fuellen(SQL)
        Return Tba.Get_DT
    End Function

    ''' <summary>
    ''' Same data as the single-security part of Chart_Daten_LBS_ermitteln, with the raw column name
    ''' wae_WertAktuell and sorted by security name.
    ''' </summary>
    Public Function DT_fuer_Liv_Wertpapiere() As DataTable
        ' Bedingung soll IDsWPD sein
        Dim SqlID As String
        If IDsWPD.Length > 0 Then
            SqlID = "("
            For Each ID As Guid In IDsWPD
                SqlID = SqlID & "Vertrag.ID__Vertragsdetails={Guid {" & ID.ToString & "}} OR "
            Next
            SqlID = SqlID.Substring(0, SqlID.Length - 3) ' die letzten drei entfernen.
            SqlID = SqlID & ")"
        Else
            SqlID = "(1=2)"
        End If
        Dim Tba As New Class_DBTabelleZumAnzeigen("DetailWertpapier", oDB.Conn)
        SQL = " SELECT Distinctrow  VermVerb.wae_WertAktuell, " _
        & "WP.txt_Bezeichnung " _
        & " FROM    ((VermVerb INNER JOIN " _
        & "          Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
        & "          WP ON VermVerb.ID__idWP = WP.ID), DetailWertpapier " _
        & " WHERE    " & SqlID & " AND (VermVerb.wae_WertAktuell>0)   ORDER BY WP.txt_Bezeichnung"
        Tba.DT_aus_DB_fuellen(SQL)
        Return Tba.Get_DT
    End Function

    ''' <summary>
    ''' Loads value, lon_Art and name per security, then copies the rows into dtWPArten with a type
    ''' label. The types come in the fixed order of eight lon_Art ranges, sorted by name within each
    ''' type. Rows whose lon_Art lies outside 105010000–105099999, or is empty, match no range and
    ''' are left out.
    ''' </summary>
    Public Function DT_fuer_Liv_WPArt() As DataTable
        ' Bedingung soll IDsWPD sein
        Dim SqlID As String
        If IDsWPD.Length > 0 Then
            SqlID = "("
            For Each ID As Guid In IDsWPD
                SqlID = SqlID & "Vertrag.ID__Vertragsdetails={Guid {" & ID.ToString & "}} OR "
            Next
            SqlID = SqlID.Substring(0, SqlID.Length - 3) ' die letzten drei entfernen.
            SqlID = SqlID & ")"
        Else
            SqlID = "(1=2)"
        End If
        Dim Tba As New Class_DBTabelle("DetailWertpapier", oDB.Conn)
        SQL = " SELECT Distinctrow VermVerb.wae_WertAktuell, " _
        & "VermVerb.lon_Art, " _
        & "WP.txt_Bezeichnung " _
        & " FROM    ((VermVerb INNER JOIN " _
        & "          Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " _
        & "          WP ON VermVerb.ID__idWP = WP.ID), DetailWertpapier " _
        & " WHERE    " & SqlID & " AND (VermVerb.wae_WertAktuell>0)   ORDER BY WP.txt_Bezeichnung"
        ' Uses Class_DBTabelle rather than the display helper, with a second argument False.
        Tba.DT_aus_DB_fuellen(SQL, False)

        Dim drs1s() As DataRow
        Dim dtWPArten As New DataTable
        With dtWPArten
            .Columns.Add("wae_WertAktuell", GetType(Double))
            .Columns.Add("txt_Bezeichnung", GetType(String))
            .Columns.Add("txt_WPArt", GetType(String))
        End With
        Dim DWertP As Double = 0 ' Wert Festverzinsliche
        Dim DAkti As Double = 0 ' Wert Aktien
        Dim DFonds As Double = 0 ' Wert Fonds
        Dim DFoGe As Double = 0 ' Wert geschlossene Fonds
        Dim DZert As Double = 0 ' Wert Zertifikate
        Dim dOptS As Double = 0 ' Wert Optionsscheine
        Dim DBeli As Double = 0 ' Wert Beteiligungen
        Dim DSoWa As Double = 0 ' Wert Sonstige

        ' Select filters by the range and sorts by name. Column lookups ignore case, so
        ' "wae_Wertaktuell" reads wae_WertAktuell. Example: lon_Art 105012000 lands here labelled
        ' "Festverz. WP".
        drs1s = Tba.Get_DT.Select("lon_Art>=105010000 AND lon_Art<=105019999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN1 As DataRow = dtWPArten.NewRow
            nzN1("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN1("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN1("txt_WPArt") = "Festverz. WP"
            dtWPArten.Rows.Add(nzN1)
        Next
        drs1s = Tba.Get_DT.Select("lon_Art>=105020000 AND lon_Art<=105029999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN2 As DataRow = dtWPArten.NewRow
            nzN2("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN2("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN2("txt_WPArt") = "Aktien"
            dtWPArten.Rows.Add(nzN2)
        Next
        ' Like the matching Compute in Chart_Daten_LBS_ermitteln, the Fonds range covers two
        ' blocks, 105030000 to 105049999.
        drs1s = Tba.Get_DT.Select("lon_Art>=105030000 AND lon_Art<=105049999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN3 As DataRow = dtWPArten.NewRow
            nzN3("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN3("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN3("txt_WPArt") = "Fonds"
            dtWPArten.Rows.Add(nzN3)
        Next
        drs1s = Tba.Get_DT.Select("lon_Art>=105050000 AND lon_Art<=105059999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN4 As DataRow = dtWPArten.NewRow
            nzN4("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN4("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN4("txt_WPArt") = "geschlossene Fonds"
            dtWPArten.Rows.Add(nzN4)
        Next
        drs1s = Tba.Get_DT.Select("lon_Art>=105060000 AND lon_Art<=105069999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN5 As DataRow = dtWPArten.NewRow
            nzN5("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN5("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN5("txt_WPArt") = "Zertifikate"
            dtWPArten.Rows.Add(nzN5)
        Next
        drs1s = Tba.Get_DT.Select("lon_Art>=105070000 AND lon_Art<=105079999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN6 As DataRow = dtWPArten.NewRow
            nzN6("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN6("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN6("txt_WPArt") = "Optionsscheine"
            dtWPArten.Rows.Add(nzN6)
        Next
        drs1s = Tba.Get_DT.Select("lon_Art>=105080000 AND lon_Art<=105089999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN7 As DataRow = dtWPArten.NewRow
            nzN7("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN7("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN7("txt_WPArt") = "Beteiligungen"
            dtWPArten.Rows.Add(nzN7)
        Next
        drs1s = Tba.Get_DT.Select("lon_Art>=105090000 AND lon_Art<=105099999", "txt_Bezeichnung")
        For Each drzN As DataRow In drs1s
            Dim nzN8 As DataRow = dtWPArten.NewRow
            nzN8("wae_WertAktuell") = drzN("wae_Wertaktuell")
            nzN8("txt_Bezeichnung") = drzN("txt_Bezeichnung")
            nzN8("txt_WPArt") = "Sonstige"
            dtWPArten.Rows.Add(nzN8)
        Next
        ' Holds only the copied rows with their labels; lon_Art itself is not carried over.
        Return dtWPArten
    End Function
End Class
