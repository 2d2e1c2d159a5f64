' Opens and fills the dialog for a life or pension insurance contract, either as a new entry
' through AufrufNEU or for a stored contract through Aufruf. Both entry points fill the combo
' lists first and then call DatenLesen. For a stored contract, DatenLesen copies each value held
' by oLV into a control's Tag, and oForm.TagToSTE then carries the Tags into the visible controls.
' The mode then sets the caption, the locking and the field visibility, and the call blocks in
' ShowDialog. Once the form is shown, the mode can start deletion or dissolution at once, and in
' edit mode a missing pension payment record is created before the form closes.
Partial Public Class Form_Lebensversicherung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Abbruch unless other code changes it, so a dialog closed without action reports a
    ''' cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Friend FormNr As Long = 20
    Private bListenLaden As Boolean = False
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds the contract (oVertrag), the asset data (oVermVerb), the contract partner (oVP) and
    ''' the pension payment (oEinAus_Rente) that all methods here read and write.
    ''' </summary>
    Private oLV As New class_Lebensversicherung

    Public Sub New()

        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()



        ' Runs after InitializeComponent, because the helper works on the controls that call
        ' creates.
        oForm.FormStarten()

        Me.Text = " Lebensversicherung / Rentenversicherung"

        M_Prog.SetGradientToLabel(lbl_Uebs, Drawing.Color.FromArgb(&HFFFAF9F5), Drawing.Color.FromArgb(&HFFC0C0A8), 90)

        StartValidierung()

        oForm.ForSmallScreens(True)

    End Sub

    Friend Sub AufrufNEU(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String)
        Me.Text = Me.Text & " | Neuanlage"
        Absender = Absender_
        AenderArt = M_Prog.eAenderArt.Neu

        ' The lists must be filled before any preset or loaded value is put into the combos.
        Listenladen()

        Service.Vertragseigner_Voreinstellung(comiVertragseigner)

        ' If the given Art cannot be set, the exception is swallowed and the first list entry
        ' chosen in Listenladen remains.
        Try
            comiArt1.Text = Art
        Catch ex As Exception

        End Try

        DatenLesen()

        ' The preset 2 goes through the same Tag-to-control route that DatenLesen uses for loaded
        ' data.
        ComiSicherheit.Tag = 2
        Class_Fenster.TagToSTE_Com(ComiSicherheit)

        ' New contracts get these fixed value pairs written into oVermVerb before the dialog
        ' opens.
        oLV.oVermVerb.bA1 = 58
        oLV.oVermVerb.iA1 = 1102

        oLV.oVermVerb.bA2 = 12
        oLV.oVermVerb.iA2 = 1109

        oLV.oVermVerb.bA3 = 2
        oLV.oVermVerb.iA3 = 2202

        oLV.oVermVerb.bA4 = 28
        oLV.oVermVerb.iA4 = 2209

        Dim TabPage_ As Byte
        If Absender = M_Prog.eAbsender.Vertrag Then
            TabPage_ = 1
        Else
            TabPage_ = 1
        End If
        TabControl1.SelectedIndex = TabPage_ - 1
        Me.but_loeschen.Visible = False
        Me.but_KontoAufloesen.Visible = False
        ' Modal: the call returns only after the dialog closes.
        Me.ShowDialog()
    End Sub
    Friend Sub Aufruf(ByVal ID_Vertrag_ As System.Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)
        ID_Vertrag = ID_Vertrag_
        AenderArt = AenderArt_
        Absender = Absender_

        Listenladen()

        DatenLesen()
        ' Verwendung 3 makes the combo narrower so that the details button fits beside it.
        If oLV.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If
        EAsInDGVanzeigen()
        AssetButtonBeschriftung()
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            Text = Text & " | ändern"
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Text = Text & " | anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Text = Text & " | anzeigen"
        End If
        ' Only Anzeigen changes anything here; it hides delete and OK and locks every control.
        Select Case AenderArt
            Case M_Prog.eAenderArt.Neu
            Case M_Prog.eAenderArt.Anzeigen
                but_loeschen.Visible = False
                but_ok.Visible = False
                oForm.ControlsSperren(True)
            Case M_Prog.eAenderArt.AnzeigenAendern
        End Select

        ' The checkbox state was loaded from the contract's deleted flag, so a dissolved contract
        ' opens read-only, but the checkbox itself stays usable.
        If chk_KontoAufgeloest.Checked Then
            Me.but_KontoAufloesen.Visible = False
            Me.lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            Me.chk_KontoAufgeloest.Enabled = True
            Me.but_WahlNeu.Enabled = False
            but_Neu_DGV.Enabled = False
            But_Aendern_DGV.Enabled = False
            but_Loeschen_DGV.Enabled = False
        End If

        ' DialogSeite counts from 1, while SelectedIndex counts from 0.
        TabControl1.SelectedIndex = DialogSeite - 1
        Einstellungen()
        Ueberschriftsetzen()


        Einbezahlt_ermitteln()
        If oLV.oVermVerb.JN_Kreditsicherheit = True Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If
        ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs once the dialog is visible, so the aufloesen and Loeschen modes start their button
    ''' actions without a user click.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If Not InformationsseitenAnzeigen Then
            TabControl1.TabPages.Remove(TabPageInformationen)
        End If

        If AenderArt = M_Prog.eAenderArt.aufloesen Then
            but_KontoAufloesen_Click(Nothing, Nothing)
        End If

        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.but_loeschen_Click(Nothing, Nothing)
        End If

        txtdVertragsende_Rot()

    End Sub
    ''' <summary>
    ''' Shows a contract end date in dark red when it lies before today. Text that is not a date,
    ''' today or a later date keeps the normal text colour.
    ''' </summary>
    Private Sub txtdVertragsende_Rot()
        If IsDate(txtdVertragsende.Text) Then
            If CDate(txtdVertragsende.Text) < Today.Date Then
                txtdVertragsende.ForeColor = Color.FromArgb(192, 0, 0)
            Else
                txtdVertragsende.ForeColor = System.Drawing.SystemColors.ControlText
            End If
        Else
            txtdVertragsende.ForeColor = System.Drawing.SystemColors.ControlText
        End If
    End Sub
    ''' <summary>
    ''' Starts by showing every field and then hides some according to the Art1 text. For example,
    ''' "sonstige" hides the payout start, amount and account fields but keeps the nominal amount,
    ''' because the text does not end in "rentenversicherung".
    ''' </summary>
    Private Sub Einstellungen()
        Me.Label3.Visible = True
        Me.Label20.Visible = True
        Me.Label39.Visible = True
        Me.Label1.Visible = True
        Me.Label8.Visible = True
        Me.txtdAb.Visible = True
        Me.txtwBetrag.Visible = True
        Me.comiKontoNR.Visible = True
        Me.txtwNominalbetrag.Visible = True
        If comiArt1.Text = "Kapitallebensversicherung" Or
            comiArt1.Text = "Ausbildungsversicherung" Or
            comiArt1.Text = "Aussteuerversicherung" Or
            comiArt1.Text = "sonstige" Then
            Me.Label3.Visible = False
            Me.Label20.Visible = False
            Me.Label39.Visible = False
            Me.txtdAb.Visible = False
            Me.txtwBetrag.Visible = False
            Me.comiKontoNR.Visible = False
        End If

        ' The comparison ignores case, so any Art1 text ending in that word hides the nominal
        ' amount and yield fields.
        If comiArt1.Text.ToLower.EndsWith("rentenversicherung") Then
            Me.txtwNominalbetrag.Visible = False
            Me.Label1.Visible = False
            Me.Label8.Visible = False
            Me.lblpRendite.Visible = False
            Me.Label13.Visible = False
            Me.Label7.Visible = False
        Else
            Me.lblpRendite.Visible = True
            Me.Label13.Visible = True
            Me.Label7.Visible = True
        End If


    End Sub
    Private Sub Listenladen()
        ' Marks the time during which the combos are being filled; the flag is set back at the
        ' end.
        bListenLaden = True

        Service.ComboFuellen_Personen(comiVertragseigner, False, False)

        Dim oList As New cListen
        oList.FuellenAusDB()

        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oList.ComboFuellen_Listen(ComiSicherheit, "Sicherheit", True)
        Service.ComboFuellen_KontoNr(comiKontoNR, True)

        oList.ComboFuellen_Listen(comiArt1, "LVArt1", False)
        oList.ComboFuellen_Listen(comiArt2, "LVArt2", False)
        oList.ComboFuellen_Listen(comiArt3, "LVArt3", False)

        ' Sets each Art combo to its first entry as a default; loaded or passed values replace it
        ' later.
        comiArt1.SelectedIndex = 0
        comiArt2.SelectedIndex = 0
        comiArt3.SelectedIndex = 0


        oList = Nothing

        bListenLaden = False
    End Sub
    ''' <summary>
    ''' In Neu mode this only takes over the new contract ID from oLV. Otherwise each stored value
    ''' goes into the Tag of its control, and TagToSTE moves all Tags into the controls at the end.
    ''' Any exception skips the remaining steps and is reported.
    ''' </summary>
    Private Sub DatenLesen()
        Dim sArt As String
        oLV.Projektdaten_Laden(AenderArt, ID_Vertrag, Nothing)
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ID_Vertrag = oLV.ID_Vertrag
        Else
            Try
                With oLV.oVertrag
                    comiVertragseigner.Tag = .Vertragseigner
                    TxtsBeguenstigter.Tag = .Vertragsart2

                    txtsVertragsnummer.Tag = .Vertragsnummer
                    txtdVertragsbeginn.Tag = .Vertragsbeginn
                    txtdVertragsende.Tag = .Vertragsende
                    txtsMemo.Tag = .Memo
                    chk_KontoAufgeloest.Tag = .geloescht
                    chk_KontoAufgeloest.Visible = .geloescht

                End With

                With oLV.oVermVerb
                    ' The 5th, 7th and 9th characters of Art choose the three Art combos. For
                    ' example, the text "100020304" gives 2, 3 and 4. A non-digit in one of these
                    ' places makes CInt throw.
                    sArt = .Art.ToString
                    comiArt1.Tag = CInt(Mid(sArt, 5, 1))
                    comiArt2.Tag = CInt(Mid(sArt, 7, 1))
                    comiArt3.Tag = CInt(Mid(sArt, 9, 1))

                    txtwNominalbetrag.Tag = .Nominalbetrag
                    txtdWertdatum.Tag = .Wertdatum
                    txtwWertAktuell.Tag = .WertAktuell
                    ComiSicherheit.Tag = .Sicherheit
                    lblpRendite.Tag = .RenditeAktuell
                    comiVerwendung.Tag = .Verwendung

                    ' Double.MinValue and Date.MinValue mean "not set". Text "X" with a target
                    ' amount of 5000 and no date gives "X | " followed by 5000 in the current
                    ' number format.
                    lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")

                    ' The death benefit is taken over only when Res1 is numeric; otherwise its Tag
                    ' stays as it was.
                    If IsNumeric(.Res1) Then
                        txtwTodesfallleistung.Tag = CDbl(.Res1)
                    End If
                End With

                With oLV.oVP
                    Me.lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
                End With

                With oLV.oEinAus_Rente
                    txtwBetrag.Tag = .Betrag
                    txtdAb.Tag = .Ab
                    comiKontoNR.Tag = .KontoNr
                End With

                oForm.TagToSTE()

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form LV, DatenEinlesen")
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Limits the input length of the text and combo fields on the contract page.
    ''' </summary>
    Private Sub StartValidierung()

        'Register VertragsTabPage
        txtsVertragsnummer.MaxLength = 50
        txtsMemo.MaxLength = 50000
        comiVertragseigner.MaxLength = 255

        comiArt1.MaxLength = 50
        comiArt2.MaxLength = 50
        comiArt3.MaxLength = 50
    End Sub

    Private Sub Form_Lebensversicherung_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' An edit of a contract without a linked pension payment record creates that record, asks
        ' the user to open the contract again and closes, so the form is not used with the missing
        ' record.
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            If oLV.oEinAus_Rente.ID_Vertrag = Guid.Empty Then

                Fehlerberichtigung()
                MessageBox.Show("Fehlerberichtigung durchgeführt. " & vbNewLine &
                                "Bitte Rentenversicherung erneut aufrufen.",
                                "Fehlerberichtigung ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the pension payment record from the loaded Tag values, not from edited text, and
    ''' stores it for the contract. Any error is reported and not saved.
    ''' </summary>
    Private Sub Fehlerberichtigung()

        'Rentenversicherung: Überleitung EinAus_Rente
        With oLV.oEinAus_Rente

            Try
                If AenderArt = M_Prog.eAenderArt.Neu Then
                    .idKunde = IDKunde
                End If
                .EinAus = True
                .Variabel = False
                Dim sArt As String
                sArt = oLV.oVertrag.VArt.ToString
                ' The 9th character of the contract's VArt chooses the payment type: 1, 2 or 4
                ' give 40, 3 or 5 give 50, and 6 gives 60. Any other digit leaves Art unchanged.
                Select Case CInt(Mid(sArt, 9, 1))
                    Case 1, 2, 4
                        .Art = 40 'Rentenversicherung/ Rürup-Rente / Riester
                    Case 3, 5
                        .Art = 50 'pr/betr. Rentenversicherung
                    Case 6
                        .Art = 60 'Direktversicherung
                End Select

                .Bezeichnung = "Rente aus pr/betr. Rentenversicherung"
                .bKat = 6 'Kat Versicherung/Rente

                .Betrag = txtwBetrag.Tag
                .Intervallallmon = 1

                .Freibetragsart = eFreibetragsart.kein

                .Faellig = txtdAb.Tag
                .Ab = txtdAb.Tag

                .Zahlungsart = 4 ''Sonstige
                ' The account Tag must hold a GUID string; otherwise the constructor throws and
                ' the error handler reports it.
                .KontoNr = New System.Guid(comiKontoNR.Tag.ToString)

                .Dialogseite = 1 'Einfach
                .ArtBerechnung = 0
                .ZAST = False
                ' Evaluated only after Betrag and Intervallallmon have been set above.
                .jahrBetrag = .JahrBetrag_setzen
                .ID_Vertrag = ID_Vertrag
                .DatenSpeichernInDB_EinAus(1)
            Catch ex As Exception
                Class_Fehler.Fehler("Form_Lebensversicherung > Fehlerberichtigung: " & ex.Message)
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Also runs on a click on the partner label. Dissolved contracts cannot change their partner.
    ''' </summary>
    Private Sub but_WahlNeu_Click(sender As System.Object, e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        If Me.chk_KontoAufgeloest.Checked Then Return
        Dim dlx As Form_Vertragspartner_Liste
        Dim iLeft As Integer
        Dim iTop As Integer

        dlx = New Form_Vertragspartner_Liste
        oForm.Position(Me.lbl_Vertragspartner, iLeft, iTop)
        dlx.StartPosition = FormStartPosition.Manual
        ' Opens the list 132 pixels to the left of the label's screen position.
        dlx.SetDesktopLocation(iLeft - 132, iTop)
        ' Passes the current partner only when one is set, so the list can start on it.
        If oLV.oVP.ID.ToString <> Guid.Empty.ToString Then
            dlx.ID = oLV.oVP.ID
        End If


        dlx.Create(False, True, True, True, True, False, False)
        If dlx.Result = M_Prog.eAenderArt.OK Then
            Me.lbl_Vertragspartner.Text = Strings.Left(dlx.ResultName, 30)

            ' After a selection the partner is reloaded from the database under the new ID; the
            ' label keeps at most 30 characters.
            oLV.oVP.ID = dlx.ID
            oLV.oVP.DatenLesenAusDB()
        End If
        dlx.Dispose()
    End Sub
    Private Sub but_Details_Click(sender As System.Object, e As System.EventArgs) Handles but_Details.Click
        ' The details dialog needs a saved partner ID.
        If oLV.oVP.ID = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Return
        End If

        Dim dlx As New Form_Vertragspartner_Dialog
        dlx.Aufruf(oLV.oVP.ID, M_Prog.eAenderArt.Aendern)
        If dlx.Result = M_Prog.eAenderArt.Aendern Then
            ' Takes the firm name from the edited dialog without cutting it to 30 characters,
            ' unlike the other places that set this label.
            Me.lbl_Vertragspartner.Text = dlx.txt_Firma1.Text
        End If
        dlx.Close()
        dlx.Dispose()
    End Sub

End Class
