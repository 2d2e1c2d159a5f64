' Handles balances for the account transactions shown in DGV_Umsaetze and the tab pages of the
' account form. Setting or deleting a balance marks one transaction row in the database, then
' Salden_berechnenUndSpeichern recalculates every running balance of the account and
' UmsaetzeInDgvEinlesen reloads the grid, and both menu handlers keep that order. Other handlers
' show one row in a detail dialog, export a date range to Excel, show field help through
' oForm.FeldInfo, and page through TabControl1. Three tab pages embed child forms held in the
' shared fields FDoc, fInfo and f_HB, which are keyed by ID_Vertrag.
Imports System.Guid
Imports System.Math
Imports DevExpress.XtraEditors.Controls

Partial Public Class Form_Girokonto
    Inherits System.Windows.Forms.Form

#Region "Saldo Setzen + Löschen"

#Region "Saldo Setzen"
    ''' <summary>
    ''' Needs exactly one selected row. It asks until the input is numeric, or exits on empty input,
    ''' then stores the value as a fixed balance with byt_TmpKZ=1, which makes that row an anchor
    ''' for the recalculation.
    ''' </summary>
    Private Sub SaldoSetzenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaldoSetzenToolStripMenuItem.Click
        Dim cZeilen As Integer = DGV_Umsaetze.SelectedRows.Count
        Dim Saldo As Double
        Dim SaldoTXT As String
        Dim ID_Umsatz As Guid
        Dim cSQL As String
        Dim i_cBeg As Integer

        If cZeilen <> 1 Then
            MessageBox.Show("Markieren Sie EINE Zeile, deren Saldo Sie erfassen möchten.", "Saldo setzen", MessageBoxButtons.OK)
            Exit Sub
        End If

        ID_Umsatz = DGV_Umsaetze.SelectedRows(0).Cells("ID").Value
        Do
            SaldoTXT = InputBox("Saldo nach der Buchung: ", "Saldo erfassen", "")
            ' InputBox returns an empty string on Cancel too, so both cancelling and a blank entry
            ' leave the database untouched.
            If SaldoTXT = "" Then Exit Sub
            If Not IsNumeric(SaldoTXT) Then
                MessageBox.Show("Bitte einen Betrag (numerisch) erfassen.", "")
            Else
                Exit Do
            End If
        Loop

        Saldo = CDbl(SaldoTXT)
        ' Math.Round defaults to rounding half to even, so 10.125 becomes 10.12, not 10.13.
        Saldo = Round(Saldo, 2)

        cSQL = ""
        ' Under a German culture ToString gives "1234,5"; the replace turns it into "1234.5" so
        ' the SQL literal parses as one number rather than two list items.
        cSQL = "UPDATE Umsaetze SET wae_Saldo=" & Saldo.ToString.Replace(",", ".") & ", byt_TmpKZ=1 WHERE ID={Guid {" & ID_Umsatz.ToString & "}}"
        i_cBeg = Class_DBCmd.db_ExecuteNonQuery(cSQL, M_Prog.oDB.Conn)

        ' A zero result from db_ExecuteNonQuery is taken to mean that no row was written, and the
        ' recalculation is skipped.
        If i_cBeg = 0 Then
            MessageBox.Show("Saldo wurde nicht gespeichert", "Fehler")
            Exit Sub
        End If

        ' Recalculation must come before the reload, or the grid would show the old running
        ' balances.
        Call Salden_berechnenUndSpeichern()
        UmsaetzeInDgvEinlesen()

    End Sub
#End Region

#Region "Saldo Löschen"
    ''' <summary>
    ''' Turns the selected row back into an ordinary transaction (wae_Saldo NULL, byt_TmpKZ=0). The
    ''' recalculation then either fills its balance from an earlier anchor or leaves it NULL.
    ''' </summary>
    Private Sub SaldoLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaldoLöschenToolStripMenuItem.Click
        Dim cZeilen As Integer = DGV_Umsaetze.SelectedRows.Count
        Dim ID_Umsatz As Guid
        Dim cSQL As String
        Dim i_cBeg As Integer

        If cZeilen <> 1 Then
            MessageBox.Show("Markieren Sie EINE Zeile, deren Saldo Sie löschen möchten.", "Saldo löschen", MessageBoxButtons.OK)
            Exit Sub
        End If

        ID_Umsatz = DGV_Umsaetze.SelectedRows(0).Cells("ID").Value

        cSQL = ""
        cSQL = "UPDATE Umsaetze SET wae_Saldo=NULL, byt_TmpKZ=0 WHERE ID={Guid {" & ID_Umsatz.ToString & "}}"
        i_cBeg = Class_DBCmd.db_ExecuteNonQuery(cSQL, M_Prog.oDB.Conn)

        If i_cBeg = 0 Then
            MessageBox.Show("Saldo wurde NICHT gelöscht", "Fehler")
            Exit Sub
        End If

        Call Salden_berechnenUndSpeichern()
        UmsaetzeInDgvEinlesen()

    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds wae_Saldo for every transaction of account ID_Vertrag in date order, with ID as the
    ''' tie-breaker so rows on the same date keep a stable order. Anchor rows (byt_tmpKZ=1) reset
    ''' the running total to their stored balance. Each later ordinary row adds its wae_Betrag. Rows
    ''' before the first anchor get NULL. Example: +100, anchor 500, -20, +5 gives NULL, 500, 480,
    ''' 485. A later anchor restarts the sum from its own value.
    ''' </summary>
    Private Sub Salden_berechnenUndSpeichern()
        Dim cSaldo As Double = 0
        Dim BeginnSaldoberechnung As Boolean

        BeginnSaldoberechnung = False

        Try
            Dim oTabUmsatz As Class_DBTabelle

            oTabUmsatz = New Class_DBTabelle("Umsaetze", M_Prog.oDB.Conn)
            oTabUmsatz.DT_aus_DB_fuellen("SELECT * FROM Umsaetze WHERE id__idKonto = {Guid {" & ID_Vertrag.ToString & "}} ORDER BY dat_Datum, ID", False)

            For i As Integer = 0 To oTabUmsatz.Get_DT.Rows.Count - 1
                ' The DBNull test runs first, and AndAlso skips the comparison for NULL flags,
                ' because comparing DBNull with 1 would throw.
                If oTabUmsatz.Get_DT.Rows(i)("byt_tmpKZ") IsNot DBNull.Value AndAlso oTabUmsatz.Get_DT.Rows(i)("byt_tmpKZ") = 1 Then
                    ' Saldo-Datenzeile: cSaldo muss auf den in der Zeile enthaltenen Saldo gesetzt werden
                    cSaldo = oTabUmsatz.Get_DT.Rows(i)("wae_Saldo")
                    ' Once set, the flag stays true for the rest of the loop, so every row after
                    ' the first anchor receives a computed balance.
                    If Not BeginnSaldoberechnung Then
                        BeginnSaldoberechnung = True
                    End If
                Else
                    If BeginnSaldoberechnung Then
                        cSaldo = cSaldo + oTabUmsatz.Get_DT.Rows(i)("wae_Betrag")
                        oTabUmsatz.Get_DT.Rows(i)("wae_Saldo") = cSaldo
                    Else
                        oTabUmsatz.Get_DT.Rows(i)("wae_Saldo") = DBNull.Value
                    End If
                End If
            Next

            ' Writes the whole changed DataTable back in one step. An exception earlier in the
            ' loop goes to Fehler, and then nothing is saved.
            oTabUmsatz.Daten_Speichern_in_DB()

        Catch ex As Exception
            Fehler(ex, "Form Girokonto > Salden_berechnenUndSpeichern")
        End Try

    End Sub
