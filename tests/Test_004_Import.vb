Imports System.IO
Imports System.Reflection
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The CSV import of a Girokonto's transactions from an account created in the balance list
''' behind the licence check: import settings, file choice, preview, stored rows and balances. Needs DISPLAY.
''' </summary>
Public Class Test_004_Import

    Public Sub New()
        ' This runs for each test, because xUnit makes a new instance of the class for every test.
        Meldungen.Beobachten()
    End Sub

    ''' <summary>Presses "Öffnen" in the next file dialog, which shows the folder and file it was given.</summary>
    Private Shared Sub Dateiwahl_bestaetigen()
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking while a modal file
        ' dialog pumps messages. It must be started before the click that opens the dialog, since
        ' ShowDialog blocks until the dialog closes.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 ' The dialog's form type is not public, so it is matched by its
                                 ' full type name; only a visible one counts.
                                 Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType.FullName = "System.Windows.Forms.CommonDialog+DialogForm")
                                 ' If the dialog is not open yet, the next tick looks again 200 ms
                                 ' later.
                                 If d Is Nothing Then Return
                                 ' The timer is disposed as soon as the dialog is found, so it
                                 ' clicks only once.
                                 Uhr.Dispose()
                                 Dim Alle As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                                 ' Reflection reads the dialog form's private owner field, which
                                 ' holds the FileDialog, and then the dialog's private
                                 ' openSaveButton. Clicking that button accepts the folder and
                                 ' file the dialog was given.
                                 CType(GetType(FileDialog).GetField("openSaveButton", Alle).GetValue(d.GetType.GetField("owner", Alle).GetValue(d)), Button).PerformClick()
                             End Sub
        Uhr.Start()
    End Sub

    <Fact>
    Public Sub Kontoumsaetze_werden_aus_CSV_importiert_und_die_Salden_berechnet()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Test_004_Umsaetze.Girokonto(f)
        ' a balance fixed before the import, from which the imported rows are carried on
        Test_004_Formulare.Sql("INSERT INTO Umsaetze (ID, id__idKonto, dat_Datum, txt_Vorgang, wae_Betrag, wae_Saldo, byt_tmpKZ) VALUES ({Guid {" & Guid.NewGuid.ToString &
                               "}}, {Guid {" & ID.ToString & "}}, " & Service.DatumInSQL(Today.AddDays(-9)) & ", 'Abschluss', 0, 1000, 1)")
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_004_Import_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        ' The CSV lists the later row first, with quoted fields, German thousand and decimal
        ' separators, and LF line ends. The balances asserted below show the rows being ordered by
        ' date and not by file order.
        File.WriteAllText(Path.Combine(Ordner, "umsaetze.csv"), "Datum;Vorgang;Verwendungszweck;Betrag" & vbLf &
                          Today.AddDays(-3).ToString("dd.MM.yyyy") & ";""Überweisung"";""Miete Mai"";""-1.250,50""" & vbLf &
                          Today.AddDays(-7).ToString("dd.MM.yyyy") & ";""Gutschrift"";""Gehalt"";""2.400,00""" & vbLf, System.Text.Encoding.UTF8)
        Assert.Equal("", Meldungen.Abholen())

        ' The sentinel values -1 and "x" make the asserts fail if a callback never ran.
        Dim Vorschau As Integer = -1, Zeilen As Integer = -1, Einstellung As String = "x", Import As String = "x"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                d.TabControl1.SelectedTab = d.TabPageKontoumsaetze
                ' Messages are pumped so that switching tabs takes effect before the buttons on
                ' the new tab are pressed.
                Application.DoEvents()
                ' The inner Bedienen stores its result in Einstellung inside the callback. VB
                ' evaluates the left operand of & first, so the outer result is joined with the
                ' inner one only after the callback has run; the total is empty only when both are
                ' empty.
                Einstellung = Test_004_Formulare.Bedienen(Of Form_CSVImportEinstellungen)(Sub() d.but_Importeinstellungen.PerformClick(),
                    Sub(e)
                        Einstellung = Test_004_Formulare.Bedienen(Of Form_CSVImportEinstUmsManuell)(Sub() e.but_NeuManuell.PerformClick(),
                            Sub(m)
                                m.txt_Bezeichnung.Text = "Testbank CSV"
                                m.txt_Importpfad.Text = Ordner
                                m.txt_Importdatei.Text = "umsaetze.csv"
                                m.Com_Encoding.Text = "UTF-8"
                                m.rad_Semicolon.Checked = True
                                m.rad_txt2.Checked = True
                                m.rad_Dec_Komma.Checked = True
                                m.chk_FeldbezIn1Zeile.Checked = True
                                ' The column numbers follow the header order Datum, Vorgang,
                                ' Verwendungszweck, Betrag.
                                m.NumiDatum.Value = 1
                                m.NumiVorgang.Value = 2
                                m.NumiVerwendungszweck.Value = 3
                                m.NumiBetrag.Value = 4
                                m.but_OK.PerformClick()
                            End Sub)
                        e.but_schliessen.PerformClick()
                    End Sub) & Einstellung
                Import = Test_004_Formulare.Bedienen(Of Form_CSVDateiImport)(Sub() d.But_Kontoumsatzimport.PerformClick(),
                    Sub(i)
                        ' The timer is armed before the click, because the click opens the modal
                        ' file dialog and blocks this callback.
                        Dateiwahl_bestaetigen()
                        Import = Test_004_Formulare.Bedienen(Of Form_Umsaetze1)(Sub() i.but_DateiWaehlen.PerformClick(),
                            Sub(u)
                                ' The preview is expected to show the two data lines; the header
                                ' line is not counted.
                                Vorschau = u.DGV.Rows.Count
                                u.but_OK.PerformClick()
                            End Sub)
                    End Sub) & Import
                ' This should count three rows: the fixed closing row plus the two imported ones.
                Zeilen = d.DGV_Umsaetze.Rows.Count
                d.lbl_Vertragspartner.Text = "Testbank" ' entered as text when the account was made, not picked, so not read back
                d.but_ok.PerformClick()
            End Sub))
        Assert.Equal("", Einstellung)
        Assert.Equal("", Import)
        Assert.Equal("Umsatzimport: Umsätze wurden importiert.", Meldungen.Abholen())
        Assert.Equal(2, Vorschau)
        Assert.Equal(3, Zeilen)
        ' 1.000,00 + 2.400,00, then - 1.250,50 four days later
        Assert.Equal(3400D, CDec(Test_004_Formulare.Sql("SELECT wae_Saldo FROM Umsaetze WHERE txt_Vorgang = 'Gutschrift' AND txt_Verwendungszweck = 'Gehalt'")))
        ' Amount and date are part of the filter, so the check finds the imported row with its
        ' sign and date.
        Assert.Equal(2149.5D, CDec(Test_004_Formulare.Sql("SELECT wae_Saldo FROM Umsaetze WHERE txt_Vorgang = 'Überweisung' AND wae_Betrag = -1250.5 AND dat_Datum = " & Service.DatumInSQL(Today.AddDays(-3)))))
        ' the account keeps the chosen setting for the next import
        Assert.Equal("Testbank CSV", Test_004_Formulare.Sql("SELECT c.txt_Bezeichnung FROM (Vertrag v INNER JOIN DetailGirokonto g ON v.ID__Vertragsdetails = g.ID) INNER JOIN CSVEinstellungen c ON g.id__idUmsatzImportEinstellung = c.ID WHERE v.ID = {Guid {" & ID.ToString & "}}"))
        Hauptfenster.Schliessen(f)
    End Sub

    ''' <summary>The last line of a file that does not end with a line break is imported too.</summary>
    <Fact>
    Public Sub Letzte_Zeile_ohne_Zeilenende_wird_importiert()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Test_004_Umsaetze.Girokonto(f)
        Dim Ordner As String = Path.Combine(Path.GetTempPath, "Test_004_Import_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Ordner)
        ' The rows are unquoted and in date order, and the final row has no trailing vbLf, which
        ' is the case this test covers.
        File.WriteAllText(Path.Combine(Ordner, "umsaetze.csv"), "Datum;Vorgang;Betrag" & vbLf &
                          Today.AddDays(-7).ToString("dd.MM.yyyy") & ";Gutschrift;2.400,00" & vbLf &
                          Today.AddDays(-3).ToString("dd.MM.yyyy") & ";Überweisung;-1.250,50", System.Text.Encoding.UTF8)
        Dim Einstellung As Guid = Guid.NewGuid
        ' The setting is stored directly instead of through the settings dialog. Its field mapping
        ' gives 0-based positions for the three columns of this file.
        Test_004_Formulare.Sql("INSERT INTO CSVEinstellungen (ID, txt_Art, txt_Bezeichnung, txt_Textencoding, jn__DecimalKomma, txt_Spaltentrennzeichen, txt_Texterkennungszeichen, int_EinlesenAbZeile, jn__FeldbezIn1Zeile, txt_Importverzeichnis, txt_Importdatei, txt_Feldzuordnung) VALUES ({Guid {" &
                               Einstellung.ToString & "}}, 'umsatz', 'Testbank CSV', 'UTF-8', True, ';', '""', 1, True, '" & Ordner & "', 'umsaetze.csv', 'dat_Datum=0|txt_Vorgang=1|wae_Betrag=2')")
        ' Exactly one detail row must be updated, which proves the account's details row was found
        ' and linked to the new setting.
        Assert.Equal(1, Class_DBCmd.db_ExecuteNonQuery("UPDATE DetailGirokonto SET id__idUmsatzImportEinstellung = {Guid {" & Einstellung.ToString & "}} WHERE ID IN (SELECT ID__Vertragsdetails FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}})", M_Prog.oDB.Conn))
        Assert.Equal("", Meldungen.Abholen())

        Dim Vorschau As Integer = -1, Import As String = "x"
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
            Sub(d)
                d.TabControl1.SelectedTab = d.TabPageKontoumsaetze
                Application.DoEvents()
                Import = Test_004_Formulare.Bedienen(Of Form_CSVDateiImport)(Sub() d.But_Kontoumsatzimport.PerformClick(),
                    Sub(i)
                        Dateiwahl_bestaetigen()
                        Import = Test_004_Formulare.Bedienen(Of Form_Umsaetze1)(Sub() i.but_DateiWaehlen.PerformClick(),
                            Sub(u)
                                Vorschau = u.DGV.Rows.Count
                                u.but_OK.PerformClick()
                            End Sub)
                    End Sub) & Import
                d.lbl_Vertragspartner.Text = "Testbank"
                d.but_ok.PerformClick()
            End Sub))
        Assert.Equal("", Import)
        Assert.Equal("Umsatzimport: Umsätze wurden importiert.", Meldungen.Abholen())
        Assert.Equal(2, Vorschau)
        ' The last line was imported with its full negative amount, so the final field was read
        ' without a line break after it.
        Assert.Equal(-1250.5D, CDec(Test_004_Formulare.Sql("SELECT wae_Betrag FROM Umsaetze WHERE txt_Vorgang = 'Überweisung' AND id__idKonto = {Guid {" & ID.ToString & "}}")))
        Hauptfenster.Schliessen(f)
    End Sub

End Class
