''' <summary>
''' Effektiver Jahreszins nach der Preisangabenverordnung (PAngV 2000, Anhang): der Zinssatz i, bei
''' dem der Anfangsbetrag gleich der Summe aller abgezinsten späteren Zahlungen ist:
'''     Startbetrag = Summe( Betrag_k / (1 + i) ^ t_k )
''' t_k ist die Zeit vom Startdatum bis zur Zahlung in Jahren: volle Monate als Zwölftel, der Rest
''' in Tagen zu 365 (im Schaltjahr 366). Start nimmt den Anfangsbetrag (Anlage bzw. Auszahlung),
''' Hinzu jede weitere Zahlung mit Vorzeichen aus der Gegenrichtung: Rückflüsse positiv,
''' weitere Einzahlungen negativ.
''' GetEffzinssatz gibt den Zinssatz in Prozent zurück, Double.MinValue, wenn es keinen gibt.
''' </summary>
Public Class Class_EffZiPAngV2000

    Private StartDatum As Date
    Private StartBetrag As Double
    Private Zahlungen As New List(Of Daten.DatumBetrag)

    Public Sub Start(ByVal Datum As Date, ByVal Betrag As Double)
        StartDatum = Datum
        StartBetrag = Betrag
        Zahlungen.Clear()
    End Sub

    Public Sub Hinzu(ByVal Datum As Date, ByVal Betrag As Double)
        Zahlungen.Add(New Daten.DatumBetrag(Datum, Betrag))
    End Sub

    ''' <summary>
    ''' Zeit vom Startdatum bis Datum in Jahren (PAngV: Monate als Zwölftel, Resttage /365 bzw. /366).
    ''' </summary>
    Private Function Jahre(ByVal Datum As Date) As Double
        Dim Monate As Integer = (Datum.Year - StartDatum.Year) * 12 + Datum.Month - StartDatum.Month
        If StartDatum.AddMonths(Monate) > Datum Then Monate -= 1
        Dim Rest As Date = StartDatum.AddMonths(Monate)
        Dim TageImJahr As Double = IIf(Date.IsLeapYear(Rest.Year), 366, 365)
        Return Monate / 12 + (Datum - Rest).TotalDays / TageImJahr
    End Function

    ''' <summary>
    ''' Barwert aller Zahlungen abzüglich Startbetrag beim Zinssatz i (als Bruch).
    ''' </summary>
    Private Function Differenz(ByVal i As Double) As Double
        Dim Summe As Double = -StartBetrag
        For Each z As Daten.DatumBetrag In Zahlungen
            Summe += z.Betrag / Math.Pow(1 + i, Jahre(z.Datum))
        Next
        Return Summe
    End Function

    Public ReadOnly Property GetEffzinssatz() As Double
        Get
            If Zahlungen.Count = 0 Then Return Double.MinValue

            ' Nullstelle einschließen: von knapp -100 % bis zu einem Zinssatz, bei dem das
            ' Vorzeichen wechselt, dann halbieren.
            Dim unten As Double = -0.9999
            Dim oben As Double = 1
            Dim fUnten As Double = Differenz(unten)
            Dim fOben As Double = Differenz(oben)
            Do While Not Double.IsNaN(fUnten + fOben) AndAlso Math.Sign(fUnten) = Math.Sign(fOben) AndAlso oben < 1000000.0
                oben *= 2
                fOben = Differenz(oben)
            Loop
            If Double.IsNaN(fUnten) OrElse Double.IsNaN(fOben) Then Return Double.MinValue
            If fUnten = 0 Then Return unten * 100
            If Math.Sign(fUnten) = Math.Sign(fOben) Then Return Double.MinValue

            Dim mitte As Double
            For n As Integer = 1 To 200
                mitte = (unten + oben) / 2
                Dim fMitte As Double = Differenz(mitte)
                If fMitte = 0 OrElse (oben - unten) < 0.000000000001 Then Exit For
                If Math.Sign(fMitte) = Math.Sign(fUnten) Then
                    unten = mitte : fUnten = fMitte
                Else
                    oben = mitte
                End If
            Next
            Return mitte * 100
        End Get
    End Property

End Class
