' Collects the asset entry fields into the shared record object oVW.oVermVerb and manages an
' optional picture for the asset. The picture is picked and previewed in the form, and its file is
' then copied into or removed from the document folder according to AenderArt. Income and expense
' entries linked to the asset are listed on a separate tab, which loads on first use and only once
' the record has been saved and has a non-empty ID. Adding or removing a link writes the EinAus
' table directly, then refreshes the data through oEAVerkn and recomputes the monthly totals and
' yield. Shared state is oVW, the picture names neuesBild, altesBild and BildPfadDateiUrsprung,
' the table dt and the flag JN_VerknAnzeige, so the picture must be saved before
' DatenFromFormToObj stores neuesBild in Res1.
Imports System.IO
Imports DevExpress.Utils
Imports vermoegensbilanz.Class_Dokumente
Imports vermoegensbilanz.Class_Fehler
Imports vermoegensbilanz.Class_DBCmd
Imports vermoegensbilanz.M_Prog

Partial Public Class Form_Vermoegenswerte
    Inherits System.Windows.Forms.Form

#Region "Verknuepfung mit Vertraegen"

#Region "Daten_umfuellen"
    ''' <summary>
    ''' Reads every value from the controls' Tag properties rather than their Text, and fixes the
    ''' category fields so the record is stored as an asset.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
            With oVW.oVermVerb
                .Eigentuemer = comiEigentuemer.Tag
                .Art = comiArt1.Tag
                .Dialog = 5
                .Bezeichnung = txt_Bezeichnung.Tag
                .VermFord = True
                .Vermoegen = True 'ansonsten wäre es ja eine Verbindlichkeit
                .Kategorie = "Vermögensgegenstände"
                .bKategorie = 6
                .Art1 = comiArt1.Tag
                .Art2 = txt_Adresse.Tag
                .Startdatum = dtp_Anschaffungsdatum.Tag.date
                .Startwert = txtwStartwert.Tag
                .Wertdatum = dtp_WertDatum.Tag.date
                .WertAktuell = txtwWertaktuell.Tag
                .Anteil1 = txtpAnteil1.Tag
                .Anteil2 = txtpAnteil2.Tag
                ' Owner shares are percentages of the current value, rounded to cents, e.g.
                ' WertAktuell 10000 and Anteil1 60 give Wert1 6000.00.
                .Wert1 = Math.Round(.WertAktuell * .Anteil1 / 100, 2)
                ' Double.MinValue serves as the empty marker for a second share; for example,
                ' Anteil2 40 of 10000 gives 4000.00, while the marker gives 0.
                If .Anteil2 > Double.MinValue Then
                    .Wert2 = Math.Round(.WertAktuell * .Anteil2 / 100, 2)
                Else
                    .Wert2 = 0
                End If
                .Liquiditaet = ComiLiquiditaet.Tag
                .Sicherheit = ComiSicherheit.Tag
                ' Yield fields are left at the Double.MinValue empty marker, the same marker
                ' Summen_bilden writes to lbl_Verzinsung.Tag after a failure.
                .Rendite = Double.MinValue
                .RenditeAktuell = Double.MinValue
                .Verwendung = comiVerwendung.Tag
                ' Only Verwendung 3 keeps the purpose text, target amount and target date; any
                ' other value clears them.
                If .Verwendung = 3 Then
                Else
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Nothing
                End If
                .Memo = txtsMemo.Tag
                .DialogSeite = 1
                ' Res1 receives neuesBild, which is a bare file name once but_Neu_Click or
                ' Bild_Speichern has run, or empty when there is no picture.
                .Res1 = neuesBild
            End With
        Catch ex As Exception
            ' On an error the object stays partly filled with the values assigned up to that
            ' point.
            Fehler(ex, "Form_Vermögenswerte > DatenFromFormToObj")
        End Try
    End Sub
#End Region

#End Region

#Region "Bild / Photo"

    ''' <summary>
    ''' Both names are cut to bare file names first, so the comparisons below work on names in the
    ''' document folder and not on full paths.
    ''' </summary>
    Private Sub Bild_Speichern()

        'neu kopieren
        'Prüfen, ob alte Datei existiert -> löschen, wenn nicht gleich neue oder leer ist
        'Prüfen, ob neue Datei nicht leer ist -> in DokuPfad kopieren.

        If altesBild <> "" Then altesBild = Path.GetFileName(altesBild)
        If neuesBild <> "" Then neuesBild = Path.GetFileName(neuesBild)

        Dim ret As Boolean
        Dim s As Boolean

        Dim r As Byte
        Dim ss As String

        ' For a new record, the return code of the copy picks the message shown: 0 is success,
        ' code 4 (already present) shows nothing and keeps the name, and only code 3 clears
        ' neuesBild.
        If AenderArt = eAenderArt.Neu Then
            If neuesBild <> "" Then
                r = Dokument_kopieren_in_DokuPfad(BildPfadDateiUrsprung, neuesBild)
                If r = 0 Then
                    neuesBild = Path.GetFileName(neuesBild)
                Else
                    ss = ""
                    Select Case r
                        Case 1 ' Es wurde nur kein Pfad angegeben
                            ss = "Es wurde kein Pfad übergeben."
                        Case 2
                            ss = "Datei wurde nicht gefunden."
                        Case 3
                            ss = "Es ist ein Fehler aufgetreten: " & neuesBild
                            neuesBild = ""
                        Case 4
                            ss = ""
                            'Dokument ist bereits vorhanden.
                        Case 5
                            ss = "Fehler bei der Erstellung der Dateibezeichnung. Evtl. wurde diese Datei bereits häufig importiert." & vbNewLine & vbNewLine & _
                                    "Evtl. müssen Sie die Datei zuerst umbenennen."
                    End Select
                    If ss <> "" Then
                        MessageBox.Show(ss, "Anbindung der Bilddatei war nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        End If

        ' When deleting the record, the old picture file is removed from the document folder; the
        ' result in ret is not evaluated.
        If AenderArt = eAenderArt.Loeschen Then
            If altesBild <> "" Then
                ret = Dokument_Loeschen(altesBild)
            End If
        End If

        ' When editing, a copy happens only if a picture is set and its name differs from the
        ' stored one.
        If AenderArt = eAenderArt.Aendern Then
            If neuesBild <> "" And altesBild <> neuesBild Then
                ' Under Aendern a failed copy shows a message and the old picture is kept.
                s = (Dokument_kopieren_in_DokuPfad(BildPfadDateiUrsprung, neuesBild) = 0)
                If s Then
                    neuesBild = Path.GetFileName(neuesBild)
                Else
                    MessageBox.Show("Die Bilddatei konnte nicht übernommen werden.", "Anbindung der Bilddatei war nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    neuesBild = altesBild
                End If
            End If
            ' The old file is deleted only when it differs from the final neuesBild. After a
            ' failed copy both are equal, so nothing is deleted. After the picture is removed
            ' (neuesBild empty), the old file is deleted.
            If altesBild <> "" And altesBild <> neuesBild Then s = Dokument_Loeschen(altesBild)
        End If
    End Sub

#End Region


#Region "Anzeige"

    ''' <summary>
    ''' Marks the dialog as cancelled and drops the reference to the record object before closing,
    ''' so the caller sees Abbruch through GetResult.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        oVW = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the caller read how the dialog ended after it has closed.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

