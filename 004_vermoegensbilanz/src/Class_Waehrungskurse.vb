Imports System.IO
Imports System.Xml
Imports System.Net

''' <summary>
''' Loads, imports and stores currency exchange rates, and downloads Xetra security prices and looks
''' them up. A currency import is driven by WKurseDerLetzten90Tage. XML_Download_lesen downloads the
''' feed into the temp folder, reads each element that has attributes and passes the matching ones
''' to WaehrungSetzen, which collects rows in otWKurse1. WKurse_Updaten then replaces the stored
''' rows in the covered date range, but only if no error flag was set. The Fehler flag and the
''' ISONum of the last matched currency carry state between these steps, so they must run in this
''' order on one instance. Class_XetraKursDownloadAndImport downloads a ZIP, unpacks it, loads the
''' extracted XML into DTXetraKurse, and GibMirKurs then picks one row per ISIN and currency from
''' that table.
''' </summary>
Public Class Class_Waehrungskurse

    Private otWKurse1 As Class_DBTabelle
    Private otWKurse2 As Class_DBTabelle
    Private otLaender As Class_DBTabelleZumAnzeigen

    Private ISONum As Integer = 0
    Dim DRS() As DataRow

    Private Waehrungskuerzel As String = ""

    Private Fehler As Boolean = False
    Private fw As Form_warten
    Private DGV As DataGridView


#Region "einzelnen Kurs individuell einfügen"
    ''' <summary>
    ''' Returns every stored rate of one currency, identified by its ISO numeric code, newest date
    ''' first, with the currency code from Laender joined in. A code of 0 yields Nothing instead of
    ''' a table. Being Shared, it uses none of the instance's import state.
    ''' </summary>
    Public Shared Function WKurse_laden(ByVal int_waehrung As Integer) As DataTable


        If int_waehrung = 0 Then Return Nothing


        Dim OTWkurse As Class_DBTabelle = Nothing
        Dim sql As String = ""
        OTWkurse = New Class_DBTabelle("WKurse", M_Prog.oDB.Conn)
        sql = " SELECT  Laender.Whrg, WKurse.ID, WKurse.dat_Datum, WKurse.dbl_Kurs " _
            & " FROM    (WKurse INNER JOIN  Laender ON WKurse.int_waehrung = Laender.ISONum) " _
            & " WHERE   Laender.ISONum = " + int_waehrung.ToString _
            & " ORDER BY WKurse.dat_Datum DESC"

        OTWkurse.DT_aus_DB_fuellen(sql, False)
        Return OTWkurse.Get_DT
    End Function
#End Region

