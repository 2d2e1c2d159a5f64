''' <summary>
''' Holds one row of the Termine table in properties, loads it either by contract ID plus lfdNr or
''' by its own ID, and writes it back as an insert, update or delete. Both read paths open the
''' shared connection M_Prog.oDB.Conn themselves and close it in Finally. The save path either opens
''' and closes that connection itself, or runs inside a transaction passed in by the caller, who
''' then owns the open connection and the commit. The property initial values are the same values
''' the reads assign when a column is NULL.
''' </summary>
Public Class cTermine

#Region "... Eigenschaften ..."
    ''' <summary>
    ''' Stays Guid.Empty until a read by contract or an insert assigns it; Aendern and Loeschen
    ''' refuse to run while it is empty.
    ''' </summary>
    Public Property ID As System.Guid
    ''' <summary>
    ''' When a read finds no matching row, no property is reset, so each one keeps whatever it held
    ''' before the call.
    ''' </summary>
    Public Property idVertrag As System.Guid = System.Guid.Empty
    Public Property Datum As Date = Date.MinValue
    Public Property Tage As Long = Long.MinValue
    Public Property manuell As Boolean = False
    Public Property erledigt As Boolean = False
    Public Property Betrag As Double = Double.MinValue
    Public Property sText As String = ""
    Public Property lfdNr As Byte = 255
    Public Property idKunde As System.Guid = System.Guid.Empty
    Public Property PersNr As Byte = 255
    Public Property intern As Boolean = False
    Public Property Anlass As String = ""
    Public Property Aktion As String = ""
    Public Property Memo As String = ""
#End Region

