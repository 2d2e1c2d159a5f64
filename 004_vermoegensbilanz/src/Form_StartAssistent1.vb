Imports System.Data.OleDb

''' <summary>
''' Einsteiger-Tour der Testversion. Form_Main zeigt sie beim Start, solange Daten-Zeile 28 den
''' Wert 0 hat; "nicht mehr anzeigen" setzt sie auf 1.
''' </summary>
Public Class Form_StartAssistent1

    ''' <summary>
    ''' The flag is written only when the box is checked. Otherwise nothing is stored and the tour
    ''' appears again on the next start.
    ''' </summary>
    Private Sub WizardControl1_FinishClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.FinishClick
        If chk_NichtMehrAnzeigen.Checked Then
            Try
                ' OLE DB placeholders are positional, so the value binds to "?" by its order and
                ' not by the name "@Zahl".
                Dim cmd As New OleDbCommand("UPDATE Daten SET lon_Zahl = ? WHERE int_lfdNr = 28", M_Prog.oDB.Conn)
                cmd.Parameters.Add("@Zahl", OleDbType.Integer).Value = 1
                ' The shared connection is opened just for this update. Finally closes it only if
                ' it is open, so a failed Open or update still leaves it closed. The error is
                ' reported and the form closes anyway.
                M_Prog.oDB.Conn.Open()
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_StartAssistent1 > Daten 28")
            Finally
                If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            End Try
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel writes nothing, so the tour keeps showing.
    ''' </summary>
    Private Sub WizardControl1_CancelClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl1.CancelClick
        Me.Close()
    End Sub

End Class
