' A read-only window that shows a computed payment plan in a grid. ZeigeZahlungsplan binds the
' plan's view to DGV, stores which optional columns to show and then calls
' DataGridView_einrichten, which hides all bound columns and shows a fixed set in a set order,
' format and width. When the window appears, the Shown handler clears the initial selection.
Imports System.Windows.Forms
Public Class Form_Zahlungsplan

    Private Start As Boolean = True
    Private SpalteAuszahlung As Boolean = True
    Private SpalteSteuerKursgewinn As Boolean = True

    Public Sub New()
        InitializeComponent()
        Start = False
    End Sub

    ''' <summary>
    ''' oZP must be a Class_Zahlungsplan, or the cast throws. The two flags are stored before
    ''' DataGridView_einrichten runs, because that method reads them to show or hide the payout and
    ''' price-gain tax columns.
    ''' </summary>
    Public Sub ZeigeZahlungsplan(ByVal oZP As Object, ByVal SpalteAusz As Boolean, ByVal SpalteSteuerKursgewinn As Boolean)
        Dim zp As Class_Zahlungsplan = CType(oZP, Class_Zahlungsplan)
        Me.SpalteAuszahlung = SpalteAusz
        Me.SpalteSteuerKursgewinn = SpalteSteuerKursgewinn

        DGV.DataSource = zp.GetDV
        DataGridView_einrichten()
    End Sub

    ''' <summary>
    ''' Columns are found by the names of the bound view; if the view lacks one of these names,
    ''' Columns returns Nothing and the following With block throws.
    ''' </summary>
    Private Sub DataGridView_einrichten()
        With DGV
            .RowTemplate.Height = 20
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = System.Drawing.SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' Set after binding, so the columns already generated from the data source stay; every
            ' column is hidden first and only the ones listed below are shown again.
            .AutoGenerateColumns = False

            For Each column As DataGridViewColumn In .Columns
                column.Visible = False
            Next

            With .Columns("Datum")
                .DisplayIndex = 0
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("sText")
                .DisplayIndex = 1
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Text"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End With

            With .Columns("Zinssatz")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Zinssatz"
                .DefaultCellStyle.Format = "#0.000"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("ZinszahlungBrutto")
                .DisplayIndex = 3
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Zins Brutto"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                ' Format n shows the number with group separators and the culture's default
                ' decimals, e.g. 1234.5 as 1.234,50 under German settings.
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("ZinszahlungNetto")
                .DisplayIndex = 4
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Zins Netto"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("Ein")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Kapital Einz."
                .DefaultCellStyle.Format = "n"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("Aus")
                .DisplayIndex = 6
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Kapital Ausz."
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' Shown by the block above and then overridden here with the flag given to
            ' ZeigeZahlungsplan; the tax column below is handled the same way.
            .Columns("Aus").Visible = Me.SpalteAuszahlung
            
            ' Unlike the other columns, Kapital gets no SortMode, so it keeps the grid's default.
            With .Columns("Kapital")
                .DisplayIndex = 7
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Kapital"
            End With

            With .Columns("Steuer")
                .DisplayIndex = 8
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Steuer Kursg."
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
            End With

            .Columns("Steuer").Visible = Me.SpalteSteuerKursgewinn

            With .Columns("Liquiditaet")
                .DisplayIndex = 9
                .Visible = True
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "  -Aufwand / +Ertrag"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
            End With
            ' Rows are sorted by date once in code; the user cannot re-sort, because the columns
            ' are not sortable.
            .Sort(.Columns("Datum"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    ''' <summary>
    ''' The grid selects its first row by default; clearing the selection once the window is shown
    ''' leaves no row highlighted. Any error here is ignored so it cannot stop the window from
    ''' opening.
    ''' </summary>
    Private Sub Form_Zahlungsplan_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            If DGV.RowCount > 0 Then
                DGV.ClearSelection()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
