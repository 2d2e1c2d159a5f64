' Code-behind for the property dialog (new record, edit, view or delete), including the optional
' ground-lease contract page. The constructor prepares state, and then AufrufNeu or Aufruf sets
' the mode and the caller. Both entry points then run the same sequence: StartValidierung,
' ListenLaden, Daten_Lesen and Erbbaurecht_RegisterSichtbarmachen, before ShowDialog. Daten_Lesen
' stores the loaded values in each control's Tag and hands them on with one oForm.TagToSTE call.
' Start stays True during setup and is cleared just before the dialog is shown.
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class Form_Immobilie
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"
#End Region
    Sub New()
        MyBase.New()

        ' Starts as Abbruch, so a dialog closed without any action reports a cancel.
        Result = eAenderArt.Abbruch
        FormNr = 4
        ' Class_Fenster is created with Me before InitializeComponent. Its FormStarten and
        ' ForSmallScreens calls come after it, because the controls exist only once
        ' InitializeComponent has run.
        oForm = New Class_Fenster(Me)

        oImmo = New Class_Immobilie
        JN_VerknAnzeige = False
        Start = True
        altesBild = ""
        neuesBild = ""
        BildPfadDateiUrsprung = ""
        bListenLaden = False

        oEAVerkn = New Class_EinAus
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        oForm.FormStarten()
        SetGradientToLabel(lbl_Uebs, Color.FromArgb(&HFFFAF9F5), Color.FromArgb(&HFFC0C0A8), 90)

        but_LoeschenBild.Visible = False

        oForm.ForSmallScreens(True)
    End Sub

