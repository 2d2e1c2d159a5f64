' Dialog for picking one security row from a DataTable handed in by the caller. Aufruf binds the
' table, lays out the columns and shows the form modally. Each button sets a result code and hides
' the form, which ends ShowDialog. The caller then reads Get_Result and, for codes 1 and 2,
' Get_WPID.
Imports System.Data.OleDb
Public Class Form_WpWahl
#Region " Variablendeklaration "

    Private dt As DataTable

    ''' <summary>
    ''' Written by the take-over and But_WPNeuMitDUe buttons even when the helper returns
    ''' Guid.Empty; code 3 leaves it as it was.
    ''' </summary>
    Private gewaehlteWPID As System.Guid

    ''' <summary>
    ''' 0 while no button has succeeded, 1 from but_WP_Uebernahme, 2 from But_WPNeuMitDUe, 3 from
    ''' But_WPNeuOhneDUe.
    ''' </summary>
    Private Result As Byte = 0

#End Region

#Region "Eigenschaften"

    Public ReadOnly Property Get_WPID() As System.Guid
        Get
            Return gewaehlteWPID
        End Get
    End Property

    Public ReadOnly Property Get_Result() As Byte
        Get
            Return Result
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Returns only after a button hides the form or the user closes it.
    ''' </summary>
    Public Sub Aufruf(ByVal DT1 As DataTable)

        dt = DT1
        ' Mono's grid binds anew when its window is made, dropping the columns laid out below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DataGridView1.Handle
        DataGridView1.DataSource = dt

        ' The columns named in the setup exist only once the source is bound, so this runs after
        ' binding; otherwise .Columns("...") would be Nothing.
        Call DataGridview_einrichten()

        Me.ShowDialog()

    End Sub

#Region "Prozeduren"

    Private Sub DataGridview_einrichten()
        With DataGridView1
            ' -------- Definition der Eigenschften ---------'
            ' -- Breite 
            .RowTemplate.Height = 18
            ' -- Farben 
            .GridColor = System.Drawing.SystemColors.Control
            .BackgroundColor = System.Drawing.SystemColors.Control
            ' -- Verhalten 
            .StandardTab = True
            ' Read-only, whole-row and single selection make the selection exactly one row, which
            ' the buttons turn into an ID.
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
            ' Switched off only after binding, when the table's columns already exist, so later
            ' layout is not regenerated.
            .AutoGenerateColumns = False

            ' ---- Definition der einzelnen Spalten ----'
            For Each cl As DataGridViewColumn In .Columns
                ' Everything starts hidden, so any table column not listed below stays invisible.
                cl.Visible = False
            Next


            'ID
            With .Columns("ID")
                .DisplayIndex = 0
                .Visible = False
                .Width = 50
                .HeaderText = "ID"
            End With

            ' ISIN
            With .Columns("txt_ISIN")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "ISIN"
                ' Overwrites the line above with the bound field name from its fifth character on,
                ' e.g. "txt_ISIN" gives "ISIN".
                .HeaderText = Mid(.DataPropertyName, 5)
            End With


            'Kennummer
            With .Columns("txt_KennNr")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "KennNr"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With


            'Bezeichnung
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 3
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            'BoersenKZ
            With .Columns("txt_BoersenKZ1")
                .DisplayIndex = 4
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Börse"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            ' Waehrungskuerzel
            With .Columns("txt_waehrungskuerzel")
                .DisplayIndex = 5
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Whrg"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            ' Kurs1
            With .Columns("dbl_aktKurs")
                .DisplayIndex = 6
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' At least one integer digit and exactly four decimals, e.g. 12.5 shows as 12.5000
                ' with the culture's separator.
                .DefaultCellStyle.Format = "#0.0000"
                .HeaderText = "Kurs"
            End With

            ' KursAktu1
            With .Columns("txt_KursAktu1")
                .DisplayIndex = 7
                .Visible = True
                .Width = 200

                ' Fill gives this last column the grid's leftover width, so its width follows the
                ' grid rather than the 200 set above.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Kursaktu.-URL"
            End With

        End With


    End Sub

#End Region

#Region "        Events        "

    Private Sub but_WP_Uebernahme_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_WP_Uebernahme.Click

        gewaehlteWPID = Class_Fenster.DGV_GewaehlteZeile_ID_S(DataGridView1)

        ' With no usable row the dialog stays open and Result keeps its old value, so the user can
        ' pick again.
        If gewaehlteWPID = Guid.Empty Then
            Exit Sub
        End If

        Result = 1

        ' Hiding ends ShowDialog in Aufruf while the form object remains, so the caller can still
        ' read Get_Result and Get_WPID.
        Me.Hide()

    End Sub

    Private Sub But_WPNeuOhneDUe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_WPNeuOhneDUe.Click


        ' Needs no selected row; only the code is set.
        Result = 3
        Me.Hide()

    End Sub

    Private Sub But_WPNeuMitDUe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_WPNeuMitDUe.Click

        gewaehlteWPID = Class_Fenster.DGV_GewaehlteZeile_ID_S(DataGridView1)

        ' Like the take-over button, this choice requires a selected row with a non-empty ID.
        If gewaehlteWPID = Guid.Empty Then
            Exit Sub
        End If

        Result = 2

        Me.Hide()

    End Sub


#End Region

End Class
