' Part of the depot form that manages its tab pages, toolbar and display options. Most tab pages
' host a child form that is made non-top-level, borderless and docked to fill the page when the
' page is entered. The evaluation, home-banking and information forms are created once and then
' reused, while the documents, cash-account and buy/sell forms are created on each Enter and
' closed and disposed on Leave. Toolbar buttons select a tab and then enable or disable buttons
' from AenderArt, Tdepots_Fportfolios and Depots. The option checkboxes write module fields and
' My.Settings, then refresh the columns, a label and the totals.
Option Explicit On
Imports System.Collections.Generic
Imports System.Data
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Partial Public Class Form_Depot1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Lists each grid row with a stop hint in the ListView of a Form_ShowStops. Both paths show
    ''' the form. The modal one disposes it once ShowDialog returns, and the non-modal one leaves it
    ''' open as a topmost window with a taskbar entry.
    ''' </summary>
    Private Sub ShowStops(ByVal sHinweistext As String, _
                          ByVal modal As Boolean, _
                          ByVal linksoben As Boolean)


        ' Change: 08.03.2012
        ' Grund: Vorläufig nicht mehr aufgerufen.


        Dim oForm As Form_ShowStops
        oForm = New Form_ShowStops(sHinweistext, linksoben)
        With oForm.ListView1
            Dim lvi As ListViewItem
            Dim RowInitial As DataRow

            ' BeginUpdate/EndUpdate stop the ListView from redrawing after each item while the
            ' list is rebuilt.
            .BeginUpdate()
            .Items.Clear()

            ' DGV_WP.DataSource must be a DataTable, otherwise the CType conversion throws before
            ' any item is added.
            For Each RowInitial In CType(DGV_WP.DataSource, DataTable).Rows
                ' AndAlso skips the text comparison for DBNull values, so rows with no hint are
                ' skipped without an exception.
                If RowInitial("txt_StopHinweis") IsNot DBNull.Value AndAlso RowInitial("txt_StopHinweis") <> "" Then
                    lvi = .Items.Add(RowInitial("txt_Bezeichnung"))
                    lvi.SubItems.Add(RowInitial("txt_stopHinweis"))
                    ' This is set only for rows that carry a stop hint.
                    boStops = True
                End If
            Next RowInitial

            .EndUpdate()
        End With

        If modal = True Then
            ' ShowDialog blocks until the user closes the form, so disposing right after it is
            ' possible only on this path.
            oForm.ShowDialog()
            oForm.Dispose()
        Else
            oForm.ShowInTaskbar = True
            oForm.TopMost = True

            oForm.Show()


        End If

    End Sub


    Private Sub But_Auswertungen_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs)

    End Sub


    Private Sub but_AlteDaten_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles but_AlteDaten.Click


        ' The grid is reloaded only when the dialog reports a change, so an unchanged visit costs
        ' no reload.
        Dim oForm As New Form_AlteDaten

        oForm.Aufruf(oDepot)

        If oForm.WasGeaendert = True Then
            Me.Daten_laden_WP(0)

        End If
        oForm.Dispose()

    End Sub

    Private Sub but_aktion_Click_1(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' One handler serves all four option checkboxes. While boStart is True it returns at once, so
    ''' setting the boxes then changes neither the fields nor My.Settings.
    ''' </summary>
    Private Sub GebErtr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chk_maxSteuerabzug.CheckedChanged, chk_Ertraege.CheckedChanged, chk_Kaufspesen.CheckedChanged, chk_vVerkSpesen.CheckedChanged
        ' Auswirkungen:
        ' 1. auf die global abgelegten Einstellungen, die auch gespeichert werden
        ' 2. auf das Grid-Layout, dort die entsprechenden Spalten für immer ein- und ausschalten
        ' 3. auf die Summenzeile
        ' 4. auf Label Hinweis Buchwert, stille  Reserve und gerundet
        ' steht rechts neben Summenüberschrift

        If boStart = True Then Exit Sub

        ' All four boxes are read on every change, not just the one that fired, so the fields and
        ' settings always match the whole set of checkboxes.
        WP_Kaufspesen = chk_Kaufspesen.Checked
        WP_maxSteuerabzug = chk_maxSteuerabzug.Checked
        WP_voraussVerkaufSpesen = chk_vVerkSpesen.Checked
        WP_Ertraege = chk_Ertraege.Checked
        My.Settings.WP_Ertraege = WP_Ertraege
        My.Settings.WP_Kaufspesen = WP_Kaufspesen
        My.Settings.WP_voraussVerkaufSpesen = WP_voraussVerkaufSpesen
        My.Settings.WP_maxSteuerabzug = WP_maxSteuerabzug

        ' The label and the column setup follow the new settings before the totals are
        ' recalculated from them.
        LabelGebHW.Text = oDepot.BeruecksichtigungsString()
        oDepot.SpaltenTMP_je_nach_Einstellung_setzen()

        Summen_Ermitteln_WP_GV()

    End Sub
    Private Sub but_abwaehlen_Click(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles but_abwaehlen.Click
        With Me
            .chk_Aktien.Checked = False
            .chk_Festverz.Checked = False
            .chk_Fonds.Checked = False
            .chk_Sonstige.Checked = False
        End With

    End Sub

    Private Sub TabPageAuswertungen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageAuswertungen.Enter

        ' The evaluation form is built only on the first entry. Later entries call Aufruf again on
        ' the same instance, so it picks up the current depot or portfolio selection.
        If f_AUS Is Nothing = True Then
            Try
                f_AUS = New Form_DepotAuswertungen()
                With f_AUS
                    ' TopLevel must be False before the form is added to a control collection,
                    ' because WinForms rejects adding a top-level control.
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageAuswertungen.Controls.Add(f_AUS)
                    .BringToFront()

                    CType(f_AUS, Form_DepotAuswertungen).Aufruf(0, Tdepots_Fportfolios, Depots, PortfolioName, Text)

                End With
                ' Gives activation back to this host form after the embedded form has been added.
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        Else
            CType(f_AUS, Form_DepotAuswertungen).Aufruf(0, Tdepots_Fportfolios, Depots, PortfolioName, Text)
        End If


    End Sub
    Private Sub TabPageHB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageHB.Enter


        ' Wichtig: Die Textboxen ebenfalls befüllen und zwar
        ' Internet - Textbox oder entsprechende Felder anzeigen, falls es eine andere Art ist

        If f_HB Is Nothing = True Then
            Try
                ' Uses the home-banking URL unless it is empty, otherwise oVP.URL. IIf evaluates
                ' both branches, so oDepot.oVP and oDepot.oVermVerb must both be set even when
                ' only one value is used.
                f_HB = New Form_Homebanking(IIf(oDepot.oVermVerb.urlHomebanking = "", _
                                                   oDepot.oVP.URL, _
                                                   oDepot.oVermVerb.urlHomebanking), _
                                                   oDepot.oVermVerb.Art2, _
                                                   oDepot.oVermVerb.Art3)
                With f_HB
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageHB.Controls.Add(f_HB)
                    f_HB.BringToFront()
                    f_HB.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        Else
            ' On later entries the existing home-banking form is kept and only Starthinweis is
            ' called.
            CType(f_HB, Form_Homebanking).Starthinweis()
        End If


    End Sub
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageDokumente.Enter


        ' im Grunde dasselbe wie bei Bankverwaltung

        If Me.ID_Vertrag = Guid.Empty And Me.AenderArt = eAenderArt.Neu Then
            Me.ID_Vertrag = Guid.NewGuid
        End If

        ' An empty ID can only remain when the record is not new. That case is reported through
        ' Class_Fehler and no documents form is created.
        If Me.ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & _
            AenderArt.ToString)
        Else
            ' A new documents form is created on every entry. TabPageDokumente_Leave removes and
            ' disposes it, so instances do not pile up on the page.
            FDoc = New Form_Dokumente(ID_Vertrag)
            With FDoc
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = DockStyle.Fill
                Me.TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
            End With
            Me.Activate()


        End If
    End Sub
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageDokumente.Leave

        ' Any exception during teardown is ignored, for example when Enter took the error path and
        ' FDoc was never assigned.
        Try
            Me.TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try

    End Sub
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageInformationen.Enter

        ' The information form is created once and its address comes from FormNr. On later entries
        ' nothing is done, and the existing form stays as it is.
        If FInfo Is Nothing = True Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If

    End Sub
    Private Sub but_WPKurse_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles but_Kurse.Click

        ' Unlike the old-data dialog, the grid is reloaded after every price update dialog,
        ' whether or not anything changed.
        Dim oForm As New Form_Kursaktualisierung1

        oForm.ShowDialog()
        oForm.Dispose()

        Me.Daten_laden_WP(0)


    End Sub
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles but_Hilfe.Click

        ' Opens the topic depot.htm inside the help file found at HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "depot.htm")

    End Sub
    Private Sub TabPageCashkonto_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageCashkonto.Enter

        ' Without a record ID the cash page stays empty. Unlike the documents page, no Guid is
        ' created here.
        If ID_Vertrag = Guid.Empty Then
            Exit Sub
        End If

        FCash = New Form_Cash(ID_Vertrag)
        With FCash
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.TabPageCashkonto.Controls.Add(FCash)
            .BringToFront()
            .Show()
        End With
        Me.Activate()

    End Sub
    Private Sub TabPageCashkonto_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles TabPageCashkonto.Leave

        Try
            Me.TabPageCashkonto.Controls.Remove(FCash)
            Try
                ' Copies the cash balance text into LabelCash.Tag as a Double. If the text cannot
                ' be converted, the inner Catch leaves both labels unchanged, but the form is
                ' still closed and disposed.
                LabelCash.Tag = CType(CType(FCash, Form_Cash).labelKontostand.Text, Double)
                ' The -1 argument of FormatNumber uses the regional default number of decimal
                ' places.
                LabelCash.Text = FormatNumber(LabelCash.Tag, -1)
                Service.LabelBetragFarbeSetzen(LabelCash)
                ' The overall total is the securities total plus cash, for example 1000 + 250.5 =
                ' 1250.5. Both Tags are Objects, so the addition is resolved at run time.
                LabelGesamt.Tag = lbl_gStand.Tag + LabelCash.Tag
                LabelGesamt.Text = FormatNumber(LabelGesamt.Tag, -1)
                Service.LabelBetragFarbeSetzen(LabelGesamt)
            Catch ex As Exception

            End Try

            FCash.Close()
            FCash.Dispose()
            FCash = Nothing
        Catch ex As Exception

        End Try

    End Sub
    Private Sub TabPageKV_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles TabPageKV.Enter

        ' A new buy/sell list is built on every entry from the current depot/portfolio selection,
        ' and TabPage_KV_Leave disposes it again.
        FKV = New Form_WPKaufVerkaufListe(Me.Tdepots_Fportfolios, Me.PortfolioName, Depots, Me.Text)
        With FKV
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.TabPageKV.Controls.Add(FKV)
            .BringToFront()
            .Show()
        End With
        Me.Activate()


    End Sub
    Private Sub TabPage_KV_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TabPageKV.Leave

        Try
            Me.TabPageKV.Controls.Remove(FKV)
            FKV.Close()
            FKV.Dispose()
            FKV = Nothing
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Nine toolbar buttons share this handler. The sender is cast to ToolStripButton and handed on
    ''' to the setup routine.
    ''' </summary>
    Private Sub TSB_Depotdaten_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TSB_Depotdaten.Click, _
                TSB_WP_GV.Click, _
                TSB_Depotauswertung.Click, _
                TSB_Cashkonto.Click, _
                TSB_Homebanking.Click, _
                TSB_Dokumente.Click, _
                TSB_Internet.Click, _
                TSB_WP.Click, _
                TSB_KV.Click


        ToolStripButtonEinrichten(CType(sender, ToolStripButton))


    End Sub


    ''' <summary>
    ''' Selects the tab that belongs to the button's Name, then sets which buttons are enabled. A
    ''' name with no matching Case selects no tab, but the enabling rules below still run.
    ''' </summary>
    Private Sub ToolStripButtonEinrichten(ByVal Toolstripbutton As Object)

        Dim oTSB As ToolStripItem
        Select Case Toolstripbutton.Name
            Case "TSB_Depotdaten"
                Me.TabControl1.SelectTab(TabPageDepot)
            Case "TSB_WP"
                Me.TabControl1.SelectTab(TabPageWP)
            Case "TSB_WP_GV"
                Me.TabControl1.SelectTab(TabPageWP_GV)
            Case "TSB_Depotauswertung"
                Me.TabControl1.SelectTab(TabPageAuswertungen)
            Case "TSB_Cashkonto"
                Me.TabControl1.SelectTab(TabPageCashkonto)
            Case "TSB_Homebanking"
                Me.TabControl1.SelectTab(TabPageHB)
            Case "TSB_Dokumente"
                Me.TabControl1.SelectTab(TabPageDokumente)
            Case "TSB_Internet"
                Me.TabControl1.SelectTab(TabPageInformationen)
            Case "TSB_KV"
                Me.TabControl1.SelectTab(TabPageKV)

        End Select

        ' For an existing record every button is enabled first, and the next block then disables
        ' some of them again.
        If Not AenderArt = eAenderArt.Neu Then

            For Each oTSB In ToolStrip1.Items
                If TypeOf oTSB Is ToolStripButton Then
                    oTSB.Enabled = True

                End If
            Next
        End If
        If Not AenderArt = eAenderArt.Neu Then

            Me.TSB_Depotdaten.Enabled = False
            Me.TSB_Dokumente.Enabled = False
            ' Depot data and documents stay available only in depot mode with no depot array or
            ' exactly one depot. For example, three selected depots disable both.
            If Me.Tdepots_Fportfolios = True And _
                (Me.Depots Is Nothing = True OrElse _
                Me.Depots.Length = 1) Then
                Me.TSB_Depotdaten.Enabled = True
                Me.TSB_Dokumente.Enabled = True
            End If
        End If
        ' For a new record only these three buttons are set, and the others keep whatever state
        ' they had before.
        If AenderArt = eAenderArt.Neu Then
            Me.TSB_Depotdaten.Enabled = True
            Me.TSB_Internet.Enabled = True
            Me.TSB_Dokumente.Enabled = False
        End If

        ' The cash account is offered only in depot mode with at most one depot, because a
        ' portfolio or a multi-depot view has no single cash account.
        If Me.Tdepots_Fportfolios = False Then
            Me.TSB_Cashkonto.Enabled = False
        Else
            If Me.Depots Is Nothing = True OrElse Me.Depots.Length = 1 Then
                Me.TSB_Cashkonto.Enabled = True
            Else
                Me.TSB_Cashkonto.Enabled = False
            End If
        End If
        ' Runs last so it overrides the rules above. The clicked button is always disabled, even
        ' TSB_Cashkonto after it was just enabled.
        Toolstripbutton.Enabled = False

    End Sub


    Private Sub TSB_DPPFWahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TSB_DPPFWahl.Click
        Dim i As Integer

        fPortfDepotWahl = New Form_PortfDepotWahl
        fPortfDepotWahl.Aufruf(Tdepots_Fportfolios)
        ' On cancel the current selection and toolbar stay untouched.
        If fPortfDepotWahl.Result = eAenderArt.Abbruch Then
            Exit Sub
        End If

        If fPortfDepotWahl.rad_Depots.Checked = True Then
            Me.Tdepots_Fportfolios = True
            Me.Depots = fPortfDepotWahl.Depots
            Me.SDepotName = fPortfDepotWahl.sDepots
            Me.SDepotNameLang = fPortfDepotWahl.sDepotsLang


        Else
            ' In portfolio mode only PortfolioName is replaced, and Depots keeps its previous
            ' value.
            Me.Tdepots_Fportfolios = False
            Me.PortfolioName = fPortfDepotWahl.sPortfolios

        End If
        ' Toolstrip je nach aktueller Konstellation neu einrichten
        i = TabControl1.SelectedIndex
        ' Index 7 is treated as the securities page. Passing a button also selects its tab, so any
        ' other page is switched to the gains/losses tab before the data are reloaded.
        If i = 7 Then ' Wertpapiere
            ToolStripButtonEinrichten(Me.TSB_WP)
        Else
            ToolStripButtonEinrichten(Me.TSB_WP_GV)
        End If
        Me.Daten_laden_WP(0)

    End Sub
    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_ReportAktienliste.Click

        ' The report uses the long depot name set by the last depot selection.
        oDepot.ReportAufruf_DepotListeGV(SDepotNameLang)


    End Sub

End Class
