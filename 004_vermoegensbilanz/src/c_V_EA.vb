' Holds one contract together with its partner, its income/expense record and four schedule
' entries, and loads or saves them as one unit. Projektdaten_Laden must run first, because it
' fixes the contract ID in _ID_Vertrag, creating a new one for a new contract. That ID is later
' written into the dependent objects. Projektdaten_Speichern writes all objects inside one OleDb
' transaction on the shared oDB connection, so an exception in any write rolls back the whole
' save.
Imports Vermoegensbilanz.M_Prog.eAenderArt
Imports Vermoegensbilanz.M_EinAus
Imports System.Data.OleDb
Imports Vermoegensbilanz.M_Prog


Public Class c_V_EA

    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus

    ''' <summary>
    ''' The four entries are read by the action numbers Rate1, Rate2, weitere1 and weitere2, and
    ''' they are saved together with the contract.
    ''' </summary>
    Public oTermine1 As New cTermine
    Public oTermine2 As New cTermine
    Public oTermine3 As New cTermine
    Public oTermine4 As New cTermine

    Private _AenderArt As M_Prog.eAenderArt
    Private _ID_Vertrag As System.Guid

    Public ReadOnly Property ID_Vertrag() As System.Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property


    ''' <summary>
    ''' For a new contract nothing is read and only the generated ID is set on oVertrag; for the
    ''' other modes the given ID is kept and all objects are filled from the database.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag As System.Guid)
        _AenderArt = AenderArt

        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag
        End If

        If AenderArt <> eAenderArt.Neu Then
            ' The contract is read first because its Vertragspartner value is the key used to read
            ' the partner.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            ' The income/expense record is found through the contract ID, and only then is its
            ' data read.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag)
            oEinAus.DatenLesenAusDB_EinAus()

            oTermine1.DatenLesenAusDB(_ID_Vertrag, eAktionNr.Rate1)
            oTermine2.DatenLesenAusDB(_ID_Vertrag, eAktionNr.Rate2)
            oTermine3.DatenLesenAusDB(_ID_Vertrag, eAktionNr.weitere1)
            oTermine4.DatenLesenAusDB(_ID_Vertrag, eAktionNr.weitere2)
        End If
    End Sub

    Friend Sub Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt)

        ' The connection is opened here and is closed again after either the commit or the
        ' rollback.
        oDB.Conn.Open()

        Dim oTransaction As OleDbTransaction
        oTransaction = oDB.Conn.BeginTransaction

        Try
            If AenderArt = eAenderArt.Neu Then
                ' The contract stores the partner's ID, and each dependent object receives the
                ' contract ID before it is written, so all new rows refer to the same contract.
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, oTransaction)

                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, oTransaction)

                oTermine1.idVertrag = _ID_Vertrag
                oTermine1.DatenSpeichernInDB(AenderArt, oTransaction)

                oTermine2.idVertrag = _ID_Vertrag
                oTermine2.DatenSpeichernInDB(AenderArt, oTransaction)

                oTermine3.idVertrag = _ID_Vertrag
                oTermine3.DatenSpeichernInDB(AenderArt, oTransaction)

                oTermine4.idVertrag = _ID_Vertrag
                oTermine4.DatenSpeichernInDB(AenderArt, oTransaction)
            End If


            If AenderArt = eAenderArt.Aendern Then
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, oTransaction)

                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, oTransaction)

                ' When the contract is flagged as deleted, its schedule entries are marked done
                ' before they are saved.
                If oVertrag.geloescht = True Then
                    oTermine1.erledigt = True
                    oTermine2.erledigt = True
                    oTermine3.erledigt = True
                    oTermine4.erledigt = True
                End If
                oTermine1.DatenSpeichernInDB(AenderArt, oTransaction)
                oTermine2.DatenSpeichernInDB(AenderArt, oTransaction)
                oTermine3.DatenSpeichernInDB(AenderArt, oTransaction)
                oTermine4.DatenSpeichernInDB(AenderArt, oTransaction)
            End If

            If AenderArt = eAenderArt.Loeschen Then
                oVertrag.DatenSpeichernInDB(AenderArt, oTransaction)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, oTransaction)


                ' A schedule entry without memo text is deleted together with the contract. An
                ' entry with text is kept: it is detached from the contract by an empty ID, marked
                ' internal and done, and saved as a change instead.
                If Trim(oTermine4.Memo).Length = 0 Then
                    oTermine4.DatenSpeichernInDB(AenderArt, oTransaction)
                Else
                    oTermine4.idVertrag = System.Guid.Empty
                    oTermine4.intern = True
                    oTermine4.erledigt = True
                    oTermine4.DatenSpeichernInDB(eAenderArt.Aendern, oTransaction)
                End If

                If Trim(oTermine3.Memo).Length = 0 Then
                    oTermine3.DatenSpeichernInDB(AenderArt, oTransaction)
                Else
                    oTermine3.idVertrag = System.Guid.Empty
                    oTermine3.intern = True
                    oTermine3.erledigt = True
                    oTermine3.DatenSpeichernInDB(eAenderArt.Aendern, oTransaction)
                End If

                If Trim(oTermine2.Memo).Length = 0 Then
                    oTermine2.DatenSpeichernInDB(AenderArt, oTransaction)
                Else
                    oTermine2.idVertrag = System.Guid.Empty
                    oTermine2.intern = True
                    oTermine2.erledigt = True
                    oTermine2.DatenSpeichernInDB(eAenderArt.Aendern, oTransaction)
                End If

                If Trim(oTermine1.Memo).Length = 0 Then
                    oTermine1.DatenSpeichernInDB(AenderArt, oTransaction)
                Else
                    oTermine1.idVertrag = System.Guid.Empty
                    oTermine1.intern = True
                    oTermine1.erledigt = True
                    oTermine1.DatenSpeichernInDB(eAenderArt.Aendern, oTransaction)
                End If
            End If

            oTransaction.Commit()

            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

        Catch ex As Exception
            ' The error is reported before the rollback, which undoes every write made in this
            ' transaction.
            Class_Fehler.Fehler(ex, "c_V_EA > Projektdaten_Speichern")

            oTransaction.Rollback()

            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try

    End Sub


End Class
