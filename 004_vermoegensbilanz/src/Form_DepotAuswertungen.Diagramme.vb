' Drives the LBS tab of the depot analysis form, which holds a DevExpress chart with five named
' series (Branchen, Laender, Sicherheit, Wertpapiere, WPArt) and a ListView listing the holdings
' behind the chosen breakdown. Daten_Diagramm_LBS binds all five series to one data source, and
' Daten_Fuer_LiVs_laden fills the form-level DataTables that the ListView fillers read. Each
' Chart_ method selects the tab and runs LBS_Daten_laden once, guarded by the LBS_Daten_geladen
' flag. It then refills the ListView and leaves one series visible, while Chart_BLR shows three
' series together without the list. Group headers for the branch and country lists are read
' straight from the OLE DB connection in oDB.
Imports DevExpress.XtraCharts
Imports ADOX
Imports System.Data.OleDb


Partial Public Class Form_DepotAuswertungen
    Inherits System.Windows.Forms.Form

#Region "Diagramme"

#Region "Allgemein"

    ''' <summary>
    ''' Binds every series to the table from oDE.Chart_Daten_LBS_ermitteln and leaves them all
    ''' hidden, so the Chart_ methods only have to toggle visibility and never rebind.
    ''' </summary>
    Private Sub Daten_Diagramm_LBS()

        Dim CC As ChartControl = ChartControl1

        '--- Diagramme zurücksetzen ---'
        For Each S As Series In CC.Series
            ' AddRange below appends rather than replaces, so without this clear a second call
            ' would register "BrSu" twice on each series.
            S.ValueDataMembers.Clear()
            S.Visible = False
        Next

        '--- Daten einlesen ---'
        CC.DataSource = oDE.Chart_Daten_LBS_ermitteln()

        Dim ser As Series

        '--- Diagramm 'Branchen' ---'
        ser = CC.Series("Branchen")
        ser.Visible = False
        ' The five series differ only in their argument column and share the value column BrSu;
        ' the qualitative scale makes each distinct text value its own slice, e.g. two rows with
        ' Land "DE" and "US" give two slices sized by their BrSu.
        ser.ArgumentScaleType = ScaleType.Qualitative
        ser.ArgumentDataMember = "txt_Text"
        ser.ValueDataMembers.AddRange(New String() {"BrSu"})
        ser.ValueScaleType = ScaleType.Numerical

        '--- Diagramm 'Laender' ---'
        ser = CC.Series("Laender")
        ser.Visible = False
        ser.ArgumentScaleType = ScaleType.Qualitative
        ser.ArgumentDataMember = "Land"
        ser.ValueDataMembers.AddRange(New String() {"BrSu"})
        ser.ValueScaleType = ScaleType.Numerical

        '--- Diagramm 'Sicherheit' ---'
        ser = CC.Series("Sicherheit")
        ser.Visible = False
        ser.ArgumentScaleType = ScaleType.Qualitative
        ser.ArgumentDataMember = "Sicherheit"
        ser.ValueDataMembers.AddRange(New String() {"BrSu"})
        ser.ValueScaleType = ScaleType.Numerical

        '--- Diagramm 'Wertpapiere' ---'
        ser = CC.Series("Wertpapiere")
        ser.Visible = False
        ser.ArgumentScaleType = ScaleType.Qualitative
        ser.ArgumentDataMember = "txt_Bezeichnung"
        ser.ValueDataMembers.AddRange(New String() {"BrSu"})
        ser.ValueScaleType = ScaleType.Numerical

        '--- Diagramm 'WPArt' ---'
        ser = CC.Series("WPArt")
        ser.Visible = False
        ser.ArgumentScaleType = ScaleType.Qualitative
        ser.ArgumentDataMember = "WPArten"
        ser.ValueDataMembers.AddRange(New String() {"BrSu"})
        ser.ValueScaleType = ScaleType.Numerical

        ' Only drops the local reference; ChartControl1 keeps the data source and the bindings set
        ' above.
        CC = Nothing
    End Sub

    ''' <summary>
    ''' Fills the five form-level tables that the DatenInListView_Einlesen_ methods iterate, so it
    ''' has to run before any of them or they enumerate stale or empty tables.
    ''' </summary>
    Private Sub Daten_Fuer_LiVs_laden()

        DT_LiVBranchen = oDE.DT_fuer_Liv_Branchen()
        DT_LiVLaender = oDE.DT_fuer_Liv_Laender()
        DT_LiVRisiko = oDE.DT_fuer_Liv_Sicherheit()
        DT_LiVWertpapiere = oDE.DT_fuer_Liv_Wertpapiere()
        DT_LiVWPArt = oDE.DT_fuer_Liv_WPArt()
    End Sub

