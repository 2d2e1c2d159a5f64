''' <summary>
''' Computes the net amount of a capital income after deducting withholding tax (Quellensteuer),
''' ZastAbgSteuer, Soli and Kirchensteuer. NettoBerechnen copies its arguments into fields and
''' clears the previous deductions. It then picks a rule set by year and Art; the chosen private
''' routine fills the deduction fields from SteuerBrutto. Netto is Brutto minus their sum. The
''' results stay in the fields, so the Get_ properties report the most recent NettoBerechnen call.
''' Years before 2007 and unlisted Art values leave every deduction at zero, so netto equals brutto.
''' </summary>
Public Class Class_Steuerrechnen

    Dim Brutto, SteuerBrutto As Decimal
    Dim Netto As Decimal
    Dim Quellensteuer As Decimal
    Dim Quellensteuersatz As Double
    Dim Soli As Decimal
    ''' <summary>
    ''' Percent applied to ZastAbgSteuer, not to the income itself.
    ''' </summary>
    Const SoliSatz As Double = 5.5
    Dim ZastAbgSteuer As Decimal = 0
    Dim ZastAbgSteuerSatz As Double = 0
    Dim Kirchensteuer As Decimal
    Dim KirchensteuerSatz As Double = 0
    ''' <summary>
    ''' Exempt amount subtracted from the tax base before a rate is applied.
    ''' </summary>
    Dim Freigestellt As Decimal = 0
    Dim Art As Long
    Dim Jahr As Integer

    ReadOnly Property Get_Quellensteuer() As Decimal
        Get
            Return Quellensteuer
        End Get
    End Property
    ReadOnly Property Get_AbgSteuer() As Decimal
        Get
            Return ZastAbgSteuer
        End Get
    End Property
    ''' <summary>
    ''' After the 2009 rules this holds the effective rate derived from the unrounded tax, not the
    ''' fixed 25.
    ''' </summary>
    ReadOnly Property Get_AbgSteuerSatz() As Decimal
        Get
            Return ZastAbgSteuerSatz
        End Get
    End Property

    ReadOnly Property Get_Soli() As Decimal
        Get
            Return Soli
        End Get
    End Property

    ReadOnly Property Get_Kirchensteuer() As Decimal
        Get
            Return Kirchensteuer
        End Get
    End Property

    Function NettoBerechnen(ByVal Art_ As Long, ByVal Jahr_ As Integer, ByVal Brutto_ As Decimal,
                      ByVal Steuerbrutto_ As Decimal, ByVal Kirchensteuersatz_ As Double, ByVal Quellensteuersatz_ As Double,
                      Optional ByVal Freigestellt_ As Double = 0) As Decimal
        Art = Art_
        Jahr = Jahr_
        Brutto = Brutto_
        SteuerBrutto = Steuerbrutto_
        KirchensteuerSatz = Kirchensteuersatz_
        Quellensteuersatz = Quellensteuersatz_
        Freigestellt = Freigestellt_
        ZastAbgSteuer = 0
        Soli = 0
        Kirchensteuer = 0
        Quellensteuer = 0
        ZastAbgSteuer = 0

        ' Only 2007 and 2008 use the 30 percent rules and 2009 onward the 25 percent rules;
        ' earlier years compute nothing.
        If Jahr < 2009 And Jahr >= 2007 Then Call Bis2009()
        If Jahr >= 2009 Then Call Ab2009()
        ' Deductions are computed on SteuerBrutto but subtracted from Brutto, so the two may
        ' differ.
        Netto = Brutto - (Quellensteuer + ZastAbgSteuer + Soli + Kirchensteuer)
        Return Netto
    End Function

    Private Sub Bis2009()
        ZastAbgSteuerSatz = 30
        Select Case Art
            Case 1, 91 'Kapitalvermögen ab 2007
                Call ZastSoli()
            Case 11, 31 'sonstige Einkünfte halbe Einkünfte
                Call HalbeinkuenfteVerfahren()
            Case 3, 4, 12, 13, 32, 33, 92, 93
                Call NurQuellensteuerabzug()
        End Select
    End Sub

    Private Sub Ab2009()
        ZastAbgSteuerSatz = 25
        Select Case Art
            Case 1, 2, 4, 11, 13, 23, 27, 31, 33, 91, 93
                Call AbgStSoliKiStQuSt2009()
            Case 3, 12, 32, 92 'Kemmunaler Steuerbonus Erbengemeinschaft/Grunderwerbsbonus  Erbengemeinschaft
                Call NurQuellensteuerabzug()
        End Select
    End Sub

    Private Sub ZastSoli()
        ' Example: SteuerBrutto 1000 and Freigestellt 200 give 800 * 30 / 100 = 240, then Soli 240
        ' * 5.5 / 100 = 13.20.
        ZastAbgSteuer = Class_KfmRechnen.KfmRunden((SteuerBrutto - Freigestellt) * ZastAbgSteuerSatz / 100, 2)
        ' An exemption larger than the base would give a negative tax, so it is clamped, and Soli
        ' becomes zero too.
        If ZastAbgSteuer < 0 Then ZastAbgSteuer = 0
        'Freistellungsauftrag kann nur auf  vollen Betrag gruppert sein
        Soli = Class_KfmRechnen.KfmRunden(ZastAbgSteuer * SoliSatz / 100, 2)
    End Sub


    Private Sub HalbeinkuenfteVerfahren()
        ' Only half the income is taxed and the exemption is taken from that half: 1000 with 200
        ' exempt gives (500 - 200) * 30 / 100 = 90.
        ZastAbgSteuer = Class_KfmRechnen.KfmRunden(((SteuerBrutto / 2) - Freigestellt) * ZastAbgSteuerSatz / 100, 2)
        If ZastAbgSteuer < 0 Then ZastAbgSteuer = 0
        'Freistellungsauftrag kann nur auf  vollen Betrag gruppert sein
        Soli = Class_KfmRechnen.KfmRunden(ZastAbgSteuer * SoliSatz / 100, 2)
    End Sub

    Private Sub AbgStSoliKiStQuSt2009()
        ' A zero base exits early, and the rate set by Ab2009 stays at 25.
        If SteuerBrutto = 0 Then
            ZastAbgSteuer = 0
            Quellensteuer = 0
            Soli = 0
            Kirchensteuer = 0
            Exit Sub
        End If

        ' Clamping a negative rate keeps it from raising the tax in the formula below.
        If Quellensteuersatz < 0 Then Quellensteuersatz = 0
        If Quellensteuersatz > 0 Then
            Quellensteuer = Class_KfmRechnen.KfmRunden(SteuerBrutto * Quellensteuersatz / 100, 2)
        Else
            Quellensteuer = 0
        End If
        ' Church tax is deducted inside the 25 percent rate: the divisor 4 + k/100 lowers the base
        ' tax, and any foreign rate is credited four times over. Example: base 1000, no foreign
        ' rate, k = 9 gives 1000 / 4.09 = 244.4988.
        ZastAbgSteuer = (SteuerBrutto - Freigestellt - 4 * (Quellensteuersatz * (SteuerBrutto - Freigestellt) / 100)) / (4 + KirchensteuerSatz / 100)
        If ZastAbgSteuer < 0 Then ZastAbgSteuer = 0
        If SteuerBrutto - Freigestellt > 0 Then
            ' The rate comes from the unrounded amount, e.g. 244.4988 * 100 / 1000 = 24.45.
            ZastAbgSteuerSatz = Math.Round((ZastAbgSteuer * 100) / (SteuerBrutto - Freigestellt), 2)
        Else
            ZastAbgSteuerSatz = 0
        End If

        ZastAbgSteuer = Class_KfmRechnen.KfmRunden(ZastAbgSteuer, 2)  'Kapitalertragsteuersatz 25%
        Soli = Class_KfmRechnen.KfmRunden(ZastAbgSteuer * SoliSatz / 100, 2)  'Solidaritätszuschlag 5,5%
        ' The divisor above uses any KirchensteuerSatz, but church tax is only charged for rates
        ' of 8 or 9.
        If KirchensteuerSatz = 8 Then 'Kirchensteuer Bayern u Baden-Württemberg 8%
            Kirchensteuer = (ZastAbgSteuer * 8) / 100
            Kirchensteuer = Class_KfmRechnen.KfmRunden(Kirchensteuer, 2)
        ElseIf KirchensteuerSatz = 9 Then
            Kirchensteuer = (ZastAbgSteuer * 9) / 100
            Kirchensteuer = Class_KfmRechnen.KfmRunden(Kirchensteuer, 2)
        Else
            Kirchensteuer = 0
        End If
    End Sub

    Private Sub NurQuellensteuerabzug()
        ' Only the foreign tax is deducted, on the full SteuerBrutto with no exemption, so the
        ' reported rate is zero.
        ZastAbgSteuerSatz = 0
        If Quellensteuersatz > 0 Then
            Quellensteuer = Class_KfmRechnen.KfmRunden(SteuerBrutto * Quellensteuersatz / 100, 2)
        Else
            Quellensteuer = 0
        End If
    End Sub

End Class
