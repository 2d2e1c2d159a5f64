''' <summary>
''' Declares loading project data by a change kind and two Guid keys, and saving it by change kind.
''' </summary>
Interface iVVDaten

    Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid)
    Sub Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt)

End Interface
