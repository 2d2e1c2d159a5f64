' Modal preview of transactions about to be imported. The caller passes a DataTable and an
' optional hint, and the form binds the table to a read-only grid when it is first shown. OK and
' cancel record the choice in Result and hide the form. Result starts as Abbruch, so closing the
' window any other way counts as cancel, and the caller reads Result after the dialog returns.
Option Explicit On
Option Strict On

Public Class Form_Umsaetze1
    Dim DT As DataTable
    Dim Hinweisstring As String
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    Public Sub New(ByVal DT1 As DataTable, ByVal Hinweisstring1 As String)
        InitializeComponent()
        DT = DT1
        Hinweisstring = Hinweisstring1
    End Sub

    ''' <summary>
    ''' Binding comes first, because the generated columns must exist before DataGridView_einrichten
    ''' looks them up by name. A non-empty hint is shown once and stays available through
    ''' but_Information.
    ''' </summary>
    Private Sub Form_Umsaetze_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        DGV.DataSource = DT

        DataGridView_einrichten()

        If Hinweisstring <> "" Then
            MessageBox.Show(Hinweisstring, "Wichtiger Hinweis zum Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            but_Information.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Hides every generated column, then shows five of them by name. The table must contain ID,
    ''' dat_Datum, dat_Buchungsdatum, txt_Vorgang, txt_BeguenstigterAuftraggeber and wae_Betrag;
    ''' otherwise the lookup yields Nothing and the With block throws.
    ''' </summary>
    Sub DataGridView_einrichten()

        With DGV
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = System.Drawing.Color.WhiteSmoke
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = True
            .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            ' Set after binding, so the columns that were already generated remain.
            .AutoGenerateColumns = False

            Dim Col As DataGridViewColumn

            For Each Col In .Columns
                Col.Visible = False
            Next

            'Die Spaltenbreiten
            With .Columns("ID")
                .DisplayIndex = 1
                .Visible = False
            End With

            With .Columns("dat_Datum")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Datum"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("dat_Buchungsdatum")
                .DisplayIndex = 3
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Buchungsdatum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            With .Columns("txt_Vorgang")
                .DisplayIndex = 4
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Text"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            With .Columns("txt_BeguenstigterAuftraggeber")
                ' Fill makes this column take the width left over by the fixed-width columns.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 5
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Begünst./Auftraggeber"
            End With

            With .Columns("wae_Betrag")
                .DisplayIndex = 6
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Format n shows the amount with group separators and the current culture's
                ' decimal places.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Betrag"
            End With

            ' The initial view is sorted ascending by date. Columns with Automatic sort mode let
            ' the user re-sort by clicking the header.
            .Sort(.Columns("dat_Datum"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    Private Sub but_Information_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Information.Click
        MessageBox.Show(Hinweisstring, "Wichtiger Hinweis zum Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Result = M_Prog.eAenderArt.OK
        ' Hide rather than Close keeps the form and Result readable by the caller. For a form
        ' shown with ShowDialog, hiding also ends the dialog.
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
