' Builds a loan repayment schedule for an annuity loan or a bullet loan as rows in an in-memory
' DataTable, and reads the loan's current figures back out of it. StartDaten_uebergeben stores the
' contract start values. Tilgungsplan_erstellen first runs a check. Tilgungsplan_Erstellen_1 then
' appends one event row per change record in dtA, plus rows for scheduled interest dates, annuity
' dates and the loan end. PlanFertigstellen sorts these rows by date and type and walks them in
' order, carrying capital, rate and accrued interest from each row to the next. Change records are
' loaded from and saved to the Aenderungsdaten table through oAendDaten, and
' AktuelleDatenZurueckgeben reads the computed rows dated up to today.
Partial Public Class Class_TP_Annuitaetendarlehen
    ''' <summary>
    ''' Key of the linked record. It filters the change records, and both StartDaten_uebergeben and
    ''' the ID_VermVerb property overwrite it.
    ''' </summary>
    Private ID As Guid = Guid.Empty
    ''' <summary>
    ''' Wrapper over the Aenderungsdaten table. Loading, single-record lookup, new rows and saving
    ''' of change records all go through this one object.
    ''' </summary>
    Private oAendDaten As New Class_DBTabelle2("Aenderungsdaten", M_Prog.oDB.Conn)
    ''' <summary>
    ''' Change records for this ID, ordered by date and then type. Tilgungsplan_Erstellen_1 walks
    ''' them row by row and expects this table to be loaded already.
    ''' </summary>
    Private dtA As DataTable
    ''' <summary>
    ''' Schedule table whose columns the constructor defines. It is cleared at the start of every
    ''' calculation, so the rows always belong to the latest run.
    ''' </summary>
    Private dt As New DataTable
    ''' <summary>
    ''' Sorted view over dt, built by PlanFertigstellen. It stays Nothing until the first run, and
    ''' GetDV, the totals properties and AktuelleDatenZurueckgeben all read from it.
    ''' </summary>
    Private dv As DataView
    Private Darlehensart As DarlArt
    ''' <summary>
    ''' Date.MinValue unless set. For an annuity loan an end row is added only when this date is
    ''' later than the first payout.
    ''' </summary>
    Private Darlehensende As Date = Date.MinValue
    Private VoraussDarlehensende As Date = Date.MinValue
    Private Darlehensbetrag_Start As Double
    Public AusbezahlterBetrag As Double
    Public NochNichtAusbezahlterBetrag As Double
    ''' <summary>
    ''' The creation row is dated one day before this date, and generated interest dates on or
    ''' before it are skipped.
    ''' </summary>
    Private ErsteAuszahlungAm As Date = Date.MinValue
    Private Darlehensbetrag_aktuell As Double
    Private Annuitaet_Start As Double
    Private Annuitaet_temp As Double
    Private Annuitaet_aktuell As Double
    Private Zinssatz_Start As Double
    Private Zinssatz_temp As Double
    Private Zinssatz_aktuell As Double
    Private ZinsFestBis_Start As Date
    Private ZinsFestBis_Aktuell As Date
    Private FaelligAnn_Start As Date
    ''' <summary>
    ''' True when the first due date is a month end. It switches the February day corrections in
    ''' PlanFertigstellen and the month-end snapping of interest dates.
    ''' </summary>
    Private jnFaelligLetzterDesMonats As Boolean = False
    Private Intervall_Start As Byte
    Private Intervall_Aktuell As Byte
    Private Datum_AktuelleDaten As Date
    ''' <summary>
    ''' Passed unchanged into every day-count and interest call. Nothing in this class reassigns it,
    ''' so it keeps its initial 0.
    ''' </summary>
    Private ZBM As Byte = 0
    ''' <summary>
    ''' True only after a run in which neither the check nor PlanFertigstellen returned error text.
    ''' AktuelleDatenZurueckgeben does nothing while it is False.
    ''' </summary>
    Public TP_berechnet As Boolean = False
    ''' <summary>
    ''' PlanFertigstellen sets this to IT_FEHLER.FATALER_FEHLER when the schedule is invalid.
    ''' TP_sFehler holds the matching messages, one per line.
    ''' </summary>
    Public TP_Fehler As Byte = 0
    Public TP_sFehler As String = ""

    ''' <summary>
    ''' Defines the schedule columns. Besides the Art codes listed next to the Art column, the row
    ''' builders also use 11 for the loan end and 12 for a balance adjustment.
    ''' </summary>
    Public Sub New()
        With Me.dt
            .Columns.Add("Art", GetType(System.Byte))        '0=Anlage, 1=DarlAuszahlung, 2=Disagio&Gebuehr, 3=ZinssatzAend, 4=Sondertilgung, 5=TilgungsAend, 6=AnnitaetenhoeheAend, 7=Tilgungsstrecke, 8=ZinsUnterbrechung, 9=Zinsen, 10=Annuitaet
            .Columns.Add("Datum", GetType(System.DateTime))
            .Columns.Add("Tage", GetType(System.Int32))
            ' AltKapital is the capital before the row's event and Kapital the capital after it.
            ' Each row's AltKapital is copied from the previous row's Kapital.
            .Columns.Add("AltKapital", GetType(System.Double))
            .Columns.Add("sText", GetType(System.String))
            .Columns.Add("Zinssatz", GetType(System.Double))
            .Columns.Add("Zins", GetType(System.Double))
            ' aufgZins holds interest accrued but not yet charged. Rows of Art 9, 10 and 11 move
            ' it into bezZins and reset it to 0.
            .Columns.Add("aufgZins", GetType(System.Double))
            .Columns.Add("bezZins", GetType(System.Double))
            .Columns.Add("Tilgung", GetType(System.Double))
            .Columns.Add("Annuitaet", GetType(System.Double))
            .Columns.Add("Sondertilgung", GetType(System.Double))
            .Columns.Add("Auszahlung", GetType(System.Double))
            .Columns.Add("Kapital", GetType(System.Double))
            ' Always computed as bezZins plus Tilgung, so it holds what falls due on that row.
            .Columns.Add("FaelligeRate", GetType(System.Double))
            .Columns.Add("Intervall", GetType(System.Int32))
            ' On Art 3 and 4 rows, True means the row brings its own new annuity; False means it
            ' takes over the previous row's annuity.
            .Columns.Add("Anpassung", GetType(System.Boolean))
            .Columns.Add("ZinsFestBis", GetType(System.DateTime))
        End With
    End Sub
    Public Property ID_VermVerb() As Guid
        Set(ByVal Value As Guid)
            Me.ID = Value
        End Set
        Get
            Return Me.ID
        End Get
    End Property
    ''' <summary>
    ''' The property has no declared type. Each read reloads the change records from the database
    ''' and returns the DataTable dtA, not a view.
    ''' </summary>
    Public ReadOnly Property Get_DV_Aenderungsdaten()
        Get
            Call Aenderungsdaten_AusDBfuellen()
            Return Me.dtA
        End Get
    End Property
    Private Sub Aenderungsdaten_AusDBfuellen()
        With Me
            ' Ordering by date and then type means same-day changes reach Tilgungsplan_Erstellen_1
            ' in type order.
            .oAendDaten.DT_aus_DB_fuellen("Select * From Aenderungsdaten WHERE ID__idVermVerb = {Guid {" & .ID.ToString & "}} ORDER BY Dat_Datum, byt_Art")
            .dtA = .oAendDaten.Get_DT
        End With
    End Sub
    ''' <summary>
    ''' Loads the single change record with the given key into oAendDaten and returns it, or Nothing
    ''' when none was found.
    ''' </summary>
    Public Function GetAendDataRow(ByVal ID_Aend) As DataRow
        With Me
            .oAendDaten.DT_aus_DB_fuellen_Ein_Datensatz(ID_Aend)
            Dim DR As DataRow = .oAendDaten.Get_DataRow
            If DR Is Nothing Then
                Return Nothing
            Else
                Return DR
            End If
        End With
    End Function
    ''' <summary>
    ''' Returns a blank row shaped like the change table. Callers fill it, hand it back through
    ''' SetAendNeueDR and then call AenderungsDaten_speichern_in_DB to write it.
    ''' </summary>
    Public Function GetAendNeueDR() As DataRow
        With Me
            Dim DR As DataRow = .oAendDaten.Get_NeueDataRow
            Return DR
        End With
    End Function
    Public Sub SetAendNeueDR(ByVal DR As DataRow)
        With Me
            .oAendDaten.NeueZeile_zu_DT_Hinzufuegen(DR)
        End With
    End Sub
    ''' <summary>
    ''' Writes all pending changes held by oAendDaten, including rows added through SetAendNeueDR.
    ''' </summary>
    Public Sub AenderungsDaten_speichern_in_DB()
        With Me
            .oAendDaten.Daten_Speichern_in_DB()
        End With
    End Sub
    ''' <summary>
    ''' Maps the numeric loan-type code to DarlArt: 301010000 is an annuity loan and 301020000 a
    ''' bullet loan. Any other code leaves Darlehensart as it was, which for a new instance is
    ''' Annuitaetendarlehen (0).
    ''' </summary>
    Public Sub StartDaten_uebergeben(ByVal DarlehensArt_ As Long, ByVal StartDarlehensbetrag As Double, ByVal StartAnnuitaet As Double, ByVal StartZinssatz As Double, ByVal FaelligkeitErste As Date, ByVal StartIntervall As Byte, ByVal startZinsFestBis As Date, ByVal ID_VermVerb As Guid, ByVal Vertragsdatum As Date, ByVal DarlehensEnde As Date)
        Select Case DarlehensArt_
            Case 301010000
                Me.Darlehensart = DarlArt.Annuitaetendarlehen
            Case 301020000
                Me.Darlehensart = DarlArt.Festdarlehen
        End Select
        Me.Darlehensbetrag_Start = StartDarlehensbetrag
        Me.Annuitaet_Start = StartAnnuitaet
        Me.Zinssatz_Start = StartZinssatz
        Me.FaelligAnn_Start = FaelligkeitErste
        Me.Intervall_Start = StartIntervall
        Me.ZinsFestBis_Start = startZinsFestBis
        Me.ID = ID_VermVerb
        Me.Darlehensende = DarlehensEnde
        ' Sets the month-end flag. In February only the last day counts, so 28.02.2023 and
        ' 29.02.2024 set it but 28.02.2024 does not. Any other month sets it on day 30 or 31,
        ' which includes 30 January.
        If Me.FaelligAnn_Start.Month = 2 Then
            If Me.FaelligAnn_Start.Day = Date.DaysInMonth(Me.FaelligAnn_Start.Year, Me.FaelligAnn_Start.Month) Then
                Me.jnFaelligLetzterDesMonats = True
            End If
        Else
            If Me.FaelligAnn_Start.Day > 29 Then
                Me.jnFaelligLetzterDesMonats = True
            End If
        End If
        ' Day 31 is moved to 30 so that stepping by AddMonths keeps day 30 in every long month.
        ' For example, 31.01.2024 becomes 30.01.2024.
        If Me.FaelligAnn_Start.Day = 31 Then
            Me.FaelligAnn_Start = Me.FaelligAnn_Start.AddDays(-1)
        End If
    End Sub
    ''' <summary>
    ''' Resets the error state, then runs the check. Non-empty text from the check or from
    ''' PlanFertigstellen ends the run with TP_berechnet False and the text in TP_sFehler.
    ''' </summary>
    Public Sub Tilgungsplan_erstellen()
        Me.TP_Fehler = 0
        Me.TP_sFehler = ""
        Dim retWert
        retWert = VorTpRechnen_LadenUndPruefen()
        If retWert <> "" Then
            Me.TP_sFehler = retWert
            Me.TP_berechnet = False
            Exit Sub
        End If
        Tilgungsplan_Erstellen_1()
        retWert = PlanFertigstellen()
        If retWert <> "" Then
            Me.TP_sFehler = retWert
            Me.TP_berechnet = False
            Exit Sub
        End If
        Me.TP_sFehler = ""
        Me.TP_berechnet = True
    End Sub
    ''' <summary>
    ''' Appends event rows to dt in no particular date order; PlanFertigstellen sorts them
    ''' afterwards. It needs dtA, ErsteAuszahlungAm and the start values to be set first.
    ''' </summary>
    Private Sub Tilgungsplan_Erstellen_1()
        Do_1NeueBerechnung()
        ' Dating the creation row one day before the first payout keeps it ahead of every event
        ' dated on or after that payout. PlanFertigstellen rejects the plan unless its first
        ' sorted row is this Art 0 row.
        Dim Datum_VorherigeZahlung As Date = Me.ErsteAuszahlungAm.AddDays(-1)
        Do_Anlage(Datum_VorherigeZahlung, Me.Zinssatz_Start, Me.Annuitaet_Start, Me.Intervall_Start, Me.ZinsFestBis_Start)
        ' Change types 1, 2, 3, 4, 6 and 12 become schedule rows. Records of any other type are
        ' skipped here.
        For i As Integer = 0 To Me.dtA.Rows.Count - 1
            Select Case Me.dtA.Rows(i)("byt_Art")
                Case 1  ' Darlehensauszahlung
                    Do_Auszahlung(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"))
                Case 2  ' Darlehens auszahlung+Disagio+Gebühr
                    Do_AuszahlungDisagioGebuehr(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"), Me.dtA.Rows(i)("txt_Art"))
                Case 3  ' Zinssatzänderung
                    ' An open-ended rate change passes 1.1.1900 as its end date.
                    ' Do_Zinssatzaenderung turns that date into Date.MinValue, meaning a variable
                    ' rate.
                    If IsDBNull(Me.dtA.Rows(i)("dat_DatumBis")) Then
                        Do_Zinssatzaenderung(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"), Me.dtA.Rows(i)("wae_Wert2"), Me.dtA.Rows(i)("jn__Aend"), #1/1/1900#)
                    Else
                        Do_Zinssatzaenderung(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"), Me.dtA.Rows(i)("wae_Wert2"), Me.dtA.Rows(i)("jn__Aend"), Me.dtA.Rows(i)("dat_DatumBis"))
                    End If
                Case 4  ' Sondertilgung
                    Do_Sondertilgung(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"), Me.dtA.Rows(i)("wae_Wert2"), Me.dtA.Rows(i)("jn__Aend"))
                Case 6  ' Annuitätenhöhen Änderung
                    Do_Annuitaetenhoehe(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"))
                Case 12 ' Darlehensstand anpassen (Bubble)
                    Do_DarlehensstandAnpassen(Me.dtA.Rows(i)("dat_Datum"), Me.dtA.Rows(i)("wae_Wert"))
            End Select
        Next i
        ' Annuity dates start at the first due date and follow every Intervall_Start months. The
        ' check runs after each add, so the last date added is the first one beyond 50 years after
        ' the start.
        If Me.Darlehensart = DarlArt.Annuitaetendarlehen Then
            Dim _intervall As Integer = Me.Intervall_Start
            Dim xAnnuitAb As Date = Me.FaelligAnn_Start
            ' For a start on the last day of February, the second date is snapped to its month
            ' end, with 31 turned into 30, and later dates step from it. Example with a monthly
            ' interval: 28.02.2023, 30.03.2023, 30.04.2023, and eleven months after 30.03.2023
            ' comes 29.02.2024.
            If xAnnuitAb.Month = 2 And xAnnuitAb.Day = Date.DaysInMonth(xAnnuitAb.Year, xAnnuitAb.Month) Then
                Do_Annuitaet(xAnnuitAb)          'Beginn des Bestehens der Annuität mit dem Start-Jahr
                Dim xAnnuitAb1 As Date = Me.FaelligAnn_Start.AddMonths(_intervall)
                xAnnuitAb1 = New Date(xAnnuitAb1.Year, xAnnuitAb1.Month, Date.DaysInMonth(xAnnuitAb1.Year, xAnnuitAb1.Month))
                If xAnnuitAb1.Day = 31 Then xAnnuitAb1 = xAnnuitAb1.AddDays(-1)
                Do_Annuitaet(xAnnuitAb1)        'Ende des Bestehens der Annuität, Beginn auch des Bestehens einer neuen (gleichen) Annuität
                Do
                    xAnnuitAb = xAnnuitAb1.AddMonths(_intervall)
                    Do_Annuitaet(xAnnuitAb)
                    _intervall += Intervall_Start
                Loop While xAnnuitAb <= Me.FaelligAnn_Start.AddYears(50)
            Else
                ' Each date is the start date plus a growing multiple of the interval, not the
                ' previous date plus one step. With a monthly start of 30.01.2023 this gives
                ' 28.02.2023 and then 30.03.2023, so a clamped short month does not shift later
                ' dates.
                Do_Annuitaet(xAnnuitAb)
                Do
                    xAnnuitAb = Me.FaelligAnn_Start.AddMonths(_intervall)
                    Do_Annuitaet(xAnnuitAb)
                    _intervall += Intervall_Start
                Loop While xAnnuitAb <= Me.FaelligAnn_Start.AddYears(50)
            End If
            ' With Darlehensende still at Date.MinValue no end row is added. The annuity rows and
            ' the cleanup in PlanFertigstellen then decide where the plan stops.
            If Me.Darlehensende > Me.ErsteAuszahlungAm Then
                Do_DarlehensEnde(Me.Darlehensende)
            End If
            ' Alle Zinstage für die Annuitätendarlehen berechnen
            _intervall = Me.Intervall_Start
            ' Generates interest dates between the first payout and the first annuity. Stepping
            ' starts one year before the payout year at the due day and stops on reaching
            ' FaelligAnn_Start. Example with payout 15.03.2023, first due 30.06.2023 and a
            ' quarterly interval: 30.09.2022 and 30.12.2022 are skipped, 30.03.2023 gets an
            ' interest row, and 30.06.2023 ends the loop.
            Dim xAnnuitAb_ZinsLetztesJahr As Date = Me.FaelligAnn_Start
            Dim xAnnuitAb_ZinsErstesJahr = DateSerial(Me.ErsteAuszahlungAm.Year - 1, FaelligAnn_Start.Month, FaelligAnn_Start.Day)
            Do
                xAnnuitAb_ZinsLetztesJahr = xAnnuitAb_ZinsErstesJahr.AddMonths(_intervall)
                ' For month-end loans the date is snapped to the month end, with 31-day months
                ' using 30. This matches the day-31 adjustment in StartDaten_uebergeben, so
                ' equality with FaelligAnn_Start can be reached.
                If Me.jnFaelligLetzterDesMonats Then xAnnuitAb_ZinsLetztesJahr = New Date(xAnnuitAb_ZinsLetztesJahr.Year, xAnnuitAb_ZinsLetztesJahr.Month, IIf(Date.DaysInMonth(xAnnuitAb_ZinsLetztesJahr.Year, xAnnuitAb_ZinsLetztesJahr.Month) = 31, 30, Date.DaysInMonth(xAnnuitAb_ZinsLetztesJahr.Year, xAnnuitAb_ZinsLetztesJahr.Month)))
                If xAnnuitAb_ZinsLetztesJahr = Me.FaelligAnn_Start Then Exit Do
                If xAnnuitAb_ZinsLetztesJahr > Me.ErsteAuszahlungAm Then
                    Do_Zinsen(xAnnuitAb_ZinsLetztesJahr)
                End If
                _intervall += Me.Intervall_Start
            Loop While xAnnuitAb_ZinsLetztesJahr < Me.FaelligAnn_Start
        End If
        ' A bullet loan has no annuity rows. Interest dates run up to Darlehensende, and the end
        ' row that is always added repays the whole remaining capital.
        If Me.Darlehensart = DarlArt.Festdarlehen Then
            ' Alle Zinstage für die Festdarlehen berechnen
            Dim _intervall As Integer = Me.Intervall_Start
            Dim xAnnuitAb_ZinsLetztesJahr As Date = Me.FaelligAnn_Start
            Dim xAnnuitAb_ZinsErstesJahr = DateSerial(Me.ErsteAuszahlungAm.Year - 1, xAnnuitAb_ZinsLetztesJahr.Month, xAnnuitAb_ZinsLetztesJahr.Day)
            ' j stays fixed while the interval multiple grows, for the same reason as the annuity
            ' dates: clamped months do not shift later dates.
            Dim j As Date = xAnnuitAb_ZinsErstesJahr
            Do
                xAnnuitAb_ZinsLetztesJahr = j.AddMonths(_intervall)
                If Me.jnFaelligLetzterDesMonats Then xAnnuitAb_ZinsLetztesJahr = New Date(xAnnuitAb_ZinsLetztesJahr.Year, xAnnuitAb_ZinsLetztesJahr.Month, IIf(Date.DaysInMonth(xAnnuitAb_ZinsLetztesJahr.Year, xAnnuitAb_ZinsLetztesJahr.Month) = 31, 30, Date.DaysInMonth(xAnnuitAb_ZinsLetztesJahr.Year, xAnnuitAb_ZinsLetztesJahr.Month)))
                If xAnnuitAb_ZinsLetztesJahr = Me.Darlehensende Then Exit Do
                If xAnnuitAb_ZinsLetztesJahr > Me.ErsteAuszahlungAm Then
                    Do_Zinsen(xAnnuitAb_ZinsLetztesJahr)
                End If
                _intervall += Me.Intervall_Start
            Loop While xAnnuitAb_ZinsLetztesJahr < Me.Darlehensende
            Do_DarlehensEnde(Me.Darlehensende)
        End If
    End Sub
    ''' <summary>
    ''' Clearing dt keeps rows from an earlier run from piling up when the plan is recalculated.
    ''' </summary>
    Private Sub Do_1NeueBerechnung()
        Me.dt.Clear()
    End Sub
    ''' <summary>
    ''' Starts the plan with all amounts at 0, so the first payout row builds capital from nothing.
    ''' Its Zinssatz and Intervall are the starting values that PlanFertigstellen fills forward into
    ''' rows that have none.
    ''' </summary>
    Private Sub Do_Anlage(ByVal Datum As Date, ByVal Zinssatz As Double, ByVal Annuitaet As Double, ByVal Intervall As Integer, ByVal Zinsfestbis As Date)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 0
        DR("Datum") = Datum
        DR("Tage") = 0
        DR("AltKapital") = 0
        DR("sText") = "Anlage Darlehen, Zinssatz: " & Format(Zinssatz, "#0.00#")
        DR("Zinssatz") = Zinssatz
        DR("Zins") = 0
        DR("aufgZins") = 0
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = Annuitaet
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Kapital") = 0
        DR("FaelligeRate") = 0
        DR("Intervall") = Intervall
        ' A Date.MinValue fixed-until date is stored as DBNull. AktuelleDatenZurueckgeben's IsDate
        ' test then reports it as Date.MinValue.
        If Zinsfestbis = Date.MinValue Then
            DR("ZinsFestBis") = DBNull.Value
        Else
            DR("ZinsFestBis") = Zinsfestbis
        End If
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' Only the given columns are preset. PlanFertigstellen computes Tage, AltKapital, Zins,
    ''' aufgZins, Kapital and FaelligeRate, and the DBNull rate and interval are replaced by those
    ''' of the previous row.
    ''' </summary>
    Private Sub Do_Auszahlung(ByVal Datum As Date, ByVal Auszahlung As Double)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 1
        DR("Datum") = Datum
        DR("sText") = "Darlehensauszahlung  " & Format(Auszahlung, "n")
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = Auszahlung
        DR("Intervall") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' Same as a plain payout except for the caller-supplied label. The amount raises capital in
    ''' exactly the same way.
    ''' </summary>
    Private Sub Do_AuszahlungDisagioGebuehr(ByVal Datum As Date, ByVal Auszahlung As Double, ByVal sDamnumGebuehr As String)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 2
        DR("Datum") = Datum
        DR("sText") = sDamnumGebuehr & " " & Format(Auszahlung, "n")
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = Auszahlung
        DR("Intervall") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' 1.1.1900 is turned into Date.MinValue, which selects the "variable" label and is stored as
    ''' such in ZinsFestBis. Annuitaet is set only when Anpassung is True; otherwise
    ''' PlanFertigstellen copies the previous annuity into it.
    ''' </summary>
    Private Sub Do_Zinssatzaenderung(ByVal Datum As Date, ByVal Zinssatz As Double, ByVal Annuitaet As Double, ByVal Anpassung As Boolean, ByVal ZinsFestBis As Date)
        If ZinsFestBis = #1/1/1900# Then
            ZinsFestBis = Date.MinValue
        End If
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 3
        DR("Datum") = Datum
        If ZinsFestBis = Date.MinValue Then
            DR("sText") = "Zinssatzänderung  " & Format(Zinssatz, "#0.00#") & "% variabel"
        Else
            DR("sText") = "Zinssatzänderung  " & Format(Zinssatz, "#0.00#") & "%, fest bis " & ZinsFestBis.ToShortDateString
        End If
        If Anpassung Then DR("sText") += ", Neue Rate: " & Format(Annuitaet, "n")
        DR("Zinssatz") = Zinssatz
        DR("bezZins") = 0
        DR("Tilgung") = 0
        If Anpassung Then DR("Annuitaet") = Annuitaet Else DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Intervall") = DBNull.Value
        DR("Anpassung") = Anpassung
        DR("ZinsFestBis") = ZinsFestBis
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' The amount goes into Sondertilgung, which PlanFertigstellen subtracts from the previous
    ''' capital. Anpassung decides whether this row brings its own annuity, as for rate changes.
    ''' </summary>
    Private Sub Do_Sondertilgung(ByVal Datum As Date, ByVal Sondertilgung As Double, ByVal Annuitaet As Double, ByVal Anpassung As Boolean)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 4
        DR("Datum") = Datum
        DR("sText") = "Sondertilgung  " & Format(Sondertilgung, "n")
        If Anpassung Then DR("sText") += ", Neue Rate: " & Format(Annuitaet, "n")
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        If Anpassung Then DR("Annuitaet") = Annuitaet Else DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = Sondertilgung
        DR("Auszahlung") = 0
        DR("Intervall") = DBNull.Value
        DR("Anpassung") = Anpassung
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' Sets a new Intervall on the row. The forward fill in PlanFertigstellen then carries it to
    ''' later rows, and the label comes from M_EinAus.GetIntervall.
    ''' </summary>
    Private Sub Do_Tilgungsintervall(ByVal Datum As Date, ByVal Intervall As Integer)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 5
        DR("Datum") = Datum
        DR("sText") = "Neuer Zins-/Tilgungsintervall  " & M_EinAus.GetIntervall(Intervall)
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Intervall") = Intervall
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' The Art 6 case in PlanFertigstellen never overwrites Annuitaet, so this amount becomes the
    ''' annuity that later rows take over.
    ''' </summary>
    Private Sub Do_Annuitaetenhoehe(ByVal Datum As Date, ByVal Annuitaet As Double)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 6
        DR("Datum") = Datum
        DR("sText") = "Neue Annuität: " & Format(Annuitaet, "n")
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = Annuitaet
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Intervall") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' A marker row only. PlanFertigstellen computes the interest charged on this date and sets its
    ''' repayment to 0.
    ''' </summary>
    Private Sub Do_Zinsen(ByVal Datum As Date)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 9
        DR("Datum") = Datum
        DR("sText") = "Zinsen"
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Intervall") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' A marker row only. PlanFertigstellen takes the annuity from the previous row and splits it
    ''' into interest and repayment.
    ''' </summary>
    Private Sub Do_Annuitaet(ByVal Datum As Date)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 10
        DR("Datum") = Datum
        DR("sText") = "Annuität"
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Intervall") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' bezZins and Tilgung are left unset because PlanFertigstellen fills them. It charges the
    ''' accrued interest and repays all remaining capital on this row.
    ''' </summary>
    Private Sub Do_DarlehensEnde(ByVal Datum As Date)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 11
        DR("Datum") = Datum
        DR("sText") = "Darlehensende"
        DR("Zinssatz") = DBNull.Value
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Intervall") = DBNull.Value
        DR("Anpassung") = False
        DR("ZinsFestBis") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' Kapital is preset to the target balance. PlanFertigstellen keeps this value instead of
    ''' recomputing it and compares it with the previous capital.
    ''' </summary>
    Private Sub Do_DarlehensstandAnpassen(ByVal Datum As Date, ByVal Darlehensstand As Double)
        Dim DR As DataRow = Me.dt.NewRow()
        DR("Art") = 12
        DR("Datum") = Datum
        DR("sText") = "Anpassung Darl.Stand"
        DR("Zinssatz") = DBNull.Value
        DR("bezZins") = 0
        DR("Tilgung") = 0
        DR("Annuitaet") = DBNull.Value
        DR("Sondertilgung") = 0
        DR("Auszahlung") = 0
        DR("Kapital") = Darlehensstand
        DR("Intervall") = DBNull.Value
        DR("Anpassung") = False
        DR("ZinsFestBis") = DBNull.Value
        Me.dt.Rows.Add(DR)
    End Sub
    ''' <summary>
    ''' Finishes the plan. It sorts the rows, fills missing rates and intervals forward, checks that
    ''' the first row is the creation row, and computes each row from its predecessor. It then
    ''' checks the balances and removes empty interest and annuity rows. The return value is the
    ''' collected error text, which is empty when the plan is valid.
    ''' </summary>
    Public Function PlanFertigstellen() As String
        Dim Art As Byte
        Dim aktDatum As Date
        Dim monatsDatum As Date
        Dim DR_AKT As DataRowView = Nothing
        Dim sFehler2 As String
        sFehler2 = ""
        ' Suchanlage des Zinssatzes
        Me.dt.TableName = "MyPlan"
        Me.dv = New DataView(Me.dt)
        Me.dv.RowFilter = ""
        ' Rows on the same date are processed in ascending Art order. A payout (1) comes before
        ' interest (9), interest before annuity (10), and the annuity before the loan end (11).
        Me.dv.Sort = "Datum, Art"
        Dim i As Integer
        Dim Zinssatz As Double
        Dim Intervall As Integer
        ' Forward fill for the rate. If the creation row has 3.5, a later DBNull row gets 3.5; a
        ' change row with 4.0 keeps it and passes 4.0 on to the rows after it.
        If IsDBNull(Me.dv(0)("Zinssatz")) Then
            Zinssatz = 0.0#
        Else
            Zinssatz = Me.dv(0)("Zinssatz")
        End If
        For i = 1 To Me.dv.Count - 1
            If Me.dv(i)("Zinssatz") Is DBNull.Value Then
                Me.dv(i)("Zinssatz") = Zinssatz
            Else
                Zinssatz = Me.dv(i)("Zinssatz")
            End If
        Next
        If IsDBNull(Me.dv(0)("Intervall")) Then
            Intervall = 0
        Else
            Intervall = Me.dv(0)("Intervall")
        End If
        For i = 1 To Me.dv.Count - 1
            If Me.dv(i)("Intervall") Is DBNull.Value Then
                Me.dv(i)("Intervall") = Intervall
            Else
                Zinssatz = Me.dv(i)("Intervall")
            End If
        Next
        ' DataTable "dt" Zeile für Zeile durchgehen
        If Me.dv(0)("Art") <> 0 Then
            Me.TP_Fehler = IT_FEHLER.FATALER_FEHLER
            Return "Der erste Datensatz im Tilgungsplan muss eine DarlehensAnlage sein."
        End If
        For i = 0 To Me.dv.Count - 1
            Art = Me.dv(i)("Art")
            Select Case Art
                Case 0      'DarlehensAnlage
                Case Is = 3                                                                                                     ' Zinssatzänderung
                    ' Interest up to the change is charged at DR_AKT's rate, the old one, because
                    ' the new rate sits on this row and applies only from here on.
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    aktDatum = DR_AKT("Datum")
                    ' After a month-end loan date of 28 February the day count drops by 2, and
                    ' after 29 February by 1. The Art 9 and 10 cases add the same amounts when
                    ' such a date ends a period, so the two adjustments cancel across that date.
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    ' Interest only accrues here and is carried in aufgZins until the next
                    ' interest, annuity or end row charges it.
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    ' New capital is the old capital plus payouts minus repayment and special
                    ' repayment, rounded to two decimals.
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden((Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung")), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")
                    ' Without Anpassung the previous annuity is taken over; with it the row keeps
                    ' the annuity set by Do_Zinssatzaenderung.
                    If Me.dv(i)("Anpassung") = False Then Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")
                Case Is = 4                                                                                                     ' Sondertilgung
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden(Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung"), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")
                    If Me.dv(i)("Anpassung") = False Then Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")

                ' Payouts and interval changes always take over the previous annuity. A payout of
                ' 100000 on capital 0 gives Kapital 100000.
                Case Is = 1, 2, 5                                                                        ' DarlehensAuszahlung, AuszahlungDisagioGebühr,Tilgungsintervall
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden(Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung"), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")

                ' Unlike the other cases, Annuitaet is not copied from DR_AKT, so the new amount
                ' stays on this row and flows on to later rows.
                Case Is = 6                                                                         'Annuitaetenhoehe-Aenderung
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden((Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung")), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")

                Case Is = 9                                                                                                     'Zinsen
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    monatsDatum = Me.dv(i)("Datum")
                    ' When this row itself falls on the last day of February for a month-end loan,
                    ' 2 days (after the 28th) or 1 day (after the 29th) are added.
                    If monatsDatum.Month = 2 And Me.jnFaelligLetzterDesMonats = True Then
                        If monatsDatum.Day = Date.DaysInMonth(monatsDatum.Year, monatsDatum.Month) Then
                            If monatsDatum.Day = 28 Then
                                Me.dv(i)("Tage") = Me.dv(i)("Tage") + 2
                            End If
                            If monatsDatum.Day = 29 Then
                                Me.dv(i)("Tage") = Me.dv(i)("Tage") + 1
                            End If
                        End If
                    End If
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    ' All accrued interest falls due now and aufgZins restarts at 0. There is no
                    ' repayment, so FaelligeRate equals the interest.
                    Me.dv(i)("bezZins") = Me.dv(i)("aufgZins")
                    Me.dv(i)("aufgZins") = 0
                    Me.dv(i)("Tilgung") = 0
                    Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden(Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung"), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")

                Case Is = 10                                                                                                        ' Annuitaet
                    Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    monatsDatum = Me.dv(i)("Datum")
                    If monatsDatum.Month = 2 And Me.jnFaelligLetzterDesMonats = True Then
                        If monatsDatum.Day = Date.DaysInMonth(monatsDatum.Year, monatsDatum.Month) Then
                            If monatsDatum.Day = 28 Then
                                Me.dv(i)("Tage") = Me.dv(i)("Tage") + 2
                            End If
                            If monatsDatum.Day = 29 Then
                                Me.dv(i)("Tage") = Me.dv(i)("Tage") + 1
                            End If
                        End If
                    End If
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = Class_KfmRechnen.KfmRunden(DR_AKT("aufgZins") + Me.dv(i)("Zins"), 2)
                    Me.dv(i)("bezZins") = Me.dv(i)("aufgZins")
                    Me.dv(i)("aufgZins") = 0
                    ' Repayment is the annuity minus the rounded interest, floored at 0 and capped
                    ' at the old capital. Example with annuity 500 and interest 5 on capital 1000:
                    ' Tilgung 495 leaves Kapital 505. When capital is only 7.50 the repayment is
                    ' capped to 7.50, leaving 0; later annuity rows then show 0 capital and 0
                    ' rate.
                    If Me.dv(i)("Annuitaet") - Me.dv(i)("bezZins") <= Me.dv(i)("AltKapital") Then
                        Me.dv(i)("Tilgung") = Class_KfmRechnen.KfmRunden(Me.dv(i)("Annuitaet") - Me.dv(i)("bezZins"), 2)
                        If Me.dv(i)("Tilgung") < 0 Then Me.dv(i)("Tilgung") = 0
                    Else
                        Me.dv(i)("Tilgung") = Me.dv(i)("AltKapital")
                    End If
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden(Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung"), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")

                ' The loan end charges all accrued interest and repays the whole old capital, so
                ' Kapital ends at 0 unless the row also carries a payout or special repayment.
                Case Is = 11                                                                                            ' Darlehensende
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    Me.dv(i)("bezZins") = Me.dv(i)("aufgZins")
                    Me.dv(i)("aufgZins") = 0
                    Me.dv(i)("Tilgung") = Me.dv(i)("AltKapital")
                    Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")
                    Me.dv(i)("Kapital") = Class_KfmRechnen.KfmRunden(Me.dv(i)("AltKapital") + Me.dv(i)("Auszahlung") - Me.dv(i)("Tilgung") - Me.dv(i)("Sondertilgung"), 2)
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")

                ' Kapital already holds the target balance, so it is not recomputed. A drop from
                ' the previous capital is recorded as Sondertilgung, and accrued interest carries
                ' on.
                Case 12                                                                                             ' DarlehensstandAnpassen
                    Me.dv(i)("Tage") = Class_KfmRechnen.Tage(Me.ZBM, DR_AKT("Datum"), Me.dv(i)("Datum"))
                    aktDatum = DR_AKT("Datum")
                    If aktDatum.Month = 2 AndAlso Me.jnFaelligLetzterDesMonats = True AndAlso CDate(DR_AKT("Datum")).Day = Date.DaysInMonth(aktDatum.Year, aktDatum.Month) Then
                        If aktDatum.Day = 28 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 2
                        End If
                        If aktDatum.Day = 29 Then
                            Me.dv(i)("Tage") = Me.dv(i)("Tage") - 1
                        End If
                    End If
                    Me.dv(i)("AltKapital") = DR_AKT("Kapital")
                    Me.dv(i)("Zins") = Class_KfmRechnen.Zins(Me.ZBM, Me.dv(i)("AltKapital"), DR_AKT("Zinssatz"), Me.dv(i)("Tage"))
                    Me.dv(i)("aufgZins") = DR_AKT("aufgZins") + Me.dv(i)("Zins")
                    Me.dv(i)("Annuitaet") = DR_AKT("Annuitaet")
                    Dim DstandDiff As Double = Me.dv(i)("AltKapital") - Me.dv(i)("Kapital")
                    If DstandDiff > 0 Then
                        Me.dv(i)("Sondertilgung") = DstandDiff
                    End If
                    If DstandDiff < 0 Then
                        Me.dv(i)("Auszahlung") = DstandDiff
                    End If
                    Me.dv(i)("FaelligeRate") = Me.dv(i)("bezZins") + Me.dv(i)("Tilgung")

            End Select
            ' The finished row becomes the predecessor for the next one. Negative capital adds a
            ' dated error line but the walk goes on, so every affected date is reported.
            DR_AKT = Me.dv(i)
            If DR_AKT("Kapital") < 0 Then
                Me.TP_Fehler = IT_FEHLER.FATALER_FEHLER
                sFehler2 += DR_AKT("Datum").ToShortDateString + ": " + "Kapital ist kleiner als 0." + vbNewLine
            End If

        Next i
        ' For an annuity loan, capital left on a last row that is not dated Darlehensende is
        ' reported as too little repaid, with the remaining amount.
        If Me.Darlehensart = DarlArt.Annuitaetendarlehen Then
            If Me.Darlehensende <> DR_AKT("Datum") And DR_AKT("Kapital") > 0 Then
                Me.TP_Fehler = IT_FEHLER.FATALER_FEHLER
                sFehler2 += DR_AKT("Datum").ToShortDateString + ": " + "Darlehen wurde zu wenig getilgt. Restdarlehen: " + Format(DR_AKT("Kapital"), "n") + vbNewLine
            End If
        End If
        ' Walks backwards so deleting a row does not shift rows still to visit. Interest or
        ' annuity rows with 0 capital before and after and 0 rate, such as dates after payoff, are
        ' removed, as are interest rows with 0 days and 0 rate.
        For i = Me.dv.Count - 1 To 0 Step -1
            Art = Me.dv(i)("Art")
            Select Case Art
                Case Is = 9, 10
                    If Me.dv(i)("AltKapital") = 0 And Me.dv(i)("Kapital") = 0 And Me.dv(i)("FaelligeRate") = 0 Then
                        Me.dv(i).Delete()
                        Exit Select
                    End If
                    If Art = 9 And Me.dv(i)("Tage") = 0 And Me.dv(i)("FaelligeRate") = 0 Then
                        Me.dv(i).Delete()
                        Exit Select
                    End If
            End Select
        Next i
        Return sFehler2
    End Function
    ''' <summary>
    ''' Nothing until PlanFertigstellen has built the view.
    ''' </summary>
    Public ReadOnly Property GetDV() As DataView
        Get
            If IsNothing(Me.dv) Then
                Return Nothing
            End If
            Return Me.dv
        End Get
    End Property
    ''' <summary>
    ''' Reads bezZins of the last row in the sorted view, so it needs a completed run with at least
    ''' one row.
    ''' </summary>
    Public ReadOnly Property GetGesamtzinsen() As Double
        Get
            Return Me.dv(Me.dv.Count - 1)("bezZins")
        End Get
    End Property
    ''' <summary>
    ''' Reads FaelligeRate of the last row in the sorted view, under the same precondition as
    ''' GetGesamtzinsen.
    ''' </summary>
    Public ReadOnly Property GetGesamtzahlung() As Double
        Get
            Return Me.dv(Me.dv.Count - 1)("faelligeRate")
        End Get
    End Property
    ''' <summary>
    ''' Returns without touching the ByRef outputs when no valid plan exists. Otherwise it walks the
    ''' sorted rows dated up to today, and later rows overwrite earlier values, so each output
    ''' reflects the latest such row.
    ''' </summary>
    Public Sub AktuelleDatenZurueckgeben(ByRef Darlehensbetrag1 As Double, ByRef Zinsfestbis1 As Date, ByRef Intervall1 As Byte, ByRef Zinssatz1 As Double, ByRef Annuitaet1 As Double, ByRef Tilgungssatz1 As Double, ByRef Ab As Date, ByRef VoraussDarlehensende1 As Date)
        If Me.TP_berechnet = False Then Exit Sub
        ZinsFestBis_Aktuell = Date.MinValue
        Me.Annuitaet_aktuell = 0
        Dim Tilgungssatz As Double = Double.MinValue
        Ab = Date.MinValue
        Try
            Intervall_Aktuell = Me.Intervall_Start
            For i As Integer = 0 To Me.dv.Count - 1
                ' The view is sorted by date, so the first row after today ends the scan.
                If Me.dv(i)("Datum") <= Today.Date Then
                    Me.Datum_AktuelleDaten = Me.dv(i)("Datum")
                    If Not IsDBNull(Me.dv(i)("Kapital")) Then
                        Me.Darlehensbetrag_aktuell = Me.dv(i)("Kapital")
                    End If
                    ' The fixed-until date is taken only from creation and rate-change rows. A
                    ' DBNull value fails IsDate and reports Date.MinValue.
                    If Me.dv(i)("Art") = 3 Or Me.dv(i)("Art") = 0 Then
                        Dim IsFestBisBelegt As Boolean = IsDate(Me.dv(i)("ZinsfestBis"))
                        If IsFestBisBelegt Then
                            Me.ZinsFestBis_Aktuell = Me.dv(i)("Zinsfestbis")
                        Else
                            Me.ZinsFestBis_Aktuell = Date.MinValue
                        End If
                    End If
                    ' Reading Intervall and Zinssatz directly relies on the forward fill, which
                    ' gave every row after the first a value.
                    Me.Intervall_Aktuell = Me.dv(i)("Intervall")
                    Me.Zinssatz_aktuell = Me.dv(i)("Zinssatz")
                    ' For an annuity loan the current rate is FaelligeRate of the latest interest
                    ' or annuity row. For a bullet loan it is that of the latest interest row, or
                    ' 0 once capital is 0.
                    If Darlehensart = DarlArt.Annuitaetendarlehen Then
                        If Me.dv(i)("Art") = 9 Or Me.dv(i)("Art") = 10 Then
                            Me.Annuitaet_aktuell = Me.dv(i)("FaelligeRate")
                        End If
                    End If
                    If Darlehensart = DarlArt.Festdarlehen Then
                        If Me.dv(i)("Art") = 9 Then
                            Me.Annuitaet_aktuell = Me.dv(i)("FaelligeRate")
                            If Me.dv(i)("Kapital") = 0 Then Me.Annuitaet_aktuell = 0
                        End If
                    End If
                    ' Ab keeps the date of the first interest or annuity row on or before today,
                    ' because it is set only while still Date.MinValue.
                    If Me.dv(i)("Art") = 9 Or Me.dv(i)("Art") = 10 Then
                        If Ab = Date.MinValue Then Ab = Me.dv(i)("Datum")
                    End If
                    ' Holds the Tilgung amount of the latest annuity row up to today.
                    ' Tilgungssatz1 stays as passed in when there is no such row.
                    If Darlehensart = DarlArt.Annuitaetendarlehen Then
                        If Me.dv(i)("Art") = 10 Then Tilgungssatz = Me.dv(i)("Tilgung")
                    End If
                Else
                    Exit For
                End If
            Next
            ' The predicted end is the date of the last row left after the cleanup in
            ' PlanFertigstellen.
            Me.VoraussDarlehensende = Me.dv(Me.dv.Count - 1)("Datum")
            Darlehensbetrag1 = Me.Darlehensbetrag_aktuell
            ' A zero balance forces the reported annuity to 0, whatever the last rate row showed.
            If Me.Darlehensbetrag_aktuell = 0 Then
                Me.Annuitaet_aktuell = 0
            End If
            Zinsfestbis1 = Me.ZinsFestBis_Aktuell
            Intervall1 = Me.Intervall_Aktuell
            Zinssatz1 = Me.Zinssatz_aktuell
            Annuitaet1 = Me.Annuitaet_aktuell
            If Tilgungssatz <> Double.MinValue Then Tilgungssatz1 = Tilgungssatz
            VoraussDarlehensende1 = Me.VoraussDarlehensende
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Class_Annuitaetendarlehen > AktuelleDatenErmitteln")
        End Try
    End Sub
    ''' <summary>
    ''' Loan kinds chosen in StartDaten_uebergeben. They decide which dates Tilgungsplan_Erstellen_1
    ''' generates and how current values are read back.
    ''' </summary>
    Private Enum DarlArt As Byte
        Annuitaetendarlehen = 0
        Festdarlehen = 1
    End Enum
End Class
