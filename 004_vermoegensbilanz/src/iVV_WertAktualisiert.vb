''' <summary>
''' Declares one parameterless notification method, Wert_Aktualisiert, for implementing classes.
''' </summary>
Interface iVV_WertAktualisiert

    Sub Wert_Aktualisiert()

End Interface
