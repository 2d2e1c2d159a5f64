' Prepares and opens the savings-account dialog, either for a new contract through AufrufNeu or
' for an existing one through Aufruf. Both follow the same order: limit the balance date, fill the
' combo lists, load data through oSp, then set the header and button states before the modal
' ShowDialog call. DatenLesen copies values from the oVertrag, oVermVerb, oVP, oEinAus, oEinAusSR
' and oDetail objects into control Tag properties and then calls oForm.TagToSTE. The handlers read
' AenderArt, ID_Vertrag, bListenLaden and oSp after the dialog opens, and Shown can start
' dissolving or deleting the account right away.
Option Strict Off
Imports ADODB
Imports DevExpress.XtraCharts
Imports DevExpress.Utils

Partial Public Class Form_Sparkonto
    Inherits System.Windows.Forms.Form

#Region "Constructor, globale Deklarationen"
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' oForm is built with this form before FormStarten and ForSmallScreens run, so those calls
        ' act on the designer controls created just above.
        oForm = New Class_Fenster(Me)
        oSp = New Class_Sparkonto
        oForm.FormStarten()
        SetGradientToLabel(Lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)

        oForm.ForSmallScreens(True)
    End Sub

#End Region

#Region "Neu aufrufen"
    ''' <summary>
    ''' ListenLaden must run before Vertragseigner_Voreinstellung so the owner combo already has
    ''' entries to select from. Delete and dissolve are hidden because nothing has been saved yet.
    ''' ShowDialog blocks until the dialog closes.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As eAbsender, ByVal Kategorie As String, ByVal Art As String)
        Me.Text = Me.Text & " | " & "Neuanlage"
        AenderArt = eAenderArt.Neu
        Absender = Absender_
        StartValidierung()
        ListenLaden()
        Vertragseigner_Voreinstellung(comiVertragseigner)
        DatenLesen()
        UeberschriftSetzen()
        TabControl1.SelectedIndex = 0
        Buttons_VP_de_aktivieren()

        but_loeschen.Visible = False
        but_KontoAufloesen.Visible = False
        Me.Start = False
        Me.ShowDialog()
    End Sub

#End Region

#Region "Aufrufen und InitFormTabControl"
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As eAbsender)
        ID_Vertrag = ID_
        ' CType turns the string into eAenderArt through a numeric conversion under Option Strict
        ' Off, so the string must hold the enum's number.
        AenderArt = CType(AenderArt_, eAenderArt)
        Absender = Absender_
        StartValidierung()
        ListenLaden()
        DatenLesen()

        ' Usage value 3 shows the details button and narrows the combo to make room for it, the
        ' same rule comiVerwendung_SelectedIndexChanged applies.
        If oSp.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If

        If AenderArt = eAenderArt.Aendern Then Me.Text = Me.Text & " | " & "ändern"
        If AenderArt = eAenderArt.Anzeigen Then Me.Text = Me.Text & " | " & "anzeigen"
        If AenderArt = eAenderArt.AnzeigenAendern Then Me.Text = Me.Text & " | " & "anzeigen"

        Buttons_VP_de_aktivieren()

        If AenderArt = eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_Ok.Visible = False
            Call oForm.ControlsSperren(True)
            lbl_Vertragspartner.Enabled = False
        End If
        ' This mode locks the form like Anzeigen, then falls back to plain Anzeigen so later
        ' checks of AenderArt treat it as display only.
        If AenderArt = eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_Ok.Visible = False
            Call oForm.ControlsSperren(True)
            lbl_Vertragspartner.Enabled = False
            AenderArt = eAenderArt.Anzeigen
        End If

        ' A dissolved account locks every control, then re-enables the checkbox itself.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            Me.Lbl_Uebs.ForeColor = Color.DarkRed
            Call oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
        End If

        If oSp.oVermVerb.JN_Kreditsicherheit Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If


        ' DialogSeite counts from one, so 1 selects the first tab.
        TabControl1.SelectedIndex = DialogSeite - 1
        UeberschriftSetzen()
        Me.Start = False
        Me.ShowDialog()
    End Sub
#End Region

