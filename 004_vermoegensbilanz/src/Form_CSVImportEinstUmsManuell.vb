''' <summary>
''' Creates, edits or deletes one stored CSV import profile, either for manually entered
''' transactions ("umsatz") or for historical prices ("histkurse"), depending on the Art string
''' passed to the constructor. The constructor fixes the mode and record ID, and Load adapts the
''' captions and visible controls to Art and mode. For edit or delete, Load also fills the controls
''' through Daten_Laden from the settings object oCE. OK runs Ende, which validates the input
''' (except when deleting), copies the controls back into oCE through DatenFromFormToObj and saves;
''' only then does Result receive the mode. The same numeric column controls serve both kinds of
''' profile, under different field names in the stored mapping string.
''' </summary>
Public Class Form_CSVImportEinstUmsManuell
    Dim oForm As New Class_Fenster(Me)
    Dim oCE As New cCSVEinstellungen
    ''' <summary>
    ''' Mode the form runs in, set by the constructor; the cancel button overwrites it with Abbruch.
    ''' </summary>
    Friend Aenderart As M_Prog.eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' Outcome read by the caller: it stays Abbruch unless Ende finishes saving and assigns the
    ''' mode, so closing the window any other way reads as a cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = eAenderArt.Abbruch
    Private Start As Boolean = True
    Dim Spaltentrenner As Char = ControlChars.NullChar
    Dim CsvText As String = ""
    Dim Art As String = ""

    ''' <summary>
    ''' These public v_ fields mirror the values last loaded by Daten_Laden or last written by
    ''' DatenFromFormToObj, so the caller can read the settings after the form has closed.
    ''' </summary>
    Public v_DecimalKomma As Boolean
    Public v_spaltentrennzeichen As Char

    Public v_Texterkennungszeichen As Char
    Public v_ZeileEinlesenAbZeile As Byte = 0
    Public v_FeldbezIn1Zeile As Boolean
    Public v_Importdateiname As String
    Public v_importverzeichnis As String
    Public v_Feldzuordnung As String = ""
    Public v_Textencoding As String = ""
    Public v_Bezeichnung As String = ""
    Public ID As Guid
    ''' <summary>
    ''' InitializeComponent must run first so the controls exist. The ID is kept only for edit and
    ''' delete, because a new record receives a fresh Guid in DatenFromFormToObj.
    ''' </summary>
    Friend Sub New(ByVal aenderart1 As eAenderArt, ByVal id1 As Guid, ByVal Art1 As String)
        Me.InitializeComponent()
        Aenderart = aenderart1
        Art = Art1
        If Not Aenderart = eAenderArt.Neu Then
            ID = id1
        End If
    End Sub

    Private Sub Form_Importeinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first encoding gives new profiles a default; in edit and delete mode
        ' Daten_Laden replaces it right afterwards with the stored text.
        Com_Encoding.SelectedIndex = 0
        Start = False
        If Art = "histkurse" Then
            Me.Text = " CSV-Importeinstellungen - Historische Kurse "
        End If
        If Art = "umsatz" Then
            Me.Text = " CSV-Importeinstellungen - Umsätze manuell "
        End If
        If Aenderart = eAenderArt.Neu Then
            Me.Text &= " | Neuanlage "
        End If
        If Aenderart = eAenderArt.Aendern Then
            Daten_Laden()
            Me.Text &= " | Ändern"
        End If
        ' Delete mode loads the record only for display: every control is locked, the file button
        ' is hidden, and OK then deletes without validation (see Ende).
        If Aenderart = eAenderArt.Loeschen Then
            Daten_Laden()
            Me.Text &= " | Löschen"
            oForm.ControlsSperren(True)
            but_CSVDateiOeffnen.Visible = False
            LabelLoeschfrage.Visible = True
        End If
        ' For historical prices the transaction column controls are reused, as the mapping keys in
        ' Daten_Laden and DatenFromFormToObj show: NumiBuchungsdatum holds the date, NumiValuta
        ' the first price, NumiDatum the high, NumiBetrag the low, NumiWaehrung the closing price
        ' and NumiSonstiges the volume. Controls without a counterpart are hidden.
        If Art = "histkurse" Then
            LabelC1.Text = "Datum"
            LabelC2.Text = "Erster Kurs"
            LabelC3.Text = "Höchster Kurs"
            LabelC4.Text = "Tiefster Kurs"
            LabelC5.Text = "Schlusskurs"
            LabelC11.Text = "Volumen"
            LabelControl14.Visible = False
            LabelControl15.Visible = False
            LabelControl16.Visible = False
            LabelControl11.Visible = False
            LabelControl18.Visible = False
            NumiEmpfaenger.Visible = False
            NumiKonto.Visible = False
            NumiBLZ.Visible = False
            NumiVerwendungszweck.Visible = False
            NumiVorgang.Visible = False
        End If

    End Sub
    Private Sub Daten_Laden()
        ' Reads the stored profile for ID into oCE, then copies it field by field into both the v_
        ' fields and the controls. Errors during the copy are caught below; the read itself sits
        ' outside the Try.
        oCE.DatenLesenAusDB(ID)
        Try
            With oCE
                v_Bezeichnung = .Bezeichnung
                txt_Bezeichnung.Text = v_Bezeichnung
                v_importverzeichnis = .Importverzeichnis
                txt_Importpfad.Text = v_importverzeichnis
                v_Importdateiname = .Importdatei
                txt_Importdatei.Text = v_Importdateiname
                txt_Url.Text = .Url
                txt_UserKW.Text = .UserKW
                v_Texterkennungszeichen = .Texterkennungszeichen
                ' A radio button is selected only for an apostrophe, a double quote or the null
                ' char (no text qualifier). Any other stored char leaves all three buttons as they
                ' were.
                Select Case v_Texterkennungszeichen
                    Case "'"c
                        rad_txt1.Checked = True
                    Case """"c
                        rad_txt2.Checked = True
                    Case ControlChars.NullChar
                        rad_txtkein.Checked = True
                End Select
                v_Textencoding = .Textencoding
                Com_Encoding.Text = v_Textencoding
                v_ZeileEinlesenAbZeile = .EinlesenAbZeile
                numiAbZeile.Value = v_ZeileEinlesenAbZeile
                v_FeldbezIn1Zeile = .FeldbezIn1Zeile
                chk_FeldbezIn1Zeile.Checked = v_FeldbezIn1Zeile
                v_DecimalKomma = .DecimalKomma
                rad_Dec_Komma.Checked = v_DecimalKomma
                Rad_Dec_Punkt.Checked = Not v_DecimalKomma
                v_spaltentrennzeichen = .Spaltentrennzeichen
                ' Comma, semicolon and tab have their own radio buttons; any other separator is
                ' selected as "sonstiges" and shown in txt_sonstiges.
                Select Case v_spaltentrennzeichen
                    Case ","c
                        rad_Komma.Checked = True
                    Case ";"c
                        rad_Semicolon.Checked = True
                    Case ControlChars.Tab
                        rad_Tab.Checked = True
                    Case Else
                        rad_sonstiges.Checked = True
                        txt_sonstiges.Text = v_spaltentrennzeichen
                End Select
                v_Feldzuordnung = .Feldzuordnung
                ' The mapping is stored as name=index pairs joined by '|', e.g.
                ' "dat_Buchungsdatum=0|dat_Valuta=|wae_Betrag=3". The indexes are zero-based
                ' column positions, and an empty value means the column is unassigned.
                Dim Feldzuordnung() As String = v_Feldzuordnung.Split("|"c)
                Dim FeldNamWert() As String
                Dim FeldName As String
                If Art = "umsatz" Then
                    Dim i As Integer
                    For i = 0 To Feldzuordnung.Length - 1
                        ' Each stored index is shown one higher, so the controls count columns
                        ' from 1 and 0 means unassigned. For example, "wae_Betrag=3" sets
                        ' NumiBetrag to 4, while "dat_Valuta=" fails IsNumeric and gives 0.
                        ' Unknown names are ignored, and a pair without '=' makes FeldNamWert(1)
                        ' throw, which ends the loop in the Catch below.
                        FeldNamWert = Feldzuordnung(i).Split("="c)
                        FeldName = FeldNamWert(0)
                        Select Case FeldName
                            Case "dat_Buchungsdatum"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiBuchungsdatum.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiBuchungsdatum.Value = 0
                                End If
                            Case "dat_Valuta"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiValuta.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiValuta.Value = 0
                                End If
                            Case "dat_Datum"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiDatum.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiDatum.Value = 0
                                End If
                            Case "wae_Betrag"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiBetrag.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiBetrag.Value = 0
                                End If
                            Case "txt_waehrung"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiWaehrung.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiWaehrung.Value = 0
                                End If
                            Case "txt_BeguenstigterAuftraggeber"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiEmpfaenger.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiEmpfaenger.Value = 0
                                End If
                            Case "txt_Konto"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiKonto.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiKonto.Value = 0
                                End If
                            Case "txt_BLZ"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiBLZ.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiBLZ.Value = 0
                                End If
                            Case "txt_Verwendungszweck"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiVerwendungszweck.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiVerwendungszweck.Value = 0
                                End If
                            Case "txt_Vorgang"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiVorgang.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiVorgang.Value = 0
                                End If
                            Case "txt_Sonstiges"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiSonstiges.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiSonstiges.Value = 0
                                End If
                        End Select
                    Next
                End If
                If Art = "histkurse" Then
                    Dim i As Integer
                    For i = 0 To Feldzuordnung.Length - 1
                        ' Same decoding as for transactions, but the price field names map onto
                        ' the reused transaction controls, e.g. "dbl_Schluss=4" sets NumiWaehrung
                        ' to 5.
                        FeldNamWert = Feldzuordnung(i).Split("="c)
                        FeldName = FeldNamWert(0)
                        Select Case FeldName
                            Case "dat_Datum"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiBuchungsdatum.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiBuchungsdatum.Value = 0
                                End If
                            Case "dbl_Erster"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiValuta.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiValuta.Value = 0
                                End If
                            Case "dbl_Hoch"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiDatum.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiDatum.Value = 0
                                End If
                            Case "dbl_Tief"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiBetrag.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiBetrag.Value = 0
                                End If
                            Case "dbl_Schluss"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiWaehrung.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiWaehrung.Value = 0
                                End If
                            Case "lon_Anzahl"
                                If IsNumeric(FeldNamWert(1)) Then
                                    NumiSonstiges.Value = CInt(FeldNamWert(1)) + 1
                                Else
                                    NumiSonstiges.Value = 0
                                End If
                        End Select
                    Next

                End If
            End With
        Catch ex As Exception
            ' The error is passed to Class_Fehler.Fehler together with its location. Controls
            ' filled before the failure keep their new values, and the rest keep what they had.
            Class_Fehler.Fehler(ex, "Form CSVImportUmsManuell > Daten_Laden")
        End Try
    End Sub

    Private Sub rad_sonstiges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_sonstiges.CheckedChanged
        ' The free separator text can be edited only while its radio button is checked.
        txt_sonstiges.ReadOnly = Not rad_sonstiges.Checked
    End Sub
    Private Sub but_CSVDateiOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_CSVDateiOeffnen.Click
        ' Lets the user pick a CSV or text file, starting from the stored folder and file name,
        ' and opens it in Notepad to inspect its layout. The chosen file is not copied back into
        ' the path fields.
        Dim FileDia As New OpenFileDialog
        Dim textdatei As String
        FileDia.Filter = "CSV-/Text-Dateien (*.csv;*.txt;)|*.csv;*.txt"
        If Not txt_Importpfad.Text = "" Then FileDia.InitialDirectory = txt_Importpfad.Text
        If Not txt_Importdatei.Text = "" Then FileDia.FileName = txt_Importdatei.Text

        If FileDia.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            textdatei = FileDia.FileName

        Else : Exit Sub
        End If
        Try
            ' The path is wrapped in double quotes so that a name containing spaces reaches
            ' Notepad as a single argument.
            Shell("notepad.exe """ & textdatei & """", AppWinStyle.NormalFocus)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "CSVImportEinstUmsManuell > but_CSVDateiOeffnen_click")
        End Try
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub
    Private Sub Ende()
        ' oForm.STEtoTag runs before validation and saving in every mode, including delete.
        oForm.STEtoTag()
        ' Deletion skips validation. A failed check returns without saving or closing, so the user
        ' can correct the input and press OK again.
        If Not Aenderart = eAenderArt.Loeschen Then
            If Not Validierung() Then Exit Sub
        End If
        Me.DatenSpeichernInDB()
        ' Result is assigned only after saving, so the caller sees the mode only when this path
        ' has run to the end.
        Result = Aenderart
        Me.Close()
    End Sub
    ''' <summary>
    ''' The function returns False by default: each failing check leaves through Exit Function
    ''' before Validierung = True is reached. A non-empty string from Pruefe_Text counts as a
    ''' failure. The checks run in order, so only the first failing one is reported.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim oValidierung As New Validierung1
        oValidierung.TabPageNr = 0
        If Not oValidierung.Pruefe_Text(txt_Importdatei, False, 0, 50) = "" Then
            Exit Function
        End If


        If Not oValidierung.Pruefe_Text(txt_Importpfad, False, 0, 255) = "" Then
            Exit Function
        End If
        If Not oValidierung.Pruefe_Text(txt_Bezeichnung, True, 1, 50) = "" Then
            Exit Function
        End If
        If Not oValidierung.Pruefe_Text(txt_Url, False, 1, 255) = "" Then
            Exit Function
        End If
        If Not oValidierung.Pruefe_Text(txt_UserKW, False, 1, 50) = "" Then
            Exit Function
        End If
        If rad_Dec_Komma.Checked = False And Rad_Dec_Punkt.Checked = False Then
            Class_Fehler.Validierungsfehler(rad_Dec_Komma, 1, "Dezimaltrennzeichen", "Bitte wählen Sie das Dezimaltrennzeichen (z.B. in der Betragsangabe)")
            Exit Function
        End If
        ' Transactions require at least the amount and date columns. Here the date is NumiDatum,
        ' not NumiBuchungsdatum, and a value of 0 means unassigned.
        If Art = "umsatz" Then
            If NumiBetrag.Value = 0 Then
                Class_Fehler.Validierungsfehler(NumiBetrag, 1, "Betrag", "Bitte wählen Sie die lfd. Nr. der Spalte, in der sich der Betrag befindet.")
                Exit Function
            End If

            If NumiDatum.Value = 0 Then
                Class_Fehler.Validierungsfehler(NumiDatum, 1, "Datum", "Bitte wählen Sie die lfd. Nr. der Spalte, in der sich das Datum befindet.")
                Exit Function
            End If
        End If
        ' Prices require the date, held in NumiBuchungsdatum, and the closing price, held in
        ' NumiWaehrung because the controls are reused.
        If Art = "histkurse" Then
            If NumiBuchungsdatum.Value = 0 Then
                Class_Fehler.Validierungsfehler(NumiBuchungsdatum, 1, "Datum", "Bitte wählen Sie die lfd. Nr. der Spalte, in der sich das Datum befindet.")
                Exit Function
            End If

            If NumiWaehrung.Value = 0 Then
                Class_Fehler.Validierungsfehler(NumiWaehrung, 1, "Schlusskurs", "Bitte wählen Sie die lfd. Nr. der Spalte, in der sich der Schlusskurs / Kurs befindet.")
                Exit Function
            End If
        End If
        oValidierung = Nothing

        Validierung = True
    End Function
    Private Sub DatenSpeichernInDB()
        ' In delete mode the controls are not copied, so oCE still holds what Daten_Laden read,
        ' including the ID. Only the mode passed to oCE.DatenSpeichernInDB marks the operation as
        ' a deletion.
        If Not Aenderart = eAenderArt.Loeschen Then DatenFromFormToObj()
        oCE.DatenSpeichernInDB(Me.Aenderart)
    End Sub
    Private Sub DatenFromFormToObj()
        Try
            With oCE
                If Aenderart = eAenderArt.Neu Then
                    ' A new profile gets a fresh Guid here; an edit keeps the ID passed to the
                    ' constructor, so the existing record is the one written.
                    .ID = Guid.NewGuid
                Else
                    .ID = Me.ID
                End If
                .Art = Art

                v_Bezeichnung = Trim(txt_Bezeichnung.Text)
                .Bezeichnung = v_Bezeichnung

                v_importverzeichnis = txt_Importpfad.Text
                .Importverzeichnis = v_importverzeichnis
                v_Importdateiname = txt_Importdatei.Text
                .Importdatei = v_Importdateiname

                .Url = txt_Url.Text
                .UserKW = txt_UserKW.Text
                ' Select Case True picks the first radio button whose Checked is True. If none is
                ' checked, v_Texterkennungszeichen keeps its earlier value.
                Dim Auswahl1 As Boolean = True
                Select Case Auswahl1
                    Case rad_txt1.Checked
                        v_Texterkennungszeichen = "'"c
                    Case rad_txt2.Checked
                        v_Texterkennungszeichen = """"c
                    Case rad_txtkein.Checked
                        v_Texterkennungszeichen = ControlChars.NullChar
                End Select
                .Texterkennungszeichen = v_Texterkennungszeichen

                v_Textencoding = Com_Encoding.Text
                .Textencoding = v_Textencoding

                ' The control value is narrowed into a Byte field, so the stored start line lies
                ' between 0 and 255.
                v_ZeileEinlesenAbZeile = numiAbZeile.Value
                .EinlesenAbZeile = v_ZeileEinlesenAbZeile

                v_FeldbezIn1Zeile = chk_FeldbezIn1Zeile.Checked
                .FeldbezIn1Zeile = v_FeldbezIn1Zeile

                ' Only the comma choice is stored; a decimal point is implied whenever that button
                ' is unchecked.
                v_DecimalKomma = rad_Dec_Komma.Checked
                .DecimalKomma = v_DecimalKomma

                ' Same first-match pattern as for the text qualifier; with no button checked, the
                ' previous separator stays.
                Dim Auswahl2 As Boolean = True
                Select Case Auswahl2
                    Case rad_Komma.Checked
                        v_spaltentrennzeichen = ","c
                    Case rad_Semicolon.Checked
                        v_spaltentrennzeichen = ";"c
                    Case rad_Tab.Checked
                        v_spaltentrennzeichen = ControlChars.Tab
                    Case rad_sonstiges.Checked
                        ' Assigning the String to a Char keeps only the first character of
                        ' txt_sonstiges.
                        v_spaltentrennzeichen = txt_sonstiges.Text
                End Select
                .Spaltentrennzeichen = v_spaltentrennzeichen
                ' Every field name is written even when unassigned, and each control value is
                ' lowered by one back to a zero-based index. For example, NumiBuchungsdatum 1 and
                ' NumiValuta 0 give "dat_Buchungsdatum=0|dat_Valuta=|...". Daten_Laden reverses
                ' this encoding.
                If Art = "umsatz" Then
                    v_Feldzuordnung = ""
                    v_Feldzuordnung = v_Feldzuordnung & "dat_Buchungsdatum="
                    If NumiBuchungsdatum.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiBuchungsdatum.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "dat_Valuta="
                    If NumiValuta.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiValuta.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "dat_Datum="
                    If NumiDatum.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiDatum.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "wae_Betrag="
                    If NumiBetrag.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiBetrag.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_waehrung="
                    If NumiWaehrung.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiWaehrung.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_BeguenstigterAuftraggeber="
                    If NumiEmpfaenger.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiEmpfaenger.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_Konto="
                    If NumiKonto.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiKonto.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_BLZ="
                    If NumiBLZ.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiBLZ.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_Verwendungszweck="
                    If NumiVerwendungszweck.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiVerwendungszweck.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_Vorgang="
                    If NumiVorgang.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiVorgang.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "txt_Sonstiges="
                    If NumiSonstiges.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiSonstiges.Value - 1).ToString
                End If

                ' The price mapping writes its own names from the same controls, e.g. NumiWaehrung
                ' 5 becomes "dbl_Schluss=4" and NumiSonstiges 0 becomes "lon_Anzahl=".
                If Art = "histkurse" Then
                    v_Feldzuordnung = ""
                    v_Feldzuordnung = v_Feldzuordnung & "dat_Datum="
                    If NumiBuchungsdatum.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiBuchungsdatum.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "dbl_Erster="
                    If NumiValuta.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiValuta.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "dbl_Hoch="
                    If NumiDatum.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiDatum.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "dbl_Tief="
                    If NumiBetrag.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiBetrag.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "dbl_Schluss="
                    If NumiWaehrung.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiWaehrung.Value - 1).ToString
                    v_Feldzuordnung = v_Feldzuordnung & "|"
                    v_Feldzuordnung = v_Feldzuordnung & "lon_Anzahl="
                    If NumiSonstiges.Value > 0 Then v_Feldzuordnung = v_Feldzuordnung & (NumiSonstiges.Value - 1).ToString
                End If
                ' For any Art other than the two known values, v_Feldzuordnung keeps whatever it
                ' held before and is stored unchanged.
                .Feldzuordnung = v_Feldzuordnung
            End With
        Catch ex As Exception
            ' The error is reported here, but Ende still continues: oCE is saved with the values
            ' it had received before the failure.
            Class_Fehler.Fehler(ex, "Speichern CSV-ImportEinstellungen")
        End Try

    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Dim Lesezeilen As String = ""
        ' Both fields are set to Abbruch, so the caller sees a cancel regardless of the mode the
        ' form was opened in; nothing is saved.
        Result = eAenderArt.Abbruch
        Aenderart = eAenderArt.Abbruch
        Me.Close()
    End Sub
End Class
