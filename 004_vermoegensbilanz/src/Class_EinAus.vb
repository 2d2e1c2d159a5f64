' Loads a customer's income and expense records from an OLE DB database into one shared DataTable,
' works out their net annual amounts, and turns them into filtered views, per-category totals, a
' printed report or an Excel sheet. The fields DT, DV and DA carry state between calls.
' Fuellen_mit_VertragseignerUndKtoNr or DT_aus_DB_fuellen_SQL_ohneCmdBuilder must fill DT first.
' The view methods then set Sort and RowFilter on that same DV, so each call replaces the filter
' left by the one before. The report and Excel paths follow a fixed order: write net amounts to
' the database, fill the table, optionally divide by twelve, add up totals, make expenses
' negative, then filter.
Imports vermoegensbilanz.Service
Imports vermoegensbilanz.M_Prog
Imports vermoegensbilanz.Class_Fehler
Imports vermoegensbilanz.Class_Report
Imports vermoegensbilanz.Class_DBCmd
Imports vermoegensbilanz.cOptionen
Imports DevExpress.XtraReports.UI


Public Class Class_EinAus

    ''' <summary>
    ''' Reused by every fill: the fill methods reset it in place, so views and callers holding it
    ''' see the new rows.
    ''' </summary>
    Private DT As New DataTable
    ''' <summary>
    ''' View over DT, replaced by Fuellen_mit_VertragseignerUndKtoNr; the Get_ methods change its
    ''' Sort and RowFilter in place, so the last filter set stays on it.
    ''' </summary>
    Private DV As DataView
    ''' <summary>
    ''' Adapter from the most recent fill, kept so DT_aus_DB_Aktualisieren can run the same query
    ''' again.
    ''' </summary>
    Private DA As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Loop variable for the For Each in Fuellen_mit_VertragseignerUndKtoNr, which has no Dim and
    ''' so uses this field.
    ''' </summary>
    Private DR As DataRow = Nothing
    Private dictKat As New Dictionary(Of String, Double)
    Private Beitragsliste As Dictionary(Of Date, Double)
    Private cb As OleDb.OleDbCommandBuilder
    Private Detailansicht As Boolean = True

    '----------------------------------------------------------------------------------------------------
    Public Sub EinAus_DynBeitraege_Aktualisieren(ByVal Datum As Date, ByVal id_Kunde As Guid)
        '===================================================================================================
        Dim tbl As New Class_DBTabelleZumAnzeigen("EinAus", oDB.Conn)

        ' Picks records with calculation type 1 whose validity strictly contains Datum; records
        ' that start or end exactly on Datum are left out.
        Dim Sql As String = "  SELECT ID FROM EinAus "
        Sql &= " WHERE Byt_ArtBerechnung=1 AND "
        Sql &= " id__idKunde ={Guid {" & id_Kunde.ToString & "}} AND "
        Sql &= " dat_AB < " & DatumInSQL(Datum) & " AND "
        Sql &= " dat_BIS > " & DatumInSQL(Datum)
        tbl.DT_aus_DB_fuellen(Sql)

        ' The Try wraps the whole loop, so an error on one record skips every record after it.
        Try
            If tbl.Get_DT.Rows.Count = 0 Then
                tbl = Nothing
                Exit Sub
            End If
            ' Each record is loaded, given its current contribution and annual amount, and saved
            ' as a change before the next one is read.
            For Each DR As DataRow In tbl.Get_DT.Rows
                Dim EinAus As New cEinAus
                EinAus.DatenLesenAusDB_EinAus(DR.Item("ID"))
                EinAus.AktuellenBeitrag_setzen_beiDynamisierung(Datum)
                EinAus.JahrBetrag_setzen()
                EinAus.DatenSpeichernInDB_EinAus(eAenderArt.Aenderung)
                EinAus = Nothing
            Next
        Catch ex As Exception
            Fehler(ex, "Class_EinAus > EinAus_DynBeitraege_aktualisieren")
        End Try
    End Sub

    Public Shared Sub Setze_jahrNetto_in_EA(ByVal Jahr As Integer)
        '================================================================
        Dim tblEA As New Class_DBTabelle("EinAus", oDB.Conn)
        ' Second table is used only as a lookup from EinAus.ID to the contract owner.
        Dim tblVertrag As New Class_DBTabelle("EinAus", oDB.Conn)

        Dim SQL As String
        Try
            '******************************
            SQL = " SELECT ID, lon_Art,"
            SQL &= " wae_jahrBetrag,"
            SQL &= " wae_SteuerBrutto, wae_jahrNetto,"
            SQL &= " jn__ZAST, dbl_Quellensteuersatz "
            SQL &= " FROM EinAus "
            SQL &= " WHERE JN__EinAus=true"
            SQL &= " AND lon_Art<100 " ' bei Investmentfonds/anderen Depotanlagen jahrNetto unberührt übernehmen
            SQL &= " AND EinAus.ID__idKunde={Guid {" & IDKunde.ToString & "}}"
            tblEA.DT_aus_DB_fuellen(SQL, False)

            ' Inner join, so income rows with no linked contract have no owner here and are
            ' skipped in the loop below.
            SQL = " SELECT EinAus.ID, vertrag.byt_Vertragseigner "
            SQL &= " FROM EinAus, Vertrag "
            SQL &= " WHERE (EinAus.ID__VERTRAG = Vertrag.ID) "
            SQL &= " AND EinAus.ID__idKunde={Guid {" & IDKunde.ToString & "}}"
            tblVertrag.DT_aus_DB_fuellen(SQL, False)

            ' The primary key on ID lets Rows.Find look up each income row's owner directly.
            Dim Keys(1) As DataColumn
            Keys(0) = tblVertrag.Get_DT.Columns("ID")
            tblVertrag.Get_DT.PrimaryKey = Keys

            '*******************************
            Dim jnKirSt As Boolean
            Dim jnZastBefreit As Boolean
            Dim KirStSatz As Double
            ' One calculator instance is reused for every row.
            Dim NettoBerechnen_Steuer As Class_Steuerrechnen = New Class_Steuerrechnen

            For Each DR As DataRow In tblEA.Get_DT.Rows
                Dim DR_Vertrag As DataRow = tblVertrag.Get_DT.Rows.Find(DR.Item("ID"))
                ' A row without a contract keeps whatever wae_jahrNetto it already had, since the
                ' final UPDATE does not touch income rows of type below 100 either.
                If DR_Vertrag Is Nothing Then Continue For
                ' Fills the three ByRef flags and the rate for this row's owner; they are
                ' overwritten on every pass, so nothing carries over between rows.
                oPersonen.SteuerZastKirche(DR_Vertrag.Item("byt_Vertragseigner"), jnZastBefreit, jnKirSt, KirStSatz)
                ' The church-tax rate only counts when this owner pays church tax. Otherwise 0 is
                ' passed to the net calculation.
                If jnKirSt = False Then KirStSatz = 0

                ' For these types the tax base is wae_SteuerBrutto and the gross passed on is
                ' wae_JahrBetrag; all other types pass wae_jahrBetrag for both. The tax year
                ' passed on is the calendar year of Today.
                Select Case DR("lon_Art")
                    Case 30, 31, 32, 33, 91, 92, 93

                        If Not jnZastBefreit Then
                            DR("wae_jahrNetto") = CDbl(NettoBerechnen_Steuer.NettoBerechnen(DR.Item("lon_Art"), Today.Year, DR.Item("wae_JahrBetrag"),
                                                                                       DR.Item("wae_SteuerBrutto"), KirStSatz, DR.Item("dbl_Quellensteuersatz"), 0))
                        Else
                            ' With the owner exempt from withholding, net is tax-gross minus a flat
                            ' withholding of rate times tax-gross, rounded to cents. Example:
                            ' SteuerBrutto 1000 at rate 0.26375 gives 1000 - 263.75 = 736.25.
                            ' jahrBetrag is not used in this branch.
                            DR("wae_jahrNetto") = DR("wae_SteuerBrutto") - Math.Round(DR("dbl_Quellensteuersatz") * DR("wae_SteuerBrutto"), 2)
                        End If

                    Case Else
                        ' Same two paths as above, but jahrBetrag is both the amount and the tax
                        ' base, e.g. 1000 at rate 0.25 with exemption gives 1000 - 250 = 750.
                        If Not jnZastBefreit Then
                            DR("wae_jahrNetto") = CDbl(NettoBerechnen_Steuer.NettoBerechnen(DR.Item("lon_Art"), Today.Year, DR.Item("wae_jahrBetrag"), DR.Item("wae_jahrBetrag"),
                                                                                       KirStSatz, DR.Item("dbl_Quellensteuersatz"), 0))
                        Else
                            DR("wae_jahrNetto") = DR("wae_jahrBetrag") - Math.Round(DR("dbl_Quellensteuersatz") * DR("wae_jahrBetrag"), 2)
                        End If

                End Select
            Next
            ' Writes the changed wae_jahrNetto values back; nothing is stored until every row has
            ' been calculated.
            tblEA.Daten_Speichern_in_DB()

            '******************************
            SQL = " UPDATE EinAus SET "
            SQL &= " wae_jahrNetto = wae_jahrBetrag "
            SQL &= " WHERE ((JN__EinAus=true AND lon_Art>99) OR (JN__EinAus=false))"
            SQL &= " AND (EinAus.ID__idKunde={Guid {" & IDKunde.ToString & "}})"
            db_ExecuteNonQuery(SQL, oDB.Conn)
            '******************************
        Catch ex As Exception
            Fehler(ex, "Class_EinAus > Setze_jahrNetto_in_EA")
        End Try
    End Sub

    ''' <summary>
    ''' Variant for reports without tax deduction: sets net equal to gross for every record of the
    ''' current customer, whatever its type or direction.
    ''' </summary>
    Public Shared Sub Setze_jahrNettoWieBrutto()
        Dim anz As Integer
        Dim SQL As String

        SQL = " UPDATE EinAus SET "
        SQL &= " wae_jahrNetto = wae_jahrBetrag "
        SQL &= " WHERE EinAus.ID__idKunde={Guid {" & IDKunde.ToString & "}}"
        anz = db_ExecuteNonQuery(SQL, oDB.Conn)
    End Sub

    ''' <summary>
    ''' Fills DT and builds a fresh DV with the records valid on zumDatum, adding the contract
    ''' owner, the account number of the linked account contract and the category text.
    ''' </summary>
    Public Sub Fuellen_mit_VertragseignerUndKtoNr(ByVal zumDatum As Date)
        '=============================================================
        Detailansicht = True
        ' Vertrag is joined twice: once for the owner through ID__VERTRAG and, as Vertrag_1, for
        ' the account number through ID__KONTONR. Both are outer joins, so those columns are Null
        ' when no link exists.
        Dim sql As String = " SELECT EinAus.*, Vertrag.byt_Vertragseigner, Vertrag_1.txt_Vertragsnummer AS KontoNr, "
        sql &= "ListenKategorie.txt_Text AS [Txt_Kategorie] "
        sql &= " FROM (((EinAus INNER JOIN  ListenKategorie ON EinAus.byt_bKat = ListenKategorie.lon_identNr) LEFT OUTER JOIN "
        sql &= " Vertrag ON EinAus.ID__VERTRAG = Vertrag.ID) LEFT OUTER JOIN "
        sql &= " Vertrag Vertrag_1 ON EinAus.ID__KONTONR = Vertrag_1.ID) "
        ' Rows with zero net are dropped, so Setze_jahrNetto_in_EA or Setze_jahrNettoWieBrutto
        ' must run first for the net values to be current.
        sql &= " WHERE EinAus.wae_jahrNetto <> 0 "
        ' The one-day shifts make both bounds inclusive: for key day D a record qualifies if AB is
        ' before D+1 and BIS after D-1. A Null bound is open.
        sql &= " And (EinAus.DAT_AB Is Null Or EinAus.DAT_AB < " & DatumInSQL(zumDatum.AddDays(1)) & ") "
        sql &= " And (EinAus.DAT_BIS Is Null Or EinAus.DAT_BIS > " & DatumInSQL(zumDatum.AddDays(-1)) & ") "
        ' Only categories listed as income or expenses count, and accumulating records
        ' (jn__thesaurierend) are excluded.
        sql &= " And (ListenKategorie.txt_Kategorie = 'Einnahmen' Or ListenKategorie.txt_Kategorie = 'Ausgaben') "
        sql &= " And (EinAus.ID__idKunde={Guid {" & IDKunde.ToString & "}}) And EinAus.jn__thesaurierend = False "
        sql &= " ORDER BY EinAus.byt_bKat"
        Try
            ' Reset clears columns as well as rows, so a table last filled by a different query
            ' gets this query's schema.
            DT.Reset()
            DT.Clear()
            Dim cmd As New OleDb.OleDbCommand(sql, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(cmd)
            DA.Fill(DT)
            ' For variable records the owner from the contract is replaced by the record's own
            ' person field, so the view filters see that person.
            For Each DR In DT.Rows
                If DR("jn__variabel") = True Then DR("byt_Vertragseigner") = DR("byt_Pers")
            Next
            DV = New DataView(DT)
        Catch ex As Exception
            Fehler(ex, "Class_EinAus |DT_aus_DB_fuellen_mit_VertragseignerUndKtoNr")
            Exit Sub
        Finally
            ' Closed here because the adapter can leave the shared connection open after an error.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills DT from any SELECT without creating a command builder, so DT cannot be written back
    ''' through DA; DV is not rebuilt here.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_SQL_ohneCmdBuilder(SQL As String)
        '========================================================
        Try
            DT.Reset()
            DT.Clear()
            Dim cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(cmd)
            DA.MissingSchemaAction = MissingSchemaAction.AddWithKey ' AddWithKey wird wegen der Fremdschlüsselbeziehung Kategorie benötigt
            DA.Fill(DT)
        Catch ex As Exception
            Fehler(ex, "Class_EinAus | DT_aus_DB_fuellen_SQL_ohneCmdBuilder")
            Exit Sub
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the last adapter's query again into the existing schema; if no fill has run yet, DA is
    ''' Nothing and the error goes to Fehler.
    ''' </summary>
    Public Sub DT_aus_DB_Aktualisieren()
        '===============================
        DT.Clear()

        Try
            DA.Fill(DT)
        Catch ex As Exception
            Fehler(ex, "Class VermVerb | DT aus DB aktualisieren")
            Exit Sub
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub

    ReadOnly Property Get_DT() As DataTable
        Get
            Return (DT)
        End Get
    End Property
    ''' <summary>
    ''' Filters the shared view and returns that same object, not a copy. Ein1Aus2Alle3 selects
    ''' income (1), expenses (2) or anything else for all; bInhaber restricts by owner code.
    ''' </summary>
    Public Function Get_DataView(Ein1Aus2Alle3 As Byte, OhneVariabel As Boolean,
                                 bInhaber As Byte, sKontoNr As String) As DataView
        '==========================================================================
        Dim Filter As String = ""

        If Ein1Aus2Alle3 = 1 Then Filter &= "AND jn__EinAus = True "
        If Ein1Aus2Alle3 = 2 Then Filter &= "AND jn__EinAus = False "
        If OhneVariabel = True Then Filter &= "AND jn__Variabel = False "

        ' Every owner filter also keeps code 0 and Null owners; case 3 keeps codes 0 to 3, and any
        ' other value keeps 0, that value and Null.
        Select Case bInhaber
            Case 0 ' Haushalt
                ' kein weiterer Filter nötig
            Case 1 ' Ehemann
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL) "
            Case 2 ' Ehefrau
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner IS NULL) "
            Case 3 ' Beide
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner IS NULL)"
            Case Else
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = " & bInhaber.ToString & " OR byt_Vertragseigner IS NULL)"
        End Select

        If Trim(sKontoNr) <> "" Then Filter &= "AND KontoNr = '" & Trim(sKontoNr) & "'"

        ' Every clause is built with a leading "AND ", so the first one is cut off: "AND
        ' jn__Variabel = False " becomes "jn__Variabel = False". With no clause the filter stays
        ' empty and every row shows.
        If Filter.StartsWith("AND ") Then Filter = Trim(Mid(Filter, 4))
        DV.RowFilter = Filter

        Return (DV)

    End Function
    ''' <summary>
    ''' Returns the summed net amount per category text, in the order set by Aufsteigend, under the
    ''' same filters as Get_DataView. A new dictionary is built on each call.
    ''' </summary>
    Public Function Get_Kategorien(Ein1Aus2Alle3 As Byte, OhneVariabel As Boolean,
                                   bInhaber As Byte, sKontoNr As String, Aufsteigend As Boolean) As Dictionary(Of String, Double)
        '=========================================================================================================
        Dim Filter As String = ""
        Dim Kat As String = ""
        Dim betrag As Double = 0
        Dim dictKat As New Dictionary(Of String, Double)

        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return (Nothing)
        End If


        ' Sorting by byt_bKat puts the rows of each category next to each other, which the
        ' grouping loop below relies on.
        If Aufsteigend Then
            DV.Sort = "byt_bKat, txt_Bezeichnung" ' nach Button sortieren   ' 22.5.'13
        Else
            DV.Sort = "byt_bKat DESC, txt_Bezeichnung" ' nach Button absteigend sortieren   ' 22.5.'13
        End If

        If Ein1Aus2Alle3 = 1 Then Filter &= "AND jn__EinAus = True "
        If Ein1Aus2Alle3 = 2 Then Filter &= "AND jn__EinAus = False "
        If OhneVariabel = True Then Filter &= "AND jn__Variabel = False "

        Select Case bInhaber
            Case 0 ' Haushalt
                ' kein weiterer Filter nötig
            Case 1 ' Ehemann
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case 2 ' Ehefrau
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case 3 ' Beide
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case Else
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner=" & bInhaber.ToString & " OR byt_Vertragseigner is NULL)"
        End Select

        If Trim(sKontoNr) <> "" Then Filter &= "AND KontoNr = '" & Trim(sKontoNr) & "'"

        If Filter.StartsWith("AND ") Then Filter = Trim(Mid(Filter, 4))
        DV.RowFilter = Filter

        dictKat.Clear()

        ' Control-break loop: when the category text changes, the finished run's total is stored
        ' and the sum restarts. Example: A 100, A 50, B 20 gives A = 150, B = 20. A category text
        ' appearing in two separate runs makes Add throw for a duplicate key.
        For i As Integer = 0 To DV.Count - 1
            If DV.Item(i).Item("txt_Kategorie").ToString <> Kat Then
                ' A run with empty category text is never stored, so its amounts are dropped.
                If Kat <> "" Then dictKat.Add(Kat, betrag)
                betrag = 0
            End If
            Kat = DV.Item(i).Item("txt_Kategorie").ToString
            betrag += CDec(DV.Item(i).Item("wae_jahrNetto"))
        Next
        ' The last run has no following change of text, so it is stored after the loop.
        If Kat <> "" Then dictKat.Add(Kat, betrag)

        Return (dictKat)

    End Function
    ''' <summary>
    ''' Same grouping as Get_Kategorien, but returns a table with direction label, category and
    ''' total, which can be bound directly.
    ''' </summary>
    Public Function Get_KategorienInDT(Ein1Aus2Alle3 As Byte, OhneVariabel As Boolean,
                                       bInhaber As Byte, sKontoNr As String, Aufsteigend As Boolean) As DataTable
        '=================================================================================================
        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return (Nothing)
        End If

        Dim DR As DataRow
        Dim DT_ret As DataTable
        Dim Filter As String = ""
        Dim Kat As String = ""
        Dim Einnahme As Boolean = False
        Dim betrag As Double = 0

        DT_ret = New DataTable("EinAusKat")

        DT_ret.Columns.Add("EinAus", GetType(String))
        DT_ret.Columns.Add("Kategorie", GetType(String))
        DT_ret.Columns.Add("Betrag", GetType(Double))

        If Aufsteigend Then
            DV.Sort = "byt_bKat, txt_Bezeichnung" ' nach Button sortieren   ' 22.5.'13
        Else
            DV.Sort = "byt_bKat DESC, txt_Bezeichnung" ' nach Button absteigend sortieren   ' 22.5.'13
        End If

        If Ein1Aus2Alle3 = 1 Then Filter &= "AND jn__EinAus = True "
        If Ein1Aus2Alle3 = 2 Then Filter &= "AND jn__EinAus = False "
        If OhneVariabel = True Then Filter &= "AND jn__Variabel = False "

        Select Case bInhaber
            Case 0 ' Haushalt
                ' kein weiterer Filter nötig
            Case 1 ' Ehemann
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case 2 ' Ehefrau
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case 3 ' Beide
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case Else
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = " & bInhaber.ToString & " OR byt_Vertragseigner is NULL)"
        End Select

        If Trim(sKontoNr) <> "" Then Filter &= "AND KontoNr = '" & Trim(sKontoNr) & "'"

        If Filter.StartsWith("AND ") Then Filter = Trim(Mid(Filter, 4))
        DV.RowFilter = Filter

        ' Einnahme is set from each row after its amount is added, so a run's label comes from its
        ' last row and is written when the next category starts.
        For i As Integer = 0 To DV.Count - 1
            If DV.Item(i).Item("txt_Kategorie").ToString <> Kat Then
                If Kat <> "" Then
                    DR = DT_ret.NewRow
                    DR("EinAus") = IIf(Einnahme = True, "Einnahmen", "Ausgaben")
                    DR("Kategorie") = Kat
                    DR("Betrag") = betrag
                    DT_ret.Rows.Add(DR)
                End If

                betrag = 0
            End If
            Kat = DV.Item(i).Item("txt_Kategorie").ToString
            betrag += CDec(DV.Item(i).Item("wae_jahrNetto"))
            Einnahme = DV.Item(i).Item("jn__EinAus")
        Next

        ' Flushes the final run, which the loop never closes.
        If Kat <> "" Then
            DR = DT_ret.NewRow
            DR("EinAus") = IIf(Einnahme = True, "Einnahmen", "Ausgaben")
            DR("Kategorie") = Kat
            DR("Betrag") = betrag
            DT_ret.Rows.Add(DR)
        End If

        Return (DT_ret)

    End Function
    ''' <summary>
    ''' Returns income and expense totals through ByRef under the owner, variable and account
    ''' filters, ignoring direction. DV must already be filled, since it is not checked for Nothing
    ''' here.
    ''' </summary>
    Public Sub Get_EASummen(ByRef SummeEin As Double, ByRef SummeAus As Double,
                            ohneVariabel As Boolean, bInhaber As Byte, sKontoNr As String)
        '==========================================================================================
        Dim Filter As String = ""
        SummeEin = 0
        SummeAus = 0

        DV.Sort = "byt_bKat, txt_Bezeichnung"

        If ohneVariabel = True Then Filter &= "AND jn__Variabel = False "

        Select Case bInhaber
            Case 0 ' Haushalt
                ' kein weiterer Filter nötig
            Case 1 ' Ehemann
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 3 OR byt_Vertragseigner IS NULL)"
            Case 2 ' Ehefrau
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner IS NULL)"
            Case 3 ' Beide
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = 1 OR byt_Vertragseigner = 2 OR byt_Vertragseigner = 3 OR byt_Vertragseigner is NULL)"
            Case Else
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner = " & bInhaber.ToString & " OR byt_Vertragseigner IS NULL)"
        End Select

        ' Filter is not trimmed here: every clause starts with "AND ", so it can be added straight
        ' after the direction test below.
        If Trim(sKontoNr) <> "" Then Filter &= "AND KontoNr = '" & Trim(sKontoNr) & "'"

        ' Einnahmen
        DV.RowFilter = "jn__EinAus = True " & Filter
        For i As Integer = 0 To DV.Count - 1
            SummeEin += DV.Item(i).Item("wae_jahrNetto")
        Next

        ' Ausgaben
        DV.RowFilter = "jn__EinAus = False " & Filter
        For i As Integer = 0 To DV.Count - 1
            SummeAus += DV.Item(i).Item("wae_jahrNetto")
        Next
    End Sub

    ''' <summary>
    ''' Builds the income/expense report from the layout file next to the program. With mode 3 it
    ''' returns the report without showing anything; other modes show a wait form, then the designer
    ''' or a preview, and return Nothing.
    ''' </summary>
    Public Function Report_EinAus(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal ein1aus2alle3 As Byte, ByVal ohneVariableEA As Boolean,
                                        ByVal bInhaber As Byte, ByVal MitSteuerabzug As Boolean, ByVal monatlich As Boolean) As XtraReport
        '=============================================================================================================================================
        Dim FW0 As Form_warten = Nothing
        Dim Rep_Einnahmen As XtraReport
        Dim bericht As String
        Dim hinweisTxt As String = ""
        Dim subTitel As String = ""
        Dim SummeEin As Double, SummeAus As Double
        Dim drColKatEin As DataRow
        Dim drColKatAus As DataRow

        If b1Admin2Einzel3GesDoku <> 3 Then
            FW0 = New Form_warten("Vorschau wird erstellt ...", True)
            FW0.Show()
            FW0.Refresh()
        End If

        ' Placeholder until Fuellen_mit_VertragseignerUndKtoNr replaces it with a view over the
        ' filled table.
        DV = New DataView
        ' Net amounts are written to the database first, because the fill below reads
        ' wae_jahrNetto and drops rows where it is 0.
        If MitSteuerabzug Then
            Setze_jahrNetto_in_EA(Today.Year)
        Else
            Setze_jahrNettoWieBrutto()
        End If

        Fuellen_mit_VertragseignerUndKtoNr(Today.Date)

        ' Monthly view divides every loaded row by twelve and rounds to cents, e.g. 1000 becomes
        ' 83.33. Only DT changes, not the database.
        If monatlich Then
            For Each drColKatEin In DT.Rows
                drColKatEin("wae_jahrNetto") = Math.Round(drColKatEin("wae_jahrNetto") / 12, 2)
            Next
        End If

        SummeAus = 0 : SummeEin = 0
        ' The totals are taken before expenses are made negative, so both come out as positive
        ' amounts.
        Get_EASummen(SummeEin, SummeAus, ohneVariableEA, bInhaber, "")

        ' Expenses become negative in DT, e.g. 500 becomes -500, so income and expenses in one
        ' list add up to the balance.
        For Each drColKatAus In DT.Rows
            If drColKatAus("jn__EinAus") = False Then
                drColKatAus("wae_jahrNetto") = drColKatAus("wae_jahrNetto") * (-1)
            End If
        Next


        Me.DV = Get_DataView(ein1aus2alle3, ohneVariableEA, bInhaber, "")
        Me.DV.Sort = "jn__EinAus DESC, byt_bKat, txt_Bezeichnung"

        bericht = "XREinAus.repx"

        If MitSteuerabzug Then
            hinweisTxt = "Bei Einkünften aus Kapitalvermögen wurde ZAST, Abgeltungssteuer, Soli, ggf. KiSteuer bereits abgezogen."
        Else
            hinweisTxt = "Einkünfte aus Kapitalvermögen = Brutto (ZAST, Abgeltungssteuer, Soli, KiSt sind noch nicht abgezogen)"
        End If
        If monatlich Then
            subTitel = "(monatliche Durchschnittsbeträge)"
        Else
            subTitel = "(jährliche Durchschnittsbeträge)"
        End If

        Rep_Einnahmen = New XtraReport
        Rep_Einnahmen.FilterString = ""

        Rep_Einnahmen.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, bericht))
        ' With an empty sort the view keeps DT's row order, which the query already sorts by
        ' byt_bKat.
        Me.DV.Sort = ""
        Rep_Einnahmen.DataSource = Me.DV
        XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, bericht), True) 'FromURL um Layout vorher zu laden und Bänder zu haben

        ' Labels are found by band and control name from the layout file; a renamed control there
        ' makes these lookups fail.
        Rep_Einnahmen.Bands("PageFooter").Controls("xrHinweis").Text = hinweisTxt
        Rep_Einnahmen.Bands("ReportHeader").Controls("xrLabelMonJahr").Text = subTitel

        Rep_Einnahmen.Parameters.Item("FuerPersonen").Value = oPersonen.Get_Name(bInhaber)
        StandardReportParameter(Rep_Einnahmen)
        SetTextWatermarkInDemoversion(Rep_Einnahmen)

        If b1Admin2Einzel3GesDoku = 3 Then
            Return (Rep_Einnahmen)
        Else
            ' FW0 exists only outside mode 3, which is why it is ended only in this branch.
            FW0.Ende()
            Dim DesignerAufrufen As Boolean = False
            If Entwicklung Then
                If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    DesignerAufrufen = True
                Else
                    DesignerAufrufen = False
                End If
            End If

            If DesignerAufrufen Then
                Rep_Einnahmen.ShowDesignerDialog()
                Return Nothing
            End If

            Rep_Einnahmen.ShowPreviewMarginLines = False
            ' This local named DV hides the field for the rest of the block, which is why the
            ' field is written as Me.DV elsewhere in the method.
            Dim DV As New Form_Druckvorschau(Rep_Einnahmen, True, False)
            DV.ShowDialog()
            DV.Close()
            DV.Dispose()

            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Writes the same filtered, signed list as Report_EinAus to a new Excel workbook through
    ''' late-bound automation, so Excel must be installed. The same database and table preparation
    ''' runs first, in the same order.
    ''' </summary>
    Public Sub Report_EinAus_EXCEL(ByVal ein1aus2alle3 As Byte, ByVal ohneVariableEA As Boolean, ByVal bInhaber As Byte,
                                               ByVal MitSteuerabzug As Boolean, ByVal monatlich As Boolean)
        '======================================================================================================
        Dim ExcelApp0, WB0, WBSheet0
        Dim drColKatAus As DataRow
        Dim i As Integer
        Dim SummeEin As Double, SummeAus As Double

        DV = New DataView

        If MitSteuerabzug Then
            Setze_jahrNetto_in_EA(Today.Year)
        Else
            Setze_jahrNettoWieBrutto()
        End If

        Fuellen_mit_VertragseignerUndKtoNr(Today.Date)

        ' Same monthly division to cents as in the report.
        If monatlich Then
            For Each drColKatAus In DT.Rows
                drColKatAus("wae_jahrNetto") = Math.Round(drColKatAus("wae_jahrNetto") / 12, 2)
            Next
        End If

        SummeAus = 0 : SummeEin = 0
        Get_EASummen(SummeEin, SummeAus, ohneVariableEA, bInhaber, "")

        ' Expenses are made negative in DT after the totals, as in the report, so the sheet shows
        ' them with a minus sign.
        For Each drColKatAus In DT.Rows
            If drColKatAus("jn__EinAus") = False Then
                drColKatAus("wae_jahrNetto") = drColKatAus("wae_jahrNetto") * (-1)
            End If
        Next

        Me.DV = Get_DataView(ein1aus2alle3, ohneVariableEA, bInhaber, "")
        Me.DV.Sort = "jn__EinAus DESC, byt_bKat, txt_Bezeichnung"

        If Me.DV Is Nothing Then Exit Sub

        Try
            ' Late binding through CreateObject; if Excel cannot be started the catch shows a
            ' message and nothing is exported.
            ExcelApp0 = CreateObject("Excel.application")
            If ExcelApp0 Is Nothing Then
                Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine &
                "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim FF As New Form_Fortschrittsdialog
        FF.Aufruf("Daten werden exportiert")
        ' The maximum is one above the row count, so the bar never reaches its end during the
        ' loop.
        FF.ProgressBar1.Maximum = Me.DV.Count + 1

        Try

            With ExcelApp0
                .Visible = True 'sonst gibt es u.U. Probleme
                WB0 = .Workbooks.Add
                WBSheet0 = .ActiveSheet
                '------------------------------------------
                WBSheet0.Cells(1, 1).value = "Kategorie"
                WBSheet0.Cells(1, 1).font.bold = True

                WBSheet0.Cells(1, 2).value = "Bezeichnung"
                WBSheet0.Cells(1, 2).font.bold = True

                WBSheet0.Cells(1, 3).value = "Betrag jährl."
                WBSheet0.Cells(1, 3).font.bold = True

                WBSheet0.Cells(1, 4).value = "Vertragsinhaber"
                WBSheet0.Cells(1, 4).font.bold = True

                ' Row 1 holds the headers, so view row i goes to sheet row i + 2. Null fields
                ' leave their cell empty, and values are written as text.
                For i = 0 To Me.DV.Count - 1

                    If Me.DV.Item(i)("txt_Kategorie") IsNot DBNull.Value Then
                        WBSheet0.Cells(i + 2, 1).value = Me.DV.Item(i)("txt_Kategorie").ToString
                    End If
                    If Me.DV.Item(i)("txt_Bezeichnung") IsNot DBNull.Value Then
                        WBSheet0.Cells(i + 2, 2).value = Me.DV.Item(i)("txt_Bezeichnung").ToString
                    End If
                    If Me.DV.Item(i)("wae_jahrNetto") IsNot DBNull.Value Then
                        WBSheet0.Cells(i + 2, 3).value = Me.DV.Item(i)("wae_jahrNetto").ToString
                    End If
                    If Me.DV.Item(i)("byt_Vertragseigner") IsNot DBNull.Value Then
                        WBSheet0.Cells(i + 2, 4).value = Me.DV.Item(i)("byt_Vertragseigner").ToString
                    End If

                    FF.ProgressBar1.Value = i
                    FF.TextErgaenzen(Me.DV.Item(i)("txt_Bezeichnung").ToString)
                Next

            End With
            ' After the loop i equals the row count, so the owner legend lands two rows below the
            ' last data row, e.g. 3 data rows in rows 2 to 4 put it in row 7.
            WBSheet0.cells(i + 4, 1).value = oPersonen.VertragsinhaberText
        Catch ex As Exception
            FF.Close()
            FF.Dispose()
            Fehler(ex, "Form_EinnAusg -> DataView2Excel -> Fehler beim Schreiben von Daten in Exceldatei")
        End Try

        ' Only the references are dropped; the workbook stays open in the visible Excel for the
        ' user.
        WB0 = Nothing
        WBSheet0 = Nothing
        ExcelApp0 = Nothing
        FF.Close()
        FF.Dispose()

    End Sub


End Class
