Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraCharts
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' Form_Wertpapier behind the licence check, on a data folder made by DBank.ProgrammStart: a share in a
''' depot with prices over six years, opened as the dispatcher opens it. Needs DISPLAY.
''' </summary>
Public Class Test_004_Wertpapier

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    Private Shared Sub Sql(ByVal s As String)
        Class_DBCmd.db_ExecuteNonQuery(s, M_Prog.oDB.Conn)
    End Sub

    Private Shared Function G(ByVal ID As Guid) As String
        Return "{Guid {" & ID.ToString & "}}"
    End Function

    <Fact>
    Public Sub Zeitraum_setzt_den_Beginn_der_Datumsachse()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Wertpapier_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)

        Dim IDBank As Guid = Guid.NewGuid, IDDepot As Guid = Guid.NewGuid, IDWP As Guid = Guid.NewGuid
        Dim IDVV As Guid = Guid.NewGuid, IDDetail As Guid = Guid.NewGuid, IDVertrag As Guid = Guid.NewGuid
        Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES (" & G(IDBank) & ", 'Testbank', False)")
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES (" &
            G(IDDepot) & ", " & G(IDKunde1) & ", " & G(IDBank) & ", 702010001, 9, '4711', 1, False)")
        Sql("INSERT INTO WP (ID, txt_ISIN, txt_Bezeichnung, lon_WPArt1, lon_WPArt2, lon_KursProXNW, lon_wahrung, dbl_waehrungskurs, dbl_aktKurs, dat_Kursdatum) VALUES (" &
            G(IDWP) & ", 'DE0005557508', 'Test AG', 1, 1, 1, 0, 1, 20, " & Service.DatumInSQL(Today.AddDays(-30)) & ")")
        Sql("INSERT INTO VermVerb (ID, ID__idWP, ID__idDepot, ID__idKunde, txt_Bezeichnung, byt_Dialog) VALUES (" &
            G(IDVV) & ", " & G(IDWP) & ", " & G(IDDepot) & ", " & G(IDKunde1) & ", 'Aktie: Test AG', 14)")
        Sql("INSERT INTO DetailWertpapier (ID, ID__IDDepot) VALUES (" & G(IDDetail) & ", " & G(IDDepot) & ")")
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__VermVerb, ID__Vertragsdetails, lon_VArt, byt_Dialog, txt_Vertragsbezeichnung, byt_Vertragseigner, jn__geloescht) VALUES (" &
            G(IDVertrag) & ", " & G(IDKunde1) & ", " & G(IDVV) & ", " & G(IDDetail) & ", 105020101, 14, 'Aktie: Test AG', 1, False)")
        Sql("INSERT INTO EinAus (ID, ID__VERTRAG, ID__idKunde, JN__EINAUS, byt_lfdNr, LON_ART, TXT_BEZEICHNUNG) VALUES (" &
            G(Guid.NewGuid) & ", " & G(IDVertrag) & ", " & G(IDKunde1) & ", True, 1, 11, 'Dividende: Test AG')")
        Sql("INSERT INTO KaufVerkauf (ID, ID__idVermVerb, dat_Datum, byt_Kauf, txt_Art, dbl_Stueck, dbl_Kurs, dbl_WhrgKurs, wae_SpesenGesamt, wae_soEAGesamt, wae_Gesamt) VALUES (" &
            G(Guid.NewGuid) & ", " & G(IDVV) & ", " & Service.DatumInSQL(Today.AddYears(-6)) & ", 1, 'Kauf', 10, 20, 1, 0, 0, 200)")
        For Each d As Date In New Date() {Today.AddYears(-6), Today.AddYears(-2), Today.AddDays(-30)}
            Sql("INSERT INTO Kurse (ID__IDWP, dat_Datum, dbl_Erster, dbl_Hoch, dbl_Tief, dbl_Schluss, lon_Anzahl) VALUES (" &
                G(IDWP) & ", " & Service.DatumInSQL(d) & ", 20, 21, 19, 20, 1000)")
        Next

        Dim Beginn1J As Object = Nothing, BeginnAlles As Object = Nothing
        Dim f As New Form_Wertpapier
        AddHandler f.Shown, Sub()
                                f.TabControl1.Focus()
                                f.TabControl1.SelectedTab = f.TabPageChart
                                Application.DoEvents()
                                f.rad_1J.Checked = True
                                Beginn1J = CType(f.ChartControl1.Diagram, XYDiagram).AxisX.Range.MinValue
                                f.rad_Alles.Checked = True
                                BeginnAlles = CType(f.ChartControl1.Diagram, XYDiagram).AxisX.Range.MinValue
                                f.but_abbrechen.PerformClick()
                            End Sub
        f.Aufruf(Guid.Empty, IDVertrag, M_Prog.eAenderArt.Aendern, 1, M_Prog.eAbsender.Vermoegen)
        f.Dispose()

        ' one year: monthly labels from the first of the month a year ago; all: yearly from the first price
        Dim VorEinemJahr As Date = Today.AddYears(-1)
        Assert.Equal(New Date(VorEinemJahr.Year, VorEinemJahr.Month, 1), CDate(Beginn1J))
        Assert.Equal(New Date(Today.Year - 6, 1, 1), CDate(BeginnAlles))
    End Sub

End Class
