' Shows a small popup near a given screen point with a text box's content and an error message,
' and tints that box with the system Info color while the popup is open. The constructor positions
' and fills the popup and keeps the box's old color. Shown resizes the popup to fit the message,
' and FormClosing restores the color.
Option Strict On
Public Class Form_Feldfehler
    Dim tb As TextBoxBase
    Dim sDsave As String
    Dim farbe As Color
    Dim x1, y1 As Integer
    Sub New(ByVal x As Integer, ByVal y As Integer, ByVal tb1 As TextBoxBase, ByVal Fehlertext As String)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        x1 = x
        y1 = y
        tb = tb1
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Left = x + 2
        Top = y
        If (Left + Width > My.Computer.Screen.Bounds.Width) Then Me.Left = My.Computer.Screen.Bounds.Width - Me.Width - 10
        ' If the bottom edge would leave the screen, the popup moves above y. For example, with
        ' y=1000, Height=150 and a screen height of 1080, Top becomes 825.
        If Top + Height > My.Computer.Screen.Bounds.Height Then Top = y - Height - 25
        Label2.Text = tb.Text
        sDsave = tb.Text
        LabelFT.Text = Fehlertext
        ' FormClosing puts this color back on the box.
        Farbe = tb.BackColor
        tb.BackColor = SystemColors.Info
    End Sub
    Private Sub Form_Feldfehler_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The popup is sized here, once the message label has its size, and is never narrower than
        ' the text box.
        Width = LabelFT.Width + 20
        If Width < tb.Width Then Width = tb.Width
        Height = LabelFT.Height + 85
        If (Left + Width > My.Computer.Screen.Bounds.Width) Then Me.Left = My.Computer.Screen.Bounds.Width - Me.Width - 10
        ' This uses the stored y1 because Top may already have been moved above.
        If Top + Height > My.Computer.Screen.Bounds.Height Then Top = y1 - Height - 25
    End Sub
    Private Sub LabelFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click, LabelFT.Click, Label1.Click, Label2.Click, Me.Click
        Me.Close()
    End Sub
    Private Sub Form_Feldfehler_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tb.BackColor = farbe
    End Sub
End Class
