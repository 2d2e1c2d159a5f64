''' <summary>
''' Dialog for creating, editing or deleting one rate record (rate, date, currency) held in a
''' cWKurse object. Aufruf stores the ID, mode and currency, loads existing data, adapts the caption
''' and shows the form modally. On OK, values pass from the controls into their Tags and are
''' validated, unless deleting. They are then copied into cWKurse and written to the database.
''' Result tells the caller which mode was carried out, or Abbruch on cancel.
''' </summary>
Public Class Form_WKurs

    ''' <summary>
    ''' Only the OK and cancel buttons set Result, so closing the window any other way leaves it
    ''' unchanged.
    ''' </summary>
    Friend Result As eAenderArt ' Ergebnis der Form zum aufrufenden Programm übergeben

    Private Aenderart As eAenderArt = eAenderArt.Abbruch ' Modus, Neuanlage, AEnderung etc
    Private oform As New Class_Fenster(Me)

    Private ID As Long
    ''' <summary>
    ''' Starts with the caller's value, but loading an existing record replaces it with the stored
    ''' currency.
    ''' </summary>
    Private int_waehrung As Integer
    Private oWKurse As New cWKurse


    Friend Sub Aufruf(ByVal ID1 As Long, ByVal aenderart1 As eAenderArt, ByVal int_waehrung1 As Integer, ByVal whrg As String)
        ID = ID1
        int_waehrung = int_waehrung1
        Aenderart = aenderart1
        oform.FormStarten()


        Call Daten_Laden()

        LabelWHRG.Text = whrg

        Select Case Aenderart
            Case eAenderArt.Neu
                Me.Text &= " - neu anlegen"
            Case eAenderArt.Aendern
                Me.Text &= " - ändern"
            Case eAenderArt.Loeschen
                lbl_LoeschFrage.Visible = True
                ' Controls are locked so the loaded values can only be confirmed, not edited.
                oform.ControlsSperren(True)
                Me.Text &= " - löschen"
        End Select
        Me.ShowDialog()
    End Sub

    Private Sub Daten_Laden()
        If Aenderart = eAenderArt.Neu Then
            Exit Sub
        End If

        oWKurse.DatenLesenAusDB(ID)

        With oWKurse
            txtpKurs.Tag = .Kurs
            dtp_KursDatum.Tag = .Datum
            int_waehrung = .waehrung
        End With

        ' Values are staged in the Tags. Daten_Speichern later reads from the Tags, not from the
        ' controls.
        oform.TagToSTE()

    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' When deleting, STEtoTag is skipped, so the Tags still hold the loaded values that
        ' Daten_Speichern copies.
        If Aenderart <> eAenderArt.Loeschen Then ' Einträge bei löschen nicht überprüfen
            oform.STEtoTag()
            If Not Validierung() Then
                Exit Sub
            End If
        End If

        Daten_Speichern()

        oWKurse.DatenSpeichernInDB(Aenderart)

        Result = Aenderart

        Me.Hide()

    End Sub


    'Feldinhalte auf Vollständigkeit und Plausibilität überprüfen
    Private Function Validierung() As Boolean
        Dim check As Boolean = False
        Dim Valid As New Validierung1


        ' A non-empty message counts as invalid input, and Exit Function then returns False.
        If Not Valid.Pruefe_DoubleZahl(txtpKurs, True, 1, 0.0, 0.0) = "" Then
            Exit Function
        End If

        Valid = Nothing

        ' Only new records are checked. A count of 1 or more for the same date and currency
        ' rejects the entry, but changing the date of an existing record is not checked.
        If Aenderart = eAenderArt.Neu Then
            Dim anz As Integer = CInt(Class_DBCmd.DB_Scalar("SELECT Count(*) FROM WKURSE WHERE dat_Datum=" & DatumInSQL(dtp_KursDatum.Value.Date) _
                                                        & " AND int_waehrung=" & int_waehrung.ToString, M_Prog.oDB.Conn))
            If anz > 0 Then
                MessageBox.Show("Ein Kurs mit diesem Datum wurde bereits erfasst." & vbCrLf _
                                & "Sie können nicht mehrere Kurse für ein Datum erfassen.", "Kurs anlegen", MessageBoxButtons.OK, MessageBoxIcon.None)
                Exit Function
            End If
        End If
        check = True
        Return check
    End Function

    Private Sub Daten_Speichern()
        With oWKurse
            If Aenderart = eAenderArt.Neu Then ' Bei neuen ID noch unbekannt, wird im DBMS erst angelegt
            End If

            ' The time part is dropped so the stored date matches the date-only comparison in the
            ' duplicate check.
            .Datum = CDate(dtp_KursDatum.Tag).Date
            .Kurs = CDbl(txtpKurs.Tag)
            .waehrung = int_waehrung
        End With
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
