''' <summary>
''' Holds one row of the Cash table in memory and moves it to and from the database through
''' oDB.Conn. The read methods fill the private fields from a row found either by its own ID or by
''' ID__IDKaufVerkauf, and map NULL columns to fixed default values. The save routine writes the
''' fields back as an INSERT, UPDATE or DELETE. Both read paths open and close oDB.Conn themselves.
''' Saving either opens and closes the connection itself or runs inside a caller's transaction on a
''' connection that is already open. ID must be set before reading, updating or deleting; a Neu save
''' creates it.
''' </summary>
Public Class cCash


    Private _ID As Guid
    Private _idDepot As Guid = Guid.Empty
    Private _IDKaufVerkauf As Guid = Guid.Empty
    ''' <summary>
    ''' Date.MinValue marks a missing dat_Datum. It is both the initial value and what a NULL column
    ''' is read back as.
    ''' </summary>
    Private _Datum As Date = Date.MinValue
    Private _Text As String = ""
    ''' <summary>
    ''' Double.MinValue marks a missing amount in the same way for Soll, Haben and Stand, so any
    ''' arithmetic on these fields has to test for it first.
    ''' </summary>
    Private _Soll As Double = Double.MinValue
    Private _Haben As Double = Double.MinValue
    Private _Stand As Double = Double.MinValue
    Private _Werbungskosten As Boolean = False
    Private _loe As Boolean = False


    '' Eigenschften
    '' --------------
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal value As Guid)
            _ID = value
        End Set
    End Property

    Public Property idDepot() As Guid
        Get
            Return _idDepot
        End Get
        Set(ByVal value As Guid)
            _idDepot = value
        End Set
    End Property

    Public Property IDKaufVerkauf() As Guid
        Get
            Return _IDKaufVerkauf
        End Get
        Set(ByVal value As Guid)
            _IDKaufVerkauf = value
        End Set
    End Property

    Public Property Datum() As Date
        Get
            Return _Datum
        End Get
        Set(ByVal value As Date)
            _Datum = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
        End Set
    End Property


    Public Property Soll() As Double
        Get
            Return _Soll
        End Get
        Set(ByVal value As Double)
            _Soll = value
        End Set
    End Property

    Public Property Haben() As Double
        Get
            Return _Haben
        End Get
        Set(ByVal value As Double)
            _Haben = value
        End Set
    End Property


    Public Property Stand() As Double
        Get
            Return _Stand
        End Get
        Set(ByVal value As Double)
            _Stand = value
        End Set
    End Property


    Public Property Werbungskosten() As Boolean
        Get
            Return _Werbungskosten
        End Get
        Set(ByVal value As Boolean)
            _Werbungskosten = value
        End Set
    End Property


    Public Property loe() As Boolean
        Get
            Return _loe
        End Get
        Set(ByVal value As Boolean)
            _loe = value
        End Set
    End Property

    '##################################################
    '###
    '### DB-Methoden
    '### ***********
    '### jeweils 2 Ueberladungen:
    '##############################################
    Public Sub DatenLesenAusDB()
        ' Reads the row for whatever ID is already set. With an empty ID nothing happens.
        DatenLesenAusDB1()
    End Sub

    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' The ID is stored first because DatenLesenAusDB1 reads only the field, not a parameter.
        _ID = ID
        DatenLesenAusDB1()
    End Sub


    '###############################################
    '### Hauptroutinen
    Private Sub DatenLesenAusDB1()

        ' Without an ID there is no row to address, so the method returns and every field keeps
        ' its current value.
        If _ID = Guid.Empty Then Exit Sub

        Dim l_DBCmd As OleDb.OleDbCommand
        Dim l_DBReader As OleDb.OleDbDataReader
        Dim ld_param As OleDb.OleDbParameter
        Dim l_sql As String

        l_sql = "SELECT * FROM Cash WHERE ID = @ID"
        ' The command gets no transaction, and this read always opens and closes oDB.Conn itself,
        ' so it expects the connection to be closed when it is called.
        l_DBCmd = New OleDb.OleDbCommand(l_sql, oDB.Conn)
        ld_param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        l_DBReader = Nothing

        ld_param.Direction = ParameterDirection.Input
        ld_param.Value = _ID
        l_DBCmd.Parameters.Add(ld_param)

        Try
            oDB.Conn.Open()

            ' SingleRow limits the result to one row, which is all the fields below can hold.
            l_DBReader = l_DBCmd.ExecuteReader(CommandBehavior.SingleRow)

            ' If no row matches, the fields keep their previous values instead of being reset, so
            ' an object reused for another ID can still hold old data.
            If l_DBReader.HasRows Then
                l_DBReader.Read()


                ' Each column is checked for DBNull before conversion because casting DBNull to
                ' Guid, Date, Double or Boolean throws. A NULL maps to the same default the field
                ' was declared with.
                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("ID__idDepot")) Then
                    _idDepot = CType(l_DBReader("ID__idDepot"), Guid)
                Else
                    _idDepot = Guid.Empty
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("ID__IDKaufVerkauf")) Then
                    _IDKaufVerkauf = CType(l_DBReader("ID__IDKaufVerkauf"), Guid)
                Else
                    _IDKaufVerkauf = Guid.Empty
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("dat_Datum")) Then
                    _Datum = CDate(l_DBReader("dat_Datum"))
                Else
                    _Datum = Date.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("txt_Text")) Then
                    _Text = CStr(l_DBReader("txt_Text"))
                Else
                    _Text = ""
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("wae_Soll")) Then
                    _Soll = CDbl(l_DBReader("wae_Soll"))
                Else
                    _Soll = Double.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("wae_Haben")) Then
                    _Haben = CDbl(l_DBReader("wae_Haben"))
                Else
                    _Haben = Double.MinValue
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("wae_Stand")) Then
                    _Stand = CDbl(l_DBReader("wae_Stand"))
                Else
                    _Stand = Double.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("jn__Werbungskosten")) Then
                    _Werbungskosten = CBool(l_DBReader("jn__Werbungskosten"))
                Else
                    _Werbungskosten = False
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("jn__loe")) Then
                    _loe = CBool(l_DBReader("jn__loe"))
                Else
                    _loe = False
                End If

            End If

        Catch ex As Exception
            ' Any exception is handed to Fehler instead of propagating, whether it comes from
            ' opening the connection, an unknown column name in GetOrdinal or a failed conversion.
            ' The caller therefore cannot tell a failed read from a missing row.
            Fehler(ex, "cCash > DatenLesenAusDB1")

        Finally
            ' Finally runs on success, when no row is found and after Fehler, so the connection is
            ' released on every path.
            oDB.Conn.Close()
            If l_DBReader IsNot Nothing Then l_DBReader.Close()

        End Try

    End Sub


    '###############################################
    Public Function DatenLesenAusDB_anhand_ID_KaufVerkauf(ByVal ID_KV As Guid) As Boolean

        ' The argument is stored before the query runs. After a failed lookup the object still
        ' carries this ID__IDKaufVerkauf, while its other fields keep their old values.
        _IDKaufVerkauf = ID_KV

        Dim l_DBCmd As OleDb.OleDbCommand
        Dim l_DBReader As OleDb.OleDbDataReader
        Dim ld_param As OleDb.OleDbParameter
        Dim l_sql As String

        ' Starts as False and only the Return True after a complete read changes it, so no match
        ' and a caught exception both yield False.
        DatenLesenAusDB_anhand_ID_KaufVerkauf = False

        l_sql = "SELECT * FROM Cash WHERE ID__IDKaufVerkauf = @ID"
        l_DBCmd = New OleDb.OleDbCommand(l_sql, oDB.Conn)
        ld_param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        l_DBReader = Nothing

        ld_param.Direction = ParameterDirection.Input
        ld_param.Value = _IDKaufVerkauf
        l_DBCmd.Parameters.Add(ld_param)

        Try
            oDB.Conn.Open()

            ' If several Cash rows share the same ID__IDKaufVerkauf, SingleRow means only the
            ' first row the provider returns is loaded.
            l_DBReader = l_DBCmd.ExecuteReader(CommandBehavior.SingleRow)

            If l_DBReader.HasRows Then
                l_DBReader.Read()

                ' Unlike the lookup by ID, this path also reads the ID column, so a successful
                ' call leaves the object ready for an Aendern or Loeschen save.
                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("ID")) Then
                    _ID = CType(l_DBReader("ID"), Guid)
                Else
                    _ID = Guid.Empty
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("ID__idDepot")) Then
                    _idDepot = CType(l_DBReader("ID__idDepot"), Guid)
                Else
                    _idDepot = Guid.Empty
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("ID__IDKaufVerkauf")) Then
                    _IDKaufVerkauf = CType(l_DBReader("ID__IDKaufVerkauf"), Guid)
                Else
                    _IDKaufVerkauf = Guid.Empty
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("dat_Datum")) Then
                    _Datum = CDate(l_DBReader("dat_Datum"))
                Else
                    _Datum = Date.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("txt_Text")) Then
                    _Text = CStr(l_DBReader("txt_Text"))
                Else
                    _Text = ""
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("wae_Soll")) Then
                    _Soll = CDbl(l_DBReader("wae_Soll"))
                Else
                    _Soll = Double.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("wae_Haben")) Then
                    _Haben = CDbl(l_DBReader("wae_Haben"))
                Else
                    _Haben = Double.MinValue
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("wae_Stand")) Then
                    _Stand = CDbl(l_DBReader("wae_Stand"))
                Else
                    _Stand = Double.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("jn__Werbungskosten")) Then
                    _Werbungskosten = CBool(l_DBReader("jn__Werbungskosten"))
                Else
                    _Werbungskosten = False
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("jn__loe")) Then
                    _loe = CBool(l_DBReader("jn__loe"))
                Else
                    _loe = False
                End If

                ' Returning from inside Try still runs the Finally block, so the connection is
                ' closed before the caller sees True.
                Return True

            End If

        Catch ex As Exception
            Fehler(ex, "cCash > DatenLesenAusDB_anhand_ID_KaufVerkauf")

        Finally
            oDB.Conn.Close()
            If l_DBReader IsNot Nothing Then l_DBReader.Close()

        End Try

    End Function

    ''##################################################
    ''###
    ''### Speichern
    ''### Insert, Update, DELETE
    ''### 2 Ueberladungen (mitTR, ohneTR(Eigene Connection)
    ''##################################################
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, _
                                  ByVal TR As System.Data.OleDb.OleDbTransaction)
        ' Passes the caller's transaction with MitTR True, so the caller owns oDB.Conn. It must
        ' already be open and is not closed here.
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub


    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        ' Without a transaction the routine opens and closes oDB.Conn around the single statement.
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Builds one SQL statement for the requested change, binds the current field values and runs
    ''' it, expecting exactly one affected row.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, _
                                    ByVal TR As System.Data.OleDb.OleDbTransaction, _
                                    ByVal MitTR As Boolean)


        '############
        '### Pruefen, ob Parameter richtig sind
        Dim l_Fehler As Integer

        ' Neu is always accepted because the ID is generated further down. Aendern and Loeschen
        ' need a non-empty ID to address the row. Any non-zero l_Fehler counts as True in the If
        ' below.
        If Aenderart = eAenderArt.Neu OrElse Not _ID = Guid.Empty Then
            l_Fehler = 0
        Else
            l_Fehler = 1
        End If

        If l_Fehler Then
            Throw New ArgumentException("_ID ist nicht initialisiert")
        End If

        '###########################
        '### SQL Text 
        Dim l_sql As String = " "

        If Aenderart = eAenderArt.Neu Then
            l_sql = "INSERT INTO Cash (ID, ID__idDepot, ID__IDKaufVerkauf, dat_Datum, txt_Text, wae_Soll, " & _
                                      "wae_Haben, wae_Stand, jn__Werbungskosten, jn__loe) " & _
                    "VALUES (@ID, @idDepot, @IDKaufVerkauf, @Datum, @Text, @Soll, " & _
                            "@Haben, @Stand, @Werbungskosten, @loe)"
        End If

        If Aenderart = eAenderArt.Aendern Then
            l_sql = "UPDATE Cash SET ID__idDepot = @idDepot, ID__IDKaufVerkauf = @IDKaufVerkauf, dat_Datum = @Datum, " & _
                                                "txt_Text = @Text, wae_Soll = @Soll, wae_Haben = @Haben, wae_Stand = @Stand, " & _
                                                "jn__Werbungskosten = @Werbungskosten, jn__loe = @loe " & _
                    "WHERE ID = @ID"
        End If


        If Aenderart = eAenderArt.Loeschen Then
            ' DELETE needs only @ID, so the block that binds the field values below is skipped for
            ' Loeschen.
            l_sql = "DELETE FROM Cash WHERE ID = @ID"
        End If

        '########################
        '### Verbindung und Command initiieren
        Dim l_DBCmd As System.Data.OleDb.OleDbCommand
        l_DBCmd = New System.Data.OleDb.OleDbCommand(l_sql, oDB.Conn)

        If MitTR Then
            ' A command on a connection that has a pending local transaction must be enlisted in
            ' it, or OleDb refuses to execute it.
            l_DBCmd.Transaction = TR
        End If


        '########################
        '### wenn nicht Loeschen, Parameter hinzufuegen
        If Not Aenderart = eAenderArt.Loeschen Then

            Dim l_params As System.Data.OleDb.OleDbParameterCollection
            l_params = l_DBCmd.Parameters

            '############
            '### ID erzeugen
            '###   guid.NewGuid erzeugt die neue GUID und kann direkt als Parameter-Value verwendet werden.
            If Aenderart = eAenderArt.Neu Then
                ' A fresh Guid is created on every Neu save, even if ID was already set. Saving
                ' the same object twice with Neu therefore inserts two rows with different IDs,
                ' and the new ID stays on the object even if the insert then fails.
                Me.ID = Guid.NewGuid
                ' OleDb binds parameters by position, not by name. That is why @ID is added first
                ' here to match the INSERT column list, but last for UPDATE and DELETE to match
                ' the WHERE clause.
                l_params.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
            End If

            '###########
            '### alle anderen
            l_params.Add("@idDepot", OleDb.OleDbType.Guid).Value = VorN(_idDepot)
            ' Every value, including defaults such as Guid.Empty, Date.MinValue and
            ' Double.MinValue, passes through VorN before binding. These Adds follow the order of
            ' both the VALUES list and the SET list, so changing one list means changing this
            ' order too.
            l_params.Add("@IDKaufVerkauf", OleDb.OleDbType.Guid).Value = VorN(_IDKaufVerkauf)
            l_params.Add("@Datum", OleDb.OleDbType.Date).Value = VorN(_Datum)
            l_params.Add("@Text", OleDb.OleDbType.VarChar).Value = VorN(_Text)
            l_params.Add("@Soll", OleDb.OleDbType.Currency).Value = VorN(_Soll)
            l_params.Add("@Haben", OleDb.OleDbType.Currency).Value = VorN(_Haben)
            l_params.Add("@Stand", OleDb.OleDbType.Currency).Value = VorN(_Stand)
            l_params.Add("@Werbungskosten", OleDb.OleDbType.Boolean).Value = VorN(_Werbungskosten)
            l_params.Add("@loe", OleDb.OleDbType.Boolean).Value = VorN(_loe)

            l_params = Nothing

        End If

        '########################
        '### ID fuer WHERE als letzter Parameter
        If Aenderart = eAenderArt.Aendern OrElse Aenderart = eAenderArt.Loeschen Then
            ' Added after the nine SET values so that its position lines up with WHERE ID = @ID.
            ' For DELETE it is the only parameter.
            l_DBCmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
        End If


        If Not MitTR Then
            ' The connection is opened only after the command is fully built, so an error while
            ' building the command cannot leave it open.
            oDB.Conn.Open()
        End If

        Dim l_ret As Integer

        Try
            l_ret = l_DBCmd.ExecuteNonQuery
        Catch
            ' On failure the routine's own connection is closed before the exception is rethrown
            ' unchanged. With a transaction, the connection and the transaction are left to the
            ' caller.
            If Not MitTR Then
                oDB.Conn.Close()
            End If
            Throw
        End Try
        ' Any count other than one is reported and logged but does not throw, for example 0 for an
        ' UPDATE or DELETE whose ID is not in Cash. Execution continues, and a surrounding
        ' transaction is not aborted here.
        If Not l_ret = 1 Then
            MessageBox.Show(l_ret.ToString & " Datensätze geändert/aufgenommen/gelöscht in cCash." & vbNewLine & _
                            "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
            SchreibeInFehlerdatei(l_ret.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                                "cCash" & vbNewLine & _
                                "ID: " & Me.ID.ToString)
        End If

        ' This is reached only after ExecuteNonQuery succeeded, because the failure path already
        ' closed the connection in the Catch.
        If Not MitTR Then
            oDB.Conn.Close()
        End If

    End Sub


End Class
