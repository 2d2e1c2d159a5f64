Partial Public Class Class_TP_Annuitaetendarlehen

    ''' <summary>
    ''' Lädt die Änderungsdaten des Darlehens und prüft die Startdaten. Gibt "" zurück, wenn der
    ''' Tilgungsplan gerechnet werden kann, sonst den Fehlertext (TP_Fehler = 2).
    ''' </summary>
    Private Function VorTpRechnen_LadenUndPruefen() As String
        Aenderungsdaten_AusDBfuellen()
        ' Die erste Auszahlung (Art 1 oder 2) ist der Beginn des Tilgungsplans; die Summe der
        ' Auszahlungen ist der ausbezahlte Betrag.
        Me.ErsteAuszahlungAm = Date.MinValue
        Me.AusbezahlterBetrag = 0
        For Each R As DataRow In Me.dtA.Rows
            If (R("byt_Art") = 1 Or R("byt_Art") = 2) AndAlso Not IsDBNull(R("dat_Datum")) Then
                If Me.ErsteAuszahlungAm = Date.MinValue OrElse R("dat_Datum") < Me.ErsteAuszahlungAm Then Me.ErsteAuszahlungAm = R("dat_Datum")
                Me.AusbezahlterBetrag += R("wae_Wert")
            End If
        Next
        Me.NochNichtAusbezahlterBetrag = Me.Darlehensbetrag_Start - Me.AusbezahlterBetrag
        Dim sFehler As String = ""
        If Me.Darlehensbetrag_Start <= 0 Then sFehler &= "Der Darlehensbetrag fehlt." & vbNewLine
        If Me.Intervall_Start = 0 Then sFehler &= "Das Zahlungsintervall fehlt." & vbNewLine
        If Me.FaelligAnn_Start = Date.MinValue Then sFehler &= "Die erste Fälligkeit fehlt." & vbNewLine
        If Me.Darlehensart = DarlArt.Annuitaetendarlehen And Me.Annuitaet_Start <= 0 Then sFehler &= "Die Annuität fehlt." & vbNewLine
        If Me.Darlehensart = DarlArt.Festdarlehen And Me.Darlehensende = Date.MinValue Then sFehler &= "Das Darlehensende fehlt." & vbNewLine
        If sFehler <> "" Then Me.TP_Fehler = IT_FEHLER.FATALER_FEHLER
        ' Ohne Auszahlung gibt es noch keinen Plan, das Darlehen kann aber gespeichert werden: die
        ' Auszahlung wird erst danach unter "Darlehensänderungen" erfasst.
        If Me.ErsteAuszahlungAm = Date.MinValue Then
            sFehler &= "Es ist keine Darlehensauszahlung erfasst." & vbNewLine
            If Me.TP_Fehler = 0 Then Me.TP_Fehler = 1
        End If
        Return sFehler
    End Function

End Class
