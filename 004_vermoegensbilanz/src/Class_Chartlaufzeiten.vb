' Builds a DevExpress picture report around a chart image, and models one product's running time
' as a sized, colored WinForms label for a timeline chart. Report_Bild loads a layout, fills its
' parameters and then opens the designer, shows a preview or returns the report, depending on the
' mode byte. StandardReportParameter and ReportHeader_EinLesen fill the header parameters from
' four database rows. class_Produktlfzt expects Start, then Laufzeit_berechnen and Faktoren_setzen
' before Get_Label, because Get_Label derives position and size from the dates, month count and
' scale factors stored by those earlier calls.
Imports System.Windows.Forms.Form
Imports System.Math
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing


Public Class Class_Chartlaufzeiten


    ''' <summary>
    ''' Mode 1 opens the report designer, mode 2 shows a print preview, and mode 3 returns the
    ''' filled report. Only mode 3 returns a report; every other path returns Nothing.
    ''' </summary>
    Function Report_Bild(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal MyBildPfadDatei As String, ByVal PersNr As Byte) As XtraReport
        Dim MyForm_warten As Form_warten
        ' The wait form exists only outside mode 3, and the same test guards its closing further
        ' down. Both conditions must stay identical, or MyForm_warten is Nothing when Ende is
        ' called.
        If b1Admin2Einzel3GesDoku <> 3 Then
            MyForm_warten = New Form_warten("Vorschau wird erstellt ...", True)
            MyForm_warten.Show()
            MyForm_warten.Refresh()
        End If

        ' *********** Bild
        If b1Admin2Einzel3GesDoku = 3 Then
            Dim MyForm_ChartLaufzeiten As Form_ChartLaufzeiten
            MyForm_ChartLaufzeiten = New Form_ChartLaufzeiten
            MyForm_ChartLaufzeiten.Aufruf()
            MyForm_ChartLaufzeiten.BringToFront()
            MyForm_ChartLaufzeiten.Update()
            ' In mode 3 the chart image is created here and its file name replaces the path the
            ' caller passed in.
            Dim dateiName As String = MyForm_ChartLaufzeiten.Bild_erzeugen_von_Aussen(PersNr)
            MyForm_ChartLaufzeiten.Dispose()
            MyBildPfadDatei = dateiName
        End If


        Dim MyRepName As String = "XRBildQ.repx"
        Dim Report As XtraReport = New XtraReport


        Report.FilterString = ""
        ' The layout comes from XRBildQ.repx in the application directory, so every parameter name
        ' set below must exist in that layout.
        Report.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, _
                                    MyRepName))
        XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, _
            MyRepName), True)


        ' *********** Überschrift
        Class_Report.StandardReportParameter(Report)
        ' *********** Wasserzeichen für Demoversion
        Class_Report.SetTextWatermarkInDemoversion(Report)


        Report.Parameters("FuerPersonen").Value = oPersonen.Get_Name(PersNr)

        ' The layout's image control takes its picture from the file at this path.
        Report.Parameters("mybildpfaddatei").Value = MyBildPfadDatei

        If b1Admin2Einzel3GesDoku <> 3 Then
            MyForm_warten.Ende()
        End If

        ' A mode byte other than 1, 2 or 3 shows nothing and falls through to Return Nothing,
        ' after the wait form has already closed.
        Select Case b1Admin2Einzel3GesDoku
            Case 1
                Report.ShowDesignerDialog()
            Case 2
                Report.ShowPreviewMarginLines = False
                Dim MyForm_Druckvorschau As New Form_Druckvorschau(Report, True, False)
                MyForm_Druckvorschau.ShowDialog()
                MyForm_Druckvorschau.Close()
                MyForm_Druckvorschau.Dispose()
                ' In mode 2 the report is disposed once the preview closes, which is why this path
                ' returns Nothing.
                Report.Dispose()
            Case 3
                Return Report
        End Select
        Return Nothing
    End Function

    Public Shared Sub StandardReportParameter(ByRef Report As XtraReport)
        Dim firma As String = ""
        Dim text1 As String = ""
        Dim text2 As String = ""
        Dim text3 As String = ""

        ReportHeader_EinLesen(firma, text1, text2, text3)

        Report.Parameters("firma").Value = firma
        Report.Parameters("text1").Value = text1
        Report.Parameters("text2").Value = text2
        Report.Parameters("text3").Value = text3


        ' The logo is expected as logo1.png in the database folder.
        Report.Parameters("bildpfaddatei").Value = System.IO.Path.Combine(oDBank.DBPfad, "logo1.png")

    End Sub

    Shared Sub ReportHeader_EinLesen(ByRef Firma As String, ByRef Text1 As String, ByRef Text2 As String, ByRef Text3 As String)
        Dim Dbsatz As System.Data.OleDb.OleDbDataReader
        ' Rows 20 to 23, ordered by number, are mapped by position to the company name and the
        ' three text lines, one Read per row in this order.
        Dim strSQL As String = "SELECT txt_Text FROM Daten WHERE int_lfdNr >= 20 AND int_lfdNr <= 23 ORDER BY int_lfdNr"
        Dim oDBCMD = New System.Data.OleDb.OleDbCommand(strSQL, oDB.Conn)


        Try
            ' The shared connection is opened only if needed, but the Finally block closes it in
            ' every case, so it is closed afterwards even if it was open before the call.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            Dbsatz = oDBCMD.ExecuteReader()
            Using Dbsatz
                With Dbsatz
                    .Read()
                    Firma = AusDB(Dbsatz("txt_text"), 5)
                    .Read()
                    Text1 = AusDB(Dbsatz("txt_text"), 5)
                    .Read()
                    Text2 = AusDB(Dbsatz("txt_text"), 5)
                    .Read()
                    Text3 = AusDB(Dbsatz("txt_text"), 5)
                End With
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub
End Class

