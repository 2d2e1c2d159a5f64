Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Festgeld and Form_Sonstiges behind the licence check, on a data folder made by
''' DBank.ProgrammStart; the modal dialogs are worked as a user would while they are shown. Needs DISPLAY.
''' </summary>
Public Class Test_004_Festgeld

    ''' <summary>
    ''' xUnit runs the constructor before each test, so Meldungen.Beobachten starts afresh for every
    ''' test.
    ''' </summary>
    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    <Fact>
    Public Sub Festgeld_wird_gespeichert_und_wieder_gelesen()
        Dim Fenster As Form_Main = Hauptfenster.Oeffnen()
        Dim Liste As Form_VVBilanz = Test_004_Produkte.Bilanz(Fenster)
        ' Liste_Neu creates a new Festgeld under Bankguthaben from the balance list and fills the
        ' dialog in the handler; its returned text must be empty.
        Assert.Equal("", Test_004_Produkte.Liste_Neu(Of Form_Festgeld)(Liste, "Bankguthaben", "Festgeld",
                                                                       Sub(d)
                                                                           d.txt_Vertragsnummer.Text = "FG 4711"
                                                                           d.lbl_Vertragspartner.Text = "Testbank"
                                                                           d.comiSicherheit.SelectedIndex = 1
                                                                           ' Amounts and dates are in German format: a dot for
                                                                           ' thousands, a comma for decimals, and
                                                                           ' day.month.year.
                                                                           d.txtwWertAktuell.Text = "10.000,00"
                                                                           d.TxtdStartdatum.Text = "01.03.2024"
                                                                           d.num_Monate.Value = 12
                                                                           d.txtpHabenzinssatz.Text = "3,000"
                                                                           d.but_ok.PerformClick()
                                                                       End Sub))
        Assert.Equal("", Meldungen.Abholen())

        ' The contract is found by its number together with its kind and dialog code, so another
        ' contract with the same number does not match.
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'FG 4711' AND lon_VArt = 102020100 AND byt_Dialog = 7")
        ' A Guid result shows that the row exists.
        Assert.IsType(Of Guid)(ID)
        ' the interest falls due once, at the end of the term: 10.000 at 3 % for 12 months
        Assert.Equal(300D, CDec(Test_004_Formulare.Sql("SELECT wae_Betrag FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        ' opened again as the program opens a stored contract
        Dim Betrag As String = "", Ende As String = "", Zins As String = ""
        ' Dialogaufruf with eAenderArt.Aendern opens the stored contract by its ID; the values are
        ' copied out in the handler because the dialog is closed afterwards.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Festgeld)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                                       Sub(d)
                                                                           Betrag = d.txtwWertAktuell.Text
                                                                           Ende = d.lbldEnddatum.Text
                                                                           Zins = d.lblwHabenzins.Text
                                                                           ' Cancel closes without saving, so reading leaves
                                                                           ' the contract unchanged.
                                                                           d.but_abbrechen.PerformClick()
                                                                       End Sub))
        Assert.Equal("10.000,00", Betrag)
        ' The start date 01.03.2024 plus 12 months gives 01.03.2025.
        Assert.Equal("01.03.2025", Ende)
        Assert.Equal("300,00", Zins)
        Fenster.Dispose()
    End Sub

    <Fact>
    Public Sub Sonstiges_aus_den_Verbindlichkeiten_wird_als_Verbindlichkeit_gespeichert()
        Test_004_Formulare.Starten()
        Dim f As New Form_Sonstiges
        ' The form is created directly after Test_004_Formulare.Starten, not through the list;
        ' AufrufNeu with eAbsender.Verbindlichkeiten and empty category strings opens it for a new
        ' entry.
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Sonstiges)(Sub() f.AufrufNeu(M_Prog.eAbsender.Verbindlichkeiten, "", ""),
                                                                        Sub(d)
                                                                            d.txt_Bezeichnung.Text = "Privatdarlehen Onkel"
                                                                            d.txtwWertAktuell.Text = "2.500,00"
                                                                            d.but_ok.PerformClick()
                                                                        End Sub))
        ' GetResult is read before the form is disposed and reports eAenderArt.Neu after OK.
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)
        f.Dispose()
        Assert.Equal("", Meldungen.Abholen())
        ' The row is found by its name and dialog code 10, and its jn__VermFord flag must be
        ' False, as for a liability.
        Assert.False(CBool(Test_004_Formulare.Sql("SELECT jn__VermFord FROM VermVerb WHERE txt_Bezeichnung = 'Privatdarlehen Onkel' AND byt_Dialog = 10")))
    End Sub

    <Fact>
    Public Sub Festgeld_mit_ungueltigem_Startdatum_wird_abgewiesen()
        Test_004_Formulare.Starten()
        Dim Hinweise As Integer = 0, Stelle As String = ""
        ' While the modal dialog runs, every 300 ms each visible Form_Feldfehler is counted and
        ' confirmed with OK.
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Uhr.Tick, Sub()
                                 ' ToArray takes a snapshot, because the OK click closes the hint
                                 ' during the loop.
                                 For Each x As Form_Feldfehler In Application.OpenForms.OfType(Of Form_Feldfehler).Where(Function(y) y.Visible).ToArray
                                     Hinweise += 1
                                     x.but_OK.PerformClick()
                                 Next
                             End Sub
        Uhr.Start()
        Dim f As New Form_Festgeld
        Dim Offen As String = Test_004_Formulare.Bedienen(Of Form_Festgeld)(Sub() f.AufrufNeu(M_Prog.eAbsender.Vermoegen, "Bankguthaben", "Festgeld"),
                                                                       Sub(d)
                                                                           d.txt_Vertragsnummer.Text = "FG 4712"
                                                                           d.lbl_Vertragspartner.Text = "Testbank"
                                                                           d.comiSicherheit.SelectedIndex = 1
                                                                           d.txtwWertAktuell.Text = "10.000,00"
                                                                           d.num_Monate.Value = 12
                                                                           d.txtpHabenzinssatz.Text = "3,000"
                                                                           ' Focusing the field before typing, and OK before
                                                                           ' clicking, makes the field lose focus as it would
                                                                           ' for a user, which fires its check on leaving.
                                                                           d.TxtdStartdatum.Focus()
                                                                           ' 31 February does not exist in any year, so the
                                                                           ' date cannot be parsed.
                                                                           d.TxtdStartdatum.Text = "31.02.2026"
                                                                           d.but_ok.Focus()
                                                                           d.but_ok.PerformClick()
                                                                           ' After the refused OK the focus is back on the date
                                                                           ' field; it is recorded before cancelling.
                                                                           Stelle = d.ActiveControl.Name
                                                                           d.but_abbrechen.PerformClick()
                                                                       End Sub)
        ' The timer is disposed before the asserts, so it stops clicking.
        Uhr.Dispose()
        f.Dispose()
        ' Empty means Bedienen found the dialog and worked it.
        Assert.Equal("", Offen)
        ' the field's hint on leaving the field and again on OK, then the dialog's own check
        Assert.Equal(2, Hinweise)
        Assert.Equal("TxtdStartdatum", Stelle)
        ' No contract with dialog code 7 may be in Vertrag at all, so this also needs a database
        ' without the other test's Festgeld.
        Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Vertrag WHERE byt_Dialog = 7")))
    End Sub

End Class
