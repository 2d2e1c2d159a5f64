' Shows a small selection dialog in which the user picks one kind of loan change by radio button.
' OK stores a keyword for the checked option and Cancel stores "c". Both buttons only hide the
' form, so the caller can still read Get_Ergebnis afterwards.
Option Strict On
Public Class Form_AnnAendWahl

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu

    End Sub

    ''' <summary>
    ''' "c" marks a cancelled choice, and it stays that way if the window is closed without either
    ''' button.
    ''' </summary>
    Private Ergebnis As String = "c"
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' The checks run in sequence, so if none is checked Ergebnis keeps its previous value,
        ' which is "c" on first use.
        If rad_Annuitaet.Checked = True Then
            Ergebnis = "Annuitaet"
        End If
        If rad_DisagioGebuehr.Checked = True Then
            Ergebnis = "DisagioGebuehr"
        End If
        If rad_Zinssatz.Checked = True Then
            Ergebnis = "Zinssatz"
        End If
        If rad_Sondertilgung.Checked = True Then
            Ergebnis = "Sondertilgung"
        End If
        If rad_Auszahlung.Checked = True Then
            Ergebnis = "Auszahlung"
        End If
        If rad_Kontostand.Checked = True Then
            Ergebnis = "Kontostand"
        End If
        ' Hiding instead of closing keeps the instance and its Ergebnis available to the caller.
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Ergebnis = "c"
        Me.Hide()
    End Sub

    Public ReadOnly Property Get_Ergebnis() As String
        Get
            Return Ergebnis
        End Get
    End Property

End Class
