Public Class cVermEntwicklung

#Region " Eigenschaften "

#Region " Daten "

    ''' <summary>
    ''' Kann in der Eigenschaft gelesen werden und muss in der Eigenschaft 
    ''' vorher gesetzt werden (d.h. verbindlich festgelegt).
    ''' </summary>
    Public Property ID As Guid

    Public Property idKunde As Guid = Guid.Empty

    Public Property Datum As Date = Date.MinValue

    Public Property idVV As Guid = Guid.Empty

    Public Property Beschreibung As String = ""

    Public Property Wert As Double = Double.MinValue

    Public Property VermFord As Boolean = False

    Public Property bPers As Byte = 255

    Public Property bKategorie As Byte = 255

    Public Property Kategorie As String = ""

    Public Property Art As Long = Long.MinValue

    Public Property Wert1 As Double = Double.MinValue

    Public Property Wert2 As Double = Double.MinValue

#End Region

#End Region

#Region " DB Methoden "

    ''' <summary>
    ''' Die Daten werden via ID aus der DB-Tabelle gelesen 
    ''' und in den Eigenschaften gespeichert.
    ''' </summary>
    ''' <remarks>ID muss gesetzt sein</remarks>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Lesen aus DB
    ''' </summary>
    ''' <param name="ID">Die Eigenschaft ID wird gesetzt und zum Lesen benutzt.</param>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' ID in Eigenschaft kopieren.
        Me.ID = ID
        DatenLesenAusDB1()
    End Sub

    Private Sub DatenLesenAusDB1()
        If Me.ID = Guid.Empty Then Exit Sub
        Const sSql As String = "SELECT * FROM VermEntwicklung " & _
                               "WHERE ID = @ID"
        Dim oCmd As New OleDb.OleDbCommand(sSql, oDB.Conn)
        Dim PID As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim oRead As OleDb.OleDbDataReader = Nothing
        PID.Direction = ParameterDirection.Input
        PID.Value = Me.ID
        oCmd.Parameters.Add(PID)
        Try
            oDB.Conn.Open()
            oRead = oCmd.ExecuteReader(CommandBehavior.SingleRow)
            If oRead.HasRows Then
                oRead.Read()
                If Not oRead.IsDBNull(oRead.GetOrdinal("ID__idKunde")) Then
                    idKunde = CType(oRead("ID__idKunde"), Guid)
                Else
                    idKunde = Guid.Empty
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("dat_Datum")) Then
                    Datum = CDate(oRead("dat_Datum"))
                Else
                    Datum = Date.MinValue
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("ID__idVV")) Then
                    idVV = CType(oRead("ID__idVV"), Guid)
                Else
                    idVV = Guid.Empty
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("txt_Beschreibung")) Then
                    Beschreibung = CStr(oRead("txt_Beschreibung"))
                Else
                    Beschreibung = ""
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("wae_Wert")) Then
                    Wert = CDbl(oRead("wae_Wert"))
                Else
                    Wert = Double.MinValue
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("jn__VermFord")) Then
                    VermFord = CBool(oRead("jn__VermFord"))
                Else
                    VermFord = False
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("byt_bPers")) Then
                    bPers = CByte(oRead("byt_bPers"))
                Else
                    bPers = 255
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("byt_bKategorie")) Then
                    bKategorie = CByte(oRead("byt_bKategorie"))
                Else
                    bKategorie = 255
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("txt_Kategorie")) Then
                    Kategorie = CStr(oRead("txt_Kategorie"))
                Else
                    Kategorie = ""
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("lon_Art")) Then
                    Art = CLng(oRead("lon_Art"))
                Else
                    Art = Long.MinValue
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("wae_Wert1")) Then
                    Wert1 = CDbl(oRead("wae_Wert1"))
                Else
                    Wert1 = Double.MinValue
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("wae_Wert2")) Then
                    Wert2 = CDbl(oRead("wae_Wert2"))
                Else
                    Wert2 = Double.MinValue
                End If
            End If
        Catch ex As Exception
            Fehler(ex, "cVermEntwicklung > DatenLesenAusDB1")
        Finally
            oDB.Conn.Close()
            If oRead IsNot Nothing Then oRead.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Den aktuellen Datensatz in der DB-Tabelle aufnehmen, ändern oder löschen
    ''' </summary>
    ''' <param name="TR">Übergebene Transaktion</param>
    ''' <remarks>Ruft "_DatenSpeichernInDB1" auf mit der gleichen Methode, aber 
    ''' anderen Paramtern.
    ''' 
    ''' Paramter TR wird als Transaktionsobjekt in der Datenbank benötigt. Kann 
    ''' es benötigen, wenn Daten bis in eine andere Klasse in dieser Transaktion 
    ''' mit gespeichert werden sollen.</remarks>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, _
                                  ByVal TR As OleDb.OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub

    ''' <summary>
    ''' Zeichnet die aktuellen Daten in der DB-Tabelle auf. 
    ''' </summary>
    ''' <remarks>Ruft "_DatenSpeichernInDB1" auf mit der gleichen Methode, aber 
    ''' anderen Paramtern.</remarks>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub

    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, _
                                     ByVal TR As OleDb.OleDbTransaction, _
                                     ByVal MitTR As Boolean)
        ' Test der Eigenschaften
        Dim Fehler1 As Integer = If(Aenderart = eAenderArt.Neu OrElse Me.ID <> Guid.Empty, 0, 1)
        ' Die Fehlerquellen stehen in der einzelnen Klasse unterschiedlich an. Entweder vorn oder hinten.
        ' Daher kommt es dann hier zu anderen Testfragen.
        ' Immer wenn ein Wert nicht Nothing sein darf, kommt das "OrElse Xxxxx Is Nothing" danach.
        If Fehler1 Then Throw New System.ArgumentException("cVermEntwicklung > _DatenSpeichernInDB1 > ID=empty")

        Dim cmd As String = " "
        ' In Abhägigkeit von der Änderungsart bilden wir unterschiedliche "cmd"-Anweisungen.
        If Aenderart = eAenderArt.Neu Then _
            cmd = "INSERT INTO VermEntwicklung " & _
                  "(ID, ID__idKunde, dat_Datum, ID__idVV, txt_Beschreibung, wae_Wert, jn__VermFord, byt_bPers, " & _
                  "byt_bKategorie, txt_Kategorie, lon_Art, wae_Wert1, wae_Wert2) " & _
                  "VALUES (@ID, @idKunde, @Datum, @idVV, @Beschreibung, @Wert, @VermFord, @bPers, " & _
                  "@bKategorie, @Kategorie, @Art, @Wert1, @Wert2)"
        If Aenderart = eAenderArt.Aendern Then _
            cmd = "UPDATE VermEntwicklung SET " & _
                     "ID__idKunde = @idKunde, dat_Datum = @Datum, ID__idVV = @idVV, txt_Beschreibung = @Beschreibung, wae_Wert = @Wert, jn__VermFord = @VermFord, " & _
                     "byt_bPers = @bPers, byt_bKategorie = @bKategorie, txt_Kategorie = @Kategorie, " & _
                     "lon_Art = @Art, wae_Wert1 = @Wert1, wae_Wert2 = @Wert2 " & _
                   "WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        If Aenderart = eAenderArt.Loeschen Then _
            cmd = "DELETE FROM VermEntwicklung " & _
                  "WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        ' Die "cmd"-Anweisung bekommt die Datenbank-Verbindung.
        Dim oCmd As New OleDb.OleDbCommand(cmd, oDB.Conn)
        ' Wenn eine Transaktion gewünscht ist, ist sie jetzt über den Parameter zu übergeben.
        If MitTR Then oCmd.Transaction = TR
        ' Wird ein "DELETE" ausgeführt, gibt es keine "Values"
        If Aenderart <> eAenderArt.Loeschen Then
            Dim P As OleDb.OleDbParameterCollection = oCmd.Parameters
            ' Für "NEU" ist noch die ID zu kreieren
            If Aenderart = eAenderArt.Neu Then
                Me.ID = System.Guid.NewGuid
                P.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
            End If
            ' Alle anderen Values
            P.Add("@idKunde", OleDb.OleDbType.Guid).Value = Service.VorN(Me.idKunde)
            P.Add("@Datum", OleDb.OleDbType.Date).Value = Service.VorN(Me.Datum)
            P.Add("@idVV", OleDb.OleDbType.Guid).Value = Service.VorN(Me.idVV)
            P.Add("@Beschreibung", OleDb.OleDbType.VarChar).Value = Service.VorN(Me.Beschreibung)
            P.Add("@Wert", OleDb.OleDbType.Currency).Value = Service.VorN(Me.Wert)
            P.Add("@VermFord", OleDb.OleDbType.Boolean).Value = Service.VorN(Me.VermFord)
            P.Add("@bPers", OleDb.OleDbType.TinyInt).Value = Service.VorN(Me.bPers)
            P.Add("@bKategorie", OleDb.OleDbType.TinyInt).Value = Service.VorN(Me.bKategorie)
            P.Add("@Kategorie", OleDb.OleDbType.VarChar).Value = Service.VorN(Me.Kategorie)
            P.Add("@Art", OleDb.OleDbType.Integer).Value = Service.VorN(Me.Art)
            P.Add("@Wert1", OleDb.OleDbType.Currency).Value = Service.VorN(Me.Wert1)
            P.Add("@Wert2", OleDb.OleDbType.Currency).Value = Service.VorN(Me.Wert2)
            P = Nothing
        End If
        ' ab jetzt nur noch für Nicht-Transaktionen.
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' DB lösen.
            Dim I As Integer = oCmd.ExecuteNonQuery
            ' Wurde nicht genau 1 Datensatz geändert?
            If I <> 1 Then
                MsgBox(I.ToString & " Datensätze geändert/aufgenommen/gelöscht")
            End If
            ' DB schließen (falls nötig)
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

#End Region

End Class
