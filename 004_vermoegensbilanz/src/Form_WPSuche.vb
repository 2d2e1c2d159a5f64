''' <summary>
''' Search dialog for picking one security from the WP table (mode 1) or the Fonds table (mode 2).
''' The caller builds it with a database access object and the mode byte, then shows it. A search
''' runs a LIKE query on Bezeichnung, binds the result to the grid and re-lays out the columns for
''' the mode. Accepting a row copies its values into the public fields, sets Result to "ok" and
''' hides the form so the caller can still read them. Cancelling clears most of those fields and
''' hides the form without touching Result.
''' </summary>
Public Class Form_WPSuche

    ''' <summary>
    ''' Output fields for the caller; read them only when Result is "ok". Kuerzel gets row data only
    ''' in mode 1, and Waehrung only in mode 2.
    ''' </summary>
    Public ISIN, WKN, Kuerzel, Bezeichnung, Result, Waehrung As String
    ''' <summary>
    ''' Only 1 and 2 are handled; any other value leaves oTab Nothing, so the fill call in the
    ''' constructor throws.
    ''' </summary>
    Dim Art1Aktien2Fonds As Byte
    Dim oform As Class_Fenster
    Dim odbwp As DB.Class_DB_Access
    Dim SQL As String
    Dim oTab As Class_DBTabelleZumAnzeigen

    Sub New(ByVal odbwp1 As DB.Class_DB_Access, ByVal Art1Aktien2Fonds_ As Byte)
        Result = ""
        oform = New Class_Fenster(Me)
        InitializeComponent()
        Art1Aktien2Fonds = Art1Aktien2Fonds_
        'DB-Zugriff
        odbwp = odbwp1
        If Art1Aktien2Fonds_ = 1 Then oTab = New Class_DBTabelleZumAnzeigen("WP", odbwp.Conn)
        ' Only the stock layout widens the form; the fund layout keeps the designer width.
        If Art1Aktien2Fonds_ = 1 Then Me.Width = 500
        If Art1Aktien2Fonds_ = 2 Then oTab = New Class_DBTabelleZumAnzeigen("Fonds", odbwp.Conn)
        oTab.DT_aus_DB_fuellen("")
        'DataGridView einrichten
        Call DataGridView_einrichten()
    End Sub

    Private Sub but_EinfachSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinfachSuchen.Click
        ' Prefix match: "Sie" becomes "Sie%" and finds names starting with Sie.
        Dim S As String = txt_Bezeichnung.Text & "%"
        DatenLesen(S)
    End Sub
    Private Sub but_ErweitertSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ErweitertSuchen.Click
        ' Substring match: "Sie" becomes "%Sie%" and finds Sie anywhere in the name.
        Dim S As String = "%" & txt_Bezeichnung.Text & "%"
        DatenLesen(S)
    End Sub

    Private Sub DatenLesen(ByVal S As String)
        ' The length check uses the raw text box, so the added % signs don't count towards the two
        ' characters.
        If Len(txt_Bezeichnung.Text) < 2 Then
            MessageBox.Show("Bitte mindestens 2 Zeichen erfassen", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Bezeichnung.Focus()
            Exit Sub
        End If

        If Microsoft.VisualBasic.Right(S, 2) = "**" Then S = Microsoft.VisualBasic.Left(S, Len(S) - 1)
        ' Example: a simple search for "**abc" gives "**abc%", which becomes "*abc%".
        If Microsoft.VisualBasic.Left(S, 2) = "**" Then S = Microsoft.VisualBasic.Right(S, Len(S) - 1)
        ' Single quotes are doubled so the term stays inside the SQL string literal, e.g. O'Neil
        ' becomes O''Neil.
        S = Replace(S, "'", "''")

        If Art1Aktien2Fonds = 1 Then SQL = "Select  * FROM WP where Bezeichnung LIKE '" & S & "' ORDER BY Bezeichnung"
        ' These five columns are exactly the ones DataGridViewSpalten_einrichten_Fonds looks up by
        ' name.
        If Art1Aktien2Fonds = 2 Then SQL = "Select Bezeichnung, ISIN, WKN, Waehrung, Fondsgesellschaft FROM Fonds where Bezeichnung LIKE '" & S & "' ORDER BY Bezeichnung"
        oTab.DT_aus_DB_fuellen(SQL)
        ' The grid is rebound after every query, so the column layout below is reapplied each
        ' time.
        DataGridView1.DataSource = oTab.Get_DT

        If Art1Aktien2Fonds = 1 Then DataGridViewSpalten_einrichten()
        If Art1Aktien2Fonds = 2 Then DataGridViewSpalten_einrichten_Fonds()
    End Sub

    Private Sub but_uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_uebernehmen.Click
        With DataGridView1
            Try
                ' The grid is set to single selection, but both counts are still checked before
                ' row 0 is read.
                If .SelectedRows.Count = 0 Then
                    Dim F0 As New Form_Kurzhinweis
                    F0.Aufruf("Keine Zeile markiert", 1, 2)
                    F0.Dispose()
                    Exit Sub
                End If
                If .SelectedRows.Count > 1 Then
                    Dim F1 As New Form_Kurzhinweis
                    F1.Aufruf("Mehr als 1 Zeile ausgewählt!", 1, 2)
                    F1.Dispose()
                    Exit Sub
                End If
                ' The name is cut to at most 50 characters.
                Bezeichnung = CStr(.SelectedRows.Item(0).Cells("Bezeichnung").Value) : Bezeichnung = Microsoft.VisualBasic.Left(Bezeichnung, 50)
                ISIN = CStr(.SelectedRows.Item(0).Cells("ISIN").Value)
                ' Cell values pass through Service.AusDB before the string conversion.
                WKN = CStr(Service.AusDB(.SelectedRows.Item(0).Cells("WKN").Value, 5))
                If Art1Aktien2Fonds = 1 Then Kuerzel = CStr(Service.AusDB(.SelectedRows.Item(0).Cells("Kuerzel").Value, 5))
                ' On a single-line If, both colon-separated statements belong to the If, so
                ' Kuerzel is cleared and Waehrung is read only in mode 2.
                If Art1Aktien2Fonds = 2 Then Kuerzel = "" : Waehrung = CStr(Service.AusDB(.SelectedRows.Item(0).Cells("Waehrung").Value, 5))

            Catch ex As Exception
                ' After an error, Result is not set to "ok" and the form stays visible.
                Class_Fehler.Fehler(ex)
                Exit Sub
            End Try
            ' This is reached only when no error was caught above.
            Result = "ok"
            ' Hide rather than Close keeps the object alive so the caller can read the public
            ' fields.
            Me.Hide()
        End With
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Result is not changed here, so the caller tells a cancel apart by Result not being "ok".
        oTab = Nothing
        Bezeichnung = ""
        ISIN = ""
        WKN = ""
        Kuerzel = ""
        Me.Hide()
    End Sub

#Region "DataGrid einrichten"

    ''' <summary>
    ''' Applied once in the constructor: the grid is read-only, with full-row single selection,
    ''' which the accept handler relies on when it reads SelectedRows.
    ''' </summary>
    Private Sub DataGridView_einrichten()
        With DataGridView1
            .RowTemplate.Height = 18                                'Höhe
            .GridColor = SystemColors.Control                       'Rasterfarbe
            .StandardTab = True
            .ReadOnly = True                                        'Nur Lesen erlauben
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect 'Auswahlrichtung/ganze Zeile markieren
            .RowHeadersVisible = False                               '1. Spalte unsichtbar/nicht der normale Anzeigemodus
            .MultiSelect = False                                    'Nur 1 Zeile markierbar
            .BorderStyle = BorderStyle.Fixed3D                    'Abgrenzung um DGV
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
        End With
    End Sub

    ''' <summary>
    ''' Every column is hidden first, then only the named ones are shown. The WP table must contain
    ''' Bezeichnung, ISIN, WKN and Kuerzel, or Columns.Item returns Nothing and the next line fails.
    ''' </summary>
    Private Sub DataGridViewSpalten_einrichten()
        With DataGridView1

            For Each column As DataGridViewColumn In .Columns
                column.Visible = False
            Next

            Dim c As DataGridViewColumn = .Columns.Item("Bezeichnung")
            c.DisplayIndex = 0
            c.Visible = True
            c.Width = 200
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            ' Bezeichnung takes whatever width the fixed columns leave.
            c.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            c = Nothing

            c = .Columns.Item("ISIN")
            c.DisplayIndex = 1
            c.Visible = True
            c.Width = 100
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            c = Nothing

            c = .Columns.Item("WKN")
            c.DisplayIndex = 2
            ' WKN stays hidden but is still read from the selected row when a row is accepted.
            c.Visible = False
            c.Width = 50
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            c = Nothing

            c = .Columns.Item("Kuerzel")
            c.DisplayIndex = 3
            c.Visible = True
            c.Width = 50
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            ' The Kuerzel header ends up blank, overriding the line above.
            c.HeaderText = ""
            c = Nothing

        End With
    End Sub

    ''' <summary>
    ''' Fund layout: all columns are hidden first, then the five selected ones get fixed widths and
    ''' short headers. Fondsgesellschaft fills the remaining width and WKN stays hidden.
    ''' </summary>
    Private Sub DataGridViewSpalten_einrichten_Fonds()
        With DataGridView1

            For Each column As DataGridViewColumn In .Columns
                column.Visible = False
            Next

            Dim c As DataGridViewColumn = .Columns.Item("Bezeichnung")
            c.DisplayIndex = 0
            c.Visible = True
            c.Width = 300
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            c = Nothing
            c = .Columns.Item("ISIN")
            c.DisplayIndex = 1
            c.Visible = True
            c.Width = 100
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            c.HeaderText = "ISIN"
            c = Nothing
            c = .Columns.Item("WKN")
            c.DisplayIndex = 2
            c.Visible = False
            c.Width = 50
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            c.HeaderText = "WKN"
            c = Nothing
            c = .Columns.Item("Waehrung")
            c.DisplayIndex = 3
            c.Visible = True
            c.Width = 40
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            ' The currency column is only 40 wide, so the header is shortened to fit.
            c.HeaderText = "Whrg"
            c = Nothing
            c = .Columns.Item("Fondsgesellschaft")
            c.DisplayIndex = 4
            c.Visible = True
            c.Width = 100
            c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c.HeaderText = c.DataPropertyName
            c.HeaderText = "Ges."
            c.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            c = Nothing

        End With

    End Sub

#End Region


End Class
