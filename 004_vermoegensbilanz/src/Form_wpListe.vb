''' <summary>
''' Shows all securities in a read-only, multi-select grid bound to oWP.DV_Wertpapiere and laid out
''' by DataGridView_einrichten, with a filter panel whose visibility follows chk_Filter and is
''' stored in M_Prog.EinstellungenAnzeigen. Double-click or the menu opens the detail form for the
''' selected row; afterwards the data is reloaded, the grid is rebound and laid out again, and the
''' edited row is selected again. Two menu actions first let the user pick a template in
''' Form_KursAktuVorlage, which fills sURL, TextVorKurs and DezKomma. They then write these values
''' into every selected row with an SQL UPDATE and reload the grid when at least one row changed.
''' </summary>
Public Class Form_WPListe
    ''' <summary>
    ''' Data source of the grid. The detail path replaces it with a new instance, while the two
    ''' update paths reload it in place through Daten_Laden.
    ''' </summary>
    Private oWP As New Class_Wertpapiere
    ''' <summary>
    ''' Set by VorlageWaehlen or VorlageWaehlen_WPInfo and read by the matching menu handler
    ''' immediately after the dialog returns True.
    ''' </summary>
    Private sURL As String
    Private TextVorKurs As String
    Private DezKomma As Boolean


    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        ' Row 0 is only touched when rows exist, because Rows(0) on an empty grid throws.
        If DGV.RowCount > 0 Then
            DGV.Rows(0).Selected = False
        End If

    End Sub

    ''' <summary>
    ''' Dem Grid die WPs zuweisen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_WPListe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding must come before DataGridView_einrichten, which looks columns up by field name;
        ' those columns only exist once the data source has generated them.
        DGV.DataSource = oWP.DV_Wertpapiere
        DataGridView_einrichten()

        'Filterfeld aktivieren je nach Einstellung
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen

    End Sub


    Private Sub Form_WPListe_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown runs after Load, so any row the grid selected while binding is deselected before
        ' the user sees it.
        DGV.ClearSelection()
    End Sub

    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        ' Stores the state so the next Load restores the same panel visibility.
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        ' Unchecking routes through chk_Filter_CheckedChanged, which hides the panel and saves the
        ' setting.
        chk_Filter.Checked = False 'schließen
    End Sub

    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        ' Clicking anywhere on the header label or panel toggles the filter panel.
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    ''' <summary>
    ''' Ändern des Titles
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AnzeigeImHeader()
    End Sub

#Region "Datagridview"
    ''' <summary>
    ''' Datagridview einrichten
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataGridView_einrichten()
        ' Each column is fetched by its data view field name; a name the view lacks gives Nothing,
        ' and its With block then throws.
        With DGV
            .RowTemplate.Height = 21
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
            .MultiSelect = True

            ' Switched off once the columns exist. The reload paths switch it back on before
            ' rebinding.
            .AutoGenerateColumns = False

            With .Columns("ID")
                .Visible = False
            End With

            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 1
                .Visible = True
                .Width = 180
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Wertpapierbezeichnung"
                ' Keeps the name visible while scrolling horizontally across the two 700-pixel URL
                ' columns.
                .Frozen = True
            End With

            With .Columns("txt_ISIN")
                .DisplayIndex = 2
                .Visible = True
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "ISIN"
            End With

            With .Columns("txt_KennNr")
                .DisplayIndex = 3
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "KennNr"
            End With


            With .Columns("txt_WPArt")
                .DisplayIndex = 4
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Art"
            End With

            With .Columns("lon_WPArt1")
                .Visible = False
            End With

            With .Columns("txt_WPKZ1")
                .DisplayIndex = 5
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "KZ"
            End With

            With .Columns("dat_Kursdatum")
                .DisplayIndex = 6
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Kursdatum"
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With


            With .Columns("dbl_aktKurs")
                .DisplayIndex = 7
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Kurs"
                ' Standard numeric format with group separators and two decimals in the current
                ' culture, e.g. 1234.5 shows as 1.234,50 under German settings.
                .DefaultCellStyle.Format = "n"
            End With

            With .Columns("txt_waehrungskuerzel")
                .DisplayIndex = 8
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Währg"
            End With

            With .Columns("dbl_waehrungskurs")
                .DisplayIndex = 9
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Devisenkurs"
                ' Always four decimals, e.g. 1.1 shows as 1.1000 with the culture's decimal
                ' separator.
                .DefaultCellStyle.Format = "#0.0000"
            End With

            With .Columns("txt_KursAktu1")
                .DisplayIndex = 10
                .Visible = True
                .Width = 700
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Shows the first 255 characters of the stored "URL|text before price|flag" string
                ' written by the price-update menu action.
                .HeaderText = "URL: WP-Kursseite | Text vor Kurs"
            End With


            With .Columns("txt_UrlWPInfo")
                .DisplayIndex = 11
                .Visible = True
                .Width = 700
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "URL: WP-Info"
            End With

            ' Sorting at the end of every layout pass means each reload also comes back sorted by
            ' name.
            .Sort(.Columns("txt_Bezeichnung"), System.ComponentModel.ListSortDirection.Ascending)
        End With

    End Sub

    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        'Rechtsklick: Zeile mit markieren, ansonsten werden keine Buttons aktiv geschaltet
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Selecting the row on right-click makes the context menu actions work on the row
            ' under the mouse. On a header, RowIndex is -1, Rows(-1) throws, and the empty Catch
            ' ignores that case.
            Try
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DGV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseDown

    End Sub

#End Region

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 means the header was double-clicked, which opens nothing.
        If e.RowIndex > -1 Then
            WPDetails_aufrufen()
        End If

    End Sub

    Private Sub KundenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KundenToolStripMenuItem.Click
        WPKunden_aufrufen()
    End Sub

    ''' <summary>
    ''' Kundenliste zu diesem Wertpapier öffnen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WPKunden_aufrufen()
        Dim ID As Guid = Guid.Empty
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Guid.Empty is treated as "no row chosen", and nothing is opened then.
        ID = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If ID <> Guid.Empty Then
            Dim anzeige As New Form_ListeDGVAnzeige
            ' The title uses the first selected row, which on multi-select may differ from the row
            ' the ID came from.
            anzeige.Text = "Kunden, die das Wertpapier besitzen: " & DGV.SelectedRows(0).Cells("txt_Bezeichnung").Value.ToString
            anzeige.Aufruf_WP_Kunden(ID)
            anzeige.Dispose()
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub WertpapierdetailsAnzeigenÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WertpapierdetailsAnzeigenÄndernToolStripMenuItem.Click
        WPDetails_aufrufen()
    End Sub

    ''' <summary>
    ''' Wertpapierdetails aufrufen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WPDetails_aufrufen()
        Dim ID As Guid = Guid.Empty
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ID = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If ID <> Guid.Empty Then
            ' The security type comes from the hidden lon_WPArt1 column. Values up to 3 open the
            ' detail form, while e.g. 4 only shows the message.
            Dim wpArt1 As Integer = DGV.SelectedRows(0).Cells("lon_WPArt1").Value
            If wpArt1 > 3 Then
                MessageBox.Show("Diese Wertpapierart kann hier nicht angezeigt werden." & vbNewLine & _
                                "Bitte rufen Sie die Wertpapierdaten aus dem Vermögen auf.", _
                                "Wertpapierdetails anzeigen", MessageBoxButtons.OK)
            Else
                Dim anzeige As New Form_WPDatenContainer
                anzeige.Aufruf(ID)
                anzeige.Dispose()

                'WP neu laden und neu anzeigen
                oWP = New Class_Wertpapiere
                ' Mono drops the columns on a new data source and makes them anew only with AutoGenerateColumns.
                DGV.AutoGenerateColumns = True
                ' Rebinding to the new instance's view replaces the whole grid content, so the
                ' layout and selection have to be rebuilt below.
                DGV.DataSource = oWP.DV_Wertpapiere
                DataGridView_einrichten()
                DGV.ClearSelection()
                'aktuelle Zeile wieder markieren und nach unten blättern, damit die Markierung sichtbar wird
                For Each zeile As DataGridViewRow In DGV.Rows
                    ' Looks for the row with the edited ID after the reload, scrolls it to the top
                    ' and selects it. If the ID is gone, nothing is selected.
                    If CType(zeile.Cells("ID").Value, Guid) = ID Then
                        DGV.FirstDisplayedScrollingRowIndex = zeile.Index
                        zeile.Selected = True
                        Exit For
                    End If
                Next
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub KursaktualiserungAedernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KursaktualiserungAedernToolStripMenuItem.Click
        Dim SQL As String
        Dim txt1 As String
        Dim txt2 As String
        Dim txtWP As String
        Dim SzpID As Integer = 0


        ' Stops without changes when the dialog was cancelled or the template could not be read.
        If Not VorlageWaehlen() Then Exit Sub

        For Each zeile As DataGridViewRow In DGV.SelectedRows
            ' Builds the stored string from the template: URL, text before the price and 1 for
            ' decimal comma or 0 for decimal point, separated by "|".
            txtWP = Trim(sURL) & "|" & Trim(TextVorKurs) & "|" & IIf(DezKomma, "1", "0")
            ' The string is split over two fields of 255 characters. A 300-character string puts
            ' characters 1–255 in txt1 and 256–300 in txt2, and anything beyond 510 is dropped.
            txt1 = Strings.Left(txtWP, 255)
            If txtWP.Length > 255 Then
                txt2 = Mid(txtWP, 256, 255)
            Else
                txt2 = ""
            End If

            ' Single quotes are doubled so the text stays inside the SQL string literal.
            ' byt_ArtKursAktu is set to 1 together with the two text parts, and the row ID is
            ' embedded in the {Guid {...}} literal form.
            SQL = "UPDATE WP SET byt_ArtKursAktu=1, " & _
            "txt_KursAktu1='" & txt1.Replace("'", "''") & "', " & _
            "txt_KursAktu2='" & txt2.Replace("'", "''") & "' " & _
            " WHERE ID={Guid {" & zeile.Cells("ID").Value.ToString & "}}"
            ' The values returned for each row are summed and reported as the number of changed
            ' securities.
            SzpID += Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn)
        Next

        ' The grid is only reloaded and rebound when the sum is above zero, while the message
        ' below also appears for 0.
        If SzpID > 0 Then
            oWP.Daten_Laden()
            ' as after the details: Mono makes the columns anew, which are then laid out again
            DGV.AutoGenerateColumns = True
            DGV.DataSource = oWP.DV_Wertpapiere
            DataGridView_einrichten()
        End If
        MessageBox.Show(SzpID.ToString & " Wertpapiere geändert", "Kursaktualisierung geändert", _
                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    ''' <summary>
    ''' Eine vorkonfigurierte Urlvorlage wählen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function VorlageWaehlen() As Boolean
        Dim erg As Boolean = False
        ' The "textvorkurs" argument opens the template dialog in its price-update mode. Only the
        ' OK result reads the chosen row.
        Dim oUrlVorlagen As New Form_KursAktuVorlage("textvorkurs")
        oUrlVorlagen.ShowDialog()
        If oUrlVorlagen.Result = M_Prog.eAenderArt.OK Then
            Try
                ' With no selected template row, SelectedRows(0) throws, the error is reported
                ' through Class_Fehler, and the function returns False.
                Dim zeile As DataGridViewRow = oUrlVorlagen.DGV.SelectedRows(0)
                ' The URL is built by appending txt_Importverzeichnis to txt_Url.
                sURL = zeile.Cells("txt_Url").Value.ToString & zeile.Cells("txt_Importverzeichnis").Value.ToString
                TextVorKurs = zeile.Cells("txt_Feldzuordnung").Value.ToString
                ' A DBNull value here throws and ends in the Catch. Fields assigned before that
                ' keep their new values, but the False result stops the caller from using them.
                If zeile.Cells("jn__DecimalKomma").Value = True Then
                    DezKomma = True
                Else
                    DezKomma = False
                End If

                zeile = Nothing
                erg = True
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_wpliste > Fehler bei Vorlagenauswahl")
                erg = False
            End Try
        End If

        ' The dialog is closed and disposed in every outcome, after its selected row has already
        ' been read.
        oUrlVorlagen.Close()
        oUrlVorlagen.Dispose()

        Return erg
    End Function

    Private Sub URLWPInfoAendernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles URLWPInfoAendernToolStripMenuItem.Click
        Dim SQL As String
        Dim txtWP As String
        Dim SzpID As Integer = 0


        If Not VorlageWaehlen_WPInfo() Then Exit Sub

        For Each zeile As DataGridViewRow In DGV.SelectedRows
            txtWP = Trim(sURL)
            ' Only the info URL is written; byt_ArtKursAktu and the price-update fields stay
            ' untouched. Quotes are doubled as in the price-update action.
            SQL = " UPDATE WP SET txt_UrlWPInfo='" & txtWP.Replace("'", "''") & "' " & _
            " WHERE ID={Guid {" & zeile.Cells("ID").Value.ToString & "}}"
            SzpID += Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn)
        Next

        If SzpID > 0 Then
            oWP.Daten_Laden()
            ' as after the details: Mono makes the columns anew, which are then laid out again
            DGV.AutoGenerateColumns = True
            DGV.DataSource = oWP.DV_Wertpapiere
            DataGridView_einrichten()
        End If
        MessageBox.Show(SzpID.ToString & " Wertpapiere geändert", "URL WP-Info", _
                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    ''' <summary>
    ''' Eine vorkonfigurierte Urlvorlage für die WP-Info wählen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function VorlageWaehlen_WPInfo() As Boolean
        ' The "wpinfo" argument opens the template dialog in its info-URL mode, and only txt_Url
        ' is taken from the chosen row.
        Dim oUrlVorlagen As New Form_KursAktuVorlage("wpinfo")
        Dim erg As Boolean = False
        oUrlVorlagen.ShowDialog()
        If oUrlVorlagen.Result = M_Prog.eAenderArt.OK Then
            Try
                Dim zeile As DataGridViewRow = oUrlVorlagen.DGV.SelectedRows(0)
                sURL = zeile.Cells("txt_Url").Value.ToString
                zeile = Nothing
                erg = True
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Fehler bei WP-Info-URL Vorlagenauswahl")
                erg = False
            End Try
        End If

        oUrlVorlagen.Close()
        oUrlVorlagen.Dispose()

        Return erg
    End Function

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help file at M_Prog.HilfePfad at the topic for this list.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "wpliste.htm")
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
    End Sub

    Private Sub but_CsvListeSpk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_CsvListeSpk.Click
        ' Delegates the export to the current oWP instance, so it uses the data as last loaded or
        ' reloaded.
        oWP.Importdatei_Spk_erstellen()
    End Sub
End Class
