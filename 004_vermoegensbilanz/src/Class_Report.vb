Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars

''' <summary>
''' Gemeinsames für alle Reports: Kopfdaten, Wasserzeichen der Testversion und das Zusammenführen
''' mehrerer Reports (MyReports) zu einem Gesamtdokument.
''' </summary>
Public Class Class_Report

    Public MyReports As New ArrayList

    ''' <summary>
    ''' Firma, Texte und Logo aus den Report-Einstellungen in die Parameter des Reports.
    ''' </summary>
    Public Shared Sub StandardReportParameter(ByVal Report As XtraReport)
        Class_Chartlaufzeiten.StandardReportParameter(Report)
    End Sub

    ''' <summary>
    ''' In der Testversion bekommt jeder Report das Wasserzeichen "Testversion".
    ''' </summary>
    Public Shared Sub SetTextWatermarkInDemoversion(ByVal Report As XtraReport)
        If M_Prog.Testversion Then
            Report.Watermark.Text = "Testversion"
        End If
    End Sub

    ''' <summary>
    ''' Führt die Reports aus MyReports zu einem Dokument mit fortlaufender Seitennummerierung
    ''' zusammen und zeigt es im Hauptfenster oder in einem neuen Fenster. Gibt die Anzahl der
    ''' zusammengeführten Reports zurück; 0 heißt: kein Inhalt.
    ''' </summary>
    Public Function ShowGesamtDokument(ByVal InNeuemFensterAnzeigen As Boolean, ByVal ProgressBar1 As ProgressBar, ByVal Label1 As Label) As Integer
        Dim Anz As Integer = 0
        If Me.MyReports.Count = 0 Then Return 0

        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = Me.MyReports.Count
        ProgressBar1.Step = 1
        Application.DoEvents()

        ' Der erste Report nimmt die Seiten aller weiteren auf.
        Dim XR As XtraReport = CType(Me.MyReports(0), XtraReport)
        XR.CreateDocument()
        Anz += 1
        ProgressBar1.PerformStep()

        For i As Integer = 1 To Me.MyReports.Count - 1
            CType(Me.MyReports(i), XtraReport).CreateDocument()
            XR.Pages.AddRange(CType(Me.MyReports(i), XtraReport).Pages)
            Anz += 1
            ProgressBar1.PerformStep()
            Application.DoEvents()
        Next
        XR.PrintingSystem.ContinuousPageNumbering = True

        ProgressBar1.Visible = False
        Label1.Visible = False
        Application.DoEvents()

        XR.ShowPreviewMarginLines = False
        If InNeuemFensterAnzeigen = False Then
            ' Das Dokument ist schon erstellt; die Vorschau darf es nicht neu erzeugen.
            Dim nFormReport As New Form_Druckvorschau(XR, False, True)
            nFormReport.PreviewBar3.Visible = False
            nFormReport.PrintPreviewBarItem24.Visibility = BarItemVisibility.Never
            M_Prog.MainForm.Form_Report_Aufruf(nFormReport)
        Else
            Dim nFormReport As New Form_Druckvorschau(XR, False, False)
            nFormReport.ShowDialog()
            nFormReport.Close()
            nFormReport.Dispose()
        End If

        Return Anz
    End Function

End Class