#End Region

#Region "Wertpapiere"

    ''' <summary>
    ''' Shows the per-security breakdown, with a flat ListView of name and current value next to the
    ''' single Wertpapiere series.
    ''' </summary>
    Private Sub Chart_Wertpapiere()
        Me.Cursor = Cursors.WaitCursor

        Me.TabControl.SelectedTab = Me.TabControl.TabPages("TabPage_LBS")

        ' Lazy load: the flag lets the first view opened pay for reading the data, and later
        ' switches reuse it.
        If LBS_Daten_geladen = False Then
            LBS_Daten_laden()
        End If

        '--- Label 'LBS / Übersicht' ---'
        Label_Uebs_BLS.Text = "Wertpapiere"

        '--- ListView laden ---'
        LiV_Liste.Visible = True
        DatenInListView_Einlesen_Wertpapiere()

        '--- Button 'Balken' ---'
        chk_BalkenBR.Visible = True

        With ChartControl1

            '--- Diagramme ein-/ausblenden ---'
            .Series("Laender").Visible = False
            .Series("Branchen").Visible = False
            .Series("Sicherheit").Visible = False
            .Series("Wertpapiere").Visible = True
            .Series("WPArt").Visible = False

            ' Pie views get their own series title hidden and labels drawn inside the slices;
            ' Chart_BLR turns those titles back on and moves the labels outside, so each single
            ' view has to undo that.
            For Each S As Series In .Series
                If TypeOf S.View Is PieSeriesView Then
                    DirectCast(S.View, PieSeriesView).Titles(0).Visible = False
                    DirectCast(S.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
                End If
            Next

            '--- Diagramm-Titel (Begriffsdefinition) deaktivieren ---'
            .Titles(0).Visible = False                 ' Begriffsdefinition
            ' Chart titles are addressed by index, so the chart must carry at least two titles or
            ' this indexer throws.
            .Titles(1).Visible = False                 ' Datenquelle

            .RefreshData()
            .Update()
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Wertpapier-Arten"

    Private Sub Chart_WPArt()
        Me.Cursor = Cursors.WaitCursor

        Me.TabControl.SelectedTab = Me.TabControl.TabPages("TabPage_LBS")

        If LBS_Daten_geladen = False Then
            LBS_Daten_laden()
        End If

        '--- Label 'LBS / Übersicht' ---'
        Label_Uebs_BLS.Text = "Wertpapier-Arten"

        '--- ListView laden ---'
        LiV_Liste.Visible = True
        DatenInListView_Einlesen_WPArt()
        ' ShowGroups is switched on only here and never switched off by the other views, so
        ' grouping stays active after this view has been shown once.
        LiV_Liste.ShowGroups = True

        '--- Button 'Balken' ---'
        chk_BalkenBR.Visible = True

        With ChartControl1

            '--- Diagramme ein-/ausblenden ---'
            .Series("Laender").Visible = False
            .Series("Branchen").Visible = False
            .Series("Sicherheit").Visible = False
            .Series("Wertpapiere").Visible = False
            .Series("WPArt").Visible = True

            For Each S As Series In .Series
                If TypeOf S.View Is PieSeriesView Then
                    DirectCast(S.View, PieSeriesView).Titles(0).Visible = False
                    DirectCast(S.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
                End If
            Next

            '--- Diagramm-Titel (Begriffsdefinition) deaktivieren ---'
            .Titles(0).Visible = False                 ' Begriffsdefinition
            .Titles(1).Visible = False                 ' Datenquelle

            .RefreshData()
            .Update()
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Branchen"

    ''' <summary>
    ''' Same sequence as Chart_Wertpapiere, but the ListView is grouped by branch headers read from
    ''' the database.
    ''' </summary>
    Private Sub Chart_Branchen()
        Me.Cursor = Cursors.WaitCursor

        Me.TabControl.SelectedTab = Me.TabControl.TabPages("TabPage_LBS")

        If LBS_Daten_geladen = False Then
            LBS_Daten_laden()
        End If

        '--- Label 'LBS / Übersicht' ---'
        Label_Uebs_BLS.Text = "Branchengliederung"

        '--- ListView laden ---'
        LiV_Liste.Visible = True
        DatenInListView_Einlesen_Branchen()

        '--- Button 'Balken' ---'
        chk_BalkenBR.Visible = True

        With Me.ChartControl1

            '--- Diagramme ein-/ausblenden ---'
            .Series("Laender").Visible = False
            .Series("Branchen").Visible = True
            .Series("Sicherheit").Visible = False
            .Series("Wertpapiere").Visible = False
            .Series("WPArt").Visible = False

            For Each S As Series In .Series
                If TypeOf S.View Is PieSeriesView Then
                    DirectCast(S.View, PieSeriesView).Titles(0).Visible = False
                    DirectCast(S.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
                End If
            Next

            '--- Diagramm-Titel (Begriffsdefinition) deaktivieren ---'
            .Titles(0).Visible = False                 ' Begriffsdefinition
            .Titles(1).Visible = False                 ' Datenquelle

            .RefreshData()
            .Update()
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Ländergliederung"

    ''' <summary>
    ''' Country view; unlike most siblings it hides the chart titles after RefreshData and Update
    ''' rather than before.
    ''' </summary>
    Private Sub Chart_Laender()
        Me.Cursor = Cursors.WaitCursor

        '--- Ländergliederung für BLR ---'
        Me.TabControl.SelectedTab = Me.TabControl.TabPages("TabPage_LBS")

        If LBS_Daten_geladen = False Then
            LBS_Daten_laden()
        End If

        '--- Label 'LBS / Übersicht' ---'
        Label_Uebs_BLS.Text = "Ländergliederung"

        '--- ListView laden ---'
        LiV_Liste.Visible = True
        DatenInListView_Einlesen_Laender()

        '--- Button 'Balken' ---'
        chk_BalkenBR.Visible = True

        With Me.ChartControl1

            '--- Diagramme ein-/ausblenden ---'
            .Series("Laender").Visible = True
            .Series("Branchen").Visible = False
            .Series("Sicherheit").Visible = False
            .Series("Wertpapiere").Visible = False
            .Series("WPArt").Visible = False

            For Each S As Series In .Series
                If TypeOf S.View Is PieSeriesView Then
                    DirectCast(S.View, PieSeriesView).Titles(0).Visible = False
                    DirectCast(S.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
                End If
            Next

            .RefreshData()
            .Update()

            '--- Diagramm-Titel (Begriffsdefinition) deaktivieren ---'
            .Titles(0).Visible = False                 ' Begriffsdefinition
            .Titles(1).Visible = False                 ' Datenquelle
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Risikogliederung"

    Private Sub Chart_Sicherheit()
        Me.Cursor = Cursors.WaitCursor

        Me.TabControl.SelectedTab = Me.TabControl.TabPages("TabPage_LBS")

        If LBS_Daten_geladen = False Then
            LBS_Daten_laden()
        End If

        '--- Label 'LBS / Übersicht' ---'
        Label_Uebs_BLS.Text = "Risikogliederung"

        '--- ListView laden ---'
        LiV_Liste.Visible = True
        DatenInListView_Einlesen_Sicherheit()

        '--- Button 'Balken' ---'
        chk_BalkenBR.Visible = True

        With Me.ChartControl1

            '--- Diagramme ein-/ausblenden ---'
            .Series("Laender").Visible = False
            .Series("Branchen").Visible = False
            .Series("Sicherheit").Visible = True
            .Series("Wertpapiere").Visible = False
            .Series("WPArt").Visible = False

            For Each S As Series In .Series
                If TypeOf S.View Is PieSeriesView Then
                    DirectCast(S.View, PieSeriesView).Titles(0).Visible = False
                    DirectCast(S.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Inside
                    ' These label styles land on every pie series, not just Sicherheit, and they
                    ' persist into later single views because only Chart_BLR sets them again.
                    DirectCast(S.Label, PieSeriesLabel).Antialiasing = True
                    DirectCast(S.Label, PieSeriesLabel).BackColor = Color.Empty
                    DirectCast(S.Label, PieSeriesLabel).TextColor = Color.Black
                End If
            Next

            .RefreshData()
            .Update()

            '--- Diagramm-Titel (Begriffsdefinition) deaktivieren ---'
            .Titles(0).Visible = False                 ' Begriffsdefinition
            .Titles(1).Visible = False                 ' Datenquelle
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Länder, Branchen, Übersicht"

    Private Sub Chart_BLR()
        Me.Cursor = Cursors.WaitCursor

        ' Clears the bar option before the checkbox is hidden below, so the overview never starts
        ' with an invisible box left checked.
        If Me.chk_BalkenBR.Checked = True Then
            Me.chk_BalkenBR.Checked = False
        End If

        '-------------------------------------
        '--- Branche, Land, Risiko für LBS ---'
        '-------------------------------------

        Me.TabControl.SelectedTab = Me.TabControl.TabPages("TabPage_LBS")

        If LBS_Daten_geladen = False Then
            LBS_Daten_laden()
        End If

        '--- Label 'LBS / Übersicht' ---'
        Label_Uebs_BLS.Text = "Länder, Branchen, Risiko"

        '--- ListView ausblenden ---'
        LiV_Liste.Visible = False

        '--- Button 'Balken' ---'
        chk_BalkenBR.Visible = False

        With ChartControl1

            '--- Diagramme ein-/ausblenden ---'
            .Series("Laender").Visible = True
            .Series("Branchen").Visible = True
            .Series("Sicherheit").Visible = True
            .Series("Wertpapiere").Visible = False
            .Series("WPArt").Visible = False

            ' Unlike the title step, the label casts here sit outside the pie check, so every
            ' series must carry a PieSeriesLabel or DirectCast throws InvalidCastException.
            For Each S As Series In .Series
                '--- Diagrammtitel ---'
                If TypeOf S.View Is PieSeriesView Then
                    ' Sets each pie series' own title to the pattern "{s}", because several pies
                    ' are shown at once and the single views hide that title.
                    DirectCast(S.View, PieSeriesView).Titles(0).Text = "{s}"
                    DirectCast(S.View, PieSeriesView).Titles(0).Visible = True
                End If

                '--- Label ---'
                DirectCast(S.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.Outside
                DirectCast(S.Label, PieSeriesLabel).Antialiasing = True
                DirectCast(S.Label, PieSeriesLabel).BackColor = Color.Transparent
                DirectCast(S.Label, PieSeriesLabel).TextColor = Color.Black
            Next

            '--- Diagramm-Titel (Begriffsdefinition) deaktivieren ---'
            .Titles(0).Visible = False                 ' Begriffsdefinition
            .Titles(1).Visible = False                 ' Datenquelle

            .RefreshData()
            .Update()
        End With

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#Region "Daten für ListView einlesen"

#Region "Wertpapiere"

    ''' <summary>
    ''' Fills a flat list: both Items and Groups are cleared so no group left over from a grouped
    ''' view captures the new items.
    ''' </summary>
    Public Sub DatenInListView_Einlesen_Wertpapiere()
        LiV_Liste.Items.Clear()
        LiV_Liste.Groups.Clear()

        Try
            LiV_Liste.BeginUpdate()

            Dim LiVItem As ListViewItem

            For Each row As DataRow In DT_LiVWertpapiere.Rows
                LiVItem = New ListViewItem(row("txt_Bezeichnung").ToString)
                ' FormatNumber with all optional arguments left out uses the regional defaults,
                ' e.g. 1234.5 becomes "1.234,50" under German settings.
                LiVItem.SubItems.Add(FormatNumber(row("wae_WertAktuell"), , , , ))
                LiV_Liste.Items.Add(LiVItem)
            Next

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            ' EndUpdate sits in Finally to pair with BeginUpdate, so a failing row still lets the
            ' ListView repaint; the error itself goes to Class_Fehler.Fehler and is not rethrown.
            LiV_Liste.EndUpdate()
        End Try

    End Sub

#End Region

#Region "Branchen"

    ''' <summary>
    ''' Builds one group per branch entry in table Liste and then puts each row of DT_LiVBranchen
    ''' into the group named by its txt_Text.
    ''' </summary>
    Public Sub DatenInListView_Einlesen_Branchen()
        LiV_Liste.Items.Clear()
        LiV_Liste.Groups.Clear()

        '----------------------------------------------
        '--- Gruppen-Überschriften nach DB anlegen ---'
        '----------------------------------------------

        Dim SQL_D As String
        Dim cmd As OleDbCommand
        Dim DR_D As OleDbDataReader = Nothing

        ' Only rows with txt_Kategorie 'Branche' become headers, so a branch missing from Liste
        ' gets no group of its own.
        SQL_D = " Select txt_Text From Liste " & _
                "WHERE txt_Kategorie='Branche' "

        cmd = New OleDbCommand(SQL_D, oDB.Conn)

        Try
            ' Opens the shared connection only if it is not already open; exceptions in this block
            ' are not caught here and propagate to the Chart_ caller.
            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If

            DR_D = cmd.ExecuteReader()
            Using DR_D
                Dim Gruppe As ListViewGroup
                Do Until DR_D.Read = False

                    Gruppe = New ListViewGroup
                    Gruppe.Header = CStr(DR_D("txt_Text"))
                    ' The Name is the key used by the Groups(...) lookup in the item loop, so it
                    ' must match the txt_Text values in DT_LiVBranchen exactly.
                    Gruppe.Name = CStr(DR_D("txt_Text"))
                    LiV_Liste.Groups.Add(Gruppe)
                Loop
            End Using

        Finally
            ' Closes the connection whenever it is open, even if it was already open on entry, so
            ' a caller relying on an open connection finds it closed afterwards.
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        '----------------------
        '--- Daten einlesen ---'
        '----------------------
        Try
            LiV_Liste.BeginUpdate()

            Dim LiVItem As ListViewItem

            For Each row As DataRow In DT_LiVBranchen.Rows
                LiVItem = New ListViewItem(row("txt_Bezeichnung").ToString)
                LiVItem.SubItems.Add(FormatNumber(row("wae_WertAktuell"), , , , ))
                ' Looks the group up by name: with Liste holding "Banken" and "Energie", a row
                ' with txt_Text "Banken" joins that group, while "Chemie" matches nothing and the
                ' item is left without a group.
                LiVItem.Group = LiV_Liste.Groups(row("txt_Text").ToString)
                LiV_Liste.Items.Add(LiVItem)
            Next

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            LiV_Liste.EndUpdate()
        End Try

    End Sub

#End Region

#Region "Ländergliederung"

    ''' <summary>
    ''' Same pattern as the branch list, with headers taken from every row of table Laender and
    ''' items from DT_LiVLaender.
    ''' </summary>
    Public Sub DatenInListView_Einlesen_Laender()
        LiV_Liste.Items.Clear()
        LiV_Liste.Groups.Clear()

        '----------------------------------------------
        '--- Gruppen-Überschriften nach DB anlegen ---'
        '----------------------------------------------

        Dim SQL_D As String
        Dim cmd As OleDbCommand
        Dim DR_D As OleDbDataReader = Nothing

        ' No filter is applied, so every country in Laender gets a header even if no holding
        ' refers to it; such groups simply stay empty.
        SQL_D = " Select Land From Laender"

        cmd = New OleDbCommand(SQL_D, oDB.Conn)

        Try
            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If

            DR_D = cmd.ExecuteReader()
            Using DR_D
                Dim Gruppe As ListViewGroup
                Do Until DR_D.Read = False

                    Gruppe = New ListViewGroup
                    Gruppe.Header = CStr(DR_D("Land"))
                    Gruppe.Name = CStr(DR_D("Land"))
                    LiV_Liste.Groups.Add(Gruppe)
                Loop
            End Using

        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        '----------------------
        '--- Daten einlesen ---'
        '----------------------
        Try
            LiV_Liste.BeginUpdate()

            Dim LiVItem As ListViewItem

            For Each row As DataRow In DT_LiVLaender.Rows
                LiVItem = New ListViewItem(row("txt_Bezeichnung").ToString)
                LiVItem.SubItems.Add(FormatNumber(row("wae_WertAktuell"), , , , ))

                ' Groups are named after the Land column, but the lookup uses this table's
                ' txt_Text column, so txt_Text in DT_LiVLaender has to hold the country names for
                ' items to be grouped.
                LiVItem.Group = LiV_Liste.Groups(row("txt_Text").ToString)

                LiV_Liste.Items.Add(LiVItem)

            Next

        Catch ex As Exception
            ' Any failure while adding rows is reported and swallowed, leaving the items added
            ' before the failing row in the list.
            Class_Fehler.Fehler(ex)
        Finally
            LiV_Liste.EndUpdate()
        End Try

    End Sub

#End Region

#End Region


End Class
