' Stand-in for DevExpress.XtraReports (DevExpress WinForms reports): keeps the layout file, bands and controls,
' parameters, filter and data source the code gives a report; shows and exports them as plain text.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.Parameters

Namespace DevExpress.XtraReports

    Public Enum ScriptLanguage
        CSharp
        VisualBasic
        JScript
    End Enum

End Namespace

Namespace DevExpress.XtraReports.Parameters

    Public Class Parameter
        Public Property Name As String
        Public Property Value As Object
    End Class

    ' The parameters by name; one the layout lacks is made when the code first names it.
    Public Class ParameterCollection
        Inherits ObjectModel.KeyedCollection(Of String, Parameter)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Protected Overrides Function GetKeyForItem(item As Parameter) As String
            Return item.Name
        End Function

        Default Public Shadows ReadOnly Property Item(name As String) As Parameter
            Get
                If Not Contains(name) Then Add(New Parameter With {.Name = name})
                Return MyBase.Item(name)
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Enum ReportUnit
        HundredthsOfAnInch
        TenthsOfAMillimeter
    End Enum

    Public Class StylePriority
        Public Property UseBorders As Boolean = True
    End Class

    Public Class XRControl
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Location As Point
        Public Property Size As Size
        Public Property Height As Integer
        Public Property Dpi As Single = 100
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment
        Public Property Borders As BorderSide
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property Controls As New XRControlCollection
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRLine
        Inherits XRControl
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Image As Image
        Public Property Sizing As ImageSizeMode
    End Class

    ' The controls by index or name; one the loaded layout lacks is made when the code first names it, of the
    ' kind its name starts with (line, picturebox, else label).
    Public Class XRControlCollection
        Inherits ObjectModel.Collection(Of XRControl)

        Default Public Overloads ReadOnly Property Item(name As String) As XRControl
            Get
                Dim c As XRControl = Me.FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then
                    Dim n As String = name.ToLowerInvariant()
                    c = If(n.StartsWith("line"), New XRLine, If(n.StartsWith("picturebox"), CType(New XRPictureBox, XRControl), New XRLabel))
                    c.Name = name
                    Add(c)
                End If
                Return c
            End Get
        End Property
    End Class

    Public Class Band
        Inherits XRControl
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits ObjectModel.Collection(Of Band)

        Public Sub AddRange(bands As Band())
            For Each b As Band In bands
                Add(b)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As Band
            Get
                Dim b As Band = Me.FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If b Is Nothing Then
                    b = New Band With {.Name = name}
                    Add(b)
                End If
                Return b
            End Get
        End Property
    End Class

    Public Class CsvExportOptions
        Public Property EncodingType As EncodingType
    End Class

    Public Class HtmlExportOptions
        Public Property CharacterSet As String
        Public Property Title As String
    End Class

    Public Class PdfDocumentOptions
        Public Property Application As String
        Public Property Author As String
        Public Property Keywords As String
        Public Property Subject As String
        Public Property Title As String
    End Class

    Public Class PdfExportOptions
        Public ReadOnly Property DocumentOptions As New PdfDocumentOptions
    End Class

    Public Class XlsExportOptions
        Public Property SheetName As String
    End Class

    Public Class ExportOptions
        Public ReadOnly Property Csv As New CsvExportOptions
        Public ReadOnly Property Html As New HtmlExportOptions
        Public ReadOnly Property Mht As New HtmlExportOptions
        Public ReadOnly Property Pdf As New PdfExportOptions
        Public ReadOnly Property Text As New CsvExportOptions
        Public ReadOnly Property Xls As New XlsExportOptions
    End Class

    Public Class Watermark
        Public Property Text As String = ""
    End Class

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bands As New BandCollection
        Public ReadOnly Property Parameters As New ParameterCollection
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property Watermark As New Watermark
        Public ReadOnly Property PrintingSystem As New PrintingSystem
        Private ReadOnly _lines As New List(Of String)
        Public Property DataSource As Object
        Public Property FilterString As String = ""
        Public Property LayoutFile As String
        Public Property Dpi As Single = 100
        Public Property Margins As New Margins
        Public Property PageHeight As Integer
        Public Property PageWidth As Integer
        Public Property PaperKind As PaperKind = PaperKind.A4
        Public Property ReportUnit As ReportUnit
        Public Property RequestParameters As Boolean = True
        Public Property ScriptLanguage As ScriptLanguage
        Public Property ShowPreviewMarginLines As Boolean = True
        Public Property Version As String

        Public Shared Function FromFile(path As String, loadState As Boolean) As XtraReport
            Dim r As New XtraReport
            r.LoadLayout(path)
            Return r
        End Function

        Public Sub LoadLayout(path As String)
            LayoutFile = path
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property Pages As PageList
            Get
                Return PrintingSystem.Pages
            End Get
        End Property

        ' The document as text lines: the parameters, the labels' texts, then one line per data row (filtered by
        ' FilterString); drawn onto A4 page images with the watermark.
        Public Sub CreateDocument()
            _lines.Clear()
            For Each p As Parameter In Parameters
                _lines.Add(p.Name & ": " & Convert.ToString(p.Value))
            Next
            For Each b As Band In Bands
                For Each c As XRControl In b.Controls
                    If c.Visible AndAlso c.Text <> "" Then _lines.Add(c.Text)
                Next
            Next
            Dim dv As DataView = TryCast(DataSource, DataView)
            If dv Is Nothing AndAlso TypeOf DataSource Is DataTable Then dv = New DataView(DirectCast(DataSource, DataTable))
            If dv IsNot Nothing Then
                Dim rows As IEnumerable(Of DataRowView) = dv.Cast(Of DataRowView)()
                If FilterString <> "" Then rows = New DataView(dv.ToTable(), FilterString, "", DataViewRowState.CurrentRows).Cast(Of DataRowView)()
                For Each r As DataRowView In rows
                    _lines.Add(String.Join(vbTab, r.Row.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            End If
            Pages.Clear()
            Const perPage As Integer = 70
            For i As Integer = 0 To Math.Max(0, _lines.Count - 1) \ perPage
                Dim page As New Bitmap(794, 1123)
                Using g As Graphics = Graphics.FromImage(page), f As New Font("Arial", 9)
                    g.Clear(Color.White)
                    For k As Integer = 0 To Math.Min(perPage, _lines.Count - i * perPage) - 1
                        g.DrawString(_lines(i * perPage + k), f, Brushes.Black, 40, 40 + k * 15)
                    Next
                    If Watermark.Text <> "" Then
                        Using wf As New Font("Arial", 60)
                            g.TranslateTransform(200, 800)
                            g.RotateTransform(-45)
                            g.DrawString(Watermark.Text, wf, Brushes.LightGray, 0, 0)
                        End Using
                    End If
                End Using
                Pages.Add(page)
            Next
        End Sub

        Public Sub ShowDesignerDialog()
            CreateDocument()
            Using f As New Form With {.Text = If(LayoutFile, "Report"), .Size = New Size(700, 600), .StartPosition = FormStartPosition.CenterScreen}
                f.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = String.Join(vbCrLf, _lines)})
                f.ShowDialog()
            End Using
        End Sub

        ' A one-page PDF holding the document's lines.
        Public Sub ExportToPdf(path As String)
            CreateDocument()
            Dim content As New Text.StringBuilder("BT /F1 10 Tf 40 800 Td 12 TL" & vbLf)
            For Each l As String In _lines.Take(60)
                content.Append("(" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '" & vbLf)
            Next
            content.Append("ET")
            Dim objs As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
                "<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Dim enc As Text.Encoding = Text.Encoding.GetEncoding(1252)
            Using s As New IO.FileStream(path, IO.FileMode.Create)
                Dim offsets As New List(Of Long)
                Dim write As Action(Of String) = Sub(t)
                                                     Dim b As Byte() = enc.GetBytes(t)
                                                     s.Write(b, 0, b.Length)
                                                 End Sub
                write("%PDF-1.4" & vbLf)
                For i As Integer = 0 To objs.Count - 1
                    offsets.Add(s.Position)
                    write((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = s.Position
                write("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    write(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                write("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
            End Using
        End Sub
    End Class

End Namespace
