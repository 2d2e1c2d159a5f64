' Opens the combined contract and income/expense dialog, either for a new entry (AufrufNeu) or for
' an existing contract identified by its ID (Aufruf), and sets caption, tab, buttons and locks
' from the sender and edit mode before showing it modally. Both entry points run StartValidierung,
' then ListenLaden, then DatenLesen. DatenLesen writes every stored value into a control's Tag,
' and oForm.TagToSTE then copies the Tags into the visible controls. Start stays True until just
' before ShowDialog, so change handlers skip list reloads caused by setup code. jnKatEinlesen
' likewise guards the category combo while it is being refilled.
Imports ADODB
Imports DevExpress.XtraEditors.Controls

Partial Public Class Form_VEA
    Inherits System.Windows.Forms.Form


#Region "Deklarationen"

    ''' <summary>
    ''' Holds the loaded record; DatenLesen reads its oVertrag, oEinAus and oVP parts after
    ''' Projektdaten_Laden.
    ''' </summary>
    Private oVEA As New c_V_EA
    ''' <summary>
    ''' While True, RaB_Ausgabe_CheckedChanged and the category handler exit at once, so setting the
    ''' radio buttons or combos during setup does not reload lists out of order.
    ''' </summary>
    Private Start As Boolean = True
    ''' <summary>
    ''' Category source, filled from the database once in the constructor and reused by every
    ''' Kategorien_einlesen call.
    ''' </summary>
    Private oLiKat As New cListenKategorie
    ''' <summary>
    ''' True only while Kategorien_einlesen refills comiEAKategorie, so the selection changes caused
    ''' by the refill do not trigger Bezeichnungen_einlesen.
    ''' </summary>
    Private jnKatEinlesen As Boolean = False
    ''' <summary>
    ''' Raised only around oForm.TagToSTE in DatenLesen, while loaded values are pushed into the
    ''' controls.
    ''' </summary>
    Private jnBezEinlesen As Boolean = False
    ''' <summary>
    ''' Set by Aufruf when an automatic renewal moved the contract end on opening; Form_VEA_Shown
    ''' reports it once and clears it.
    ''' </summary>
    Private VertragBeiFormStartVerlaengert As Boolean = False

#End Region


