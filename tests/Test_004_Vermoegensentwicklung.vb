Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' 004's asset history (Vermögensentwicklung) from the main window behind the licence check: the
''' chart view's "Datenbasis / manuell speichern" saves today's values and lists the saved day. Needs DISPLAY.
''' </summary>
Public Class Test_004_Vermoegensentwicklung

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    <Fact>
    Public Sub Staende_werden_in_die_Historie_gespeichert_und_gezeigt()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Assert.Equal("", Test_004_Formulare.Neuanlage(Of Form_Bargeld)(M_Prog.eAbsender.Vermoegen, "Bargeld", "",
                                                    Sub(d)
                                                        d.txt_Art1.Text = "Tresor"
                                                        d.txtwWertAktuell.Text = "500,00"
                                                        d.but_ok.PerformClick()
                                                    End Sub))
        Hauptfenster.Aufrufen(f, "VermögensentwicklungToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Meldungen.Abholen()
        Dim c As Form_VermEntw_Chart = f.PanelF.Controls.OfType(Of Form_VermEntw_Chart).Single
        Dim Tage As Integer, Zeilen As Integer
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Vermoegensentwicklung)(Sub() c.but_HVE.PerformClick(),
                                                                                    Sub(d)
                                                                                        ' "Stände in Historie speichern?" is answered with its default, Ja
                                                                                        d.but_VermEntwSpeichern.PerformClick()
                                                                                        Tage = d.ListBox1.Items.Count
                                                                                        d.ListBox1.SelectedIndex = 0
                                                                                        Zeilen = d.DGV.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                                                                        d.Close()
                                                                                    End Sub))
        Assert.Contains("Stände in Historie speichern?", Meldungen.Abholen())
        Assert.Equal(500D, CDec(Test_004_Formulare.Sql("SELECT SUM(wae_Wert) FROM VermEntwicklung")))
        Assert.Equal(1, Tage)
        Assert.Equal(1, Zeilen)
        Hauptfenster.Schliessen(f)
    End Sub

End Class
