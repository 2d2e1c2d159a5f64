''' <summary>
''' Lists contract partners in a read-only grid and sends the view, change, new and delete actions
''' through one dialog launcher, Adresse_aufrufen. Daten_einlesen loads either all partners or only
''' those linked by contracts to the current customer, depending on Chk_nurKunde, into the shared
''' table object oVP and binds it to DGV_VP. DataGridView_Einrichten then picks and orders the
''' visible columns, so loading has to happen first. The filter menu items narrow the bound DataView
''' to banks or insurers, and chk_Filter shows or hides the toolbar strip holding them, storing that
''' state in EinstellungenAnzeigen. When a dialog reports a change, the table is read again.
''' </summary>
Public Class Form_Vertragspartner
    Private oVP As New Class_DBTabelle("Vertragspartner", oDB.Conn)

    Private oForm As New Class_Fenster(Me)

    Sub New()
        MyBase.New()

        InitializeComponent()

        ' Paints the header panel with a gradient between the two given colours; the last argument
        ' is passed through to SetGradientToPanel unchanged.
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    Private Sub Form_Vertragspartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Funktion is tested as a bit mask, so the caption switches whenever the PrFunc.prof bit
        ' is set, whatever other bits are present.
        If (Funktion And PrFunc.prof) <> 0 Then
            Chk_nurKunde.Text = "nur Vertragspartner des Kunden"
        Else
            Chk_nurKunde.Text = "nur meine Vertragspartner"
        End If

        ' Data is loaded before the grid is set up, because the column setup looks up columns by
        ' name and they exist only once the table is bound.
        Daten_einlesen()

        ' Assigning Checked raises chk_Filter_CheckedChanged whenever the value differs, which
        ' shows or hides the filter strip and writes the setting back.
        chk_Filter.Checked = EinstellungenAnzeigen

        DataGridView_Einrichten()
    End Sub

    Private Sub Daten_einlesen()

        ' Any runtime error in this method is ignored and execution goes on with the next
        ' statement, so a failed load can leave the grid bound to an old or empty table.
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        Dim sSQL As String = ""


        ' In customer mode the join returns one row per contract, so a partner with three
        ' contracts for this customer comes back three times; the ORDER BY on the partner ID keeps
        ' those copies next to each other for the loop below.
        If Chk_nurKunde.Checked = True Then
            sSQL = " SELECT Vertrag.ID as IDVertrag, Vertrag.ID__idKunde, Vertragspartner.ID, Vertragspartner.txt_Firma1, Vertragspartner.txt_Firma2, Vertragspartner.txt_Strasse, Vertragspartner.txt_PLZ, " & _
                                " Vertragspartner.txt_Ort, Vertragspartner.txt_Telefon, Vertragspartner.txt_eMail, Vertragspartner.jn__jnKI, Vertragspartner.jn__jnVersich, Vertragspartner.jn__Auslandsbank " & _
                                " FROM (Vertragspartner INNER JOIN Vertrag ON Vertragspartner.ID = Vertrag.ID__Vertragspartner) " & _
                                " WHERE Vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}} ORDER BY Vertragspartner.ID "
        End If

        ' Without the customer restriction each partner appears once, read straight from the
        ' partner table.
        If Chk_nurKunde.Checked = False Then
            sSQL = " SELECT  ID, txt_Firma1, txt_Firma2, txt_Strasse, txt_PLZ, " & _
                                " txt_Ort, txt_Telefon, txt_eMail, jn__jnKI, jn__jnVersich, jn__Auslandsbank " & _
                                " FROM "
            sSQL += "Vertragspartner "
            sSQL += " ORDER BY ID "
        End If
        oVP.DT_aus_DB_fuellen(sSQL, False)


        ' Removes repeated partners by comparing each row's ID with the previous row's ID. Because
        ' rows are sorted by ID, the sequence A, A, B keeps the first A, deletes the second and
        ' keeps B; this only works while the ORDER BY stays in the query.
        Dim GuidSuchen As Guid
        Dim IDAlt As Guid = Guid.Empty
        For Each r As DataRow In oVP.Get_DT.Rows
            GuidSuchen = CType(r("ID"), Guid)
            If GuidSuchen = IDAlt Then
                r.Delete()
            Else
                IDAlt = CType(r("ID"), Guid)
            End If
        Next

        ' Binding the DataTable makes the grid's currency list a DataView, which the filter
        ' handlers below cast to.
        DGV_VP.DataSource = oVP.Get_DT
        Cursor = Cursors.Default
        On Error GoTo 0
    End Sub

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DGV_VP.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView_Einrichten()

        '------- Layout
        With DGV_VP

            ' Layout is set for a read-only, single-row selection list; row headers are hidden, so
            ' there is no row selector column.
            .RowTemplate.Height = 21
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
            ' Columns generated earlier by the binding stay in place; turning off auto generation
            ' here keeps later rebinds from adding columns again.
            .AutoGenerateColumns = False

            Dim oColumn As DataGridViewColumn
            ' Every column starts hidden, including ID and the bank and insurance flags, and only
            ' the columns configured below are shown.
            For Each oColumn In .Columns
                oColumn.Visible = False
            Next

            ' Columnen

            With .Columns("txt_Firma1")
                .DisplayIndex = 0
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Firma / Name"
            End With

            With .Columns("txt_Firma2")
                .DisplayIndex = 1
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Firma / Vorname"
            End With

            With .Columns("txt_PLZ")
                .DisplayIndex = 2
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "PLZ"
            End With

            With .Columns("txt_Ort")
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Ort"
            End With

            With .Columns("txt_Strasse")
                .DisplayIndex = 4
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Strasse"
            End With

            With .Columns("txt_Telefon")
                .DisplayIndex = 5
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Telefon"
            End With

            With .Columns("txt_eMail")
                ' Fill mode lets the e-mail column take up whatever width remains after the
                ' fixed-width columns.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 6
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "E-Mail"
            End With

            With .Columns("jn__Auslandsbank")
                .DisplayIndex = 7
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "ausl."
            End With

            ' Sorts the visible rows by the first name field A to Z, whatever order the query
            ' returned.
            .Sort(DGV_VP.Columns("txt_Firma1"), System.ComponentModel.ListSortDirection.Ascending)

        End With
    End Sub

    Private Sub DGV_VP_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_VP.CellMouseDown
        ' A right-click selects the row under the pointer so that context-menu actions work on
        ' that row; a click on the header gives row index -1, and the resulting exception is
        ' swallowed.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_VP.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Chk_nurKunde_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_nurKunde.CheckedChanged

        ' In customer mode the delete button, the new button and the new and change context-menu
        ' items are hidden, and they are shown again otherwise; the list is then reloaded for the
        ' new mode.
        If Chk_nurKunde.Checked = True Then
            but_Loeschen.Visible = False
            but_Neu.Visible = False
            NeuAnlegenToolStripMenuItem.Visible = False
            ÄndernToolStripMenuItem.Visible = False
        Else
            but_Loeschen.Visible = True
            but_Neu.Visible = True
            NeuAnlegenToolStripMenuItem.Visible = True
            ÄndernToolStripMenuItem.Visible = True

        End If
        Daten_einlesen()
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton_Filter.ButtonClick
        ' A click on the main part of the split button opens its drop-down as well, so either part
        ' shows the filter choices.
        ToolStripSplitButton_Filter.ShowDropDown()
    End Sub

    Private Sub AlleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleToolStripMenuItem.Click
        ToolStripSplitButton_Filter.Text = " alle   ."
        With DGV_VP
            ' An empty RowFilter removes any filtering and shows all loaded rows.
            DirectCast(DirectCast(BindingContext(.DataSource, .DataMember), CurrencyManager).List, DataView).RowFilter = ""
        End With
    End Sub

    Private Sub BankenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankenToolStripMenuItem.Click
        ToolStripSplitButton_Filter.Text = " Banken "
        With DGV_VP
            ' Keeps only rows whose bank flag is true; the flag column is hidden but can still be
            ' filtered on.
            DirectCast(DirectCast(BindingContext(.DataSource, .DataMember), CurrencyManager).List, DataView).RowFilter = "jn__jnKI=True"
        End With
    End Sub

    Private Sub VersicherungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersicherungenToolStripMenuItem.Click
        ToolStripSplitButton_Filter.Text = " Versicherungen "
        With DGV_VP
            ' Keeps only rows whose insurance flag is true.
            DirectCast(DirectCast(BindingContext(.DataSource, .DataMember), CurrencyManager).List, DataView).RowFilter = "jn__jnVersich=True"
        End With
    End Sub

    Private Sub TSB_Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Adresse_aufrufen(eAenderArt.Aendern)
    End Sub

    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenToolStripMenuItem.Click
        Adresse_aufrufen(eAenderArt.Anzeigen)
    End Sub

    Private Sub but_Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Anzeigen.Click
        Adresse_aufrufen(eAenderArt.Anzeigen)
    End Sub

    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Adresse_aufrufen(eAenderArt.Aendern)
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Adresse_aufrufen(eAenderArt.Aendern)
    End Sub

    Private Sub DGV_VP_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_VP.CellDoubleClick
        ' Row index -1 is the header row, so double-clicking a column header does not open the
        ' dialog.
        If e.RowIndex > -1 Then
            Adresse_aufrufen(eAenderArt.Aendern)
        End If
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Adresse_aufrufen(eAenderArt.Loeschen)
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Adresse_aufrufen(eAenderArt.Loeschen)
    End Sub

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Adresse_aufrufen(eAenderArt.Neu)
    End Sub

    Private Sub NeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuAnlegenToolStripMenuItem.Click
        Adresse_aufrufen(eAenderArt.Neu)
    End Sub

    ''' <summary>
    ''' Shared entry point for all grid actions; only the new mode runs without a selected row.
    ''' </summary>
    Private Sub Adresse_aufrufen(ByVal AenderArt As eAenderArt)

        Dim IDVP As Guid = Guid.Empty

        If AenderArt <> eAenderArt.Neu Then
            ' An empty Guid means no row could be resolved, so the action quietly stops.
            IDVP = oForm.DGV_GewaehlteZeile_ID(DGV_VP)
            If IDVP = Guid.Empty Then Exit Sub
        End If

        If AenderArt = eAenderArt.Loeschen Then
            ' Deleting is refused while contracts still refer to the partner; the message shows
            ' the count, for example 2 contracts.
            Dim AnzVertr As Integer = cVertragspartner.AnzahlVertraegeMitVertragspartner(IDVP)
            If AnzVertr > 0 Then
                MessageBox.Show("Vertragspartner kann nicht gelöscht werden, da noch " & AnzVertr.ToString & " Verträge vorhanden sind.", "Vertragspartner löschen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        Dim Dia As Form_Vertragspartner_Dialog = New Form_Vertragspartner_Dialog
        Dia.Aufruf(IDVP, AenderArt)

        ' Only results other than cancel and view-only trigger a reload, so closing a view dialog
        ' keeps the current filter and selection.
        If Dia.Result <> eAenderArt.Abbruch And Dia.Result <> eAenderArt.Anzeigen Then
            Daten_einlesen()
        End If

        ' The dialog is closed and disposed here, once its Result has been read.
        Dia.Close()
        Dia.Dispose()
    End Sub


    ''' <summary>
    ''' Releases the table object once the form is gone.
    ''' </summary>
    Private Sub Form_Vertragspartner_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Das Formular wurde geschlossen
        oVP = Nothing
    End Sub

    Private Sub chk_Filter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        ' Strip visibility follows the checkbox, and that visibility is saved as the setting that
        ' is read again on the next load.
        ToolStrip_Filter.Visible = chk_Filter.Checked
        EinstellungenAnzeigen = ToolStrip_Filter.Visible
    End Sub

    Private Sub Ueberschrift_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelUEBS.Click, LabelUEBS.Click
        ' The checkbox is toggled here; its change event shows or hides the strip, and the
        ' strip's visibility is stored as the setting.
        chk_Filter.Checked = Not chk_Filter.Checked
        EinstellungenAnzeigen = ToolStrip_Filter.Visible
    End Sub

    Private Sub TSB_Ausblenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Ausblenden.Click
        ' Unchecking goes through chk_Filter_CheckedChanged, which hides the strip and stores
        ' False.
        chk_Filter.Checked = False
    End Sub

    Private Sub but_Repot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Repot.Click
        ' A new helper instance is created for each click, and the report is requested with the
        ' argument 2.
        Dim oCl_V As New Class_Vertragspartner
        oCl_V.Report_Vertragspartner(2)
        oCl_V = Nothing
    End Sub

    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        ' The Excel export also goes through a helper instance created for each click.
        Dim oCl_V As New Class_Vertragspartner
        oCl_V.Excel_Export_Vertragspartner()
        oCl_V = Nothing
    End Sub

End Class
