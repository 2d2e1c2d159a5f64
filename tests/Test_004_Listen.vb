Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Lists from 004's main window behind the licence check: the grids that lay out their columns before
''' they are shown (the selection lists of Form_Listen; a product dialog's in Test_004_Produkte) and the flat
''' amount the household evaluation hands on. Needs DISPLAY.
''' </summary>
Public Class Test_004_Listen

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>The visible columns in their order: heading, and the format where one is set.</summary>
    Friend Shared Function Spalten(ByVal g As DataGridView) As String
        Return String.Join("|", g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).
                           Select(Function(c) c.HeaderText & If(c.DefaultCellStyle.Format = "", "", " (" & c.DefaultCellStyle.Format & ")")))
    End Function

    <Fact>
    Public Sub Auswahlliste_zeigt_nur_ihre_Texte()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Hauptfenster.Aufrufen(f, "Form_AL_Ereignis_Aufruf")
            Dim l As Form_Ereignisse = f.PanelF.Controls.OfType(Of Form_Ereignisse).Single
            Dim Liste As String = "", Zeilen, Neu As Integer
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.but_Neu.PerformClick(),
                Sub(d)
                    Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Listen)(Sub() d.but_AktionEinstellungen.PerformClick(),
                        Sub(a)
                            Liste = Spalten(a.DGV)
                            Zeilen = a.DGV.Rows.Count
                            ' a new entry saved: one row more in the grid, not two (Mono's grid added it twice)
                            a.but_Neu.PerformClick()
                            a.TextBox1.Text = "Anrufen"
                            a.but_speichernNeuanlage.Focus()
                            a.but_speichernNeuanlage.PerformClick()
                            Neu = a.DGV.Rows.Count
                            a.but_abbrechen.PerformClick()
                        End Sub))
                    d.but_Abbrechen.PerformClick()
                End Sub))
            Assert.Equal("Termin Aktion", Liste)
            Assert.Equal(4, Zeilen)
            Assert.Equal(5, Neu)
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    <Fact>
    Public Sub Pauschale_mit_dem_Fensterkreuz_geschlossen_fuegt_nichts_hinzu()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Hauptfenster.Aufrufen(f, "Form_HH_EinAus_Aufruf")
            Application.DoEvents()
            Dim h As Form_HHEinAus = f.PanelF.Controls.OfType(Of Form_HHEinAus).Single
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_HHEinAusDialog)(Sub() h.but_NeuAusgabe.PerformClick(),
                Sub(d)
                    d.Lib_Kategorie.SelectedIndex = 0
                    d.txt_Bezeichnung.Text = "Wocheneinkauf"
                    d.txtwBetrag.Text = "80,00"
                    d.but_OK.PerformClick()
                End Sub))
            Hauptfenster.Aufrufen(f, "Form_HH_Auswertung_Aufruf")
            Application.DoEvents()
            Dim a As Form_HHAuswertung = f.PanelF.Controls.OfType(Of Form_HHAuswertung).Single
            a.rad_Aus.Checked = True
            a.LiV_KatEinAus.Items(0).Selected = True
            Meldungen.Abholen()
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_EinAusPauschDialog)(Sub() a.AlsPauschaleInRegelmEinnahmenAusgabenÜbertragenToolStripMenuItem.PerformClick(),
                Sub(p) p.Close()))
            Assert.Equal("", Meldungen.Abholen())
            Assert.Equal(0, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM EinAus WHERE TXT_BEZEICHNUNG LIKE 'Pauschale: %'")))
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

End Class
