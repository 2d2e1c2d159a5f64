''' <summary>
''' Kalender unter einem Feld für Tag und Monat ("t"-Felder, TT.MM) oder Monat und Jahr
''' ("m"-Felder, MM.JJJJ), wie Form_Datum für Datumsfelder.
''' </summary>
Public Class Form_TTMMJJJJ
    ''' <summary>
    ''' tb is the field being edited. sDsave holds its text for Cancel, and farbe holds its original
    ''' back colour, which both buttons restore.
    ''' </summary>
    Private tb As TextBox
    Private sDsave As String
    Private farbe As Color

    Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal tb1 As TextBox)
        InitializeComponent()
        tb = tb1
        ' The popup opens at the given point. If it would run past the right edge it is pulled
        ' left, and if it would run past the bottom it is placed above y.
        Left = x + 2
        Top = y
        If (Left + Width > My.Computer.Screen.Bounds.Width) Then Left = My.Computer.Screen.Bounds.Width - Width - 10
        If (Top + Height > My.Computer.Screen.Bounds.Height) Then Top = y - Height - 25
        sDsave = tb.Text
        ' Vorhandener Wert: TT.MM im laufenden Jahr, MM.JJJJ am Monatsersten.
        Dim d As Date
        ' A TT.MM value gets the current year appended before parsing. An MM.JJJJ value is tried
        ' as is, then with "01." in front. Text that parses neither way leaves the calendar at its
        ' default.
        If Date.TryParse(tb.Text & IIf(TTMM, "." & Today.Year.ToString, ""), d) Then
            MonthCalendar1.SetDate(d)
        ElseIf Not TTMM AndAlso Date.TryParse("01." & tb.Text, d) Then
            MonthCalendar1.SetDate(d)
        End If
        farbe = tb.BackColor
        tb.BackColor = SystemColors.Info
    End Sub

    Private ReadOnly Property TTMM() As Boolean
        Get
            ' The mode comes only from the fourth character of the lowercased control name, so
            ' field naming decides the format.
            Return Mid(tb.Name.ToLower, 4, 1) = "t"
        End Get
    End Property

    Private Sub Form_TTMMJJJJ_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Width = MonthCalendar1.Width + 2
        Me.Height = MonthCalendar1.Height + 26
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Only the start of the selection is used. Day 5 of month 3 gives "05.03" in TT.MM mode.
        Dim d As Date = MonthCalendar1.SelectionRange.Start
        If TTMM Then
            tb.Text = d.Day.ToString("00") & "." & d.Month.ToString("00")
        Else
            tb.Text = d.Month.ToString("00") & "." & d.Year.ToString("0000")
        End If
        tb.ForeColor = SystemColors.WindowText
        tb.BackColor = farbe
        ' Focus moves to the next control, leaving the field so its own validation can run.
        SelectNextControl(tb, True, True, True, False)
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Cancel puts back the text saved at opening and returns focus to the field.
        tb.Text = sDsave
        tb.BackColor = farbe
        tb.Focus()
        Me.Close()
    End Sub

End Class
