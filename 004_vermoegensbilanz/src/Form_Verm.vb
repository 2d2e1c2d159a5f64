''' <summary>
''' Shows either assets or liabilities, depending on the byte passed to the constructor (1 or 2).
''' The data appears as a ListView, grouped by category or collapsed to one row per category, next
''' to a chart. Aufruf must run after construction. It fills the person combo, builds the columns,
''' loads ovv, creates the chart from ovv.DT_GL, builds groups and rows, and only then clears start
''' so the CheckedChanged handlers stop returning early. Filter changes, dialogs and reports all
''' read the same checkboxes and getPersNr. Most of them then reload ovv, rebuild groups and rows in
''' that order, and redraw the chart from DT_GL.
''' </summary>
Public Class Form_Verm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared data source for the list and the chart: DT_GL holds one row per category (text,
    ''' share, amount) and DV holds the individual entries in display order.
    ''' </summary>
    Private ovv As New Class_VV_Datenerhebung
    ''' <summary>
    ''' Created in Aufruf once ovv is loaded, so any handler that draws must not run before that;
    ''' the start flag guards most of them.
    ''' </summary>
    Public oChart As Class_MyChart
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Stays True until the end of Aufruf, so that CheckedChanged events raised while Aufruf sets
    ''' the controls do not trigger reloads against a half-built form.
    ''' </summary>
    Private start As Boolean = True
    ''' <summary>
    ''' Written by ZeileGewaehlt from the selected item's Tag and then read by VVDetailsAufruf for
    ''' the page lookup, the dialog and the reselection, so the two must be called in that order.
    ''' </summary>
    Private ID As Guid
    ''' <summary>
    ''' 1 selects assets and 2 liabilities for the labels, sums, palettes and the sender passed to
    ''' dialogs; with any other value neither sum label is written.
    ''' </summary>
    Private verm1verb2 As Byte

    Public Sub New(ByVal verm1verb2_ As Byte)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        verm1verb2 = verm1verb2_
        ' Paints the header panel with a gradient between two blues at angle 90.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    ''' <summary>
    ''' Must be called once after New; the order matters because each step uses what the previous
    ''' one built (columns before rows, ovv before chart and groups, groups before rows).
    ''' </summary>
    Public Sub Aufruf()
        M_Prog.Com_Pers_Fuellen(com_Pers)
        ' These assignments raise CheckedChanged, but the handlers exit early because start is
        ' still True.
        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV
        chk_WPimDepot.Checked = My.Settings.WPimDepot
        ListViews_einrichten()
        ' The last argument takes the same position as DBeinlesen in NeuEinlesen_Daten, so the
        ' first load passes True there.
        ovv.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, verm1verb2, chk_WPimDepot.Checked, False, 1, 2, True)
        oChart = New Class_MyChart(ChartControl1, ovv.DT_GL, False)
        ' Groups must exist before the rows are added, because each detail row finds its group by
        ' name.
        Kategorien_inLVGroups_einlesen()
        Daten_Einlesen_LiV(rad_Details.Checked)
        ' Setting a radio button runs Rad_Balken_CheckedChanged, which is not guarded by start and
        ' draws at once because oChart already exists; the next call then draws again with True as
        ' the second argument.
        If M_Prog.KuchenBalkenDia = True Then Rad_Kuchen.Checked = True Else Rad_Balken.Checked = True
        ' 1 means pie and 2 bar, the same codes the chart radio handler uses.
        oChart.Diagramm(IIf(Rad_Kuchen.Checked, 1, 2), True, ovv.DT_GL)
        ' Only 1 counts as assets here; every other value takes the liabilities branch, including
        ' the hidden depot checkbox and price button.
        If verm1verb2 = 1 Then
            LabelUEBS.Text = " Vermögen"
            Label2.Text = " Vermögen"
            chk_WPimDepot.Visible = True
            Label4.Text = "Summe Vermögen"
            but_WPKurse.Visible = True

            ChartControl1.PaletteName = "Nature Colors"
        Else
            LabelUEBS.Text = " Verbindlichkeiten"
            Label2.Text = " Verbindlichkeiten"
            chk_WPimDepot.Visible = False
            Label4.Text = "Summe Verbindlichkeiten"
            but_WPKurse.Visible = False
            ChartControl1.PaletteName = "Civic"
        End If
        ' The form opens with the list panel only and the chart panel collapsed.
        SplitContainer1.Panel1Collapsed = False
        SplitContainer1.Panel2Collapsed = True
        start = False
        Lbl_ogV.Visible = False
        Lbl_Name.Text = ""
        ' Bit test on the program's function flags: when the vea bit is set, the user cannot
        ' change the depot checkbox.
        If (M_Prog.Funktion And M_Prog.PrFunc.vea) <> 0 Then
            chk_WPimDepot.Enabled = False

        End If
        ' Unlike the others, the filter handler has no start guard, so this line immediately shows
        ' or hides the filter panel and stores the setting again.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        Show()
    End Sub
    Private Sub Form_Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    ''' <summary>
    ''' The header is refreshed after the form is visible, so it reflects the combo and filter state
    ''' that Aufruf set.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        AnzeigeImHeader()
    End Sub
