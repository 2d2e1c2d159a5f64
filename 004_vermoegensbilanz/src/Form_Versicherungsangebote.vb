''' <summary>
''' Lists insurance offers joined with their contract partner in a grid, filtered by insurer and
''' insurance type, and works in one of two modes. Aufruf_aus_Einstellungen opens it non-modally for
''' editing. Aufruf_zur_Auswahl opens it modally so the caller can pick one offer, which it reads
''' afterwards from gewaehlteID and Result. Both entry points first fill the combos (ListenLaden),
''' then load and bind the table (Daten_einlesen), then shape the columns (DGV_Einrichten). Filtern
''' narrows the bound DataView from the combo values. Editing actions go through VAngebot_aufrufen,
''' which repeats the load, shape and filter steps whenever the dialog reports a change.
''' </summary>
Public Class Form_Versicherungsangebote
#Region "neue Code Version"
    ''' <summary>
    ''' Mode flag: 1 means selection (set by Aufruf_zur_Auswahl), 2 means editing (set by
    ''' Aufruf_aus_Einstellungen). Double-click and the context menu branch on it.
    ''' </summary>
    Dim B_1Auswahl_2Bearbeitung As Byte
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Stays True until the entry point has bound and set up the grid. The combo and check box
    ''' handlers skip Filtern while it is True, because filling the combos and presetting the check
    ''' boxes raises their events before the grid has a table.
    ''' </summary>
    Dim start As Boolean = True
    ''' <summary>
    ''' Taken from the caller in selection mode and mirrored into the two check boxes.
    ''' </summary>
    Dim Hauptversicherung As Boolean
    Dim oT As Class_DBTabelle

    ''' <summary>
    ''' Read by the caller after the modal dialog returns. It stays Guid.Empty unless but_Wahl found
    ''' a selected row.
    ''' </summary>
    Public gewaehlteID As Guid = Guid.Empty
    ''' <summary>
    ''' Starts as Abbruch and becomes OK only through but_Wahl, so closing the dialog any other way
    ''' reports a cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    ''' <summary>
    ''' Editing mode: shows the form non-modally and hides the pick and close buttons. Filtern is
    ''' not called here, so all offers stay visible until a combo or check box changes.
    ''' </summary>
    Public Sub Aufruf_aus_Einstellungen()
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        PanelUEBS.Visible = True
        but_Wahl.Visible = False
        but_schliessen.Visible = False

        B_1Auswahl_2Bearbeitung = 2

        ListenLaden()

        Daten_einlesen()

        DGV_Einrichten()
        start = False

        Me.Show()

    End Sub
    ''' <summary>
    ''' Selection mode: a non-empty idVP1 or a non-zero lonVersArt1 presets that combo and locks it
    ''' together with its "all" button, while Empty or 0 leaves it free. The combos must be filled
    ''' before their Tag is applied, and the data must be bound before Filtern runs. ShowDialog
    ''' blocks until but_Wahl or but_schliessen hides the form.
    ''' </summary>
    Public Sub Aufruf_zur_Auswahl(ByVal idVP1 As System.Guid, ByVal lonVersArt1 As Long, ByVal Hauptversicherung1 As Boolean)
        B_1Auswahl_2Bearbeitung = 1
        Hauptversicherung = Hauptversicherung1
        chk_Hauptabsicherungen.Checked = Hauptversicherung
        chk_Zusatzabsicherung.Checked = Not Hauptversicherung
        With Me
            .but_Aendern.Visible = False
            .but_Anzeigen.Visible = True
            .but_Loeschen.Visible = False
            .but_Neu.Visible = False
            .chk_Hauptabsicherungen.Enabled = False
            .chk_Zusatzabsicherung.Enabled = False
        End With
        ListenLaden()
        If Not idVP1 = Guid.Empty Then
            ComgVersicherungsgesellschaft.Tag = idVP1
            oForm.TagToSTE()
            ComgVersicherungsgesellschaft.Enabled = False
            but_alleVersGes.Enabled = False
        End If
        If Not lonVersArt1 = 0 Then
            ComiVersicherungsart.Tag = lonVersArt1
            Class_Fenster.TagToSTE_Comi(ComiVersicherungsart)
            ComiVersicherungsart.Enabled = False
            but_alleVersArt.Enabled = False
        End If

        Daten_einlesen()
        Filtern()
        DGV_Einrichten()
        start = False
        Me.ShowDialog()
    End Sub
    Private Sub ListenLaden()
        ComboFuellen_Versicherungsarten(ComiVersicherungsart)
        ' Only partners flagged as insurers are offered, sorted by company name.
        Service.ComboFuellen_GuidSchluessel(ComgVersicherungsgesellschaft, True, "txt_Firma1", "ID", "Vertragspartner", "WHERE jn__jnVersich=true ORDER BY txt_Firma1")
    End Sub
    ''' <summary>
    ''' Fills the combo with entries whose number, read as text, starts with 6. For example, 6100
    ''' matches and 7100 does not. An empty entry with value 0 goes first and is selected, so the
    ''' combo starts with empty text and Filtern adds no type condition. Numbers beyond the Int32
    ''' range fail in CInt and end in the Catch branch.
    ''' </summary>
    Private Sub ComboFuellen_Versicherungsarten(ByVal com As System.Windows.Forms.ComboBox)

        Dim oCom As OleDb.OleDbCommand
        Dim oRead As OleDb.OleDbDataReader
        Dim strSQL As String

        strSQL = "SELECT lon_VNr, txt_VBezeichnung FROM VNr WHERE CStr(lon_VNr) like '6%' ORDER BY lon_VNr"

        oCom = New OleDb.OleDbCommand(strSQL, oDB.Conn)
        oRead = Nothing

        ' Cleared before binding, so a repeated fill starts from an empty list.
        com.Items.Clear()
        Try
            Dim myList As New ArrayList
            myList.Add(New cSSI("", "", 0))
            oDB.Conn.Open()
            oRead = oCom.ExecuteReader
            While oRead.Read
                If Not oRead.IsDBNull(0) Then
                    myList.Add(New cSSI(CStr(oRead("txt_VBezeichnung")), "", CInt(Convert.ToInt64(oRead("lon_VNr")))))
                Else
                    ' A row with a null number still adds an empty entry with value 0.
                    myList.Add(New cSSI("", "", 0))
                End If

            End While

            ' The connection is closed before binding, so the combo events raised by the binding
            ' run with it closed.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

            com.DataSource = myList
            com.DisplayMember = "Text1"
            com.ValueMember = "iZahl"

            If com.Items.Count > 0 Then com.SelectedIndex = 0

        Catch ex As Exception
            vermoegensbilanz.Class_Fehler.Fehler(ex, "Service > ListeInComboLaden")
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

        ' The reader is closed after the Try, so it is also closed when the Catch branch ran.
        If Not oRead Is Nothing Then oRead.Close()

    End Sub
    ''' <summary>
    ''' Reloads every offer whose partner exists (the INNER JOIN drops the others) into a new
    ''' Class_DBTabelle and rebinds the grid. Because the columns are generated anew, DGV_Einrichten
    ''' must run afterwards, and Filtern must run too if a filter is wanted.
    ''' </summary>
    Private Sub Daten_einlesen()

        Dim strSQL As String

        strSQL = "SELECT Vertragspartner.txt_Firma1, Versicherungsangebote.ID, txt_Beschreibung, txt_Tarif, wae_Versicherungssumme, " & _
                 " wae_Beitrag_jaehrl, jn__jnVSunbegrenzt, lon_VSdynamik, txt_Selbstbeteiligung, txt_intervall, lon_VersArt, " & _
                 "id__idVertragspartner " & _
                 " FROM (Versicherungsangebote INNER JOIN Vertragspartner ON Versicherungsangebote.ID__idVertragspartner = Vertragspartner.ID)"

        oT = New Class_DBTabelle("Versicherungsangebote", oDB.Conn)
        oT.DT_aus_DB_fuellen(strSQL, False)
        ' Mono's grid binds anew when its window is made, dropping the columns set up afterwards, so
        ' the window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        ' Mono's grid makes columns for a new table only with AutoGenerateColumns (DGV_Einrichten
        ' turns it off), so they are made anew.
        DGV.AutoGenerateColumns = True
        DGV.DataSource = oT.Get_DT

    End Sub
    ''' <summary>
    ''' Sorts rows by insurance type, hides every column, then shows eight of them in a fixed order
    ''' with width, alignment and format. The column names must match the names selected in
    ''' Daten_einlesen.
    ''' </summary>
    Private Sub DGV_Einrichten()
        With DGV
            .RowTemplate.Height = 22
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .MultiSelect = False
            ' Turned off once the columns exist. Daten_einlesen turns it on again before each
            ' rebind.
            .AutoGenerateColumns = False
            .Sort(.Columns("lon_VersArt"), System.ComponentModel.ListSortDirection.Ascending)

            '*** Alle Spalten auf invisible stellen
            Dim c As DataGridViewColumn
            ' Hiding everything first keeps ID, lon_VersArt and the partner ID hidden, while they
            ' remain in the table for the filter and the row lookup.
            For Each c In .Columns : c.Visible = False : Next

            '*** Versicherungsgesellschaft
            With .Columns("txt_Firma1")
                .DisplayIndex = 0
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Versichungsges."
            End With

            '*** Absicherung
            With .Columns("txt_Beschreibung")
                .DisplayIndex = 1
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Absicherung"
                ' Fill lets this column take the width the fixed columns leave over.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            '*** Tarif
            With .Columns("txt_Tarif")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Tarif"
            End With

            '*** Versicherungssumme
            With .Columns("wae_Versicherungssumme")
                .DisplayIndex = 3
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "n" groups thousands and shows two decimals by culture: 1500000 becomes
                ' 1.500.000,00 under de-DE.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Vers.Su"
            End With

            '*** unbegrenzt
            With .Columns("jn__jnVSunbegrenzt")
                .DisplayIndex = 4
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "ubg"
            End With

            '*** Dynamik
            With .Columns("lon_VSdynamik")
                .DisplayIndex = 5
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "VSdyn%"
                .DefaultCellStyle.Format = "n"
            End With

            '*** Selbstbeteiligung
            With .Columns("txt_Selbstbeteiligung")
                .DisplayIndex = 6
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Selbstbetlg."
            End With

            '*** Intervall
            With .Columns("txt_Intervall")
                .DisplayIndex = 7
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Intervall Lstg"
            End With

            '*** Beitrag jährlich
            With .Columns("wae_Beitrag_jaehrl")
                .DisplayIndex = 8
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Beitrag jhrl."
            End With

        End With

    End Sub
    ''' <summary>
    ''' A right click first selects the row under the pointer, so context menu actions work on that
    ''' row. A click on the header gives RowIndex -1, and the resulting exception is swallowed.
    ''' </summary>
    Private Sub DGV_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Try
                Me.DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try


        End If

    End Sub
    ''' <summary>
    ''' Both combos share this handler.
    ''' </summary>
    Private Sub ComGVersicherungsgesellschaft_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComiVersicherungsart.SelectedIndexChanged, ComgVersicherungsgesellschaft.SelectedIndexChanged

        If Not start Then Filtern()

    End Sub
    Private Sub chk_Hauptabsicherung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Zusatzabsicherung.CheckedChanged, chk_Hauptabsicherungen.CheckedChanged

        If Not start Then Filtern()

    End Sub
    ''' <summary>
    ''' Builds a DataColumn expression from the non-empty combos. With an insurer and type 6100 this
    ''' gives "ID__idVertragspartner IN (CONVERT('{guid}','System.Guid')) AND lon_VersArt=6100".
    ''' With both combos empty the filter is empty and all rows show.
    ''' </summary>
    Private Sub Filtern()

        Dim Filter As String = ""

        If Not ComgVersicherungsgesellschaft.Text = "" Then

            ' CONVERT turns the text literal into a Guid so it can be compared with the Guid
            ' column.
            Filter &= "ID__idVertragspartner IN " & _
                      " (CONVERT('{" & CType(ComgVersicherungsgesellschaft.SelectedValue, Guid).ToString & "}','System.Guid')) "

        End If
        If Not ComiVersicherungsart.Text = "" Then
            If Not Filter = "" Then

                Filter &= " AND "

            End If


            Filter &= "lon_VersArt=" & ComiVersicherungsart.SelectedValue.ToString


        End If
        ' The list behind a bound DataTable is its DataView, so setting RowFilter there filters
        ' the grid without reloading.
        CType(CType(Me.BindingContext.Item(DGV.DataSource, DGV.DataMember), CurrencyManager).List, DataView).RowFilter = Filter
    End Sub
    ''' <summary>
    ''' Clearing the text means Filtern adds no type condition the next time it runs. Any exception
    ''' is swallowed.
    ''' </summary>
    Private Sub but_alleVersArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_alleVersArt.Click
        Try
            ComiVersicherungsart.Text = ""
        Catch ex As Exception

        End Try

    End Sub
    Private Sub but_alleVersGes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_alleVersGes.Click
        Try
            ComgVersicherungsgesellschaft.Text = ""
        Catch ex As Exception

        End Try

    End Sub
    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        VAngebot_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub
    Private Sub but_Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Anzeigen.Click
        VAngebot_aufrufen(M_Prog.eAenderArt.Anzeigen)
    End Sub
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        VAngebot_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        VAngebot_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub
    ''' <summary>
    ''' Header double-clicks give RowIndex -1 and are ignored. In editing mode a double-click opens
    ''' the change dialog. In selection mode it acts like the pick button.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If B_1Auswahl_2Bearbeitung = 2 Then
            If e.RowIndex > -1 Then VAngebot_aufrufen(M_Prog.eAenderArt.Aendern)

        End If
        If B_1Auswahl_2Bearbeitung = 1 Then
            If e.RowIndex > -1 Then but_Wahl.PerformClick()
        End If

    End Sub
    Private Sub NeuToolStripMenuItemDGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItemDGV.Click

        If B_1Auswahl_2Bearbeitung = 1 Then
            MessageBox.Show("Im Auswahlmodus ist Neuanlage nicht möglich", "")
        Else
            VAngebot_aufrufen(M_Prog.eAenderArt.Neu)
        End If
    End Sub
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        If B_1Auswahl_2Bearbeitung = 1 Then
            MessageBox.Show("Im Auswahlmodus ist Löschen nicht möglich", "")
        Else
            VAngebot_aufrufen(M_Prog.eAenderArt.Loeschen)
        End If
    End Sub
    ''' <summary>
    ''' In selection mode the change entry only opens the offer for viewing.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        If B_1Auswahl_2Bearbeitung = 1 Then
            VAngebot_aufrufen(M_Prog.eAenderArt.Anzeigen)
        Else
            VAngebot_aufrufen(M_Prog.eAenderArt.Aendern)
        End If

    End Sub

    ''' <summary>
    ''' Every action except Neu needs a selected row's ID. Without one the method returns and
    ''' restores the cursor. Unless the dialog reports Abbruch, the grid is reloaded, reshaped and
    ''' refiltered in that order, because reloading regenerates columns and replaces the DataView
    ''' that carried the filter.
    ''' </summary>
    Private Sub VAngebot_aufrufen(ByVal AenderArt As M_Prog.eAenderArt)
        Dim MyGuid As System.Guid = Guid.Empty
        DGV.Cursor = Cursors.WaitCursor
        If Not AenderArt = M_Prog.eAenderArt.Neu Then
            MyGuid = oForm.DGV_GewaehlteZeile_ID(DGV)
            If MyGuid = Guid.Empty Then
                DGV.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        Dim VADialog As New Form_VersAngDialog
        VADialog.Aufruf(AenderArt, MyGuid)
        If Not VADialog.GetResult = M_Prog.eAenderArt.Abbruch Then
            Daten_einlesen()
            DGV_Einrichten()
            Filtern()
        End If
        VADialog.Dispose()
        DGV.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' With no selected row the form stays open. Hide ends the ShowDialog in Aufruf_zur_Auswahl,
    ''' after which the caller reads gewaehlteID and Result.
    ''' </summary>
    Private Sub but_Wahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Wahl.Click

        gewaehlteID = oForm.DGV_GewaehlteZeile_ID(DGV)
        If gewaehlteID = Guid.Empty Then
            Exit Sub
        End If
        Result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Resets Result to Abbruch, so an earlier pick is reported as cancelled.
    ''' </summary>
    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Result = M_Prog.eAenderArt.Abbruch

        Me.Hide()

    End Sub

#End Region

End Class