#Region "mehrere Kurse aus 90Tagen importieren"
    ''' <summary>
    ''' Returns True when an error occurred, not on success. An empty Waehrungskuerzel1 imports
    ''' every currency flagged WK in Laender; a code restricts the import to that one currency.
    ''' Passing Nothing for the grid keeps whatever grid an earlier call on this instance stored.
    ''' </summary>
    Public Function WKurseDerLetzten90Tage(ByVal Waehrungskuerzel1 As String, ByVal DGV1 As DataGridView) As Boolean


        Fehler = False
        If Not DGV1 Is Nothing Then
            DGV = DGV1
        End If
        ' The Application.DoEvents calls here and below let the wait form repaint, because all the
        ' work runs on the UI thread.
        fw = New Form_warten("Kurse werden importiert ...", True)
        fw.Show()
        Application.DoEvents()

        Me.Waehrungskuerzel = Waehrungskuerzel1
        XML_Download_lesen()
        Application.DoEvents()

        ' The table update runs only when download and parsing succeeded, so a failed download
        ' never deletes stored rates.
        If Not Fehler Then WKurse_Updaten()

        fw.Ende()
        Application.DoEvents()

        Return Fehler
    End Function

    Private Sub XML_Download_lesen()

        ' otWKurse1 starts empty, holding only the WKurse schema. It collects the parsed rates in
        ' memory and is not saved itself; WKurse_Updaten copies its rows.
        otWKurse1 = New Class_DBTabelle("WKurse", M_Prog.oDB.Conn)
        otWKurse1.DT_aus_DB_fuellen_NurSchema()

        otLaender = New Class_DBTabelleZumAnzeigen("Laender", M_Prog.oDB.Conn)
        ' Only currencies with WK set are loaded, so WaehrungSetzen drops feed entries for any
        ' other currency.
        otLaender.DT_aus_DB_fuellen("SELECT ISONum, Whrg FROM Laender WHERE WK=true")

        Dim zeile As Integer

        Dim strVerzeichnis As String = Path.Combine(M_Prog.tmpPfad, "currency1.xml")

        Try
            If System.IO.File.Exists(strVerzeichnis) Then System.IO.File.Delete(strVerzeichnis)
            Dim wClient = New WebClient()
            wClient.DownloadFile(My.Settings.URL_Devisenkurse90Tage, strVerzeichnis)
            wClient.Dispose()
            Application.DoEvents()
        Catch exWebEx As WebException
            fw.Ende()
            MessageBox.Show("Vermutlich ist keine Internetverbindung vorhanden!" + vbCrLf + "Stellen Sie eine Verbindung zum Internet her und versuchen Sie es nocheinmal.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Fehler = True
            Exit Sub
        Catch ex As Exception
            fw.Ende()
            Class_Fehler.Fehler(ex, "XMLImport - 90d")
            Fehler = True
            Exit Sub
        End Try


        ' without a grid (all currencies) there is nothing to clear
        If DGV IsNot Nothing Then
            ' The grid's bound table is emptied before the import; the CType cast requires the
            ' DataSource to be a DataTable.
            CType(DGV.DataSource, DataTable).Rows.Clear()
            DGV.Refresh()
        End If
        zeile = 0
        ''''''''''''''''''''''''''''''''''''''''
        Dim WerteinZeile As Boolean = False

        Dim Datum As Date

        Dim Kuerzel As String
        Dim Kurs As Double

        Dim reader As XmlReader = XmlReader.Create(strVerzeichnis)
        Dim settings As New XmlReaderSettings()
        settings.ValidationType = ValidationType.Schema
        settings.IgnoreWhitespace = True
        reader.Close()
        reader = XmlReader.Create(strVerzeichnis, settings)

        Dim attrName As String
        Dim attrValue As String
        Try
            While reader.Read()
                Select Case reader.NodeType

                    Case XmlNodeType.Element
                        If reader.HasAttributes Then

                            ' Each element's attributes are scanned in one pass. Kuerzel and Kurs
                            ' are reset per element, but Datum is not, so an element carrying only
                            ' a time attribute sets the date that later currency/rate elements
                            ' inherit. For example, a time element followed by elements with
                            ' currency USD and rate 1.1 yields a USD row carrying that time's
                            ' date.
                            reader.MoveToFirstAttribute()
                            Kuerzel = ""
                            Kurs = Double.MinValue
                            Do
                                attrName = reader.Name
                                attrValue = reader.Value

                                If attrName = "time" Then Datum = CDate(attrValue)
                                If attrName = "currency" Then Kuerzel = Trim(attrValue)
                                ' The rate is parsed with the invariant culture, so a dot decimal
                                ' separator works regardless of the machine's culture. A currency
                                ' element without a rate keeps Double.MinValue.
                                If attrName = "rate" Then Kurs = Double.Parse(attrValue, Globalization.CultureInfo.InvariantCulture)

                            Loop While reader.MoveToNextAttribute()

                            If Kuerzel <> "" Then
                                ' An empty filter accepts every currency; otherwise the codes are
                                ' compared ignoring case.
                                If Waehrungskuerzel = "" Then
                                    WaehrungSetzen(Datum, Kuerzel, Kurs)
                                Else
                                    If Kuerzel.ToUpper = Waehrungskuerzel.ToUpper Then WaehrungSetzen(Datum, Kuerzel, Kurs)
                                End If
                            End If
                        End If
                    Case XmlNodeType.EndElement
                    Case XmlNodeType.Text
                    Case XmlNodeType.XmlDeclaration
                    Case XmlNodeType.Whitespace
                End Select


            End While


            Try
                File.Delete(strVerzeichnis)
            Catch ex As Exception
            End Try
        Catch ex As XmlException
            fw.Ende()
            Class_Fehler.Fehler(ex, "Form_WPKurserfassung > Waehrungskurse - but_XMLImport.Click 90days")
            reader.Close()
            Fehler = True
            Exit Sub

        Finally
            reader.Close()
        End Try


    End Sub

    Private Sub WaehrungSetzen(ByVal Datum As Date, ByVal Kuerzel As String, ByVal Kurs As Double)

        ' The uppercased code is matched against Whrg in the WK-filtered Laender table, and an
        ' unknown code is dropped silently. The matched ISONum stays in the field, where
        ' WKurse_Updaten uses it for the single-currency delete.
        DRS = otLaender.Get_DT.Select("Whrg='" + Kuerzel.ToUpper + "'", "")

        If DRS.Length = 0 Then
            Exit Sub
        End If

        ISONum = CInt(DRS(0).Item("ISONum"))


        Dim DR As DataRow = otWKurse1.Get_NeueDataRow
        DR.Item("int_Waehrung") = ISONum
        DR.Item("dat_Datum") = Datum
        DR.Item("dbl_Kurs") = Kurs
        otWKurse1.NeueZeile_zu_DT_Hinzufuegen(DR)

    End Sub

