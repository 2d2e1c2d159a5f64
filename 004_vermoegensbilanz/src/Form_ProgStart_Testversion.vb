''' <summary>
''' Shows the start screen of the trial version and records which program function to start. The
''' constructor stores the program number, URL and name and fills the function combo box. Aufruf
''' then fills in the text for either a running or an expired trial and shows the form modally, so
''' it blocks until the form is closed or hidden. A successful registration sets Registriert and
''' hides the form. Closing the form writes the selected function to M_Prog.Funktion.
''' </summary>
Public Class Form_ProgStart_Testversion
  Private _progNr As String
  Private ProgrammURL, ProgrammBezeichnung As String
  ''' <summary>
  ''' Stays False unless the registration dialog returns OK. It is public so it can be read after
  ''' Aufruf returns.
  ''' </summary>
  Public Registriert As Boolean = False


  Private Sub Form_ProgStart_Testversion_FormClosing( _
               ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
               Handles Me.FormClosing
    ' Only index 0 is ever added here, which maps to std. Indices 1 and 2 map to dp and vea, and
    ' any other index, such as -1, leaves M_Prog.Funktion unchanged.
    Select Case com_FunArt.SelectedIndex
      Case 0
        M_Prog.Funktion = M_Prog.PrFunc.std
      Case 1
        M_Prog.Funktion = M_Prog.PrFunc.dp
      Case 2
        M_Prog.Funktion = M_Prog.PrFunc.vea
    End Select
  End Sub

  Public Sub New(ByVal progNr As String, ByVal ProgrammURL1 As String, ByVal Programmbezeichnung1 As String)
    MyBase.New()
    '
    '---Dieser Aufruf ist für den Windows Form-Designer erforderlich. 
    InitializeComponent()
    ' Needs InitializeComponent to have run first, because PanelUnten is created there. The
    ' gradient runs from a near-white to a darker beige at an angle of 90.
    M_Prog.SetGradientToPanel(PanelUnten, _
                 Color.FromArgb(255, 250, 249, 245), _
                 Color.FromArgb(255, 192, 192, 168), 90)
    _progNr = progNr
    ProgrammURL = ProgrammURL1
    ProgrammBezeichnung = Programmbezeichnung1

    ' The single entry selected here is the default, so closing without a change sets the std
    ' function.
    com_FunArt.Items.Add("Vermögensbilanz")
    com_FunArt.SelectedIndex = 0

  End Sub

  Public Sub Aufruf(ByVal TestzeitAbgelaufen As Boolean)
    Me.Text = ProgrammBezeichnung
    If TestzeitAbgelaufen = False Then
      but_OK.Text = "weiter testen"
      Me.RichTextBox1.Text = _
      vbCrLf + "Herzlich Willkommen zur" + vbCrLf + ProgrammBezeichnung + " für Windows." + vbCrLf + vbCrLf + _
      "Wir freuen uns, dass Sie sich entschieden haben, diese Software zu testen." + vbCrLf + _
      "Sie können diese Shareware-Version " + _
      10.ToString + " Tage testen, wobei es sich um echte Testtage handelt. Wenn Sie zwischendurch einige " + _
      "Tage das Programm nicht aufrufen, werden diese nicht gezählt." + vbCrLf + vbCrLf + _
      "Das Programm startet zunächst eine Datenbank mit Musterdaten (Mustermann). Sie können damit die Programm-Ergebnisse " + _
      "schnell kennenlernen. Um eigene Daten zu erfassen, wählen Sie im Menü ""Datei"" > ""Öffnen"" > ""Ihr Name""." + _
      " " + vbCrLf + vbCrLf + _
      "Bei Fragen stehen wir Ihnen gerne per E-Mail zur Verfügung." + vbCrLf + vbCrLf + _
      "Wir freuen uns auch über jedes Feedback zum Programm. Wir wissen jedoch, dass aufgrund der Produktvielfalt unser Programm " + _
      "nie vollständig sein kann. Wir versuchen, die gängigsten Finanzprodukte abzubilden. Diese werden nach und nach ergänzt. " + vbCrLf
      RichTextBox1.BackColor = Color.Ivory
    End If
    ' In the expired case the combo box is disabled so the function cannot be changed. The button
    ' reads "beenden" but still only closes the form.
    If TestzeitAbgelaufen = True Then
      com_FunArt.Enabled = False
      but_OK.Text = "beenden"
      RichTextBox1.Text = _
      vbCrLf + "Vielen Dank für Ihr Interesse an unserer Software. " + vbCrLf + vbCrLf + _
      "Wir hoffen, das Programm hat Ihnen gefallen." + vbCrLf + vbCrLf + _
      "Die Testzeit ist nun abgelaufen." + vbCrLf + vbCrLf + _
      "Für die weitere Nutzung der Software müssen Sie eine Lizenz erwerben." + vbCrLf + vbCrLf + _
      "Weitere Informationen, Preise und Bestellmöglichkeiten finden Sie auf der " + _
      "Produktseite unserer Homepage, die Sie hier aufrufen können." + vbCrLf + _
      "Lassen Sie es uns wissen, was Ihnen nicht gefällt. Nur so können wir unser Produkt im Sinne unserer Kunden verbessern. Vielen Dank."
      RichTextBox1.BackColor = Color.Cornsilk
    End If

    ' The total of 10 days is a literal, matching the welcome text. For example, if
    ' sevLock_DaysUsed returns 3, the label reads "Heute ist der 3. Tag von insgesamt 10
    ' Test-Tagen".
    Label_UsedDays.Text = "Heute ist der " + Lizenz.sevLock_DaysUsed().ToString + ". Tag von insgesamt " + _
    10.ToString + " Test-Tagen"


    Me.ShowDialog()
  End Sub

  Private Sub but_Registrieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Registrieren.Click
    Dim f As New Form_Registrierungsdialog(_progNr, False)
    f.ShowDialog()
    ' The result is read before Close and Dispose, while the dialog object is still intact.
    Dim result As M_Prog.eAenderArt = f.Get_Result
    f.Close()
    f.Dispose()
    If result = M_Prog.eAenderArt.OK Then
      Registriert = True
      ' Hiding the modal form ends ShowDialog in Aufruf, so control returns to its caller with
      ' Registriert set to True.
      Me.Hide()
    End If
  End Sub
  Private Sub But_Produktpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Produktpage.Click
    ' Any exception from opening the page is swallowed, so the start screen stays usable without
    ' an internet connection.
    Try
      Class_InternetInfo.AmDesktopOeffnen(ProgrammURL)
    Catch ex As Exception 'Wenn keine Internetverbindung reagieren
    End Try
  End Sub
  Private Sub LiL_eMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    Class_InternetInfo.AmDesktopOeffnen("mailto:info@elrador.example")
  End Sub
  Private Sub Lil_www_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    Class_InternetInfo.AmDesktopOeffnen("https://www.elrador.example")
  End Sub
  Private Sub Lil_Bestellung_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    Class_InternetInfo.AmDesktopOeffnen(ProgrammURL)
  End Sub


  ''' <summary>
  ''' Despite its name, this handles PanelLinks.Paint. The fonts are created on each repaint and
  ''' disposed by Using.
  ''' </summary>
  Private Sub PictureBox1_Paint( _
                             ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.PaintEventArgs) _
                                 Handles PanelLinks.Paint

    Using oFontBold As New Font("Verdana", 20, System.Drawing.FontStyle.Bold), _
          oFontRegular As New Font("Verdana", 20, System.Drawing.FontStyle.Regular)
      ' Both words share x = 7. The second starts at y = 240, below the first at y = 115.
      DrawTextV("elrador", e.Graphics, Color.DarkGray, oFontBold, 7, 115)
      DrawTextV("Software", e.Graphics, Color.DarkGray, oFontRegular, 7, 240)
    End Using


  End Sub

  Private Overloads Sub DrawTextV( _
                 ByVal sText As String, _
                 ByVal g As Graphics, _
                 ByVal ForeColor As Color, _
                 ByVal oFont As Font, _
                 ByVal x As Single, ByVal y As Single)
    Using oStringFormat As New StringFormat
      ' DirectionVertical draws the text rotated down the panel, and Far alignment positions it
      ' relative to the given point along that direction.
      oStringFormat.FormatFlags = StringFormatFlags.DirectionVertical
      oStringFormat.Alignment = StringAlignment.Far
      Using oBrush As New SolidBrush(ForeColor)
        g.DrawString(sText, oFont, oBrush, x, y, oStringFormat)
      End Using
    End Using

  End Sub
  Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
    ' Close raises FormClosing, which stores the selected function.
    Me.Close()
  End Sub

End Class
