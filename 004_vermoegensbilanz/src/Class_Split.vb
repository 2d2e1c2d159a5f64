''' <summary>
''' Applies a share split with ratio V1:V2 to one security (WP) and records it. Starten opens the
''' shared connection, starts one OleDb transaction and runs five UPDATEs: trade rows, daily prices,
''' stop-protect and stop-market limits, and the security's Ertrag. It then saves a cSplits entry
''' under the same transaction. All of these commit together, or all roll back on any exception.
''' Only after a successful commit does it reload every Vertrag linked to the security and recompute
''' each one through Class_Wertpapier.Kurs_aktualisiert, showing a progress form.
''' </summary>
Public Class Class_Split

    Private ID_WP As System.Guid
    Private V1 As Byte
    Private V2 As Byte
    Private Datum As Date

    Private Anz As Long = 0
    Private SQL As String


    ''' <summary>
    ''' Datum is the split date. Price data dated before it is rescaled, and data on or after it is
    ''' treated as already post-split.
    ''' </summary>
    Public Sub Starten(ByVal ID_WP1 As System.Guid, ByVal V1_ As Byte, ByVal v2_ As Byte, ByVal datum1 As Date)

        ID_WP = ID_WP1
        V1 = V1_
        V2 = v2_
        Datum = datum1

        ' The connection has to be open before BeginTransaction. Each command below gets trans, so
        ' every statement runs inside it.
        M_Prog.oDB.Conn.Open()      ' Tabelle KaufVerkauf + VermVerb sperren

        Dim trans As OleDb.OleDbTransaction
        trans = M_Prog.oDB.Conn.BeginTransaction

        Try

            ' Tabelle KaufVerkauf updaten ! ------------------------------

            SQL = " UPDATE KaufVerkauf, VermVerb, WP " &
                  " SET KaufVerkauf.dbl_Kurs = (KaufVerkauf.dbl_Kurs * " & V1 & " / " & V2 & "), " &
                  " KaufVerkauf.dbl_Stueck = (KaufVerkauf.dbl_Stueck / " & V1 & " * " & V2 & ")  " &
                  " WHERE WP.ID=VermVerb.ID__idWP  AND KaufVerkauf.ID__idVermVerb=VermVerb.ID " &
                  " AND WP.ID = {Guid {" & ID_WP.ToString & "}}" &
                  " AND KaufVerkauf.byt_Kauf <> 2 " &
                  " AND KaufVerkauf.dat_Datum < " & Service.DatumInSQL(Datum)

            ' Prices are multiplied by V1/V2 and quantities by V2/V1, so the position value is
            ' unchanged. For example, with V1=1 and V2=2, 100 shares at 50 become 200 shares at
            ' 25. Rows with byt_Kauf = 2 are left out.
            Anz = Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn, trans)


            ' Tabelle Kurse updaten ! ------------------------------------

            SQL = " UPDATE Kurse" &
                  " SET dbl_Erster = (dbl_Erster * " & V1 & " / " & V2 & "), " &
                  "     dbl_Hoch = (dbl_Hoch * " & V1 & " / " & V2 & "), " &
                  "     dbl_Tief = (dbl_Tief * " & V1 & " / " & V2 & "), " &
                  "     dbl_Schluss = (dbl_Schluss * " & V1 & " / " & V2 & ") " &
                  " WHERE ID__IDWP={Guid {" & ID_WP.ToString & "}} " &
                  " AND dat_Datum < " & Service.DatumInSQL(Datum)

            ' Open, high, low and close in Kurse are scaled by the same factor as trade prices,
            ' but only for days strictly before Datum.
            Anz = Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn, trans)


            ' Tabelle DetailWertpapier updaten ... ab 11.2.2010 ! -------

            ' Stop Protect    
            SQL = " UPDATE VermVerb, Vertrag, DetailWertpapier " &
                  " SET DetailWertpapier.dbl_StopPKurs = (DetailWertpapier.dbl_StopPKurs * " & V1 & " / " & V2 & ") " &
                  "WHERE VermVerb.ID = Vertrag.ID__VermVerb " &
                  " AND   Vertrag.ID__Vertragsdetails = DetailWertpapier.ID " &
                  " AND   VermVerb.ID__idWP = {Guid {" & ID_WP.ToString & "}}" &
                  " AND   DetailWertpapier.dbl_StopPKurs <> 0"

            ' Stop limits are not filtered by date. A value of 0 is left unchanged because only
            ' non-zero limits are updated.
            Anz = Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn, trans)

            ' (Price) Stop Market
            SQL = " UPDATE VermVerb, Vertrag, DetailWertpapier " &
                  " SET DetailWertpapier.dbl_StopMKurs = (DetailWertpapier.dbl_StopMKurs * " & V1 & " / " & V2 & ") " &
                  "WHERE VermVerb.ID = Vertrag.ID__VermVerb " &
                  " AND   Vertrag.ID__Vertragsdetails = DetailWertpapier.ID " &
                  " AND   VermVerb.ID__idWP = {Guid {" & ID_WP.ToString & "}}" &
                  " AND   DetailWertpapier.dbl_StopMKurs <> 0"

            Anz = Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn, trans)


            ' Ertrag updaten !! --------------------------------------------------------------

            ' Wg. Coba: Ertrag/Stück ist error ab 13.2. > neu berechnet werden ab 13.2.2018  

            SQL = " UPDATE WP " &
                  " SET wae_Ertrag = (wae_Ertrag  * " & V1 & " / " & V2 & " ) " &
                  " WHERE  ID = {Guid {" & ID_WP.ToString & "}}"

            ' The per-share Ertrag on the WP row is scaled like a price, by V1/V2.
            Anz = Class_DBCmd.db_ExecuteNonQuery(SQL, M_Prog.oDB.Conn, trans)


            ' Spliteintrag in die Tabelle "Splits" machen --------------------------------------------------

            Dim oS As New cSplits
            With oS
                .DatenLesenAusDB()

                ' .Date drops any time part, so the stored split date is midnight of Datum.
                .Datum = Datum.Date
                .IDWP = ID_WP
                .V1 = V1
                .V2 = V2

                ' Saving with trans means a rollback also removes this Splits record.
                .DatenSpeichernInDB(M_Prog.eAenderArt.Neu, trans)

            End With


            trans.Commit()

            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()

            MessageBox.Show("Split durchgeführt und gespeichert.", "Aktiensplit", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Split.vb > Starten")
            ' The rollback undoes every UPDATE and the Splits insert above.
            trans.Rollback()

            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()


            ' Leaving here skips the recomputation below, which would otherwise run on unchanged
            ' data.
            Exit Sub

        End Try


        ' Werte in der Detailanzeige "Gew/Verlust" aktualisieren ...  12.2.2010

        Dim oDBT As New Class_DBTabelleZumAnzeigen("Vertrag", M_Prog.oDB.Conn)
        SQL = " SELECT Vertrag.ID " &
              " FROM (Vertrag INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " &
              " WHERE VermVerb.ID__idWP={Guid {" & ID_WP.ToString & "}}"
        ' Loads the IDs of all contracts whose VermVerb refers to this security.
        oDBT.DT_aus_DB_fuellen(SQL)

        Dim oWP As New Class_Wertpapier
        Dim F As New Form_warten("Daten werden berechnet..", False)
        F.ProgressBar1.Step() = 1
        ' With a step of 1 and the maximum set to the row count, the bar fills exactly once over
        ' the loop.
        F.ProgressBar1.Maximum = oDBT.Get_DT.Rows.Count
        F.Show()
        F.Update()

        For Each Row As DataRow In oDBT.Get_DT.Rows
            ' Each contract is recomputed one at a time from the already committed, rescaled
            ' prices.
            oWP.Kurs_aktualisiert(Row.Item("ID"))
            F.ProgressBar1.PerformStep()
            F.Update()
        Next
        F.Ende()
        F.Dispose()

    End Sub

    
End Class
