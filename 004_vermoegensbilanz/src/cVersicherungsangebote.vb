''' <summary>
''' Maps one row of Versicherungsangebote into typed fields and saves it back. Reads go through
''' DatenLesenAusDB1 using the ID held in _ID. Writes go through _DatenSpeichernInDB1, which builds
''' an INSERT, UPDATE or DELETE from the eAenderArt value. A NULL column becomes the field's
''' starting value (Guid.Empty, Long.MinValue, Double.MinValue, False or an empty string), so a
''' stored NULL and an unset field look the same. The connection oDB.Conn is opened and closed for
''' each call unless a caller's transaction is given, in which case the caller manages the
''' connection.
''' </summary>
Public Class cVersicherungsangebote
    'Diese Klasse kapselt den Zugriff auf die Versicherungsangebote
    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Private _idVertragspartner As Guid = Guid.Empty
    Public Property idVertragspartner() As Guid
        Get
            Return _idVertragspartner
        End Get
        Set(ByVal Value As Guid)
            _idVertragspartner = Value
        End Set
    End Property

    ''' <summary>
    ''' Long.MinValue marks an unset number; a NULL lon_VersArt column is read back as the same
    ''' value.
    ''' </summary>
    Private _VersArt As Long = Long.MinValue
    Public Property VersArt() As Long
        Get
            Return _VersArt
        End Get
        Set(ByVal Value As Long)
            _VersArt = Value
        End Set
    End Property

    Private _Versicherungsart As String = ""
    Public Property Versicherungsart() As String
        Get
            Return _Versicherungsart
        End Get
        Set(ByVal Value As String)
            _Versicherungsart = Value
        End Set
    End Property

    ''' <summary>
    ''' A NULL jn__jnHauptleistung column is read as False, so NULL and false cannot be told apart
    ''' after loading.
    ''' </summary>
    Private _jnHauptleistung As Boolean = False
    Public Property jnHauptleistung() As Boolean
        Get
            Return _jnHauptleistung
        End Get
        Set(ByVal Value As Boolean)
            _jnHauptleistung = Value
        End Set
    End Property

    Private _Beschreibung As String = ""
    Public Property Beschreibung() As String
        Get
            Return _Beschreibung
        End Get
        Set(ByVal Value As String)
            _Beschreibung = Value
        End Set
    End Property

    Private _Tarif As String = ""
    Public Property Tarif() As String
        Get
            Return _Tarif
        End Get
        Set(ByVal Value As String)
            _Tarif = Value
        End Set
    End Property

    ''' <summary>
    ''' Double.MinValue marks a missing amount, both initially and for a NULL wae_Beitrag_jaehrl
    ''' column.
    ''' </summary>
    Private _Beitrag_jaehrl As Double = Double.MinValue
    Public Property Beitrag_jaehrl() As Double
        Get
            Return _Beitrag_jaehrl
        End Get
        Set(ByVal Value As Double)
            _Beitrag_jaehrl = Value
        End Set
    End Property

    Private _Versicherungssumme As Double = Double.MinValue
    Public Property Versicherungssumme() As Double
        Get
            Return _Versicherungssumme
        End Get
        Set(ByVal Value As Double)
            _Versicherungssumme = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other Boolean field, this defaults to False for both an unset field and a NULL
    ''' column.
    ''' </summary>
    Private _jnVSunbegrenzt As Boolean = False
    Public Property jnVSunbegrenzt() As Boolean
        Get
            Return _jnVSunbegrenzt
        End Get
        Set(ByVal Value As Boolean)
            _jnVSunbegrenzt = Value
        End Set
    End Property

    Private _VSdynamik As Long = Long.MinValue
    Public Property VSdynamik() As Long
        Get
            Return _VSdynamik
        End Get
        Set(ByVal Value As Long)
            _VSdynamik = Value
        End Set
    End Property

    Private _Selbstbeteiligung As String = ""
    Public Property Selbstbeteiligung() As String
        Get
            Return _Selbstbeteiligung
        End Get
        Set(ByVal Value As String)
            _Selbstbeteiligung = Value
        End Set
    End Property

    Private _Intervall As String = ""
    Public Property Intervall() As String
        Get
            Return _Intervall
        End Get
        Set(ByVal Value As String)
            _Intervall = Value
        End Set
    End Property

    Private _Details As String = ""
    Public Property Details() As String
        Get
            Return _Details
        End Get
        Set(ByVal Value As String)
            _Details = Value
        End Set
    End Property

#Region "Daten Lesen"
    ''' <summary>
    ''' Reloads by the ID already set through the property; with Guid.Empty the loader returns at
    ''' once and nothing changes.
    ''' </summary>
    Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Stores the key before loading; an ID with no matching row leaves all other fields untouched,
    ''' because HasRows is false.
    ''' </summary>
    Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        Me._ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Copies each column of the single row with this key into its field, testing for DBNull first
    ''' and falling back to the field's declared default, so a reload resets NULL columns rather
    ''' than keeping older values.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        If _ID = Guid.Empty Then Exit Sub
        Dim Sql As String = "SELECT * FROM Versicherungsangebote WHERE ID = @ID"
        Dim Cmd As New OleDb.OleDbCommand(Sql, oDB.Conn)
        Dim P_ID As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim DR As OleDb.OleDbDataReader = Nothing
        P_ID.Direction = ParameterDirection.Input
        P_ID.Value = _ID
        Cmd.Parameters.Add(P_ID)

        Try
            oDB.Conn.Open()
            ' SingleRow suffices because the WHERE clause is on the key, so at most one row can
            ' match.
            DR = Cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' No row means no assignments at all: values from an earlier load or from the setters
            ' stay in place.
            If DR.HasRows Then
                DR.Read()
                If Not DR.IsDBNull(DR.GetOrdinal("ID__idVertragspartner")) Then
                    _idVertragspartner = CType(DR.Item("ID__idVertragspartner"), Guid)
                Else
                    _idVertragspartner = Guid.Empty
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("lon_VersArt")) Then
                    _VersArt = CType(DR.Item("lon_VersArt"), Long)
                Else
                    _VersArt = Long.MinValue
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Versicherungsart")) Then
                    _Versicherungsart = CType(DR.Item("txt_Versicherungsart"), String)
                Else
                    _Versicherungsart = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("jn__jnHauptleistung")) Then
                    _jnHauptleistung = CType(DR.Item("jn__jnHauptleistung"), Boolean)
                Else
                    _jnHauptleistung = False
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Beschreibung")) Then
                    _Beschreibung = CType(DR.Item("txt_Beschreibung"), String)
                Else
                    _Beschreibung = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Tarif")) Then
                    _Tarif = CType(DR.Item("txt_Tarif"), String)
                Else
                    _Tarif = ""
                End If
                ' The wae_ columns are converted to Double by CType, whatever numeric type the
                ' provider returns for them.
                If Not DR.IsDBNull(DR.GetOrdinal("wae_Beitrag_jaehrl")) Then
                    _Beitrag_jaehrl = CType(DR.Item("wae_Beitrag_jaehrl"), Double)
                Else
                    _Beitrag_jaehrl = Double.MinValue
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("wae_Versicherungssumme")) Then
                    _Versicherungssumme = CType(DR.Item("wae_Versicherungssumme"), Double)
                Else
                    _Versicherungssumme = Double.MinValue
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("jn__jnVSunbegrenzt")) Then
                    _jnVSunbegrenzt = CType(DR.Item("jn__jnVSunbegrenzt"), Boolean)
                Else
                    _jnVSunbegrenzt = False
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("lon_VSdynamik")) Then
                    _VSdynamik = CType(DR.Item("lon_VSdynamik"), Long)
                Else
                    _VSdynamik = Long.MinValue
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Selbstbeteiligung")) Then
                    _Selbstbeteiligung = CType(DR.Item("txt_Selbstbeteiligung"), String)
                Else
                    _Selbstbeteiligung = ""
                End If
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Intervall")) Then
                    _Intervall = CType(DR.Item("txt_Intervall"), String)
                Else
                    _Intervall = ""
                End If
                ' mem_Details is read as a String like the txt_ columns and defaults to an empty
                ' string.
                If Not DR.IsDBNull(DR.GetOrdinal("mem_Details")) Then
                    _Details = CType(DR.Item("mem_Details"), String)
                Else
                    _Details = ""
                End If
            End If
        Catch ex As System.Exception
            ' Errors are reported, not thrown, and the message carries no ID; fields assigned
            ' before the failure keep their new values.
            Class_Fehler.Fehler(ex, "cVersicherungsangebote > DatenLesenAusDB1")
        Finally
            ' Closing in Finally releases the shared connection even when reading fails.
            oDB.Conn.Close()
            If DR IsNot Nothing Then DR.Close()
        End Try


    End Sub
#End Region

#Region "Daten Speichern"
    ''' <summary>
    ''' Uses the caller's transaction and leaves opening, closing and committing to the caller, who
    ''' must have the connection open.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Runs without a transaction and opens oDB.Conn itself, so the connection must not already be
    ''' open.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Rejects Aendern and Loeschen when _ID is Guid.Empty by throwing ArgumentException; Neu
    ''' passes, because it generates its own key further down.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        Dim FU As Integer
        If Aenderart = eAenderArt.Neu Then
            FU = 0 'alles ok
        ElseIf Me._ID = Guid.Empty Then
            FU = 1 'F:ID ist leer
        Else
            FU = 0 'ok
        End If
        If FU <> 0 Then Throw New ArgumentException("_ID ist nicht initialisiert")

        Dim Sql As String = " "
        If Aenderart = eAenderArt.Neu Then
            Sql = "INSERT INTO Versicherungsangebote " & _
                "(ID, ID__idVertragspartner, lon_VersArt, txt_Versicherungsart, jn__jnHauptleistung, txt_Beschreibung, txt_Tarif, wae_Beitrag_jaehrl, wae_Versicherungssumme, jn__jnVSunbegrenzt, lon_VSdynamik, txt_Selbstbeteiligung, txt_Intervall, mem_Details) " & _
                "VALUES (@ID, @idVertragspartner, @VersArt, @Versicherungsart, @jnHauptleistung, @Beschreibung, @Tarif, @Beitrag_jaehrl, @Versicherungssumme, @jnVSunbegrenzt, @VSdynamik, @Selbstbeteiligung, @Intervall, @Details)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            Sql = "UPDATE Versicherungsangebote SET " & _
              "ID__idVertragspartner = @idVertragspartner, " & _
              "lon_VersArt = @VersArt, " & _
              "txt_Versicherungsart = @Versicherungsart, " & _
              "jn__jnHauptleistung = @jnHauptleistung, " & _
              "txt_Beschreibung = @Beschreibung, " & _
              "txt_Tarif = @Tarif, " & _
              "wae_Beitrag_jaehrl = @Beitrag_jaehrl, " & _
              "wae_Versicherungssumme = @Versicherungssumme, " & _
              "jn__jnVSunbegrenzt = @jnVSunbegrenzt, " & _
              "lon_VSdynamik = @VSdynamik, " & _
              "txt_Selbstbeteiligung = @Selbstbeteiligung, " & _
              "txt_Intervall = @Intervall, " & _
              "mem_Details = @Details " & _
           "WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        ' Update and delete embed the current ID as a Guid literal in the SQL text, so @ID is only
        ' ever added for Neu.
        If Aenderart = eAenderArt.Loeschen Then Sql = "DELETE FROM Versicherungsangebote WHERE ID = {Guid {" & ID.ToString & "}}"
        Dim Cmd As New OleDb.OleDbCommand(Sql, oDB.Conn)
        If MitTR Then Cmd.Transaction = TR

        'Parameter Setzen
        If Aenderart <> eAenderArt.Loeschen Then

            ' Parameters are bound by position under OleDb, so this Add order must match the
            ' placeholder order: @ID first for the INSERT, @idVertragspartner first for the
            ' UPDATE.
            With Cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' The generated key overwrites any ID set earlier and stays on the object
                    ' after the insert.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
                End If
                .Add("@idVertragspartner", OleDb.OleDbType.Guid).Value = Service.VorN(_idVertragspartner)
                .Add("@VersArt", OleDb.OleDbType.Integer).Value = Service.VorN(_VersArt)
                .Add("@Versicherungsart", OleDb.OleDbType.VarChar).Value = Service.VorN(_Versicherungsart)
                .Add("@jnHauptleistung", OleDb.OleDbType.Boolean).Value = Service.VorN(_jnHauptleistung)
                .Add("@Beschreibung", OleDb.OleDbType.VarChar).Value = Service.VorN(_Beschreibung)
                .Add("@Tarif", OleDb.OleDbType.VarChar).Value = Service.VorN(_Tarif)
                ' Both Double amounts are passed with the Currency parameter type.
                .Add("@Beitrag_jaehrl", OleDb.OleDbType.Currency).Value = Service.VorN(_Beitrag_jaehrl)
                .Add("@Versicherungssumme", OleDb.OleDbType.Currency).Value = Service.VorN(_Versicherungssumme)
                .Add("@jnVSunbegrenzt", OleDb.OleDbType.Boolean).Value = Service.VorN(_jnVSunbegrenzt)
                .Add("@VSdynamik", OleDb.OleDbType.Integer).Value = Service.VorN(_VSdynamik)
                .Add("@Selbstbeteiligung", OleDb.OleDbType.VarChar).Value = Service.VorN(_Selbstbeteiligung)
                .Add("@Intervall", OleDb.OleDbType.VarChar).Value = Service.VorN(_Intervall)
                .Add("@Details", OleDb.OleDbType.VarChar).Value = Service.VorN(_Details)
            End With
        End If

        'Ausführen
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' The affected row count should be 1. Any other count, for example 0 when the row to
            ' update or delete is gone, only produces a message box; nothing is logged and nothing
            ' is thrown.
            Dim ErgInt As Integer = Cmd.ExecuteNonQuery
            If ErgInt <> 1 Then MsgBox(ErgInt.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            ' Exceptions from ExecuteNonQuery are not caught and propagate to the caller; this
            ' Finally only closes a connection that was opened here.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

#End Region

End Class
