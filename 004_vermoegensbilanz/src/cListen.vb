' Caches the whole Listen table in a DataTable and fills a combo box with the entries of one
' category, sorted by byt_Nr. FuellenAusDB must run first; otherwise ComboFuellen_Listen shows a
' message and returns. The combo's name decides the fill mode. If its fourth character is "i", the
' combo is bound to cSSI objects that show Text1 and return iZahl as value. Otherwise the plain
' txt_Text strings are added as items.
Option Strict On
Option Explicit On 

Imports System.Data.OleDb
Public Class cListen

    Dim DT As DataTable
    Dim DA As OleDbDataAdapter

    Public Sub FuellenAusDB()
        Try
            Dim Com As OleDbCommand
            Dim sSQL As String
            ' Each load creates a new table, so a table returned earlier by Get_DT keeps its old
            ' rows.
            DT = New DataTable
            sSQL = "SELECT * FROM Listen"
            DT.Clear()
            Com = New OleDbCommand(sSQL, M_Prog.oDB.Conn)
            DA = New OleDbDataAdapter(Com)
            DA.Fill(DT)
            ' The shared connection is closed only on success; the catch block leaves it as it is.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            DA.Dispose()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "cListen > FuellenAusDB")
        End Try
    End Sub

    ' suche alle Einträge in der Liste cThemenListe.DT mit der Bedingung txt_Kategorie = sKategorie und füllt Combofeld
    Public Sub ComboFuellen_Listen(ByVal com As System.Windows.Forms.ComboBox, _
                                    ByVal sKategorie As String, _
                                    ByVal mitLeerzeile As Boolean)
        If DT Is Nothing Then
            MessageBox.Show("DataTable ist noch nicht initialisiert", "Fehler")
            Exit Sub
        End If
        ' Single quotes are doubled so that a category containing an apostrophe stays a valid
        ' filter literal: a'b becomes 'a''b'.
        Dim SR As DataRow() = DT.Select("txt_Kategorie = " & "'" & Replace(sKategorie, "'", "''") & "'", "byt_Nr")
        Dim R As DataRow
        ' The binding is removed first because the Items collection of a bound ComboBox cannot be
        ' changed.
        If com.DataSource IsNot Nothing Then com.DataSource = Nothing
        If com.Items.Count > 0 Then com.Items.Clear()
        Dim Array As ArrayList
        Dim Art As Integer

        ' A combo named cboiKonto has "i" as its fourth character and gets ids. A combo named
        ' cboKonto has "K" there and gets plain text.
        If Mid(com.Name, 4, 1).ToLower = "i" Then
            Art = 1 ' int Werte
        Else
            Art = 0 ' String Werte
        End If
        If Art = 1 Then
            Try
                Array = New ArrayList
                If mitLeerzeile = True Then
                    ' The blank entry carries id 0, so an empty choice yields the value 0.
                    Array.Add(New cSSI("", "", 0))
                End If
                For Each R In SR
                    If Not IsDBNull(R) Then
                        ' Each list entry pairs the display text with the row's lon_IdentNr as its
                        ' integer value.
                        Array.Add(New cSSI(CStr(Service.AusDB(R("txt_Text"), 5)), "", Convert.ToInt32(R("lon_IdentNr"))))
                    End If
                Next
                Try
                    If com.Items.Count > 0 Then
                        com.SelectedIndex = 0
                    End If
                Catch ex As Exception
                End Try
                With com
                    ' After binding, the combo shows Text1 and SelectedValue returns iZahl.
                    .DataSource = Array
                    .DisplayMember = "Text1"
                    .ValueMember = "iZahl"
                End With
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "cListen > ComboFuellen_Listen 1")
                If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            End Try
        Else
            Try
                If mitLeerzeile = True Then
                    com.Items.Add("")
                End If
                For Each R In SR
                    If Not IsDBNull(R) Then
                        com.Items.Add(R("txt_Text"))
                    End If
                Next
                Try
                    If com.Items.Count > 0 Then
                        ' Preselects the first entry, which is the blank line when mitLeerzeile is
                        ' set.
                        com.SelectedIndex = 0
                    End If
                Catch ex As Exception
                End Try
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "cListen > ComboFuellen_Listen 2")
                If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
            End Try
        End If
    End Sub

    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

End Class
