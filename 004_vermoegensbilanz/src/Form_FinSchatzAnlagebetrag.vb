''' <summary>
''' Dialog that works out the start amount needed to reach a given amount, from a rate and a term of
''' one or two years. The result is recalculated on each button click, after either text box is
''' validated and on each term change. Numeric values live in the text boxes' Tag, with
''' Double.MinValue marking an unusable input. The OK and cancel buttons set Result and only hide
''' the form, so the caller can still read GetResult afterwards.
''' </summary>
Public Class Form_FinSchatzAnlagebetrag
    Private Result As eAenderArt = eAenderArt.Abbruch
    Private oForm As New Class_Fenster(Me)

    Public Sub New(ByVal LaufzeitSI As Byte, ByVal Verkaufszinssatz As Double)
        MyBase.New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        com_Art1.Items.Add("1 Jahr")
        com_Art1.Items.Add("2 Jahre")
        ' Index 0 is one year and index 1 is two years, matching the term computed in Rechnen.
        com_Art1.SelectedIndex = LaufzeitSI

        If Verkaufszinssatz <> 0 Then
            TxtpZinssatz1.Tag = Verkaufszinssatz
            TxtpZinssatz1.Text = Format(Verkaufszinssatz, "#0.00")
        End If

        ' Add any initialization after the InitializeComponent() call.
        oForm.FormStarten()
    End Sub

    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property
    Private Sub but_abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' OK is refused until a start amount has been computed.
        If txtwStartwert.Text = "" Then
            MessageBox.Show("Es wurde noch nichts berechnet")
            Return
        End If

        Result = eAenderArt.OK
        Me.Hide()
    End Sub

    Private Sub but_Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Berechnen.Click, _
            txtwStartwert2.Validated, TxtpZinssatz1.Validated, com_Art1.SelectedIndexChanged
        Rechnen()
    End Sub

    Private Sub Rechnen()
        oForm.ValiBetrag(TxtpZinssatz1)
        oForm.ValiBetrag(txtwStartwert2)

        If TxtpZinssatz1.Tag = Double.MinValue Or txtwStartwert2.Tag = Double.MinValue Then
            txtwStartwert.Tag = Double.MinValue
            txtwStartwert.Text = ""
            Return
        End If

        ' The term is derived from the selected index, for example index 1 gives 2 years.
        Dim Laufzeit As Byte = com_Art1.SelectedIndex + 1
        Try
            ' For example, 1000 at 5 over 2 years gives 1000*100/(100-10), which is 1111.11 after
            ' rounding.
            txtwStartwert.Tag = txtwStartwert2.Tag * 100 / (100 - TxtpZinssatz1.Tag * Laufzeit)
            txtwStartwert.Tag = Class_KfmRechnen.KfmRunden(CType(txtwStartwert.Tag, Double), 2)
            txtwStartwert.Text = FormatNumber(txtwStartwert.Tag)
        Catch ex As Exception

        End Try
    End Sub


End Class
