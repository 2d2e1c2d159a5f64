' Builds a multi-page asset analysis for the current customer (M_Prog.IDKunde) and shows it in a
' print preview. ANALYSE loads a start page, an asset page and, only if the asset calculation
' flagged something, a notes page, each from a .repx template in the program folder, and hands
' them to a Class_Report for merging and display. The AText fields are shared scratch space
' between the page builders, so the builders must run in the order ANALYSE calls them.
' FesterText_Lesen supplies stored texts from table Texte, and HTML2RTF turns the markup built
' here into RTF for the report parameters.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars

Public Class Class_Analyse
    ''' <summary>
    ''' Holds the pages collected by ANALYSE; its list is cleared at the start of each run.
    ''' </summary>
    Private oReport As New Class_Report
    ''' <summary>
    ''' Report list read by this class's own ShowGesamtDokument; the first entry becomes the merged
    ''' document.
    ''' </summary>
    Public MyReports As New ArrayList
    ''' <summary>
    ''' Set only in ANALYSE; ShowGesamtDokument uses its progress bar and labels, so ANALYSE must
    ''' have run first.
    ''' </summary>
    Private fAY As Form_Analyse

    Private AText1 As String = ""
    Private AText2 As String = ""
    Private AText3 As String = ""
    ''' <summary>
    ''' Collects notes about conspicuous values during AY_VV; if it is non-empty afterwards, an
    ''' extra "Auffälligkeiten" page is added.
    ''' </summary>
    Private ATextBesonderheit As String = ""
    Sub ANALYSE(ByVal f As Form_Analyse)
        fAY = f
        ' Clearing the list and the notes first means a repeated run does not carry pages or notes
        ' over from the previous customer.
        Me.oReport.MyReports.Clear()
        Me.ATextBesonderheit = ""

        ' ANALYSE steps the bar three times itself (here, after the start page, after the asset
        ' pages); the rest of the maximum of 5 is left to the merge step.
        Me.fAY.ProgressBar1.Maximum = 5
        Application.DoEvents()
        fAY.ProgressBar1.PerformStep()

        Me.fAY.Label2.Text = "Startseite" : Application.DoEvents()
        Me.oReport.MyReports.Add(Me.AY_START())
        Me.fAY.ProgressBar1.PerformStep()

        Me.fAY.Label2.Text = "Vermögen" : Application.DoEvents()
        Me.oReport.MyReports.Add(Me.AY_VV())

        ' Only checked after AY_VV, because AY_VV_Reinvermoegen_ermitteln is what fills
        ' ATextBesonderheit.
        If Me.ATextBesonderheit <> "" Then
            Me.fAY.Label2.Text = "Auffälligkeiten" : Application.DoEvents()
            Me.oReport.MyReports.Add(Me.AY_Auffaelligkeiten_anzeigen())
        End If

        fAY.ProgressBar1.PerformStep()

        Me.fAY.Label2.Text = "Gesamtdokument wird erstellt" : Application.DoEvents()
        ' A return value of 0 means no page was produced; then the progress controls are hidden
        ' and an error box is shown instead of a preview.
        If Me.oReport.ShowGesamtDokument(False, fAY.ProgressBar1, fAY.Label1) = 0 Then
            Me.fAY.ProgressBar1.Visible = False
            Me.fAY.Label1.Visible = False
            Me.fAY.Label2.Visible = False
            MessageBox.Show("Kein Inhalt", "Analyse erstellen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Merges all reports in MyReports into the first one and shows it; the return value is the
    ''' number of merged reports, so 0 means an empty list and nothing is shown.
    ''' </summary>
    Public Function ShowGesamtDokument(ByVal InNeuemFensterAnzeigen As Boolean) As Byte
        ' --- gibt die Anzahl der Reports zurück, --> dient der Prüfung, ob Inhalte vorhanden sind
        '     bei Anzahl = 0 gibt es keine Inhalte 
        Dim Anz As Byte = 0

        ' --- Gibt es überhaupt Reports
        If Me.MyReports.Count = 0 Then
            Application.DoEvents()
            Anz = 0
            ' Leaving here returns the still-zero Anz as the function result.
            Exit Function
        End If

        ' --- Gesamtdokument erstellen 
        Dim XR As New DevExpress.XtraReports.UI.XtraReport
        XR = CType(Me.MyReports(0), DevExpress.XtraReports.UI.XtraReport)
        XR.CreateDocument()
        Anz += 1

        For i As Integer = 1 To Me.MyReports.Count - 1
            CType(Me.MyReports(i), DevExpress.XtraReports.UI.XtraReport).CreateDocument()
            ' Each later report is rendered first, then its pages are appended to the first
            ' report, so the page order follows the list order.
            XR.Pages.AddRange(CType(Me.MyReports(i), DevExpress.XtraReports.UI.XtraReport).Pages)
            Anz += 1
        Next
        ' --- fortlaufende Seitennummerierung ---
        XR.PrintingSystem.ContinuousPageNumbering = True

        ' Any exception from the step is swallowed so that the preview still opens.
        Try
            Me.fAY.ProgressBar1.PerformStep()
        Catch ex As Exception
        End Try

        Me.fAY.ProgressBar1.Refresh()
        Me.fAY.Label2.Visible = False
        Me.fAY.Label1.Visible = False
        Application.DoEvents()

        ' Keeps the refreshed bar on screen for 400 ms before it is hidden.
        System.Threading.Thread.Sleep(400)

        Me.fAY.ProgressBar1.Visible = False

        ' --- Anzeige des Report in Preview
        If InNeuemFensterAnzeigen = False Then
            XR.ShowPreviewMarginLines = False
            Dim nFormReport As New Form_Druckvorschau(XR, False, True)
            nFormReport.PreviewBar3.Visible = False
            nFormReport.PrintPreviewBarItem24.Visibility = BarItemVisibility.Never
            M_Prog.MainForm.Form_Report_Aufruf(nFormReport)
        Else
            XR.ShowPreviewMarginLines = False
            Dim nFormReport As New Form_Druckvorschau(XR, False, False)
            nFormReport.ShowDialog()
            nFormReport.Close()
            nFormReport.Dispose()
        End If

        Return Anz

    End Function

#Region "Analyse 1"

    ''' <summary>
    ''' Start page: stored text "analyse" 1 is placed into template XRAnalyse1.repx under the
    ''' heading "Vorwort".
    ''' </summary>
    Private Function AY_START() As DevExpress.XtraReports.UI.XtraReport
        Dim sElemente As String = ""

        Me.AText1 = Me.FesterText_Lesen("analyse", 1)

        Dim sFileName As String = "XRAnalyse1.repx"

        Dim xrAY_START As New DevExpress.XtraReports.UI.XtraReport
        xrAY_START.FilterString = ""
        xrAY_START = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sFileName), True)

        Class_Report.StandardReportParameter(xrAY_START)
        Class_Report.SetTextWatermarkInDemoversion(xrAY_START)

        xrAY_START.Parameters("Ueberschrift").Value = "Vorwort"
        xrAY_START.Parameters("AText1").Value = Me.AText1

        Return xrAY_START

    End Function

    ''' <summary>
    ''' Asset page from XRAnalyse3.repx. AText1 is a fixed heading and AText2 is stored text
    ''' "analyse" 2. AText3 is the markup built by the two calculation methods, converted to RTF
    ''' only after both have appended to it.
    ''' </summary>
    Private Function AY_VV() As DevExpress.XtraReports.UI.XtraReport
        Dim sElemente As String = ""

        Me.AText1 = "<11><b>Ihre Vermögenssituation</b>"
        Me.AText1 = HTML2RTF(Me.AText1)

        Me.AText2 = Me.FesterText_Lesen("analyse", 2)
        Me.AText3 = ""

        Me.AY_VV_Reinvermoegen_ermitteln(Me.AText3)
        Me.AY_VV_Assets_ermitteln(Me.AText3)

        Me.AText3 = Me.HTML2RTF(Me.AText3)

        Dim sFileName As String = "XRAnalyse3.repx"

        Dim xrAY_VV As New DevExpress.XtraReports.UI.XtraReport
        xrAY_VV.FilterString = ""
        xrAY_VV = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sFileName), True)

        Class_Report.StandardReportParameter(xrAY_VV)
        Class_Report.SetTextWatermarkInDemoversion(xrAY_VV)

        xrAY_VV.Parameters("Ueberschrift").Value = "Ihr Vermögen"
        xrAY_VV.Parameters("AText1").Value = AText1
        xrAY_VV.Parameters("AText2").Value = AText2
        xrAY_VV.Parameters("AText3").Value = AText3

        Return xrAY_VV

    End Function

    ''' <summary>
    ''' Appends the asset, liability and net-worth lines to sText and records over-indebtedness in
    ''' ATextBesonderheit.
    ''' </summary>
    Private Sub AY_VV_Reinvermoegen_ermitteln(ByRef sText As String)
        Dim sSB As New System.Text.StringBuilder

        sSB.Append(sText)

        Dim oObj As Object
        Dim oTab As Class_DBTabelleZumAnzeigen
        Dim dReinvermoegen As Double
        Dim sSQL As String
        Dim dVerbindlichkeiten As Double
        Dim dVermoegen As Double = 0
        dVerbindlichkeiten = 0

        oTab = New Class_DBTabelleZumAnzeigen("VermVerb", M_Prog.oDB.Conn)
        oTab.DT_aus_DB_fuellen("")

        ' Assets are summed twice: rows of the customer with jn__VermFord and jn__Vermoegen true,
        ' plus rows linked to the customer's non-deleted contracts with jn__VermFord true.
        sSQL = " Select Sum(wae_wertaktuell) from VermVerb  WHERE ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} AND jn__VermFord=True AND VermVerb.jn__Vermoegen=True "
        oObj = Class_DBCmd.DB_Scalar(sSQL, M_Prog.oDB.Conn)
        Dim dVerschuldungsgrad As Double
        ' A sum over no rows yields no number; IsNumeric rejects it, so that part adds nothing.
        If IsNumeric(oObj) Then dVermoegen += CDbl(oObj)

        sSQL = " Select Sum(wae_wertaktuell) from VermVerb  INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb  WHERE vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False  AND VermVerb.jn__VermFord=True "
        oObj = Class_DBCmd.DB_Scalar(sSQL, M_Prog.oDB.Conn)
        If IsNumeric(oObj) Then dVermoegen += CDbl(oObj)

        ' Liabilities are built the same way with jn__VermFord false.
        sSQL = " Select Sum(wae_wertaktuell) from VermVerb  WHERE ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} AND jn__VermFord=false AND VermVerb.jn__Vermoegen=true "
        oObj = Class_DBCmd.DB_Scalar(sSQL, M_Prog.oDB.Conn)
        If IsNumeric(oObj) Then dVerbindlichkeiten += CDbl(oObj)

        sSQL = " Select Sum(wae_wertaktuell) from VermVerb  INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb  WHERE vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False  AND VermVerb.jn__VermFord=false "
        oObj = Class_DBCmd.DB_Scalar(sSQL, M_Prog.oDB.Conn)
        If IsNumeric(oObj) Then dVerbindlichkeiten += CDbl(oObj)

        dVerschuldungsgrad = 0
        dReinvermoegen = dVermoegen - dVerbindlichkeiten
        ' With zero assets the debt ratio is set to 1 (shown as 100.0%) instead of dividing by
        ' zero. Otherwise ratio = liabilities / assets, e.g. 50000 / 200000 = 0.25, shown as
        ' "25.0%".
        If dVermoegen = 0 Then
            If dVermoegen > 0 Then
                dVerschuldungsgrad = 0
            Else
                dVerschuldungsgrad = 1
            End If
        Else
            dVerschuldungsgrad = dVerbindlichkeiten / dVermoegen
        End If

        ' The tags here are markup that HTML2RTF passes to Class_RTF; <tab> separates the label
        ' from the amount.
        sSB.Append("<10><br>")

        sSB.Append("Ihr Gesamtvermögen<tab>" & _
                    FormatNumber(dVermoegen, , , , ) & _
                    "<br>")

        sSB.Append("Ihre Verbindlichkeiten<tab>" & _
            FormatNumber(dVerbindlichkeiten, , , , ) & _
            "<br><b>")

        sSB.Append("Ihr Reinvermögen<tab>" & _
            FormatNumber(dReinvermoegen, , , , ) & _
            "</b><9>")

        sSB.Append("<br><br>")
        sSB.Append("Ihr Verschuldungsgrad beträgt: " & Format(dVerschuldungsgrad, "##0.0%"))
        sSB.Append("<br>")

        ' Example: assets 40000 and liabilities 60000 give a net worth of -20000 and a ratio of
        ' 1.5. The page then shows "150.0%" and the over-indebtedness mark, and the note receives
        ' the amount 20000, made positive by the factor -1.
        If dReinvermoegen < 0 Then
            sSB.Append("<i><b>Überschuldung</b></i>")
            Me.ATextBesonderheit = (Me.ATextBesonderheit & _
                                    "Sie haben mehr Schulden als Vermögen: " & _
                                    FormatNumber(dReinvermoegen * -1, , , , ) & _
                                    " EUR, Ihr Verschuldungsgrad beträgt: " & _
                                    Format(dVerschuldungsgrad, "##0.0%") & _
                                    "<br>Die Nettoverschuldung muss in Relation zum Einkommen beurteilt werden. Ggf. sind noch andere Faktoren zu berücksichtigen. Sprechen Sie mit Ihrem Berater. Entwickeln Sie ggf. Strategien zur Rückführung der Schulden.")

        Else

        End If

        sText = sSB.ToString

    End Sub
    Private Sub AY_VV_Assets_ermitteln(ByRef sText As String)
        Dim sT As New System.Text.StringBuilder

        sT.Append(sText)

        sText = sT.ToString

    End Sub
    ''' <summary>
    ''' Notes page from the same template as the asset page. It reuses AText2 as AY_VV left it, so
    ''' it must be built after AY_VV in the same run.
    ''' </summary>
    Private Function AY_Auffaelligkeiten_anzeigen() As DevExpress.XtraReports.UI.XtraReport
        Dim sElemente As String = ""

        Me.AText1 = "<11><b>Auffälligkeiten</b>"
        Me.AText1 = HTML2RTF(Me.AText1)

        Me.AText3 = Me.ATextBesonderheit
        Me.AText3 = Me.HTML2RTF(Me.AText3)

        Dim sFileName As String = "XRAnalyse3.repx"

        Dim xrAY_VV As New DevExpress.XtraReports.UI.XtraReport
        xrAY_VV.FilterString = ""
        xrAY_VV = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sFileName), True)

        Class_Report.StandardReportParameter(xrAY_VV)
        Class_Report.SetTextWatermarkInDemoversion(xrAY_VV)

        xrAY_VV.Parameters("Ueberschrift").Value = "Sonstiges"
        xrAY_VV.Parameters("AText1").Value = AText1
        xrAY_VV.Parameters("AText2").Value = AText2
        xrAY_VV.Parameters("AText3").Value = AText3

        Return xrAY_VV

    End Function

