' Turns the customer's recurring income and expense definitions from the EinAus table into dated
' postings between _dAb and _dBis. It then adds one-off postings and irregular ones from
' Class_VVProdukte, and computes withholding tax and net amounts for them. Umsaetze runs the steps
' in a fixed order: build the filtered view DV_EinAus, expand each definition into DT_Umsaetze
' rows, append single postings, and finally compute taxes over the whole DT_Umsaetze, using up
' exemption orders loaded into DT_FStA. The period, owner, account and flag fields steer the SQL
' and the DataView filters of every step, and all steps share the progress dialog fw. Category and
' total sums are read back from DV_EinAus and DT_EinAus through the default Item property and
' Get_EASummen.
Partial Public Class Class_EinAus_Umsaetze

#Region "Fields"
    ''' <summary>
    ''' Raw EinAus rows loaded by gefilterteEinAusDataViewErzeugen; the instance created here is
    ''' replaced by the loaded table.
    ''' </summary>
    Private DT_EinAus As New DataTable
    ''' <summary>
    ''' View over DT_EinAus that carries the owner, account and flag filter. It is recreated after
    ''' loading, because the one made here points at the initial empty table.
    ''' Umsaetze_Erzeugen_ArtBer0u1u2 iterates it and the summing methods read it.
    ''' </summary>
    Private DV_EinAus As New DataView(DT_EinAus)
    ''' <summary>
    ''' Result table of generated postings, one row per payment date, with its schema set in the
    ''' constructor.
    ''' </summary>
    Private DT_Umsaetze As New DataTable
    ''' <summary>
    ''' Exemption orders of the customer, with the computed columns beansprucht and frei filled
    ''' while taxes are calculated.
    ''' </summary>
    Private DT_FStA As New DataTable
    ''' <summary>
    ''' Shared filter string, rebuilt from scratch in each method that uses it.
    ''' </summary>
    Private Filter As String = ""
    Private _dAb As Date
    Private _dBis As Date
    Private _bInhaber As Byte
    Private _sKontoNr As String
    Private _MitVarUmsaetze As Boolean
    ''' <summary>
    ''' 1 keeps only rows with jn__EinAus true, 2 only rows with it false, and any other value keeps
    ''' both.
    ''' </summary>
    Private _ein1aus2einaus0 As Byte
    ''' <summary>
    ''' When set, restricts rows to lon_Art values from 1 to 99.
    ''' </summary>
    Private _NurKapitalErtraege As Boolean
    ''' <summary>
    ''' When False, rows flagged jn__thesaurierend are excluded in the SQL.
    ''' </summary>
    Private _MitThesaurierende As Boolean
    ''' <summary>
    ''' Date-to-amount table of a dynamic contribution plan. It exists only while one ArtBer 1
    ''' definition is expanded and is set to Nothing afterwards.
    ''' </summary>
    Private Beitragsliste As Dictionary(Of Date, Double)
    ''' <summary>
    ''' Progress dialog updated by every step and closed and disposed in the Finally block of
    ''' Umsaetze.
    ''' </summary>
    Private fw As New Form_Fortschrittsdialog
#End Region

#Region "Properties"
    ''' <summary>Gibt die Liste mit allen erzeugten Umsätzen zurück</summary> 
    ''' <remarks>Die öffentlich zugängliche Eigenschaft 
    ''' <c>Get_DT_UMsaetze</c> ist ReadOnly nach Außen
    ''' </remarks>
    Public ReadOnly Property Get_DT_Umsaetze() As DataTable
        Get
            Get_DT_Umsaetze = DT_Umsaetze
        End Get
    End Property
    Public ReadOnly Property Get_DT_FStA() As DataTable
        Get
            ' Exposes the exemption orders with beansprucht and frei once ZAST_Abzug_in_Umsaetze
            ' has run.
            Get_DT_FStA = DT_FStA
        End Get
    End Property
    Public ReadOnly Property Get_DV_EinAus() As DataView
        Get
            ' Returns the current view object. It is replaced in gefilterteEinAusDataViewErzeugen,
            ' so a reference taken earlier still points at the old view.
            Get_DV_EinAus = DV_EinAus
        End Get
    End Property
#End Region


