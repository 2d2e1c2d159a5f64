''' <summary>
''' Shows the contracts either as a grouped ListView or as a DataGridView, both built from the
''' DataTable held by oVT, and lets the user filter, open, change or delete them and start reports.
''' Load fills the person and category combos, binds the grid, creates one ListView group per
''' contract category and then runs Filtern once; the start flag keeps the combo and radio handlers
''' from filtering before that point. Filtern builds one RowFilter string, applies it to the grid's
''' bound DataView and rebuilds the ListView with the same string, which sRowFilter keeps for later
''' refreshes. Vertrag_aufrufen takes the ID of the selected row in whichever view is visible, opens
''' the dialog and reloads the data when the dialog reports a change.
''' </summary>
Public Class Form_Vertraege

    ''' <summary>
    ''' Holds the contract table that both the grid and the ListView read; it is reloaded from the
    ''' database after a dialog reports a change.
    ''' </summary>
    Public oVT As New Class_Vertraege
    Private oForm As New Class_Fenster(Me)   'benötigt für ZeileGewählt
    ''' <summary>
    ''' True until the end of Form_Vertraege_Load, so the change handlers of the combos and radio
    ''' buttons ignore events raised while the form is being filled; Load calls Filtern itself once.
    ''' </summary>
    Private start As Boolean = True

    Private dictKat As New Dictionary(Of String, Double)
    Private Entry As KeyValuePair(Of String, Double)
    ''' <summary>
    ''' The last filter built by Filtern, reused by Vertrag_aufrufen so the rebuilt ListView keeps
    ''' the current choice of person, category and status.
    ''' </summary>
    Private sRowFilter As String = ""


