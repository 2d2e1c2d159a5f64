' Manages the depot window: its closing, the contract partner, and the securities tables. Closing
' saves the home-banking fields of oDepot.oVermVerb when the form is in change mode, hands
' AenderArt back through Result, drops the oDepot references and hides the form. FormClosing
' writes the window geometry to the settings. The securities grid DGV opens the contract and
' new-security dialogs through Vertrag_aufrufen and WP_NEU. Both reload the grid with
' Daten_laden_WP(0), and Vertrag_aufrufen then reselects the row that was edited.
' Summen_Ermitteln_WP_GV and DGV_einrichten_WP_GV build the gain/loss view from oDepot.oWPTabelle,
' and the start flag keeps the checkbox mirroring quiet while the form loads.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Partial Public Class Form_Depot1
    Inherits System.Windows.Forms.Form

#Region "Fenster"
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        ' The home-banking values are written back only in change mode and only when f_HB exists.
        ' They are read from the text fields of f_HB cast to Form_Homebanking.
        If AenderArt = eAenderArt.Aendern AndAlso Not f_HB Is Nothing Then
            With oDepot.oVermVerb
                ' If user, password field and URL all match the values already stored, nothing is
                ' copied. If any one differs, all three are overwritten together.
                If .Art2 = CType(f_HB, Form_Homebanking).txt_user.Text And .Art3 = CType(f_HB, Form_Homebanking).txt_kennwort.Text And .urlHomebanking = CType(f_HB, Form_Homebanking).txt_URL_HB.Text Then
                Else
                    If Not f_HB Is Nothing Then
                        .Art2 = CType(f_HB, Form_Homebanking).txt_user.Text
                        .Art3 = CType(f_HB, Form_Homebanking).txt_kennwort.Text
                        .urlHomebanking = CType(f_HB, Form_Homebanking).txt_URL_HB.Text
                    End If
                End If
            End With
            ' The save with mode HBDatenSpeichern runs whenever this block is entered, whether or
            ' not a field changed.
            oDepot.oVermVerb.DatenSpeichernInDB(eAenderArt.HBDatenSpeichern)
        End If
        ' Änderungen übergeben 
        Result = AenderArt
        ' ' die referenzen löschen  
        With oDepot
            ' The sub-objects are cleared before oDepot itself. After this point any handler in
            ' this instance that touches oDepot meets Nothing.
            .oEinAus = Nothing
            .oVertrag = Nothing
            .oVP = Nothing
        End With
        oDepot = Nothing
        ' Maske schließen
        ' .................................................
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Writes window geometry as a pipe-separated string with six fields:
    ''' flag|maximized|top|left|width|height.
    ''' </summary>
    Private Sub Form_Depot1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim ob As Object
        Dim s(5) As String
        Dim z As String
        ' Größen- und Positionsdaten sichern
        ' ...............................................................................
        ob = My.Settings.DepotWinPosSave  ' WinResultedit

        ' An empty setting is never written here. Saving therefore depends on a value that has
        ' been read and marked with -1 somewhere else.
        If Not ob.ToString = "" Then
            s = ob.ToString.Split(CChar("|"))
            ' Only a leading -1 allows the save. For example, "-1|0|100|200|800|600" is
            ' overwritten with the current geometry, while a setting starting with 0 stays
            ' unchanged.
            If CInt(s(0)) = -1 Then
                ' speichern nur wenn vorher eingelesen wurde 
                ' ------------------------------------------------------
                s(0) = CStr(-1)
                ' CInt of a VB Boolean gives -1 for True and 0 for False, so a maximized window
                ' stores -1 in the second field.
                s(1) = CStr(CInt(Me.WindowState = FormWindowState.Maximized))
                s(2) = CStr(Me.Top)
                s(3) = CStr(Me.Left)
                s(4) = CStr(Me.Width)
                s(5) = CStr(Me.Height)
                ' The six fields are rebuilt in the same order they were split in, so reading the
                ' setting back can index them by position.
                z = s(0) & "|" & s(1) & "|" & s(2) & "|" & s(3) & "|" & s(4) & "|" & s(5)
                My.Settings.DepotWinPosSave = z
            End If
        End If
    End Sub

