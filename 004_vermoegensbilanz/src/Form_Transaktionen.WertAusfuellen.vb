Imports System.Data.OleDb

Partial Public Class Form_Transaktionen
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtg_trans As New DataGridView

    ''' <summary>
    ''' Schreibt den zuletzt erfassten Kurs des Wertpapiers (Kurse) mit Datum und Währung in die
    ''' gewählte Zeile, soweit die Tabelle die Spalten Kurs, Datum und Whrg hat.
    ''' </summary>
    Private Sub WertAusfuellen(ByVal ID As Guid)
        Dim Cmd As New OleDbCommand("SELECT TOP 1 dbl_Kurs, dat_Datum FROM Kurse WHERE ID__IDWP = ? ORDER BY dat_Datum DESC", M_Prog.oDB.Conn)
        Cmd.Parameters.Add("@ID", OleDbType.Guid).Value = ID
        Dim Zeile As DataGridViewRow = dtg_trans.SelectedCells(0).OwningRow
        Try
            M_Prog.oDB.Conn.Open()
            Dim DR As OleDbDataReader = Cmd.ExecuteReader()
            If DR.Read() Then
                If dtg_trans.Columns.Contains("Kurs") Then Zeile.Cells("Kurs").Value = DR("dbl_Kurs")
                If dtg_trans.Columns.Contains("Datum") Then Zeile.Cells("Datum").Value = DR("dat_Datum")
            End If
            DR.Close()
            If dtg_trans.Columns.Contains("Whrg") Then Zeile.Cells("Whrg").Value = KuerzelWe
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Transaktionen > WertAusfuellen")
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

End Class
