Imports System.Drawing.Imaging

''' <summary>
''' Speichert den sichtbaren Inhalt eines Panels (z.B. ein Diagramm) als Bilddatei; das Format
''' folgt der Dateiendung (jpg, bmp, emf, exif, gif, png, tif, wmf), sonst png.
''' </summary>
Public Class Class_Bild

    Public Sub Panel_Speichern_als_Bild(ByVal MyPanel As Panel, ByVal PfadDatei As String)
        Dim Format As ImageFormat
        Select Case IO.Path.GetExtension(PfadDatei).ToLower
            Case ".jpg", ".jpeg" : Format = ImageFormat.Jpeg
            Case ".bmp" : Format = ImageFormat.Bmp
            Case ".emf" : Format = ImageFormat.Emf
            Case ".exif" : Format = ImageFormat.Exif
            Case ".gif" : Format = ImageFormat.Gif
            Case ".tif", ".tiff" : Format = ImageFormat.Tiff
            Case ".wmf" : Format = ImageFormat.Wmf
            Case Else : Format = ImageFormat.Png
        End Select

        Try
            Using bmp As New Bitmap(MyPanel.Width, MyPanel.Height)
                MyPanel.DrawToBitmap(bmp, New Rectangle(0, 0, MyPanel.Width, MyPanel.Height))
                bmp.Save(PfadDatei, Format)
            End Using
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Bild > Panel_Speichern_als_Bild " & PfadDatei)
        End Try
    End Sub

End Class
