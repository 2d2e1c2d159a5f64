Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Form_ImmoAnnuDarlehen behind the licence check, on a data folder made by DBank.ProgrammStart; the
''' loan, its start data (Form_DarlehenBerechnen) and its payout (Form_Darlehensauszahlung) are entered
''' in the modal dialogs as a user would. Needs DISPLAY.
''' </summary>
Public Class Test_004_Darlehen

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    <Fact>
    Public Sub Annuitaetendarlehen_wird_gespeichert_und_zeigt_den_Tilgungsplan()
        Test_004_Formulare.Starten()
        Dim Gespeichert As String = "", Zeilen As Integer, Spalten As Integer, Heute As Date, Vorher As Date
        Dim f As New Form_ImmoAnnuDarlehen
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ImmoAnnuDarlehen)(Sub() f.AufrufNeu(M_Prog.eAbsender.Verbindlichkeiten, "Immobiliendarlehen", "Annuitätendarlehen"),
            Sub(d)
                d.txt_Vertragsnummer.Text = "D 4711"
                d.lbl_Vertragspartner.Text = "Testbank"
                d.txtdVertragsbeginn.Text = "15.01.2020"
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_DarlehenBerechnen)(Sub() d.But_Darlehen_berechnen.PerformClick(),
                    Sub(b)
                        b.txtwStartwert.Text = "100.000,00"
                        b.txtpStartzinssatz.Text = "3,00"
                        b.txtwStartAnnuitaet.Text = "500,00"
                        b.txtdfaellig1.Text = "28.02.2020"
                        b.but_OK.PerformClick()
                    End Sub))
                ' a new loan is stored before its payout; the plan follows from the payout
                d.but_Speichern.PerformClick()
                Gespeichert = Meldungen.Abholen()
                d.TabControl1.Focus()
                d.TabControl1.SelectedTab = d.TabPage_Aenddaten
                Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Darlehensauszahlung)(Sub() d.but_NeuAuszahlung.PerformClick(),
                    Sub(a)
                        a.txtdDatum.Text = "15.01.2020"
                        a.txtwBetrag.Text = "100.000,00"
                        a.but_OK.PerformClick()
                    End Sub))
                d.TabControl1.SelectedTab = d.TabPage_Tilgungsplan
                Zeilen = d.DGV_TP.Rows.Count
                Spalten = d.DGV_TP.Columns.Cast(Of DataGridViewColumn).Count(Function(c) c.Visible)
                d.But_heute.PerformClick()
                Heute = CDate(d.DGV_TP.CurrentRow.Cells("Datum").Value)
                Vorher = CDate(d.DGV_TP.Rows(d.DGV_TP.CurrentRow.Index - 1).Cells("Datum").Value)
                d.but_OK.PerformClick()
            End Sub))
        Assert.Equal(M_Prog.eAenderArt.Aendern, f.GetResult)
        f.Dispose()
        Assert.Equal("", Gespeichert)
        Assert.Equal("", Meldungen.Abholen())
        ' monthly 500 on 100.000 at 3 %: about 23 years of rates, shown in the 7 columns of the plan
        Assert.InRange(Zeilen, 270, 290)
        Assert.Equal(7, Spalten)
        Assert.True(Heute >= Date.Today AndAlso Vorher < Date.Today)

        ' opened again as the program opens a stored contract
        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'D 4711' AND byt_Dialog = 101")
        Assert.IsType(Of Guid)(ID)
        Dim Startwert As String = "", Rate As String = "", Plan As Integer
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ImmoAnnuDarlehen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
            Sub(d)
                Startwert = d.lblwStartwert.Text
                Rate = d.lblwStartAnnuitaet.Text
                d.TabControl1.Focus()
                d.TabControl1.SelectedTab = d.TabPage_Tilgungsplan
                Plan = d.DGV_TP.Rows.Count
                d.but_Abbrechen.PerformClick()
            End Sub))
        Assert.Equal("100.000,00", Startwert)
        Assert.Equal("500,00", Rate)
        Assert.Equal(Zeilen, Plan)
    End Sub

End Class
