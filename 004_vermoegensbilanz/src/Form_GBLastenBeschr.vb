' A modal dialog that creates, shows, edits or deletes one Abteilung-2 Grundbuch entry of the
' property whose ID is passed to the constructor. Callers construct it and then call Aufruf, which
' fills the combo, reads the record, sets the title and lock state for the mode, and blocks in
' ShowDialog. Values travel through the controls' Tag properties: DatenLesen fills them from
' cGrundbuch, oForm.TagToSTE and STEtoTag are called around display and validation, and
' DatenFromFormToObj reads them back into cGrundbuch for saving. Once the form hides, the caller
' reads Result to learn whether it saved, deleted or was cancelled.
Option Explicit On


Imports vermoegensbilanz.M_Prog

Public Class Form_GBLastenBeschr
    ''' <summary>
    ''' Set only by Ende, to the mode that was saved, or by cancel, to Abbruch; until then it keeps
    ''' its default value.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt
    Friend Property get_Result() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
        Set(ByVal Value As M_Prog.eAenderArt)
            Result = Value
        End Set
    End Property

    Private FormNr As Long = 204 ' Form-Nr für Statusleiste

    Private AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' True until Aufruf has finished its setup just before ShowDialog.
    ''' </summary>
    Private boStart As Boolean = True

    ''' <summary>
    ''' For a new entry, DatenLesen assigns a fresh Guid, so the duplicate-rank query in Validierung
    ''' excludes no existing row.
    ''' </summary>
    Private ID As Guid
    Private ID_VVHuG As Guid = Guid.Empty ' = ID der zugeörigen Liegenschaft

    Private ID_VP As Guid ' = ID des Vertragspartners

    Private oForm As New Class_Fenster(Me)
    Private oGB As New cGrundbuch


    Sub New(ByVal ID_VVHuG_ As Guid)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ID_VVHuG = ID_VVHuG_

        ' Es folgen Initialisierungen nach dem Aufruf
        oForm.FormStarten()

        StartValidierung()

    End Sub ' New

    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As M_Prog.eAenderArt)
        ID = ID_
        AenderArt = AenderArt_

        ' The combo list is loaded before DatenLesen sets comiArt.Tag to a stored value.
        Listenladen()
        DatenLesen()

        ' Überschrift individuell anpassen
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


        ' In delete mode the controls are locked but OK stays visible, so confirming runs Ende
        ' without validation. In display mode OK and delete are hidden, so only cancel closes the
        ' form. AnzeigenAendern and Neu keep the controls editable.
        Select Case AenderArt
            Case eAenderArt.Loeschen
                Me.But_loeschen.Visible = False
                Me.lbl_LoeschFrage.Visible = True
                oForm.ControlsSperren(True) ' Kontrollelemente sperren
            Case eAenderArt.Anzeigen
                Me.But_loeschen.Visible = False
                Me.but_ok.Visible = False
                oForm.ControlsSperren(True) ' Kontrollelemente sperren
            Case eAenderArt.Neu
        End Select

        Einstellungen()

        boStart = False
        ' Blocks until Ende or cancel hides the form.
        Me.ShowDialog()
    End Sub ' Aufruf

    Private Sub Einstellungen()

    End Sub ' Einstellungen

    Private Sub Listenladen()
        ComboFuellen_Listen(comiArt, "GB2Eintrag", True)
    End Sub ' Listenladen

    Private Sub DatenLesen()
        If AenderArt = eAenderArt.Neu Then
            ID = Guid.NewGuid
        Else
            ' Any exception thrown by this read is not handled by the Try below.
            oGB.DatenLesenAusDB(ID) ' Lastenkopf lesen
            Try
                With oGB
                    ID_VP = .GSGlaeubiger


                    txtiRangstelle.Tag = .Rangstelle
                    comiArt.Tag = .Art
                    txtwBetrag.Tag = .Betrag
                    txtdDatumEintrag.Tag = .DatumEintrag
                    txt_sText.Tag = .sText
                    txtwbeansprucht.Tag = .beansprucht
                End With


                ' A missing partner row is reported, but loading continues with an empty label.
                If ID_VP <> Guid.Empty Then
                    Dim ret As Object
                    ret = DB_Scalar("select txt_firma1 from Vertragspartner where id = {guid {" & ID_VP.ToString & "}}", oDB.Conn)
                    If ret Is Nothing Then
                        Class_Fehler.Fehler("Vertragspartner nicht gefunden")
                    Else
                        ' The label shows at most the first 30 characters of the company name.
                        lbl_Vertragspartner.Text = Strings.Left(CType(ret, String), 30)
                    End If
                End If

                oForm.TagToSTE()
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form FStA, DatenEinlesen")
            End Try
        End If
    End Sub ' DatenLesen

    Private Sub StartValidierung()
    End Sub ' StartValidierung


    ''' <summary>
    ''' Shared by the label and the button. The picker opens 132 pixels left of the label and is
    ''' preselected with the current partner. Only an OK result replaces the label text and ID_VP.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click, but_WahlNeu.Click

        Dim Form_gewaehlt As Form_Vertragspartner_Liste
        Dim X, Y As Integer

        Form_gewaehlt = New Form_Vertragspartner_Liste

        oForm.Position(Me.lbl_Vertragspartner, X, Y)
        Form_gewaehlt.StartPosition = FormStartPosition.Manual
        Form_gewaehlt.SetDesktopLocation(X - 132, Y)

        ' Compares string forms, which gives the same outcome as comparing ID_VP with Guid.Empty.
        If ID_VP.ToString <> Guid.Empty.ToString Then
            Form_gewaehlt.ID = ID_VP
        End If

        Form_gewaehlt.Create(False, True, True, True, True, False, False)

        If Form_gewaehlt.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(Form_gewaehlt.ResultName, 30)
            ID_VP = Form_gewaehlt.ID
        End If

        Form_gewaehlt.Dispose()
    End Sub ' but_WahlNeu_Click

    ''' <summary>
    ''' Requires a stored partner. After an edit the label gets the full Firma1 text, without the
    ''' 30-character cut used elsewhere.
    ''' </summary>
    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click

        If ID_VP = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", _
                            "", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim Temp_Form As New Form_Vertragspartner_Dialog
        Temp_Form.Aufruf(ID_VP, eAenderArt.Aendern)
        If Temp_Form.Result = eAenderArt.Aendern Then
            lbl_Vertragspartner.Text = Temp_Form.txt_Firma1.Text
        End If
        Temp_Form.Close()
        Temp_Form.Dispose()

    End Sub ' but_Details_Click

    Private Sub but_VP_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VP_loeschen.Click
        lbl_Vertragspartner.Text = ""
        ' On save, Guid.Empty is written as GSGlaeubiger.
        ID_VP = Guid.Empty
    End Sub ' but_VP_loeschen_Click


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub ' But_OK_Click


    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_loeschen.Click

        Dim Result As DialogResult

        ' Button2 (No) is the default, so pressing Enter does not delete.
        Result = MessageBox.Show("Wirklich löschen?", _
                                "Löschen", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If Result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Switching to Loeschen makes Ende skip validation and pass the delete mode to the save.
        AenderArt = eAenderArt.Loeschen

        Ende()
    End Sub ' But_loeschen_Click

    ''' <summary>
    ''' If validation fails, the form stays open with oGB intact so the user can correct the input.
    ''' Result is set only after saving.
    ''' </summary>
    Private Sub Ende()


        If AenderArt <> eAenderArt.Loeschen Then

            oForm.STEtoTag()

            ' Validierung
            If Not Validierung() Then Exit Sub
        End If

        DatenSpeichernInDB()


        Result = AenderArt

        oGB = Nothing

        Me.Hide()
    End Sub

    Private Sub DatenSpeichernInDB()

        ' In delete mode the object keeps the values read in DatenLesen.
        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
        End If

        oGB.DatenSpeichernInDB(AenderArt)

    End Sub ' DatenSpeichernInDB


    ''' <summary>
    ''' Checks run in order. The first failure leaves through Exit Function, which returns the
    ''' default False.
    ''' </summary>
    Private Function Validierung() As Boolean
        ' Mit Validierungsroutinen aus Modul M_Validierung prüfen ob Eingabewerte die Anforderungen erfüllen.
        ' Bei falschen Eingabewerten wird  Class_Fehler.Validierungsfehler aufgerufen und dorthin verwiesen
        ' wo der Fehler zu beseitigen ist. Dabei wird das Ursache-Control ins Tag-Feld gesichert.
        Dim Val As Boolean = False

        Dim Temp_Validierung As New Validierung1

        With Temp_Validierung
            If .Pruefe_GanzZahl(txtiRangstelle, True, 2, 0, 0) <> "" Then Exit Function
            If .Pruefe_comi(comiArt, True) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwBetrag, False, 2, 0, 0) <> "" Then Exit Function
            If .Pruefe_Datum(txtdDatumEintrag, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
            If .Pruefe_Text(lbl_Vertragspartner, False, 2, 50) <> "" Then Exit Function
            If .Pruefe_Text(txt_sText, False, 0, 255) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwbeansprucht, False, 0, 0, 0) <> "" Then Exit Function
            If .Pruefe_Betrag(txtwfrei, False, 0, 0, 0) <> "" Then Exit Function


            ' Prüfung ob es nicht schon denselben Rang-Eintrag Abteilung 2 zu dieser Positionsnr gibt:
            Dim sSql As String
            sSql = "SELECT count(*) from Grundbuch "
            sSql = sSql & " WHERE (ID__VVHuG={Guid {" & ID_VVHuG.ToString & "}})"
            sSql = sSql & " AND (byt_Abteilung = 2 )"
            ' Uses the Tag that STEtoTag has just set. Example: editing an entry at rank 3 does
            ' not match itself because of the ID condition, but a new entry at rank 3 collides
            ' when another Abteilung-2 entry of the same property already has rank 3, giving count
            ' 1.
            sSql = sSql & " AND (byt_Rangstelle = " & txtiRangstelle.Tag.ToString & ")"
            sSql = sSql & " AND (ID <> {Guid {" & ID.ToString & "}} )"
            Dim Anzahl As Object
            Anzahl = DB_Scalar(sSql, oDB.Conn)
            ' A non-numeric scalar skips the duplicate check, and validation passes.
            If IsNumeric(Anzahl) Then
                If CLng(Anzahl) > 0 Then
                    Class_Fehler.Validierungsfehler(txtiRangstelle, 1, "Rangstelle", txtiRangstelle.Text & ". Rangstelle ist bereits belegt.")
                    Exit Function
                End If
            End If
        End With

        Val = True

        Return Val
    End Function ' Validierung


    Private Sub DatenFromFormToObj()
        Try
            With oGB
                ' Fixed to 2, matching the Abteilung used by the duplicate query.
                .Abteilung = 2
                .VVHuG = ID_VVHuG
                .GSGlaeubiger = ID_VP


                ' Rangstelle and Art are cast to Byte, so their values must fit in 0 to 255. A
                ' failing cast is reported by the Catch below, and the assignments after it are
                ' skipped.
                .Rangstelle = CType(txtiRangstelle.Tag, Byte)
                .Art = CType(comiArt.Tag, Byte)
                .Betrag = CType(txtwBetrag.Tag, Double)
                .DatumEintrag = CType(txtdDatumEintrag.Tag, Date)
                .sText = CType(txt_sText.Tag, String)
                .beansprucht = CType(txtwbeansprucht.Tag, Double)

            End With
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_GBLastenBeschr > DatenFromFormToObj")
        End Try
    End Sub ' DatenFromFormToObj


    ''' <summary>
    ''' Leaves without saving, and Result becomes Abbruch.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        oGB = Nothing

        Me.Hide()
    End Sub

    ''' <summary>
    ''' Read-only access to the same Result field as get_Result.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property


End Class
