''' <summary>
''' Shared helpers for commercial arithmetic: rounding half away from zero, counting interest days
''' by 30/360, act/act or act/360, simple interest, currency conversion with an exchange rate,
''' accrued interest on bonds, and present value. Zins and both currency conversions round their
''' result to two decimals through KfmRunden. Zins with dates takes its day count from Tage, and for
''' act/act it takes the year length from Jahrestage366. Most failures are reported through
''' Class_Fehler or a message box, and the function then returns 0 or -1 rather than throwing.
''' </summary>
Public Class Class_KfmRechnen

    ''' <summary>
    ''' Rounds half away from zero. It takes the sign, scales the absolute value by 10^decimals,
    ''' adds 0.5, floors the result, divides back and restores the sign. For example, -2.345 with 2
    ''' decimals gives sign -1 and 234.5, which becomes 235 after adding 0.5 and flooring, and -2.35
    ''' after dividing and restoring the sign.
    ''' </summary>
    Public Shared Function KfmRunden(ByVal value As Double, ByVal decimals As Integer) As Double
        Try
            Dim i As Integer = Math.Sign(value)
            Dim factor As Double
            value = Math.Abs(value)
            factor = 10 ^ decimals
            ' Markers such as Double.MinValue, NaN or infinity lie outside Decimal and keep
            ' the plain Double product.
            If value * factor < 1.0E+28 Then
                ' Converting to Decimal rounds the Double to 15 significant digits, so 2.345 is
                ' taken as exactly 2.345 and the product is exactly 234.5 rather than slightly
                ' below it.
                value = CDbl(CDec(value) * CDec(factor))
            Else
                value *= factor
            End If
            value += 0.5
            KfmRunden = i * Math.Floor(value) / factor
        Catch ex As Exception
            ' After the error is reported the function returns 0, because no result was assigned.
            Class_Fehler.Fehler(ex, "Class_kfmRechnen > KfmRunden")
        End Try
    End Function ' Kfm_funktionen_runden 

    ''' <summary>
    ''' Code 0 counts by 30/360, and codes 1 and 2 count actual calendar days. Any other code shows
    ''' a message and returns 0, and an exception returns -1.
    ''' </summary>
    Public Shared Function Tage(ByVal Berechnungsart0_30360_1ActAct_2Act360 As Byte, _
                                ByVal DatumVon As Date, _
                                ByVal DatumBis As Date) As Integer
        Dim Dt1 As Date
        Dim Dt2 As Date
        Try
            Tage = 0
            If IsNothing(DatumVon) = True Or IsNothing(DatumBis) = True Then
                MessageBox.Show("Daten für Zinsberechnung nicht vollständig übergeben(DatumVon, DatumBis")
                Return -1
            End If
            Dt1 = DatumVon
            Dt2 = DatumBis
            Select Case Berechnungsart0_30360_1ActAct_2Act360
                Case 0
                    ' Under 30/360 a reversed range counts as zero days.
                    If Dt1 > Dt2 Then
                        Return 0
                    End If
                    ' Only the 31st is moved back to the 30th. For example, 15 Jan 2023 to 31 Mar
                    ' 2023 becomes 15 Jan to 30 Mar, which gives 30 - 15 + 2*30 = 75 days.
                    If Dt1.Day > 30 Then Dt1 = Dt1.AddDays(-1)
                    If Dt2.Day > 30 Then Dt2 = Dt2.AddDays(-1)
                    If Dt1 > Dt2 Then
                        Tage = (Dt1.Day - Dt2.Day + (Dt1.Month - Dt2.Month) * 30 + (Dt1.Year - Dt2.Year * 360)) * -1
                        Exit Function
                    End If
                    Tage = Dt2.Day - Dt1.Day + (Dt2.Month - Dt1.Month) * 30 + (Dt2.Year - Dt1.Year) * 360
                Case 1, 2
                    ' This is the actual day difference: 1 Jan 2024 to 1 Mar 2024 gives 60 days,
                    ' and a reversed range gives a negative count.
                    Tage = DateDiff(DateInterval.Day, Dt1, Dt2)
                Case Else
                    MsgBox("noch nicht realisiert")
            End Select
            Return Tage
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_KfmRechnen > Tage")
            Return -1
        End Try
    End Function ' (dtVon, dtBis, Zins_nach)
    ''' <summary>
    ''' Zinssatz is a percentage. The divisor 36000 is 100 times a 360-day year. For example, 10000
    ''' at 3 percent over 90 days of 30/360 gives 10000*3*90/36000 = 75.00.
    ''' </summary>
    Public Shared Function Zins(ByVal Berechnungsart0_30360_1actact_2act360 As Byte, _
                                ByVal Kapital As Double, _
                                ByVal Zinssatz As Double, _
                                ByVal Datumvon As Date, _
                                ByVal DatumBis As Date) As Double
        Dim Z As Double
        Dim JahrTage As Integer
        Select Case Berechnungsart0_30360_1actact_2act360
            Case 0 ' 30/360
                If IsNothing(Datumvon) = True Or IsNothing(DatumBis) = True Then
                    Return 0
                End If
                Z = Kapital * Zinssatz * Tage(0, Datumvon, DatumBis) / 36000
                Z = KfmRunden(Z, 2)

                ' 1 act/act --> wird umgesetzt mit dem Zinstag/Zinsjahr = effektiv
            Case 1
                If IsNothing(Datumvon) = True Or IsNothing(DatumBis) = True Then
                    Return 0
                End If
                ' The act/act year has 366 days if the range touches 29 February. For example,
                ' 10000 at 5 percent from 1 Jan 2024 to 1 Mar 2024 gives 10000*5*60/36600 =
                ' 81.967, rounded to 81.97.
                If Jahrestage366(Datumvon, DatumBis) = True Then
                    JahrTage = 366
                Else
                    JahrTage = 365
                End If
                Z = Kapital * Zinssatz * Tage(1, Datumvon, DatumBis) / (100 * JahrTage)
                Z = KfmRunden(Z, 2)

                ' 2 act/360
            Case 2
                If IsNothing(Datumvon) = True Or IsNothing(DatumBis) = True Then
                    Return 0
                End If
                Z = Kapital * Zinssatz * Tage(2, Datumvon, DatumBis) / 36000
                Z = KfmRunden(Z, 2)
            Case Else
                ' An unsupported code is reported and returns 0, the default of Z.
                Class_Fehler.Fehler("Zinsberechnungsmethode ist noch nicht realisiert (Class_kfmRechnen > Zins)")
        End Select
        Return Z
    End Function

    ' prüft ob Datumsbereich ein Schaltjahr berührt
    Public Shared Function Jahrestage366(ByVal d1 As Date, ByVal d2 As Date) As Boolean
        ' Swapping the dates makes the argument order irrelevant. The loop checks each day from
        ' the day after the start through the end, so a range ending on 29 February counts but one
        ' starting on it does not.
        Dim dT As Date
        If d1 > d2 Then
            dT = d1
            d1 = d2
            d2 = dT
        End If
        ' Ranges longer than one year return False, so act/act treats them as 365-day years.
        If d2 > d1.AddYears(1) Then Return False
        dT = d1
        Do While dT < d2
            dT = dT.AddDays(1)
            If dT.Month = 2 Then
                If dT.Day = 29 Then
                    Return True
                End If
            End If
        Loop
        Return False
    End Function

    ''' <summary>
    ''' This overload takes a ready day count. Code 1 needs both dates for its year length, so with
    ''' only days it shows a message and returns 0.
    ''' </summary>
    Public Shared Function Zins(ByVal Berechnungsart0_30360_2act360 As Byte, _
                                ByVal Kapital As Double, _
                                ByVal Zinssatz As Double, _
                                ByVal Tage As Integer) As Double
        Dim Z As Double

        Select Case Berechnungsart0_30360_2act360
            Case 0 ' 30/360
                Z = Kapital * Zinssatz * Tage / 36000
                Z = KfmRunden(Z, 2)
            Case 1 ' ActAct
                MsgBox("Berechnungsart 1 in Funktion Zins mit Angabe der Tage nicht möglich. Datum von und Datum bis übergeben!")
            Case 2 'Act360
                Z = Kapital * Zinssatz * Tage / 36000
                Z = KfmRunden(Z, 2)
            Case Else
                Class_Fehler.Fehler("Zinsberechnungsmethode ist noch nicht realisiert (Class_kfmRechnen > Zins)")
        End Select
        Return Z
    End Function

    Public Shared Function WaehrungToEuro(ByVal Whrg As Double, ByVal WKurs As Double) As Double
        ' The rate is foreign units per euro: 110 at a rate of 1.1 gives 100.00. A rate of zero or
        ' below returns 0 instead of dividing.
        If WKurs > 0 Then
            Return KfmRunden(Whrg / WKurs, 2)
        Else
            Return 0
        End If
    End Function

    Public Shared Function EuroToWaehrung(ByVal Euro As Double, ByVal WKurs As Double) As Double
        If WKurs > 0 Then
            ' This multiplies by the same rate: 100 euro at 1.1 gives 110.00. A rate of zero or
            ' below returns 0.
            Return KfmRunden(Euro * WKurs, 2)
        Else
            Return 0
        End If
    End Function

    ' Verlängern Kupon = TRUE : Stückzinslauf richtet sich nach dem Zinsintervall und dem Zinslauf ab
    ' Verlängern Kupon = FALSE : nach dem ersten Zinstermin richtet sich Stückzinslauf und Zinsintervall
    Public Shared Function RechnenStueckzins(ByVal VerlaengKupon As Boolean, _
                                              ByVal ZinslaufAb As Date, _
                                              ByVal ErsterZT As Date, _
                                              ByVal Kaufdatum As Date, _
                                              ByVal Faellig As Date, _
                                              ByVal Zinsintervall As Byte, _
                                              ByVal NominalKapital As Double, _
                                              ByVal Zinssatz As Double, _
                                              ByRef Zinstage As Integer) As Double
        ' Zinstage is also an output: it receives the number of accrued days behind the returned
        ' interest. Zinsintervall is in months and must be at least 1, or the stepping loops below
        ' never pass Kaufdatum.
        Dim Integerteil As Double
        Dim Nachkommateil As Double
        Dim Tage_Vorl As Date
        Dim Tage_Ab As Date
        Dim NZinstage As Integer
        Dim JahrTage As Integer
        Dim f As Date
        Dim d2 As Date
        Dim dt2 As Date
        Dim dt As Date

        ' Steps back from maturity one interval at a time until the date is on or before
        ' Kaufdatum, which gives the last coupon date. One interval later is the next coupon. For
        ' example, maturity 15 Jun 2030 with a 12-month interval and purchase on 1 Oct 2024 gives
        ' 15 Jun 2024 and 15 Jun 2025. That period has no 29 February, so the year is 365 days and
        ' there are 108 days. Nominal 10000 at 4 percent then gives 10000*4*108/36500 = 118.36.
        If VerlaengKupon = False Then
            Try
                d2 = Faellig
                Do
                    dt = Convert.ToDateTime(d2).Date
                    dt = dt.AddMonths(Zinsintervall * -1)
                    d2 = dt
                Loop While d2 > Kaufdatum
                d2 = d2.AddMonths(Zinsintervall)
                dt2 = d2
                ' The ZinslaufAb argument is overwritten here with the same stepped-back coupon
                ' date, so the value passed in is not used in this branch.
                ZinslaufAb = Faellig
                Do
                    dt = Convert.ToDateTime(ZinslaufAb).Date
                    dt = dt.AddMonths(Zinsintervall * -1)
                    ZinslaufAb = dt
                Loop While ZinslaufAb > Kaufdatum
                If Jahrestage366(ZinslaufAb, dt2) = True Then
                    JahrTage = 366
                Else
                    JahrTage = 365
                End If
                Zinstage = DateDiff(DateInterval.Day, ZinslaufAb, Kaufdatum)
                Integerteil = NominalKapital * Zinssatz * Zinstage / (JahrTage * 100)
                Integerteil = KfmRunden(Integerteil, 2)
                Return Integerteil
            Catch ex As Exception
                Return 0
            End Try

        ElseIf VerlaengKupon = True Then

            Try
                Tage_Ab = ZinslaufAb
                Tage_Vorl = ErsterZT

                ' f is one interval before the first coupon date and d2 is one interval before f.
                ' The year length for the first part is taken from the period d2 to f.
                f = Tage_Vorl
                f = f.AddMonths(Zinsintervall * -1)
                d2 = f
                d2 = d2.AddMonths(Zinsintervall * -1)

                ' If interest starts after the purchase date, a message is shown and 0 is
                ' returned.
                If ZinslaufAb > Kaufdatum Then
                    MessageBox.Show("nächster Zinstermin liegt mehr als einen Zinsintervall in der Zukunft", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Function
                End If

                ' Wird noch verglichen ob Lang- oder Kurzkupon 
                If Jahrestage366(d2, f) = True Then
                    JahrTage = 366
                Else
                    JahrTage = 365
                End If
                ' Erster Langkupon
                Zinstage = DateDiff(DateInterval.Day, ZinslaufAb, f)
                Integerteil = NominalKapital * Zinssatz * Zinstage / (JahrTage * 100)
                Integerteil = KfmRunden(Integerteil, 2)
                ' Zweiter Nachkomma
                If Jahrestage366(f, Kaufdatum) = True Then
                    JahrTage = 366
                Else
                    JahrTage = 365
                End If
                NZinstage = DateDiff(DateInterval.Day, f, Kaufdatum)
                Nachkommateil = NominalKapital * Zinssatz * NZinstage / (JahrTage * 100)
                Nachkommateil = KfmRunden(Nachkommateil, 2)
                ' Gesamtinterval
                Integerteil = Integerteil + Nachkommateil
                ' Gesamtinterval Zinstage
                Zinstage = Zinstage + NZinstage
                Return Integerteil

            Catch ex As Exception
                Return 0
            End Try

        End If
    End Function

    ''' <summary>
    ''' Delegates to the Visual Basic PV function, unrounded. Rate is per period, and dueDate
    ''' selects payments at the start or end of each period. By PV's sign convention, positive
    ''' payments give a negative present value.
    ''' </summary>
    Public Shared Function Barwert(ByVal Rate As Double, ByVal NPer As Double, ByVal pmt As Double, ByVal FV As Double, ByVal dueDate As DueDate) As Double
        Dim Wert As Double
        Wert = PV(Rate, NPer, pmt, FV, dueDate)
        Return Wert
    End Function

End Class
