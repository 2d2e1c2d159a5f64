' Maintains link records in the Zuordnungen table through a three-grid dialog: the left grid lists
' main insurances from VNR, the middle grid shows the links of the selected main row, and the
' right grid lists the candidates that can be linked. Each public entry sets the mode in Art,
' creates and loads the three tables, binds and sets up the grids, and then shows the form
' modally, so it must be the first call on a fresh form. Selecting a main row reloads the links
' and filters them by that row's number. The assign and remove buttons write to the database
' directly and then run the same reload. Mode 1 links insurances to insurances and stores byt_Art
' 2, while mode 2 links risks to insurances and stores byt_Art 1.
Imports System.ComponentModel

Public Class Form_Zurodnungen
    Inherits System.Windows.Forms.Form

    Private ot1 As Class_DBTabelle              'Tabelle1 für die DB mit den zuzuordnenden Datensätzen
    Private ot2 As Class_DBTabelleZumAnzeigen   'Tabelle1 für die DB mit den zuzuordnenden IDs
    Private ot3 As Class_DBTabelle              'Tabelle1 für die DB mit den verfügbaren Datensätzen

    ''' <summary>
    ''' Mode of the dialog: 0 until an entry point runs, 1 for insurance-to-insurance links and 2
    ''' for risk links. The grid set-up and both parts of the assign button branch on it, so in
    ''' state 0 that button does nothing.
    ''' </summary>
    Private Art As Byte = 0

    ' Shared hint shown when a link already exists; released when the form closes.
    Private ToolTip_Hinweis As System.Windows.Forms.ToolTip


    ''' <summary>
    ''' Opens the dialog for linking insurances to a main insurance. Main rows and candidates both
    ''' come from VNR, and only links with byt_Art 2 are loaded, joined to VNR through lon_2 to get
    ''' their names.
    ''' </summary>
    Public Sub Aufruf_Versicherungen()
        Art = 1

        ot1 = New Class_DBTabelle("VNR", M_Prog.oDB.Conn) 'Verbindung zur Tabelle in der Datenbank für Hauptversicherung
        ' ot2 is filled before DGV_Haupt gets a data source. Binding can raise SelectionChanged,
        ' which reads ot2.DV.
        ot2 = New Class_DBTabelleZumAnzeigen("Zuordnungen", M_Prog.oDB.Conn) 'Datatable füllen für Zuordunung
        ot3 = New Class_DBTabelle("VNR", M_Prog.oDB.Conn) 'Verbindung zur Tabelle in der Datenbank für verfügbare Versicherungen

        ' Main list: numbers whose text starts with 6 and ends with 000. For example, 612000 is
        ' listed and 612345 is not.
        ot1.DT_aus_DB_fuellen("SELECT * FROM VNR WHERE CSTR(lon_VNr) like '6%000'", False)
        '1. DGV Aktualisieren
        Dim x As String = " SELECT VNR.txt_VBezeichnung, " & _
                                 " Zuordnungen.ID," & _
                                 " Zuordnungen.lon_2," & _
                                 " Zuordnungen.lon_1 " & _
                                 " FROM " & _
                                 " (Zuordnungen INNER JOIN VNR ON Zuordnungen.lon_2 = VNR.lon_VNr) " & _
                                 " WHERE (Zuordnungen.byt_Art=2)"

        ot2.DT_aus_DB_fuellen(x)
        ' Under Mono a grid without its window makes its columns again once it gets one, after the
        ' set-up below has hidden and ordered them; so the three grids get their windows first.
        For Each g As DataGridView In {DGV_Zuo, DGV_Haupt, DGV_verfgb} : g.Handle.ToString() : Next
        ' Until a main row is selected, the view keeps only links whose lon_1 is 0, so the middle
        ' grid starts out empty. Setting the filter before binding keeps the grid from briefly
        ' listing the links of all main rows.
        ot2.DV.RowFilter = "lon_1=0"
        DGV_Zuo.DataSource = ot2.Get_DataView
        ' DGV2_einrichten reads Art to pick the name column, so Art must already be set.
        DGV2_einrichten()

        ' Binding the main grid can select its first row and raise SelectionChanged, which
        ' replaces the filter above with that row's number.
        DGV_Haupt.DataSource = ot1.Get_DT
        DGV1_einrichten()

        '2. DGV Aktualisieren
        ot3.DT_aus_DB_fuellen("SELECT * FROM VNR WHERE CSTR(lon_VNr) like '6%' AND lon_VNr<>699990000", False)
        ' Candidates: every VNR number starting with 6 except 699990000, so this list also
        ' includes the main numbers of the left grid.
        DGV_verfgb.DataSource = ot3.Get_DT
        DGV3_einrichten_Versicherungen()


        ' Blocks until the dialog is closed. Every change has already been written to the database
        ' by then, so the caller gets no result back.
        Me.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens the dialog for linking risks to insurances. The labels are retitled, main rows are
    ''' every VNR number starting with 6, and candidates are all VersRisikoArt rows. Only links with
    ''' byt_Art 1 are loaded, joined to VersRisikoArt through ID__2.
    ''' </summary>
    Public Sub Aufruf_VersRisikoArt()
        Me.Label1.Text = "Wählen Sie links die Versicherung und ordnen Sie dann der Versicherung die möglichen Risiken zu." & vbNewLine & _
                         "Die Risiken müssen Sie zuvor über einen eigenen Dialog anlegen."
        Me.Label2.Text = "Versicherungen"
        Me.Label3.Text = "zugeordnete Risiken:"
        Me.Label4.Text = "verfügbare Risiken"
        ' Set before DGV2_einrichten, which picks txt_Bezeichnung in this mode.
        Art = 2

        ot1 = New Class_DBTabelle("VNR", M_Prog.oDB.Conn) 'Verbindung zur Tabelle in der Datenbank für Hauptversicherung
        ot2 = New Class_DBTabelleZumAnzeigen("Zuordnungen", M_Prog.oDB.Conn) 'Datatable füllen für Zuordunung
        ot3 = New Class_DBTabelle("VersRisikoArt", M_Prog.oDB.Conn) 'Verbindung zur Tabelle in der Datenbank für verfügbare Risiken

        ot1.DT_aus_DB_fuellen("SELECT * FROM VNR WHERE CSTR(lon_VNr) like '6%'", False)
        '1. DGV Aktualisieren
        Dim x As String = " SELECT VersRisikoArt.txt_Bezeichnung," & _
                                 " Zuordnungen.ID," & _
                                 " Zuordnungen.ID__2," & _
                                 " Zuordnungen.lon_1 " & _
                                 " FROM " & _
                                 " (Zuordnungen INNER JOIN VersRisikoArt ON Zuordnungen.ID__2 = VersRisikoArt.ID) " & _
                                 " WHERE (Zuordnungen.byt_Art=1)"

        ot2.DT_aus_DB_fuellen(x)
        For Each g As DataGridView In {DGV_Zuo, DGV_Haupt, DGV_verfgb} : g.Handle.ToString() : Next
        ot2.DV.RowFilter = "lon_1=0"
        DGV_Zuo.DataSource = ot2.Get_DataView
        DGV2_einrichten()

        DGV_Haupt.DataSource = ot1.Get_DT
        DGV1_einrichten()


        '2. DGV Aktualisieren
        ot3.DT_aus_DB_fuellen("SELECT * FROM VersRisikoArt", False)
        DGV_verfgb.DataSource = ot3.Get_DT
        DGV3_einrichten_VersRisikoArt()

        Me.ShowDialog()


    End Sub

    ''' <summary>
    ''' Shows only the name column of the main grid, filling the width, and keeps rows in ascending
    ''' lon_VNr order through the hidden number column. With single selection, SelectedRows holds at
    ''' most one row, which the handlers read as SelectedRows(0).
    ''' </summary>
    Private Sub DGV1_einrichten()
        With DGV_Haupt
            .RowTemplate.Height = 21
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            .AutoGenerateColumns = False

            ' Every bound column is hidden first so that only the columns named below are shown. A
            ' lookup by name throws if the query lacks that column.
            For Each SpalteX As DataGridViewColumn In .Columns
                SpalteX.Visible = False
            Next

            '1. Spalte
            With .Columns("txt_VBezeichnung")
                .DisplayIndex = 0
                .Visible = True
                .Width = 250
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = ""
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            'sortieren nach gewünschter Spalte
            .Sort(.Columns("lon_VNr"), ComponentModel.ListSortDirection.Ascending)

        End With
    End Sub

    ''' <summary>
    ''' Sets up the middle grid. The shown name column differs by mode because the link query joins
    ''' VNR (txt_VBezeichnung) in mode 1 and VersRisikoArt (txt_Bezeichnung) in mode 2. With single
    ''' selection, the remove button handles at most one link per click.
    ''' </summary>
    Private Sub DGV2_einrichten()
        With DGV_Zuo
            .RowTemplate.Height = 21
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            .AutoGenerateColumns = False

            For Each SpalteX As DataGridViewColumn In .Columns
                SpalteX.Visible = False
            Next

            If Art = 1 Then
                '1. Spalte
                With .Columns("txt_VBezeichnung")
                    .DisplayIndex = 0
                    .Visible = True
                    .Width = 250
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = ""
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With

                'sortieren nach gewünschter Spalte
                .Sort(.Columns("txt_VBezeichnung"), ComponentModel.ListSortDirection.Ascending)
            End If

            If Art = 2 Then
                '1. Spalte
                With .Columns("txt_Bezeichnung")
                    .DisplayIndex = 0
                    .Visible = True
                    .Width = 250
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = ""
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With

                'sortieren nach gewünschter Spalte
                .Sort(.Columns("txt_Bezeichnung"), ComponentModel.ListSortDirection.Ascending)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Sets up the right grid for mode 1. Unlike the other grids it allows multiple selection, so
    ''' one click on the assign button can link several insurances.
    ''' </summary>
    Private Sub DGV3_einrichten_Versicherungen()
        With DGV_verfgb
            .RowTemplate.Height = 21
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = True
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            .AutoGenerateColumns = False

            For Each SpalteX As DataGridViewColumn In .Columns
                SpalteX.Visible = False
            Next

            '1. Spalte
            With .Columns("txt_VBezeichnung")
                .DisplayIndex = 0
                .Visible = True
                .Width = 250
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = ""
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            'sortieren nach gewünschter Spalte
            .Sort(.Columns("lon_VNr"), ComponentModel.ListSortDirection.Ascending)

        End With
    End Sub

    ''' <summary>
    ''' Sets up the right grid for mode 2 with a fixed-width category column and a filling name
    ''' column, ordered by category. Cell tooltips are off here, while the other grids have them on.
    ''' </summary>
    Private Sub DGV3_einrichten_VersRisikoArt()
        With DGV_verfgb
            .RowTemplate.Height = 21
            .GridColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = True
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AutoGenerateColumns = False

            For Each SpalteX As DataGridViewColumn In .Columns
                SpalteX.Visible = False
            Next

            '1. Spalte
            With .Columns("txt_Kategorie")
                .DisplayIndex = 0
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = ""
            End With

            '2. Spalte
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 1
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = ""
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            'sortieren nach gewünschter Spalte
            .Sort(.Columns("txt_Kategorie"), ComponentModel.ListSortDirection.Ascending)


        End With
    End Sub


    ''' <summary>
    ''' Every change of the selected main row reloads and refilters the middle grid, including
    ''' changes caused by binding or sorting.
    ''' </summary>
    Private Sub DGV_Haupt_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_Haupt.SelectionChanged
        Zuordnungstabelle_aktualisieren()
    End Sub

    ''' <summary>
    ''' Reloads the link table from the database and narrows the view to the selected main row. The
    ''' buttons also call it after each insert or delete so that the middle grid shows the new
    ''' state.
    ''' </summary>
    Private Sub Zuordnungstabelle_aktualisieren()
        Dim lngVNr As Long


        If DGV_Haupt.SelectedRows.Count = 0 Then
            ot2.DV.RowFilter = "lon_1=0" 'wird immer mit 0 verglichen und demzufolge wird nichts angezeigt
        Else
            ' The number picks the links: for example, a selected row with lon_VNr 612000 gives
            ' the filter lon_1=612000.
            lngVNr = CType(DGV_Haupt.SelectedRows(0).Cells("lon_VNr").Value, Long)
            ' Reloads before filtering so that rows the buttons wrote directly appear in the table
            ' the view is based on.
            ot2.DT_aus_DB_Aktualisieren()
            ot2.DV.RowFilter = "lon_1=" & lngVNr.ToString
            ' Label5 names the selected main row; it is not cleared when the selection becomes
            ' empty.
            Label5.Text = CType(DGV_Haupt.SelectedRows(0).Cells("txt_VBezeichnung").Value, String)

        End If

    End Sub

    ''' <summary>
    ''' Links every selected candidate to the selected main row, with one INSERT per candidate. A
    ''' candidate that is already linked is skipped with a short hint over the middle grid. A row
    ''' that fails is reported and the loop goes on, but an INSERT that changes no row ends the
    ''' whole click, leaving later candidates unlinked.
    ''' </summary>
    Private Sub but_Zuordnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Zuordnen.Click
        Dim xAnz As Integer

        If Art = 1 Then 'die Versicherungen zuordnen

            For Each Zeile As DataGridViewRow In DGV_verfgb.SelectedRows
                Try
                    'Prüfen  ob Wert schon vorhanden?
                    For Each zeileZ As DataRow In ot2.Get_DT.Rows
                        If zeileZ("lon_1") = DGV_Haupt.SelectedRows(0).Cells("lon_VNr").Value AndAlso _
                           zeileZ("lon_2") = Zeile.Cells("lon_VNr").Value Then
                            If ToolTip_Hinweis Is Nothing Then ToolTip_Hinweis = New System.Windows.Forms.ToolTip
                            ToolTip_Hinweis.ToolTipTitle = "Zuordnung besteht bereits"
                            ToolTip_Hinweis.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
                            ' The hint has blank text and shows only its title, at 30,130 inside
                            ' the middle grid for 1500 ms.
                            ToolTip_Hinweis.Show(" ", DGV_Zuo, 30, 130, 1500)
                            GoTo NaechsteVersicherung
                        End If
                    Next

                    ' Each link gets a fresh GUID as its key, which the remove button later uses
                    ' to find it.
                    Dim newGUID As Guid = System.Guid.NewGuid
                    ' Values go into the SQL text as they stand: the numbers bare and the GUID
                    ' inside braces, for example VALUES (2, 612000, 613000, {…}).
                    xAnz = Class_DBCmd.db_ExecuteNonQuery("INSERT INTO Zuordnungen (byt_Art, lon_1, lon_2, ID) VALUES (2, " & _
                                              DGV_Haupt.SelectedRows(0).Cells("lon_VNr").Value.ToString & ", " & _
                                              Zeile.Cells("lon_VNr").Value.ToString & ", {" & newGUID.ToString & "})", M_Prog.oDB.Conn)
                    If xAnz = 0 Then
                        MessageBox.Show("in DB nichts geändert")
                        Exit Sub
                    End If
                    ' Reloading after each insert lets the duplicate check for the next candidate
                    ' see the link just written.
                    Zuordnungstabelle_aktualisieren()
                Catch ex As Exception
                    ' Errors include an empty main selection, where SelectedRows(0) throws; each
                    ' selected candidate is then reported in turn.
                    Class_Fehler.Fehler(ex, "Fehler aufgetreten")
                End Try