#End Region

#Region "mehrere Kurse aus 90Tagen importieren: interne Löschung"

    Private Sub WKurse_Updaten()
        Try
            ' Sorting the collected rows by date gives the earliest and latest dates. The delete
            ' range is widened by one day on each side and compared with strict > and <, so both
            ' end days are included. If no rows were collected, DRS(0) throws and the catch sets
            ' Fehler.
            DRS = otWKurse1.Get_DT.Select("", "dat_Datum")
            Dim von As Date = CDate(DRS(0).Item("dat_Datum"))
            Dim bis As Date = CDate(DRS(DRS.Length - 1).Item("dat_Datum"))

            otWKurse2 = New Class_DBTabelle("WKurse", M_Prog.oDB.Conn)

            Dim sql As String = "Select * FROM WKurse WHERE dat_Datum > " + Service.DatumInSQL(von.AddDays(-1)) _
                + " AND dat_Datum <" + Service.DatumInSQL(bis.AddDays(1))

            ' In a single-currency import only that currency's rows are replaced. For all
            ' currencies, every WKurse row in the range is deleted, including rows for currencies
            ' absent from the feed.
            If Waehrungskuerzel <> "" Then sql &= " AND int_waehrung=" + Me.ISONum.ToString

            otWKurse2.DT_aus_DB_fuellen(sql, False)

            ' Rows are only marked Deleted in the DataTable. The copied rows are added to the same
            ' table, so the single save call below receives both the deletions and the insertions.
            For Each DRDel As DataRow In otWKurse2.Get_DT.Rows
                DRDel.Delete()
            Next

            Application.DoEvents()

            Dim zeile As Integer = 0
            ' Only currency, date and rate are copied from each collected row into the
            ' database-backed otWKurse2.
            For Each DR1 As DataRow In otWKurse1.Get_DT.Rows
                Dim DR As DataRow = otWKurse2.Get_NeueDataRow
                DR.Item("int_waehrung") = DR1.Item("int_waehrung")
                DR.Item("dat_datum") = DR1.Item("dat_datum")
                DR.Item("dbl_kurs") = DR1.Item("dbl_kurs")
                otWKurse2.NeueZeile_zu_DT_Hinzufuegen(DR)
            Next

            otWKurse2.Daten_Speichern_in_DB()
            otWKurse2.Get_DT.Dispose()
            otWKurse1.Get_DT.Dispose()

        Catch ex As Exception
            fw.Ende()
            Fehler = True
            Class_Fehler.Fehler(ex, "WKurse_Updaten")
        End Try
    End Sub
#End Region

End Class


