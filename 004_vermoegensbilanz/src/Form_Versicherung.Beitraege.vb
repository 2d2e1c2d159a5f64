' Manages the insurance form's expense and income entries, its contract partner, tab paging, the
' embedded document and information tabs, and the cleanup when a new insurance is cancelled. Each
' expense or income action opens Form_Beitraege with a cEinAus entry and one of the modes Neu,
' Aendern or Loeschen. New entries are added to oVers only when the dialog reports Neu. Both grids
' are then rebuilt from oVers.ListEinAus, with a row's Tag holding its cEinAus so the change and
' delete handlers can find it again. Risiken_Speichern copies the risk answers edited in otRisiken
' into the VersRisiko table for each coverage row.
Imports VB = Microsoft.VisualBasic

Partial Public Class Form_Versicherung
    Inherits System.Windows.Forms.Form

#Region "Risiken, in eigene Tabelle hier Speichern"
    ''' <summary>
    ''' For each coverage row, loads that coverage's VersRisiko rows, overwrites byt_bJN and both
    ''' texts from the row in otRisiken with the same ID string, and writes the table back. The
    ''' first exception is passed to Fehler and ends the loop, so coverages after it are not saved.
    ''' </summary>
    Private Sub Risiken_Speichern()
        Try
            ' Read anew: a new insurance's main coverage is stored only by the save before this.
            oTDeckung.DT_aus_DB_Aktualisieren()
            For Each rowDeck As DataRow In oTDeckung.Get_DT.Rows
                ' A new table object is created per coverage, so each coverage's risks are loaded
                ' and saved on their own.
                Dim oDBT As New Class_DBTabelle("VersRisiko", oDB.Conn)

                ' The coverage ID is embedded as a GUID literal, so only risks belonging to this
                ' coverage are loaded.
                oDBT.DT_aus_DB_fuellen("SELECT * FROM VersRisiko WHERE ID__idVersicherung={Guid {" & rowDeck("ID").ToString & "}}", False)

                For Each row_R_DB As DataRow In oDBT.Get_DT.Rows
                    ' Every database row is compared with every form row by ID string. Database
                    ' rows with no match in otRisiken keep their stored values.
                    For Each row_For_RisikoAufloesung_Div As DataRow In otRisiken.Get_DT.Rows
                        If row_R_DB("ID").ToString = row_For_RisikoAufloesung_Div("ID").ToString Then
                            ' A missing answer is stored as 2 instead of DBNull.
                            row_R_DB("byt_bJN") = VB.IIf(IsDBNull(row_For_RisikoAufloesung_Div("byt_bJN")), 2, row_For_RisikoAufloesung_Div("byt_bJN"))
                            row_R_DB("txt_EText1") = row_For_RisikoAufloesung_Div("txt_EText1")
                            row_R_DB("txt_EText2") = row_For_RisikoAufloesung_Div("txt_EText2")
                        End If
                    Next
                Next
                ' Runs for every coverage, even when no row matched.
                oDBT.Daten_Speichern_in_DB()
            Next
        Catch ex As Exception
            Fehler(ex, "Form_Versicherung > Risiken_Speichern")
        End Try
    End Sub


#End Region


#Region "Beiträge"

#Region "Buttom Neu, Ändern, Löschen"
    ''' <summary>
    ''' Shared by all six "no row selected" warnings in the expense and income handlers. It is
    ''' disposed together with the form.
    ''' </summary>
    Private ReadOnly KeineZeileToolTip As New ToolTip

    Private Sub KeineZeileToolTip_Freigeben(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        KeineZeileToolTip.Dispose()
    End Sub

    ''' <summary>
    ''' Exposes Result, which is set outside this file.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property
    ''' <summary>
    ''' Creates an expense. The contract dates and the insurance name are prefilled into the dialog,
    ''' and the entry is kept only if the dialog confirms creation.
    ''' </summary>
    Private Sub but_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Dim Beitrag As New cEinAus
        ' Date = Nothing is Date.MinValue. It stays that way when the text box holds no valid date
        ' and is passed on as such.
        Dim dtLaufzeitVon As Date = Nothing
        Dim dtLaufzeitBis As Date = Nothing

        ' The text is converted to Date implicitly, so the current culture's date format applies.
        If IsDate(txtdVertragsbeginn.Text) = True Then dtLaufzeitVon = txtdVertragsbeginn.Text
        If IsDate(txtdVertragsende.Text) = True Then dtLaufzeitBis = txtdVertragsende.Text

        Dim FB As New Form_Beitraege

        Try
            ' The dialog's description is limited to 50 characters. Any failure here is ignored.
            FB.txt_AufwandBezeichnung.Text = VB.Left(txtsVBezeichnung.Text, 50)
        Catch : End Try

        ' Only for a new insurance opened from the insurance side, the stored category is mapped
        ' from its first five characters to an expense category. For example, "KFZ-Haftpflicht"
        ' gives "KFZ-H", whose first three characters "KFZ" select "Auto KFZ". Prefixes that are
        ' not listed leave the value unchanged. Mapped results such as "Gesundheit" or "Wohnen"
        ' match no prefix, and "Vorsorge, Sicherheit" maps to itself, so repeated clicks keep the
        ' mapped category.
        If Absender = eAbsender.Versicherung And AenderArt = eAenderArt.Neu Then
            Dim s As String = VB.Left(AusgKategorieBeiNeuanlage, 5)

            If s = "Haftp" Then
                AusgKategorieBeiNeuanlage = "Vorsorge, Sicherheit"
            ElseIf s = "Krank" Then
                AusgKategorieBeiNeuanlage = "Gesundheit"
            ElseIf s = "Vorso" Then
                AusgKategorieBeiNeuanlage = "Vorsorge, Sicherheit"
            ElseIf s = "Haus," Then
                AusgKategorieBeiNeuanlage = "Wohnen"
            ElseIf VB.Left(s, 3) = "KFZ" Then
                AusgKategorieBeiNeuanlage = "Auto KFZ"
            ElseIf s = "Recht" Then
                AusgKategorieBeiNeuanlage = "Vorsorge, Sicherheit"
            ElseIf s = "Urlau" Then
                AusgKategorieBeiNeuanlage = "Freizeit Hobby Urlaub"
            ElseIf s = "Gewer" Then
                AusgKategorieBeiNeuanlage = "Beruf Gewerbe"
            ElseIf s = "sonst" Then
                AusgKategorieBeiNeuanlage = "Versicherungen"
            End If

        End If

        ' The empty cEinAus goes to the dialog together with the contract ID, the contract dates
        ' and the mapped category.
        FB.Aufruf_Beitraege(eAenderArt.Neu, Beitrag, ID_Vertrag, dtLaufzeitVon, dtLaufzeitBis, 5, AusgKategorieBeiNeuanlage)

        ' Entries whose dialog returned anything other than Neu are discarded. The grid is rebuilt
        ' in either case.
        If FB.Get_Result = eAenderArt.Neu Then
            oVers.EinAusNeuanlage(Beitrag)
        End If
        EAsInDGVanzeigen()
        FB.Dispose()
    End Sub

    ''' <summary>
    ''' Edits the selected expense. Unlike delete, it passes the contract dates to the dialog.
    ''' </summary>
    Private Sub but_aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Dim dtLaufzeitVon As Date = Nothing
        Dim dtLaufzeitBis As Date = Nothing

        If IsDate(txtdVertragsbeginn.Text) = True Then dtLaufzeitVon = txtdVertragsbeginn.Text
        If IsDate(txtdVertragsende.Text) = True Then dtLaufzeitBis = txtdVertragsende.Text

        Dim _Beitragsdaten As cEinAus = Nothing

        ' The Tag was set to the cEinAus in EAsInDGVanzeigen. It is Nothing when no row is
        ' selected.
        _Beitragsdaten = DirectCast(oForm.DGV_GewaehlteZeile_Tag(DGV), cEinAus)

        If _Beitragsdaten Is Nothing Then
            KeineZeileToolTip.ToolTipTitle = "Keine Zeile markiert"
            KeineZeileToolTip.ToolTipIcon = ToolTipIcon.Warning
            ' The text is a single space, so the tooltip shows mainly its warning title. It
            ' appears 300 px left of and 50 px below the button for 1.5 seconds.
            KeineZeileToolTip.Show(" ", but_Aendern, -300, 50, 1500)
        Else
            Dim oEinzFB As New Form_Beitraege
            ' The object from oVers.ListEinAus itself is handed over, and no EinAusNeuanlage
            ' follows, so the entry is not added a second time.
            oEinzFB.Aufruf_Beitraege(eAenderArt.Aendern, _Beitragsdaten, ID_Vertrag, dtLaufzeitVon, dtLaufzeitBis, 5, "")
            EAsInDGVanzeigen()
            oEinzFB.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected expense through the dialog in Loeschen mode. The rebuilt grid hides
    ''' entries whose Aenderart_EA is Loeschen.
    ''' </summary>
    Private Sub but_LoeschenDGVR_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Loeschen_DGV.Click
        Dim _Beitragsdaten As cEinAus = DirectCast(oForm.DGV_GewaehlteZeile_Tag(DGV), cEinAus)

        If _Beitragsdaten Is Nothing Then
            KeineZeileToolTip.ToolTipTitle = "Keine Zeile markiert"
            KeineZeileToolTip.ToolTipIcon = ToolTipIcon.Warning
            KeineZeileToolTip.Show(" ", but_Loeschen_DGV, -300, 50, 1500)
        Else
            Dim oEinzFB As New Form_Beitraege
            oEinzFB.Aufruf_Beitraege(eAenderArt.Loeschen, _Beitragsdaten, ID_Vertrag, Nothing, Nothing, 5, "")
            EAsInDGVanzeigen()
            oEinzFB.Dispose()
        End If
    End Sub
