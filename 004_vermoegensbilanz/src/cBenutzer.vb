Imports System.Data.OleDb

Public Class cBenutzer

#Region " Eigenschaften "

#Region " Daten "

    Public Property ID As Guid

    Public Property HerrFrau As Boolean = False


    Public Property Name As String = ""

    Public Property Vorname As String = ""

    Public Property HauptUser As Boolean = False

    Public Property Admin As Boolean = False

    Public Property Rechte As Byte = 255

    Public Property pw As String = ""

    Public Property geloescht As Boolean = False

    Public Property jnChef As Boolean = False

#End Region

#End Region

#Region " DB Methoden "

    ''' <summary>
    ''' Die Daten werden via ID aus der DB-Tabelle gelesen 
    ''' und in den Eigenschaften gespeichert.
    ''' </summary>
    ''' <remarks>ID muss gesetzt sein</remarks>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1(Nothing, False)
    End Sub

    ''' <summary>
    ''' Lesen aus DB
    ''' </summary>
    ''' <param name="ID">Die Eigenschaft ID wird gesetzt und zum Lesen benutzt.</param>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' ID in Eigenschaft kopieren.
        Me.ID = ID
        DatenLesenAusDB1(Nothing, False)
    End Sub

    ''' <summary>
    ''' Lesen aus DB innerhalb einer Transaktion
    ''' </summary>
    ''' <param name="ID">Die Eigenschaft ID wird gesetzt und zum Lesen benutzt.</param>
    ''' <param name="TR">Übergebene Transaktion</param>
    Public Sub DatenLesenAusDB(ByVal ID As Guid, ByVal TR As OleDbTransaction)
        ' ID in Eigenschaft kopieren.
        Me.ID = ID
        DatenLesenAusDB1(TR, True)
    End Sub

    Private Sub DatenLesenAusDB1(ByVal TR As OleDbTransaction, _
                                 ByVal MitTR As Boolean)
        If Me.ID = Guid.Empty Then Exit Sub
        Const sSql As String = "SELECT * FROM Benutzer " & _
                               "WHERE ID = @ID"
        Dim oCmd As New OleDbCommand(sSql, oDB.Conn, TR)
        Dim PID As New OleDbParameter("@ID", OleDbType.Guid)
        Dim oRead As OleDbDataReader = Nothing
        PID.Direction = ParameterDirection.Input
        PID.Value = Me.ID
        oCmd.Parameters.Add(PID)
        Try
            If Not MitTR Then oDB.Conn.Open()
            oRead = oCmd.ExecuteReader(CommandBehavior.SingleRow)
            If oRead.HasRows Then
                oRead.Read()
                If Not oRead.IsDBNull(oRead.GetOrdinal("jn__HerrFrau")) Then
                    HerrFrau = CBool(oRead("jn__HerrFrau"))
                Else
                    HerrFrau = False
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("txt_Name")) Then
                    Name = CStr(oRead("txt_Name"))
                Else
                    Name = ""
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("txt_Vorname")) Then
                    Vorname = CStr(oRead("txt_Vorname"))
                Else
                    Vorname = ""
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("jn__HauptUser")) Then
                    HauptUser = CBool(oRead("jn__HauptUser"))
                Else
                    HauptUser = False
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("jn__Admin")) Then
                    Admin = CBool(oRead("jn__Admin"))
                Else
                    Admin = False
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("byt_Rechte")) Then
                    Rechte = CByte(oRead("byt_Rechte"))
                Else
                    Rechte = 255
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("txt_pw")) Then
                    pw = CStr(oRead("txt_pw"))
                Else
                    pw = ""
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("jn__geloescht")) Then
                    geloescht = CBool(oRead("jn__geloescht"))
                Else
                    geloescht = False
                End If
                If Not oRead.IsDBNull(oRead.GetOrdinal("jn__jnChef")) Then
                    jnChef = CBool(oRead("jn__jnChef"))
                Else
                    jnChef = False
                End If
            End If
            
        Catch ex As Exception
            Fehler(ex, "cBenutzer > DatenLesenAusDB1")
        Finally
            If Not MitTR Then oDB.Conn.Close()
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
                                  ByVal TR As OleDbTransaction)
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
                                     ByVal TR As OleDbTransaction, _
                                     ByVal MitTR As Boolean)
        ' Test der Eigenschaften
        Dim Fehler1 As Integer = If(Aenderart = eAenderArt.Neu OrElse Me.ID <> Guid.Empty, 0, 1)
        ' Die Fehlerquellen stehen in der einzelnen Klasse unterschiedlich an. Entweder vorn oder hinten.
        ' Daher kommt es dann hier zu anderen Testfragen.
        ' Immer wenn ein Wert nicht Nothing sein darf, kommt das "OrElse Xxxxx Is Nothing" danach.
        If Fehler1 Then Throw New System.ArgumentException("cBenutzer > _DatenSpeichernInDB1 > ID=empty")

        Dim cmd As String = " "
        ' In Abhägigkeit von der Änderungsart bilden wir unterschiedliche "cmd"-Anweisungen.
        If Aenderart = eAenderArt.Neu Then _
            cmd = "INSERT INTO Benutzer " & _
                  "(ID, jn__HerrFrau, txt_Name, txt_Vorname, jn__HauptUser, jn__Admin, byt_Rechte, txt_pw, jn__geloescht, jn__jnChef) " & _
                  "VALUES (@ID, @HerrFrau, @Name, @Vorname, @HauptUser, @Admin, @Rechte, @pw, @geloescht, @jnChef)"
        If Aenderart = eAenderArt.Aendern Then _
            cmd = "UPDATE Benutzer SET jn__HerrFrau = @HerrFrau, txt_Name = @Name, txt_Vorname = @Vorname, " & _
                  "jn__HauptUser = @HauptUser, jn__Admin = @Admin, byt_Rechte = @Rechte, txt_pw = @pw, " & _
                  "jn__geloescht = @geloescht, " & _
                  "jn__jnChef = @jnChef " & _
                  "WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        If Aenderart = eAenderArt.Loeschen Then _
            cmd = "DELETE FROM Benutzer " & _
                  "WHERE ID = {Guid {" & Me.ID.ToString & "}}"
        ' Die "cmd"-Anweisung bekommt die Datenbank-Verbindung.
        Dim oCmd As New OleDbCommand(cmd, oDB.Conn)
        ' Wenn eine Transaktion gewünscht ist, ist sie jetzt über den Parameter zu übergeben.
        If MitTR Then oCmd.Transaction = TR
        ' Wird ein "DELETE" ausgeführt, gibt es keine "Values"
        If Aenderart <> eAenderArt.Loeschen Then
            Dim P As OleDbParameterCollection = oCmd.Parameters
            ' Für "NEU" ist noch die ID zu kreieren
            If Aenderart = eAenderArt.Neu Then
                Me.ID = System.Guid.NewGuid
                P.Add("@ID", OleDbType.Guid).Value = Me.ID
            End If
            ' Alle anderen Values
            P.Add("@HerrFrau", OleDbType.Boolean).Value = Service.VorN(Me.HerrFrau)
            P.Add("@Name", OleDbType.VarChar).Value = Service.VorN(Me.Name)
            P.Add("@Vorname", OleDbType.VarChar).Value = Service.VorN(Me.Vorname)
            P.Add("@HauptUser", OleDbType.Boolean).Value = Service.VorN(Me.HauptUser)
            P.Add("@Admin", OleDbType.Boolean).Value = Service.VorN(Me.Admin)
            P.Add("@Rechte", OleDbType.TinyInt).Value = Service.VorN(Me.Rechte)
            P.Add("@pw", OleDbType.VarChar).Value = Service.VorN(Me.pw)
            P.Add("@geloescht", OleDbType.Boolean).Value = Service.VorN(Me.geloescht)
            P.Add("@jnChef", OleDbType.Boolean).Value = Service.VorN(Me.jnChef)
            P = Nothing
        End If
        ' ab jetzt nur noch für Nicht-Transaktionen.
        If Not MitTR Then oDB.Conn.Open()
        Try
            ' DB lösen.
            Dim I As Integer = oCmd.ExecuteNonQuery
            ' Wurde nicht genau 1 Datensatz geändert?
            If I <> 1 Then
                MessageBox.Show(I.ToString & " Datensätze geändert/aufgenommen/gelöscht in cBenutzer." & vbNewLine & _
                                "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                SchreibeInFehlerdatei(I.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & _
                                      "cBenutzer" & vbNewLine & _
                                      "ID: " & Me.ID.ToString)
            End If
            ' DB schließen (falls nötig)
        Finally
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub

#End Region

End Class
