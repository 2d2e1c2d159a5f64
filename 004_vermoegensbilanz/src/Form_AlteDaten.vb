''' <summary>
''' Shows the booked-out securities of one depot in two read-only grids: an overview with one row
''' per security and its realized gain or loss, and a detail grid of the underlying bookings. Aufruf
''' stores the depot, fills both grids from it and then blocks in ShowDialog, so every later action
''' happens while the form is modal. The delete and restore actions read the security's Guid from
''' the hidden ID column of the overview's selected row, ask for confirmation, change the data and
''' then reload both grids. WasGeaendert becomes True after a restore, so the caller can read it
''' once Aufruf returns.
''' </summary>
Public Class Form_AlteDaten
    ''' <summary>
    ''' The depot whose booked-out data both grids show; it is set by Aufruf and must be set before
    ''' either loading method runs, since both call into it.
    ''' </summary>
    Private oDepot As class_Depot
    ''' <summary>
    ''' Set to True only by the restore action; it stays False if the dialog only views or deletes.
    ''' </summary>
    Public WasGeaendert As Boolean = False


    ''' <summary>
    ''' The order matters: the depot is stored before the grids are filled, and ShowDialog comes
    ''' last and does not return until the form closes, so code after the call sees the final
    ''' WasGeaendert.
    ''' </summary>
    Public Sub Aufruf(ByVal oDepot_ As class_Depot)
        oDepot = oDepot_

        Daten_laden_Uebersicht()
        Daten_laden_Details()
        Me.ShowDialog()


    End Sub

    Private Sub Daten_laden_Uebersicht()

        ' Einrichten must run after the DataSource is set, because it looks up the bound columns
        ' by name. Each name it uses (ID, txt_ISIN, txt_Bezeichnung, wae_GVrealisiert) must exist
        ' in the result, or the With block fails on Nothing.
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV_Uebersicht.Handle
        ' Each reload assigns a fresh result here, replacing the old binding, and the setup call
        ' below then styles the newly generated columns again.
        DGV_Uebersicht.DataSource = oDepot.AusgebuchteWP_AlteDatenBereich()
        DGV_Uebersicht_Einrichten()


    End Sub
    Private Sub Daten_laden_Details()

        ' The result must supply every column named in DGV_Details_Einrichten, or setup fails.
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV_Details.Handle
        DGV_Details.DataSource = oDepot.AusgebuchteWP_AlteDatenBereich_Details()
        DGV_Details_Einrichten()

    End Sub

    ''' <summary>
    ''' Hides every bound column and then shows only the named ones in a fixed left-to-right order;
    ''' unlike the overview, this grid allows several rows to be selected at once.
    ''' </summary>
    Private Sub DGV_Details_Einrichten()
        With DGV_Details
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = True
            .BorderStyle = BorderStyle.Fixed3D
            .ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AllowUserToResizeColumns = True


            Dim oSp As Windows.Forms.DataGridViewColumn
            ' Because everything is hidden first, any extra column the query returns stays
            ' invisible unless it is named below.
            For Each oSp In .Columns
                oSp.Visible = False
            Next
            'bezeichnung
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 0
                .Visible = True
                .Width = 140
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' With Fill, this column takes the width the fixed-width columns leave over, so
                ' the Width above does not fix its size.
                .AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            End With

            'isin
            With .Columns("txt_ISIN")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "ISIN"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            'datum
            With .Columns("dat_Datum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' Dates show day first with dots, as 05.03.yyyy for the fifth of March.
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            'Art
            With .Columns("txt_Art")
                .DisplayIndex = 3
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            'Stück -> DBL_Stueck
            With .Columns("dbl_Stueck")
                .DisplayIndex = 4
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Shows up to three decimals with no trailing zeros: 12.5 shows as 12.5, 3 as 3
                ' and 0.1234 as 0.123, using the current culture's decimal separator.
                .DefaultCellStyle.Format = "#0.###"
                .HeaderText = "Stück"
                ' The numeric columns here cannot be sorted by a header click; only the text and
                ' date columns can.
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            'KURS
            With .Columns("dbl_Kurs")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The standard "n" format groups thousands and shows two decimals, so 1234.5
                ' appears as 1.234,50 under a German culture and 1,234.50 under an English one.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

         
            'SPESEN Optional
            With .Columns("wae_SpesenGesamt")
                ' No visible column is given display index 6, so that position goes to one of the
                ' hidden columns and the visible order stays unchanged.
                .DisplayIndex = 7
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Spesen"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            'SoEA Optional
            With .Columns("wae_soEAGesamt")
                .DisplayIndex = 8
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "so. Aufw./Ertrag"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            'Steuern 
            With .Columns("Steuern")
                .DisplayIndex = 9
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Steuern"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' Gesamt-Wert
            With .Columns("wae_Gesamt")
                .DisplayIndex = 10
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Gesamt"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With


        End With


    End Sub
    ''' <summary>
    ''' The overview allows a single selected row only, which lets the delete and restore actions
    ''' use SelectedRows(0) as the one chosen security.
    ''' </summary>
    Private Sub DGV_Uebersicht_Einrichten()
        With DGV_Uebersicht
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AllowUserToResizeColumns = False

            'ID 
            With .Columns("ID")
                .DisplayIndex = 0
                ' ID is hidden but must stay in the grid, because Loeschen and the restore button
                ' read the security's Guid from this cell.
                .Visible = False
                .Width = 100
                .HeaderText = "ID"
            End With

            'isin
            With .Columns("txt_ISIN")
                ' Giving ISIN display index 0 after ID pushes the hidden ID column back one place,
                ' so ISIN is the first visible column.
                .DisplayIndex = 0
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "ISIN"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            'bezeichnung
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 1
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            End With

            'Gewinn- Verlust
            With .Columns("wae_GVrealisiert")
                .DisplayIndex = 2
                .Visible = True
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Gewinn / Verlust"
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' Negative values are also coloured red by DGV_Uebersicht_CellFormatting.
                .DefaultCellStyle.Format = "n"
            End With


        End With



    End Sub
    Private Sub DGV_Uebersicht_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_Uebersicht.CellFormatting
        ' The column name is compared in lower case, so a different capitalization in the query
        ' result still matches.
        If LCase(DGV_Uebersicht.Columns(e.ColumnIndex).Name) = LCase("wae_GVrealisiert") Then
            ' Both the normal and the selected text colour are set, so a loss such as -12.50 stays
            ' red even in a highlighted row, while 0 and gains keep the default colour.
            If e.Value < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub
    Private Sub DGV_Details_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_Details.CellFormatting
        If LCase(DGV_Details.Columns(e.ColumnIndex).Name) = LCase("wae_Gesamt") Then
            ' The colour depends on another cell of the same row: totals of rows whose Art is
            ' exactly "Kauf" show in red.
            If DGV_Details.Rows(e.RowIndex).Cells("txt_Art").Value = "Kauf" Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If

        End If
    End Sub
    Private Sub DGV_Beide_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Uebersicht.CellMouseDown, DGV_Details.CellMouseDown
        ' Selecting the row under a right-click makes the context-menu delete act on the row that
        ' was clicked rather than on an earlier selection.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' A click on the column header gives row index -1; the exception that follows is
            ' caught and ignored, so header right-clicks do nothing.
            Try
                ' markiert die zeile für start löschen etc.
                CType(sender, DataGridView).Rows(e.RowIndex).Selected = True

            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Call Loeschen()
    End Sub
    ''' <summary>
    ''' The context-menu entry and the delete button share the same routine.
    ''' </summary>
    Private Sub EndgültigLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndgültigLöschenToolStripMenuItem.Click
        Call Loeschen()
    End Sub

    ''' <summary>
    ''' Works only on the overview's selection, whichever grid the context menu was opened from; a
    ''' missing selection shows a hint, and any exception goes to the error handler.
    ''' </summary>
    Private Sub Loeschen()
        With DGV_Uebersicht
            Try
                If .SelectedRows.Count = 0 Then
                    Dim oForm As New Form_KurzhinweisNEU(1, "Keine Zeile markiert", "Klicken Sie auf die gewünschte Zeile!", 2, 2)
                    oForm.ShowDialog()
                    oForm.Dispose()
                    Exit Sub
                End If


                Dim ID_Wertpapier As Guid = .SelectedRows(0).Cells("ID").Value
               
                ' An empty Guid ends the action silently, with no message.
                If ID_Wertpapier = Guid.Empty Then Exit Sub
                Dim Bezeichnung As String = .SelectedRows(0).Cells("txt_Bezeichnung").Value.ToString

                ' Endgültiges Löschen bestätigen
                Dim rueck As DialogResult = MessageBox.Show("Wirklich die Daten und Ergebnisse des Wertpapiers » " & Bezeichnung & " « endgültig löschen?", "Ausgebuchte Daten löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                ' The dialog uses the second button, No, as its default, so pressing Enter does
                ' not delete.
                If rueck = Windows.Forms.DialogResult.No Then Exit Sub

                Dim AenderArt As M_Prog.eAenderArt
                AenderArt = M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 0, ID_Wertpapier, M_Prog.eAenderArt.Loeschen)
                ' The grids are reloaded and success is reported only if the call returns neither
                ' Abbruch nor Anzeigen.
                If AenderArt <> M_Prog.eAenderArt.Abbruch And AenderArt <> M_Prog.eAenderArt.Anzeigen Then

                    Call Daten_laden_Uebersicht()
                    Call Daten_laden_Details()

                    MessageBox.Show("Wertpapierdaten wurden endgültig gelöscht.", "Löschen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                ' The text passed here tells the error report where the exception came from.
                vermoegensbilanz.Class_Fehler.Fehler(ex, "Form_AlteDaten > Loeschen")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Puts a booked-out security back into the depot by clearing its deleted flag, using the same
    ''' selection checks and confirmation as deleting.
    ''' </summary>
    Private Sub but_zurueckInsDepot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueckInsDepot.Click
        With DGV_Uebersicht

            Try
                If .SelectedRows.Count = 0 Then
                    Dim oForm As New Form_KurzhinweisNEU(1, "Keine Zeile markiert", "Klicken Sie auf die gewünschte Zeile!", 2, 2)
                    oForm.ShowDialog()
                    oForm.Dispose()
                    Exit Sub
                End If


                Dim ID_Wertpapier As Guid = .SelectedRows(0).Cells("ID").Value
               
                If ID_Wertpapier = Guid.Empty Then Exit Sub
                Dim Bezeichnung As String = .SelectedRows(0).Cells("txt_Bezeichnung").Value.ToString

                ' Wiederaufnahme bestätigen
                Dim rueck As DialogResult = MessageBox.Show("Die Daten und Ergebnisse des Wertpapiers » " & Bezeichnung & " « wieder in das Depot stellen?", "Wertpapierdaten", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rueck = Windows.Forms.DialogResult.No Then Exit Sub


                ' Gelöscht-Kennzeichen in der Datenbank zurücksetzen
                Dim sSQL As String
                ' The selected Guid is written into the statement as a Guid literal in braces;
                ' only the row with that ID is changed.
                sSQL = "UPDATE Vertrag SET jn__geloescht=false " & _
                    "WHERE ID={Guid {" & ID_Wertpapier.ToString & "}}"
                ' Runs on the shared program-wide connection rather than through the depot object.
                Call Class_DBCmd.db_ExecuteNonQuery(sSQL, M_Prog.oDB.Conn)

                'daten neu laden
                Daten_laden_Uebersicht()
                Daten_laden_Details()
                ' Set only after the update and the reload have both succeeded; an exception in
                ' either skips it and goes to the error handler.
                WasGeaendert = True

            Catch ex As Exception
                vermoegensbilanz.Class_Fehler.Fehler(ex, "Form_AlteDaten > but_zuruckInsDepot")
            End Try
        End With

    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        ' Closing ends the modal ShowDialog, so Aufruf returns to its caller.
        Me.Close()
    End Sub
    
End Class