#Region "Routinen: StartValidierung, ListeLaden, DatenLesen, UeberschriftSetzen"
    Private Sub Form_Sparkonto_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The information tab is dropped at display time unless InformationsseitenAnzeigen is set.
        If Not InformationsseitenAnzeigen Then TabControl1.TabPages.Remove(TabPageInformationen)
        ' In these modes the matching button handler runs as soon as the dialog appears, with
        ' Nothing as sender and event args.
        If Me.AenderArt = eAenderArt.aufloesen Then but_KontoAufloesen_Click(Nothing, Nothing)
        If Me.AenderArt = eAenderArt.Loeschen Then but_Loeschen_Click(Nothing, Nothing)
    End Sub

    Private Sub StartValidierung()
        ' The balance date cannot lie after today.
        dtp_DatumKtoStand.MaxDate = Today()
    End Sub

    Private Sub ListenLaden()
        ' While this flag is True, comiVerwendung_SelectedIndexChanged returns at once, so filling
        ' comiVerwendung does not toggle the usage controls.
        bListenLaden = True

        Dim oList As New cListen
        oList.FuellenAusDB()

        ComboFuellen_Personen(comiVertragseigner, False, False)
        oList.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oList.ComboFuellen_Listen(comiSicherheit, "Sicherheit", True)
        oList.ComboFuellen_Listen(ComiIntervallAllMonRaten, "Intervallow", False)
        oList.ComboFuellen_Listen(comiRateZahlungsart, "ZahlungsartoKarten", False)
        oList = Nothing

        Service.ComboFuellen_KontoNr(comiRateKontoNR, True)

        bListenLaden = False
    End Sub

    Private Sub DatenLesen()
        ' For Neu, oSp creates the record, and its new ID is then taken over. For all other modes
        ' the existing ID_Vertrag is loaded.
        oSp.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)

        If AenderArt = eAenderArt.Neu Then ID_Vertrag = oSp.ID_Vertrag

        If AenderArt <> eAenderArt.Neu Then
            Try
                'Vertrag
                With oSp.oVertrag
                    comiVertragseigner.Tag = .Vertragseigner
                    txt_Vertragsnummer.Tag = .Vertragsnummer
                    NumlKuendfrist.Tag = .KuendigungsfristMon
                    txtdKuendAm.Tag = .gekuendigtAm
                    txtdKuendZum.Tag = .gekuendigtZum
                    txtsMemo.Tag = .Memo
                    chk_KontoAufgeloest.Tag = .geloescht
                    chk_KontoAufgeloest.Visible = .geloescht

                End With

                'VermVerb
                With oSp.oVermVerb
                    TxtdAb.Tag = .Startdatum
                    lblwWertaktuell.Tag = .WertAktuell
                    TxtdBis.Tag = .Enddatum
                    comiSicherheit.Tag = .Sicherheit
                    comiVerwendung.Tag = .Verwendung
                    ' Double.MinValue and DateTime.MinValue mean no target amount or date, so
                    ' those parts are left out. For example, text "Auto" with target 5000 and no
                    ' date gives "Auto | 5,000.00" under en-US formatting.
                    lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
                End With

                'Vertragspartner
                With oSp.oVP
                    ' Only the first 30 characters of the partner name are shown, as after
                    ' choosing a partner in the list.
                    lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
                End With

                'EinAus
                With oSp.oEinAus
                    lblwHabenzins.Tag = .Betrag
                    ' The monthly interest is the yearly amount divided by 12 and rounded to two
                    ' decimals. For example, 100 gives 8.33.
                    lblwMonBetragHZi.Tag = Class_KfmRechnen.KfmRunden(.jahrBetrag / 12, 2)
                    chk_ZASTimmer.Checked = .ZASTimmer
                End With

                'EinAusSR
                With oSp.oEinAusSR
                    txtwRate.Tag = .Betrag
                    ComiIntervallAllMonRaten.Tag = .Intervallallmon
                    txtdRateAb.Tag = .Ab
                    txtdRateBis.Tag = .Bis
                    comiRateZahlungsart.Tag = .Zahlungsart
                    comiRateKontoNR.Tag = .KontoNr
                End With

                'Detail
                With oSp.oDetail
                    txtpHabenzinssatz.Tag = .Zinssatz
                    NumbKuendSperrfrist.Tag = .Kuendigungssperrfrist

                    ' The two radio buttons always take opposite states from jnDSKontostand.
                    rad_KtoStandDS.Checked = .jnDSKontostand
                    rad_KtoStandAkt.Checked = Not .jnDSKontostand
                    TxtwDSKtoStand.Tag = .DSKontostand

                    txtwKuendBetrag.Tag = .gekuendigt
                    txtwKontostand.Tag = .Kontostand
                    dtp_DatumKtoStand.Tag = .DatumKontostand
                    chk_Sparraten.Checked = .Raten
                End With

                ' All Tag values are set before this single call. If anything above throws, the
                ' error goes to Class_Fehler and the form stays partly filled.
                oForm.TagToSTE()

            Catch ex As Exception
                Call Class_Fehler.Fehler(ex, "Form Sparkonto, DatenLesen")
            End Try
        End If
    End Sub

    Private Sub UeberschriftSetzen()
        ' The suffix is added once per call to whatever header text is already set.
        If chk_KontoAufgeloest.Checked Then Me.Lbl_Uebs.Text = Lbl_Uebs.Text & "  | erloschen"
    End Sub
