' Shows two read-only grids in one window: old and new security prices with their change, and
' depot balances with their change. A caller passes one table to Erstaufruf and one to
' DGV_Depot_Einrichten. Each method binds its table, hides every column, then shows, orders and
' formats only the known columns by name, so both tables must contain those columns. The form has
' no control box while prices are updated, so it can't be closed from its title bar; Ende sorts
' the price grid and shows the close button. Summenzeile_formatieren reads the depot grid's last
' row as the totals row, and both CellFormatting handlers colour the change columns by sign.
Imports System.Windows.Forms

''' <summary>
'''   Zeigt Wertpapierkurse und Depotstände mit ihren Veränderungen an.
''' </summary>
Public Class Form_KursTabelle
    ''' <summary>
    '''   Die Tabelle mit den Kursdaten.
    ''' </summary>
    Private DT As DataTable

    ''' <summary>
    ''' Created with this form when the field is initialised, which happens before the constructor
    ''' body runs, so the constructor can call ForSmallScreens right after InitializeComponent.
    ''' </summary>
    Private oForm As vermoegensbilanz.Class_Fenster = New Class_Fenster(Me)

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.StartPosition = FormStartPosition.CenterScreen
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    '''   Einrichten des Datagridviews und Anzeigen.
    ''' </summary>
    ''' <param name="DT1">
    '''   Die DataTable (Kopie aus DB)
    ''' </param>
    Public Sub Erstaufruf(ByVal DT1 As DataTable)
        Dim col As DataGridViewColumn

        ' The field keeps the same table the grid is bound to.
        DT = DT1
        ' Binding comes before the column setup because the grid generates its columns from the
        ' table when bound; the lookups by name below rely on those generated columns.
        DGV.DataSource = DT

        With DGV
            ' Ausrichtung Tabelle
            .RowTemplate.Height = 22
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = Color.WhiteSmoke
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

            ' Formatieren
            .DefaultCellStyle.SelectionBackColor = Color.LightYellow
            .DefaultCellStyle.SelectionForeColor = Color.Black

            ' Unsichtbar machen
            For Each col In .Columns
                col.Visible = False
            Next

            ' txt_Bezeichnung
            With .Columns("txt_Bezeichnung")
                ' The only Fill column, so it takes whatever width the fixed-width columns leave
                ' over.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 0
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = Mid$(.DataPropertyName, 5)

                .HeaderText = "Wertpapier"
            End With

            ' txt_WPArt
            With .Columns("txt_WPArt")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = Mid$(.DataPropertyName, 5)

                .HeaderText = "Art"
            End With

            ' dat_Kursdatum
            With .Columns("dat_Kursdatum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Kurs vom"
                ' Clicking the header sorts by the underlying date value, not by the formatted
                ' dd.MM.yyyy text.
                .SortMode = DataGridViewColumnSortMode.Automatic

                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            ' txt_waehrungskuerzel 
            With .Columns("txt_waehrungskuerzel")
                .DisplayIndex = 3
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Whrg"
            End With

            ' dbl_aktKurs
            With .Columns("dbl_aktKurs")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "alter Kurs"

                ' Three decimals with culture grouping: 1234.5678 is shown as 1,234.568 in an
                ' English locale.
                .DefaultCellStyle.Format = "#,##0.000"
            End With


            ' dbl_NKurs
            With .Columns("dbl_NKurs")
                .DisplayIndex = 5
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "neuer Kurs"

                .DefaultCellStyle.Format = "#,##0.000"
                .DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            End With

            ' dbl_Veraenderung
            With .Columns("dbl_Veraenderung")
                .DisplayIndex = 6
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Veränderung"

                ' The three sections cover positive, negative and zero, so the sign is always
                ' written out: 12.5 shows as "+ 12.50", -3 as "- 3.00", and 0 gets neither sign.
                .DefaultCellStyle.Format = "+ #,##0.00;- #,##0.00; #,##0.00"
            End With

            ' dbl_VeraenderungP
            With .Columns("dbl_VeraenderungP")
                .DisplayIndex = 7
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Verändg %"

                ' The percent sign multiplies by 100, so the column holds fractions: 0.053 shows
                ' as "+ 5.3 %", and a negative value such as -0.12 takes the second section and
                ' shows as "- 12.0 %".
                .DefaultCellStyle.Format = "+ ###0.0 %; - ###0.0 %; ###0.0 %"
            End With

            ' dat_KursdatumNeu
            With .Columns("dat_KursdatumNeu")
                .DisplayIndex = 8
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Kursdatum"
                .SortMode = DataGridViewColumnSortMode.Automatic

                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            ' txt_KursVon
            With .Columns("txt_KursVon")
                .DisplayIndex = 9
                .Visible = True
                .Width = 130
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Info"
            End With
        End With
    End Sub

    ''' <summary>
    '''   Wenn Spalte dbl_Veraenderung oder dbl_VeraenderungP sind die negativen Zahlen rot, die positiven grün dargestellt.
    ''' </summary>
    Private Sub DataGridView_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        ' Both column indexes are looked up by name on every formatting call; cells of any other
        ' column keep their default style.
        If e.ColumnIndex = DGV.Columns("dbl_Veraenderung").Index OrElse e.ColumnIndex = DGV.Columns("dbl_VeraenderungP").Index Then
            ' Empty database values are left uncoloured.
            If Not e.Value Is DBNull.Value Then
                ' negative Werte farblich hervorheben...
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If

                If e.Value > 0 Then
                    e.CellStyle.ForeColor = Color.DarkGreen
                    e.CellStyle.SelectionForeColor = Color.DarkGreen
                End If
            End If
        End If
    End Sub

