''' <summary>
''' A modal dialog that creates, edits or deletes one interest income entry (a cEinAusEinzeln
''' object) attached to a contract. Callers enter through AufrufNEU for a new entry or Aufruf for an
''' existing one. Each stores the context, fills the category list, reads data, clears Start and
''' then blocks in ShowDialog until the form hides itself. Values move between controls and the
''' object through each control's Tag, synchronised by oForm's TagToSTE and STEtoTag. On OK the form
''' recalculates, validates, copies the Tags into the object and saves it with the current change
''' kind, and Result tells the caller what happened.
''' </summary>
Public Class Form_ErtragZins
    Private oErtrag As New cEinAusEinzeln
    Private ID_Vertrag As Guid
    Private ID_Ertrag As Guid
    Private oForm As New Class_Fenster(Me)
    Private Aenderart As eAenderArt
    ''' <summary>
    ''' Starts as Abbruch, so a dialog closed any way other than OK reports a cancellation.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' While True, the Validated handler skips recalculation so filling the controls during setup
    ''' does not trigger Rechnen; it is cleared just before ShowDialog.
    ''' </summary>
    Private Start As Boolean = True

    Private Art As Long
    Private sArt As String
    Private txt_sKontoNr As String
    Private byt_Inhaber As Byte
    Private txt_sKI As String
    Private ID_idKI As Guid

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fenster initialisieren
        oForm.FormStarten()
    End Sub

    Public Sub AufrufNEU(ByVal ID_Vertrag1 As Guid, ByVal Bezeichnung As String, ByVal waehrung As String, ByVal sArt1 As String, ByVal byt_Inhaber As Byte, ByVal txt_sKontoNr As String, ByVal txt_sKi As String, ByVal ID__idKI As Guid)
        Me.ID_Vertrag = ID_Vertrag1
        Me.sArt = sArt1
        Me.lbl_Bezeichnung.Text = Bezeichnung
        ' The check is case-insensitive, so "eur" also hides the foreign currency group, while for
        ' example "USD" shows it and puts the code into both currency labels.
        If waehrung = "" OrElse waehrung.ToUpper = "EUR" Then
            Me.GroupControlWHRG.Visible = False
        Else
            Me.GroupControlWHRG.Visible = True
            Me.LabelWaehrung1.Text = waehrung
            Me.LabelWaehrung2.Text = waehrung
        End If
        Me.txt_sKontoNr = txt_sKontoNr
        Me.byt_Inhaber = byt_Inhaber
        Me.txt_sKI = txt_sKi
        Me.ID_idKI = ID__idKI
        Aenderart = eAenderArt.Neu
        ListenLaden()
        Daten_lesen()
        Start = False
        Me.ShowDialog()
    End Sub

    Friend Sub Aufruf(ByVal ID_Ertr1 As Guid, ByVal Aenderart1 As eAenderArt, ByVal Bezeichnung As String, ByVal sArt1 As String, ByVal byt_Inhaber As Byte, ByVal txt_sKontoNr As String, ByVal txt_sKi As String, ByVal ID__idKI As Guid)
        Me.Aenderart = Aenderart1
        Me.ID_Ertrag = ID_Ertr1
        Me.lbl_Bezeichnung.Text = Bezeichnung
        Me.sArt = sArt1
        Me.txt_sKontoNr = txt_sKontoNr
        Me.byt_Inhaber = byt_Inhaber
        Me.txt_sKI = txt_sKi
        Me.ID_idKI = ID__idKI
        ListenLaden()
        Daten_lesen()
        ' Delete mode only locks the controls; OK still saves, but it skips validation and the
        ' copy from the form.
        If Me.Aenderart = eAenderArt.Loeschen Then
            Me.lbl_LoeschText.Visible = True
            oForm.ControlsSperren(True)
        End If
        Start = False
        Me.ShowDialog()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Text = " Ertrag"
        Select Case Aenderart
            Case eAenderArt.Neu
                Me.Text = Me.Text & " | neu "
            Case eAenderArt.Aendern
                Me.Text = Me.Text & " | ändern "
            Case eAenderArt.Loeschen
                Me.Text = Me.Text & " | löschen "
        End Select
    End Sub

    Private Sub ListenLaden()
        ' Only "bv" fills the category combo; for any other kind the list stays as designed.
        Select Case LCase(sArt)
            Case "bv"
                Service.ComboFuellen_Listen(Me.ComiErtragsart, "BVErtragArtZins", False)
            Case Else
        End Select
    End Sub

    Private Sub Daten_lesen()
        With oErtrag
            ' For a new entry nothing is read, so the controls keep their empty defaults.
            If Aenderart = eAenderArt.Neu Then
            Else
                ' The stored record overrides the caller's contract id and label text.
                oErtrag.DatenLesenAusDB(ID_Ertrag)
                ID_Vertrag = .idFremd
                Me.lbl_Bezeichnung.Text = .Bezeichnung
                Me.txtdDatum.Tag = .Datum
                Me.ComiErtragsart.Tag = .ArtText
                Art = .Art
                Me.txtweBrutto.Tag = .eBrutto
                ' Here the group shows for any non-empty stored currency, including EUR, unlike
                ' the rule in AufrufNEU.
                If .waehrung = "" Then
                    Me.GroupControlWHRG.Visible = False
                Else
                    Me.GroupControlWHRG.Visible = True
                End If
                Me.LabelWaehrung1.Text = .waehrung
                Me.LabelWaehrung2.Text = .waehrung
                Me.txtwWBrutto.Tag = .wBrutto
                Me.txtpWKurs.Tag = .WKurs
                Me.txtpQuellensteuer.Tag = .QuellensteuerP
                Me.txtwNetto.Tag = .Netto
                ' Tags are pushed into the controls first, because Rechnen works on the control
                ' text.
                oForm.TagToSTE()
                Rechnen()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Converts the foreign gross to euros by dividing by the rate and rounding to two places, then
    ''' adds the euro gross. Example: 110 at rate 1.10 gives 100.00, and with a euro gross of 50 the
    ''' total is 150.00. A non-numeric input leaves the converted part blank with Tag 0.
    ''' </summary>
    Private Sub Rechnen()
        If IsNumeric(Me.txtwWBrutto.Text) AndAlso _
          IsNumeric(Me.txtpWKurs.Text) Then
            Me.lblwWEBrutto.Tag = Class_KfmRechnen.KfmRunden(CDbl(Me.txtwWBrutto.Text) / CDbl(Me.txtpWKurs.Text), 2)
            Me.lblwWEBrutto.Text = FormatNumber(Me.lblwWEBrutto.Tag)
        Else
            Me.lblwWEBrutto.Text = ""
            Me.lblwWEBrutto.Tag = 0
        End If

        ' The Tag is reset before summing, otherwise repeated calls would keep adding to the old
        ' total.
        Me.lblwBrutto.Tag = 0
        If IsNumeric(Me.txtweBrutto.Text) Then
            Me.lblwBrutto.Tag += CDbl(Me.txtweBrutto.Text)
        End If
        If IsNumeric(Me.lblwWEBrutto.Text) Then
            Me.lblwBrutto.Tag += CDbl(Me.lblwWEBrutto.Text)
        End If

        Me.lblwBrutto.Text = FormatNumber(Me.lblwBrutto.Tag)
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If Aenderart <> eAenderArt.Loeschen Then
            Rechnen()
            ' Rechnen runs before STEtoTag, so the derived gross labels are current when they are
            ' validated and copied.
            oForm.STEtoTag()
            If Validierung() = False Then
                Exit Sub
            End If
            DatenFromFormToObj()
        End If
        oErtrag.DatenSpeichernInDB(Aenderart)
        ' The object is released after saving, and the form is only hidden, so the caller can
        ' still read Result.
        oErtrag = Nothing
        Result = Aenderart
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        oErtrag = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first one that returns a message; only when every
    ''' branch passes does the Else set OK.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim OK As Boolean = False
        Dim oV As New Validierung1
        With oV
            If .Pruefe_Datum(Me.txtdDatum, True, Date.MinValue, Date.MinValue) <> "" Then

            ElseIf .Pruefe_comi(Me.ComiErtragsart, True) <> "" Then

            ElseIf .Pruefe_Betrag(Me.txtweBrutto, False, 0, 0, 0) <> "" Then

            ElseIf .Pruefe_Betrag(Me.txtwWBrutto, False, 0, 0, 0) <> "" Then

            ' The branch below demands a rate when a foreign gross above zero exists, treating
            ' Double.MinValue in the rate Tag as no rate entered.
            ElseIf .Pruefe_DoubleZahl(Me.txtpWKurs, False, 2, 0, 0) <> "" Then

            ElseIf Me.txtwWBrutto.Tag > 0 And Me.txtpWKurs.Tag = Double.MinValue Then
                Class_Fehler.Validierungsfehler(Me.txtpWKurs, 1, "Währungskurs", "Eingabe erforderlich, wenn Bruttobetrag erfasst.")

            ElseIf .Pruefe_DoubleZahl(Me.txtpQuellensteuer, False, 2, 0, 0) <> "" Then

            ElseIf .Pruefe_Betrag(Me.lblwBrutto, True, 0, 0, 0) <> "" Then

            ElseIf .Pruefe_Betrag(Me.txtwNetto, True, 2, 0, 0) <> "" Then

            ElseIf Me.lblwBrutto.Tag < Me.txtwNetto.Tag Then
                Class_Fehler.Validierungsfehler(Me.txtwNetto, 1, "Brutto-Netto", "Bruttoertrag ist kleiner als Nettoertrag")
            Else
                OK = True
            End If
        End With


        Return OK
    End Function

    Private Sub DatenFromFormToObj()
        With oErtrag
            ' The customer id is set only for new entries; edits keep the stored one.
            If Aenderart = eAenderArt.Neu Then .idKunde = IDKunde
            .idFremd = ID_Vertrag
            .einaus = True
            .Bezeichnung = ComiErtragsart.Text
            ' The category text serves as the description and is cut to 30 characters.
            .Bezeichnung = Microsoft.VisualBasic.Left(.Bezeichnung, 30)
            .Datum = Me.txtdDatum.Tag
            .ArtText = Me.ComiErtragsart.Tag
            ' The match is case-sensitive here, unlike ListenLaden, and only "bv" sets Art to 1.
            Select Case sArt
                Case "bv"
                    .Art = 1
            End Select
            .eBrutto = Me.txtweBrutto.Tag
            ' With the currency group hidden, any typed foreign values are discarded and stored as
            ' an empty currency with Double.MinValue amounts.
            If Me.GroupControlWHRG.Visible = False Then
                .waehrung = ""
                .wBrutto = Double.MinValue
                .WKurs = Double.MinValue
            Else
                .waehrung = Me.LabelWaehrung1.Text
                .wBrutto = Me.txtwWBrutto.Tag
                .WKurs = Me.txtpWKurs.Tag
            End If

            ' The gross is rebuilt from the Tags and skips parts holding Double.MinValue. Example:
            ' an empty euro gross and a converted 100 give Brutto 100.
            Me.lblwBrutto.Tag = 0
            If Me.txtweBrutto.Tag > Double.MinValue Then
                Me.lblwBrutto.Tag += Me.txtweBrutto.Tag
            End If
            If Me.lblwWEBrutto.Tag > Double.MinValue Then
                Me.lblwBrutto.Tag += Me.lblwWEBrutto.Tag
            End If


            .Brutto = Me.lblwBrutto.Tag
            .QuellensteuerP = Me.txtpQuellensteuer.Tag
            .Netto = Me.txtwNetto.Tag

            ' Account, holder and institute come unchanged from the caller's arguments.
            .sKontoNr = txt_sKontoNr
            .Inhaber = byt_Inhaber
            .sKI = txt_sKI
            .idKI = ID_idKI
        End With
    End Sub

    Friend ReadOnly Property get_Result() As eAenderArt
        Get
            Return Me.Result
        End Get
    End Property

    ''' <summary>
    ''' Any of the three amount boxes recalculates the derived gross once its input is validated,
    ''' except during setup.
    ''' </summary>
    Private Sub Textboxen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwWBrutto.Validated, txtpWKurs.Validated, txtweBrutto.Validated
        If Start = True Then
        Else
            Rechnen()
        End If
    End Sub

End Class
