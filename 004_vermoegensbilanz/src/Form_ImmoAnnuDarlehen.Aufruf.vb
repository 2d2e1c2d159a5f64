' Code-behind for a modal dialog that creates, edits, shows, dissolves or deletes a property loan
' contract and computes its repayment plan. AufrufNeu and Aufruf are the entry points: each fills
' the combo lists, loads the contract through oDR, fixes the loan type in Darlehensart, configures
' the form and then opens it with ShowDialog. DatenLesen first stages stored values in the
' controls' Tag properties and then copies them into the visible controls. Tilgungsplan_berechnen
' builds a fresh plan object from those Tag values. The Shown handler then reports plan errors or
' runs the dissolve or delete action.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraCharts

Partial Public Class Form_ImmoAnnuDarlehen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as Abbruch, so a dialog closed without any other outcome reports a cancel.
    ''' </summary>
    Private Result As M_Prog.eAenderArt = eAenderArt.Abbruch

    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Shared by all methods: holds the contract header, asset entry, detail, booking and partner
    ''' objects, plus the current repayment plan in oTP.
    ''' </summary>
    Dim oDR As New Class_ImmoDarlehen

    Dim ZBM As Byte = 0 'Zinsberechnungsmodus speichern welcher gerade verwendet wird
    Dim geaendert As Boolean = True
    Dim sFehler As String = ""
    Dim Start As Boolean = True
    ''' <summary>
    ''' Defaults to annuity loan; only the two SelectedValue checks in the entry points change it.
    ''' </summary>
    Dim Darlehensart As DarlArt = DarlArt.Annuitaetendarlehen
    Dim StartDarlDaten_berechnet As Boolean = False

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        oForm.FormStarten()
        M_Prog.SetGradientToLabel(Lbl_Uebs, System.Drawing.Color.FromArgb(-329227), System.Drawing.Color.FromArgb(-4144984), 90)
        ' The test and development report buttons appear only when M_Prog.Entwicklung is set.
        but_TEST_Tilgungsplan.Visible = M_Prog.Entwicklung
        but_ReportTPEntwicklung.Visible = M_Prog.Entwicklung
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' Entry point for a new contract; it blocks until the dialog closes because it ends with
    ''' ShowDialog.
    ''' </summary>
    Friend Sub AufrufNeu(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String)
        'Prozedur wird aufgerufen wenn ein neues Konto erstellt werden soll

        AenderArt = eAenderArt.Neu
        Absender = Absender_

        If AenderArt = eAenderArt.Neu Then
            Me.Text = " Immobiliendarlehen | Neuanlage "
        End If

        ' Lists are filled before DatenLesen so the combos already hold entries when loaded values
        ' are applied.
        Listenladen()
        Service.Vertragseigner_Voreinstellung(comiVertragseigner)
        DatenLesen()
        txt_Bezeichnung.Text = "Immo Darlehen"

        ' The loan type is chosen by its display text; SelectedValue 301020000 selects a bullet
        ' loan and 301010000 an annuity loan, and any other value keeps the default.
        comiDarlTyp.Text = Art
        lbl_DarlTyp.Text = comiDarlTyp.Text
        '*** Art des Darlehens einstellen und Form einstellen ****
        If comiDarlTyp.SelectedValue = 301020000 Then
            Darlehensart = DarlArt.Festdarlehen
        End If

        If comiDarlTyp.SelectedValue = 301010000 Then
            Darlehensart = DarlArt.Annuitaetendarlehen
        End If

        Darlehenstyp_einrichten()

        'Konto kann nicht aufgelöst werden
        but_KontoAufloesen.Visible = False

        TabControl1.SelectedIndex = 0 ' Ausgangspunkt Seite 1
        but_Loeschen_DAenderg.Visible = False

        ' A new contract has no computed start data, so only an empty plan object is created here;
        ' it still gives the Shown handler an oTP to inspect.
        StartDarlDaten_berechnet = False
        oDR.oTP = New Class_TP_Annuitaetendarlehen
        ' Start stays True while the form is being set up and is cleared only just before the
        ' dialog opens.
        Start = False
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Entry point for an existing contract; AenderArt_ decides whether it is edited, displayed,
    ''' dissolved or deleted, and DialogSeite is the one-based tab to open.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As String, ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)
        'Prozedur wird aufgerufen wenn ein bestehendes Konto bearbeitet werden soll
        ID_Vertrag = ID_
        AenderArt = AenderArt_
        Absender = Absender_

        Listenladen()
        DatenLesen()

        If comiDarlTyp.SelectedValue = 301020000 Then Darlehensart = DarlArt.Festdarlehen
        If comiDarlTyp.SelectedValue = 301010000 Then Darlehensart = DarlArt.Annuitaetendarlehen

        lbl_DarlTyp.Text = comiDarlTyp.Text
        lbl_Zinsberechnungsart.Text = comiZinsberechnungsart.Text
        lbl_StartIntervall.Text = comiStartIntervall.Text

        Darlehenstyp_einrichten()

        If AenderArt = eAenderArt.Aendern Then
            Me.Text += " | ändern"
        End If

        If AenderArt = eAenderArt.Anzeigen Then
            Me.Text += " | anzeigen"
        End If

        If AenderArt = eAenderArt.Loeschen Then
        End If

        If AenderArt = eAenderArt.Anzeigen Then
            but_Loeschen_DAenderg.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
        End If
        ' Converts the one-based page number to a zero-based tab index, e.g. DialogSeite 2 selects
        ' the second tab.
        TabControl1.SelectedIndex = DialogSeite - 1 ' Ausgangspunkt Seite 1
        UeberschriftSetzen()


        ' A dissolved contract is read-only: all controls are locked, yet the dissolved checkbox
        ' stays enabled and every button on the change-data page is disabled.
        If chk_KontoAufgeloest.Checked = True Then
            but_KontoAufloesen.Visible = False
            Lbl_Uebs.ForeColor = Drawing.Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_wahlNeu.Enabled = False
            But_Darlehen_berechnen.Enabled = False

            For Each Cn As Control In TabPage_Aenddaten.Controls
                If TypeOf Cn Is Button Then
                    Cn.Enabled = False
                End If
            Next
        End If

        RestlicheDatenBerechnen()

        StartDarlDaten_berechnet = True
        ' Computed without a popup here; the Shown handler reports any errors once the dialog is
        ' visible.
        Tilgungsplan_berechnen(False)

        Start = False
        Me.ShowDialog() ' Achtung Show() funk8tioniert nicht!!!
    End Sub

    Private Sub Form_ImmoAnnuDarlehen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Dient zum __einmaligen__ ausführen nachdem das Form angezeigt wurde.
        '----------------------------------------------------------------------


        If InformationsseitenAnzeigen = False Then TabControl1.TabPages.Remove(TabPageInformationen)

        'wg. Übersichtlicjkeit
        DGV_TP.ClearSelection()

        If AenderArt <> eAenderArt.Loeschen Then
            ' Warns only when the plan's error level is above 1, and not in delete mode, where the
            ' delete action follows at once.
            If oDR.oTP.TP_Fehler > 1 Then MessageBox.Show("Bitte korrigieren Sie folgenden Fehler im Darlehen: " & vbNewLine & vbNewLine & oDR.oTP.TP_sFehler, "Bitte beachten Sie folgende Fehler:", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        '*** Wenn Aufruf als Aufloesen, dann soll nun das Konto aufgeloest werden
        If AenderArt = eAenderArt.aufloesen Then
            ' Dissolve and delete reuse the button handlers, passing Nothing for sender and event
            ' arguments.
            but_KontoAufloesen_Click(Nothing, Nothing)
        End If

        '*** Wenn Aufruf als Loeschen, dann soll nun das Konto geloescht werden
        If AenderArt = eAenderArt.Loeschen Then
            but_loeschen_Click(Nothing, Nothing)
        End If

    End Sub

#Region "Main Sub"
    ''' <summary>
    ''' The interest calculation combo is enabled only while it is filled, then set to its first
    ''' entry and disabled, so the user cannot change it.
    ''' </summary>
    Private Sub Listenladen()
        'Lädt die Listen 

        Dim WkList As New cListen

        'Stammdaten_laden
        WkList.FuellenAusDB()
        Dim WkList2 As New cListenKategorie
        WkList2.FuellenAusDB()

        '********* COMBO befüllen aus Tablle **********

        'VertragseignerKürzel
        Service.ComboFuellen_Personen(comiVertragseigner, False, False)
        'Zahlungsart
        WkList.ComboFuellen_Listen(comiZahlungsart, "ZahlungsartoKarten", True)

        Service.ComboFuellen_KontoNr(comiKontoNR, True)

        'Ausgabe-Kategorie
        WkList2.ComboFuellen_Listen(comiAusgKategorie, "Ausgaben", "lon_IdentNr=14 OR lon_IdentNr=20 OR lon_IdentNr=16", False)

        'Zinsberechnungsart
        comiZinsberechnungsart.Enabled = True
        WkList.ComboFuellen_Listen(comiZinsberechnungsart, "Zinsberechnungsart", False)
        comiZinsberechnungsart.SelectedIndex = 0 'Defaultmäßig ist Liste 3 schon für das Darlehen eingestellt
        comiZinsberechnungsart.Enabled = False

        WkList2.ComboFuellen_Listen(comiDarlTyp, "Immobiliendarlehen", "byt_Dialog=101", False)
        WkList.ComboFuellen_Listen(comiStartIntervall, "IntervalloW", False)

    End Sub

    ''' <summary>
    ''' Loads the contract through oDR according to AenderArt; for a new contract it only takes over
    ''' the ID that oDR produced and returns.
    ''' </summary>
    Private Sub DatenLesen()
        '*** Bestandsausgabekonto temporär lesen
        oDR.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)

        If AenderArt = eAenderArt.Neu Then
            ID_Vertrag = oDR.ID_Vertrag
        End If

        If AenderArt = eAenderArt.Neu Then Exit Sub
        '*** Falls Ändern oder Anzeigen
        'Lesen der Daten aus Tabs (Pseudobuttons) durch Lesen aus der Pseudobuttonclass

        Try
            '****** Übertragen der Werte aus der Kopfklasse in die Ausgabeseite *******
            With oDR.oVertrag
                txt_Vertragsnummer.Tag = .Vertragsnummer
                txtdVertragsbeginn.Tag = .Vertragsbeginn
                lbldVertragsende.Tag = .Vertragsende
                txt_Memo.Tag = .Memo
                comiVertragseigner.Tag = .Vertragseigner
                chk_KontoAufgeloest.Tag = .geloescht
                chk_KontoAufgeloest.Visible = .geloescht
            End With

            '****** Übertragen der Werte aus der Kopfklasse in die Ausgabeseite *******
            With oDR.oVermVerb
                ' Drops the last eight characters of the stored name, e.g. a 20-character name
                ' keeps its first 12.
                txt_Bezeichnung.Tag = Mid(.Bezeichnung, 1, Len(.Bezeichnung) - 8)
                comiDarlTyp.Tag = .Art
                lblwWertAktuell.Tag = .WertAktuell
                lbldWertDatum.Tag = .Wertdatum
                lblwStartwert.Tag = .Startwert
            End With

            '****** Übertragen der Werte aus AusgabeVermögen in die Detailseite *******
            With oDR.oDetail
                lblwDisagio.Tag = .Disagio
                lblwGebuehr1A.Tag = .gebuehr1
                lblwGebuehr1B.Tag = .gebuehr2
                lblpStartzinssatz.Tag = .StartZinssatz
                lblpStartEffektivzins.Tag = .StartEffektivZins
                ' The start annuity is only read for annuity loans; bullet loans leave that
                ' field's Tag untouched.
                If Darlehensart = DarlArt.Annuitaetendarlehen Then
                    lblwStartAnnuitaet.Tag = .StartAnnuitaet ' Da  nur bei Annui
                End If
                comiStartIntervall.Tag = .StartIntervall
                lbldStartZinsFestBis.Tag = .StartZinsfestBis

                lblpZinssatz.Tag = .Zinssatz
                lbldZinsFestBis.Tag = .ZinsFestBis
                lbldvoraussDarlEnde.Tag = .vorDarlEnde
                comiZinsberechnungsart.Tag = .Zinsberechnungsart
                ' Stores the calculation mode zero-based, e.g. a stored 3 gives ZBM 2.
                ZBM = .Zinsberechnungsart - 1
            End With

            '****** Ausgabe Buchungen *********
            With oDR.oEinAus
                comiAusgKategorie.Tag = .bKat
                lblwBetrag.Tag = .Betrag
                lbl_IntervallAllMon.Tag = GetIntervall(oDR.oEinAus.Intervallallmon)
                lbldfaellig1.Tag = .Faellig
                comiKontoNR.Tag = .KontoNr
                comiZahlungsart.Tag = .Zahlungsart
            End With

            With oDR.oVP
                ' The partner name is cut to 30 characters for the label and the heading.
                lbl_Vertragspartner.Text = Strings.Left(.Firma1, 30)
            End With

            oForm.TagToSTE()  ' Übertragen der Daten aus dem Tag in das eigentliche Control.Text

        Catch ex As Exception
            ' Any read error is passed to Class_Fehler, and the form still opens with whatever was
            ' loaded so far.
            Class_Fehler.Fehler(ex, "Form ImmoAnnuDarlehen, DatenEinlesen")
        End Try
    End Sub

    Private Sub UeberschriftSetzen()
        ' The heading combines loan type, contract number and partner, and is marked as expired
        ' when the contract is dissolved.
        Lbl_Uebs.Text = "  " & comiDarlTyp.Text & "   " & txt_Vertragsnummer.Text & "   " & lbl_Vertragspartner.Text
        If chk_KontoAufgeloest.Checked = True Then
            Lbl_Uebs.Text &= "  | erloschen"
        End If
    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Report is offered on the plan page and both chart pages, while Excel export appears only
        ' on the plan page.
        Select Case e.TabPage.Name
            Case "TabPage_Tilgungsplan"
                but_Report.Visible = True
                but_ExcelExport_TP.Visible = True

            Case "TabPageChartKapital"
                but_Report.Visible = True
                but_ExcelExport_TP.Visible = False

            Case "TabPageChartAnnuitaet"
                but_Report.Visible = True
                but_ExcelExport_TP.Visible = False

            Case Else
                but_Report.Visible = False
                but_ExcelExport_TP.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the plan from the values held in the controls' Tag properties, not their Text, on a
    ''' new plan object each time, so no previous result survives.
    ''' </summary>
    Private Sub Tilgungsplan_berechnen(ByVal MitFehlerAnzeige As Boolean)

        oDR.oTP = Nothing
        oDR.oTP = New Class_TP_Annuitaetendarlehen

        Dim Vertragsende As Date
        ' Only a bullet loan passes the contract end date; an annuity loan passes
        ' DateTime.MinValue, leaving the term to the plan object.
        If Darlehensart = DarlArt.Festdarlehen Then Vertragsende = lbldVertragsende.Tag
        If Darlehensart = DarlArt.Annuitaetendarlehen Then Vertragsende = System.DateTime.MinValue

        oDR.oTP.StartDaten_uebergeben(comiDarlTyp.SelectedValue, lblwStartwert.Tag, lblwStartAnnuitaet.Tag, _
                                    lblpStartzinssatz.Tag, lbldfaellig1.Tag, comiStartIntervall.Tag, lbldStartZinsFestBis.Tag, oDR.oVermVerb.ID, txtdVertragsbeginn.Tag, Vertragsende)
        oDR.oTP.Tilgungsplan_erstellen()

        If oDR.oTP.TP_berechnet = True Then
            DV_TilgPlan = oDR.oTP.GetDV
        Else
            ' When no plan could be computed, the existing view's rows are cleared, so the grid
            ' shows no outdated plan.
            If DV_TilgPlan Is Nothing = False Then DV_TilgPlan.Table.Rows.Clear()
        End If

        ' The argument is True when the plan failed, so that call knows whether plan data exists.
        Aktuelle_Daten_Aus_TP_holen(Not oDR.oTP.TP_berechnet)
        ' The popup appears only on request, but the error label below is updated on every call,
        ' so a fatal error always stays visible on the form.
        If MitFehlerAnzeige = True Then
            If oDR.oTP.TP_Fehler = IT_FEHLER.FATALER_FEHLER Then
                Dim Meldung As String = "Das Darlehen kann nicht berechnet werden da: " & vbNewLine & oDR.oTP.TP_sFehler & vbNewLine & vbNewLine & "Bitte berichtigen Sie diesen Fehler."
                Windows.Forms.MessageBox.Show(Meldung, "Darlehensberechnung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        If oDR.oTP.TP_Fehler = IT_FEHLER.FATALER_FEHLER Then
            LabelFehlerImDarlehen.Text = oDR.oTP.TP_sFehler
            LabelFehlerImDarlehen.Visible = True
        Else
            LabelFehlerImDarlehen.Visible = False
            LabelFehlerImDarlehen.Text = ""
        End If

    End Sub


#End Region

End Class
