''' <summary>
''' Shows a customer's income and expense entries from the EinAusUnreg table side by side in two
''' read-only grids, and lets the user add, view or change, and delete them through a separate
''' dialog. Aufruf must be called to load both lists, bind them to the grids, lay out the columns
''' and show the window. The add, edit and delete buttons, menu items and row double-clicks all call
''' EADetailsAufruf. It takes the selected row's ID, runs the dialog, and unless the dialog was
''' cancelled, reloads the affected list and reselects the entry. The ID field carries that key from
''' EADetailsAufruf to DGVZeile_markieren.
''' </summary>
Public Class Form_HHEinAus
    Private oHH As New Class_Haushaltsbuch
    ''' <summary>
    ''' Helper built around this form; EADetailsAufruf uses it to read the ID of a grid's selected
    ''' row.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)


    'Datatable, alle Einnahmen - werden in Enddatum eingefügt
    'Datatable, alle Ausgaben - werden in Enddatum eingefügt
    Dim DT_Ein, DT_Aus As New DataTable

    ''' <summary>
    ''' Both wrappers point at the same EinAusUnreg table. Only the query passed to
    ''' DT_aus_DB_fuellen separates incomes (jn__EinAus true) from expenses (false), and each object
    ''' keeps its own rows for its own grid.
    ''' </summary>
    Private oT_Ein As New Class_DBTabelle("EinAusUnreg", oDB.Conn)
    Private oT_Aus As New Class_DBTabelle("EinAusUnreg", oDB.Conn)
    ''' <summary>
    ''' Key of the entry last handled by the dialog, set in EADetailsAufruf and read by
    ''' DGVZeile_markieren to find that row again after a reload.
    ''' </summary>
    Private ID As Guid


    ''' <summary>
    ''' The panel gradient can only be applied after InitializeComponent has created PanelUEBS.
    ''' </summary>
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' Loads, binds, lays out, then shows, and this order matters. DataGridView_einrichten looks up
    ''' columns by name, and those columns exist only once the grid is bound to a filled table.
    ''' </summary>
    Public Sub Aufruf()

        DTs_aus_DB_fuellen(True)
        DTs_aus_DB_fuellen(False)
        'Die Datagridview soll die DT anzeigen 

        ' Mono's grid binds anew when its window is made, dropping the columns set up below
        For Each g As DataGridView In {DGV_Einnahmen, DGV_Ausgaben} : g.Handle.ToString() : Next
        DGV_Einnahmen.DataSource = oT_Ein.Get_DT
        DGV_Ausgaben.DataSource = oT_Aus.Get_DT

        DataGridView_einrichten(True)
        DataGridView_einrichten(False)
        Me.Show()
    End Sub

    ''' <summary>
    ''' Loads incomes (Ein True) or expenses (Ein False) for the current IDKunde into the matching
    ''' wrapper, leaving out entries with a zero amount. The customer key is written into the SQL as
    ''' a Guid literal, and errors are passed to Class_Fehler instead of being thrown.
    ''' </summary>
    Private Sub DTs_aus_DB_fuellen(ByVal Ein As Boolean)
        'DTFuell
        Try
            Dim Sql As String
            If Ein Then
                Sql = " SELECT * FROM EinAusUnreg " & _
                " WHERE wae_Betrag <> 0 AND ID__idKunde={Guid {" & IDKunde.ToString & "}} AND jn__EinAus=true " & _
                " ORDER BY dat_Datum DESC"
                'Sortiert muss nach Datum, aber danach muss die DB sortiert sein (Einnahme immer
                'am gleichen Tag vor Ausgabe)
                oT_Ein.DT_aus_DB_fuellen(Sql, False)
            Else
                ' Same filter as for incomes except jn__EinAus=false; selecting EinAusUnreg.*
                ' yields the same columns as * here.
                Sql = " SELECT EinAusUnreg.* FROM EinAusUnreg " & _
                " WHERE wae_Betrag <> 0 AND ID__idKunde={Guid {" & IDKunde.ToString & "}} AND jn__EinAus=false " & _
                " ORDER BY dat_Datum DESC"
                oT_Aus.DT_aus_DB_fuellen(Sql, False)
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection a grid makes by itself after binding, so no entry looks chosen before
    ''' the user clicks one; any failure is ignored.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DGV_Einnahmen.ClearSelection()
            DGV_Ausgaben.ClearSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lays out one grid: read-only, with whole-row, single-row selection. It then hides every
    ''' bound column and shows seven of them by name in a fixed order. Each of those names must
    ''' exist in the loaded table, or the Columns lookup fails. The ID column stays hidden but
    ''' remains in the grid, which DGVZeile_markieren relies on.
    ''' </summary>
    Public Sub DataGridView_einrichten(ByVal Einnahmen As Boolean)
        With CType(If(Einnahmen, DGV_Einnahmen, DGV_Ausgaben), DataGridView)
            'Allgemeine Eigenschaften----
            .RowTemplate.Height = 20
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = True ' wg. Planabnahme
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            'Spalten anpassen----------------
            .AutoGenerateColumns = False

            'Alle Spalten erstmal verstecken
            For Each c As DataGridViewColumn In .Columns
                c.Visible = False 'ausblenden
            Next

            With .Columns("dat_Datum")
                .DisplayIndex = 0
                .Visible = True
                .Width = 75
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 1
                .Visible = True
                .Width = 169
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                ' Fill makes this the column that stretches over whatever width the other columns
                ' leave free.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With .Columns("wae_Betrag")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The "n" format shows two decimals with the current culture's group separators,
                ' e.g. 1234.5 becomes 1,234.50 under en-US.
                .DefaultCellStyle.Format = "n"
                ' The same column is labelled by the direction of the money: an amount received
                ' for incomes, a price paid for expenses.
                If Einnahmen Then
                    .HeaderText = "Betrag"
                Else
                    .HeaderText = "Preis"
                End If
            End With

            With .Columns("txt_Geschaeft")
                .DisplayIndex = 3
                .Visible = True
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                If Einnahmen Then
                    .HeaderText = "von"
                Else
                    .HeaderText = "Empfänger"
                End If
            End With

            With .Columns("txt_Kategorie")
                .DisplayIndex = 4
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Kategorie"
            End With

            With .Columns("txt_Zahlungsart")
                .DisplayIndex = 5
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Zahlungsart"
            End With

            With .Columns("byt_PersNr")
                .DisplayIndex = 6
                .Visible = True
                .Width = 75
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Person"
                ' The "#" format drops decimals and leaves zero blank: 3 shows as 3, while 0 shows
                ' as an empty cell.
                .DefaultCellStyle.Format = "#"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            ' The grid displays the rows ascending by date, oldest first, even though the SQL
            ' returns the newest first.
            .Sort(.Columns("dat_Datum"), System.ComponentModel.ListSortDirection.Ascending)

        End With
    End Sub

    Private Sub AnzeigenBearbeitenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenBearbeitenToolStripMenuItem1.Click
        'Kontextmenü: Anzeigen/Bearbeiten von Ausgabe
        EADetailsAufruf(eAenderArt.Aendern, eAbsender.Ausgabe)
    End Sub
    Private Sub NeuAnlegenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem1.Click
        'Kontextmenü: Neu Anlegen von Ausgabe
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Ausgabe)
    End Sub

    Private Sub but_AusO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AusO.Click
        'Button Neue Ausgaben
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Ausgabe)
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        'Kontextmenü: Löschen variable Ausgabe
        EADetailsAufruf(eAenderArt.Loeschen, eAbsender.Ausgabe)
    End Sub

    Private Sub but_NeuAusgabe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Neue Ausgabe
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Ausgabe)
    End Sub

    ''' <summary>
    ''' A right-click first selects the row under the pointer, so the context-menu action works on
    ''' that row; with MultiSelect off, this replaces the old selection. A click on the header gives
    ''' RowIndex -1, and the resulting exception is swallowed.
    ''' </summary>
    Private Sub DGV_Ausgaben_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Ausgaben.CellMouseDown
        'Kontextmenü: sichern, dass angeklickte Zeile ausgewählt ist
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Me.DGV_Ausgaben.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only data rows open the dialog; a double-click on the header row gives RowIndex -1.
    ''' </summary>
    Private Sub DGV_Ausgaben_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Ausgaben.CellDoubleClick
        If e.RowIndex > -1 Then
            EADetailsAufruf(eAenderArt.Aendern, eAbsender.Ausgabe)
        End If

    End Sub

    Private Sub AnzeigenBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenBearbeitenToolStripMenuItem.Click
        'Kontextmenü: Anzeigen/Bearbeiten von Einnahme
        EADetailsAufruf(eAenderArt.Aendern, eAbsender.Einnahme)
    End Sub

    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        'Kontextmenü: Neu Anlegen von Einnahme
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Einnahme)
    End Sub

    Private Sub but_EinO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinO.Click
        'Button Neue Einnahmen
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Einnahme)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        'Kontextmenü: Löschen von Einnahme
        EADetailsAufruf(eAenderArt.Loeschen, eAbsender.Einnahme)
    End Sub
    ''' <summary>
    ''' Same as for expenses: a right-click selects the clicked income row, and header clicks
    ''' (RowIndex -1) fail silently.
    ''' </summary>
    Private Sub DGV_Einnahmen_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Einnahmen.CellMouseDown
        'Kontextmenü: sichern, dass angeklickte Zeile ausgewählt ist
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Me.DGV_Einnahmen.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DGV_Einnahmen_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Einnahmen.CellDoubleClick
        If e.RowIndex > -1 Then
            EADetailsAufruf(eAenderArt.Aendern, eAbsender.Einnahme)
        End If
    End Sub

    Private Sub but_neueEinnahmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neueEinnahmen.Click
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Einnahme)
    End Sub

    Private Sub but_NeuAusgabe_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuAusgabe.Click
        EADetailsAufruf(eAenderArt.Neu, eAbsender.Ausgabe)
    End Sub

    ''' <summary>
    ''' Runs the detail dialog for a new, changed or deleted entry. For change and delete it first
    ''' takes the selected row's ID and stops if that is the empty Guid, since comparing a Guid with
    ''' Nothing tests for Guid.Empty. Result is read right after Create or CreateNew, so those calls
    ''' must return only once the dialog is finished. On anything but Abbruch, the affected list is
    ''' reloaded, then the entry is reselected by ID or, after a delete, the selection is cleared.
    ''' </summary>
    Private Sub EADetailsAufruf(ByVal AendArt As eAenderArt, ByVal Abs As eAbsender)
        'Die ID der gewählten Zeile

        If AendArt <> eAenderArt.Neu Then
            'ID holen (bei Neu nicht nötig)
            If Abs = eAbsender.Einnahme Then ID = oForm.DGV_GewaehlteZeile_ID(DGV_Einnahmen)
            If Abs = eAbsender.Ausgabe Then ID = oForm.DGV_GewaehlteZeile_ID(DGV_Ausgaben)
            If ID = Nothing Then Exit Sub
        End If

        Dim Frm_EA As New Form_HHEinAusDialog
        If AendArt = eAenderArt.Neu Then
            Frm_EA.CreateNew(Abs)
        Else
            Frm_EA.Create(ID, AendArt, Abs)
        End If
        ' A new entry is selected by the ID it was saved under.
        If AendArt = eAenderArt.Neu Then ID = Frm_EA.ID

        If Frm_EA.Result <> eAenderArt.Abbruch Then
            If Abs = eAbsender.Einnahme Then

                DTs_aus_DB_fuellen(True)
                ' A deleted entry is gone from the reloaded list, so there is no row to reselect.
                If AendArt = eAenderArt.Loeschen Then
                    DGV_Einnahmen.ClearSelection()
                Else
                    DGVZeile_markieren(True) 'WIEDER NACH FÜLLEN!!!!!!!!!!!!!!!
                End If

            Else

                DTs_aus_DB_fuellen(False)
                If AendArt = eAenderArt.Loeschen Then
                    DGV_Ausgaben.ClearSelection()

                Else
                    DGVZeile_markieren(False) 'WIEDER NACH FÜLLEN!!!!!!!!!!!!!!!
                End If
            End If
        End If
        ' The dialog object is created anew on each call and is disposed here whatever its result.
        Frm_EA.Dispose()
    End Sub

    ''' <summary>
    ''' Walks the rows of the reloaded grid and selects the first row whose hidden ID cell equals
    ''' the ID field; if none matches, nothing is selected. The cast requires each ID cell it
    ''' reaches to hold a Guid.
    ''' </summary>
    Private Sub DGVZeile_markieren(ByVal Ein As Boolean) 'Zuvor gewählte Zeile wieder markieren:
        'Datagridview

        If Ein Then
            For Each r As DataGridViewRow In DGV_Einnahmen.Rows
                If CType(r.Cells("ID").Value, Guid) = ID Then
                    r.Selected = True
                    Exit For
                End If
            Next
        Else
            For Each r As DataGridViewRow In DGV_Ausgaben.Rows
                If CType(r.Cells("ID").Value, Guid) = ID Then
                    r.Selected = True
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub Form_HHEinAus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Speicher freigeben
        oForm = Nothing
        oHH = Nothing
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the topic hheinaus.htm inside the help file at HilfePfad, with this form as its
        ' parent.
        Help.ShowHelp(Me, HilfePfad, "hheinaus.htm")
    End Sub

End Class
