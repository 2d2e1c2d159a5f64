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
            Process.Start(Get_wwwAdresse(Nr))
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_InternetInfo > AufrufimStandardbrowser")
        End Try
    End Sub

End Module
