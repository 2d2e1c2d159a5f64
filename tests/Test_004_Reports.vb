Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's reports and Excel exports behind the licence check, through the buttons of the main window's
''' views: each report opens its print preview (the layout from the program folder), which is saved as
''' PDF through its own button; the Excel exports write their sheet through the Excel stand-in. Needs DISPLAY.
''' </summary>
Public Class Test_004_Reports

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so this constructor runs before
    ''' every test and resets the trial flag each time, whatever an earlier test left behind.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
        ' the trial behind the check, as other tests may leave it changed (a registered copy asks at the
        ' customer's loading whether to save the asset history)
        M_Prog.Testversion = True
    End Sub

    ''' <summary>Answers the next file dialog with Datei, as a user types the name and presses Save.</summary>
    Friend Shared Sub SpeichernAls(ByVal Datei As String)
        ' The save dialog is modal, so the code that opens it does not return until the dialog
        ' closes; a Windows Forms timer ticks through that dialog's own message loop, which is how
        ' this handler gets to run while the dialog is open.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 ' The dialog's window type is matched by its full name as a
                                 ' string, so only a visible form of exactly that nested type is
                                 ' picked up; any other open form is ignored.
                                 Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType.FullName = "System.Windows.Forms.CommonDialog+DialogForm")
                                 ' When no dialog is open yet, the handler returns and the timer
                                 ' stays armed, so it checks again every 200 ms until the dialog
                                 ' shows.
                                 If d Is Nothing Then Return
                                 ' The timer is disposed before the dialog is filled in, so it
                                 ' cannot fire a second time and click into a later dialog.
                                 Uhr.Dispose()
                                 Dim Alle As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                                 ' The non-public owner field of the dialog window holds the
                                 ' FileDialog object; the next two lines read that dialog's
                                 ' private name box and Save button through reflection.
                                 Dim Dialog As Object = d.GetType.GetField("owner", Alle).GetValue(d)
                                 CType(GetType(FileDialog).GetField("fileNameComboBox", Alle).GetValue(Dialog), ComboBox).Text = Datei
                                 ' Setting the name box first and then clicking Save copies what a
                                 ' user does, so the file is written under exactly the name given
                                 ' in Datei.
                                 CType(GetType(FileDialog).GetField("openSaveButton", Alle).GetValue(Dialog), Button).PerformClick()
                             End Sub
        ' The timer has to be started before the click that opens the dialog, because that click
        ' blocks until the dialog is closed.
        Uhr.Start()
    End Sub

    ''' <summary>The texts of a PDF's pages, one line per text piece.</summary>
    Friend Shared Function PdfText(ByVal Datei As String) As String
        ' A single-byte code page turns each byte of the file into one character, so the text
        ' literals in the page content can be matched as plain strings.
        Dim Inhalt As String = File.ReadAllText(Datei, System.Text.Encoding.GetEncoding(1252))
        Assert.StartsWith("%PDF", Inhalt)
        ' The pattern finds literal strings shown with the Tj operator and allows backslash
        ' escapes inside them; for example "(500,00) Tj" yields 500,00. The pieces are joined with
        ' vbLf, so a test can check neighbouring pieces such as "Kontoanlagen", vbLf, "0,00".
        Return String.Join(vbLf, Regex.Matches(Inhalt, "\(((?:\\.|[^\\)])*)\) Tj").Cast(Of Match).Select(Function(m) Regex.Unescape(m.Groups(1).Value)))
    End Function

    ''' <summary>
    ''' Works the print preview that Aufruf opens: saves it as PDF through its button and closes it. Returns the
    ''' PDF's text.
    ''' </summary>
    Friend Shared Function Vorschau(ByVal Aufruf As Action) As String
        ' A GUID in "N" format (32 hex digits, no hyphens) gives each call its own file in the
        ' temp folder, so repeated reports in one test never read an older PDF.
        Dim Datei As String = Path.Combine(Path.GetTempPath, "Test_004_Reports_" & Guid.NewGuid.ToString("N") & ".pdf")
        Dim Seiten As Integer = 0
        ' Bedienen's returned text is expected to be empty. The handler runs with the open
        ' preview; Seiten and Datei are captured by the lambda and read after it has finished.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Druckvorschau)(Aufruf,
                                                                         Sub(d)
                                                                             Seiten = d.PrintControl1.Controls.Count
                                                                             ' The answer to the save dialog is armed before the
                                                                             ' PDF button is clicked, because that click opens
                                                                             ' the modal dialog and blocks until it is closed.
                                                                             SpeichernAls(Datei)
                                                                             d.PrintPreviewBarItemPDF.PerformClick()
                                                                             d.Close()
                                                                         End Sub))
        Assert.True(Seiten > 0)
        Return PdfText(Datei)
    End Function

    ''' <summary>The main window with one cash asset ("Tresor", 500,00) of customer 1.</summary>
    Private Shared Function MitBargeld() As Form_Main
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' Bedienen-style helpers return an empty text on success, so any other text fails the
        ' assert and shows what went wrong.
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "", AddressOf Test_004_Formulare.Tresor))
        ' The result is dropped on purpose, so messages raised while the asset was created do not
        ' reach the later Assert.Equal("", Meldungen.Abholen()) checks.
        Meldungen.Abholen()
        Return f
    End Function

    ''' <summary>Runs an SQL command with its values as parameters.</summary>
    Private Shared Sub Ausfuehren(ByVal Sql As String, ParamArray Werte As Object())
        Using c = M_Prog.oDB.Conn.CreateCommand()
            c.CommandText = Sql
            ' The SQL uses ? placeholders, which are bound by position; the names p0, p1 are never
            ' matched against the text, so the order of Werte must follow the order of the
            ' question marks.
            For i As Integer = 0 To Werte.Length - 1
                c.Parameters.AddWithValue("p" & i, Werte(i))
            Next
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            c.ExecuteNonQuery()
            M_Prog.oDB.Conn.Close()
        End Using
    End Sub

    ''' <summary>The newest workbook the Excel stand-in wrote since Beginn, as lines.</summary>
    Private Shared Function Excelmappe(ByVal Beginn As Date) As String()
        ' The export may finish after the click has returned, so the folder is polled for up to
        ' ten seconds.
        Dim Bis As Date = Now.AddSeconds(10)
        Do
            ' Pending window messages are handled between polls, so work that the export still has
            ' to do on this thread can finish.
            Application.DoEvents()
            Threading.Thread.Sleep(300)
            ' Only Mappe*.csv files in the Excel folder under temp count, written at or after
            ' Beginn and not empty, because a file that is still being created can have zero
            ' length; the newest of them wins.
            Dim Datei As FileInfo = New DirectoryInfo(Path.Combine(Path.GetTempPath, "Excel")).GetFiles("Mappe*.csv") _
                .Where(Function(x) x.LastWriteTime >= Beginn AndAlso x.Length > 0).OrderBy(Function(x) x.LastWriteTime).LastOrDefault
            If Datei IsNot Nothing Then Return File.ReadAllLines(Datei.FullName)
        Loop Until Now > Bis
        ' If nothing turns up in time, an empty array is returned, so callers fail when they read
        ' Zeilen(0) or call Single on it.
        Return {}
    End Function

    ''' <summary>A current account "GK 4711" at "Testbank" of customer 1 (a contract with its partner).</summary>
    Friend Shared Sub MitGirokonto()
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Girokonto)(M_Prog.eAbsender.Vermoegen, "Bankguthaben", "Girokonto",
                                                      Sub(d)
                                                          d.txt_Vertragsnummer.Text = "GK 4711"
                                                          d.lbl_Vertragspartner.Text = "Testbank"
                                                          ' The value is typed in German format, so "1.234,56"
                                                          ' is stored as 1234.56; the chart test expects
                                                          ' exactly this amount as 1234,56.
                                                          d.txtwWertAktuell.Text = "1.234,56"
                                                          d.but_ok.PerformClick()
                                                      End Sub))
        Meldungen.Abholen()
    End Sub

    ''' <summary>
    ''' A cash asset shows up in both PDF layouts of the balance view, with its name and amount in
    ''' the standard one.
    ''' </summary>
    <Fact>
    Public Sub Vermoegensbilanz_Standard_und_Details_als_PDF()
        Dim f As Form_Main = MitBargeld()
        Hauptfenster.Aufrufen(f, "Form_VV_Aufruf")
        ' Single throws if the panel holds no balance view or more than one, so this also checks
        ' that the call opened exactly one view.
        Dim v As Form_VVBilanz = f.PanelF.Controls.OfType(Of Form_VVBilanz).Single
        Dim Standard As String = Vorschau(Sub() v.Standard_ToolStripMenuItem.PerformClick())
        Assert.Contains("Vermögensbilanz", Standard)
        Assert.Contains("ELRADOR-Vermögensbilanz  www.elrador.de", Standard)
        Assert.Contains("Tresor", Standard)
        Assert.Contains("500,00", Standard)
        Dim Details As String = Vorschau(Sub() v.Details_ToolStripMenuItem.PerformClick())
        Assert.Contains("Tresor", Details)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Vermoegensbilanz_nach_Excel()
        Dim f As Form_Main = MitBargeld()
        Hauptfenster.Aufrufen(f, "Form_VV_Aufruf")
        ' Beginn is set one second before the click, so a file time stamp that is rounded down
        ' still meets the >= filter in Excelmappe.
        Dim Beginn As Date = Now.AddSeconds(-1)
        f.PanelF.Controls.OfType(Of Form_VVBilanz).Single.but_ExcelExport.PerformClick()
        Dim Zeilen As String() = Excelmappe(Beginn)
        ' The first line is the header row, with the fields separated by semicolons.
        Assert.StartsWith("Kategorie;Bezeichnung;Vertragspartner", Zeilen(0))
        Assert.Contains(Zeilen, Function(z) z.Contains("Tresor") AndAlso z.Contains("500"))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Vertraege_Partner_und_Versicherungen_als_PDF()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        MitGirokonto()
        ' what the contracts view's report button runs for each order (the view itself does not load yet)
        Dim Sortiert As Func(Of Byte, String) = Function(Wahl) Vorschau(Sub() Call New Class_Vertraege().Report_Vertraege(2, 0, True, Wahl))
        Dim Vertraege As String = Sortiert(1)
        Assert.Contains("Verträge nach Kategorie", Vertraege)
        Assert.Contains("GK 4711", Vertraege)
        Assert.Contains("GK 4711", Sortiert(2))
        ' an insurance without deductible
        Assert.Equal("", Test_004_Versicherung.Haftpflicht_anlegen())
        Meldungen.Abholen()
        ' its insurer, as the dialog's partner list links it
        Dim Partner As Guid = Guid.NewGuid
        ' The one value fills the only ? in the statement, which is the new partner's ID.
        Ausfuehren("INSERT INTO Vertragspartner (ID, txt_Firma1) VALUES (?, 'Testversicherung')", Partner)
        ' The insurance is found by its contract number, and "HV 4711" is also what the report is
        ' later expected to contain.
        Ausfuehren("UPDATE Vertrag SET ID__Vertragspartner = ? WHERE txt_Vertragsnummer = 'HV 4711'", Partner)
        Dim Versicherungen As String = Vorschau(Sub() Call New Class_Vertraege().Report_Versicherungen(2, 0))
        Assert.Contains("Versicherungen", Versicherungen)
        Assert.Contains("HV 4711", Versicherungen)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' The contract details report (reached from the contracts view's design button, in development only), as
    ''' an object for the complete document: a deleted current account stays out, and an owner and the current
    ''' contracts only narrow it as in the contracts report.
    ''' </summary>
    <Fact>
    Public Sub Vertragsdetails_ohne_geloeschte_und_nach_Inhaber_und_Laufzeit()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        MitGirokonto()
        Dim Partner As Guid = Guid.NewGuid
        Ausfuehren("INSERT INTO Vertragspartner (ID, txt_Firma1) VALUES (?, 'Testbank')", Partner)
        ' The current account gets the partner and is marked deleted in a single statement, so it
        ' has to be left out of every variant below.
        Ausfuehren("UPDATE Vertrag SET ID__Vertragspartner = ?, jn__geloescht = True WHERE txt_Vertragsnummer = 'GK 4711'", Partner)
        ' Each entry is number, owner and end date: V 1 has owner 1 and no end, V 2 has owner 2
        ' and no end, V 3 has owner 1 and ended a year ago; all of them start two years ago.
        For Each Vertrag As Object() In {({"V 1", 1, Nothing}), ({"V 2", 2, Nothing}), ({"V 3", 1, Today.AddYears(-1)})}
            ' If(Vertrag(2), DBNull.Value) turns a missing end date into DBNull, so the column
            ' gets NULL rather than a parameter without a value.
            Ausfuehren("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, txt_Vertragsbezeichnung, txt_Vertragsnummer, byt_Vertragseigner, dat_Vertragsbeginn, dat_Vertragsende, jn__geloescht) VALUES (?, ?, ?, 'Vertrag', ?, ?, ?, ?, False)",
                       Guid.NewGuid, M_Prog.IDKunde, Partner, Vertrag(0), Vertrag(1), Today.AddYears(-2), If(Vertrag(2), DBNull.Value))
        Next
        Dim Details As Func(Of Byte, Boolean, String) = Function(Inhaber, Alle)
                                                             Dim Bericht As DevExpress.XtraReports.UI.XtraReport = Nothing
                                                             ' Report_Vertraege_Details also shows a grid window,
                                                             ' which is simply closed here; the returned report
                                                             ' object is then exported to PDF directly, without a
                                                             ' preview.
                                                             Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_DataGridView)(Sub() Bericht = New Class_Vertraege().Report_Vertraege_Details(3, Inhaber, Alle), Sub(g) g.Close()))
                                                             Dim Datei As String = Path.Combine(Path.GetTempPath, "Test_004_Reports_" & Guid.NewGuid.ToString("N") & ".pdf")
                                                             Bericht.ExportToPdf(Datei)
                                                             Return PdfText(Datei)
                                                         End Function
        Dim Gesamt As String = Details(0, True)
        ' Assert.Equal compares the two sequences in order, so the whole report (owner 0, all
        ' contracts) must contain V 1, V 2 and V 3 and must not contain the deleted GK 4711.
        Assert.Equal({"V 1", "V 2", "V 3"}, {"GK 4711", "V 1", "V 2", "V 3"}.Where(Function(n) Gesamt.Contains(n)))
        Dim Aktuell As String = Details(1, False)
        ' Owner 1 with current contracts only: V 2 drops out because of its owner, V 3 because its
        ' end lies a year back, which leaves just V 1.
        Assert.Equal({"V 1"}, {"V 1", "V 2", "V 3"}.Where(Function(n) Aktuell.Contains(n)))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>The insurance view's report with a statutory pension entered without a remark (its memo empty).</summary>
    <Fact>
    Public Sub Versicherungen_mit_Rente_ohne_Bemerkung_als_PDF()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_GRV)(M_Prog.eAbsender.Einnahme, "sonstige Einkommen", "gesetzliche Rente",
                                                     Sub(d)
                                                         d.txt_Vertragsnummer.Text = "12 345678 A 123"
                                                         d.txtwRI_RenteMitWE.Text = "1.500,00"
                                                         Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Beitraege)(Sub() d.but_Neu.PerformClick(),
                                                                                                                         Sub(b)
                                                                                                                             b.txt_AufwandBezeichnung.Text = "Rentenbeitrag"
                                                                                                                             b.comiAufwandKategorie.Text = "Vorsorge, Sicherheit"
                                                                                                                             b.txtwBetrag.Text = "400,00"
                                                                                                                             b.txtdAb.Text = "01.01.2020"
                                                                                                                             b.but_ok.PerformClick()
                                                                                                                         End Sub))
                                                         d.but_OK.PerformClick()
                                                     End Sub))
        Meldungen.Abholen()
        ' its insurer, as the dialog's partner list links it
        Dim Partner As Guid = Guid.NewGuid
        Ausfuehren("INSERT INTO Vertragspartner (ID, txt_Firma1) VALUES (?, 'Deutsche Rentenversicherung')", Partner)
        Ausfuehren("UPDATE Vertrag SET ID__Vertragspartner = ? WHERE txt_Vertragsnummer = '12 345678 A 123'", Partner)
        ' The menu handler is given no sender and empty event args, just as a click with no extra
        ' data.
        Hauptfenster.Aufrufen(f, "VersicherungenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim v As Form_Versicherungen = f.PanelF.Controls.OfType(Of Form_Versicherungen).Single
        Assert.Contains("12 345678 A 123", Vorschau(Sub() v.but_Repot.PerformClick()))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Vertragspartner_mit_zwei_Vertraegen_als_PDF_und_nach_Excel()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        MitGirokonto()
        Assert.Equal("", Test_004_Versicherung.Haftpflicht_anlegen())
        Meldungen.Abholen()
        Dim Partner As Guid = Guid.NewGuid
        Ausfuehren("INSERT INTO Vertragspartner (ID, txt_Firma1) VALUES (?, 'Testversicherung')", Partner)
        ' Both contracts are linked to the one partner, so the partner report reads one row for
        ' each contract.
        Ausfuehren("UPDATE Vertrag SET ID__Vertragspartner = ? WHERE txt_Vertragsnummer IN ('HV 4711', 'GK 4711')", Partner)
        Hauptfenster.Aufrufen(f, "Form_Vertragspartner_Aufruf")
        Dim v As Form_Vertragspartner = f.PanelF.Controls.OfType(Of Form_Vertragspartner).Single
        Dim Partnerliste As String = Vorschau(Sub() v.but_Repot.PerformClick())
        Assert.Contains("Vertragspartner", Partnerliste)
        Assert.Contains("Testversicherung", Partnerliste)
        Dim Beginn As Date = Now.AddSeconds(-1)
        v.but_ExcelExport.PerformClick()
        ' the partner once, though a row per contract was read
        Assert.Single(Excelmappe(Beginn), Function(z) z.Contains("Testversicherung"))
        Assert.Equal("", Meldungen.Abholen())
        ' After the export, no visible wait window may remain open.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(x) x.Visible AndAlso TypeOf x Is Form_warten)
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Termine_mit_und_ohne_Details_als_PDF()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' The date lies three days ahead; the placeholders take ID, date, customer and contract in
        ' this order.
        Ausfuehren("INSERT INTO Termine (ID, byt_PersNr, dat_Datum, ID__idKunde, ID__idVertrag, jn__erledigt, jn__intern, txt_Anlass, txt_Aktion, txt_sText) VALUES (?, 1, ?, ?, ?, False, False, 'Geburtstag', 'anrufen', 'Tante Erna')",
                   Guid.NewGuid, Today.AddDays(3), M_Prog.IDKunde, Guid.Empty)
        Hauptfenster.Aufrufen(f, "Form_AL_Ereignis_Aufruf")
        Dim v As Form_Ereignisse = f.PanelF.Controls.OfType(Of Form_Ereignisse).Single
        Dim Termine As String = Vorschau(Sub() v.but_Repot_intern.PerformClick())
        Assert.Contains("Termine", Termine)
        Assert.Contains("Tante Erna", Termine)
        Assert.Contains("Tante Erna", Vorschau(Sub() v.but_Report_intern_Details.PerformClick()))
        Meldungen.Abholen()
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Kundenliste_aus_dem_Hauptfenster_als_PDF()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        ' an advisor with the rights of the chief sees every customer
        M_Prog.ActiveBetreuer = True
        M_Prog.ActiveChef = True
        ' A link wrapping the customer item is built so that the event args passed to the handler
        ' carry it, in the way a click in the nav bar would.
        Dim Link As New DevExpress.XtraNavBar.NavBarItemLink(f.NavBarItem_Prof_Kunden)
        Dim Liste As String = Vorschau(Sub() Hauptfenster.Aufrufen(f, "navBar_LinkClicked", f.NavBarControl1, New DevExpress.XtraNavBar.NavBarLinkEventArgs(Link)))
        Assert.Contains("Kundenliste", Liste)
        Assert.Contains("Eigene Daten", Liste)
        M_Prog.ActiveBetreuer = False
        M_Prog.ActiveChef = False
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Vermoegensentwicklung_Diagramm_Zahlen_Tabelle_als_PDF()
        Dim f As Form_Main = MitBargeld()
        ' The current asset state is saved first; without a saved history the figures report
        ' cannot be made, as Gesamtdokument_mit_allen_Teilen shows.
        Call New Class_Vermoegensentwicklung().Vermoegensentwicklung_Stand_speichern()
        ' Each of the three report kinds is made for the last year up to today and must show the
        ' saved 500,00.
        For Each Art As Byte In {2, 3, 4}
            Dim Text As String = Vorschau(Sub() Call New Class_Vermoegensentwicklung().Report_VermEntwicklung(2, 3, 0, Art, Today.AddYears(-1), Today))
            Assert.Contains("Vermögensentwicklung", Text)
            Assert.Contains("500,00", Text)
        Next
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Rentabilitaet_mit_Tachometer_und_Report()
        Dim f As Form_Main = MitBargeld()
        Hauptfenster.Aufrufen(f, "Form_VV_Rendite_Aufruf")
        Dim v As Form_Rendite = f.PanelF.Controls.OfType(Of Form_Rendite).Single
        Dim Text As String = Vorschau(Sub() v.but_Report_Rendite.PerformClick())
        Assert.Contains("Rentabilität", Text)
        Assert.Contains("Tresor", Text)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Tilgungsplan_eines_Darlehens_als_PDF()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim Plan As String = ""
        ' A new loan dialog is opened with AufrufNeu inside Bedienen, and everything below runs
        ' while that dialog is open.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ImmoAnnuDarlehen)(Sub() Call New Form_ImmoAnnuDarlehen().AufrufNeu(M_Prog.eAbsender.Verbindlichkeiten, "Immobiliendarlehen", "Annuitätendarlehen"),
            Sub(d)
                Test_004_Darlehen.Annuitaet_berechnen(d)
                ' The loan is saved before a payout is added on the changes page.
                d.but_Speichern.PerformClick()
                d.TabControl1.Focus()
                d.TabControl1.SelectedTab = d.TabPage_Aenddaten
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Darlehensauszahlung)(Sub() d.but_NeuAuszahlung.PerformClick(),
                    Sub(a)
                        ' The payout of 100.000,00 on 15.01.2020 is what the repayment plan report
                        ' is later expected to show.
                        a.txtdDatum.Text = "15.01.2020"
                        a.txtwBetrag.Text = "100.000,00"
                        a.but_OK.PerformClick()
                    End Sub))
                d.TabControl1.SelectedTab = d.TabPage_Tilgungsplan
                ' The preview is opened and saved from inside the loan dialog's handler; Plan is
                ' captured, and its contents are checked after the dialog has closed.
                Plan = Vorschau(Sub() d.but_Report.PerformClick())
                d.but_OK.PerformClick()
            End Sub))
        Assert.Contains("Tilgungsplan", Plan)
        Assert.Contains("D 4711", Plan)
        Assert.Contains("100.000,00", Plan)
        Meldungen.Abholen()
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Gesamtdokument_fuehrt_die_Reports_zusammen()
        Dim f As Form_Main = MitBargeld()
        MitGirokonto()
        Dim Dokument As New Class_Report
        Dokument.MyReports.Add(New Class_VermVerb().Report_VermVerb(3, 3, False, 0, False, 1))
        Dokument.MyReports.Add(New Class_Vertraege().Report_Vertraege(3, 0, True, 1))
        Dim Anzahl As Integer = 0
        Dim Text As String = Vorschau(Sub() Anzahl = Dokument.ShowGesamtDokument(True, New ProgressBar, New Label))
        Assert.Equal(2, Anzahl)
        Assert.Contains("Tresor", Text)
        Assert.Contains("GK 4711", Text)
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' The asset-class view's report, first with no asset in a class (every share 0/0), then with the cash
    ''' booked wholly to "Kontoanlagen".
    ''' </summary>
    <Fact>
    Public Sub Assetklassen_ohne_und_mit_Zuordnung_als_PDF()
        Dim f As Form_Main = MitBargeld()
        Dim Bericht As Func(Of String) = Function()
                                             Hauptfenster.Aufrufen(f, "AssetklassengliederungToolStripMenuItem_Click", Nothing, EventArgs.Empty)
                                             ' the list of assets not classified that the view shows beside it
                                             Application.OpenForms.OfType(Of Form_ListeAnzeigen).SingleOrDefault()?.Close()
                                             Return Vorschau(Sub() f.PanelF.Controls.OfType(Of Form_Assets).Single.But_Report.PerformClick())
                                         End Function
        Dim Ohne As String = Bericht()
        Assert.Contains("Assetklassen", Ohne)
        ' Because the text pieces are joined with vbLf, this checks that the piece right after the
        ' label is 0,00.
        Assert.Contains("Kontoanlagen" & vbLf & "0,00", Ohne)
        ' The cash row's first class is set to 1101 with a share of 100; the next report must then
        ' show 500,00 and then 1,00 after Kontoanlagen.
        Test_004_Formulare.Sql("UPDATE VermVerb SET int_iA1 = 1101, byt_bA1 = 100 WHERE txt_Art1 = 'Tresor'")
        Assert.Contains("Kontoanlagen" & vbLf & "500,00" & vbLf & "1,00", Bericht())
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>The combined document with every part ticked, for an asset without a class.</summary>
    <Fact>
    Public Sub Gesamtdokument_mit_allen_Teilen()
        Dim f As Form_Main = MitBargeld()
        Hauptfenster.Aufrufen(f, "Form_ReportAuswahl_Aufruf")
        Dim g As Form_Gesamtdokument = f.PanelF.Controls.OfType(Of Form_Gesamtdokument).Single
        ' Every top-level node and every child node is ticked, which covers two levels of the
        ' tree.
        For Each Teil As TreeNode In g.TreeView1.Nodes
            Teil.Checked = True
            For Each Unterteil As TreeNode In Teil.Nodes
                Unterteil.Checked = True
            Next
        Next
        g.rad_ThisWindow.Checked = True
        g.but_OK.PerformClick()
        ' the one part that needs a saved history says so and is left out
        Assert.StartsWith("Der Report kann nicht erstellt werden: Zur Erstellung des Reports ""Vermögensentwicklung in Zahlen""", Meldungen.Abholen())
        Dim Vorschau As Form_Druckvorschau = f.PanelF.Controls.OfType(Of Form_Report_Einbettung).Single.Panel1.Controls.OfType(Of Form_Druckvorschau).Single
        ' More than 23 pages are expected, even though the one part without a saved history is
        ' left out.
        Assert.True(Vorschau.PrintControl1.PrintingSystem.Pages.Count > 23)
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' The asset chart view (menu Diagramme) with an asset whose value is empty: its category and its entry count 0,
    ''' in the bars of both sides and in the bars of the single assets.
    ''' </summary>
    <Fact>
    Public Sub Vermoegensdiagramme_mit_einem_Wert_ohne_Betrag()
        Dim f As Form_Main = MitBargeld()
        MitGirokonto()
        ' A NULL value instead of an amount has to come out as 0 in every chart, not be dropped.
        Test_004_Formulare.Sql("UPDATE VermVerb SET wae_WertAktuell = NULL WHERE txt_Art1 = 'Tresor'")
        Hauptfenster.Aufrufen(f, "DiagrammeToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim c As Form_VermVerbChart = f.PanelF.Controls.OfType(Of Form_VermVerbChart).Single
        ' Each row becomes Kategorie=Betrag, joined with "|"; the amount is formatted by the
        ' current culture, so 1234.56 reads 1234,56 in German.
        Dim Betraege As Func(Of Object, String) = Function(d) String.Join("|", CType(d, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("Kategorie").ToString & "=" & r("Betrag").ToString))
        Assert.Equal("Bargeld=0|Bankguthaben=1234,56", Betraege(c.ChartControlBarVV.DataSource))
        ' Switching to bars on the asset side fills the chart's data source with the single
        ' assets, whose entry name combines category and title.
        c.rad_Balken.Checked = True
        c.rad_Verm.Checked = True
        Assert.Equal("Bargeld  Tresor=0|Girokonto=1234,56", Betraege(c.ChartControlPie.DataSource))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' Class_VermVerb's sums by security, liquidity and use, for cash kept for retirement (use 4) beside an account
    ''' without a value; asked for again after the balance was loaded, they read the stored uses anew.
    ''' </summary>
    <Fact>
    Public Sub Sicherheit_Liquiditaet_Verwendung_auch_nach_der_Bilanz()
        Dim f As Form_Main = MitBargeld()
        MitGirokonto()
        ' The cash is marked for use 4, and the account loses its value, so its amount counts as
        ' 0.
        Test_004_Formulare.Sql("UPDATE VermVerb SET byt_Verwendung = 4 WHERE txt_Art1 = 'Tresor'")
        Test_004_Formulare.Sql("UPDATE VermVerb SET wae_WertAktuell = NULL WHERE txt_Art1 = 'Girokonto'")
        Dim v As New Class_VermVerb
        Dim SLV As DataTable = v.Get_SLV_Daten(1, False, 0, {"1", "2", "3", "4", "5"})
        ' The 500 of cash appears under Altersvorsorge, while the Vermögen row keeps only the
        ' account without a value, which is 0.
        Assert.Equal(500.0, CDbl(SLV.Select("Art = 'v' AND Beschreibung = 'Altersvorsorge'").Single()("Betrag")))
        Assert.Equal(0.0, CDbl(SLV.Select("Art = 'v' AND Beschreibung = 'Vermögen'").Single()("Betrag")))
        ' The balance is loaded before the use sums are read again; the 500 must still be found
        ' under use 4, as a Decimal this time.
        v.Aus_DB_fuellen(True)
        Assert.Equal(500D, v.Get_Verwendung(1, False, 0, False)(4))
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>
    ''' Class_VermVerb's asset table report on the loaded balance shows the liability as negative each time it is
    ''' made, and leaves the balance's sums as they were.
    ''' </summary>
    <Fact>
    Public Sub Assettabelle_laesst_die_Bilanz_unveraendert()
        Dim f As Form_Main = MitBargeld()
        Dim s As New Form_Sonstiges
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Sonstiges)(Sub() s.AufrufNeu(M_Prog.eAbsender.Verbindlichkeiten, "", ""),
                                                                        Sub(d)
                                                                            d.txt_Bezeichnung.Text = "Privatdarlehen Onkel"
                                                                            d.txtwWertAktuell.Text = "2.500,00"
                                                                            d.but_ok.PerformClick()
                                                                        End Sub))
        ' The dialog instance was created outside Bedienen, so it is disposed here once the
        ' liability has been saved.
        s.Dispose()
        Dim v As New Class_VermVerb
        v.Aus_DB_fuellen(True)
        ' Report_Assets is called anew each time, and the liability is read from its row with
        ' lon_Art 199999.
        Dim Verbindlichkeit As Func(Of Double) = Function() CDbl(CType(v.Report_Assets(3, 3, False, 0).DataSource, DataTable).Select("lon_Art = 199999").Single()("wae_Wertaktuell"))
        Assert.Equal(-2500.0, Verbindlichkeit())
        Dim Verm, Verb As Double
        ' The sums are taken between two report calls: the liability counts as 2500 here, yet the
        ' report still shows -2500 both before and after.
        v.Get_VVSummen(Verm, Verb, False, 0)
        Assert.Equal(2500.0, Verb)
        Assert.Equal(-2500.0, Verbindlichkeit())
        Assert.Equal("", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Depotliste_der_Wertpapieransicht_als_PDF()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Test_004_Depotpflege.Depotansicht(f, IDs)
        ' The tab holding the stock list is chosen before its report button is clicked.
        d.TabControl1.SelectedTab = d.TabPageWP_GV
        ' the landscape layout with yields, the default answer
        Dim Liste As String = Vorschau(Sub() d.But_ReportAktienliste.PerformClick())
        Assert.Contains("Depotliste", Liste)
        Assert.Contains("Test AG", Liste)
        Assert.Contains("Muster AG", Liste)
        ' The collected message is the question about the layout, and the report above was made
        ' with its default answer.
        Assert.Equal("Wahl: Querformat mit Rendite?", Meldungen.Abholen())
        Hauptfenster.Schliessen(f)
    End Sub

    <Fact>
    Public Sub Leeres_Depot_nach_Excel_mit_null_Prozent()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Test_004_Depotpflege.Depots_ueber_Dialog(f, IDs, "DP 4711")
        Meldungen.Abholen()
        Dim Beginn As Date = Now.AddSeconds(-1)
        d.but_ExcelExport.PerformClick()
        ' nothing invested: the sum row's G/V % is 0, not NaN
        Dim Summen As String = Excelmappe(Beginn).Single(Function(z) z.StartsWith("Summen:"))
        Assert.Equal("0", Summen.Split(";"c)(8))
        Hauptfenster.Schliessen(f)
    End Sub

End Class