#Region "Depot DGV"
    ''' <summary>
    '''   Einrichten des Datagridviews und Anzeigen.
    ''' </summary>
    ''' <param name="dt">
    '''   Die DataTable (Kopie aus DB)
    ''' </param>
    Public Sub DGV_Depot_Einrichten(ByVal dt As DataTable)
        Dim col As DataGridViewColumn

        ' Unlike Erstaufruf, this table is only bound and not kept in a field. It is bound before the
        ' form is shown, and Mono's grid binds anew when its window is made, dropping the columns set
        ' up below, so the window is made first.
        Dim Fenster As IntPtr = DGV_Depot.Handle
        DGV_Depot.DataSource = dt

        With DGV_Depot
            ' Ausrichtung Tabelle
            .RowTemplate.Height = 22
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


            With .DefaultCellStyle
                ' The selection colours copy the normal cell colours, so a selected depot row
                ' looks like any other row.
                .SelectionBackColor = .BackColor
                .SelectionForeColor = .ForeColor
            End With


            ' Unsichtbar machen
            For Each col In .Columns
                col.Visible = False
            Next


            With .Columns("txt_Vertragsnummer")
                .DisplayIndex = 0
                .Width = 100
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Depot Nr"
            End With

            ' Bank / Sparkasse
            With .Columns("txt_Firma1")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 1
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bank/Spk."
            End With

            ' Bankdepotbezeichnung
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 2
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Name"
            End With

            ' Startwert
            With .Columns("wae_Startwert")
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "alter Stand"

                .DefaultCellStyle.Format = "#,##0.00"
            End With

            ' Endwert
            With .Columns("wae_WertAktuell")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "neuer Stand"

                .DefaultCellStyle.Format = "#,##0.00"
                .DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            End With

            ' Wertveränderung
            With .Columns("wae_Endwert")
                .DisplayIndex = 5
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Veränderung"

                ' This column is shown as the change of the balance and coloured by sign in
                ' DGV_Depot_CellFormatting; 250 appears as "+ 250.00".
                .DefaultCellStyle.Format = "+ #,##0.00;- #,##0.00; #,##0.00"
            End With

            ' Rendite  (Prozent)
            With .Columns("dbl_Rendite")
                .DisplayIndex = 6
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Verändg %"

                ' Same percent rule as in the price grid: a value of 0.021 shows as "+ 2.1 %".
                .DefaultCellStyle.Format = "+ ###0.0 %; - ###0.0 %; ###0.0 %"
            End With

            ' Auswahl aufheben
            .ClearSelection()
        End With
    End Sub

    ''' <summary>
    '''   Wenn Spalte wae_Endwert oder dbl_Rendite sind die negativen Zahlen rot, die positiven grün dargestellt.
    ''' </summary>
    Private Sub DGV_Depot_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_Depot.CellFormatting
        ' Applies the same sign colouring as the price grid, here to the change and yield columns.
        If e.ColumnIndex = DGV_Depot.Columns("wae_Endwert").Index OrElse e.ColumnIndex = DGV_Depot.Columns("dbl_Rendite").Index Then
            If Not e.Value Is DBNull.Value Then
                ' negative Werte farblich hervorheben...
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If

                If e.Value > 0 Then
                    e.CellStyle.ForeColor = Color.DarkGreen
                    e.CellStyle.SelectionForeColor = Color.DarkGreen
                End If
            End If
        End If
    End Sub

    ''' <summary>
    '''   Die neu berechneten Gesamtsummen eintragen
    ''' </summary>
    Public Sub Summenzeile_formatieren()
        ' Expects at least one row and treats the last one as the totals row, drawn in bold Arial
        ' 9.
        DGV_Depot.Rows(DGV_Depot.Rows.Count - 1).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        ' Blocks the UI thread for one second; Update then repaints the form at once instead of
        ' waiting for the message loop.
        System.Threading.Thread.Sleep(1000)
        Me.Update()

        ' The label shows the totals row's change, formatted by FormatNumber with the regional
        ' number settings.
        lbl_Wertveraenderung.Text = FormatNumber(DGV_Depot.Rows(DGV_Depot.Rows.Count - 1).Cells("wae_Endwert").Value)

        ' Only a negative total turns the label red; otherwise its colour is left as it was.
        If DGV_Depot.Rows(DGV_Depot.Rows.Count - 1).Cells("wae_Endwert").Value < 0 Then lbl_Wertveraenderung.ForeColor = Color.Red
    End Sub

#End Region

    Private Sub Form_KursTabelle_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.BringToFront()

        ' Clearing both grids here means neither starts with a highlighted row. Turning ControlBox
        ' off removes the title bar buttons, leaving but_schliessen as the way to close the form,
        ' and that button is only made visible in Ende.
        DGV.ClearSelection()
        DGV_Depot.ClearSelection()
        ControlBox = False
    End Sub

    ''' <summary>
    '''   Aktion nach der Kursaktualisierung. Sortieren nach der größten Renditeveränderung.
    ''' </summary>
    ''' <remarks>
    '''   Prozentsätze größte oben.
    ''' </remarks>
    Public Sub Ende()

        ' Sortieren
        '================================
        ' Prozent 
        DGV.Sort(DGV.Columns("dbl_VeraenderungP"), System.ComponentModel.ListSortDirection.Descending)
        ' The sort just above puts the largest percent gains first and the largest losses last.
        ' Hiding LabelHW and showing the close button marks the end of the update.
        LabelHW.Visible = False
        but_schliessen.Visible = True
        DGV.ClearSelection()
    End Sub


    ' Schliessen
    '======================================
    Private Sub but_schliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        ' This is the exit path left once ControlBox has been switched off in the Shown handler.
        Me.Close()
    End Sub


End Class
