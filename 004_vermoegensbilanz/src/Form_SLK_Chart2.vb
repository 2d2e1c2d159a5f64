' Shows one person's assets under one of three classifications, as a grouped list and a pie or bar
' chart. Aufruf stores the mode in KlassiArt, builds the list columns, loads data through
' oVV.A_Initialisierung, builds list groups from oVV.DT_GL and items from oVV.DV, then plots DT_GL
' totals. The list, its groups and the chart all read the same oVV tables, so every change of
' filter, person or record goes through a reload that repeats the same steps in the same order.
' Groups must exist before items, because each item finds its group by name. The start flag keeps
' checkbox and combo handlers from reloading while Aufruf sets controls.
Imports DevExpress.XtraCharts.Series
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors

Public Class Form_SLK_Chart2
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds the loaded data: DV feeds the list rows, DT_GL feeds the group headers and the chart
    ''' points. Each A_Initialisierung call replaces both, so the list, groups and chart must be
    ''' rebuilt after every call.
    ''' </summary>
    Dim oVV As New Class_VV_Datenerhebung
    ''' <summary>
    ''' Mode 1, 2 or 3. It picks the A_Initialisierung arguments, the columns, the palette, the
    ''' context menu, the help page and the report letter.
    ''' </summary>
    Dim KlassiArt As Byte = 1
    ''' <summary>
    ''' Stays True until Aufruf has set every control, so the CheckedChanged and
    ''' SelectedIndexChanged handlers that test it do nothing during setup.
    ''' </summary>
    Dim start As Boolean = True
    ''' <summary>
    ''' One tooltip is reused for every "no row selected" hint and is disposed together with the
    ''' form.
    ''' </summary>
    Dim tpHinweis As New ToolTip

    Public Sub New()
        InitializeComponent()

        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub

    ''' <summary>
    ''' KlassiArt must be set before ListViews_einrichten and Einrichten, which both branch on it.
    ''' Setting chk_ohneKZ here runs its handler, but start makes that handler return at once.
    ''' </summary>
    Public Sub Aufruf(ByVal Art As Byte)
        M_Prog.Com_Pers_Fuellen(com_Pers)

        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV

        KlassiArt = Art

        ListViews_einrichten()
        Einrichten()
        Kategorien_inLVGroups_einlesen()
        Daten_einlesen_inListView()

        ' Checking a radio button runs Rad_Balken_CheckedChanged, which calls Charttyp before any
        ' points exist. Diagramm then fills the points and calls Charttyp again.
        If M_Prog.KuchenBalkenDia Then
            Rad_Kuchen.Checked = True
        Else
            Rad_Balken.Checked = True
        End If
        Diagramm()

        Me.Lbl_Name.Text = ""
        Application.DoEvents()
        ' chk_Filter's handler does not test start, so it runs here, shows or hides the filter
        ' panel and stores the setting back.
        Me.chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        start = False
        Me.Show()
    End Sub

    ''' <summary>
    ''' The three modes call A_Initialisierung with the same arguments except the 7th, 8th and 9th.
    ''' Modes 1 and 2 pass False, True and then 3 or 4. Mode 3 passes the depot checkbox state,
    ''' False and 2.
    ''' </summary>
    Private Sub Einrichten()
        Select Case KlassiArt
            Case 1
                chk_WPimDepot.Visible = False
                oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, False, True, 3, 0, True)
                LabelUEBS.Text = "Vermögen - Risikoklassen"
                ChartControl1.PaletteName = "Risikoklassen"

                SplitContainer1.SplitterDistance = 366

                LiV.ContextMenuStrip = ContextMenuStrip1

            Case 2
                chk_WPimDepot.Visible = False
                oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, False, True, 4, 0, True)
                LabelUEBS.Text = "Vermögen - Liquidität / Verfügbarkeit"
                ChartControl1.PaletteName = "Laufzeiten"

                SplitContainer1.SplitterDistance = 366

                LiV.ContextMenuStrip = ContextMenuStrip1
            Case 3
                chk_WPimDepot.Visible = True
                ' This runs only from Aufruf while start is True, so checking the box here does
                ' not run its handler.
                chk_WPimDepot.Checked = True
                oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, chk_WPimDepot.Checked, False, 2, 0, True)

                ' This check reads the DV from the first load. If any row matches, the checkbox is
                ' forced off and disabled, and the data is loaded again with the 7th argument
                ' False.
                If VerwendungszweckDepot() Then
                    chk_WPimDepot.Checked = False
                    chk_WPimDepot.Enabled = False
                    oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, False, False, 2, 0, True)
                Else
                    chk_WPimDepot.Enabled = True
                End If


                LabelUEBS.Text = "Vermögen - Verwendungszweck"
                ChartControl1.PaletteName = "Verwendungszweck"

                ' Mode 3 gets a wider list pane for its three extra columns.
                SplitContainer1.SplitterDistance = 620

                LiV.ContextMenuStrip = ContextMenuStripVerwZweck
                LiV.ShowItemToolTips = True

            Case Else

        End Select
    End Sub

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        AnzeigeImHeader()
    End Sub

    Private Sub Form_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        tpHinweis.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose lon_Art is 702010001 and whose byt_Verwendung is DBNull
    ''' or 0. OrElse tests for DBNull before the value is compared. An empty view returns False.
    ''' </summary>
    Private Function VerwendungszweckDepot() As Boolean
        For i = 0 To oVV.DV.Count - 1
            If oVV.DV(i)("lon_Art") = 702010001 AndAlso ( _
                                    IsDBNull(oVV.DV(i)("byt_Verwendung")) OrElse _
                                    oVV.DV(i)("byt_Verwendung") = 0) Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Only mode 3 shows this box. This handler reloads with the new state directly and does not
    ''' repeat the VerwendungszweckDepot check that Neu_einlesen makes.
    ''' </summary>
    Private Sub chk_WPimDepot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WPimDepot.CheckedChanged
        If start Then Exit Sub
        oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, chk_WPimDepot.Checked, False, 2, 0, True)

        Kategorien_inLVGroups_einlesen()
        Daten_einlesen_inListView()
        Diagramm()

        Hinweis_Filter_Depot(2)
    End Sub

    ''' <summary>
    ''' 1 means the call came from the chk_ohneKZ handler and 2 from the chk_WPimDepot handler.
    ''' Answering Yes unchecks the other box. For example, turning on chk_ohneKZ while the depot box
    ''' is checked and answering Yes unchecks chk_WPimDepot. Its handler then reloads and calls this
    ''' method again, but now both boxes are not checked, so no second dialog appears.
    ''' </summary>
    Private Sub Hinweis_Filter_Depot(ByVal okZ1WPiD2 As Byte)
        Dim Fenstertext As String = ""

        If okZ1WPiD2 = 1 Then
            Fenstertext = "Wertpapiere anzeigen?"
        Else
            Fenstertext = "Filter deaktivieren?"
        End If

        If chk_ohneKZ.Checked And chk_WPimDepot.Checked Then
            If (MessageBox.Show("Der Filter funktioniert nur richtig, wenn die Wertpapiere einzeln angezeigt werden!" & vbNewLine & _
                                "Bitte deaktivieren Sie den Filter" & vbNewLine & _
                                "([x] ohne gekennz. Vermögen/Verbindlichk.)" & vbNewLine & _
                                "oder die Depotanzeige ([x] Wertpapiere im Depot)!" & vbNewLine & vbNewLine & Fenstertext, _
                                "ACHTUNG", _
                         MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes) Then

                If okZ1WPiD2 = 1 Then
                    chk_WPimDepot.Checked = False
                Else
                    chk_ohneKZ.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In mode 3 a double-click opens the purpose menu about 60 pixels left of and 21 pixels above
    ''' the cursor. The other modes open the record editor directly.
    ''' </summary>
    Private Sub LiV_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiV.DoubleClick
        If KlassiArt = 3 Then
            ContextMenuStripVerwZweck.Show(Windows.Forms.Cursor.Position.X - 60, Windows.Forms.Cursor.Position.Y - 21)
        Else
            Aufruf_Vermoegenswert()
        End If
    End Sub

    Private Sub AufrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufrufenToolStripMenuItem.Click, ToolStripMenuItemVermoegen2.Click
        Aufruf_Vermoegenswert()
    End Sub

    ''' <summary>
    ''' The row's Tag holds the record ID that Daten_einlesen_inListView copied from the DV column
    ''' "ID". After any result other than Abbruch, the data is reloaded and the same record is
    ''' selected again.
    ''' </summary>
    Private Sub Aufruf_Vermoegenswert()
        If LiV.SelectedItems.Count = 0 Then
            'neues Tooltip
            tpHinweis.ToolTipTitle = "Sie haben keine Zeile gewählt."
            tpHinweis.ToolTipIcon = ToolTipIcon.Info
            ' The title carries the message; the text is a single space. The tip appears at (20,
            ' 80) relative to LiV and stays for 2000 ms.
            tpHinweis.Show(" ", LiV, 20, 80, 2000)
        Else
            Try
                Dim ID As Guid = LiV.SelectedItems(0).Tag

                Dim ergeb As M_Prog.eAenderArt = M_Prog.Dialogaufruf(M_Prog.eAbsender.Vermoegen, 1, ID, M_Prog.eAenderArt.Aendern)
                If ergeb <> M_Prog.eAenderArt.Abbruch Then
                    Neu_einlesen(True)
                    ZeileSelektieren(ID)
                End If
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_SLK_Chart2 > ok")
            End Try
        End If
    End Sub

    Private Sub VerwendungszeckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerwendungszweckToolStripMenuItem.Click
        AufrufVerwendungszweck()
    End Sub

    ''' <summary>
    ''' Opens the purpose details for the selected record and reads VZ.Result once AufrufDirekt
    ''' returns. The list is reloaded and the record reselected only when the result is not Abbruch.
    ''' </summary>
    Private Sub AufrufVerwendungszweck()
        If LiV.SelectedItems.Count = 0 Then
            'neues Tooltip
            tpHinweis.ToolTipTitle = "Sie haben keine Zeile gewählt."
            tpHinweis.ToolTipIcon = ToolTipIcon.Info
            tpHinweis.Show(" ", LiV, 20, 80, 2000)
        Else
            Try
                Dim ID As Guid = LiV.SelectedItems(0).Tag

                Dim VZ As New Form_VerwZweckDetails
                VZ.AufrufDirekt(ID)

                If VZ.Result <> M_Prog.eAenderArt.Abbruch Then
                    LiV.BeginUpdate()
                    Neu_einlesen(True)
                    ZeileSelektieren(ID)
                    LiV.EndUpdate()

                End If

                VZ.Dispose()
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_SLK_Chart2 > AufrufVerwendungszweck")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' After a new record is created, the data is reloaded without selecting a row, because no ID
    ''' of the new record is available here.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        LiV.Cursor = Cursors.WaitCursor
        Dim ergebnis As M_Prog.eAenderArt = M_Prog.Dialogaufruf_NEUANLAGE(M_Prog.eAbsender.Vermoegen, "")
        If ergebnis <> M_Prog.eAenderArt.Abbruch Then

            LiV.BeginUpdate()
            Neu_einlesen(True)
            LiV.EndUpdate()
        End If
        LiV.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The panel's visibility is stored in M_Prog.EinstellungenAnzeigen, and Aufruf restores it
    ''' from there on the next opening.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked

    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    ''' <summary>
    ''' A click on the header label or the header panel toggles the filter panel.
    ''' </summary>
    Private Sub LabelUEBS_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

#Region "LV"

    ''' <summary>
    ''' Builds one list item per DV row, in DV order. Each item is put into the group whose Name
    ''' equals the row's schluesseltext.
    ''' </summary>
    Private Sub Daten_einlesen_inListView()
        Dim Text As String = ""

        With LiV
            .ShowGroups = True
            .Items.Clear()
            Dim DV As DataView = oVV.DV
            Dim i As Integer

            Try
                .BeginUpdate()
                For i = 0 To DV.Count - 1

                    Dim LiVI As ListViewItem
                    ' Rows with lon_Art 702010001 show their account number after the name.
                    If DV.Item(i)("lon_Art") = 702010001 Then
                        LiVI = New ListViewItem(DV.Item(i)("txt_Bezeichnung").ToString & " " & DV.Item(i)("txt_KontoNr").ToString)
                    Else
                        LiVI = New ListViewItem(DV.Item(i)("txt_Bezeichnung").ToString)
                    End If
                    LiVI.Group = .Groups.Item(DV.Item(i)("schluesseltext").ToString)

                    ' Such rows with a value of 0 get an empty value cell. Any row with a value of
                    ' 0 has its first subitem, the name column, set to gray.
                    If DV.Item(i)("lon_Art") = 702010001 AndAlso DV.Item(i)("wae_WertAktuell") = 0 Then
                        LiVI.SubItems.Add("")
                    Else
                        ' The named VB format "Standard" uses thousands separators and two
                        ' decimals, so 1234.5 shows as 1,234.50 in an English culture.
                        LiVI.SubItems.Add(Format(DV.Item(i)("wae_WertAktuell"), "Standard"))
                    End If
                    If DV.Item(i)("wae_WertAktuell") = 0 Then
                        LiVI.SubItems(0).ForeColor = Color.Gray
                    End If

                    ' The mode 3 cells are added in the same order as the extra columns in
                    ' ListViews_einrichten. A target amount of 12500 shows as 12,500. IsDate is
                    ' also False for DBNull, which leaves the date cell empty.
                    If KlassiArt = 3 Then
                        LiVI.SubItems.Add(DV.Item(i)("txt_VerwendungText").ToString)
                        If IsDBNull(DV.Item(i)("wae_Verw_ZielBetrag")) Then
                            LiVI.SubItems.Add("")
                        Else
                            LiVI.SubItems.Add(Format(DV.Item(i)("wae_Verw_ZielBetrag"), "#,##0"))
                        End If

                        If IsDate(DV.Item(i)("dat_Verw_ZielDatum")) Then
                            LiVI.SubItems.Add(DV.Item(i)("dat_Verw_ZielDatum").ToshortdateString)
                        Else
                            LiVI.SubItems.Add("")
                        End If

                        LiVI.ToolTipText = DV.Item(i)("txt_VerwendungText").ToString
                    End If

                    ' ZeileSelektieren and the edit handlers read this Tag back as a Guid.
                    LiVI.Tag = DV.Item(i)("ID")
                    .Items.Add(LiVI)
                Next
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            Finally
                .EndUpdate()
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Header replaces CRLF with a space for display. Name keeps the raw text, so an item's
    ''' schluesseltext has to match the unaltered Gliederung_Text.
    ''' </summary>
    Private Sub Kategorien_inLVGroups_einlesen()
        Dim LVGr As ListViewGroup

        LiV.Groups.Clear()
        For Each R As DataRow In oVV.DT_GL.Rows
            LVGr = New ListViewGroup()
            LVGr.Header = R("Gliederung_Text").ToString.Replace(vbCrLf, " ")
            LVGr.Name = R("Gliederung_Text")

            LiV.Groups.Add(LVGr)
        Next
    End Sub

    ''' <summary>
    ''' Clear removes the columns as well as the items. Mode 3 narrows the name column from 230 to
    ''' 220 and adds three columns.
    ''' </summary>
    Private Sub ListViews_einrichten()
        With LiV
            .Clear()
            .View = Windows.Forms.View.Details
            .ShowGroups = True
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bezeichnung", IIf(KlassiArt <> 3, 230, 220), HorizontalAlignment.Left)
            .Columns.Add("Wert", 115, HorizontalAlignment.Right)
            If KlassiArt = 3 Then
                .Columns.Add("Verwendungszweck", 120, HorizontalAlignment.Left)
                .Columns.Add("erf. Betrag", 70, HorizontalAlignment.Right)
                .Columns.Add("zum", 75, HorizontalAlignment.Right)
            End If
        End With
    End Sub

    ''' <summary>
    ''' IDs are compared by their string form, and only the first match is selected. The list gets
    ''' focus even when no item matches.
    ''' </summary>
    Public Sub ZeileSelektieren(ByVal ID As Guid)
        For Each LiVI As ListViewItem In LiV.Items
            Dim xID As Guid = LiVI.Tag
            If xID.ToString = ID.ToString Then
                LiVI.Selected = True
                LiVI.Focused = True
                LiVI.EnsureVisible()
                Exit For
            End If
        Next
        LiV.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Only Series(0) is filled. It gets one point per DT_GL row with a non-empty Gliederung_Text,
    ''' with that text as the argument and BetragIst as the value.
    ''' </summary>
    Private Sub Diagramm()

        Dim ser As Series

        ser = Me.ChartControl1.Series(0)

        ser.Points.Clear()

        For Each DRGL As DataRow In oVV.DT_GL.Rows
            If DRGL("Gliederung_Text") <> "" Then
                ser.Points.Add(New DevExpress.XtraCharts.SeriesPoint(DRGL("Gliederung_Text"), DRGL("BetragIst")))
            End If
        Next

        ser.PointOptions.PointView = PointView.ArgumentAndValues
        ser.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        ser.PointOptions.ValueNumericOptions.Precision = 0

        ' The lines above reset the value format to Number. Charttyp must run afterwards so that
        ' each mode gets its own view and point options.
        If Rad_Kuchen.Checked Then
            Charttyp(1)
        End If

        If Rad_Balken.Checked Then
            Charttyp(2)
        End If

        ' The chart fills its panel, and RefreshData redraws it with the new points.
        ChartControl1.Dock = DockStyle.Fill
        ChartControl1.RefreshData()
    End Sub

    ''' <summary>
    ''' Sets the label number format and decimal count of the given series' values.
    ''' </summary>
    Protected Sub SetNumericOptions(ByVal series As Series, ByVal format As DevExpress.XtraCharts.NumericFormat, ByVal precision As Integer)

        series.PointOptions.ValueNumericOptions.Format = format
        series.PointOptions.ValueNumericOptions.Precision = precision

    End Sub

    Private Sub PieChartLabelPosition()
    End Sub

#Region "Neu_einlesen"
    ''' <summary>
    ''' Repeats Einrichten's load for the current mode, then rebuilds the groups, items and chart in
    ''' the same order as Aufruf. Clearing chk_WPimDepot here, with start False, runs its handler,
    ''' which reloads once more.
    ''' </summary>
    Private Sub Neu_einlesen(ByVal DBNeuEinlesen As Boolean)
        If KlassiArt = 1 Then
            oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, False, True, 3, 0, True)
        End If
        If KlassiArt = 2 Then
            oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, False, True, 4, 0, True)
        End If
        If KlassiArt = 3 Then
            oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, chk_WPimDepot.Checked, False, 2, 0, True)

            If VerwendungszweckDepot() Then
                chk_WPimDepot.Checked = False
                chk_WPimDepot.Enabled = False
                oVV.A_Initialisierung(System.Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, False, False, 2, 0, True)
            Else
                chk_WPimDepot.Enabled = True
            End If

        End If
        Kategorien_inLVGroups_einlesen()
        Daten_einlesen_inListView()
        Diagramm()

        ' DoEvents lets the form repaint before the caller continues.
        Application.DoEvents()
    End Sub
