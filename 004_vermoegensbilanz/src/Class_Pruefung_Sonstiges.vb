''' <summary>
''' Finds child records whose foreign key points to no existing parent and reports them to the user.
''' Pruefen_EinAus_Vertrag runs three independent checks in a fixed order. Each check queries with a
''' LEFT OUTER JOIN filtered on a NULL parent ID. It lists every hit's own ID and missing parent ID
''' through Class_Fehler.Fehler, or shows a confirmation box when nothing was found. The checks
''' share no state.
''' </summary>
Public Class Class_Pruefung_Sonstiges


    ''' <summary>
    ''' Each of the three checks ends in its own dialog, so the user sees three messages in
    ''' sequence.
    ''' </summary>
    Sub Pruefen_EinAus_Vertrag()

        Pruefen_EinAus_Vertrag1()
        Pruefen_Termine_Vertrag()
        Pruefen_KaufVerkauf_Vertrag()


    End Sub
    '****************************************
    ' Prüfen ob alle EinAus-DS einen verbundenen Vertrags-DS haben
    Private Sub Pruefen_EinAus_Vertrag1()
        Dim ot As New Class_DBTabelleZumAnzeigen("EinAus", M_Prog.oDB.Conn)

        ' The left join keeps every EinAus row, and Vertrag.ID is NULL only when ID__VERTRAG
        ' matches no contract; rows with jn__variabel true are not checked at all.
        Dim sSQL As String = " SELECT  EinAus.ID AS ID_EINAUS, EinAus.ID__VERTRAG, Vertrag.ID, EinAus.ID__idKunde, " & _
                     " EinAus.JN__EINAUS, EinAus.LON_ART, EinAus.ID__LV_VermVerb, EinAus.TXT_BEZEICHNUNG, " & _
                     " EinAus.byt_bKat, EinAus.BYT_ARTBERECHNUNG, EinAus.WAE_BETRAG, EinAus.lon_waehrung, EinAus.byt_Pers, EinAus.byt_lfdNr " & _
                      " FROM (EinAus LEFT OUTER JOIN " & _
                      " Vertrag ON EinAus.ID__VERTRAG = Vertrag.ID) " & _
                      " WHERE (Vertrag.ID IS NULL) AND (EinAus.jn__variabel=false)"


        ot.DT_aus_DB_fuellen(sSQL)

        If ot.Get_DT.Rows.Count > 0 Then

            Dim msg As String = ""
            ' One line per orphan, e.g. "ID_EinAus: 17  ID_Vertrag (Soll): 42" when row 17
            ' references the nonexistent contract 42.
            For Each z As DataRow In ot.Get_DT.Rows
                msg += vbCrLf + "ID_EinAus: " & z("ID_EINAUS").ToString & "  ID_Vertrag (Soll): " & z("ID__Vertrag").ToString
            Next
            msg += vbCrLf & "Bitte wenden Sie sich an den Support des Softwareherstellers."
            ' All orphans go into a single call, so one message lists every affected row.
            Class_Fehler.Fehler("Pruefung EinAus-Vertrag:" + vbCrLf + "EinAus-DS ohne verbundenen Vertrag:" + msg)

        Else ' alles ok

            MessageBox.Show("Es wurde kein Fehler festgestellt", "EinAus - Vertrag")

        End If
    End Sub

    ' Prüfen ob alle Termine-DS (nicht manuell) einen verbundenen Vertrags-DS haben
    Private Sub Pruefen_Termine_Vertrag()
        Dim ot As New Class_DBTabelleZumAnzeigen("Termine", M_Prog.oDB.Conn)

        ' Manual appointments (jn__manuell true) are left out; only the others must point to an
        ' existing contract.
        Dim sSQL As String = " SELECT Termine.ID, Termine.ID__idVertrag, Vertrag.ID AS IDVertrag, Termine.jn__manuell, " & _
            "Termine.txt_sText, Termine.byt_lfdNr, Termine.wae_Betrag,  " & _
            " Termine.dat_Datum  FROM (Termine LEFT OUTER JOIN Vertrag ON Termine.ID__idVertrag = Vertrag.ID) " & _
            "WHERE (Vertrag.ID IS NULL) AND (Termine.jn__manuell=false)"


        ot.DT_aus_DB_fuellen(sSQL)

        If ot.Get_DT.Rows.Count > 0 Then

            Dim msg As String = ""
            For Each z As DataRow In ot.Get_DT.Rows
                ' The missing contract ID comes from the child's own key column, because the
                ' joined Vertrag columns are NULL for these rows.
                msg += vbCrLf + "ID-Termine: " & z("ID").ToString & "  ID_Vertrag (Soll): " & z("ID__idVertrag").ToString
            Next
            msg += vbCrLf & "Bitte wenden Sie sich an den Support des Softwareherstellers."
            Class_Fehler.Fehler("Pruefung Termine-Vertrag:" + vbCrLf + "Termine-DS (nicht manuell) ohne verbundenen Vertrag: " + msg)

        Else ' alles ok

            MessageBox.Show("Es wurde kein Fehler festgestellt", "Termine - Vertrag")

        End If
    End Sub


    ' Prüfen ob alle KaufVerkauf-DS einen verbundenen VermVerb-DS haben (da andern Weg über Vertrag entstanden)
    Private Sub Pruefen_KaufVerkauf_Vertrag()
        Dim ot As New Class_DBTabelleZumAnzeigen("KaufVerkauf", M_Prog.oDB.Conn)


        ' Unlike the other two checks, KaufVerkauf rows are matched against VermVerb rather than
        ' Vertrag, and no row is filtered out beforehand.
        Dim sSQL As String = " SELECT  KaufVerkauf.ID, KaufVerkauf.ID__idVermVerb, VermVerb.txt_Bezeichnung, VermVerb.ID AS IDVV " & _
            " FROM  (KaufVerkauf LEFT OUTER JOIN  VermVerb ON KaufVerkauf.ID__idVermVerb = VermVerb.ID) " & _
            " WHERE(VermVerb.ID IS NULL)"


        ot.DT_aus_DB_fuellen(sSQL)

        If ot.Get_DT.Rows.Count > 0 Then

            Dim msg As String = ""
            For Each z As DataRow In ot.Get_DT.Rows
                msg += vbCrLf + "ID-KaufVerkauf: " & z("ID").ToString & "  ID_VermVerb (Soll): " & z("ID__idVermVerb").ToString
            Next
            msg += vbCrLf & "Bitte wenden Sie sich an den Support des Softwareherstellers."
            Class_Fehler.Fehler("Pruefung KaufVerkauf-VermVerb:" + vbCrLf + "KaufVerkauf-DS ohne verbundenen VermVerb-DS: " + msg)

        Else ' alles ok

            MessageBox.Show("Es wurde kein Fehler festgestellt", "KaufVerkauf - VermVerb")

        End If
    End Sub
End Class
