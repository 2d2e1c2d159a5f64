' Event handlers for a property edit form: they close it with a result, page through its tabs,
' adapt labels to the chosen owner and usage, swap a picture, and manage the income and expense
' rows linked to the property. Linked rows are loaded once from the database into the shared table
' dt through oEAVerkn, shown in DGV_EA, and totalled by Summen_bilden into monthly sums and a
' yield against the start value. Adding or removing a link updates EinAus directly, then refreshes
' oEAVerkn and recomputes the sums. The link and document tabs need a saved record: AenderArt must
' not be Neu and ID_VermVerb must not be empty. The Start flag lets owner and usage handlers skip
' most work while the form is being filled.
Imports System.Data.OleDb
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Win
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraPrinting

Partial Public Class Form_Immobilie
    Inherits System.Windows.Forms.Form


    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        ' The caller reads this value through GetResult after the form has closed.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub
    Private Sub but_Loeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The default button is No, so pressing Enter does not delete.
        Dim retD As DialogResult = MessageBox.Show("Diese Immobilie unwiderrufbar löschen?", _
                                                   "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If retD = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Deletion reuses the OK path, which receives the delete mode through AenderArt instead of
        ' a separate save routine.
        AenderArt = M_Prog.eAenderArt.Loeschen
        but_OK_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Exposes the outcome set by the buttons, such as Abbruch on cancel.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property
    Private Sub But_InfoFaellig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoFaellig.Click
        Dim sText As String = "Tag und Monat wird in Verbindung mit dem 'Intervall'" & vbCrLf & _
                              "zur Berechnung der Fälligkeitstermine verwendet." & vbCrLf & "Das Jahr ist unbedeutend."
        ' The control is passed with the text so FeldInfo can relate the note to the due date
        ' picker.
        oForm.FeldInfo("Info Fälligkeitsdatum", sText, DTP_Faellig)
    End Sub
    Private Sub But_INFOverzinsung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_INFOverzinsung.Click

        Dim sText As String = "Die Verzinsung berechnet sich lediglich aus folgenden Beträgen:" & vbCrLf & _
        "Startwert der Immobilie und die angezeigten Einnahmen, Ausgaben" & vbCrLf & _
        "anhand der Formel: Nettoertrag (mtl) * 12 Monate * 100 / Startwert" & vbCrLf & _
        "Weitere Investitionen, steuerliche Aspekte etc. werden nicht berücksichtigt."
        ' The text describes the same formula Summen_bilden computes into lab_Verzinsung.
        oForm.FeldInfo("Info Verzinsung", sText, LabelVerz)

    End Sub
    ''' <summary>
    ''' Returns the last day of the calendar quarter containing d. Example: for a day in mid-May, d1
    ''' is the end of May, d1.Month - 1 is 4, so n = 6 and the result is DateSerial(year, 7, 0),
    ''' which is 30 June.
    ''' </summary>
    Private Function Quartalsletzter(ByVal d As Date) As Date
        ' Day 0 of the next month is the last day of d's own month, so d1 always keeps d's month
        ' and year.
        Dim d1 As Date = DateSerial(d.Year, d.Month + 1, 0)
        Dim n As Integer
        ' Month minus one gives 0 to 11, so each Case group is one quarter and n is that quarter's
        ' final month.
        Select Case d1.Month - 1
            Case 0, 1, 2 : n = 3
            Case 3, 4, 5 : n = 6
            Case 6, 7, 8 : n = 9
            Case 9, 10, 11 : n = 12
        End Select
        ' Day 0 of month n + 1 is the last day of month n; for n = 12 DateSerial rolls month 13
        ' into January of the next year, so day 0 gives 31 December.
        Return DateSerial(d1.Year, n + 1, 0)
    End Function
    Private Sub but_zurueck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub
    Private Sub but_weiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        blaettern(True)
    End Sub
    ''' <summary>
    ''' Moves one tab forward or back, staying at the first and last tab, then greys out the button
    ''' that cannot move further.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With TabControl1

            If weiter Then
                If .SelectedIndex < (.TabCount - 1) Then
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                If .SelectedIndex > 0 Then
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If

            ' Same rule as the SelectedIndexChanged handler below, which also covers clicks on the
            ' tab headers.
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
    ''' <summary>
    ''' A change of the month interval changes the monthly amount, so it is recomputed immediately.
    ''' </summary>
    Private Sub com_IntervallAllMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiIntervallAllMon.SelectedIndexChanged

        BetragMonatlichRechnen()

    End Sub
    ''' <summary>
    ''' The ground-lease holder label always follows the owner text, even during loading.
    ''' </summary>
    Private Sub com_Eigentuemer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiEigentuemer.SelectedIndexChanged
        lbl_Erbbauberechtigter.Text = comiEigentuemer.Text
        ' While loading, only the first owner label is filled and the second share is hidden; the
        ' full owner logic runs only after loading.
        If Start Then
            labelAnteil1.Text = comiEigentuemer.Text
            txtpAnteil2.Visible = False
            labelAnteil2.Visible = False
            LabelP2.Visible = False
            Exit Sub
        End If

        Inhaber_anzeigen()

    End Sub
    ''' <summary>
    ''' Converts the owner combo's selection into its Tag and shows one or two share rows. Tag 3
    ''' shows persons 1 and 2 with a second share field; other listed tags show a single name taken
    ''' from the Tag.
    ''' </summary>
    Private Sub Inhaber_anzeigen()

        Class_Fenster.STEtoTAG_Comi(comiEigentuemer)

        Select Case comiEigentuemer.Tag
            Case Is = 1, 2, 4, 5, 6, 7, 8, 9
                labelAnteil1.Text = oPersonen.Get_Name(CType(comiEigentuemer.Tag, Byte))
                labelAnteil2.Visible = False
                txtpAnteil2.Visible = False
                ' The hidden second share is reset so a stale value is not kept for a single
                ' owner.
                txtpAnteil2.Text = "0,000"
                LabelP2.Visible = False
            Case Is = 3
                labelAnteil1.Text = oPersonen.Get_Name(1)
                labelAnteil2.Text = oPersonen.Get_Name(2)
                labelAnteil2.Visible = True
                txtpAnteil2.Visible = True
                LabelP2.Visible = True
        End Select

    End Sub
    Private Sub comiNutzung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiNutzung.SelectedIndexChanged
        ' The heading is refreshed even during loading; the rest only after the Start phase.
        UeberschriftSetzen()
        If Start Then Exit Sub
        If comiNutzung.SelectedValue <> 1 Then
            'Vermietung und Verpachtung / Selbstnutzung
            LabelVerwZweck.ForeColor = System.Drawing.Color.Black
        Else
            LabelVerwZweck.ForeColor = System.Drawing.Color.DimGray
        End If
        ' Only new records get a preset for ComiSicherheit, so a saved choice on an existing
        ' record is never overwritten by a usage change.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            If comiNutzung.SelectedValue <> 1 Then
                ComiSicherheit.Tag = 3
            Else
                ComiSicherheit.Tag = 2
            End If
            ' Copies the Tag just set back into the combo's visible selection.
            Class_Fenster.TagToSTE_Com(ComiSicherheit)
        End If

    End Sub
    Private Sub com_Art1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiArt1.SelectedIndexChanged
        UeberschriftSetzen()
    End Sub
    Private Sub txt_Bezeichnung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Bezeichnung.TextChanged
        UeberschriftSetzen()
    End Sub
    Private Sub but_NeuBild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_NeuBild.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Bild-Dateien(*.BMP;*.JPG;*.JPEG;*.WMF;*.PNG;*.GIF;)|*.BMP;*.JPG;*.JPEG;*.WMF;*.PNG;*.GIF"
        Dim fi As System.IO.FileInfo
        Dim sGroesse As String
        Dim dGroesse As Double
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The full path is kept for loading the bitmap; neuesBild below keeps only the file
            ' name.
            BildPfadDateiUrsprung = ofd.FileName
            fi = New System.IO.FileInfo(ofd.FileName)
            ' CLng rounds the size in MB, so a 10.4 MB file gives 10 and no warning, while 10.6 MB
            ' gives 11 and warns. The warning only informs; the file is still used.
            If CLng(fi.Length / 1024 / 1024) > 10 Then
                dGroesse = Math.Round(fi.Length / 1024 / 1024, 1)
                sGroesse = dGroesse.ToString("0.0") & " MB"
                MessageBox.Show("Die Datei ist sehr groß:  " & sGroesse & vbCrLf & _
                                "Verwenden Sie möglichst kleinere Dateien, da die Übertragungsraten in Netzwerken und die Datensicherungsdateien sonst sehr groß werden können.", "Hinweis")
            End If
        Else
            Exit Sub
        End If
        Try
            ' The old image is kept aside and disposed only after the new one is assigned, so the
            ' PictureBox never shows a disposed image.
            Dim altBild As System.Drawing.Image = PictureBox1.Image
            PictureBox1.Image = New System.Drawing.Bitmap(BildPfadDateiUrsprung)
            If altBild IsNot Nothing Then altBild.Dispose()
            neuesBild = System.IO.Path.GetFileName(BildPfadDateiUrsprung)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Fehler beim Bildanzeigen")
            ' On a load failure the button state is left unchanged.
            Exit Sub
        End Try
        Bilderbuttons_aktivieren()
    End Sub
    Private Sub but_LoeschenBild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_LoeschenBild.Click
        Dim retD As DialogResult = MessageBox.Show("Bild wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If retD = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Same swap-then-dispose order as when a picture is added.
            Dim altBild As System.Drawing.Image = PictureBox1.Image
            PictureBox1.Image = Nothing
            If altBild IsNot Nothing Then altBild.Dispose()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Bilddatei konnte nicht gelöscht werden.")
        End Try
        ' An empty neuesBild marks "no picture" for Bilderbuttons_aktivieren and the rest of the
        ' form.
        neuesBild = ""
        Bilderbuttons_aktivieren()
    End Sub
    ''' <summary>
    ''' Exactly one of the two picture buttons is visible: add when no picture name is set, delete
    ''' when one is.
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
    ''' <summary>
    ''' Guards the link tab: the links are keyed by ID_VermVerb, so they cannot exist before the
    ''' property has been saved.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        If e.TabPage.Name = "TabPage_Vertragsverknuepfung" Then
            If AenderArt = M_Prog.eAenderArt.Neu Or ID_VermVerb.ToString = Guid.Empty.ToString Then
                MessageBox.Show("Diese Daten können noch nicht geladen werden." & vbCrLf & _
                                "Bitte speichern Sie zuerst die Immobilie anhand des Buttons 'Speichern'.", _
                                "Verknüpfungen mit Einnahmen / Ausgaben", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Cancelling keeps the current tab selected instead of showing an empty grid.
                e.Cancel = True
                Exit Sub
            End If
            ' The database read runs only on the first visit; later visits reuse dt, which the add
            ' and remove handlers refresh themselves.
            If Not JN_VerknAnzeige Then
                Verknuepfungsdaten_laden()
                JN_VerknAnzeige = True
            End If
            ' Sums are rebuilt on every visit because the start value on another tab may have
            ' changed.
            Summen_bilden()
            DGV_EA.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Loads every EinAus row linked to this property with its contract number and partner name.
    ''' The RIGHT OUTER JOIN keeps rows that have no contract, leaving those columns empty.
    ''' </summary>
    Private Sub Verknuepfungsdaten_laden()
        ' monBetrag is the yearly amount divided by 12; grid and sums both use this average.
        Dim sSQL As String = "SELECT EinAus.ID, EinAus.ID__LV_VermVerb, EinAus.JN__VARIABEL, EinAus.DAT_BIS, EinAus.DAT_AB, (EinAus.wae_jahrBetrag/12) as monBetrag, einAus.wae_jahrNetto, EinAus.TXT_BEZEICHNUNG, "
        sSQL &= "EinAus.byt_bKAT, EinAus.JN__EINAUS, Vertragspartner.txt_Firma1, Vertrag.txt_Vertragsnummer "
        sSQL &= "FROM ((Vertrag LEFT OUTER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) "
        sSQL &= "RIGHT OUTER JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) "
        ' {Guid {...}} is the Jet/Access OLE DB form for a GUID literal.
        sSQL = sSQL & "WHERE EinAus.ID__LV_VermVerb = {Guid {" & ID_VermVerb.ToString & "}} "
        sSQL &= "ORDER BY EinAus.byt_bKat "
        oEAVerkn.DT_aus_DB_fuellen_SQL_ohneCmdBuilder(sSQL)
        dt = oEAVerkn.Get_DT
        ' Mono's grid binds anew when its window is made (the tab is shown only after this),
        ' dropping the columns set up below, so the window is made first.
        Dim Fenster As IntPtr = DGV_EA.Handle
        ' Binding comes before DataGridView_einrichten because the columns it addresses by name
        ' are created when the table is bound.
        DGV_EA.DataSource = dt
        DataGridView_einrichten()
    End Sub
    ''' <summary>
    ''' Splits the monthly amounts of dt by the JN__EINAUS flag into income and expenses and shows
    ''' both and their difference. With a positive start value it also shows the yield: difference
    ''' times 12 times 100 divided by the start value.
    ''' </summary>
    Private Sub Summen_bilden()
        Dim dAusgaben, dDifferenz, dEinnahmen As Double
        Dim oSumme As Object = dt.Compute("SUM(monBetrag)", "jn__EinAus = True")
        ' Compute returns DBNull when no row matches, such as with no income rows, so that side
        ' counts as 0.
        If IsDBNull(oSumme) Then
            dEinnahmen = 0
        Else
            dEinnahmen = CDbl(oSumme)
        End If
        oSumme = dt.Compute("SUM(monBetrag)", "jn__EinAus = False")
        If IsDBNull(oSumme) Then
            dAusgaben = 0
        Else
            dAusgaben = CDbl(oSumme)
        End If
        tex_Einnahmen.Text = Format(dEinnahmen, "n")
        tex_Ausgaben.Text = Format(dAusgaben, "n")
        dDifferenz = dEinnahmen - dAusgaben
        tex_Differenz.Text = Format(dDifferenz, "n")
        ' A negative net amount is shown in red.
        If dDifferenz < 0 Then
            tex_Differenz.ForeColor = System.Drawing.Color.Red
        Else
            tex_Differenz.ForeColor = System.Drawing.SystemColors.ControlText
        End If
        ' The numeric start value is kept in the label's Tag so the yield below can use it
        ' directly.
        If IsNumeric(txtwStartwert.Text) Then
            lab_Startwert.Tag = CDbl(txtwStartwert.Text)
            lab_Startwert.Text = Format(lab_Startwert.Tag, "n")
        Else
            lab_Startwert.Tag = 0
            lab_Startwert.Text = ""
            lab_Verzinsung.Text = ""
            ' Without a usable start value no yield can be computed, so the method stops here.
            Exit Sub
        End If
        Try
            If lab_Startwert.Tag > 0 Then
                ' Example: income 1,000 and expenses 400 per month give 600; with a start value of
                ' 240,000 the result is 600 * 12 * 100 / 240,000 = 3, shown as "3.00%".
                lab_Verzinsung.Tag = dDifferenz * 12 * 100 / lab_Startwert.Tag
                If IsNumeric(lab_Verzinsung.Tag) And Not Double.IsNaN(CDbl(lab_Verzinsung.Tag)) Then
                    lab_Verzinsung.Text = Format(lab_Verzinsung.Tag, "f") & "%"
                Else
                    lab_Verzinsung.Text = ""
                End If
            Else
                lab_Verzinsung.Text = ""
            End If
        Catch ex As Exception
            lab_Verzinsung.Text = ""
            ' Double.MinValue in the Tag marks a failed calculation.
            lab_Verzinsung.Tag = Double.MinValue
        End Try
    End Sub
    ''' <summary>
    ''' Sets up the grid after binding: read-only, single full-row selection, every bound column
    ''' hidden, then only description, partner and monthly amount shown in that order.
    ''' </summary>
    Private Sub DataGridView_einrichten()
        Dim col As DataGridViewColumn
        With DGV_EA
            .RowTemplate.Height = 18
            .GridColor = System.Drawing.SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' Turned off after the first binding so later bindings do not add more generated
            ' columns.
            .AutoGenerateColumns = False

            For Each col In .Columns
                col.Visible = False
            Next

            With .Columns("TXT_BEZEICHNUNG")
                .DisplayIndex = 1
                .Visible = True
                .Width = 250
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Einnahme / Ausgabe"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            With .Columns("txt_Firma1")
                .DisplayIndex = 2
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Vertragspartner"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With
            With .Columns("monBetrag")
                .DisplayIndex = 3
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Ø monatl. Betrag"
                .DefaultCellStyle.Format = "n"
            End With
            ' Sorting the boolean flag ascending puts expense rows (False) before income rows
            ' (True).
            .Sort(.Columns("JN__EINAUS"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub
    ''' <summary>
    ''' Only the amount column is styled: expense amounts are red, also while selected, and selected
    ''' rows use a light background with black text.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGV_EA.CellFormatting
        If e.ColumnIndex = DGV_EA.Columns("monBetrag").Index Then
            If LCase(DGV_EA.Columns(e.ColumnIndex).Name) = LCase("monBetrag") Then
                If DGV_EA.Rows(e.RowIndex).Cells("JN__EINAUS").Value = False Then
                    DGV_EA.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
                    DGV_EA.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
                    e.CellStyle.ForeColor = System.Drawing.Color.Red
                    e.CellStyle.SelectionForeColor = System.Drawing.Color.Red
                Else
                    DGV_EA.Rows(e.RowIndex).DefaultCellStyle.SelectionBackColor = System.Drawing.Color.WhiteSmoke
                    DGV_EA.Rows(e.RowIndex).DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
                End If
            End If
        End If
    End Sub
    Private Sub but_Hinzufuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hinzufuegen.Click
        Dim frm As New Form_ListeEAFuerVerknuepfungen
        frm.Aufruf()
        If frm.Get_Result = M_Prog.eAenderArt.OK Then
            ' Each chosen row is linked by writing this property's ID into its
            ' EinAus.ID__LV_VermVerb; empty GUIDs from the picker are skipped.
            For Each gEA As Guid In frm.EAGuids
                Dim nAnzahl As Integer
                If gEA <> Guid.Empty Then
                    nAnzahl = Class_DBCmd.db_ExecuteNonQuery("UPDATE EinAus SET ID__LV_VermVerb={Guid {" & oImmo.oVermVerb.ID.ToString & _
                                                             "}} WHERE ID={Guid {" & gEA.ToString & "}}", oDB.Conn)
                    ' Zero affected rows means the ID matched no row, which is reported but does
                    ' not stop the loop.
                    If nAnzahl = 0 Then
                        Class_Fehler.Fehler("Datensatz wurde nicht geändert. | Form_Immobilie but_Hinzufuegen_Click")
                    End If
                End If
            Next
            ' dt is refreshed from the database before the sums so the grid and the totals show
            ' the new links.
            oEAVerkn.DT_aus_DB_Aktualisieren()
            Summen_bilden()
        End If
        frm.Close()
        frm.Dispose()
    End Sub
    Private Sub but_Entfernen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Entfernen.Click
        Dim retD As DialogResult
        Dim nAnzahl As Integer
        ' An empty GUID means no row is selected, so there is nothing to remove.
        Dim gID As Guid = oForm.DGV_GewaehlteZeile_ID(DGV_EA)
        If gID.ToString = Guid.Empty.ToString Then
            Exit Sub
        End If
        ' The row that is this property's ground-lease interest (oImmo.oEinAus.ID_EA) may not be
        ' unlinked.
        If CType(DGV_EA.SelectedRows(0).Cells("ID").Value, Guid).ToString = oImmo.oEinAus.ID_EA.ToString Then
            MessageBox.Show("Der Erbbauzins dieser Immobilie kann nicht entfernt werden.", "Entfernen", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Else
            retD = MessageBox.Show(CStr("Möchten Sie »" + DGV_EA.SelectedRows(0).Cells("TXT_BEZEICHNUNG").Value + "« wirklich aus der Liste entfernen?"), _
                                   "Entfernen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If retD = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Removing only clears the link by setting the key to the empty GUID; the EinAus row
            ' itself stays in the database.
            nAnzahl = Class_DBCmd.db_ExecuteNonQuery("UPDATE EinAus SET ID__LV_VermVerb={Guid {" & Guid.Empty.ToString & _
                                                     "}} WHERE ID={Guid {" & gID.ToString & "}}", oDB.Conn)
            If nAnzahl = 0 Then
                Class_Fehler.Fehler("Datensatz wurde nicht geändert. | Form_Immobilie but_Entfernen_Click")
            End If
            oEAVerkn.DT_aus_DB_Aktualisieren()
            Summen_bilden()
        End If
    End Sub
    Private Sub HinzufügenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HinzufügenToolStripMenuItem.Click
        but_Hinzufuegen_Click(sender, e)
    End Sub
    Private Sub EntfernenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntfernenToolStripMenuItem.Click
        but_Entfernen_Click(sender, e)
    End Sub
    ''' <summary>
    ''' A right click selects the row first so the context menu entries act on it.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_EA.CellMouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                ' A click on the header row has index -1; the resulting exception is swallowed and
                ' nothing is selected.
                DGV_EA.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' Documents are stored under ID_VermVerb, so an unsaved property sends the user back to
        ' the first tab.
        If AenderArt = M_Prog.eAenderArt.Neu Or ID_VermVerb = Guid.Empty Then
            MessageBox.Show("Bitte speichern Sie zuerst die Immobilie (Button ""Speichern"")." & vbCrLf & _
                            "Anschließend können Sie Dokumente anlegen.", "Dokumente", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            TabControl1.SelectTab(0)
        Else
            ' A fresh documents form is built on every entry and embedded in the tab page as a
            ' borderless child filling it; Leave disposes it again.
            FDoc = New Form_Dokumente(ID_VermVerb)
            With FDoc
                .TopLevel = False
                .FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                .Dock = System.Windows.Forms.DockStyle.Fill
                TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
            End With
            ' Returns activation to this form after showing the embedded one.
            Activate()
        End If
    End Sub
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            ' Removing, closing and disposing on each leave keeps at most one embedded documents
            ' form; errors, such as when none was created, are ignored.
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' Unlike the documents form, the information form is created once on first entry and then
        ' kept.
        If FInfo Is Nothing Then
            Try
                ' The address is chosen by this form's number, FormNr.
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(CInt(FormNr)))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                    .Dock = System.Windows.Forms.DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The list's columns are rebuilt and its data read again on every entry to the tab.
    ''' </summary>
    Private Sub TabPage_A2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_A2.Enter
        ListView_A2_Einrichten()
        DatenInListView_Einlesen2()
    End Sub
    Public Sub ListView_A2_Einrichten()
        With LiV_A2
            ' Clear removes both items and columns, so the columns must be added again afterwards.
            LiV_A2.Clear()
            .View = System.Windows.Forms.View.Details
            .FullRowSelect = True
            .HideSelection = False
            ' In Details view the first column holds the item text; width 0 hides it, so the
            ' visible data starts at Rangstelle.
            .Columns.Add("Dummy", 0, System.Windows.Forms.HorizontalAlignment.Right)
            .Columns.Add("Rangstelle", 80, System.Windows.Forms.HorizontalAlignment.Center)
            .Columns.Add("Art", 130, System.Windows.Forms.HorizontalAlignment.Left)
            .Columns.Add("Text", 230, System.Windows.Forms.HorizontalAlignment.Left)
            .Columns.Add("Betrag", 100, System.Windows.Forms.HorizontalAlignment.Right)
            .Columns.Add("Berechtigter", 160, System.Windows.Forms.HorizontalAlignment.Left)
        End With
    End Sub
End Class