#Region "Füllen ListView"

    ''' <summary>
    ''' Creates one ListView group per DT_GL row, with Name and Header both set to Gliederung_Text,
    ''' so detail rows can look up their group by their txt_Kategorie text.
    ''' </summary>
    Private Sub Kategorien_inLVGroups_einlesen()
        Dim ivV, max As Integer
        Dim ListGruppe As ListViewGroup
        LiV_Vermoegen.Groups.Clear()
        With ovv
            For ivV = 0 To .DT_GL.Rows.Count - 1

                ListGruppe = New ListViewGroup
                ListGruppe.Header = .DT_GL.Rows(ivV).Item("Gliederung_Text").ToString
                ListGruppe.Name = .DT_GL.Rows(ivV).Item("Gliederung_Text").ToString
                LiV_Vermoegen.Groups.Add(ListGruppe)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Clear removes the existing items and columns, so calling this again does not duplicate them;
    ''' the twelve columns added here are addressed by index in SpaltenGroesse, Spalten, Groesse and
    ''' the row builders.
    ''' </summary>
    Private Sub ListViews_einrichten()

        With LiV_Vermoegen
            .Clear()
            .View = View.Details
            .ShowGroups = True
            .FullRowSelect = True
            .HideSelection = False


            .Columns.Add("Bezeichnung", 220, HorizontalAlignment.Left)
            .Columns.Add("VP", 50, HorizontalAlignment.Left)
            .Columns.Add("VI", 25, HorizontalAlignment.Left)
            .Columns.Add("VertragsNr", 100, HorizontalAlignment.Left)
            .Columns.Add("ab", 70, HorizontalAlignment.Left)
            .Columns.Add("bis", 70, HorizontalAlignment.Left)
            .Columns.Add("Zinssatz", 70, HorizontalAlignment.Right)
            .Columns.Add("Rendite", 70, HorizontalAlignment.Right)
            .Columns.Add("Stand / Wert", 100, HorizontalAlignment.Right)
            .Columns.Add(" ", 30, HorizontalAlignment.Right)
            .Columns.Add("Rate", 80, HorizontalAlignment.Right)
            .Columns.Add(" ", 40, HorizontalAlignment.Left)
        End With
    End Sub
    ''' <summary>
    ''' Category view hides the detail columns by setting their width to 0 instead of removing them,
    ''' so the column indices stay the same for both views.
    ''' </summary>
    Private Sub SpaltenGroesse(ByVal kategorie As Boolean)
        Dim newsize, neuproz As Integer
        newsize = LiV_Vermoegen.Width - 4
        neuproz = Fix(newsize * 100 / 410)
        With LiV_Vermoegen
            .BeginUpdate()
            If kategorie Then
                .Columns(0).Width = 220 'Bezeichnung
                .Columns(1).Width = 0 'VP
                .Columns(2).Width = 0 'VI
                .Columns(3).Width = 0 'VertragsNr
                .Columns(4).Width = 0 'ab
                .Columns(5).Width = 0 'bis
                .Columns(6).Width = 0 'Zinssatz
                .Columns(7).Width = 70 'Rendite
                ' In category view the eighth column holds each category's share, so its header is
                ' renamed; the detail branch renames it back.
                .Columns(7).Text = "Anteil"
                .Columns(8).Width = 100 'Stand/Wert
                .Columns(9).Width = 0
                .Columns(10).Width = 0 'Rate
                .Columns(11).Width = 0 'Intervall
            Else
                .Columns(0).Width = 220 'Bezeichnung
                .Columns(1).Width = 50 'VP
                .Columns(2).Width = 25 'VI
                .Columns(3).Width = 100 'VertragsNr
                .Columns(4).Width = 70 'ab
                .Columns(5).Width = 70 'bis
                .Columns(6).Width = 70 'Zinssatz
                .Columns(7).Width = 70 'Rendite
                .Columns(7).Text = "Rendite"
                .Columns(8).Width = 100 'Stand/Wert
                .Columns(9).Width = 30
                .Columns(10).Width = 80 'Rate
                .Columns(11).Width = 40 'Intervall
            End If
            .EndUpdate()

        End With
    End Sub
    ''' <summary>
    ''' The flag comes from rad_Details: True gives one row per entry inside category groups, False
    ''' gives one row per category without groups.
    ''' </summary>
    Private Sub Daten_Einlesen_LiV(ByVal Detailansicht As Boolean)
        If Detailansicht Then
            Daten_einlesen_inListView(True)
            SpaltenGroesse(False)
        Else
            Daten_einlesen_NurKategorien(True)
            SpaltenGroesse(True)
        End If
        ' The sum label is set only for 1 or 2; any other value leaves the previous text in place.
        If verm1verb2 = 1 Then
            Lbl_SummeVermoegen.Text = FormatNumber(ovv.Get_SummeVermoegen)
        End If
        If verm1verb2 = 2 Then
            Lbl_SummeVermoegen.Text = FormatNumber(ovv.Get_SummeVerbindlichkeiten)
        End If

    End Sub
    ''' <summary>
    ''' Builds one item per row of ovv.DV. Each SubItem is added in column order, so every branch
    ''' must add exactly one SubItem per column; a DBNull value becomes a single space so later
    ''' columns do not shift.
    ''' </summary>
    Private Sub Daten_einlesen_inListView(ByVal Vermoegen As Boolean)
        Dim iZeile As Integer
        Dim eintrag As String = ""
        Dim ListItem As ListViewItem
        With LiV_Vermoegen
            .ShowGroups = True
            .Items.Clear()
            Try
                .BeginUpdate()
                For iZeile = 0 To ovv.DV.Count - 1
                    ListItem = New ListViewItem(ovv.DV.Item(iZeile)("txt_Bezeichnung").ToString)
                    ' The lookup key must equal a Gliederung_Text from DT_GL, which is why
                    ' Kategorien_inLVGroups_einlesen has to run first.
                    ListItem.Group = .Groups.Item(ovv.DV.Item(iZeile)("txt_Kategorie").ToString)  'Kategorie eintragen
                    If Not IsDBNull(ovv.DV.Item(iZeile)("txt_KurzBezeichnung")) Then
                        ListItem.SubItems.Add(ovv.DV.Item(iZeile)("txt_KurzBezeichnung"))
                    Else
                        ListItem.SubItems.Add(" ")
                    End If
                    ' The holder value goes into the column headed VI.
                    If Not IsDBNull(ovv.DV.Item(iZeile)("Inhaber")) Then
                        ListItem.SubItems.Add(ovv.DV.Item(iZeile)("Inhaber").ToString) 'Inhaber
                    Else
                        ListItem.SubItems.Add(" ")
                    End If


                    If Not IsDBNull(ovv.DV.Item(iZeile)("txt_Vertragsnummer")) Then
                        ListItem.SubItems.Add(ovv.DV.Item(iZeile)("txt_Vertragsnummer")) 'Vertragsnummer
                    Else
                        ListItem.SubItems.Add(" ")
                    End If
                    If Not IsDBNull(ovv.DV.Item(iZeile)("dat_Startdatum")) Then
                        ' Dates are shown day first with four-digit years, for example 31.12.2024.
                        ListItem.SubItems.Add(Format(ovv.DV.Item(iZeile)("dat_Startdatum"), "dd.MM.yyyy"))
                    Else
                        ListItem.SubItems.Add(" ")
                    End If

                    If Not IsDBNull(ovv.DV.Item(iZeile)("dat_Enddatum")) Then
                        ListItem.SubItems.Add(Format(ovv.DV.Item(iZeile)("dat_Enddatum"), "dd.MM.yyyy"))
                    Else
                        ListItem.SubItems.Add(" ")
                    End If
                    'Zinssatz
                    If Not IsDBNull(ovv.DV.Item(iZeile)("dbl_zinssatz")) Then
                        ' Rates keep three decimals and at least one integer digit: 3.5 becomes
                        ' 3.500% with the current culture's separators.
                        ListItem.SubItems.Add(Format(CDbl(ovv.DV.Item(iZeile)("dbl_zinssatz")), "###,##0.000") & "%")
                    Else
                        ListItem.SubItems.Add(" ")
                    End If
                    ' ***********************************  Rendite  ***************************************
                    ' nur Fonds zeigen als aktuelle Rendite, die anderen Rendite als Ertrag
                    ' Finanzierung Rendite leer lassen
                    Dim EC As Object = ovv.DV.Item(iZeile)("lon_Art")
                    ' The lon_Art range picks the source for the Rendite column: the first range
                    ' stays blank, the next two use dbl_RenditeAktuell, and every other code uses
                    ' dbl_Rendite.
                    If EC >= 104020000 AndAlso EC <= 104039999 Then
                        ListItem.SubItems.Add(" ")
                    ElseIf EC >= 105040000 AndAlso EC <= 105049999 Then
                        If Not IsDBNull(ovv.DV.Item(iZeile)("dbl_RenditeAktuell")) Then
                            ListItem.SubItems.Add(Format(CDbl(ovv.DV.Item(iZeile)("dbl_RenditeAktuell")), "###,##0.000") & "%")
                        Else
                            ListItem.SubItems.Add(" ")
                        End If
                    ElseIf EC >= 105020000 AndAlso EC <= 105039999 Then
                        If Not IsDBNull(ovv.DV.Item(iZeile)("dbl_RenditeAktuell")) Then
                            ListItem.SubItems.Add(Format(CDbl(ovv.DV.Item(iZeile)("dbl_RenditeAktuell")), "###,##0.000") & "%")
                        Else
                            ListItem.SubItems.Add(" ")
                        End If
                    Else

                        If Not IsDBNull(ovv.DV.Item(iZeile)("dbl_Rendite")) Then
                            ListItem.SubItems.Add(Format(CDbl(ovv.DV.Item(iZeile)("dbl_Rendite")), "###,##0.000") & "%")
                        Else
                            ListItem.SubItems.Add(" ")
                        End If
                    End If

                    ' ***********************************  Stand/Wert  ***************************************

                    If ovv.DV.Item(iZeile)("lon_Art") = 702010001 AndAlso Not IsDBNull(ovv.DV.Item(iZeile)("wae_WertAktuell")) AndAlso ovv.DV.Item(iZeile)("wae_WertAktuell") = 0 Then
                        ' Blank only when lon_Art equals the single code tested above and the
                        ' stored value is exactly zero; a zero under any other code prints as a
                        ' number.
                        ListItem.SubItems.Add(" ")
                    ElseIf Not IsDBNull(ovv.DV.Item(iZeile)("wae_WertAktuell")) Then
                        ' Standard format gives two decimals with thousands separators, so 1234.5
                        ' becomes 1,234.50 in a culture that uses those separators.
                        ListItem.SubItems.Add(Format(ovv.DV.Item(iZeile)("wae_WertAktuell"), "Standard"))
                    Else
                        ListItem.SubItems.Add(" ")
                    End If


                    ' ***********************************  Rate  ***************************************

                    ListItem.SubItems.Add(" ")
                    ' The space added just before fills the unnamed tenth column, which puts the
                    ' rate in the Rate column.
                    If Not IsDBNull(ovv.DV.Item(iZeile)("wae_rate")) Then
                        ListItem.SubItems.Add(Format(ovv.DV.Item(iZeile)("wae_rate"), "Standard"))
                    Else
                        ListItem.SubItems.Add(" ")
                    End If

                    ' ***********************************  Zeitraum  ***************************************

                    If Not IsDBNull(ovv.DV.Item(iZeile)("byt_intervall")) Then
                        ' The interval code is shortened by GetIntervallKurz for the last column.
                        ListItem.SubItems.Add(GetIntervallKurz(ovv.DV.Item(iZeile)("byt_intervall")))
                    Else
                        ListItem.SubItems.Add(" ")
                    End If
                    ' An entry whose end date lies before today, for example yesterday, is shown
                    ' in red; an entry ending today keeps the default colour.
                    If Not IsDBNull(ovv.DV.Item(iZeile)("dat_Enddatum")) AndAlso ovv.DV.Item(iZeile)("dat_Enddatum") < Today.Date Then
                        ListItem.ForeColor = Color.Red
                    End If
                    ' The Guid in Tag is what ZeileGewaehlt reads and ZeileSelektieren matches
                    ' after a reload.
                    ListItem.Tag = ovv.DV.Item(iZeile)("ID")

                    .Items.Add(ListItem)
                Next
            Catch ex As Exception
                ' An exception in any row ends the loop; the rows added so far stay in the list,
                ' and Finally still calls EndUpdate.
                Class_Fehler.Fehler(ex)
            Finally
                .EndUpdate()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Fills the flat category view: one blank first row, then one row per DT_GL row. None of these
    ''' items gets a Tag, so ZeileGewaehlt reads Guid.Empty for them and treats the selection as no
    ''' choice.
    ''' </summary>
    Private Sub Daten_einlesen_NurKategorien(ByVal Vermoegen As Boolean)
        Dim Anzahl, ivV As Integer
        Dim Prozent, Betrag As Double
        With LiV_Vermoegen
            .ShowGroups = False
            .Items.Clear()
            Dim ListItem As New ListViewItem("")
            .Items.Add(ListItem)
            Try
                .BeginUpdate()
                Dim drow As DataRow
                For Each drow In ovv.DT_GL.Rows
                    ' Six empty SubItems push the share into column index 7 and the amount into
                    ' index 8, the two columns SpaltenGroesse leaves visible. The percent sign in
                    ' "#0.0 %" multiplies by 100, so a ProzentIst of 0.253 shows as 25.3 %.
                    ListItem = New ListViewItem(drow("Gliederung_Text").ToString)
                    ListItem.SubItems.Add("")
                    ListItem.SubItems.Add("")
                    ListItem.SubItems.Add("")
                    ListItem.SubItems.Add("")
                    ListItem.SubItems.Add("")
                    ListItem.SubItems.Add("")
                    'Anteil
                    ListItem.SubItems.Add(Format(drow("ProzentIst"), "#0.0 %"))
                    'Stand/Wert
                    ListItem.SubItems.Add(Format(drow("BetragIst"), "Standard"))
                    .Items.Add(ListItem)
                Next
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            Finally
                .EndUpdate()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Re-runs the data load with the current filters. Pure filter changes (person, ohne KZ) pass
    ''' False, while the depot toggle and anything after a dialog or price update pass True.
    ''' </summary>
    Public Sub NeuEinlesen_Daten(ByVal DBeinlesen As Boolean)
        Me.Cursor = Cursors.WaitCursor
        ovv.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, verm1verb2, chk_WPimDepot.Checked, False, 1, 2, DBeinlesen)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Groups are rebuilt before rows because the row builder looks groups up by category text.
    ''' </summary>
    Public Sub NeuEinlesen_ListView()
        Kategorien_inLVGroups_einlesen()
        Daten_Einlesen_LiV(rad_Details.Checked)
    End Sub
