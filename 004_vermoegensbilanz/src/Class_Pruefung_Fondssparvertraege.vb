''' <summary>
''' Checks contracts whose lon_VArt lies between 105030000 and 105049999 against their linked
''' VermVerb and WP records, and reports every mismatch found. Fondssparvertraege_Pruefen stores the
''' display flag and calls Start. Start loads the joined rows into the shared table ot and appends
''' one line per failed rule to sGesamtFehler. The accumulated text then decides the Boolean result
''' and is written to the error log. It can also be shown beside a grid of the loaded rows.
''' </summary>
Public Class Class_Pruefung_Fondssparvertraege
    ''' <summary>
    ''' Holds the rows loaded by Start; the error grid in Fondssparvertraege_Pruefen shows this same
    ''' table, so Start must have run first.
    ''' </summary>
    Dim ot As New Class_DBTabelleZumAnzeigen("Vertrag", M_Prog.oDB.Conn)
    Dim jnFehleranzeige As Boolean
    ''' <summary>
    ''' Collects one CRLF-terminated line per failed rule across all rows; an empty string means
    ''' every row passed.
    ''' </summary>
    Dim sGesamtFehler As String = ""

    ''' <summary>
    ''' Returns True when no rule failed; otherwise returns False and puts the full message in
    ''' sFehler, which is left untouched on success.
    ''' </summary>
    Function Fondssparvertraege_Pruefen(ByVal Fehleranzeige As Boolean, ByRef sFehler As String) As Boolean

        jnFehleranzeige = Fehleranzeige

        Start()

        ' fehlermeldungen ausgeben und ende
        If sGesamtFehler = "" Then

            Return True


        Else
            sGesamtFehler = "Folgende Fehler sind aufgefallen: " + vbCrLf & vbCrLf & sGesamtFehler & vbCrLf & _
                            "(Dieser Text wird in der Error.log gespeichert)"
            Class_Fehler.SchreibeInFehlerdatei(sGesamtFehler)

            If jnFehleranzeige Then
                Dim frmDGV As New Form_DataGridView(ot.Get_DT)
                frmDGV.Show()

                ' The message box is modal, so the grid stays open next to it until the user
                ' confirms, and is then closed.
                MessageBox.Show(sGesamtFehler, "Folgende Fehler sind aufgetreten:")

                frmDGV.Close()
            End If
            sFehler = sGesamtFehler

            Return False
        End If
    End Function

    Private Sub Start()
        Dim ofrm_Warten As Form_warten

        ofrm_Warten = New Form_warten("Prüfe ..", True)
        ofrm_Warten.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()

        ' fondsverträge prüfen plus daten in tabelle laden *****************************************************************

        Dim sSql As String = " SELECT  Vertrag.ID, Vertrag.lon_VArt, Vertrag.byt_Dialog AS VDialog, " & _
            "VermVerb.lon_Art, WP.lon_WPArt2, WP.lon_WPArt1, Vertrag.txt_Vertragsbezeichnung, " & _
            " VermVerb.byt_Dialog AS VVDialog, VermVerb.ID__idKunde " & _
            " FROM    ((Vertrag INNER JOIN " & _
            " VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN " & _
            " WP ON VermVerb.ID__idWP = WP.ID) " & _
            " WHERE Vertrag.lon_VArt BETWEEN 105030000 AND 105049999"
        ot.DT_aus_DB_fuellen(sSql)


        ' prüfen
        For Each oRow As DataRow In ot.Get_DT.Rows

            ' The contract and its VermVerb record must carry the same dialog number and the same
            ' type number.
            If CInt(oRow("vDialog")) <> CInt(oRow("VVDialog")) Then
                sGesamtFehler += "ungleiche DialogNummern - ID_V:" & oRow("ID").ToString & vbCrLf
            End If

            If oRow("lon_VArt") <> oRow("lon_Art") Then
                sGesamtFehler += "ungleiche (V)Art-Nummern - ID_V:" & oRow("ID").ToString & vbCrLf
            End If

            ' The WHERE range means every lon_VArt starts with 10503 or 10504; 10504 types need
            ' dialog 15 and 10503 types must not use it, e.g. 105041234 with VDialog 12 fails
            ' here.
            If CStr(oRow("lon_VArt")).StartsWith("10504") And oRow("VDialog") <> 15 Then
                sGesamtFehler += "VArt passt nicht zu DialogNr (15 erwartet) - ID_V:" & oRow("ID").ToString & vbCrLf
            End If

            If CStr(oRow("lon_VArt")).StartsWith("10503") And oRow("VDialog") = 15 Then
                sGesamtFehler += "VArt passt nicht zu DialogNr (<>15 erwartet) - ID_V:" & oRow("ID").ToString & vbCrLf
            End If

            ' This checks the security's own lon_WPArt2 rather than the contract, so one bad WP
            ' row is reported once per contract that uses it.
            If CStr(oRow("lon_WPArt2")).StartsWith("10504") Then
                sGesamtFehler += "WP-Tabelle > lon_WPArt2=10504* - Nicht zulässige Zahl, da für Fondssparverträge - ID_V:" & oRow("ID").ToString & vbCrLf
            End If

        Next

        ofrm_Warten.Ende()

    End Sub
End Class
