Imports System.Net
Imports System.Threading
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Price and currency-rate updates from the main window behind the licence check:
''' "Kontostände, Kurse > Wertpapier- u. Devisenkurse"; a security's price and rate history, split, chart
''' and CSV price import in its dialog; the choice among several Xetra prices of one ISIN. Addresses point at
''' a server on 127.0.0.1.
''' Needs DISPLAY.
''' </summary>
Public Class Test_004_Kurse

    ''' <summary>"manuell" shows the securities of the customer; a price typed in is stored with today's date.</summary>
    <Fact>
    Public Sub Kurse_manuell_werden_gespeichert()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Test_004_Wertpapier.Depot_mit_zwei_Aktien()
        Dim Auswahl As String = ""
        ' The two Bedienen calls are nested. The outer one waits for Form_KurseManuell, and its
        ' opener is the inner call, which opens the update dialog from the menu. The manual dialog
        ' appears only while the inner handler clicks its "manuell" button. After the outer
        ' handler has filled that dialog, the inner handler closes the update dialog. The inner
        ' call's string goes to Auswahl and the outer one's to this assert, so both dialogs must
        ' leave an empty result.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_KurseManuell)(
            Sub() Auswahl = Test_004_Formulare.Bedienen(Of Form_Kursaktualisierung1)(Sub() f.WertpapierkurseToolStripMenuItem.PerformClick(),
                                                                                   Sub(k)
                                                                                       k.but_Kurse_manuell.PerformClick()
                                                                                       k.but_schliessen1.PerformClick()
                                                                                   End Sub),
            Sub(m)
                ' The customer's depot holds exactly the two shares set up by
                ' Depot_mit_zwei_Aktien, so the grid lists one row per security and nothing more.
                Assert.Equal(2, m.DGV.Rows.Count)
                ' The row is found by its ISIN and not by its position, so the test does not
                ' depend on the grid's sort order. Only this row gets a new price; the other share
                ' keeps an empty NeuerKurs cell.
                m.DGV.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("txt_ISIN").Value) = "DE0005557508").Cells("NeuerKurs").Value = 55.5
                m.but_OK.PerformClick()
            End Sub))
        ' Auswahl holds what the inner Bedienen gave back for the update dialog, which was closed
        ' with but_schliessen1 after the manual dialog finished.
        Assert.Equal("", Auswahl)
        ' Meldungen.Abholen hands back the messages collected so far, joined by line feeds as
        ' later asserts show; an empty string means that storing the price raised none.
        Assert.Equal("", Meldungen.Abholen())
        ' Two places must hold the new price: the current price on the security's WP row, and a
        ' history row in Kurse.
        Assert.Equal(55.5, CDbl(Test_004_Formulare.Sql("SELECT dbl_aktKurs FROM WP WHERE txt_ISIN = 'DE0005557508'")))
        ' max(dat_Datum) is used because the price 55.5 could in principle appear on more than one
        ' day; the newest such entry must be today.
        Assert.Equal(Today, CDate(Test_004_Formulare.Sql("SELECT max(dat_Datum) FROM Kurse WHERE dbl_Schluss = 55.5")))
        ' the value of the holding follows: 10 shares at 55,50
        Assert.Equal(555.0, CDbl(Test_004_Formulare.Sql("SELECT wae_WertAktuell FROM VermVerb WHERE txt_Bezeichnung = 'Aktie: Test AG'")))
    End Sub

    ''' <summary>
    ''' A server on 127.0.0.1 that answers each GET with Antwort(path); runs until disposed. The addresses
    ''' it was asked for are kept in Gefragt.
    ''' </summary>
    Friend Class Server
        Implements IDisposable
        ''' <summary>
        ''' The listener is opened in the constructor and closed only by Dispose, which also ends
        ''' the serving thread.
        ''' </summary>
        Private ReadOnly Listener As New HttpListener
        ''' <summary>
        ''' Request paths are appended on the serving thread and read by the test afterwards; the
        ''' SyncLock below guards the appends.
        ''' </summary>
        Friend ReadOnly Gefragt As New List(Of String)

        ''' <summary>
        ''' Antwort maps a request path to the body text sent back, so one test can give different
        ''' answers per ISIN or per call.
        ''' </summary>
        Friend Sub New(ByVal Antwort As Func(Of String, String))
            ' The port comes from Test_004_Wertpapier.Port, the same value the tests use to build
            ' the addresses they point the program at, so requests reach this listener.
            Listener.Prefixes.Add("http://127.0.0.1:" & Test_004_Wertpapier.Port & "/")
            ' Start is called before the thread is created, so the prefix is already listening
            ' when the constructor returns and the program can be triggered at once.
            Listener.Start()
            ' A single thread serves requests one after another: each GetContext blocks until the
            ' next request arrives, and the next request is not taken until the current one has
            ' been answered.
            Dim t As New Thread(Sub()
                                    Try
                                        Do
                                            ' GetContext throws once Dispose has closed the
                                            ' listener; the catch below turns that into the normal
                                            ' end of the loop and of the thread.
                                            Dim c As HttpListenerContext = Listener.GetContext()
                                            SyncLock Gefragt
                                                ' Only AbsolutePath is recorded, so a query string
                                                ' or a host name never affects the asserted lists of
                                                ' requested paths.
                                                Gefragt.Add(c.Request.Url.AbsolutePath)
                                            End SyncLock
                                            ' Antwort is evaluated anew for each request, so a
                                            ' closure over a variable that changes between calls,
                                            ' as in the two-fetch currency test, yields different
                                            ' bodies.
                                            Dim b As Byte() = Text.Encoding.UTF8.GetBytes(Antwort(c.Request.Url.AbsolutePath))
                                            c.Response.OutputStream.Write(b, 0, b.Length)
                                            ' Closing the response sends the body and ends the
                                            ' request. Without it the program's download would
                                            ' wait for the rest of the response.
                                            c.Response.Close()
                                        Loop
                                    Catch ex As Exception
                                        ' the listener was stopped
                                    End Try
                                End Sub) With {.IsBackground = True}
            t.Start()
        End Sub

        ''' <summary>
        ''' Closing the listener makes the blocked GetContext throw, which ends the serving thread
        ''' through its catch.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Listener.Close()
        End Sub
    End Class

    ''' <summary>
    ''' "Internet" fetches each price through the security's own template (here a page on the local
    ''' server with "Kurs:" before the price), stores it and shows the change; the shares are added through
    ''' the dialogs, one with a WKN and one without.
    ''' </summary>
    <Fact>
    Public Sub Kurse_aus_dem_Internet_werden_gespeichert()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        ' Depots_ueber_Dialog returns the depot dialog and fills f and IDs through its ByRef
        ' arguments. IDs(0) is the depot that both shares are added to.
        Dim Depot As Form_Depot1 = Test_004_Depotpflege.Depots_ueber_Dialog(f, IDs, "4711")
        ' The first share is added with a WKN and the second without one. Both are then priced
        ' from the same server, so the WKN must not be needed to build the request path.
        Test_004_Depotpflege.Aktie_hinzufuegen(Depot, IDs(0), "DE0005557508", "555750", "Test AG")
        Test_004_Depotpflege.Aktie_hinzufuegen(Depot, IDs(0), "DE0007164600", "", "Muster AG")
        ' no ping: the connection check is switched off (Daten row 30), as the program reads it at start
        Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl = 1 WHERE int_lfdNr = 30")
        ' The setting is also switched off in memory, since the value in Daten is read only at
        ' program start and would not reach the running program.
        M_Prog.Internetverbindung_nicht_pruefen = True
        Dim Tabelle As String = "", Depots As String = ""
        ' Both prices are written in German format: "1.033,10" has a thousands point and a decimal
        ' comma, and is expected back as 1033.1. The template's "Kurs:" marker sits in the cell
        ' before the price.
        Using s As New Server(Function(Pfad) "<html><body><p>Test</p><td>Kurs: </td><td>" & If(Pfad.EndsWith("DE0005557508"), "61,25", "1.033,10") & " EUR</td></body></html>")
            ' the price table shows first while the prices are fetched, then as a dialog with the results
            Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Uhr.Tick, Sub()
                                     ' Only a visible, modal Form_KursTabelle counts. The table
                                     ' that is shown while the prices are still being fetched is
                                     ' not modal and is skipped until the dialog with the results
                                     ' appears.
                                     Dim t As Form_KursTabelle = Application.OpenForms.OfType(Of Form_KursTabelle).FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                     If t Is Nothing Then Return
                                     ' The timer is stopped before anything else, so a further
                                     ' tick cannot run while the dialog is being read and closed.
                                     Uhr.Stop()
                                     ' FormattedValue records the price as the grid displays it,
                                     ' for example "DE0005557508=61,25", not as the raw stored
                                     ' double.
                                     Tabelle = String.Join(";", t.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("txt_ISIN").Value & "=" & r.Cells("dbl_NKurs").FormattedValue))
                                     ' Only visible columns are taken, ordered by DisplayIndex, so
                                     ' the recorded header list matches what the user sees from
                                     ' left to right.
                                     Depots = String.Join(";", t.DGV_Depot.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText))
                                     t.but_schliessen.PerformClick()
                                 End Sub
            Uhr.Start()
            Dim Datum As String = ""
            ' Same nesting as in the manual case. Here the date prompt opens when the update
            ' dialog's "Internet" button is clicked, and it is confirmed with OK before the fetch
            ' starts.
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Datum_abfragen)(
                Sub() Datum = Test_004_Formulare.Bedienen(Of Form_Kursaktualisierung1)(Sub() f.WertpapierkurseToolStripMenuItem.PerformClick(),
                                                                                     Sub(k)
                                                                                         k.but_Kurse_Internet.PerformClick()
                                                                                         k.but_schliessen1.PerformClick()
                                                                                     End Sub),
                Sub(d) d.but_ok.PerformClick()))
            ' The timer is disposed once the dialogs have closed, whether or not its tick ever
            ' found the table.
            Uhr.Dispose()
            Assert.Equal("", Datum)
            ' The requests are sorted before comparing, so the order in which the two prices were
            ' fetched does not matter. Each ISIN must be asked for exactly once under /kurs/.
            Assert.Equal({"/kurs/DE0005557508", "/kurs/DE0007164600"}, s.Gefragt.OrderBy(Function(x) x).ToArray)
        End Using
        Assert.Equal("", Meldungen.Abholen())
        ' Contains is used because Tabelle also holds the other share's entry, whose formatted
        ' text is not pinned here.
        Assert.Contains("DE0005557508=61,25", Tabelle)
        Assert.Equal("Depot Nr;Bank/Spk.;Name;alter Stand;neuer Stand;Veränderung;Verändg %", Depots)
        Assert.Equal(61.25, CDbl(Test_004_Formulare.Sql("SELECT dbl_aktKurs FROM WP WHERE txt_ISIN = 'DE0005557508'")))
        Assert.Equal(1033.1, CDbl(Test_004_Formulare.Sql("SELECT dbl_aktKurs FROM WP WHERE txt_ISIN = 'DE0007164600'")))
        Assert.Equal(Today, CDate(Test_004_Formulare.Sql("SELECT max(dat_Datum) FROM Kurse WHERE dbl_Schluss = 61.25")))
    End Sub

    ''' <summary>
    ''' The currency list's "Kurse aktualisieren @" fetches the current rates through downloadenVb.exe
    ''' (from the address of the setting URL_Devisenkurse, here the local server) and stores them; the
    ''' price dialog's "manuell" for currencies shows its dialog, which stores a rate typed in.
    ''' </summary>
    <Fact>
    Public Sub Devisenkurse_aus_dem_Internet_und_manuell_werden_gespeichert()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        ' The setting is saved so the finally block can put it back. Later tests and the user's
        ' settings then keep the real address.
        Dim Adresse As String = vermoegensbilanz.My.Settings.URL_Devisenkurse
        Using s As New Server(Function(Pfad) "<?xml version=""1.0"" encoding=""UTF-8""?><gesmes:Envelope xmlns:gesmes=""http://www.gesmes.org/xml/2002-08-01"" xmlns=""http://www.ecb.int/vocabulary/2002-08-01/eurofxref"">" &
                                             "<Cube><Cube time='" & Today.ToString("yyyy-MM-dd") & "'><Cube currency='USD' rate='1.0823'/><Cube currency='CHF' rate='0.9312'/></Cube></Cube></gesmes:Envelope>")
            ' The address is changed before the menu opens the currency list, and the click below
            ' makes the download fetch from the local server.
            vermoegensbilanz.My.Settings.URL_Devisenkurse = "http://127.0.0.1:" & Test_004_Wertpapier.Port & "/eurofxref-daily.xml"
            Try
                f.WaehrungenToolStripMenuItem.PerformClick()
                ' Single requires exactly one currency list docked in PanelF; it fails if the menu
                ' opened none or stacked a second one.
                Dim Liste As Form_Devisenkurse_auto = f.PanelF.Controls.OfType(Of Form_Devisenkurse_auto).Single
                Liste.but_KurseAktualisieren.PerformClick()
            Finally
                vermoegensbilanz.My.Settings.URL_Devisenkurse = Adresse
            End Try
            ' The messages are checked inside the Using block, while the server still runs, so a
            ' failed download would show up here and not only later.
            Assert.Equal("", Meldungen.Abholen())
            ' The rates must be fetched with one request for the daily file.
            Assert.Equal({"/eurofxref-daily.xml"}, s.Gefragt.ToArray)
        End Using
        Assert.Equal("", Meldungen.Abholen())
        ' Both currencies in the answer are stored in KursBrief on their Laender row, with the
        ' rate values unchanged from the XML.
        Assert.Equal(1.0823, CDbl(Test_004_Formulare.Sql("SELECT KursBrief FROM Laender WHERE Whrg = 'USD'")))
        Assert.Equal(0.9312, CDbl(Test_004_Formulare.Sql("SELECT KursBrief FROM Laender WHERE Whrg = 'CHF'")))

        ' The second half opens the manual currency dialog through the update dialog, nested as in
        ' the first test.
        Dim Auswahl As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Devisenkurse_manuell)(
            Sub() Auswahl = Test_004_Formulare.Bedienen(Of Form_Kursaktualisierung1)(Sub() f.WertpapierkurseToolStripMenuItem.PerformClick(),
                                                                                   Sub(k)
                                                                                       k.but_Devisenkurse_manuell.PerformClick()
                                                                                       k.but_schliessen1.PerformClick()
                                                                                   End Sub),
            Sub(m)
                ' The USD row is found by its WHRG cell, and the typed 1.1 must replace the 1.0823
                ' stored by the download above.
                m.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("WHRG").Value) = "USD").Cells("KursBrief").Value = 1.1
                m.but_OK.PerformClick()
            End Sub))
        Assert.Equal("", Auswahl)
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal(1.1, CDbl(Test_004_Formulare.Sql("SELECT KursBrief FROM Laender WHERE Whrg = 'USD'")))
    End Sub

    ''' <summary>
    ''' "Kurse aktualisieren @" pressed twice in the currency list, the server's rates having changed in
    ''' between: the list shows the rates of the second fetch, the ones that are stored.
    ''' </summary>
    <Fact>
    Public Sub Devisenkurse_zweimal_aktualisiert_zeigen_die_neuen_Kurse()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Dim Adresse As String = vermoegensbilanz.My.Settings.URL_Devisenkurse
        ' Kurs is captured by the server's lambda, so changing it between the two clicks changes
        ' the body that the second request receives.
        Dim Kurs As String = "1.0823", Gezeigt As Object = Nothing
        Using s As New Server(Function(Pfad) "<?xml version=""1.0"" encoding=""UTF-8""?><gesmes:Envelope xmlns:gesmes=""http://www.gesmes.org/xml/2002-08-01"" xmlns=""http://www.ecb.int/vocabulary/2002-08-01/eurofxref"">" &
                                             "<Cube><Cube time='" & Today.ToString("yyyy-MM-dd") & "'><Cube currency='USD' rate='" & Kurs & "'/></Cube></Cube></gesmes:Envelope>")
            vermoegensbilanz.My.Settings.URL_Devisenkurse = "http://127.0.0.1:" & Test_004_Wertpapier.Port & "/eurofxref-daily.xml"
            Try
                f.WaehrungenToolStripMenuItem.PerformClick()
                Dim Liste As Form_Devisenkurse_auto = f.PanelF.Controls.OfType(Of Form_Devisenkurse_auto).Single
                Liste.but_KurseAktualisieren.PerformClick()
                ' This assignment happens after the first fetch has been answered. The click above
                ' returns only after its download finished, so the first body still carried
                ' 1.0823.
                Kurs = "1.0900"
                Liste.but_KurseAktualisieren.PerformClick()
                ' The NeuerKurs cell is read while the list is still open, so the value shown
                ' after the second fetch is compared with the stored value below.
                Gezeigt = Liste.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("WHRG").Value) = "USD").Cells("NeuerKurs").Value
            Finally
                vermoegensbilanz.My.Settings.URL_Devisenkurse = Adresse
            End Try
            ' Exactly two requests prove that the second click downloaded again and did not reuse
            ' the first answer.
            Assert.Equal(2, s.Gefragt.Count)
        End Using
        Assert.Equal("", Meldungen.Abholen())
        ' "1.0900" from the XML is stored as 1.09, and the list must show that same value and not
        ' the 1.0823 of the first fetch.
        Assert.Equal(1.09, CDbl(Test_004_Formulare.Sql("SELECT KursBrief FROM Laender WHERE Whrg = 'USD'")))
        Assert.Equal(1.09, CDbl(Gezeigt))
    End Sub

    ''' <summary>
    ''' A share changed to USD; in its currency-rate list a rate is added by hand (Form_WKurs shows USD), then
    ''' the 90-day history (setting URL_Devisenkurse90Tage, here the local server) is loaded into WKurse, for USD and
    ''' then for all currencies ("alle Währungen laden"); a rate is changed and one deleted; the chart shows the USD rates.
    ''' </summary>
    <Fact>
    Public Sub Devisenkurse_des_Wertpapiers_und_90_Tage()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        ' Depot_mit_zwei_Aktien returns IDs, and element 1 is the entry opened by the dialogs
        ' here. The asserts on DE0005557508 show that it is that share.
        Dim IDVV As Guid = Test_004_Wertpapier.Depot_mit_zwei_Aktien()(1)
        ' Oeffnen is kept as an Action because the same share dialog is opened twice: once to
        ' change the currency, and once to work with its rates.
        Dim Oeffnen As Action = Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern)
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Oeffnen,
            Sub(w)
                Dim Daten As Form_Wertpapierdaten = w.TabPageWP1.Controls.OfType(Of Form_Wertpapierdaten).First
                ' Country and sector are set to their first entries before OK, as the chart test
                ' also does, so the dialog is saved with those fields filled.
                Daten.comzLand.SelectedIndex = 0
                Daten.ComzBranche.SelectedIndex = 0
                ' The currency combo is bound to DataRowViews, so the USD item is picked by its
                ' WHRG field and not by text or index.
                Daten.comzWaehrung.SelectedItem = Daten.comzWaehrung.Items.Cast(Of DataRowView).First(Function(r) CStr(r("WHRG")) = "USD")
                w.but_ok.PerformClick()
            End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' 840 is the ISO 4217 numeric code for USD. lon_wahrung stores the currency as that
        ' number, and WKurse below is filtered by the same code.
        Assert.Equal(840, CInt(Test_004_Formulare.Sql("SELECT lon_wahrung FROM WP WHERE txt_ISIN = 'DE0005557508'")))
        Dim Whrg As String = "", Liste As Integer = -1, Titel As String = ""
        Dim Adresse As String = vermoegensbilanz.My.Settings.URL_Devisenkurse90Tage
        ' The history holds yesterday and the day before, each with USD and CHF, so each currency
        ' gets two rates from the 90-day file.
        Using s As New Server(Function(Pfad) "<?xml version=""1.0"" encoding=""UTF-8""?><gesmes:Envelope xmlns:gesmes=""http://www.gesmes.org/xml/2002-08-01"" xmlns=""http://www.ecb.int/vocabulary/2002-08-01/eurofxref""><Cube>" &
                                             "<Cube time=""" & Today.AddDays(-1).ToString("yyyy-MM-dd") & """><Cube currency=""USD"" rate=""1.0823""/><Cube currency=""CHF"" rate=""0.9312""/></Cube>" &
                                             "<Cube time=""" & Today.AddDays(-2).ToString("yyyy-MM-dd") & """><Cube currency=""USD"" rate=""1.0791""/><Cube currency=""CHF"" rate=""0.9305""/></Cube></Cube></gesmes:Envelope>")
            vermoegensbilanz.My.Settings.URL_Devisenkurse90Tage = "http://127.0.0.1:" & Test_004_Wertpapier.Port & "/eurofxref-hist-90d.xml"
            Try
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Oeffnen,
                    Sub(w)
                        ' DoEvents lets the tab's contents be built before its buttons and grid
                        ' are used.
                        w.TabControl1.SelectedTab = w.TabPageKurse
                        Application.DoEvents()
                        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WKurs)(Sub() w.but_WKursNeu.PerformClick(),
                            Sub(k)
                                ' LabelWHRG is read to show that the rate dialog takes its
                                ' currency from the share, which is now USD.
                                Whrg = k.LabelWHRG.Text
                                k.dtp_KursDatum.Value = Today.AddDays(-10)
                                ' The rate is typed with a decimal comma, as a German user would
                                ' enter it.
                                k.txtpKurs.Text = "1,1"
                                k.but_OK.PerformClick()
                            End Sub))
                        ' The first history import loads USD only, which is the first of the two
                        ' success messages asserted after the block.
                        w.but_HistWKursimport.PerformClick()
                        ' The rows are counted before the all-currencies import. There are 3: the
                        ' rate typed in for ten days ago plus the two USD days from the file,
                        ' without the grid's new-row placeholder.
                        Liste = w.DGV_WKurse.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                        ' Button2 loads the history a second time for all currencies, which is the
                        ' second request and adds the two CHF rates.
                        w.Button2.PerformClick()
                        ' the rate typed in is changed, the one of two days ago deleted
                        Dim Markieren As Action(Of Integer) = Sub(Tage) w.DGV_WKurse.Rows.Cast(Of DataGridViewRow).First(Function(r) Not r.IsNewRow AndAlso CDate(r.Cells("dat_Datum").Value) = Today.AddDays(-Tage)).Selected = True
                        Markieren(10)
                        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WKurs)(Sub() w.but_WKursAendern.PerformClick(),
                            Sub(k)
                                k.txtpKurs.Text = "1,2"
                                k.but_OK.PerformClick()
                            End Sub))
                        Markieren(2)
                        ' Deleting also goes through Form_WKurs, which here only asks for
                        ' confirmation with OK.
                        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WKurs)(Sub() w.but_WKursLoeschen.PerformClick(), Sub(k) k.but_OK.PerformClick()))
                        w.TabControl1.SelectedTab = w.TabPageChart
                        Application.DoEvents()
                        w.rad_ChartWaehrung.Checked = True
                        ' The title is joined with the number of points in Series 1. The trailing
                        ' "2" expected below is the two USD rates left after the deletion: ten
                        ' days ago and yesterday.
                        Titel = w.ChartControl1.Titles(0).Text & " " & w.ChartControl1.Series("Series 1").Points.Count
                        w.but_abbrechen.PerformClick()
                    End Sub))
            Finally
                vermoegensbilanz.My.Settings.URL_Devisenkurse90Tage = Adresse
            End Try
            ' One request per import: once for USD and once for all currencies.
            Assert.Equal({"/eurofxref-hist-90d.xml", "/eurofxref-hist-90d.xml"}, s.Gefragt.ToArray)
        End Using
        Assert.Equal("Devisenkurse aktualisieren: Die Kurse der letzten 90 Tage wurden aktualisiert." & vbLf & "Devisenkurse aktualisieren: Alle Kurse der letzten 90 Tage wurden aktualisiert.", Meldungen.Abholen())
        Assert.Equal("USD", Whrg)
        Assert.Equal(3, Liste)
        Assert.Equal("Kursentwicklung (USD)   1 Euro = 2", Titel)
        ' The rate typed in as 1,1 for ten days ago must now read 1.2 after the change through
        ' but_WKursAendern.
        Assert.Equal(1.2, CDbl(Test_004_Formulare.Sql("SELECT dbl_Kurs FROM WKurse WHERE int_waehrung = 840 AND dat_Datum = " & Service.DatumInSQL(Today.AddDays(-10)))))
        Assert.Equal(1.0823, CDbl(Test_004_Formulare.Sql("SELECT dbl_Kurs FROM WKurse WHERE int_waehrung = 840 AND dat_Datum = " & Service.DatumInSQL(Today.AddDays(-1)))))
        ' The USD rate of two days ago was deleted, so no row is left for that date in code 840.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM WKurse WHERE int_waehrung = 840 AND dat_Datum = " & Service.DatumInSQL(Today.AddDays(-2)))))
        ' 756 is the ISO 4217 code for CHF. The CHF rate of the same day is not touched by the
        ' deletion.
        Assert.Equal(0.9305, CDbl(Test_004_Formulare.Sql("SELECT dbl_Kurs FROM WKurse WHERE int_waehrung = 756 AND dat_Datum = " & Service.DatumInSQL(Today.AddDays(-2)))))
        ' Four rows in total: USD for ten days ago and yesterday, and CHF for yesterday and two
        ' days ago.
        Assert.Equal(4, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM WKurse")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' Of several Xetra prices of one ISIN the one in the asked currency is taken: its continuous trading
    ''' price, else its first; a continuous trading price in another currency counts for neither.
    ''' </summary>
    <Fact>
    Public Sub Xetra_Kurs_in_der_gefragten_Waehrung()
        ' DTXetraKurse is filled directly, so GibMirKurs is checked on a prepared table without
        ' any download.
        Dim x As New Class_XetraKursDownloadAndImport With {.DTXetraKurse = New DataTable("xk")}
        x.DTXetraKurse.Columns.Add("ISIN")
        x.DTXetraKurse.Columns.Add("Datum", GetType(Date))
        x.DTXetraKurse.Columns.Add("Kurs", GetType(Double))
        x.DTXetraKurse.Columns.Add("Whrg")
        x.DTXetraKurse.Columns.Add("Trading Model Type")
        ' For DE0005557508 there is no EUR continuous trading price, so the first EUR row, 20 and
        ' not 21, is expected. The USD continuous row must not win. For DE0007164600 the EUR
        ' continuous trading row, 41, beats the earlier EUR auction row, 40.
        For Each Zeile As Object() In {({"DE0005557508", Today, 10.0, "USD", "CONTINUOUS TRADING"}), ({"DE0005557508", Today, 20.0, "EUR", "AUCTION"}), ({"DE0005557508", Today, 21.0, "EUR", "AUCTION"}),
                                       ({"DE0007164600", Today, 30.0, "USD", "CONTINUOUS TRADING"}), ({"DE0007164600", Today, 40.0, "EUR", "AUCTION"}), ({"DE0007164600", Today, 41.0, "EUR", "CONTINUOUS TRADING"})}
            x.DTXetraKurse.Rows.Add(Zeile)
        Next
        Dim Kurse As New List(Of Double)
        For Each ISIN As String In {"DE0005557508", "DE0007164600"}
            ' Datum is passed as yesterday although the rows are dated today. Kurs is read after
            ' the call, so GibMirKurs must fill it through its argument.
            Dim Datum As Date = Today.AddDays(-1), Kurs As Double, Info As String = ""
            ' The boolean result must be True for both ISINs, so a price was found in EUR each
            ' time.
            Assert.True(x.GibMirKurs(ISIN, "EUR", Datum, Kurs, Info))
            Kurse.Add(Kurs)
        Next
        Assert.Equal({20.0, 41.0}, Kurse)
    End Sub

    ''' <summary>Selects the row of the price list dated Datum.</summary>
    Private Shared Sub Kurs_markieren(ByVal w As Form_Wertpapier, ByVal Datum As Date)
        ' The selection is cleared first so that only the wanted row is selected when the change
        ' or delete button reads it.
        w.DGV_Kurse.ClearSelection()
        ' The row is found by its date and the new-row placeholder is skipped. First throws if no
        ' price of that date is listed.
        w.DGV_Kurse.Rows.Cast(Of DataGridViewRow).First(Function(r) Not r.IsNewRow AndAlso CDate(r.Cells("dat_Datum").Value) = Datum).Selected = True
    End Sub

    ''' <summary>
    ''' In the price list of a share (bought 10 at 50, price 50 a month ago) a price is added, changed and
    ''' deleted (Form_Kurs), a range deleted (Form_WahlVonBis); the newest price becomes the current one. A split
    ''' 1 : 2 (Form_Split) halves the earlier prices and doubles the pieces bought.
    ''' </summary>
    <Fact>
    Public Sub Kurshistorie_und_Split()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Dim IDVV As Guid = Test_004_Wertpapier.Depot_mit_zwei_Aktien()(1)
        ' Kurs builds a handler for Form_Kurs from a date and a price text, so adding and changing
        ' a price share the same steps.
        Dim Kurs As Func(Of Date, String, Action(Of Form_Kurs)) = Function(Datum, Schluss) Sub(k)
                                                                                          k.dtp_KursDatum.Value = Datum
                                                                                          k.txtpSchluss.Text = Schluss
                                                                                          k.but_OK.PerformClick()
                                                                                      End Sub
        Dim Aktuell As String = "", Splits As Integer = 0
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern),
            Sub(w)
                w.TabControl1.SelectedTab = w.TabPageKurse
                Application.DoEvents()
                ' Without a type argument, Bedienen takes Form_Kurs from the handler's type. The
                ' two new prices are dated five and ten days ago.
                Assert.Equal("", Test_004_Formulare.Bedienen(Sub() w.but_KursNeu.PerformClick(), Kurs(Today.AddDays(-5), "52,00")))
                Assert.Equal("", Test_004_Formulare.Bedienen(Sub() w.but_KursNeu.PerformClick(), Kurs(Today.AddDays(-10), "51,00")))
                Kurs_markieren(w, Today.AddDays(-5))
                ' The price of five days ago is changed from 52,00 to 53,00 and keeps its date.
                Assert.Equal("", Test_004_Formulare.Bedienen(Sub() w.but_KursAendern.PerformClick(), Kurs(Today.AddDays(-5), "53,00")))
                Kurs_markieren(w, Today.AddDays(-10))
                ' The price of ten days ago is deleted through the same dialog, which is only
                ' confirmed.
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kurs)(Sub() w.but_KursLoeschen.PerformClick(), Sub(k) k.but_OK.PerformClick()))
                ' Deleting the range from 40 to 25 days ago removes the one earlier price in that
                ' span, which the message ": 1 Kurse gelöscht." reports.
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_WahlVonBis)(Sub() w.but_KurseLoeschen.PerformClick(),
                    Sub(v)
                        v.rad_ZeitraumLoeschen.Checked = True
                        v.dtp_von.Value = Today.AddDays(-40)
                        v.dtp_bis.Value = Today.AddDays(-25)
                        v.but_OK.PerformClick()
                    End Sub))
                ' After these steps the newest price, from five days ago at 53, must show as the
                ' current price, formatted with three decimals.
                Aktuell = w.lbldKursdatum.Text & " " & w.lblpAktKurs.Text
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Split)(Sub() w.but_Split.PerformClick(),
                    Sub(sp)
                        sp.Nud_V1.Value = 1
                        sp.Nud_V2.Value = 2
                        ' The split date is typed as text in dd.MM.yyyy form and set to today, so
                        ' every stored price and purchase lies before it.
                        sp.txtdDatum.Text = Today.ToString("dd.MM.yyyy")
                        sp.but_OK.PerformClick()
                    End Sub))
                ' The split list must gain exactly one row.
                Splits = w.DGV_Splits.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                w.but_abbrechen.PerformClick()
            End Sub))
        Assert.Equal(": 1 Kurse gelöscht." & vbLf & "Aktiensplit: Split durchgeführt und gespeichert.", Meldungen.Abholen())
        Assert.Equal(Today.AddDays(-5).ToString("dd.MM.yyyy") & " 53,000", Aktuell)
        Assert.Equal(1, Splits)
        ' The 1 : 2 split halves the price of five days ago: 53 / 2 = 26.5.
        Assert.Equal(26.5, CDbl(Test_004_Formulare.Sql("SELECT dbl_Schluss FROM Kurse WHERE dat_Datum = " & Service.DatumInSQL(Today.AddDays(-5)))))
        ' Only one stored price is below 30, and that is the halved 26.5.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM Kurse WHERE dbl_Schluss < 30")))
        ' The purchase of 10 at 50 becomes 20 pieces at 25, so the product stays 20 * 25 = 500.
        ' The GUID is written as a literal in the query's own GUID syntax.
        Assert.Equal(20 * 25.0, CDbl(Test_004_Formulare.Sql("SELECT dbl_Stueck * dbl_Kurs FROM KaufVerkauf WHERE dbl_Stueck = 20 AND ID__idVermVerb = {Guid {" & IDVV.ToString & "}}")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>A price changed to the date of another price of the security is refused as a new one is; the dialog stays open.</summary>
    <Fact>
    Public Sub Geaenderter_Kurs_auf_belegtem_Datum_wird_abgewiesen()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Dim IDVV As Guid = Test_004_Wertpapier.Depot_mit_zwei_Aktien()(1)
        Dim Offen As Boolean = False
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern),
            Sub(w)
                w.TabControl1.SelectedTab = w.TabPageKurse
                Application.DoEvents()
                ' Two prices, five and ten days ago, are created so that both dates are taken.
                For Each Tage As Integer In {-5, -10}
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kurs)(Sub() w.but_KursNeu.PerformClick(),
                        Sub(k)
                            k.dtp_KursDatum.Value = Today.AddDays(Tage)
                            k.txtpSchluss.Text = "52,00"
                            k.but_OK.PerformClick()
                        End Sub))
                Next
                Kurs_markieren(w, Today.AddDays(-5))
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kurs)(Sub() w.but_KursAendern.PerformClick(),
                    Sub(k)
                        ' The price of five days ago is moved to the date of the other price,
                        ' which must be refused.
                        k.dtp_KursDatum.Value = Today.AddDays(-10)
                        k.but_OK.PerformClick()
                        ' Visible is read right after OK. True means the refusal kept the dialog
                        ' open, and Abbrechen then closes it without saving.
                        Offen = k.Visible
                        k.but_Abbrechen.PerformClick()
                    End Sub))
                w.but_abbrechen.PerformClick()
            End Sub))
        ' StartsWith is used because the message may go on after this sentence. The change is
        ' reported under the same "Kurs anlegen" heading as a new price.
        Assert.StartsWith("Kurs anlegen: Ein Kurs mit diesem Datum wurde bereits erfasst.", Meldungen.Abholen())
        Assert.True(Offen)
        ' The date ten days ago still has exactly one price, so the refused change did not add or
        ' move one.
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM Kurse WHERE dat_Datum = " & Service.DatumInSQL(Today.AddDays(-10)))))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' The import settings for historical prices are made by hand (date in column 1, closing price in 2,
    ''' volume in 3, a heading line, decimal comma), then "hist. Kursimport" reads a CSV file chosen in the file
    ''' dialog: one day new, one day already stored is updated; the newest price becomes the current one.
    ''' </summary>
    <Fact>
    Public Sub Historische_Kurse_aus_CSV()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Dim IDVV As Guid = Test_004_Wertpapier.Depot_mit_zwei_Aktien()(1)
        ' A fresh GUID in the file name keeps parallel or repeated runs from reading one another's
        ' file.
        Dim Datei As String = IO.Path.Combine(IO.Path.GetTempPath, "Kurse_" & Guid.NewGuid.ToString("N") & ".csv")
        ' The file uses semicolons, dd.MM.yyyy dates, decimal commas and a thousands point in
        ' "1.200" and "1.052,25", so the import settings must match all of these.
        IO.File.WriteAllText(Datei, "Datum;Schluss;Volumen" & vbLf & Today.AddDays(-30).ToString("dd.MM.yyyy") & ";49,50;1.200" & vbLf &
                                    Today.AddDays(-3).ToString("dd.MM.yyyy") & ";1.052,25;1300" & vbLf)
        Dim Aktuell As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern),
            Sub(w)
                w.TabControl1.SelectedTab = w.TabPageKurse
                Application.DoEvents()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_CSVImportEinstellungen)(Sub() w.but_HistKurs_ImportEinstellungen.PerformClick(),
                    Sub(e)
                        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_CSVImportEinstUmsManuell)(Sub() e.but_NeuManuell.PerformClick(),
                            Sub(m)
                                m.txt_Bezeichnung.Text = "Kurse Testbank"
                                m.rad_Dec_Komma.Checked = True
                                m.rad_Semicolon.Checked = True
                                m.rad_txtkein.Checked = True
                                m.chk_FeldbezIn1Zeile.Checked = True
                                m.Com_Encoding.Text = "UTF-8"
                                ' The three column numbers land, as the asserts below show, in
                                ' dat_Datum, dbl_Schluss and lon_Anzahl.
                                m.NumiBuchungsdatum.Value = 1
                                m.NumiWaehrung.Value = 2
                                m.NumiSonstiges.Value = 3
                                m.but_OK.PerformClick()
                            End Sub))
                        ' The settings dialog is closed before the import is started, so the new
                        ' setting is saved and offered in the import dialog.
                        e.but_schliessen.PerformClick()
                    End Sub))
                ' the file dialog is answered with the file, as a user types its name and presses Open
                Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Uhr.Tick, Sub()
                                         ' The file dialog here is an ordinary form found by its
                                         ' type name. Its private fields are then reached through
                                         ' reflection.
                                         Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType.FullName = "System.Windows.Forms.CommonDialog+DialogForm")
                                         If d Is Nothing Then Return
                                         ' The timer is disposed inside its own tick, so the
                                         ' dialog is answered exactly once.
                                         Uhr.Dispose()
                                         Dim Alle As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                         ' The owner field leads from the dialog's form to the
                                         ' FileDialog object, whose private name box and Open
                                         ' button are set and pressed as a user would.
                                         Dim Dialog As Object = d.GetType.GetField("owner", Alle).GetValue(d)
                                         CType(GetType(FileDialog).GetField("fileNameComboBox", Alle).GetValue(Dialog), ComboBox).Text = Datei
                                         CType(GetType(FileDialog).GetField("openSaveButton", Alle).GetValue(Dialog), Button).PerformClick()
                                     End Sub
                Uhr.Start()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_CSVDateiImport)(Sub() w.but_HistKursimport.PerformClick(),
                    Sub(d)
                        ' The first setting in the list is taken, which is the one created just
                        ' above.
                        d.Com_Einst.SelectedIndex = 0
                        ' Choosing the file blocks in the file dialog until the timer has filled
                        ' in the path and pressed Open. The import then runs.
                        d.but_DateiWaehlen.PerformClick()
                    End Sub))
                Aktuell = w.lbldKursdatum.Text & " " & w.lblpAktKurs.Text
                w.but_abbrechen.PerformClick()
            End Sub))
        ' This message joins its lines with CR LF, unlike the line feeds between separate
        ' messages. It counts one price as new and one as updated.
        Assert.Equal("Kursimport: Kurse wurden importiert." & vbCrLf & vbCrLf & "1 neu angelegt" & vbCrLf & "1 aktualisiert", Meldungen.Abholen())
        ' The newest imported day, three days ago, becomes the current price, shown with three
        ' decimals and without a thousands point.
        Assert.Equal(Today.AddDays(-3).ToString("dd.MM.yyyy") & " 1052,250", Aktuell)
        ' Each date is checked together with its volume, so the row must come from the file:
        ' "1.200" is read as 1200.
        Assert.Equal(49.5, CDbl(Test_004_Formulare.Sql("SELECT dbl_Schluss FROM Kurse WHERE dat_Datum = " & Service.DatumInSQL(Today.AddDays(-30)) & " AND lon_Anzahl = 1200")))
        Assert.Equal(1052.25, CDbl(Test_004_Formulare.Sql("SELECT dbl_Schluss FROM Kurse WHERE dat_Datum = " & Service.DatumInSQL(Today.AddDays(-3)) & " AND lon_Anzahl = 1300")))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' The chart page of a share: the price chart's styles, turnover bars, buy markers and marker points; the
    ''' value, gain/loss and pieces charts with the second series; the Y base; "aktualisieren"; a new price through
    ''' "neuer Kurs"; print/export as PDF; "löschen" refused; a lock date (GesperrtBis) saved with its reminder.
    ''' </summary>
    <Fact>
    Public Sub Chart_und_Sperrfrist()
        Dim f As Form_Main = Test_004_Wertpapier.Hauptfenster_oeffnen()
        Dim IDVV As Guid = Test_004_Wertpapier.Depot_mit_zwei_Aktien()(1)
        Dim Stand As New List(Of String), Seiten As Integer = 0
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern),
            Sub(w)
                Dim c As DevExpress.XtraCharts.ChartControl = w.ChartControl1
                ' Merken records the chart title and the names of the visible series, so each
                ' display mode is pinned by what it shows.
                Dim Merken As Action = Sub() Stand.Add(c.Titles(0).Text & ":" & String.Join(",", c.Series.Cast(Of DevExpress.XtraCharts.Series).Where(Function(x) x.Visible).Select(Function(x) x.Name)))
                w.TabControl1.SelectedTab = w.TabPageChart
                Application.DoEvents()
                ' The four price styles each show one series, in the order Series 2, 3, 4 and then
                ' 1 for the line.
                For Each r As RadioButton In {w.rad_AStock, w.rad_ACandle, w.rad_ARangeBar, w.rad_ALinie}
                    r.Checked = True
                    Merken()
                Next
                ' The check box is flipped, not set, and afterwards the turnover series must be
                ' visible beside the line, as the expected list shows.
                w.chk_UmsatzAnzeige.Checked = Not w.chk_UmsatzAnzeige.Checked
                Merken()
                w.chk_KaufVerkaufAnzeige.Checked = True
                ' The buy markers are counted as constant lines on the X axis. There must be one,
                ' for the single purchase.
                Stand.Add(CType(c.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.ConstantLines.Count.ToString)
                w.MarkerPunkteAnzeigenTSMI.PerformClick()
                ' After the menu click the line's markers must be hidden, which is the expected
                ' "False".
                Stand.Add(CType(c.Series("Series 1").View, DevExpress.XtraCharts.LineSeriesView).LineMarkerOptions.Visible.ToString)
                For Each r As RadioButton In {w.rad_ChartWert, w.rad_Chart_GV, w.Rad_ChartStueck}
                    r.Checked = True
                    ' The second series is switched on only where its check box is offered. Value
                    ' and gain/loss show Linie2, and the pieces chart shows only Series 1.
                    If w.chk_2Series.Visible Then w.chk_2Series.Checked = True
                    Merken()
                Next
                w.Rad_Basis_automatisch.Checked = True
                ' With the automatic base the Y axis must not force the zero line, which is the
                ' expected "False".
                Stand.Add(CType(c.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.Range.AlwaysShowZeroLevel.ToString)
                w.rad_ChartKurse.Checked = True
                ' After switching back to prices and refreshing, the price chart with turnover
                ' must show again.
                w.but_aktualisieren.PerformClick()
                Merken()
                ' the print preview shows the chart as its page
                Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Uhr.Tick, Sub()
                                         ' The print preview is found by its window text "Preview"
                                         ' and closed from the timer, because it blocks the click
                                         ' that opened it.
                                         Dim v As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.Text = "Preview")
                                         If v Is Nothing Then Return
                                         Uhr.Dispose()
                                         ' The number of child controls of the PrintControl is
                                         ' kept as the page count and must be 1.
                                         Seiten = v.Controls.OfType(Of DevExpress.XtraPrinting.Control.PrintControl).Single.Controls.Count
                                         v.Close()
                                     End Sub
                Uhr.Start()
                w.but_DruckExport.PerformClick()
                ' "neuer Kurs" on the overview
                w.TabControl1.SelectedIndex = 0
                Application.DoEvents()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Kurs)(Sub() w.but_Kurs_aendern.PerformClick(),
                    Sub(k)
                        k.dtp_KursDatum.Value = Today
                        k.txtpSchluss.Text = "55,00"
                        k.but_OK.PerformClick()
                    End Sub))
                ' The price entered for today must at once become the current price, shown as
                ' 55,000.
                Stand.Add(w.lblpAktKurs.Text)
                w.but_loeschen.PerformClick()
                ' The delete button only asks its question, and the question is collected here as
                ' a message. The share is still there after the dialog closes.
                Stand.Add(Meldungen.Abholen())
                w.TabControl1.SelectedTab = w.TabPageWP2
                Application.DoEvents()
                ' The lock date is six months from today and is typed as text. Saving must store
                ' it and create a reminder on that date.
                w.txtdGesperrtBis.Text = Today.AddMonths(6).ToString("dd.MM.yyyy")
                Dim Daten As Form_Wertpapierdaten = w.TabPageWP1.Controls.OfType(Of Form_Wertpapierdaten).First
                Daten.comzLand.SelectedIndex = 0
                Daten.ComzBranche.SelectedIndex = 0
                w.but_ok.PerformClick()
            End Sub))
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal({"Kursentwicklung:Series 2", "Kursentwicklung:Series 3", "Kursentwicklung:Series 4", "Kursentwicklung:Series 1", "Kursentwicklung:Series 1,Umsatz", "1", "False",
                      "Wertentwicklung:Series 1,Linie2", "Gewinn / Verlust:Series 1,Linie2", "Entwicklung Stückzahl:Series 1", "False", "Kursentwicklung:Series 1,Umsatz", "55,000",
                      "Löschen: Dieses Wertpapier mit allen Käufen, Verkäufen und Erträgen unwiderrufbar löschen?"}, Stand.Select(Function(x) x.Split(vbCr)(0)).ToArray)
        Assert.Equal(1, Seiten)
        Assert.Equal(1, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM WP WHERE txt_ISIN = 'DE0005557508'")))
        ' The lock date is stored on the share's DetailWertpapier row, which is reached through
        ' its Vertrag row for this entry.
        Assert.Equal(Today.AddMonths(6), CDate(Test_004_Formulare.Sql("SELECT dat_gesperrt_bis FROM DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails WHERE Vertrag.ID__VermVerb = {Guid {" & IDVV.ToString & "}}")))
        ' The reminder is found in Termine by its date, and its text must start with the end of
        ' the lock period and the share's name.
        Assert.StartsWith("Ende der Sperrfrist: Test AG", CStr(Test_004_Formulare.Sql("SELECT txt_sText FROM Termine WHERE dat_Datum = " & Service.DatumInSQL(Today.AddMonths(6)))))
        Hauptfenster.Schliessen(f)
    End Sub

End Class
