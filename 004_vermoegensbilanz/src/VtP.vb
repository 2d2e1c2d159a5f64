''' <summary>
''' Vertriebspartner, über den das Programm ausgegeben wurde (Übersicht, Deckblatt der Reports).
''' </summary>
Public Enum VtP
    kein = 0
End Enum
