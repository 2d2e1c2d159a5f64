''' <summary>
''' Works as a simple SQL console over the shared connection `M_Prog.oDB.Conn`. On load, a combo box
''' is filled with the database's user table names. The table name buttons and the fixed GUID text
''' help build the statement in `txt_SQL`. On send, the leading keyword decides the path. A select
''' fills the grid through `Class_DBTabelleZumAnzeigen`. A delete, update or insert runs as a
''' non-query and the affected row count is reported. Any other statement is ignored without a
''' message.
''' </summary>
Public Class Form_SQL
    Dim sql As String

    Private Sub But_Senden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_senden.Click
        Try
            ' The statement runs as typed. Only the leading keyword is compared without regard
            ' to case.
            sql = Trim(txt_SQL.Text)

            If sql.ToLower.StartsWith("select") Then
                ' The table name `"Vertrag"` is passed no matter which table the query reads.
                Dim Dt As New Class_DBTabelleZumAnzeigen("Vertrag", M_Prog.oDB.Conn)
                Dt.DT_aus_DB_fuellen(sql)
                DGV.DataSource = Dt.Get_DT
            End If

            ' These checks are separate `If` blocks, so a statement that matches neither block
            ' leaves both the grid and the answer box unchanged.
            If sql.ToLower.StartsWith("delete") Or sql.ToLower.StartsWith("update") Or sql.ToLower.StartsWith("insert") Then
                Dim xAnzahl As Integer = Class_DBCmd.db_ExecuteNonQuery(sql, M_Prog.oDB.Conn)
                txt_Antwort.Text = xAnzahl.ToString & " Datensätze geändert."
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub but_AntwortLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AntwortLoeschen.Click
        Try
            txt_Antwort.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub but_SQL_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SQL_loeschen.Click
        Try
            txt_SQL.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub but_Guid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Guid.Click
        ' Appends this fixed text at the end of the statement, not at the caret.
        txt_SQL.Text &= " {Guid {}}"
    End Sub


    ''' <summary>
    ''' Reads the OLE DB Tables schema rowset and returns the `TABLE_NAME` of each row. If no table
    ''' matches, the upper bound is -1, `ReDim result(-1)` gives an empty array and the loop never
    ''' runs.
    ''' </summary>
    Public Function GetTableNames(ByVal Cnn As OleDb.OleDbConnection, ByVal ShowSystemTables As Boolean) As String()
        Try
            Dim rows() As DataRow
            Dim row As DataRow
            Dim dt As DataTable
            Dim result() As String
            Dim rLen As Integer
            Dim i As Integer

            ' The Tables schema takes four restrictions: catalog, schema, table name and table
            ' type. Only the type (index 3) is set; the others stay Nothing and do not filter.
            Dim Criteria(3) As Object

            If ShowSystemTables Then
                Criteria(3) = "SYSTEM TABLE"
            Else
                Criteria(3) = "TABLE"
            End If

            ' get the list of user tables or system tables based 
            ' on whether system tables have been requested 

            Cnn.Open()

            dt = Cnn.GetOleDbSchemaTable( _
            OleDb.OleDbSchemaGuid.Tables, Criteria)

            rows = dt.Select()

            rLen = rows.GetUpperBound(0)
            ReDim result(rLen)

            For i = 0 To rLen
                row = rows(i)
                result(i) = row("TABLE_NAME").ToString
            Next

            GetTableNames = result
            Cnn.Close()


        Catch ex As Exception
            With ex
                ' Prefixes `Source` with a location label and rethrows, so the message box in the
                ' load handler shows the original message.
                .Source = "modOleDBHelper.GetTableNames(); " & ex.Source
            End With
            Throw ex

        End Try
    End Function

    Private Sub Form_SQL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            com_Tabellen.Items.AddRange(GetTableNames(M_Prog.oDB.Conn, False))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub com_Tabellen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Tabellen.SelectedIndexChanged
        ' Appends the chosen name to the answer box. To put it into the statement, use `Button1`.
        txt_Antwort.Text &= " " & com_Tabellen.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Replaces the current selection in the statement, or inserts at the caret, with the
        ' chosen table name.
        txt_SQL.SelectedText = com_Tabellen.Text
    End Sub
End Class