#Region "Methoden"

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oForm = New Class_Fenster(Me)
        oForm.FormStarten()
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(255, 245, 245, 245), Color.FromArgb(255, 213, 213, 213), 90)

        ' Also called again by both entry points; it only assigns fixed limits, so repeating it
        ' has no further effect.
        StartValidierung()
        oLiKat.FuellenAusDB()

        oForm.ForSmallScreens(True)

    End Sub

    ''' <summary>
    ''' With AenderArt Neu, DatenLesen only asks oVEA for a new record, takes its ID_Vertrag and
    ''' returns before touching any control.
    ''' </summary>
    Friend Overloads Sub AufrufNeu(ByVal Absender_ As M_Prog.eAbsender, ByVal Kategorie As String, ByVal Art As String, ByVal VNr_ As Long)

        Text = Text & " | Neuanlage"
        AenderArt = M_Prog.eAenderArt.Neu
        Absender = Absender_
        VNr = VNr_
        StartValidierung()
        ListenLaden()
        DatenLesen()

        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' A new entry started from a contract opens on dialog page 2, one started from an
            ' income or expense on page 1.
            If Absender = M_Prog.eAbsender.Vertrag Then
                DialogSeite = 2
            Else
                DialogSeite = 1
            End If

        Else
            If Absender = M_Prog.eAbsender.Vertrag Then
                TabControl1.SelectedIndex = 1
            End If
            If Absender = M_Prog.eAbsender.Einnahme Or Absender = M_Prog.eAbsender.Ausgabe Then
                TabControl1.SelectedIndex = 0
            End If
        End If

        ' Order matters: the radio choice decides which category list is loaded, the category
        ' decides the name list, and only then can Art be matched against that list.
        If Absender = M_Prog.eAbsender.Einnahme Then
            RaB_Einnahme.Checked = True
        End If
        If Absender = M_Prog.eAbsender.Ausgabe Then
            RaB_Ausgabe.Checked = True
        End If
        Kategorien_einlesen(False)
        comiEAKategorie.Text = Kategorie
        Bezeichnungen_einlesen()
        comiEAArt.Text = Art
        EABezeichnung_geaendert()
        comiIntervallAllMon.Text = "monatlich"
        ' Defaults the due date to 1 January of the current year; the Tag gets the same value, as
        ' DatenLesen does for loaded records.
        DTP_Faellig.Value = DateSerial(Today.Year, 1, 1)
        DTP_Faellig.Tag = DateSerial(Today.Year, 1, 1)

        DatenLesen()
        but_Aenderungsmodus.Visible = False
        but_loeschen.Visible = False

        ' Cleared right before the modal dialog so that user changes now drive the list reloads.
        Start = False
        ShowDialog()

    End Sub

    Friend Overloads Sub Aufruf(ByVal ID_ As Guid, ByVal AenderArt_ As M_Prog.eAenderArt, ByVal DialogSeite_ As Byte, _
                        ByVal Absender_ As M_Prog.eAbsender)   'Programmablaufsteuerung

        ID_Vertrag = ID_
        AenderArt = AenderArt_
        DialogSeite = DialogSeite_
        Absender = Absender_

        StartValidierung()
        ListenLaden()
        DatenLesen()
        ' A selected Art not ending in "99" means a fixed contract type: its name comes from the
        ' VNr table and the category combo is replaced by a read-only label. With no selection or
        ' a "99" value, the combo stays editable.
        If comiEAArt.SelectedValue Is Nothing Then
            'do nothing
        Else
            If Not comiEAArt.SelectedValue.ToString.EndsWith("99") Then
                Dim v As Object
                ' VNr was set from the loaded contract's VArt in DatenLesen.
                v = Class_DBCmd.DB_Scalar("SELECT txt_VBezeichnung FROM VNr WHERE lon_VNr =" & VNr.ToString, M_Prog.oDB.Conn)
                If Not IsNothing(v) Then
                    lbl_VArt.Text = v.ToString
                Else
                    lbl_VArt.Text = ""
                End If
                comiVKat.Enabled = False
                comiVKat.Visible = False
                lbl_Vertragskategorie.Text = comiVKat.Text
                lbl_Vertragskategorie.Visible = True
                GoTo weiter
            End If
        End If

        comiVKat.Enabled = True
        comiVKat.Visible = True
        lbl_Vertragskategorie.Visible = False
