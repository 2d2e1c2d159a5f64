Imports System.IO
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Imaging
Imports WIA
Imports System.Drawing

Public Class Class_Scanner
    Dim PDF_PfadDatei As String
    Dim JPG_PfadDatei As String
    Dim JPG_PfadDateiG As String

    Dim pdf As Boolean = False

    ''' <summary>
    ''' Scans an image, then asks through Form_Scan whether to keep it as a JPG or turn it into a
    ''' PDF. Returns True with PfadDatei set to the chosen file. Returns False without touching
    ''' PfadDatei when nothing was scanned or the dialog was cancelled.
    ''' </summary>
    Public Function Scannen_ok(ByRef PfadDatei As String) As Boolean
        scanImage()
        ' Nothing compares equal to "" in VB, so a first scan that captured nothing also returns
        ' False here.
        If JPG_PfadDatei = "" Then Return False

        Dim F As Form_Scan = New Form_Scan

        F.ShowDialog()
        If F.Result = eAenderArt.Abbruch Then
            Return False
        Else
            pdf = F.rad_PDF.Checked

            F.Dispose()
            If Not pdf Then

                PfadDatei = JPG_PfadDatei

                Return True
            Else
                ' The wait form is shown non-modally, and DoEvents lets it paint before the
                ' blocking PDF export starts.
                Dim Wait As Form_warten = New Form_warten("PDF wird erstellt", True)

                Wait.Show()
                Application.DoEvents()
                Report_Bild2PDF()
                PfadDatei = PDF_PfadDatei
                Wait.Ende()
                Return True
            End If
        End If



    End Function

    Private Sub scanImage()


        ' Opens the WIA acquisition dialog for scanners. Any exception is reported and leaves
        ' objImageFile as Nothing, so the flow ends in the no-image message below.
        Dim objcommondialog As WIA.CommonDialog = New WIA.CommonDialog
        Dim objImageFile As ImageFile = Nothing

        Try

            objImageFile = objcommondialog.ShowAcquireImage(WiaDeviceType.ScannerDeviceType, WiaImageIntent.UnspecifiedIntent, WiaImageBias.MaximizeQuality, "{B96B3CAE-0728-11D3-9D7B-0000F81EF32E}",
                                                            False, True, False)
        Catch ex As Exception
            MsgBox("Ein Fehler ist aufgetreten! Überprüfen Sie ob das Gerät eingeschaltet und angeschlossen ist." & Environment.NewLine & Environment.NewLine &
                  ex.Message, MsgBoxStyle.OkOnly)
        End Try


        If (Not objImageFile Is Nothing) Then

            ' The raw scan is saved under a random name in tmpPfad and then re-encoded to a second
            ' random name. JPG_PfadDateiG keeps the raw file for the PDF, and JPG_PfadDatei holds
            ' the re-encoded copy returned to callers.
            JPG_PfadDateiG = IO.Path.Combine(tmpPfad, IO.Path.GetFileNameWithoutExtension(IO.Path.GetRandomFileName) & ".jpg")
            Dim d As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(tmpPfad)


            objImageFile.SaveFile(JPG_PfadDateiG)
            JPG_PfadDatei = IO.Path.Combine(tmpPfad, IO.Path.GetFileNameWithoutExtension(IO.Path.GetRandomFileName) & ".jpg")

            ' Using releases the lock that Image.FromFile holds on the raw file.
            Using Img As System.Drawing.Image = System.Drawing.Image.FromFile(JPG_PfadDateiG)
                JPEGCompression(Img, JPG_PfadDatei, 100)
            End Using
        Else
            MsgBox("Es wurde kein Bild erfasst!", MsgBoxStyle.Information, "Information")
        End If

    End Sub

    ''' <summary>
    ''' Saves Image with the JPEG quality parameter, using the encoder at index 1 of
    ''' GetImageEncoders.
    ''' </summary>
    Private Sub JPEGCompression(ByVal Image As Image, ByVal OutPutFile As String, ByVal Qualitiy As Integer)

        Dim AllEncoders() As Imaging.ImageCodecInfo
        AllEncoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        Dim AllParameters As New Imaging.EncoderParameters(1)
        AllParameters.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(Qualitiy))
        Image.Save(OutPutFile, AllEncoders(1), AllParameters)

    End Sub

    ''' <summary>
    ''' Requires scanImage to have set both paths. Loads XRScan.repx from the application folder and
    ''' places the raw scan in pictureBox1 of the TopMargin band. Exports next to the JPG with the
    ''' same base name, so tmp\abc.jpg gives tmp\abc.pdf.
    ''' </summary>
    Private Sub Report_Bild2PDF()
        Dim Rep As String = "XRScan.repx"
        Dim XR1 As XtraReport = New XtraReport

        XR1.FilterString = ""

        XR1.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, Rep))
        DevExpress.XtraReports.UI.XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, Rep), True)

        Dim B As DevExpress.XtraReports.UI.XRPictureBox = CType(XR1.Bands("TopMargin").Controls("pictureBox1"), DevExpress.XtraReports.UI.XRPictureBox)
        Dim Bmp As System.Drawing.Bitmap = New System.Drawing.Bitmap(JPG_PfadDateiG)
        B.Image = Bmp

        B.Visible = True
        With B
            .Location = New Point(0, 0)
            .Size = New Size(2101, 2969)
        End With
        B = Nothing

        PDF_PfadDatei = IO.Path.Combine(IO.Path.GetDirectoryName(JPG_PfadDatei), IO.Path.GetFileNameWithoutExtension(JPG_PfadDatei)) & ".pdf"
        XR1.ExportToPdf(PDF_PfadDatei)
        XR1.Dispose()
        ' The bitmap must outlive ExportToPdf because the report reads it during export. Disposing
        ' it afterwards also frees the lock on the raw scan file.
        Bmp.Dispose()

        XR1 = Nothing

    End Sub

    Private Sub xxx()

    End Sub


End Class
