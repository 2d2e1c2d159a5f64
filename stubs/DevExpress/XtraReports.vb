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
                    Dim n As String = name.ToLowerInvariant()
                    b = If(n.StartsWith("detail"), New DetailBand, If(n.StartsWith("pageheader"), New PageHeaderBand, If(n.StartsWith("pagefooter"), CType(New PageFooterBand, Band), New Band)))
                    b.Name = name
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

    ' A report: the layout file (.repx, read by LoadLayout) gives its title, the parameters shown under the title,
    ' the fields of the data source shown as a table and optionally a parameter that names an image file:
    '   <XtraReport Title="..." Parameters="firma,text1" Fields="txt_Name,wae_Wert" Image="bildparameter" />
    ' The document is drawn onto A4 page images; each page keeps its text lines (Tag) for the PDF export.
    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bands As New BandCollection
        Public ReadOnly Property Parameters As New ParameterCollection
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property Watermark As New Watermark
        Public ReadOnly Property PrintingSystem As New PrintingSystem
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property FilterString As String = ""
        Public Property LayoutFile As String
        Public Property Title As String = ""
        Public Property Fields As String() = {}
        Public Property ShownParameters As String() = {}
        Public Property ImageParameter As String = ""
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

        ''' <summary>
        ''' FromFile ignores loadState and reads only the attributes LoadLayout knows. DevExpress
        ''' restores the saved bands and controls from the layout file. Here they come into being
        ''' only when the code first names them.
        ''' </summary>
        Public Shared Function FromFile(path As String, loadState As Boolean) As XtraReport
            Dim r As New XtraReport
            r.LoadLayout(path)
            Return r
        End Function

        ' Reads the layout; a missing or unreadable file throws, as the real report does.
        Public Sub LoadLayout(path As String)
            Dim x As XElement = XElement.Load(path)
            Dim list As Func(Of String, String()) = Function(a) If(CStr(x.Attribute(a)), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) t.Trim()).ToArray()
            LayoutFile = path
            Title = If(x.@Title, "")
            ShownParameters = list("Parameters")
            Fields = list("Fields")
            ImageParameter = If(x.@Image, "")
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

        ' The rows of the data source (a DataView, DataTable, DataSet or a list of objects), filtered by FilterString.
        Private Function Rows() As List(Of Func(Of String, Object))
            Dim result As New List(Of Func(Of String, Object))
            Dim source As Object = DataSource
            If TypeOf source Is DataSet Then
                Dim ds As DataSet = DirectCast(source, DataSet)
                source = If(DataMember <> "" AndAlso ds.Tables.Contains(DataMember), ds.Tables(DataMember), If(ds.Tables.Count > 0, ds.Tables(0), Nothing))
            End If
            If TypeOf source Is DataTable Then source = DirectCast(source, DataTable).DefaultView
            If TypeOf source Is DataView Then
                Dim dv As DataView = DirectCast(source, DataView)
                ' FilterString is handed to a DataView as a RowFilter expression. DevExpress
                ' parses FilterString in its own criteria language, so a filter that works there
                ' may be rejected or read differently here.
                If FilterString <> "" Then dv = New DataView(dv.ToTable(), FilterString, "", DataViewRowState.CurrentRows)
                For Each r As DataRowView In dv
                    result.Add(Function(f) If(r.Row.Table.Columns.Contains(f), r(f), Nothing))
                Next
            ElseIf TypeOf source Is IEnumerable Then
                ' For a list of objects FilterString is not applied at all, and every item becomes
                ' a row. DevExpress filters such a data source by the same criteria.
                For Each o As Object In DirectCast(source, IEnumerable)
                    result.Add(Function(f)
                                   Dim p As Reflection.PropertyInfo = o.GetType().GetProperty(f)
                                   Return If(p Is Nothing, Nothing, p.GetValue(o, Nothing))
                               End Function)
                Next
            End If
            Return result
        End Function

        ' The document: title, the layout's parameters, the labels' texts, the image, then the fields of each row
        ' under a header (the field names without their type prefix), drawn onto A4 pages with the watermark.
        Public Sub CreateDocument()
            Dim lines As New List(Of String())
            If Title <> "" Then lines.Add({Title})
            For Each n As String In ShownParameters
                Dim v As String = Convert.ToString(Parameters(n).Value)
                If v <> "" Then lines.Add({v})
            Next
            Dim images As New List(Of Image)
            For Each b As Band In Bands
                For Each c As XRControl In b.Controls
                    If c.Visible AndAlso c.Text <> "" Then lines.Add({c.Text})
                    If c.Visible AndAlso TypeOf c Is XRPictureBox AndAlso DirectCast(c, XRPictureBox).Image IsNot Nothing Then images.Add(DirectCast(c, XRPictureBox).Image)
                Next
            Next
            If ImageParameter <> "" AndAlso IO.File.Exists(Convert.ToString(Parameters(ImageParameter).Value)) Then
                images.Add(Image.FromFile(Convert.ToString(Parameters(ImageParameter).Value)))
            End If
            Dim head As Integer = lines.Count
            If Fields.Length > 0 Then
                lines.Add(Fields.Select(Function(f) If(f.Length > 4 AndAlso f(3) = "_"c, f.Substring(4), f)).ToArray())
                For Each r As Func(Of String, Object) In Rows()
                    lines.Add(Fields.Select(Function(f) CellText(r(f))).ToArray())
                Next
            End If

            Pages.Clear()
            Const perPage As Integer = 60
            Dim first As Integer = 0
            Do
                Dim pageLines As List(Of String()) = lines.Skip(first).Take(perPage).ToList()
                Dim page As New Bitmap(794, 1123) With {.Tag = pageLines}
                Using g As Graphics = Graphics.FromImage(page), f As New Font("Arial", 8), hf As New Font("Arial", 8, FontStyle.Bold), tf As New Font("Arial", 12, FontStyle.Bold)
                    g.Clear(Color.White)
                    Dim y As Single = 40
                    For k As Integer = 0 To pageLines.Count - 1
                        Dim cells As String() = pageLines(k)
                        Dim width As Single = 714 / cells.Length
                        For c As Integer = 0 To cells.Length - 1
                            Dim font As Font = If(first + k = 0 AndAlso Title <> "", tf, If(first + k = head AndAlso Fields.Length > 0, hf, f))
                            g.DrawString(cells(c), font, Brushes.Black, New RectangleF(40 + c * width, y, width - 4, 16))
                        Next
                        y += If(first + k = 0, 22, 15)
                        If first + k = head - 1 OrElse head = 0 AndAlso k = 0 AndAlso first = 0 Then
                            For Each im As Image In images
                                Dim h As Single = Math.Min(1083 - y, im.Height * 714.0F / Math.Max(im.Width, 714))
                                g.DrawImage(im, 40, y, h * im.Width / im.Height, h)
                                y += h + 8
                            Next
                        End If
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
                first += perPage
            Loop While first < lines.Count
        End Sub

        Private Shared Function CellText(v As Object) As String
            If TypeOf v Is Date Then Return DirectCast(v, Date).ToShortDateString()
            If TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return DirectCast(v, IFormattable).ToString("#,##0.00", Nothing)
            Return Convert.ToString(v)
        End Function

        ''' <summary>
        ''' DevExpress opens its end-user report designer, where the layout can be edited. This stub
        ''' only builds the document and shows its text lines, tab-separated, in a read-only box; no
        ''' layout is edited or saved.
        ''' </summary>
        Public Sub ShowDesignerDialog()
            CreateDocument()
            Using f As New Form With {.Text = If(LayoutFile, "Report"), .Size = New Size(700, 600), .StartPosition = FormStartPosition.CenterScreen}
                f.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill,
                               .Text = String.Join(vbCrLf, Pages.SelectMany(Function(p) DirectCast(p.Tag, List(Of String()))).Select(Function(l) String.Join(vbTab, l)))})
                f.ShowDialog()
            End Using
        End Sub

        ' A PDF of the document's pages (made now if there are none yet), one PDF page per page, with their text.
        Public Sub ExportToPdf(path As String)
            ' The settings in ExportOptions.Pdf.DocumentOptions are not written into this PDF.
            ' Each page holds only the text lines, in 8-point Helvetica at fixed column positions,
            ' with no images, watermark or control layout. DevExpress renders the laid-out report
            ' and applies those document options.
            If Pages.Count = 0 Then CreateDocument()
            Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
            Dim kids As New List(Of String)
            For Each p As Image In Pages
                Dim content As New Text.StringBuilder("BT /F1 8 Tf" & vbLf)
                Dim y As Integer = 800
                For Each cells As String() In If(TryCast(p.Tag, List(Of String())), New List(Of String()))
                    For c As Integer = 0 To cells.Length - 1
                        content.Append("1 0 0 1 " & (40 + c * 515 \ cells.Length) & " " & y & " Tm (" & cells(c).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj" & vbLf)
                    Next
                    y -= 12
                Next
                content.Append("ET")
                objs.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents " & (objs.Count) & " 0 R /Resources << /Font << /F1 3 0 R >> >> >>")
                kids.Add(objs.Count & " 0 R")
            Next
            objs(1) = "<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & kids.Count & " >>"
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
