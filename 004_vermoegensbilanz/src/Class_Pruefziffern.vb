''' <summary>
''' Checks ISIN-style identifiers by recomputing the last character as a check digit. Both functions
''' uppercase the input and expand each letter before the last character into two digits, from A=10
''' to Z=35. They then weight those digits from the right, alternately by 2 and 1, and add up the
''' digits of the products; the check digit is (10 − sum mod 10) mod 10. isISINok accepts only 12
''' characters and turns any exception into False, while isISok takes any length and lets exceptions
''' from bad input reach the caller.
''' </summary>
Public Class Class_Pruefziffern

    Public Function isISINok(ByVal sISIN As String) As Boolean
        Try
            Dim iPos As Integer
            Dim iMulti As Byte
            Dim iLen As Integer
            Dim sCalc As String
            Dim s As String
            Dim sISINCode As String = ""
            Dim sMulti As String
            Dim sSumme As String
            Dim lSumme As Long
            Dim sBuch As String
            Dim sISINOhnePruef As String

            ' Length is tested before anything else, so any input other than exactly 12 characters
            ' is rejected without arithmetic.
            If Not Len(sISIN) = 12 Then Return False

            sISINOhnePruef = UCase(sISIN)
            sISINOhnePruef = Mid(sISINOhnePruef, 1, 11)

            'ISIN-Code erzeugen
            For iPos = 1 To 12
                ' The loop runs to 12 over an 11-character string; at position 12 Mid returns an
                ' empty string, which falls through to Case Else and appends nothing.
                sBuch = Mid(sISINOhnePruef, iPos, 1)
                Select Case sBuch
                    Case "A"
                        sISINCode = sISINCode & "10"
                    Case "B"
                        sISINCode = sISINCode & "11"
                    Case "C"
                        sISINCode = sISINCode & "12"
                    Case "D"
                        sISINCode = sISINCode & "13"
                    Case "E"
                        sISINCode = sISINCode & "14"
                    Case "F"
                        sISINCode = sISINCode & "15"
                    Case "G"
                        sISINCode = sISINCode & "16"
                    Case "H"
                        sISINCode = sISINCode & "17"
                    Case "I"
                        sISINCode = sISINCode & "18"
                    Case "J"
                        sISINCode = sISINCode & "19"
                    Case "K"
                        sISINCode = sISINCode & "20"
                    Case "L"
                        sISINCode = sISINCode & "21"
                    Case "M"
                        sISINCode = sISINCode & "22"
                    Case "N"
                        sISINCode = sISINCode & "23"
                    Case "O"
                        sISINCode = sISINCode & "24"
                    Case "P"
                        sISINCode = sISINCode & "25"
                    Case "Q"
                        sISINCode = sISINCode & "26"
                    Case "R"
                        sISINCode = sISINCode & "27"
                    Case "S"
                        sISINCode = sISINCode & "28"
                    Case "T"
                        sISINCode = sISINCode & "29"
                    Case "U"
                        sISINCode = sISINCode & "30"
                    Case "V"
                        sISINCode = sISINCode & "31"
                    Case "W"
                        sISINCode = sISINCode & "32"
                    Case "X"
                        sISINCode = sISINCode & "33"
                    Case "Y"
                        sISINCode = sISINCode & "34"
                    Case "Z"
                        sISINCode = sISINCode & "35"
                    Case Else
                        ' Digits pass through unchanged; any other character, such as a hyphen, is
                        ' kept too and later makes CLng throw, which the Catch turns into False.
                        sISINCode = sISINCode & sBuch
                End Select
            Next

            'Berechnen
            iLen = Len(sISINCode)
            iMulti = 2
            sMulti = ""
            ' The weight starts at 2 on the rightmost digit and alternates, so the digit next to
            ' the check position is always doubled. Each product is prepended as text, so a
            ' doubled 7 contributes "14", whose digits are summed separately below.
            For iPos = iLen To 1 Step -1
                sCalc = Mid(sISINCode, iPos, 1)
                lSumme = iMulti * CLng(sCalc)
                sMulti = CStr(lSumme) & sMulti
                If iMulti = 2 Then
                    iMulti = 1
                Else
                    iMulti = 2
                End If
            Next
            sSumme = ""
            lSumme = 0
            iLen = Len(sMulti)
            ' Adding single characters of sMulti gives the digit sum of all products, which
            ' handles products of 10 or more.
            For iPos = 1 To iLen
                s = Mid(sMulti, iPos, 1)
                lSumme = lSumme + CLng(s)
            Next
            ' Example: a digit sum of 45 gives 45 mod 10 = 5, then 10 − 5 = 5; a sum of 50 gives
            ' 0, then 10, which the next line maps back to 0.
            lSumme = lSumme Mod 10
            lSumme = 10 - lSumme
            If lSumme = 10 Then lSumme = 0
            ' Compared against the 12th character of the original argument; a letter in that
            ' position never equals the computed digit, so it yields False.
            If Mid(sISIN, 12, 1) = CStr(lSumme) Then Return True Else Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same algorithm without the length check or the Try block: the last character of a string of
    ''' any length is treated as the check digit.
    ''' </summary>
    Public Function isISok(ByVal sISIN As String) As Boolean
        Dim iPos As Integer
        Dim iMulti As Byte
        Dim iLen As Integer
        Dim sCalc As String
        Dim s As String
        Dim sISINCode As String = ""
        Dim sMulti As String
        Dim sSumme As String
        Dim lSumme As Long
        Dim sBuch As String
        Dim sISINOhnePruef As String

        sISINOhnePruef = UCase(sISIN)
        ' An empty argument gives a length of −1 here, which makes Mid throw; a single character
        ' leaves nothing to expand, so the digit sum 0 yields check digit 0.
        sISINOhnePruef = Mid(sISINOhnePruef, 1, Len(sISINOhnePruef) - 1)

        'ISIN-Code erzeugen
        For iPos = 1 To Len(sISINOhnePruef)
            sBuch = Mid(sISINOhnePruef, iPos, 1)
            Select Case sBuch
                Case "A"
                    sISINCode = sISINCode & "10"
                Case "B"
                    sISINCode = sISINCode & "11"
                Case "C"
                    sISINCode = sISINCode & "12"
                Case "D"
                    sISINCode = sISINCode & "13"
                Case "E"
                    sISINCode = sISINCode & "14"
                Case "F"
                    sISINCode = sISINCode & "15"
                Case "G"
                    sISINCode = sISINCode & "16"
                Case "H"
                    sISINCode = sISINCode & "17"
                Case "I"
                    sISINCode = sISINCode & "18"
                Case "J"
                    sISINCode = sISINCode & "19"
                Case "K"
                    sISINCode = sISINCode & "20"
                Case "L"
                    sISINCode = sISINCode & "21"
                Case "M"
                    sISINCode = sISINCode & "22"
                Case "N"
                    sISINCode = sISINCode & "23"
                Case "O"
                    sISINCode = sISINCode & "24"
                Case "P"
                    sISINCode = sISINCode & "25"
                Case "Q"
                    sISINCode = sISINCode & "26"
                Case "R"
                    sISINCode = sISINCode & "27"
                Case "S"
                    sISINCode = sISINCode & "28"
                Case "T"
                    sISINCode = sISINCode & "29"
                Case "U"
                    sISINCode = sISINCode & "30"
                Case "V"
                    sISINCode = sISINCode & "31"
                Case "W"
                    sISINCode = sISINCode & "32"
                Case "X"
                    sISINCode = sISINCode & "33"
                Case "Y"
                    sISINCode = sISINCode & "34"
                Case "Z"
                    sISINCode = sISINCode & "35"
                Case Else
                    ' Unlike in isISINok, non-digit characters kept here make CLng raise
                    ' InvalidCastException, which reaches the caller.
                    sISINCode = sISINCode & sBuch
            End Select
        Next

        'Berechnen
        iLen = Len(sISINCode)
        iMulti = 2
        sMulti = ""
        For iPos = iLen To 1 Step -1
            sCalc = Mid(sISINCode, iPos, 1)
            lSumme = iMulti * CLng(sCalc)
            sMulti = CStr(lSumme) & sMulti
            If iMulti = 2 Then
                iMulti = 1
            Else
                iMulti = 2
            End If
        Next
        sSumme = ""
        lSumme = 0
        iLen = Len(sMulti)
        For iPos = 1 To iLen
            s = Mid(sMulti, iPos, 1)
            lSumme = lSumme + CLng(s)
        Next
        lSumme = lSumme Mod 10
        lSumme = 10 - lSumme
        If lSumme = 10 Then lSumme = 0
        ' EndsWith tests the last character of the untouched argument, the one dropped before the
        ' calculation.
        If sISIN.EndsWith(CStr(lSumme)) Then Return True Else Return False
    End Function

    Sub PWOK(ByVal s As String)


    End Sub

End Class
