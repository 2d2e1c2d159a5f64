''' <summary>
''' Dialog for creating, editing, showing or deleting a recurring income or expense entry that is
''' kept as a flat monthly amount. A caller uses one of three entry methods. Each sets the mode and
''' the income/expense side, fills the combo boxes, presets the fields, clears Start and shows the
''' form modally. Record values pass through the controls' Tag properties. On OK they go back
''' through validation and DatenFromFormToObj into oEinAus and are written inside one OleDb
''' transaction. The caller reads Result once the hidden dialog returns.
''' </summary>
Public Class Form_EinAusPauschDialog

    Dim oForm As New Class_Fenster(Me)
    Public oEinAus As New cEinAus
    Dim AenderArt As eAenderArt
    Dim form_Info As Form
    Private Absender As eAbsender
    ''' <summary>
    ''' True until an entry method has finished presetting controls; the CheckedChanged and
    ''' SelectedIndexChanged handlers exit while it is True, so setting values in code does not
    ''' reload the dependent lists.
    ''' </summary>
    Private Start As Boolean = True
    Private oliKat As New cListenKategorie
    ''' <summary>
    ''' Set only after the transaction commits; Ende uses it to decide between AenderArt and Abbruch
    ''' for Result.
    ''' </summary>
    Private Gespeichert As Boolean = False

    Public ID As System.Guid
    ''' <summary>
    ''' Stays Abbruch unless a save committed; the form is only hidden, so the caller can still read
    ''' this field after ShowDialog returns.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch

    ''' <summary>
    ''' The category list is read from the database once here, before any entry method uses it to
    ''' fill comiKategorie.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        oForm.FormStarten()
        StartValidierung()
        oliKat.FuellenAusDB()

    End Sub


#Region " Aufrufe "

    ' Form aufrufen für NEU
    Friend Sub Aufruf_Neuanlage(ByVal Absender_ As eAbsender)

        AenderArt = eAenderArt.Neu
        Absender = Absender_

        If AenderArt = eAenderArt.Neu Then
            Me.Text = " Neu anlegen"
        End If

        ListenLaden()

        If Absender = eAbsender.Einnahme Then
            RaB_Einnahme.Checked = True
        End If

        If Absender = eAbsender.Ausgabe Then
            RaB_Ausgabe.Checked = True
        End If
        ' Called directly because Start is still True, so the CheckedChanged handler did nothing
        ' when the radio button was set above.
        Kategorien_laden()
        Bezeichnungen_laden()

        but_loeschen.Visible = False
        ' The Tag is preset as well as the Value, since saving reads the due date from
        ' DTP_Faellig.Tag.
        DTP_Faellig.Value = DateSerial(Today.Year, 1, 1)
        DTP_Faellig.Tag = DateSerial(Today.Year, 1, 1)

        ' Expenses default to cash payment and income to bank transfer; in both cases no account
        ' is preselected.
        Try

            If RaB_Ausgabe.Checked Then
                comiZahlungsart.Text = "Barzahlung"
                ComiKontoNr.Text = ""

            Else
                comiZahlungsart.Text = "Überweisung"
                ComiKontoNr.Text = ""

            End If

        Catch ex As Exception

        End Try


        ' Start is cleared only now, so later user changes to side or category reload the
        ' dependent lists.
        Start = False
        Me.ShowDialog()

    End Sub

    ' Form aufrufen
    Friend Sub CreateNew2(ByVal Absender_ As eAbsender _
        , ByVal Kategorie As String _
        , ByVal Bezeichnung As String _
        , ByVal Betrag As Decimal)


        AenderArt = eAenderArt.Neu
        Absender = Absender_

        Me.Text = " Pauschalbetrag in ""regelmäßige Einn./Ausgaben"" eintragen"

        ListenLaden()

        If Absender = eAbsender.Einnahme Then
            RaB_Einnahme.Checked = True
        End If

        If Absender = eAbsender.Ausgabe Then
            RaB_Ausgabe.Checked = True
        End If
        Kategorien_laden()

        but_loeschen.Visible = False

        ' The category text must be set before Bezeichnungen_laden, whose query filters on
        ' comiKategorie.Text; the description is set afterwards because loading clears the list.
        comiKategorie.Text = Kategorie
        Bezeichnungen_laden()
        com_Bezeichnung.Text = Bezeichnung
        txtwMonBetrag.Text = Format(Betrag, "G")
        Dim d As DateTime = DateTime.Today
        ' Only the day counts for due dates, so the first of the current month is used; any day in
        ' a month gives the 1st of that month.
        DTP_Faellig.Value = DateSerial(Year(d), Month(d), 1)


        Start = False
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' AenderArt_ arrives as a String and is implicitly converted to eAenderArt on assignment.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As System.Guid, ByVal AenderArt_ As String, ByVal Absender_ As eAbsender)

        ID = ID_
        AenderArt = AenderArt_
        Absender = Absender_
        ListenLaden()
        ' Fills the controls from the stored record before the mode-specific locking below.
        DatenLesen()

        If AenderArt = eAenderArt.Aendern Then
            Me.Text = " Einnahme/Ausgabe ändern"
        End If
        If AenderArt = eAenderArt.Anzeigen Then
            Me.Text = " Einnahme/Ausgabe anzeigen"
        End If
        If AenderArt = eAenderArt.AnzeigenAendern Then
            Me.Text = " Einnahme/Ausgabe anzeigen"
        End If
        If AenderArt = eAenderArt.Loeschen Then
            Me.Text = "  Einnahme/Ausgabe LÖSCHEN"
        End If

        ' In delete mode all fields are locked and only the confirmation label is shown; focusing
        ' Abbrechen makes cancelling the default keyboard action.
        If AenderArt = eAenderArt.Loeschen Then
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            but_Abbrechen.Select()

        End If

        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)

        End If

        If AenderArt = eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
            ' After locking the form, AnzeigenAendern is treated exactly like Anzeigen.
            AenderArt = eAenderArt.Anzeigen

        End If


        If AenderArt = eAenderArt.Aendern Then

        End If


        Start = False
        Me.ShowDialog()

    End Sub

    Private Sub Form_EinAusPauschDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oForm.FormEinrichten()
    End Sub

#End Region

    ''' <summary>
    ''' The 50-character limit on the description matches the 1–50 range checked in Validierung.
    ''' </summary>
    Private Sub StartValidierung()

        com_Bezeichnung.MaxLength = 50
        comiKategorie.MaxLength = 50
        txtwMonBetrag.MaxLength = 50
        DTP_Faellig.MinDate = #1/1/1900#
        DTP_Faellig.MaxDate = #2/18/2900#
        DTP_Faellig.ShowCheckBox = False
        comiZahlungsart.MaxLength = 20

    End Sub

    ''' <summary>
    ''' Nothing is read in Neu mode. Otherwise the radio button is set before Kategorien_laden, so
    ''' the combo holds the right side's categories. The category Tag is then applied at once
    ''' because Bezeichnungen_laden filters on comiKategorie.Text.
    ''' </summary>
    Private Sub DatenLesen()

        If AenderArt = eAenderArt.Neu Then
            Exit Sub
        End If

        oEinAus.DatenLesenAusDB_EinAus(ID)

        Try

            With oEinAus
                If .EinAus = True Then
                    RaB_Einnahme.Checked = True
                Else
                    RaB_Ausgabe.Checked = True
                End If

                Kategorien_laden()
                comiKategorie.Tag = .bKat
                Class_Fenster.TagToSTE_Comi(comiKategorie)

                Bezeichnungen_laden()
                com_Bezeichnung.Tag = .Bezeichnung

                ' The monthly amount is the yearly amount divided by 12 and rounded to 2 places;
                ' e.g. 1000 / 12 = 83.333… gives 83.33.
                txtwMonBetrag.Tag = Class_KfmRechnen.KfmRunden(.jahrBetrag / 12, 2)
                DTP_Faellig.Tag = .Faellig
                ComiKontoNr.Tag = .KontoNr
                comiZahlungsart.Tag = .Zahlungsart
                comiPers.Tag = .Pers

            End With

            oForm.TagToSTE()

        Catch ex As Exception

            Class_Fehler.Fehler(ex, "Form EinAusPauschDialog, DatenLesen")

        End Try


    End Sub

    Private Sub ListenLaden()

        Service.ComboFuellen_Listen(comiZahlungsart, "Zahlungsart", False)
        Service.ComboFuellen_KontoNr(ComiKontoNr, True)
        Service.ComboFuellen_Personen(comiPers, True, False)

    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click

        Dim Antwort As DialogResult = _
        MessageBox.Show("Wirklich Einnahme / Ausgabe unwiderrufbar löschen?" _
        , "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
        MessageBoxDefaultButton.Button2)

        If Antwort = DialogResult.Yes Then
            AenderArt = eAenderArt.Loeschen
            but_OK_Click(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Only the Ausgabe button is handled: in a radio pair its CheckedChanged fires for both
    ''' directions of a switch.
    ''' </summary>
    Private Sub RaB_Ausgabe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaB_Ausgabe.CheckedChanged
        If Start Then Exit Sub
        Kategorien_laden()
    End Sub

    Private Sub Kategorien_laden()
        If RaB_Ausgabe.Checked Then
            lbl_EA.Text = " Ausgabe"
            lbl_EA.BackColor = System.Drawing.Color.MistyRose
            ' Rows with byt_Dialog = 99 are excluded here; Bezeichnungen_laden selects exactly
            ' those rows as description texts.
            oliKat.ComboFuellen_Listen(comiKategorie, "Ausgaben", "byt_Dialog <> 99 ", False)

        Else
            lbl_EA.Text = " Einnahme"
            lbl_EA.BackColor = System.Drawing.Color.Honeydew
            oliKat.ComboFuellen_Listen(comiKategorie, "Einnahmen", "byt_Dialog <> 99  ", False)
        End If

    End Sub

    Private Sub com_Kategorie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiKategorie.SelectedIndexChanged
        If Start Then Exit Sub
        Bezeichnungen_laden()
    End Sub

    Public Sub Bezeichnungen_laden()

        ' Apostrophes in the category are doubled so the text stays a valid SQL string literal;
        ' any error in loading is ignored.
        On Error Resume Next
        ListeInComboLaden_MitPauschText(com_Bezeichnung, _
            "Select txt_text From ListenKategorie Where txt_kategorie = '" & Replace(comiKategorie.Text, "'", "''") _
            & "' AND byt_Dialog = 99 order by byt_Nr", False, comiKategorie.Text)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Clears the combo and adds an optional empty entry. Next comes "Pauschale: " plus the
    ''' category, then each text not starting with "." with the same prefix; NULL values add empty
    ''' entries. Errors are shown in a message box.
    ''' </summary>
    Public Sub ListeInComboLaden_MitPauschText(ByVal com As System.Windows.Forms.ComboBox, _
        ByVal sSQL As String, ByVal Leereintrag As Boolean, ByVal sKategorie As String)

        Dim cmd As New System.Data.OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim dtrLand As System.Data.OleDb.OleDbDataReader = Nothing
        Dim sString As String
        Dim sPauschale As String = "Pauschale: "
        Try
            oDB.Conn.Open()
            ' With CloseConnection, closing the reader also closes the connection; the Finally
            ' block still closes both and disposes the command.
            dtrLand = cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            com.Items.Clear()

            If Leereintrag = True Then
                com.Items.Add("")
            End If

            com.Items.Add(sPauschale & sKategorie)

            Do While dtrLand.Read()
                If Not dtrLand.IsDBNull(0) Then

                    sString = dtrLand.GetString(0)
                    If Not sString.StartsWith(".") Then
                        com.Items.Add(sPauschale & dtrLand.GetString(0))
                    End If
                Else
                    com.Items.Add("")
                End If

            Loop
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        Catch objException As Exception
            MessageBox.Show(objException.Message, "Fehler")
        Finally
            If Not (oDB.Conn Is Nothing) Then
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
            End If
            If Not (dtrLand Is Nothing) Then
                If Not dtrLand.IsClosed Then dtrLand.Close()
            End If
            If Not (cmd Is Nothing) Then
                cmd.Dispose()
            End If

        End Try

    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Hide rather than Close keeps the instance, so the caller can still read Result.
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The delete button's handler also comes here after switching the mode to Loeschen.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' A delete skips validation; when validation fails the method returns and the dialog stays
    ''' open for correction.
    ''' </summary>
    Private Sub Ende()

        If AenderArt <> eAenderArt.Loeschen Then

            oForm.STEtoTag()

            If Validierung() = False Then Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor
        DatenSpeichernInDB()

        Me.Cursor = Cursors.Default

        If Gespeichert Then
            Result = AenderArt
        Else
            Result = eAenderArt.Abbruch
        End If
        oEinAus = Nothing
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Except when deleting, the form values are first copied into oEinAus. The save then runs in
    ''' one transaction that is committed on success and rolled back after logging on any exception.
    ''' </summary>
    Private Sub DatenSpeichernInDB()

        If AenderArt <> eAenderArt.Loeschen Then
            DatenFromFormToObj()
        End If

        Dim tr As System.Data.OleDb.OleDbTransaction

        Gespeichert = False
        oDB.Conn.Open()
        tr = oDB.Conn.BeginTransaction

        Try
            oEinAus.DatenSpeichernInDB_EinAus(AenderArt, tr)
            tr.Commit()
            Gespeichert = True

            If Not oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form EinAusPauschDialog > DatenSpeichernInDB")
            tr.Rollback()

            If Not oDB.Conn.State = ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Each check leaves at once with the default False. Payment types 2 and 3 need an account, and
    ''' type 1 (cash) must have none.
    ''' </summary>
    Private Function Validierung() As Boolean

        Dim Result As Boolean = False
        Dim o1 As New Validierung1

        If o1.Pruefe_comi(comiKategorie, True) <> "" Then Exit Function
        If o1.Pruefe_Text(com_Bezeichnung, True, 1, 50) <> "" Then Exit Function
        If o1.Pruefe_Betrag(txtwMonBetrag, True, 2, 0, 0) <> "" Then Exit Function
        If o1.Pruefe_comi(comiZahlungsart, False) <> "" Then Exit Function
        If o1.Pruefe_comi(comiZahlungsart, True) <> "" Then Exit Function

        If comiZahlungsart.Tag = 2 Or comiZahlungsart.Tag = 3 Then
            If ComiKontoNr.Text = "" Then
                Class_Fehler.Validierungsfehler(ComiKontoNr, 1, "KontoNr", "Bei dieser Zahlungsart bitte ein Konto wählen.")
                Exit Function
            End If
        End If

        If comiZahlungsart.Tag = 1 Then
            If ComiKontoNr.Text <> "" Then
                Class_Fehler.Validierungsfehler(ComiKontoNr, 1, "KontoNr", "Bei Barzahlung KEINE KontoNr wählen.")
                Exit Function
            End If
        End If

        Result = True
        Validierung = Result

    End Function

    Private Sub DatenFromFormToObj()
        Try

            With oEinAus

                .EinAus = RaB_Einnahme.Checked
                .Bezeichnung = CStr(com_Bezeichnung.Tag)
                .bKat = CByte(comiKategorie.Tag)

                .Betrag = CDbl(txtwMonBetrag.Tag)
                ' The yearly amount is rebuilt as monthly × 12, so 83.33 becomes 999.96; the net
                ' yearly amount is set to the same value and the interval to one month.
                .jahrBetrag = CDbl(txtwMonBetrag.Tag * 12)
                .jahrNetto = .jahrBetrag
                .Intervallallmon = 1
                .Faellig = CDate(DTP_Faellig.Tag)
                ' The account Tag is turned into a Guid through its string form.
                .KontoNr = New Guid(ComiKontoNr.Tag.ToString)
                .Zahlungsart = CByte(comiZahlungsart.Tag)
                .Variabel = True
                .ID_Vertrag = System.Guid.Empty
                .ArtBerechnung = 0
                .Art = 0

                .idKunde = M_Prog.IDKunde
                .Pers = CByte(comiPers.Tag)
            End With

        Catch ex As Exception

            Class_Fehler.Fehler(ex, "Form_EinAusPauschDialog > DatenFromFormToObj")

        End Try

    End Sub

    Private Sub but_InfoFaellig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoFaellig.Click
        ' Explains that only the day of the due date is used to compute due dates.
        oForm.FeldInfo("Info Fälligkeitsdatum", "Der Tag wird zur Berechnung der Fälligkeitstermine verwendet." & vbNewLine & "Monat und Jahr sind unbedeutend.", Me.DTP_Faellig)
    End Sub

    Private Sub But_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Hilfe.Click

    End Sub
End Class
