Imports System.Data.OleDb

Partial Public Class cEinAus

    ''' <summary>
    ''' Schreibt die Einnahme/Ausgabe nach der anstehenden Änderart: Neu fügt ein, Aendern ändert,
    ''' Loeschen löscht; Leer und LN (neu und wieder gelöscht) schreiben nichts. Danach steht die
    ''' Änderart auf Leer. MitTR: TR wird verwendet und die Verbindung nicht hier geöffnet.
    ''' </summary>
    Private Sub _DatenSpeichernInDB(ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Neither state has anything to write, so the method returns before any command is built.
        ' The connection is neither opened nor closed here, even when MitTR is False.
        If AenderArt = eAenderArt.Leer Or AenderArt = eAenderArt.LN Then
            AenderArt = eAenderArt.Leer
            Exit Sub
        End If
        ' Aendern and Loeschen find the row by WHERE ID = @ID, so they need an existing ID. Neu
        ' may come with an empty ID, because one is made just below.
        If AenderArt <> eAenderArt.Neu AndAlso _ID_EA = Guid.Empty Then Throw New ArgumentException("cEinAus > _DatenSpeichernInDB > ID=empty")

        Dim Sql As String = ""
        Select Case AenderArt
            Case eAenderArt.Neu
                ' An ID that is already set is kept and written as the key; only an empty one gets
                ' a new Guid. An empty customer ID takes M_Prog.IDKunde in the same way.
                If _ID_EA = Guid.Empty Then _ID_EA = Guid.NewGuid
                If _idKunde = Guid.Empty Then _idKunde = M_Prog.IDKunde
                ' The 36 columns here and the 36 parameters added below run in the same order,
                ' with @ID first. A new column needs its parameter at the same place, or values
                ' land in the wrong columns.
                Sql = "INSERT INTO EinAus (ID, ID__idKunde, ID__VERTRAG, ID__LV_VermVerb, JN__EINAUS, LON_ART, TXT_BEZEICHNUNG, byt_bKat, Byt_ArtBerechnung, WAE_BETRAG, wae_Betrag_WHRG, lon_waehrung, wae_jahrBetrag, wae_jahrNetto, wae_SteuerBrutto, byt_IntervallAllMon, wae_Steuerfreibetrag, byt_FreiBetragsart, Dat_Faellig, DAT_AB, DAT_BIS, ID__KONTONR, byt_Zahlungsart, Byt_Dialogseite, JN__VARIABEL, Dat_DynStart, Byt_DynIntervall, DBL_DynProz, wae_DynStartBetrag, jn__thesaurierend, jn__ZASTimmer, jn__ZAST, byt_lfdNr, dbl_Quellensteuersatz, txt_sonstiges, byt_Pers) VALUES (@ID, @idKunde, @Vertrag, @LV_VermVerb, @EinAus, @Art, @Bezeichnung, @bKat, @ArtBerechnung, @Betrag, @Betrag_WHRG, @waehrung, @jahrBetrag, @jahrNetto, @Steuerbrutto, @IntervallAllMon, @Steuerfreibetrag, @Freibetragsart, @Faellig, @Ab, @Bis, @KontoNr, @Zahlungsart, @Dialogseite, @Variabel, @DynStart, @DynIntervall, @DynProz, @DynStartBetrag, @thesaurierend, @ZASTimmer, @ZAST, @lfdNr, @Quellensteuersatz, @sonstiges, @Pers)"
            Case eAenderArt.Aendern
                ' Sets every column except ID, in the same order as the insert, with the key last.
                ' This matches the parameters added for Aendern, where @ID comes after the others.
                Sql = "UPDATE EinAus SET ID__idKunde = @idKunde, ID__VERTRAG = @Vertrag, ID__LV_VermVerb = @LV_VermVerb, JN__EINAUS = @EinAus, LON_ART = @Art, TXT_BEZEICHNUNG = @Bezeichnung, byt_bKat = @bKat, Byt_ArtBerechnung = @ArtBerechnung, WAE_BETRAG = @Betrag, wae_Betrag_WHRG = @Betrag_WHRG, lon_waehrung = @waehrung, wae_jahrBetrag = @jahrBetrag, wae_jahrNetto = @jahrNetto, wae_SteuerBrutto = @Steuerbrutto, byt_IntervallAllMon = @IntervallAllMon, wae_Steuerfreibetrag = @Steuerfreibetrag, byt_FreiBetragsart = @Freibetragsart, Dat_Faellig = @Faellig, DAT_AB = @Ab, DAT_BIS = @Bis, ID__KONTONR = @KontoNr, byt_Zahlungsart = @Zahlungsart, Byt_Dialogseite = @Dialogseite, JN__VARIABEL = @Variabel, Dat_DynStart = @DynStart, Byt_DynIntervall = @DynIntervall, DBL_DynProz = @DynProz, wae_DynStartBetrag = @DynStartBetrag, jn__thesaurierend = @thesaurierend, jn__ZASTimmer = @ZASTimmer, jn__ZAST = @ZAST, byt_lfdNr = @lfdNr, dbl_Quellensteuersatz = @Quellensteuersatz, txt_sonstiges = @sonstiges, byt_Pers = @Pers WHERE ID = @ID"
            Case eAenderArt.Loeschen
                Sql = "DELETE FROM EinAus WHERE ID = @ID"
            Case Else
                ' Leer and LN have already returned, so only a value of eAenderArt other than the
                ' five handled above reaches this.
                Throw New Exception("Änderart muss 'ändern','neu' oder 'löschen' sein | cEinAus > _DatenSpeichernInDB")
        End Select

        Dim Cmd As New OleDbCommand(Sql, M_Prog.oDB.Conn)
        ' With MitTR the command joins the caller's transaction on the shared connection
        ' M_Prog.oDB.Conn. The caller must have opened that connection and begun TR on it.
        If MitTR Then Cmd.Transaction = TR
        ' OleDb bindet nach Position: bei Neu steht @ID vorn, bei Aendern und Loeschen hinten.
        With Cmd.Parameters
            If AenderArt = eAenderArt.Neu Then .Add("@ID", OleDbType.Guid).Value = _ID_EA
            If AenderArt <> eAenderArt.Loeschen Then
                .Add("@idKunde", OleDbType.Guid).Value = Service.VorN(_idKunde)
                .Add("@Vertrag", OleDbType.Guid).Value = Service.VorN(_ID_Vertrag)
                .Add("@LV_VermVerb", OleDbType.Guid).Value = Service.VorN(_ID_LV_VermVerb)
                .Add("@EinAus", OleDbType.Boolean).Value = Service.VorN(_EinAus)
                .Add("@Art", OleDbType.Integer).Value = Service.VorN(_art)
                .Add("@Bezeichnung", OleDbType.VarChar).Value = Service.VorN(_Bezeichnung)
                .Add("@bKat", OleDbType.UnsignedTinyInt).Value = Service.VorN(_bKat)
                .Add("@ArtBerechnung", OleDbType.UnsignedTinyInt).Value = Service.VorN(_ArtBerechnung)
                .Add("@Betrag", OleDbType.Currency).Value = Service.VorN(_Betrag)
                .Add("@Betrag_WHRG", OleDbType.Currency).Value = Service.VorN(_BETRAG_WHRG)
                .Add("@waehrung", OleDbType.Integer).Value = Service.VorN(_waehrung)
                .Add("@jahrBetrag", OleDbType.Double).Value = Service.VorN(_jahrBetrag)
                .Add("@jahrNetto", OleDbType.Double).Value = Service.VorN(_jahrNetto)
                .Add("@Steuerbrutto", OleDbType.Double).Value = Service.VorN(_Steuerbrutto)
                .Add("@IntervallAllMon", OleDbType.UnsignedTinyInt).Value = Service.VorN(_IntervallAllMon)
                .Add("@Steuerfreibetrag", OleDbType.Currency).Value = Service.VorN(_Steuerfreibetrag)
                .Add("@Freibetragsart", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Freibetragsart)
                .Add("@Faellig", OleDbType.Date).Value = Service.VorN(_Faellig)
                .Add("@Ab", OleDbType.Date).Value = Service.VorN(_Ab)
                .Add("@Bis", OleDbType.Date).Value = Service.VorN(_Bis)
                .Add("@KontoNr", OleDbType.Guid).Value = Service.VorN(_KontoNr)
                .Add("@Zahlungsart", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Zahlungsart)
                .Add("@Dialogseite", OleDbType.UnsignedTinyInt).Value = Service.VorN(_DialogSeite)
                .Add("@Variabel", OleDbType.Boolean).Value = Service.VorN(_Variabel)
                .Add("@DynStart", OleDbType.Date).Value = Service.VorN(_DynStart)
                .Add("@DynIntervall", OleDbType.UnsignedTinyInt).Value = Service.VorN(_DynIntervall)
                .Add("@DynProz", OleDbType.Double).Value = Service.VorN(_DynProz)
                .Add("@DynStartBetrag", OleDbType.Currency).Value = Service.VorN(_DynStartBetrag)
                .Add("@thesaurierend", OleDbType.Boolean).Value = Service.VorN(_thesaurierend)
                .Add("@ZASTimmer", OleDbType.Boolean).Value = Service.VorN(_ZASTimmer)
                .Add("@ZAST", OleDbType.Boolean).Value = Service.VorN(_ZAST)
                .Add("@lfdNr", OleDbType.UnsignedTinyInt).Value = Service.VorN(_lfdNr)
                .Add("@Quellensteuersatz", OleDbType.Double).Value = Service.VorN(_Quellensteuersatz)
                .Add("@sonstiges", OleDbType.VarChar).Value = Service.VorN(_sonstiges)
                .Add("@Pers", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Pers)
            End If
            If AenderArt <> eAenderArt.Neu Then .Add("@ID", OleDbType.Guid).Value = _ID_EA
        End With

        ' Without a transaction the method opens and closes the connection itself, so the
        ' connection must be closed on entry. OleDbConnection.Open throws
        ' InvalidOperationException when the connection is already open.
        If MitTR = False Then M_Prog.oDB.Conn.Open()
        Try
            Dim anz As Integer = Cmd.ExecuteNonQuery
            ' Any count other than 1 is only written to the error file; for example, 0 when
            ' Aendern or Loeschen finds no row with the ID. No exception follows, and the state is
            ' still reset below.
            If anz <> 1 Then
                Class_Fehler.SchreibeInFehlerdatei(anz.ToString & " Datensätze geändert/aufgenommen/gelöscht" & Chr(13) & Chr(10) & "cEinAus" & Chr(13) & Chr(10) & "ID: " & _ID_EA.ToString)
            End If
            ' Reached only when ExecuteNonQuery returns. If it throws, AenderArt keeps its value,
            ' so saving again repeats the same write.
            AenderArt = eAenderArt.Leer
        Finally
            ' With MitTR the connection is left as it was. Committing or rolling back TR is not
            ' done here.
            If MitTR = False Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

End Class
