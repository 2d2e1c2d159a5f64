''' <summary>
''' Modal dialog for creating, showing, editing or deleting one cash entry, held as oBG.oVermVerb
''' after oBG.Projektdaten_Laden. AufrufNeu and Aufruf both run StartValidierung, ListenLaden and
''' Daten_Lesen in that order, then ShowDialog. Record values travel through control Tags:
''' Daten_Lesen fills Tags, oForm.TagToSTE and oForm.STEtoTag move them between Tags and controls,
''' and DatenFromFormToObj reads Tags back before saving. A currency value of 0 keeps a single
''' amount, while any other currency adds a euro amount derived from the row's KursBrief rate and a
''' required Sicherheit choice. Callers read the outcome through GetResult after the dialog hides.
''' </summary>
Public Class Form_Bargeld
    Private oBG As Class_Bargeld = New Class_Bargeld
    Private oForm As Class_Fenster = New Class_Fenster(Me)
    ''' <summary>
    ''' True only while ListenLaden fills the combos, so their SelectedIndexChanged handlers skip
    ''' the width, visibility and rate logic during the fill.
    ''' </summary>
    Private bListenLaden As Boolean = False
    Private ID_VermVerb As Guid
    Private DTLaender As New Class_DBTabelleZumAnzeigen("Laender", oDB.Conn)
    ''' <summary>
    ''' Starts as Abbruch, so GetResult reports a cancel unless a save in Ende completes without an
    ''' exception.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch

    Private AenderArt As eAenderArt
    Private Absender As eAbsender

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fensterdefinitionen
        oForm.FormStarten()

        ' Farbverlauf des Uesb-Labels
        SetGradientToLabel(Lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
    End Sub

    Friend Sub AufrufNeu( _
                ByVal Absender_ As eAbsender, _
                ByVal Kategorie As String, _
                ByVal Art As String _
                            )
        Me.Text = " Neuanlage Bargeld"
        AenderArt = eAenderArt.Neu
        Absender = Absender_

        ' ID_VermVerb is never set on this path, so Daten_Lesen loads with an empty Guid.
        StartValidierung()
        ListenLaden()
        Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        Daten_Lesen()
        but_loeschen.Visible = False
        ShowDialog()
    End Sub

    Friend Sub Aufruf( _
                ByVal ID_ As Guid, _
                ByVal AenderArt_ As String, _
                ByVal DialogSeite As Byte, _
                ByVal Absender_ As eAbsender _
                )
        ID_VermVerb = ID_
        ' The string is converted to a Byte and then to the enum, so a non-numeric string throws
        ' here.
        AenderArt = CByte(AenderArt_)
        Absender = Absender_

        StartValidierung()
        ListenLaden()
        Daten_Lesen()

        ' Wunschraten narrows the combo from 240 to 190 to make room for the details button; the
        ' SelectedIndexChanged handler uses the same widths.
        If oBG.oVermVerb.Verwendung = CInt(eVermVerb_Verw.Wunschraten) Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If


        ' "Auflösen" kommt bei VermVerb nicht vor!
        Dim erg As DialogResult
        ' Cash cannot be dissolved, so aufloesen becomes either Loeschen or Abbruch, depending on
        ' the user's answer.
        If AenderArt = eAenderArt.aufloesen Then
            erg = MessageBox.Show("Bargeld kann nicht aufgelöst, sondern nur gelöscht werden." & vbNewLine & _
                                    "Weiter?", "Auflösen - Löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If erg = DialogResult.Cancel Then
                AenderArt = eAenderArt.Abbruch
            Else
                AenderArt = eAenderArt.Loeschen
            End If
        End If

        If AenderArt = eAenderArt.Loeschen Then     ' Löschen aus Vermögensübersicht
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            Me.Text = " Bargeld LÖSCHEN"
        ElseIf AenderArt = eAenderArt.Anzeigen Then ' Anzeigen aus Vermögensübersicht
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
        ElseIf AenderArt = eAenderArt.AnzeigenAendern Then      ' Anzeigen mit sofortigem Übergang in Ändern-Modus
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            ' The controls are locked first; only then is the mode reduced to Anzeigen, which is
            ' the mode Ende and Daten_Lesen see.
            AenderArt = eAenderArt.Anzeigen
        End If
        ShowDialog()
    End Sub

    Private Sub Form_Bargeld_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' When the mode ended as Abbruch, the dialog hides as soon as it is shown, so ShowDialog
        ' returns at once and Result stays Abbruch.
        If AenderArt = eAenderArt.Abbruch Then Me.Hide()

    End Sub

    Private Sub ListenLaden()
        bListenLaden = True

        Service.ComboFuellen_Personen(comiVertragseigner, False, False)
        Service.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        Service.ComboFuellen_Listen(comiSicherheit, "Sicherheit", True)

        ' Only rows with WK=true are loaded. KursBrief is kept in the table because
        ' Waehrung_Setzen reads the rate from the selected row.
        DTLaender.DT_aus_DB_fuellen("SELECT ISONum, WHRG, WHRG+'   '+LAND AS WLand, KursBrief FROM Laender WHERE WK=true ORDER BY isoNum")
        With comzWaehrung
            .DataSource = DTLaender.Get_DT
            .DisplayMember = "WLand"
            .ValueMember = "isoNum"
            ' Both values start at 0. For an existing record, Daten_Lesen later overwrites the Tag
            ' with the stored Whrg.
            .SelectedValue = 0
            .Tag = 0
        End With

        bListenLaden = False
    End Sub

    Private Sub Daten_Lesen()
        oBG.Projektdaten_Laden(AenderArt, Guid.Empty, ID_VermVerb)

        If AenderArt = eAenderArt.Neu Then
        Else
            Try
                With oBG.oVermVerb
                    ' With Whrg 0 there is only one amount. Otherwise the text box holds the
                    ' foreign amount and the euro label holds WertAktuell.
                    If .Whrg = 0 Then
                        txtwWertAktuell.Tag = .WertAktuell
                    Else
                        lblwBetragEURO.Tag = .WertAktuell
                        txtwWertAktuell.Tag = .WertAktuell_WHRG
                    End If
                    comzWaehrung.Tag = .Whrg
                    comiSicherheit.Tag = .Sicherheit

                    txt_Art1.Tag = .Art1
                    DTP_Wertdatum.Tag = .Wertdatum
                    comiVertragseigner.Tag = .Eigentuemer
                    comiVerwendung.Tag = .Verwendung
                    ' Joins VerwendungText, the formatted target amount and the short target date
                    ' with " | ". MinValue marks an unset part, so a text with only a date gives
                    ' "text | date".
                    lbl_VerwendungText.Tag = .VerwendungText + _
                         IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + _
                         IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")

                End With
                oForm.TagToSTE()

            Catch ex As Exception
                Call Class_Fehler.Fehler(ex, "Form Bargeld, Daten_Lesen")
            End Try
        End If

    End Sub

    Private Sub StartValidierung()
        txt_Art1.MaxLength = 50
        txtwWertAktuell.MaxLength = 12
        DTP_Wertdatum.MinDate = Nothing
        ' Without the checkbox, Value always holds a date, which DatenFromFormToObj reads through
        ' Value.Date.
        DTP_Wertdatum.MaxDate = DateTimePicker.MaximumDateTime
        DTP_Wertdatum.ShowCheckBox = False
    End Sub

    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged

        If bListenLaden = True Then Exit Sub

        If comiVerwendung.SelectedValue = CInt(eVermVerb_Verw.Wunschraten) Then
            lbl_VerwendungText.Visible = True
            but_VwzDetails.Visible = True
            comiVerwendung.Width = 190
        Else
            lbl_VerwendungText.Visible = False
            but_VwzDetails.Visible = False

            comiVerwendung.Width = 240
        End If

    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim Frm As New Form_VerwZweckDetails

        ' The current purpose details go into the details dialog. When Aufruf returns, its
        ' properties are written straight into the record, so Validierung sees the new
        ' VerwendungText.
        Frm.Aufruf(oBG.oVermVerb.Bezeichnung, oBG.oVermVerb.WertAktuell, "", 0, _
                   oBG.oVermVerb.VerwendungText, oBG.oVermVerb.Verw_ZielBetrag, oBG.oVermVerb.Verw_ZielDatum, oBG.oVermVerb.Memo)

        With oBG.oVermVerb
            .VerwendungText = Frm.Verwendung
            .Verw_ZielDatum = Frm.ZielDatum
            .Verw_ZielBetrag = Frm.ZielBetrag
            .Memo = Frm.Memo

            lbl_VerwendungText.Text = .VerwendungText + _
                IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + _
                IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With
        Frm.Dispose()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub Ende()
        ' Recomputes the euro Tag from the current text before anything is read back, in case
        ' Validated has not fired since the last edit.
        EURO_Betrag_berechnen_bei_Sorten()

        ' For a deletion the controls are locked, so reading them back and validating them are
        ' skipped.
        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            ' On a failed check the method returns and the dialog stays open for correction.
            If Validierung() = False Then Exit Sub
        End If
        DatenFromFormToObj()

        Try
            oBG.Projektdaten_Speichern(AenderArt)
            ' Result is only updated when the save does not throw; the dialog hides in either
            ' case.
            Result = AenderArt
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex)
        End Try

        ' Once oBG is Nothing, this instance cannot be reused for another Aufruf, because
        ' Daten_Lesen would dereference it.
        oBG = Nothing
        oForm = Nothing
        Me.Hide()
    End Sub

    Private Function Validierung() As Boolean
        Dim ValOK As Boolean = False

        Dim val As New Validierung1

        ' Each Pruefe call returns a non-empty string on failure, and leaving early returns the
        ' default False.
        If val.Pruefe_Text(txt_Art1, False, 0, 50) <> "" Then Exit Function
        If val.Pruefe_Betrag(txtwWertAktuell, True, 1, 0, 0) <> "" Then Exit Function

        ' A nonzero currency also needs the derived euro amount and a Sicherheit choice.
        If comzWaehrung.SelectedValue <> 0 Then
            If val.Pruefe_Betrag(lblwBetragEURO, True, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_comi(comiSicherheit, True) <> "" Then Exit Function
        End If

        If val.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function
        If comiVerwendung.SelectedValue = CInt(eVermVerb_Verw.Wunschraten) Then
            ' Wunschraten needs a purpose text, which only the details dialog sets.
            If oBG.oVermVerb.VerwendungText = "" Then
                Call Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If

        val = Nothing

        ValOK = True
        Return ValOK
    End Function

    Private Sub DatenFromFormToObj()
        Try
            With oBG.oVermVerb

                ' Currency 0 stores the entered amount as WertAktuell with a foreign amount of 0.
                ' Any other currency stores the euro Tag as WertAktuell and the entered amount as
                ' WertAktuell_WHRG.
                If comzWaehrung.SelectedValue = 0 Then
                    .WertAktuell = CDbl(txtwWertAktuell.Tag)
                    .WertAktuell_WHRG = 0
                Else
                    .WertAktuell = CDbl(lblwBetragEURO.Tag)
                    .WertAktuell_WHRG = CDbl(txtwWertAktuell.Tag)
                End If
                .Whrg = CLng(comzWaehrung.Tag)

                .Wertdatum = DTP_Wertdatum.Value.Date
                .Eigentuemer = CByte(comiVertragseigner.Tag)

                .DialogSeite = 1
                .Dialog = 3
                .VermFord = True
                .Vermoegen = True

                If comzWaehrung.SelectedValue = 0 Then
                    ' The name is capped at 50 characters, the same limit that StartValidierung
                    ' puts on txt_Art1.
                    .Bezeichnung = Microsoft.VisualBasic.Left("Bargeld  " & txt_Art1.Tag.ToString, 50)
                Else
                    ' Builds the formatted foreign amount, the selected row's whrg column and
                    ' Art1, for example "amount code Art1", capped at 50 characters.
                    .Bezeichnung = Microsoft.VisualBasic.Left(CStr((FormatNumber(.WertAktuell_WHRG) & " " & _
                        CType(comzWaehrung.SelectedItem, DataRowView)("whrg").ToString _
                        & " ") + txt_Art1.Tag), 50)
                End If

                .Art = eBargeld.Bargeld
                .Art1 = txt_Art1.Tag
                .Art2 = ""
                .Art3 = ""

                .bKategorie = 1     ' Anlageform   0=Immo; 1=Give/Nimm; 2=Schulden
                .Kategorie = "Bargeld"

                .Anlagedauer = eVermFord_AnlageDauer.mittelfristig  ' kurzfristig, mittelfristig, langfristig
                .Liquiditaet = eBargeld.mittel      ' hoch, mittel, niedrig
                .Verwendung = comiVerwendung.Tag
                ' Any other purpose clears the details back to the unset markers that the display
                ' text in Daten_Lesen checks for; Nothing here is Date.MinValue.
                If .Verwendung = eVermVerb_Verw.Wunschraten Then
                Else
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Nothing
                End If
                If comzWaehrung.SelectedValue <> 0 Then     ' Sorten
                    .Sicherheit = comiSicherheit.Tag
                Else
                    ' Currency 0 has no Sicherheit combo shown, so it is stored as 1.
                    .Sicherheit = 1
                End If
                ' The customer id is only assigned when the record is new, so an existing record
                ' keeps its owner.
                If AenderArt = eAenderArt.Neu Then
                    .idKunde = IDKunde
                End If
            End With

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_Bargeld > DatenFromFormToObj")
        End Try
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The default button is No, so pressing Enter does not delete.
        Dim erg As DialogResult = MessageBox.Show("Dieses Bargeld löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If erg = DialogResult.No Then Exit Sub
        AenderArt = eAenderArt.Loeschen
        Ende()
    End Sub

    Private Sub but_abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        oBG = Nothing
        oForm = Nothing
        Result = eAenderArt.Abbruch

        Me.Hide()
    End Sub

    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Sub comzWaehrung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comzWaehrung.SelectedIndexChanged
        If bListenLaden = True Then Exit Sub

        Waehrung_Setzen()
    End Sub

    Private Sub Waehrung_Setzen()

        ' The euro amount, rate and Sicherheit controls are only shown for a nonzero currency.
        lblwBetragEURO.Visible = comzWaehrung.SelectedValue <> 0
        Label3.Visible = comzWaehrung.SelectedValue <> 0
        Label7.Visible = comzWaehrung.SelectedValue <> 0
        Label6.Visible = comzWaehrung.SelectedValue <> 0
        lblwWKurs.Visible = comzWaehrung.SelectedValue <> 0
        LabelSicherheit.Visible = comzWaehrung.SelectedValue <> 0
        comiSicherheit.Visible = comzWaehrung.SelectedValue <> 0

        Try
            ' If reading or formatting the rate fails, the rate text is blanked, and the euro
            ' calculation then uses whatever Tag the label still holds.
            lblwWKurs.Tag = CType(comzWaehrung.SelectedItem, DataRowView)("KursBrief")
            lblwWKurs.Text = Format(lblwWKurs.Tag, "#0.0000")

        Catch ex As Exception
            lblwWKurs.Text = ""
        End Try

        EURO_Betrag_berechnen_bei_Sorten()
    End Sub

    Private Sub txtwWertAktuell_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwWertAktuell.Validated
        EURO_Betrag_berechnen_bei_Sorten()
    End Sub

    Private Sub EURO_Betrag_berechnen_bei_Sorten()
        ' Nothing is recomputed for currency 0 or for non-numeric text, so the euro label keeps
        ' its earlier Tag and text.
        If comzWaehrung.SelectedValue <> 0 AndAlso IsNumeric(txtwWertAktuell.Text) Then
            lblwBetragEURO.Tag = Class_KfmRechnen.WaehrungToEuro(txtwWertAktuell.Text, lblwWKurs.Tag)
            lblwBetragEURO.Text = FormatNumber(lblwBetragEURO.Tag)
        End If

    End Sub
End Class