#Region "Aufruf"
    ''' <summary>
    ''' Entry point for a new property. Art chooses whether the ground-lease page is shown, and the
    ''' fields are given defaults after Daten_Lesen has returned early for Neu mode.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String)

        AenderArt = eAenderArt.Neu
        Absender = Absender_

        Text = " Neuanlage Immobilie "

        lbl_Uebs.Text = ""

        StartValidierung()

        ListenLaden()

        Service.Vertragseigner_Voreinstellung(comiEigentuemer)

        Daten_Lesen()

        ' The comparison is exact and case-sensitive, so any other text for Art gives a property
        ' without a ground lease.
        If Art = "mit Erbbaurecht" Then
            Erbbaurecht = True
        Else
            Erbbaurecht = False
        End If
        Erbbaurecht_RegisterSichtbarmachen()

        comiIntervallAllMon.Text = "monatlich"
        lblwMonBetrag.Text = "0,00"
        ' The due date defaults to 30 December of the current year.
        DTP_Faellig.Value = DateSerial(Today.Year, 12, 30)
        ' The default share is a full 100 percent, written in comma-decimal text form.
        txtpAnteil1.Text = "100,000"
        Dim dialogseite As Byte
        If AenderArt = eAenderArt.Neu Then
            If Absender = eAbsender.Vertrag Then
                dialogseite = 1
            Else
                dialogseite = 1
            End If

        End If

        ' The tab index is zero-based, so dialog page 1 selects the first tab.
        TabControl1.SelectedIndex = dialogseite - 1

        but_loeschen.Visible = False
        but_LoeschenBild.Visible = False

        ' The default liquidity value goes into the Tag, and TagToSTE_Com then moves it into the
        ' combo. This happens after ListenLaden, so the combo already holds its items.
        ComiLiquiditaet.Tag = 6
        Class_Fenster.TagToSTE_Com(ComiLiquiditaet)
        Start = False
        ShowDialog()

    End Sub
    ''' <summary>
    ''' Entry point for an existing record. AenderArt_ arrives as text and is converted with CByte,
    ''' so it must hold a numeric mode value. DialogSeite is one-based.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal ID_Vertrag_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, Optional ByVal Absender_ As eAbsender = eAbsender.kA)
        ID_Vertrag = ID_Vertrag_

        Dim answer As New System.Windows.Forms.DialogResult
        Dim iD_Bilanz As New Guid

        ' When the caller is an expense or a contract, ID_ is not the asset ID. The asset ID is
        ' then read from the Vertrag row that ID_Vertrag identifies. For the two asset callers,
        ' ID_ is used directly. For any other caller, ID_VermVerb keeps its earlier value.
        If Absender_ = eAbsender.Ausgabe Or Absender_ = eAbsender.Vertrag Then

            iD_Bilanz = ID_

            ID_VermVerb = CType(Class_DBCmd.DB_Scalar("SELECT ID__VermVerb" & _
                                    " FROM Vertrag" & _
                                    " WHERE ID = {Guid {" & ID_Vertrag.ToString & "}}", _
                                    oDB.Conn), Guid)
        End If

        If Absender_ = eAbsender.VermoegenswertOhneVertrag Or Absender_ = eAbsender.Vermoegen Then
            ID_VermVerb = ID_
        End If

        AenderArt = CByte(AenderArt_)
        Absender = Absender_
        ' A dissolve request is turned into a delete if the user clicks OK, or into Abbruch if
        ' they click Cancel. With Abbruch, the Shown handler hides the form right after ShowDialog
        ' opens it.
        If AenderArt = eAenderArt.aufloesen Then
            answer = MessageBox.Show("Immobilien können nicht aufgelöst, sondern nur komplett gelöscht werden." & ControlChars.CrLf & "Weiter?", _
                                   "Auflösen - Löschen", System.Windows.Forms.MessageBoxButtons.OKCancel, _
                                   System.Windows.Forms.MessageBoxIcon.Information)
            If answer = System.Windows.Forms.DialogResult.Cancel Then
                AenderArt = eAenderArt.Abbruch
            Else
                AenderArt = eAenderArt.Loeschen
            End If

        End If
        StartValidierung()

        ListenLaden()

        Daten_Lesen()
        ' When Verwendung is 3, the combo is made narrower to make room for the details button.
        ' For every other value the button is hidden and the combo is wider.
        If oImmo.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 200
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 250
            but_VwzDetails.Visible = False
        End If

        Erbbaurecht_RegisterSichtbarmachen()

        ' A ground-lease record with no contract ID is reported through Class_Fehler, and setup
        ' then goes on.
        If Erbbaurecht Then
            If ID_Vertrag.ToString = Guid.Empty.ToString Then
                Class_Fehler.Fehler("ID_Vertrag nicht vorhanden")
            End If
        End If


        If AenderArt = eAenderArt.Aendern Then
            Text = Text & " ändern"
        End If
        If AenderArt = eAenderArt.Anzeigen Then
            Text = Text & " anzeigen"
        End If
        If AenderArt = eAenderArt.AnzeigenAendern Then
            Text = Text & " anzeigen"
        End If
        If AenderArt = eAenderArt.Loeschen Then
            Text = Text & " LÖSCHEN"
        End If
        ' Delete mode shows the confirmation label, locks the controls and hides both save and
        ' partner selection. The delete itself is then left to the remaining buttons.
        If AenderArt = eAenderArt.Loeschen Then
            but_loeschen.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
            but_speichern.Visible = False
        End If

        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
        End If

        ' Contract callers always start on dialog page 2, which is tab index 1. When the
        ' ground-lease page is present, it sits at that index.
        If Absender_ = eAbsender.Vertrag Then
            DialogSeite = 2
        End If
        TabControl1.SelectedIndex = DialogSeite - 1

        UeberschriftSetzen()
        Bilderbuttons_aktivieren()
        Start = False

        Inhaber_anzeigen()
        ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' The information tab is removed on every display unless InformationsseitenAnzeigen is set. A
    ''' dialog in Abbruch mode is hidden at once, which ends its modal ShowDialog call.
    ''' </summary>
    Private Sub Form_Immobilie_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If Not InformationsseitenAnzeigen Then
            TabControl1.TabPages.Remove(TabPageInformationen)
        End If
        If AenderArt = eAenderArt.Abbruch Then
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Sets the input length limits and the date ranges for the fields. The date text boxes allow
    ''' 11 characters.
    ''' </summary>
    Private Sub StartValidierung()

        txt_Vertragsnummer.MaxLength = 50
        txtdVertragsbeginn.MaxLength = 11
        txtdVerlaengerungsdatum.MaxLength = 11
        txtdVertragsende.MaxLength = 11
        txt_Memo.MaxLength = 50000
        comiNutzung.MaxLength = 20
        txt_Adresse.MaxLength = 50
        txtiJahreZinsAnpassung.MaxLength = 2
        txtpProzentErhoehung.MaxLength = 6

        txt_Bezeichnung.MaxLength = 50


        comiIntervallAllMon.MaxLength = 50

        DTP_Faellig.MinDate = #12/30/1899#
        DTP_Faellig.MaxDate = #1/1/2900#
        DTP_Faellig.ShowCheckBox = False

        comiZahlungsart.MaxLength = 20
        dtp_WertDatum.ShowCheckBox = False

    End Sub

