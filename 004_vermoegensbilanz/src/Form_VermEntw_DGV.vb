''' <summary>
''' Shows a caller-supplied DataView in a read-only grid under a heading passed to the constructor.
''' The constructor only stores the mode string, the view and the heading text. The view is bound
''' and the columns are set up in Load, and only when the mode is "VermEntwicklung". StartDatum and
''' Enddatum feed the value column headers, so the caller must set them after construction and
''' before the form loads. Otherwise the headers show the default Date. While cells are drawn, the
''' row whose description is "SUMMEN:" gets a tinted background and negative amounts are shown in
''' red.
''' </summary>
Public Class Form_VermEntw_DGV
    ''' <summary>
    ''' Mode key read once in Load; any value other than "VermEntwicklung" leaves the grid unbound.
    ''' </summary>
    Dim Art As String = ""
    Dim DV As DataView
    Public StartDatum, Enddatum As Date

    Sub New(ByVal WER As String, ByVal DV1 As DataView, ByVal Uebs As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Art = WER
        ' Only stored here; binding waits for Load so the date fields set by the caller are in
        ' place first.
        DV = DV1
        Label1.Text = Uebs

    End Sub


    Private Sub Form_VermEntw_DGV_Load(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Art
            Case "VermEntwicklung"
                Call Start_VermEntwicklung()
            ' Unknown modes fall through, so the form opens with an empty grid and the
            ' CellFormatting handler never runs.
            Case Else
        End Select

    End Sub

    Private Sub Form_VermEntw_DGV_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The grid may select a cell once it is visible, so the selection is cleared here rather
        ' than in Load; no row then appears picked when the form opens.
        DGV.ClearSelection()
    End Sub

    Sub Start_VermEntwicklung()

        'Datasource 
        DGV.DataSource = DV
        'Gridoptimierung
        DataGridView_einrichten()

        'Summenzeile fett machen
        Dim CellStyle As New DataGridViewCellStyle
        ' Built from the grid's own font, so only the weight changes and the family and size stay
        ' the same.
        CellStyle.Font = New Font(DGV.Font, FontStyle.Bold)
        ' An empty view has no row to style. Otherwise the last row gets bold text, so
        ' the totals row must sort last.
        If DGV.Rows.Count > 0 Then DGV.Rows.Item(DGV.Rows.Count - 1).DefaultCellStyle = CellStyle

    End Sub


    ''' <summary>
    ''' Must run after DataSource is set: the loop and the lookups below work on the columns that
    ''' binding created.
    ''' </summary>
    Sub DataGridView_einrichten()

        With Me.DGV
            .RowTemplate.Height = 21
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .ColumnHeadersHeight = 35
            .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False

            .MultiSelect = True

            .AutoGenerateColumns = False
            'zunächst alle Spalten ausblenden
            For Each col1 As DataGridViewColumn In .Columns
                col1.Visible = False
            Next

            Dim Col As DataGridViewColumn

            '*************************************************************************************************
            Col = .Columns.Item("ID")
            Col.Visible = False
            Col = Nothing

            '*************************************************************************************************
            Col = .Columns.Item("txt_Beschreibung")
            Col.DisplayIndex = 1
            Col.Visible = True
            Col.Width = 200
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Col.HeaderText = "Bezeichnung"
            Col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Col = Nothing

            '*************************************************************************************************
            Col = .Columns.Item("wae_Wert_ab")
            Col.DisplayIndex = 2
            Col.Visible = True
            Col.Width = 100
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col.HeaderText = "Wert am " & StartDatum.ToShortDateString
            ' "n" formats by the current culture with two decimals, e.g. 1234.5 becomes "1,234.50"
            ' under en-US.
            Col.DefaultCellStyle.Format = "n"
            Col = Nothing

            '*************************************************************************************************
            Col = .Columns.Item("wae_Wert_bis")
            Col.DisplayIndex = 3
            Col.Visible = True
            Col.Width = 100
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col.HeaderText = "Wert am " & Enddatum.ToShortDateString
            Col.DefaultCellStyle.Format = "n"
            Col = Nothing

            '*************************************************************************************************
            Col = .Columns.Item("wae_Veraenderung")
            Col.DisplayIndex = 4
            Col.Visible = True
            Col.Width = 110
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col.HeaderText = "Veränderung"
            Col.DefaultCellStyle.Format = "n"
            Col = Nothing


            '*************************************************************************************************
            Col = .Columns.Item("dbl_DiffProz")
            Col.DisplayIndex = 5
            Col.Visible = True
            Col.Width = 80
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col.HeaderText = "Veränd. %"
            ' The percent format multiplies by 100, so the view must hold a fraction: 0.125 shows
            ' as "12.5%".
            Col.DefaultCellStyle.Format = "#0.0%"
            Col = Nothing

        End With

    End Sub

    Private Sub DGV_Formatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting

        ' The percent column is not in this list, so a negative percentage is never shown in red.
        If e.ColumnIndex = DGV.Columns("txt_Beschreibung").Index _
            OrElse e.ColumnIndex = DGV.Columns("wae_Wert_ab").Index _
            OrElse e.ColumnIndex = DGV.Columns("wae_Wert_bis").Index _
            OrElse e.ColumnIndex = DGV.Columns("wae_Veraenderung").Index Then

            'Summenzeile hervorheben
            If DGV.Columns(e.ColumnIndex).Name = "txt_Beschreibung" Then
                If e.Value IsNot DBNull.Value Then
                    ' Sets the back colour on the whole row's style, not just this cell. If this
                    ' is the last row, the colour lands on the same style object that made the row
                    ' bold.
                    If e.Value = "SUMMEN:" Then
                        DGV.Rows.Item(e.RowIndex).DefaultCellStyle.BackColor = Color.Cornsilk
                    End If
                End If
            End If

            'Negative Beträge rot kennzeichnen
            If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Wert_ab") Or
                LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Wert_bis") Or
                LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("wae_Veraenderung") Then

                If e.Value IsNot DBNull.Value Then
                    ' Late-bound comparison. A value of -250 turns red, and it turns gold while
                    ' selected so it stays readable against the selection colour.
                    If e.Value < 0 Then
                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Gold
                    End If
                End If
            End If
        End If

    End Sub
End Class