#End Region

    ''' <summary>
    ''' Stores the setting, reloads without a database read, and rebuilds the list, chart and header
    ''' before checking for the depot conflict.
    ''' </summary>
    Private Sub chk_ohneKZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneKZ.CheckedChanged
        If start Then Exit Sub
        M_Prog.OhneGekennzVV = chk_ohneKZ.Checked
        NeuEinlesen_Daten(False)
        NeuEinlesen_ListView()
        oChart.Diagramm(0, True, ovv.DT_GL)
        AnzeigeImHeader()
        ' 1 tells the warning that this checkbox caused the conflict, so a Yes answer clears the
        ' other one.
        Hinweis_Filter_Depot(1)
    End Sub

    ''' <summary>
    ''' Stores the choice in the user settings and reloads from the database; the chart is not
    ''' redrawn here.
    ''' </summary>
    Private Sub chk_WPimDepot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_WPimDepot.CheckedChanged
        If start Then Exit Sub
        If chk_WPimDepot.Checked Then My.Settings.WPimDepot = True Else My.Settings.WPimDepot = False
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()
        Hinweis_Filter_Depot(2)
    End Sub

    ''' <summary>
    ''' Warns when both the ohne KZ filter and the depot view are on. On Yes it unchecks the
    ''' checkbox that did not cause the call, which runs that checkbox's handler and reloads. When
    ''' that handler calls back in, one box is off, so the warning does not repeat.
    ''' </summary>
    Private Sub Hinweis_Filter_Depot(ByVal okZ1WPiD2 As Byte)
        Dim Nachricht As String = ""
        ' The closing question names the other checkbox, the one a Yes will switch off.
        If okZ1WPiD2 = 1 Then Nachricht = "Wertpapiere anzeigen?" Else Nachricht = "Filter deaktivieren?"
        If chk_ohneKZ.Checked And chk_WPimDepot.Checked Then
            If MessageBox.Show("Der Filter funktioniert nur richtig, wenn die Wertpapiere einzeln angezeigt werden!" & vbCrLf & _
                    "Bitte deaktivieren Sie den Filter" & vbCrLf & _
                    "([x] ohne gekennz. Vermögen/Verbindlichk.)" & vbCrLf & _
                    "oder die Depotanzeige ([x] Wertpapiere im Depot)!" & vbCrLf & _
                    vbCrLf & Nachricht, "ACHTUNG", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                If okZ1WPiD2 = 1 Then chk_WPimDepot.Checked = False Else chk_ohneKZ.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only rebuilds the list from the data already loaded; nothing is re-read and the chart stays
    ''' as it is.
    ''' </summary>
    Private Sub rad_details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Details.CheckedChanged
        If start Then Exit Sub
        Daten_Einlesen_LiV(rad_Details.Checked)
    End Sub

    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If start Then Exit Sub
        ' The index is stored globally so the choice is kept by the program.
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
        NeuEinlesen_Daten(False)
        NeuEinlesen_ListView()
        oChart.Diagramm(0, True, ovv.DT_GL)
        AnzeigeImHeader()
    End Sub
    ''' <summary>
    ''' Takes the last character of the combo text as the person number: "Person 1" gives 1. The
    ''' result depends on every entry ending in that digit.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
    Public Sub AnzeigeImHeader()
        ' Index 0 clears the name; otherwise the trailing digit is cut off and the rest trimmed,
        ' so "Person 1" shows as "Person".
        If com_Pers.SelectedIndex = 0 Then Lbl_Name.Text = "" Else Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        ' The label shows only while the ohne KZ filter is active.
        If chk_ohneKZ.Checked Then Lbl_ogV.Visible = True Else Lbl_ogV.Visible = False
    End Sub

    Private Sub chk_Filter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        ' The panel state is also stored globally, which Aufruf reads back at the next start.
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        ' Closing the panel goes through the checkbox so its handler also updates the header and
        ' the stored setting.
        chk_Filter.Checked = False
    End Sub

    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        ' Clicking the header title or panel toggles the filter panel.
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    Private Sub Lbl_ogV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Name.Click, Lbl_ogV.Click
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    Private Sub Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenToolStripMenuItem.Click
        ' The string "2" is the change type passed through to M_Prog.Dialogaufruf; the menu items
        ' differ only in this code ("2", "3", "9") and the sender, which depends on verm1verb2.
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf("2", IIf(verm1verb2 = 1, M_Prog.eAbsender.Vermoegen, M_Prog.eAbsender.Verbindlichkeiten))
    End Sub

    Private Sub LiV_Vermoegen_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_Vermoegen.MouseDoubleClick
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf("2", IIf(verm1verb2 = 1, M_Prog.eAbsender.Vermoegen, M_Prog.eAbsender.Verbindlichkeiten))
    End Sub

    Private Sub Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        ' A new entry needs no selected row, so ZeileGewaehlt is not consulted.
        VVDetailsAufruf_NEU(IIf(verm1verb2 = 1, M_Prog.eAbsender.Vermoegen, M_Prog.eAbsender.Verbindlichkeiten))
    End Sub

    Private Sub Löschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf("3", IIf(verm1verb2 = 1, M_Prog.eAbsender.Vermoegen, M_Prog.eAbsender.Verbindlichkeiten))
    End Sub


    Private Sub AufloesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufloesenToolStripMenuItem.Click
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf("9", IIf(verm1verb2 = 1, M_Prog.eAbsender.Vermoegen, M_Prog.eAbsender.Verbindlichkeiten))
    End Sub
    ''' <summary>
    ''' Looks only at the first selected item (Exit For) and stores its Tag in ID as a side effect.
    ''' A missing selection or an item without a Guid, such as a category row, shows the hint and
    ''' returns False; an exception shows a generic error and also returns False.
    ''' </summary>
    Private Function ZeileGewaehlt(ByVal lv As ListView) As Boolean
        Try
            Dim iZeile As Integer
            Dim LViTem As ListViewItem
            For iZeile = 0 To lv.SelectedItems.Count - 1
                LViTem = lv.SelectedItems(iZeile)
                ID = LViTem.Tag
                ' The comparison is done on strings, so an item whose Tag is Nothing and converts
                ' to Guid.Empty counts as no selection.
                If ID.ToString <> Guid.Empty.ToString Then
                    Return True
                End If
                Exit For
            Next
            MessageBox.Show("Sie haben keine Auswahl getroffen." & vbCrLf & vbCrLf & "Bitte wählen Sie aus der Liste einen Eintrag aus, indem Sie mit der Maus auf eine Zeile klicken.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Before the dialog it records which item sits near the lower left of the visible list, so the
    ''' list can scroll back there after the reload. A failed hit test is ignored and leaves
    ''' LastdisplayedID as Guid.Empty.
    ''' </summary>
    Private Sub VVDetailsAufruf(ByVal AendArt As String, ByVal Abs As M_Prog.eAbsender)
        LiV_Vermoegen.Cursor = Cursors.WaitCursor
        Dim ListItemDblClicked As ListViewItem
        Dim Seite As Byte
        Dim LastdisplayedID As Guid
        Try
            ' The point (3, height − 15) lies just above the bottom edge inside the first column,
            ' which finds the lowest visible row.
            Dim lvHitTest As ListViewHitTestInfo = LiV_Vermoegen.HitTest(3, LiV_Vermoegen.Height - 15)
            If Not lvHitTest.Item Is Nothing Then
                ListItemDblClicked = lvHitTest.Item
                LastdisplayedID = ListItemDblClicked.Tag
            Else
            End If
        Catch ex As Exception

        End Try
        ' Reads which page of the detail dialog belongs to this entry, using the ID set earlier by
        ' ZeileGewaehlt.
        Dim Ergebnis As Object = Class_DBCmd.DB_Scalar("Select byt_DialogSeite FROM VermVerb WHERE ID='" & ID.ToString & "'", M_Prog.oDB.Conn)
        Seite = Ergebnis
        M_Prog.Dialogaufruf(Abs, Seite, ID, AendArt)
        ' After the dialog the data is always reloaded from the database, since the entry may have
        ' been changed or deleted.
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()
        oChart.Diagramm(0, True, ovv.DT_GL)
        ' Scrolls back to the remembered row and selects the edited entry again if it still
        ' exists.
        ZeileSelektieren(LiV_Vermoegen, LastdisplayedID, ID)
        LiV_Vermoegen.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each item is checked against both Guids. A match on LastdisplayedID scrolls it into view; a
    ''' match on SelID selects and focuses it. The loop stops early only when there is no remembered
    ''' row, in which case the selected item itself is scrolled into view. Any exception is
    ''' swallowed, which leaves the list without a selection.
    ''' </summary>
    Public Sub ZeileSelektieren(ByVal LIV As ListView, ByVal LastdisplayedID As Guid, ByVal SelID As Guid)
        Try
            Dim tagID As Guid
            Dim trifftZu As Boolean
            For Each Litem As ListViewItem In LIV.Items
                tagID = Litem.Tag
                trifftZu = (tagID.ToString = LastdisplayedID.ToString)
                If trifftZu Then Litem.EnsureVisible()
                tagID = Litem.Tag
                trifftZu = (tagID.ToString = SelID.ToString)
                If trifftZu Then
                    Litem.Selected = True
                    Litem.Focused = True
                    ' Becomes True only when no row was remembered before the dialog.
                    trifftZu = LastdisplayedID = Guid.Empty
                    If trifftZu Then
                        Litem.EnsureVisible()
                        Exit For
                    End If
                End If
            Next
            LIV.Focus()
        Catch

        End Try

    End Sub


    ''' <summary>
    ''' Opens the new-entry dialog and reloads from the database; no row is reselected afterwards.
    ''' </summary>
    Private Sub VVDetailsAufruf_NEU(ByVal Abs As M_Prog.eAbsender)
        LiV_Vermoegen.Cursor = Cursors.WaitCursor
        M_Prog.Dialogaufruf_NEUANLAGE(Abs, "")
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()
        oChart.Diagramm(0, True, ovv.DT_GL)
        LiV_Vermoegen.Cursor = Cursors.Default
    End Sub

    Private Sub Form_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
    End Sub
    ''' <summary>
    ''' Scales the first columns with the list width: a width of 430 gives newsize 410 and neuproz
    ''' 100, so the first five columns get 100, 60, 100, 90 and 50 and "bis" is hidden.
    ''' </summary>
    Private Sub Groesse()
        If start Then Exit Sub
        Dim newsize, neuproz As Integer
        newsize = LiV_Vermoegen.Width - 20
        neuproz = Fix(newsize * 100 / 410)
        With LiV_Vermoegen
            .Columns(0).Width = Fix(1.0 * neuproz) 'Bezeichnung
            .Columns(1).Width = Fix(0.6 * neuproz) 'VP
            .Columns(2).Width = Fix(1.0 * neuproz) 'VI
            .Columns(3).Width = Fix(0.9 * neuproz) 'VertragsNr
            .Columns(4).Width = Fix(0.5 * neuproz) 'ab
            .Columns(5).Width = 0 'bis
        End With
    End Sub
    ''' <summary>
    ''' Uses fixed widths for the category layout: only the name and the ab and bis columns stay
    ''' visible among the first six.
    ''' </summary>
    Private Sub Groesse_Kategorie()
        Dim newsize, neuproz As Integer
        newsize = LiV_Vermoegen.Width - 20
        neuproz = Fix(newsize * 100 / 410)
        With LiV_Vermoegen
            .Columns(0).Width = 225 'Bezeichnung
            .Columns(1).Width = 0 'VP
            .Columns(2).Width = 0 'VI
            .Columns(3).Width = 0 'VertragsNr
            .Columns(4).Width = 100  'ab
            .Columns(5).Width = 100 'bis
        End With
    End Sub


    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click
        ' Opens the report menu at an offset of (1, −10) relative to the button.
        ContextMenuStripReportwahl.Show(But_Report, New Point(1, -10), ToolStripDropDownDirection.Default)
    End Sub

    Private Sub Standard_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Standard_ToolStripMenuItem.Click
        Dim rp As New Class_VermVerb
        ' The report gets the same filters the screen shows: assets or liabilities, the ohne KZ
        ' flag, the person number and the depot choice.
        rp.Report_VermVerb_D(2, verm1verb2, chk_ohneKZ.Checked, getPersNr, chk_WPimDepot.Checked, 1)
        rp = Nothing
    End Sub

    Private Sub Details_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Details_ToolStripMenuItem.Click
        Dim rp As New Class_VVProdukte
        rp.Report_VermVerb(2, verm1verb2, chk_ohneKZ.Checked, getPersNr, chk_WPimDepot.Checked)
        rp = Nothing
    End Sub

    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        ' The form is disabled while the export runs so no further input reaches it, and enabled
        ' again afterwards.
        Me.Enabled = False
        Dim rp As New Class_VermVerb
        rp.Report_VermVerb_EXCEL(2, IIf(verm1verb2 = 1, 1, 2), chk_ohneKZ.Checked, getPersNr, chk_WPimDepot.Checked)
        rp = Nothing
        Me.Enabled = True
    End Sub

    Private Sub But_Schnellerfassung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schnellerfassung.Click
        Dim oSch As New Form_Kurserfassung
        oSch.ShowDialog()
        ' Only an OK result leads to the recalculation; any other result just disposes the dialog.
        If oSch.Result = M_Prog.eAenderArt.OK Then
            oSch.Dispose()
            ' Lets the form repaint after the dialog closes, before the longer recalculation
            ' starts.
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            Dim rp As New Class_VVProdukte
            ' Product values are recalculated from the newly entered prices before the data is
            ' reloaded.
            rp.AlleProdukteAktualisierenAufgrundNeuemWert()
            rp = Nothing
            NeuEinlesen_Daten(True)
            NeuEinlesen_ListView()
            oChart.Diagramm(0, True, ovv.DT_GL)
            Me.Cursor = Cursors.Default
        Else
            oSch.Dispose()
        End If

    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help file at the "verm.htm" topic.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "verm.htm")
    End Sub

    Private Sub but_WPKurse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPKurse.Click
        Dim [of] As New Form_Kursaktualisierung1
        [of].ShowDialog()
        [of].Dispose()
        ' Reloads after the price dialog no matter how it was closed.
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()
        oChart.Diagramm(0, True, ovv.DT_GL)
    End Sub

    Private Sub but_NeuVerb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neu.Click
        ' Same as the context menu's new entry; the sender follows verm1verb2.
        If verm1verb2 = 1 Then VVDetailsAufruf_NEU(M_Prog.eAbsender.Vermoegen) Else VVDetailsAufruf_NEU(M_Prog.eAbsender.Verbindlichkeiten)
    End Sub

    Private Sub WPImDepotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Toggling the checkbox runs chk_WPimDepot_CheckedChanged, which does the reload.
        chk_WPimDepot.Checked = Not chk_WPimDepot.Checked
    End Sub

    Private Sub but_EinstOhneKZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinstOhneKZ.Click
        Dim [oF] As New Form_Uebersicht_Nicht_Mitzaehlen
        [oF].ShowDialog()
        [oF].Dispose()
        ' Reloads only when the settings dialog reports OK.
        If [oF].Result = M_Prog.eAenderArt.OK Then
            NeuEinlesen_Daten(True)
            NeuEinlesen_ListView()
            oChart.Diagramm(0, True, ovv.DT_GL)
        End If
    End Sub

    Private Sub Rad_ListeChart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_ListeOnly.CheckedChanged, Rad_ListeChart.CheckedChanged, Rad_ChartOnly.CheckedChanged
        Dim r As RadioButton = sender
        ' Switching raises CheckedChanged on both the old and the new button, so only the newly
        ' checked one acts.
        If Not r.Checked Then Exit Sub
        If r.Name.ToLower = "rad_chartonly" Then
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
        End If
        If r.Name.ToLower = "rad_listeonly" Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = True
            ' The list alone gets the full column set; with the chart beside it (Spalten(1)) the
            ' contract number and date columns are hidden.
            Spalten(0)
        End If
        If r.Name.ToLower = "rad_listechart" Then
            SplitContainer1.Panel1Collapsed = False
            SplitContainer1.Panel2Collapsed = False
            Spalten(1)
        End If
    End Sub
    ''' <summary>
    ''' 0 applies the full detail widths, the same as SpaltenGroesse(False). 1 sets the contract
    ''' number, ab and bis columns to 0 to make room for the chart. Any other value leaves the
    ''' widths unchanged.
    ''' </summary>
    Private Sub Spalten(ByVal Art As Byte)
        LiV_Vermoegen.BeginUpdate()
        Select Case Art
            Case 0
                With LiV_Vermoegen
                    .Columns(0).Width = 220
                    .Columns(1).Width = 50
                    .Columns(2).Width = 25
                    .Columns(3).Width = 100
                    .Columns(4).Width = 70
                    .Columns(5).Width = 70
                    .Columns(6).Width = 70
                    .Columns(7).Width = 70
                    .Columns(8).Width = 100
                    .Columns(9).Width = 30
                    .Columns(10).Width = 80
                    .Columns(11).Width = 40
                End With

            Case 1
                With LiV_Vermoegen
                    .Columns(0).Width = 220
                    .Columns(1).Width = 50
                    .Columns(2).Width = 25
                    .Columns(3).Width = 0
                    .Columns(4).Width = 0
                    .Columns(5).Width = 0
                    .Columns(6).Width = 70
                    .Columns(7).Width = 70
                    .Columns(8).Width = 100
                    .Columns(9).Width = 30
                    .Columns(10).Width = 80
                    .Columns(11).Width = 40
                End With
        End Select

        LiV_Vermoegen.EndUpdate()
    End Sub

    Private Sub Rad_Balken_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_Balken.CheckedChanged, Rad_Kuchen.CheckedChanged
        Dim r As RadioButton = sender
        ' Only the newly checked button acts, because unchecking the other one also raises this
        ' event.
        If Not r.Checked Then Exit Sub
        Select Case r.Name.ToLower
            Case "rad_kuchen"
                chk_LSB_schraeg.Visible = False
                oChart.Diagramm(1, False, ovv.DT_GL)
                ' The choice is stored globally, so Aufruf can restore it the next time the form
                ' opens.
                M_Prog.KuchenBalkenDia = True
            Case "rad_balken"
                ' The slanted-label option only applies to the bar chart, so it is shown only for
                ' that type.
                chk_LSB_schraeg.Visible = True
                oChart.Diagramm(2, False, ovv.DT_GL)
                M_Prog.KuchenBalkenDia = False
        End Select
    End Sub
    Private Sub chk_LSB_schraeg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_LSB_schraeg.CheckedChanged
        ' Passes the checkbox state straight to the chart.
        oChart.BeschriftungSchraegAnzeigen(chk_LSB_schraeg.Checked)
    End Sub

    Private Sub rad_Kategorien_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_Kategorien.CheckedChanged

    End Sub
End Class
