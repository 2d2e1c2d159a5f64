' Copies the rows of the tables VersRisikoArt and Zuordnungen from the separate file vbdaten.mdb,
' found in the main database's folder, into the same-named tables of the main database, and writes
' one setting into db.ini. Each copy method follows the same path: open the source through
' Class_DB_Access, read the whole table into memory, open the main connection oDB.Conn, then
' insert row by row inside one transaction that is committed or rolled back as a whole. Failures
' set the shared Fehler flag. oDB.Conn must be closed when either copy method is called, because
' it is opened without a check.
Namespace DB
Partial Public Class Class_DB_aktualisieren

    ''' ----------------------------------------------------------------------------------------
    ''' <summary>
    ''' Positionen wurden in zwei eigene Tabellen übertragen
    ''' ----------------------------------------------------------------------------------------
    Private Sub Uebernahme_VersRisikoArt()
        Dim dbTemp As New Class_DB_Access
        ' Init returns True on failure. This path sets Fehler and leaves before the
        ' main connection is opened.
        If dbTemp.Init("vbdaten.mdb", Me.oDB.Get_DBPfad, "") Then
            MessageBox.Show(dbTemp.HatFehler & vbNewLine & vbNewLine & _
                  "Die Daten-Datenbank steht nicht zur Verfügung.", "Es ist ein Fehler aufgetreten", _
                  MessageBoxButtons.OK, MessageBoxIcon.Error)
            Fehler = True
            Exit Sub
        End If
        ' The source table is read completely before the main transaction starts, so the insert
        ' loop below works only on the in-memory copy.
        Dim dtLese As New Class_DBTabelle("VersRisikoArt", dbTemp.Conn)
        dtLese.DT_aus_DB_fuellen("SELECT * FROM VersRisikoArt", False)
        ' Connection holen und Daten erzeugen
        Dim Sql As String
        Dim TA As OleDb.OleDbTransaction
        oDB.Conn.Open()
        ' All inserts of this table share one transaction, so a failure on any row leaves the
        ' target table without any of the copied rows.
        TA = Me.oDB.Conn.BeginTransaction()
        Try
            Sql = " INSERT INTO VersRisikoArt " & _
                               "(ID, txt_Kategorie, txt_Bezeichnung, " & _
                               "jn__jnEingabe1, jn__jnEingabe2, " & _
                               "txt_BezeichnungE1, txt_BezeichnungE2)" & _
                     " VALUES " & _
                              " (@ID, @Kategorie, @Bezeichnung, " & _
                              " @jnEingabe1, @jnEingabe2, " & _
                              " @BezeichnungE1, @BezeichnungE2)"
            ' A column name missing from the source raises an error in the DataRow indexer inside
            ' this Try, which leads to the rollback.
            For Each row As DataRow In dtLese.Get_DT.Rows
                Dim Zeile As Integer
                Dim Cmd As New OleDb.OleDbCommand(Sql, Me.oDB.Conn)
                Cmd.Transaction = TA
                ' OleDb binds parameters by position, not by name, so the order of these Add calls
                ' must match the order of the placeholders in the VALUES list.
                With Cmd.Parameters
                    ' The key is passed unchanged without VorN, so each row keeps the ID it had in
                    ' the source table.
                    .Add("@ID", OleDb.OleDbType.Guid).Value = row("ID")
                    .Add("@Kategorie", OleDb.OleDbType.VarChar).Value = Service.VorN(row("txt_Kategorie"))
                    .Add("@Bezeichnung", OleDb.OleDbType.VarChar).Value = Service.VorN(row("txt_Bezeichnung"))
                    .Add("@jnEingabe1", OleDb.OleDbType.Boolean).Value = Service.VorN(row("jn__jnEingabe1"))
                    .Add("@jnEingabe2", OleDb.OleDbType.Boolean).Value = Service.VorN(row("jn__jnEingabe2"))
                    .Add("@BezeichnungE1", OleDb.OleDbType.VarChar).Value = Service.VorN(row("txt_BezeichnungE1"))
                    .Add("@BezeichnungE2", OleDb.OleDbType.VarChar).Value = Service.VorN(row("txt_BezeichnungE2"))
                End With
                Zeile = Cmd.ExecuteNonQuery
            Next

            TA.Commit()
            ' The comparisons are evaluated left to right, so this reads as "State is not Closed".
            If Me.oDB.Conn.State = ConnectionState.Closed = False Then Me.oDB.Conn.Close()
            If dbTemp.Conn.State = ConnectionState.Closed = False Then dbTemp.Conn.Close()

        Catch ex As Exception

            ' Undoes every insert already made for this table before the error is reported.
            TA.Rollback()
            If Me.oDB.Conn.State = ConnectionState.Closed = False Then Me.oDB.Conn.Close()
            Call Class_Fehler.Fehler(ex, "Fehler bei der Datenübernahme aufgetreten - VersRisikoArt")
            Fehler = True
            Exit Sub
        End Try
        dbTemp = Nothing
    End Sub


    ''' ----------------------------------------------------------------------------------------
    ''' <summary>
    ''' Positionen wurden in zwei eigene Tabellen übertragen
    ''' ----------------------------------------------------------------------------------------
    Private Sub Uebernahme_Zuordnungen()
        Dim dbTemp As New Class_DB_Access
        If dbTemp.Init("vbdaten.mdb", Me.oDB.Get_DBPfad, "") Then
            MessageBox.Show(dbTemp.HatFehler & vbNewLine & vbNewLine & _
                  "Die Daten-Datenbank steht nicht zur Verfügung.", "Es ist ein Fehler aufgetreten", _
                  MessageBoxButtons.OK, MessageBoxIcon.Error)
            Fehler = True
            Exit Sub
        End If
        Dim dtLese As New Class_DBTabelle("Zuordnungen", dbTemp.Conn)
        dtLese.DT_aus_DB_fuellen("SELECT * FROM Zuordnungen", False)
        ' Connection holen und Daten erzeugen
        Dim Sql As String
        Dim TA As OleDb.OleDbTransaction
        oDB.Conn.Open()
        TA = Me.oDB.Conn.BeginTransaction()
        Try
            ' The placeholder names @1, @11, @2 and @21 only have to be distinct, because binding
            ' follows the order of the Add calls below.
            Sql = " INSERT INTO Zuordnungen " & _
                               "(ID, byt_Art, ID__1, lon_1, ID__2, lon_2)" & _
                     " VALUES " & _
                              " (@ID, @Art, @1, @11, @2, @21)"
            For Each row As DataRow In dtLese.Get_DT.Rows
                Dim Zeile As Integer
                Dim Cmd As New OleDb.OleDbCommand(Sql, Me.oDB.Conn)
                Cmd.Transaction = TA
                With Cmd.Parameters
                    .Add("@ID", OleDb.OleDbType.Guid).Value = row("ID")
                    ' byt_Art is sent as TinyInt, and lon_1 and lon_2 as 32-bit Integer.
                    .Add("@Art", OleDb.OleDbType.TinyInt).Value = Service.VorN(row("byt_Art"))
                    .Add("@1", OleDb.OleDbType.Guid).Value = Service.VorN(row("ID__1"))
                    .Add("@11", OleDb.OleDbType.Integer).Value = Service.VorN(row("lon_1"))
                    .Add("@2", OleDb.OleDbType.Guid).Value = Service.VorN(row("ID__2"))
                    .Add("@21", OleDb.OleDbType.Integer).Value = Service.VorN(row("lon_2"))
                End With
                Zeile = Cmd.ExecuteNonQuery
            Next

            ' The commit happens only after every source row has been inserted without an error.
            TA.Commit()
            If Me.oDB.Conn.State = ConnectionState.Closed = False Then Me.oDB.Conn.Close()
            If dbTemp.Conn.State = ConnectionState.Closed = False Then dbTemp.Conn.Close()

        Catch ex As Exception

            TA.Rollback()
            If Me.oDB.Conn.State = ConnectionState.Closed = False Then Me.oDB.Conn.Close()
            Call Class_Fehler.Fehler(ex, "Fehler bei der Datenübernahme aufgetreten - Zuordnungen ")
            Fehler = True
            Exit Sub
        End Try
        dbTemp = Nothing
    End Sub

    ''' ----------------------------------------------------------------------------------------
    ''' <summary>
    ''' Eintrag in db.ini ergänzen
    ''' </summary>
    ''' ----------------------------------------------------------------------------------------
    Private Sub db_ini_ergaenzen()
        Try
            ' db.ini is expected in the same folder as the database, taken from
            ' M_Prog.oDBank.DBPfad.
            Dim Pfad As String = System.IO.Path.Combine(M_Prog.oDBank.DBPfad, "db.ini")
            Dim oFile As New Class_Datei()
            ' Sets the key saveohnedok in section datensicherung to "0". Any error in writing it
            ' is swallowed by the empty Catch and does not set Fehler.
            oFile.INIWrite(Pfad, "datensicherung", "saveohnedok", "0")
        Catch ex As Exception

        End Try

    End Sub


End Class
End Namespace
