' Wraps one DataTable that is loaded from an OleDb source and written back to it, for a single
' table whose name and connection are fixed at construction. A fill method runs first: it builds a
' new adapter from the SELECT and loads rows, or only the schema, into the same DT. The
' command-builder variants also generate the INSERT, UPDATE and DELETE commands. Callers then read
' or edit rows through the accessors, and Daten_Speichern_in_DB pushes the changes through the
' adapter left by the last fill. The overloads that take a transaction leave the connection open
' for it.
Option Strict On

Imports System.Data
Imports System.Data.OleDb

Public Class Class_DBTabelle

    Private DT As New DataTable
    ''' <summary>
    ''' Replaced by every fill method; DT_aus_DB_Aktualisieren and both save methods use whichever
    ''' adapter was built last, so one of the fill methods must run before them.
    ''' </summary>
    Private DA As OleDbDataAdapter
    Private DR As DataRow = Nothing
    Private DV As DataView = Nothing
    Private cb As OleDbCommandBuilder

    Private MysTabelle As String = ""
    Private MyConn As OleDbConnection

    Public Sub New(ByVal sTabelle As String, _
                    ByVal Conn As OleDbConnection)

        MysTabelle = sTabelle
        MyConn = Conn

    End Sub

    ''' <summary>
    ''' With DTnichtLoeschen True the fetched rows are added to the existing ones. AddWithKey gives
    ''' DT the primary key, so a fetched row whose key is already present refreshes that row instead
    ''' of adding a duplicate. An empty or blank SQL falls back to selecting every row of the table.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen(ByVal SQL1 As String, Optional ByVal DTnichtLoeschen As Boolean = False)
        Dim SQL As String = SQL1

        If MysTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        If DTnichtLoeschen = False Then
            DT.Clear()
        End If

        If Trim(SQL) = "" Then
            SQL = "Select * From " & MysTabelle
        End If

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        ' Fill restores the connection state it found, so this close only matters when the caller
        ' had opened it; afterwards the connection is closed in every case.
        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    ''' <summary>
    ''' Always clears DT first. The connection is not closed, so it stays usable for the rest of the
    ''' transaction.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen(ByVal SQL1 As String, ByVal TR As OleDbTransaction)
        Dim SQL As String = SQL1

        If MysTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        DT.Clear()

        If Trim(SQL) = "" Then
            SQL = "Select * From " & MysTabelle
        End If

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.SelectCommand.Transaction = TR
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

    End Sub


    Public Sub DT_aus_DB_fuellen_mit_Commandbuilder(ByVal SQL1 As String, ByVal TR As OleDbTransaction)
        Dim SQL As String = SQL1

        If MysTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        DT.Clear()

        If Trim(SQL) = "" Then
            SQL = "Select * From " & MysTabelle
        End If

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.SelectCommand.Transaction = TR
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        ' OverwriteChanges makes the generated UPDATE and DELETE match rows by primary key alone,
        ' not by their original values. Generating these commands requires the SELECT to return
        ' the key columns of a single table.
        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand()
        End With

    End Sub
    Public Sub DT_aus_DB_fuellen_mit_Commandbuilder(ByVal SQL1 As String)
        Dim SQL As String = SQL1

        If MysTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        DT.Clear()

        If Trim(SQL) = "" Then
            SQL = "Select * From " & MysTabelle
        End If

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand()
        End With

    End Sub

    Public Sub DT_aus_DB_fuellen_Ein_Datensatz(ByVal id_ As System.Guid)

        ' Reset drops columns and constraints as well as rows, so the schema is rebuilt from this
        ' query even if an earlier fill loaded different columns.
        DT.Reset()
        DT.Clear()


        ' Guid.ToString gives the hyphenated 36-character form, which is embedded between braces
        ' as a GUID literal. The table name is not checked here, unlike in DT_aus_DB_fuellen.
        Dim SQL As String = "SELECT * FROM " & MysTabelle & " WHERE ID = {Guid {" & id_.ToString & "}}"

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand()
        End With

        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    ''' <summary>
    ''' The SQL is used exactly as given; unlike the other fill methods, there is no fallback for an
    ''' empty string.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Ein_Datensatz(ByVal sql1 As String)


        Dim SQL As String = sql1

        DT.Reset()
        DT.Clear()

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.Fill(DT)

        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand()
        End With

        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub

    ''' <summary>
    ''' Loads columns and key but no rows, so new rows built with Get_NeueDataRow and
    ''' NeueZeile_zu_DT_Hinzufuegen can be saved through the generated INSERT.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_NurSchema()

        DT.Reset()
        DT.Clear()

        Dim SQL As String = "SELECT * FROM " & MysTabelle

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        DA.FillSchema(DT, SchemaType.Source)

        cb = New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        With DA
            If .DeleteCommand Is Nothing Then .DeleteCommand = cb.GetDeleteCommand()
            If .InsertCommand Is Nothing Then .InsertCommand = cb.GetInsertCommand()
            If .UpdateCommand Is Nothing Then .UpdateCommand = cb.GetUpdateCommand()
        End With

        If MyConn.State = ConnectionState.Open Then MyConn.Close()

    End Sub
    ''' <summary>
    ''' Re-runs the last adapter's SELECT, including any transaction set on it, and throws if no
    ''' fill method has run yet.
    ''' </summary>
    Public Sub DT_aus_DB_Aktualisieren()
        DT.Clear()
        DA.Fill(DT)
        If MyConn.State = ConnectionState.Open Then MyConn.Close()
    End Sub
    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

    ''' <summary>
    ''' Scans linearly and compares string forms, so a Guid column and a text column in the same
    ''' format both match. The shared field DR is used as the loop variable and keeps the last row
    ''' visited. An empty table, or no match, returns Nothing.
    ''' </summary>
    Public Function Get_DataRowByID(ByVal ID As System.Guid) As DataRow


        Dim gefunden As Boolean = False
        For Each DR In DT.Rows
            If DR("ID").ToString = ID.ToString Then
                gefunden = True
                Exit For
            End If
        Next
        If gefunden = True Then
            Return DR
        End If

        Return Nothing
    End Function
    Public Function Get_DataRow() As DataRow
        If DT.Rows.Count > 0 Then
            Return DT.Rows(0)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Each read creates another detached row with DT's columns. It is not part of DT until it is
    ''' passed to NeueZeile_zu_DT_Hinzufuegen.
    ''' </summary>
    Public ReadOnly Property Get_NeueDataRow() As DataRow

        Get

            Return DT.NewRow

        End Get

    End Property
    Public ReadOnly Property Get_DataView() As DataView
        Get
            DV = New DataView(DT)
            Return DV
        End Get
    End Property

    Public Sub NeueZeile_zu_DT_Hinzufuegen(ByVal dr As DataRow)
        DT.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Building a command builder on DA lets Update generate missing commands when needed, so this
    ''' also works after a plain fill. The connection must be closed on entry, because Open throws
    ''' on an open connection and only OleDbException is caught. OleDb errors are reported and not
    ''' rethrown.
    ''' </summary>
    Public Sub Daten_Speichern_in_DB()

        Dim cb As New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        Try

            MyConn.Open()
            DA.Update(DT)

        Catch ex As OleDbException
            Class_Fehler.Fehler(ex, "Class_DBTabelle > Daten speichern in DB |" & MysTabelle.ToString)

        Finally
            If MyConn.State = ConnectionState.Open Then MyConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Requires the three commands to exist, which means a command-builder, single-record or
    ''' schema-only fill must have run first. Errors are reported and then rethrown so the caller
    ''' can roll back the transaction.
    ''' </summary>
    Public Sub Daten_Speichern_in_DB(ByVal tr As OleDbTransaction)

        Dim cb As New OleDbCommandBuilder(DA)
        cb.ConflictOption = ConflictOption.OverwriteChanges

        Try
            With DA
                .DeleteCommand.Transaction = tr
                .InsertCommand.Transaction = tr
                .UpdateCommand.Transaction = tr
            End With
            DA.Update(DT)

        Catch ex As OleDbException
            Class_Fehler.Fehler(ex, "VermVerb speichern in DB")
            Throw
        End Try

    End Sub
End Class
