''' <summary>
''' Holds one row of the DetailDarlehen table in private fields exposed through plain get/set
''' properties, and moves that row to and from the database over the OLE DB connection oDB.Conn.
''' DatenLesenAusDB can set the ID first, then fills each field from the matching row. Where a
''' column is DBNull it writes the same marker the field starts with: Byte.MaxValue, Double.MinValue
''' or Date.MinValue. DatenSpeichernInDB inserts, updates or deletes the row by ID according to
''' eAenderArt. It runs either inside a transaction the caller supplies or on a connection it opens
''' and closes itself.
''' </summary>
Public Class cDetailDarlehen
#Region "private Variablen"
    ''' <summary>
    ''' Key of the row. Guid.Empty means it was never loaded or generated: DatenLesenAusDB then does
    ''' nothing, and update or delete throws. An insert replaces it with a fresh Guid.
    ''' </summary>
    Private _ID As Guid
    ''' <summary>
    ''' Fields start at a type-specific marker instead of zero. Reading writes the same marker back
    ''' when a column is DBNull, so a fresh object and a loaded row with empty columns hold
    ''' identical values.
    ''' </summary>
    Private _Darlehensart As Byte = Byte.MaxValue
    Private _Darlehensbetrag As Double = Double.MinValue
    Private _Disagio As Double = Double.MinValue
    Private _gebuehr1 As Double = Double.MinValue
    Private _gebuehr2 As Double = Double.MinValue
    Private _StartZinssatz As Double = Double.MinValue
    Private _StartAnnuitaet As Double = Double.MinValue
    Private _StartIntervall As Byte = Byte.MaxValue
    Private _StartZinsfestBis As Date = Date.MinValue
    Private _Ausbezahlt As Double = Double.MinValue
    Private _Zinssatz As Double = Double.MinValue
    Private _ZinsFestBis As Date = Date.MinValue
    Private _vorDarlEnde As Date = Date.MinValue
    Private _Zinsberechnungsart As Byte = Byte.MaxValue
    Private _StartEffektivZins As Double = Double.MinValue
#End Region


#Region "Eigenschaften"
    Public Property ID() As Guid
        Get
            ID = Me._ID
        End Get
        Set(ByVal value As Guid)
            Me._ID = value
        End Set
    End Property
    Public Property Darlehensart() As Byte
        Get
            Darlehensart = Me._Darlehensart
        End Get
        Set(ByVal value As Byte)
            Me._Darlehensart = value
        End Set
    End Property
    Public Property Darlehensbetrag() As Double
        Get
            Darlehensbetrag = Me._Darlehensbetrag
        End Get
        Set(ByVal value As Double)
            Me._Darlehensbetrag = value
        End Set
    End Property
    Public Property Disagio() As Double
        Get
            Disagio = Me._Disagio
        End Get
        Set(ByVal value As Double)
            Me._Disagio = value
        End Set
    End Property
    Public Property gebuehr1() As Double
        Get
            gebuehr1 = Me._gebuehr1
        End Get
        Set(ByVal value As Double)
            Me._gebuehr1 = value
        End Set
    End Property
    Public Property gebuehr2() As Double
        Get
            gebuehr2 = Me._gebuehr2
        End Get
        Set(ByVal value As Double)
            Me._gebuehr2 = value
        End Set
    End Property
    Public Property StartZinssatz() As Double
        Get
            StartZinssatz = Me._StartZinssatz
        End Get
        Set(ByVal value As Double)
            Me._StartZinssatz = value
        End Set
    End Property
    Public Property StartAnnuitaet() As Double
        Get
            StartAnnuitaet = Me._StartAnnuitaet
        End Get
        Set(ByVal value As Double)
            Me._StartAnnuitaet = value
        End Set
    End Property
    Public Property StartIntervall() As Byte
        Get
            StartIntervall = Me._StartIntervall
        End Get
        Set(ByVal value As Byte)
            Me._StartIntervall = value
        End Set
    End Property
    Public Property StartZinsfestBis() As Date
        Get
            StartZinsfestBis = Me._StartZinsfestBis
        End Get
        Set(ByVal value As Date)
            Me._StartZinsfestBis = value
        End Set
    End Property
    Public Property Ausbezahlt() As Double
        Get
            Ausbezahlt = Me._Ausbezahlt
        End Get
        Set(ByVal value As Double)
            Me._Ausbezahlt = value
        End Set
    End Property
    Public Property Zinssatz() As Double
        Get
            Zinssatz = Me._Zinssatz
        End Get
        Set(ByVal value As Double)
            Me._Zinssatz = value
        End Set
    End Property
    Public Property ZinsFestBis() As Date
        Get
            ZinsFestBis = Me._ZinsFestBis
        End Get
        Set(ByVal value As Date)
            Me._ZinsFestBis = value
        End Set
    End Property
    Public Property vorDarlEnde() As Date
        Get
            vorDarlEnde = Me._vorDarlEnde
        End Get
        Set(ByVal value As Date)
            Me._vorDarlEnde = value
        End Set
    End Property
    Public Property Zinsberechnungsart() As Byte
        Get
            Zinsberechnungsart = Me._Zinsberechnungsart
        End Get
        Set(ByVal value As Byte)
            Me._Zinsberechnungsart = value
        End Set
    End Property
    Public Property StartEffektivZins() As Double
        Get
            StartEffektivZins = Me._StartEffektivZins
        End Get
        Set(ByVal value As Double)
            Me._StartEffektivZins = value
        End Set
    End Property