weiter:

        ' Replaces the designer caption completely, then appends the mode.
        Text = "Vertrag mit Einnahme/Ausgabe "
        If AenderArt = M_Prog.eAenderArt.Aendern Then Text = Text + " | ändern"
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then Text = Text + " | anzeigen"
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then Text = Text + " | anzeigen"
        If AenderArt = M_Prog.eAenderArt.Loeschen Then Text = Text + " | LÖSCHEN"

        ' The partner text was already cut to 30 characters in DatenLesen.
        lbl_Uebs.Text = " " & txtsVBezeichnung.Text & " mit " & lbl_Vertragspartner.Text

        If Absender = M_Prog.eAbsender.Vertrag Then
            TabControl1.SelectedIndex = 1
        End If
        If Absender = M_Prog.eAbsender.Einnahme Or Absender = M_Prog.eAbsender.Ausgabe Then
            TabControl1.SelectedIndex = 0
        End If

        ' Delete mode locks every control and puts focus on Cancel, leaving OK as the confirmation
        ' alongside lbl_LoeschFrage.
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            but_loeschen.Visible = False
            but_Aenderungsmodus.Visible = False
            lbl_LoeschFrage.Visible = True
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
            ActiveControl = but_Abbrechen
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            but_Aenderungsmodus.Visible = False
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
        End If
        ' Unlike Anzeigen, but_Aenderungsmodus stays visible here, so the user can still switch to
        ' editing.
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_OK.Visible = False
            oForm.ControlsSperren(True)
            but_WahlNeu.Enabled = False
            AenderArt = M_Prog.eAenderArt.Anzeigen    'Nur temp. setzen: Erst ändern-Eingabe gibt Anzeigen vor
        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            but_Aenderungsmodus.Visible = False
            ' Copies the current control values into their Tags, because Kuendigungsdaten_setzen
            ' below reads the notice data from the Tags through CDate and CInt.
            oForm.STEtoTag()
            Dim oV As New Class_Vertrag
            oV.Kuendigungsdaten_setzen(CDate(txtdVertragsende.Tag), chk_autoVerlg.Checked, _
                                       com_KueMoeglZum.Text.Trim, CInt(txtbKuendigungsfristMon.Tag), _
                                       CDate(txtdKuendFruehestens.Tag), CDate(txtdgekuendigtAm.Tag), _
                                       CDate(txtdgekuendigtZum.Tag))
            Dim datVerlaengerung As Date = oV.Verlaengerung
            ' An unassigned Date equals Nothing (1 January 0001), so this holds whenever
            ' Verlaengerung returned a real date; the new end date is then shown and the payment
            ' end follows it.
            If datVerlaengerung > Nothing Then
                txtdVertragsende.Text = datVerlaengerung.ToShortDateString
                VertragBeiFormStartVerlaengert = True
                txtdBis.Text = datVerlaengerung.ToShortDateString         'calc After Event raised change  !!
            End If
            oV = Nothing
        End If

        Start = False
        ShowDialog()

    End Sub

    Private Sub StartValidierung()
        comiEAArt.MaxLength = 50
        comiEAKategorie.MaxLength = 50
        txtwBetrag.MaxLength = 15
        comiIntervallAllMon.MaxLength = 50
        ' DateTimePicker rejects values outside MinDate..MaxDate, so due dates must lie between
        ' 1800 and 2200.
        DTP_Faellig.MinDate = New Date(1800, 1, 1)
        DTP_Faellig.MaxDate = New Date(2200, 1, 1)
        DTP_Faellig.ShowCheckBox = False
        txtdAb.MaxLength = 11
        txtdBis.MaxLength = 11

        txtsVBezeichnung.MaxLength = 50
        comiVKat.MaxLength = 50
        txt_Vertragsnummer.MaxLength = 50
        txtdVertragsbeginn.MaxLength = 11
        txtdKuendFruehestens.MaxLength = 11
        txtbKuendigungsfristMon.MaxLength = 3
        txtdgekuendigtZum.MaxLength = 11
        com_KueMoeglZum.MaxLength = 50
        txtdgekuendigtAm.MaxLength = 11
        txtdVertragsende.MaxLength = 11
    End Sub

    Private Sub ListenLaden()

        Dim oListen As New cListen
        oListen.FuellenAusDB()
        oListen.ComboFuellen_Listen(comiIntervallAllMon, "Intervall", False)
        oListen.ComboFuellen_Listen(comiZahlungsart, "Zahlungsart", False)
        oListen = Nothing
        ' Only a new entry without the vea function flag gets the restricted contract category
        ' selection (einfachEa False).
        Dim einfachEa As Boolean = False
        If (M_Prog.Funktion And M_Prog.PrFunc.vea) <> 0 Then
            einfachEa = True
        Else
            If AenderArt <> M_Prog.eAenderArt.Neu Then
                einfachEa = True
            End If
        End If

        Call Service.ComboFuellen_Vertragskategorie_EAAuswahl(comiVKat, True, einfachEa)

        Call Service.ComboFuellen_KontoNr(ComiKontoNr, True)
        Call Service.ComboFuellen_Personen(comiVertragseigner, False, False)

    End Sub

    Private Sub DatenLesen()

        oVEA.Projektdaten_Laden(AenderArt, ID_Vertrag)
        ' Parsed as (AenderArt = Neu) = True, which gives the same result as the plain comparison.
        If AenderArt = M_Prog.eAenderArt.Neu = True Then
            ID_Vertrag = oVEA.ID_Vertrag
        End If
        If AenderArt = M_Prog.eAenderArt.Neu Then
            Exit Sub
        Else
            Try

                Dim oV As cVertrag = oVEA.oVertrag
                ' Values go into Tag, not Text; oForm.TagToSTE at the end of this block displays
                ' them all together.
                txtsVBezeichnung.Tag = oV.Vertragsbezeichnung           'txtsVBezeichnung (Vertragsüberschrift) wird automatisch
                comiVKat.Tag = oV.VKategorie
                txt_Vertragsnummer.Tag = oV.Vertragsnummer
                txtdVertragsbeginn.Tag = oV.Vertragsbeginn
                chk_autoVerlg.Tag = oV.autoVerlaengerung

                txtdVertragsende.Tag = oV.Vertragsende
                txtdKuendFruehestens.Tag = oV.KuendFruehestens
                txtbKuendigungsfristMon.Tag = oV.KuendigungsfristMon
                ' Long.MinValue is swapped for Int32.MinValue because Aufruf later applies CInt to
                ' this Tag, and CInt of Long.MinValue would overflow.
                If txtbKuendigungsfristMon.Tag = Long.MinValue Then
                    txtbKuendigungsfristMon.Tag = Int32.MinValue
                End If
                txtdgekuendigtAm.Tag = oV.gekuendigtAm
                txtdgekuendigtZum.Tag = oV.gekuendigtZum
                txt_Memo.Tag = oV.Memo
                com_KueMoeglZum.Tag = oV.KueMoeglZum
                comiVertragseigner.Tag = oV.Vertragseigner

                VNr = oV.VArt

                datVVerl = oV.Verlaengerungsdatum
                datVEnde = oV.Vertragsende
                datVkuefrueh = oV.KuendFruehestens
                datVkueZum = oV.gekuendigtZum
                oV = Nothing

                Dim oEA As cEinAus = oVEA.oEinAus

                If AenderArt = M_Prog.eAenderArt.Neu Then oEA.idKunde = M_Prog.IDKunde
                txtwBetrag.Tag = oEA.Betrag
                ' Monthly figure is the yearly amount divided by 12 and rounded to two places,
                ' e.g. 1000 / 12 gives 83.33.
                lblwMonBetrag.Tag = Class_KfmRechnen.KfmRunden(oEA.jahrBetrag / 12, 2)
                comiIntervallAllMon.Tag = oEA.Intervallallmon

                DTP_Faellig.Tag = oEA.Faellig
                txtdAb.Tag = oEA.Ab
                txtdBis.Tag = oEA.Bis
                ComiKontoNr.Tag = oEA.KontoNr

                comiZahlungsart.Tag = oEA.Zahlungsart
                If oEA.EinAus = True Then
                    RaB_Einnahme.Checked = True
                Else
                    RaB_Ausgabe.Checked = True
                End If

                ' For category 3 the full list is loaded (mitKapVerm), so the stored category
                ' exists in the combo even where the normal filter would hide it.
                If oEA.bKat = 3 Then
                    Kategorien_einlesen(True)
                Else
                    Kategorien_einlesen(False)
                End If
                comiEAKategorie.Tag = oEA.bKat
                ' Copied into the combo at once, not via TagToSTE, because Bezeichnungen_einlesen
                ' on the next line depends on the selected category.
                Class_Fenster.TagToSTE_Comi(comiEAKategorie)
                Bezeichnungen_einlesen()
                comiEAArt.Tag = oEA.Art
                txtsEABezeichnung.Tag = oEA.Bezeichnung

                oEA = Nothing

                Dim oVP As cVertragspartner = oVEA.oVP
                lbl_Vertragspartner.Text = Strings.Left(oVP.Firma1, 30)
                oVP = Nothing

                jnBezEinlesen = True
                oForm.TagToSTE()
                jnBezEinlesen = False


            Catch ex As Exception
                ' Errors are reported, and the dialog still opens with whatever values were set
                ' before the failure.
                Class_Fehler.Fehler(ex, "Form VEA, DatenEinlesen")
            End Try
        End If
    End Sub

    Private Sub Vertragsbezeichnung_Lesen(ByVal jnSonstige As Boolean)

        ' Known contract type: the category is taken from the leading digits of VNr. A 9-digit VNr
        ' uses its first digit (123456789 gives 1), a 10-digit VNr its first two (1234567890 gives
        ' 12). The combo is enabled only long enough to select it, then shown as a label.
        If jnSonstige = False Then

            Dim v As Object = Class_DBCmd.DB_Scalar("SELECT txt_VBezeichnung FROM VNr WHERE lon_VNr =" & VNr.ToString, M_Prog.oDB.Conn)
            If Not IsNothing(v) Then
                lbl_VArt.Text = v.ToString
            Else
                lbl_VArt.Text = ""
            End If
            txtsVBezeichnung.Text = Strings.Left(lbl_VArt.Text, 50)

            comiVKat.Enabled = True
            If VNr.ToString.Length = 9 Then _
                comiVKat.Tag = CInt(Mid(VNr.ToString, 1, 1))
            If VNr.ToString.Length = 10 Then
                comiVKat.Tag = CInt(Mid(VNr.ToString, 1, 2))
            End If
            Class_Fenster.TagToSTE_Comi(comiVKat)

            comiVKat.Enabled = False
            comiVKat.Visible = False
            lbl_Vertragskategorie.Text = comiVKat.Text
            lbl_Vertragskategorie.Visible = True
        Else
            ' "Sonstige" case: the category combo is editable again and name fields are emptied.
            comiVKat.Enabled = True
            comiVKat.Visible = True
            lbl_Vertragskategorie.Visible = False

            lbl_VArt.Text = ""
            txtsVBezeichnung.Text = ""

        End If

    End Sub

    Private Sub Form_VEA_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs after the form is visible, so the validation hint appears next to txtdVertragsende
        ' instead of during setup.
        If VertragBeiFormStartVerlaengert = True Then
            Class_Fehler.Validierungsfehler(txtdVertragsende, 1, "Vertragsende", "Vertrag wurde um 1 Jahr verlängert," & vbNewLine & _
            "das Zahlungsende wurde entsprechend angepasst.")
            VertragBeiFormStartVerlaengert = False
        End If
    End Sub

    Private Sub RaB_Ausgabe_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaB_Ausgabe.CheckedChanged
        ' Ignored during setup; afterwards the category list is reloaded without the extra
        ' categories and the name list follows it.
        If Start Then Exit Sub
        Kategorien_einlesen(False)
        Bezeichnungen_einlesen()
    End Sub

    Private Sub Kategorien_einlesen(ByVal mitKapVerm As Boolean)

        jnKatEinlesen = True
        If RaB_Ausgabe.Checked = True Then
            lbl_EA.Text = " Ausgabe"
            lbl_EA.BackColor = Color.MistyRose
            ' With the vea function flag or mitKapVerm the list is unfiltered. Otherwise expenses
            ' are limited to byt_Dialog=1 without 'Versicherungen', and incomes exclude byt_Dialog
            ' 99.
            If (M_Prog.Funktion And M_Prog.PrFunc.vea) <> 0 Or mitKapVerm Then
                oLiKat.ComboFuellen_Listen(comiEAKategorie, "Ausgaben", "", False)
            Else
                oLiKat.ComboFuellen_Listen(comiEAKategorie, "Ausgaben", "byt_Dialog=1 AND txt_Text<>'Versicherungen' ", False)
            End If
        Else
            lbl_EA.Text = " Einnahme"
            lbl_EA.BackColor = Color.Honeydew
            If (M_Prog.Funktion And M_Prog.PrFunc.vea) <> 0 Or mitKapVerm Then
                oLiKat.ComboFuellen_Listen(comiEAKategorie, "Einnahmen", "", False)
            Else
                oLiKat.ComboFuellen_Listen(comiEAKategorie, "Einnahmen", "byt_Dialog <> 99  ", False)
            End If
        End If
        jnKatEinlesen = False

    End Sub

    Private Sub com_Kategorie_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiEAKategorie.SelectedIndexChanged

        ' Checked before On Error so that refills from Kategorien_einlesen return immediately.
        If (jnKatEinlesen) Then Exit Sub

        ' An error raised inside Bezeichnungen_einlesen is passed back here and skipped, so a
        ' failed name reload leaves the dialog open without a message.
        On Error Resume Next
        If Start Then Exit Sub
        Bezeichnungen_einlesen()
        On Error GoTo 0
    End Sub

#End Region

End Class
