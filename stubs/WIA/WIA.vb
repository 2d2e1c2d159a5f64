' Stand-in for the Windows Image Acquisition library (WIA, scanner access): there is no scanner
' device behind it, so acquiring an image fails the way WIA does when no device is connected.
Namespace Global.WIA

    Public Enum WiaDeviceType
        UnspecifiedDeviceType = 0
        ScannerDeviceType = 1
        CameraDeviceType = 2
        VideoDeviceType = 3
    End Enum

    Public Class ImageFile
        Private ReadOnly Daten As Byte()

        Public Sub New(Daten As Byte())
            Me.Daten = Daten
        End Sub

        Public Sub SaveFile(Filename As String)
            IO.File.WriteAllBytes(Filename, Daten)
        End Sub
    End Class

    Public Class CommonDialog
        Public Function ShowAcquireImage(DeviceType As WiaDeviceType, Optional Intent As Object = Nothing, Optional Bias As Object = Nothing,
                                         Optional FormatID As String = "", Optional AlwaysSelectDevice As Boolean = False,
                                         Optional UseCommonUI As Boolean = True, Optional CancelError As Boolean = False) As ImageFile
            Throw New Runtime.InteropServices.COMException("Kein WIA-Gerät verfügbar.", &H80210015)
        End Function
    End Class

    Public Class CommonDialogClass
        Inherits CommonDialog
    End Class

End Namespace
