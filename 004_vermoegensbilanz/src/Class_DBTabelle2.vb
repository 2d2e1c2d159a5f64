Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.OleDb

''' <summary>
''' DT holds the list loaded by DT_aus_DB_fuellen. DT1 holds a single record or a new row, and the
''' save methods for DT1 reload DT afterwards.
''' </summary>
Public Class Class_DBTabelle2

    ''' <summary>
    ''' The list table. DT_aus_DB_fuellen fills it, and the saves refill it in place, so a reference
    ''' taken from Get_DT shows the reloaded rows in the same object.
    ''' </summary>
    Private DT As New DataTable
    ''' <summary>
    ''' The list adapter is created by DT_aus_DB_fuellen and reused by the reload and by both
    ''' whole-table saves, so those calls need DT_aus_DB_fuellen to have run first.
    ''' </summary>
    Private DA As OleDbDataAdapter
    Private DV As DataView = Nothing
    ''' <summary>
    ''' Reset drops the columns of DT1 as well as its rows, so each single-record or schema load
    ''' rebuilds the layout from its own query.
    ''' </summary>
    Private DT1 As New DataTable
    ''' <summary>
    ''' Each single-record or schema load replaces this adapter and generates its delete, insert and
    ''' update commands there, so the transaction save can set their Transaction directly.
    ''' </summary>
    Private DA1 As OleDbDataAdapter
    Private DR As DataRow = Nothing
    Private cb As OleDbCommandBuilder
    Private cb1 As OleDbCommandBuilder

    Private sTabelle As String = ""
    ''' <summary>
    ''' Fill opens a closed connection and closes it again by itself. The explicit Close calls in
    ''' this class only act when the connection was already open.
    ''' </summary>
    Private MyConn As OleDbConnection

    Public Sub New(ByVal sTabelle_ As String, _
                    ByVal Conn As OleDbConnection)

        ' An empty name makes DT_aus_DB_fuellen stop with a message. The other methods put the
        ' name into their SQL without checking it.
        sTabelle = sTabelle_
        MyConn = Conn

    End Sub

    Public Sub DT_aus_DB_fuellen(ByVal SQL1 As String)
        Dim SQL As String = SQL1

        ' Any failure is reported via Class_Fehler. If it happens after the Clear, DT is left
        ' empty.
        Try

            If sTabelle = "" Then
                MsgBox("Tabellenname noch nicht übergeben")
                Exit Sub
            End If

            DT.Clear()

            ' Blank or whitespace-only SQL falls back to the whole table. For example, "  "
            ' becomes "Select * From " & sTabelle.
            If Trim(SQL) = "" Then
                SQL = "Select * From " & sTabelle
            End If

            Dim Cmd As New OleDbCommand(SQL, MyConn)
            DA = New OleDbDataAdapter(Cmd)
            ' AddWithKey loads the primary key into DT, which the command builder needs in order
            ' to generate update and delete commands.
            DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            DA.Fill(DT)

            If MyConn.State = ConnectionState.Open Then MyConn.Close()

        Catch ex As Exception
            Class_Fehler.Fehler(ex)

        End Try

    End Sub


    ''' <summary>
    ''' Refills DT with the query DT_aus_DB_fuellen used last. If DA was never created, this throws.
    ''' </summary>
    Private Sub DT_aus_DB_Aktualisieren()
        DT.Clear()
        DA.Fill(DT)
        If MyConn.State = ConnectionState.Open Then MyConn.Close()
    End Sub
    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property
    Public ReadOnly Property Get_DataView() As DataView
        Get
            ' Each call builds a new view over DT, so sort or filter settings made on a view
            ' returned earlier are not carried over.
            DV = New DataView(DT)
            Return DV
        End Get
    End Property
    Public Sub Daten_Speichern_in_DB_GanzeTabelle()

        ' The builder attaches to DA and supplies the missing insert, update and delete commands
        ' when Update runs. OverwriteChanges matches rows by key alone, so a row changed in the
        ' database in the meantime is overwritten.
        Dim cb As New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        Try

            ' Opening the connection here keeps one connection for all row commands. Only
            ' OleDbException is caught; other errors propagate after the Finally block closes the
            ' connection.
            MyConn.Open()
            DA.Update(DT)

        Catch ex As OleDbException
            Class_Fehler.Fehler(ex, "Class_DBTabelle2 > Daten_Speichern_in_DB_GanzeTabelle")

        Finally
            If MyConn.State = ConnectionState.Open Then MyConn.Close()
        End Try
    End Sub
    Public Sub Daten_Speichern_in_DB_GanzeTabelle(ByVal tr As OleDbTransaction)

        Dim cb As New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        Try
            With DA
                .SelectCommand.Transaction = tr
                ' OleDb runs a command on a connection with a pending transaction only if the
                ' command's Transaction is set. The commands are therefore generated now, so they
                ' can be given tr.
                If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand()
                If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand()
                If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand()
                .DeleteCommand.Transaction = tr
                .InsertCommand.Transaction = tr
                .UpdateCommand.Transaction = tr
            End With
            DA.Update(DT)
            ' DT is refilled inside the same transaction. The connection stays open, because it
            ' belongs to the caller's transaction.
            DT.Clear()
            DA.Fill(DT)

        Catch ex As OleDbException
            ' The error is only reported here, not rethrown, so the caller continues with its
            ' transaction.
            Class_Fehler.Fehler(ex, "Class_DBTabelle2 > Daten_Speichern_in_DB_GanzeTabelle mit TR")
        End Try

    End Sub

    ''' <summary>
    ''' Loads into DT1 with its own adapter, so the list in DT is not touched.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Ein_Datensatz(ByVal id_ As System.Guid)

        DT1.Reset()
        DT1.Clear()

        ' Guid.ToString gives the hyphenated form without braces, so the outer braces complete the
        ' {Guid {...}} literal. The table needs a column named ID.
        Dim SQL As String = "SELECT * FROM " & sTabelle & " WHERE ID = {Guid {" & id_.ToString & "}}"

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA1 = New OleDbDataAdapter(Cmd)
        DA1.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' An ID with no match leaves DT1 empty, and Get_DataRow then returns Nothing.
        DA1.Fill(DT1)

        ' The commands are generated now so that the transaction save finds them set.
        ' GetUpdateCommand throws if the query returns no key column.
        cb1 = New OleDbCommandBuilder(DA1)
        cb1.ConflictOption = ConflictOption.OverwriteChanges

        With DA1
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb1.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb1.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb1.GetUpdateCommand()
        End With

        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    ''' <summary>
    ''' The query must return columns that include a primary key, otherwise the builder calls below
    ''' throw.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Ein_Datensatz(ByVal sql1 As String)


        Dim SQL As String = sql1

        DT1.Reset()
        DT1.Clear()

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA1 = New OleDbDataAdapter(Cmd)
        DA1.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA1.Fill(DT1)

        cb1 = New OleDbCommandBuilder(DA1)
        cb1.ConflictOption = ConflictOption.OverwriteChanges

        With DA1
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb1.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb1.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb1.GetUpdateCommand()
        End With

        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    Public Sub DT_aus_DB_fuellen_NurSchema()

        DT1.Reset()
        DT1.Clear()

        Dim SQL As String = "SELECT * FROM " & sTabelle

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA1 = New OleDbDataAdapter(Cmd)
        DA1.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' FillSchema loads only the columns and the key, not the rows, so DT1 stays empty but
        ' NewRow gets the table's columns.
        DA1.FillSchema(DT1, SchemaType.Source)

        cb1 = New OleDbCommandBuilder(DA1)
        cb1.ConflictOption = ConflictOption.OverwriteChanges

        With DA1
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb1.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb1.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb1.GetUpdateCommand()
        End With

        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    ''' <summary>
    ''' Returns only the first row. Any further rows that a custom query loaded are ignored.
    ''' </summary>
    Public Function Get_DataRow() As DataRow
        If DT1.Rows.Count > 0 Then
            Return DT1.Rows(0)
        End If
        Return Nothing
    End Function
    Public ReadOnly Property Get_NeueDataRow() As DataRow
        Get

            ' Every access resets DT1 and replaces DA1, so unsaved rows added to DT1 earlier are
            ' dropped.
            DT_aus_DB_fuellen_NurSchema()
            ' NewRow is detached from DT1. A save inserts it only after
            ' NeueZeile_zu_DT_Hinzufuegen adds it.
            Return DT1.NewRow

        End Get
    End Property
    Public Sub NeueZeile_zu_DT_Hinzufuegen(ByVal dr As DataRow)
        ' The row goes into DT1, not DT, with RowState Added, so the next Daten_Speichern_in_DB
        ' inserts it.
        DT1.Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' DT_aus_DB_fuellen must have run before, because DA is used to reload the list after the
    ''' save.
    ''' </summary>
    Public Sub Daten_Speichern_in_DB()

        Dim cb1 As New OleDbCommandBuilder(DA1)
        cb1.ConflictOption = ConflictOption.OverwriteChanges

        Try

            MyConn.Open()
            ' Update writes each changed row of DT1 and accepts its changes, so saving the same
            ' row again sends nothing.
            DA1.Update(DT1)
            ' Fill leaves the connection open here, because it was open already; the Finally block
            ' closes it.
            DT_aus_DB_Aktualisieren()

        Catch ex As OleDbException
            Class_Fehler.Fehler(ex, "Class_DBTabelle2 > Daten_Speichern_in_DB")

        Finally
            If MyConn.State = ConnectionState.Open Then MyConn.Close()
        End Try

    End Sub
    Public Sub Daten_Speichern_in_DB(ByVal tr As OleDbTransaction)

        Dim cb1 As New OleDbCommandBuilder(DA1)
        cb1.ConflictOption = ConflictOption.OverwriteChanges

        Try
            With DA1
                ' These commands exist only after one of the DT1 loads has run; otherwise the
                ' properties are Nothing.
                .DeleteCommand.Transaction = tr
                .InsertCommand.Transaction = tr
                .UpdateCommand.Transaction = tr
            End With
            DA1.Update(DT1)
            ' DA's select command also needs the transaction before DT can be refilled on the same
            ' connection.
            DA.SelectCommand.Transaction = tr
            DT.Clear()
            DA.Fill(DT)

        Catch ex As OleDbException
            Class_Fehler.Fehler(ex, "Class_DBTabelle2 > Daten_Speichern_in_DB mit TR")
            ' The exception is also passed on to the caller, which holds the transaction.
            Throw
        End Try

    End Sub
End Class
