Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraCharts
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Wertpapier behind the licence check, on a data folder made by DBank.ProgrammStart: a share in a
''' depot with prices over six years, opened as the dispatcher opens it and used from a timer while the
''' dialog runs. Needs DISPLAY.
''' </summary>
Public Class Test_004_Wertpapier

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every Fact starts watching messages here. Each
    ''' test later expects Meldungen.Abholen to return only what its own steps produced.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>
    ''' A fixed customer ID. Aktie_anlegen makes it the current customer, and every inserted row
    ''' that names a customer uses it, so the dialogs find the rows for that customer.
    ''' </summary>
    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    ''' <summary>
    ''' Runs the statement on whatever connection M_Prog.oDB holds at the time. A data folder must
    ''' therefore be open first: Aktie_anlegen opens one through ProgrammStart, and the Facts using
    ''' Depot_mit_zwei_Aktien open the main window before calling it.
    ''' </summary>
    Private Shared Sub Sql(ByVal s As String)
        Class_DBCmd.db_ExecuteNonQuery(s, M_Prog.oDB.Conn)
    End Sub

    ''' <summary>
    ''' Builds the Guid literal form used in this SQL text. Guid.ToString gives lowercase with
    ''' hyphens, so IDKunde1 becomes {Guid {764b6536-7ffb-4a3f-b277-56eb80eafcbb}}.
    ''' </summary>
    Private Shared Function G(ByVal ID As Guid) As String
        Return "{Guid {" & ID.ToString & "}}"
    End Function

    ''' <summary>A new data folder with a share (bought six years ago) in a depot; returns its VermVerb ID.</summary>
    Private Shared Function Aktie_anlegen() As Guid
        ' Culture-dependent parsing and formatting on this thread then use the decimal comma and
        ' day.month.year dates that the tests type and compare, such as "25,00" and "54,17".
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        ' A new folder for each call, so no test sees another test's database. The "N" format
        ' drops the hyphens from the folder name.
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Wertpapier_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        ' Any start code other than 0 fails the test here, before any row is inserted into a
        ' half-made database.
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)
        ' Discards the messages collected during start-up, so the later check for an empty result
        ' sees only what the dialog reported.
        Meldungen.Abholen()

        ' Fresh IDs on every call, so repeated calls never collide on a key.
        Dim IDBank As Guid = Guid.NewGuid, IDDepot As Guid = Guid.NewGuid, IDWP As Guid = Guid.NewGuid
        Dim IDVV As Guid = Guid.NewGuid, IDDetail As Guid = Guid.NewGuid, IDVertrag As Guid = Guid.NewGuid
        ' the lists the security data choose from (the user's own entries)
        Sql("INSERT INTO Listen (byt_Nr, lon_IdentNr, txt_kategorie, txt_text) VALUES (1, 1, 'ArtAktien', 'Stammaktie')")
        Sql("INSERT INTO Listen (byt_Nr, lon_IdentNr, txt_kategorie, txt_text) VALUES (1, 3, 'Sicherheit', 'mittel')")
        Sql("INSERT INTO Liste (int_Zahl, txt_Kategorie, txt_Text) VALUES (0, 'Branche', 'Chemie')")
        ' The bank that the depot contract below names as its partner.
        Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES (" & G(IDBank) & ", 'Testbank', False)")
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES (" &
            G(IDDepot) & ", " & G(IDKunde1) & ", " & G(IDBank) & ", 702010001, 9, '4711', 1, False)")
        ' The share's own current price of 20, dated 30 days ago, matches the closing price of the
        ' Kurse rows inserted at the end.
        Sql("INSERT INTO WP (ID, txt_ISIN, txt_Bezeichnung, lon_WPArt1, lon_WPArt2, lon_Risiko, lon_KursProXNW, lon_wahrung, dbl_waehrungskurs, dbl_aktKurs, dat_Kursdatum, byt_ArtKursAktu) VALUES (" &
            G(IDWP) & ", 'DE0005557508', 'Test AG', 1, 1, 3, 1, 0, 1, 20, " & Service.DatumInSQL(Today.AddDays(-30)) & ", 0)")
        ' The asset row that joins the share to the depot and the customer. Its ID is what the
        ' dialog is opened with.
        Sql("INSERT INTO VermVerb (ID, ID__idWP, ID__idDepot, ID__idKunde, txt_Bezeichnung, byt_Dialog) VALUES (" &
            G(IDVV) & ", " & G(IDWP) & ", " & G(IDDepot) & ", " & G(IDKunde1) & ", 'Aktie: Test AG', 14)")
        Sql("INSERT INTO DetailWertpapier (ID, ID__IDDepot) VALUES (" & G(IDDetail) & ", " & G(IDDepot) & ")")
        ' The share's contract points at both the asset row and the detail row.
        ' OK_speichert_Portfolio_und_Limit finds the detail row through this link.
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__VermVerb, ID__Vertragsdetails, lon_VArt, byt_Dialog, txt_Vertragsbezeichnung, byt_Vertragseigner, jn__geloescht) VALUES (" &
            G(IDVertrag) & ", " & G(IDKunde1) & ", " & G(IDVV) & ", " & G(IDDetail) & ", 105020101, 14, 'Aktie: Test AG', 1, False)")
        Sql("INSERT INTO EinAus (ID, ID__VERTRAG, ID__idKunde, JN__EINAUS, byt_lfdNr, LON_ART, TXT_BEZEICHNUNG) VALUES (" &
            G(Guid.NewGuid) & ", " & G(IDVertrag) & ", " & G(IDKunde1) & ", True, 1, 11, 'Dividende: Test AG')")
        ' Two reminder rows, numbered 1 and 2, for the share's contract.
        For lfdNr As Integer = 1 To 2
            Sql("INSERT INTO Termine (ID, ID__idVertrag, byt_lfdNr) VALUES (" & G(Guid.NewGuid) & ", " & G(IDVertrag) & ", " & lfdNr & ")")
        Next
        ' One purchase six years ago: 10 pieces at 20, so the total is 10 × 20 = 200 with no fees.
        Sql("INSERT INTO KaufVerkauf (ID, ID__idVermVerb, dat_Datum, byt_Kauf, txt_Art, dbl_Stueck, dbl_Kurs, dbl_WhrgKurs, wae_SpesenGesamt, wae_soEAGesamt, wae_Gesamt) VALUES (" &
            G(Guid.NewGuid) & ", " & G(IDVV) & ", " & Service.DatumInSQL(Today.AddYears(-6)) & ", 1, 'Kauf', 10, 20, 1, 0, 0, 200)")
        ' Prices on three days. The earliest, six years back, is what the "all" period starts from
        ' in Zeitraum_setzt_den_Beginn_der_Datumsachse.
        For Each d As Date In New Date() {Today.AddYears(-6), Today.AddYears(-2), Today.AddDays(-30)}
            Sql("INSERT INTO Kurse (ID__IDWP, dat_Datum, dbl_Erster, dbl_Hoch, dbl_Tief, dbl_Schluss, lon_Anzahl) VALUES (" &
                G(IDWP) & ", " & Service.DatumInSQL(d) & ", 20, 21, 19, 20, 1000)")
        Next
        Return IDVV
    End Function

    ''' <summary>
    ''' Opens the share through M_Prog.Dialogaufruf; once the dialog shows, Bedienen runs on it. A dialog
    ''' still open afterwards is cancelled, so nothing is left waiting.
    ''' </summary>
    Private Shared Sub Dialog_bedienen(ByVal IDVV As Guid, ByVal Bedienen As Action(Of Form_Wertpapier))
        ' An exception from Bedienen is kept here and rethrown only after Dialogaufruf has
        ' returned. The test then fails with the dialog already closed, not from inside the
        ' dialog's message loop.
        Dim Fehler As Exception = Nothing
        ' A Windows Forms timer ticks on the UI thread through the message loop the modal dialog
        ' runs. It must be started before Dialogaufruf, because that call blocks until the dialog
        ' closes.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Uhr.Tick, Sub()
                                 Dim f As Form_Wertpapier = Application.OpenForms.OfType(Of Form_Wertpapier).FirstOrDefault
                                 ' Until the form exists and is visible, the tick returns and the
                                 ' timer keeps polling every 100 ms.
                                 If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                 ' Stopped first so Bedienen runs exactly once, even when it pumps
                                 ' messages with DoEvents while more ticks would fall due.
                                 Uhr.Stop()
                                 Try
                                     Bedienen(f)
                                 Catch ex As Exception
                                     Fehler = ex
                                 End Try
                                 ' Closes a dialog that Bedienen left open, or left open by
                                 ' failing, so that Dialogaufruf returns instead of waiting
                                 ' forever.
                                 If f.Visible Then f.but_abbrechen.PerformClick()
                             End Sub
        Uhr.Start()
        ' Blocks until the form closes. Both Facts here expect Aendern back, whether Bedienen
        ' closed the dialog with OK or the tick cancelled it.
        Assert.Equal(M_Prog.eAenderArt.Aendern, M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, IDVV, M_Prog.eAenderArt.Aendern))
        Uhr.Dispose()
        ' The original exception is kept as the inner exception, so its message and stack stay
        ' visible.
        If Fehler IsNot Nothing Then Throw New Exception("im Dialog", Fehler)
    End Sub

    <Fact>
    Public Sub Zeitraum_setzt_den_Beginn_der_Datumsachse()
        Dim IDVV As Guid = Aktie_anlegen()
        Dim Beginn1J As Object = Nothing, BeginnAlles As Object = Nothing
        Dialog_bedienen(IDVV, Sub(f)
                                  ' The chart page is selected and messages pumped before the
                                  ' radio buttons change, so the chart page is shown first.
                                  f.TabControl1.SelectedTab = f.TabPageChart
                                  Application.DoEvents()
                                  ' The axis start is read right after each radio change, so each
                                  ' value belongs to the period just chosen.
                                  f.rad_1J.Checked = True
                                  Beginn1J = CType(f.ChartControl1.Diagram, XYDiagram).AxisX.Range.MinValue
                                  f.rad_Alles.Checked = True
                                  BeginnAlles = CType(f.ChartControl1.Diagram, XYDiagram).AxisX.Range.MinValue
                              End Sub)

        ' one year: monthly labels from the first of the month a year ago; all: yearly from the first price
        Dim VorEinemJahr As Date = Today.AddYears(-1)
        ' A year ago in some month M of year Y gives the first day of M in Y. For example, if a
        ' year ago falls on the 20th of a month, the axis should start on the 1st of that month.
        Assert.Equal(New Date(VorEinemJahr.Year, VorEinemJahr.Month, 1), CDate(Beginn1J))
        ' The first price lies six years back, so the "all" axis starts on 1 January of the
        ' current year minus six.
        Assert.Equal(New Date(Today.Year - 6, 1, 1), CDate(BeginnAlles))
        Assert.Equal("", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub OK_speichert_Portfolio_und_Limit()
        Dim IDVV As Guid = Aktie_anlegen()
        Dialog_bedienen(IDVV, Sub(f)
                                  ' The data page is a control placed inside TabPageWP1. First
                                  ' throws if it is not there, and that fails the test through
                                  ' Fehler.
                                  Dim Daten As Form_Wertpapierdaten = f.TabPageWP1.Controls.OfType(Of Form_Wertpapierdaten).First
                                  ' Country, sector and currency get their first entries, as
                                  ' Speichern also sets them before pressing OK.
                                  Daten.comzLand.SelectedIndex = 0
                                  Daten.ComzBranche.SelectedIndex = 0
                                  Daten.comzWaehrung.SelectedIndex = 0
                                  f.Com_Portfolio.Text = "Langfristig"
                                  ' Typed with a decimal comma under the German culture; it is
                                  ' read back from the database as 25.0.
                                  f.txtwStopPKurs.Text = "25,00"
                                  f.but_ok.PerformClick()
                                  ' An assertion failing here is caught in Dialog_bedienen and
                                  ' rethrown after the dialog has closed.
                                  Assert.False(f.Visible)
                              End Sub)

        Assert.Equal("", Meldungen.Abholen())
        ' Follows the same Vertrag link from asset row to detail row that Aktie_anlegen inserted.
        Dim IDDetail As Object = Class_DBCmd.DB_Scalar("SELECT ID__Vertragsdetails FROM Vertrag WHERE ID__VermVerb = " & G(IDVV), M_Prog.oDB.Conn)
        Assert.Equal("Langfristig", Class_DBCmd.DB_Scalar("SELECT txt_Portfolio FROM DetailWertpapier WHERE ID = " & G(IDDetail), M_Prog.oDB.Conn))
        Assert.Equal(25.0, CDbl(Class_DBCmd.DB_Scalar("SELECT dbl_StopPKurs FROM DetailWertpapier WHERE ID = " & G(IDDetail), M_Prog.oDB.Conn)))
    End Sub

    ''' <summary>
    ''' A depot of customer 1 at a bank with two shares bought a year ago (10 at 50 and 20 at 30), each with
    ''' a price a month old and a price-update template; returns the IDs of depot, share 1 and share 2 (VermVerb).
    ''' The rows are as the program's dialogs write them (no partner or depot bank but Guid.Empty, a dividend
    ''' with its date, a withholding-tax rate of 0, the two reminders of a new security), so OK saves them.
    ''' </summary>
    Friend Shared Function Depot_mit_zwei_Aktien() As Guid()
        ' This method opens no data folder itself; it writes into the database M_Prog.oDB already
        ' holds.
        Dim IDBank As Guid = Guid.NewGuid, IDDepot As Guid = Guid.NewGuid, IDDepotVV As Guid = Guid.NewGuid
        Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES (" & G(IDBank) & ", 'Testbank', False)")
        ' The depot's own asset row, which the depot contract below points at.
        Sql("INSERT INTO VermVerb (ID, ID__idKunde, txt_Bezeichnung, txt_Kategorie, txt_Art1, byt_bKategorie, lon_Art, byt_Dialog, jn__VermFord, jn__Vermoegen, JN__NichtMitzaehlen) VALUES (" &
            G(IDDepotVV) & ", " & G(IDKunde1) & ", 'Wertpapierdepot', 'Wertpapiere', 'z Depot', 5, 702010001, 9, True, False, False)")
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, ID__Depotbank, ID__VermVerb, lon_VArt, byt_Dialog, txt_Vertragsbezeichnung, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES (" &
            G(IDDepot) & ", " & G(IDKunde1) & ", " & G(IDBank) & ", " & G(Guid.Empty) & ", " & G(IDDepotVV) & ", 702010001, 9, 'Wertpapierdepot', '4711', 1, False)")
        ' A depot-fee row with an amount of 0 belonging to the depot contract.
        Sql("INSERT INTO EinAus (ID, ID__VERTRAG, ID__idKunde, JN__EINAUS, byt_lfdNr, LON_ART, TXT_BEZEICHNUNG, WAE_BETRAG) VALUES (" &
            G(Guid.NewGuid) & ", " & G(IDDepot) & ", " & G(IDKunde1) & ", False, 1, 165, 'Depotgebühren', 0)")
        ' The returned array holds the depot at index 0, then the shares in loop order: index 1 is
        ' Test AG and index 2 is Muster AG.
        Dim IDs As New List(Of Guid) From {IDDepot}
        ' Each entry holds ISIN, name, number of pieces and purchase price, in that order.
        For Each a As String() In {({"DE0005557508", "Test AG", "10", "50"}), ({"DE0007164600", "Muster AG", "20", "30"})}
            Dim IDWP As Guid = Guid.NewGuid, IDVV As Guid = Guid.NewGuid, IDDetail As Guid = Guid.NewGuid, IDVertrag As Guid = Guid.NewGuid
            ' The identifier is characters 7 to 12 of the ISIN, so "DE0005557508" gives "555750".
            ' The price and info templates name the local server on Port.
            Sql("INSERT INTO WP (ID, txt_ISIN, txt_KennNr, txt_WPKZ1, txt_WPKZ2, txt_WPKZ3, txt_Bezeichnung, txt_WPArt, lon_WPArt1, lon_WPArt2, lon_Risiko, lon_KursProXNW, lon_wahrung, txt_waehrungskuerzel, dbl_waehrungskurs, dbl_aktKurs, dat_Kursdatum, byt_ArtKursAktu, txt_KursAktu1, txt_UrlWPInfo, wae_Ertrag, dat_Ertragsdatum, dbl_Quellensteuersatz) VALUES (" &
                G(IDWP) & ", '" & a(0) & "', '" & a(0).Substring(6, 6) & "', '', '', '', '" & a(1) & "', 'Aktie', 1, 1, 3, 1, 0, 'EUR', 1, " & a(3) & ", " & Service.DatumInSQL(Today.AddDays(-30)) &
                ", 1, 'http://127.0.0.1:" & Port & "/kurs/#isin#|Kurs:|1', 'http://127.0.0.1:" & Port & "/info/#isin#', 1, " & Service.DatumInSQL(New Date(Today.Year, 5, 15)) & ", 0)")
            Sql("INSERT INTO VermVerb (ID, ID__idWP, ID__idDepot, ID__idKunde, txt_Bezeichnung, byt_Dialog, lon_Art, txt_Kategorie, byt_bKategorie, jn__VermFord, jn__Vermoegen, JN__NichtMitzaehlen) VALUES (" &
                G(IDVV) & ", " & G(IDWP) & ", " & G(IDDepot) & ", " & G(IDKunde1) & ", 'Aktie: " & a(1) & "', 14, 105020101, 'Wertpapiere', 5, True, True, False)")
            ' Each share gets its own detail row under the depot, with a withholding-tax rate of
            ' 0.
            Sql("INSERT INTO DetailWertpapier (ID, ID__IDDepot, dbl_Quellensteuersatz) VALUES (" & G(IDDetail) & ", " & G(IDDepot) & ", 0)")
            ' The share's contract has Guid.Empty as partner and depot bank, as the summary says
            ' the dialogs write it.
            Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, ID__Depotbank, ID__VermVerb, ID__Vertragsdetails, lon_VArt, byt_Dialog, txt_Vertragsbezeichnung, byt_Vertragseigner, jn__geloescht) VALUES (" &
                G(IDVertrag) & ", " & G(IDKunde1) & ", " & G(Guid.Empty) & ", " & G(Guid.Empty) & ", " & G(IDVV) & ", " & G(IDDetail) & ", 105020101, 14, 'Aktie: " & a(1) & "', 1, False)")
            For lfdNr As Integer = 1 To 2
                Sql("INSERT INTO Termine (ID, ID__idVertrag, byt_lfdNr) VALUES (" & G(Guid.NewGuid) & ", " & G(IDVertrag) & ", " & lfdNr & ")")
            Next
            Sql("INSERT INTO EinAus (ID, ID__VERTRAG, ID__idKunde, JN__EINAUS, byt_lfdNr, LON_ART, TXT_BEZEICHNUNG) VALUES (" &
                G(Guid.NewGuid) & ", " & G(IDVertrag) & ", " & G(IDKunde1) & ", True, 1, 11, 'Dividende: " & a(1) & "')")
            ' The total is pieces × price, so 10 × 50 = 500 and 20 × 30 = 600, with no fees.
            Sql("INSERT INTO KaufVerkauf (ID, ID__idVermVerb, dat_Datum, byt_Kauf, txt_Art, dbl_Stueck, dbl_Kurs, dbl_WhrgKurs, wae_SpesenGesamt, wae_soEAGesamt, wae_Gesamt) VALUES (" &
                G(Guid.NewGuid) & ", " & G(IDVV) & ", " & Service.DatumInSQL(Today.AddYears(-1)) & ", 1, 'Kauf', " & a(2) & ", " & a(3) & ", 1, 0, 0, " & CInt(a(2)) * CInt(a(3)) & ")")
            ' A single price 30 days old. Open, high, low and close all equal the purchase price.
            Sql("INSERT INTO Kurse (ID__IDWP, dat_Datum, dbl_Erster, dbl_Hoch, dbl_Tief, dbl_Schluss, lon_Anzahl) VALUES (" &
                G(IDWP) & ", " & Service.DatumInSQL(Today.AddDays(-30)) & ", " & a(3) & ", " & a(3) & ", " & a(3) & ", " & a(3) & ", 1000)")
            IDs.Add(IDVV)
        Next
        Return IDs.ToArray
    End Function

    ''' <summary>The main window of the trial version (as M_Prog starts; earlier tests may have changed it).</summary>
    Friend Shared Function Hauptfenster_oeffnen() As Form_Main
        ' Set before Oeffnen, so the window starts as the trial version whatever earlier tests
        ' left in M_Prog.
        M_Prog.Testversion = True
        Return Hauptfenster.Oeffnen()
    End Function

    ''' <summary>Opens the security and saves it with OK, as a user does after entering it: the dialog computes its values and closes.</summary>
    Friend Shared Sub Speichern(ByVal IDVV As Guid)
        Dialog_bedienen(IDVV, Sub(f)
                                  Dim Daten As Form_Wertpapierdaten = f.TabPageWP1.Controls.OfType(Of Form_Wertpapierdaten).First
                                  Daten.comzLand.SelectedIndex = 0
                                  Daten.ComzBranche.SelectedIndex = 0
                                  Daten.comzWaehrung.SelectedIndex = 0
                                  f.but_ok.PerformClick()
                                  ' A dialog still showing after OK means saving failed. The
                                  ' failure carries the collected messages, so the reason is
                                  ' visible.
                                  If f.Visible Then Assert.Fail("OK hat nicht gespeichert: " & Meldungen.Abholen())
                              End Sub)
    End Sub

    ''' <summary>The port of the local server (Test_004_Kurse) that the securities' templates name.</summary>
    Friend Const Port As Integer = 18719

    ''' <summary>
    ''' In the security dialog, buy 10 × 50 (fees 9,90) and 5 × 60 (fees 5), try to sell 20 (refused:
    ''' more than in stock), sell 3 × 70 (fees 4,50); at a price of 72 the header reads 12 pieces at an
    ''' entry price of 54,17, a value of 864,00, realised 52,53 and unrealised 864 − 650 = 214,00.
    ''' </summary>
    <Fact>
    Public Sub Kauf_Verkauf_und_Kopfzahlen()
        ' The main window is opened before Depot_mit_zwei_Aktien, whose inserts need the database
        ' it leaves open.
        Dim f As Form_Main = Hauptfenster_oeffnen()
        Dim IDVV As Guid = Depot_mit_zwei_Aktien()(1)
        ' Removes the setup purchase, so only the bookings made through the dialog count for this
        ' share.
        Sql("DELETE FROM KaufVerkauf WHERE ID__idVermVerb = " & G(IDVV))
        ' Sets the price that the header's value and unrealised result are computed from: 12 × 72
        ' = 864.
        Sql("UPDATE WP SET dbl_aktKurs = 72 WHERE txt_ISIN = 'DE0005557508'")
        ' One entry per booking button press, in press order: days back, pieces, price and fees.
        ' The third entry is the refused sale of 20.
        Dim Buchungen As New Queue(Of String())({({"300", "10", "50", "9,90"}), ({"200", "5", "60", "5,00"}), ({"100", "20", "70", "4,50"}), ({"100", "3", "70", "4,50"})})
        ' A second timer fills each purchase or sale dialog that the share dialog opens modally.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        ' Remembers the dialog already filled, so a dialog that is still visible is not given the
        ' next booking as well.
        Dim Letzte As Form = Nothing
        AddHandler Uhr.Tick, Sub()
                                 Dim k As Form_KaufVerkauf = Application.OpenForms.OfType(Of Form_KaufVerkauf).FirstOrDefault(Function(x) x.Visible)
                                 ' Waits while a message box is open, so the fields are not filled
                                 ' while the program's message is still showing.
                                 If k Is Nothing OrElse k Is Letzte OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType.Name = "MessageBoxForm") Then Return
                                 Letzte = k
                                 Dim b As String() = Buchungen.Dequeue
                                 k.txtdDatum.Text = Today.AddDays(-CInt(b(0))).ToString("dd.MM.yyyy")
                                 k.txt5Stueck.Text = b(1)
                                 k.txt5Kurs.Text = b(2)
                                 k.txtwSpesen.Text = b(3)
                                 k.but_OK.PerformClick()
                                 ' A dialog that stays open after OK, as with the refused sale, is
                                 ' cancelled so that the button click in the share dialog can
                                 ' return.
                                 If k.Visible Then k.but_Abbrechen.PerformClick()
                             End Sub
        Uhr.Start()
        Dim Kopf As String = ""
        Dialog_bedienen(IDVV, Sub(w)
                                  w.TabControl1.SelectedTab = w.TabPage_KVE_Liste
                                  Application.DoEvents()
                                  ' Each press opens a booking dialog and returns only after the
                                  ' timer has filled it and closed it, so the presses run in queue
                                  ' order.
                                  w.but_KVKaufNeu.PerformClick()
                                  w.but_KVKaufNeu.PerformClick()
                                  w.but_KVVerkaufNeu.PerformClick()
                                  ' Collects the refusal of the sale of 20; the messages are
                                  ' thereby also cleared before the final sale.
                                  Assert.Contains("nicht genügend Wertpapiere", Meldungen.Abholen())
                                  w.but_KVVerkaufNeu.PerformClick()
                                  ' The five header labels joined with single spaces, in the order
                                  ' the expected string lists them.
                                  Kopf = String.Join(" ", w.lbl_StueckBestand.Text, w.lbl_Einstandskurs.Text, w.label_stand1b.Text, w.lbl_GVrealisiert.Text, w.lbl_GV.Text)
                              End Sub)
        Uhr.Dispose()
        ' All four bookings were used, so every button press got a dialog.
        Assert.Equal(0, Buchungen.Count)
        ' The figures agree with the 3 sold coming from the first lot. 7 × 50 + 5 × 60 = 650 over
        ' 12 pieces gives 54,17. Realised is 3 × 70 − 4,50 − 3 × 50 − 3/10 of 9,90 = 52,53.
        Assert.Equal("12 54,17 864,00 52,53 214,00", Kopf)
        ' Two purchases and one sale; the refused sale of 20 stored no row.
        Assert.Equal(3, CInt(Test_004_Formulare.Sql("SELECT count(*) FROM KaufVerkauf WHERE ID__idVermVerb = " & G(IDVV))))
    End Sub

    ''' <summary>
    ''' In the dialog of a share added through the dialogs, a buy (Form_KaufVerkauf) shows at once in its
    ''' list of purchases and sales, and a dividend (Form_Ertrag) in its list of income.
    ''' </summary>
    <Fact>
    Public Sub Umsaetze_und_Ertraege_zeigen_die_Buchung()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        ' Fills in the main window and the IDs through ByRef and returns the depot dialog; index 0
        ' of IDs is then passed as the depot.
        Dim d As Form_Depot1 = Test_004_Depotpflege.Depots_ueber_Dialog(f, IDs, "4711")
        Test_004_Depotpflege.Aktie_hinzufuegen(d, IDs(0), "DE0005557508", "555750", "Test AG")
        ' Selecting the row makes the details command open that share.
        d.DGV_WP.Rows(0).Selected = True
        ' Each row becomes its first three visible cells in display order, as formatted text
        ' joined by spaces. Rows are joined by ";".
        Dim Zeilen = Function(g As DataGridView) String.Join(";", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ",
                         r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.OwningColumn.Visible).OrderBy(Function(c) c.OwningColumn.DisplayIndex).Take(3).Select(Function(c) CStr(c.FormattedValue)))))
        Dim Listen As New List(Of String)
        ' Bedienen here returns the messages collected while the form ran; an empty string means
        ' none were reported.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wertpapier)(Sub() d.MI_Details.PerformClick(),
            Sub(w)
                w.TabControl1.SelectedTab = w.TabPage_KVE_Liste
                Application.DoEvents()
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_KaufVerkauf)(Sub() w.but_KVKaufNeu.PerformClick(),
                    Sub(k)
                        k.txtdDatum.Text = Today.AddDays(-100).ToString("dd.MM.yyyy")
                        k.txt5Stueck.Text = "10"
                        k.txt5Kurs.Text = "50"
                        k.but_OK.PerformClick()
                    End Sub))
                ' The list is read straight after the booking dialog closes, without reopening, so
                ' the buy must show at once.
                Listen.Add(Zeilen(w.DGV_KaufVerkauf))
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Ertrag)(Sub() w.but_ErtragNeu.PerformClick(),
                    Sub(e)
                        e.txtdDatum.Text = Today.AddDays(-10).ToString("dd.MM.yyyy")
                        e.txtweBrutto.Text = "20,00"
                        e.txtwNetto.Text = "15,00"
                        e.but_OK.PerformClick()
                    End Sub))
                Listen.Add(Zeilen(w.DGV_Ertraege))
                ' The share dialog is cancelled; only the two lists matter here.
                w.but_abbrechen.PerformClick()
            End Sub))
        Assert.Equal("", Meldungen.Abholen())
        ' The purchase row reads with a time of 00:00; the income row reads the dividend's name
        ' and the gross 20,00, not the net 15,00.
        Assert.Equal({Today.AddDays(-100).ToString("dd.MM.yyyy") & " 00:00 Kauf 10", Today.AddDays(-10).ToString("dd.MM.yyyy") & " Dividende Test AG 20,00"}, Listen)
        ' Closes the main window opened through the depot dialog.
        Hauptfenster.Schliessen(f)
    End Sub

End Class
