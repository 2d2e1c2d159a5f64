''' <summary>
''' Builds an interest and payment schedule for one investment as rows of a DataTable, then derives
''' capital, interest, tax, cash flow and effective rates from those rows. Callers set tax and
''' method options with Vorgaben_Setzen, add one row per event through the Do_ methods, and then run
''' Zahlungsplan_berechnen. Each Do_ method tags its row with an Art code and fills only the inputs
''' it knows. Zahlungsplan_berechnen views the rows sorted by Datum and Art, fills missing rates
''' forward, and computes each row from the row before it. It then hands the cash flows to
''' Class_EffZiPAngV2000 and deletes the temporary Art 4 and 5 rows. The Get properties,
''' GetKontostand and GetZinsBruttoBisDatum read the computed view afterwards, while
''' TageAuffuellenFuerDiagramm and AufgefuellteTageWiederLeeren add and remove Art 99 filler rows
''' for charting.
''' </summary>
Public Class Class_Zahlungsplan


    ''' <summary>
    ''' dt collects every event row in the order the Do_ methods add them. dv is created only by
    ''' Zahlungsplan_berechnen and sorts dt by Datum, then Art. Until that has run, dv is Nothing,
    ''' and the members that read it fail.
    ''' </summary>
    Dim dt As New DataTable
    Dim dv As DataView

    Dim vZS As Boolean
    ''' <summary>
    ''' EffziHeute holds the effective rate of the cash flows up to and including the first Art 4 or
    ''' 5 row. It is 0.0 when no such row exists.
    ''' </summary>
    Dim Effzi, EffziHeute As Double

    ''' <summary>
    ''' IntervallAllMon is the number of months per coupon interval and is set only by
    ''' Do_AnlageAnleihe. Art 13, 23 and 25 rows scale a 360-day interest amount by
    ''' IntervallAllMon/12, so a value of 6 yields half a year's interest. While it is still 0,
    ''' those rows get zero interest.
    ''' </summary>
    Dim IntervallAllMon As Byte

#Region "ERG DATEN"
    ''' <summary>
    ''' Rueckkaufswert is written by the Art 4 case as the period interest plus the capital carried
    ''' in from the previous row.
    ''' </summary>
    Dim Rueckkaufswert As Double = 0.0
    Dim naechsteZinszahlung As Double = 0.0 'Zinszahlung z.B. bei Anleihekauf


#End Region

#Region "Class Compontent"
    ''' <summary>
    ''' cSt is used only inside Steuerabzug to turn gross interest into net interest.
    ''' </summary>
    Dim cSt As New Class_Steuerrechnen
#End Region

