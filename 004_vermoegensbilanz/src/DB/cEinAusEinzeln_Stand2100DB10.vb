' Holds one row of the EinAusEinzeln table in private fields with matching properties, and moves
' it between memory and the database over oDB.Conn. The read overloads set the key and funnel into
' DatenLesenAusDB1, which copies every column of the matching row and maps NULL columns back to
' the starting sentinel of each field. The save overloads funnel into _DatenSpeichernInDB1, which
' chooses INSERT, UPDATE or DELETE from an eAenderArt value. Both paths can run standalone,
' opening and closing the connection themselves. They can also run inside a caller's
' OleDbTransaction, in which case the connection must already be open and stays open.
Option Explicit On

Imports System.Data.OleDb

Namespace DB
Public Class cEinAusEinzeln_Stand2100DB10

    ''' <summary>
    ''' _ID has no initializer, so it starts as the default Guid; both reading and saving compare it
    ''' with Nothing to tell whether a key has been set.
    ''' </summary>
    Dim _ID As Guid

    ''' <summary>
    ''' The initial values of these fields mark "no value": an empty string, Guid.Empty, 255 for the
    ''' byte fields and MinValue for the numeric fields. DatenLesenAusDB1 writes these same values
    ''' back for NULL columns, so after a read a NULL and an untouched field look alike.
    ''' </summary>
    Dim _idFremd As Guid = Guid.Empty                       'ID__idFremd
    Dim _Datum As Date = Date.MinValue
    Dim _einaus As Boolean = False                          'jn__einaus
    'Ein / Auszahlung
    Dim _Bezeichnung As String = ""                         'txt_Bezeichnung
    Dim _ArtText As Byte = 255                              'byt_ArtText
    Dim _Art As Long = Long.MinValue                        'lon_Art
    Dim _waehrung As String = ""                            'txt_waehrung
    ''' <summary>
    ''' The wae_ fields are bound as Currency when saving and the dbl_ fields as Double.
    ''' </summary>
    Dim _wBrutto As Double = Double.MinValue                'wae_wBrutto
    Dim _WKurs As Double = Double.MinValue                  'dbl_WKurs
    Dim _eBrutto As Double = Double.MinValue                'wae_eBrutto
    Dim _Brutto As Double = Double.MinValue                 'wae_Brutto
    Dim _QuellensteuerP As Double = Double.MinValue         'dbl_QuellensteuerP
    Dim _Netto As Double = Double.MinValue                  'wae_Netto
    Dim _sKontoNr As String = ""                            'txt_sKontoNr
    Dim _Inhaber As Byte = 255                              'byt_Inhaber
    Dim _sKI As String = ""                                 'txt_sKI
    Dim _idKI As Guid = Guid.Empty                          'ID__idKI
    Dim _idKunde As Guid = Guid.Empty                       'ID__idKunde


    ''' <summary>
    ''' ID is the key for every read and for update and delete; a save with eAenderArt.Neu replaces
    ''' it with a freshly generated Guid.
    ''' </summary>
    Property ID() As Guid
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
        Set(ByVal value As Date)
            _Datum = value
        End Set
    End Property

    Public Property einaus() As Boolean
        Get
            Return _einaus
        End Get
        Set(ByVal value As Boolean)
            _einaus = value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal value As String)
            _Bezeichnung = value
        End Set
    End Property

    Public Property ArtText() As Byte
        Get
            Return _ArtText
        End Get
        Set(ByVal value As Byte)
            _ArtText = value
        End Set
    End Property

    Public Property Art() As Long
        Get
            Return _Art
        End Get
        Set(ByVal value As Long)
            _Art = value
        End Set
    End Property

    Public Property waehrung() As String
        Get
            Return _waehrung
        End Get
        Set(ByVal value As String)
            _waehrung = value
        End Set
    End Property

    Public Property wBrutto() As Double
        Get
            Return _wBrutto
        End Get
        Set(ByVal value As Double)
            _wBrutto = value
        End Set
    End Property

    Public Property WKurs() As Double
        Get
            Return _WKurs
        End Get
        Set(ByVal value As Double)
            _WKurs = value
        End Set
    End Property

    Public Property eBrutto() As Double
        Get
            Return _eBrutto
        End Get
        Set(ByVal value As Double)
            _eBrutto = value
        End Set
    End Property

    Public Property Brutto() As Double
        Get
            Return _Brutto
        End Get
        Set(ByVal value As Double)
            _Brutto = value
        End Set
    End Property

    Public Property QuellensteuerP() As Double
        Get
            Return _QuellensteuerP
        End Get
        Set(ByVal value As Double)
            _QuellensteuerP = value
        End Set
    End Property

    Public Property Netto() As Double
        Get
            Return _Netto
        End Get
        Set(ByVal value As Double)
            _Netto = value
        End Set
    End Property

    Public Property sKontoNr() As String
        Get
            Return _sKontoNr
        End Get
        Set(ByVal value As String)
            _sKontoNr = value
        End Set
    End Property

    Public Property Inhaber() As Byte
        Get
            Return _Inhaber
        End Get
        Set(ByVal value As Byte)
            _Inhaber = value
        End Set
    End Property

    Public Property sKI() As String
        Get
            Return _sKI
        End Get
        Set(ByVal value As String)
            _sKI = value
        End Set
    End Property

    Public Property idKI() As Guid
        Get
            Return _idKI
        End Get
        Set(ByVal value As Guid)
            _idKI = value
        End Set
    End Property

    Public Property idKunde() As Guid
        Get
            Return _idKunde
        End Get
        Set(ByVal value As Guid)
            _idKunde = value
        End Set
    End Property

