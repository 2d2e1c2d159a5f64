''' <summary>
''' Dialog for choosing an image or PDF format. OK hides it with Result set to OK only once a format
''' is picked, while Abbrechen hides it with Abbruch.
''' </summary>
Public Class Form_Scan

    ''' <summary>
    ''' Starts as Abbruch, so the caller sees a cancel unless OK succeeds.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If rad_Bild.Checked = False And rad_PDF.Checked = False Then
            MessageBox.Show("Bitte wählen Sie ein Format", "")
        Else
            Result = M_Prog.eAenderArt.OK
            ' Hiding keeps the form instance, so the caller can still read Result and the chosen
            ' radio button.
            Me.Hide()
        End If
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
