''' <summary>
''' Declares one callback, Kurs_aktualisiert, that implementers receive with a single Guid argument.
''' </summary>
Interface iVVNachKursaktualisierung

    Sub Kurs_aktualisiert(ByVal ID__IDVertrag As Guid)

End Interface
