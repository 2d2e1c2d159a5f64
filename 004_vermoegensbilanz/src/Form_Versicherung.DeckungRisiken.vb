' Handles the coverage and risk parts of the insurance form: it works out the date a termination
' takes effect, lists the additional coverages of the current contract, and opens Form_VersDeckung
' to add, change or delete one. Each coverage's detail risks are kept in otRisiken and in the
' VersRisiko table. Coverages are read by DeckungLesen into oTDeckung, where the row with
' byt_lfdNr 1 is the main insurance and is kept out of the grid. Creating or deleting a coverage
' through Deckung also creates or deletes its risks; new risks come from the risk types assigned
' to its insurance type in Zuordnungen. jnDeckungGeaendert is set when the main insurance is
' created or when the coverage dialog ends with anything other than Abbruch.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class Form_Versicherung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the date a termination takes effect from three inputs: the 'gekündigt am' field,
    ''' the notice period in months, and the rule chosen in comsKueMoeglZum. The result is written
    ''' into both 'gekündigt zum' and 'Vertragsende'. A field that holds no valid date or number
    ''' keeps its default value: a Date with 0 ticks, or 0 months. This is why the checks below
    ''' treat Ticks &gt; 1 as meaning the field is filled in.
    ''' </summary>
    Private Sub KuendigungRechnen()
        Dim _dtKuendiguntZumZeitpunkt As Date
        Dim _dtgekuendigtAm, _dtgekuendigtZum As Date
        Dim _datKuendFruehestens As Date
        Dim _strKueMoeglZum As String
        Dim _konMonate As Integer, _dtVertragsende As Date

        If IsDate(txtdKuendFruehestens.Text) = True Then _datKuendFruehestens = CDate(txtdKuendFruehestens.Text)
        If IsNumeric(txtbKuendigungsfristMon.Text) = True Then _konMonate = CInt(txtbKuendigungsfristMon.Text)
        _strKueMoeglZum = comsKueMoeglZum.Text
        If IsDate(txtdgekuendigtAm.Text) = True Then _dtgekuendigtAm = CDate(txtdgekuendigtAm.Text)
        If IsDate(txtdgekuendigtZum.Text) = True Then _dtgekuendigtZum = CDate(txtdgekuendigtZum.Text)
        If IsDate(txtdVertragsende.Text) = True Then _dtVertragsende = CDate(txtdVertragsende.Text)

        Try
            ' Without a termination date nothing is computed and no field changes.
            If _dtgekuendigtAm.Ticks > 1 Then
                If _datKuendFruehestens.Ticks > 1 Then
                    ' A termination before the earliest allowed date is refused with a warning,
                    ' and every field is left untouched. When no earliest date is set, this check
                    ' is skipped.
                    If _dtgekuendigtAm < _datKuendFruehestens Then
                        MessageBox.Show("Kündigung darf noch nicht erfolgen" & vbNewLine & _
                        "Kündigungsdatum ist vor 'Kündigung frühestens am'", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If

                _dtKuendiguntZumZeitpunkt = _dtgekuendigtAm
                ' A notice period of 0, or a non-numeric entry, leaves the termination date itself
                ' as the starting point for the rule below.
                If _konMonate > 0 Then
                    ' AddMonths carries a month beyond 12 into the next year, e.g. 15 Nov 2023
                    ' with 3 months notice gives 15 Feb 2024, and keeps the day within a shorter
                    ' target month.
                    _dtKuendiguntZumZeitpunkt = _dtKuendiguntZumZeitpunkt.AddMonths(_konMonate)
                End If
                ' The rule text must match one of these four strings exactly. Any other text,
                ' including an empty box, leaves the shifted date unchanged, which has the same
                ' effect as 'taggenau'.
                Select Case _strKueMoeglZum
                    Case "taggenau"
                        _dtKuendiguntZumZeitpunkt = _dtKuendiguntZumZeitpunkt
                    Case "Monatsende"
                        ' Day 0 of the next month is the last day of this month. For example, 15
                        ' Feb 2024 gives DateSerial(2024, 3, 0) = 29 Feb 2024. For December, month
                        ' 13 rolls into January of the next year, so day 0 is 31 Dec.
                        _dtKuendiguntZumZeitpunkt = DateSerial(_dtKuendiguntZumZeitpunkt.Year, _dtKuendiguntZumZeitpunkt.Month + 1, 0)
                    Case "Quartalsende"
                        _dtKuendiguntZumZeitpunkt = Quartalsletzter(_dtKuendiguntZumZeitpunkt)
                    Case "Jahresende"
                        ' The result is 31 Dec of the shifted date's year, so 15 Feb 2024 becomes
                        ' 31 Dec 2024.
                        _dtKuendiguntZumZeitpunkt = DateSerial(_dtKuendiguntZumZeitpunkt.Year, 12, 31)
                End Select

                ' An existing 'gekündigt zum' date is overwritten only after the user confirms,
                ' while an empty one is filled at once. In both paths the contract end receives
                ' the same date.
                If _dtgekuendigtZum.Ticks > 1 Then
                    Dim yn = MessageBox.Show(_dtKuendiguntZumZeitpunkt.ToShortDateString & " eintragen?", "Kündigungsdatum", MessageBoxButtons.YesNo)
                    If yn = Windows.Forms.DialogResult.Yes Then
                        txtdgekuendigtZum.Text = _dtKuendiguntZumZeitpunkt.ToShortDateString
                        txtdVertragsende.Text = _dtKuendiguntZumZeitpunkt.ToShortDateString
                    End If
                Else
                    txtdgekuendigtZum.Text = _dtKuendiguntZumZeitpunkt.ToShortDateString
                    txtdVertragsende.Text = _dtKuendiguntZumZeitpunkt.ToShortDateString
                End If
            End If
        Catch ex As Exception
            ' Any exception raised during the calculation is shown with its message and source
            ' instead of being passed on to the caller.
            MessageBox.Show(ex.Message & vbNewLine & ex.Source, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the last day of the calendar quarter that contains d. It first moves to the last day
    ''' of d's month, then maps the zero-based month index 0 to 11 onto the quarter's last month 3,
    ''' 6, 9 or 12, and finally takes day 0 of the month after that. For example, 15 May 2024 gives
    ''' 31 May, index 4, i = 6, and DateSerial(2024, 7, 0) = 30 Jun 2024. For November, i = 12 and
    ''' DateSerial(2024, 13, 0) rolls over to 31 Dec 2024.
    ''' </summary>
    Private Function Quartalsletzter(ByVal d As Date) As Date
        Dim _dt As Date = DateSerial(d.Year, d.Month + 1, 0)
        Dim i As Integer
        Select Case _dt.Month - 1
            Case 0, 1, 2
                i = 3
            Case 3, 4, 5
                i = 6
            Case 6, 7, 8
                i = 9
            Case 9, 10, 11
                i = 12

        End Select
        Return DateSerial(_dt.Year, i + 1, 0)
    End Function
    ''' <summary>
    ''' Only starts KuendigungRechnen; all reading and checking of the fields happens there.
    ''' </summary>
    Private Sub but_KuendRechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KuendigungRechnen()

    End Sub

    ''' <summary>
    ''' aktiviert Feldwahl Benificierender Person
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Rad_Fam_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       Rad_Fam.CheckedChanged

        ' Exactly one of the two beneficiary inputs is visible: the combo box when Rad_Fam is
        ' checked, and the free text box otherwise.
        If Rad_Fam.Checked = True Then
            Txt_Beguenstigter.Visible = False
            comiBeguenstigter.Visible = True

        Else
            Txt_Beguenstigter.Visible = True
            comiBeguenstigter.Visible = False
        End If
    End Sub


    Private Sub TabPage2_Deckung_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        TabPage_Deckung.Enter

    End Sub

#Region " Deckung "
    ''' <summary>
    ''' Legt Hauptversicherung als Deckung an und gibt ID dieser zurück
    ''' </summary>
    ''' <param name="VArt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function HauptVersicherungbeiNeuanlageAnlegen(ByVal VArt As String) As Guid
        ' The main insurance is saved at once as a coverage row with lfdNr 1. DeckungLesen uses
        ' that number to find IDHauptversicherung and to keep the row out of the coverage grid.
        ' The text fields start as empty strings and VSunbegrenzt as False. The returned new Guid
        ' lets the caller refer to the stored row.
        Dim otD As New cVersicherung
        With otD
            .ID = Guid.NewGuid
            .idVertrag = ID_Vertrag
            .Deckung = VArt
            .VSunbegrenzt = False
            .Versicherungsart = VNr
            .Leistungsintervall = ""
            .Selbstbeteiligung = ""
            .Tarif = ""
            .lfdNr = 1
            .DatenSpeichernInDB(eAenderArt.Neu)
            GroupControlVersicherung.Text = VArt
            jnDeckungGeaendert = True
        End With
        Return otD.ID
    End Function
    ''' <summary>
    ''' Lesen Deckung (alles ausser Haupt-Versicherung)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DeckungLesen()
        ' Reads every coverage of the contract, main insurance included, ordered by lfdNr. The
        ' {Guid {...}} form is a GUID literal in the SQL text, built from the text of ID_Vertrag.
        Dim strSQL_pos As String = " SELECT *  " & _
        "FROM Versicherung " & _
        "WHERE ID__idVertrag={Guid {" & ID_Vertrag.ToString & "}}  " & _
        "ORDER BY byt_lfdNr"
        oTDeckung.DT_aus_DB_fuellen(strSQL_pos, False)
        ' The first row with lfdNr 1 is taken as the main insurance. If there is none,
        ' IDHauptversicherung keeps whatever value it had before.
        For Each r As DataRow In oTDeckung.Get_DT.Rows
            If r("byt_lfdNr") = 1 Then
                IDHauptversicherung = r("ID")
                Exit For
            End If
        Next
        DGV_Deckung.DataSource = oTDeckung.Get_DataView
        ' Only the grid's view is filtered, so oTDeckung.Get_DT still holds the main insurance
        ' row. Loops over Get_DT.Rows, as in Risiken_nachladen1, therefore reach it as well.
        DirectCast(Me.DGV_Deckung.DataSource, DataView).RowFilter = "byt_lfdNr>1"
        DGV_Deckung_einrichten()

    End Sub
    ''' <summary>
    ''' Sets the look of the read-only coverage grid. Every generated column is hidden first, then
    ''' only the listed columns are shown again, in a fixed order with their own headers and widths.
    ''' Columns are looked up by their database field names, so each of these fields must be present
    ''' in the bound data. txt_Bemerkung fills whatever width remains.
    ''' </summary>
    Private Sub DGV_Deckung_einrichten()
        With DGV_Deckung
            .RowTemplate.Height = 22
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.FromArgb(&HFA, &HFA, &HFA)
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' This later assignment overrides the True set above, so column widths stay as set
            ' here.
            .AllowUserToResizeColumns = False

            For Each c As DataGridViewColumn In .Columns
                c.Visible = False
            Next
            '' -----------------------------
            With .Columns("txt_Deckung")
                .DisplayIndex = 1
                .Visible = True
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Zusatzabsicherung"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("wae_VersSumme1")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Format "n" shows the number with the culture's group separators and decimal
                ' places.
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Vers Summe"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("dbl_Dynamik")
                .DisplayIndex = 3
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Dynam %"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("wae_Leistung")
                .DisplayIndex = 4
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Leistung"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("txt_Leistungsintervall")
                .DisplayIndex = 5
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Intervall"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("txt_Selbstbeteiligung")
                .DisplayIndex = 6
                .Visible = True
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Selbstbet."
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("txt_Tarif")
                .DisplayIndex = 7
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Tarif"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            '-------------------------------
            With .Columns("txt_Bemerkung")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DisplayIndex = 8
                .Visible = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Vertragsmerkmale"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            ' Removes the selection that binding places on a row, so no coverage starts out
            ' selected.
            .ClearSelection()


        End With
    End Sub

    Private Sub DGV_Deckung_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles DGV_Deckung.DataBindingComplete
        ' Mono rebuilds the generated columns when the grid is first shown: set them up again.
        DGV_Deckung_einrichten()
    End Sub

    Private Sub DGV_Deckung_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
    DGV_Deckung.CellDoubleClick
        ' Row index -1 is the header row, so a double-click on a header opens nothing.
        If e.RowIndex > -1 Then
            Deckung(eAenderArt.Aendern)
        End If
    End Sub

    ''' <summary>
    ''' The buttons, the grid double-click and the context menu entries all go through Deckung with
    ''' the matching change kind.
    ''' </summary>
    Private Sub but_Deckung_neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       but_Deckung_neu.Click
        Deckung(eAenderArt.Neu)

    End Sub

    Private Sub but_Deckung_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       but_Deckung_Aendern.Click
        Deckung(eAenderArt.Aendern)

    End Sub

    Private Sub but_Deckung_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      but_Deckung_Loeschen.Click
        Deckung(eAenderArt.Loeschen)

    End Sub


    Private Sub ÄndernDeckungTSMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        Deckung(eAenderArt.Aendern)

    End Sub

    Private Sub NeuDeckungTSMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Deckung(eAenderArt.Neu)
    End Sub

    Private Sub LoeschenDeckungTSMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Deckung(eAenderArt.Loeschen)
    End Sub
    ''' <summary>
    ''' Opens Form_VersDeckung modally to create, change or delete a coverage, then brings the
    ''' form's data in line with the result. For change and delete it needs the ID of the selected
    ''' grid row, and it returns without doing anything when no row is selected. After any result
    ''' other than Abbruch it reloads oTDeckung and marks the coverage data as changed. A new
    ''' coverage then gets its default risks created and loaded; a deleted one has its risks removed
    ''' from the database and from otRisiken.
    ''' </summary>
    Private Sub Deckung(ByVal Aenderart As eAenderArt)

        Dim _ID As Guid = Guid.Empty
        If Aenderart <> eAenderArt.Neu Then
            _ID = Class_Fenster.DGV_GewaehlteZeile_ID_S(Me.DGV_Deckung)
            If _ID = Guid.Empty Then Exit Sub
        End If

        ' The dialog receives the contract ID, time stamp, insurance number and the ID of
        ' oVers.oVP. Afterwards its Result, ID and lonVersArt are read to decide what follows.
        Dim DecFo As New Form_VersDeckung(Aenderart, _ID, ID_Vertrag, _
            Me.TimeStamp, Me.VNr, oVers.oVP.ID)
        DecFo.ShowDialog()
        If DecFo.Result <> eAenderArt.Abbruch Then
            oTDeckung.DT_aus_DB_Aktualisieren()
            jnDeckungGeaendert = True
            If DecFo.Result = eAenderArt.Neu Then
                ' Risk creation uses the insurance type chosen in the dialog. For example, type 7
                ' creates one VersRisiko for each distinct risk type assigned to 7 in Zuordnungen,
                ' and only those risks of the new coverage are then loaded.
                RisikenNeuAnlegen(DecFo.lonVersArt, DecFo.ID)
                RisikenLesen(DecFo.ID)
            End If
            If DecFo.Result = eAenderArt.Loeschen Then
                ' _ID was taken from the selected row before the dialog opened, so the deleted
                ' coverage's ID is still known here.
                RisikenLoeschen(_ID)
                ' The in-memory table can hold risks of several coverages, so only rows belonging
                ' to the deleted coverage are removed. The loop walks backwards so that removing a
                ' row does not shift the indices still to be visited.
                For ir As Integer = otRisiken.Get_DT.Rows.Count - 1 To 0 Step -1
                    If otRisiken.Get_DT.Rows(ir)("ID__idVersicherung").ToString = _ID.ToString Then
                        otRisiken.Get_DT.Rows.Remove(otRisiken.Get_DT.Rows(ir))
                    End If
                Next
                DGV_R.AutoResizeRows()
            End If
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly here.
        DecFo.Dispose()
        DGV_Deckung.ClearSelection()

    End Sub

    Private Sub DGV_Deckung_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles _
   DGV_Deckung.CellMouseDown
        ' A right-click selects the clicked row so that the context menu entries, which call
        ' Deckung, act on that row. On the header row the index is -1, and the resulting exception
        ' from Rows(-1) is caught by the empty Catch.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_Deckung.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region


#Region "DG_Risiko"
    ''' <summary>
    ''' Sets up the editable risk grid. All generated columns are hidden, the name and label columns
    ''' are shown read-only on a grey background, and only the two entry text columns can be edited.
    ''' </summary>
    Private Sub DGV_Risiken_einrichten()
        With DGV_R
            .RowTemplate.Height = 30
            .GridColor = Color.Gainsboro


            .BackgroundColor = Color.FromArgb(&HFA, &HFA, &HFA)
            .StandardTab = False
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True
            .AllowUserToResizeRows = False


            For Each c As DataGridViewColumn In .Columns
                c.Visible = False
            Next
            '' -----------------------------
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 0
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionForeColor = Color.Black


            End With
            ' The generated byt_bJN column is replaced by a check box column bound to the same
            ' field. This lets the 0, 1 and 2 values converted in RisikenLesen appear as box
            ' states.
            .Columns.Remove(.Columns("byt_bJN"))
            Dim chk As New DataGridViewCheckBoxColumn
            With chk
                .DisplayIndex = 1
                .Visible = True
                .FillWeight = 90
                .Width = 30
                .DataPropertyName = "byt_bJN"
                .HeaderText = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' Three states are needed because RisikenLesen turns the value 2 into
                ' CheckState.Indeterminate, an undecided box.
                .ThreeState = True

            End With
            .Columns.Add(chk)
            '-------------------------------
            With .Columns("txt_BezeichnungE1")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionForeColor = Color.Black


            End With
            '-------------------------------
            With .Columns("txt_EText1")
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = False
                .DefaultCellStyle.BackColor = SystemColors.Window
                .DefaultCellStyle.SelectionBackColor = SystemColors.Info
                .DefaultCellStyle.SelectionForeColor = Color.Black


            End With
            '-------------------------------
            With .Columns("txt_BezeichnungE2")
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionForeColor = Color.Black
            End With
            '-------------------------------
            With .Columns("txt_EText2")
                .DisplayIndex = 5
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = ""
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .ReadOnly = False
                .DefaultCellStyle.BackColor = SystemColors.Window
                .DefaultCellStyle.SelectionBackColor = SystemColors.Info
                .DefaultCellStyle.SelectionForeColor = Color.Black

            End With
            '-------------------------------
            .Sort(.Columns("txt_Bezeichnung"), ComponentModel.ListSortDirection.Ascending)
            .ClearSelection()

        End With

    End Sub
#End Region
#Region "Risiken"
    ''' <summary>
    ''' Creates the default risks of a new coverage. The risk types assigned to insurance type
    ''' lonVArt in Zuordnungen (lon_1 holds the type number, ID__2 the risk type ID) are read
    ''' without duplicates, and each one becomes a VersRisiko row that is saved at once. Each new
    ''' risk starts with bJN 2, shown as the undecided box state, and with empty entry texts. If no
    ''' risk types are assigned, nothing is created.
    ''' </summary>
    Private Sub RisikenNeuAnlegen(ByVal lonVArt As Int64, ByVal IDVersicherung As Guid)
        Dim oT As New Class_DBTabelle("VersRisikoArt", oDB.Conn)
        Dim strSql As String = " Select DISTINCT  VersRisikoArt.*  " & _
        "FROM (Zuordnungen INNER JOIN  VersRisikoArt ON Zuordnungen.ID__2 = VersRisikoArt.ID)  " & _
        "WHERE Zuordnungen.lon_1=" & lonVArt.ToString
        oT.DT_aus_DB_fuellen(strSql, False)
        For Each r As DataRow In oT.Get_DT.Rows
            Dim oRi As New cVersRisiko
            With oRi
                .bJN = 2
                .Bezeichnung = r("txt_Bezeichnung")
                ' ToString turns a DBNull label into an empty string, while txt_Bezeichnung is
                ' assigned exactly as read.
                .BezeichnungE1 = r("txt_BezeichnungE1").ToString
                .EText1 = ""
                .BezeichnungE2 = r("txt_BezeichnungE2").ToString

                .EText2 = ""
                .idVersicherung = IDVersicherung
                .idVersRisikoArt = r("ID")
                .DatenSpeichernInDB(eAenderArt.Neu)
            End With
        Next

    End Sub
    ''' <summary>
    ''' RIsiken sind die Bewertung im PB
    ''' </summary>
    ''' <param name="idVersicherung"></param>
    ''' <remarks></remarks>
    Private Sub RisikenLesen(ByVal idVersicherung As Guid)

        ' Loads the risks of one coverage into otRisiken. The byt_bJN column is added only while
        ' the table has no columns at all, that is before the first fill, so later fills reuse
        ' that Object-typed column.
        Dim strSQL_pos As String = " SELECT *  " & _
        "FROM  VersRisiko " & _
        "  WHERE ID__idVersicherung={Guid {" + idVersicherung.ToString + "}}"
        ' Mono's check box cell ticks only a Boolean or CheckState value, so byt_bJN is read into a
        ' column of any type and its 0, 1 and 2 become the check box's states.
        If otRisiken.Get_DT.Columns.Count = 0 Then otRisiken.Get_DT.Columns.Add("byt_bJN", GetType(Object))
        otRisiken.DT_aus_DB_fuellen(strSQL_pos, True)
        ' The conversion runs over every row in the table, including rows loaded earlier for other
        ' coverages, and skips DBNull values.
        For Each r As DataRow In otRisiken.Get_DT.Rows
            If Not IsDBNull(r.Item("byt_bJN")) Then r.Item("byt_bJN") = CType(r.Item("byt_bJN"), CheckState)
        Next
        DGV_R.AutoResizeRows()

    End Sub

    Private Sub but_Risiken_nachladen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        but_Risiken_nachladen.Click
        ' While the form is in new-entry mode, the button does nothing.
        If AenderArt = eAenderArt.Neu Then
            Exit Sub
        End If
        Risiken_nachladen1()


    End Sub
    ''' <summary>
    ''' es werden alle Risiken der Versicherungsart geholt zu der Versicherung
    ''' die nicht dazugehören. Erlaubt bei Risiken hinzugefügt von Versicherungsartrisiken (per Standard)
    ''' nachzuladen
    ''' Einträge die geändert werden, sollen gleich gespeichert werden
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Risiken_nachladen1()
        ' Walks every coverage row of oTDeckung, main insurance included, and reads the risk types
        ' currently assigned to that coverage's insurance type. It offers each risk type that has
        ' no row in otRisiken for this coverage. For example, if type 5 is assigned risk types A
        ' and B and otRisiken holds A for this coverage, only B is asked about; answering Yes
        ' saves it at once with bJN 2.
        If MessageBox.Show("Wenn in der Zeit des Bestehens der Versicherung per Standard " & _
            "weitere Detail-Risiken der Versicherungsart hinzugefügt wurden, " & _
            "können diese in die bestehende Versicherung aufgenommen werden. " & vbNewLine & vbNewLine & _
            "Sie werden bei jedem neuen Detailrisiko gefragt, ob es aufgenommen werden soll. " & vbNewLine & vbNewLine & _
            "Weiter?", "Risiko nachladen", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim _IDVersicherung As Guid
        ' IsvorhanDen is reset for each risk type, while jnNeu records whether any risk was
        ' created over the whole run.
        Dim IsvorhanDen As Boolean = False
        Dim jnNeu As Boolean = False
        For Each r As DataRow In oTDeckung.Get_DT.Rows
            _IDVersicherung = r("ID")
            Dim _lonVSArt As Int64 = r("lon_Versicherungsart")
            Dim oT As New Class_DBTabelle("VersRisikoArt", oDB.Conn)
            Dim strSql As String = " Select DISTINCT  VersRisikoArt.*  " & _
            "FROM (Zuordnungen INNER JOIN  VersRisikoArt ON Zuordnungen.ID__2 = VersRisikoArt.ID)  " & _
            "WHERE Zuordnungen.lon_1=" & _lonVSArt.ToString
            oT.DT_aus_DB_fuellen(strSql, False)
            For Each rO As DataRow In oT.Get_DT.Rows
                IsvorhanDen = False
                ' Presence is checked against all rows currently in otRisiken by their risk type
                ' ID and coverage ID.
                For Each rI As DataRow In otRisiken.Get_DT.Rows
                    ' A match needs both the same risk type and the same coverage, so a risk type
                    ' already used by another coverage still counts as missing here.
                    If rO("ID") = rI("id__idVersRisikoArt") AndAlso rI("ID__idVersicherung").ToString = _IDVersicherung.ToString Then
                        IsvorhanDen = True
                        Exit For
                    End If
                Next
                If IsvorhanDen = False Then
                    If MessageBox.Show("Detail-Risiko  '" + rO("txt_Bezeichnung") + "'  wurde in dieser Versicherung noch nicht angelegt." + vbNewLine + _
                        "Möchten Sie das jetzt tun?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim oRi As New cVersRisiko
                        With oRi
                            .bJN = 2
                            .Bezeichnung = rO("txt_Bezeichnung")
                            .BezeichnungE1 = rO("txt_BezeichnungE1").ToString
                            .EText1 = ""
                            .BezeichnungE2 = rO("txt_BezeichnungE2").ToString

                            .EText2 = ""
                            .idVersicherung = _IDVersicherung

                            .idVersRisikoArt = rO("ID")
                            .DatenSpeichernInDB(eAenderArt.Neu)
                            jnNeu = True
                        End With
                    End If
                End If
            Next
        Next
        ' Saving is offered before the risks are read again, so entries typed into the grid can be
        ' stored before RisikenLesen reloads the table.
        If jnNeu = True Then
            If MessageBox.Show("Sollen eventuell vorgenommene Einträge bei den Risiken gespeichert werden?", "", _
                MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Risiken_Speichern()
            End If
            '' neu lesen
            For Each r As DataRow In oTDeckung.Get_DT.Rows
                RisikenLesen(r("ID"))
            Next
        Else
            ' This message also appears when the user declined every offered risk, because jnNeu
            ' becomes True only when a risk is saved.
            MessageBox.Show("Es wurden keine neuen Risiken für diese Versicherungsart angelegt.", "")

        End If

    End Sub
    Private Sub RisikenLoeschen(ByVal IDVersichg As Guid)

        ' Deletes all risks of one coverage directly in the database without touching otRisiken,
        ' which is why Deckung removes the matching in-memory rows itself.
        Class_DBCmd.db_ExecuteNonQuery("Delete from VersRisiko WHERE ID__idVersicherung={Guid {" + IDVersichg.ToString + "}}", oDB.Conn)

    End Sub
    Private Sub DGV_R_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_R.CellValidated
        ' Clears any error text on the row once the edited cell has passed validation.
        DGV_R.Rows(e.RowIndex).ErrorText = ""
    End Sub


#End Region

    Private Sub grid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_R.CellEndEdit
        ' Clears the row's error text again when editing of a cell ends, so a marker does not stay
        ' visible after the user leaves the cell.
        DGV_R.Rows(e.RowIndex).ErrorText = ""

    End Sub


End Class
