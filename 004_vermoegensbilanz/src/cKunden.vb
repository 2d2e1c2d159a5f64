''' <summary>
''' Holds one row of the Kunden table and reads or writes it through oDB.Conn. A private read
''' routine fills the fields by ID and maps NULL columns to default values. A private save routine
''' issues an INSERT, UPDATE or DELETE built from the current field values. Unlike cCash, reading
''' can also run inside a caller's transaction, in which case the connection is neither opened nor
''' closed here. The ID must be set before reading, updating or deleting, while a Neu save generates
''' it.
''' </summary>
Public Class cKunden


    Private _ID As Guid
    Private _name As String = ""
    Private _kategorie As String = ""
    ''' <summary>
    ''' Byte.MaxValue (255) marks a missing byt_bkategorie. It is the initial value and also what a
    ''' NULL column is read back as, so it cannot be told apart from a stored 255.
    ''' </summary>
    Private _bkategorie As Byte = Byte.MaxValue
    ''' <summary>
    ''' Date.MinValue marks a missing value in the same way for Anlage, LAenderung and aktualisiert.
    ''' </summary>
    Private _Anlage As Date = Date.MinValue
    Private _LAenderung As Date = Date.MinValue
    Private _LUser As String = ""
    Private _UserAnlage As String = ""
    Private _aktualisiert As Date = Date.MinValue
    Private _idBetreuer As Guid = Guid.Empty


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

    Public Property name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Property kategorie() As String
        Get
            Return _kategorie
        End Get
        Set(ByVal value As String)
            _kategorie = value
        End Set
    End Property

    Public Property bkategorie() As Byte
        Get
            Return _bkategorie
        End Get
        Set(ByVal value As Byte)
            _bkategorie = value
        End Set
    End Property

    Public Property Anlage() As Date
        Get
            Return _Anlage
        End Get
        Set(ByVal value As Date)
            _Anlage = value
        End Set
    End Property

    Public Property LAenderung() As Date
        Get
            Return _LAenderung
        End Get
        Set(ByVal value As Date)
            _LAenderung = value
        End Set
    End Property

    Public Property LUser() As String
        Get
            Return _LUser
        End Get
        Set(ByVal value As String)
            _LUser = value
        End Set
    End Property

    Public Property UserAnlage() As String
        Get
            Return _UserAnlage
        End Get
        Set(ByVal value As String)
            _UserAnlage = value
        End Set
    End Property

    Public Property aktualisiert() As Date
        Get
            Return _aktualisiert
        End Get
        Set(ByVal value As Date)
            _aktualisiert = value
        End Set
    End Property

    Public Property idBetreuer() As Guid
        Get
            Return _idBetreuer
        End Get
        Set(ByVal value As Guid)
            _idBetreuer = value
        End Set
    End Property


    '##################################################
    '###
    '### DB-Methoden
    '### ***********
    '### jeweils 2 Ueberladungen:
    '##############################################
    Public Sub DatenLesenAusDB()
        ' The overloads without a transaction pass Nothing and MitTR False, so the read opens and
        ' closes oDB.Conn itself.
        DatenLesenAusDB1(Nothing, False)
    End Sub

    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1(Nothing, False)
    End Sub

    '# Eigene Connection in Transakt. einbinden
    Public Sub DatenLesenAusDB(ByVal ID As Guid, ByVal TR As OleDb.OleDbTransaction)
        ' For use inside a transaction, oDB.Conn must already be open with TR pending, because the
        ' read then leaves opening and closing to the caller.
        _ID = ID
        DatenLesenAusDB1(TR, True)
    End Sub


    '###############################################
    '### Hauptroutinen
    Private Sub DatenLesenAusDB1(ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)

        ' An empty ID returns at once and leaves all fields unchanged.
        If _ID = Guid.Empty Then Exit Sub

        Dim l_DBCmd As OleDb.OleDbCommand
        Dim l_DBReader As OleDb.OleDbDataReader
        Dim ld_param As OleDb.OleDbParameter
        Dim l_sql As String

        l_sql = "SELECT * FROM Kunden WHERE ID = @ID"
        ' TR is passed even when it is Nothing. The command then simply has no transaction, which
        ' is what the own-connection path needs.
        l_DBCmd = New OleDb.OleDbCommand(l_sql, oDB.Conn, TR)
        ld_param = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        l_DBReader = Nothing

        ld_param.Direction = ParameterDirection.Input
        ld_param.Value = _ID
        l_DBCmd.Parameters.Add(ld_param)

        Try
            If Not MitTR Then
                oDB.Conn.Open()
            End If

            l_DBReader = l_DBCmd.ExecuteReader(CommandBehavior.SingleRow)

            ' If no row matches, the fields keep their previous values. The ID column is not read
            ' back because it is the search key.
            If l_DBReader.HasRows Then
                l_DBReader.Read()

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("txt_name")) Then
                    _name = CStr(l_DBReader("txt_name"))
                Else
                    _name = ""
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("txt_kategorie")) Then
                    _kategorie = CStr(l_DBReader("txt_kategorie"))
                Else
                    _kategorie = ""
                End If

                ' CByte throws an OverflowException for a stored value above 255. Like any other
                ' conversion error it lands in the Catch below, and the later fields stay unread.
                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("byt_bkategorie")) Then
                    _bkategorie = CByte(l_DBReader("byt_bkategorie"))
                Else
                    _bkategorie = Byte.MaxValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("dat_Anlage")) Then
                    _Anlage = CDate(l_DBReader("dat_Anlage"))
                Else
                    _Anlage = Date.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("dat_LAenderung")) Then
                    _LAenderung = CDate(l_DBReader("dat_LAenderung"))
                Else
                    _LAenderung = Date.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("txt_LUser")) Then
                    _LUser = CStr(l_DBReader("txt_LUser"))
                Else
                    _LUser = ""
                End If


                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("txt_UserAnlage")) Then
                    _UserAnlage = CStr(l_DBReader("txt_UserAnlage"))
                Else
                    _UserAnlage = ""
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("dat_aktualisiert")) Then
                    _aktualisiert = CDate(l_DBReader("dat_aktualisiert"))
                Else
                    _aktualisiert = Date.MinValue
                End If

                If Not l_DBReader.IsDBNull(l_DBReader.GetOrdinal("id__idBetreuer")) Then
                    _idBetreuer = CType(l_DBReader("id__idBetreuer"), Guid)
                Else
                    _idBetreuer = Guid.Empty
                End If

            End If

        Catch ex As Exception

            ' Exceptions are handed to Fehler and not rethrown, so a caller, even one inside a
            ' transaction, gets no signal that the read failed.
            Fehler(ex, "cKunden > DatenLesenAusDB1")

        Finally
            ' The caller's connection stays open so that its transaction can continue.
            If Not MitTR Then
                oDB.Conn.Close()
            End If
            If l_DBReader IsNot Nothing Then l_DBReader.Close()

        End Try

    End Sub


    ''##################################################
    ''###
    ''### Speichern
    ''### Insert, Update, DELETE
    ''### 2 Ueberladungen (mitTR, ohneTR(Eigene Connection)
    ''##################################################
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, _
                                  ByVal TR As System.Data.OleDb.OleDbTransaction)
        ' Attaches the caller's transaction and expects oDB.Conn to be open already. The
        ' connection is not closed here.
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub


    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, _
                                    ByVal TR As System.Data.OleDb.OleDbTransaction, _
                                    ByVal MitTR As Boolean)


        '############
        '### Pruefen, ob Parameter richtig sind
        Dim l_Fehler As Integer

        ' Neu is always accepted because the ID is generated below. Aendern and Loeschen need a
        ' non-empty ID, and any non-zero l_Fehler counts as True.
        If Aenderart = eAenderArt.Neu OrElse Not _ID = Guid.Empty Then
            l_Fehler = 0
        Else
            l_Fehler = 1
        End If

        If l_Fehler Then
            Throw New ArgumentException("cKunden > _DatenSpeichernInDB1 > ID=empty")
        End If

        '###########################
        '### SQL Text 
        Dim l_sql As String = " "

        If Aenderart = eAenderArt.Neu Then
            ' ID comes first in the INSERT list because OleDb binds by position and, for Neu, @ID
            ' is the first parameter added below.
            l_sql = "INSERT INTO Kunden (ID, txt_name, txt_kategorie, byt_bkategorie, " & _
                                        "dat_Anlage, dat_LAenderung, txt_LUser, txt_UserAnlage, " & _
                                        "dat_aktualisiert, id__idBetreuer) " & _
                        "VALUES (@ID, @name, @kategorie, @bkategorie, " & _
                                "@Anlage, @LAenderung, @LUser, @UserAnlage, " & _
                                "@aktualisiert, @idBetreuer)"

        End If

        If Aenderart = eAenderArt.Aendern Then
            ' Every column except ID is overwritten, including the Anlage and UserAnlage creation
            ' fields. The object must hold their loaded values before an Aendern save, or they are
            ' replaced by the defaults.
            l_sql = "UPDATE Kunden SET txt_name = @name, txt_kategorie = @kategorie, byt_bkategorie = @bkategorie, " & _
                                      "dat_Anlage = @Anlage, dat_LAenderung = @LAenderung, txt_LUser = @LUser, " & _
                                      "txt_UserAnlage = @UserAnlage, dat_aktualisiert = @aktualisiert, " & _
                                      "id__idBetreuer = @idBetreuer " & _
                    "WHERE ID = @ID"
        End If


        If Aenderart = eAenderArt.Loeschen Then
            l_sql = "DELETE FROM Kunden WHERE ID = @ID"
        End If

        '########################
        '### Verbindung und Command initiieren
        Dim l_DBCmd As System.Data.OleDb.OleDbCommand
        l_DBCmd = New System.Data.OleDb.OleDbCommand(l_sql, oDB.Conn)

        If MitTR Then
            ' Enlists the command in the pending transaction on the shared connection, which OleDb
            ' requires before it will execute the command.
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
                ' A new Guid replaces any existing ID on each Neu save. It stays on the object, so
                ' later Aendern or Loeschen calls address the inserted row.
                Me.ID = Guid.NewGuid
                l_params.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
            End If

            '###########
            '### alle anderen
            l_params.Add("@name", OleDb.OleDbType.VarChar).Value = VorN(_name)
            ' These Adds run in the order name, kategorie, bkategorie, Anlage, LAenderung, LUser,
            ' UserAnlage, aktualisiert, idBetreuer. This matches both the VALUES list after @ID
            ' and the SET list before WHERE, so changing either list means changing this order
            ' too.
            l_params.Add("@kategorie", OleDb.OleDbType.VarChar).Value = VorN(_kategorie)
            l_params.Add("@bkategorie", OleDb.OleDbType.TinyInt).Value = VorN(_bkategorie)
            l_params.Add("@Anlage", OleDb.OleDbType.Date).Value = VorN(_Anlage)
            l_params.Add("@LAenderung", OleDb.OleDbType.Date).Value = VorN(_LAenderung)
            l_params.Add("@LUser", OleDb.OleDbType.VarChar).Value = VorN(_LUser)
            l_params.Add("@UserAnlage", OleDb.OleDbType.VarChar).Value = VorN(_UserAnlage)
            l_params.Add("@aktualisiert", OleDb.OleDbType.Date).Value = VorN(_aktualisiert)
            l_params.Add("@idBetreuer", OleDb.OleDbType.Guid).Value = VorN(_idBetreuer)

            l_params = Nothing

        End If

        '########################
        '### ID fuer WHERE als letzter Parameter
        If Aenderart = eAenderArt.Aendern OrElse Aenderart = eAenderArt.Loeschen Then
            ' Added last so that it lines up, by position, with WHERE ID = @ID after the nine SET
            ' values.
            l_DBCmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
        End If


        ' Opened outside the Try, so a failed Open propagates directly and the Finally never tries
        ' to close a connection that did not open.
        If Not MitTR Then
            oDB.Conn.Open()
        End If
        Try

        Dim l_ret As Integer

        l_ret = l_DBCmd.ExecuteNonQuery
        ' Any count other than one is shown and logged but does not throw, for example 0 when the
        ' ID is not in Kunden, so a surrounding transaction carries on.
        If Not l_ret = 1 Then
            MessageBox.Show(l_ret.ToString & " Datensätze geändert/aufgenommen/gelöscht in cKunden." & vbNewLine & _
                            "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
            SchreibeInFehlerdatei(l_ret.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                                "cKunden" & vbNewLine & _
                                "ID: " & Me.ID.ToString)
        End If

        Finally
        ' Closes the routine's own connection whether ExecuteNonQuery succeeded or threw. An
        ' exception still propagates to the caller.
        If Not MitTR Then
            oDB.Conn.Close()
        End If
        End Try

    End Sub


End Class