#End Region


#Region "DGV Sub"

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' A RowIndex of -1 is the header row, so double-clicking a header does not open the edit
        ' dialog.
        If e.RowIndex > -1 Then
            Call but_aendern_Click(Me, e)
        End If
    End Sub

    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' A right-click selects the row under the pointer, so the context menu items act on that
        ' row. The empty Catch swallows the error from an invalid index such as a header click.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV.Rows.Item(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The context menu items reuse the button handlers, so both paths behave the same.
    ''' </summary>
    Private Sub TSMI_Aus_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_Aus_Aendern.Click
        Call but_aendern_Click(sender, e)
    End Sub

    Private Sub TSMI_Aus_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_Aus_Neu.Click
        Call but_Neu_Click(sender, e)
    End Sub

    Private Sub TSMI_Aus_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_Aus_Loeschen.Click
        Call but_LoeschenDGVR_Click_1(sender, e)
    End Sub

    'DGV-Ausgaben
    Private Sub EAsInDGVanzeigen()
        ' Rebuilds the expense grid from scratch. Entries marked Loeschen or LN are skipped, as
        ' are income entries (EinAus True).
        DGV.Rows.Clear()

        For Each Beitrag As cEinAus In oVers.ListEinAus

            If Beitrag.Aenderart_EA = eAenderArt.Loeschen Then
                Continue For
            ElseIf Beitrag.Aenderart_EA = eAenderArt.LN Then
                Continue For
            ElseIf Beitrag.EinAus = True Then
                Continue For
                'Einnahmen NICHT in den Ausgben anzeigen
            End If

            Dim row As New DataGridViewRow
            ' Rows.Add returns the new index. The row is then fetched from the grid, replacing the
            ' row object created on the line before.
            Dim iND As Integer = DGV.Rows.Add()

            row = DGV.Rows.Item(iND)

            row.Cells.Item("AB").Value = Beitrag.Ab

            ' An unset end date equals Date.MinValue. It is shown as an empty cell instead of the
            ' minimum date.
            If Beitrag.Bis = Nothing Then
                row.Cells.Item("Bis").Value = Nothing
            Else
                row.Cells.Item("Bis").Value = Beitrag.Bis
            End If

            row.Cells.Item("Betrag").Value = Beitrag.Betrag
            row.Cells.Item("Intervall").Value = Beitrag.Get_IntervallAsString
            row.Cells.Item("Bezeichnung").Value = Beitrag.Bezeichnung
            row.Cells.Item("Dyn").Value = Beitrag.Get_DynProzAsString
            row.Tag = Beitrag
        Next

        ' Rows are ordered by start date. Clearing the selection means change and delete show the
        ' tooltip until the user selects a row.
        DGV.Sort(DGV.Columns("AB"), System.ComponentModel.ListSortDirection.Ascending)
        DGV.ClearSelection()
    End Sub

#End Region

#End Region


#Region "Einnahmen"

#Region "Button Neu, Ändern, Löschen"
    ''' <summary>
    ''' Creates an income entry. The current category is put straight into the dialog's combo box,
    ''' without the prefix mapping used for expenses.
    ''' </summary>
    Private Sub but_E_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_E_Neu3.Click

        Dim Beitrag As New cEinAus
        Dim dtLaufzeitVon As Date = Nothing
        Dim dtLaufzeitBis As Date = Nothing

        If IsDate(txtdVertragsbeginn.Text) = True Then dtLaufzeitVon = txtdVertragsbeginn.Text
        If IsDate(txtdVertragsende.Text) = True Then dtLaufzeitBis = txtdVertragsende.Text

        Dim FB As New Form_Beitraege
        Try
            FB.txt_AufwandBezeichnung.Text = VB.Left(txtsVBezeichnung.Text, 50)
            ' The combo box is prefilled only when a category is stored. Errors while prefilling
            ' are ignored.
            If AusgKategorieBeiNeuanlage <> "" Then FB.comiAufwandKategorie.Text = AusgKategorieBeiNeuanlage
        Catch : End Try

        FB.Aufruf_Ertraege(eAenderArt.Neu, Beitrag, ID_Vertrag, dtLaufzeitVon, dtLaufzeitBis, 5)

        ' As with expenses, only a confirmed Neu adds the entry to oVers.
        If FB.Get_Result = eAenderArt.Neu Then
            oVers.EinAusNeuanlage(Beitrag)
        End If
        EAsInDGV_E_anzeigen()
        FB.Dispose()
    End Sub

    Private Sub but_E_aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_E_Aendern3.Click
        ' Uses the income grid. No contract dates are passed on change or delete.
        Dim _Beitragsdaten As cEinAus = DirectCast(oForm.DGV_GewaehlteZeile_Tag(DGV_E), cEinAus)

        If _Beitragsdaten Is Nothing Then
            KeineZeileToolTip.ToolTipTitle = "Keine Zeile markiert"
            KeineZeileToolTip.ToolTipIcon = ToolTipIcon.Warning
            KeineZeileToolTip.Show(" ", but_E_Aendern3, -300, 50, 1500)
        Else
            Dim oEinzFB As New Form_Beitraege
            oEinzFB.Aufruf_Ertraege(eAenderArt.Aendern, _Beitragsdaten, ID_Vertrag, Nothing, Nothing, 5)
            EAsInDGV_E_anzeigen()
            oEinzFB.Dispose()
        End If
    End Sub

    Private Sub but_Loeschen_E_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_E_Loeschen3.Click
        Dim _Beitragsdaten As cEinAus = DirectCast(oForm.DGV_GewaehlteZeile_Tag(DGV_E), cEinAus)

        If _Beitragsdaten Is Nothing Then
            KeineZeileToolTip.ToolTipTitle = "Keine Zeile markiert"
            KeineZeileToolTip.ToolTipIcon = ToolTipIcon.Warning
            KeineZeileToolTip.Show(" ", but_E_Loeschen3, -300, 50, 1500)
        Else
            Dim oEinzFB As New Form_Beitraege
            oEinzFB.Aufruf_Ertraege(eAenderArt.Loeschen, _Beitragsdaten, ID_Vertrag, Nothing, Nothing, 5)
            EAsInDGV_E_anzeigen()
            oEinzFB.Dispose()
        End If
    End Sub
#End Region


#Region "DGV-Sub-Sub"
    Private Sub DGV_E_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_E.CellDoubleClick
        If e.RowIndex > -1 Then
            Call but_E_aendern_Click(Me, e)
        End If
    End Sub


    Private Sub DGV_E_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_E.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_E.Rows.Item(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub TSMI_Ein_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_Ein_Aendern.Click
        Call but_E_aendern_Click(sender, e)
    End Sub

    Private Sub TSMI_Ein_Neu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_Ein_Neu.Click
        Call but_E_Neu_Click(sender, e)
    End Sub

    Private Sub TSMI_Ein_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_Ein_Loeschen.Click
        Call but_Loeschen_E_Click(sender, e)
    End Sub

    ' DGV_E-Ausgaben
    Private Sub EAsInDGV_E_anzeigen()
        ' Counterpart of EAsInDGVanzeigen: only entries with EinAus True that are not marked
        ' Loeschen or LN are listed, sorted by start date.
        DGV_E.Rows.Clear()

        For Each Beitrag As cEinAus In oVers.ListEinAus
            If Beitrag.Aenderart_EA = eAenderArt.Loeschen Then
                Continue For
            ElseIf Beitrag.Aenderart_EA = eAenderArt.LN Then
                Continue For
            ElseIf Beitrag.EinAus = False Then
                Continue For
            End If

            Dim row As New DataGridViewRow
            Dim iND As Integer = DGV_E.Rows.Add()

            row = DGV_E.Rows.Item(iND)

            row.Cells.Item("AB_E").Value = Beitrag.Ab
            If Beitrag.Bis = Nothing Then
                row.Cells.Item("Bis_E").Value = Nothing
            Else
                row.Cells.Item("Bis_E").Value = Beitrag.Bis
            End If
            row.Cells.Item("Betrag_E").Value = Beitrag.Betrag
            row.Cells.Item("Intervall_E").Value = Beitrag.Get_IntervallAsString
            row.Cells.Item("Bezeichnung_E").Value = Beitrag.Bezeichnung
            row.Cells.Item("Dyn_E").Value = Beitrag.Get_DynProzAsString
            row.Tag = Beitrag
        Next

        DGV_E.Sort(DGV_E.Columns("AB_E"), System.ComponentModel.ListSortDirection.Ascending)
        DGV_E.ClearSelection()
    End Sub

#End Region

#End Region


#Region "Vertragspartner"

    ''' <summary>
    ''' Opens the partner list positioned relative to the partner label. On OK it stores the chosen
    ''' ID, reloads the partner data and updates both labels.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lbl_Vertragspartner.Click, but_WahlNeu.Click

        Dim FlA As New Form_Vertragspartner_Liste
        Dim myX As Integer
        Dim myY As Integer
        oForm.Position(lbl_Vertragspartner, myX, myY)
        FlA.StartPosition = FormStartPosition.Manual
        FlA.SetDesktopLocation(myX - 132, myY)
        ' The current partner is preselected only when one is set. The comparison is made on the
        ' GUID strings.
        If oVers.oVP.ID.ToString <> Guid.Empty.ToString Then FlA.ID = oVers.oVP.ID
        FlA.Create(False, True, True, True, True, True, False)

        If FlA.Result = eAenderArt.OK Then
            ' The label shows at most 30 characters of the chosen name.
            lbl_Vertragspartner.Text = VB.Left(FlA.ResultName, 30)
            oVers.oVP.ID = FlA.ID
            oVers.oVP.DatenLesenAusDB()
            lbl_Uebs.Text = " " & txtsVBezeichnung.Text & " | " & lbl_Vertragspartner.Text

        End If
        FlA.Dispose()
    End Sub


