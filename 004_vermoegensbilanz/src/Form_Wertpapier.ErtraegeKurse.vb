' Handles the booking, income and price tabs of the securities form. Buttons, context-menu items
' and grid double-clicks all lead into a few dialog methods. Each opens a child form, compares its
' Result with Abbruch and, when it was not cancelled, reloads the affected list from oWertpapier
' and refreshes the form through Daten_Einlesen. Purchase, sale, maturity and fund-income bookings
' are refused until the security has been saved. Editing or adding a price, the history import and
' the bulk delete reload the price grid and take its newest row; if that row differs from the
' stored date or price, WPKursNeu updates the labels, the three data objects and the database.
Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

#Region "Endfälligkeit buchen"
    ''' <summary>
    ''' Maturity reuses the purchase/sale dialog with code 4. Security types below 3 are rejected
    ''' with the fixed-income message. If the end date is still in the future, only a notice is
    ''' shown and the dialog opens anyway.
    ''' </summary>
    Private Sub EndfaelligbuchungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndfaelligbuchungToolStripMenuItem.Click
        If Me.bWPArt < 3 Then
            MessageBox.Show("Nur bei festverzinslichen Wertpapieren möglich", "Endfälligkeit buchen", MessageBoxButtons.OK)
            Exit Sub
        End If

        If Me.oWertpapier.oVermVerb.Enddatum > Today.Date Then
            MessageBox.Show("Wertpapier ist noch nicht fällig", "Endfälligkeit buchen", MessageBoxButtons.OK)
        End If

        Me.KV_Neu_Dialog(4)
    End Sub
#End Region

#Region "Kauf und Verkauf neu erfassen"
    ''' <summary>
    ''' Code 1 opens the shared booking dialog as a purchase.
    ''' </summary>
    Private Sub but_KVEKaufNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KVKaufNeu.Click
        Me.KV_Neu_Dialog(1)
    End Sub
    ''' <summary>
    ''' Code 3 opens the shared booking dialog as a sale.
    ''' </summary>
    Private Sub but_KVEVerkaufNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KVVerkaufNeu.Click
        Me.KV_Neu_Dialog(3)
    End Sub
    ''' <summary>
    ''' Byt_Kauf is passed unchanged to AufrufNEU as the booking kind; the callers here use 1 for
    ''' purchase, 3 for sale and 4 for maturity.
    ''' </summary>
    Private Sub KV_Neu_Dialog(ByVal Byt_Kauf As Byte)
        Dim oFormKV As Form_KaufVerkauf

        ' Bookings are refused while the form is still in Neu mode, because the booking is tied to
        ' oVermVerb.ID, which is passed to the dialog below.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Wertpapier, kann können Sie einen Wertpapierkauf erfassen.", "Kauf")
            Exit Sub
        End If

        oFormKV = New Form_KaufVerkauf(Me.oWertpapier)
        ' After AufrufNEU returns, the outcome is read from Result, and the entered date and price
        ' are read from the Tag of txtdDatum and txt5Kurs.
        oFormKV.AufrufNEU(Me.bWPArt, Byt_Kauf, Me.oWertpapier.oVermVerb.ID, Me.oWertpapier.oWP.Bezeichnung, Me.oWertpapier.oWP.ISIN)

        If oFormKV.Result <> M_Prog.eAenderArt.Abbruch Then
            ' The booking price becomes the current price when none is set; aktKurs equal to
            ' Double.MinValue or 0 counts as unset. For example, aktKurs 0 and a numeric Tag of
            ' 98.5 call WPKursNeu with the booking date and 98.5, without header recalculation.
            If Not (Me.oWertpapier.oWP.aktKurs <> Double.MinValue And Me.oWertpapier.oWP.aktKurs <> 0) Then
                If IsNumeric(oFormKV.txt5Kurs.Tag) Then
                    WPKursNeu(oFormKV.txtdDatum.Tag, oFormKV.txt5Kurs.Tag, False)
                End If
            End If
            ' Independently of the check above, a stored price date older than the booking date is
            ' replaced by the booking's date and price. An equal or newer price date is kept.
            If oWertpapier.oWP.Kursdatum <> Nothing Then
                If oWertpapier.oWP.Kursdatum < oFormKV.txtdDatum.Tag Then
                    WPKursNeu(oFormKV.txtdDatum.Tag, oFormKV.txt5Kurs.Tag, False)
                End If
            End If
            ' The booking list is reloaded before Daten_Einlesen(True) so that the refreshed form
            ' includes the new booking.
            Me.oWertpapier.Daten_laden_KV_Liste()

            Me.Daten_Einlesen(True)
        End If

        ' The dialog is closed and disposed whether or not the user cancelled.
        oFormKV.Close()
        oFormKV.Dispose()
    End Sub

    Private Sub but_ErtragThesauFonds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ErtragThesauFonds.Click
        FondsErtragThesau_Neu_Dialog()
    End Sub
    ''' <summary>
    ''' Follows the same flow as KV_Neu_Dialog for fund income that is reinvested, but without the
    ''' price update. It also refuses unsaved securities, and on success it reloads the booking list
    ''' rather than the income list.
    ''' </summary>
    Private Sub FondsErtragThesau_Neu_Dialog()
        Dim oFormK As Form_ErtragFondsThesau

        If AenderArt = M_Prog.eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Wertpapier, kann können Sie einen Wertpapierkauf erfassen.", "Kauf")
            Exit Sub
        End If

        oFormK = New Form_ErtragFondsThesau(Me.oWertpapier)
        oFormK.AufrufNEU(Me.bWPArt, Me.oWertpapier.oVermVerb.ID, Me.oWertpapier.oWP.Bezeichnung, Me.oWertpapier.oWP.ISIN)

        If oFormK.Result <> M_Prog.eAenderArt.Abbruch Then
            Me.oWertpapier.Daten_laden_KV_Liste()
            Me.Daten_Einlesen(True)
        End If

        oFormK.Close()
        oFormK.Dispose()
    End Sub