#End Region

#Region "Vertragspartner"
    ' nur das Bank Vpn eines Depots kann ausgetauscht werden
    ' -----------------------------------------------------------------------------------------
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_wahlNeu.Click, lbl_Vertragspartner.Click
        ' neuen Vertragspartner aufrufen
        ' ...................................................................................
        Dim frm_VP As New Form_Vertragspartner_Liste
        ' Screen coordinates of the partner label, filled by reference through oForm.Position.
        ' They are used to place the selection list beside the label.
        Dim ly, lx As Integer
        oForm.Position(lbl_Vertragspartner, lx, ly)

        frm_VP.StartPosition = FormStartPosition.Manual
        ' The list opens 132 pixels to the left of the label at the same height.
        frm_VP.SetDesktopLocation(lx - 132, ly)

        ' The current partner is handed to the list for preselection only when one is set.
        ' Guid.Empty means there is no partner yet.
        If oDepot.oVP.ID.ToString <> System.Guid.Empty.ToString Then frm_VP.ID = oDepot.oVP.ID

        ' Create shows the list and returns after the user is done, so Result, ID and ResultName
        ' can be read right after this call.
        frm_VP.Create(False, True, True, True, True, False, True)
        ' ...................................................................................

        If frm_VP.Result = eAenderArt.OK Then
            ' neuen vp eintragen 
            ' ------------------------------------------------------------
            lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(frm_VP.ResultName, 30)
            ' Only the ID is taken from the list. The other partner data is then loaded from the
            ' database, including the Auslandsbank flag that drives the foreign-depot label.
            oDepot.oVP.ID = frm_VP.ID
            oDepot.oVP.DatenLesenAusDB()
            labelAuslandsdepot.Visible = oDepot.oVP.Auslandsbank
        End If
        ' The list form is disposed after its results have been read, on both the OK and the other
        ' paths.
        frm_VP.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the detail dialog for the current partner in display mode. If that dialog reports a
    ''' change, the partner label is refreshed.
    ''' </summary>
    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click
        ' details des vp aufrufen 
        ' ............................................................................
        If oDepot.oVP.ID = Guid.Empty Then
            ' A partner ID of Guid.Empty, as left by but_VP_loeschen or a new depot, stops here
            ' with a message.
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Return
        End If
        Dim oVPdia As New Form_Vertragspartner_Dialog
        oVPdia.Aufruf(oDepot.oVP.ID, eAenderArt.Anzeigen)
        If oVPdia.Result = eAenderArt.Aendern Then
            ' Only the first company-name field of the dialog goes into the label, and it is taken
            ' before the dialog is closed and disposed.
            lbl_Vertragspartner.Text = oVPdia.txt_Firma1.Text
        End If
        oVPdia.Close()
        oVPdia.Dispose()
    End Sub
    ''' <summary>
    ''' Removes the partner only in memory and in the label. With an empty ID, the Details button
    ''' shows its message and the selection list opens without preselection.
    ''' </summary>
    Private Sub but_VP_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VP_Loeschen.Click
        oDepot.oVP.ID = Guid.Empty
        lbl_Vertragspartner.Text = ""
        lbl_Vertragspartner.Tag = ""
    End Sub

#End Region

