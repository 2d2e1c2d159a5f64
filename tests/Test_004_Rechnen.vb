Imports vermoegensbilanz
Imports Xunit

''' <summary>
''' Rechenregeln von 004: der effektive Jahreszins nach PAngV 2000 (Class_EffZiPAngV2000), die Bruttozinsen eines
''' Zahlungsplans (Class_Zahlungsplan).
''' </summary>
Public Class Test_004_Rechnen

    <Fact>
    Public Sub Effektivzins_Anlage_ueber_zwei_Jahre()
        ' 10000 angelegt, nach zwei Jahren 11500 zurück: (1,15)^(1/2) - 1 = 7,238 %
        Dim eff As New Class_EffZiPAngV2000
        eff.Start(#1/1/2001#, 10000)
        eff.Hinzu(#1/1/2003#, 11500)
        Assert.Equal(7.2381, eff.GetEffzinssatz, 3)
    End Sub

    <Fact>
    Public Sub Effektivzins_Ratenkredit_zaehlt_Monate_als_Zwoelftel()
        ' 10000 ausgezahlt, 12 Monatsraten zu 1 % je Monat: effektiv 1,01^12 - 1 = 12,683 % p.a.
        Dim Rate As Double = 10000 * 0.01 / (1 - Math.Pow(1.01, -12))
        Dim eff As New Class_EffZiPAngV2000
        eff.Start(#1/31/2020#, 10000)
        For m As Integer = 1 To 12
            eff.Hinzu(#1/31/2020#.AddMonths(m), Rate)
        Next
        Assert.Equal((Math.Pow(1.01, 12) - 1) * 100, eff.GetEffzinssatz, 6)
        ' ohne Rückzahlungen gibt es keinen Zinssatz
        eff.Start(#1/31/2020#, 10000)
        Assert.Equal(Double.MinValue, eff.GetEffzinssatz)
        ' ebenso ohne Kauf (Class_Wertpapier: nur der Stand 0 von heute, kein Start)
        eff = New Class_EffZiPAngV2000
        eff.Hinzu(Date.Today, 0)
        Assert.Equal(Double.MinValue, eff.GetEffzinssatz)
    End Sub

    <Fact>
    Public Sub Zahlungsplan_Bruttozinsen_mit_Einzahlung()
        ' 10000 zu 2 % angelegt, nach einem halben Jahr 1000 eingezahlt, Zinsen nach einem Jahr ausgezahlt:
        ' 100 + 110 brutto; die Einzahlung selbst zahlt keine Zinsen
        Dim zp As New Class_Zahlungsplan
        zp.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        zp.Do_Anlage(#1/1/2020#, 2, 10000)
        zp.Do_Einzahlung(#7/1/2020#, 1000)
        zp.Do_Zinsauszahlung(#1/1/2021#)
        zp.Do_EndeOhneZinskapitalisierung(#1/1/2022#)
        zp.Zahlungsplan_berechnen()
        Assert.Equal(210.0, zp.GetZinsBruttoBisDatum(#1/2/2021#), 6)
    End Sub

    <Fact>
    Public Sub Kaufmaennisch_gerundet_wird_der_halbe_Cent_aufgerundet()
        ' 1,005 und 2,675 liegen als Double knapp unter dem halben Cent; kaufmännisch gerundet
        ' geben sie trotzdem 1,01 und 2,68 (ebenso im Minus)
        Assert.Equal(1.01, Class_KfmRechnen.KfmRunden(1.005, 2))
        Assert.Equal(2.68, Class_KfmRechnen.KfmRunden(2.675, 2))
        Assert.Equal(-2.68, Class_KfmRechnen.KfmRunden(-2.675, 2))
        Assert.Equal(1.13, Class_KfmRechnen.KfmRunden(1.125, 2))
    End Sub

End Class
