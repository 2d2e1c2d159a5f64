' Loads a table for display only: there is no primary-key info, no command builder and no save. DV
' is created on the first fill over the same DT, so later refills and refreshes show through it.
' Get_DataView replaces DV with a new view, and filters or sorts set on the old view do not carry
' over.
Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.OleDb

Public Class Class_DBTabelleZumAnzeigen

    Private DT As New DataTable
    Private DA As OleDbDataAdapter
    Private DR As DataRow = Nothing
    Public DV As DataView = Nothing

    Private _sTabelle As String = ""
    Private MyConn As OleDbConnection

    Public Sub New(ByVal sTabelle As String, _
                    ByVal Conn As OleDbConnection)

        _sTabelle = sTabelle
        MyConn = Conn

    End Sub

    ''' <summary>
    ''' Always clears DT first. An empty or blank SQL falls back to selecting every row of the
    ''' table.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen(ByVal SQL1 As String)
        Dim SQL As String = SQL1

        If _sTabelle = "" Then
            MsgBox("Tabellenname noch nicht übergeben")
            Exit Sub
        End If

        DT.Clear()

        If Trim(SQL) = "" Then
            SQL = "Select * From " & _sTabelle
        End If

        Dim Cmd As New OleDbCommand(SQL, MyConn)
        DA = New OleDbDataAdapter(Cmd)
        DA.Fill(DT)

        If MyConn.State = ConnectionState.Open Then MyConn.Close()
        If IsNothing(DV) Then DV = New DataView(DT)

    End Sub

    ''' <summary>
    ''' Re-runs the last fill's SELECT and requires DT_aus_DB_fuellen to have run first.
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
    ''' Linear scan by string comparison. It uses the DR field as the loop variable and returns
    ''' Nothing for an empty table or when no row matches.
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

    Public ReadOnly Property Get_DataView() As DataView
        Get
            DV = New DataView(DT)
            Return DV
        End Get
    End Property

End Class
