' Handles the purchase and sale side of the securities form. Three clickable labels switch option
' flags in M_Prog, save them to My.Settings and re-run Daten_Einlesen(False). Two grids are laid
' out here: the FIFO grid DGV and the booking list DGV_KaufVerkauf, which is bound to
' oWertpapier.Get_DT_KV. When DGV is resized, the header bars and captions are moved to line up
' with its column groups. Changing, deleting and creating bookings go through Form_KaufVerkauf or
' KV_Neu_Dialog, and any result other than Abbruch reloads oWertpapier's booking list before
' Daten_Einlesen(True) runs.
Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

    Private Sub LabelKaufSpesen_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LabelKaufSpesen.MouseClick

        ' Clicks are ignored while Start is True, so the flag, the saved setting and the data
        ' cannot change during that phase.
        If Start Then Exit Sub

        ' Flipping the flag also sets the label colour: ControlText means on and DarkGray means
        ' off. The colour is the only on-screen sign of the state, so these two must stay in step.
        M_Prog.WP_Kaufspesen = Not M_Prog.WP_Kaufspesen

        If M_Prog.WP_Kaufspesen Then LabelKaufSpesen.ForeColor = SystemColors.ControlText Else LabelKaufSpesen.ForeColor = Color.DarkGray

        ' The new value is saved to My.Settings before Daten_Einlesen(False) runs, so the saved
        ' choice matches whatever gets recalculated.
        My.Settings.WP_Kaufspesen = M_Prog.WP_Kaufspesen
        Daten_Einlesen(False)

    End Sub

    Private Sub LabelKaufSpesen_MouseHover(sender As Object, e As System.EventArgs) Handles LabelKaufSpesen.MouseHover
        ' MouseHover fires only once the pointer has rested on the label, so the WhiteSmoke
        ' highlight can lag behind entry; MouseLeave always returns the label to Transparent.
        LabelKaufSpesen.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub LabelKaufSpesen_MouseLeave(sender As Object, e As System.EventArgs) Handles LabelKaufSpesen.MouseLeave
        LabelKaufSpesen.BackColor = Color.Transparent
    End Sub

    Private Sub LabelvslVSpesen_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles LabelvslVSpesen.MouseClick

        ' Same pattern as the purchase-expenses label: ignored during Start, flip, recolour, save,
        ' recalculate.
        If Start Then Exit Sub

        M_Prog.WP_voraussVerkaufSpesen = Not M_Prog.WP_voraussVerkaufSpesen

        If M_Prog.WP_voraussVerkaufSpesen Then LabelvslVSpesen.ForeColor = SystemColors.ControlText Else LabelvslVSpesen.ForeColor = Color.DarkGray

        My.Settings.WP_voraussVerkaufSpesen = M_Prog.WP_voraussVerkaufSpesen
        Daten_Einlesen(False)

    End Sub

    Private Sub LabelvslVSpesen_MouseLeave(sender As Object, e As System.EventArgs) Handles LabelvslVSpesen.MouseLeave
        LabelvslVSpesen.BackColor = Color.Transparent
    End Sub

    Private Sub LabelvslVSpesen_MouseHover(sender As Object, e As System.EventArgs) Handles LabelvslVSpesen.MouseHover
        LabelvslVSpesen.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Label_SteuernMax_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label_SteuernMax.MouseClick

        ' Third toggle with the same sequence. Only the flag and the setting it writes differ.
        If Start Then Exit Sub

        M_Prog.WP_maxSteuerabzug = Not M_Prog.WP_maxSteuerabzug

        If M_Prog.WP_maxSteuerabzug Then Label_SteuernMax.ForeColor = SystemColors.ControlText Else Label_SteuernMax.ForeColor = Color.DarkGray

        My.Settings.WP_maxSteuerabzug = M_Prog.WP_maxSteuerabzug
        Daten_Einlesen(False)

    End Sub

    Private Sub Label_SteuernMax_MouseHover(sender As Object, e As System.EventArgs) Handles Label_SteuernMax.MouseHover
        Label_SteuernMax.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Label_SteuernMax_MouseLeave(sender As Object, e As System.EventArgs) Handles Label_SteuernMax.MouseLeave
        Label_SteuernMax.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Expects DGV to be bound already. Every column named below is looked up by name, and a name
    ''' that is missing returns Nothing, so the With block on it would throw.
    ''' </summary>
    Private Sub DataGridView_Fifo_einrichten()
        With DGV
            .RowTemplate.Height = 19
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .ShowCellToolTips = True
            .AllowUserToResizeColumns = False

            ' All columns are hidden first, and only those switched on below become visible. Any
            ' extra column in the bound table therefore stays hidden.
            For Each sp As DataGridViewColumn In .Columns
                sp.Visible = False
            Next

            With .Columns("byt_lfdNr")
                .DisplayIndex = 0
                .Visible = False
            End With

            With .Columns("dat_Kaufdatum")
                .DisplayIndex = 1
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "am"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("dbl_KaufStueck")
                .DisplayIndex = 2
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .SortMode = DataGridViewColumnSortMode.NotSortable
                ' Values of bWPArt above 2 get a grouped format under "Nennw". Example: 10000
                ' shows as "10,000", or "10.000" under a German culture. Otherwise the header is
                ' "Stück" with up to three decimals, so 12.5 shows as "12.5".
                If bWPArt > 2 Then
                    .HeaderText = "Nennw"
                    .DefaultCellStyle.Format = "#,##0.###"
                Else
                    .HeaderText = "Stück"
                    .DefaultCellStyle.Format = "#0.###"
                End If
            End With

            With .Columns("dbl_KaufKurs")
                .DisplayIndex = 3
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "##0.00"
                .HeaderText = "Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With


            With .Columns("dbl_KaufWKurs")
                .DisplayIndex = 4
                ' The foreign-currency rate column appears only when the currency combo on
                ' fWPDaten does not read "EUR". ToUpper makes the test ignore case, so "eur" also
                ' hides it.
                .Visible = fWPDaten.comzWaehrung.Text.ToUpper <> "EUR"
                .Width = 55
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "##0.000"
                .HeaderText = "W-Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With


            With .Columns("wae_KaufKursWert")
                .DisplayIndex = 5
                .Visible = False
                .DefaultCellStyle.Format = "##0.00"
                .Width = 80
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_KaufSpesen")
                ' DisplayIndex moves from 5 to 7 here. The hidden columns sit between the visible
                ' ones, so the visible order is kept either way.
                .DisplayIndex = 7
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Spesen"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' wae_KaufSoEA starts hidden. DGV_SizeChanged shows it only when the grid is wide
            ' enough.
            With .Columns("wae_KaufSoEA")
                .DisplayIndex = 8
                .Visible = False
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "so AE"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_KaufGesamt")
                .DisplayIndex = 9
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Gesamtpreis"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_Ertrag")
                .DisplayIndex = 10
                .Visible = True
                .Width = 80
                ' The wae_Ertrag column is centred and has a blank header. Its width is still
                ' counted in the label positions in DGV_SizeChanged.
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.Format = "n"
                .HeaderText = " "
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("dat_Verkaufdatum")
                .DisplayIndex = 11
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "am"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("dbl_VerkaufKurs")
                .DisplayIndex = 12
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#0.00#"
                .HeaderText = "Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("dbl_VerkaufWKurs")
                .DisplayIndex = 13
                .Visible = fWPDaten.comzWaehrung.Text.ToUpper <> "EUR"
                .Width = 55
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#0.00#"
                .HeaderText = "W-Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With


            With .Columns("wae_VerkaufKursWert")
                .DisplayIndex = 14
                .Visible = False
                .Width = 80
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("wae_VerkaufSpesen")
                .DisplayIndex = 15
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Spesen"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_GewinnSteuer")
                .DisplayIndex = 16
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Steuerabzug"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_VerkaufGesamt")
                .Visible = True
                .DisplayIndex = 17
                .DefaultCellStyle.Format = "n"
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Erlös"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_GVrealisiert")
                .DisplayIndex = 18
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "G/V realisiert"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
            End With

            With .Columns("dbl_Rendite")
                .DisplayIndex = 19
                ' Shown only when bWPArt is exactly 3 and oWertpapier.oWP.wahrung is 0. VB's And
                ' evaluates both sides.
                .Visible = (bWPArt = 3 And oWertpapier.oWP.wahrung = 0)
                .Width = 55
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Eff.Zins"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                ' The percent format multiplies by 100. Example: 0.0345 shows as "3.5 %".
                .DefaultCellStyle.Format = "#0.0 %"
                .ReadOnly = True
            End With

            With .Columns("txt_fueller")
                ' The filler takes up whatever width the fixed columns leave. DGV_SizeChanged
                ' subtracts its width so that only the real columns are measured.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 20
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
            End With

            ' Sorts ascending by purchase date. Every column was set to NotSortable, so the user
            ' cannot re-sort by clicking a header.
            .Sort(.Columns("dat_Kaufdatum"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting

        ' Column names are compared in lower case, so the match ignores case. Both total columns
        ' get a light grey background that stays the same when the row is selected.
        If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_KaufGesamt") _
        OrElse LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_VerkaufGesamt") Then
            e.CellStyle.BackColor = Color.FromArgb(240, 240, 240)
            e.CellStyle.SelectionBackColor = Color.FromArgb(240, 240, 240)
        End If

        If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_GVrealisiert") Then
            ' A DBNull cell cannot be compared numerically, so the check comes first. Only values
            ' below zero turn red, and zero keeps the default colour.
            If Not IsDBNull(e.Value) Then
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
    End Sub

    Private Sub DGV_SizeChanged(sender As Object, e As System.EventArgs) Handles DGV.SizeChanged
        'Labelpositionen fifo
        Try
            ' tr1 starts at a fixed 62-pixel offset. tr1, tr2 and tr3 each build on the one
            ' before, so each marks the right edge of a column group.
            tr1 = 62
            tr2 = 0
            tr3 = 0
            AllColumns = 0
            'Steuerabzug breit genug 62

            With DGV
                For Each sp As DataGridViewColumn In .Columns
                    ' Only visible columns are summed. After the filler is subtracted, AllColumns
                    ' is the width the fixed columns need.
                    If sp.Visible Then AllColumns = AllColumns + sp.Width
                Next

                AllColumns = AllColumns - DGV.Columns("txt_fueller").Width
                ' Label25 shows the needed width and the grid width as "needed|actual".
                Label25.Text = AllColumns.ToString
                Label25.Text += "|" & DGV.Width.ToString

                ' Worked example with EUR and Rendite hidden: the visible fixed columns add up to
                ' 870. While wae_KaufSoEA is hidden, it is shown once the grid is wider than 870 +
                ' 60 = 930.
                If Not (DGV.Columns("wae_KaufSoEA").Visible) And (DGV.Width > AllColumns + .Columns("wae_KaufSoEA").Width) Then
                    DGV.Columns("wae_KaufSoEA").Visible = True
                End If

                ' Once wae_KaufSoEA is visible, its 60 pixels are part of AllColumns. It is hidden
                ' again when the grid is 930 or narrower. Both checks therefore use the same
                ' threshold, so repeated resizes do not make the column flicker. AllColumns is not
                ' recomputed between the two checks, so a column that was just shown is not hidden
                ' again in the same call.
                If (DGV.Columns("wae_KaufSoEA").Visible) And (DGV.Width <= AllColumns) Then
                    DGV.Columns("wae_KaufSoEA").Visible = False
                End If

                ' Using the same EUR example: 62 + 70 + 60 + 60 + 90 = 342 is the left edge of the
                ' first bar, and its caption is placed 10 pixels further right. wae_KaufSpesen is
                ' not part of this sum.
                tr1 = tr1 + .Columns("dat_Kaufdatum").Width
                tr1 = tr1 + .Columns("dbl_KaufStueck").Width
                tr1 = tr1 + .Columns("dbl_KaufKurs").Width
                If .Columns("dbl_KaufWKurs").Visible Then tr1 = tr1 + .Columns("dbl_KaufWKurs").Width
                If .Columns("wae_KaufSoEA").Visible Then tr1 = tr1 + .Columns("wae_KaufSoEA").Width

                tr1 = tr1 + .Columns("wae_KaufGesamt").Width
                LabelfifoBalken1.Left = tr1
                LabelErtraege.Left = tr1 + 10

                ' The second bar goes after wae_Ertrag: 342 + 80 = 422.
                tr2 = tr1
                tr2 = tr2 + .Columns("wae_Ertrag").Width
                LabelfifoBalken2.Left = tr2
                LabelVerkauf.Left = tr2 + 10

                ' The third bar adds the sale columns, including the foreign-rate column only when
                ' it is visible: 422 + 70 + 60 + 60 + 90 + 80 = 782 in the EUR case.
                tr3 = tr2
                tr3 = tr3 + .Columns("dat_Verkaufdatum").Width
                tr3 = tr3 + .Columns("dbl_VerkaufKurs").Width
                If .Columns("dbl_VerkaufWKurs").Visible Then tr3 = tr3 + .Columns("dbl_VerkaufWKurs").Width
                tr3 = tr3 + .Columns("wae_VerkaufSpesen").Width
                tr3 = tr3 + .Columns("wae_VerkaufGesamt").Width
                tr3 = tr3 + .Columns("wae_GewinnSteuer").Width

                LabelfifoBalken3.Left = tr3
                LabelErfolg.Left = tr3 + 10
            End With
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub DGV_KV_Einrichten()

        With DGV_KaufVerkauf
            ' The data source is set first. The columns configured below are created from the
            ' bound table and can only be found by name after binding.
            .DataSource = oWertpapier.Get_DT_KV
            .RowTemplate.Height = 19
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            ' no row for new entries (bookings come from their dialogs): Mono leaves the empty row it starts
            ' there in the bound table's view, and the list then misses the rows refilled into the table
            .AllowUserToAddRows = False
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

            ' As in the FIFO grid, every column is hidden first. byt_Kauf stays hidden but is
            ' still read in DGV2_CellFormatting.
            For Each sp As DataGridViewColumn In .Columns
                sp.Visible = False
            Next


            With .Columns("dat_Datum")
                .DisplayIndex = 0
                .Visible = True
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Datum"
                ' Only Datum and Art can be sorted by clicking a header. Every other column is
                ' NotSortable.
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' "g" is the culture's short date plus short time, which is why this column is
                ' wider than the date-only columns.
                .DefaultCellStyle.Format = "g"
            End With


            With .Columns("txt_Art")
                .DisplayIndex = 2
                .Visible = True
                .Width = 30
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' Fill lets Art take up the leftover width, so the 30 set above works only as a
                ' starting size.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With


            With .Columns("dbl_Stueck")
                .DisplayIndex = 3
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .SortMode = DataGridViewColumnSortMode.NotSortable
                If bWPArt > 2 Then
                    .HeaderText = "Nennwert"
                    .DefaultCellStyle.Format = "n"
                Else
                    .HeaderText = "Stück"
                    .DefaultCellStyle.Format = "#0.#####"
                End If
            End With

            With .Columns("dbl_Kurs")
                .DisplayIndex = 4
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Shows at least two and at most five decimals. Example: 101.5 shows as "101.50"
                ' and 101.12345 stays "101.12345".
                .DefaultCellStyle.Format = "#0.00###"
                .HeaderText = "Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("dbl_WhrgKurs")
                .DisplayIndex = 5
                ' Unlike the FIFO grid, which checks the currency combo text, this column's
                ' visibility depends on oWertpapier.oWP.wahrung being above 0.
                If oWertpapier.oWP.wahrung > 0 Then
                    .Visible = True
                Else
                    .Visible = False
                End If

                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#0.000##"
                .HeaderText = "WährgKurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("KW")
                .DisplayIndex = 6
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Kurswert"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_Stueckzins")
                ' Accrued interest is shown only when bWPArt is above 2, the same condition that
                ' switches the quantity header to "Nennwert".
                .Visible = bWPArt > 2
                .DisplayIndex = 7
                .DefaultCellStyle.Format = "n"
                .Width = 80
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Stückzins"
            End With

            With .Columns("wae_SpesenGesamt")
                .DisplayIndex = 8
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Spesen"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_soEAGesamt")
                .DisplayIndex = 9
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "so. Aufw."
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("Steuern")
                ' Steuern gets DisplayIndex 11 and wae_Gesamt gets 10, so Gesamt appears before
                ' Steuern even though it is configured later.
                .DisplayIndex = 11
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Steuern"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("wae_Gesamt")
                .DisplayIndex = 10
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Gesamt"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

        End With
    End Sub

    Private Sub DGV2_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_KaufVerkauf.CellMouseDown
        ' A right click first selects the clicked row, so the menu items that act on the selection
        ' work on that row. A header click has RowIndex -1, so Rows(-1) throws, and the empty
        ' Catch ignores it.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_KaufVerkauf.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DGV2_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_KaufVerkauf.CellFormatting

        If LCase(DGV_KaufVerkauf.Columns(e.ColumnIndex).Name) = LCase("wae_Gesamt") _
        OrElse LCase(DGV_KaufVerkauf.Columns(e.ColumnIndex).Name) = LCase("KW") Then
            ' Kurswert and Gesamt turn red for rows whose hidden byt_Kauf cell equals 1. Other
            ' values keep the default colour.
            If DGV_KaufVerkauf.Rows(e.RowIndex).Cells("byt_Kauf").Value = 1 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub DGV2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_KaufVerkauf.CellDoubleClick
        ' Double-clicking a header (RowIndex -1) does not open the change dialog.
        If e.RowIndex > -1 Then
            KVE_Aendern()
        End If
    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        KVE_Aendern()
    End Sub

    Private Sub KVEListe_AendernDialog()
        ' Another entry point into the same change path used by the double-click, the menu item
        ' and the button.
        KVE_Aendern()
    End Sub

    Private Sub but_aendern_Click(sender As Object, e As System.EventArgs) Handles but_KVaendern.Click
        KVE_Aendern()
    End Sub

    Private Sub KVE_Aendern()

        ' With no selected booking, the ID is Guid.Empty and nothing happens.
        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(DGV_KaufVerkauf)
        If ID = Guid.Empty Then Exit Sub

        ' Rows whose Art reads "Ertrag" are refused with a notice and never reach the dialog. The
        ' user has to delete the row and enter it again.
        If DGV_KaufVerkauf.SelectedRows(0).Cells("txt_Art").Value = "Ertrag" Then
            MessageBox.Show("Fondserträge können nicht geändert werden. Bitte löschen und wieder neu anlegen.", "Hinweis", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim frm As New Form_KaufVerkauf(oWertpapier)
        ' Result is read as soon as Aufruf returns.
        frm.Aufruf(bWPArt, ID, M_Prog.eAenderArt.Aendern, oWertpapier.oWP.Bezeichnung, oWertpapier.oWP.ISIN)

        ' On Abbruch nothing is reloaded. Otherwise the booking list is reloaded from oWertpapier
        ' first, and Daten_Einlesen(True) runs after it.
        If frm.Result <> M_Prog.eAenderArt.Abbruch Then
            oWertpapier.Daten_laden_KV_Liste()
            Daten_Einlesen(True)        'ohne Eingabe
        End If
        ' The dialog is closed and disposed whatever Result was.
        frm.Close()
        frm.Dispose()

    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        KVE_Loeschen()
    End Sub

    Private Sub but_KVloeschen_Click(sender As Object, e As System.EventArgs) Handles but_KVloeschen.Click
        KVE_Loeschen()
    End Sub

    Private Sub KVE_Loeschen()

        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(DGV_KaufVerkauf)
        ' Deleting uses the same selection guard as changing, but with no "Ertrag" restriction.
        ' Deleting is the route the change path points the user to for those rows.
        If ID = Guid.Empty Then Exit Sub

        Dim frm As New Form_KaufVerkauf(oWertpapier)
        ' The same dialog class is opened in Loeschen mode. Only a Result other than Abbruch
        ' triggers the reload.
        frm.Aufruf(bWPArt, ID, M_Prog.eAenderArt.Loeschen, oWertpapier.oWP.Bezeichnung, oWertpapier.oWP.ISIN)

        If frm.Result <> M_Prog.eAenderArt.Abbruch Then
            oWertpapier.Daten_laden_KV_Liste()
            Daten_Einlesen(True)        'ohne Eingabe
        End If
        frm.Close()
        frm.Dispose()
    End Sub

    Private Sub KaufToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KaufToolStripMenuItem.Click
        ' The menu items differ only in the code passed to KV_Neu_Dialog: 1 here, 3 for Verkauf
        ' and 4 for the maturity button.
        KV_Neu_Dialog(1)
    End Sub

    Private Sub VerkaufToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerkaufToolStripMenuItem.Click
        KV_Neu_Dialog(3)
    End Sub

    Private Sub but_Endfaelligkeit_Click(sender As Object, e As System.EventArgs) Handles but_Endfaelligkeit.Click

        ' Only values of bWPArt of 3 or more may book maturity. Anything lower is refused and the
        ' method exits.
        If bWPArt < 3 Then
            MessageBox.Show("Nur bei festverzinslichen Wertpapieren möglich", "Endfälligkeit buchen", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' An Enddatum after today only shows a notice. The method does not exit, so
        ' KV_Neu_Dialog(4) still opens. An Enddatum equal to today raises no notice.
        If oWertpapier.oVermVerb.Enddatum > Today.Date Then
            MessageBox.Show("Wertpapier ist noch nicht fällig", "Endfälligkeit buchen", MessageBoxButtons.OK)
        End If
        KV_Neu_Dialog(4)

    End Sub
End Class
