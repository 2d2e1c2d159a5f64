' Moves one securities position (its Vertrag, VermVerb and DetailWertpapier rows) from its current
' depot into a depot the user picks. Start first reads the position's keys, then asks for the
' target in Form_Depotwahl and reads that depot's bank and owner. It then counts whether the same
' security (WP.ID) already exists in the target. Without merging, it re-points the existing rows
' inside one transaction; with merging, it moves Cash, one-off payments, purchases/sales and the
' memo onto the target's contract, deletes the old rows and recalculates the target. The class
' fields carry keys between these steps, so the steps depend on running in this order within one
' Start call.
Imports System.Data.OleDb

Public Class Class_Depotuebertrag

    Dim Wertpapierbezeichnung As String
    Dim ID_Vertrag As Guid
    ''' <summary>
    ''' Keys of the position being moved, filled by the first query in Start and reused by every
    ''' later update and delete in both cases.
    ''' </summary>
    Dim idVermVerb_ALT, idDetailsWP_Alt, idDepotbank_ALT, idDepot_ALT, idWP As Guid
    Dim Vertragseigner As Byte
    ''' <summary>
    ''' Target depot chosen in the dialog and the bank read from that depot's own Vertrag row.
    ''' </summary>
    Dim IDZielDepot, idDepotbank_Neu As Guid
    Dim bytVertragseigner_Neu As Byte
    ''' <summary>
    ''' Only filled in the merge case: the contract and VermVerb row that already hold the same
    ''' security in the target depot.
    ''' </summary>
    Dim IDVertrag_Ziel, IDVermVerb_Ziel As Guid
    Dim ZielDepotBezeichnung As String
    Dim o As Object
    Dim SQL As String
    ''' <summary>
    ''' Chooses the path: False re-points the position (case 1), True merges it into the target's
    ''' existing position (case 2).
    ''' </summary>
    Dim zusammenlegen As Boolean
    ''' <summary>
    ''' Row count from each db_ExecuteNonQuery; in the checked steps a zero means the expected row
    ''' was not found, which triggers a rollback and exit.
    ''' </summary>
    Dim Anz As Integer
    Dim jnCashStandberechnenerforderlich As Boolean

    ''' <summary>
    ''' ID_Vertrag1 is the Vertrag row of the position; WPBezeichnung only appears in the final
    ''' messages. Start returns without any database change when the dialog is cancelled.
    ''' </summary>
    Public Sub Start(ByVal ID_Vertrag1 As Guid, ByVal WPBezeichnung As String)

        Dim Nachricht As String

        ID_Vertrag = ID_Vertrag1
        Wertpapierbezeichnung = WPBezeichnung

        ' The joins over VermVerb, Vertrag and WP collect every key needed later in one row; {Guid
        ' {...}} is the GUID literal form the SQL strings use throughout.
        SQL = " SELECT" & _
                                  " Vertrag.ID__VermVerb," & _
                                  " Vertrag.ID__Vertragsdetails," & _
                                  " Vertrag.ID__Depotbank," & _
                                  " Vertrag.byt_Vertragseigner," & _
                                  "         VermVerb.ID__idDepot," & _
                                  " WP.ID " & _
                                  " FROM" & _
                                  "   ((VermVerb INNER JOIN Vertrag ON" & _
                                  " VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN" & _
                                  " WP ON VermVerb.ID__idWP = WP.ID) " & _
                                  " WHERE  Vertrag.ID = {Guid {" & ID_Vertrag.ToString & "}}"

        '****Alles, was man zum "Übertragen" braucht:

        Dim cmd As New OleDbCommand(SQL, oDB.Conn)
        Dim cmdZiel As OleDbCommand

        '----------------------------------------------------------------------------
        ' Wertpapierdaten: VermVerb, DetailWP: ID, idDepot, Depotbank, Vertragseigner
        '----------------------------------------------------------------------------
        Dim re As OleDbDataReader
        Dim reZiel As OleDbDataReader

        ' Try/Finally without Catch closes the connection even when the read fails; the exception
        ' itself still leaves Start.
        Try
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()

            ' SingleRow asks for at most one row, and Read's result is not checked, so a contract
            ' ID matching no row makes the column reads below throw.
            re = cmd.ExecuteReader(CommandBehavior.SingleRow)
            Using re
                re.Read()
                ' Reader values come back as Object and are converted on assignment to the Guid
                ' and Byte fields; the lowercase "id__Depotbank" still resolves because the reader
                ' falls back to a case-insensitive column match.
                idDetailsWP_Alt = re("ID__Vertragsdetails")
                idVermVerb_ALT = re("ID__VermVerb")
                idDepotbank_ALT = re("id__Depotbank")
                Vertragseigner = re("byt_Vertragseigner")
                idDepot_ALT = re("ID__idDepot")
                idWP = re("ID")
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
        '--------------------------------
        'Ziel-Depot abholen:
        '--------------------------------
        Dim myFormDepotwahl As New Form_Depotwahl(idDepot_ALT)

        ' Hiding the change and new buttons leaves the dialog as a pure selection of an existing
        ' depot.
        myFormDepotwahl.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        myFormDepotwahl.but_Aendern.Visible = False
        myFormDepotwahl.but_Neu.Visible = False

        myFormDepotwahl.Text = "Ziel-Depot wählen:"

        myFormDepotwahl.ShowDialog()

        ' Only an OK result continues; any other result disposes the form and leaves before
        ' anything is written.
        If myFormDepotwahl.GET_Result = eAenderArt.OK Then
            IDZielDepot = myFormDepotwahl.GET_ID_DP
            ZielDepotBezeichnung = myFormDepotwahl.sDepot
            myFormDepotwahl.Dispose()
        Else
            myFormDepotwahl.Dispose()
            Exit Sub
        End If

        '--------------------------------
        ' Daten des Zieldepot abholen:
        '--------------------------------
        SQL = "" & _
                       " SELECT ID__Vertragspartner AS ID__Depotbank, byt_Vertragseigner " & _
                       " FROM   Vertrag " & _
                       " WHERE  Vertrag.ID = {Guid {" & IDZielDepot.ToString & "}}"
        ' The depot's bank is stored as ID__Vertragspartner and aliased to ID__Depotbank so it
        ' reads like the position's own bank column.
        cmdZiel = New OleDbCommand(SQL, oDB.Conn)
        Try
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()

            ' A depot keeps its bank as Vertragspartner; bank and owner are copied into the moved contract in case 1.
            reZiel = cmdZiel.ExecuteReader(CommandBehavior.SingleRow)
            Using reZiel
                reZiel.Read()
                idDepotbank_Neu = reZiel("ID__Depotbank")
                bytVertragseigner_Neu = reZiel("byt_Vertragseigner")
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

        '---------------------------------------------------------------------------------
        'Solldat:WP ins neue Depot übertragen?
        '---------------------------------------------------------------------------------
        SQL = " SELECT  Count(Vertrag.ID) FROM " & _
                      "   ((VermVerb INNER JOIN Vertrag ON" & _
                      " VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN" & _
                      "         WP ON VermVerb.ID__idWP = WP.ID)" & _
                      " WHERE " & _
                      "  (VermVerb.ID__idDepot={Guid {" & IDZielDepot.ToString & "}}) AND " & _
                      " (WP.ID ={Guid {" & idWP.ToString & "}} ) "

        ' The same join as the first query, restricted to the target depot and this security. For
        ' example, if the target already holds one contract for the same WP.ID, the count is 1 and
        ' the user is asked; with 0, the position is always just moved.
        Dim Vorhanden As Integer = DB_Scalar(SQL, oDB.Conn)
        If Vorhanden > 0 Then
            '*****Es existiert das gleiche Papier schon im Zieldepot

            If MessageBox.Show(" Dieses Wertpapier ist im Zieldepot bereits vorhanden." & vbCrLf & _
                                              " Sollen die Daten der Wertpapiere (insbesondere die Käufe und Verkäufe) zusammengeführt werden?" & vbCrLf & _
                                              " Hierbei bleiben die Einstellungen des Wertpapiers des Zieldepots wirksam. " & vbCrLf & _
                                              " Die Käufe und Verkäufe werden in eine Liste zusammengeführt." & vbCrLf & vbCrLf & _
                                              " Wenn Sie NEIN wählen, werden die Käufe und Verkäufe nicht zusammengefaßt, sondern in 2 getrennte Datensätze vorgehalten. " _
                                               , " Wertpapiere zusammenlegen?" _
                                               , MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                zusammenlegen = True
            Else
                zusammenlegen = False
            End If
        Else
            ' No matching security in the target means there is nothing to merge with.
            zusammenlegen = False

        End If


        '*******************************************************************************************************************************
        '**  Fall 1: Keine Summierung/Zusammenführung, nur das Wertpapier umhängen.
        '*******************************************************************************************************************************
        If zusammenlegen = False Then

            ' All four updates of case 1 share one transaction, so a failure in any of them leaves
            ' the position fully in the old depot.
            oDB.Conn.Open()
            Dim tr As OleDbTransaction = oDB.Conn.BeginTransaction

            '****Übernehmen der Daten in Tabelle Vertrag, DetailWP, Kauf und Verkaufstabelle (KVE=Kauf/Verkauf/Entnahme)

            Try

                '-----------------------------------------
                'I. VermVerb: idDepot übertragen:
                '------------------------------------------
                Anz = db_ExecuteNonQuery("UPDATE VermVerb" & _
                                         " SET ID__idDepot={Guid {" & IDZielDepot.ToString & "}}" & _
                                         " WHERE ID={Guid {" & idVermVerb_ALT.ToString & "}}", oDB.Conn, tr)

                ' Zero rows means the old VermVerb row was not found; the transaction is rolled
                ' back and the connection closed before the message, so nothing of the move
                ' persists.
                If Anz = 0 Then
                    tr.Rollback()
                    If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                    MessageBox.Show("Fehler beim Depotübertrag: Wertpaier in Tabelle WP nicht gefunden", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                '-----------------------------------------
                'II. DetailWP: idDepot übertragen:
                '-----------------------------------------

                Anz = db_ExecuteNonQuery("UPDATE DetailWertpapier" & _
                                          " SET ID__idDepot={Guid {" & IDZielDepot.ToString & "}}" & _
                                          " WHERE ID={Guid {" & idDetailsWP_Alt.ToString & "}}", oDB.Conn, tr)

                ' Same check for the DetailWertpapier row of the position.
                If Anz = 0 Then
                    tr.Rollback()
                    If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                    MessageBox.Show("Fehler beim Depotübertrag: Wertpaier in Tabelle WP nicht gefunden", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                '-----------------------------------------------------------------------
                'III.Vertrag: Depotbank, Vertragseigner übertragen:
                '-----------------------------------------------------------------------

                Anz = db_ExecuteNonQuery(" UPDATE Vertrag" & _
                                          " SET  ID__Depotbank={Guid {" & idDepotbank_Neu.ToString & "}}, " & _
                                          " byt_Vertragseigner=" & bytVertragseigner_Neu.ToString & _
                                          " WHERE ID={Guid {" & ID_Vertrag.ToString & "}}", oDB.Conn, tr)

                ' The contract takes over bank and owner of the target depot read earlier.
                If Anz = 0 Then
                    tr.Rollback()
                    If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                    MessageBox.Show("Fehler beim Depotübertrag: Wertpaier in Tabelle WP nicht gefunden", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                'IV. Cash: Konto umhängen:

                SQL = " UPDATE Cash, KaufVerkauf, VermVerb" & _
                       " SET Cash.ID__IDDepot={" & IDZielDepot.ToString & "}" & _
                       " WHERE " & _
                       " Cash.id__IDKaufVerkauf = KaufVerkauf.ID " & _
                       " AND   " & _
                       " KaufVerkauf.ID__idVermVerb={Guid {" & idVermVerb_ALT.ToString & "}}"

                ' Cash rows are found through KaufVerkauf rows of the old VermVerb. Anz is not
                ' checked here, so a position without cash bookings still moves.
                Anz = db_ExecuteNonQuery(SQL, oDB.Conn, tr)

                ' Commit happens only after all four steps; the success message below is reached
                ' only through this path.
                tr.Commit()

                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

            Catch ex As Exception
                ' Any exception is reported through Fehler, rolled back and closed, and Start ends
                ' without the success message.
                Fehler(ex, "Class_Depotuebertrag > Start1")
                tr.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                Exit Sub
            End Try

            Nachricht = "Das Wertpapier " & Wertpapierbezeichnung & vbCrLf & _
                                               "wurde in das Depot " & ZielDepotBezeichnung & vbCrLf & _
                                                "übertragen."
            MessageBox.Show(Nachricht, "Depotübertrag", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        '*************************************************************************************************************************************
        '** Fall 2: Das Wertpapier ist bereits im Zieldepot: Summerung der WP-Daten (Käufe + Verkäfe, insbes. bei Fremdwährungen)
        '*************************************************************************************************************************************

        If zusammenlegen Then

            ' This is a separate If, not an Else; zusammenlegen is not changed in case 1, so only
            ' one of the two blocks runs per call.
            oDB.Conn.Open()
            Dim tr As OleDbTransaction = oDB.Conn.BeginTransaction

            Try
                '---------------------------------------
                'I. Cash: Konto umhängen:
                '---------------------------------------
                SQL = " UPDATE Cash, KaufVerkauf, VermVerb" & _
                       " SET Cash.ID__IDDepot={" & IDZielDepot.ToString & "}" & _
                       " WHERE " & _
                       " Cash.id__IDKaufVerkauf = KaufVerkauf.ID " & _
                       " AND   " & _
                       " KaufVerkauf.ID__idVermVerb={Guid {" & idVermVerb_ALT.ToString & "}}"

                ' Cash is moved to the target depot first, with the same join as in case 1 and
                ' likewise without a row-count check.
                Anz = db_ExecuteNonQuery(SQL, oDB.Conn, tr)

                '---------------------------------------------------------------------
                'III. GUID des WP ZIEL in Variablen einlesen (zur Zusammenführung):
                '        Vertrag + VermVerb
                '-----------------------------------------------------------------
                ' 1. VERTRAG:

                SQL = " SELECT " & _
                                      " Vertrag.ID " & _
                                      " FROM " & _
                                      "   ((VermVerb INNER JOIN Vertrag ON" & _
                                      " VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN" & _
                                      "         WP ON VermVerb.ID__idWP = WP.ID)" & _
                                      " WHERE " & _
                                      "  (VermVerb.ID__idDepot={Guid {" & IDZielDepot.ToString & "}}) AND " & _
                                      " (WP.ID ={Guid {" & idWP.ToString & "}} ) "

                '********************************************************************
                '--- IDVertrag_Ziel ---
                '********************************************************************

                o = DB_Scalar(SQL, oDB.Conn, tr)
                ' Same join as the count query, now returning the target's contract ID; Nothing is
                ' treated as no matching contract and ends Start.
                If o Is Nothing Then
                    Fehler("Datensatz Ziel-Vertrag nicht gefunden")
                    Exit Sub
                End If
                ' IDVertrag_Ziel receives the one-off payments and the memo, and is loaded again
                ' for the recalculation after the commit.
                IDVertrag_Ziel = o

                '------------------------------------------------------------------------
                'II.Einmalzahlungen übertragen (Familie, Kindergeld, Steuer, etc):
                '------------------------------------------------------------------------
                SQL = " UPDATE EinAusEinzeln" & _
                       " SET ID__idFremd={" & IDVertrag_Ziel.ToString & "}" & _
                       " WHERE " & _
                       " ID__idFremd={Guid {" & ID_Vertrag.ToString & "}}"

                ' One-off payments linked through ID__idFremd to the old contract are re-linked to
                ' the target contract before the old contract is deleted.
                Anz = db_ExecuteNonQuery(SQL, oDB.Conn, tr)

                '--------------------------------
                ' 2. VERMVERB neuen Guid holen:
                '---------------------------------
                SQL = " SELECT " & _
                                      " VermVerb.ID " & _
                                      " FROM " & _
                                      "   ((VermVerb INNER JOIN Vertrag ON" & _
                                      " VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN" & _
                                      "         WP ON VermVerb.ID__idWP = WP.ID)" & _
                                      " WHERE " & _
                                      "  (VermVerb.ID__idDepot={Guid {" & IDZielDepot.ToString & "}}) AND " & _
                                      " (WP.ID ={Guid {" & idWP.ToString & "}} ) "

                '*********************************************************************
                '--- IDVermVerb_Ziel ---
                '**********************************************************************

                o = DB_Scalar(SQL, oDB.Conn, tr)
                ' Same join once more, this time returning the target's VermVerb.ID, which is the
                ' key purchases and sales hang on.
                If o Is Nothing Then
                    Fehler("Datensatz Ziel-VermVerb nicht gefunden")
                    Exit Sub
                End If
                IDVermVerb_Ziel = o

                '--------------------------------------------------
                'IV. KaufVerkauf.ID__IDVermVerb updaten:
                '--------------------------------------------------
                SQL = "UPDATE KaufVerkauf" & _
                       " SET ID__IDVermVerb={" & IDVermVerb_Ziel.ToString & "}"

                ' Every purchase/sale of the old VermVerb now points at the target's VermVerb. For
                ' example, 3 entries in the old position and 2 in the target give 5 entries under
                ' the target.
                SQL = SQL & _
                       " WHERE " & _
                       " ID__IDVermVerb= {Guid {" & idVermVerb_ALT.ToString & "}}"

                Anz = db_ExecuteNonQuery(SQL, oDB.Conn, tr)

                '------------------------------------------------------------------
                'V. NOTIZ von WP ALT ins Ziel-WP übernehmen:
                '------------------------------------------
                ' 1. Alte Notiz einlesen:
                '-----------------------------------------
                Dim Notiz As String
                ' The old memo is read inside the transaction, before its contract row is deleted
                ' below.
                o = DB_Scalar("Select mem_Memo FROM Vertrag WHERE ID={Guid {" & ID_Vertrag.ToString & "}}", oDB.Conn, tr)

                ' Nothing covers a missing row, and IsDBNull covers an empty memo field; either
                ' one skips the memo transfer.
                If o IsNot Nothing AndAlso Not IsDBNull(o) Then

                    Notiz = o
                    ' An empty memo adds no header text to the target.
                    If Notiz <> "" Then

                        '-----------------------------------------
                        ' 2. Notiz in WP neu einfügen:
                        '-----------------------------------------
                        Notiz = vbCrLf & vbCrLf & "Notiz von WP aus Depotübertrag:" & vbCrLf & Notiz
                        ' The old memo is appended after a header line. IIF turns a null target
                        ' memo into '' so the + concatenation still yields text. Quotes are
                        ' doubled to keep the SQL literal intact, e.g. Kauf 'A' becomes 'Kauf
                        ' ''A'''.
                        Anz = db_ExecuteNonQuery("Update Vertrag SET mem_Memo=IIF(mem_Memo Is Null, '', mem_Memo) + '" & _
                                                     Notiz.Replace("'", "''") & "' WHERE ID={Guid {" & IDVertrag_Ziel.ToString & "}}", oDB.Conn, tr)
                    End If
                End If

                '------------------------------------------------------------
                'VI.  ALTEN Vertrag löschen
                '     alte VermVerb löschen
                '     alte DetailWertpapier löschen
                '--------------------------------
                'Vertrag löschen
                '---------------------------------

                Anz = db_ExecuteNonQuery("DELETE FROM Vertrag" & _
                                          " WHERE ID={Guid {" & ID_Vertrag.ToString & "}}", oDB.Conn, tr)

                '*****Meldung:
                If Anz = 0 Then
                    ' The old rows are removed in the order Vertrag, VermVerb, DetailWertpapier;
                    ' each delete must hit a row, otherwise all merge steps are rolled back.
                    Fehler("Class_Depotuebertrag > Start > Löschen des WP im alten Depot fehlgeschlagen! Vertrag")
                    tr.Rollback()
                    If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                    Exit Sub
                End If
                '----------------------------------
                'VermVerb löschen
                '----------------------------------

                Anz = db_ExecuteNonQuery("DELETE FROM VermVerb" & _
                                          " WHERE ID={Guid {" & idVermVerb_ALT.ToString & "}}", oDB.Conn, tr)

                '*****Meldung:
                If Anz = 0 Then
                    ' A missing old VermVerb row undoes the whole merge, including the already
                    ' deleted contract.
                    Fehler("Class_Depotuebertrag > Start > Löschen des WP im alten Depot fehlgeschlagen! VermVerb")
                    tr.Rollback()
                    If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                    Exit Sub
                End If
                '----------------------------------
                'DetailWertpapier-löschen:
                '----------------------------------
                Anz = db_ExecuteNonQuery("DELETE FROM DetailWertpapier" & _
                                          " WHERE ID={Guid {" & idDetailsWP_Alt.ToString & "}}", oDB.Conn, tr)

                '*****Meldung:
                If Anz = 0 Then
                    ' Last check; only when all three deletes succeed is the transaction
                    ' committed.
                    Fehler("Class_Depotuebertrag > Start > Löschen des WP im alten Depot fehlgeschlagen! DetailWertpapier")
                    tr.Rollback()
                    If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                    Exit Sub
                End If

                ' Cash, payments, purchases/sales, memo and deletions become visible together.
                tr.Commit()

                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

            Catch ex As Exception
                ' On any exception the whole merge is rolled back, and the recalculation below is
                ' not run.
                Fehler(ex, "Class_Depotuebertrag > Start2")
                tr.Rollback()
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
                Exit Sub
            End Try

            '*******************************************
            '* WP-Vertrag berechnen: 
            '**********************************************

            '************************************************************************
            ' Hier muss das WP geladen und berechnet werden:
            '***********************************************************************
            Dim myWP As New Class_Wertpapier
            ' After the commit, the target contract is loaded in change mode and its calculations
            ' are run again on the merged purchase/sale list. This runs outside the transaction
            ' and outside any Catch of Start.
            myWP.Projektdaten_Laden(eAenderArt.Aendern, IDVertrag_Ziel, Guid.Empty)

            myWP.WP_Daten_Berechnen_KVE_FIFO()
            myWP.WP_HeaderDaten_berechnen(True)
            myWP.Zinsertraege_Speichern()

            Nachricht = ""
            Nachricht = "Das Wertpapier " & Wertpapierbezeichnung & vbCrLf & _
                                                           "wurde in das Depot " & ZielDepotBezeichnung & vbCrLf & _
                                                            "übertragen." & vbCrLf & vbCrLf & _
                                                            "Die Wertpapierdaten und -einstellungen (Stop-Kriterien, Verwendungszweck etc.)" & vbCrLf & _
                                                            "des bereits vorhandenen WP's im Zieldepot sind jetzt gültig."
            ' The message points out that the target position's settings are the ones that remain
            ' in effect.
            MessageBox.Show(Nachricht, "Depotübertrag", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

End Class
