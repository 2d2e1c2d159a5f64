' Loads, inserts, updates and deletes one row of the table EinAusUnreg through OleDb, holding the
' row's columns in private fields that are exposed as plain properties. Reading starts from the
' ID, which is either set beforehand or passed to DatenLesenAusDB, and fills every field from the
' matching row, mapping NULL columns back to the sentinel defaults the fields start with. Saving
' goes through _DatenSpeichernInDB1, which picks INSERT, UPDATE or DELETE from the change kind and
' binds the fields in placeholder order. Both paths use the shared connection oDB.Conn: reading
' always opens and closes it, while saving leaves that to the caller when a transaction is passed.
Imports System.Data.OleDb

''' <summary>
''' An instance with an empty ID counts as not yet stored: reading skips it, and only the Neu save
''' path accepts it.
''' </summary>
Public Class cEinAusUnreg
    'Hier werden die Sachen (als Struktur) gespeichert, die nur in DB Komplett richtig angeordnet werden.
    '   Hier nur die nötigen Funktionen bereitstellen, alle andren Funktionen auf der betreffenden Maske
    Private _ID As Guid
    ''' <summary>
    ''' Date.MinValue, Double.MinValue and Byte.MaxValue serve as the "no value" markers for dates,
    ''' the amount and the month counts, and the read path restores exactly these when a column is
    ''' NULL.
    ''' </summary>
    Private _Datum As Date = Date.MinValue
    Private _Bezeichnung As String = ""
    Private _Betrag As Double = Double.MinValue
    Private _Geschaeft As String = ""
    Private _Kategorie As String = ""
    Private _EinAus As Boolean = False
    Private _Zahlungsart As String = ""
    ''' <summary>
    ''' 255 marks an unset month count, so a stored 255 cannot be told apart from "no value".
    ''' </summary>
    Private _GewLstMon As Byte = Byte.MaxValue
    Private _GarantieMon As Byte = Byte.MaxValue
    Private _GewLst As Date = Date.MinValue
    Private _Garantie As Date = Date.MinValue
    Private _Anschaffung As Boolean = False
    Private _Hausrat As Boolean = False
    Private _Steuerrelevant As Boolean = False
    Private _keinDSchnittRechnen As Boolean = False
    Private _idKunde As Guid = Guid.Empty
    Private _PersNr As Byte = Byte.MaxValue

    ''' <summary>
    ''' The ID selects the row that DatenLesenAusDB() reads and that UPDATE and DELETE target; a Neu
    ''' save overwrites it with a freshly generated key.
    ''' </summary>
    Public Property ID As Guid
        Get
            ID = _ID
        End Get
        Set(value As Guid)
            _ID = value
        End Set
    End Property
    Public Property Datum As Date
        Get
            Datum = _Datum
        End Get
        Set(value As Date)
            _Datum = value
        End Set
    End Property
    Public Property Bezeichnung As String
        Get
            Bezeichnung = _Bezeichnung
        End Get
        Set(value As String)
            _Bezeichnung = value
        End Set
    End Property
    Public Property Betrag As Double
        Get
            Betrag = _Betrag
        End Get
        Set(value As Double)
            _Betrag = value
        End Set
    End Property
    Public Property Geschaeft As String
        Get
            Geschaeft = _Geschaeft
        End Get
        Set(value As String)
            _Geschaeft = value
        End Set
    End Property
    Public Property Kategorie As String
        Get
            Kategorie = _Kategorie
        End Get
        Set(value As String)
            _Kategorie = value
        End Set
    End Property
    Public Property EinAus As Boolean
        Get
            EinAus = _EinAus
        End Get
        Set(value As Boolean)
            _EinAus = value
        End Set
    End Property
    Public Property Zahlungsart As String
        Get
            Zahlungsart = _Zahlungsart
        End Get
        Set(value As String)
            _Zahlungsart = value
        End Set
    End Property
    Public Property GewLstMon As Byte
        Get
            GewLstMon = _GewLstMon
        End Get
        Set(value As Byte)
            _GewLstMon = value
        End Set
    End Property
    Public Property GarantieMon As Byte
        Get
            GarantieMon = _GarantieMon
        End Get
        Set(value As Byte)
            _GarantieMon = value
        End Set
    End Property
    Public Property GewLst As Date
        Get
            GewLst = _GewLst
        End Get
        Set(value As Date)
            _GewLst = value
        End Set
    End Property
    Public Property Garantie As Date
        Get
            Garantie = _Garantie
        End Get
        Set(value As Date)
            _Garantie = value
        End Set
    End Property
    Public Property Anschaffung As Boolean
        Get
            Anschaffung = _Anschaffung
        End Get
        Set(value As Boolean)
            _Anschaffung = value
        End Set
    End Property
    Public Property Hausrat As Boolean
        Get
            Hausrat = _Hausrat
        End Get
        Set(value As Boolean)
            _Hausrat = value
        End Set
    End Property
    Public Property Steuerrelevant As Boolean
        Get
            Steuerrelevant = _Steuerrelevant
        End Get
        Set(value As Boolean)
            _Steuerrelevant = value
        End Set
    End Property
    Public Property keinDSchnittRechnen As Boolean
        Get
            keinDSchnittRechnen = _keinDSchnittRechnen
        End Get
        Set(value As Boolean)
            _keinDSchnittRechnen = value
        End Set
    End Property
    Public Property idKunde As Guid
        Get
            idKunde = _idKunde
        End Get
        Set(value As Guid)
            _idKunde = value
        End Set
    End Property
    Public Property PersNr As Byte
        Get
            PersNr = _PersNr
        End Get
        Set(value As Byte)
            _PersNr = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the row for the ID already held; nothing happens while it is empty.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Sets the key first, so it stays changed even if no row matches.
    ''' </summary>
    Public Sub DatenLesenAusDB(ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' Die Daten des Eingabe-/Auszahlungformulars anhand einer ID herauslesen
        Dim oCMD As OleDbCommand
        Dim OR_ As OleDbDataReader
        Dim sSQL As String
        Dim param As OleDbParameter
        ' A Guid compared with Nothing means Guid.Empty, so no query runs and all fields keep
        ' their values.
        If _ID = Nothing Then Exit Sub
        sSQL = "SELECT * FROM EinAusUnreg WHERE ID = @ID"
        ' oDB.Conn is expected to be closed on entry; if it is already open, Open throws and the
        ' error goes to Fehler.
        oCMD = New OleDbCommand(sSQL, oDB.Conn)
        param = New OleDbParameter("@ID", OleDbType.Guid)
        OR_ = Nothing

        param.Direction = ParameterDirection.Input
        param.Value = _ID
        oCMD.Parameters.Add(param)
        Try
            oDB.Conn.Open()
            ' SingleRow fits because ID is the lookup key, and only the first row is read.
            OR_ = oCMD.ExecuteReader(CommandBehavior.SingleRow)
            ' When no row matches, no field is touched and no error is reported, so the object
            ' keeps the values of whatever was loaded or set before.
            If OR_.HasRows Then
                OR_.Read()
                If Not OR_.IsDBNull(OR_.GetOrdinal("dat_Datum")) Then
                    ' Item returns Object, which is converted implicitly; a column of an
                    ' unexpected type throws, and fields read up to that point keep their new
                    ' values.
                    _Datum = OR_.Item("dat_Datum")
                Else
                    ' Nothing for a Date is Date.MinValue, the same marker the field starts with;
                    ' the same holds for Guid.Empty in _idKunde below.
                    _Datum = Nothing
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("txt_Bezeichnung")) Then
                    _Bezeichnung = OR_.Item("txt_Bezeichnung")
                Else
                    _Bezeichnung = ""
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("wae_Betrag")) Then
                    ' The currency column arrives as a decimal-like value and is narrowed to
                    ' Double here.
                    _Betrag = OR_.Item("wae_Betrag")
                Else
                    _Betrag = Double.MinValue
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("txt_Geschaeft")) Then
                    _Geschaeft = OR_.Item("txt_Geschaeft")
                Else
                    _Geschaeft = ""
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("txt_Kategorie")) Then
                    _Kategorie = OR_.Item("txt_Kategorie")
                Else
                    _Kategorie = ""
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("jn__EinAus")) Then
                    _EinAus = OR_.Item("jn__EinAus")
                Else
                    _EinAus = False
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("txt_Zahlungsart")) Then
                    _Zahlungsart = OR_.Item("txt_Zahlungsart")
                Else
                    _Zahlungsart = ""
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("byt_GewLstMon")) Then
                    ' A stored value outside 0 to 255 fails the Byte conversion and ends the read
                    ' at this column.
                    _GewLstMon = OR_.Item("byt_GewLstMon")
                Else
                    _GewLstMon = Byte.MaxValue
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("byt_GarantieMon")) Then
                    _GarantieMon = OR_.Item("byt_GarantieMon")
                Else
                    _GarantieMon = Byte.MaxValue
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("dat_GewLst")) Then
                    _GewLst = OR_.Item("dat_GewLst")
                Else
                    _GewLst = Nothing
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("dat_Garantie")) Then
                    _Garantie = OR_.Item("dat_Garantie")
                Else
                    _Garantie = Nothing
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("jn__Anschaffung")) Then
                    _Anschaffung = OR_.Item("jn__Anschaffung")
                Else
                    _Anschaffung = False
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("jn__Hausrat")) Then
                    _Hausrat = OR_.Item("jn__Hausrat")
                Else
                    _Hausrat = False
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("jn__Steuerrelevant")) Then
                    _Steuerrelevant = OR_.Item("jn__Steuerrelevant")
                Else
                    _Steuerrelevant = False
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("jn__keinDSchnittRechnen")) Then
                    _keinDSchnittRechnen = OR_.Item("jn__keinDSchnittRechnen")
                Else
                    _keinDSchnittRechnen = False
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("ID__idKunde")) Then
                    _idKunde = OR_.Item("ID__idKunde")
                Else
                    _idKunde = Nothing
                End If
                If Not OR_.IsDBNull(OR_.GetOrdinal("byt_PersNr")) Then
                    _PersNr = OR_.Item("byt_PersNr")
                Else
                    _PersNr = Byte.MaxValue
                End If
            End If
        Catch ex As Exception
            ' Errors are reported through Fehler and swallowed, so the caller gets no sign that
            ' the read failed or stopped part-way.
            Fehler(ex, "cEinAusUnreg > DatenLesenAusDB1")
        Finally
            ' Runs on success and failure alike, so every read leaves the shared connection
            ' closed.
            oDB.Conn.Close()
            If OR_ IsNot Nothing Then OR_.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The caller must already have opened oDB.Conn and started TR on it; this path neither opens
    ''' nor closes the connection.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(Aenderart As eAenderArt, TR As OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction, the save opens and closes the connection itself.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(Aenderart As eAenderArt, TR As OleDbTransaction, MitTR As Boolean)
        ' UPDATE and DELETE locate the row by ID, so without a key they are refused before any SQL
        ' is built.
        If Not (Aenderart = eAenderArt.Neu) AndAlso (_ID = Nothing) Then
            Throw New ArgumentException("cEinAusUnreg > _DatenSpeichernInDB1 > ID=empty")
        End If

        Dim sSQL As String
        Dim cmd As OleDbCommand
        Dim DSzahl As Integer
        Dim param As OleDbParameterCollection

        sSQL = " "
        If Aenderart = eAenderArt.Neu Then
            ' OleDb binds parameters by position, so the placeholder order here must match the
            ' order of the Add calls below: 18 placeholders, starting with @ID.
            sSQL = "INSERT INTO EinAusUnreg (ID, dat_Datum, txt_Bezeichnung, wae_Betrag, txt_Geschaeft, " _
            & "txt_Kategorie, jn__EinAus, txt_Zahlungsart, byt_GewLstMon, byt_GarantieMon, dat_GewLst, dat_Garantie, " _
            & "jn__Anschaffung, jn__Hausrat, jn__Steuerrelevant, jn__keinDSchnittRechnen, ID__idKunde, byt_PersNr) VALUES (@ID, " _
            & "@Datum, @Bezeichnung, @Betrag, @Geschaeft, @Kategorie, @EinAus, @Zahlungsart, @GewLstMon, " _
            & "@GarantieMon, @GewLst, @Garantie, @Anschaffung, @Hausrat, @Steuerrelevant, @keinDSchnittRechnen, @idKunde, @PersNr)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            sSQL = "UPDATE EinAusUnreg SET dat_Datum = @Datum, txt_Bezeichnung = @Bezeichnung, " _
            & "wae_Betrag = @Betrag, txt_Geschaeft = @Geschaeft, txt_Kategorie = @Kategorie, " _
            & "jn__EinAus = @EinAus, txt_Zahlungsart = @Zahlungsart, byt_GewLstMon = @GewLstMon, " _
            & "byt_GarantieMon = @GarantieMon, dat_GewLst = @GewLst, dat_Garantie = @Garantie, " _
            & "jn__Anschaffung = @Anschaffung, jn__Hausrat = @Hausrat, jn__Steuerrelevant = @Steuerrelevant, jn__keinDSchnittRechnen = @keinDSchnittRechnen, ID__idKunde = @idKunde, byt_PersNr = @PersNr" _
            & " WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        If Aenderart = eAenderArt.Loeschen Then
            ' DELETE binds no parameters, and the key again comes from the literal.
            sSQL = "DELETE FROM EinAusUnreg WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        cmd = New OleDbCommand(sSQL, oDB.Conn)

        If MitTR Then
            cmd.Transaction = TR
        End If
        If Not Aenderart = eAenderArt.Loeschen Then
            param = cmd.Parameters
            If Aenderart = eAenderArt.Neu Then
                ' Neu always replaces any existing ID with a new Guid, so after the insert the
                ' object carries the key needed for later Aendern or Loeschen calls.
                ID = System.Guid.NewGuid
                param.Add("@ID", OleDbType.Guid).Value = ID
            End If
            ' Each field passes through VorN before binding, in the same sequence as the
            ' placeholders for both INSERT and UPDATE, where the missing @ID keeps the count at
            ' 17.
            param.Add("@Datum", OleDbType.Date).Value = VorN(_Datum)
            param.Add("@Bezeichnung", OleDbType.VarChar).Value = VorN(_Bezeichnung)
            ' The amount is bound as Currency although the field is a Double.
            param.Add("@Betrag", OleDbType.Currency).Value = VorN(_Betrag)
            param.Add("@Geschaeft", OleDbType.VarChar).Value = VorN(_Geschaeft)
            param.Add("@Kategorie", OleDbType.VarChar).Value = VorN(_Kategorie)
            param.Add("@EinAus", OleDbType.Boolean).Value = VorN(_EinAus)
            param.Add("@Zahlungsart", OleDbType.VarChar).Value = VorN(_Zahlungsart)
            param.Add("@GewLstMon", OleDbType.UnsignedTinyInt).Value = VorN(_GewLstMon)
            param.Add("@GarantieMon", OleDbType.UnsignedTinyInt).Value = VorN(_GarantieMon)
            param.Add("@GewLst", OleDbType.Date).Value = VorN(_GewLst)
            param.Add("@Garantie", OleDbType.Date).Value = VorN(_Garantie)
            param.Add("@Anschaffung", OleDbType.Boolean).Value = VorN(_Anschaffung)
            param.Add("@Hausrat", OleDbType.Boolean).Value = VorN(_Hausrat)
            param.Add("@Steuerrelevant", OleDbType.Boolean).Value = VorN(_Steuerrelevant)
            param.Add("@keinDSchnittRechnen", OleDbType.Boolean).Value = VorN(_keinDSchnittRechnen)
            param.Add("@idKunde", OleDbType.Guid).Value = VorN(_idKunde)
            param.Add("@PersNr", OleDbType.UnsignedTinyInt).Value = VorN(_PersNr)
            param = Nothing
        End If

        If Not MitTR Then
            ' The connection is opened outside the Try, so a failed Open propagates to the caller
            ' without a Close.
            oDB.Conn.Open()
        End If
        Try
            ' Errors from executing the statement are not caught here; they reach the caller after
            ' the Finally has run.
            DSzahl = cmd.ExecuteNonQuery
            ' A row count other than 1 only raises a message box and does not throw, so an UPDATE
            ' or DELETE for an ID no longer in the table reports "0 Datensätze …", and a caller
            ' holding a transaction is not told.
            If Not DSzahl = 1 Then
                MsgBox(DSzahl.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
        Finally
            ' With a transaction, closing is left to the caller, who still needs the open
            ' connection to commit or roll back.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub
End Class
