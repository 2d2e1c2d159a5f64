Imports DevExpress.XtraReports.UI

Public Class Class_FStA

    ''' <summary>
    ''' Builds the FStA table for one year, keeping only orders whose validity overlaps that
    ''' year, and adds the combined holder column "KIuName".
    ''' </summary>
    Public Function Daten_fuer_Report(ByVal jahr As Integer) As DataTable

        Dim dta_zerlegung As DataTable = Nothing
        daten_fuer_Report = New DataTable

        Dim x_EinAus As New Class_EinAus_Umsaetze
        x_EinAus.Umsaetze_ermitteln(jahr, 0, "", False, 1, True, True)
        dta_zerlegung = x_EinAus.Get_DT_Umsaetze
        ' Works on a copy, so removing rows below leaves the table inside x_EinAus untouched.
        daten_fuer_Report = x_EinAus.Get_DT_FStA.Copy

        With dta_zerlegung
            .Columns.Add("sName", GetType(String))
            'Alle Umsätze durchlaufen und sName ermitteln
            For Each dr As DataRow In dta_zerlegung.Rows
                dr("sName") = oPersonen.Get_Name(dr("Inhaber"))

            Next
        End With

        'Löschen aller FStA-Zeilen , die nicht zu diesem Jahr passen.....
        For i = daten_fuer_Report.Rows.Count - 1 To 0 Step -1

            ' A missing or non-date end counts as open-ended, so the row is kept. An order
            ' ending on 31 Dec of the year before is dropped.
            If IsDate(daten_fuer_Report.Rows(i)("dat_gueltigBis")) Then
                If daten_fuer_Report.Rows(i)("dat_gueltigBis") < New Date(jahr, 1, 1) Then
                    daten_fuer_Report.Rows.Remove(daten_fuer_Report.Rows(i))
                    ' The row at i is gone, so the start-date check must not run on index i
                    ' again.
                    Continue For
                End If
            End If
            ' An order starting after 31 Dec of the chosen year is dropped. A missing start is
            ' kept.
            If IsDate(daten_fuer_Report.Rows(i)("dat_gueltigAb")) Then
                If daten_fuer_Report.Rows(i)("dat_gueltigAb") > New Date(jahr, 12, 31) Then
                    daten_fuer_Report.Rows.Remove(daten_fuer_Report.Rows(i))
                End If
            End If
        Next

        'Kontoinhaber_Name ergänzen ------ Firma + Name !!!!!!!
        daten_fuer_Report.Columns.Add("KIuName", GetType(String))
        For Each dr As DataRow In daten_fuer_Report.Rows
            ' Company and name go on two lines in one field.
            dr("KIuName") = dr("txt_Firma1") + vbNewLine + dr("txt_Name")
        Next


        daten_fuer_Report.TableName = "FStA"

        x_EinAus = Nothing


    End Function

    ''' <summary>
    ''' Mode 1 opens the designer and mode 2 the preview, and both return Nothing. Only mode 3
    ''' returns the report.
    ''' </summary>
    Public Function Report_FStA(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal jahr As Integer) As XtraReport

        Dim f_w As Form_warten = Nothing
        If b1Admin2Einzel3GesDoku <> 3 Then
            f_w = New Form_warten("Vorschau wird erstellt ...", True)
            f_w.Show()
            f_w.Refresh()
        End If


        '------------------------------------------------------------------------------------
        'Data setzen
        Dim datensatz As DataTable = Daten_fuer_Report(jahr)


        '------------------------------------------------------------------------------------
        'Report aufrufen, layout laden, Datasource setzen u.z.

        Dim ReportName As String = "XRFStA.repx"

        Dim oReport As New XtraReport
        oReport.FilterString = "" ' filtert weg, was nicht in den Report soll

        oReport.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, ReportName))
        oReport.DataSource = datensatz

        '  the following line of code is required for expression bindings
        DevExpress.XtraReports.UI.XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, ReportName), True)


        '------------------------------------------------------------------------------------------
        'im Reports festlegen, was unten links im Footer stehen soll (FileName + Pfad)
        Class_Report.StandardReportParameter(oReport)

        'im DemoModus gibt es links unten im Report ein Wasserzeichen
        Class_Report.SetTextWatermarkInDemoversion(oReport)

        'Text in das Parameterfeld im Report schieben
        oReport.Parameters.Item("Jahr").Value = jahr


        ' Closed before any dialog opens, so it does not stay on top of the designer or
        ' preview.
        If b1Admin2Einzel3GesDoku <> 3 Then f_w.Ende()


        '------------------------------------------------------------------------------------
        'Report abarbeiten Admin 1 , Einzel 2 , Ges-Doku 3
        Select Case b1Admin2Einzel3GesDoku

            Case 1 'Admin 
                '------------------------------------------------------------------------------------
                'anzeigen als Desihner - Layout anzeigen und zusätzlich Datasource anzeigen

                oReport.ShowDesignerDialog()

                '------------------------------------------------------------------------------------
            Case 2 'Einzel 
                oReport.ShowPreviewMarginLines = False
                '------------------------------------------------------------------------------------
                'anzeigen in der Preview
                Dim oVorschau As New Form_Druckvorschau(oReport, True, False)
                oVorschau.ShowDialog()
                oVorschau.Close()
                oVorschau.Dispose()

                '------------------------------------------------------------------------------------
            Case 3 'Gesamt - Dokumentation
                Return oReport

                '------------------------------------------------------------------------------------
        End Select

        Return Nothing

    End Function




End Class
