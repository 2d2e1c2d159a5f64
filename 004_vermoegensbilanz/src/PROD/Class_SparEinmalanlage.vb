' Models a one-off savings investment with contract, asset entry, partner, detail and one interest
' record, plus a list of further EinAus records loaded by contract. Each list entry carries its
' own change mark (Aenderart_EA): entries loaded from the database get Aendern, EinAusNeuanlage
' sets Neu and EinAusLoeschen sets Loeschen. Projektdaten_Speichern writes everything in one
' transaction and only after commit drops the entries marked deleted from the list.
' Zahlungsplan_Fuellen fills oZP, which this class never creates and must be assigned before the
' call, with the investment, end and interest dates, either capitalised or paid out.
Namespace PROD

    Public Class Class_SparEinmalanlage


        'public Kollektionen der Instanzen() und Listen() können in der Class nicht definiert werden,
        'sondern nur in der Form, in der die Instanzen() bzw. Listen() benötigt werden
        Public oZP As Class_Zahlungsplan
        Public oVermVerb As New cVermVerb
        Public oVertrag As New cVertrag
        Public oVP As New cVertragspartner
        Public oEinAus As New cEinAus
        Public oDetail As New cDetailSparprodukt
        'für den Zinsplan
        Public ListEinAus As New ArrayList

        Private _AenderArt As eAenderArt

        'Das ist der Datensatzidentifikator für die einzelnen Instanzen in den Tabellen. 
        'Aufgrund der eineindeutigen IDs kann auch mit Fremdschlüsseln eine Beziehung zwischen den einzelnen
        'Tabellen hergestellt werden
        Private _ID_Vertrag As Guid

        ReadOnly Property ID_Vertrag() As Guid
            Get
                Return _ID_Vertrag
            End Get
        End Property

        ''' <summary>
        ''' Same read order as the savings account: the contract first, because its keys locate the
        ''' other parts. The extra records are loaded into ListEinAus instead of a second field.
        ''' </summary>
        Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid)

            _AenderArt = AenderArt

            If AenderArt = eAenderArt.Neu Then
                _ID_Vertrag = Guid.NewGuid()
                oVertrag.ID = _ID_Vertrag
            Else
                _ID_Vertrag = ID_Vertrag1
            End If

            If Not AenderArt = eAenderArt.Neu Then
                oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
                oVermVerb.ID = oVertrag.VermVerb
                oVermVerb.DatenLesenAusDB(oVermVerb.ID)
                oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
                oDetail.DatenLesenAusDB_Detail(oVertrag.Vertragsdetails)
                oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True)
                oEinAus.DatenLesenAusDB_EinAus()
                ' False selects the EinAus records that are not the interest record read just
                ' above.
                EinAus_laden(_ID_Vertrag, False)
            End If

        End Sub

        ''' <summary>
        ''' IDs are collected while the reader is open; the connection is then closed before each
        ''' record is read on its own. Entries are appended without clearing ListEinAus, so a second
        ''' call adds duplicates.
        ''' </summary>
        Private Sub EinAus_laden(ByVal ID_V As Guid, ByVal jnEinnahme As Boolean)

            Dim cmd As OleDb.OleDbCommand
            Dim rda As OleDb.OleDbDataReader

            Dim sql As String
            ' The Guid is embedded in a braced literal, and Boolean.ToString produces True or
            ' False for the JN__EINAUS filter.
            sql = "SELECT * FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID_V.ToString & "}}" & _
                   " AND JN__EINAUS = " & jnEinnahme.ToString


            cmd = New OleDb.OleDbCommand(sql, oDB.Conn)
            rda = Nothing

            Dim Liste As New ArrayList

            oDB.Conn.Open()

            rda = cmd.ExecuteReader
            Do While rda.Read
                Liste.Add(rda("ID"))
            Loop

            oDB.Conn.Close()

            Dim a_ID_EA As Guid

            Dim oEA As cEinAus
            For Each a_ID_EA In Liste
                oEA = New cEinAus
                oEA.DatenLesenAusDB_EinAus(a_ID_EA)
                ' Marked as changed so that a later save updates these rows instead of inserting
                ' them.
                oEA.Aenderart_EA = eAenderArt.Aendern
                ListEinAus.Add(oEA)
            Next
            Liste = Nothing
            cmd.Dispose()

        End Sub

        ''' <summary>
        ''' Same one-transaction pattern as the savings account. In change mode each list entry is
        ''' saved with its own change mark; otherwise with the contract-level AenderArt passed in.
        ''' </summary>
        Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt)

            oDB.Conn.Open()
            Dim lObjTrans As OleDb.OleDbTransaction = oDB.Conn.BeginTransaction()

            Try

                '1. VermVerb speichern
                If AenderArt = eAenderArt.Neu Then

                    oVermVerb.DatenSpeichernInDB(AenderArt, lObjTrans)
                    oDetail.DatenSpeichernInDB(AenderArt, lObjTrans)

                    oVertrag.Vertragspartner = oVP.ID
                    oVertrag.VermVerb = oVermVerb.ID
                    oVertrag.Vertragsdetails = oDetail.ID_D
                    oVertrag.ID = _ID_Vertrag
                    oVertrag.DatenSpeichernInDB(AenderArt, lObjTrans)

                    oEinAus.ID_Vertrag = _ID_Vertrag
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                    Dim x As cEinAus
                    ' In new mode every list entry is written with Neu, whatever its own mark
                    ' says.
                    For Each x In ListEinAus
                        x.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                    Next

                End If


                If AenderArt = eAenderArt.Aendern Then

                    oDetail.DatenSpeichernInDB(AenderArt, lObjTrans)
                    oVermVerb.DatenSpeichernInDB(AenderArt, lObjTrans)

                    oVertrag.Vertragspartner = oVP.ID
                    oVertrag.DatenSpeichernInDB(AenderArt, lObjTrans)

                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                    Dim x As cEinAus
                    For Each x In ListEinAus
                        x.DatenSpeichernInDB_EinAus(x.Aenderart_EA, lObjTrans)
                    Next

                End If


                If AenderArt = eAenderArt.Loeschen Then

                    oDetail.DatenSpeichernInDB(AenderArt, lObjTrans)
                    oVermVerb.DatenSpeichernInDB(AenderArt, lObjTrans)

                    oVertrag.DatenSpeichernInDB(AenderArt, lObjTrans)
                    oEinAus.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                    Dim x As cEinAus
                    For Each x In ListEinAus
                        x.DatenSpeichernInDB_EinAus(AenderArt, lObjTrans)
                    Next

                End If

                lObjTrans.Commit()
                If Not oDB.Conn.State = ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If

                Dim i As Integer
                ' The list is walked backwards so that removing an entry does not shift the
                ' indices still to be visited. The cleanup happens only after commit, so a failed
                ' save keeps deleted entries in the list.
                For i = ListEinAus.Count - 1 To 0 Step -1
                    If CType(ListEinAus.Item(i), cEinAus).Aenderart_EA = eAenderArt.Loeschen Then
                        ListEinAus.Remove(CType(ListEinAus.Item(i), cEinAus))
                    End If
                Next

            Catch ex As System.Exception

                Class_Fehler.Fehler(ex, "cSpE > SpE_Projektdaten_Speichern")
                lObjTrans.Rollback()
                If Not oDB.Conn.State = ConnectionState.Closed Then
                    oDB.Conn.Close()
                End If

            End Try

        End Sub


        ''' <summary>
        ''' The entry is only marked for insertion; it reaches the database on the next
        ''' Projektdaten_Speichern.
        ''' </summary>
        Public Sub EinAusNeuanlage(ByVal oEA As cEinAus)

            ListEinAus.Add(oEA)
            oEA.Aenderart_EA = eAenderArt.Neu

        End Sub

        ''' <summary>
        ''' Matching entries are only marked; they stay in the list until a successful save removes
        ''' them. Every entry with that ID is marked.
        ''' </summary>
        Public Sub EinAusLoeschen(ByVal ID_EA1 As Guid)

            Dim obj As Object

            For Each obj In ListEinAus
                If CType(obj, cEinAus).ID_EA = ID_EA1 Then
                    CType(obj, cEinAus).Aenderart_EA = eAenderArt.Loeschen
                End If
            Next

        End Sub

        '22.08.05
        Public Sub Zahlungsplan_Fuellen(ByVal Intervall1 As Byte, ByVal Anlagebetrag1 As Double, _
                                       ByVal Startdatum1 As Date, ByVal Enddatum1 As Date, _
                                       ByVal Zinssatz1 As Double, ByVal Zinstermin1 As Date, _
                                       ByVal Zinskapitalisierung1 As Boolean)

            'Berechnung eines Zahlungsplans 

            Dim Datum As DateTime
            Dim Datum1 As DateTime
            Dim i As Integer

            Dim Intervall As Byte = Intervall1
            Dim Anlagebetrag As Double = Anlagebetrag1
            Dim Startdatum As DateTime = Startdatum1
            Dim Enddatum As DateTime = Enddatum1
            Dim Zinssatz As Double = Zinssatz1
            Dim Zinstermin As DateTime = Zinstermin1
            Dim Zinskapitalisierung As Boolean = Zinskapitalisierung1


            ' Without an end date the plan runs to the start's day and month ten years after the
            ' current year.
            If Enddatum = #12:00:00 AM# Then
                Enddatum = DateSerial(Today.Year + 10, Startdatum.Month, Startdatum.Day)
            End If

            oZP.Do_1NeueBerechnung()
            oZP.Do_Anlage(Startdatum, Zinssatz, Anlagebetrag)

            ' The flag decides whether interest is added to the capital or paid out, both at the
            ' end and on each interest date below.
            If Zinskapitalisierung Then
                oZP.Do_EndeMitZinskapitalisierung(Enddatum)
            Else : oZP.Do_EndeOhneZinskapitalisierung(Enddatum)
            End If


            'ZinsenEinzahlen
            i = 0
            ' Datum1 is the interest day a year before the start year, and the loop adds Intervall
            ' before its first use. Example: interest day 30 of month 6 with Intervall 6 gives
            ' candidates in month 12 of that earlier year, then month 6 of the start year, and so
            ' on. Intervall must be above zero for the loop to advance.
            Datum1 = DateSerial(Startdatum.Year - 1, Zinstermin.Month, Zinstermin.Day)
            Do
                i = i + Intervall
                Datum = Datum1.AddMonths(i)
                ' Only dates strictly between start and end are booked; the loop ends after the
                ' first candidate past the end date.
                If Datum > Startdatum And Datum < Enddatum Then
                    If Zinskapitalisierung Then
                        oZP.Do_Zinskapitalisierung(Datum)
                    Else : oZP.Do_Zinsauszahlung(Datum)
                    End If
                End If
            Loop While Datum <= Enddatum
            oZP.Zahlungsplan_berechnen()

        End Sub



    End Class
End Namespace
