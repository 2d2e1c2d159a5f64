''' <summary>
''' A modal currency picker. The caller passes a currency code to Aufruf_Waehrungen, which builds
''' the list columns, loads the Laender rows flagged WK, preselects the row whose currency matches
''' the code, and shows the dialog. Confirming by the OK button or a double-click copies the chosen
''' row's currency, Brief rate and ISO number into the public fields and sets Result to "ok";
''' cancelling sets "c". The form hides instead of closing, so the caller reads these fields after
''' ShowDialog returns.
''' </summary>
Public Class Form_WahlListe
    ''' <summary>
    ''' Starts as "c", so closing the window before any confirmation reads as cancelled.
    ''' </summary>
    Public Result As String = "c"
    Public Whrg As String
    Public Geld As Double
    Public Brief As Double
    Public isoNum As Integer

    Public Sub Aufruf_Waehrungen(ByVal Waehrungskuerzel As String)
        Me.Width = 420
        Me.Height = 660
        Me.Text = " Bitte wählen Sie eine Währung"

        ListView_Einrichten()
        DatenInListView_Einlesen()
        ZeileSelektierenWaehrung(Waehrungskuerzel)

        Me.ShowDialog()
    End Sub

    Private Sub ListView_Einrichten()
        With Me.LiV
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .HideSelection = False

            .Columns.Add("Land", 210, HorizontalAlignment.Left)
            .Columns.Add("Währung", 80, HorizontalAlignment.Left)
            .Columns.Add("Brief", 85, HorizontalAlignment.Right)
        End With
    End Sub

    Private Sub DatenInListView_Einlesen()
        Try
            Me.LiV.Items.Clear()

            Dim strSQL As String = "SELECT ISONum, Land, Whrg, KursGeld, KursBrief FROM Laender WHERE WK=True ORDER BY ISONum"
            Dim Cmd As New System.Data.OleDb.OleDbCommand(strSQL, oDB.Conn)

            Try
                If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
                Dim myReader As OleDb.OleDbDataReader = Cmd.ExecuteReader

                Me.LiV.BeginUpdate()
                Using myReader
                    While myReader.Read
                        Dim item As New ListViewItem(myReader("Land").ToString)
                        item.SubItems.Add(myReader("Whrg").ToString)
                        ' ok() parses this text back with CDbl, so the value survives only to four
                        ' decimals; for example, 1234.56789 shows as "1,234.5679" in an English
                        ' culture.
                        item.SubItems.Add(Format(myReader("KursBrief"), "#,##0.0000"))
                        ' The ISO number rides in Tag so ok() can return it without another query.
                        item.Tag = myReader("ISONum")
                        Me.LiV.Items.Add(item)
                    End While
                End Using
                Me.LiV.EndUpdate()

            Finally
                ' The connection is closed even when reading fails.
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            End Try

            If Me.LiV.Items.Count > 0 Then Me.LiV.Items(0).Selected = True

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

    Private Sub ZeileSelektierenWaehrung(ByVal Waehrungskuerzel As String)
        ' Clears the fallback first row, so if no code matches, nothing stays selected and ok()
        ' asks for a choice.
        If Me.LiV.Items.Count > 0 Then Me.LiV.Items(0).Selected = False
        For Each item As ListViewItem In Me.LiV.Items
            ' Case-insensitive match on the currency column; the first hit wins.
            If item.SubItems.Item(1).Text.ToUpper = Waehrungskuerzel.ToUpper Then
                item.Selected = True
                item.Focused = True
                item.EnsureVisible()
                Exit For
            End If
        Next
        Me.LiV.Focus()
    End Sub

    Private Sub but_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        Call ok()
    End Sub

    Private Sub LiV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiV.DoubleClick
        Call ok()
    End Sub

    Private Sub ok()
        If Me.LiV.SelectedItems.Count = 0 Then
            MessageBox.Show("Sie haben keine Zeile gewählt.", "Wahl", MessageBoxButtons.OK)
            Exit Sub
        End If

        Try
            Dim item As ListViewItem = Me.LiV.SelectedItems.Item(0)

            Whrg = item.SubItems.Item(1).Text
            Brief = CDbl(item.SubItems.Item(2).Text)
            isoNum = CInt(item.Tag)
            Result = "ok"

            Me.Hide()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_WahlListe Währungen > ok")
        End Try
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = "c"
        Me.Hide()
    End Sub
End Class
