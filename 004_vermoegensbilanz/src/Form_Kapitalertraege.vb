' Shows one year's capital income and how far the exemption orders are used, with the year picked
' in NUD_Jahr. Aufruf is the single refresh path. It loads the year's data through
' Class_EinAus_Umsaetze and adds owner names. It then puts column totals into the labels, binds
' both grids and drops exemption orders not valid in that year. Last, it feeds those orders to the
' bar chart and sets up the grid columns. The start flag keeps NUD_Jahr_ValueChanged from
' refreshing until the first Aufruf has finished, because Load changes NUD_Jahr.Value before that
' first call.
Imports vb = Microsoft.VisualBasic
Imports DevExpress.XtraCharts

Public Class Form_Kapitalertraege

    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' True until the end of the first Aufruf; while it is True, a change of NUD_Jahr does not
    ''' trigger a second, overlapping refresh.
    ''' </summary>
    Dim start As Boolean = True
    ''' <summary>
    ''' Holds the income table from the latest Aufruf; each refresh replaces the reference.
    ''' </summary>
    Private dt_KE As DataTable
    Public Sub New()
        InitializeComponent()

        ' Fills the header panel with a gradient between two blues, at an angle of 90.
        M_Prog.SetGradientToPanel(Me.PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        ' The report design button is shown only when M_Prog.Entwicklung is True.
        But_ReportDesign.Visible = M_Prog.Entwicklung

    End Sub

    Private Sub Form_Kapitalertraege_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the year raises ValueChanged, but start is still True, so the data is loaded
        ' only once, by the Aufruf call below.
        NUD_Jahr.Value = Today.Year
        Aufruf()
    End Sub
    Public Sub Aufruf()
        Dim dsFstA As DataSet
        Dim dtFStA As DataTable
        Dim Row As DataRow
        Dim dt As DataTable = Nothing
        Dim i As Integer
        dtFStA = New DataTable

        Dim oUebs As New Class_EinAus_Umsaetze
        Cursor = Cursors.WaitCursor
        ' Both the main form and this form are locked while the data is computed; the Finally
        ' block unlocks them again even if the call throws.
        M_Prog.MainForm.Enabled = False
        Me.Enabled = False
        Try
            ' The year comes from the spinner; all other arguments are fixed for this view.
            oUebs.Umsaetze_ermitteln(CInt(NUD_Jahr.Value), 0, "", False, 1, True, True)
            dt = oUebs.Get_DT_Umsaetze
            ' Copy gives this form its own table, so the row removals and the added column below
            ' leave the table held by oUebs unchanged.
            dtFStA = oUebs.Get_DT_FStA.Copy
            dt_KE = dt
        Finally
            M_Prog.MainForm.Enabled = True
            Me.Enabled = True
        End Try
        ' The owner column is filled per row from the Inhaber key through oPersonen.Get_Name and
        ' is shown in the grid as "Begünstigter".
        dt.Columns.Add("sName", GetType(String))
        For Each Row In dt.Rows
            Row("sName") = M_Prog.oPersonen.Get_Name(Row("Inhaber"))
        Next
        ' An empty filter makes Compute sum over all rows; Tag keeps the value from AusDB, and
        ' Text gets the formatted copy below.
        lbl_Brutto.Tag = AusDB(dt.Compute("Sum(Brutto)", ""), 4)
        lbl_Netto.Tag = AusDB(dt.Compute("Sum(Netto)", ""), 4)
        lbl_ZAST.Tag = AusDB(dt.Compute("Sum(ZAST)", ""), 4)
        lbl_Soli.Tag = AusDB(dt.Compute("Sum(Soli)", ""), 4)
        lbl_QuellenSt.Tag = AusDB(dt.Compute("Sum(QSt)", ""), 4)
        lbl_KiSt.Tag = AusDB(dt.Compute("Sum(KiSt)", ""), 4)

        ' FormatNumber is called without digit arguments, so it formats with its default settings.
        lbl_Brutto.Text = FormatNumber(lbl_Brutto.Tag)
        lbl_Netto.Text = FormatNumber(lbl_Netto.Tag)
        lbl_ZAST.Text = FormatNumber(lbl_ZAST.Tag)
        lbl_Soli.Text = FormatNumber(lbl_Soli.Tag)
        lbl_KiSt.Text = FormatNumber(lbl_KiSt.Tag)
        lbl_QuellenSt.Text = FormatNumber(lbl_QuellenSt.Tag)

        ' Mono's grid binds anew when its window is made, dropping the columns set up below, and for a new
        ' table (another year) makes columns only with AutoGenerateColumns
        For Each g As DataGridView In {DGV_KE, DGV_FSTA} : g.Handle.ToString() : g.AutoGenerateColumns = True : Next
        ' The tables must be bound before the einrichten methods run, because those methods look
        ' up the generated columns by name.
        DGV_KE.DataSource = dt
        DGV_FSTA.DataSource = dtFStA

        ' Joins bank and account holder with a line break into one text per order; the FStA grid
        ' hides this column, since it is not in the list that einrichten makes visible.
        dtFStA.Columns.Add("KIuName", GetType(String))
        For Each Row In dtFStA.Rows
            Row("KIuName") = Row("txt_Firma1") + vbCrLf + Row("txt_Name")
        Next
        ' Runs backwards so that removing row i does not shift rows not yet checked. A row is
        ' dropped if it ended before 1 January or starts after 31 December of the chosen year. For
        ' 2023, an order valid until 31.12.2022 and one valid from 01.01.2024 are both removed. An
        ' order with no dates, or dates overlapping 2023, stays.
        For i = dtFStA.Rows.Count - 1 To 0 Step -1
            If IsDate(dtFStA.Rows(i)("dat_gueltigBis")) Then
                If dtFStA.Rows(i)("dat_gueltigBis") < New Date(CInt(NUD_Jahr.Value), 1, 1) Then
                    dtFStA.Rows.Remove(dtFStA.Rows(i))
                    ' Skips the start-date check, because row i has already been removed.
                    Continue For
                End If
            End If
            If IsDate(dtFStA.Rows(i)("dat_gueltigAb")) Then
                If dtFStA.Rows(i)("dat_gueltigAb") > New Date(CInt(NUD_Jahr.Value), 12, 31) Then
                    dtFStA.Rows.Remove(dtFStA.Rows(i))
                End If
            End If
        Next

        ' The chart reads only Tables(0) of this DataSet, so dtFStA must be its only table.
        dtFStA.TableName = "FStA"
        dsFstA = New DataSet("dsFStA")
        dsFstA.Tables.Add(dtFStA)
        ' True lets the chart pick its Y range automatically for the new data.
        BalkenDiagramm(dsFstA, True)

        DataGridView_KE_einrichten()
        DataGridView_FSTA_einrichten()

        Label3.Text = "Voraussichtliche Beanspruchung der Freistellungsaufträge im Jahr " + NUD_Jahr.Value.ToString + " *"


        oUebs = Nothing
        ' Only now may NUD_Jahr changes trigger a refresh.
        start = False
        Cursor = Cursors.Default
    End Sub
    
    Private Sub Form_Kapitalertraege_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Clears the selection the grids make when first shown; any error here is ignored.
            DGV_KE.ClearSelection()
            DGV_FSTA.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub NUD_Jahr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD_Jahr.ValueChanged
        ' Ignores changes made before the first load has finished.
        If start = True Then Exit Sub
        Aufruf()
        Try
            ' Deselects the first row after a reload; the Try absorbs the error raised when a grid
            ' has no rows.
            DGV_KE.Rows(0).Selected = False
            DGV_FSTA.Rows(0).Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets up the income grid's layout after binding. It hides every column, then shows and
    ''' formats only the named ones in a fixed order, and sorts by date. Each named column must
    ''' exist in the bound table, since a missing name makes .Columns(...) return Nothing.
    ''' </summary>
    Sub DataGridView_KE_einrichten()
        With DGV_KE
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            ' Switching auto-generation off after binding keeps the columns already made.
            .AutoGenerateColumns = False

            ' Every column starts hidden, so key columns such as Inhaber stay out of view unless
            ' they are listed below.
            For Each Spalte As DataGridViewColumn In .Columns
                Spalte.Visible = False
            Next
            With .Columns("Datum")
                .DisplayIndex = 0
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Datum"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With
            ' Art is given a position and format but stays hidden.
            With .Columns("Art")
                .DisplayIndex = 1
                .Visible = False
                .Width = 20
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
                .DefaultCellStyle.Format = "0"
            End With
            With .Columns("sKI")
                .DisplayIndex = 2
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bank, Spk, Versg."
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With .Columns("Bezeichnung")
                .DisplayIndex = 3
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            ' Display index 4 is not assigned by any column here; sName comes after Bezeichnung.
            With .Columns("sName")
                .DisplayIndex = 5
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Begünstigter"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With .Columns("Brutto")
                .DisplayIndex = 6
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Bruttoertrag"
            End With
            With .Columns("QSt")
                .DisplayIndex = 7
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "QuellenSteuer"
            End With
            With .Columns("ZAST")
                .DisplayIndex = 8
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "AbgeltungsSt* "
            End With
            With .Columns("pZAST")
                .DisplayIndex = 9
                .Visible = True
                .Width = 39
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#0.00"
                .HeaderText = " %"
            End With
            With .Columns("Soli")
                .DisplayIndex = 10
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Soli"
            End With
            With .Columns("KiSt")
                .DisplayIndex = 11
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "KirchenSt"

            End With
            With .Columns("Netto")
                .DisplayIndex = 12
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Nettoertrag"
            End With
            With .Columns("NVB")
                .DisplayIndex = 13
                .Visible = True
                .Width = 25
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "NV"
            End With
            ' Sorting a bound grid sorts by the Datum column, oldest first.
            .Sort(.Columns("Datum"), System.ComponentModel.ListSortDirection.Ascending)

        End With
    End Sub
    ''' <summary>
    ''' Sets up the exemption order grid the same way: all columns are hidden, then the listed ones
    ''' are shown in order. Single selection and no tool tips apply to this grid.
    ''' </summary>
    Sub DataGridView_FSTA_einrichten()
        With DGV_FSTA
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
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
            .AutoGenerateColumns = False

            For Each Spalte As DataGridViewColumn In .Columns
                Spalte.Visible = False
            Next

            ' "von" shows the holder's name and "an" shows the institution, both sharing the spare
            ' width.
            With .Columns("txt_Name")
                .DisplayIndex = 0
                .Visible = True

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "von"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End With
            With .Columns("txt_Firma1")
                .DisplayIndex = 1
                .Visible = True

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "an"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With .Columns("dat_gueltigAb")
                .DisplayIndex = 2
                .Visible = True

                .Width = 80
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "gültig ab"

            End With
            With .Columns("dat_gueltigBis")
                .DisplayIndex = 3
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "gültig bis"
            End With
            With .Columns("wae_Freistellungsbetrag")
                .DisplayIndex = 4
                .Visible = True

                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Betrag"

            End With
            ' "beansprucht" and "frei" must be columns of the FStA table, because they are looked
            ' up by name.
            With .Columns("beansprucht")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "beansprucht"
            End With
            With .Columns("frei")
                .DisplayIndex = 6
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "frei"

            End With

        End With
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the topic einkapverm.htm in the help file at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "einkapverm.htm")

    End Sub
    ''' <summary>
    ''' Binds the chart to the first table of dsFstA. True gives an automatic Y range, and False
    ''' fixes the current one. Point labels show the series name and value on two lines. Values of
    ''' the series in the Series collection are shown as percentages with two decimals.
    ''' </summary>
    Private Sub BalkenDiagramm(ByVal dsFstA As DataSet, ByVal YneuScalieren As Boolean)
        Dim Diagramm As XYDiagram = ChartControl1.Diagram
        Dim series As Series

        If YneuScalieren = True Then
            Diagramm.AxisY.Range.Auto = True
        Else
            Diagramm.AxisY.Range.Auto = False
        End If

        ChartControl1.SeriesTemplate.PointOptions.Pattern = "{S}" & vbCrLf & "{V}"

        With ChartControl1
            .DataSource = dsFstA.Tables(0)
        End With

        For Each series In ChartControl1.Series
            series.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
            series.PointOptions.ValueNumericOptions.Precision = 2
        Next

    End Sub

    ''' <summary>
    ''' Asks Class_FStA for the FStA report, passing mode 2 and the chosen year.
    ''' </summary>
    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click
        Dim oFstA As New Class_FStA
        oFstA.Report_FStA(2, CInt(NUD_Jahr.Value))
        oFstA = Nothing
    End Sub

    Private Sub But_ReportDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_ReportDesign.Click
        Dim oFstA As New Class_FStA
        ' Same report call with mode 1; its button is only visible when M_Prog.Entwicklung is
        ' True.
        oFstA.Report_FStA(1, CInt(NUD_Jahr.Value))
        oFstA = Nothing
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
