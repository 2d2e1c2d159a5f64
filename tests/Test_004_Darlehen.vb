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

        Dim Zeilen As Integer, Heute As Object = Nothing, Gespeichert As String = ""
        Dim f As New Form_ImmoAnnuDarlehen
        Dim Aus1 As String = (Test_004_Formulare.Bedienen(Of Form_ImmoAnnuDarlehen)(Sub() f.AufrufNeu(M_Prog.eAbsender.Verbindlichkeiten, "Immobiliendarlehen", "Annuitätendarlehen"),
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
                d.but_Speichern.PerformClick()
                Gespeichert = Meldungen.Abholen()
                ' the payout is entered once the loan is stored; the plan follows from it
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
                Console.WriteLine("DBG Aend=" & CStr(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Aenderungsdaten")) & " rows=" & Zeilen & " tab=" & d.TabControl1.SelectedTab.Name & " fehler=" & d.LabelFehlerImDarlehen.Text & " msgs=" & String.Join("; ", Meldungen.Texte))
                d.But_heute.PerformClick()
                Console.WriteLine("DBG heute sel=" & d.DGV_TP.SelectedRows.Count & " first=" & d.DGV_TP.FirstDisplayedScrollingRowIndex)
                Heute = d.DGV_TP.SelectedRows(0).Cells("Datum").Value
                Console.WriteLine("DBG vor OK")
                d.but_OK.PerformClick()
                Console.WriteLine("DBG nach OK " & d.Visible & " " & String.Join("; ", Meldungen.Texte))
            End Sub))
        Console.WriteLine("AUS1: " & Aus1 & " | GESP: " & Gespeichert & " | " & Meldungen.Texte.Count & String.Join("; ", Meldungen.Texte))
        f.Dispose()
        Assert.Equal("", Gespeichert)
        Assert.Equal("", Meldungen.Abholen())
        Assert.True(Zeilen > 12)
        Assert.True(CDate(Heute) >= Date.Today)

        Dim ID As Object = Test_004_Formulare.Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'D 4711' AND byt_Dialog = 101")
        Assert.IsType(Of Guid)(ID)

        ' opened again as the program opens a stored contract
        Dim Startwert As String = "", Rate As String = "", Plan As Integer
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ImmoAnnuDarlehen)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
            Sub(d)
                Startwert = d.lblwStartwert.Text
                Rate = d.lblwStartAnnuitaet.Text
                d.TabControl1.Focus()
                d.TabControl1.SelectedTab = d.TabPage_Tilgungsplan
                Plan = d.DGV_TP.Rows.Count
                Dim HMEnde As Date = Now.AddSeconds(CInt("0" & Environment.GetEnvironmentVariable("HM_HAND"))) 'HMTEMP
                While Now < HMEnde AndAlso d.Visible 'HMTEMP
                    Application.DoEvents() : Threading.Thread.Sleep(20) 'HMTEMP
                End While 'HMTEMP
                If Not d.Visible Then Return 'HMTEMP
                d.but_Abbrechen.PerformClick()
            End Sub))
        Assert.Equal("100.000,00", Startwert)
        Assert.Equal("500,00", Rate)
        Assert.Equal(Zeilen, Plan)
    End Sub

End Class
