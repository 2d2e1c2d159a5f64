' Loads and saves one stock contract as four linked records: the contract, its asset manager, its
' security detail and its income/expense terms. Projektdaten_Laden fixes the contract ID and, for
' existing contracts, reads the contract first, because its VermVerb and Vertragsdetails values
' are the keys for the next two reads. Projektdaten_Speichern writes all four records in one OleDb
' transaction on the shared oDB connection. They are committed together, or rolled back and the
' error rethrown.
Imports System.Data.OleDb


Public Class Class_Aktien

#Region " Deklarationen "
    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oDetail As New cDetailWertpapier
    Public oEinAus As New cEinAus

    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As Guid

    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

#End Region

#Region "Projektdaten laden"
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag As Guid)
        _AenderArt = AenderArt

        If AenderArt = eAenderArt.Neu Then
            ' For a new contract, the ID argument is ignored and a fresh GUID is kept here for the
            ' later save.
            _ID_Vertrag = Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag
        End If

        If AenderArt <> eAenderArt.Neu Then
            ' This read must run before the others, since it fills in the IDs they need.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")

            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)

            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)

            '4) -Einnahmen Ausgaben Bedingungen
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, 1, 1)
            oEinAus.DatenLesenAusDB_EinAus()
        End If
    End Sub
#End Region

#Region "Projektdaten speichern"
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt)

        Dim ex As Exception
        oDB.Conn.Open()
        Dim Dbtran As OleDbTransaction
        ' Every save below receives this transaction, so a failure in any record undoes the whole
        ' set.
        Dbtran = oDB.Conn.BeginTransaction

        Try
            '1) Vertragsdaten

            If AenderArt = eAenderArt.Neu Then
                '2) Vermögensverwalter anlegen (zuerst weil ID wird im Vertrag gebraucht)
                oVermVerb.DatenSpeichernInDB(AenderArt, Dbtran)

                '3) Vertragsdetails
                oDetail.DatenSpeichernInDB(AenderArt, Dbtran)

                ' Copies the IDs set by the two saves above, so the new contract row points to
                ' them.
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag

                oVertrag.DatenSpeichernInDB(AenderArt, Dbtran)
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Dbtran)

            End If

            ' Changing and deleting use the same order; a value other than Neu, Aendern or
            ' Loeschen writes nothing but still commits.
            If AenderArt = eAenderArt.Aendern Then
                oDetail.DatenSpeichernInDB(AenderArt, Dbtran)
                oVermVerb.DatenSpeichernInDB(AenderArt, Dbtran)
                oVertrag.DatenSpeichernInDB(AenderArt, Dbtran)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Dbtran)
            End If

            If AenderArt = eAenderArt.Loeschen Then
                oDetail.DatenSpeichernInDB(AenderArt, Dbtran)
                oVermVerb.DatenSpeichernInDB(AenderArt, Dbtran)
                oVertrag.DatenSpeichernInDB(AenderArt, Dbtran)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Dbtran)
            End If

            Dbtran.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

        Catch ex
            Class_Fehler.Fehler(ex, "class Aktien > Projektdaten_Speichern")
            ' The error is reported and passed on, so the caller learns that nothing was
            ' saved.
            Dbtran.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            Throw
        End Try

    End Sub
#End Region

End Class