#End Region

#Region "comiVerwendung_SelectedIndexChanged"
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenLaden Then Exit Sub

        ' SelectedValue is compared with 3 through late binding under Option Strict Off.
        Select Case comiVerwendung.SelectedValue
            Case 3
                lbl_VerwendungText.Visible = True
                Me.but_VwzDetails.Visible = True
                comiVerwendung.Width = 190
            Case Else
                lbl_VerwendungText.Visible = False
                Me.but_VwzDetails.Visible = False
                comiVerwendung.Width = 240
        End Select
    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim frm As New Form_VerwZweckDetails
        Dim iwRate As Double = 0

        ' A non-numeric rate text passes 0 to the details dialog.
        If IsNumeric(txtwRate.Text) Then iwRate = CType(txtwRate.Text, Double)
        frm.Aufruf(oSp.oVermVerb.Bezeichnung, oSp.oVermVerb.WertAktuell, oSp.oVP.Firma1, iwRate, oSp.oVermVerb.VerwendungText, oSp.oVermVerb.Verw_ZielBetrag, oSp.oVermVerb.Verw_ZielDatum, oSp.oVermVerb.Memo)

        ' The details dialog's values are written back into oSp.oVermVerb without checking how it
        ' was closed. The label is rebuilt in the same format DatenLesen uses.
        With oSp.oVermVerb
            .VerwendungText = frm.Verwendung
            .Verw_ZielDatum = frm.ZielDatum
            .Verw_ZielBetrag = frm.ZielBetrag
            .Memo = frm.Memo

            lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > DateTime.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With

        frm.Dispose()

    End Sub

#End Region

#Region "Wahl und Details"
    ''' <summary>
    ''' This handler is bound to the partner label's click, not to a button. It does nothing once
    ''' the account is dissolved.
    ''' </summary>
    Private Sub but_WahlNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Vertragspartner.Click
        If chk_KontoAufgeloest.Checked Then Exit Sub
        Dim frm As New Form_Vertragspartner_Liste
        Dim x As Integer
        Dim y As Integer
        Call oForm.Position(lbl_Vertragspartner, x, y)
        frm.StartPosition = FormStartPosition.Manual
        ' The list opens 132 pixels left of the label's position that oForm.Position returns.
        frm.SetDesktopLocation(x - 132, y)
        ' An existing partner is passed in so the list can start on it. An empty ID is not passed.
        If Not oSp.oVP.ID.ToString = System.Guid.Empty.ToString Then frm.ID = oSp.oVP.ID
        frm.Create(False, True, True, True, True, False, True)
        ' On OK the label, the partner ID and the reloaded partner data are updated together.
        If frm.Result = eAenderArt.OK Then
            lbl_Vertragspartner.Text = Strings.Left(frm.ResultName, 30)
            oSp.oVP.ID = frm.ID
            oSp.oVP.DatenLesenAusDB()
        End If
        frm.Dispose()
        Buttons_VP_de_aktivieren()

    End Sub

    Private Sub but_Details_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Details.Click
        ' The details dialog needs a stored partner ID, so an empty Guid only shows a message.
        If oSp.oVP.ID = System.Guid.Empty Then
            System.Windows.Forms.MessageBox.Show("Es ist noch kein Vertragspartner gespeichert", "", MessageBoxButtons.OK)
        Else
            Dim frm As New Form_Vertragspartner_Dialog
            frm.Aufruf(oSp.oVP.ID, eAenderArt.Aendern)
            If frm.Result = eAenderArt.Aendern Then
                lbl_Vertragspartner.Text = frm.txt_Firma1.Text
            End If
            frm.Close()
            frm.Dispose()
            Buttons_VP_de_aktivieren()
        End If

    End Sub

    Private Sub Buttons_VP_de_aktivieren()
        ' The details button is enabled only when the label shows a partner name.
        If lbl_Vertragspartner.Text = "" Then
            but_Details.Enabled = False
        Else
            but_Details.Enabled = True
        End If
    End Sub
#End Region

End Class
