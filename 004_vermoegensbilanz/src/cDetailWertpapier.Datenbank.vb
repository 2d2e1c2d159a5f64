' Loads and saves one DetailWertpapier row for this class through OleDb. The public read and save
' overloads each pass into one private worker that takes an optional transaction and a flag. With
' the flag False the worker opens and closes the shared connection oDB.Conn itself. With True it
' assumes the caller opened the connection and owns the transaction. Reading uses _ID as the key
' and copies every column into the private fields, mapping NULL to the sentinel that field was
' declared with; saving builds an INSERT, UPDATE or DELETE from the same fields and expects
' exactly one affected row.
Imports System.Data.OleDb
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Partial Public Class cDetailWertpapier

#Region " Mitglied "

    ''' <summary>
    ''' Reads the row for whatever _ID already holds, outside any transaction; with an unset ID
    ''' nothing is read.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1(Nothing, False)
    End Sub
    ''' <summary>
    ''' Sets the key first so the worker reads that row; the previous ID is replaced even if no row
    ''' matches.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1(Nothing, False)
    End Sub
    ''' <summary>
    ''' For use inside a caller's transaction: the caller must already have opened oDB.Conn and
    ''' begun TR, because the worker then neither opens nor closes the connection.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid, ByVal TR As OleDbTransaction)
        _ID = ID
        DatenLesenAusDB1(TR, True)
    End Sub

    ''' <summary>
    ''' Worker for all three read overloads: when MitTR is False, TR is Nothing and the connection
    ''' is opened here and closed in Finally.
    ''' </summary>
    Private Sub DatenLesenAusDB1(ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Guid.Empty means no record is selected, so it returns before touching the connection and
        ' all fields keep their current values.
        If _ID = Guid.Empty Then Exit Sub
        Dim sSql As String = "SELECT * FROM DetailWertpapier WHERE ID = @ID"
        ' Passing TR in the constructor enlists the command in the caller's transaction, which a
        ' command on a connection with a pending transaction needs.
        Dim cmd As New OleDbCommand(sSql, oDB.Conn, TR)
        Dim Para As New OleDbParameter("@ID", OleDbType.Guid)
        Dim oDR As OleDbDataReader = Nothing
        Para.Direction = ParameterDirection.Input
        Para.Value = _ID
        ' OleDb binds parameters by position, not by name; the single parameter fills the single
        ' placeholder.
        cmd.Parameters.Add(Para)
        Try
            If MitTR = False Then oDB.Conn.Open()
            ' SingleRow asks the provider for at most one row, matching the lookup by ID.
            oDR = cmd.ExecuteReader(CommandBehavior.SingleRow)
            ' With no matching row the fields are left as they were, not reset, so a reused object
            ' can still hold data from an earlier record.
            If oDR.HasRows Then
                oDR.Read()
                ' Each line follows one pattern: test the column for DBNull by ordinal, else store
                ' the sentinel the field was declared with (Double.MinValue, Guid.Empty, "" or
                ' Date.MinValue). CType converts the wae_ currency columns, which arrive as
                ' Decimal, to Double. A column name missing from the table makes GetOrdinal throw,
                ' which lands in the Catch with the fields read so far already overwritten.
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Stueckzins")) Then _Stueckzins = CType(oDR("wae_Stueckzins"), Double) Else _Stueckzins = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Kaufspesen")) Then _Kaufspesen = CType(oDR("wae_Kaufspesen"), Double) Else _Kaufspesen = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_AktKurs")) Then _AktKurs = CType(oDR("dbl_AktKurs"), Double) Else _AktKurs = Double.MinValue
                ' ID__IDDepot is the only Guid column besides the key; NULL becomes Guid.Empty.
                If Not oDR.IsDBNull(oDR.GetOrdinal("ID__IDDepot")) Then _IDDepot = CType(oDR("ID__IDDepot"), Guid) Else _IDDepot = Guid.Empty
                If Not oDR.IsDBNull(oDR.GetOrdinal("mem_Notizen")) Then _Notizen = CType(oDR("mem_Notizen"), String) Else _Notizen = ""
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_Stueck")) Then _Stueck = CType(oDR("dbl_Stueck"), Double) Else _Stueck = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_DSKSpesen")) Then _DSKSpesen = CType(oDR("dbl_DSKSpesen"), Double) Else _DSKSpesen = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_ErtragB")) Then _ErtragB = CType(oDR("wae_ErtragB"), Double) Else _ErtragB = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_Stueckverkauft")) Then _Stueckverkauft = CType(oDR("dbl_Stueckverkauft"), Double) Else _Stueckverkauft = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_Einstandskurs")) Then _Einstandskurs = CType(oDR("dbl_Einstandskurs"), Double) Else _Einstandskurs = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Rueckkaufswert")) Then _Rueckkaufswert = CType(oDR("wae_Rueckkaufswert"), Double) Else _Rueckkaufswert = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_Gewinnschwelle")) Then _Gewinnschwelle = CType(oDR("dbl_Gewinnschwelle"), Double) Else _Gewinnschwelle = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_investiert")) Then _investiert = CType(oDR("wae_investiert"), Double) Else _investiert = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_investiertoG")) Then _investiertoG = CType(oDR("wae_investiertoG"), Double) Else _investiertoG = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_GewinnVerlust")) Then _GewinnVerlust = CType(oDR("wae_GewinnVerlust"), Double) Else _GewinnVerlust = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Stand")) Then _Stand = CType(oDR("wae_Stand"), Double) Else _Stand = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_Rendite")) Then _Rendite = CType(oDR("dbl_Rendite"), Double) Else _Rendite = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_GVrealisiert")) Then _GVrealisiert = CType(oDR("wae_GVrealisiert"), Double) Else _GVrealisiert = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_GVgesamt")) Then _GVgesamt = CType(oDR("wae_GVgesamt"), Double) Else _GVgesamt = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_StopPKurs")) Then _StopPKurs = CType(oDR("dbl_StopPKurs"), Double) Else _StopPKurs = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_StopPProzent")) Then _StopPProzent = CType(oDR("dbl_StopPProzent"), Double) Else _StopPProzent = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_StopPGewinn")) Then _StopPGewinn = CType(oDR("wae_StopPGewinn"), Double) Else _StopPGewinn = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_StopMKurs")) Then _StopMKurs = CType(oDR("dbl_StopMKurs"), Double) Else _StopMKurs = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_StopMProzent")) Then _StopMProzent = CType(oDR("dbl_StopMProzent"), Double) Else _StopMProzent = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_StopMGewinn")) Then _StopMGewinn = CType(oDR("wae_StopMGewinn"), Double) Else _StopMGewinn = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("txt_StopHinweis")) Then _StopHinweis = CType(oDR("txt_StopHinweis"), String) Else _StopHinweis = ""
                If Not oDR.IsDBNull(oDR.GetOrdinal("txt_Portfolio")) Then _Portfolio = CType(oDR("txt_Portfolio"), String) Else _Portfolio = ""
                ' dat_gesperrt_bis is the one date column; NULL is stored as Date.MinValue.
                If Not oDR.IsDBNull(oDR.GetOrdinal("dat_gesperrt_bis")) Then _gesperrt_bis = CType(oDR("dat_gesperrt_bis"), Date) Else _gesperrt_bis = Date.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_Quellensteuersatz")) Then _Quellensteuersatz = CType(oDR("dbl_Quellensteuersatz"), Double) Else _Quellensteuersatz = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_GSteuersatz")) Then _GSteuersatz = CType(oDR("dbl_GSteuersatz"), Double) Else _GSteuersatz = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_GV")) Then _GV = CType(oDR("wae_GV"), Double) Else _GV = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("dbl_GVp")) Then _GVp = CType(oDR("dbl_GVp"), Double) Else _GVp = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_vsVerkSpesen")) Then _vsVerkSpesen = CType(oDR("wae_vsVerkSpesen"), Double) Else _vsVerkSpesen = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_maxSteuerabzug")) Then _maxSteuerabzug = CType(oDR("wae_maxSteuerabzug"), Double) Else _maxSteuerabzug = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Stand_vS")) Then _Stand_vS = CType(oDR("wae_Stand_vS"), Double) Else _Stand_vS = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Stand_St")) Then _Stand_St = CType(oDR("wae_Stand_St"), Double) Else _Stand_St = Double.MinValue
                If Not oDR.IsDBNull(oDR.GetOrdinal("wae_Stand_vS_St")) Then _Stand_vS_St = CType(oDR("wae_Stand_vS_St"), Double) Else _Stand_vS_St = Double.MinValue
            End If
        Catch ex As Exception
            ' Exceptions are handed to Class_Fehler.Fehler together with the location string
            ' instead of being thrown directly from here.
            Call Class_Fehler.Fehler(ex, "cDetailWertpapier > DatenLesenAusDB1")
        Finally
            ' Only closes what this call opened; in transaction mode the connection belongs to the
            ' caller.
            If MitTR = False Then oDB.Conn.Close()
            If oDR IsNot Nothing Then oDR.Close()
        End Try
    End Sub

#End Region

#Region " Update "

    ''' <summary>
    ''' Saves inside a caller's transaction; the caller keeps the connection open and commits or
    ''' rolls back.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As M_Prog.eAenderArt, ByVal TR As OleDbTransaction)
        Call _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Standalone save; the worker opens and closes oDB.Conn around the single statement.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As M_Prog.eAenderArt)
        Call _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    ''' <summary>
    ''' Aenderart picks the statement: Neu inserts under a freshly generated ID, Aendern updates the
    ''' row with the current ID, and Loeschen deletes it. MitTR follows the same ownership rule as
    ''' in reading.
    ''' </summary>
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As M_Prog.eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Update and delete need an existing key, so an empty _ID fails at once, before any SQL is
        ' built; Neu is exempt because its ID is replaced below.
        If Aenderart <> M_Prog.eAenderArt.Neu AndAlso _ID = Guid.Empty Then Throw New ArgumentException("cDetailWertpapier > _DatenSpeichernInDB1 > ID=empty")
        Dim sSql As String = " "
        If Aenderart = M_Prog.eAenderArt.Neu Then
            ' The column list and the VALUES list are in the same order as the parameters added
            ' further down. Because OleDb fills placeholders by position, adding, removing or
            ' reordering a column means changing all three places together.
            sSql = "INSERT INTO DetailWertpapier (" & _
               "ID, wae_Stueckzins, wae_Kaufspesen, dbl_AktKurs, ID__IDDepot, " & _
               "mem_Notizen, dbl_Stueck, dbl_DSKSpesen, wae_ErtragB, dbl_Stueckverkauft, " & _
               "dbl_Einstandskurs, wae_Rueckkaufswert, dbl_Gewinnschwelle, wae_investiert, wae_investiertoG, " & _
               "wae_GewinnVerlust, wae_Stand, dbl_Rendite, wae_GVrealisiert, wae_GVgesamt, " & _
               "dbl_StopPKurs, dbl_StopPProzent, wae_StopPGewinn, dbl_StopMKurs, dbl_StopMProzent, " & _
               "wae_StopMGewinn, txt_StopHinweis, txt_Portfolio, dat_gesperrt_bis, dbl_Quellensteuersatz, " & _
               "dbl_GSteuersatz, wae_GV, dbl_GVp, wae_vsVerkSpesen, wae_maxSteuerabzug, " & _
               "wae_Stand_vS, wae_Stand_St, " & _
               "wae_Stand_vS_St) " & _
               "VALUES (@ID, @Stueckzins, @Kaufspesen, @AktKurs, @IDDepot, @Notizen, @Stueck, @DSKSpesen, @ErtragB, @Stueckverkauft, @Einstandskurs, @Rueckkaufswert, @Gewinnschwelle, @investiert, @investiertoG, @GewinnVerlust, @Stand, @Rendite, @GVrealisiert, @GVgesamt, @StopPKurs, @StopPProzent, @StopPGewinn, @StopMKurs, @StopMProzent, @StopMGewinn, @StopHinweis, @Portfolio, @gesperrt_bis, @Quellensteuersatz, @GSteuersatz, @GV, @GVp, @vsVerkSpesen, @maxSteuerabzug, @Stand_vS, @Stand_St, @Stand_vS_St)"
        ElseIf Aenderart = M_Prog.eAenderArt.Aendern Then
            ' The SET list has no @ID, so the first parameter added below (@Stueckzins) lines up
            ' with the first placeholder. The key goes into the WHERE clause as a literal:
            ' ID.ToString yields the hyphenated 8-4-4-4-12 hex form without braces, and the
            ' surrounding braces and Guid keyword turn it into a GUID literal.
            sSql = "UPDATE DetailWertpapier SET " & _
               "wae_Stueckzins = @Stueckzins, " & _
               "wae_Kaufspesen = @Kaufspesen, " & _
               "dbl_AktKurs = @AktKurs, " & _
               "ID__IDDepot = @IDDepot, " & _
               "mem_Notizen = @Notizen, " & _
               "dbl_Stueck = @Stueck, " & _
               "dbl_DSKSpesen = @DSKSpesen, " & _
               "wae_ErtragB = @ErtragB, " & _
               "dbl_Stueckverkauft = @Stueckverkauft, " & _
               "dbl_Einstandskurs = @Einstandskurs, " & _
               "wae_Rueckkaufswert = @Rueckkaufswert, " & _
               "dbl_Gewinnschwelle = @Gewinnschwelle, " & _
               "wae_investiert = @investiert, " & _
               "wae_investiertoG = @investiertoG, " & _
               "wae_GewinnVerlust = @GewinnVerlust, " & _
               "wae_Stand = @Stand, " & _
               "dbl_Rendite = @Rendite, " & _
               "wae_GVrealisiert = @GVrealisiert, " & _
               "wae_GVgesamt = @GVgesamt, " & _
               "dbl_StopPKurs = @StopPKurs, " & _
               "dbl_StopPProzent = @StopPProzent, " & _
               "wae_StopPGewinn = @StopPGewinn, " & _
               "dbl_StopMKurs = @StopMKurs, " & _
               "dbl_StopMProzent = @StopMProzent, " & _
               "wae_StopMGewinn = @StopMGewinn, " & _
               "txt_StopHinweis = @StopHinweis, " & _
               "txt_Portfolio = @Portfolio, " & _
               "dat_gesperrt_bis = @gesperrt_bis, " & _
               "dbl_Quellensteuersatz = @Quellensteuersatz, " & _
               "dbl_GSteuersatz = @GSteuersatz, " & _
               "wae_GV = @GV, " & _
               "dbl_GVp = @GVp, " & _
               "wae_vsVerkSpesen = @vsVerkSpesen, " & _
               "wae_maxSteuerabzug = @maxSteuerabzug, " & _
               "wae_Stand_vS = @Stand_vS, " & _
               "wae_Stand_St = @Stand_St, " & _
               "wae_Stand_vS_St = @Stand_vS_St " & _
               "WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        ' This is a separate If rather than another ElseIf; Loeschen still reaches it because the
        ' chain above matched neither of its branches.
        If Aenderart = M_Prog.eAenderArt.Loeschen Then
            ' Uses the same literal GUID form as the update; the delete needs no parameters.
            sSql = "DELETE FROM DetailWertpapier WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        Dim cmd As New OleDbCommand(sSql, oDB.Conn)
        ' Attaches TR only in transaction mode; in standalone mode TR is Nothing anyway.
        If MitTR Then cmd.Transaction = TR
        ' The DELETE has no placeholders, so no parameters are added for it.
        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            With cmd.Parameters
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    ' The new key is written to the ID property before execution, so after a Neu
                    ' save the object carries the key of the inserted row; a failed insert still
                    ' leaves the new value in place.
                    ID = Guid.NewGuid
                    ' @ID is added first only for inserts, matching its first position in the
                    ' VALUES list.
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If
                ' Every field passes through VorN before binding. The OleDbType follows the column
                ' prefix: wae_ as Currency, dbl_ as Double, and txt_ or mem_ as VarChar.
                .Add("@Stueckzins", OleDbType.Currency).Value = VorN(_Stueckzins)
                .Add("@Kaufspesen", OleDbType.Currency).Value = VorN(_Kaufspesen)
                .Add("@AktKurs", OleDbType.Double).Value = VorN(_AktKurs)
                .Add("@IDDepot", OleDbType.Guid).Value = VorN(_IDDepot)
                .Add("@Notizen", OleDbType.VarChar).Value = VorN(_Notizen)
                .Add("@Stueck", OleDbType.Double).Value = VorN(_Stueck)
                .Add("@DSKSpesen", OleDbType.Double).Value = VorN(_DSKSpesen)
                .Add("@ErtragB", OleDbType.Currency).Value = VorN(_ErtragB)
                .Add("@Stueckverkauft", OleDbType.Double).Value = VorN(_Stueckverkauft)
                .Add("@Einstandskurs", OleDbType.Double).Value = VorN(_Einstandskurs)
                .Add("@Rueckkaufswert", OleDbType.Currency).Value = VorN(_Rueckkaufswert)
                .Add("@Gewinnschwelle", OleDbType.Double).Value = VorN(_Gewinnschwelle)
                .Add("@investiert", OleDbType.Currency).Value = VorN(_investiert)
                .Add("@investiertoG", OleDbType.Currency).Value = VorN(_investiertoG)
                .Add("@GewinnVerlust", OleDbType.Currency).Value = VorN(_GewinnVerlust)
                .Add("@Stand", OleDbType.Currency).Value = VorN(_Stand)
                .Add("@Rendite", OleDbType.Double).Value = VorN(_Rendite)
                .Add("@GVrealisiert", OleDbType.Currency).Value = VorN(_GVrealisiert)
                .Add("@GVgesamt", OleDbType.Currency).Value = VorN(_GVgesamt)
                .Add("@StopPKurs", OleDbType.Double).Value = VorN(_StopPKurs)
                .Add("@StopPProzent", OleDbType.Double).Value = VorN(_StopPProzent)
                .Add("@StopPGewinn", OleDbType.Currency).Value = VorN(_StopPGewinn)
                .Add("@StopMKurs", OleDbType.Double).Value = VorN(_StopMKurs)
                .Add("@StopMProzent", OleDbType.Double).Value = VorN(_StopMProzent)
                .Add("@StopMGewinn", OleDbType.Currency).Value = VorN(_StopMGewinn)
                .Add("@StopHinweis", OleDbType.VarChar).Value = VorN(_StopHinweis)
                .Add("@Portfolio", OleDbType.VarChar).Value = VorN(_Portfolio)
                ' The dat_ column is bound as Date.
                .Add("@gesperrt_bis", OleDbType.Date).Value = VorN(_gesperrt_bis)
                .Add("@Quellensteuersatz", OleDbType.Double).Value = VorN(_Quellensteuersatz)
                .Add("@GSteuersatz", OleDbType.Double).Value = VorN(_GSteuersatz)
                .Add("@GV", OleDbType.Currency).Value = VorN(_GV)
                .Add("@GVp", OleDbType.Double).Value = VorN(_GVp)
                .Add("@vsVerkSpesen", OleDbType.Currency).Value = VorN(_vsVerkSpesen)
                .Add("@maxSteuerabzug", OleDbType.Currency).Value = VorN(_maxSteuerabzug)
                .Add("@Stand_vS", OleDbType.Currency).Value = VorN(_Stand_vS)
                .Add("@Stand_St", OleDbType.Currency).Value = VorN(_Stand_St)
                .Add("@Stand_vS_St", OleDbType.Currency).Value = VorN(_Stand_vS_St)
            End With
        End If
        ' Opens only now, after the command is fully built, so an exception while building leaves
        ' the connection untouched.
        If MitTR = False Then oDB.Conn.Open()
        Dim i As Integer
        ' Unlike reading, database errors are passed on and reach the caller.
        Try
            ' i receives the number of affected rows.
            i = cmd.ExecuteNonQuery()
        Catch
            ' Closes the self-opened connection before rethrowing so that a failed statement does
            ' not leave it open; the bare Throw keeps the original stack trace.
            If MitTR = False Then oDB.Conn.Close()
            Throw
        End Try
        ' Any count other than one is shown to the user and written to the error file, for example
        ' 0 when the ID no longer exists, but the method still returns normally.
        If Not i = 1 Then
            MessageBox.Show(i.ToString & " Datensätze geändert/aufgenommen/gelöscht in cDetailWertpapier." & vbCrLf & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
            ' The log uses _ID, which for Neu is already the newly generated key.
            Call Class_Fehler.SchreibeInFehlerdatei(i.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbCrLf & "cDetailWertpapier" & vbCrLf & _
               "ID: " & _ID.ToString)
        End If
        ' Normal-path close, matching the close in the Catch.
        If MitTR = False Then oDB.Conn.Close()
    End Sub

#End Region

End Class
