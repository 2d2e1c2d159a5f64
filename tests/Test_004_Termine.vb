Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Appointments from 004's main window behind the licence check: the customer's list
''' (Form_Ereignisse), its dialog (Form_Ereignis), the reminder when a customer is loaded
''' (Form_Terminhinweis) and the list of all customers. Needs DISPLAY.
''' </summary>
Public Class Test_004_Termine

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>A new appointment in Tage days; Ereignis and Aktion, when given, chosen from the dialog's lists.</summary>
    Private Shared Function Neu(ByVal l As Form_Ereignisse, ByVal Text As String, ByVal Tage As Integer, Optional ByVal Ereignis As String = "", Optional ByVal Aktion As String = "") As String
        Return Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.but_Neu.PerformClick(),
            Sub(d)
                d.dtp_Datum.Value = Today.AddDays(Tage)
                d.txt_sText.Text = Text
                If Ereignis <> "" Then d.Com_Ereignis.SelectedIndex = d.Com_Ereignis.FindStringExact(Ereignis)
                If Aktion <> "" Then d.Com_Aktion.SelectedIndex = d.Com_Aktion.FindStringExact(Aktion)
                d.but_OK.PerformClick()
            End Sub)
    End Function

    Private Shared Function Eintraege(ByVal c As ComboBox) As String
        Return String.Join("|", c.Items.Cast(Of Object))
    End Function

    ''' <summary>The headings of the list's visible columns, sorted (Mono's DisplayIndex moves no other column).</summary>
    Private Shared Function Spalten(ByVal l As Form_Ereignisse) As String
        Return String.Join("|", l.DGV.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).OrderBy(Function(t) t))
    End Function

    Private Shared Sub Markieren(ByVal l As Form_Ereignisse, ByVal Text As String)
        l.DGV.ClearSelection()
        Dim z As DataGridViewRow = l.DGV.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("txt_sText").Value) = Text)
        z.Selected = True
        l.DGV.CurrentCell = z.Cells("txt_sText")
    End Sub

    <Fact>
    Public Sub Termine_werden_erfasst_geaendert_erledigt_gemeldet_und_bei_allen_Kunden_gezeigt()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Meldungen.Abholen()
            Hauptfenster.Aufrufen(f, "Form_AL_Ereignis_Aufruf")
            Dim l As Form_Ereignisse = f.PanelF.Controls.OfType(Of Form_Ereignisse).Single
            ' a new appointment without its text is refused by the dialog's own check
            Assert.Equal("offen bei txt_sText", Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.but_Neu.PerformClick(), Sub(d) d.but_OK.PerformClick()))
            Meldungen.Abholen()
            ' the dialog offers the kinds and actions of the list its list editor keeps (table Liste)
            Dim Arten As String = "", Aktionen As String = ""
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.but_Neu.PerformClick(),
                Sub(d)
                    Arten = Eintraege(d.Com_Ereignis)
                    Aktionen = Eintraege(d.Com_Aktion)
                    d.but_Abbrechen.PerformClick()
                End Sub))
            Assert.Equal("|Geburtstag|Notiz|regelm. Abrechnung|regelm. Betreuung|Termin manuell", Arten)
            Assert.Equal("|Aufgabe intern|Beratungsgespräch|Honorarabrechnung|Rücksprache mit Kunden", Aktionen)
            ' the customer's list shows the columns it sets up, with their headings
            Assert.Equal("|Aktion|Art, Ereignis|Beschreibung|Betrag|Termin|VI", Spalten(l))
            Assert.Equal("", Neu(l, "Bank anrufen", 2))
            Assert.Equal("", Neu(l, "Steuer abgeben", 20, "Notiz", "Aufgabe intern"))
            Assert.Equal("", Meldungen.Abholen())
            Assert.Equal(2, l.DGV.Rows.Count)
            ' the list filters by them
            Assert.Equal("|Geburtstag|Notiz|regelm. Abrechnung|regelm. Betreuung|Termin autom.|Termin manuell", Eintraege(l.com_EreignisFilter))
            Assert.Equal(Aktionen, Eintraege(l.Com_Aktionsfilter))
            l.Com_Aktionsfilter.SelectedItem = "Aufgabe intern"
            Assert.Equal("Steuer abgeben", CStr(l.DGV.Rows.Cast(Of DataGridViewRow).Single.Cells("txt_sText").Value))
            l.Com_Aktionsfilter.SelectedIndex = 0
            l.com_EreignisFilter.SelectedItem = "Notiz"
            Assert.Equal("Steuer abgeben", CStr(l.DGV.Rows.Cast(Of DataGridViewRow).Single.Cells("txt_sText").Value))
            l.com_EreignisFilter.SelectedIndex = 0
            Assert.Equal(2, l.DGV.Rows.Count)
            Assert.Equal(2, CInt(Test_004_Formulare.Sql("SELECT COUNT(*) FROM Termine WHERE jn__manuell = True AND ID__idVertrag = {Guid {" & Guid.Empty.ToString & "}}")))

            ' changed in its dialog, then marked done and undone
            Markieren(l, "Bank anrufen")
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.TSMI_Termin.PerformClick(),
                Sub(d)
                    d.txt_sText.Text = "Bank anrufen: Zinsen"
                    d.but_OK.PerformClick()
                End Sub))
            Markieren(l, "Bank anrufen: Zinsen")
            l.TSMI_erledigt.PerformClick()
            Assert.True(CBool(Test_004_Formulare.Sql("SELECT jn__erledigt FROM Termine WHERE txt_sText = 'Bank anrufen: Zinsen'")))
            l.chk_erledigteAnzeigen.Checked = True
            Markieren(l, "Bank anrufen: Zinsen")
            l.TSMI_Unerledigt.PerformClick()
            Assert.False(CBool(Test_004_Formulare.Sql("SELECT jn__erledigt FROM Termine WHERE txt_sText = 'Bank anrufen: Zinsen'")))

            ' loading the customer shows the appointments due within the reminder days (Daten row 19)
            Dim Hinweis As New List(Of String)
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Terminhinweis)(Sub() M_Prog.oPersonen.Kunde_laden(M_Prog.IDKunde, True),
                Sub(h)
                    Hinweis.AddRange(h.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("txt_sText").Value)))
                    h.but_OK.PerformClick()
                End Sub))
            Assert.Contains("Bank anrufen: Zinsen", Hinweis)
            Assert.DoesNotContain("Steuer abgeben", Hinweis)
            Assert.Equal("", Meldungen.Abholen())

            ' the appointments of all customers (Professional, for an advisor) name the customer
            M_Prog.ActiveBetreuer = True
            Dim a As New Form_Ereignisse
            Try
                a.AufrufAlleKunden()
                Application.DoEvents()
                Assert.Equal("|Aktion|Art, Ereignis|Beschreibung|Betrag|Kunde|Termin|VI", Spalten(a))
                Assert.Equal(2, a.DGV.Rows.Count)
                Assert.Equal(CDate(a.DGV.Rows(0).Cells("dat_Datum").Value).ToString("dd.MM.yyyy  HH:mm"), CStr(a.DGV.Rows(0).Cells("dat_Datum").FormattedValue))
            Finally
                M_Prog.ActiveBetreuer = False
                a.Close()
            End Try
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

    ''' <summary>A new appointment with only a note takes the note as its description, as the dialog says.</summary>
    <Fact>
    Public Sub Termin_nur_mit_Notiz_erhaelt_die_Notiz_als_Beschreibung()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        Try
            Meldungen.Abholen()
            Hauptfenster.Aufrufen(f, "Form_AL_Ereignis_Aufruf")
            Dim l As Form_Ereignisse = f.PanelF.Controls.OfType(Of Form_Ereignisse).Single
            Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.but_Neu.PerformClick(),
                Sub(d)
                    d.dtp_Datum.Value = Today.AddDays(3)
                    d.txt_Memo.Text = "Unterlagen sammeln"
                    d.but_OK.PerformClick()
                End Sub))
            Assert.Equal("", Meldungen.Abholen())
            Assert.Equal("Unterlagen sammeln", CStr(Test_004_Formulare.Sql("SELECT txt_sText FROM Termine WHERE mem_Memo = 'Unterlagen sammeln'")))
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

End Class
