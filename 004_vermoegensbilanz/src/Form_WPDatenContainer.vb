''' <summary>
''' Edits one existing security record by embedding a Form_Wertpapierdaten inside Panel1. Aufruf
''' loads a cWP from the database and hands that same object to the inner form. It then adapts the
''' layout to the main type, stages the record's values in control Tag properties and displays the
''' dialog modally. Types above 3 are closed again as soon as the dialog is shown. On OK, Ende
''' collects edited values back into the Tags, validates through the inner form and copies the Tags
''' into cWP, where identifiers in URLs become placeholders again. It then saves, runs follow-up
''' change routines and disposes the inner form.
''' </summary>
Public Class Form_WPDatenContainer
    Public ID_WP As Guid

    ''' <summary>
    ''' Created once with the container and disposed in Ende and but_Abbrechen_Click; nothing here
    ''' creates a new one afterwards.
    ''' </summary>
    Dim fWPDaten As New Form_Wertpapierdaten
    Dim oWP As New cWP
    ''' <summary>
    ''' Main type taken from WPArt1: 1 share, 2 fund, 3 and 4 fixed-interest, going by the captions
    ''' set in EinstellungJeNachWPArt.
    ''' </summary>
    Dim bWPArt As Byte
    ''' <summary>
    ''' Set by DatenFromFormToObj when copying throws, so that Ende stops before anything is written
    ''' to the database.
    ''' </summary>
    Dim bUebernahmeFehler As Boolean


    Public Sub Aufruf(ByVal IDWP As Guid)
        ID_WP = IDWP


        ' Set before Form_Wertpapierdaten runs the inner form's Aufruf, so the flag is already in
        ' place during that call.
        fWPDaten.AufrufAusEinstellungen = True

        ' The record must be loaded first, because the inner form's Aufruf receives this oWP and
        ' the layout choice depends on WPArt1.
        oWP.DatenLesenAusDB(ID_WP)
        bWPArt = oWP.WPArt1
        Me.Form_Wertpapierdaten()


        EinstellungJeNachWPArt()

        Me.Daten_lesen(ID_WP)

        ' Types above 3 skip the lock-down below but are still shown; the Shown handler then
        ' reports them and closes the dialog.
        If bWPArt > 3 Then

        Else
            ' Called only after Daten_lesen has staged the values, so whatever it keeps reflects
            ' the loaded record.
            fWPDaten.Daten_Merken()
            With fWPDaten
                'Invisibleitems
                '***************
                .but_ISIN_aendern.Visible = True        'Ändern-Button
                .lbl_VorgabeLand.Visible = False    'Label VorgabeLand ausblenden

                ' Name, currency and end date are locked, so they change only through the
                ' dedicated change buttons made visible here.
                .txt_Bezeichnung.Enabled = False                'Kein Editieren möglich
                .txt_Bezeichnung.TabStop = False
                .but_WPBezeichnung_aendern.Visible = True      'Ändern-Button
                .comzWaehrung.Enabled = False                   'Keine Neuauswahl der Währung
                .txtdEnddatum.Enabled = False
                .but_Risiko_aendern.Visible = True              'Ändern-Button
                .comiWPArt.Enabled = True   '16.10.10

                .DividendeRechnen()
            End With
        End If

        ' show form
        Me.ShowDialog()
    End Sub

    Private Sub Form_WPDatenContainer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shown fires once ShowDialog has displayed the form; closing here ends the modal call in
        ' Aufruf without any save.
        If bWPArt > 3 Then
            MessageBox.Show("Diese Wertpapierart kann hier nicht angezeigt werden." & ControlChars.CrLf _
                            & "Bitte rufen Sie die Wertpapierdaten aus dem Vermögen auf.", "Wertpapierdetails", MessageBoxButtons.OK)
            Me.Close()
        End If
    End Sub


    Private Sub Form_Wertpapierdaten()
        With fWPDaten
            ' A Form can only be added to another control's Controls collection when TopLevel is
            ' False, so this must come before Panel1.Controls.Add.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill

            Me.Panel1.Controls.Add(fWPDaten)
            .BringToFront()
            ' Passes the shared oWP, so the inner form and this container work on the same record
            ' object.
            .Aufruf(oWP, eAenderArt.Aendern, False)
        End With

        Me.Activate()

        ' The attached handler is empty, so currency changes raised by the inner form have no
        ' effect here.
        AddHandler fWPDaten.Waehrung_Changed, AddressOf Me.Waehrung_Changed_handler
    End Sub

    Public Sub Waehrung_Changed_handler(ByVal data As String)

    End Sub

    ''' <summary>
    ''' Values are staged in Tag properties rather than Text, and oForm.TagToSTE is called once
    ''' after all of them are set. Any exception goes to Class_Fehler, leaving the controls partly
    ''' filled.
    ''' </summary>
    Private Sub Daten_lesen(ByVal ID_MyWP As Guid)
        Dim myUrl As String
        Dim strArr() As String
        Dim sUrl As String

        Try
            With oWP

                bWPArt = .WPArt1

                If .WPArt1 > 3 Then
                    Exit Sub
                End If

                '********************************
                'Nun die Werte in das Formular packen

                fWPDaten.lbl_ISIN.Tag = .ISIN
                fWPDaten.txt_KennNr.Tag = .KennNr
                fWPDaten.txt_Bezeichnung.Tag = .Bezeichnung

                fWPDaten.LabelW3.Text = .waehrungskuerzel
                fWPDaten.comzWaehrung.Tag = .wahrung
                fWPDaten.comiWPArt.Tag = .WPArt2
                fWPDaten.comiSicherheit.Tag = .Risiko
                fWPDaten.comzLand.Tag = .Region
                fWPDaten.ComzBranche.Tag = .Branche


                fWPDaten.comzBoerse.Tag = .Boerse

                fWPDaten.lbl_BoersenKZ1.Tag = .BoersenKZ1
                fWPDaten.lbl_BoersenKZ2.Tag = .BoersenKZ2


                'Dividende,  Ertragsdatum
                fWPDaten.comiWPArt.Tag = .WPArt2                'Thesaurierend oder Ausschüttend
                ' The dividend mode is set directly on the radio buttons rather than staged in a
                ' Tag.
                If .jnThesaurierend Then fWPDaten.Rad_thesaurierend.Checked = True Else fWPDaten.Rad_ausschuettend.Checked = True

                ' The withholding tax rate goes to TxtpQSteuerP for types 1 and 2 and to
                ' TxtpQSteuerPZINS for types above 2.
                If bWPArt <= 2 Then
                    fWPDaten.TxtpQSteuerP.Tag = .Quellensteuersatz
                End If
                fWPDaten.txttErtragsdatum.Tag = .Ertragsdatum
                fWPDaten.txtwDividende.Tag = .Ertrag

                'Steuerpflichtiger Anteil
                fWPDaten.txtwSteuerpflAnteil.Tag = .SteuerpflichtigerAnteil


                'Verknüpfung 1
                fWPDaten.txtswpkz1.Tag = .WPKZ1
                fWPDaten.txtswpkz2.Tag = .WPKZ2
                fWPDaten.txtswpkz3.Tag = .WPKZ3

                'Webabfrage akt. (Kursaktualisierung)
                If CInt(.ArtKursAktu) = 0 Then
                    fWPDaten.chk_KursAktualisierung.Checked = False
                Else
                    fWPDaten.chk_KursAktualisierung.Checked = True
                End If

                ' The price source is stored across KursAktu1 and KursAktu2 as URL|text before
                ' price|decimal flag. Example: "q?id=#isin#|Kurs|1" with ISIN XX123 gives the URL
                ' "q?id=XX123", the text "Kurs" and decimal comma. Fewer than three segments
                ' throw, and the Catch reports it.
                If .ArtKursAktu = 1 Then
                    'Die Kursquelle ist auf zwei Felder verteilt und wird am "|" aufgetrennt
                    myUrl = (.KursAktu1 & .KursAktu2)
                    strArr = myUrl.Split(CChar("|"))
                    sUrl = strArr(0)

                    '06/2011
                    'Nun die Platzhalter wieder zurück in ISIN, KennNr  und WPKZ
                    sUrl = sUrl.Replace("#isin#", .ISIN)
                    sUrl = sUrl.Replace("#kennnr#", .KennNr)
                    sUrl = sUrl.Replace("#symbol3#", .WPKZ3)
                    sUrl = sUrl.Replace("#symbol1#", .WPKZ1)
                    sUrl = sUrl.Replace("#symbol2#", .WPKZ2)
                    fWPDaten.Txt_UrlKursAkt.Tag = sUrl
                    fWPDaten.txt_TextVorKurs.Tag = strArr(1)

                    If strArr(2) = "1" Then
                        fWPDaten.rad_DezKomma.Checked = True
                    Else
                        fWPDaten.rad_DezPunkt.Checked = True
                    End If
                    If strArr(2) = "1" Then
                        fWPDaten.rad_DezKomma.Tag = True
                    Else
                        fWPDaten.rad_DezPunkt.Tag = True
                    End If


                End If

                'Verknüpfung 2
                myUrl = .UrlWPInfo
                myUrl = myUrl.Replace("#isin#", .ISIN)
                myUrl = myUrl.Replace("#kennnr#", .KennNr)

                myUrl = myUrl.Replace("#symbol3#", .WPKZ3)
                myUrl = myUrl.Replace("#symbol1#", .WPKZ1)
                myUrl = myUrl.Replace("#symbol2#", .WPKZ2)
                fWPDaten.Txt_UrlWPInfo.Tag = myUrl


                ' Interest fields apply only to types above 2, and the first coupon and interest
                ' start dates are loaded only when the lost-coupon flag JN1 is set.
                If bWPArt > 2 Then
                    'Zinsen
                    fWPDaten.txtpZinssatz1.Tag = .Zinssatz1
                    fWPDaten.comiIntervallAllMon.Tag = .Zinsintervall
                    fWPDaten.txtdEnddatum.Tag = .faellig
                    fWPDaten.chk_verlZiSchein.Checked = .JN1
                    If .JN1 Then        'verlorener Zinsschein
                        fWPDaten.txtdErsterZinstermin.Tag = .ErsterZinsTermin
                        fWPDaten.txtdZinslaufAb.Tag = .ZinslaufAb
                    End If
                    fWPDaten.TxtpQSteuerPZINS.Tag = .Quellensteuersatz
                End If
            End With
            fWPDaten.oForm.TagToSTE()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_WPDatenContainer > Daten_lesen")
        End Try

    End Sub

    Private Sub EinstellungJeNachWPArt()

        ' Values outside 1 to 4 leave the layout as designed. For 3 and 4 the bond interest group
        ' takes the fund income group's position and the fund group is hidden.
        Select Case bWPArt
            Case 1  'Aktie
                Me.Text = " Aktie"
                fWPDaten.Rad_ausschuettend.Visible = False
                fWPDaten.Rad_thesaurierend.Visible = False
                fWPDaten.PanelStPflAnteil.Visible = False

            Case 2  'Fonds
                Me.Text = " Fonds"
                fWPDaten.Rad_ausschuettend.Visible = True
                fWPDaten.Rad_thesaurierend.Visible = True
                fWPDaten.PanelStPflAnteil.Visible = True

            Case 3, 4
                Me.Text = " Festverzinsliches Wertpapier"
                'bei Formular Wertpapier Details
                With fWPDaten
                    .txtdEnddatum.Visible = True
                    .LabelLaufzeitende2.Visible = True
                    .LabelLaufzeitende.Visible = True

                    .GroupZinsenAnleihe.Visible = True
                    .GroupZinsenAnleihe.Top = .GroupErtragFonds.Top
                    .GroupZinsenAnleihe.Left = .GroupErtragFonds.Left
                    .GroupErtragFonds.Visible = False
                End With
        End Select

    End Sub

    'Buttons unten-----------------------------------------
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    Private Sub Ende()
        ' DividendeRechnen and STEtoTag run first so the Tags hold the latest edits before
        ' validation and the copy into oWP.
        fWPDaten.DividendeRechnen()
        fWPDaten.oForm.STEtoTag()

        ' On failed validation nothing happens and the dialog stays open for correction.
        If Not Validierung() Then
        Else

            Call DatenFromFormToObj()
            If bUebernahmeFehler Then Exit Sub

            'Schreiben der Daten aus objWP in db
            oWP.DatenSpeichernInDB(eAenderArt.Aendern)
            fWPDaten.Sicherheit_aendern()
            fWPDaten.WPArt_aendern()

            ' Type 3 gets the bond interest routine and types 1 and 2 the dividend routine; type 4
            ' gets neither.
            Select Case bWPArt
                Case 3  'Anleihe
                    fWPDaten.AnleiheZins_geaendert()
                Case Is < 3
                    fWPDaten.DividendeFondsertrag_geaendert()
            End Select

            fWPDaten.Dispose()
            oWP = Nothing

            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' The result depends only on fWPDaten.Validierung(Nothing, 0); True is returned only when that
    ''' call passes.
    ''' </summary>
    Private Function Validierung(Optional ByVal BeiSpeichern As Boolean = True) As Boolean

        Dim Validierung1 As Validierung1

        Validierung = False

        Validierung1 = New Validierung1


        'Zuerst Validierung von WPDaten
        If fWPDaten.Validierung(Nothing, 0) Then
            Validierung1 = Nothing

        Else
            Exit Function
        End If

        '*****************************
        'Validierung ist beendet: True!
        Validierung = True
    End Function


    ''' <summary>
    ''' Mirrors Daten_lesen, mostly reading Tags back into oWP. The currency comes from
    ''' SelectedValue, and the price URL from the text boxes.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Dim myUrl As String
        Dim pTemp As String
        Dim temp As String

        bUebernahmeFehler = False
        Try
            With oWP

                .ISIN = fWPDaten.lbl_ISIN.Tag                   'ISIN
                .KennNr = fWPDaten.txt_KennNr.Tag             'Kennnummer
                .Bezeichnung = fWPDaten.txt_Bezeichnung.Tag

                .Branche = fWPDaten.ComzBranche.Tag     'ID_zBran
                .Region = fWPDaten.comzLand.Tag               'ID_zLand

                .Boerse = fWPDaten.comzBoerse.Tag

                .BoersenKZ1 = fWPDaten.lbl_BoersenKZ1.Tag
                .BoersenKZ2 = fWPDaten.lbl_BoersenKZ2.Tag

                .Risiko = fWPDaten.comiSicherheit.Tag       'Sicherheit Risiko
                .WPArt1 = bWPArt
                .WPArt2 = fWPDaten.comiWPArt.Tag   'WPArt (feiner als 1=Aktien,2=Fonds,3=Anleihen)

                ' Type 1 keeps up to 20 characters of the chosen sub-type text, 2 and 3 get fixed
                ' names, and any other type keeps its stored WPArt.
                Select Case bWPArt          '1=Aktien,2=Fonds,3=Anleihen
                    Case 1
                        .WPArt = Strings.Left(fWPDaten.comiWPArt.Text, 20)
                    Case 2
                        .WPArt = "Fonds"
                    Case 3
                        .WPArt = "Anleihe"
                End Select

                'nicht ändern
                .WPKZ1 = fWPDaten.txtswpkz1.Tag
                .WPKZ2 = fWPDaten.txtswpkz2.Tag
                .WPKZ3 = fWPDaten.txtswpkz3.Tag

                'Die Dividende pro 1 Stk
                .Ertrag = fWPDaten.txtwDividende.Tag                'Dividende
                .Ertragsdatum = fWPDaten.txttErtragsdatum.Tag
                .wahrung = fWPDaten.comzWaehrung.SelectedValue

                If bWPArt <= 2 Then ' Fond, Aktie
                    .Quellensteuersatz = fWPDaten.TxtpQSteuerP.Tag
                End If

                If bWPArt = 2 Then  'Fond
                    .SteuerpflichtigerAnteil = fWPDaten.txtwSteuerpflAnteil.Tag
                End If

                ' Types above 2 get 100 and all others 1.
                .KursProXNW = IIf(bWPArt > 2, 100, 1)

                If bWPArt > 2 Then
                    .Zinssatz1 = fWPDaten.txtpZinssatz1.Tag
                    .ZinslaufAb = fWPDaten.txtdZinslaufAb.Tag
                    .ErsterZinsTermin = fWPDaten.txtdErsterZinstermin.Tag
                    .Zinsintervall = fWPDaten.comiIntervallAllMon.Tag
                    .JN1 = fWPDaten.chk_verlZiSchein.Checked        'verlorener Zinsschein

                    .Quellensteuersatz = fWPDaten.TxtpQSteuerPZINS.Tag
                End If

                'Neu 20.03.09 Webabfrage akt
                If fWPDaten.chk_KursAktualisierung.Checked Then
                    ' Enabling keeps an existing mode other than 0 and 255 and otherwise sets mode
                    ' 1; disabling sets 0. Only mode 1 rebuilds the source below, and other modes
                    ' keep their stored KursAktu fields.
                    If .ArtKursAktu = 0 OrElse .ArtKursAktu = Byte.MaxValue Then .ArtKursAktu = 1
                Else
                    .ArtKursAktu = 0
                End If

                'Zuerst die Kursaktualisierung bzw. Kursquelle
                temp = ""
                If .ArtKursAktu = 1 Then

                    ' Each non-empty identifier found in the URL is swapped for its placeholder,
                    ' in the order ISIN, KennNr, symbol3, symbol1, symbol2. Example: ISIN XX123 in
                    ' "q?id=XX123" gives "q?id=#isin#". Every occurrence of that text in the URL
                    ' is swapped, not only the intended one.
                    temp = (Trim(fWPDaten.Txt_UrlKursAkt.Text))
                    '06/2011
                    'Nun die Platzhalter einsetzen
                    'ISIN, KennNr  und WPKZ
                    If Trim(fWPDaten.lbl_ISIN.Text) <> "" Then
                        temp = temp.Replace(Trim(fWPDaten.lbl_ISIN.Text), "#isin#")
                    End If
                    If Trim(fWPDaten.txt_KennNr.Text) <> "" Then
                        temp = temp.Replace(Trim(fWPDaten.txt_KennNr.Text), "#kennnr#")
                    End If
                    If Trim(fWPDaten.txtswpkz3.Text) <> "" Then
                        temp = temp.Replace(Trim(fWPDaten.txtswpkz3.Text), "#symbol3#")
                    End If
                    If Trim(fWPDaten.txtswpkz1.Text) <> "" Then
                        temp = temp.Replace(Trim(fWPDaten.txtswpkz1.Text), "#symbol1#")
                    End If
                    If Trim(fWPDaten.txtswpkz2.Text) <> "" Then
                        temp = temp.Replace(Trim(fWPDaten.txtswpkz2.Text), "#symbol2#")
                    End If

                    ' Builds the same three-part layout that Daten_lesen splits, e.g.
                    ' "q?id=#isin#|Kurs|1" for decimal comma or a trailing 0 for decimal point.
                    pTemp = Trim(temp) & "|" & Trim(fWPDaten.txt_TextVorKurs.Text) & "|" & IIf(fWPDaten.rad_DezKomma.Checked, "1", "0")

                    ' Split over two 255-character fields: a 300-character value gives 255 + 45
                    ' characters. Anything past 510 characters is dropped.
                    .KursAktu1 = Strings.Left(pTemp, 255)
                    If pTemp.Length > 255 Then
                        .KursAktu2 = Mid(pTemp, 256, 255)
                    Else
                        .KursAktu2 = ""
                    End If
                ElseIf .ArtKursAktu = 0 Then
                    .KursAktu1 = ""
                    .KursAktu2 = ""
                End If

                'Nun der Infolink
                myUrl = ""
                ' Unlike the price URL, the info link is read from the Tag, and it is truncated to
                ' 255 characters when stored.
                myUrl = Trim(fWPDaten.Txt_UrlWPInfo.Tag.ToString())
                If Trim(fWPDaten.lbl_ISIN.Text) <> "" Then
                    myUrl = myUrl.Replace(Trim(fWPDaten.lbl_ISIN.Text), "#isin#")
                End If
                If Trim(fWPDaten.txt_KennNr.Text) <> "" Then
                    myUrl = myUrl.Replace(Trim(fWPDaten.txt_KennNr.Text), "#kennnr#")
                End If
                If Trim(fWPDaten.txtswpkz3.Text) <> "" Then
                    myUrl = myUrl.Replace(Trim(fWPDaten.txtswpkz3.Text), "#symbol3#")
                End If
                If Trim(fWPDaten.txtswpkz1.Text) <> "" Then
                    myUrl = myUrl.Replace(Trim(fWPDaten.txtswpkz1.Text), "#symbol1#")
                End If
                If Trim(fWPDaten.txtswpkz2.Text) <> "" Then
                    myUrl = myUrl.Replace(Trim(fWPDaten.txtswpkz2.Text), "#symbol2#")
                End If

                .UrlWPInfo = Strings.Left(myUrl, 255)

                'Ergänzung 25.05.09: jnThesaurierend speichern
                If bWPArt = 1 Then  'Aktie
                    .jnThesaurierend = False
                End If
                If bWPArt = 2 Then  'Fond
                    .jnThesaurierend = fWPDaten.Rad_thesaurierend.Checked
                End If

            End With

        Catch ex As Exception
            ' Makes Ende return before DatenSpeichernInDB.
            bUebernahmeFehler = True
            Class_Fehler.Fehler(ex, "Form_WPDatenContainer > DatenFromFormToObj")
        End Try
    End Sub


    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Cancelling discards all edits; the record is not written.
        fWPDaten.Dispose()
        oWP = Nothing
        Me.Close()
    End Sub


    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens a fixed help topic from the file at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "IDH_Topic860.htm")

    End Sub

End Class
