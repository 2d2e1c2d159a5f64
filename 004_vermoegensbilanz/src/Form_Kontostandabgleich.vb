''' <summary>
''' A dialog that creates or edits one reconciliation entry (date and amount) in a DataRow supplied
''' by the caller. In edit mode the constructor fills the text boxes from the row. OK validates the
''' input, writes it into the same row, sets the result to OK and hides the form, leaving it open if
''' validation fails. The caller reads Get_Result once the form is hidden.
''' </summary>
Public Class Form_Kontostandabgleich

    Private AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Stays Abbruch unless OK succeeds, so a form closed any other way reports a cancel.
    ''' </summary>
    Private result As eAenderArt = eAenderArt.Abbruch

    Private dr As DataRow
    Private oForm As New Class_Fenster(Me)

    Friend Sub New(ByVal AenderArt As eAenderArt, ByRef DR1 As DataRow)

        InitializeComponent()
        Me.AenderArt = AenderArt

        ' The row is held, not copied back; Daten_Speichern writes into it directly, so the caller
        ' sees changes without a return value.
        dr = DR1
        If AenderArt = eAenderArt.Aendern Then
            txtdDatum.Text = CDate(dr("dat_Datum")).ToShortDateString
            txtwBetrag.Text = FormatNumber(dr("wae_Wert"))
        End If

        oForm.FormStarten()
    End Sub

    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return result
        End Get
    End Property

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

        ' Runs before validation and saving, which work from the controls' Tag values.
        oForm.STEtoTag()

        If Not Validierung() Then
            ' The form stays open and result keeps its previous value.
            Exit Sub
        Else
            Daten_Speichern()
            result = eAenderArt.OK
        End If
        Me.Hide()

    End Sub

    Private Sub Daten_Speichern()

        If AenderArt = eAenderArt.Aendern Then

            dr("dat_Datum") = TagToDR(txtdDatum)
            dr("wae_Wert") = TagToDR(txtwBetrag)
            dr("txt_Art") = "Sondertilgung: " & FormatNumber(txtwBetrag.Tag)
            If dr("jn__Aend") = True Then
                dr("txt_Art") += "  (Annuität wird angepasst)"
            End If
            dr("txt_Art") = "Saldoabgleich, neuer Darlehensstand: " & FormatNumber(txtwBetrag.Tag)
        End If

        If AenderArt = eAenderArt.Neu Then

            ' Only new rows get a fresh Guid; edited rows keep their ID.
            dr("ID") = System.Guid.NewGuid
            dr("dat_Datum") = TagToDR(txtdDatum)
            dr("byt_Art") = 12
            dr("wae_Wert") = TagToDR(txtwBetrag)
            dr("txt_Art") = "Saldoabgleich, neuer Darlehensstand: " & FormatNumber(txtwBetrag.Tag)
        End If

    End Sub
    '***************************************************************************************************************************************
    Private Function Validierung() As Boolean

        Validierung = False

        Dim v1 As New Validierung1

        ' Any non-empty message means failure, and the function returns the False set above.
        If v1.Pruefe_Datum(txtdDatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        If v1.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then Exit Function

        v1 = Nothing

        Validierung = True

    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

        result = eAenderArt.Abbruch
        Me.Hide()

    End Sub

End Class
