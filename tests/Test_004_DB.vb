Imports System.IO
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The database templates vb2.mdb and vbdaten.mdb (004_vermoegensbilanz/src/vb2.sql, vbdaten.sql) as the
''' program uses them behind the licence check: DBank.ProgrammStart with an empty data folder, customer 1,
''' and the look-ups in vbdaten.mdb. Needs DISPLAY (Form_warten).
''' </summary>
Public Class Test_004_DB

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Private Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    ''' <summary>ProgrammStart with a new, empty data folder; returns the folder.</summary>
    Private Shared Function Starten() As String
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_DB_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        Meldungen.Abholen() ' what earlier tests left
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        Assert.Equal("vb2.mdb", M_Prog.oDBank.DBName)
        Return Pfad
    End Function

    <Fact>
    Public Sub ProgrammStart_kopiert_die_Vorlagen_findet_Version_18_und_laedt_Kunde_1()
        Dim Pfad As String = Starten()
        Assert.True(File.Exists(Path.Combine(Pfad, "vb2.mdb")))
        Assert.True(File.Exists(Path.Combine(Pfad, "vbdaten.mdb")))
        Assert.Equal(18, M_Prog.oDB.Get_Version)
        ' an upgrade would first have saved a copy vb2_V<n>-….mdb
        Assert.Empty(Directory.GetFiles(Pfad, "vb2_V*"))

        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)
        ' Kunde_laden updated the customer's row and then refreshed its data (dat_aktualisiert)
        Dim Wert As Object = Class_DBCmd.DB_Scalar("SELECT dat_aktualisiert FROM Kunden WHERE ID={Guid {" & IDKunde1.ToString & "}}", M_Prog.oDB.Conn)
        Assert.Equal(Today, CDate(Wert).Date)
    End Sub

    <Fact>
    Public Sub Bankleitzahl_und_Fonds_in_vbdaten_nachschlagen()
        Starten()
        ' the templates hold no banks or funds: one of each, put into the copied vbdaten.mdb
        Dim DBDaten As New Class_DB_Access
        Assert.Equal(0, CInt(DBDaten.Init("vbdaten.mdb", M_Prog.oDBank.DBPfad, "")))
        DBDaten.Conn.Open()
        Dim cmd = DBDaten.Conn.CreateCommand()
        cmd.CommandText = "INSERT INTO KI (Bankleitzahl, Bezeichnung) VALUES (?, ?)"
        cmd.Parameters.AddWithValue("@BLZ", 10020030)
        cmd.Parameters.AddWithValue("@Bez", "Testbank Berlin")
        cmd.ExecuteNonQuery()
        cmd = DBDaten.Conn.CreateCommand()
        cmd.CommandText = "INSERT INTO Fonds (Bezeichnung, ISIN, WKN, Waehrung) VALUES (?, ?, ?, ?)"
        cmd.Parameters.AddWithValue("@Bez", "Testfonds")
        cmd.Parameters.AddWithValue("@ISIN", "DE0008474503")
        cmd.Parameters.AddWithValue("@WKN", "847450")
        cmd.Parameters.AddWithValue("@Whrg", "EUR")
        cmd.ExecuteNonQuery()
        DBDaten.Conn.Close()

        ' Form_Giro_Umsatz: the button shows the bank's name for the booking's bank code
        Dim f As New Form_Giro_Umsatz
        f.Show()
        f.lbl_BLZ.Text = "10020030"
        f.but_BLZ_Klartext.PerformClick()
        Assert.Equal("Testbank Berlin", f.LabelBLZKlartext.Text)
        f.Close()

        ' Class_WP_FONDS_DB: a fund by ISIN
        Dim Bezeichnung As String = "", Waehrung As String = ""
        Dim WP As New Class_WP_FONDS_DB
        Assert.True(WP.WPinWPDatenbankSuchen(" DE0008474503 ", "", Bezeichnung, Waehrung))
        Assert.Equal("Testfonds", Bezeichnung)
        Assert.Equal("EUR", Waehrung)
        Assert.Equal("", Meldungen.Abholen())
    End Sub

    <Fact>
    Public Sub Version_17_wird_auf_18_gebracht_zu_alte_und_zu_neue_abgewiesen()
        Dim Pfad As String = Starten()
        Meldungen.Knopf = 0     ' OK to the update's question: its default, Abbrechen, ends the program
        Try
            Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl=17 WHERE int_lfdNr=17")
            Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
            Assert.Equal("vb2.mdb", M_Prog.oDBank.DBName)
            Assert.Equal(18, M_Prog.oDB.Get_Version)
            Assert.True(File.Exists(Path.Combine(Pfad, "vb2_V17" & Today.ToString("-yyyy-MM-dd") & "_0.mdb")))
            Assert.Contains("Datenbankupdate: Datenbankupdate wurde durchgeführt.", Meldungen.Abholen())

            For Each Paar As String() In {({"3", "Datenbankversion 1-3"}), ({"19", "zu alten Programmversion"})}
                Test_004_Formulare.Sql("UPDATE Daten SET lon_Zahl=" & Paar(0) & " WHERE int_lfdNr=17")
                Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
                Assert.Equal("", M_Prog.oDBank.DBName)
                Assert.Contains(Paar(1), Meldungen.Abholen())
                Assert.Equal(CInt(Paar(0)), M_Prog.oDB.Get_Version)
            Next
            Assert.Single(Directory.GetFiles(Pfad, "vb2_V*"))
        Finally
            Meldungen.Knopf = -1
        End Try
    End Sub

End Class
