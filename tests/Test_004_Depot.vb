Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Depot1 and Form_VEA behind the licence check, opened through the program's dispatcher
''' (Form_Wahl, then the dialog) as a new user would; the modal dialogs are worked while shown. Needs DISPLAY.
''' </summary>
Public Class Test_004_Depot

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so the message watcher is started
    ''' again before every test.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>A bank and a current account of customer 1 to choose in the dialogs.</summary>
    Friend Shared Sub Bank_und_Girokonto()
        ' The bank's ID is kept so the contract inserted next can point to it through
        ' ID__Vertragspartner, which is how the account later shows the partner name.
        Dim IDBank As Guid = Guid.NewGuid
        ' GUIDs go into the SQL text as {Guid {…}} literals; the name 'Testbank' is what the
        ' read-back assertions expect in lbl_Vertragspartner and in the account combo's text.
        Test_004_Formulare.Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__jnKI, jn__Auslandsbank) VALUES ({Guid {" & IDBank.ToString & "}}, 'Testbank', True, False)")
        ' The account belongs to Test_004_Formulare.IDKunde1 and is numbered 'GK 1'; after index 1
        ' is chosen in comiKontoNr, the depot test reads it back as "GK 1 Testbank".
        Test_004_Formulare.Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES ({Guid {" &
            Guid.NewGuid.ToString & "}}, {Guid {" & Test_004_Formulare.IDKunde1.ToString & "}}, {Guid {" & IDBank.ToString & "}}, 101010100, 2, 'GK 1', 1, False)")
    End Sub

    ''' <summary>Picks category (and type) in Form_Wahl and confirms.</summary>
    Private Shared Function Wahl(ByVal Kategorie As String, ByVal Art As String) As Action(Of Form_Wahl)
        ' A closure is returned instead of acting at once, so it can be handed to Bedienen as the
        ' worker for Form_Wahl and run only while that dialog is shown.
        Return Sub(w)
                   w.LiB_Kategorie.SelectedItem = Kategorie
                   ' An empty Art leaves LiB_Art as the dialog set it; both callers here pass a
                   ' type.
                   If Art <> "" Then w.LiB_Art.SelectedItem = Art
                   w.but_OK.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Depot_wird_neu_angelegt_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        ' Bank and account must exist before the dialog opens, so that Partner_waehlen and
        ' comiKontoNr have entries to pick.
        Bank_und_Girokonto()
        Dim Dialog As String = ""
        ' The outer Bedienen works Form_Wahl through Wahl; its trigger is the inner Bedienen,
        ' whose Dialogaufruf_NEUANLAGE shows Form_Wahl first and then Form_Depot1. The inner
        ' result can only leave the lambda through Dialog, so both results are checked to be "".
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(
            Sub() Dialog = Test_004_Formulare.Bedienen(Of Form_Depot1)(Sub() M_Prog.Dialogaufruf_NEUANLAGE(M_Prog.eAbsender.Vermoegen, ""),
                                                                        Sub(d)
                                                                            d.txt_Vertragsnummer.Text = "DP 4711"
                                                                            Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_wahlNeu))
                                                                            d.txtwBetrag.Text = "0"
                                                                            d.comiKontoNr.SelectedIndex = 1
                                                                            ' The query below shows that the row written by OK
                                                                            ' survives the Abbrechen pressed after it.
                                                                            d.but_ok.PerformClick()
                                                                            d.but_abbrechen.PerformClick()
                                                                        End Sub),
            Wahl("Wertpapiere", "Depot")))
        Assert.Equal("", Dialog)
        ' An empty result means no message text was collected while the dialogs ran.
        Assert.Equal("", Meldungen.Abholen())

        ' A Guid comes back only when a contract with this number and these stored kind and dialog
        ' codes exists; otherwise IsType fails on the missing value.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'DP 4711' AND lon_VArt = 702010001 AND byt_Dialog = 9")
        Assert.IsType(Of Guid)(ID)

        Dim Nummer As String = "", Bank As String = "", Konto As String = ""
        ' The contract is reopened the way the program opens a stored one: as sender Vertrag in
        ' change mode.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Depot1)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                     Sub(d)
                                                                         Nummer = d.txt_Vertragsnummer.Text
                                                                         Bank = d.lbl_Vertragspartner.Text
                                                                         Konto = d.comiKontoNr.Text
                                                                         d.but_abbrechen.PerformClick()
                                                                     End Sub))
        Assert.Equal("DP 4711", Nummer)
        Assert.Equal("Testbank", Bank)
        ' The account combo's text joins the account number and the partner's name.
        Assert.Equal("GK 1 Testbank", Konto)
    End Sub

    <Fact>
    Public Sub Einnahme_wird_neu_angelegt_und_wieder_gelesen()
        Test_004_Formulare.Starten()
        Bank_und_Girokonto()
        Dim Dialog As String = ""
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Wahl)(
            Sub() Dialog = Test_004_Formulare.Bedienen(Of Form_VEA)(Sub() M_Prog.Dialogaufruf_NEUANLAGE(M_Prog.eAbsender.Einnahme, ""),
                                                                     Sub(d)
                                                                         d.txtsEABezeichnung.Text = "Zinsen Privatdarlehen"
                                                                         d.txtwBetrag.Text = "25,00"
                                                                         ' Interval and payment kind are chosen by their text
                                                                         ' rather than by index.
                                                                         d.comiIntervallAllMon.Text = "jährlich"
                                                                         d.comiZahlungsart.Text = "Überweisung"
                                                                         d.ComiKontoNr.SelectedIndex = 1
                                                                         d.TabControl1.SelectedIndex = 1
                                                                         Assert.Equal("", Test_004_Vertraege.Partner_waehlen(d.but_WahlNeu))
                                                                         d.comiVKat.SelectedIndex = 1
                                                                         d.txtsVBezeichnung.Text = "Privatdarlehen"
                                                                         d.but_OK.PerformClick()
                                                                     End Sub),
            Wahl("sonstige Einkommen", "sonstige Einnahme")))
        Assert.Equal("", Dialog)
        Assert.Equal("", Meldungen.Abholen())

        ' The row with JN__EINAUS True and amount 25 is the one that is read back below with
        ' RaB_Einnahme checked.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM EinAus WHERE JN__EINAUS = True AND WAE_BETRAG = 25")
        Assert.IsType(Of Guid)(ID)

        Dim Betrag As String = "", Bank As String = "", Einnahme As Boolean
        ' The income is opened with sender Einnahme rather than Vertrag, since its row lives in
        ' EinAus and not in Vertrag.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_VEA)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Einnahme, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                  Sub(d)
                                                                      Betrag = d.txtwBetrag.Text
                                                                      Bank = d.lbl_Vertragspartner.Text
                                                                      Einnahme = d.RaB_Einnahme.Checked
                                                                      d.but_Abbrechen.PerformClick()
                                                                  End Sub))
        ' The amount comes back with a decimal comma and two places, just as it was entered.
        Assert.Equal("25,00", Betrag)
        Assert.Equal("Testbank", Bank)
        Assert.True(Einnahme)
    End Sub

    ''' <summary>
    ''' Einstellungen > Wertpapiere lists the securities added through the dialogs; "Kursaktualisierung
    ''' ändern" gives the selected one the price template chosen from the saved ones.
    ''' </summary>
    <Fact>
    Public Sub Wertpapierliste_setzt_die_Kursvorlage()
        ' f and IDs start as Nothing and are filled by Depots_ueber_Dialog, since f is used right
        ' afterwards to reach the menu.
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Test_004_Depotpflege.Depots_ueber_Dialog(f, IDs, "4711")
        Test_004_Depotpflege.Aktie_hinzufuegen(d, IDs(0), "DE0005557508", "555750", "Test AG")
        Test_004_Depotpflege.Aktie_hinzufuegen(d, IDs(0), "DE0007164600", "", "Muster AG")
        ' The template's URL holds the #isin# placeholder in txt_Importverzeichnis, and
        ' jn__DecimalKomma True appears as the trailing "|1" checked below.
        Test_004_Formulare.Sql("INSERT INTO CSVEinstellungen (ID, txt_Art, txt_Bezeichnung, txt_Url, txt_Importverzeichnis, txt_Feldzuordnung, jn__DecimalKomma) VALUES ({Guid {" &
                               Guid.NewGuid.ToString & "}}, 'textvorkurs', 'Börse lokal', 'http://127.0.0.1/kurs?isin=', '#isin#', 'Letzter Kurs', True)")
        f.WertpapiereToolStripMenuItem.PerformClick()
        Dim l As Form_WPListe = f.PanelF.Controls.OfType(Of Form_WPListe).Single
        ' The list shows Muster AG before Test AG, the reverse of the order in which they were
        ' added.
        Assert.Equal({"Muster AG", "Test AG"}, l.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_Bezeichnung").Value)).ToArray)
        l.DGV.ClearSelection()
        ' Row 1 is Test AG, ISIN DE0005557508, the only security that should receive the template.
        l.DGV.Rows(1).Selected = True
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_KursAktuVorlage)(Sub() l.KursaktualiserungAedernToolStripMenuItem.PerformClick(),
                                                                               Sub(v)
                                                                                   v.DGV.Rows(0).Selected = True
                                                                                   v.but_OK.PerformClick()
                                                                               End Sub))
        ' The count in the message confirms that only the selected row was changed.
        Assert.Contains("1 Wertpapiere geändert", Meldungen.Abholen())
        ' Changing the template leaves the list and its order as they were.
        Assert.Equal({"Muster AG", "Test AG"}, l.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_Bezeichnung").Value)).ToArray)
        ' The stored setting joins URL and placeholder, the field mapping and the decimal-comma
        ' flag as 1, each separated by "|".
        Assert.Equal("http://127.0.0.1/kurs?isin=#isin#|Letzter Kurs|1", Test_004_Formulare.Sql("SELECT txt_KursAktu1 FROM WP WHERE txt_ISIN = 'DE0005557508'"))
        ' The unselected security keeps its own setting, a "/kurs/" form rather than the
        ' template's "?isin=" one.
        Assert.Contains("/kurs/", CStr(Test_004_Formulare.Sql("SELECT txt_KursAktu1 FROM WP WHERE txt_ISIN = 'DE0007164600'")))
    End Sub

    ''' <summary>
    ''' After the securities are saved, "Wertpapiere" shows the depot with each security and the values
    ''' the security dialog computed; the depot dialog's Wertpapiere grid shows them too, in visible cells.
    ''' </summary>
    <Fact>
    Public Sub Depotansicht_zeigt_die_Wertpapiere()
        Dim f As Form_Main = Nothing, IDs As Guid() = Nothing
        Dim d As Form_Depot1 = Test_004_Depotpflege.Depotansicht(f, IDs)
        ' Each row becomes the formatted values of its first seven cells whose column is visible
        ' and wider than zero, joined by spaces, so hidden columns never enter the strings. For
        ' example, price 50,00 times quantity 10 gives the 500,00 shown for Test AG.
        Dim Zeilen = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.OwningColumn.Visible AndAlso c.OwningColumn.Width > 0).Select(Function(c) CStr(c.FormattedValue)).Take(7))).ToArray
        Assert.Equal({"Test AG Aktie 50,00 10 500,00 0,00 500,00", "Muster AG Aktie 30,00 20 600,00 0,00 600,00"}, Zeilen(d.DGV_WP))
        Assert.Equal("", Meldungen.Abholen())
        ' The view's dialog is closed before the same depot is opened again through the
        ' dispatcher.
        d.Close()

        Dim Liste As String() = Nothing
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Depot1)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, IDs(0), M_Prog.eAenderArt.Aendern),
                                                                     Sub(w)
                                                                         w.TabControl1.SelectedTab = w.TabPageWP
                                                                         ' DoEvents runs the messages queued by the tab
                                                                         ' change, so the grid on TabPageWP is filled before
                                                                         ' it is read.
                                                                         Application.DoEvents()
                                                                         Liste = Zeilen(w.DGV)
                                                                         w.but_abbrechen.PerformClick()
                                                                     End Sub))
        ' In the dialog's grid the ISIN comes first and the quantity shows two decimals (10,00),
        ' unlike in the depot view.
        Assert.Equal({"DE0005557508 Test AG 50,00 10,00 500,00", "DE0007164600 Muster AG 30,00 20,00 600,00"}, Liste)
    End Sub

End Class
