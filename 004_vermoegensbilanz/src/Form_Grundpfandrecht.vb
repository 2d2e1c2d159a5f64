''' <summary>
''' A modal dialog that creates, shows, edits or deletes one Grundbuch record of Abteilung 3 held in
''' a cGrundbuch object. The constructor takes the owning VVHuG key, and Aufruf then sets the record
''' ID and mode, fills the Art list, and reads the record into the controls' Tag values, which
''' oForm.TagToSTE copies into the controls before ShowDialog. On OK, Ende copies the controls back
''' into their Tags (STEtoTag), validates, moves the Tags into oGB and lets oGB save, insert or
''' delete according to AenderArt. The dialog closes by hiding itself, so Aufruf returns and the
''' caller reads Result.
''' </summary>
Public Class Form_Grundpfandrecht

    ''' <summary>
    ''' Stays Abbruch unless Ende or the cancel button sets it; after Aufruf returns, the caller
    ''' reads it through get_Result or GetResult.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    Dim AenderArt As eAenderArt
    Dim FormNr As Long = 203
    Dim boStart As Boolean = True

    Dim ID As Guid
    ''' <summary>
    ''' Owner key from the constructor; it is written into the record on save and limits the
    ''' Rangstelle uniqueness check to that owner's entries.
    ''' </summary>
    Dim ID_VVHuG As Guid = Guid.Empty

    Dim ID_VP As Guid
    Dim ID_VP1 As Guid
    Dim oForm As New Class_Fenster(Me)
    Dim oGB As New cGrundbuch

    Friend Property get_Result() As eAenderArt
        Get
            Return Result
        End Get
        Set(ByVal Value As eAenderArt)
            Result = Value
        End Set
    End Property

    Sub New(ByVal ID_VVHuG_ As Guid)
        InitializeComponent()
        ID_VVHuG = ID_VVHuG_
        oForm.FormStarten()
        Me.Text = " Grundpfandrecht"
        StartValidierung()
    End Sub

    ''' <summary>
    ''' Must be called after the constructor; it blocks in ShowDialog until Ende or the cancel
    ''' button hides the form.
    ''' </summary>
    Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String)

        ID = ID_
        AenderArt = AenderArt_

        Listenladen()
        DatenLesen()

        If AenderArt = eAenderArt.Aendern Then
            Me.Text = Me.Text & " | ändern"
        End If
        If AenderArt = eAenderArt.Anzeigen Then
            Me.Text = Me.Text & " | anzeigen"
        End If

        If AenderArt = eAenderArt.AnzeigenAendern Then
            Me.Text = Me.Text & " | anzeigen"
        End If
        If AenderArt = eAenderArt.Loeschen Then
            Me.Text = Me.Text & " | löschen"
        End If

        ' Loeschen and Anzeigen lock all inputs; Loeschen keeps OK visible so that confirming it
        ' runs Ende as a delete, while the delete button is offered only in AnzeigenAendern.
        Select Case AenderArt
            Case eAenderArt.Loeschen
                lbl_LoeschFrage.Visible = True
                oForm.ControlsSperren(True)
            Case eAenderArt.Anzeigen
                but_ok.Visible = False
                oForm.ControlsSperren(True)
            Case eAenderArt.Neu
            Case eAenderArt.Aendern
            Case eAenderArt.AnzeigenAendern
                But_loeschen.Visible = True
        End Select
        Einstellungen()
        ' Cleared only after the list is filled and TagToSTE has set the selection, so comiArt
        ' events raised during loading are ignored.
        boStart = False

        Me.ShowDialog()
    End Sub
    '####################################################################################
    Private Sub Einstellungen()
        '####################################################################################

    End Sub

    Private Sub Listenladen()
        Service.ComboFuellen_Listen(comiArt, "GB3Eintrag", True)
    End Sub
    Private Sub DatenLesen()

        ' A new record gets a fresh Guid here, so the Rangstelle check in Validierung, which
        ' excludes the own ID, matches no existing row.
        If AenderArt = eAenderArt.Neu Then
            ID = Guid.NewGuid

        Else
            ' Record fields go into the controls' Tag values first; TagToSTE further down moves
            ' them into the visible controls in one step.
            oGB.DatenLesenAusDB(ID)
            Try
                With oGB

                    ID_VP = .GSGlaeubiger
                    ID_VP1 = .GSGlaeubiger1

                    txtiRangstelle.Tag = .Rangstelle

                    comiArt.Tag = .Art

                    txtwBetrag.Tag = .Betrag

                    txtdDatumEintrag.Tag = .DatumEintrag
                    txt_sText.Tag = .sText

                    txtwbeansprucht.Tag = .beansprucht

                    ' Art 23 shows Panel1 and, in Validierung, makes the second creditor
                    ' mandatory.
                    If .Art = 23 Then
                        Panel1.Visible = True
                    End If

                End With


                Dim o As Object


                ' Only the creditor's display name is fetched, cut to 30 characters; if it is
                ' missing, the error is reported and loading goes on.
                o = Class_DBCmd.DB_Scalar("select txt_firma1 from Vertragspartner where id = {guid {" & ID_VP.ToString & "}}", M_Prog.oDB.Conn)
                If o Is Nothing Then
                    Class_Fehler.Fehler("Vertragspartner nicht gefunden")
                Else
                    lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(CStr(o), 30)

                End If

                ' The second creditor is optional, so it is looked up only when its ID is set.
                If ID_VP1 <> Guid.Empty Then
                    Dim o1 As Object
                    o1 = Class_DBCmd.DB_Scalar("select txt_firma1 from Vertragspartner where id = {guid {" & ID_VP1.ToString & "}}", M_Prog.oDB.Conn)
                    If o1 Is Nothing Then
                        Class_Fehler.Fehler("Vertragspartner1 nicht gefunden")
                    Else
                        lbl_Vertragspartner1.Text = Microsoft.VisualBasic.Left(CStr(o1), 30)

                    End If
                End If
                oForm.TagToSTE()

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form FStA, DatenEinlesen")
            End Try
        End If
    End Sub

    Private Sub StartValidierung()

    End Sub


    ''' <summary>
    ''' Also runs when the creditor label is clicked; it opens the partner list 132 pixels left of
    ''' the label, preselects the current creditor and, on OK, takes over the picked ID and the
    ''' first 30 characters of its name.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        Dim frmListe As Form_Vertragspartner_Liste = New Form_Vertragspartner_Liste()
        Dim x As Integer
        Dim y As Integer

        oForm.Position(lbl_Vertragspartner, x, y)

        frmListe.StartPosition = FormStartPosition.Manual
        frmListe.SetDesktopLocation(x - 132, y)

        If ID_VP.ToString <> Guid.Empty.ToString Then
            frmListe.ID = ID_VP
        End If

        frmListe.Create(False, True, True, True, True, False, False)

        If frmListe.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(frmListe.ResultName, 30)
            ID_VP = frmListe.ID
        End If
        frmListe.Dispose()

    End Sub

    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click

        If ID_VP = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If


        Dim frm As Form_Vertragspartner_Dialog

        frm = New Form_Vertragspartner_Dialog

        ' Opens the partner itself for editing; only when that dialog reports Aendern is the label
        ' refreshed, here with the full name and not cut to 30 characters.
        frm.Aufruf(ID_VP, eAenderArt.Aendern)

        If frm.Result = eAenderArt.Aendern Then

            lbl_Vertragspartner.Text = frm.txt_Firma1.Text
        End If

        frm.Close()
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Same as but_WahlNeu_Click, but for the second creditor (ID_VP1 and its label).
    ''' </summary>
    Private Sub but_WahlNeu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu1.Click, lbl_Vertragspartner1.Click
        Dim frmListe As Form_Vertragspartner_Liste = New Form_Vertragspartner_Liste()
        Dim x As Integer
        Dim y As Integer

        oForm.Position(lbl_Vertragspartner1, x, y)

        frmListe.StartPosition = FormStartPosition.Manual
        frmListe.SetDesktopLocation(x - 132, y)

        If ID_VP1.ToString <> Guid.Empty.ToString Then
            frmListe.ID = ID_VP1
        End If

        frmListe.Create(False, True, True, True, True, False, False)

        If frmListe.Result = eAenderArt.OK Then
            lbl_Vertragspartner1.Text = Microsoft.VisualBasic.Left(frmListe.ResultName, 30)
            ID_VP1 = frmListe.ID
        End If
        frmListe.Dispose()

    End Sub

    Private Sub but_Details1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details1.Click
        If ID_VP1 = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If


        Dim frm As Form_Vertragspartner_Dialog

        frm = New Form_Vertragspartner_Dialog

        frm.Aufruf(ID_VP1, eAenderArt.Aendern)

        If frm.Result = eAenderArt.Aendern Then

            lbl_Vertragspartner1.Text = frm.txt_Firma1.Text
        End If

        frm.Close()
        frm.Dispose()
    End Sub

    Private Sub comiArt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiArt.SelectedIndexChanged
        If boStart Then
            Exit Sub
        End If

        ' Copies every control back into its Tag, so comiArt.Tag holds the newly selected Art
        ' before the panel is toggled.
        oForm.STEtoTag()

        If comiArt.Tag = 23 Then
            Panel1.Visible = True

        Else
            Panel1.Visible = False
        End If


    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_loeschen.Click


        ' The default button is No, so pressing Enter does not delete.
        Dim choise As DialogResult = MessageBox.Show("Das Grundpfandrecht wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If choise = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Switching the mode makes Ende skip validation and makes DatenSpeichernInDB delete the
        ' record.
        AenderArt = eAenderArt.Loeschen
        Ende()

    End Sub
    '###########################################################################
    Private Sub Ende()
        '###########################################################################
        If AenderArt <> eAenderArt.Loeschen Then
            ' Deletion neither reads the controls nor validates them; oGB still holds the values
            ' loaded from the database.
            oForm.STEtoTag()
            If Not Validierung() Then
                Exit Sub
            End If
        End If


        DatenSpeichernInDB()

        ' Result is set only after the save call; if Validierung fails, the form stays open and
        ' Result keeps its earlier value.
        Result = AenderArt

        ' The record object is released here and the cancel handler does the same, so this form
        ' instance is finished once it is hidden.
        oGB = Nothing
        Me.Hide()

    End Sub

    Private Sub DatenSpeichernInDB()
        '#########################################################################


        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
        End If

        ' AenderArt is passed on so that oGB chooses between insert, update and delete.
        oGB.DatenSpeichernInDB(AenderArt)

    End Sub

    Private Function Validierung() As Boolean

        ' Each early Exit Function returns this False default; every check returns a non-empty
        ' message on failure and stops at the first error.
        Dim boValidierung As Boolean = False
        Dim oVali As Validierung1

        oVali = New Validierung1

        If oVali.Pruefe_GanzZahl(txtiRangstelle, True, 2, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_comi(comiArt, True) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwBetrag, True, 2, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_Datum(txtdDatumEintrag, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        If oVali.Pruefe_Text(lbl_Vertragspartner, True, 2, 50) <> "" Then Exit Function
        ' For Art 23 the second creditor is checked as required; otherwise it is checked only when
        ' given.
        If comiArt.Tag = 23 Then
            If oVali.Pruefe_Text(lbl_Vertragspartner1, True, 2, 50) <> "" Then Exit Function
        Else
            If oVali.Pruefe_Text(lbl_Vertragspartner1, False, 2, 50) <> "" Then Exit Function
        End If
        If oVali.Pruefe_Text(txt_sText, False, 0, 255) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwbeansprucht, False, 0, 0, 0) <> "" Then Exit Function
        If oVali.Pruefe_Betrag(txtwfrei, False, 0, 0, 0) <> "" Then Exit Function

        Dim o As Object
        Dim s As String
        s = "SELECT count(*) from Grundbuch "
        s &= " WHERE (ID__VVHuG={Guid {" & ID_VVHuG.ToString & "}})"
        s &= " AND (byt_Abteilung = 3 )"
        s &= " AND (byt_Rangstelle = " & txtiRangstelle.Tag.ToString & ")"
        ' Excluding the own ID lets an edited record keep its Rangstelle; for example, changing
        ' the amount of the entry at Rangstelle 2 counts 0 rows and passes, while a second entry
        ' at 2 counts 1 row and fails.
        s &= " AND (ID <> {Guid {" & ID.ToString & "}} )"
        o = Class_DBCmd.DB_Scalar(s, M_Prog.oDB.Conn)

        ' If the count is not numeric, the uniqueness check is skipped and validation passes.
        If IsNumeric(o) Then
            If CLng(o) > 0 Then
                Class_Fehler.Validierungsfehler(txtiRangstelle, 1, "Rangstelle", txtiRangstelle.Text & ". Rangstelle ist bereits belegt.")
                Exit Function
            End If
        End If

        oVali = Nothing

        boValidierung = True

        Return boValidierung
    End Function

    Private Sub DatenFromFormToObj()
        Try


            With oGB


                ' Abteilung is always 3, the same value the Rangstelle check in Validierung
                ' filters on.
                .Abteilung = 3
                .VVHuG = ID_VVHuG
                .GSGlaeubiger = ID_VP
                .GSGlaeubiger1 = ID_VP1
                .Rangstelle = txtiRangstelle.Tag
                .Art = comiArt.Tag
                .Betrag = txtwBetrag.Tag

                .DatumEintrag = txtdDatumEintrag.Tag
                .sText = txt_sText.Tag
                .beansprucht = txtwbeansprucht.Tag


            End With


        Catch ex As Exception
            ' An error is only reported; Ende goes on and calls oGB's save with whatever fields
            ' were set.
            Class_Fehler.Fehler(ex, "Form_Grundpfandrecht > DatenFromFormToObj")
        End Try

    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        ' Nothing is saved; the record object is released and the form hidden, which ends
        ' ShowDialog in Aufruf.
        Result = eAenderArt.Abbruch
        oGB = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Read-only counterpart of get_Result, returning the same field.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property
End Class
