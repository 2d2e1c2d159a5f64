Option Explicit On

''' <summary>
''' Adressen der Informationsseiten zu den Dialogen (Register "@ Informationen").
''' </summary>
Module Class_InternetInfo

    ''' <summary>Informationsseite zur Dialog- bzw. Aufrufnummer Nr.</summary>
    Public Function Get_wwwAdresse(ByVal Nr As Long) As String
        Return M_Prog.ProgrammURL & "/infos/pb/paufruf/info" & Nr.ToString & ".html"
    End Function

    Public Sub AufrufimStandardbrowser(ByVal Nr As Integer)
        Try
            AmDesktopOeffnen(Get_wwwAdresse(Nr))
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_InternetInfo > AufrufimStandardbrowser")
        End Try
    End Sub

    ''' <summary>
    ''' Hands an address or a document to the desktop, as Process.Start does on Windows. Mono runs the
    ''' name itself as a program (its turn to the desktop's xdg-open is never reached), so outside
    ''' Windows xdg-open is started with it.
    ''' </summary>
    Public Function AmDesktopOeffnen(ByVal Adresse As String) As Process
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return Process.Start(Adresse)
        Return Process.Start(New ProcessStartInfo("xdg-open", """" & Adresse & """") With {.UseShellExecute = False})
    End Function

End Module
