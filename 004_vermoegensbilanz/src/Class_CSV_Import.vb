' Imports a CSV file either as account transactions into the Umsaetze table or as historical
' prices into the Kurse table, driven by the stored settings in oCSVImportDaten (encoding, quote
' character, column separator, start line, field mapping, decimal style). An Init_ method records
' the import kind and target IDs, hands this instance to Form_CSVDateiImport and copies the form's
' Result afterwards. CSV_Einlesen_* picks the encoding through Textencoding, reads the whole file
' into CSVText, removes quote characters and calls CSV_to_DataTable_*, which builds rows in DT
' through MyCT. Transactions are saved only after confirmation in a preview dialog; prices are
' matched by date against stored rows for the security, then updated or added and saved directly.
' CSVText, DT and MyCT are shared between these steps, so the table-filling functions only work
' after the file text has been read.
Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.OracleClient
Imports System.Data


Public Class Class_CSV_Import


    ''' <summary>
    ''' Import kind, set by the matching Init_ method before the form is opened.
    ''' </summary>
    Public Enum eCSVImp As Byte
        ''' <summary>Bei diesem Wert ist keine Importart zugewiesen</summary>
        unbelegt = 0                    '00 = unbelegt
        ''' <summary>CSV Import von Giro- bzw. Kreditkartenkonto</summary>
        GirokontoUmsaetze = 1           '01 = Girokonto Umsätze
        WPHistKurse = 2                 '02 = WP-Historische-Kurse
    End Enum

    Public CSVImp_Art As eCSVImp = Class_CSV_Import.eCSVImp.unbelegt

    ''' <summary>
    ''' Stays Abbruch unless an Init_ method copies a different value back from the import form.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    ''' <summary>
    ''' Settings object; Init_GirokontoUmsaetze loads it from the database, while Init_WPHistKurse
    ''' leaves its contents as they are.
    ''' </summary>
    Public oCSVImportDaten As New cCSVEinstellungen
    Public IDEinstellung As Guid
    Private IDKonto As Guid
    Private IDWP As Guid

    Private enc As Encoding
    Private CSVText As String
    Private DT As DataTable
    Private MyCT As Class_DBTabelle

    ''' <summary>
    ''' Counters for the price import only: reset at the start of CSV_to_DataTable_WPHistKurse, and
    ''' reset again to zero when it fails.
    ''' </summary>
    Public AnzAktualisiert As Integer = 0
    Public AnzNeu As Integer = 0


    ''' <summary>
    ''' Records the account that receives the transactions and the chosen settings record, then runs
    ''' the import form modally with this instance.
    ''' </summary>
    Public Sub Init_GirokontoUmsaetze(ByVal iDEinst As Guid, ByVal IDKonto1 As Guid)

        CSVImp_Art = eCSVImp.GirokontoUmsaetze
        IDEinstellung = iDEinst
        IDKonto = IDKonto1
        oCSVImportDaten.DatenLesenAusDB(iDEinst)

        Dim f As New Form_CSVDateiImport
        f.Aufruf(Me, "")
        Result = f.Result
        f.Close()
        f.Dispose()

    End Sub


    ''' <summary>
    ''' Same flow as the account import, but passes the ISIN to the form and does not reload
    ''' oCSVImportDaten.
    ''' </summary>
    Sub Init_WPHistKurse(ByVal iDWP1 As Guid, ByVal ISIN As String)

        CSVImp_Art = eCSVImp.WPHistKurse
        IDWP = iDWP1


        Dim f As New Form_CSVDateiImport
        f.Aufruf(Me, ISIN)
        Result = f.Result
        f.Close()
        f.Dispose()


    End Sub

    ''' <summary>
    ''' Importiert eine CSV-Datei in die DB
    ''' </summary>
    Public Function CSV_Einlesen_GirokontoUmsaetze(ByVal CSVPfadDatei As String) As Boolean

        ' Must run before reading, because enc is only set here and the read below uses it.
        Textencoding() 'Encoding auswählen

        '*** Datei einlesen
        Try
            CSVText = My.Computer.FileSystem.ReadAllText(CSVPfadDatei, enc)
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Return False
        End Try

        '*** Datatable aus CSV füllen
        '***********************************
        Try

            '*** importierte Spalten holen und bereinigen Datatable zu befüllen
            '***********************************
            Select Case oCSVImportDaten.Texterkennungszeichen
                ' Every quote character is removed from the whole text before splitting, so
                ' quoting is not interpreted beyond this.
                Case """"
                    CSVText = CSVText.Replace(Chr(34), "")
                Case "'"
                    CSVText = CSVText.Replace(Chr(39), "")
            End Select

            If Not CSV_to_DataTable_GiroUms() Then
                Return False
            End If

            '*** Check, ob Umsätze bereits vorhanden sind
            '********************************************
            Dim dat_Anfang, dat_Ende As Date
            dat_Anfang = Date.MinValue
            dat_Ende = Date.MinValue
            ' This local Result hides the class field of the same name inside this function.
            Dim Result As Object
            Dim txt_Info As String = ""

            ' Earliest date in the rows to be imported, compared below with the latest date
            ' already stored for this account.
            Result = DT.Compute("min(dat_Datum)", "")
            If IsDate(Result) Then dat_Anfang = CDate(Result)

            ' Embeds the account GUID as a literal in the query text and reads the latest stored
            ' transaction date.
            Result = Class_DBCmd.DB_Scalar("SELECT max(dat_Datum) FROM Umsaetze WHERE id__idKonto={Guid {" & IDKonto.ToString & "}}", oDB.Conn)
            If IsDate(Result) Then dat_Ende = CDate(Result)

            ' The warning needs both dates; with no stored transactions or no dated import rows,
            ' dat_Ende or dat_Anfang stays at MinValue and no text is built. Example: import
            ' starts 03.01., last stored 10.01. gives a warning; import starting 10.01. or later
            ' does not.
            If dat_Anfang > Date.MinValue And dat_Ende > Date.MinValue Then
                If dat_Anfang < dat_Ende Then
                    txt_Info = "Der erste Umsatz des Imports (" & dat_Anfang.ToShortDateString & ")" & vbCrLf & _
                    "liegt VOR dem letzten bereits importierten Umsatz (" & dat_Ende.ToShortDateString & ")" & Chr(46) & vbCrLf & vbCrLf & _
                    "Bitte kontrollieren Sie den Import nocheinmal hinsichtlich ggf. bereits importierter Daten und dem Konto."

                End If
            End If


            ' Preview of the filled DT together with the optional warning; nothing is written
            ' until this dialog reports OK.
            Dim f1 As New Form_Umsaetze1(DT, txt_Info)
            f1.Text = " Import-Umsätze"
            f1.ShowDialog()
            Application.DoEvents()

            If f1.Result = M_Prog.eAenderArt.OK Then
                Me.MyCT.Daten_Speichern_in_DB()
                CType(f1, Form).Close()
                f1.Dispose()
                Return True
            Else
                CType(f1, Form).Close()
                f1.Dispose()
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "CSV_Einlesen")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Fügt Daten dem Import-DT hinzu
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Function CSV_to_DataTable_GiroUms() As Boolean

        ' Loads only the Umsaetze schema, so DT starts empty and every row it ends up holding
        ' comes from the CSV.
        MyCT = New Class_DBTabelle("Umsaetze", oDB.Conn)
        MyCT.DT_aus_DB_fuellen_NurSchema()
        DT = MyCT.Get_DT


        Try

            '*** Feldzuweisung ermitteln
            '********************************************************
            Dim l As New List(Of Daten.StringZahl)
            ' Mapping has the form "Field=Column|Field=Column"; for
            ' "dat_Datum=0|wae_Betrag=3|txt_BLZ=" the list holds (dat_Datum,0) and (wae_Betrag,3),
            ' because entries with a non-numeric column are skipped. An entry without "=" raises
            ' an exception here, which the Catch below reports.
            Dim array_Feldzuordnung1() As String = oCSVImportDaten.Feldzuordnung.Split("|"c)
            Dim array_Feldzuordnung2() As String
            For i1 As Integer = 0 To array_Feldzuordnung1.Length - 1
                array_Feldzuordnung2 = array_Feldzuordnung1(i1).Split("="c)
                If IsNumeric(array_Feldzuordnung2(1)) Then
                    l.Add(New Daten.StringZahl(array_Feldzuordnung2(0), array_Feldzuordnung2(1)))
                End If
            Next

            '*** Array befüllen
            Dim array_CSVText() As String = CSVText.Split(Chr(10))
            Dim array_Inhalt() As String
            ' Counts lines from 1, reading line i from index i-1; with EinlesenAbZeile=1 and a
            ' header line, i starts at 2 and the header is skipped.
            For i As Integer = oCSVImportDaten.EinlesenAbZeile + IIf(oCSVImportDaten.FeldbezIn1Zeile, 1, 0) To array_CSVText.Length

                Dim dr As DataRow = MyCT.Get_NeueDataRow

                array_Inhalt = array_CSVText(i - 1).Split(CChar(oCSVImportDaten.Spaltentrennzeichen))
                ' Blank lines, such as the one left after a final line feed, yield fewer than two
                ' fields and are ignored.
                If array_Inhalt.Length < 2 Then Continue For

                '*** Felder übertragen
                '------------------------
                Dim Spaltenfeld As String
                Dim Spaltenverweiß As Integer
                For i2 As Integer = 0 To l.Count - 1
                    Spaltenverweiß = CInt(l.Item(i2).Zahl)
                    Spaltenfeld = l.Item(i2).Zeichenkette

                    Select Case Spaltenfeld
                        ' An empty field name (e.g. "=2") is treated as a bad mapping and stops
                        ' the whole import.
                        Case ""
                            Class_Fehler.Fehler("Class_KontoUmsatzImport > CSV_To_DataTable > Vermutich Falsche Feldbezeichnung in Tabelle Umsatz: " & array_Inhalt(Spaltenverweiß))
                            Return False
                        Case "wae_Betrag"
                            ' Column indexes beyond the fields of a line, and values CDate cannot
                            ' convert, throw and end the import through the Catch below.
                            dr.Item(Spaltenfeld) = StringToBetrag(array_Inhalt(Spaltenverweiß), oCSVImportDaten.DecimalKomma)
                        Case "dat_Buchungsdatum", "dat_Valuta", "dat_Datum"
                            dr.Item(Spaltenfeld) = CDate(array_Inhalt(Spaltenverweiß))
                        Case "txt_Verwendungszweck"
                            ' Text values are cut with Left to fixed maximum lengths per field.
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 110)
                        Case "txt_waehrung"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 5)
                        Case "txt_Vorgang"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 30)
                        Case "txt_Verwendungszweck"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 110)
                        Case "txt_Sonstiges"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 110)
                        Case "txt_BeguenstigterAuftraggeber"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 60)
                        Case "txt_BLZ"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 8)
                        Case "txt_Konto"
                            dr.Item(Spaltenfeld) = Microsoft.VisualBasic.Left(array_Inhalt(Spaltenverweiß), 10)
                    End Select
                Next

                ' Each imported row gets a new ID, so rows already stored are not recognised here;
                ' the date warning in the caller is the only check for overlap.
                dr.Item("ID") = Guid.NewGuid
                dr.Item("id__IDKonto") = Me.IDKonto

                ' Rows without an amount or date are dropped, which happens whenever the mapping
                ' lacks these fields.
                If dr.Item("wae_Betrag") Is DBNull.Value Then Continue For
                If dr.Item("dat_Datum") Is DBNull.Value Then Continue For

                MyCT.NeueZeile_zu_DT_Hinzufuegen(dr)

            Next

        Catch ex As Exception
            MessageBox.Show("Fehler beim Import aus CSV-Datei aufgetreten." & vbCrLf & "Möglicherweise verwenden Sie eine falsche CSV-Datei oder Importeinstellung.", "Importfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Class_Fehler.Fehler(ex, "class_Kontoumsatzimport > CSV_to_DataTable")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Normalises the amount to a comma-decimal string before CDbl, which parses it under the
    ''' current culture. With jnKomma "1.234,56" becomes "1234,56"; without it "1,234.56" becomes
    ''' "1234.56" and then "1234,56". Text that is not numeric afterwards gives 0 rather than an
    ''' error.
    ''' </summary>
    Private Function StringToBetrag(ByVal s As String, ByVal jnKomma As Boolean) As Double
        If jnKomma Then
            s = s.Replace(".", "")
            If IsNumeric(s) Then
                Return CDbl(s)
            Else
                Return 0
            End If
        ElseIf Not jnKomma Then
            s = s.Replace(",", "")
            s = s.Replace(".", ",")
            If IsNumeric(s) Then
                Return CDbl(s)
            Else
                Return 0
            End If
        End If

    End Function


    ''' <summary>
    ''' Importiert eine CSV-Datei in die DB
    ''' </summary>
    Public Function CSV_Einlesen_WPHistKurse(ByVal CSVPfadDatei As String) As Boolean

        Textencoding() 'Encoding auswählen

        '*** Datei einlesen
        Try
            ' Trimming drops leading and trailing blank lines, so no empty line is left at the end
            ' after splitting.
            CSVText = My.Computer.FileSystem.ReadAllText(CSVPfadDatei, enc)
            CSVText = Trim(CSVText)
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Return False
        End Try

        '*** Datatable aus CSV füllen
        '***********************************
        Try

            '*** importierte Spalten holen und bereinigen Datatable zu befüllen
            '***********************************
            Select Case oCSVImportDaten.Texterkennungszeichen
                Case """"
                    CSVText = CSVText.Replace(Chr(34), "")
                Case "'"
                    CSVText = CSVText.Replace(Chr(39), "")
            End Select

            If Not CSV_to_DataTable_WPHistKurse() Then
                Return False
            End If

            Dim txt_Info As String = ""

            ' Price rows are saved without a preview, unlike the transaction import.
            MyCT.Daten_Speichern_in_DB()
            Return True

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "CSV_Einlesen_WPHistKurse")
            Return False

        End Try

    End Function


    ''' <summary>
    ''' Fügt Daten dem Import-DT hinzu
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Function CSV_to_DataTable_WPHistKurse() As Boolean

        ' Progress dialog showing the line position and the running counts; each exit path closes
        ' it.
        Dim f As New Form_Fortschrittsdialog
        f.Aufruf("Kurse werden importiert")


        '*** DT bereitstellen
        MyCT = New Class_DBTabelle("Kurse", oDB.Conn)
        ' Loads the stored prices of this security only, so the date lookup below matches within
        ' that security.
        MyCT.DT_aus_DB_fuellen("SELECT * FROM Kurse WHERE ID__IDWP={Guid {" & Me.IDWP.ToString & "}}", False)
        DT = MyCT.Get_DT()

        Dim first As Boolean = True


        Try

            '*** Feldzuweisung ermitteln
            '********************************************************
            Dim l As New List(Of Daten.StringZahl)
            Dim array_Feldzuordnung1() As String = oCSVImportDaten.Feldzuordnung.Split("|"c)
            Dim array_Feldzuordnung2() As String
            For i1 As Integer = 0 To array_Feldzuordnung1.Length - 1
                array_Feldzuordnung2 = array_Feldzuordnung1(i1).Split("="c)
                If IsNumeric(array_Feldzuordnung2(1)) Then
                    l.Add(New Daten.StringZahl(array_Feldzuordnung2(0), array_Feldzuordnung2(1)))
                End If
            Next

            Me.AnzAktualisiert = 0
            Me.AnzNeu = 0

            '*** Array befüllen
            Dim array_CSVText() As String = CSVText.Split(Chr(10))
            Dim array_Inhalt() As String

            f.ProgressBar1.Minimum = 0
            ' Maximum equals the line count, and i never exceeds it, so setting Value to i stays
            ' within range.
            f.ProgressBar1.Maximum = array_CSVText.Length

            For i As Integer = oCSVImportDaten.EinlesenAbZeile + IIf(oCSVImportDaten.FeldbezIn1Zeile, 1, 0) To array_CSVText.Length

                f.TextErgaenzen("Neu: " & Me.AnzNeu.ToString & "     Aktualisiert: " & Me.AnzAktualisiert.ToString)
                f.ProgressBar1.Value = i
                array_Inhalt = array_CSVText(i - 1).Split(CChar(oCSVImportDaten.Spaltentrennzeichen))
                If array_Inhalt.Length < 2 Then Continue For

                ' Matching always uses column 0 as the date, whatever the mapping says; a line
                ' whose first field is not a date throws and stops the whole import.
                Dim dr() As DataRow = DT.Select("dat_Datum=" & Service.DatumInSQL(CDate(array_Inhalt(0))), "")
                Dim dr2 As DataRow
                ' first marks whether dr2 is a new row; an existing row is edited in place, so its
                ' mapped fields are overwritten by the CSV values.
                If dr.Length > 0 Then
                    dr2 = dr(0)
                    first = False
                Else
                    dr2 = MyCT.Get_NeueDataRow
                    first = True
                End If

                '*** Felder übertragen
                '------------------------
                Dim Spaltenfeld As String
                Dim Spaltenverweiß As Integer

                For i2 As Integer = 0 To l.Count - 1

                    Spaltenverweiß = CInt(l.Item(i2).Zahl)
                    Spaltenfeld = l.Item(i2).Zeichenkette

                    Select Case Spaltenfeld
                        ' Stops the import when a mapping entry has no field name, as in the
                        ' transaction import.
                        Case ""
                            Class_Fehler.Fehler("Class_KontoUmsatzImport > CSV_To_DataTable > Vermutich Falsche Feldbezeichnung in Tabelle Umsatz: " & array_Inhalt(Spaltenverweiß))
                            f.Close()
                            Return False
                        Case "dbl_Erster", "dbl_Schluss", "dbl_Hoch", "dbl_Tief"
                            ' All four price columns use the same decimal handling as the amounts
                            ' in the transaction import.
                            dr2.Item(Spaltenfeld) = StringToBetrag(array_Inhalt(Spaltenverweiß), oCSVImportDaten.DecimalKomma)
                        Case "dat_Datum"
                            dr2.Item(Spaltenfeld) = CDate(array_Inhalt(Spaltenverweiß))
                        Case "lon_Anzahl"
                            dr2.Item(Spaltenfeld) = CLng(array_Inhalt(Spaltenverweiß))
                    End Select
                Next

                dr2.Item("id__IDWP") = Me.IDWP  'idWP

                ' Only rows with a date and a closing price are counted; only new ones among them
                ' are added to DT. An existing row is counted as updated even if its values did
                ' not change.
                If Not dr2.Item("dat_Datum") Is DBNull.Value Then
                    If Not dr2.Item("dbl_Schluss") Is DBNull.Value Then
                        If first Then MyCT.NeueZeile_zu_DT_Hinzufuegen(dr2)
                        If first Then Me.AnzNeu += 1 Else Me.AnzAktualisiert += 1
                    End If

                End If

            Next

            f.Close()
            Application.DoEvents()
            Return True

        Catch ex As Exception
            f.Close()
            MessageBox.Show("Fehler beim Import aus CSV-Datei aufgetreten." & vbCrLf & "Möglicherweise verwenden Sie eine falsche CSV-Datei oder Importeinstellung.", "Importfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Class_Fehler.Fehler(ex, "class_Kontoumsatzimport > CSV_to_DataTable_WPHistKurse")
            Me.AnzNeu = 0
            Me.AnzAktualisiert = 0
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Maps the settings' encoding name to an Encoding; unknown or empty names fall back to the
    ''' system default.
    ''' </summary>
    Private Sub Textencoding()

        Select Case oCSVImportDaten.Textencoding
            Case "ASCII"
                enc = Encoding.ASCII
            Case "Windows-Default"
                enc = Encoding.Default
            Case "UTF-7"
                enc = Encoding.UTF7
            Case "UTF-8"
                enc = Encoding.UTF8
            Case "UTF-16"
                enc = Encoding.Unicode
            Case "UTF-16 Big Endian"
                enc = Encoding.BigEndianUnicode
            Case "OEM Multilingual Latin 1 (DOS)"
                ' The code-page numbers below correspond to the encoding names in their Case
                ' labels.
                enc = Encoding.GetEncoding(850)
            Case "ANSI Latin-1"
                enc = Encoding.GetEncoding(1252)
            Case "ISO 8859-1 Latin-1"
                enc = Encoding.GetEncoding(28591)
            Case "ISO 8859-15 Latin-9"
                enc = Encoding.GetEncoding(28605)
            Case "ANSI Mitteleuropa"
                enc = Encoding.GetEncoding(1250)
            Case Else
                enc = Encoding.Default
        End Select

    End Sub

End Class