#End Region

#Region "Private: Daten lesen"
    ''' <summary>
    ''' Reloads the row for the ID already held. While the ID is still Guid.Empty, nothing is read.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        Call DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the ID before loading, so the object keeps this key even when no row matches or the
    ''' read fails.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        Me._ID = ID
        Call DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Any exception while opening, executing or reading goes to Class_Fehler.Fehler and is not
    ''' rethrown, so callers see no exception from a failed read.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        If _ID = Guid.Empty Then Exit Sub

        Dim SQLtext As String = "SELECT * FROM DetailDarlehen WHERE ID = @ID"
        Dim cmd As New OleDb.OleDbCommand(SQLtext, oDB.Conn)
        Dim dup As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim rdr As OleDb.OleDbDataReader = Nothing
        ' Records whether Open succeeded, so the Finally block only closes a connection this
        ' method actually opened.
        Dim Geoeffnet As Boolean = False

        dup.Direction = ParameterDirection.Input
        dup.Value = Me._ID
        cmd.Parameters.Add(dup)

        Try
            oDB.Conn.Open()
            Geoeffnet = True
            ' SingleRow asks for at most one row, and only the first row is read below.
            rdr = cmd.ExecuteReader(CommandBehavior.SingleRow)

            ' With no matching row, each field keeps whatever value it had before, including
            ' values from an earlier load.
            If rdr.HasRows Then
                rdr.Read()
                ' Columns are looked up by name. A missing column makes GetOrdinal throw and lands
                ' in the Catch, while the fields assigned before it keep their new values.
                If Not rdr.IsDBNull(rdr.GetOrdinal("byt_Darlehensart")) Then
                    Me._Darlehensart = rdr("byt_Darlehensart")
                Else
                    Me._Darlehensart = Byte.MaxValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("wae_Darlehensbetrag")) Then
                    Me._Darlehensbetrag = rdr("wae_Darlehensbetrag")
                Else
                    Me._Darlehensbetrag = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("wae_Disagio")) Then
                    Me._Disagio = rdr("wae_Disagio")
                Else
                    Me._Disagio = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("wae_gebuehr1")) Then
                    Me._gebuehr1 = rdr("wae_gebuehr1")
                Else
                    Me._gebuehr1 = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("wae_gebuehr2")) Then
                    Me._gebuehr2 = rdr("wae_gebuehr2")
                Else
                    Me._gebuehr2 = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dbl_StartZinssatz")) Then
                    Me._StartZinssatz = rdr("dbl_StartZinssatz")
                Else
                    Me._StartZinssatz = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("wae_StartAnnuitaet")) Then
                    Me._StartAnnuitaet = rdr("wae_StartAnnuitaet")
                Else
                    Me._StartAnnuitaet = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("byt_StartIntervall")) Then
                    Me._StartIntervall = rdr("byt_StartIntervall")
                Else
                    Me._StartIntervall = Byte.MaxValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dat_StartZinsfestBis")) Then
                    Me._StartZinsfestBis = rdr("dat_StartZinsfestBis")
                Else
                    Me._StartZinsfestBis = Date.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("wae_Ausbezahlt")) Then
                    Me._Ausbezahlt = rdr("wae_Ausbezahlt")
                Else
                    Me._Ausbezahlt = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dbl_Zinssatz")) Then
                    Me._Zinssatz = rdr("dbl_Zinssatz")
                Else
                    Me._Zinssatz = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dat_ZinsFestBis")) Then
                    Me._ZinsFestBis = rdr("dat_ZinsFestBis")
                Else
                    Me._ZinsFestBis = Date.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dat_vorDarlEnde")) Then
                    Me._vorDarlEnde = rdr("dat_vorDarlEnde")
                Else
                    Me._vorDarlEnde = Date.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("byt_Zinsberechnungsart")) Then
                    Me._Zinsberechnungsart = rdr("byt_Zinsberechnungsart")
                Else
                    Me._Zinsberechnungsart = Byte.MaxValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dbl_StartEffektivZins")) Then
                    Me._StartEffektivZins = rdr("dbl_StartEffektivZins")
                Else
                    Me._StartEffektivZins = Double.MinValue
                End If
            End If

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "cDetailDarlehen > DatenLesenAusDB")
        Finally
            ' Both the connection and the reader are released whether or not the read succeeded.
            ' The reader is closed only if ExecuteReader returned one.
            If Geoeffnet Then oDB.Conn.Close()
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub
#End Region

