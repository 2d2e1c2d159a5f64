Imports System.Data.OleDb

''' <summary>
''' Neuen Kurs eines Wertpapiers erfassen (Dialog Form_Kurs); Get_KuerzelWe liefert danach das
''' Währungskürzel des Wertpapiers.
''' </summary>
Public Class Form_Wert_Akt
    Inherits Form_Kurs

    ''' <summary>
    ''' Set by Aufruf and read by Get_KuerzelWe, so Aufruf has to run before the property is read.
    ''' </summary>
    Private IDWP_ As Guid

    ''' <summary>
    ''' Keeps the ID for Get_KuerzelWe, then opens the base dialog as a new entry for this security.
    ''' </summary>
    Friend Overloads Sub Aufruf(ByVal IDWP1 As Guid)
        IDWP_ = IDWP1
        MyBase.Aufruf(0, M_Prog.eAenderArt.Neu, IDWP1)
    End Sub

    Public ReadOnly Property Get_KuerzelWe() As String
        Get
            ' Each read runs a fresh query by ID. A missing row or a null column gives an empty
            ' string, and so does an error once it has been reported.
            Dim cmd As New OleDbCommand("SELECT txt_waehrungskuerzel FROM WP WHERE ID = ?", M_Prog.oDB.Conn)
            cmd.Parameters.Add("@ID", OleDbType.Guid).Value = IDWP_
            Try
                M_Prog.oDB.Conn.Open()
                Dim o As Object = cmd.ExecuteScalar
                If o Is Nothing OrElse IsDBNull(o) Then Return ""
                Return o.ToString
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_Wert_Akt > Get_KuerzelWe")
                Return ""
            Finally
                ' The shared connection is closed after both success and failure, so other code
                ' finds it closed.
                If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            End Try
        End Get
    End Property

End Class