#Region "Konten - versch. und generell"

    ''' <summary>
    ''' Runs after the amount or the interval field is validated. It converts the entered amount
    ''' into a monthly amount and puts the raw number in the label's Tag and the formatted text in
    ''' the label.
    ''' </summary>
    Private Sub lbl_MonBetrag_Berechnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwBetrag.Validated, comiIntervallAllMon.Validated
        ' monatliche Kosten eines VV berechnen und anzeigen 
        '------------------------------------------------------------------------------------
        Try
            ' ValiBetrag leaves the parsed amount in txtwBetrag.Tag, and Double.MinValue there
            ' counts as no usable amount.
            oForm.ValiBetrag(txtwBetrag)
            If txtwBetrag.Tag = Double.MinValue Then
                LblwMonBetrag.Tag = 0
            Else
                ' Get_monatlicherBetrag scales the amount by the interval text of the combo box.
                LblwMonBetrag.Tag = M_EinAus.Get_monatlicherBetrag(CDbl(txtwBetrag.Tag), comiIntervallAllMon.Text)
            End If
        Catch ex As Exception
            ' Any error in parsing or conversion shows a monthly amount of 0 instead of leaving an
            ' old value.
            LblwMonBetrag.Tag = 0
        End Try
        ' Format "n" gives thousands separators and two decimals under the current culture, for
        ' example 1234.5 becomes 1,234.50 with an English culture.
        LblwMonBetrag.Text = Format(LblwMonBetrag.Tag, "n")
    End Sub
    ''' <summary>
    ''' Shows help text for the settlement account field, tied to the account combo box.
    ''' </summary>
    Private Sub but_InfoKorrKto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoKorrKto.Click
        oForm.FeldInfo("Info Verrechnungskonto", "Das für das Depot festgelegte ""Verrechnungskonto"" oder auch ""Korrespondenzkonto"". " &
       "Auf dieses Konto werden die Erträge der Wertpapiere (Zinsen, Dividenden ..) gutgeschrieben und auch die Depotgebühr belastet.", comiKontoNr)
    End Sub
    ''' <summary>
    ''' Shows help text for the fee due date, tied to the date field. Only day and month of that
    ''' date are used, as the text itself says.
    ''' </summary>
    Private Sub But_InfoFaellig1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_InfoFaellig1.Click
        oForm.FeldInfo("Info Ein Fälligkeitsdatum", "Erfassen Sie ein Fälligkeitsdatum der Depotgebühr." & vbNewLine &
        " Der Tag und das Monat wird zur Berechnung der Fälligkeitstermine verwendet. Das Jahr ist unbedeutend.", txtdfaellig)
    End Sub
    ''' <summary>
    ''' Opens the list of securities recorded for this asset entry, keyed by the oVermVerb ID.
    ''' </summary>
    Private Sub lbl_Sicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(oDepot.oVermVerb.ID)
    End Sub
    ''' <summary>
    ''' True when at least one row in SICHERHEITEN refers to this asset entry.
    ''' </summary>
    Private ReadOnly Property JN_Kreditsicherheit() As Boolean
        Get
            ' The asset ID is put into the query as a GUID literal in the {Guid {...}} form.
            Dim Sql As String = "SELECT count(*) FROM SICHERHEITEN" &
            " Where ID__Vermoegen = {Guid {" & oDepot.oVermVerb.ID.ToString & "}}"
            Dim Anzahl As Object = Class_DBCmd.DB_Scalar(Sql, oDB.Conn)
            ' A missing result, a non-numeric result and a count of 0 all give False. Only a
            ' numeric count above 0 gives True.
            If Anzahl Is Nothing Then Return False
            If IsNumeric(Anzahl) Then
                If CInt(Anzahl) > 0 Then
                    Return True
                Else
                    Return False
                End If
            End If
            Return False
        End Get
    End Property
#End Region

