Partial Friend Class Class_LizenzProf

    ''' <summary>
    ''' Würde den verschlüsselten Lizenzschlüssel aus Daten (Zeile 35) entschlüsseln und MaxKunden1,
    ''' iFunktion und Ablaufdatum daraus lesen. Hier wird nichts entschlüsselt: es gilt als kein
    ''' alter Schlüssel vorhanden (Kein_LC2), und GetLizenzProfAlt endet ohne Lizenz.
    ''' </summary>
    Private Sub Entschluesseln_und_Var_Lesen()
        LC2 = ""
        Kein_LC2 = True
    End Sub

End Class
