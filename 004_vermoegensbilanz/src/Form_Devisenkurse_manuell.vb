' Lets the user edit the exchange rate (KursBrief) of the currencies flagged WK in the Laender
' table and save the changes. Aufruf_Waehrungskurse_manuell fills a DataTable through an adapter
' on the shared oDB.Conn, binds it to the grid and shows the form modally. The grid shows the
' country, currency and rate columns, and only the rate is editable. Cell validation rejects rates
' that are not numbers or are negative. The OK button saves through a command builder and marks
' any row that failed; only a save without errors sets Result to OK, writes the rates to history,
' refreshes the rates and closes the form.
Imports System.Data.OleDb

Public Class Form_Devisenkurse_manuell

    ''' <summary>
    ''' Stays Abbruch on cancel, on a load error or on a save with row errors; the caller reads it
    ''' after ShowDialog has returned.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    Private conn As New OleDbConnection
    ''' <summary>
    ''' Built from the select here and reused by But_OK_Click, so the generated UPDATE statement is
    ''' based on this same select.
    ''' </summary>
    Private adapter As OleDbDataAdapter
    Private table As New DataTable
    ''' <summary>
    ''' Created on the first OK click only, so pressing OK again after row errors reuses the same
    ''' builder.
    ''' </summary>
    Private cBuilder As OleDbCommandBuilder = Nothing
    ''' <summary>
    ''' Loads the data, then blocks in ShowDialog until the form closes. Any exception while loading
    ''' closes the connection, is reported through Class_Fehler.Fehler and closes the form.
    ''' </summary>
    Public Sub Aufruf_Waehrungskurse_manuell()
        Try

            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If

            adapter = New OleDbDataAdapter("SELECT ISONum, Land, Whrg, KursBrief FROM Laender " & _
                                           "WHERE WK=true AND ISONum<>0 ", oDB.Conn)
            adapter.Fill(table)
            ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
            ' window is made first.
            Dim Fenster As IntPtr = DataGridView1.Handle
            Me.DataGridView1.DataSource = table

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If


            ' Every column is hidden first, so only the columns that are shown again explicitly
            ' below become visible.
            Me.DataGridView1.RowHeadersWidth = 36

            Dim column As DataGridViewColumn
            For Each column In DataGridView1.Columns
                column.Visible = False
            Next

            ' ISONum is loaded but stays hidden and read-only.
            Dim dgridvcHerst As DataGridViewColumn = DataGridView1.Columns("ISONum")
            dgridvcHerst.ReadOnly = True
            dgridvcHerst.Visible = False
            dgridvcHerst = Nothing

            Dim dgridvcLand As DataGridViewColumn = DataGridView1.Columns("Land")
            dgridvcLand.Visible = True
            dgridvcLand.SortMode = DataGridViewColumnSortMode.Automatic
            dgridvcLand.ReadOnly = True
            dgridvcLand.Width = 200
            dgridvcLand.DefaultCellStyle.BackColor = Color.WhiteSmoke
            dgridvcLand.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            dgridvcLand.DefaultCellStyle.SelectionForeColor = Color.Black
            dgridvcLand.HeaderText = "Land"
            dgridvcLand = Nothing


            Dim dgridvcISO As DataGridViewColumn = DataGridView1.Columns("WHRG")
            dgridvcISO.Visible = True
            dgridvcISO.SortMode = DataGridViewColumnSortMode.Automatic
            dgridvcISO.ReadOnly = True
            dgridvcISO.Width = 80
            dgridvcISO.DefaultCellStyle.BackColor = Color.WhiteSmoke
            dgridvcISO.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            dgridvcISO.DefaultCellStyle.SelectionForeColor = Color.Black
            dgridvcISO.HeaderText = "Währung"
            dgridvcISO = Nothing

            Dim dgridvcKurs As DataGridViewColumn = DataGridView1.Columns("KursBrief")
            dgridvcKurs.Visible = True
            dgridvcKurs.SortMode = DataGridViewColumnSortMode.Automatic
            dgridvcKurs.ReadOnly = False
            dgridvcKurs.Width = 100
            dgridvcKurs.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' In an invariant-style culture, 1234.5 shows as 1,234.5000. The group and decimal
            ' signs follow the current culture.
            dgridvcKurs.DefaultCellStyle.Format = "###,##0.0000"
            dgridvcKurs.HeaderText = "Kurs"
            dgridvcKurs = Nothing

            Me.ShowDialog()

        Catch ex As Exception
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Class_Fehler.Fehler(ex)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the selection on the editable rate cell of the first row. An empty grid makes Rows(0)
    ''' throw, and that exception is swallowed.
    ''' </summary>
    Private Sub Form_Devisenkurse_manuell_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DataGridView1.Rows(0).Cells("KursBrief").Selected = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Parses the typed text with the current culture. For example, "abc", "-1" and an empty cell
    ''' fail, which keeps the cell in edit mode, while "0" passes.
    ''' </summary>
    Private Sub grid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating

        Dim iAnzahl As Double
        Dim bOK As Boolean

        ' Don't try to validate the 'new row' until finished  
        ' editing since there is not any point in validating its initial value. 

        If DataGridView1.Rows(e.RowIndex).IsNewRow Then Exit Sub

        ' Only the rate column is checked, because the other visible columns are read-only.
        If (e.ColumnIndex = DataGridView1.Columns("KursBrief").Index) Then

            bOK = Double.TryParse(e.FormattedValue.ToString(), iAnzahl)
            If Not bOK OrElse iAnzahl < 0 Then
                e.Cancel = True
                MessageBox.Show("Wert/Stand muss eine Zahl sein und größer oder gleich 0." + Constants.vbCrLf + _
                                "Drücken Sie nach der Bestätigung dieses Dialoges die Taste [Esc] um die Eingabe abzubrechen.", _
                                "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub datagridview1_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellValidated
        ' Clears the error mark that a failed save put on the row once the user has edited it
        ' again.
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub grid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

        Dim iRowErrorCount As Integer
        Dim row As DataGridViewRow

        Try
            ' Commits the cell still being edited into the DataTable. If that fails, nothing is
            ' saved and the form stays open.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Exit Sub
        End Try


        iRowErrorCount = 0

        Try
        If oDB.Conn.State <> ConnectionState.Open Then
            oDB.Conn.Open()
        End If

        ' With ContinueUpdateOnError set, Update does not throw when a single row fails. It
        ' records the RowError on that DataRow and goes on, so such failures are found by the loop
        ' below and not by the Catch.
        Me.Cursor = Cursors.WaitCursor

        ' If there is no CommandBuilder yet, create one to generate SQL
        ' commands used to update the table
        If cBuilder Is Nothing Then cBuilder = New OleDb.OleDbCommandBuilder(adapter)
        ' In case of conflicts: user wins
        cBuilder.ConflictOption = ConflictOption.OverwriteChanges

        ' Do not stop if an error occurs
        adapter.ContinueUpdateOnError = True

        ' Update all changes
        adapter.Update(table)
        Catch ex As Exception
            ' Reached only for failures of the whole save, such as opening the connection or
            ' building the commands.
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Me.Cursor = Cursors.Default
            Class_Fehler.Fehler(ex)
            Exit Sub
        End Try

        ' Check for errors
        For Each row In Me.DataGridView1.Rows
            ' The placeholder row for new entries is not a saved record, so it is skipped.
            If row.IsNewRow Then Continue For
            ' Check for row errors
            If CType(row.DataBoundItem, DataRowView).Row.HasErrors Then
                ' Keep track of # rows w/ errors
                iRowErrorCount += 1
                ' Show something in the row, so the user knows which row has the error
                row.ErrorText = "Fehler beim Speichern des Datensatzes: " + vbCrLf + CType(row.DataBoundItem, DataRowView).Row.RowError
            End If
        Next row

        ' The form stays open and Result keeps its value. Rows that saved have had their changes
        ' accepted by Update, so a second OK click sends only the rows that are still changed.
        If iRowErrorCount > 0 Then
            MsgBox("Beim Speichern sind bei " & iRowErrorCount & " Datensätzen Fehler aufgetreten. Die fehlerhaften Datensätze sind in der Tabelle durch Fehlersymbole gekennzeichnet.")
            Me.DataGridView1.Refresh()

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

            Me.Cursor = Cursors.Default
        Else
            ' Set before the form closes, so the caller that is waiting on ShowDialog sees OK.
            Me.Result = eAenderArt.OK

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

            table.Dispose()

            Class_KursAktualisierung.Waehrungskurse_In_Historie_schreiben()

            Dim oVerbindung As Class_KursAktualisierung = New Class_KursAktualisierung()
            oVerbindung.Kurse_Aktualisieren_Waehrungskurse()

            oVerbindung = Nothing

            Me.Cursor = Cursors.Default
            Me.Close()
        End If

    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

        ' CancelEdit drops only the cell that is being edited. Changes that were already committed
        ' to the table are never written, because Update does not run here.
        DataGridView1.CancelEdit()
        table.Dispose()
        If oDB.Conn.State <> ConnectionState.Closed Then
            oDB.Conn.Close()
        End If

        Me.Close()

    End Sub

    Private Sub but_Internetkursseite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Startet den Browser mit der Kursseite
        Try
            ' A failure to open the page is ignored.
            Class_InternetInfo.AmDesktopOeffnen("https://www.kursinfo.example/infos/pb/paufruf/kurse.html")
        Catch ex As Exception

        End Try
    End Sub

End Class
