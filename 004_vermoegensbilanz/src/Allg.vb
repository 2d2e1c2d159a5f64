Option Explicit On

''' <summary>
''' Allgemeine Datumsrechnungen.
''' </summary>
Module Allg

    ''' <summary>
    ''' Volle Jahre von Von bis Bis, z.B. das Alter am Stichtag oder die Restlaufzeit.
    ''' </summary>
    Public Function Alter_berechnen(ByVal Von As Date, ByVal Bis As Date) As Integer
        Dim Jahre As Integer = Bis.Year - Von.Year
        If Bis.Month < Von.Month OrElse (Bis.Month = Von.Month AndAlso Bis.Day < Von.Day) Then Jahre -= 1
        Return Jahre
    End Function

    ''' <summary>
    ''' Zeitraum von Von bis Bis in vollen Jahren und den übrigen vollen Monaten.
    ''' </summary>
    Public Sub GetYearMonth(ByVal Von As Date, ByVal Bis As Date, ByRef Jahre As Integer, ByRef Monate As Integer)
        Dim m As Integer = (Bis.Year - Von.Year) * 12 + Bis.Month - Von.Month
        If Bis.Day < Von.Day Then m -= 1
        Jahre = m \ 12
        Monate = m Mod 12
    End Sub

End Module
