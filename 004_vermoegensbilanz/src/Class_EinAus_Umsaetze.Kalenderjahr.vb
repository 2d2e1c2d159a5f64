Partial Public Class Class_EinAus_Umsaetze

    ''' <summary>
    ''' Übernimmt die Auswahl für ein Kalenderjahr und erzeugt dessen Umsätze (Get_DT_Umsaetze,
    ''' Get_DT_FStA, Get_DV_EinAus). Eine Instanz kann mehrmals gerufen werden.
    ''' </summary>
    Public Sub Umsaetze_ermitteln(ByVal Jahr As Integer, ByVal bInhaber As Byte, ByVal sKontoNr As String, ByVal MitVarUmsaetze As Boolean, ByVal ein1aus2einaus0 As Byte, ByVal NurKapitalErtraege As Boolean, ByVal MitThesaurierende As Boolean)
        _dAb = New Date(Jahr, 1, 1)
        _dBis = New Date(Jahr, 12, 31)
        _bInhaber = bInhaber
        _sKontoNr = sKontoNr
        _MitVarUmsaetze = MitVarUmsaetze
        _ein1aus2einaus0 = ein1aus2einaus0
        _NurKapitalErtraege = NurKapitalErtraege
        _MitThesaurierende = MitThesaurierende
        ' Umsaetze schließt den Fortschrittsdialog am Ende; ein weiterer Lauf braucht einen neuen.
        If fw.IsDisposed Then fw = New Form_Fortschrittsdialog
        DT_Umsaetze.Clear()
        Umsaetze()
    End Sub

    ''' <summary>
    ''' Wie Umsaetze_ermitteln, dazu je Einnahme/Ausgabe der Jahresbetrag nach Steuern
    ''' (wae_jahrNetto in Get_DV_EinAus), die Grundlage von Item und Get_EASummen.
    ''' </summary>
    Public Sub EinAusJahresbetraege(ByVal Jahr As Integer, ByVal bInhaber As Byte, ByVal sKontoNr As String, ByVal MitVarUmsaetze As Boolean, ByVal ein1aus2einaus0 As Byte, ByVal NurKapitalErtraege As Boolean, ByVal MitThesaurierende As Boolean)
        Umsaetze_ermitteln(Jahr, bInhaber, sKontoNr, MitVarUmsaetze, ein1aus2einaus0, NurKapitalErtraege, MitThesaurierende)

        Dim Summen As New Dictionary(Of Guid, Decimal)
        For Each dr As DataRow In DT_Umsaetze.Rows
            If IsDBNull(dr("ID")) OrElse IsDBNull(dr("Netto")) Then Continue For
            Dim ID As Guid = CType(dr("ID"), Guid)
            If Not Summen.ContainsKey(ID) Then Summen.Add(ID, 0)
            Summen(ID) += CDec(dr("Netto"))
        Next

        DV_EinAus.Sort = "ID"
        For i As Integer = 0 To DV_EinAus.Count - 1
            DV_EinAus(i).Item("wae_jahrNetto") = 0
        Next
        For Each kv As KeyValuePair(Of Guid, Decimal) In Summen
            ' Einzelne Umsätze tragen eigene IDs und haben keine Zeile in DV_EinAus.
            If DV_EinAus.Find(kv.Key) >= 0 Then NettoInDVEinAusSchreiben(kv.Key, kv.Value)
        Next
    End Sub

End Class
