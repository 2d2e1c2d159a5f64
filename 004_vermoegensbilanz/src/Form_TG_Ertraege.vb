' Shows and edits one interest-income entry for a call-money account and saves it through a
' cEinAusEinzeln object. The caller constructs the form, calls Aufruf with the mode, record ID,
' contract ID, currency and bank and account data, then reads Get_Result after the form hides
' itself. Aufruf loads the record into the controls' Tag values. Ende converts the
' foreign-currency amount, validates the input unless deleting, writes the Tags back to the object
' and saves it. Only a successful save replaces the default Abbruch result with the mode.
Option Explicit On


Class Form_TG_Ertraege
    '----------------------------------------------------------------------------------
    'Beschreibung: Fomular_TG_Ertraege
    '----------------------------------------------------------------------------------
    '


#Region "-- Fomular - Variablen -------------------------------------------------------"

    Private AenderArt As M_Prog.eAenderArt = M_Prog.eAenderArt.Leer
    ''' <summary>
    ''' Stays Abbruch unless Ende completes a save, so closing or cancelling reports Abbruch to the
    ''' caller.
    ''' </summary>
    Private result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private oForm As New Class_Fenster(Me)
    Private oEAE As New cEinAusEinzeln
    Private ID_Vertrag As Guid
    Private sKI As String
    Private ID As Guid
    Private sWhrg As String
    Private bInhaber As Byte
    Private ID_KI_VP As Guid
    Private sKontoNr As String
    Private Auslandsbank As Boolean
    Private bSpeicherFehler As Boolean

#End Region

#Region "-- Form - Eigenschaften -------------------------------------------------------"
    Friend ReadOnly Property Get_Result() As M_Prog.eAenderArt
        Get
            Return result
        End Get
    End Property

    Friend WriteOnly Property Ueberschrift() As String
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

#End Region

#Region "-- Aufruf - Format_Load - Laden ------------------------------------------------"


    Friend Sub New()
        InitializeComponent()
        Text = " Zinserträge "
        oForm.FormStarten()
    End Sub

    Friend Sub Aufruf(ByVal AenderArt1 As M_Prog.eAenderArt, ByVal ID1 As Guid, ByVal IDVertrag1 As Guid, ByVal sWhrg1 As String, _
                ByVal ID_KI_VP1 As Guid, ByVal sKI1 As String, ByVal bInhaber1 As Byte, ByVal sKontoNr1 As String, ByVal Auslandsbank1 As Boolean)
        AenderArt = AenderArt1
        ID = ID1
        ID_Vertrag = IDVertrag1
        ' The currency is upper-cased and trimmed here, so the later comparisons with "EUR" in
        ' Aufruf and Validierung need no further normalising.
        sWhrg = sWhrg1.ToUpper.Trim
        ID_KI_VP = ID_KI_VP1
        bInhaber = bInhaber1
        sKontoNr = sKontoNr1
        Auslandsbank = Auslandsbank1
        sKI = sKI1

        Listen_laden()

        Daten_Laden()

        Lbl_Whrg.Text = sWhrg

        ' Compares the raw enum values. The captions show 1 as new entry, 0 as display and 3 as
        ' delete; both 0 and 3 call ControlsSperren(True). Case 3 also shows the delete question.
        Select Case AenderArt
            Case 1
                Text &= " | Neuanlage"
            Case 0
                Text &= " | anzeigen"
                oForm.ControlsSperren(True)
            Case 3
                lbl_Loeschfrage.Visible = True
                oForm.ControlsSperren(True)
                Text &= " | löschen"
            Case 2
                Text &= " | ändern"
        End Select

        ' The exchange rate, the euro gross and the withholding-tax fields are visible only for
        ' foreign currencies, matching the conversion in Eurobetrag_berechnen.
        If sWhrg <> "EUR" Then
            txt4WKurs.Visible = True
            LblweBrutto.Visible = True
            txtpQuellensteuer.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label7.Visible = True
        End If

    End Sub

    Private Sub Listen_laden()
    End Sub

    Private Sub Daten_Laden()
        Try
            ' A new entry gets a fresh GUID and returns before anything is read, so the controls
            ' keep their initial contents. Other modes read the existing row by ID.
            If AenderArt = M_Prog.eAenderArt.Neu Then _
                ID = Guid.NewGuid()

            oEAE.ID = ID

            If AenderArt <> M_Prog.eAenderArt.Neu Then _
                oEAE.DatenLesenAusDB(ID) _
                Else Exit Sub

            With oEAE

                txtdDatum.Tag = .Datum

                '' ========= WÄHRUNGS KOMM   =========

                txtwBrutto.Tag = .eBrutto / .wBrutto
                Lbl_Whrg.Tag = .waehrung
                txt4WKurs.Tag = .WKurs
                LblweBrutto.Tag = .eBrutto

                txtpQuellensteuer.Tag = .QuellensteuerP
                txtwBetragNetto.Tag = .Netto

                ' For EUR the gross field holds Brutto. Otherwise it holds the foreign gross
                ' wBrutto, and the euro label holds Brutto.
                If .waehrung.ToUpper = "EUR" Then
                    txtwBrutto.Tag = .Brutto
                Else
                    txtwBrutto.Tag = .wBrutto
                    LblweBrutto.Tag = .Brutto
                End If
            End With
            ' Runs only after every Tag has been set from the loaded record.
            oForm.TagToSTE()

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_VersDeckung > Daten_Laden")
        End Try
    End Sub

    Private Sub txtwBrutto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt4WKurs.Validated, txtwBrutto.Validated
        Eurobetrag_berechnen()
    End Sub

    Private Sub Eurobetrag_berechnen()
        ' Uses the label text, which Aufruf set to the normalised currency, so euro entries need
        ' no conversion.
        If Lbl_Whrg.Text.ToUpper = "EUR" Then _
            Exit Sub

        If IsNumeric(txtwBrutto.Text) AndAlso IsNumeric(txt4WKurs.Text) Then
            ' Converts only when both the amount and the rate are numeric. The euro result goes
            ' into Tag, which Validierung and Daten_Speichern read, and the formatted text is what
            ' is shown.
            LblweBrutto.Tag = Class_KfmRechnen.WaehrungToEuro(CDbl(txtwBrutto.Text), CDbl(txt4WKurs.Text))
            LblweBrutto.Text = FormatNumber(LblweBrutto.Tag, -1)
        Else
            LblweBrutto.Text = ""
        End If

    End Sub
