' Pop-up date picker tied to one TextBox. It is placed next to given screen coordinates and moved
' to stay on screen, and it tints the box while open. OK writes the chosen date into the box, and
' Cancel restores the text the box had when the picker opened.
Imports VB = Microsoft.VisualBasic

Public Class Form_Datum1

    Dim tb As TextBox
    Dim sDsave As String
    Dim farbe As Color


    Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal tb1 As TextBox)

        MyBase.New()

        InitializeComponent()

        tb = tb1

        Me.Left = x + 2 'linke obere Ecke des Forms
        Me.Top = y
        ' If the right edge would pass the screen width, the form shifts left so it ends 10 pixels
        ' before the edge.
        If Me.Left + Me.Width > My.Computer.Screen.Bounds.Width Then
            Me.Left = My.Computer.Screen.Bounds.Width - Me.Width - 10
        End If
        ' If the bottom would pass the screen, the form flips above y instead of below it.
        If Me.Top + Me.Height > My.Computer.Screen.Bounds.Height Then
            Me.Top = y - Me.Height - 25
        End If

        sDsave = tb.Text

        Try

            ' Only text that parses as a date preselects the calendar. The empty Catch keeps a
            ' date SetDate rejects from stopping the form.
            If VB.IsDate(tb.Text) Then MonthCalendar1.SetDate(CDate(tb.Text))

        Catch ex As Exception

        End Try
        ' The original color is kept so both OK and Cancel can restore it.
        farbe = tb.BackColor
        tb.BackColor = System.Drawing.SystemColors.Info


    End Sub

    Private Sub Form_Datum_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Sizes the form around the calendar once it is shown.
        Me.Width = MonthCalendar1.Width + 2
        Me.Height = MonthCalendar1.Height + 26

    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

        tb.Text = MonthCalendar1.SelectionRange.Start.ToShortDateString
        tb.BackColor = farbe
        ' Moves focus to the control after the TextBox in tab order, wrapping around.
        Dim b As Boolean = Me.SelectNextControl(tb, True, True, True, False)

        Me.Close()

    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

        tb.Text = sDsave
        tb.BackColor = farbe
        tb.Focus()
        Me.Close()

    End Sub

    Private Sub but_heute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        MonthCalendar1.SetDate(Date.Today.Date)

    End Sub

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            ' SetDate throws for a date beyond the calendar's limits. The Catch leaves the
            ' selection unchanged.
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
