''' <summary>
''' Runs the data-changing statements from a chosen text file in one transaction on the shared
''' connection. The file is split into lines. Each line that contains delete, update or insert
''' anywhere is executed and its row count is summed. All other lines are skipped. If every line
''' succeeds, the transaction is committed and a summary is shown and logged. The first exception
''' rolls back all earlier lines and logs the partial report. Either way the form closes afterwards.
''' </summary>
Public Class Form_SQLausDatei


    Private Sub But_starten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_starten.Click
        Dim xText As String = ""
        Dim xAntwort As String = ""
        Dim xAnzahl As Integer = 0
        Dim xC As Integer = 0
        Dim xStrMeldung As String


        Dim fd As New OpenFileDialog
        fd.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
        fd.FileName = ""


        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            xStrMeldung = fd.FileName
        Else
            Exit Sub
        End If

        xText = My.Computer.FileSystem.ReadAllText(xStrMeldung)
        ' Splits only on the carriage return character.
        Dim zeilen() As String = xText.Split(CChar(vbCrLf))

        M_Prog.oDB.Conn.Open()
        Dim ts As OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction

        Try
            For zaehler As Integer = 0 To zeilen.Length - 1
                ' Lowercased only for the keyword check; the statement runs as written.
                Dim wert As String = Trim(zeilen(zaehler)).ToLower

                If wert.IndexOf("delete") > -1 Or wert.IndexOf("update") > -1 Or wert.IndexOf("insert") > -1 Then
                    xAnzahl = Class_DBCmd.db_ExecuteNonQuery(Trim(zeilen(zaehler)), M_Prog.oDB.Conn, ts)
                    xAntwort &= "Zeile " & zaehler.ToString & ": " & xAnzahl.ToString & " Datensätze geändert." & vbCrLf
                    ' Running total for the summary. For example, counts of 2 and 1 give "Gesamt
                    ' geändert: 3".
                    xC += xAnzahl
                End If
            Next
            ts.Commit()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            xAntwort &= "Gesamt geändert: " & xC.ToString & " Datensätze"
            MessageBox.Show(xAntwort, "Keine Fehler aufgetreten")
            MessageBox.Show("Bitte führen Sie diese Aktion NICHT nocheinmal aus! " & vbCrLf & "Dies kann zu (weiteren) Datenbankschäden führen.")
            Class_Fehler.SchreibeInFehlerdatei("SQL-Datei eingelesen:" & vbCrLf & xAntwort)
        Catch ex As Exception
            ts.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            Class_Fehler.Fehler("Es ist ein Fehler aufgetreten. Die SQL-Anweisungen konnten nicht ausgeführt werden. Bitte führen Sie diese Aktion NICHT nocheinmal aus! " & _
                   "Dies kann zu (weiteren) Datenbankschäden führen. Informieren Sie den Softwarehersteller! ")
            ' `xAntwort` holds only the lines that ran before the failure, and those have been
            ' rolled back.
            Class_Fehler.SchreibeInFehlerdatei(xAntwort)
            Class_Fehler.Fehler(ex, "Form_SQLausDatei > Click")
        End Try

        ' Also reached after an error, because the catch does not exit.
        Me.Close()
    End Sub
End Class
