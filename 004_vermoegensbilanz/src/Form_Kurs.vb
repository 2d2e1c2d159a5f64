''' <summary>
''' Creates, edits or deletes a single price record of a security (first, high, low and close price
''' plus date) in a modal dialog. Aufruf stores the record ID, the security Guid and the change
''' mode, loads existing values into the controls' Tag properties and shows the dialog. OK copies
''' the screen values into the Tags, validates unless deleting, moves the Tags into the cKurse
''' object and writes it with the mode. The caller reads Result after the dialog hides: the mode
''' after OK, Abbruch after cancel.
''' </summary>
Public Class Form_Kurs
    Friend Result As M_Prog.eAenderArt
    Private Aenderart As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private oform As New Class_Fenster(Me)
    Private oKu As New cKurse
    Private ID As Long
    Private IDWP As Guid

    Friend Overloads Sub Aufruf(ByVal ID1 As Long, ByVal aenderart1 As M_Prog.eAenderArt, ByVal IDWP1 As System.Guid)
        ID = ID1
        IDWP = IDWP1
        Aenderart = aenderart1
        oform.FormStarten()
        '
        Daten_Laden()
        '
        Select Case Aenderart
            Case M_Prog.eAenderArt.Neu
                Me.Text = Me.Text & " - neu anlegen"
            Case M_Prog.eAenderArt.Aendern
                Me.Text = Me.Text & " - ändern"
            Case M_Prog.eAenderArt.Loeschen
                Me.lbl_LoeschFrage.Visible = True
                ' Delete mode shows the loaded values with the controls locked, so OK writes the
                ' record as it was read.
                oform.ControlsSperren(True)
                Me.Text = Me.Text & " - löschen"
        End Select
        '
        Me.ShowDialog()
    End Sub
    '
    Private Sub Daten_Laden()
        ' A new record reads nothing from the database, so the controls keep their initial
        ' contents.
        If Aenderart = M_Prog.eAenderArt.Neu Then

        Else
            oKu.DatenLesenAusDB(ID)

            With oKu
                Me.txtpErster.Tag = .Erster
                Me.txtpHoch.Tag = .Hoch
                Me.txtpTief.Tag = .Tief
                Me.txtpSchluss.Tag = .Schluss
                Me.dtp_KursDatum.Tag = .Datum
            End With
            '
            oform.TagToSTE()
        End If
    End Sub
    '
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        '
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            ' Daten_Speichern reads the Tags, so this copy must come first; delete mode skips it,
            ' and the Tags keep the loaded values.
            oform.STEtoTag()
            ' On a failed check the dialog stays open and nothing is written.
            If Not Validierung() Then Exit Sub
        End If
        Daten_Speichern()
        oKu.DatenSpeichernInDB(Aenderart)
        '
        Result = Aenderart
        Me.Hide()
    End Sub
    '
    Private Function Validierung() As Boolean
        '
        Dim Anzahl As Integer
        Dim SQL As String()
        Dim Ret As Boolean = False
        '
        Dim oValid As New Validierung1
        With oValid
            ' The chain stops at the first check that returns a non-empty string, leaving Ret
            ' False.
            If .Pruefe_DoubleZahl(Me.txtpErster, False, 1, 0.0, 0.0) <> "" Then
            ElseIf .Pruefe_DoubleZahl(Me.txtpHoch, False, 1, 0.0, 0.0) <> "" Then
            ElseIf .Pruefe_DoubleZahl(Me.txtpTief, False, 1, 0.0, 0.0) <> "" Then
            ElseIf .Pruefe_DoubleZahl(Me.txtpSchluss, True, 1, 0.0, 0.0) <> "" Then
                '  
            Else
                ' A new quote, or an edited quote whose date changed, is checked against existing
                ' quotes of the same security on that date.
                If Aenderart = M_Prog.eAenderArt.Neu OrElse _
                   (Aenderart = M_Prog.eAenderArt.Aendern AndAlso Me.dtp_KursDatum.Value.Date <> oKu.Datum.Date) Then
                    ' An edit that keeps the same date skips this count, so the record does not
                    ' collide with itself.
                    SQL = New String() {"SELECT Count(*) FROM KURSE WHERE dat_Datum=", _
                                        Service.DatumInSQL(Me.dtp_KursDatum.Value.Date), " AND ID__IDWP={Guid {", _
                                        Me.IDWP.ToString, "}}"}
                    Anzahl = CInt(Class_DBCmd.DB_Scalar(String.Concat(SQL), M_Prog.oDB.Conn))
                    ' A count of 1 or more on that date for this security blocks saving and leaves
                    ' the dialog open.
                    If Anzahl > 0 Then
                        '
                        MessageBox.Show( _
                            "Ein Kurs mit diesem Datum wurde bereits erfasst." & vbNewLine & _
                            "Sie können nicht mehrere Kurse für ein Datum erfassen.", _
                            "Kurs anlegen", MessageBoxButtons.OK, MessageBoxIcon.None)
                        Exit Function
                    End If

                End If
                oValid = Nothing
                Ret = True
            End If
        End With
        '
        Return Ret
    End Function
    '
    Private Sub Daten_Speichern()
        With oKu
            ' Only a new record takes the security Guid; an edited record keeps the one read from
            ' the database.
            If Aenderart = M_Prog.eAenderArt.Neu Then .IDWP = IDWP
            ' Only the date part is kept, which matches the date-only duplicate check.
            .Datum = CDate(Me.dtp_KursDatum.Tag).Date
            .Erster = CDbl(Me.txtpErster.Tag)
            .Hoch = CDbl(Me.txtpHoch.Tag)
            .Tief = CDbl(Me.txtpTief.Tag)
            .Schluss = CDbl(Me.txtpSchluss.Tag)
        End With
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Cancel writes nothing and reports Abbruch to the caller.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
