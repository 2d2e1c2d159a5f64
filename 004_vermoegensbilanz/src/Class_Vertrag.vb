''' <summary>
''' Keeps a contract's termination data, stored by Kuendigungsdaten_setzen, and computes dates from
''' it whenever they are read: the notice deadline and the renewed end of an expired auto-renewing
''' contract. Call the setter first, because otherwise the fields keep their defaults. Unset dates
''' are Nothing, the Date minimum, and Nothing is also returned when no date applies.
''' </summary>
Public Class Class_Vertrag
    Dim myVEnde As Date, MyautoVlg As Boolean, myZum As String, MyKueFristMon As Integer, MynKueBis As Date, _
    MykueAm As Date, MykueZum As Date
    Sub Kuendigungsdaten_setzen(ByVal VEnde As Date, ByVal autoVlg As Boolean, ByVal zum As String, ByVal KueFristMon As Integer, ByVal nKueBis As Date, ByVal kueAm As Date, ByVal kueZum As Date)
        myVEnde = VEnde
        MyautoVlg = autoVlg
        myZum = zum
        MyKueFristMon = KueFristMon
        MynKueBis = nKueBis
        MykueAm = kueAm
        MykueZum = kueZum
    End Sub

    ReadOnly Property NaechsteKuendigungMoeglichBis() As Date
        Get
            Return myNaechsteKuendigungMoeglichBis()
        End Get
    End Property

    Private Function myNaechsteKuendigungMoeglichBis() As Date
        Dim ergebnis As Date
        Dim nKueBis As Date = Nothing
        Try
            ' Only "Ende Vertragslaufzeit" yields a deadline; any other myZum, including Nothing,
            ' returns Nothing.
            Select Case myZum
                Case "Ende Vertragslaufzeit"
                    If myVEnde = Nothing Then
                        nKueBis = Nothing
                        Exit Try
                    End If
                    If MyKueFristMon < 0 Then
                        nKueBis = Nothing
                        Exit Try
                    End If
                    ' The deadline is the end moved back by the notice months, and AddMonths
                    ' clamps the day to the target month's length.
                    ergebnis = myVEnde.AddMonths(MyKueFristMon * -1)
                    If ergebnis < Today.Date Then
                        nKueBis = Nothing
                        Exit Try
                    End If
                    nKueBis = ergebnis
            End Select
        Catch ex As Exception
            ' AddMonths throws if the result would fall before the earliest Date, which ends here
            ' as Nothing.
            nKueBis = Nothing
        End Try
        Return nKueBis
    End Function

    ReadOnly Property Verlaengerung() As Date
        Get
            Return MyVerlaengerung()
        End Get
    End Property

    Private Function MyVerlaengerung() As Date
        Dim VEndeVerlaengert As Date = Nothing
        ' Renewal applies only to an auto-renewing contract whose set end has already passed and
        ' that has no kueZum date.
        If MyautoVlg = False Then MyVerlaengerung = Nothing : Exit Function
        If myVEnde = Nothing Then MyVerlaengerung = Nothing : Exit Function
        If myVEnde >= Today Then MyVerlaengerung = Nothing : Exit Function
        If MykueZum <> Nothing Then MyVerlaengerung = Nothing : Exit Function
        VEndeVerlaengert = myVEnde
        ' Whole years are added until today is reached. An end 2.5 years past needs three steps,
        ' and the result may equal today.
        Do
            VEndeVerlaengert = VEndeVerlaengert.AddYears(1)
        Loop Until VEndeVerlaengert >= Today
        MyVerlaengerung = VEndeVerlaengert
    End Function

    Private Function Quartalsletzter(ByVal d As Date) As Date
        ' Day 0 of the next month is the last day of d's month. The quarter end is found the same
        ' way: month 5 gives m = 6 and the last day of June.
        Dim tmp As Date = DateSerial(d.Year, d.Month + 1, 0)
        Dim m As Integer
        Select Case tmp.Month
            Case 1 To 3
                m = 3
            Case 4 To 6
                m = 6
            Case 7 To 9
                m = 9
            Case 10 To 12
                m = 12
        End Select
        Return DateSerial(tmp.Year, m + 1, 0)
    End Function

End Class
