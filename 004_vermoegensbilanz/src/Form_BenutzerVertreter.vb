' Lets the active user list, add and remove their substitutes, stored as rows in Zuordnungen with
' byt_Art=3, ID__1 set to the active user and ID__2 set to the substitute. On load, the user combo
' box is filled and Daten_laden binds the current substitutes to the grid. Adding and removing
' each run a parameterised command, reload the grid, and then write a text entry into the shared
' StringBuilder sB. InterneDokuSpeichern then appends sB to the text kept in row 1 of table intern
' and empties sB. Every database step opens and closes oDB.Conn itself.
Imports System.Text
Public Class Form_BenutzerVertreter
    ''' <summary>
    ''' Holds the grid's DataTable. but_Hinzufuegen also looks up the added user's display name here
    ''' after reloading.
    ''' </summary>
    Private ot As New Class_DBTabelle("Benutzer", oDB.Conn)
    ''' <summary>
    ''' Collects one log entry between a successful add or remove and the next InterneDokuSpeichern
    ''' call, which appends it to the stored text and resets it to empty.
    ''' </summary>
    Private sB As New StringBuilder("", 300)

    Private Sub Form_BenutzerVertreter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Vertreter für " & ActiveUserVorname & " " & ActiveUserName
        If ActiveAdmin = True Then Label2.Text = Label2.Text & " (Admin)"
        If ActiveChef = True Then Label2.Text = Label2.Text & " (Chef)"
        '   Comboboxen mit Daten füllen
        Service.ComboFuellen_Benutzer(ComGUser, False, True, True, False)
        '   Vertreter
        Daten_laden()
    End Sub
    Private Sub Daten_laden()
        Dim s As String
        '   Vertreter
        s = " SELECT Benutzer.txt_Vorname + ' ' + Benutzer.txt_Name as BenutzerX, Benutzer.ID FROM " & _
            " (Zuordnungen INNER JOIN Benutzer ON Zuordnungen.ID__2 = Benutzer.ID) WHERE (Zuordnungen.byt_Art=3) AND (Zuordnungen.ID__1 = {Guid {" & ActiveBenutzerID.ToString & "}})"
        ' Loads one row per substitute of the active user, giving the full name as BenutzerX and
        ' the user ID. For example, two substitutes give two rows.
        ot.DT_aus_DB_fuellen(s, False)
        DGV.DataSource = ot.Get_DT
        DGV_einrichten()
        ' Starts with no row selected, so a remove click without an explicit choice shows the
        ' "select a row" message.
        DGV.ClearSelection()
    End Sub

    Private Sub but_Hinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hinzufuegen.Click
        Dim Dr As DataRow
        Dim count As Integer
        Class_Fenster.STEtoTAG_Comi(ComGUser)
        ' A Tag of Nothing means no user is chosen in the combo box, so the click does nothing.
        If IsNothing(ComGUser.Tag) Then Exit Sub
        ' Counts existing type-3 links between the active user and the chosen user. A result of 1
        ' or more means the pair already exists, and no second row is inserted.
        count = CInt(Class_DBCmd.DB_Scalar("Select count(*) FROM Zuordnungen WHERE byt_Art=3 AND ID__1={Guid {" & _
                               ActiveBenutzerID.ToString & "}} AND ID__2={Guid {" & CType(ComGUser.Tag, Guid).ToString & "}}", oDB.Conn))
        If count > 0 Then
            MessageBox.Show("Ist bereits Vertreter", "Doppelt", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Blocks the active user from naming themself as their own substitute.
        If ActiveBenutzerID = CType(ComGUser.Tag, Guid) Then
            MessageBox.Show("Das sind Sie selbst", "geht nicht", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim s As String = ""
        Dim id As Guid
        Dim Cmd As OleDb.OleDbCommand
        Dim Prm As OleDb.OleDbParameterCollection
        id = Guid.NewGuid
        ' OleDb binds parameters by position, not by name, so the Add calls below must stay in the
        ' same order as the VALUES list.
        s = "INSERT INTO Zuordnungen (ID, byt_Art, ID__1, lon_1, ID__2, lon_2) VALUES (@ID, @Art, @ID1, @Lon1, @ID2, @Lon2)"
        Try
            Cmd = New OleDb.OleDbCommand(s, oDB.Conn)
            Prm = Cmd.Parameters
            Prm.Add("@ID", OleDb.OleDbType.Guid).Value = id
            Prm.Add("@Art", OleDb.OleDbType.TinyInt).Value = 3                  'Tinyint
            Prm.Add("@ID1", OleDb.OleDbType.Guid).Value = ActiveBenutzerID
            Prm.Add("@Lon1", OleDb.OleDbType.Integer).Value = 0
            Prm.Add("@ID2", OleDb.OleDbType.Guid).Value = CType(ComGUser.Tag, Guid)
            Prm.Add("@Lon2", OleDb.OleDbType.Integer).Value = 0
            Prm = Nothing
            oDB.Conn.Open()
            Dim nZ As Integer = Cmd.ExecuteNonQuery
            ' Zero affected rows leaves the grid as it was and skips the log entry.
            If nZ <= 0 Then
                MessageBox.Show("Vertreter wurde nicht gespeichert!")
                oDB.Conn.Close()
                Exit Sub
            End If
            oDB.Conn.Close()
            ' Reloading before the log lines matters, because Get_DataRowByID below searches ot
            ' for the newly added user's row.
            Daten_laden()
        Catch ex As Exception
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler beim Speichern eines Vertreters")
            ' On failure, no log entry is written.
            Exit Sub
        End Try
        '   Jetzt noch Logging
        sB.AppendLine(Now.ToString)
        sB.Append("Aktiver Benutzer: ")
        sB.Append(ActiveUserVorname)
        sB.Append(" ")
        sB.AppendLine(ActiveUserName)
        sB.AppendLine(ActiveBenutzerID.ToString)
        sB.AppendLine("Vertreter hinzufügen:")
        Dr = ot.Get_DataRowByID(CType(ComGUser.Tag, Guid))
        sB.Append(Dr.Item("BenutzerX").ToString & "  ")
        sB.AppendLine(CType(ComGUser.Tag, Guid).ToString)
        sB.AppendLine("------------------------------------------")
        InterneDokuSpeichern()

    End Sub

    ''' <summary>
    ''' Removes the link between the active user and the substitute in the selected grid row. It
    ''' reads the row's hidden ID cell and its BenutzerX cell for the log.
    ''' </summary>
    Private Sub but_Entfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Entfernen.Click
        Dim id As Guid
        Dim t As String
        If DGV.SelectedRows.Count > 0 Then
            id = CType(DGV.SelectedRows(0).Cells("ID").Value, Guid)
        Else
            MessageBox.Show("Zuerst eine Zeile markieren")
            Exit Sub
        End If
        ' The name is read now because Daten_laden below rebinds the grid and the selected row
        ' goes away.
        t = DGV.SelectedRows(0).Cells("BenutzerX").Value.ToString
        Dim s As String = ""
        Dim Cmd As OleDb.OleDbCommand
        Dim Prm As OleDb.OleDbParameterCollection
        s = "DELETE FROM Zuordnungen WHERE byt_Art=@Art AND ID__1=@ID1 AND ID__2=@ID2"
        Try
            Cmd = New OleDb.OleDbCommand(s, oDB.Conn)
            Prm = Cmd.Parameters
            Prm.Add("@Art", OleDb.OleDbType.TinyInt).Value = 3                  'Tinyint
            Prm.Add("@ID1", OleDb.OleDbType.Guid).Value = ActiveBenutzerID
            Prm.Add("@ID2", OleDb.OleDbType.Guid).Value = id
            Prm = Nothing
            oDB.Conn.Open()
            Dim nZ As Integer = Cmd.ExecuteNonQuery
            ' The reload and log entry still follow even when nothing was deleted.
            If nZ <= 0 Then
                MessageBox.Show("Vertreter wurde nicht gelöscht!")
            End If
            oDB.Conn.Close()
            Daten_laden()
            sB.AppendLine(Now.ToString)
            sB.Append("Aktiver Benutzer: ")
            sB.Append(ActiveUserVorname)
            sB.Append(" ")
            sB.AppendLine(ActiveUserName)
            sB.AppendLine(ActiveBenutzerID.ToString)
            sB.AppendLine("Vertreter entfernen:")
            sB.Append(t)
            sB.Append("  (")
            sB.Append(id.ToString)
            sB.AppendLine(")")
            sB.AppendLine("------------------------------------------")
            InterneDokuSpeichern()
        Catch ex As Exception
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            Class_Fehler.Fehler(ex, "Fehler beim Löschen eines Vertreters")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the stored text from intern row 1, which becomes " " plus a line break when the query
    ''' returns Nothing. It runs that text through entschluesseln, adds sB, runs the result through
    ''' verschluesseln, and writes it back. Both calls use the same Benutzer.GetSparbuch value.
    ''' </summary>
    Private Sub InterneDokuSpeichern()
        Dim t As String
        Dim tx As String
        Dim o As Object
        o = Class_DBCmd.DB_Scalar("SELECT mem_mText FROM intern WHERE int_lfdNr=1", oDB.Conn)
        If IsNothing(o) Then o = " " & vbCrLf
        Dim crypt2 As New Class_StringSchluessel
        Dim Benutzer As New Class_Benutzer
        tx = crypt2.entschluesseln(o.ToString, Benutzer.GetSparbuch)
        tx = tx & sB.ToString
        ' sB is cleared right after its text is taken, so the same entry cannot be appended again
        ' by a later save.
        sB.Length = 0
        t = crypt2.verschluesseln(tx, Benutzer.GetSparbuch)
        Dim s As String
        Dim Cmd As OleDb.OleDbCommand
        Dim Prm As OleDb.OleDbParameterCollection
        Dim n As Integer
        s = "UPDATE intern SET mem_mText=@NT WHERE int_LfdNr=1"
        Try
            Cmd = New OleDb.OleDbCommand(s, oDB.Conn)
            Prm = Cmd.Parameters
            Prm.Add("@NT", OleDb.OleDbType.LongVarChar).Value = t
            Prm = Nothing
            oDB.Conn.Open()
            n = Cmd.ExecuteNonQuery
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' This call sits outside the Try, so the connection is closed after both success and
        ' failure.
        oDB.Conn.Close()
        Benutzer = Nothing
        crypt2 = Nothing
    End Sub

    ''' <summary>
    ''' Hides every bound column and then shows only BenutzerX, which fills the grid width. The
    ''' hidden ID column can still be read by but_Entfernen_Click.
    ''' </summary>
    Private Sub DGV_einrichten()
        Dim dgvC As DataGridViewColumn
        With DGV

            For Each dgvC In DGV.Columns
                dgvC.Visible = False
            Next

            dgvC = .Columns("BenutzerX")
            dgvC.DisplayIndex = 0
            dgvC.SortMode = DataGridViewColumnSortMode.NotSortable
            dgvC.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgvC.ReadOnly = True
            dgvC.Width = 200
            dgvC.HeaderText = ""
            dgvC.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgvC.Visible = True

        End With
    End Sub

    Private Sub DGV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseDown
        ' Clicks below the column headers clear any selection.
        If e.Y > DGV.ColumnHeadersHeight Then
            DGV.ClearSelection()
        End If
    End Sub


    Private Sub Dgv_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        ' A right click selects the row under the cursor. On a header click the row index is not a
        ' valid row, and the resulting exception is swallowed.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Me.DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Schliessen.Click
        Me.Close()
    End Sub

End Class
