' Edits one pension contract held in a Class_Versicherung object: its owner, number, memo, pension
' amounts, retirement date and remark, plus two grids of income/expense entries split by their
' EinAus flag. Callers use Aufruf for an existing contract or AufrufNeu for a new one. Both load
' lists and data, then block in ShowDialog, and the caller reads GetResult afterwards. Values
' travel through each control's Tag: DatenLesen fills the Tags before oForm.TagToSTE is called.
' Saving calls oForm.STEtoTag, then Validierung, DatenFromFormToObj and Projektdaten_Speichern.
' Entries are edited in Form_Beitraege and kept in oVers.ListEinAus, and two tabs host embedded
' child forms.
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class Form_GRV

    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

    ''' <summary>
    ''' Current mode. Aufruf and AufrufNeu set it, but_Speichern switches it to Aendern, and
    ''' but_Loeschen_Click sets Loeschen while its confirmation box is open. Ende and
    ''' Projektdaten_Speichern both take their branch from it.
    ''' </summary>
    Private AenderArt As eAenderArt
    ''' <summary>
    ''' Stays Abbruch unless Ende completes a save. Closing by Abbrechen or by the window's close
    ''' box therefore reports Abbruch through GetResult, even after but_Speichern has already
    ''' written to the database.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch
    Private Absender As eAbsender


    Private FormNr As Long = 21  'Form Nummer
    ''' <summary>
    ''' Built during field initialisation, which runs before the constructor body, so it receives
    ''' the form before InitializeComponent has created the controls.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds the loaded contract objects and the entry list until Ende sets it to Nothing.
    ''' </summary>
    Private oVers As New Class_Versicherung


    Public ID_Vertrag As System.Guid
    Public ID_EinAus As System.Guid
    ''' <summary>
    ''' DatenFromFormToObj writes the constant 1 to the contract's DialogSeite regardless of this
    ''' value.
    ''' </summary>
    Private DialogSeite As Byte
    ''' <summary>
    ''' True from construction until the form is first shown.
    ''' </summary>
    Private Start As Boolean = True

    Private sArt As String = ""
    ''' <summary>
    ''' Set only by AufrufNeu, together with sArt. VNr is written to both VArt and Versicherungsart
    ''' on every save.
    ''' </summary>
    Private VNr As Long
    Private jnKatEinlesen As Boolean = False
    ''' <summary>
    ''' True only while DatenLesen runs oForm.TagToSTE.
    ''' </summary>
    Private jnBezEinlesen As Boolean = False

    ''' <summary>
    ''' A new instance is created on each entry to the documents tab and disposed on leaving it.
    ''' </summary>
    Private FDoc As Form 'Formular für Dokumente
    ''' <summary>
    ''' Created on first entry to the information tab and then kept for the form's lifetime.
    ''' </summary>
    Private FInfo As Form
    Private AufrufNr As Long

    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As eAenderArt, ByVal DialogSeite_ As Byte, ByVal Absender_ As eAbsender)
        ID_Vertrag = ID_
        AenderArt = AenderArt_
        DialogSeite = DialogSeite_
        Absender = Absender_
        '......................................................
        Me.StartValidierung()
        ' DatenLesen calls oVers.Projektdaten_Laden before the two grid builders read
        ' oVers.ListEinAus, so this order must stay.
        Me.ListenLaden()
        Me.DatenLesen()
        Me.EAsInDGVanzeigen()
        Me.EAsInDGV_E_anzeigen()

        ' Title suffix per mode. AnzeigenAendern shows the same text as Anzeigen, and Neu adds
        ' nothing here because only AufrufNeu handles it.
        If AenderArt = eAenderArt.Aendern Then Me.Text = Me.Text & " | ändern"
        If AenderArt = eAenderArt.Anzeigen Then Me.Text = Me.Text & " | anzeigen"
        If AenderArt = eAenderArt.AnzeigenAendern Then Me.Text = Me.Text & " | anzeigen"
        If AenderArt = eAenderArt.Loeschen Then Me.Text = Me.Text & " | LÖSCHEN"
        TabControl1.SelectedIndex = 0

        ' In delete mode OK stays visible. A click runs Ende with AenderArt still Loeschen, which
        ' skips input transfer and validation and saves in delete mode. Focus starts on Abbrechen.
        If AenderArt = eAenderArt.Loeschen Then
            'Offene Sicht, Löschen abhandeln
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            ActiveControl = but_Abbrechen
        End If

        If AenderArt = eAenderArt.Anzeigen Then
            'nur lesen
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
        End If

        If AenderArt = eAenderArt.AnzeigenAendern Then
            'nur lesen
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)

            ' DatenLesen has already passed AnzeigenAendern to Projektdaten_Laden. From here on,
            ' every check in the form sees plain Anzeigen.
            AenderArt = eAenderArt.Anzeigen
        End If


        If AenderArt = eAenderArt.Aendern Then
            'Gesperrte Felder aufheben
        End If
        ' Blocks until the form closes; Result is then available through GetResult.
        Me.ShowDialog()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Called after InitializeComponent so the controls already exist when oForm works on the
        ' form. StartValidierung runs again later in both entry points.
        oForm.FormStarten()
        SetGradientToLabel(lbl_Uebs, Color.FromArgb(255, 245, 245, 245), Color.FromArgb(255, 213, 213, 213), 90)
        Me.StartValidierung()
        oForm.ForSmallScreens(True)
    End Sub
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String, ByVal VNr_ As Long)

        ' For a new contract, DatenLesen only takes the new ID from oVers. The grids are not built
        ' here; they are first filled when an entry is added.
        Me.Text = Me.Text & " | Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_
        VNr = VNr_
        sArt = Art
        Me.StartValidierung()
        Me.ListenLaden()

        Me.DatenLesen()
        DialogSeite = 0
        ' Nothing exists to delete yet; but_Speichern makes the button visible after a first save.
        but_loeschen.Visible = False
        Me.ShowDialog()

    End Sub
    Private Sub StartValidierung()
        ' Matches the 1 to 50 length range checked for the same box in Validierung.
        txt_Vertragsnummer.MaxLength = 50
    End Sub
    Private Sub ListenLaden()
        ' Both combos are filled before any Tag values are moved into the controls.
        Service.ComboFuellen_Personen(comiVertragseigner, False, False)
        Service.ComboFuellen_Listen(comiArt1, "gesRV_E", False)
    End Sub
    Private Sub DatenLesen()
        '.......................................................
        'Vorbereitende Daten holen
        oVers.Projektdaten_Laden(AenderArt, ID_Vertrag)


        'Im Add-Modus Datensatz-Vorgaben übergeben
        If AenderArt = eAenderArt.Neu Then ID_Vertrag = oVers.ID_Vertrag

        '.......................................................
        If AenderArt = eAenderArt.Neu Then
            'nix weiter
        Else
            ' For every mode but Neu, the stored values go into the controls' Tags before
            ' oForm.TagToSTE is called. An exception is reported through Class_Fehler, and the
            ' form still opens with whatever was set before it.
            Try
                '.......................................................
                'Schreibfelder von FORM nach TAG einlesen
                With oVers.oVertrag
                    ' Tags carry raw object values. DatenFromFormToObj later converts them back
                    ' with CByte, CStr, CDbl and CDate.
                    comiVertragseigner.Tag = .Vertragseigner   'Text
                    txt_Vertragsnummer.Tag = .Vertragsnummer  'Vertragsnummer
                    TxtsMemo.Tag = .Memo  'Memo
                End With

                With oVers.oDetail
                    txtwRI_RenteErwMindg.Tag = .RenteErwMindg
                    txtwRI_RenteOhneWE.Tag = .RenteOhneWE
                    txtwRI_RenteMitWE.Tag = .RenteMitWE
                    txtdRegelaltersgrenze.Tag = .RegelAltersGrenze
                End With

                With oVers.oVersicherung
                    txt_VMerkmale.Tag = .Bemerkung
                End With

                With oVers.oVP
                    ' The partner name goes straight into the label, not through a Tag, and is cut
                    ' to its first 30 characters; shorter names stay unchanged.
                    lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
                End With

                'Label erzeugen bzw. aufrufen
                jnBezEinlesen = True
                oForm.TagToSTE()
                jnBezEinlesen = False
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form VEA, DatenEinlesen")
            End Try

        End If

    End Sub
    Private Sub Vertragsbezeichnung_Lesen(ByVal jnSonstige As Boolean)

    End Sub


    Private Sub Form_GRV_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Start = False
    End Sub


    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' The old mode is kept so that a No answer restores it. Loeschen is set before asking
        ' because but_OK_Click reaches Ende, which reads AenderArt to skip validation and to save
        ' as a delete. The default button is No.
        Dim AltArt As eAenderArt = AenderArt
        AenderArt = eAenderArt.Loeschen
        'ARt merken und damit von OK unterscheiden
        Dim ioBox As System.Windows.Forms.DialogResult = MessageBox.Show("Wirklich alle Daten dieses Vertrages mit Einnahme / Ausgabe unwiderrufbar löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If ioBox = Windows.Forms.DialogResult.Yes Then but_OK_Click(sender, e) Else AenderArt = AltArt
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Sets Abbruch and closes without saving. Entries added to oVers.ListEinAus during this
        ' session are not written by this handler.
        Result = eAenderArt.Abbruch
        Me.Close()
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()

    End Sub
    Private Sub but_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Speichern.Click

        ' Same steps as Ende, but the form stays open afterwards: inputs into Tags, validation,
        ' then save.
        oForm.STEtoTag() 'Eingaben in Felder übertragen

        If Validierung() = False Then
            Exit Sub
        End If

        'Speichern
        Me.Cursor = Cursors.WaitCursor
        DatenSpeichernInDB()
        Me.Cursor = Cursors.Default

        ' After the first save the contract exists, so the mode becomes Aendern and later saves or
        ' OK pass Aendern to Projektdaten_Speichern. The title is replaced as a whole, dropping
        ' any earlier suffix.
        AenderArt = eAenderArt.Aendern
        Me.Text = "Versicherung | ändern"
        but_loeschen.Visible = True


        ' The confirmation tooltip shows for 2000 ms at an offset of -10, -60 pixels from the
        ' button.
        If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
        ttHinweis.ToolTipTitle = "gespeichert"
        ttHinweis.ToolTipIcon = ToolTipIcon.Info
        ttHinweis.Show("Versicherung", but_Speichern, -10, -60, 2000)

    End Sub
    Private Sub Ende()
        Dim iRes As Integer
        '.......................................................
        'Übertrag in DB
        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag() 'Eingaben in Felder übertragen
            If Validierung() = False Then
                Exit Sub
            End If
        End If

        '.......................................................
        If oVers.ListEinAus.Count = 0 And AenderArt <> eAenderArt.Loeschen Then iRes = 0 Else iRes = 1
        If iRes = 0 Then
            ' Yes moves to the third tab, opens a new entry dialog and returns without saving, so
            ' OK must be pressed again. No saves without entries.
            If MessageBox.Show("Es wurde noch kein Beitrag erfasst." & vbNewLine & "Jetzt noch erfassen?", "Hinweis", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                TabControl1.SelectedIndex = 2
                but_Neu_Click(Nothing, Nothing)
                Exit Sub
            End If
        End If
        '.......................................................
        'Speichern
        Me.Cursor = Cursors.WaitCursor
        DatenSpeichernInDB()
        Me.Cursor = Cursors.Default

        ' Result is the mode actually saved: Neu, Aendern (also after an earlier but_Speichern) or
        ' Loeschen.
        Result = AenderArt
        '.......................................................
        oVers.oVertrag = Nothing
        oVers.oVP = Nothing
        oVers.oEinAus = Nothing
        oVers = Nothing

        Me.Close()

    End Sub


    Private Sub DatenSpeichernInDB()
        ' Tags are copied into the objects first, and Projektdaten_Speichern then writes them in
        ' the current mode. Both callers run oForm.STEtoTag and Validierung beforehand.
        DatenFromFormToObj()
        oVers.Projektdaten_Speichern(AenderArt)

    End Sub

    Private Function Validierung() As Boolean
        '.......................................................
        'Eingaben prüfen
        Dim V As New Validierung1
        ' Checks run in this order, and the first one returning a non-empty string ends validation
        ' with False. At most one problem is found per attempt, and later fields stay unchecked.
        V.TabCon = TabControl1
        V.TabPageNr = 0
        If V.Pruefe_comi(comiVertragseigner, True) <> "" Then Return False
        If V.Pruefe_Text(txt_Vertragsnummer, False, 1, 50) <> "" Then Return False
        ' The date bounds run from 1 January 1900 to 31 December 2200.
        If V.Pruefe_Datum(txtdRegelaltersgrenze, False, #1/1/1900#, #12/31/2200#) <> "" Then Return False
        ' The three amount boxes are checked in this order with identical arguments.
        For Each t As TextBox In {txtwRI_RenteMitWE, txtwRI_RenteOhneWE, txtwRI_RenteErwMindg}
            If V.Pruefe_Betrag(t, False, 1, 0, 0) <> "" Then Return False
        Next
        If V.Pruefe_Text(txt_VMerkmale, False, 0, 0) <> "" Then Return False
        If V.Pruefe_Text(TxtsMemo, False, 0, 0) <> "" Then Return False
        Return True
    End Function
    ''' <summary>The statutory pension as Form_Versicherung stores an insurance: contract, detail and main insurance row.</summary>
    Private Sub DatenFromFormToObj()
        With oVers.oVertrag
            ' The name is taken from sArt only when creating; an edit keeps the stored name.
            If AenderArt = eAenderArt.Neu Then .Vertragsbezeichnung = sArt
            ' CByte, CDbl and CDate throw if a Tag holds text they cannot convert or a number
            ' outside the target range. For example, an owner value of 300 overflows CByte.
            .Vertragseigner = CByte(comiVertragseigner.Tag)
            .VArt = VNr
            .Vertragsnummer = CStr(txt_Vertragsnummer.Tag)
            .Memo = CStr(TxtsMemo.Tag)
            ' 21 is the same value as FormNr.
            .Dialog = 21
            .DialogSeite = 1
            .VKategorie = 6
        End With
        With oVers.oDetail
            .RenteMitWE = CDbl(txtwRI_RenteMitWE.Tag)
            .RenteOhneWE = CDbl(txtwRI_RenteOhneWE.Tag)
            .RenteErwMindg = CDbl(txtwRI_RenteErwMindg.Tag)
            ' The same date becomes the first reminder's date below.
            .RegelAltersGrenze = CDate(txtdRegelaltersgrenze.Tag)
        End With
        With oVers.oVersicherung
            ' The insurance row is linked by ID_Vertrag, which may have been generated when the
            ' documents tab was opened for a new contract.
            .idVertrag = ID_Vertrag
            .Versicherungsart = VNr
            .Bemerkung = CStr(txt_VMerkmale.Tag)
            .lfdNr = 1
        End With
        ' The four reminders as Form_Versicherung fills them for a statutory pension: 1 the regular
        ' retirement start, 2 to 4 without a date.
        Dim Termine As cTermine() = {oVers.oTermine1, oVers.oTermine2, oVers.oTermine3, oVers.oTermine4}
        For i As Integer = 0 To 3
            With Termine(i)
                ' For i = 0 the date comes from the retirement-age box. For i = 1 to 3 the If
                ' result type is Date, so Nothing yields the Date default of 1/1/0001 and the text
                ' is empty. lfdNr runs 1 to 4.
                .Datum = If(i = 0, CDate(txtdRegelaltersgrenze.Tag), Nothing)
                .sText = If(i = 0, "Regulärer Rentenbeginn (gesetzliche Rentenversicherung)", "")
                .Betrag = 0
                .manuell = False
                .intern = False
                .Anlass = "Termin autom."
                .idKunde = M_Prog.IDKunde
                ' Read from oVertrag, which was set from the owner combo's Tag above, so this
                ' assignment must follow that one.
                .PersNr = oVers.oVertrag.Vertragseigner
                .lfdNr = CByte(i + 1)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Read by the caller after Aufruf or AufrufNeu returns.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    'Unterfunktionen für DGV R
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        ' A contribution, entered in Form_Beitraege as in Form_Versicherung; stored with the contract.
        Dim Beitrag As New cEinAus
        ' The empty entry object is handed to the dialog and added to oVers.ListEinAus only when
        ' the dialog reports Neu.
        Dim FB As New Form_Beitraege
        FB.Aufruf_Beitraege(eAenderArt.Neu, Beitrag, ID_Vertrag, Date.MinValue, Date.MinValue, 5, "")
        If FB.Get_Result = eAenderArt.Neu Then oVers.EinAusNeuanlage(Beitrag)
        ' The grid is rebuilt whether or not the dialog was cancelled.
        EAsInDGVanzeigen()
        FB.Dispose()
    End Sub
    Private Sub but_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        ' The entry comes from the selected row's Tag, not its index, because the grid is sorted
        ' after filling. With nothing selected, a warning tooltip shows for 1500 ms.
        Dim EA As cEinAus = oForm.DGV_GewaehlteZeile_Tag(DGV)
        If EA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", but_Aendern, -300, 50, 1500)
            Exit Sub
        End If
        Dim NewDialog As New Form_Beitraege()
        ' The entry object is passed in and not replaced afterwards; rebuilding the grid shows
        ' whatever the dialog changed on it.
        NewDialog.Aufruf_Beitraege(eAenderArt.Aendern, EA, ID_Vertrag, Date.MinValue, Date.MinValue, 5, "")
        EAsInDGVanzeigen()
        NewDialog.Dispose()
    End Sub
    Private Sub but_LoeschenDGVR_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen_DGV.Click
        '.....................................................................................
        'Zeile aus DB löschen und danach in Liste löschen
        Dim NewDialog As Form_Beitraege
        Dim EA As cEinAus = oForm.DGV_GewaehlteZeile_Tag(DGV)

        If EA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", but_Loeschen_DGV, -300, 50, 1500)
            Exit Sub
        End If

        '.....................................................................................
        NewDialog = New Form_Beitraege()
        ' Nothing is removed from the list here. If the dialog marks the entry Loeschen, the
        ' rebuild skips it.
        NewDialog.Aufruf_Beitraege(eAenderArt.Loeschen, EA, ID_Vertrag, Date.MinValue, Date.MinValue, 5, "")
        EAsInDGVanzeigen()
        NewDialog.Dispose()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 is the column header, so header double-clicks are ignored.
        If e.RowIndex > -1 Then Call but_aendern_Click(Me, e)
    End Sub

    Private Sub DGV_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            Try
                ' A right click selects the row under the pointer so that the context menu items
                ' act on it. On the header, Rows(-1) throws and the exception is swallowed.
                DGV.Rows(e.RowIndex).Selected = True
            Catch exAgg As Exception

            End Try
        End If
    End Sub

    Private Sub TSMI_Aus_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Aus_Aendern.Click
        ' The context menu items reuse the button handlers.
        but_aendern_Click(sender, e)
    End Sub

    Private Sub TSMI_Aus_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Aus_Neu.Click
        Me.but_Neu_Click(sender, e)
    End Sub

    Private Sub TSMI_Aus_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Aus_Loeschen.Click
        Call but_LoeschenDGVR_Click_1(sender, e)
    End Sub

    Private Sub EAsInDGVanzeigen()
        Dim rowi As Integer
        Dim Row As DataGridViewRow
        ' Rebuilt from scratch each time from oVers.ListEinAus.
        DGV.Rows.Clear()

        For Each EA As cEinAus In oVers.ListEinAus

            ' Entries marked Loeschen or LN are hidden. This grid shows only entries with EinAus
            ' False and DGV_E only those with True, so each remaining entry appears in exactly one
            ' grid.
            If EA.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            If EA.Aenderart_EA = eAenderArt.LN Then Continue For
            If EA.EinAus = True Then Continue For

            Row = New DataGridViewRow
            rowi = DGV.Rows.Add()    'Leere Zeile hinzugefügt
            Row = DGV.Rows.Item(rowi)
            Row.Cells("AB").Value = EA.Ab
            ' A Bis equal to the Date default shows as an empty cell instead of 1/1/0001.
            If EA.Bis = Nothing Then Row.Cells("Bis").Value = Nothing _
            Else Row.Cells("Bis").Value = EA.Bis
            Row.Cells("Betrag").Value = EA.Betrag
            Row.Cells("Intervall").Value = EA.Get_IntervallAsString
            Row.Cells("Bezeichnung").Value = EA.Bezeichnung
            Row.Cells("Dyn").Value = EA.Get_DynProzAsString
            ' The Tag links the row back to its entry object; the change, delete and double-click
            ' paths read it.
            Row.Tag = EA

        Next

        ' Sorted ascending by start date after filling, so row order need not match list order.
        DGV.Sort(DGV.Columns("AB"), System.ComponentModel.ListSortDirection.Ascending)
        'Wenn das Grid neu gefüllt sind keine Felder selektiert
        DGV.ClearSelection()

    End Sub
    'Unterfunktionen für DGV E
    Private Sub but_E_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_E_Neu3.Click
        ' A benefit (pension payment), entered in Form_Beitraege as in Form_Versicherung.
        Dim Beitrag As New cEinAus
        Dim FB As New Form_Beitraege
        ' Same flow as but_Neu_Click but through Aufruf_Ertraege, and only DGV_E is rebuilt
        ' afterwards.
        FB.Aufruf_Ertraege(eAenderArt.Neu, Beitrag, ID_Vertrag, Date.MinValue, Date.MinValue, 5)
        If FB.Get_Result = eAenderArt.Neu Then oVers.EinAusNeuanlage(Beitrag)
        EAsInDGV_E_anzeigen()
        FB.Dispose()
    End Sub
    Private Sub but_E_aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_E_Aendern3.Click
        '.....................................................................................
        'Gewählte Zeile bearbeiten und danach Liste neu anzeigen
        Dim NewDialog As Form_Beitraege
        ' Mirrors but_aendern_Click for DGV_E, including the row lookup by Tag.
        Dim EA As cEinAus = oForm.DGV_GewaehlteZeile_Tag(DGV_E)

        If EA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", but_E_Aendern3, -300, 50, 1500)
            Exit Sub
        End If

        '.....................................................................................
        NewDialog = New Form_Beitraege()
        NewDialog.Aufruf_Ertraege(eAenderArt.Aendern, EA, ID_Vertrag, Date.MinValue, Date.MinValue, 5)
        EAsInDGV_E_anzeigen()
        NewDialog.Dispose()
    End Sub
    Private Sub but_Loeschen_E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_E_Loeschen3.Click
        '.....................................................................................
        'Zeile aus DB löschen und danach in Liste löschen
        Dim NewDialog As Form_Beitraege
        Dim EA As cEinAus = oForm.DGV_GewaehlteZeile_Tag(DGV_E)

        If EA Is Nothing Then
            If ttHinweis Is Nothing Then ttHinweis = New ToolTip(components)
            ttHinweis.ToolTipTitle = "Keine Zeile markiert"
            ttHinweis.ToolTipIcon = ToolTipIcon.Warning
            ttHinweis.Show(" ", but_E_Loeschen3, -300, 50, 1500)
            Exit Sub
        End If

        '.....................................................................................
        NewDialog = New Form_Beitraege()
        NewDialog.Aufruf_Ertraege(eAenderArt.Loeschen, EA, ID_Vertrag, Date.MinValue, Date.MinValue, 5)
        EAsInDGV_E_anzeigen()
        NewDialog.Dispose()
    End Sub
    Private Sub DGV_E_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_E.CellDoubleClick
        If e.RowIndex > -1 Then Call but_E_aendern_Click(Me, e)
    End Sub

    Private Sub DGV_E_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_E.CellMouseDown
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            Try
                DGV_E.Rows(e.RowIndex).Selected = True
            Catch exAgg As Exception
            End Try
        End If
    End Sub
    Private Sub TSMI_Ein_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ein_Aendern.Click
        but_E_aendern_Click(sender, e)
    End Sub
    Private Sub TSMI_Ein_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ein_Neu.Click
        but_E_Neu_Click(sender, e)
    End Sub
    Private Sub TSMI_Ein_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Ein_Loeschen.Click
        Call but_Loeschen_E_Click(sender, e)
    End Sub
    Private Sub EAsInDGV_E_anzeigen()
        Dim rowi As Integer
        Dim Row As DataGridViewRow
        DGV_E.Rows.Clear()

        For Each EA As cEinAus In oVers.ListEinAus
            If EA.Aenderart_EA = eAenderArt.Loeschen Then Continue For
            If EA.Aenderart_EA = eAenderArt.LN Then Continue For
            ' Opposite filter to EAsInDGVanzeigen: only entries with EinAus True.
            If EA.EinAus = False Then Continue For

            Row = New DataGridViewRow
            rowi = DGV_E.Rows.Add()    'Leere Zeile hinzugefügt
            Row = DGV_E.Rows.Item(rowi)
            Row.Cells("AB_E").Value = EA.Ab
            If EA.Bis = Nothing Then Row.Cells("BIS_E").Value = Nothing _
            Else Row.Cells("BIS_E").Value = EA.Bis
            Row.Cells("BETRAG_E").Value = EA.Betrag
            Row.Cells("INTERVALL_E").Value = EA.Get_IntervallAsString
            Row.Cells("BEZEICHNUNG_E").Value = EA.Bezeichnung
            Row.Cells("DYN_E").Value = EA.Get_DynProzAsString
            Row.Tag = EA

        Next
        ' Sorted by start date, so handlers must find entries through the row Tag.
        DGV_E.Sort(DGV_E.Columns("AB_E"), System.ComponentModel.ListSortDirection.Ascending)
        'Wenn das Grid neu gefüllt wird keine Felder selektiert
        DGV_E.ClearSelection()
    End Sub
    'Navigation
    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        Blaettern(False)
    End Sub
    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        Blaettern(True)
    End Sub
    Private Sub but_Seite2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.SelectedIndex = 0
    End Sub
    Private Sub Blaettern(ByVal weiter As Boolean)
        With TabControl1
            If weiter = True Then
                ' Moves one tab, clamps at both ends, then enables the arrows to match. With four
                ' tabs, forward from index 3 stays at 3 and disables weiter; back from index 1
                ' goes to 0 and disables zurueck.
                If .SelectedIndex < .TabCount - 1 Then .SelectedIndex = .SelectedIndex + 1
            Else
                If .SelectedIndex > 0 Then .SelectedIndex = .SelectedIndex - 1
            End If
            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If
        End With
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    End Sub

    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        Dim Foform As Form

        ' A new contract may still lack an ID. A fresh one is made so documents can be attached
        ' before the first save; DatenFromFormToObj later writes it to oVersicherung.idVertrag.
        If (ID_Vertrag = Guid.Empty) And (AenderArt = eAenderArt.Neu) Then ID_Vertrag = Guid.NewGuid()

        If ID_Vertrag = Guid.Empty Then
            ' The error is reported, no documents are shown and FDoc is not set.
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
        Else
            ' A new documents form is created on every entry and embedded as a child. TopLevel
            ' must be False before a Form can be added to a control's collection, and Me.Activate
            ' returns focus to this dialog.
            FDoc = New Form_Dokumente(ID_Vertrag)
            Foform = FDoc
            With Foform
                .TopLevel = False
                .FormBorderStyle = FormBorderStyle.None
                .Dock = DockStyle.Fill
                TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
            End With
            Me.Activate()
        End If
    End Sub
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        ' Exceptions are swallowed, for example when FDoc is Nothing because Enter reported an
        ' empty ID.
        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        Dim FoForm As Form

        ' Built only once. If construction throws, FInfo stays Nothing and the next entry tries
        ' again; an error after the assignment leaves the form kept.
        If FInfo Is Nothing Then
            Try
                ' AufrufNr is passed to Class_InternetInfo.Get_wwwAdresse to obtain the address
                ' the embedded form opens.
                AufrufNr = 23
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(CInt(AufrufNr)))
                FoForm = FInfo
                With FoForm
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()

                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Opens the page versicherung.htm from the help source at HilfePfad.
    ''' </summary>
    Private Sub But_Hilfe_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles But_Hilfe.Click
        '..................................................................................
        'Online_Hilfe
        Help.ShowHelp(Me, HilfePfad, "versicherung.htm")
    End Sub

    Private Sub Form_GRV_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub But_Report_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click

    End Sub

    Private Sub comiVertragseigner_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVertragseigner.SelectedIndexChanged

    End Sub

End Class