' Target of the skip for a duplicate. Jumping here leaves the Try block and continues with the
' next candidate.
NaechsteVersicherung:
            Next
            DGV_Zuo.Update()
        End If
        If Art = 2 Then 'die Risiken zuordnen

            For Each Zeile As DataGridViewRow In DGV_verfgb.SelectedRows
                Try
                    'Prüfen  ob Wert schon vorhanden?
                    For zz As Integer = 0 To ot2.DV.Count - 1
                        ' Here the check runs over the filtered view, which after the last reload
                        ' holds only the links of the selected main row, and compares the risk
                        ' GUID in ID__2.
                        If ot2.DV(zz).Item("lon_1") = DGV_Haupt.SelectedRows(0).Cells("lon_VNr").Value AndAlso _
                           ot2.DV(zz).Item("ID__2") = Zeile.Cells("ID").Value Then
                            If ToolTip_Hinweis Is Nothing Then ToolTip_Hinweis = New System.Windows.Forms.ToolTip
                            ToolTip_Hinweis.ToolTipTitle = "Zuordnung besteht bereits"
                            ToolTip_Hinweis.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
                            ToolTip_Hinweis.Show(" ", DGV_Zuo, 30, 130, 1500)
                            GoTo NaechstesRisiko
                        End If
                    Next

                    Dim newGUID As Guid = System.Guid.NewGuid
                    ' The risk ID is written as a braced GUID into ID__2, and lon_2 is left unset
                    ' in this mode.
                    xAnz = Class_DBCmd.db_ExecuteNonQuery("INSERT INTO Zuordnungen (byt_Art, lon_1, ID__2, ID) VALUES (1, " & _
                                              DGV_Haupt.SelectedRows(0).Cells("lon_VNr").Value.ToString & ", " & _
                                              "{" & Zeile.Cells("ID").Value.ToString & "}, {" & newGUID.ToString & "})", M_Prog.oDB.Conn)

                    If xAnz = 0 Then
                        MessageBox.Show("in DB nichts geändert")
                        Exit Sub
                    End If
                    Zuordnungstabelle_aktualisieren()
                Catch ex As Exception
                    Class_Fehler.Fehler(ex, "Fehler aufgetreten")
                End Try
