''' <summary>
''' Loads the contract partners linked to the current customer's contracts into one shared table and
''' removes duplicate partner rows. It then either shows that table as a DevExpress report or writes
''' it to a new Excel sheet through late-bound COM automation. Both public routines call
''' Daten_fuellen first, so each run re-queries and rebuilds the table before using it. The report
''' path also adds computed display columns (bank code text, a combined phone block and a combined
''' name) to the rows of that same table.
''' </summary>
Public Class Class_Vertragspartner
    ''' <summary>
    ''' Table wrapper on the "Vertragspartner" table, shared by all three methods: Daten_fuellen
    ''' fills it, and the report and the Excel export both read its table.
    ''' </summary>
    Dim oVP As New Class_DBTabelle("Vertragspartner", oDB.Conn)

    ''' <summary>
    ''' A value of 3 builds the report silently and returns it to the caller. Any other value shows
    ''' a wait form and then the designer or a preview, and returns Nothing.
    ''' </summary>
    Function Report_Vertragspartner(ByVal b1Admin2Einzel3GesDoku As Byte) As DevExpress.XtraReports.UI.XtraReport
        '******************************************************************************
        '   Report erstellen
        '******************************************************************************
        Dim xWarten As Form_warten
        ' The wait form is only created when the value is not 3, so xWarten stays unassigned for
        ' 3. That is why Ende is only called in the branch that excludes 3.
        If b1Admin2Einzel3GesDoku <> 3 Then
            xWarten = New Form_warten("Vorschau wird erstellt ...", True)
            xWarten.Show()
            xWarten.Refresh()
        End If

        ' The table is filled first, so the columns added below are added to the freshly loaded
        ' rows.
        Daten_fuellen()

        ' Daten zusammentragen
        oVP.Get_DT.Columns.Add("txt_BLZ", GetType(System.String))
        oVP.Get_DT.Columns.Add("Telefon", GetType(System.String))
        oVP.Get_DT.Columns.Add("Name", GetType(System.String))
        For Each r As DataRow In oVP.Get_DT.Rows
            ' A null or zero bank code gives an empty string, while 12345678 gives "BLZ:
            ' 12345678". The lookup of "txt_Blz" finds the "txt_BLZ" column because DataTable
            ' column names match case-insensitively when there is no ambiguity.
            If IsDBNull(r("lon_BLZ")) Then
                r("txt_Blz") = ""
            Else
                If r("lon_BLZ") = 0 Then
                    r("txt_Blz") = ""
                Else
                    r("txt_BLZ") = "BLZ: " & r("lon_BLZ")
                End If
            End If
            ' Telefon zusammenfassen
            Dim sTelefon As String = ""
            ' Each non-empty number gets its label, and the results are joined by line breaks. For
            ' example, a phone and a fax give "Tel: …" and "Fax: …" on two lines; no numbers at
            ' all leave the column empty.
            If Not IsDBNull(r("txt_Telefon")) AndAlso r("txt_Telefon") <> "" Then
                If sTelefon = "" Then sTelefon = "Tel: " & r("txt_Telefon").ToString Else sTelefon &= vbNewLine & "Tel: " & r("txt_Telefon").ToString
            End If
            If Not IsDBNull(r("txt_Telefon2")) AndAlso r("txt_Telefon2") <> "" Then
                If sTelefon = "" Then sTelefon = "Tel: " & r("txt_Telefon2").ToString Else sTelefon &= vbNewLine & "Tel: " & r("txt_Telefon2").ToString
            End If
            If Not IsDBNull(r("txt_Handy")) AndAlso r("txt_Handy") <> "" Then
                If sTelefon = "" Then sTelefon = "Mobil: " & r("txt_Handy").ToString Else sTelefon &= vbNewLine & "Mobil: " & r("txt_Handy").ToString
            End If
            If Not IsDBNull(r("txt_Telefax")) AndAlso r("txt_Telefax") <> "" Then
                If sTelefon = "" Then sTelefon = "Fax: " & r("txt_Telefax").ToString Else sTelefon &= vbNewLine & "Fax: " & r("txt_Telefax").ToString
            End If
            r("Telefon") = sTelefon
            ' Name zusammengefasst
            Dim sname As String = ""
            ' Anrede, Firma2 and Firma1 are joined in that order by single spaces, and empty or
            ' null parts are skipped. For example, "Herr", "Max" and "Muster" give "Herr Max
            ' Muster".
            If Not IsDBNull(r("txt_Anrede")) AndAlso r("txt_Anrede") <> "" Then sname = r("txt_Anrede").ToString
            If Not IsDBNull(r("txt_Firma2")) AndAlso r("txt_Firma2") <> "" Then
                If sname = "" Then sname = r("txt_Firma2").ToString Else sname &= " " & r("txt_Firma2").ToString
            End If
            If Not IsDBNull(r("txt_Firma1")) AndAlso r("txt_Firma1") <> "" Then
                If sname = "" Then sname = r("txt_Firma1").ToString Else sname &= " " & r("txt_Firma1").ToString
            End If
            r("Name") = sname
        Next

        Dim sReportdatei As String
        sReportdatei = "XRVertragspartner.repx"

        Dim Report As New DevExpress.XtraReports.UI.XtraReport
        Report.FilterString = ""
        ' The freshly constructed report is replaced by the layout loaded from
        ' XRVertragspartner.repx in the application's directory, so the FilterString set just
        ' above is applied to the discarded instance.
        Report = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReportdatei), True)


        '---- Datasource für Report ---
        oVP.Get_DataView.Sort = ""
        ' With an empty sort, the view keeps table order, which is the ID order from the query in
        ' Daten_fuellen.
        Report.DataSource = oVP.Get_DataView

        StandardReportParameter(Report)
        SetTextWatermarkInDemoversion(Report)

        ' In the silent mode the report is returned unshown, with its data source and parameters
        ' already set.
        If b1Admin2Einzel3GesDoku = 3 Then
            Return Report

        Else

            xWarten.Ende()

            Dim DesignAnzeigen As Boolean = False
            ' The designer prompt is only offered when Entwicklung is set; otherwise
            ' DesignAnzeigen stays False and the preview is shown.
            If Entwicklung Then
                If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    DesignAnzeigen = True
                Else
                    DesignAnzeigen = False
                End If
            End If

            If DesignAnzeigen Then
                Report.ShowDesignerDialog()
                Return Nothing
            Else
                Report.ShowPreviewMarginLines = False
                ' The preview runs modally, and the form is closed and disposed once the dialog
                ' returns. The method then returns Nothing because the report has already been
                ' displayed.
                Dim PVorschau As New Form_Druckvorschau(Report, True, False)
                PVorschau.ShowDialog()
                PVorschau.Close()
                PVorschau.Dispose()
                Return Nothing
            End If

        End If
    End Function

    Sub Excel_Export_Vertragspartner()
        Try
            Daten_fuellen()
            ' Exported rows are sorted by txt_Firma1 and include only current rows, so the
            ' duplicates removed in Daten_fuellen do not appear.
            Dim dvVP As New DataView(oVP.Get_DT, "", "txt_Firma1", DataViewRowState.CurrentRows)
            If dvVP Is Nothing Then
                Exit Sub
            End If
            'end dataV check

            'excel application
            Dim XL, XLworkbooks, XLsheet
            Try
                ' If Excel cannot be created, a message is shown and the routine exits before the
                ' progress form exists.
                XL = CreateObject("Excel.application")
                If XL Is Nothing Then
                    Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine & _
                                "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            'fortschritt
            Dim xFortschritt As New Form_Fortschrittsdialog
            xFortschritt.Aufruf("Daten werden exportiert")
            ' The progress form is sized to the row count, and its value follows the row index in
            ' the loop below.
            xFortschritt.ProgressBar1.Maximum = dvVP.Count + 1
            'end fortschritt

            'excel-export
            Try
                With XL
                    ' Excel is made visible and stays open for the user; nothing here saves or
                    ' closes the workbook.
                    .Visible = True
                    XLworkbooks = .Workbooks.Add
                    XLsheet = .ActiveSheet
                    'Kopfzeile fett
                    XLsheet.Range(XLsheet.cells(1, 1), XLsheet.cells(1, 21)).font.bold = True
                    'Spaltenbeschriftung
                    XLsheet.Cells(1, 1).value = "KI"
                    XLsheet.Cells(1, 2).value = "Vers."
                    XLsheet.Cells(1, 3).value = "Anrede"
                    XLsheet.Cells(1, 4).value = "Name/Firma"
                    XLsheet.Cells(1, 5).value = "Vorname"
                    XLsheet.Cells(1, 6).value = "Zusatz"
                    XLsheet.Cells(1, 7).value = "Straße"
                    XLsheet.Cells(1, 8).value = "PLZ"
                    XLsheet.Cells(1, 9).value = "Ort"
                    XLsheet.Cells(1, 10).value = "Land"
                    XLsheet.Cells(1, 11).value = "Telefon"
                    XLsheet.Cells(1, 12).value = "2. Telefon"
                    XLsheet.Cells(1, 13).value = "Mobil"
                    XLsheet.Cells(1, 14).value = "Fax"
                    XLsheet.Cells(1, 15).value = "EMail"
                    XLsheet.Cells(1, 16).value = "URL"
                    XLsheet.Cells(1, 17).value = "Memo"
                    XLsheet.Cells(1, 18).value = "BLZ"
                    XLsheet.Cells(1, 19).value = "BIC"
                    XLsheet.Cells(1, 20).value = "Kurzbezeichnung"
                    XLsheet.Cells(1, 21).value = "Auslandsbank"


                    'DataViewInhalt reinschmeißen


                    For iRow As Integer = 0 To dvVP.Count - 1 'Spaltenbeschriftung raus aus cell
                        'Bank-Daten
                        If dvVP(iRow).Item("jn__jnKI") IsNot DBNull.Value Then
                            If dvVP(iRow).Item("jn__jnKI") = True Then
                                XLsheet.Cells(iRow + 2, 1).value = "X"
                            End If
                        End If
                        If dvVP(iRow).Item("jn__jnVersich") IsNot DBNull.Value Then
                            If dvVP(iRow).Item("jn__jnVersich") = True Then
                                XLsheet.Cells(iRow + 2, 2).value = "X"
                            End If
                        End If
                        If dvVP(iRow).Item("txt_Anrede") IsNot DBNull.Value Then
                            ' Each text field is written only when it is not null, so null fields
                            ' leave their cells blank. The view index is shifted by 2 because
                            ' Excel rows are 1-based and row 1 holds the headers, so view row 0
                            ' lands in Excel row 2.
                            XLsheet.Cells(iRow + 2, 3).value = dvVP(iRow).Item("txt_Anrede").ToString
                        End If
                        If dvVP(iRow).Item("txt_Firma1") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 4).value = dvVP(iRow).Item("txt_Firma1").ToString
                        End If
                        If dvVP(iRow).Item("txt_Firma2") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 5).value = dvVP(iRow).Item("txt_Firma2").ToString
                        End If
                        If dvVP(iRow).Item("txt_Zusatz") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 6).value = dvVP(iRow).Item("txt_Zusatz").ToString
                        End If
                        If dvVP(iRow).Item("txt_Strasse") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 7).value = dvVP(iRow).Item("txt_Strasse").ToString
                        End If
                        If dvVP(iRow).Item("txt_PLZ") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 8).value = dvVP(iRow).Item("txt_PLZ").ToString
                        End If
                        If dvVP(iRow).Item("txt_Ort") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 9).value = dvVP(iRow).Item("txt_Ort").ToString
                        End If
                        If dvVP(iRow).Item("txt_Land") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 10).value = dvVP(iRow).Item("txt_Land").ToString
                        End If
                        If dvVP(iRow).Item("txt_Telefon") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 11).value = dvVP(iRow).Item("txt_Telefon").ToString
                        End If
                        If dvVP(iRow).Item("txt_Telefon2") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 12).value = dvVP(iRow).Item("txt_Telefon2").ToString
                        End If
                        If dvVP(iRow).Item("txt_Handy") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 13).value = dvVP(iRow).Item("txt_Handy").ToString
                        End If
                        If dvVP(iRow).Item("txt_Telefax") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 14).value = dvVP(iRow).Item("txt_Telefax").ToString
                        End If
                        If dvVP(iRow).Item("txt_eMail") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 15).value = dvVP(iRow).Item("txt_eMail").ToString
                        End If
                        If dvVP(iRow).Item("txt_URL") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 16).value = dvVP(iRow).Item("txt_URL").ToString
                        End If
                        If dvVP(iRow).Item("mem_Memo") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 17).value = dvVP(iRow).Item("mem_Memo").ToString
                        End If
                        If dvVP(iRow).Item("lon_BLZ") IsNot DBNull.Value Then
                            ' The bank code is only written when it is positive, matching the
                            ' report's rule of hiding zero.
                            If dvVP(iRow).Item("lon_BLZ") > 0 Then
                                XLsheet.Cells(iRow + 2, 18).value = dvVP(iRow).Item("lon_BLZ").ToString
                            End If
                        End If
                        If dvVP(iRow).Item("txt_Kurzbezeichnung") IsNot DBNull.Value Then
                            XLsheet.Cells(iRow + 2, 20).value = dvVP(iRow).Item("txt_Kurzbezeichnung").ToString
                        End If
                        If dvVP(iRow).Item("jn__Auslandsbank") IsNot DBNull.Value Then
                            If dvVP(iRow).Item("jn__Auslandsbank") = True Then
                                XLsheet.Cells(iRow + 2, 21).value = "X"
                            End If
                        End If
                        xFortschritt.ProgressBar1.Value = iRow
                        ' The progress text is extended with each exported partner's Firma1.
                        xFortschritt.TextErgaenzen(dvVP(iRow).Item("txt_Firma1").ToString)
                    Next iRow
                End With

                'Blatt und Spaltengröße anpassen
                XLsheet.columns("A:U").autofit
                XLsheet.Rows("2:200").AutoFit()
            Catch ex As Exception
                ' If a cell write fails, the progress form is closed and the error is reported.
                ' Execution then continues to the cleanup below.
                xFortschritt.Close()
                xFortschritt.Dispose()
                Fehler(ex, "Class_Vertragspartner > Excel_Export_Vertragspartner")
            End Try
            'ende

            'aufräumen
            XLworkbooks = Nothing
            XLsheet = Nothing
            XL = Nothing
            xFortschritt.Close()
            xFortschritt.Dispose()
        Catch ex As Exception
            Fehler(ex, "Class_Vertragspartner > Excel_Export_Vertragspartner")
        End Try
        'end Excel-Export
    End Sub

    Private Sub Daten_fuellen()
        ' The join with Vertrag, filtered by IDKunde, returns one row per contract, so a partner
        ' with several contracts of this customer appears several times. ORDER BY ID makes those
        ' duplicates adjacent.
        Dim sSql As String = "SELECT Vertragspartner.*, Vertrag.ID__idKunde  FROM (Vertragspartner LEFT JOIN Vertrag ON Vertragspartner.ID = Vertrag.ID__Vertragspartner) WHERE Vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}} ORDER BY Vertragspartner.ID "
        oVP.DT_aus_DB_fuellen(sSql, False)

        '# doppelte Vertragspartnereinträge entfernen
        Dim idVert As Guid = Guid.Empty
        For Each R As DataRow In oVP.Get_DT.Rows
            If CType(R("ID"), Guid) = idVert Then
                ' Delete marks the row, and the backward loop below then removes every row whose
                ' state is Deleted.
                R.Delete() 'doppelter Vertragspartnereintrag wird entfernt
            Else
                idVert = R("ID")
            End If
        Next
        ' The loop walks from the end so that removing a row does not shift the indexes of rows
        ' that have not been checked yet.
        For i As Integer = oVP.Get_DT.Rows.Count - 1 To 0 Step -1
            If oVP.Get_DT.Rows(i).RowState = DataRowState.Deleted Then
                oVP.Get_DT.Rows.Remove(oVP.Get_DT.Rows(i))
            End If
        Next
    End Sub
End Class
