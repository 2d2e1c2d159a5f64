''' <summary>
''' Devisenkurse von Hand pflegen (aus dem Anleihe-Dialog): der Dialog Form_Devisenkurse_manuell.
''' </summary>
Public Class Form_KursWaehrung
    Inherits Form_Devisenkurse_manuell

    Public Shadows Function ShowDialog() As DialogResult
        Aufruf_Waehrungskurse_manuell()
        Return Me.DialogResult
    End Function

End Class
