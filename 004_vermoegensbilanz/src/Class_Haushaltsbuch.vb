Imports System.Data.OleDb

''' <summary>
''' Auswertungen des Haushaltsbuchs: die Buchungen (EinAusUnreg) des aktuellen Kunden, ihre
''' Summen je Kategorie und Monat. jn__keinDSchnittRechnen nimmt eine Buchung aus den
''' Monatsdurchschnitten heraus.
''' </summary>
Public Class Class_Haushaltsbuch

    ''' <summary>
    ''' Holds the customer's bookings. DT_bereitstellen loads it on first use, and DT_aus_DB_fuellen
    ''' reloads it.
    ''' </summary>
    Private DT As New DataTable
    ''' <summary>
    ''' Both DT_aus_DB_fuellen_KATEGORIEN and DT_aus_DB_fuellen_DIAGRAMM replace this with a new
    ''' table, so Get_DT_KAT returns the result of whichever of them ran last.
    ''' </summary>
    Private DT_KAT As New DataTable

    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

    Public ReadOnly Property Get_DT_KAT() As DataTable
        Get
            Return DT_KAT
        End Get
    End Property

    ''' <summary>
    ''' Liest die Buchungen des Kunden; mit DTnichtLoeschen bleiben die bisherigen Zeilen stehen.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen(ByVal DTnichtLoeschen As Boolean)
        ' Fill appends, so with DTnichtLoeschen the rows read now are added after the rows already
        ' held.
        If Not DTnichtLoeschen Then DT.Clear()
        Try
            ' Bookings with a zero amount are left out. OleDb fills the ? placeholder by position,
            ' so only the order of the parameters matters, not their names.
            Dim cmd As New OleDbCommand("SELECT ID, dat_Datum, wae_Betrag, jn__EinAus, txt_Kategorie, jn__keinDSchnittRechnen " & _
                " FROM EinAusUnreg WHERE wae_Betrag <> 0 AND ID__idKunde = ? ORDER BY dat_Datum", M_Prog.oDB.Conn)
            cmd.Parameters.Add("@idKunde", OleDbType.Guid).Value = M_Prog.IDKunde
            Dim DA As New OleDbDataAdapter(cmd)
            DA.Fill(DT)
        Catch ex As Exception
            ' When the read fails, the error is reported and DT keeps whatever it held at that
            ' point, which is empty if it was cleared above.
            Class_Fehler.Fehler(ex, "Class_Haushaltsbuch > DT_aus_DB_fuellen")
        Finally
            ' Runs after success and after failure, so the shared connection is closed afterwards
            ' even if it was already open before the call.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

    Private Sub DT_bereitstellen()
        ' The test is on columns, not rows. A read that found no bookings still creates the
        ' columns and is not repeated. A read that failed before any columns existed is tried
        ' again on the next call.
        If DT.Columns.Count = 0 Then DT_aus_DB_fuellen(False)
    End Sub

    ''' <summary>
    ''' Datum der ersten und der letzten Buchung; ohne Buchungen beide heute.
    ''' </summary>
    Public Sub ErstesLetztesDatum(ByRef von As Date, ByRef bis As Date)
        DT_bereitstellen()
        von = Today : bis = Today
        ' Over an empty table Compute returns DBNull, IsDate is false, and both dates stay today.
        Dim oMin As Object = DT.Compute("min(dat_Datum)", "")
        Dim oMax As Object = DT.Compute("max(dat_Datum)", "")
        If IsDate(oMin) Then von = CDate(oMin)
        If IsDate(oMax) Then bis = CDate(oMax)
    End Sub

    ''' <summary>
    ''' Anzahl der Kalendermonate von..bis, beide angebrochenen mitgezählt (mindestens 1).
    ''' </summary>
    Private Function Monate(ByVal von As Date, ByVal bis As Date) As Integer
        ' 15.01.2024 to 03.03.2024 gives 0*12 + 3 - 1 + 1 = 3. When bis is before von the result
        ' is clamped to 1, so the averages never divide by zero.
        Return Math.Max((bis.Year - von.Year) * 12 + bis.Month - von.Month + 1, 1)
    End Function

    Private Function BuchungenImZeitraum(ByVal von As Date, ByVal bis As Date, ByVal Einnahmen As Boolean) As List(Of DataRow)
        Dim Liste As New List(Of DataRow)
        For Each row As DataRow In DT.Rows
            ' Rows without a date or amount are skipped. The time of day is dropped, so bookings
            ' on the bis day are all included. jn__EinAus True marks income.
            If IsDBNull(row("dat_Datum")) OrElse IsDBNull(row("wae_Betrag")) Then Continue For
            Dim d As Date = CDate(row("dat_Datum")).Date
            If d >= von.Date AndAlso d <= bis.Date AndAlso CBool(row("jn__EinAus")) = Einnahmen Then Liste.Add(row)
        Next
        Return Liste
    End Function

    Private Function ImDurchschnitt(ByVal row As DataRow) As Boolean
        ' A missing flag counts the booking in the average.
        Return IsDBNull(row("jn__keinDSchnittRechnen")) OrElse Not CBool(row("jn__keinDSchnittRechnen"))
    End Function

    Private Function Kategorie(ByVal row As DataRow) As String
        ' Null or blank categories are grouped under one name. The check trims but the returned
        ' name does not, so "Miete" and " Miete" stay separate.
        If IsDBNull(row("txt_Kategorie")) OrElse Trim(row("txt_Kategorie").ToString) = "" Then Return "ohne Kategorie"
        Return row("txt_Kategorie").ToString
    End Function

    ''' <summary>
    ''' Je Kategorie: monatlicher Durchschnitt, Anteil an der Gesamtsumme und Gesamtsumme der
    ''' Einnahmen (eart 1) oder Ausgaben (eart 2) im Zeitraum, nach Gesamtsumme absteigend.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_KATEGORIEN(ByVal von As Date, ByVal bis As Date, ByVal eart As Byte)
        DT_bereitstellen()
        DT_KAT = New DataTable
        DT_KAT.Columns.Add("txt_Kategorie", GetType(String))
        DT_KAT.Columns.Add("montlDS", GetType(Double))
        DT_KAT.Columns.Add("Prozent", GetType(Double))
        DT_KAT.Columns.Add("Gesamt", GetType(Double))

        Dim Gesamt As New Dictionary(Of String, Double)
        Dim DSchnitt As New Dictionary(Of String, Double)
        Dim Summe As Double = 0
        ' eart 1 selects income; any other value selects expenses.
        For Each row As DataRow In BuchungenImZeitraum(von, bis, eart = 1)
            Dim sKat As String = Kategorie(row)
            ' Both dictionaries get the key together, so DSchnitt(sKat) always exists below.
            If Not Gesamt.ContainsKey(sKat) Then Gesamt.Add(sKat, 0) : DSchnitt.Add(sKat, 0)
            Gesamt(sKat) += CDbl(row("wae_Betrag"))
            If ImDurchschnitt(row) Then DSchnitt(sKat) += CDbl(row("wae_Betrag"))
            Summe += CDbl(row("wae_Betrag"))
        Next

        Dim AnzMonate As Integer = Monate(von, bis)
        For Each sKat As String In Gesamt.Keys
            ' Prozent is a fraction, for example 0.25 rather than 25, and 0 when the sum is zero.
            ' The average uses only flagged rows but divides by all months: 300 over 3 months
            ' gives 100.
            DT_KAT.Rows.Add(sKat, Math.Round(DSchnitt(sKat) / AnzMonate, 2), IIf(Summe = 0, 0, Gesamt(sKat) / Summe), Gesamt(sKat))
        Next
        DT_KAT.DefaultView.Sort = "Gesamt DESC"
        ' ToTable copies the rows in sorted order, so DT_KAT itself is sorted, not just its view.
        DT_KAT = DT_KAT.DefaultView.ToTable
    End Sub

    ''' <summary>
    ''' Einnahmen und Ausgaben im Zeitraum, gesamt und als monatlicher Durchschnitt.
    ''' </summary>
    Public Sub KategorieSummen(ByVal von As Date, ByVal bis As Date, ByRef EinMon As Double, ByRef AusMon As Double, ByRef Ein As Double, ByRef Aus As Double)
        DT_bereitstellen()
        Dim AnzMonate As Integer = Monate(von, bis)
        Ein = 0 : Aus = 0 : EinMon = 0 : AusMon = 0
        ' The totals include every booking, while the monthly values use only bookings counted in
        ' the average.
        For Each row As DataRow In BuchungenImZeitraum(von, bis, True)
            Ein += CDbl(row("wae_Betrag"))
            If ImDurchschnitt(row) Then EinMon += CDbl(row("wae_Betrag"))
        Next
        For Each row As DataRow In BuchungenImZeitraum(von, bis, False)
            Aus += CDbl(row("wae_Betrag"))
            If ImDurchschnitt(row) Then AusMon += CDbl(row("wae_Betrag"))
        Next
        EinMon = Math.Round(EinMon / AnzMonate, 2)
        AusMon = Math.Round(AusMon / AnzMonate, 2)
    End Sub

    ''' <summary>
    ''' Daten fürs Diagramm: Art 1 Einnahmen, 2 Ausgaben je Monat (Spalte 0 yyyymm, dann eine
    ''' Spalte je Kategorie mit der Monatssumme); Art 3 die Buchungen des Zeitraums selbst.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_DIAGRAMM(ByVal von As Date, ByVal bis As Date, ByVal Art As Integer)
        DT_bereitstellen()
        DT_KAT = New DataTable
        If Art = 3 Then
            DT_KAT.Columns.Add("dat_Datum", GetType(Date))
            DT_KAT.Columns.Add("wae_Betrag", GetType(Double))
            DT_KAT.Columns.Add("jn__EinAus", GetType(Boolean))
            ' All income rows come first, then all expenses, each in DT's date order. The two
            ' lists are not merged by date.
            For Each row As DataRow In BuchungenImZeitraum(von, bis, True).Concat(BuchungenImZeitraum(von, bis, False))
                DT_KAT.Rows.Add(row("dat_Datum"), CDbl(row("wae_Betrag")), row("jn__EinAus"))
            Next
            Exit Sub
        End If

        DT_KAT.Columns.Add("Monat", GetType(Integer))
        Dim Zeilen As New SortedDictionary(Of Integer, DataRow)
        ' Starting at the first of von's month gives one row for every month up to bis, keyed
        ' yyyymm; March 2024 becomes 202403.
        Dim d As Date = New Date(von.Year, von.Month, 1)
        Do While d <= bis
            Dim r As DataRow = DT_KAT.NewRow
            r("Monat") = d.Year * 100 + d.Month
            Zeilen.Add(d.Year * 100 + d.Month, r)
            d = d.AddMonths(1)
        Loop
        For Each row As DataRow In BuchungenImZeitraum(von, bis, Art = 1)
            Dim sKat As String = Kategorie(row)
            If Not DT_KAT.Columns.Contains(sKat) Then DT_KAT.Columns.Add(sKat, GetType(Double))
            ' Every booking lies within von..bis, so its month always has a row here.
            Dim r As DataRow = Zeilen(CDate(row("dat_Datum")).Year * 100 + CDate(row("dat_Datum")).Month)
            ' Category cells start as DBNull. A month without bookings in a category keeps DBNull,
            ' not 0.
            If IsDBNull(r(sKat)) Then r(sKat) = 0
            r(sKat) = CDbl(r(sKat)) + CDbl(row("wae_Betrag"))
        Next
        For Each r As DataRow In Zeilen.Values
            ' SortedDictionary returns the rows in ascending month order.
            DT_KAT.Rows.Add(r)
        Next
    End Sub

End Class
