Imports System
Imports System.Timers
Imports System.IO
Imports System.Net
Imports System.Security.Principal

''' <summary>
''' Wizard with three pages (check, information, download); PruefungWWW sets the flags, and the page
''' events read them to choose the next page and to turn the Next button on or off.
''' </summary>
Public Class Form_UpdateWizard
    ''' <summary>
    ''' sProduktSeitenURL comes from the constructor and is opened by the product page button;
    ''' DownloadFileURL and InfoURL are filled from update.ini during the check.
    ''' </summary>
    Dim sProduktSeitenURL, sProduktbezInIni, DownloadFileURL, InfoURL As String
    ''' <summary>
    ''' Set from the infodate key; stays Nothing (Date.MinValue) when the key is not a valid date.
    ''' </summary>
    Dim InfoDate As Date
    ''' <summary>
    ''' Target path chosen in but_DownloadStarten_Click; DownloadItem writes to it and Installieren
    ''' opens it.
    ''' </summary>
    Dim sDownloadFile As String
    ''' <summary>
    ''' NeueInfos, neueDownloads and neueHauptversion are reset and set by PruefungWWW; Downgeloadet
    ''' becomes True only after DownloadItem finishes.
    ''' </summary>
    Dim NeueInfos, neueDownloads, neueHauptversion, Downgeloadet, InstallMoeglich As Boolean

    ''' <summary>
    ''' sProduktbezInIni1 names the section of update.ini that holds this product's keys.
    ''' </summary>
    Public Sub New(ByVal sProduktSeitenURL1 As String, ByVal sProduktbezInIni1 As String)

        NeueInfos = False
        neueDownloads = False
        neueHauptversion = False

        Downgeloadet = False
        InstallMoeglich = False

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        sProduktSeitenURL = sProduktSeitenURL1
        sProduktbezInIni = sProduktbezInIni1

        WizardPage_Informationen.DescriptionText = "Dies ist die Programmversion: " & My.Application.Info.Title & " " & My.Application.Info.Version.ToString

    End Sub

    ''' <summary>
    ''' Only acts when leaving the check page forward; new information or a new main version sends
    ''' the user to the information page, otherwise the wizard's default next page stands.
    ''' </summary>
    Private Sub wizardControl1_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles WizardControl1.SelectedPageChanging
        If e.PrevPage Is WizardPage_Pruefung AndAlso e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            If NeueInfos = True Then
                e.Page = WizardPage_Informationen
            Else
                If neueHauptversion = True Then
                    e.Page = WizardPage_Informationen
                Else
                    If neueDownloads = True Then
                    End If

                End If
            End If

        End If
    End Sub

    Private Sub wizardControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardPageChangedEventArgs) Handles WizardControl1.SelectedPageChanged

        ' Next is disabled before the check runs, so the user cannot move on until PruefungWWW
        ' decides whether there is anything to show.
        If e.Page Is WizardPage_Pruefung AndAlso e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            WizardPage_Pruefung.AllowNext = False
            PruefungWWW()
        End If

        If e.Page Is WizardPage_Informationen Then


            Try
                ' If new information was found, InfoDate is stored as read here, so the comparison
                ' in PruefungWWW stops reporting the same information.
                WebBrowser1.Navigate(InfoURL)

                If NeueInfos = True Then
                    My.Settings.Infosgelesen = InfoDate
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


            ' Next from the information page is only allowed when a free update exists, so the
            ' download page is reached only with something to download.
            If neueDownloads = False Then
                WizardPage_Informationen.AllowNext = False
            Else
                WizardPage_Informationen.AllowNext = True
            End If



        End If

        If e.Page Is WizardPage_Download Then
            ' Stays disabled until but_DownloadStarten_Click has a finished download and admin
            ' rights confirmed.
            WizardPage_Download.AllowNext = False
        End If

    End Sub

    ''' <summary>
    ''' Downloads update.ini from My.Settings.UpdateURL into tmpPfad, reads this product's section
    ''' and compares it with the running version, then sets the three flags and the Next button of
    ''' the check page.
    ''' </summary>
    Private Sub PruefungWWW()
        Dim Version_Aktuell As Integer
        Dim Row_MinVersion, Min_Version As Long
        Dim SubVersion, Subversion_is, sInfodate As String

        Dim Datei As Class_Datei
        sInfodate = ""

        lbl_Pruefung1.Text = "Das Programm prüft, ob neue Informationen oder neue Updates vorliegen. " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Bitte warten Sie einen Moment...."
        lbl_Pruefung2.Text = ""

        ' DoEvents lets the labels and cursor repaint before the blocking download starts.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Application.DoEvents()


        ' The old copy is removed first so that File.Exists below proves this download worked;
        ' download errors are swallowed and show up only as the missing file.
        If File.Exists(Path.Combine(tmpPfad, "update.ini")) Then File.Delete(Path.Combine(tmpPfad, "update.ini"))
        Try
            Dim web_Get As New WebClient
            web_Get.DownloadFile(My.Settings.UpdateURL, Path.Combine(tmpPfad, "update.ini"))
            web_Get.Dispose()

        Catch ex As Exception

        End Try


        Application.DoEvents()
        If Not File.Exists(Path.Combine(tmpPfad, "update.ini")) Then
            lbl_Pruefung1.Text = "Prüfung abgeschlossen."
            lbl_Pruefung2.Text = "Updateprüfung konnte nicht fehlerfrei beendet werden. Wiederholen Sie ggf. diesen Vorgang."
        Else
            Version_Aktuell = My.Application.Info.Version.Major
            Dim Minor_Akt, Build_Akt, Rev_Akt As Integer
            Minor_Akt = My.Application.Info.Version.Minor
            Build_Akt = My.Application.Info.Version.Build
            Rev_Akt = My.Application.Info.Version.Revision
            SubVersion = ""
            If Not Version_Aktuell >= 10 Then
                SubVersion = SubVersion & "0" & Version_Aktuell.ToString
            Else
                SubVersion = SubVersion & Version_Aktuell.ToString
            End If
            If Not Minor_Akt >= 10 Then
                SubVersion = SubVersion & "0" & Minor_Akt.ToString
            Else
                SubVersion = SubVersion & Minor_Akt.ToString
            End If
            If Not Build_Akt >= 10 Then
                SubVersion = SubVersion & "0" & Build_Akt.ToString
            Else
                SubVersion = SubVersion & Build_Akt.ToString
            End If
            If Not Rev_Akt >= 10 Then
                SubVersion = SubVersion & "0" & Rev_Akt.ToString
            Else
                SubVersion = SubVersion & Rev_Akt.ToString
            End If
            Min_Version = CLng(SubVersion)

            Datei = New Class_Datei

            Subversion_is = Datei.INIRead(Path.Combine(tmpPfad, "update.ini"), sProduktbezInIni, "version", "")

            ' A missing or non-numeric version becomes 0, which is never greater than the local
            ' version.
            If IsNumeric(Subversion_is) Then
                Row_MinVersion = CLng(Subversion_is)
            Else
                Row_MinVersion = 0
            End If
            DownloadFileURL = Datei.INIRead(Path.Combine(tmpPfad, "update.ini"), sProduktbezInIni, "downloadfile", "")
            InfoURL = Datei.INIRead(Path.Combine(tmpPfad, "update.ini"), sProduktbezInIni, "infourl", "")

            sInfodate = Datei.INIRead(Path.Combine(tmpPfad, "update.ini"), sProduktbezInIni, "infodate", "")
            If IsDate(sInfodate) Then
                InfoDate = CDate(sInfodate)
            Else
                InfoDate = Nothing
            End If


            Datei = Nothing

            ' The file is removed again once all keys are read.
            If File.Exists(Path.Combine(tmpPfad, "update.ini")) Then File.Delete(Path.Combine(tmpPfad, "update.ini"))

            lbl_Pruefung1.Text = "Prüfung abgeschlossen."
            lbl_Pruefung2.Text = ""


            ' Reset so that re-entering the check page does not keep results from an earlier run.
            NeueInfos = False
            neueDownloads = False
            neueHauptversion = False
            Try
                ' With InfoDate left at Nothing the comparison is never true, so no new
                ' information is reported.
                If (My.Settings.Infosgelesen < InfoDate) Then
                    NeueInfos = True
                    lbl_Pruefung2.Text = "Es liegen neue Informationen vor (" & InfoDate.ToShortDateString & ")."
                End If
            Catch ex As Exception

            End Try


            Dim version_max As String
            version_max = ""
            ' The main version is taken from the ini string's length: "12011205" (8 chars) gives
            ' "12", "3011205" (7 chars, leading zero lost as a number) gives "3"; any other length
            ' leaves it empty.
            Select Case Subversion_is.Length
                Case 8
                    version_max = Strings.Left(Subversion_is, 2)
                Case 7
                    version_max = Strings.Left(Subversion_is, 1)
            End Select

            If version_max = "" Then
                MessageBox.Show("Prüfung fehlgeschlagen", "Update-Prüfung", MessageBoxButtons.OK)
            Else
                ' A higher main version is not offered as a download; only the product page button
                ' is shown.
                If CInt(version_max) > Version_Aktuell Then
                    If lbl_Pruefung2.Text <> "" Then
                        lbl_Pruefung2.Text &= Chr(13) & Chr(10) & Chr(13) & Chr(10)
                    End If

                    lbl_Pruefung2.Text &= "Es steht eine neue Programmversion mit neuen Funktionen zur Verfügung." & Chr(13) & Chr(10) & "Für mehr Informationen rufen Sie bitte die Produktseite im Internet auf."
                    neueHauptversion = True
                    but_WWWProduktseite.Visible = True
                Else
                    If lbl_Pruefung2.Text <> "" Then
                        lbl_Pruefung2.Text &= Chr(13) & Chr(10) & Chr(13) & Chr(10)
                    End If
                    ' Example: local 3011205 and ini 3011301 means an update is available.
                    If Row_MinVersion > Min_Version Then
                        lbl_Pruefung2.Text &= "Ein neues kostenloses Update ist verfügbar."
                        neueDownloads = True
                    Else
                        Me.Cursor = Cursors.Default

                        lbl_Pruefung2.Text &= "Dies ist die aktuelle Programmversion."

                    End If
                End If

            End If
        End If


        ' A new main version alone does not enable Next here.
        If NeueInfos = False And neueDownloads = False Then
            WizardPage_Pruefung.AllowNext = False
        Else
            WizardPage_Pruefung.AllowNext = True
        End If
        Me.Cursor = Cursors.Default


        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Picks the target path from the radio buttons, using the file name part of DownloadFileURL;
    ''' if none is checked, sDownloadFile keeps its earlier value.
    ''' </summary>
    Private Sub but_DownloadStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DownloadStarten.Click
        Dim Erfolg As Boolean
        Dim SaveDialog1 As SaveFileDialog


        Me.Txt_DownloadZielPfadDatei.Text = ""
        Me.lbl_Download_action.Text = ""


        If Rad_DL_desktop.Checked = True Then
            sDownloadFile = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, System.IO.Path.GetFileName(DownloadFileURL))
        End If


        If Rad_DL_Temp.Checked = True Then
            sDownloadFile = Path.Combine(tmpPfad, System.IO.Path.GetFileName(DownloadFileURL))
        End If

        If Rad_DL_Wahl.Checked = True Then
            SaveDialog1 = New SaveFileDialog
            SaveDialog1.InitialDirectory = tmpPfad
            SaveDialog1.Filter = "MSI-/Exe-Dateien (*.msi;*.exe)|*.msi;*.exe"
            SaveDialog1.FileName = System.IO.Path.GetFileName(System.IO.Path.GetFileName(DownloadFileURL))
            ' Cancelling the dialog leaves the download page's Next state unchanged.
            If (SaveDialog1.ShowDialog() <> DialogResult.OK) Then
                lbl_Download_action.Text = "Download abgebrochen"
                Exit Sub
            End If
            sDownloadFile = SaveDialog1.FileName
        End If

        lbl_Download_action.Text = "Download gestartet. Bitte warten..."
        Application.DoEvents()
        ' DownloadItem reports its own error text, so a failure just leaves Next disabled.
        Erfolg = DownloadItem()
        If Erfolg = False Then
            Exit Sub
        End If

        ' On OS major version 6 the admin check is skipped and Next is enabled directly.
        If IsVista() = False AndAlso Not AdminRechte_Pruefen_In_XP() Then
            lbl_Download_action.Text &= Chr(13) & Chr(10) & "Sie sind an Ihrem PC nicht mit Administratorrechten angemeldet." & _
            Chr(13) & Chr(10) & "Das Update kann daher jetzt nicht durchgeführt werden." & _
            Chr(13) & Chr(10) & "Melden Sie sich zuerst mit Administratorenrechten an und starten Sie dann das Programm."
            Me.WizardPage_Download.AllowNext = False
        Else
            Me.WizardPage_Download.AllowNext = True
        End If

    End Sub

    ''' <summary>
    ''' Streams the file in 1024-byte chunks from DownloadFileURL to sDownloadFile, updating the
    ''' progress bar after each chunk; returns False after any error.
    ''' </summary>
    Private Function DownloadItem() As Boolean

        Dim target_stream As IO.FileStream
        Dim br As System.IO.BinaryReader
        Dim bw As System.IO.BinaryWriter

        Dim data(1024) As Byte
        Dim length As Integer

        Txt_DownloadZielPfadDatei.Text = ""

        ProgressBarControl1.Visible = True
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Properties.Minimum = 0

        ' One first step shows activity before the server has answered.
        ProgressBarControl1.PerformStep()
        ProgressBarControl1.Update()

        Dim http_resp As Net.HttpWebResponse = Nothing
        Try

            Dim http_req As Net.HttpWebRequest

            http_req = Net.WebRequest.Create(DownloadFileURL)

            http_resp = http_req.GetResponse
            ' The bar's maximum is the byte count reported by the server, so the position tracks
            ' bytes written.
            ProgressBarControl1.Properties.Maximum = http_resp.ContentLength
            target_stream = New IO.FileStream(sDownloadFile, IO.FileMode.Create)

            br = New System.IO.BinaryReader(http_resp.GetResponseStream) 'define the response as a stream for reading
            bw = New System.IO.BinaryWriter(target_stream) 'open a filestream to save to the disk

            ' The final Read returns 0; writing zero bytes is harmless and the loop then ends.
            Do
                length = br.Read(data, 0, 1024) 'read 1024 bytes at a time into a data length, ready for writing

                bw.Write(data, 0, length) 'write the buffer to the disk
                ' Step equals the chunk size, e.g. three reads of 1024, 1024 and 300 advance the
                ' bar by 2348 in total.
                ProgressBarControl1.Properties.Step = length
                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                Application.DoEvents()
            Loop While length <> 0 '0 bytes returned from the stream means end of file/reached
            bw.Close()
            br.Close()
            target_stream.Close()
            'write a message, rember the download is done and the file is on the disk now.
            lbl_Download_action.Text = "Update-Programm wurde erfolgreich downgeloadet in:  "
            Txt_DownloadZielPfadDatei.Text = sDownloadFile

            Downgeloadet = True

            ProgressBarControl1.Visible = False

            Return True
        Catch e As Exception
            If bw IsNot Nothing Then bw.Close()
            If br IsNot Nothing Then br.Close()
            If target_stream IsNot Nothing Then target_stream.Close()
            If http_resp IsNot Nothing Then http_resp.Close()
            lbl_Download_action.Text = Chr(13) & Chr(10) & "Fehler beim Download aufgetreten: " & e.Message
            Txt_DownloadZielPfadDatei.Text = ""
            ProgressBarControl1.Visible = False
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Opens the downloaded file through Class_InternetInfo.AmDesktopOeffnen; on success it removes
    ''' update.ini, hides the form and End stops the whole application at once.
    ''' </summary>
    Private Sub Installieren()

        Try
            Class_InternetInfo.AmDesktopOeffnen(sDownloadFile)
        Catch ex As Exception
            MessageBox.Show("Installation fehlgeschlagen")
            ' On failure the form stays open and the caller's Close runs.
            Exit Sub
        End Try
        If File.Exists(Path.Combine(tmpPfad, "update.ini")) Then File.Delete(Path.Combine(tmpPfad, "update.ini"))
        Me.Visible = False
        End

    End Sub

    ''' <summary>
    ''' Me.Close is only reached when Installieren returns, i.e. after a failed start, because
    ''' success ends the application.
    ''' </summary>
    Private Sub WizardControl1_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.FinishClick
        Installieren()
        Me.Close()
    End Sub

    Private Sub WizardControl1_CancelClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.CancelClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Compares the first character of OSVersion with 6, e.g. "6.1.7601..." gives True, while
    ''' "10.0..." gives False because only "1" is read.
    ''' </summary>
    Private Function IsVista() As Boolean

        Return CByte(My.Computer.Info.OSVersion.Substring(0, 1)) = 6

    End Function

    ''' <summary>
    ''' True when the current Windows user is in the Administrators or Power Users role.
    ''' </summary>
    Private Function AdminRechte_Pruefen_In_XP() As Boolean
        Dim IsAdmin As Boolean = False
        Dim principal As WindowsPrincipal = New WindowsPrincipal(WindowsIdentity.GetCurrent)
        Dim OSstr As String

        OSstr = My.Computer.Info.OSVersion.Substring(0, 1)

        If principal.IsInRole(WindowsBuiltInRole.Administrator) Then
            IsAdmin = True
        ElseIf principal.IsInRole(WindowsBuiltInRole.PowerUser) Then
            IsAdmin = True
        Else
            IsAdmin = False
        End If

        AdminRechte_Pruefen_In_XP = IsAdmin

    End Function

    ''' <summary>
    ''' Opens the product page passed to the constructor; the button is only made visible when a new
    ''' main version was found.
    ''' </summary>
    Private Sub but_WWWProduktseite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WWWProduktseite.Click
        Class_InternetInfo.AmDesktopOeffnen(sProduktSeitenURL)
    End Sub
End Class
