' Shows a customer's income and expense entries that are not yet linked and lets the user pick
' some of them for a link. Aufruf queries the rows through oEA, binds the resulting table to the
' grid, sets up the columns and then blocks in ShowDialog. The OK and cancel handlers hide the
' form, which ends the dialog. The caller then reads Get_Result and, after OK, the picked IDs in
' EAGuids.
Imports System.Data
Imports Vermoegensbilanz.M_Prog

'Liste
Public Class Form_ListeEAFuerVerknuepfungen
    Private oEA As New Class_EinAus()
    Private dt As New DataTable
    Private tol As New ToolTip

    ''' <summary>
    ''' Filled with the ID column of each selected row when OK succeeds; it is never cleared, so one
    ''' form instance collects IDs across OK clicks.
    ''' </summary>
    Public EAGuids As New List(Of Guid)

    ''' <summary>
    ''' Starts as Abbruch, so closing the window with its own close box, without either button,
    ''' reports a cancel.
    ''' </summary>
    Private Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        '/// neue Funktion  der SkinFarben-Datei für alles und jedes
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.LookAndFeel.LookAndFeelHelper.ForceDefaultLookAndFeelChanged() '//  zur Zwangsaktualsisierung von fehlenden Zeichnungsteilen
        '/// neue Funktion  der SkinFarben-Datei für alles und jedes  Ende 

    End Sub


    Public Sub Aufruf()

        Me.Text = " Liste aller Einnahmen und Ausgaben  (unverknüpfte)"

        Dim Str As String

        ' The selected columns include ID, byt_bKat and JN__EINAUS, which stay hidden in the grid
        ' but are read by the formatting and OK handlers.
        Str = " SELECT EinAus.ID, EinAus.byt_bKat, EinAus.TXT_BEZEICHNUNG, Vertragspartner.txt_Firma1, EinAus.wae_jahrBetrag, EinAus.JN__EINAUS, ListenKategorie.txt_Text"

        ' The right joins keep EinAus rows that have no partner, leaving txt_Firma1 empty for
        ' them; the inner join keeps only rows whose byt_bKat matches a ListenKategorie entry.
        Str += " FROM ListenKategorie INNER JOIN ((Vertragspartner RIGHT JOIN Vertrag ON Vertragspartner.ID = Vertrag.ID__Vertragspartner) RIGHT JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) ON ListenKategorie.lon_identNr = EinAus.byt_bKat"

        ' Only positive amounts are listed, and only for contracts of the customer in IDKunde,
        ' whose GUID is placed into the query text.
        Str += " WHERE EinAus.wae_jahrBetrag>0 AND Vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}}"

        Str += " AND (EinAus.ID__LV_VermVerb Is Null Or EinAus.ID__LV_VermVerb={guid {00000000-0000-0000-0000-000000000000}} )"

        Str += " AND (ListenKategorie.txt_Kategorie = 'Einnahmen' OR ListenKategorie.txt_Kategorie = 'Ausgaben')"

        Str += " ORDER BY EinAus.byt_bKat, EinAus.TXT_BEZEICHNUNG"


        oEA.DT_aus_DB_fuellen_SQL_ohneCmdBuilder(Str)


        dt = oEA.Get_DT

        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first (the dialog is shown only at the end).
        Dim Fenster As IntPtr = DataGridView1.Handle
        DataGridView1.DataSource = dt

        DataGridView_einrichten()


        ' Blocks until a button handler hides the form; the caller reads the outcome only after
        ' this returns.
        Me.ShowDialog()

    End Sub


    Sub DataGridView_einrichten()
        With DataGridView1
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = True
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True

            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False

            ' Columns created by the earlier binding remain in place; this only stops the grid
            ' from generating new ones.
            .AutoGenerateColumns = False


            ' All columns are hidden first so that only the four set up below appear, while hidden
            ' cells can still be read.
            For Each col As DataGridViewColumn In .Columns
                col.Visible = False
            Next

            With .Columns("txt_Text")
                .DisplayIndex = 1
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Kategorie"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With


            With .Columns("TXT_BEZEICHNUNG")
                .DisplayIndex = 2
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With .Columns("txt_Firma1")
                .DisplayIndex = 3
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Vertragspartner"
            End With
            With .Columns("wae_jahrBetrag")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Ø Betrag (monatl.)"
            End With

        End With


    End Sub


    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.ColumnIndex = DataGridView1.Columns("wae_jahrBetrag").Index Then

            If LCase(DataGridView1.Columns(e.ColumnIndex).Name) = LCase("wae_jahrBetrag") Then

                ' An amount whose row has JN__EINAUS set to False is drawn red, and the selection
                ' colour is set too so it stays red when the row is marked.
                If DataGridView1.Rows(e.RowIndex).Cells("JN__EINAUS").Value = False Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If

            End If
        End If

        If e.ColumnIndex = DataGridView1.Columns("byt_bKat").Index Then

            If LCase(DataGridView1.Columns(e.ColumnIndex).Name) = LCase("byt_bkat") Then

                e.CellStyle.ForeColor = Color.Gray

            End If
        End If


    End Sub

    'markiert Row bei einem RightMouseClick 
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' A right click on the header row gives RowIndex -1, which makes Rows throw; the
                ' exception is ignored. Rows already selected stay selected.
                DataGridView1.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
                ' do nothing
            End Try
        End If

    End Sub


    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

        Result = eAenderArt.Abbruch
        Me.Hide()

    End Sub


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        With DataGridView1
            ' With nothing selected, a tooltip appears near the button for 1300 ms and the dialog
            ' stays open.
            If .SelectedRows.Count = 0 Then
                tol.ToolTipTitle = "Keine Zeile markiert"
                tol.ToolTipIcon = ToolTipIcon.Info
                tol.Show(" ", but_OK, -20, -50, 1300)
            Else
                For Each r As DataGridViewRow In .SelectedRows
                    EAGuids.Add(r.Cells("ID").Value)
                Next
                ' Result is set before Hide so it is already in place when ShowDialog returns in
                ' Aufruf.
                Result = eAenderArt.OK
                Me.Hide()
            End If
        End With
    End Sub


    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        ' A double click goes through the same checks as OK, so it also collects every selected
        ' row and closes the dialog.
        but_OK_Click(sender, e)
    End Sub

    Private Sub Form_ListeEAFuerVerknuepfungen_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        tol.Dispose()
    End Sub

    ''' <summary>
    ''' The caller checks this first: EAGuids is filled only when it returns OK.
    ''' </summary>
    Friend ReadOnly Property Get_Result As M_Prog.eAenderArt
        Get
            Get_Result = Result
        End Get
    End Property

End Class
