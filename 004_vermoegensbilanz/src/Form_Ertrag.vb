''' <summary>
''' A modal dialog that creates, edits or deletes one income entry (dividend or distribution) of a
''' security, then books the matching cash movement. Callers open it through AufrufNEU for a new
''' entry or Aufruf for edit/delete. Both set the mode, fill the income-type list, load data, clear
''' Start and call ShowDialog. OK validates, fills oErtrag, checks holdings on the entry date, saves
''' the entry and then the linked cash booking. Result is the mode after a successful save, or
''' Abbruch on cancel. The form only hides, so the caller reads Result afterwards.
''' </summary>
Friend Class Form_Ertrag
   Dim oAktie As Class_Wertpapier
   Private oErtrag As New cEinAusEinzeln
   Private ID_Vertrag, ID_Ertrag As Guid
   Private Byt_Kauf As Byte = 2
   Dim oForm As New Class_Fenster(Me)
   Dim Aenderart As M_Prog.eAenderArt
   Friend Result As M_Prog.eAenderArt = eAenderArt.Abbruch
   Dim boTest As Boolean = False
   ''' <summary>
   ''' Stays True until an entry method has finished loading, so the Validated handler does not
   ''' recalculate while fields are still being filled.
   ''' </summary>
   Private Start As Boolean = True
   Private wpArt, Art As Long
   Private wpBezeichnung As String
   Sub New(ByVal oAktie1 As Class_Wertpapier)

      ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
      InitializeComponent()
      ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
      oAktie = oAktie1

      oForm.FormStarten()
   End Sub
   Public Sub AufrufNEU(ByVal ID_Vertrag1 As Guid, ByVal Bezeichnung As String, ByVal ISIN As String, _
                  ByVal waehrung As String, ByVal WPArt1 As Long)
      ID_Vertrag = ID_Vertrag1
      wpArt = WPArt1
      wpBezeichnung = Bezeichnung
      lbl_Bezeichnung.Text = Bezeichnung
      Lbl_ISIN.Text = ISIN

      ' An empty currency or EUR hides the foreign-currency group. DatenFromFormToObj then stores
      ' no currency and Double.MinValue for the foreign gross and rate.
      If waehrung = "" Or waehrung.ToUpper = "EUR" Then
         GroupControlWHRG.Visible = False
      Else
         GroupControlWHRG.Visible = True
         LabelWaehrung1.Text = waehrung
         LabelWaehrung2.Text = waehrung
      End If

      Aenderart = eAenderArt.Neu

      ' The type list is filled before Daten_lesen assigns the stored type to the combo's Tag.
      ListenLaden()
      Daten_lesen()

      ' ShowDialog blocks until OK or Cancel hides the form.
      Start = False
      ShowDialog()
   End Sub
   Public Sub Aufruf(ByVal ID_Ertr1 As Guid, ByVal Aenderart1 As M_Prog.eAenderArt, ByVal Bezeichnung As String, ByVal ISIN As String, _
                  ByVal WPArt1 As Long)

      Aenderart = Aenderart1
      ID_Ertrag = ID_Ertr1
      wpBezeichnung = Bezeichnung
      Lbl_ISIN.Text = ISIN
      wpArt = WPArt1
      ListenLaden()
      Daten_lesen()

      ' Delete mode shows the warning and locks the controls. OK then skips recalculation and
      ' validation and deletes the loaded record as it is.
      If Aenderart = eAenderArt.Loeschen Then
         lbl_LoeschText.Visible = True
         oForm.ControlsSperren(True)
      End If

      Start = False
      ShowDialog()
   End Sub
   Private Sub Form_Ertrag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.Text = " Ertrag"

      Select Case Aenderart
         Case eAenderArt.Neu
            Me.Text &= " | neu "
         Case eAenderArt.Aendern
            Me.Text &= " | ändern "
         Case eAenderArt.Loeschen
            Me.Text &= " | löschen "
      End Select
   End Sub

   ''' <summary>
   ''' Share codes 105020100/300/500 get the share income types, and the range 105030000–105039999
   ''' gets the fund types. Any other code leaves the combo unfilled.
   ''' </summary>
   Private Sub ListenLaden()
      Select Case wpArt
         Case 105020100, 105020300, 105020500
            Call Service.ComboFuellen_Listen(ComiErtragsart, "ArtWPErtragAktie", False)
         Case 105030000 To 105039999
            Call Service.ComboFuellen_Listen(ComiErtragsart, "ArtWPErtragFonds", False)
         Case Else
      End Select
   End Sub
   Private Sub Daten_lesen()

      With oErtrag
         ' A new entry loads nothing here, because AufrufNEU has already set ID_Vertrag and the
         ' labels.
         If Aenderart = eAenderArt.Neu Then Exit Sub
         oErtrag.DatenLesenAusDB(ID_Ertrag)

         ' The contract link comes from the stored record, so saving an edit keeps it.
         ID_Vertrag = .idFremd

         lbl_Bezeichnung.Text = .Bezeichnung
         txtdDatum.Tag = .Datum
         ComiErtragsart.Tag = .ArtText
         Art = .Art
         txtweBrutto.Tag = .eBrutto
         ' Unlike AufrufNEU, only an empty currency hides the group here, so a stored "EUR" keeps
         ' it visible.
         If .waehrung = "" Then
            GroupControlWHRG.Visible = False
         Else
            GroupControlWHRG.Visible = True
         End If

         LabelWaehrung1.Text = .waehrung
         LabelWaehrung2.Text = .waehrung
         txtwWBrutto.Tag = .wBrutto
         txtpWKurs.Tag = .WKurs

         txtpQuellensteuer.Tag = .QuellensteuerP
         txtwNetto.Tag = .Netto
         ' The Tags are moved into the controls before Rechnen, which reads the controls' Text.
         oForm.TagToSTE()

         Rechnen()
      End With
   End Sub
   ''' <summary>
   ''' Converted gross is foreign gross divided by rate, rounded to 2 places, and total gross adds
   ''' the domestic gross. Example: 110 foreign at rate 1.10 gives 100.00, and with 20 domestic the
   ''' total is 120.00. A non-numeric part is left out.
   ''' </summary>
   Private Sub Rechnen()

      If IsNumeric(txtwWBrutto.Text) AndAlso IsNumeric(txtpWKurs.Text) Then
         lblwWEBrutto.Tag = KfmRunden(CDbl(txtwWBrutto.Text) / CDbl(txtpWKurs.Text), 2)
         lblwWEBrutto.Text = FormatNumber(lblwWEBrutto.Tag)
      Else
         lblwWEBrutto.Text = ""
         lblwWEBrutto.Tag = 0
      End If

      ' The Tag is reset first so repeated calls do not accumulate.
      lblwBrutto.Tag = 0
      If IsNumeric(txtweBrutto.Text) Then
         lblwBrutto.Tag += CDbl(txtweBrutto.Text)
      End If

      If IsNumeric(lblwWEBrutto.Text) Then
         lblwBrutto.Tag += CDbl(lblwWEBrutto.Text)
      End If

      lblwBrutto.Text = FormatNumber(lblwBrutto.Tag)

   End Sub
   Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
      If Aenderart <> eAenderArt.Loeschen Then
         Rechnen()
         oForm.STEtoTag()
         If Validierung() = False Then Exit Sub
         DatenFromFormToObj()
      End If

      If Aenderart <> eAenderArt.Loeschen Then

         Dim Fehlertext As String = ""
         ' Income on a date with no holding is refused, and the dialog stays open for correction.
         If oAktie.TesteErtragAufAnzahlOK(CDate(txtdDatum.Tag), Fehlertext) = False Then
            MessageBox.Show("Ausschüttung ohne Wertpapierbestand:" & vbCrLf & _
                                                           Fehlertext & vbCrLf & vbCrLf & _
                                                           "Bitte überprüfen Sie Ihre Eingaben." _
                                      , "Speichern ist nicht möglich!", MessageBoxButtons.OK, _
                                       MessageBoxIcon.Error)
            Exit Sub
         End If

      End If

      ' CashKontoUmsatz reads oErtrag's ID, date and description after this save, so the order
      ' matters.
      oErtrag.DatenSpeichernInDB(Aenderart)

      '--Cash --
      Call CashKontoUmsatz()

      oErtrag = Nothing
      ' Result is set only after both saves, so the caller sees the mode only on success.
      Result = Aenderart
      Me.Hide()
   End Sub
   ''' <summary>
   ''' A new entry credits the net amount to the depot's cash account, keyed by the income ID. Edit
   ''' and delete look up that booking by ID_Ertrag and quietly do nothing if none is found. The
   ''' text is "Ertrag: " plus at most 37 characters of the description.
   ''' </summary>
   Private Sub CashKontoUmsatz()
      Dim oCash As New cCash
      With oCash   '-eigenen Bank- oder Privatkonto abbuchen-----
         If Aenderart = eAenderArt.Neu Then
            .idDepot = oAktie.oVermVerb.idDepot
            .IDKaufVerkauf = oErtrag.ID
            .Datum = oErtrag.Datum
            .Text = "Ertrag: " & Strings.Left(oErtrag.Bezeichnung, 37)
            .Haben = txtwNetto.Tag
            oCash.DatenSpeichernInDB(Aenderart)
         End If

         If Aenderart = eAenderArt.Aendern Or Aenderart = eAenderArt.Loeschen Then
            If .DatenLesenAusDB_anhand_ID_KaufVerkauf(ID_Ertrag) = False Then
               oCash = Nothing
               Exit Sub
            End If
            If Aenderart = eAenderArt.Aendern Then
               .Datum = oErtrag.Datum
               .Text = "Ertrag: " & Strings.Left(oErtrag.Bezeichnung, 37)
               .Haben = txtwNetto.Tag
            End If
            oCash.DatenSpeichernInDB(Aenderart)
         End If

      End With
      oCash = Nothing
   End Sub
   Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
      Result = eAenderArt.Abbruch
      oErtrag = Nothing
      Me.Hide()
   End Sub
   ''' <summary>
   ''' Each check returns non-empty text on failure, and Exit Function then leaves the default
   ''' False. Only the final line returns True.
   ''' </summary>
   Private Function Validierung() As Boolean
      Dim oValid As New Validierung1

      With oValid
         If .Pruefe_Datum(txtdDatum, True, Date.MinValue, Date.MinValue) <> "" Then Exit Function
         If .Pruefe_Betrag(txtweBrutto, False, 0, 0, 0) <> "" Then Exit Function
         If .Pruefe_Betrag(txtwWBrutto, False, 0, 0, 0) <> "" Then Exit Function
         If .Pruefe_DoubleZahl(txtpWKurs, False, 2, 0, 0) <> "" Then Exit Function

         ' Double.MinValue marks an empty field. A foreign gross of 50 with no rate is rejected.
         If (txtwWBrutto.Tag > 0 And txtpWKurs.Tag = Double.MinValue) Then
            Call Validierungsfehler(txtpWKurs, 1, "Währungskurs", "Eingabe erforderlich, wenn Bruttobetrag erfasst.")
            Exit Function
         End If

         If .Pruefe_DoubleZahl(txtpQuellensteuer, False, 2, 0, 0) <> "" Then Exit Function

         If .Pruefe_Betrag(lblwBrutto, True, 0, 0, 0) <> "" Then Exit Function
         If .Pruefe_Betrag(txtwNetto, True, 2, 0, 0) <> "" Then Exit Function

         ' A gross of 120 with a net of 130 is rejected.
         If lblwBrutto.Tag < txtwNetto.Tag Then
            Validierungsfehler(txtwNetto, 1, "Brutto-Netto", "Bruttoertrag ist kleiner als Nettoertrag")
            Exit Function
         End If
      End With
      Validierung = True
   End Function
   Private Sub DatenFromFormToObj()
      Dim DepotID As Guid
      Dim Hausbank As String

      With oErtrag
         .idFremd = ID_Vertrag
         .einaus = True

         ' The description is the type text, a space and the security name, cut to 30 characters.
         .Bezeichnung = ComiErtragsart.Text & " " & wpBezeichnung
         .Bezeichnung = Strings.Left(.Bezeichnung, 30)
         .Datum = txtdDatum.Tag
         .ArtText = ComiErtragsart.Tag

         ' For shares with type 1–3, and for every fund, a foreign depot gives 12/32. Otherwise no
         ' withholding tax (0 or empty) gives 11/31 and any withholding gives 13/33. Other cases
         ' leave .Art unchanged.
         Select Case wpArt
            Case 105020100, 105020300, 105020500
               Select Case .ArtText
                  Case 1, 2, 3
                     If oAktie.Auslandsdepot Then
                        .Art = 12
                     End If

                     If oAktie.Auslandsdepot = False Then
                        If txtpQuellensteuer.Tag = 0 OrElse txtpQuellensteuer.Tag = Double.MinValue Then
                           .Art = 11
                        Else
                           .Art = 13
                        End If
                     End If
               End Select
            Case 105030000 To 105039999
               If oAktie.Auslandsdepot Then
                  .Art = 32
               End If

               If oAktie.Auslandsdepot = False Then
                  If txtpQuellensteuer.Tag = 0 Or txtpQuellensteuer.Tag = Double.MinValue Then
                     .Art = 31
                  Else
                     .Art = 33
                  End If
               End If
         End Select

         .eBrutto = txtweBrutto.Tag

         If GroupControlWHRG.Visible = False Then
            .waehrung = ""
            .wBrutto = Double.MinValue
            .WKurs = Double.MinValue
         Else
            .waehrung = LabelWaehrung1.Text
            .wBrutto = txtwWBrutto.Tag
            .WKurs = txtpWKurs.Tag
         End If

         ' Gross is rebuilt from the Tags, skipping parts that hold Double.MinValue, and is stored
         ' as Brutto.
         lblwBrutto.Tag = 0
         If txtweBrutto.Tag > Double.MinValue Then
            lblwBrutto.Tag += txtweBrutto.Tag
         End If
         If lblwWEBrutto.Tag > Double.MinValue Then
            lblwBrutto.Tag += lblwWEBrutto.Tag
         End If

         .Brutto = lblwBrutto.Tag
         .QuellensteuerP = txtpQuellensteuer.Tag
         .Netto = txtwNetto.Tag

         .Inhaber = oAktie.oVertrag.Vertragseigner
         .sKontoNr = oAktie.Get_sErtragskonto

         ' Hausbank starts empty, and after the call it and DepotID are stored as the bank fields
         ' of the entry.
         Hausbank = ""
         oAktie.DepotID_DepotBank_ermitteln(Hausbank, DepotID)
         .sKI = Hausbank
         .idKI = DepotID


         .idKunde = oAktie.oVertrag.idKunde

      End With
   End Sub
   Public ReadOnly Property get_Result() As M_Prog.eAenderArt
      Get
         Return Result
      End Get
   End Property
   ''' <summary>
   ''' Leaving a gross or rate box refreshes the computed gross labels once loading has finished.
   ''' </summary>
   Private Sub Textboxen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                    txtwWBrutto.Validated, txtpWKurs.Validated, _
                                    txtweBrutto.Validated
      If Start = True Then Exit Sub
      Rechnen()
   End Sub

End Class