#End Region

    ''' <summary>
    ''' The filter state is stored before reloading, and the warning runs after the reload.
    ''' </summary>
    Private Sub chk_ohneKZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneKZ.CheckedChanged
        If start Then Exit Sub
        M_Prog.OhneGekennzVV = chk_ohneKZ.Checked

        Neu_einlesen(False)
        AnzeigeImHeader()

        Hinweis_Filter_Depot(1)
    End Sub

#Region "but_uebs"

    ''' <summary>
    ''' The data is reloaded after the dialog closes, whatever the dialog returned.
    ''' </summary>
    Private Sub but_EinstOhneKZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinstOhneKZ.Click

        Dim UebsNichtMitzaehlen As New Form_Uebersicht_Nicht_Mitzaehlen
        UebsNichtMitzaehlen.ShowDialog()
        UebsNichtMitzaehlen.Dispose()
        Neu_einlesen(False)
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Only the index is stored here. The reload reads the person number from the combo text
    ''' through getPersNr.
    ''' </summary>
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If start Then Exit Sub

        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex

        Neu_einlesen(False)
        AnzeigeImHeader()

    End Sub

#End Region

    ''' <summary>
    ''' Converts the last character of the combo text to a number, so a text ending in 2 gives 2. If
    ''' that character is not a digit, Convert.ToInt16 throws.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property

    ''' <summary>
    ''' Index 0 leaves the name label empty. Any other entry shows the combo text without its last
    ''' character, trimmed. Lbl_ogV is visible whenever the filter is checked.
    ''' </summary>
    Sub AnzeigeImHeader()
        If com_Pers.SelectedIndex = 0 Then
            Me.Lbl_Name.Text = ""
        Else
            Me.Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If

        Me.Lbl_ogV.Visible = chk_ohneKZ.Checked

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. The one being unchecked returns at once, so each
    ''' switch redraws once and stores the choice in M_Prog.KuchenBalkenDia.
    ''' </summary>
    Private Sub Rad_Balken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Kuchen.CheckedChanged, Rad_Balken.CheckedChanged
        If Not (CType(sender, RadioButton).Checked) Then Exit Sub

        Select Case CType(sender, RadioButton).Name.ToLower
            Case "rad_kuchen"
                Charttyp(1)
                M_Prog.KuchenBalkenDia = True
            Case "rad_balken"
                Charttyp(2)
                M_Prog.KuchenBalkenDia = False
        End Select
    End Sub

    ''' <summary>
    ''' typ 2 gives bars and typ 1 gives a pie. ChangeView replaces each series' view, so the
    ''' view-specific options are set after it.
    ''' </summary>
    Private Sub Charttyp(ByVal typ As Byte)
        With ChartControl1
            If typ = 2 Then
                For Each s As Series In .Series
                    s.ChangeView(DevExpress.XtraCharts.ViewType.Bar)
                    s.PointOptions.PointView = DevExpress.XtraCharts.PointView.Values
                    s.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                    s.PointOptions.ValueNumericOptions.Precision = 0

                    s.Label.LineVisible = False
                    ' With ColorEach, each bar takes its own palette color, which is why the
                    ' legend is hidden in bar mode.
                    CType(s.View, SideBySideBarSeriesView).ColorEach = True
                Next
                ' The axis settings need the diagram to be an XYDiagram, and any exception in this
                ' block is discarded. With more than 5 points in a visible series the labels are
                ' slanted. This block only ever checks the box, it never unchecks it.
                Try
                    CType(CType(.Diagram, XYDiagram).AxisX, Axis).Tickmarks.Visible = False
                    CType(CType(.Diagram, XYDiagram).AxisX, Axis).Label.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
                    CType(CType(.Diagram, XYDiagram).AxisY, Axis).MinorCount = 1
                    CType(CType(.Diagram, XYDiagram).AxisY, Axis).NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                    CType(CType(.Diagram, XYDiagram).AxisY, Axis).NumericOptions.Precision = 0

                    For Each sr As Series In .Series
                        If sr.Visible Then
                            If sr.Points.Count > 5 Then
                                chk_LSB_schraeg.Checked = True
                            End If
                        End If
                    Next
                Catch ex As Exception
                End Try
                chk_LSB_schraeg.Visible = True
                .Legend.Visible = False
            End If
            If typ = 1 Then
                For Each s As Series In .Series
                    s.ChangeView(DevExpress.XtraCharts.ViewType.Pie)
                    s.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                    s.PointOptions.ValueNumericOptions.Precision = 0
                    s.Label.LineVisible = True
                    ' RuntimeExploding lets the user pull slices out of the pie at run time.
                    CType(s.View, PieSeriesView).RuntimeExploding = True
                    CType(s.PointOptions, PiePointOptions).PointView = PointView.ArgumentAndValues
                Next
                chk_LSB_schraeg.Visible = False
                .Legend.Visible = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' These casts need an XYDiagram. The checkbox is only visible in bar mode. Checked turns the X
    ''' labels to 30 degrees with antialiasing; unchecked turns them back to 0.
    ''' </summary>
    Private Sub chk_LSB_schraeg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_LSB_schraeg.CheckedChanged
        If chk_LSB_schraeg.Checked Then
            CType(CType(Me.ChartControl1.Diagram, XYDiagram).AxisX, Axis).Label.Angle = 30
            CType(CType(Me.ChartControl1.Diagram, XYDiagram).AxisX, Axis).Label.Antialiasing = True
        Else
            CType(CType(Me.ChartControl1.Diagram, XYDiagram).AxisX, Axis).Label.Angle = 0
            CType(CType(Me.ChartControl1.Diagram, XYDiagram).AxisX, Axis).Label.Antialiasing = False
        End If
    End Sub

    ''' <summary>
    ''' Each mode opens its own page in the help file at M_Prog.HilfePfad.
    ''' </summary>
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Select Case KlassiArt
            Case 3
                Help.ShowHelp(Me, M_Prog.HilfePfad, "verwendungszweck.htm")
            Case 2
                Help.ShowHelp(Me, M_Prog.HilfePfad, "liquiditaet.htm")
            Case 1
                Help.ShowHelp(Me, M_Prog.HilfePfad, "risikoklasse.htm")
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Chart-only collapses Panel1 and list-only collapses Panel2, so the list sits in Panel1 and
    ''' the chart in Panel2.
    ''' </summary>
    Private Sub Rad_ListeChart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_ListeChart.CheckedChanged, Rad_ChartOnly.CheckedChanged, Rad_ListeOnly.CheckedChanged
        If Not (CType(sender, RadioButton).Checked) Then Exit Sub

        If CType(sender, RadioButton).Name.ToLower = "rad_chartonly" Then
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
        End If

        If CType(sender, RadioButton).Name.ToLower = "rad_listeonly" Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = True
        End If

        If CType(sender, RadioButton).Name.ToLower = "rad_listechart" Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = False
        End If

    End Sub

    Private Sub But_Chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Chart.Click
        ' Zoom scales the chart to the printed page before the chart is handed to the preview.
        ChartControl1.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom

        Dim DV As New Class_Druckvorschau(ChartControl1, False, "", "")
        DV.but_ZeigeDruckvorschau()
        DV = Nothing

    End Sub

    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click
        Dim RLV As New Class_RLV
        ' Choose maps KlassiArt 1, 2 and 3 to "r", "l" and "v".
        RLV.Report_SLV_Einzel(2, 1, chk_ohneKZ.Checked, M_Prog.AnzeigeFuerPerson, Choose(KlassiArt, "r", "l", "v"))
    End Sub

    Private Sub But_ReportBalkendiagramme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_ReportBalkendiagramme.Click

    End Sub

    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click

    End Sub

End Class
