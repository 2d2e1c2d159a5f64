''' <summary>
''' Builds, for the active user, an SQL filter fragment from type-3 Zuordnungen rows linked to
''' M_Prog.ActiveBenutzerID, using the shared connection M_Prog.oDB.Conn, which it opens if needed
''' and closes afterwards.
''' </summary>
Public Class Class_Benutzer

    '############################################################################################
    ' Sparbuch
    '############################################################################################
    Public Function GetSparbuch() As String
        Dim ss As String = "<PASSWORT>"
        Return ss
    End Function


    Public Function VertreterIDString() As String
        Dim s As String = ""
        Dim sSQL As String
        sSQL = " SELECT ID__1 " & _
               " FROM   Zuordnungen" & _
               " WHERE  (Zuordnungen.ID__2 = {Guid {" & M_Prog.ActiveBenutzerID.ToString & "}}) " & _
               " AND    (Zuordnungen.byt_Art = 3)"

        Dim oCmd As New OleDb.OleDbCommand(sSQL, M_Prog.oDB.Conn)
        Dim oRS As OleDb.OleDbDataReader
        Try
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            oRS = oCmd.ExecuteReader
            Using oRS
                Do While oRS.Read
                    ' Each clause begins with OR, so the result extends an existing WHERE
                    ' condition: two rows give " OR …=A OR …=B", no rows give an empty string.
                    s &= " OR " & _
                         "Kunden.id__idBetreuer={Guid {" & oRS("ID__1").ToString & "}} "
                Loop
            End Using
        Finally
            ' Runs even if reading throws, so the shared connection is closed after every call,
            ' even if it was open before.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

        Return s
    End Function


End Class