#Region "New"
    ''' <summary>
    ''' Defines the posting schema: source ID and date, gross amount and tax base (SteuerBrutto),
    ''' the tax parts ZAST, Soli, KiSt and QSt with their rates, Netto, and NVB, which marks rows of
    ''' owners exempt from withholding.
    ''' </summary>
    Sub New()
        With DT_Umsaetze
            .Columns.Add("ID", GetType(Guid))
            .Columns.Add("EinAus", GetType(Boolean))
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Bezeichnung", GetType(String))
            .Columns.Add("Vertrag", GetType(String))
            .Columns.Add("Zahlungsart", GetType(String))
            .Columns.Add("variabel", GetType(Boolean))
            .Columns.Add("KontoNr", GetType(String))
            .Columns.Add("bKat", GetType(Byte))
            .Columns.Add("Art", GetType(Long))
            .Columns.Add("Inhaber", GetType(Byte))
            .Columns.Add("KI", GetType(Guid))
            .Columns.Add("sKI", GetType(String))
            .Columns.Add("Brutto", GetType(Double))
            .Columns.Add("SteuerBrutto", GetType(Double))
            .Columns.Add("ZAST", GetType(Double))
            .Columns.Add("Soli", GetType(Double))
            .Columns.Add("KiStP", GetType(Double))
            .Columns.Add("KiSt", GetType(Double))
            .Columns.Add("QStP", GetType(Double))
            .Columns.Add("QSt", GetType(Double))
            .Columns.Add("Netto", GetType(Double))
            .Columns.Add("ZASTimmer", GetType(Boolean))
            .Columns.Add("jnZAST", GetType(Boolean))
            .Columns.Add("pZAST", GetType(Double))
            .Columns.Add("NVB", GetType(Boolean))
        End With
    End Sub
#End Region

#Region "Methoden"

#Region "Umsätze"
    ''' <summary>
    ''' Runs the steps in dependency order: the view must exist before postings are expanded from
    ''' it, and taxes come last so that single and irregular postings are included. The Finally
    ''' closes the dialog even when a step throws; the exception still propagates.
    ''' </summary>
    Private Sub Umsaetze()
        Try
            Call gefilterteEinAusDataViewErzeugen()
            Call Umsaetze_Erzeugen_ArtBer0u1u2()
            Call EinzelneUmsaetzeHinzufuegen()
            Call ZAST_Abzug_in_Umsaetze()
        Finally
            fw.Close()
            fw.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the customer's definitions with contract, account, partner, payment type and category
    ''' text through one joined query, then narrows them in memory with a RowFilter.
    ''' </summary>
    Private Sub gefilterteEinAusDataViewErzeugen()
        Dim SQLS As String = ""
        fw.ProgressBar1.Maximum = 2
        fw.ProgressBar1.Value = 0
        fw.Aufruf("Umsätze")
        fw.TextErgaenzen("Daten abfragen")

        SQLS &= "  SELECT EinAus.*,"
        SQLS &= "  Vertrag.byt_Vertragseigner, Vertrag.ID__Vertragspartner, Vertrag.txt_Vertragsnummer, Vertrag.lon_VArt, Vertrag.ID__Depotbank, "
        SQLS &= "  Vertrag_1.txt_Vertragsnummer As KontoNr, "
        SQLS &= "  Vertragspartner.txt_Firma1, "
        SQLS &= "  Listen.txt_text AS Zahlungsart, "
        SQLS &= "  ListenKategorie.txt_Text as txt_Kategorie "
        SQLS &= "  FROM ((Vertragspartner RIGHT JOIN ((Vertrag RIGHT JOIN EinAus ON Vertrag.ID = EinAus.ID__VERTRAG) LEFT JOIN Vertrag AS Vertrag_1 ON EinAus.ID__KONTONR = Vertrag_1.ID) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner) INNER JOIN Listen ON EinAus.byt_Zahlungsart = Listen.lon_IdentNr) INNER JOIN ListenKategorie ON EinAus.byt_bKat = ListenKategorie.lon_identNr "
        ' Definitions with byt_ArtBerechnung 2 pass without an amount; all others need a non-null,
        ' non-zero WAE_BETRAG.
        SQLS &= "  WHERE ((EinAus.Byt_ArtBerechnung <> 2 AND (WAE_BETRAG<>0 AND WAE_BETRAG IS Not NULL)) "
        SQLS &= "    OR (EinAus.Byt_ArtBerechnung = 2)) "
        SQLS &= "  AND (Listen.txt_kategorie='Zahlungsart') "
        ' IDKunde is written as an Access GUID literal.
        SQLS &= "  AND (EinAus.ID__idKunde={Guid {" & IDKunde.ToString & "}}) "
        ' Only income and expense categories are kept, and txt_Kategorie later serves as the
        ' grouping key in EinAusKategorienSummen.
        SQLS &= "  And (ListenKategorie.txt_Kategorie = 'Einnahmen' Or ListenKategorie.txt_Kategorie = 'Ausgaben') "
        If _ein1aus2einaus0 = 1 Then
            SQLS &= " AND (EinAus.jn__EinAus=true) "
        ElseIf _ein1aus2einaus0 = 2 Then
            SQLS &= " AND (EinAus.jn__EinAus=false) "
        End If
        If _MitThesaurierende = False Then
            SQLS &= " AND (EinAus.jn__thesaurierend=False) "
        End If

        ' Abfrage durchführen
        Dim DBT As New Class_DBTabelle("EinAus", oDB.Conn)
        DBT.DT_aus_DB_fuellen(SQLS, False)
        DT_EinAus = DBT.Get_DT

        'Bei variablen Umsätzen den Inhaber aus byt_Pers übernehmen
        Dim drED As DataRow
        ' Variable definitions take their owner from byt_Pers. The owner filter below and the
        ' Inhaber column of their postings therefore refer to that person rather than the contract
        ' owner.
        For Each drED In DT_EinAus.Rows
            If drED("jn__variabel") = True Then
                drED("byt_Vertragseigner") = drED("byt_Pers")
            End If
        Next


        'Filter zusammenbauen
        DV_EinAus = New DataView(DT_EinAus)
        ' Base condition, so that each clause below can start with AND.
        Filter = "WAE_BETRAG=WAE_BETRAG "
        ' Owner 0 adds no condition. 1 and 2 keep rows owned by that person, by 0, by 3 or without
        ' owner, while 3 keeps owners 0 to 3 and null. Any other value keeps 0, itself and null.
        ' Example: _bInhaber 2 drops rows with owner 1.
        Select Case _bInhaber
            Case 0
            Case 1
                Filter &= " AND (byt_Vertragseigner = 0 OR byt_Vertragseigner=1 OR byt_Vertragseigner=3  OR byt_Vertragseigner is NULL)"
            Case 2
                Filter &= " AND (byt_Vertragseigner = 0 OR byt_Vertragseigner=2 OR byt_Vertragseigner=3 OR byt_Vertragseigner is NULL)"
            Case 3
                Filter &= "AND (byt_Vertragseigner = 0 OR byt_Vertragseigner=1 OR byt_Vertragseigner=2 OR byt_Vertragseigner=3 OR byt_Vertragseigner is NULL)"
            Case Else
                Filter &= " AND (byt_Vertragseigner = 0 OR byt_Vertragseigner=" & _bInhaber.ToString & " OR byt_Vertragseigner is NULL )"
        End Select
        If _sKontoNr <> "" Then
            ' Quotes are doubled so the account number forms a valid literal in the filter
            ' expression.
            Filter &= " AND KontoNr='" & Trim(_sKontoNr).Replace("'", "''") & "'"
        End If
        If _MitVarUmsaetze = False Then
            Filter &= " AND jn__variabel=false"
        End If
        If _NurKapitalErtraege = True Then
            Filter &= " AND lon_Art>0 AND lon_Art<100"
        End If
        'gefilterte Daten augeben
        DV_EinAus.RowFilter = Filter
    End Sub
    ''' <summary>
    ''' Expands each definition in DV_EinAus into dated rows in DT_Umsaetze for _dAb to _dBis,
    ''' according to byt_ArtBerechnung. Type 0 repeats wae_Betrag every interval, 1 repeats with a
    ''' growing amount from Beitragsliste, 3 posts once on dat_Ab, and 2 adds nothing here.
    ''' Class_VVProdukte then appends irregular postings to the same table.
    ''' </summary>
    Private Sub Umsaetze_Erzeugen_ArtBer0u1u2()
        Dim Datum_Schleife As Date
        Dim oDatum As Date
        Dim ArtBer As Byte = 0
        Dim Zaehl As Int32
        ' With zero or one definition the maximum stays 0.
        If DV_EinAus.Count > 1 Then
            fw.ProgressBar1.Maximum = DV_EinAus.Count - 1
        Else
            fw.ProgressBar1.Maximum = 0
        End If
        fw.ProgressBar1.Value = 0
        fw.Aufruf("Umsätze" & _dAb.Year.ToString)
        fw.TextErgaenzen("Umsätze erzeugen")

        For Zaehl = 0 To DV_EinAus.Count - 1
            Dim ur As DataRowView
            'Summe aller Umsätze dieses gewählten Jahres von "dynBeitrag"
            Dim rngbeitrag As Double

            ' ur is the current definition; byt_ArtBerechnung 2 produces no row in this loop and
            ' does not advance the progress bar.
            ur = DV_EinAus.Item(Zaehl)
            'Kopieren des neuen Datums und des Beitrages in die einzelenen Datensätze im DT_Umsätze

            If ur.Item("byt_ArtBerechnung") Is DBNull.Value Then
                ' A missing calculation type is treated as 0, a fixed amount per interval.
                ArtBer = 0
            Else
                ArtBer = ur.Item("byt_ArtBerechnung")
            End If
            'ab hier mit insbesondere ArtBer 0 und 2 ausrechnen
            '***********************************************************************
            If ArtBer = 2 Then 'dyn. Beitrag
            Else
                Dim zahlmon As Integer = 0
                Dim zahlwoch As Integer = 0
                ' Months between payments; 13 is the code for weekly payments.
                Dim intervall As Integer = ur.Item("byt_Intervallallmon")
                oDatum = ur.Item("dat_Faellig")
                'mit Vergangenheitswert jetzt arbeiten
                '*************************************************************************
                If intervall <> 13 Then
                    ' Steps back from dat_Faellig in whole intervals until the date plus three
                    ' intervals falls before _dAb. The forward loop then starts in phase with
                    ' dat_Faellig and before the period. Example: dat_Faellig 15 Jun 2024,
                    ' intervall 3 and _dAb 1 Jan 2024 stop at 15 Mar 2023, since 15 Mar 2023 plus
                    ' 9 months is before 1 Jan 2024. The loop assumes a positive interval.
                    Do
                        zahlmon += intervall
                        oDatum = CDate(ur.Item("dat_Faellig")).AddMonths(zahlmon * -1)
                    Loop While oDatum.AddMonths(intervall * 3) >= _dAb
                Else
                    ' Weekly case: steps back one week at a time until the date lies more than
                    ' five years before _dAb.
                    Do
                        zahlwoch += 1
                        oDatum = CDate(ur.Item("dat_Faellig")).AddDays(7 * zahlwoch * -1)
                    Loop While oDatum.AddYears(5) >= _dAb
                End If

                'mit Berechnung jetzt arbeiten
                '*************************************************************************
                zahlmon = 0
                If ArtBer = 0 Then

                    ' Each pass moves one interval forward from oDatum. Continuing the example
                    ' gives 15 Jun 2023, 15 Sep 2023, 15 Dec 2023, 15 Mar 2024 and so on, and the
                    ' loop ends once a date passes _dBis.
                    Do
                        If ur.Item("byt_Intervallallmon") <> 13 Then
                            zahlmon += intervall
                            Datum_Schleife = oDatum.AddMonths(zahlmon)
                        Else
                            'zahlmon gleich als Z'ähler für die Wochen verwenden
                            zahlmon += 1
                            Datum_Schleife = oDatum.AddDays(7 * zahlmon)
                        End If
                        ' A date is written only if it lies in the period and within the
                        ' definition's own dat_Ab and dat_Bis; null limits do not restrict.
                        Dim schreiben As Boolean = (Datum_Schleife >= _dAb And Datum_Schleife <= _dBis) And _
                        (ur.Item("dat_Ab") Is DBNull.Value OrElse Datum_Schleife >= ur.Item("dat_Ab")) And _
                        (ur.Item("dat_Bis") Is DBNull.Value OrElse Datum_Schleife <= ur.Item("dat_Bis"))
                        If schreiben = True Then
                            Dim dr_Umsaetze As DataRow
                            dr_Umsaetze = DT_Umsaetze.NewRow
                            ' ID carries the definition's ID, so all postings of one definition
                            ' share it.
                            dr_Umsaetze.Item("ID") = ur.Item("ID")
                            dr_Umsaetze.Item("Datum") = Datum_Schleife
                            dr_Umsaetze.Item("EinAus") = ur.Item("jn__EinAus")
                            dr_Umsaetze.Item("Brutto") = ur.Item("wae_Betrag")
                            dr_Umsaetze.Item("SteuerBrutto") = ur.Item("wae_SteuerBrutto")
                            dr_Umsaetze.Item("Bezeichnung") = ur.Item("txt_Bezeichnung")
                            dr_Umsaetze.Item("Zahlungsart") = ur.Item("Zahlungsart")
                            dr_Umsaetze.Item("Variabel") = ur.Item("jn__Variabel")
                            dr_Umsaetze.Item("KontoNr") = ur.Item("KontoNr")
                            dr_Umsaetze.Item("Vertrag") = Trim(ur.Item("txt_Firma1") & " " & ur.Item("txt_Vertragsnummer"))
                            dr_Umsaetze.Item("bKat") = ur.Item("byt_bKat")
                            dr_Umsaetze.Item("Art") = ur.Item("lon_Art")
                            'Falls Depotbank vorliegt, soll die Vertrasgnummer und nicht der Vertragspartner angezeigt werde
                            If Not IsDBNull(ur.Item("ID__Depotbank")) AndAlso ur.Item("ID__Depotbank") <> Guid.Empty Then
                                dr_Umsaetze.Item("KI") = ur.Item("ID__Depotbank")
                                dr_Umsaetze.Item("sKI") = "(Depot)"
                            Else
                                dr_Umsaetze.Item("KI") = ur.Item("ID__Vertragspartner")
                                dr_Umsaetze.Item("sKI") = ur.Item("txt_Firma1")
                            End If
                            dr_Umsaetze.Item("Inhaber") = ur.Item("byt_Vertragseigner")
                            dr_Umsaetze.Item("ZASTimmer") = ur.Item("jn__ZASTimmer")
                            dr_Umsaetze.Item("jnZAST") = ur.Item("jn__ZAST")
                            dr_Umsaetze.Item("QStP") = ur.Item("dbl_Quellensteuersatz")
                            DT_Umsaetze.Rows.Add(dr_Umsaetze)
                        End If
                    Loop Until Datum_Schleife > _dBis

                ElseIf ArtBer = 3 Then  'Datum Ab
                    ' Single posting on dat_Ab if that date falls in the period; dat_Faellig and
                    ' the interval play no part in the date.
                    If ur.Item("dat_Ab") >= _dAb And ur.Item("dat_Ab") <= _dBis Then
                        Dim dr_Umsaetze As DataRow
                        dr_Umsaetze = DT_Umsaetze.NewRow
                        dr_Umsaetze.Item("ID") = ur.Item("ID")
                        dr_Umsaetze.Item("Datum") = ur.Item("dat_Ab")
                        dr_Umsaetze.Item("EinAus") = ur.Item("jn__EinAus")
                        dr_Umsaetze.Item("Brutto") = ur.Item("wae_Betrag")
                        dr_Umsaetze.Item("SteuerBrutto") = ur.Item("wae_SteuerBrutto")
                        dr_Umsaetze.Item("Bezeichnung") = ur.Item("txt_Bezeichnung")
                        dr_Umsaetze.Item("Zahlungsart") = ur.Item("Zahlungsart")
                        dr_Umsaetze.Item("Variabel") = ur.Item("jn__Variabel")
                        dr_Umsaetze.Item("KontoNr") = ur.Item("KontoNr")
                        dr_Umsaetze.Item("Vertrag") = Trim(ur.Item("txt_Firma1") & " " & ur.Item("txt_Vertragsnummer"))
                        dr_Umsaetze.Item("bKat") = ur.Item("byt_bKat")
                        dr_Umsaetze.Item("Art") = ur.Item("lon_Art")
                        'Falls Depotbank vorliegt, soll die Vertrasgnummer und nicht der Vertragspartner angezeigt werde
                        If Not IsDBNull(ur.Item("ID__Depotbank")) AndAlso ur.Item("ID__Depotbank") <> Guid.Empty Then
                            dr_Umsaetze.Item("KI") = ur.Item("ID__Depotbank")
                            dr_Umsaetze.Item("sKI") = "(Depot)"
                        Else
                            dr_Umsaetze.Item("KI") = ur.Item("ID__Vertragspartner")
                            dr_Umsaetze.Item("sKI") = ur.Item("txt_Firma1")
                        End If
                        dr_Umsaetze.Item("Inhaber") = ur.Item("byt_Vertragseigner")
                        dr_Umsaetze.Item("ZASTimmer") = ur.Item("jn__ZASTimmer")
                        dr_Umsaetze.Item("jnZAST") = ur.Item("jn__ZAST")
                        dr_Umsaetze.Item("QStP") = ur.Item("dbl_Quellensteuersatz")
                        DT_Umsaetze.Rows.Add(dr_Umsaetze)
                    End If

                ElseIf ArtBer = 1 Then

                    ' Builds Beitragsliste for this definition. A null dat_BIS is passed as the
                    ' default date, which ListeErstellenDynBetraege treats as open-ended.
                    Call ListeErstellenDynBetraege(ur.Item("dat_DynStart"), ur.Item("wae_DynStartbetrag"), ur.Item("dbl_DynProz"), ur.Item("byt_DynIntervall"), ur.Item("dat_AB"), If(IsDBNull(ur.Item("dat_BIS")), New Date, CDate(ur.Item("dat_BIS"))))

                    rngbeitrag = 0
                    Do
                        If intervall <> 13 Then
                            zahlmon += intervall
                            Datum_Schleife = oDatum.AddMonths(zahlmon)
                        Else
                            zahlmon += 1
                            Datum_Schleife = oDatum.AddDays(7 * zahlmon)
                        End If
                        Dim schreiben As Boolean = (Datum_Schleife >= _dAb And Datum_Schleife <= _dBis) And _
                        (ur.Item("dat_Ab") Is DBNull.Value OrElse Datum_Schleife >= ur.Item("dat_Ab")) And _
                        (ur.Item("dat_Bis") Is DBNull.Value OrElse Datum_Schleife <= ur.Item("dat_Bis"))
                        If schreiben = True Then
                            ' The amount is the plan's contribution in force on that date instead
                            ' of wae_Betrag.
                            rngbeitrag = GetDynBeitragAm(Datum_Schleife)

                            Dim dr_Umsaetze As DataRow
                            dr_Umsaetze = DT_Umsaetze.NewRow
                            dr_Umsaetze.Item("ID") = ur.Item("ID")
                            dr_Umsaetze.Item("Datum") = Datum_Schleife
                            dr_Umsaetze.Item("EinAus") = ur.Item("jn__EinAus")
                            dr_Umsaetze.Item("Brutto") = rngbeitrag
                            dr_Umsaetze.Item("SteuerBrutto") = ur.Item("wae_SteuerBrutto")
                            dr_Umsaetze.Item("Bezeichnung") = ur.Item("txt_Bezeichnung")
                            dr_Umsaetze.Item("Zahlungsart") = ur.Item("Zahlungsart")
                            dr_Umsaetze.Item("Variabel") = ur.Item("jn__Variabel")
                            dr_Umsaetze.Item("KontoNr") = ur.Item("KontoNr")
                            dr_Umsaetze.Item("Vertrag") = Trim(ur.Item("txt_Firma1") & " " & ur.Item("txt_Vertragsnummer"))
                            dr_Umsaetze.Item("bKat") = ur.Item("byt_bKat")
                            dr_Umsaetze.Item("Art") = ur.Item("lon_Art")
                            'Falls Depotbank vorliegt, soll die Vertrasgnummer und nicht der Vertragspartner angezeigt werde
                            If Not IsDBNull(ur.Item("ID__Depotbank")) AndAlso ur.Item("ID__Depotbank") <> Guid.Empty Then
                                dr_Umsaetze.Item("KI") = ur.Item("ID__Depotbank")
                                dr_Umsaetze.Item("sKI") = "(Depot)"
                            Else
                                dr_Umsaetze.Item("KI") = ur.Item("ID__Vertragspartner")
                                dr_Umsaetze.Item("sKI") = ur.Item("txt_Firma1")
                            End If
                            dr_Umsaetze.Item("Inhaber") = ur.Item("byt_Vertragseigner")
                            dr_Umsaetze.Item("ZASTimmer") = ur.Item("jn__ZASTimmer")
                            dr_Umsaetze.Item("jnZAST") = ur.Item("jn__ZAST")
                            dr_Umsaetze.Item("QStP") = ur.Item("dbl_Quellensteuersatz")
                            DT_Umsaetze.Rows.Add(dr_Umsaetze)
                        End If
                    Loop Until Datum_Schleife > _dBis
                    ' Beitragsliste is discarded so that the next ArtBer 1 definition starts with
                    ' a fresh table.
                    Beitragsliste.Clear()
                    Beitragsliste = Nothing
                End If
                fw.ProgressBar1.Increment(1)
                fw.TextErgaenzen("Umsätze erzeugen")
            End If
        Next

        'Individuelle Umsätze erzeugen
        '************************************************************
        fw.ProgressBar1.Maximum = 2
        fw.ProgressBar1.Value = 1
        fw.Aufruf("Umsätze      (Fortschritt nicht darstellbar) " & _dAb.Year.ToString)
        fw.TextErgaenzen("Individuelle Umsätze erzeugen")

        Dim VVProd As New Class_VVProdukte
        ' Class_VVProdukte receives the same period and filters and adds its rows directly to
        ' DT_Umsaetze.
        VVProd.Umsatzliste_mit_unregelm_Umsaetzen_ergaenzen(_dAb, _dBis, _bInhaber, _sKontoNr, _ein1aus2einaus0, _NurKapitalErtraege, _MitThesaurierende, fw, DT_Umsaetze)
        VVProd = Nothing
    End Sub
    ''' <summary>
    ''' Fills Beitragsliste with the contribution schedule. The start amount is keyed at ab, then an
    ''' amount raised by dynProz percent at DynStart and every DynIntervall months after it, each
    ''' rounded to 2 decimals. It stops once a date passes bis, or 1 Jan 2100 when bis is the
    ''' default date. Errors are reported through Class_Fehler and leave the list as far as it got.
    ''' </summary>
    Private Sub ListeErstellenDynBetraege(ByVal DynStart As Date, ByVal DynStartbetrag As Double, ByVal dynProz As Double, ByVal DynIntervall As Byte, ByVal ab As Date, ByVal bis As Date)

        Dim rngZahlDate As Date
        Dim ZahlBeitrag As Double
        Dim zaehler As Long
        Dim DynZahlIntervall As Byte

        Try

            rngZahlDate = DynStart
            ZahlBeitrag = DynStartbetrag
            Dim Dynend As Date
            DynZahlIntervall = DynIntervall
            Dynend = bis
            zaehler = 0
            'Startbetrag und Startdatum aufnehmen
            Beitragsliste = New Dictionary(Of Date, Double)
            ' The default Date value marks an open end.
            If bis = New Date Then Dynend = #1/1/2100#
            Beitragsliste.Clear()
            ' The start amount is keyed at ab and the amount already raised once is keyed at
            ' DynStart. If ab equals DynStart, the raised amount replaces the start amount.
            Beitragsliste.Add(ab, ZahlBeitrag)

            ZahlBeitrag += ZahlBeitrag * dynProz / 100
            ZahlBeitrag = Class_KfmRechnen.KfmRunden(ZahlBeitrag, 2)
            Beitragsliste(rngZahlDate) = ZahlBeitrag

            Do
                zaehler += DynIntervall
                ' DateSerial rolls month overflow into the following years: DynStart 15 Mar 2020
                ' with interval 12 gives DateSerial(2020, 15, 15), which is 15 Mar 2021.
                rngZahlDate = DateSerial(DynStart.Year, DynStart.Month + zaehler, DynStart.Day)

                ' Compounding: a start of 100 at 3 percent gives 103 at DynStart and 106.09 one
                ' interval later.
                ZahlBeitrag += ZahlBeitrag * dynProz / 100
                ZahlBeitrag = Class_KfmRechnen.KfmRunden(ZahlBeitrag, 2)
                ' Add throws on a date already present, for example with a DynIntervall of 0,
                ' which ends the loop in the Catch.
                Beitragsliste.Add(rngZahlDate, ZahlBeitrag)
            Loop Until rngZahlDate > Dynend

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_EinAus_Umsaetze > ListeErstellenDynBetraege | DynStartBetrag: " & FormatNumber(DynStartbetrag))
        End Try
    End Sub
    ''' <summary>Bestimmt die Höhe des Sparplanbeitrages am diesem Datum</summary>
    ''' <value>BeitragsBetrag</value>
    Private Function GetDynBeitragAm(ByVal d As Date) As Double
        ' Walks the entries in enumeration order, keeps the value of the last key on or before d,
        ' and stops at the first later key, so it relies on ascending insertion order. With keys 1
        ' Jan 2020 (100), 1 Jan 2021 (103) and 1 Jan 2022 (106.09), the date 15 Jun 2021 returns
        ' 103. A date before every key returns 0.
        GetDynBeitragAm = 0
        For Each KV As KeyValuePair(Of Date, Double) In Beitragsliste
            If d < KV.Key Then
                Exit Function
            Else
                GetDynBeitragAm = KV.Value
            End If
        Next
    End Function
    ''' <summary>
    ''' Adds one-off postings from EinAusEinzeln for the customer, filtered by in/out in SQL and by
    ''' owner, account and Art in a RowFilter. Only rows whose dat_Datum lies in the calendar year
    ''' of _dAb are added, regardless of _dBis.
    ''' </summary>
    Private Sub EinzelneUmsaetzeHinzufuegen()

        'aus EinAusEinzeln herausfiltern und hinzufügen: eigentlich ganz einfach, aber ich weiss nicht welche der felder Berechtigung haben
        'die Tabelle EinAusEinzeln wurde schon mit Filter nach Kunde gefiltert
        Dim drNeuerUmsatz As DataRow
        fw.ProgressBar1.Maximum = 2
        fw.ProgressBar1.Value = 0
        fw.Aufruf("Einzelne Umsätze " & _dAb.Year.ToString)
        fw.TextErgaenzen("Daten abfragen")

        Dim DBT As New Class_DBTabelleZumAnzeigen("EinAusEinzeln", oDB.Conn)
        Dim sqls As String = " SELECT * FROM EinAusEinzeln " _
                        & " WHERE ID__idKunde={Guid {" & IDKunde.ToString & "}} "
        If _ein1aus2einaus0 = 1 Then
            sqls &= " AND (jn__EinAus=true) "
        ElseIf _ein1aus2einaus0 = 2 Then
            sqls &= " AND (jn__EinAus=false) "
        End If
        DBT.DT_aus_DB_fuellen(sqls)
        'Filter zusammenbauen

        Filter = "WAE_Brutto=WAE_Brutto "
        ' Same owner codes as for the definitions, but here owner 0 is not kept for 1, 2 or 3.
        Select Case _bInhaber
            Case 0
            Case 1
                Filter &= " AND (byt_Inhaber=1 OR byt_Inhaber=3  OR byt_Inhaber is NULL)"
            Case 2
                Filter &= " AND (byt_Inhaber=2 OR byt_Inhaber=3 OR byt_Inhaber is NULL)"
            Case 3
                Filter &= " AND (byt_Inhaber=1 OR byt_Inhaber=2 OR byt_Inhaber=3 OR byt_Inhaber is NULL)"
            Case Else
                Filter &= " AND (byt_Inhaber=" & _bInhaber.ToString & " OR byt_Inhaber is NULL )"
        End Select
        If _sKontoNr <> "" Then
            Filter &= " AND txt_sKontoNr='" & Trim(_sKontoNr).Replace("'", "''") & "'"
        End If
        If _NurKapitalErtraege = True Then
            Filter &= " AND lon_Art>0 AND lon_Art<100"
        End If

        'Filtern nach den vorhandenen Daten
        'Der Filter ist: Die Auszahlung muss nach dem 1.1. desjenigen Jahres liegen, das gerade 
        'nach dem Betrieb ausgoberechnet werden soll
        Dim DV As New DataView(DBT.Get_DT)
        DV.RowFilter = Filter
        If DV.Count > 0 Then
            fw.ProgressBar1.Maximum = DV.Count - 1
        Else
            fw.ProgressBar1.Maximum = 0
        End If
        fw.ProgressBar1.Value = 0
        fw.TextErgaenzen("Einzelne Umsätze erzeugen")

        For AnzahlDSZ As Int32 = 0 To DV.Count - 1
            Dim dtNeu As Date = CDate(DV(AnzahlDSZ).Item("dat_Datum"))
            ' Compares only the year with _dAb.
            If dtNeu.Year <> _dAb.Year Then Continue For

            drNeuerUmsatz = DT_Umsaetze.NewRow

            ' Each one-off posting gets a new ID, so it cannot be traced back to its source row by
            ' ID.
            drNeuerUmsatz("ID") = Guid.NewGuid
            With DV.Item(AnzahlDSZ)

                drNeuerUmsatz("Datum") = .Item("dat_Datum")
                drNeuerUmsatz("EinAus") = .Item("jn__einaus")
                drNeuerUmsatz("Brutto") = .Item("wae_Brutto")
                ' The gross amount also serves as the tax base.
                drNeuerUmsatz("SteuerBrutto") = .Item("wae_Brutto")
                drNeuerUmsatz("Bezeichnung") = .Item("txt_Bezeichnung")
                drNeuerUmsatz("Variabel") = False
                drNeuerUmsatz("KontoNr") = Service.AusDB(.Item("txt_sKontoNr"), 5)
                drNeuerUmsatz("Vertrag") = ""
                ' Category is set to 3 for every one-off posting.
                drNeuerUmsatz("bKat") = 3
                drNeuerUmsatz("Art") = .Item("lon_Art")
                drNeuerUmsatz("KI") = .Item("ID__idKI")
                drNeuerUmsatz("sKI") = .Item("txt_sKI")
                drNeuerUmsatz("Inhaber") = .Item("byt_Inhaber")
                drNeuerUmsatz("ZASTimmer") = False
                drNeuerUmsatz("jnZAST") = True
                drNeuerUmsatz("QStP") = Service.AusDB(.Item("dbl_QuellensteuerP"), 4)
            End With
            DT_Umsaetze.Rows.Add(drNeuerUmsatz)

            fw.ProgressBar1.PerformStep()
            fw.TextErgaenzen("Einzelne Umsätze erzeugen")
        Next

    End Sub
    Private Sub SpekuSteuernErmitteln_Aus_Toepfen()

    End Sub
    ''' <summary>
    ''' Computes withholding tax and net amounts for every non-variable posting in date order and
    ''' records how much of each exemption order is used. Variable postings get no tax and end with
    ''' Netto equal to Brutto.
    ''' </summary>
    Private Sub ZAST_Abzug_in_Umsaetze()
        Dim SteuersatzVertragsart As Double
        Dim jnKirSt As Boolean
        Dim jnZastBefreit As Boolean
        Dim KirStSatz As Double

        fw.ProgressBar1.Maximum = 2
        fw.ProgressBar1.Value = 0
        fw.Aufruf("Steuerabzug" & _dAb.Year.ToString)
        fw.TextErgaenzen("Freistellungsaufträge lesen")
        Dim Erg As New Class_Steuerrechnen
        Dim sSQL As String = ""
        Dim DBT As New Class_DBTabelle("Freistellungsauftraege", oDB.Conn)
        ' Exemption orders of the customer with the partner's company name; ID__VP is matched
        ' against the posting's KI.
        sSQL = " SELECT Freistellungsauftraege.*, Vertragspartner.txt_Firma1 " _
    & " FROM Freistellungsauftraege INNER JOIN Vertragspartner ON Freistellungsauftraege.ID__VP = Vertragspartner.ID " _
    & " WHERE  Freistellungsauftraege.ID__Pers={Guid {" & IDKunde.ToString & "}}"
        DBT.DT_aus_DB_fuellen(sSQL, False)
        'Zusätzliche Spalte für Name
        DBT.Get_DT.Columns.Add("txt_Name", GetType(String))
        Dim dr As DataRow
        For Each dr In DBT.Get_DT.Rows
            ' Adds the person's name for display, looked up by byt_Person.
            dr.Item("txt_Name") = oPersonen.Get_Name(dr.Item("byt_Person"))
        Next
        DBT.Get_DT.Columns.Add("beansprucht", GetType(Double))
        DBT.Get_DT.Columns.Add("frei", GetType(Double))
        ' DT_FStA now references the loaded table, whose beansprucht and frei columns are filled
        ' below.
        DT_FStA = DBT.Get_DT
        '_________________________________________________________________________________
        'erstellt das Array mir "Freigestellt ja oder nein
        '_________________________________________________________________________________
        Dim PersAusDB(9) As Boolean
        sSQL = " SELECT jn__ZASTfrei, byt_PersNr FROM Personen " _
        & " WHERE Personen.ID__idKunden={Guid {" & IDKunde.ToString & "}} ORDER BY byt_PersNr "
        Dim oDBcommand As New OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim oDR As OleDb.OleDbDataReader
        Try
            ' The shared connection is opened only if needed and closed in the Finally whether or
            ' not the read succeeds.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            oDR = oDBcommand.ExecuteReader
            Using oDR
                Do While oDR.Read
                    PersAusDB(oDR("byt_PersNr")) = oDR("jn__ZASTfrei")
                Loop
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try

        ' Sorted by Datum so that exemption orders are used up in date order, with earlier
        ' postings taking the allowance first.
        Dim DV As New DataView(DT_Umsaetze, "variabel=false", "Datum", Data.DataViewRowState.CurrentRows)
        If DV.Count > 0 Then
            fw.ProgressBar1.Maximum = DV.Count - 1
        Else
            fw.ProgressBar1.Maximum = 0
        End If
        fw.ProgressBar1.Value = 0
        fw.Aufruf("Steuerabzug")
        fw.TextErgaenzen("Abzugssteuern werden berechnet")

        Dim DatumAusUmsaetze As Date
        For iIND As Int32 = 0 To DV.Count - 1
            Try
                DatumAusUmsaetze = DV(iIND).Item("Datum")
                'In Vorjahren sind Brutto und Netto gleich
                If DatumAusUmsaetze.Year < 2007 Then
                    DV(iIND).Item("Netto") = DV(iIND).Item("Brutto")
                End If
                'muss theoretisch bei jedem Umsatz berechnet werden, doch dies übernimmt FStA
                oPersonen.SteuerZastKirche(DV.Item(iIND).Item("Inhaber"), jnZastBefreit, jnKirSt, KirStSatz)
                ' Without church tax, KirStSatz is passed to NettoBerechnen as 0.
                If jnKirSt = False Then
                    KirStSatz = 0
                End If
                ' SteuersatzVertragsart receives the part of Brutto covered by a matching
                ' exemption order, and that amount is booked against the order.
                If jnZastBefreit = False Then
                    SteuersatzVertragsart = ZASTABZUG_ermitteln(DT_FStA, DV(iIND).Item("Brutto"), DV(iIND).Item("KI"), DV(iIND).Item("Datum"), DV(iIND).Item("Inhaber"))
                End If

                ' Art codes 30 to 33 and 91 to 93 use SteuerBrutto as the tax base; all others use
                ' Brutto.
                Select Case CLng(DV(iIND).Item("Art"))
                    'für disquote und Einheitsfonds
                    Case 30, 31, 32, 33, 91, 92, 93
                        If jnZastBefreit = False Then
                            ' NettoBerechnen takes Art, year, gross amount, tax base, church tax
                            ' rate, withholding rate and the exempted amount. The getters then
                            ' read the parts it computed.
                            DV(iIND).Item("Netto") = CDbl(Erg.NettoBerechnen(DV(iIND).Item("Art"), CDate(DV(iIND).Item("Datum")).Year, DV(iIND).Item("Brutto"), DV(iIND).Item("SteuerBrutto"), KirStSatz, DV(iIND).Item("QStP"), SteuersatzVertragsart))
                            DV(iIND).Item("Soli") = Erg.Get_Soli
                            DV(iIND).Item("ZAST") = Erg.Get_AbgSteuer
                            DV(iIND).Item("pZAST") = Erg.Get_AbgSteuerSatz
                            DV(iIND).Item("KiSt") = Erg.Get_Kirchensteuer
                            ' A zero withholding tax is stored as DBNull.
                            DV(iIND).Item("QSt") = IIf(Erg.Get_Quellensteuer = 0, DBNull.Value, Erg.Get_Quellensteuer)

                        Else
                            'falls Person freigestellt ist
                            DV(iIND).Item("Netto") = DV(iIND).Item("Brutto") - Math.Round(DV(iIND).Item("QStP") * DV(iIND).Item("SteuerBrutto"), 2)
                            DV(iIND).Item("Soli") = DBNull.Value
                            DV(iIND).Item("ZAST") = DBNull.Value
                            DV(iIND).Item("pZAST") = DBNull.Value
                            DV(iIND).Item("KiSt") = DBNull.Value
                            DV(iIND).Item("NVB") = True
                        End If
                    Case Else
                        If jnZastBefreit = False Then
                            DV(iIND).Item("Netto") = CDbl(Erg.NettoBerechnen(DV(iIND).Item("Art"), CDate(DV(iIND).Item("Datum")).Year, DV(iIND).Item("Brutto"), DV(iIND).Item("Brutto"), KirStSatz, DV(iIND).Item("QStP"), SteuersatzVertragsart))
                            DV(iIND).Item("Soli") = Erg.Get_Soli
                            DV(iIND).Item("ZAST") = Erg.Get_AbgSteuer
                            DV(iIND).Item("pZAST") = Erg.Get_AbgSteuerSatz
                            DV(iIND).Item("KiSt") = Erg.Get_Kirchensteuer
                            DV(iIND).Item("QSt") = IIf(Erg.Get_Quellensteuer = 0, DBNull.Value, Erg.Get_Quellensteuer)
                        Else
                            'falls Person freigestellt ist
                            DV(iIND).Item("Netto") = DV(iIND).Item("Brutto") - Math.Round(DV(iIND).Item("QStP") * DV(iIND).Item("Brutto"), 2)
                            DV(iIND).Item("Soli") = DBNull.Value
                            DV(iIND).Item("ZAST") = DBNull.Value
                            DV(iIND).Item("pZAST") = DBNull.Value
                            DV(iIND).Item("KiSt") = DBNull.Value
                            DV(iIND).Item("NVB") = True
                        End If
                End Select

                fw.ProgressBar1.PerformStep()
                fw.TextErgaenzen("Abzugssteuern werden berechnet")
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_EinAus_Umsaetze > ZAST_Abzug_in_Umsaetze")
            End Try
        Next

        fw.ProgressBar1.PerformStep()
        fw.TextErgaenzen("Abzugssteuern werden berechnet")


        ' Final remaining allowance per order: Freistellungsbetrag minus beansprucht, rounded to 2
        ' decimals and not below 0. An order never matched counts as 0 used.
        For Each dr_FSt As DataRow In DT_FStA.Rows
            If IsDBNull(dr_FSt("beansprucht")) Then dr_FSt("beansprucht") = 0
            dr_FSt("frei") = Service.AusDB(dr_FSt("wae_Freistellungsbetrag"), 4) - dr_FSt("beansprucht")
            dr_FSt("frei") = Class_KfmRechnen.KfmRunden(dr_FSt("frei"), 2)
            If dr_FSt("frei") < 0 Then
                dr_FSt("frei") = 0
            End If
        Next
        ' Rows without a computed Netto, such as variable postings, take the gross amount.
        For Each dr_Umsatz As DataRow In DT_Umsaetze.Rows
            If IsDBNull(dr_Umsatz("Netto")) Then
                dr_Umsatz("Netto") = dr_Umsatz("Brutto")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Finds the first exemption order of partner KI that is valid on Datum for the owner and books
    ''' Betrag against it; an order of person 3 also covers owners 1 and 2. Returns the amount
    ''' covered: all of Betrag if enough is left, the rest of the allowance if not, and 0 when
    ''' nothing is left or no order matches. Example: an order of 801 with 700 used and Betrag 150
    ''' returns 101 and raises beansprucht to 801.
    ''' </summary>
    Private Function ZASTABZUG_ermitteln(ByVal tFStA As DataTable, ByVal Betrag As Double, ByVal KI As Guid, ByVal Datum As Date, ByVal Inhaber As Byte) As Double
        For Each drFSt As DataRow In tFStA.Rows
            If drFSt("id__VP") = KI Then
                If (IsDBNull(drFSt("dat_gueltigAb")) OrElse Datum >= drFSt("dat_gueltigAb")) And (IsDBNull(drFSt("dat_gueltigBIS")) OrElse Datum <= drFSt("dat_gueltigBis")) Then
                    If Inhaber = drFSt("byt_Person") Or (drFSt("byt_Person") = 3 And (Inhaber = 1 Or Inhaber = 2)) Then
                        'Beanspruchung
                        drFSt("beansprucht") = Service.AusDB(drFSt("beansprucht"), 4)
                        ' frei is recomputed here from the stored values, since the partial branch
                        ' below updates only beansprucht.
                        drFSt("frei") = Service.AusDB(drFSt("wae_Freistellungsbetrag"), 4) - Service.AusDB(drFSt("beansprucht"), 4)
                        If drFSt("frei") < 0 Then drFSt("frei") = 0
                        If drFSt("frei") = 0 Then
                            ZASTABZUG_ermitteln = 0
                            Exit Function
                        ElseIf Betrag <= drFSt("frei") Then
                            drFSt("beansprucht") = Service.AusDB(drFSt("beansprucht"), 4) + Betrag
                            drFSt("frei") = drFSt("wae_Freistellungsbetrag") - Service.AusDB(drFSt("beansprucht"), 4)
                            ZASTABZUG_ermitteln = Betrag
                            Exit Function
                        ElseIf Betrag > drFSt("frei") Then
                            Dim x As Double = drFSt("frei")
                            drFSt("beansprucht") += drFSt("frei")
                            ZASTABZUG_ermitteln = Class_KfmRechnen.KfmRunden(x, 2)
                            Exit Function
                        End If
                        Exit For
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Writes a net amount into wae_jahrNetto of the definition with that ID, the column that
    ''' EinAusKategorienSummen and Get_EASummen sum. DataView.Find searches on the view's sort key,
    ''' and a miss is reported through Class_Fehler.
    ''' </summary>
    Private Sub NettoInDVEinAusSchreiben(ByVal ID_EA As Guid, ByVal Netto As Decimal)
        Dim i As Integer = DV_EinAus.Find(ID_EA)
        If i < 0 Then
            Class_Fehler.Fehler(" Datensatz in 'DV_EinAus' nicht gefunden: " & ID_EA.ToString & vbCrLf & "FEHLER in Class_EinAus_Umsaetze > NettoInDVEinausSchreiben")
        ElseIf DV_EinAus.Item(i).Item("ID") = ID_EA Then
            DV_EinAus.Item(i).Item("wae_jahrNetto") = CDbl(Netto)
        End If
    End Sub
    ''' <summary>
    ''' 1 returns the sums of income categories; any other value returns the sums of expense
    ''' categories.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal ein1aus2 As Byte) As Dictionary(Of String, Double)
        Get
            Item = EinAusKategorienSummen(ein1aus2)
        End Get
    End Property
#End Region
#Region "EinAus"
    ''' <summary>
    ''' Groups the visible rows by txt_Kategorie and sums wae_jahrNetto per group. Grouping works on
    ''' consecutive rows: sorting by byt_bKat keeps rows of one category together, since
    ''' txt_Kategorie is joined through byt_bKat. The in/out condition is appended to the existing
    ''' filter, and the old filter is restored at the end.
    ''' </summary>
    Private Function EinAusKategorienSummen(ByVal ein1aus2 As Byte) As Dictionary(Of String, Double)
        Dim OldFilter As String = ""
        Dim Sort As String = ""
        Dim i As Integer
        Dim Aktkat As String = ""
        Dim Einnahmen As Double = 0
        EinAusKategorienSummen = New Dictionary(Of String, Double)
        If DV_EinAus Is Nothing Then
            Class_Fehler.Fehler("DataView wurde noch nicht initialisiert")
            Return Nothing
        End If
        'Sortieren
        DV_EinAus.Sort = "byt_bKat, txt_Bezeichnung"
        'bisherigen Filter sichern
        OldFilter = DV_EinAus.RowFilter
        'Bedingung Einnahmen addieren
        If ein1aus2 = 1 Then
            ' Appending with a leading AND needs the non-empty base filter built in
            ' gefilterteEinAusDataViewErzeugen.
            DV_EinAus.RowFilter &= " AND jn__EinAus=true "
        Else
            DV_EinAus.RowFilter &= " AND jn__EinAus=false "
        End If
        EinAusKategorienSummen.Clear()

        For i = 0 To DV_EinAus.Count - 1
            If DV_EinAus.Item(i).Item("txt_Kategorie").ToString <> Aktkat Then
                ' A change of category closes the previous group; the empty start value keeps a
                ' group from being added before the first row.
                If Aktkat <> "" Then EinAusKategorienSummen.Add(Aktkat, Einnahmen)
                Einnahmen = 0
            End If
            Aktkat = DV_EinAus.Item(i).Item("txt_Kategorie").ToString
            Einnahmen += CDec(DV_EinAus.Item(i).Item("wae_jahrNetto"))
        Next
        ' Adds the last group, which the loop itself does not close.
        If Aktkat <> "" Then EinAusKategorienSummen.Add(Aktkat, Einnahmen)
        DV_EinAus.RowFilter = OldFilter
    End Function

    ''' <summary>
    ''' Sums wae_jahrNetto over all rows of DT_EinAus for income and for expenses, so the RowFilter
    ''' of DV_EinAus does not apply here. Compute yields DBNull when no row matches, which is mapped
    ''' to 0.
    ''' </summary>
    Sub Get_EASummen(ByRef SummeEinnahmen As Double, ByRef SummeAusgaben As Double)
        Dim vo As Object
        vo = DT_EinAus.Compute("Sum(wae_jahrNetto)", "jn__EinAus=true")
        If IsNumeric(vo) = True Then
            SummeEinnahmen = CDbl(vo)
        Else
            SummeEinnahmen = 0
        End If
        vo = DT_EinAus.Compute("Sum(wae_jahrNetto)", "jn__EinAus=false")
        If IsNumeric(vo) = True Then
            SummeAusgaben = CDbl(vo)
        Else
            SummeAusgaben = 0
        End If
    End Sub
#End Region

#End Region

End Class