#Region "Steuern Vermerk"
    ''' <summary>
    ''' Vorgaben_gesetzt stays False until Vorgaben_Setzen has run; while it is False,
    ''' Zahlungsplan_berechnen shows a message and returns without calculating.
    ''' </summary>
    Dim Vorgaben_gesetzt As Boolean = False
    ''' <summary>
    ''' DT_berechnet becomes True only after Zahlungsplan_berechnen finishes without an exception,
    ''' and is set back to False when one is caught. It gates GetRendite, GetRenditeHEUTE,
    ''' GetZinssatzHEUTE and GetZinsBruttoBisDatum.
    ''' </summary>
    Dim DT_berechnet As Boolean = False
#End Region

#Region "PROPERTY"

    ''' <summary>
    ''' ZBM is passed as the first argument of every Zins call in the calculation. The
    ''' Zinsberechnungsmethode setter keeps it within 0 to 2.
    ''' </summary>
    Private ZBM As Byte = 0I   'Zinsberechnungsmethode, Standard ist 0= 30/360

    ''' <summary>
    ''' When jnZASTAbSt is False, Steuerabzug returns the gross amount unchanged, so every net
    ''' column equals its gross column. jnKirSt and jnQuSt decide whether prKirSt and prQuSt, or 0,
    ''' are passed to the tax calculation.
    ''' </summary>
    Private jnZASTAbSt As Boolean = True
    Private jnSoli As Boolean = True
    Private jnKirSt As Boolean = True
    Private jnQuSt As Boolean = False
    Private prKirSt As Double = 0.0
    Private prQuSt As Double = 0.0
    Private prZAST As Double = 30.0
    Private prAbSt As Double = 25.0
    Private prSoli As Double = 5.5

    Private SummenJahr1 As Integer = 2008


    Public Property ZASTAbSt() As Boolean
        Get
            Return Me.jnZASTAbSt
        End Get
        Set(ByVal value As Boolean)
            jnZASTAbSt = value
        End Set
    End Property


    Public Property Soli() As Boolean
        Get
            Return Me.jnSoli
        End Get
        Set(ByVal value As Boolean)
            jnSoli = value
        End Set
    End Property

    Public ReadOnly Property GetSoliSatz() As Double
        Get
            Return Me.prSoli
        End Get
    End Property


    Public Property KirSt() As Boolean
        Get
            Return Me.jnKirSt
        End Get
        Set(ByVal value As Boolean)
            jnKirSt = value

        End Set
    End Property

    Public Property KirStSatz() As Double
        Get
            Return Me.prKirSt
        End Get
        Set(ByVal value As Double)
            prKirSt = value

        End Set
    End Property


    Public Property QuSt() As Boolean
        Get
            Return Me.jnQuSt

        End Get
        Set(ByVal value As Boolean)
            jnQuSt = value

        End Set
    End Property

    Public Property QuStSatz() As Double
        Get
            Return Me.prQuSt
        End Get
        Set(ByVal value As Double)
            prQuSt = value

        End Set
    End Property

    ''' <summary>
    ''' The four Su sums are reset to zero at the start of each Zahlungsplan_berechnen run.
    ''' </summary>
    Public ReadOnly Property GetSuZast() As Decimal
        Get
            Return SuZAST
        End Get
    End Property

    Public ReadOnly Property GetSuSoli() As Decimal
        Get
            Return SuSoli
        End Get
    End Property

    Public ReadOnly Property GetSuKirSt() As Decimal
        Get
            Return SuKirSt
        End Get
    End Property

    Public ReadOnly Property GetSuQuSt() As Decimal
        Get
            Return SuQuSt
        End Get
    End Property

    Public Property SummenJahr() As Integer
        Get
            Return Me.SummenJahr1
        End Get
        Set(ByVal value As Integer)
            SummenJahr1 = value

        End Set
    End Property

    ''' <summary>
    ''' Because Byte cannot be negative, only values above 2 reach the error branch. That branch
    ''' shows a message box and falls back to 0 instead of throwing.
    ''' </summary>
    Public Property Zinsberechnungsmethode() As Byte
        Get
            Return Me.ZBM
        End Get
        Set(ByVal value As Byte)
            If value < 0 Or value > 2 Then
                MessageBox.Show("Zinsberechnungsmethode darf nur 0,1,2 sein", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ZBM = 0
            Else
                ZBM = value
            End If
        End Set
    End Property

    Public ReadOnly Property Get_Rueckkaufswert() As Double
        Get
            Return Rueckkaufswert
        End Get
    End Property

    Public ReadOnly Property GetnaechsteZinsZahlung() As Double
        Get
            Return Me.naechsteZinszahlung

        End Get
    End Property

    ''' <summary>
    ''' Returns the sorted view that the calculation filled in; this is Nothing before the first
    ''' Zahlungsplan_berechnen run.
    ''' </summary>
    Public ReadOnly Property GetDV() As System.Data.DataView
        Get
            Return dv
        End Get
    End Property

    Public ReadOnly Property GetDT() As System.Data.DataTable
        Get
            Return dt
        End Get
    End Property

    Public ReadOnly Property GetGesamtzinsen() As Double
        Get
            ' Takes the value from the last row of dv in Datum, Art order. While chart filler rows
            ' are present, that last row is the Art 99 row one day after the end, and its totals
            ' have been set to 0.
            Return CDbl(dv.Item(dv.Count - 1).Item("Zins_gesamt"))
        End Get
    End Property


    Public ReadOnly Property GetEndKapital() As Double
        Get
            ' Like GetGesamtzinsen, this reads the last row of the sorted view, so filler rows
            ' from TageAuffuellenFuerDiagramm change the result.
            Return CDbl(dv.Item(dv.Count - 1).Item("Kapital"))
        End Get
    End Property

    Public ReadOnly Property GetRendite() As Double
        Get
            ' Recomputes the rate from every remaining row on each read. Double.MinValue serves as
            ' the sentinel when the plan has not been calculated.
            If DT_berechnet Then
                Return Rendite_ermitteln()
            Else
                MessageBox.Show("Zahlungsplan wurde noch nicht berechnet")
                Return Double.MinValue
            End If
        End Get
    End Property

    Public ReadOnly Property GetRenditeHEUTE() As Double
        Get
            If DT_berechnet Then
                ' Returns the rate stored by the last calculation rather than recomputing it.
                Return EffziHeute
            Else
                MessageBox.Show("Zahlungsplan wurde noch nicht berechnet")
                Return Double.MinValue
            End If
        End Get
    End Property


    Public ReadOnly Property GetZinssatzHEUTE() As Double
        Get
            If DT_berechnet Then
                Return EffziHeute
            Else
                MessageBox.Show("Zahlungsplan wurde noch nicht berechnet")
                Return Double.MinValue
            End If
        End Get
    End Property


    ''' <summary>
    ''' Walks dv in date order and returns the Kapital of the last row dated on or before zumDatum.
    ''' For example, with rows on 1 Jan (Kapital 1000) and 1 Jul (Kapital 1020), asking for 15 Mar
    ''' returns 1000, and asking for 1 Jul returns 1020.
    ''' </summary>
    Public Function GetKontostand(ByVal zumDatum As Date) As Double
        Dim xdat As Date
        Dim Kontostand As Double = 0.0

        ' Checks only that dv exists, not DT_berechnet. While Art 99 filler rows exist, their
        ' Kapital of 0 can be returned.
        If IsNothing(dv) Then Throw New Exception("Zahlungsplan noch nicht berechnet")

        ' Dates before the first row return 0.0, as no capital was invested yet.
        If zumDatum < CDate(dv(0).Item("Datum")) Then
            Return 0.0
        End If

        For i As Integer = 0 To dv.Count - 1
            xdat = CDate(dv(i).Item("Datum"))
            If zumDatum < xdat Then
                Return Kontostand
            End If
            Kontostand = CDbl(dv(i).Item("Kapital"))
        Next
        ' Dates after the last row return the final Kapital.
        Return CDbl(dv.Item(dv.Count - 1).Item("Kapital"))
    End Function

    ''' <summary>
    ''' Sums ZinszahlungBrutto over the calculated rows. The Art 21 purchase row stores the accrued
    ''' interest paid as a negative value, so a Stueckzins of 12.50 lowers the sum by 12.50.
    ''' </summary>
    Public Function GetZinsBruttoBisDatum(ByVal bisDatum As Date) As Double
        Dim Datum As Date

        Dim SummeZinsen As Double = 0.0
        If DT_berechnet = False Then Throw New Exception("Zahlungsplan noch nicht berechnet")

        For i As Integer = 0 To dv.Count - 1
            Datum = CDate(dv(i).Item("Datum"))
            ' Counts only rows strictly before bisDatum; a payment on bisDatum itself is excluded.
            ' Rows without a payment (rate change, deposit, withdrawal) leave ZinszahlungBrutto empty.
            If Datum < bisDatum AndAlso dv(i).Item("ZinszahlungBrutto") IsNot DBNull.Value Then
                SummeZinsen = SummeZinsen + CDbl(dv(i).Item("ZinszahlungBrutto"))
            End If
        Next
        Return SummeZinsen
    End Function