#End Region

#Region "Erträge der Wertpapiere"
    'Eingaben in die Tabelle Ertraege, sonstige Ein- und Auszahlungen

    Private Sub DGV_Ertraege_Einrichten()
        Dim ACol As DataGridViewColumn

        ' Configures the read-only income grid. It binds the table from oWertpapier, reloads the
        ' data and binds again, then hides every column and shows only date, description, gross
        ' and net.
        With DGV_Ertraege
            .DataSource = Me.oWertpapier.Get_DT_Ertraege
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


            ' The income table is reloaded and bound again before the columns are looked up by
            ' name below. Each of those names must exist in the table, or the property access that
            ' follows fails on Nothing.
            Me.oWertpapier.Daten_laden_Ertraege_Liste()
            Me.DGV_Ertraege.DataSource = Me.oWertpapier.Get_DT_Ertraege

            ' All columns are hidden first, so any column not configured below stays invisible.
            For Each ACol In .Columns
                ACol.Visible = False
            Next

            'ID
            ACol = .Columns("ID")
            ACol.DisplayIndex = 0
            ACol.Visible = False
            ACol.HeaderText = "ID"
            ACol = Nothing

            'Datum
            ACol = .Columns("dat_Datum")
            ACol.DisplayIndex = 1
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ACol.HeaderText = "Datum"
            ACol.SortMode = DataGridViewColumnSortMode.Automatic
            ACol.DefaultCellStyle.Format = "dd.MM.yyyy"
            ACol = Nothing

            'Bezeichnung
            ACol = .Columns("txt_Bezeichnung")
            ' Fill lets the description column take the width left over by the 80-pixel columns.
            ACol.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ACol.DisplayIndex = 2
            ACol.Visible = True
            ACol.Width = 200
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ACol.HeaderText = "Bezeichnung"
            ACol.SortMode = DataGridViewColumnSortMode.Automatic
            ACol = Nothing

            'Brutto
            ACol = .Columns("wae_Brutto")
            ACol.DisplayIndex = 4
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Format "n" shows group separators and two decimals in the current culture; for
            ' example, 1234.5 appears as 1.234,50 with German settings. The amount columns are not
            ' sortable.
            ACol.DefaultCellStyle.Format = "n"
            ACol.HeaderText = "Brutto"
            ACol.SortMode = DataGridViewColumnSortMode.NotSortable
            ACol = Nothing

            'Netto
            ACol = .Columns("wae_Netto")
            ACol.DisplayIndex = 5
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ACol.DefaultCellStyle.Format = "n"
            ACol.HeaderText = "Netto"
            ACol.SortMode = DataGridViewColumnSortMode.NotSortable
            ACol = Nothing

        End With
    End Sub

    Private Sub DGV_ertraege_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Ertraege.CellMouseDown
        ' A right-click selects the row under the pointer so that the context-menu actions apply
        ' to it. On a header cell RowIndex is -1, and the empty Catch swallows the resulting
        ' exception.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Me.DGV_Ertraege.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub but_KVEErtragNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ErtragNeu.Click
        Me.Ertrag_Neu_Dialog()
    End Sub

    Private Sub TSMI_ErtragNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_ErtragNeu.Click
        Me.Ertrag_Neu_Dialog()
    End Sub

    ''' <summary>
    ''' Unlike the booking dialogs, this one also runs for an unsaved security; the currency code is
    ''' then taken from the currency combo box on the data tab instead of the stored object.
    ''' </summary>
    Private Sub Ertrag_Neu_Dialog()
        Dim oFormErtrag As New Form_Ertrag(oWertpapier)
        Dim sWae As String = ""

        If Me.AenderArt <> M_Prog.eAenderArt.Neu Then
            sWae = Me.oWertpapier.oWP.waehrungskuerzel
        Else
            sWae = Me.fWPDaten.comzWaehrung.Text
        End If

        ' Only a code of length 3 or 0 passes. For example, a two-character code stops with an
        ' error before the dialog opens.
        If sWae.Length <> 3 And sWae.Length <> 0 Then
            MessageBox.Show("Länge des Währungskürzels ist falsch", "Fehler")
            Exit Sub
        End If


        ' The security type is read from the Tag of the type combo box through CLng, so that Tag
        ' must hold a numeric value.
        oFormErtrag.AufrufNEU(Me.ID_Vertrag, Me.oWertpapier.oWP.Bezeichnung, Me.oWertpapier.oWP.ISIN, sWae, CLng(Me.fWPDaten.comiWPArt.Tag))

        If oFormErtrag.Result <> M_Prog.eAenderArt.Abbruch Then

            Me.oWertpapier.Daten_laden_Ertraege_Liste()
            Me.Daten_Einlesen(True)

        End If

        ' The dialog is closed and disposed in every outcome, including cancel.
        oFormErtrag.Close()
        oFormErtrag.Dispose()

    End Sub

    Private Sub DGV_Ertraege_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV_Ertraege.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header does nothing.
        If Not e.RowIndex <= -1 Then
            Me.Ertraege_Aendern()
        End If
    End Sub

    Private Sub but_ErtragAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ErtragAendern.Click
        Me.Ertraege_Aendern()
    End Sub
    Private Sub TSMI_ErtragAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_ErtragAendern.Click
        Me.Ertraege_Aendern()
    End Sub

    ''' <summary>
    ''' Opens Form_Ertrag in Aendern mode for the selected row. A Guid.Empty from
    ''' DGV_GewaehlteZeile_ID counts as no selection, and the method ends without a message.
    ''' </summary>
    Private Sub Ertraege_Aendern()
        Dim oFormErtrag As Form_Ertrag
        Dim ID_Ertrag As Guid

        ID_Ertrag = Me.oForm.DGV_GewaehlteZeile_ID(Me.DGV_Ertraege)
        If ID_Ertrag.Equals(Guid.Empty) Then Exit Sub

        oFormErtrag = New Form_Ertrag(Me.oWertpapier)
        oFormErtrag.Aufruf(ID_Ertrag, M_Prog.eAenderArt.Aendern, Me.oWertpapier.oWP.Bezeichnung, Me.oWertpapier.oWP.ISIN, CLng(Me.fWPDaten.comiWPArt.Tag))

        If oFormErtrag.Result <> M_Prog.eAenderArt.Abbruch Then

            Me.oWertpapier.Daten_laden_Ertraege_Liste()
            Me.Daten_Einlesen(True)

        End If

        oFormErtrag.Close()
        oFormErtrag.Dispose()

    End Sub

    Private Sub but_ErtragLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ErtragLoeschen.Click
        Me.Ertraege_Loeschen()
    End Sub
    Private Sub TSMI_ErtragLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_ErtragLoeschen.Click
        Me.Ertraege_Loeschen()
    End Sub

    ''' <summary>
    ''' This method deletes nothing itself. Form_Ertrag is opened in Loeschen mode, and on any
    ''' Result other than Abbruch the income list and the form are refreshed.
    ''' </summary>
    Private Sub Ertraege_Loeschen()
        Dim oFormErtrag As Form_Ertrag
        Dim ID_Ertrag As Guid

        ID_Ertrag = Me.oForm.DGV_GewaehlteZeile_ID(Me.DGV_Ertraege)

        If ID_Ertrag.Equals(Guid.Empty) Then Exit Sub

        oFormErtrag = New Form_Ertrag(Me.oWertpapier)
        oFormErtrag.Aufruf(ID_Ertrag, M_Prog.eAenderArt.Loeschen, Me.oWertpapier.oWP.Bezeichnung, Me.oWertpapier.oWP.ISIN, CLng(Me.fWPDaten.comiWPArt.Tag))

        If oFormErtrag.Result <> M_Prog.eAenderArt.Abbruch Then

            Me.oWertpapier.Daten_laden_Ertraege_Liste()
            Me.Daten_Einlesen(True)

        End If

        oFormErtrag.Close()
        oFormErtrag.Dispose()

    End Sub

