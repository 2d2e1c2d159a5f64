''' <summary>
''' Checks customers that have more than one person but none with person number 2, and reports those
''' where the owner number of a contract or of a VermVerb row matches none of that customer's person
''' numbers. Alleinerziehende_Pruefen clears the collected text, runs Start, and turns a non-empty
''' result into a message that is logged, optionally shown and returned. Start walks the selected
''' customers and calls FehlerV or FehlerVV for each unmatched row. These look up the customer name
''' and append it to the shared sGesamtFehler, one line per unmatched row, so a name can appear more
''' than once.
''' </summary>
Public Class Class_Pruefung_Alleinerziehende

    Dim jnFehleranzeige As Boolean

    ''' <summary>
    ''' This is cleared at the start of each call, so a second call on the same instance only holds
    ''' the names from that call.
    ''' </summary>
    Dim sGesamtFehler As String = ""

    ''' <summary>
    ''' Returns True when no mismatch was found. Otherwise it returns False and fills sFehler with
    ''' the full message: the collected names followed by fixed instructions. Fehleranzeige only
    ''' decides whether the message box appears; the log entry is written either way.
    ''' </summary>
    Public Function Alleinerziehende_Pruefen(ByVal Fehleranzeige As Boolean, ByRef sFehler As String) As Boolean

        Me.jnFehleranzeige = Fehleranzeige

        sGesamtFehler = ""
        Start()

        If sGesamtFehler = "" Then

            Return True

        Else

            sGesamtFehler = "Bei folgenden Kunden sind Zuordnungsfehler aufgetreten: " & vbCrLf & vbCrLf & sGesamtFehler & vbCrLf & _
                            "Bitte rufen Sie den Dialog ALLER Vermögen/Verbindlichk. auf und stellen Sie den Kontoinhaber bzw. Eigentümer neu ein! " & vbCrLf & _
                            "Bei mindestens einem Vermögen/Konto/Depot stimmt die Zuordnung nicht!" & vbCrLf & _
                            "Rufen Sie anschließend diese Prüfung aus den Programmeinstellungen nocheinmal auf." & vbCrLf & _
                            "Vielen Dank! (Dieser Text wird in der Error.log gespeichert)"
            Class_Fehler.SchreibeInFehlerdatei(sGesamtFehler)

            If (Me.jnFehleranzeige = True) Then
                MessageBox.Show(sGesamtFehler, "Folgende Fehler sind aufgetreten:")
            End If
            sFehler = sGesamtFehler
            Return False
        End If

    End Function

    Private Sub Start()

        Dim oDT As New Class_DBTabelle("Kunden", oDB.Conn)
        ' The subquery drops every customer that has a person with byt_PersNr 2, and HAVING
        ' COUNT(*) > 1 keeps only customers with at least two person rows. A customer with persons
        ' 1 and 3 is checked; one with persons 1 and 2 is not.
        Dim SQL As String = " Select ID__idKunden, Count(*) From Personen  WHERE NOT ID__idKunden IN  " & _
                                "(SELECT ID__idKunden   FROM Personen  WHERE byt_PersNr=2)  " & _
                                "GROUP BY ID__idKunden  HAVING COUNT(*) > 1"
        oDT.DT_aus_DB_fuellen(SQL, False)

        'jede Familie im Kundenstamm:
        For Each oDR As DataRow In oDT.Get_DT.Rows
            Dim gefunden As Boolean = False
            SQL = " SELECT Personen.byt_PersNr  FROM  Personen WHERE Personen.ID__idKunden={Guid {" & oDR("ID__idKunden").ToString & "}} "
            Dim otPers As New Class_DBTabelle("Personen", oDB.Conn)
            otPers.DT_aus_DB_fuellen(SQL, False)

            SQL = " SELECT ID as IDVertrag, byt_Vertragseigner  FROM  Vertrag WHERE Vertrag.ID__idKunde={Guid {" & oDR("ID__idKunden").ToString & "}} "
            Dim otVertrag As New Class_DBTabelle("Vertrag", oDB.Conn)
            otVertrag.DT_aus_DB_fuellen(SQL, False)

            For Each oDRVert As DataRow In otVertrag.Get_DT.Rows
                ' Reset for each contract. The inner loop does not stop at the first hit; one
                ' matching person number is enough to mark the contract as matched. Example:
                ' persons 1 and 3 with byt_Vertragseigner 2 give no match, so FehlerV is called.
                gefunden = False
                For Each oDRPers As DataRow In otPers.Get_DT.Rows
                    If (oDRPers("byt_PersNr") = oDRVert("byt_Vertragseigner")) Then
                        gefunden = True
                    End If
                Next
                If (gefunden = False) Then
                    FehlerV(oDRVert("IDVertrag"))
                End If
            Next

            SQL = " SELECT ID as IDVermVerb, byt_Eigentuemer  FROM  VermVerb" & _
             "  WHERE VermVerb.ID__idKunde={Guid {" & oDR("ID__idKunden").ToString & "}}"
            Dim otVV As New Class_DBTabelle("VermVerb", oDB.Conn)
            otVV.DT_aus_DB_fuellen(SQL, False)

            ' Same check as for contracts, this time against byt_Eigentuemer of each VermVerb row
            ' of the customer, reusing the person rows already loaded into otPers.
            For Each oDRVV As DataRow In otVV.Get_DT.Rows
                gefunden = False
                For Each oDRPers As DataRow In otPers.Get_DT.Rows
                    If (oDRPers("byt_PersNr") = oDRVV("byt_Eigentuemer")) Then
                        gefunden = True
                    End If
                Next
                If (gefunden = False) Then
                    FehlerVV(oDRVV("IDVermVerb"))
                End If
            Next

        Next

    End Sub

    Private Sub FehlerV(ByVal IDVertrag As Object)

        ' Resolves the customer name through the contract's ID__idKunde. Nothing is appended when
        ' the lookup yields Nothing.
        Dim sql As String = " SELECT  Kunden.txt_name FROM (Vertrag INNER JOIN Kunden ON Vertrag.ID__idKunde = Kunden.ID) WHERE Vertrag.ID={Guid {" & IDVertrag.ToString & "}}"
        Dim oOb As Object = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
        If (Not IsNothing(oOb)) Then
            sGesamtFehler &= oOb.ToString & vbCrLf
        End If

    End Sub

    Private Sub FehlerVV(ByVal IDVermVerb As Object)

        Dim sql As String = " SELECT Kunden.txt_name FROM (VermVerb INNER JOIN Kunden ON VermVerb.ID__idKunde = Kunden.ID) WHERE VermVerb.ID={Guid {" & IDVermVerb.ToString & "}}"
        Dim oOb As Object = Class_DBCmd.DB_Scalar(sql, oDB.Conn)
        If (Not IsNothing(oOb)) Then
            sGesamtFehler &= oOb.ToString & vbCrLf
        End If

    End Sub

End Class
