''' <summary>
''' Holds the detail values of one row of the DetailRatenkredit table and loads or saves them over
''' the shared connection oDB.Conn. DatenLesenAusDB fills the fields from the row with the current
''' _ID. DatenSpeichernInDB inserts, updates or deletes that row according to eAenderArt, either on
''' its own or inside a caller's transaction. Empty columns read back as marker values:
''' Double.MinValue, Integer.MinValue, Date.MinValue, 255 or False. An insert generates the ID,
''' which the object keeps for later updates or deletes.
''' </summary>
Public Class cDetailRatenkredit


    '    '++++++++++++++++++++++++++++++++++++++++++  Variablendeklaration  ++++++++++++++++++++++++++++++++++++++++++
#Region "Variablen"

    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>   Wertevariablen   <<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
    Private _ID As Guid
    ''' <summary>
    ''' Double.MinValue marks an unset rate or amount in this and the fee and rate fields below. It
    ''' is restored whenever the column is DBNull.
    ''' </summary>
    Private _Zinssatz As Double = Double.MinValue
    ''' <summary>
    ''' 255 marks an unset proMoJa, matching what a DBNull byt_proMoJa reads back as.
    ''' </summary>
    Private _proMoJa As Byte = 255
    Private _gebuehr1 As Boolean = False
    Private _gebuehr2 As Boolean = False
    ''' <summary>
    ''' Date.MinValue marks an unset fee date, both as the starting value and after reading a DBNull
    ''' column.
    ''' </summary>
    Private _datgeb1 As Date = Date.MinValue
    Private _datgeb2 As Date = Date.MinValue
    Private _geb1 As Double = Double.MinValue
    Private _geb2 As Double = Double.MinValue
    Private _AbwErsteRate As Double = Double.MinValue
    Private _AbwLetzteRate As Double = Double.MinValue
    Private _RSBerAuto As Boolean = False
    ''' <summary>
    ''' Integer.MinValue marks an unknown number of instalments.
    ''' </summary>
    Private _Ratenanzahl As Integer = Integer.MinValue

#End Region
    '    '++++++++++++++++++++++++++++++++++++++++++    Propertys     ++++++++++++++++++++++++++++++++++++++++++