NaechstesRisiko:
            Next
            DGV_Zuo.Update()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected link by its GUID key and reloads the middle grid. Because the grid
    ''' allows only one selected row, the loop runs at most once.
    ''' </summary>
    Private Sub but_Entfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Entfernen.Click
        Dim xAnz As Integer
        Dim strSQL As String

        For Each Zeile As DataGridViewRow In DGV_Zuo.SelectedRows
            Try

                ' The key comes from the data row behind the grid row, so it does not depend on
                ' which columns the grid shows.
                Dim GUID As Guid = CType(CType(DGV_Zuo.Rows(Zeile.Index).DataBoundItem, DataRowView).Row("ID"), Guid)

                strSQL = " DELETE FROM Zuordnungen WHERE ID={Guid {" & GUID.ToString & "}}"

                Debug.Print(strSQL)
                xAnz = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)
                ' A delete that finds no row ends the click with a message and skips the reload.
                If xAnz = 0 Then
                    MessageBox.Show("in DB nichts geändert")
                    Exit Sub
                End If
                Zuordnungstabelle_aktualisieren()
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Fehler aufgetreten")
            End Try
        Next
        DGV_Zuo.Update()

    End Sub

    Private Sub But_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes the hint tooltip, which exists only if the assign button found a duplicate;
    ''' clearing the field means a later duplicate creates a new one.
    ''' </summary>
    Private Sub ToolTip_Hinweis_Freigeben(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ToolTip_Hinweis IsNot Nothing Then
            ToolTip_Hinweis.Dispose()
            ToolTip_Hinweis = Nothing
        End If
    End Sub

End Class
