''' <summary>
''' A small dialog that leaves Result as "ok" on a valid confirm and "c" otherwise, so callers read
''' Result after it closes.
''' </summary>
Public Class Form_WahlVonBis

    ''' <summary>
    ''' Starts as "c", so closing the window without OK also counts as cancel.
    ''' </summary>
    Public Result As String = "c"

    Private Sub rad_ZeitraumLoeschen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_ZeitraumLoeschen.CheckedChanged
        ' The date pickers are editable only while the delete-range option is selected.
        If rad_ZeitraumLoeschen.Checked = True Then
            dtp_bis.Enabled = True
            dtp_von.Enabled = True
        Else
            dtp_bis.Enabled = False
            dtp_von.Enabled = False
        End If
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If rad_ZeitraumLoeschen.Checked = True Then
            ' Only checked for the delete-range option; equal dates pass, so von equal to bis is
            ' accepted.
            If dtp_von.Value > dtp_bis.Value Then
                MessageBox.Show("Datum von ist größer als Datum bis", "falsche Eingabe")
                ' Leaves the dialog open with Result unchanged so the user can correct the dates.
                Exit Sub
            End If
        End If
        Result = "ok"
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Close()
    End Sub
End Class
