Imports System.Data
Imports System.Data.OleDb

Public Class cListenKategorie
    ''' <summary>
    ''' Holds the whole ListenKategorie table in memory. FuellenAusDB loads it, and
    ''' ComboFuellen_Listen only filters this copy.
    ''' </summary>
    Private DT As DataTable
    Private DA As OleDbDataAdapter

#Region "Konstruktoren"

#End Region

#Region "Prozeduren"

    ''' <summary>
    ''' Replaces DT with a fresh table of all rows. Fill opens a closed connection itself, and the
    ''' explicit Close handles one that was already open. Errors go to Class_Fehler, and DT may then
    ''' stay empty.
    ''' </summary>
    Public Sub FuellenAusDB()
        Try
            Dim strSQL As String
            Dim cmd As OleDbCommand

            DT = New DataTable

            strSQL = "SELECT * FROM ListenKategorie"

            DT.Clear()
            cmd = New OleDbCommand(strSQL, oDB.Conn)
            DA = New OleDbDataAdapter(cmd)
            DA.Fill(DT)

            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            DA.Dispose()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "cListenKategorie > FuellenAusDB")
        End Try
    End Sub

    ''' <summary>
    ''' Fills com with rows of one category, sorted by byt_Nr. Filter is an optional extra
    ''' DataTable.Select expression joined with AND. Quotes in sKategorie are doubled, so O'Neil
    ''' becomes txt_Kategorie = 'O''Neil'.
    ''' </summary>
    Public Sub ComboFuellen_Listen(ByVal com As ComboBox, ByVal sKategorie As String, ByVal Filter As String, ByVal mitLeerzeile As Boolean)
        Dim RKom() As DataRow
        Dim RKom2 As DataRow
        Dim ItemTexte As ArrayList
        Dim Find As Boolean

        If DT Is Nothing Then
            MessageBox.Show("DataTable ist noch nicht initialisiert", "Fehler")
            Exit Sub
        End If

        If Trim(Filter) <> "" Then Filter = " AND " & Filter
        Filter = "txt_Kategorie = '" & Replace(sKategorie, "'", "''") & "'" & Filter
        RKom = DT.Select(Filter, "byt_Nr")
        ' The mode depends on the fourth character of the control name. For "cboiArt" it is "i",
        ' so the combo is bound to cSSI objects showing Text1 with the value iZahl. Any other name
        ' adds plain txt_Text strings to Items instead.
        If Mid(com.Name, 4, 1).ToLower = "i" Then
            Find = False
        Else
            Find = True
        End If

        If Not Find Then
            Try
                ItemTexte = New ArrayList

                If mitLeerzeile Then
                    ' A leading empty entry with number 0 allows an empty selection.
                    ItemTexte.Add(New cSSI("", "", 0))
                End If

                For Each RKom2 In RKom
                    If Not IsDBNull(RKom2) Then
                        ' lon_IdentNr goes through Int64 and then CInt, so a value beyond the
                        ' Int32 range throws and is reported by the outer Catch.
                        ItemTexte.Add(New cSSI(RKom2.Item("txt_Text"), RKom2.Item("lon_VNr").ToString, CInt(Convert.ToInt64(RKom2.Item("lon_IdentNr")))))
                    End If
                Next

                Try
                    If com.Items.Count > 0 Then
                        com.SelectedIndex = 0
                    End If
                Catch ex As Exception

                End Try


                com.DataSource = ItemTexte
                com.DisplayMember = "Text1"
                If com.Items.Count > 0 Then
                    com.ValueMember = "iZahl"
                End If


            Catch ex As Exception
                Class_Fehler.Fehler(ex, "cListen > ComboFuellen_Listen 1")
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
                Exit Sub
            End Try

        Else
            Try
                ' The previous entries are removed so that repeated calls do not pile up items.
                com.Items.Clear()
                If mitLeerzeile Then
                    com.Items.Add("")
                End If

                For Each RKom2 In RKom
                    If Not IsDBNull(RKom2) Then
                        com.Items.Add(RKom2.Item("txt_Text"))
                    End If
                Next

                Try
                    ' Selects the first entry, which is the empty line when mitLeerzeile is set.
                    If com.Items.Count > 0 Then
                        com.SelectedIndex = 0
                    End If
                Catch ex As Exception
                End Try

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "cListen > ComboFuellen_Listen 2")
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
                Exit Sub
            End Try

        End If

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Returns Nothing until FuellenAusDB has run.
    ''' </summary>
    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return DT
        End Get
    End Property

#End Region

End Class
