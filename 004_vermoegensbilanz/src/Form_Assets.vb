' Shows a person's holdings grouped by one of two classification schemes, both as a grouped
' ListView and as a DevExpress chart built from the same table, oA.dtAS. Aufruf must run first: it
' fills the person combo, prepares the table, loads the rows, builds the list groups, fills list
' and chart, and only then shows the form. The Shown event then opens a separate list of holdings
' that have no class assigned. KlassiArt selects the group names, the loading method and the chart
' branch, so switching scheme rebuilds all three in that order. Later changes to the checkbox, the
' person or the scheme reload through Neu_einlesen or the scheme handler and redraw at the detail
' level currently checked.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts

Public Class Form_Assets
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Stays True until the end of Aufruf. The chk_ohneKZ and com_Pers handlers return at once
    ''' while it is set, so the values Aufruf assigns to those controls do not start a second
    ''' reload.
    ''' </summary>
    Private start As Boolean = True
    Private oA As New Class_Assets
    ''' <summary>
    ''' Only 1 and 2 are ever assigned. The value decides which group set
    ''' Kategorien_inLVGroups_einlesen builds, whether Daten_START or Daten_START_2 loads the data,
    ''' and which branch of KuchenDiagramm runs.
    ''' </summary>
    Private KlassiArt As Byte = 1
    ''' <summary>
    ''' Filled once in Aufruf and read in Form_Shown, so Aufruf must run before the form is shown.
    ''' Later reloads do not refresh it.
    ''' </summary>
    Private DTFehler As DataTable
   
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        With PanelUEBS
            ' Runs once in the constructor, after InitializeComponent has created the header panel
            ' that the gradient is applied to.
            Call M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        End With


    End Sub

#Region "Startfunktionen"
    ''' <summary>
    ''' The order is needed: getPersNr reads com_Pers.Text, so the combo is filled first; columns
    ''' exist before items; groups exist before items are assigned to them; and Me.Show comes last,
    ''' so Shown fires only after the data is in place.
    ''' </summary>
    Public Sub Aufruf()
        Call M_Prog.Com_Pers_Fuellen(com_Pers)
        ' If this changes the checkbox, its handler fires but returns immediately, because start
        ' is still True.
        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV
        Call ListViews_einrichten()
        Call oA.TabelleAnlegen(KlassiArt)
        DTFehler = oA.TestAufNichtErfasst01(chk_ohneKZ.Checked, getPersNr)
        If KlassiArt = 1 Then
            ' The third argument is True here and when the checkbox or the excluded-items dialog
            ' triggers a reload. It is False on a person or scheme switch.
            Call oA.Daten_START(chk_ohneKZ.Checked, getPersNr, True)
        ElseIf KlassiArt = 2 Then
            Call oA.Daten_START_2(chk_ohneKZ.Checked, getPersNr, True)
        End If
        ' Groups must exist before the list fill, because each item looks up its group by the text
        ' in txt_Kategorie. A name with no matching group yields Nothing, and that item is shown
        ' outside every group.
        Call Kategorien_inLVGroups_einlesen()

        Lbl_Name.Text = ""
        Call Daten_einlesen_inListView()

        ' Checking one of these radios fires Rad_Balken_CheckedChanged, which applies the view
        ' before any points exist. KuchenDiagramm then fills the points and applies the view
        ' again.
        If M_Prog.KuchenBalkenDia = True Then Rad_Kuchen.Checked = True Else Rad_Balken.Checked = True
        ' Detail level 2 is drawn here whichever of RadioButton1 to RadioButton3 is checked at
        ' this point.
        Call KuchenDiagramm(2)
       
        Application.DoEvents()
        ' chk_Filter_CheckedChanged has no start check, so if this changes the value, the filter
        ' panel is shown or hidden and the setting is written back straight away.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        start = False
        Me.Show()
    End Sub

    ''' <summary>
    ''' Fires after Me.Show in Aufruf, so the list of unassigned holdings opens on top of the
    ''' already filled form.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call AnzeigeImHeader()

        Call NichtErfassteAssets_anzeigen()

    End Sub
