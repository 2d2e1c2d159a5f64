' Builds DevExpress reports of a customer's asset data. Report_SLV_Einzel and Report_Rendite each
' show a wait form unless called in mode 3, collect rows through Class_VV_Datenerhebung, load a
' .repx layout from the application folder, bind the data and fill the footer text and parameters.
' In mode 3 the finished report goes back to the caller. The other modes close the wait form, open
' the designer or a Form_Druckvorschau preview, and return Nothing. Report_Rendite takes its rows
' from Get_Daten_Rendite, which adds yield columns and computes a value-weighted total yield.
Imports DevExpress.XtraReports.UI
Imports System
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting


Public Class Class_RLV
    ''' <summary>
    ''' Used only by Report_SLV_Einzel, which calls A_Initialisierung on it before it reads DV and
    ''' DT_GL. Get_Daten_Rendite creates its own instance instead.
    ''' </summary>
    Dim ovv As New Class_VV_Datenerhebung

    'Reports Version 7.10

    Public Function Report_SLV(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte) As XtraReport
    End Function
    ''' <summary>
    ''' Art picks both the sort order of the data and the layout file: "r" uses XRVermSicherheit,
    ''' "l" uses XRVermVerfuegbarkeit and "v" uses XRVermVerwendungszweck.
    ''' </summary>
    Public Function Report_SLV_Einzel(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte, ByVal Art As Char) As XtraReport
        Dim sReportdatei, sGrund As String
        Dim Report As XtraReport
        Dim dataset As DataSet
        Dim dtGesamtliquiditaet As DataTable
        Dim oDataView As DataView
        Dim FormWarten As Form_warten = Nothing

        ' Mode 3 gets no wait form, so FormWarten stays Nothing, and every later call to Ende has
        ' to sit behind the same mode check.
        If b1Admin2Einzel3GesDoku <> 3 Then
            FormWarten = New Form_warten("Vorschau wird erstellt ...", True)
            FormWarten.Show()
            FormWarten.Refresh()
        End If
        ' The only argument that changes with Art is the second-to-last number passed to
        ' A_Initialisierung: 3 for "r", 4 for "l" and 2 for "v". Any other letter shows a message
        ' and returns Nothing before any data is loaded.
        Select Case Art
            Case "r"
                ovv.A_Initialisierung(M_Prog.IDKunde, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, True, 3, 4, True) 'Sortiert nach Sicherheit
            Case "l"
                ovv.A_Initialisierung(M_Prog.IDKunde, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, True, 4, 4, True)
            Case "v"
                ovv.A_Initialisierung(M_Prog.IDKunde, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, True, 2, 4, True)
            Case Else
                MessageBox.Show("Fehler")
                Return Nothing
        End Select

        oDataView = ovv.DV

        ' The report binds to this DataSet, so the layout reaches the data through the table names
        ' dt_VV (a new table copied from the view by ToTable) and dt_SLV (the table from DT_GL
        ' under a new name).
        dataset = New DataSet("dataseti")
        dataset.Tables.Add(oDataView.ToTable("dt_VV"))

        dtGesamtliquiditaet = ovv.DT_GL
        dtGesamtliquiditaet.TableName = "dt_SLV"
        dataset.Tables.Add(dtGesamtliquiditaet)


        sReportdatei = ""

        ' The same Art letter that chose the sort order chooses the layout, so both always belong
        ' to the same view.
        Select Case Art
            Case "r"
                sReportdatei = "XRVermSicherheit.repx"
            Case "l"
                sReportdatei = "XRVermVerfuegbarkeit.repx"
            Case "v"
                sReportdatei = "XRVermVerwendungszweck.repx"
            Case Else
                MessageBox.Show("falsche Art übergeben")
                Return Nothing
        End Select


        Report = New XtraReport()
        Report.FilterString = "" 'hier wird bei EUB ra123_ID eingeschrränkt
        ' The layout is read from the folder of the running application, not from the current
        ' working directory.
        Report.LoadLayout(Path.Combine(My.Application.Info.DirectoryPath, sReportdatei))
        'Sortierung wird aufgelöscht
        oDataView.Sort = ""
        Report.DataSource = dataset
        'Report erneut neu lesen, da die Kreuztabelle nicht angezeit wird
        XtraReport.FromFile(Path.Combine(My.Application.Info.DirectoryPath, sReportdatei), True)

        ' Expects the layout to have a PageFooter band with an xrPersonen control and a
        ' FuerPersonen parameter, filled from M_Prog.oPersonen.
        Report.Bands("PageFooter").Controls("xrPersonen").Text = M_Prog.oPersonen.VertragsinhaberText

        Class_Report.StandardReportParameter(Report)
        Class_Report.SetTextWatermarkInDemoversion(Report)
        Report.Parameters("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaberx)

        ' A mode 3 caller gets the prepared report without any dialog being shown.
        If b1Admin2Einzel3GesDoku = 3 Then
            Return Report
        End If

        ' Reached only when the mode is not 3, so FormWarten was created above.
        FormWarten.Ende()
        Dim designen As Boolean = False

        ' The designer is offered only while M_Prog.Entwicklung is set. In every other case the
        ' preview opens.
        If M_Prog.Entwicklung Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                designen = True
            Else
                designen = False
            End If
        End If

        ' Both branches return Nothing, because the report is only shown here, not handed back.
        If designen = True Then
            Report.ShowDesignerDialog() 'zuunterst
            Return Nothing
        Else
            Report.ShowPreviewMarginLines = False
            Dim form As New Form_Druckvorschau(Report, True, False)
            form.ShowDialog()
            form.Close()
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Loads every asset row with sort setting 1 and removes rows of type 702010001. Rows matching
    ''' the Nachbewertung patterns get NB = True. For all other rows, the type decides which source
    ''' column fills Rendite and RenditeSpezial. Gesamtrendite receives the average of Rendite
    ''' weighted by wae_WertAktuell over the non-NB rows. FuerReport is not read.
    ''' </summary>
    Public Function Get_Daten_Rendite(ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte, ByVal FuerReport As Boolean, Optional ByRef Gesamtrendite As Double = 0) As DataView
        Dim hilf As String = ""
        Dim StringfürQuellangabe As String
        Dim oDataview As DataView
        Dim oVV As New Class_VV_Datenerhebung
        Dim SummeWertAktuell As Double
        Dim Summe As Double
        Dim Rendite As Double
        Dim i As Integer
        'Rendite erhöhen bzw übernehmen

        oVV.A_Initialisierung(System.Guid.Empty, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, False, True, 1, 1, True)
        ' Unlike Report_SLV_Einzel, this uses a fresh local instance and passes Guid.Empty instead
        ' of M_Prog.IDKunde.
        oDataview = oVV.DV

        ' Each column is added only if it is missing, and Spalte_vorhanden compares names
        ' case-insensitively. This lets a table that already has these columns pass through
        ' unchanged.
        If Spalte_vorhanden(oDataview.Table, "Rendite") = False Then
            oDataview.Table.Columns.Add("Rendite", GetType(Double))
        End If

        If Spalte_vorhanden(oDataview.Table, "RenditeSpezial") = False Then
            oDataview.Table.Columns.Add("RenditeSpezial", GetType(Double))
        End If

        If Spalte_vorhanden(oDataview.Table, "RenditeP") = False Then
            oDataview.Table.Columns.Add("RenditeP", GetType(Double))
        End If

        If Spalte_vorhanden(oDataview.Table, "RenditeSpezialP") = False Then
            oDataview.Table.Columns.Add("RenditeSpezialP", GetType(Double))
        End If

        If Spalte_vorhanden(oDataview.Table, "NB") = False Then
            oDataview.Table.Columns.Add("NB", GetType(Boolean))
        End If

        Rendite = 0
        SummeWertAktuell = 0
        '---Nachbewertungen löschen---
        For i = oDataview.Count - 1 To 0 Step -1 'Löschen der nichtrentenden Zeilen in DV

            ' The loop runs backwards so that deleting row i does not shift the rows that are
            ' still to be visited.
            If oDataview.Item(i).Row("lon_Art") = 702010001 Then
                oDataview.Delete(i)
            End If
        Next

        For i = 0 To oDataview.Count - 1

            ' Like compares lon_Art as text. For example, 202010105 matches ("20201" + "01" +
            ' "05"), and so does 104030001 for the next pattern. Matching rows are marked NB and
            ' have their Bezeichnung prefixed with "- ".
            If oDataview.Item(i).Row("lon_Art") Like "2020[1-2]01##" Then 'Nachbewertungen
                oDataview.Item(i).Row("NB") = True
                oDataview.Item(i).Row("txt_Kurzbezeichnung") = " (sg)"
                oDataview.Item(i).Row("txt_Bezeichnung") = "- " & oDataview.Item(i).Row("txt_Bezeichnung")
            End If

            If oDataview.Item(i).Row("lon_Art") Like "1040[2-3]####" Then 'Nachbewertungen
                oDataview.Item(i).Row("NB") = True
                oDataview.Item(i).Row("txt_Bezeichnung") = "- " & oDataview.Item(i).Row("txt_Bezeichnung")
            End If

            If oDataview.Item(i).Row("lon_Art") = 702010001 Then 'Sparbuch Basis
                oDataview.Item(i).Row("NB") = True
                oDataview.Item(i).Row("txt_Bezeichnung") = "- " & oDataview.Item(i).Row("txt_Bezeichnung")
            End If
            ' Defaults NB to False so that the comparisons with False below never meet DBNull.
            If IsDBNull(oDataview.Item(i).Row("NB")) Then oDataview.Item(i).Row("NB") = False

            If oDataview.Item(i).Row("NB") = False Then 'es kommen auch Aktien mit rendite nnumerisch und nicht genau wie bei Sparbüchern

                ' The branches are checked in order. 105020123 takes Rendite from
                ' dbl_RenditeAktuell, while 105010145 fails "1050[2-3]" and matches "1050101##",
                ' so the two source columns are swapped. Aktien (10504xxxx) get no RenditeSpezial,
                ' and every other type falls back to dbl_Rendite.
                If oDataview.Item(i).Row("lon_Art") Like "1050[2-3]####" Then 'Investmentzertifikate und ETF auch de
                    If IsNumeric(oDataview.Item(i).Row("dbl_RenditeAktuell")) Then
                        oDataview.Item(i).Row("Rendite") = oDataview.Item(i).Row("dbl_RenditeAktuell")
                    End If
                    If IsNumeric(oDataview.Item(i).Row("dbl_Rendite")) Then
                        oDataview.Item(i).Row("RenditeSpezial") = oDataview.Item(i).Row("dbl_Rendite")
                    End If
                ElseIf oDataview.Item(i).Row("lon_Art") Like "1050101##" Then 'konventionelle Investmentzertifikate
                    If IsNumeric(oDataview.Item(i).Row("dbl_Rendite")) Then
                        oDataview.Item(i).Row("Rendite") = oDataview.Item(i).Row("dbl_Rendite")
                    End If
                    If IsNumeric(oDataview.Item(i).Row("dbl_RenditeAktuell")) Then
                        oDataview.Item(i).Row("RenditeSpezial") = oDataview.Item(i).Row("dbl_RenditeAktuell")
                    End If
                ElseIf oDataview.Item(i).Row("lon_Art") Like "10504####" Then 'Aktien
                    If IsNumeric(oDataview.Item(i).Row("dbl_RenditeAktuell")) Then
                        oDataview.Item(i).Row("Rendite") = oDataview.Item(i).Row("dbl_RenditeAktuell")
                    End If
                Else
                    If IsNumeric(oDataview.Item(i).Row("dbl_Rendite")) Then
                        oDataview.Item(i).Row("Rendite") = oDataview.Item(i).Row("dbl_Rendite")
                    End If
                End If
            End If
        Next

        ' Adds up the value and the value times the yield over the non-NB rows only. A row with a
        ' value but no numeric Rendite still counts in the total value and so lowers the average.
        For i = 0 To oDataview.Count - 1
            If oDataview.Item(i).Row("NB") = False Then
                'weiterzählenx actuelles Vermögen
                If IsNumeric(oDataview.Item(i).Row("wae_Wertaktuell")) Then SummeWertAktuell += CDbl(oDataview.Item(i).Row("wae_Wertaktuell"))
                If IsNumeric(oDataview.Item(i).Row("wae_WertAktuell")) AndAlso IsNumeric(oDataview.Item(i).Row("Rendite")) Then
                    Rendite += oDataview.Item(i).Row("wae_WertAktuell") * oDataview.Item(i).Row("Rendite")
                End If
            End If
        Next
        For i = 0 To oDataview.Count - 1
            ' The P columns hold the yield as a fraction, for example 3.5 becomes 0.035. This is
            ' applied to NB rows too.
            If IsNumeric(oDataview.Item(i).Row("Rendite")) Then oDataview.Item(i).Row("RenditeP") = oDataview.Item(i).Row("Rendite") / 100
            If IsNumeric(oDataview.Item(i).Row("RenditeSpezial")) Then oDataview.Item(i).Row("RenditeSpezialP") = oDataview.Item(i).Row("RenditeSpezial") / 100
        Next

        ' Example: values of 10000 at 2 and 30000 at 4 give (20000 + 120000) / 40000 = 3.5, in the
        ' same percent units as Rendite. If the total value is 0, Double division returns NaN or
        ' Infinity rather than raising an error.
        Gesamtrendite = Rendite / SummeWertAktuell
        ' The returned view keeps the sort set up by A_Initialisierung until a caller clears it.
        Return oDataview 'nur zum Kopieren
    End Function

    ''' <summary>
    ''' Returns True as soon as any column name matches, ignoring case, and False for a table with
    ''' no columns.
    ''' </summary>
    Private Function Spalte_vorhanden(ByVal Tabelle As DataTable, ByVal Spalte As String) As Boolean
        Dim i As Integer
        For i = 0 To Tabelle.Columns.Count - 1
            If Tabelle.Columns.Item(i).ColumnName.ToLower = Spalte.ToLower Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same flow as Report_SLV_Einzel, but with one fixed layout and the mode deciding the outcome:
    ''' 1 opens the designer without the development check, 2 shows the preview, 3 returns the
    ''' report, and any other value returns Nothing.
    ''' </summary>
    Public Function Report_Rendite(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte) As XtraReport

        Dim RGesamtrendite As Double 'nicht rund mal 100

        Dim sReportdatei, sGrund As String
        Dim Report As XtraReport
        Dim oDataView As DataView
        Dim FormWarten As Form_warten = Nothing

        If b1Admin2Einzel3GesDoku <> 3 Then
            FormWarten = New Form_warten("Vorschau wird erstellt ...", True)
            FormWarten.Show()
            FormWarten.Refresh()
        End If

        RGesamtrendite = 0
        ' RGesamtrendite is passed ByRef and receives the weighted total yield along with the
        ' rows.
        oDataView = Get_Daten_Rendite(verm1Verb2Alle3x, NichtMitzaehlenx, bInhaberx, True, RGesamtrendite)

        sReportdatei = "XRVermRendite.repx"

        Report = New XtraReport()
        Report.FilterString = "" 'hier wird bei EUB ra123_ID eingeschrränkt
        Report.LoadLayout(Path.Combine(My.Application.Info.DirectoryPath, sReportdatei))
        'Sortierung wird aufgelöscht
        oDataView.Sort = ""
        ' Here the view itself is the data source, not a DataSet, so the layout binds to its
        ' columns directly.
        Report.DataSource = oDataView
        'Report erneut neu lesen, da die Kreuztabelle nicht angezeit wird
        XtraReport.FromFile(Path.Combine(My.Application.Info.DirectoryPath, sReportdatei), True)

        Report.Bands("PageFooter").Controls("xrPersonen").Text = M_Prog.oPersonen.VertragsinhaberText

        Class_Report.StandardReportParameter(Report)
        Class_Report.SetTextWatermarkInDemoversion(Report)
        Report.Parameters("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaberx)

        ' The layout must define a GesamtRendite parameter. It receives the unrounded percent
        ' value computed by Get_Daten_Rendite.
        Report.Parameters("GesamtRendite").Value = RGesamtrendite


        ' Same guard as when the form was created, because FormWarten is Nothing in mode 3.
        If b1Admin2Einzel3GesDoku <> 3 Then FormWarten.Ende()
        Select Case b1Admin2Einzel3GesDoku
            Case 1 'admin
                Report.ShowDesignerDialog() 'zuunterst
                Return Nothing
            Case 2
                'Normaler Endanwender Vorschau (unter Berücksichtigung Report_Kopfdaten 1)
                Report.ShowPreviewMarginLines = False
                Dim form As New Form_Druckvorschau(Report, True, False)
                form.ShowDialog()
                form.Close()
                Return Nothing
            Case 3
                Return Report
            Case Else
                Return Nothing
        End Select


    End Function

End Class
