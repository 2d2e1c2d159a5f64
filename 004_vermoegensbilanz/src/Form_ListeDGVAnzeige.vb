''' <summary>
''' Shows, as a read-only modal list, the customers holding positions in one WP record, with each
''' position's nominal amount and current total. Aufruf_WP_Kunden drives the sequence: it stores the
''' WP id, Daten_ermitteln builds and runs the query into the table object t, the grid is bound to
''' t's DataTable, and DataGridView_Einrichten then styles the generated columns before the dialog
''' opens. When several users are configured, the rows are narrowed by the active user's role.
''' </summary>
Public Class Form_ListeDGVAnzeige
    ''' <summary>
    ''' Replaced by a fresh instance on every Daten_ermitteln call; its DataTable is the grid's
    ''' DataSource.
    ''' </summary>
    Private t As Class_DBTabelleZumAnzeigen
    Private id_WP As System.Guid = Guid.Empty

    ''' <summary>
    ''' ShowDialog blocks until the form closes, so this call returns only after the user has
    ''' dismissed the list.
    ''' </summary>
    Public Sub Aufruf_WP_Kunden(ByVal id_WP As System.Guid)
        Me.id_WP = id_WP
        Daten_ermitteln()
        ' Binding happens before DataGridView_Einrichten because the columns it looks up by name
        ' are only generated when the DataSource is set. Mono's grid binds anew when its window is
        ' made, dropping that set-up, so the window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = t.Get_DT
        DataGridView_Einrichten()
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clearing the selection here makes the list open with no row highlighted.
    ''' </summary>
    Private Sub Form_ListeDGVAnzeige_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.DGV.ClearSelection()

    End Sub

    Private Sub Daten_ermitteln()
        t = New Class_DBTabelleZumAnzeigen("WP", M_Prog.oDB.Conn)
		'-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
		Dim vertreter As New Class_Benutzer
		' This string is spliced verbatim into the Betreuer filter between the first comparison
		' and the OR terms. It must therefore be empty or a fragment that continues that OR list.
		Dim VertreterAusgabe As String = vertreter.VertreterIDString
		vertreter = Nothing
		'-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
        Dim SQL As String
        ' Inner joins keep only positions that have a customer and a contract. A position with
        ' several non-deleted contracts therefore appears once per such contract.
        SQL = " SELECT Kunden.txt_name, VermVerb.wae_WertAktuell, VermVerb.wae_Nominalbetrag " & _
                " FROM  (((WP INNER JOIN " & _
                "    VermVerb ON WP.ID = VermVerb.ID__idWP) INNER JOIN " & _
                "    Kunden ON VermVerb.ID__idKunde = Kunden.ID) INNER JOIN " & _
                "    Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " & _
                " WHERE WP.ID={Guid {" & Me.id_WP.ToString & "}} " & _
                " AND Vertrag.jn__geloescht=false"
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
        If MaxUser > 1 Then
            ' A Betreuer who is not Chef sees his own customers, customers without a Betreuer
            ' (empty GUID or NULL), and whatever VertreterAusgabe adds. A Chef sees everything.
            If ActiveBetreuer = True And ActiveChef = False Then
                SQL += " AND (Kunden.id__idBetreuer={Guid {" & ActiveBenutzerID.ToString & "}} " & VertreterAusgabe & " OR Kunden.id__idBetreuer={Guid {" & Guid.Empty.ToString & "}} OR Kunden.id__idBetreuer IS NULL )"
            End If
            If ActiveBetreuer = False Then
                ' Appends a condition that is never true, so users who are not Betreuer get an
                ' empty list.
                SQL += " AND (1=2)"
            End If
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
        Me.t.DT_aus_DB_fuellen(SQL)
    End Sub

    Private Sub DataGridView_Einrichten()
        With Me.DGV
            .RowTemplate.Height = 20
            .GridColor = SystemColors.Control
            .BackgroundColor = SystemColors.Control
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
            ' Setting this after binding keeps the columns already generated from the DataSource.
            .AutoGenerateColumns = False
            '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
            'alle Columns ausblenden
            For Each item As DataGridViewColumn In .Columns
                item.Visible = False
            Next
            '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
            'Column txt_Name
            With .Columns("txt_name")
                ' In Fill mode this column takes the space left beside the two fixed 130-pixel
                ' columns.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .DisplayIndex = 0
                .Visible = True
                .Width = 250

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Name"
            End With
            '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
            'Column wae_Nominalbetrag
            With .Columns("wae_Nominalbetrag")
                .DisplayIndex = 1
                .Visible = True
                .Width = 130

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The "n" format shows group separators and two decimals in the current culture.
                ' For example, 1234.5 appears as 1.234,50 under German settings.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Stück/Nominalbetrag"
            End With
            '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
            'Column wae_WertAktuell
            With .Columns("wae_WertAktuell")
                .DisplayIndex = 2
                .Visible = True
                .Width = 130

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Gesamt"
            End With
            '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------'
            .Sort(.Columns("txt_name"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    Private Sub but_Schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        ' Closing ends the ShowDialog started in Aufruf_WP_Kunden.
        Me.Close()
    End Sub

End Class