#End Region

    ''' <summary>
    ''' Returns without opening a window when DTFehler has no rows. The window is shown modeless,
    ''' which lets the user keep it open while editing the holdings, as its label text says.
    ''' </summary>
    Private Sub NichtErfassteAssets_anzeigen()
        If DTFehler.Rows.Count = 0 Then Exit Sub
        Dim Liste1 As New Form_ListeAnzeigen
        With Liste1
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            .Height = 380
            .Width = 670
            .ShowInTaskbar = True
            .Text = "Liste der Anlagen mit nicht erfassten Assetklassenzuordnungen"
            .Label_oben.Text = "Bei diesen Geldanlagen wurden noch keine Assetklassenzuordnungen erfasst. Sie werden in der Auswertung nicht berücksichtigt." & vbNewLine & "Bitte rufen Sie die einzelne Anlage auf und erfassen Sie die Assetklassenzuordnung. Wertpapiere rufen Sie bitte über 'Einstellungen > Wertpapiere >' auf. Dieses Fenster kann hierfür geöffnet bleiben."
            .Label_oben.BackColor = System.Drawing.Color.Cornsilk
        End With
        ' The grid takes its columns from DTFehler, which must contain the five column names used
        ' below. If one is missing, Columns(name) returns Nothing and the following property set
        ' fails.
        ' Mono's grid binds anew when its window is made, dropping the columns set up below (with
        ' AutoGenerateColumns off: all of them), so the window is made first.
        Dim Fenster As IntPtr = Liste1.DGV.Handle
        With Liste1.DGV
            .DataSource = DTFehler
            .RowTemplate.Height = 21
            .GridColor = SystemColors.Control
            .BackgroundColor = SystemColors.Control
            .StandardTab = True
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
            .AutoGenerateColumns = False

            Dim co As DataGridViewColumn
            ' Every column bound from DTFehler is hidden first, so only the five columns
            ' configured below appear.
            For Each co In .Columns
                co.Visible = False
            Next

            co = .Columns("txt_Bezeichnung")
            ' Fill makes this column take the width left over by the four fixed-width columns.
            co.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            co.DisplayIndex = 0
            co.Visible = True
            co.Width = 250
            co.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            co.HeaderText = "Bezeichnung"
            co = Nothing

            co = .Columns("wae_Wertaktuell")
            co.DisplayIndex = 1
            co.Visible = True
            co.Width = 100
            co.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The "n" format shows the amount with group separators and the culture's default
            ' decimal places.
            co.DefaultCellStyle.Format = "n"
            co.HeaderText = "Betrag"
            co = Nothing

            co = .Columns("txt_Vertragsnummer")
            co.DisplayIndex = 2
            co.Visible = True
            co.Width = 120
            co.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            co.HeaderText = "Vertragsnummer"
            co = Nothing

            co = .Columns("txt_Firma1")
            co.DisplayIndex = 3
            co.Visible = True
            co.Width = 200
            co.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            co.HeaderText = "Vertragspartner"
            co = Nothing

            co = .Columns("Inhaber")
            co.DisplayIndex = 4
            co.Visible = True
            co.Width = 50
            co.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The custom format "#" shows whole numbers without decimals, and a value of 0 shows
            ' as an empty cell.
            co.DefaultCellStyle.Format = "#"
            co.HeaderText = "Inhaber"
            co = Nothing

        End With
        Call Liste1.Show()
        ' DoEvents lets the window finish showing, so that ClearSelection afterwards removes the
        ' first-row highlight the grid sets when it binds.
        Application.DoEvents()
        Liste1.DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Creates one item per row of oA.dtAS, in row order, with the columns name, value and share.
    ''' For example, a share of 0.253 in "#0.0 %" shows as 25.3 %, with the decimal sign following
    ''' the culture.
    ''' </summary>
    Private Sub Daten_einlesen_inListView()
        Dim lvi As ListViewItem
        Dim txt As String = ""
        With LiV
            .ShowGroups = True
            .Items.Clear()
            Try
                .BeginUpdate()
                For i As Integer = 0 To oA.dtAS.Rows.Count - 1

                    lvi = New ListViewItem(oA.dtAS.Rows(i).Item("txt_Bezeichnung").ToString)
                    lvi.Group = .Groups(oA.dtAS.Rows(i).Item("txt_Kategorie").ToString)
                    lvi.SubItems.Add(Format(oA.dtAS.Rows(i).Item("wae_WertAktuell"), "Standard"))
                    lvi.SubItems.Add(Format(oA.dtAS.Rows(i).Item("dbl_Prozent"), "#0.0 %"))
                    ' The first subitem is the name column, so a holding with a value of 0 has its
                    ' name drawn in grey.
                    If oA.dtAS.Rows(i).Item("wae_WertAktuell") = 0 Then lvi.SubItems(0).ForeColor = Color.Gray
                    .Items.Add(lvi)
                Next
            Catch ex As Exception
                Call Class_Fehler.Fehler(ex)
            Finally
                .EndUpdate()
            End Try
        End With
    End Sub


    ''' <summary>
    ''' Each group's Name equals its Header and must match txt_Kategorie exactly, because the list
    ''' fill looks groups up by that text. The leading digit is also what KuchenDiagramm uses to sum
    ''' the categories.
    ''' </summary>
    Private Sub Kategorien_inLVGroups_einlesen()
        LiV.Groups.Clear()
        If KlassiArt = 1 Then
            Dim LVG As ListViewGroup

            LVG = New ListViewGroup()
            LVG.Header = "1 Geldwerte"
            LVG.Name = "1 Geldwerte"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "2 Produktivkapital"
            LVG.Name = "2 Produktivkapital"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "3 Rohstoffe"
            LVG.Name = "3 Rohstoffe"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "4 Edelmetalle, Kunst"
            LVG.Name = "4 Edelmetalle, Kunst"
            LiV.Groups.Add(LVG)
        End If

        ' The second scheme has a fifth group numbered 9. The first scheme has only digits 1 to 4.
        If KlassiArt = 2 Then
            Dim LVG As ListViewGroup

            LVG = New ListViewGroup()
            LVG.Header = "1 Liquidität und Wertpapiere"
            LVG.Name = "1 Liquidität und Wertpapiere"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "2 Immobilien"
            LVG.Name = "2 Immobilien"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "3 Beteiligungen"
            LVG.Name = "3 Beteiligungen"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "4 Sonstige Vermögenswerte"
            LVG.Name = "4 Sonstige Vermögenswerte"
            LiV.Groups.Add(LVG)

            LVG = New ListViewGroup()
            LVG.Header = "9 Verbindlichkeiten"
            LVG.Name = "9 Verbindlichkeiten"
            LiV.Groups.Add(LVG)

        End If


    End Sub

    ''' <summary>
    ''' Clear removes all items and columns, so calling this again does not add the three columns a
    ''' second time.
    ''' </summary>
    Private Sub ListViews_einrichten()
        With LiV
            .Clear()
            .View = View.Details
            .ShowGroups = True
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bezeichnung", 200, HorizontalAlignment.Left)
            .Columns.Add("Wert", 115, HorizontalAlignment.Right)
            .Columns.Add("Anteil", 60, HorizontalAlignment.Right)
        End With
    End Sub

    ''' <summary>
    ''' The stored setting is read back by Aufruf the next time the form opens.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        Call AnzeigeImHeader()
       
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    ''' <summary>
    ''' Both the close picture and a click on the header only toggle chk_Filter, so its handler does
    ''' all of the panel and settings work.
    ''' </summary>
    Private Sub PictureBox_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    ''' <summary>
    ''' Works only on series 0 and clears its points first, so each call replaces the chart. Detail
    ''' 1 sums digit 1 against all other digits; detail 2 adds one point per category digit; detail
    ''' 3 adds one point per row with a value above 0. Every category text must be non-empty,
    ''' because GetChar reads its first character. Example at detail 2: rows of 600 in category 1
    ''' and 400 in category 3 give points of 600, 0, 400 and 0, which the pie labels show as 60 %, 0
    ''' %, 40 % and 0 %.
    ''' </summary>
    Private Sub KuchenDiagramm(ByVal Detail As Byte)

        If KlassiArt = 1 Then
            Dim SumGW As Double = 0
            Dim SumPK As Double = 0
            Dim SumRS As Double = 0
            Dim SumEK As Double = 0
            Dim SumSV As Double = 0


            Dim Sichtbar As DevExpress.XtraCharts.Series = ChartControl1.Series.Item(0)
            Sichtbar.Points.Clear()
            If Detail = 2 Then
                For Each row As DataRow In oA.dtAS.Rows
                    Select Case GetChar(row.Item("txt_Kategorie").ToString, 1)
                        Case "1"c
                            ' The Object cell is added to a Double through late-bound conversion.
                            SumGW += row.Item("wae_Wertaktuell")
                        Case "2"c
                            SumPK += row.Item("wae_Wertaktuell")
                        Case "3"c
                            SumRS += row.Item("wae_Wertaktuell")
                        Case "4"c
                            SumEK += row.Item("wae_Wertaktuell")
                    End Select
                Next
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Geldwerte", New Double() {SumGW}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Produktivkapital", New Double() {SumPK}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Rohstoffe", New Double() {SumRS}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Edelmetalle, Kunst", New Double() {SumEK}))
            End If

            If Detail = 1 Then
                For Each row As DataRow In oA.dtAS.Rows
                    Select Case GetChar(row.Item("txt_Kategorie").ToString, 1)
                        Case "1"c
                            SumGW += row.Item("wae_Wertaktuell")
                        Case Else
                            SumSV += row.Item("wae_Wertaktuell")
                    End Select
                Next
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Geldwerte", New Double() {SumGW}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Sachwerte", New Double() {SumSV}))
            End If


            If Detail = 3 Then
                For Each row As DataRow In oA.dtAS.Rows
                    ' Only rows with a value above 0 get a point, so holdings with zero or
                    ' negative values are left out of this view.
                    If row.Item("wae_Wertaktuell") > 0 Then
                        Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint(row.Item("txt_Bezeichnung"), New Object() {row.Item("wae_Wertaktuell")}))
                    End If
                Next
            End If

            Sichtbar.PointOptions.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
            ' These percent labels apply to the pie. Charttyp(2) switches them to plain numbers
            ' when the bar view is chosen.
            Sichtbar.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
            Sichtbar.PointOptions.ValueNumericOptions.Precision = 0
            ' The view is applied after the points are added, because the bar setup checks the
            ' point count to decide whether to slant the axis labels.
            If Rad_Kuchen.Checked = True Then Call Charttyp(1)
            If Rad_Balken.Checked = True Then Call Charttyp(2)

            ChartControl1.Dock = DockStyle.Fill
        End If

        If KlassiArt = 2 Then
            Dim SumLW As Double = 0
            Dim SumIM As Double = 0
            Dim SumBE As Double = 0
            Dim SumSO As Double = 0
            Dim SumVBL As Double = 0

            Dim Sichtbar As DevExpress.XtraCharts.Series = ChartControl1.Series.Item(0)
            Sichtbar.Points.Clear()
            If Detail = 2 Then
                For Each row As DataRow In oA.dtAS.Rows
                    Select Case GetChar(row.Item("txt_Kategorie").ToString, 1)
                        Case "1"c
                            SumLW += row.Item("wae_Wertaktuell")
                        Case "2"c
                            SumIM += row.Item("wae_Wertaktuell")
                        Case "3"c
                            SumBE += row.Item("wae_Wertaktuell")
                        Case "4"c
                            SumSO += row.Item("wae_Wertaktuell")
                        Case "9"c
                            SumVBL += row.Item("Wae_Wertaktuell")
                    End Select
                Next
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Liquidität/WP", New Double() {SumLW}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Immobilien", New Double() {SumIM}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Beteiligungen", New Double() {SumBE}))
                Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint("so. Verm.werte", New Double() {SumSO}))
            End If

            If Detail = 3 Then
                For Each row As DataRow In oA.dtAS.Rows
                    If row.Item("wae_Wertaktuell") > 0 Then
                        Sichtbar.Points.Add(New DevExpress.XtraCharts.SeriesPoint(row.Item("txt_Bezeichnung"), New Object() {row.Item("wae_Wertaktuell")}))
                    End If
                Next
            End If

            Sichtbar.PointOptions.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
            Sichtbar.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
            Sichtbar.PointOptions.ValueNumericOptions.Precision = 0
            If Rad_Kuchen.Checked = True Then Call Charttyp(1)
            If Rad_Balken.Checked = True Then Call Charttyp(2)

            ChartControl1.Dock = DockStyle.Fill
        End If
        ChartControl1.RefreshData()
    End Sub

    ''' <summary>
    ''' Shared by all three radios. It fires for both the radio that becomes unchecked and the one
    ''' that becomes checked, and the Checked test makes only the newly checked one redraw.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        Select Case DirectCast(sender, System.Windows.Forms.RadioButton).Name
            Case "RadioButton1"
                If RadioButton1.Checked = True Then Call KuchenDiagramm(1)
            Case "RadioButton2"
                If RadioButton2.Checked = True Then Call KuchenDiagramm(2)
            Case "RadioButton3"
                If RadioButton3.Checked = True Then Call KuchenDiagramm(3)
        End Select
    End Sub

    Protected Sub SetNumericOptions(ByVal series As DevExpress.XtraCharts.Series, ByVal format As DevExpress.XtraCharts.NumericFormat, ByVal precision As Integer)
        series.PointOptions.ValueNumericOptions.Format = format
        series.PointOptions.ValueNumericOptions.Precision = precision
    End Sub

    Private Sub PieChartLabelPosition()
        
    End Sub

#Region "setzen von Rechnungselementen nach Auswahl KuchenDiagramm"
    ''' <summary>
    ''' Reloads the data for the current scheme, refills the list and redraws at the checked detail
    ''' level. The groups are not rebuilt, because the scheme has not changed.
    ''' </summary>
    Private Sub Neu_einlesen(ByVal DBNeuLesen As Boolean)
        If KlassiArt = 1 Then
            Call oA.Daten_START(chk_ohneKZ.Checked, getPersNr, DBNeuLesen)
        End If
        If KlassiArt = 2 Then
            Call oA.Daten_START_2(chk_ohneKZ.Checked, getPersNr, DBNeuLesen)
        End If

        Call Daten_einlesen_inListView()
        If RadioButton1.Checked = True Then Call KuchenDiagramm(1)
        If RadioButton2.Checked = True Then Call KuchenDiagramm(2)
        If RadioButton3.Checked = True Then Call KuchenDiagramm(3)

        Application.DoEvents()
    End Sub

    Private Sub chk_ohneKZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneKZ.CheckedChanged
        If start Then Exit Sub
        ' The stored flag is what Aufruf assigns to the checkbox the next time the form opens.
        M_Prog.OhneGekennzVV = chk_ohneKZ.Checked
        Call Neu_einlesen(True)
        Call AnzeigeImHeader()
    End Sub

    Private Sub but_EinstOhneKZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinstOhneKZ.Click
        Dim Liste2 As New Form_Uebersicht_Nicht_Mitzaehlen
        ' The dialog is modal, so the reload below runs only after it has been closed.
        Call Liste2.ShowDialog()
        Call Liste2.Dispose()
        Call Neu_einlesen(True)
        Call AnzeigeImHeader()
       
    End Sub

    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If start Then Exit Sub
        ' Only the combo index is stored; the person number used for loading comes from getPersNr.
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
        Call Neu_einlesen(False)
        Call AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Reads only the last character of the combo text as the person number, so that number must be
    ''' a single digit. For example, "Name 2" gives 2. An empty text or a non-digit last character
    ''' makes Convert.ToInt16 throw.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property

    ''' <summary>
    ''' Index 0 clears the name label. Any other entry shows the combo text without its last
    ''' character, trimmed, so "Name 2" shows as "Name". Lbl_ogV is visible exactly when chk_ohneKZ
    ''' is checked.
    ''' </summary>
    Public Sub AnzeigeImHeader()
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If
        If chk_ohneKZ.Checked = True Then
            Lbl_ogV.Visible = True
        Else
            Lbl_ogV.Visible = False
        End If
    End Sub
