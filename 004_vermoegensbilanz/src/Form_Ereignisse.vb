' Shows a customer's appointments, or in a second mode every customer's appointments, in a grid
' that can be filtered, edited and reported on. The form is opened through Aufruf or
' AufrufAlleKunden, never by Show alone. Each entry point sets the AlleKunden mode and builds a
' Class_Termine, and Daten_Neu_Einlesen then builds its table, filters it and binds the grid.
' After that, every filter control goes through DV_Filtern and AnzeigeImHeader. Edits, the
' done/not-done toggle and new entries all reload the data and then restore the scroll position
' and the selected row by the appointment ID. The start flag holds back all filter handlers until
' setup has finished.
Imports System.Data.OleDb

Imports vermoegensbilanz.Class_DBCmd
Public Class Form_Ereignisse
    ''' <summary>
    ''' Holds the appointment table and its filtered view; it is created in Aufruf or
    ''' AufrufAlleKunden, and any handler that reaches DV_Filtern before then would fail on Nothing.
    ''' </summary>
    Private oT As Class_Termine
    ''' <summary>
    ''' Stays True while the entry points preset the combos, so that their SelectedIndexChanged
    ''' handlers exit early. Aufruf sets com_Pers before oT exists, so filtering at that point would
    ''' call into Nothing.
    ''' </summary>
    Private start As Boolean = True
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Chooses the all-customers mode: no person filter, a customer column in the grid, and
    ''' separate report, export and help paths.
    ''' </summary>
    Private AlleKunden As Boolean = False
    Private TT_Hinweis As New ToolTip

    ''' <summary>
    ''' Paints the header gradient and adapts the form for the single-user case, where the intern
    ''' filter and the report button meant for handing out are hidden.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If MaxUser < 2 Then
            but_Report_zurAush.Visible = False
            but_Repot_intern.Text = "ohne Details"
            but_Report_intern_Details.Text = "mit Details"
            com_intern.Visible = False
            Label3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the form for one customer, with the person filter preset from the shared
    ''' AnzeigeFuerPerson index.
    ''' </summary>
    Public Sub Aufruf()
        AlleKunden = False
        Com_Pers_Fuellen(com_Pers)
        oForm.FormEinrichten()
        Try
            ' A stored index that no longer fits the refilled person list throws; the code then
            ' falls back to the first entry and also resets the shared value.
            com_Pers.SelectedIndex = AnzeigeFuerPerson
        Catch ex As Exception
            com_Pers.SelectedIndex = 0
            AnzeigeFuerPerson = 0
        End Try

        chk_erledigteAnzeigen.Text = "auch erledigte Termine"
        lbl_Name.Text = ""
        LabelHeute.Text = Format(Now, "ddd  dd.MM.yyyy  HH:mm")

        If Com_Zeitraum.Items.Count > 2 Then Com_Zeitraum.SelectedIndex = 3
        If com_intern.Items.Count > 0 Then com_intern.SelectedIndex = 0
        If com_TageAb.Items.Count > 2 Then com_TageAb.SelectedIndex = 3
        If com_EreignisFilter.Items.Count > 0 Then com_EreignisFilter.SelectedIndex = 0
        Service.ComboFuellen_StringsAus_Liste(com_EreignisFilter, "Termin Ereignis", True)
        Service.ComboFuellen_StringsAus_Liste(Com_Aktionsfilter, "Termin Aktion", True)

        ' The table is created only after the combos are preset, and start is still True here, so
        ' none of those changes has filtered yet; Daten_Neu_Einlesen does the first filtering
        ' itself.
        oT = New Class_Termine(False)
        Daten_Neu_Einlesen()
        ' Restores whether the filter panel was open last time; AnzeigeImHeader exits here because
        ' start is still True.
        chk_Filter.Checked = EinstellungenAnzeigen
        MandantAktivierenToolStripMenuItem.Visible = False
        start = False

        AnzeigeImHeader()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Opens the form for all customers at nearly the main window's size. It hides every control
    ''' that needs a single customer: the person choice, new entries, and the report buttons for
    ''' handing out and for details.
    ''' </summary>
    Public Sub AufrufAlleKunden()
        AlleKunden = True
        Me.Height = M_Prog.MainForm.Height - 20
        Me.Width = M_Prog.MainForm.Width - 20
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Termine aller Kunden"

        oForm.FormEinrichten()

        chk_erledigteAnzeigen.Text = "auch erledigte Termine"
        lbl_Name.Text = ""
        LabelHeute.Text = Format(Now, "ddd  dd.MM.yyyy  HH:mm")

        If Com_Zeitraum.Items.Count > 2 Then Com_Zeitraum.SelectedIndex = 3
        If com_intern.Items.Count > 0 Then com_intern.SelectedIndex = 0
        If com_TageAb.Items.Count > 2 Then com_TageAb.SelectedIndex = 3
        If com_EreignisFilter.Items.Count > 0 Then com_EreignisFilter.SelectedIndex = 0
        Service.ComboFuellen_StringsAus_Liste(com_EreignisFilter, "Termin Ereignis", True)
        Service.ComboFuellen_StringsAus_Liste(Com_Aktionsfilter, "Termin Aktion", True)
        com_Pers.Visible = False
        LabelAnzFuer.Visible = False
        but_Neu.Visible = False
        but_Report_zurAush.Visible = False
        TSMI_Neu.Visible = False
        but_Report_intern_Details.Visible = False

        ' The True argument matches the AlleKunden flag that Daten_Neu_Einlesen passes on to the
        ' table builder.
        oT = New Class_Termine(True)
        Daten_Neu_Einlesen()
        chk_Filter.Checked = EinstellungenAnzeigen
        LabelHinweis.Text = "Sie können dieses Fenster geöffnet lassen"
        start = False

        AnzeigeImHeader()
        Me.Show()


    End Sub

    ''' <summary>
    ''' After showing the form, scrolls to the first row that is either not done or dated today or
    ''' later. This skips past past appointments that are already done.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DGV.ClearSelection()
        Catch ex As Exception
            'Nix 
        End Try

        Dim neuPos As Integer
        Try
            neuPos = 0
            ' Takes the first row that matches. If row 0 matches, or no row does, neuPos stays 0
            ' and the scroll position is left as it is; a DBNull cell throws, and the handler
            ' catches that.
            For i = 0 To DGV.Rows.Count - 1
                If DGV.Rows(i).Cells("jn__erledigt").Value = False OrElse _
                    DGV.Rows(i).Cells("dat_Datum").Value >= Today.Date Then
                    neuPos = i : Exit For
                End If
            Next
            If neuPos > 0 Then
                DGV.FirstDisplayedScrollingRowIndex = neuPos
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Remembers the chosen person in the shared AnzeigeFuerPerson so the next opening starts with
    ''' it, then refilters and updates the header.
    ''' </summary>
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If start = True Then Exit Sub
        AnzeigeFuerPerson = com_Pers.SelectedIndex
        DV_Filtern()
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Reads only the last character of the person entry, so each entry must end in a single digit;
    ''' for example, an entry ending in "2" gives 2.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the table, applies the current filters and binds the grid; the column layout is set
    ''' up again after each binding.
    ''' </summary>
    Private Sub Daten_Neu_Einlesen() 'Datenquelle wird neu erstellt
        oT.Termintabelle_Erstellen3(AlleKunden)
        DV_Filtern()
        ' Mono's grid binds anew when its window is made, dropping the columns set up below; both
        ' calls show the form only afterwards, so the grid's window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = oT.DV_Termine
        DataGridView_Einrichten()
    End Sub

    ''' <summary>
    ''' Turns the filter controls into arguments for oT.Termine_DataViewFilter. The value 9999
    ''' stands for no limit, used when the first three characters of a range combo are not numeric.
    ''' </summary>
    Private Sub DV_Filtern()
        Dim internKennung As String
        Dim tage As Integer = 9999
        ' Needs at least three characters in the text, or Substring throws; for example, "alle"
        ' gives "all", which is not numeric, so tage stays 9999.
        If IsNumeric(Com_Zeitraum.Text.Substring(0, 3)) Then
            tage = Com_Zeitraum.Text.Substring(0, 3)
        End If
        Dim erl As Boolean = chk_erledigteAnzeigen.Checked
        Dim tageAb As Integer = 9999
        ' The look-back range for done appointments applies only while they are shown; otherwise
        ' tageAb stays 9999.
        If chk_erledigteAnzeigen.Checked Then
            If IsNumeric(com_TageAb.Text.Substring(0, 3)) Then
                tageAb = com_TageAb.Text.Substring(0, 3)
            End If
        End If

        ' Maps the first letter of the intern combo to a code: "o" gives 1, "n" gives 2, and
        ' anything else, including an empty text, gives 0.
        Dim filtInt As Byte = 0
        If com_intern.Text.Length > 0 Then
            internKennung = com_intern.Text.Substring(0, 1)
            If internKennung = "o" Then
                filtInt = 1
            ElseIf internKennung = "n" Then
                filtInt = 2
            End If
        End If

        Dim filterE As String = com_EreignisFilter.Text
        Dim filterA As String = Com_Aktionsfilter.Text
        ' In all-customers mode the person number passed is 0 instead of the digit read from
        ' com_Pers.
        If AlleKunden = False Then
            oT.Termine_DataViewFilter(tageAb, tage, filtInt, erl, filterE, filterA, getPersNr)
        Else
            oT.Termine_DataViewFilter(tageAb, tage, filtInt, erl, filterE, filterA, 0)
        End If
    End Sub

    Private Sub DataGridView_Einrichten()
        With DGV
            .RowTemplate.Height = 24
            .AutoGenerateColumns = True

            Dim dgvc As DataGridViewColumn
            For Each dgvc In .Columns
                dgvc.Visible = False
            Next

            ' The hinweis column is the only one left editable.
            Dim COL = .Columns("hinweis")
            COL.DisplayIndex = 0
            COL.SortMode = DataGridViewColumnSortMode.Automatic
            COL.ReadOnly = False
            COL.Width = 50
            COL.HeaderText = ""
            COL.Visible = True
            COL = Nothing

            COL = .Columns("dat_Datum")
            COL.DisplayIndex = 1
            COL.SortMode = DataGridViewColumnSortMode.Automatic
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            COL.ReadOnly = True
            COL.Width = 100
            COL.HeaderText = "Termin"
            COL.DefaultCellStyle.Format = "dd.MM.yyyy  HH:mm"
            COL.Visible = True
            COL = Nothing

            ' The customer name column is shown only in all-customers mode, at display position 2.
            If AlleKunden = True Then
                COL = .Columns("txt_KundenName")
                COL.DisplayIndex = 2
                COL.SortMode = DataGridViewColumnSortMode.Automatic
                COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                COL.ReadOnly = True
                COL.Width = 130
                COL.HeaderText = "Kunde"
                COL.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                COL.Visible = True
                COL = Nothing
            End If



            COL = .Columns("txt_Anlass")
            COL.DisplayIndex = 4
            COL.SortMode = DataGridViewColumnSortMode.Automatic
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            COL.ReadOnly = True
            COL.Width = 100
            COL.HeaderText = "Art, Ereignis"
            COL.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            COL.Visible = True
            COL = Nothing

            COL = .Columns("txt_Aktion")
            COL.DisplayIndex = 5
            COL.SortMode = DataGridViewColumnSortMode.Automatic
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            COL.ReadOnly = True
            COL.Width = 100
            COL.HeaderText = "Aktion"
            COL.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            COL.Visible = True
            COL = Nothing

            COL = .Columns("txt_sText")
            COL.DisplayIndex = 6
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            COL.ReadOnly = True
            COL.Width = 200
            COL.HeaderText = "Beschreibung"
            COL.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            COL.Visible = True
            COL = Nothing

            COL = .Columns("wae_Betrag")
            COL.DisplayIndex = 7
            COL.Width = 80
            COL.SortMode = DataGridViewColumnSortMode.Automatic
            COL.ReadOnly = True
            COL.HeaderText = "Betrag"
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            COL.DefaultCellStyle.Format = "n"
            COL.Visible = True
            COL = Nothing

            COL = .Columns("byt_PersNr")
            COL.DisplayIndex = 8
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            COL.ReadOnly = True
            COL.Width = 30
            COL.HeaderText = "VI"
            COL.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            COL.Visible = True
            COL = Nothing


            COL = .Columns("intern")
            COL.DisplayIndex = 9
            COL.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            COL.ReadOnly = True
            COL.Width = 41
            COL.HeaderText = "intern"
            COL.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ' Matches the constructor: the intern column is shown only when more than one user is
            ' licensed.
            COL.Visible = MaxUser > 1
            COL = Nothing
        End With
        ' Clears the start flag here too, because this runs at the end of every reload, including
        ' the first one during setup.
        start = False
    End Sub

    ''' <summary>
    ''' A right-click selects the row under the pointer, so the context menu acts on that row; a
    ''' header click has RowIndex -1, and the exception it causes is caught.
    ''' </summary>
    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Try
            DGV.Rows(e.RowIndex).Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A click below the header row first clears the selection; clicks on the header are left alone
    ''' so that sorting keeps the selection.
    ''' </summary>
    Private Sub DGV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseDown
        If e.Y <= DGV.ColumnHeadersHeight Then Exit Sub
        DGV.ClearSelection()
    End Sub

    ''' <summary>
    ''' Colours the whole row red through its DefaultCellStyle when the appointment date lies before
    ''' today; only the date column's cells trigger the check.
    ''' </summary>
    Private Sub DGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        If e.ColumnIndex <> DGV.Columns("dat_Datum").Index Then Exit Sub

        If e.Value < Today.Date Then
            DGV.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Shared by all four filter combos. The header is updated first, but AnzeigeImHeader has its
    ''' own start check, so during setup neither step does anything.
    ''' </summary>
    Private Sub Com_FILTER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_intern.SelectedIndexChanged, Com_Aktionsfilter.SelectedIndexChanged, Com_Zeitraum.SelectedIndexChanged, com_EreignisFilter.SelectedIndexChanged
        AnzeigeImHeader()
        If start = True Then Exit Sub


        DV_Filtern()
    End Sub

    ''' <summary>
    ''' Shows or hides the filter panel and stores the choice in the shared EinstellungenAnzeigen,
    ''' which Aufruf reads back on the next opening.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    ''' <summary>
    ''' Clicking the header panel or its summary labels toggles the filter panel.
    ''' </summary>
    Private Sub PanelLabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, Label_Erledigte.MouseClick, Label_Zeitraum.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    ''' <summary>
    ''' Writes a short summary of the current filters into the header labels, and does nothing while
    ''' start is set.
    ''' </summary>
    Public Sub AnzeigeImHeader()

        If start = True Then Exit Sub
        If AlleKunden = False Then
            If com_Pers.SelectedIndex = 0 Then
                lbl_Name.Text = ""
            Else
                ' Removes the trailing person digit that getPersNr reads; for example, "Meier 2"
                ' becomes "Meier".
                lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
            End If
        End If

        If Com_Zeitraum.Text.ToLower = "alle" Then
            Label_Zeitraum.Text = "alle"
        Else
            ' Takes the text before the first "-"; an entry other than "alle" without a hyphen
            ' makes IndexOf return -1, and Substring then throws.
            Label_Zeitraum.Text = "der nächsten " & Com_Zeitraum.Text.Substring(0, Com_Zeitraum.Text.IndexOf("-"))
        End If

        If chk_erledigteAnzeigen.Checked = True Then
            If com_TageAb.Text.ToLower = "alle" Then
                Label_Erledigte.Text = "erl.T."
            Else
                Label_Erledigte.Text = "erl.T. " & com_TageAb.Text
            End If
        Else
            Label_Erledigte.Text = ""
        End If

        ' Marks the view as filtered when any of the three text filters is non-empty.
        If Com_Aktionsfilter.Text <> "" OrElse _
            com_EreignisFilter.Text <> "" OrElse com_intern.Text <> "" Then
            Label_gefiltert.Visible = True
        Else
            Label_gefiltert.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' The look-back combo is visible only while done appointments are included; the checkbox text
    ''' changes so that it reads together with the combo as one phrase.
    ''' </summary>
    Private Sub chk_erledigteAnzeigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_erledigteAnzeigen.CheckedChanged
        If start = True Then Exit Sub
        com_TageAb.Visible = chk_erledigteAnzeigen.Checked
        chk_erledigteAnzeigen.Text = IIf(chk_erledigteAnzeigen.Checked, "auch erledigte Termine der letzten", "auch erledigte Termine")
        DV_Filtern()
        AnzeigeImHeader()
        DGV.ClearSelection()
    End Sub

    Private Sub com_TageAb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_TageAb.SelectedIndexChanged
        If start = True Then Exit Sub
        com_TageAb.Visible = chk_erledigteAnzeigen.Checked
        DV_Filtern()
        DGV.ClearSelection()
        AnzeigeImHeader()
    End Sub


    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex > -1 Then Details_aufrufen(eAenderArt.Aendern)
    End Sub

    Private Sub TSMI_Termin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Termin.Click
        Details_aufrufen(eAenderArt.Aendern)
    End Sub

    Private Sub TSMI_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Neu.Click
        Details_aufrufen(eAenderArt.Neu)
    End Sub

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Details_aufrufen(eAenderArt.Neu)
    End Sub

    ''' <summary>
    ''' Opens the detail dialog for a new or existing appointment and then reloads the grid. It
    ''' restores the previous scroll offset and selects the affected row again, found by its ID.
    ''' </summary>
    Private Sub Details_aufrufen(ByVal aend As eAenderArt)
        Dim IDAend As Guid
        Dim ID As Guid
        Dim newPos As Integer = 0
        Dim oldPos As Integer = 0
        ' For an edit, a row must be selected; the selected index and the first visible row are
        ' remembered before the reload changes the grid.
        If aend <> eAenderArt.Neu Then
            IDAend = oForm.DGV_GewaehlteZeile_ID(DGV)
            If IDAend = Guid.Empty Then
                TT_Hinweis.ToolTipTitle = "Keine Zeile markiert"
                TT_Hinweis.ToolTipIcon = ToolTipIcon.Warning
                TT_Hinweis.Show("Bitte wählen Sie zuerst eine Zeile.", Me, 50, 50, 1)
                TT_Hinweis.Show("Bitte wählen Sie zuerst eine Zeile.", Me, 50, 50, 1500)
                Exit Sub
            End If
            ID = DGV_GewaehlteZeile_IDVertrag(DGV)
            oldPos = DGV.SelectedRows(0).Index
            newPos = DGV.FirstDisplayedScrollingRowIndex
        End If

        Dim form As New Form_Ereignis
        If aend = eAenderArt.Neu Then
            ' New entries need the current customer from the shared IDKunde, so in all-customers
            ' mode the method returns without opening the dialog.
            If AlleKunden = False Then
                form.Aufruf(aend, IDAend, "", IDKunde)
            Else
                Exit Sub
            End If
        Else
            ' The selected row's bound data supplies the purpose text and the customer ID for the
            ' dialog.
            form.Aufruf(aend, IDAend, DGV.SelectedRows(0).DataBoundItem("vwzweck"), DGV.SelectedRows(0).DataBoundItem("id__idKunde"))
        End If

        If form.Result <> eAenderArt.Abbruch Then
            Daten_Neu_Einlesen()
            ' After creating a new entry, its ID comes from the dialog, so the new row is the one
            ' selected.
            If aend = eAenderArt.Neu And (form.Result = eAenderArt.Neu) Then IDAend = form.ID
            If aend <> eAenderArt.Loeschen Then
                Try
                    ' If the ID is not found after reloading, oldPos keeps its earlier value; an
                    ' index that is out of range throws and is caught.
                    For i = 0 To DGV.RowCount - 1
                        If DGV.Rows(i).Cells("ID").Value = IDAend Then oldPos = i : Exit For
                    Next
                    DGV.FirstDisplayedScrollingRowIndex = newPos
                    DGV.Rows(oldPos).Selected = True
                Catch ex As Exception

                End Try
            End If
            If aend = eAenderArt.Loeschen Then DGV.FirstDisplayedScrollingRowIndex = newPos
        End If
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Asks the main window to switch to the customer of the selected row; this menu entry is
    ''' hidden in single-customer mode.
    ''' </summary>
    Private Sub MandantAktivierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MandantAktivierenToolStripMenuItem.Click
        Dim IDKunde As Guid
        Try
            If DGV.SelectedRows.Count = 0 Then
                TT_Hinweis.ToolTipTitle = "Keine Zeile markiert"
                TT_Hinweis.ToolTipIcon = ToolTipIcon.Warning
                TT_Hinweis.Show("Bitte wählen Sie zuerst eine Zeile.", Me, 50, 50, 1)
                TT_Hinweis.Show("Bitte wählen Sie zuerst eine Zeile.", Me, 50, 50, 1500)
                Exit Sub
            End If
            IDKunde = DGV.SelectedRows(0).DataBoundItem("ID__idKunde")
        Catch ex As Exception
            Exit Sub
        End Try

        If IDKunde = Guid.Empty Then Exit Sub

        M_Prog.MainForm.Kundenwechsel_Fremdaufruf(IDKunde)
    End Sub

    ''' <summary>
    ''' Returns the contract ID of the selected row. It returns Guid.Empty when no row is selected
    ''' (after a notice), when the row is marked as manual, or when an error occurs, which is
    ''' logged.
    ''' </summary>
    Private Function DGV_GewaehlteZeile_IDVertrag(ByVal DGV As DataGridView) As Guid
        With DGV
            Try
                If .SelectedRows.Count = 0 Then
                    Dim FORM = New Form_KurzhinweisNEU(1, "Keine Zeile markiert", "Keine Zeile markiert", 2, 2)
                    FORM.ShowDialog()
                    FORM.Dispose()
                    Return Guid.Empty
                End If
                If CBool(.SelectedRows(0).Cells("jn__manuell").Value) = False Then
                    Return .SelectedRows(0).Cells("ID__idVertrag").Value
                Else
                    Return Guid.Empty
                End If

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_Terminhinweis > DGV_GewaehlteZeile_IDVertrag")
                Return Guid.Empty
            End Try
        End With
    End Function

    Private Sub TSMI_erledigt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_erledigt.Click
        ErledigtUnerledigtSetzen(True)
    End Sub

    Private Sub TSMI_Unerledigt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Unerledigt.Click
        ErledigtUnerledigtSetzen(False)
    End Sub

    ''' <summary>
    ''' Marks the selected appointment as done or not done directly in the database. It then
    ''' reloads, restores the scroll offset and selects the same appointment again.
    ''' </summary>
    Private Sub ErledigtUnerledigtSetzen(ByVal AufErledigtSetzen As Boolean)
        Dim ret As Integer
        Dim IDTermin As Guid
        Dim neueZeilePos As Integer = 0
        Dim neueZeileNr As Integer = 0
        IDTermin = oForm.DGV_GewaehlteZeile_ID(DGV)
        If IDTermin = Guid.Empty Then
            TT_Hinweis.ToolTipTitle = "Keine Zeile markiert"
            TT_Hinweis.ToolTipIcon = ToolTipIcon.Warning
            TT_Hinweis.Show("Bitte wählen Sie zuerst eine Zeile.", Me, 50, 50, 1)
            TT_Hinweis.Show("Bitte wählen Sie zuerst eine Zeile.", Me, 50, 50, 1500)
            Exit Sub
        End If

        neueZeilePos = DGV.FirstDisplayedScrollingRowIndex

        ' Boolean.ToString writes True or False, which Access SQL accepts as literals; the ID is
        ' written in the {Guid {...}} literal form.
        ret = db_ExecuteNonQuery("UPDATE " & _
                "Termine " & _
                "SET jn__Erledigt=" & AufErledigtSetzen.ToString & " " & _
                 "WHERE ID={Guid {" & IDTermin.ToString() & "}}", oDB.Conn)

        ' Zero affected rows means no appointment had this ID; the error is reported and the grid
        ' is left as it was.
        If ret = 0 Then
            Class_Fehler.Fehler("Termin konnte nicht geändert werden." & _
                      " Form_Ereignisse > ErledigtUnerledigtSetzen")
            Exit Sub
        End If
        Daten_Neu_Einlesen()

        ' If the appointment no longer passes the filter, for example after it is marked as done
        ' while done ones are hidden, neueZeileNr stays 0 and the first row is selected.
        For i As Integer = 0 To DGV.RowCount - 1
            If DGV.Rows(i).Cells("ID").Value = IDTermin Then neueZeileNr = i : Exit For
        Next
        Try
            DGV.FirstDisplayedScrollingRowIndex = neueZeilePos
            DGV.Rows(neueZeileNr).Selected = True
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub but_Report_zurAush_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report_zurAush.Click
        ' Changing the intern filter raises its SelectedIndexChanged handler, which refilters the
        ' view; DoEvents lets the grid update before the report is built.
        com_intern.SelectedIndex = 1
        Application.DoEvents()
        oT.Report_Termine(2, getPersNr, True, False)
    End Sub

    Private Sub but_Repot_intern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Repot_intern.Click
        If AlleKunden = False Then
            oT.Report_Termine(2, getPersNr, False, False)
        Else
            oT.ReportAufruf_TT_AlleKunden()
        End If
    End Sub

    ''' <summary>
    ''' Offers to include done appointments first, because details are mostly recorded on those;
    ''' setting the checkbox refilters through its CheckedChanged handler.
    ''' </summary>
    Private Sub but_Report_intern_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report_intern_Details.Click
        If chk_erledigteAnzeigen.Checked = False Then
            If MessageBox.Show("Details sind meist bei bereits erledigten Terminen erfasst. " & vbCrLf & _
                                "Derzeit werden diese aber nicht angezeigt. " & vbCrLf & _
                                "Sollen die erledigten Termine der letzten 30 Tage mit angezeigt werden?", "", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                chk_erledigteAnzeigen.Checked = True
                AnzeigeImHeader()
                Application.DoEvents()
            End If
        End If
        oT.Report_Termine(2, getPersNr, False, True)
    End Sub

    ''' <summary>
    ''' The single-customer export uses the current person number, and the all-customers export uses
    ''' its own routine.
    ''' </summary>
    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        If AlleKunden = False Then
            oT.Report_Termine_EXCEL(2, getPersNr)
        Else
            oT.Termine_AlleKunden_ExportInExcel(12)
        End If
    End Sub

    ''' <summary>
    ''' Each mode opens its own topic in the program's help file.
    ''' </summary>
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        If AlleKunden = True Then
            Help.ShowHelp(Me, M_Prog.HilfePfad, "termineallekunden.htm") 'ansonsten termine.htm
        Else
            Help.ShowHelp(Me, M_Prog.HilfePfad, "termine.htm")
        End If


    End Sub

    ''' <summary>
    ''' The tooltip is created by the form itself, not by the designer, so it is disposed here.
    ''' </summary>
    Private Sub Form_Ereignisse_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        TT_Hinweis.Dispose()
    End Sub

    Private Sub Form_Ereignisse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
