Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Appointments (J1, J2) from 004's main window behind the licence check: the customer's list
''' (Form_Ereignisse), its dialog (Form_Ereignis), the reminder when a customer is loaded
''' (Form_Terminhinweis) and the list of all customers. Needs DISPLAY.
''' </summary>
Public Class Test_004_Termine

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared Function Neu(ByVal l As Form_Ereignisse, ByVal Text As String, ByVal Tage As Integer) As String
        Return Test_004_Formulare.Bedienen(Of Form_Ereignis)(Sub() l.but_Neu.PerformClick(),
            Sub(d)
                d.dtp_Datum.Value = Today.AddDays(Tage)
                d.txt_sText.Text = Text
                d.but_OK.PerformClick()
            End Sub)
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
            Assert.Equal("", Neu(l, "Bank anrufen", 2))
            Assert.Equal("", Neu(l, "Steuer abgeben", 20))
            Assert.Equal("", Meldungen.Abholen())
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

            ' J2: the appointments of all customers (Professional, for an advisor) name the customer
            M_Prog.ActiveBetreuer = True
            Dim a As New Form_Ereignisse
            Try
                a.AufrufAlleKunden()
                Application.DoEvents()
                Assert.True(a.DGV.Columns("txt_KundenName").Visible)
                Assert.Equal(2, a.DGV.Rows.Count)
            Finally
                M_Prog.ActiveBetreuer = False
                a.Close()
            End Try
            Assert.Equal("", Meldungen.Abholen())
        Finally
            Hauptfenster.Schliessen(f)
        End Try
    End Sub

End Class