#End Region

#Region "Verwalten Gliederung & Darstellungsart"
    Private Sub RadioButton_KlassiArt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_G1.CheckedChanged, Rad_G2.CheckedChanged
        ' Switching radios fires this for the unchecked radio as well, and that call returns here.
        If Not DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then Exit Sub
        Select Case DirectCast(sender, System.Windows.Forms.RadioButton).Name.ToLower
            Case "rad_g1"
                KlassiArt = 1
                ' The table is prepared again for the new scheme before loading, and the groups
                ' are rebuilt before the list is filled.
                Call oA.TabelleAnlegen(KlassiArt)
                Call oA.Daten_START(chk_ohneKZ.Checked, getPersNr, False)
                Call Kategorien_inLVGroups_einlesen()
                Call Daten_einlesen_inListView()
                If RadioButton1.Checked = True Then Call KuchenDiagramm(1)
                If RadioButton2.Checked = True Then Call KuchenDiagramm(2)
                If RadioButton3.Checked = True Then Call KuchenDiagramm(3)
                RadioButton1.Visible = True
                Application.DoEvents()
            Case "rad_g2"
                KlassiArt = 2
                Call oA.TabelleAnlegen(KlassiArt)
                Call oA.Daten_START_2(chk_ohneKZ.Checked, getPersNr, False)
                Call Kategorien_inLVGroups_einlesen()
                Call Daten_einlesen_inListView()
                ' The second scheme has no detail-1 branch, so detail 1 is replaced by 2 and
                ' RadioButton1 is hidden. Checking RadioButton2 draws once through its own handler
                ' and the next line draws again; each draw clears the points first, so only one
                ' set remains.
                If RadioButton1.Checked = True Then RadioButton2.Checked = True
                If RadioButton2.Checked = True Then Call KuchenDiagramm(2)
                If RadioButton3.Checked = True Then Call KuchenDiagramm(3)
                RadioButton1.Visible = False
                Application.DoEvents()
        End Select
    End Sub

    ''' <summary>
    ''' Changes only the chart view. The points stay as KuchenDiagramm left them.
    ''' </summary>
    Private Sub Rad_Balken_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_Kuchen.CheckedChanged, Rad_Balken.CheckedChanged
        If Not DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then Exit Sub
        Select Case DirectCast(sender, System.Windows.Forms.RadioButton).Name.ToLower
            Case "rad_kuchen"
                Call Charttyp(1)
            Case "rad_balken"
                Call Charttyp(2)
        End Select
    End Sub

    ''' <summary>
    ''' typ 2 makes every series a bar view with plain numbers, and typ 1 makes it a pie with
    ''' percent labels. ChangeView comes first in each loop because the later casts to
    ''' SideBySideBarSeriesView and PieSeriesView depend on the view it sets.
    ''' </summary>
    Private Sub Charttyp(ByVal typ As Byte)
        With ChartControl1
            If typ = 2 Then
                For Each Sichtbar As Series In .Series
                    Sichtbar.ChangeView(ViewType.Bar)
                    Sichtbar.PointOptions.PointView = DevExpress.XtraCharts.PointView.Values
                    Sichtbar.PointOptions.ValueNumericOptions.Format = NumericFormat.Number
                    Sichtbar.PointOptions.ValueNumericOptions.Precision = 0                  '0 = keine Kommastellen
                    Sichtbar.Label.LineVisible = False
                    DirectCast(Sichtbar.View, SideBySideBarSeriesView).ColorEach = True
                Next
                ' Any failure in the axis setup is swallowed, so the series settings made above
                ' still apply.
                Try
                    Dim _diagXY As DevExpress.XtraCharts.XYDiagram = .Diagram
                    _diagXY.AxisX.Tickmarks.Visible = False                            ' Ausblenden von Hilfslinien       
                    _diagXY.AxisX.Label.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
                    _diagXY.AxisY.MinorCount = 1
                    _diagXY.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                    _diagXY.AxisY.NumericOptions.Precision = 0                         'Anzahl der Stellen nach dem Komma
                    Dim Sichtbar As DevExpress.XtraCharts.Series
                    For Each Sichtbar In .Series
                        If Sichtbar.Visible = True Then
                            ' More than 6 points on a visible series checks the slant box, and its
                            ' handler tilts the axis labels. Nothing here unchecks it again.
                            If Sichtbar.Points.Count > 6 Then chk_LSB_schraeg.Checked = True
                        End If
                    Next
                Catch ex As Exception
                End Try
                chk_LSB_schraeg.Visible = True
                ChartControl1.Legend.Visible = False
            End If

            If typ = 1 Then
                For Each Sichtbar As Series In .Series
                    Sichtbar.ChangeView(ViewType.Pie)
                    Sichtbar.PointOptions.ValueNumericOptions.Format = NumericFormat.Percent
                    Sichtbar.PointOptions.ValueNumericOptions.Precision = 0                         'Anzahl der Stellen nach dem Komma
                    Sichtbar.Label.LineVisible = True
                    DirectCast(Sichtbar.View, PieSeriesView).RuntimeExploding = True                'Sprengen des Tortenstückes mit der Maus
                    DirectCast(Sichtbar.PointOptions, PiePointOptions).PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
                Next
                ' The slant box is hidden for the pie, because its handler casts the diagram to
                ' XYDiagram.
                chk_LSB_schraeg.Visible = False
                ChartControl1.Legend.Visible = True
            End If
        End With
    End Sub

    Private Sub chk_LSB_schraeg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_LSB_schraeg.CheckedChanged
        If chk_LSB_schraeg.Checked = True Then
            ' Labels are tilted by 30 degrees with antialiasing when checked, and set back to 0
            ' degrees when unchecked.
            DirectCast(Me.ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 30
            DirectCast(Me.ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Antialiasing = True
        Else
            DirectCast(Me.ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 0
            DirectCast(Me.ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Antialiasing = False
        End If
    End Sub

#End Region

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Call System.Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "Assetklassen.htm")
    End Sub
   
    Private Sub Rad_ListeChart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_ListeOnly.CheckedChanged, Rad_ListeChart.CheckedChanged, Rad_ChartOnly.CheckedChanged
        ' Each change fires for the unchecked radio as well, and that call returns here.
        If Not DirectCast(sender, System.Windows.Forms.RadioButton).Checked Then Exit Sub
        If DirectCast(sender, System.Windows.Forms.RadioButton).Name.ToLower = "rad_chartonly" Then
            ' Chart only collapses Panel1, list only collapses Panel2, and the combined choice
            ' shows both panels.
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
        End If

        If DirectCast(sender, System.Windows.Forms.RadioButton).Name.ToLower = "rad_listeonly" Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = True
        End If

        If DirectCast(sender, System.Windows.Forms.RadioButton).Name.ToLower = "rad_listechart" Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = False
        End If

    End Sub

    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click
        ' The scheme is passed as the text "1" or "2", together with the current checkbox state
        ' and the person number.
        Call oA.Report_Assets1(2, 1, chk_ohneKZ.Checked, getPersNr, KlassiArt.ToString)
    End Sub

    Private Sub But_Chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Chart.Click
        ' Zoom scales the chart to the printed page before the print preview is shown.
        ChartControl1.OptionsPrint.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Zoom
        Dim oDru As New Class_Druckvorschau(ChartControl1, False, "", "")
        oDru.but_ZeigeDruckvorschau()
        oDru = Nothing
    End Sub

    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click

    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub


End Class