#Region "Infos"
    ''' <summary>
    ''' Shows sample descriptions in an info box placed at the description field.
    ''' </summary>
    Private Sub but_InfoBezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoBezeichnung.Click
        oForm.FeldInfo("Info Bezeichnung", "z.B. " & vbNewLine _
                   & "Gemälde ..." & vbNewLine _
                   & "10 Stück Krügerrand 1 Unze (Goldmünzen)" & vbNewLine _
                   & "BMW ..." & vbNewLine _
                   & "Rolex-Armbanduhr ", txt_Bezeichnung)
    End Sub


    Private Sub but_InfoVW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoVW.Click
        Dim strInfo As String

        strInfo = "Z.B. wertvolle Gemälde, Schmuck, Uhren, Edelmetalle," _
                 & "wertvolle Luxus-Autos, etc.." & vbNewLine _
                 & "Gegenstände, die wirklich als Vermögen und nicht als Hausrat gelten. " & vbNewLine _
                 & "D.h. Sie können diese veräußern, ohne dass Sie notwendigerweise einen Ersatz nachkaufen müssen." & vbNewLine _
                 & vbNewLine _
                 & "Sie können jedoch auch einen Wert anlegen, nur um die zugehörigen Aufwendungen und Erträge zu ermitteln " _
                 & "(z.B. Was kostet mich monatlich mein Auto?). Geben Sie dann als Verkehrswert " _
                 & "keinen oder nur einen sehr geringen Betrag an und verknüpfen Sie den Vermögenswert mit den Aufwendungen " _
                 & "(z.B. Versicherung, KFZ-Steuer, Benzinpauschale, Werkstattpauschale etc.)"

        ' The info window is positioned relative to this form, 30 to the right and 150 below its
        ' top-left corner.
        oForm.FormInfo(Me.Left + 30, Me.Top + 150, "Info Vermögenswert", strInfo, 500, 300)
    End Sub

    Private Sub But_INFOverzinsung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_INFOverzinsung.Click
        Dim strInfo As String = "Die Verzinsung berechnet sich lediglich aus folgenden Beträgen:" & vbNewLine
        strInfo &= "Startwert und die angezeigten Ausgaben" & vbNewLine
        ' The text describes the formula Summen_bilden applies: monthly net times 12 times 100
        ' divided by the start value.
        strInfo &= "anhand der Formel: Nettoertrag (mtl) * 12 Monate * 100 / Startwert" & vbNewLine
        strInfo &= "Weitere Investitionen wie Restaurierungen etc. werden nicht berücksichtigt."
        oForm.FeldInfo("Info Verzinsung", strInfo, LabelVerz)
    End Sub

#End Region

#Region "Verknuepfung mit Vertraegen / Anzeige und Bedienung"

    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        'Hier soll die Verknüpfung aufgebaut werden und die zugehörige Liste gefüllt werden.
        If e.TabPage.Name = "TabPage_Vertragsverknuepfung" Then
            ' Links are stored by this asset's ID, so an unsaved record has nothing to link to.
            ' The switch to this tab is cancelled.
            If AenderArt = eAenderArt.Neu Or oVW.oVermVerb.ID.ToString() = Guid.Empty.ToString() Then
                'Wenn der Satz neu angelegt wurde, kann noch nicht über IDs verknüpft werden
                MessageBox.Show("Diese Daten können noch nicht geladen werden." & vbNewLine & _
                                        "Bitte speichern Sie zuerst den Vermögensgegenstand anhand des Buttons 'Speichern'.", _
                                        "Verknüpfungen mit Einnahmen / Ausgaben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            Else
                ' Link data is loaded only on the first visit. The totals are recomputed on every
                ' visit, because the start value on another tab may have changed in the meantime.
                If Not JN_VerknAnzeige Then
                    Verknuepfungsdaten_laden()
                    JN_VerknAnzeige = True
                End If
                Summen_bilden()
                ' Clears the selection so no row appears preselected and the remove action has no
                ' row to act on until the user picks one.
                DGV.ClearSelection()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The RIGHT OUTER JOIN keeps EinAus rows that have no contract, so partner name and contract
    ''' number can be null in the grid.
    ''' </summary>
    Private Sub Verknuepfungsdaten_laden()
        Dim ss As String

        ' The monthly amount is derived from the yearly amount, e.g. wae_jahrBetrag 1200 gives
        ' monBetrag 100.
        ss = "SELECT EinAus.ID, EinAus.ID__LV_VermVerb, EinAus.JN__VARIABEL, EinAus.DAT_BIS, EinAus.DAT_AB, (EinAus.wae_jahrBetrag/12) as monBetrag, einAus.wae_jahrNetto, EinAus.TXT_BEZEICHNUNG, "
        ss &= "EinAus.byt_bKAT, EinAus.JN__EINAUS, Vertragspartner.txt_Firma1, Vertrag.txt_Vertragsnummer "
        ss &= "FROM ((Vertrag LEFT OUTER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) "
        ss &= "RIGHT OUTER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) "
        ' The asset's ID is written into the SQL text in the braced GUID form used by every query
        ' in this form, and only rows pointing to it are selected.
        ss &= "WHERE EinAus.ID__LV_VermVerb = {Guid {" & oVW.oVermVerb.ID.ToString() & "}} "
        ss &= "ORDER BY EinAus.byt_bKat "

        oEAVerkn.DT_aus_DB_fuellen_SQL_ohneCmdBuilder(ss)
        dt = oEAVerkn.Get_DT
        ' Mono's grid binds anew when its window is made (the tab is shown only after this),
        ' dropping the columns set up below, so the window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = dt

        ' Grid setup runs after binding because it finds columns by the names the bound table
        ' produced.
        DataGridView_einrichten()

    End Sub

    ''' <summary>
    ''' Income and expenses are summed separately over monBetrag; Compute returns DBNull when no row
    ''' matches, which counts as 0. For example, income 100 and expenses 250 give a difference of
    ''' -150, shown in red.
    ''' </summary>
    Private Sub Summen_bilden()
        Dim ein, aus, diff As Double
        Dim x As Object

        x = dt.Compute("SUM(monBetrag)", "jn__EinAus = True")
        If IsDBNull(x) Then
            ein = 0
        Else
            ein = CDbl(x)
        End If

        x = dt.Compute("SUM(monBetrag)", "jn__EinAus = False")
        If IsDBNull(x) Then
            aus = 0
        Else
            aus = CDbl(x)
        End If

        tex_Einnahmen.Text = Format(ein, "n")
        tex_Ausgaben.Text = Format(aus, "n")
        diff = ein - aus
        tex_Differenz.Text = Format(diff, "n")

        If diff < 0 Then
            tex_Differenz.ForeColor = Color.Red
        Else
            tex_Differenz.ForeColor = Color.Black
        End If

        'Verzinsung ermitteln
        If IsNumeric(txtwStartwert.Text) Then
            lab_Startwert.Tag = CDbl(txtwStartwert.Text)
            lab_Startwert.Text = Format(lab_Startwert.Tag, "n")
        Else
            lab_Startwert.Tag = 0
            lab_Startwert.Text = ""
            lbl_Verzinsung.Text = ""
            Exit Sub
        End If

        Try
            ' A start value of 0 or below gives an empty yield instead of a division by zero.
            If lab_Startwert.Tag > 0 Then
                ' Example: a monthly difference of 50 and a start value of 12000 give
                ' 50*12*100/12000 = 5.00%.
                lbl_Verzinsung.Tag = (diff * 12 * 100) / lab_Startwert.Tag
                If IsNumeric(lbl_Verzinsung.Tag) And Not Double.IsNaN(lbl_Verzinsung.Tag) Then
                    lbl_Verzinsung.Text = Format(lbl_Verzinsung.Tag, "f") & "%"

                Else
                    lbl_Verzinsung.Text = ""
                End If
            Else
                lbl_Verzinsung.Text = ""
            End If
        Catch ex As Exception
            lbl_Verzinsung.Text = ""
            ' After a failure the Tag holds the Double.MinValue empty marker.
            lbl_Verzinsung.Tag = Double.MinValue
        End Try
    End Sub

    ''' <summary>
    ''' Hides every bound column, then shows three of them by name. Those names must match the
    ''' column names returned by the query in Verknuepfungsdaten_laden.
    ''' </summary>
    Private Sub DataGridView_einrichten()
        With DGV
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False

            .AutoGenerateColumns = False

            Dim c As DataGridViewColumn

            '----------------------------------------------------------------------------------------------
            'Spalten einstellen
            For Each c In .Columns
                c.Visible = False
            Next

            Dim col2 As DataGridViewColumn = .Columns("TXT_BEZEICHNUNG")
            With col2
                .DisplayIndex = 1
                .Visible = True
                .Width = 250
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Einnahme / Ausgabe"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            col2 = Nothing

            col2 = .Columns("txt_Firma1")
            With col2
                .DisplayIndex = 2
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Vertragspartner"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            col2 = Nothing


            col2 = .Columns("monBetrag")
            With col2
                .DisplayIndex = 3
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Ø monatl. Betrag"
                .DefaultCellStyle.Format = "n"
            End With
            col2 = Nothing


            ' An ascending sort on the Boolean income flag lists expenses (False) before income
            ' (True).
            .Sort(.Columns("JN__EINAUS"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
                                        Handles DGV.CellFormatting

        ' Formatting applies only to the amount column. Expense amounts are drawn red, including
        ' while selected, and every row's selection background is set to WhiteSmoke.
        If e.ColumnIndex = DGV.Columns("monBetrag").Index Then
            If LCase(DGV.Columns(e.ColumnIndex).Name) = LCase("monBetrag") Then
                ' JN__EINAUS False marks an expense, as in the filters in Summen_bilden.
                If DGV.Rows(e.RowIndex).Cells("JN__EINAUS").Value = False Then ' Dann Ausgabe
                    DGV.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    DGV.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Black
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                Else
                    DGV.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    DGV.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = Color.Black
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The local oForm hides the form-level oForm used elsewhere in this form.
    ''' </summary>
    Private Sub but_Hinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hinzufuegen.Click

        Dim oForm = New Form_ListeEAFuerVerknuepfungen
        oForm.Aufruf()
        If oForm.Get_Result = eAenderArt.OK Then
            ' Each chosen entry is linked by writing this asset's ID into its ID__LV_VermVerb;
            ' empty GUIDs are skipped. If no row is changed, the error is reported and the loop
            ' continues with the next entry.
            For Each eaID As Guid In oForm.EAGuids
                If eaID <> Guid.Empty Then
                    Dim iRet As Integer
                    iRet = db_ExecuteNonQuery("UPDATE EinAus SET " _
                                            & "ID__LV_VermVerb={Guid {" & oVW.oVermVerb.ID.ToString & "}} " _
                                            & "WHERE ID={Guid {" & eaID.ToString & "}}", oDB.Conn)
                    If iRet = 0 Then Fehler("Datensatz wurde nicht geändert. | Form_Vermögenswert > but_Hinzufuegen_Click")
                End If
            Next eaID
            ' The data is reloaded and the totals recomputed once after all updates, not after
            ' each one.
            oEAVerkn.DT_aus_DB_Aktualisieren()
            Summen_bilden()
        End If
        oForm.Close()
        oForm.Dispose()
    End Sub

    ''' <summary>
    ''' Removing a link does not delete the entry; its ID__LV_VermVerb is reset to the empty GUID,
    ''' so it no longer matches the query.
    ''' </summary>
    Private Sub but_Entfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Entfernen.Click
        Dim zeilenID As Guid
        Dim r As DialogResult
        Dim n As Integer

        zeilenID = oForm.DGV_GewaehlteZeile_ID(DGV)
        ' With no row selected, the helper yields the empty GUID and nothing happens.
        If zeilenID.ToString() = Guid.Empty.ToString() Then Exit Sub

        ' The prompt names the selected entry and defaults to No, so pressing Enter does not
        ' remove the link.
        r = MessageBox.Show("Möchten Sie »" + DGV.SelectedRows(0).Cells("TXT_BEZEICHNUNG").Value _
            + "« wirklich aus der Liste entfernen?", _
                               "Entfernen", _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Exclamation, _
                               MessageBoxDefaultButton.Button2)
        If r = Windows.Forms.DialogResult.No Then Exit Sub
        '----------------------------------------------------------------------
        n = db_ExecuteNonQuery("UPDATE EinAus SET " _
                             & "ID__LV_VermVerb={Guid {" & Guid.Empty.ToString() & "}} " _
                             & "WHERE ID={Guid {" & zeilenID.ToString & "}}", oDB.Conn)
        If n = 0 Then Fehler("Datensatz wurde nicht geändert. | Form_Vermögenswert but_Entfernen_Click")

        oEAVerkn.DT_aus_DB_Aktualisieren()
        Summen_bilden()
    End Sub

    Private Sub HinzufügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HinzufügenToolStripMenuItem.Click
        but_Hinzufuegen_Click(sender, e)
    End Sub

    Private Sub EntfernenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntfernenToolStripMenuItem.Click
        but_Entfernen_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A right-click selects the row under the pointer, so the context menu entries act on it.
    ''' Clicks on the header row (RowIndex -1) throw and are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
                'hier nichts tun
            End Try
        End If
    End Sub

#End Region

#Region "TAB-Control"

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        blaettern(True)
    End Sub

    ''' <summary>
    ''' Moves one tab forward or back within bounds. Setting SelectedIndex raises Selecting, so a
    ''' cancelled switch to the link tab leaves the index unchanged before the buttons are updated.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)

        With TabControl1
            If weiter Then
                If .SelectedIndex < .TabCount - 1 Then .SelectedIndex = .SelectedIndex + 1
            Else
                If .SelectedIndex > 0 Then .SelectedIndex = .SelectedIndex - 1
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

    ''' <summary>
    ''' Keeps the back and next buttons right when the user clicks a tab directly instead of using
    ''' the buttons.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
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
    End Sub
#End Region

    ''' <summary>
    ''' The form heading follows the description as it is typed.
    ''' </summary>
    Private Sub txt_Bezeichnung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bezeichnung.TextChanged
        UeberschriftSetzen()
    End Sub

    ''' <summary>
    ''' While start is set, only the owner text is shown and the second share is hidden. Afterwards
    ''' the full share layout is built from the owner code.
    ''' </summary>
    Private Sub com_Eigentuemer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiEigentuemer.SelectedIndexChanged
        'Controls aktual. bei Anwahl Psn / Grp

        If start Then
            labelAnteil1.Text = comiEigentuemer.Text
            txtpAnteil2.Visible = False
            labelAnteil2.Visible = False
            LabelP2.Visible = False
        Else
            Inhaber_anzeigen()
        End If

    End Sub

    ''' <summary>
    ''' Owner code 3 shows two shares, labelled with the names of persons 1 and 2. The other listed
    ''' codes show one share and reset the second to "0,000". Codes not listed leave the controls
    ''' unchanged.
    ''' </summary>
    Private Sub Inhaber_anzeigen()
        Class_Fenster.STEtoTAG_Comi(comiEigentuemer)

        Select Case comiEigentuemer.Tag
            Case 1, 2, 4, 5, 6, 7, 8, 9
                labelAnteil1.Text = oPersonen.Get_Name(comiEigentuemer.Tag)
                labelAnteil2.Visible = False
                txtpAnteil2.Visible = False
                txtpAnteil2.Text = "0,000"
                LabelP2.Visible = False
            Case 3
                labelAnteil1.Text = oPersonen.Get_Name(1)
                labelAnteil2.Text = oPersonen.Get_Name(2)
                labelAnteil2.Visible = True
                txtpAnteil2.Visible = True
                LabelP2.Visible = True
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the full source path for the later copy in Bild_Speichern, while neuesBild holds only
    ''' the file name.
    ''' </summary>
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuBild.Click

        Dim ofd As System.Windows.Forms.OpenFileDialog
        Dim FI As IO.FileInfo
        Dim size As String

        ofd = New OpenFileDialog
        ofd.Filter = "Bild-Dateien(*.BMP;*.JPG;*.JPEG;*.WMF;*.PNG;*.GIF;)|*.BMP;*.JPG;*.JPEG;*.WMF;*.PNG;*.GIF"

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BildPfadDateiUrsprung = ofd.FileName
            FI = New IO.FileInfo(ofd.FileName)
            ' CLng rounds the size in MB, so the warning appears from about 10.5 MB upward; for
            ' example, 10.6 MB rounds to 11 and is warned about, while 10.4 MB is not.
            If CLng(FI.Length / 1024 / 1024) > 10 Then
                size = Math.Round(FI.Length / 1024 / 1024, 1).ToString("0.0")
                MessageBox.Show("Die Datei ist sehr groß:  " & size & " MB" & vbNewLine _
                                      & "Verwenden Sie möglichst kleinere Dateien, da die Übertragungsraten in Netzwerken und die Datensicherungsdateien sonst sehr groß werden können.", _
                                      "Hinweis")
            End If
        Else
            Exit Sub
        End If

        Try
            ' The new bitmap is shown before the previous image is disposed, freeing its
            ' resources. If loading fails, BildPfadDateiUrsprung is already set but neuesBild
            ' keeps its old value.
            Dim altBild As System.Drawing.Image = PictureBox1.Image
            PictureBox1.Image = New Bitmap(BildPfadDateiUrsprung)
            If altBild IsNot Nothing Then altBild.Dispose()
            neuesBild = Path.GetFileName(BildPfadDateiUrsprung)
        Catch ex As Exception
            Fehler(ex, "Fehler beim Bildanzeigen")
            Exit Sub
        End Try

        Bilderbuttons_aktivieren()
    End Sub

    ''' <summary>
    ''' Only the preview and neuesBild are cleared here; the stored file is deleted in
    ''' Bild_Speichern when the record is saved.
    ''' </summary>
    Private Sub but_LoeschenDGVR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_LoeschenBild.Click
        Dim r As DialogResult = MessageBox.Show("Bild wirklich löschen?", _
                           "Löschen", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2)
        If r = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Dim altBild As System.Drawing.Image = PictureBox1.Image
            PictureBox1.Image = Nothing
            If altBild IsNot Nothing Then altBild.Dispose()
        Catch ex As Exception
            Fehler(ex, "Bilddatei konnte nicht gelöscht werden.")
        End Try

        neuesBild = ""

        Bilderbuttons_aktivieren()
    End Sub

    ''' <summary>
    ''' Exactly one of the two picture buttons is visible, depending on whether a picture name is
    ''' set.
    ''' </summary>
    Private Sub Bilderbuttons_aktivieren()
        If neuesBild = "" Then
            but_NeuBild.Visible = True
            but_LoeschenBild.Visible = False
        Else
            but_NeuBild.Visible = False
            but_LoeschenBild.Visible = True
        End If
    End Sub

End Class
