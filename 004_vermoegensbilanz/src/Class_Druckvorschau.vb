Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

''' <summary>
''' Druckvorschau für ein Diagramm: das Chart wird über einen PrintableComponentLink auf eine
''' A4-Seite gebracht, mit Kopf- und Fußzeile aus den Report-Einstellungen (HeaderFooter.xml).
''' </summary>
Public Class Class_Druckvorschau

    Private Link As PrintableComponentLink

    ''' <summary>
    ''' Chart: das zu druckende Diagramm; Querformat: Seite quer; Kopfzeile/Fusszeile: leer heißt
    ''' Kopf- und Fußzeile aus HeaderFooter.xml, sonst bleibt die Seite ohne gespeicherte Vorgabe.
    ''' </summary>
    Public Sub New(ByVal Chart As DevExpress.XtraCharts.ChartControl, ByVal Querformat As Boolean, ByVal Kopfzeile As String, ByVal Fusszeile As String)
        Link = New PrintableComponentLink(New PrintingSystem)
        With Link
            .Component = Chart
            .PaperKind = PaperKind.A4
            .Landscape = Querformat
            If Kopfzeile = "" And Fusszeile = "" Then
                Dim sXml As String = System.IO.Path.Combine(M_Prog.oDBank.DBPfad, "HeaderFooter.xml")
                If System.IO.File.Exists(sXml) Then
                    Try
                        .RestorePageHeaderFooterFromXml(sXml)
                    Catch ex As Exception
                        Class_Fehler.Fehler(ex, "Class_Druckvorschau > HeaderFooter.xml")
                    End Try
                End If
            End If
        End With
    End Sub

    Public Sub but_ZeigeDruckvorschau()
        Link.CreateDocument()
        Link.ShowRibbonPreview(New DevExpress.LookAndFeel.UserLookAndFeel(M_Prog.MainForm))
    End Sub

End Class
