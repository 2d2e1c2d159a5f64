''' <summary>
''' Builds an asset-allocation summary and binds it to a report. TabelleAnlegen creates dtAS with a
''' fixed list of categories for one of two classification schemes. Daten_START or Daten_START_2
''' then zero that table and load the recorded items through ovv. They map each item's lon_Art to a
''' category number through the lon_VNr lookup table loaded in the constructor, add the item values
''' to the matching rows and set each row's share of the total. Report_Assets and Report_Assets1 run
''' this path and feed dtAS to the XRAssets.repx layout. dtAS must already exist before either
''' Daten_START method or Report_Assets runs, because they iterate its rows.
''' </summary>
Public Class Class_Assets
    ''' <summary>
    ''' Lookup table keyed on lon_VNr; its lon_SGzuo1 and lon_SGzuo2 columns give the category
    ''' number for scheme 1 and scheme 2.
    ''' </summary>
    Private VArt_Tabelle As DataTable
    ''' <summary>
    ''' Summary table read by the report; TabelleAnlegen replaces it with a new instance on every
    ''' call.
    ''' </summary>
    Public dtAS As DataTable
    Private ovv As Class_VV_Datenerhebung
    ''' <summary>
    ''' Result of TestAufNichtErfasst01, rebuilt from scratch on each call.
    ''' </summary>
    Private dtFehl As DataTable

    Public Sub New()
        Dim oDBt As Class_DBTabelle
        oDBt = New Class_DBTabelle("VNr", oDB.Conn)
        ' Sorting by lon_VNr matters for the prefix search in SGZuO and SGZuO_2: among several
        ' rows sharing the same first seven digits, the smallest number is found first.
        oDBt.DT_aus_DB_fuellen("Select * From VNR ORDER BY lon_VNr", False)
        ' Passing True makes lon_VNr the primary key, which Rows.Find in SGZuO and SGZuO_2 needs;
        ' duplicate lon_VNr values would make this call throw.
        oDBt.Get_DT.Constraints.Add("lon_VNr", oDBt.Get_DT.Columns("lon_VNr"), True)
        VArt_Tabelle = oDBt.Get_DT
        ovv = New Class_VV_Datenerhebung
    End Sub
    ''' <summary>
    ''' KlassiArt 1 and 2 select the category set; any other value leaves dtAS with columns but no
    ''' rows, so later sums find no target rows.
    ''' </summary>
    Public Sub TabelleAnlegen(ByVal KlassiArt As Byte)
        dtAS = New DataTable("dt_AS")
        With dtAS
            .Columns.Add("int_AsArt", GetType(Integer))
            .Columns.Add("txt_Kategorie", GetType(String))
            .Columns.Add("txt_Bezeichnung", GetType(String))
            .Columns.Add("jn__VermFord", GetType(Boolean))
            .Columns.Add("wae_Wertaktuell", GetType(Double))
            .Columns.Add("dbl_Prozent", GetType(Double))
        End With
        ' Scheme 1 numbers are matched against lon_SGzuo1 results in Daten_START; every row here
        ' counts as an asset.
        If KlassiArt = 1 Then
            NeuerDatensatzInDT(dtAS, "1 Geldwerte", "Kontoanlagen", True, 1101)
            NeuerDatensatzInDT(dtAS, "1 Geldwerte", "Wertpapiere (Geldwerte)", True, 1102)
            NeuerDatensatzInDT(dtAS, "1 Geldwerte", "Versicherungen (Geldwerte)", True, 1103)
            NeuerDatensatzInDT(dtAS, "1 Geldwerte", "sonstige Geldwerte", True, 1109)
            NeuerDatensatzInDT(dtAS, "2 Produktivkapital", "Aktien", True, 2201)
            NeuerDatensatzInDT(dtAS, "2 Produktivkapital", "Immobilien (vermietet)", True, 2202)
            NeuerDatensatzInDT(dtAS, "2 Produktivkapital", "Schiffe, Flugzeuge", True, 2203)
            NeuerDatensatzInDT(dtAS, "2 Produktivkapital", "Private Equity", True, 2204)
            NeuerDatensatzInDT(dtAS, "2 Produktivkapital", "sonstiges Produktivkapital", True, 2209)
            NeuerDatensatzInDT(dtAS, "3 Rohstoffe", "Agrarrohstoffe", True, 2301)
            NeuerDatensatzInDT(dtAS, "3 Rohstoffe", "Fossile Energieträger", True, 2302)
            NeuerDatensatzInDT(dtAS, "3 Rohstoffe", "Industriemetalle", True, 2303)
            NeuerDatensatzInDT(dtAS, "3 Rohstoffe", "(Seltenmetalle)", True, 2304)
            NeuerDatensatzInDT(dtAS, "3 Rohstoffe", "sonstige Rohstoffe", True, 2309)
            NeuerDatensatzInDT(dtAS, "4 Edelmetalle, Kunst", "Edelmetalle", True, 2401)
            NeuerDatensatzInDT(dtAS, "4 Edelmetalle, Kunst", "Kunst", True, 2402)
            NeuerDatensatzInDT(dtAS, "4 Edelmetalle, Kunst", "sonstige Edelm./Kunst", True, 2409)
        End If
        ' Scheme 2 numbers are matched against lon_SGzuo2 results in Daten_START_2; the 9xxxx rows
        ' are liabilities and carry False in jn__VermFord.
        If KlassiArt = 2 Then
            NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Liquidität", True, 10100)
            NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Rentenbereich", True, 10200)
            NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Wandel-/Optionsanleihen", True, 10300)
            NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Aktien", True, 10400)
            NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Edelmetalle", True, 10500)
            NeuerDatensatzInDT(dtAS, "1 Liquidität und Wertpapiere", "Sonstiges", True, 10600)

            NeuerDatensatzInDT(dtAS, "2 Immobilien", "Selbstgenutzte Immobilien", True, 20100)
            NeuerDatensatzInDT(dtAS, "2 Immobilien", "Vermietete Wohnimmobilien", True, 20200)
            NeuerDatensatzInDT(dtAS, "2 Immobilien", "Vermietete Gewerbeimmobilien", True, 20300)
            NeuerDatensatzInDT(dtAS, "2 Immobilien", "Geschlossene Immobilienfonds", True, 20400)
            NeuerDatensatzInDT(dtAS, "2 Immobilien", "Offene Immobilienfonds", True, 20500)
            NeuerDatensatzInDT(dtAS, "2 Immobilien", "So. Immobilien/Grundstücke", True, 20600)

            NeuerDatensatzInDT(dtAS, "3 Beteiligungen", "Aktive Beteiligungen", True, 30100)
            NeuerDatensatzInDT(dtAS, "3 Beteiligungen", "Passive Beteiligungen", True, 30200)
            NeuerDatensatzInDT(dtAS, "3 Beteiligungen", "so. Unternehmensbeteiligungen", True, 30300)

            NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Kapitalbildende Versicherungen", True, 40100)
            NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Bausparverträge", True, 40200)
            NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Sonstige Forderungen", True, 40300)
            NeuerDatensatzInDT(dtAS, "4 Sonstige Vermögenswerte", "Übrige Vermögensanlagen", True, 40400)

            NeuerDatensatzInDT(dtAS, "9 Verbindlichkeiten", "Darlehen", False, 90100)
            NeuerDatensatzInDT(dtAS, "9 Verbindlichkeiten", "Kontokorrentverbindlichkeiten", False, 90200)
            NeuerDatensatzInDT(dtAS, "9 Verbindlichkeiten", "sonstige Verbindlichkeiten", False, 90500)
        End If
    End Sub
    ''' <summary>
    ''' Values and shares start at 0 so that InSummenTabelleSchreiben can add to them directly.
    ''' </summary>
    Private Sub NeuerDatensatzInDT(ByRef dt As DataTable, ByVal Kat As String, ByVal Bez As String, ByVal VermFord As Boolean, _
                                   ByVal AsArt As Integer)
        Dim dr As DataRow
        dr = dt.NewRow
        dr("txt_Kategorie") = Kat
        dr("txt_Bezeichnung") = Bez
        dr("int_ASArt") = AsArt
        dr("wae_Wertaktuell") = 0
        dr("jn__VermFord") = VermFord
        dr("dbl_Prozent") = 0
        dt.Rows.Add(dr)
    End Sub


    ''' <summary>
    ''' Lists the items that Daten_START would treat as having no direct category (SGZuO returns 0)
    ''' and whose first split pair int_iA1/byt_bA1 is not fully numeric, so that pair adds nothing
    ''' to the summary.
    ''' </summary>
    Public Function TestAufNichtErfasst01(ByVal jn_ohneKZ As Boolean, ByVal PersNr As Byte) As DataTable
        Dim i As Integer
        Dim dRow As DataRow

        ' Passes True in the position that Daten_START fills from its DBNeuLesen argument.
        ovv.A_Initialisierung(Guid.Empty, PersNr, jn_ohneKZ, False, True, 3, False, True, 1, 1, True)

        dtFehl = New DataTable("dt_Fehl")
        With dtFehl
            .Columns.Add("ID", GetType(Guid))
            .Columns.Add("txt_Bezeichnung", GetType(String))
            .Columns.Add("wae_Wertaktuell", GetType(Double))
            .Columns.Add("lon_Art", GetType(Long))
            .Columns.Add("txt_Vertragsnummer", GetType(String))
            .Columns.Add("txt_Firma1", GetType(String))
            .Columns.Add("Inhaber", GetType(Byte))
        End With
        For i = 0 To ovv.DV.Count - 1
            Select Case SGZuO(ovv.DV(i).Item("lon_Art"))
                Case 0
                    ' Only the first split pair is checked; items with pair 1 complete are not
                    ' listed even if later pairs are incomplete.
                    If Not (IsNumeric(ovv.DV(i).Item("int_iA1")) And IsNumeric(ovv.DV(i).Item("byt_bA1"))) Then
                        dRow = dtFehl.NewRow
                        dRow("ID") = ovv.DV(i).Item("ID")
                        dRow("txt_Bezeichnung") = ovv.DV(i).Item("txt_Bezeichnung")
                        dRow("txt_Vertragsnummer") = ovv.DV(i).Item("txt_Vertragsnummer")
                        dRow("txt_Firma1") = ovv.DV(i).Item("txt_Firma1")
                        dRow("wae_Wertaktuell") = ovv.DV(i).Item("wae_Wertaktuell")
                        dRow("Inhaber") = ovv.DV(i).Item("Inhaber")
                        dRow("lon_Art") = ovv.DV(i).Item("lon_Art")
                        dtFehl.Rows.Add(dRow)
                    End If
            End Select
        Next
        Return dtFehl
    End Function
    ''' <summary>
    ''' Fills dtAS for scheme 1; TabelleAnlegen(1) must have run first. dbl_Prozent ends as a
    ''' fraction of the total, not a percentage, e.g. 6000 of 20000 gives 0.3.
    ''' </summary>
    Public Sub Daten_START(ByVal jn_ohneKZ As Boolean, ByVal PersNr As Byte, ByVal DBNeuLesen As Boolean)
        Dim i As Integer
        Dim AsArt As Integer
        Dim dRow As DataRow
        Dim WertGes As Double


        ' Zeroing first lets the method be called repeatedly on the same table without adding to
        ' old sums.
        For Each dRow In dtAS.Rows
            dRow.Item("wae_Wertaktuell") = 0
            dRow.Item("dbl_Prozent") = 0
        Next

        ovv.A_Initialisierung(Guid.Empty, PersNr, jn_ohneKZ, False, True, 3, False, True, 1, 1, DBNeuLesen)

        For i = 0 To ovv.DV.Count - 1
            AsArt = SGZuO(ovv.DV(i).Item("lon_Art"))
            Select Case AsArt
                ' Category 0 means the item type has no direct mapping; its value is then split by
                ' up to four pairs of target category (int_iAk) and percent (byt_bAk). Example:
                ' value 10000 with iA1=1101, bA1=60 and iA2=2201, bA2=40 adds 6000 to 1101 and
                ' 4000 to 2201.
                Case 0
                    ' A pair is used only when both fields are numeric, so an empty pair (DBNull)
                    ' is skipped; percents that do not sum to 100 leave part of the value
                    ' unassigned.
                    If IsNumeric(ovv.DV(i).Item("int_iA1")) And IsNumeric(ovv.DV(i).Item("byt_bA1")) Then
                        InSummenTabelleSchreiben(ovv.DV(i).Item("int_iA1"), ovv.DV(i).Item("wae_WertAktuell") * ovv.DV(i).Item("byt_bA1") / 100)
                    End If
                    If IsNumeric(ovv.DV(i).Item("int_iA2")) And IsNumeric(ovv.DV(i).Item("byt_bA2")) Then
                        InSummenTabelleSchreiben(ovv.DV(i).Item("int_iA2"), ovv.DV(i).Item("wae_WertAktuell") * ovv.DV(i).Item("byt_bA2") / 100)
                    End If
                    If IsNumeric(ovv.DV(i).Item("int_iA3")) And IsNumeric(ovv.DV(i).Item("byt_bA3")) Then
                        InSummenTabelleSchreiben(ovv.DV(i).Item("int_iA3"), ovv.DV(i).Item("wae_WertAktuell") * ovv.DV(i).Item("byt_bA3") / 100)
                    End If
                    If IsNumeric(ovv.DV(i).Item("int_iA4")) And IsNumeric(ovv.DV(i).Item("byt_bA4")) Then
                        InSummenTabelleSchreiben(ovv.DV(i).Item("int_iA4"), ovv.DV(i).Item("wae_WertAktuell") * ovv.DV(i).Item("byt_bA4") / 100)
                    End If
                Case Else
                    InSummenTabelleSchreiben(AsArt, ovv.DV(i).Item("wae_WertAktuell"))
            End Select
        Next
        ' The total includes every row, since in scheme 1 all rows are assets.
        WertGes = 0.0
        For Each dRow In dtAS.Rows
            WertGes += dRow("wae_Wertaktuell")
        Next
        For Each dRow In dtAS.Rows
            dRow("dbl_Prozent") = dRow("wae_Wertaktuell") / WertGes
        Next
    End Sub
    ''' <summary>
    ''' Maps an item type number to its scheme 1 category through lon_SGzuo1; an unknown number
    ''' gives 0. Numbers beginning with 2020 are matched on their first seven digits, so for example
    ''' all numbers starting 2020123 share one category row; all other numbers need an exact key
    ''' match.
    ''' </summary>
    Private Function SGZuO(ByVal VNr As Long) As Integer
        Dim row As DataRow
        If VNr.ToString.StartsWith("2020") Then
            For Each row In VArt_Tabelle.Rows
                If VNr.ToString.Substring(0, 7) = row("lon_VNr").ToString.Substring(0, 7) Then
                    Return row("lon_SGzuo1")
                End If
            Next
            Return 0
        Else
            row = VArt_Tabelle.Rows.Find(VNr)
            If Not IsNothing(row) Then
                Return row("lon_SGzuo1")
            Else
                Return 0
            End If
        End If
    End Function


    ''' <summary>
    ''' Fills dtAS for scheme 2; TabelleAnlegen(2) must have run first. Unlike Daten_START there is
    ''' no percent split, and items mapped to 0 or to a number missing from dtAS are dropped by
    ''' InSummenTabelleSchreiben.
    ''' </summary>
    Public Sub Daten_START_2(ByVal jn_ohneKZ As Boolean, ByVal PersNr As Byte, ByVal DBNeuLesen As Boolean)
        Dim i As Integer
        Dim AsArt As Integer
        Dim dRow As DataRow
        Dim WertGes As Double

        For Each dRow In dtAS.Rows
            dRow.Item("wae_Wertaktuell") = 0
            dRow.Item("dbl_Prozent") = 0
        Next

        ovv.A_Initialisierung(Guid.Empty, PersNr, jn_ohneKZ, False, True, 3, False, True, 1, 1, DBNeuLesen)

        For i = 0 To ovv.DV.Count - 1
            ' Items whose type starts with 102010 and whose jn__VermFord is False are booked as
            ' Kontokorrentverbindlichkeiten (90200), and the jump skips the normal mapping.
            If ovv.DV(i).Item("lon_Art").ToString.StartsWith("102010") Then
                If ovv.DV(i).Item("jn__VermFord") = False Then

                    InSummenTabelleSchreiben(90200, ovv.DV(i).Item("wae_WertAktuell"))
                    GoTo weiter
                End If
            End If

            AsArt = SGZuO_2(ovv.DV(i).Item("lon_Art"))
            InSummenTabelleSchreiben(AsArt, ovv.DV(i).Item("wae_WertAktuell"))
weiter:
        Next

        ' Only rows below 90000 (assets) form the total, so liability rows get a share relative to
        ' assets, e.g. assets 100000 and Darlehen 20000 give Darlehen 0.2.
        WertGes = 0.0
        For Each dRow In dtAS.Rows
            If dRow("int_AsArt") < 90000 Then
                WertGes += dRow("wae_Wertaktuell")
            End If
        Next
        For Each dRow In dtAS.Rows
            dRow("dbl_Prozent") = dRow("wae_Wertaktuell") / WertGes
        Next
    End Sub
    ''' <summary>
    ''' Same lookup as SGZuO, but it returns lon_SGzuo2 for the scheme 2 categories.
    ''' </summary>
    Private Function SGZuO_2(ByVal VNr As Long) As Integer
        Dim row As DataRow
        If VNr.ToString.StartsWith("2020") Then
            For Each row In VArt_Tabelle.Rows
                If VNr.ToString.Substring(0, 7) = row("lon_VNr").ToString.Substring(0, 7) Then
                    Return row("lon_SGzuo2")
                End If
            Next
            Return 0
        Else
            row = VArt_Tabelle.Rows.Find(VNr)
            If Not IsNothing(row) Then
                Return row("lon_SGzuo2")
            Else
                Return 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Adds the value to the first row whose int_AsArt equals AsNr; if no row matches, the value is
    ''' silently discarded.
    ''' </summary>
    Private Sub InSummenTabelleSchreiben(ByVal AsNr As Integer, ByVal WertAktuell As Double)
        Dim dRow As DataRow
        For Each dRow In dtAS.Rows
            If dRow("int_asArt") = AsNr Then
                dRow("wae_Wertaktuell") += WertAktuell
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the existing dtAS with scheme 1 summing and does not call TabelleAnlegen. Mode 3
    ''' returns the built report without showing anything; other modes show a wait form, then the
    ''' designer or a preview, and return Nothing.
    ''' </summary>
    Public Function Report_Assets(ByVal b2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte) As DevExpress.XtraReports.UI.XtraReport
        Dim Report As DevExpress.XtraReports.UI.XtraReport
        Dim frm_warten As Form_warten = Nothing
        Dim wfile As String = ""

        If b2Einzel3GesDoku <> 3 Then
            frm_warten = New Form_warten("Vorschau wird erstellt ...", True)
            frm_warten.Show()
            frm_warten.Refresh()
        End If

        ' The False argument means the item data are not reread from the database.
        Daten_START(NichtMitzaehlenx, bInhaberx, False)

        wfile = "XRAssets.repx"

        Report = New DevExpress.XtraReports.UI.XtraReport
        Report.FilterString = ""
        Report = DevExpress.XtraReports.UI.XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, wfile), True)


        Report.DataSource = dtAS
        Class_Report.StandardReportParameter(Report)
        Class_Report.SetTextWatermarkInDemoversion(Report)
        ' FuerPersonen must exist as a parameter in the layout file, or this lookup fails.
        Report.Parameters("FuerPersonen").Value = oPersonen.Get_Name(bInhaberx)

        If b2Einzel3GesDoku = 3 Then
            Return Report
        Else
            ' frm_warten exists here because it was created for every mode other than 3.
            frm_warten.Ende()
            Dim jn_Entwickler As Boolean = False
            ' With the Entwicklung flag set, the user can open the layout designer instead of the
            ' preview.
            If Entwicklung Then
                If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    jn_Entwickler = True
                Else
                    jn_Entwickler = False
                End If
            End If

            If jn_Entwickler = True Then
                Report.ShowDesignerDialog()
                Return Nothing
            Else
                Report.ShowPreviewMarginLines = False
                Dim frm As Form_Druckvorschau
                frm = New Form_Druckvorschau(Report, True, True)

                frm.PreviewBar3.Visible = False
                frm.PrintPreviewBarItem24.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                ' The preview is handed to the main form rather than shown as a modal dialog here.
                MainForm.Form_Report_Aufruf(frm)
                Return Nothing

            End If
        End If

    End Function
    ''' <summary>
    ''' Like Report_Assets, but Art selects the scheme: '1' builds scheme 1 data, '2' builds scheme
    ''' 2 data, and any other value shows an error and returns Nothing. The preview is shown modally
    ''' and disposed afterwards.
    ''' </summary>
    Public Function Report_Assets1(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, NichtMitzaehlenx As Boolean, _
                                   ByVal bInhaberx As Byte, ByVal Art As Char) As DevExpress.XtraReports.UI.XtraReport
        Dim Report As DevExpress.XtraReports.UI.XtraReport
        Dim frm_warten As Form_warten = Nothing
        Dim wfile As String = ""
        Dim dataset As System.Data.DataSet

        If b1Admin2Einzel3GesDoku <> 3 Then
            frm_warten = New Form_warten("Vorschau wird erstellt ...", True)
            frm_warten.Show()
            frm_warten.Refresh()
        End If
        Select Case Art
            Case "1"c
                TabelleAnlegen(1)
                Daten_START(NichtMitzaehlenx, bInhaberx, False)
            Case "2"c
                TabelleAnlegen(2)
                Daten_START_2(NichtMitzaehlenx, bInhaberx, False)
            Case Else
                ' In mode 3 no wait form was created, hence the null check.
                If frm_warten IsNot Nothing Then frm_warten.Ende()
                MessageBox.Show("Fehler")
                Return Nothing
        End Select

        ' Because TabelleAnlegen has just created a new dtAS, that table is not yet in any DataSet
        ' and can be added here.
        dataset = New System.Data.DataSet("dataseti")
        dataset.Tables.Add(Me.dtAS)

        wfile = "XRAssets.repx"


        Report = New DevExpress.XtraReports.UI.XtraReport
        Report.FilterString = ""
        Report.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, wfile))
        Report.DataSource = dataset
        DevExpress.XtraReports.UI.XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, wfile), True)

        Class_Report.StandardReportParameter(Report)
        Class_Report.SetTextWatermarkInDemoversion(Report)
        Report.Parameters("FuerPersonen").Value = oPersonen.Get_Name(bInhaberx)

        ' Mode 3 returns the report to the caller without a preview.
        If b1Admin2Einzel3GesDoku = 3 Then
            Return Report
        Else
            frm_warten.Ende()
            Dim jn_Entwickler As Boolean = False
            If Entwicklung Then
                If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    jn_Entwickler = True
                Else
                    jn_Entwickler = False
                End If
            End If

            If jn_Entwickler = True Then
                Report.ShowDesignerDialog()
                Return Nothing
            Else
                Report.ShowPreviewMarginLines = False
                Dim frm As Form_Druckvorschau
                frm = New Form_Druckvorschau(Report, True, False)
                frm.ShowDialog()
                frm.Close()
                frm.Dispose()
                Return Nothing
            End If
        End If

    End Function

End Class
