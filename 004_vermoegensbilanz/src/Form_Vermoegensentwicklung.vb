' Shows a customer's saved asset snapshots by date and lets the user edit single entries or delete
' all entries of one date. Loading fills ListBox1 with the distinct snapshot dates for IDKunde.
' Picking a date loads that date's VermEntwicklung rows into DGV, with rows flagged as liabilities
' shown as negative amounts. Editing opens GroupControlAendern over the disabled grid, and but_ok
' turns the signed amount back into an absolute value plus the jn__VermFord flag, splits it over
' the two part values, writes it with an OleDb UPDATE and reloads the same date and row. The Start
' flag keeps the list's change event from querying until the first load is done.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Public Class Form_Vermoegensentwicklung


    ''' <summary>
    ''' Distinct snapshot dates of the current customer, bound to ListBox1 as both display and value
    ''' member.
    ''' </summary>
    Dim DT As DataTable
    ''' <summary>
    ''' Stays True until Load has bound and cleared the list, so selection events raised by that
    ''' first binding load no rows.
    ''' </summary>
    Dim Start As Boolean = True
    ''' <summary>
    ''' Set once DGV_Einrichten has arranged the columns, and reset when the grid has lost its
    ''' columns so that they are arranged again.
    ''' </summary>
    Dim dgv_eingerichtet As Boolean = False
    Dim oform As New Class_Fenster(Me)
    ''' <summary>
    ''' Key of the row being edited. Datensatz_aendern sets it, and but_ok uses it both in the
    ''' UPDATE and to find the row again afterwards.
    ''' </summary>
    Dim ID As Guid

    ''' <summary>
    ''' WertA1 and WertA2 hold the edited row's part values as read from the grid, WertA3 holds
    ''' their rounded sum, and WertN1 and WertN2 hold the new parts written back. They are Object so
    ''' they can also hold DBNull.
    ''' </summary>
    Dim WertA1 As Object = Nothing
    Dim WertA2 As Object = Nothing
    Dim WertA3 As Object = Nothing
    Dim WertN1 As Object = Nothing
    Dim WertN2 As Object = Nothing

#Region "Form Control"

    ''' <summary>
    ''' Start is cleared only at the end, so binding events raised while the list is filled are
    ''' skipped.
    ''' </summary>
    Private Sub Form_Vermoegensentwicklung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        oform.ForSmallScreens(True)
        Historie_laden()
        ListBox1.ClearSelected()
        Start = False
    End Sub

    ''' <summary>
    ''' Only when Manuell_Speichern returns True is the date list reloaded, and then with no date
    ''' selected.
    ''' </summary>
    Private Sub but_VermEntwSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VermEntwSpeichern.Click
        Dim cVE As New Class_Vermoegensentwicklung
        If cVE.Manuell_Speichern Then
            Try
                Historie_laden()
                ListBox1.ClearSelected()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebinds ListBox1 to the customer's distinct dates in ascending order, with the customer Guid
    ''' written into the SQL text in the {Guid {...}} literal form. Callers clear or restore the
    ''' selection afterwards.
    ''' </summary>
    Private Sub Historie_laden()
        Dim DB As New Class_DBTabelle("VermEntwicklung", oDB.Conn)
        DB.DT_aus_DB_fuellen("SELECT DISTINCT dat_datum " & _
          "FROM VermEntwicklung WHERE ID__idKunde={Guid {" & IDKunde.ToString & "}} " & _
          "ORDER BY dat_Datum", False)
        DT = DB.Get_DT
        Me.ListBox1.DataSource = DT
        Me.ListBox1.DisplayMember = "dat_datum"
        Me.ListBox1.ValueMember = "dat_datum"
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If Start Then Exit Sub
        Try
            ' A missing or non-date selection, such as after ClearSelected, empties the grid
            ' instead of querying.
            If Not IsDate(ListBox1.SelectedValue) Then
                DGV.DataSource = Nothing
                Exit Sub
            End If
            Dim DatumS As Date = CDate(ListBox1.SelectedValue)
            Dim DB As New Class_DBTabelle("VermEntwicklung", oDB.Conn)
            DB.DT_aus_DB_fuellen(" SELECT * FROM VermEntwicklung " & _
              "WHERE ID__idKunde={Guid {" & IDKunde.ToString & "}}  " & _
              "AND dat_datum=" & Service.DatumInSQL(DatumS) & " ORDER BY lon_Art", False)
            ' Rows whose jn__VermFord is False are shown as negative, so a stored 500 becomes
            ' -500. The edit in but_ok relies on this sign to set the flag back.
            For Each r As DataRow In DB.Get_DT.Rows
                If r("jn__VermFord") = False Then r("wae_Wert") = CDbl(r("wae_Wert")) * -1
            Next
            ' Mono drops the set-up columns when the source is emptied above: they are made and set up anew
            If DGV.Columns.Count = 0 Then dgv_eingerichtet = False : DGV.AutoGenerateColumns = True
            DGV.DataSource = DB.Get_DT

            If Not dgv_eingerichtet Then DGV_Einrichten()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches column generation off so that later rebinding keeps this layout, hides every
    ''' column, then shows description, value, owner and date in that order. The Haben column stays
    ''' hidden because the sign of wae_Wert already carries it.
    ''' </summary>
    Private Sub DGV_Einrichten()
        Dim dgv As DataGridView = Me.DGV
        dgv_eingerichtet = True
        dgv.AutoGenerateColumns = False
        For Each c As DataGridViewColumn In dgv.Columns
            c.Visible = False
        Next

        'automatisch 100, haben 40, inh. / pers 50, datum 70
        With dgv.Columns("ID")
            .DisplayIndex = 0
            .Visible = False
        End With

        With dgv.Columns("txt_Beschreibung")
            .DisplayIndex = 1
            .Visible = True
            .Width = 250
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HeaderText = "Beschreibung"
        End With

        With dgv.Columns("wae_Wert")
            .DisplayIndex = 2
            .Visible = True
            .Width = 100
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .HeaderText = "Wert/Stand"
            .DefaultCellStyle.Format = "n"
        End With

        With dgv.Columns("jn__VermFord")
            .DisplayIndex = 3
            .Visible = False
            .Width = 40
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderText = "Haben"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        With dgv.Columns("byt_bPers")
            .DisplayIndex = 4
            .Visible = True
            .Width = 50
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderText = "Inhaber"
        End With

        With dgv.Columns("dat_Datum")
            .DisplayIndex = 5
            .Visible = True
            .Width = 70
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .HeaderText = "gesp. am"
            .DefaultCellStyle.Format = "dd.MM.yyyy"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

    End Sub

#End Region

    ''' <summary>
    ''' A right click selects the row under the pointer, for example before the context menu's
    ''' Ändern item reads the selection. A header click gives RowIndex -1, and the exception that
    ''' follows is ignored.
    ''' </summary>
    Private Sub Dgv_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex1 As Exception
            End Try
        End If
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Datensatz_aendern()
    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        Datensatz_aendern()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Double clicks on the header row (index -1) are ignored.
        If e.RowIndex > -1 Then Datensatz_aendern()
    End Sub


    ''' <summary>
    ''' Opens the edit panel for the selected row. The grid and save panels stay disabled until
    ''' but_ok or but_Abbrechen re-enables them and moves the panel back to 223.
    ''' </summary>
    Private Sub Datensatz_aendern()
        ID = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If ID = Guid.Empty Then Exit Sub

        GroupControlDGV.Enabled = False
        GroupControlSpeichern.Enabled = False
        GroupControlAendern.Left = 430
        GroupControlAendern.BringToFront()
        GroupControlAendern.Visible = True

        Lbl_Bezeichnung.Tag = DGV.SelectedRows(0).Cells("txt_Beschreibung").Value.ToString
        ' This is the displayed value, so a liability arrives here as negative.
        txtwWert.Tag = DGV.SelectedRows(0).Cells("wae_Wert").Value

        ' The parts are read as Object, so an empty cell stays DBNull and later fails the
        ' IsNumeric test in but_ok.
        WertA1 = DGV.SelectedRows(0).Cells("wae_Wert1").Value
        WertA2 = DGV.SelectedRows(0).Cells("wae_Wert2").Value

        oform.TagToSTE()
        txtwWert.Focus()

    End Sub

    Private Sub but_ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click

        If Not IsNumeric(txtwWert.Text) Then
            MessageBox.Show("Bitte erfassen Sie einen gültigen Betrag")
            Exit Sub
        End If

        ' A value of zero is refused only for entries that have both parts, so the split
        ' below always works on a nonzero amount.
        If IsNumeric(WertA1) AndAlso IsNumeric(WertA2) Then
            If CDbl(txtwWert.Text) = 0 Then
                MessageBox.Show("Bitte erfassen Sie einen Betrag ungleich 0")
                Exit Sub
            End If
        End If

        ' The signed entry is kept here, and its sign decides the flag further down.
        txtwWert.Tag = CDbl(txtwWert.Text)

        Dim strSql As String = _
        "UPDATE VermEntwicklung SET " & _
        "wae_Wert=@Wert, wae_Wert1=@Wert1, wae_Wert2=@Wert2, jn__VermFord=@VermFord WHERE ID = @ID"

        Dim Wert As Double = txtwWert.Tag
        If IsNumeric(WertA1) AndAlso IsNumeric(WertA2) Then

            ' The new amount is split in the ratio of the old parts. For example, parts of 300 and
            ' 100 give a WertA3 of 400, and an entry of -200 then gives a WertN1 of 150 and a
            ' WertN2 of 50. A sum of zero or less writes 0 to both parts, and a row with a missing
            ' part gets DBNull in both.
            WertA3 = Math.Round(WertA1 + WertA2, 2)

            If WertA3 > 0 Then
                WertN1 = Math.Abs(Wert) * WertA1 / WertA3
                WertN2 = Math.Abs(Wert) * WertA2 / WertA3
            Else
                WertN1 = 0
                WertN2 = 0
            End If

        Else
            WertN1 = System.DBNull.Value
            WertN2 = System.DBNull.Value
        End If

        Dim A As Boolean
        ' A negative entry means jn__VermFord is False and the amount is stored as positive, which
        ' reverses the negation done when loading. Zero counts as True.
        If Wert < 0 Then
            A = False
            Wert *= -1
        Else
            A = True
        End If

        Dim fCmd As New OleDb.OleDbCommand(strSql, oDB.Conn)
        ' OleDb binds parameters by position, not by name, so the Add order must match the order
        ' of the placeholders in strSql.
        With fCmd.Parameters
            .Add("@Wert", OleDb.OleDbType.Double).Value = Wert
            .Add("@Wert1", OleDb.OleDbType.Double).Value = WertN1
            .Add("@Wert2", OleDb.OleDbType.Double).Value = WertN2
            .Add("@VermFord", OleDb.OleDbType.Double).Value = A
            .Add("@ID", OleDb.OleDbType.Guid).Value = ID
        End With

        oDB.Conn.Open()
        Dim AnzahlAuswirkungen As Integer = fCmd.ExecuteNonQuery
        ' A count of 0, such as when no row with this ID exists, shows the not-saved message. In
        ' either case the panel is closed afterwards.
        If AnzahlAuswirkungen > 0 Then
        Else
            MessageBox.Show("NICHT gespeichert")
        End If
        oDB.Conn.Close()

        GroupControlAendern.Visible = False
        GroupControlAendern.Left = 223

        GroupControlDGV.Enabled = True
        GroupControlSpeichern.Enabled = True

        ' Remembers the shown date and reloads the list. It then selects that date again, which
        ' reloads the grid, and moves the current cell to the edited row by its ID. Any exception
        ' here is ignored.
        Try
            Dim Wert_Datum As Date = ListBox1.SelectedValue
            Historie_laden()
            ListBox1.SelectedValue = Wert_Datum
            For Each row As DataGridViewRow In DGV.Rows
                If CType(row.Cells("id").Value, Guid) = ID Then
                    DGV.CurrentCell = row.Cells(2)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes the panel without saving. The fields keep their values until the next edit overwrites
    ''' them.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        GroupControlAendern.Visible = False
        GroupControlDGV.Enabled = True
        GroupControlSpeichern.Enabled = True
        GroupControlAendern.Left = 223
    End Sub

    ''' <summary>
    ''' Deletes every row of the selected date for the current customer, but only after the user
    ''' confirms.
    ''' </summary>
    Private Sub but_AllesLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AllesLoeschen.Click
        If Not IsDate(ListBox1.SelectedValue) Then
            Dim f1 As New Form_KurzhinweisNEU( _
            1, "Bitte erst ein Datum markieren!", "Alle Daten löschen", 2, 2)
            f1.ShowDialog()
            f1.Dispose()
            Exit Sub
        End If

        Dim strMeld As String
        Dim DatumS As Date = CDate(ListBox1.SelectedValue)
        strMeld = "Wirklich alle Daten zum " & DatumS.ToString("d") & " unwiderruflich löschen?"

        ' For a date outside the current month and year, the question adds a warning that this
        ' month's history cannot be filled in later.
        If DatumS.Year <> Today.Year _
        OrElse DatumS.Month <> Today.Month _
        Then
            strMeld &= vbNewLine & vbNewLine & _
            "Bitte beachten Sie, dass Sie keine Daten nachträglich in die Historie schreiben können!" & vbNewLine & _
            "Die Daten für den Monat " & _
            DatumS.Month.ToString & "." & DatumS.Year.ToString & " bleiben damit für immer leer." & vbNewLine & _
            "Wirklich alle Daten zum " & DatumS.ToString("d") & " unwiderruflich löschen?"
        End If

        ' No is the default button, so pressing Enter does not delete.
        If MessageBox.Show(strMeld, "LÖSCHEN", _
        MessageBoxButtons.YesNo, _
        MessageBoxIcon.Warning, _
        MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Dim intTemp As Integer = Class_DBCmd.db_ExecuteNonQuery _
        ("DELETE * FROM VermEntwicklung WHERE ID__idKunde={Guid {" & IDKunde.ToString & "}} AND dat_Datum=" & Service.DatumInSQL(DatumS), oDB.Conn)

        ' The count is shown only when at least one row was deleted.
        If intTemp > 0 Then
            Dim f2 As New Form_KurzhinweisNEU(1, intTemp.ToString & " Datensätze gelöscht", DatumS.ToShortDateString & " in Historie löschen", 1, 0)
            f2.ShowDialog()
            f2.Dispose()
        End If

        ' The deleted date is gone from the reloaded list, so the selection and the grid are both
        ' cleared.
        Try
            Historie_laden()
            ListBox1.ClearSelected()              'Datum leeren
            DGV.DataSource = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

End Class
