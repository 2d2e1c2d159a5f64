''' <summary>
''' A modal dialog for creating, editing, showing or deleting one recurring income or expense entry
''' that is stored as a contract. AufrufNeu starts a new entry and Aufruf opens an existing one.
''' Both set the mode, apply input limits, fill the lists, call DatenLesen, which puts the loaded
''' values into control Tags, and then call ShowDialog. On OK, Ende validates the Tags,
''' DatenFromFormToObj copies them into the c_V_EA object, and Projektdaten_Speichern saves them
''' according to AenderArt. The flags Start, jnKatEinlesen and jnBezEinlesen make the change
''' handlers return early while lists are being refilled or the form is being set up.
''' </summary>
Public Class Form_gesetzlAE
    'Neue Einnahme/Ausgabe Laufend
    Private AenderArt As eAenderArt
    ''' <summary>
    ''' Starts as Abbruch and changes only in Ende after a save without errors, so any other way of
    ''' closing reports a cancel through GetResult.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds the contract, income/expense, partner and four date objects. Ende sets it to Nothing
    ''' only after a successful save, just before Close.
    ''' </summary>
    Private oVEA As New c_V_EA
    ''' <summary>
    ''' For a new entry this is read back from oVEA after Projektdaten_Laden. The documents tab will
    ''' not open while it is Guid.Empty.
    ''' </summary>
    Public ID_Vertrag As Guid
    Private ID_VermVerb As Guid
    Private ID_Vertragsdetails As Guid
    Private form_Info As Form
    ''' <summary>
    ''' A 1-based tab number. Aufruf selects tab DialogSeite - 1.
    ''' </summary>
    Private DialogSeite As Byte
    Private Absender As eAbsender
    ''' <summary>
    ''' Stays True until the Aufruf methods have finished setup, so the selection and check handlers
    ''' do not reload lists while defaults and loaded values are applied.
    ''' </summary>
    Private Start As Boolean = True
    Private GuidKonto As Guid
    Private oLiKat As New cListenKategorie
    ''' <summary>
    ''' Set only while Kategorien_einlesen refills the category combo, so its SelectedIndexChanged
    ''' handler does nothing during the refill.
    ''' </summary>
    Private jnKatEinlesen As Boolean = False
    ''' <summary>
    ''' Set while the description list is refilled and while DatenLesen applies loaded values, so
    ''' EABezeichnung_geaendert cannot overwrite them.
    ''' </summary>
    Private jnBezEinlesen As Boolean = False
    ''' <summary>
    ''' Set by DatenFromFormToObj when an exception occurs. Ende then stops, leaving the form open
    ''' and Result unchanged.
    ''' </summary>
    Private jnDatenFehler As Boolean = False
    ''' <summary>
    ''' Taken from the caller, from the loaded contract's VArt, or from Text2 of the chosen
    ''' description item. It is written back into oVertrag.VArt.
    ''' </summary>
    Private VNr As Long
    Private FDoc As Form_Dokumente
    Private FInfo As Form

    Private AufrufNr As Long

    Public Sub New()

        InitializeComponent()
        oForm.FormStarten()

        SetGradientToLabel(lbl_Uebs, Color.FromArgb(255, 245, 245, 245), Color.FromArgb(255, 213, 213, 213), 90)
        lbl_Uebs.Text = ""

        ' The category list is loaded from the database once per form instance.
        ' Kategorien_einlesen and Bezeichnungen_einlesen both fill their combos from this list.
        oLiKat.FuellenAusDB()

        oForm.ForSmallScreens(True)
    End Sub
    ''' <summary>
    ''' Opens the dialog for a new entry. Absender chooses the Einnahme or Ausgabe button, and
    ''' Kategorie and Art preselect the combos by their text. The call returns only after the dialog
    ''' closes.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String, ByVal VNr_ As Long)
        Text += " | Neuanlage"

        AenderArt = eAenderArt.Neu
        Absender = Absender_
        VNr = VNr_

        ' The limits and lists must be in place before DatenLesen. In Neu mode DatenLesen only
        ' obtains the new ID_Vertrag.
        StartValidierung()
        oForm.FormStarten()
        ListenLaden()
        DatenLesen()

        If AenderArt = eAenderArt.Neu Then
            If Absender = eAbsender.Vertrag Then
                DialogSeite = 1
            Else
                DialogSeite = 1
            End If
        Else
            If Absender = eAbsender.Vertrag Then TabControl1.SelectedIndex = 0
            If Absender = eAbsender.Einnahme Or Absender = eAbsender.Ausgabe Then TabControl1.SelectedIndex = 0
        End If

        ' Start is still True here, so RaB_Ausgabe_CheckedChanged returns early and the lists are
        ' loaded explicitly below.
        If Absender = eAbsender.Einnahme Then RaB_Einnahme.Checked = True
        If Absender = eAbsender.Ausgabe Then RaB_Ausgabe.Checked = True

        ' The order matters: categories must be filled before comiKategorie.Text is set, because
        ' Bezeichnungen_einlesen picks its list by comiKategorie.Text.
        Kategorien_einlesen()
        comiKategorie.Text = Kategorie

        Bezeichnungen_einlesen()
        comiBezeichnung.Text = Art

        ' Called directly because the comiBezeichnung handler returns while Start is True. It
        ' fills txtsBezeichnung and VNr from the preselected item.
        EABezeichnung_geaendert()

        comiIntervallAllMon.Text = "monatlich"
        ' The default due date is 1 January of the current year. According to the info text, only
        ' the day and month are used.
        dtp_Faellig.Value = DateSerial(Today.Year, 1, 1)
        but_loeschen.Visible = False

        ' Cleared just before ShowDialog so that changes made by the user reach the handlers.
        Start = False

        ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens an existing contract by its ID in the mode AenderArt_, starting on the tab
    ''' DialogSeite_.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite_ As Byte, ByVal Absender_ As eAbsender)

        ID_Vertrag = ID_
        AenderArt = AenderArt_
        DialogSeite = DialogSeite_
        Absender = Absender_
        oForm.FormStarten()

        StartValidierung()
        ListenLaden()
        DatenLesen()

        If AenderArt = eAenderArt.Aendern Then Text += " | ändern"
        If AenderArt = eAenderArt.Anzeigen Then Text += " | anzeigen"
        If AenderArt = eAenderArt.AnzeigenAendern Then Text += " | anzeigen"
        If AenderArt = eAenderArt.Loeschen Then Text += " | LÖSCHEN"

        ' txtsBezeichnung was filled by DatenLesen, so the heading shows the loaded description.
        lbl_Uebs.Text = " " & txtsBezeichnung.Text

        ' In delete mode the controls are locked and only the confirmation label is shown, so OK
        ' goes straight to deleting. Ende skips validation for Loeschen.
        If AenderArt = eAenderArt.Loeschen Then
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
            ActiveControl = but_Abbrechen
        End If

        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
        End If
        ' Shown exactly like Anzeigen and then switched to Anzeigen, so all later code sees only
        ' that mode.
        If AenderArt = eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
            AenderArt = eAenderArt.Anzeigen
        End If

        If AenderArt = eAenderArt.Aendern Then
            ' Frage: Was soll laufend sein 
        End If

        ' For example, DialogSeite 2 selects the second tab (index 1).
        TabControl1.SelectedIndex = DialogSeite - 1
        Start = False
        ShowDialog()
    End Sub

    Private Sub StartValidierung()
        comiBezeichnung.MaxLength = 50
        comiKategorie.MaxLength = 50
        txtwBetrag.MaxLength = 15
        comiIntervallAllMon.MaxLength = 50
        ' The due-date picker accepts dates from 1800 to 2200 only, and it has no checkbox, so it
        ' always holds a value.
        dtp_Faellig.MinDate = #1/1/1800#
        dtp_Faellig.MaxDate = #1/1/2200#
        dtp_Faellig.ShowCheckBox = False
        txtdAb.MaxLength = 11
        txtdBis.MaxLength = 11
        txt_Vertragsnummer.MaxLength = 50

    End Sub
    ''' <summary>
    ''' Fills the interval, payment type, account and owner combos. This runs before DatenLesen so
    ''' the combos already hold their lists when the loaded values are applied.
    ''' </summary>
    Private Sub ListenLaden()
        ' Listenfüllung laden
        Dim oL As New cListen
        oL.FuellenAusDB()
        oL.ComboFuellen_Listen(Me.comiIntervallAllMon, "Intervall", False)
        oL.ComboFuellen_Listen(Me.comiZahlungsart, "Zahlungsart", False)
        oL = Nothing

        Service.ComboFuellen_KontoNr(ComiKontoNr, True)
        Service.ComboFuellen_Personen(comiVertragseigner, False, False)

    End Sub

    '*** Projektdaten laden
    Private Sub DatenLesen()
        Dim oErr As Exception

        ' Loads the objects for this mode and ID. In Neu mode the new ID is taken from oVEA on the
        ' next line.
        oVEA.Projektdaten_Laden(AenderArt, ID_Vertrag)

        If AenderArt = eAenderArt.Neu Then ID_Vertrag = oVEA.ID_Vertrag

        If AenderArt = eAenderArt.Neu Then
            ' Lesen nicht notwendig

        Else
            Try

                ' Formular belegen
                ' V E R T R A G
                With oVEA.oVertrag
                    ' Values go into each control's Tag, not its Text. oForm.TagToSTE further down
                    ' applies them all in one step.
                    txt_Vertragsnummer.Tag = .Vertragsnummer
                    txt_Memo.Tag = .Memo
                    comiVertragseigner.Tag = .Vertragseigner
                    VNr = .VArt
                End With

                With oVEA.oEinAus

                    If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde

                    txtwBetrag.Tag = .Betrag
                    ' The monthly amount is the yearly amount divided by 12 and rounded to 2
                    ' places. For example, a jahrBetrag of 1000 gives 83.33.
                    lblwmonBetrag.Tag = Class_KfmRechnen.KfmRunden(.jahrBetrag / 12, 2)
                    comiIntervallAllMon.Tag = .Intervallallmon
                    dtp_Faellig.Tag = .Faellig
                    txtdAb.Tag = .Ab
                    txtdBis.Tag = .Bis
                    ComiKontoNr.Tag = .KontoNr
                    comiZahlungsart.Tag = .Zahlungsart

                    If .EinAus = True Then
                        RaB_Einnahme.Checked = True
                    Else
                        RaB_Ausgabe.Checked = True
                    End If
                    ' The category list has to match the loaded income/expense flag, and the
                    ' category has to be applied through TagToSTE_Comi before
                    ' Bezeichnungen_einlesen, which reads comiKategorie.Text.
                    Kategorien_einlesen()
                    comiKategorie.Tag = .bKat
                    Class_Fenster.TagToSTE_Comi(comiKategorie)
                    Bezeichnungen_einlesen()
                    comiBezeichnung.Tag = .Art

                    txtsBezeichnung.Tag = .Bezeichnung

                End With

                With oVEA.oVP
                    ' The partner name is cut to 30 characters for the label.
                    lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(.Firma1, 30)
                End With

                ' Without this flag, the selection change caused by TagToSTE would run
                ' EABezeichnung_geaendert and replace the loaded description and VNr.
                jnBezEinlesen = True
                oForm.TagToSTE()
                jnBezEinlesen = False

            Catch oErr
                ' Errors are reported and the dialog still opens with whatever was applied before
                ' the failure.
                Class_Fehler.Fehler(oErr, "Form gesetzlAnsprVerpfl, DatenLesen")
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Changing the Einnahme/Ausgabe choice reloads the category list and then the description list
    ''' for the new category.
    ''' </summary>
    Private Sub RaB_Ausgabe_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaB_Ausgabe.CheckedChanged

        If Start Then
            Exit Sub
        Else
            ' Listen mit Ausgabe/Einnahmen laden
            Kategorien_einlesen()
            Bezeichnungen_einlesen()
        End If

    End Sub
    ''' <summary>
    ''' Fills the category combo from the "Ausgaben" or "Einnahmen" list, keeping only items whose
    ''' byt_Dialog is below 99. It also colours the type label to match.
    ''' </summary>
    Private Sub Kategorien_einlesen()
        jnKatEinlesen = True
        If RaB_Ausgabe.Checked Then
            lbl_EA.Text = " Ausgabe"
            lbl_EA.BackColor = Color.MistyRose
            oLiKat.ComboFuellen_Listen(comiKategorie, "Ausgaben", "byt_Dialog < 99 ", False)
        Else
            lbl_EA.Text = " Einnahme"
            lbl_EA.BackColor = Color.Honeydew
            oLiKat.ComboFuellen_Listen(comiKategorie, "Einnahmen", "byt_Dialog < 99 ", False)
        End If
        jnKatEinlesen = False
    End Sub
    Private Sub com_Kategorie_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiKategorie.SelectedIndexChanged
        ' HINWEIS: Hier geht die Steuerung erst durch, wenn die Kategorien richtig gefüllt sind.
        ' ... behebt gleichzeitig einen Fehler in der Kategoriefüllung

        If jnKatEinlesen Then Exit Sub

        ' Errors while refilling are ignored, and the description list is left as it is.
        On Error Resume Next
        If Start = True Then Exit Sub

        Bezeichnungen_einlesen()
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' The description list is chosen by the current category text and filtered to byt_Dialog = 6,
    ''' the same dialog number that DatenFromFormToObj writes into the contract. Errors are ignored.
    ''' </summary>
    Private Sub Bezeichnungen_einlesen()
        jnBezEinlesen = True

        On Error Resume Next
        oLiKat.ComboFuellen_Listen(comiBezeichnung, comiKategorie.Text, " byt_Dialog = 6 ", False)
        On Error GoTo 0

        jnBezEinlesen = False
    End Sub
    Private Sub comiBezeichnung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiBezeichnung.SelectedIndexChanged
        If jnBezEinlesen Then Exit Sub
        If Start = True Then Exit Sub

        EABezeichnung_geaendert()
    End Sub
    ''' <summary>
    ''' If the selected value ends in "98" or "99", the free description is cleared so it can be
    ''' typed in. Otherwise it copies the displayed text. For example, value "1207" copies the text
    ''' and "1298" clears it. A numeric Text2 of the selected item becomes VNr.
    ''' </summary>
    Private Sub EABezeichnung_geaendert()
        Dim oErr As Exception

        Try
            If Microsoft.VisualBasic.Right(comiBezeichnung.SelectedValue, 2) = "98" Or Microsoft.VisualBasic.Right(comiBezeichnung.SelectedValue, 2) = "99" Then
                txtsBezeichnung.Text = ""
            Else
                txtsBezeichnung.Text = comiBezeichnung.Text
            End If

            ' Die Nr. des Vertrags wird in Text2 gespeichert und
            ' vorgelesen.
            Dim sText2 As cSSI = comiBezeichnung.SelectedItem
            If IsNumeric(sText2.Text2) Then
                VNr = sText2.Text2
            End If


        Catch oErr
            ' Also reached when there is no selected item to read Text2 from. The error is
            ' reported and VNr keeps its previous value.
            Class_Fehler.Fehler(oErr)
        End Try
    End Sub
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The mode is switched to Loeschen before asking, so that Ende skips validation and saves
        ' as a delete. If the answer is No, the previous mode is restored.
        Dim AltArt As eAenderArt = AenderArt
        AenderArt = eAenderArt.Loeschen
        Dim Result1 As Windows.Forms.DialogResult = MessageBox.Show("Wirklich alle Daten dieser Einnahme / Ausgabe unwiderrufbar löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If Result1 = DialogResult.Yes Then
            but_OK_Click(sender, e)
        Else
            AenderArt = AltArt
        End If
    End Sub

#Region "Betrag rechnen"
    '*** Monatlichen Betrag aus Betrag und Intervall errechnen
    Private Sub txt_Betrag_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwBetrag.Validating
        BetragMonatlichRechnen()
    End Sub
    Private Sub com_IntervallAllMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiIntervallAllMon.SelectedIndexChanged
        BetragMonatlichRechnen()
    End Sub
    ''' <summary>
    ''' Shows the monthly equivalent of the amount for the chosen interval. With an amount of 100,
    ''' interval number 3 gives 33.33, 13 gives 400.00, and 0 blanks the field. If the amount cannot
    ''' be converted, the hint label is hidden and the old text stays.
    ''' </summary>
    Private Sub BetragMonatlichRechnen()
        Dim wBetrag As Decimal
        Dim Intervall As Byte
        Dim oErr As Exception

        Try
            wBetrag = CDec(txtwBetrag.Text)
            Intervall = GetIntervallNr(comiIntervallAllMon.Text)

            Select Case Intervall
                Case 13
                    lblwmonBetrag.Text = Format(Math.Round(wBetrag * 4, 2), "fixed")
                    lbl_mB.Visible = True

                Case 0
                    lblwmonBetrag.Text = ""
                    lbl_mB.Visible = False
                Case Else
                    lblwmonBetrag.Text = Format(Math.Round(wBetrag / Intervall, 2), "fixed")
                    lbl_mB.Visible = True

            End Select

        Catch oErr
            lbl_mB.Visible = False

        End Try

    End Sub
    ''' <summary>
    ''' Returns the last day of the quarter containing d. DateSerial with day 0 gives the last day
    ''' of the previous month, so any day in February maps to month 3 and then to 31 March of the
    ''' same year.
    ''' </summary>
    Private Function Quartalsletzter(ByVal d As Date) As Date
        Dim d1 As Date
        Dim d2 As Integer

        d1 = DateSerial(d.Year, d.Month + 1, 0)

        Select Case d1.Month

            Case 1 To 3
                d2 = 3
            Case 4 To 6
                d2 = 6
            Case 7 To 9
                d2 = 9
            Case 10 To 12
                d2 = 12
        End Select

        Quartalsletzter = DateSerial(d1.Year, d2 + 1, 0)

    End Function
#End Region

#Region "Ende"
    '*** Abbrechen
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Close()
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub
    ''' <summary>
    ''' STEtoTag has to run before Validierung because the checks and the later transfer read the
    ''' Tags. Result is set only after the save succeeded.
    ''' </summary>
    Private Sub Ende()

        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Schreiben in Datenbank
        DatenSpeichernInDB()

        Me.Cursor = Cursors.Default
        ' After a transfer error the form stays open and Result remains unchanged.
        If jnDatenFehler Then Exit Sub

        Result = AenderArt

        oVEA.oVertrag = Nothing
        oVEA.oVP = Nothing
        oVEA.oEinAus = Nothing
        oVEA = Nothing

        Close()
    End Sub
    ''' <summary>
    ''' The flag is reset on each attempt. A delete skips the transfer and passes only the mode to
    ''' Projektdaten_Speichern.
    ''' </summary>
    Private Sub DatenSpeichernInDB()

        jnDatenFehler = False
        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
            If jnDatenFehler Then Exit Sub
        End If

        oVEA.Projektdaten_Speichern(AenderArt)

    End Sub
    ''' <summary>
    ''' Returns False at the first failed check. The checks run in tab order, and Retval becomes
    ''' True only after all of them pass.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim oVal As Validierung1
        Dim Retval As Boolean = False
        oVal = New Validierung1
        oVal.TabCon = TabControl1

        oVal.TabPageNr = 0
        If oVal.Pruefe_comi(comiKategorie, True) <> "" Then Exit Function
        If oVal.Pruefe_comi(comiBezeichnung, True) <> "" Then Exit Function
        If oVal.Pruefe_Text(txtsBezeichnung, txtsBezeichnung.Visible, 2, 50) <> "" Then Exit Function
        If oVal.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then Exit Function

        ' A zero amount only triggers a question. Answering Yes returns to the amount field
        ' without saving, while No keeps checking and allows the entry to be saved with zero.
        If txtwBetrag.Tag = 0 Then
            TabControl1.SelectedIndex = 0
            Dim Result As Windows.Forms.DialogResult = MessageBox.Show("Wenn Sie keinen Betrag erfassen, erscheint diese Ausgabe/Einnahme nicht mehr unter 'Einnahmen/Ausgaben'." & vbCrLf _
                        & "Sie können den Vertrag nur noch über die Auswahl 'Verträge' aufrufen." & vbCrLf & vbCrLf _
                        & "Möchten Sie den Betrag jetzt abändern?", "Hinweis", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Result = DialogResult.Yes Then
                txtwBetrag.Focus()
                Exit Function
            End If

        End If

        If oVal.Pruefe_comi(comiIntervallAllMon, True) <> "" Then Exit Function
        If oVal.Pruefe_Betrag(lblwmonBetrag, True, 1, 0, 0) <> "" Then Exit Function

        If oVal.Pruefe_Datum(txtdAb, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        If oVal.Pruefe_Datum(txtdBis, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        ' Date.MinValue stands for an empty date, so the order of the two dates is compared only
        ' when both are filled.
        If txtdAb.Tag > Date.MinValue And txtdBis.Tag > Date.MinValue Then
            If txtdBis.Tag < txtdAb.Tag Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(txtdBis, 1, "bis", "Datum liegt vor dem AB-Datum")
                Exit Function
            End If
        End If

        If oVal.Pruefe_comi(comiZahlungsart, False) <> "" Then Exit Function
        ' Payment types 2, 3, 4 and 6 require an account. Types 1 and 8, which the message names
        ' as cash payment and salary deduction, must have none.
        If comiZahlungsart.Tag = 2 Or comiZahlungsart.Tag = 3 Or comiZahlungsart.Tag = 4 Or comiZahlungsart.Tag = 6 Then
            If ComiKontoNr.Text = "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(ComiKontoNr, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein Konto wählen.")
                Exit Function
            End If
        End If
        If comiZahlungsart.Tag = 1 Or comiZahlungsart.Tag = 8 Then
            If ComiKontoNr.Text <> "" Then
                TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(ComiKontoNr, 1, "KontoNr", "Bei Barzahlung oder Gehaltsabzug KEINE KontoNr wählen.")
                Exit Function
            End If
        End If

        oVal.TabPageNr = 0
        ' The partner label is required, so clearing the partner with but_VP_loeschen blocks
        ' saving until a new one is chosen.
        If oVal.Pruefe_Text(Me.lbl_Vertragspartner, True, 1, 50) <> "" Then Exit Function
        If oVal.Pruefe_Text(txt_Vertragsnummer, False, 1, 50) <> "" Then Exit Function
        If oVal.Pruefe_Text(txt_Memo, False, 0, 0) <> "" Then Exit Function

        oVal = Nothing
        Retval = True
        Return Retval

    End Function
    ''' <summary>
    ''' Copies the validated Tags into the contract, income/expense and four date objects. The
    ''' category 10, dialog 6 and tab 1 values are fixed.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Dim oErr As Exception

        Try

            ' V E R T R A G
            With oVEA.oVertrag
                .Vertragsbezeichnung = txtsBezeichnung.Tag
                .VKategorie = 10

                .Vertragsnummer = txt_Vertragsnummer.Tag
                .Vertragsbeginn = txtdAb.Tag
                .Vertragsende = txtdBis.Tag
                .Memo = txt_Memo.Text
                .Vertragseigner = comiVertragseigner.Tag
                .Dialog = 6
                .DialogSeite = 1
                .Memo = txt_Memo.Tag
                .Vertragseigner = comiVertragseigner.Tag
                .VArt = VNr
            End With

            With oVEA.oEinAus
                If AenderArt = eAenderArt.Neu Then .idKunde = IDKunde

                .Bezeichnung = txtsBezeichnung.Text
                .Art = comiBezeichnung.Tag
                .ArtBerechnung = 0
                .EinAus = Me.RaB_Einnahme.Checked
                .bKat = comiKategorie.Tag

                .Betrag = CDbl(txtwBetrag.Tag)
                ' A first yearly amount: with a Betrag of 300 and an interval value of 3, this
                ' gives 1200. jahrNetto takes this value.
                .jahrBetrag = .Betrag * 12 / comiIntervallAllMon.Tag
                .jahrNetto = .jahrBetrag
                .Steuerfreibetrag = 0
                .Intervallallmon = comiIntervallAllMon.Tag
                .Faellig = dtp_Faellig.Tag
                .Ab = txtdAb.Tag
                .Bis = txtdBis.Tag
                ' This fails if the tag does not hold a Guid string. The catch then reports it, nothing
                ' is saved and the form stays open.
                .KontoNr = New Guid(ComiKontoNr.Tag.ToString)
                .Zahlungsart = comiZahlungsart.Tag
                .Dialogseite = 1
                .Variabel = False
                .lfdNr = 1

                ' Recomputed by JahrBetrag_setzen after every field is set, which replaces the
                ' value from the line above.
                .jahrBetrag = .JahrBetrag_setzen()
            End With

            ' The four date records always get lfdNr 1 to 4. Only the third carries a date, the
            ' contract end.
            With oVEA.oTermine1
                .Datum = Date.MinValue
                .Betrag = 0
                .sText = ""
                .manuell = False
                .idKunde = IDKunde
                .lfdNr = 1
            End With
            With oVEA.oTermine2
                .Datum = Date.MinValue
                .sText = ""
                .Betrag = 0
                .manuell = False
                .idKunde = IDKunde
                .lfdNr = 2
            End With
            With oVEA.oTermine3
                .Datum = oVEA.oVertrag.Vertragsende
                If .Datum = Date.MinValue Then
                    .sText = ""
                Else
                    ' The end-date text is built from the contract description, its number and the
                    ' partner name, and is cut to 255 characters.
                    .sText = "Ende:  " & oVEA.oVertrag.Vertragsbezeichnung _
                                & " - Nr. " & oVEA.oVertrag.Vertragsnummer _
                                & " - mit " & oVEA.oVP.Firma1
                    .sText = Microsoft.VisualBasic.Left(.sText, 255)
                End If
                .Betrag = 0
                .manuell = False
                .idKunde = IDKunde
                .lfdNr = 3
            End With
            With oVEA.oTermine4
                .Datum = Date.MinValue
                .sText = ""
                .Betrag = 0
                .manuell = False
                .idKunde = IDKunde
                .lfdNr = 4
            End With

        Catch oErr
            ' Tells Ende that nothing must be saved and that the form must stay open.
            jnDatenFehler = True
            Class_Fehler.Fehler(oErr, "Form_gesetzlAnprVerpfl > DatenFromFormToObj")
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Abbruch unless a save succeeded. Otherwise it is the mode that was saved, for example
    ''' Loeschen after a delete.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    '*** Vertragspartner
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        ' Also runs on a click on the partner label. The list opens next to the label and
        ' preselects the current partner. On OK the partner is reloaded from the database by the
        ' chosen ID.
        Dim oVPList As New Form_Vertragspartner_Liste
        Dim x, y As Integer

        oForm.Position(lbl_Vertragspartner, x, y)
        oVPList.StartPosition = FormStartPosition.Manual
        oVPList.SetDesktopLocation(x - 132, y)

        ' The comparison is done on the string forms of the IDs, so the preselection is skipped
        ' for an empty ID.
        If oVEA.oVP.ID.ToString <> Guid.Empty.ToString Then oVPList.ID = oVEA.oVP.ID
        oVPList.Create(False, True, True, True, True, False, False)
        If oVPList.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(oVPList.ResultName, 30)
            oVEA.oVP.ID = oVPList.ID
            oVEA.oVP.DatenLesenAusDB()
        End If
        oVPList.Dispose()
    End Sub

    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click
        ' Details can be opened only for a partner that already has an ID.
        If oVEA.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim objFormVP As New Form_Vertragspartner_Dialog
        objFormVP.Aufruf(oVEA.oVP.ID, eAenderArt.Aendern)
        ' On a change, the label takes the dialog's company text without the 30-character cut used
        ' elsewhere.
        If objFormVP.Result = eAenderArt.Aendern Then
            lbl_Vertragspartner.Text = objFormVP.txt_Firma1.Text
        End If
        objFormVP.Close()
        objFormVP.Dispose()


    End Sub
    Private Sub but_VP_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VP_loeschen.Click
        oVEA.oVP.ID = Guid.Empty
        lbl_Vertragspartner.Text = ""
        lbl_Vertragspartner.Tag = ""
    End Sub
    Private Sub but_InfoFaellig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoFaellig.Click
        oForm.FeldInfo("Info Fälligkeitsdatum", "Tag und Monat wird in Verbindung mit dem 'Intervall'" & vbCrLf _
                       & "zur Berechnung der Fälligkeitstermine verwendet." & vbCrLf _
                       & "Das Jahr ist unbedeutend.", Me.dtp_Faellig)
    End Sub
    Private Sub but_InfoAnVon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoAnVon.Click
        oForm.FeldInfo("Info von/an", "Bei öffentlichen Zahlungen erfassen Sie hier die Behörde, die für Sie der Ansprechpartner ist." & vbCrLf & vbCrLf _
                & "Z.B. das zuständige Finanzamt, Sozialamt, Arbeitsamt etc.", lbl_Vertragspartner)
    End Sub
    ''' <summary>
    ''' Each time the tab is entered, a new documents form for this contract is embedded into it.
    ''' The tab's Leave handler removes and disposes that form again.
    ''' </summary>
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter

        If ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If

        FDoc = New Form_Dokumente(ID_Vertrag)

        With FDoc
            ' TopLevel must be False before a Form can be added as a child control of the tab
            ' page.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With
        ' Activates this dialog again after the embedded form has been shown.
        Activate()
    End Sub
    ''' <summary>
    ''' Errors are ignored here, for example when Enter returned early and FDoc is Nothing.
    ''' </summary>
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch oErr As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the documents tab, the information page is created once on the first entry and kept
    ''' until the dialog closes.
    ''' </summary>
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        If FInfo Is Nothing Then
            Try
                ' The number 200 is passed to Class_InternetInfo.Get_wwwAdresse to pick the page
                ' that is shown.
                AufrufNr = 200
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(AufrufNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Activate()
            Catch oErr As Exception
                Class_Fehler.Fehler(oErr)
            End Try

        End If
    End Sub
    Private Sub But_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Hilfe.Click
        System.Windows.Forms.Help.ShowHelp(Me, HilfePfad, "einausgesetzlich.htm")
    End Sub
End Class
