' Drives two grids on the current-account form: the earnings entries stored in EinAusEinzeln for
' this contract, and the bank transactions in Umsaetze for a chosen date range. Both grids load
' the same way. A query fills a table helper, the grid's window is forced to exist, the table is
' bound, and a layout routine hides every column and then shows, places and formats the wanted
' ones by name, so layout must run after binding. The period combo fills the two date pickers and
' reloads the transactions. Editing, importing and deleting go through dialogs or direct SQL keyed
' by ID_Vertrag or by row ID, and each successful change reloads the affected grid. Adding
' earnings and importing transactions are refused while the account itself is still new (AenderArt
' Neu).
Partial Public Class Form_Girokonto
    Inherits System.Windows.Forms.Form

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

#Region "Variablendeklaration"

    'Umsätze

#End Region

    ''' <summary>
    ''' Opens the earnings dialog for a new entry or for the row marked in DGV_Ertraege, depending
    ''' on MyAaenderart. A new entry is refused only when the account is also still unsaved, since
    ''' the entry is tied to ID_Vertrag; every other mode needs a marked row.
    ''' </summary>
    Private Sub Ertraege(ByVal MyAaenderart As M_Prog.eAenderArt)
        If MyAaenderart = M_Prog.eAenderArt.Neu And AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Konto. Anschließend können Sie Erträge erfassen.", "", MessageBoxButtons.OK)
        Else
            ' Stays Guid.Empty for a new entry, and that empty ID is what the dialog receives in
            ' that case.
            Dim ID_Gewaehlt As System.Guid = System.Guid.Empty
            If MyAaenderart <> M_Prog.eAenderArt.Neu Then
                ID_Gewaehlt = oForm.DGV_GewaehlteZeile_ID(DGV_Ertraege)
                If ID_Gewaehlt = System.Guid.Empty Then
                    ' The tooltip is built once and added to components, so it is disposed with
                    ' the form; later calls reuse it and only set its title and icon again.
                    If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
                    ttHinweis.ToolTipTitle = "Keine Zeile markiert"
                    ttHinweis.ToolTipIcon = ToolTipIcon.Warning
                    ' Shown 30 px left of and 50 px above the change button's corner for 1.5
                    ' seconds; the text is a single space, so the title and warning icon carry the
                    ' message.
                    ttHinweis.Show(" ", Me.but_AendernErtraege, -30, -50, 1500)
                    Exit Sub
                End If
            End If

            Dim [oF] As New Form_TG_Ertraege

            ' Hands the dialog the mode, entry ID, contract ID, currency as text, fields of
            ' oGK.oVP, owner and contract number; CByte needs the owner combo's value to fit
            ' 0–255, or the conversion throws before the dialog opens.
            [oF].Aufruf(MyAaenderart, ID_Gewaehlt, ID_Vertrag, Waehrung.ToString(), oGK.oVP.ID, oGK.oVP.Firma1, CByte(Me.comiVertragseigner.SelectedValue), Trim(txt_Vertragsnummer.Text), Me.oGK.oVP.Auslandsbank)
            [oF].ShowDialog()

            ' Only a result other than Abbruch reloads the grid; a cancelled dialog leaves the
            ' shown rows as they were.
            If [oF].Get_Result <> M_Prog.eAenderArt.Abbruch Then
                ' bound anew: Mono's grid does not learn of rows refilled into the table it shows
                Me.DGV_Ertraege.DataSource = Nothing
                ' Column generation is switched back on because DataGridView_Ertraege_einrichten
                ' turns it off, and without it the fresh binding would bring no columns for the
                ' layout to find.
                Me.DGV_Ertraege.AutoGenerateColumns = True
                EAsInDGVanzeigen()
            End If
            ' ShowDialog does not dispose the form, so it is released here after its result has
            ' been read.
            [oF].Dispose()
        End If
    End Sub

    Private Sub DGV_Ertraege_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Ertraege.CellMouseDown
        '###############################################################################
        ' Markiert die Zeile, wo Rechts geklickt wird
        '###############################################################################
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                ' A right-click on the column header gives RowIndex -1; Rows(-1) throws, and the
                ' empty Catch turns that into doing nothing. With MultiSelect off, the clicked row
                ' replaces any earlier marking.
                DGV_Ertraege.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads every earnings row tied to this contract into the form-level table helper ot and lays
    ''' out the grid; the layout and currency steps must follow the binding because both look up
    ''' columns by name.
    ''' </summary>
    Private Sub EAsInDGVanzeigen()
        ' The contract Guid is spliced into the query text as a {Guid {...}} literal built from
        ' ID_Vertrag.
        ot.DT_aus_DB_fuellen("Select * From EinAusEinzeln WHERE ID__idFremd={Guid {" & Me.ID_Vertrag.ToString & "}}", False)
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV_Ertraege.Handle
        DGV_Ertraege.DataSource = ot.Get_DT
        ' Binding leaves the first row marked, and clearing it means the change button warns
        ' instead of silently editing the first entry.
        DGV_Ertraege.ClearSelection()
        DataGridView_Ertraege_einrichten()
        ' Runs last so its showing or hiding of the foreign-currency columns is not undone by the
        ' layout step, which first hides every column.
        Waehrung_geaendert_DGV_anpassen()
    End Sub

    Private Sub TabPage_Ertraege_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Ertraege.Enter
        ' Clears the marking whenever the tab is entered, so an edit always needs a fresh click on
        ' a row.
        DGV_Ertraege.ClearSelection()
    End Sub

    ''' <summary>
    ''' Lays out the earnings grid by hiding all columns and then showing six at fixed positions,
    ''' widths and formats. Each name must exist in the bound table; a missing one makes
    ''' Columns(...) return Nothing and the With block throws.
    ''' </summary>
    Private Sub DataGridView_Ertraege_einrichten()
        '###############################################################################
        'Gestalten des Rasters
        '###############################################################################
        With DGV_Ertraege
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .StandardTab = True
            ' Read-only with single full-row selection, since changes go through the dialog opened
            ' by Ertraege for one picked row.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            'Keine Tooltips anzeigen, denn diese sind immer gleich
            .ShowCellToolTips = False

            'Spalten nicht selber aus Tabelle generieren
            .AutoGenerateColumns = False

            'Alle Spalten erst mal auf unsichtbar setzen !!
            For Each Spalte As DataGridViewColumn In .Columns
                ' Hiding first keeps any column of EinAusEinzeln that is not named below out of
                ' view.
                Spalte.Visible = False
            Next

            With .Columns("dat_Datum")
                .DisplayIndex = 1
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Datum"
            End With

            With .Columns("wae_wBrutto")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Brutto Whrg"
                ' Format "n" shows group separators and two decimals in the current culture, e.g.
                ' 1234.5 as 1.234,50 under German settings.
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("wae_Brutto")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Brutto EUR"
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("wae_Netto")
                .DisplayIndex = 5
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Netto EUR"
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("txt_waehrung")
                .DisplayIndex = 6
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Whrg"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            With .Columns("dbl_WKurs")
                .DisplayIndex = 7
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Whrg-Kurs"
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' Four fixed decimals, so a rate of 1.08 shows as 1.0800.
                .DefaultCellStyle.Format = "0.0000"
            End With


            ' The grid sorts the bound rows itself, since the query has no ORDER BY; this needs
            ' the DataSource set before the call.
            .Sort(.Columns("dat_Datum"), System.ComponentModel.ListSortDirection.Ascending)       'Sortiertaste wird NICHT angezeigt

        End With

    End Sub

    ''' <summary>
    ''' Adjusts the two foreign-currency columns to the chosen currency, but only for account type
    ''' 102010200; for any other type they stay as the layout step left them.
    ''' </summary>
    Private Sub Waehrung_geaendert_DGV_anpassen()
        '###############################################################################
        'Wenn die Währung geändert wird, dann muss auch das DGV angepasst werden
        '###############################################################################
        Try
            If Me.comiKontoTyp.SelectedValue <> 102010200 Then
                Exit Sub
            End If

            ' With currency value 0 only the EUR amounts remain; otherwise the foreign gross and
            ' rate are shown, and the gross header names the currency, e.g. "Brutto USD" if
            ' Waehrung renders as USD.
            If Me.comzWaehrung.SelectedValue = 0 Then            'Währung=EUR
                Me.DGV_Ertraege.Columns("wae_wBrutto").Visible = False
                Me.DGV_Ertraege.Columns("dbl_WKurs").Visible = False
            Else                                                            'Andere Währung als EUR
                Me.DGV_Ertraege.Columns("wae_wBrutto").Visible = True
                Me.DGV_Ertraege.Columns("dbl_WKurs").Visible = True
                Me.DGV_Ertraege.Columns("wae_wBrutto").HeaderText = "Brutto " & Waehrung
            End If
        Catch ex As Exception
            ' Any failure, such as a missing column, is reported through Class_Fehler.Fehler with
            ' this context text instead of leaving the method.
            Class_Fehler.Fehler(ex, "DGV anpassen wenn Währung geändert")
        End Try
    End Sub

#Region "Kontoumsätze"

    ''' <summary>
    ''' Sets the default period when the transactions tab opens for a saved account; a new account
    ''' has no transactions to load.
    ''' </summary>
    Private Sub TabPageKontoumsaetze_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageKontoumsaetze.Enter
        If AenderArt = M_Prog.eAenderArt.Neu Then
            Exit Sub
        End If

        Try
            'Standardwert setzen
            If Me.Com_UmsaetzeZeitraum.SelectedIndex <= 0 Then
                ' Setting Text to one of the combo's entries selects it and raises
                ' SelectedIndexChanged, which fills the date pickers and loads the last three
                ' months. The check also overrides a chosen first entry (index 0), not only the
                ' unset state (-1).
                Me.Com_UmsaetzeZeitraum.Text = "3 Monate"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TabPageKontoumsaetze_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageKontoumsaetze.Leave
    End Sub

    Private Sub UmsaetzeInDgvEinlesen()
        ' Reads the account's transactions in the picked range into a new table helper and binds
        ' it; this runs from the period combo, the load button, and after import and delete. The
        ' local ot hides the form field of that name, so the earnings table is left untouched.
        Dim ot As New Class_DBTabelleZumAnzeigen("Umsaetze", M_Prog.oDB.Conn)
        Dim MySQL As String = ""

        ' BuText joins transaction kind and purpose with CR LF so the wrapped Fill column shows
        ' them on two lines; ID and byt_tmpKZ are fetched for deletion and balance colouring, not
        ' for display.
        MySQL = "  Select ID, Dat_Datum, dat_Buchungsdatum, Dat_Valuta, txt_Vorgang, txt_Verwendungszweck, txt_Vorgang + Chr(13) + Chr(10)+ txt_Verwendungszweck as [BuText], wae_Betrag, wae_Saldo, txt_waehrung, "
        MySQL = MySQL & " txt_BeguenstigterAuftraggeber, txt_Konto, txt_Blz, txt_Kategorie, txt_Sonstiges, byt_tmpKZ "
        MySQL = MySQL & " From Umsaetze "
        MySQL = MySQL & " WHERE id__idKonto = {Guid {" & ID_Vertrag.ToString & "}} "
        ' Both comparisons include their bound; how the picker values become SQL date text is left
        ' to Service.DatumInSQL.
        MySQL = MySQL & " AND dat_Datum >= " & Service.DatumInSQL(dtp_Ab.Value)
        MySQL = MySQL & " AND dat_Datum  <= " & Service.DatumInSQL(dtp_Bis.Value)
        ' Ordering by ID after the date gives transactions of the same day a fixed order across
        ' reloads.
        MySQL = MySQL & " ORDER BY dat_Datum, ID "

        ot.DT_aus_DB_fuellen(MySQL)
        ' Mono's grid binds anew when its window is made, dropping the columns laid out below, so
        ' the window is made first; for a new table it makes columns only with AutoGenerateColumns
        Dim Fenster As IntPtr = DGV_Umsaetze.Handle
        DGV_Umsaetze.AutoGenerateColumns = True
        DGV_Umsaetze.DataSource = ot.Get_DT
        ' Must follow binding: the layout looks up the generated columns by name and then turns
        ' AutoGenerateColumns off again.
        DataGridView_einrichten()

    End Sub


    ''' <summary>
    ''' Lays out the transaction grid with multi-row selection, rows that grow with the wrapped
    ''' booking text, and every column hidden first and then the wanted ones placed, sized and
    ''' formatted by name.
    ''' </summary>
    Sub DataGridView_einrichten()
        '###############################################################################
        'Gestalten des Rasters
        '###############################################################################
        With DGV_Umsaetze
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            ' Several rows can be marked at once, which the search uses to mark every hit and
            ' Umsaetze_Loeschen uses to delete them together.
            .MultiSelect = True
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            'Tooltips in Zellen anzeigen
            .ShowCellToolTips = True

            'Spalten nicht selber aus Tabelle generieren
            .AutoGenerateColumns = False

            ' Row heights follow the cell contents, so two-line BuText cells show in full despite
            ' the 18 px template height.
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            'Alle Spalten erst mal auf unsichtbar setzen !!
            For Each Spalte As DataGridViewColumn In .Columns
                Spalte.Visible = False
            Next

            ''###############################################################################
            ''Layout der Spalten festlegen
            ''###############################################################################

            With .Columns("ID")
                .DisplayIndex = 0
                ' ID stays hidden but remains in the grid, since deletion reads each selected
                ' row's ID cell.
                .Visible = False
            End With

            With .Columns("dat_Datum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                .HeaderText = "Datum"               'Datum der Transaktion
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("dat_Buchungsdatum")
                .DisplayIndex = 3
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                .HeaderText = "Buchung"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("dat_Valuta")
                .DisplayIndex = 4
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                .HeaderText = "Wert"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("BuText")
                ' Fill makes this column take the width the fixed-width columns leave, so the 195
                ' set below does not fix its size.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 6
                .Visible = True
                .Width = 195
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .DefaultCellStyle.Format = "f"
                .HeaderText = "Art, Verwendungszweck"
            End With

            With .Columns("txt_BeguenstigterAuftraggeber")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .DisplayIndex = 7
                .Visible = True
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .HeaderText = "Begünst./Auftraggeber"
            End With

            With .Columns("wae_Betrag")
                .DisplayIndex = 8
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Betrag"
            End With

            With .Columns("txt_waehrung")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .DisplayIndex = 9
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .HeaderText = "Whrg"
            End With

            With .Columns("wae_Saldo")
                .DisplayIndex = 10
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Saldo"
            End With

            With .Columns("txt_Konto")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .DisplayIndex = 11
                ' Account number, bank code, other and category are laid out but kept hidden; the
                ' search still looks into them.
                .Visible = False
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .HeaderText = "Konto Nr."
            End With

            ' The lookups use the names the query gives (the table's), as Mono matches them with case.
            With .Columns("txt_BLZ")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .DisplayIndex = 12
                .Visible = False
                .Width = 70

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .HeaderText = "BLZ"
            End With

            With .Columns("txt_Sonstiges")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .DisplayIndex = 13
                .Visible = False
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .HeaderText = "Sonstiges"
            End With

            With .Columns("txt_Kategorie")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                .DisplayIndex = 13
                .Visible = False
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                .HeaderText = "Kategorie"
            End With

        End With

    End Sub


    ''' <summary>
    ''' Colours two columns as they are painted: negative amounts red, and balances blue on rows
    ''' flagged in byt_tmpKZ. Column indexes are compared as lowercase strings, which comes down to
    ''' plain index equality.
    ''' </summary>
    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_Umsaetze.CellFormatting
        '#########################################################
        'Wert in Kontospalte rot
        '#########################################################
        If LCase(CStr(e.ColumnIndex)) = LCase(CStr(DGV_Umsaetze.Columns.Item("wae_Betrag").Index)) Then
            If e.Value IsNot DBNull.Value Then
                ' Selected rows keep the red too, since SelectionForeColor is set alongside
                ' ForeColor.
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

        '#########################################################
        'Textfarbe für Spalte ändern
        '#########################################################
        If LCase(CStr(e.ColumnIndex)) = LCase(CStr(DGV_Umsaetze.Columns.Item("wae_Saldo").Index)) Then
            ' Only byt_tmpKZ = 1 sets En; DBNull gives 0 and any other number gives False, e.g. 2
            ' leaves the balance in the default colour.
            Dim En As Boolean = CBool(If(DGV_Umsaetze.Rows(e.RowIndex).Cells("byt_tmpKZ").Value IsNot DBNull.Value, DGV_Umsaetze.Rows(e.RowIndex).Cells("byt_tmpKZ").Value = 1, 0))

            If En = True Then
                If e.Value IsNot DBNull.Value Then
                    e.CellStyle.ForeColor = Color.Blue
                    ' On a selected row the flagged balance shows in yellow instead of blue.
                    e.CellStyle.SelectionForeColor = Color.Yellow
                End If
            End If
        End If

    End Sub


    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Umsaetze.CellDoubleClick
        'Details öffnen
        If e.RowIndex > -1 Then
            ' Header double-clicks have RowIndex -1 and are ignored; any data row hands over to
            ' Details_anzeigen.
            Details_anzeigen()
        End If
    End Sub


    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Umsaetze.CellMouseDown
        '###############################################################################
        ' Markiert die Zeile, wo Rechts geklickt wird
        '###############################################################################
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                ' With MultiSelect on, this adds the clicked row to the existing marking rather
                ' than replacing it; a header click throws and is swallowed.
                DGV_Umsaetze.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub but_UmsEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_UmsEinlesen.Click
        UmsaetzeInDgvEinlesen()
    End Sub

    Private Sub Com_UmsaetzeZeitraum_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_UmsaetzeZeitraum.SelectedIndexChanged
        ' Each period sets Bis to today and moves Ab back, then reloads; AddMonths clamps the day,
        ' e.g. "1 Monat" on 31 March gives Ab on 28 or 29 February. Text not listed here,
        ' including "", loads nothing.
        Select Case Me.Com_UmsaetzeZeitraum.Text
            Case ""
                Exit Sub

            Case "10 Tage"
                Me.dtp_Bis.Value = Today
                Me.dtp_Ab.Value = Today.AddDays(-10)
                UmsaetzeInDgvEinlesen()

            Case "1 Monat"
                Me.dtp_Bis.Value = Today
                Me.dtp_Ab.Value = Today.AddMonths(-1)
                UmsaetzeInDgvEinlesen()

            Case "2 Monate"
                Me.dtp_Bis.Value = Today
                Me.dtp_Ab.Value = Today.AddMonths(-2)
                UmsaetzeInDgvEinlesen()

            Case "3 Monate"
                Me.dtp_Bis.Value = Today
                Me.dtp_Ab.Value = Today.AddMonths(-3)
                UmsaetzeInDgvEinlesen()

            Case "6 Monate"
                Me.dtp_Bis.Value = Today
                Me.dtp_Ab.Value = Today.AddMonths(-6)
                UmsaetzeInDgvEinlesen()

            Case "1 Jahr"
                Me.dtp_Bis.Value = Today
                Me.dtp_Ab.Value = Today.AddYears(-1)
                UmsaetzeInDgvEinlesen()

            Case "alle"
                Me.dtp_Bis.Value = Today
                ' "alle" uses the picker's earliest allowed date, so the query covers everything
                ' up to today.
                Me.dtp_Ab.Value = Me.dtp_Ab.MinDate
                UmsaetzeInDgvEinlesen()

        End Select
    End Sub

    ''' <summary>
    ''' Marks every row with a cell containing the search text, ignoring case, across all columns
    ''' including hidden ones; Anzahl counts matching cells, so a row matching in two columns adds
    ''' 2.
    ''' </summary>
    Private Sub but_UmsSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_UmsSuche.Click
        Dim Anzahl As Integer = 0           'Anzahl der Fundstellen
        Dim SuchString As String = Me.txt_UmsSuche.Text.ToLower()

        ' Whitespace-only input stops here, but the search string itself is not trimmed, so "
        ' miete" also looks for the leading spaces.
        If Trim(Me.txt_UmsSuche.Text) = "" Then
            Exit Sub
        End If

        ' An error while reading or converting a cell is skipped and the loop carries on with the
        ' next statement.
        On Error Resume Next


        For Each Zeile As System.Windows.Forms.DataGridViewRow In Me.DGV_Umsaetze.Rows
            ' Every row is unmarked first, so afterwards only hits are selected and a following
            ' delete acts on exactly those.
            Zeile.Selected = False

            Dim j As Integer
            For j = 0 To Me.DGV_Umsaetze.Columns.Count - 1
                ' Only non-null, non-Guid cells are searched, so the hidden ID never matches;
                ' numbers and dates are compared in their CStr form, and BuText matches on either
                ' of its two lines.
                If (CBool(IIf(Zeile.Cells(j).Value IsNot DBNull.Value, Not TypeOf (Zeile.Cells(j).Value) Is Guid, 0))) Then
                    If CStr(Zeile.Cells(j).Value).ToLower.IndexOf(SuchString) > -1 Then
                        Zeile.Selected = True
                        Anzahl = Anzahl + 1
                    End If
                End If
            Next
        Next

        ' Restores normal error handling before the message boxes.
        On Error GoTo 0

        If Anzahl > 0 Then
            MessageBox.Show(Anzahl.ToString & " Fundstellen." & Chr(13) & Chr(10) & "Die entspr. Zeilen wurden markiert.", "Suche: " & SuchString, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(SuchString & " wurde nicht gefunden.", "Suche", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Imports transactions with the stored import setting; it needs a saved account and a setting
    ''' ID, otherwise it explains and stops.
    ''' </summary>
    Private Sub But_Kontoumsatzimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Kontoumsatzimport.Click
        '###############################################################################
        ' Einlesen von Umsätzen
        '###############################################################################

        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Girokonto. Anschließend können Umsätze importiert werden.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If idUmsatzImportEinstellung = System.Guid.Empty Then
            MessageBox.Show("Es wurde noch keine Importeinstellung gespeichert.", "Umsatzimport", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        Dim oCSV As New Class_CSV_Import
        ' The import gets its settings and target account from the two IDs; only a Result of OK
        ' leads to any follow-up.
        oCSV.Init_GirokontoUmsaetze(Me.idUmsatzImportEinstellung, Me.ID_Vertrag)

        If oCSV.Result = M_Prog.eAenderArt.OK Then
            ' Salden berechnen und speichern
            Me.Salden_berechnenUndSpeichern()

            ' Balances are recomputed before the reload, so the reloaded grid reads what that step
            ' stored.
            UmsaetzeInDgvEinlesen()
            MessageBox.Show("Umsätze wurden importiert.", "Umsatzimport", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick or edit the transaction import setting; the dialog's ID is copied back
    ''' however the dialog was closed.
    ''' </summary>
    Private Sub but_Importeinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Importeinstellungen.Click
        Dim [oF] As New Form_CSVImportEinstellungen(Me.idUmsatzImportEinstellung, "umsatz")
        [oF].ShowDialog()

        Me.idUmsatzImportEinstellung = [oF].idUmsatzImportEinstellung

        [oF].Close()
        [oF].Dispose()
    End Sub

#End Region

    Private Sub but_UmsLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_UmsLoeschen.Click
        '###########################################################################
        'Umsätze löschen
        '###########################################################################
        Umsaetze_Loeschen()
    End Sub

    ''' <summary>
    ''' Deletes the selected transactions with one SQL statement per row while showing progress,
    ''' then recomputes balances and reloads if anything was removed.
    ''' </summary>
    Private Sub Umsaetze_Loeschen()
        '###########################################################################
        'Einen oder mehrere Umsätze löschen
        '###########################################################################

        Dim i As Integer = Me.DGV_Umsaetze.SelectedRows.Count

        If i = 0 Then
            ' Nothing is marked, so the user is told how to mark rows, including several
            ' non-adjacent ones with Ctrl.
            MessageBox.Show("Markieren Sie die Zeilen, die Sie löschen möchten." & Chr(13) & Chr(10) & "Mehrere, nicht aufeinanderfolgende Zeilen mit gedrückter Strg-Taste markieren.", "Löschen", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim Ergeb As DialogResult = MessageBox.Show("Wirklich alle markierten Umsätze unwiderrufbar löschen?" & Chr(13) & Chr(10) & "(" & i.ToString & " Stück)", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only No aborts; the YesNo box offers no other way out.
        If Ergeb = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        Dim x As Integer = 0

        ProgressBarControl1.Visible = True
        ProgressBarControl1.Properties.Minimum = 0
        ' Maximum is the number of selected rows and EditValue the running count of deleted
        ' records, so the bar reaches its end when each row removes exactly one record.
        ProgressBarControl1.Properties.Maximum = i
        ' DoEvents lets the bar appear and repaint while the loop runs on the UI thread.
        Windows.Forms.Application.DoEvents()

        For Each Zeile As DataGridViewRow In Me.DGV_Umsaetze.SelectedRows
            ' x adds the count each DELETE reports, so a row already gone adds 0; the grid is not
            ' rebound during the loop, which keeps SelectedRows stable while it is walked.
            x = x + Class_DBCmd.db_ExecuteNonQuery("DELETE FROM Umsaetze WHERE ID={Guid {" & Zeile.Cells("ID").Value.ToString & "}}", M_Prog.oDB.Conn)
            ProgressBarControl1.EditValue = x
            Windows.Forms.Application.DoEvents()
        Next
        ProgressBarControl1.Visible = False

        ' With nothing deleted, balances and grid are left alone, though the message below still
        ' reports 0.
        If x > 0 Then
            'Salden neu berechnen und speichern
            Salden_berechnenUndSpeichern()

            UmsaetzeInDgvEinlesen()
        End If

        ' Reports the records actually deleted, which can be fewer than the i rows confirmed.
        MessageBox.Show(x.ToString & " Umsätze gelöscht.", "Löschen", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
End Class
