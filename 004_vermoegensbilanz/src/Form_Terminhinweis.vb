' Shows a modal list of appointments due within TermineAktivTage days, lets the user tick them as
' done and writes those ticks back to the TERMINE table. Aufruf loads and filters the appointments
' through Class_Termine and shows the dialog only when at least one row remains. The grid layout
' is applied once the form is shown and again after each reload. Start stays True until the first
' layout pass, so the checkbox handler ignores the change made in the constructor. OK copies the
' jn__erledigt values to the database and sets Result, which callers read through GetResult.
Option Explicit On
Imports System.Data.OleDb, System.Globalization

Public Class Form_Terminhinweis
    ''' <summary>
    ''' Stays Abbruch unless OK is pressed, so closing the window any other way reports a cancel.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch
    Dim AenderArt As eAenderArt      'legt die Art der Bearbeitung fest (Anlegen,Aendern,Löschen)
    ''' <summary>
    ''' Blocks the checkbox handler until the grid has been set up once.
    ''' </summary>
    Dim Start As Boolean = True
    Dim oForm As Class_Fenster = New Class_Fenster(Me)
    Dim oTermine As Class_Termine = New Class_Termine(False)
    Dim conn As OleDbConnection = New System.Data.OleDb.OleDbConnection
    Dim manuell As Boolean = False

    Public Sub New(ByVal ErlTermAnzeigen As Boolean)
        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm.FormStarten()
        ' This fires CheckedChanged while Start is still True, so no filtering runs before Aufruf
        ' loads the data.
        Me.chk_erledigteAnzeigen.Checked = ErlTermAnzeigen
    End Sub

    Public Sub Aufruf()
        oTermine.Termintabelle_Erstellen3(False)
        ' The checkbox decides whether finished appointments are included.
        oTermine.Termine_DataViewFilter(9999, TermineAktivTage, 0, Me.chk_erledigteAnzeigen.Checked, "", "", 0)

        ' With no matching appointments the form is disposed without being shown, and Result stays
        ' Abbruch.
        If oTermine.DV_Termine.Count = 0 Then
            Me.Dispose()
        Else
            Me.DGV.DataSource = oTermine.DV_Termine
            Me.Text = " Aktuelle Termine (" & TermineAktivTage.ToString & " Tage)"
            ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Reloads after a detail edit; the dialog is already visible, so the layout is reapplied
    ''' directly instead of waiting for Shown.
    ''' </summary>
    Private Sub Einlesen()
        oTermine.Termintabelle_Erstellen3(False)
        oTermine.Termine_DataViewFilter(9999, TermineAktivTage, 0, Me.chk_erledigteAnzeigen.Checked, "", "", 0)

        Me.DGV.DataSource = oTermine.DV_Termine
        DataGridView_Einrichten()
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Set up only once shown: Mono rebuilds the generated columns when the form is shown.
        DataGridView_Einrichten()
        Try
            Me.DGV.ClearSelection()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView_Einrichten()
        Try
            With DGV
                .RowHeadersWidth = 36

                'alle Spalten ausblenden
                For Each spalte As DataGridViewColumn In .Columns
                    spalte.Visible = False
                Next

                ' Only the checkbox column is editable; its values are what OK writes back.
                With .Columns("jn__erledigt")
                    .DisplayIndex = 1
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = False
                    .Width = 50
                    .HeaderText = "Erledigt"
                    .Visible = True
                End With
                'dat_Datum
                With .Columns("dat_Datum")
                    .DisplayIndex = 2
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .ReadOnly = True
                    .Width = 80
                    .HeaderText = "Termin"
                    .DefaultCellStyle.Format = "dd.MM.yyyy"
                    .Visible = True
                End With
                'wae_Betrag
                With .Columns("wae_Betrag")
                    .DisplayIndex = 3
                    .Width = 100
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = True
                    .HeaderText = "Betrag"
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "n"
                    .Visible = True
                End With
                'txt_sText
                With .Columns("txt_sText")
                    .DisplayIndex = 4
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .Width = 200
                    .HeaderText = "Beschreibung"
                    ' Fill lets the description take the remaining width of the grid.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .Visible = True
                End With
            End With
        Catch ex As Exception
            ' A missing column lands here; the error is reported and the dialog closes.
            Class_Fehler.Fehler(ex)
            Me.Close()
        End Try
        ' From here on checkbox changes refilter the list.
        Start = False
        ' The shared connection is closed after setup if it was left open.
        If oDB.Conn.State = ConnectionState.Open Then
            oDB.Conn.Close()
        End If
    End Sub
    Private Sub DGV_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting

        ' Only the date column is coloured.
        If LCase(e.ColumnIndex) = LCase(DGV.Columns("dat_Datum").Index) Then
            If Not e.Value Is DBNull.Value Then
                ' MinValue marks an empty date and stays uncoloured; a date of yesterday turns
                ' red, today's does not, since only dates strictly before Today count.
                If e.Value <> System.DateTime.MinValue And _
                   e.Value < Today.Date Then
                    'Date-Wert kleiner als Heute-Termin
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
    End Sub

    'Rechtsklick vor Kontextlmenü
    Private Sub DataGridView1_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try

                ' Selecting the row under the cursor makes the context menu act on it; a click on
                ' the header gives RowIndex -1, which throws and is ignored.
                DGV.Rows(e.RowIndex).Selected = True

            Catch ex As Exception

            End Try
        End If
    End Sub

    'Kontextmenü
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Double-clicks on the header row are ignored.
        If e.RowIndex > -1 Then
            Details_aufrufen()
        End If
    End Sub
    Private Sub DetailsAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsAnzeigenToolStripMenuItem.Click
        Details_aufrufen()
    End Sub

    'Details aufrufen
    Private Sub Details_aufrufen()
        Dim fre_DB_Ereignis As Form_Ereignis
        Dim Guid_ID As Guid

        Guid_ID = oForm.DGV_GewaehlteZeile_ID(DGV)
        ' Without a selected row the ID is Guid.Empty and nothing opens.
        If Guid_ID = Guid.Empty Then Exit Sub

        fre_DB_Ereignis = New Form_Ereignis
        With fre_DB_Ereignis
            'vwZweck als Ersatz für Vers__id
            .Aufruf(eAenderArt.AnlegenBasis, Guid_ID, CStr(DGV.SelectedRows(0).DataBoundItem("vwzweck")), CType(DGV.SelectedRows(0).DataBoundItem("id__idKunde"), Guid))
            ' Only a completed edit triggers a reload, which refreshes the grid and its layout.
            If .Result <> eAenderArt.Abbruch Then
                Einlesen()
            End If
            fre_DB_Ereignis.Dispose()
        End With
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        oForm.FeldInfo("Info Terminhinweis", "> Termin als erledigt kennzeichnen: " & vbNewLine _
                       & "Checkbox in Spalte 'Erledigt' markieren und mit Button 'OK' beenden." & vbNewLine & vbNewLine _
                       & "> Details aufrufen:" & vbNewLine & "Doppelklick auf Zeile oder per Kontextmenü.", Me.but_Hilfe)
    End Sub
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property
    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Dim SQL As String = ""

        'Daten übernehmen
        Dim oDB_Termine As New Class_DBTabelle("Termine", oDB.Conn)
        ' Loads every appointment of the current customer IDKunde, not only those shown; they are
        ' matched to the grid rows by ID below.
        oDB_Termine.DT_aus_DB_fuellen("SELECT * FROM TERMINE WHERE ID__idKunde={Guid {" & IDKunde.ToString & "}}", False)

        ' Walks the underlying table rather than the filtered view, so rows hidden by the filter
        ' are compared too; with 20 grid rows and 50 database rows this makes 20 × 50 = 1000
        ' comparisons.
        For Each Dv_DataRow As DataRow In CType(DGV.DataSource, DataView).Table.Rows

            For Each DB_DataRow As DataRow In oDB_Termine.Get_DT.Rows
                If DB_DataRow("ID") = Dv_DataRow("ID") Then
                    ' Assigning only on a difference leaves untouched rows unchanged for the save.
                    If DB_DataRow("jn__erledigt") <> Dv_DataRow("jn__erledigt") Then
                        DB_DataRow("jn__erledigt") = Dv_DataRow("jn__erledigt")
                    End If
                End If
            Next
        Next

        oDB_Termine.Daten_Speichern_in_DB()
        Result = eAenderArt.Aendern
        Me.Close()
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Discards a pending checkbox edit in the grid before closing.
        DGV.CancelEdit()
        If oDB.Conn.State <> ConnectionState.Closed Then
            oDB.Conn.Close()
        End If
        Result = eAenderArt.Abbruch
        Me.Close()
    End Sub

    Private Sub chk_erledigteAnzeigen_CheckedChanged(sender As Object, e As EventArgs) Handles chk_erledigteAnzeigen.CheckedChanged
        ' Ignored until the first layout pass; afterwards the existing view is refiltered without
        ' reloading the table.
        If Start Then Exit Sub
        oTermine.Termine_DataViewFilter(9999, TermineAktivTage, 0, Me.chk_erledigteAnzeigen.Checked, "", "", 0)
    End Sub
End Class
