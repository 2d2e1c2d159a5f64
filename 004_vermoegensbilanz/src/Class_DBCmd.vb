' Runs single SQL statements over an OleDb connection, either on their own or inside a transaction
' the caller holds. The overloads without a transaction open the connection when needed and close
' it afterwards, so it ends up closed even if the caller had opened it. The transaction overloads
' never open or close it and leave commit or rollback to the caller.
Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.OleDb

Public Class Class_DBCmd


    ''' <summary>
    ''' Returns the number of affected rows. If execution fails, the exception goes to
    ''' Class_Fehler.Fehler and 0 comes back, because myResult was never assigned.
    ''' </summary>
    Public Shared Function db_ExecuteNonQuery(ByVal ssQL As String, _
                                                  ByVal conn As OleDbConnection) As Integer

        Dim myResult As Integer
        Dim Cmd As New OleDbCommand(ssQL, conn)
        Try

            If conn.State <> ConnectionState.Open Then conn.Open()
            myResult = Cmd.ExecuteNonQuery()

            If conn.State = ConnectionState.Open Then conn.Close()
            Cmd.Dispose()
            Cmd = Nothing
            Return myResult
        Catch e As Exception
            Class_Fehler.Fehler(e, "db_executeNonQuery")
            If conn.State = ConnectionState.Open Then conn.Close()
            Cmd.Dispose()
            Return myResult
        End Try
    End Function

    ''' <summary>
    ''' Expects conn to be open already and tr to have been started on it, since OleDb requires a
    ''' command on a connection with a pending transaction to carry that transaction. There is no
    ''' catch, so a failure reaches the caller, who can then roll back.
    ''' </summary>
    Public Shared Function db_ExecuteNonQuery(ByVal ssQL As String, _
                                              ByVal conn As OleDbConnection,
                                              ByVal tr As OleDbTransaction) As Integer

        ' gibt Anzahl der Datensätze zurück


        Dim myResult As Integer
        Dim Cmd As New OleDbCommand(ssQL, conn)
        Cmd.Transaction = tr

        myResult = Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        Cmd = Nothing

        Return myResult


    End Function

    Public Shared Function DB_Scalar(ByVal sSQL As String, _
                             ByVal conn As OleDbConnection) As Object

        Dim Res As Object = Nothing

        Try
            Dim Cmd As New OleDbCommand(sSQL, conn)
            If conn.State <> ConnectionState.Open Then conn.Open()
            ' ExecuteScalar yields the first column of the first row, or Nothing when no row is
            ' returned. After an error the message box appears and Nothing is returned as well, so
            ' the return value alone does not tell a failure from an empty result.
            Res = Cmd.ExecuteScalar()
            Cmd.Dispose()
            Cmd = Nothing
        Catch e As Exception
            MessageBox.Show(e.Message, "Es ist ein Fehler aufgetreten:", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

        Return Res

    End Function
    Public Shared Function DB_Scalar(ByVal sSQL As String, _
                             ByVal conn As OleDbConnection,
                             ByVal tr As OleDbTransaction) As Object

        Dim Res As Object = Nothing

        Try
            Dim Cmd As New OleDbCommand(sSQL, conn)
            Cmd.Transaction = tr

            Res = Cmd.ExecuteScalar()
            Cmd.Dispose()
            Cmd = Nothing
        Catch e As Exception
            MessageBox.Show(e.Message, "Es ist ein Fehler aufgetreten:", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Return Res

    End Function
End Class
