''' <summary>
''' Shows the records of the database table "VersRisikoArt" in a read-only grid and opens a detail
''' form to create, change or delete one. On load, DGV_fuellen creates the table object `ot` and
''' fills its DataTable. The grid is then bound to that DataTable, and DataGridView_einrichten
''' shapes the columns that binding generated. Every button, menu item and double-click goes through
''' Details_aufrufen, which reloads `ot` unless the detail form reports a cancel. `ot` stays Nothing
''' until Load has run, so each action depends on Load having happened first.
''' </summary>
Public Class Form_Versicherungsrisiken
    ''' <summary>
    ''' Created only in DGV_fuellen; Details_aufrufen later calls DT_aus_DB_Aktualisieren on this
    ''' same instance, so the grid binding stays on one DataTable.
    ''' </summary>
    Private ot As Class_DBTabelle
    ''' <summary>
    ''' Window helper built around this form; it is used for the small-screen layout and to read the
    ''' ID of the selected grid row.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Runs after InitializeComponent, so the designer's controls already exist when the layout
        ' is applied.
        oForm.ForSmallScreens(True)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub Form_Versicherungsrisiken_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The order matters: the DataTable must exist before it is bound, and columns can only be
        ' configured once binding has generated them.
        Call DGV_fuellen()
        DGV.DataSource = ot.Get_DT
        Call DataGridView_einrichten()
        'nicht Rows sonst bleiben vermerkte nicht sichtbar beim userResizeRows
        DGV.AutoResizeRows()
    End Sub

    Private Sub DGV_fuellen()
        ot = New Class_DBTabelle("VersRisikoArt", M_Prog.oDB.Conn)
        ot.DT_aus_DB_fuellen("", False)
    End Sub

    Private Sub DataGridView_einrichten()
        With DGV
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.WhiteSmoke

            .StandardTab = True
            .ReadOnly = True
            'Keine Teilmarkierung von Zellen
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False

            'Jede Spalte auf unsichtbar schalten
            Dim c As DataGridViewColumn
            ' Every column starts hidden, so only the six columns set up below appear and any
            ' other column of the table stays invisible. A name missing from the table makes
            ' Columns() return Nothing, and the following property access then throws.
            For Each c In .Columns
                c.Visible = False
            Next

            Dim oc As DataGridViewColumn
            'Kategorie
            oc = .Columns("txt_Kategorie")
            oc.DisplayIndex = 0
            oc.Visible = True
            oc.Width = 130
            oc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            oc.HeaderText = "Kategorie"
            oc.SortMode = DataGridViewColumnSortMode.Automatic
            oc = Nothing

            'Bezeichnung
            oc = .Columns("txt_Bezeichnung")
            oc.DisplayIndex = 1
            oc.Visible = True
            oc.Width = 250
            oc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            oc.HeaderText = "Bezeichnung"
            oc.SortMode = DataGridViewColumnSortMode.Automatic
            ' Fill mode lets this column take the width the fixed-width columns leave over when
            ' the form is resized.
            oc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            oc = Nothing

            'Eingabefeld1
            oc = .Columns("jn__jnEingabe1")
            oc.DisplayIndex = 2
            oc.Visible = True
            oc.Width = 30
            oc.HeaderText = ""
            oc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            oc = Nothing

            'Bez. Eingabefeld1
            oc = .Columns("txt_BezeichnungE1")
            oc.DisplayIndex = 3
            oc.Visible = True
            oc.Width = 150
            oc.HeaderText = "Bez. Eingabefeld1"
            oc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            oc.DefaultCellStyle.Format = "n"
            oc = Nothing

            'Eingabefeld2
            oc = .Columns("jn__jnEingabe2")
            oc.DisplayIndex = 4
            oc.Visible = True
            oc.Width = 30
            oc.HeaderText = ""
            oc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            oc = Nothing

            'Bez. Eingabefeld2
            oc = .Columns("txt_BezeichnungE2")
            oc.DisplayIndex = 5
            oc.Visible = True
            oc.Width = 150
            oc.HeaderText = "Bez. Eingabefeld2"
            oc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            oc.DefaultCellStyle.Format = "n"
            oc = Nothing

            ' Sorts after all columns are set up, so the category column is in descending order on
            ' first display.
            .Sort(.Columns("txt_Kategorie"), System.ComponentModel.ListSortDirection.Descending)
        End With
    End Sub

    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' A right-click marks the row under the pointer, so a context-menu action works on that
        ' row.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            'wenn mit rechts geklickt wird
            Try
                ' On a header click RowIndex is -1 and Rows(-1) throws; the empty Catch ignores
                ' that case.
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' -1 means the column header was double-clicked, which opens nothing.
        If e.RowIndex > -1 Then
            'wenn bestimmte Zelle doppelt geklickt
            Call Details_aufrufen(M_Prog.eAenderArt.Aendern)
        End If
    End Sub

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Call Details_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Call Details_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        Call Details_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Call Details_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub

    Private Sub Details_aufrufen(ByVal Aenderart As M_Prog.eAenderArt)
        'alles was mit den Details zu tun hat
        Dim Details As Form_Versicherungsrisiko
        Dim Guid_ID As Guid = Guid.Empty

        ' Change and delete need an existing row. An empty Guid means no row could be identified,
        ' so nothing is opened.
        If Aenderart <> M_Prog.eAenderArt.Neu Then
            'ID des zu ändernden bzw. zu loeschenden Eintrags holen, wenn er nicht gerade neu sein soll
            Guid_ID = oForm.DGV_GewaehlteZeile_ID(DGV)
            If Guid_ID = Guid.Empty Then
                Exit Sub
            End If
        End If

        'aufrufen
        Details = New Form_Versicherungsrisiko
        ' Result is read right after this call, so the detail form's outcome must be set by the
        ' time Aufruf returns.
        Details.Aufruf(Aenderart, Guid_ID)

        If Details.Result <> M_Prog.eAenderArt.Abbruch Then
            'wenn nicht abgebrochen wurde, Tabelle neu fuellen
            ot.DT_aus_DB_Aktualisieren()
            DGV.AutoResizeRows()
        End If

        ' Disposed after both the cancel path and the save path, because each call creates a new
        ' detail form.
        Details.Dispose()
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        DGV.AutoResizeRows()
    End Sub
End Class
