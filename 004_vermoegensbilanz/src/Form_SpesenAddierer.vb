' Keeps a running total of six amount text boxes in a sum label. Rechnen runs on form load and
' whenever a text box loses focus after validation. It passes each box to oForm.ValiBetrag, reads
' the boxes' Tag values and writes the total into lbl_Su. Any typing dims the label until the next
' Rechnen call, which marks the total as current again. With Option Strict Off, the Object-typed
' Tags are compared and added through late binding.
Option Strict Off
Option Explicit On
Public Class Form_SpesenAddierer
    Private oForm As New Class_Fenster(Me)
    Private jnGeaendert As Boolean = False

    Public Sub New()
        MyBase.New()

        'Wird vom Windows Form-Designer benötigt.
        InitializeComponent()

        ' Öffnunghandlingen 
        oForm.FormStarten()

        ' Eigenen Eventhandler auf alle textboxen mappen
        Dim AppControl As Control 'Steht für alle im Formular eingesetezen Steuerelemente
        ' Me.Controls holds only the form's direct children, so text boxes inside panels or group
        ' boxes get no handlers.
        For Each AppControl In Me.Controls
            If TypeOf AppControl Is TextBox Then
                Dim nTxtBox As TextBox = DirectCast(AppControl, TextBox)
                AddHandler nTxtBox.Validated, New EventHandler(AddressOf TextBox_validated)
                AddHandler nTxtBox.TextChanged, New EventHandler(AddressOf TextBox_Textchanged)
            End If
        Next

    End Sub

    Private Sub Form_SpesenAddierer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Rechnen()
    End Sub

    Public Sub TextBox_validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Rechnen()
    End Sub

    Public Sub TextBox_Textchanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The flag limits the colour change to the first keystroke after each recalculation;
        ' Rechnen clears it again.
        If Not (jnGeaendert) Then
            jnGeaendert = True
            ' anzeige Gesumme aktualisieren
            Me.lbl_Su.ForeColor = Color.Honeydew
        End If
    End Sub

    Private Sub Rechnen()
        Try
            oForm.ValiBetrag(txtwSp1)
            oForm.ValiBetrag(txtwSp2)
            oForm.ValiBetrag(txtwSp3)
            oForm.ValiBetrag(txtwSp4)
            oForm.ValiBetrag(txtwSp5)
            oForm.ValiBetrag(txtwSp6)

            ' wenn kein Wert eingegeben ist, alles auf 0 setzen,
            ' tritt in ein komisches Verhalten ansonsten
            If txtwSp1.Tag = Double.MinValue Then txtwSp1.Tag = 0
            ' These checks run after ValiBetrag, so the sum sees only entered values or zeros.
            If txtwSp2.Tag = Double.MinValue Then txtwSp2.Tag = 0
            If txtwSp3.Tag = Double.MinValue Then txtwSp3.Tag = 0
            If txtwSp4.Tag = Double.MinValue Then txtwSp4.Tag = 0
            If txtwSp5.Tag = Double.MinValue Then txtwSp5.Tag = 0
            If txtwSp6.Tag = Double.MinValue Then txtwSp6.Tag = 0

            ' Aufsummieren
            Me.lbl_Su.Tag = txtwSp1.Tag + txtwSp2.Tag + txtwSp3.Tag + txtwSp4.Tag + txtwSp5.Tag + txtwSp6.Tag
            ' Formatiert anzeigen
            Me.lbl_Su.Text = Format(lbl_Su.Tag, "n")

            ' anzeige Gesumme aktualisieren
            Me.lbl_Su.ForeColor = Color.Black
            jnGeaendert = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' Hide keeps the form instance, so its boxes and total stay set for reuse.
        Me.Hide()
    End Sub

End Class
