' Build tool of 004 (not part of the program): makes a Jet database file from a file of SQL statements,
' e.g. MakeDB vb2.sql bin/vb2.mdb. The file is created with ADOX (Catalog.Create) and each statement is
' run through OleDbCommand, here the Jet stand-in. A statement ends with ";" at the end of a line; lines
' starting with "--" are comments.
Imports System.Data.OleDb
Imports System.IO

Module MakeDB

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 Then
            Console.Error.WriteLine("Aufruf: MakeDB <SQL-Datei> <mdb-Datei>")
            Return 1
        End If
        Dim Ziel As String = Path.GetFullPath(args(1))
        Dim Verbindung As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Ziel
        If File.Exists(Ziel) Then File.Delete(Ziel)

        Dim cat As New ADOX.Catalog
        cat.Create(Verbindung)
        cat.ActiveConnection.Close()

        Dim Anweisung As New Text.StringBuilder
        Dim Anzahl As Integer = 0
        Using Conn As New OleDbConnection(Verbindung)
            Conn.Open()
            Dim ts As OleDbTransaction = Conn.BeginTransaction
            For Each Zeile As String In File.ReadAllLines(args(0))
                If Zeile.TrimStart.StartsWith("--") Then Continue For
                Anweisung.AppendLine(Zeile)
                If Zeile.TrimEnd.EndsWith(";") Then
                    Dim sql As String = Anweisung.ToString.Trim.TrimEnd(";"c)
                    Anweisung.Clear()
                    Try
                        Using Cmd As New OleDbCommand(sql, Conn, ts)
                            Cmd.ExecuteNonQuery()
                        End Using
                    Catch ex As Exception
                        ts.Rollback()
                        Console.Error.WriteLine(args(0) & ": " & ex.Message & vbNewLine & sql)
                        Return 2
                    End Try
                    Anzahl += 1
                End If
            Next
            ts.Commit()
        End Using
        Console.WriteLine(Ziel & ": " & Anzahl.ToString & " Anweisungen")
        Return 0
    End Function

End Module
