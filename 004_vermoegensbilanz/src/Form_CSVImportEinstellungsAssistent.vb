''' <summary>
''' Edits one stored CSV import setting in a three-page wizard, for a new, changed or deleted entry,
''' and keeps it in the cCSVEinstellungen object oCE. The constructor sets the mode and ID. Load
''' copies the stored values into the fields and controls unless the mode is Neu. On page one,
''' DateiEinlesen reads the chosen file with the selected encoding, removes the text qualifier and
''' guesses the column separator, and TextInLIVeinlesen shows the preview; these steps share
''' CsvText, Spaltentrenner and the Start flag. The caller adds database target rows through
''' Importtabelle_fuellen_mit_Datensatz, page two maps CSV columns onto them, and fertigstellen
''' validates, copies everything into oCE, saves it and sets Result.
''' </summary>
Public Class Form_CSVImportEinstellungsAssistent
    ''' <summary>
    ''' Window helper; the constructor calls ForSmallScreens on it, and fertigstellen calls STEtoTag
    ''' as its first step.
    ''' </summary>
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds the setting record: Daten_Laden fills it with DatenLesenAusDB, DatenFromFormToObj
    ''' writes the control values into it, and DatenSpeichernInDB stores it.
    ''' </summary>
    Dim oCE As New cCSVEinstellungen
    ''' <summary>
    ''' Neu makes the constructor ignore the passed ID and makes the save create a new Guid;
    ''' Loeschen skips validation and the copy from the form; the cancel button resets it to
    ''' Abbruch.
    ''' </summary>
    Friend Aenderart As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch                       ' gibt die Aktion von außen vor (im Konstruktor)
    ''' <summary>
    ''' Stays Abbruch unless fertigstellen gets through saving, so the caller can read the outcome
    ''' after the form closes.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    ''' <summary>
    ''' True until Load has set the encoding index, so the SelectedIndexChanged raised by that
    ''' assignment reads no file; the three text-qualifier handlers also return while it is set.
    ''' </summary>
    Dim Start As Boolean = True
    Dim Spaltentrenner As Char = ""             ' gewähltes Spaltentrennzeichen
    ''' <summary>
    ''' Text used for the preview, with qualifier characters already removed; the unchanged file
    ''' text stays in LabelCSVText, and the qualifier handlers start again from that copy.
    ''' </summary>
    Dim CsvText As String = ""                  ' aktueller Text aus CSV-Datein
    ' ------
    Public v_DecimalKomma As Boolean            ' Dezimaltrennzeichen Komma (True) oder Punkt (False)
    Public v_spaltentrennzeichen As Char        ' Spatentrennzeichen 
    Public v_Texterkennungszeichen As Char      ' Text-Erkennungszeichen '(Hochkommata) oder "(Anführungszeichen)
    ''' <summary>
    ''' Stored as Byte, so the CByte conversion in DatenFromFormToObj overflows for a start line
    ''' above 255, and that Try block reports it.
    ''' </summary>
    Public v_ZeileEinlesenAbZeile As Byte = 0   ' Zeile, ab der eingelesen werden soll
    Public v_FeldbezIn1Zeile As Boolean         ' Feldbezeichnung ist in der ersten Zeile
    Public v_Importdateiname As String          ' Importdateiname
    Public v_importverzeichnis As String        ' Importverzeichnis
    ''' <summary>
    ''' Filled only when saving, in the form FieldName=ColumnIndex joined by "|", for example
    ''' "Datum=0|Betrag=3|Notiz=".
    ''' </summary>
    Public v_Feldzuordnung As String = ""       ' definiert die Zuordnung der Felder aufgrund der Situation beim Import zum Zeitpunkt der Anlegung / Änderung der Datei
    Public v_TextEncoding As String = ""        ' mögliches Encoding
    Public v_Bezeichnung As String = ""         ' gibt den Namen an 
    ''' <summary>
    ''' Set only for modes other than Neu; a new record gets a fresh Guid in DatenFromFormToObj.
    ''' </summary>
    Public ID As System.Guid                    ' in dieser Variable befindet sich die ID bei Aufruf der Funktion
    Dim Art As String = ""
    ''' <summary>
    ''' Ruft den Assistent zum Importieren CSV-Dateien aufruf, um festzustellen festzustellen, was importiert wird.
    ''' </summary>
    Friend Sub New(ByVal aenderart1 As M_Prog.eAenderArt, ByVal id1 As System.Guid, ByVal Art1 As String)
        InitializeComponent()
        Aenderart = aenderart1
        Art = Art1
        ' For Neu the passed id1 is dropped, and the record has no ID until saving.
        If Not Aenderart = M_Prog.eAenderArt.Neu Then ID = id1
        oForm.ForSmallScreens(True)
    End Sub
    ''' <summary>
    ''' Load-Ereignis der Form
    ''' </summary>
    Private Sub Form_Importeinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raises SelectedIndexChanged while Start is still True, so
        ' Com_Encoding_SelectedIndexChanged returns without reading a file.
        Com_Encoding.SelectedIndex = 0
        Start = False
        If Not Aenderart = M_Prog.eAenderArt.Neu Then
            ' Runs after Start is cleared, so the control changes in Daten_Laden raise their
            ' handlers; these find CsvText empty, so TextInLIVeinlesen returns without building a
            ' preview.
            Daten_Laden()
            Me.Text &= " | " & v_Bezeichnung
        Else
            Me.Text &= " | Neuanlage "
        End If
    End Sub
    ''' <summary>
    ''' Lädt die vorhandenen Daten in die Variablen 
    ''' </summary>
    Private Sub Daten_Laden()
        ' Called outside the Try, so a failure while reading the database goes to the Load event
        ' and not to the Fehler handler below.
        oCE.DatenLesenAusDB(ID)
        Try
            With oCE
                v_TextEncoding = .Textencoding
                ' Changing the combo text can raise SelectedIndexChanged, and that handler reads a
                ' file only if a path is already shown.
                Com_Encoding.Text = .Textencoding
                v_spaltentrennzeichen = .Spaltentrennzeichen
                ' The three known separators map to their radio buttons, and any other character
                ' goes to the "sonstiges" option with the character in its text box; each check
                ' raises rad_Spaltentrenner_CheckedChanged, which sets Spaltentrenner.
                Select Case v_spaltentrennzeichen
                    Case ","
                        Me.rad_Komma.Checked = True
                    Case ";"
                        Me.rad_Semicolon.Checked = True
                    Case vbTab
                        Me.rad_Tab.Checked = True
                    Case Else
                        Me.rad_sonstiges.Checked = True
                        Me.txt_sonstiges.Text = Me.v_spaltentrennzeichen
                End Select  ' Spaltentrennzeichen

                v_Texterkennungszeichen = .Texterkennungszeichen
                ' There is no Case Else, so a stored qualifier other than these three leaves all
                ' three radio buttons unchanged.
                Select Case v_Texterkennungszeichen
                    Case "'"
                        rad_txt1.Checked = True
                    Case """"
                        rad_txt2.Checked = True
                    Case vbNullChar
                        rad_txtkein.Checked = True
                End Select  'Texterkennungszeichen
                v_ZeileEinlesenAbZeile = .EinlesenAbZeile
                ' Setting Value raises ValueChanged, whose preview refresh returns at once because
                ' no CSV text has been read yet.
                numiAbZeile.Value = v_ZeileEinlesenAbZeile
                v_FeldbezIn1Zeile = .FeldbezIn1Zeile
                chk_FeldbezIn1Zeile.Checked = v_FeldbezIn1Zeile
                v_DecimalKomma = .DecimalKomma
                ' Setting Komma to False does not check Punkt, so both are set from the stored value.
                rad_DezTrennKomma.Checked = v_DecimalKomma
                rad_dezTrennPunkt.Checked = Not v_DecimalKomma
                v_Importdateiname = .Importdatei
                txt_Importdateiname.Text = v_Importdateiname
                v_importverzeichnis = .Importverzeichnis
                txt_ImportVerzeichnis.Text = v_importverzeichnis
                v_Bezeichnung = .Bezeichnung
                txt_Bezeichnung.Text = v_Bezeichnung
                ' URL and user keyword go only to the controls and have no v_ fields;
                ' DatenFromFormToObj reads them back from the text boxes.
                txt_URL.Text = .Url
                txt_UserKW.Text = .UserKW
            End With 'oCE
        Catch ex As Exception
            ' If one assignment fails, the fields after it keep their defaults and the form stays
            ' open.
            Fehler(ex, "Form CSVImportAssistent > Daten_Lesen")
        End Try
    End Sub
    ''' <summary>
    ''' Klick: Datei auswählen
    ''' </summary>
    Private Sub but_Dateiwahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Dateiwahl.Click
        ' True opens the file dialog before reading; the encoding handler passes False and reads
        ' the path already shown.
        DateiEinlesen(True)
    End Sub
    ''' <summary>
    ''' ändert die Codepage und liest die Datei ein
    ''' </summary>
    Private Sub Com_Encoding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Encoding.SelectedIndexChanged
        If Start Then Exit Sub
        ' Without a chosen file, a change of encoding has nothing to read again.
        If LabelPfadCSV.Text = "" Then Exit Sub

        DateiEinlesen(False)
    End Sub
    ''' <summary>
    ''' Liest die Datei ein und erkennt das Spaltentrennzeichen
    ''' </summary>
    Private Sub DateiEinlesen(ByVal MitDialogAuswahl As Boolean)
        Dim encoding As System.Text.Encoding
        ' The old preview text is cleared before the dialog opens, but LabelPfadCSV keeps the
        ' previous path when the user cancels.
        If MitDialogAuswahl Then
            CsvText = ""
            LabelCSVText.Text = ""
            LabelCSVText.Tag = Nothing
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.Filter = "CSV-/Text-Dateien (*.csv;*.txt;)|*.csv;*.txt"
            If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                LabelPfadCSV.Text = openFileDialog1.FileName
            Else
                Exit Sub
            End If
        End If
        ' Maps the combo text to an Encoding, so the combo entries must match these strings
        ' exactly; for any other text the method shows a message and stops before reading.
        Select Case Com_Encoding.Text
            Case "ASCII"
                encoding = System.Text.Encoding.ASCII
            Case "Windows-Default"
                encoding = System.Text.Encoding.Default
            Case "UTF-7"
                encoding = System.Text.Encoding.UTF7
            Case "UTF-8"
                encoding = System.Text.Encoding.UTF8
            Case "UTF-16"
                encoding = System.Text.Encoding.Unicode
            Case "UTF-16 Big Endian"
                encoding = System.Text.Encoding.BigEndianUnicode
            Case "OEM Multilingual Latin 1 (DOS)"
                encoding = System.Text.Encoding.GetEncoding(850)
            Case "ANSI Latin-1"
                encoding = System.Text.Encoding.GetEncoding(1252)
            Case "ISO 8859-1 Latin-1"
                encoding = System.Text.Encoding.GetEncoding(28591)
            Case "ISO 8859-15 Latin-9"
                encoding = System.Text.Encoding.GetEncoding(28605)
            Case "ANSI Mitteleuropa"
                encoding = System.Text.Encoding.GetEncoding(1250)
            Case Else
                MessageBox.Show("Keine Codepage eingestellt")
                Exit Sub
        End Select

        Try
            ' Reached through the button with a cancelled first dialog or through an encoding
            ' change; the encoding path has already checked the label.
            If LabelPfadCSV.Text = "" Then
                MessageBox.Show("Bitte zuerst per Button eine CSV-Datei einlesen", "")
                Exit Sub
            End If
            ' The whole file is read into memory; the raw text is kept in LabelCSVText so the
            ' qualifier handlers can start again from it.
            CsvText = My.Computer.FileSystem.ReadAllText(LabelPfadCSV.Text, encoding)
            LabelCSVText.Text = CsvText
        Catch ex As Exception
            Fehler(ex, "Fehler beim Textimport")
            Exit Sub
        End Try
        ' Removes every quote character in the text, not only at field edges, and the split comes
        ' later, so a separator inside a quoted value still starts a new column.
        If rad_txt2.Checked Then CsvText = CsvText.Replace(Chr(34), "")
        If rad_txt1.Checked Then CsvText = CsvText.Replace("'", "")

        ' Detection runs only while no separator option is checked, as after a new entry; once one
        ' is checked, later reads use it.
        If rad_Semicolon.Checked = False And rad_Komma.Checked = False _
            And rad_Tab.Checked = False And rad_sonstiges.Checked = False Then
            ' keine Trennzeichen gesetzt, dann versuche ICh trennzeichenentsprechend der ersten Zeile festzustellen
            Dim AnzTrennzeichen(3) As Integer

            ' Lines are split on LF only, so a CR before it stays at the end of the last field of
            ' each line.
            Dim splC() As String = CsvText.Split(Microsoft.VisualBasic.vbLf)
            ' numiAbZeile counts from 1, hence the minus one; Split returns one more part than
            ' there are separators, so "a;b;c" gives 3 for ";", 1 for "," and 1 for tab, and
            ' semicolon is chosen.
            Dim spl() As String = splC(numiAbZeile.Value - 1).Split(";")
            AnzTrennzeichen(0) = spl.Length
            spl = splC(numiAbZeile.Value - 1).Split(",")
            AnzTrennzeichen(1) = spl.Length
            spl = splC(numiAbZeile.Value - 1).Split(vbTab)
            AnzTrennzeichen(2) = spl.Length
            ' Only a strict winner is checked; for "a;b,c" the counts are 2, 2 and 1, nothing is
            ' checked and no preview appears until the user picks a separator.
            If AnzTrennzeichen(0) > AnzTrennzeichen(1) And AnzTrennzeichen(0) > AnzTrennzeichen(2) Then
                ' Setting Checked raises rad_Spaltentrenner_CheckedChanged, which fills the
                ' preview. In this branch the method does not call TextInLIVeinlesen itself.
                Me.rad_Semicolon.Checked = True
            End If
            If AnzTrennzeichen(1) > AnzTrennzeichen(0) And AnzTrennzeichen(1) > AnzTrennzeichen(2) Then
                Me.rad_Komma.Checked = True
            End If
            If AnzTrennzeichen(2) > AnzTrennzeichen(0) And AnzTrennzeichen(2) > AnzTrennzeichen(1) Then
                Me.rad_Tab.Checked = True
            End If
        Else
            ' With a separator already chosen, no CheckedChanged is raised, so the preview has to
            ' be built here.
            TextInLIVeinlesen()
        End If

    End Sub
    ''' <summary>
    ''' Klick: Spaltentrennzeichen Semikolon, Komma und Tab ändern
    ''' </summary>
    Private Sub rad_Spaltentrenner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Semicolon.CheckedChanged, rad_Komma.CheckedChanged, rad_Tab.CheckedChanged, rad_sonstiges.CheckedChanged
        ' In one radio group only one of these tests matches; the handler also runs for the button
        ' being unchecked, so a switch rebuilds the preview twice.
        If rad_Semicolon.Checked = True Then Spaltentrenner = ";"
        If rad_Komma.Checked = True Then Spaltentrenner = ","
        ' Assigning the text box string to a Char keeps only its first character.
        If rad_sonstiges.Checked = True Then Spaltentrenner = txt_sonstiges.Text
        If rad_Tab.Checked = True Then Spaltentrenner = vbTab
        ' The custom separator box can be edited only while its option is chosen.
        If rad_sonstiges.Checked Then
            txt_sonstiges.ReadOnly = False
        Else
            txt_sonstiges.ReadOnly = True
        End If
        TextInLIVeinlesen()
    End Sub

    ''' <summary>
    ''' Klick: Feldbezeichnungen sind in erster Zeile
    ''' </summary>
    Private Sub chk_FeldbezIn1Zeile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_FeldbezIn1Zeile.CheckedChanged
        ' Switching the header option changes both the column titles and the first data row, so
        ' the preview is rebuilt.
        TextInLIVeinlesen()
    End Sub


    ''' <summary>
    ''' Klick: Option: Textkennungszeichen '
    ''' </summary>
    Private Sub rad_txt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_txt1.CheckedChanged
        ' CheckedChanged also fires for the button being unchecked; only the newly checked one
        ' works on the text.
        If Not rad_txt1.Checked Then Exit Sub
        If Start Then Exit Sub
        ' Starting from the raw text undoes an earlier removal, so after a switch from single
        ' quotes to double quotes the single quotes show again.
        CsvText = LabelCSVText.Text
        CsvText = CsvText.Replace("'", "")
        TextInLIVeinlesen()
    End Sub
    ''' <summary>
    ''' Klick: Option: Textkennungszeichen "
    ''' </summary>
    Private Sub rad_txt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_txt2.CheckedChanged
        If Not rad_txt2.Checked Then Exit Sub
        If Start Then Exit Sub
        CsvText = LabelCSVText.Text
        CsvText = CsvText.Replace("""", "")
        TextInLIVeinlesen()
    End Sub
    ''' <summary>
    ''' Klick: kein Texterkennungszeichen
    ''' </summary>
    Private Sub rad_txtkein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_txtkein.CheckedChanged
        If Not rad_txtkein.Checked Then Exit Sub
        If Start Then Exit Sub
        ' With no qualifier, the preview uses the file text unchanged.
        CsvText = LabelCSVText.Text
        TextInLIVeinlesen()
    End Sub

    ''' <summary>
    ''' Klick: Einlesen ab Zeile geändert, denn muss die Anzeige angepasst werden
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numiAbZeile.ValueChanged
        ' The start line sets both the header line and the first data row, so the preview is
        ' rebuilt.
        TextInLIVeinlesen()
    End Sub

    ''' <summary>
    ''' Klick: Punkt oder Komma für Dezimaltrennzeichen wurde geändert
    ''' </summary>
    Private Sub com_Dezimaltrennzeichen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextInLIVeinlesen()
    End Sub
    ''' <summary>
    ''' Liest den Inhalt Form in die Listview ein
    ''' </summary>
    Private Sub TextInLIVeinlesen()
        ' Before any file is read the method returns and leaves the list unchanged.
        If CsvText = "" Then Exit Sub
        Try
            Dim splitC() As String = CsvText.Split(Microsoft.VisualBasic.vbLf)       ' Text in Zeilen aufteilen
            Dim spl1() As String ' Spalten
            With ListViewCSV
                ' Clear drops both columns and items, so each call rebuilds the whole preview.
                .Clear()
                .View = System.Windows.Forms.View.Details
                .AllowColumnReorder = False
                .FullRowSelect = False
                .HideSelection = True

                ' The start line sets the column count; with headers in the first line, its fields
                ' become the titles, otherwise "a;b;c" gives Spalte1 to Spalte3.
                spl1 = splitC(numiAbZeile.Value - 1).Split(Spaltentrenner)
                For zaehler As Integer = 1 To spl1.Length     'Header einfügen
                    If Not chk_FeldbezIn1Zeile.Checked Then
                        .Columns.Add("Spalte" & zaehler.ToString, 80, HorizontalAlignment.Left)
                    Else
                        .Columns.Add(spl1(zaehler - 1), 80, HorizontalAlignment.Left)
                    End If
                Next
                Try
                    ListViewCSV.Items.Clear()

                    ListViewCSV.BeginUpdate()
                    For zaehler As Integer = numiAbZeile.Value + IIf(chk_FeldbezIn1Zeile.Checked, 1, 0) To splitC.Length
                        spl1 = splitC(zaehler - 1).Split(Spaltentrenner)
                        ' The first field is the item text and the rest become subitems, so a
                        ' short line fills fewer columns.
                        Dim lvwitem As New System.Windows.Forms.ListViewItem(spl1(0))
                        For zaehlerSpal As Integer = 2 To spl1.Length
                            lvwitem.SubItems.Add(spl1(zaehlerSpal - 1))
                        Next
                        .Items.Add(lvwitem)

                    Next
                Catch ex As Exception
                    ' An error in a row stops the loop, the rows already added stay, and Finally
                    ' still calls EndUpdate.
                    Fehler(ex)
                Finally
                    ListViewCSV.EndUpdate()
                End Try
            End With
        Catch ex As Exception
            ' Catches errors in building the header, for example a start line beyond the last line
            ' of the file.
            MessageBox.Show("Fehler beim Einlesen aufgetreten." & vbCrLf & vbCrLf & "Form_CSVImportEinstellungsAssistent > TextInLivEinlesen" & vbCrLf & ex.Message, "CSV-Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Klick: weiter
    ''' </summary>
    Private Sub but_weiter1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter1.Click
        ' The mapping list is built from the preview as it stands when the user leaves page one.
        TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
        Zuordnungs_dialog_fuellen()
    End Sub

    ''' <summary>
    ''' Füllt die Daten in die Zuordnungsliste (passiert von Außen), um die Felder der Datenbank zu befüllen
    ''' </summary>
    ''' <param name="Mussfeld">
    ''' ja = Wert ist notwendig für das Programm
    ''' nein bzw. leer = Wert wird nicht zwingend gebraucht, z.B. user
    ''' </param>
    ''' <param name="Bezeichnung">Gibt die Feldbezeichnung an.</param>
    ''' <param name="DBFeld">Gibt den Feldnamen in der Datenbank an</param>
    ''' <remarks>
    ''' string   = Zeichenfolge
    ''' date     = Datum
    ''' double   = Fleisskommawert bzw. Zahl
    ''' integer  = Ganzzahlenwert
    ''' </remarks>
    Public Sub Importtabelle_fuellen_mit_Datensatz(ByVal Mussfeld As Boolean, ByVal Bezeichnung As String, ByVal DBFeld As String, ByVal Typ As String)
        ' Only these four type names are accepted; any other type shows a message and adds no row.
        Select Case Typ
            Case "string", "date", "double", "integer"
            Case Else
                MessageBox.Show("Typ ist nicht erlaubt: " & Typ & vbCrLf & "Importtabelle_fuellen_mit_Datensatz", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
        End Select

        With LiV_DB
            .View = System.Windows.Forms.View.Details
            .AllowColumnReorder = False
            .FullRowSelect = True
            .HideSelection = False
            ' Row layout: text is the type, subitem 1 is "ja" for a required field, 2 the label, 3
            ' the mapped CSV column name, 4 its column index; Tag holds the database field name
            ' for the saved mapping.
            Dim lvwitem As New System.Windows.Forms.ListViewItem(Typ)
            lvwitem.SubItems.Add(IIf(Mussfeld, "ja", ""))
            lvwitem.SubItems.Add(Bezeichnung)
            lvwitem.SubItems.Add("")
            lvwitem.SubItems.Add("")
            lvwitem.Tag = DBFeld
            .Items.Add(lvwitem)
        End With 'LiV_DB
    End Sub
    ''' <summary>
    ''' Füllt die Zuordnungsdialoge für die Felder
    ''' </summary>
    Private Sub Zuordnungs_dialog_fuellen()

        ' Rebuilt on each step forward, so the list follows the current separator and header
        ' option.
        With LiV_CSV   ' Zuordnungsdialog
            .Items.Clear()
            .View = System.Windows.Forms.View.Details
            .AllowColumnReorder = False
            .FullRowSelect = True
            .HideSelection = False


            Try
                ' One row per preview column with its title and the value in that column of the
                ' first data row; with no data rows, Items(0) fails before the first Add and the
                ' list stays empty.
                For zaehler As Integer = 0 To ListViewCSV.Columns.Count - 1
                    Dim lvwitem As New System.Windows.Forms.ListViewItem(ListViewCSV.Columns.Item(zaehler).Text)
                    ' If the first data row has fewer fields than there are columns, the loop
                    ' stops at the first missing field and later columns get no row.
                    lvwitem.SubItems.Add(ListViewCSV.Items(0).SubItems(zaehler).Text)
                    .Items.Add(lvwitem)
                Next
            Catch ex As Exception
                Fehler(ex)
            End Try
        End With  ' LiV_CSV
    End Sub
    ''' <summary>
    ''' Klick: Button Zuordnen
    ''' </summary>
    Private Sub but_Zuordnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Zuordnen.Click
        If LiV_DB.SelectedItems.Count > 0 And LiV_CSV.SelectedItems.Count > 0 Then
            ' generiere verbindung
        Else
            MessageBox.Show("Sie müssen zuvor in beiden Tabellen eine Zeile markieren.", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' LiV_CSV rows were added in column order, so the selected row index is the CSV column
        ' index; choosing the third column stores its title and "2".
        Me.LiV_DB.SelectedItems(0).SubItems(3).Text = LiV_CSV.SelectedItems(0).Text
        Me.LiV_DB.SelectedItems(0).SubItems(4).Text = LiV_CSV.SelectedItems(0).Index.ToString
    End Sub


    ''' <summary>
    ''' Klick: Button: Zuordnung löschen
    ''' </summary>
    Private Sub but_ZuordnungLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ZuordnungLoeschen.Click
        If LiV_DB.SelectedItems.Count = 0 Then
            MessageBox.Show("Sie müssen in der Tabelle die Zeile markieren, in der die Zuordnung gelöscht werden soll.", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Clearing both subitems makes the row unmapped, so the saved mapping gets an empty index
        ' for it.
        Me.LiV_DB.SelectedItems(0).SubItems(3).Text = ""
        Me.LiV_DB.SelectedItems(0).SubItems(4).Text = ""
    End Sub
    ''' <summary>
    ''' Prüft die Eingaben auf Plausibilität
    ''' </summary>
    Private Function Seite2_Pruefen() As Boolean
        For Each LivItem As System.Windows.Forms.ListViewItem In Me.LiV_DB.Items
            ' Every row marked "ja" must have a mapped column name before page three can open.
            If LivItem.SubItems(1).Text = "ja" And LivItem.SubItems(3).Text = "" Then
                MessageBox.Show("Dem Datenbankfeld: '" & LivItem.SubItems(2).Text & "' wurde kein CSV-Feld zugeordnet.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Next
        ' The type check below reads numbers with this separator, so one option must be chosen
        ' first.
        If rad_DezTrennKomma.Checked = False And rad_dezTrennPunkt.Checked = False Then
            MessageBox.Show("Bitte wählen Sie das Dezimaltrennzeichen für numerische Felder ", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        For Each LivItem As System.Windows.Forms.ListViewItem In Me.LiV_DB.Items
            ' The first failing row stops the check; an unmapped row passes because its empty name
            ' matches no CSV column title.
            If Not FeldTypen_Pruefen(LivItem.Text, LivItem.SubItems(3).Text) Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Prüft, ob der Inhalt des Feldes mit dem vorgegebenen Typ übereinstimmt und wenn nicht, wird das gemeldet.
    ''' </summary>
    ''' <param name="typ">Gibt den Typ des Feldes an</param>
    ''' <param name="csvFeld">Gibt an, welcher Feldname zugeordnet wurde.</param>
    Private Function FeldTypen_Pruefen(ByVal typ As String, ByVal csvFeld As String) As Boolean
        Try
            For Each lvwCSV As System.Windows.Forms.ListViewItem In Me.LiV_CSV.Items

                ' Matched by column title, so every CSV column with that title has its sample
                ' checked.
                If lvwCSV.Text = csvFeld Then                       'Wenn Name stimmt,
                    Select Case typ
                        Case "date"
                            ' An empty sample value passes for every type.
                            If lvwCSV.SubItems(1).Text <> "" Then
                                ' A date needs at least eight characters and must pass IsDate, so
                                ' "1.1.24" fails on its length.
                                If Not ((lvwCSV.SubItems(1).Text.Length >= 8) AndAlso IsDate(lvwCSV.SubItems(1).Text)) Then
                                    MessageBox.Show("Wert von " & csvFeld & " ist kein Datum.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Return False
                                End If
                            End If
                        Case "double", "integer"
                            If lvwCSV.SubItems(1).Text <> "" Then
                                ' The sample is read as the import reads it, with the decimal
                                ' separator chosen on this page, so "1,234.56" passes under Punkt.
                                Dim Zahl As String = lvwCSV.SubItems(1).Text
                                ' With Komma chosen only the dots are dropped, so "1.234,56"
                                ' becomes "1234,56"; with Punkt commas are dropped and the dot
                                ' becomes a comma.
                                If rad_DezTrennKomma.Checked Then Zahl = Zahl.Replace(".", "") Else Zahl = Zahl.Replace(",", "").Replace(".", ",")
                                If Not IsNumeric(Zahl) Then
                                    MessageBox.Show("Wert von " & csvFeld & " ist keine Zahl.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Return False
                                End If
                            End If
                    End Select ' case 
                End If
            Next
            ' An exception in the loop skips this Return, so the function returns its default
            ' False without a message.
            Return True
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Button: Zurück
    ''' </summary>
    Private Sub but_zurueck2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck2.Click
        TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
    End Sub
    ''' <summary>
    ''' Button: weiter Seite3
    ''' </summary>
    Private Sub but_weiter2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter2.Click
        ' Page three opens only when the mapping and decimal checks pass.
        If Not Seite2_Pruefen() Then Exit Sub
        TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
    End Sub
    ''' <summary>
    ''' Klick: Button Dateiname einsetzen
    ''' </summary>
    Private Sub but_ImportDateiName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ImportDateiName.Click
        Try
            ' Puts only the file name part of the chosen path into the box; exceptions from the
            ' path call are ignored and leave the box unchanged.
            txt_Importdateiname.Text = System.IO.Path.GetFileName(LabelPfadCSV.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Klick: Button Verzeichnis einsetzen
    ''' </summary>
    Private Sub but_ImportVerzeichnis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ImportVerzeichnis.Click
        Try
            ' Fills in the folder of the chosen file; as above, exceptions leave the box
            ' unchanged.
            txt_ImportVerzeichnis.Text = System.IO.Path.GetDirectoryName(LabelPfadCSV.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Klick: Button: Zurück 
    ''' </summary>
    Private Sub but_zurueck3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck3.Click
        TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
    End Sub
    ''' <summary>
    ''' Klick: Button: Fertigstellen
    ''' </summary>
    Private Sub but_fertigstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_fertigstellen.Click
        fertigstellen()
    End Sub
    ''' <summary>
    ''' Klick: Button Fertigstellen
    ''' </summary>
    Private Sub fertigstellen()
        oForm.STEtoTag()
        ' A delete skips validation, so the entry can be deleted even if its fields would now fail
        ' the checks.
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            If Not Validierung() Then Exit Sub
        End If
        ' For a delete, oCE still holds the data loaded in Daten_Laden, including its ID.
        DatenSpeichernInDB()
        ' Result is set only after saving, so an early exit on failed validation leaves it at
        ' Abbruch and keeps the form open.
        Result = Aenderart
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validiert, ob alle Eingaben in den Textboxen den Vorgaben entsprechen. 
    ''' </summary>
    Private Function Validierung() As Boolean
        ' Each Pruefe_Text call returns an empty string when the box passes; any other result ends
        ' the function with its default False.
        Dim oVal As New Validierung1
        With oVal
            .TabCon = TabControl1
            .TabPageNr = 2
            ' Only the name is required (1 to 50 characters); the other boxes may be empty within
            ' 50 or 255 characters.
            If .Pruefe_Text(Me.txt_Bezeichnung, True, 1, 50) <> "" Then Exit Function
            If .Pruefe_Text(Me.txt_Importdateiname, False, 0, 50) <> "" Then Exit Function
            If .Pruefe_Text(Me.txt_ImportVerzeichnis, False, 0, 255) <> "" Then Exit Function
            If .Pruefe_Text(Me.txt_URL, False, 0, 255) <> "" Then Exit Function
            If .Pruefe_Text(Me.txt_UserKW, False, 0, 50) <> "" Then Exit Function
        End With 'oVal
        Return True
    End Function
    ''' <summary>
    ''' Speichert Daten in DB
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then DatenFromFormToObj()
        oCE.DatenSpeichernInDB(Aenderart)
    End Sub
    Private Sub DatenFromFormToObj()
        Try
            With oCE
                ' New entries get a fresh Guid here; all other modes keep the ID given to the
                ' constructor.
                If Aenderart = M_Prog.eAenderArt.Neu Then .ID = Guid.NewGuid Else .ID = Me.ID
                .Art = Art
                .Textencoding = Com_Encoding.Text
                ' Only one separator option is checked, so exactly one of these lines sets the
                ' value.
                If rad_Komma.Checked = True Then Me.v_spaltentrennzeichen = ","
                If rad_Semicolon.Checked = True Then Me.v_spaltentrennzeichen = ";"
                If rad_Tab.Checked = True Then Me.v_spaltentrennzeichen = vbTab
                If rad_sonstiges.Checked = True Then Me.v_spaltentrennzeichen = txt_sonstiges.Text
                .Spaltentrennzeichen = Me.v_spaltentrennzeichen
                If rad_txt1.Checked = True Then Me.v_Texterkennungszeichen = "'"
                If rad_txt2.Checked = True Then Me.v_Texterkennungszeichen = """"
                ' vbNullChar stands for no qualifier, the same value Daten_Laden maps to
                ' rad_txtkein.
                If rad_txtkein.Checked = True Then Me.v_Texterkennungszeichen = vbNullChar
                .Texterkennungszeichen = Me.v_Texterkennungszeichen
                ' Overflows above 255, and the Catch below reports it; fields after this point
                ' keep their old values.
                Me.v_ZeileEinlesenAbZeile = CByte(numiAbZeile.Value)
                .EinlesenAbZeile = Me.v_ZeileEinlesenAbZeile
                Me.v_FeldbezIn1Zeile = chk_FeldbezIn1Zeile.Checked
                .FeldbezIn1Zeile = Me.v_FeldbezIn1Zeile
                '    Me.v_Feldzuordnung----> hier steht die Zuordnungsliste im Format: EigenschaftenName=csvFeldindex|  

                Me.v_Feldzuordnung = ""
                ' Every target row is written, mapped or not, so an unmapped field appears as
                ' "Name=" with an empty index.
                For Each Listviewitem As System.Windows.Forms.ListViewItem In Me.LiV_DB.Items
                    Me.v_Feldzuordnung &= Listviewitem.Tag.ToString & "=" & Listviewitem.SubItems(4).Text & "|"
                Next
                ' Removes the final separator, so "Datum=0|Betrag=3|" becomes "Datum=0|Betrag=3".
                If Me.v_Feldzuordnung.EndsWith("|") Then Me.v_Feldzuordnung = Mid(Me.v_Feldzuordnung, 1, Me.v_Feldzuordnung.Length - 1)
                .Feldzuordnung = Me.v_Feldzuordnung
                Me.v_DecimalKomma = rad_DezTrennKomma.Checked
                .DecimalKomma = Me.v_DecimalKomma
                Me.v_Importdateiname = txt_Importdateiname.Text
                .Importdatei = Me.v_Importdateiname
                Me.v_importverzeichnis = txt_ImportVerzeichnis.Text
                .Importverzeichnis = Me.v_importverzeichnis
                ' Name, URL and user keyword are trimmed, while the file name and folder are
                ' stored as typed.
                Me.v_Bezeichnung = Trim(txt_Bezeichnung.Text)
                .Bezeichnung = Me.v_Bezeichnung
                .Url = Trim(txt_URL.Text)
                .UserKW = Trim(txt_UserKW.Text)
            End With 'oCE
        Catch ex As Exception
            Fehler(ex, "Speichern CSV-ImportEinstellungen")
        End Try
    End Sub

    ''' <summary>
    ''' Klick: abbrechen
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Dim Errortext As String = ""
        ' Both are set to Abbruch, so the caller sees a cancel whatever mode the form was opened
        ' in.
        Result = M_Prog.eAenderArt.Abbruch
        Aenderart = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub


End Class
