Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Festgeld and Form_Sonstiges behind the licence check, on a data folder made by
''' DBank.ProgrammStart; the modal dialogs are worked from their Shown event. Needs DISPLAY.
''' </summary>
Public Class Test_004_Festgeld

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    Private Shared Sub Starten()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Festgeld_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)
        ' the risk class the dialog asks for
        Class_DBCmd.db_ExecuteNonQuery("INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('Sicherheit', 'sehr sicher', 1, 1)", M_Prog.oDB.Conn)
    End Sub

    <Fact>
    Public Sub Festgeld_wird_gespeichert_und_wieder_gelesen()
        Starten()
        Dim f As New Form_Festgeld
        AddHandler f.Shown, Sub()
                                f.txt_Vertragsnummer.Text = "FG 4711"
                                f.lbl_Vertragspartner.Text = "Testbank"
                                f.comiSicherheit.SelectedIndex = 1
                                f.txtwWertAktuell.Text = "10.000,00"
                                f.TxtdStartdatum.Text = "01.03.2024"
                                f.num_Monate.Value = 12
                                f.txtpHabenzinssatz.Text = "3,000"
                                f.but_ok.PerformClick()
                            End Sub
        f.AufrufNeu(M_Prog.eAbsender.Vermoegen, "Bankguthaben", "Festgeld")
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)

        Dim ID As Object = Class_DBCmd.DB_Scalar("SELECT ID FROM Vertrag WHERE txt_Vertragsnummer = 'FG 4711' AND lon_VArt = 102020100 AND byt_Dialog = 7", M_Prog.oDB.Conn)
        Assert.IsType(Of Guid)(ID)
        ' the interest falls due once, at the end of the term: 10.000 at 3 % for 12 months
        Assert.Equal(300D, CDec(Class_DBCmd.DB_Scalar("SELECT wae_Betrag FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID.ToString & "}}", M_Prog.oDB.Conn)))

        Dim Betrag As String = "", Ende As String = "", Zins As String = ""
        Dim f2 As New Form_Festgeld
        AddHandler f2.Shown, Sub()
                                 Betrag = f2.txtwWertAktuell.Text
                                 Ende = f2.lbldEnddatum.Text
                                 Zins = f2.lblwHabenzins.Text
                                 f2.but_abbrechen.PerformClick()
                             End Sub
        f2.Aufruf(CType(ID, Guid), CStr(CInt(M_Prog.eAenderArt.Aendern)), 1, M_Prog.eAbsender.Vermoegen)
        Assert.Equal("10.000,00", Betrag)
        Assert.Equal("01.03.2025", Ende)
        Assert.Equal("300,00", Zins)
    End Sub

    <Fact>
    Public Sub Sonstiges_aus_den_Verbindlichkeiten_wird_als_Verbindlichkeit_gespeichert()
        Starten()
        Dim f As New Form_Sonstiges
        AddHandler f.Shown, Sub()
                                f.txt_Bezeichnung.Text = "Privatdarlehen Onkel"
                                f.txtwWertAktuell.Text = "2.500,00"
                                f.but_ok.PerformClick()
                            End Sub
        f.AufrufNeu(M_Prog.eAbsender.Verbindlichkeiten, "", "")
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)
        Assert.False(CBool(Class_DBCmd.DB_Scalar("SELECT jn__VermFord FROM VermVerb WHERE txt_Bezeichnung = 'Privatdarlehen Onkel' AND byt_Dialog = 10", M_Prog.oDB.Conn)))
    End Sub

End Class