#Region "Wertpapier-Seite . ."
    ''' <summary>
    ''' Clears the selection when the securities tab is entered, so no row shows as selected until
    ''' the user picks one.
    ''' </summary>
    Private Sub TabPageWP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageWP.Enter
        DGV.ClearSelection()
    End Sub
    ''' <summary>
    ''' Sets up the overview grid DGV. All existing columns are hidden first, then exactly five are
    ''' shown in a fixed order: ISIN, quantity, description, price and value.
    ''' </summary>
    Private Sub DGV_WP_normal_Einstellen()
        ' Columns are looked up by name. If a named column does not exist, the lookup throws, the
        ' error goes to Class_Fehler and the form closes.
        Try
            With DGV
                ' Layout Füllzugsicht anlegen
                ' --------------------------------------------------------------------------
                .RowTemplate.Height = 21
                .StandardTab = True
                .ReadOnly = False ' in der Zelle kann nichts geändert werden, darf aber übertragen werden
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .RowHeadersVisible = False ' der linke Rand wird nicht gebraucht, Breite auf Null setzen
                .MultiSelect = False ' nur eine Zeile kann gewählt werden
                .BorderStyle = BorderStyle.Fixed3D
                .AllowUserToResizeColumns = True ' mein Capture Send nur eine Spalte breit machen
                .AllowUserToResizeRows = False
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

                .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

                .ShowCellToolTips = False
                ' AutoGenerateColumns is off, so the columns named below must already be defined
                ' on the grid.
                .AutoGenerateColumns = False


                DGV.RowHeadersWidth = 36
                ' für den Fall, dass einmal schon eingerichtet und gelesen wurde zuerst alles verstecken
                ' ......................................................................................
                For Each col As DataGridViewColumn In DGV.Columns
                    ' Hiding everything first means that calling this again leaves only the
                    ' columns configured below visible, even after a reload.
                    col.Visible = False
                Next
                ' ................................................................................................
                ' Spalten nicht sichtbar 
                With .Columns.Item("ID")
                    .DisplayIndex = 0
                    .ReadOnly = True
                    .Width = 5
                    .HeaderText = ""
                    .Visible = False
                End With

                ' Spalten sichtbar
                With .Columns.Item("txt_ISIN")
                    .DisplayIndex = 1
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 100
                    .HeaderText = "ISIN / Nr"
                    .Visible = True
                End With

                With .Columns.Item("dbl_Stueck")
                    .DisplayIndex = 2
                    .ReadOnly = True
                    .Width = 120
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "n"
                    .HeaderText = "Nominalbetrag/Stück"
                    .Visible = True
                End With

                With .Columns.Item("txt_Bezeichnung")
                    .DisplayIndex = 3
                    .ReadOnly = True
                    .Width = 150
                    .HeaderText = "Bezeichnung"
                    ' Fill mode lets the description take up the width left over by the
                    ' fixed-width columns.
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .Visible = True
                End With

                With .Columns.Item("dbl_AktKurs")
                    .DisplayIndex = 4
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .ReadOnly = True
                    .Width = 80
                    .HeaderText = "Kurs (LW)"
                    ' Format "f" shows the price with a fixed number of decimals and no thousands
                    ' separator, unlike the "n" used for amounts.
                    .DefaultCellStyle.Format = "f"
                    .Visible = True
                End With

                With .Columns.Item("wae_Stand")
                    .DisplayIndex = 5
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "n"
                    .HeaderText = "Kurswert EUR"
                    .Visible = True
                End With
            End With


        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Me.Close()

        End Try
    End Sub

    ''' <summary>
    ''' A right click selects the row under the mouse, so the context menu acts on the row that was
    ''' clicked and not on the previous selection.
    ''' </summary>
    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' bei rechtsklick auf das DGV wird die betreffende Zeile De-/selektiert, damit das Kontextmenü die richtige 
        ' Aktion startet. Sonst wird immer die letzte gewählte Zeile verwendet.  . ...
        ' -------------------------------------------------------------------------------------------------------------
        ' 06.01.13
        If e.Button <> Windows.Forms.MouseButtons.Right Then Return

        ' A click on the header has RowIndex -1. The resulting exception from Rows(-1) is
        ' swallowed by the empty Catch, and nothing is selected.
        Try
            Me.DGV.Rows(e.RowIndex).Selected = True

        Catch ex As Exception

        End Try

    End Sub

