''' <summary>
''' Loads one customer's assets and liabilities through OleDb into a single shared DataTable (DT)
''' and a DataView (DV) over it. From that view it derives filtered row sets, per-category sums,
''' asset and liability totals, and security, liquidity and use buckets. Aus_DB_fuellen or
''' SLV_DatenInDtLaden must run before the getters. Each getter resets DV's Sort and RowFilter and
''' rewrites wae_Wertaktuell for byt_bKategorie 6 and 7 rows to match bInhaber, so a later call
''' changes what an earlier caller's view shows. Report_Assets builds on DT and DV, while the other
''' report and Excel methods read the separate ovv object.
''' </summary>
Public Class Class_VermVerb
    ''' <summary>
    ''' Holds the adapter of the most recent query; every load replaces it, and no method reuses it
    ''' across calls.
    ''' </summary>
    Dim DA As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' The one table shared by every loader, getter and Report_Assets. DataTable.Clear removes rows
    ''' but keeps columns, so columns added by either loader (for example schluesseltext, lfdNr or
    ''' the VermVerb.* columns) stay in the schema for later loads.
    ''' </summary>
    Dim DT As DataTable = New DataTable
    ''' <summary>
    ''' Rebuilt by each loader over DT and Nothing until the first load. Every getter sets Sort and
    ''' RowFilter on this same instance and returns or reads it, so it is shared state rather than a
    ''' per-call snapshot.
    ''' </summary>
    Dim DV As DataView
    ''' <summary>
    ''' Set by SLV_DatenInDtLaden and cleared by Aus_DB_fuellen. While True, the security, liquidity
    ''' and use getters reuse DT unless asked to reload.
    ''' </summary>
    Dim DT_SLV_gefuellt As Boolean = False
    ''' <summary>
    ''' Used only by Report_VermVerb, Report_VermVerb_D and Report_VermVerb_EXCEL, which read its DV
    ''' instead of this class's DT and DV.
    ''' </summary>
    Dim ovv As New Class_VV_Datenerhebung


    ''' <summary>
    ''' Fills DT from two queries: contract-backed VermVerb rows, then VermVerb rows with
    ''' jn__Vermoegen True without any contract join. ohneWP decides how rows with lon_Art 702010001
    ''' and rows linked through id__idDepot are treated. With True, the stored sum is refreshed and
    ''' the linked rows are left out of the load. With False, the 702010001 rows are set to 0 and
    ''' every non-deleted contract row is loaded. Either way, each value enters the totals only
    ''' once.
    ''' </summary>
    Public Sub Aus_DB_fuellen(ByVal ohneWP As Boolean)

        Dim Befehlstext As String
        Dim DBC As OleDb.OleDbCommand

        ' This database update runs before the SELECT, so the values it writes into
        ' wae_WertAktuell are the ones loaded below.
        If ohneWP = True Then
            DepotWerteErmittelnUndSetzen()
        Else
            DepotWerteLoeschen()
        End If

        ' The INNER JOIN yields one row per contract of a VermVerb entry. The RIGHT OUTER JOIN
        ' keeps contracts without a Vertragspartner, whose txt_Kurzbezeichnung and txt_Firma1 are
        ' then DBNull. Inhaber comes from the contract's byt_Vertragseigner, the column every
        ' owner filter below tests.
        Befehlstext = " SELECT VermVerb.ID, VermVerb.txt_Bezeichnung, VermVerb.txt_Art1, VermVerb.jn__Vermoegen, VermVerb.txt_Kategorie, VermVerb.byt_bKategorie, VermVerb.wae_WertAktuell, VermVerb.JN__NichtMitzaehlen, " & _
        "VermVerb.jn__VermFord, VermVerb.lon_Art, VermVerb.dbl_Rendite, VermVerb.dbl_RenditeAktuell, VermVerb.lon_Whrg, " & _
        " VermVerb.byt_bA1, VermVerb.byt_bA2, VermVerb.byt_bA3, VermVerb.byt_bA4, VermVerb.int_iA1, VermVerb.int_iA2, VermVerb.int_iA3, VermVerb.int_iA4, " & _
        " Vertrag.txt_Vertragsnummer, " & _
        "Vertragspartner.txt_Kurzbezeichnung, Vertragspartner.txt_Firma1, " & _
        "Vertrag.byt_Vertragseigner AS Inhaber, wae_Wert1, wae_Wert2, " & _
        "Vertrag.dat_Vertragsende " & _
        " FROM Vertragspartner RIGHT OUTER JOIN (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner "

        If ohneWP = True Then
            ' Keeps only rows with no id__idDepot or with the empty GUID, written in the {Guid
            ' {...}} literal form the OleDb query text uses, and only contracts not marked
            ' deleted.
            Befehlstext += " WHERE ((VermVerb.id__idDepot is NULL OR VermVerb.id__idDepot={Guid {" & System.Guid.Empty.ToString() & "}}) AND (Vertrag.jn__geloescht = False)) "
        Else
            ' Without the depot restriction, every non-deleted contract row is loaded, including
            ' those linked through id__idDepot.
            Befehlstext += " WHERE vertrag.jn__geloescht = False "
        End If

        ' Appended in both branches, which is valid because each branch already ends in a WHERE
        ' clause. The customer restriction therefore always applies.
        Befehlstext += " AND vertrag.ID__idKunde={Guid {" & IDKunde.ToString() & "}}"

        Try
            ' Clearing happens only here, so the second Fill below appends to this first result
            ' instead of replacing it.
            DT.Clear()
            DBC = New OleDb.OleDbCommand(Befehlstext, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(DBC)
            DA.Fill(DT)

        Catch ex As Exception
            ' A failure is reported through Fehler and the method goes on, so DT may be empty or
            ' hold only the first query's rows when DV is rebuilt.
            Fehler(ex, "Class_Bilanz | DT VermVerb aus DB fuellen")
        Finally
            ' Fill opens a closed connection itself and closes it again. This check only closes
            ' the connection if it was left open.
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        ' The second result set comes from VermVerb alone. Its Inhaber is byt_Eigentuemer, and the
        ' contract and partner columns it does not select stay DBNull in DT, because Fill matches
        ' columns by name.
        Befehlstext = "SELECT ID, txt_Bezeichnung, txt_Art1, jn__Vermoegen, txt_Kategorie, byt_bKategorie, wae_WertAktuell, " & _
        "JN__NichtMitzaehlen, jn__VermFord, lon_Art, dbl_Rendite, dbl_RenditeAktuell, lon_Whrg, " & _
        "VermVerb.byt_Eigentuemer AS Inhaber, wae_Wert1, wae_Wert2, Null, Null, " & _
        " byt_bA1, byt_bA2, byt_bA3, byt_bA4, int_iA1, int_iA2, int_iA3, int_iA4 " & _
        " FROM VermVerb " & _
        " WHERE jn__Vermoegen = True AND VermVerb.ID__idKunde={Guid {" & IDKunde.ToString() & "}}"

        Try
            DBC = New OleDb.OleDbCommand(Befehlstext, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(DBC)
            ' Appends to the rows from the first query, so DT afterwards holds both sets. An asset
            ' row that also has a non-deleted contract can therefore occur more than once.
            DA.Fill(DT)
        Catch ex As Exception
            Fehler(ex, "Class_Bilanz | DT VermVerb aus DB fuellen")
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        ' A fresh view with no Sort or RowFilter. Every getter sets both before use.
        DV = New DataView(DT)
        ' The rows loaded here lack security, liquidity and use and include the depots, so those
        ' getters have to load anew.
        DT_SLV_gefuellt = False
    End Sub


    ''' <summary>
    ''' Sets the shared DV's sort and filter and recomputes wae_Wertaktuell for byt_bKategorie 6 and
    ''' 7 rows for bInhaber, then returns that same DV instance. Verm1Verb2Alle3 is 1 for
    ''' jn__VermFord True, 2 for False, and any other value for no restriction. NichtMitzaehlen True
    ''' hides rows flagged jn__NichtMitzaehlen. A later call to any getter changes the filter of the
    ''' view returned here. DV must already exist.
    ''' </summary>
    Public Function Get_DataView(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte) As DataView

        Dim Filterstring As String
        Filterstring = ""

        ' Sort columns must exist in DT, and txt_Firma1 only exists after Aus_DB_fuellen's first
        ' query or SLV_DatenInDtLaden. Sorting does not affect which rows pass the filter.
        DV.Sort = "byt_bKategorie, lon_Art, txt_Firma1, txt_Bezeichnung"

        ' Each condition is written with a leading AND so they can be chained without tracking
        ' which one comes first. The leading AND is stripped further down.
        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        ' bInhaber 0 adds no owner condition. 1 and 2 also accept Inhaber 3, and 3 accepts 1, 2 or
        ' 3. Any other value must match Inhaber exactly, for example 4 gives "AND Inhaber = 4".
        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        ' Mid is 1-based, so Mid(s, 4) starts at the space after "AND", and Trim removes it. For
        ' example, "AND jn__VermFord = True AND Inhaber = 4" becomes "jn__VermFord = True AND
        ' Inhaber = 4". An empty string stays empty and the view shows all rows.
        If Filterstring.StartsWith("AND ") = True Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring

        ' Called after the filter is set, because the recomputation walks only the rows the new
        ' filter leaves visible.
        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        Return DV

    End Function


    ''' <summary>
    ''' For visible rows with byt_bKategorie 6 or 7, overwrites wae_Wertaktuell from wae_Wert1 and
    ''' wae_Wert2 according to bInhaber. The write goes through DV into DT's rows, so it persists
    ''' and is redone by the next getter. Take an Inhaber 3 row with Wert1 = 100 and Wert2 = 50:
    ''' bInhaber 0 or 3 gives 150, bInhaber 2 gives 50, and bInhaber 1 or any other value gives 100.
    ''' Rows of other categories keep their loaded value.
    ''' </summary>
    Private Sub BeiImmoUndGegenstWerteSetzenAnhandPerson(ByVal bInhaber As Byte)
        Dim i As Integer

        For i = 0 To DV.Count - 1

            ' Comparisons use late-bound Object values from the row. A DBNull byt_bKategorie does
            ' not equal 6 or 7, and such a row is skipped.
            If DV(i)("byt_bKategorie") = 6 OrElse DV(i)("byt_bKategorie") = 7 Then

                ' Each branch assigns only when the source column is not DBNull. If both are
                ' DBNull, wae_Wertaktuell keeps whatever value it held before.
                Select Case bInhaber
                    Case 0
                        If DV(i)("wae_Wert1") IsNot DBNull.Value Then
                            DV(i)("wae_Wertaktuell") = DV(i)("wae_Wert1")
                        End If
                        If DV(i)("wae_Wert2") IsNot DBNull.Value Then
                            DV(i)("wae_Wertaktuell") += DV(i)("wae_Wert2")
                        End If

                    ' For bInhaber 2, a row with Inhaber 3 takes only wae_Wert2, for example 50 in
                    ' the 100/50 case. Rows with any other Inhaber take wae_Wert1.
                    Case 2
                        If DV(i)("Inhaber") = 3 Then
                            If DV(i)("wae_Wert2") IsNot DBNull.Value Then
                                DV(i)("wae_Wertaktuell") = DV(i)("wae_Wert2")
                            End If
                        Else
                            If DV(i)("wae_Wert1") IsNot DBNull.Value Then
                                DV(i)("wae_Wertaktuell") = DV(i)("wae_Wert1")
                            End If
                        End If

                    ' For bInhaber 3, a row with Inhaber 3 gets the sum Wert1 + Wert2, the same as
                    ' for bInhaber 0. Other rows get Wert1.
                    Case 3
                        If DV(i)("Inhaber") = 3 Then
                            If DV(i)("wae_Wert1") IsNot DBNull.Value Then
                                DV(i)("wae_Wertaktuell") = DV(i)("wae_Wert1")
                            End If
                            If DV(i)("wae_Wert2") IsNot DBNull.Value Then
                                DV(i)("wae_Wertaktuell") += DV(i)("wae_Wert2")
                            End If
                        Else
                            If DV(i)("wae_Wert1") IsNot DBNull.Value Then
                                DV(i)("wae_Wertaktuell") = DV(i)("wae_Wert1")
                            End If
                        End If

                    ' bInhaber 1 has no Case of its own and lands here, as do values above 3, so
                    ' these take wae_Wert1 regardless of the row's Inhaber.
                    Case Else
                        If DV(i)("wae_Wert1") IsNot DBNull.Value Then
                            DV(i)("wae_Wertaktuell") = DV(i)("wae_Wert1")
                        End If


                End Select
            End If

        Next
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then clears jn__nichtMitzaehlen on every VermVerb row of the current
    ''' customer directly in the database. DT is not reloaded, so getters keep seeing the old flags
    ''' until Aus_DB_fuellen or SLV_DatenInDtLaden runs again.
    ''' </summary>
    Public Sub Kennzeichen_NichtMitzaehlen_loeschen()
        Dim iret As Integer

        If MessageBox.Show("Das Merkmal 'nicht anzeigen' in allen Vermögenswerten löschen?", "löschen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' The count returned by db_ExecuteNonQuery is shown to the user as the number of
            ' entries checked.
            iret = db_ExecuteNonQuery("UPDATE VermVerb SET jn__nichtMitzaehlen=false WHERE ID__idKunde={Guid {" & IDKunde.ToString() & "}}", oDB.Conn)
            MessageBox.Show("Merkmale bei " & iret.ToString & " Vermögenswerten geprüft und ggf. gelöscht.", "")

        End If
    End Sub


    ''' <summary>
    ''' Returns the live DT object, so changes a caller makes, like the sign flips in Report_Assets,
    ''' show up in DV and in all later getter results.
    ''' </summary>
    Public ReadOnly Property get_DT() As System.Data.DataTable
        Get
            Return DT
        End Get
    End Property


    ''' <summary>
    ''' Sums wae_WertAktuell per txt_Kategorie over the filtered, recomputed DV, in the sort order
    ''' chosen by Aufsteigend. Grouping relies on equal categories being adjacent after sorting by
    ''' byt_bKategorie and lon_Art. Dictionary.Add throws ArgumentException if a txt_Kategorie
    ''' string reappears after a different one. Returns Nothing with an error message when no load
    ''' has built DV yet.
    ''' </summary>
    Public Function Get_Kategorien(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal Aufsteigend As Boolean) As Dictionary(Of String, Double)
        Dim Filterstring As String
        Dim aktKat As String
        Dim aktBetrag As Double
        Dim i As Integer

        Filterstring = ""
        aktKat = ""
        aktBetrag = 0
        Get_Kategorien = New Dictionary(Of String, Double)

        ' Guards against use before Aus_DB_fuellen or SLV_DatenInDtLaden has created DV.
        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If

        ' Descending applies only to byt_bKategorie. lon_Art stays ascending inside each category.
        If Aufsteigend Then
            DV.Sort = "byt_bKategorie, lon_Art"
        Else
            DV.Sort = "byt_bKategorie desc, lon_Art "
        End If

        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        If Filterstring.StartsWith("AND ") = True Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring

        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        Get_Kategorien.Clear()

        ' Accumulates a run of equal txt_Kategorie and emits it when the value changes, then emits
        ' the last run after the loop. For example, rows A 10, A 5, B 7 give {A: 15, B: 7}. Rows
        ' whose txt_Kategorie is empty or DBNull (ToString gives "") are never emitted, because a
        ' run is added only when aktKat is not empty.
        For i = 0 To DV.Count - 1
            If DV(i)("txt_Kategorie").ToString <> aktKat Then
                If aktKat <> "" Then
                    Get_Kategorien.Add(aktKat, aktBetrag)
                End If
                aktBetrag = 0
            End If
            aktKat = DV(i)("txt_Kategorie").ToString
            ' DBNull values are skipped, so a category with only DBNull values still appears with
            ' 0.
            If IsDBNull(DV(i)("wae_WertAktuell")) = False Then
                aktBetrag += CDec(DV(i)("wae_WertAktuell"))
            End If
        Next
        ' Emits the final run, which the in-loop check cannot reach because no later row changes
        ' the category.
        If aktKat <> "" Then
            Get_Kategorien.Add(aktKat, aktBetrag)
        End If

    End Function

    ' gibt die VermVerb-Kategorien an Anlagegruppen in eine Datatable aus
    ' spalte1=vermVerb, spalte2=kategorie, spalte3=betrag
    Public Function Get_KategorienInDT(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal Aufsteigend As Boolean) As DataTable
        Dim Filterstring As String
        Dim aktKat As String
        Dim aktBetrag As Double
        Dim i As Integer
        Dim aktVV As Boolean
        Dim newrow As DataRow

        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If

        Filterstring = ""
        aktKat = ""
        aktVV = False
        aktBetrag = 0

        Get_KategorienInDT = New DataTable("VermVerbKat")
        Get_KategorienInDT.Columns.Add("VermVerb", GetType(String))
        Get_KategorienInDT.Columns.Add("Kategorie", GetType(String))
        Get_KategorienInDT.Columns.Add("Betrag", GetType(Double))

        If Aufsteigend = True Then
            DV.Sort = "byt_bKategorie, lon_Art"
        Else
            DV.Sort = "byt_bKategorie desc, lon_Art "
        End If

        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        If Filterstring.StartsWith("AND ") = True Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring

        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        For i = 0 To DV.Count - 1
            If DV(i)("txt_Kategorie").ToString <> aktKat Then
                If aktKat <> "" Then
                    newrow = Get_KategorienInDT.NewRow
                    ' The label comes from aktVV, which holds jn__VermFord of the last row in the
                    ' run. If a run mixes both values, the last row decides.
                    newrow("VermVerb") = IIf(aktVV = True, "Vermögen", "Verbindlichkeiten")
                    newrow("Kategorie") = aktKat
                    newrow("Betrag") = aktBetrag
                    Get_KategorienInDT.Rows.Add(newrow)

                End If
                aktBetrag = 0
            End If
            aktKat = DV(i)("txt_Kategorie").ToString
            ' Unlike Get_Kategorien, the value is read through AusDB with argument 4 instead of
            ' skipping DBNull explicitly.
            aktBetrag += AusDB(DV(i)("wae_WertAktuell"), 4)
            ' Assigned after the row is added to the run, so at a category change aktVV still
            ' describes the previous run when its row is written.
            aktVV = DV(i)("jn__VermFord")

        Next
        ' The last run is flushed with the same fields as inside the loop. With no visible rows
        ' nothing is added and the table is returned empty.
        If aktKat <> "" Then
            newrow = Get_KategorienInDT.NewRow
            newrow("VermVerb") = IIf(aktVV = True, "Vermögen", "Verbindlichkeiten")
            newrow("Kategorie") = aktKat
            newrow("Betrag") = aktBetrag
            Get_KategorienInDT.Rows.Add(newrow)
        End If

    End Function

    ' Aufgabe: Gibt den Dataview als Datatable aus. Dabei werden die Immobilien und Gegenstände aufgegliedert,
    ' so dass nur die, welche den Inhaber betrifft, berücksichtigt werden
    Public Function Get_VVEinzelnInDTFuerDiagramm(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal Aufsteigend As Boolean) As DataTable
        Dim Filterstring As String
        Dim i As Integer
        Dim newrow As DataRow

        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If

        Filterstring = ""

        Get_VVEinzelnInDTFuerDiagramm = New DataTable("VermVerbEinzeln")
        Get_VVEinzelnInDTFuerDiagramm.Columns.Add("VermVerb", GetType(String))
        Get_VVEinzelnInDTFuerDiagramm.Columns.Add("Kategorie", GetType(String))
        Get_VVEinzelnInDTFuerDiagramm.Columns.Add("Betrag", GetType(Double))


        If Aufsteigend = True Then
            DV.Sort = "byt_bKategorie, lon_Art"
        Else
            DV.Sort = "byt_bKategorie desc, lon_Art "
        End If

        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        If Filterstring.StartsWith("AND ") = True Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring

        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        ' The Kategorie column receives txt_Bezeichnung, not txt_Kategorie, so each entry is
        ' labelled individually. Betrag is read through AusDB with argument 4.
        For i = 0 To DV.Count - 1
            newrow = Get_VVEinzelnInDTFuerDiagramm.NewRow
            newrow("VermVerb") = IIf(DV(i)("jn__VermFord"), "Vermögen", "Verbindlichkeiten")
            newrow("Kategorie") = DV(i)("txt_Bezeichnung").ToString
            newrow("Betrag") = AusDB(DV(i)("wae_WertAktuell"), 4)
            Get_VVEinzelnInDTFuerDiagramm.Rows.Add(newrow)
        Next

    End Function


    ''' <summary>
    ''' Returns asset and liability totals through the ByRef parameters, using two filters in turn
    ''' on the shared DV. There is no Verm1Verb2Alle3 parameter because both sides are always
    ''' summed. DV must exist: there is no Nothing check here, and DV is left filtered to the
    ''' liability rows afterwards.
    ''' </summary>
    Public Sub Get_VVSummen(ByRef SummeVerm As Double, ByRef SummeVerb As Double, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte)

        Dim i As Integer
        Dim Filterstring As String

        Filterstring = ""
        SummeVerm = 0
        SummeVerb = 0

        If NichtMitzaehlen = True Then
            Filterstring = "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        ' Filterstring keeps its leading "AND " here because it is appended after a fixed first
        ' condition. With bInhaber 1 the filter reads "jn__VermFord = True AND (Inhaber = 1 OR
        ' Inhaber = 3)".
        DV.RowFilter = "jn__VermFord = True " & Filterstring

        ' Runs once, while only asset rows are visible, so only those rows get their
        ' wae_Wertaktuell recomputed in this call.
        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)
        For i = 0 To DV.Count - 1
            SummeVerm += AusDB(DV(i)("wae_Wertaktuell"), 4)
        Next

        ' Switching RowFilter re-evaluates the view over the same DT rows. The liability total
        ' uses their values as they currently stand.
        DV.RowFilter = "jn__VermFord = False " & Filterstring
        For i = 0 To DV.Count - 1
            SummeVerb += AusDB(DV(i)("wae_Wertaktuell"), 4)
        Next

    End Sub

    ''' <summary>
    ''' Recalculates the stored value of every contract with lon_VArt 702010001 of the current
    ''' customer. It sums wae_WertAktuell of all non-deleted VermVerb rows whose ID__IDDepot equals
    ''' that contract's ID, and writes the sum into the VermVerb row linked to the contract. Called
    ''' by Aus_DB_fuellen before it loads, so the loaded value already contains the sum.
    ''' </summary>
    Public Sub DepotWerteErmittelnUndSetzen()

        Dim oDT As Class_DBTabelleZumAnzeigen
        Dim Befehlstext As String
        Dim scalar As Object
        Dim sm As Decimal
        Dim irow As DataRow
        Dim i As Integer
        Dim sba() As String

        Befehlstext = ""

        sm = 0
        ' Selects the contract ID, which the linked rows reference through ID__IDDepot, together
        ' with the VermVerb ID that receives the sum.
        Befehlstext = " SELECT Vertrag.ID AS IDVtrg, VermVerb.ID AS IDVV "
        Befehlstext &= " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) "
        Befehlstext &= " WHERE Vertrag.lon_VArt = 702010001"
        Befehlstext &= " AND Vertrag.ID__idKunde={Guid {" & IDKunde.ToString() & "}}"

        ' Class_DBTabelleZumAnzeigen only runs the ID query here. Its table is read in the loop
        ' and disposed afterwards.
        oDT = New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
        oDT.DT_aus_DB_fuellen(Befehlstext)

        Try
            ' Issues one SUM query and one UPDATE per matching contract, so the number of round
            ' trips grows with the number of such contracts.
            For Each irow In oDT.Get_DT.Rows
                Befehlstext = "Select Sum(wae_WertAktuell) " & _
                    " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
                    " WHERE VermVerb.ID__IDDepot={Guid {" & irow("IDVtrg").ToString() & "}} AND Vertrag.jn__geloescht=false"

                scalar = DB_Scalar(Befehlstext, oDB.Conn)
                ' With no linked rows, SUM returns NULL, which is not numeric and yields 0. The
                ' sum is therefore reset to 0 instead of keeping an old value.
                If IsNumeric(scalar) = True Then
                    sm = CDec(scalar)
                Else
                    sm = 0
                End If

                ' Decimal.ToString uses the current culture's decimal separator, and the SQL text
                ' needs a dot, so a sum of 1234,56 is written as 1234.56. The default format has
                ' no thousands separator, so only the decimal comma is replaced.
                sba = {"UPDATE VermVerb SET wae_WertAktuell=", sm.ToString.Replace(",", "."), " WHERE ID = {Guid {", irow("IDVV").ToString, "}}"}
                i = db_ExecuteNonQuery(String.Concat(sba), oDB.Conn)


            Next

        Finally
            ' There is no Catch block. An exception from the queries propagates to the caller
            ' after the connection has been closed here.
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        ' Reached only when the loop completes, because an exception leaves the method at the
        ' Finally.
        oDT.Get_DT.Dispose()
        oDT = Nothing

    End Sub


    ''' <summary>
    ''' Sets wae_WertAktuell to 0 in the database for every VermVerb row of the current customer
    ''' with lon_Art 702010001. Aus_DB_fuellen calls it when ohneWP is False, so those rows add
    ''' nothing while the linked rows are loaded individually.
    ''' </summary>
    Public Sub DepotWerteLoeschen()

        Dim Befehlstext As String

        Befehlstext = ""

        Befehlstext = "UPDATE VermVerb SET wae_WertAktuell=0 "

        Befehlstext &= " WHERE lon_Art = 702010001 "
        Befehlstext &= " AND VermVerb.ID__idKunde={Guid {" & IDKunde.ToString() & "}}"

        ' This filter tests VermVerb.lon_Art, whereas DepotWerteErmittelnUndSetzen selects
        ' contracts by Vertrag.lon_VArt.
        db_ExecuteNonQuery(Befehlstext, oDB.Conn)

    End Sub

    ''' <summary>
    ''' Replaces DT's contents with full VermVerb.* rows, which bring the byt_Sicherheit,
    ''' byt_Liquiditaet and byt_Verwendung columns that Aus_DB_fuellen does not select. Rows with
    ''' lon_Art 702010001 are excluded, while rows linked through id__idDepot are included. It then
    ''' adds the label columns the bucket getters write to, and rebuilds DV.
    ''' </summary>
    Private Sub SLV_DatenInDtLaden()

        Dim Befehlstext As String
        Dim DBC As OleDb.OleDbCommand

        ' Uses the same join shape as Aus_DB_fuellen: one row per non-deleted contract, Inhaber
        ' from byt_Vertragseigner, and partner columns DBNull when no Vertragspartner is linked.
        Befehlstext = " SELECT VermVerb.*, " & _
        " Vertrag.txt_Vertragsnummer, Vertrag.byt_Vertragseigner AS Inhaber, " & _
        " Vertragspartner.txt_Kurzbezeichnung, Vertragspartner.txt_Firma1 " & _
        " FROM Vertragspartner RIGHT OUTER JOIN (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner " & _
        " WHERE lon_Art <> 702010001 " & _
        " AND VermVerb.ID__idKunde={Guid {" & IDKunde.ToString() & "}} AND Vertrag.jn__geloescht=false "

        Try
            ' Discards whatever Aus_DB_fuellen loaded. After this, Get_DataView and the category
            ' methods work on this row set until Aus_DB_fuellen runs again.
            DT.Clear()
            DBC = New OleDb.OleDbCommand(Befehlstext, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(DBC)
            DA.Fill(DT)
        Catch ex As Exception
            Fehler(ex, "Class_Bilanz | DT VermVerb aus DB fuellen")
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        ' The second result set is appended as in Aus_DB_fuellen, with Inhaber taken from
        ' byt_Eigentuemer, so asset rows without a contract still fall under the owner filters.
        Befehlstext = "SELECT *, VermVerb.byt_Eigentuemer AS Inhaber " & _
        " FROM VermVerb " & _
        " WHERE jn__Vermoegen = True AND lon_Art <> 702010001 " & _
        " AND VermVerb.ID__idKunde={Guid {" & IDKunde.ToString() & "}}"

        Try
            DBC = New OleDb.OleDbCommand(Befehlstext, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(DBC)
            DA.Fill(DT)

        Catch ex As Exception
            Fehler(ex, "Class_Bilanz | DT VermVerb aus DB fuellen")
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        Try
            ' The getters write into schluesseltext and lfdNr through DV, so these columns must
            ' exist. Because DT.Clear keeps columns, they are added only on the first load.
            If Not DT.Columns.Contains("schluesseltext") Then
                DT.Columns.Add("schluesseltext", GetType(String))
            End If
        Catch ex As Exception

        End Try

        Try
            If Not DT.Columns.Contains("lfdNr") Then
                DT.Columns.Add("lfdNr", GetType(Byte))
            End If
        Catch ex As Exception

        End Try

        ' A fresh view without Sort or RowFilter. The getters set both before reading.
        DV = New DataView(DT)

        DT_SLV_gefuellt = True

    End Sub

    ''' <summary>
    ''' Sums wae_WertAktuell of the filtered, recomputed rows into six buckets by byt_Sicherheit (0
    ''' to 5) and writes a label into each row's schluesseltext. DT is reloaded unless an earlier
    ''' SLV load is still marked valid and DBImmerAktualisieren is False. Rows whose byt_Sicherheit,
    ''' read through AusDB, is outside 0 to 5 add to no bucket and get no label. Returns Nothing
    ''' when DV is missing.
    ''' </summary>
    Public Function Get_Sicherheiten(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal DBImmerAktualisieren As Boolean, ByVal myRisikoStringArray() As String) As Decimal()
        Dim Filterstring As String
        Dim SummeVerm As Double
        Dim Sicherheiten() As Decimal
        Dim i As Byte
        Dim index As Integer
        Dim index2 As Object

        ' The empty Then branch means: reuse DT only when the flag is set and no reload is forced.
        ' Every other combination reloads.
        If DT_SLV_gefuellt = True AndAlso DBImmerAktualisieren = False Then
        Else
            SLV_DatenInDtLaden()
        End If


        Filterstring = ""
        SummeVerm = 0
        ReDim Sicherheiten(5)

        For i = 0 To 5
            Sicherheiten(i) = 0
        Next

        ' After the reload above, DV is normally set. This check only catches a load that never
        ' created it.
        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If

        ' byt_Sicherheit exists only after SLV_DatenInDtLaden, which the check above guarantees
        ' before this point.
        DV.Sort = "byt_Sicherheit, lon_Art"

        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        If Filterstring.StartsWith("AND ") Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring
        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        ' Each visible row adds to exactly one bucket. The same loop writes the label through DV
        ' into DT, so schluesseltext afterwards holds security labels until another getter
        ' overwrites it.
        For index = 0 To DV.Count - 1
            index2 = AusDB(DV(index)("byt_Sicherheit"), 1)
            If index2 = 0 Then
                Sicherheiten(0) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "(nicht zugeordnet)"
            ElseIf index2 = 1 Then
                Sicherheiten(1) += AusDB(DV(index)("wae_WertAktuell"), 4)
                ' Choose is 1-based and treats the passed array as its choice list, so
                ' byt_Sicherheit 1 takes myRisikoStringArray(0) and 5 takes element 4. If the
                ' array is shorter than the index, Choose returns Nothing.
                DV(index)("schluesseltext") = Choose(AusDB(DV(index)("byt_Sicherheit"), 1), myRisikoStringArray)
            ElseIf index2 = 2 Then
                Sicherheiten(2) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = Choose(AusDB(DV(index)("byt_Sicherheit"), 1), myRisikoStringArray)
            ElseIf index2 = 3 Then
                Sicherheiten(3) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = Choose(AusDB(DV(index)("byt_Sicherheit"), 1), myRisikoStringArray)
            ElseIf index2 = 4 Then
                Sicherheiten(4) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = Choose(AusDB(DV(index)("byt_Sicherheit"), 1), myRisikoStringArray)
            ElseIf index2 = 5 Then
                Sicherheiten(5) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = Choose(AusDB(DV(index)("byt_Sicherheit"), 1), myRisikoStringArray)

            End If


        Next

        ' Bucket 0 holds the rows without an assignment. The remaining indices match the
        ' byt_Sicherheit value.
        Return (Sicherheiten)

    End Function


    ''' <summary>
    ''' Same flow as Get_Sicherheiten, but with seven buckets by byt_Liquiditaet (0 to 6) and fixed
    ''' label texts. Values outside 0 to 6 are counted nowhere and get no label. Returns Nothing
    ''' when DV is missing.
    ''' </summary>
    Public Function Get_Liquiditaet(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal DBImmerAktualisieren As Boolean) As Decimal()

        Dim Filterstring As String
        Dim SummeVerm As Double
        Dim Liquiditaeten() As Decimal
        Dim i As Byte
        Dim index As Integer
        Dim index2 As Object

        If DT_SLV_gefuellt = True AndAlso DBImmerAktualisieren = False Then
        Else
            SLV_DatenInDtLaden()
        End If


        Filterstring = ""
        SummeVerm = 0
        ReDim Liquiditaeten(6)

        For i = 0 To 6
            Liquiditaeten(i) = 0
        Next

        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If

        DV.Sort = "byt_Liquiditaet, lon_Art"

        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3)"

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3)"

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString

        End Select

        If Filterstring.StartsWith("AND ") Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring
        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        ' For example, two visible rows with byt_Liquiditaet 2 and values 1000 and 500 give
        ' Liquiditaeten(2) = 1500, and both rows get the label "bis zu 1 Jahr".
        For index = 0 To DV.Count - 1
            index2 = AusDB(DV(index)("byt_Liquiditaet"), 1)
            If index2 = 0 Then
                Liquiditaeten(0) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "(nicht zugeordnet)"
            ElseIf index2 = 1 Then
                Liquiditaeten(1) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "sofort-kurzfristig verfügbar"
            ElseIf index2 = 2 Then
                Liquiditaeten(2) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "bis zu 1 Jahr"
            ElseIf index2 = 3 Then
                Liquiditaeten(3) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "1-3 Jahre"
            ElseIf index2 = 4 Then
                Liquiditaeten(4) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "3-6 Jahre"
            ElseIf index2 = 5 Then
                Liquiditaeten(5) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "ab 6 Jahre"
            ElseIf index2 = 6 Then
                Liquiditaeten(6) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "sehr schlecht / nicht liquidierbar"
            End If
        Next

        Return (Liquiditaeten)

    End Function

    ''' <summary>
    ''' Same flow as the other two bucket getters, keyed on byt_Verwendung (0 to 6). Besides
    ''' schluesseltext, it writes lfdNr, which is always the bucket index plus 1. Values outside 0
    ''' to 6 are counted nowhere. Returns Nothing when DV is missing.
    ''' </summary>
    Public Function Get_Verwendung(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal DBImmerAktualisieren As Boolean) As Decimal()

        Dim Filterstring As String
        Dim SummeVerm As Double
        Dim Verwendungen() As Decimal
        Dim i As Byte
        Dim index As Integer
        Dim index2 As Object

        If DT_SLV_gefuellt = True AndAlso DBImmerAktualisieren = False Then
        Else
            SLV_DatenInDtLaden()
        End If


        Filterstring = ""
        SummeVerm = 0
        ReDim Verwendungen(7)

        For i = 0 To 7
            Verwendungen(i) = 0
        Next

        If DV Is Nothing Then
            Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If

        DV.Sort = "byt_Verwendung, lon_Art"

        If Verm1Verb2Alle3 = 1 Then
            Filterstring &= "AND jn__VermFord = True "
        End If

        If Verm1Verb2Alle3 = 2 Then
            Filterstring &= "AND jn__VermFord = False "
        End If

        If NichtMitzaehlen = True Then
            Filterstring &= "AND jn__NichtMitzaehlen = False "
        End If

        Select Case bInhaber
            Case 0
            Case 1
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 3) "

            Case 2
                Filterstring &= "AND (Inhaber = 2 OR Inhaber = 3) "

            Case 3
                Filterstring &= "AND (Inhaber = 1 OR Inhaber = 2 OR Inhaber = 3)"

            Case Else
                Filterstring &= "AND Inhaber = " & bInhaber.ToString & " "

        End Select

        If Filterstring.StartsWith("AND ") Then
            Filterstring = Trim(Mid(Filterstring, 4))
        End If

        DV.RowFilter = Filterstring
        BeiImmoUndGegenstWerteSetzenAnhandPerson(bInhaber)

        ' lfdNr is a Byte column added by SLV_DatenInDtLaden. After this loop each visible row
        ' carries a position 1 to 7 next to its use label.
        For index = 0 To DV.Count - 1
            index2 = AusDB(DV(index)("byt_Verwendung"), 1)
            If index2 = 0 Then
                Verwendungen(0) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "(nicht" & vbNewLine & "zugeordnet)"
                DV(index)("lfdNr") = 1
            ElseIf index2 = 1 Then
                Verwendungen(1) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "Zahlungsverkehr"
                DV(index)("lfdNr") = 2
            ElseIf index2 = 2 Then
                Verwendungen(2) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "Eiserne Reserve"
                DV(index)("lfdNr") = 3
            ElseIf index2 = 3 Then
                Verwendungen(3) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "Zwecksparen"
                DV(index)("lfdNr") = 4
            ElseIf index2 = 4 Then
                Verwendungen(4) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "Altersvorsorge"
                DV(index)("lfdNr") = 5
            ElseIf index2 = 5 Then
                Verwendungen(5) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "Vermögen"
                DV(index)("lfdNr") = 6
            ElseIf index2 = 6 Then
                Verwendungen(6) += AusDB(DV(index)("wae_WertAktuell"), 4)
                DV(index)("schluesseltext") = "Spekulation"
                DV(index)("lfdNr") = 7
            End If
        Next

        Return (Verwendungen)

    End Function


    ''' <summary>
    ''' Builds a long-format table for charts: one row per bucket, with Art "s", "l" or "v", a
    ''' display text, a sort number and the amount. Any exception, for example a myRisikoStringArray
    ''' with fewer than five elements (index 4 is read), is caught and the method returns Nothing.
    ''' </summary>
    Public Function Get_SLV_Daten(ByVal Verm1Verb2Alle3 As Byte, ByVal NichtMitzaehlen As Boolean, ByVal bInhaber As Byte, ByVal myRisikoStringArray() As String) As DataTable
        Dim dtSLV As DataTable
        Dim Sicherheiten() As Decimal
        Dim irow As DataRow
        Dim Liq() As Decimal
        Dim Verw() As Decimal

        Try

            dtSLV = New DataTable("dt_SLV")
            With dtSLV
                .Columns.Add("Beschreibung", GetType(String))
                .Columns.Add("Art", GetType(Char))      ' l=Liquidität, s=Sicherheit, v=Verwendung
                .Columns.Add("lfdNr", GetType(Byte))
                .Columns.Add("Betrag", GetType(Double))
            End With

            ' Forces exactly one fresh load. The three getters below pass False for
            ' DBImmerAktualisieren and reuse it, since the load has just set DT_SLV_gefuellt.
            SLV_DatenInDtLaden()

            ' Each getter resets the shared DV's sort and filter and overwrites schluesseltext, so
            ' after this method the rows carry the labels of the last getter, Get_Verwendung.
            Sicherheiten = Get_Sicherheiten(Verm1Verb2Alle3, NichtMitzaehlen, bInhaber, False, myRisikoStringArray)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "nicht" & vbNewLine & "zugeordnet"
            irow("Art") = "s"
            irow("lfdNr") = 1
            irow("Betrag") = Sicherheiten(0)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = myRisikoStringArray(0)
            irow("Art") = "s"
            irow("lfdNr") = 2
            irow("Betrag") = Sicherheiten(1)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = myRisikoStringArray(1)
            irow("Art") = "s"
            irow("lfdNr") = 3
            irow("Betrag") = Sicherheiten(2)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = myRisikoStringArray(2)
            irow("Art") = "s"
            irow("lfdNr") = 4
            irow("Betrag") = Sicherheiten(3)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = myRisikoStringArray(3)
            irow("Art") = "s"
            irow("lfdNr") = 5
            irow("Betrag") = Sicherheiten(4)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = myRisikoStringArray(4)        'Risikoklasse 5
            irow("Art") = "s"
            irow("lfdNr") = 5
            irow("Betrag") = Sicherheiten(5)
            dtSLV.Rows.Add(irow)

            ' Uses the same filter arguments, so all three groups cover the same set of rows.
            Liq = Get_Liquiditaet(Verm1Verb2Alle3, NichtMitzaehlen, bInhaber, False)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "nicht" & vbNewLine & "zugeordnet"
            irow("Art") = "l"
            irow("lfdNr") = 1
            irow("Betrag") = Liq(0)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "sofort" & vbNewLine & "kurzfristig"
            irow("Art") = "l"
            irow("lfdNr") = 2
            irow("Betrag") = Liq(1)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "in 1 Jahr"
            irow("Art") = "l"
            irow("lfdNr") = 3
            irow("Betrag") = Liq(2)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "in 1-3 Jahre"
            irow("Art") = "l"
            irow("lfdNr") = 4
            irow("Betrag") = Liq(3)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "in 3-6 Jahre"
            irow("Art") = "l"
            irow("lfdNr") = 5
            irow("Betrag") = Liq(4)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "ab 6 Jahre"
            irow("Art") = "l"
            irow("lfdNr") = 6
            irow("Betrag") = Liq(5)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "sehr schlecht" & vbNewLine & "nicht liquidierbar"
            irow("Art") = "l"
            irow("lfdNr") = 7
            irow("Betrag") = Liq(6)
            dtSLV.Rows.Add(irow)

            ' Only indices 0 to 6 of the returned array are copied into the table.
            Verw = Get_Verwendung(Verm1Verb2Alle3, NichtMitzaehlen, bInhaber, False)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "nicht" & vbNewLine & "zugeordnet"
            irow("Art") = "v"
            irow("lfdNr") = 1
            irow("Betrag") = Verw(0)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "Zahlungsverkehr"
            irow("Art") = "v"
            irow("lfdNr") = 2
            irow("Betrag") = Verw(1)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "Eiserne" & vbNewLine & "Reserve"
            irow("Art") = "v"
            irow("lfdNr") = 3
            irow("Betrag") = Verw(2)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "Zwecksparen"
            irow("Art") = "v"
            irow("lfdNr") = 5
            irow("Betrag") = Verw(3)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "Altersvorsorge"
            irow("Art") = "v"
            irow("lfdNr") = 4
            irow("Betrag") = Verw(4)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "Vermögen"
            irow("Art") = "v"
            irow("lfdNr") = 6
            irow("Betrag") = Verw(5)
            dtSLV.Rows.Add(irow)

            irow = dtSLV.NewRow
            irow("Beschreibung") = "Spekulation"
            irow("Art") = "v"
            irow("lfdNr") = 7
            irow("Betrag") = Verw(6)
            dtSLV.Rows.Add(irow)

            Return (dtSLV)


        Catch ex As Exception

            ' The partly built dtSLV is discarded, and the caller receives Nothing without an
            ' error message.
            Get_SLV_Daten = Nothing

        End Try

    End Function


#Region "Report"

    ''' <summary>
    ''' Builds the overview report from ovv's data instead of this class's DT. Art 1 or 2 chooses
    ''' the layout file. In mode b1Admin2Einzel3GesDoku = 3 the configured report is returned for
    ''' the caller to combine. Otherwise a wait form is shown during setup, then the designer
    ''' (development mode only) or a modal preview opens, and the function returns Nothing. ohneWP
    ''' is not passed on.
    ''' </summary>
    Public Function Report_VermVerb(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte, ByVal ohneWP As Boolean, ByVal Art As Byte) As DevExpress.XtraReports.UI.XtraReport

        Dim myRep As DevExpress.XtraReports.UI.XtraReport
        Dim meineRepDDL As String
        Dim SummeVermVerb As Double
        Dim i As Integer
        Dim Warteform As Form_warten
        Dim Dialog1 As Form_Druckvorschau
        Dim DesignerAufrufen As Boolean

        ' The wait form exists only outside mode 3. Its Ende call further down sits in the same
        ' non-3 branch.
        If b1Admin2Einzel3GesDoku <> 3 Then
            Warteform = New Form_warten("Vorschau wird erstellt ...", True)
            Warteform.Show()
            Warteform.Refresh()
        End If

        ' The report rows come from ovv.DV after this initialisation call with the chosen owner,
        ' flag and selection values.
        ovv.A_Initialisierung(System.Guid.Empty, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, False, 1, 2, True)

        'Verbindlichkeiten in - einsetzen
        For i = 0 To ovv.DV.Count - 1
            ' Liabilities are negated in ovv's data so the layout shows them with a negative sign.
            ' Each call works on the data A_Initialisierung has just provided.
            If ovv.DV(i)("jn__VermFord") = False Then
                ovv.DV(i)("wae_WertAktuell") *= -1
            End If
        Next

        meineRepDDL = ""
        ' Only Art 1 and 2 name a layout file. Any other value leaves the name empty, and
        ' Path.Combine then yields just the application folder.
        If Art = 1 Then
            meineRepDDL = "XRVermVerb.repx"
        End If
        If Art = 2 Then
            meineRepDDL = "XRVermVerbDia1.repx"
        End If

        myRep = New DevExpress.XtraReports.UI.XtraReport()

        myRep.FilterString = ""
        myRep = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, meineRepDDL), True)
        ' Clearing Sort leaves the rows in the order of ovv's underlying table, so the layout's
        ' own grouping and sorting decide the order.
        ovv.DV.Sort = ""
        myRep.DataSource = ovv.DV

        ' The layout must contain a PageFooter band with a control named xrPersonen, and
        ' parameters FuerPersonen, verm1Verb2Alle3x and TextVermVerb. A missing name fails here at
        ' run time.
        myRep.Bands("PageFooter").Controls("xrPersonen").Text = oPersonen.VertragsinhaberText

        StandardReportParameter(myRep)

        SetTextWatermarkInDemoversion(myRep)

        myRep.Parameters("FuerPersonen").Value = oPersonen.Get_Name(bInhaberx)
        myRep.Parameters("verm1Verb2Alle3x").Value = verm1Verb2Alle3x

        Dim textVermVerb As String = ""
        Select Case verm1Verb2Alle3x
            Case 1
                textVermVerb = "Vermögen"
            Case 2
                textVermVerb = "Verbindlichkeiten"
            Case 3
                textVermVerb = "Vermögen und Verbindlichkeiten"
        End Select
        myRep.Parameters("TextVermVerb").Value = textVermVerb

        ' Mode 3 returns before any dialog, so the report can be added to a combined document.
        If b1Admin2Einzel3GesDoku = 3 Then
            Return (myRep)
        Else
            Warteform.Ende()
        End If

        DesignerAufrufen = False
        ' The designer prompt appears only when the Entwicklung flag is set. Otherwise the preview
        ' path is always taken.
        If Entwicklung = True Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DesignerAufrufen = True
            Else
                DesignerAufrufen = False
            End If
        End If

        If DesignerAufrufen = True Then
            myRep.ShowDesignerDialog()
            Return Nothing
        Else
            myRep.ShowPreviewMarginLines = False
            ' The dialog is shown modally and disposed afterwards, so the report is not returned
            ' to the caller in this path.
            Dialog1 = New Form_Druckvorschau(myRep, True, False)
            Dialog1.ShowDialog()
            Dialog1.Close()
            Dialog1.Dispose()
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Detail variant of Report_VermVerb with the XRVermVerbDetail layout for Art 1. Before
    ''' binding, it also turns rate columns into fractions, fills txt_Art3 with the short interval
    ''' text, and replaces dbl_Rendite by type range. Otherwise the modes, wait form and preview
    ''' behave as in Report_VermVerb.
    ''' </summary>
    Public Function Report_VermVerb_D(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte, ByVal ohneWP As Boolean, ByVal Art As Byte) As DevExpress.XtraReports.UI.XtraReport

        Dim myRep As DevExpress.XtraReports.UI.XtraReport
        Dim meineRepDDL As String
        Dim SummeVermVerb As Double
        Dim i As Integer
        Dim Warteform As Form_warten
        Dim Dialog1 As Form_Druckvorschau
        Dim DesignerAufrufen As Boolean
        Dim lonArt As Object

        If b1Admin2Einzel3GesDoku <> 3 Then
            Warteform = New Form_warten("Vorschau wird erstellt ...", True)
            Warteform.Show()
            Warteform.Refresh()
        End If

        ovv.A_Initialisierung(System.Guid.Empty, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, False, 1, 2, True)

        'Verbindlichkeiten in - einsetzen
        For i = 0 To ovv.DV.Count - 1
            If ovv.DV(i)("jn__VermFord") = False Then
                ovv.DV(i)("wae_WertAktuell") *= -1
            End If

            ' Dividing by 100 turns stored percentage numbers into fractions, for example 3.5
            ' becomes 0.035. DBNull fails IsNumeric and stays as it is.
            If IsNumeric(ovv.DV(i)("dbl_Rendite")) Then
                ovv.DV(i)("dbl_Rendite") /= 100
            End If
            If IsNumeric(ovv.DV(i)("dbl_RenditeAktuell")) Then
                ovv.DV(i)("dbl_RenditeAktuell") /= 100
            End If
            If IsNumeric(ovv.DV(i)("dbl_zinssatz")) Then
                ovv.DV(i)("dbl_zinssatz") /= 100
            End If

            ' txt_Art3 is overwritten in ovv's data with GetIntervallKurz's text for
            ' byt_intervall, or set to an empty string when there is no numeric interval.
            If IsNumeric(ovv.DV(i)("byt_intervall")) = True Then
                ovv.DV(i)("txt_Art3") = GetIntervallKurz(ovv.DV(i)("byt_intervall"))
            Else
                ovv.DV(i)("txt_Art3") = ""
            End If

            ' This runs after the division above, so a copied dbl_RenditeAktuell is already a
            ' fraction. For example, lon_Art 105030000 with Rendite 4 and RenditeAktuell 2.5 ends
            ' with dbl_Rendite 0.025.
            lonArt = ovv.DV(i)("lon_Art")
            If lonArt >= 105020000 AndAlso lonArt <= 105039999 Then
                If IsDBNull(ovv.DV(i)("dbl_RenditeAktuell")) = False Then
                    ovv.DV(i)("dbl_Rendite") = ovv.DV(i)("dbl_RenditeAktuell")
                Else
                    ovv.DV(i)("dbl_Rendite") = System.DBNull.Value
                End If
            ElseIf lonArt >= 105040000 AndAlso lonArt <= 105049999 Then
                If IsDBNull(ovv.DV(i)("dbl_RenditeAktuell")) = False Then
                    ovv.DV(i)("dbl_Rendite") = ovv.DV(i)("dbl_RenditeAktuell")
                Else
                    ovv.DV(i)("dbl_Rendite") = System.DBNull.Value
                End If
            ElseIf lonArt >= 104020000 AndAlso lonArt <= 104039999 Then
                ' In this lon_Art range dbl_Rendite is always cleared, so the report shows no
                ' return for these rows.
                ovv.DV(i)("dbl_Rendite") = System.DBNull.Value
            End If

        Next


        meineRepDDL = ""
        If Art = 1 Then
            meineRepDDL = "XRVermVerbDetail.repx"
        End If
        If Art = 2 Then
            meineRepDDL = "XRVermVerbDia1.repx"
        End If

        myRep = New DevExpress.XtraReports.UI.XtraReport()

        myRep.FilterString = ""
        myRep = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, meineRepDDL), True)
        ' Unlike Report_VermVerb, Sort is not cleared, so any sort ovv.DV already carries stays in
        ' effect.
        myRep.DataSource = ovv.DV

        myRep.Bands("PageFooter").Controls("xrPersonen").Text = oPersonen.VertragsinhaberText

        StandardReportParameter(myRep)

        SetTextWatermarkInDemoversion(myRep)

        myRep.Parameters("FuerPersonen").Value = oPersonen.Get_Name(bInhaberx)
        myRep.Parameters("verm1Verb2Alle3x").Value = verm1Verb2Alle3x

        Dim textVermVerb As String = ""
        Select Case verm1Verb2Alle3x
            Case 1
                textVermVerb = "Vermögen"
            Case 2
                textVermVerb = "Verbindlichkeiten"
            Case 3
                textVermVerb = "Vermögen und Verbindlichkeiten"
        End Select
        myRep.Parameters("TextVermVerb").Value = textVermVerb

        If b1Admin2Einzel3GesDoku = 3 Then
            Return (myRep)
        Else
            Warteform.Ende()
        End If

        DesignerAufrufen = False
        If Entwicklung = True Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DesignerAufrufen = True
            Else
                DesignerAufrufen = False
            End If
        End If

        If DesignerAufrufen = True Then
            myRep.ShowDesignerDialog()
            Return Nothing
        Else
            myRep.ShowPreviewMarginLines = False
            Dialog1 = New Form_Druckvorschau(myRep, True, False)
            Dialog1.ShowDialog()
            Dialog1.Close()
            Dialog1.Dispose()
            Return Nothing
        End If

    End Function


    ''' <summary>
    ''' Builds the asset-structure report from this class's DV: it fills a fixed bucket table
    ''' through AssetDB_erstellen and passes the Verschuldungsgrad as a parameter. The rows used are
    ''' those DV's last RowFilter leaves visible, so the result depends on which getter ran before.
    ''' In mode 3 the report is returned. Otherwise it is handed to MainForm.Form_Report_Aufruf and
    ''' the function returns Nothing.
    ''' </summary>
    Public Function Report_Assets(ByVal b2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte) As DevExpress.XtraReports.UI.XtraReport

        Dim myRep As DevExpress.XtraReports.UI.XtraReport
        Dim meineRepDDL As String
        Dim SummeVermVerb As Double
        Dim i As Integer
        Dim asDT As System.Data.DataTable
        Dim Verschuldungsgrad As Double
        Dim irow As DataRow
        Dim Probedruck As Boolean
        Dim Warteform As Form_warten
        Dim Dialog1 As Form_Druckvorschau
        Dim DesignerAufrufen As Boolean

        ' As in the other reports, the wait form exists only outside mode 3.
        If b2Einzel3GesDoku <> 3 Then
            Warteform = New Form_warten("Vorschau wird erstellt ...", True)
            Warteform.Show()
            Warteform.Refresh()
        End If

        'Verbindlichkeiten in + umwandeln, damit später bei AssetDB_erstellen und "richtiges Vorzeichen" verbucht werden kann
        For Each irow In get_DT.Rows
            ' Flips the sign of every liability row in the shared DT. The loop after
            ' AssetDB_erstellen flips it back.
            If irow("jn__VermFord") = False Then
                irow("wae_WertAktuell") = irow("wae_wertaktuell") * -1
            End If
        Next

        asDT = New DataTable
        Verschuldungsgrad = 0

        ' AssetDB_erstellen reads DV, which reflects the flipped values in DT, so every visible
        ' liability enters its bucket with the opposite of its stored sign.
        AssetDB_erstellen(asDT, Verschuldungsgrad)

        ' Restores the stored signs in DT, so later getters and totals see the original values. If
        ' AssetDB_erstellen throws, this loop is skipped.
        For Each irow In get_DT.Rows
            If irow("jn__VermFord") = False Then
                irow("wae_WertAktuell") = irow("wae_wertaktuell") * -1
            End If
        Next

        meineRepDDL = ""
        meineRepDDL = "XRAssets.repx"

        myRep = New DevExpress.XtraReports.UI.XtraReport()

        myRep.FilterString = ""
        myRep = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, meineRepDDL), True)
        ' The report is bound to the new bucket table, not to DT or DV.
        myRep.DataSource = asDT

        StandardReportParameter(myRep)

        SetTextWatermarkInDemoversion(myRep)

        myRep.Parameters("FuerPersonen").Value = oPersonen.Get_Name(bInhaberx)

        myRep.Parameters("verschuldungsgrad").Value = Verschuldungsgrad

        ' Mode 3 skips the preview and returns the bound report.
        If b2Einzel3GesDoku = 3 Then
            Return (myRep)
        Else
            Warteform.Ende()
        End If


        DesignerAufrufen = False
        If Entwicklung = True Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DesignerAufrufen = True
            Else
                DesignerAufrufen = False
            End If
        End If

        If DesignerAufrufen = True Then
            myRep.ShowDesignerDialog()
            Return Nothing
        Else
            myRep.ShowPreviewMarginLines = False
            Dialog1 = New Form_Druckvorschau(myRep, True, True)

            Dialog1.PreviewBar3.Visible = False
            Dialog1.PrintPreviewBarItem24.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            ' Unlike the other reports, the dialog is not shown modally here but handed to the
            ' main form, and this function falls through to an implicit Nothing.
            MainForm.Form_Report_Aufruf(Dialog1)

        End If

    End Function

    ''' <summary>
    ''' Fills dtAS with a fixed set of bucket rows, adds each visible DV row's wae_WertAktuell to
    ''' one bucket chosen by its lon_Art, then computes each bucket's share of its side total and
    ''' the debt ratio. dtAS must be empty and without columns on entry, because the columns are
    ''' added here.
    ''' </summary>
    Private Sub AssetDB_erstellen(ByRef dtAS As System.Data.DataTable, ByRef VerschGrad As Double)
        Dim irow As DataRow
        Dim i As Integer

        With dtAS

            ' Column names match the fields of the report layout's data source.
            .Columns.Add("lon_Art", GetType(Long))
            .Columns.Add("txt_Kategorie", GetType(String))
            .Columns.Add("txt_Bezeichnung", GetType(String))
            .Columns.Add("jn__VermFord", GetType(Boolean)) 'true = vermögen, false = verbindlichkeit
            .Columns.Add("wae_Wertaktuell", GetType(Double))
            .Columns.Add("dbl_Prozent", GetType(Double)) 'prozent

        End With

        '-----VermögenKategorieen
        NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Liquidität", True, 10100)
        ' Each skeleton row starts at 0 with a unique bucket code in lon_Art. These codes are the
        ' only targets DatenInAssetDTeinfuegen can add to, so buckets without matching rows still
        ' appear with 0.
        NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Rentenbereich", True, 10200)
        NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Wandel-/Optionsanleihen", True, 10300)
        NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Aktien", True, 10400)
        NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Edelmetalle", True, 10500)
        NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Sonstiges", True, 10600)

        NeuerDatensatzInDT(dtAS, "2 Immobilien", "Selbstgenutzte Immobilien", True, 20100)
        NeuerDatensatzInDT(dtAS, "2 Immobilien", "Vermietete Wohnimmobilien", True, 20200)
        NeuerDatensatzInDT(dtAS, "2 Immobilien", "Vermietete Gewerbeimmobilien", True, 20300)
        NeuerDatensatzInDT(dtAS, "2 Immobilien", "Geschlossene Immobilienfonds", True, 20400)
        NeuerDatensatzInDT(dtAS, "2 Immobilien", "Offene Immobilienfonds", True, 20500)
        NeuerDatensatzInDT(dtAS, "2 Immobilien", "Sonstige Immobilien/Grundstücke", True, 20600)

        NeuerDatensatzInDT(dtAS, "3 Beteiligungen", "Aktive Beteiligungen", True, 30100)
        NeuerDatensatzInDT(dtAS, "3 Beteiligungen", "Passive Beteiligungen", True, 30200)
        NeuerDatensatzInDT(dtAS, "3 Beteiligungen", "Sonstige Unternehmensbeteiligungen", True, 30300)

        NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Kapitalbildende Versicherungen", True, 40100)
        NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Bausparverträge", True, 40200)
        NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Sonstige Forderungen", True, 40300)
        NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Übrige Vermögensanlagen", True, 40400)

        NeuerDatensatzInDT(dtAS, "9 Sonstiges", "nicht zugeordnet", True, 99999)

        '-----VerbindlichkeitenKategorieen
        NeuerDatensatzInDT(dtAS, "1 Verbindlichkeiten", "Darlehen", False, 100100)
        NeuerDatensatzInDT(dtAS, "1 Verbindlichkeiten", "Kontokorrentverbindlichkeiten", False, 100200)
        NeuerDatensatzInDT(dtAS, "1 Verbindlichkeiten", "Steuerverbindlichkeiten", False, 100300)
        NeuerDatensatzInDT(dtAS, "1 Verbindlichkeiten", "Avale", False, 100400)

        NeuerDatensatzInDT(dtAS, "2 Sonstiges", "nicht zugeordnet", False, 199999)

        ' Iterates DV, not DT, so only rows visible under the current RowFilter are counted.
        For i = 0 To DV.Count - 1
            ' Select Case takes the first matching clause, so the clause order decides the bucket
            ' for a code that lies in more than one listed range. Reordering clauses can move
            ' amounts between buckets.
            Select Case DV(i)("lon_Art")
                ' These two codes are split by jn__VermFord: asset rows go to 10100 and liability
                ' rows to 100200.
                Case 102010100, 102010300
                    If DV(i)("jn__VermFord") = True Then
                        DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10100)
                    Else
                        DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 100200)
                    End If
                Case 102010200, 102020100 To 102020499, 105030100, 102030100, 201000000
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10100)
                Case 102020401 To 102020402, 105010101 To 105010602, 105020300, 105030200 To 105030201, 105040200 To 105040201
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10200)
                Case 105010700 To 105010900
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10300)
                Case 105020100, 105060100 To 105069900, 105070000, 105030300 To 105030401, 105040300 To 105040401
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10400)
                Case 203070000    'spekulative Einlagen
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10500)
                Case 102030200 To 102049999
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10600)
                Case 105030600 To 105039900, 105040600 To 105049900
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 10600)
                Case 202010100 To 202010199, 202020101 To 202020199
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 20100)
                Case 202010201 To 202010207, 202020201 To 202020207
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 20200)
                Case 202010208, 202020208
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 20300)
                Case 109000000
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 20400)
                Case 105030500 To 105030501, 105040500 To 105040501
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 20500)
                Case 202010300 To 202010499, 202020300 To 202020499, 202010109 To 202010199, 202010209 To 202010299, 202020109 To 202020199, 202020209 To 202020299
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 20600)

                Case 105020500
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 30200)
                Case 104010000 To 104039999
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 40100)
                Case 103000000
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 40200)
                    '203 = Sonstige Aktiva
                Case 203020000 To 203990000
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 40400)

                ' Rows with this code add nothing. Their amount is already represented by the
                ' individually counted rows in the other buckets.
                Case 702010001
                    'Depot wird nicht gezählt, da auf Aktien, Rentenfonds aufgesplittet
                Case 301010000 To 301030000, 302010000
                    DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 100100)
                ' An unlisted lon_Art falls into the "nicht zugeordnet" bucket of its side, 99999
                ' or 199999. It is reported in a message box in development mode and always
                ' written to the error file.
                Case Else
                    If DV(i)("jn__VermFord") = True Then
                        DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 99999)
                    Else
                        DatenInAssetDTeinfuegen(dtAS, DV(i)("wae_WertAktuell"), 199999)
                    End If
                    If Entwicklung = True Then
                        MessageBox.Show(DV(i)("txt_Bezeichnung").ToString & "  " & FormatNumber(DV(i)("wae_WertAktuell")) & "  " & DV(i)("lon_Art").ToString)
                    End If
                    SchreibeInFehlerdatei("AssetDB_erstellen:  " & DV(i)("txt_Bezeichnung").ToString & "  " & FormatNumber(DV(i)("wae_WertAktuell")) & "  " & DV(i)("lon_Art").ToString)

            End Select

        Next

        '----Prozente
        Dim SummeVerm As Double
        Dim SummeVerb As Double

        ' Side totals are taken from the buckets, so they include the "nicht zugeordnet" amounts.
        SummeVerm = 0
        SummeVerb = 0

        For Each irow In dtAS.Rows
            If irow("jn__VermFord") = True Then
                SummeVerm += AusDB(irow("wae_Wertaktuell"), 4)
            Else
                SummeVerb += AusDB(irow("wae_Wertaktuell"), 4)
            End If
        Next

        ' Each bucket is divided by its own side's total, so the shares of each side add up to 1.
        ' For example, 30000 in Aktien with a total of 120000 gives 0.25. If a side total is 0,
        ' the Double division gives NaN instead of an exception.
        For Each irow In dtAS.Rows
            If irow("jn__VermFord") = True Then
                irow("dbl_Prozent") = irow("wae_Wertaktuell") / SummeVerm
            Else
                irow("dbl_Prozent") = irow("wae_Wertaktuell") / SummeVerb
            End If
        Next irow

        'Verschuldungsgrad
        If SummeVerb < 0 Then
            ' Only the magnitude counts, so the ratio comes out the same whichever sign the
            ' liabilities carry in the buckets.
            SummeVerb = SummeVerb * -1
        End If

        ' For example, assets of 200000 and liabilities of 50000 give 0.25. With no assets, the
        ' ratio is set to 0 instead of dividing by zero.
        If Not SummeVerm = 0 Then
            VerschGrad = SummeVerb / SummeVerm
        Else
            VerschGrad = 0
        End If

    End Sub

    ''' <summary>
    ''' Adds a zero-valued bucket row. The Art code must be unique in dt, because
    ''' DatenInAssetDTeinfuegen stops at the first row with that code.
    ''' </summary>
    Private Sub NeuerDatensatzInDT(ByRef dt As System.Data.DataTable, ByVal Kat As String, ByVal Bez As String, ByVal VermFord As Boolean, ByVal Art As Long)

        Dim newRow As DataRow

        newRow = dt.NewRow
        newRow("txt_Kategorie") = Kat
        newRow("txt_Bezeichnung") = Bez
        newRow("lon_Art") = Art
        newRow("wae_Wertaktuell") = 0
        newRow("jn__VermFord") = VermFord
        newRow("dbl_Prozent") = 0
        dt.Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Finds the first row whose lon_Art equals Art and adds the value to it. If no row matches,
    ''' the value is silently dropped. Every code AssetDB_erstellen passes has a skeleton row.
    ''' </summary>
    Private Sub DatenInAssetDTeinfuegen(ByRef dt As System.Data.DataTable, ByVal WertAktuell As Double, ByVal Art As Long)
        Dim irow As DataRow

        For Each irow In dt.Rows
            If irow("lon_Art") = Art Then
                irow("wae_Wertaktuell") += WertAktuell
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Exports ovv's rows to a new sheet in a visible Excel instance started through late-bound
    ''' COM. It uses the same preparation as Report_VermVerb_D (negated liabilities, txt_Art3,
    ''' dbl_Rendite by range) but leaves rates as percentage numbers. If Excel cannot be started, a
    ''' message is shown and nothing is written. b1Admin2Einzel3GesDoku and ohneWP do not change the
    ''' output.
    ''' </summary>
    Public Sub Report_VermVerb_EXCEL(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte, ByVal ohneWP As Boolean)
        Dim i As Integer

        ' Everything below reads ovv.DV as it stands after this initialisation and the in-place
        ' changes of the following loop.
        ovv.A_Initialisierung(System.Guid.Empty, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, False, 1, 2, True)

        'Verbindlichkeiten in - einsetzen
        For i = 0 To ovv.DV.Count - 1
            If ovv.DV(i)("jn__VermFord") = False Then
                ovv.DV(i)("wae_WertAktuell") *= -1
            End If

            If IsNumeric(ovv.DV(i)("byt_intervall")) = True Then
                ovv.DV(i)("txt_Art3") = GetIntervallKurz(ovv.DV(i)("byt_intervall"))
            Else
                ovv.DV(i)("txt_Art3") = ""
            End If

            ' Rates are not divided by 100 here, unlike the detail report, because they are
            ' written as text with a "%" suffix below.
            Dim lonArt As Object = ovv.DV(i)("lon_Art")
            If lonArt >= 105020000 AndAlso lonArt <= 105039999 Then
                If IsDBNull(ovv.DV(i)("dbl_RenditeAktuell")) = False Then
                    ovv.DV(i)("dbl_Rendite") = ovv.DV(i)("dbl_RenditeAktuell")
                Else
                    ovv.DV(i)("dbl_Rendite") = System.DBNull.Value
                End If
            ElseIf lonArt >= 105040000 AndAlso lonArt <= 105049999 Then
                If IsDBNull(ovv.DV(i)("dbl_RenditeAktuell")) = False Then
                    ovv.DV(i)("dbl_Rendite") = ovv.DV(i)("dbl_RenditeAktuell")
                Else
                    ovv.DV(i)("dbl_Rendite") = System.DBNull.Value
                End If
            End If

        Next

        If ovv.DV Is Nothing Then
            Exit Sub
        End If

        Dim oXLApp As Object
        Dim oXLbk As Object
        Dim oXLsh As Object

        Try

            ' CreateObject needs a registered Excel COM server. If it is missing, the call throws
            ' and the Catch block shows the message.
            oXLApp = CreateObject("Excel.application")

            If oXLApp Is Nothing Then
                Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine & "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim Fortschrittsdialog As Form_Fortschrittsdialog
        Fortschrittsdialog = New Form_Fortschrittsdialog
        Fortschrittsdialog.Aufruf("Daten werden exportiert")
        ' The maximum is Count + 1 while the value only reaches Count - 1, so the bar never
        ' exceeds its range.
        Fortschrittsdialog.ProgressBar1.Maximum = ovv.DV.Count + 1

        Try
            With oXLApp
                ' Excel is made visible before any data is written, and the workbook stays open
                ' there for the user after the export.
                .Visible = True
                oXLbk = .Workbooks.Add
                oXLsh = .ActiveSheet

                oXLsh.Cells(1, 1).value = "Kategorie"
                oXLsh.Cells(1, 1).font.bold = True
                oXLsh.Cells(1, 2).value = "Bezeichnung"
                oXLsh.Cells(1, 2).font.bold = True
                oXLsh.Cells(1, 3).value = "Vertragspartner"
                oXLsh.Cells(1, 3).font.bold = True
                oXLsh.Cells(1, 4).value = "Vertragsinhaber"
                oXLsh.Cells(1, 4).font.bold = True
                oXLsh.Cells(1, 5).value = "KontoNr"
                oXLsh.Cells(1, 5).font.bold = True
                oXLsh.Cells(1, 6).value = "ab"
                oXLsh.Cells(1, 6).font.bold = True
                oXLsh.Cells(1, 7).value = "bis"
                oXLsh.Cells(1, 7).font.bold = True
                oXLsh.Cells(1, 8).value = "Zinssatz"
                oXLsh.Cells(1, 8).font.bold = True
                oXLsh.Cells(1, 9).value = "Rendite"
                oXLsh.Cells(1, 9).font.bold = True
                oXLsh.Cells(1, 10).value = "Wert"
                oXLsh.Cells(1, 10).font.bold = True
                oXLsh.Cells(1, 11).value = "Rate"
                oXLsh.Cells(1, 11).font.bold = True
                oXLsh.Cells(1, 12).value = "Ratenintervall"
                oXLsh.Cells(1, 12).font.bold = True

                ' Row 1 holds the headers, so DV row i goes to sheet row i + 2. Cells whose source
                ' is DBNull are left empty.
                For i = 0 To (ovv.DV.Count - 1)

                    If Not ovv.DV(i)("txt_Kategorie") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 1).value = ovv.DV(i)("txt_Kategorie").ToString
                    End If
                    If Not ovv.DV(i)("txt_Bezeichnung") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 2).value = ovv.DV(i)("txt_Bezeichnung").ToString
                    End If
                    If Not ovv.DV(i)("txt_Firma1") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 3).value = ovv.DV(i)("txt_Firma1").ToString
                    End If
                    If Not ovv.DV(i)("Inhaber") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 4).value = ovv.DV(i)("Inhaber").ToString
                    End If
                    If Not ovv.DV(i)("txt_Vertragsnummer") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 5).value = ovv.DV(i)("txt_Vertragsnummer").ToString
                    End If
                    If Not ovv.DV(i)("dat_Startdatum") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 6).value = ovv.DV(i)("dat_Startdatum").Toshortdatestring
                    End If
                    If Not ovv.DV(i)("dat_Enddatum") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 7).value = ovv.DV(i)("dat_Enddatum").Toshortdatestring
                    End If
                    If IsNumeric(ovv.DV(i)("dbl_Zinssatz")) = True Then
                        ' The raw stored number is written as text with "%" appended, for example
                        ' 3.5 becomes "3.5%" in the current culture's format.
                        oXLsh.Cells((i + 2), 8).value = ovv.DV(i)("dbl_Zinssatz").ToString & "%"
                    End If
                    If IsNumeric(ovv.DV(i)("dbl_Rendite")) = True Then
                        oXLsh.Cells((i + 2), 9).value = ovv.DV(i)("dbl_Rendite").ToString & "%"
                    End If
                    If Not ovv.DV(i)("wae_WertAktuell") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 10).value = ovv.DV(i)("wae_WertAktuell").ToString
                    End If
                    If Not ovv.DV(i)("wae_Rate") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 11).value = ovv.DV(i)("wae_Rate").ToString
                    End If
                    If Not ovv.DV(i)("txt_Art3") Is System.DBNull.Value Then
                        oXLsh.Cells((i + 2), 12).value = ovv.DV(i)("txt_Art3").ToString
                    End If

                    ' The bar is updated and the current entry's name is shown for every exported
                    ' row.
                    Fortschrittsdialog.ProgressBar1.Value = i
                    Fortschrittsdialog.TextErgaenzen(ovv.DV(i)("txt_Bezeichnung").ToString)

                Next

            End With

            ' After the For loop, i equals DV.Count, so the footer lands two rows below the last
            ' data row. With 3 rows, the data occupies rows 2 to 4 and the footer row 7.
            oXLsh.cells(i + 4, 1).value = oPersonen.VertragsinhaberText

        Catch ex As Exception
            Fortschrittsdialog.Close()
            Fortschrittsdialog.Dispose()
            Fehler(ex, "Klassen_VermVerb -> Report_VermVerb_EXCEL -> Fehler beim Schreiben von Daten in Exceldatei")
        End Try

        ' Clearing the references releases this code's hold on the COM objects. The Excel instance
        ' and workbook remain open for the user.
        oXLApp = Nothing
        oXLbk = Nothing
        oXLsh = Nothing

        Fortschrittsdialog.Close()
        Fortschrittsdialog.Dispose()

    End Sub

#End Region

End Class
