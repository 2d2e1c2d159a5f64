' Holds the detail values of one savings product record, keyed by a Guid, and moves them between
' its fields and the DetailSparProdukt table over OleDb. Reading goes through
' DatenLesenAusDB_Detail, which may set the key first and then fills the fields from one row.
' Writing goes through DatenSpeichernInDB, which builds an INSERT, UPDATE or DELETE from the
' requested change kind and binds the fields as parameters. Both paths share oDB.Conn: the save
' path either joins a caller's transaction on a connection that is already usable, or opens and
' closes the connection itself. Missing numbers and dates are carried as sentinel values
' (Double.MinValue, Byte.MaxValue, Date.MinValue).
Option Explicit On
Option Strict On

Imports vermoegensbilanz.Service
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports System.Data.OleDb

Public Class cDetailSparprodukt
    'diese Section enthält nur Variable für Details, die gesichert und abgerufen werden UNIKAT
    Private _ID_D As System.Guid
    Private _Laufzeitunbefristet As Boolean = False
    Private _EinZins As Boolean = False
    ''' <summary>
    ''' Double.MinValue means no rate. The loader writes it back when the column is NULL, so callers
    ''' must test against this sentinel, not against zero.
    ''' </summary>
    Private _Zinssatz As Double = Double.MinValue
    Private _Jahreszinssaetze As String = ""
    Private _Zinsfest As Boolean = False
    ''' <summary>
    ''' Unlike the other flags, this one starts as True. A NULL column on load leaves the field as
    ''' it is, so a fresh object keeps True.
    ''' </summary>
    Private _Zinskapitalisierung As Boolean = True
    ''' <summary>
    ''' Byte.MaxValue (255) means unset. The loader restores it on NULL, and it stays in range for
    ''' the UnsignedTinyInt parameter on save.
    ''' </summary>
    Private _Zinsfaelligkeit As Byte = Byte.MaxValue
    Private _Monatfrei As Boolean = False
    Private _Quartalfrei As Boolean = False
    Private _Zusatzinfo As String = ""
    Private _Mindestanlagebetrag As Double = Double.MinValue
    Private _Zusatzzins As Boolean = False
    Private _LaufzeitJMT As String = ""
    Private _Kuendigungssperrfrist As Byte = Byte.MaxValue
    Private _jnDSKontostand As Boolean = False
    Private _DSKontostand As Double = Double.MinValue
    Private _gekuendigt As Double = Double.MinValue
    Private _Kontostand As Double = Double.MinValue
    ''' <summary>
    ''' Date cannot hold Nothing here, so Date.MinValue stands for no statement date both after
    ''' construction and after loading a NULL column.
    ''' </summary>
    Private _DatumKontostand As Date = Date.MinValue 'Not Nullable
    Private _Raten As Boolean = False
    Private AenderArt As eAenderArt = eAenderArt.Leer


    Public Property ID_D() As Guid
        Get
            Return _ID_D
        End Get
        Set(ByVal Value As Guid)
            _ID_D = Value
        End Set
    End Property

    Public Property Laufzeitunbefristet() As Boolean
        Get
            Return _Laufzeitunbefristet
        End Get
        Set(ByVal Value As Boolean)
            _Laufzeitunbefristet = Value
        End Set
    End Property

    Public Property einzins() As Boolean
        Get
            Return _EinZins
        End Get
        Set(ByVal Value As Boolean)
            _EinZins = Value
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

    Public Property Jahreszinssaetze() As String
        Get
            Return _Jahreszinssaetze
        End Get
        Set(ByVal Value As String)
            _Jahreszinssaetze = Value
        End Set
    End Property

    Public Property Zinsfest() As Boolean
        Get
            Return _Zinsfest
        End Get
        Set(ByVal Value As Boolean)
            _Zinsfest = Value
        End Set
    End Property

    Public Property Zinskapitalisierung() As Boolean
        Get
            Return _Zinskapitalisierung
        End Get
        Set(ByVal Value As Boolean)
            _Zinskapitalisierung = Value
        End Set
    End Property

    Public Property Zinsfaelligkeit() As Byte
        Get
            Return _Zinsfaelligkeit
        End Get
        Set(ByVal Value As Byte)
            _Zinsfaelligkeit = Value
        End Set
    End Property

    Public Property Monatfrei() As Boolean
        Get
            Return _Monatfrei
        End Get
        Set(ByVal Value As Boolean)
            _Monatfrei = Value
        End Set
    End Property

    Public Property Quartalfrei() As Boolean
        Get
            Return _Quartalfrei
        End Get
        Set(ByVal Value As Boolean)
            _Quartalfrei = Value
        End Set
    End Property

    Public Property Zusatzinfo() As String
        Get
            Return _Zusatzinfo
        End Get
        Set(ByVal Value As String)
            _Zusatzinfo = Value
        End Set
    End Property

    Public Property Mindestanlagebetrag() As Double
        Get
            Return _Mindestanlagebetrag
        End Get
        Set(ByVal Value As Double)
            _Mindestanlagebetrag = Value
        End Set
    End Property

    Public Property Zusatzzins() As Boolean
        Get
            Return _Zusatzzins
        End Get
        Set(ByVal Value As Boolean)
            _Zusatzzins = Value
        End Set
    End Property

    Public Property LaufzeitJMT() As String
        Get
            Return _LaufzeitJMT
        End Get
        Set(ByVal Value As String)
            _LaufzeitJMT = Value
        End Set
    End Property

    Public Property Kuendigungssperrfrist() As Byte
        Get
            Return _Kuendigungssperrfrist
        End Get
        Set(ByVal Value As Byte)
            _Kuendigungssperrfrist = Value
        End Set
    End Property

    Public Property jnDSKontostand() As Boolean
        Get
            Return _jnDSKontostand
        End Get
        Set(ByVal Value As Boolean)
            _jnDSKontostand = Value
        End Set
    End Property

    Public Property DSKontostand() As Double
        Get
            Return _DSKontostand
        End Get
        Set(ByVal Value As Double)
            _DSKontostand = Value
        End Set
    End Property

    Public Property gekuendigt() As Double
        Get
            Return _gekuendigt
        End Get
        Set(ByVal Value As Double)
            _gekuendigt = Value
        End Set
    End Property

    Public Property Kontostand() As Double
        Get
            Return _Kontostand
        End Get
        Set(ByVal Value As Double)
            _Kontostand = Value
        End Set
    End Property

    Public Property DatumKontostand() As Date
        Get
            Return _DatumKontostand
        End Get
        Set(ByVal Value As Date)
            _DatumKontostand = Value
        End Set
    End Property

    Public Property Raten() As Boolean
        Get
            Return _Raten
        End Get
        Set(ByVal Value As Boolean)
            _Raten = Value
        End Set
    End Property

    ''' <summary>
    ''' Details aus bereits bekannter ID_D laden
    ''' </summary>
    Public Sub DatenLesenAusDB_Detail()
        ' Loads with whatever _ID_D already holds, so the key must have been assigned before this
        ' call.
        DatenLesenAusDB()
    End Sub

    ''' <summary>
    ''' Details einer unbekannten ID_D laden
    ''' </summary>
    ''' <param name="ID_Detail">ID_D</param>
    Public Sub DatenLesenAusDB_Detail(ByVal ID_Detail As System.Guid)
        ' The key is stored before the load. It therefore stays on the object even if no row is
        ' found, and later Aendern or Loeschen saves use it.
        _ID_D = ID_Detail
        DatenLesenAusDB()
    End Sub


    '################ DB - Lesen ###################

    Private Sub DatenLesenAusDB()
        ' LESEN
        '<summary>Laden in die Variable, für die Anzeige und Bearbeitung aus der DB </summary>
        Dim DB_Befehl As OleDbCommand
        Dim DR_Satz As OleDbDataReader

        Dim DB_Abfrage As String
        Dim DB_Parameter As OleDbParameter

        ' The OleDb provider binds parameters by position, so the single @ID placeholder receives
        ' the one parameter added below, whatever its name.
        DB_Abfrage = "SELECT * FROM DetailSparProdukt WHERE ID = @ID"  '@ Wert zeigt an, dass nachfolgende Parameter kommen
        DB_Befehl = New OleDbCommand(DB_Abfrage, oDB.Conn)
        DB_Parameter = New OleDbParameter("@ID", OleDbType.Guid)
        DR_Satz = Nothing

        DB_Parameter.Direction = ParameterDirection.Input
        DB_Parameter.Value = _ID_D
        DB_Befehl.Parameters.Add(DB_Parameter)

        Try
            ' The connection is opened here and closed in the Finally block. Opening a connection
            ' that is already open throws, and that error ends up in the general catch.
            oDB.Conn.Open()

            DR_Satz = DB_Befehl.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, nothing is assigned and no error is raised, so every field
            ' keeps its previous value.
            If DR_Satz.HasRows Then
                DR_Satz.Read()

                ' For flag columns a NULL leaves the field untouched, while text, number and date
                ' columns reset to "" or their sentinel. Reloading a reused object can therefore
                ' carry flags over from an earlier record; jn__Raten is the one exception.
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__Laufzeitunbefristet")) Then _Laufzeitunbefristet = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__Laufzeitunbefristet"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__EinZins")) Then _EinZins = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__EinZins"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("dbl_Zinssatz")) Then _Zinssatz = DR_Satz.GetDouble(DR_Satz.GetOrdinal("dbl_Zinssatz")) Else _Zinssatz = Double.MinValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("txt_Jahreszinssaetze")) Then _Jahreszinssaetze = DR_Satz.GetString(DR_Satz.GetOrdinal("txt_Jahreszinssaetze")) Else _Jahreszinssaetze = ""
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__ZinsFest")) Then _Zinsfest = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__ZinsFest"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__Zinskapitalisierung")) Then _Zinskapitalisierung = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__Zinskapitalisierung"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("byt_Zinsfaelligkeit")) Then _Zinsfaelligkeit = DR_Satz.GetByte(DR_Satz.GetOrdinal("byt_Zinsfaelligkeit")) Else _Zinsfaelligkeit = Byte.MaxValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__MonatFrei")) Then _Monatfrei = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__MonatFrei"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__QuartalFrei")) Then _Quartalfrei = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__QuartalFrei"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("txt_Zusatzinfo")) Then _Zusatzinfo = DR_Satz.GetString(DR_Satz.GetOrdinal("txt_Zusatzinfo")) Else _Zusatzinfo = ""
                ' The currency column is read as Decimal and then converted, so for example
                ' 2500.50 becomes the Double 2500.5.
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("wae_Mindestanlagebetrag")) Then _Mindestanlagebetrag = CDbl(DR_Satz.GetDecimal(DR_Satz.GetOrdinal("wae_Mindestanlagebetrag"))) Else _Mindestanlagebetrag = Double.MinValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__Zusatzzins")) Then _Zusatzzins = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__Zusatzzins"))
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("txt_LaufzeitJMT")) Then _LaufzeitJMT = DR_Satz.GetString(DR_Satz.GetOrdinal("txt_LaufzeitJMT")) Else _LaufzeitJMT = ""
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("byt_Kuendigungssperrfrist")) Then _Kuendigungssperrfrist = DR_Satz.GetByte(DR_Satz.GetOrdinal("byt_Kuendigungssperrfrist")) Else _Kuendigungssperrfrist = Byte.MaxValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__jnDSKontostand")) Then _jnDSKontostand = DR_Satz.GetBoolean(DR_Satz.GetOrdinal("jn__jnDSKontostand"))
                ' Item returns an Object, and CDbl converts whatever numeric type the provider
                ' supplies for this currency column.
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("wae_DSKontostand")) Then _DSKontostand = CDbl(DR_Satz.Item("wae_DSKontostand")) Else _DSKontostand = Double.MinValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("wae_gekuendigt")) Then _gekuendigt = CDbl(DR_Satz.Item("wae_gekuendigt")) Else _gekuendigt = Double.MinValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("wae_Kontostand")) Then _Kontostand = CDbl(DR_Satz.Item("wae_kontostand")) Else _Kontostand = Double.MinValue
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("dat_DatumKontostand")) Then _DatumKontostand = CDate(DR_Satz.Item("dat_DatumKontostand")) Else _DatumKontostand = Date.MinValue
                ' Unlike the other flags, a NULL here explicitly resets the field to False.
                If Not DR_Satz.IsDBNull(DR_Satz.GetOrdinal("jn__Raten")) Then _Raten = CBool(DR_Satz.Item("jn__Raten")) Else _Raten = False
            End If

        Catch ex As OleDbException
            ' The OleDbException handler must stay before the general Exception handler, which
            ' would otherwise take it. Both pass the same location text to Class_Fehler.Fehler.
            Class_Fehler.Fehler(ex, "cDetailSparprodukt > DatenEinlesenAusDB")
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "cDetailSparprodukt > DatenEinlesenAusDB")

        Finally
            oDB.Conn.Close()
            If DR_Satz IsNot Nothing Then DR_Satz.Close()
        End Try

    End Sub

    '################ DB - Schreiben ###################

    ''' <summary>übernimmt Parameter wenn ich direkt die Routine anspringe
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction)
        ' Overload for use inside a caller's transaction. The caller owns the open connection and
        ' the transaction, and this path neither opens nor closes the connection.
        _DatenSpeichernInDB1(AenderArt, TR, True)
    End Sub

    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
        ' Standalone overload: the save opens and closes oDB.Conn around the single statement.
        _DatenSpeichernInDB1(AenderArt, Nothing, False)

    End Sub
    ''' <summary>
    ''' Builds one SQL statement from the change kind, binds the fields for inserts and updates, and
    ''' runs it. MitTR decides whether the command joins TR or handles the connection itself.
    ''' </summary>
    Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)


        ' Only Neu may start without a key, because it generates one. For example, Aendern with
        ' Guid.Empty throws ArgumentException before any SQL is built.
        If (AenderArt <> eAenderArt.Neu) AndAlso (_ID_D = Guid.Empty) Then
            Throw New System.ArgumentException("ID_D ist nicht initialisiert")
        End If

        Dim DB_Command As OleDbCommand
        Dim Anzahl As Integer
        Dim DB_Abfrage As String
        Dim Parameterliste As OleDbParameterCollection

        DB_Abfrage = " "
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' Binding is positional, so the column list and the VALUES list must keep the same
            ' order as the Add calls below. @ID comes first here.
            DB_Abfrage = "INSERT INTO DetailSparprodukt (" &
            "ID, jn__Laufzeitunbefristet, jn__EinZins, dbl_Zinssatz, txt_Jahreszinssaetze, jn__ZinsFest, jn__Zinskapitalisierung, byt_Zinsfaelligkeit, jn__MonatFrei, jn__QuartalFrei, txt_Zusatzinfo, wae_Mindestanlagebetrag, jn__Zusatzzins, txt_LaufzeitJMT, byt_Kuendigungssperrfrist, jn__jnDSKontostand, wae_DSKontostand, wae_gekuendigt, wae_Kontostand, dat_DatumKontostand, jn__Raten" &
            ") VALUES (" &
            "@ID,@Laufzeitunbefristet, @EinZins, @Zinssatz, @Jahreszinssaetze, @ZinsFest, @Zinskapitalisierung, @Zinsfaelligkeit, @MonatFrei, @QuartalFrei, @Zusatzinfo, @Mindestanlagebetrag, @Zusatzzins, @LaufzeitJMT, @Kuendigungssperrfrist, @jnDSKontostand, @DSKontostand, @gekuendigt, @Kontostand, @DatumKontostand, @Raten)"
        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            ' The key is embedded as a braced Guid literal such as '{xxxxxxxx-xxxx-...}' instead
            ' of a parameter. The statement therefore has 20 placeholders, in the same order as
            ' the Add calls, and no @ID.
            DB_Abfrage = "Update DetailSparprodukt SET " &
            "jn__Laufzeitunbefristet = @Laufzeitunbefristet, jn__EinZins = @EinZins, dbl_Zinssatz = @Zinssatz, txt_Jahreszinssaetze = @Jahreszinssaetze, jn__ZinsFest = @ZinsFest, jn__Zinskapitalisierung = @Zinskapitalisierung, byt_Zinsfaelligkeit = @Zinsfaelligkeit, jn__MonatFrei = @MonatFrei, jn__QuartalFrei = @QuartalFrei, txt_Zusatzinfo = @Zusatzinfo, wae_Mindestanlagebetrag = @Mindestanlagebetrag, jn__Zusatzzins = @Zusatzzins, txt_LaufzeitJMT = @LaufzeitJMT, byt_Kuendigungssperrfrist=@Kuendigungssperrfrist, jn__jnDSKontostand = @jnDSKontostand, wae_DSKontostand = @DSKontostand, wae_gekuendigt = @gekuendigt, wae_Kontostand = @Kontostand, dat_DatumKontostand=@DatumKontostand, jn__Raten=@Raten WHERE ID =  '{" & ID_D.ToString & "}'"
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            ' A delete needs no parameters. The binding block below is skipped for it.
            DB_Abfrage = "DELETE FROM DetailSparprodukt WHERE ID =  '{" & ID_D.ToString & "}'"
        End If

        DB_Command = New OleDbCommand(DB_Abfrage, oDB.Conn)
        ' A command on a connection with a pending OleDb transaction must carry that transaction,
        ' or execution throws. The transactional overload therefore attaches TR here.
        If MitTR Then
            DB_Command.Transaction = TR
        End If

        If AenderArt <> eAenderArt.Loeschen Then

            Parameterliste = DB_Command.Parameters
            If AenderArt = M_Prog.eAenderArt.Neu Then
                ' The new key is assigned through the property before binding and stays on the
                ' object for the caller. A second Neu save on the same object replaces it and
                ' inserts a further row instead of updating.
                ID_D = System.Guid.NewGuid
                Parameterliste.Add("@ID", OleDbType.Guid).Value = ID_D
            End If

            ' The order of these Add calls must mirror the placeholder order in both the INSERT
            ' and UPDATE text. @ID is added only for Neu, matching its absence in the UPDATE.
            Parameterliste.Add("@Laufzeitunbefristet", OleDbType.Boolean).Value = VorN(_Laufzeitunbefristet)
            Parameterliste.Add("@EinZins", OleDbType.Boolean).Value = VorN(_EinZins)
            Parameterliste.Add("@Zinssatz", OleDbType.Double).Value = VorN(_Zinssatz)
            Parameterliste.Add("@Jahreszinssaetze", OleDbType.VarChar).Value = VorN(_Jahreszinssaetze)
            Parameterliste.Add("@ZinsFest", OleDbType.Boolean).Value = VorN(_Zinsfest)
            Parameterliste.Add("@Zinskapitalisierung", OleDbType.Boolean).Value = VorN(_Zinskapitalisierung)
            ' UnsignedTinyInt matches the Byte fields, so the 255 sentinel is bound unchanged
            ' unless VorN replaces it.
            Parameterliste.Add("@Zinsfaelligkeit", OleDbType.UnsignedTinyInt).Value = VorN(_Zinsfaelligkeit)
            Parameterliste.Add("@MonatFrei", OleDbType.Boolean).Value = VorN(_Monatfrei)
            Parameterliste.Add("@QuartalFrei", OleDbType.Boolean).Value = VorN(_Quartalfrei)
            Parameterliste.Add("@Zusatzinfo", OleDbType.VarChar).Value = VorN(_Zusatzinfo)
            ' Fields with the wae_ prefix are bound as Currency, while the dbl_ rate above uses
            ' Double, matching how the loader reads them.
            Parameterliste.Add("@Mindestanlagebetrag", OleDbType.Currency).Value = VorN(_Mindestanlagebetrag)
            Parameterliste.Add("@Zusatzzins", OleDbType.Boolean).Value = VorN(_Zusatzzins)
            Parameterliste.Add("@LaufzeitJMT", OleDbType.VarChar).Value = VorN(_LaufzeitJMT)
            Parameterliste.Add("@Kuendigungssperrfrist", OleDbType.UnsignedTinyInt).Value = VorN(_Kuendigungssperrfrist)
            Parameterliste.Add("@jnDSKontostand", OleDbType.Boolean).Value = VorN(_jnDSKontostand)
            Parameterliste.Add("@DSKontostand", OleDbType.Currency).Value = VorN(_DSKontostand)
            Parameterliste.Add("@gekuendigt", OleDbType.Currency).Value = VorN(_gekuendigt)
            Parameterliste.Add("@Kontostand", OleDbType.Currency).Value = VorN(_Kontostand)
            Parameterliste.Add("@DatumKontostand", OleDbType.Date).Value = VorN(_DatumKontostand)
            Parameterliste.Add("@Raten", OleDbType.Boolean).Value = VorN(_Raten)

            ' Only the local reference is dropped. The parameters remain attached to DB_Command.
            Parameterliste = Nothing
        End If

        ' With a transaction the connection is expected to be open already, so it is opened here
        ' only for the standalone overload.
        If Not MitTR Then
            oDB.Conn.Open()
        End If
        Try
        ' There is no Catch, so execution errors propagate to the caller. The Finally block closes
        ' the connection only when this method opened it.
        Anzahl = DB_Command.ExecuteNonQuery()
        ' A count other than one is only reported, not raised. For example, Aendern or Loeschen
        ' with a key that matches no row shows "0 Datensätze geändert/aufgenommen/gelöscht" and
        ' returns normally.
        If Anzahl <> 1 Then
            MsgBox(Anzahl.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        End If
        Finally
            If Not MitTR Then
                oDB.Conn.Close()
            End If
        End Try

    End Sub
End Class
