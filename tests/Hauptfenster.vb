Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Threading
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' 004's main window behind the licence check (shared/reference/main-window-behind-the-check.md):
''' Form_Main built with its constructor's own lines before and after the check, the check left out,
''' on a new data folder. Needs DISPLAY.
''' </summary>
Public Module Hauptfenster

    Private Const Alle As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Runs a private method of the main window or a view (a menu's, a button's or the navigation bar's handler).</summary>
    Public Function Aufrufen(ByVal f As Form, ByVal Name As String, ParamArray Argumente As Object()) As Object
        Return f.GetType.GetMethod(Name, Alle).Invoke(f, Argumente)
    End Function

    ''' <summary>Builds, shows and returns the main window with customer 1 loaded; the start assistant is closed.</summary>
    Public Function Oeffnen() As Form_Main
        Meldungen.Beobachten()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Dim Pfad As String = Path.Combine(Path.GetTempPath, "Test_004_Hauptfenster_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)

        Dim f As Form_Main = CType(FormatterServices.GetUninitializedObject(GetType(Form_Main)), Form_Main)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(f, Nothing)
        GetType(Form_Main).GetField("boStart", Alle).SetValue(f, True)
        GetType(Form_Main).GetField("Panel1offen", Alle).SetValue(f, True)
        For Each Paar As String() In {({"Load", "Form_Main_Load"}), ({"Shown", "Form_Main_Shown"}),
                                      ({"FormClosed", "Form_Main_FormClosed"}), ({"Validating", "Form_Main_Validating"})}
            Dim Ereignis As EventInfo = GetType(Form).GetEvent(Paar(0))
            Ereignis.AddEventHandler(f, [Delegate].CreateDelegate(Ereignis.EventHandlerType, f, Paar(1)))
        Next
        Aufrufen(f, "InitializeComponent")
        M_Prog.Funktion = M_Prog.PrFunc.std
        M_Prog.MainForm = f
        GetType(Form_Main).GetField("oForm", Alle).SetValue(f, New Class_Fenster(f))
        M_Prog.SetGradientToPanel(f.Panel6, Color.FromArgb(223, 236, 254), Color.FromArgb(147, 188, 230), 90)
        AddHandler f.NavBarControl1.LinkClicked, Sub(s, e) Aufrufen(f, "navBar_LinkClicked", s, e)

        ' the licence check is left out; the lines after it:
        GetType(Form_Main).GetField("NoSplashScreen", Alle).SetValue(f, True)
        f.ToolStripStatusLabel_Lizenznehmer.Text = "Testversion"
        f.ToolStripStatusLabelVersion.Text = "Programmversion: " & GetType(Form_Main).Assembly.GetName.Version.ToString
        M_Prog.oDBank = New DBank
        M_Prog.oDBank.StdDBpfad = Pfad
        Assert.Equal(0, CInt(M_Prog.oDBank.ProgrammStart(Nothing)))
        Aufrufen(f, "MenueSetzen", CSByte(vermoegensbilanz.My.Settings.MenueOLR))
        Dim oBen As Object = Class_DBCmd.DB_Scalar("Select lon_Zahl from Daten WHERE int_lfdNr=19", M_Prog.oDB.Conn)
        If IsNumeric(oBen) Then M_Prog.TermineAktivTage = CType(oBen, Integer)
        oBen = Class_DBCmd.DB_Scalar("SELECT lon_Zahl FROM Daten WHERE int_lfdNr=30", M_Prog.oDB.Conn)
        M_Prog.Internetverbindung_nicht_pruefen = IsNumeric(oBen) AndAlso oBen = 1
        M_Prog.WP_Ertraege = vermoegensbilanz.My.Settings.WP_Ertraege
        M_Prog.WP_Kaufspesen = vermoegensbilanz.My.Settings.WP_Kaufspesen
        M_Prog.WP_voraussVerkaufSpesen = vermoegensbilanz.My.Settings.WP_voraussVerkaufSpesen
        M_Prog.WP_maxSteuerabzug = vermoegensbilanz.My.Settings.WP_maxSteuerabzug
        M_Prog.ZipArt = vermoegensbilanz.My.Settings.ZipVersion
        f.ToolStripStatusLabel_User.Text = ""
        ' as at a program start: no customer loaded yet (Shown loads customer 1)
        M_Prog.IDKunde = Guid.Empty

        f.Show()
        Dim Bis As Date = Now.AddSeconds(20)
        Do While Now < Bis AndAlso Not Application.OpenForms.OfType(Of Form_StartAssistent1).Any
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        For Each a As Form In Application.OpenForms.OfType(Of Form_StartAssistent1).ToArray
            a.Close()
        Next
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Disposes the main window without the program end of Form_Main_FormClosed (history question, backup).</summary>
    Public Sub Schliessen(ByVal f As Form_Main)
        Ohne_Programmende(f)
        f.Dispose()
    End Sub

    ''' <summary>Leaves Form_Main_FormClosed out, so that a test sees a main window closed by a fault instead of the program end's questions.</summary>
    Public Sub Ohne_Programmende(ByVal f As Form_Main)
        Dim Ereignis As EventInfo = GetType(Form).GetEvent("FormClosed")
        Ereignis.RemoveEventHandler(f, [Delegate].CreateDelegate(Ereignis.EventHandlerType, f, "Form_Main_FormClosed"))
    End Sub

End Module