#End Region

#Region "Kurse"

    ''' <summary>
    ''' Nothing is loaded while the security's ID is Guid.Empty. The DataSource set here must be a
    ''' DataTable, because the price handlers cast it with CType to find the newest row.
    ''' </summary>
    Private Sub Daten_laden_Kurse()
        If Me.oWertpapier.oWP.ID = Guid.Empty Then Exit Sub

        DGV_Kurse.DataSource = oKurse.Kurse_laden(Me.oWertpapier.oWP.ID)

    End Sub

    ''' <summary>
    ''' Any exception during the reload is caught and discarded.
    ''' </summary>
    Private Sub but_KurseNeuEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KurseNeuEinlesen.Click
        Try
            Me.Daten_laden_Kurse()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the price grid. Every column is hidden, then the date and the first, high, low and
    ''' closing prices are shown with two decimals, and the closing column fills the remaining
    ''' width. No data is bound here, so the named columns must already exist when this runs.
    ''' </summary>
    Private Sub DGV_Kurse_einrichten()
        Dim ACol As DataGridViewColumn

        With Me.DGV_Kurse
            .RowTemplate.Height = 18
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .ShowCellToolTips = False
            .AllowUserToResizeColumns = False

            For Each ACol In .Columns
                ACol.Visible = False
            Next

            'ID
            ACol = .Columns("ID")
            ACol.DisplayIndex = 0
            ACol.Visible = False
            ACol = Nothing


            'ID des Wertpapiers
            ACol = .Columns("ID__IDWP")
            ACol.DisplayIndex = 0
            ACol.Visible = False
            ACol = Nothing


            'Datum
            ACol = .Columns("dat_Datum")
            ACol.DisplayIndex = 1
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ACol.HeaderText = "Datum"
            ACol.SortMode = DataGridViewColumnSortMode.Automatic
            ACol.DefaultCellStyle.Format = "dd.MM.yyyy"
            ACol = Nothing

            'Erster Kurs
            ACol = .Columns("dbl_Erster")
            ACol.DisplayIndex = 2
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' "##0.00" always shows two decimals and at least one integer digit, without group
            ' separators; for example, 0.5 becomes 0.50 and 1234.567 becomes 1234.57.
            ACol.DefaultCellStyle.Format = "##0.00"
            ACol.HeaderText = "Erster Kurs"
            ACol.SortMode = DataGridViewColumnSortMode.NotSortable
            ACol = Nothing

            'Hoch
            ACol = .Columns("dbl_Hoch")
            ACol.DisplayIndex = 3
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ACol.DefaultCellStyle.Format = "##0.00"
            ACol.HeaderText = "Hoch"
            ACol.SortMode = DataGridViewColumnSortMode.NotSortable
            ACol = Nothing

            'Tief
            ACol = .Columns("dbl_Tief")
            ACol.DisplayIndex = 4
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ACol.DefaultCellStyle.Format = "##0.00"
            ACol.HeaderText = "Tief"
            ACol.SortMode = DataGridViewColumnSortMode.NotSortable
            ACol = Nothing

            'Schlusskurs
            ACol = .Columns("dbl_Schluss")
            ACol.DisplayIndex = 5
            ACol.Visible = True
            ACol.Width = 80
            ACol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ACol.DefaultCellStyle.Format = "##0.00"
            ACol.HeaderText = "Schlusskurs"
            ACol.SortMode = DataGridViewColumnSortMode.NotSortable
            ACol.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ACol = Nothing

        End With
    End Sub

    ''' <summary>
    ''' As with the income grid, a right-click selects the row for the context menu, and header
    ''' clicks are absorbed by the empty Catch.
    ''' </summary>
    Private Sub DGV_Kurse_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Kurse.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Me.DGV_Kurse.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub DGV_Kurse_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV_Kurse.CellDoubleClick
        ' Header double-clicks (RowIndex -1) are ignored.
        If Not e.RowIndex <= -1 Then
            Me.Kurs_aendern()
        End If
    End Sub

    Private Sub KMI_KursAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KMI_KursAendern.Click
        Me.Kurs_aendern()
    End Sub

    Private Sub but_KursAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KursAendern.Click
        Me.Kurs_aendern()
    End Sub

    ''' <summary>
    ''' Edits the selected price row, then aligns the security's current price with the newest
    ''' stored price.
    ''' </summary>
    Private Sub Kurs_aendern()
        Dim ID As Long

        If DGV_Kurse.SelectedRows.Count > 0 Then
            ' Price IDs are Long values read from the hidden ID column, unlike the Guid IDs used
            ' for income rows.
            ID = DGV_Kurse.SelectedRows(0).Cells("ID").Value


            Dim FormKurs As Form_Kurs
            FormKurs = New Form_Kurs

            FormKurs.Label1.Text = "für " & oWertpapier.oWP.Bezeichnung
            FormKurs.Aufruf(ID, eAenderArt.Aendern, Me.ID_WP)

            If FormKurs.Result <> eAenderArt.Abbruch Then
                Dim Row() As DataRow

                Me.Cursor = Cursors.WaitCursor
                Me.Daten_laden_Kurse()

                ' Select with an empty filter and "dat_Datum Desc" returns all rows newest first,
                ' so Row(0) is the latest price. If its date or closing price differs from
                ' Kursdatum or aktKurs, WPKursNeu adopts it with header recalculation. For
                ' example, a stored 100.00 and a newest close of 101.20 on the same date still
                ' trigger the update.
                Row = CType(Me.DGV_Kurse.DataSource, DataTable).Select("", "dat_Datum Desc")

                If Row.Length > 0 Then
                    If Row(0).Item("dat_Datum") <> Me.oWertpapier.oWP.Kursdatum OrElse Row(0).Item("dbl_Schluss") <> Me.oWertpapier.oWP.aktKurs Then
                        Me.WPKursNeu(Row(0).Item("dat_Datum"), Row(0).Item("dbl_Schluss"), True)
                    End If
                End If
            End If
            ' The cursor is reset even when the dialog was cancelled.
            Me.Cursor = Cursors.Default

            FormKurs.Close()
            FormKurs.Dispose()

        Else
            ' Editing needs a selected row; otherwise only this message appears.
            MessageBox.Show("Markieren Sie eine Zeile!", "Fehler", MessageBoxButtons.OK)

        End If
    End Sub

    ''' <summary>
    ''' The new-price dialog is opened, and the same newest-row check as in Kurs_aendern follows.
    ''' </summary>
    Private Sub Kurs_Neu()
        Dim FormKurs As Form_Kurs
        FormKurs = New Form_Kurs

        FormKurs.Label1.Text = "für " & oWertpapier.oWP.Bezeichnung

        Dim i As Long
        ' i is never assigned, so 0 is passed as the ID together with Neu mode.
        FormKurs.Aufruf(i, eAenderArt.Neu, Me.ID_WP)

        If FormKurs.Result <> eAenderArt.Abbruch Then

            Dim Row() As DataRow

            Me.Cursor = Cursors.WaitCursor
            Me.Daten_laden_Kurse()

            Row = CType(Me.DGV_Kurse.DataSource, DataTable).Select("", "dat_Datum Desc")

            If Row.Length > 0 Then
                If Row(0).Item("dat_Datum") <> Me.oWertpapier.oWP.Kursdatum OrElse Row(0).Item("dbl_Schluss") <> Me.oWertpapier.oWP.aktKurs Then
                    Me.WPKursNeu(Row(0).Item("dat_Datum"), Row(0).Item("dbl_Schluss"), True)
                End If
            End If

        End If
        Me.Cursor = Cursors.Default

        FormKurs.Close()
        FormKurs.Dispose()

    End Sub

    Private Sub KMI_KursNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KMI_KursNeu.Click
        Me.Kurs_Neu()
    End Sub

    ''' <summary>
    ''' Both the new-price button and but_Kurs_aendern open the dialog in Neu mode through this
    ''' handler.
    ''' </summary>
    Private Sub but_KursNeu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KursNeu.Click, but_Kurs_aendern.Click
        Me.Kurs_Neu()
    End Sub

    Private Sub KMI_KursLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KMI_KursLoeschen.Click
        Me.KursLoeschen()
    End Sub

    Private Sub but_KursLoeschen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KursLoeschen.Click
        Me.KursLoeschen()
    End Sub


    ''' <summary>
    ''' Passes the selected ID to Form_Kurs in Loeschen mode and reloads the grid unless the dialog
    ''' was cancelled. The displayed current price is not recomputed here.
    ''' </summary>
    Private Sub KursLoeschen()
        Dim ID As Long

        If DGV_Kurse.SelectedRows.Count > 0 Then

            ID = DGV_Kurse.SelectedRows(0).Cells("ID").Value

            Dim FormKurs As Form_Kurs
            FormKurs = New Form_Kurs
            FormKurs.Label1.Text = "für " & oWertpapier.oWP.Bezeichnung

            FormKurs.Aufruf(ID, eAenderArt.Loeschen, Me.ID_WP)

            If FormKurs.Result <> eAenderArt.Abbruch Then

                Me.Cursor = Cursors.WaitCursor
                Me.Daten_laden_Kurse()

            End If
            Me.Cursor = Cursors.Default


            FormKurs.Close()
            FormKurs.Dispose()

        Else
            MessageBox.Show("Markieren Sie eine Zeile!", "Fehler", MessageBoxButtons.OK)

        End If
    End Sub

    ''' <summary>
    ''' Runs the CSV import for this security's ID and ISIN. Only a Result of OK reloads the grid,
    ''' syncs the newest price and reports the AnzNeu and AnzAktualisiert counts; any other result
    ''' shows nothing.
    ''' </summary>
    Private Sub but_HistKursimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_HistKursimport.Click
        Dim Kursimport As New Class_CSV_Import
        Dim Row() As DataRow
        Kursimport.Init_WPHistKurse(Me.ID_WP, Me.oWertpapier.oWP.ISIN)

        If Kursimport.Result = M_Prog.eAenderArt.OK Then
            Me.Cursor = Cursors.WaitCursor
            Me.Daten_laden_Kurse()

            Row = CType(Me.DGV_Kurse.DataSource, DataTable).Select("", "dat_Datum Desc")

            If Row.Length > 0 Then
                If Row(0).Item("dat_Datum") <> Me.oWertpapier.oWP.Kursdatum OrElse Row(0).Item("dbl_Schluss") <> Me.oWertpapier.oWP.aktKurs Then
                    Me.WPKursNeu(Row(0).Item("dat_Datum"), Row(0).Item("dbl_Schluss"), True)
                End If
            End If

            Me.Cursor = Cursors.Default


            MessageBox.Show("Kurse wurden importiert." & vbNewLine & vbNewLine _
                                      & Kursimport.AnzNeu.ToString & " neu angelegt" & vbNewLine _
                                      & Kursimport.AnzAktualisiert.ToString & " aktualisiert", _
                                      "Kursimport", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Kursimport = Nothing
        End If
    End Sub

    Private Sub but_HistKurs_ImportEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_HistKurs_ImportEinstellungen.Click
        ' Guid.Empty and the key "histkurse" are passed to the import settings dialog, which is
        ' shown modally and disposed after it closes.
        Dim oFormCSVImportEinstellungen As New Form_CSVImportEinstellungen(Guid.Empty, "histkurse")
        oFormCSVImportEinstellungen.ShowDialog()
        oFormCSVImportEinstellungen.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes this security's prices, either all of them or those in a date range chosen in
    ''' Form_WahlVonBis. It continues only when that form's Result is the string "ok".
    ''' </summary>
    Private Sub but_KurseLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KurseLoeschen.Click

        Dim FormAbfrage As New Form_WahlVonBis
        FormAbfrage.ShowDialog()

        If FormAbfrage.Result = "ok" Then
            Dim Anz As Long
            If FormAbfrage.rad_AlleLoeschen.Checked Then
                ' The security ID is embedded in the SQL text as a {Guid {...}} literal.
                Anz = Class_DBCmd.db_ExecuteNonQuery("Delete * From Kurse Where ID__IDWP={Guid {" _
                                                     & Me.ID_WP.ToString & "}}", M_Prog.oDB.Conn)
            Else
                ' Both bounds use >= and <=, so prices dated exactly on the from and to days are
                ' deleted too.
                Anz = Class_DBCmd.db_ExecuteNonQuery("Delete * From Kurse Where ID__IDWP={Guid {" _
                                                     & Me.ID_WP.ToString _
                                                     & "}} AND dat_Datum >= " & Service.DatumInSQL(FormAbfrage.dtp_von.Value) _
                                                     & " AND dat_Datum <= " & Service.DatumInSQL(FormAbfrage.dtp_bis.Value) _
                                                     , M_Prog.oDB.Conn)
                MessageBox.Show(Anz.ToString & " Kurse gelöscht.", "")
            End If

            ' After either branch, the grid is reloaded and the newest remaining price is compared
            ' with the stored one. If no rows remain, Row.Length is 0 and the stored price is left
            ' unchanged.
            Me.Cursor = Cursors.WaitCursor
            Me.Daten_laden_Kurse()

            Dim Row() As DataRow
            Row = CType(Me.DGV_Kurse.DataSource, DataTable).Select("", "dat_Datum Desc")

            If Row.Length > 0 Then
                If Row(0).Item("dat_Datum") <> Me.oWertpapier.oWP.Kursdatum OrElse Row(0).Item("dbl_Schluss") <> Me.oWertpapier.oWP.aktKurs Then
                    Me.WPKursNeu(Row(0).Item("dat_Datum"), Row(0).Item("dbl_Schluss"), True)
                End If
            End If

        End If

        ' The cursor is reset even when the choice dialog was not confirmed.
        Me.Cursor = Cursors.Default

        FormAbfrage.Dispose()
    End Sub

    Public Sub WPKursNeu(ByVal Datum As Date, ByVal Kurs As Double, ByVal jnHeaderberechnung As Boolean)
        'Kurs und Datum werden im Anzeigebereich des Dialoges aktualisiert
        'Kurs und Datum werden im Wertpapierobjekt und Vermögensobjekt zeitweise aktualisiert
        'falls die Funktion aus einem KV-Datensatz-Onject heraus aufgerufen wurde
        'wird der Kurs sowohl in dem Vermögensobjekt, als auch im Wertpapier-Objekt gesetzt

        'Kurs und Datum im Anzeige-Bereich anzeigen
        Me.lblpAktKurs.Text = FormatNumber(Kurs)
        ' ToShortDateString formats the date in the current culture.
        Me.lbldKursdatum.Text = Datum.ToShortDateString

        'Kurs und Datum im Wertpapier-Objekt und Vermögens-Objekt speichern
        Me.oWertpapier.oWP.Kursdatum = Datum
        Me.oWertpapier.oWP.aktKurs = Kurs

        ' The same price is written to oVermVerb.Kurs and oDetail.AktKurs, so all three objects
        ' agree before they are saved.
        Me.oWertpapier.oVermVerb.Kurs = Kurs
        Me.oWertpapier.oDetail.AktKurs = Kurs

        ' The header is recalculated only on request. The booking dialog path passes False, while
        ' the price grid handlers pass True.
        If jnHeaderberechnung = True Then
            Me.Daten_Einlesen(False)
        End If


        ' All three objects are saved with Aendern on every call, whatever jnHeaderberechnung is,
        ' so the stored values match what was just displayed.
        Me.oWertpapier.oWP.DatenSpeichernInDB(M_Prog.eAenderArt.Aendern)
        Me.oWertpapier.oVermVerb.DatenSpeichernInDB(M_Prog.eAenderArt.Aendern)
        Me.oWertpapier.oDetail.DatenSpeichernInDB(M_Prog.eAenderArt.Aendern)


    End Sub
#End Region

#Region "Währungskurse"

    ''' <summary>
    ''' Exchange rates load only for a saved security whose currency number wahrung is above 0.
    ''' Otherwise the grid keeps its previous data source.
    ''' </summary>
    Private Sub Daten_laden_WKurse()
        If Me.oWertpapier.oWP.ID = Guid.Empty Then Exit Sub

        If Me.oWertpapier.oWP.wahrung > 0 Then
            DGV_WKurse.DataSource = Class_Waehrungskurse.WKurse_laden(CInt(Me.oWertpapier.oWP.wahrung))
        End If

    End Sub

    ''' <summary>
    ''' This handler is bound to the same button as but_KurseNeuEinlesen_Click, so one click reloads
    ''' both the price grid and the exchange-rate grid; errors here are discarded as well.
    ''' </summary>
    Private Sub but_WKurseNeuEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KurseNeuEinlesen.Click
        Try
            Me.Daten_laden_WKurse()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
