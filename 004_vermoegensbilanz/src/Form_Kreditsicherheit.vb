' Edits, shows or deletes a single credit security attached to one liability. The caller invokes
' Aufruf, which stores the mode and IDs, fills the type combo, loads the record through oSich and
' adjusts the title and controls for the mode. It then blocks in ShowDialog. Loaded values are
' parked in the controls' Tag properties and handed to oForm.TagToSTE. On OK, oForm.STEtoTag runs
' first so that Validierung and DatenFromFormToObj read current Tags. The result goes back into
' oSich.oSicherh and is persisted, and the caller reads the outcome through GetResult once the
' form hides.
Option Strict On
Option Explicit On

Public Class Form_Kreditsicherheit

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' These calls come after InitializeComponent so that the designer's controls already exist
        ' when oForm works on the form.
        oForm.FormStarten()
        ' The 255-character limit set here matches the maximum checked in Validierung and the
        ' truncation applied to Sicherheitenbeschreibung.
        StartValidierung()
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' Stays Abbruch unless Ende completes a save without error, so closing the window by any other
    ''' route reports a cancel.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch ' Standard

#Region "Deklarationen"
    Private AenderArt As eAenderArt
    Private FormNr As Int64 = 201
    ''' <summary>
    ''' For a new record this is replaced by the ID that oSich generates in DatenLesen.
    ''' </summary>
    Private ID As System.Guid = System.Guid.Empty   'ID Sicherheit
    Private id_Vermoegen As System.Guid = System.Guid.Empty
    Private id_Verbindlichkeit As System.Guid = System.Guid.Empty
    Private id_Grundbuch As System.Guid = System.Guid.Empty
    ''' <summary>
    ''' Only set from the loaded record and cleared by but_WahlLoeschen; neither selection button
    ''' assigns it.
    ''' </summary>
    Private id_Vertragspartner As System.Guid = System.Guid.Empty

    Private oForm As New Class_Fenster(Me) ' Create Public Form Class
    Private oSich As New Class_Sicherheit

    Private Kreditbezeichnung As String
    Private KreditkontoNr As String
    Private Kreditgeber As String
    ''' <summary>
    ''' Set by DatenFromFormToObj when copying fails; Ende then returns early and the dialog stays
    ''' open.
    ''' </summary>
    Private DatenFehler As Boolean = False
