' Collects a customer's appointments, or those of every customer the user may see, from the
' Termine table into one DataTable, and shows them as a text summary, a filtered and sorted view,
' a printed report or an Excel sheet. Termintabelle_Erstellen3 must run first: it replaces
' DT_Termine and builds a new, unfiltered DV_Termine over it. Termine_DataViewFilter then narrows
' and sorts that view, and the report and export methods read whatever rows the view shows at that
' moment. GetTerminfuerMainFenster and Report_Termine in mode 3 run this rebuild-then-filter
' sequence themselves, while the other outputs rely on the caller to have done it.
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class Class_Termine
    ''' <summary>
    ''' Replaced by a new, unfiltered view on every rebuild, so any earlier filter is lost until
    ''' Termine_DataViewFilter is called again.
    ''' </summary>
    Public DV_Termine As DataView
    Public DT_Termine As New DataTable
    ''' <summary>
    ''' Set only by the constructor; Termintabelle_Erstellen3 takes a parameter of the same name
    ''' that shadows this field, so within that method the argument decides the branch.
    ''' </summary>
    Dim AlleKunden As Boolean = False

    Sub New(ByVal AlleKunden_ As Boolean)
        AlleKunden = AlleKunden_
    End Sub

    Private Sub TTabelle_init()


    End Sub

    '### Termine des aktuellen Kunden als Text für das Hauptfenster zusammenstellen
    Function GetTerminfuerMainFenster() As String
        Dim s As String = ""
        Dim TextLaenge As Integer
        TextLaenge = 0

        ' Rebuilds the table for the current customer, then shows open appointments up to
        ' TermineAktivTage days ahead, including open ones from the past (AbTageVergangenheit 0),
        ' with internal ones included and no person filter.
        Termintabelle_Erstellen3(False)
        Termine_DataViewFilter(0, M_Prog.TermineAktivTage, 0, False, "", "", 0)
        For z As Integer = 0 To DV_Termine.Count - 1
            ' lon_Tage was recomputed during the rebuild as days from today to the date, so
            ' overdue entries are negative and get neither prefix. Example: an appointment in 3
            ' days gives "3 Tage bis:  " followed by the weekday and date.
            If DV_Termine(z)("lon_Tage") > 0 Then s = s & DV_Termine(z)("lon_Tage").ToString & " Tage bis:  "
            If DV_Termine(z)("lon_Tage") = 0 Then s = s & "Heute:  "

            s = s & Format(DV_Termine(z)("dat_Datum"), "ddd  dd.MM.yyyy")
            ' The full length is kept so that "..." marks text cut at 100 characters. For example,
            ' 120 characters of text show the first 100 followed by "...".
            TextLaenge = DV_Termine(z)("txt_sText").ToString.Length
            s = s & vbNewLine & Left(DV_Termine(z)("txt_sText").ToString, 100)
            If TextLaenge > 100 Then s = s & "..."
            s = s & vbNewLine & vbNewLine
        Next
        If s.StartsWith(vbNewLine) = True Then s = Mid(s, 2)
        Return s
    End Function

    Public ReadOnly Property Get_DataTableTermine() As DataTable
        Get
            Return DT_Termine
        End Get
    End Property

    Public Sub Termintabelle_Erstellen3(ByVal AlleKunden As Boolean)
        Dim oDT As DataTable = Nothing
        Dim DB_Termine As New Class_DBTabelle("Termine", M_Prog.oDB.Conn)

        ' Clears the rows of the table object held until now, so callers still holding the earlier
        ' table from Get_DataTableTermine see it empty; the filled result is a different table
        ' assigned at the end.
        DT_Termine.Rows.Clear()

        Dim s As String

        ' Per-customer mode uses two queries: appointments tied to one of the customer's
        ' contracts, with the contract's VermVerb purpose fields from a left join, and
        ' appointments linked directly to the customer with an empty contract GUID.
        If AlleKunden = False Then
            s = " SELECT termine.jn__erledigt, termine.dat_Datum, termine.txt_Anlass, termine.txt_Aktion, termine.txt_sText," & _
                "termine.wae_Betrag, termine.jn__intern,  termine.ID, termine.id__idVertrag, termine.lon_Tage, termine.jn__manuell, termine.byt_lfdNr, " & _
                "termine.ID__idKunde, termine.byt_PersNr, termine.mem_Memo,  VermVerb.txt_VerwendungText, VermVerb.byt_Verwendung, " & _
                "VermVerb.wae_Verw_ZielBetrag, VermVerb.dat_Verw_ZielDatum " & _
                "FROM ((Termine INNER JOIN  Vertrag ON Termine.ID__idVertrag = Vertrag.ID) LEFT OUTER JOIN  VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
                "WHERE Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} " & _
                "AND (dat_datum IS NOT NULL) AND (dat_datum<>" & Service.DatumInSQL(Nothing) & ")"
            DB_Termine.DT_aus_DB_fuellen(s, False)
            ' Copy takes a snapshot of the first result before DB_Termine runs the second query,
            ' so the second result can be merged into it.
            oDT = DB_Termine.Get_DT.Copy

            ' The four NULL columns give this query the same column count as the contract query,
            ' because appointments without a contract have no VermVerb data.
            s = " SELECT jn__erledigt, dat_Datum, txt_Anlass, txt_Aktion, txt_sText, wae_Betrag,  jn__intern,  ID, id__idVertrag, lon_Tage, jn__manuell, " & _
                "byt_lfdNr, ID__idKunde, byt_PersNr, mem_Memo,  NULL, NULL, NULL, NULL " & _
                "FROM Termine " & _
                " WHERE ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} AND ID__idVertrag={Guid {" & System.Guid.Empty.ToString & "}} " & _
                "AND (dat_datum IS NOT NULL) AND (dat_datum<>" & Service.DatumInSQL(Nothing) & ")"
            DB_Termine.DT_aus_DB_fuellen(s, False)
            ' Merge adds the direct appointments to the snapshot; the contract-based rows stay
            ' first.
            oDT.Merge(DB_Termine.Get_DT)
        End If

        ' All-customers mode also selects the customer name and the contract holder's first and
        ' last name, joining Personen on the person number. The export to Excel for all customers
        ' needs these columns.
        If AlleKunden = True Then
            Dim dBenutzer As New Class_Benutzer, Vertreter As String
            ' The Vertreter string is inserted as-is between the Betreuer conditions of both
            ' queries below, so it has to be valid SQL inside the OR group.
            Vertreter = dBenutzer.VertreterIDString()
            dBenutzer = Nothing

            s = " SELECT termine.jn__erledigt, termine.dat_Datum, termine.txt_Anlass, termine.txt_Aktion, termine.txt_sText, termine.wae_Betrag, termine.jn__intern,  " & _
                "Termine.ID, termine.id__idVertrag, termine.lon_Tage, termine.jn__manuell, termine.byt_lfdNr, termine.ID__idKunde, " & _
                "termine.byt_PersNr, termine.mem_Memo,  Personen.txt_Vorname, Personen.txt_Name, Kunden.txt_name AS txt_KundenName,  VermVerb.txt_VerwendungText, VermVerb.byt_Verwendung, " & _
                "VermVerb.wae_Verw_ZielBetrag, VermVerb.dat_Verw_ZielDatum FROM  ((((Termine INNER JOIN Vertrag ON Termine.ID__idVertrag = Vertrag.ID) INNER JOIN Kunden ON " & _
                "Vertrag.ID__idKunde = Kunden.ID) INNER JOIN Personen ON Kunden.ID = Personen.ID__idKunden AND Vertrag.byt_Vertragseigner = Personen.byt_PersNr) LEFT OUTER JOIN " & _
                "VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) WHERE (dat_datum IS NOT NULL) AND (dat_datum<>" & Service.DatumInSQL(Nothing) & ") "

            ' A Betreuer who is not Chef sees only their own customers, what the Vertreter
            ' fragment adds, and customers with no or an empty Betreuer. A Chef who is also
            ' Betreuer gets no restriction.
            If M_Prog.ActiveBetreuer = True And M_Prog.ActiveChef = False Then
                s &= " AND (Kunden.id__idBetreuer={Guid {" & M_Prog.ActiveBenutzerID.ToString & "}} " & _
                     Vertreter & " OR Kunden.id__idBetreuer={Guid {" & System.Guid.Empty.ToString & "}} OR Kunden.id__idBetreuer IS NULL )"
            End If

            ' Non-Betreuer users get the impossible condition 1=2: the query still runs and
            ' returns the column schema, but no rows.
            If M_Prog.ActiveBetreuer = False Then

                s = s & " AND (1=2)"

            End If

            DB_Termine.DT_aus_DB_fuellen(s, False)
            oDT = DB_Termine.Get_DT.Copy

            ' This second query takes appointments without a contract and matches them to the
            ' person by customer and person number. It selects no VermVerb columns, so after Merge
            ' those columns are DBNull in these rows.
            s = " SELECT termine.jn__erledigt, termine.dat_Datum, termine.txt_Anlass, termine.txt_Aktion, termine.txt_sText, termine.wae_Betrag, termine.jn__intern,  " & _
                "termine.ID, termine.id__idVertrag, termine.lon_Tage, termine.jn__manuell, termine.byt_lfdNr, termine.ID__idKunde, " & _
                "termine.byt_PersNr, termine.mem_Memo,  Personen.txt_Vorname, Personen.txt_Name, Kunden.txt_name AS txt_KundenName  " & _
                "FROM   ((Kunden INNER JOIN Personen ON Kunden.ID = Personen.ID__idKunden) INNER JOIN  " & _
                "Termine ON Kunden.ID = Termine.ID__idKunde AND Personen.byt_PersNr = Termine.byt_PersNr) " & _
                "WHERE termine.ID__idVertrag={Guid {" & System.Guid.Empty.ToString & "}} AND (dat_datum IS NOT NULL) AND (dat_datum<>" & Service.DatumInSQL(Nothing) & ") "

            If M_Prog.ActiveBetreuer = True And M_Prog.ActiveChef = False Then
                s = s & " AND (Kunden.id__idBetreuer={Guid {" & M_Prog.ActiveBenutzerID.ToString & "}} " & _
                      Vertreter & " OR Kunden.id__idBetreuer={Guid {" & System.Guid.Empty.ToString & "}} OR Kunden.id__idBetreuer IS NULL )"
            End If

            If M_Prog.ActiveBetreuer = False Then

                s = s & " AND (1=2)"

            End If

            DB_Termine.DT_aus_DB_fuellen(s, False)
            oDT.Merge(DB_Termine.Get_DT)

        End If

        ' The derived columns are added after both results are merged, so every row gets them; the
        ' loop below fills them.
        oDT.Columns.Add("Zeitraum", GetType(String))
        oDT.Columns.Add("intern", GetType(String))
        oDT.Columns.Add("hinweis", GetType(String))
        oDT.Columns.Add("vwzweck", GetType(String))
        oDT.Columns.Add("verwendungszweck", GetType(String))

        Dim dlArrZweck As New ArrayList
        ' The list order by lon_IdentNr matters: byt_Verwendung is used as a 1-based position in
        ' this list, so value 1 maps to the first entry.
        Dim dlCmdZweck As New OleDbCommand("SELECT txt_Text FROM Listen WHERE txt_Kategorie ='Anlagezweck' ORDER BY lon_IdentNr", M_Prog.oDB.Conn)
        Try
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            Using dlDrZweck As OleDbDataReader = dlCmdZweck.ExecuteReader
                While dlDrZweck.Read
                    dlArrZweck.Add(dlDrZweck("txt_Text"))
                End While
            End Using
        Finally
            ' Finally closes the shared connection whenever it is open, including when it was
            ' already open before this method ran.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

        For Each dlRow As DataRow In oDT.Rows
            If IsDBNull(dlRow("dat_datum")) = False Then
                ' Zeitraum groups rows: today or later gives the four-digit year of the date,
                ' earlier gives "Vergangenheit", and a missing date gives an empty string.
                If CDate(dlRow("dat_datum")) >= Today Then
                    dlRow("Zeitraum") = CDate(dlRow("dat_datum")).ToString("yyyy")
                Else
                    dlRow("Zeitraum") = "Vergangenheit"
                End If
            Else
                dlRow("Zeitraum") = ""
            End If
            Try
                ' Days from today to the appointment date, negative for past dates; if the
                ' conversion fails the row gets 0 and so counts as today.
                dlRow("lon_Tage") = DateDiff(DateInterval.Day, Today.Date, CDate(Service.AusDB(dlRow("dat_Datum"), 6)))
            Catch ex As Exception
                dlRow("lon_Tage") = 0
            End Try
            Try
                ' Any exception in these flag comparisons is swallowed, which leaves intern or
                ' hinweis unset for that row.
                dlRow("intern") = IIf(dlRow("jn__intern") = True, "intern", "")
                If dlRow("jn__erledigt") = True Then
                    dlRow("hinweis") = "erledigt"
                ElseIf dlRow("lon_Tage") < M_Prog.TermineAktivTage Then
                    dlRow("hinweis") = "TODO >"
                End If
            Catch ex As Exception

            End Try

            dlRow("vwzweck") = ""
            dlRow("verwendungszweck") = ""

            ' The IsNumeric check skips DBNull, so rows without VermVerb data keep both purpose
            ' columns empty.
            If IsNumeric(dlRow("byt_Verwendung")) = True AndAlso dlRow("byt_Verwendung") > 0 Then
                dlRow("vwzweck") += dlArrZweck.Item(CInt(dlRow("byt_Verwendung")) - 1).ToString
                dlRow("verwendungszweck") = dlArrZweck.Item(CInt(dlRow("byt_Verwendung")) - 1).ToString
            End If
            ' vwzweck grows into one readable text. Example: entry 2 of the list, text "Haus" and
            ' target amount 50000 give "<list entry 2> für Haus, benötigter Betrag: " followed by
            ' the amount from FormatNumber and " EUR".
            If IsDBNull(dlRow("txt_VerwendungText")) = False AndAlso dlRow("txt_VerwendungText").ToString <> "" Then
                dlRow("vwzweck") += " für " & dlRow("txt_VerwendungText").ToString
            End If
            ' A target date counts only if it is later than Date.MinValue.
            If IsDBNull(dlRow("dat_Verw_ZielDatum")) = False AndAlso dlRow("dat_Verw_Zieldatum") > Date.MinValue Then
                dlRow("vwzweck") += ", zum " & CDate(dlRow("dat_Verw_ZielDatum")).ToShortDateString
            End If
            If IsDBNull(dlRow("wae_Verw_ZielBetrag")) = False AndAlso dlRow("wae_Verw_ZielBetrag") > 0 Then
                dlRow("vwzweck") += ", benötigter Betrag: " & FormatNumber(dlRow("wae_Verw_ZielBetrag")) & " EUR"
            End If

        Next

        ' Only now does the merged and enriched table become the class state, with a fresh view
        ' that has no filter or sort.
        DT_Termine = oDT
        DV_Termine = New DataView(DT_Termine)
    End Sub

    ''' <summary>
    ''' Builds one RowFilter from independent clauses, each starting with " AND ", and strips the
    ''' leading AND at the end; if no clause applies, the filter is empty and the view shows every
    ''' row. The value 9999 for either day limit means no limit in that direction.
    ''' </summary>
    Public Sub Termine_DataViewFilter(ByVal AbTageVergangenheit As Integer, ByVal BisTageZukunft As Integer, ByVal InterneTermine1ohne2nur As Byte, ByVal MitErledigte As Boolean, _
                                      ByVal AnlassFilter As String, ByVal AktionFilter As String, ByVal VI As Byte)

        Dim Filter As String = ""

        'Ansicht interne Termine
        If InterneTermine1ohne2nur = 1 Then
            ' InterneTermine1ohne2nur: 1 hides internal appointments, 2 shows only internal ones,
            ' and any other value applies no filter.
            Filter &= " AND jn__intern=False "
        ElseIf InterneTermine1ohne2nur = 2 Then
            Filter &= " AND jn__intern=True "
        End If

        'Ansicht erledigte Termine
        If MitErledigte = False Then Filter &= " AND jn__erledigt=False "

        'Ansicht gewählter Anlasstext
        If AnlassFilter <> "" Then Filter = Filter & " AND txt_Anlass='" & Replace(Trim(AnlassFilter), "'", "''") & "' "

        'Ansicht gewählter Aktion
        If AktionFilter <> "" Then Filter = Filter & " AND txt_Aktion='" & Replace(Trim(AktionFilter), "'", "''") & "' "

        ' Past window: appointments after today minus N days are shown, and older ones only while
        ' still open. Example: with N 30, a done appointment 40 days ago is hidden, but an open
        ' one 40 days ago is shown.
        If AbTageVergangenheit <> 9999 Then Filter &= " AND (dat_datum>" & Service.DatumInSQL(Date.Today.Date.AddDays(AbTageVergangenheit * -1)) & " OR (dat_Datum <=" & _
                                                Service.DatumInSQL(Date.Today.Date.AddDays(AbTageVergangenheit * -1)) & " AND jn__erledigt=false)) "
        ' Upper bound of today plus N days, inclusive.
        If BisTageZukunft <> 9999 Then Filter = Filter & " AND dat_Datum <=" & Service.DatumInSQL(Date.Today.Date.AddDays(BisTageZukunft))

        ' VI selects by person number: 1 and 2 each also include person 3, 3 includes persons 1 to
        ' 3, 0 does not filter, and any other value must match exactly.
        Select Case VI
            Case 0
                Exit Select
            Case 1
                Filter &= " AND (byt_PersNr=1 OR byt_PersNr=3) "
            Case 2
                Filter &= " AND (byt_PersNr=2 OR byt_PersNr=3) "
            Case 3
                Filter &= " AND (byt_PersNr=1 OR byt_PersNr=2 OR byt_PersNr=3) "
            Case Else
                Filter &= " AND (byt_PersNr=" & VI.ToString() & ")"
        End Select

        Filter = Trim(Filter)
        ' After Trim the filter starts with "AND", so Mid from position 4 removes exactly those
        ' three letters.
        If Filter.StartsWith("AND") = True Then Filter = Mid(Filter, 4)

        DV_Termine.RowFilter = Filter
        ' Ascending by date, whatever the filter is.
        DV_Termine.Sort = "dat_Datum"

    End Sub

    '###################################################################################
    '### Reports
    '###################################################################################
    Function Report_Termine(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal bInhaber As Byte, ByVal KundenAushaendigung As Boolean, Optional ByVal mitDetails As Boolean = False) As DevExpress.XtraReports.UI.XtraReport

        ' Mode 3 rebuilds and filters the view itself; modes 1 and 2 print the view exactly as the
        ' caller last built and filtered it.
        Dim DokuInternNichtAusgeben As Boolean, s As String
        If b1Admin2Einzel3GesDoku = 3 Then

            Termintabelle_Erstellen3(False)

            ' Mode 3 prints all dates in both directions, includes done appointments, leaves out
            ' internal ones, and limits the output to persons through bInhaber with the VI rules
            ' of Termine_DataViewFilter.
            Termine_DataViewFilter(9999, 9999, 1, True, "", "", bInhaber)

            DokuInternNichtAusgeben = False
            If mitDetails = True Then
                MessageBox.Show("Fehlerhafter Aufruf")
                Return Nothing
            End If
        End If
        ' Only mode 2 handed out to the customer leaves the InternHinweis parameter empty; every
        ' other combination, mode 3 included, prints "-Intern-".
        If b1Admin2Einzel3GesDoku = 2 AndAlso KundenAushaendigung = True Then
            DokuInternNichtAusgeben = False
        Else
            DokuInternNichtAusgeben = True
        End If
        Dim FormWarten As Form_warten = Nothing
        ' Mode 3 has no wait form, because it returns the report to its caller instead of showing
        ' it; the wait form is ended before the designer or preview opens.
        If b1Admin2Einzel3GesDoku <> 3 Then
            FormWarten = New Form_warten("Vorschau wird erstellt ...", True)
            FormWarten.Show()
            FormWarten.Refresh()
        End If

        s = "XRTermine.repx"
        If mitDetails = True Then s = "XRTermine2.repx"

        Dim oReport As New DevExpress.XtraReports.UI.XtraReport
        oReport.FilterString = ""

        ' The layout file must sit in the application directory and must define the parameters
        ' InternHinweis and KundenName and a PageFooter band with the control xrPersonen, all of
        ' which are set below by name.
        oReport.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, s))
        oReport.DataSource = DV_Termine
        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, s), True)

        If DokuInternNichtAusgeben = True Then
            oReport.Parameters("InternHinweis").Value = "-Intern-"
        Else
            oReport.Parameters("InternHinweis").Value = ""
        End If

        If b1Admin2Einzel3GesDoku <> 3 Then
            oReport.Parameters("KundenName").Value = M_Prog.Get_NameAlle()
        Else
            oReport.Parameters("KundenName").Value = ""
        End If

        Class_Report.StandardReportParameter(oReport)
        Class_Report.SetTextWatermarkInDemoversion(oReport)

        DirectCast(oReport.Bands.Item("PageFooter"), DevExpress.XtraReports.UI.XRControl).Controls("xrPersonen").Text = M_Prog.oPersonen.VertragsinhaberText

        ' Mode 3 is the only path that returns the report; the interactive modes show it modally
        ' and return Nothing.
        If b1Admin2Einzel3GesDoku = 3 Then
            Return oReport
        Else

            FormWarten.Ende()
            Dim ShowDesigner As Boolean = False
            ' The designer prompt appears only when M_Prog.Entwicklung is set; otherwise the
            ' preview always opens.
            If M_Prog.Entwicklung = True Then
                If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ShowDesigner = True
                Else
                    ShowDesigner = False
                End If
            End If
            If ShowDesigner = True Then
                oReport.ShowDesignerDialog()
                Return Nothing
            Else
                oReport.ShowPreviewMarginLines = False
                Dim oVorschau As New Form_Druckvorschau(oReport, True, False)
                oVorschau.ShowDialog()
                oVorschau.Close()
                oVorschau.Dispose()
                Return Nothing
            End If

        End If
    End Function


    ''' <summary>
    ''' Exports the rows the view currently shows, in view order, to a new workbook in a visible
    ''' Excel instance created through late binding. Header in row 1, view row i in sheet row i+2.
    ''' </summary>
    Sub Report_Termine_EXCEL(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal bInhaber As Byte)
        If DV_Termine Is Nothing = True Then Exit Sub
        Dim oApp As Object, oBook As Object, oSheet As Object
        '### Objekt Excel erzeugen ###
        Try
            ' CreateObject throws if Excel is not installed, and the Catch turns that into a
            ' message to the user.
            oApp = CreateObject("Excel.application")
            If oApp Is Nothing = True Then
                Class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine & "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim i As Integer

        Dim Fortschrittsdialog As New Form_Fortschrittsdialog : Fortschrittsdialog.Aufruf("Daten werden exportiert")
        ' The maximum is Count+1 while the value runs from 0 to Count-1, so the bar never quite
        ' reaches its end.
        Fortschrittsdialog.ProgressBar1.Maximum = DV_Termine.Count + 1

        Try
            With oApp
                .Visible = True

                oBook = .Workbooks.Add
                oSheet = .ActiveSheet
                oSheet.Cells(1, 1).value = "Hinweis"
                oSheet.Cells(1, 1).font.bold = True
                oSheet.Cells(1, 2).value = "Datum"
                oSheet.Cells(1, 2).font.bold = True

                oSheet.Cells(1, 3).value = "Anlass"
                oSheet.Cells(1, 3).font.bold = True
                oSheet.Cells(1, 4).value = "Aktion"
                oSheet.Cells(1, 4).font.bold = True
                oSheet.Cells(1, 5).value = "Bezeichnung"
                oSheet.Cells(1, 5).font.bold = True
                oSheet.Cells(1, 6).value = "Betrag"
                oSheet.Cells(1, 6).font.bold = True

                oSheet.Cells(1, 7).value = "Verw.Zweck"
                oSheet.Cells(1, 7).font.bold = True

                oSheet.Cells(1, 8).value = "Verwendung"
                oSheet.Cells(1, 8).font.bold = True
                oSheet.Cells(1, 9).value = "Zieldatum"
                oSheet.Cells(1, 9).font.bold = True
                oSheet.Cells(1, 10).value = "Zielbetrag"
                oSheet.Cells(1, 10).font.bold = True

                oSheet.Cells(1, 11).value = "Vertragsinhaber"
                oSheet.Cells(1, 11).font.bold = True
                oSheet.Cells(1, 12).value = "erledigt"
                oSheet.Cells(1, 12).font.bold = True

                For i = 0 To DV_Termine.Count - 1
                    If DV_Termine(i)("hinweis") Is DBNull.Value = False Then oSheet.Cells(i + 2, 1).value = DV_Termine(i)("hinweis").ToString
                    If DV_Termine(i)("dat_Datum") Is DBNull.Value = False Then oSheet.Cells(i + 2, 2).value = DV_Termine(i)("dat_Datum").Toshortdatestring
                    If DV_Termine(i)("txt_Anlass") Is DBNull.Value = False Then oSheet.Cells(i + 2, 3).value = DV_Termine(i)("txt_Anlass").ToString
                    If DV_Termine(i)("txt_Aktion") Is DBNull.Value = False Then oSheet.Cells(i + 2, 4).value = DV_Termine(i)("txt_Aktion").ToString
                    If DV_Termine(i)("txt_sText") Is DBNull.Value = False Then oSheet.Cells(i + 2, 5).value = DV_Termine(i)("txt_sText").ToString

                    ' The amount is written only if it is numeric and not zero, so zero amounts
                    ' leave the cell empty.
                    If IsNumeric(DV_Termine(i)("wae_Betrag")) = True Then
                        If DV_Termine(i)("wae_Betrag") <> 0 Then
                            oSheet.Cells(i + 2, 6).value = FormatNumber(DV_Termine(i)("wae_Betrag"))
                        End If
                    End If

                    If DV_Termine(i)("verwendungszweck") Is DBNull.Value = False Then oSheet.Cells(i + 2, 7).value = DV_Termine(i)("verwendungszweck").ToString
                    If DV_Termine(i)("txt_VerwendungText") Is DBNull.Value = False Then oSheet.Cells(i + 2, 8).value = DV_Termine(i)("txt_VerwendungText").ToString
                    If DV_Termine(i)("dat_Verw_ZielDatum") Is DBNull.Value = False Then oSheet.Cells(i + 2, 9).value = DV_Termine(i)("dat_Verw_ZielDatum").Toshortdatestring
                    If IsNumeric(DV_Termine(i)("wae_Verw_ZielBetrag")) = True Then
                        oSheet.Cells(i + 2, 10).value = FormatNumber(DV_Termine(i)("wae_Verw_ZielBetrag"))
                    End If

                    If DV_Termine(i)("byt_PersNr") Is DBNull.Value = False Then oSheet.Cells(i + 2, 11).value = DV_Termine(i)("byt_PersNr").ToString()

                    ' Written without a DBNull check, so a missing value appears as an empty
                    ' string.
                    oSheet.Cells(i + 2, 12).value = DV_Termine(i)("jn__erledigt").ToString()

                    Fortschrittsdialog.ProgressBar1.Value = i
                    Fortschrittsdialog.TextErgaenzen(DV_Termine(i)("dat_Datum").ToshortdateString)
                Next

            End With
            ' After a completed For loop, i equals Count, so the holder text goes two rows below
            ' the last data row. Example: 5 rows fill sheet rows 2 to 6 and the text lands in row
            ' 9; with no rows it lands in row 4.
            oSheet.cells(i + 4, 1).value = M_Prog.oPersonen.VertragsinhaberText
        Catch ex As Exception
            Fortschrittsdialog.Close() : Fortschrittsdialog.Dispose()
            Class_Fehler.Fehler(ex, "Class_Termine -> Report_Termine_EXCEL -> Fehler beim Schreiben von Daten in Exceldatei")
        End Try

        ' Only the references are released; the workbook stays open and unsaved in the visible
        ' Excel window for the user.
        oBook = Nothing : oSheet = Nothing : oApp = Nothing
        Fortschrittsdialog.Close() : Fortschrittsdialog.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the current view with the all-customers layout, so the table should come from
    ''' Termintabelle_Erstellen3(True), the only query that supplies customer and person names.
    ''' </summary>
    Public Sub ReportAufruf_TT_AlleKunden()
        Dim s As String = "XRTermineAlle.repx"

        Dim oReport As New DevExpress.XtraReports.UI.XtraReport
        If DT_Termine Is Nothing = True Then
            Exit Sub
        Else
            oReport.FilterString = ""

            oReport.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, s))
            oReport.DataSource = DV_Termine
            DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, s), True)

            Class_Report.StandardReportParameter(oReport)
            Class_Report.SetTextWatermarkInDemoversion(oReport)

            Dim ShowDesigner As Boolean = False
            If M_Prog.Entwicklung = True Then
                If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ShowDesigner = True
                Else
                    ShowDesigner = False
                End If
            End If
            ' In development mode the designer replaces the preview.
            If ShowDesigner = True Then
                oReport.ShowDesignerDialog()
            Else
                oReport.ShowPreviewMarginLines = False
                Dim oVorschau As New Form_Druckvorschau(oReport, True, False)
                oVorschau.ShowDialog()
                oVorschau.Close()
            End If
        End If
    End Sub

    '### Exportieren nach EXCEL
    Public Sub Termine_AlleKunden_ExportInExcel(ByVal NaechstenMonate As Integer)
        '+++
        '+++ Die Funktion erstellt eine Ausgabe der Daten als Excel-Tabelle
        '+++

        If DT_Termine Is Nothing = True Then
            Exit Sub
        Else
            Dim oApp As Object, oBook As Object, oSheet As Object
            '### Objekt Excel erzeugen ###
            Try
                oApp = CreateObject("Excel.application")
                If oApp Is Nothing = True Then
                    Class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine & "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            Dim i As Integer

            Dim Fortschrittsdialog As New Form_Fortschrittsdialog : Fortschrittsdialog.Aufruf("Daten werden exportiert")
            Fortschrittsdialog.ProgressBar1.Maximum = DV_Termine.Count + 1

            Try
                With oApp
                    .Visible = True

                    oBook = .Workbooks.Add
                    oSheet = .ActiveSheet
                    oSheet.Cells(1, 1).value = "Hinweis"
                    oSheet.Cells(1, 1).font.bold = True
                    oSheet.Cells(1, 2).value = "Datum"
                    oSheet.Cells(1, 2).font.bold = True
                    oSheet.Cells(1, 3).value = "Anlass"
                    oSheet.Cells(1, 3).font.bold = True
                    oSheet.Cells(1, 4).value = "Aktion"
                    oSheet.Cells(1, 4).font.bold = True
                    oSheet.Cells(1, 5).value = "Kunde"
                    oSheet.Cells(1, 5).font.bold = True
                    oSheet.Cells(1, 6).value = "Vertragsinhaber"
                    oSheet.Cells(1, 6).font.bold = True
                    oSheet.Cells(1, 7).value = "Betrag"
                    oSheet.Cells(1, 7).font.bold = True
                    oSheet.Cells(1, 8).value = "Bezeichnung"
                    oSheet.Cells(1, 8).font.bold = True
                    oSheet.Cells(1, 9).value = "Verw.Zweck"
                    oSheet.Cells(1, 9).font.bold = True
                    oSheet.Cells(1, 10).value = "Verwendung"
                    oSheet.Cells(1, 10).font.bold = True
                    oSheet.Cells(1, 11).value = "Zieldatum"
                    oSheet.Cells(1, 11).font.bold = True
                    oSheet.Cells(1, 12).value = "Zielbetrag"
                    oSheet.Cells(1, 12).font.bold = True
                    oSheet.Cells(1, 13).value = "erledigt"
                    oSheet.Cells(1, 13).font.bold = True

                    For i = 0 To DV_Termine.Count - 1
                        If DV_Termine(i)("hinweis") Is DBNull.Value = False Then oSheet.Cells(i + 2, 1).value = DV_Termine(i)("hinweis").ToString
                        If DV_Termine(i)("dat_Datum") Is DBNull.Value = False Then oSheet.Cells(i + 2, 2).value = DV_Termine(i)("dat_Datum").Toshortdatestring
                        If DV_Termine(i)("txt_Anlass") Is DBNull.Value = False Then oSheet.Cells(i + 2, 3).value = DV_Termine(i)("txt_Anlass").ToString
                        If DV_Termine(i)("txt_Aktion") Is DBNull.Value = False Then oSheet.Cells(i + 2, 4).value = DV_Termine(i)("txt_Aktion").ToString
                        If DV_Termine(i)("txt_KundenName") Is DBNull.Value = False Then oSheet.Cells(i + 2, 5).value = DV_Termine(i)("txt_KundenName").ToString
                        ' The holder cell is filled only when the last name is present, and it
                        ' joins first and last name with a space.
                        If DV_Termine(i)("txt_Name") Is DBNull.Value = False Then oSheet.Cells(i + 2, 6).value = DV_Termine(i)("txt_Vorname").ToString & " " & DV_Termine(i)("txt_Name").ToString

                        If DV_Termine(i)("wae_Betrag") Is DBNull.Value = False Then
                            If DV_Termine(i)("wae_Betrag") <> 0 Then
                                ' Unlike the per-customer export, the amount is written with plain
                                ' ToString, not FormatNumber, so Excel receives the raw number
                                ' text.
                                oSheet.Cells(i + 2, 7).value = DV_Termine(i)("wae_Betrag").ToString
                            End If
                        End If

                        If DV_Termine(i)("txt_sText") Is DBNull.Value = False Then oSheet.Cells(i + 2, 8).value = DV_Termine(i)("txt_sText").ToString
                        If DV_Termine(i)("verwendungszweck") Is DBNull.Value = False Then oSheet.Cells(i + 2, 9).value = DV_Termine(i)("verwendungszweck").ToString
                        If DV_Termine(i)("txt_VerwendungText") Is DBNull.Value = False Then oSheet.Cells(i + 2, 10).value = DV_Termine(i)("txt_VerwendungText").ToString
                        If DV_Termine(i)("dat_Verw_ZielDatum") Is DBNull.Value = False Then oSheet.Cells(i + 2, 11).value = DV_Termine(i)("dat_Verw_ZielDatum").Toshortdatestring
                        If IsNumeric(DV_Termine(i)("wae_Verw_ZielBetrag")) = True Then
                            oSheet.Cells(i + 2, 12).value = FormatNumber(DV_Termine(i)("wae_Verw_ZielBetrag"))
                        End If

                        oSheet.Cells(i + 2, 13).value = DV_Termine(i)("jn__erledigt").ToString()

                        Fortschrittsdialog.ProgressBar1.Value = i
                        Fortschrittsdialog.TextErgaenzen(DV_Termine(i)("dat_Datum").ToshortdateString)
                    Next

                End With
            Catch ex As Exception
                Fortschrittsdialog.Close() : Fortschrittsdialog.Dispose()
                Class_Fehler.Fehler(ex, "Class_Termine > Termine_AlleKunden_ExportInExcel > Fehler beim Schreiben von Daten in Exceldatei")
            End Try

            ' As in the per-customer export, Excel stays open with the unsaved workbook; only this
            ' method's references are dropped.
            oBook = Nothing : oSheet = Nothing : oApp = Nothing
            Fortschrittsdialog.Close() : Fortschrittsdialog.Dispose()
        End If


    End Sub

End Class
