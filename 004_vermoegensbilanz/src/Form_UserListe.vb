''' <summary>
''' Lists all rows of the Benutzer table in a read-only grid and opens a Form_User dialog to create,
''' change or delete one user. The constructor loads the table and adds a computed txtRechte text
''' column before binding it to DGV. Load then arranges the bound columns, and Shown blocks
''' non-admins. Menu items, buttons and a row double-click all route through Aufruf_Detail, which
''' reloads the table only when the dialog did not end in Abbruch.
''' </summary>
Public Class Form_UserListe
    Private oMyDB As Class_DBTabelle2
    Private oForm As Class_Fenster
    ''' <summary>
    ''' Guid of the user row last read from the grid; passed to Form_User on every call to
    ''' Aufruf_Detail.
    ''' </summary>
    Private ID As Guid
    Private Aenderart As M_Prog.eAenderArt
    Sub New()
        MyBase.New()
        oForm = New Class_Fenster(Me)
        Aenderart = M_Prog.eAenderArt.Abbruch
        InitializeComponent()
        oMyDB = New Class_DBTabelle2("Benutzer", oDB.Conn)
        oMyDB.DT_aus_DB_fuellen("SELECT * FROM Benutzer")
        ' txtRechte exists only in memory, so the grid can show a readable rights label instead of
        ' the byt_Rechte byte.
        oMyDB.Get_DT.Columns.Add("txtRechte", GetType(String))
        Dim iRow As DataRow
        ' Maps byt_Rechte 1 to "Betr", 2 to "Betr+Adm" and 3 to "Adm"; any other value leaves
        ' txtRechte empty. This must match the same mapping in Daten_EinlesenInDGV.
        For Each iRow In oMyDB.Get_DT.Rows

            If iRow("byt_Rechte") = 1 Then
                iRow("txtRechte") = "Betr"
            End If

            If iRow("byt_Rechte") = 2 Then
                iRow("txtRechte") = "Betr+Adm"
            End If

            If iRow("byt_rechte") = 3 Then
                iRow("txtRechte") = "Adm"
            End If
        Next
        ' Binding happens here, before Load, so DGV_Einrichten later finds the generated columns
        ' by name.
        DGV.DataSource = oMyDB.Get_DT
    End Sub

    Private Sub Daten_EinlesenInDGV()
        ' Reloads after Form_User saved something, then recomputes the rights labels in the same
        ' way as the constructor.
        oMyDB.DT_aus_DB_fuellen("SELECT * FROM Benutzer")
        Dim iRow As DataRow
        For Each iRow In oMyDB.Get_DT.Rows
            If iRow("byt_Rechte") = 1 Then
                iRow("txtRechte") = "Betr"
            End If

            If iRow("byt_Rechte") = 2 Then
                iRow("txtRechte") = "Betr+Adm"
            End If

            If iRow("byt_rechte") = 3 Then
                iRow("txtRechte") = "Adm"
            End If
        Next
    End Sub

    Private Sub Form_UserListe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGV_Einrichten()
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' A non-admin gets a message and the form is hidden, but the code below still runs.
            If ActiveAdmin = False Then
                DGV.Visible = False
                MessageBox.Show("Die Benutzerverwaltung darf nur von Administratoren aufgerufen werden", "")
                Me.Hide()
            End If
            ' With no rows, Rows(0) throws and the empty Catch swallows it, so nothing is selected
            ' in either case.
            DGV.Rows(0).Selected = False
            DGV.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aendern_TSMI.Click, but_Aendern.Click
        Aufruf_Detail(eAenderArt.Aendern)
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex is -1 for a header double-click, which is ignored.
        If e.RowIndex > -1 Then
            Aufruf_Detail(eAenderArt.Aendern)
        End If
    End Sub

    Private Sub Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Neu_TSMI.Click, but_Neu.Click
        Aufruf_Detail(eAenderArt.Neu)
    End Sub

    Private Sub Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Loeschen_TSMI.Click, but_Loeschen.Click
        Aufruf_Detail(eAenderArt.Loeschen)
    End Sub

    Private Sub Aufruf_Detail(ByVal aenderart As eAenderArt)
        Dim oForm As Form_User
        ' Only Aendern and Loeschen need a selected row; without one, DGV_GewaehlteZeile_ID yields
        ' Guid.Empty and nothing opens. For Neu, ID is passed as it stands from the previous read.
        If aenderart <> eAenderArt.Neu Then
            ' Me is required because the local oForm of type Form_User hides the Class_Fenster
            ' field.
            ID = Me.oForm.DGV_GewaehlteZeile_ID(DGV)
            If ID = Guid.Empty Then Exit Sub
        End If
        oForm = New Form_User
        oForm.Aufruf(ID, aenderart)
        ' Any result other than Abbruch counts as a change, so the grid is refilled and the
        ' selection cleared.
        If oForm.Result <> eAenderArt.Abbruch Then
            Daten_EinlesenInDGV()
            DGV.ClearSelection()
        End If
        ' Form_User is disposed here after Aufruf returns.
        oForm.Dispose()
    End Sub

    Private Sub DGV_Einrichten()
        Dim oColumn As DataGridViewColumn
        With DGV
            .RowTemplate.Height = 21
            .GridColor = SystemColors.Control
            .StandardTab = False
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
            Try
                .BackgroundColor = Me.BackColor
            Catch ex As Exception
                .BackgroundColor = Color.WhiteSmoke
            End Try
            ' Columns already exist from the constructor's binding. This only stops later rebinds
            ' from adding new ones.
            .AutoGenerateColumns = False
            ' alle Columns ausblenden:
            For Each oColumn In .Columns
                oColumn.Visible = False
            Next

            With .Columns("ID")
                .DisplayIndex = 0
                .Visible = False
            End With


            With .Columns("jn__HerrFrau")
                .DisplayIndex = 1
                .Visible = False
                .Width = 30
            End With

            'Sichtbare Spalten:

            With .Columns("txt_Name")
                .DisplayIndex = 2
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Name"
                .SortMode = DataGridViewColumnSortMode.Automatic
                ' Fill lets Name absorb the spare width, while the other visible columns keep
                ' their fixed widths.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With .Columns("txt_Vorname")
                .DisplayIndex = 3
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Vorname"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            With .Columns("txtRechte")
                .DisplayIndex = 4
                .Visible = True
                .Width = 65
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Rechte"
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With

            With .Columns("jn__jnChef")
                .DisplayIndex = 5
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Chef"
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With

            With .Columns("jn__geloescht")
                .DisplayIndex = 6
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "inaktiv"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With


            With .Columns("jn__HauptUser")
                .DisplayIndex = 7
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Master"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            ' Sorts by name ascending. This runs on Load, after the data is bound.
            .Sort(.Columns("txt_Name"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    Private Sub DGV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseDown
        ' A press below the header row clears the selection, so header clicks used for sorting
        ' keep the current row.
        If e.Y > DGV.ColumnHeadersHeight Then
            DGV.ClearSelection()
        End If
    End Sub

    Private Sub Dgv_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' Right-click selects the row under the pointer. On a header, RowIndex is -1, Rows(-1)
        ' throws, and the empty Catch ignores it.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub

    Private Sub but_Hilfe_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the benutzerverwaltung.htm topic inside the help file named by HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "benutzerverwaltung.htm")
    End Sub
End Class