#End Region

#Region "Details anzeigen"
    Private Sub DetailsAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsAnzeigenToolStripMenuItem.Click
        Call Details_anzeigen()
    End Sub

    ''' <summary>
    ''' Copies the cells of the single selected row into the labels of a Form_Giro_Umsatz, shows it
    ''' modally and disposes it afterwards.
    ''' </summary>
    Private Sub Details_anzeigen()
        Dim oForm_GiroUms As Form_Giro_Umsatz
        Dim cZeile As DataGridViewRow

        If DGV_Umsaetze.SelectedRows.Count <> 1 Then
            MessageBox.Show("Markieren Sie EINE Zeile (linke Maustaste)", "Umsatz Details anzeigen", MessageBoxButtons.OK)
            Exit Sub
        End If

        oForm_GiroUms = New Form_Giro_Umsatz

        cZeile = DGV_Umsaetze.SelectedRows(0)

        ' The date and balance labels are only set when the cell parses, so a NULL cell leaves the
        ' label's designer text.
        If IsDate(cZeile.Cells("dat_Buchungsdatum").Value) Then oForm_GiroUms.lbl_Buchungsdatum.Text = CDate(cZeile.Cells("dat_Buchungsdatum").Value).ToShortDateString
        If IsDate(cZeile.Cells("dat_Valuta").Value) Then oForm_GiroUms.lbl_Valuta.Text = CDate(cZeile.Cells("dat_Valuta").Value).ToShortDateString
        oForm_GiroUms.lbl_Betrag.Text = FormatNumber(cZeile.Cells("wae_Betrag").Value)
        If IsNumeric(cZeile.Cells("wae_Saldo").Value) Then oForm_GiroUms.lbl_Saldo.Text = FormatNumber(cZeile.Cells("wae_Saldo").Value)
        ' DBNull.ToString yields an empty string, so NULL text columns show as blank labels.
        oForm_GiroUms.lbl_Waehrung.Text = cZeile.Cells("txt_waehrung").Value.ToString
        oForm_GiroUms.lbl_Vorgang.Text = cZeile.Cells("txt_Vorgang").Value.ToString
        oForm_GiroUms.lbl_Verwendungszweck.Text = cZeile.Cells("txt_Verwendungszweck").Value.ToString
        oForm_GiroUms.lbl_Sonstiges.Text = cZeile.Cells("txt_Sonstiges").Value.ToString
        oForm_GiroUms.lbl_Beguenstigter.Text = cZeile.Cells("txt_BeguenstigterAuftraggeber").Value.ToString
        oForm_GiroUms.lbl_Konto.Text = cZeile.Cells("txt_Konto").Value.ToString
        oForm_GiroUms.lbl_BLZ.Text = cZeile.Cells("txt_BLZ").Value.ToString

        cZeile = Nothing

        oForm_GiroUms.ShowDialog()
        oForm_GiroUms.Dispose()

    End Sub

