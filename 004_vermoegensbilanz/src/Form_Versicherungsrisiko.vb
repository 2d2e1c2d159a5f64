''' <summary>
''' Dialog that creates, edits or deletes one record held in oVR, chosen by ID and the mode passed
''' to Aufruf. Aufruf stores the mode and ID, loads the record unless the mode is Neu, adjusts the
''' title and shows the form modally. Each control's Tag stages its value: loading fills the Tags
''' before oForm.TagToSTE, and Ende calls oForm.STEtoTag before it validates, copies the Tags into
''' oVR and saves with the mode. The caller reads Result after the dialog returns.
''' </summary>
Public Class Form_Versicherungsrisiko

    Private oForm As New Class_Fenster(Me)
    Private Aenderart As M_Prog.eAenderArt
    ''' <summary>
    ''' Stays Abbruch unless Ende finishes, so closing the window any other way reports a cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    Private oVR As New cVersRisikoArt
    Private ID As Guid = Guid.Empty

    Friend Sub Aufruf _
        (ByVal Aenderart1 As M_Prog.eAenderArt, _
        ByVal ID1 As Guid)

        Me.Aenderart = Aenderart1
        Me.ID = ID1

        ' With Neu nothing is read, so the controls keep their designer defaults and oVR stays
        ' empty.
        If Aenderart1 <> M_Prog.eAenderArt.Neu Then Daten_Laden()

        If Aenderart = M_Prog.eAenderArt.Loeschen Then
            ' In delete mode the controls are locked and Ende skips reading them back and
            ' validating.
            oForm.ControlsSperren(True)
            LabelLoeschfrage.Visible = True
            Me.Text = Me.Text & "  L O E S C H E N"
        End If

        If Aenderart = M_Prog.eAenderArt.Neu Then Me.Text = Me.Text & "  neu anlegen"
        If Aenderart = M_Prog.eAenderArt.Aendern Then Me.Text = Me.Text & "   ändern"

        ' ----------------------------------------------------------
        Me.ShowDialog()

    End Sub

    Private Sub Daten_Laden()

        ' This branch is empty, and Aufruf already skips the call for Neu.
        If Aenderart = M_Prog.eAenderArt.Neu Then

        Else
            With oVR
                .DatenLesenAusDB(Me.ID)

                txt_Bezeichnung.Tag = .Bezeichnung
                txt_Bezeichnung2.Tag = .BezeichnungE1
                txt_Bezeichnung3.Tag = .BezeichnungE2

                CheckBox1.Tag = .jnEingabe1
                CheckBox2.Tag = .jnEingabe2

                Com_Kategorie.Tag = .Kategorie
            End With

            ' Runs only after every Tag is set.
            oForm.TagToSTE()
        End If

    End Sub


    Private Sub CheckBox1_CheckedChanged _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel1.Visible = CType(sender, CheckBox).Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel2.Visible = CType(sender, CheckBox).Checked
    End Sub


    Private Sub but_OK_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    Private Sub Ende()

        ' When deleting, the Tags still hold the values loaded earlier, and DatenFromFormToObj
        ' copies them again before the save.
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Not Validierung() Then Exit Sub
        End If

        DatenFromFormToObj()
        oVR.DatenSpeichernInDB(Aenderart)

        Result = Aenderart
        Me.Hide()
    End Sub

    Private Function Validierung() As Boolean
        Validierung = True
        Dim Val As New Validierung1

        ' Checks stop at the first field for which Pruefe_Text returns a non-empty string. The two
        ' extra names are required only while their checkbox is ticked.
        If Val.Pruefe_Text(Com_Kategorie, False, 1, 20) <> "" Then Validierung = False : Exit Function

        If Val.Pruefe_Text(txt_Bezeichnung, True, 1, 150) <> "" Then Validierung = False : Exit Function

        If Val.Pruefe_Text(txt_Bezeichnung2, CheckBox1.Checked, 1, 20) <> "" Then Validierung = False : Exit Function
        If Val.Pruefe_Text(txt_Bezeichnung3, CheckBox2.Checked, 1, 20) <> "" Then Validierung = False : Exit Function


        Val = Nothing
        Validierung = True

    End Function

    Private Sub DatenFromFormToObj()
        Try

            With oVR
                .Bezeichnung = CStr(txt_Bezeichnung.Tag)

                ' Reads the checkbox Tags, not Checked. An unticked box stores its matching name
                ' as an empty string.
                .jnEingabe1 = CBool(CheckBox1.Tag)
                .jnEingabe2 = CBool(CheckBox2.Tag)
                If .jnEingabe1 Then .BezeichnungE1 = CStr(txt_Bezeichnung2.Tag) Else .BezeichnungE1 = ""
                If .jnEingabe2 Then .BezeichnungE2 = CStr(txt_Bezeichnung3.Tag) Else .BezeichnungE2 = ""

                .Kategorie = CStr(Com_Kategorie.Tag)

            End With

        Catch ex As Exception
            ' The error is only reported, and Ende still saves and sets Result afterwards.
            Class_Fehler.Fehler(ex, "Form_Versicherungsrisiko > DatenFromFormToObj")
        End Try
    End Sub


    Private Sub but_Abbrechen_Click _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click

        ' Closes the form, where Ende only hides it.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Close()

    End Sub

End Class
