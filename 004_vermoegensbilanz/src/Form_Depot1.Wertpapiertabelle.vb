' Drives the securities list of a depot form: it fills a shared table from the depot object, binds
' it to two grids, colours cells, sizes the grid and shows totals, cash and realized gains.
' Daten_laden_WP is the central reload. The checkbox filters, the context-menu actions (details,
' delete, write-off, buy, sell, income, transfer, new security) and new-security creation all call
' it again once their dialog or step has finished. Most actions read the selected row of DGV_WP
' through oForm.DGV_GewaehlteZeile_ID and abort when it returns Guid.Empty. Flags such as Start
' and boStart decide whether handlers react and whether the column setup runs.
Option Explicit On
Imports ADODB


Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors

Partial Public Class Form_Depot1
    Inherits System.Windows.Forms.Form

    ' Merker, ob Depot NEU, Aendern oder Loeschen

    ' VIP - Pfad hat Vorrang vor Portfolio 2008.10.14

    Public Sub DGV_Hoehe_einstellen()
        ' The height is computed in form coordinates from the grid's top edge. Only the difference
        ' to yPos becomes the grid height.
        Dim yPos As Integer = DGV_WP.Location.Y
        Try
        ' With no rows the totals panel is hidden. The grid is then still sized for its header
        ' alone.
        Dim zeilenAnzahl As Integer = oDepot.oWPTabelle.Get_DT.Rows.Count
        If zeilenAnzahl = 0 Then
            Panel_Summen.Visible = False
        Else
            Panel_Summen.Visible = True
        End If
        ' GridHöhe an Zeilenanzahl anpassen
        Dim Hoehe As Integer = yPos + (DGV_WP.ColumnHeadersHeight + 1) + (zeilenAnzahl * DGV_WP.RowTemplate.Height)
        ' This keeps 64 pixels free above the button panel. Example: yPos 100, header 22 (+1) and
        ' 10 rows of 22 give 343; with PanelButtons.Top 380, 343+64 exceeds it, so Hoehe becomes
        ' 316.
        Dim Rest As Integer = 64
        If (Hoehe + Rest) > PanelButtons.Top Then
            Hoehe = PanelButtons.Top - Rest
        End If
        ' In the example the grid gets height 316−100+1 = 217, so longer lists scroll inside the
        ' grid instead of growing.
        DGV_WP.SetBounds( _
        DGV_WP.Location.X, _
        DGV_WP.Location.Y, _
        DGV_WP.Width, _
        Hoehe - yPos + 1)

        ' The totals panel follows 6 pixels below the grid's computed bottom, at 322 in the
        ' example.
        Panel_Summen.SetBounds( _
            Panel_Summen.Location.X, _
            Hoehe + 6, _
            Panel_Summen.Width, Panel_Summen.Height)
        Catch ex As Exception

        End Try
    End Sub

    
   
    ''' <summary>
    ''' One handler serves all four security-type filters. It mirrors their states onto the second
    ''' set of checkboxes and then reloads with the new filter.
    ''' </summary>
    Private Sub chk_WPXXX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Aktien.CheckedChanged, chk_Festverz.CheckedChanged, chk_Fonds.CheckedChanged, chk_Sonstige.CheckedChanged
        ' While Start is True the handler returns at once, so setting the boxes from code does not
        ' trigger a reload.
        If Start = True Then Exit Sub
        chk_AktienN.Checked = chk_Aktien.Checked
        chk_festverzN.Checked = chk_Festverz.Checked
        chk_FondsN.Checked = chk_Fonds.Checked
        chk_SonstigeN.Checked = chk_Sonstige.Checked

        Daten_laden_WP()
    End Sub

    ''' <summary>
    ''' Column names are compared in lower case, so the match ignores case. Only the columns listed
    ''' here are coloured, and every other cell keeps its default style.
    ''' </summary>
    Private Sub DGV_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_WP.CellFormatting
        If LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("dbl_Stueck") _
        OrElse LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("wae_invest") _
        OrElse LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("wae_GV") _
        OrElse LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("wae_Std") _
        OrElse LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("dbl_GVp") Then
            ' Null cells keep their default colours, and only non-null values are compared with
            ' zero. Any negative value gets red text, also when selected.
            If e.Value Is DBNull.Value = False Then
                e.CellStyle.BackColor = Color.Honeydew
                e.CellStyle.SelectionBackColor = Color.FromArgb(234, 247, 234)
                ' With late binding, the cell value is converted for the comparison with 0.
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

        'rendite
        If LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("dbl_Rendite") Then
            ' Yield cells are shaded grey in every row, with no sign check.
            e.CellStyle.BackColor = Color.WhiteSmoke
            e.CellStyle.SelectionBackColor = Color.FromArgb(240, 240, 240)
        End If

        ' Realized gains get their own background. Red text still applies to negative values.
        If LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("wae_GVrealisiert") Then
            e.CellStyle.BackColor = Color.FloralWhite
            e.CellStyle.SelectionBackColor = Color.Linen
            If e.Value Is DBNull.Value = False Then
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

        ' Total gain/loss uses the same grey as yield and adds the red rule for negatives.
        If LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("wae_GVgesamt") Then
            e.CellStyle.BackColor = Color.WhiteSmoke
            e.CellStyle.SelectionBackColor = Color.FromArgb(240, 240, 240)

            If e.Value Is DBNull.Value = False Then
                If e.Value < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If

        If LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("txt_Bezeichnung") Then
            ' A non-empty stop note on the row highlights the name cell, so rows with pending
            ' stops stand out. The loop near the end of the reload uses the same test.
            If DGV_WP.Rows(e.RowIndex).Cells("txt_StopHinweis").Value Is DBNull.Value = False AndAlso DGV_WP.Rows(e.RowIndex).Cells("txt_StopHinweis").Value <> "" Then
                ' zugekarrt Değeri için sarı yap 2009.03.10 
                e.CellStyle.BackColor = SystemColors.Info
                e.CellStyle.SelectionBackColor = Color.Beige
            End If
        End If

        If LCase(DGV_WP.Columns(e.ColumnIndex).Name) = LCase("txt_Bezeichnung") Then
            If DGV_WP.Rows(e.RowIndex).Cells("dat_Vertragsende").Value Is DBNull.Value = False AndAlso DGV_WP.Rows(e.RowIndex).Cells("dat_Vertragsende").Value < Today Then
                ' rote Schrift, falls Vertragsende in der Vergangenheit
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking selects the row under the pointer before the context menu opens, so the menu
    ''' commands, which read the selected row, act on that row.
    ''' </summary>
    Private Sub DGV_WP_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_WP.CellMouseDown, DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' A right-click on a header has RowIndex −1. The failing selection is caught and
                ' nothing is selected.
                DGV_WP.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hands the long depot name to the depot object, which builds the Excel gain/loss list.
    ''' </summary>
    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        oDepot.ReportExcel_DepotListeGV(SDepotNameLang)
    End Sub

#Region "Daten Laden WPtabelle"

    ''' <summary>
    ''' Sets the titles and panels for one of three cases: a single depot, several depots, or
    ''' portfolios. It then refills the table and updates both grids, sums, the stop button, cash
    ''' and written-off gains. The parameter ab is not read here.
    ''' </summary>
    Public Sub Daten_laden_WP(Optional ByVal ab As Byte = 0)
        If Tdepots_Fportfolios = True Then  '--> Depot ist gewählt, true = soll Depot, false= soll Portfolio sein

            ' Only with exactly one depot is the contract loaded and the delete button, cash panel
            ' and old-data panel shown. With several depots these stay hidden.
            If Depots.Length = 1 Then
                Label1.Text = "Depotübersicht"
                LabelUebsDepotliste.Text = Label1.Text
                but_loeschen.Visible = True
                ' ID_Vertrag must be set before DatenLesen, which the depot caption then draws on
                ' through the contract number and partner fields.
                ID_Vertrag = Depots(0)
                DatenLesen()
                SDepotName = " Wertpapierdepot " & Me.txt_Vertragsnummer.Text & " " & Me.lbl_Vertragspartner.Text & " - " & Trim(oPersonen.Get_Name(oDepot.oVertrag.Vertragseigner))
                Me.Text = SDepotName
                Me.LabelUEBS.Text = SDepotName
                Me.PanelCash.Visible = True
                Me.PanelAlteDaten.Visible = True
            Else
                but_loeschen.Visible = False
                Label1.Text = "Wertpapiere"
                LabelUebsDepotliste.Text = Label1.Text
                Me.Text = SDepotName
                Me.LabelUEBS.Text = SDepotName
                Me.PanelCash.Visible = False
                Me.PanelAlteDaten.Visible = False
            End If
        Else    ' Depots = False --> Portfolio ist gesetzt
            ' A blank portfolio name leaves the method before anything is loaded, so the grids
            ' keep their previous content.
            If Trim(PortfolioName) = "" Then
                Exit Sub
            End If

            ' Portfolio names are stored separated by semicolons and shown as a comma list, for
            ' example "A;B" becomes "A, B".
            Me.Text = " Portfolios:  " & PortfolioName.Replace(";", ", ")
            Me.LabelUEBS.Text = Me.Text
            Label1.Text = "Portfolio"
            LabelUebsDepotliste.Text = Label1.Text
            Me.but_loeschen.Visible = False
            Me.PanelCash.Visible = False
            Me.PanelAlteDaten.Visible = False
        End If

        ' The table is refilled from the four type filters plus the depot/portfolio mode, the
        ' portfolio name and the depot list, then bound to the main grid.
        oDepot.WPTabelle_fuellen(chk_Aktien.Checked, chk_Festverz.Checked, _
                                 chk_Fonds.Checked, chk_Sonstige.Checked, Tdepots_Fportfolios, PortfolioName, Depots)
        Me.DGV_WP.DataSource = oDepot.oWPTabelle.Get_DT

        ' The column setup for the gain/loss grid runs only while boStart is True. Otherwise the
        ' existing column layout stays.
        If boStart = True Then
            DGV_einrichten_WP_GV()
        End If

        ' Bezeichnung für FoSp anpassen
        For Each DGV_Row As DataGridViewRow In DGV_WP.Rows()
            ' Rows whose lon_VArt text starts with 10504 are relabelled as fund savings plans. The
            ' type becomes FonSp and the name is prefixed and cut to 50 characters: the
            ' 13-character prefix leaves 37 characters of the original name.
            If DGV_Row.Cells("lon_VArt").Value.ToString.StartsWith("10504") Then
                DGV_Row.Cells("txt_WPArt").Value = "FonSp"
                DGV_Row.Cells("txt_Bezeichnung").Value = Microsoft.VisualBasic.Left("Fondssparen: " + DGV_Row.Cells("txt_Bezeichnung").Value, 50)
            End If
        Next

        ' The grid is sized only after the rows have been relabelled and bound, because the height
        ' depends on the final row count.
        DGV_Hoehe_einstellen()
        ' This processes pending window messages, such as the repaint after resizing, before the
        ' columns and sums are set.
        Application.DoEvents()

        ' Spalten einstellen 
        oDepot.SpaltenTMP_je_nach_Einstellung_setzen()

        ' Sums are computed after the columns are set. The cash total below adds lbl_gStand.Tag,
        ' and the overall figure adds lbl_gGVrealisiert.Tag, both read after this step.
        Summen_Ermitteln_WP_GV() ' Summenzeile ermitteln

        ' Anzeigen, ob offene Stoppkurse vorhanden sind
        boStops = False
        ' The scan stops at the first row with a non-empty stop note. The stop button is enabled
        ' only if one is found.
        For Each DGV_Row As DataGridViewRow In DGV_WP.Rows()
            If DGV_Row.Cells("txt_StopHinweis").Value Is DBNull.Value = False _
            AndAlso DGV_Row.Cells("txt_StopHinweis").Value <> "" Then
                boStops = True
                Exit For
            End If
        Next
        but_Stops.Enabled = boStops

        ' The condition reduces to Start or a visible cash panel, so cash is fetched at startup or
        ' for a single depot only.
        If Start = True Or (Start = False And PanelCash.Visible = True) Then
            LabelCash.Tag = oDepot.CashKontoStand_ermitteln
            ' Ausgabe ins DB-Format, um auf korrekten Betrag zu runden
            LabelCash.Tag = AusDB(LabelCash.Tag, 4)
            LabelCash.Text = FormatNumber(LabelCash.Tag)
            LabelBetragFarbeSetzen(LabelCash)

            ' The total is the securities balance plus cash, and it is coloured like the cash
            ' label by its sign.
            LabelGesamt.Tag = lbl_gStand.Tag + LabelCash.Tag
            LabelGesamt.Text = FormatNumber(LabelGesamt.Tag)
            LabelBetragFarbeSetzen(LabelGesamt)
        End If

        ' Written-off securities contribute their realized gains only when the panel is visible or
        ' during startup.
        If Start = True Or (Start = False And PanelAlteDaten.Visible = True) Then
            LabelAlteDaten.Tag = oDepot.AusgebuchteWP_desDepots_GVrealisiert_ermitteln()
            LabelAlteDaten.Text = FormatNumber(LabelAlteDaten.Tag)

            ' The overall realized figure is the realized gain of current holdings plus that of
            ' written-off securities.
            LabelAlles.Tag = lbl_gGVrealisiert.Tag + LabelAlteDaten.Tag
            LabelAlles.Text = FormatNumber(LabelAlles.Tag)
        End If

        ' Both grids end the reload with no selected row.
        DGV_WP.ClearSelection()

        ' The second grid is bound to the same table, so it shows the same rows, including the
        ' renamed savings plans.
        ' Under Mono a grid binds only once it has its window, which a page not yet shown lacks; it
        ' would bind after the column setup below has turned off the columns it makes. Binding
        ' now, as on Windows, needs the window first.
        If Not DGV.IsHandleCreated Then DGV.Handle.ToString()
        Me.DGV.DataSource = oDepot.oWPTabelle.Get_DT
        ' The plain grid gets its column setup under the same boStart rule as the gain/loss grid,
        ' and its total is recomputed on every load.
        If boStart = True Then
            DGV_WP_normal_Einstellen()
        End If

        GesamtSumme_WP_normal_Berechnen()

        DGV.ClearSelection()

    End Sub

