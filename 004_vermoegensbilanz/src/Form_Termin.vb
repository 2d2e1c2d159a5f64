''' <summary>
''' Modal dialog that creates, edits or deletes one appointment of the current customer, started
''' through Aufruf with a change mode and a record ID. Aufruf fills the person combo, puts the
''' stored values into the controls' Tag properties and calls oForm.TagToSTE. Ende goes the other
''' way: it calls oForm.STEtoTag, validates, copies the Tag values into oT and saves with the
''' current mode. In delete mode a confirmation appears as soon as the form is shown, and answering
''' No turns the dialog into a normal edit. Callers read Result after ShowDialog returns.
''' </summary>
Public Class Form_Termin

#Region "Deklarationen"

    Private Aenderart As M_Prog.eAenderArt
    Private oT As New cTermine
    Private oForm As New Class_Fenster(Me)
    Private ID As System.Guid
    ''' <summary>
    ''' Stays Abbruch unless Ende gets as far as saving, so any other way of closing reports a
    ''' cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
#End Region


    Friend Sub Aufruf(ByVal AA As M_Prog.eAenderArt, ByVal ID_ As Guid)
        Me.Aenderart = AA
        Me.ID = ID_
        oForm.FormStarten()
        Listen_Laden()
        Daten_Laden()

        ' Bitwise test of the program's function flags: the "intern" checkbox is offered only when
        ' the prof flag is set.
        If M_Prog.Funktion And M_Prog.PrFunc.prof Then
            Me.chk_Intern.Visible = True
        Else
            Me.chk_Intern.Visible = False
        End If


        If Me.Aenderart = M_Prog.eAenderArt.Neu Then
            Me.Text = Me.Text & "  neu anlegen"
            Me.but_Loeschen.Enabled = False
        End If
        If Me.Aenderart = M_Prog.eAenderArt.Loeschen Then
            Me.Text = Me.Text & "  löschen "
        End If
        Me.ShowDialog()

    End Sub

    Private Sub Daten_Laden()

        If Aenderart = M_Prog.eAenderArt.Neu Then
            oT.idKunde = M_Prog.IDKunde
        End If

        Me.lbl_Kunde.Text = M_Prog.oPersonen.Get_Name(1)

        ' A new record stops here, so oT holds only idKunde and the controls keep their defaults.
        If Aenderart = M_Prog.eAenderArt.Neu Then Exit Sub

        oT.DatenLesenAusDB_ID(Me.ID)
        '======== Termin ===============
        With oT
            Me.ComiPersNr.Tag = .PersNr
            Me.dtp_Datum.Tag = .Datum
            Me.txt_Text.Tag = .sText
            Me.txtwBetrag.Tag = .Betrag
            Me.chk_Intern.Tag = .intern
            Me.chk_Erledigt.Tag = .erledigt
        End With

        oForm.TagToSTE()

    End Sub

    Private Sub Listen_Laden()
        Service.ComboFuellen_Personen(Me.ComiPersNr, False, False)
    End Sub

    Private Sub Form_Termin_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Aufruf is blocked inside ShowDialog, so the delete confirmation has to start from the
        ' Shown event.
        If Aenderart = M_Prog.eAenderArt.Loeschen Then
            Me.but_loeschen_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        '------ ok ------------
        Me.Ende()
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Dim r As DialogResult
        r = MessageBox.Show("Termin wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If r = DialogResult.No Then
            ' Answering No keeps the dialog open as an edit of the same record.
            Aenderart = M_Prog.eAenderArt.Aendern
        Else
            Aenderart = M_Prog.eAenderArt.Loeschen
            Me.Ende()
        End If
    End Sub

    Private Sub Ende()

        ' Deleting skips reading and checking the controls; only the mode reaches
        ' DatenSpeichernInDB.
        If Not Me.Aenderart = M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            ' If validation fails, nothing is saved and the dialog stays open.
            If Not Validierung() Then Exit Sub
            DatenFromFormToObj()
        End If

        oT.DatenSpeichernInDB(Me.Aenderart)
        oT = Nothing
        Me.Result = Me.Aenderart
        Me.Hide()
    End Sub

    Private Function Validierung() As Boolean
        Dim va As Validierung1
        Validierung = False
        va = New Validierung1
        ' The text is required and must be 1 to 255 characters long; any non-empty message
        ' returned counts as a failure.
        If Not va.Pruefe_Text(Me.txt_Text, True, 1, 255) = "" Then Exit Function
        If Not va.Pruefe_Betrag(Me.txtwBetrag, False, 0, 0, 0) = "" Then Exit Function
        Validierung = True
    End Function

    Private Sub DatenFromFormToObj()

        Try

            With oT

                ' A PersNr above 255 makes CByte throw; the Catch only reports the error, and Ende
                ' still saves.
                .PersNr = CByte(Me.ComiPersNr.Tag)
                .Datum = Me.dtp_Datum.Tag
                .sText = CStr(Me.txt_Text.Tag)
                .Betrag = Me.txtwbetrag.Tag
                .intern = Me.chk_Intern.Tag
                .erledigt = Me.chk_Erledigt.Tag
                .manuell = True
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Termin > DatenFromFormToObj")
        End Try
    End Sub

    Private Sub But_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Abbrechen.Click
        Me.Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub


    Private Sub txt_Text_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Text.TextChanged
        Try
            ' For example, 12 characters shows "12 v. max. 255 St.", the same limit that
            ' Validierung checks.
            Me.LabelAnz.Text = Me.txt_Text.TextLength.ToString & " v. max. 255 St."
        Catch
        End Try

    End Sub
End Class
