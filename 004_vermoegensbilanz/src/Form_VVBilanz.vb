''' <summary>
''' Shows a two-sided balance of assets and liabilities for a chosen person and derives the net
''' worth as their difference. Two Class_VV_Datenerhebung objects hold the data, ovv1 for the asset
''' list and ovv2 for the liability list. Every refresh follows one path: NeuEinlesen_Daten
''' re-initialises both objects, Kategorien_inLVGroups_einlesen rebuilds the list groups, and
''' Daten_Einlesen_LiV fills both ListViews in detail or category mode and updates the totals.
''' Selecting a row stores its Guid in the shared ID field, which the detail dialog call and the
''' later reselection both read. Checkbox and combo handlers do nothing until Aufruf clears the
''' start flag.
''' </summary>
Public Class Form_VVBilanz
    Dim ovv1 As Class_VV_Datenerhebung = New Class_VV_Datenerhebung
    Dim ovv2 As Class_VV_Datenerhebung = New Class_VV_Datenerhebung
    Public oChart As Class_MyChart
    Dim oForm As Class_Fenster = New Class_Fenster(Me)
    Dim DT_Vermverb As DataTable
    ''' <summary>
    ''' Stays True while Aufruf sets up controls, so the CheckedChanged and SelectedIndexChanged
    ''' handlers ignore the values assigned during setup.
    ''' </summary>
    Private start As Boolean = True
    Dim Reinvermoegen As Double
    ''' <summary>
    ''' Guid of the row last chosen through ZeileGewaehlt, read by VVDetailsAufruf and
    ''' ZeileSelektieren.
    ''' </summary>
    Private ID As Guid
    Dim verm1verb2 As Byte
    Dim RechtsOffen As Boolean = True
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        Application.DoEvents()
        InitializeComponent()

        'Farbverlauf setzen
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        ' The tooltip text comes from the shared person object, so it reflects the holder label in
        ' effect when the form is built.
        Me.ToolTip2.SetToolTip(LabelVI, M_Prog.oPersonen.VertragsinhaberText)

    End Sub

    ''' <summary>
    ''' Entry point that must run before the form is usable: it fills the person combo and the
    ''' checkboxes while start is still True, sets up the columns, loads both data objects, and only
    ''' then enables the handlers.
    ''' </summary>
    Public Sub Aufruf()
        M_Prog.Com_Pers_Fuellen(Me.com_Pers)
        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV
        chk_WPimDepot.Checked = My.Settings.WPimDepot

        ListViews_einrichten()
        ' Both objects get identical arguments except the sixth (1 here, 2 for ovv2), which keeps
        ' assets and liabilities apart; the last argument True makes this first load read from the
        ' database.
        ovv1.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, chk_WPimDepot.Checked, False, 1, 2, True)
        ovv2.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 2, chk_WPimDepot.Checked, False, 1, 2, True)
        Kategorien_inLVGroups_einlesen()
        Daten_Einlesen_LiV(rad_Details.Checked)
        start = False
        Lbl_Name.Text = ""
        ' A bitwise And against the function flags: any non-zero result disables creating
        ' liabilities, price updates and the depot option.
        If M_Prog.Funktion And M_Prog.PrFunc.vea Then
            but_NeuVerb.Enabled = False
            but_WPKurse.Enabled = False
            chk_WPimDepot.Enabled = False
        End If
        ' Set after start is False; its handler has no start guard anyway and shows or hides the
        ' filter panel.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        Me.Show()
    End Sub

    Private Sub Form_Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub Form_VVBilanz_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Each group gets the category text as both Name and Header, because Daten_einlesen_inListView
    ''' later finds an item's group by that same text through the string indexer.
    ''' </summary>
    Private Sub Kategorien_inLVGroups_einlesen()
        'Lesen der verschiedenen Kategorien und Eintrag in die Gruppeneinstellungen des Listviews
        LiV_Vermoegen.Groups.Clear()
        Dim i As Integer
        For i = 0 To ovv1.DT_GL.Rows.Count - 1
            Dim group As New ListViewGroup
            group.Header = ovv1.DT_GL.Rows(i).Item("Gliederung_Text").ToString
            group.Name = ovv1.DT_GL.Rows(i).Item("Gliederung_Text").ToString
            LiV_Vermoegen.Groups.Add(group)
        Next
        LiV_Verbindlichkeiten.Groups.Clear()
        For i = 0 To ovv2.DT_GL.Rows.Count - 1
            Dim group As New ListViewGroup
            group.Header = ovv2.DT_GL.Rows(i).Item("Gliederung_Text").ToString
            group.Name = ovv2.DT_GL.Rows(i).Item("Gliederung_Text").ToString
            LiV_Verbindlichkeiten.Groups.Add(group)
        Next
    End Sub

    ''' <summary>
    ''' Clear also removes existing columns, so the six columns are rebuilt in a fixed order;
    ''' Groesse and Groesse_Kategorie address them by position 0 to 5.
    ''' </summary>
    Private Sub ListViews_einrichten()
        'Vermögen 
        With LiV_Vermoegen
            .Clear()
            .View = View.Details
            .ShowGroups = True
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bezeichnung", 155, HorizontalAlignment.Left)
            .Columns.Add("VertragsNr", 82, HorizontalAlignment.Left)
            .Columns.Add("bei", 54, HorizontalAlignment.Left)
            .Columns.Add("I", 19, HorizontalAlignment.Center)
            .Columns.Add("Wert", 100, HorizontalAlignment.Right)
            .Columns.Add("Anteil", 80, HorizontalAlignment.Right)
        End With
        With LiV_Verbindlichkeiten
            .Clear()
            .View = View.Details
            .ShowGroups = True
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bezeichnung", 155, HorizontalAlignment.Left)
            .Columns.Add("VertragsNr", 82, HorizontalAlignment.Left)
            .Columns.Add("bei", 54, HorizontalAlignment.Left)
            .Columns.Add("I", 19, HorizontalAlignment.Center)
            .Columns.Add("Wert", 100, HorizontalAlignment.Right)
            .Columns.Add("Anteil", 80, HorizontalAlignment.Right)
        End With
    End Sub

    ''' <summary>
    ''' Renders already loaded data, so switching views needs no reload; the sums come from the data
    ''' objects and are identical in both modes.
    ''' </summary>
    Private Sub Daten_Einlesen_LiV(ByVal Detailansicht As Boolean)
        If Detailansicht Then
            Daten_einlesen_inListView(True)
            Daten_einlesen_inListView(False)
            Groesse()
        Else
            Daten_einlesen_NurKategorien(True)
            Daten_einlesen_NurKategorien(False)
            Groesse_Kategorie()
        End If

        'Summen final einsetzen
        Lbl_SummeVermoegen.Text = FormatNumber(ovv1.Get_SummeVermoegen)
        lbl_SummeVerbindlichkeiten.Text = FormatNumber(ovv2.Get_SummeVerbindlichkeiten)
        ' Net worth is assets minus liabilities, e.g. 50,000 - 70,000 = -20,000, which selects the
        ' second branch below.
        Reinvermoegen = ovv1.Get_SummeVermoegen - ovv2.Get_SummeVerbindlichkeiten

        ' Zero counts as net assets; only a negative result switches to the liability labels, and
        ' that label gets the negative value as is.
        If Reinvermoegen >= 0 Then
            lbl_Reinvermoegen.Text = FormatNumber(Reinvermoegen)
            lbl_Reinvermoegen.Visible = True
            lbl_Reinverbindlichkeit.Visible = False
            lbl_RV1.Visible = True
            lbl_RV2.Visible = False
        Else
            lbl_Reinverbindlichkeit.Text = FormatNumber(Reinvermoegen)
            lbl_Reinvermoegen.Visible = False
            lbl_Reinverbindlichkeit.Visible = True
            lbl_RV1.Visible = False
            lbl_RV2.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Builds one row per record with five subitems every time, using a blank string for missing
    ''' fields, so the columns stay aligned; the sixth, Anteil, stays blank in this view.
    ''' </summary>
    Private Sub Daten_einlesen_inListView(ByVal Vermoegen As Boolean)
        Dim dv As DataView
        Dim LiV As ListView
        Dim LiVeintrag As ListViewItem
        Dim stz As String = ""
        If Vermoegen = True Then
            LiV = LiV_Vermoegen
            dv = ovv1.DV
        Else
            LiV = LiV_Verbindlichkeiten
            dv = ovv2.DV
        End If

        LiV.ShowGroups = True
        LiV.Items.Clear()
        Try
            'einlesen
            LiV.BeginUpdate()
            Dim i As Integer
            For i = 0 To dv.Count - 1
                LiVeintrag = New ListViewItem(dv(i).Item("txt_Bezeichnung").ToString)
                ' The group is looked up by category name; a category with no matching group
                ' yields Nothing and leaves the row ungrouped.
                LiVeintrag.Group = LiV.Groups(dv(i).Item("txt_Kategorie").ToString)
                If Not IsDBNull(dv(i).Item("txt_Vertragsnummer")) Then
                    LiVeintrag.SubItems.Add(dv(i).Item("txt_Vertragsnummer"))
                Else
                    LiVeintrag.SubItems.Add(" ")
                End If
                If Not IsDBNull(dv(i).Item("txt_Kurzbezeichnung")) Then
                    LiVeintrag.SubItems.Add(dv(i).Item("txt_Kurzbezeichnung"))
                Else
                    LiVeintrag.SubItems.Add(" ")
                End If
                If Not IsDBNull(dv(i).Item("Inhaber")) Then
                    stz = LiVeintrag.SubItems.Add(dv(i).Item("Inhaber")).ToString
                Else
                    LiVeintrag.SubItems.Add(" ")
                End If
                ' A life insurance entry with a current value of exactly 0 shows an empty value
                ' cell instead of 0.00; a DBNull value is ruled out first so the comparison never
                ' sees it.
                If dv(i).Item("lon_Art") = eK_Art.Lebensversicherung AndAlso Not IsDBNull(dv(i).Item("wae_WertAktuell")) AndAlso dv(i).Item("wae_WertAktuell") = 0 Then
                    LiVeintrag.SubItems.Add(" ")
                Else
                    If Not IsDBNull(dv(i).Item("wae_WertAktuell")) Then
                        LiVeintrag.SubItems.Add(Format(dv(i).Item("wae_WertAktuell"), "Standard"))
                    Else
                        LiVeintrag.SubItems.Add(" ")
                    End If
                End If
                LiVeintrag.SubItems.Add(" ")     'Anteil wird später ergänzt

                If Not IsDBNull(dv(i).Item("dat_Vertragsende")) Then
                    ' Contracts whose end date lies before today are drawn in red.
                    If dv(i).Item("dat_Vertragsende") < Today.Date Then
                        LiVeintrag.ForeColor = Color.Red
                    End If
                End If

                ' The record Guid in Tag is what ZeileGewaehlt and ZeileSelektieren read back.
                LiVeintrag.Tag = dv(i).Item("ID")
                LiV.Items.Add(LiVeintrag)
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            ' EndUpdate in Finally keeps the list from staying frozen when a row throws; rows
            ' added before the error remain.
            LiV.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Category mode: groups are switched off and each category row shows only its amount and
    ''' share.
    ''' </summary>
    Private Sub Daten_einlesen_NurKategorien(ByVal Vermoegen As Boolean)
        Dim DT As DataTable
        Dim LiV As ListView
        Dim LiVeintrag As ListViewItem
        Dim DRkat As DataRow
        If Vermoegen = True Then
            LiV = LiV_Vermoegen
            DT = ovv1.DT_GL
        Else
            LiV = LiV_Verbindlichkeiten
            DT = ovv2.DT_GL
        End If

        LiV.ShowGroups = False
        LiV.Items.Clear()
        ' A blank first row is added before the category rows; it has no Tag, so choosing it
        ' counts as no selection.
        LiVeintrag = New ListViewItem("")
        LiV.Items.Add(LiVeintrag)
        Try
            'einlesen
            LiV.BeginUpdate()
            For Each DRkat In DT.Rows
                LiVeintrag = New ListViewItem(DRkat.Item("Gliederung_Text").ToString)
                LiVeintrag.SubItems.Add("")
                LiVeintrag.SubItems.Add("")
                LiVeintrag.SubItems.Add("")
                LiVeintrag.SubItems.Add(Format(DRkat.Item("BetragIst"), "Standard"))
                ' The .NET percent placeholder multiplies by 100, so a ProzentIst of 0.253 shows
                ' as 25.3 %.
                LiVeintrag.SubItems.Add(Format(DRkat.Item("ProzentIst"), "#0.0 %"))

                LiV.Items.Add(LiVeintrag)
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            LiV.EndUpdate()
        End Try
    End Sub
    ''' <summary>
    ''' The flag is passed through as the last argument; callers pass True after dialogs that can
    ''' change stored records and False when only a filter or the person changes.
    ''' </summary>
    Public Sub NeuEinlesen_Daten(ByVal DBeinlesen As Boolean)
        ovv1.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 1, chk_WPimDepot.Checked, False, 1, 2, DBeinlesen)
        ovv2.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, False, True, 2, chk_WPimDepot.Checked, False, 1, 2, DBeinlesen)
    End Sub
    ''' <summary>
    ''' Groups have to be rebuilt before the items, because items attach to groups by name.
    ''' </summary>
    Public Sub NeuEinlesen_ListView()
        Kategorien_inLVGroups_einlesen()
        Daten_Einlesen_LiV(rad_Details.Checked)
    End Sub
    Private Sub chk_ohneKZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneKZ.CheckedChanged
        If start Then Exit Sub
        M_Prog.OhneGekennzVV = chk_ohneKZ.Checked
        ' The filter only reloads without reading the database, then warns if it clashes with the
        ' depot option.
        NeuEinlesen_Daten(False)
        NeuEinlesen_ListView()
        AnzeigeImHeader()
        Hinweis_Filter_Depot(1)
    End Sub

    Private Sub rad_details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Details.CheckedChanged
        If start Then Exit Sub
        Daten_Einlesen_LiV(rad_Details.Checked)
    End Sub
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If start Then Exit Sub
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
        NeuEinlesen_Daten(False)
        NeuEinlesen_ListView()
        AnzeigeImHeader()
    End Sub

    Private Sub chk_WPimDepot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_WPimDepot.CheckedChanged
        If start Then Exit Sub
        If chk_WPimDepot.Checked Then
            My.Settings.WPimDepot = True
        Else
            My.Settings.WPimDepot = False
        End If
        ' This option reloads with True, unlike the filter and person changes.
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()

        Hinweis_Filter_Depot(2)
    End Sub
    ''' <summary>
    ''' The argument names the caller: 1 from the filter box, 2 from the depot box. On Yes the other
    ''' box is unchecked, and its own handler reloads the data; when that handler calls back here,
    ''' only one box is checked, so no second prompt appears.
    ''' </summary>
    Private Sub Hinweis_Filter_Depot(ByVal okZ1WPiD2 As Byte)
        Dim Nachricht As String = ""
        If okZ1WPiD2 = 1 Then Nachricht = "Wertpapiere anzeigen?" Else Nachricht = "Filter deaktivieren?"
        If chk_ohneKZ.Checked And chk_WPimDepot.Checked Then
            If MessageBox.Show( _
                        "Der Filter funktioniert nur richtig, wenn die " & _
                            "Wertpapiere einzeln angezeigt werden!" & Chr(13) & Chr(10) & _
                        "Bitte deaktivieren Sie den Filter" & Chr(13) & Chr(10) & _
                            "([x] ohne gekennz. Vermögen/Verbindlichk.)" & Chr(13) & Chr(10) & _
                            "oder die Depotanzeige ([x] Wertpapiere im Depot)!" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                            Nachricht, _
                      "ACHTUNG", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                If okZ1WPiD2 = 1 Then chk_WPimDepot.Checked = False Else chk_ohneKZ.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the last character of the combo text as the person number, e.g. a text ending in 2
    ''' gives 2; an empty text or a non-digit ending makes Convert.ToInt16 throw.
    ''' </summary>
    Private ReadOnly Property getPersNr
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property

    ''' <summary>
    ''' Index 0 clears the name; otherwise the name is the combo text without its final character,
    ''' which is the number that getPersNr reads.
    ''' </summary>
    Public Sub AnzeigeImHeader()
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If
        Lbl_ogV.Visible = chk_ohneKZ.Checked
    End Sub
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    ''' <summary>
    ''' Clicking the heading panel or its label toggles the filter panel through chk_Filter, so its
    ''' handler handles visibility and saving.
    ''' </summary>
    Private Sub LabelUEBS_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub


#Region "ClickEvents über das Menü der Vermögenswerte"

    ''' <summary>
    ''' The filter notice and the name label toggle the filter panel the same way.
    ''' </summary>
    Private Sub Lbl_ogV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_ogV.Click, Lbl_Name.Click
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub
    ''' <summary>
    ''' Each menu item, double-click and button below calls ZeileGewaehlt first, so ID is set before
    ''' VVDetailsAufruf reads it; only the new-entry actions skip this check.
    ''' </summary>
    Private Sub Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenToolStripMenuItem.Click
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf(eAenderArt.Anzeigen, M_Prog.eAbsender.Vermoegen)
    End Sub
    Private Sub LiV_Vermoegen_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_Vermoegen.MouseDoubleClick
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf(eAenderArt.Anzeigen, M_Prog.eAbsender.Vermoegen)
    End Sub
    Private Sub Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        VVDetailsAufruf_NEU(M_Prog.eAbsender.Vermoegen)
    End Sub
    Private Sub Löschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf(eAenderArt.Loeschen, M_Prog.eAbsender.Vermoegen)
    End Sub
    Private Sub AufloesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufloesenToolStripMenuItem.Click
        If ZeileGewaehlt(LiV_Vermoegen) Then VVDetailsAufruf(eAenderArt.Aufloesen, M_Prog.eAbsender.Vermoegen)
    End Sub
    Private Sub but_NeuVerm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuVerm.Click
        VVDetailsAufruf_NEU(eAbsender.Vermoegen)
    End Sub
    Private Sub CMI_Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMI_Anzeigen.Click
        If ZeileGewaehlt(LiV_Verbindlichkeiten) Then VVDetailsAufruf(eAenderArt.Anzeigen, M_Prog.eAbsender.Verbindlichkeiten)
    End Sub
    Private Sub LiV_Verbindlichkeiten_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_Verbindlichkeiten.MouseDoubleClick
        If ZeileGewaehlt(LiV_Verbindlichkeiten) Then VVDetailsAufruf(eAenderArt.Anzeigen, M_Prog.eAbsender.Verbindlichkeiten)
    End Sub
    Private Sub CMI_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMI_Neu.Click
        VVDetailsAufruf_NEU(eAbsender.Verbindlichkeiten)
    End Sub
    Private Sub CMI_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMI_Loeschen.Click
        If ZeileGewaehlt(LiV_Verbindlichkeiten) Then VVDetailsAufruf(eAenderArt.Loeschen, M_Prog.eAbsender.Verbindlichkeiten)
    End Sub
    Private Sub AufloesenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufloesenToolStripMenuItem1.Click
        If ZeileGewaehlt(LiV_Verbindlichkeiten) Then VVDetailsAufruf(eAenderArt.Aufloesen, eAbsender.Verbindlichkeiten)
    End Sub
    Private Sub but_NeuVerb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuVerb.Click
        VVDetailsAufruf_NEU(eAbsender.Verbindlichkeiten)
    End Sub

    ''' <summary>
    ''' Returns True on the first selected item whose Tag holds a non-empty Guid and stores that
    ''' Guid in ID. A missing Tag converts to Guid.Empty, so category rows and the blank row lead to
    ''' the notice; an exception shows an error and returns False.
    ''' </summary>
    Private Function ZeileGewaehlt(ByVal lv As ListView) As Boolean
        Dim ii As Integer
        Dim LivTag As ListViewItem
        Try
            For ii = 0 To lv.SelectedItems.Count - 1
                LivTag = lv.SelectedItems.Item(ii)
                ID = LivTag.Tag
                ' Only the first selected item is checked: an empty Guid leaves the loop, a valid
                ' one returns at once.
                If ID.ToString = Guid.Empty.ToString Then Exit For
                Return True
            Next
            MessageBox.Show( _
                    "Sie haben keine Auswahl getroffen." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & _
                    "Bitte wählen Sie aus der Liste einen Eintrag aus, indem Sie " & _
                    "mit der Maus auf eine Zeile klicken.", _
                    "Hinweis", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)
            Return False
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Looks up which dialog page the record opens on, opens the dialog for the chosen action, then
    ''' reloads from the database, rebuilds both lists and scrolls back to the edited row.
    ''' </summary>
    Private Sub VVDetailsAufruf(ByVal AendArt As String, ByVal Abs As M_Prog.eAbsender)
        LiV_Vermoegen.Cursor = Cursors.WaitCursor
        LiV_Verbindlichkeiten.Cursor = Cursors.WaitCursor
        Dim seite As Byte
        Dim o As Object = Class_DBCmd.DB_Scalar("Select byt_DialogSeite FROM VermVerb WHERE ID='" & Me.ID.ToString & "'", M_Prog.oDB.Conn)
        seite = o
        M_Prog.Dialogaufruf(Abs, seite, Me.ID, AendArt)
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()
        ' IIf evaluates both branches, which is harmless here since they are only control
        ' references; the sender decides which list gets the focus.
        ZeileSelektieren(IIf(Abs = M_Prog.eAbsender.Vermoegen, LiV_Vermoegen, LiV_Verbindlichkeiten))
        LiV_Vermoegen.Cursor = Cursors.Default
        LiV_Verbindlichkeiten.Cursor = Cursors.Default
    End Sub
    Private Sub VVDetailsAufruf_NEU(ByVal Abs As M_Prog.eAbsender)
        LiV_Vermoegen.Cursor = Cursors.WaitCursor
        LiV_Verbindlichkeiten.Cursor = Cursors.WaitCursor
        ' New entries have no ID, so nothing is reselected after the reload.
        M_Prog.Dialogaufruf_NEUANLAGE(Abs, "")
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()

        LiV_Vermoegen.Cursor = Cursors.Default
        LiV_Verbindlichkeiten.Cursor = Cursors.Default
    End Sub

#End Region
    ''' <summary>
    ''' The reload runs only when the rate entry dialog ends with OK; DoEvents lets the closed
    ''' dialog vanish before products are recalculated from the new values and both lists are
    ''' refreshed.
    ''' </summary>
    Private Sub But_Schnellerfassung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Schnellerfassung.Click
        Dim Kurs As New Form_Kurserfassung
        Kurs.ShowDialog()
        If Kurs.Result = eAenderArt.OK Then
            Kurs.Dispose()
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            Dim oVVP As Class_VVProdukte = New Class_VVProdukte
            oVVP.AlleProdukteAktualisierenAufgrundNeuemWert()
            oVVP = Nothing

            NeuEinlesen_Daten(True)
            NeuEinlesen_ListView()
            Me.Cursor = Cursors.Default
        Else
            Kurs.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Reloads after the price update dialog whatever its outcome.
    ''' </summary>
    Private Sub but_WPKurse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPKurse.Click
        Dim frmK As New Form_Kursaktualisierung1
        frmK.ShowDialog()
        frmK.Dispose()
        NeuEinlesen_Daten(True)
        NeuEinlesen_ListView()
    End Sub

    ''' <summary>
    ''' Scrolls to the item whose Tag matches ID and focuses the list; the selection is not changed
    ''' here. Exceptions, such as from items without a Guid Tag, are ignored.
    ''' </summary>
    Public Sub ZeileSelektieren(ByVal LIV As ListView)
        Try
            Dim Eintrag As ListViewItem
            For Each Eintrag In LIV.Items
                Dim eintragID As Guid
                eintragID = Eintrag.Tag
                If eintragID.ToString = Me.ID.ToString Then
                    Eintrag.EnsureVisible()
                    Exit For
                End If
            Next
            LIV.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' Resizing reapplies the column layout of the current view mode.
        If rad_Details.Checked Then Groesse() Else Groesse_Kategorie()
    End Sub
    ''' <summary>
    ''' Shares out the width less 20 in the ratio 122:87:63:20:100 over a base of 392, e.g. a
    ''' 412-wide list gives 392 and widths 122, 87, 63, 20, 100. Fix truncates, so a few pixels can
    ''' be left over.
    ''' </summary>
    Private Sub Groesse()
        'Größenänderung
        Dim newsize As Integer
        newsize = LiV_Vermoegen.Width - 20
        With LiV_Vermoegen
            .BeginUpdate()
            .Columns(0).Width = Fix(newsize / 392 * 122)
            .Columns(1).Width = Fix(newsize / 392 * 87)
            .Columns(2).Width = Fix(newsize / 392 * 63)
            .Columns(3).Width = Fix(newsize / 392 * 20)
            .Columns(4).Width = Fix(newsize / 392 * 100)

            'Prozent ausblenden
            .Columns(5).Width = 0
            .EndUpdate()
        End With

        With LiV_Verbindlichkeiten
            .BeginUpdate()
            .Columns(0).Width = Fix(newsize / 392 * 122)
            .Columns(1).Width = Fix(newsize / 392 * 87)
            .Columns(2).Width = Fix(newsize / 392 * 63)
            .Columns(3).Width = Fix(newsize / 392 * 20)
            .Columns(4).Width = Fix(newsize / 392 * 100)

            'Prozent ausblenden
            .Columns(5).Width = 0
            .EndUpdate()
        End With
    End Sub
    Private Sub Groesse_Kategorie()
        Dim newsize As Integer
        Dim neuproz As Integer
        ' Only the name column grows: amount and share keep 100 and 70, e.g. a 414-wide list gives
        ' 410 and a name column of 240. Columns 1 to 3 are hidden.
        newsize = LiV_Vermoegen.Width - 4
        neuproz = Fix(newsize * 100 / 410)
        With LiV_Vermoegen
            .BeginUpdate()
            .Columns(0).Width = newsize - 170
            .Columns(1).Width = 0
            .Columns(2).Width = 0
            .Columns(3).Width = 0
            .Columns(4).Width = 100
            .Columns(5).Width = 70
            .EndUpdate()
        End With

        With LiV_Verbindlichkeiten
            .BeginUpdate()
            .Columns(0).Width = newsize - 170
            .Columns(1).Width = 0
            .Columns(2).Width = 0
            .Columns(3).Width = 0
            .Columns(4).Width = 100
            .Columns(5).Width = 70
            .EndUpdate()
        End With
    End Sub
    Private Sub but_Farbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click
        ' The report choice appears as a context menu slightly above the button instead of a
        ' direct report.
        ContextMenuStripReportwahl.Show(But_Report, New Drawing.Point(1, -10), ToolStripDropDownDirection.Default)
    End Sub
    Private Sub Standard_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Standard_ToolStripMenuItem.Click
        Dim ovvb As Class_VermVerb = New Class_VermVerb
        ' The standard report comes from Class_VermVerb and the detail report from
        ' Class_VVProdukte; both use the current filter, depot option and person number.
        ovvb.Report_VermVerb(2, 3, chk_ohneKZ.Checked, getPersNr, chk_WPimDepot.Checked, 1)
        ovvb = Nothing
    End Sub
    Private Sub Details_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Details_ToolStripMenuItem.Click
        Dim ovvb As Class_VVProdukte = New Class_VVProdukte
        ovvb.Report_VermVerb(2, 3, chk_ohneKZ.Checked, getPersNr, chk_WPimDepot.Checked)
        ovvb = Nothing
    End Sub
    Private Sub But_ReportQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ovvb As Class_VermVerb = New Class_VermVerb
        ovvb.Report_Assets(2, 3, chk_ohneKZ.Checked, getPersNr)
        ovvb = Nothing
    End Sub
    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        Dim ovvb As Class_VermVerb = New Class_VermVerb
        ' The Excel export uses the same filter, person and depot inputs as the standard report.
        ovvb.Report_VermVerb_EXCEL(2, 3, chk_ohneKZ.Checked, getPersNr, chk_WPimDepot.Checked)
        ovvb = Nothing
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help page for this view from the configured help path.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "vermverb.htm")
    End Sub

    Private Sub but_EinstOhneKZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinstOhneKZ.Click
        Dim x As Form_Uebersicht_Nicht_Mitzaehlen
        x = New Form_Uebersicht_Nicht_Mitzaehlen
        x.ShowDialog()
        ' The excluded-items settings dialog only triggers a reload from the database when it ends
        ' with OK.
        If x.Result = eAenderArt.OK Then
            NeuEinlesen_Daten(True)
            NeuEinlesen_ListView()
        End If
        x.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_HistVermEntw.Click
        ' The history form is modal and is disposed once it closes; this form is not refreshed
        ' afterwards.
        Dim frmV As Form_Vermoegensentwicklung = New Form_Vermoegensentwicklung
        frmV.ShowDialog()
        frmV.Dispose()
    End Sub
End Class