#Region "Lesen & Speichern / ID  /   Form_Laden"
    ''' <summary>
    ''' Loads the project data for ID_VermVerb and stores each value in its control's Tag. The
    ''' single oForm.TagToSTE call at the end moves them into the controls. Neu mode stops after
    ''' clearing the account Tag.
    ''' </summary>
    Private Sub Daten_Lesen()

        oImmo.Projektdaten_Laden(AenderArt, Guid.Empty, ID_VermVerb)

        If AenderArt = eAenderArt.Neu Then
            ComiKontoNr.Tag = Guid.Empty
        End If
        If AenderArt = eAenderArt.Neu Then
            Exit Sub
        End If
        Dim oVV As cVermVerb
        Dim oDI As cDetailImmobilie
        Dim eX1, eX2 As Exception
        Try

            oVV = oImmo.oVermVerb
            ' An Art code that starts with "20202" marks a ground-lease record, and this replaces
            ' any earlier Erbbaurecht value.
            If CStr(oVV.Art).StartsWith("20202") Then
                Erbbaurecht = True
            Else
                Erbbaurecht = False
            End If

            txt_Bezeichnung.Tag = oVV.Bezeichnung

            ComiSicherheit.Tag = oVV.Sicherheit
            ComiLiquiditaet.Tag = oVV.Liquiditaet

            ' Characters 6–7 and 8–9 of the Art code become the usage and type tags. For example,
            ' "XXXXX0412" gives 4 and 12. A non-numeric part raises an error, which the outer
            ' Catch reports.
            comiNutzung.Tag = Convert.ToByte(Mid(oVV.Art, 6, 2))
            comiArt1.Tag = Convert.ToByte(Mid(oVV.Art, 8, 2))
            comiEigentuemer.Tag = oVV.Eigentuemer

            dtp_Anschaffungsdatum.Tag = oVV.Startdatum
            txtwStartwert.Tag = oVV.Startwert

            comiVerwendung.Tag = oVV.Verwendung

            ' The target amount is appended only when it is above Double.MinValue, and the target
            ' date only when it is after the default date. For example, text "A" with an amount of
            ' 500 gives "A | 500,00" in the current number format.
            lbl_VerwendungText.Tag = oVV.VerwendungText + IIf(oVV.Verw_ZielBetrag > System.Double.MinValue, " | " & FormatNumber(oVV.Verw_ZielBetrag), "") + _
                    IIf(oVV.Verw_ZielDatum > Nothing, " | " & oVV.Verw_ZielDatum.ToShortDateString, "")

            dtp_WertDatum.Tag = oVV.Wertdatum
            txtwWertaktuell.Tag = oVV.WertAktuell
            txtpAnteil1.Tag = oVV.Anteil1
            txtpAnteil2.Tag = oVV.Anteil2

            txtsMemo.Tag = oVV.Memo

            oVV = Nothing


            '-- DetailImmo 

            oDI = oImmo.oDetailImmo

            txt_Adresse.Tag = oDI.Adresse

            If Erbbaurecht Then
                txtiJahreZinsAnpassung.Tag = oDI.JahreZinsAnpassung
                txtpProzentErhoehung.Tag = oDI.ProzentErhoehung

            End If
            altesBild = oDI.Bilddatei
            neuesBild = altesBild

            ' A missing or unreadable image file is ignored by the inner Catch, so the PictureBox
            ' stays empty and loading goes on.
            If Not altesBild = "" Then
                Try

                    PictureBox1.Load(Class_Dokumente.Dokument_aufrufen(Path.Combine(DokumentenPfad, altesBild), True))

                Catch eX1
                End Try
            End If

            Txt_GBDaten.Tag = oDI.GBDaten

            oDI = Nothing


            If Not Erbbaurecht Then
                ComiKontoNr.Tag = Guid.Empty
            End If

            If Erbbaurecht Then

                Dim oV As cVertrag
                oV = oImmo.oVertrag
                ' ID_Vertrag is replaced by the ID of the contract that was actually loaded.
                ID_Vertrag = oV.ID
                txt_Vertragsnummer.Tag = oV.Vertragsnummer
                txtdVertragsbeginn.Tag = oV.Vertragsbeginn
                txtdVertragsende.Tag = oV.Vertragsende
                txt_Memo.Tag = oV.Memo
                oV = Nothing

                lbl_Erbbauberechtigter.Text = comiEigentuemer.Text

                Dim oVPa As cVertragspartner
                oVPa = oImmo.oVP
                ' The partner name is cut to 30 characters, the same limit used when a partner is
                ' chosen in but_WahlNeu_Click.
                lbl_Vertragspartner.Tag = Strings.Left(oVPa.Firma1, 30)
                oVPa = Nothing


                Dim oEAV As cEinAus
                oEAV = oImmo.oEinAus


                txtwBetrag.Tag = oEAV.Betrag
                comiIntervallAllMon.Tag = oEAV.Intervallallmon
                DTP_Faellig.Tag = oEAV.Faellig
                comiZahlungsart.Tag = oEAV.Zahlungsart
                ComiKontoNr.Tag = oEAV.KontoNr
                txtdVerlaengerungsdatum.Tag = oEAV.Dynstart

                oEAV.jahrBetrag = oEAV.JahrBetrag_setzen
                oEAV = Nothing

            End If

            oForm.TagToSTE()


        Catch eX2
            Class_Fehler.Fehler(eX2, "Form Immobilie, DatenEinlesen")

        End Try

    End Sub

#End Region

#Region "Listen"

    ''' <summary>
    ''' Fills every combo from the lists read once from the database. bListenLaden is True only
    ''' while this runs.
    ''' </summary>
    Private Sub ListenLaden()

        bListenLaden = True

        'Listen
        Dim oL As New cListen
        oL.FuellenAusDB()

        oL.ComboFuellen_Listen(comiArt1, "ImmoArt", True)

        oL.ComboFuellen_Listen(comiNutzung, "ImmoNutzung", True)

        oL.ComboFuellen_Listen(comiIntervallAllMon, "IntervallOW", False)
        Service.ComboFuellen_Personen(comiEigentuemer, False, False)

        oL.ComboFuellen_Listen(comiZahlungsart, "ZahlungsartoKarten", True)

        'Combo Verwendung
        oL.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)

        'Combo Sicherheit
        oL.ComboFuellen_Listen(ComiSicherheit, "Sicherheit", True)

        'Combo Liquiditaet
        oL.ComboFuellen_Listen(ComiLiquiditaet, "Liquiditaet", True)

        oL = Nothing

        Service.ComboFuellen_KontoNr(ComiKontoNr, True)

        bListenLaden = False

    End Sub
#End Region

#Region "Erbbaurecht-Register sichtbar machen"
    ''' <summary>
    ''' The ground-lease page is inserted as the second tab. The Contains check prevents inserting
    ''' it twice, and any exception while inserting or removing is ignored.
    ''' </summary>
    Private Sub Erbbaurecht_RegisterSichtbarmachen()
        'sichtbar machen oder entfernen
        Try


            If Erbbaurecht Then

                If Not Me.TabControl1.Contains(Me.TabPage_Erbbaurecht) Then
                    Me.TabControl1.TabPages.Insert(1, Me.TabPage_Erbbaurecht)
                End If
            Else

                TabControl1.TabPages.Remove(TabPage_Erbbaurecht)
            End If
        Catch exX As Exception
        End Try

    End Sub

    Private Sub lbl_Vertragspartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click
        but_WahlNeu_Click(sender, e)

    End Sub
    ''' <summary>
    ''' The partner list opens with the current partner selected when the label is not blank. It is
    ''' placed 132 pixels left of the label, and the new choice is applied only when it returns OK.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_WahlNeu.Click
        Dim oVPL As New Form_Vertragspartner_Liste
        Dim X, Y As Integer
        If Not Trim(lbl_Vertragspartner.Text) = "" Then oVPL.ID = oImmo.oVP.ID

        oForm.Position(lbl_Vertragspartner, X, Y)
        oVPL.StartPosition = FormStartPosition.Manual
        oVPL.SetDesktopLocation(X - 132, Y)

        oVPL.Create(False, True, True, True, True, False, False)

        If oVPL.Result = eAenderArt.OK Then

            oImmo.oVP.ID = oVPL.ID
            lbl_Vertragspartner.Text = Strings.Left(oVPL.ResultName, 30)

        End If

        oVPL.Dispose()


    End Sub
    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Details.Click
        ' An empty Guid means no partner has been saved yet, so the details dialog is not opened.
        If oImmo.oVP.ID = Guid.Empty Then
            MessageBox.Show("Noch kein Vertragspartner gespeichert", "", System.Windows.Forms.MessageBoxButtons.OK)
        Else
            Dim oVPD As New Form_Vertragspartner_Dialog
            oVPD.Aufruf(oImmo.oVP.ID, eAenderArt.Aendern)

            If oVPD.Result = eAenderArt.Aendern Then
                lbl_Vertragspartner.Text = oVPD.txt_Firma1.Text
            End If

            oVPD.Close()
            oVPD.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Builds the heading from type, name and usage, each with two leading spaces, and keeps at
    ''' most the first 60 characters.
    ''' </summary>
    Private Sub UeberschriftSetzen()
        lbl_Uebs.Text = "  " & comiArt1.Text & _
            "  " & txt_Bezeichnung.Text & _
            "  " & comiNutzung.Text
        lbl_Uebs.Text = Mid(lbl_Uebs.Text, 1, 60)

    End Sub

#End Region

    ''' <summary>
    ''' Recalculates the monthly amount each time the interval combo is validated.
    ''' </summary>
    Private Sub com_intervallallmon_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles comiIntervallAllMon.Validating
        BetragMonatlichRechnen()
    End Sub
End Class