#End Region

#Region "Export Umsätze"
    ''' <summary>
    ''' Exports the selected columns of this account between dtp_Ab and dtp_Bis, both ends inclusive
    ''' and ordered by date, by passing the filled DataTable to ExcelTool.DataTable2Excel.
    ''' </summary>
    Private Sub But_UmsExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_UmsExport.Click
        Dim oTab As New Class_DBTabelleZumAnzeigen("Umsaetze", M_Prog.oDB.Conn)
        Dim cSQL As String
        Dim oEx As ExcelTool

        cSQL = ""
        cSQL = "  Select Dat_Datum, dat_Buchungsdatum, Dat_Valuta, txt_Vorgang, txt_Verwendungszweck, wae_Betrag, wae_Saldo, txt_waehrung, "
        cSQL = cSQL & " txt_BeguenstigterAuftraggeber, txt_Konto, txt_Blz, txt_Sonstiges "
        cSQL = cSQL & " From Umsaetze "
        cSQL = cSQL & " WHERE id__idKonto = {Guid {" & ID_Vertrag.ToString & "}} "
        cSQL = cSQL & " AND dat_Datum >= " & DatumInSQL(dtp_Ab.Value)
        cSQL = cSQL & " AND dat_Datum  <= " & DatumInSQL(dtp_Bis.Value)
        cSQL = cSQL & " ORDER BY dat_Datum "

        oTab.DT_aus_DB_fuellen(cSQL)

        oEx = New ExcelTool
        oEx.DataTable2Excel(oTab.Get_DT, -1)

    End Sub