#End Region

    Friend Sub Aufruf(ByVal ID_VVKredit As System.Guid, ByVal id_Si As System.Guid, ByVal AenderArt_ As eAenderArt)
        AenderArt = AenderArt_
        id_Verbindlichkeit = ID_VVKredit
        ID = id_Si

        ' The combo is filled before DatenLesen, so its items already exist when the loaded tag
        ' values are applied.
        Listenladen()
        DatenLesen()

        If AenderArt = eAenderArt.Aendern Then Me.Text = Me.Text & " | ändern"
        If AenderArt = eAenderArt.Anzeigen Then Me.Text = Me.Text & " | anzeigen"
        ' AnzeigenAendern gets the same title as Anzeigen, but the Select below has no case for
        ' it, so its controls stay editable.
        If AenderArt = eAenderArt.AnzeigenAendern Then Me.Text = Me.Text & " | anzeigen"
        If AenderArt = eAenderArt.Loeschen Then Me.Text = Me.Text & " | löschen"
        If AenderArt = eAenderArt.Neu Then Me.Text = Me.Text & " | anlegen"

        Select Case AenderArt
            ' In delete mode the OK button stays visible as the confirmation, and Ende skips
            ' validation for this mode.
            Case eAenderArt.Loeschen
                lbl_LoeschFrage.Visible = True
                oForm.ControlsSperren(True)
                but_GSwaehlen.Enabled = False
                but_SicherheitWaehlen.Enabled = False
                but_WahlLoeschen.Enabled = False

            ' In display mode the OK button is hidden, so the form can only be left through
            ' Abbrechen or the window itself.
            Case eAenderArt.Anzeigen
                but_ok.Visible = False
                oForm.ControlsSperren(True)
                but_GSwaehlen.Visible = False
                but_SicherheitWaehlen.Visible = False
                but_WahlLoeschen.Visible = False
                lbl_Kreditbezeichnung.BackColor = System.Drawing.Color.White
                lbl_Kreditgebername.BackColor = System.Drawing.Color.White
                lbl_Kreditvertragsnummer.BackColor = System.Drawing.Color.White
                Label12.Visible = False
                Label4.Visible = False
            Case eAenderArt.Neu
            Case eAenderArt.Aendern
        End Select

        Einstellungen()
        ' Blocks until Ende or the cancel handler calls Hide.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fills the header labels each time the form is shown, using the liability's ID. The outer
    ''' joins keep the VermVerb row even when it has no contract or partner. Missing fields then
    ''' come back as DBNull, which ToString turns into empty text. If several contracts match, the
    ''' last row read wins.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        Dim cmd As OleDb.OleDbCommand

        Dim sSQL As String = " SELECT VermVerb.ID, VermVerb.txt_Bezeichnung, Vertrag.txt_Vertragsnummer, Vertragspartner.txt_Firma1 " & _
        " FROM Vertragspartner RIGHT JOIN (VermVerb LEFT JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner "

        sSQL = sSQL & _
        " WHERE VermVerb.ID= {Guid {" & id_Verbindlichkeit.ToString & "}}"

        Dim reader As OleDb.OleDbDataReader
        cmd = New OleDb.OleDbCommand(sSQL, oDB.Conn)
        ' The connection is opened only when needed and closed afterwards in every case, so it
        ' ends closed even if it was open before.
        If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
        reader = cmd.ExecuteReader

        Do While reader.Read
            Kreditbezeichnung = reader.Item("txt_Bezeichnung").ToString
            KreditkontoNr = reader.Item("txt_Vertragsnummer").ToString
            Kreditgeber = reader.Item("txt_Firma1").ToString
        Loop
        reader.Close()
        If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

        lbl_Kreditbezeichnung.Text = Kreditbezeichnung
        lbl_Kreditvertragsnummer.Text = KreditkontoNr
        lbl_Kreditgebername.Text = Kreditgeber

    End Sub

    Private Sub Einstellungen()

    End Sub

#Region "Listen Daten"

    Private Sub Listenladen()
        Service.ComboFuellen_Listen(comiSicherungsart, "Sicherheitenart", True)
    End Sub

    Private Sub DatenLesen()
        oSich.Projektdaten_Laden(AenderArt, ID, id_Verbindlichkeit)

        ' A new record has nothing to read, so only the fresh ID is taken and every Tag keeps its
        ' default.
        If AenderArt = eAenderArt.Neu Then ID = oSich.ID
        If AenderArt = eAenderArt.Neu Then Exit Sub
        Try
            Dim oS As cSicherheiten
            oS = oSich.oSicherh         'siehe Sub DatenLesen

            ' Verweis TVA
            id_Vermoegen = oS.Vermoegen
            id_Verbindlichkeit = oS.Verbindlichkeit
            id_Vertragspartner = oS.Vertragspartner
            id_Grundbuch = oS.Grundbuch

            ' Alle weiteren Daten per Tag zuweisen
            ID = oS.ID
            ' Values are staged in Tag rather than Text; oForm.TagToSTE is called at the end of
            ' the method.
            txtwBetrag.Tag = oS.Betrag
            comiSicherungsart.Tag = oS.Art
            txt_sText.Tag = oS.sText
            txtdVertragsdatum.Tag = oS.Vertragsdatum

            oS = Nothing

            ' For an asset-based security, name, account number and current value come from
            ' oSich.oVerm. The partner name for lbl_Si4 needs an extra scalar query over the same
            ' join used in Form_Shown.
            If id_Vermoegen <> System.Guid.Empty Then
                Dim oV As cVermVerb
                oV = oSich.oVerm    'siehe Sub DatenLesen
                lbl_Si1.Tag = oV.Bezeichnung
                lbl_Si2.Tag = oV.KontoNr
                lblwSi3.Tag = oV.WertAktuell
                lbl_Si4.Tag = ""
                Lbl_Si5.Tag = ""
                oV = Nothing

                'lbl_Si4 > VP Name   -> join id ==========================================
                Dim sSQL As String = " SELECT  Vertragspartner.txt_Firma1 "
                sSQL = sSQL & _
                " FROM Vertragspartner RIGHT JOIN (VermVerb LEFT JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner "

                sSQL = sSQL & _
                " WHERE VermVerb.ID= {Guid {" & id_Vermoegen.ToString & "}}"
                Dim scTmp As Object = DB_Scalar(sSQL, oDB.Conn)
                ' DB_Scalar may return Nothing, which is mapped to an empty tag.
                If scTmp Is Nothing Then lbl_Si4.Tag = "" Else lbl_Si4.Tag = scTmp.ToString
            End If

            '' Grundpfandrecht
            If id_Grundbuch <> System.Guid.Empty Then
                ' For example, Rangstelle 2 gives "2. Rangstelle ". If an asset ID is also set,
                ' this block overwrites the asset's tag values.
                lbl_Si4.Tag = oSich.oGrundbuch.Rangstelle.ToString + ". Rangstelle "
                ' ID Grundpfandrecht -> Daten
                Dim sSQL As String = " SELECT Grundbuch.wae_Betrag, Grundbuch.byt_Art, Grundbuch.byt_Rangstelle, Listen.txt_text, VermVerb.txt_Bezeichnung + ' ' + DetailImmobilie.txt_Adresse AS HuG,  Vertragspartner.txt_Firma1"
                sSQL = sSQL & _
                " FROM DetailImmobilie INNER JOIN (((Listen INNER JOIN Grundbuch ON Listen.lon_IdentNr = Grundbuch.byt_Art) INNER JOIN VermVerb ON Grundbuch.ID__VVHuG = VermVerb.ID) INNER JOIN Vertragspartner ON Grundbuch.ID__GSGlaeubiger = Vertragspartner.ID) ON DetailImmobilie.ID__VermVerb = VermVerb.ID"

                sSQL = sSQL & _
                " WHERE Listen.txt_kategorie = 'GB3Eintrag' "
                sSQL = sSQL & _
                " And Grundbuch.byt_Abteilung = 3 "

                sSQL = sSQL & _
                " And Grundbuch.id = {Guid {" & id_Grundbuch.ToString & "}}"

                Dim reader As OleDb.OleDbDataReader
                Dim cmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)
                If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
                reader = cmd.ExecuteReader
                Do While reader.Read
                    ' Cut to 40 characters, the same limit but_GSwaehlen_Click applies to its
                    ' selection.
                    lbl_Si1.Tag = Strings.Left(reader.Item("HuG").ToString, 40)
                    lbl_Si2.Tag = reader.Item("txt_text")
                    lblwSi3.Tag = reader.Item("wae_Betrag")

                    Lbl_Si5.Tag = reader.Item("txt_Firma1")
                Loop
                reader.Close()
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

            End If

            ' With neither an asset nor a land register entry linked, the label texts are cleared
            ' directly instead of through Tags.
            If id_Vermoegen = System.Guid.Empty And id_Grundbuch = System.Guid.Empty Then
                lbl_Si1.Text = ""
                lbl_Si2.Text = ""
                lbl_Si4.Text = ""
                lblwSi3.Text = ""
                Lbl_Si5.Text = ""
            End If

            oForm.TagToSTE()

        Catch ex As Exception
            ' A load failure is reported through Fehler, but Aufruf still goes on to show the
            ' form.
            Fehler(ex, "Form LV, DatenEinlesen")
        End Try
    End Sub
#End Region

    Private Sub StartValidierung()
        txt_sText.MaxLength = 255
    End Sub

#Region "Buttons"
    Private Sub But_Sicherheit_waehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SicherheitWaehlen.Click
        Dim f As New Form_KrSicherheitenWahl

        f.Aufruf_Vermoegen()

        If f.Get_Result = eAenderArt.OK Then
            ' Only the asset ID is set; any previously chosen id_Grundbuch stays as it was.
            id_Vermoegen = CType(f.Get_GewaehlteEAGuid, System.Guid)

            lbl_Si1.Text = f.VermBez
            lbl_Si2.Text = f.VermNr
            lbl_Si4.Text = f.VermVP
            lblwSi3.Text = FormatNumber(f.VermWert)
            Lbl_Si5.Text = ""

        End If

        f.Dispose()
    End Sub

    Private Sub but_GSwaehlen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_GSwaehlen.Click
        Dim f As New Form_KrSicherheitenWahl

        ' The choice of land charges is limited to the current liability.
        f.Aufruf_HuG(id_Verbindlichkeit)

        If f.Get_Result = eAenderArt.OK Then
            id_Grundbuch = CType(f.Get_GewaehlteEAGuid, System.Guid)

            lbl_Si1.Text = Strings.Left(f.VermBez, 40)
            lbl_Si2.Text = f.VermNr
            lblwSi3.Text = FormatNumber(f.VermWert)
            ' For example, a Rangstelle of "1" yields "an 1. Rangstelle".
            lbl_Si4.Text = "an " + f.Rangstelle + ". Rangstelle"

            Lbl_Si5.Text = f.VermVP

            ' combo setzen.
            comiSicherungsart.Tag = f.GrPfR_Art
            Comi_setzen(comiSicherungsart)

        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the displayed selection and the three link IDs; the liability link and the Tags are
    ''' kept.
    ''' </summary>
    Private Sub but_WahlLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_WahlLoeschen.Click
        lbl_Si1.Text = ""
        lbl_Si2.Text = ""
        lbl_Si4.Text = ""
        Lbl_Si5.Text = ""
        lblwSi3.Text = ""

        ' Setzt die TVA auf LEER
        id_Grundbuch = System.Guid.Empty
        id_Vermoegen = System.Guid.Empty
        id_Vertragspartner = System.Guid.Empty

    End Sub

    ''' <summary>
    ''' Selects the first item whose ValueMember property equals the combo's Tag. For example, with
    ''' ValueMember "iZahl" and Tag 3, the item whose iZahl is 3 is selected. If nothing matches, or
    ''' ValueMember is some other name, the selection is left unchanged.
    ''' </summary>
    Private Sub Comi_setzen(ByVal c As ComboBox)
        'dieses sub kann später im oForm angepasst werden
        '[0]="" Leere Zeile
        Dim i As Integer = 0
        Dim fn As String
        For i = 0 To c.Items.Count - 1
            fn = c.ValueMember.ToString
            Select Case fn
                Case "iZahl"
                    If DirectCast(c.Items(i), cSSI).iZahl = CInt(c.Tag) Then
                        c.SelectedIndex = i
                        Exit Sub
                    End If
                Case "Text2"
                    If DirectCast(c.Items(i), cSSI).Text2 = c.Tag.ToString Then
                        c.SelectedIndex = i
                        Exit Sub
                    End If

                Case "Text1"
                    If DirectCast(c.Items(i), cSSI).Text1 = c.Tag.ToString Then
                        c.SelectedIndex = i
                        Exit Sub
                    End If
            End Select
        Next

    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    ''' <summary>
    ''' The order matters: Tags are refreshed from the controls, then validation runs, then the
    ''' save. Any failure returns early with the dialog still open and Result unchanged.
    ''' </summary>
    Private Sub Ende()

        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Validierung() = False Then Exit Sub
        End If

        DatenSpeichernInDB()
        If DatenFehler Then Exit Sub
        ' Result takes the mode only after a successful save, so a caller sees, for example, Neu
        ' only when the record was actually written.
        Result = AenderArt

        oSich.oVerm = Nothing   'Erzwingt die Neu Belegung
        oSich.oSicherh = Nothing   'Erzwingt die Neu Belegung

        Me.Hide()
    End Sub

    Private Sub DatenSpeichernInDB()
        If AenderArt <> eAenderArt.Loeschen Then DatenFromFormToObj()
        If DatenFehler Then Exit Sub

        oSich.Projektdaten_Speichern(AenderArt)
    End Sub

    ''' <summary>
    ''' Each Pruefe call returns an empty string on success, and any other text aborts with False. A
    ''' security must be either chosen or described in the remark text.
    ''' </summary>
    Private Function Validierung() As Boolean
        Validierung = False

        Dim oValidierung As New Validierung1

        If id_Vermoegen = System.Guid.Empty And id_Grundbuch = System.Guid.Empty And txt_sText.Text = "" Then
            Validierungsfehler(lbl_Si1, 2, "", "Bitte wählen Sie eine Sicherheit oder erfassen Sie diese unter ""Bemerkungen"".")
            Exit Function
        End If

        If oValidierung.Pruefe_comi(comiSicherungsart, True) <> "" Then Exit Function

        ' The amount is mandatory unless the selected type's tag value is 9.
        If CDbl(comiSicherungsart.Tag.ToString) <> 9 Then
            If oValidierung.Pruefe_Betrag(txtwBetrag, True, 2, 0, 0) <> "" Then Exit Function
        Else
            If oValidierung.Pruefe_Betrag(txtwBetrag, False, 2, 0, 0) <> "" Then Exit Function
        End If

        If oValidierung.Pruefe_Text(txt_sText, False, 0, 255) <> "" Then Exit Function

        If oValidierung.Pruefe_Datum(txtdVertragsdatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function

        oValidierung = Nothing
        Validierung = True
    End Function

    ''' <summary>
    ''' Copies the link IDs and Tag values into oSich.oSicherh. A failed conversion is caught and
    ''' sets DatenFehler.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        DatenFehler = False
        Try
            ' Verweis TVA
            Dim oS As cSicherheiten
            oS = oSich.oSicherh

            oS.Vermoegen = id_Vermoegen
            oS.Verbindlichkeit = id_Verbindlichkeit
            oS.Vertragspartner = id_Vertragspartner
            oS.Grundbuch = id_Grundbuch

            oS.Betrag = CDbl(txtwBetrag.Tag)
            oS.Art = CByte(comiSicherungsart.Tag)
            oS.sText = CStr(txt_sText.Tag)

            oS.Vertragsdatum = CDate(txtdVertragsdatum.Tag)


            ' For example, type text "A" with lbl_Si1 "B" gives "A > B". Without a selection, the
            ' remark text is used instead and the result is cut to 255 characters.
            If lbl_Si1.Text <> "" Then
                oS.Sicherheitenbeschreibung = comiSicherungsart.Text + " > " + lbl_Si1.Text
            Else
                oS.Sicherheitenbeschreibung = Strings.Left(comiSicherungsart.Text + " > " + txt_sText.Text, 255)
                '=> muß auch möglich sein, für einen Brief "Brief übersendet"
            End If

            oS = Nothing
        Catch ex As Exception
            Fehler(ex, "Form_Kreditsicherheit > DatenFromFormToObj")
            DatenFehler = True
        End Try
    End Sub

    ''' <summary>
    ''' Hides without saving and also clears oSich's cached objects, just as Ende does.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch

        oSich.oVerm = Nothing   'Erzwingt die Neu Belegung
        oSich.oSicherh = Nothing   'Erzwingt die Neu Belegung

        Me.Hide()
    End Sub
#End Region

    ''' <summary>
    ''' Returns the eAenderArt value converted to its numeric text by CStr.
    ''' </summary>
    Public ReadOnly Property GetResult() As String
        Get
            Return CStr(Result)
        End Get

    End Property

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help page for this form from the file at HilfePfad.
        System.Windows.Forms.Help.ShowHelp(Me, HilfePfad, "kreditsicherheit.htm")
    End Sub


End Class
