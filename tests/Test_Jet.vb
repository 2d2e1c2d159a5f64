Imports System.IO
Imports vermoegensbilanz
Imports vermoegensbilanz.DB
Imports Xunit

''' <summary>
''' The Jet engine stand-in (stubs/Jet) through 004's own Class_DB_Access, Class_DBCmd, Class_DBTabelle
''' and Class_ADOX. OleDb types are not named here: 004 compiles its own System.Data.OleDb.
''' </summary>
Public Class Test_Jet

    Public Sub New()
        Meldungen.Beobachten()
    End Sub

    ''' <summary>An empty .mdb opened by Class_DB_Access; table Umsaetze made through Class_ADOX as DBAkt_2_3 does.</summary>
    Private Shared Function NeueDatenbank(Optional ByRef Pfad As String = Nothing) As Class_DB_Access
        ' Pfad is returned through ByRef, so
        ' Komprimieren_setzt_Kennwort_und_falsches_wird_abgewiesen can reopen the same folder.
        Pfad = Path.Combine(Path.GetTempPath, "Test_Jet_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Pfad)
        ' A zero-byte t.mdb; the test expects Init to accept it and return 0.
        File.WriteAllBytes(Path.Combine(Pfad, "t.mdb"), New Byte() {})
        Dim oDB As New Class_DB_Access
        Assert.Equal(0, CInt(oDB.Init("t.mdb", Pfad, "")))
        ' The ADODB connection is made by reflection from the assembly that holds Class_ADOX,
        ' because its type is not referenced here. The calls on cn are late-bound.
        Dim cn As Object = Activator.CreateInstance(GetType(Class_ADOX).Assembly.GetType("ADODB.Connection"))
        ' Same connection string, so the table is created in the file oDB uses.
        cn.ConnectionString = oDB.Conn.ConnectionString
        cn.Open()
        Dim ax As New Class_ADOX
        ax.JetCreateTable(cn, "Umsaetze")
        ax.JetCreateField(cn, "Umsaetze", "ID", Class_ADOX.Jet_FieldTypeEnum.ftGuid)
        ax.JetCreateField(cn, "Umsaetze", "dat_Datum", Class_ADOX.Jet_FieldTypeEnum.ftDateTime, , , , True, True)
        ax.JetCreateField(cn, "Umsaetze", "wae_Betrag", Class_ADOX.Jet_FieldTypeEnum.ftCurrency, , , , True, True)
        ax.JetCreateField(cn, "Umsaetze", "jn__ok", Class_ADOX.Jet_FieldTypeEnum.ftBoolean)
        ax.JetCreateField(cn, "Umsaetze", "byt_Art", Class_ADOX.Jet_FieldTypeEnum.ftByte, , , , True, True)
        ax.JetCreateField(cn, "Umsaetze", "lon_Zahl", Class_ADOX.Jet_FieldTypeEnum.ftInteger, , , , True, True)
        ax.JetCreateField(cn, "Umsaetze", "txt_Text", Class_ADOX.Jet_FieldTypeEnum.ftVarWChar, 50, , , True, True)
        ' A unique index on ID. Datenbank_anlegen_schreiben_und_mit_Jet_Typen_lesen expects it
        ' back as the DataTable's primary key.
        ax.JetCreateIndex(cn, "Umsaetze", "idxID", "ID", True)
        ' Closed so that later opens of oDB.Conn start from a closed connection.
        cn.Close()
        Return oDB
    End Function

    ''' <summary>One row written with parameters, ? and @name bound by position.</summary>
    Private Shared Function ZeileSchreiben(ByVal oDB As Class_DB_Access, ByVal Text As String, ByVal Ja As Boolean) As Guid
        Dim id As Guid = Guid.NewGuid
        oDB.Conn.Open()
        Dim cmd = oDB.Conn.CreateCommand()
        ' Placeholders are bound by position, in the order the parameters are added. So the names
        ' "@ID" and "@ok", which the text does not contain, still fill the two "?" marks.
        cmd.CommandText = "INSERT INTO Umsaetze (ID, dat_Datum, wae_Betrag, jn__ok, byt_Art, lon_Zahl, txt_Text) VALUES (?, @Datum, @Betrag, ?, @Art, @Zahl, @Text)"
        cmd.Parameters.AddWithValue("@ID", id)
        cmd.Parameters.AddWithValue("@Datum", New Date(2020, 1, 31))
        cmd.Parameters.AddWithValue("@Betrag", 12.34D)
        cmd.Parameters.AddWithValue("@ok", Ja)
        cmd.Parameters.AddWithValue("@Art", CByte(7))
        cmd.Parameters.AddWithValue("@Zahl", 123456)
        cmd.Parameters.AddWithValue("@Text", Text)
        ' Exactly one row must be written.
        Assert.Equal(1, cmd.ExecuteNonQuery())
        oDB.Conn.Close()
        Return id
    End Function

    <Fact>
    Public Sub Datenbank_anlegen_schreiben_und_mit_Jet_Typen_lesen()
        Dim oDB As Class_DB_Access = NeueDatenbank()
        Dim id As Guid = ZeileSchreiben(oDB, "Abc", True)

        Dim Tab As New Class_DBTabelle("Umsaetze", oDB.Conn)
        ' An empty filter loads every row of the table.
        Tab.DT_aus_DB_fuellen("")
        Dim r As DataRow = Tab.Get_DataRowByID(id)
        Assert.Equal(New Date(2020, 1, 31), r("dat_Datum"))
        Assert.Equal(12.34D, r("wae_Betrag"))
        Assert.Equal(True, r("jn__ok"))
        Assert.Equal(CByte(7), r("byt_Art"))
        Assert.Equal(123456, r("lon_Zahl"))
        Assert.Equal("Abc", r("txt_Text"))
        Assert.Equal("ID", Tab.Get_DT.PrimaryKey.Single.ColumnName)
        ' Filling the table leaves the connection closed, as it was before.
        Assert.Equal(ConnectionState.Closed, oDB.Conn.State)
    End Sub

    <Fact>
    Public Sub Aenderungen_ueber_CommandBuilder_speichern()
        Dim oDB As Class_DB_Access = NeueDatenbank()
        Dim id As Guid = ZeileSchreiben(oDB, "Abc", True)

        Dim Tab As New Class_DBTabelle("Umsaetze", oDB.Conn)
        ' Loads only the row with this ID, which Get_DataRow then returns.
        Tab.DT_aus_DB_fuellen_Ein_Datensatz(id)
        Tab.Get_DataRow()("wae_Betrag") = 99.5D
        Dim Neu As DataRow = Tab.Get_NeueDataRow
        Neu("ID") = Guid.NewGuid
        Neu("jn__ok") = False
        Neu("txt_Text") = "zwei"
        Tab.NeueZeile_zu_DT_Hinzufuegen(Neu)
        ' One save writes both the changed amount and the new row.
        Tab.Daten_Speichern_in_DB()

        Assert.Equal(2, Class_DBCmd.DB_Scalar("SELECT Count(*) FROM Umsaetze", oDB.Conn))
        Assert.Equal(99.5D, Class_DBCmd.DB_Scalar("SELECT wae_Betrag FROM Umsaetze WHERE ID={Guid {" & id.ToString & "}}", oDB.Conn))
    End Sub

    <Fact>
    Public Sub Transaktion_zuruecknehmen()
        Dim oDB As Class_DB_Access = NeueDatenbank()
        ZeileSchreiben(oDB, "Abc", True)

        oDB.Conn.Open()
        Dim tr = oDB.Conn.BeginTransaction
        ' The delete runs inside the transaction, so the count inside it sees 0 rows.
        Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM Umsaetze", oDB.Conn, tr)
        Assert.Equal(0, Class_DBCmd.DB_Scalar("SELECT Count(*) FROM Umsaetze", oDB.Conn, tr))
        ' Rolling back restores the deleted row, so the count after closing is 1 again.
        tr.Rollback()
        oDB.Conn.Close()

        Assert.Equal(1, Class_DBCmd.DB_Scalar("SELECT Count(*) FROM Umsaetze", oDB.Conn))
    End Sub

    <Fact>
    Public Sub Jet_SQL_Formen_laufen()
        Dim oDB As Class_DB_Access = NeueDatenbank()
        Dim id As Guid = ZeileSchreiben(oDB, "Abc", True)
        ZeileSchreiben(oDB, "Xyz", False)
        Dim Wert = Function(sql As String) Class_DBCmd.DB_Scalar(sql, oDB.Conn)
        Dim Befehl = Function(sql As String) Class_DBCmd.db_ExecuteNonQuery(sql, oDB.Conn)

        ' Jet-DDL: Typen, COUNTER, ALTER TABLE … ADD / ALTER COLUMN / DROP CONSTRAINT
        Befehl("CREATE TABLE Vertrag ([ID] GUID, [lon_Nr] COUNTER, [jn__geloescht] YESNO, [txt_Name] TEXT(50), [int_k] SHORT, CONSTRAINT [PK_Vertrag] PRIMARY KEY ([ID]))")
        Befehl("ALTER TABLE Vertrag ADD dat_Ende DATETIME")
        ' An uppercase Guid in the literal; the join tests later match this row to the Umsaetze
        ' row with the same ID.
        Befehl("INSERT INTO Vertrag (ID, jn__geloescht, txt_Name, int_k) VALUES ({Guid {" & id.ToString.ToUpper & "}}, TRUE, 'Abc', 3)")
        ' Changing the column type keeps the stored 3, which is read back as 3.0.
        Befehl("ALTER TABLE Vertrag ALTER COLUMN int_k DOUBLE")
        Befehl("CREATE INDEX idxName ON Vertrag (txt_Name)")
        Befehl("ALTER TABLE Vertrag DROP CONSTRAINT idxName")
        Assert.Equal(3.0, Wert("SELECT int_k FROM Vertrag WHERE jn__geloescht=True"))

        ' The short form without the Guid keyword finds the row too.
        Assert.Equal("Abc", Wert("SELECT txt_Text FROM Umsaetze WHERE ID={" & id.ToString & "}"))
        Assert.Equal(1, Wert("SELECT Count(*) FROM Umsaetze WHERE jn__ok=FALSE"))
        Assert.Equal("Xyz", Wert("SELECT TOP 1 txt_Text FROM Umsaetze ORDER BY txt_Text DESC"))
        ' 'ABC' matches the stored 'Abc', so the text comparison ignores case.
        Assert.Equal("Abc", Wert("SELECT DISTINCTROW txt_Text FROM Umsaetze WHERE dat_Datum=" & Service.DatumInSQL(New Date(2020, 1, 31)) & " AND txt_Text='ABC'"))
        Assert.Equal(2020, Wert("SELECT Year(dat_Datum) FROM Umsaetze WHERE ID={Guid {" & id.ToString & "}}"))
        ' For "Abc": IIf gives "Herr ", LCase gives "abc", then CR LF. Left gives "A", Mid from 2
        ' gives "bc" and Mid(2,1) gives "b", so the result is "Herr abc" CR LF "A-bc-b".
        Assert.Equal("Herr abc" & vbCrLf & "A-bc-b", Wert("SELECT IIf(jn__ok=true,'Herr ','Frau ') + LCase(txt_Text) + Chr(13)+Chr(10) + Left(txt_Text,1) + '-' + Mid(txt_Text,2) + '-' + Mid(txt_Text,2,1) FROM Umsaetze WHERE jn__ok=True"))
        ' Both rows hold 123456, so both match the pattern.
        Assert.Equal(2, Wert("SELECT Count(*) FROM Umsaetze WHERE CStr(lon_Zahl) LIKE '123%'"))

        ' Only the Abc row has a matching Vertrag row with jn__geloescht True, so only it becomes
        ' "Abc!".
        Befehl("UPDATE Umsaetze, Vertrag SET Umsaetze.txt_Text = Vertrag.txt_Name + '!' WHERE Umsaetze.ID = Vertrag.ID AND Vertrag.jn__geloescht=True")
        Assert.Equal("Abc!", Wert("SELECT txt_Text FROM Umsaetze WHERE jn__ok=True"))
        ' The join delete removes that same row, leaving only Xyz.
        Befehl("DELETE DISTINCTROW Umsaetze.* FROM (Umsaetze INNER JOIN Vertrag ON Umsaetze.ID = Vertrag.ID) WHERE Vertrag.jn__geloescht=True")
        Assert.Equal("Xyz", Wert("SELECT txt_Text FROM Umsaetze"))
        Befehl("DELETE * FROM Umsaetze")
        Assert.Equal(0, Wert("SELECT Count(*) FROM Umsaetze"))
    End Sub

    <Fact>
    Public Sub Komprimieren_setzt_Kennwort_und_falsches_wird_abgewiesen()
        Dim Pfad As String = Nothing
        Dim oDB As Class_DB_Access = NeueDatenbank(Pfad)
        ZeileSchreiben(oDB, "Abc", True)

        ' Compacting sets the password "geheim" on the file.
        Assert.True(oDB.RepairAndCompactDatabase(False, 1, "geheim"))
        Dim o2 As New Class_DB_Access
        ' Init returns 2 for the wrong password and names the cause in HatFehler.
        Assert.Equal(2, CInt(o2.Init("t.mdb", Pfad, "falsch")))
        Assert.Equal("Falsches Kennwort", o2.HatFehler)
        Assert.Equal(0, CInt(o2.Init("t.mdb", Pfad, "geheim")))
        Assert.Equal(1, Class_DBCmd.DB_Scalar("SELECT Count(*) FROM Umsaetze", o2.Conn))

        ' Compacting again with an empty password lets the file open with "" afterwards.
        Assert.True(o2.RepairAndCompactDatabase(False, 2, ""))
        Assert.Equal(0, CInt(New Class_DB_Access().Init("t.mdb", Pfad, "")))
    End Sub

End Class
