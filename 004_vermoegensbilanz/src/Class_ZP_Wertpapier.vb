''' <summary>
''' Builds a dated event plan for an interest-bearing investment, then works out interest and
''' balances row by row. Callers clear the table with Do_1NeueBerechnung, add event rows through the
''' Do_ methods in any order, and then call PlanFertigstellen. PlanFertigstellen sorts the rows by
''' date and event type, fills in missing rates, and computes days, interest, accrued interest,
''' capital and totals from each preceding row. The read-only properties return the finished view
''' and values from its last row, so they rely on PlanFertigstellen having run. The table dt and the
''' view dv carry the state between these steps.
''' </summary>
Public Class Class_ZP_Wertpapier
    ''' <summary>
    ''' Each row is one event. The Do_ methods fill only the columns known when the row is created;
    ''' the rest stay DBNull until PlanFertigstellen computes them.
    ''' </summary>
    Dim dt As New DataTable ' Temporare Tabelle zur Bestandsberechnung
    ''' <summary>
    ''' Created only in PlanFertigstellen, so it is Nothing until then, and the properties below
    ''' read from it.
    ''' </summary>
    Dim dv As DataView
    ''' <summary>
    ''' Passed as the first argument to every Class_KfmRechnen.Zins call, and nothing in this class
    ''' changes it from 0.
    ''' </summary>
    Dim ZBM As Byte = 0

    Sub New()
        ' Art holds the event code 1 to 8 written by the Do_ methods, and Datum plus Art together
        ' set the processing order.
        With dt
            .Columns.Add("Art", GetType(Byte))
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Tage", GetType(Integer))
            .Columns.Add("AltKapital", GetType(Double))
            .Columns.Add("sText", GetType(String))
            .Columns.Add("Zinssatz", GetType(Double))
            .Columns.Add("Zins", GetType(Double))
            .Columns.Add("aufgZins", GetType(Double))
            .Columns.Add("Ein", GetType(Double))
            .Columns.Add("Aus", GetType(Double))
            .Columns.Add("Kapital", GetType(Double))
            .Columns.Add("Kapital_gesamt", GetType(Double))
            .Columns.Add("Zins_gesamt", GetType(Double))
        End With
    End Sub

    ''' <summary>
    ''' Removes all rows but keeps the column schema, so one instance can be reused for a new plan.
    ''' </summary>
    Sub Do_1NeueBerechnung()
        dt.Clear()
    End Sub

    ''' <summary>
    ''' The opening row, where Kapital and Kapital_gesamt start at the invested amount. It carries a
    ''' rate, which seeds the rate fill in PlanFertigstellen when this row comes first in date
    ''' order.
    ''' </summary>
    Sub Do_Anlage(ByVal Datum As Date, ByVal Zinssatz As Double, ByVal Anlagebetrag As Double)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 1
        dr("Datum") = Datum
        dr("Tage") = 0
        dr("AltKapital") = 0
        dr("Zinssatz") = Zinssatz
        dr("Zins") = 0
        dr("aufgZins") = 0
        dr("sText") = "Anlage"
        dr("Ein") = Anlagebetrag
        dr("Aus") = 0
        dr("Kapital") = Anlagebetrag
        dr("Kapital_gesamt") = Anlagebetrag
        dr("Zins_gesamt") = 0
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Ein, Zinssatz and all computed columns stay DBNull here. PlanFertigstellen later sets Ein to
    ''' the accrued interest, so that interest is added to Kapital.
    ''' </summary>
    Sub Do_Zinskapitalisierung(ByVal Datum As Date)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 2
        dr("Datum") = Datum
        dr("sText") = "Zinskapitalisierung"
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Ein and Aus are 0, so in PlanFertigstellen the accrued interest goes into Zins_gesamt but
    ''' not into Kapital.
    ''' </summary>
    Sub Do_Zinsauszahlung(ByVal Datum As Date)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 3
        dr("Datum") = Datum
        dr("sText") = "Zinsauszahlung"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Only this row and the Anlage row carry a rate of their own. The new rate applies from the
    ''' next row on, because each row's interest uses the previous row's Zinssatz.
    ''' </summary>
    Sub Do_Zinssatzänderung(ByVal Datum As Date, ByVal Zinssatz As Double)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 4
        dr("Datum") = Datum
        dr("Zinssatz") = Zinssatz
        dr("sText") = "Zinssatzänderung"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Besides Kapital, the amount also raises Kapital_gesamt in PlanFertigstellen.
    ''' </summary>
    Sub Do_Einzahlung(ByVal Datum As Date, ByVal Betrag As Double)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 5
        dr("Datum") = Datum
        dr("sText") = "Einzahlung"
        dr("Ein") = Betrag
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' The amount is subtracted from both Kapital and Kapital_gesamt in PlanFertigstellen.
    ''' </summary>
    Sub Do_Auszahlung(ByVal Datum As Date, ByVal Betrag As Double)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 6
        dr("Datum") = Datum
        dr("sText") = "Auszahlung"
        dr("Ein") = 0
        dr("Aus") = Betrag
        dt.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Handled like Zinskapitalisierung: the accrued interest becomes Ein and is added to the final
    ''' Kapital.
    ''' </summary>
    Sub Do_EndeMitZinskapitalisierung(ByVal Datum As Date)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 7
        dr("Datum") = Datum
        dr("sText") = "Ende Anlage"
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' The final interest is counted in Zins_gesamt, but with Ein and Aus at 0 Kapital stays at the
    ''' previous balance.
    ''' </summary>
    Sub Do_EndeOhneZinskapitalisierung(ByVal Datum As Date)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("Art") = 8
        dr("Datum") = Datum
        dr("sText") = "Ende Anlage"
        dr("Ein") = 0
        dr("Aus") = 0
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Must run after all Do_ rows are added. It makes two passes over the sorted view: a forward
    ''' fill of Zinssatz, then one pass that computes each row from the row before it, held in
    ''' dr_alt.
    ''' </summary>
    Sub PlanFertigstellen()
        Dim Zinssatz_default As Double
        Dim i As Integer
        Dim art As Byte
        Dim dr_alt As DataRowView = Nothing

        dt.TableName = "MyPlan"
        dv = New DataView(dt)
        dv.RowFilter = ""
        ' Rows on the same date run in Art order, so a Zinskapitalisierung (2) comes before an
        ' Einzahlung (5) of that day and its interest is computed on the balance before the
        ' deposit. Only columns outside the sort are written later, so positions in the view stay
        ' fixed during both loops.
        dv.Sort = "Datum, Art"

        ' Zinssatz initialisieren
        Zinssatz_default = dv.Item(0)("Zinssatz")
        ' Rows without their own rate take the last rate seen in sorted order, starting from the
        ' first row's. Example: Anlage at 2.0, then Einzahlung, then Zinssatzänderung to 3.0, then
        ' Zinskapitalisierung. The Einzahlung gets 2.0 and the Zinskapitalisierung gets 3.0.
        For i = 1 To dv.Count - 1
            If dv.Item(i)("Zinssatz") Is DBNull.Value Then
                dv.Item(i)("Zinssatz") = Zinssatz_default
            Else
                Zinssatz_default = dv.Item(i)("Zinssatz")
            End If
        Next

        ' Durchlauf durch alle Datensätze
        For i = 0 To dv.Count - 1
            ' Cases 2 to 8 all start the same way. They count the days since the previous row,
            ' compute interest on the previous Kapital at the previous row's rate, and add that
            ' interest to the carried aufgZins.
            art = dv.Item(i)("Art")
            Select Case art
                Case 1 ' Anlage
                    ' The Anlage row keeps the values set in Do_Anlage and only serves as dr_alt
                    ' for the next row.
                    Exit Select
                Case 2 ' Zinskapitalisierung
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    ' Interest accrues across rows until a row of Art 2, 3, 7 or 8 resets it. For
                    ' example, 5.00 at a rate change plus 7.50 here gives aufgZins 12.50.
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Ein mit Zinsen belasten
                    dv.Item(i)("Ein") = dv.Item(i)("aufgZins")
                    dv.Item(i)("Aus") = 0
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt")
                    ' Kapital_gesamt only copies the previous total here, so it follows invested,
                    ' deposited and withdrawn amounts but not interest. Example: Anlage 1000 plus
                    ' capitalized interest 20 gives Kapital 1020 but Kapital_gesamt 1000.
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt") + dv.Item(i)("aufgZins")
                    ' Zins_gesamt takes the whole accrued amount once, which is why aufgZins is
                    ' then set to 0 and the next row starts accruing from zero.
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                    ' aufgelaufene Zinsen auf Null setzen
                    dv.Item(i)("aufgZins") = 0
                    Exit Select
                Case 3 ' Zinsauszahlung
                    ' Unlike cases 2 and 7, Ein is not replaced by aufgZins. With Ein and Aus at 0
                    ' from Do_Zinsauszahlung, Kapital equals AltKapital and the interest only
                    ' enters Zins_gesamt.
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt")
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt") + dv.Item(i)("aufgZins")
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                    ' aufgelaufene Zinsen auf Null setzen
                    dv.Item(i)("aufgZins") = 0
                Case 4 ' Zinssatzänderung
                    ' Interest up to the change date uses the old rate from dr_alt and is carried
                    ' on in aufgZins. Zins_gesamt stays unchanged because nothing is paid out or
                    ' capitalized here.
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt")
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt")
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                    Exit Select
                Case 5 ' Einzahlung
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt") + dv.Item(i)("Ein")
                    ' Example: a previous Kapital_gesamt of 1000 and an Einzahlung of 500 give
                    ' 1500. Interest accrued so far stays in aufgZins and is not added to Kapital.
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt")
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                Case 6 ' Auszahlung
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt") - dv.Item(i)("Aus")
                    ' The withdrawal lowers Kapital_gesamt as well, while accrued interest keeps
                    ' running in aufgZins.
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt")
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                Case 7 ' Ende mit Zinskapitalisierung
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Ein mit Zinsen belasten
                    dv.Item(i)("Ein") = dv.Item(i)("aufgZins")
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt")
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt") + dv.Item(i)("aufgZins")
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                    ' aufgelaufene Zinsen auf Null setzen
                    dv.Item(i)("aufgZins") = 0
                    Exit Select
                Case 8 ' Ende ohne Zinskapitalisierung
                    dv.Item(i)("Tage") = Class_KfmRechnen.Tage(0, dr_alt("Datum"), dv.Item(i)("Datum"))
                    dv.Item(i)("AltKapital") = dr_alt("Kapital")
                    dv.Item(i)("Zins") = Class_KfmRechnen.Zins(ZBM, dv.Item(i)("AltKapital"), dr_alt("Zinssatz"), dv.Item(i)("Tage"))
                    dv.Item(i)("aufgZins") = dr_alt("aufgZins") + dv.Item(i)("Zins")
                    ' Ein and Aus are forced to 0 here, whatever values the row held before.
                    dv.Item(i)("Ein") = 0
                    dv.Item(i)("Aus") = 0
                    ' Kapital berechnen
                    dv.Item(i)("Kapital") = dv.Item(i)("AltKapital") + dv.Item(i)("Ein") - dv.Item(i)("Aus")
                    dv.Item(i)("Kapital") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital"), 2)
                    ' Gesamtkapital berechnen
                    dv.Item(i)("Kapital_gesamt") = dr_alt("Kapital_gesamt")
                    dv.Item(i)("Kapital_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Kapital_gesamt"), 2)
                    ' Gesamtzins berechnen
                    dv.Item(i)("Zins_gesamt") = dr_alt("Zins_gesamt") + dv.Item(i)("aufgZins")
                    dv.Item(i)("Zins_gesamt") = Class_KfmRechnen.KfmRunden(dv.Item(i)("Zins_gesamt"), 2)
                    ' aufgelaufene Zinsen auf Null setzen
                    dv.Item(i)("aufgZins") = 0
                    Exit Select
            End Select
            ' The now complete current row becomes the base for the next row. The first row in
            ' date order is expected to be the Anlage, since every other case reads dr_alt.
            dr_alt = dv.Item(i)
        Next

    End Sub
    ReadOnly Property GetDV() As DataView
        Get
            ' An empty view only triggers a message box, and the view is still returned.
            If dv.Count = 0 Then
                MessageBox.Show("DataView enthält keine Zeilen")
            End If
            Return dv
        End Get
    End Property

    ReadOnly Property GetGesamtzinsen() As Double
        Get
            ' Reads the last row in Datum, Art order, so this is the interest total as of the
            ' latest event, such as an end row of Art 7 or 8.
            Return dv.Item(dv.Count - 1)("Zins_gesamt")
        End Get
    End Property

    ReadOnly Property GetEndKapital() As Double
        Get
            ' Kapital of the last row. After an Art 8 end it excludes the final interest, and
            ' after Art 7 it includes it.
            Return dv.Item(dv.Count - 1)("Kapital")
        End Get
    End Property
End Class
