''' <summary>
''' A dialog for entering or editing one fixed-term deposit interest payment, stored in the cEinAus
''' record handed in by the caller. The constructor splits that record's pipe-separated sonstiges
''' text into control Tag values and then calls oForm.TagToSTE. For a non-EUR currency, the
''' Validated handlers and the OK button work out EUR amounts and the exchange gain from the typed
''' texts. OK calls oForm.STEtoTag, validates (except when deleting), and then Daten_Speichern
''' writes the Tags back into the record, including a new 13-field sonstiges string. The form only
''' hides itself, so the caller reads Get_Result afterwards to learn whether to keep the changes.
''' </summary>
Public Class Form_Festgeld_HistErf
    Friend WriteOnly Property Ueberschrift() As String
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' AenderArt is the mode the caller asked for, and it decides which record fields are written.
    ''' result starts as Abbruch, so closing the form any way other than a successful OK reports a
    ''' cancel.
    ''' </summary>
    Dim AenderArt As eAenderArt = eAenderArt.Leer
    Dim result As eAenderArt = eAenderArt.Abbruch
    Dim oForm As New Class_Fenster(Me)
    Dim oEA As cEinAus
    Dim ID_Vertrag As Guid
    Dim Waehrung As String
    ''' <summary>
    ''' jnW is True for any currency other than "EUR". It switches on the foreign-currency checks
    ''' and makes the EUR gross, not the currency gross, the stored Betrag.
    ''' </summary>
    Dim jnW As Boolean
    Dim jnAuslandsbank As Boolean = False
    Dim SpeichernOK As Boolean = False

    ''' <summary>
    ''' oEA1 is the record the dialog loads from and writes into, and WHRG sets which currency
    ''' controls are visible.
    ''' </summary>
    Friend Sub New(ByVal AenderArt1 As eAenderArt, ByRef oEA1 As cEinAus, ByVal ID_Vertrag1 As Guid, ByVal WHRG As String, ByVal jnAuslandsbank1 As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        AenderArt = AenderArt1
        oEA = oEA1
        ID_Vertrag = ID_Vertrag1
        Me.Waehrung = WHRG
        If Waehrung = "EUR" Then
            jnW = False
        Else : jnW = True
        End If
        jnAuslandsbank = jnAuslandsbank1
        Me.Text = " Festgeldanlagen "
        ' For EUR, the conversion and exchange-gain controls are hidden, and both buttons move
        ' into the column left free by the hidden EUR gross label.
        If jnW = False Then
            lblwAktuellWHRG.Visible = False
            LabelWhrg3.Visible = False
            Txt4WKursAnlage.Visible = False
            txt4WKursLfztEnde.Visible = False
            lblwBetragEUROAnlage.Visible = False
            Label26.Visible = False
            lblwBetragEURO.Visible = False
            Label27.Visible = False
            Label14.Visible = False
            Label18.Visible = False
            lblwZEBruttoEUR.Visible = False
            lblwZENettoEUR.Visible = False
            Label11.Visible = False
            Label7.Visible = False
            Label13.Visible = False
            Label15.Visible = False
            LblwKursgewinn.Visible = False
            but_NettoWieBrutto.Left = lblwZEBruttoEUR.Left
            but_Berechnen.Left = lblwZEBruttoEUR.Left
        End If
        LabelWhrg1.Text = Waehrung
        LabelWhrg2.Text = Waehrung
        LabelWhrg3.Text = Waehrung
        LabelWhrg4.Text = Waehrung
        ' For every mode except a new entry, the values come from the existing record.
        If AenderArt <> eAenderArt.Neu Then
            With oEA
                Me.txtdBis.Tag = .Bis
                ' With Resume Next, a field that fails to convert leaves its Tag unset and loading
                ' goes on with the next field.
                On Error Resume Next
                Dim s As String = ""
                s = .sonstiges
                Dim Daten_Array() As String = s.Split("|"c)
                ' A 5-field string holds value, start date, rate, months and net interest, and
                ' Betrag is the gross amount. Such a record is treated as EUR even when WHRG named
                ' another currency, although the controls' visibility was already set from WHRG.
                If Daten_Array.Length = 5 Then
                    txtwWertAktuell.Tag = CDbl(Daten_Array(0))
                    txtdAb.Tag = CDate(Daten_Array(1))
                    txtpZinssatz.Tag = CDbl(Daten_Array(2))
                    numiMonate.Tag = CInt(Daten_Array(3))
                    txtwZENettoWHRG.Tag = CDbl(Daten_Array(4))
                    txtwZEBruttoWHRG.Tag = .Betrag
                    Waehrung = "EUR"
                    jnW = False
                End If
                ' A 13-field string adds currency, start rate, EUR at start, end rate, EUR at end,
                ' gross in currency, net in EUR and exchange gain. A string with any other count
                ' loads only Bis.
                If Daten_Array.Length = 13 Then
                    txtwWertAktuell.Tag = CDbl(Daten_Array(0))
                    txtdAb.Tag = CDate(Daten_Array(1))
                    txtpZinssatz.Tag = CDbl(Daten_Array(2))
                    numiMonate.Tag = CInt(Daten_Array(3))
                    txtwZENettoWHRG.Tag = CDbl(Daten_Array(4))
                    Waehrung = Daten_Array(5).ToString.ToUpper.Trim
                    Txt4WKursAnlage.Tag = CDbl(Daten_Array(6))
                    lblwBetragEUROAnlage.Tag = CDbl(Daten_Array(7))
                    txt4WKursLfztEnde.Tag = CDbl(Daten_Array(8))
                    lblwBetragEURO.Tag = CDbl(Daten_Array(9))
                    txtwZEBruttoWHRG.Tag = CDbl(Daten_Array(10))
                    TxtpQuellensteuer.Tag = .Quellensteuersatz


                    If Waehrung = "EUR" Then
                        jnW = False
                    Else : jnW = True
                    End If
                    ' For a foreign currency Betrag holds the EUR gross and field 10 the currency
                    ' gross. For EUR, Betrag itself is the currency gross.
                    If jnW = True Then
                        lblwZEBruttoEUR.Tag = .Betrag
                        lblwZENettoEUR.Tag = CDbl(Daten_Array(11))
                        LblwKursgewinn.Tag = CDbl(Daten_Array(12))
                    Else
                        txtwZEBruttoWHRG.Tag = .Betrag
                    End If
                End If
                On Error GoTo 0
            End With
            ' Runs only after every Tag has been filled.
            oForm.TagToSTE()
        End If
        ' Display and delete modes lock the controls, and delete also shows the confirmation
        ' label.
        Select Case AenderArt
            Case eAenderArt.Neu
                Me.Text &= " | Neuanlage"
            Case eAenderArt.Anzeigen
                Me.Text &= " | anzeigen"
                oForm.ControlsSperren(True)
            Case eAenderArt.Loeschen
                Me.lbl_Loeschfrage.Visible = True
                oForm.ControlsSperren(True)
                Me.Text &= " | löschen"
            Case eAenderArt.Aendern
                Me.Text &= " | ändern"
        End Select
        oForm.FormStarten()
    End Sub
    Private Sub Form_Festgeld_HistErf_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Puts focus on the value most likely still missing: the end rate for a foreign currency,
        ' or the gross interest for EUR.
        If Waehrung <> "EUR" AndAlso txt4WKursLfztEnde.Text = "" Then txt4WKursLfztEnde.Focus()
        If Waehrung = "EUR" AndAlso txtwZEBruttoWHRG.Text = "" Then txtwZEBruttoWHRG.Focus()
    End Sub
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' Recalculates the EUR values from the current texts before STEtoTag, because a Validated
        ' event may not have fired for the last field edited. Both EUR amounts must be done before
        ' KursgewinnRechnen, which reads their label texts.
        If Waehrung <> "EUR" Then
            AnlageEurBerechnen()
            LaufzeitEndeEurBerechnen()
            KursgewinnRechnen()
            ZE_BruttoEUR_berechnen()
            ZE_NettoEUR_berechnen()
        End If
        oForm.STEtoTag()
        ' Deleting skips validation but still goes through Daten_Speichern.
        If AenderArt <> eAenderArt.Loeschen Then
            If Not Validierung() Then Exit Sub
        End If
        Daten_Speichern()
        ' If saving failed, the dialog stays open with the user's input intact.
        If Not SpeichernOK Then Exit Sub
        Me.result = Me.AenderArt
        Me.Hide()
    End Sub
    Private Function Validierung() As Boolean
        Dim Ergebnis As Boolean
        Dim Ergebnis1 As Boolean = False
        Dim oVali As New Validierung1
        With oVali
            ' The Do loop only serves as a block that Exit Do can leave. Checking stops at the
            ' first Pruefe_ call that returns a non-empty string, and Ergebnis1 becomes True only
            ' when every check has passed.
            Do
                Ergebnis = (.Pruefe_Betrag(txtwWertAktuell, True, 2, 0, 0) <> "")
                If Ergebnis Then Exit Do
                Ergebnis = (.Pruefe_Datum(txtdAb, True, System.DateTime.MinValue, System.DateTime.MaxValue) <> "")
                If Ergebnis Then Exit Do
                ' The end date must be at least one day after the start date held in txtdAb.Tag.
                Ergebnis = (.Pruefe_Datum(txtdBis, True, CDate(txtdAb.Tag).AddDays(1), System.DateTime.MaxValue) <> "")
                If Ergebnis Then Exit Do
                Ergebnis = (.Pruefe_DoubleZahl(txtpZinssatz, True, 1, 0, 0) <> "")
                If Ergebnis Then Exit Do
                Ergebnis = (.Pruefe_Betrag(txtwZEBruttoWHRG, True, 1, 0, 0) <> "")
                If Ergebnis Then Exit Do
                Ergebnis = (.Pruefe_Betrag(txtwZENettoWHRG, True, 1, 0, CDbl(txtwZEBruttoWHRG.Tag)) <> "")
                If Ergebnis Then Exit Do
                ' Withholding tax is the only optional field here.
                Ergebnis = (.Pruefe_DoubleZahl(TxtpQuellensteuer, False, 1, 0, 0) <> "")
                If Ergebnis Then Exit Do
                ' The rate and EUR fields are required only for a foreign currency.
                If jnW = True Then
                    Ergebnis = (.Pruefe_DoubleZahl(Txt4WKursAnlage, True, 2, 0, 0) <> "")
                    If Ergebnis Then Exit Do
                    Ergebnis = (.Pruefe_DoubleZahl(txt4WKursLfztEnde, True, 2, 0, 0) <> "")
                    If Ergebnis Then Exit Do
                    Ergebnis = (.Pruefe_Betrag(lblwBetragEURO, True, 2, 0, 0) <> "")
                    If Ergebnis Then Exit Do
                    Ergebnis = (.Pruefe_Betrag(lblwBetragEUROAnlage, True, 2, 0, 0) <> "")
                    If Ergebnis Then Exit Do
                    Ergebnis = (.Pruefe_Betrag(lblwZEBruttoEUR, True, 2, 0, 0) <> "")
                    If Ergebnis Then Exit Do
                    Ergebnis = (.Pruefe_Betrag(lblwZENettoEUR, True, 2, 0, 0) <> "")
                    If Ergebnis Then Exit Do
                End If

                Ergebnis1 = True
                Exit Do
            Loop

        End With
        Return Ergebnis1
    End Function
    Private Sub Daten_Speichern()
        SpeichernOK = False
        Try


            With Me.oEA
                ' Only a new record gets a fresh ID and links to the contract and the current
                ' customer.
                If Me.AenderArt = eAenderArt.Neu Then
                    .ID_EA = System.Guid.NewGuid
                    .ID_Vertrag = ID_Vertrag
                    .idKunde = M_Prog.IDKunde

                End If
                ' A single payment falls due on the end date: Faellig, Ab and Bis all take
                ' txtdBis.Tag.
                If Me.AenderArt = eAenderArt.Neu Or AenderArt = eAenderArt.Aendern Then
                    .EinAus = True
                    .Aenderart_EA = AenderArt
                    .Intervallallmon = 1
                    .Faellig = CDate(txtdBis.Tag)
                    .Ab = CDate(txtdBis.Tag)
                    .Bis = .Ab
                    .Variabel = False
                    .ArtBerechnung = 0
                    If jnW = False Then
                        .Betrag = CDbl(txtwZEBruttoWHRG.Tag)
                    Else
                        .Betrag = CDbl(lblwZEBruttoEUR.Tag)
                    End If
                    .Zahlungsart = 2
                    .lfdNr = 10
                    .KontoNr = ID_Vertrag
                End If
                ' The fields below are set in every mode, delete included.
                .ZAST = True
                .thesaurierend = False
                .Bezeichnung = "Zinsertrag Festgeld"
                .bKat = 3
                .Quellensteuersatz = CDbl(TxtpQuellensteuer.Tag)
                ' A foreign bank gives Art 3. A domestic bank gives 4 when a withholding rate
                ' above zero is set, otherwise 1.
                If jnAuslandsbank = False Then
                    If .Quellensteuersatz > 0 Then
                        .Art = 4
                    Else : .Art = 1
                    End If
                Else : .Art = 3
                End If
                .Dialogseite = 3
                ' Builds the 13-field layout in the same order the constructor reads it back. A
                ' negative start rate, end rate or net EUR value is stored as "0". Numbers are
                ' formatted and parsed again using the current regional settings.
                .sonstiges = FormatNumber(txtwWertAktuell.Tag, -1) & "|" & CDate(txtdAb.Tag).ToShortDateString & "|" & txtpZinssatz.Tag.ToString & "|" & numiMonate.Value.ToString & "|" & FormatNumber(txtwZENettoWHRG.Tag, -1) & "|" & Waehrung & "|" & IIf(Txt4WKursAnlage.Tag < 0, "0", Txt4WKursAnlage.Tag.ToString) & "|" & lblwBetragEUROAnlage.Tag.ToString & "|" & IIf(txt4WKursLfztEnde.Tag < 0, "0", txt4WKursLfztEnde.Tag.ToString) & "|" & lblwBetragEURO.Tag.ToString & "|" & txtwZEBruttoWHRG.Tag.ToString & "|" & IIf(lblwZENettoEUR.Tag < 0, "0", lblwZENettoEUR.Tag.ToString) & "|" & LblwKursgewinn.Tag.ToString

                ' An overlong string is reported and SpeichernOK stays False, so the record keeps
                ' the fields already assigned but the dialog remains open.
                If .sonstiges.Length > 100 Then Class_Fehler.Fehler("Speicherstring zu lang > 100") : Exit Sub
                .jahrBetrag = .JahrBetrag_setzen()
                ' In delete mode the mode flag is set only here, after the common fields.
                If AenderArt = eAenderArt.Loeschen Then Me.oEA.Aenderart_EA = AenderArt
                SpeichernOK = True
            End With
        Catch ex As Exception
            ' Any exception leaves SpeichernOK False, so OK does not close the form.
            Class_Fehler.Fehler(ex, "Form_TG_Ertraege > Daten_Speichern")
        End Try
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Me.result = eAenderArt.Abbruch
        Me.Hide()
    End Sub
    ''' <summary>
    ''' The caller reads this after the form hides: the mode on success, Abbruch otherwise.
    ''' </summary>
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return Me.result
        End Get
    End Property

    ''' <summary>
    ''' A changed deposit value affects the start EUR amount, the end EUR amount and the gain.
    ''' </summary>
    Private Sub txtwWertAktuell_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwWertAktuell.Validated
        If Waehrung <> "EUR" Then
            AnlageEurBerechnen()
            LaufzeitEndeEurBerechnen()
            KursgewinnRechnen()
        End If
    End Sub

    Private Sub txt4WKursAktuell_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt4WKursLfztEnde.Validated
        If Waehrung <> "EUR" Then

            LaufzeitEndeEurBerechnen()
            KursgewinnRechnen()
        End If
    End Sub
    ''' <summary>
    ''' Converts the currency value, taken from the label that mirrors txtwWertAktuell, at the end
    ''' rate. When an input is not numeric only the text is cleared, and the Tag keeps its previous
    ''' value.
    ''' </summary>
    Private Sub LaufzeitEndeEurBerechnen()
        Try
            If IsNumeric(lblwAktuellWHRG.Text) AndAlso IsNumeric(txt4WKursLfztEnde.Text) Then
                lblwBetragEURO.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(lblwAktuellWHRG.Text), CDbl(txt4WKursLfztEnde.Text))
                lblwBetragEURO.Text = FormatNumber(lblwBetragEURO.Tag, -1)
            Else
                lblwBetragEURO.Text = ""
            End If
        Catch ex As Exception
            lblwBetragEURO.Text = ""
        End Try
    End Sub
    Private Sub Txt4WKursAnlage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt4WKursAnlage.Validated
        If Waehrung <> "EUR" Then
            AnlageEurBerechnen()
            KursgewinnRechnen()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as LaufzeitEndeEurBerechnen, but converts at the start rate and writes to the
    ''' start EUR label.
    ''' </summary>
    Private Sub AnlageEurBerechnen()
        Try
            If IsNumeric(txtwWertAktuell.Text) AndAlso IsNumeric(Txt4WKursAnlage.Text) Then
                lblwBetragEUROAnlage.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwWertAktuell.Text), CDbl(Txt4WKursAnlage.Text))
                lblwBetragEUROAnlage.Text = FormatNumber(lblwBetragEUROAnlage.Tag, -1)
            Else
                lblwBetragEUROAnlage.Text = ""
            End If
        Catch ex As Exception
            lblwBetragEUROAnlage.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' The gain is end EUR minus start EUR, parsed back from the formatted label texts. For
    ''' example, 10,500 − 10,000 = 500 is shown in black, while a negative result turns red.
    ''' </summary>
    Private Sub KursgewinnRechnen()
        If IsNumeric(lblwBetragEUROAnlage.Text) AndAlso IsNumeric(lblwBetragEURO.Text) Then
            LblwKursgewinn.Tag = CDbl(lblwBetragEURO.Text) - CDbl(lblwBetragEUROAnlage.Text)
            LblwKursgewinn.Text = FormatNumber(LblwKursgewinn.Tag, -1)
            If LblwKursgewinn.Tag < 0 Then
                LblwKursgewinn.ForeColor = Color.Red
            Else : LblwKursgewinn.ForeColor = Color.Black
            End If
        Else : LblwKursgewinn.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the currency label, which the end-amount conversion reads, equal to the typed deposit
    ''' value.
    ''' </summary>
    Private Sub txtwWertAktuell_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwWertAktuell.TextChanged
        lblwAktuellWHRG.Text = txtwWertAktuell.Text
    End Sub

    ''' <summary>
    ''' End date = start date plus the month count. AddMonths keeps the day of the month but clamps
    ''' it to the last day of a shorter month.
    ''' </summary>
    Private Sub numiMonate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numiMonate.ValueChanged
        If IsDate(txtdAb.Text) Then
            txtdBis.Text = CDate(txtdAb.Text).AddMonths(Convert.ToInt32(numiMonate.Value)).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Fills the gross interest from value, rate and both dates. If any of them is missing, a
    ''' message is shown but the EUR conversion below still runs on whatever gross text is present.
    ''' </summary>
    Private Sub But_Berechnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Berechnen.Click
        Try
            If IsNumeric(txtwWertAktuell.Text) And IsNumeric(txtpZinssatz.Text) And IsDate(txtdAb.Text) And IsDate(txtdBis.Text) Then
                txtwZEBruttoWHRG.Text = FormatNumber(Class_KfmRechnen.Zins(0, CDbl(txtwWertAktuell.Text), CDbl(txtpZinssatz.Text), CDate(txtdAb.Text), CDate(txtdBis.Text)), -1)
            Else : MessageBox.Show("Nicht alle Daten erfasst.", "Zins berechnen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            If Waehrung <> "EUR" Then
                If IsNumeric(txt4WKursLfztEnde.Text) And IsNumeric(txtwZEBruttoWHRG.Text) Then
                    lblwZEBruttoEUR.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwZEBruttoWHRG.Text), CDbl(txt4WKursLfztEnde.Text))
                    lblwZEBruttoEUR.Text = FormatNumber(lblwZEBruttoEUR.Tag, -1)
                Else
                    lblwZEBruttoEUR.Text = ""
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the texts. On a foreign-currency OK, the EUR net Tag is recomputed from
    ''' txtwZENettoWHRG before saving.
    ''' </summary>
    Private Sub but_NettoWieBrutto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_NettoWieBrutto.Click
        txtwZENettoWHRG.Text = txtwZEBruttoWHRG.Text
        lblwZENettoEUR.Text = lblwZEBruttoEUR.Text
    End Sub

    Private Sub txtwErtrag_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwZEBruttoWHRG.Validated
        ZE_BruttoEUR_berechnen()
    End Sub
    ''' <summary>
    ''' Converts the currency gross at the end rate, and does nothing for EUR.
    ''' </summary>
    Private Sub ZE_BruttoEUR_berechnen()
        If Waehrung <> "EUR" Then
            If IsNumeric(txt4WKursLfztEnde.Text) And IsNumeric(txtwZEBruttoWHRG.Text) Then
                lblwZEBruttoEUR.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwZEBruttoWHRG.Text), CDbl(txt4WKursLfztEnde.Text))
                lblwZEBruttoEUR.Text = FormatNumber(lblwZEBruttoEUR.Tag, -1)
            Else
                lblwZEBruttoEUR.Text = ""
            End If
        End If
    End Sub
    Private Sub txtwErtragNetto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwZENettoWHRG.Validated
        ZE_NettoEUR_berechnen()
    End Sub
    ''' <summary>
    ''' Same as ZE_BruttoEUR_berechnen, but for the net interest. Its result feeds field 11 of the
    ''' stored string.
    ''' </summary>
    Private Sub ZE_NettoEUR_berechnen()
        If Waehrung <> "EUR" Then
            If IsNumeric(txt4WKursLfztEnde.Text) And IsNumeric(txtwZENettoWHRG.Text) Then
                lblwZENettoEUR.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwZENettoWHRG.Text), CDbl(txt4WKursLfztEnde.Text))
                lblwZENettoEUR.Text = FormatNumber(lblwZENettoEUR.Tag, -1)
            Else
                lblwZENettoEUR.Text = ""
            End If


        End If
    End Sub
End Class