#Region "Datenbank schreiben"
    ''' <summary>
    ''' Use this overload when the caller owns an open connection and a transaction. The command is
    ''' enlisted in TR, and the connection is neither opened nor closed here.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        Call _DatenSpeichernInDB1(AenderArt, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction the method opens oDB.Conn itself and closes it after executing. The
    ''' connection must therefore be closed on entry, because Open on an already open
    ''' OleDbConnection throws.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
        Call _DatenSpeichernInDB1(AenderArt, Nothing, False)
    End Sub


    ''' <summary>
    ''' Unlike the read, failures here are not caught. The ArgumentException for a missing ID and
    ''' any database error both propagate to the caller.
    ''' </summary>
    Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        Dim AnzDS As Integer

        ' Errormeldung, wenn _ID nicht geladen oder generiert wurde
        If Not ((AenderArt = eAenderArt.Neu) OrElse (Not (_ID = Guid.Empty))) Then AnzDS = 1

        Dim cmd As OleDb.OleDbCommand
        Dim par As OleDb.OleDbParameterCollection
        Dim SQLtext As String

        ' AnzDS doubles as the flag set by the check above: it is 1 only when the action is not
        ' Neu and _ID is Guid.Empty. Example: Aendern with an empty ID gives Not(False OrElse
        ' False) = True, so this throws before any SQL is built. Neu with an empty ID passes,
        ' because a new ID is generated below.
        If AnzDS = 1 Then Throw New ArgumentException("_ID ist nicht initialisiert")
        SQLtext = " "
        ' OLE DB ignores parameter names and fills placeholders in the order parameters are added.
        ' The column list, the VALUES list and the par.Add calls below must therefore stay in the
        ' same order.
        If AenderArt = eAenderArt.Neu Then _
            SQLtext = _
                "INSERT INTO DetailDarlehen (ID, byt_Darlehensart, wae_Darlehensbetrag, wae_Disagio, wae_gebuehr1, wae_gebuehr2, dbl_StartZinssatz, wae_StartAnnuitaet, byt_StartIntervall, dat_StartZinsfestBis, wae_Ausbezahlt, dbl_Zinssatz, dat_ZinsFestBis, dat_vorDarlEnde, byt_Zinsberechnungsart, dbl_StartEffektivZins) VALUES (@ID, @Darlehensart, @Darlehensbetrag, @Disagio, @gebuehr1, @gebuehr2, @StartZinssatz, @StartAnnuitaet, @StartIntervall, @StartZinsfestBis, @Ausbezahlt, @Zinssatz, @ZinsFestBis, @vorDarlEnde, @Zinsberechnungsart, @StartEffektivZins)"

        ' The key is written into the SQL text as a {Guid {...}} literal instead of being bound.
        ' No @ID parameter is added for updates, and the remaining parameters line up one-to-one
        ' with the SET list.
        If AenderArt = eAenderArt.Aendern Then _
            SQLtext = _
                "UPDATE DetailDarlehen SET byt_Darlehensart = @Darlehensart, wae_Darlehensbetrag = @Darlehensbetrag, wae_Disagio = @Disagio, wae_gebuehr1 = @gebuehr1, wae_gebuehr2 = @gebuehr2, dbl_StartZinssatz = @StartZinssatz, wae_StartAnnuitaet = @StartAnnuitaet, byt_StartIntervall = @StartIntervall, dat_StartZinsfestBis = @StartZinsfestBis, wae_Ausbezahlt = @Ausbezahlt, dbl_Zinssatz = @Zinssatz, dat_ZinsFestBis = @ZinsFestBis, dat_vorDarlEnde = @vorDarlEnde, byt_Zinsberechnungsart = @Zinsberechnungsart, dbl_StartEffektivZins = @StartEffektivZins WHERE ID = {Guid {" & Me.ID.ToString & "}}"


        ' Delete binds no parameters, because the key literal alone selects the row.
        If AenderArt = eAenderArt.Loeschen Then _
            SQLtext = "DELETE FROM DetailDarlehen WHERE ID = {Guid {" & Me.ID.ToString & "}}"

        ' Befehl erzeugen
        cmd = New OleDb.OleDbCommand(SQLtext, oDB.Conn)

        If MitTR = True Then
            cmd.Transaction = TR
        End If

        If AenderArt <> eAenderArt.Loeschen Then
            ' Parameter/Werte erzeugen
            par = cmd.Parameters

            ' Each insert draws a new Guid and overwrites the object's ID, so saving the same
            ' object twice with Neu creates two rows, and the object ends up holding the second
            ' key. @ID is added first because ID is the first INSERT placeholder.
            If AenderArt = eAenderArt.Neu Then
                'JedeNeueID einmalig erzeugen und nur einmal hinzufügen
                Me.ID = Guid.NewGuid
                par.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
            End If
            ' Each field passes through VorN before binding. The OleDbType set here decides how
            ' the provider sends the value: Currency for the wae_ columns, Double for dbl_,
            ' UnsignedTinyInt for byt_ and Date for dat_.
            par.Add("@Darlehensart", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(Me._Darlehensart)
            par.Add("@Darlehensbetrag", OleDb.OleDbType.Currency).Value = VorN(Me._Darlehensbetrag)
            par.Add("@Disagio", OleDb.OleDbType.Currency).Value = VorN(Me._Disagio)
            par.Add("@gebuehr1", OleDb.OleDbType.Currency).Value = VorN(Me._gebuehr1)
            par.Add("@gebuehr2", OleDb.OleDbType.Currency).Value = VorN(Me._gebuehr2)
            par.Add("@StartZinssatz", OleDb.OleDbType.Double).Value = VorN(Me._StartZinssatz)
            par.Add("@StartAnnuitaet", OleDb.OleDbType.Currency).Value = VorN(Me._StartAnnuitaet)
            par.Add("@StartIntervall", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(Me._StartIntervall)
            par.Add("@StartZinsfestBis", OleDb.OleDbType.Date).Value = VorN(Me._StartZinsfestBis)
            par.Add("@Ausbezahlt", OleDb.OleDbType.Currency).Value = VorN(Me._Ausbezahlt)
            par.Add("@Zinssatz", OleDb.OleDbType.Double).Value = VorN(Me._Zinssatz)
            par.Add("@ZinsFestBis", OleDb.OleDbType.Date).Value = VorN(Me._ZinsFestBis)
            par.Add("@vorDarlEnde", OleDb.OleDbType.Date).Value = VorN(Me._vorDarlEnde)
            par.Add("@Zinsberechnungsart", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(Me._Zinsberechnungsart)
            par.Add("@StartEffektivZins", OleDb.OleDbType.Double).Value = VorN(Me._StartEffektivZins)
            par = Nothing

        End If

        ' The connection is opened here only without a transaction. With TR, the caller must
        ' already have opened it.
        If MitTR = False Then oDB.Conn.Open()

        Try
        AnzDS = cmd.ExecuteNonQuery()
        ' A count other than one is reported in a message box but not treated as an error. An
        ' update or delete whose ID matches no row shows 0, and the method returns normally.
        If AnzDS <> 1 Then _
            MsgBox(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht")

        Finally
            ' Runs even if ExecuteNonQuery throws, so a connection opened above is not left open.
            ' In transaction mode the connection stays open for the caller's commit or rollback.
            If MitTR = False Then oDB.Conn.Close()
        End Try
    End Sub
#End Region

End Class
