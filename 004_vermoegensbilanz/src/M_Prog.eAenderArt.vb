''' <summary>
''' Art einer Änderung bzw. Ergebnis eines Dialogs. Leer (0) ist der Wert einer noch nicht gesetzten
''' Variablen; Neu, Aendern und Loeschen folgen als 1, 2 und 3.
''' </summary>
Partial Module M_Prog
    Public Enum eAenderArt
        Leer = 0
        Neu = 1
        Aendern = 2
        Loeschen = 3
        Abbruch = 4
        OK = 5
        Anzeigen = 6
        AnzeigenAendern = 7
        LN = 8
        Aufloesen = 9
        OhneAenderung = 10
        Neuanlage = 11
        SpeichernIgnorieren = 12
        Sonstige_Aenderung = 13
        LoescheIntern = 14
        geaendert = 15
        Lesen = 16
        HBDatenSpeichern = 17
        AnlegenBasis = 18
        Aenderung = 19
    End Enum
End Module
