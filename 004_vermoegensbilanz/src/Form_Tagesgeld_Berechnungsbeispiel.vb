''' <summary>
''' A practice dialog for a daily-money account. It validates the amount, start date, duration or
''' end date, interest rate, interval and due date, then has the Class_Girokonto instance fill a
''' payment plan. The results appear in labels and in an embedded chart form. A Berechnen click runs
''' Validierung, gives oGK a fresh Zahlungsplan, embeds a new chart form bound to it, and computes
''' the plan without tax. The chart form's SteuerChanged event reruns the calculation with its chart
''' choice and tax flag. The closing buttons only hide the form, and the caller then reads
''' GetResult.
''' </summary>
Public Class Form_Tagesgeld_Berechnungsbeispiel
    'Berechnung zur Übung

#Region "Member"
    Private oForm As New Class_Fenster(Me)

    Dim AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Starts as Abbruch, so GetResult reports a cancel unless but_uebernehmen was clicked.
    ''' </summary>
    Dim Result As eAenderArt = eAenderArt.Abbruch    'einen Wert setzen 
    Dim DGV_eingerichtet As Boolean = False

    Dim oGK As New Class_Girokonto
    ''' <summary>
    ''' Passed to Class_InternetInfo.Get_wwwAdresse to choose the page shown on the information tab.
    ''' </summary>
    Dim FormNr As Int64 = 8
    Dim FInfo As Form ' Formular für die Anzeige der Internetinformationen
    Dim fDiaZP As Form_ChartZP
    ''' <summary>
    ''' Chart selection passed to fDiaZP.Aufruf. It is updated by SteuerChanged and when the chart
    ''' tab is left.
    ''' </summary>
    Dim CZWahl As Byte = 1    '1 = Tagesgeldkonto
#End Region

    Sub New(ByVal Aenderart_ As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        oForm.FormStarten()
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(250, 249, 245), Color.FromArgb(192, 192, 168), 90)
        ' The string argument goes through CByte, so a non-numeric value throws here. The takeover
        ' button is shown only in Neu mode.
        AenderArt = CByte(Aenderart_)

        If AenderArt = eAenderArt.Neu Then
            but_uebernehmen.Visible = True
        End If

        'Validierungswerte setzen und nicht belegte Felder entfernen
        Startvalidierung()

        ListenLaden()
    End Sub

#Region "Shared Methods"


    Private Sub Startvalidierung()
        DTP_Anlagedatum.ShowCheckBox = False
        TxtpZinssatz.MaxLength = 100
        DTP_faellig.ShowCheckBox = False
    End Sub
    Private Sub ListenLaden()

        'Intervall füllen
        Service.ComboFuellen_Listen(ComiIntervall, "intervallow", False)
    End Sub

    Private Sub TxtLAnlagedauer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtiAnlagedauer.Validated
        ' Duration and end date exclude each other. A valid duration clears the end date, and
        ' Int32.MinValue and Date.MinValue in Tag mark a field as empty.
        If TxtiAnlagedauer.Tag <> Int32.MinValue Then
            txtdAnlageBis.Text = ""
            txtdAnlageBis.Tag = Date.MinValue
        End If
    End Sub
    Private Sub txtdAnlageBis_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdAnlageBis.Validated

        ' Mirror of the duration handler: a valid end date clears the duration so that Validierung
        ' derives it again.
        If txtdAnlageBis.Tag <> Date.MinValue Then
            TxtiAnlagedauer.Tag = Int32.MinValue
            TxtiAnlagedauer.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first failed check, since Exit Function yields the Boolean default. It
    ''' also derives whichever of duration and end date was left empty, writing both Tag and Text.
    ''' </summary>
    Private Function Validierung() As Boolean
        oForm.STEtoTag()

        Dim ZInt As Byte

        Dim Valid As Boolean = False

        Dim oVali As New Validierung1
        oVali.TabCon = TabControl1
        oVali.TabPageNr = 0

        With oVali

            'übernommene Werte im Berechnungsblatt überprüfen
            If .Pruefe_Betrag(txtwAnlagebetrag, True, 2, 0, 0) <> "" Then
                Exit Function
            End If
            If .Pruefe_GanzZahl(TxtiAnlagedauer, False, 2, 1, 300) <> "" Then
                Exit Function
            End If
            If .Pruefe_Datum(txtdAnlageBis, False, #12/30/1899#, #12/30/1899#) <> "" Then
                Exit Function
            End If
            ' Both sentinels set means neither a duration nor an end date was given.
            If txtdAnlageBis.Tag = Date.MinValue And TxtiAnlagedauer.Tag = Int32.MinValue Then
                Class_Fehler.Validierungsfehler(TxtiAnlagedauer, 1, "Anlagezeitraum",
                                                "Anlagedauer oder Enddatum ('Anlage bis') erfassen")
                Exit Function
            Else
                If txtdAnlageBis.Tag <> Date.MinValue Then
                    ' The end date must lie strictly after the start date, so equal dates are
                    ' rejected.
                    If DTP_Anlagedatum.Value >= txtdAnlageBis.Tag Then
                        Class_Fehler.Validierungsfehler(txtdAnlageBis, 1, "Anlagezeitraum",
                                                        "Enddatum liegt vor dem Startdatum")
                        Exit Function
                    Else
                        ' DateDiff by month counts calendar-month boundaries and ignores the day.
                        ' From the 20th of one month to the 5th of the month six later gives 6.
                        TxtiAnlagedauer.Tag = DateDiff(DateInterval.Month, DTP_Anlagedatum.Value, CDate(txtdAnlageBis.Tag))
                        TxtiAnlagedauer.Text = TxtiAnlagedauer.Tag.ToString
                    End If
                End If

                ' Reached with an empty end date only when a duration alone was entered. AddMonths
                ' clamps the day to the target month's length, so one month after the 31st lands
                ' on the last day of a shorter month.
                If txtdAnlageBis.Tag = Date.MinValue And TxtiAnlagedauer.Tag <> Int32.MinValue Then
                    txtdAnlageBis.Tag = DTP_Anlagedatum.Value.AddMonths(CInt(TxtiAnlagedauer.Tag))
                    txtdAnlageBis.Text = CDate(txtdAnlageBis.Tag).ToShortDateString
                End If
            End If

            If .Pruefe_DoubleZahl(TxtpZinssatz, True, 2, 0, 100) <> "" Then
                Exit Function
            End If
            If .Pruefe_comi(ComiIntervall, True) <> "" Then
                Exit Function
            End If
            ZInt = CByte(ComiIntervall.Tag)
            Valid = True
        End With
        Return Valid
    End Function

    ' Buttons ************************************

    Private Sub but_Schliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_schliessen.Click

        Result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    Private Sub but_uebernehmen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_uebernehmen.Click

        ' Signals takeover to the caller. The form is hidden, not closed, so its values stay
        ' readable.
        Result = eAenderArt.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Meant to be read after one of the buttons has hidden the form.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

#End Region

    Private Sub but_InfoZinsfälligkeit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoZinsfälligkeit.Click
        oForm.FeldInfo("Info Fälligkeitsdatum",
                       "Tag und Monat wird in Verbindung mit dem 'Intervall' zur Berechnung der Fälligkeitstermine verwendet." & vbCrLf &
                       "Das Jahr ist unbedeutend.", but_InfoZinsfälligkeit)

    End Sub
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPageInformationen.Enter
        ' Embedded once, on the first entry to the tab. If the constructor throws, FInfo stays
        ' Nothing and the next entry tries again.
        If FInfo Is Nothing Then   'Formular einbetten, wenn es noch nicht existiert
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)     'Formular einem Tabpage zuordnen
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub


    Private Sub but_Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Berechnen.Click
        ' The calculation reads the Tag values that Validierung sets, so it must not run when
        ' validation fails.
        If Not Validierung() Then Exit Sub

        'Einbetten des Formulares mit Zahlungsplan und Chart
        oGK.oZP = New Class_Zahlungsplan        'neue Instanz, weil schon darin gespeichert sein kann
        ChZP_einbetten()

        Zahlungsplan_berechnen_1(False)
    End Sub

    ''' <summary>
    ''' The previous chart form is unhooked, removed and disposed first. This keeps a single
    ''' SteuerChanged handler and stops an old chart from showing the replaced plan.
    ''' </summary>
    Private Sub ChZP_einbetten()
        If fDiaZP IsNot Nothing Then
            RemoveHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen
            PanelDiaZP.Controls.Remove(fDiaZP)
            fDiaZP.Dispose()
        End If
        'Formular einbetten
        fDiaZP = New Form_ChartZP(oGK.oZP)
        AddHandler fDiaZP.SteuerChanged, AddressOf Zahlungsplan_berechnen

        With fDiaZP
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.PanelDiaZP.Controls.Add(fDiaZP)   'Formular einem Tabpage zuordnen
            fDiaZP.BringToFront()
            fDiaZP.Show()
        End With
    End Sub

    ''' <summary>
    ''' Handler for the chart form's SteuerChanged. It keeps the chart choice, then recalculates
    ''' with the requested tax setting.
    ''' </summary>
    Private Sub Zahlungsplan_berechnen(ByVal czwahl1 As Byte, ByVal mitSteuer As Boolean)
        CZWahl = czwahl1
        Zahlungsplan_berechnen_1(mitSteuer)
    End Sub
    ''' <summary>
    ''' Needs a prior successful Validierung and an embedded fDiaZP, since it reads the validated
    ''' Tags and finishes by calling fDiaZP.Aufruf.
    ''' </summary>
    Private Sub Zahlungsplan_berechnen_1(ByVal mitSteuer As Boolean)

        Dim Betrag As Double
        Dim ZInt As Byte
        Dim AnlDatum, AblDatum, FaelligDatum As Date
        Dim ZinsSatz As Double
        Dim AnlDauer As Int32
        Dim Kirchensteuer As Boolean : Dim jnZastBefreit As Boolean : Dim KISt As Double

        'Parameter Zahlungsplan
        M_Prog.oPersonen.SteuerZastKirche(1, jnZastBefreit, Kirchensteuer, KISt) '1 = Kirchengliedschaft 1.Person (hier gibt's noch keine Steuerdatei)
        ' Church-tax membership and rate are taken from person 1 and passed with the tax flag into
        ' the plan's settings.
        oGK.oZP.Vorgaben_Setzen(mitSteuer, True, Kirchensteuer, False, KISt, 0, 2000, 0)

        'Parameter vom Formular
        ZInt = CByte(ComiIntervall.Tag)                     'Zinsintervall
        Betrag = CDbl(txtwAnlagebetrag.Tag)                 'Betrag
        AnlDatum = DTP_Anlagedatum.Value.Date               'Datum der Anlage

        ZinsSatz = CDbl(TxtpZinssatz.Tag)                   'Zinssatz
        AnlDauer = CInt(TxtiAnlagedauer.Tag)                'Dauer in Monaten
        FaelligDatum = CDate(DTP_faellig.Value)             'Fälligkeitsdatum
        ' The end date is derived again from the duration when it is still empty. Otherwise the
        ' stored end date is used without its time part.
        If txtdAnlageBis.Tag = Date.MinValue Then
            AblDatum = AnlDatum.AddMonths(AnlDauer)
            txtdAnlageBis.Text = AblDatum.ToShortDateString
        Else
            AblDatum = CDate(txtdAnlageBis.Tag).Date
        End If

        'Zahlungsplan erstellen
        oGK.Zahlungsplan_Fuellen(Betrag, AnlDatum, AblDatum, ZinsSatz, ZInt, FaelligDatum)

        'Ergebnis darstellen
        lblwAnlagebetrag.Text = Format(Betrag, "n")
        ' Read from oZP, which Zahlungsplan_Fuellen has just filled.
        lblwEndguthaben.Text = Format(oGK.oZP.GetEndKapital, "n")
        lblwGesamtzins.Text = Format(oGK.oZP.GetGesamtzinsen, "n")

        ' Redraws the chart with the current chart selection.
        fDiaZP.Aufruf(CZWahl, False, False, False)
    End Sub

    Private Sub TabPageZPChart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZPChart.Leave
        ' Keeps the chart chosen on the tab, so the next Berechnen shows the same chart type.
        If Not fDiaZP Is Nothing Then CZWahl = fDiaZP.CZWahl
    End Sub
End Class
