''' <summary>
''' Shows a hint text in a window just below a given control, and closes when it or its text box is
''' clicked or when Timer1 ticks, also disposing it then. Create sums Left and Top of the control
''' and every parent, then adds the control's height plus 30: a 25-high control at 20,40 in a form
''' at 100,200 gives 120,295. A window past the screen's right edge is shifted to end 10 pixels
''' inside it, and one past the bottom is moved so its bottom sits 25 pixels above that y.
''' CreateMitZeit sets Timer1's interval in seconds before Create starts the timer.
''' </summary>
Public Class Form_Validierungsfehler

    Private z As Integer = 0
    Private oFen As New Class_Fenster(Me)

    Enum FensAnimArt
        EINBLENDEN = 0
        AUSBLENDEN = 1
    End Enum

    Enum FensAnimEffekt
        DIMMEN = 0
        ROLLEN_SEITE = 1
        ROLLEN_MITTE = 2
        SCHIEBEN = 3
    End Enum

    Enum FensAnimRichtung
        N = 0
        NO = 1
        O = 2
        SO = 3
        S = 4
        SW = 5
        W = 6
        NW = 7
    End Enum

    Sub Create(ByVal Hinweis As String, ByVal c1 As Windows.Forms.Control)
        Dim pkt As Point
        Dim c2 As Windows.Forms.Control
        Dim x As Integer = 0
        Dim y As Integer = 0

        c2 = c1
        x = c2.Left
        y = c2.Top

        While Not c2.Parent Is Nothing

            c2 = c2.Parent

            x += c2.Left
            y += c2.Top

        End While

        y += c1.Size.Height
        y += 30

        pkt.X = x
        pkt.Y = y

        Me.SetDesktopLocation(x, y)
        Me.StartPosition = Windows.Forms.FormStartPosition.Manual

        If (Me.Left + Me.Width) > My.Computer.Screen.Bounds.Width Then Me.Left = My.Computer.Screen.Bounds.Width - Me.Width - 10
        If (Me.Top + Me.Height) > My.Computer.Screen.Bounds.Height Then Me.Top = y - Me.Height - 25

        Me.RichTextBox1.Text = Hinweis

        Timer1.Start()
        Me.Show()

    End Sub

    Sub CreateMitZeit(ByVal Hinweis As String, ByVal c1 As Windows.Forms.Control, ByVal Sekunden As Integer)
        Me.Timer1.Interval = Sekunden * 1000
        Me.Create(Hinweis, c1)
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
         Me.Close()
    End Sub

    Private Sub Form_Validierungsfehler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
         Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
         Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
         Me.Close()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
         Me.Close()
    End Sub

    Private Sub RichTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click
         Me.Close()
    End Sub

    Private Sub form_validierungsfehler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oFen.FensAnim(Class_Fenster.FensAnimArt.EINBLENDEN, Class_Fenster.FensAnimEffekt.DIMMEN, Class_Fenster.FensAnimRichtung.O, 100)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
        Me.Dispose()
    End Sub
End Class