#End Region

    ''' <summary>
    ''' Returns txt_Memo for the lower-cased category and running number. A missing row or any
    ''' exception is reported through Class_Fehler and yields an empty string, so callers always get
    ''' a string.
    ''' </summary>
    Private Function FesterText_Lesen(ByVal Art As String, _
                                      ByVal lfdNr As Integer) As String
        Try
            Dim oObj As Object

            oObj = Class_DBCmd.DB_Scalar( _
                    "SELECT txt_Memo FROM Texte WHERE txt_Art='" & Art.ToLower & "' AND lon_lfdNr=" & lfdNr.ToString, _
                    M_Prog.oDB.Conn)

            If oObj Is Nothing Then
                Class_Fehler.Fehler("Tabelle 'Texte' LfdNr " & lfdNr.ToString & " ist nicht vorhanden")
                Return ""
            Else
                Return oObj.ToString
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "FesterText_Lesen " & Art.ToString & " " & lfdNr.ToString)
            Return ""

        End Try

    End Function
    ''' <summary>
    ''' Starts an RTF document with the header, prefixes the text with the base tag "&lt;9&gt;", and
    ''' returns the finished document from Ende.
    ''' </summary>
    Private Function HTML2RTF(ByVal sHTML As String) As String
        ' --- erzeugt ein rtf-Dokument das aus dem html-Text sHTML  gebildet ist
        Dim X As New Class_RTF
        Call X.Header()

        X.Schreibe("<9>")
        X.Schreibe(sHTML)
        Return X.Ende
    End Function

    ''' <summary>
    ''' Opens the report designer for template NR (1 to 3), filled with as many stored "analyse"
    ''' texts as the template number. The return value is always Nothing, and the wait form is
    ''' closed before the designer opens.
    ''' </summary>
    Public Function Report_TEST(ByVal NR As Byte) As DevExpress.XtraReports.UI.XtraReport
        Dim sText1 As String = ""
        Dim sText2 As String = ""
        Dim sText3 As String = ""
        Dim sDokumentName As String = ""

        Dim nFormWarten As New Form_warten("Vorschau wird erstellt ...", True)
        nFormWarten.Show()
        nFormWarten.Refresh()

        Select Case NR
            Case 1
                sText1 = Me.FesterText_Lesen("analyse", 1)
            Case 2
                sText1 = Me.FesterText_Lesen("analyse", 1)
                sText2 = Me.FesterText_Lesen("analyse", 2)
            Case 3
                sText1 = Me.FesterText_Lesen("analyse", 1)
                sText2 = Me.FesterText_Lesen("analyse", 2)
                sText3 = Me.FesterText_Lesen("analyse", 3)
        End Select

        Dim sFileName As String = ""

        Select Case NR
            Case 1
                sFileName = "XRAnalyse1.repx"
            Case 2
                sFileName = "XRAnalyse2.repx"
            Case 3
                sFileName = "XRAnalyse3.repx"
        End Select

        Dim xrReportAnalyse1 As New DevExpress.XtraReports.UI.XtraReport

        xrReportAnalyse1.FilterString = ""
        xrReportAnalyse1 = DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sFileName), True)

        Class_Report.StandardReportParameter(xrReportAnalyse1)
        Class_Report.SetTextWatermarkInDemoversion(xrReportAnalyse1)
        Select Case NR
            Case 1
                xrReportAnalyse1.Parameters("Ueberschrift").Value = "Vorwort Meine Überschrift"
                xrReportAnalyse1.Parameters("AText1").Value = sText1
            Case 2
                xrReportAnalyse1.Parameters("Ueberschrift").Value = "Meine Überschrift"
                xrReportAnalyse1.Parameters("AText1").Value = sText1
                xrReportAnalyse1.Parameters("AText2").Value = sText2
            Case 3
                xrReportAnalyse1.Parameters("Ueberschrift").Value = "Meine Überschrift"
                xrReportAnalyse1.Parameters("AText1").Value = sText1
                xrReportAnalyse1.Parameters("AText2").Value = sText2
                xrReportAnalyse1.Parameters("AText3").Value = sText3
        End Select

        nFormWarten.Ende()
        xrReportAnalyse1.ShowDesignerDialog()

        Return Nothing
    End Function

End Class
