''' <summary>
''' Lets the user pick an export format and hands it back through Get_Result as "pdf1", "pdf2",
''' "xls" or "c" for cancel. On load the height is 215 if but_PDF2 is visible and 163 otherwise, so
''' hiding that button beforehand shrinks the window. Each button hides rather than closes the form,
''' keeping the result readable afterward.
''' </summary>
Public Class Form_Exportauswahl
    Private Ergebnis As String = ""
    Private Sub Form_Exportauswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If but_PDF2.Visible = False Then
            Me.Height = 163
        End If
        If but_PDF2.Visible = True Then
            Me.Height = 215
        End If
    End Sub
    Private Sub but_PDF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PDF1.Click
        Ergebnis = "pdf1"
        Me.Hide()
    End Sub

    Private Sub but_PDF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PDF2.Click
        Ergebnis = "pdf2"
        Me.Hide()
    End Sub

    Private Sub but_XLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_XLS.Click
        Ergebnis = "xls"
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Ergebnis = "c"
        Me.Hide()
    End Sub
    ReadOnly Property Get_Result() As String
        Get
            Return Ergebnis
        End Get
    End Property
End Class
