' Lists the cash bookings of one depot in a read-only grid with a running balance, and lets the
' user add, change or delete bookings through Form_CashUmsatz. The constructor stores the depot's
' Guid and loads the Cash rows via Daten_Laden, then binds and sets up the grid. Daten_Laden fills
' the table, then recomputes each row's wae_Stand and the closing balance shown in
' labelKontostand. The new, change and delete actions each open the dialog modally with the
' current closing balance, and call Daten_Laden again unless the dialog reports Abbruch. Bookings
' that carry an ID__IDKaufVerkauf value are refused for change and delete.
Imports devexpress.XtraEditors

Public Class Form_Cash
    ''' <summary>
    ''' Helper built on this form; here it is used only to read the Guid of the selected grid row.
    ''' </summary>
    Private oForm As Class_Fenster = New Class_Fenster(Me)
    Private boStart As Boolean = True 'Zeigt an, dass die Daten grich geladen werden --> Kein Update der Form_Elemente
    ''' <summary>
    ''' Table wrapper for Cash over the program's shared connection; its DataTable is both the
    ''' grid's source and the place where the running balances are written.
    ''' </summary>
    Private Tc As Class_DBTabelle = New Class_DBTabelle("Cash", M_Prog.oDB.Conn)

    ''' <summary>
    ''' Closing balance after the last row in table order. It is set by each Daten_Laden and passed
    ''' to every Form_CashUmsatz this form opens.
    ''' </summary>
    Private KontoStand As Double
    ''' <summary>
    ''' Depot whose bookings are listed; the query and every dialog use it.
    ''' </summary>
    Private ID_Depot As System.Guid


    '********************************************************************************************************
    '*** Sub New -> Konstruktor_Methode
    '********************************************************************************************************
    Public Sub New(ByVal ID_Depot1 As System.Guid)


        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Must be set before Daten_Laden, whose query filters on it.
        ID_Depot = ID_Depot1

        Daten_Laden() 'Formdaten laden
        ' The grid is bound only after the first load, because DGV_einrichten looks up columns by
        ' name and expects all of the Cash columns to exist.
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = Tc.Get_DT  'sorgt für eine Sortierflag im DT der an DGV geknüpft ist
        DGV_einrichten()

        boStart = False

    End Sub

    '################################################################################################################################################################
    '###
    '###     Sub DGV
    '###
    '################################################################################################################################################################
    Private Sub Form_Cash_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If DGV.Rows.Count > 3 Then
            ' Scrolls to the last row index so the latest bookings are in view; with 10 rows,
            ' index 9 is brought on screen. With three rows or fewer, nothing is scrolled.
            DGV.FirstDisplayedScrollingRowIndex = CInt(DGV.Rows.Count - 1)
        End If
    End Sub

    '*********************************************************************************************************************************
    Private Sub Daten_Laden()
        'alle Zahlungen laden die mit diesem KP verbunden sind
        Tc.DT_aus_DB_fuellen("Select * From Cash WHERE ID__idDepot = {Guid {" & ID_Depot.ToString & "}} ORDER BY dat_Datum", False)

        ' Runs after every fill, so that wae_Stand and the label match the rows just loaded in the
        ' query's date order.
        KontoStaende_berechnen_in_DT()


    End Sub

    '*********************************************************************************************************************************
    Private Sub KontoStaende_berechnen_in_DT()
        ' Accumulates in table row order, which is the query's date order. Haben adds and Soll
        ' subtracts, and a non-numeric cell such as DBNull is skipped. Example: Haben 100 then
        ' Soll 30 gives wae_Stand 100 and then 70, and KontoStand ends at 70.
        Dim curKontostand As Double = 0

        For Each oRow As DataRow In Tc.Get_DT.Rows
            If IsNumeric(oRow("wae_Haben")) = True Then curKontostand = curKontostand + CDbl(oRow("wae_Haben"))
            If IsNumeric(oRow("wae_Soll")) = True Then curKontostand = curKontostand - CDbl(oRow("wae_Soll"))
            oRow("wae_Stand") = curKontostand
        Next

        'Kontostand speichern
        KontoStand = curKontostand

        'Kontostand anzeigen
        labelKontostand.Text = FormatNumber(KontoStand)
        ' When the balance is not negative, the colour is reset to the system text colour, so a
        ' reload after the balance turns positive clears the red.
        If curKontostand < 0 Then
            labelKontostand.ForeColor = System.Drawing.Color.Red
        Else
            labelKontostand.ForeColor = System.Drawing.SystemColors.WindowText
        End If
    End Sub


    '*********************************************************************************************************************************
    Private Sub DGV_einrichten()

        With DGV


            'Zeilenhöhe und font
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            ' Read-only, with full-row single selection, so SelectedRows(0) in Umsatz_aendern and
            ' Umsatz_loeschen is the one chosen booking.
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
            .AllowUserToResizeColumns = False

            'Spalten nicht sichtbar
            For Each oSpalte As DataGridViewColumn In .Columns
                ' Every bound column starts hidden, including ID columns such as
                ' ID__IDKaufVerkauf, whose values stay readable from the cells; only the five set
                ' up below are shown.
                oSpalte.Visible = False
            Next

            'Sichtbare Columns einrichten
            Dim oCol As DataGridViewColumn
            oCol = .Columns("dat_Datum")
            oCol.DisplayIndex = 0
            oCol.Visible = True
            oCol.Width = 80
            oCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            oCol.HeaderText = "Datum"
            ' This is the only column the user can sort; all the other shown columns are
            ' NotSortable.
            oCol.SortMode = DataGridViewColumnSortMode.Automatic
            oCol.DefaultCellStyle.Format = "dd.MM.yyyy"
            oCol = Nothing

            oCol = .Columns("txt_Text")
            ' Fill lets the text column take whatever width the fixed-width columns leave.
            oCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            oCol.DisplayIndex = 1
            oCol.Visible = True
            oCol.Width = 150
            oCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            oCol.HeaderText = "Text"
            oCol.SortMode = DataGridViewColumnSortMode.NotSortable
            oCol = Nothing

            oCol = .Columns("wae_Soll")
            oCol.DisplayIndex = 3
            oCol.Visible = True
            oCol.Width = 80
            oCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Format n shows group separators and the culture's default decimals, in line with
            ' FormatNumber on the balance label.
            oCol.DefaultCellStyle.Format = "n"
            oCol.HeaderText = "Soll -"
            oCol.SortMode = DataGridViewColumnSortMode.NotSortable
            oCol = Nothing

            oCol = .Columns("wae_Haben")
            oCol.DisplayIndex = 4
            oCol.Visible = True
            oCol.Width = 80
            oCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            oCol.DefaultCellStyle.Format = "n"
            oCol.HeaderText = "Haben +"
            oCol.SortMode = DataGridViewColumnSortMode.NotSortable
            oCol = Nothing

            oCol = .Columns("wae_Stand")
            oCol.DisplayIndex = 5
            oCol.Visible = True
            oCol.Width = 100 '110 - Verhalten zum Sortieren nach Datum verhindert das anzeigen der rechten Tabellengrenze
            oCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            oCol.DefaultCellStyle.Format = "n"
            oCol.HeaderText = "Stand"
            oCol.SortMode = DataGridViewColumnSortMode.NotSortable
            oCol = Nothing

        End With
    End Sub

    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        'Zeile markieren bevor Kontexmenuevents eintreten
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                ' A right-click selects the row, so context-menu actions act on the clicked
                ' booking through the selection. A header click gives RowIndex -1, and the
                ' exception that results is swallowed.
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        'negativen Kontostand rot anzeigen
        If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Stand") Then
            If e.Value < 0 Then
                e.CellStyle.ForeColor = System.Drawing.Color.Red
                ' The selection colour is set as well, so a negative balance stays red on the
                ' highlighted row.
                e.CellStyle.SelectionForeColor = System.Drawing.Color.Red
            End If
        End If
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header does not open the edit
        ' dialog.
        If e.RowIndex > -1 Then
            Umsatz_aendern()
        End If
    End Sub

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Umsatz_Neu()
    End Sub
    Private Sub AndernToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AndernToolStripMenuItem.Click
        Umsatz_aendern()
    End Sub

    Private Sub NeueBuchungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeueBuchungToolStripMenuItem.Click
        Umsatz_Neu()
    End Sub

    Private Sub LoeschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoeschenToolStripMenuItem.Click
        Umsatz_loeschen()
    End Sub

    Private Sub Umsatz_Neu()
        ' A new booking has no ID yet, hence Guid.Empty; the current closing balance is passed to
        ' the dialog.
        Dim o As New Form_CashUmsatz(eAenderArt.Neu, System.Guid.Empty, ID_Depot, KontoStand)
        o.ShowDialog()
        ' Any result other than Abbruch means the dialog may have changed data, so the table and
        ' balances are reloaded.
        If o.Get_Result <> M_Prog.eAenderArt.Abbruch Then
            Me.Daten_Laden()
        End If
        ' Close and then Dispose, because a form shown with ShowDialog is not disposed when it
        ' closes.
        o.Close()
        o.Dispose()

    End Sub


    Private Sub Umsatz_aendern()
        Dim ID_UMS As Guid = oForm.DGV_GewaehlteZeile_ID(Me.DGV)
        ' An empty Guid from the helper means no usable row is selected.
        If ID_UMS = System.Guid.Empty Then Exit Sub

        'wenn das Feld nicht gefüllt ist, dann ID ist empty
        Dim ID_T As Object = Me.DGV.SelectedRows(0).Cells("ID__IDKaufVerkauf").Value
        Dim boAusHandel As Boolean = True
        ' Only DBNull or an empty Guid counts as a manual booking. If the value cannot be
        ' converted to a Guid, the exception is swallowed and boAusHandel stays True, so the
        ' booking is refused.
        Try
            If IsDBNull(CObj(ID_T)) = True OrElse CType(ID_T, System.Guid) = System.Guid.Empty Then
                boAusHandel = False
            End If
        Catch ex As Exception
        End Try

        ' Bookings generated by a trade are changed through the trade that caused them, so the
        ' dialog is not opened.
        If boAusHandel Then
            'Das sind die Umsätze die durch Werpapierhandel entstanden sind
            Windows.Forms.MessageBox.Show("Der Umsatz wurde von einem Wertpapierkauf, -verkauf oder -ertrag generiert." & vbNewLine & _
                                          "Ändern Sie ggf. die auslösende Aktion (Kauf, Verkauf, Ertrag).", "Änderung nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        Dim o As Form_CashUmsatz = New Form_CashUmsatz(eAenderArt.Aendern, ID_UMS, Me.ID_Depot, KontoStand)
        o.ShowDialog()
        If o.Get_Result <> M_Prog.eAenderArt.Abbruch Then
            Me.Daten_Laden()
        End If
        o.Close()
        o.Dispose()

    End Sub

    Private Sub Umsatz_loeschen()
        Dim ID_UMS As Guid = oForm.DGV_GewaehlteZeile_ID(Me.DGV)
        If ID_UMS = System.Guid.Empty Then Exit Sub

        'wenn das Feld nicht gefüllt ist, dann ID ist empty
        Dim ID_T As Object = Me.DGV.SelectedRows(0).Cells("ID__IDKaufVerkauf").Value
        Dim boAusHandel As Boolean = True
        Try
            ' Same trade check as in Umsatz_aendern: rows linked through ID__IDKaufVerkauf cannot
            ' be deleted here.
            If IsDBNull(CObj(ID_T)) = True OrElse CType(ID_T, System.Guid) = System.Guid.Empty Then
                boAusHandel = False
            End If
        Catch ex As Exception
        End Try

        If boAusHandel Then
            'Das sind die Umsätze die durch Werpapierhandel entstanden sind
            Windows.Forms.MessageBox.Show("Der Umsatz wurde von einem Wertpapierkauf, -verkauf oder -ertrag generiert." & vbNewLine & _
                                          "Ändern Sie ggf. die auslösende Aktion (Kauf, Verkauf, Ertrag).", "Änderung nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        ' Loeschen mode passes the booking's ID. The dialog reports the outcome, and the table is
        ' reloaded unless it returns Abbruch.
        Dim o As Form_CashUmsatz = New Form_CashUmsatz(eAenderArt.Loeschen, ID_UMS, Me.ID_Depot, KontoStand)
        o.ShowDialog()
        If o.Get_Result <> M_Prog.eAenderArt.Abbruch Then
            Me.Daten_Laden()
        End If
        o.Close()
        o.Dispose()

    End Sub

End Class
