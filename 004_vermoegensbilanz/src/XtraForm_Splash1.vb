''' <summary>
''' Startbild während des Programmstarts (Form_Main.New). Zeigt Programm, Lizenznehmer und den
''' gerade laufenden Startschritt; Schliessen blendet es nach der gegebenen Zeit aus.
''' </summary>
Public Class XtraForm_Splash1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Zeigt den aktuellen Startschritt, z.B. "Datenbank laden ...".
    ''' </summary>
    Public Sub ZeigeText(ByVal sText As String)
        lbl_Text.Text = sText
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Schließt das Startbild, nachdem es noch Millisekunden lang stehen geblieben ist. Der Start
    ''' des Hauptfensters läuft währenddessen weiter.
    ''' </summary>
    Public Sub Schliessen(ByVal Millisekunden As Integer)
        If Millisekunden <= 0 Then
            Me.Close()
        Else
            Timer1.Interval = Millisekunden
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub

End Class
