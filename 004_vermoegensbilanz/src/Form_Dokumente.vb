''' <summary>
''' Shows the documents linked to one contract ID in a grid and lets the user add, change, remove or
''' open them. The constructor fills dt2 from the Dokumente table through Class_DBTabelle2 and binds
''' it to the grid. Each non-cancelled Form_Dokument dialog re-runs the same query through oMyDB.
''' The buttons that need a row are enabled only while dt2 has rows. Column layout is applied on
''' Load, after the constructor has bound the data, and opening a document depends on whether the
''' record is a link or a file in the program's document folder.
''' </summary>
Public Class Form_Dokumente
    Private dt2 As DataTable
    Private oMyDB As Class_DBTabelle2
    ''' <summary>
    ''' Held as Object and cast back to Guid wherever a Guid is needed.
    ''' </summary>
    Private ID_Verkn As Object

    Public Sub New(ByVal id_V As Guid)
        InitializeComponent()

        ID_Verkn = id_V

        oMyDB = New Class_DBTabelle2("Dokumente", M_Prog.oDB.Conn)
        ' The GUID is written into the SQL text inside braces, and Daten_EinlesenInDGV must build
        ' exactly the same filter.
        oMyDB.DT_aus_DB_fuellen("Select * FROM Dokumente WHERE ID__Vertrag = {Guid {" & ID_Verkn.ToString & "}}")
        dt2 = oMyDB.Get_DT
        DGV.DataSource = dt2
        ' Needs dt2 set first, because it reads dt2.Rows.Count.
        Buttons_aktivieren()
    End Sub
    Private Sub Daten_EinlesenInDGV()
        ' The grid's DataSource is not reassigned here; the refresh goes through oMyDB.
        oMyDB.DT_aus_DB_fuellen("Select * FROM Dokumente WHERE ID__Vertrag = {Guid {" & ID_Verkn.ToString & "}}")
    End Sub

    Private Sub Form_Dokumente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DGV_DoK_Einrichten()
    End Sub
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Clears any initial selection. The Try absorbs the exception Rows(0) throws when the
            ' grid is empty.
            DGV.Rows(0).Selected = False
            DGV.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Buttons_aktivieren()
        ' Example: a contract with no documents gives 0 rows, so Show, Remove and Change are
        ' disabled and only New stays usable.
        If dt2.Rows.Count = 0 Then
            but_Anzeigen_Dok.Enabled = False
            but_Entfernen_Dok.Enabled = False
            but_Aendern_Dok.Enabled = False
        Else
            but_Anzeigen_Dok.Enabled = True
            but_Entfernen_Dok.Enabled = True
            but_Aendern_Dok.Enabled = True
        End If
    End Sub

#Region "Dokumentverknüpfung bearbeiten"
    Private Sub but_Neu_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu_Dok.Click, DokNeuToolStripMenuItem.Click

        ' Only a new link needs the passed contract ID; change and remove rely on the selected
        ' row's ID.
        If CType(ID_Verkn, Guid) = Guid.Empty Then
            Class_Fehler.Fehler("Form_Dokumente: Übergebene ID ist guid.empty bei Neuanlage einer Verknüpfung." & vbNewLine & "Dokumentenverknüpfung kann nicht angelegt werden.")
            Exit Sub
        End If

        ' Guid.Empty as the record ID marks the record as not yet existing; the contract ID ties
        ' the new document to this list.
        Dim f As Form_Dokument = New Form_Dokument(CByte(M_Prog.eAenderArt.Neu), Guid.Empty, CType(ID_Verkn, Guid), False)
        f.ShowDialog()
        f.Dispose()
        ' Reloads only when the dialog was not cancelled.
        If f.GetResult <> M_Prog.eAenderArt.Abbruch Then Me.Daten_EinlesenInDGV()
        Buttons_aktivieren()

    End Sub
    Private Sub but_Aendern_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern_Dok.Click, DokAendernToolStripMenuItem.Click
        ' An empty ID means no usable row is selected, so nothing is opened.
        Dim id As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If id = Guid.Empty Then Exit Sub

        Dim f As Form_Dokument = New Form_Dokument(CByte(M_Prog.eAenderArt.Aendern), id, CType(ID_Verkn, Guid), False)
        f.ShowDialog()
        If f.GetResult <> M_Prog.eAenderArt.Abbruch Then Me.Daten_EinlesenInDGV()
        f.Dispose()
        Buttons_aktivieren()
    End Sub
    Private Sub but_Entfernen_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Entfernen_Dok.Click, DokLoeschenToolStripMenuItem.Click
        Dim id As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If id = Guid.Empty Then Exit Sub

        Dim f As Form_Dokument = New Form_Dokument(CByte(M_Prog.eAenderArt.Loeschen), id, CType(ID_Verkn, Guid), False)
        f.ShowDialog()
        f.Dispose()
        If f.GetResult <> M_Prog.eAenderArt.Abbruch Then Me.Daten_EinlesenInDGV()
        Buttons_aktivieren()
    End Sub
    Private Sub but_Anzeigen_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Anzeigen_Dok.Click, AnzeigenToolStripMenuItem.Click
        Dim ID As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If ID = Guid.Empty Then Exit Sub

        ' Reads the record fresh from the database by its ID instead of using the grid row's
        ' values.
        oMyDB.DT_aus_DB_fuellen_Ein_Datensatz(ID)
        Dim row As DataRow = oMyDB.Get_DataRow()

        ' A null or empty path leaves nothing to open, so the handler returns quietly.
        If IsDBNull(row.Item("txt_PfadDatei")) Then Exit Sub
        If row.Item("txt_PfadDatei") = "" Then Exit Sub

        ' Linked documents are opened from the stored full path, after checking the file still
        ' exists.
        If row.Item("jn__Verknuepfung") = True Then
            'Dokument ist verknüpft
            Dim PfadDatei As String = CType(row.Item("txt_PfadDatei"), String)
            If Not System.IO.File.Exists(PfadDatei) Then
                MessageBox.Show("Datei " & vbNewLine & PfadDatei & vbNewLine & " wurde nicht gefunden.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim aProzeß As System.Diagnostics.Process
            Try
                ' Errors from opening are shown together with the path and do not leave the
                ' handler.
                aProzeß = Class_InternetInfo.AmDesktopOeffnen(PfadDatei)
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbNewLine & vbNewLine & PfadDatei, "Anzeige ist nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        ' Non-linked documents keep only the stored file name, combined with DokumentenPfad. For
        ' example, a stored path of X:\a\b.pdf opens DokumentenPfad\b.pdf.
        If row.Item("jn__Verknuepfung") = False Then
            Dim PfadDatei As String = System.IO.Path.Combine(M_Prog.DokumentenPfad, System.IO.Path.GetFileName(CType(row.Item("txt_PfadDatei"), String)))
            Call Class_Dokumente.Dokument_aufrufen(PfadDatei, False)

        End If


    End Sub
    Private Sub DGV_Dok_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header opens nothing.
        If e.RowIndex > -1 Then Call but_Anzeigen_Dok_Click(sender, e)
    End Sub
    Private Sub Dgv_Dok_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' A right-click selects the row under the cursor, so the context menu actions act on that
        ' row. The Try absorbs header clicks, where RowIndex is -1.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region "Darstellung DatenGridView"
    Private Sub DGV_DoK_Einrichten()
        With DGV
            ' The columns were already generated when the constructor bound dt2. Every column is
            ' hidden first, so only the columns configured below become visible.
            .AutoGenerateColumns = False
            Dim c As DataGridViewColumn

            For Each c In .Columns
                c.Visible = False
            Next

            With .Columns("ID")
                .DisplayIndex = 0
                .Visible = False
            End With

            With .Columns("ID__Vertrag")
                .DisplayIndex = 1
                .Visible = False
            End With

            With .Columns("dat_Datum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
           
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 3
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("txt_Art")
                .DisplayIndex = 4
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
          
            With .Columns("jn__Verknuepfung")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Verknüpfung"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("txt_Pfaddatei")
                .DisplayIndex = 6
                .Visible = False
            End With

            ' Rows are sorted by date once here. The columns are marked NotSortable, so header
            ' clicks do not change this order.
            .Sort(.Columns("dat_Datum"), System.ComponentModel.ListSortDirection.Ascending)


        End With
    End Sub

#End Region

    Private Sub Form_Dokumente_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Drops the form's reference to the table helper when the form closes.
        oMyDB = Nothing
    End Sub
End Class
