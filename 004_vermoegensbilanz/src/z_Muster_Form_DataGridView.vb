''' <summary>
''' Sets up and handles a read-only DataGridView. DataGridView_einrichten hides all columns, then
''' shows, formats and orders six named ones and sorts by name. It is public and not called inside
''' the class, so the grid keeps its default look until someone calls it. The mouse handlers manage
''' selection: the form clears it on first display, a right click selects the row under the pointer
''' and a press below the header clears it again. CellFormatting paints negative amounts red in five
''' money columns, and a double click on a data row shows a message box.
''' </summary>
Public Class z_Muster_Form_DataGridView

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The grid tends to highlight a row as soon as it gets data; clearing on Shown leaves nothing
    ''' selected when the form first appears. Any exception here is ignored.
    ''' </summary>
    Private Sub Form_XXXX_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Me.DataGridView1.ClearSelection()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub DataGridView_einrichten()
        With DataGridView1
            ' Rows stay at 18 pixels because user resizing of rows is switched off below.
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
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
            ' With auto-generation off, binding adds no columns, so every name used below must
            ' already exist in the grid's column collection.
            .AutoGenerateColumns = False

            ' zunächst alle Spalten unsichtbar ...
            Dim Spalte As DataGridViewColumn
            ' Hiding everything first means only the columns configured below are visible; any
            ' other bound column stays hidden.
            For Each Spalte In .Columns

                Spalte.Visible = False

            Next

            ' Name
            With .Columns("txt_Name")
                .DisplayIndex = 1
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Mid$ is 1-based and starts at character 5, which drops a four-character type
                ' prefix, e.g. "txt_Name" becomes "Name". A DataPropertyName shorter than five
                ' characters gives an empty header.
                .HeaderText = Mid$(.DataPropertyName, 5)
            End With

            ' Geburtsdatum
            With .Columns("dat_Geburtsdatum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Geburtsdatum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            ' PLZ
            With .Columns("lon_PLZ")
                .DisplayIndex = 3
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "PLZ"
                ' Custom format "00000" keeps leading zeros, e.g. 1067 is
                ' shown as "01067".
                .DefaultCellStyle.Format = "00000"
            End With

            With .Columns("wae_Gehalt")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "n" adds group separators and two decimals in the current culture, e.g. 1234.5
                ' shows as "1.234,50" under German settings.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Gehalt €"
            End With

            With .Columns("lon_KundenNr")
                .DisplayIndex = 5
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.Format = "f"
                .HeaderText = "KuNr"
            End With

            ' Memofeld -> Bemerkung
            With .Columns("mem_Bemerkung")
                .DisplayIndex = 6
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.Format = "f"
                .HeaderText = "Bemerkung"
                ' Fill lets this column take the width left after the fixed-width columns, so
                ' resizing the grid changes only this column.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End With

            ' Sets the initial order to ascending name. On a data-bound grid the sort is carried
            ' out by the data source.
            .Sort(.Columns("txt_Name"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    ''' <summary>
    ''' Runs for every cell as it is painted, so the work stays cheap. The outer test limits it to
    ''' five money columns, and each inner block then styles just its own column. The comparison
    ''' with 0 is late-bound on the Object value, so it needs a numeric value, which is why DBNull
    ''' is filtered out first.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.ColumnIndex = DataGridView1.Columns.Item("wae_Bank").Index OrElse e.ColumnIndex = DataGridView1.Columns.Item("wae_CPD").Index OrElse e.ColumnIndex = DataGridView1.Columns.Item("wae_MwSt").Index OrElse e.ColumnIndex = DataGridView1.Columns.Item("wae_ErtragLL").Index OrElse e.ColumnIndex = DataGridView1.Columns.Item("wae_AOE").Index Then

            If DataGridView1.Columns(e.ColumnIndex).Name = "wae_Bank" Then
                If Not e.Value Is DBNull.Value Then
                    If e.Value < 0 Then

                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Yellow
                        ' Only for a negative bank amount does the whole row turn yellow, not just
                        ' the text, so the row stands out even when the cell is not selected.
                        DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow

                    End If
                End If
            End If

            ' Unlike the other checks, this one compares in lower case, so a column named
            ' "WAE_CPD" also matches.
            If LCase$(DataGridView1.Columns(e.ColumnIndex).Name) = LCase$("wae_CPD") Then
                If Not e.Value Is DBNull.Value Then
                    If e.Value < 0 Then

                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Gold

                    End If
                End If
            End If

            If DataGridView1.Columns(e.ColumnIndex).Name = "wae_MwSt" Then
                If Not e.Value Is DBNull.Value Then
                    If e.Value < 0 Then

                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Gold

                    End If
                End If
            End If

            If DataGridView1.Columns(e.ColumnIndex).Name = "wae_ErtragLL" Then
                If Not e.Value Is DBNull.Value Then
                    If e.Value < 0 Then

                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Gold

                    End If
                End If
            End If

            If DataGridView1.Columns(e.ColumnIndex).Name = "wae_AOE" Then
                If Not e.Value Is DBNull.Value Then
                    If e.Value < 0 Then

                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Gold

                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' A right click selects the row under the pointer, so a following action applies to that row.
    ''' On the column header RowIndex is -1, Rows(-1) throws, and the empty Catch swallows that.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Try

                DataGridView1.Rows(e.RowIndex).Selected = True

            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Header double-clicks report RowIndex -1, so only data rows reach the message box.
        If e.RowIndex > -1 Then
            MsgBox("Du hast mich angeklickt")
        End If
    End Sub

    Private Sub DGV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown

        ' Compares the press height with the header band: with a header height of 23, a press at Y
        ' 30 clears the selection, while one at Y 10 on the header keeps it.
        If e.Y > DataGridView1.ColumnHeadersHeight Then
            DataGridView1.ClearSelection()

        End If
    End Sub

End Class
