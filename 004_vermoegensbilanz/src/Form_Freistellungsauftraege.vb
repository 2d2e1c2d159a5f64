''' <summary>
''' Shows the Freistellungsauftraege rows of the customer M_Prog.IDKunde in two read-only grids.
''' DGV1 lists each entry with its contract partner's txt_Firma1, and DGV2 shows the summed
''' wae_Freistellungsbetrag per byt_Person. Form_Load builds both queries into sql and sql2, fills
''' the two Class_DBTabelle2 tables, adds a txt_Name column resolved through M_Prog.oPersonen, and
''' binds each table before its grid's columns are configured. The new, edit and delete buttons,
''' their menu items and the DGV1 double-click all go through Adresse_aufrufen. It opens
''' Form_Freistellungsauftrag and, unless that dialog reports Abbruch or Anzeigen, reruns the stored
''' queries and fills in the names again.
''' </summary>
Public Class Form_Freistellungsauftraege
    ''' <summary>
    ''' Holds one row per entry. DGV1 is bound to its Get_DT, so DGV1 shows whatever rows that table
    ''' holds.
    ''' </summary>
    Dim oFStA As New Class_DBTabelle2("Freistellungsauftraege", M_Prog.oDB.Conn)
    ''' <summary>
    ''' Despite the same table name, this object is filled with the grouped sum query in sql2 and
    ''' bound to DGV2.
    ''' </summary>
    Dim oSu As New Class_DBTabelle2("Freistellungsauftraege", M_Prog.oDB.Conn)
    ''' <summary>
    ''' Used only to read the ID of the row selected in DGV1.
    ''' </summary>
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Both queries are built once in Form_Load and kept here so that Adresse_aufrufen can rerun
    ''' exactly the same statements after a change. They stay empty until Load has run.
    ''' </summary>
    Dim sql, sql2 As String

    Sub New()
        sql = ""
        sql2 = ""

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' The gradient is set after InitializeComponent because PanelUEBS exists only once the
        ' designer code has created it.
        Call M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The customer GUID goes into the SQL text as a {Guid {...}} literal. Because of the INNER
        ' JOIN, an entry whose ID__VP matches no Vertragspartner row is not listed.
        sql = " SELECT Freistellungsauftraege.*, Vertragspartner.txt_Firma1 " & _
            " FROM Freistellungsauftraege " & _
            " INNER JOIN Vertragspartner ON Freistellungsauftraege.ID__VP = Vertragspartner.ID " & _
            " WHERE Freistellungsauftraege.ID__Pers={Guid {" & M_Prog.IDKunde.ToString & "}}"
        Call oFStA.DT_aus_DB_fuellen(sql)

        ' txt_Name is not a database column; it is added only to the in-memory table to show the
        ' person's name. CByte throws on a DBNull or on a byt_Person value outside 0 to 255.
        oFStA.Get_DT.Columns.Add("txt_Name", GetType(System.String))

        For Each dr As DataRow In oFStA.Get_DT.Rows
            dr.Item("txt_Name") = M_Prog.oPersonen.Get_Name(CByte(dr.Item("byt_Person")))
        Next
        ' The table is bound before DataGridView_Einrichten because that setup looks up columns by
        ' name, and those columns are generated by this binding. AutoGenerateColumns is switched
        ' off only afterwards, so the columns already created remain.
        DGV1.DataSource = oFStA.Get_DT
        Call DataGridView_Einrichten()

        ' Returns one row per person. For example, two entries of 400 and 401 for person 1 give a
        ' single row with Summe 801.
        sql2 = " SELECT DISTINCTROW Sum(wae_Freistellungsbetrag) AS Summe, byt_Person" & _
        " FROM Freistellungsauftraege " & _
        " WHERE ID__Pers={Guid {" & M_Prog.IDKunde.ToString & "}}" & _
        " GROUP BY byt_Person"

        Call oSu.DT_aus_DB_fuellen(sql2)
        oSu.Get_DT.Columns.Add("txt_Name", GetType(System.String))
        For Each dr As DataRow In oSu.Get_DT.Rows
            dr.Item("txt_Name") = M_Prog.oPersonen.Get_Name(CByte(dr.Item("byt_Person")))
        Next
        DGV2.DataSource = oSu.Get_DT
        Call DataGridView_Einrichten()


        ' DGV2 is configured after its binding at the line above for the same reason: its columns
        ' must exist before they can be found by name.
        Call DataGridView2_Einrichten()

    End Sub


    ''' <summary>
    ''' Deselection runs in Shown, after both grids are bound and set up, so the form opens with no
    ''' row highlighted.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call Nicht_selectieren_in_DGVs()
    End Sub

    Private Sub Nicht_selectieren_in_DGVs()
        ' Each Try absorbs the exception that Rows(0) throws when a grid has no rows, such as for
        ' a customer without entries.
        Try
            DGV1.Rows(0).Selected = False
        Catch ex As Exception

        End Try
        Try
            DGV2.Rows(0).Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView_Einrichten()
        With DGV1
            .RowTemplate.Height = 20
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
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
            .ShowCellToolTips = False
            .AutoGenerateColumns = False

            ' Every column is hidden first and only the ones configured below are shown again, so
            ' any other column of Freistellungsauftraege stays invisible.
            For Each Spalte As DataGridViewColumn In .Columns
                Spalte.Visible = False
            Next

            With .Columns("txt_Name")
                .DisplayIndex = 0
                .Visible = True
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Name"
            End With

            With .Columns("wae_Freistellungsbetrag")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The "n" format shows the amount with group separators and two decimals in the
                ' current culture. For example, 1234.5 becomes 1.234,50 under a German culture.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Betrag"
            End With

            With .Columns("txt_Firma1")
                .DisplayIndex = 3
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "an"
            End With

            With .Columns("dat_gueltigAb")
                .DisplayIndex = 4
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "gültig ab"
            End With
            With .Columns("dat_gueltigBis")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "gültig bis"
                ' Fill lets this last column take up whatever width the fixed-width columns leave.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

        End With
    End Sub

    Private Sub DataGridView2_Einrichten()
        With DGV2
            .RowTemplate.Height = 20
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AutoGenerateColumns = True

            For Each Spalte As DataGridViewColumn In .Columns
                Spalte.Visible = False
            Next

            'txt_Name
            With .Columns("txt_Name")
                .DisplayIndex = 0
                .Visible = True
                .Width = 290
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Name"
            End With
            ' Summe is the alias given to the sum in sql2.
            With .Columns("Summe")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Summe der FStA"
            End With
        End With
    End Sub


    Private Sub DGV1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV1.CellMouseDown
        ' A right-click selects the row under the pointer, so the menu items that act on the
        ' selected row use the clicked one. The Try absorbs the exception raised for RowIndex -1
        ' on a header click.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV1.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TSB_Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Adresse_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Adresse_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub


    Private Sub TSB_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Call Adresse_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Call Adresse_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub DGV_VP_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' RowIndex -1 is the column header row, so a double-click there opens nothing.
        If e.RowIndex > -1 Then
            Adresse_aufrufen(M_Prog.eAenderArt.Aendern)
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Call Adresse_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub


    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Call Adresse_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub

    Private Sub TSB_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub but_neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neu.Click
        Call Adresse_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Call Adresse_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub Adresse_aufrufen(ByVal AenderArt As M_Prog.eAenderArt)
        ' For Neu the ID stays Guid.Empty, and that is what the dialog receives.
        Dim ID As Guid = System.Guid.Empty

        If AenderArt <> M_Prog.eAenderArt.Neu Then
            ' For Aendern and Loeschen the ID comes from the selected DGV1 row. Nothing for a Guid
            ' equals Guid.Empty, so the method stops when no ID was obtained.
            ID = oForm.DGV_GewaehlteZeile_ID(DGV1)

            If ID = Nothing Then Exit Sub
        End If

        Dim frm As New Form_Freistellungsauftrag

        ' CStr turns the enum into the text of its numeric value before it is passed to Aufruf.
        Call frm.Aufruf(ID, CStr(AenderArt))

        ' frm.Result is read right after Aufruf returns. Any result other than Abbruch or Anzeigen
        ' counts as a change, so both tables are refilled from the stored queries.
        If frm.Result <> M_Prog.eAenderArt.Abbruch And frm.Result <> M_Prog.eAenderArt.Anzeigen Then
            'etwas in der DB wurde geändert. Daten neu einlesen und aktualisieren
            Call oFStA.DT_aus_DB_fuellen(sql)

            ' The refill provides only database values, so txt_Name has to be set again for each
            ' row.
            For Each dr As DataRow In oFStA.Get_DT.Rows
                dr.Item("txt_Name") = M_Prog.oPersonen.Get_Name(CByte(dr.Item("byt_Person")))
            Next

            ' The sums are reloaded as well, so that DGV2 reflects added, changed or deleted
            ' amounts.
            Call oSu.DT_aus_DB_fuellen(sql2)

            For Each dr As DataRow In oSu.Get_DT.Rows
                dr.Item("txt_Name") = M_Prog.oPersonen.Get_Name(CByte(dr.Item("byt_Person")))
            Next

            ' The selection is cleared again so that the refreshed grids show no highlighted row.
            Nicht_selectieren_in_DGVs()
        End If

        ' The dialog is closed and disposed here whatever its result was, including the cancelled
        ' case.
        frm.Close()
        frm.Dispose()

    End Sub

    Private Sub but_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Info.Click
        Call Class_InternetInfo.AufrufimStandardbrowser(180)
    End Sub

    Private Sub Form_Freistellungsauftraege_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        oFStA = Nothing
    End Sub

    Private Sub But_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "fsta.htm")
    End Sub


    Private Sub but_LLPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

End Class