#End Region

#Region "Info-Buttons"

    ''' <summary>
    ''' Each info button passes a title, a help text and the control it refers to on to
    ''' oForm.FeldInfo.
    ''' </summary>
    Private Sub but_InfoSollZins3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoSollzinsberechnung.Click
        oForm.FeldInfo("Info Zinsberechnung", _
                       "Zins wird immer nur aus dem derzeit erfassten Sollstand mit dem derzeit erfassten Zinssatz berechnet." & vbNewLine & _
                       "Meist ist es besser, eine Pauschale über den Betrag zu erfassen, den Sie in der Regel bezahlen, oder einen durchschnittlichen Soll-Kontostand zu erfassen.", _
                       rad_SollzinsBerechnen)
    End Sub

    ''' <summary>
    ''' The same due-date text is reused for the three pickers DTP_FaelligHZ, DTP_FaelligGeb and
    ''' DTP_FaelligSZ. Only the target control differs.
    ''' </summary>
    Private Sub but_InfoFaellig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoFaelligHZ.Click
        oForm.FeldInfo("Info Fälligkeitsdatum", _
                       "Tag und Monat wird in Verbindung mit dem 'Intervall' zur Berechnung der Fälligkeitstermine verwendet." & vbNewLine & _
                       "Das Jahr ist unbedeutend.", _
                       DTP_FaelligHZ)
    End Sub

    Private Sub But_InfoFaelligGeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_InfoFaelligGeb.Click
        oForm.FeldInfo("Info Fälligkeitsdatum", _
                       "Tag und Monat wird in Verbindung mit dem 'Intervall' zur Berechnung der Fälligkeitstermine verwendet." & vbNewLine & _
                       "Das Jahr ist unbedeutend.", _
                       DTP_FaelligGeb)
    End Sub

    Private Sub but_InfoFaelligSZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoFaelligSZ.Click
        oForm.FeldInfo("Info Fälligkeitsdatum", _
                       "Tag und Monat wird in Verbindung mit dem 'Intervall' zur Berechnung der Fälligkeitstermine verwendet." & vbNewLine & _
                       "Das Jahr ist unbedeutend.", _
                       DTP_FaelligSZ)
    End Sub

    Private Sub but_InfoDSKontostand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoDSKontostand.Click
        oForm.FeldInfo("Durchschnittlicher Kontostand", _
                       "Erfassen Sie Ihren durchschnittlichen Guthaben-Kontostand" & vbNewLine & _
                       "Hieraus wird der Habenzins berechnet, wenn Sie einen Habenzins erfasst haben.", _
                       TxtwDSKtoStand)
    End Sub

    Private Sub but_InfoAbBis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoAbBis.Click
        oForm.FeldInfo("Geldanlage ab/bis", _
                       "Sie können hier einen Zeitraum für die Geldanlage erfassen." & vbNewLine & _
                       "Wenn Sie keinen Zeitraum eingeben, geht das Programm davon aus, dass das Guthaben immer besteht." & vbNewLine & _
                       "Sie können auch nur ein Startdatum oder nur ein Enddatum erfassen.", _
                       TxtdAb)
    End Sub

    Private Sub but_InfoSicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoSicherheit.Click
        Dim cInfo As String = ""

        cInfo = "Prüfen Sie insbesondere, inwieweit die Anlage durch gesetzliche Regelungen und durch " & _
            "Einlagensicherungsfonds der jeweiligen Banken-/Sparkassenverbände abgesichert ist."

        oForm.FeldInfo("Info", _
                       cInfo, _
                       comiSicherheit)
    End Sub

#End Region

