' Dialog for viewing, creating, changing, dissolving or deleting a building savings contract.
' Callers use AufrufNEU for a new record or Aufruf for a stored one; both set the mode fields,
' fill the combo lists, load oBV through DatenLesen and then show the form modally. DatenLesen
' places each stored value in a control's Tag and hands them to oForm.TagToSTE in one pass.
' Form_Shown starts the dissolve or delete handler when the mode asks for it. The flag
' bListenLaden stops combo change handlers from reacting while lists are being filled.
Partial Public Class Form_Bausparvertrag
    Inherits System.Windows.Forms.Form

    ''' <summary>Kennzeichnet, ob die Listen in Comboboxen gefüllt werden. (Ja => Ereignis "_SelectedIndexChanged(.... nicht ausführen)</summary>
    Private bListenLaden As Boolean = False
    ''' <summary>
    ''' Window helper bound to this form; it is started in the constructor and later used to lock
    ''' controls and move Tag values into them.
    ''' </summary>
    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Holds all contract data; it is filled by Projektdaten_Laden in DatenLesen and then read and
    ''' changed by the handlers below.
    ''' </summary>
    Dim oBV As New class_Bausparvertrag
    Dim formHistErtraege As New Form_Historische_Zinsertraege

    ''' <summary>
    ''' InitializeComponent must run first because every later step touches controls that it
    ''' creates.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm.FormStarten()

        Me.Text = " Bausparvertrag"
        'Farbverläufe für Label
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
        Call StartValidierung()
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' Sets the mode to Neu before DatenLesen, which branches on it to take the newly created ID.
    ''' The owner default is applied after Listenladen, because the combo must be filled before a
    ''' default can be chosen in it.
    ''' </summary>
    Friend Sub AufrufNEU(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String)

        Me.Text = Text & " | Neuanlage"
        Absender = Absender_

        AenderArt = M_Prog.eAenderArt.Neu
        Me.Listenladen()
        Call Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        Call DatenLesen()
        ' Sets the default security choice through the Tag, then copies it into the combo.
        ComiSicherheit.Tag = 2
        Call Class_Fenster.TagToSTE_Com(ComiSicherheit)
        If Absender = M_Prog.eAbsender.Vertrag Then
            TabControl1.SelectedIndex = 1 - 1
        Else
            TabControl1.SelectedIndex = 1 - 1 'bei Absender = "Wertpapierteil" Index 4-1
        End If
        ' A new contract has no stored record yet, so there is nothing to delete or dissolve.
        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' AenderArt_ arrives as a string and goes through CByte, so a non-numeric value throws.
    ''' DialogSeite counts from 1.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_Vertrag_ As System.Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)

        ID_Vertrag = ID_Vertrag_
        AenderArt = CByte(AenderArt_)
        Absender = Absender_

        Me.Listenladen()
        Call DatenLesen()

        ' Verwendung 3 needs the details button, so the combo shrinks from 240 to 190 to make
        ' room. The same widths are used in comiVerwendung_SelectedIndexChanged.
        If oBV.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If
        ' These calculations run after DatenLesen, so they work on the loaded oBV data.
        Me.EAsInDGVanzeigen()
        Me.Mindestguthaben()
        Me.Regelsparrate()
        Me.Darlehensrate()
        Me.AbschlussGebuehr()
        Me.FruehestZuteilung()
        Me.Hist_ertraege_Start()

        If AenderArt = M_Prog.eAenderArt.Aendern Then Me.Text = Text & " | ändern"
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then Me.Text = Text & " | anzeigen"
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then Me.Text = Text & " | anzeigen"

        ' Only Anzeigen hides the buttons and locks the controls; Aendern and AnzeigenAendern
        ' leave the form editable.
        Select Case AenderArt
            Case M_Prog.eAenderArt.Aendern
            Case M_Prog.eAenderArt.Anzeigen
                but_loeschen.Visible = False
                but_ok.Visible = False
                oForm.ControlsSperren(True)
            Case M_Prog.eAenderArt.AnzeigenAendern
        End Select

        ' A dissolved account is read-only. The checkbox is enabled after the lock so that it
        ' stays usable whatever ControlsSperren did to it.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_WahlNeu.Enabled = False
            but_Neu.Enabled = False
            but_aendern.Enabled = False
            but_LoeschenDGVR.Enabled = False
        End If

        ' Turns the 1-based page number into a 0-based tab index, e.g. DialogSeite 2 selects index
        ' 1.
        TabControl1.SelectedIndex = DialogSeite - 1
        Call Ueberschriftsetzen()


        Call Einbezahlt_ermitteln()

        If oBV.oVermVerb.JN_Kreditsicherheit = True Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If

        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs once the modal dialog is visible. The dissolve and delete modes go straight to their
    ''' handlers with Nothing arguments, so those handlers must not use sender or e.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If M_Prog.InformationsseitenAnzeigen = False Then TabControl1.TabPages.Remove(TabPageInformationen)

        If AenderArt = M_Prog.eAenderArt.aufloesen Then
            Call but_KontoAufloesen_Click(Nothing, Nothing)
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Call but_loeschen_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' bListenLaden is True only while the combos are filled, so
    ''' comiVerwendung_SelectedIndexChanged ignores the changes that filling causes.
    ''' </summary>
    Private Sub Listenladen()

        bListenLaden = True
        Call Service.ComboFuellen_Personen(comiVertragseigner, False, False)

        Dim oListen As New cListen
        Call oListen.FuellenAusDB()
        Call oListen.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        Call oListen.ComboFuellen_Listen(ComiSicherheit, "Sicherheit", True)
        oListen = Nothing
        bListenLaden = False

    End Sub

    ''' <summary>
    ''' For Neu, only the new ID is taken over. For existing contracts, values are put into Tags and
    ''' moved into the controls together by TagToSTE. A failure is reported through Class_Fehler,
    ''' and the form still opens.
    ''' </summary>
    Private Sub DatenLesen()

        Dim VerwendungText As String
        Dim IrgendeineID As New System.Guid

        oBV.Projektdaten_Laden(AenderArt, ID_Vertrag, IrgendeineID)

        If AenderArt = M_Prog.eAenderArt.Neu Then
            'ID Vertrag wurde in oBV.Projektdaten_laden() erzeugt und gesetzt
            ID_Vertrag = oBV.ID_Vertrag
        Else
            Try

                'Tab Allgemeine Daten
                With oBV.oVertrag
                    Me.comiVertragseigner.Tag = .Vertragseigner
                    txtsVertragsnummer.Tag = .Vertragsnummer
                    txtdVertragsbeginn.Tag = .Vertragsbeginn
                    txtsMemo.Tag = .Memo
                    chk_KontoAufgeloest.Tag = .geloescht
                    ' The dissolved checkbox is shown only for contracts flagged as deleted.
                    chk_KontoAufgeloest.Visible = .geloescht
                End With

                'Tab Add-On Daten / Bausparen
                With oBV.oVermVerb
                    VerwendungText = .Art.ToString
                    txt_Tarif.Tag = .Art3
                    txtwNominalbetrag.Tag = .Nominalbetrag
                    txtdWertdatum.Tag = .Wertdatum
                    txtwWertAktuell.Tag = .WertAktuell
                    lblpRendite.Tag = .RenditeAktuell
                    comiVerwendung.Tag = .Verwendung
                    ' MinValue means not set. Example: text "Haus" with target amount 50000 and no
                    ' date gives "Haus | " plus the amount formatted under the regional settings;
                    ' a date, if set, is added the same way.
                    lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > System.Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag, , , , ), "") + IIf(.Verw_ZielDatum > System.DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")

                    ComiSicherheit.Tag = .Sicherheit
                End With

                With oBV.oVP
                    ' Long partner names are cut to 30 characters to fit the label; shorter names
                    ' stay whole.
                    lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
                End With

                With oBV.oEinAus
                End With

                'Tabelle BV_Detail mit oBV.oDetail lesen
                With oBV.oDetail
                    txtpMindestguthaben.Tag = .Mindesguthaben
                    txtlMindestsparzeit.Tag = .Mindestsparzeit
                    txtPDarlehensszins.Tag = .PDarlehen
                    txtwDarlrateproTsd.Tag = .DarlRate
                    txtpAbschlussgeb.Tag = .Abschlussgebuehr
                    txtpGuthabenzinssatz.Tag = .PGuthabenzins
                    txtlBewertungszahl.Tag = .Bewertungszahl
                    ' Set directly instead of through the Tag, so TagToSTE does not handle it.
                    chk_zugeteilt.Checked = .zugeteilt

                    txtwRegelsparrate.Tag = .Regelsparrate
                End With

                'oBV ist mit den in DatenLesen mit Daten aus der DB gefüllt!!!
                Call Me.oForm.TagToSTE()

            Catch ex As Exception
                Call Class_Fehler.Fehler(ex, "Form LV, DatenEinlesen")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' MaxLength limits only what the user can type into these fields.
    ''' </summary>
    Private Sub StartValidierung()

        txtsVertragsnummer.MaxLength = 50
        txtsMemo.MaxLength = 50000
        comiVertragseigner.MaxLength = 255

    End Sub

    ''' <summary>
    ''' Handles clicks on both the partner label and the button. A dissolved account keeps its
    ''' partner.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click, but_WahlNeu.Click

        If chk_KontoAufgeloest.Checked Then
            Exit Sub
        End If

        Dim oWahlVP As New Form_Vertragspartner_Liste
        Dim PosX, PosY As Integer

        Call oForm.Position(lbl_Vertragspartner, PosX, PosY)
        oWahlVP.StartPosition = FormStartPosition.Manual
        ' Places the picker 132 pixels to the left of the partner label's position.
        oWahlVP.SetDesktopLocation(PosX - 132, PosY)

        ' Preselects the current partner only when one is set.
        If oBV.oVP.ID.ToString <> System.Guid.Empty.ToString Then oWahlVP.ID = oBV.oVP.ID

        oWahlVP.Create(False, True, True, True, True, False, True)

        ' The partner is changed and reloaded from the database only when the picker returns OK.
        If oWahlVP.Result = M_Prog.eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(oWahlVP.ResultName, 30)
            oBV.oVP.ID = oWahlVP.ID
            oBV.oVP.DatenLesenAusDB()
        End If

        oWahlVP.Dispose()

    End Sub

    ''' <summary>
    ''' The partner dialog needs a stored partner ID, so the handler stops early without one.
    ''' </summary>
    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Details.Click

        If oBV.oVP.ID = System.Guid.Empty Then
            MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim oVPdia As New Form_Vertragspartner_Dialog

        Call oVPdia.Aufruf(oBV.oVP.ID, M_Prog.eAenderArt.Aendern)
        If oVPdia.Result = M_Prog.eAenderArt.Aendern Then
            lbl_Vertragspartner.Text = oVPdia.txt_Firma1.Text
        End If
        oVPdia.Close()
        oVPdia.Dispose()

    End Sub

    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged

        If bListenLaden = True Then Exit Sub

        ' Uses the same rule as Aufruf: value 3 shows the free text and the details button and
        ' narrows the combo; any other value restores width 240.
        Select Case comiVerwendung.SelectedValue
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

    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click

        Dim oDetVerwendungZweck As New Form_VerwZweckDetails
        Dim BeitraegeHeute As Double = oBV.BeitraegeHeute

        oDetVerwendungZweck.Aufruf(oBV.oVermVerb.Bezeichnung, oBV.oVermVerb.WertAktuell, oBV.oVP.Firma1, _
                                   BeitraegeHeute, oBV.oVermVerb.VerwendungText, oBV.oVermVerb.Verw_ZielBetrag, oBV.oVermVerb.Verw_ZielDatum, oBV.oVermVerb.Memo)

        ' All four values are copied back from the dialog whatever way it was closed. The label is
        ' then rebuilt with the same format as in DatenLesen.
        With oBV.oVermVerb
            .VerwendungText = oDetVerwendungZweck.Verwendung
            .Verw_ZielDatum = oDetVerwendungZweck.ZielDatum
            .Verw_ZielBetrag = oDetVerwendungZweck.ZielBetrag
            .Memo = oDetVerwendungZweck.Memo
            Me.lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > System.Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag, , , , ), "") + IIf(.Verw_ZielDatum > System.DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")

        End With

        oDetVerwendungZweck.Dispose()

    End Sub

End Class