#Region "... Datenverarbeitung ..."
    ''' <summary>
    ''' idVertrag is set before the read, so it keeps this value even if no row matches; only a row
    ''' matching both the contract ID and lfdNr is taken.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid, ByVal lfdNr As Byte)
        Me.idVertrag = ID
        Call Me.DatenLesenAusDB1(lfdNr)
    End Sub

    Private Sub DatenLesenAusDB1(ByVal lfdNr As Byte)
        ' An empty contract ID returns without touching the database and leaves every property
        ' unchanged.
        If Me.idVertrag = Guid.Empty Then Exit Sub

        Dim strSQL As String = "SELECT * FROM Termine WHERE ID__idVertrag = @ID AND byt_lfdNr = @lfdNr"
        Dim SCM As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, M_Prog.oDB.Conn)
        Dim Rst As OleDb.OleDbDataReader = Nothing

        ' OleDb binds parameters by position rather than by name, so they are added in the same
        ' order as the placeholders in strSQL.
        Dim myParameter As OleDb.OleDbParameter
        myParameter = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        myParameter.Direction = ParameterDirection.Input
        myParameter.Value = Me.idVertrag
        SCM.Parameters.Add(myParameter)
        myParameter = New OleDb.OleDbParameter("@lfdNr", OleDb.OleDbType.UnsignedTinyInt)
        myParameter.Direction = ParameterDirection.Input
        myParameter.Value = lfdNr
        SCM.Parameters.Add(myParameter)

        Try
            ' The connection is opened here, so it must be closed on entry; opening an already
            ' open connection throws, and that exception lands in the Catch below.
            M_Prog.oDB.Conn.Open()
            ' SingleRow means only the first row is read even if several rows share the same
            ' contract ID and lfdNr.
            Rst = SCM.ExecuteReader(CommandBehavior.SingleRow)

            ' With no matching row nothing is assigned and no error is raised, so the caller
            ' cannot tell a miss from a hit by the return.
            If Rst.HasRows Then
                Rst.Read()

                If Not Rst.IsDBNull(Rst.GetOrdinal("ID")) Then
                    ' ID is taken from the row, so after this read the object can be saved with
                    ' Aendern or Loeschen.
                    Me.ID = Rst("ID")
                Else
                    Me.ID = Guid.Empty
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("dat_Datum")) Then
                    Me.Datum = Rst("dat_Datum")
                Else
                    Me.Datum = Date.MinValue
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("lon_Tage")) Then
                    Me.Tage = Rst("lon_Tage")
                Else
                    Me.Tage = Long.MinValue
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("jn__manuell")) Then
                    Me.manuell = Rst("jn__manuell")
                Else
                    Me.manuell = False
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("jn__erledigt")) Then
                    Me.erledigt = Rst("jn__erledigt")
                Else
                    Me.erledigt = False
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("wae_Betrag")) Then
                    Me.Betrag = Rst("wae_Betrag")
                Else
                    Me.Betrag = Double.MinValue
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("txt_sText")) Then
                    Me.sText = Rst("txt_sText")
                Else
                    Me.sText = ""
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("byt_lfdNr")) Then
                    Me.lfdNr = Rst("byt_lfdNr")
                Else
                    Me.lfdNr = 255
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("ID__idKunde")) Then
                    Me.idKunde = Rst("ID__idKunde")
                Else
                    Me.idKunde = Guid.Empty
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("byt_PersNr")) Then
                    Me.PersNr = Rst("byt_PersNr")
                Else
                    Me.PersNr = 255
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("jn__intern")) Then
                    Me.intern = Rst("jn__intern")
                Else
                    Me.intern = False
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("txt_Anlass")) Then
                    Me.Anlass = Rst("txt_Anlass")
                Else
                    Me.Anlass = ""
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("txt_Aktion")) Then
                    Me.Aktion = Rst("txt_Aktion")
                Else
                    Me.Aktion = ""
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("mem_Memo")) Then
                    Me.Memo = Rst("mem_Memo")
                Else
                    Me.Memo = ""
                End If
            End If

        Catch ex As Exception
            ' The error is reported through Class_Fehler.Fehler and not rethrown, so the caller
            ' continues with whatever values were set before the failure.
            Call Class_Fehler.Fehler(ex, "cTermine > DatenLesenAusDB")

        Finally
            M_Prog.oDB.Conn.Close()
            If Rst IsNot Nothing Then Rst.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads using the ID already held by the object, for example one set by an earlier insert.
    ''' </summary>
    Public Sub DatenLesenAusDB_ID()
        Call Me.DatenLesenAusDB1_ID()
    End Sub

    ''' <summary>
    ''' Sets ID first; it stays set even if no row matches.
    ''' </summary>
    Public Sub DatenLesenAusDB_ID(ByVal ID As Guid)
        Me.ID = ID
        Call Me.DatenLesenAusDB1_ID()
    End Sub

    Private Sub DatenLesenAusDB1_ID()
        ' An empty ID returns at once without a database call.
        If Me.ID = Guid.Empty Then Exit Sub

        Dim strSQL As String = "SELECT * FROM Termine WHERE ID = @ID"
        Dim SCM As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, M_Prog.oDB.Conn)
        Dim myParameter As OleDb.OleDbParameter
        myParameter = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim Rst As OleDb.OleDbDataReader = Nothing
        myParameter.Direction = ParameterDirection.Input
        myParameter.Value = Me.ID
        SCM.Parameters.Add(myParameter)
        Try
            M_Prog.oDB.Conn.Open()
            Rst = SCM.ExecuteReader(CommandBehavior.SingleRow)

            If Rst.HasRows Then
                Rst.Read()

                ' Every column except ID is read, since ID is the key just used in the WHERE
                ' clause.
                If Not Rst.IsDBNull(Rst.GetOrdinal("ID__idVertrag")) Then
                    Me.idVertrag = Rst("ID__idVertrag")
                Else
                    Me.idVertrag = Guid.Empty
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("dat_Datum")) Then
                    Me.Datum = Rst("dat_Datum")
                Else
                    Me.Datum = Date.MinValue
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("lon_Tage")) Then
                    Me.Tage = Rst("lon_Tage")
                Else
                    Me.Tage = Long.MinValue
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("jn__manuell")) Then
                    Me.manuell = Rst("jn__manuell")
                Else
                    Me.manuell = False
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("jn__erledigt")) Then
                    Me.erledigt = Rst("jn__erledigt")
                Else
                    Me.erledigt = False
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("wae_Betrag")) Then
                    Me.Betrag = Rst("wae_Betrag")
                Else
                    Me.Betrag = Double.MinValue
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("txt_sText")) Then
                    Me.sText = Rst("txt_sText")
                Else
                    Me.sText = ""
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("byt_lfdNr")) Then
                    Me.lfdNr = Rst("byt_lfdNr")
                Else
                    Me.lfdNr = 255
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("ID__idKunde")) Then
                    Me.idKunde = Rst("ID__idKunde")
                Else
                    Me.idKunde = Guid.Empty
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("byt_PersNr")) Then
                    Me.PersNr = Rst("byt_PersNr")
                Else
                    Me.PersNr = 255
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("jn__intern")) Then
                    Me.intern = Rst("jn__intern")
                Else
                    Me.intern = False
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("txt_Anlass")) Then
                    Me.Anlass = Rst("txt_Anlass")
                Else
                    Me.Anlass = ""
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("txt_Aktion")) Then
                    Me.Aktion = Rst("txt_Aktion")
                Else
                    Me.Aktion = ""
                End If

                If Not Rst.IsDBNull(Rst.GetOrdinal("mem_Memo")) Then
                    Me.Memo = Rst("mem_Memo")
                Else
                    Me.Memo = ""
                End If
            End If

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "cTermine > DatenLesenAusDB1_ID")

        Finally
            M_Prog.oDB.Conn.Close()
            If Rst IsNot Nothing Then Rst.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Joins the caller's transaction: TR must belong to M_Prog.oDB.Conn, and that connection must
    ''' already be open, because this path neither opens nor closes it.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As M_Prog.eAenderArt, _
                ByVal TR As OleDb.OleDbTransaction)
        Call Me._DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Standalone save; the connection is opened and closed around this single statement.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As M_Prog.eAenderArt)
        Call Me._DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As M_Prog.eAenderArt, _
                ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' Fehler1 is 0 for Neu or for any non-empty ID; for example, Aendern with ID = Guid.Empty
        ' gives 1 and throws before any SQL is built or run.
        Dim Fehler1 As Integer = If(Aenderart = M_Prog.eAenderArt.Neu OrElse Me.ID <> System.Guid.Empty, 0, 1)
        If Fehler1 <> 0 Then Throw New ArgumentException("cTermine > _DatenSpeichernInDB1 > ID=empty")

        Dim SCM As OleDb.OleDbCommand
        Dim Val As Integer

        Dim strSQL As String = " "

        If Aenderart = M_Prog.eAenderArt.Neu Then strSQL = "INSERT INTO Termine (ID, ID__idVertrag, dat_Datum, lon_Tage, jn__manuell, jn__erledigt, wae_Betrag, txt_sText, byt_lfdNr, ID__idKunde, byt_PersNr, jn__intern, txt_Anlass, txt_Aktion, mem_Memo) VALUES (@ID, @idVertrag, @Datum, @Tage, @manuell, @erledigt, @Betrag, @sText, @lfdNr, @idKunde, @PersNr, @intern, @Anlass, @Aktion, @Memo)"
        ' Update and delete put the ID into the SQL text as a GUID literal, so no @ID parameter is
        ' added for them and the remaining parameters still line up by position.
        If Aenderart = M_Prog.eAenderArt.Aendern Then strSQL = "UPDATE Termine SET ID__idVertrag = @idVertrag, dat_Datum = @Datum, lon_Tage = @Tage, jn__manuell = @manuell, jn__erledigt = @erledigt, wae_Betrag = @Betrag, txt_sText = @sText, byt_lfdNr = @lfdNr, ID__idKunde = @idKunde, byt_PersNr = @PersNr, jn__intern = @intern, txt_Anlass = @Anlass, txt_Aktion = @Aktion, mem_Memo = @Memo WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        If Aenderart = M_Prog.eAenderArt.Loeschen Then strSQL = "DELETE FROM Termine WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        SCM = New OleDb.OleDbCommand(strSQL, M_Prog.oDB.Conn)
        If MitTR Then SCM.Transaction = TR

        ' Delete needs no parameters; for the other two kinds the Add order below follows the
        ' column order of the INSERT and UPDATE texts.
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            With SCM.Parameters
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    ' A fresh ID is generated only for inserts and written into the object before
                    ' execution, so the object keeps it even if the insert fails.
                    Me.ID = Guid.NewGuid
                    .Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
                End If
                .Add("@idVertrag", OleDb.OleDbType.Guid).Value = Service.VorN(Me.idVertrag)
                .Add("@Datum", OleDb.OleDbType.Date).Value = Service.VorN(Me.Datum)
                .Add("@Tage", OleDb.OleDbType.Integer).Value = Service.VorN(Me.Tage)
                .Add("@manuell", OleDb.OleDbType.Boolean).Value = Service.VorN(Me.manuell)
                .Add("@erledigt", OleDb.OleDbType.Boolean).Value = Service.VorN(Me.erledigt)
                .Add("@Betrag", OleDb.OleDbType.Currency).Value = Service.VorN(Me.Betrag)
                .Add("@sText", OleDb.OleDbType.VarChar).Value = Service.VorN(Me.sText)
                .Add("@lfdNr", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(Me.lfdNr)
                .Add("@idKunde", OleDb.OleDbType.Guid).Value = Service.VorN(Me.idKunde)
                .Add("@PersNr", OleDb.OleDbType.UnsignedTinyInt).Value = Service.VorN(Me.PersNr)
                .Add("@intern", OleDb.OleDbType.Boolean).Value = Service.VorN(Me.intern)
                .Add("@Anlass", OleDb.OleDbType.VarChar).Value = Service.VorN(Me.Anlass)
                .Add("@Aktion", OleDb.OleDbType.VarChar).Value = Service.VorN(Me.Aktion)
                .Add("@Memo", OleDb.OleDbType.VarChar).Value = Service.VorN(Me.Memo)
            End With
        End If

        ' Open sits outside the Try, so a failure to open propagates to the caller and the Finally
        ' does not run.
        If Not MitTR Then M_Prog.oDB.Conn.Open()
        Try
        Val = SCM.ExecuteNonQuery
        ' Exactly one affected row is expected; for example, a delete whose ID has no row returns
        ' 0, which shows a message box and writes the count, table name and ID to the error file.
        ' No exception is thrown, so a surrounding transaction carries on.
        If Val <> 1 Then
            System.Windows.Forms.MessageBox.Show(Val.ToString & " " & "Datensätze geändert/aufgenommen/gelöscht in cTermine." & vbNewLine & _
                    "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
            Class_Fehler.SchreibeInFehlerdatei(Val.ToString & " " & "Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                "cTermine" & vbNewLine & _
                "ID: " & Me.ID.ToString)
        End If
        Finally
            ' The connection is closed only when this method opened it; with a transaction the
            ' caller closes it after commit or rollback.
            If Not MitTR Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub
#End Region

End Class
