Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The transactions of a Girokonto: its tab of movements, and the CSV import, from an
''' account created in the balance list behind the licence check. Needs DISPLAY.
''' </summary>
Public Class Test_004_Umsaetze

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so the message watcher is started
    ''' again before every test in this class.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>A Girokonto made through the balance list's "neu"; returns its ID.</summary>
    Friend Shared Function Girokonto(ByVal f As Form_Main) As Guid
        ' The assert fails the calling test at once if Liste_Neu returns anything but an empty
        ' string; the amount is typed with German separators, 1.000,00 for one thousand.
        Assert.Equal("", Test_004_Produkte.Liste_Neu(Of Form_Girokonto)(Test_004_Produkte.Bilanz(f), "Bankguthaben", "Girokonto",
                                                      Sub(d)
                                                          ' The contract number set here is the one the lookup
                                                          ' below searches for, so the two must change
                                                          ' together.
                                                          d.txt_Vertragsnummer.Text = "GK 0815"
                                                          d.lbl_Vertragspartner.Text = "Testbank"
                                                          d.txtwWertAktuell.Text = "1.000,00"
                                                          d.but_ok.PerformClick()
                                                      End Sub))
        ' The lookup goes by contract number alone, so it relies on only one account carrying "GK
        ' 0815" in the test's data.
        Return CType(Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'GK 0815'"), Guid)
    End Function

    ''' <summary>
    ''' Answers the next input box (Interaction.InputBox) titled Titel with Text and its OK button; with
    ''' Titel Nothing, the next of Mono's input boxes (a plain form: label, text box, OK).
    ''' </summary>
    Friend Shared Sub Eingeben(ByVal Titel As String, ByVal Text As String)
        ' InputBox is modal and does not return until it is answered, so the answer has to come
        ' from a Windows Forms timer; its Tick is dispatched by the modal box's own message loop
        ' on the UI thread, once every 200 ms.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 ' Only visible forms count: without a title, a form of exactly
                                 ' type Form (no subclass) that holds a label and a text box is
                                 ' taken; with a title, the caption must equal it exactly.
                                 Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso If(Titel Is Nothing, x.GetType Is GetType(Form) AndAlso
                                     x.Controls.OfType(Of Label).Any AndAlso x.Controls.OfType(Of TextBox).Any, x.Text = Titel))
                                 ' The box is not up yet, so the timer keeps running and looks
                                 ' again on the next tick.
                                 If f Is Nothing Then Return
                                 ' Disposed before clicking, so the timer answers exactly one box
                                 ' and cannot fire into a later one.
                                 Uhr.Dispose()
                                 ' The first text box gets the text; First on the buttons throws
                                 ' if no button reads "OK".
                                 f.Controls.OfType(Of TextBox).First.Text = Text
                                 f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                             End Sub
        ' The timer must be running before the call that shows the box, because that call blocks
        ' until the box is answered.
        Uhr.Start()
    End Sub

    <Fact>
    Public Sub Umsaetze_werden_gelesen_gesucht_und_geloescht()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Dim ID As Guid = Girokonto(f)
        ' Each row is day offset, name, amount: offset 1 gives Today minus 9 days, so by date the
        ' rows are Miete -500, Gehalt 2000, Strom -80, the order the balance checks below expect.
        For Each Zeile As String() In {({"1", "Miete", "-500"}), ({"2", "Gehalt", "2000"}), ({"3", "Strom", "-80"})}
            ' Rows are written straight into Umsaetze without the import; the purpose "Zweck
            ' Gehalt" built here is what the details dialog shows later.
            Test_004_Formulare.Sql("INSERT INTO Umsaetze (ID, id__idKonto, dat_Datum, txt_Vorgang, txt_Verwendungszweck, wae_Betrag, byt_tmpKZ) VALUES ({Guid {" & Guid.NewGuid.ToString & "}}, {Guid {" & ID.ToString & "}}, " &
                                   Service.DatumInSQL(Today.AddDays(-10 + CInt(Zeile(0)))) & ", '" & Zeile(1) & "', 'Zweck " & Zeile(1) & "', " & Zeile(2) & ", 0)")
        Next
        Assert.Equal("", Meldungen.Abholen())

        ' The counters start at -1, so a handler step that never ran cannot pass as a real count.
        Dim Gelesen As Integer = -1, Neu As Integer = -1, Details As String = "", Gesetzt As String = "", Salden As String = ""
        ' The account is opened the way the program opens a stored contract; Bedienen's result is
        ' asserted empty once the dialog is done.
        Dim Aus As String = Test_004_Formulare.Bedienen(Of Form_Girokonto)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, ID, M_Prog.eAenderArt.Aendern),
                                                                        Sub(d)
                                                                            d.TabControl1.SelectedTab = d.TabPageKontoumsaetze
                                                                            ' DoEvents lets the messages of the tab switch be
                                                                            ' processed before the grid is read.
                                                                            Application.DoEvents()
                                                                            Gelesen = d.DGV_Umsaetze.Rows.Count
                                                                            ' Reading in again must not add rows: the count
                                                                            ' after it is asserted to stay at 3, the same as
                                                                            ' before.
                                                                            d.but_UmsEinlesen.PerformClick()
                                                                            Neu = d.DGV_Umsaetze.Rows.Count
                                                                            d.txt_UmsSuche.Text = "gehalt"
                                                                            d.but_UmsSuche.PerformClick()
                                                                            ' The search reports through a message, collected
                                                                            ' here inside the dialog so it does not mix with the
                                                                            ' delete messages asserted at the end.
                                                                            Assert.Equal("Suche: gehalt: 3 Fundstellen." & vbCrLf & "Die entspr. Zeilen wurden markiert.", Meldungen.Abholen())
                                                                            ' the balance after the first row is set through the program's input box
                                                                            d.DGV_Umsaetze.ClearSelection()
                                                                            d.DGV_Umsaetze.Rows(0).Selected = True
                                                                            ' Worked example: a balance of 100 after Miete, then
                                                                            ' +2000 gives 2.100,00 after Gehalt and -80 gives
                                                                            ' 2.020,00 after Strom, as asserted; Eingeben is
                                                                            ' armed first because the menu click blocks in the
                                                                            ' input box.
                                                                            Eingeben("Saldo erfassen", "100")
                                                                            d.SaldoSetzenToolStripMenuItem.PerformClick()
                                                                            Gesetzt = String.Join("|", d.DGV_Umsaetze.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("wae_Saldo").FormattedValue))
                                                                            d.DGV_Umsaetze.ClearSelection()
                                                                            d.DGV_Umsaetze.Rows(1).Selected = True
                                                                            ' Row 1 is Gehalt, so the details show its amount
                                                                            ' 2.000,00, its carried balance 2.100,00 and its
                                                                            ' purpose.
                                                                            Test_004_Formulare.Bedienen(Of Form_Giro_Umsatz)(Sub() d.DetailsAnzeigenToolStripMenuItem.PerformClick(),
                                                                                                                            Sub(u)
                                                                                                                                Details = u.lbl_Betrag.Text & "|" & u.lbl_Saldo.Text & "|" & u.lbl_Verwendungszweck.Text
                                                                                                                                u.Close()
                                                                                                                            End Sub)
                                                                            ' the first row's balance is cleared, so none is carried on
                                                                            d.DGV_Umsaetze.ClearSelection()
                                                                            d.DGV_Umsaetze.Rows(0).Selected = True
                                                                            ' Clearing the balance on the first row leaves no
                                                                            ' start value, so every row's balance is empty,
                                                                            ' giving "||" for three rows.
                                                                            d.SaldoLöschenToolStripMenuItem.PerformClick()
                                                                            Salden = String.Join("|", d.DGV_Umsaetze.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("wae_Saldo").FormattedValue))
                                                                            d.DGV_Umsaetze.ClearSelection()
                                                                            d.DGV_Umsaetze.Rows(2).Selected = True
                                                                            ' Row 2 is Strom; its deletion asks for confirmation
                                                                            ' and reports the count, both read from the watcher
                                                                            ' afterwards.
                                                                            d.but_UmsLoeschen.PerformClick()
                                                                            ' Cancelling the dialog does not undo the delete:
                                                                            ' the count query afterwards finds no Strom row in
                                                                            ' the database.
                                                                            d.but_abbrechen.PerformClick()
                                                                        End Sub)
        Assert.Equal("", Aus)
        Assert.Equal(3, Gelesen)
        Assert.Equal(3, Neu)
        Assert.Equal("100,00|2.100,00|2.020,00", Gesetzt)
        Assert.Equal("2.000,00|2.100,00|Zweck Gehalt", Details)
        Assert.Equal("||", Salden)
        ' The two messages come back joined by vbLf, while the confirmation itself holds vbCrLf
        ' before its count.
        Assert.Equal("Löschen: Wirklich alle markierten Umsätze unwiderrufbar löschen?" & vbCrLf & "(1 Stück)" & vbLf & "Löschen: 1 Umsätze gelöscht.", Meldungen.Abholen())
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Umsaetze WHERE txt_Vorgang = 'Strom'")))
        f.Dispose()
    End Sub

End Class
