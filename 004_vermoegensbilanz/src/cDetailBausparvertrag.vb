''' <summary>
''' Holds one row of the DetailBausparvertrag table, a set of numeric, currency and yes/no values
''' keyed only by ID, and loads or saves it over the shared connection oDB.Conn. DatenLesenAusDB
''' fills the fields from a single-row SELECT and maps NULL columns to the markers the fields start
''' with: Double.MinValue, Long.MinValue or False. DatenSpeichernInDB chooses an INSERT, UPDATE or
''' DELETE from eAenderArt and either joins a caller's transaction or manages the connection itself.
''' A Neu save always generates the ID, so an ID set beforehand is discarded.
''' </summary>
Public Class cDetailBausparvertrag

    ''' <summary>
    ''' Starts as Guid.Empty, which makes a load a no-op and an update or delete throw.
    ''' </summary>
    Private _ID As Guid
    Private _Mindesguthaben As Double = Double.MinValue
    ''' <summary>
    ''' Long.MinValue marks an absent count, and NULL lon_ columns read back as it.
    ''' </summary>
    Private _Mindestsparzeit As Long = Long.MinValue
    Private _PDarlehen As Double = Double.MinValue
    Private _DarlRate As Double = Double.MinValue
    Private _Abschlussgebuehr As Double = Double.MinValue
    Private _PGuthabenzins As Double = Double.MinValue
    Private _Bewertungszahl As Long = Long.MinValue
    ''' <summary>
    ''' There is no separate absent marker here: a NULL column and a stored false both load as
    ''' False.
    ''' </summary>
    Private _zugeteilt As Boolean = False
    Private _Regelsparrate As Double = Double.MinValue


    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property
    Public Property Mindesguthaben() As Double
        Get
            Return _Mindesguthaben
        End Get
        Set(ByVal Value As Double)
            _Mindesguthaben = Value
        End Set
    End Property
    Public Property Mindestsparzeit() As Long
        Get
            Return _Mindestsparzeit
        End Get
        Set(ByVal Value As Long)
            _Mindestsparzeit = Value
        End Set
    End Property
    Public Property PDarlehen() As Double
        Get
            Return _PDarlehen
        End Get
        Set(ByVal Value As Double)
            _PDarlehen = Value
        End Set
    End Property
    Public Property DarlRate() As Double
        Get
            Return _DarlRate
        End Get
        Set(ByVal Value As Double)
            _DarlRate = Value
        End Set
    End Property
    Public Property Abschlussgebuehr() As Double
        Get
            Return _Abschlussgebuehr
        End Get
        Set(ByVal Value As Double)
            _Abschlussgebuehr = Value
        End Set
    End Property
    Public Property PGuthabenzins() As Double
        Get
            Return _PGuthabenzins
        End Get
        Set(ByVal Value As Double)
            _PGuthabenzins = Value
        End Set
    End Property
    Public Property Bewertungszahl() As Long
        Get
            Return _Bewertungszahl
        End Get
        Set(ByVal Value As Long)
            _Bewertungszahl = Value
        End Set
    End Property
    Public Property zugeteilt() As Boolean
        Get
            Return _zugeteilt
        End Get
        Set(ByVal Value As Boolean)
            _zugeteilt = Value
        End Set
    End Property
    Public Property Regelsparrate() As Double
        Get
            Return _Regelsparrate
        End Get
        Set(ByVal Value As Double)
            _Regelsparrate = Value
        End Set
    End Property
    ''' <summary>
    ''' Reloads using the ID already on the object.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the ID first, so it remains even when no row matches and the other fields stay
    ''' unchanged.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' An unset ID means nothing is queried and the connection is never opened.
        If _ID = Guid.Empty Then Exit Sub
        Dim sSQL As String = "SELECT * FROM DetailBausparvertrag WHERE ID = @ID"
        Dim Cmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim P As OleDb.OleDbParameter
        P = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim Reader As OleDb.OleDbDataReader = Nothing
        P.Direction = ParameterDirection.Input
        P.Value = _ID
        Cmd.Parameters.Add(P)

        Try
            oDB.Conn.Open()
            Reader = Cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' If no row is found, all fields keep whatever they held before the call.
            If Reader.HasRows Then
                Reader.Read()
                ' Each column falls back to its field's initial marker when NULL. Values are
                ' converted implicitly to the field types, so a type mismatch throws into the
                ' Catch below.
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_Mindesguthaben")) Then
                    _Mindesguthaben = Reader.Item("dbl_Mindesguthaben")
                Else
                    _Mindesguthaben = Double.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("lon_Mindestsparzeit")) Then
                    _Mindestsparzeit = Reader.Item("lon_Mindestsparzeit")
                Else
                    _Mindestsparzeit = Long.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_PDarlehen")) Then
                    _PDarlehen = Reader.Item("dbl_PDarlehen")
                Else
                    _PDarlehen = Double.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_DarlRate")) Then
                    _DarlRate = Reader.Item("wae_DarlRate")
                Else
                    _DarlRate = Double.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_Abschlussgebuehr")) Then
                    _Abschlussgebuehr = Reader.Item("dbl_Abschlussgebuehr")
                Else
                    _Abschlussgebuehr = Double.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_PGuthabenzins")) Then
                    _PGuthabenzins = Reader.Item("dbl_PGuthabenzins")
                Else
                    _PGuthabenzins = Double.MinValue
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("lon_Bewertungszahl")) Then
                    _Bewertungszahl = Reader.Item("lon_Bewertungszahl")
                Else
                    _Bewertungszahl = Long.MinValue
                End If
                ' A yes/no column is read straight into the Boolean field.
                If Not Reader.IsDBNull(Reader.GetOrdinal("jn__zugeteilt")) Then
                    _zugeteilt = Reader.Item("jn__zugeteilt")
                Else
                    _zugeteilt = False
                End If
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_Regelsparrate")) Then
                    _Regelsparrate = Reader.Item("wae_Regelsparrate")
                Else
                    _Regelsparrate = Double.MinValue
                End If
            End If
        Catch ex As Exception
            ' Errors are reported and swallowed, so the caller continues with whatever fields were
            ' already assigned.
            Class_Fehler.Fehler(ex, "cDetailBausparvertrag > DatenLesenAusDB1")
        Finally
            ' Always closes the connection opened at the start of the Try.
            oDB.Conn.Close()
            If Reader IsNot Nothing Then Reader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Use this overload inside a transaction: oDB.Conn must already be open with TR begun on it,
    ''' and the caller finishes the transaction and closes the connection.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction, the worker opens and closes the connection itself.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Runs one INSERT, UPDATE or DELETE for this record; exceptions from execution reach the
    ''' caller.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Only a new record may arrive without an ID.
        If _ID = Guid.Empty AndAlso Aenderart <> eAenderArt.Neu Then _
            Throw New ArgumentException("_ID ist nicht initialisiert")

        '//Hier werden die SQL-Statements für Einfügen, Ändern und Entfernen definiert
        Dim sSQL As String = " "
        If Aenderart = eAenderArt.Neu Then
            sSQL = "INSERT INTO DetailBausparvertrag (ID, dbl_Mindesguthaben, lon_Mindestsparzeit, dbl_PDarlehen, " & _
                "wae_DarlRate, dbl_Abschlussgebuehr, dbl_PGuthabenzins, lon_Bewertungszahl, jn__zugeteilt, wae_Regelsparrate) " & _
                "VALUES (@ID, @Mindesguthaben, @Mindestsparzeit, @PDarlehen, @DarlRate, @Abschlussgebuehr, @PGuthabenzins, " & _
                "@Bewertungszahl, @zugeteilt, @Regelsparrate)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            ' The WHERE clause carries _ID as a GUID literal in the text, so the parameter list
            ' for update has no @ID.
            sSQL = "UPDATE DetailBausparvertrag SET " & _
            "dbl_Mindesguthaben = @Mindesguthaben, " & _
            "lon_Mindestsparzeit = @Mindestsparzeit, " & _
            "dbl_PDarlehen = @PDarlehen, " & _
            "wae_DarlRate = @DarlRate, " & _
            "dbl_Abschlussgebuehr = @Abschlussgebuehr, " & _
            "dbl_PGuthabenzins = @PGuthabenzins, " & _
            "lon_Bewertungszahl = @Bewertungszahl, " & _
            "jn__zugeteilt = @zugeteilt, " & _
            "wae_Regelsparrate = @Regelsparrate " & _
            "WHERE ID = {Guid {" & _ID.ToString & "}}"
        End If
        ' Delete needs no parameters because the ID is in the statement text.
        If Aenderart = eAenderArt.Loeschen Then _
            sSQL = "DELETE FROM DetailBausparvertrag WHERE ID = {Guid {" & _ID.ToString & "}}"
        Dim cmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        If MitTR Then _
            cmd.Transaction = TR

        'Der OleDbCommand wird mit Werten gefüllt
        If Aenderart <> eAenderArt.Loeschen Then
            ' Parameters bind by position, so the Add sequence must follow the placeholder order
            ' in both SQL texts, with @ID first and only for Neu.
            With cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' A fresh ID replaces any earlier one and stays on the object even if the
                    ' INSERT fails.
                    _ID = Guid.NewGuid()
                    .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                End If
                ' dbl_ columns are bound as Double and wae_ columns as Currency.
                .Add("@Mindesguthaben", OleDb.OleDbType.Double).Value = VorN(_Mindesguthaben)
                .Add("@Mindestsparzeit", OleDb.OleDbType.Integer).Value = VorN(_Mindestsparzeit)
                .Add("@PDarlehen", OleDb.OleDbType.Double).Value = VorN(_PDarlehen)
                .Add("@DarlRate", OleDb.OleDbType.Currency).Value = VorN(_DarlRate)
                .Add("@Abschlussgebuehr", OleDb.OleDbType.Double).Value = VorN(_Abschlussgebuehr)
                .Add("@PGuthabenzins", OleDb.OleDbType.Double).Value = VorN(_PGuthabenzins)
                .Add("@Bewertungszahl", OleDb.OleDbType.Integer).Value = VorN(_Bewertungszahl)
                ' The Boolean is bound as is, so a record never marked as zugeteilt is saved as
                ' false.
                .Add("@zugeteilt", OleDb.OleDbType.Boolean).Value = VorN(_zugeteilt)
                .Add("@Regelsparrate", OleDb.OleDbType.Currency).Value = VorN(_Regelsparrate)
            End With
        End If

        'SQL-Statement ausführen und auswerten
        If Not MitTR Then oDB.Conn.Open()
        Try
            Dim nrows As Integer
            nrows = cmd.ExecuteNonQuery()
            ' A count other than one shows only a message box and does not throw. Deleting a
            ' missing row, for instance, reports 0 while the call returns normally.
            If nrows <> 1 Then _
                MsgBox(nrows.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            ' The connection is closed only when this method opened it.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class
