' Imports historical prices for a single security, passed to the constructor as id and object. The
' Shown handler selects the first saved import setting, or closes the form when the combo box is
' empty. The internet button deletes the previous download file, fills placeholders in a stored
' URL template with the security's upper-cased identifiers and opens the URL. The file-import
' button reads that file, or one the user picks, and reports a count. Both buttons read columns of
' the current settings row DR, so DR must hold a row before either is clicked.
Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports DevExpress.XtraEditors
Imports ICSharpCode.SharpZipLib



Public Class Form_Kursimport_HistorischeKurse
  Private oForm As New Class_Fenster(Me)
  ''' <summary>
  ''' Bound to the CSVEinstellungen table on the program's shared connection.
  ''' </summary>
  Private tab As New Class_DBTabelle("CSVEinstellungen", M_Prog.oDB.Conn)
  Private DR As DataRow
  ''' <summary>
  ''' True only until the Load handler clears it.
  ''' </summary>
  Private boStart As Boolean = True
  Private BoNoSel As Boolean = False

  Private ID_WP As Guid
  Private oWP As cWP
 

  Public Sub New(ByVal id_WP1 As Guid, ByVal oWP1 As cWP)

    ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    ID_WP = id_WP1
    oWP = oWP1
    Call Daten_Laden()

  End Sub

  Private Sub Daten_Laden()

  End Sub

  Private Sub Form_Kursimport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    boStart = False

  End Sub

  Private Sub Form_Kursimport_HistorischeKurse_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    Try
      ' Setting index 0 raises SelectedIndexChanged; any exception in this block is swallowed.
      If com_KI.Items.Count > 0 Then
        com_KI.SelectedIndex = 0
      Else
        MessageBox.Show("Es sind keine Importeinstellungen gespeichert.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()

      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub com_KI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_KI.SelectedIndexChanged

  End Sub

  Private Sub but_2Internet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_2Internet.Click

    If Class_Internet_NW.InternetVerbindung() = False Then
      MessageBox.Show("Keine Verbindung zum Internet verfügbar")
      Exit Sub
    End If
    Dim FSpeicherDatei As String = IO.Path.Combine(DR("txt_Verzeichnis2"), DR("txt_Datei2"))
    ' Removing the old file keeps a later file import from reading data left by an earlier
    ' download.
    If IO.File.Exists(FSpeicherDatei) = True Then
      IO.File.Delete(FSpeicherDatei)
    End If

    Dim url As String = DR("txt_Url2").ToString
    ' Each identifier is upper-cased before substitution, so a Nothing property throws at ToUpper.
    ' Example: template "x?id=#WKN#&b=#B1#" with WKN "abc1" and B1 "etr" becomes
    ' "x?id=ABC1&b=ETR".
    Dim ISIN As String = oWP.ISIN : ISIN = ISIN.ToUpper
    Dim WKN As String = oWP.KennNr : WKN = WKN.ToUpper
    Dim KZ1 As String = oWP.WPKZ1 : KZ1 = KZ1.ToUpper
    Dim KZ2 As String = oWP.WPKZ2 : KZ2 = KZ2.ToUpper
    Dim KZ3 As String = oWP.WPKZ3 : KZ3 = KZ3.ToUpper
    Dim BKZ1 As String = oWP.BoersenKZ1 : BKZ1 = BKZ1.ToUpper
    Dim BKZ2 As String = oWP.BoersenKZ2 : BKZ2 = BKZ2.ToUpper

    url = url.Replace("#ISIN#", ISIN)
    url = url.Replace("#WKN#", WKN)
    url = url.Replace("#K1#", KZ1)
    url = url.Replace("#K2#", KZ2)
    url = url.Replace("#K3#", KZ3)

    url = url.Replace("#B1#", BKZ1)
    url = url.Replace("#B2#", BKZ2)

    ' On the .NET Framework this hands the URL to the shell, which opens it in the default
    ' browser.
    System.Diagnostics.Process.Start(url)


  End Sub

  Private Sub but_2Dateiimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_2Dateiimport.Click

    Dim FSpeicherDatei As String = IO.Path.Combine(DR("txt_Verzeichnis2"), DR("txt_Datei2"))
    If IO.File.Exists(FSpeicherDatei) = False Then
      MessageBox.Show("Die gespeicherte Datei: '" & FSpeicherDatei & "'" & vbCrLf & "wurde nicht gefunden." & vbCrLf & "Bitte wählen Sie die Datei im folgenden Dialog.", "", MessageBoxButtons.OK)
      ' If the saved directory is missing, an empty initial directory leaves the dialog at its
      ' default location.
      If IO.Directory.Exists(DR("txt_Verzeichnis2")) = True Then
        FSpeicherDatei = DR("txt_Verzeichnis2")
      Else
        FSpeicherDatei = ""
      End If
      Dim openFileDialog As New OpenFileDialog With {.InitialDirectory = FSpeicherDatei, _
                      .Filter = "CSV- und Text-Dateien (*.csv;*.txt)|*.csv;*.txt|Alle Dateien (*.*)|*.*", _
                      .FileName = ""}
      If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
        FSpeicherDatei = openFileDialog.FileName
      Else
        ' Cancelling leaves the form open without reading anything.
        Exit Sub
      End If
    End If


    ' Reads the whole file into memory at once.
    Dim CSVString As String = My.Computer.FileSystem.ReadAllText(FSpeicherDatei)


    Me.Cursor = Cursors.WaitCursor
    Dim Anzahl As Long = 0


    Me.Cursor = Cursors.Default
    ' Processes pending messages so the restored cursor is shown before the message box appears.
    Application.DoEvents()

    MessageBox.Show(Anzahl.ToString & " historische Kurse wurden importiert.", "Import", MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)
    Me.Close()
  End Sub


  Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click

    Me.Close()

  End Sub

  Private Sub but_InfoZuSplits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoZuSplits.Click

    ' Opens the split topic of the help file in the application directory.
    Help.ShowHelp(Me, System.IO.Path.Combine(My.Application.Info.DirectoryPath, "wkdepot.chm"), "split.htm")


  End Sub
End Class