#Region "Formatierungen der Zellen - Uebersichtstabelle"
    ''' <summary>
    ''' Runs for every cell being painted. Only cells of the description column are changed, and any
    ''' other cell returns at once.
    ''' </summary>
    Private Sub DGVx_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        ' zeilenweise Formatierung der DGV Felder, DGV_CellFormatting tritt bei jeder Zelle und Zeile ein
        ' warum, kann ich nicht nachvollziehen
        '...........................................................................
        ' Uebersicht
        ' -----------------------------------
        ' rot f. WP die abgelaufen sind


        If Not LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("txt_Bezeichnung") Then Exit Sub

        ' 30.11.12
        If Not DGV.Rows(e.RowIndex).Cells("dat_Vertragsende").Value Is DBNull.Value _
          AndAlso DGV.Rows(e.RowIndex).Cells("dat_Vertragsende").Value < Today Then
            ' A description turns red when the row's dat_Vertragsende is set and lies before
            ' today. The hidden dat_Vertragsende column must therefore exist in the grid. Setting
            ' the selection colour too keeps the red when the row is highlighted.
            e.CellStyle.ForeColor = Color.Red
            e.CellStyle.SelectionForeColor = Color.Red
        End If


    End Sub
#End Region


    ''' <summary>
    ''' Sums the wae_Stand values of all grid rows into the total field.
    ''' </summary>
    Private Sub GesamtSumme_WP_normal_Berechnen()
        Dim dbl As Double = 0
        For Each row As DataGridViewRow In DGV.Rows
            ' Non-numeric cells, such as DBNull, are skipped and not counted as an error. An empty
            ' grid gives a total of 0.
            If IsNumeric(row.Cells("wae_Stand").Value) Then
                dbl = dbl + row.Cells("wae_Stand").Value
            End If
        Next
        txt_GesamtKursWert.Text = Format(dbl, "n")
        ' The unformatted sum is kept in Tag, so later calculations can use the number instead of
        ' parsing the formatted text.
        txt_GesamtKursWert.Tag = dbl
    End Sub
#Region "Wertpapier-Kontextmenu"

    ''' <summary>
    ''' Context-menu entry that edits the selected row, the same as the change button and a double
    ''' click.
    ''' </summary>
    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        ' Vertrag DT ändern 
        ' ------------------------------------------------------------------
        Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub

    ''' <summary>
    ''' Context-menu entry for a new security, the same as the new button.
    ''' </summary>
    Private Sub NeuToolStripMenuItemDGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItemDGV.Click
        ' neues WP  
        ' ------------------------------------
        WP_NEU()

    End Sub
    ''' <summary>
    ''' Context-menu entry that deletes the selected row through the same dialog, opened in delete
    ''' mode.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        ' Vertrag löschen
        ' ............................................................
        Vertrag_aufrufen(eAenderArt.Loeschen)
    End Sub

    ''' <summary>
    ''' RowIndex -1 is a header double click and is ignored, so only a data row opens the contract
    ''' dialog.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        If e.RowIndex > -1 Then Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub

#End Region

