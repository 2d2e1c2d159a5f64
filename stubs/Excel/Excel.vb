' Stand-in for the host program Excel as 004 drives it through CreateObject("Excel.application") and late
' binding: the application, a new workbook, its sheet, cells and ranges with their values; fonts, number
' formats, column widths and AutoFit are accepted. Excel is not to be had here, so a shown workbook (Visible)
' is written as a CSV file (semicolon-separated) into the folder "Excel" of the temporary folder, kept up to
' date shortly after each change; the path is printed on the console and set as the application's caption.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text

Namespace Global.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application

        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property Caption As String = "Excel"
        Private mVisible As Boolean

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                For Each b As Workbook In Workbooks.Liste
                    b.Geaendert()
                Next
            End Set
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return Workbooks.Liste.LastOrDefault()
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, ActiveWorkbook.ActiveSheet)
            End Get
        End Property

        Public ReadOnly Property Cells(ByVal Zeile As Integer, ByVal Spalte As Integer) As Range
            Get
                Return ActiveSheet.Cells(Zeile, Spalte)
            End Get
        End Property
    End Class

    Public Class Workbooks
        Friend ReadOnly Liste As New List(Of Workbook)
        Private ReadOnly mApp As Application

        Friend Sub New(ByVal App As Application)
            mApp = App
        End Sub

        Public Function Add() As Workbook
            Dim b As New Workbook(mApp)
            Liste.Add(b)
            b.Geaendert()
            Return b
        End Function
    End Class

    ''' <summary>A workbook with one sheet; while its application is visible it is written to Datei.</summary>
    Public Class Workbook
        Public ReadOnly Property ActiveSheet As Worksheet
        Public ReadOnly Property Name As String
        Public ReadOnly Property Datei As String
        Private ReadOnly mApp As Application
        Private ReadOnly Uhr As Threading.Timer
        ' the shown workbooks stay open (and their timers alive) after the program lets go of them
        Private Shared ReadOnly Offen As New HashSet(Of Workbook)

        Friend Sub New(ByVal App As Application)
            mApp = App
            ActiveSheet = New Worksheet(Me)
            Dim Ordner As String = Path.Combine(Path.GetTempPath(), "Excel")
            Directory.CreateDirectory(Ordner)
            Dim n As Integer = 1
            Do While File.Exists(Path.Combine(Ordner, "Mappe" & n & ".csv"))
                n += 1
            Loop
            Name = "Mappe" & n
            Datei = Path.Combine(Ordner, Name & ".csv")
            File.WriteAllText(Datei, "")
            Uhr = New Threading.Timer(Sub(s) Schreiben(), Nothing, Threading.Timeout.Infinite, Threading.Timeout.Infinite)
        End Sub

        ''' <summary>Writes the sheet 200 ms after the last change (the program fills a shown workbook cell by cell).</summary>
        Friend Sub Geaendert()
            If Not mApp.Visible Then Return
            SyncLock Offen
                Offen.Add(Me)
            End SyncLock
            Uhr.Change(200, Threading.Timeout.Infinite)
        End Sub

        Private Sub Schreiben()
            File.WriteAllText(Datei, ActiveSheet.AlsCsv(), New UTF8Encoding(True))
            mApp.Caption = "Excel - " & Datei
            Console.WriteLine("Excel: " & Name & " steht in " & Datei)
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly Werte As New Dictionary(Of Point, Object)
        Private ReadOnly Mappe As Workbook

        Friend Sub New(ByVal Mappe As Workbook)
            Me.Mappe = Mappe
        End Sub

        Public ReadOnly Property Cells(ByVal Zeile As Integer, ByVal Spalte As Integer) As Range
            Get
                Return New Range(Me, Zeile, Spalte, Zeile, Spalte)
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Zelle1 As Range, ByVal Zelle2 As Range) As Range
            Get
                Return New Range(Me, Zelle1.Zeile1, Zelle1.Spalte1, Zelle2.Zeile2, Zelle2.Spalte2)
            End Get
        End Property

        ''' <summary>Columns by letters ("C", "A:U").</summary>
        Public ReadOnly Property Columns(ByVal Spalten As String) As Range
            Get
                Dim t As String() = Spalten.Split(":"c)
                Return New Range(Me, 1, Spaltennummer(t(0)), 1048576, Spaltennummer(t(t.Length - 1)))
            End Get
        End Property

        ''' <summary>Rows by numbers ("2:200").</summary>
        Public ReadOnly Property Rows(ByVal Zeilen As String) As Range
            Get
                Dim t As String() = Zeilen.Split(":"c)
                Return New Range(Me, CInt(t(0)), 1, CInt(t(t.Length - 1)), 16384)
            End Get
        End Property

        Private Shared Function Spaltennummer(ByVal Buchstaben As String) As Integer
            Dim n As Integer = 0
            For Each c As Char In Buchstaben.Trim.ToUpperInvariant
                n = n * 26 + (AscW(c) - AscW("A"c) + 1)
            Next
            Return n
        End Function

        Friend Property Wert(ByVal Zeile As Integer, ByVal Spalte As Integer) As Object
            Get
                Dim v As Object = Nothing
                SyncLock Werte
                    Werte.TryGetValue(New Point(Spalte, Zeile), v)
                End SyncLock
                Return v
            End Get
            Set(ByVal value As Object)
                SyncLock Werte
                    Werte(New Point(Spalte, Zeile)) = value
                End SyncLock
                Mappe.Geaendert()
            End Set
        End Property

        ''' <summary>The used area as CSV: rows from 1 to the last, columns from 1 to the last.</summary>
        Friend Function AlsCsv() As String
            Dim sb As New StringBuilder
            SyncLock Werte
                If Werte.Count = 0 Then Return ""
                Dim Zeilen As Integer = Werte.Keys.Max(Function(p) p.Y)
                Dim Spalten As Integer = Werte.Keys.Max(Function(p) p.X)
                For z As Integer = 1 To Zeilen
                    For s As Integer = 1 To Spalten
                        If s > 1 Then sb.Append(";")
                        Dim v As Object = Nothing
                        Werte.TryGetValue(New Point(s, z), v)
                        Dim t As String = Convert.ToString(v)
                        If t.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then t = """" & t.Replace("""", """""") & """"
                        sb.Append(t)
                    Next
                    sb.Append(vbCrLf)
                Next
            End SyncLock
            Return sb.ToString
        End Function
    End Class

    Public Class Font
        Public Property Bold As Boolean
    End Class

    ''' <summary>A rectangle of cells; Value is the first cell's value, setting it fills every cell.</summary>
    Public Class Range
        Friend ReadOnly Zeile1, Spalte1, Zeile2, Spalte2 As Integer
        Private ReadOnly Blatt As Worksheet

        Friend Sub New(ByVal Blatt As Worksheet, ByVal Zeile1 As Integer, ByVal Spalte1 As Integer, ByVal Zeile2 As Integer, ByVal Spalte2 As Integer)
            Me.Blatt = Blatt
            Me.Zeile1 = Zeile1
            Me.Spalte1 = Spalte1
            Me.Zeile2 = Zeile2
            Me.Spalte2 = Spalte2
        End Sub

        Public ReadOnly Property Font As New Font
        Public Property NumberFormat As String = ""
        Public Property ColumnWidth As Double = 8.43

        Public Property Value As Object
            Get
                Return Blatt.Wert(Zeile1, Spalte1)
            End Get
            Set(ByVal v As Object)
                For z As Integer = Zeile1 To Zeile2
                    For s As Integer = Spalte1 To Spalte2
                        Blatt.Wert(z, s) = v
                    Next
                Next
            End Set
        End Property

        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
