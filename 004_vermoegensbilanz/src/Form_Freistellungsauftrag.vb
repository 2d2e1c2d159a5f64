''' <summary>
''' A modal dialog that creates, shows, edits or deletes one exemption order held in a
''' cFreistellungsauftraege object. The caller uses Aufruf, which fills the person combo, loads the
''' record or makes a new ID, sets the caption and locks controls for the mode, then blocks in
''' ShowDialog. Values travel through each control's Tag: DatenLesen writes record fields into the
''' Tags and oForm.TagToSTE copies them into the controls, while Ende reverses this with STEtoTag,
''' validates, copies the Tags back into the record and saves it. Result hands the mode actually
''' carried out back to the caller.
''' </summary>
Public Class Form_Freistellungsauftrag
    ''' <summary>
    ''' Starts as Abbruch, so a dialog closed without OK, Delete or Cancel still reports that
    ''' nothing changed.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    Friend Property get_Result() As eAenderArt
        Get
            Return Result
        End Get
        Set(ByVal value As eAenderArt)
            Result = value
        End Set
    End Property

    ''' <summary>
    ''' Converted from the string argument in Aufruf, and switched to Loeschen when a deletion is
    ''' confirmed by button.
    ''' </summary>
    Private AenderArt As eAenderArt
    Private FormNr As Long = 205
    Private ID As Guid
    ''' <summary>
    ''' Guid.Empty means no contract partner is chosen yet, which but_Details checks.
    ''' </summary>
    Private ID_VP As Guid

    Private bPers As Byte
    Private oForm As New Class_Fenster(Me)

    Private oFStA As New cFreistellungsauftraege()

#Region "Init"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm.FormStarten()
        Text = " Freistellungsauftrag"
    End Sub

    Public Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String)
        ID = ID_
        ' CByte needs a numeric string within byte range; anything else throws here before any
        ' data is loaded.
        AenderArt = CByte(AenderArt_)
        Listenladen()
        DatenLesen()

        If AenderArt = eAenderArt.Aendern Then
            Text += " | ändern"
        End If
        If AenderArt = eAenderArt.Anzeigen Then
            Text += " | anzeigen"
        End If
        ' Gets the same caption as Anzeigen, but the Select below does not lock it, so its
        ' controls stay editable.
        If AenderArt = eAenderArt.AnzeigenAendern Then
            Text += " | anzeigen"
        End If
        If AenderArt = eAenderArt.Loeschen Then
            Text += " | löschen"
        End If

        ' Neu and Aendern keep every control enabled and both buttons visible.
        Select Case AenderArt
            Case eAenderArt.Loeschen
                ' In delete mode OK confirms the deletion, so the separate delete button is hidden
                ' and the question label is shown.
                but_loeschen.Visible = False
                lbl_LoeschFrage.Visible = True
                oForm.ControlsSperren(True)
            Case eAenderArt.Anzeigen
                but_loeschen.Visible = False
                but_OK.Visible = False
                oForm.ControlsSperren(True)
            Case eAenderArt.Neu
                'alle Controls bereits angezeigt, daher nötige Schritte oben schon
        End Select
        ' Blocks until a handler hides the form; the caller then reads Result.
        Me.ShowDialog()
    End Sub

#End Region

#Region "Listen laden"

    Private Sub Listenladen()
        ComboFuellen_Personen(comiVertragseigner, False, False)
    End Sub

#End Region

#Region "Daten lesen"

    Private Sub DatenLesen()
        ' Die Daten können beim Ändern, Anzeigen, Löschen aus der DB gelesen werden, 
        ' oder beim Neu anlegen erzeugt werden.
        If AenderArt = eAenderArt.Neu Then
            ' A new record reads nothing from the database, so the controls start empty.
            ID = Guid.NewGuid()
        Else
            oFStA.DatenLesenAusDB(ID)

            Try
                With oFStA
                    ID_VP = .VP
                    bPers = .Person
                    comiVertragseigner.Tag = bPers
                    txtwFreistellungsbetrag.Tag = .Freistellungsbetrag
                    txtdGueltigAb.Tag = .gueltigAb
                    txtdGueltigBis.Tag = .gueltigBis
                    txtdErteiltAm.Tag = .erteiltAm
                End With

                ' -- VP
                Dim o As Object
                ' The partner's company name is looked up for the label, with the GUID written
                ' into the query text in brace form.
                o = Class_DBCmd.DB_Scalar("select txt_firma1 from Vertragspartner where id = {guid {" & ID_VP.ToString & "}}", oDB.Conn)
                If o Is Nothing Then
                    Class_Fehler.Fehler("Vertragspartner nicht gefunden")
                Else
                    ' The label shows at most the first 30 characters of the name.
                    lbl_Vertragspartner.Text = Strings.Left(o, 30)
                End If

                oForm.TagToSTE()

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form FStA, DatenEinlesen")
            End Try

        End If
    End Sub

#End Region

#Region "Buttons"

    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        Dim x As Form_Vertragspartner_Liste = New Form_Vertragspartner_Liste
        Dim PosX, PosY As Integer
        oForm.Position(lbl_Vertragspartner, PosX, PosY)
        x.StartPosition = FormStartPosition.Manual
        ' The picker opens beside the label, shifted 132 pixels left of the label's position.
        x.SetDesktopLocation(PosX - 132, PosY)
        ' Only an already chosen partner is handed over as the list's starting entry.
        If ID_VP.ToString <> Guid.Empty.ToString Then
            x.ID = ID_VP
        End If
        x.Create(False, True, True, True, True, False, False)
        ' Only a confirmed pick replaces the partner; otherwise the label and ID_VP stay as they
        ' were.
        If x.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(x.ResultName, 30)
            ID_VP = x.ID
        End If
        x.Dispose()

    End Sub


    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click
        If ID_VP = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
        Else
            Dim frmVP As Form_Vertragspartner_Dialog = New Form_Vertragspartner_Dialog
            frmVP.Aufruf(ID_VP, eAenderArt.Aendern)
            ' After an edit the label takes the changed company name, here without the
            ' 30-character cut.
            If frmVP.Result = eAenderArt.Aendern Then
                lbl_Vertragspartner.Text = frmVP.txt_Firma1.Text
            End If
            frmVP.Close()
            frmVP.Dispose()
        End If
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    Private Sub but_loeschen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim Antwort As DialogResult
        Antwort = MessageBox.Show("Den Freistellungsauftrag wirklich löschen?", "Löschen", _
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        ' No is the default button, so pressing Enter cancels the deletion.
        If Antwort = DialogResult.No Then
            Exit Sub
        End If

        ' Switching the mode makes Ende skip validation and save as a delete.
        AenderArt = eAenderArt.Loeschen
        Ende()
    End Sub

#End Region

#Region "Ende / Daten speichern / Abbrechen"

    Private Sub Ende()
        ' Daten speichern und Form schließen
        If AenderArt <> eAenderArt.Loeschen Then
            ' The Tags must be refreshed from the controls because DatenFromFormToObj reads only
            ' the Tags.
            oForm.STEtoTag()
            ' If validation fails, the form stays open and nothing is saved.
            If Not Validierung() Then Exit Sub
        End If
        DatenSpeichernInDB()
        ' For example, Aendern after an edit is saved, or Loeschen after a deletion.
        Result = AenderArt
        oFStA = Nothing
        ' The form is hidden rather than closed, so Aufruf returns from ShowDialog and Result
        ' stays readable.
        Me.Hide()
    End Sub

    Private Sub DatenSpeichernInDB()
        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
        End If

        ' In delete mode the record keeps the values from DatenLesen; only the mode tells it to
        ' delete.
        oFStA.DatenSpeichernInDB(AenderArt)
    End Sub

    Private Function Validierung() As Boolean
        ' Each check returns a non-empty message on failure, and the first failure exits with
        ' False.
        Validierung = False
        Dim v As New Validierung1
        ' hier die Prüfungen
        If v.Pruefe_Text(lbl_Vertragspartner, True, 2, 50) <> "" Then Exit Function
        ' The person number must be a whole number from 1 to 9.
        If v.Pruefe_GanzZahl(comiVertragseigner, True, 2, 1, 9) <> "" Then Exit Function
        If v.Pruefe_Datum(txtdErteiltAm, False, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        ' The amount must lie between 1 and 1602.
        If v.Pruefe_Betrag(txtwFreistellungsbetrag, True, 2, 1, 1602) <> "" Then Exit Function
        If v.Pruefe_Datum(txtdGueltigAb, False, Date.MinValue, Date.MinValue) <> "" Then Exit Function
        If v.Pruefe_Datum(txtdGueltigBis, False, Date.MinValue, Date.MinValue) <> "" Then Exit Function

        v = Nothing
        Validierung = True
    End Function

    Private Sub DatenFromFormToObj()
        ' Die Daten aus den Controls in die Datenstruktur übernehmen
        ' die Objekte sind schon vor dem Aufruf der Maske angelegt
        Try
            With oFStA
                .VP = ID_VP
                .Pers = IDKunde
                ' A Tag that fails CByte, CDbl or CDate lands in the Catch, which reports the
                ' error; DatenSpeichernInDB then still goes on to save.
                .Person = CByte(comiVertragseigner.Tag)
                .Freistellungsbetrag = CDbl(txtwFreistellungsbetrag.Tag)
                .gueltigAb = CDate(txtdGueltigAb.Tag)
                .gueltigBis = CDate(txtdGueltigBis.Tag)
                .erteiltAm = CDate(txtdErteiltAm.Tag)
            End With
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Ratenkredit > DatenFromFormToObj")
        End Try
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Cancel reports Abbruch and saves nothing.
        Result = eAenderArt.Abbruch
        oFStA = Nothing
        Me.Hide()
    End Sub

#End Region

    ''' <summary>
    ''' Returns the same value as get_Result, typed as Object.
    ''' </summary>
    Public ReadOnly Property GetResult() As Object
        Get
            Return Result
        End Get
    End Property
End Class
