Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars

''' <summary>
''' Druckvorschau eines Reports, als eigenes Fenster (ShowDialog) oder eingebettet ins
''' Hauptfenster (Form_Main.Form_Report_Aufruf). Die Seiten zeigt PrintControl1.
''' </summary>
Public Class Form_Druckvorschau

    Private Report As XtraReport

    ''' <summary>
    ''' Knopf der Vorschauleiste, der sich wie ein Bar-Item über Visibility ein- und ausblenden lässt.
    ''' </summary>
    Friend Class PreviewBarItem
        Inherits System.Windows.Forms.ToolStripButton

        Public Property Visibility() As BarItemVisibility
            Get
                Return IIf(Me.Visible, BarItemVisibility.Always, BarItemVisibility.Never)
            End Get
            Set(ByVal value As BarItemVisibility)
                Me.Visible = (value <> BarItemVisibility.Never)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DokumentErstellen = False, wenn der Report seine Seiten schon hat (zusammengeführtes
    ''' Gesamtdokument), damit sie nicht neu erzeugt werden. eingebettet: die Vorschau wird in
    ''' ein Panel des Hauptfensters gesetzt.
    ''' </summary>
    Public Sub New(ByVal Report1 As XtraReport, ByVal DokumentErstellen As Boolean, ByVal eingebettet As Boolean)
        InitializeComponent()
        Report = Report1
        If DokumentErstellen Then Report.CreateDocument()
        PrintControl1.PrintingSystem = Report.PrintingSystem
        Me.ShowInTaskbar = Not eingebettet
    End Sub

    Private Sub PrintPreviewBarItemPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewBarItemPDF.Click
        Dim odlg As New SaveFileDialog
        odlg.Filter = "PDF-Dateien (*.pdf)|*.pdf"
        If odlg.ShowDialog = DialogResult.OK Then
            Report.ExportToPdf(odlg.FileName)
        End If
        odlg.Dispose()
    End Sub

    Private Sub PrintPreviewBarItem24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewBarItem24.Click
        Me.Close()
    End Sub

End Class