#End Region

#Region "-- Speichern und Validierung - Aktionen ----------------------------------------"

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub Ende()
        ' Recalculates first, so the net-amount check compares against a euro gross that matches
        ' the current inputs even if the last edit did not fire Validated.
        Eurobetrag_berechnen()

        oForm.STEtoTag()

        ' Deleting skips validation, because the locked controls still hold the loaded values.
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            If Not Validierung() Then Exit Sub
        End If

        '========================================================
        bSpeicherFehler = False
        Daten_Speichern()

        ' Daten_Speichern reports its own exceptions; when saving failed the form stays open and
        ' the mode is not returned.
        If bSpeicherFehler Then Exit Sub
        result = AenderArt
        Me.Hide()
    End Sub

    Private Function Validierung() As Boolean
        Validierung = False
        Dim oValid As New Validierung1

        ' Each check returns an empty string on success. The first non-empty result ends the
        ' function with False.
        If oValid.Pruefe_Datum(txtdDatum) <> "" Then Exit Function

        If oValid.Pruefe_Betrag(txtwBrutto, True) <> "" Then Exit Function
        If oValid.Pruefe_DoubleZahl(txt4WKurs, sWhrg <> "EUR") <> "" Then Exit Function
        If oValid.Pruefe_DoubleZahl(txtpQuellensteuer) <> "" Then Exit Function
        If oValid.Pruefe_Betrag(txtwBetragNetto, sWhrg <> "EUR", 1) <> "" Then Exit Function
        ' The last net-amount check gets 0 and the euro gross as extra arguments. For EUR the
        ' gross is taken from txtwBrutto.Tag, otherwise from the converted LblweBrutto.Tag.
        If sWhrg = "EUR" Then
            If oValid.Pruefe_Betrag(txtwBetragNetto, True, , 0, CDbl(txtwBrutto.Tag)) <> "" Then Exit Function
        Else
            If oValid.Pruefe_Betrag(txtwBetragNetto, True, , 0, CDbl(LblweBrutto.Tag)) <> "" Then Exit Function
        End If

        oValid = Nothing

        Validierung = True
    End Function


    Private Sub Daten_Speichern()
        Try
            With oEAE

                '======= NEU =============================================================
                If AenderArt = M_Prog.eAenderArt.Neu Then _
                    .idFremd = ID_Vertrag   ' Fremdschlüssel

                '===================================================
                If AenderArt = M_Prog.eAenderArt.Neu Or AenderArt = M_Prog.eAenderArt.Aendern Then
                    ' The foreign key and the customer ID are set only for new entries. Changes
                    ' keep the values read in Daten_Laden.
                    If AenderArt = M_Prog.eAenderArt.Neu Then _
                        .idKunde = M_Prog.IDKunde

                    .einaus = True
                    .Datum = CDate(txtdDatum.Tag)

                    '' ========= WÄHRUNGS KOMM   =========
                    .waehrung = CStr(Lbl_Whrg.Tag)
                    .WKurs = CDbl(txt4WKurs.Tag)
                    ' Mirrors the loading logic. A euro entry stores the same amount in eBrutto
                    ' and Brutto, while a foreign entry stores the entered amount in wBrutto and
                    ' the converted amount in both euro fields.
                    If .waehrung.ToUpper = "EUR" Then
                        .eBrutto = CDbl(txtwBrutto.Tag)
                        .Brutto = CDbl(txtwBrutto.Tag)
                    Else
                        .wBrutto = CDbl(txtwBrutto.Tag)
                        .Brutto = CDbl(LblweBrutto.Tag)
                        .eBrutto = CDbl(LblweBrutto.Tag)
                    End If

                    .QuellensteuerP = CDbl(txtpQuellensteuer.Tag)
                    .Netto = CDbl(txtwBetragNetto.Tag)

                    ' Foreign banks always get Art 3. A domestic entry gets 1, or 4 if any
                    ' withholding tax is given, e.g. 25 gives 4 and 0 keeps 1.
                    If Not Auslandsbank Then
                        .Art = 1
                        If .QuellensteuerP > 0 Then _
                            .Art = 4
                    Else : .Art = 3
                    End If

                    .ArtText = 0
                    ' Only foreign currencies are appended, e.g. "usd" gives "Zinsertrag Tagesgeld
                    ' USD".
                    .Bezeichnung = CStr("Zinsertrag Tagesgeld" + IIf(.waehrung.ToUpper = "EUR", "", " " & .waehrung.ToUpper))

                    '============== KI_ND =====================
                    .idKI = ID_KI_VP
                    .sKI = sKI
                    .Inhaber = bInhaber
                    .sKontoNr = sKontoNr
                End If

                ' Runs for every mode. For a delete, no fields are changed before the call, so the
                ' object still holds the record read in Daten_Laden.
                .DatenSpeichernInDB(AenderArt)

            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_TG_Ertraege > Daten_Speichern")
            ' Setting the flag keeps Ende from hiding the form or setting the result.
            bSpeicherFehler = True
        End Try

    End Sub

#End Region

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
  
End Class