#Region "Propertys"

    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Public Property Zinssatz() As Double
        Get
            Return _Zinssatz
        End Get
        Set(ByVal Value As Double)
            _Zinssatz = Value
        End Set
    End Property

    Public Property proMoJa() As Byte
        Get
            Return _proMoJa
        End Get
        Set(ByVal Value As Byte)
            _proMoJa = Value
        End Set
    End Property
    Public Property gebuehr1() As Boolean
        Get
            Return _gebuehr1
        End Get
        Set(ByVal Value As Boolean)
            _gebuehr1 = Value
        End Set
    End Property

    Public Property gebuehr2() As Boolean
        Get
            Return _gebuehr2
        End Get
        Set(ByVal Value As Boolean)
            _gebuehr2 = Value
        End Set
    End Property

    Public Property datgeb1() As Date
        Get
            Return _datgeb1
        End Get
        Set(ByVal Value As Date)
            _datgeb1 = Value
        End Set
    End Property
    Public Property datgeb2() As Date
        Get
            Return _datgeb2
        End Get
        Set(ByVal Value As Date)
            _datgeb2 = Value
        End Set
    End Property

    Public Property geb1() As Double
        Get
            Return _geb1
        End Get
        Set(ByVal Value As Double)
            _geb1 = Value
        End Set
    End Property
    Public Property geb2() As Double
        Get
            Return _geb2
        End Get
        Set(ByVal Value As Double)
            _geb2 = Value
        End Set
    End Property

    Public Property AbwErsteRate() As Double
        Get
            Return _AbwErsteRate
        End Get
        Set(ByVal Value As Double)
            _AbwErsteRate = Value
        End Set
    End Property
    Public Property AbwLetzteRate() As Double
        Get
            Return _AbwLetzteRate
        End Get
        Set(ByVal Value As Double)
            _AbwLetzteRate = Value
        End Set
    End Property

    Public Property RSBerAuto() As Boolean
        Get
            Return _RSBerAuto
        End Get
        Set(ByVal Value As Boolean)
            _RSBerAuto = Value
        End Set
    End Property

    Public Property Ratenanzahl() As Integer
        Get
            Return _Ratenanzahl
        End Get
        Set(ByVal Value As Integer)
            _Ratenanzahl = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reloads using the ID already held. Nothing happens while that ID is Guid.Empty.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Stores the ID first, so later saves with Aendern or Loeschen target the same row.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    Private Sub DatenLesenAusDB1()
        ' With an empty ID every field keeps its current value.
        If _ID = Guid.Empty Then Exit Sub

        ' The ID is written into the SQL text as a GUID literal, so no parameter is bound for this
        ' query.
        Dim strSQL As String = "SELECT * FROM DetailRatenkredit WHERE ID = {Guid {" & _ID.ToString & "}}"
        Dim Com As New OleDb.OleDbCommand(strSQL, oDB.Conn)
        Dim Reader As OleDb.OleDbDataReader = Nothing

        Try
            oDB.Conn.Open()
            Reader = Com.ExecuteReader(CommandBehavior.SingleRow)
            ' If no row matches, the fields keep their previous values.
            If Reader.HasRows Then
                Reader.Read()
                ' For each column, a DBNull value stores the field's marker and any other value is
                ' assigned to the field.
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_Zinssatz")) Then _Zinssatz = Reader.Item("dbl_Zinssatz") Else _Zinssatz = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_proMoJa")) Then _proMoJa = Reader.Item("byt_proMoJa") Else _proMoJa = 255
                If Not Reader.IsDBNull(Reader.GetOrdinal("jn__gebuehr1")) Then _gebuehr1 = Reader.Item("jn__gebuehr1") Else _gebuehr1 = False
                If Not Reader.IsDBNull(Reader.GetOrdinal("jn__gebuehr2")) Then _gebuehr2 = Reader.Item("jn__gebuehr2") Else _gebuehr2 = False
                ' Null dates become Date.MinValue, the same marker the field starts with.
                If Not Reader.IsDBNull(Reader.GetOrdinal("dat_datgeb1")) Then _datgeb1 = Reader.Item("dat_datgeb1") Else _datgeb1 = Date.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("dat_datgeb2")) Then _datgeb2 = Reader.Item("dat_datgeb2") Else _datgeb2 = Date.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_geb1")) Then _geb1 = Reader.Item("wae_geb1") Else _geb1 = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_geb2")) Then _geb2 = Reader.Item("wae_geb2") Else _geb2 = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_AbwErsteRate")) Then _AbwErsteRate = Reader.Item("wae_AbwErsteRate") Else _AbwErsteRate = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_AbwLetzteRate")) Then _AbwLetzteRate = Reader.Item("wae_AbwLetzteRate") Else _AbwLetzteRate = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("jn__RSBerAuto")) Then _RSBerAuto = Reader.Item("jn__RSBerAuto") Else _RSBerAuto = False
                If Not Reader.IsDBNull(Reader.GetOrdinal("int_Ratenanzahl")) Then _Ratenanzahl = Reader.Item("int_Ratenanzahl") Else _Ratenanzahl = Integer.MinValue

            End If
        Catch ex As Exception
            ' Errors are reported through Fehler and not rethrown, so the fields may be only
            ' partly loaded.
            Fehler(ex, "cRatenkredit > DatenLesenAusDB")
        Finally
            ' If opening failed, Reader is still Nothing and Reader.Close throws. The inner Try
            ' swallows that and any other close error, so the Finally itself never raises.
            Try
                oDB.Conn.Close()
                Reader.Close()
            Catch ex As Exception
                'ignore
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' The caller owns TR and the open connection. This path neither opens nor closes oDB.Conn.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(AenderArt, TR, True)
    End Sub
    ''' <summary>
    ''' Opens and closes oDB.Conn around the single statement.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
        _DatenSpeichernInDB1(AenderArt, Nothing, False)
    End Sub

    Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' A Guid compared with Nothing is tested against Guid.Empty, so only Neu works before an
        ' ID is set.
        If AenderArt <> eAenderArt.Neu AndAlso _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim strSQL As String = " "
        If AenderArt = eAenderArt.Neu Then strSQL = "INSERT INTO DetailRatenkredit (ID, dbl_Zinssatz, byt_proMoJa, jn__gebuehr1, jn__gebuehr2, dat_datgeb1, dat_datgeb2, wae_geb1, wae_geb2, wae_AbwErsteRate, wae_AbwLetzteRate, jn__RSBerAuto, int_Ratenanzahl) VALUES (@ID, @Zinssatz, @proMoJa, @gebuehr1, @gebuehr2, @datgeb1, @datgeb2, @geb1, @geb2, @AbwErsteRate, @AbwLetzteRate, @RSBerAuto, @Ratenanzahl)"
        ' The UPDATE and DELETE embed the ID as a GUID literal, so neither one binds @ID.
        If AenderArt = eAenderArt.Aendern Then strSQL = "UPDATE DetailRatenkredit SET dbl_Zinssatz = @Zinssatz, byt_proMoJa = @proMoJa, jn__gebuehr1 = @gebuehr1, jn__gebuehr2 = @gebuehr2, dat_datgeb1 = @datgeb1, dat_datgeb2 = @datgeb2, wae_geb1 = @geb1, wae_geb2 = @geb2, wae_AbwErsteRate = @AbwErsteRate, wae_AbwLetzteRate = @AbwLetzteRate, jn__RSBerAuto = @RSBerAuto, int_Ratenanzahl = @Ratenanzahl WHERE ID = {Guid {" & ID.ToString & "}}"
        If AenderArt = eAenderArt.Loeschen Then strSQL = "DELETE FROM DetailRatenkredit WHERE ID = {Guid {" & ID.ToString & "}}"

        Dim DBCom As New OleDb.OleDbCommand(strSQL, oDB.Conn)
        If MitTR Then DBCom.Transaction = TR

        ' OleDb binds parameters by position. The Add order below must therefore match the
        ' placeholder order of the INSERT or UPDATE text, with @ID first and only for the insert.
        If AenderArt <> eAenderArt.Loeschen Then
            With DBCom.Parameters

                If AenderArt = eAenderArt.Neu Then
                    ' The freshly generated ID replaces any previous one and stays on the object
                    ' after the insert.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If
                .Add("@Zinssatz", OleDb.OleDbType.Double).Value = VorN(_Zinssatz)
                .Add("@proMoJa", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_proMoJa)
                .Add("@gebuehr1", OleDb.OleDbType.Boolean).Value = VorN(_gebuehr1)
                .Add("@gebuehr2", OleDb.OleDbType.Boolean).Value = VorN(_gebuehr2)
                ' Dates are bound as OleDbType.Date and, like all values here, pass through VorN
                ' first.
                .Add("@datgeb1", OleDb.OleDbType.Date).Value = VorN(_datgeb1)
                .Add("@datgeb2", OleDb.OleDbType.Date).Value = VorN(_datgeb2)
                .Add("@geb1", OleDb.OleDbType.Currency).Value = VorN(_geb1)
                .Add("@geb2", OleDb.OleDbType.Currency).Value = VorN(_geb2)
                .Add("@AbwErsteRate", OleDb.OleDbType.Currency).Value = VorN(_AbwErsteRate)
                .Add("@AbwLetzteRate", OleDb.OleDbType.Currency).Value = VorN(_AbwLetzteRate)
                .Add("@RSBerAuto", OleDb.OleDbType.Boolean).Value = VorN(_RSBerAuto)
                ' The instalment count is bound as a 32-bit Integer to match int_Ratenanzahl.
                .Add("@Ratenanzahl", OleDb.OleDbType.Integer).Value = VorN(_Ratenanzahl)
            End With
        End If

        ' In transaction mode the connection must already be open.
        If Not MitTR Then oDB.Conn.Open()
        Try
            Dim CntRows As Integer = DBCom.ExecuteNonQuery

            ' A count other than one, such as 0 for an unknown ID, only triggers a message box and
            ' does not throw.
            If CntRows <> 1 Then
                MsgBox(CntRows.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            ' The connection is closed here even if the statement failed. The exception itself
            ' still propagates to the caller.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class