#Region "Vertragspartner bearbeiten"
    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles but_Details.Click
        ' Details need a stored partner ID. Otherwise the user is told and nothing opens.
        If oVers.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim F As New Form_Vertragspartner_Dialog
        F.Aufruf(oVers.oVP.ID, eAenderArt.Aendern)
        If F.Result = eAenderArt.Aendern Then
            ' The label is updated only when the dialog reports Aendern. It then shows the first
            ' company name field.
            lbl_Vertragspartner.Text = F.txt_Firma1.Text
        End If
        F.Close()
        F.Dispose()
    End Sub

    Private Sub but_VP_loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles but_VP_loeschen.Click
        ' Only the in-memory ID and the label are cleared here, and no database row is touched.
        oVers.oVP.ID = Guid.Empty
        lbl_Vertragspartner.Text = ""
        lbl_Vertragspartner.Tag = ""
    End Sub


#End Region


#End Region


#Region "Vertragstext"
    Private Sub txt_Vertragsende_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    End Sub
#End Region


#Region "Blättern"

    Private Sub but_zurueck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        Blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        Blaettern(True)
    End Sub

    Private Sub but_Seite2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TabControl1.SelectedIndex = 0
    End Sub


    Private Sub Blaettern(ByVal weiter As Boolean)
        ' Steps one tab forward or back within 0 to TabCount-1. For example, with four tabs, going
        ' forward from index 3 stays at 3 and disables the forward button.
        With TabControl1
            If weiter = True Then
                If .SelectedIndex < (.TabCount - 1) Then
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                If .SelectedIndex > 0 Then
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If

            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If
        End With
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Repeats the button enabling for tab changes made without the paging buttons, such as
        ' clicking a tab header.
        If TabControl1.SelectedIndex = 0 Then
            but_zurueck.Enabled = False
        Else
            but_zurueck.Enabled = True
        End If
        If TabControl1.SelectedIndex = TabControl1.TabCount - 1 Then
            but_weiter.Enabled = False
        Else
            but_weiter.Enabled = True
        End If

        'Den Markierfarbe rausnehmen, selbst bei nicht Focus'ed
        If TabControl1.SelectedIndex = 1 Then
            ' On the second tab, the selection highlight is removed from both grids, and the risk
            ' grid's row heights are fitted to their content.
            DGV_Deckung.ClearSelection()
            DGV_R.ClearSelection()
            DGV_R.AutoResizeRows()
        End If

    End Sub

