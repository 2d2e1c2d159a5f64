Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' 004's help, online pages, update check and outside programs, worked from the main
''' window behind the licence check. The host programs are the stand-ins in stubs/bin (on the PATH
''' in test.sh); they add what they were asked to open to $STANDIN_PROTOKOLL. Needs DISPLAY.
''' </summary>
Public Class Test_004_Hilfe

    ''' <summary>
    ''' A GUID in "N" form makes the file name unique, and xUnit builds a new instance of the class
    ''' for each test, so each test gets its own log file and never sees lines written during
    ''' another test.
    ''' </summary>
    Private ReadOnly Protokoll As String = Path.Combine(Path.GetTempPath, "Test_004_Hilfe_" & Guid.NewGuid.ToString("N") & ".txt")

    Public Sub New()
        ' The variable is set on this process before any menu click starts a host program, because
        ' a child process inherits its environment when it starts; a program started earlier would
        ' still write to the previous test's file.
        Environment.SetEnvironmentVariable("STANDIN_PROTOKOLL", Protokoll)
    End Sub

    ''' <summary>The stand-ins' lines in $STANDIN_PROTOKOLL, once one holds Text (they run beside the program).</summary>
    Friend Shared Function Gemeldet(ByVal Text As String) As String
        ' Being Shared, the function reads the variable and not the field, so it follows whichever
        ' constructor ran last; this also lets it be called from other test classes.
        Dim Protokoll As String = Environment.GetEnvironmentVariable("STANDIN_PROTOKOLL")
        ' After this ten-second deadline the current content is returned even without Text, so the
        ' caller's Assert.Contains fails and shows what was logged instead of waiting forever.
        Dim Bis As Date = Now.AddSeconds(10)
        Do
            ' The file exists only once a host program has written to it; until then the content
            ' counts as empty and the loop goes on.
            Dim Zeilen As String = If(File.Exists(Protokoll), File.ReadAllText(Protokoll), "")
            If Zeilen.Contains(Text) OrElse Now > Bis Then Return Zeilen
            ' The host programs run beside the test, so the loop keeps pumping the UI thread's
            ' messages between reads; this keeps the forms opened by the test responsive while it
            ' polls.
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
    End Function

    <Fact>
    Public Sub Hilfe_aufrufen_zeigt_die_Hilfedatei_im_Hilfeprogramm()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        f.HilfeAufrufenToolStripMenuItem.PerformClick()
        ' The wait ends on the first "Hilfe: " line, and the assert then checks that the line
        ' holds the full help path.
        Assert.Contains("Hilfe: " & M_Prog.HilfePfad, Gemeldet("Hilfe: "))
        ' the blank placeholder stands under HilfePfad's name in the program folder
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(GetType(Form_Main).Assembly.Location), Path.GetFileName(M_Prog.HilfePfad))))
        ' a topic (the forms' help buttons): the viewer gets file and topic
        f.ToolStripMenuItem_Erfassungshilfe.PerformClick()
        ' The wait is for the topic name, not "Hilfe: ", because the log already holds the first
        ' call's line and waiting for that would return at once.
        Assert.Contains("Hilfe: " & M_Prog.HilfePfad & "::/bedienung.htm", Gemeldet("bedienung.htm"))
        ' Meldungen.Abholen is expected to hand back an empty string, so neither call may have
        ' produced a message.
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    <Fact>
    Public Sub Internetseiten_und_Videos_gehen_an_den_Browser()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        f.SupportToolStripMenuItem.PerformClick()
        ' Single throws unless the main window's panel holds exactly one Form_Internet, so a page
        ' left over from an earlier click would fail here.
        Dim Seite As Form_Internet = f.PanelF.Controls.OfType(Of Form_Internet).Single
        Assert.Equal("Support", Seite.lbl_Uebs.Text)
        ' The link handler is private, so it is found with NonPublic and invoked through
        ' reflection with the label and the arguments of its first link, as a real click would
        ' pass them.
        GetType(Form_Internet).GetMethod("LinkLabel_Adresse_LinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(
            Seite, {Seite.LinkLabel_Adresse, New LinkLabelLinkClickedEventArgs(Seite.LinkLabel_Adresse.Links(0))})
        Assert.Contains("Geöffnet: " & M_Prog.ProgrammURL, Gemeldet(M_Prog.ProgrammURL))
        f.TSMI_Videos.PerformClick()
        Assert.Contains("Geöffnet: https://www.youtube.com/", Gemeldet("youtube"))
        ' the About box's mail link
        Assert.Equal("", Test_004_Formulare.Bedienen(Of Form_ueber)(Sub() f.ÜberToolStripMenuItem.PerformClick(),
                                                                  Sub(u)
                                                                      ' This handler is private as well and is invoked
                                                                      ' through reflection; Nothing is passed as its event
                                                                      ' arguments.
                                                                      GetType(Form_ueber).GetMethod("LinkLabel_mail_LinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(u, {u.LinkLabel_mail, Nothing})
                                                                      u.Close()
                                                                  End Sub))
        Assert.Contains("Geöffnet: mailto:info@elrador.example", Gemeldet("mailto"))
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    <Fact>
    Public Sub Rechner_startet()
        Dim f As Form_Main = Hauptfenster.Oeffnen()
        f.RechnerToolStripMenuItem.PerformClick()
        ' The log is checked only for the started message, because the calculator is not given
        ' anything to open.
        Assert.Contains("Rechner gestartet", Gemeldet("Rechner"))
        Assert.Equal("", Meldungen.Abholen())
        f.Close()
    End Sub

    ''' <summary>
    ''' The update check reads update.ini from the address in the setting UpdateURL; here a small
    ''' server on 127.0.0.1 offers a newer build of the running version and its installer.
    ''' </summary>
    <Fact>
    Public Sub Updatepruefung_findet_neue_Version_und_laedt_sie_herunter()
        ' The listener may be replaced inside the loop, so it is declared with New and not
        ' ReadOnly.
        Dim Server As New HttpListener
        Dim Port As Integer = 0
        ' The first port tried lies between 49152 and 59151 (Next(10000) gives 0 to 9999). From
        ' there the loop counts up to 65000 and stops at the first port on which Start succeeds.
        For Port = 49152 + New Random().Next(10000) To 65000
            Try
                Server.Prefixes.Clear()
                Server.Prefixes.Add("http://127.0.0.1:" & Port & "/")
                Server.Start()
                Exit For
            Catch ex As HttpListenerException
                ' When Start throws, usually because the port is taken, the next port is tried on
                ' a new listener and not on the one that failed.
                Server = New HttpListener
            End Try
        Next
        Dim Adresse As String = "http://127.0.0.1:" & Port & "/"
        ' The installer bytes contain a new GUID on each run, so the byte comparison at the end
        ' proves the file came from this server.
        Dim Installer As Byte() = Text.Encoding.ASCII.GetBytes("Setup " & Guid.NewGuid.ToString)
        Dim Version As Version = GetType(Form_Main).Assembly.GetName.Version
        ' The version line is the running assembly's major number as two digits followed by
        ' 999999; for major 3 it reads version=03999999. The download and info addresses point
        ' back at this server.
        Dim Ini As String = "[vermoegensbilanz]" & vbCrLf & "version=" & Version.Major.ToString("00") & "999999" & vbCrLf &
                            "downloadfile=" & Adresse & "setup.exe" & vbCrLf & "infourl=" & Adresse & "info.html" & vbCrLf
        Dim Abfragen As New List(Of String)
        ' Requests are answered on a background thread, because the wizard's clicks block the test
        ' thread while they wait for replies. IsBackground keeps the thread from holding the
        ' process open if it is never stopped.
        Dim Bedienung As New Thread(Sub()
                                        Try
                                            Do
                                                Dim k As HttpListenerContext = Server.GetContext
                                                ' The list is locked because this thread adds to it
                                                ' while the test thread reads it at the end.
                                                SyncLock Abfragen
                                                    Abfragen.Add(k.Request.Url.AbsolutePath)
                                                End SyncLock
                                                ' update.ini gets the INI text and setup.exe gets
                                                ' the installer bytes; any other path, such as
                                                ' info.html, gets an empty HTML page.
                                                Dim Antwort As Byte() = If(k.Request.Url.AbsolutePath = "/update.ini", Text.Encoding.ASCII.GetBytes(Ini),
                                                                        If(k.Request.Url.AbsolutePath = "/setup.exe", Installer, Text.Encoding.ASCII.GetBytes("<html></html>")))
                                                k.Response.ContentLength64 = Antwort.Length
                                                k.Response.OutputStream.Write(Antwort, 0, Antwort.Length)
                                                ' GetContext throws once Server.Close runs in the
                                                ' Finally block; the Catch below then ends the loop
                                                ' and the thread.
                                                k.Response.Close()
                                            Loop
                                        Catch ex As Exception
                                            ' the server was stopped
                                        End Try
                                    End Sub) With {.IsBackground = True}
        Bedienung.Start()
        Dim Vorgabe As String = vermoegensbilanz.My.Settings.UpdateURL
        ' The old value is kept in Vorgabe so it can be restored; the check now reads update.ini
        ' from the local server.
        vermoegensbilanz.My.Settings.UpdateURL = Adresse & "update.ini"
        Try
            Dim f As Form_Main = Hauptfenster.Oeffnen()
            Dim Pruefung As String = "", Ziel As String = ""
            Dim Wizard As String = Test_004_Formulare.Bedienen(Of Form_UpdateWizard)(Sub() f.PruefungAufProgrammupdateTSMI.PerformClick(),
                Sub(w)
                    ' The Next button is not exposed by name, so it is found among the buttons in
                    ' the wizard control's single FlowLayoutPanel by matching its text to
                    ' NextText.
                    Dim Weiter As Button = w.WizardControl1.Controls.OfType(Of FlowLayoutPanel).Single.Controls.OfType(Of Button).First(Function(b) b.Text = w.WizardControl1.NextText)
                    ' The first Next runs the check, and its result label is read before the page
                    ' changes. Two more Next clicks lead to the download page.
                    Weiter.PerformClick()
                    Pruefung = w.lbl_Pruefung2.Text
                    Weiter.PerformClick()
                    Weiter.PerformClick()
                    ' The temporary folder is chosen so that the download goes to M_Prog.tmpPfad,
                    ' which the Ziel assert expects.
                    w.Rad_DL_Temp.Checked = True
                    w.but_DownloadStarten.PerformClick()
                    Ziel = w.Txt_DownloadZielPfadDatei.Text
                    w.Close()
                End Sub)
            ' given back before the main window closes and saves the settings
            vermoegensbilanz.My.Settings.UpdateURL = Vorgabe
            Assert.Equal("", Wizard)
            Assert.Equal("Ein neues kostenloses Update ist verfügbar.", Pruefung)
            Assert.Equal(Path.Combine(M_Prog.tmpPfad, "setup.exe"), Ziel)
            ' The file on disk must hold exactly the bytes the server sent for setup.exe.
            Assert.Equal(Installer, File.ReadAllBytes(Ziel))
            Assert.Contains("/update.ini", Abfragen)
            f.Close()
        Finally
            ' The setting is restored again here, in case an assert or the wizard threw before the
            ' restore inside the Try. Closing the server ends the request thread.
            vermoegensbilanz.My.Settings.UpdateURL = Vorgabe
            Server.Close()
        End Try
    End Sub

End Class