#Region "Tab Übergreifend"

#Region "Dokumente"
    ''' <summary>
    ''' A new record (AenderArt Neu) without an ID gets a fresh GUID here, so Form_Dokumente always
    ''' receives a non-empty key. Any other empty ID is reported and the tab stays empty.
    ''' </summary>
    Private Sub TabPageDokumente_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        If ID_Vertrag = Guid.Empty And AenderArt = M_Prog.eAenderArt.Neu Then
            ID_Vertrag = Guid.NewGuid
        End If
        If ID_Vertrag = Guid.Empty Then
            Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If
        ' A new document form is built on every entry and embedded as a child control. TopLevel
        ' must be False before a form can be added to Controls.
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
    End Sub

    ''' <summary>
    ''' Removes and disposes the embedded form so the next Enter does not stack a second one. If
    ''' Enter exited early, FDoc is Nothing, and the resulting exception is caught here.
    ''' </summary>
    Private Sub TabPageDokumente_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            Me.TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Informationen über Konto"

    ' Kontoinformationen einblenden
    Private Sub TabPageInformationen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' The information form is built only once per form instance, and later entries reuse it.
        If fInfo IsNot Nothing Then Exit Sub
        Try
            Dim kontoTyp As Long
            kontoTyp = comiKontoTyp.SelectedValue
            ' Only the three listed account types set AufrufNr, which then picks the address from
            ' Class_InternetInfo.Get_wwwAdresse. Any other type leaves the tab empty, and fInfo
            ' stays Nothing, so the check runs again on the next entry.
            If kontoTyp = 102010200 Then               ' Anderes Konto
                AufrufNr = 8
            ElseIf kontoTyp = 102010100 Then           ' Tagesgeld
                AufrufNr = 2
            ElseIf kontoTyp = 102010300 Then           ' Terminegeld
                AufrufNr = 3
            Else
                Exit Sub
            End If
            fInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(AufrufNr))
            With fInfo
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = DockStyle.Fill
                Me.TabPageInformationen.Controls.Add(fInfo)
                fInfo.BringToFront()
                fInfo.Show()
            End With
            Me.Activate()
        Catch ex As Exception
            Fehler(ex)
        End Try
    End Sub

#End Region 'Informationen über Konto

#Region "Homebanking"

    ''' <summary>
    ''' The first entry builds the embedded homebanking form, and later entries only call
    ''' Starthinweis on the existing instance.
    ''' </summary>
    Private Sub TabPageHB_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageHB.Enter
        If f_HB Is Nothing Then
            Try
                ' The account's urlHomebanking is used unless it is empty, in which case oVP.URL
                ' is used. IIf evaluates both arguments either way.
                f_HB = New Form_Homebanking(IIf(oGK.oVermVerb.urlHomebanking = "", oGK.oVP.URL, oGK.oVermVerb.urlHomebanking), oGK.oVermVerb.Art2, oGK.oVermVerb.Art3)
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
                Fehler(ex)
            End Try
        Else
            CType(f_HB, Form_Homebanking).Starthinweis()
        End If
    End Sub

#End Region 'Homebanking

#End Region

    ''' <summary>
    ''' Returns the last day of the quarter that contains d. DateSerial with day 0 yields the last
    ''' day of the previous month, so DateSerial(y, m + 1, 0) is the last day of month m. Example: a
    ''' day in May gives qld at the end of May and qld.Month - 1 = 4, so lM = 6 and the result is
    ''' the last day of June. For lM = 12, month 13 rolls over to give the last day of December.
    ''' </summary>
    Private Function Quartalsletzter(ByVal d As DateTime) As DateTime
        Dim qld As DateTime
        Dim lM As Integer ' letzter Monat (Marke)

        ' Letzter Tag des aktuellen Monats
        qld = DateSerial(d.Year, d.Month + 1, 0)
        ' Quartalsende holen
        Select Case qld.Month - 1
            Case 0 To 2 : lM = 3
            Case 3 To 5 : lM = 6
            Case 6 To 8 : lM = 9
            Case 9 To 11 : lM = 12
        End Select

        Return DateSerial(qld.Year, lM + 1, 0)

    End Function

