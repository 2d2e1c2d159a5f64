' Opens a value dialog for the security whose row holds the grid's first selected cell: Wert_Akt
' stops when nothing is selected or the row's ID is Guid.Empty, otherwise passes the ID to
' Form_Wert_Akt.Aufruf, keeps its KuerzelWe, disposes it and calls WertAusfuellen with that ID.
Partial Public Class Form_Transaktionen
#Region "Variablen-Deklaration"
    Private WPID As Guid
    Private KuerzelWe As String

#End Region

    Public Sub Wert_Akt()

        Dim obj As Object = dtg_trans.SelectedRows
        If obj Is Nothing OrElse obj.Count = 0 Then Exit Sub
        WPID = CType(dtg_trans.SelectedCells(0).OwningRow.Cells("ID").Value, Guid)

        If WPID = Guid.Empty Then Exit Sub



        Dim myFormWert_Akt As New Form_Wert_Akt
        myFormWert_Akt.Aufruf(WPID)
        KuerzelWe = myFormWert_Akt.Get_KuerzelWe
        myFormWert_Akt.Dispose()
        myFormWert_Akt = Nothing

        '-- Anzeige Wert aus dem DGV und den Feldern
        WertAusfuellen(WPID)
    End Sub

End Class
