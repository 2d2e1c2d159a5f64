''' <summary>
''' Declares one parameterless method, Daten_Aktualisieren, that every implementing class must
''' provide.
''' </summary>
Interface iVVDatenAktualisieren

    Sub Daten_Aktualisieren()


End Interface
