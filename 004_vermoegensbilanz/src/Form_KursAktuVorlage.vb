Public Class Form_KursAktuVorlage
    ''' <summary>
    ''' Stays at Abbruch unless the OK button runs; closing the window any other way leaves the
    ''' caller with Abbruch.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    ''' <summary>
    ''' Works on the CSVEinstellungen table over the program's shared connection; the Load handler
    ''' fills it, and the delete button writes changes back through the same object.
    ''' </summary>
    Dim oDT As New Class_DBTabelle("CSVEinstellungen", M_Prog.oDB.Conn)
    ''' <summary>
    ''' Set from the selected row by the OK and delete buttons; after OK it holds the ID of the
    ''' chosen template for the caller to read.
    ''' </summary>
    Public ID As Global.System.Guid
    Dim Art As String
    ''' <summary>
    ''' The kind passed here decides which templates are loaded and which columns are shown.
    ''' </summary>
    Sub New(ByVal Art1 As String)
        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Art = Art1

    End Sub

    Private Sub Form_KursAktuVorlage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the rows whose txt_Art matches the requested kind are loaded, and each kind selects
        ' its own column set.
        If Art.ToLower = "wpinfo" Then
            oDT.DT_aus_DB_fuellen("SELECT ID, txt_Bezeichnung, txt_Url " & _
                                    "FROM CSVEinstellungen " & _
                                    "WHERE txt_Art='wpinfo'", False)
        End If
       

        ' This kind also loads the field assignment, decimal comma flag and import folder columns,
        ' which the grid setup for this kind refers to by name.
        If Art.ToLower = "textvorkurs" Then
            oDT.DT_aus_DB_fuellen("SELECT ID, txt_Bezeichnung, jn__DecimalKomma, txt_Feldzuordnung, txt_Url,  txt_Importverzeichnis  " & _
                                    "FROM CSVEinstellungen " & _
                                    "WHERE txt_Art='textvorkurs'", False)
           
        End If


        ' Binding comes before the grid setup, so the columns already exist and can be looked up
        ' by name; AutoGenerateColumns is switched off only afterwards, which keeps these columns.
        DGV.DataSource = oDT.Get_DT

        ' Hides every column first, then shows and orders only those needed for the current kind.
        DataGridView_einrichten()

    End Sub

    Private Sub Form_KursAktuVorlage_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Clears the first row that the grid selects on its own, so OK and delete need a
            ' deliberate choice; with no rows, Rows(0) throws and the empty Catch ignores it.
            DGV.Rows(0).Selected = False

        Catch ex As Exception

        End Try
    End Sub

    Sub DataGridView_einrichten()
        With DGV

            .RowTemplate.Height = 21 'erhoeht die Zeilenhöhe 

            'Color des Hintergrunds 
            .GridColor = SystemColors.Control
            .BackgroundColor = SystemColors.Control

            'Einige Eigenschaften nach Außen geben
            .StandardTab = True
            ' Read-only, full-row and single selection mean SelectedRows holds at most one row,
            ' which the buttons read at index 0.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            'Zeilenauswahl verhindern
            .RowHeadersVisible = False
            .MultiSelect = False

            'Einige Eigenschaften nach Außen geben
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            '' zusaetzliche Zeileninfo als ToolTip
            .ShowCellToolTips = True

            ''ab hier werden die Spalten manuell festgelegt => Sichtbarkeit/Anzeigereihenfolge 
            .AutoGenerateColumns = False 'verhindern, dass Spalten automatisch angelegt werden

            'alle Spalten ausblenden
            For Each DGVSpalte As DataGridViewColumn In .Columns
                ' Hidden columns stay bound, so ID and the import folder can still be read from
                ' the row.
                DGVSpalte.Visible = False
            Next

            'dann die auszugebenden einzeln anzeigen lassen 

            If Art = "textvorkurs" Then

                ' ID is kept hidden but must exist, because both buttons read it from the selected
                ' row.
                With .Columns.Item("ID")
                    .DisplayIndex = 0
                    .Visible = False
                    .HeaderText = "ID"

                End With

                With .Columns.Item("txt_Bezeichnung")
                    .DisplayIndex = 1
                    .Visible = True
                    .Width = 200
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Bezeichnung der Vorlage"
                    .SortMode = DataGridViewColumnSortMode.NotSortable

                End With

                With .Columns.Item("txt_Url")
                    .DisplayIndex = 2
                    .Visible = True
                    .Width = 250
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Internetadresse"
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    ' Fill lets the address column take the width left over by the fixed-width
                    ' columns.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With

                With .Columns.Item("txt_Feldzuordnung")
                    .DisplayIndex = 3
                    .Visible = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Text vor Kurs"
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                End With


                With .Columns.Item("jn__DecimalKomma")
                    .DisplayIndex = 4
                    .Visible = True
                    .Width = 50
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .HeaderText = "Komma"
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                End With

                With .Columns.Item("txt_Importverzeichnis")
                    .DisplayIndex = 5
                    ' The import folder is loaded but not shown for this kind.
                    .Visible = False
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Internetadresse"
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                End With

            End If

            If Art = "wpinfo" Then

                With .Columns.Item("ID")
                    .DisplayIndex = 0
                    .Visible = False
                    .HeaderText = "ID"

                End With

                With .Columns.Item("txt_Bezeichnung")
                    .DisplayIndex = 1
                    .Visible = True
                    .Width = 150
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Bezeichnung der Vorlage"
                    .SortMode = DataGridViewColumnSortMode.NotSortable

                End With

                With .Columns.Item("txt_Url")
                    .DisplayIndex = 2
                    .Visible = True
                    .Width = 250
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Internetadresse"
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End With

            End If


            ' NotSortable only blocks sorting by header click; this call still sorts by name
            ' ascending, and txt_Bezeichnung is in both queries.
            .Sort(.Columns("txt_Bezeichnung"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click

        ' Without a selected row there is nothing to delete, so the method stops after the
        ' message.
        If DGV.SelectedRows.Count = 0 Then
            MessageBox.Show("Keine Vorlage gewählt.", "")
            Exit Sub
        End If

        ' This local variable hides the Result field, so the field keeps its value while deleting.
        Dim Result As DialogResult

        ' Button2 makes No the default, so pressing Enter does not delete.
        Result = MessageBox.Show("Vorlage '" & DGV.SelectedRows(0).Cells("txt_Bezeichnung").Value.ToString & _
                                 "' wirklich löschen?", "Vorlage", MessageBoxButtons.YesNo, _
                                 MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Result = Windows.Forms.DialogResult.No Then Exit Sub
        'DIe Abfrage gibt ja oder Nein zurück. Hier wird nur der ja-Fall behandelt

        ID = DGV.SelectedRows(0).Cells("ID").Value

        ''Datensatz löschen

        oDT.Get_DataRowByID(ID).Delete()
        ' Delete() only marks the row as deleted in the table; this call writes that deletion to
        ' the database. The form stays open afterwards.
        oDT.Daten_Speichern_in_DB()

    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' The same guard as for deleting, so ID is never read from a missing row.
        If DGV.SelectedRows.Count = 0 Then
            MessageBox.Show("Keine Vorlage gewählt.", "")
            Exit Sub
        End If

        ID = DGV.SelectedRows(0).Cells("ID").Value
        ' Result is set only after ID has been read, so the caller gets both values together.
        Result = M_Prog.eAenderArt.OK

        ' Hide rather than Close keeps the form object alive, so the caller can still read ID and
        ' Result.
        Me.Hide()

    End Sub

End Class
