' Runs a modal dialog that creates, shows, edits or deletes one contract partner, with a second
' tab listing that partner's contracts. Aufruf takes the partner ID and mode, then calls
' DatenLesen, which loads the partner into oVP and copies each value into the matching control's
' Tag before oForm.TagToSTE is called. Saving goes the other way: on OK, oForm.STEtoTag is called
' and Validierung runs, then DatenSpeichernInDB copies the Tags into oVP and saves with the
' current mode. Both delete paths re-count the partner's contracts in the database first. The
' dialog only hides itself, so after ShowDialog returns the caller can read Result and, after a
' new record, ID.
Imports System.ComponentModel
Imports System.Diagnostics
Imports VB = Microsoft.VisualBasic

Public Class Form_Vertragspartner_Dialog
    ' Übergabeparameter: 
    Friend Result As eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' Input for existing partners; after a successful save in Neu mode it is replaced by the ID
    ''' that oVP holds.
    ''' </summary>
    Friend ID As Guid           ' ID  - Vertragspartner GUID
    ''' <summary>
    ''' Two Class_Fenster helpers wrap this same form: oFen fills the combo, sets up and locks the
    ''' controls, while oForm handles screen size, Tag transfer and field info.
    ''' </summary>
    Private oFen As New Class_Fenster(Me)
    Private IDVertrag As Guid   ' ID  - Vertrag GUID
    ''' <summary>
    ''' Current mode, which can change while the dialog is open: the change-mode button sets Aendern
    ''' and the delete button sets Loeschen before saving.
    ''' </summary>
    Private AenderArt As eAenderArt
    ''' <summary>
    ''' Set only by Vertragsdaten_einlesen, so it stays 0 in Neu mode; any value above 0 disables
    ''' the delete button.
    ''' </summary>
    Private AnzVertraege As Integer          ' AnzVertraege - Anzahl der zum Vertragspartner gefundenen Verträge
    Private oForm As New Class_Fenster(Me)
    Private oVP As New cVertragspartner
    ''' <summary>
    ''' Set by DatenSpeichernInDB so the OK and delete handlers keep the dialog open after a failed
    ''' save.
    ''' </summary>
    Private SpeicherFehler As Boolean

    Public Sub New()
        InitializeComponent()
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>Aufrufmethode von Form_Vertragspartner_Dialog.</summary>
    ''' <remarks> Übergabeparameter: <para>
    ''' ID_        - Vertragspartner GUID   <para>
    ''' AenderArt_ - Änderungsart (eAenderArt) </para></remarks>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As eAenderArt)
        ID = ID_
        AenderArt = AenderArt_
        ' Length limits are applied before any data is loaded into the controls.
        StartValidierung()
        oFen.ListeInComboLaden(com_Anrede, "Select txt_text From Listen Where txt_Kategorie = 'Anrede' order by byt_Nr", True)
        DatenLesen()
        ' A new partner has no contracts yet, so the contract list is only filled for existing
        ' records.
        If Not AenderArt = eAenderArt.Neu Then Vertragsdaten_einlesen()
        If AenderArt = eAenderArt.Aendern Then Me.Text = " Vertragspartner ändern"
        If AenderArt = eAenderArt.Anzeigen Then Me.Text = " Vertragspartner anzeigen"
        If AenderArt = eAenderArt.Loeschen Then Me.Text = " Vertragspartner  L Ö S C H E N"
        If AenderArt = eAenderArt.Neu Then Me.Text = " Vertragspartner neu anlegen"
        oFen.FormEinrichten()
        ' Relies on DatenLesen having already put the first company name into txt_Firma1.
        If Not AenderArt = eAenderArt.Neu Then lbl_UB2.Text = "Alle Verträge mit " & txt_Firma1.Text
        If AenderArt = eAenderArt.Neu Then
            lbl_UB2.Text = ""
            ' Index 1 is the second tab page, the contract list, which has no content for a new
            ' partner.
            TabControl1.TabPages.Remove(TabControl1.TabPages.Item(1))
            But_Loeschen.Visible = False
            but_Aendermodus.Visible = False
        End If
        If AenderArt = eAenderArt.Loeschen Then
            But_Loeschen.Visible = False
            but_Aendermodus.Visible = False
            lbl_Loeschfrage.Visible = True
            ' In delete mode every field is locked; only OK (confirm) and cancel remain, with
            ' focus placed on cancel.
            oFen.ControlsSperren(True)
            ActiveControl = but_Abbrechen
        End If
        ' Both view modes hide OK and offer the change-mode button, so nothing can be saved until
        ' the user switches to Aendern.
        If AenderArt = eAenderArt.Anzeigen Or AenderArt = eAenderArt.AnzeigenAendern Then
            Me.But_Loeschen.Visible = False
            Me.but_OK.Visible = False
            Me.but_Aendermodus.Visible = True
            oFen.ControlsSperren(True)
        End If
        If AenderArt = eAenderArt.Aendern Then
            but_Aendermodus.Visible = False
            ' A partner that still has contracts cannot be deleted, so the button is disabled
            ' rather than hidden.
            If AnzVertraege > 0 Then But_Loeschen.Enabled = False
        End If
        ' The label shows only when the prof bit is set in Funktion.
        LabelPrifiVersHinweis.Visible = If((Funktion And PrFunc.prof), True, False)
        ' Blocks until one of the handlers calls Hide; Result is read after this returns.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Caps how many characters can be typed; Validierung still checks its own limits separately on
    ''' OK.
    ''' </summary>
    Private Sub StartValidierung()
        com_Anrede.MaxLength = 50
        txt_Firma1.MaxLength = 50
        txt_Firma2.MaxLength = 50
        txt_Zusatz.MaxLength = 50
        txt_Strasse.MaxLength = 50
        txt_PLZ.MaxLength = 5
        txt_Ort.MaxLength = 50
        txt_Land.MaxLength = 50
        txt_Telefon.MaxLength = 50
        txt_Telefon2.MaxLength = 50
        txt_Handy.MaxLength = 50
        txt_Telefax.MaxLength = 50
        txt_eMail.MaxLength = 50
        txt_Url.MaxLength = 50
    End Sub

    Private Sub DatenLesen()
        ' --------------------------------------------------------------------
        ' Zweck   : Daten lesen 
        ' --------------------------------------------------------------------

        If AenderArt = eAenderArt.Neu Then Exit Sub
        ' The loaded values travel through the Tags: DatenSpeichernInDB later reads Tags, not
        ' control text.
        oVP.DatenLesenAusDB(ID)
        Try
            With oVP

                com_Anrede.Tag = .Anrede
                txt_Firma1.Tag = .Firma1
                txt_Firma2.Tag = .Firma2
                txt_Zusatz.Tag = .Zusatz
                txt_Strasse.Tag = .Strasse
                txt_PLZ.Tag = .PLZ
                txt_Ort.Tag = .Ort
                txt_Land.Tag = .Land
                txt_Telefon.Tag = .Telefon
                txt_Telefon2.Tag = .Telefon2
                txt_Handy.Tag = .Handy
                txt_Telefax.Tag = .Telefax
                txt_eMail.Tag = .eMail
                txt_Url.Tag = .URL
                txt_Kurzbezeichnung.Tag = .Kurzbezeichnung
                txt_Memo.Tag = .Memo
                ' The bank code Tag is filled only for a credit institute with a positive code, so
                ' other partners keep whatever Tag the field already had.
                If .jnKI And .BLZ > 0 Then txtlBLZ.Tag = .BLZ
                chk_KI.Tag = .jnKI
                chk_Auslandsbank.Tag = .Auslandsbank
                Chk_Versich.Tag = .jnVersich
            End With
            oForm.TagToSTE()

        Catch ex As System.Exception
            Class_Fehler.Fehler(ex, "Form Vertragspartner_Dialog > DatenLesen")
        End Try
    End Sub

    Private Sub Vertragsdaten_einlesen()
        Dim TB_Verw As New Class_Vertraege
        Dim MyTB_Vertraege As DataTable
        Dim MyO_ListItemVertraege As ListViewItem
        With LiV_Vertraege
            ' Clear removes columns as well as items, so the columns can be re-added without
            ' duplicates.
            LiV_Vertraege.Clear()
            .View = View.Details
            .AllowColumnReorder = True
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Vertragsbezeichnung", 300, HorizontalAlignment.Left)
            .Columns.Add("VertragsNr", 320, HorizontalAlignment.Left)
        End With
        TB_Verw.DT_aus_DB_fuellen_Vertragspartnerversion(ID)
        MyTB_Vertraege = TB_Verw.Get_DT

        ' Die Datenzeilen in das Listview einfügen und formatieren
        AnzVertraege = 0
        ' BeginUpdate and EndUpdate suppress redrawing while the rows are added.
        LiV_Vertraege.BeginUpdate()

        ' Each row becomes one list entry with the contract name in the first column and the
        ' contract number as its sub-item, and the field count goes up by one.
        For Each RowVertraege As DataRow In MyTB_Vertraege.Rows
            ' Datenreihe als solche erzeugen mit den Inhalten der 1. Spalte
            ' in der Datatabelle
            MyO_ListItemVertraege = New ListViewItem(RowVertraege("txt_Vertragsbezeichnung").ToString)
            ' Nun die weiteren Spalten der Reihe anfügen
            MyO_ListItemVertraege.SubItems.Add(RowVertraege("txt_Vertragsnummer").ToString)

            ' Datenreihe in die Listview einfügen
            LiV_Vertraege.Items.Add(MyO_ListItemVertraege)
            AnzVertraege += 1
        Next

        LiV_Vertraege.EndUpdate()
    End Sub

    ''' <summary>
    ''' The bank code fields are only visible while the credit institute box is ticked.
    ''' </summary>
    Private Sub chk_KI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_KI.CheckedChanged
        LabelBLZInfo.Visible = chk_KI.Checked
        LabelBLZ.Visible = chk_KI.Checked
        txtlBLZ.Visible = chk_KI.Checked
    End Sub

    Private Sub But_Aenderungsmodus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendermodus.Click

        ' Switching to Aendern unlocks the fields and shows OK; the delete button follows the same
        ' contract-count rule as in Aufruf.
        AenderArt = eAenderArt.Aendern
        but_Aendermodus.Visible = False
        But_Loeschen.Visible = True
        If AnzVertraege > 0 Then But_Loeschen.Enabled = False
        oFen.ControlsSperren(False)
        but_OK.Visible = True
        Text = " Vertragspartner ändern"
    End Sub

    Private Sub but_eMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_eMail.Click
        Class_InternetInfo.AmDesktopOeffnen("mailto:" & txt_eMail.Text)
    End Sub

    Private Sub but_Url_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Url.Click
        ' An empty or blank address opens nothing.
        If Trim(txt_Url.Text) = "" Then Exit Sub
        Class_InternetInfo.AmDesktopOeffnen(txt_Url.Text)
    End Sub

    Private Sub txt_Url_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_Url.Validating
        Dim httpTeil As String = ""
        If txt_Url.Text.StartsWith("www") Then
            httpTeil = "http://" & txt_Url.Text
        Else
            If txt_Url.Text.StartsWith("http://") Then
                httpTeil = txt_Url.Text
            Else
                If txt_Url.Text.StartsWith("https://") Then
                    httpTeil = txt_Url.Text
                Else
                    If Not Trim(txt_Url.Text) = "" Then httpTeil = "http://www." & txt_Url.Text
                End If
            End If
        End If
        txt_Url.Text = httpTeil
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' --------------------------------------------------------------------
        ' Zweck   : OK-Button gedrückt
        ' --------------------------------------------------------------------
        Dim AnzVertraege As Integer

        ' Delete mode re-checks for contracts; for example a count of 1 gives the singular
        ' message, 3 the plural, and both stop before saving.
        If AenderArt = eAenderArt.Loeschen Then
            AnzVertraege = cVertragspartner.AnzahlVertraegeMitVertragspartner(ID)
            If AnzVertraege > 0 Then
                If AnzVertraege = 1 Then
                    MessageBox.Show("Vertragspartner kann nicht gelöscht werden, da noch " _
                            & AnzVertraege.ToString & " Vertrag besteht.", "Vertragspartner löschen", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Vertragspartner kann nicht gelöscht werden, da noch " _
                            & AnzVertraege.ToString & " Verträge bestehen.", "Vertragspartner löschen", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Exit Sub
            End If
        End If

        ' Only non-delete modes copy the edited text into the Tags and validate; a delete saves
        ' the Tags as they were loaded.
        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag() ' STE auf Form(frmprof) in den Tag schreiben
            If Validierung() = False Then Exit Sub
        End If
        DatenSpeichernInDB()
        If SpeicherFehler Then Exit Sub
        ' After an insert the new ID is taken from oVP so the caller can find the record.
        If AenderArt = eAenderArt.Neu Then ID = oVP.ID
        Me.Result = AenderArt
        ' Hide instead of Close keeps the form object alive for the caller to read Result and ID.
        Me.Hide()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Loeschen.Click
        ' --------------------------------------------------------------------
        ' Zweck   : Button Löschen gedrückt
        ' --------------------------------------------------------------------
        Dim AnzVertraege As Integer
        Dim Antwort As DialogResult
        ' Counted again from the database, because contracts may have been added since the dialog
        ' opened.
        AnzVertraege = cVertragspartner.AnzahlVertraegeMitVertragspartner(ID)
        If AnzVertraege > 0 Then
            MessageBox.Show("Vertragspartner kann nicht gelöscht werden, da noch " _
                    & AnzVertraege.ToString & " Verträge vorhanden sind.", "Vertragspartner löschen", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Antwort = MessageBox.Show("Vertragspartner wirklich löschen?", _
                                    "Löschen", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Warning)
            If Antwort = DialogResult.No Then Exit Sub

            ' The mode switches to Loeschen only after the user confirms, so the save call
            ' performs a delete and Result reports it.
            AenderArt = eAenderArt.Loeschen
            DatenSpeichernInDB()
            If SpeicherFehler Then Exit Sub
            Me.Result = AenderArt
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Each check returns an empty string on success; the first non-empty message exits early, so
    ''' the function then returns its default False.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim Res As Boolean = False
        Dim V1 As New Validierung1

        If Not V1.Pruefe_Text(com_Anrede, False, 0, 10) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Firma1, True, 2, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Firma2, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Zusatz, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Strasse, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_PLZ, False, 4, 10) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Ort, False, 2, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Land, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Telefon, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Telefon2, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Handy, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Telefax, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_eMail, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Url, False, 0, 50) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Memo, False, 0, 0) = "" Then Exit Function
        ' The literal bounds 10000000 and 99999999 cover exactly the eight-digit whole numbers.
        If Not V1.Pruefe_GanzZahl(txtlBLZ, False, 1, 10000000L, 99999999L) = "" Then Exit Function
        If Not V1.Pruefe_Text(txt_Kurzbezeichnung, False, 0, 6) = "" Then Exit Function

        Res = True
        Return Res
    End Function

    Private Sub DatenSpeichernInDB()
        ' --------------------------------------------------------------------
        ' Zweck   : Vertragspartner speichern
        ' --------------------------------------------------------------------
        SpeicherFehler = False
        Try
            With oVP
                ' Values come from the Tags, so for edits oForm.STEtoTag must already have run, as
                ' in but_OK_Click.
                .Anrede = com_Anrede.Tag
                .Firma1 = txt_Firma1.Tag
                .Firma2 = txt_Firma2.Tag
                .Zusatz = txt_Zusatz.Tag
                .Strasse = txt_Strasse.Tag
                .PLZ = txt_PLZ.Tag
                .Ort = txt_Ort.Tag
                .Land = txt_Land.Tag
                .Telefon = txt_Telefon.Tag
                .Telefon2 = txt_Telefon2.Tag
                .Handy = txt_Handy.Tag
                .Telefax = txt_Telefax.Tag
                .eMail = txt_eMail.Tag
                .URL = txt_Url.Tag
                .Kurzbezeichnung = txt_Kurzbezeichnung.Tag
                .Memo = txt_Memo.Tag
                .jnKI = chk_KI.Tag
                ' Without the credit institute flag the bank code is saved as 0, whatever the
                ' field holds.
                If .jnKI Then
                    .BLZ = txtlBLZ.Tag
                Else
                    .BLZ = 0
                End If
                .jnVersich = Chk_Versich.Tag
                .Auslandsbank = chk_Auslandsbank.Tag
            End With

            ' The current mode is passed along, so the same call serves new, change and delete.
            oVP.DatenSpeichernInDB(AenderArt)
        Catch ex As System.Exception
            ' On any exception the error is reported and the flag keeps the dialog open instead of
            ' hiding it.
            SpeicherFehler = True
            Class_Fehler.Fehler(ex, "Form Vertragspartner_Dialog > DatenSpeichernInnDB")
        End Try
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Cancel only hides the dialog; no data is written.
        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    Private Sub But_infoKurzbezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_infoKurzbezeichnung.Click
        oForm.FeldInfo("Info Kurzbezeichnung", "Bitte erfassen Sie bei Firmen eine aussagefähige Kurzbezeichnung." & vbNewLine & vbNewLine & _
                       "Beispiele:" & vbNewLine & "ADAC, GEZ, Spk, ARAG, BMW, etc.,  oder einfach nur die ersten Buchstaben.", txt_Kurzbezeichnung)
    End Sub

    Private Sub but_InfoAuslandsbank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoAuslandsbank.Click
        oForm.FeldInfo("Info Auslandsbank/-institut", "Als Auslandsbank/-Institut gilt eine Bank, " & _
                       "Bausparkasse oder Versicherungsgesellschaft, die keine Abgeltungssteuer an den deutschen Staat abführt." & vbNewLine & vbNewLine & _
                       "Dies sind i.d.R. ausländische Institute/Banken mit Sitz im Ausland.", chk_Auslandsbank)
    End Sub

    Private Sub But_Banken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Banken.Click
        Dim oBankenliste As New Form_Bankenliste
        ' Opens the bank list; only an OK result copies the selected bank into the form.
        oBankenliste.Aufruf(1)
        If oBankenliste.Result = eAenderArt.OK Then
            txtlBLZ.Text = oBankenliste.Bankleitzahl
            txt_Ort.Text = oBankenliste.Ort
            txt_PLZ.Text = oBankenliste.PLZ
            txt_Firma1.Text = oBankenliste.Bezeichnung
            ' Cut to 6 characters, the same maximum Validierung allows for the short name.
            txt_Kurzbezeichnung.Text = VB.Left(oBankenliste.Kurzbezeichnung, 6)
            ' Ticking the box also fires chk_KI_CheckedChanged, which makes the bank code fields
            ' visible.
            chk_KI.Checked = True
            oBankenliste.Close()
        End If
        ' Disposed whether or not a bank was chosen.
        oBankenliste.Dispose()
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the dialog's own topic page in the help file at HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "vpdialog.htm")
    End Sub

    Private Sub Chk_Versich_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Versich.CheckedChanged

    End Sub
End Class
