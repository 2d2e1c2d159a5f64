Public Class Form_Datum
    Private tb As TextBox 'der Calendar gehört übrigens zu dieser TextBox
    Private sDsave As String 'die Daten vor einem Aufruf, um evt. zurückschrieben zu können
    Private farbe As Color 'hier wird die Hintergrundfarbe der Textbox nach jedem Eintrag (also auch nach Return, TAB, etc.) gitbacgmacht
    ''' <summary>
    ''' x and y are the screen point below the text box; tb receives the chosen date.
    ''' </summary>
    Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal tb1 As TextBox)
        ' Muss am Anfang des aufgerufenen Codes liegen.
        InitializeComponent()
        ' Füge jeden Initialisierungscode nach dem InitializeComponent()-Aufruf hinzu.
        tb = tb1
        'PosX
        Left = x + 2
        'PosY
        Top = y
        'wenn Calendar horizontal überlappt > x der Textbox
        If (Left + Width > My.Computer.Screen.Bounds.Width) Then
            ' Keeps the right edge 10 px inside the primary screen, e.g. screen 1920 and form 173
            ' give Left 1737.
            Left = My.Computer.Screen.Bounds.Width - Width - 10
        End If
        'Calendar oberhalb verschieben, wenn er nicht reinpasst
        If (Top + Height > My.Computer.Screen.Bounds.Height) Then
            ' Opens above y instead, 25 px higher than the form's own height.
            Top = y - Height - 25
        End If
        sDsave = tb.Text 'sichern, falls Abbrechen
        Try
            ' Empty or non-date text throws here; the calendar then keeps its default selection.
            MonthCalendar1.SetDate(CDate(tb.Text)) 'ein vorhandenes Datum übernehmen
        Catch ex As Exception

        End Try
        farbe = tb.BackColor 'Farbe merken
        tb.BackColor = SystemColors.Info 'InfoFarbe aktivieren zum Zeigen, dass dieses CAlendar zur Textbox gehört
    End Sub
    Private Sub Form_Datum_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Fits the form to the calendar's real size, keeping 26 px for the bottom-anchored
        ' buttons.
        Me.Width = MonthCalendar1.Width + 2
        Me.Height = MonthCalendar1.Height + 26
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Short date in the current culture, so CDate reads it back on the next call.
        tb.Text = MonthCalendar1.SelectionRange.Start.ToShortDateString
        tb.BackColor = farbe 'ursprüngliche Farbe wieder zuweisen
        Dim b As Boolean = SelectNextControl(tb, True, True, True, False)

        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        tb.Text = sDsave
        tb.BackColor = farbe 'ursprüngliche Farbe wieder zuweisen
        tb.Focus()
        Me.Close()
    End Sub

    Private Sub but_heute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MonthCalendar1.SetDate(Date.Today.Date)
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            MonthCalendar1.SetDate(MonthCalendar1.SelectionRange.Start.AddDays(-1))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            MonthCalendar1.SetDate(MonthCalendar1.SelectionRange.Start.AddDays(1))
        Catch ex As Exception

        End Try

    End Sub
End Class
