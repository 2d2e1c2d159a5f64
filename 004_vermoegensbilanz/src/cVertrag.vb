' Holds one row of the Vertrag table as properties, loads it by ID and writes it back as an
' insert, update or delete. Reading goes through DatenLesenAusDB, which sets the ID, calls
' DatenLesenAusDB1 and passes any message collected in MysFehler back to the caller. Writing goes
' through the two DatenSpeichernInDB overloads, which differ only in whether they run inside a
' transaction the caller supplies. Both paths use the shared connection oDB.Conn, which they open
' and close themselves unless a transaction is passed. A column with no value maps to a fixed
' default on the property (Guid.Empty, an empty string, a MinValue or 255), and reading turns
' DBNull into those same defaults.
Imports vermoegensbilanz.M_Prog

Public Class cVertrag

    ''' <summary>
    ''' Collects the messages of a read, each ending in vbCrLf so that several can be appended; only
    ''' the overload that takes an ID clears it and hands it out.
    ''' </summary>
    Dim MysFehler As String = ""


    'Tabelle03.txt
    Public Property ID As Guid
    'idVermVerb
    Public Property VermVerb As Guid = Guid.Empty
    ''' <summary>
    ''' Each default below is also the value that reading assigns when the column is DBNull, so a
    ''' new object and a row with empty columns hold the same values.
    ''' </summary>
    Public Property Vertragsdetails As Guid = Guid.Empty
    Public Property Vertragspartner As Guid = Guid.Empty
    Public Property Depotbank As Guid = Guid.Empty
    Public Property idKunde As Guid = Guid.Empty
    Public Property Vertragsbezeichnung As String = ""
    Public Property Vertragsart1 As String = ""
    Public Property Vertragsart2 As String = ""
    Public Property VKategorie As Integer = Integer.MinValue
    Public Property Vertragsnummer As String = ""
    Public Property Vertragsbeginn As Date = Date.MinValue
    Public Property Verlaengerungsdatum As Date = Date.MinValue
    Public Property KuendFruehestens As Date = Date.MinValue
    ''' <summary>
    ''' 255 is the largest Byte value and serves as the no-value default for this and the other Byte
    ''' properties; a DBNull column is read back as 255.
    ''' </summary>
    Public Property KuendigungsfristMon As Byte = 255            'kein Integer
    Public Property gekuendigtAm As Date = Date.MinValue
    Public Property gekuendigtZum As Date = Date.MinValue
    Public Property Vertragsende As Date = Date.MinValue
    Public Property Memo As String = ""
    Public Property Vertragseigner As Byte = 255                 'kein Integer
    Public Property KueMoeglZum As String = ""
    Public Property Dialog As Byte = 255                         'kein Integer
    Public Property DialogSeite As Byte = 255                    'kein Integer
    ''' <summary>
    ''' This is read from lon_VArt as Int64 but is bound as an OleDb Integer parameter when saving.
    ''' </summary>
    Public Property VArt As Long = Long.MinValue            'bei Long? als Typendefi im Schleifengang eine Zahl ersetzen
    Public Property geloescht As Boolean = False
    Public Property autoVerlaengerung As Boolean = False

    'Abfragen: Es gibt 3 Möglichkeiten. Die Variable in der Klur mappn, die ID mappn, oder die Klur ohne bestimmte ID aufrufen.
    '1. Daten aus der Datenbank lesen und in Vars speichern3
    ' Den Fehler der Funktion in sFehler reinschreiben 
    Public Sub DatenLesenAusDB()
        ' Reads with whatever ID is already set; any message stays in MysFehler and is not passed
        ' out by this overload.
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' sFehler is appended to, not replaced, so a caller can gather the messages of several reads
    ''' in one string.
    ''' </summary>
    Public Sub DatenLesenAusDB(ID As System.Guid, Optional ByRef sFehler As String = "")
        ' Den Fehler der Funktion in sFehler reinschreiben 
        MysFehler = ""

        'Daten in Vars mappn
        Me._ID = ID

        ' _ID is the hidden backing field of the auto-implemented ID property, and setting it here
        ' decides which row the read below fetches.
        DatenLesenAusDB1()


        ' Only this read's messages are added, because MysFehler was emptied at the start.
        sFehler = sFehler & MysFehler
    End Sub

    ''' <summary>
    ''' Loads the row whose ID equals _ID with a parameterised SELECT and copies each column into
    ''' its backing field, turning DBNull into the property's default. An empty ID or a missing row
    ''' leaves the properties unchanged and puts a message in MysFehler. Exceptions go to
    ''' Class_Fehler.Fehler and are not thrown on.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        Dim CMD As OleDb.OleDbCommand


        ' Guid.Empty is the no-ID value, so there is nothing to look up and every property keeps
        ' its current value.
        If Me._ID = Guid.Empty Then
            MysFehler = "Vertrag > Lesen > ID ist guid.emty" & vbCrLf
            ' es gibt 2 Möglichkeiten:
            '   1. falsche Parameter übergeben -> Fehler -> Exit
            '   2. Klur ohne property mit datenbankabgleich initialisiert. Sollte es so nicht aufgerufen werden?
            Exit Sub
        End If

        Dim strCom As String = "SELECT * FROM Vertrag WHERE ID = @ID"

        ' OleDb binds parameters by position, not by name; this query has one placeholder, which
        ' the single parameter added below fills.
        CMD = New OleDb.OleDbCommand(strCom, oDB.Conn)

        Dim pID As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim dr As OleDb.OleDbDataReader = Nothing


        pID.Direction = ParameterDirection.Input
        pID.Value = Me._ID

        CMD.Parameters.Add(pID)

        Try
            ' The shared connection is opened here and closed in Finally, so it must be closed on
            ' entry; opening an already open connection throws into the Catch.
            oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row, and only that first match is read.
            dr = CMD.ExecuteReader(CommandBehavior.SingleRow)

            If dr.HasRows Then
                dr.Read()


                ' Each column is found by name through GetOrdinal, so a missing column throws.
                ' Fields read before it keep their new values, and those after it keep their old
                ' ones.
                If Not dr.IsDBNull(dr.GetOrdinal("ID__VermVerb")) Then
                    Me._VermVerb = CType(dr("ID__VermVerb"), System.Guid)
                Else
                    Me._VermVerb = System.Guid.Empty
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("ID__Vertragsdetails")) Then
                    Me._Vertragsdetails = CType(dr("ID__Vertragsdetails"), System.Guid)
                Else
                    Me._Vertragsdetails = System.Guid.Empty
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("ID__Vertragspartner")) Then
                    Me._Vertragspartner = CType(dr("ID__Vertragspartner"), System.Guid)
                Else
                    Me._Vertragspartner = System.Guid.Empty
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("ID__Depotbank")) Then
                    Me._Depotbank = CType(dr("ID__Depotbank"), System.Guid)
                Else
                    Me._Depotbank = System.Guid.Empty
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("ID__idKunde")) Then
                    Me._idKunde = CType(dr("ID__idKunde"), System.Guid)
                Else
                    Me._idKunde = System.Guid.Empty
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Vertragsbezeichnung")) Then
                    Me._Vertragsbezeichnung = CType(dr("txt_Vertragsbezeichnung"), System.String)
                Else
                    Me._Vertragsbezeichnung = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Vertragsart1")) Then
                    Me._Vertragsart1 = CType(dr("txt_Vertragsart1"), System.String)
                Else
                    Me._Vertragsart1 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Vertragsart2")) Then
                    Me._Vertragsart2 = CType(dr("txt_Vertragsart2"), System.String)
                Else
                    Me._Vertragsart2 = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("int_VKategorie")) Then
                    Me._VKategorie = CType(dr("int_VKategorie"), System.Int32)
                Else
                    Me._VKategorie = Integer.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_Vertragsnummer")) Then
                    Me._Vertragsnummer = CType(dr("txt_Vertragsnummer"), System.String)
                Else
                    Me._Vertragsnummer = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_Vertragsbeginn")) Then
                    Me._Vertragsbeginn = CType(dr("dat_Vertragsbeginn"), System.DateTime)
                Else
                    Me._Vertragsbeginn = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_Verlaengerungsdatum")) Then
                    Me._Verlaengerungsdatum = CType(dr("dat_Verlaengerungsdatum"), System.DateTime)
                Else
                    Me._Verlaengerungsdatum = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_KuendFruehestens")) Then
                    Me._KuendFruehestens = CType(dr("dat_KuendFruehestens"), System.DateTime)
                Else
                    Me._KuendFruehestens = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_KuendigungsfristMon")) Then
                    Me._KuendigungsfristMon = CType(dr("byt_KuendigungsfristMon"), System.Byte)
                Else
                    Me._KuendigungsfristMon = 255
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_gekuendigtAm")) Then
                    Me._gekuendigtAm = CType(dr("dat_gekuendigtAm"), System.DateTime)
                Else
                    Me._gekuendigtAm = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_gekuendigtZum")) Then
                    Me._gekuendigtZum = CType(dr("dat_gekuendigtZum"), System.DateTime)
                Else
                    Me._gekuendigtZum = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("dat_Vertragsende")) Then
                    Me._Vertragsende = CType(dr("dat_Vertragsende"), System.DateTime)
                Else
                    Me._Vertragsende = Date.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("mem_Memo")) Then
                    Me._Memo = CType(dr("mem_Memo"), System.String)
                Else
                    Me._Memo = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_Vertragseigner")) Then
                    Me._Vertragseigner = CType(dr("byt_Vertragseigner"), System.Byte)
                Else
                    Me._Vertragseigner = 255
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("txt_KueMoeglZum")) Then
                    Me._KueMoeglZum = CType(dr("txt_KueMoeglZum"), System.String)
                Else
                    Me._KueMoeglZum = ""
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_Dialog")) Then
                    Me._Dialog = CType(dr("byt_Dialog"), System.Byte)
                Else
                    Me._Dialog = 255
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("byt_DialogSeite")) Then
                    Me._DialogSeite = CType(dr("byt_DialogSeite"), System.Byte)
                Else
                    Me._DialogSeite = 255
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("lon_VArt")) Then
                    Me._VArt = CType(dr("lon_VArt"), System.Int64)
                Else
                    Me._VArt = Long.MinValue
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("jn__geloescht")) Then
                    Me._geloescht = CType(dr("jn__geloescht"), System.Boolean)
                Else
                    Me._geloescht = False
                End If
                If Not dr.IsDBNull(dr.GetOrdinal("jn__autoVerlaengerung")) Then
                    Me._autoVerlaengerung = CType(dr("jn__autoVerlaengerung"), System.Boolean)
                Else
                    Me._autoVerlaengerung = False
                End If


            Else
                ' A missing row raises no exception; only this message records it, and the
                ' properties keep their earlier values.
                MysFehler = "Vertrag > Lesen > DS nicht gefunden" & vbCrLf
            End If


        Catch ex As Exception
            ' The error is reported here and not rethrown, so the caller gets no exception and no
            ' message in MysFehler for it.
            Class_Fehler.Fehler(ex, "cVertrag > DatenLesenAusDB1")
        Finally
            ' The connection is closed even when reading fails, so the next read or save can open
            ' it again.
            oDB.Conn.Close()
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the save inside the caller's transaction. The caller keeps oDB.Conn open and commits or
    ''' rolls back, because this path neither opens nor closes it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(Aenderart As M_Prog.eAenderArt, TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Saves on its own; the connection is opened and closed around the single statement.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(Aenderart As M_Prog.eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    '1. Mehrzeiliges eindeutiges Speichern zu einer Transaktion
    Friend Sub _DatenSpeichernInDB1(Aenderart As M_Prog.eAenderArt, TR As OleDb.OleDbTransaction, MitTR As Boolean)

        ' PrimaryKeyEmpty is true only when the ID is empty and the change is not Neu. Neu can
        ' create an ID further down, while Aendern and Loeschen need an existing one to address
        ' the row.
        Dim PrimaryKeyEmpty As Boolean

        If Aenderart = eAenderArt.Neu OrElse Not (Me._ID = Guid.Empty) Then
            PrimaryKeyEmpty = False
        Else
            PrimaryKeyEmpty = True
        End If


        Dim CMD As OleDb.OleDbCommand
        Dim rowsaffected As Integer
        Dim CMDText As String
        Dim Params As OleDb.OleDbParameterCollection


        If (PrimaryKeyEmpty = True) Then
            ' Stops before any SQL is built, and the ArgumentException reaches the caller.
            Throw New ArgumentException("cVertrag > _DatenSpeichernInDB1 > ID = Guid.Empty")
        End If
        ' A new contract always takes the current customer from M_Prog.IDKunde, replacing whatever
        ' idKunde held.
        If Aenderart = eAenderArt.Neu Then idKunde = M_Prog.IDKunde
        ' If Aenderart is none of Neu, Aendern or Loeschen, the command text stays this single
        ' blank.
        CMDText = " "

        If Aenderart = eAenderArt.Neu Then
            ' Because OleDb binds by position, the column and placeholder order here must match
            ' the order in which the parameters are added below. For Neu, @ID is added first and
            ' so fills the first column, ID.
            CMDText = "INSERT INTO Vertrag (ID, ID__VermVerb, ID__Vertragsdetails, ID__Vertragspartner, ID__Depotbank, ID__idKunde, txt_Vertragsbezeichnung, txt_Vertragsart1, txt_Vertragsart2, int_VKategorie, txt_Vertragsnummer, dat_Vertragsbeginn, dat_Verlaengerungsdatum, dat_KuendFruehestens, byt_KuendigungsfristMon, dat_gekuendigtAm, dat_gekuendigtZum, dat_Vertragsende, mem_Memo, byt_Vertragseigner, txt_KueMoeglZum, byt_Dialog, byt_DialogSeite, lon_VArt, jn__geloescht, jn__autoVerlaengerung) " &
                     "VALUES (@ID, @VermVerb, @Vertragsdetails, @Vertragspartner, @Depotbank, @idKunde, @Vertragsbezeichnung, @Vertragsart1, @Vertragsart2, @VKategorie, @Vertragsnummer, @Vertragsbeginn, @Verlaengerungsdatum, @KuendFruehestens, @KuendigungsfristMon, @gekuendigtAm, @gekuendigtZum, @Vertragsende, @Memo, @Vertragseigner, @KueMoeglZum, @Dialog, @DialogSeite, @VArt, @geloescht, @autoVerlaengerung)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            ' The ID is put into the text instead of a parameter, so the parameter list holds only
            ' the 25 SET values in SET-clause order, and for Aendern it starts with @VermVerb.
            CMDText = "UPDATE Vertrag SET ID__VermVerb = @VermVerb, ID__Vertragsdetails = @Vertragsdetails, ID__Vertragspartner = @Vertragspartner, ID__Depotbank = @Depotbank, ID__idKunde = @idKunde, txt_Vertragsbezeichnung = @Vertragsbezeichnung, txt_Vertragsart1 = @Vertragsart1, txt_Vertragsart2 = @Vertragsart2, int_VKategorie = @VKategorie, txt_Vertragsnummer = @Vertragsnummer, dat_Vertragsbeginn = @Vertragsbeginn, dat_Verlaengerungsdatum = @Verlaengerungsdatum, dat_KuendFruehestens = @KuendFruehestens, byt_KuendigungsfristMon = @KuendigungsfristMon, dat_gekuendigtAm = @gekuendigtAm, dat_gekuendigtZum = @gekuendigtZum, dat_Vertragsende = @Vertragsende, mem_Memo = @Memo, byt_Vertragseigner = @Vertragseigner, txt_KueMoeglZum = @KueMoeglZum, byt_Dialog = @Dialog, byt_DialogSeite = @DialogSeite, lon_VArt = @VArt, jn__geloescht = @geloescht, jn__autoVerlaengerung = @autoVerlaengerung WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        If Aenderart = eAenderArt.Loeschen Then
            ' A delete needs no parameters, so the parameter block below is skipped for Loeschen.
            CMDText = "DELETE FROM Vertrag WHERE ID = {Guid {" & ID.ToString & "}}"
        End If

        ' The command is built on the shared connection; for a transactional save that connection
        ' must be the one the transaction belongs to.
        CMD = New OleDb.OleDbCommand(CMDText, oDB.Conn)

        ' Without MitTR the Transaction property stays unset and the statement runs outside any
        ' transaction.
        If MitTR Then CMD.Transaction = TR
        If Aenderart <> eAenderArt.Loeschen Then
            Params = CMD.Parameters
            If Aenderart = eAenderArt.Neu Then
                ' A Neu object with an empty ID gets a fresh Guid here, while a preset ID is kept.
                ' Either way, ID afterwards holds the key that was written.
                If _ID = Guid.Empty Then
                    Me.ID = Guid.NewGuid
                End If

                Params.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
            End If

            ' Each value goes through Service.VorN before it is bound. From here on the order
            ' matches both the INSERT column list after ID and the UPDATE SET clause, so
            ' reordering any line breaks both statements.
            Params.Add("@VermVerb", OleDb.OleDbType.Guid).Value = Service.VorN(_VermVerb)
            Params.Add("@Vertragsdetails", OleDb.OleDbType.Guid).Value = Service.VorN(_Vertragsdetails)
            Params.Add("@Vertragspartner", OleDb.OleDbType.Guid).Value = Service.VorN(_Vertragspartner)
            Params.Add("@Depotbank", OleDb.OleDbType.Guid).Value = Service.VorN(_Depotbank)
            Params.Add("@idKunde", OleDb.OleDbType.Guid).Value = Service.VorN(_idKunde)
            Params.Add("@Vertragsbezeichnung", OleDb.OleDbType.VarChar).Value = Service.VorN(_Vertragsbezeichnung)
            Params.Add("@Vertragsart1", OleDb.OleDbType.VarChar).Value = Service.VorN(_Vertragsart1)
            Params.Add("@Vertragsart2", OleDb.OleDbType.VarChar).Value = Service.VorN(_Vertragsart2)
            Params.Add("@VKategorie", OleDb.OleDbType.SmallInt).Value = Service.VorN(_VKategorie)
            Params.Add("@Vertragsnummer", OleDb.OleDbType.VarChar).Value = Service.VorN(_Vertragsnummer)
            Params.Add("@Vertragsbeginn", OleDb.OleDbType.Date).Value = Service.VorN(_Vertragsbeginn)
            Params.Add("@Verlaengerungsdatum", OleDb.OleDbType.Date).Value = Service.VorN(_Verlaengerungsdatum)
            Params.Add("@KuendFruehestens", OleDb.OleDbType.Date).Value = Service.VorN(_KuendFruehestens)
            ' UnsignedTinyInt matches the Byte properties, so their 255 default fits the parameter
            ' type.
            Params.Add("@KuendigungsfristMon", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_KuendigungsfristMon)
            Params.Add("@gekuendigtAm", OleDb.OleDbType.Date).Value = Service.VorN(_gekuendigtAm)
            Params.Add("@gekuendigtZum", OleDb.OleDbType.Date).Value = Service.VorN(_gekuendigtZum)
            Params.Add("@Vertragsende", OleDb.OleDbType.Date).Value = Service.VorN(_Vertragsende)
            Params.Add("@Memo", OleDb.OleDbType.VarChar).Value = Service.VorN(_Memo)
            Params.Add("@Vertragseigner", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Vertragseigner)
            Params.Add("@KueMoeglZum", OleDb.OleDbType.VarChar).Value = Service.VorN(_KueMoeglZum)
            Params.Add("@Dialog", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_Dialog)
            Params.Add("@DialogSeite", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(_DialogSeite)
            Params.Add("@VArt", OleDb.OleDbType.Integer).Value = Service.VorN(_VArt)
            Params.Add("@geloescht", OleDb.OleDbType.Boolean).Value = Service.VorN(_geloescht)
            Params.Add("@autoVerlaengerung", OleDb.OleDbType.Boolean).Value = Service.VorN(_autoVerlaengerung)


            ' Only the local reference is dropped; the parameters stay attached to CMD.
            Params = Nothing
        End If


        ' With a transaction the connection belongs to the caller and must already be open; only
        ' the standalone save opens it here.
        If Not MitTR Then oDB.Conn.Open()
        Try

            ' A failing statement throws to the caller; the Finally below still closes the
            ' connection.
            rowsaffected = CMD.ExecuteNonQuery()

            ' Exactly one row must change. Zero rows, for example an UPDATE or DELETE whose ID is
            ' not in the table, or more than one row is shown to the user and logged with the ID,
            ' but no exception is raised and the method returns normally.
            If Not (rowsaffected = 1) Then
                System.Windows.Forms.MessageBox.Show(rowsaffected.ToString & " Datensätze geändert/aufgenommen/gelöscht in cVertrag." & vbCrLf & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(rowsaffected.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbCrLf & "cVertrag" & vbCrLf & "ID: " & _ID.ToString)
            End If
        Finally
            ' Closing only when there is no transaction keeps the connection open for the caller's
            ' further statements and for its commit or rollback.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

End Class

'        Tabelle03
'ID
'ID__VermVerb
'ID__Vertragsdetails
'ID__Vertragspartner
'ID__Depotbank
'ID__idKunde
'txt_Vertragsbezeichnung
'txt_Vertragsart1
'txt_Vertragsart2
'int_VKategorie	
'txt_Vertragsnummer
'dat_Vertragsbeginn
'dat_Verlaengerungsdatum
'dat_KuendFruehestens
'byt_KuendigungsfristMon
'dat_gekuendigtAm
'dat_gekuendigtZum
'dat_Vertragsende
'mem_Memo
'byt_Vertragseigner
'txt_KueMoeglZum
'byt_Dialog
'byt_DialogSeite
'lon_VArt
'jn__geloescht
'jn__autoVerlaengerung		Ja/Nein
