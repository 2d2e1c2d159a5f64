''' <summary>
''' Collects a customer's VermVerb records from an OleDb database into one in-memory DataTable,
''' narrows them through a filtered and sorted DataView, and derives totals, a grouping breakdown
''' and two chart tables from that view. A_Initialisierung is the entry point. It stores the options
''' and reloads DT when asked or on first use; a reload also writes recomputed or zeroed values back
''' to VermVerb. It then loads the label strings of the chosen grouping and runs filtering, summing,
''' DT_GL filling and the two chart builders in that order, each reading the DV and label array left
''' by earlier steps. DT and the amounts rewritten in it persist between calls, while DV,
''' DT_Kategorien and DT_VermVerbEinzeln are rebuilt on every call.
''' </summary>
Public Class Class_VV_Datenerhebung
    Private nix As Boolean
    ''' <summary>
    ''' Customer whose rows the two SELECTs in DBDaten_to_DT load. The depot methods build their SQL
    ''' from M_Prog.IDKunde directly, not from this field.
    ''' </summary>
    Dim F_idKunde As Guid
    ''' <summary>
    ''' Owner selector. In DT_To_DS_Filtern, 0 adds no Inhaber filter, 1 keeps Inhaber 1 or 3, 2
    ''' keeps Inhaber 2 or 3, 3 keeps 1, 2 or 3, and any other value needs an exact match. It also
    ''' chooses how BeiImmoUndGegenstWerteSetzenAnhandPerson splits shared values.
    ''' </summary>
    Dim F_VI As Byte
    Dim F_ohneGekennzVerm As Boolean
    Dim F_ohneUnbefristete As Boolean
    Dim F_nichtAufgeloeste As Boolean
    ''' <summary>
    ''' 1 keeps rows with jn__VermFord True, 2 keeps rows with jn__VermFord False, and 3 keeps both.
    ''' With grouping 1 it also picks which ListenKategorie list is read, so it must be assigned
    ''' before the Gliederung property.
    ''' </summary>
    Dim F_Verm1Verb2Alle3 As Byte
    Dim F_ohneDepots As Boolean
    ''' <summary>
    ''' True recomputes the VermVerb values for contracts with lon_VArt 702010001 and excludes rows
    ''' linked to a depot. False zeroes the values of rows with lon_Art 702010001 in the database.
    ''' </summary>
    Dim S_WertpapiereImDepot As Boolean
    Dim S_DBNeuLesen As Boolean
    Dim G_Gliederung As Byte
    ''' <summary>
    ''' 7 triggers AufbereitungFuerSchnellerfassung after loading. 6 adds a positive-value filter
    ''' and a date-first descending sort in DT_To_DS_Filtern.
    ''' </summary>
    Dim A_AufbereitungFuer As Byte
    Dim A_Bildschirm1Report2
    Dim A_Detail1Kategorie2 As Byte

    Dim Gliederung_DB_Bezeichnung As String = "" 'z. B. 'Verwendungszweck'
    ''' <summary>
    ''' Number of labels loaded into myGliederungStringArray. DT_Gliederg_fuellen creates rows 0 to
    ''' this value, which is one more row than there are labels.
    ''' </summary>
    Dim Gliederung_Anzahl_Kategorie As Byte = 0
    ''' <summary>
    ''' Number of 'vermoegen' labels in "alle" mode. This is the offset after which the three
    ''' liability rows are placed in DT_GL.
    ''' </summary>
    Dim Gliederung_Anzahl_Vermoegen As Integer = 0
    ''' <summary>
    ''' Name of the DT column whose numeric code selects the label and the DT_GL row for each
    ''' record.
    ''' </summary>
    Dim Gliederung_DBTabVermVerbSpalteBez As String = "" 'z. B. 'lon_Verwendung'
    Dim Gliederung_Bezeichnung As String = "" 'z. B. 'Verwendungszweck' --> zur Anzeige im Titel 
    ''' <summary>
    ''' Sum of wae_Wertaktuell over the visible DV rows with jn__VermFord True. SummeVerb holds the
    ''' same sum for the other rows.
    ''' </summary>
    Dim SummeVerm As Double
    Dim SummeVerb As Double
    Dim Aufsteigend As Boolean
    Dim DA As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Set to True at the end of DBDaten_to_DT. While it is True and S_DBNeuLesen is False, DT is
    ''' reused with any values rewritten by earlier calls.
    ''' </summary>
    Dim DT_gefuellt As Boolean = False
    Dim DT As New DataTable("DT_VV")

    Dim DT_Kategorien As DataTable
    Dim DT_VermVerbEinzeln As DataTable

    ''' <summary>
    ''' Label lookup used through Choose, so code n maps to element n-1. Choose returns Nothing for
    ''' a code of 0 or above the label count.
    ''' </summary>
    Public myGliederungStringArray(1) As String
    ''' <summary>
    ''' Rebuilt by each DT_To_DS_Filtern call over DT. Writes through it, such as schluesseltext and
    ''' wae_Wertaktuell, land in the DT rows.
    ''' </summary>
    Public DV As DataView
    Public DT_GL As DataTable
    Public DS As New DataSet("DS_VV")

    ''' <summary>
    ''' Runs the whole pipeline. Each call reapplies every option, so a caller cannot change one
    ''' filter without passing all of them again.
    ''' </summary>
    Public Sub A_Initialisierung( _
                        ByVal idKunde As Guid, _
                        ByVal VI As Byte, _
                        ByVal ohneGekennzVerm As Boolean, _
                        ByVal ohneUnbefristete As Boolean, _
                        ByVal nichtAufgeloeste As Boolean, _
                        ByVal Verm1Verb2Alle3 As Byte, _
                        ByVal WertpapiereImDepot As Boolean, _
                        ByVal ohneDepots As Boolean, _
                        ByVal GliederungP As Byte, _
                        ByVal AufbereitungFuer As Byte, _
                        ByVal DBNeuLesen As Boolean)
        ' Guid.Empty means "use the program's current customer", via M_Prog.IDKunde.
        If idKunde = Guid.Empty Then
            F_idKunde = M_Prog.IDKunde
        Else
            F_idKunde = idKunde
        End If
        F_VI = VI
        F_ohneGekennzVerm = ohneGekennzVerm
        F_ohneUnbefristete = ohneUnbefristete
        F_nichtAufgeloeste = nichtAufgeloeste
        F_Verm1Verb2Alle3 = Verm1Verb2Alle3
        S_WertpapiereImDepot = WertpapiereImDepot
        F_ohneDepots = ohneDepots
        ' The property setter also fills the DB list name, the column name and the title, reading
        ' F_Verm1Verb2Alle3 assigned just above.
        Gliederung = GliederungP
        A_AufbereitungFuer = AufbereitungFuer
        S_DBNeuLesen = DBNeuLesen

        ' Reloads on demand or on the first call. A reload also updates VermVerb amounts in the
        ' database through the depot methods.
        If S_DBNeuLesen = True OrElse DT_gefuellt = False Then
            DBDaten_to_DT()
        End If
        ' Clears the old labels first, so groupings without a DB list name (0, 5 to 7) keep count
        ' 0 and an array of Nothing entries.
        If Gliederung > 0 Then
            Gliederung_Anzahl_Kategorie = 0
            Array.Clear(myGliederungStringArray, 0, myGliederungStringArray.Length)
            If Gliederung_DB_Bezeichnung <> "" Then
                KategorieStrings_einlesen()
            End If
        End If

        ' The order matters: the filter step needs the labels for schluesseltext, and summing,
        ' DT_GL and the chart tables all read the DV built here.
        DT_To_DS_Filtern()

        Gesamtbetrag_ermitteln()

        ' DT_GL is rebuilt only for a grouping above 0. Otherwise the table from a previous call,
        ' or Nothing, stays in the public field.
        If G_Gliederung > 0 Then DT_Gliederg_fuellen()

        Get_KategorienInDT()
        Get_VVEinzelnInDTFuerDiagramm()
    End Sub

    ''' <summary>
    ''' Maps a grouping number to the list name, the DT column and the title. For example, 2 gives
    ''' "Anlagezweck", byt_Verwendung and "Verwendungszweck". Cases 0, 5, 6, 7 and others clear the
    ''' names but leave Gliederung_DBTabVermVerbSpalteBez at its previous value.
    ''' </summary>
    Private Property Gliederung() As Byte
        Get
            Return G_Gliederung
        End Get
        Set(ByVal Value As Byte)
            G_Gliederung = Value
            Select Case G_Gliederung
                Case 0
                    Gliederung_DB_Bezeichnung = ""
                    Gliederung_Bezeichnung = ""
                Case 1
                    ' When F_Verm1Verb2Alle3 is outside 1 to 3, Gliederung_DB_Bezeichnung keeps
                    ' whatever value it had before.
                    Select Case F_Verm1Verb2Alle3
                        Case 1
                            Gliederung_DB_Bezeichnung = "vermoegen"
                        Case 2
                            Gliederung_DB_Bezeichnung = "verbindlichkeiten"
                        Case 3
                            Gliederung_DB_Bezeichnung = "alle"
                    End Select
                    Gliederung_DBTabVermVerbSpalteBez = "byt_bKategorie"
                    Gliederung_Bezeichnung = "Kategorie"
                Case 2
                    Gliederung_DB_Bezeichnung = "Anlagezweck"
                    Gliederung_DBTabVermVerbSpalteBez = "byt_Verwendung"
                    Gliederung_Bezeichnung = "Verwendungszweck"
                Case 3
                    Gliederung_DB_Bezeichnung = "Sicherheit"
                    Gliederung_DBTabVermVerbSpalteBez = "byt_Sicherheit"
                    Gliederung_Bezeichnung = "Risikoklassen"
                Case 4
                    Gliederung_DB_Bezeichnung = "Liquiditaet"
                    Gliederung_DBTabVermVerbSpalteBez = "byt_Liquiditaet"
                    Gliederung_Bezeichnung = "Liquidität"
                Case 5
                    Gliederung_DB_Bezeichnung = ""
                    Gliederung_Bezeichnung = ""
                Case 6
                    Gliederung_DB_Bezeichnung = ""
                    Gliederung_Bezeichnung = ""
                Case 7
                    Gliederung_DB_Bezeichnung = ""
                    Gliederung_Bezeichnung = ""
                Case Else
                    Gliederung_DB_Bezeichnung = ""
                    Gliederung_Bezeichnung = ""
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Read only by Get_KategorienInDT and Get_VVEinzelnInDTFuerDiagramm during A_Initialisierung,
    ''' so it must be set before that call to take effect.
    ''' </summary>
    Public Property SortAufsteigend() As Boolean
        Get
            Return Aufsteigend
        End Get
        Set(ByVal Value As Boolean)
            Aufsteigend = Value
        End Set
    End Property
    Public ReadOnly Property Get_DT_Kategorien() As DataTable
        Get
            'inkl. Summe
            Return DT_Kategorien
        End Get
    End Property
    Public ReadOnly Property Get_DT_VermVerbEinzeln() As DataTable
        Get
            Return DT_VermVerbEinzeln
        End Get
    End Property
    ''' <summary>
    ''' Declared without a type, so callers receive the Double boxed as Object.
    ''' </summary>
    Public ReadOnly Property Get_SummeVermoegen()
        Get
            Return SummeVerm
        End Get
    End Property
    Public ReadOnly Property Get_SummeVerbindlichkeiten()
        Get
            Return SummeVerb
        End Get
    End Property

    ''' <summary>
    ''' Fills DT from two SELECTs appended into the same table, then adds helper columns. It runs
    ''' the depot update or reset first, so the SELECT reads the amounts written by that step.
    ''' </summary>
    Private Sub DBDaten_to_DT()

        ' The inner join keeps only VermVerb rows that have a Vertrag. The right outer join keeps
        ' contracts without a Vertragspartner. Inhaber comes from the contract owner field.
        Dim strSQL As String = " SELECT VermVerb.*, " & _
            " Vertrag.byt_Vertragseigner AS Inhaber, " & _
            "Vertrag.ID AS IDV, " & _
            "Vertrag.txt_Vertragsnummer," & _
            "Vertrag.dat_Vertragsende, " & _
            " Vertragspartner.txt_Kurzbezeichnung, " & _
            "Vertragspartner.txt_Firma1 " & _
            " FROM Vertragspartner RIGHT OUTER JOIN " & _
            "(VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner " & _
            " WHERE VermVerb.ID__idKunde={Guid {" & Me.F_idKunde.ToString & "}}"
        ' Depot rows are recomputed in the database before reading. Records linked to a depot
        ' (id__idDepot set to a non-empty Guid) are left out of this query.
        If S_WertpapiereImDepot = True Then
            DepotWerteErmittelnUndSetzen()
            strSQL = strSQL & " AND (VermVerb.id__idDepot is NULL OR VermVerb.id__idDepot={Guid {" & Guid.Empty.ToString & "}})"
        Else
            DepotWerteLoeschen()
        End If

        ' Keeps only contracts whose jn__geloescht is false.
        If F_nichtAufgeloeste = True Then ' wird ausgewählt, wenn nur aufgelöste Verträge zu zählen sind
            strSQL = strSQL & " AND Vertrag.jn__geloescht = false"
        End If
        
        Try
            ' Clear removes the rows but keeps the columns, including schluesseltext, lfdNr,
            ' NeuerWert and Waehrung added by earlier loads.
            DT.Clear()
            Dim cmd As New OleDb.OleDbCommand(strSQL, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(cmd)
            ' Fill opens and closes a closed connection by itself. The Finally block closes it in
            ' case it was already open.
            DA.Fill(DT)
        Catch ex As Exception
            ' Errors go to Fehler and loading continues, so DT may stay empty or partly filled.
            Fehler(ex, "Class_Bilanz | DT VermVerb aus DB fuellen")
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        ' ---- NUN VermVerb ohne Verträge anhängen, sodass alle ausser Vorsorge drin ----
        strSQL = " SELECT *, " & _
            "VermVerb.byt_Eigentuemer AS Inhaber, " & _
            "null, " & _
            "null, " & _
            "null " & _
            " FROM VermVerb " & _
            " WHERE " & _
            " jn__Vermoegen = True " & _
            " AND VermVerb.ID__idKunde={Guid {" & Me.F_idKunde.ToString & "}}"

        ' Appends VermVerb rows with jn__Vermoegen True under Inhaber from byt_Eigentuemer.
        ' Neither the depot condition nor the jn__geloescht filter applies to this query.
        Try
            Dim cmd As New OleDb.OleDbCommand(strSQL, oDB.Conn)
            DA = New OleDb.OleDbDataAdapter(cmd)
            DA.Fill(DT)
        Catch ex As Exception
            Fehler(ex, "Class_Bilanz | DT VermVerb aus DB fuellen")
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try


        ' Added once; later loads keep the columns. schluesseltext receives the grouping label in
        ' DT_To_DS_Filtern. Errors here are ignored.
        Try
            If Not DT.Columns.Contains("schluesseltext") Then
                DT.Columns.Add("schluesseltext", GetType(String)) 'Daten können im Y-Feld einer Grafik stehen
            End If
        Catch ex As Exception
        End Try
        Try
            If Not DT.Columns.Contains("lfdNr") Then
                DT.Columns.Add("lfdNr", GetType(Byte)) 'Daten können im Y-Feld einer Grafik stehen
            End If
        Catch ex As Exception
        End Try

        ' Runs on the freshly loaded rows, so its removals and value changes also shape all later
        ' filtering.
        If A_AufbereitungFuer = 7 Then AufbereitungFuerSchnellerfassung()
        DT_gefuellt = True
    End Sub

    ''' <summary>
    ''' Prepares DT for quick entry. It drops rows by byt_bKategorie or lon_Art, resolves a currency
    ''' code per row and adjusts wae_WertAktuell for some rows.
    ''' </summary>
    Private Sub AufbereitungFuerSchnellerfassung()
        Dim i As Integer
        ' Iterates backwards so removing a row does not shift the indexes still to be visited.
        For i = DT.Rows.Count - 1 To 0 Step -1
            If DT.Rows(i).Item("byt_bKategorie") = 5 Or _
               DT.Rows(i).Item("byt_bKategorie") = 7 Or _
               DT.Rows(i).Item("byt_bKategorie") = 7 Or _
               DT.Rows(i).Item("byt_bKategorie") = 21 Or _
               DT.Rows(i).Item("lon_Art") = 102020100 Then
                DT.Rows.Remove(DT.Rows(i))
            End If
        Next
        If Not DT.Columns.Contains("NeuerWert") Then
            DT.Columns.Add("NeuerWert", GetType(String))
        End If
        If Not DT.Columns.Contains("Waehrung") Then
            DT.Columns.Add("Waehrung", GetType(String))
        End If
        For i = 0 To DT.Rows.Count - 1
            ' A positive lon_Whrg is looked up as ISONum in Laender. A DBNull result gives "", and
            ' a missing or non-positive code gives "EUR".
            If IsNumeric(DT.Rows(i).Item("lon_Whrg")) AndAlso DT.Rows(i).Item("lon_Whrg") > 0 Then
                Dim obj
                obj = DB_Scalar("SELECT Whrg FROM Laender WHERE ISONum=" & DT.Rows(i).Item("lon_Whrg").ToString, oDB.Conn)
                If Not IsDBNull(obj) Then
                    DT.Rows(i).Item("Waehrung") = obj.ToString
                Else
                    DT.Rows(i).Item("Waehrung") = ""
                End If
            Else
                DT.Rows(i).Item("Waehrung") = "EUR"
            End If
            ' For rows whose txt_Bezeichnung starts with "Girokonto" and whose jn__VermFord is
            ' False, the sign is flipped; for example, 500 becomes -500.
            If DT.Rows(i).Item("txt_Bezeichnung").ToString.StartsWith("Girokonto") Then
                If DT.Rows(i).Item("jn__VermFord") = False Then
                    DT.Rows(i).Item("wae_WertAktuell") = DT.Rows(i).Item("wae_wertaktuell") * -1
                End If
            End If
            ' For rows with a positive lon_Whrg, wae_wertAktuell_WHRG replaces the amount, which
            ' also overrides the sign flip above.
            If IsNumeric(DT.Rows(i).Item("lon_Whrg")) AndAlso DT.Rows(i).Item("lon_Whrg") > 0 Then
                DT.Rows(i).Item("wae_WertAktuell") = DT.Rows(i).Item("wae_wertAktuell_WHRG")
            End If
        Next

    End Sub


    ''' <summary>
    ''' Fills myGliederungStringArray and Gliederung_Anzahl_Kategorie. Grouping 1 reads
    ''' ListenKategorie; other groupings read Listen, filtered by Gliederung_DB_Bezeichnung and
    ''' ordered by byt_Nr.
    ''' </summary>
    Private Sub KategorieStrings_einlesen()
        If Gliederung_DB_Bezeichnung = "" Then Exit Sub

        Dim strlstNames As New ArrayList
        If G_Gliederung <> 1 Then 'NICHT VON VermVer, weil keine Kategorie
            Dim strSQL As String
            strSQL = "SELECT txt_Text, lon_IdentNr " & _
                        "FROM Listen " & _
                        "WHERE txt_Kategorie = ?" & _
                        " ORDER BY byt_Nr"
            Dim con As New OleDb.OleDbCommand(strSQL, oDB.Conn)
            ' OleDb binds parameters by position, so this value fills the single ?. The name is
            ' not used for matching.
            con.Parameters.AddWithValue("@Kategorie", Gliederung_DB_Bezeichnung)
            Try
                If oDB.Conn.State <> ConnectionState.Open Then
                    oDB.Conn.Open()
                End If
                Using dr As OleDb.OleDbDataReader = con.ExecuteReader
                    Do While dr.Read
                        strlstNames.Add(dr.Item("txt_Text"))
                    Loop
                End Using
            Finally
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()
                End If
            End Try
            ' With no matching rows, ReDim to -1 yields an empty array and a count of 0.
            ReDim myGliederungStringArray(strlstNames.Count - 1)
            Me.Gliederung_Anzahl_Kategorie = strlstNames.Count
            strlstNames.CopyTo(myGliederungStringArray)
        End If


        If G_Gliederung = 1 Then 'VON VermVer, weil Kategorie

            ' "alle" appends the 'vermoegen' labels, then the 'verbindlichkeiten' labels, into one
            ' list in that order.
            If Gliederung_DB_Bezeichnung = "alle" Then
                Dim strSQL As String
                strSQL = "SELECT txt_Text, lon_IdentNr " & _
                            "FROM ListenKategorie " & _
                            "WHERE txt_Kategorie ='vermoegen'" & _
                            " ORDER BY byt_Nr"
                Dim con As New OleDb.OleDbCommand(strSQL, oDB.Conn)
                Try
                    If oDB.Conn.State <> ConnectionState.Open Then
                        oDB.Conn.Open()
                    End If
                    Using dr As OleDb.OleDbDataReader = con.ExecuteReader
                        Do While dr.Read
                            strlstNames.Add(dr.Item("txt_Text"))
                        Loop
                    End Using
                Finally
                    If oDB.Conn.State = ConnectionState.Open Then
                        oDB.Conn.Close()
                    End If
                End Try

                ' Example: 5 asset labels and 3 liability labels give an array of 8 and an offset
                ' of 5. DT_Gliederg_fuellen then places codes 21, 22 and 25 in rows 6, 7 and 8.
                Gliederung_Anzahl_Vermoegen = strlstNames.Count

                strSQL = "SELECT txt_Text, lon_IdentNr " & _
                            "FROM ListenKategorie " & _
                            "WHERE txt_Kategorie ='verbindlichkeiten'" & _
                            " ORDER BY byt_Nr"
                con = New OleDb.OleDbCommand(strSQL, oDB.Conn)
                Try
                    If oDB.Conn.State <> ConnectionState.Open Then
                        oDB.Conn.Open()
                    End If
                    Using dr As OleDb.OleDbDataReader = con.ExecuteReader
                        Do While dr.Read
                            strlstNames.Add(dr.Item("txt_Text"))
                        Loop
                    End Using
                Finally
                    If oDB.Conn.State = ConnectionState.Open Then
                        oDB.Conn.Close()
                    End If
                End Try

                ReDim myGliederungStringArray(strlstNames.Count - 1)
                Me.Gliederung_Anzahl_Kategorie = strlstNames.Count
                strlstNames.CopyTo(myGliederungStringArray)
            End If

            If Gliederung_DB_Bezeichnung <> "alle" Then
                Dim strSQL As String
                strSQL = "SELECT txt_Text, lon_IdentNr " & _
                            "FROM ListenKategorie " & _
                            "WHERE txt_Kategorie = ?" & _
                            " ORDER BY byt_Nr"
                Dim con As New OleDb.OleDbCommand(strSQL, oDB.Conn)
                con.Parameters.AddWithValue("@Kategorie", Gliederung_DB_Bezeichnung)
                Try
                    If oDB.Conn.State <> ConnectionState.Open Then
                        oDB.Conn.Open()
                    End If
                    Using dr As OleDb.OleDbDataReader = con.ExecuteReader
                        Do While dr.Read
                            strlstNames.Add(dr.Item("txt_Text"))
                        Loop
                    End Using
                Finally
                    If oDB.Conn.State = ConnectionState.Open Then
                        oDB.Conn.Close()
                    End If
                End Try
                ReDim myGliederungStringArray(strlstNames.Count - 1)
                Me.Gliederung_Anzahl_Kategorie = strlstNames.Count
                strlstNames.CopyTo(myGliederungStringArray)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Builds DV over DT with a row filter from the options, sets the sort for the grouping,
    ''' rewrites shared item values for the selected owner and writes a grouping label into
    ''' schluesseltext.
    ''' </summary>
    Public Sub DT_To_DS_Filtern()
        DV = New DataView(DT)
        Dim strRowFilter As String = ""

        Select Case F_Verm1Verb2Alle3
            Case 1
                strRowFilter = strRowFilter & "AND jn__VermFord = True "
            Case 2
                strRowFilter = strRowFilter & "AND jn__VermFord = False "
            Case 3
        End Select

        ' Rows whose jn__NichtMitzaehlen is True are dropped when this option is set.
        If F_ohneGekennzVerm = True Then
            strRowFilter = strRowFilter & "AND jn__NichtMitzaehlen = False "
        Else
        End If

        Select Case F_VI
            Case 0
            Case 1
                strRowFilter = strRowFilter & "AND (Inhaber=1 OR Inhaber=3) "
            Case 2
                strRowFilter = strRowFilter & "AND (Inhaber=2 OR Inhaber=3) "
            Case 3
                strRowFilter = strRowFilter & "AND (Inhaber=1 OR Inhaber=2 OR Inhaber=3) "
            Case Else
                strRowFilter = strRowFilter & "AND Inhaber=" & F_VI.ToString & " "
        End Select

        ' Keeps only rows with a dat_Enddatum.
        If F_ohneUnbefristete = True Then
            strRowFilter = strRowFilter & "AND (dat_Enddatum IS NOT NULL) "
        End If
        If F_ohneDepots = True Then
            strRowFilter = strRowFilter & "AND lon_Art<>702010001 "
        End If

        If A_AufbereitungFuer = 6 Then 'Immobiliensituation
            strRowFilter = strRowFilter & "AND wae_Wertaktuell>0 "
        End If

        ' Mid from position 4 plus Trim strips the leading "AND ". For example, "AND jn__VermFord
        ' = True " becomes "jn__VermFord = True". With no clauses the filter stays "" and every
        ' row is visible.
        If strRowFilter.StartsWith("AND ") Then
            strRowFilter = Trim(Mid(strRowFilter, 4))
        End If
        ' The sort set below is later replaced by Get_KategorienInDT and
        ' Get_VVEinzelnInDTFuerDiagramm.
        DV.RowFilter = strRowFilter

        'Sortieren
        Select Case Gliederung
            Case 1
                DV.Sort = "byt_bKategorie, lon_Art, txt_Firma1, txt_Bezeichnung"
            Case 3
                DV.Sort = "byt_Sicherheit, lon_Art"
            Case 4
                DV.Sort = "byt_Liquiditaet, lon_Art"
            Case Else
                DV.Sort = ""
        End Select
        ' Mode 6 overrides the grouping sort. The owner-based value rewrite that follows acts on
        ' the rows visible through this filter.
        If A_AufbereitungFuer = 6 Then DV.Sort = "dat_Enddatum desc, byt_bKategorie desc, lon_Art desc"

        'Bei Immobilien und 'sonst. Gegenständen' reingegehen
        BeiImmoUndGegenstWerteSetzenAnhandPerson(F_VI, DV)

        ' Only rows visible in DV get a label. DBNull or 0 gives the "(nicht zugeordnet)" text,
        ' and any other code selects the label at that position; for example, code 2 gives the
        ' second label.
        If Gliederung > 0 Then
            For i As Integer = 0 To DV.Count - 1
                If IsDBNull(DV(i).Item(Gliederung_DBTabVermVerbSpalteBez)) OrElse DV(i).Item(Gliederung_DBTabVermVerbSpalteBez) = 0 Then
                    DV(i).Item("schluesseltext") = "(nicht" & vbCrLf & "zugeordnet)"
                Else
                    DV(i).Item("schluesseltext") = _
                                Choose(AusDB(DV(i).Item(Gliederung_DBTabVermVerbSpalteBez), 1), _
                                myGliederungStringArray)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs after the owner-based rewrite, so shared items count with the selected owner's share.
    ''' </summary>
    Private Sub Gesamtbetrag_ermitteln()
        SummeVerm = 0
        SummeVerb = 0

        For i As Integer = 0 To DV.Count - 1
            If DV(i).Item("jn__VermFord") = True Then 'am 3.6.2006 eingefügt
                SummeVerm = SummeVerm + AusDB(DV(i).Item("wae_Wertaktuell"), 4)
            Else
                SummeVerb = SummeVerb + AusDB(DV(i).Item("wae_Wertaktuell"), 4)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Builds one DT_GL row per label plus row 0 for unassigned records, adds each visible record's
    ''' amount to its row and derives the share of the total.
    ''' </summary>
    Private Sub DT_Gliederg_fuellen()

        DT_GL = New DataTable("Gliederung")

        With DT_GL
            .Columns.Add("Gliederung_Zahl", GetType(Byte))
            .Columns.Add("Gliederung_Text", GetType(String))

            .Columns.Add("Art", GetType(String))
            .Columns.Add("lfdNr", GetType(Byte))
            .Columns.Add("BetragIst", GetType(Double))
            .Columns.Add("ProzentIst", GetType(Double))
            .Columns.Add("ProzentSoll", GetType(Double))
            .Columns.Add("BetragSoll", GetType(Double))

            .Columns.Add("ProzentAbweichung", GetType(Double))
            .Columns.Add("BetragAbweichung", GetType(Double))
        End With
        ' Rows 0 to Gliederung_Anzahl_Kategorie are created, so the row index equals the code and
        ' row 0 stands for unassigned records.
        Dim bilanzsumme As Double
        Dim IndexVerbindlichkeiten As Integer
        Dim Verbindlichkeitsoberpunkt As Object
        'Zeilen für jede Kategorie/Sicherheit vorbereiten
        For i As Integer = 0 To Gliederung_Anzahl_Kategorie
            Dim DR As DataRow = DT_GL.NewRow
            DR.Item("Gliederung_Zahl") = i
            If i = 0 Then
                DR.Item("Gliederung_Text") = "(nicht" & vbCrLf & "zugeordnet)"
            Else
                DR.Item("Gliederung_Text") = Choose(i, myGliederungStringArray)
            End If
            DR.Item("Art") = Gliederung_Bezeichnung
            DR.Item("lfdNr") = i
            DR.Item("BetragIst") = 0
            DR.Item("ProzentIst") = 0
            ' ProzentSoll starts at 0.1 for every row. BetragSoll and both deviation columns stay
            ' 0 in this method.
            DR.Item("ProzentSoll") = 0.1
            DR.Item("BetragSoll") = 0
            DR.Item("ProzentAbweichung") = 0
            DR.Item("BetragAbweichung") = 0

            DT_GL.Rows.Add(DR)
        Next

        IndexVerbindlichkeiten = 0
        'Bei Gliederung == 1 'Kategorie' muss man entscheiden, wo man rein tut
        If G_Gliederung = 1 And Gliederung_DB_Bezeichnung = "verbindlichkeiten" Then
            ' Only codes 21, 22 and 25 set the row, to 1, 2 and 3. Any other code keeps the index
            ' of the previous record, starting at row 0.
            For i As Integer = 0 To DV.Count - 1
                Verbindlichkeitsoberpunkt = AusDB(DV(i).Item(Gliederung_DBTabVermVerbSpalteBez), 1)
                If Verbindlichkeitsoberpunkt = 21 Then
                    IndexVerbindlichkeiten = 1
                ElseIf Verbindlichkeitsoberpunkt = 22 Then
                    IndexVerbindlichkeiten = 2
                ElseIf Verbindlichkeitsoberpunkt = 25 Then
                    IndexVerbindlichkeiten = 3
                End If
                DT_GL.Rows(IndexVerbindlichkeiten).Item("BetragIst") = DT_GL.Rows(IndexVerbindlichkeiten).Item("BetragIst") + AusDB(DV(i).Item("wae_WertAktuell"), 4)
            Next
        ElseIf G_Gliederung = 1 And Gliederung_DB_Bezeichnung = "alle" Then
            ' Liability codes 21, 22 and 25 go after the asset rows, at offset plus 1 to 3. Any
            ' other code is used directly as the row index.
            For i As Integer = 0 To DV.Count - 1
                Verbindlichkeitsoberpunkt = AusDB(DV(i).Item(Gliederung_DBTabVermVerbSpalteBez), 1)
                If Verbindlichkeitsoberpunkt = 21 Then
                    IndexVerbindlichkeiten = Gliederung_Anzahl_Vermoegen + 1
                ElseIf Verbindlichkeitsoberpunkt = 22 Then
                    IndexVerbindlichkeiten = Gliederung_Anzahl_Vermoegen + 2
                ElseIf Verbindlichkeitsoberpunkt = 25 Then
                    IndexVerbindlichkeiten = Gliederung_Anzahl_Vermoegen + 3
                Else
                    IndexVerbindlichkeiten = DV(i).Item(Gliederung_DBTabVermVerbSpalteBez)
                End If
                DT_GL.Rows(IndexVerbindlichkeiten).Item("BetragIst") = DT_GL.Rows(IndexVerbindlichkeiten).Item("BetragIst") + AusDB(DV(i).Item("wae_WertAktuell"), 4)
            Next
        Else
            'Betrag je Gliederung (Zeile) zusammenzählen
            For i As Integer = 0 To DV.Count - 1
                ' The grouping code is the row index, so a code above the label count has no
                ' matching DT_GL row.
                DT_GL.Rows(AusDB(DV(i).Item(Gliederung_DBTabVermVerbSpalteBez), 1)).Item("BetragIst") = DT_GL.Rows(AusDB(DV(i).Item(Gliederung_DBTabVermVerbSpalteBez), 1)).Item("BetragIst") + AusDB(DV(i).Item("wae_WertAktuell"), 4)
            Next

        End If

        ' BetragIst values are added with their stored signs to form the base for the shares.
        bilanzsumme = 0
        For Each DT_GL_dr As DataRow In DT_GL.Rows
            bilanzsumme = bilanzsumme + DT_GL_dr.Item("BetragIst")
        Next
        If bilanzsumme <> 0 Then
            'Prozent-ist pro Zeile berechnen
            For Each DT_GL_dr As DataRow In DT_GL.Rows
                ' ProzentIst is a fraction, not a percentage. For example, 2500 out of a total of
                ' 10000 gives 0.25.
                DT_GL_dr.Item("ProzentIst") = DT_GL_dr.Item("BetragIst") / bilanzsumme
            Next
        Else
            ' A zero total would make the division yield NaN or Infinity, so the shares stay 0
            ' instead.
            For Each DT_GL_dr As DataRow In DT_GL.Rows
                DT_GL_dr.Item("ProzentIst") = 0
                DT_GL_dr.Item("BetragSoll") = 0
                DT_GL_dr.Item("ProzentAbweichung") = 0
                DT_GL_dr.Item("BetragAbweichung") = 0
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sorts DV by byt_bKategorie and lon_Art, then emits one row per run of consecutive records
    ''' with the same txt_Kategorie, carrying the summed amount and the jn__VermFord flag of the
    ''' run's last record.
    ''' </summary>
    Public Sub Get_KategorienInDT()
        Dim DR As DataRow
        Dim strKat As String = ""
        Dim blnVerm As Boolean = False
        Dim dblWert As Double = 0

        DT_Kategorien = New DataTable("VermVerbKat")
        DT_Kategorien.Columns.Add("VermVerb", GetType(String))
        DT_Kategorien.Columns.Add("Kategorie", GetType(String))
        DT_Kategorien.Columns.Add("Betrag", GetType(Double))

        If Aufsteigend Then
            ' Replaces the sort set in DT_To_DS_Filtern, which also changes the DV order seen by
            ' later readers.
            DV.Sort = "byt_bKategorie, lon_Art"
        Else
            DV.Sort = "byt_bKategorie desc, lon_Art "
        End If

        For z1 As Integer = 0 To DV.Count - 1
            If DV.Item(z1)("txt_Kategorie").ToString <> strKat Then
                ' A run with empty txt_Kategorie is not emitted, and its amount is discarded when
                ' the next category starts.
                If Not strKat = "" Then
                    DR = DT_Kategorien.NewRow
                    DR.Item("VermVerb") = IIf(blnVerm, "Vermögen", "Verbindlichkeiten")
                    DR.Item("Kategorie") = strKat
                    DR.Item("Betrag") = dblWert
                    DT_Kategorien.Rows.Add(DR)
                End If
                dblWert = 0
            End If
            strKat = DV.Item(z1)("txt_Kategorie").ToString
            dblWert = dblWert + CDec(DV.Item(z1)("wae_WertAktuell"))
            blnVerm = DV.Item(z1)("jn__VermFord")
        Next
        ' Emits the last run, which the loop itself does not flush.
        If Not strKat = "" Then
            DR = DT_Kategorien.NewRow
            DR.Item("VermVerb") = IIf(blnVerm, "Vermögen", "Verbindlichkeiten")
            DR.Item("Kategorie") = strKat
            DR.Item("Betrag") = dblWert
            DT_Kategorien.Rows.Add(DR)
        End If

    End Sub

    ''' <summary>
    ''' Creates one chart row per visible DV record, with txt_Bezeichnung placed in the Kategorie
    ''' column, in the same sort as Get_KategorienInDT.
    ''' </summary>
    Private Sub Get_VVEinzelnInDTFuerDiagramm()
        Dim DR As DataRow

        DT_VermVerbEinzeln = New DataTable("VermVerbEinzeln")
        DT_VermVerbEinzeln.Columns.Add("VermVerb", GetType(String))
        DT_VermVerbEinzeln.Columns.Add("Kategorie", GetType(String))
        DT_VermVerbEinzeln.Columns.Add("Betrag", GetType(Double))

        If Aufsteigend Then
            DV.Sort = "byt_bKategorie, lon_Art"
        Else
            DV.Sort = "byt_bKategorie desc, lon_Art "
        End If

        For z1 As Integer = 0 To DV.Count - 1

            DR = DT_VermVerbEinzeln.NewRow
            DR.Item("VermVerb") = IIf(DV.Item(z1)("jn__VermFord"), "Vermögen", "Verbindlichkeiten")
            DR.Item("Kategorie") = DV.Item(z1)("txt_Bezeichnung").ToString
            DR.Item("Betrag") = CDec(DV.Item(z1)("wae_WertAktuell"))

            DT_VermVerbEinzeln.Rows.Add(DR)
        Next
    End Sub

    ''' <summary>
    ''' For records with byt_bKategorie 6 or 7, rewrites wae_Wertaktuell from wae_Wert1 and
    ''' wae_Wert2 by the selected owner. The new values stay in DT until the next reload.
    ''' </summary>
    Private Sub BeiImmoUndGegenstWerteSetzenAnhandPerson(ByVal bInhaber As Byte, ByRef dv As DataView)

        ' ----- zuerst einmal: wenn wertanteil angegeben -> diesen reincopieren ! (das wird dann ggf. weiter unten überschrieben, das hat aber nichts mit dem Wertanteil zu tun, ist nur eine Vorbereitung für die nachfolgende Logik)-------
        For i As Integer = 0 To dv.Count - 1
            If dv(i).Item("byt_bKategorie") = 6 OrElse dv(i).Item("byt_bKategorie") = 7 Then

                ' Owner 0 takes Wert1 plus Wert2. For example, 100000 and 50000 give 150000.
                If bInhaber = 0 Then
                    If Not dv(i).Item("wae_Wert1") Is DBNull.Value Then
                        dv(i).Item("wae_Wertaktuell") = dv(i).Item("wae_Wert1")
                    End If
                    If Not dv(i).Item("wae_Wert2") Is DBNull.Value Then
                        ' Adds onto the current value, so a DBNull Wert1 leaves the previous
                        ' amount plus Wert2.
                        dv(i).Item("wae_Wertaktuell") += dv(i).Item("wae_Wert2")
                    End If
                ElseIf bInhaber = 2 Then
                    If dv(i).Item("Inhaber") = 3 Then
                        If Not dv(i).Item("wae_Wert2") Is DBNull.Value Then
                            dv(i).Item("wae_Wertaktuell") = dv(i).Item("wae_Wert2")
                        End If
                    Else
                        If Not dv(i).Item("wae_Wert1") Is DBNull.Value Then
                            dv(i).Item("wae_Wertaktuell") = dv(i).Item("wae_Wert1")
                        End If
                    End If


                ElseIf bInhaber = 3 Then
                    If dv(i).Item("Inhaber") = 3 Then
                        If Not dv(i).Item("wae_Wert1") Is DBNull.Value Then
                            dv(i).Item("wae_Wertaktuell") = dv(i).Item("wae_Wert1")
                        End If
                        If Not dv(i).Item("wae_Wert2") Is DBNull.Value Then
                            dv(i).Item("wae_Wertaktuell") += dv(i).Item("wae_Wert2")
                        End If
                    Else
                        If Not dv(i).Item("wae_Wert1") Is DBNull.Value Then
                            dv(i).Item("wae_Wertaktuell") = dv(i).Item("wae_Wert1")
                        End If
                    End If
                Else
                    ' Owner 1 and other values take Wert1 only, for example 100000. A DBNull part
                    ' leaves the value as it was.
                    If Not dv(i).Item("wae_Wert1") Is DBNull.Value Then
                        dv(i).Item("wae_Wertaktuell") = dv(i).Item("wae_Wert1")
                    End If
                End If

            End If
        Next


    End Sub

    ''' <summary>
    ''' For each contract of M_Prog.IDKunde with lon_VArt 702010001, sums wae_WertAktuell of
    ''' non-deleted records whose ID__IDDepot is that contract's ID. The sum is written to the
    ''' VermVerb record linked to the contract.
    ''' </summary>
    Private Sub DepotWerteErmittelnUndSetzen()
        'Depot-Werte ermitteln
        Dim vermVerbSQL As String = ""
        Dim nAnz As Integer
        Dim objTemp As Object
        Dim dWert As Decimal = 0
        vermVerbSQL = " SELECT Vertrag.ID AS IDVtrg, VermVerb.ID AS IDVV "
        vermVerbSQL = vermVerbSQL & " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) "
        vermVerbSQL = vermVerbSQL & " WHERE Vertrag.lon_VArt = 702010001"
        vermVerbSQL = vermVerbSQL & " AND Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}"
        Dim c As New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
        c.DT_aus_DB_fuellen(vermVerbSQL)

        Try
            For Each dr As DataRow In c.Get_DT.Rows
                vermVerbSQL = "Select Sum(wae_WertAktuell)  FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
                             " WHERE VermVerb.ID__IDDepot={Guid {" & dr.Item("IDVtrg").ToString & "}} " & _
                             "AND Vertrag.jn__geloescht=false"
                objTemp = DB_Scalar(vermVerbSQL, oDB.Conn)
                ' A Sum over no rows returns DBNull, which is not numeric, so the amount becomes
                ' 0.
                If IsNumeric(objTemp) Then
                    dWert = CDec(objTemp)
                Else
                    dWert = 0
                End If

                ' Replacing "," with "." keeps the SQL number literal valid when the current
                ' culture uses a decimal comma.
                nAnz = db_ExecuteNonQuery("UPDATE VermVerb SET wae_WertAktuell=" & dWert.ToString.Replace(",", ".") & " WHERE ID = {Guid {" & dr.Item("IDVV").ToString & "}}", oDB.Conn)
            Next
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        'Objekt entsorgen
        c.Get_DT.Dispose()
        c = Nothing
    End Sub


    ''' <summary>
    ''' Sets wae_WertAktuell to 0 in the database for every lon_Art 702010001 record of
    ''' M_Prog.IDKunde. These values stay 0 until the depot values are recomputed.
    ''' </summary>
    Private Sub DepotWerteLoeschen()
        Dim vermVerbSQL As String = ""
        vermVerbSQL = "UPDATE VermVerb SET wae_WertAktuell=0 "
        vermVerbSQL = vermVerbSQL & " WHERE lon_Art = 702010001 "
        vermVerbSQL = vermVerbSQL & " AND VermVerb.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}"
        db_ExecuteNonQuery(vermVerbSQL, oDB.Conn)
    End Sub

End Class
