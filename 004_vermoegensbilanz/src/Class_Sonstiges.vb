' Loads, edits, saves and reports one contract with its asset/liability record, contract partner,
' two schedule objects and two lists of payment entries, one for outgoing and one for incoming.
' Projektdaten_Laden fills the public objects, callers then change them or flag entries with the
' EinAus methods, and Projektdaten_Speichern writes everything in a single transaction. Each
' entry's Aenderart_EA flag is the state that links these steps: Leer after loading, Neu when
' added, Loeschen when deleted. Flagged deletions stay in the lists until a commit succeeds.
Imports System.Data.OleDb
Public Class Class_Sonstiges
    Implements iVVDaten, iVVDatenAktualisieren, iVVReportDaten

    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oVermVerb As New cVermVerb
    Public oTermine1 As New cTermine
    Public oTermine2 As New cTermine
    ''' <summary>
    ''' Entries loaded with JN__EINAUS = False land here, those with True in ListEinAus_E; both hold
    ''' cEinAus objects.
    ''' </summary>
    Public ListEinAus_A As New ArrayList
    Public ListEinAus_E As New ArrayList

    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As Guid

    Public ReadOnly Property ID_Vertrag() As Guid
        Get
            Return Me._ID_Vertrag
        End Get
    End Property

    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        Me._AenderArt = AenderArt
        ' A new contract gets a fresh Guid and nothing is read from the database; otherwise the
        ' passed ID is kept and everything is loaded.
        If AenderArt = eAenderArt.Neu Then
            Me._ID_Vertrag = System.Guid.NewGuid
            Me.oVertrag.ID = Me._ID_Vertrag
        Else
            Me._ID_Vertrag = ID_Vertrag1
        End If

        If AenderArt <> eAenderArt.Neu Then
            Dim FelderZusatz As String = ""
            ' The contract is read first because the asset record and partner are then looked up
            ' through the IDs it holds.
            Me.oVertrag.DatenLesenAusDB(Me._ID_Vertrag, FelderZusatz)
            Me.oVermVerb.DatenLesenAusDB(Me.oVertrag.VermVerb)
            Me.oVP.DatenLesenAusDB(Me.oVertrag.Vertragspartner)

            ' Entries are appended to the lists, which are not cleared here.
            Call EinAus_laden(Me._ID_Vertrag, False)
            Call EinAus_laden(Me._ID_Vertrag, True)

            Me.oTermine1.DatenLesenAusDB(Me._ID_Vertrag, 1)
            Me.oTermine2.DatenLesenAusDB(Me._ID_Vertrag, 2)
        End If


    End Sub

    Private Sub EinAus_laden(ByVal ID_V As Guid, ByVal jnEinnahme As Boolean)
        ' Selects the payment entries of one contract, either outgoing or incoming as chosen by
        ' jnEinnahme.
        Dim sSQL As String = "SELECT * FROM EinAus WHERE ID__VERTRAG = {Guid {" & ID_V.ToString & "}} AND JN__EINAUS = " & jnEinnahme.ToString
        Dim Cmd As New OleDbCommand(sSQL, oDB.Conn)
        Dim result As OleDbDataReader = Nothing
        Dim List As New ArrayList
        oDB.Conn.Open()
        Try
            result = Cmd.ExecuteReader()
            ' Only IDs are collected while the reader is open; the connection is closed before any
            ' entry loads its own data.
            Do While result.Read()
                List.Add(result.Item("ID"))
            Loop
        Finally
            oDB.Conn.Close()
        End Try
        For Each id As Guid In List
            Dim oEinAus As New cEinAus
            oEinAus.DatenLesenAusDB_EinAus(id)
            ' Marked unchanged so that a later save sees no pending new or delete state on freshly
            ' loaded entries.
            oEinAus.Aenderart_EA = eAenderArt.Leer
            If Not jnEinnahme Then
                Me.ListEinAus_A.Add(oEinAus)
            Else
                Me.ListEinAus_E.Add(oEinAus)
            End If
        Next
        List = Nothing
        Cmd.Dispose()
    End Sub

    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern

        oDB.Conn.Open()
        ' All writes share this one transaction, so a failure in any object undoes the whole save.
        Dim Tr As OleDbTransaction = oDB.Conn.BeginTransaction()
        Try
            ' The investment-term class is recalculated before saving except when deleting.
            If AenderArt <> eAenderArt.Loeschen Then Anlagedauer_ermitteln()
            If AenderArt = eAenderArt.Neu Then
                ' The asset record is stored before the contract so the contract can take its ID
                ' together with the partner's ID.
                Me.oVermVerb.DatenSpeichernInDB(AenderArt, Tr)
                Me.oVertrag.Vertragspartner = Me.oVP.ID
                Me.oVertrag.VermVerb = Me.oVermVerb.ID
                Me.oVertrag.ID = Me._ID_Vertrag
                Me.oVertrag.DatenSpeichernInDB(AenderArt, Tr)

                Me.oTermine1.idVertrag = Me._ID_Vertrag
                Me.oTermine1.DatenSpeichernInDB(AenderArt, Tr)
                Me.oTermine2.idVertrag = Me._ID_Vertrag
                Me.oTermine2.DatenSpeichernInDB(AenderArt, Tr)


                For Each oEinAusA As cEinAus In Me.ListEinAus_A
                    oEinAusA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next
                For Each oEinAusE As cEinAus In Me.ListEinAus_E
                    oEinAusE.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next
            End If
            If AenderArt = eAenderArt.Aendern Then
                ' Unlike the new case, the asset record ID on the contract is not reassigned here;
                ' only the partner link is refreshed.
                Me.oVermVerb.DatenSpeichernInDB(AenderArt, Tr)
                Me.oVertrag.Vertragspartner = Me.oVP.ID
                Me.oVertrag.DatenSpeichernInDB(AenderArt, Tr)

                Me.oTermine1.idVertrag = Me._ID_Vertrag
                Me.oTermine2.idVertrag = Me._ID_Vertrag
                Me.oTermine1.DatenSpeichernInDB(AenderArt, Tr)
                Me.oTermine2.DatenSpeichernInDB(AenderArt, Tr)

                For Each oEinAusA As cEinAus In Me.ListEinAus_A
                    oEinAusA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next
                For Each oEinAusE As cEinAus In Me.ListEinAus_E
                    oEinAusE.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next
            End If
            If AenderArt = eAenderArt.Loeschen Then
                Me.oVermVerb.DatenSpeichernInDB(AenderArt, Tr)
                Me.oVertrag.DatenSpeichernInDB(AenderArt, Tr)

                Me.oTermine1.idVertrag = Me._ID_Vertrag
                Me.oTermine2.idVertrag = Me._ID_Vertrag
                Me.oTermine1.DatenSpeichernInDB(AenderArt, Tr)
                Me.oTermine2.DatenSpeichernInDB(AenderArt, Tr)

                For Each oEinAusA As cEinAus In Me.ListEinAus_A
                    oEinAusA.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next
                For Each oEinAusE As cEinAus In Me.ListEinAus_E
                    oEinAusE.DatenSpeichernInDB_EinAus_ListenEA(AenderArt, Tr)
                Next
            End If

            Tr.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            ' After commit, entries flagged Loeschen are dropped from the lists; counting down
            ' keeps indices of not yet visited items valid while removing.
            For i As Integer = Me.ListEinAus_E.Count - 1 To 0 Step -1
                If CType(Me.ListEinAus_E(i), cEinAus).Aenderart_EA = eAenderArt.Loeschen Then Me.ListEinAus_E.Remove(CType(Me.ListEinAus_E(i), cEinAus))
            Next
            For i As Integer = Me.ListEinAus_A.Count - 1 To 0 Step -1
                If CType(Me.ListEinAus_A(i), cEinAus).Aenderart_EA = eAenderArt.Loeschen Then Me.ListEinAus_A.Remove(CType(Me.ListEinAus_A(i), cEinAus))
            Next

        Catch ex As Exception
            ' On failure the error is reported and rolled back; the lists stay unchanged, so
            ' flagged entries keep their flags.
            Call Class_Fehler.Fehler(ex, "class_Sonstiges > Projektdaten_Speichern")
            Tr.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The entry is stored only on the next Projektdaten_Speichern; the Neu flag tells the entry
    ''' how to save itself.
    ''' </summary>
    Public Sub EinAusNeuanlage_A(ByVal oEA As cEinAus)
        Me.ListEinAus_A.Add(oEA)
        oEA.Aenderart_EA = eAenderArt.Neu
    End Sub
    Public Sub EinAusNeuanlage_E(ByVal oEA As cEinAus)
        Me.ListEinAus_E.Add(oEA)
        oEA.Aenderart_EA = eAenderArt.Neu
    End Sub

    ''' <summary>
    ''' Only flags every entry with a matching ID; it stays in the list and is excluded from the
    ''' sums until a successful save removes it.
    ''' </summary>
    Public Sub EinAusLoeschen_A(ByVal ID_EA1 As Guid)
        For Each oEA As Object In Me.ListEinAus_A
            If CType(oEA, cEinAus).ID_EA = ID_EA1 Then
                CType(oEA, cEinAus).Aenderart_EA = eAenderArt.Loeschen
            End If
        Next
    End Sub
    Public Sub EinAusLoeschen_E(ByVal ID_EA1 As Guid)
        For Each oEA As Object In Me.ListEinAus_E
            If CType(oEA, cEinAus).ID_EA = ID_EA1 Then
                CType(oEA, cEinAus).Aenderart_EA = eAenderArt.Loeschen
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets the monthly rate to the sum of current outgoing amounts and the interval to 1.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        Anlagedauer_ermitteln()
        Me.oVermVerb.Rate = Me.BeitraegeHeute()
        Me.oVermVerb.Intervall = 1
    End Sub

    Private Sub Anlagedauer_ermitteln()
        With Me.oVermVerb
            If IsDate(.Enddatum) Then
                ' Counts month boundaries from today to the end date, e.g. 20 months ahead gives
                ' 20 and class 3, 72 gives 4, 73 gives 5.
                Dim dauer As Long = DateDiff(DateInterval.Month, Today.Date, .Enddatum)
                If dauer >= 0 AndAlso dauer <= 3 Then
                    .Anlagedauer = 1
                ElseIf dauer >= 4 AndAlso dauer <= 12 Then
                    .Anlagedauer = 2
                ElseIf dauer >= 13 AndAlso dauer <= 36 Then
                    .Anlagedauer = 3
                ElseIf dauer >= 37 AndAlso dauer <= 72 Then
                    .Anlagedauer = 4
                ElseIf dauer > 72 Then
                    .Anlagedauer = 5
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sums Betraege_Mon_heute over outgoing entries not flagged Loeschen; with an empty list the
    ''' result is 0.
    ''' </summary>
    Public Function BeitraegeHeute()
        Dim Summe As Double = 0
        For Each oEA As cEinAus In Me.ListEinAus_A
            If oEA.Aenderart_EA = eAenderArt.Loeschen Then
            Else
                Summe += oEA.Betraege_Mon_heute
            End If
        Next
        Return Summe
    End Function

    ''' <summary>
    ''' Same sum as BeitraegeHeute but over the incoming entries.
    ''' </summary>
    Public Function ErtragHeute()
        Dim Summe As Double = 0
        For Each oEA As cEinAus In Me.ListEinAus_E
            If oEA.Aenderart_EA = eAenderArt.Loeschen Then
            Else
                Summe += oEA.Betraege_Mon_heute
            End If
        Next
        Return Summe
    End Function
    ''' <summary>
    ''' Adds one row to DT_Report per call, with a formatted text block describing the asset, its
    ''' dates, memo, contract number and partner.
    ''' </summary>
    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim DR As DataRow
        Dim ersteZeile As New System.Text.StringBuilder("", 200)

        ersteZeile.Append("<b>" & Me.oVermVerb.Bezeichnung & "</b>  (" & Me.oVermVerb.Kategorie & ")")
        ' Date.MinValue counts as an unset date; a break is added only when at least one date will
        ' follow.
        If Me.oVermVerb.Startdatum > Date.MinValue Or Me.oVermVerb.Enddatum > Date.MinValue Then ersteZeile.Append("<br>")
        If Me.oVermVerb.Startdatum > Date.MinValue Then ersteZeile.Append("ab " & Me.oVermVerb.Startdatum.ToShortDateString)
        If Me.oVermVerb.Enddatum > Date.MinValue Then ersteZeile.Append(" bis " & Me.oVermVerb.Enddatum.ToShortDateString)

        If Me.oVertrag.Memo <> "" Then ersteZeile.Append("<br>" & Me.oVertrag.Memo)

        ersteZeile.Append("<br>")
        If Me.oVertrag.Vertragsnummer <> "" Then ersteZeile.Append(Me.oVertrag.Vertragsnummer & "  ")
        ' The bank code is shown only when it is greater than zero.
        ersteZeile.Append(Me.oVP.Firma1 + IIf(Me.oVP.BLZ > 0, "  BLZ: " & Me.oVP.BLZ.ToString, ""))

        ' For assets used as loan security, the securities text from Class_Sicherheiten for this
        ' asset's ID is appended.
        If Me.oVermVerb.JN_Kreditsicherheit Then
            ersteZeile.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")
            Dim Sicherheiten As New Class_Sicherheiten
            ersteZeile.Append(Sicherheiten.Sicherheit(Me.oVermVerb.ID))
            Sicherheiten = Nothing
        End If

        DR = DT_Report.NewRow
        DR.Item("WertAktuell") = oVermVerb.WertAktuell
        DR.Item("Vertragseigner") = Me.oVertrag.Vertragseigner
        DR.Item("Art") = Me.oVertrag.VArt
        DR.Item("txtText") = ersteZeile.ToString
        DR.Item("jnVermFord") = Me.oVermVerb.VermFord
        DR.Item("txt_Kategorie") = Me.oVermVerb.Kategorie
        DR.Item("byt_bKategorie") = Me.oVermVerb.bKategorie
        DR.Item("sInhaber") = oPersonen.Get_Name(Me.oVertrag.Vertragseigner)
        ' The label follows the VermFord flag: True yields assets, False liabilities.
        DR.Item("sVermFord") = IIf(Me.oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

        DT_Report.Rows.Add(DR)
    End Sub

End Class
