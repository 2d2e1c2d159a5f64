Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The product dialogs of 004 (Form_Sparbrief, Form_WPNeu) behind the licence check, on a data folder
''' made by DBank.ProgrammStart. The dialogs are modal; each test works them as a user would while
''' they are shown. Needs DISPLAY.
''' </summary>
Public Class Test_004_Formulare

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    Friend Shared ReadOnly IDKunde1 As New Guid("764B6536-7FFB-4A3F-B277-56EB80EAFCBB")

    ''' <summary>A new data folder with customer 1 loaded, as the start behind the licence check leaves it.</summary>
    Friend Shared Sub Starten()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Formulare_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        M_Prog.IDKunde = IDKunde1
        M_Prog.oPersonen.Kunde_laden(IDKunde1, False)
        Meldungen.Abholen()
    End Sub

    Friend Shared Function Sql(ByVal s As String) As Object
        Return Class_DBCmd.DB_Scalar(s, M_Prog.oDB.Conn)
    End Function

    ''' <summary>Runs s, with Werte as its parameters in order, on the data folder's vbdaten.mdb (the template holds no banks, funds or securities).</summary>
    Friend Shared Sub Vbdaten(ByVal s As String, ParamArray Werte As Object())
        Dim DBDaten As New Class_DB_Access
        Assert.Equal(0, CInt(DBDaten.Init("vbdaten.mdb", M_Prog.oDBank.DBPfad, "")))
        DBDaten.Conn.Open()
        Dim cmd = DBDaten.Conn.CreateCommand()
        cmd.CommandText = s
        For Each Wert As Object In Werte
            cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, Wert)
        Next
        cmd.ExecuteNonQuery()
        DBDaten.Conn.Close()
    End Sub

    ''' <summary>
    ''' Runs Aufruf, which opens a modal dialog of type T, and works that dialog with Eingabe as a user
    ''' would, once it shows and no message box stands before it. A dialog still open afterwards is
    ''' closed, never left waiting, and the name of its focused control (where the dialog's own check
    ''' stopped) is returned; a dialog that never opened gives "nicht geöffnet: " and T's name; else "". An exception thrown by Eingabe is thrown again afterwards.
    ''' </summary>
    Friend Shared Function Bedienen(Of T As Form)(ByVal Aufruf As Action, ByVal Eingabe As Action(Of T)) As String
        Dim Offen As String = "nicht geöffnet: " & GetType(T).Name
        Dim Fehler As Exception = Nothing, Bereit As Boolean = False
        ' Under Mono the forms inside a dialog are enabled again only once the program waits in it (Class_Fenster,
        ' Application.Idle), as a user finds it: the dialog is worked after that, and only once its Shown handler has
        ' returned (Mono raises Shown inside the dialog's first showing, so a message box there lets it wait before).
        Dim Leerlauf As EventHandler = Sub() Bereit = Application.OpenForms.OfType(Of T).Any(Function(x) x.Visible AndAlso Gezeigt(x))
        AddHandler Application.Idle, Leerlauf
        Dim Uhr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 Dim Offene As Form() = Application.OpenForms.Cast(Of Form).ToArray
                                 Dim f As T = Offene.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                 If f Is Nothing OrElse Not Bereit OrElse Offene.Any(Function(x) x.GetType.Name = "MessageBoxForm") Then Return
                                 Uhr.Stop()
                                 Offen = ""
                                 Try
                                     Eingabe(f)
                                 Catch ex As Exception
                                     Fehler = ex
                                 End Try
                                 If f.Visible Then
                                     Dim c As Control = f.ActiveControl
                                     While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
                                         c = CType(c, ContainerControl).ActiveControl
                                     End While
                                     Offen &= "offen bei " & If(c Is Nothing, f.Name, c.Name)
                                     f.Close()
                                 End If
                             End Sub
        Uhr.Start()
        Try
            Aufruf()
        Finally
            Uhr.Dispose()
            RemoveHandler Application.Idle, Leerlauf
        End Try
        If Fehler IsNot Nothing Then Throw New Exception("in " & GetType(T).Name, Fehler)
        Return Offen
    End Function

    Private Shared ReadOnly ShownGemeldet As Reflection.FieldInfo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>Whether the form's Shown event has been raised and its handlers have returned (Mono's shown_raised; True where it is missing).</summary>
    Private Shared Function Gezeigt(ByVal f As Form) As Boolean
        Return ShownGemeldet Is Nothing OrElse CBool(ShownGemeldet.GetValue(f))
    End Function

    ''' <summary>New entry of the given category and type as chosen in Form_Wahl; Eingabe works the dialog T that opens then.</summary>
    Friend Shared Function Neuanlage(Of T As Form)(ByVal Absender As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String, ByVal Eingabe As Action(Of T)) As String
        Return Gewaehlt(Of T)(Sub() M_Prog.Dialogaufruf_NEUANLAGE(Absender, ""), Kategorie, Art, Eingabe)
    End Function

    ''' <summary>Aufruf opens Form_Wahl, where the category and type (if any) are chosen; Eingabe works the dialog T that opens then.</summary>
    Friend Shared Function Gewaehlt(Of T As Form)(ByVal Aufruf As Action, ByVal Kategorie As String, ByVal Art As String, ByVal Eingabe As Action(Of T)) As String
        Dim Wahl As String = ""
        Dim Dialog As String = Bedienen(Of T)(Sub() Wahl = Bedienen(Of Form_Wahl)(Aufruf,
                                                                           Sub(w)
                                                                               w.LiB_Kategorie.SelectedItem = Kategorie
                                                                               If Art <> "" Then w.LiB_Art.SelectedItem = Art
                                                                               w.but_OK.PerformClick()
                                                                           End Sub),
                                              Eingabe)
        Return Wahl & Dialog
    End Function

    ''' <summary>Fills the cash dialog: "Tresor" with 500,00.</summary>
    Friend Shared Sub Tresor(ByVal d As Form_Bargeld)
        d.txt_Art1.Text = "Tresor"
        d.txtwWertAktuell.Text = "500,00"
        d.but_ok.PerformClick()
    End Sub

    <Fact>
    Public Sub Sparbrief_wird_gespeichert_und_wieder_gelesen()
        Starten()
        Dim f As New Form_Sparbrief
        Assert.Equal("", Bedienen(Of Form_Sparbrief)(Sub() f.AufrufNEU(M_Prog.eAbsender.Vermoegen, "", "", ""),
                                                     Sub(d)
                                                         d.txt_Bezeichnung.Text = "Sparbrief Test"
                                                         d.chk_effStuecke.Checked = True
                                                         d.txtpZinssatz1.Text = "3,00"
                                                         d.txtdZinslaufAb.Text = "01.02.2020"
                                                         d.txtdEnddatum.Text = "01.02.2025"
                                                         d.txtdStartdatum.Text = "01.02.2020"
                                                         d.txtwNominalbetrag.Text = "10.000,00"
                                                         d.txtpZinssatz2.Text = "98,00"
                                                         d.but_ok.PerformClick()
                                                     End Sub))
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)
        f.Dispose()
        Assert.Equal("", Meldungen.Abholen())

        Dim ID As Object = Sql("SELECT ID FROM Vertrag WHERE txt_Vertragsbezeichnung = 'Sparbrief Test' AND lon_VArt = 102020401 AND byt_Dialog = 19")
        Assert.IsType(Of Guid)(ID)
        ' yearly interest of 3 % and the price gain of 2 % are booked as cash flows of the contract
        Assert.Equal(300D, CDec(Sql("SELECT wae_Betrag FROM EinAus WHERE byt_lfdNr = 1 AND ID__VERTRAG = {Guid {" & ID.ToString & "}}")))
        Assert.Equal(200D, CDec(Sql("SELECT wae_Betrag FROM EinAus WHERE byt_lfdNr = 2 AND ID__VERTRAG = {Guid {" & ID.ToString & "}}")))

        ' opened again as the program opens a stored contract
        Dim Gelesen As String = "", Nominal As String = "", Kurswert As String = ""
        Assert.Equal("", Bedienen(Of Form_Sparbrief)(Sub() M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 1, CType(ID, Guid), M_Prog.eAenderArt.Aendern),
                                                     Sub(d)
                                                         Gelesen = d.txt_Bezeichnung.Text
                                                         Nominal = d.txtwNominalbetrag.Text
                                                         Kurswert = d.txtwKurswertKauf.Text
                                                         d.but_abbrechen.PerformClick()
                                                     End Sub))
        Assert.Equal("Sparbrief Test", Gelesen)
        Assert.Equal("10.000,00", Nominal)
        Assert.Equal("9.800,00", Kurswert)
    End Sub

    ''' <summary>A depot of customer 1 at a bank, as Form_Depot1 stores it; returns its contract ID.</summary>
    Friend Shared Function Depot_anlegen() As Guid
        Dim IDDepot As Guid = Guid.NewGuid, IDBank As Guid = Guid.NewGuid
        Sql("INSERT INTO Vertragspartner (ID, txt_Firma1, jn__Auslandsbank) VALUES ({Guid {" & IDBank.ToString & "}}, 'Testbank', False)")
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, ID__Vertragspartner, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES ({Guid {" &
            IDDepot.ToString & "}}, {Guid {" & IDKunde1.ToString & "}}, {Guid {" & IDBank.ToString & "}}, 702010001, 9, '4711', 1, False)")
        Return IDDepot
    End Function

    <Fact>
    Public Sub Bundesschatzbrief_im_Depot_wird_gespeichert()
        Starten()
        Dim IDDepot As Guid = Depot_anlegen()
        Sql("INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('BuschBr', 'Typ A', 1, 102030100)")
        Sql("INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('BuschBr', 'Typ B', 2, 102030200)")
        Dim Verwendung As Boolean
        Dim f As New Form_Bundesschatzbrief
        Assert.Equal("", Bedienen(Of Form_Bundesschatzbrief)(Sub() f.Aufruf(Guid.Empty, Guid.Empty, CInt(M_Prog.eAenderArt.Neu).ToString, 1, M_Prog.eAbsender.Vermoegen),
                                                             Sub(d)
                                                                 d.comiArt1.SelectedIndex = 0
                                                                 d.comiDepot.SelectedValue = IDDepot.ToString
                                                                 Verwendung = d.comiVerwendung.Enabled
                                                                 d.txtdZinslaufAb.Text = "01.03.2010"
                                                                 d.txtdStartdatum.Text = "01.03.2010"
                                                                 d.txtwNominalbetrag.Text = "5.000,00"
                                                                 For Each t As TextBox In {d.TxtpZinssatz1, d.TxtpZinssatz2, d.TxtpZinssatz3, d.TxtpZinssatz4, d.TxtpZinssatz5, d.TxtpZinssatz6}
                                                                     t.Text = "2,00"
                                                                 Next
                                                                 d.but_ok.PerformClick()
                                                             End Sub))
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)
        f.Dispose()
        Assert.Equal("", Meldungen.Abholen())
        ' the depot carries no purpose, so the choice stays open
        Assert.True(Verwendung)
        Assert.Equal(IDDepot, CType(Sql("SELECT ID__idDepot FROM VermVerb WHERE byt_Dialog = 11"), Guid))
        Assert.Equal(CDate("01.03.2016"), CDate(Sql("SELECT dat_Vertragsende FROM Vertrag WHERE byt_Dialog = 11")))
    End Sub

    <Fact>
    Public Sub Finanzierungsschatz_im_Depot_wird_gespeichert()
        Starten()
        Dim IDDepot As Guid = Depot_anlegen()
        Sql("INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('FinSchatz', '1  Jahr', 1, 102030300)")
        Sql("INSERT INTO Listen (txt_kategorie, txt_text, byt_Nr, lon_IdentNr) VALUES ('FinSchatz', '2 Jahre', 2, 102030400)")
        Dim f As New Form_Finanzierungsschatz
        Assert.Equal("", Bedienen(Of Form_Finanzierungsschatz)(Sub() f.Aufruf(Guid.Empty, Guid.Empty, CInt(M_Prog.eAenderArt.Neu).ToString, 1, M_Prog.eAbsender.Vermoegen),
                                                               Sub(d)
                                                                   d.comiArt1.SelectedIndex = 0
                                                                   d.comiDepot.SelectedValue = IDDepot.ToString
                                                                   d.Txt_ISIN.Text = "DE0001030500"
                                                                   d.TxtPZinssatz1.Text = "2,00"
                                                                   d.txtwEndWert.Text = "5.000,00"
                                                                   d.txtdStartdatum.Text = "01.03.2010"
                                                                   d.TxtdVertragsende.Text = "01.03.2011"
                                                                   d.but_ok.PerformClick()
                                                               End Sub))
        Assert.Equal(M_Prog.eAenderArt.Neu, f.GetResult)
        f.Dispose()
        Assert.Equal("", Meldungen.Abholen())
        Assert.Equal(IDDepot, CType(Sql("SELECT ID__idDepot FROM VermVerb WHERE byt_Dialog = 12"), Guid))
    End Sub

    <Fact>
    Public Sub WPNeu_OK_uebernimmt_Depot_und_ISIN_fuer_ein_neues_Wertpapier()
        Starten()
        Dim IDDepot As Guid = Guid.NewGuid
        Sql("INSERT INTO Vertrag (ID, ID__idKunde, lon_VArt, byt_Dialog, txt_Vertragsnummer, byt_Vertragseigner, jn__geloescht) VALUES ({Guid {" &
            IDDepot.ToString & "}}, {Guid {" & IDKunde1.ToString & "}}, 702010001, 9, '4711', 1, False)")
        Dim f As New Form_WPNeu
        Assert.Equal("", Bedienen(Of Form_WPNeu)(Sub() f.Aufruf(M_Prog.eAbsender.Depot, "Wertpapiere", "Aktie", 14, IDDepot.ToString),
                                                 Sub(d)
                                                     d.txt_ISIN.Text = "DE0005557508"
                                                     d.but_ok.PerformClick()
                                                 End Sub))
        ' not yet in WP: a new security, to be created by the security dialog
        Assert.Equal(3, CInt(f.byteResult))
        Assert.Equal(IDDepot, f.ID_Depot)
        Assert.Equal("DE0005557508", f.ISIN)
        Assert.Equal(Guid.Empty, f.ID_WP)
        Assert.Equal("", Meldungen.Abholen())
    End Sub

End Class
