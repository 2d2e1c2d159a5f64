' Copies tabular data into a new workbook of a visible spreadsheet application through late-bound
' COM automation, with one method each for a DataTable, a DataView and a DataGridView. Each method
' first creates the automation object and returns with a warning if that fails. It then opens
' Form_Fortschrittsdialog, writes bold column headers in row 1 and the values from row 2 down,
' skipping DBNull and Guid values. A non-negative SpaltenNrWirdAngezeigt names the column whose
' value is appended to the dialog text for each row, and a negative value turns that off. The
' workbook is left open and unsaved for the user.
Imports System
Imports System.Data
Public Class ExcelTool
    Sub DataTable2Excel(ByVal DT As DataTable, ByVal SpaltenNrWirdAngezeigt As SByte)
        If DT Is Nothing Then Exit Sub
        Dim oBook As Object
        Dim oSheet As Object
        Dim oXLAppl As Object
        Try
            ' If CreateObject throws, for example when no spreadsheet application is registered,
            ' the Catch shows the install hint; a Nothing result gets the shorter warning.
            oXLAppl = CreateObject("Excel.application")
            If oXLAppl Is Nothing Then
                MessageBox.Show("Es konnte keine Verbindung zu Excel hergestellt werden", "Excelverbindung aufbauen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Catch objEx As Exception
            MessageBox.Show("Es konnte keine Verbindung zu Excel hergestellt werden." & vbNewLine & "Für diese Funktion muss MS-Excel installiert sein.", "Excelverbindung aufbauen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        Dim Fortschrittsdialog As New Form_Fortschrittsdialog
        Fortschrittsdialog.Aufruf("Daten werden exportiert")
        ' Maximum is the row count plus one because Value is set to z - 1 after each row; with 3
        ' rows z ends at 5 and Value at 4, the Maximum.
        Fortschrittsdialog.ProgressBar1.Maximum = DT.Rows.Count + 1
        Try
            With oXLAppl
                .Visible = True
                oBook = .Workbooks.Add
                oSheet = .ActiveSheet
                Dim z As Integer = 1
                Dim s As Integer = 1
                Dim objCol As DataColumn
                For Each objCol In DT.Columns
                    ' Mid(..., 5) drops the first four characters of each caption, so txt_Betrag
                    ' becomes Betrag; a caption of four characters or fewer yields an empty
                    ' header.
                    .Cells(z, s).value = Mid(objCol.Caption.ToString, 5)
                    .Cells(z, s).font.bold = True
                    s += 1
                Next
                z = 2
                Dim objRow As DataRow
                For Each objRow In DT.Rows
                    ' DataRow columns are zero-based while sheet cells are one-based, hence the s
                    ' + 1 offset.
                    For s = 0 To DT.Columns.Count - 1
                        If Not objRow(s) Is DBNull.Value Then
                            Dim stype As String = objRow(s).GetType.ToString
                            Select Case stype
                                Case "System.Guid"
                                Case Else
                                    .Cells(z, s + 1).value = objRow(s)
                            End Select
                        End If
                    Next
                    z += 1
                    Fortschrittsdialog.ProgressBar1.Value = (z - 1)
                    If SpaltenNrWirdAngezeigt >= 0 Then
                        Fortschrittsdialog.TextErgaenzen(objRow.Item(SpaltenNrWirdAngezeigt).ToString)
                    End If
                Next
            End With
        Catch ex As Exception
            ' On any failure the dialog is closed and the error is reported with its tag;
            ' execution then falls through to the same releases as the normal path.
            Fortschrittsdialog.Close()
            Fortschrittsdialog.Dispose()
            Class_Fehler.Fehler(ex, "120520062016 -> Fehler beim Schreiben von Daten in Exceldatei")
        End Try
        ' Clearing the references drops this method's hold on the COM objects but never closes the
        ' workbook or quits the application, which stays visible.
        oSheet = Nothing
        oBook = Nothing
        oXLAppl = Nothing
        Fortschrittsdialog.Close()
        Fortschrittsdialog.Dispose()
    End Sub
    Sub DataView2Excel(ByVal DV As DataView, ByVal SpaltenNrWirdAngezeigt As SByte)
        If DV Is Nothing Then Exit Sub
        Dim oBook As Object
        Dim oSheet As Object
        Dim oXLAppl As Object
        Try
            oXLAppl = CreateObject("Excel.application")
            If oXLAppl Is Nothing Then
                MessageBox.Show("Es konnte keine Verbindung zu Excel hergestellt werden", "Excelverbindung aufbauen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Catch objEx As Exception
            MessageBox.Show("Es konnte keine Verbindung zu Excel hergestellt werden." & vbNewLine & "Für diese Funktion muss MS-Excel installiert sein.", "Excelverbindung aufbauen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        Dim Fortschrittsdialog As New Form_Fortschrittsdialog
        Fortschrittsdialog.Aufruf("Daten werden exportiert")
        Fortschrittsdialog.ProgressBar1.Maximum = DV.Count + 1
        Try
            With oXLAppl
                .Visible = True
                oBook = .Workbooks.Add
                oSheet = .ActiveSheet
                Dim z As Integer = 1
                Dim s As Integer = 1
                ' Headers come from DV.Table, while rows are read through the view, so the view's
                ' sort and filter decide which rows appear and in what order.
                For s = 0 To DV.Table.Columns.Count - 1
                    .Cells(1, s + 1).value = Mid(DV.Table.Columns(s).Caption, 5)
                    .Cells(1, s + 1).font.bold = True
                Next

                z = 2
                ' z indexes the view's rows from 0, so each row goes to sheet row z + 2 below the
                ' header, and the progress value z + 1 runs from 1 to DV.Count.
                For z = 0 To DV.Count - 1
                    For s = 0 To DV.Table.Columns.Count - 1
                        If Not DV.Item(z).Item(s) Is DBNull.Value Then
                            Dim stype As String = DV.Item(z).Item(s).GetType.ToString
                            Select Case stype
                                Case "System.Guid"
                                Case Else
                                    .Cells(z + 2, s + 1).value = DV.Item(z).Item(s)
                            End Select
                        End If
                    Next
                    Fortschrittsdialog.ProgressBar1.Value = (z + 1)
                    If SpaltenNrWirdAngezeigt >= 0 Then
                        Fortschrittsdialog.TextErgaenzen(DV.Item(z).Item(SpaltenNrWirdAngezeigt).ToString)
                    End If
                Next
            End With
        Catch ex As Exception
            Fortschrittsdialog.Close()
            Fortschrittsdialog.Dispose()
            Class_Fehler.Fehler(ex, "180820060924 -> Fehler beim Schreiben von Daten in Exceldatei")
        End Try
        oSheet = Nothing
        oBook = Nothing
        oXLAppl = Nothing
        Fortschrittsdialog.Close()
        Fortschrittsdialog.Dispose()
    End Sub
    Sub DataGridView2Excel(ByVal DGV As DataGridView, ByVal SpaltenNrWirdAngezeigt As SByte)
        If DGV Is Nothing Then Exit Sub
        Dim oBook As Object
        Dim oSheet As Object
        Dim oXLAppl As Object = Nothing
        ' A failing CreateObject jumps to Inst_Fehler for the install hint, On Error GoTo 0 then
        ' clears the handler, and GoTo 1 skips that handler block on success.
        On Error GoTo Inst_Fehler
        oXLAppl = CreateObject("Excel.application")
        If oXLAppl Is Nothing Then
            MessageBox.Show("Es konnte keine Verbindung zu Excel hergestellt werden", "Excelverbindung aufbauen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        On Error GoTo 0
        GoTo 1
Inst_Fehler:
        MessageBox.Show("Es konnte keine Verbindung zu Excel hergestellt werden." & vbNewLine & "Für diese Funktion muss MS-Excel installiert sein.", "Excelverbindung aufbauen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
1:
        Dim Fortschrittsdialog As New Form_Fortschrittsdialog
        Fortschrittsdialog.Aufruf("Daten werden exportiert")
        Fortschrittsdialog.ProgressBar1.Maximum = DGV.Rows.Count + 1
        With oXLAppl
            .Visible = True
            oBook = .Workbooks.Add
            oSheet = .ActiveSheet
            Dim z As Integer = 1
            Dim s As Integer = 1
            Dim objCol As DataGridViewColumn
            For Each objCol In DGV.Columns
                ' Unlike the other two methods, grid headers use HeaderText unchanged.
                .Cells(z, s).value = objCol.HeaderText.ToString
                .Cells(z, s).font.bold = True
                s += 1
            Next

            ' With Resume Next, any statement that raises an error, such as GetType on a cell
            ' whose Value is Nothing, is skipped and the export goes on with the next statement.
            On Error Resume Next 'Hauptschleifenfunktion
            For z = 0 To DGV.Rows.Count - 1
                For s = 0 To DGV.Columns.Count - 1
                    If DGV.Rows(z).Cells(s).Value IsNot DBNull.Value And DGV.Rows(z).Cells(s).Value.GetType.ToString <> "System.Guid" Then .Cells(z + 2, s + 1).value = DGV.Rows(z).Cells(s).Value
                Next
                Fortschrittsdialog.ProgressBar1.Value = (z)
                If SpaltenNrWirdAngezeigt >= 0 Then
                    Fortschrittsdialog.TextErgaenzen(DGV.Rows(z).Cells(SpaltenNrWirdAngezeigt).Value.ToString)
                End If
            Next

            ' Restores default error handling so anything after the loop raises normally again.
            On Error GoTo 0
        End With
        oSheet = Nothing
        oBook = Nothing
        oXLAppl = Nothing
        Fortschrittsdialog.Close()
        Fortschrittsdialog.Dispose()
    End Sub
End Class
