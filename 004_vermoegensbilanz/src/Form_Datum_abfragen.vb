''' <summary>
''' Shows the current date and time and lets the user choose the date under which web-queried prices
''' are saved; on Saturday or Sunday the proposal moves back to Friday. OK only closes the form.
''' </summary>
Public Class Form_Datum_abfragen

    Private Sub Form_Datum_abfragen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Heute ist " & Today.ToLongDateString & "  " & Now.ToShortTimeString & " Uhr" & vbNewLine & vbNewLine & _
            "Die Kurse aus der Webseitenabfrage werden mit folgendem Kursdatum gespeichert:"


        If Today.Date.DayOfWeek = DayOfWeek.Saturday Then dtp_Kursdatum.Value = Today.AddDays(-1)
        If Today.Date.DayOfWeek = DayOfWeek.Sunday Then dtp_Kursdatum.Value = Today.AddDays(-2)
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Me.Close()
    End Sub
End Class
