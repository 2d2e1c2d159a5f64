''' <summary>
''' Dialog for entering, changing or deleting a buy, sell or maturity booking of one security
''' holding, with a running calculation of market value, fees, other costs, taxes, accrued interest
''' and total. A caller passes the security to the constructor, then calls AufrufNEU for a new
''' booking or Aufruf for an existing one; both set the kind codes before ShowDialog, so the Load
''' handler can shape the controls around them. Field values live in each control's Tag: the Rechnen
''' methods read the text boxes and write their results into label Tags, and GesamtRechnen combines
''' those label Tags into the total. On OK the form validates, copies the values into oKaufVerkauf,
''' checks a sale lock and the available quantity, then saves the booking and its cash-account entry
''' and updates the stored prices. Result then tells the caller what was done.
''' </summary>
Friend Class Form_KaufVerkauf

    ''' <summary>
    ''' Its oWP, oVermVerb and oDetail parts supply currency, price divisor, maturity date, holding
    ''' size and sale lock to the calculations and checks below.
    ''' </summary>
    Dim oWertpapier As Class_Wertpapier     'Memberkopie der übergebenen Aktien-Instanz
    ''' <summary>
    ''' Booking record that is loaded in edit or delete mode, filled by DatenFromFormToObj and saved
    ''' on OK; it is set to Nothing once the dialog finishes or is cancelled.
    ''' </summary>
    Dim oKaufVerkauf As New cKaufVerkauf
    ''' <summary>
    ''' Holding the booking belongs to; given by AufrufNEU or taken from the loaded record in
    ''' Daten_lesen, and used to find the security row when prices are updated.
    ''' </summary>
    Dim ID_VermVerb As System.Guid
    ''' <summary>
    ''' Also used to find the linked cash entry and passed to the quantity check.
    ''' </summary>
    Dim ID_KV As System.Guid                'ID_KaufVerkauf nur bei ÄNDERN/LÖSCHEN
    ''' <summary>
    ''' AufrufNEU accepts only these three values; in edit or delete mode the value comes from the
    ''' stored record.
    ''' </summary>
    Dim Byt_Kauf As Byte                    '1=Kauf 3=Verkauf    4=Endfällig
    ''' <summary>
    ''' Helper built on this form; its calls run through the dialog, with FormStarten in the
    ''' constructor, TagToSTE after loading and STEtoTag before validating.
    ''' </summary>
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Decides the caption suffix, whether OK copies and validates, and which cash-entry branch
    ''' runs.
    ''' </summary>
    Dim Aenderart As M_prog.eAenderArt        'Neu / ändern | löschen
    ''' <summary>
    ''' Stays Abbruch unless but_OK_Click reaches its end, so a caller reading it after ShowDialog
    ''' sees Abbruch when the dialog was cancelled or closed.
    ''' </summary>
    Friend Result As M_prog.eAenderArt = M_prog.eAenderArt.Abbruch
    Dim boTest As Boolean = False 'Zur Umstellung bei Stückzinserfassung und -erfassung
    ''' <summary>
    ''' Upper-case currency code of the security, replaced by the € sign for EUR; Load uses it to
    ''' decide whether the currency controls are shown.
    ''' </summary>
    Dim sWhrg As String                     'WHRG des Wertpapiers
    ''' <summary>
    ''' Load treats 1 and 2 the same (piece count, no accrued interest) and 3 as a bond quoted in
    ''' percent with accrued interest.
    ''' </summary>
    Dim Art_1Aktie2Fonds3Anleihe As Byte

    ''' <summary>
    ''' Stores the security first, since Load and every calculation read from oWertpapier; the form
    ''' itself is only shown by AufrufNEU or Aufruf.
    ''' </summary>
    Public Sub New(ByVal oAktie1 As Class_Wertpapier)
        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        oWertpapier = oAktie1

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm.FormStarten()

        label_Stueckzins.BorderStyle = BorderStyle.None

    End Sub

    ''' <summary>
    ''' Entry point for a new booking: records holding and kinds, leaves all fields empty and shows
    ''' the form modally, returning only after OK or cancel hides it.
    ''' </summary>
    Public Sub AufrufNEU(ByVal Art_1Aktie2Fonds3AnleiheX As Byte, ByVal KZ_1Kauf_3Verkauf_4Endfaellig As Byte, ByVal ID_VV1 As System.Guid, ByVal Bezeichnung As String, ByVal ISIN As String)

        ID_VermVerb = ID_VV1
        Art_1Aktie2Fonds3Anleihe = Art_1Aktie2Fonds3AnleiheX
        ' A code other than 1, 3 or 4 is reported through Class_Fehler and leaves Byt_Kauf
        ' unchanged.
        If KZ_1Kauf_3Verkauf_4Endfaellig = 1 Or KZ_1Kauf_3Verkauf_4Endfaellig = 3 Or KZ_1Kauf_3Verkauf_4Endfaellig = 4 Then
            Byt_Kauf = KZ_1Kauf_3Verkauf_4Endfaellig
        Else
            Class_Fehler.Fehler("Form_KaufVerkauf > Falsches Kauf/Verkauf-Kennzeichen übergeben: " & KZ_1Kauf_3Verkauf_4Endfaellig.ToString)
        End If

        lbl_Bezeichnung.Text = Bezeichnung
        Lbl_ISIN.Text = ISIN
        ' Set before Daten_lesen, which reads nothing from the database in Neu mode.
        Aenderart = M_Prog.eAenderArt.Neu
        Daten_lesen()
        ' ShowDialog fires Load, which relies on the kind codes set above.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Entry point for changing or deleting a stored booking: loads it by ID_KV, computes all
    ''' derived amounts from the loaded values so the labels are filled before display, and shows
    ''' the form modally.
    ''' </summary>
    Friend Sub Aufruf(ByVal Art_1Aktie2Fonds3AnleiheX As Byte, ByVal ID_KV1 As System.Guid, ByVal Aenderart1 As M_prog.eAenderArt, ByVal Bezeichnung As String, ByVal ISIN As String)

        Art_1Aktie2Fonds3Anleihe = Art_1Aktie2Fonds3AnleiheX
        Aenderart = Aenderart1
        ID_KV = ID_KV1

        lbl_Bezeichnung.Text = Bezeichnung
        Lbl_ISIN.Text = ISIN
        ' Loading also sets Byt_Kauf and ID_VermVerb from the record, which Load, the checks on OK
        ' and the cash entry need.
        Daten_lesen()
        KurswertRechnen()
        SpesenRechnen()
        soEARechnen()
        SteuerRechnen()
        GesamtRechnen()

        ' A Neu mode passed here is refused with a message and the form is never shown, so Result
        ' stays Abbruch.
        If Aenderart = M_Prog.eAenderArt.Neu Then
            MsgBox("Fehler, hier keine Neuanlage übergeben!!")
            Exit Sub
        ElseIf Aenderart = M_Prog.eAenderArt.Loeschen Then
            ' In delete mode a notice is shown and the controls are locked via oForm; but_OK_Click
            ' then skips validation and copying and works with the loaded values.
            lbl_LoeschText.Visible = True
            oForm.ControlsSperren(True)
        End If

        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs on ShowDialog and arranges the controls by security kind, booking kind and currency,
    ''' using Art_1Aktie2Fonds3Anleihe, Byt_Kauf and Aenderart as set by the Aufruf methods
    ''' beforehand.
    ''' </summary>
    Private Sub Form_KaufVerkauf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shares and funds are counted in pieces without accrued interest; bonds use nominal value
        ' and show the interest field, its calculation button and the value-date hint.
        Select Case Art_1Aktie2Fonds3Anleihe
            Case 1, 2
                Label2.Text = "Stück"
                LabelStueckzins.Visible = False
                txtwStueckzins.Visible = False
                LabelStziWhrg.Visible = False       'nicht löschen (utlichtbar setzen) damit Labelgröße stimmt
                but_Stuckzinsrechnen.Visible = False
                but_InfoErwerbAm.Visible = False
                LabelWertstellungshinweis.Visible = False
            Case 3
                Label2.Text = "Nennwert"
                LabelStueckzins.Visible = True
                txtwStueckzins.Visible = True
                LabelStziWhrg.Visible = True
                but_Stuckzinsrechnen.Visible = True
                but_InfoErwerbAm.Visible = True
                LabelWertstellungshinweis.Visible = True
                LabelNWwhrg.Visible = True
        End Select


        ' A purchase adds fees and shows no tax fields, matching GesamtRechnen, which uses taxes
        ' only for sales and maturity.
        If Byt_Kauf = 1 Then
            Text = " Kauf"
            LabelSuSpesen.Text = "+ Su. Spesen"
            Label8.Text = "Kaufpreis"
            LabelAbgSt.Visible = False
            LabelSoli.Visible = False
            labelKirche.Visible = False
            Label29.Visible = False
            Label30.Visible = False
            Label31.Visible = False
            txtwAbgeltungssteuer.Visible = False
            txtwKirchensteuer.Visible = False
            txtwSoli.Visible = False
            lblwSteuer.Visible = False
            Label32.Visible = False
            Label34.Visible = False
        End If
        ' Sales and maturity subtract fees and hide the other-costs and bonus fields;
        ' GesamtRechnen still subtracts lblwsoEA, which then holds whatever those hidden fields
        ' contain.
        If Byt_Kauf = 3 Or Byt_Kauf = 4 Then
            Text = " Verkauf"
            If Byt_Kauf = 4 Then Text = " Endfälligkeit"
            LabelSuSpesen.Text = "- Su. Spesen"
            Label8.Text = "Gutschrift"
            Label9.Visible = False
            lblwsoEA.Visible = False
            Label24.Visible = False
            Label6.Visible = False
            Label16.Visible = False
            txtwSoEA.Visible = False
            txtwSoEA_Whrg.Visible = False
            Label15.Visible = False
            Label14.Visible = False

            Label23.Visible = False
            TxtwBoni.Visible = False
            Label22.Visible = False

        End If

        ' Compares the enum with its numeric values 1, 2 and 3 to append neu, ändern or löschen to
        ' the caption.
        Select Case Aenderart
            Case 1
                Text = Text & " | neu "
            Case 2
                Text = Text & " | ändern "
            Case 3
                Text = Text & " | löschen "
        End Select

        '_____________________      Währung ermitteln     ______________________________

        sWhrg = oWertpapier.oWP.waehrungskuerzel.ToUpper
        ' EUR is displayed as the € sign, so the later check compares against € rather than EUR.
        If sWhrg = "EUR" Then
            sWhrg = "€"
        End If

        ' Bond prices are quoted in percent, all others in the security currency.
        If Art_1Aktie2Fonds3Anleihe = 3 Then
            lbl_Kurswaehrung.Text = "%"
        Else
            lbl_Kurswaehrung.Text = sWhrg
        End If
        LabelwWhrgKurs.Text = sWhrg
        Label20.Text = sWhrg
        Label11.Text = sWhrg
        Label14.Text = sWhrg
        LabelStziWhrg.Text = sWhrg
        LabelNWwhrg.Text = sWhrg
        LabelWHRGGesamt.Text = sWhrg

        ' For euro securities the exchange rate is fixed at 1 in both text and Tag so every
        ' calculation has a rate, and the currency-specific controls are hidden.
        If sWhrg = "€" Then
            txt5WhrgKurs.Text = "1"
            txt5WhrgKurs.Tag = 1 'hatte hier keine Wirkung, deswegern nochmal gesetzt
            Label18.Visible = False
            Label19.Visible = False
            LabelwWhrgKurs.Visible = False
            Label20.Visible = False
            lblwKurswert_Whrg.Visible = False
            Label13.Visible = False
            txt5WhrgKurs.Visible = False
            txtwSpesen_Whrg.Visible = False
            Label11.Visible = False
            PictureBox2.Visible = False
            Label16.Visible = False
            txtwSoEA_Whrg.Visible = False
            Label14.Visible = False

            LabelWHRGGesamt.Visible = False
            lblwGesamtWHRG.Visible = False
        End If

    End Sub

    Private Sub Form_KaufVerkauf_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' For maturity the values come from the holding itself: maturity date, full piece count,
        ' price 100 and no accrued interest, and these inputs are locked so only rate, fees and
        ' taxes remain editable.
        If Byt_Kauf = 4 Then    'Endfälligkeit
            txtdDatum.Text = oWertpapier.oVermVerb.Enddatum.ToShortDateString
            txt5Stueck.Text = oWertpapier.oDetail.Stueck.ToString
            txt5Kurs.Text = "100"
            txtwStueckzins.Text = "0"
            txtdDatum.Enabled = False
            txt5Stueck.Enabled = False
            txt5Kurs.Enabled = False
            txtwStueckzins.Enabled = False
            but_Stuckzinsrechnen.Enabled = False
            dtp_Uhrzeit.Enabled = False
            but_InfoErwerbAm.Enabled = False
            ' Focus goes to the first editable field, the exchange rate for foreign currency or
            ' the withholding tax for euro; any error while focusing is ignored.
            Try
                If txt5WhrgKurs.Visible Then
                    txt5WhrgKurs.Focus()
                Else
                    txtwAbgeltungssteuer.Focus()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' In Neu mode nothing is loaded; otherwise the stored record is read by ID_KV, each value goes
    ''' into the Tag of its control, and oForm.TagToSTE is called afterwards to pass them on to the
    ''' text boxes.
    ''' </summary>
    Private Sub Daten_lesen()
        Dim o As cKaufVerkauf = oKaufVerkauf

        If Aenderart = M_Prog.eAenderArt.Neu Then

        Else    'ÄNDERN/LÖSCHEN
            oKaufVerkauf.DatenLesenAusDB(ID_KV)
            ' Holding and kind come from the record, replacing anything passed by the caller.
            ID_VermVerb = o.idVermVerb
            Byt_Kauf = o.Kauf

            dtp_Uhrzeit.Tag = o.Datum   'Uhrzeit muss vor Datum gesetzt werden!
            txtdDatum.Tag = o.Datum

            ' Load replaces this caption again for kinds 1, 3 and 4.
            Text = o.Art                 ' " Kauf" oder " Verkauf" oder Endfälligkeit ist egal unser Kauf kommt aus dem Tag

            txt5Stueck.Tag = o.Stueck
            txt5Kurs.Tag = o.Kurs

            txt5WhrgKurs.Tag = o.WhrgKurs

            txtwSpesen.Tag = o.SpesenEUR
            txtwSpesen_Whrg.Tag = o.SpesenWhrg

            txtwAbgeltungssteuer.Tag = o.Abgeltungssteuer
            txtwSoli.Tag = o.Soli
            txtwKirchensteuer.Tag = o.Kirchensteuer

            txtwSoEA.Tag = o.soEAEUR
            txtwSoEA_Whrg.Tag = o.soEAWhrg
            TxtwBoni.Tag = o.Boni

            txtwStueckzins.Tag = o.Stueckzins

            '_____________________      Tag-Werte nach Textbox.txt üerschreiben      ______________________________

            oForm.TagToSTE()

            o = Nothing

        End If

    End Sub


    ''' <summary>
    ''' Total fees are the euro fees plus the foreign-currency fees converted with the exchange
    ''' rate, each non-numeric entry counting as 0. Example: 5 in euro and an empty currency field
    ''' give 5 in lblwSpesen.Tag, which the label then shows formatted.
    ''' </summary>
    Private Sub SpesenRechnen()
        Dim spesenEUR As Double
        Dim spesenWhrg As Double

        'Euro
        If IsNumeric(txtwSpesen.Text) Then
            spesenEUR = CDbl(txtwSpesen.Text)
        Else
            spesenEUR = 0
        End If

        'In Werpapierwährung
        If IsNumeric(txtwSpesen_Whrg.Text) And IsNumeric(txt5WhrgKurs.Text) Then
            spesenWhrg = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwSpesen_Whrg.Text), CDbl(txt5WhrgKurs.Text))
        Else
            spesenWhrg = 0
        End If

        lblwSpesen.Tag = spesenEUR + spesenWhrg
        lblwSpesen.Text = FormatNumber(lblwSpesen.Tag, -1)
    End Sub

    ''' <summary>
    ''' Market value is pieces × price / oWP.KursProXNW, once in security currency and once
    ''' converted to euro with the exchange rate. Example: 10 pieces at 50 with KursProXNW 1 give
    ''' 500; a nominal 1000 at 98 with KursProXNW 100 gives 980.
    ''' </summary>
    Private Sub KurswertRechnen()
        Dim dblStueck As Double
        Dim dblKurs As Double
        Dim dblWhrgKurs As Double

        ' Each input passes through oForm.Vali5NK before its Tag is read below, where a Tag of
        ' Double.MinValue marks an empty field and counts as 0.
        oForm.Vali5NK(txt5Kurs)
        oForm.Vali5NK(txt5Stueck)
        oForm.Vali5NK(txt5WhrgKurs)

        'Stückzahl ermitteln und überprüfen
        If txt5Stueck.Tag = Double.MinValue Then
            dblStueck = 0
        Else
            dblStueck = CDbl(txt5Stueck.Tag)
        End If

        'Kurs ermitteln und überprüfen
        If txt5Kurs.Tag = Double.MinValue Then
            dblKurs = 0
        Else
            dblKurs = CDbl(txt5Kurs.Tag)
        End If

        'Währungskurs ermitteln und überprüfen
        If txt5WhrgKurs.Tag = Double.MinValue Then
            dblWhrgKurs = 0
        Else
            dblWhrgKurs = CDbl(txt5WhrgKurs.Tag)
        End If

        'In Werpapierwährung berechnen
        lblwKurswert_Whrg.Tag = (dblStueck * dblKurs) / oWertpapier.oWP.KursProXNW
        lblwKurswert_Whrg.Text = FormatNumber(lblwKurswert_Whrg.Tag, -1)

        'In Euro berechnen
        lblwKurswert.Tag = Class_KfmRechnen.WaehrungToEuro(((dblStueck * dblKurs) / oWertpapier.oWP.KursProXNW), dblWhrgKurs)
        lblwKurswert.Text = FormatNumber(lblwKurswert.Tag, -1)


    End Sub

    ''' <summary>
    ''' Other costs are the euro amount plus the converted currency amount minus the bonus. Example:
    ''' 5 in euro, nothing in currency and a bonus of 2 give 3 in lblwsoEA.Tag.
    ''' </summary>
    Private Sub soEARechnen()
        '_____________________      Kaufpreis von Bezugsrechten    ______________________________
        Dim soEAEUR As Double, soEAWhrg As Double
        Dim Boni As Double

        'Euro
        If IsNumeric(txtwSoEA.Text) Then
            soEAEUR = CDbl(txtwSoEA.Text)
        Else
            soEAEUR = 0
        End If

        'In Werpapierwährung
        If IsNumeric(txtwSoEA_Whrg.Text) And IsNumeric(txt5WhrgKurs.Text) Then
            soEAWhrg = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwSoEA_Whrg.Text), CDbl(txt5WhrgKurs.Text))
        Else
            soEAWhrg = 0
        End If

        'Boni
        If IsNumeric(TxtwBoni.Text) Then
            Boni = CDbl(TxtwBoni.Text)
        Else
            Boni = 0
        End If

        lblwsoEA.Tag = soEAEUR + soEAWhrg - Boni 'Boni hier abziehne
        lblwsoEA.Text = FormatNumber(lblwsoEA.Tag, -1)
    End Sub

    ''' <summary>
    ''' Tax total is the sum of withholding tax, solidarity surcharge and church tax as entered in
    ''' euro, each non-numeric entry counting as 0.
    ''' </summary>
    Private Sub SteuerRechnen()
        Dim Abgeltungssteuer As Double
        Dim Soli As Double
        Dim Kirchensteuer As Double

        'Euroabgeltungssteuer
        If IsNumeric(txtwAbgeltungssteuer.Text) Then
            Abgeltungssteuer = CDbl(txtwAbgeltungssteuer.Text)
        Else
            Abgeltungssteuer = 0
        End If

        If IsNumeric(txtwSoli.Text) Then
            Soli = CDbl(txtwSoli.Text)
        Else
            Soli = 0
        End If

        If IsNumeric(txtwKirchensteuer.Text) Then
            Kirchensteuer = CDbl(txtwKirchensteuer.Text)
        Else
            Kirchensteuer = 0
        End If


        lblwSteuer.Tag = Abgeltungssteuer + Soli + Kirchensteuer
        lblwSteuer.Text = FormatNumber(lblwSteuer.Tag, -1)


    End Sub

    ''' <summary>
    ''' Combines the label Tags written by the other Rechnen methods, so those must run first.
    ''' Purchase: market value + interest + fees + other costs; sale or maturity: market value +
    ''' interest − fees − other costs − taxes. Example: 500, 0, 10, 5 and taxes 20 give 515 for a
    ''' purchase and 465 for a sale.
    ''' </summary>
    Private Sub GesamtRechnen()
        Dim dblStueckzins As Decimal

        Try

            'Stückzins
            If IsNumeric(txtwStueckzins.Text) Then
                txtwStueckzins.Tag = CDbl(txtwStueckzins.Text)
            Else
                txtwStueckzins.Tag = 0
            End If

            'Umrechnen
            If oWertpapier.oWP.wahrung = 0 Then
                dblStueckzins = CDec(txtwStueckzins.Tag)

            Else
                dblStueckzins = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwStueckzins.Tag), CDbl(txt5WhrgKurs.Tag))
            End If

            'Kauf
            If Byt_Kauf = 1 Then
                lblwGesamt.Tag = lblwKurswert.Tag + CDec(dblStueckzins) + lblwSpesen.Tag + lblwsoEA.Tag
            End If

            'Verkauf & Endfälllig
            If Byt_Kauf = 3 Or Byt_Kauf = 4 Then
                lblwGesamt.Tag = lblwKurswert.Tag + CDec(dblStueckzins) - lblwSpesen.Tag _
                               - lblwsoEA.Tag - lblwSteuer.Tag
            End If

            lblwGesamt.Text = FormatNumber(lblwGesamt.Tag, -1)

            ' The euro total is also shown converted back into the security currency.
            lblwGesamtWHRG.Text = FormatNumber(Class_KfmRechnen.EuroToWaehrung(lblwGesamt.Tag, txt5WhrgKurs.Tag), -1)

        Catch ex As Exception
            lblwGesamt.Text = ""
            lblwGesamt.Tag = 0
            lblwGesamtWHRG.Text = ""
            lblwGesamtWHRG.Tag = 0
        End Try

    End Sub

    Private Sub Felder_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt5Stueck.Validated, txt5Kurs.Validated, txt5WhrgKurs.Validated
        ' Piece count, price and rate change the market value and the converted fees and other
        ' costs, so all of them are recomputed before the total.
        KurswertRechnen()
        SpesenRechnen()
        soEARechnen()
        GesamtRechnen()
    End Sub

    Private Sub SteuerFelder_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwSoli.Validated, txtwKirchensteuer.Validated, txtwAbgeltungssteuer.Validated
        ' A tax change recomputes the taxes and the total; the market value is refreshed along
        ' with them.
        KurswertRechnen()
        SteuerRechnen()
        GesamtRechnen()
    End Sub

    Private Sub txtwStueckzins_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwStueckzins.Validated
        ' Accrued interest enters only the total.
        GesamtRechnen()
    End Sub

    Private Sub txtwSpesen_Whrg_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwSpesen.Validated, txtwSpesen_Whrg.Validated
        ' Either fee field affects only the fee sum and the total.
        SpesenRechnen()
        GesamtRechnen()
    End Sub

    Private Sub txtwSoEA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwSoEA_Whrg.Validated, txtwSoEA.Validated, TxtwBoni.Validated
        ' Other costs and bonus affect only lblwsoEA and the total.
        soEARechnen()
        GesamtRechnen()
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: copy and validate, sale-lock check, quantity check, save booking,
    ''' cash entry, price update, then set Result and hide. Any check that fails returns early,
    ''' leaving the dialog open with nothing saved.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Dim dlgErg As DialogResult

        '_____________________        Daten in oKaufVerkauf-Objekt schreiben      ______________________________
        If Aenderart <> M_prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Not Validierung() Then Exit Sub
            DatenFromFormToObj()
        End If

        '_____________________        dur noch-Meldung bei Verkauf falls Sperre      ______________________________

        If oWertpapier.oDetail.gesperrt_bis > Date.MinValue AndAlso Byt_Kauf = 3 Then 'nur verkauf
            If txtdDatum.Tag < oWertpapier.oDetail.gesperrt_bis Then
                dlgErg = MessageBox.Show("Die Wertpapiere sind bis " & oWertpapier.oDetail.gesperrt_bis.ToShortDateString & " gesperrt" & vbCrLf _
                  & " und dürfen normalerweise nicht verkauft werden." & vbCrLf & vbCrLf & vbCrLf _
                  & "Möchten Sie dennoch verkaufen?", "Wertpapiersperre", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If dlgErg = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        '_____________________      Prüfung, ob Verkauf von mehr Wertpapieren als vorhanden      ______________________________

        Dim strFehler As String = ""
        ' The security checks the holding against this change using mode, kind, booking key, date
        ' and quantity; strFehler receives the reason shown to the user.
        If Not oWertpapier.TesteKaufVerkaufAufAnzahlOK(Me.Aenderart, Me.Byt_Kauf, Me.ID_KV, oKaufVerkauf.Datum, CDbl(txt5Stueck.Tag), strFehler) Then          'checken
            MessageBox.Show("Für diese Änderung sind nicht genügend Wertpapiere im Bestand:" & vbCrLf & strFehler _
            & vbCrLf & vbCrLf & "Bitte überprüfen Sie Ihre Eingaben.", "Speichern ist nicht möglich!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '_____________________        neu/ändern/löschen       ______________________________
        oKaufVerkauf.DatenSpeichernInDB(Aenderart)

        'Cashkonto (wenn implementiert)
        CashKontoUmsatz()

        '_____________________      geänderten Kurs aktualisieren      ______________________________
        If Aenderart <> M_prog.eAenderArt.Loeschen Then
            'KursHistorie evtl. aktualisieren
            Dim strSQL As String
            Dim o As Object
            Dim WP_ID As System.Guid
            Const defaultwert = 0
            Dim intAnzahl As Integer

            'zuerst hole ich mir das letzte Kursdatum von diesem Wertpapier.
            strSQL = " SELECT  WP.dat_Kursdatum  FROM    (WP INNER JOIN VermVerb ON WP.ID = VermVerb.ID__idWP) WHERE   VermVerb.ID={Guid {" & Me.ID_VermVerb.ToString & "}}"

            'nur bei neueren Käufen Kurs in WP-Tabelle überschreiben
            o = Class_DBCmd.DB_Scalar(strSQL, M_Prog.oDB.Conn)
            ' The security's current price is overwritten only when it has no price date yet or
            ' the stored date is older than this booking, so an older booking never replaces a
            ' newer price.
            If IsDBNull(o) OrElse CDate(o) < oKaufVerkauf.Datum Then
                strSQL = " Select WP.ID FROM (WP INNER JOIN VermVerb ON WP.ID = VermVerb.ID__idWP) WHERE  VermVerb.ID ={Guid {" _
                    & Me.ID_VermVerb.ToString & "}}"
                WP_ID = Class_DBCmd.DB_Scalar(strSQL, M_Prog.oDB.Conn)
                ' dann überschreibe ich den Kurs der Aktie mit dem aktuelleren
                strSQL = "UPDATE WP SET dat_Kursdatum=" & Service.DatumInSQL(oKaufVerkauf.Datum) & ", "
                ' ToString follows the current culture, so a comma decimal separator is turned
                ' into the dot that the SQL text needs; the Kurse statements below do the same.
                strSQL = strSQL & " dbl_AktKurs=" & oKaufVerkauf.Kurs.ToString.Replace(",", ".")
                strSQL = strSQL & " WHERE ID={Guid {" & WP_ID.ToString & "}}"
                o = Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)    'evtl OIeinfach Nicht-1 -1 = (False) mgl.
                ' The returned row count is checked: a non-numeric result or 0 rows is reported as
                ' an error, but the save continues.
                If Not IsNumeric(o) OrElse CDbl(o) = Defaultwert Then
                    Class_Fehler.Fehler("Kurs wurde nicht in Tabelle WP gespeichert")
                End If
            End If


            ' hier wird jetzt in der KurseTabelle geprüft, ob ein entsprechender Kurseintrag vorhanden ist.
            ' Falls nicht, wird ein Neuer angelegt. War ursprünglich mal vor dem Kopieren der Kurse gedacht.
            ' War also Sicherheitshalber noch im Code geblieben.
            strSQL = "SELECT Count(*) FROM KURSE WHERE dat_Datum=" & Service.DatumInSQL(oKaufVerkauf.Datum.Date) & " AND ID__IDWP={Guid {" & oWertpapier.oWP.ID.ToString & "}}"
            intAnzahl = Class_DBCmd.DB_Scalar(strSQL, M_Prog.oDB.Conn)
            ' The price is also written into the daily price table for the booking date: an
            ' existing row gets its closing price replaced, otherwise a row is added with only the
            ' closing price set.
            If intAnzahl > 0 Then
                strSQL = " UPDATE Kurse " _
                     & " SET dbl_schluss=" & oKaufVerkauf.Kurs.ToString.Replace(",", ".") _
                     & " WHERE dat_Datum=" & Service.DatumInSQL(oKaufVerkauf.Datum.Date) _
                     & " AND ID__IDWP={Guid {" & oWertpapier.oWP.ID.ToString & "}}"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)

            Else
                strSQL = " INSERT INTO Kurse (ID__IDWP, dat_Datum, dbl_Erster, dbl_Hoch, dbl_Tief, dbl_Schluss, lon_Anzahl)" _
                       & " VALUES ({Guid {" & oWertpapier.oWP.ID.ToString & "}}, " & Service.DatumInSQL(oKaufVerkauf.Datum.Date) & ", NULL, NULL, NULL, " & oKaufVerkauf.Kurs.ToString.Replace(",", ".") & ", NULL )"
                Class_DBCmd.db_ExecuteNonQuery(strSQL, M_Prog.oDB.Conn)

            End If
            ' For foreign-currency securities the booking's exchange rate is stored in the rate
            ' history for the same date.
            If oWertpapier.oWP.wahrung > 0 Then Class_KursAktualisierung.Waehrungskurs_In_Historie_schreiben(oKaufVerkauf.Datum, oWertpapier.oWP.wahrung, oKaufVerkauf.WhrgKurs)
        End If
        oKaufVerkauf = Nothing
        ' Result is set only here, so the caller can tell a completed save from a cancel; hiding
        ' ends ShowDialog in the calling Aufruf method.
        Result = Aenderart
        Me.Hide()
    End Sub



    ''' <summary>
    ''' Keeps the cash-account entry in step with the booking. New bookings create an entry linked
    ''' by oKaufVerkauf.ID; edits load the entry linked to ID_KV and rewrite date, text and amount;
    ''' deletions load it and pass it to DatenSpeichernInDB in delete mode. If no linked entry is
    ''' found, the method jumps to Abbruch and changes nothing.
    ''' </summary>
    Private Sub CashKontoUmsatz()
        Dim oCash As New cCash
        With oCash

            If Aenderart = M_Prog.eAenderArt.Neu Then
                ' Purchases are posted as Soll, sales and maturities as Haben, each with the
                ' dialog total.
                Select Case Byt_Kauf
                    Case 1  'Kauf
                        .idDepot = Me.oWertpapier.oVermVerb.idDepot
                        .IDKaufVerkauf = oKaufVerkauf.ID
                        .Datum = Me.oKaufVerkauf.Datum
                        ' The text is cut to 50 characters; with a 20-character name, the prefix
                        ' "Kauf: ", the space and ", Kurs: " take 35, leaving 15 for the piece
                        ' count and the formatted price.
                        .Text = "Kauf: " & oKaufVerkauf.Stueck.ToString & " " & Strings.Left(lbl_Bezeichnung.Text, 20) & ", Kurs: " & FormatNumber(Me.oKaufVerkauf.Kurs, -1)
                        .Text = Strings.Left(.Text, 50)
                        .Soll = lblwGesamt.Tag
                    Case 3  'Verkauf
                        .idDepot = oWertpapier.oVermVerb.idDepot
                        .IDKaufVerkauf = oKaufVerkauf.ID
                        .Datum = oKaufVerkauf.Datum
                        .Text = "Verkauf: " & oKaufVerkauf.Stueck.ToString & " " & Strings.Left(lbl_Bezeichnung.Text, 20) & ", Kurs: " & FormatNumber(oKaufVerkauf.Kurs, -1)
                        .Text = Strings.Left(.Text, 50)
                        .Haben = lblwGesamt.Tag
                    Case 4  'Endfällig
                        .idDepot = oWertpapier.oVermVerb.idDepot
                        .IDKaufVerkauf = oKaufVerkauf.ID
                        .Datum = oKaufVerkauf.Datum
                        ' "Endfällig: " is two characters longer than "Verkauf: ", so the name is
                        ' cut to 18 to keep the same room.
                        .Text = "Endfällig: " & oKaufVerkauf.Stueck.ToString & " " & Strings.Left(lbl_Bezeichnung.Text, 18) & ", Kurs: " & FormatNumber(oKaufVerkauf.Kurs, -1)
                        .Text = Strings.Left(.Text, 50)
                        .Haben = lblwGesamt.Tag
                End Select
                oCash.DatenSpeichernInDB(Aenderart)
            End If

            If Aenderart = M_Prog.eAenderArt.Aendern Then
                ' An edit with no cash entry linked to ID_KV leaves the cash account untouched.
                If Not oCash.DatenLesenAusDB_anhand_ID_KaufVerkauf(ID_KV) Then GoTo Abbruch
                Select Case Byt_Kauf
                    Case 1  'Kauf
                        .Datum = Me.oKaufVerkauf.Datum
                        .Text = "Kauf: " & oKaufVerkauf.Stueck.ToString & " " & Strings.Left(lbl_Bezeichnung.Text, 20) & ", Kurs: " & FormatNumber(Me.oKaufVerkauf.Kurs, -1)
                        .Text = Strings.Left(.Text, 50)
                        .Soll = lblwGesamt.Tag
                    Case 3  'Verkauf
                        .Datum = oKaufVerkauf.Datum
                        .Text = "Verkauf: " & oKaufVerkauf.Stueck.ToString & " " & Strings.Left(lbl_Bezeichnung.Text, 20) & ", Kurs: " & FormatNumber(oKaufVerkauf.Kurs, -1)
                        .Text = Strings.Left(.Text, 50)
                        .Haben = lblwGesamt.Tag
                    Case 4  'Endfällig
                        .Datum = oKaufVerkauf.Datum
                        .Text = "Endfällig: " & oKaufVerkauf.Stueck.ToString & " " & Strings.Left(lbl_Bezeichnung.Text, 18) & ", Kurs: " & FormatNumber(oKaufVerkauf.Kurs, -1)
                        .Text = Strings.Left(.Text, 50)
                        .Haben = lblwGesamt.Tag
                End Select
                oCash.DatenSpeichernInDB(Aenderart)
            End If

            If Aenderart = M_Prog.eAenderArt.Loeschen Then
                ' The entry must be found first so that delete mode acts on the record linked to
                ' this booking.
                If Not oCash.DatenLesenAusDB_anhand_ID_KaufVerkauf(ID_KV) Then GoTo Abbruch
                .DatenSpeichernInDB(Aenderart)
            End If

        End With
        oCash = Nothing
        Exit Sub
Abbruch:
        oCash = Nothing
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Resets Result to Abbruch and hides the form without saving anything.
        Result = M_Prog.eAenderArt.Abbruch
        oKaufVerkauf = Nothing
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Recomputes every amount first so the labels checked at the end hold current values, then
    ''' checks inputs and derived totals in order; the first check returning a non-empty message
    ''' ends the function with its default False.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim boo As Boolean = False

        '______________  Prüfung ob Pflichtfelder gefüllt und auf Vernünftigkeit prüfen  __________________________

        Dim oVal As New Validierung1

        SpesenRechnen()
        KurswertRechnen()
        soEARechnen()
        SteuerRechnen()
        GesamtRechnen()

        With oVal

            ' Date, piece count, price and rate are mandatory; fee, tax, cost and bonus inputs are
            ' optional.
            If .Pruefe_Datum(txtdDatum, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function

            If .Pruefe_DoubleZahl(txt5Stueck, True, 2, 0, 0) <> "" Then Exit Function
            If .Pruefe_DoubleZahl(txt5Kurs, True, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_DoubleZahl(txt5WhrgKurs, True, 2, 0, 0) <> "" Then Exit Function

            If .Pruefe_Betrag(txtwSpesen, False, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwSpesen_Whrg, False, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwAbgeltungssteuer, False, 0, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwSoli, False, 0, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwKirchensteuer, False, 0, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwSoEA, False, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwSoEA_Whrg, False, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(TxtwBoni, False, 1, 0, 0) <> "" Then Exit Function

            ' Market value, fee sum, other costs and total are checked as required values as well.
            If .Pruefe_Betrag(lblwKurswert, True, 1, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwStueckzins, Art_1Aktie2Fonds3Anleihe = 3, 0, 0, 0) <> "" Then Exit Function       'Nur für Anleihen
            If .Pruefe_Betrag(lblwSpesen, True, 0, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(lblwsoEA, True, 0, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(lblwGesamt, True, 0, 0, 0) <> "" Then Exit Function

        End With
        oVal = Nothing

        boo = True

        Return boo
    End Function


    ''' <summary>
    ''' Copies the form values into oKaufVerkauf, reading Tags rather than texts, so oForm.STEtoTag
    ''' and Validierung must run first, as but_OK_Click does.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        With oKaufVerkauf
            .idVermVerb = Me.ID_VermVerb
            .ISIN = Lbl_ISIN.Text
            .Kauf = Byt_Kauf

            ' The date part comes from the date field and the time part from the time picker; a
            ' picker at 14:30:00 gives the entered day at 14:30:00.
            .Datum = New Date(CDate(txtdDatum.Tag).Year, CDate(txtdDatum.Tag).Month, CDate(txtdDatum.Tag).Day, dtp_Uhrzeit.Value.Hour, dtp_Uhrzeit.Value.Minute, dtp_Uhrzeit.Value.Second)

            ' Art gets the text matching the kind code; an unknown code leaves Art unchanged.
            Select Case .Kauf
                Case 1  'Kauf
                    .Art = "Kauf"
                Case 2  'Ertrag
                    .Art = "Ertrag"

                Case 3  'Verkauf
                    .Art = "Verkauf"
                Case 4  'Endfällig
                    .Art = "Endfällig"
                Case Else
            End Select

            .Stueck = CDbl(txt5Stueck.Tag)
            .Kurs = CDbl(txt5Kurs.Tag)

            .WhrgKurs = CDbl(txt5WhrgKurs.Tag)

            .SpesenEUR = CDbl(txtwSpesen.Tag)
            .SpesenWhrg = CDbl(txtwSpesen_Whrg.Tag)
            .SpesenGesamt = CDbl(lblwSpesen.Tag)

            .Abgeltungssteuer = CDbl(txtwAbgeltungssteuer.Tag)
            .Soli = CDbl(txtwSoli.Tag)
            .Kirchensteuer = CDbl(txtwKirchensteuer.Tag)


            .soEAEUR = CDbl(txtwSoEA.Tag)
            .soEAWhrg = CDbl(txtwSoEA_Whrg.Tag)
            .Boni = CDbl(TxtwBoni.Tag)

            .Stueckzins = CDbl(txtwStueckzins.Tag)

            .soEAGesamt = CDbl(lblwsoEA.Tag)

            If Byt_Kauf = 1 Then .Gesamt = CDbl(lblwGesamt.Tag * -1) 'Negative Gesamtsumme bei Kauf kommt daher das ALLE Soll-Buchungen negativ geschrieben werden. EDV Vorzeichen.
            If Byt_Kauf = 3 Or Byt_Kauf = 4 Then .Gesamt = CDbl(lblwGesamt.Tag)
            ' New bookings get a timestamp from the current time as an OLE date rounded to five
            ' decimals and scaled by 100000, e.g. 2.123456 becomes 212346; edits leave Timestamp
            ' as it is on the object.
            If Aenderart = M_Prog.eAenderArt.Neu Then .Timestamp = (Math.Round(CDbl(Now.ToOADate), 5) * 100000)
            .Gesamt = CDbl(lblwGesamt.Tag)

        End With

    End Sub

    ''' <summary>
    ''' Read-only access to Result for callers after ShowDialog returns.
    ''' </summary>
    Public ReadOnly Property get_Result() As M_prog.eAenderArt
        'Wenn "Abbrechen" gedrückt wird, signalisiert keine Änderung/Löschung.

        Get
            get_Result = Result
        End Get
    End Property


    ''' <summary>
    ''' Computes accrued interest from the bond's interest data, the booking date, the maturity date
    ''' and the nominal value, and shows the amount and day count in label_Stueckzins; intZinstage
    ''' is filled by the call.
    ''' </summary>
    Private Sub but_Stuckzinsrechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Stuckzinsrechnen.Click

        oForm.ValiDatum(txtdDatum)
        oForm.ValiBetrag(txt5Stueck)
        Dim dblStueckzins As Double
        Dim intZinstage As Integer

        ' A missing date, marked by Date.MinValue in the Tag, ends the calculation; the same holds
        ' for a non-numeric piece count or one marked by Double.MinValue.
        If txtdDatum.Tag = Date.MinValue Then Exit Sub
        If Not IsNumeric(txt5Stueck.Tag) OrElse txt5Stueck.Tag = Double.MinValue Then Exit Sub      'bei 0 kann mit 0 immer multipliziert werden.

        intZinstage = 0
        dblStueckzins = Class_KfmRechnen.RechnenStueckzins(oWertpapier.oWP.JN1, oWertpapier.oWP.ZinslaufAb, oWertpapier.oWP.ErsterZinsTermin, CDate(txtdDatum.Tag), oWertpapier.oVermVerb.Enddatum, oWertpapier.oWP.Zinsintervall, CDbl(txt5Stueck.Tag), oWertpapier.oWP.Zinssatz1, intZinstage)

        label_Stueckzins.Text = Format(dblStueckzins, "n") & "  für " & intZinstage.ToString & " Tage"
        label_Stueckzins.Tag = dblStueckzins
        If Not label_Stueckzins.Tag Is Nothing Then
            ' An empty interest field takes the computed value directly; a different entered value
            ' is replaced only if the user answers Yes, and an equal one stays as it is.
            If txtwStueckzins.Text = "" Then
                txtwStueckzins.Text = FormatNumber(label_Stueckzins.Tag, -1)
                txtwStueckzins.Tag = label_Stueckzins.Tag
            ElseIf CDbl(txtwStueckzins.Text) <> dblStueckzins Then
                Dim dlgErg As DialogResult
                dlgErg = MessageBox.Show("Erfassten Stückzinsbetrag mit berechneten Betrag " & FormatNumber(label_Stueckzins.Tag, -1) & " überschreiben?", "Stückzinsberechnung", MessageBoxButtons.YesNo)
                If dlgErg = Windows.Forms.DialogResult.Yes Then
                    txtwStueckzins.Text = FormatNumber(label_Stueckzins.Tag, -1)
                    txtwStueckzins.Tag = label_Stueckzins.Tag
                End If
            End If
        End If

    End Sub

    Private Sub but_InfoErwerbAm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_InfoErwerbAm.Click

        ' Shows a short explanation of the value date next to the date field.
        oForm.FeldInfo("Info Erwerb am", "Wertstellung der Abrechnung." & vbCrLf & "I.d.R. 2 Börsentage nach Schlußtag/Handelstag." & vbCrLf & "Siehe Wertstellung (Valuta) auf Kaufabrechnung oder Kontoauszug.", txtdDatum)

    End Sub

End Class
