''' <summary>
''' downloadenVb.exe, started by Form_Devisenkurse_auto: fetches the current exchange rates from the
''' address given as its argument (the setting URL_Devisenkurse) into currency.xml in the program's
''' temporary folder (M_Prog.tmpPfad), where the form reads them.
''' </summary>
Module Programm

    Sub Main(ByVal Argumente As String())
        Dim Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "vermoegensbilanz")
        IO.Directory.CreateDirectory(Ordner)
        Using Client As New Net.WebClient
            Client.DownloadFile(Argumente(0), IO.Path.Combine(Ordner, "currency.xml"))
        End Using
    End Sub

End Module
