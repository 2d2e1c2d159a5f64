' Lists the current customer's security buy and sell transactions for a date range, limited either
' to chosen depots or to portfolio names, and prints them through a DevExpress report. Load fills
' the year box and date pickers, clears the start flag, then queries the data and sets up the
' grid. After that, each date-picker change runs the query again and rebinds the grid. The report
' reads the same table in odt, so it shows the rows and computed values of the last query.
Imports DevExpress.XtraReports.UI

Public Class Form_WPKaufVerkaufListe
    ''' <summary>
    ''' Table filled by the last Datei_einlesen call; ReportAufruf builds its data view from it.
    ''' </summary>
    Dim odt As Class_DBTabelle

    ''' <summary>
    ''' Stays True while Load sets the defaults, so picker changes during Load do not start a query
    ''' before the filter values are complete.
    ''' </summary>
    Dim start As Boolean = True

    ''' <summary>
    ''' DepotPortfolio picks the filter mode: True filters on the GUIDs in Depots, False on the
    ''' semicolon-separated names in PortfolioName. sDepotsPortfolios is used only as header text
    ''' for the report.
    ''' </summary>
    Dim DepotPortfolio As Boolean, PortfolioName As String, Depots() As System.Guid, sDepotsPortfolios As String

    Public Sub New(ByVal DepotPortfolio1 As Boolean, ByVal PortfolioName1 As String, _
                   ByVal Depots1() As System.Guid, ByVal sDepotsPortfolios1 As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        DepotPortfolio = DepotPortfolio1
        PortfolioName = PortfolioName1
        Depots = Depots1
        sDepotsPortfolios = sDepotsPortfolios1

        ' The report designer button is shown only when M_Prog.Entwicklung is true.
        But_ReportDesign.Visible = M_Prog.Entwicklung

    End Sub

    Private Sub Form_WPKaufVerkaufListe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Com_Jahr.Items.Clear()
        Com_Jahr.Items.Add("alle")
        ' Offers "alle" followed by the current year and the ten years before it, newest first.
        For i As Integer = Today.Year To Today.Year - 10 Step -1
            Com_Jahr.Items.Add(i)
        Next
        Try
            Com_Jahr.Text = "alle"
        Catch ex As Exception
        End Try
        ' "alle" means from 1900-01-01 up to December 31 of the current year.
        dtp_von.Value = New Date(1900, 1, 1)
        dtp_Bis.Value = New Date(Today.Year, 12, 31)

        ' Cleared before the explicit load so that later picker changes reload the data.
        start = False

        Datei_einlesen()

        ' Must run after Datei_einlesen, because it looks up the bound table's columns by name,
        ' including the computed KW and Steuern.
        DGV_einrichten()

    End Sub

    ''' <summary>
    ''' Setting both pickers raises a ValueChanged event for each picker whose value actually
    ''' changes, so one year change can run the query up to twice.
    ''' </summary>
    Private Sub Com_Jahr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Jahr.SelectedIndexChanged
        Try
            If Com_Jahr.Text = "alle" Then
                dtp_von.Value = New Date(1900, 1, 1)
                dtp_Bis.Value = New Date(Today.Year, 12, 31)
            Else
                ' CInt turns the chosen year text into a number; any conversion error is swallowed
                ' by the Try.
                dtp_von.Value = New Date(CInt(Com_Jahr.Text), 1, 1)
                dtp_Bis.Value = New Date(CInt(Com_Jahr.Text), 12, 31)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the depot or portfolio filter, runs the query, adds computed columns and binds the
    ''' result to DGV.
    ''' </summary>
    Private Sub Datei_einlesen()
        Dim Such As String = ""
        If DepotPortfolio Then
            ' With no depots selected the filter matches only the empty GUID, so the query returns
            ' no rows but odt and the grid columns are still set up.
            If Depots.Length = 0 Then Such = " AND ((VermVerb.ID__idDepot = {Guid {" & System.Guid.Empty.ToString & "}})"

            ' Two depots A and B produce " AND ((VermVerb.ID__idDepot = {Guid {A}}) OR
            ' (VermVerb.ID__idDepot = {Guid {B}})) ". The bracket added after the loop closes the
            ' group opened by the first term.
            For i As Integer = 0 To Depots.Length - 1
                If i = 0 Then
                    Such &= " AND ((VermVerb.ID__idDepot = {Guid {" & Depots(i).ToString & "}})"
                Else
                    Such &= " OR (VermVerb.ID__idDepot = {Guid {" & Depots(i).ToString & "}})"
                End If
            Next
            Such &= ") "
        Else
            ' Each name is trimmed and its single quotes are doubled, so it can sit inside the
            ' quoted SQL literal; the terms are joined with OR, the same way as depots.
            Dim temp() As String = PortfolioName.Split(CChar(";"))
            For i As Integer = 1 To temp.Length
                If i = 1 Then
                    Such &= " AND ((DetailWertpapier.txt_Portfolio='" & Trim(temp(i - 1)).Replace("'", "''") & "') "
                Else
                    Such &= " OR (DetailWertpapier.txt_Portfolio='" & Trim(temp(i - 1)).Replace("'", "''") & "') "
                End If
            Next
            Such &= ") "
        End If


        ' The joins reach the security through VermVerb and the portfolio name through Vertrag and
        ' DetailWertpapier. The von date minus one day and the bis date plus one day are exclusive
        ' bounds, so both chosen days are included; for example, bis December 31 gives "< January
        ' 1" of the next year.
        odt = New Class_DBTabelle("KaufVerkauf", oDB.Conn)
        Dim sSQL As String = " SELECT KaufVerkauf.dat_datum, KaufVerkauf.txt_Art, KaufVerkauf.dbl_Stueck, WP.txt_Bezeichnung," & _
                             " WP.txt_WPArt, wp.txt_waehrungskuerzel, KaufVerkauf.dbl_Kurs, KaufVerkauf.dbl_WhrgKurs, " & _
                             " KaufVerkauf.wae_Stueckzins, KaufVerkauf.wae_SpesenGesamt, KaufVerkauf.wae_soEAGesamt, KaufVerkauf.wae_Gesamt," & _
                             " WP.ID AS ID_WP, WP.lon_KursProXNW, VermVerb.byt_Eigentuemer, KaufVerkauf.byt_Kauf, " & _
                             " KaufVerkauf.wae_Soli, KaufVerkauf.wae_Kirchensteuer, KaufVerkauf.wae_Abgeltungssteuer " & _
                             " FROM ((((KaufVerkauf INNER JOIN VermVerb ON KaufVerkauf.ID__idVermVerb = VermVerb.ID)" & _
                             " INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb)" & _
                             " INNER JOIN DetailWertpapier ON Vertrag.ID__Vertragsdetails = DetailWertpapier.ID)" & _
                             " WHERE VermVerb.ID__idKunde = {Guid {" & IDKunde.ToString & "}} " & Such & _
                             " AND KaufVerkauf.dat_Datum > " & Service.DatumInSQL(dtp_von.Value.AddDays(-1)) & _
                             " AND kaufverkauf.dat_Datum < " & Service.DatumInSQL(dtp_Bis.Value.AddDays(1)) & _
                             " ORDER BY dat_Datum ASC"
        odt.DT_aus_DB_fuellen(sSQL, False)
        Dim dc As System.Data.DataColumn
        With odt.Get_DT
            ' KW and Steuern are computed here rather than read from the database; the Contains
            ' checks stop a duplicate column from being added.
            If Not .Columns.Contains("KW") Then dc = .Columns.Add("KW", GetType(Double))
            If Not .Columns.Contains("Steuern") Then dc = .Columns.Add("Steuern", GetType(Double))
        End With
        ' Any statement that fails inside the loop, for example arithmetic on a null field, is
        ' skipped and the loop goes on, leaving that cell empty or unchanged.
        On Error Resume Next
        For Each row As System.Data.DataRow In odt.Get_DT.Rows
            ' byt_Kauf 1 gets a KW and a negated Gesamt. Values 2, 3 and 4 are left as read. Every
            ' other value gets a KW plus Steuern. KW is Stück × Kurs ÷ lon_KursProXNW ÷ WhrgKurs,
            ' rounded to 2 places: 10 × 50 ÷ 1 ÷ 1.25 = 400.00.
            Select Case row("byt_Kauf")
                Case 1
                    row("KW") = Class_KfmRechnen.KfmRunden((((row("dbl_Stueck") * row("dbl_Kurs")) / row("lon_KursProXNW")) / row("dbl_WhrgKurs")), 2)
                    ' The sign is flipped only in the in-memory table, and both the grid and the
                    ' report show the negative amount.
                    row("wae_Gesamt") = row("wae_Gesamt") * -1
                Case 2
                Case Else
                    If row("byt_Kauf") <> 3 AndAlso row("byt_Kauf") <> 4 Then
                        row("KW") = Class_KfmRechnen.KfmRunden((((row("dbl_Stueck") * row("dbl_Kurs")) / row("lon_KursProXNW")) / row("dbl_WhrgKurs")), 2)
                        ' Steuern is the sum of the three tax fields, each read through
                        ' Service.AusDB with 4 as its second argument.
                        row("Steuern") = Service.AusDB(row("wae_Abgeltungssteuer"), 4) + _
                                         Service.AusDB(row("wae_Kirchensteuer"), 4) + _
                                         Service.AusDB(row("wae_Soli"), 4)
                    End If
            End Select
        Next
        On Error GoTo 0

        DGV.DataSource = odt.Get_DT
    End Sub

    ''' <summary>
    ''' Both pickers share this handler; any change of either bound reloads the data.
    ''' </summary>
    Private Sub dtp_VonBis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_von.ValueChanged, dtp_Bis.ValueChanged
        If start Then Exit Sub
        Datei_einlesen()
    End Sub

    Private Sub DGV_einrichten()
        Dim dac As System.Windows.Forms.DataGridViewColumn
        With DGV
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AllowUserToResizeColumns = True

            ' Every column is hidden first, so only the columns configured below are shown. Helper
            ' columns such as byt_Kauf and lon_KursProXNW stay in the table for formatting and the
            ' report.
            For Each dac In .Columns
                dac.Visible = False
                dac.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            ' Each line sets order, visibility, width, alignment, header, sorting and format for
            ' one column. Only date, name, WP type and K/V can be sorted by the user.
            dac = .Columns("dat_Datum") : dac.DisplayIndex = 0 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : dac.HeaderText = "Datum" : dac.SortMode = DataGridViewColumnSortMode.Automatic : dac.DefaultCellStyle.Format = "dd.MM.yyyy" : dac = Nothing
            dac = .Columns("txt_Bezeichnung") : dac.DisplayIndex = 1 : dac.Visible = True : dac.Width = 150 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : dac.HeaderText = "Wertpapier" : dac.SortMode = DataGridViewColumnSortMode.Automatic : dac = Nothing
            dac = .Columns("txt_WPArt") : dac.DisplayIndex = 2 : dac.Visible = True : dac.Width = 50 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : dac.HeaderText = "WP Art" : dac.SortMode = DataGridViewColumnSortMode.Automatic : dac = Nothing
            dac = .Columns("txt_Art") : dac.DisplayIndex = 3 : dac.Visible = True : dac.Width = 50 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : dac.HeaderText = "K/V" : dac.SortMode = DataGridViewColumnSortMode.Automatic : dac = Nothing
            dac = .Columns("dbl_Stueck") : dac.DisplayIndex = 4 : dac.Visible = True : dac.Width = 100 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "###,##0.00###" : dac.HeaderText = "Stück / NW*" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("dbl_Kurs") : dac.DisplayIndex = 5 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "###,##0.00###" : dac.HeaderText = "Kurs*" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("dbl_WhrgKurs") : dac.DisplayIndex = 6 : dac.Visible = True : dac.Width = 70 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "###,##0.00###" : dac.HeaderText = "Dev.Kurs*" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("txt_waehrungskuerzel") : dac.DisplayIndex = 7 : dac.Visible = True : dac.Width = 40 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "###,##0.00###" : dac.HeaderText = "Whrg" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("KW") : dac.DisplayIndex = 8 : dac.Visible = True : dac.Width = 100 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Kurswert" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_Stueckzins") : dac.DisplayIndex = 9 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Stückzins" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_SpesenGesamt") : dac.DisplayIndex = 10 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Spesen" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_soEAGesamt") : dac.DisplayIndex = 11 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "so. E/A" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("Steuern") : dac.DisplayIndex = 12 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Steuern" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_Gesamt") : dac.DisplayIndex = 13 : dac.Visible = True : dac.Width = 110 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Gesamt" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_Abgeltungssteuer") : dac.DisplayIndex = 14 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Abgelt.St." : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_Soli") : dac.DisplayIndex = 15 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Soli" : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
            dac = .Columns("wae_Kirchensteuer") : dac.DisplayIndex = 16 : dac.Visible = True : dac.Width = 80 : dac.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : dac.DefaultCellStyle.Format = "n" : dac.HeaderText = "Ki.St." : dac.SortMode = DataGridViewColumnSortMode.NotSortable : dac = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Column names are compared in lower case, so the check does not depend on how the names are
    ''' capitalised.
    ''' </summary>
    Private Sub DGV2_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Gesamt") OrElse _
            LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("KW") Then
            ' Reads the hidden byt_Kauf cell of the same row; purchase rows (1) show Kurswert and
            ' the negated Gesamt in dark red.
            If DGV.Rows(e.RowIndex).Cells("byt_Kauf").Value = 1 Then
                e.CellStyle.ForeColor = System.Drawing.Color.DarkRed
                e.CellStyle.SelectionForeColor = System.Drawing.Color.DarkRed
            End If
        End If
        ' The three single tax columns are always dark green, whatever the transaction type.
        If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Abgeltungssteuer") OrElse _
            LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Soli") OrElse _
            LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Kirchensteuer") Then
            e.CellStyle.ForeColor = System.Drawing.Color.DarkGreen
            e.CellStyle.SelectionForeColor = System.Drawing.Color.DarkGreen
        End If
    End Sub

    Private Sub But_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Report.Click
        ReportAufruf(False)
    End Sub

    Private Sub But_ReportDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_ReportDesign.Click
        ReportAufruf(True)
    End Sub

    ''' <summary>
    ''' Entwicklung True opens the report designer; False opens the print preview.
    ''' </summary>
    Private Sub ReportAufruf(ByVal Entwicklung As Boolean)
        Dim sReportName As String = "XRWPKaufVerkaufListe.repx"

        Dim rep As New XtraReport
        Dim F_war As Form_warten = New Form_warten("Vorschau wird erstellt ...", True)
        F_war.Show()
        F_war.Refresh()
        rep.FilterString = ""
        ' The layout comes from the .repx file in the application's directory; rep takes its bands
        ' and parameters from it.
        rep.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReportName))

        ' Sorts the rows of the last query by date and then by WP type; only current, non-deleted
        ' rows are used.
        Dim dv As New DataView(odt.Get_DT, "", "dat_Datum, txt_WPArt", DataViewRowState.CurrentRows)
        rep.DataSource = dv

        XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReportName), True)
        ' Breaks the depot text into lines: a line break after the "Wertpapierdepots:" label and
        ' one at each "| " separator, so "Wertpapierdepots: A| B" becomes three lines.
        Dim temp As String = sDepotsPortfolios.Replace("Wertpapierdepots: ", "Wertpapierdepots:" & vbNewLine)
        temp = temp.Replace("| ", vbNewLine)
        temp = Trim(temp)
        ' The layout must define the parameters "Depots" and "vonbis".
        rep.Parameters("Depots").Value = temp

        rep.Parameters("vonbis").Value = dtp_von.Value.ToShortDateString & " - " & dtp_Bis.Value.ToShortDateString
        ' Stops the preview from prompting for parameters, since they are already set in code.
        rep.RequestParameters = False
        Class_Report.StandardReportParameter(rep)

        Class_Report.SetTextWatermarkInDemoversion(rep)

        ' The wait form is closed before the modal designer or preview opens.
        F_war.Ende()
        If Entwicklung Then
            rep.ShowDesignerDialog()
        Else
            rep.ShowPreviewMarginLines = False
            ' The preview is modal; once it closes, the preview form and the report are disposed.
            Dim Dr As New Form_Druckvorschau(rep, True, False)
            Dr.ShowDialog()
            Dr.Close()
            Dr.Dispose()
            rep.Dispose()
        End If
    End Sub
End Class
