' Provides the modal dialog for creating, editing, viewing or deleting one asset record. AufrufNeu
' and Aufruf set the mode (AenderArt) and the caller (Absender), prepare input limits and fill the
' combo lists, then block in ShowDialog. On load, the record's fields are put into each control's
' Tag, and oForm.TagToSTE copies them into the controls. On save, STEtoTag copies them back,
' Validierung checks them, and the data go through DatenFromFormToObj to Projektdaten_Speichern.
' Ende stores the mode in Result and hides the form, which ends ShowDialog so the caller can read
' it.
Imports DevExpress.XtraReports.UI
Imports System.IO
Imports vermoegensbilanz.M_Prog

Partial Public Class Form_Vermoegenswerte
    Inherits System.Windows.Forms.Form

#Region "Felder"
    ''' <summary>
    ''' Holds the loaded record (oVermVerb) and does the loading and saving. Ende sets it to
    ''' Nothing, so nothing may use it after Ende.
    ''' </summary>
    Private oVW As New class_Vermoegenswert
    ''' <summary>
    ''' Helper bound to this form, used to start the form, sync Tags and controls, and lock controls
    ''' in delete and view modes.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)

    Private JN_VerknAnzeige As Boolean = False
    Private FormNr As Long = 5
    ''' <summary>
    ''' Cleared just before ShowDialog in both entry points, marking the end of setup.
    ''' </summary>
    Private start As Boolean = True
    ''' <summary>
    ''' True only while ListenLaden fills the combos, so comiVerwendung_SelectedIndexChanged ignores
    ''' the index changes caused by filling.
    ''' </summary>
    Private bListenLaden As Boolean = False
    ''' <summary>
    ''' Stored image file name (relative to DokumentenPfad) as read from Res1; after a save it takes
    ''' the value of neuesBild, the current image.
    ''' </summary>
    Private altesBild As String = ""
    Private neuesBild As String = ""
    Private BildPfadDateiUrsprung As String = ""
    Private oEAVerkn As New Class_EinAus
    ''' <summary>
    ''' Created on the first save only and reused after that.
    ''' </summary>
    Private ToolTSpeichern As ToolTip

#End Region

#Region "Öffentliche Eigenschaften"
#End Region

#Region "Konstrukor"
    Public Sub New()
        MyBase.New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        oForm.FormStarten()
        ' Colours the heading label with a vertical gradient (angle 90).
        SetGradientToLabel(Me.lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
        oForm.ForSmallScreens(True)
        ' Fügen Sie alle Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.
    End Sub
#End Region

#Region "Steuerung"

    '*************************************
    ' Hinzufügen einer neuen Anlage
    '*************************************

    Friend Sub AufrufNeu(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String)


        ' New-record path: no record is read, the Art combo is preset with the kind passed in, and
        ' the owner's share starts at 100 percent in comma-decimal format.
        Me.Text = " Neuanlage Vermögensgegenstand"
        Me.lbl_Uebs.Text = ""
        AenderArt = M_Prog.eAenderArt.Neu
        Me.Absender = Absender_
        Me.StartValidierung()
        Me.ListenLaden()
        ' the kind chosen in Form_Wahl
        Me.comiArt1.Text = Art

        ' Both branches below choose page 1, so the dialog always opens on TabControl index 0.
        Dim tabseite As Byte ' Diese Seite wird angezeigt, wenn das Formular geöffnet wird.
        Vertragseigner_Voreinstellung(Me.comiEigentuemer)
        Me.txtpAnteil1.Text = "100,000"

        If Me.Absender = M_Prog.eAbsender.Vertrag Then
            tabseite = 1
        Else
            tabseite = 1
        End If
        ' Hidden because nothing exists yet that could be deleted.
        Me.but_loeschen.Visible = False
        Me.but_LoeschenBild.Visible = False

        Me.TabControl1.SelectedIndex = tabseite - 1
        Me.start = False
        ' Blocks until Ende or the Shown handler hides the form.
        Me.ShowDialog()

    End Sub

#End Region

#Region "Laden allgemein"

    '*************************************
    ' Laden
    '*************************************
    Friend Sub Aufruf(ByVal ID_ As Guid, _
                        ByVal ID_Vertrag_ As System.Guid, _
                        ByVal AenderArt_ As String, _
                        ByVal dialogseite As Byte, _
                        ByVal Absender_ As M_Prog.eAbsender)

        ' AenderArt_ arrives as a string and is converted with CByte, so it must be a number from
        ' 0 to 255 or the call throws.
        Me.ID_VermVerb = ID_
        Me.AenderArt = CByte(AenderArt_)
        Me.Absender = Absender_

        ' The dissolve mode is not supported for assets; the user's answer turns it into a delete
        ' (OK) or a cancel (Cancel), and the Shown handler then hides the form at once.
        If Me.AenderArt = M_Prog.eAenderArt.aufloesen Then
            Dim antwort As DialogResult
            antwort = MessageBox.Show("Vermögenswerte können nicht aufgelöst, sondern nur komplett gelöscht werden." + vbNewLine + _
                     "Weiter?", "Auflösen - Löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

            If antwort = Windows.Forms.DialogResult.Cancel Then
                AenderArt = M_Prog.eAenderArt.Abbruch
            Else
                AenderArt = M_Prog.eAenderArt.Loeschen
            End If
        End If
        Me.StartValidierung()
        Me.ListenLaden()
        Me.Daten_Lesen()

        ' Usage value 3 is the case with extra purpose details; the combo is narrowed from 240 to
        ' 190 to make room for the details button, the same rule as in
        ' comiVerwendung_SelectedIndexChanged.
        If oVW.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If

        'aenderart
        If Me.AenderArt = M_Prog.eAenderArt.Aendern Then
            Me.Text = " Vermögensgegenstand | ändern"
        End If
        If Me.AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.Text = " Vermögensgegenstand | anzeigen"
        End If
        If Me.AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Me.Text = " Vermögensgegenstand | anzeigen"
        End If

        If Me.AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.Text = " Vermögensgegenstand | LÖSCHEN"
        End If

        ' In delete mode the controls are locked and save is hidden; OK stays visible, so
        ' confirming runs Ende, which skips validation when deleting.
        If Me.AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.but_loeschen.Visible = False
            Me.lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            Me.but_speichern.Visible = False

        End If
        If Me.AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.but_loeschen.Visible = False
            Me.but_ok.Visible = False
            oForm.ControlsSperren(True)

        End If

        Me.Bilderbuttons_aktivieren()

        ' dialogseite is 1-based: page 1 selects tab index 0.
        Me.TabControl1.SelectedIndex = dialogseite - 1
        ' Must follow Daten_Lesen, because the heading copies txt_Bezeichnung after TagToSTE has
        ' filled it.
        Me.UeberschriftSetzen()

        If oVW.oVermVerb.JN_Kreditsicherheit = True Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If

        Me.start = False
        Me.Inhaber_anzeigen()
        Me.ShowDialog()
    End Sub

    Private Sub Form_Vermoegenswerte_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' A cancelled dissolve ends ShowDialog right after the form appears.
        If AenderArt = M_Prog.eAenderArt.Abbruch Then Me.Hide()

        If M_Prog.InformationsseitenAnzeigen = False Then
            'Reiter entfernen, wenn es eine Tabpage ist
            '(Hide() funktioniert nicht, da sein Layout nicht dargestellt wird)
            Me.TabControl1.TabPages.Remove(Me.TabPageInformationen)
        End If
    End Sub

    Private Sub StartValidierung()
        ' The limit of 50 matches the 1–50 and 0–50 length checks in Validierung.
        Me.txt_Adresse.MaxLength = 50
        Me.txt_Bezeichnung.MaxLength = 50
        Me.dtp_WertDatum.ShowCheckBox = False
    End Sub

    Private Sub Daten_Lesen()
        ' Loads the record into oVW.oVermVerb; the fields then go into the Tags, and TagToSTE
        ' moves them into the visible controls.
        oVW.Projektdaten_Laden(Me.AenderArt, System.Guid.Empty, Me.ID_VermVerb)

        Try
            'Textfelder
            With oVW.oVermVerb
                Me.comiEigentuemer.Tag = .Eigentuemer
                Me.txt_Bezeichnung.Tag = .Bezeichnung
                Me.comiArt1.Tag = .Art1
                Me.txt_Adresse.Tag = .Art2
                Me.dtp_Anschaffungsdatum.Tag = .Startdatum
                Me.txtwStartwert.Tag = .Startwert
                Me.dtp_WertDatum.Tag = .Wertdatum
                Me.txtwWertaktuell.Tag = .WertAktuell
                Me.txtpAnteil1.Tag = .Anteil1
                Me.txtpAnteil2.Tag = .Anteil2
                Me.ComiSicherheit.Tag = .Sicherheit
                Me.ComiLiquiditaet.Tag = .Liquiditaet
                Me.comiVerwendung.Tag = .Verwendung
                ' Double.MinValue and Date.MinValue count as "not set". For example, text "Auto",
                ' amount 5000 and no date give "Auto | " followed by 5000 formatted for the
                ' current culture, with no date part.
                Me.lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " + FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Date.MinValue, " | " + .Verw_ZielDatum.ToShortDateString, "")
                Me.txtsMemo.Tag = .Memo

                altesBild = .Res1 'BildPfadDatei
                neuesBild = altesBild 'BildPfadDatei_Bild
                If altesBild <> "" Then
                    ' If the image cannot be loaded, the error is ignored, so the form still opens
                    ' with an empty picture box.
                    Try
                        Me.PictureBox1.Load(Class_Dokumente.Dokument_aufrufen(Path.Combine(DokumentenPfad, altesBild), True))
                    Catch ex As Exception

                    End Try

                End If
            End With

            oForm.TagToSTE()

        Catch ex As Exception
            ' Any other error is reported, and the form opens with whatever fields were set before
            ' it.
            Class_Fehler.Fehler(ex, "Form Vermögenswerte, DatenEinlesen")
        End Try
    End Sub

    Private Sub ListenLaden()
        Me.bListenLaden = True
        ComboFuellen_Personen(Me.comiEigentuemer, False, False)
        ComboFuellen_Listen(Me.comiArt1, "vermoegensgegenstaende", False)
        ComboFuellen_Listen(Me.ComiSicherheit, "Sicherheit", True)
        ComboFuellen_Listen(Me.ComiLiquiditaet, "Liquiditaet", True)
        ComboFuellen_Listen(Me.comiVerwendung, "Anlagezweck", True)
        'gesetzte value= -1 anders als in anderen comboboxen, wenn nichts vorhanden, wird beim laden 
        'die erste zeile gesetzt, also die Leerzeile ,Wert -1
        Me.bListenLaden = False
    End Sub


    Private Sub UeberschriftSetzen()
        ' The leading space keeps the text off the label's edge.
        Me.lbl_Uebs.Text = " " + Me.txt_Bezeichnung.Text
    End Sub

#End Region

#Region "Form Vermögenswerte"
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
              Handles comiVerwendung.SelectedIndexChanged
        ' Skips the change events raised while ListenLaden fills the combo.
        If bListenLaden = True Then Exit Sub

        Select Case Me.comiVerwendung.SelectedValue
            Case 3
                lbl_VerwendungText.Visible = True

                but_VwzDetails.Visible = True
                comiVerwendung.Width = 190
            Case Else
                lbl_VerwendungText.Visible = False
                but_VwzDetails.Visible = False
                comiVerwendung.Width = 240
        End Select

    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click

        ' This local oForm is the details dialog and hides the field of the same name inside this
        ' method.
        Dim oForm As New Form_VerwZweckDetails
        Dim wert As Double = 0
        ' The current purpose text, target amount, target date and memo are passed in; the edited
        ' values are written straight into oVermVerb, not into control Tags.
        oForm.Aufruf(oVW.oVermVerb.Bezeichnung, oVW.oVermVerb.WertAktuell, "", wert, oVW.oVermVerb.VerwendungText, oVW.oVermVerb.Verw_ZielBetrag, oVW.oVermVerb.Verw_ZielDatum, oVW.oVermVerb.Memo)

        With oVW.oVermVerb
            .VerwendungText = oForm.Verwendung
            .Verw_ZielDatum = oForm.ZielDatum
            .Verw_ZielBetrag = oForm.ZielBetrag
            .Memo = oForm.Memo

            ' Rebuilt in the same format as the Tag in Daten_Lesen.
            Me.lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " + FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Date.MinValue, " | " + .Verw_ZielDatum.ToShortDateString, "")
        End With
        ' Disposed only after its values have been read.
        oForm.Dispose()

    End Sub

#End Region

#Region "Buttonklicks"

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Ende()
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        Dim antwort As DialogResult
        ' Button2 makes No the default, so pressing Enter does not delete.
        antwort = MessageBox.Show("Diesen Vermögensgegenstand unwiderrufbar löschen?", "Löschen", _
                                  MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

        If antwort = Windows.Forms.DialogResult.No Then Exit Sub
        AenderArt = M_Prog.eAenderArt.Loeschen
        Ende()
    End Sub

    Private Sub Ende()
        Dim Rendite As Double


        ' STEtoTag must run before Validierung, because the checks read values from the Tags (for
        ' example comiArt1.Tag and the share Tags).
        If Me.AenderArt <> M_Prog.eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Not (Me.Validierung()) Then Exit Sub
        End If


        Me.Bild_Speichern()
        Me.DatenFromFormToObj()
        ' Saves new, changed or deleted data according to AenderArt.
        oVW.Projektdaten_Speichern(AenderArt)

        If Me.AenderArt <> M_Prog.eAenderArt.Loeschen Then Rendite = oVW.ErmittleRendite(oVW.oVermVerb.ID)

        If Me.AenderArt = M_Prog.eAenderArt.Loeschen Then
            ' Runs only after the delete has been saved.
            oVW.LoseVerbindungenLoeschen()
        End If
        ' Result tells the caller what happened; Hide, not Close, ends ShowDialog and keeps the
        ' form readable.
        Result = Me.AenderArt
        oVW = Nothing
        Me.Hide()
    End Sub

    Private Sub but_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_speichern.Click
        ' Save keeps the dialog open, unlike OK, so it is refused in delete mode.
        If Me.AenderArt = M_Prog.eAenderArt.Loeschen Then
            MessageBox.Show("Eine Löschung kann nicht gespeichert werden", "Speichern", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        oForm.STEtoTag()
        If Not (Me.Validierung()) Then Exit Sub

        Me.Bild_Speichern()
        Me.DatenFromFormToObj()

        oVW.Projektdaten_Speichern(AenderArt)

        ' After a first save the new ID is kept and the mode becomes Aendern, so further saves
        ' update this record instead of creating another.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ID_VermVerb = oVW.oVermVerb.ID
        End If
        AenderArt = M_Prog.eAenderArt.Aendern
        Me.Text = " Vermögensgegenstand ändern"


        ' The saved image becomes the baseline that the next Bild_Speichern compares against.
        Me.altesBild = Me.neuesBild
        If ToolTSpeichern Is Nothing Then ToolTSpeichern = New ToolTip(Me.components)
        With ToolTSpeichern
            .ToolTipTitle = "gespeichert"
            .ToolTipIcon = ToolTipIcon.Info
            ' Shown for 1300 ms, offset -20/-50 from the button.
            .Show("Vermögensgegenstand wurde gespeichert", but_speichern, -20, -50, 1300) 'Gilt relativ zum Button
        End With
    End Sub

#End Region

#Region "Validierung"

    ''' <summary>
    ''' Returns False at the first failed check (Exit Function leaves the default False); each
    ''' Pruefe_* call returns an empty string when its check passes.
    ''' </summary>
    Private Function Validierung() As Boolean
        Dim ValOK As Boolean = False
        Dim val1 As New Validierung1
        val1.TabCon = Me.TabControl1
        val1.TabPageNr = 0


        If val1.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then Exit Function
        If val1.Pruefe_comi(comiArt1, True) <> "" Then Exit Function

        ' This one Art code, read from the Tag, is no longer accepted for saving.
        If Me.comiArt1.Tag = 203010000 Then
            Me.TabControl1.SelectedIndex = 0
            Class_Fehler.Validierungsfehler(comiArt1, 1, "Art", "Bitte wählen Sie eine andere Art, diese Auswahl entfällt künftig")
            Exit Function
        End If

        If val1.Pruefe_Text(txt_Adresse, False, 0, 50) <> "" Then Exit Function

        If val1.Pruefe_DoubleZahl(txtpAnteil1, True, 2, 0.01, 100) <> "" Then Exit Function
        ' Only owner index 2 allows a second share. The other listed indexes force share 2 to 0,
        ' and an index outside the list skips the share-2 checks entirely.
        Select Case Me.comiEigentuemer.SelectedIndex
            Case 0, 1, 3, 4, 5, 6, 7
                txtpAnteil2.Text = "0,000"
                txtpAnteil2.Tag = 0
                If val1.Pruefe_DoubleZahl(txtpAnteil2, True, 1, 0, 0) <> "" Then Exit Function
            Case 2
                txtpAnteil2.Visible = True
                If val1.Pruefe_DoubleZahl(txtpAnteil2, True, 2, 0.01, 99.99) <> "" Then Exit Function
                ' For example, 60 + 50 = 110 fails, while 60 + 40 = 100 passes.
                If Me.txtpAnteil2.Tag + Me.txtpAnteil1.Tag > 100 Then
                    Me.TabControl1.SelectedIndex = 0
                    Class_Fehler.Validierungsfehler(txtpAnteil2, 1, "Eigentumsanteile", "Summe der Anteile ergibt über 100%")
                    Exit Function
                End If
        End Select

        If val1.Pruefe_Betrag(txtwStartwert, True, 1, 0, 0) <> "" Then Exit Function
        If val1.Pruefe_Betrag(txtwWertaktuell, True, 1, 0, 0) <> "" Then Exit Function
        If val1.Pruefe_comi(ComiLiquiditaet, False) <> "" Then Exit Function
        If val1.Pruefe_comi(ComiSicherheit, False) <> "" Then Exit Function
        If val1.Pruefe_comi(comiVerwendung, False) <> "" Then Exit Function

        ' Usage 3 needs a purpose text, which can only be entered through the details dialog.
        If Me.comiVerwendung.SelectedValue = 3 Then
            If Me.oVW.oVermVerb.VerwendungText = "" Then
                Me.TabControl1.SelectedIndex = 0
                Class_Fehler.Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                Exit Function
            End If
        End If

        ValOK = True

        Return ValOK

    End Function


#End Region


End Class