Public Class Class_XetraKursDownloadAndImport
    ''' <summary>
    ''' Filled by XMLtoDataTable. GibMirKurs reads it, so a download run must have succeeded before
    ''' any lookup.
    ''' </summary>
    Public DTXetraKurse As DataTable


    Private XMLDownloadpfaddatei As String = Path.Combine(M_Prog.tmpPfad(), "xk.xml")
    Private ZIPDownloadpfaddatei As String = Path.Combine(M_Prog.tmpPfad(), "vtk.zip")
    Private XetraKurseElradorPfad As String = "http://dl.kursdienst.example/vtk.zip"

    ''' <summary>
    ''' Runs download, unpacking and XML loading in order and stops at the first failure. A download
    ''' failure returns False without a message, while the other two failures show one.
    ''' </summary>
    Public Function DownloadXetraFromELRADOR() As Boolean
        If Not Download() Then Return False 'Datei downloaden und speichern
        If Not Unzip() Then '   ZIP aufzippen
            MessageBox.Show("Kursdownload fehlgeschlagen", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If Not XMLtoDataTable() Then '   XML in DataTable umwandeln
            MessageBox.Show("Kursdownload fehlgeschlagen", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the same steps behind a wait form but returns no result, so the caller cannot tell
    ''' whether DTXetraKurse was filled.
    ''' </summary>
    Public Sub DownloadXetraFromELRADOR_AUSALLES()
        Dim fw As New Form_warten("Kurse werden downgeloadet." & vbNewLine & "Bitte warten...", True)
        fw.Show()

        '   Datei downloaden und speichern

        If Not Download() Then
            fw.Ende()
            Exit Sub
        End If
        '   ZIP aufzippen
        If Not Unzip() Then
            fw.Ende()
            Exit Sub
        End If
        '   XML in DataTable umwandeln
        If Not XMLtoDataTable() Then
            fw.Ende()
            Exit Sub
        End If

        fw.Ende()

    End Sub

    ''' <summary>
    ''' Datum is in/out. A price is returned only when its date is at least the passed date; Datum
    ''' and Kurs are then overwritten and True is returned. If the passed date is newer, Info
    ''' explains why False came back.
    ''' </summary>
    Public Function GibMirKurs(ByVal ISIN As String, ByVal Waehrung As String, ByRef Datum As Date, ByRef Kurs As Double, ByRef Info As String) As Boolean
        Info = ""

        ' Column positions in DTXetraKurse, matching the order in which XMLtoDataTable adds the
        ' columns.
        Const ISINCODE As Integer = 0
        Const DATUM1 As Integer = 1
        Const KURS1 As Integer = 2
        Const WAEHRUNG1 As Integer = 3
        Const HANDELSART As Integer = 4

        ' selektierterXetraKurs holds the chosen index plus one, so 0 means no row was chosen.
        Dim EinfacherXetraKurs As Integer = 0
        Dim selektierterXetraKurs As Integer = 0


        Dim DRS() As DataRow = DTXetraKurse.Select("ISIN='" & ISIN & "'")

        If DRS.Length = 0 Then
            Return False
        End If

        'zunächst schauen, ob eine oder mehrere Kurse vorhanden sind
        If DRS.Length = 1 Then
            'doch nur ein Kurs
            If ISIN = DRS(0).Item(ISINCODE) AndAlso Waehrung = DRS(0).Item(WAEHRUNG1) Then selektierterXetraKurs = 1

        Else
            'mehrere Kurse vorhanden
            For i As Integer = 0 To DRS.Length - 1
                'wenn es mehrere sind: dann schauen: egbt es mehrere mit der gleichen ISIN und Währung
                If ISIN = DRS(i).Item(ISINCODE) AndAlso Waehrung = DRS(i).Item(WAEHRUNG1) Then
                    'mehtere mit der gleichen ISIN und Währung im Datensatz
                    EinfacherXetraKurs += 1
                End If
            Next

            ' Example: three rows for the ISIN, two of them in EUR, with the second EUR row marked
            ' CONTINUOUS TRADING. The count is 2 and that row is picked. Without such a row,
            ' FindIndex takes the first EUR row.
            If EinfacherXetraKurs > 1 Then
                'es gibt mehrere XETRA Kurse dann muss geschaut werden, wonach man selektiert und dann welcher genommen wird
                'suchen ob CONTINUOUS TRADING vorliegt
                For i As Integer = 0 To DRS.Length - 1
                    If Waehrung = DRS(i).Item(WAEHRUNG1) AndAlso DRS(i).Item(HANDELSART) = "CONTINUOUS TRADING" Then
                        selektierterXetraKurs = i + 1
                        Exit For
                    End If
                Next
                If selektierterXetraKurs = 0 Then
                    'continous tradeing ist nicht dabei, es sind mehrere Kurse vorhanden: der erste in der Währung
                    selektierterXetraKurs = Array.FindIndex(DRS, Function(r) Waehrung = r.Item(WAEHRUNG1)) + 1
                End If

            End If
            ' Exactly one row in the requested currency is taken directly. With no matching row
            ' the index stays 0 and the function returns False.
            If EinfacherXetraKurs = 1 Then
                For i As Integer = 0 To DRS.Length - 1
                    If ISIN = DRS(i).Item(ISINCODE) AndAlso Waehrung = DRS(i).Item(WAEHRUNG1) Then
                        selektierterXetraKurs = i + 1
                        Exit For
                    End If
                Next
            End If

        End If

        If selektierterXetraKurs > 0 Then
            Dim DR As DataRow = DRS(selektierterXetraKurs - 1)

            Try
                If DR.Item(DATUM1) >= Datum Then
                    Datum = DR.Item(DATUM1)
                    Kurs = DR.Item(KURS1)
                    Return True
                Else
                    Info = "alter Kurs ist aktueller"
                    Return False
                End If
            Catch ex As Exception
                Class_Fehler.SchreibeInFehlerdatei(ex.Message & "  Class_Kursaktualisierung > XetraWertpapiere")
            End Try
        Else
            Return False
        End If

    End Function

#Region "Download"
    ''' <summary>
    ''' Any exception, including a failed download, yields False. An existing ZIP is removed first,
    ''' so the existence check after the download reflects this run only.
    ''' </summary>
    Private Function Download() As Boolean


        Try
            If File.Exists(ZIPDownloadpfaddatei) Then

                File.Delete(ZIPDownloadpfaddatei)

                Application.DoEvents()
                Application.DoEvents()
                Application.DoEvents()
            End If

            Dim wClient = New WebClient()
            wClient.DownloadFile(XetraKurseElradorPfad, ZIPDownloadpfaddatei)
            wClient.Dispose()

            If Not File.Exists(ZIPDownloadpfaddatei) Then Return False

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Unzip"
    ''' <summary>
    ''' ZipArt selects the unpacker, and cases 1 and 2 return that unpacker's result. Case 3 and any
    ''' other value end without a Return, so the function yields its default False.
    ''' </summary>
    Private Function Unzip() As Boolean
        ' SevenZIP ist immer besser !!!!!!!!!!!
        Select Case ZipArt
            Case 1
                Return UNZIP_sev()
            Case 2
                Return UNZIP_ZipSharp()
            Case 3
        End Select

    End Function

    ''' <summary>
    ''' A result of 0 from AusZipExtrahieren counts as failure. The ZIP is deleted whether or not
    ''' extraction succeeded.
    ''' </summary>
    Private Function UNZIP_sev() As Boolean
        Dim Ergebnis As Long
        Dim oZipClass As New Class_ZipSev

        Ergebnis = oZipClass.AusZipExtrahieren(ZIPDownloadpfaddatei, tmpPfad(), "<ZIP-PASSWORT>", 2, "*.*")
        oZipClass = Nothing

        If File.Exists(ZIPDownloadpfaddatei) Then File.Delete(ZIPDownloadpfaddatei)

        If Ergebnis = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Function UNZIP_ZipSharp() As Boolean

        Dim oZip As New Class_ZipSharp

        Return oZip.UNZIP_SharpFastZip_Elrador(ZIPDownloadpfaddatei, tmpPfad(), "<ZIP-PASSWORT>", False)

    End Function


#End Region

    ''' <summary>
    ''' The typed columns are created before ReadXml, so the loaded values take these types and the
    ''' column order matches the constants in GibMirKurs.
    ''' </summary>
    Private Function XMLtoDataTable() As Boolean


        '   Spalten festlegen


        DTXetraKurse = New DataTable("xk")
        With DTXetraKurse
            .Columns.Add("ISIN", GetType(System.String))
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Kurs", GetType(Double))
            .Columns.Add("Whrg", GetType(System.String))
            .Columns.Add("Trading Model Type", GetType(System.String))
        End With


        'in DataTable einfügen
        If Not File.Exists(XMLDownloadpfaddatei) Then
            MessageBox.Show("Datei nicht gefunden: " & Me.XMLDownloadpfaddatei, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        DTXetraKurse.ReadXml(Me.XMLDownloadpfaddatei)

        ' The XML file is removed after loading, so a later run needs a fresh download.
        If File.Exists(Me.XMLDownloadpfaddatei) Then File.Delete(Me.XMLDownloadpfaddatei)

        Return True

    End Function

End Class
