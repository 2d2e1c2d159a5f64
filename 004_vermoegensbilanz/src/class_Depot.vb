' Manages one securities depot: it loads the depot contract with its linked asset record, contract
' partner and settlement-account record, and saves them back in a single OleDb transaction. When
' the depot owner or settlement account changes, the save also pushes the change onto the
' securities held in the depot and their income entries. A second group of methods fills
' oWPTabelle with the depot's security positions and derives display columns from the global
' M_Prog.WP_* settings. Those columns then feed a DevExpress print preview and an Excel export.
' WPTabelle_fuellen must run before SpaltenTMP_je_nach_Einstellung_setzen and both report methods,
' because all of them read oWPTabelle.
Option Explicit On
Imports DevExpress.XtraReports.UI

Public Class class_Depot
    Implements iVVDaten
    ''' <summary>
    ''' The four data objects are filled by Projektdaten_Laden and written by
    ''' Projektdaten_Speichern. oVertrag is the depot contract itself, and its ID is the value that
    ''' the queries below compare with VermVerb.ID__idDepot to find the securities held in this
    ''' depot.
    ''' </summary>
    Public oVermVerb As New cVermVerb
    Public oVertrag As New cVertrag
    Public oVP As New cVertragspartner
    Public oEinAus As New cEinAus
    '
    Private _AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' Key of the depot contract. Projektdaten_Laden sets it, and CashKontoStand_ermitteln reads it
    ''' through id_Vertrag.
    ''' </summary>
    Private _ID_Vertrag As System.Guid
    Public Property id_Vertrag() As System.Guid
        Get
            Return _ID_Vertrag
        End Get
        Set(ByVal Value As System.Guid)
            _ID_Vertrag = Value
        End Set
    End Property
    ''' <summary>
    ''' For a new depot, only a fresh Guid is created and given to oVertrag, and nothing is read.
    ''' For an existing depot, the contract is read first because it supplies the keys for the asset
    ''' record and the partner, and the settlement-account record is then found by the contract ID.
    ''' Finally the owner and account number are saved as snapshots, so that Projektdaten_Speichern
    ''' can detect changes.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, _
            ByVal ID_Vertrag1 As System.Guid, _
            ByVal ID_VermVerb1 As System.Guid) Implements iVVDaten.Projektdaten_Laden
        'Der iVVDaten-Kopf, d.h. die Basisdaten des Vermögensverwalters 
        '
        _AenderArt = AenderArt
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' The Guid is created here rather than at save time, so _ID_Vertrag and oVertrag.ID
            ' already match when Projektdaten_Speichern reassigns oVertrag.ID from _ID_Vertrag.
            _ID_Vertrag = System.Guid.NewGuid
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If
        If AenderArt <> M_Prog.eAenderArt.Neu Then
            oVertrag.DatenLesenAusDB(_ID_Vertrag, "")
            ' The asset record's ID comes from the contract just read, so this line must follow
            ' DatenLesenAusDB on oVertrag.
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
            oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
            ' Finds the EinAus key for this contract before DatenLesenAusDB_EinAus can load the
            ' record. The two calls depend on each other in this order.
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False)
            oEinAus.DatenLesenAusDB_EinAus()
            ' These snapshots are set only here and only for existing depots. In Aendern mode,
            ' Projektdaten_Speichern compares them with the current values to decide whether the
            ' cascading updates run.
            Byt_VertragseignerALT = oVertrag.Vertragseigner
            sKorrKontoALT = oEinAus.KontoNr.ToString
        End If
    End Sub
    ''' <summary>
    ''' Old owner and old settlement account number, captured at load time. They are compared as a
    ''' Byte and as a string.
    ''' </summary>
    Dim Byt_VertragseignerALT As Byte
    Dim sKorrKontoALT As String
    ''' <summary>
    ''' Opens the shared connection and runs every write through one transaction, so the cascade
    ''' updates and the record saves are committed or rolled back together. The order is: cascades
    ''' (Aendern only), then the per-mode saves, then Commit. Any exception inside the Try is
    ''' logged, the transaction is rolled back, and the connection is closed. The Open call sits
    ''' before the Try, so a failure to open propagates to the caller.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As M_Prog.eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim sSql As String = ""
        Dim lAnzahl As Int32 = 0
        '
        M_Prog.oDB.Conn.Open()
        ' Every command below receives transx. A command on this connection without it would not
        ' be part of the rollback.
        Dim transx As OleDb.OleDbTransaction
        transx = M_Prog.oDB.Conn.BeginTransaction
        Try
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            '            
            If Byt_VertragseignerALT <> oVertrag.Vertragseigner Then
                ' The multi-table UPDATE sets the new owner both on each contract and on its asset
                ' record, for every asset whose ID__idDepot is this depot. The {Guid {...}} form
                ' is the GUID literal syntax used in all the SQL of this class.
                sSql = " UPDATE Vertrag, VermVerb " + _
                 " SET Vertrag.byt_Vertragseigner=" + oVertrag.Vertragseigner.ToString + ", " + _
                     "VermVerb.byt_Eigentuemer=" + oVertrag.Vertragseigner.ToString + _
                 "  WHERE VermVerb.ID = Vertrag.ID__VermVerb  AND VermVerb.ID__idDepot =  " + _
                 "{Guid {" + oVertrag.ID.ToString + "}}"
                ' lAnzahl only counts affected rows and is later reset. It does not control
                ' whether the message is shown.
                lAnzahl += Class_DBCmd.db_ExecuteNonQuery(sSql, M_Prog.oDB.Conn, transx)
            End If
            '
            If sKorrKontoALT <> oEinAus.KontoNr.ToString Then
                ' Assigns the new settlement account to every EinAus row whose contract belongs to
                ' an asset held in this depot. The join is Vertrag to EinAus through ID__Vertrag,
                ' and VermVerb to Vertrag through id__VermVerb.
                sSql = "UPDATE Vertrag, VermVerb, EinAus" + _
                " SET EinAus.ID__KontoNr= {Guid {" + oEinAus.KontoNr.ToString + "}}"
                sSql += " WHERE (Vertrag.ID = EinAus.ID__Vertrag)"
                sSql += " AND (VermVerb.id = Vertrag.id__VermVerb)"
                sSql += " AND VermVerb.ID__idDepot =  {Guid {" + oVertrag.ID.ToString + "}}"
                lAnzahl = Class_DBCmd.db_ExecuteNonQuery(sSql, M_Prog.oDB.Conn, transx)
                '
                'Die Einträge der WP-Verträge, die in dem Depot liegen, soll auch das neue Konto erhalten
                sSql = " SELECT EinAus.*" + _
                   " FROM  (((VermVerb INNER JOIN Vertrag ON VermVerb.ID__idDepot = Vertrag.ID) INNER JOIN Vertrag Vertrag_1 ON VermVerb.ID = Vertrag_1.ID__VermVerb) INNER JOIN  EinAus ON Vertrag_1.ID = EinAus.ID__VERTRAG) " + _
                   " WHERE VermVerb.ID__idDepot={Guid {" + oVertrag.ID.ToString + "}}"
                ' The same EinAus rows are loaded again into a command-builder table, given the
                ' new account key, and saved inside the same transaction.
                Dim DTcVertrag As New Class_DBTabelle("Vertrag", M_Prog.oDB.Conn)
                DTcVertrag.DT_aus_DB_fuellen_mit_Commandbuilder(sSql, transx)
                For Each drNeu As DataRow In DTcVertrag.Get_DT.Rows
                    drNeu.Item("id__KontoNr") = oEinAus.KontoNr
                Next
                DTcVertrag.Daten_Speichern_in_DB(transx)

                'KI und EA-Text müssen auch verändert werden, sonst kann der eigernanteil
                'nicht zugeordnet werden
                sSql = " SELECT Vertrag.ID__Vertragspartner, Vertragspartner.txt_Firma1, Vertrag.txt_Vertragsnummer, Vertrag.byt_Vertragseigner FROM " & _
                     " (Vertrag INNER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " & _
                     " WHERE (Vertrag.ID ={Guid {" & oEinAus.KontoNr.ToString & "}})"
                ' The new account key is looked up as a Vertrag ID. This row supplies the partner,
                ' the firm name, the owner and the contract number that are copied into the income
                ' lines. The loop below reads Rows(0), so the lookup must return a row: with none,
                ' the index throws and the whole save is rolled back.
                Dim dcVertrag_fuerEA As New Class_DBTabelle("Vertrag", M_Prog.oDB.Conn)
                dcVertrag_fuerEA.DT_aus_DB_fuellen(sSql, transx)

                'EinAusEinzel, die zu WP gehören, die dieses Depot betreffen
                sSql = " SELECT EinAusEinzeln.*" & _
                     " FROM ((EinAusEinzeln INNER JOIN Vertrag ON EinAusEinzeln.ID__idFremd = Vertrag.ID) INNER JOIN VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID)" & _
                     " WHERE (VermVerb.ID__idDepot=  {Guid {" + oVertrag.ID.ToString + "}})"
                ' Loads the single income lines (EinAusEinzeln) whose ID__idFremd points to a
                ' contract of a security in this depot. Each line is rewritten to refer to the new
                ' account.
                Dim DTcEAE As New Class_DBTabelle("EinAusEinzeln", M_Prog.oDB.Conn)
                DTcEAE.DT_aus_DB_fuellen_mit_Commandbuilder(sSql, transx)
                ' From here on, lAnzahl counts rewritten income lines. A count above zero is what
                ' triggers the information message.
                lAnzahl = 0
                For Each drEAE As DataRow In DTcEAE.Get_DT.Rows
                    drEAE.Item("ID__idKI") = dcVertrag_fuerEA.Get_DT.Rows(0).Item("ID__Vertragspartner")
                    drEAE.Item("txt_sKI") = dcVertrag_fuerEA.Get_DT.Rows(0).Item("txt_Firma1")
                    drEAE.Item("byt_Inhaber") = dcVertrag_fuerEA.Get_DT.Rows(0).Item("byt_Vertragseigner")
                    ' The account number text is cut to its first 20 characters with Left, so a
                    ' contract number of 25 characters is stored as its first 20.
                    drEAE.Item("txt_sKontoNr") = Left(CStr(dcVertrag_fuerEA.Get_DT.Rows(0).Item("txt_Vertragsnummer")), 20)
                    lAnzahl += 1
                Next
                DTcEAE.Daten_Speichern_in_DB(transx)
                '
                'Meldung an den Nutzer
                If lAnzahl > 0 Then
                    ' The message box appears while the transaction is still open. The commit
                    ' happens only after the user confirms it and the saves below have run.
                    MessageBox.Show("Die Erträge der Wertpapiere, die in diesen Depot liegen," & vbCrLf & _
                           "werden dem neu ausgewählten Konto zugeordnet.", _
                           "Verrechnungskonto geändert", _
                           MessageBoxButtons.OK, _
                           MessageBoxIcon.Information)
                End If
            End If
        End If
            ' For a new depot the asset record is saved first. After that, the contract is linked
            ' to the partner and the asset record, and the settlement record is linked to the
            ' contract. Each save uses the ID of the object saved before it, so this order must be
            ' kept.
            If AenderArt = M_Prog.eAenderArt.Neu Then
                oVermVerb.DatenSpeichernInDB(AenderArt, transx)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, transx)
                oEinAus.ID_Vertrag = oVertrag.ID
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, transx)
            End If
            ' Unlike Neu, the asset link of the contract is not reassigned here. Only the partner
            ' link and the settlement record's contract link are refreshed before saving.
            If AenderArt = M_Prog.eAenderArt.Aendern Then
                oVermVerb.DatenSpeichernInDB(AenderArt, transx)
                oVertrag.Vertragspartner = oVP.ID
                oVertrag.DatenSpeichernInDB(AenderArt, transx)
                oEinAus.ID_Vertrag = oVertrag.ID
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, transx)
            End If
            ' Deletion passes the mode to each object's own save routine without changing any
            ' links.
            If AenderArt = M_Prog.eAenderArt.Loeschen Then
                oVermVerb.DatenSpeichernInDB(AenderArt, transx)
                oVertrag.DatenSpeichernInDB(AenderArt, transx)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, transx)
            End If
            transx.Commit()
            ' The connection is closed only if it is still open, in both the success path and the
            ' error path.
            If M_Prog.oDB.Conn.State = ConnectionState.Closed Then
            Else
                M_Prog.oDB.Conn.Close()
            End If
        Catch ex As Exception
            ' Logs the error before rolling back. The caller gets no exception and no return
            ' value, so a failed save is visible only through Class_Fehler.
            Class_Fehler.Fehler(ex, "class_Depot > Projektdaten_Speichern")
            transx.Rollback()
            If M_Prog.oDB.Conn.State = ConnectionState.Closed Then
            Else
                M_Prog.oDB.Conn.Close()
            End If

        End Try
    End Sub
    'Tabelle Wertpapiere
    Public oWPTabelle As Class_DBTabelle
    ''' <summary>
    ''' Builds and runs one SELECT over DetailWertpapier, Vertrag, VermVerb and WP, and loads the
    ''' result into oWPTabelle, creating that table on first use. DepotPortfolio = True filters by
    ''' the given depot IDs. Otherwise it filters by the current customer M_Prog.IDKunde and the
    ''' semicolon-separated portfolio names. Both branches then add the security-type filter taken
    ''' from the four flags and exclude contracts marked as deleted. Percentage columns are divided
    ''' by 100 after loading.
    ''' </summary>
    Public Sub WPTabelle_fuellen( _
      ByVal mitAktien As Boolean, _
      ByVal mitFestverz As Boolean, _
      ByVal mitFonds As Boolean, _
      ByVal mitSonstige As Boolean, _
      ByVal DepotPortfolio As Boolean, _
      ByVal PortfolioName As String, _
      ByVal Depots As System.Guid())

        ' Folgende Sub setzt die Content-Tabelle (oWPTabelle) zusammen,
        ' d.h. das DT wird mit allen angezeigten relevanten Tabellenfeldern gefüllt
        Dim sBedingung As String = ""
        ' The four flags are packed into a four-character string of 0/1 digits, in the order
        ' shares, fixed income, funds, other. For example, shares and funds only gives "1010", and
        ' the string is read back by position further below.
        If mitAktien = True Then
            sBedingung = sBedingung + "1"
        Else
            sBedingung = sBedingung + "0"
        End If
        If mitFestverz = True Then
            sBedingung = sBedingung + "1"
        Else
            sBedingung = sBedingung + "0"
        End If
        If mitFonds = True Then
            sBedingung = sBedingung + "1"
        Else
            sBedingung = sBedingung + "0"
        End If
        If mitSonstige = True Then
            sBedingung = sBedingung + "1"
        Else
            sBedingung = sBedingung + "0"
        End If

        ' The table object is reused across calls. Each call refills it through DT_aus_DB_fuellen.
        If oWPTabelle Is Nothing Then
            oWPTabelle = New Class_DBTabelle("WP", M_Prog.oDB.Conn)
        Else
            'ohne Aktion
        End If
        '
        'Bedingung festlegen
        Dim sBedingWHERE As String = ""
        Dim sSql As String
        Dim iii As Integer
        If DepotPortfolio = True Then
            'alle Aufteilungen, auch das gesamte Depot
            If Depots.Length = 0 Then Exit Sub
            ' With an empty Depots array the method exits before any query runs, so oWPTabelle
            ' keeps its previous contents or stays unfilled.
            Dim Fmin As Integer = 0
            Dim Fmax As Integer = Depots.Length - 1
            ' Joins all depot IDs into one parenthesised OR group. For example, two IDs give WHERE
            ' ((VermVerb.ID__idDepot = {Guid {a}}) OR (VermVerb.ID__idDepot = {Guid {b}})), and
            ' the closing parenthesis is added after the loop.
            For iii = Fmin To Fmax Step 1
                If iii = 0 Then
                    sBedingWHERE += " WHERE ((VermVerb.ID__idDepot = {Guid {" + Depots(iii).ToString + "}})"
                Else
                    sBedingWHERE += " OR (VermVerb.ID__idDepot = {Guid {" + Depots(iii).ToString + "}})"
                End If
            Next
            sBedingWHERE += ") "
            ' Rendite1 and Rendite2 are aliases for the current and overall yield on the asset
            ' record. Later code and the report methods use these alias names.
            sSql = " SELECT " & _
                " Vertrag.ID, Vertrag.lon_VArt, Vertrag.dat_Vertragsende, vertrag.txt_vertragsart1," & _
                " WP.txt_ISIN, WP.txt_Bezeichnung, WP.txt_WPArt, WP.lon_WPArt1," & _
                " DetailWertpapier.dbl_AktKurs, DetailWertpapier.dbl_Stueck, " & _
                "  DetailWertpapier.wae_investiert, DetailWertpapier.wae_investiertoG, DetailWertpapier.wae_invest, " & _
                "  DetailWertpapier.wae_GewinnVerlust, DetailWertpapier.wae_GV, " & _
                "  DetailWertpapier.wae_Kaufspesen, DetailWertpapier.wae_vsVerkSpesen, DetailWertpapier.wae_ErtragB, wae_maxSteuerabzug, " & _
                "  DetailWertpapier.wae_Stand, DetailWertpapier.wae_Stand_vS, DetailWertpapier.wae_Stand_St, DetailWertpapier.wae_Stand_vS_St, DetailWertpapier.wae_Std, " & _
                "   DetailWertpapier.dbl_GVp, " & _
                "  DetailWertpapier.wae_GVrealisiert, " & _
                "  DetailWertpapier.wae_GVgesamt, " & _
                "  DetailWertpapier.txt_StopHinweis, DetailWertpapier.dbl_Rendite, " & _
                "  VermVerb.dbl_RenditeAktuell as Rendite1, VermVerb.dbl_Rendite As Rendite2" & _
                " FROM (((DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN " & _
                "  VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) " + sBedingWHERE + _
                "  AND Vertrag.jn__geloescht=False "
        Else
            ' Aufteilung nach Portfolios 
            Dim arrpf As String() = PortfolioName.Split(New Char() {";"c})
            ' Each name is trimmed and its single quotes are doubled before it is placed in the
            ' literal. For example, "A; B" becomes AND ((txt_Portfolio='A') OR
            ' (txt_Portfolio='B')). An empty PortfolioName still gives one empty element and so
            ' matches txt_Portfolio=''.
            For iii = 1 To arrpf.Length Step 1
                If iii = 1 Then
                    sBedingWHERE += " AND ((DetailWertpapier.txt_Portfolio='" + Trim(arrpf(iii - 1)).Replace("'", "''") + "') "
                Else
                    sBedingWHERE += " OR (DetailWertpapier.txt_Portfolio='" + Trim(arrpf(iii - 1)).Replace("'", "''") + "') "
                End If
            Next
            sBedingWHERE += ") "

            ' In this branch the customer condition comes first, and the portfolio group is
            ' appended as an AND clause after it.
            sSql = " SELECT " & _
                " Vertrag.ID, Vertrag.lon_VArt, Vertrag.dat_Vertragsende, vertrag.txt_vertragsart1," & _
                " WP.txt_ISIN, WP.txt_Bezeichnung, WP.txt_WPArt, WP.lon_WPArt1," & _
                " DetailWertpapier.dbl_AktKurs, DetailWertpapier.dbl_Stueck, " & _
                "  DetailWertpapier.wae_investiert, DetailWertpapier.wae_investiertoG, DetailWertpapier.wae_invest, " & _
                "  DetailWertpapier.wae_GewinnVerlust, DetailWertpapier.wae_GV, " & _
                "  DetailWertpapier.wae_Kaufspesen, DetailWertpapier.wae_vsVerkSpesen, DetailWertpapier.wae_ErtragB, wae_maxSteuerabzug, " & _
                "  DetailWertpapier.wae_Stand, DetailWertpapier.wae_Stand_vS,  DetailWertpapier.wae_Stand_St, DetailWertpapier.wae_Stand_vS_St, DetailWertpapier.wae_Std, " & _
                "  DetailWertpapier.dbl_GVp, " & _
                "  DetailWertpapier.wae_GVrealisiert, " & _
                "  DetailWertpapier.wae_GVgesamt, " & _
                "  DetailWertpapier.txt_StopHinweis, DetailWertpapier.dbl_Rendite, " & _
                "  VermVerb.dbl_RenditeAktuell as Rendite1, VermVerb.dbl_Rendite as Rendite2 " & _
                " FROM (((DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) INNER JOIN " & _
                "  VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN WP ON VermVerb.ID__idWP = WP.ID) " & _
                " WHERE Vertrag.ID__idKunde =  {Guid {" + M_Prog.IDKunde.ToString + "}} " + sBedingWHERE + _
                "  AND Vertrag.jn__geloescht=False "
        End If
        ' Each selected type adds its lon_Art ranges followed by "OR ". The fixed-income flag also
        ' adds the single value 102020401 and an extra range.
        sSql = sSql + " AND ("
        If sBedingung.Chars(0) = "1" Then
            sSql = sSql + " (VermVerb.lon_Art BETWEEN 105020000 AND 105029999) OR "
        End If
        If sBedingung.Chars(1) = "1" Then
            sSql = sSql + " (VermVerb.lon_Art BETWEEN 105010000 AND 105019999) OR (VermVerb.lon_Art = 102020401) OR (VermVerb.lon_Art BETWEEN 105010501 AND 105010602)  OR "
        End If
        If sBedingung.Chars(2) = "1" Then
            sSql = sSql + " (VermVerb.lon_Art BETWEEN 105030000 AND 105049999) OR "
        End If
        If sBedingung.Chars(3) = "1" Then
            sSql = sSql + " (VermVerb.lon_Art BETWEEN 105050000 AND 105099999) OR "
        End If
        ' Removes the trailing "OR " left after the last selected type.
        If sSql.EndsWith("OR ") = True Then sSql = Mid(sSql, 1, sSql.Length - 3)

        ' When no type flag is set, the clause is still "AND (". Appending (1 = 2) keeps the SQL
        ' valid and makes the query return no rows.
        If sSql.EndsWith("AND (") = True Then sSql = sSql + "(1 = 2)"
        sSql = sSql + ")"
        ' Rows are ordered by WP.lon_WPArt1 and then by VermVerb.lon_Art, so the report and the
        ' Excel sheet list them grouped this way.
        sSql = sSql + " ORDER BY WP.lon_WPArt1, VermVerb.lon_Art "
        oWPTabelle.DT_aus_DB_fuellen(sSql, False)
        ' Wert aus WP in Prozent, wird hier auf Dezimalwert umgerechnet
        Dim dr As DataRow
        For Each dr In oWPTabelle.Get_DT.Rows
            ' dbl_GVp is read through Service.AusDB with argument 4 and divided by 100. The yield
            ' columns below are divided only when they hold a number, so NULLs stay NULL; for
            ' example, 12.5 becomes 0.125.
            dr("dbl_GVp") = Service.AusDB(dr("dbl_GVp"), 4) / 100
            If IsNumeric(dr("rendite1")) = True Then
                dr("rendite1") = dr("rendite1") / 100
            End If
            If IsNumeric(dr("rendite2")) = True Then
                dr("rendite2") = dr("rendite2") / 100
            End If
            If IsNumeric(dr("dbl_rendite")) = True Then
                dr("dbl_rendite") = dr("dbl_rendite") / 100
            End If

        Next
    End Sub
    '
    Public Sub SpaltenTMP_je_nach_Einstellung_setzen()
        ' Recomputes the display columns of every row in oWPTabelle from the M_Prog.WP_*
        ' checkboxes, so it must run after WPTabelle_fuellen. Unrealised profit starts from
        ' wae_GewinnVerlust. Income is added, and purchase costs, expected selling costs and the
        ' maximum tax deduction are subtracted when their flags are set. For example, with 100
        ' profit, 20 income and 5 purchase costs and both flags on, wae_GV is 115.
        Dim db_Neu As Double = 0
        Dim dr As DataRow
        For Each dr In oWPTabelle.Get_DT.Rows
            ' A failure in one row is logged and the loop goes on with the next row, so the
            ' columns of that row can be left partly updated.
            Try
                'NULL-Werte vermeiden.
                If dr("wae_ErtragB") Is DBNull.Value Then dr("wae_ErtragB") = 0
                ' The NULL checks cover only the four columns that may be subtracted or added.
                ' wae_GewinnVerlust, wae_GVrealisiert and the invested amounts are used as they
                ' come from the database.
                If dr("wae_Kaufspesen") Is DBNull.Value Then dr("wae_Kaufspesen") = 0
                If dr("wae_vsVerkSpesen") Is DBNull.Value Then dr("wae_vsVerkSpesen") = 0
                If dr("wae_maxSteuerabzug") Is DBNull.Value Then dr("wae_maxSteuerabzug") = 0
                ' Each row starts from the stored wae_GewinnVerlust. Running this method again
                ' with other settings does not add the adjustments twice.
                db_Neu = dr("wae_GewinnVerlust")

                If M_Prog.WP_Ertraege = True Then
                    db_Neu += dr("wae_ErtragB")
                End If
                If M_Prog.WP_Kaufspesen = True Then
                    db_Neu -= dr("wae_Kaufspesen")
                End If
                If M_Prog.WP_voraussVerkaufSpesen = True Then
                    db_Neu -= dr("wae_vsVerkSpesen")
                End If
                If M_Prog.WP_maxSteuerabzug = True Then
                    db_Neu -= dr("wae_maxSteuerabzug")
                End If
                ' wae_GV is rounded to two decimals. wae_GVgesamt is then the rounded value plus
                ' the realised profit.
                dr("wae_GV") = Math.Round(db_Neu, 2)
                '21.11.2011 - GV-Gesamt auch auf die Checkboxeneinstellung beziehen
                dr("wae_GVgesamt") = dr("wae_gv") + dr("wae_GVrealisiert")
                '
                If M_Prog.WP_Kaufspesen = True Then
                    ' The invested base includes purchase costs only when purchase costs are being
                    ' counted. Otherwise the amount without costs, wae_investiertoG, is used.
                    dr("wae_invest") = dr("wae_investiert")
                Else
                    dr("wae_invest") = dr("wae_investiertoG")
                End If
                ' The percentage is rounded to one decimal and then stored as a fraction. For
                ' example, 115 on 1000 invested gives 11.5, stored as 0.115.
                Dim db As Double = Math.Round(db_Neu * 100 / dr("wae_invest"), 1)
                ' A zero invested amount gives NaN or Infinity in Double division, and such
                ' results are shown as 0 %.
                If Double.IsNaN(db) = True OrElse Double.IsInfinity(db) = True Then db = 0
                dr("dbl_GVp") = db / 100
                '
                ' Je nach Grundeinstellung soll ein anderer Wert angezeigt werden.
                If M_Prog.WP_voraussVerkaufSpesen = False Then
                    ' The displayed value wae_std is picked from four precomputed columns by two
                    ' flags. Neither flag gives wae_Stand, tax only gives wae_Stand_St, costs only
                    ' gives wae_Stand_vS, and both give wae_Stand_vS_St.
                    If M_Prog.WP_maxSteuerabzug = False Then
                        dr("wae_std") = dr("wae_Stand")
                    Else
                        dr("wae_std") = dr("wae_Stand_St")
                    End If
                Else
                    'Neu: geschäftliche Entscheidung - der tatsächliche Verkaufswert der Position nach allen Spesen
                    If M_Prog.WP_maxSteuerabzug = True Then
                        dr("wae_std") = dr("wae_Stand_vS_St")
                    Else
                        dr("wae_std") = dr("wae_Stand_vS")
                    End If
                End If
            Catch ex As Exception
                ' This overload receives only the location text, so the exception details are not
                ' passed on.
                Class_Fehler.Fehler("class_Depot > SpaltenTMP_je_nach_Einstellung_setzen")
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Returns the text that the report footer and the Excel sheet use to show which adjustments
    ''' are included.
    ''' </summary>
    Public Function BeruecksichtigungsString() As String
        BeruecksichtigungsString = ""
        Dim sb As New System.Text.StringBuilder
        ' Every enabled item is appended with a trailing ", ", and the prefix itself ends in ": ".
        sb.Append("Berücksichtigt: ")
        If M_Prog.WP_Kaufspesen = True Then sb.Append("Kaufspesen, ")
        If M_Prog.WP_voraussVerkaufSpesen = True Then sb.Append("vorauss. Verkaufsspesen, ")
        If M_Prog.WP_Ertraege = True Then sb.Append("Erträge, ")
        If M_Prog.WP_maxSteuerabzug = True Then sb.Append("max. Steuern, ")
        '
        BeruecksichtigungsString = Trim(sb.ToString)
        ' After Trim, the last character is always a comma or the prefix colon, and it is cut
        ' here. For example, "Berücksichtigt: Kaufspesen, " becomes "Berücksichtigt: Kaufspesen".
        BeruecksichtigungsString = Left(BeruecksichtigungsString, BeruecksichtigungsString.Length - 1)
        BeruecksichtigungsString = Trim(BeruecksichtigungsString)
        ' With no flag set, only "Berücksichtigt" remains after the cut, and that exact value is
        ' replaced by the sentence for the no-adjustment case.
        If BeruecksichtigungsString = "Berücksichtigt" Then BeruecksichtigungsString = "Ohne Berücksichtigung von Gebühren, Erträgen und Steuern."
    End Function
    '
    Public Function CashKontoStand_ermitteln() As Double
        ' Balance of the depot's cash account: the sum of credits minus the sum of debits over
        ' Cash rows with this depot ID. For example, 500 credit and 200 debit give 300. It reads
        ' id_Vertrag, so Projektdaten_Laden must have run first.
        Dim sSql As String = ""
        Dim obj As Object
        Dim dbl As Double = 0
        '
        'Saldo des Verrechnungskontos
        sSql = "SELECT SUM(wae_Haben) FROM Cash WHERE ID__idDepot = {Guid {" + id_Vertrag.ToString + "}}"
        obj = Class_DBCmd.DB_Scalar(sSql, M_Prog.oDB.Conn)
        ' SUM over no rows returns NULL, which is not numeric, so a depot without cash entries
        ' gives 0 instead of throwing.
        If IsNumeric(obj) = True Then
            dbl = obj
        Else
            dbl = 0
        End If
        '
        sSql = "SELECT SUM(wae_Soll) FROM Cash WHERE ID__idDepot = {Guid {" + id_Vertrag.ToString + "}}"
        ' A non-numeric debit sum is simply skipped, so the credit sum stays the result.
        obj = Class_DBCmd.DB_Scalar(sSql, M_Prog.oDB.Conn)
        If IsNumeric(obj) = True Then
            dbl = dbl - CDbl(obj)
        End If
        Return dbl
    End Function
    '
    Public Function AusgebuchteWP_desDepots_GVrealisiert_ermitteln() As Double
        ' Sums the realised profit of the depot's securities whose contracts are marked as
        ' deleted, which are the positions no longer held. The raw scalar, possibly NULL, goes
        ' through Service.AusDB with argument 4.
        Dim sSql As String = ""
        Dim obj As Object
        '
        ' Wg. Innendienst 04.2009 ausgebuchte Postionen, um die GuV ergänzen.

        sSql = " SELECT sum(DetailWertpapier.wae_GVrealisiert) " & _
             " FROM   ((Vertrag INNER JOIN  " & _
             "        VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN " & _
             "        DetailWertpapier ON Vertrag.ID__Vertragsdetails = DetailWertpapier.ID) " & _
             " WHERE  (VermVerb.ID__idDepot = {Guid {" + oVertrag.ID.ToString + "}})" & _
             " AND (Vertrag.jn__geloescht=true)"

        obj = Class_DBCmd.DB_Scalar(sSql, M_Prog.oDB.Conn)
        Return Service.AusDB(obj, 4)
    End Function
    '
    Public Function AusgebuchteWP_AlteDatenBereich() As DataView
        ' Lists the depot's deleted security contracts with their realised profit, as an unsorted
        ' DataView.
        Dim sSql As String = ""
        ' alle gelöschten Werpapiere, die in Vertrag ja nur einen Endstand aufweisen, in eine Tabelle einfüllen ...
        '
        sSql = " SELECT " & _
             " Vertrag.ID, WP.txt_ISIN, WP.txt_Bezeichnung, DetailWertpapier.wae_GVrealisiert " & _
             " FROM    (((WP RIGHT OUTER JOIN " & _
             "         VermVerb ON WP.ID = VermVerb.ID__idWP) INNER JOIN" & _
             "        Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN " & _
             "         DetailWertpapier ON Vertrag.ID__Vertragsdetails = DetailWertpapier.ID)" & _
             " WHERE  (VermVerb.ID__idDepot = {Guid {" + oVertrag.ID.ToString + "}})" & _
             " AND (Vertrag.jn__geloescht=true)"
        '
        Dim tblcWP As New Class_DBTabelleZumAnzeigen("WP", M_Prog.oDB.Conn)
        ' The RIGHT OUTER JOIN to WP keeps asset records without a matching WP row, so txt_ISIN
        ' and txt_Bezeichnung can be NULL in the result.
        tblcWP.DT_aus_DB_fuellen(sSql)

        Dim dvWP As New DataView(tblcWP.Get_DT)
        Return dvWP
    End Function
    '
    Public Function AusgebuchteWP_AlteDatenBereich_Details() As DataView
        ' Builds a combined history for the depot's deleted securities. It loads their purchase
        ' and sale rows first and then appends their income lines as extra rows, and the whole set
        ' is returned as a DataView sorted by txt_ISIN and date.
        Dim sSql As String = ""
        ' alle gelöschten Werpapiere, die in Vertrag ja nur einen Endstand aufweisen, in eine Tabelle einfüllen ...
        '
        sSql = " SELECT " + _
            "     WP.txt_Bezeichnung, KaufVerkauf.dat_Datum, WP.txt_ISIN, KaufVerkauf.txt_Art, KaufVerkauf.byt_Kauf, KaufVerkauf.dbl_Stueck, " + _
            "             KaufVerkauf.dbl_Kurs, KaufVerkauf.dbl_WhrgKurs, KaufVerkauf.wae_SpesenGesamt, KaufVerkauf.wae_Gesamt, KaufVerkauf.wae_soEAGesamt, " + _
            "             KaufVerkauf.wae_Abgeltungssteuer + KaufVerkauf.wae_Kirchensteuer + KaufVerkauf.wae_Soli AS Steuern  " + _
            "  FROM       (((Vertrag INNER JOIN" + _
            "             VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) INNER JOIN" + _
            "             KaufVerkauf ON VermVerb.ID = KaufVerkauf.ID__idVermVerb) INNER JOIN" + _
            "           WP ON VermVerb.ID__idWP = WP.ID)  " + _
            "  WHERE  (VermVerb.ID__idDepot = {Guid {" + oVertrag.ID.ToString + "}})" + _
            "        AND (Vertrag.jn__geloescht=true)"
        ' Steuern is computed in SQL as the sum of three tax columns, so it is NULL when any of
        ' the three is NULL.
        Dim tblcWP As New Class_DBTabelle("WP", M_Prog.oDB.Conn)
        tblcWP.DT_aus_DB_fuellen(sSql, False)
        '
        '23.05.2011 - zusätzlich noch die Erträge hinzufügen
        sSql = " SELECT " & _
             " EinAusEinzeln.dat_Datum, EinAusEinzeln.txt_Bezeichnung, EinAusEinzeln.wae_Netto, Vertrag.txt_Vertragsnummer " & _
             " FROM    ((EinAusEinzeln INNER JOIN " & _
             "         Vertrag ON EinAusEinzeln.ID__idFremd = Vertrag.ID) INNER JOIN " & _
             "         VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) " & _
             " WHERE   (VermVerb.ID__idDepot = {Guid {" + oVertrag.ID.ToString + "}}) AND (Vertrag.jn__geloescht=true)"
        Dim tblcEA As New Class_DBTabelleZumAnzeigen("EinAusEinzeln", M_Prog.oDB.Conn)
        tblcEA.DT_aus_DB_fuellen(sSql)
        '
        Dim dr As DataRow
        ' Each income line becomes a new row in the purchase and sale table, with only date,
        ' identifier, description, kind and total filled. All other columns keep their defaults.
        For Each desE As DataRow In tblcEA.Get_DT.Rows
            dr = tblcWP.Get_NeueDataRow

            dr.Item("dat_datum") = desE.Item("dat_Datum")
            ' The contract number goes into the txt_ISIN column. Because the view sorts by
            ' txt_ISIN, income rows are ordered by contract number among the ISINs.
            dr.Item("txt_ISIN") = desE.Item("txt_Vertragsnummer")
            dr.Item("txt_Bezeichnung") = desE.Item("txt_Bezeichnung")
            ' The fixed kind "Ertrag" is what tells these appended rows apart from purchase and
            ' sale rows.
            dr.Item("txt_Art") = "Ertrag"
            dr.Item("wae_Gesamt") = desE.Item("wae_Netto")
            tblcWP.NeueZeile_zu_DT_Hinzufuegen(dr)
        Next
        tblcEA = Nothing

        Dim dvWP As New DataView(tblcWP.Get_DT)
        dvWP.Sort = "txt_ISIN, dat_Datum"

        Return dvWP

    End Function
    '
    Public Sub ReportAufruf_DepotListeGV(ByVal sDepots As String)
        'Aufruf der Report-Klasse und Druckvorschau
        '
        Dim sReportName As String = ""

        ' Shows the depot position list as a DevExpress report. The user chooses between a
        ' landscape layout with yield columns and a plain layout, and in development mode can open
        ' the designer instead of the preview. The layout file is loaded from the application
        ' directory, and it must contain the parameters Depot and AllGVPr and a ReportFooter band
        ' with LabelHinweis.
        Dim Ergeb As Boolean = MessageBox.Show("Querformat mit Rendite?", _
                                               "Wahl", MessageBoxButtons.YesNo, _
                                               MessageBoxIcon.None, _
                                               MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes
        If Ergeb = True Then
            sReportName = "XRDepotlisteGVgesQ.repx"
        Else
            sReportName = "XRDepotlisteGVges.repx"
        End If
        '
        Dim report As XtraReport
        ' The wait form stays open while the layout and data are prepared and is ended before the
        ' designer or preview opens.
        Dim oVorschau As Form_Druckvorschau
        report = New XtraReport
        Dim f_warten As New Form_warten("Vorschau wird erstellt ...", True)
        f_warten.Show()
        f_warten.Refresh()

        report.FilterString = ""
        ' Variablen-Bereich
        report.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReportName))
        ' The report works on a copy, so the yield changes below do not alter oWPTabelle for later
        ' calls.
        Dim dcWP As DataTable = oWPTabelle.Get_DT.Copy
        Dim Rendite2 As Object
        For Each drWP As DataRow In dcWP.Rows
            ' Yield columns are rearranged by lon_VArt. From 105020000 to 105039999, dbl_Rendite
            ' takes the Rendite2 value and Rendite2 is cleared. From 105010000 to 105019999,
            ' dbl_Rendite is cleared. Other values are left as they are. The same block appears in
            ' ReportExcel_DepotListeGV.
            Rendite2 = drWP.Item("lon_VArt")
            If Rendite2 >= 105020000 AndAlso Rendite2 <= 105039999 Then
                drWP.Item("dbl_Rendite") = drWP.Item("Rendite2")
                drWP.Item("Rendite2") = DBNull.Value
            ElseIf Rendite2 >= 105010000 AndAlso Rendite2 <= 105019999 Then
                drWP.Item("dbl_Rendite") = DBNull.Value
            End If
            'wenn irgendwo eine 5 drin ist, um zudecken, eine Lücke lassen
            If drWP.Item("dbl_Rendite") IsNot System.DBNull.Value _
                AndAlso drWP.Item("dbl_Rendite") = 5 Then
                drWP.Item("dbl_Rendite") = DBNull.Value
            End If
        Next
        ' The adjusted copy is bound as the data source before the parameters and footer text are
        ' set.
        report.DataSource = dcWP
        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReportName), True)
        ' The footer text follows the current checkbox settings through BeruecksichtigungsString.
        report.Bands("ReportFooter").Controls("LabelHinweis").Text = BeruecksichtigungsString()
        Dim sVertragsnummer As String = ""
        Dim sVermVerb As String = ""
        Dim sKIName As String = ""
        ' Puts each depot on its own line. For example, "Wertpapierdepots: A| B" becomes
        ' "Wertpapierdepots:", "A" and "B" on separate lines.
        Dim sDepotsAngepasst As String = sDepots.Replace("Wertpapierdepots: ", "Wertpapierdepots:" & vbCrLf)
        sDepotsAngepasst = sDepotsAngepasst.Replace("| ", vbCrLf)
        sDepotsAngepasst = Trim(sDepotsAngepasst)
        report.Parameters("Depot").Value = sDepotsAngepasst
        'Renditen anpassen
        Dim dblgvg As Double = 0
        Dim dblInvestiert As Double = 0
        Dim dblGVgproz As Double
        ' The total percentage is the sum of wae_GV divided by the sum of wae_Invest, so it is
        ' weighted by amount rather than averaged per row. For example, 115 on 1000 gives 0.115,
        ' and an invested total of 0 gives 0.
        Dim o As Object = dcWP.Compute("SUM(wae_GV)", "")
        If IsNumeric(o) Then dblgvg = o
        o = dcWP.Compute("SUM(wae_Invest)", "")
        If IsNumeric(o) Then dblInvestiert = o
        Try
            If dblInvestiert <> 0 Then dblGVgproz = dblgvg / dblInvestiert Else dblGVgproz = 0
        Catch ex As Exception
            dblGVgproz = 0
        End Try
        report.Parameters("AllGVPr").Value = dblGVgproz
        ' Turning off RequestParameters stops the preview from asking the user for the parameters
        ' just set.
        report.RequestParameters = False
        Class_Report.StandardReportParameter(report)
        Class_Report.SetTextWatermarkInDemoversion(report)
        f_warten.Ende()
        Dim Designer As Boolean = False
        ' The designer question is asked only when M_Prog.Entwicklung is set. Otherwise the
        ' preview always opens.
        If M_Prog.Entwicklung = True Then
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Designer = True
            Else
                Designer = False
            End If
        End If
        '
        If Designer = True Then
            report.ShowDesignerDialog()
        Else
            'Druckvorschau
            report.ShowPreviewMarginLines = False
            ' The preview is shown modally, and the form is closed and disposed once the user
            ' leaves it.
            oVorschau = New Form_Druckvorschau(report, True, False)
            oVorschau.ShowDialog()
            oVorschau.Close()
            oVorschau.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Writes the same position list to a new, visible Excel workbook through late-bound COM
    ''' automation, with a title in row 1, headers in row 3 and one line per position from row 4. A
    ''' totals row follows, and then the adjustment notes. The rows are adjusted exactly as in
    ''' ReportAufruf_DepotListeGV, so the two routines show matching yields.
    ''' </summary>
    Public Sub ReportExcel_DepotListeGV(ByVal sDepots As String)
        Dim objExcel, objWorkBook, objActiveSheet As Object
        Dim strFilter As String = ""
        ' A copy is used here too, so the changes to the yield columns stay local to the export.
        Dim dcWP As DataTable = oWPTabelle.Get_DT.Copy
        Dim blnFehler As Boolean = False
        Dim Rendite2 As Object
        For Each drWP As DataRow In dcWP.Rows
            Rendite2 = drWP.Item("lon_VArt")
            If Rendite2 >= 105020000 AndAlso Rendite2 <= 105039999 Then
                drWP.Item("dbl_Rendite") = drWP.Item("Rendite2")
                drWP.Item("Rendite2") = DBNull.Value
            ElseIf Rendite2 >= 105010000 AndAlso Rendite2 <= 105019999 Then
                drWP.Item("dbl_Rendite") = DBNull.Value
            End If
            'wenn irgendwo eine 5 drin ist, um zudecken, eine Lücke lassen
            If drWP.Item("dbl_Rendite") IsNot System.DBNull.Value _
                AndAlso drWP.Item("dbl_Rendite") = 5 Then
                drWP.Item("dbl_Rendite") = DBNull.Value
            End If
        Next

        Dim sDepotsAngepasst As String = sDepots.Replace("Wertpapierdepots: ", "Wertpapierdepots:" & vbCrLf)
        sDepotsAngepasst = sDepotsAngepasst.Replace("| ", vbCrLf)
        sDepotsAngepasst = Trim(sDepotsAngepasst)

        'Summen errechnen
        Dim dblSum_GV_Ges_prozent As Double
        Dim dblSum_GV As Double = 0
        Dim dblSum_Investiert As Double = 0
        Dim dblSum_Std As Double = 0
        Dim dblSum_GVr As Double = 0
        Dim dblSum_GV_gesamt As Double = 0
        ' The totals come from DataTable.Compute over the copy. A SUM that is not numeric leaves
        ' the total at 0.
        Dim o As Object = dcWP.Compute("SUM(wae_GV)", "")
        If IsNumeric(o) Then dblSum_GV = o
        o = dcWP.Compute("SUM(wae_Invest)", "")
        If IsNumeric(o) Then dblSum_Investiert = o
        o = dcWP.Compute("SUM(wae_Std)", "")
        If IsNumeric(o) Then dblSum_Std = o
        o = dcWP.Compute("SUM(wae_GVrealisiert)", "")
        If IsNumeric(o) Then dblSum_GVr = o
        o = dcWP.Compute("SUM(wae_GVgesamt)", "")
        If IsNumeric(o) Then dblSum_GV_gesamt = o

        Try
            ' Weighted total percentage, calculated the same way as AllGVPr in the report.
            If dblSum_Investiert <> 0 Then dblSum_GV_Ges_prozent = dblSum_GV / dblSum_Investiert Else dblSum_GV_Ges_prozent = 0
        Catch ex As Exception
            dblSum_GV_Ges_prozent = 0
        End Try


        If dcWP Is Nothing Then Exit Sub

        'Versuch Excel-Schnittstelle zu öffnen
        Try
            ' CreateObject needs an installed Excel. Any failure shows the message and ends the
            ' export before anything is written.
            objExcel = CreateObject("Excel.application")

            If objExcel Is Nothing Then
                Class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                Exit Sub
            End If
        Catch exi As Exception
            MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbCrLf & _
                            "Für diese Aktion muss MS-Excel installiert sein.", _
                            "Excel-Export", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Stop)
            Exit Sub
        End Try

        'Form zum Fortschrittsanzeige-Balken öffnen
        Dim f_FS As New Form_Fortschrittsdialog

        f_FS.Aufruf("Daten werden exportiert")


        ' The bar maximum is one more than the row count, and the value is set to the zero-based
        ' row index.
        f_FS.ProgressBar1.Maximum = dcWP.Rows.Count + 1
        Try
            With objExcel
                'Die Anwendung für den Nutzer sichtbar machen
                .Visible = True
                'Ein neues Arbeitsblatt öffnen
                objWorkBook = .Workbooks.Add()
                'activesheet = aktives Arbeitsblatt
                objActiveSheet = .ActiveSheet

            End With
            'Header der Tabelle
            objActiveSheet.Range(objActiveSheet.cells(3, 1), _
                                 objActiveSheet.cells(3, 14)) _
                              .font.bold = True
            ' Headers go in row 3, and row 1 is filled with the depot title after the columns are
            ' autofitted, so the title width does not affect column A. Columns 10, 11 and 14 show
            ' Rendite1, Rendite2 and dbl_Rendite.
            objActiveSheet.Cells(3, 1).value = "Bezeichnung"
            objActiveSheet.Cells(3, 2).value = "WP-Art"
            objActiveSheet.Cells(3, 3).value = "ISIN"
            objActiveSheet.Cells(3, 4).value = "akt. Kurs"
            objActiveSheet.Cells(3, 5).value = "Bestand" & vbCrLf & "Stück/NW"
            objActiveSheet.Cells(3, 6).value = "Bestand" & vbCrLf & "Investiert"
            objActiveSheet.Cells(3, 7).value = "Bestand" & vbCrLf & "Gew./Verl."
            objActiveSheet.Cells(3, 8).value = "Bestand" & vbCrLf & "Stand"
            objActiveSheet.Cells(3, 9).value = "Bestand" & vbCrLf & "G/V %"
            objActiveSheet.Cells(3, 10).value = "Bestand" & vbCrLf & "Rendite aktuell"
            objActiveSheet.Cells(3, 11).value = "Bestand" & vbCrLf & "Rendite"
            objActiveSheet.Cells(3, 12).value = "Verkauft" & vbCrLf & "G/V"
            objActiveSheet.Cells(3, 13).value = "Gesamt" & vbCrLf & "G/V"
            objActiveSheet.Cells(3, 14).value = "Gesamt" & vbCrLf & "Rendite%"
            Dim i As Integer
            Try
                ' This trial on cell D4 decides once whether the amount format pattern is
                ' accepted. If setting it throws, blnFehler skips every later amount format, while
                ' the percentage formats are still applied.
                objActiveSheet.Cells(4, 4).numberformat = "#.##0,00"
            Catch exGV As Exception
                blnFehler = True
            End Try
            'aktuelle Tabelle durchlaufen und reinschreiben
            For i = 0 To dcWP.Rows.Count - 1 Step 1
                ' The row in the sheet is i + 4, so the first data row, i = 0, lands in row 4
                ' under the headers. NULL values leave their cell empty.
                If dcWP.Rows(i)("txt_Bezeichnung") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 1).value = dcWP.Rows(i)("txt_Bezeichnung").ToString
                If dcWP.Rows(i)("txt_Vertragsart1") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 2).value = dcWP.Rows(i)("txt_Vertragsart1").ToString
                If dcWP.Rows(i)("txt_ISIN") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 3).value = dcWP.Rows(i)("txt_ISIN").ToString
                ' Values are written with ToString after the cell format is set, and Excel
                ' interprets the text in its own locale.
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 4).numberformat = "#.##0,00"
                If dcWP.Rows(i)("dbl_aktKurs") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 4).value = dcWP.Rows(i)("dbl_aktKurs").ToString
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 5).numberformat = "#.##0,00###"
                If dcWP.Rows(i)("dbl_Stueck") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 5).value = dcWP.Rows(i)("dbl_Stueck").ToString
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 6).numberformat = "#.##0,00"
                If dcWP.Rows(i)("wae_invest") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 6).value = dcWP.Rows(i)("wae_invest").ToString
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 7).numberformat = "#.##0,00"
                If IsNumeric(dcWP.Rows(i)("wae_GV")) = True Then objActiveSheet.Cells(i + 4, 7).value = dcWP.Rows(i)("wae_GV").ToString
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 8).numberformat = "#.##0,00"
                If dcWP.Rows(i)("wae_Std") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 8).value = dcWP.Rows(i)("wae_Std").ToString
                If dcWP.Rows(i)("dbl_GVp") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 9).value = dcWP.Rows(i)("dbl_GVp").ToString
                objActiveSheet.Cells(i + 4, 9).numberformat = "#0,00%"
                If dcWP.Rows(i)("rendite1") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 10).value = dcWP.Rows(i)("rendite1").ToString
                objActiveSheet.Cells(i + 4, 10).numberformat = "#0,00%"
                If dcWP.Rows(i)("rendite2") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 11).value = dcWP.Rows(i)("rendite2").ToString
                objActiveSheet.Cells(i + 4, 11).numberformat = "#0,00%"
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 12).numberformat = "#.##0,00"
                If dcWP.Rows(i)("wae_GVrealisiert") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 12).value = dcWP.Rows(i)("wae_GVrealisiert").ToString
                If blnFehler = False Then objActiveSheet.Cells(i + 4, 13).numberformat = "#.##0,00"
                If dcWP.Rows(i)("wae_GVgesamt") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 13).value = dcWP.Rows(i)("wae_GVgesamt").ToString
                If dcWP.Rows(i)("dbl_rendite") IsNot DBNull.Value Then objActiveSheet.Cells(i + 4, 14).value = dcWP.Rows(i)("dbl_rendite").ToString
                objActiveSheet.Cells(i + 4, 14).numberformat = "#0,00%"
                'Fortschrittsanzeige
                f_FS.ProgressBar1.Value = i
                ' The progress text shows the description of the position just written.
                f_FS.TextErgaenzen(dcWP.Rows(i)("txt_Bezeichnung").ToString)
            Next
            'Summen
            i = i + 1
            ' After the loop, i equals the row count, and one more is added before writing the
            ' totals. For 3 rows written to rows 4 to 6, i becomes 4 and the totals go to row 8,
            ' which leaves row 7 empty.
            objActiveSheet.Range(objActiveSheet.cells(i + 4, 1), _
                                 objActiveSheet.cells(i + 4, 14)) _
                              .font.bold = True
            ' Column 6 of the totals row receives the invested sum, column 7 the unrealised
            ' profit, column 8 the value and column 9 the weighted percentage. Columns 12 and 13
            ' receive the realised profit and the total profit.
            objActiveSheet.Cells(i + 4, 1).value = "Summen:"
            If blnFehler = False Then objActiveSheet.Cells(i + 4, 6).numberformat = "#.##0,00"
            If IsNumeric(dblSum_Investiert) Then objActiveSheet.Cells(i + 4, 6).value = dblSum_Investiert.ToString
            If blnFehler = False Then objActiveSheet.Cells(i + 4, 7).numberformat = "#.##0,00"
            If IsNumeric(dblSum_GV) Then objActiveSheet.Cells(i + 4, 7).value = dblSum_GV.ToString
            If blnFehler = False Then objActiveSheet.Cells(i + 4, 8).numberformat = "#.##0,00"
            If IsNumeric(dblSum_Std) Then objActiveSheet.Cells(i + 4, 8).value = dblSum_Std.ToString
            objActiveSheet.Cells(i + 4, 9).numberformat = "#0,00%"
            If IsNumeric(dblSum_GV_Ges_prozent) Then objActiveSheet.Cells(i + 4, 9).value = dblSum_GV_Ges_prozent.ToString
            If blnFehler = False Then objActiveSheet.Cells(i + 4, 12).numberformat = "#.##0,00"
            If IsNumeric(dblSum_Std) Then objActiveSheet.Cells(i + 4, 12).value = dblSum_GVr.ToString
            If blnFehler = False Then objActiveSheet.Cells(i + 4, 13).numberformat = "#.##0,00"
            If IsNumeric(dblSum_Std) Then objActiveSheet.Cells(i + 4, 13).value = dblSum_GV_gesamt.ToString


            ' Autofit runs before the long title is written to A1, and column J then gets a fixed
            ' width.
            objActiveSheet.columns("A:N").autofit()
            objActiveSheet.columns("J").columnwidth = 13.86
            'Unterüberschrift über allem
            objActiveSheet.Cells(1, 1).value = sDepotsAngepasst
            'Hinweis berücksichtigt Spesen udn Steuern
            i = i + 2
            ' i is increased by two first, so the notes start two rows below the totals. In the
            ' three-row example they land in rows 10 and 11.
            objActiveSheet.Cells(i + 4, 1).value = BeruecksichtigungsString()
            objActiveSheet.Cells(i + 5, 1).value = "Renditen berücksichtigen immer Kaufspesen und Erträge"

        Catch ex As Exception
            f_FS.Close()
            f_FS.Dispose()
            Class_Fehler.Fehler(ex, "Class_Depot > ReportExcel_DepotListeGV > Fehler beim Schreiben von Daten in Exceldatei")
        End Try
        'Tabellen freigeben
        objWorkBook = Nothing
        ' Only the references are dropped. The workbook stays open in the visible Excel for the
        ' user.
        objActiveSheet = Nothing
        objExcel = Nothing
        ' Close and Dispose also run here after the Try, because the progress dialog belongs to
        ' this method.
        f_FS.Close()
        f_FS.Dispose()
    End Sub

End Class
