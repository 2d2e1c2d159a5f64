Option Explicit On

' Aufzählungen, die mehrere Programmteile verwenden. Die Werte entsprechen den Zahlen in den
' Datenbankfeldern und Listen (siehe die Kommentare).

''' <summary>Feldtyp für Service.AusDB.</summary>
Public Enum enDBextrasWIE
    als_byte = 1
    als_double = 4
    als_date = 6
    als_datum = 8
End Enum

''' <summary>Benutzerrechte (Benutzer.byt_Rechte).</summary>
Public Enum eBRechte As Byte
    eBetraachter = 1
    eAdministrator = 2
    eAdministrator2 = 3
End Enum

''' <summary>Aktionsnummer der Termine eines Vertrags.</summary>
Public Enum eAktionNr As Byte
    Rate1 = 1
    Rate2 = 2
    weitere1 = 3
    weitere2 = 4
End Enum

''' <summary>Verwendungszweck (VermVerb.byt_Verwendung).</summary>
Public Enum eVermVerb_Verw As Byte
    Wunschraten = 3
End Enum

''' <summary>Class_TP_Annuitaetendarlehen.TP_Fehler.</summary>
Public Enum IT_FEHLER As Byte
    FATALER_FEHLER = 2
End Enum

''' <summary>Art (VermVerb.lon_Art) und Liquidität des Bargelds.</summary>
Public Enum eBargeld
    mittel = 2
    Bargeld = 101010000
End Enum

''' <summary>Dialognummer (byt_Dialog), siehe M_Prog.Dialogaufruf.</summary>
Public Enum eDialog As Byte
    Bausparvertrag = 8
End Enum

''' <summary>Steuerliche Art einer Einnahme (EinAus.Art, siehe Class_Steuerrechnen).</summary>
Public Enum eArt
    Einkuenfte = 1
    Sonstige_Einkuenfte = 11
End Enum

''' <summary>Vertragsart (lon_Art) der Kapitallebensversicherung.</summary>
Public Enum eK_Art
    Lebensversicherung = 104010000
End Enum

''' <summary>Kategorie einer Einnahme/Ausgabe (EinAus.byt_bKat).</summary>
Public Enum eBausteine As Byte
    Bausparvertrag = 3
End Enum

Public Enum eFreibetragsart As Byte
    kein = 0
End Enum

''' <summary>Zahlungsart (EinAus.byt_Zahlungsart), ohne Konto.</summary>
Public Enum eZahlungsart As Byte
    Jahresersatzrate = 5
End Enum

''' <summary>Dialogseite beim Aufruf eines Vertrags bzw. einer Einnahme/Ausgabe.</summary>
Public Enum eDialogseite As Byte
    erste = 1
End Enum

Public Enum fDialogseite As Byte
    erste = 1
End Enum

Public Enum eVermFord_AnlageDauer As Byte
    mittelfristig = 3
End Enum

''' <summary>Art der Wertpapiere (WP.byt_WPArt1).</summary>
Public Enum eWPArt1 As Byte
    Sparbrief = 4
End Enum

' Anzeigeart für Class_Fehler.Validierungsfehler: 1 = Sprechblase am Feld.
Public Enum eplausifolge As Byte
    neueregel = 1
End Enum

Public Enum eFehlerMeldung As Byte
    Fehler = 1
End Enum

Public Enum eValiFehlerArt As Byte
    Falsch_Datum = 1
End Enum

Public Enum eValitype_ As Byte
    Text = 1
End Enum

''' <summary>Anzeigedauer in Sekunden für Validierungsfehler in der Wertpapier-Terminliste.</summary>
Public Enum eTabellenSpalte As Byte
    WPTermine_an = 5
End Enum

''' <summary>Werte der Windows Image Acquisition (WIA) für den Scandialog.</summary>
Public Enum WiaImageIntent
    UnspecifiedIntent = 0
End Enum

Public Enum WiaImageBias
    MaximizeQuality = 131072
End Enum
