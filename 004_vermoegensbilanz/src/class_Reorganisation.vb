''' <summary>
''' Anz counts within one step and is reset after it. sErg collects the result lines shown at the
''' end.
''' </summary>
Public Class class_Reorganisation
    Private Anz As Integer = 0                  'Anzahl zu löschender Datensätze
    Private sErg As String

    Public Sub Reorganisation_starten()

        ' The cleanup runs whether or not a backup is made.
        If MessageBox.Show("Es wird empfohlen, vorher die Daten zu sichern." & vbCrLf & "Daten jetzt sichern?", "Datenbank reorganisieren", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Dim oSicherung As New Class_ZipSev
            oSicherung.DatensicherungInZipDatei(1, "", True, True, Nothing, False, False)
            oSicherung = Nothing
        End If

        ' This step must stay first because it assigns sErg and the later steps append to it. With
        ' no orphaned documents sErg stays empty, and the message starts with a blank line.
        Reorg_Dokumente()

        Reorg_WP_mit_Kursen_und_Splits()                'Wertpapiere, zu denen es keine Verwendung mehr gibt

        Reorg_Vertragspartner()                         'Vertragspartner ohne Verwendung

        MessageBox.Show(sErg, "Datenbank reorganisieren", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub Reorg_Dokumente()
        'alle Dokumente aus der Datenbank und dem Verzeichnisbaum löschen, wozu es keine Verknüpfung mehr gibt

        Dim oTabDoks As New Class_DBTabelle("Dokumente", M_Prog.oDB.Conn)
        ' Rows whose ID__Vertrag is NULL are never matched by NOT IN, so they are kept.
        Dim sSQLString As String = " SELECT * FROM Dokumente " & _
                " WHERE Dokumente.ID__Vertrag NOT IN (SELECT ID From Vertrag) " & _
                " AND Dokumente.ID__Vertrag NOT IN (SELECT ID From VermVerb) " & _
                " AND Dokumente.ID__Vertrag NOT IN (SELECT ID From Kunden) "

        oTabDoks.DT_aus_DB_fuellen(sSQLString, False)
        Dim oDT As DataTable = oTabDoks.Get_DT
        For Each oDR As DataRow In oDT.Rows             ' Schleife für jeden Datensatz
            ' Only when jn__Verknuepfung is False is the file removed from disk and counted.
            ' Otherwise only the row goes.
            If oDR("jn__Verknuepfung") = False Then
                Class_Dokumente.Dokument_Loeschen(oDR("txt_PfadDatei"))    'Dokument löschen
                Anz += 1
            End If
            ' Delete only marks a loaded row, and the row stays in Rows until saved. This keeps
            ' the loop intact and makes Rows.Count below the number fetched.
            oDR.Delete()
        Next

        If oDT.Rows.Count = 0 Then
            oTabDoks = Nothing
        Else
            oTabDoks.Daten_Speichern_in_DB()            'Daten in die Datenbank speichern
            sErg = Anz.ToString & " Dokumente gelöscht"
            Anz = 0
        End If
    End Sub

    Private Sub Reorg_WP_mit_Kursen_und_Splits()
        'alle Wertpapiere löschen, zu denen es keine Verwendung mehr gibt. Es handelt
        'sich meist um tote WP.
        'Es kann sein, dass noch Datensätze in der Kurse- und/oder Splits-Tabelle sind
        'also vorher löschen
        Dim oTabWP As New Class_DBTabelle("WP", M_Prog.oDB.Conn)          'Tabelle mit allen Wertpapieren
        Dim nanz As Integer
        oTabWP.DT_aus_DB_fuellen("SELECT ID FROM WP", False)
        For Each oDR As DataRow In oTabWP.Get_DT.Rows             ' Schleife für jeden Datensatz

            'Prüfen, ob zu einem Wertpapier noch Verwendung besteht
            nanz = Class_DBCmd.DB_Scalar("SELECT Count(*) FROM VermVerb WHERE ID__idWP={Guid {" & oDR("ID").ToString & "}}", M_Prog.oDB.Conn)

            If nanz = 0 Then
                'Es besteht keine Verwendung mehr. Also löschen
                nanz = Class_DBCmd.db_ExecuteNonQuery("DELETE Splits.* FROM Splits WHERE ID__IDWP = {Guid {" & oDR("ID").ToString & "}}", M_Prog.oDB.Conn)
                nanz = Class_DBCmd.db_ExecuteNonQuery("DELETE Kurse.* FROM Kurse WHERE ID__IDWP = {Guid {" & oDR("ID").ToString & "}}", M_Prog.oDB.Conn)
                ' nanz is overwritten and never read. Anz counts securities, not deleted rows.
                nanz = Class_DBCmd.db_ExecuteNonQuery("DELETE WP.* FROM WP WHERE ID = {Guid {" & oDR("ID").ToString & "}}", M_Prog.oDB.Conn)
                Anz += 1
            End If
        Next
        sErg &= vbCrLf & Anz.ToString & " Wertpapiere mit Kurse und Splitdaten gelöscht"
        Anz = 0
    End Sub

    Private Sub Reorg_Vertragspartner()
        'Vertragspartner löschen, zu denen es keine Verwendung mehr gibt.

        Dim nanz As Integer
        Dim sSQLString As String = " SELECT * FROM Vertragspartner" & _
                " WHERE Vertragspartner.ID NOT IN (SELECT ID__Vertragspartner From Vertrag WHERE ID__Vertragspartner IS NOT NULL) " & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__VP From Freistellungsauftraege WHERE ID__VP IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__idKI From EinAusEinzeln WHERE ID__idKI IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__GSGlaeubiger From Grundbuch WHERE ID__GSGlaeubiger IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__GSGlaeubiger1 From Grundbuch WHERE ID__GSGlaeubiger1 IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__Depotbank From Vertrag WHERE ID__Depotbank IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__idVertragspartner From Versicherungsangebote WHERE ID__idVertragspartner IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__Vertragspartner From Sicherheiten WHERE ID__Vertragspartner IS NOT NULL)" & _
                " AND Vertragspartner.ID NOT IN (SELECT ID__idKI From Depottoepfe WHERE ID__idKI IS NOT NULL)"

        Dim oTabVP As New Class_DBTabelle("Vertragspartner", M_Prog.oDB.Conn)          'Tabelle mit allen ungenutzten Vertragspartnern
        oTabVP.DT_aus_DB_fuellen(sSQLString, False)
        For Each oDR As DataRow In oTabVP.Get_DT.Rows             ' Schleife für jeden Datensatz
            'Es besteht keine Verwendung mehr. Also löschen
            nanz = Class_DBCmd.db_ExecuteNonQuery("DELETE Vertragspartner.* FROM Vertragspartner WHERE ID = {Guid {" & oDR("ID").ToString & "}}", M_Prog.oDB.Conn)
            Anz += 1
        Next

        sErg &= vbCrLf & Anz.ToString & " Vertragspartner gelöscht"
        Anz = 0
    End Sub
End Class
