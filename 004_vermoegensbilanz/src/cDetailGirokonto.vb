''' <summary>
''' Holds the detail values of one row of the DetailGirokonto table as plain properties and moves
''' them between the object and the database over the shared connection oDB.Conn. DatenLesenAusDB
''' fills the fields from the row whose ID matches _ID, turning each DBNull column into the field's
''' marker value. DatenSpeichernInDB inserts, updates or deletes that row depending on the
''' eAenderArt value. Each pair of public overloads funnels into one private worker, so the
''' overloads differ only in how the ID or the transaction is supplied. Saving with eAenderArt.Neu
''' assigns a fresh GUID to ID, which later updates and deletes then target.
''' </summary>
Public Class cDetailGirokonto


    '    '++++++++++++++++++++++++++++++++++++++++++  Variablendeklaration  ++++++++++++++++++++++++++++++++++++++++++
#Region "Variablen"

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>   Wertevariablen   <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    Private _ID As Guid
    ''' <summary>
    ''' Double.MinValue is the "no value" marker for every amount and rate field here.
    ''' DatenLesenAusDB1 writes it back whenever the matching column is DBNull, so a field holding
    ''' it counts as empty.
    ''' </summary>
    Private _Dispo As Double = Double.MinValue
    Private _Dispozinssatz As Double = Double.MinValue
    Private _Ueberziehungszinssatz As Double = Double.MinValue
    ''' <summary>
    ''' 255 is the marker for an unset choice in each Byte field, and it is likewise restored from a
    ''' DBNull column.
    ''' </summary>
    Private _SollzinsBerechnung As Byte = 255
    Private _SollzinsPausch As Double = Double.MinValue
    Private _Habenzinssatz As Double = Double.MinValue
    Private _Habenzins As Boolean = False
    Private _Habenzinsberechnung As Byte = 255
    Private _HabenzinsDSKtoStand As Double = Double.MinValue
    Private _SollzinsBerechnung2 As Byte = 255
    Private _SollzinsDSKtoStand As Double = Double.MinValue
    ''' <summary>
    ''' Guid.Empty stands for no value here and is what a DBNull id__idUmsatzImportEinstellung
    ''' column reads back as.
    ''' </summary>
    Private _idUmsatzImportEinstellung As Guid = Guid.Empty

#End Region
    '    '++++++++++++++++++++++++++++++++++++++++++    Propertys     ++++++++++++++++++++++++++++++++++++++++++