#Region "Wertpapier- Schaltflächen ."
    Private Sub but_WPNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPNeu.Click
        ' neues WP  
        ' ------------------------------------
        WP_NEU()

    End Sub
    Private Sub but_WPAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPAendern.Click
        ' Vertrag DT ändern 
        ' ------------------------------------------------------------------
        Vertrag_aufrufen(eAenderArt.Aendern)
    End Sub
    Private Sub but_WPloeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WPloeschen.Click
        ' Vertrag löschen
        ' ............................................................
        Vertrag_aufrufen(eAenderArt.Loeschen)
    End Sub
    ''' <summary>
    ''' Opens the contract dialog for the selected row in the given mode, reloads the grid, and then
    ''' scrolls to and reselects the same security.
    ''' </summary>
    Private Sub Vertrag_aufrufen(ByVal AenderArt As M_Prog.eAenderArt)
        ' Vertrag DT ändern 
        ' ------------------------------------------------------------------
        Dim ID_WP As System.Guid = System.Guid.Empty
        Me.DGV.Cursor = Cursors.WaitCursor
        ' The ID comes from the selected grid row. With no selection it is Guid.Empty, and the
        ' handler restores the cursor and returns without a dialog.
        ID_WP = oForm.DGV_GewaehlteZeile_ID(Me.DGV)
        If ID_WP = System.Guid.Empty Then Me.DGV.Cursor = Cursors.Default : Exit Sub
        Dim Res As M_Prog.eAenderArt = Dialogaufruf(eAbsender.Vertrag, 0, ID_WP, AenderArt)
        ' Reloading rebuilds the rows, so the old selection is lost. It is restored by searching
        ' for the ID in the loop below.
        Daten_laden_WP(0)

        ' After a delete, no row matches the ID and nothing is selected. After an edit, the first
        ' matching row is scrolled to the top and selected.
        For Each row As DataGridViewRow In DGV.Rows
            If CType(row.Cells("ID").Value, Guid) = ID_WP Then
                DGV.FirstDisplayedScrollingRowIndex = row.Index
                row.Selected = True
                Exit For
            End If
        Next
        DGV.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Creates a new security under this depot through the new-entry dialog and then reloads the
    ''' grid.
    ''' </summary>
    Private Sub WP_NEU()
        ' neues WP anlegen  
        ' .......................................................................

        If AenderArt = eAenderArt.Neu Then MessageBox.Show("Bitte speichern Sie zuerst das Depot." & vbNewLine &
                        "Anschließend können Sie Wertpapiere anlegen.", "WP-Neuanlage", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub
        ' While the depot itself is still new (mode Neu), the dialog is not opened and a message
        ' asks the user to save the depot first. The new entry needs the depot's ID_Vertrag,
        ' passed as text below.
        Me.Cursor = Cursors.WaitCursor
        Dialogaufruf_NEUANLAGE(eAbsender.Depot, ID_Vertrag.ToString)
        Daten_laden_WP(0)
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Übersicht und Seite Tilgungen/Ausschüttungen sichtbar machen"

#End Region

    ''' <summary>
    ''' Shared handler for the four checkboxes ending in N. Any change copies all four states to the
    ''' matching checkboxes without N.
    ''' </summary>
    Private Sub chk_AktienN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_FondsN.CheckedChanged, chk_AktienN.CheckedChanged, chk_festverzN.CheckedChanged, chk_SonstigeN.CheckedChanged
        ' During loading the start flag suppresses the copying, so states set while the form is
        ' filled are not mirrored.
        If start Then Exit Sub
        chk_Aktien.Checked = chk_AktienN.Checked
        chk_Fonds.Checked = chk_FondsN.Checked
        chk_Festverz.Checked = chk_festverzN.Checked
        chk_Sonstige.Checked = chk_SonstigeN.Checked
    End Sub

#End Region

    ''' <summary>
    ''' A click on the overview label clears the grid selection.
    ''' </summary>
    Private Sub LabelUebsDepotliste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelUebsDepotliste.Click
        DGV.ClearSelection()
    End Sub
#Region "cDepotwert Tabellen : Füllen, Summen ermitteln, einrichten, ausgeben, WP hinzufügen"
    ''' <summary>
    ''' Fills the total labels from column sums of oDepot.oWPTabelle. Text gets the formatted value
    ''' and Tag gets the number where one is kept.
    ''' </summary>
    Private Sub Summen_Ermitteln_WP_GV()
        Dim tbInvest As Double
        Dim tbGV As Double
        Dim tbKVgesamt As Object
        Dim tbProz As Double

        ' All labels are reset first. An empty table, or an error in the Try block, therefore
        ' leaves blank totals instead of stale ones.
        Lbl_gInvestiert.Tag = 0
        Lbl_gInvestiert.Text = ""
        lbl_gStand.Text = ""
        lbl_gStand.Tag = 0
        lbl_gGVrealisiert.Text = ""
        lbl_gGVrealisiert.Tag = 0
        lbl_gGVgesamt.Text = ""
        lbl_gGVgesamt.Tag = 0
        lbl_gGVProz.Text = ""
        lbl_gGVProz.Tag = 0
        lbl_gGewinnVerlust.Text = ""
        lbl_gGewinnVerlust.ForeColor = Color.Black

        Try

            If oDepot.oWPTabelle.Get_DT.Rows.Count = 0 Then Exit Sub

            ' DataTable.Compute with an empty filter sums over all rows. A sum over only null
            ' values returns DBNull, and converting that to Double throws, which leaves the
            ' remaining labels at their reset values.
            tbInvest = oDepot.oWPTabelle.Get_DT.Compute("SUM(wae_invest)", "")
            Lbl_gInvestiert.Text = FormatNumber(tbInvest, , , , )
            tbGV = oDepot.oWPTabelle.Get_DT.Compute("SUM(wae_GV)", "")
            lbl_gGewinnVerlust.Text = FormatNumber(tbGV, , , , )
            If tbGV >= 0 Then
                lbl_gGewinnVerlust.ForeColor = Color.Black
            Else
                lbl_gGewinnVerlust.ForeColor = Color.Red
            End If

            lbl_gStand.Tag = oDepot.oWPTabelle.Get_DT.Compute("SUM(wae_Std)", "")
            lbl_gStand.Text = FormatNumber(lbl_gStand.Tag, , , , )


            ' Realized gain/loss is kept as Object and checked with IsNumeric. If its sum is
            ' DBNull, only this label stays empty and the steps after it still run.
            tbKVgesamt = oDepot.oWPTabelle.Get_DT.Compute("SUM(wae_GVrealisiert)", "")
            'NICHT LÖSCHEN sonst KAPUTT
            If IsNumeric(tbKVgesamt) Then
                lbl_gGVrealisiert.Tag = CDbl(tbKVgesamt)
                lbl_gGVrealisiert.Text = FormatNumber(CDbl(tbKVgesamt), , , , )
                If tbKVgesamt < 0 Then
                    lbl_gGVrealisiert.ForeColor = Color.Red
                Else
                    lbl_gGVrealisiert.ForeColor = Color.Black
                End If

            End If

            ' The total is formatted to text first and then checked with IsNumeric and compared as
            ' a number, which works because Option Strict is off.
            tbKVgesamt = FormatNumber(oDepot.oWPTabelle.Get_DT.Compute("SUM(wae_GVgesamt)", ""), , , , )
            If IsNumeric(tbKVgesamt) Then
                lbl_gGVgesamt.Text = FormatNumber(CDbl(tbKVgesamt), , , , )
                If tbKVgesamt < 0 Then
                    lbl_gGVgesamt.ForeColor = Color.Red
                Else
                    lbl_gGVgesamt.ForeColor = Color.Black
                End If
            End If

            ' Gain/loss as a percentage of the invested amount, rounded to one decimal. For
            ' example, 150 gain on 2000 invested gives 7.5 %.
            tbProz = Math.Round(tbGV * 100 / tbInvest, 1)
            ' With nothing invested, the Double division gives Infinity or NaN instead of an
            ' error, and both are shown as 0 %.
            If Double.IsNaN(tbProz) OrElse Double.IsInfinity(tbProz) Then tbProz = 0
            lbl_gGVProz.Text = FormatNumber(tbProz, , , , ) & " %"
            If tbProz >= 0 Then
                lbl_gGVProz.ForeColor = Color.Black
            Else
                lbl_gGVProz.ForeColor = Color.Red
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the gain/loss grid DGV_WP. Its columns are generated from the bound table, all of
    ''' them are hidden, and then the listed ones are shown in display order 1 to 12.
    ''' </summary>
    Sub DGV_einrichten_WP_GV()
        With DGV_WP
            ' Layout Füllzugsicht anlegen
            ' --------------------------------------------------------------------------
            .RowTemplate.Height = 21

            .GridColor = SystemColors.Control

            .StandardTab = True
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False ' der linke Rand wird nicht gebraucht, Breite auf Null setzen
            .MultiSelect = False ' nur eine Zeile kann gewählt werden
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True ' mein Capture Send nur eine Spalte breit machen
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            .ShowCellToolTips = False
            .AllowUserToResizeColumns = False
            ' Because columns are generated from the data source, every column name used below
            ' must exist in oDepot.oWPTabelle.
            .AutoGenerateColumns = True


            ' für den Fall, dass einmal schon eingerichtet und gelesen wurde zuerst alles verstecken
            ' ......................................................................................
            For Each col As DataGridViewColumn In .Columns
                ' Hiding all columns first keeps any extra column of the table out of view,
                ' including after a second setup.
                col.Visible = False
            Next
            ' ................................................................................................
            ' Spalten nicht sichtbar 
            With .Columns.Item("ID")
                .DisplayIndex = 0
                .Visible = False
                .Width = 100

            End With

            With .Columns("txt_ISIN")
                .DisplayIndex = 1
                .Visible = False
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' The ISIN header is set twice, and the fixed text "ISIN" is the one that stays,
                ' although the column itself is hidden.
                .HeaderText = Mid(.DataPropertyName, 5)
                .HeaderText = "ISIN"
            End With

            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 2
                .Visible = True
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .ReadOnly = True
            End With

            With .Columns("txt_WPArt")
                .DisplayIndex = 3
                .Visible = True
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "WP-Art"
                .ReadOnly = True
            End With

            With .Columns("dbl_AktKurs")
                .DisplayIndex = 4
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "akt. Kurs"
                .ReadOnly = True
            End With

            With .Columns("dbl_Stueck")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The quantity shows up to three decimals with grouping and no trailing zeros, for
                ' example 12.5 shows as 12.5 and 1000 as 1,000 under an English culture.
                .DefaultCellStyle.Format = "#,##0.###"
                .HeaderText = "Stück / NW"
                .ReadOnly = True
            End With

            With .Columns("wae_invest")
                .DisplayIndex = 6
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "       investiert"
                .ReadOnly = True
            End With

            With .Columns("wae_GV")
                .DisplayIndex = 7
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = " Gewinn/Verlust"
                ' Label4 takes its text from this column header, so both always show the same
                ' wording.
                Me.Label4.Text = .HeaderText
                .ReadOnly = True
            End With
            With .Columns("wae_std")
                .DisplayIndex = 8
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "         Stand"
                .ReadOnly = True
            End With

            With .Columns("dbl_GVp")
                .DisplayIndex = 9
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The % in a .NET custom format multiplies the value by 100, so a stored 0.075 is
                ' shown as 7.5 %.
                .DefaultCellStyle.Format = "##0.0 %"
                .HeaderText = "  G/V %"
                .ReadOnly = True
            End With

            With .Columns("dbl_Rendite")
                .DisplayIndex = 10
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' A format of a single space together with WhiteSmoke text makes the values almost
                ' invisible, while the 40-pixel column still takes up its place in the layout.
                .DefaultCellStyle.Format = " "
                .HeaderText = ""
                .ReadOnly = True
                .DefaultCellStyle.ForeColor = Color.WhiteSmoke
                .DefaultCellStyle.SelectionForeColor = Color.WhiteSmoke

            End With

            With .Columns("wae_GVrealisiert")
                .DisplayIndex = 11
                .Visible = True
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "G/V realisiert"
                .ReadOnly = True
            End With

            With .Columns("wae_GVgesamt")
                .DisplayIndex = 12
                .Visible = True
                .Width = 115
                ' The last column fills the remaining width, so the grid has no empty area on the
                ' right.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "G/V gesamt"
                .ReadOnly = True
            End With
        End With

    End Sub

#End Region

End Class
