''' <summary>
''' Translates between a numeric interval code and its German display text, long or abbreviated, and
''' turns an amount paid per interval into a yearly or monthly amount. Codes 1, 2, 3, 6 and 12 count
''' months per payment, while 13 marks a weekly interval, so the date and amount functions handle 13
''' separately. GetIntervallNr reverses GetIntervall, and the string overload of
''' Get_monatlicherBetrag goes through it, so its texts must match the ones returned there exactly.
''' </summary>
Module M_EinAus


    ''' <summary>
    ''' Any code other than 1, 2, 3, 6, 12 or 13 yields an empty string, the same as in
    ''' GetIntervallKurz.
    ''' </summary>
    Public Function GetIntervall(ByVal AllXMon As Byte) As String

        '---------------------------------------------------------------
        'Umrechnung der Monataszahl auf Text
        '---------------------------------------------------------------

        Select Case AllXMon
            Case 1
                Return "monatlich"
            Case 2
                Return "alle 2 Monate"
            Case 3
                Return "vierteljährlich"
            Case 6
                Return "halbjährlich"
            Case 12
                Return "jährlich"
            Case 13
                Return "wöchentlich"
            Case Else
                Return ""
        End Select

    End Function


    Public Function GetIntervallKurz(ByVal AllXMon As Byte) As String

        '---------------------------------------------------------------
        'Umrechnung der Monataszahl auf Text
        '---------------------------------------------------------------

        Select Case AllXMon
            Case 1
                Return "mtl."
            Case 2
                Return "2-mtl."
            Case 3
                Return "vtlj."
            Case 6
                Return "halbj."
            Case 12
                Return "jährl."
            Case 13
                Return "wöch."
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' The text must match one of the long forms from GetIntervall; abbreviated forms or any other
    ''' text give 0, which the amount functions turn into an amount of 0.
    ''' </summary>
    Public Function GetIntervallNr(ByVal sAllXMon As String) As Byte

        '---------------------------------------------------------------
        'Umrechnung des Textes auf Monatszahl
        '---------------------------------------------------------------

        Select Case sAllXMon

            Case "wöchentlich"
                Return 13
            Case "monatlich"
                Return 1
            Case "alle 2 Monate"
                Return 2
            Case "vierteljährlich"
                Return 3
            Case "halbjährlich"
                Return 6
            Case "jährlich"
                Return 12
            Case Else
                Return 0

        End Select

    End Function

    ''' <summary>
    ''' The date Anzahl intervals after Start: weeks for 13, otherwise IntervallNr months each.
    ''' </summary>
    Public Function Get_Termin(ByVal Start As Date, ByVal Anzahl As Integer, ByVal IntervallNr As Byte) As Date
        If IntervallNr = 13 Then Return Start.AddDays(7 * Anzahl)
        Return Start.AddMonths(IntervallNr * Anzahl)
    End Function

    Public Function Get_JaehrlicherBetrag(ByVal Betrag As Double, ByVal IntervallNr As Byte) As Double

        Select Case IntervallNr
            Case 1, 2, 3, 6, 12
                ' Dividing by the months per payment gives the monthly amount, and times 12 gives
                ' the yearly one; for example 300 every 3 months gives 300 / 3 * 12 = 1200.
                Return Betrag / IntervallNr * 12
            Case 13

                '52,1428571 = 365 / 7
                Return Betrag * 52.1428571

            ' Unknown codes, including 0 from GetIntervallNr, give 0 instead of raising an error.
            Case Else
                Return 0
        End Select

    End Function

    Public Function Get_monatlicherBetrag(ByVal Betrag As Double, ByVal IntervallNr As Byte) As Double

        Select Case IntervallNr
            Case 1, 2, 3, 6, 12
                Return Betrag / IntervallNr
            Case 13
                ' A weekly amount is scaled to a year and then spread over 12 months, so 10 per
                ' week gives about 521.43 / 12 ≈ 43.45.
                Return Betrag * 52.1428571 / 12
            Case Else
                Return 0
        End Select

    End Function

    Public Function Get_monatlicherBetrag(ByVal Betrag As Double, ByVal sIntervall As String) As Double

        Dim i As Byte
        ' Mapping the text to its code first lets this overload follow the same rules as the
        ' numeric one; for example "vierteljährlich" gives 3, so 90 becomes 30.
        i = GetIntervallNr(sIntervall)

        Select Case i
            Case 1, 2, 3, 6, 12
                Return Betrag / i
            Case 13
                Return Betrag * 52.1428571 / 12
            Case Else
                Return 0
        End Select

    End Function

End Module