#Region "Propertys"

    ''' <summary>
    ''' Whatever GUID is held here is the row that a later read, or a save with Aendern or Loeschen,
    ''' targets. A Neu save overwrites it.
    ''' </summary>
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Public Property Dispo() As Double
        Get
            Return _Dispo
        End Get
        Set(ByVal Value As Double)
            _Dispo = Value
        End Set
    End Property

    Public Property Dispozinssatz() As Double
        Get
            Return _Dispozinssatz
        End Get
        Set(ByVal Value As Double)
            _Dispozinssatz = Value
        End Set
    End Property
    Public Property Ueberziehungszinssatz() As Double
        Get
            Return _Ueberziehungszinssatz
        End Get
        Set(ByVal Value As Double)
            _Ueberziehungszinssatz = Value
        End Set
    End Property

    Public Property SollzinsBerechnung() As Byte
        Get
            Return _SollzinsBerechnung
        End Get
        Set(ByVal Value As Byte)
            _SollzinsBerechnung = Value
        End Set
    End Property
    Public Property SollzinsBerechnung2() As Byte
        Get
            Return _SollzinsBerechnung2
        End Get
        Set(ByVal Value As Byte)
            _SollzinsBerechnung2 = Value
        End Set
    End Property

    Public Property SollzinsPausch() As Double
        Get
            Return _SollzinsPausch
        End Get
        Set(ByVal Value As Double)
            _SollzinsPausch = Value
        End Set
    End Property
    Public Property Habenzinssatz() As Double
        Get
            Return _Habenzinssatz
        End Get
        Set(ByVal Value As Double)
            _Habenzinssatz = Value
        End Set
    End Property
    Public Property Habenzins() As Boolean
        Get
            Return _Habenzins
        End Get
        Set(ByVal Value As Boolean)
            _Habenzins = Value
        End Set
    End Property
    Public Property Habenzinsberechnung() As Byte
        Get
            Return _Habenzinsberechnung
        End Get
        Set(ByVal Value As Byte)
            _Habenzinsberechnung = Value
        End Set
    End Property
    Public Property HabenzinsDSKtoStand() As Double
        Get
            Return _HabenzinsDSKtoStand
        End Get
        Set(ByVal Value As Double)
            _HabenzinsDSKtoStand = Value
        End Set
    End Property
    Public Property SollzinsDSKtoStand() As Double
        Get
            Return _SollzinsDSKtoStand
        End Get
        Set(ByVal Value As Double)
            _SollzinsDSKtoStand = Value
        End Set
    End Property

    Public Property idUmsatzImportEinstellung() As Guid
        Get
            Return _idUmsatzImportEinstellung
        End Get
        Set(ByVal Value As Guid)
            _idUmsatzImportEinstellung = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reloads using the ID already held. On a fresh object that ID is Guid.Empty, so nothing
    ''' happens.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the given ID before reading, so a later save with Aendern or Loeschen targets the
    ''' same row even if no row was found.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    Private Sub DatenLesenAusDB1()
        ' With an empty ID every field keeps its current value and no database access happens.
        If _ID = Guid.Empty Then Exit Sub
        ' The ID is bound as a typed Guid parameter rather than being written into the SQL text.
        Dim Com As New OleDb.OleDbCommand("SELECT * FROM DetailGirokonto WHERE ID = @ID", oDB.Conn)
        Dim CParam1 As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim Reader As OleDb.OleDbDataReader = Nothing

        CParam1.Direction = ParameterDirection.Input
        CParam1.Value = _ID
        Com.Parameters.Add(CParam1)

        Try
            ' The shared connection is opened here and closed in Finally. It must therefore be
            ' closed on entry, because OleDbConnection.Open throws on an already open connection
            ' and that error would end up in Fehler.
            oDB.Conn.Open()
            Reader = Com.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, the fields keep whatever values they had before the call
            ' instead of being reset to their markers.
            If Reader.HasRows Then
                Reader.Read()
                ' Each column is tested for DBNull by ordinal. A null stores the field's marker;
                ' otherwise the cell value is assigned to the field. A missing column name makes
                ' GetOrdinal throw, which lands in the Catch.
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_Dispo")) Then _Dispo = Reader.Item("wae_Dispo") Else _Dispo = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_Dispozinssatz")) Then _Dispozinssatz = Reader.Item("dbl_Dispozinssatz") Else _Dispozinssatz = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_Ueberziehungszinssatz")) Then _Ueberziehungszinssatz = Reader.Item("dbl_Ueberziehungszinssatz") Else _Ueberziehungszinssatz = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_SollzinsBerechnung")) Then _SollzinsBerechnung = Reader.Item("byt_SollzinsBerechnung") Else _SollzinsBerechnung = 255
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_SollzinsBerechnung2")) Then _SollzinsBerechnung2 = Reader.Item("byt_SollzinsBerechnung2") Else _SollzinsBerechnung2 = 255
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_SollzinsPausch")) Then _SollzinsPausch = Reader.Item("wae_SollzinsPausch") Else _SollzinsPausch = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_Habenzinssatz")) Then _Habenzinssatz = Reader.Item("dbl_Habenzinssatz") Else _Habenzinssatz = Double.MinValue
                ' A null Yes/No column reads as False, so after loading an unset Habenzins and a
                ' false one look the same.
                If Not Reader.IsDBNull(Reader.GetOrdinal("jn__Habenzins")) Then _Habenzins = Reader.Item("jn__Habenzins") Else _Habenzins = False
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_HabenzinsBerechnung")) Then _Habenzinsberechnung = Reader.Item("byt_HabenzinsBerechnung") Else _Habenzinsberechnung = 255
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_HabenzinsDSKtoStand")) Then _HabenzinsDSKtoStand = Reader.Item("wae_HabenzinsDSKtoStand") Else _HabenzinsDSKtoStand = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_SollzinsDSKtoStand")) Then _SollzinsDSKtoStand = Reader.Item("wae_SollzinsDSKtoStand") Else _SollzinsDSKtoStand = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("id__idUmsatzImportEinstellung")) Then _idUmsatzImportEinstellung = Reader.Item("id__idUmsatzImportEinstellung") Else _idUmsatzImportEinstellung = Guid.Empty
            End If
        Catch ex As Exception
            ' Any failure while opening or reading goes to Fehler with this location text and is
            ' not rethrown. The caller sees no exception, and the fields may be only partly
            ' updated.
            Fehler(ex, "cDetailGirokonto > DatenLesenAusDB")
        Finally
            oDB.Conn.Close()
            If Reader IsNot Nothing Then Reader.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Runs the statement inside the caller's transaction. The caller must have opened oDB.Conn and
    ''' begun TR on it, because this path neither opens nor closes the connection.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(AenderArt, TR, True)
    End Sub
    ''' <summary>
    ''' Runs the statement on its own, opening and closing oDB.Conn around it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
        _DatenSpeichernInDB1(AenderArt, Nothing, False)
    End Sub

    Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Aendern and Loeschen need an ID. Comparing a Guid with Nothing tests for Guid.Empty, so
        ' a fresh object can only be inserted.
        If AenderArt <> eAenderArt.Neu AndAlso _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim strSQL As String = " "
        If AenderArt = eAenderArt.Neu Then strSQL = "INSERT INTO DetailGirokonto (ID, wae_Dispo, dbl_Dispozinssatz, dbl_Ueberziehungszinssatz, byt_SollzinsBerechnung,byt_SollzinsBerechnung2, wae_SollzinsPausch, dbl_Habenzinssatz, jn__Habenzins, byt_Habenzinsberechnung, wae_HabenzinsDSKtoStand, wae_SollzinsDSKtoStand, id__idUmsatzImportEinstellung) VALUES (@ID, @Dispo, @Dispozinssatz, @Ueberziehungszinssatz, @SollzinsBerechnung,@SollzinsBerechnung2, @SollzinsPausch, @Habenzinssatz, @Habenzins, @Habenzinsberechnung, @HabenzinsDSKtoStand, @SollzinsDSKtoStand, @idUmsatzImportEinstellung)"
        ' The ID goes into the WHERE clause as a GUID literal inside the SQL text, which is why
        ' the UPDATE has no @ID placeholder.
        If AenderArt = eAenderArt.Aendern Then strSQL = "UPDATE DetailGirokonto SET wae_Dispo = @Dispo, dbl_Dispozinssatz = @Dispozinssatz, dbl_Ueberziehungszinssatz = @Ueberziehungszinssatz, byt_SollzinsBerechnung = @SollzinsBerechnung,byt_SollzinsBerechnung2 = @SollzinsBerechnung2, wae_SollzinsPausch = @SollzinsPausch, dbl_Habenzinssatz = @Habenzinssatz, jn__Habenzins = @Habenzins, byt_Habenzinsberechnung = @Habenzinsberechnung, wae_HabenzinsDSKtoStand = @HabenzinsDSKtoStand, wae_SollzinsDSKtoStand = @SollzinsDSKtoStand, id__idUmsatzImportEinstellung=@idUmsatzImportEinstellung  WHERE ID = {Guid {" & ID.ToString & "}}"
        ' A delete needs no values, so the parameter block below is skipped for it.
        If AenderArt = eAenderArt.Loeschen Then strSQL = "DELETE FROM DetailGirokonto WHERE ID = {Guid {" & ID.ToString & "}}"

        Dim DBCom As New OleDb.OleDbCommand(strSQL, oDB.Conn)
        If MitTR Then DBCom.Transaction = TR

        ' OleDb binds parameters by position, not by name. The order of these Add calls must
        ' therefore match the order of the placeholders in the INSERT and UPDATE texts. @ID is
        ' added only for Neu, because only the INSERT uses it, in first place.
        If AenderArt <> eAenderArt.Loeschen Then
            With DBCom.Parameters

                If AenderArt = eAenderArt.Neu Then
                    ' A new GUID replaces any ID already set, and the object keeps it after the
                    ' insert so later updates and deletes hit the new row.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If
                ' Each field passes through VorN before binding. Amounts go as Currency, rates as
                ' Double, choices as UnsignedTinyInt and the flag as Boolean.
                .Add("@Dispo", OleDb.OleDbType.Currency).Value = VorN(_Dispo)
                .Add("@Dispozinssatz", OleDb.OleDbType.Double).Value = VorN(_Dispozinssatz)
                .Add("@Ueberziehungszinssatz", OleDb.OleDbType.Double).Value = VorN(_Ueberziehungszinssatz)
                .Add("@SollzinsBerechnung", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_SollzinsBerechnung)
                .Add("@SollzinsBerechnung2", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_SollzinsBerechnung2)
                .Add("@SollzinsPausch", OleDb.OleDbType.Currency).Value = VorN(_SollzinsPausch)
                .Add("@Habenzinssatz", OleDb.OleDbType.Double).Value = VorN(_Habenzinssatz)
                .Add("@Habenzins", OleDb.OleDbType.Boolean).Value = VorN(_Habenzins)
                .Add("@HabenzinsBerechnung", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Habenzinsberechnung)
                .Add("@HabenzinsDSKtoStand", OleDb.OleDbType.Double).Value = VorN(_HabenzinsDSKtoStand)
                .Add("@SollzinsDSKtoStand", OleDb.OleDbType.Double).Value = VorN(_SollzinsDSKtoStand)
                .Add("@idUmsatzImportEinstellung", OleDb.OleDbType.Guid).Value = VorN(_idUmsatzImportEinstellung)
            End With
        End If

        ' In transaction mode the connection is expected to be open already.
        If Not MitTR Then oDB.Conn.Open()
        Try
            Dim CntRows As Integer = DBCom.ExecuteNonQuery

            ' A count other than one, such as 0 when no row has the ID, only shows a message box.
            ' Nothing is thrown, so the caller cannot detect it.
            If CntRows <> 1 Then
                MsgBox(CntRows.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            ' The connection is closed even when ExecuteNonQuery throws. Because there is no
            ' Catch, that exception still reaches the caller.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class
