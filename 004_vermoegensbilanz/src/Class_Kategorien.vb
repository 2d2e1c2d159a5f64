' Loads the Listenkategorie table into an in-memory DataTable over the shared connection
' M_Prog.oDB.Conn and fills combo boxes from it. DT_aus_DB_fuellen must run before
' ComboFuellenMitKategorien, which filters the loaded rows and sorts them by byt_Nr.
Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Public Class Class_Kategorien
    Dim DT As New DataTable
    Dim DA As OleDbDataAdapter
    Dim DR As DataRow = Nothing

    Public Sub DT_aus_DB_fuellen()
        Try
            Dim sSQL As String
            ' The table is cleared rather than replaced, so a reload does not duplicate rows and a
            ' table already handed out by Get_DT sees the new data.
            DT.Clear()
            sSQL = "Select * From Listenkategorie"
            Dim Command1 As New OleDbCommand(sSQL, M_Prog.oDB.Conn)
            DA = New OleDbDataAdapter(Command1)
            DA.Fill(DT)
        Catch ex As Exception
            Class_Fehler.Fehler("Class_Vertragspartner | DT aus DB fuellen")
        Finally
            ' Runs on success and on failure and closes the shared connection even if it was
            ' already open before this call.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

    Public Sub ComboFuellenMitKategorien(ByVal Filter As String, ByVal Combo As System.Windows.Forms.ComboBox, ByVal mitLeerzeile As Boolean)
        ' Filter is a DataTable.Select expression, and an empty string selects every row. The sort
        ' string orders the entries by byt_Nr ascending.
        Dim DA As DataRow() = DT.Select(Filter, "byt_Nr")
        Dim R As DataRow
        Combo.Items.Clear()
        Try
            If mitLeerzeile = True Then
                ' An optional blank first entry lets the user leave the choice empty.
                Combo.Items.Add("")
            End If
            For Each R In DA
                Combo.Items.Add(R("txt_Text"))
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Kategorien, ComboFuellenMitKategorien")
        End Try
    End Sub

End Class