#Region "Blättern: Zurück / Weiter"
    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        blaettern(True)
    End Sub

    ''' <summary>
    ''' Moves one tab forward or back within 0 to TabCount - 1, then enables or disables the two
    ''' buttons at the ends. Setting SelectedIndex also raises SelectedIndexChanged, which repeats
    ''' the same button update.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With Me.TabControl1
            If weiter = True Then
                If .SelectedIndex < .TabCount - 1 Then
                    ' Index max. .TabCount - 1
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                If .SelectedIndex > 0 Then
                    ' Index min.0
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If
            If .SelectedIndex = 0 Then
                ' Bei erster Registerkarte -> "zurück" disablen
                Me.but_zurueck.Enabled = False
            Else
                Me.but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                ' Bei letzter    Registerkarte -> "weiter"  disablen
                Me.but_weiter.Enabled = False
            Else
                Me.but_weiter.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the buttons right when the user picks a tab directly instead of using zurück or
    ''' weiter.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Me.TabControl1.SelectedIndex = 0 Then
            ' Bei erster Registerkarte -> "zurück" disablen
            Me.but_zurueck.Enabled = False
        Else
            Me.but_zurueck.Enabled = True
        End If
        If Me.TabControl1.SelectedIndex = Me.TabControl1.TabCount - 1 Then
            ' Bei letzter    Registerkarte -> "weiter" disablen
            Me.but_weiter.Enabled = False
        Else
            Me.but_weiter.Enabled = True
        End If
    End Sub

#End Region ' Blättern: Zurück / Weiter

#Region "TAB: Zins, Fälligkeit"

    Private Sub but_Beispielberechnung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Beispielberechnung.Click
        'Öffnet Berechnungsbeispiel und gibt einige Werte an dieses weiter

        Dim oForm = New Form_Tagesgeld_Berechnungsbeispiel(AenderArt)
        oForm.txtwAnlagebetrag.Text = Me.txtwWertAktuell.Text
        oForm.DTP_Anlagedatum.Value = Me.DTP_Wertdatum.Value
        oForm.TxtpZinssatz.Text = Me.txtpHabenzinssatz.Text
        oForm.ComiIntervall.Text = Me.comiIntervallAllMonHZ.Text
        oForm.DTP_faellig.Value = Me.DTP_FaelligHZ.Value
        oForm.ShowDialog()
        ' Values flow back into this form only when the example dialog reports OK, so a cancelled
        ' example leaves the entered interest data unchanged.
        If oForm.GetResult = M_Prog.eAenderArt.OK Then
            Me.txtwWertAktuell.Text = oForm.txtwAnlagebetrag.Text
            Me.DTP_Wertdatum.Value = oForm.DTP_Anlagedatum.Value
            Me.txtpHabenzinssatz.Text = oForm.TxtpZinssatz.Text
            Me.comiIntervallAllMonHZ.Text = oForm.ComiIntervall.Text
            Me.DTP_FaelligHZ.Value = oForm.DTP_faellig.Value
        End If
        oForm.Dispose()
    End Sub

#End Region 'TAB: Zins, Fälligkeit

#Region "Hilfe"
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help file at HilfePfad on the topic girokonto.htm.
        Help.ShowHelp(Me, HilfePfad, "girokonto.htm")
    End Sub
#End Region

#Region "Event Übergreifend"
    ''' <summary>
    ''' but_ZinsBerechnen is visible only while TabPage_Konto is the active page. Enter shows it and
    ''' Leave hides it.
    ''' </summary>
    Private Sub TabPage1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Konto.Leave
        Me.but_ZinsBerechnen.Visible = False
    End Sub

    Private Sub TabPage1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage_Konto.Enter
        Me.but_ZinsBerechnen.Visible = True
    End Sub


#End Region

End Class
