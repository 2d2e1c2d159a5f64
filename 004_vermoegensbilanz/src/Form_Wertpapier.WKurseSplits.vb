' Part of the securities form that runs the exchange-rate grid, the split grid and split dialog,
' the embedded document and information tabs, the internet tab and the chart tab. Buttons,
' context-menu entries and double-clicks on the exchange-rate grid all lead to three methods. Each
' of them calls Form_WKurs.Aufruf with a mode, reads its Result and reloads the grid unless that
' Result is Abbruch. Both grid setup methods address columns by name, so the DataSource must
' already hold those columns when they run. The code shares form-level state such as oWertpapier,
' FDoc, FInfo, DTDE, jnDiaErstAufruf and Start. Chart radio buttons dispatch to Chart_* methods,
' which all prepare data, bind it, set up the date axis and refresh in the same order.
Partial Public Class Form_Wertpapier
    Inherits System.Windows.Forms.Form

#Region "globale Variablen"
    ' für allgemeine Dinge

    ' unterscheidende Wertpapierdaten WP_Aktie, WP_Anleihe,...

    ' UserControl auf den einzelnen Tab-Pages

    'Datentabelle für die Events 
#End Region

#Region "DGV WPKurse DataGridView Events"
    ''' <summary>
    ''' Looks up the columns "ID", "dat_Datum", "dbl_Kurs" and "WHRG" by name, so it must run after
    ''' the grid is bound to a table with these names. If a name is absent, Columns() yields no
    ''' column and the matching With block fails.
    ''' </summary>
    Private Sub DGV_WKurse_einrichten()
        With DGV_WKurse                       ' Einstellungen für das Datagridview allgemein
            .RowTemplate.Height = 18
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .ShowCellToolTips = False
            .AllowUserToResizeColumns = False

            ' Every column is hidden first, so only the columns switched back on below are shown
            ' and any further query columns stay invisible.
            For Each col As DataGridViewColumn In .Columns
                col.Visible = False
            Next

            ' die ID
            With .Columns("ID")
                ' The ID column stays hidden but remains in the grid, because WKurs_aendern and
                ' WKursLoeschen read Cells("ID") of the selected row.
                .DisplayIndex = 0
                .Visible = False
                .Width = 10
            End With

            ' Das Valuta-Datum
            With .Columns("dat_Datum")
                .DisplayIndex = 1
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Datum"
                ' The date is the only column the user can sort by clicking its header; price and
                ' currency are fixed to NotSortable.
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With

            ' Kurs
            With .Columns("dbl_Kurs")
                .DisplayIndex = 2
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Always four decimal places, with at least one digit before the point, so 1.08
                ' appears as 1.0800.
                .DefaultCellStyle.Format = "##0.0000"
                .HeaderText = "Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' WKurs
            With .Columns("WHRG")
                .DisplayIndex = 3
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Whrg"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                ' Fill gives this last visible column whatever width the grid has left after the
                ' two 70-pixel columns.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

        End With
    End Sub

    ''' <summary>
    ''' A right-click selects the row under the pointer before the context menu opens, so its change
    ''' and delete entries act on that row via SelectedRows(0). A right-click on a header has
    ''' RowIndex -1, and the resulting exception from Rows(-1) is swallowed by the empty Catch.
    ''' </summary>
    Private Sub DGV_wKurse_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_WKurse.CellMouseDown
        'Hier wird die Zeile markiert und das Kontextmenü eingeblendet
        If e.Button = MouseButtons.Right Then
            Try
                DGV_WKurse.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub DGV_wKurse_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_WKurse.CellDoubleClick
        If e.RowIndex > -1 Then
            ' es kann auch die doppelte Headerzeile dabei sein. die wollen wir nicht!
            WKurs_aendern()
        End If

    End Sub

    ''' <summary>
    ''' The context-menu entries and the buttons below all call the same three methods, so they
    ''' behave the same whichever is used.
    ''' </summary>
    Private Sub TSMI_WKurs_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_WKurs_Aendern.Click
        WKurs_aendern()
    End Sub

    Private Sub TSMI_WKurs_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_WKurs_Neu.Click
        WKurs_Neu()
    End Sub

    Private Sub TSMI_WKurs_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_WKurs_Loeschen.Click
        WKursLoeschen()
    End Sub

    Private Sub but_WKursNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WKursNeu.Click
        WKurs_Neu()
    End Sub

    Private Sub but_WKursAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WKursAendern.Click
        WKurs_aendern()
    End Sub

    Private Sub but_WKursLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WKursLoeschen.Click
        WKursLoeschen()
    End Sub

    ''' <summary>
    ''' lngID stays at its default 0, because a new rate needs no existing row. The dialog gets the
    ''' security's currency number and currency abbreviation, so the new rate belongs to that
    ''' currency.
    ''' </summary>
    Private Sub WKurs_Neu()
        Dim fWKurs As New Form_WKurs
        Dim lngID As Long

        fWKurs.Aufruf(lngID, eAenderArt.Neu, _
                CInt(oWertpapier.oWP.wahrung), _
                oWertpapier.oWP.waehrungskuerzel)

        ' The grid is reloaded for any result except Abbruch. The cursor is reset to Default in
        ' both cases, even when it was never set to the wait cursor.
        If fWKurs.Result <> eAenderArt.Abbruch Then
            Me.Cursor = Cursors.WaitCursor
            Daten_laden_WKurse()
        End If
        Me.Cursor = Cursors.Default

        ' Result has already been read at this point; only then is the dialog closed and disposed.
        fWKurs.Close()
        fWKurs.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the same dialog in Aendern mode for the ID of the single selected row. Without a
    ''' selection, the user only gets a message and no dialog opens.
    ''' </summary>
    Private Sub WKurs_aendern()
        Dim lngID As Long
        Dim fWKurs As Form_WKurs

        If DGV_WKurse.SelectedRows.Count > 0 Then
            lngID = CLng(DGV_WKurse.SelectedRows(0).Cells("ID").Value)

            fWKurs = New Form_WKurs
            fWKurs.Aufruf(lngID, eAenderArt.Aendern, _
                    CInt(oWertpapier.oWP.wahrung), _
                    oWertpapier.oWP.waehrungskuerzel)

            If fWKurs.Result <> eAenderArt.Abbruch Then
                Me.Cursor = Cursors.WaitCursor
                Daten_laden_WKurse()
            End If
            Me.Cursor = Cursors.Default

            fWKurs.Close()
            fWKurs.Dispose()
        Else
            MessageBox.Show("Markieren Sie eine Zeile!", "Fehler", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' This form does not delete anything itself. It passes eAenderArt.Loeschen with the row's ID
    ''' to Form_WKurs and reloads the grid unless the dialog returns Abbruch.
    ''' </summary>
    Private Sub WKursLoeschen()
        Dim lngID As Long
        Dim fWKurs As Form_WKurs

        If DGV_WKurse.SelectedRows.Count > 0 Then
            lngID = CLng(DGV_WKurse.SelectedRows(0).Cells("ID").Value)

            fWKurs = New Form_WKurs
            fWKurs.Aufruf(lngID, eAenderArt.Loeschen, _
                    CInt(oWertpapier.oWP.wahrung), _
                    oWertpapier.oWP.waehrungskuerzel)

            If fWKurs.Result <> eAenderArt.Abbruch Then
                Me.Cursor = Cursors.WaitCursor
                Daten_laden_WKurse()
            End If
            Me.Cursor = Cursors.Default

            fWKurs.Close()
            fWKurs.Dispose()
        Else
            MessageBox.Show("Markieren Sie eine Zeile!", "Fehler", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Imports recent rates for this security's currency only, with the abbreviation upper-cased
    ''' and the grid passed along. The return value is read inverted: False leads to the reload and
    ''' the success message, True to the failure message.
    ''' </summary>
    Private Sub but_HistWKursimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_HistWKursimport.Click
        Dim oDevisen As New Class_Waehrungskurse

        If Not oDevisen.WKurseDerLetzten90Tage(oWertpapier.oWP.waehrungskuerzel.ToUpper, DGV_WKurse) Then
            Call Daten_laden_WKurse()
            MessageBox.Show("Die Kurse der letzten 90 Tage wurden aktualisiert.", "Devisenkurse aktualisieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Die Kurse konnten nicht aktualisiert werden.", "Devisenkurse aktualisieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Only the local reference is released; the object gets no explicit clean-up call here.
        oDevisen = Nothing
    End Sub
#End Region

#Region "DGV Split DataGridView Events"
    ''' <summary>
    ''' Loads the splits of the current security (ID_WP) by joining Splits to WP. The GUID goes into
    ''' the SQL as a {Guid {...}} literal built from ID_WP.ToString. The result replaces the
    ''' DataSource of DGV_Splits, and the selection is cleared so that no row appears preselected.
    ''' </summary>
    Private Sub Daten_laden_Splits()
        Dim oDT_Class As New Class_DBTabelle("Splits", oDB.Conn)
        Dim strSQL As String

        strSQL = "SELECT " & _
                        "WP.txt_Bezeichnung, " & _
                        "Splits.ID, " & _
                        "Splits.dat_Datum, " & _
                        "Splits.byt_V1, " & _
                        "Splits.byt_V2" & _
                " FROM (Splits " & _
                    "INNER JOIN WP ON Splits.ID__IDWP = WP.ID) WHERE WP.ID = {Guid {" & ID_WP.ToString & "}}"

        ' Als Tabelle an das Data-Grid anbinden
        oDT_Class.DT_aus_DB_fuellen(strSQL, False)
        ' DGV_Splits_einrichten depends on the column names of this query, namely dat_Datum,
        ' byt_V1 and byt_V2.
        DGV_Splits.DataSource = oDT_Class.Get_DT
        DGV_Splits.ClearSelection()
    End Sub

    ''' <summary>
    ''' Hides all split columns and shows only the date, byt_V1 and byt_V2. The two value columns
    ''' have empty headers and centred cells, and ID and txt_Bezeichnung stay invisible.
    ''' </summary>
    Private Sub DGV_Splits_einrichten()
        With DGV_Splits                       ' Einstellungen für das Datagridview allgemein
            .RowTemplate.Height = 18
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeColumns = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .ShowCellToolTips = False
            .AllowUserToResizeColumns = False

            For Each col As DataGridViewColumn In .Columns
                col.Visible = False
            Next

            ' Das Valuta-Datum
            With .Columns("dat_Datum")
                .DisplayIndex = 1
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                ' The date column fills the remaining width, while byt_V1 and byt_V2 keep 50
                ' pixels each.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' Kurs
            With .Columns("byt_V1")
                .DisplayIndex = 2
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' Kurs
            With .Columns("byt_V2")
                .DisplayIndex = 3
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' Leeren der Markierung
            DGV_Splits.ClearSelection()
        End With
    End Sub

#End Region

#Region "But Split Events"

    ''' <summary>
    ''' After the split dialog returns OK, everything a split affects is reloaded: buy/sell and
    ''' income lists, prices, exchange rates, the split list and three stored values. Any other
    ''' result changes nothing, and the dialog is closed in both cases.
    ''' </summary>
    Private Sub but_Split_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Split.Click
        Dim fSplit As New Form_Split

        fSplit.Aufruf(oWertpapier.oWP.Bezeichnung, oWertpapier.oWP.ID)

        If fSplit.Get_Result = eAenderArt.OK Then
            ' Die globalen Tabellen für Kauf Verkauf und Ertrag neu laden
            oWertpapier.Daten_laden_KV_Liste()
            oWertpapier.Daten_laden_Ertraege_Liste()

            ' Die Kurse und Waehrungskurse neu Laden
            Call Daten_laden_Kurse()
            ' Exchange rates are reloaded only when a currency is set; a wahrung of 0 also
            ' disables the currency chart in TabPageChart_Enter.
            If oWertpapier.oWP.wahrung > 0 Then Call Daten_laden_WKurse()

            ' Die Splitsreihe neu laden
            Call Daten_laden_Splits()

            ' Die Wertpapierdaten rüberschreiben. Nur die wirklich vom Split betroffenen Tabs laden
            Dim strSQL As String
            Dim objResult As Object
            ' Each of the three values is taken from the database only when the scalar is numeric.
            ' A null or missing result leaves the text box, its Tag and the in-memory object
            ' unchanged.
            strSQL = "SELECT wae_Ertrag from WP WHERE ID={Guid {" & oWertpapier.oWP.ID.ToString & "}}"
            objResult = Class_DBCmd.DB_Scalar(strSQL, oDB.Conn)
            If IsNumeric(objResult) Then
                ' FormatNumber with -1 digits uses the regional default for decimals. Tag keeps
                ' the unformatted Double next to the formatted text.
                fWPDaten.txtwDividende.Text = FormatNumber(objResult, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                fWPDaten.txtwDividende.Tag = CDbl(objResult)
                oWertpapier.oWP.Ertrag = CDbl(objResult)
            End If

            'Detaildaten 
            strSQL = "SELECT dbl_StopPKurs from DetailWertpapier WHERE ID={Guid {" & oWertpapier.oDetail.ID.ToString & "}}"
            objResult = Class_DBCmd.DB_Scalar(strSQL, oDB.Conn)
            If IsNumeric(objResult) Then
                txtwStopPKurs.Text = FormatNumber(objResult, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtwStopPKurs.Tag = CDbl(objResult)
                oWertpapier.oDetail.StopPKurs = CDbl(objResult)
            End If

            strSQL = "SELECT dbl_StopMKurs from DetailWertpapier WHERE ID={Guid {" & oWertpapier.oDetail.ID.ToString & "}}"
            objResult = Class_DBCmd.DB_Scalar(strSQL, oDB.Conn)
            If IsNumeric(objResult) Then
                txtwStopMKurs.Text = FormatNumber(objResult, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtwStopMKurs.Tag = CDbl(objResult)
                oWertpapier.oDetail.StopMKurs = CDbl(objResult)
            End If


        End If

        fSplit.Close()
        fSplit.Dispose()
    End Sub

#End Region

#Region "TabPages Enter/Leave Events"
    Private Sub TabPageDokumente_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' A new record without an ID gets a fresh Guid on its first visit, so in Neu mode the
        ' documents dialog never receives an empty ID. In other modes an empty ID is reported as
        ' an error and the tab stays empty.
        If ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu Then ID_Vertrag = Guid.NewGuid

        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If

        ' virtuellen Dokumente-Dialog erzeugen und ins Panel setzen
        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
        End With
        TabPageDokumente.Controls.Add(FDoc)
        FDoc.BringToFront()
        FDoc.Show()
        ' Activate gives the focus back to this form after the embedded child form has been shown.
        Me.Activate()

    End Sub
    Private Sub TabPageDokumente_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' If Enter left early, FDoc is Nothing and Close throws; the empty Catch swallows this, so
        ' leaving the tab never shows an error.
        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter

        ' Maps security types 1 to 4 to the FormNr used to look up the web address. Any other
        ' bWPArt leaves FormNr at its previous value.
        Select Case bWPArt
            Case 1
                FormNr = 14
            Case 2
                FormNr = 18
            Case 3
                FormNr = 13
            Case 4
                FormNr = 19
        End Select

        ' Unlike the documents tab, FInfo is created only once and is not removed on leaving, so
        ' later visits reuse the page that is already loaded.
        If FInfo Is Nothing Then
            Try
                ' If this constructor throws, the error goes to Class_Fehler and FInfo stays
                ' Nothing, so the next Enter tries again.
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                End With
                TabPageInformationen.Controls.Add(FInfo)
                FInfo.BringToFront()
                FInfo.Show()
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If

    End Sub

#End Region

#Region "Hilfe Events"

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Every security type opens the same help page, aktie.htm, from the help file at
        ' HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "aktie.htm")
    End Sub

#End Region

#Region "Internet"
    ''' <summary>
    ''' Builds the address from the template in fWPDaten.Txt_UrlWPInfo by swapping placeholders for
    ''' the security's identifiers. The embedded WebBrowser1 only shows a status page, and a
    ''' non-empty address is opened in the default browser.
    ''' </summary>
    Private Sub TabPageInternet_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageInternet.Enter
        Dim lIntHandle As Integer

        Try
            ' Die Inet-Addrese holen aus dem kontroll als Text
            ' Txt_UrlWPInfo wurde oben schon geladen
            Dim strIntAdr As String = fWPDaten.Txt_UrlWPInfo.Text.Trim

            ' Ersetzung der Platzhalter in der Internetadresse
            strIntAdr = strIntAdr.Replace("#isin#", oWertpapier.oWP.ISIN)
            strIntAdr = strIntAdr.Replace("#kennnr#", oWertpapier.oWP.KennNr)
            ' The symbol numbers do not match the field numbers: #symbol3# takes WPKZ1, #symbol1#
            ' takes WPKZ2 and #symbol2# takes WPKZ3.
            strIntAdr = strIntAdr.Replace("#symbol3#", oWertpapier.oWP.WPKZ1)
            strIntAdr = strIntAdr.Replace("#symbol1#", oWertpapier.oWP.WPKZ2)
            strIntAdr = strIntAdr.Replace("#symbol2#", oWertpapier.oWP.WPKZ3)


            ' An address that is empty after trimming only produces the notice page and starts no
            ' browser.
            If Trim(strIntAdr) = "" Then
                WebBrowser1.DocumentText = "<html><head><title>Startseite</title></head><body text=""#000000"" bgcolor=""#FFFFFF"">" & _
                    "<br><br><br><br><br>" & _
                    "<font face=""Arial"" size=""2""><center>" & "Keine Internetadresse gespeichert in den Wertpapierdaten" & "</center></font>" & _
                    "</body></html>"
                ' DoEvents lets WebBrowser1 render the notice before the method continues.
                System.Windows.Forms.Application.DoEvents()
            Else
                WebBrowser1.DocumentText = "<html><head><title>Startseite</title></head><body text=""#000000"" bgcolor=""#FFFFFF"">" & _
                    "<br><br><br><br><br>" & _
                    "<font face=""Arial"" size=""2""><center>" & "Internetseite wird jetzt in Ihrem Standardbrowser geladen!" & "</center></font>" & _
                    "</body></html>"
                System.Windows.Forms.Application.DoEvents()

                Try
                    Dim oProc As System.Diagnostics.Process = Class_InternetInfo.AmDesktopOeffnen(strIntAdr)
                    lIntHandle = CInt(oProc.MainWindowHandle)
                    ' Puts the browser window on top without moving or resizing it. FLAGS holds
                    ' SWP_NOMOVE and SWP_NOSIZE, so the zero position and size are ignored. Any
                    ' failure from the start or the handle lookup ends in the message below.
                    SetWindowPos(lIntHandle, HWND_TOPMOST, 0, 0, 0, 0, FLAGS)
                Catch ex As Exception
                    MessageBox.Show("Falsche Internetadresse oder kein Browser installiert.", "Aufruf nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Catch ex As Exception
            ' Mache nichts. Laufzeittechnisch wird der Tab aufgerufen
        End Try

        ' The border is set to Sizable after every visit to this tab, even when an error above was
        ' swallowed.
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
    End Sub

#End Region

#Region "Kursimport all"
    ''' <summary>
    ''' Imports rates for all currencies by passing an empty abbreviation and no grid. It uses the
    ''' same inverted return convention as but_HistWKursimport_Click, and the wait form is ended in
    ''' both branches before the message box.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Ladehinweis Formular starten
        Dim frmWarten As New Form_warten("Kurse werden importiert", False)
        frmWarten.Show()

        Dim oDevisen As New Class_Waehrungskurse


        If Not oDevisen.WKurseDerLetzten90Tage("", Nothing) Then
            Call Daten_laden_WKurse()
            frmWarten.Ende()
            MessageBox.Show("Alle Kurse der letzten 90 Tage wurden aktualisiert.", "Devisenkurse aktualisieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'Ladehinweis entfernen
            frmWarten.Ende()
            MessageBox.Show("Alle Kurse konnten nicht aktualisiert werden.", "Devisenkurse aktualisieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        oDevisen = Nothing
    End Sub

#End Region

#Region "TabPages Chart Events "

    Private Sub TabPageChart_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageChart.Enter
        ' For security type 4 the price, value and G/V charts are disabled; at the end of this
        ' method the piece-count chart is checked instead.
        If bWPArt = 4 Then
            rad_ChartKurse.Enabled = False
            rad_ChartWert.Enabled = False
            rad_Chart_GV.Enabled = False
        End If

        ' The Y axis always includes zero, so every chart type starts its scale at the zero line.
        DirectCast(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.Range.AlwaysShowZeroLevel = True

        ' Waehrung nur aktivieren wenn eine Währung hinterlegt ist
        If oWertpapier.oWP.wahrung = 0 Then rad_ChartWaehrung.Enabled = False

        ' der Chart aktiviert und kann erstellt werden.
        If rad_ChartKurse.Checked Then Chart_Kurs()
        If Rad_ChartStueck.Checked Then Chart_Stueck()
        If rad_ChartWaehrung.Checked Then Chart_Waehrung()
        If rad_ChartWert.Checked Then Chart_Wert()
        If rad_Chart_GV.Checked Then Chart_GV()


        ' nur beim ersten Aufruf von Chart die Spin-Event Tabelle einrichten
        Dim strDelimeter As String = ""
        ' jnDiaErstAufruf lets DTDE be created only once. Later visits keep the same table and its
        ' rows.
        If jnDiaErstAufruf Then
            jnDiaErstAufruf = False

            DTDE = New DataTable
            With DTDE
                .Columns.Add("dat_Datum", GetType(Date))
                .Columns.Add("Stueck", GetType(Double))
                .Columns.Add("Kurs", GetType(Double))
                .Columns.Add("WKurs", GetType(Double))
                .Columns.Add("KuProXNW", GetType(Integer))
                .Columns.Add("Gesamt", GetType(Double))
                .Columns.Add("Cash", GetType(Double))
                .Columns.Add("CashSaldo", GetType(Double))
                .Columns.Add("GesamtmC", GetType(Double))
                .Columns.Add("Art", GetType(Byte))
                .Columns.Add("Loe", GetType(Byte))
            End With
        End If

        If bWPArt = 4 Then
            ' If this changes the check state, it raises rad_Charts_CheckedChanged, which draws
            ' the piece-count chart unless Start is set.
            Rad_ChartStueck.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Shared by all five chart radio buttons. Start suppresses drawing during initialisation, and
    ''' because the button losing its check also raises the event, each switch draws exactly one
    ''' chart.
    ''' </summary>
    Private Sub rad_Charts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ChartKurse.CheckedChanged, rad_ChartWaehrung.CheckedChanged, rad_ChartWert.CheckedChanged, rad_Chart_GV.CheckedChanged, Rad_ChartStueck.CheckedChanged
        Dim strTypeActiv As String

        If Start Then Exit Sub
        If Not CType(sender, RadioButton).Checked Then Exit Sub

        ' Welchen Chart brauchen wir?
        strTypeActiv = CType(sender, RadioButton).Name

        ' der aktivierte Chart aktiviert und kann erstellt werden.
        If strTypeActiv = "rad_ChartKurse" Then
            Chart_Kurs()
        ElseIf strTypeActiv = "rad_ChartWaehrung" Then
            Chart_Waehrung()
        ElseIf strTypeActiv = "rad_ChartWert" Then
            Chart_Wert()
        ElseIf strTypeActiv = "rad_Chart_GV" Then
            Chart_GV()
        ElseIf strTypeActiv = "Rad_ChartStueck" Then
            Chart_Stueck()
        End If
        ChartControl1.Refresh()

    End Sub

    ''' <summary>
    ''' Only the price chart shows the chart-type panel and the sales checkbox, and it applies that
    ''' checkbox's current state. All other charts hide both and force Umsatzanzeige(False).
    ''' </summary>
    Private Sub Chart_Kurs()
        Me.Cursor = Cursors.WaitCursor
        PanelChartTyp.Visible = True
        chk_UmsatzAnzeige.Visible = True
        Call Umsatzanzeige(chk_UmsatzAnzeige.Checked)
        chk_2Series.Visible = False
        KursChart_DiagrammAnDTanbinden()
        Call x_Datumsachse_einrichten()
        ChartControl1.RefreshData()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The piece-count chart first prepares its data and then binds it. The price and currency
    ''' charts bind without a preparation step.
    ''' </summary>
    Private Sub Chart_Stueck()
        Me.Cursor = Cursors.WaitCursor
        PanelChartTyp.Visible = False
        chk_UmsatzAnzeige.Visible = False
        Umsatzanzeige(False)
        chk_2Series.Visible = False
        StueckChart_DatenAufbereiten()
        StueckChart_DiagrammAnDTanbinden()
        x_Datumsachse_einrichten()
        ChartControl1.RefreshData()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Chart_Waehrung()
        Me.Cursor = Cursors.WaitCursor
        PanelChartTyp.Visible = False
        chk_UmsatzAnzeige.Visible = False
        Umsatzanzeige(False)
        chk_2Series.Visible = False
        WaehrungsChart_DiagrammAnDTanbinden()
        x_Datumsachse_einrichten()
        ChartControl1.RefreshData()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Value and G/V charts share WertChart_DatenAufbereiten and differ only in their binding and
    ''' in the caption of chk_2Series. That checkbox is reset to unchecked each time, so the second
    ''' series always starts hidden.
    ''' </summary>
    Private Sub Chart_Wert()
        Me.Cursor = Cursors.WaitCursor
        PanelChartTyp.Visible = False
        chk_UmsatzAnzeige.Visible = False
        Umsatzanzeige(False)
        With chk_2Series
            .Checked = False
            .Text = "+ G/V-Entw."
            .Visible = True
        End With
        WertChart_DatenAufbereiten()
        WertChart_DiagrammAnDTanbinden()
        x_Datumsachse_einrichten()
        ChartControl1.RefreshData()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The label "+ Wertentw." offers the value curve as the second series on top of the G/V curve,
    ''' the opposite of Chart_Wert.
    ''' </summary>
    Private Sub Chart_GV()
        Me.Cursor = Cursors.WaitCursor
        PanelChartTyp.Visible = False
        chk_UmsatzAnzeige.Visible = False
        Umsatzanzeige(False)
        With chk_2Series
            .Checked = False
            .Text = "+ Wertentw."
            .Visible = True
        End With
        WertChart_DatenAufbereiten()
        GV_Chart_DiagrammAnDTanbinden()
        x_Datumsachse_einrichten()
        ChartControl1.RefreshData()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
