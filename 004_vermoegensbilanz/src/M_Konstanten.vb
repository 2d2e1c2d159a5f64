Option Explicit On

''' <summary>
''' Programmweite Konstanten.
''' </summary>
Module M_Konstanten

    ''' <summary>Leerwert eines Betrags- oder Prozentfelds im Tag (siehe Class_Fenster.ValiBetrag).</summary>
    Public Const C_DBNull As Double = Double.MinValue

End Module
