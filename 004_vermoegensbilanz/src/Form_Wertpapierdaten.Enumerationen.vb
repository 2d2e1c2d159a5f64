Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wertpapierart wie in WP.lon_WPArt1 (1 Aktie, 2 Investmentfonds, 3 Anleihe).
    ''' </summary>
    Private Enum WP_ART As Long
        Aktie = 1
        Investmentfonds = 2
    End Enum

    ''' <summary>
    ''' EinAus.lon_Art der erwarteten Erträge (wie in Form_Wertpapier und Form_Ertrag: 11 ohne, 12 Auslandsdepot,
    ''' 13 mit Quellensteuer; Fonds +20).
    ''' </summary>
    Private Enum EinAusArt As Long
        Zinsen_Dividende_Anleihe_ohneQSt = 11
        Zinsen_Dividende_Anleihe_ausuQSt = 12
        Zinsen_Dividende_Anleihe_mitQSt = 13
        Zinserträge_ohnQSt = 11
        Zinserträge_ausQSt = 12
        Zinserträge_mitQSt = 13
    End Enum

End Class
