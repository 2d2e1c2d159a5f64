Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The product dialogs of 004 (Form_Sparbrief, Form_WPNeu) behind the licence check, on a data folder
''' made by DBank.ProgrammStart. The dialogs are modal; each test works them from their Shown event as a
''' user would. Needs DISPLAY.
''' </summary>
Public Class Test_004_Formulare

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    Private Shared Sub Starten()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Formulare_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)
    End Sub

    <Fact>
    Public Sub Sparbrief_wird_gespeichert_und_wieder_gelesen()
        Starten()
        Dim f As New Form_Sparbrief
        AddHandler f.Shown, Sub()
                                f.txt_Bezeichnung.Text = "Sparbrief Test"
                                f.chk_effStuecke.Checked = True
                                f.txtpZinssatz1.Text = "3,00"
                                f.txtwNominalbetrag.Text = "10.000,00"
                                f.txtdStartdatum.Text = "01.02.2020"
                                f.txtdZinslaufAb.Text = "01.02.2020"
                                f.txtdEnddatum.Text = "01.02.2025"
                                f.but_ok.PerformClick()
                            End Sub
        f.AufrufNEU(M_Prog.eAbsender.Vermoegen, "", "", "")
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)

        Dim ID As Object = Class_DBCmd.DB_Scalar("SELECT ID FROM Vertrag WHERE txt_Vertragsbezeichnung = 'Sparbrief Test' AND lon_VArt = 102020401", M_Prog.oDB.Conn)
        Assert.IsType(Of Guid)(ID)
        Dim Gelesen As String = "", Nominal As String = ""
        Dim f2 As New Form_Sparbrief
        AddHandler f2.Shown, Sub()
                                 Gelesen = f2.txt_Bezeichnung.Text
                                 Nominal = f2.txtwNominalbetrag.Text
                                 f2.but_abbrechen.PerformClick()
                             End Sub
        f2.Aufruf(Guid.Empty, CType(ID, Guid), CStr(CInt(M_Prog.eAenderArt.Aendern)), 1, M_Prog.eAbsender.Vermoegen)
        Assert.Equal("Sparbrief Test", Gelesen)
        Assert.Equal("10.000,00", Nominal)
        ' the interest and the price gain are booked as cash flows of the contract
        Assert.Equal(2, CInt(Class_DBCmd.DB_Scalar("SELECT COUNT(*) FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}", M_Prog.oDB.Conn)))
    End Sub

    <Fact>
    Public Sub WPNeu_OK_uebernimmt_Depot_und_ISIN_fuer_ein_neues_Wertpapier()
        Starten()
        Dim IDDepot As Guid = Guid.NewGuid
        Class_DBCmd.db_ExecuteNonQuery("INSERT INTO Vertrag (ID, ID__idKunde, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES ({Guid {" &
                                       IDDepot.ToString & "}}, {Guid {" & IDKunde1.ToString & "}}, 702010001, 16, '4711', 1, False)", M_Prog.oDB.Conn)
        Dim f As New Form_WPNeu
        AddHandler f.Shown, Sub()
                                f.txt_ISIN.Text = "DE0005557508"
                                f.but_ok.PerformClick()
                            End Sub
        f.Aufruf(M_Prog.eAbsender.Depot, "Wertpapiere", "Aktie", 14, IDDepot.ToString)
        ' not yet in WP: a new security, to be created by the security dialog
        Assert.Equal(3, CInt(f.byteResult))
        Assert.Equal(IDDepot, f.ID_Depot)
        Assert.Equal("DE0005557508", f.ISIN)
        Assert.Equal(Guid.Empty, f.ID_WP)
    End Sub

End Class
