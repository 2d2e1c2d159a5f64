' Holds one insurance contract as a group of related objects (contract, partner, detail,
' income/expense entries, four appointments, main insurance) that are loaded together and written
' back together. Projektdaten_Laden must run first: it fixes the contract ID and, for existing
' records, reads every part, with EinAus_laden filling ListEinAus. EinAusNeuanlage and
' EinAusLoeschen only mark entries in that list. Projektdaten_Speichern then writes all parts
' inside one OleDb transaction on the shared oDB.Conn, branching on the change kind, and rolls the
' transaction back when an exception is raised.
Imports System.Data.OleDb
Public Class Class_Versicherung

    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oDetail As New cDetailVersicherung
    Public oEinAus As New cEinAus
    ''' <summary>
    ''' In VB each of the four variables gets its own New instance; they are read as appointment
    ''' slots 1 to 4 of the contract.
    ''' </summary>
    Public oTermine1, oTermine2, oTermine3, oTermine4 As New cTermine

    Public oVersicherung As New cVersicherung

    ''' <summary>
    ''' Untyped list of cEinAus objects from both load passes plus ones added later; EinAusLoeschen
    ''' casts each element back to cEinAus.
    ''' </summary>
    Public ListEinAus As New ArrayList
    Private _AenderArt As eAenderArt
    ''' <summary>
    ''' Set only by Projektdaten_Laden and reused by the save and delete statements.
    ''' </summary>
    Private _ID_Vertrag As Guid

    ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property

    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag As System.Guid)
        _AenderArt = AenderArt
        ' For a new record nothing is read; the contract gets a fresh GUID and the main insurance
        ' its own separate one.
        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
            oVersicherung.ID = System.Guid.NewGuid
        Else
            _ID_Vertrag = ID_Vertrag
        End If

        If AenderArt <> eAenderArt.Neu Then
            ' The contract is read first because oVP and oDetail are loaded by the IDs stored on
            ' it.
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)
            ' Entries with flag False are appended before those with True; ListEinAus is not
            ' cleared here, so a second load appends again.
            Call EinAus_laden(_ID_Vertrag, False)
            Call EinAus_laden(_ID_Vertrag, True)
            oTermine1.DatenLesenAusDB(_ID_Vertrag, 1)
            oTermine2.DatenLesenAusDB(_ID_Vertrag, 2)
            oTermine3.DatenLesenAusDB(_ID_Vertrag, 3)
            oTermine4.DatenLesenAusDB(_ID_Vertrag, 4)
            oVersicherung.DatenLesenAusDB_Hauptversicherung(_ID_Vertrag)
        End If
    End Sub

    Private Sub EinAus_laden(ByVal ID_V As System.Guid, ByVal jnEinnahme As Boolean)
        Dim oCmd As OleDbCommand
        Dim oDataRead As OleDbDataReader
        Dim strSQL As String
        Dim ListID_EA As ArrayList
        Dim ID_EA As Guid
        Dim oEinAus As cEinAus
        ' The GUID goes into a {Guid {...}} literal and the Boolean as its text "True" or "False".
        strSQL = "SELECT * FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID_V.ToString & "}} AND JN__EINAUS = " & jnEinnahme.ToString
        oCmd = New OleDbCommand(strSQL, oDB.Conn)
        oDataRead = Nothing
        ListID_EA = New ArrayList
        ' The connection is open only while IDs are collected and is closed in Finally before the
        ' per-entry reads below run.
        oDB.Conn.Open()
        Try
            oDataRead = oCmd.ExecuteReader()
            Do While oDataRead.Read()
                ListID_EA.Add(oDataRead.Item("ID"))
            Loop
        Finally
            oDB.Conn.Close()
        End Try
        For Each ID_EA In ListID_EA
            oEinAus = New cEinAus()
            oEinAus.DatenLesenAusDB_EinAus(ID_EA)
            ' Loaded entries are marked Leer so they differ from entries marked Neu or Loeschen by
            ' the list helpers.
            oEinAus.Aenderart_EA = eAenderArt.Leer
            ListEinAus.Add(oEinAus)
        Next
        ListID_EA = Nothing
        oCmd.Dispose()
    End Sub

    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt)
        Dim oEA As cEinAus
        Dim oTran As OleDbTransaction
        oDB.Conn.Open()
        ' All writes share this transaction, so an exception in any step undoes the earlier steps.
        oTran = oDB.Conn.BeginTransaction
        Try
            If AenderArt = eAenderArt.Neu Then
                ' Details are saved before the contract so that their ID can be copied into
                ' oVertrag.Vertragsdetails; oVP itself is not saved by this method.
                oDetail.DatenSpeichernInDB(AenderArt, oTran)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.Vertragsdetails = oDetail.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, oTran)

                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, oTran)
                Next

                With oTermine1
                    ' Each appointment takes the contract ID before saving so that it links to the
                    ' new contract.
                    .idVertrag = _ID_Vertrag
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                With oTermine2
                    .idVertrag = _ID_Vertrag
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                With oTermine3
                    .idVertrag = _ID_Vertrag
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                With oTermine4
                    .idVertrag = _ID_Vertrag
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With

                oVersicherung.DatenSpeichernInDB(AenderArt, oTran)
            End If

            If AenderArt = eAenderArt.Aendern Then
                ' Unlike the new case, only the partner ID is copied onto the contract here;
                ' Vertragsdetails keeps its loaded value.
                oDetail.DatenSpeichernInDB(AenderArt, oTran)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, oTran)

                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, oTran)
                Next

                'Wenn die Versicherung gelöscht ist, sind die Termine erledigt
                If oVertrag.geloescht Then
                    With oTermine1
                        .erledigt = True
                    End With
                    With oTermine2
                        .erledigt = True
                    End With
                    With oTermine3
                        .erledigt = True
                    End With
                    With oTermine4
                        .erledigt = True
                    End With
                End If
                ' All four appointments are saved on every change, whether or not they were just
                ' marked done.
                With oTermine1
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                With oTermine2
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                With oTermine3
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                With oTermine4
                    .DatenSpeichernInDB(AenderArt, oTran)
                End With
                oVersicherung.DatenSpeichernInDB(AenderArt, oTran)
            End If


            If AenderArt = eAenderArt.Loeschen Then
                ' Details and contract are deleted first; entries and appointments follow in the
                ' same transaction.
                oDetail.DatenSpeichernInDB(AenderArt, oTran)
                oVertrag.DatenSpeichernInDB(AenderArt, oTran)

                'Einnahmen / Ausgaben auf gelöscht setzen (nicht in die DB speichern)
                For Each oEA In ListEinAus
                    oEA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, oTran)
                Next

                ' Termin 4 löschen oder internalisieren
                If Trim(oTermine4.Memo).Length = 0 Then
                    ' An appointment whose memo is empty after trimming (for example "   ") is
                    ' deleted.
                    oTermine4.DatenSpeichernInDB(AenderArt, oTran)
                Else
                    ' An appointment with memo text is kept: it is detached from the contract
                    ' through an empty GUID, marked intern and done, and saved as a change, so its
                    ' memo survives the deletion.
                    oTermine4.idVertrag = System.Guid.Empty
                    oTermine4.intern = True
                    oTermine4.erledigt = True
                    oTermine4.DatenSpeichernInDB(eAenderArt.Aendern, oTran)
                End If

                ' Termin 3 löschen oder internalisieren
                If Trim(oTermine3.Memo).Length = 0 Then
                    oTermine3.DatenSpeichernInDB(AenderArt, oTran)
                Else
                    oTermine3.idVertrag = System.Guid.Empty
                    oTermine3.intern = True
                    oTermine3.erledigt = True
                    oTermine3.DatenSpeichernInDB(eAenderArt.Aendern, oTran)
                End If

                ' Termin 2 löschen oder internalisieren
                If Trim(oTermine2.Memo).Length = 0 Then
                    oTermine2.DatenSpeichernInDB(AenderArt, oTran)
                Else
                    oTermine2.idVertrag = System.Guid.Empty
                    oTermine2.intern = True
                    oTermine2.erledigt = True
                    oTermine2.DatenSpeichernInDB(eAenderArt.Aendern, oTran)
                End If

                ' Termin 1 löschen oder internalisieren
                If Trim(oTermine1.Memo).Length = 0 Then
                    oTermine1.DatenSpeichernInDB(AenderArt, oTran)
                Else
                    oTermine1.idVertrag = System.Guid.Empty
                    oTermine1.intern = True
                    oTermine1.erledigt = True
                    oTermine1.DatenSpeichernInDB(eAenderArt.Aendern, oTran)
                End If

                'Auch die Versicherungen löschen!
                'Die VersRisiko mittels Select Versicherungen des Vertrages be-DELETE-n
                Class_DBCmd.db_ExecuteNonQuery("DELETE VersRisiko.* FROM VersRisiko, Versicherung WHERE Versicherung.ID = VersRisiko.ID__idVersicherung AND Versicherung.ID__idVertrag = {Guid {" & Me.ID_Vertrag.ToString & "}}", oDB.Conn, oTran)
                Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM VERSICHERUNG WHERE ID__idVertrag={Guid {" & Me.ID_Vertrag.ToString & "}}", oDB.Conn, oTran)
            End If

            ' The connection is closed only after a successful commit; the Catch branch closes it
            ' after rollback.
            oTran.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        Catch ex As Exception
            ' The error is reported before rollback and is not rethrown, so the caller gets no
            ' sign that the save failed.
            Call Fehler(ex, "cVersicherung > Projektdaten_Speichern")
            oTran.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The object is added as is and then marked Neu; the caller's reference and the list entry are
    ''' the same object.
    ''' </summary>
    Public Sub EinAusNeuanlage(ByVal oEA As cEinAus)
        ListEinAus.Add(oEA)
        oEA.Aenderart_EA = eAenderArt.Neu
    End Sub

    ''' <summary>
    ''' Every entry with a matching ID is marked Loeschen but stays in the list; if no ID matches,
    ''' nothing changes.
    ''' </summary>
    Public Sub EinAusLoeschen(ByVal ID_EA As Guid)
        Dim oEA As Object
        For Each oEA In ListEinAus
            ' The cast fails if a non-cEinAus object was ever added to the untyped list.
            If CType(oEA, cEinAus).ID_EA = ID_EA Then
                CType(oEA, cEinAus).Aenderart_EA = eAenderArt.Loeschen
            End If
        Next
    End Sub


End Class