'DBZugriff
    Public Sub DatenLesenAusDB()
        ' Uses the ID already set on the object; without one, nothing is read.
        DatenLesenAusDB1(Nothing, False)
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' The ID is stored first because DatenLesenAusDB1 takes the key from _ID, not from a
        ' parameter.
        _ID = ID
        DatenLesenAusDB1(Nothing, False)
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid, ByVal TR As OleDbTransaction)
        _ID = ID
        ' Inside a transaction the connection must already be open, because DatenLesenAusDB1 then
        ' neither opens nor closes it.
        DatenLesenAusDB1(TR, True)
    End Sub
    Private Sub DatenLesenAusDB1(ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        Dim CmdLesen As OleDbCommand
        Dim CmdPar As OleDbParameter
        Dim DR As OleDbDataReader
        Dim SQL As String

        ' Exits without a message when no key is set, leaving every field as it was.
        If _ID = Nothing Then
            Exit Sub
        End If                                              'ID geliefert?

        ' The key is bound as a Guid parameter instead of being written into the SQL text.
        SQL = "SELECT * FROM EinAusEinzeln WHERE ID = @ID"  'SQL festlegen
        CmdLesen = New OleDbCommand(SQL, oDB.Conn, TR)      'Command anlegen
        CmdPar = New OleDbParameter("@ID", OleDbType.Guid)
        DR = Nothing
        CmdPar.Direction = ParameterDirection.Input         'dem Kommando den Parameter übergeben
        CmdPar.Value = _ID
        CmdLesen.Parameters.Add(CmdPar)
        Try
            ' The connection is opened only for standalone reads; with a transaction it is already
            ' open.
            If MitTR = False Then oDB.Conn.Open()           'Verbindung herstellen
            DR = CmdLesen.ExecuteReader(CommandBehavior.SingleRow)
            ' If no row matches, no field changes, so values from an earlier read or from the
            ' setters remain and the caller gets no sign of it.
            If DR.HasRows Then
                DR.Read()
                ' Every column follows one pattern: a non-NULL value is copied, and a NULL resets
                ' the field to its starting sentinel, so a reused object keeps no stale value for
                ' a NULL column.
                If DR.IsDBNull(DR.GetOrdinal("ID__idFremd")) = False Then
                    _idFremd = DR.Item("ID__idFremd")
                Else : _idFremd = Nothing
                End If

                If DR.IsDBNull(DR.GetOrdinal("dat_Datum")) = False Then
                    ' For Date, Nothing is the same value as the initial Date.MinValue.
                    _Datum = DR.Item("dat_Datum")
                Else : _Datum = Nothing
                End If

                If DR.IsDBNull(DR.GetOrdinal("jn__einaus")) = False Then
                    ' For Boolean, Nothing is False, so a NULL reads the same as a stored False.
                    _einaus = DR.Item("jn__einaus")
                Else : _einaus = Nothing
                End If

                'Ein / Auszahlung
                If DR.IsDBNull(DR.GetOrdinal("txt_Bezeichnung")) = False Then
                    _Bezeichnung = DR.Item("txt_Bezeichnung")
                Else : _Bezeichnung = ""
                End If

                If DR.IsDBNull(DR.GetOrdinal("byt_ArtText")) = False Then
                    _ArtText = DR.Item("byt_ArtText")
                Else : _ArtText = 255
                End If

                If DR.IsDBNull(DR.GetOrdinal("lon_Art")) = False Then
                    _Art = DR.Item("lon_Art")
                Else : _Art = Long.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("txt_waehrung")) = False Then
                    _waehrung = DR.Item("txt_waehrung")
                Else : _waehrung = ""
                End If

                If DR.IsDBNull(DR.GetOrdinal("wae_wBrutto")) = False Then
                    _wBrutto = DR.Item("wae_wBrutto")
                Else : _wBrutto = Double.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("dbl_WKurs")) = False Then
                    _WKurs = DR.Item("dbl_WKurs")
                Else : _WKurs = Double.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("wae_eBrutto")) = False Then
                    _eBrutto = DR.Item("wae_eBrutto")
                Else : _eBrutto = Double.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("wae_Brutto")) = False Then
                    _Brutto = DR.Item("wae_Brutto")
                Else : _Brutto = Double.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("dbl_QuellensteuerP")) = False Then
                    _QuellensteuerP = DR.Item("dbl_QuellensteuerP")
                Else : _QuellensteuerP = Double.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("wae_Netto")) = False Then
                    _Netto = DR.Item("wae_Netto")
                Else : _Netto = Double.MinValue
                End If

                If DR.IsDBNull(DR.GetOrdinal("txt_sKontoNr")) = False Then
                    _sKontoNr = DR.Item("txt_sKontoNr")
                Else : _sKontoNr = ""
                End If

                If DR.IsDBNull(DR.GetOrdinal("byt_Inhaber")) = False Then
                    _Inhaber = DR.Item("byt_Inhaber")
                Else : _Inhaber = 255
                End If

                If DR.IsDBNull(DR.GetOrdinal("txt_sKI")) = False Then
                    _sKI = DR.Item("txt_sKI")
                Else : _sKI = ""
                End If

                If DR.IsDBNull(DR.GetOrdinal("ID__idKI")) = False Then
                    _idKI = DR.Item("ID__idKI")
                Else : _idKI = Nothing
                End If

                If DR.IsDBNull(DR.GetOrdinal("ID__idKunde")) = False Then
                    _idKunde = DR.Item("ID__idKunde")
                Else : _idKunde = Nothing
                End If

            End If

        Catch ex As Exception
            ' The error is reported here and not rethrown, so a failed read raises no exception
            ' for the caller.
            Class_Fehler.Fehler(ex, "cEinAusEinzeln > DatenLesenAusDB1")
        Finally
            ' Closes the connection only when this method opened it; a transaction's connection
            ' stays open for the caller.
            If MitTR = False Then oDB.Conn.Close()
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub

    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction)
        ' Runs inside the caller's transaction; the connection must already be open, because it
        ' will not be opened or closed here.
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        Dim CmdSpei As OleDbCommand
        Dim AnzDS As Integer
        Dim SQL, tx As String
        Dim Pars As OleDbParameterCollection

        ' Update and delete need an existing key. Only a new record may arrive without one,
        ' because its key is generated below.
        If Aenderart <> eAenderArt.Neu AndAlso _ID = Nothing Then 'Parameter?
            Throw New ArgumentException("cEinAusEinzeln > _DatenSpeichernInDB1 > ID=empty")
        End If
        'SQLs definieren
        SQL = " "
        ' Any eAenderArt other than these three leaves SQL as a single space.
        If Aenderart = eAenderArt.Neu Then
            SQL = "INSERT INTO EinAusEinzeln (ID, ID__idFremd, dat_Datum, jn__einaus, txt_Bezeichnung, byt_ArtText, lon_Art, txt_waehrung, wae_wBrutto, dbl_WKurs, wae_eBrutto, wae_Brutto, dbl_QuellensteuerP, wae_Netto, txt_sKontoNr, byt_Inhaber, txt_sKI, ID__idKI, ID__idKunde) VALUES (@ID, @idFremd, @Datum, @einaus, @Bezeichnung, @ArtText, @Art, @waehrung, @wBrutto, @WKurs, @eBrutto, @Brutto, @QuellensteuerP, @Netto, @sKontoNr, @Inhaber, @sKI, @idKI, @idKunde)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            ' The update addresses the row through a Guid literal written into the SQL text, so no
            ' @ID parameter is needed. The 18 parameters added below match its 18 placeholders in
            ' order.
            SQL = "UPDATE EinAusEinzeln SET ID__idFremd = @idFremd, dat_Datum = @Datum, jn__einaus = @einaus, txt_Bezeichnung = @Bezeichnung, byt_ArtText = @ArtText, lon_Art = @Art, txt_waehrung = @waehrung, wae_wBrutto = @wBrutto, dbl_WKurs = @WKurs, wae_eBrutto = @eBrutto, wae_Brutto = @Brutto, dbl_QuellensteuerP = @QuellensteuerP, wae_Netto = @Netto, txt_sKontoNr = @sKontoNr, byt_Inhaber = @Inhaber, txt_sKI = @sKI, ID__idKI = @idKI, ID__idKunde = @idKunde WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        If Aenderart = eAenderArt.Loeschen Then              'D
            ' Delete uses the same Guid literal and needs no parameters.
            SQL = "DELETE FROM EinAusEinzeln WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        CmdSpei = New OleDbCommand(SQL, oDB.Conn)        'Command anlegen
        If MitTR Then
            CmdSpei.Transaction = TR
        End If
        'ggf. bei D nur Pflichtfeld!
        If Aenderart = eAenderArt.Loeschen = False Then 'Parameter spezifizieren
            ' The test above evaluates as (Aenderart = Loeschen) = False, so parameters are built
            ' only for insert and update.
            Pars = CmdSpei.Parameters
            If Aenderart = eAenderArt.Neu Then
                ' The new Guid is set through the ID property before binding, so after an insert
                ' the object carries the new row's key. It keeps that key even if the insert
                ' fails.
                ID = Guid.NewGuid()                         'UID generieren
                Pars.Add("@ID", OleDbType.Guid).Value = ID     'lt. ID
            End If
            ' OleDb binds parameters by position, not by name, so these Add calls must keep the
            ' column order of the INSERT and UPDATE texts. @ID comes first, for inserts only.
            ' Every value passes through VorN before it is bound.
            Pars.Add("@idFremd", OleDbType.Guid).Value = VorN(_idFremd)
            Pars.Add("@Datum", OleDbType.Date).Value = VorN(_Datum)
            Pars.Add("@einaus", OleDbType.Boolean).Value = VorN(_einaus)
            Pars.Add("@Bezeichnung", OleDbType.VarChar).Value = VorN(_Bezeichnung)
            Pars.Add("@ArtText", OleDbType.UnsignedTinyInt).Value = VorN(_ArtText)
            Pars.Add("@Art", OleDbType.Integer).Value = VorN(_Art)
            Pars.Add("@waehrung", OleDbType.VarChar).Value = VorN(_waehrung)
            Pars.Add("@wBrutto", OleDbType.Currency).Value = VorN(_wBrutto)
            Pars.Add("@WKurs", OleDbType.Double).Value = VorN(_WKurs)
            Pars.Add("@eBrutto", OleDbType.Currency).Value = VorN(_eBrutto)
            Pars.Add("@Brutto", OleDbType.Currency).Value = VorN(_Brutto)
            Pars.Add("@QuellensteuerP", OleDbType.Double).Value = VorN(_QuellensteuerP)
            Pars.Add("@Netto", OleDbType.Currency).Value = VorN(_Netto)
            Pars.Add("@sKontoNr", OleDbType.VarChar).Value = VorN(_sKontoNr)
            Pars.Add("@Inhaber", OleDbType.UnsignedTinyInt).Value = VorN(_Inhaber)
            Pars.Add("@sKI", OleDbType.VarChar).Value = VorN(_sKI)
            Pars.Add("@idKI", OleDbType.Guid).Value = VorN(_idKI)
            Pars.Add("@idKunde", OleDbType.Guid).Value = VorN(_idKunde)
            ' Only the local reference is cleared; the parameters stay attached to CmdSpei.
            Pars = Nothing
        End If
        Try
            ' A standalone save opens the connection here; with a transaction, the open connection
            ' belongs to the caller.
            If MitTR = False Then oDB.Conn.Open()           'Verbindung herstellen
            AnzDS = CmdSpei.ExecuteNonQuery()               'und aufnehmen. AnzDS = Anz betroffener DS

            ' Exactly one affected row counts as success. An update or delete whose key is not in
            ' the table returns 0 and ends up here. The method then shows a message and logs the
            ' count with the ID, but it does not throw and returns normally.
            If AnzDS <> 1 Then                              '1 = OK
                tx = AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht in cEinAusEinzeln." & vbCrLf & "Bitte informieren Sie den Softwaresupport."
                MessageBox.Show(tx, "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbCrLf & "cEinAusEinzeln" & vbCrLf & "ID: " & _ID.ToString)
            End If

        Finally
            ' There is no Catch, so unlike DatenLesenAusDB1, database errors reach the caller,
            ' after a standalone connection has been closed.
            If MitTR = False Then oDB.Conn.Close()
        End Try
    End Sub


End Class
End Namespace
