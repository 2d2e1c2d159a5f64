''' <summary>
''' Shows a modal dialog that creates, edits or deletes one Termin, held in oT. Aufruf is the entry
''' point: it records the mode, the ID and a purpose text, and may load another customer's person
''' list. It then fills the combo boxes, loads the data and calls ShowDialog. Loaded values go into
''' the controls' Tag properties and are handed to oForm.TagToSTE; on OK, oForm.STEtoTag runs before
''' the Tags are validated and copied back into oT for DatenSpeichernInDB. OK and cancel only hide
''' the form, so the caller reads Result and ID after ShowDialog returns.
''' </summary>
Public Class Form_Ereignis

    ''' <summary>
    ''' The mode can change while the dialog is open: the delete button sets Loeschen or Aendern,
    ''' and a deleted contract can switch it to Neu. Ende passes it to DatenSpeichernInDB and copies
    ''' it into Result.
    ''' </summary>
    Private Aenderart As eAenderArt  'Neu, Aendern, Anlegen
    Private oT As New cTermine
    Private oForm As New Class_Fenster(Me) 'für das Lesen und Schreiben und Suchen der Controls der Form, sowie die Größen und Positionen der Form
    Public ID As Guid 'kann Termin-ID sein oder idVertrag 
    ''' <summary>
    ''' Stays Abbruch unless Ende runs; cancel sets it to Abbruch again explicitly.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch 'hier kann der Aufrufer prüfen, ob evtl. gelöscht wurde
    Private Verwendungszweck As String
    ''' <summary>
    ''' Guid.Empty means the customer in M_Prog.IDKunde and the global oPersonen list are used. Any
    ''' other value selects MYoPersonen and MY_lPers for the person combo, the window title and a
    ''' new Termin's idKunde.
    ''' </summary>
    Private MyIDKunde As Guid = Guid.Empty  'aus Form_Personen übergeben, Wenn das gefüllt ist, werden die Notizen für "diese" Kunden zugeordnet
    ''' <summary>
    ''' Each entry ends in one digit, which becomes the combo value; the rest, trimmed, is the
    ''' display text.
    ''' </summary>
    Public MY_lPers As New List(Of String) 'die Liste der Notizpersonen des konkreten Kunden
    Public MYoPersonen As Class_Personen 'die Notizpersonen des konkreten Kunden
    Private Datum_merken As Date


    ''' <summary>
    ''' The order matters. The other customer's persons must be loaded before Listen_Laden fills the
    ''' combo from MY_lPers, and Daten_Laden must run before oT.idVertrag is tested. ShowDialog
    ''' blocks until Ende or cancel hides the form.
    ''' </summary>
    Friend Sub Aufruf(ByVal AA As eAenderArt, ByVal ID_ As Guid, ByVal VwZweck As String, ByVal idKunde1 As Guid)
        Aenderart = AA
        ID = ID_
        Verwendungszweck = VwZweck
        If idKunde1 <> M_Prog.IDKunde Then
            ' Termin für anderen Kunden anlegen
            MyIDKunde = idKunde1
            MYoPersonen = New Class_Personen
            MYoPersonen.Kunde_temporär_laden(MyIDKunde) 'lädt oPersonen.temp
            MY_lPers = MYoPersonen.Get_PersonenListe
        Else
            MyIDKunde = Guid.Empty
        End If

        oForm.FormStarten()
        Listen_Laden()
        Daten_Laden()

        'neu anlegen
        If Aenderart = eAenderArt.Neu Then
            Me.Text += "  neu anlegen"
            but_Loeschen.Enabled = False
        End If

        'löschen ?
        If Aenderart = eAenderArt.Loeschen Then
            Me.Text += "  löschen "
        End If

        ' With more than one user, the intern checkbox is offered and both list-settings buttons
        ' are hidden.
        If MaxUser > 1 Then
            chk_Intern.Visible = True
            but_AnlassEinstellungen.Visible = False
            but_AktionEinstellungen.Visible = False
        Else
            chk_Intern.Visible = False
        End If

        'dtp_Uhrzeit werden in DatenLaden evtl übernommen oder bleiben auf 0
        If Aenderart = eAenderArt.Neu Then
            ' A new Termin starts at midnight; DatenFromFormToObj later takes only the hour and
            ' minute from this picker.
            dtp_Uhrzeit.Value = New Date(Today.Year, Today.Month, Today.Day, 0, 0, 0)
            Lbl_Verwendungszweck.Text = ""
        Else 'ändern
        End If

        ' For an existing Termin, idVertrag comes from the database. If it is set, date, person,
        ' event and text are locked, and only the contract button leads to changes. Otherwise the
        ' "Termin autom." event is removed from the list, so it cannot be picked.
        If oT.idVertrag <> Guid.Empty Then 'es ist bereits ein Vertrag verknüpft, Termin nur intern änderbar
            ComiPersNr.Enabled = False
            dtp_Datum.Enabled = False
            dtp_Uhrzeit.Enabled = False
            but_Loeschen.Visible = False
            but_Vertrag.Visible = True
            txt_sText.ReadOnly = True
            lblwBetrag.Visible = True
            chk_Intern.Visible = False
            Com_Ereignis.Enabled = False
            Datum_merken = dtp_Datum.Tag
        Else
            but_Loeschen.Visible = True
            but_Vertrag.Visible = False
            lblwBetrag.Visible = False
            Com_Ereignis.Items.Remove("Termin autom.")
        End If

        ' For another customer's Termin, the contract button stays hidden even when a contract is
        ' linked.
        If MyIDKunde <> Guid.Empty Then
            but_Vertrag.Visible = False
        End If

        LabelHeute.Text = Format(Now, "ddd  dd.MM.yyyy")
        Me.ShowDialog()
    End Sub

    Private Sub Listen_Laden()
        'Personen laden
        If MyIDKunde = Guid.Empty Then
            Service.ComboFuellen_Personen(ComiPersNr, False, False)
        Else
            'personenliste laden : MY_lPers bleibt die gültige Liste
            ComboFuellen_Personen_ANDERE(ComiPersNr, False)
        End If
        'Ereignis laden
        Service.ComboFuellen_StringsAus_Liste(Com_Ereignis, "Termin Ereignis", True)
        Service.ComboFuellen_StringsAus_Liste(Com_Aktion, "Termin Aktion", True)
    End Sub

    ''' <summary>
    ''' Example: an entry "Name 2" loses its last character, giving the trimmed text "Name", and
    ''' CInt of that last character gives the value 2. If the last character is not a digit, or an
    ''' entry is empty, an exception is raised. The outer Catch reports it, and the DataSource is
    ''' not bound.
    ''' </summary>
    Public Sub ComboFuellen_Personen_ANDERE(ByVal com As ComboBox, ByVal mitAlle As Boolean)
        com.Items.Clear()
        Try
            Dim al As New ArrayList
            If mitAlle = True Then
                ' The optional "alle" entry carries the value 0.
                al.Add(New cSSI("alle", "", 0))
            End If

            For Each p As String In MY_lPers
                al.Add(New cSSI(Trim(p.Substring(0, (p.Length - 1))), "", CInt(p.Substring(p.Length - 1, 1))))
            Next

            ' The items were just cleared and the list is not yet bound, so this assignment can
            ' throw; the empty Catch lets the binding below still run.
            Try
                com.SelectedIndex = 0
            Catch ex As Exception
            End Try

            com.DataSource = al
            com.DisplayMember = "Text1"
            com.ValueMember = "iZahl"
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "PersonenInComboLaden_ANDERE")
        End Try
    End Sub


    ''' <summary>
    ''' For Neu, only the customer is assigned and the controls stay empty. Otherwise oT is read by
    ''' ID, each field is copied into a control Tag, and oForm.TagToSTE is called. The title always
    ''' gets person 1 of the person group that applies.
    ''' </summary>
    Private Sub Daten_Laden()
        If Aenderart = eAenderArt.Neu Then
            If MyIDKunde = Guid.Empty Then
                oT.idKunde = IDKunde ' normaler Fall 
            Else
                oT.idKunde = MyIDKunde ' Termin wurde aus dem Vertragsfenster mit dessen Personenliste aufgerufen 
            End If
        End If

        'personengruppe
        If MyIDKunde = Guid.Empty Then
            Me.Text += "    " & oPersonen.Get_Name(1)
        Else
            Me.Text += "    " & MYoPersonen.Get_Name(1)
        End If

        'Termin Ereignis 
        If Aenderart = eAenderArt.Neu Then
            ' Form ist leer, DatenFromObjToForm(oT) braucht nicht gesetzt zu werden
        Else 'ändern
            oT.DatenLesenAusDB_ID(ID)

            With oT
                ComiPersNr.Tag = .PersNr
                Com_Ereignis.Tag = .Anlass
                Com_Aktion.Tag = .Aktion
                ' Both pickers receive the full Datum value; DatenFromFormToObj rebuilds it from
                ' the day of one picker and the time of the other.
                dtp_Datum.Tag = .Datum
                dtp_Uhrzeit.Tag = .Datum
                txt_sText.Tag = .sText
                txt_Memo.Tag = .Memo
                lblwBetrag.Tag = .Betrag
                chk_Intern.Tag = .intern
                chk_Erledigt.Tag = .erledigt
            End With

            ' The purpose text is shown only when editing; for Neu, Aufruf clears the label
            ' afterwards.
            If Verwendungszweck <> "" Then
                Lbl_Verwendungszweck.Tag = Verwendungszweck
            Else
                Lbl_Verwendungszweck.Tag = ""
            End If

            oForm.TagToSTE()
        End If
    End Sub


    ''' <summary>
    ''' In Loeschen mode, the delete confirmation appears as soon as the form is visible. Answering
    ''' No leaves the dialog open in edit mode. An empty purpose label is hidden, and GroupBox1
    ''' moves up 49 pixels and grows by 49, so its bottom edge stays in place.
    ''' </summary>
    Private Sub Form_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        If Aenderart = eAenderArt.Loeschen Then but_loeschen_Click(Nothing, Nothing)
        If Lbl_Verwendungszweck.Text = "" Then
            Lbl_Verwendungszweck.Visible = False
            LabelVwZweck.Visible = False
            Me.GroupBox1.Top -= 49
            Me.GroupBox1.Height += 49
        End If
    End Sub

    ''' <summary>
    ''' Checked shows Tahoma 12 bold in dark red; unchecked goes back to Tahoma 8 regular in black.
    ''' </summary>
    Private Sub chk_Erledigt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Erledigt.CheckedChanged
        'Hier wird "Checked" durchlaufen nicht "Checking"
        With CType(sender, CheckBox)
            If .Checked = True Then
                .Font = New System.Drawing.Font("Tahoma", 12, Drawing.FontStyle.Bold)
                .ForeColor = Color.DarkRed
            Else
                .Font = New System.Drawing.Font("Tahoma", 8!, Drawing.FontStyle.Regular)
                .ForeColor = Color.Black
            End If
        End With
    End Sub

    ''' <summary>
    ''' The form is disabled while the contract dialog runs and is re-enabled after the Try block,
    ''' even when an exception was shown.
    ''' </summary>
    Private Sub but_Vertrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Vertrag.Click
        'Ereignis: neu, ändern, löschen
        'Gegenstand kann Notiz, Wiedervorlage oder Evaluierung sein
        Dim eAender As eAenderArt
        Try
            Me.Enabled = False
            eAender = Dialogaufruf(eAbsender.Vertrag, 1, oT.idVertrag, eAenderArt.Aendern)
            Select Case eAender
                Case eAenderArt.Neu 'wiedervorlage als neuer Termin - nicht möglich
                ' The contract was deleted. A query for the Termin's text checks whether the
                ' Termin row still exists. If it is gone, the mode becomes Neu, so OK saves the
                ' Termin again as an internal one without a contract. If it still exists, the
                ' Termin is marked done and detached from the contract.
                Case eAenderArt.Loeschen
                    ' Vertrag wurde gelöscht
                    If Class_DBCmd.DB_Scalar("SELECT txt_sText FROM Termine WHERE id={Guid {" & oT.ID.ToString & "}}", oDB.Conn) = Nothing Then
                        ' Termin ist nicht mehr vorhanden: er wird als neuer, interner Termin behandelt
                        Aenderart = eAenderArt.Neu
                        oT.idVertrag = Guid.Empty
                        oT.intern = True
                        MessageBox.Show("Der zugrundeliegende Vertrag wurde gelöscht." & vbNewLine _
                                        & "Wenn Sie den Termindialog abbrechen, dann wird auch dieser Termin gelöscht." & vbNewLine _
                                        & "Wenn Sie im Termindialog auf OK klicken, dann bleibt der Termin weiterhin bestehen.", "Wichtiger Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        chk_Erledigt.Checked = True
                        oT.idVertrag = Guid.Empty
                        oT.intern = True
                    End If
                Case eAenderArt.Aendern

                    ' A contract flagged as deleted marks the Termin done; the Termin is then
                    ' reloaded, because the contract dialog may have changed it.
                    If Class_DBCmd.DB_Scalar("SELECT jn__geloescht from Vertrag WHERE id={Guid {" & oT.idVertrag.ToString & "}}", oDB.Conn) = True Then
                        chk_Erledigt.Checked = True
                    End If

                    oT.DatenLesenAusDB_ID(oT.ID)
                    'andere termindaten aufnehmen
                    With oT
                        ComiPersNr.Tag = .PersNr
                        Com_Ereignis.Tag = .Anlass
                        Com_Aktion.Tag = .Aktion
                        dtp_Datum.Tag = .Datum
                        dtp_Uhrzeit.Tag = .Datum
                        txt_sText.Tag = .sText
                        ' The memo Tag keeps the current memo text instead of the reloaded one, so
                        ' memo edits made before opening the contract survive.
                        txt_Memo.Tag = txt_Memo.Text
                        lblwBetrag.Tag = .Betrag
                        chk_Intern.Tag = .intern
                        chk_Erledigt.Tag = .erledigt
                    End With

                    If Verwendungszweck <> "" Then
                        Lbl_Verwendungszweck.Tag = Verwendungszweck
                    Else
                        Lbl_Verwendungszweck.Tag = ""
                    End If

                    oForm.TagToSTE()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Me.Enabled = True
    End Sub


    ''' <summary>
    ''' The current text is remembered, and the list editor is opened. Unless the editor returns
    ''' "c", the list is refilled and the old text is reselected, with any failure ignored.
    ''' </summary>
    Private Sub but_AnlassEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AnlassEinstellungen.Click
        Dim old As String = Com_Ereignis.Text
        Dim dlg As New Form_Listen
        dlg.Aufruf_nurText("Liste", "Termin Ereignis", " Termin Ereignis")
        If dlg.Get_Result <> "c" Then
            'Termin Ereignis laden
            Service.ComboFuellen_StringsAus_Liste(Com_Ereignis, "Termin Ereignis", True)
            ' neu selektieren
            Try
                Com_Ereignis.Text = old
            Catch ex As Exception
            End Try
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as the event settings, for the action list.
    ''' </summary>
    Private Sub but_AktionEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AktionEinstellungen.Click
        Dim old As String = Com_Aktion.Text
        Dim dlg As New Form_Listen
        dlg.Aufruf_nurText("Liste", "Termin Aktion", " Termin Aktion")
        If dlg.Get_Result <> "c" Then
            'Termin Aktion Laden
            Service.ComboFuellen_StringsAus_Liste(Com_Aktion, "Termin Aktion", True)
            'Termin Aktion neu selektieren
            Try
                Com_Aktion.Text = old
            Catch ex As Exception
            End Try
        End If
        dlg.Dispose()
    End Sub


    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' No switches the mode to Aendern, so a dialog opened for deletion continues as an edit. Yes
    ''' saves the deletion through Ende.
    ''' </summary>
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        If MessageBox.Show("Termin wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Aenderart = eAenderArt.Aendern
        Else
            Aenderart = eAenderArt.Loeschen
            Ende()
        End If
    End Sub

    ''' <summary>
    ''' A deletion skips reading and validating the controls. Otherwise, failed validation returns
    ''' and leaves the dialog open. After saving, Result and ID carry the mode and the Termin's ID
    ''' back to the caller, including the ID of a newly created Termin.
    ''' </summary>
    Private Sub Ende()
        If Aenderart <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
            DatenFromFormToObj()
        End If
        oT.DatenSpeichernInDB(Aenderart)
        Result = Aenderart 'in Result steht neu anlegen, ändern oder löschen drin
        ID = oT.ID
        oT = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Each failed Pruefe_Text check, which returns a non-empty string, leaves through Exit
    ''' Function with the default result False; only passing all checks returns True.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim vx As Boolean = False
        Dim oV As New Validierung1
        With oV
            If .Pruefe_Text(Com_Ereignis, False, 1, 30) <> "" Then Exit Function
            If .Pruefe_Text(Com_Aktion, False, 1, 30) <> "" Then Exit Function
            If Aenderart = eAenderArt.Neu Then
                ' For a new Termin with an empty short text, the first 200 characters of the memo
                ' become the short text. The Tag is updated as well, because STEtoTag has already
                ' run and DatenFromFormToObj reads Tags.
                If txt_sText.Text = "" And txt_Memo.Text <> "" Then
                    txt_sText.Text = Strings.Left(txt_Memo.Text, 200)
                    txt_sText.Tag = txt_sText.Text
                End If
            End If
            If .Pruefe_Text(txt_sText, True, 1, 255) <> "" Then Exit Function
            If .Pruefe_Text(txt_Memo, False, 0, 0) <> "" Then Exit Function
            vx = True
        End With
        Return vx
    End Function

    ''' <summary>
    ''' All fields come from the Tags except Datum, which is built from the picker values with
    ''' seconds set to 0. Example: the day in dtp_Datum plus 09:30 in dtp_Uhrzeit gives that day at
    ''' 09:30:00. Betrag is not written back, and manuell is set only for new Termine.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
            With oT
                .PersNr = ComiPersNr.Tag
                .Anlass = Com_Ereignis.Tag
                .Aktion = Com_Aktion.Tag
                .Datum = New Date(dtp_Datum.Value.Year, dtp_Datum.Value.Month, dtp_Datum.Value.Day, dtp_Uhrzeit.Value.Hour, dtp_Uhrzeit.Value.Minute, 0)
                .sText = txt_sText.Tag
                .Memo = txt_Memo.Tag
                .intern = chk_Intern.Tag
                .erledigt = chk_Erledigt.Tag
                If Aenderart = eAenderArt.Neu Then .manuell = True
            End With
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Ereignis > DatenFromFormToObj")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form without saving anything; the caller sees Abbruch.
    ''' </summary>
    Private Sub But_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The caret moves to the end of the selection, so the weekday and date plus a space are
    ''' inserted there without replacing the selected memo text.
    ''' </summary>
    Private Sub but_Datumeinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Datumeinfuegen.Click
        Try
            Dim t As Object = Format(Now, "ddd  dd.MM.yyyy") & " "
            With txt_Memo
                .SelectionStart += .SelectionLength
                .SelectionLength = 0
                .SelectedText = t
                .Focus()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub but_Hilfe_Click(sender As System.Object, e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the termin.htm topic from the help file in HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "termin.htm")
    End Sub

End Class
