''' <summary>
''' Holds one row of the EinAusEinzeln table in private fields behind plain properties. It loads
''' that row by its ID and writes it back as an insert, update or delete. Each field starts at a
''' sentinel value (Guid.Empty, "", 255, Long.MinValue, Double.MinValue), and loading resets a field
''' to that same sentinel when its column is NULL, so an unset field and a NULL column look the
''' same. Saving passes every field through Service.vorN before binding it. Loading always opens and
''' closes oDB.Conn itself, while saving does so only when no transaction is passed in.
''' </summary>
Public Class cEinAusEinzeln
    Private _ID As Guid
    Private _idFremd As Guid = Guid.Empty
    ''' <summary>
    ''' Nothing for a Date is the default value 01.01.0001 00:00:00, which is also what a NULL
    ''' dat_Datum reads back as.
    ''' </summary>
    Private _Datum As Date = Nothing
    ''' <summary>
    ''' Nothing for a Boolean is False, so a NULL jn__einaus and a stored False end up as the same
    ''' value here.
    ''' </summary>
    Private _einaus As Boolean = Nothing
    Private _Bezeichnung As String = ""
    Private _ArtText As Byte = 255
    Private _Art As Int64 = Long.MinValue
    Private _waehrung As String = ""
    Private _wBrutto As Double = Double.MinValue
    Private _WKurs As Double = Double.MinValue
    Private _eBrutto As Double = Double.MinValue
    Private _Brutto As Double = Double.MinValue
    Private _QuellensteuerP As Double = Double.MinValue
    Private _Netto As Double = Double.MinValue
    Private _sKontoNr As String = ""
    Private _Inhaber As Byte = 255
    Private _sKI As String = ""
    Private _idKI As Guid = Guid.Empty
    Private _idKunde As Guid = Guid.Empty

    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property

    Public Property idFremd() As Guid
        Get
            Return _idFremd
        End Get
        Set(ByVal Value As Guid)
            _idFremd = Value
        End Set
    End Property
    Public Property Datum() As Date
        Get
            Return _Datum
        End Get
        Set(ByVal Value As Date)
            _Datum = Value
        End Set
    End Property
    Public Property einaus() As Boolean
        Get
            Return _einaus
        End Get
        Set(ByVal Value As Boolean)
            _einaus = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal Value As String)
            _Bezeichnung = Value
        End Set
    End Property

    Public Property ArtText() As Byte
        Get
            Return _ArtText
        End Get
        Set(ByVal Value As Byte)
            _ArtText = Value
        End Set
    End Property

    Public Property Art() As Int64
        Get
            Return _Art
        End Get
        Set(ByVal Value As Int64)
            _Art = Value
        End Set
    End Property
    Public Property waehrung() As String
        Get
            Return _waehrung
        End Get
        Set(ByVal Value As String)
            _waehrung = Value
        End Set
    End Property

    Public Property wBrutto() As Double
        Get
            Return _wBrutto
        End Get
        Set(ByVal Value As Double)
            _wBrutto = Value
        End Set
    End Property

    Public Property WKurs() As Double
        Get
            Return _WKurs
        End Get
        Set(ByVal Value As Double)
            _WKurs = Value
        End Set
    End Property

    Public Property eBrutto() As Double
        Get
            Return _eBrutto
        End Get
        Set(ByVal Value As Double)
            _eBrutto = Value
        End Set
    End Property

    Public Property Brutto() As Double
        Get
            Return _Brutto
        End Get
        Set(ByVal Value As Double)
            _Brutto = Value
        End Set
    End Property

    Public Property QuellensteuerP() As Double
        Get
            Return _QuellensteuerP
        End Get
        Set(ByVal Value As Double)
            _QuellensteuerP = Value
        End Set
    End Property

    Public Property Netto() As Double
        Get
            Return _Netto
        End Get
        Set(ByVal Value As Double)
            _Netto = Value
        End Set
    End Property

    Public Property sKontoNr() As String
        Get
            Return _sKontoNr
        End Get
        Set(ByVal Value As String)
            _sKontoNr = Value
        End Set
    End Property

    Public Property Inhaber() As Byte
        Get
            Return _Inhaber
        End Get
        Set(ByVal Value As Byte)
            _Inhaber = Value
        End Set
    End Property

    Public Property sKI() As String
        Get
            Return _sKI
        End Get
        Set(ByVal Value As String)
            _sKI = Value
        End Set
    End Property

    Public Property idKI() As Guid
        Get
            Return _idKI
        End Get
        Set(ByVal Value As Guid)
            _idKI = Value
        End Set
    End Property

    Public Property idKunde() As Guid
        Get
            Return _idKunde
        End Get
        Set(ByVal Value As Guid)
            _idKunde = Value
        End Set
    End Property

    ''' <summary>
    ''' Reloads using the ID the instance already holds. With Guid.Empty nothing is read and all
    ''' fields keep their values.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' The key is stored before the lookup, so the instance takes this ID even when no row matches
    ''' it.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    Private Sub DatenLesenAusDB1()
        ' An empty key has nothing to look up; the fields stay untouched.
        If _ID = Guid.Empty Then Exit Sub

        Dim Cmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM EinAusEinzeln WHERE ID = @ID", oDB.Conn)
        Dim newParam As System.Data.OleDb.OleDbParameter
        Dim Reader As System.Data.OleDb.OleDbDataReader = Nothing

        newParam = New System.Data.OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        newParam.Direction = System.Data.ParameterDirection.Input
        newParam.Value = _ID
        Cmd.Parameters.Add(newParam)

        ' Any failure while opening or reading goes to Class_Fehler.Fehler and is not rethrown. A
        ' caller therefore cannot tell a failed load from a missing row.
        Try
            oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row. ID is the lookup key, so Read is
            ' called only once.
            Reader = Cmd.ExecuteReader(System.Data.CommandBehavior.SingleRow)
            ' When no row matches, every field keeps its previous value instead of being reset to
            ' its sentinel.
            If Reader.HasRows Then
                Reader.Read()
                ' Each column is looked up by name and copied only when it is not DBNull.
                ' Otherwise the field falls back to the sentinel it starts with; for example, a
                ' NULL wae_Netto gives Double.MinValue.
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idFremd")) Then _idFremd = Reader("ID__idFremd") Else _idFremd = Guid.Empty
                If Not Reader.IsDBNull(Reader.GetOrdinal("dat_Datum")) Then _Datum = Reader("dat_Datum") Else _Datum = Nothing
                If Not Reader.IsDBNull(Reader.GetOrdinal("jn__einaus")) Then _einaus = Reader("jn__einaus") Else _einaus = Nothing
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_Bezeichnung")) Then _Bezeichnung = Reader("txt_Bezeichnung") Else _Bezeichnung = ""
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_ArtText")) Then _ArtText = Reader("byt_ArtText") Else _ArtText = 255
                If Not Reader.IsDBNull(Reader.GetOrdinal("lon_Art")) Then _Art = Reader("lon_Art") Else _Art = Long.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_waehrung")) Then _waehrung = Reader("txt_waehrung") Else _waehrung = ""
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_wBrutto")) Then _wBrutto = Reader("wae_wBrutto") Else _wBrutto = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_WKurs")) Then _WKurs = Reader("dbl_WKurs") Else _WKurs = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_eBrutto")) Then _eBrutto = Reader("wae_eBrutto") Else _eBrutto = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_Brutto")) Then _Brutto = Reader("wae_Brutto") Else _Brutto = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("dbl_QuellensteuerP")) Then _QuellensteuerP = Reader("dbl_QuellensteuerP") Else _QuellensteuerP = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("wae_Netto")) Then _Netto = Reader("wae_Netto") Else _Netto = Double.MinValue
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_sKontoNr")) Then _sKontoNr = Reader("txt_sKontoNr") Else _sKontoNr = ""
                If Not Reader.IsDBNull(Reader.GetOrdinal("byt_Inhaber")) Then _Inhaber = Reader("byt_Inhaber") Else _Inhaber = 255
                If Not Reader.IsDBNull(Reader.GetOrdinal("txt_sKI")) Then _sKI = Reader("txt_sKI") Else _sKI = ""
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idKI")) Then _idKI = Reader("ID__idKI") Else _idKI = Guid.Empty
                If Not Reader.IsDBNull(Reader.GetOrdinal("ID__idKunde")) Then _idKunde = Reader("ID__idKunde") Else _idKunde = Guid.Empty

            End If
        Catch ex As Exception : Class_Fehler.Fehler(ex, "cEinAusEinzeln > DatenLesenAusDB1")
        Finally
            ' The Finally block runs on success, on a missing row and after an exception, so the
            ' shared connection does not stay open after a load.
            oDB.Conn.Close()
            If Reader IsNot Nothing Then Reader.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Saves inside the caller's transaction. The caller must already have opened oDB.Conn, because
    ''' in this mode the connection is neither opened nor closed here.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Stand-alone save: the connection is opened just before the single command and closed right
    ''' after it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Builds one SQL statement from Aenderart, binds the fields and runs it. Only Neu, Aendern and
    ''' Loeschen select a statement. For anything other than Neu, a key is required first, as the
    ''' check below enforces.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        If Aenderart <> eAenderArt.Neu AndAlso _ID = Guid.Empty Then      'wenn nicht neuer Datensatz, aber _ID fehlt > nicht weitermachen
            throw NEW ARGUMENTEXCEPTION("cEinAusEinzeln > _DatenSpeichernInDB1 > ID=empty")
        End If

        Dim Cmd As System.Data.OleDb.OleDbCommand
        Dim Changes As Integer
        Dim SQL As String = " "

        If Aenderart = eAenderArt.Neu Then
            sql = "INSERT INTO EinAusEinzeln (ID, ID__idFremd, dat_Datum, jn__einaus, txt_Bezeichnung, byt_ArtText, lon_Art, txt_waehrung, wae_wBrutto, dbl_WKurs, wae_eBrutto, wae_Brutto, dbl_QuellensteuerP, wae_Netto, txt_sKontoNr, byt_Inhaber, txt_sKI, ID__idKI, ID__idKunde) VALUES (@ID, @idFremd, @Datum, @einaus, @Bezeichnung, @ArtText, @Art, @waehrung, @wBrutto, @WKurs, @eBrutto, @Brutto, @QuellensteuerP, @Netto, @sKontoNr, @Inhaber, @sKI, @idKI, @idKunde)"
        ElseIf Aenderart = eAenderArt.Aendern Then
            sql = "UPDATE EinAusEinzeln SET ID__idFremd = @idFremd, dat_Datum = @Datum, jn__einaus = @einaus, txt_Bezeichnung = @Bezeichnung, byt_ArtText = @ArtText, lon_Art = @Art, txt_waehrung = @waehrung, wae_wBrutto = @wBrutto, dbl_WKurs = @WKurs, wae_eBrutto = @eBrutto, wae_Brutto = @Brutto, dbl_QuellensteuerP = @QuellensteuerP, wae_Netto = @Netto, txt_sKontoNr = @sKontoNr, byt_Inhaber = @Inhaber, txt_sKI = @sKI, ID__idKI = @idKI, ID__idKunde = @idKunde WHERE ID = @ID"
        ElseIf Aenderart = eAenderArt.Loeschen Then
            sql = "DELETE FROM EinAusEinzeln WHERE ID = @ID"
        End If

        Cmd = New System.Data.OleDb.OleDbCommand(sql, oDB.Conn)
        ' The command joins the transaction only when MitTR is set; TR is ignored otherwise.
        If MitTR Then Cmd.Transaction = TR

        ' OleDb binds parameters by position, not by name. The parameters are therefore added in
        ' exactly the order their placeholders appear in the SQL text.
        If Aenderart <> eAenderArt.Loeschen Then
            With Cmd.Parameters
                ' For an insert, a fresh key is generated through the ID property, overwriting any
                ' earlier ID. It is bound first because ID is the first column. After the save,
                ' the instance carries the new key, so a later Aendern or Loeschen on it finds the
                ' row.
                If Aenderart = eAenderArt.Neu Then ID = Guid.NewGuid : .Add("@ID", OleDb.OleDbType.Guid).Value = _ID
                ' These 18 field parameters follow the order of the INSERT column list and of the
                ' UPDATE SET list, which are the same.
                .Add("@idFremd", OleDb.OleDbType.Guid).Value = Service.vorN(_idFremd)
                .Add("@Datum", OleDb.OleDbType.[Date]).Value = Service.vorN(_Datum)
                .Add("@einaus", OleDb.OleDbType.Boolean).Value = Service.vorN(_einaus)
                .Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = Service.vorN(_Bezeichnung)
                .Add("@ArtText", OleDb.OleDbType.UnsignedTinyInt).Value = Service.vorN(_ArtText)
                .Add("@Art", OleDb.OleDbType.[Integer]).Value = Service.vorN(_Art)
                .Add("@waehrung", OleDb.OleDbType.VarChar).Value = Service.vorN(_waehrung)
                .Add("@wBrutto", OleDb.OleDbType.Currency).Value = Service.vorN(_wBrutto)
                .Add("@WKurs", OleDb.OleDbType.Double).Value = Service.vorN(_WKurs)
                .Add("@eBrutto", OleDb.OleDbType.Currency).Value = Service.vorN(_eBrutto)
                .Add("@Brutto", OleDb.OleDbType.Currency).Value = Service.vorN(_Brutto)
                .Add("@QuellensteuerP", OleDb.OleDbType.Double).Value = Service.vorN(_QuellensteuerP)
                .Add("@Netto", OleDb.OleDbType.Currency).Value = Service.vorN(_Netto)
                .Add("@sKontoNr", OleDb.OleDbType.VarChar).Value = Service.vorN(_sKontoNr)
                .Add("@Inhaber", OleDb.OleDbType.UnsignedTinyInt).Value = Service.vorN(_Inhaber)
                .Add("@sKI", OleDb.OleDbType.VarChar).Value = Service.vorN(_sKI)
                .Add("@idKI", OleDb.OleDbType.Guid).Value = Service.vorN(_idKI)
                .Add("@idKunde", OleDb.OleDbType.Guid).Value = Service.vorN(_idKunde)
            End With
        End If
        ' In the UPDATE, @ID is the last placeholder, inside the WHERE clause, so it is added
        ' after the 18 field parameters. In the DELETE it is the only placeholder.
        If Aenderart <> eAenderArt.Neu Then Cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = ID

        ' The connection is opened outside the Try block. If Open fails, the Finally block never
        ' runs and the exception goes straight to the caller.
        If Not MitTR Then oDB.Conn.Open()
        Try

            ' ExecuteNonQuery returns the number of affected rows, and exactly one is expected.
            ' For example, an update or delete of an ID no longer in the table returns 0.
            Changes = Cmd.ExecuteNonQuery
            ' A count other than one is shown to the user and written to the error file but does
            ' not throw. The caller carries on as if the save had worked, and a transaction passed
            ' in is not rolled back here.
            If Changes <> 1 Then
                MessageBox.Show(Changes.ToString & " Datensätze geändert/aufgenommen/gelöscht in cEinAusEinzeln." & vbCrLf & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(Changes.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbCrLf & "cEinAusEinzeln" & vbCrLf & "ID: " & _ID.ToString)
            End If

        Finally
            ' Without a transaction, the connection is closed even when execution throws. The
            ' exception itself is not caught here and reaches the caller.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub


End Class