#Region "Laden - anzeigen"
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        '-----------
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        'Nur im Entwicklungsmodus anzeigen
        but_reportDesign.Visible = M_Prog.Entwicklung
        but_DetailReportDesign.Visible = M_Prog.Entwicklung
        ' Tooltip for the label of the contract owner, matching the "VI" header given to the owner
        ' column in DataGridView_Einrichten.
        ToolTip2.SetToolTip(LabelVI, M_Prog.oPersonen.VertragsinhaberText)
    End Sub
    '---------------------------------------------------------------------
    Private Sub Form_Vertraege_Load(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the person combo; getPersNr later reads the person number from the last character
        ' of the selected entry's text.
        Com_Pers_Fuellen(com_Pers)
        Lbl_Name.Text = ""
        lblArt.Text = ""

        '-------------------------------
        ' ComboVertragsart laden
        Service.ComboFuellen_ListenKategorie(Me.comiVertragsart, "vertrag", True)
        ' Entry 0 is the "all categories" item; Filtern treats a SelectedValue of 0 as no category
        ' filter, and AnzeigeImHeader shows no category for index 0.
        CType(Me.comiVertragsart.Items(0), cSSI).Text1 = "== alle ==" 'ändern des Eintrages "alle Kategorien"

        '-------------------------------
        ' DGV einrichten
        oVT.DT_aus_DB_fuellen_MitVP()
        ' The grid is bound before its columns are configured, so DataGridView_Einrichten works on
        ' the columns generated from the table.
        Me.DGV_VP.DataSource = oVT.Get_DT

        DataGridView_Einrichten()

        '-------------------------------
        ' weitere Eigerichten
        Kategorien_inLVGroups_einlesen()
        ' Restores the last visibility of the filter panel saved by chk_Filter_CheckedChanged; a
        ' change of Checked here also raises that handler.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        ' The only filtering during load, since the change handlers do nothing while start is
        ' True.
        Filtern()

        ' ListView anzeigen
        LiV_Vertraege.BringToFront()
        LiV_Vertraege.Dock = DockStyle.Fill
        LiV_Vertraege.Visible = True
        ' Raised while start is still True, so rad_ListeGegliedert_CheckedChanged does nothing;
        ' the three lines above already show the ListView.
        rad_ListeGegliedert.Checked = True
        ' From here on, combo and radio changes refilter immediately.
        start = False
    End Sub
    '---------------------------------------------------------------------
    Private Sub Form_Shown(ByVal sender As Object, _
                           ByVal e As System.EventArgs) Handles Me.Shown

        Try
            ' Clears the grid's automatic selection of the first row; if the grid has no rows the
            ' index throws and the exception is ignored.
            Me.DGV_VP.Rows(0).Selected = False
        Catch ex As Exception
        End Try

        AnzeigeImHeader()

    End Sub
#End Region

#Region "DataGridView einrichten"
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub DataGridView_Einrichten()

        ' A read-only grid with single full-row selection; Vertrag_aufrufen reads the selected
        ' row's ID from it when the grid view is active.
        With DGV_VP
            .RowTemplate.Height = 21     '21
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

            '--------------
            'Einrichten der Spalten
            .AutoGenerateColumns = False
            ' Hides every generated column so that only the eight columns configured below are
            ' shown; any other column of the table stays hidden.
            For Each Sp As DataGridViewColumn In .Columns
                Sp.Visible = False
            Next
            '--------------
            Dim Spalte As DataGridViewColumn

            '--------------
            'Vertragsbezeichnung
            Spalte = .Columns("txt_Vertragsbezeichnung")
            Spalte.DisplayIndex = 0
            Spalte.Visible = True
            Spalte.Width = 200
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Spalte.HeaderText = "Vertragsbezeichnung"
            ' The three text columns use Fill, so they share the width left by the fixed-width
            ' date and flag columns.
            Spalte.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Spalte = Nothing

            '--------------
            'Firma
            Spalte = .Columns("txt_Firma1")
            Spalte.DisplayIndex = 1
            Spalte.Visible = True
            Spalte.Width = 180
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Spalte.HeaderText = "Vertragspartner"
            Spalte.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Spalte = Nothing

            '--------------
            Spalte = .Columns("txt_Text")
            Spalte.DisplayIndex = 2
            Spalte.Visible = True
            Spalte.Width = 170
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Spalte.HeaderText = "Vertragskategorie"
            Spalte.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Spalte = Nothing

            '--------------
            'Vertragsbeginn
            Spalte = .Columns("dat_Vertragsbeginn")
            Spalte.DisplayIndex = 4
            Spalte.Visible = True
            Spalte.Width = 85
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Spalte.HeaderText = "Vertragsbeginn"
            Spalte.SortMode = DataGridViewColumnSortMode.Automatic
            ' Dates appear with two-digit day and month and a four-digit year, separated by dots.
            Spalte.DefaultCellStyle.Format = "dd.MM.yyyy"
            Spalte = Nothing

            '--------------
            Spalte = .Columns("dat_Vertragsende")
            Spalte.DisplayIndex = 5
            Spalte.Visible = True
            Spalte.Width = 85
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Spalte.HeaderText = "Vertragsende"
            Spalte.SortMode = DataGridViewColumnSortMode.Automatic
            Spalte.DefaultCellStyle.Format = "dd.MM.yyyy"
            Spalte = Nothing

            '--------------
            'gekündigt zum
            Spalte = .Columns("dat_gekuendigtZum")
            Spalte.DisplayIndex = 6
            Spalte.Visible = True
            Spalte.Width = 85
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Spalte.HeaderText = "gekündigt zum"
            Spalte.SortMode = DataGridViewColumnSortMode.Automatic
            Spalte.DefaultCellStyle.Format = "dd.MM.yyyy"
            Spalte = Nothing

            '--------------
            'Vertrag aufgelöst?
            Spalte = .Columns("jn__geloescht")
            Spalte.DisplayIndex = 7
            Spalte.Visible = True
            Spalte.Width = 55
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Spalte.HeaderText = "aufgelöst"
            Spalte.SortMode = DataGridViewColumnSortMode.Automatic
            Spalte = Nothing


            '--------------
            'Vertragsinhaber
            Spalte = .Columns("byt_Vertragseigner")
            Spalte.DisplayIndex = 8
            Spalte.Visible = True
            Spalte.Width = 30
            Spalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Spalte.HeaderText = "VI"
            Spalte.SortMode = DataGridViewColumnSortMode.Automatic
            Spalte = Nothing

        End With


    End Sub
    '---------------------------------------------------------------------
    Private Sub DGV_VP_CellMouseDown(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_VP.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Selects the row under a right click so a context menu acts on it; a click on the
                ' header row has RowIndex -1, which throws and is ignored.
                Me.DGV_VP.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub
    '---------------------------------------------------------------------
    Private Sub DGV_VP_CellFormatting(ByVal sender As System.Object, _
                                      ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
                                      Handles DGV_VP.CellFormatting

        '-------------------------------------------------------------------
        If e.ColumnIndex = DGV_VP.Columns("jn__geloescht").Index Then
            ' Colors the whole row red, not only this cell, when the contract is marked as
            ' dissolved.
            If DGV_VP.Columns(e.ColumnIndex).Name = "jn__geloescht" Then
                If e.Value = True Then
                    DGV_VP.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                    DGV_VP.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
        '-------------------------------------------------------------------
        If e.ColumnIndex = DGV_VP.Columns("dat_Vertragsende").Index Then
            If DGV_VP.Columns(e.ColumnIndex).Name = "dat_Vertragsende" Then
                ' A row turns red when its end date lies before today; a null end date or one of
                ' today or later leaves the color unchanged. The auto-renewal flag is not
                ' consulted here, unlike in the ListView.
                If IsDBNull(e.Value) OrElse Not e.Value < Today.Date Then
                    'ok alles gut
                Else   'ist 
                    DGV_VP.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                    DGV_VP.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
        '-------------------------------------------------------------------
        'Vertragsbeginn
        If e.ColumnIndex = DGV_VP.Columns("dat_Vertragsbeginn").Index Then
            If DGV_VP.Columns(e.ColumnIndex).Name = "dat_Vertragsbeginn" Then
                ' Same rule for the start: a contract starting tomorrow turns its row red, one
                ' starting today or earlier or with no start date does not.
                If IsDBNull(e.Value) OrElse Not e.Value > Today.Date Then
                    'ok alles gut
                Else   'ist 
                    DGV_VP.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
                    DGV_VP.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
        '-------------------------------------------------------------------
    End Sub
#End Region


#Region "Listview einrichten"
    '-------------------------------------------------------------------------------
    Private Sub Kategorien_inLVGroups_einlesen()
        '-------------------------------------------------------------------------------
        LiV_Vertraege.Groups.Clear()
        '--------------------------
        'Einträge (Gruppen aus der db lesen und in die Group-Koll uebertragen
        Dim sql As String = "SELECT txt_text,lon_IdentNr FROM Listenkategorie " & _
                            "WHERE txt_Kategorie = 'vertrag'"


        ' Reads every category of kind 'vertrag'; each becomes a ListView group whose Name is the
        ' category number, which Daten_einlesen_inListView uses to place each contract.
        Dim Cmd As New OleDb.OleDbCommand(sql, M_Prog.oDB.Conn)
        Try
            ' Opens the shared connection only when needed; the Finally block closes it afterward
            ' whether or not it was open on entry.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()

            '----------------
            Using DbR As OleDb.OleDbDataReader = Cmd.ExecuteReader()
                Do While DbR.Read()
                    'Uebertragen der Kategorie in das Group-Objekt
                    Dim oG As New ListViewGroup

                    ' The group's Name is the text form of lon_IdentNr, so it has to equal
                    ' int_VKategorie.ToString of the contracts for the group lookup when items are
                    ' added.
                    oG.Name = DbR.Item("lon_identNr").ToString
                    oG.Header = DbR.Item("txt_text")

                    ' Und alles uebertragen
                    LiV_Vertraege.Groups.Add(oG)
                Loop
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub Daten_einlesen_inListView(ByVal RowFilter As String)
        '---------------------------------------------------------------------

        Dim oData As System.Data.DataView
        Dim oLi As System.Windows.Forms.ListViewItem = Nothing
        Dim sText As String = ""

        ' The DataView below is separate from the grid's own view, uses the same filter and is
        ' sorted by category, firm and contract number, so the ListView order does not depend on
        ' how the grid is sorted.
        LiV_Vertraege.ShowGroups = True

        'Eigenes Dataview erzeugen zum sortieren nach Kategorie
        oData = New DataView(Me.oVT.Get_DT, RowFilter, "int_VKategorie,  txt_Firma1, txt_Vertragsnummer", DataViewRowState.CurrentRows)

        '---------------------
        '----------------------------
        'oData als listview einlesen
        LiV_Vertraege.Items.Clear()

        Try
            ' BeginUpdate suppresses repainting while items are added; EndUpdate in Finally
            ' restores it even if a row fails.
            LiV_Vertraege.BeginUpdate()


            For i As Integer = 0 To oData.Count - 1
                oLi = New Windows.Forms.ListViewItem(oData(i)("txt_VertragsBezeichnung").ToString)
                ' Looks up the group by name, i.e. by the category number stored in the group's
                ' Name when the groups were read.
                oLi.Group = LiV_Vertraege.Groups(oData(i).Item("int_VKategorie").ToString)

                '----------------
                '"Firma"
                If Not IsDBNull(oData(i)("txt_Firma1")) Then
                    ' Null columns get a single space so every item has the same number of
                    ' subitems and later values stay under their headers.
                    oLi.SubItems.Add(oData(i)("txt_Firma1"))
                Else
                    oLi.SubItems.Add(" ")
                End If

                '----------------
                'Vertragsnummer"
                If Not IsDBNull(oData(i)("txt_Vertragsnummer")) Then
                    oLi.SubItems.Add(oData(i)("txt_Vertragsnummer"))
                Else
                    oLi.SubItems.Add(" ")
                End If

                '----------------
                'Vertragsinhaber
                If Not IsDBNull(oData(i)("byt_Vertragseigner")) Then
                    oLi.SubItems.Add(oData(i)("byt_Vertragseigner")).ToString() 'Vi ist Byte
                Else
                    oLi.SubItems.Add(" ")
                End If

                '----------------
                'Vertragsbeginn-Datum
                If Not IsDBNull(oData(i)("dat_Vertragsbeginn")) Then
                    ' Dates here use the short date format of the current culture, not the fixed
                    ' format used in the grid.
                    oLi.SubItems.Add(CDate(oData(i)("dat_Vertragsbeginn")).ToShortDateString)
                Else
                    oLi.SubItems.Add(" ")
                End If
                '----------------
                'Vertragsende-Datum
                If Not IsDBNull(oData(i)("dat_Vertragsende")) Then
                    oLi.SubItems.Add(CDate(oData(i)("dat_Vertragsende")).ToShortDateString)
                Else
                    oLi.SubItems.Add(" ")
                End If
                '----------------
                'gekündigt zum
                If Not IsDBNull(oData(i)("dat_GekuendigtZum")) Then
                    oLi.SubItems.Add(CDate(oData(i)("dat_GekuendigtZum")).ToShortDateString)
                Else
                    oLi.SubItems.Add(" ")
                End If

                '----------------
                'Vertrag aufgelöst
                If oData(i)("jn__geloescht") = True Then
                    ' Dissolved contracts get the text "erloschen" and a red item; other rows get
                    ' an empty subitem to keep the column count.
                    oLi.SubItems.Add("erloschen")
                    oLi.ForeColor = Color.Red
                Else
                    oLi.SubItems.Add("")
                End If

                '----------------
                'Vertragsende-Datum
                If (Not IsDBNull(oData(i)("dat_Vertragsende")) AndAlso oData(i)("dat_Vertragsende") < Today.Date) And oData(i)("jn__autoverlaengerung") = False Then
                    ' An ended contract is red only if it does not renew automatically; an end
                    ' date last month with jn__autoverlaengerung True keeps the default color.
                    oLi.ForeColor = Color.Red
                End If

                '----------------
                'Vertragsbeginn-Datum
                If Not IsDBNull(oData(i)("dat_Vertragsbeginn")) Then
                    ' A contract whose start lies after today is red as well.
                    If oData(i)("dat_Vertragsbeginn") > Today.Date Then
                        oLi.ForeColor = Color.Red
                    Else
                        'ok
                    End If
                End If

                ' The contract ID in Tag identifies the item when a row is chosen for display,
                ' change or deletion.
                oLi.Tag = oData(i)("ID")
                LiV_Vertraege.Items.Add(oLi)
            Next
        Catch ex As Exception
            ' Errors while building the list are passed to Class_Fehler.Fehler instead of being
            ' rethrown, so the list can end up partly filled.
            Class_Fehler.Fehler(ex)
        Finally
            LiV_Vertraege.EndUpdate()
        End Try

    End Sub
    '---------------------------------------------------------------------

    Private Sub rad_ListeGegliedert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rad_ListeGegliedert.CheckedChanged

        ' During load the visibility is set directly in Form_Vertraege_Load.
        If start Then
            'ok - nichts tun
        Else
            ' Only one of the two views is visible and docked at a time; Vertrag_aufrufen uses
            ' this radio button to decide which view supplies the selected ID.
            If rad_ListeGegliedert.Checked Then 'DGV ausblenden und LiV einblenden
                DGV_VP.Visible = False
                LiV_Vertraege.Visible = True 'einblenden und nach oben
                LiV_Vertraege.BringToFront()
                LiV_Vertraege.Dock = DockStyle.Fill
            Else  'LiV ausblenden und DGV einblenden
                LiV_Vertraege.Visible = False
                DGV_VP.Visible = True
                DGV_VP.BringToFront()
                DGV_VP.Dock = DockStyle.Fill
            End If
        End If 'If start Then

    End Sub
#End Region


#Region "Sonstiges"
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles chk_Filter.CheckedChanged
        '---------------------------------------------------------------------
        'ein-ausblenden des Panel_Filter
        Panel_Filter.Visible = chk_Filter.Checked
        ' The header labels are refreshed, and the choice is stored in M_Prog so the next load of
        ' the form restores it.
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub
    '---------------------------------------------------------------------
    Private Sub PictureBox_close_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles PictureBox_close.Click
        ' Unchecking the box raises chk_Filter_CheckedChanged, which hides the panel and saves the
        ' setting.
        chk_Filter.Checked = False  'Steuerung über EventHandler chk_Filter_CheckedChanged(
    End Sub
    '---------------------------------------------------------------------
    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.MouseEventArgs) _
                                     Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        ' Clicking the header label or panel toggles the filter panel through the same handler.
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub
#End Region


#Region "Filtern"
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles com_Pers.SelectedIndexChanged

        If start Then
            'ok - nichts tun
        Else
            ' Stores the selected index in AnzeigeFuerPerson before refiltering.
            AnzeigeFuerPerson = com_Pers.SelectedIndex
            Filtern()
        End If
    End Sub
    '---------------------------------------------------------------------
    Private Sub comiVertragsart_SelectedIndexChanged(ByVal sender As Object, _
                                                      ByVal e As System.EventArgs) _
                                                      Handles comiVertragsart.SelectedIndexChanged
        If start Then
            'ok - nichts tun
        Else
            Filtern()
        End If
    End Sub
    '---------------------------------------------------------------------
    Private Sub rad_AlleVertraege_CheckedChanged(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs) _
                                                 Handles rad_AlleVertraege.CheckedChanged
        If start Then
            'ok - nichts tun
        Else
            Filtern()
        End If
    End Sub
    '---------------------------------------------------------------------
    Private Sub Filtern()
        '---------------------------------------------------------------------
        sRowFilter = "" 'Zurücksetzen
        ' Person number from the combo text: 0 adds no owner condition, 1 or 2 also include owner
        ' value 3, 3 includes every owner below 4, and 4 to 9 match exactly; e.g. 2 gives
        ' "(byt_Vertragseigner=2 OR byt_Vertragseigner=3)". Any other number leaves this part
        ' empty.
        Select Case getPersNr
            Case 0 'alle
                'alle anzeigen
            Case 1 'Person 1
                sRowFilter = "(byt_Vertragseigner=1 OR byt_Vertragseigner=3)"
            Case 2 'Person 2
                sRowFilter = "(byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
            Case 3 'beide Personen
                sRowFilter = "(byt_Vertragseigner<4)"
            Case 4 To 9 '"Einzelpersonen"
                sRowFilter = "(byt_Vertragseigner=" & getPersNr.ToString & ")"
        End Select

        'Nach Kategorienummer filtern
        Select Case comiVertragsart.SelectedValue
            ' SelectedValue 0 belongs to the "== alle ==" entry and adds nothing; any other value
            ' adds an equality on int_VKategorie, joined with AND when an owner condition exists,
            ' e.g. value 5 with person 1 gives "(byt_Vertragseigner=1 OR byt_Vertragseigner=3) AND
            ' (int_VKategorie = 5)".
            Case 0
            Case Else
                If sRowFilter <> "" Then sRowFilter &= " AND "
                sRowFilter &= "(int_VKategorie = " & comiVertragsart.SelectedValue.ToString & ")"
        End Select

        ' RowFilter einarbeiten
        Select Case True
            ' Select Case True takes the first checked radio button; with "all contracts" checked
            ' no status condition is added.
            Case rad_AktiveVertraege.Checked 'alle Verträge, die nicht geküdigt sind
                If sRowFilter <> "" Then sRowFilter &= " AND "
                ' Active means: end date null, today or later, or already past with auto-renewal;
                ' start date null or not after today; and not dissolved. A contract that ended
                ' last month without auto-renewal is dropped, with auto-renewal it stays. Dates
                ' enter the expression as literals built by Service.DatumInSQL.
                sRowFilter &= "( ((dat_Vertragsende is Null OR dat_Vertragsende >= " & Service.DatumInSQL(Today) & ") OR (dat_Vertragsende < " & Service.DatumInSQL(Today) & " AND jn__autoverlaengerung=true) ) AND (dat_Vertragsbeginn is Null OR dat_Vertragsbeginn <= " & Service.DatumInSQL(Today) & ")  AND (jn__geloescht = false) )"
            Case rad_AlleVertraege.Checked 'alle Verträge
                'nichts zu tun
        End Select

        '-----------
        ' Filterbedingung in DB anwenden
        With DGV_VP
            ' Sets the filter on the DataView behind the grid's CurrencyManager, so the grid shows
            ' the filtered rows; the cast throws unless the bound list is a DataView. The ListView
            ' is rebuilt below with the same string, so both views show the same contracts.
            CType(DirectCast(Me.BindingContext(.DataSource, .DataMember), CurrencyManager).List, DataView).RowFilter = sRowFilter
        End With

        Try
            ' Filtering can reselect the first row; this clears it and ignores the error when no
            ' row is left.
            DGV_VP.Rows(0).Selected = False
        Catch ex As Exception
        End Try

        '------------
        ' Listview aktualisieren
        Daten_einlesen_inListView(sRowFilter)


        '--------------
        ' Anzeige im Header aktualisieren
        AnzeigeImHeader()

    End Sub
    Public Sub AnzeigeImHeader()

        ' Index 0 of the person combo means all persons, so no name is shown.
        If com_Pers.SelectedIndex = 0 Then    'Anzeige Name
            Lbl_Name.Text = ""
        Else
            ' Drops the last character of the entry, the person number read by getPersNr, and
            ' trims the rest; e.g. "Name 2" becomes "Name".
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If

        If comiVertragsart.SelectedIndex = 0 Then
            lblArt.Text = ""
        Else
            lblArt.Text = comiVertragsart.Text
        End If
    End Sub

    '---------------------------------------------------------------------
    Private ReadOnly Property getPersNr() 'Übernimmt die Personennummer aus dem Panel_filter_Verständnispanel
        Get
            ' The last character of the combo text is parsed as the person number, e.g. text
            ' ending in "3" gives 3; a text that does not end in a digit makes Convert.ToInt16
            ' throw.
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
#End Region

#Region "Vertrag aufrufen (Anzeigen-Ändern-Löschen) und Neu"
    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub but_Anzeigen_Click(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles but_Anzeigen.Click
        Vertrag_aufrufen(eAenderArt.Anzeigen)
    End Sub
    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Vertrag_aufrufen(eAenderArt.Anzeigen)
    End Sub
    Private Sub DGV_VP_CellDoubleClick(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                       Handles DGV_VP.CellDoubleClick
        If e.RowIndex > -1 Then Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub
    '-----------
    Private Sub but_Aendern_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles but_Aendern.Click
        Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub
    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub
    Private Sub TSMILIVAendern_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles TSMILIVAendern.Click
        Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub
    Private Sub LiV_Vertraege_MouseDoubleClick(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.MouseEventArgs) _
                                               Handles LiV_Vertraege.MouseDoubleClick
        Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub
    '-----------
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Vertrag_aufrufen(eAenderArt.Loeschen)
    End Sub
    Private Sub but_Loeschen_Click(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Vertrag_aufrufen(eAenderArt.Loeschen)
    End Sub
    Private Sub TSMILIVLoeschen_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles TSMILIVLoeschen.Click
        Vertrag_aufrufen(eAenderArt.Loeschen)
    End Sub
    '-----------
    Private Sub Vertrag_aufrufen(ByVal AenderArt As eAenderArt)
        ' Guid.Empty stands for "no row selected".
        Dim ID As Guid = Guid.Empty
        '-----------
        LiV_Vertraege.Cursor = Cursors.WaitCursor
        DGV_VP.Cursor = Cursors.WaitCursor
        '-----------
        If AenderArt <> eAenderArt.Neu Then
            ' Every call except a new entry needs a selected row; without one the method jumps to
            ' the label that resets the cursors.
            If rad_ListeGegliedert.Checked Then
                If Not oForm.ZeileGewaehlt(LiV_Vertraege, ID) Then GoTo WiederAnzeigen
            Else
                ID = oForm.DGV_GewaehlteZeile_ID(DGV_VP)
                If ID = Guid.Empty Then
                    LiV_Vertraege.Cursor = Cursors.WaitCursor
                    DGV_VP.Cursor = Cursors.WaitCursor
                    GoTo WiederAnzeigen
                End If
            End If
        End If

        Dim Zielseite As Byte = 1
        ' The dialog page stored with the contract decides which page opens first; when the query
        ' yields nothing numeric, page 1 is used.
        Dim erg As Object = Class_DBCmd.DB_Scalar("Select byt_DialogSeite FROM Vertrag WHERE ID='" & ID.ToString & "'", oDB.Conn)
        If IsNumeric(erg) Then Zielseite = erg

        '-----------
        Dim Beendet As eAenderArt
        ' Both dialog helpers return how the dialog ended. Data is reloaded only when it ended
        ' with a change; a cancel or a pure display keeps the current table and list, and the
        ' rebuilt list uses sRowFilter so the current filter stays.
        If AenderArt = eAenderArt.Neu Then
            Beendet = Dialogaufruf_NEUANLAGE(eAbsender.Vertrag, "")
        Else
            Beendet = Dialogaufruf(eAbsender.Vertrag, Zielseite, ID, AenderArt)
        End If
        '-----------
        If (Beendet <> eAenderArt.Abbruch And Beendet <> eAenderArt.Anzeigen) Then
            '--------------
            'Neue Eigenschaften einlesen
            oVT.DT_aus_DB_fuellen_MitVP()
            '--------------
            'Neue Daten in ListView anzeigen
            Daten_einlesen_inListView(sRowFilter)
        End If
' Reached both after the dialog and by the jumps above when nothing was selected.
WiederAnzeigen:
        LiV_Vertraege.Cursor = Cursors.Default
        DGV_VP.Cursor = Cursors.Default
    End Sub
    '-----------
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles NeuToolStripMenuItemDGV.Click, NeuToolStripMenuItem.Click, but_Neu.Click

        ' All three "new" entries only show this message; contracts are created from the other
        ' areas it names.
        MessageBox.Show("Die Neuanlage eines Vertrages ist derzeit nur über die Anlage " & _
                        "der Forderung (Vermögen) oder Verbindlichkeit (Kreditvertrag), einer regelmäßigen (vertragsgebundenen) Einnahme oder Ausgabe oder eines Versicherungsvertrages möglich." & vbNewLine & vbNewLine & _
                        "Klicken Sie im Auswahl-Menü auf den Button [Vermögen Verbindlichkeiten] oder den Button [Einnahmen Ausgaben] oder hier auf [Versicherungsverträge]" _
                         , "Vertragsneuanlage", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
#End Region


    Private Sub Form_Vertraege_FormClosing(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                           Handles Me.FormClosing
        ' Releases the form's references to the contract data and the window helper.
        oVT = Nothing
        oForm = Nothing
    End Sub

    Private Sub but_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Repot.Click
        '-----------------
        'Abfrage der Sortierung
        Dim oFWahl As New Form_ReportWahl
        oFWahl.but_1.Text = "sortiert nach Vertragsart"
        oFWahl.but_2.Text = "sortiert nach Firma"
        ' Wahl carries the sort order picked in the selection dialog; a value of 0 ends the method
        ' without a report.
        oFWahl.ShowDialog()
        Dim Wahl As Byte = oFWahl.Wahl
        oFWahl.Dispose()

        If Wahl = 0 Then Exit Sub
        '------------------------

        Dim oVT As New Class_Vertraege
        ' Uses a fresh Class_Vertraege that shadows the field oVT and passes the person number of
        ' the current combo entry.
        oVT.Report_Vertraege(2, getPersNr, True, Wahl)
        '2...Reportdesign-Druck,1 ...Reportdesign-Anzeige
        'PErsonen-Nr
        'True...Filter
        'Wahl: wie Sortierung
        oVT = Nothing
    End Sub

    Private Sub but_reportDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_reportDesign.Click
        '-----------------
        'Abfrage der Sortierung
        Dim oFWahl As New Form_ReportWahl
        oFWahl.but_1.Text = "sortiert nach Vertragsart"
        oFWahl.but_2.Text = "sortiert nach Firma"
        oFWahl.ShowDialog()
        Dim Wahl As Byte = oFWahl.Wahl
        oFWahl.Dispose()

        If Wahl = 0 Then Exit Sub
        '------------------------

        Dim oVT As New Class_Vertraege
        ' The design mode passes person number 0 instead of the current selection.
        oVT.Report_Vertraege(1, 0, True, Wahl)
        '1 ...Anzeige ein Reportdesign in Programm
        'PErsonen-Nr
        'True...Filter
        'Wahl: wie Sortierung
        oVT = Nothing
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the topic vertraege.htm from the help file at M_Prog.HilfePfad.
        System.Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "vertraege.htm")
    End Sub

    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        ' Exports through the field oVT with the current person number and whether all contracts,
        ' rather than only active ones, are selected.
        oVT.Report_Vertraege_EXCEL(getPersNr, rad_AlleVertraege.Checked, 1)
    End Sub

    Private Sub but_DetailReportDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_DetailReportDesign.Click
        Dim oV As New Class_Vertraege
        ' Opens the detail report with the same mode, person and filter arguments as the design
        ' report above.
        oV.Report_Vertraege_Details(1, 0, True)
        oV = Nothing
    End Sub
End Class
