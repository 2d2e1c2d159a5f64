' Holds one row of the Vertragspartner table in memory, loads it by ID over the shared connection
' oDB.Conn, and writes it back as an insert, update or delete chosen by eAenderArt. Loading, and
' saving without a transaction, open and close oDB.Conn themselves. Saving with a transaction
' leaves opening and closing the connection to the caller. A new record gets a freshly generated
' Guid during saving, so its ID is only known after the insert. A shared function adds up how many
' rows in Vertrag, Grundbuch and Freistellungsauftraege point to a given partner.
Option Explicit On

''' <summary> Klasse für die Daten der Tabelle Vertragspartner </summary>
''' <remarks> nur die absolut wichtigsten Grunddaten dieses Vertragspartners speichern, _Anrede,_Firma1,_Firma2,_Strasse,_PLZ,_Ort,_Land,_Telefon,_Telefon2,_Handy,_Telefax,_eMail,_URL
''' </remarks>
Public Class cVertragspartner
    ''' <summary>
    ''' Key of the row; an empty Guid means no row is attached, so loading does nothing and saving
    ''' with anything other than Neu throws.
    ''' </summary>
    Public Property ID As Guid
    Public Property Anrede As String = ""
    Public Property Firma1 As String = ""
    Public Property Firma2 As String = ""
    Public Property Zusatz As String = ""
    Public Property Strasse As String = ""
    Public Property PLZ As String = ""
    Public Property Ort As String = ""
    Public Property Land As String = ""
    Public Property Telefon As String = ""
    Public Property Telefon2 As String = ""
    Public Property Handy As String = ""
    Public Property Telefax As String = ""
    Public Property eMail As String = ""
    Public Property URL As String = ""
    Public Property Memo As String = ""
    ''' <summary>
    ''' After loading, MinValue in BLZ, ZASTFreibetrag and ZASTFreibetragdatum marks a NULL column,
    ''' just as "" does for the texts; these values are handed to VorN unchanged when saving.
    ''' </summary>
    Public Property BLZ As Long = Long.MinValue
    Public Property ZASTFreibetrag As Double = Double.MinValue
    Public Property ZASTFreibetragdatum As Date = Date.MinValue
    'nur für Netto-Bankvertreiber wichtig, nach einem Freibetrag kommen 25%ZAST

#Region " Optionen "
    Public Property Kurzbezeichnung As String = ""
    Public Property Auslandsbank As Boolean = False
    Public Property jnKI As Boolean = False
    Public Property jnVersich As Boolean = False
#End Region


#Region " Sub DatenLesenAusDB "
    ''' <summary>
    ''' Reloads the row for the ID already set; nothing happens if ID is empty.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' The ID is stored before reading and stays set even if no row matches; in that case every
    ''' other property keeps its previous value.
    ''' </summary>
    Public Overloads Sub DatenLesenAusDB(ByVal ID As Guid)
        Me.ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Expects oDB.Conn to be closed on entry, since it opens the connection itself, and always
    ''' leaves it closed through the Finally block.
    ''' </summary>
    Private Overloads Sub DatenLesenAusDB1()
        ' Comparing a Guid with Nothing compares it with Guid.Empty.
        If Me.ID = Nothing Then Exit Sub
        Dim sql As String
        sql = "SELECT * FROM Vertragspartner WHERE ID = @ID"
        Dim CMD As New OleDb.OleDbCommand(sql, oDB.Conn)
        Dim PAR_ID As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim R As OleDb.OleDbDataReader = Nothing
        PAR_ID.Direction = ParameterDirection.Input
        PAR_ID.Value = Me.ID
        CMD.Parameters.Add(PAR_ID)
        Try
            oDB.Conn.Open()
            ' SingleRow reads only the first matching row; ID is the key, so at most one is
            ' expected.
            R = CMD.ExecuteReader(CommandBehavior.SingleRow)
            If R.HasRows Then
                R.Read()
                ' Every column follows the same pattern: NULL becomes "", MinValue or False, so no
                ' property holds Nothing after a row is loaded. The column prefixes (txt_, mem_,
                ' lon_, wae_, dat_, jn__) show the stored type.
                If Not R.IsDBNull(R.GetOrdinal("txt_Anrede")) Then
                    Me.Anrede = CType(R.Item("txt_Anrede"), String)
                Else
                    Me.Anrede = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Firma1")) Then
                    Me.Firma1 = CType(R.Item("txt_Firma1"), String)
                Else
                    Me.Firma1 = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Firma2")) Then
                    Me.Firma2 = CType(R.Item("txt_Firma2"), String)
                Else
                    Me.Firma2 = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Zusatz")) Then
                    Me.Zusatz = CType(R.Item("txt_Zusatz"), String)
                Else
                    Me.Zusatz = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Strasse")) Then
                    Me.Strasse = CType(R.Item("txt_Strasse"), String)
                Else
                    Me.Strasse = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_PLZ")) Then
                    Me.PLZ = CType(R.Item("txt_PLZ"), String)
                Else
                    Me.PLZ = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Ort")) Then
                    Me.Ort = CType(R.Item("txt_Ort"), String)
                Else
                    Me.Ort = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Land")) Then
                    Me.Land = CType(R.Item("txt_Land"), String)
                Else
                    Me.Land = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Telefon")) Then
                    Me.Telefon = CType(R.Item("txt_Telefon"), String)
                Else
                    Me.Telefon = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Telefon2")) Then
                    Me.Telefon2 = CType(R.Item("txt_Telefon2"), String)
                Else
                    Me.Telefon2 = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Handy")) Then
                    Me.Handy = CType(R.Item("txt_Handy"), String)
                Else
                    Me.Handy = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Telefax")) Then
                    Me.Telefax = CType(R.Item("txt_Telefax"), String)
                Else
                    Me.Telefax = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_eMail")) Then
                    Me.eMail = CType(R.Item("txt_eMail"), String)
                Else
                    Me.eMail = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_URL")) Then
                    Me.URL = CType(R.Item("txt_URL"), String)
                Else
                    Me.URL = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("mem_Memo")) Then
                    Me.Memo = CType(R.Item("mem_Memo"), String)
                Else
                    Me.Memo = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("lon_BLZ")) Then
                    ' The value is cast to Long; a column type that cannot convert raises an
                    ' exception here, which is then handled by the Catch below.
                    Me.BLZ = CType(R.Item("lon_BLZ"), Long)
                Else
                    Me.BLZ = Long.MinValue
                End If
                If Not R.IsDBNull(R.GetOrdinal("wae_ZASTFreibetrag")) Then
                    Me.ZASTFreibetrag = CType(R.Item("wae_ZASTFreibetrag"), Double)
                Else
                    Me.ZASTFreibetrag = Double.MinValue
                End If
                If Not R.IsDBNull(R.GetOrdinal("dat_ZASTFreibetragdatum")) Then
                    Me.ZASTFreibetragdatum = CType(R.Item("dat_ZASTFreibetragdatum"), Date)
                Else
                    Me.ZASTFreibetragdatum = Date.MinValue
                End If
                If Not R.IsDBNull(R.GetOrdinal("txt_Kurzbezeichnung")) Then
                    Me.Kurzbezeichnung = CType(R.Item("txt_Kurzbezeichnung"), String)
                Else
                    Me.Kurzbezeichnung = ""
                End If
                If Not R.IsDBNull(R.GetOrdinal("jn__Auslandsbank")) Then
                    Me.Auslandsbank = CType(R.Item("jn__Auslandsbank"), Boolean)
                Else
                    Me.Auslandsbank = False
                End If
                If Not R.IsDBNull(R.GetOrdinal("jn__jnKI")) Then
                    Me.jnKI = CType(R.Item("jn__jnKI"), Boolean)
                Else
                    Me.jnKI = False
                End If
                If Not R.IsDBNull(R.GetOrdinal("jn__jnVersich")) Then
                    Me.jnVersich = CType(R.Item("jn__jnVersich"), Boolean)
                Else
                    Me.jnVersich = False
                End If
            End If
        Catch EX As Exception
            ' Errors are reported through Fehler and not rethrown, so a caller cannot tell a
            ' failed read from a missing row; any properties set before the failure keep their new
            ' values.
            Fehler(EX, "cVertragspartner > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If R IsNot Nothing Then R.Close()
        End Try
    End Sub
#End Region

#Region " Sub DatenSpeichernInDB "
    ''' <summary>
    ''' With a transaction the command is enlisted in TR, and the connection is neither opened nor
    ''' closed here. The caller must already have it open and must close it after commit or
    ''' rollback.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Without a transaction, the single statement runs on its own connection open/close cycle.
    ''' </summary>
    Friend Overloads Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    ''' <summary>
    ''' Shared worker for both overloads; MitTR decides whether TR is attached and whether the
    ''' connection is managed here.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Aendern and Loeschen need an existing ID. Neu ignores any ID already set and creates a
        ' new one further down.
        If Not Aenderart = eAenderArt.Neu AndAlso _ID = Nothing Then Throw New ArgumentException("_ID ist nicht initialisiert")
        Dim sql As String, CMD As OleDb.OleDbCommand, AnzZeilen As Integer

        sql = " "
        If Aenderart = eAenderArt.Neu Then
            sql = "INSERT INTO Vertragspartner (ID, txt_Anrede, txt_Firma1, txt_Firma2, txt_Zusatz, txt_Strasse, txt_PLZ, txt_Ort, txt_Land, txt_Telefon, txt_Telefon2, txt_Handy, txt_Telefax, txt_eMail, txt_URL, mem_Memo, lon_BLZ, wae_ZASTFreibetrag, dat_ZASTFreibetragdatum, txt_Kurzbezeichnung, jn__Auslandsbank, jn__jnKI, jn__jnVersich) VALUES (@ID, @Anrede, @Firma1, @Firma2, @Zusatz, @Strasse, @PLZ, @Ort, @Land, @Telefon, @Telefon2, @Handy, @Telefax, @eMail, @URL, @Memo, @BLZ, @ZASTFreibetrag, @ZASTFreibetragdatum, @Kurzbezeichnung, @Auslandsbank, @jnKI, @jnVersich)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            ' The row ID is written into the text as a {Guid {...}} literal, not passed as a
            ' parameter. OleDb binds parameters by position, so the Add calls below must keep the
            ' same order as the placeholders in these statements.
            sql = "UPDATE Vertragspartner SET txt_Anrede = @Anrede, txt_Firma1 = @Firma1, txt_Firma2 = @Firma2, txt_Zusatz = @Zusatz, txt_Strasse = @Strasse, txt_PLZ = @PLZ, txt_Ort = @Ort, txt_Land = @Land, txt_Telefon = @Telefon, txt_Telefon2 = @Telefon2, txt_Handy = @Handy, txt_Telefax = @Telefax, txt_eMail = @eMail, txt_URL = @URL, mem_Memo = @Memo, lon_BLZ = @BLZ, wae_ZASTFreibetrag = @ZASTFreibetrag, dat_ZASTFreibetragdatum = @ZASTFreibetragdatum, txt_Kurzbezeichnung = @Kurzbezeichnung, jn__Auslandsbank = @Auslandsbank, jn__jnKI = @jnKI, jn__jnVersich = @jnVersich WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        If Aenderart = eAenderArt.Loeschen Then
            ' Delete uses no parameters, so the parameter block below is skipped for it.
            sql = "DELETE FROM Vertragspartner WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        CMD = New OleDb.OleDbCommand(sql, oDB.Conn)
        If MitTR Then CMD.Transaction = TR
        If Not Aenderart = eAenderArt.Loeschen Then
            With CMD.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' The new Guid is assigned before the INSERT runs. The object points to its
                    ' new row once the insert succeeds, but ID has already changed even if the
                    ' insert then fails.
                    ID = Guid.NewGuid
                    ' @ID is added only for Neu and comes first, matching the first column of the
                    ' INSERT; the UPDATE has no @ID placeholder.
                    .Add("@ID", OleDb.OleDbType.Guid).Value = ID
                End If
                ' VorN is applied to every value before it is bound, including the MinValue
                ' sentinels and the booleans.
                .Add("@Anrede", OleDb.OleDbType.VarChar).Value = VorN(_Anrede)
                .Add("@Firma1", OleDb.OleDbType.VarChar).Value = VorN(_Firma1)
                .Add("@Firma2", OleDb.OleDbType.VarChar).Value = VorN(_Firma2)
                .Add("@Zusatz", OleDb.OleDbType.VarChar).Value = VorN(_Zusatz)
                .Add("@Strasse", OleDb.OleDbType.VarChar).Value = VorN(_Strasse)
                .Add("@PLZ", OleDb.OleDbType.VarChar).Value = VorN(_PLZ)
                .Add("@Ort", OleDb.OleDbType.VarChar).Value = VorN(_Ort)
                .Add("@Land", OleDb.OleDbType.VarChar).Value = VorN(_Land)
                .Add("@Telefon", OleDb.OleDbType.VarChar).Value = VorN(_Telefon)
                .Add("@Telefon2", OleDb.OleDbType.VarChar).Value = VorN(_Telefon2)
                .Add("@Handy", OleDb.OleDbType.VarChar).Value = VorN(_Handy)
                .Add("@Telefax", OleDb.OleDbType.VarChar).Value = VorN(_Telefax)
                .Add("@eMail", OleDb.OleDbType.VarChar).Value = VorN(_eMail)
                .Add("@URL", OleDb.OleDbType.VarChar).Value = VorN(_URL)
                .Add("@Memo", OleDb.OleDbType.VarChar).Value = VorN(_Memo)
                ' BLZ is bound as OleDbType.Integer, a 32-bit type, although the property is a
                ' Long.
                .Add("@BLZ", OleDb.OleDbType.Integer).Value = VorN(_BLZ)
                .Add("@ZASTFreibetrag", OleDb.OleDbType.Currency).Value = VorN(_ZASTFreibetrag)
                .Add("@ZASTFreibetragdatum", OleDb.OleDbType.Date).Value = VorN(_ZASTFreibetragdatum)
                .Add("@Kurzbezeichnung", OleDb.OleDbType.VarChar).Value = VorN(_Kurzbezeichnung)
                .Add("@Auslandsbank", OleDb.OleDbType.Boolean).Value = VorN(_Auslandsbank)
                .Add("@jnKI", OleDb.OleDbType.Boolean).Value = VorN(_jnKI)
                .Add("@jnVersich", OleDb.OleDbType.Boolean).Value = VorN(_jnVersich)
            End With
        End If

        ' The connection is opened outside the Try, so if Open fails, the Finally below does not
        ' run and the exception goes straight to the caller.
        If Not MitTR Then oDB.Conn.Open()
        Try
            AnzZeilen = CMD.ExecuteNonQuery()
            ' Any count other than exactly one affected row, for example 0 when an update or
            ' delete finds no matching ID, shows a message and writes to the error file. It does
            ' not throw. Exceptions from ExecuteNonQuery are not caught here and reach the caller
            ' after the connection is closed.
            If Not AnzZeilen = 1 Then
                MessageBox.Show(AnzZeilen.ToString & " Datensätze geändert/aufgenommen/gelöscht in cVertragspartner." & vbCrLf & _
                    "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                SchreibeInFehlerdatei(AnzZeilen.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbCrLf & _
                    "cVertragspartner" & vbCrLf & _
                    "ID: " & _ID.ToString)
            End If
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Zählt die Verträge eines Vertragspartners 
    ''' und Grundbucheinträge mit diesem Gläubiger !!!
    ''' </summary>
    Public Shared Function AnzahlVertraegeMitVertragspartner(ByVal ID_VP As Guid) As Integer
        ' ret collects the three counts. For example, 2 contracts, 1 Grundbuch entry and 0
        ' Freistellungsauftraege give 3.
        Dim ret As Long, sql As String
        ' The inner join with Vertragspartner means only references whose partner row still exists
        ' are counted.
        sql = "Select Count(Vertrag.ID) FROM Vertragspartner INNER JOIN Vertrag ON Vertragspartner.ID = Vertrag.ID__Vertragspartner " & _
            "WHERE Vertrag.ID__Vertragspartner = {Guid {" & ID_VP.ToString & "}}"
        ret = CLng(DB_Scalar(sql, oDB.Conn))

        sql = "Select Count(Grundbuch.id) FROM Vertragspartner INNER JOIN Grundbuch ON Vertragspartner.ID = Grundbuch.ID__GSGlaeubiger " & _
            "WHERE Grundbuch.ID__GSGlaeubiger = {Guid {" & ID_VP.ToString & "}}"
        ' Each later query's scalar result is added to the running total in ret.
        ret += DB_Scalar(sql, oDB.Conn)

        ' Freistellungsauftraege rows point to a partner through ID__VP.
        sql = "Select Count(Freistellungsauftraege.id) FROM Vertragspartner INNER JOIN Freistellungsauftraege ON Vertragspartner.ID = Freistellungsauftraege.ID__VP " & _
            "WHERE Freistellungsauftraege.ID__VP = {Guid {" & ID_VP.ToString & "}}"
        ret += DB_Scalar(sql, oDB.Conn)

        If IsNumeric(ret) Then
            ' CInt narrows the Long total to Integer; a sum above Integer.MaxValue would raise an
            ' OverflowException here.
            Return CInt(ret)
        Else
            Fehler("Fehler bei DBTabellen > cVP > AnzahlVertraegeMitVertragspartner")
            Return 0
        End If
    End Function

End Class
