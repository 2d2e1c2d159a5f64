' Builds data tables of a customer's contracts and insurance policies from the database and turns
' them into DevExpress reports, a data-grid preview or an Excel sheet. It also moves contract end
' dates and cancellation dates forward. The class-level table object is filled by one of several
' SQL loaders, and later methods filter or read it. Report_Vertraege and Report_Vertraege_Details
' fill it themselves. Report_Vertraege_EXCEL only reads it, so it depends on an earlier load. The
' insurance methods derive sort keys and category texts from the contract type number through
' Get_VersichKategorien.
Imports DevExpress.XtraReports.UI
Public Class Class_Vertraege

    ''' <summary>
    ''' Shared table object behind Get_DT. Each DT_aus_DB_fuellen_* Sub except the report variant
    ''' reloads it, so its rows and columns always reflect the last loader called.
    ''' </summary>
    Private oVtrg As New Class_DBTabelle("Vertrag", M_Prog.oDB.Conn)

    ''' <summary>
    ''' Exposes the table of the last load. Callers see columns that depend on which loader ran, for
    ''' example Kat1 and wae_JahrBetrag only after DT_aus_DB_fuellen_Versicherungen.
    ''' </summary>
    Public ReadOnly Property Get_DT() As DataTable
        Get
            Return oVtrg.Get_DT
        End Get
    End Property

    ''' <summary>
    ''' Loads every contract of the current customer with its partner's firm name and its category
    ''' text. The columns match what Report_Vertraege and Report_Vertraege_EXCEL filter and print.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_MitVP()
        ' Datatable aus DB füllen: mit Vertragspartner 
        ' Für die Vorschau im Programm

        Dim ASQL As New System.Text.StringBuilder("", 500)
        ASQL.Append(" SELECT Listenkategorie.txt_text, ListenKategorie.lon_IdentNr, ")
        ASQL.Append(" Vertrag.ID, Vertrag.txt_Vertragsbezeichnung, Vertrag.txt_Vertragsnummer, Vertrag.dat_Vertragsbeginn, Vertrag.dat_gekuendigtZum, ")
        ASQL.Append(" Vertrag.int_VKategorie, Vertrag.dat_Vertragsende, Vertrag.byt_Vertragseigner, Vertrag.lon_VArt, Vertrag.jn__geloescht, Vertrag.jn__autoverlaengerung, ")
        ASQL.Append(" Vertragspartner.txt_Firma1 ")
        ' The RIGHT JOINs would keep contracts without a partner or a category. However, the WHERE
        ' clause below tests ListenKategorie columns, so contracts whose int_VKategorie has no
        ' 'vertrag' list entry with lon_IdentNr > 0 drop out.
        ASQL.Append(" FROM Listenkategorie RIGHT JOIN (Vertragspartner RIGHT JOIN Vertrag ON Vertragspartner.ID = Vertrag.ID__Vertragspartner) ON ListenKategorie.lon_IdentNr = Vertrag.int_VKategorie ")
        ASQL.Append(" WHERE (((ListenKategorie.txt_kategorie)='vertrag') AND ((ListenKategorie.lon_IdentNr)>0))")
        ' The customer ID is written into the SQL text as a GUID literal, so only rows of
        ' M_Prog.IDKunde are returned.
        ASQL.Append(" AND Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}")
        ASQL.Append(" ORDER BY Vertrag.int_VKategorie, Vertrag.lon_VArt, Vertrag.txt_Vertragsbezeichnung")
        oVtrg.DT_aus_DB_fuellen(ASQL.ToString, False)
    End Sub

    ''' <summary>
    ''' Loads the customer's insurance contracts for the in-program preview. Each row has the first
    ''' insurance sum, coverage and tariff, and the partner's firm name.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Versicherungen_MitVP()
        ' Datatable aufbauen
        ' Für die Vorschau im Programm

        Dim sSQL As New System.Text.StringBuilder("", 500)
        sSQL.Append(" SELECT  Versicherung.wae_VersSumme1, Versicherung.txt_Deckung, Versicherung.txt_Tarif, ")
        sSQL.Append(" Vertrag.ID, Vertrag.txt_Vertragsbezeichnung, Vertrag.txt_Vertragsnummer, Vertrag.dat_Vertragsbeginn, Vertrag.dat_gekuendigtZum, ")
        sSQL.Append(" Vertrag.dat_Vertragsende, Vertrag.byt_Vertragseigner, Vertrag.lon_VArt, Vertrag.jn__geloescht, ")
        sSQL.Append(" Vertragspartner.txt_Firma1 ")
        ' All three joins are INNER, so a contract appears only if it has a partner, a
        ' DetailVersicherung row and at least one Versicherung row.
        sSQL.Append(" FROM (((Vertrag INNER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) INNER JOIN DetailVersicherung ON Vertrag.ID__Vertragsdetails = DetailVersicherung.ID) INNER JOIN Versicherung ON Vertrag.ID = Versicherung.id__idVertrag) ")
        ' Of several Versicherung rows per contract, only those with running number 1 are joined,
        ' which keeps the result at one line per such row.
        sSQL.Append(" WHERE  Versicherung.byt_lfdNr = 1")
        ' The type number is compared as text. A lon_VArt of 601000000 matches '6%', while
        ' 104000000 does not.
        sSQL.Append(" AND CStr(lon_VArt) like '6%' ")
        sSQL.Append(" AND Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}")
        sSQL.Append(" ORDER BY Vertrag.lon_VArt, Vertrag.txt_Vertragsbezeichnung")

        oVtrg.DT_aus_DB_fuellen(sSQL.ToString, False)
    End Sub

    ''' <summary>
    ''' Loads insurance contracts and VermVerb-linked contracts of types starting with 104. It then
    ''' adds a yearly amount and category columns to every row. bInhaber selects the contract owners
    ''' the same way as the report methods.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Versicherungen(ByVal bInhaber As Byte)
        ' Datatable aufbauen
        Dim AEigner As String
        ' Maps the owner choice to an SQL fragment appended to both queries. For example, 1 yields
        ' byt_Vertragseigner 1 or 3, 5 yields only byt_Vertragseigner=5, and 0 or anything above 9
        ' adds no restriction.
        Select Case bInhaber
            Case 0 ' alle
                AEigner = ""
            Case 1 ' Vertragseigner 1 und 3
                AEigner = " AND (byt_Vertragseigner=1 OR byt_Vertragseigner=3) "
            Case 2 ' Vertragseigner 2 und 3
                AEigner = " AND (byt_Vertragseigner=2 OR byt_Vertragseigner=3) "
            Case 3 ' Vertragseigner 1 und 2: Familie
                AEigner = " AND (byt_Vertragseigner=1 OR byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
            ' Values 4 to 9 are written into the SQL as a single equality, so bInhaber=7 filters
            ' on byt_Vertragseigner=7 only.
            Case 4 To 9
                AEigner = " AND (byt_Vertragseigner=" & bInhaber.ToString & ")" ' 'beide', ansonsten nur jeweilige Personen
            Case Else
                AEigner = ""
        End Select

        Dim Abfrage As String
        Abfrage = " SELECT  Vertrag.ID, Vertrag.txt_Vertragsbezeichnung, Vertrag.byt_Vertragseigner, Vertrag.lon_VArt, " & _
                  "Vertrag.txt_Vertragsnummer, Vertrag.dat_Vertragsende, Vertrag.dat_gekuendigtZum, " & _
                  "Vertrag.jn__autoverlaengerung,  " & _
                  "DetailVersicherung.txt_Beguenstigter, DetailVersicherung.byt_bBeguenstigter,  " & _
                  "Vertragspartner.txt_Firma1,  " & _
                  "Versicherung.txt_Selbstbeteiligung, Versicherung.txt_Tarif, Versicherung.txt_Bemerkung, " & _
                  "Versicherung.jn__VSunbegrenzt, Versicherung.txt_Leistungsintervall,   " & _
                  "Versicherung.txt_Deckung, Versicherung.wae_VersSumme1  " & _
                  "FROM  (((Vertrag INNER JOIN  " & _
                  "Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) INNER JOIN  " & _
                  "DetailVersicherung ON Vertrag.ID__Vertragsdetails = DetailVersicherung.ID) INNER JOIN  " & _
                  "Versicherung ON Vertrag.ID = Versicherung.ID__idVertrag)  " & _
                  "WHERE  Vertrag.ID__idKunde = {Guid {" & M_Prog.IDKunde.ToString & "}}  AND CStr(Vertrag.lon_VArt) LIKE '6%'  " & _
                  "AND Versicherung.Byt_lfdNr=1 " & AEigner

        ' The first load uses False as its flag. The second load below passes True, and the loop
        ' afterwards works on whatever rows Get_DT then holds.
        oVtrg.DT_aus_DB_fuellen(Abfrage, False)

        ' The VermVerb nominal amount is aliased as wae_VersSumme1 so that these rows offer the
        ' same sum column name as the insurance rows above.
        Abfrage = " SELECT  Vertrag.ID, Vertrag.txt_Vertragsbezeichnung, Vertrag.byt_Vertragseigner, Vertrag.lon_VArt, " & _
                  "Vertrag.txt_Vertragsnummer, Vertrag.dat_Vertragsende, Vertrag.dat_gekuendigtZum, " & _
                  "Vertrag.jn__autoverlaengerung,  " & _
                  "Vertragspartner.txt_Firma1,  " & _
                  "VermVerb.wae_Nominalbetrag As wae_VersSumme1  " & _
                  "FROM  ((Vertrag INNER JOIN  " & _
                  "Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) INNER JOIN  " & _
                  "VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID)  " & _
                  "WHERE  Vertrag.ID__idKunde = {Guid {" & M_Prog.IDKunde.ToString & "}}  " & _
                  "AND CStr(Vertrag.lon_VArt) LIKE '104%'" & AEigner
        oVtrg.DT_aus_DB_fuellen(Abfrage, True)

        ' Neue Spalten bereitstellen; alle Jahresbeträge werden zu 'wae_JahrBetrag' addiert
        If Not oVtrg.Get_DT.Columns.Contains("Kat1") Then
            oVtrg.Get_DT.Columns.Add("Kat1", GetType(String))
        End If
        If Not oVtrg.Get_DT.Columns.Contains("Kat2") Then
            oVtrg.Get_DT.Columns.Add("Kat2", GetType(String))
        End If
        If Not oVtrg.Get_DT.Columns.Contains("BildKat") Then
            oVtrg.Get_DT.Columns.Add("BildKat", GetType(Integer))
        End If

        If Not oVtrg.Get_DT.Columns.Contains("wae_JahrBetrag") Then
            oVtrg.Get_DT.Columns.Add("wae_JahrBetrag", GetType(Double))
        End If

        ' Receives the category text from Get_VersichKategorien, which is overwritten for every
        ' row and never stored. Only Kat1 and BildKat reach the table.
        Dim sKat1 As Object = Nothing
        For Each dro As DataRow In oVtrg.Get_DT.Rows
            ' A fresh table object per contract row keeps the EinAus lookup separate from the
            ' contract table being iterated.
            Dim oE As New Class_DBTabelleZumAnzeigen("EinAus", M_Prog.oDB.Conn)

            ' Selects the contract's EinAus entries with JN__EinAus false whose period contains
            ' today. The bounds are strict, so an entry with DAT_AB equal to today or DAT_BIS
            ' equal to today is not counted.
            Abfrage = "SELECT  EinAus.wae_jahrBetrag  " & _
                      "FROM  EinAus  WHERE EinAus.ID__VERTRAG={Guid {" & _
                      dro("ID").ToString & "}} AND  (EinAus.DAT_AB Is Null Or EinAus.DAT_AB < " & Service.DatumInSQL(Today.Date) & _
                      ") AND  (EinAus.DAT_BIS Is Null Or EinAus.DAT_BIS > " & Service.DatumInSQL(Today.Date) & _
                      ") AND  EinAus.JN__EinAus=false "

            oE.DT_aus_DB_fuellen(Abfrage)
            For Each dro2 As DataRow In oE.Get_DT.Rows
                ' The first amount replaces DBNull and later ones are added. For example, 120 and
                ' 60 from two EinAus rows give wae_JahrBetrag 180, and a contract without entries
                ' keeps DBNull.
                If Not IsDBNull(dro("wae_JahrBetrag")) Then
                    dro("wae_jahrBetrag") += Service.AusDB(dro2("wae_jahrBetrag"), enDBextrasWIE.als_double) '  traditioneller Datentyp Double
                Else
                    dro("wae_JahrBetrag") = Service.AusDB(dro2("wae_JahrBetrag"), enDBextrasWIE.als_double)
                End If
            Next
            ' The row's Kat1 and BildKat items are passed ByRef, so VB writes the sort number and
            ' picture number back into the row. A 104… type falls outside 601000000–699999999 and
            ' gets "11" and BildKat 0.
            Get_VersichKategorien(CLng(dro("lon_VArt")), dro("kat1"), sKat1, dro("BildKat"))
        Next
    End Sub

    ''' <summary>
    ''' Builds and returns a separate table for the insurance report, not the shared oVtrg. It holds
    ''' one row per Versicherung entry of each insurance contract, enriched with payment totals,
    ''' interval text, person names, beneficiary, insured persons, category and, for one pension
    ''' type, extra memo lines.
    ''' </summary>
    Public Function DT_aus_DB_fuellen_Versicherungen_fuer_Report(ByVal bInhaber As Byte) As DataTable
        ' Datatable aufbauen
        ' Für die Vorschau im Programm

        ' Vertragseigner
        Dim AEigner As String
        ' Same owner mapping as DT_aus_DB_fuellen_Versicherungen; the fragment is appended before
        ' ORDER BY.
        Select Case bInhaber
            Case 0 ' alle
                AEigner = ""
            Case 1 ' Vertragseigner 1 und 3
                AEigner = " AND (byt_Vertragseigner=1 OR byt_Vertragseigner=3) "
            Case 2 ' Vertragseigner 2 und 3
                AEigner = " AND (byt_Vertragseigner=2 OR byt_Vertragseigner=3) "
            Case 3 ' Vertragseigner 1 und 2: Familie
                AEigner = " AND (byt_Vertragseigner=1 OR byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
            Case 4 To 9
                AEigner = " AND (byt_Vertragseigner=" & bInhaber.ToString & ")" ' 'beide', ansonsten nur jeweilige Personen
            Case Else
                AEigner = ""
        End Select

        ' SQL
        Dim ASQL As String
        ' No byt_lfdNr restriction here, so a contract with three Versicherung rows yields three
        ' report rows, sorted by type and then running number.
        ASQL = " SELECT  Vertrag.ID, Vertrag.txt_Vertragsbezeichnung, Vertrag.byt_Vertragseigner, Vertrag.lon_VArt, " & _
               "Vertrag.txt_Vertragsnummer, Vertrag.dat_Vertragsbeginn, Vertrag.dat_Vertragsende, Vertrag.dat_gekuendigtZum, " & _
               "Vertrag.txt_KueMoeglZum, Vertrag.jn__autoverlaengerung, Vertrag.mem_Memo,  " & _
               "Vertrag.dat_KuendFruehestens, Vertrag.byt_KuendigungsfristMon, Vertrag.dat_gekuendigtAm, Vertrag.dat_gekuendigtZum, " & _
               "Vertrag.txt_KueMoeglZum,  " & _
               "DetailVersicherung.byt_bBeguenstigter, DetailVersicherung.txt_Beguenstigter, " & _
               "DetailVersicherung.byt_bVersichertePersonen, " & _
                "DetailVersicherung.wae_RenteErwMindg, DetailVersicherung.wae_RenteOhneWE, DetailVersicherung.wae_RenteMitWE, " & _
                "DetailVersicherung.dat_RegelAltersGrenze, " & _
               " Vertragspartner.txt_Firma1,  " & _
               "Versicherung.txt_Selbstbeteiligung, Versicherung.txt_Tarif, Versicherung.txt_Bemerkung, " & _
               "Versicherung.jn__VSunbegrenzt, Versicherung.txt_Leistungsintervall, Versicherung.byt_lfdnr,  " & _
               "Versicherung.txt_Deckung, Versicherung.wae_VersSumme1, Versicherung.dbl_Dynamik  " & _
               "FROM  (((Vertrag INNER JOIN  " & _
               "Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) INNER JOIN  " & _
               "DetailVersicherung ON Vertrag.ID__Vertragsdetails = DetailVersicherung.ID) INNER JOIN  " & _
               "Versicherung ON Vertrag.ID = Versicherung.ID__idVertrag)  " & _
               "WHERE  Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}} " & _
               " AND  CSTR(Vertrag.lon_VArt) like '6%' " & AEigner & _
               " ORDER BY Vertrag.lon_VArt, Versicherung.byt_lfdNr "
        ' Datatable
        Dim oVTRG As New Class_DBTabelleZumAnzeigen("Vertrag", M_Prog.oDB.Conn)
        ' This call passes only the SQL, without the flag used with the shared table object.
        oVTRG.DT_aus_DB_fuellen(ASQL)

        ' Neue Spalten einfügen
        oVTRG.Get_DT.Columns.Add("MyIntervall", GetType(String))
        ' These columns are added unconditionally. That works because oVTRG is a new object
        ' created in this call, so the columns cannot exist yet.
        oVTRG.Get_DT.Columns.Add("MyVIName", GetType(String))
        oVTRG.Get_DT.Columns.Add("MyAutoVvl", GetType(String))
        oVTRG.Get_DT.Columns.Add("MyBeguenstigter", GetType(String))
        oVTRG.Get_DT.Columns.Add("MyVersichert", GetType(String))
        oVTRG.Get_DT.Columns.Add("sKat1", GetType(String))
        oVTRG.Get_DT.Columns.Add("Kat1", GetType(Integer))
        oVTRG.Get_DT.Columns.Add("wae_Betrag", GetType(Double))
        oVTRG.Get_DT.Columns.Add("wae_JahrBetrag", GetType(Double))
        oVTRG.Get_DT.Columns.Add("BYT_IntervallAllMon", GetType(Byte))
        oVTRG.Get_DT.Columns.Add("txt_Text", GetType(String))

        ' Receives BildKat from Get_VersichKategorien and is discarded, since this table has no
        ' BildKat column.
        Dim oBildKat As Object = Nothing
        ' Each row is handled in its own Try, so an error in one row is reported and the loop
        ' continues with the next row. That row keeps whatever was filled before the failure.
        For Each dro As DataRow In oVTRG.Get_DT.Rows
            Try
                ' Beträge addieren
                Dim oE2 As New Class_DBTabelleZumAnzeigen("EinAus", M_Prog.oDB.Conn)
                ' Datatable aufbauen - aus 2 Tabellen
                Dim sSQL2 As String = "SELECT  Listen.txt_kategorie, EinAus.DAT_AB, EinAus.DAT_BIS, " & _
                             "EinAus.wae_jahrBetrag, EinAus.WAE_BETRAG, EinAus.BYT_INTERVALLALLMON, " & _
                             "Listen.txt_text  " & _
                             "FROM  (EinAus INNER JOIN        Listen ON EinAus.byt_Zahlungsart = Listen.lon_IdentNr)  " & _
                             "WHERE Listen.txt_kategorie='Zahlungsart' AND " & _
                             " EinAus.ID__VERTRAG={Guid {" & dro("ID").ToString & "}} AND " & _
                             " (EinAus.DAT_AB Is Null Or EinAus.DAT_AB < " & Service.DatumInSQL(Today.Date) & _
                             ") AND  (EinAus.DAT_BIS Is Null Or EinAus.DAT_BIS > " & Service.DatumInSQL(Today.Date) & _
                             ") AND  EinAus.JN__EinAus=false "
                ' The EinAus entries are joined to Listen on the payment type, so only entries
                ' with a 'Zahlungsart' list entry are counted. The date and JN__EinAus conditions
                ' match those of DT_aus_DB_fuellen_Versicherungen.
                oE2.DT_aus_DB_fuellen(sSQL2)
                ' Amounts are summed as in DT_aus_DB_fuellen_Versicherungen, for example 25 and 15
                ' monthly give wae_Betrag 40.
                For Each dro2 As DataRow In oE2.Get_DT.Rows
                    If Not IsDBNull(dro("wae_Betrag")) Then
                        dro("wae_Betrag") += Service.AusDB(dro2("wae_Betrag"), enDBextrasWIE.als_double) '  traditioneller Datentyp Double
                    Else
                        dro("wae_Betrag") = Service.AusDB(dro2("wae_Betrag"), enDBextrasWIE.als_double)
                    End If
                    If Not IsDBNull(dro("wae_JahrBetrag")) Then
                        dro("wae_jahrBetrag") += Service.AusDB(dro2("wae_jahrBetrag"), enDBextrasWIE.als_double) '  traditioneller Datentyp Double
                    Else
                        dro("wae_JahrBetrag") = Service.AusDB(dro2("wae_JahrBetrag"), enDBextrasWIE.als_double)
                    End If
                    ' Interval and payment text are overwritten on each pass, so with several
                    ' entries the last one returned wins.
                    dro("byt_IntervallAllMon") = dro2("byt_IntervallAllMon")
                    dro("txt_Text") = dro2("txt_Text")
                Next

                ' Weitere Spalten füllen
                dro("MyVIName") = M_Prog.oPersonen.Get_Name(CByte(dro("byt_Vertragseigner")))

                ' A DBNull interval is not numeric and leaves an empty interval text.
                If IsNumeric(dro("byt_IntervallAllMon")) Then
                    dro("myIntervall") = M_EinAus.GetIntervall(CByte(dro("byt_IntervallAllMon")))
                Else
                    dro("myIntervall") = ""
                End If

                ' The flag column holds a database boolean; only True produces the extension text.
                dro("myAutoVvl") = IIf(dro("jn__autoverlaengerung") = True, "autom. Vertragsverlängerung", "")

                ' The stored value is divided by 100, so 1.5 becomes 0.015 in the report row.
                If IsNumeric(dro("dbl_dynamik")) Then ' Kommazahl, z.B. 1.5 - aus URZ stammt 1.5 daher kann dieser wert in MB82 so eintragen und muss übersetzt werden
                    dro("dbl_dynamik") = dro("dbl_dynamik") / 100
                End If

                ' An empty deductible stays empty; otherwise the text gets an "SB: " prefix, for
                ' example "150 EUR" becomes "SB: 150 EUR".
                dro("txt_Selbstbeteiligung") = IIf(dro("txt_Selbstbeteiligung").ToString = "", "", "SB: " & dro("txt_Selbstbeteiligung").ToString)

                ' Beneficiary number 0 means the free text is used; any other number is looked up
                ' as a person name. If the number is DBNull, MyBeguenstigter stays DBNull.
                If IsNumeric(dro("byt_bBeguenstigter")) Then
                    If dro("byt_bBeguenstigter") = 0 Then
                        If dro("txt_Beguenstigter").ToString = "" Then
                            dro("MyBeguenstigter") = ""
                        Else
                            dro("myBeguenstigter") = "Begünstigt: " + dro("txt_Beguenstigter") ' Text
                        End If
                    Else
                        dro("myBeguenstigter") = "Begünstigt: " + M_Prog.oPersonen.Get_Name(CByte(dro("byt_bBeguenstigter"))) ' Nummer
                    End If
                End If

                ' Numbers 1 to 9 are person numbers resolved by name, while 11, 12 and 13 are
                ' fixed texts. Values 10 and above 13 set nothing, so MyVersichert stays DBNull.
                Dim bVP As Object = Service.AusDB(dro("byt_bVersichertePersonen"), enDBextrasWIE.als_byte)
                If bVP = 0 Then
                    dro("myVersichert") = ""
                Else
                    ' bVP is an Object holding a byte, so these comparisons run late-bound.
                    If bVP >= 1 AndAlso bVP <= 9 Then
                        dro("myVersichert") = M_Prog.oPersonen.Get_Name(CByte(dro("byt_bVersichertePersonen")))
                    Else
                        If bVP = 11 Then
                            dro("myVersichert") = "Versicherungsnehmer und Kinder"
                        Else
                            If bVP = 12 Then
                                dro("myVersichert") = "gesamte Familie"
                            Else
                                If bVP = 13 Then
                                    dro("myVersichert") = "andere Person(en)"
                                End If
                            End If
                        End If
                    End If
                End If

                ' Writes the sort number into the Kat1 column and the category text into sKat1
                ' through ByRef copy-back on the row items.
                Get_VersichKategorien(CLng(dro("lon_VArt")), dro("Kat1"), dro("sKat1"), oBildKat)

                ' Only this exact type number gets the pension details. Other numbers in
                ' 603010000–603019999 still count as category "Rente" but get no memo lines.
                If dro("lon_VArt") = 603010000 Then ' Private Rentenversicherung
                    If dro("mem_memo").ToString <> "" Then
                        dro("mem_memo") += vbCrLf
                    End If
                    dro("mem_memo") += "Regulärer Rentenbeginn: " & CDate(Service.AusDB(dro("dat_RegelAltersGrenze"), enDBextrasWIE.als_date)).ToShortDateString & vbCrLf & _
                                       "Rente mit weiterer Einzahlung: ca. " & FormatNumber(Service.AusDB(dro("wae_RenteMitWE"), enDBextrasWIE.als_double)) & vbCrLf & _
                                       "Rente ohne weitere Einzahlung: ca. " & FormatNumber(Service.AusDB(dro("wae_RenteOhneWE"), enDBextrasWIE.als_double)) & vbCrLf & _
                                       "Rente bei voller Erwerbsminderung: " & FormatNumber(Service.AusDB(dro("wae_RenteErwMindg"), enDBextrasWIE.als_double))
                End If
            Catch ex As Exception
                ' Reports the exception with the method name as context and lets the loop go on.
                Class_Fehler.Fehler(ex, "Class_Vertraege > ..Versicherungen_fuer_Report")
            End Try
        Next
        ' Returns the table of the local object; the shared oVtrg is left unchanged.
        Return oVTRG.Get_DT
    End Function

    ''' <summary>
    ''' Maps a contract type number to a sort number string, a category text and a picture number,
    ''' all returned through ByRef Object parameters. For example, 605123000 gives "6", "Auto, KFZ",
    ''' 6 and 699000000 gives "10", "Sonstige", 0.
    ''' </summary>
    Private Sub Get_VersichKategorien(ByVal VArt As Long, ByRef SortNr As Object, ByRef sKat As Object, ByRef BildKat As Object)
        ' Sortnr und Text der Versicherung
        Select Case VArt
            Case 601000000 To 601999999 ' Privat Haftpflicht
                SortNr = "1"
                sKat = "Haftpflichtversicherungen (ohne KFZ)"
                BildKat = 1
            Case 602000000 To 602999999 ' Kranken
                SortNr = "2"
                sKat = "Kranken- und Pflegeversicherungen"
                BildKat = 2
            ' This range starts at 603020000, and the pension range below starts at 603010000. So
            ' 603000000–603009999 matches neither and ends in Case Else with "11" and "-".
            Case 603020000 To 603999999 ' Unfall Risikolebensversicherungen
                SortNr = "3"
                sKat = "Unfall, Krankheit, Risikoleben, Arbeitslosigkeit"
                BildKat = 3
            Case 603010000 To 603019999 ' Rente
                SortNr = "4"
                sKat = "Rente"
                BildKat = 4
            Case 604000000 To 604999999 ' Hausrat, Wohngebäude, Immobilien
                SortNr = "5"
                sKat = "Haus, Wohnung, Inventar"
                BildKat = 5
            Case 605000000 To 605999999 ' Kfz
                SortNr = "6"
                sKat = "Auto, KFZ"
                BildKat = 6
            Case 606000000 To 606999999 ' Rechtsschutz
                SortNr = "7"
                sKat = "Rechtsschutz"
                BildKat = 7
            Case 607000000 To 607999999 ' Reise
                SortNr = "8"
                sKat = "Reise, Urlaub"
                BildKat = 8
            Case 608000000 To 608999999 ' gewerbe
                SortNr = "9"
                sKat = "Gewerbe"
                BildKat = 9
            ' Sort numbers are strings, so a string sort of Kat1 would order "10" and "11" before
            ' "2".
            Case 609000000 To 699999999 ' Sonstige
                SortNr = "10"
                sKat = "Sonstige"
                BildKat = 0
            ' Every number outside 601000000–699999999, including 603000000–603009999, lands here.
            Case Else
                SortNr = "11"
                sKat = "-"
                BildKat = 0
        End Select

    End Sub

    ''' <summary>
    ''' Reloads the shared table with only the names and numbers of the current customer's contracts
    ''' with the given partner. Columns other loaders provide are absent afterwards.
    ''' </summary>
    Public Sub DT_aus_DB_fuellen_Vertragspartnerversion(ByVal id_VP As Guid)
        Dim ASQL As String = " SELECT txt_Vertragsbezeichnung, txt_Vertragsnummer " & _
        " FROM Vertrag " & _
        " WHERE Vertrag.ID__Vertragspartner = {Guid {" & id_VP.ToString & "}} " & _
        "AND Vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}"
        oVtrg.DT_aus_DB_fuellen(ASQL, False)
    End Sub

    ''' <summary>
    ''' Builds the contract list report from DT_aus_DB_fuellen_MitVP. It filters rows by owner and,
    ''' unless AlleVertraege is set, by the current date. Mode 1 opens the designer and mode 2 the
    ''' preview dialog, and both return Nothing. Mode 3 returns the report for a combined document
    ''' without showing any form.
    ''' </summary>
    Public Function Report_Vertraege(ByVal b1Designer2Einzel3GesDoku As Byte, ByVal bInhaber As Byte, ByVal AlleVertraege As Boolean, ByVal ASortNach12 As Byte) As XtraReport
        ' ASortNach12: 1=Kategorie, 2=Vertragspartner
        Dim sReport As String = ""
        Dim FormWarten As Form_warten
        Dim oDV As DataView
        Dim sFilter As String

        ' The wait form exists only outside mode 3. The matching Ende call below uses the same
        ' condition.
        If Not b1Designer2Einzel3GesDoku = 3 Then
            FormWarten = New Form_warten("Vorschau wird erstellt ...", True)
            FormWarten.Show()
            FormWarten.Refresh()
        End If
        ' Datatable aufbauen
        DT_aus_DB_fuellen_MitVP()

        ' Eigner
        sFilter = ""
        ' DataView filter version of the owner mapping. Case 0 and values above 9 leave the filter
        ' empty, which shows all rows.
        Select Case bInhaber
            Case 0 ' alle
            Case 1 ' Vertragseigner 1 und 3
                sFilter = "(byt_Vertragseigner=1 OR byt_Vertragseigner=3)"
            Case 2 ' Vertragseigner 2 und 3
                sFilter = "(byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
            Case 3 ' Vertragseigner 1 und 2: Familie
                sFilter = "(byt_Vertragseigner=1 OR byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
            Case 4 To 9
                sFilter = "(byt_Vertragseigner=" & bInhaber.ToString & ")" ' 'beide', ansonsten nur jeweilige Personen
        End Select

        ' nur aktuelle Daten im Bericht
        If AlleVertraege = False Then
            If Not sFilter = "" Then
                sFilter &= " AND "
            End If

            ' " AND " is inserted only when an owner condition exists. For example, bInhaber=2
            ' with AlleVertraege False gives "(byt_Vertragseigner=2 OR byt_Vertragseigner=3) AND
            ' ((dat_Vertragsende …) AND … )".
            sFilter &= " ((dat_Vertragsende is Null OR dat_Vertragsende >= " & Service.DatumInSQL(Today) & ")" ' Daten, die seit dem Vertragsende noch existieren auswählen
            sFilter &= " AND (dat_Vertragsbeginn is Null OR dat_Vertragsbeginn <= " & Service.DatumInSQL(Today) & ")"
            sFilter &= " AND (jn__geloescht = false) )" ' nur nicht gelöschte Verträge anzeigen
        End If

        ' The filter runs in memory on the loaded rows; CurrentRows excludes rows deleted in the
        ' table.
        oDV = New DataView(oVtrg.Get_DT, sFilter, "", DataViewRowState.CurrentRows)

        Report_Vertraege = New XtraReport
        ' Only 1 and 2 choose a layout file; any other value leaves sReport empty.
        If ASortNach12 = 1 Then
            sReport = "XRVertragKat.repx"
        End If
        If ASortNach12 = 2 Then
            sReport = "XRVertragVP.repx"
        End If

        ' Cleared before the layout load; whatever filter the loaded layout defines is what
        ' remains.
        Report_Vertraege.FilterString = ""

        ' The layout must be loaded before DataSource, parameters and footer text are set, because
        ' LoadLayout replaces the report definition.
        Report_Vertraege.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, sReport))
        oDV.Sort = ""
        Report_Vertraege.DataSource = oDV
        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)

        ' Report der Personen - aus dem Report selbst aufrufen weil im Doku-Designer sichtbar
        CType(Report_Vertraege.Bands("PageFooter"), DevExpress.XtraReports.UI.PageFooterBand).Controls("xrPersonen").Text = M_Prog.oPersonen.VertragsinhaberText

        ' 2. Programmdatum an Report übergeben
        Report_Vertraege.Parameters(0).Value = Today

        ' Personen an Report als Report Paramenter übergeben
        Report_Vertraege.Parameters("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaber)

        ' Parameter für Standard-Reportkopfzeileien
        Class_Report.StandardReportParameter(Report_Vertraege)

        ' Called after the standard parameters so that the demo watermark applies to the fully
        ' prepared report.
        Class_Report.SetTextWatermarkInDemoversion(Report_Vertraege)

        ' Closes the wait form before any designer or preview dialog opens.
        If Not b1Designer2Einzel3GesDoku = 3 Then
            FormWarten.Ende()
        End If

        ' Only mode 3 returns the report object; in every other case the report lives only as long
        ' as the dialog shown here.
        Select Case b1Designer2Einzel3GesDoku
            Case 1 ' modal öffnen bei mir (Entwicklung)
                Report_Vertraege.ShowDesignerDialog()
                Return Nothing

            ' The preview form is shown modally, then closed and disposed before returning.
            Case 2 ' nicht modal, zeigt aufrufenden Option Screen wieder an
                Report_Vertraege.ShowPreviewMarginLines = False
                Dim fPReport As New Form_Druckvorschau(Report_Vertraege, True, False)
                fPReport.ShowDialog()
                fPReport.Close()
                fPReport.Dispose()
                Return Nothing

            Case 3 ' Reportobjekt zurückgeben
                Return Report_Vertraege

            Case Else
                Return Nothing

        End Select
    End Function

    ''' <summary>
    ''' Builds the insurance report from DT_aus_DB_fuellen_Versicherungen_fuer_Report. Mode 3
    ''' returns the report. Every other mode shows either the designer, if chosen in development
    ''' mode, or the preview dialog.
    ''' </summary>
    Public Function Report_Versicherungen(ByVal b1Designer2Einzel3GesDoku As Byte, ByVal bInhaber As Byte) As XtraReport
        Dim sReport As String = ""
        Dim FormWarten As Form_warten
        Dim oDT As DataTable

        ' As in Report_Vertraege, the wait form is created only outside mode 3.
        If Not b1Designer2Einzel3GesDoku = 3 Then
            FormWarten = New Form_warten("Vorschau wird erstellt ...", True)
            FormWarten.Show()
            FormWarten.Refresh()
        End If

        ' The table comes back from the method and is not stored in oVtrg.
        oDT = DT_aus_DB_fuellen_Versicherungen_fuer_Report(bInhaber)

        Report_Versicherungen = New XtraReport

        sReport = "XRVersicherungen.repx"

        Report_Versicherungen.FilterString = ""

        ' Layout first, then DataSource and parameters, for the same reason as in
        ' Report_Vertraege.
        Report_Versicherungen.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, sReport))
        Report_Versicherungen.DataSource = oDT
        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)

        ' 2. Programmdatum an Report übergeben
        Report_Versicherungen.Parameters(0).Value = Today

        ' Personen an Report als Report Paramenter übergeben
        Report_Versicherungen.Parameters("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaber)

        ' Parameter für Standard-Reportkopfzeileien
        Class_Report.StandardReportParameter(Report_Versicherungen)

        Class_Report.SetTextWatermarkInDemoversion(Report_Versicherungen)

        ' Mode 3 returns here, before the wait form handling, which only exists in the other
        ' modes.
        If b1Designer2Einzel3GesDoku = 3 Then
            Return Report_Versicherungen
        End If

        FormWarten.Ende()
        Dim bDesigner As Boolean = False
        ' The designer question appears only when M_Prog.Entwicklung is set; otherwise bDesigner
        ' stays False and the preview opens.
        If M_Prog.Entwicklung Then ' Bei Entwicklung und PF-Paket-Erstellung:
            If MessageBox.Show("Designer aufrufen?", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                bDesigner = True
            Else
                bDesigner = False
            End If
        End If

        If bDesigner = True Then
            Report_Versicherungen.ShowDesignerDialog()
            Return Nothing
        Else
            Report_Versicherungen.ShowPreviewMarginLines = False
            Dim fPReport As New Form_Druckvorschau(Report_Versicherungen, True, False)
            fPReport.ShowDialog()
            fPReport.Close()
            fPReport.Dispose()
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Exports the shared contract table to a new visible Excel workbook through late-bound COM. It
    ''' relies on an earlier DT_aus_DB_fuellen_MitVP call, since it reads txt_Firma1, txt_text and
    ''' the date and deletion columns without loading them.
    ''' </summary>
    Public Sub Report_Vertraege_EXCEL(ByVal bInhaber As Byte, ByVal AlleVertraege As Boolean, ByVal ASortNach12 As Byte)

        Dim ExcelAWorkbookObj As Object
        Dim ExcelASheetObj As Object
        Dim ExcelASpreadsheetObj As Object
        Try
            Dim sFilter As String

            ' Eigner
            sFilter = ""
            ' Same owner mapping as Report_Vertraege except case 3.
            Select Case bInhaber
                Case 0 ' alle
                Case 1 ' Vertragseigner 1 und 3
                    sFilter = "(byt_Vertragseigner=1 OR byt_Vertragseigner=3)"
                Case 2 ' Vertragseigner 2 und 3
                    sFilter = "(byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
                Case 3 ' Vertragseigner 1 und 2: Familie
                    ' Written as < 4, which also lets byt_Vertragseigner 0 through, unlike the
                    ' explicit 1, 2, 3 list in the report methods.
                    sFilter = "(byt_Vertragseigner < 4)"
                Case 4 To 9
                    sFilter = "(byt_Vertragseigner=" & bInhaber.ToString & ")" ' 'beide', ansonsten nur jeweilige Personen
            End Select

            ' nur aktuelle Daten im Bericht
            If AlleVertraege = False Then
                If Not sFilter = "" Then
                    sFilter &= " AND "
                End If

                sFilter &= " ((dat_Vertragsende is Null OR dat_Vertragsende >= " & Service.DatumInSQL(Today) & ")" ' Daten, die seit dem Vertragsende noch existieren auswählen
                sFilter &= " AND (dat_Vertragsbeginn is Null OR dat_Vertragsbeginn <= " & Service.DatumInSQL(Today) & ")"
                sFilter &= " AND (jn__geloescht = false) )" ' nur nicht gelöschte Verträge anzeigen
            End If

            ' Datatable erzeugen
            Dim oDV As New DataView(oVtrg.Get_DT, sFilter, "", DataViewRowState.CurrentRows)
            ' A DataView created with New is never Nothing, so this exit does not trigger; an
            ' empty filter result gives Count 0 and only the header row.
            If oDV Is Nothing Then Exit Sub

            ' Excel starten, OLE starten
            Try
                ' CreateObject starts Excel through COM; if it is not installed, the call throws
                ' and the catch below shows a message instead.
                ExcelASpreadsheetObj = CreateObject("Excel.application")
                If ExcelASpreadsheetObj Is Nothing Then Class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden") : Exit Sub
            Catch ex As Exception
                MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbNewLine & "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Forschrittsdialog anzeigen
            Dim ExcelForm As New Form_Fortschrittsdialog
            ' The progress dialog shows text per exported contract.
            ExcelForm.Aufruf("Daten werden exportiert")
            ' With 3 rows the maximum is 4 and the loop sets values 0, 1 and 2.
            ExcelForm.ProgressBar1.Maximum = oDV.Count + 1

            Try
                ' All member calls on these Object variables are late-bound, which needs Option
                ' Strict Off.
                With ExcelASpreadsheetObj
                    .Visible = True
                    ExcelAWorkbookObj = .Workbooks.Add
                    ExcelASheetObj = .ActiveSheet

                    ' Row 1 holds bold headers in columns 1 to 9 in the order the loop fills them.
                    ExcelASheetObj.Cells(1, 1).value = "Vertragsbezeichnung"
                    ExcelASheetObj.Cells(1, 1).font.bold = True
                    ExcelASheetObj.Cells(1, 2).value = "Vertragsnummer"
                    ExcelASheetObj.Cells(1, 2).font.bold = True
                    ExcelASheetObj.Cells(1, 3).value = "Vertragsinhaber"
                    ExcelASheetObj.Cells(1, 3).font.bold = True
                    ExcelASheetObj.Cells(1, 4).value = "Vertragspartner"
                    ExcelASheetObj.Cells(1, 4).font.bold = True
                    ExcelASheetObj.Cells(1, 5).value = "Vertragsbeginn"
                    ExcelASheetObj.Cells(1, 5).font.bold = True
                    ExcelASheetObj.Cells(1, 6).value = "Vertragsende"
                    ExcelASheetObj.Cells(1, 6).font.bold = True
                    ExcelASheetObj.Cells(1, 7).value = "gekündigt zum"
                    ExcelASheetObj.Cells(1, 7).font.bold = True
                    ExcelASheetObj.Cells(1, 8).value = "gelöschter Vertrag"
                    ExcelASheetObj.Cells(1, 8).font.bold = True
                    ExcelASheetObj.Cells(1, 9).value = "Kategorie"
                    ExcelASheetObj.Cells(1, 9).font.bold = True

                    ' View row i goes to sheet row i + 2, so the first contract lands in row 2
                    ' below the header.
                    For i = 0 To oDV.Count - 1
                        If Not oDV.Item(i)("txt_Vertragsbezeichnung") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 1).value = oDV.Item(i)("txt_Vertragsbezeichnung").ToString
                        End If

                        If Not oDV.Item(i)("txt_vertragsnummer") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 2).value = oDV.Item(i)("txt_vertragsnummer").ToString
                        End If

                        ' The owner number is written as the person's name, not as the number.
                        If Not oDV.Item(i)("byt_Vertragseigner") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 3).value = M_Prog.oPersonen.Get_Name(CByte(oDV.Item(i)("byt_Vertragseigner")))
                        End If

                        If Not oDV.Item(i)("txt_Firma1") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 4).value = oDV.Item(i)("txt_Firma1").ToString
                        End If

                        If Not oDV.Item(i)("dat_Vertragsbeginn") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 5).value = CDate(oDV.Item(i)("dat_Vertragsbeginn")).ToShortDateString
                        End If

                        If Not oDV.Item(i)("dat_Vertragsende") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 6).value = CDate(oDV.Item(i)("dat_Vertragsende")).ToShortDateString
                        End If

                        If Not oDV.Item(i)("dat_gekuendigtZum") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 7).value = CDate(oDV.Item(i)("dat_gekuendigtZum")).ToShortDateString
                        End If

                        If Not oDV.Item(i)("jn__geloescht") Is DBNull.Value Then
                            ' The boolean becomes "gelöscht" or an empty cell.
                            ExcelASheetObj.Cells(i + 2, 8).value = IIf(oDV.Item(i)("jn__geloescht") = True, "gelöscht", "")
                        End If

                        If Not oDV.Item(i)("txt_text") Is DBNull.Value Then
                            ExcelASheetObj.Cells(i + 2, 9).value = oDV.Item(i)("txt_text").ToString
                        End If


                        ' The bar shows the index of the row just written.
                        ExcelForm.ProgressBar1.Value = i
                        ExcelForm.TextErgaenzen(oDV.Item(i)("txt_Vertragsbezeichnung").ToString)
                    Next
                End With

            Catch ex As Exception
                ExcelForm.Close()
                ExcelForm.Dispose()
                Class_Fehler.Fehler(ex, "Class_Vertraege > Report_Vertraege_Excel")
            End Try
            ' Deklarierte Objekte wieder freigeben
            ExcelAWorkbookObj = Nothing
            ' Setting the references to Nothing drops this method's hold on the COM objects; the
            ' workbook stays open in the visible Excel.
            ExcelASheetObj = Nothing
            ExcelASpreadsheetObj = Nothing
            ExcelForm.Close()
            ExcelForm.Dispose()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Vertraege > Report_Vertraege_Excel")
        End Try
    End Sub

    ''' <summary>
    ''' Loads contracts linked to the customer directly or through VermVerb, and shows them in a
    ''' data grid before building the details report. Modes behave as in Report_Vertraege. The
    ''' shared table is also reloaded, but the report uses only the local oVT.
    ''' </summary>
    Public Function Report_Vertraege_Details(ByVal b1Designer2Einzel3GesDoku As Byte, ByVal bInhaber As Byte, ByVal AlleVertraege As Boolean) As XtraReport
        Dim sReport As String = ""
        Dim FormWarten As Form_warten
        Dim sFilter As String

        ' Same wait form rule as the other report methods.
        If Not b1Designer2Einzel3GesDoku = 3 Then
            FormWarten = New Form_warten("Vorschau wird erstellt ...", True)
            FormWarten.Show()
            FormWarten.Refresh()
        End If
        ' Datatable aufbauen
        DT_aus_DB_fuellen_MitVP()

        ' Separate table object so the details query does not replace the shared oVtrg contents.
        Dim oVT As New Class_DBTabelleZumAnzeigen("Vertrag", M_Prog.oDB.Conn)
        Dim ASQL As String

        ASQL = " SELECT   Vertrag.txt_Vertragsbezeichnung, Vertrag.txt_Vertragsnummer, " & _
               "Vertrag.byt_Vertragseigner, Vertrag.lon_VArt, Vertrag.jn__geloescht,  " & _
               "Vertrag.dat_Vertragsbeginn, Vertrag.dat_Vertragsende, Vertrag.dat_gekuendigtZum,  " & _
               "VermVerb.txt_Bezeichnung,  Vertragspartner.txt_Firma1  " & _
               "FROM  ((Vertrag INNER JOIN  " & _
               "Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) LEFT OUTER JOIN  " & _
               "VermVerb ON Vertrag.ID__VermVerb = VermVerb.ID) "
        ' A contract matches through the VermVerb customer or the Vertrag customer, and deleted
        ' contracts are left out either way. Contracts without VermVerb can only match through
        ' the second branch.
        ASQL &= " WHERE (vermverb.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}" & _
                " OR vertrag.ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}})" & _
                " AND Vertrag.jn__geloescht=false" ' nur nicht gelöschte Verträge anzeigen

        ' Loads the rows that both the grid and the report's DataView use.
        oVT.DT_aus_DB_fuellen(ASQL)
        ' The grid opens modally, so the report is built only after the user closes it.
        Dim oDG As New Form_DataGridView(oVT.Get_DT)
        oDG.ShowDialog()
        oDG.Dispose()

        ' Eigner
        sFilter = ""
        ' Owner mapping as in Report_Vertraege_EXCEL.
        Select Case bInhaber
            Case 0 ' alle
            Case 1 ' Vertragseigner 1 und 3
                sFilter = "(byt_Vertragseigner=1 OR byt_Vertragseigner=3)"
            Case 2 ' Vertragseigner 2 und 3
                sFilter = "(byt_Vertragseigner=2 OR byt_Vertragseigner=3)"
            Case 3 ' Vertragseigner 1 und 2: Familie
                ' As in the Excel export, this also admits owner 0.
                sFilter = "(byt_Vertragseigner<4)"
            Case 4 To 9
                sFilter = "(byt_Vertragseigner=" & bInhaber.ToString & ")" ' 'beide', ansonsten nur jeweilige Personen
        End Select

        ' nur aktuelle Daten im Bericht
        If AlleVertraege = False Then
            If Not sFilter = "" Then
                sFilter &= " AND "
            End If

            sFilter &= " ((dat_Vertragsende is Null OR dat_Vertragsende >= " & Service.DatumInSQL(Today) & ")" ' Daten, die seit dem Vertragsende noch existieren auswählen
            sFilter &= " AND (dat_Vertragsbeginn is Null OR dat_Vertragsbeginn <= " & Service.DatumInSQL(Today) & ")"
            sFilter &= " AND (jn__geloescht = false) )" ' nur nicht gelöschte Verträge anzeigen
        End If

        ' Always uses the same details layout file.
        Report_Vertraege_Details = New XtraReport
        sReport = "XRVertragDetails.repx"

        Report_Vertraege_Details.FilterString = ""

        ' The layout must have a PageFooter band with an xrPersonen control, the date as first
        ' parameter and FuerPersonen. Its data comes from oVT, loaded above, with the owner and
        ' date filters applied in memory as in Report_Vertraege.
        Report_Vertraege_Details.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, sReport))
        Report_Vertraege_Details.DataSource = New DataView(oVT.Get_DT, sFilter, "", DataViewRowState.CurrentRows)
        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sReport), True)

        ' Report der Personen - aus dem Report selbst aufrufen weil im Doku-Designer sichtbar
        CType(Report_Vertraege_Details.Bands("PageFooter"), DevExpress.XtraReports.UI.PageFooterBand).Controls("xrPersonen").Text = M_Prog.oPersonen.VertragsinhaberText

        ' 2. Programmdatum an Report übergeben
        Report_Vertraege_Details.Parameters(0).Value = Today

        ' Personen an Report als Report Paramenter übergeben
        Report_Vertraege_Details.Parameters("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaber)

        ' Parameter für Standard-Reportkopfzeileien
        Class_Report.StandardReportParameter(Report_Vertraege_Details)

        Class_Report.SetTextWatermarkInDemoversion(Report_Vertraege_Details)

        If Not b1Designer2Einzel3GesDoku = 3 Then
            FormWarten.Ende()
        End If

        ' Same mode handling as Report_Vertraege.
        Select Case b1Designer2Einzel3GesDoku
            Case 1 ' modal öffnen bei mir (Entwicklung)
                Report_Vertraege_Details.ShowDesignerDialog()
                Return Nothing

            Case 2 ' nicht modal, zeigt aufrufenden Option Screen wieder an
                Report_Vertraege_Details.ShowPreviewMarginLines = False
                Dim fPReport As New Form_Druckvorschau(Report_Vertraege_Details, True, False)
                fPReport.ShowDialog()
                fPReport.Close()
                fPReport.Dispose()
                Return Nothing

            Case 3 ' Reportobjekt zurückgeben
                Return Report_Vertraege_Details

            Case Else
                Return Nothing

        End Select
    End Function

    ''' <summary>
    ''' For the given customer, it moves contract end dates with their reminder appointment and
    ''' EinAus end dates to the next extension date. When the earliest cancellation date is set and
    ''' no cancellation exists, it also advances that date. Each row's values are fed into one
    ''' reused Class_Vertrag, which computes the new dates.
    ''' </summary>
    Public Sub Vertragsverlaengerung(ByVal ID_Kunde As Guid)
        ' Die ID_Kunde bezieht sich auf das aktivierte Kundenprogramm
        Try
            ' Alle Alarmtermine für die Vertragsverlängerung besuchen. Wenn die Kündigungsfrist abgelaufen ist,realisiere die Kündigung und setze für den nächsten Termin den neuen fälligen Alarmtermin
            Dim Abfrage As String
            ' Running totals of affected rows from the UPDATE calls below.
            Dim iZeilenTermine As Integer = 0
            Dim iZeilenEinAus As Integer = 0
            Dim objErgebnis As Integer
            ' Holds the selected contract and appointment rows; the updates below go directly to
            ' the database, not through this table.
            Dim oVert As New Class_DBTabelle("Vertrag", M_Prog.oDB.Conn)

            ' The condition on Termine.byt_lfdNr in WHERE discards contracts without a matching
            ' appointment, so despite the LEFT OUTER JOIN only contracts with an appointment of
            ' running number 3 are processed.
            Abfrage = " SELECT Termine.ID__idVertrag, Termine.byt_lfdNr, Vertrag.ID, Vertrag.ID__idKunde, " & _
            "Termine.ID AS IDTermin, Termine.dat_Datum, Termine.jn__erledigt, Termine.txt_sText, " & _
            "Vertrag.jn__autoverlaengerung,  Vertrag.dat_Vertragsende, Vertrag.dat_gekuendigtZum, " & _
            "Vertrag.dat_gekuendigtAm, Vertrag.byt_KuendigungsfristMon, Vertrag.dat_KuendFruehestens, " & _
            "Vertrag.txt_KueMoeglZum  " & _
            "FROM (Vertrag LEFT OUTER JOIN  " & _
            "Termine ON Vertrag.ID = Termine.ID__idVertrag) " & _
            "WHERE Termine.byt_lfdNr = 3 AND Vertrag.id__IDKunde={Guid {" & ID_Kunde.ToString & "}}"

            ' The rows are read once; later updates do not refresh them, so each row keeps its
            ' values from before this run.
            oVert.DT_aus_DB_fuellen(Abfrage, False)

            ' One instance serves all rows, so Kuendigungsdaten_setzen must run at the start of
            ' each pass before Verlaengerung or NaechsteKuendigungMoeglichBis is read. Otherwise
            ' those would still reflect the previous contract.
            Dim oV As New Class_Vertrag() ' ID unbekannt - nur Berechnnungen

            Dim oNeuesDatum As Object

            For Each oTR As DataRow In oVert.Get_DT.Rows
                ' Rechnen: neue Termine, Daten in Vertrag und Einausgaben ergänzen --------------
                oV.Kuendigungsdaten_setzen( _
                    CDate(Service.AusDB(oTR("dat_Vertragsende"), enDBextrasWIE.als_date)), _
                    CBool(oTR("jn__autoverlaengerung")), _
                    CStr(Service.AusDB(oTR("txt_KueMoeglZum"), enDBextrasWIE.als_datum)), _
                    CInt(IIf(IsDBNull(oTR("byt_KuendigungsfristMon")), -1, oTR("byt_KuendigungsfristMon"))), _
                    CDate(Service.AusDB(oTR("dat_KuendFruehestens"), enDBextrasWIE.als_date)), _
                    CDate(Service.AusDB(oTR("dat_gekuendigtAm"), enDBextrasWIE.als_date)), _
                    CDate(Service.AusDB(oTR("dat_gekuendigtZum"), enDBextrasWIE.als_date)))

                ' Nächste Vertragsverlängerung - falls nicht gekündigt ist. Falls schon gekündigt ist, bedeutet dies, daß neue(r) Termine zum Verlängerungsdatum, aber keine Neuberechnung und keine Vertragsverlängerung mehr erfolgt
                oNeuesDatum = oV.Verlaengerung
                ' A date above Date.MinValue means an extension applies; otherwise end date,
                ' appointment and EinAus stay as they are.
                If CDate(oNeuesDatum) > Date.MinValue Then
                    ' The old end date is taken from the unrefreshed row and is needed below to
                    ' find the EinAus entries that ended together with the contract.
                    Dim TerminAlt As Date = oTR("dat_Vertragsende") ' wird benötigt, um die Einzahlung vom Vortrag zu ändern oder einzutragen

                    ' Datum in Vertrag anpassen
                    Abfrage = "UPDATE Vertrag" & _
                    " SET dat_Vertragsende=" & Service.DatumInSQL(CDate(oNeuesDatum)) & " WHERE ID={Guid {" & oTR("ID").ToString & "}}"
                    ' The new end date is written to the contract.
                    iZeilenTermine += Class_DBCmd.db_ExecuteNonQuery(Abfrage, M_Prog.oDB.Conn)

                    ' Datum im Termin anpassen
                    Abfrage = "UPDATE Termine" & _
                    " SET dat_Datum=" & Service.DatumInSQL(CDate(oNeuesDatum)) & " WHERE ID={Guid {" & oTR("IDTermin").ToString & "}}"
                    ' The reminder appointment moves to the same new date, so it fires again at
                    ' the next extension.
                    iZeilenEinAus = iZeilenEinAus + Class_DBCmd.db_ExecuteNonQuery(Abfrage, M_Prog.oDB.Conn)

                    ' Verlängerungsdatum als neues Enddatum der Einausgabe eintragen
                    Abfrage = " Update EinAus" & _
                    " Set dat_Bis=" & Service.DatumInSQL(CDate(oNeuesDatum)) & _
                    " WHERE ID__Vertrag={Guid {" & oTR("ID").ToString & "}} " & _
                    " AND jn__EinAus=false " & _
                    " AND dat_BIS=" & Service.DatumInSQL(TerminAlt)
                    ' Only EinAus entries with JN__EinAus false whose dat_BIS equals the old
                    ' contract end are moved. For example, with an old end date of 31.12. and a
                    ' new end date of 31.12. one year later, an entry ending 30.06. stays
                    ' unchanged.
                    objErgebnis = Class_DBCmd.db_ExecuteNonQuery(Abfrage, M_Prog.oDB.Conn)
                End If

                ' Nächste Kündigung anpassen
                If Service.AusDB(oTR("dat_KuendFruehestens"), enDBextrasWIE.als_date) <> Date.MinValue And _
                    Service.AusDB(oTR("dat_gekuendigtZum"), enDBextrasWIE.als_date) = Date.MinValue Then
                    ' Reached only when dat_KuendFruehestens differs from Date.MinValue and
                    ' dat_gekuendigtZum equals it, as checked above.
                    oNeuesDatum = oV.NaechsteKuendigungMoeglichBis
                    ' A result of Date.MinValue leaves the stored date unchanged.
                    If CDate(oNeuesDatum) > Date.MinValue Then

                        ' Datum in Vertrag anpassen - Kündigung
                        Abfrage = "UPDATE Vertrag" & _
                        " SET dat_KuendFruehestens=" & Service.DatumInSQL(CDate(oNeuesDatum)) & " WHERE ID={Guid {" & oTR("ID").ToString & "}}"
                        Class_DBCmd.db_ExecuteNonQuery(Abfrage, M_Prog.oDB.Conn)
                    End If
                End If
            Next
            ' Releases the helper after all rows; an exception anywhere in the loop ends
            ' processing of the remaining rows and is passed to Class_Fehler.
            oV = Nothing

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Vertraege > Vertragsverlaengerung")
        End Try
    End Sub

End Class