#End Region

#Region "ContextMenu - Options"

    ''' <summary>
    ''' The context-menu items call the shared routines with different modes: details open in change
    ''' mode, delete and write-off use their own modes, and buy and sell share one routine.
    ''' </summary>
    Private Sub MI_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Details.Click
        Details_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub LoeschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoeschenToolStripMenuItem.Click
        Details_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub

    Private Sub GattungNeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GattungNeuAnlegenToolStripMenuItem.Click
        Gattung_Neuanlage()
    End Sub

    Private Sub WertpapierAusbuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WertpapierAusbuchenToolStripMenuItem.Click
        Details_aufrufen(M_Prog.eAenderArt.aufloesen)
    End Sub

    Private Sub TSMI_Kauf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Kauf.Click
        KaufVerkauf_erfassen(True)
    End Sub

    Private Sub TSMI_Verkauf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Verkauf.Click
        KaufVerkauf_erfassen(False)
    End Sub

    ''' <summary>
    ''' Records a buy or sell for the selected security through the purchase/sale dialog. Unless the
    ''' dialog is cancelled, it recalculates and saves the security and then reloads the list.
    ''' </summary>
    Private Sub KaufVerkauf_erfassen(ByVal Kauf As Boolean)
        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(DGV_WP)
        If ID = Guid.Empty Then Exit Sub

        ' lon_WPArt1 carries the security type. Only types 1 to 3 pass the Select Case below, and
        ' all others get an error message.
        Dim WPArt As Integer = DGV_WP.SelectedRows(0).Cells("lon_WPArt1").Value

        ' Type 2 rows that are fund savings plans (same 10504 prefix as in the reload) are
        ' rejected before any dialog opens.
        If WPArt = 2 AndAlso DGV_WP.SelectedRows(0).Cells("lon_VArt").Value.ToString.StartsWith("10504") Then
            MessageBox.Show("Für Fondssparverträge können keine Käufe und Verkäufe erfasst werden.", "Wertpapierkauf/-verkauf erfassen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Select Case WPArt
            Case 1, 2, 3
                Dim oWP As Class_Wertpapier
                Dim oKV As Form_KaufVerkauf = Nothing

                Try
                    oWP = New Class_Wertpapier
                    oWP.Projektdaten_Laden(M_Prog.eAenderArt.Aendern, ID, Guid.Empty)

                    ' VIP Übergabe Waehrungskuerzel 2008.08.29
                    oKV = New Form_KaufVerkauf(oWP)
                    ' The transaction mode code passed is 1 for a buy and 3 for a sell, together
                    ' with the asset link ID, name and ISIN.
                    oKV.AufrufNEU(WPArt, CByte(IIf(Kauf, 1, 3)), oWP.oVermVerb.ID, oWP.oWP.Bezeichnung, oWP.oWP.ISIN)

                    If oKV.Result <> M_Prog.eAenderArt.Abbruch Then
                        ' The security is reloaded so the following steps work on the data as it
                        ' stands after the dialog.
                        oWP.Projektdaten_Laden(M_Prog.eAenderArt.Aendern, ID, Guid.Empty)
                        ' VIP Kurswert in Kaufdetails uebernehmen
                        ' VIP Fehler überladenes gleiches Verhalten verschoben 2008.11.30
                        If oWP.oWP.aktKurs = Double.MinValue AndAlso oWP.oWP.aktKurs = Double.MinValue Then
                            If IsNumeric(oKV.txt5Kurs.Tag) Then
                                oWP.oWP.aktKurs = oKV.txt5Kurs.Tag
                            End If
                        End If

                        ' höchstes Kursdatum speichern
                        If oWP.oWP.Kursdatum <> Nothing Then
                            If oWP.oWP.Kursdatum < oKV.txtdDatum.Tag Then
                                oWP.oWP.Kursdatum = oKV.txtdDatum.Tag
                                oWP.oWP.aktKurs = oKV.txt5Kurs.Tag

                                oWP.oVermVerb.Kurs = oKV.txt5Kurs.Tag
                                oWP.oDetail.AktKurs = oKV.txt5Kurs.Tag

                                oWP.ErtragAusSpekGewinn_Speichern() ' WP speichern 2012.11.08

                                ' Kurs in Kurstabelle speichern
                                Dim sSQL() As String = {"INSERT INTO Kurse (ID__IDWP, Dat_Datum, dbl_Kurs) VALUES ({", _
                                                         oWP.oWP.ID.ToString, _
                                                         "}, ", _
                                                         DatumInSQL(oKV.txtdDatum.Tag), _
                                                         ", ", _
                                                         CDbl(oKV.txt5Kurs.Tag).ToString.Replace(",", "."), _
                                                         ")"}

                                db_ExecuteNonQuery(Microsoft.VisualBasic.Join(sSQL, ""), oDB.Conn)
                            End If
                        End If

                        ' FIFO figures and header data are recalculated before anything is saved,
                        ' so the saved income and project data reflect the new transaction.
                        oWP.WP_Daten_Berechnen_KVE_FIFO()
                        oWP.WP_HeaderDaten_berechnen(False)
                        'VIP - Speichern der Ertraege in eigene Funktion
                        oWP.Zinsertraege_Speichern()
                        oWP.Projektdaten_Speichern(M_Prog.eAenderArt.Aendern)
                        Daten_laden_WP()
                    End If

                    ' The dialog is closed and disposed whether or not it was cancelled. On an
                    ' exception it is disposed in the handler.
                    oKV.Close()
                    oKV.Dispose()
                    oWP = Nothing

                Catch ex As Exception
                    Call Fehler(ex, "Form_Depot1 > KaufVerkauf_erfassen, Aktien")
                    If oKV IsNot Nothing Then oKV.Dispose()
                End Try

            Case Else
                MessageBox.Show("Für " & DGV_WP.SelectedRows(0).Cells("txt_WPArt").Value.ToString & " können hier keine Käufe und Verkäufe erfasst werden.", "Wertpapierkauf/-verkauf erfassen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

    ''' <summary>
    ''' Records income for the selected security. Fund savings plans and types other than 1 and 2
    ''' are rejected with a message.
    ''' </summary>
    Private Sub TSMI_Ertrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ertrag.Click
        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(Me.DGV_WP)
        If ID = Guid.Empty Then Exit Sub

        ' keine Erträge bei Fondssparverträgen 2011.04.05
        If DGV_WP.SelectedRows(0).Cells("lon_VArt").Value.ToString.StartsWith("10504") Then
            MessageBox.Show("Für Fondssparverträge können keine Erträge erfasst werden.", "Wertpapierertrag erfassen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Select Case DGV_WP.SelectedRows(0).Cells("lon_WPArt1").Value.ToString.ToUpper
            Case 1, 2 'M_Prog.gs_Aktie, M_Prog.gs_Fond
                Dim oWP As Class_Wertpapier
                oWP = New Class_Wertpapier
                oWP.Projektdaten_Laden(M_Prog.eAenderArt.Aendern, ID, Guid.Empty)

                ' VIP - Waehrungskürzel übergeben 2008.08.29
                Dim oER As New Form_Ertrag(oWP)
                oER.AufrufNEU(ID, oWP.oWP.Bezeichnung, oWP.oWP.ISIN, oWP.oWP.waehrungskuerzel, oWP.oVertrag.VArt)

                ' The grid reloads after a confirmed entry even when recalculation or saving
                ' throws, because the reload sits outside the Try.
                If oER.Result <> M_Prog.eAenderArt.Abbruch Then
                    Try
                        oWP.WP_Daten_Berechnen_KVE_FIFO()
                        oWP.WP_HeaderDaten_berechnen(False)
                        oWP.Projektdaten_Speichern(M_Prog.eAenderArt.Aendern)
                    Catch ex As Exception
                        Call Fehler(ex, "Form_Depot1 > TSMI_Ertrag, Aktien")
                    End Try
                    Daten_laden_WP()

                End If
                oER.Close()
                oER.Dispose()
            Case Else
                MessageBox.Show("Derzeit können für " & DGV_WP.SelectedRows(0).Cells("txt_WPArt").Value.ToString & vbNewLine & "hier keine Erträge erfasst werden.", "Wertpapierertrag erfassen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicks on the header row (RowIndex −1) are ignored.
    ''' </summary>
    Private Sub DGV_WP_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_WP.CellDoubleClick
        If e.RowIndex > -1 Then
            Details_aufrufen(M_Prog.eAenderArt.Aendern)
        End If
    End Sub

    ''' <summary>
    ''' Opens the contract dialog in the given mode for the selected row, then reloads and brings
    ''' the same row back into view.
    ''' </summary>
    Private Sub Details_aufrufen(ByVal AenderArt As M_Prog.eAenderArt)
        Dim gewaehlt As System.Guid = System.Guid.Empty

        Me.Cursor = Cursors.WaitCursor
        gewaehlt = oForm.DGV_GewaehlteZeile_ID(Me.DGV_WP)
        If gewaehlt = System.Guid.Empty Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Ergebnis As M_Prog.eAenderArt = M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 0, gewaehlt, AenderArt)

        ' boStart is True while the four option checkboxes are restored from the WP_ settings and
        ' False again before the reload.
        boStart = True
        chk_Kaufspesen.Checked = WP_Kaufspesen
        chk_maxSteuerabzug.Checked = WP_maxSteuerabzug
        chk_vVerkSpesen.Checked = WP_voraussVerkaufSpesen
        chk_Ertraege.Checked = WP_Ertraege
        boStart = False

        Daten_laden_WP()

        ' Aktuelle Zeile wählen und scrollen
        For Each Zeile As DataGridViewRow In DGV_WP.Rows
            If CType(Zeile.Cells("ID").Value, Guid) = gewaehlt Then
                DGV_WP.FirstDisplayedScrollingRowIndex = Zeile.Index
                Zeile.Selected = True
                Exit For
            End If
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TSMI_Depotuebertrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Depotuebertrag.Click
        Dim ID As Guid = oForm.DGV_GewaehlteZeile_ID(Me.DGV_WP)
        If ID = Guid.Empty Then Exit Sub

        ' Abbruch, wenn nicht für Aktien, Fonds oder Anleihen
        If DGV_WP.SelectedRows(0).Cells("lon_WPArt1").Value > 3 Then
            MessageBox.Show("Der Depotübertrag ist derzeit nur für Aktien, Fonds und Anleihen möglich.", "Depotübertrag", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            Dim Depotuebertrag As New Class_Depotuebertrag
            Depotuebertrag.Start(ID, DGV_WP.SelectedRows(0).Cells("txt_Bezeichnung").Value.ToString)
            ' The list is reloaded after the transfer. If the transfer throws, the error is
            ' reported and no reload takes place.
            Depotuebertrag = Nothing

            Daten_laden_WP()
        Catch ex As Exception
            Call Fehler(ex, "Form_Depot1 > Depotuebertrag")
        End Try
    End Sub

#End Region

#Region "ContextMenu standard Tasks"
    Private Sub But_WP_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_WP_Neu.Click
        Gattung_Neuanlage()
    End Sub

    Private Sub Gattung_Neuanlage()
        ' A depot still in creation mode cannot receive securities, so the dialog is refused until
        ' it has been saved.
        If AenderArt = eAenderArt.Neu Then
            MessageBox.Show("Bitte speichern Sie zuerst das Depot." & vbNewLine & "Anschließend können Sie Wertpapiere anlegen.", "WP-Neuanlage", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Me.Cursor = Cursors.WaitCursor

            Dim ErgebnisI As eAenderArt
            ' The new-security dialog gets the depot's contract ID as text. The list reloads
            ' unless the dialog reports a cancel.
            ErgebnisI = M_Prog.Dialogaufruf_NEUANLAGE(eAbsender.Depot, ID_Vertrag.ToString)

            If ErgebnisI <> eAenderArt.Abbruch Then
                Daten_laden_WP()
            End If

            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The stop button is enabled only when the last reload found a row with a stop note.
    ''' </summary>
    Private Sub but_Stops_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Stops.Click
        ShowStops("", True, False)
    End Sub
End Class
