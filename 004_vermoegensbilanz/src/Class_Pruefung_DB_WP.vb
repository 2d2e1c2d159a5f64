''' <summary>
''' Scans the database for securities-related records whose linked rows are missing or unexpected,
''' and collects a text report. DB_WPBereich_Pruefen asks the user to confirm, runs Start, then
''' logs, optionally shows and returns the report. Start makes four passes: contracts in three
''' lon_VArt ranges, Fondsspar contracts in a fourth range, VermVerb rows in those ranges without a
''' contract, and DetailWertpapier rows without a contract. For each row it writes a header into the
''' shared field sFehler, the Pruefe_ functions append lines to it, and Start copies the block into
''' sFehlerAlle. The field ot is refilled by each pass.
''' </summary>
Public Class Class_Pruefung_DB_WP

    ''' <summary>
    ''' Used by Pruefe_WP. Start declares its own local SQL, which hides this field inside Start.
    ''' </summary>
    Dim SQL As String = ""

    ''' <summary>
    ''' Per-row buffer shared by Start and all Pruefe_ functions: Start overwrites it with a header
    ''' for each row and the checks append their messages. Inside DB_WPBereich_Pruefen the ByRef
    ''' parameter of the same name hides this field, so the assignment there targets the caller's
    ''' variable.
    ''' </summary>
    Dim sFehler As String = ""

    ''' <summary>
    ''' Report across all rows and passes. Within this class it is only appended to, and it starts
    ''' empty when the instance is created.
    ''' </summary>
    Dim sFehlerAlle As String = ""

    ''' <summary>
    ''' Initialized at construction, so oDB.Conn has to be available when the class is instantiated.
    ''' Start refills it for each of its four queries.
    ''' </summary>
    Dim ot As New Class_DBTabelleZumAnzeigen("Vertrag", oDB.Conn)
    Dim jnFehleranzeige As Boolean
    Dim sGesamtFehler As String = ""

    Public Function DB_WPBereich_Pruefen(ByVal Fehleranzeige As Boolean, ByRef sFehler As String) As Boolean

        Me.jnFehleranzeige = Fehleranzeige

        ' Button2 makes No the default. Answering No leaves through Exit Function, which returns
        ' the Boolean default False without running any check or setting sFehler.
        If (MessageBox.Show("Dieser Vorgang kann abhängig von der Anzahl der Wertpapiere mehrere Minuten dauern." & vbCrLf & vbCrLf & _
                            "Soll die Prüfung jetzt gestartet werden?", "DB-Prüfung WP", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
            Exit Function
        End If

        Start()

        If sFehlerAlle = "" Then

            Return True

        Else

            Class_Fehler.SchreibeInFehlerdatei("Folgende Fehler wurden gefunden: " & vbCrLf & vbCrLf & sFehlerAlle)

            If (Me.jnFehleranzeige = True) Then
                MessageBox.Show(sFehlerAlle & vbCrLf & "(Dieser Text wird in der Error.log gespeichert)" & vbCrLf & _
                                "Bitte wenden Sie sich an den Support des Softwareherstellers.", "Folgende Fehler wurden gefunden:")
            End If
            sFehler = sFehlerAlle
            ' Nothing converted to Boolean is False, so callers see False whenever errors were
            ' found.
            Return Nothing

        End If

    End Function

    Private Sub Start()

        Dim jnFehler As Boolean = False
        Dim f As Form_warten
        Dim SQL As String
        Dim zaehler As Integer = 0
        f = New Form_warten("Prüfe Verträge ..", True)
        f.Show()
        ' The Finally block resets the cursor and closes the wait form even when a query or a
        ' conversion throws.
        Try
        Application.DoEvents()
        f.Cursor = Cursors.WaitCursor

        'WPs
        SQL = " SELECT ID, ID__VermVerb, ID__Vertragsdetails, ID__idKunde, " & _
            "txt_Vertragsbezeichnung, txt_Vertragsnummer, txt_vertragsart1, lon_VArt " & _
            " FROM  Vertrag " & _
            " WHERE (Vertrag.lon_VArt BETWEEN 105020100 AND 105020500) OR " & _
            " (Vertrag.lon_VArt BETWEEN 105030000 AND 105039900) OR " & _
            " (Vertrag.lon_VArt BETWEEN 105010101 AND 105010199) "
        ' Pass one covers contracts whose lon_VArt lies in one of three ranges; each failing check
        ' below sets jnFehler, and only then does the row's block reach sFehlerAlle.
        ot.DT_aus_DB_fuellen(SQL)
        For Each oDR As DataRow In ot.Get_DT.Rows
            jnFehler = False
            sFehler = vbCrLf & "VERTRAG: " & oDR("ID").ToString & " | " & oDR("txt_Vertragsbezeichnung") & _
                " | " & oDR("txt_Vertragsnummer") & _
                " | " & oDR("txt_vertragsart1") & _
                " | " & oDR("lon_VArt").ToString & vbCrLf
            If (Pruefe_WPDetail(oDR("ID__Vertragsdetails")) = False) Then
                jnFehler = True
            End If
            ' Pruefe_WP runs only after the VermVerb row was found, so a missing VermVerb produces
            ' one message, not two.
            If Pruefe_VermVerb(oDR("ID__VermVerb")) = False Then
                jnFehler = True
            Else
                If Pruefe_WP(oDR("ID__VermVerb")) = False Then
                    jnFehler = True
                End If
            End If
            ' With Fondssparen False, EinAus rows are required only when the contract's VermVerb
            ' has KaufVerkauf rows; with none, the check passes.
            If Pruefe_EinAus(oDR("ID"), oDR("ID__VermVerb"), False) = False Then
                jnFehler = True
            End If

            ' Contracts in this pass must have exactly 2 Termine rows; Fondsspar contracts in the
            ' next pass need exactly 1.
            If Pruefe_Termine(oDR("ID"), 2) = False Then
                jnFehler = True
            End If

            ' The return values of these checks are ignored. Their messages are appended to
            ' sFehler but reach the report only if one of the checks above set jnFehler.
            Pruefe_Dokumente(oDR("ID"))

            Pruefe_EinAusEinzeln(oDR("ID"))


            Pruefe_KaufVerkauf(oDR("ID__VermVerb"))

            If (jnFehler = True) Then
                sFehlerAlle &= sFehler
            End If
            zaehler += 1
            ' Application.DoEvents lets the wait form repaint its counter during the long loop.
            f.neuerText("Prüfe Verträge: " & zaehler.ToString)
            Application.DoEvents()
        Next

        'Fondssparen DetailWPs
        zaehler = 0
        SQL = " SELECT ID, ID__VermVerb, ID__Vertragsdetails, ID__idKunde, " & _
            "txt_Vertragsbezeichnung, txt_Vertragsnummer, txt_vertragsart1, lon_VArt " & _
            " FROM  Vertrag " & _
            " WHERE (Vertrag.lon_VArt BETWEEN 105040000 AND 105049999) "
        ot.DT_aus_DB_fuellen(SQL)
        For Each oDR As DataRow In ot.Get_DT.Rows
            jnFehler = False
            sFehler = vbCrLf & "FondssparVERTRAG: " & oDR("ID").ToString & " | " & oDR("txt_Vertragsbezeichnung") & _
                " | " & oDR("txt_Vertragsnummer") & _
                " | " & oDR("txt_vertragsart1") & _
                " | " & oDR("lon_VArt").ToString & vbCrLf
            If (Pruefe_WPDetail(oDR("ID__Vertragsdetails")) = False) Then
                jnFehler = True
            End If
            If Pruefe_VermVerb(oDR("ID__VermVerb")) = False Then
                jnFehler = True
            Else
                If Pruefe_WP(oDR("ID__VermVerb")) = False Then
                    jnFehler = True
                End If
            End If

            If Pruefe_Termine(oDR("ID"), 1) = False Then
                jnFehler = True
            End If

            ' Fondssparen True skips the KaufVerkauf test, so Guid.Empty is never used and EinAus
            ' rows are always required.
            If Pruefe_EinAus(oDR("ID"), Guid.Empty, True) = False Then
                jnFehler = True
            End If

            Pruefe_Dokumente(oDR("ID"))

            Pruefe_EinAusEinzeln(oDR("ID"))

            If (jnFehler = True) Then
                sFehlerAlle &= sFehler
            End If
            zaehler += 1
            f.neuerText("Prüfe Fondssparverträge: " & zaehler.ToString)
            Application.DoEvents()

        Next

        'VermVerb mit oder ohne Vertrag
        SQL = " SELECT VermVerb.ID, VermVerb.txt_Bezeichnung, VermVerb.lon_Art, Vertrag.ID AS IDVertrag, vermverb.txt_KontoNr, vermVerb.txt_kategorie " & _
             " FROM (Vertrag RIGHT OUTER JOIN " & _
             " VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
             " WHERE (VermVerb.lon_Art BETWEEN 105020100 AND 105020500) OR " & _
             " (VermVerb.lon_Art BETWEEN 105030000 AND 105039900) OR " & _
             " (VermVerb.lon_Art BETWEEN 105010101 AND 105010199) OR " & _
             " (Vertrag.lon_VArt BETWEEN 105040000 AND 105049999) "
        ' The right outer join keeps every VermVerb row even without a contract, leaving IDVertrag
        ' as DBNull. Rows selected only by the Vertrag.lon_VArt condition always have a contract
        ' and are skipped by the test below.
        ot.DT_aus_DB_fuellen(SQL)
        zaehler = 0
        For Each oDR As DataRow In ot.Get_DT.Rows
            ' OrElse keeps CType from running on DBNull. Unlike the contract passes, every row
            ' entering this branch is added to the report, together with the extra lines from the
            ' two checks, whose return values are ignored.
            If IsDBNull(oDR("IDVertrag")) OrElse CType(oDR("IDVertrag"), Guid) = Guid.Empty Then
                sFehler = vbCrLf & "VERMVERB: " & oDR("ID").ToString & " | " & oDR("txt_Bezeichnung").ToString & _
                    " | " & oDR("txt_KontoNr") & _
                    " | " & oDR("lon_Art").ToString & _
                    " | " & oDR("txt_Kategorie").ToString & vbCrLf & _
                    " hat keinen Vertrag: " & oDR("IDVertrag").ToString & vbCrLf
                Pruefe_KaufVerkauf(oDR("ID"))

                Pruefe_WP(oDR("ID"))
                sFehlerAlle &= sFehler
            End If
            zaehler += 1
            f.neuerText("Prüfe VermVerb: " & zaehler.ToString)
            Application.DoEvents()
        Next

        'evtl. Detail ohne VermVerb/Vertrag usw. ansehen
        SQL = " SELECT DetailWertpapier.dbl_Stueck, DetailWertpapier.wae_Stand, DetailWertpapier.ID__IDDepot, DetailWertpapier.dbl_aktKurs, DetailWertpapier.ID AS IDDetail, Vertrag.ID AS IDVertrag " & _
         " FROM (Vertrag RIGHT OUTER JOIN " & _
         "DetailWertpapier ON Vertrag.ID__Vertragsdetails = DetailWertpapier.ID)"
        ' Every DetailWertpapier row is read. The right outer join leaves IDVertrag as DBNull for
        ' rows that no contract points to through ID__Vertragsdetails, and each such row is
        ' reported.
        ot.DT_aus_DB_fuellen(SQL)
        zaehler = 0
        For Each oDR As DataRow In ot.Get_DT.Rows
            If IsDBNull(oDR("IDVertrag")) OrElse CType(oDR("IDVertrag"), Guid) = Guid.Empty Then
                sFehler = vbCrLf & "DETAILWERTPAPIER: " & oDR("IDDetail").ToString & _
                    " | Stück: " & oDR("dbl_Stueck").ToString & _
                    " | Stand: " & oDR("wae_Stand").ToString & _
                    " | Kurs: " & oDR("dbl_aktkurs").ToString & vbCrLf & _
                    " hat keinen Vertrag: " & oDR("IDVertrag").ToString & vbCrLf
                sFehlerAlle &= sFehler
            End If
            zaehler += 1
            f.neuerText("Prüfe DetailWertpapier: " & zaehler.ToString)
            Application.DoEvents()
        Next

        Finally
        f.Cursor = Cursors.Default
        f.Ende()
        End Try

    End Sub

    ''' <summary>
    ''' Pruefe_WPDetail and Pruefe_VermVerb both append a line and return False when the count for
    ''' the given ID is below 1.
    ''' </summary>
    Private Function Pruefe_WPDetail(ByVal IDDetail As Guid) As Boolean

        Pruefe_WPDetail = True
        Dim iCount As Integer
        iCount = Class_DBCmd.DB_Scalar("SELECT count(*) FROM DetailWertpapier WHERE ID={Guid {" & IDDetail.ToString & "}}", oDB.Conn)
        If (iCount < 1) Then
            sFehler &= "DetailWertpapier für IDDetail " & IDDetail.ToString & " nicht gefunden." & vbCrLf
            Pruefe_WPDetail = False
        End If

    End Function

    Private Function Pruefe_VermVerb(ByVal IDVV As Guid) As Boolean

        Pruefe_VermVerb = True
        Dim iCount As Integer
        iCount = Class_DBCmd.DB_Scalar("SELECT count(*) FROM VermVerb WHERE ID={Guid {" & IDVV.ToString & "}}", oDB.Conn)
        If (iCount < 1) Then
            sFehler &= "VermVerb für IDVV " & IDVV.ToString & " nicht gefunden." & vbCrLf
            Pruefe_VermVerb = False
        End If

    End Function

    Private Function Pruefe_EinAus(ByVal IDV As Guid, ByVal ID_VV As Guid, ByVal Fondssparen As Boolean) As Boolean

        If Fondssparen = False Then
            Dim Anzahl As Integer = Class_DBCmd.DB_Scalar("SELECT count(*) FROM KaufVerkauf WHERE ID__idVermVerb={Guid {" & ID_VV.ToString & "}}", oDB.Conn)
            If Anzahl = 0 Then
                'kein WP
                Return True
            End If
        End If

        Pruefe_EinAus = True
        Dim iCount As Integer
        iCount = Class_DBCmd.DB_Scalar("SELECT count(*) FROM EinAus WHERE ID__VERTRAG={Guid {" & IDV.ToString & "}}", oDB.Conn)
        If (iCount < 1) Then
            sFehler &= "EinAus für IDV " & IDV.ToString & " nicht gefunden." & vbCrLf
            Pruefe_EinAus = False
        End If

    End Function

    ''' <summary>
    ''' Requires an exact count. With Anzahl 2 and three Termine rows it appends "3 Termine für IDV
    ''' … gefunden (müssten 2 sein)." and returns False; zero rows fail as well.
    ''' </summary>
    Private Function Pruefe_Termine(ByVal IDV As Guid, ByVal Anzahl As Integer) As Boolean

        Pruefe_Termine = True
        Dim iAnz As Integer = Class_DBCmd.DB_Scalar("SELECT count(*) FROM Termine WHERE ID__idVertrag={Guid {" & IDV.ToString & "}}", oDB.Conn)
        If (iAnz <> Anzahl) Then
            sFehler = sFehler & iAnz.ToString & " Termine für IDV " & IDV.ToString & " gefunden (müssten " & Anzahl.ToString & " sein)." & vbCrLf
            Pruefe_Termine = False
        End If

    End Function

    ''' <summary>
    ''' Follows VermVerb.ID__idWP to a WP row. A scalar that is DBNull or Nothing counts as a
    ''' missing security. The query is built in the SQL field.
    ''' </summary>
    Private Function Pruefe_WP(ByVal IDVV As Guid) As Boolean

        Dim iWP As Object
        Pruefe_WP = True

        SQL = "SELECT WP.ID FROM WP, VermVerb WHERE WP.ID = VermVerb.ID__idWP AND VermVerb.ID={Guid {" & IDVV.ToString & "}}"
        iWP = Class_DBCmd.DB_Scalar(SQL, oDB.Conn)
        If ((Not IsDBNull(iWP)) AndAlso (Not IsNothing(iWP))) Then
            'OK
        Else
            sFehler &= "Wertpapier für IDVV " & IDVV.ToString & " nicht gefunden." & vbCrLf
            Pruefe_WP = False
        End If

    End Function

    ''' <summary>
    ''' Inverted check: any linked Dokumente row makes it return False and append the count, while
    ''' an empty result passes. Pruefe_EinAusEinzeln and Pruefe_KaufVerkauf follow the same pattern
    ''' for their tables.
    ''' </summary>
    Private Function Pruefe_Dokumente(ByVal IDV As Guid) As Boolean

        Dim iCount As Integer
        Pruefe_Dokumente = True
        iCount = Class_DBCmd.DB_Scalar("SELECT count(*) FROM Dokumente WHERE ID__Vertrag={Guid {" & IDV.ToString & "}}", oDB.Conn)
        If (iCount > 0) Then
            sFehler = sFehler & iCount.ToString & " Dokumente für IDV " & IDV.ToString & " gefunden." & vbCrLf
            Pruefe_Dokumente = False
        End If

    End Function

    Private Function Pruefe_EinAusEinzeln(ByVal IDV As Guid) As Boolean

        Dim iCount As Integer
        Pruefe_EinAusEinzeln = True
        iCount = Class_DBCmd.DB_Scalar("SELECT count(*) FROM EinAusEinzeln WHERE ID__idFremd={Guid {" & IDV.ToString & "}}", oDB.Conn)
        If (iCount > 0) Then
            sFehler = sFehler & iCount.ToString & " EinAusEinzeln für IDV " & IDV.ToString & " gefunden." & vbCrLf
            Pruefe_EinAusEinzeln = False
        End If

    End Function

    Private Function Pruefe_KaufVerkauf(ByVal IDVV As Guid) As Boolean

        Dim iCount As Integer
        Pruefe_KaufVerkauf = True
        iCount = Class_DBCmd.DB_Scalar("SELECT count(*) FROM KaufVerkauf WHERE ID__idVermVerb={Guid {" & IDVV.ToString & "}}", oDB.Conn)
        If (iCount > 0) Then
            sFehler = sFehler & iCount.ToString & " KaufVerkauf für IDVV " & IDVV.ToString & " gefunden." & vbCrLf
            Pruefe_KaufVerkauf = False
        End If

    End Function

End Class
