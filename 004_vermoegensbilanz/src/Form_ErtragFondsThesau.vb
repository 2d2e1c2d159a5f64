''' <summary>
''' Collects an income entry for a fund (a date and a Stueck amount) and saves it as a cKaufVerkauf
''' record. The constructor keeps the security and starts the window helper. AufrufNEU fills the IDs
''' and labels, sets the mode to Neu and shows the form modally. On OK, the text boxes are copied to
''' their Tag values, checked, copied into oKaufVerkauf and saved. The caller then reads Result,
''' which stays Abbruch unless OK completes.
''' </summary>
Friend Class Form_ErtragFondsThesau

    Private oWertpapier As Class_Wertpapier

    Private oKaufVerkauf As New cKaufVerkauf

    Private ID_VermVerb As System.Guid
    Private ID_KV As System.Guid
    Private Byt_Kauf As Byte
    Private oForm As New Class_Fenster(Me)
    Private Aenderart As M_Prog.eAenderArt

    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private boTest As Boolean = False
    Private Art_1Aktie2Fonds3Anleihe As Byte


    Public Sub New(ByVal oAktie1 As Class_Wertpapier)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        oWertpapier = oAktie1
        oForm.FormStarten()
    End Sub
    ''' <summary>
    ''' Sets Kauf to 1 and the mode to Neu, then blocks in ShowDialog until one of the buttons hides
    ''' the form.
    ''' </summary>
    Public Sub AufrufNEU(ByVal KZ_1Kauf_3Verkauf_4Endfaellig As Byte, ByVal ID_VV1 As System.Guid, ByVal Bezeichnung As String, ByVal ISIN As String)
        ID_VermVerb = ID_VV1
        Art_1Aktie2Fonds3Anleihe = 2 'Fonds

        KZ_1Kauf_3Verkauf_4Endfaellig = 1
        Byt_Kauf = 1
        lbl_Bezeichnung.Text = Bezeichnung
        Lbl_ISIN.Text = ISIN

        Aenderart = M_Prog.eAenderArt.Neu
        Me.ShowDialog()
    End Sub
    Private Sub Form_ErtragFondsThesau_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Aenderart
            Case M_Prog.eAenderArt.Neu : Me.Text &= " | Neuanlage "
            Case M_Prog.eAenderArt.aendern : Me.Text &= " | ändern "
            Case M_Prog.eAenderArt.Loeschen : Me.Text &= " | löschen "
        End Select
    End Sub
    Private Sub Form_ErtragFondsThesau_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Strings der Textfelder steuern!
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            ' DatenFromFormToObj reads the Tag values, which this call fills from the text boxes,
            ' so it must run first.
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
            DatenFromFormToObj()
        End If
        ' In delete mode no field is refreshed, so the record is saved with whatever it already
        ' holds.
        oKaufVerkauf.DatenSpeichernInDB(Aenderart)

        oKaufVerkauf = Nothing
        Result = Aenderart
        ' Hide rather than Close keeps the form alive, so the caller can still read Result.
        Me.Hide()
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        oKaufVerkauf = Nothing
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Each early Exit Function returns the Boolean default False, so True comes back only when
    ''' both checks pass.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim FehlerMeldung As String = ""
        Dim boReturn As Boolean = False

        Dim Val As New Validierung1
        With Val
            ' Datum
            FehlerMeldung = .Pruefe_Datum(Me.txtdDatum, True)
            If FehlerMeldung <> "" Then Exit Function
            ' Stürke
            FehlerMeldung = .Pruefe_DoubleZahl(Me.txt5Stueck, True, 2)
            If FehlerMeldung <> "" Then Exit Function
        End With
        Val = Nothing
        boReturn = True
        Return boReturn
    End Function
    Private Sub DatenFromFormToObj()
        With oKaufVerkauf
            .idVermVerb = ID_VermVerb
            .ISIN = Me.Lbl_ISIN.Text
            .Kauf = Byt_Kauf
            .Datum = CDate(txtdDatum.Tag)
            .Art = "Ertrag"
            .Stueck = CDbl(txt5Stueck.Tag)
            .Kurs = 0
            ' A zero rate from the security is replaced by 1 rather than stored.
            .WhrgKurs = oWertpapier.oWP.waehrungskurs
            If .WhrgKurs = 0 Then .WhrgKurs = 1
            .SpesenEUR = 0
            .SpesenWhrg = 0
            .SpesenGesamt = 0
            .Abgeltungssteuer = 0
            .Soli = 0
            .Kirchensteuer = 0
            .soEAEUR = 0
            .soEAWhrg = 0
            .Boni = 0
            .Stueckzins = 0
            .soEAGesamt = 0
            ' The OLE date holds days before the point and the time of day after it. Rounding to
            ' five decimals and multiplying by 100000 moves that time fraction into the integer
            ' part of the stamp.
            .Timestamp = CStr(Math.Round(CDbl(Now.ToOADate), 5) * 100000)
            .Gesamt = 0
        End With
    End Sub
    Public ReadOnly Property get_Result() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property
End Class