#End Region


#Region "Dokumente"
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' A new contract gets its ID here, so documents can be attached before it is first saved.
        If ID_Vertrag = Guid.Empty And AenderArt = eAenderArt.Neu Then ID_Vertrag = Guid.NewGuid

        ' An empty ID at this point is reported, and the document tab stays empty.
        If ID_Vertrag = Guid.Empty Then
            Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If

        ' The document form is embedded as a borderless child control filling the tab page. It is
        ' created anew on every Enter.
        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With

        ' Gives the focus back to this form after the embedded form was shown.
        Me.Activate()
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            ' The document form is disposed on leaving, so the next Enter builds a fresh one.
            ' Errors, for example when FDoc is Nothing, are swallowed.
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "Internet Links"
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' Unlike the document tab, the information form is created only once and kept for later
        ' visits.
        If FInfo Is Nothing Then
            Try
                AufrufNr = 23
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(AufrufNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Fehler(ex)
            End Try
        End If
    End Sub

#End Region


#Region "Hilfe"
    Private Sub But_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Hilfe.Click
        ' Opens the help file at HilfePfad on the versicherung.htm topic.
        Help.ShowHelp(Me, HilfePfad, "versicherung.htm")
    End Sub

#End Region


#Region "Form Close etc..."

    Private Sub Form_Versicherung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' When a new insurance is cancelled, the risks of every coverage row and the insurance
        ' rows of this contract ID are deleted from the database.
        If AenderArt = eAenderArt.Neu And Result = eAenderArt.Abbruch Then
            For Each rowDeck As DataRow In oTDeckung.Get_DT.Rows
                RisikenLoeschen(rowDeck("ID"))
            Next
            Dim i As Integer = db_ExecuteNonQuery("DELETE * FROM Versicherung WHERE ID__idVertrag={Guid {" & ID_Vertrag.ToString & "}}", oDB.Conn)
        End If

    End Sub

#End Region


#Region "Report"
    Private Sub But_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Report.Click
    End Sub
#End Region


#Region "Personen- und Sachversicherung pauschal"
    Private Sub chk_Pauschal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Pauschal.CheckedChanged
        PersSachPauschal()
    End Sub
    Private Sub PersSachPauschal()
        ' The flat-rate switch has an effect only when jnPauschal is set.
        If jnPauschal = False Then Exit Sub

        If chk_Pauschal.Checked = True Then
            LabelVersSu1.Text = "VS Pers+Sach."
            LabelVersSu2.Visible = False
            txtwVersSumme2.Visible = False
            ' The hidden second sum is cleared, so no stale value remains behind the combined sum.
            txtwVersSumme2.Text = ""
        Else
            LabelVersSu1.Text = "VS Personens."
            LabelVersSu2.Visible = True
            txtwVersSumme2.Visible = True
        End If
    End Sub

#End Region


#Region "Versicherungstext Vertragsleiner"

    Private Sub comiVertragseigner_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVertragseigner.SelectedIndexChanged
        ' Start suppresses the syncing while the form is being filled.
        If Start = True Then Exit Sub

        ' A hidden or disabled insured-person combo always follows the contract owner. A usable
        ' one follows only while creating a new insurance.
        If Me.ComiVersPerson.Visible = False Or Me.ComiVersPerson.Enabled = False Then
            Me.ComiVersPerson.SelectedValue = comiVertragseigner.SelectedValue
        ElseIf AenderArt <> eAenderArt.Neu Then
            Exit Sub
        Else
            Me.ComiVersPerson.SelectedValue = comiVertragseigner.SelectedValue
        End If

    End Sub

#End Region


#Region "Vertragslaufzeit BIS"

    Private Sub but_VertragslaufzeitBIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VertragslaufzeitBIS.Click
        ' The same button toggles the term list. It opens only after a valid contract start has
        ' been entered.
        If Com_VLfzt.Visible = True Then
            Com_VLfzt.Visible = False
        Else
            If IsDate(txtdVertragsbeginn.Text) = False Then
                Validierungsfehler(txtdVertragsbeginn, 1, "Vertragsbeginn", "Zuerst Vertragsbeginn erfassen")
                Exit Sub
            End If

            Com_VLfzt.BringToFront()
            Com_VLfzt.Left = txtdVertragsende.Left
            Com_VLfzt.Visible = True
        End If
    End Sub

    Private Sub Com_VLfzt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Com_VLfzt.SelectedIndexChanged

        ' Selection changes while the list is hidden are ignored.
        If Com_VLfzt.Visible = False Then Exit Sub

        If Com_VLfzt.Text = "" Then
            Com_VLfzt.Visible = False
        Else
            Try
                ' The first two characters of the entry give the term in years. The end date is
                ' the start plus that many years minus one day, so the contract ends on the day
                ' before the anniversary.
                Dim LaufzeitJahre As Integer = CInt(Mid(Com_VLfzt.Text, 1, 2))
                txtdVertragsende.Text = CDate(txtdVertragsbeginn.Text).AddYears(LaufzeitJahre).AddDays(-1)
            Catch ex As Exception
                ' A non-numeric entry or an invalid start date only shows a short message. The
                ' list is hidden in every case.
                MessageBox.Show("Fehler")
            End Try
            Com_VLfzt.Visible = False
        End If
    End Sub
#End Region

End Class
