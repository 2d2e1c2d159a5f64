Public Class Form_Split
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Starts as Abbruch, so closing the window any way other than the OK button leaves Get_Result
    ''' at Abbruch.
    ''' </summary>
    Dim Result As eAenderArt = eAenderArt.Abbruch
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Get_Result = Result
        End Get
    End Property
    Dim ID_WP As Guid
    Dim ob As Object
    ''' <summary>
    ''' Keeps the Guid for the OK handler, puts the given text into the caption and shows the form
    ''' modally; read Get_Result after this returns.
    ''' </summary>
    Public Sub Aufruf(ByVal WPBezeichnung As String, ByVal ID_WP1 As Guid)
        ID_WP = ID_WP1
        oForm.FormStarten()
        Me.Text = "Split   " + WPBezeichnung
        ' Blocks until one of the buttons hides the form.
        Me.ShowDialog()
    End Sub


    ''' <summary>
    ''' Both numeric fields share this handler, so the label shows their ratio, e.g. 2 and 1 give "2
    ''' : 1".
    ''' </summary>
    Private Sub Nud_V1_ValueChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles Nud_V2.ValueChanged, _
                                            Nud_V1.ValueChanged
        Try
            Label6.Text = Nud_V1.Value.ToString & " : " & Nud_V2.Value.ToString
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles but_OK.Click

        ' Stops before Class_Split runs when the text is not a valid date.
        If Not IsDate(txtdDatum.Text) Then
            Class_Fehler.Validierungsfehler(txtdDatum, 1, "Datum", "Bitte erfassen Sie ein Datum!")
            Exit Sub
        End If


        Dim Split As New Class_Split
        Split.Starten(ID_WP, Nud_V1.Value, Nud_V2.Value, txtdDatum.Text)
        Split = Nothing
        Result = eAenderArt.OK
        ' Hiding ends ShowDialog but keeps the form, so Result stays readable.
        Me.Hide()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
