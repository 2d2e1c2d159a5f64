''' <summary>
''' Lists a customer's expired contracts in a grid and opens the contract dialog for viewing,
''' editing or deleting the selected one. On load, a query picks contracts by end date and category,
''' fills a shared table wrapper and configures the grid columns. Double-click and the context menu
''' both route through one helper that reads the ID of the selected row. After any dialog that isn't
''' cancelled, the table is re-read from the database.
''' </summary>
Public Class Form_Vertraege_abgelaufene

    Dim Start As Boolean = True
    ''' <summary>
    ''' Table wrapper on the shared connection; it is filled once in Form_Load and refreshed after
    ''' each dialog call.
    ''' </summary>
    Dim oDT As Class_DBTabelleZumAnzeigen = New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clears the automatic selection of the first row so nothing is preselected; an empty grid
        ' throws here, and that exception is ignored.
        Try : DGV_VTRG.Rows(0).Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Opens the shared connection only if it isn't already open, so it can be reused
            ' across forms.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()

            ' Cutoff is January 1 of the year two years back; for example, in year Y it is January
            ' 1 of Y-2.
            Dim Mindestjahr As Date = DateSerial(Today.Date.Year - 2, 1, 1)
            ' Categories up to 3 count as expired only when they ended before that cutoff, higher
            ' categories as soon as they ended before today; contracts without an end date never
            ' appear; only the current customer's rows are listed, oldest end date first.
            Dim SQLString As String = " SELECT ID, dat_Vertragsende, txt_Vertragsbezeichnung FROM Vertrag " & _
                                        " WHERE ((dat_Vertragsende Is Not null AND int_VKategorie <= 3 AND dat_Vertragsende < " & DatumInSQL(Mindestjahr) & ")" & _
                                              " OR (dat_Vertragsende Is Not null AND int_VKategorie > 3 AND dat_Vertragsende < " & DatumInSQL(Today.Date) & "))" & _
                                        " AND Vertrag.ID__idKunde = {Guid {" & IDKunde.ToString & "}}" & _
                                        " ORDER BY dat_Vertragsende "
            oDT.DT_aus_DB_fuellen(SQLString)

            DGV_VTRG.DataSource = oDT.Get_DT
            With DGV_VTRG
                .RowHeadersWidth = 36

                Dim Column As DataGridViewColumn
                ' Hides every column first, so only the ones explicitly re-enabled below are
                ' shown.
                For Each Column In .Columns : Column.Visible = False : Next

                Dim C As DataGridViewColumn
                'ID
                C = .Columns("ID")
                ' DisplayIndex 0 is set on each column in turn, so the last one set (the contract
                ' name) ends up leftmost, followed by the end date.
                C.DisplayIndex = 0
                C.SortMode = DataGridViewColumnSortMode.NotSortable
                C.ReadOnly = False
                C.Width = 50
                C.Visible = False
                C = Nothing
                'dat_Vertragsende
                C = .Columns("dat_Vertragsende")
                C.DisplayIndex = 0
                C.SortMode = DataGridViewColumnSortMode.NotSortable
                C.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                C.ReadOnly = True
                C.Width = 75
                C.HeaderText = "Vertragsende"
                C.DefaultCellStyle.Format = "dd.MM.yyyy"
                C.Visible = True
                C = Nothing
                'txt_Vertragsbezeichnung
                C = .Columns("txt_Vertragsbezeichnung")
                C.DisplayIndex = 0
                C.SortMode = DataGridViewColumnSortMode.NotSortable
                C.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                C.ReadOnly = True
                C.Width = 200
                C.HeaderText = "Vertrag"
                ' Fill mode lets the name column take whatever width is left in the grid.
                C.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                C.Visible = True
                C = Nothing
            End With
        Catch ex As Exception
            ' A load error is reported and the form closes instead of showing a half-configured
            ' grid.
            Fehler(ex)
            Me.Close()
        End Try
        Start = False
    End Sub
    'ALLGEMEIN
    '*********
    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_VTRG.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Right-click selects the clicked row so that context menu actions act on it;
                ' header clicks have row index -1, which throws, and that exception is ignored.
                DGV_VTRG.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_VTRG.CellDoubleClick
        ' Double-clicks on the header row are ignored.
        If e.RowIndex > -1 Then Details_aufrufen()
    End Sub
    Private Sub VertragAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VertragAnzeigenToolStripMenuItem.Click
        Details_aufrufen()
    End Sub
    Private Sub VertragEndgültigLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VertragEndgültigLöschenToolStripMenuItem.Click
        Vertrag_loeschen()
    End Sub
    Private Function DGV_GewaehlteZeile_ID() As Guid
        With DGV_VTRG
            Try
                ' With no selected row, a short notice is shown and Guid.Empty is returned, which
                ' both callers treat as nothing to do.
                If DGV_VTRG.SelectedRows.Count = 0 Then
                    Dim KH As New Form_Kurzhinweis : KH.Aufruf("Keine Zeile markiert", 1, 2) : KH.Dispose()
                    Return Guid.Empty
                End If
                ' Only the first selected row is used.
                Return CType(DGV_VTRG.SelectedRows(0).Cells("ID").Value, Guid)
            Catch ex As Exception
                Fehler(ex, "Form_Vertrag_abgelaufene > DGV_GewählteZeile_ID")
                Return Guid.Empty
            End Try
        End With
    End Function
    Private Sub Details_aufrufen()
        Dim ID As Guid = DGV_GewaehlteZeile_ID()
        If ID = Guid.Empty Then Exit Sub
        ' Reloads the table unless the dialog reports a cancel.
        If Dialogaufruf(eAbsender.Vertrag, 1, ID, eAenderArt.Aendern) <> eAenderArt.Abbruch Then _
            oDT.DT_aus_DB_Aktualisieren()
    End Sub
    Private Sub Vertrag_loeschen()
        Dim ID As Guid = DGV_GewaehlteZeile_ID()
        If ID = Guid.Empty Then Exit Sub
        ' Same flow as Details_aufrufen, but the dialog opens in delete mode.
        If Dialogaufruf(eAbsender.Vertrag, 1, ID, eAenderArt.Loeschen) <> eAenderArt.Abbruch Then _
            oDT.DT_aus_DB_Aktualisieren()
    End Sub
    'Button /FORM
    '************
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub
End Class
