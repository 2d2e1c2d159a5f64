''' <summary>
''' Modal dialog for entering, editing or confirming deletion of one date and amount pair. The
''' caller passes the mode and existing values to aufruf, which puts them into the controls' Tag
''' properties, hands them to oform.TagToSTE and then blocks in ShowDialog. OK and the delete button
''' both end in Ende, which validates unless deleting, stores the mode in Result and hides the form.
''' Cancel stores Abbruch instead.
''' </summary>
Public Class Form_Datum_Betrag
    Private Aenderart As eAenderArt = eAenderArt.Abbruch
    Dim oform As Class_Fenster = New Class_Fenster(Me)

    ''' <summary>
    ''' Stays Abbruch unless Ende completes or cancel is clicked, so closing the window any other
    ''' way reports a cancel.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    Private Sub Form_Datum_Betrag_Load(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles MyBase.Load
        oform.FormStarten()
    End Sub

    Friend Sub aufruf(ByVal aenderart1 As eAenderArt, ByVal Datum As Date, ByVal Betrag As Double)
        Aenderart = aenderart1
        If Aenderart = eAenderArt.Neu Then
            but_loeschen.Visible = False
        Else
            txtdDatum.Tag = Datum
            txtwBetrag.Tag = Betrag
            oform.TagToSTE()
        End If
        ' In delete mode the Else branch above has already loaded the values. Locking the controls
        ' leaves OK as a pure confirmation, which is why the separate delete button is hidden.
        If Aenderart = eAenderArt.Loeschen Then
            oform.ControlsSperren(True)
            lbl_LoeschFrage.Visible = True
            but_loeschen.Visible = False
        End If
        ShowDialog()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim dgres As DialogResult

        dgres = MessageBox.Show("Wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, _
                                                                MessageBoxIcon.Warning, _
                                                                MessageBoxDefaultButton.Button2)
        ' The default button is No, so pressing Enter does not delete.
        If dgres = Windows.Forms.DialogResult.No Then Exit Sub
        Aenderart = eAenderArt.Loeschen
        Ende()
    End Sub

    Private Sub Ende()

        ' Deletion skips validation, so a record whose values would now fail the checks can still
        ' be removed.
        If Aenderart <> eAenderArt.Loeschen Then
            oform.STEtoTag()
            ' On failure the form stays open and Result is unchanged.
            If Not Validierung() Then Exit Sub
        End If
        Result = Aenderart
        oform = Nothing
        Hide()
    End Sub

    ''' <summary>
    ''' Each check returns an empty string on success; the first non-empty result leaves the
    ''' function False.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim v As Validierung1

        Validierung = False
        v = New Validierung1
        '-----------------------Pruefen: Datum-----------------------
        If v.Pruefe_Datum(txtdDatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        '-----------------------Pruefen: Betrag-----------------------
        If v.Pruefe_Betrag(txtwBetrag, True, 2, 0.0, 0.0) <> "" Then Exit Function
        '-----------------------------------------------------------
        v = Nothing
        Validierung = True
    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Hide()
    End Sub
End Class