''' <summary>
''' One product bar of the timeline chart: dates and amount go in, and the label's left edge, width
''' and height come out in pixels.
''' </summary>
Public Class class_Produktlfzt
    ''' <summary>
    ''' One label per instance, reused and re-laid-out on every Get_Label call.
    ''' </summary>
    Public MyLabel As New Label
    Public ID As Guid
    Private VermFord As Boolean
    Private Bezeichnung1 As String
    Private Bezeichnung2 As String
    Public Info1 As String
    Private Info2 As String
    Private yFaktor As Double
    Private xFaktor As Double
    Private Betrag As Double
    Private Gesamtanlagebetrag As Double
    Private LabelBreite As Long
    Private Startdatum As Date
    Private Mittedatum As Date
    Private Endedatum As Date
    Private LaufzeitTage As Long
    Private LaufzeitMonate As Double
    Private HeuteBisEndeTage As Long
    Private ProduktArt As Long
    Private DarstellungAb As Date
    Private LetztesDatum As Date
    Private KeinEnddatum As Boolean = False
    Private KeinStartdatum As Boolean = False

    Private Hoehe As Long
    Private Breite As Long
    Private y As Long = 0
    Private x As Long


    ''' <summary>
    ''' AutoSize is off so that the bounds set in Darstellung_berechnen are kept.
    ''' </summary>
    Public Sub New()
        MyLabel.BorderStyle = BorderStyle.FixedSingle
        MyLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        MyLabel.AutoSize = False
    End Sub

    Public ReadOnly Property Get_Betrag() As Double
        Get
            Return Betrag
        End Get
    End Property

    Public ReadOnly Property Get_EndeDatum() As Date
        Get
            Return Endedatum
        End Get
    End Property

    ''' <summary>
    ''' Changing this after Laufzeit_berechnen does not alter an end date that was already
    ''' substituted.
    ''' </summary>
    Public Property LetztesDatum1() As Date
        Get
            Return LetztesDatum
        End Get
        Set(ByVal Value As Date)
            LetztesDatum = Value
        End Set
    End Property


    ''' <summary>
    ''' xFaktor is pixels per month, and yFaktor is pixels per unit of the amount.
    ''' </summary>
    Public Sub Faktoren_setzen(ByVal xFaktor_ As Double, ByVal yFaktor_ As Double)
        yFaktor = yFaktor_
        xFaktor = xFaktor_
    End Sub

    Public ReadOnly Property Get_MonLaufzeit() As Double
        Get
            Return LaufzeitMonate
        End Get
    End Property

    Public ReadOnly Property Get_KeinEnddatum() As Boolean
        Get
            Return KeinEnddatum
        End Get
    End Property

    ''' <summary>
    ''' Recomputes the bounds and gradient on each call, so the factors must be set beforehand.
    ''' </summary>
    Public Function Get_Label() As Label
        Darstellung_berechnen()
        Return MyLabel
    End Function

    Public Sub Start(ByVal ProduktArt_ As Long, _
                     ByVal Bezeichnung1_ As String, _
                     ByVal Bezeichnung2_ As String, _
                     ByVal info1_ As String, _
                     ByVal info2_ As String, _
                     ByVal Betrag_ As Double, _
                     ByVal Startdatum_ As Date, _
                     ByVal Mittedatum_ As Date, _
                     ByVal Endedatum_ As Date, _
                     ByVal DarstellungAb_ As Date, _
                     ByVal LetztesDatum_ As Date, _
                     ByVal farbe_ As Color, _
                     ByVal ID_ As Guid)

        ProduktArt = ProduktArt_
        Bezeichnung1 = Bezeichnung1_
        Bezeichnung2 = Bezeichnung2_
        Info1 = info1_
        Info2 = info2_
        Betrag = Betrag_
        Startdatum = Startdatum_
        Endedatum = Endedatum_
        Mittedatum = Mittedatum_
        DarstellungAb = DarstellungAb_
        LetztesDatum = LetztesDatum_

        ' An unset start date (the Date default) is replaced with today's date.
        If Startdatum = Nothing Then
            Startdatum = Today
        End If


        MyLabel.BackColor = farbe_
        ID = ID_

    End Sub

    ''' <summary>
    ''' Without an end date, LetztesDatum is used instead and KeinEnddatum is set. The duration is
    ''' counted from the later of DarstellungAb and Startdatum. Example: display from 1 Jan 2021,
    ''' start 1 Jan 2020, end 1 Jan 2022 gives 365 days and 365 / 30.42 ≈ 12.0 months.
    ''' </summary>
    Public Sub Laufzeit_berechnen()
        Dim Laufzeit As TimeSpan
        If Endedatum = Nothing Then
            KeinEnddatum = True
            Endedatum = LetztesDatum
        End If

        If DarstellungAb >= Startdatum Then 'soll irgendwo im Produkt eingestiegen werden?
            Laufzeit = Endedatum - DarstellungAb
        Else
            Laufzeit = Endedatum - Startdatum
        End If

        LaufzeitTage = Laufzeit.Days
        LaufzeitMonate = Laufzeit.Days / 30.42
    End Sub

    Private Sub Darstellung_berechnen()
        ' *********** X - Startposition berechnen
        On Error Resume Next

        Dim Startlaufzeit As TimeSpan
        If DarstellungAb >= Startdatum Then 'soll irgendwo im Produkt eingestiegen werden?
            x = 0
        Else
            Startlaufzeit = Startdatum - DarstellungAb
            ' The left edge is the number of months between DarstellungAb and the start, scaled by
            ' xFaktor. Example: 91 days with xFaktor 10 gives 91 / 30.42 ≈ 2.99, times 10 is 29.9,
            ' and Fix truncates it to 29.
            x = CLng(Fix((Startlaufzeit.Days / 30.42) * xFaktor))
        End If

        y = 0

        ' *********** Breite berechnen
        Dim Laufzeit As TimeSpan
        If DarstellungAb >= Startdatum Then 'soll irgendwo im Produkt eingestiegen werden?
            ' The width comes from LaufzeitMonate in both branches, so Laufzeit_berechnen must
            ' already have run.
            Breite = CLng(Fix((LaufzeitMonate) * xFaktor))
        Else
            Laufzeit = Endedatum - Startdatum
            Breite = CLng(Fix((LaufzeitMonate) * xFaktor))
        End If


        ' *********** Höhe berechnen
        Hoehe = CLng(Fix(Betrag * yFaktor))
        ' *********** Daten übergeben
        With MyLabel
            .SetBounds(x, y, Breite, Hoehe)
            .Text = Bezeichnung1
            ' All three branches apply the same horizontal fade from the bar color to near-white,
            ' which marks bars that lack a real start or end date.
            If KeinEnddatum And Startdatum = Nothing Then
                SetGradientToLabel1(MyLabel, MyLabel.BackColor, Color.FromArgb(250, 250, 250), 0)
            ElseIf Startdatum = Nothing Then
                SetGradientToLabel1(MyLabel, MyLabel.BackColor, Color.FromArgb(250, 250, 250), 0)
            ElseIf KeinEnddatum Then
                SetGradientToLabel1(MyLabel, MyLabel.BackColor, Color.FromArgb(250, 250, 250), 0)
            End If

        End With

        On Error GoTo 0


    End Sub

    ''' <summary>
    ''' Paints a gradient bitmap of the label's size and sets it as the background image. A zero
    ''' width or height makes the Bitmap constructor throw, and the Catch block swallows the
    ''' exception, so the label keeps its plain back color.
    ''' </summary>
    Private Sub SetGradientToLabel1(ByRef hPanel As Label, _
                                   ByVal clr1 As Color, _
                                   ByVal clr2 As Color, _
                                   ByVal clrPosition As Integer)
        Try

            Dim currentImage As New Bitmap(hPanel.Width, hPanel.Height)

            'Get the drawing surface of currentImage
            Dim gr As Graphics = Graphics.FromImage(currentImage)

            'Fill the gradient in the rectangle
            Dim gradientBrush As New Drawing2D.LinearGradientBrush(hPanel.ClientRectangle, clr1, clr2, clrPosition)
            gr.FillRectangle(gradientBrush, hPanel.ClientRectangle)
            gradientBrush.Dispose()

            'placing the gradient image in the Panel
            Dim oldImage As Image = hPanel.BackgroundImage
            hPanel.BackgroundImage = currentImage
            ' The previous image is disposed only after it has been replaced, so the label never
            ' holds a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()

            ' The Graphics is disposed, but the new bitmap stays in use as the label's
            ' background.
            gr.Dispose()
        Catch ex As Exception


        End Try
    End Sub

End Class
