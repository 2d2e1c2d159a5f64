' Runs one modal dialog that creates, changes, shows or deletes a single insurance offer. Aufruf
' records the mode and record ID, adjusts the title and which controls are usable, fills both
' combo boxes, and for existing records stores the loaded values in the controls' Tag properties
' before calling oForm.TagToSTE. On OK, oForm.STEtoTag runs, the inputs are validated (except when
' deleting), the Tags are copied into oVSA and saved with the current mode, and that mode becomes
' the result. Both OK and cancel hide the form rather than close it, which ends ShowDialog while
' the instance and GetResult stay readable.
Option Strict On
Option Explicit On 

Imports System.Data.OleDb

Public Class Form_VersAngDialog

#Region "Deklarationen"
    ''' <summary>
    ''' Holds Abbruch until Ende or the cancel button assigns a value, so closing the window any
    ''' other way reports a cancel.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    ''' <summary>
    ''' Set by Aufruf and switched to Loeschen by the delete button; Ende uses it to decide whether
    ''' to validate, and it is passed to the save.
    ''' </summary>
    Dim AenderArt As M_Prog.eAenderArt
    Dim ID As Guid

    Dim oForm As Class_Fenster = New Class_Fenster(Me)
    Dim oVSA As cVersicherungsangebote = New cVersicherungsangebote
    Dim oVP As cVertragspartner = New cVertragspartner
#End Region ' Deklarationen

#Region "Init"
    Public Sub New()
        InitializeComponent()
        ' FormStarten is called only after InitializeComponent, because the oForm field
        ' initializer runs before the controls exist.
        oForm.FormStarten()
    End Sub

    ''' <summary>
    ''' The order matters: mode-specific settings first, then the lists, then the record, and
    ''' ShowDialog last, which blocks until Ende or the cancel handler hides the form.
    ''' </summary>
    Friend Sub Aufruf(ByVal Aenderart1 As M_Prog.eAenderArt, ByVal ID1 As Guid)
        AenderArt = Aenderart1
        ID = ID1

        Select Case AenderArt
            Case M_Prog.eAenderArt.Neu
                Me.Text = "Versicherungsangebot | neu anlegen"
                Me.but_Loeschen.Visible = False

            Case M_Prog.eAenderArt.Aendern
                Me.Text = "Versicherungsangebot | ändern"

            ' View mode hides and disables OK, so no path in this mode reaches the save in Ende.
            Case M_Prog.eAenderArt.Anzeigen
                Me.Text = "Versicherungsangebot | anzeigen"
                Me.but_OK.Visible = False
                oForm.ControlsSperren(True)
                but_WahlNeu.Enabled = False
                but_VP_loeschen.Enabled = False
                but_Loeschen.Enabled = False
                but_OK.Enabled = False
                but_Loeschen.Visible = False

            ' Delete mode locks the inputs, and OK then leads to a save with Loeschen that skips
            ' validation.
            Case M_Prog.eAenderArt.Loeschen
                Me.Text = "Versicherungsangebot | löschen"
                Me.but_Loeschen.Visible = False
                Me.lbl_LoeschFrage.Visible = True
                oForm.ControlsSperren(True)


        End Select

        ' The combo boxes are filled before DatenLesen, so TagToSTE runs against populated lists.
        Listenladen()
        DatenLesen()

        Me.ShowDialog()

    End Sub

    Private Sub Listenladen()
        ComboFuellen_Versicherungen(Me.comiVersArt, False)
        ComboFuellen_Intervall()

    End Sub

#End Region 'Init

#Region "Listen | Combos"

    ''' <summary>
    ''' Lists only the entries whose number, read as text, starts with 6, sorted by number; for
    ''' example, 6100 is listed and 5100 is not.
    ''' </summary>
    Private Sub ComboFuellen_Versicherungen(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean)

        Dim strSQL As String = "SELECT txt_VBezeichnung, lon_VNr " & _
        "FROM VNR WHERE CStr(lon_VNr) like '6%' ORDER BY lon_VNr"
        Dim oCmd As OleDbCommand = New OleDbCommand(strSQL, oDB.Conn)
        Dim myReader As OleDbDataReader = Nothing
        com.Items.Clear()

        Try
            oDB.Conn.Open()
            ' CloseConnection ties the connection to the reader, so closing the reader below also
            ' closes oDB.Conn.
            myReader = oCmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' Arrays erzeugen
            Dim lstCo As ArrayList = New ArrayList

            If mitLeerzeile = True Then
                lstCo.Add(New cSSI("", "", 0))
            End If

            Do While myReader.Read
                ' A null description yields a blank entry with value 0 instead of the row's
                ' number.
                If Not myReader.IsDBNull(0) Then
                    lstCo.Add(New cSSI(CStr(myReader("txt_VBezeichnung")), _
                                               "", Convert.ToInt32(myReader("lon_VNr"))))
                Else
                    lstCo.Add(New cSSI("", "", 0))
                End If
            Loop

            Try
                com.SelectedIndex = 0
            Catch ex As Exception

            End Try

            ' Binding is by property name: Text1 is displayed and iZahl becomes SelectedValue.
            com.DataSource = lstCo
            com.DisplayMember = "Text1"
            com.ValueMember = "iZahl"

        Catch ex As Exception
            Fehler(ex, "Class_Fenster, ListeInComboLaden")
        End Try
        If myReader IsNot Nothing Then myReader.Close()

    End Sub

    ''' <summary>
    ''' Fixed choices with a blank first entry; ValueMember is Text1, so SelectedValue is the text
    ''' itself, such as "monatlich", and not the number.
    ''' </summary>
    Private Sub ComboFuellen_Intervall()
        Try
            Dim al As ArrayList = New ArrayList

            al.Add(New cSSI("", "", 0))
            al.Add(New cSSI("täglich", "", 1))
            al.Add(New cSSI("monatlich", "", 2))
            al.Add(New cSSI("jährlich", "", 3))

            With comsIntervall
                .DataSource = al
                .DisplayMember = "Text1"
                .ValueMember = "Text1"
                If .Items.Count > 0 Then .SelectedIndex = 0
            End With

        Catch ex As Exception

            Fehler(ex, "Form_VersDeckung > ListeLaden")
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

    End Sub

#End Region 'Listen | Combos

#Region "DB | Obj | form"
    ''' <summary>
    ''' New mode leaves every Tag unset; otherwise the offer is loaded by ID, then its contract
    ''' partner by the offer's partner ID, whose Firma1 becomes the label's Tag.
    ''' </summary>
    Private Sub DatenLesen()
        If AenderArt = M_Prog.eAenderArt.Neu Then

        Else
            Try
                With oVSA
                    .DatenLesenAusDB(ID)
                    comiVersArt.Tag = .VersArt
                    txt_Beschreibung.Tag = .Beschreibung
                    txtwVersSumme.Tag = .Versicherungssumme
                    chk_VSunbegrenzt.Tag = .jnVSunbegrenzt
                    comsIntervall.Tag = .Intervall
                    txtldynamik.Tag = .VSdynamik
                    txt_Selbstbeteiligung.Tag = .Selbstbeteiligung
                    txt_Tarif.Tag = .Tarif
                    txtwBeitrag.Tag = .Beitrag_jaehrl
                    txt_memo.Tag = .Details
                End With
                With oVP
                    .DatenLesenAusDB(oVSA.idVertragspartner)
                    Me.lbl_Vertragspartner.Tag = .Firma1
                End With

                oForm.TagToSTE()

            Catch ex As Exception
                Fehler(ex, "Form VersAngDialog, DatenEinlesen")
            End Try

        End If

    End Sub

#End Region 'DB | Obj | form

#Region "Objekt/Control | Neu/Beschreibung"

#Region "Vertragspartner"
    ''' <summary>
    ''' Both the button and a click on the partner label open the picker, placed 132 pixels left of
    ''' the label's position. Only an OK result updates the label, showing at most 30 characters,
    ''' and the partner ID on oVSA, which is written to the database only when Ende saves.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click, lbl_Vertragspartner.Click
        Dim vertragspartnerliste As New Form_Vertragspartner_Liste
        Dim x As Integer
        Dim y As Integer
        oForm.Position(Me.lbl_Vertragspartner, x, y)

        vertragspartnerliste.StartPosition = System.Windows.Forms.FormStartPosition.Manual

        vertragspartnerliste.SetDesktopLocation(x - 132, y)

        ' A Guid.Empty ID means no partner is chosen yet, so the picker opens without a
        ' preselection.
        If oVSA.idVertragspartner.ToString <> Guid.Empty.ToString Then
            vertragspartnerliste.ID = oVSA.idVertragspartner
        End If

        vertragspartnerliste.Create(False, True, True, True, True, True, False)

        If vertragspartnerliste.Result = M_Prog.eAenderArt.OK Then
            Me.lbl_Vertragspartner.Text = Strings.Left(vertragspartnerliste.ResultName, 30)
            oVSA.idVertragspartner = vertragspartnerliste.ID
        End If

        vertragspartnerliste.Dispose()
    End Sub 'WahlNeu_Click

    ''' <summary>
    ''' Editing needs a partner ID; after a change the label shows the partner dialog's Firma1 text
    ''' without the 30-character cut.
    ''' </summary>
    Private Sub but_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Details.Click
        If oVSA.idVertragspartner = Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", _
MessageBoxButtons.OK)
        Else
            Dim VertragspartnerDialog As Form_Vertragspartner_Dialog = New Form_Vertragspartner_Dialog

            VertragspartnerDialog.Aufruf(oVSA.idVertragspartner, M_Prog.eAenderArt.Aendern)

            If VertragspartnerDialog.Result = M_Prog.eAenderArt.Aendern Then
                lbl_Vertragspartner.Text = VertragspartnerDialog.txt_Firma1.Text
            End If

            VertragspartnerDialog.Close()

            VertragspartnerDialog.Dispose()
        End If

    End Sub

#End Region 'Vertragspartner

#End Region 'Objekt/Control | Neu/Beschreibung

#Region "Button | Save/Neu/Loeschen/Abbrechen"

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' Delete switches the form into delete mode and calls Ende in the same click, so the record is
    ''' saved with Loeschen without a second confirmation.
    ''' </summary>
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        AenderArt = M_Prog.eAenderArt.Loeschen
        Me.Text = "Versicherungsangebot | löschen"
        Me.but_Loeschen.Visible = False
        Me.lbl_LoeschFrage.Visible = True
        oForm.ControlsSperren(True)
        Ende()
    End Sub
    ''' <summary>
    ''' If validation fails, Ende returns with the form still open and Result unchanged; otherwise
    ''' it saves, sets Result to the mode, releases both data objects and hides the form.
    ''' </summary>
    Private Sub Ende()
        If AenderArt <> M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Validierung() = False Then Return
        End If
        DatenSpeichernInDB()
        Result = AenderArt
        oVSA = Nothing : oVP = Nothing
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Delete mode skips STEtoTag, so the Tags still hold the values loaded by DatenLesen when they
    ''' are copied into oVSA.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        DatenFromFormToObj() '-->neue Daten in Obj eingraben
        oVSA.DatenSpeichernInDB(AenderArt)
    End Sub

    ''' <summary>
    ''' Each check returns a non-empty string on failure; Exit Function then returns the default
    ''' False, so the first failure skips the remaining checks.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim bo_ret As Boolean = False
        Dim Val As Validierung1 = New Validierung1

        If Val.Pruefe_Text(lbl_Vertragspartner, True, 1, 50) <> "" Then Exit Function
        If Val.Pruefe_comi(comiVersArt, True) <> "" Then Exit Function
        If Val.Pruefe_Text(txt_Beschreibung, True, 1, 50) <> "" Then Exit Function
        If Val.Pruefe_Betrag(txtwVersSumme, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If Val.Pruefe_GanzZahl(txtldynamik, False, 1, 0L, 500L) <> "" Then Exit Function
        If Val.Pruefe_Text(txt_Selbstbeteiligung, False, 0, 20) <> "" Then Exit Function
        If Val.Pruefe_Text(txt_Tarif, False, 0, 50) <> "" Then Exit Function
        If Val.Pruefe_Betrag(txtwBeitrag, False, 1, 0.0, 0.0) <> "" Then Exit Function
        If Val.Pruefe_Text(txt_memo, False, 0, 0) <> "" Then Exit Function

        Val = Nothing

        bo_ret = True

        Return bo_ret
    End Function 'Validierung

    ''' <summary>
    ''' If a Tag cannot be converted, Fehler reports it and the remaining properties keep their
    ''' previous values; the save in DatenSpeichernInDB still follows.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        Try
      
            With oVSA

                .VersArt = CLng(comiVersArt.Tag)
                .Beschreibung = CStr(txt_Beschreibung.Tag)
                .Versicherungssumme = CDbl(txtwVersSumme.Tag)
                .jnVSunbegrenzt = CBool(chk_VSunbegrenzt.Tag)
                .Intervall = CStr(comsIntervall.Tag)
                .VSdynamik = CLng(txtldynamik.Tag)
                .Selbstbeteiligung = CStr(txt_Selbstbeteiligung.Tag)
                .Tarif = CStr(txt_Tarif.Tag)
                .Beitrag_jaehrl = CDbl(txtwBeitrag.Tag)
                .Details = CStr(txt_memo.Tag)

            
            End With 'oVSA

        Catch ex As Exception
            Fehler(ex, "Form_VersAngDialog > DatenFromFormToObj")
        End Try


    End Sub 'DatenFromFormToObj


    ''' <summary>
    ''' Cancel writes nothing, sets Result to Abbruch and hides the form, which ends ShowDialog in
    ''' Aufruf.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        oVSA = Nothing : oVP = Nothing
        Me.Hide()

    End Sub
#End Region '==========================================================



End Class
