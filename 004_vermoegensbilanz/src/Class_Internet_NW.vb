''' <summary>
''' Reports internet reachability: when the skip flag is True it returns True without checking,
''' otherwise it requires an available network and a successful ping.
''' </summary>
Public Class Class_Internet_NW

    Shared Function InternetVerbindung() As Boolean

        If Internetverbindung_nicht_pruefen = True Then
            InternetVerbindung = True
        Else

            'The following code checks whether the specified network address is available.

            If My.Computer.Network.IsAvailable = True Then

                Dim blnPingFertig As Boolean

                ' Any exception from the ping is reported as no connection instead of being passed
                ' to the caller.
                Try
                    blnPingFertig = My.Computer.Network.Ping("www.google.de")
                Catch
                    InternetVerbindung = False
                    Exit Function
                End Try

                InternetVerbindung = blnPingFertig
            Else
                InternetVerbindung = False
            End If
        End If

    End Function
End Class
