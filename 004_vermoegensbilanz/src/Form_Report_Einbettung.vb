''' <summary>
''' Embeds a Form_Druckvorschau borderless and filling Panel1, then shows this window around it.
''' Ende, the back button and the save button all just close the window.
''' </summary>
Public Class Form_Report_Einbettung

    Private Pfaddatei1 As String

    Private f As Form

    Public Sub New()
        MyBase.New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Must run after InitializeComponent, because PanelUEBS exists only once the designer code
        ' has created it.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub

    Public Sub Aufruf(ByVal formDruckvorschau As Form_Druckvorschau)
        With formDruckvorschau
            ' A form has to stop being top-level before it can be added to another control's
            ' Controls collection, or the Add call throws.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            Panel1.Controls.Add(formDruckvorschau)
            formDruckvorschau.Show()
            .BringToFront()

        End With
        f = formDruckvorschau

        Me.Show()

    End Sub


    Public Sub Ende()
        Me.Close()
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        Me.Close()
    End Sub

    Private Sub but_SpeichernO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SpeichernO.Click
        Me.Close()
    End Sub

End Class