#End Region

    ''' <summary>
    ''' Defines the 19 columns that the Do_ methods and the calculation share. Art selects the
    ''' calculation case. aufgZins carries accrued, unpaid interest to the next row. Liquiditaet is
    ''' the signed cash flow for the effective rate, negative when money is paid in. Kapital_gesamt
    ''' tracks deposits minus withdrawals.
    ''' </summary>
    Public Sub New()
        With dt
            .Columns.Add("Art", GetType(System.Byte))

            .Columns.Add("Datum", GetType(System.DateTime))
            .Columns.Add("Tage", GetType(System.Int32))
            .Columns.Add("AltKapital", GetType(System.Double))
            .Columns.Add("sText", GetType(System.String))
            .Columns.Add("Zinssatz", GetType(System.Double))
            .Columns.Add("Zins", GetType(System.Double))
            .Columns.Add("aufgZins", GetType(System.Double))


            .Columns.Add("ZinszahlungBrutto", GetType(System.Double))
            .Columns.Add("Steuer", GetType(System.Double))
            .Columns.Add("ZinszahlungNetto", GetType(System.Double))

            .Columns.Add("Ein", GetType(System.Double))
            .Columns.Add("Aus", GetType(System.Double))
            .Columns.Add("Kapital", GetType(System.Double))
            .Columns.Add("Kapital_gesamt", GetType(System.Double))
            .Columns.Add("Zins_gesamt", GetType(System.Double))
            .Columns.Add("Liquiditaet", GetType(System.Double))
            .Columns.Add("Stueckzins", GetType(System.Double))
            .Columns.Add("Intern", GetType(System.Byte))
        End With
    End Sub

    ''' <summary>
    ''' Must be called before Zahlungsplan_berechnen. The method passes through the
    ''' Zinsberechnungsmethode setter, so an invalid method falls back to 0 with a message. The
    ''' ZAST, AbSt and Soli rates are not set here.
    ''' </summary>
    Public Sub Vorgaben_Setzen(ByVal jnZASTAbSt_ As Boolean, ByVal jnSoli_ As Boolean, ByVal jnKirSt_ As Boolean, ByVal jnQuSt_ As Boolean, ByVal prKirSt_ As Double, ByVal prQuSt_ As Double, ByVal SummenJahr_ As Integer, ByVal Zinsberechnungsmethode_ As Byte)

        jnZASTAbSt = jnZASTAbSt_
        jnSoli = jnSoli_
        jnKirSt = jnKirSt_
        jnQuSt = jnQuSt_
        prKirSt = prKirSt_
        prQuSt = prQuSt_
        SummenJahr = SummenJahr_
        Zinsberechnungsmethode = Zinsberechnungsmethode_
        Vorgaben_gesetzt = True
    End Sub


    ''' <summary>
    ''' Clears only the rows. dv, DT_berechnet, IntervallAllMon and the tax settings keep their
    ''' values until the next calculation.
    ''' </summary>
    Public Sub Do_1NeueBerechnung()
        dt.Clear()
    End Sub

    ''' <summary>
    ''' Art 1 is skipped by the calculation, so every value that later rows read from their
    ''' predecessor is filled in here. Its Zinssatz seeds the forward fill, and its negative
    ''' Liquiditaet becomes the starting cash flow of the effective rate. It therefore has to be the
    ''' earliest row.
    ''' </summary>
    Public Sub Do_Anlage(ByVal Datum As Date, ByVal Zinssatz As Double, ByVal Anlagebetrag As Double)
        Dim dr As DataRow = dt.NewRow
        dr("Art") = 1
        dr("Datum") = Datum
        dr("Tage") = 0
        dr("AltKapital") = 0
        dr("Zinssatz") = Zinssatz
        dr("Zins") = 0
        dr("ZinszahlungBrutto") = 0
        dr("ZinszahlungNetto") = 0
        dr("aufgZins") = 0
        dr("sText") = "Anlage"
        dr("Ein") = Anlagebetrag
        dr("Aus") = 0
        dr("Kapital") = Anlagebetrag
        dr("Kapital_gesamt") = Anlagebetrag
        dr("Zins_gesamt") = 0
        dr("Liquiditaet") = Anlagebetrag * -1
        dr("Stueckzins") = 0
        dt.Rows.Add(dr)
    End Sub


    Public Sub Do_AnlageAnleihe(ByVal Datum As Date, ByVal Zinssatz As Double, ByVal Anlagebetrag As Double, ByVal Stueckzins As Double, ByVal Gesamtbetrag As Double, ByVal IntervallAllMon1 As Byte)
        ' Sets the coupon interval that the Art 13, 23 and 25 calculations rely on.
        IntervallAllMon = IntervallAllMon1
        Dim dr As DataRow = dt.NewRow
        ' Art 21 is also absent from the calculation, so these prefilled values stay as they are.
        ' The accrued interest paid at purchase enters Zins and ZinszahlungBrutto as a negative
        ' amount. Liquiditaet uses Gesamtbetrag rather than Anlagebetrag.
        dr("Art") = 21 'Kauf Anleihe
        dr("Datum") = Datum
        dr("Tage") = 0
        dr("AltKapital") = 0
        dr("Zinssatz") = Zinssatz
        dr("Zins") = Stueckzins * -1
        dr("ZinszahlungBrutto") = Stueckzins * -1
        dr("ZinszahlungNetto") = Stueckzins * -1
        dr("aufgZins") = 0
        dr("sText") = "Wertpapierkauf"
        If Stueckzins <> 0 Then
            ' A non-zero Stueckzins is appended to the text with FormatNumber, so the shown
            ' decimals follow the current culture.
            dr("sText") += " (Stückzins " & FormatNumber(Stueckzins) & ")"
        End If
        dr("Ein") = Anlagebetrag
        dr("Aus") = 0
        dr("Kapital") = Anlagebetrag
        dr("Kapital_gesamt") = Anlagebetrag
        dr("Zins_gesamt") = 0
        dr("Liquiditaet") = Gesamtbetrag * -1
        dr("Stueckzins") = Stueckzins
        dt.Rows.Add(dr)

    End Sub

    Public Sub Do_Zinskapitalisierung(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Only the date is set; the calculation fills interest, tax and capital for Art 2 from the
        ' previous row.
        dr("Art") = 2
        dr("Datum") = Datum
        dr("sText") = "Zinskapitalisierung"
        dr("Aus") = 0

        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' verliehene ZS
    ''' </summary>
    Public Sub Do_ZinsauszahlungVerlZS(ByVal Datum As Date, ByVal Zins As Double, ByVal Zinstage As Integer)
        Dim dr As DataRow = dt.NewRow
        dr("Art") = 24
        dr("Datum") = Datum
        ' Art 24 uses this interest as given instead of computing it. The day count is parked in
        ' sText and later rewritten into the full row text by the calculation.
        dr("Zins") = Zins
        dr("sText") = Zinstage.ToString
        dr("Ein") = 0.0
        dr("Aus") = 0.0
        dr("Stueckzins") = 0
        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_AktWert(ByVal Datum As Date, ByVal Kurswert As Double, ByVal AbschlussZins As Double)

        Dim dr As DataRow = dt.NewRow
        ' Art 5 holds today's market value plus the closing interest as Liquiditaet. This is the
        ' final cash flow for EffziHeute, and the row is deleted after the calculation.
        dr("Art") = 5
        dr("Datum") = Datum
        dr("Zins") = 0
        dr("sText") = "HEUTE"
        dr("Liquiditaet") = Kurswert + AbschlussZins
        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_Rueckkaufswert(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Without a Zinssatz, this Art 4 row receives the prior rate through the forward fill. It
        ' is deleted again once EffziHeute has been computed.
        dr("Art") = 4
        dr("Datum") = Datum
        dr("sText") = "Heute"


        dr("Stueckzins") = 0
        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_Zinsauszahlung(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Art 3 pays the accrued interest out instead of adding it to the capital.
        dr("Art") = 3
        dr("Datum") = Datum
        dr("sText") = "Zinsauszahlung"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_ZinsKuponAuszahlung(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Art 23 derives its coupon from IntervallAllMon and the rate of the previous row, not
        ' from the days elapsed.
        dr("Art") = 23
        dr("Datum") = Datum
        dr("sText") = "Zinszahlung"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub


    ''' <summary>
    ''' Busch legt Zinssatz erst bei der Zinskapitalisierung bzw Auszahlung fest!
    ''' </summary>
    ''' <param name="Datum"></param>
    Public Sub Do_ZinsauszahlungBUSCH(ByVal Datum As Date, ByVal neuerZinssatz As Double)
        Dim dr As DataRow = dt.NewRow
        ' The new rate is stored on this payment row. Since the Art 23 case computes interest with
        ' the previous row's rate, the new rate applies only to the following period.
        dr("Art") = 23
        dr("Datum") = Datum
        dr("Zinssatz") = neuerZinssatz
        dr("sText") = "Zinsauszahlung"
        dr("Ein") = 0
        dr("Aus") = 0
        dr("Stueckzins") = 0
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Busch legt Zinssatz erst bei der Zinskapitalisierung bzw Auszahlung fest!
    ''' </summary>
    ''' <param name="Datum"></param>
    Public Sub Do_ZinskapitalisierungBUSCH(ByVal Datum As Date, ByVal neuerZinssatz As Double)
        Dim dr As DataRow = dt.NewRow
        ' As with the Art 23 variant, the rate given here takes effect only for the period after
        ' this row, because Art 25 computes with the predecessor's rate.
        dr("Art") = 25
        dr("Datum") = Datum
        dr("Zinssatz") = neuerZinssatz
        dr("sText") = "Zinskapitalisierung"
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub
    Public Sub Do_Zinssatzänderung(ByVal Datum As Date, ByVal Zinssatz As Double)
        Dim dr As DataRow = dt.NewRow
        ' Interest up to this date is accrued at the old rate. The forward fill then carries the
        ' new rate to the following rows until another rate is set.
        dr("Art") = 6
        dr("Datum") = Datum
        dr("Zinssatz") = Zinssatz
        dr("sText") = "Zinssatzänderung"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_Einzahlung(ByVal Datum As Date, ByVal Betrag As Double)
        Dim dr As DataRow = dt.NewRow

        ' Art 7 accrues interest on the old capital up to this date before the deposit is added.
        dr("Art") = 7
        dr("Datum") = Datum
        dr("sText") = "Einzahlung"
        dr("Ein") = Betrag
        dr("Aus") = 0

        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_Auszahlung(ByVal Datum As Date, ByVal Betrag As Double)
        Dim dr As DataRow = dt.NewRow

        ' Art 8 accrues interest up to this date first, then reduces Kapital and Kapital_gesamt by
        ' the amount withdrawn.
        dr("Art") = 8
        dr("Datum") = Datum
        dr("sText") = "Auszahlung"
        dr("Ein") = 0
        dr("Aus") = Betrag
        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_EndeMitZinskapitalisierung(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Art 9 capitalises the final net interest and pays the whole capital out as Liquiditaet.
        dr("Art") = 9
        dr("Datum") = Datum
        dr("sText") = "Ende Anlage"
        dr("Aus") = 0

        dt.Rows.Add(dr)
    End Sub


    Public Sub Do_EndeMitZinskapitalisierungBUSCH_B(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Art 11 taxes all interest capitalised by Art 25 rows together at the end.
        dr("Art") = 11
        dr("Datum") = Datum
        dr("sText") = "Ende Anlage"
        dr("Aus") = 0

        dt.Rows.Add(dr)
    End Sub

    Public Sub Do_EndeOhneZinskapitalisierung(ByVal Datum As Date)
        Dim dr As DataRow = dt.NewRow
        ' Art 10 pays out the capital and the net final interest without capitalising that
        ' interest.
        dr("Art") = 10
        dr("Datum") = Datum
        dr("sText") = "Ende Anlage / Endfällig"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub


    Public Sub Do_EndeOhneZinskapitalisierung_KursGewinnSteuer(ByVal Datum As Date, ByVal KursGewinn As Double)
        Dim dr As DataRow = dt.NewRow
        dr("Art") = 13
        dr("Datum") = Datum
        dr("sText") = "Ende Anlage / Endfällig"
        dr("Ein") = 0
        dr("Aus") = 0
        ' The price gain is parked in Steuer. The calculation replaces it with the tax due on that
        ' gain.
        dr("Steuer") = KursGewinn
        dt.Rows.Add(dr)
    End Sub



    Public Sub Do_EndeOhneZinskapitalisierungFinSchatz(ByVal Datum As Date, ByVal Zinsbetrag As Double)
        Dim dr As DataRow = dt.NewRow
        dr("Art") = 12
        dr("Datum") = Datum
        ' Art 12 uses the given interest amount as is, with no day count.
        dr("Zins") = Zinsbetrag
        dr("sText") = "Ende Anlage / Endfällig"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' rechnet DataTable durch.
    ''' </summary>
    Public Sub Zahlungsplan_berechnen()
        ' Any exception, including one from an empty table, is passed to Fehler and leaves
        ' DT_berechnet False.
        Try


            If Not Vorgaben_gesetzt Then
                MessageBox.Show("Vorgaben für ZP wurden nocht nicht gesetzt (Public Sub Vorgaben_Setzen) ")
                Exit Sub
            End If

            ' Assigning Nothing to a Decimal sets it to 0.
            SuZAST = Nothing
            SuSoli = Nothing
            SuKirSt = Nothing
            SuQuSt = Nothing


            Dim Art As Byte
            Dim drv0 As DataRowView = Nothing
            ' Gesamtzinsen is an Object, so the additions below are late bound. It accumulates
            ' Zins only from Art 25 and Art 11 rows, and Art 11 taxes the total.
            Dim Gesamtzinsen As Object = 0


            Dim Ergebnis As Class_EffZiPAngV2000
            Dim Zinssatz As Double
            Dim Gefunden As Boolean

            dt.TableName = "MyPlan"
            ' A new view is built on every run. Sorting by Datum, then Art, decides the order on a
            ' shared date. For example, an Art 2 capitalisation is processed before an Art 7
            ' deposit and before an Art 9 end on the same day.
            dv = New DataView(dt)
            dv.RowFilter = ""
            dv.Sort = "Datum, Art"

            'fehlende Zinssätze mit dem vorherigen Zinssatz füllen
            Zinssatz = dv(0)("Zinssatz")
            For i = 1 To dv.Count - 1
                If dv(i)("Zinssatz") Is DBNull.Value Then
                    dv(i)("Zinssatz") = Zinssatz
                Else
                    Zinssatz = dv(i)("Zinssatz")
                End If
            Next


            ' drv0 is the previously processed row. Each case takes Kapital, aufgZins,
            ' Kapital_gesamt, Zins_gesamt and, for period interest, Zinssatz from drv0. drv0 is
            ' Nothing at the first row, so only an Art 1 or 21 row, which the Select Case skips,
            ' can come first.
            For i = 0 To dv.Count - 1
                Art = dv(i)("Art")

                Select Case Art
                    Case 1
                        '1	Anlage
                    Case 2
                        '2	Zinskapitalisierung
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")
                        dv(i)("ZinszahlungBrutto") = dv(i)("aufgZins")
                        ' Tax is deducted from the whole accrued amount at once, using the year of
                        ' this row's date.
                        dv(i)("aufgZins") = Steuerabzug(dv(i)("aufgZins"), CDate(dv(i)("Datum")))
                        dv(i)("ZinszahlungNetto") = dv(i)("aufgZins")

                        'Zinsen werden kapitalisiert
                        dv(i)("Ein") = dv(i)("aufgZins")
                        dv(i)("Aus") = 0
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("aufgZins")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = 0
                        ' Resetting aufgZins here makes the next period start accruing from zero.
                        dv(i)("aufgZins") = 0

                    Case 3
                        '3	Zinsauszahlung
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")
                        dv(i)("ZinszahlungBrutto") = dv(i)("aufgZins")
                        dv(i)("aufgZins") = Steuerabzug(dv(i)("aufgZins"), CDate(dv(i)("Datum")))
                        dv(i)("ZinszahlungNetto") = dv(i)("aufgZins")

                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("aufgZins")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = dv(i)("ZinszahlungNetto")
                        dv(i)("aufgZins") = 0

                    Case 23
                        '23	Zins-Kuponzahlung
                        dv(i)("Tage") = 0
                        dv(i)("AltKapital") = drv0("Kapital")
                        ' Interest accrued on earlier rows is not added to the coupon here.
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), 360)
                        dv(i)("Zins") = dv(i)("Zins") / 12 * IntervallAllMon
                        dv(i)("Zins") = KfmRunden(dv(i)("Zins"), 2)
                        dv(i)("ZinszahlungBrutto") = dv(i)("Zins")
                        dv(i)("ZinszahlungNetto") = Steuerabzug(dv(i)("ZinszahlungBrutto"), CDate(dv(i)("Datum")))

                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        'Gesamtzinsensummierung
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("ZinszahlungNetto")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = dv(i)("ZinszahlungNetto")
                        dv(i)("aufgZins") = 0

                    Case 24
                        '24	Auszahlung verliehener Zins
                        dv(i)("Tage") = 0
                        dv(i)("AltKapital") = drv0("Kapital")

                        ' Example: a rate of 2.5 and a stored sText of 90 give "Zinsauszahlung
                        ' 2.50% für 90 Zinstage", with the decimal separator following the
                        ' culture.
                        dv(i)("sText") = ("Zinsauszahlung " & Format(drv0("Zinssatz"), "#0.00#") & "% für ") + dv(i)("sText") + " Zinstage"
                        dv(i)("ZinszahlungBrutto") = dv(i)("Zins")
                        dv(i)("ZinszahlungNetto") = Steuerabzug(dv(i)("ZinszahlungBrutto"), CDate(dv(i)("Datum")))

                        'Kapital wird nicht verzinst, weil in Zinszahlung enthalten.
                        dv(i)("Ein") = 0
                        dv(i)("Aus") = 0
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        'Gesamtzinsensummierung
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("ZinszahlungNetto")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = dv(i)("ZinszahlungNetto")
                        dv(i)("aufgZins") = 0

                    Case 25
                        '25	Zinskapitalisierung mit neuem Zinssatz
                        dv(i)("Tage") = 0
                        dv(i)("AltKapital") = drv0("Kapital")

                        ' This is computed like the Art 23 coupon but capitalised. No tax is
                        ' deducted here, so net equals gross, and Art 11 later taxes the amount
                        ' collected in Gesamtzinsen.
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), 360)
                        dv(i)("Zins") = dv(i)("Zins") / 12 * IntervallAllMon
                        dv(i)("Zins") = KfmRunden(dv(i)("Zins"), 2)
                        dv(i)("ZinszahlungBrutto") = dv(i)("Zins")

                        Gesamtzinsen = Gesamtzinsen + dv(i)("Zins")

                        dv(i)("ZinszahlungNetto") = dv(i)("ZinszahlungBrutto")

                        dv(i)("Ein") = dv(i)("ZinszahlungNetto")
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        'Gesamtzinsensummierung
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("ZinszahlungNetto")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = 0
                        dv(i)("aufgZins") = 0

                    Case 4
                        '4	Rückkaufswert
                        dv(i)("Tage") = DateDiff(DateInterval.Day, CDate(drv0("Datum")), CDate(dv(i)("Datum")))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), dv(i)("Zinssatz"), drv0("Datum"), dv(i)("Datum"))

                        'Hier Rueckkaufswert

                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")
                        dv(i)("Kapital") = dv(i)("AltKapital")
                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt")
                        ' The stored buy-back value is the capital plus this period's interest.
                        ' Liquiditaet additionally includes interest accrued before this row and
                        ' is the final flow for EffziHeute.
                        Rueckkaufswert = dv(i)("Zins") + dv(i)("AltKapital")
                        dv(i)("Liquiditaet") = dv(i)("Kapital") + dv(i)("aufgZins")

                    Case 5
                        '5	Aktueller Wert
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("aufgZins") = drv0("aufgZins")
                        dv(i)("Ein") = 0
                        dv(i)("Aus") = 0
                        dv(i)("Kapital") = dv(i)("AltKapital")
                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt")

                    Case 6
                        '6	Zinssatzänderung
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)
                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)
                        dv(i)("Liquiditaet") = 0

                    Case 7
                        '7	  Einzahlung
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")

                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)
                        ' Kapital_gesamt rises by the deposit. The deposit leaves the investor's
                        ' pocket, so Liquiditaet is negative.
                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt") + dv(i)("Ein")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = dv(i)("Ein") * -1


                    Case 8
                        '8	  Auszahlung
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")

                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        ' Kapital_gesamt falls by the amount withdrawn, which becomes a positive
                        ' cash flow.
                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt") - dv(i)("Aus")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)
                        dv(i)("Liquiditaet") = dv(i)("Aus")

                    Case 9
                        '9  Ende mit Zinskapitalisierung

                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")

                        'Zinssteuer
                        dv(i)("ZinszahlungBrutto") = dv(i)("aufgZins")
                        dv(i)("aufgZins") = Steuerabzug(dv(i)("aufgZins"), CDate(dv(i)("Datum")))
                        dv(i)("ZinszahlungNetto") = dv(i)("aufgZins")
                        dv(i)("Ein") = dv(i)("aufgZins")

                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("aufgZins")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)
                        ' The whole capital, including the net interest just capitalised, is paid
                        ' out at the end.
                        dv(i)("Liquiditaet") = dv(i)("Kapital")
                        dv(i)("aufgZins") = 0


                    Case 10
                        '10	Ende ohne Zinskapitalisierung
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))

                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")
                        dv(i)("ZinszahlungBrutto") = dv(i)("aufgZins")

                        'Zinssteuer
                        dv(i)("aufgZins") = Steuerabzug(dv(i)("aufgZins"), CDate(dv(i)("Datum")))

                        dv(i)("ZinszahlungNetto") = dv(i)("aufgZins")

                        dv(i)("Ein") = 0
                        dv(i)("Aus") = 0
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("aufgZins")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        ' The net interest enters Liquiditaet before aufgZins is reset, so the
                        ' reset must stay below this line.
                        dv(i)("Liquiditaet") = dv(i)("Kapital") + dv(i)("aufgZins")


                        dv(i)("aufgZins") = 0

                    Case 13
                        '13	Ende ohne Zinskapitalisierung, mit Kursgewinnsteuer

                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))
                        dv(i)("AltKapital") = drv0("Kapital")

                        ' The final period earns an interval coupon as in Art 23, plus any
                        ' interest accrued by earlier rows.
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), 360)
                        dv(i)("Zins") = dv(i)("Zins") / 12 * IntervallAllMon
                        dv(i)("Zins") = KfmRunden(dv(i)("Zins"), 2)

                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")

                        dv(i)("ZinszahlungBrutto") = dv(i)("aufgZins")
                        dv(i)("aufgZins") = Steuerabzug(dv(i)("aufgZins"), CDate(dv(i)("Datum")))

                        dv(i)("ZinszahlungNetto") = dv(i)("aufgZins")

                        ' This turns the gain into the tax on it, computed as the gain minus its
                        ' net amount. Example: a gain of 1000 that Steuerabzug reduces to 736.25
                        ' leaves Steuer at 263.75.
                        dv(i)("Steuer") = dv(i)("Steuer") - Steuerabzug(dv(i)("Steuer"), CDate(dv(i)("Datum")))

                        dv(i)("Ein") = 0
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        'Gesamtzinsensummierung
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("aufgZins")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        ' The cash paid out is capital plus net interest, minus the tax on the
                        ' price gain.
                        dv(i)("Liquiditaet") = dv(i)("Kapital") + dv(i)("aufgZins") - dv(i)("Steuer")
                        dv(i)("aufgZins") = 0
                    Case 11
                        '11	Ende mit Zinskapitalisierung Typ B
                        dv(i)("Tage") = Tage(0, drv0("Datum"), dv(i)("Datum"))

                        dv(i)("AltKapital") = drv0("Kapital")
                        dv(i)("Zins") = Zins(ZBM, dv(i)("AltKapital"), drv0("Zinssatz"), dv(i)("Tage"))
                        ' Gesamtzinsen now holds this period's interest plus every Art 25 amount
                        ' capitalised untaxed before.
                        Gesamtzinsen = Gesamtzinsen + dv(i)("Zins")
                        dv(i)("aufgZins") = drv0("aufgZins") + dv(i)("Zins")

                        dv(i)("ZinszahlungBrutto") = dv(i)("aufgZins")
                        Dim x As Double = CDbl((Steuerabzug(Gesamtzinsen, CDate(dv(i)("Datum")))))
                        ' The tax on the whole total is taken from this row's interest only.
                        ' Example: with three amounts of 100, a total of 300, and x = 220, the tax
                        ' of 80 leaves 100 - 80 = 20 net.
                        dv(i)("aufgZins") = dv(i)("aufgZins") - (Gesamtzinsen - x)
                        dv(i)("ZinszahlungNetto") = dv(i)("aufgZins")

                        dv(i)("Ein") = dv(i)("aufgZins")
                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein") - dv(i)("Aus")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        'Gesamtzinsensummierung
                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("aufgZins")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = dv(i)("Kapital")
                    Case 12
                        '12	Ende ohne Zinskapitalisierung, FinSchatz
                        dv(i)("AltKapital") = drv0("Kapital")
                        ' Art 12 takes the interest given by
                        ' Do_EndeOhneZinskapitalisierungFinSchatz, taxes it and adds the net
                        ' amount to the capital that is paid out.
                        dv(i)("ZinszahlungBrutto") = dv(i)("Zins")
                        dv(i)("ZinszahlungNetto") = Steuerabzug(dv(i)("ZinszahlungBrutto"), CDate(dv(i)("Datum")))
                        dv(i)("Ein") = dv(i)("ZinszahlungNetto")

                        dv(i)("Kapital") = dv(i)("AltKapital") + dv(i)("Ein")
                        dv(i)("Kapital") = KfmRunden(dv(i)("Kapital"), 2)

                        dv(i)("Kapital_gesamt") = drv0("Kapital_gesamt")
                        dv(i)("Kapital_gesamt") = KfmRunden(dv(i)("Kapital_gesamt"), 2)

                        dv(i)("Zins_gesamt") = drv0("Zins_gesamt") + dv(i)("ZinszahlungNetto")
                        dv(i)("Zins_gesamt") = KfmRunden(dv(i)("Zins_gesamt"), 2)

                        dv(i)("Liquiditaet") = dv(i)("Kapital")
                End Select

                ' drv0 also advances past rows not handled by the Select Case, so the next row
                ' reads whatever values those rows carry.
                drv0 = dv(i)
            Next i


            '''''''''''''''''''''
            'Effektivzinssatzberechnung
            Ergebnis = New Class_EffZiPAngV2000

            Gefunden = False
            ' The first row's Liquiditaet is negative for an investment, so negating it passes the
            ' amount invested as a positive start value.
            Ergebnis.Start(dv(0)("Datum"), dv(0)("Liquiditaet") * -1)
            For i = 1 To dv.Count - 1
                ' Cash flows are added up to and including the first Art 5 or Art 4 row. Without
                ' such a row every row is added, but EffziHeute is then set to 0.0.
                If (dv(i)("Art") = 5 Or dv(i)("Art") = 4) Then 'dann ist er erledigt
                    Ergebnis.Hinzu(dv(i)("Datum"), dv(i)("Liquiditaet"))
                    Gefunden = True
                    Exit For
                End If
                Ergebnis.Hinzu(dv(i)("Datum"), dv(i)("Liquiditaet"))
            Next

            '''''''''''''''''''''

            If Gefunden Then
                EffziHeute = Ergebnis.GetEffzinssatz
            Else
                EffziHeute = 0.0
            End If
            Ergebnis = Nothing

            ' Deleting through dv shifts the later indexes, so both loops run backwards to keep
            ' the remaining indexes valid.
            For i = dv.Count - 1 To 0 Step -1 'überflüssige 5er entfernen
                If dv(i)("art") = 5 Then dv(i).Delete()
            Next

            For i = dv.Count - 1 To 0 Step -1 'überflüssige 4er entfernen
                If dv(i)("art") = 4 Then dv(i).Delete()
            Next

            For i = 0 To dv.Count - 1
                ' The first row after today with Art 23 or 10 in date order supplies the value;
                ' after maturity the last one does.
                If dv(i)("Art") = 23 Or dv(i)("Art") = 10 Then 'Art muss erst bei Auszahlung festgelegt worden sein
                    ' ZinszahlungBrutto is taken, so the value is before tax.
                    naechsteZinszahlung = dv(i)("ZinszahlungBrutto")
                    If dv(i)("Datum") > Today.Date Then Exit For
                End If
            Next i


            DT_berechnet = True
        Catch ex As Exception
            Fehler(ex, "Class_Zahlungsplan > Zahlungsplan_berechnen")
            DT_berechnet = False
        End Try

    End Sub

    Private SuZAST As Decimal
    Private SuSoli As Decimal
    Private SuKirSt As Decimal
    Private SuQuSt As Decimal

    ''' <summary>
    ''' When jnZASTAbSt is set, the year of Datum and the gross amount are handed to
    ''' cSt.NettoBerechnen, with church and QuSt rates replaced by 0 when their flags are off.
    ''' Arguments given as Double or Object are converted to Decimal at the call.
    ''' </summary>
    Private Function Steuerabzug(ByVal Brutto As Decimal, ByVal Datum As Date) As Decimal
        Dim Ret As Decimal = Brutto

        If Me.jnZASTAbSt Then

            Ret = cSt.NettoBerechnen(1L, Datum.Year, Brutto, Brutto, IIf(jnKirSt, prKirSt, 0), IIf(jnQuSt, prQuSt, 0), 0)
        End If

        Return Ret

    End Function


    Private Function Rendite_ermitteln() As Double
        Dim Ergebnis As New Class_EffZiPAngV2000

        ' Unlike EffziHeute, this uses every remaining row through to the end of the plan, with
        ' the first cash flow negated as the start.
        Ergebnis.Start(dv(0)("Datum"), dv(0)("Liquiditaet") * -1)
        For i = 1 To dv.Count - 1

            Ergebnis.Hinzu(dv(i)("Datum"), dv(i)("Liquiditaet"))

        Next
        Return Ergebnis.GetEffzinssatz


    End Function


    ''' <summary>
    ''' Adds Art 99 filler rows for chart display. There is one the day before the first row, one
    ''' the day after the last row, and one the day before each other row. Example: rows on 1 Mar
    ''' and 1 Jun get fillers on 28 Feb, 31 May and 2 Jun. The plan must be calculated and hold at
    ''' least two rows.
    ''' </summary>
    Public Sub TageAuffuellenFuerDiagramm()
        Dim Testliste As New System.Collections.Generic.List(Of Date)
        Testliste.Add(CDate(dv(0).Item("Datum")).AddDays(-1)) 'unterstutzende Tage hinzufügen
        Testliste.Add(CDate(dv(dv.Count - 1).Item("Datum")).AddDays(1)) 'unterstutzende Tage hinzufügen

        For i As Integer = 1 To dv.Count - 1
            Testliste.Add(CDate(dv(i).Item("Datum")).AddDays(-1))
        Next

        Dim ActDate As Date
        Dim Aktkapgesamt As Double
        'Neue Zeile einfügen
        For i As Integer = 0 To Testliste.Count - 1
            ' Fillers leave Kapital_gesamt and Zins_gesamt empty, so the forward fills below can
            ' give them the previous totals.
            Dim RowNew = dt.NewRow
            RowNew("Art") = 99
            RowNew("Datum") = Testliste(i)
            RowNew("Tage") = 0
            RowNew("AltKapital") = 0
            RowNew("Zinssatz") = 0
            RowNew("Zins") = 0
            RowNew("aufgZins") = 0
            RowNew("sText") = ""
            RowNew("Ein") = 0
            RowNew("Aus") = 0
            RowNew("Kapital") = 0
            RowNew("Liquiditaet") = 0
            dt.Rows.Add(RowNew)
        Next
        ActDate = Nothing


        'doppelte Datums löschen
        For i As Int32 = dv.Count - 1 To 0 Step -1
            If ActDate = CDate(dv(i).Item("Datum")) Then
                If dv(i).Item("Art") = 99 Then       'Diese  werden gelöscht
                    dv(i).Item("Art") = 100
                    If i > 0 Then ActDate = dv(i - 1).Item("Datum")
                    'weil bei nächstem item gleich ActDate
                ElseIf dv(i - 1).Item("Art") = 99 Then  'wenn das Datum  vorher bereits gelöscht wurde
                    dv(i - 1).Item("Art") = 100
                    ActDate = dv(i).Item("Datum")
                End If
            Else
                ActDate = dv(i).Item("Datum")
            End If
        Next

        'löschen
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            If dt.Rows(i).Item("Art") = 100 Then dt.Rows(i).Delete()
        Next

        ' Den kapGesamt und Zins_Gesamt dieselben Werte zuordnen, sodass Sie verbunden werden
        'und die leeren Zeilen ausgefüllt werdn
        Aktkapgesamt = dv(1).Item("Kapital_gesamt")

        For i As Integer = 1 To dv.Count - 1
            If dv(i).Item("Kapital_gesamt") Is DBNull.Value Then
                dv(i).Item("Kapital_gesamt") = Aktkapgesamt
            Else
                Aktkapgesamt = dv(i).Item("Kapital_gesamt")
            End If
        Next


        ' The same variable is reused to carry Zins_gesamt forward.
        Aktkapgesamt = dv(1).Item("Zins_gesamt")

        For i As Integer = 1 To dv.Count - 1
            If dv(i).Item("Zins_gesamt") Is DBNull.Value Then
                dv(i).Item("Zins_gesamt") = Aktkapgesamt
            Else
                Aktkapgesamt = dv(i).Item("Zins_gesamt")
            End If
        Next

        ' The last row is the filler one day after the end. Zeroing its totals makes the chart
        ' lines fall to zero after the plan ends.
        dv(dv.Count - 1).Item("Kapital_gesamt") = 0
        dv(dv.Count - 1).Item("Zins_gesamt") = 0
    End Sub

    Public Sub AufgefuellteTageWiederLeeren()
        'die für das Diagramm zusätzlich eingefügten DataRows wieder entfernen

        Dim Testliste As New System.Collections.Generic.List(Of Date)
        Dim ActDate As Date = CDate(dt.Rows(0).Item("Datum"))

        'löschen
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            ' Only Art 99 fillers remain to delete, since the Art 100 duplicates were removed
            ' while the fillers were added.
            If dt.Rows(i).Item("Art") = 99 Then dt.Rows(i).Delete()
        Next

    End Sub

    Public Sub InterneTabelleZeigen()
        ' Shows the calculated view modally and disposes of the form once the dialog closes.
        ' Before any calculation, dv is Nothing.
        Dim Frm As New Form_DataGridView(dv)
        Frm.ShowDialog()
        Frm.Dispose()

    End Sub

End Class
