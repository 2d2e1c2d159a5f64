''' <summary>
''' Runs a wizard that makes an export copy of the open database, overwrites its amounts and
''' personal texts with fixed values, and packs the copy into an AES-256 encrypted ZIP file. The
''' forward and back buttons call blaettern, which pages through a TabControl whose tab strip is
''' hidden. Leaving a page forward first runs that page's ChangeToTab step. Steps report failure
''' through bSchrittFehler, and finished steps are recorded in iVerarbeitet. The order matters:
''' ChangeToTab3 copies the database to vb2EXP.mdb and switches the shared oDBank to that name,
''' ChangeToTab4 then runs its overwrite statements over oDB.Conn, and ChangeToTab5 zips vb2EXP.mdb
''' through Zip_Datei_AES256.
''' </summary>
Public Class Form_DB_ohne_Betraege

    ''' <summary>
    ''' Access object used only by DBINIT, which opens a database read-only through it and reads its
    ''' HatFehler text when that fails.
    ''' </summary>
    Private odbExport As New DB.Class_DB_Access
    ''' <summary>
    ''' Index of the highest page whose step has completed. The start value of -1 lets the step for
    ''' page 0 run on the first forward click. blaettern never stores a value above 2.
    ''' </summary>
    Private iVerarbeitet As Integer = -1
    ''' <summary>
    ''' blaettern clears this flag before each step, and a failing step sets it. When it is set,
    ''' blaettern returns at once, so the page and the buttons stay as they were.
    ''' </summary>
    Private bSchrittFehler As Boolean = False
    ''' <summary>
    ''' Opens Pfad read-only through odbExport. A nonzero result means failure and shows the HatFehler
    ''' text.
    ''' </summary>
    Private Sub DBINIT(ByVal Pfad)
        Dim Ergebnis As Boolean

        '== Datenbank öffnen ==
        If odbExport.InitDBnurLesen(Pfad, oDBank.DBPfad, "") <> 0 Then
            ' The message shows the access object's own error text first, then a blank line, then
            ' a fixed note that the database is not available.
            MessageBox.Show(odbExport.HatFehler + vbNewLine + vbNewLine + _
                                      "Die Datenbank steht nicht zur Verfügung.", _
                                      "Es ist ein Fehler aufgetreten", _
                                      MessageBoxButtons.OK, _
                                      MessageBoxIcon.Error)
            Ergebnis = False
        Else
            Ergebnis = True
        End If

    End Sub

    Private Sub Form_DB_ohne_Betraege_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These four assignments hide the tab headers. Moving the control 21 pixels up and making
        ' it 21 pixels taller pushes the tab strip out of view while the page area stays the same
        ' size. The user can then change pages only through the buttons.
        TabControl1.Width = Me.Width
        TabControl1.Top = -21
        TabControl1.Left = -1
        TabControl1.Height += 21
        ' Sets the starting counter. With five pages, for example, it reads "Schritt 1 von 5".
        ' blaettern updates it after each click.
        LabelSchritt.Text = "Schritt 1 von " + TabControl1.TabCount.ToString
    End Sub

    Private Sub Form_DB_ohne_Betraege_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Always starts the wizard on the first page. The index-changed handler fires only if the
        ' index actually changes, so if it is already 0 the buttons keep their designer state.
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        ' Going back never runs a step, so the data stays as the last step left it.
        blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        ' Going forward may run the current page's step before moving on, or may stay on the page
        ' if that step fails.
        blaettern(True)
    End Sub

    ''' <summary>
    ''' Moving forward first runs the step for the page being left, then shows the next page. Moving
    ''' back runs no step, and going forward again does not repeat a step that has already run;
    ''' only the export step may run again. A failed step keeps the current page.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With Me.TabControl1

            If weiter Then
                ' On the last page a forward click changes no page; it only refreshes the button
                ' state and the counter below.
                If .SelectedIndex < .TabCount - 1 Then
                    'Aktuellen Tab entsprechend Verarbeiten
                    If .SelectedIndex > iVerarbeitet Then
                        ' Cleared here so that a failure from an earlier attempt does not block
                        ' this run.
                        bSchrittFehler = False
                        ' Each page index runs the step for the page that comes next: page 0 runs
                        ' ChangeToTab2, page 1 runs ChangeToTab3, page 2 runs ChangeToTab4 and
                        ' page 3 runs ChangeToTab5. Index 4 runs no step.
                        Select Case .SelectedIndex
                            Case 0
                                ChangeToTab2()
                            Case 1
                                ChangeToTab3()
                            Case 2
                                ChangeToTab4()
                            Case 3
                                ChangeToTab5()
                            Case 4
                        End Select
                        ' iVerarbeitet is left unchanged on failure, so the same step runs again
                        ' on the next forward click.
                        If bSchrittFehler Then Exit Sub
                        ' Only indexes 0 to 2 are stored. Leaving page 3 keeps iVerarbeitet at 2,
                        ' so the test 3 > 2 passes again next time and the ZIP export runs on
                        ' every forward click from that page.
                        If .SelectedIndex < 3 Then iVerarbeitet = .SelectedIndex
                    End If

                    ' Zu Tab wechseln
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                ' On the first page a back click changes nothing apart from the refresh below.
                If .SelectedIndex > 0 Then
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If

            ' Buttonstatus setzen
            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If
            ' The counter is 1-based. SelectedIndex 2 with five pages shows "Schritt 3 von 5".
            Me.LabelSchritt.Text = "Schritt " + (.SelectedIndex + 1).ToString + " von " + Me.TabControl1.TabCount.ToString
        End With
    End Sub

    ''' <summary>
    ''' Keeps both buttons in line with any index change, including the one made in the Shown
    ''' handler. The counter label is updated only by Load and blaettern.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            but_zurueck.Enabled = False
        Else
            but_zurueck.Enabled = True
        End If
        If TabControl1.SelectedIndex = TabControl1.TabCount - 1 Then
            but_weiter.Enabled = False
        Else
            but_weiter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs when leaving the first page. It has no statements and cannot set bSchrittFehler, so
    ''' page 0 is always recorded as done and the wizard moves on.
    ''' </summary>
    Private Sub ChangeToTab2()
    End Sub
    ''' <summary>
    ''' Makes the working copy. It runs a backup, copies the live database file to vb2EXP.mdb in the
    ''' same folder, and then points oDBank at that copy so the following steps work on it.
    ''' </summary>
    Private Sub ChangeToTab3()
        ' Datei anlegen - Kopie vom Original
        ' Sicherheitsprüfung
        Dim Kopierdatei As String
        Dim oZip As New Class_ZipSev
        ' The backup through Class_ZipSev runs before anything is copied or changed. Its arguments
        ' are passed as they stand, and its result is not read here.
        oZip.DatensicherungInZipDatei(1, "", True, True, Nothing, False, True)
        oZip = Nothing
        Kopierdatei = ""
        ' The copy's name is fixed, and ChangeToTab5 builds the same path to find the file it
        ' zips, so both names must match.
        Kopierdatei = System.IO.Path.Combine(oDBank.DBPfad, "vb2EXP.mdb")

        ' kopieren
        Try
            ' Overwrite is on, so a vb2EXP.mdb left from an earlier run is replaced and each run
            ' starts from the current live data.
            System.IO.File.Copy(System.IO.Path.Combine(oDBank.DBPfad, oDBank.DBName), Kopierdatei, True)
            MessageBox.Show("Datenbank-Kopie wurde angelegt: " & Kopierdatei, "")
        Catch ex As Exception
            ' On failure the error goes through Class_Fehler and the flag keeps the wizard on this
            ' page. oDBank has not been switched yet, so the program still works on the original
            ' database.
            Class_Fehler.Fehler(ex, "Sicherungskopie anlegen")
            bSchrittFehler = True
            Exit Sub
        End Try

        ' Tells the user before the switch, because every database access after it goes to the
        ' copy.
        MessageBox.Show("Das Programm wechselt jetzt zur Datenbank-Kopie", "")

        'umstellen
        oDBank.DBName = "vb2EXP.mdb"
        oDBank.DBPfad = oDBank.DBPfad
        ' Reloads the database through Datenbank_laden_JET with the new name. Its returned Boolean
        ' leads to no further action in this method.
        If oDBank.Datenbank_laden_JET = False Then
        Else
        End If
    End Sub
    ''' <summary>
    ''' Overwrites amounts, names, addresses and free texts table by table and then compacts the
    ''' database. It must run after ChangeToTab3, because every statement here writes through
    ''' oDB.Conn.
    ''' </summary>
    Private Sub ChangeToTab4()
        ' Adds up the return value of every db_ExecuteNonQuery call. A row that is changed by
        ' three statements for three columns therefore counts three times in the total.
        Dim cnt As Integer = 0 ' Anzahl geänderter Daten
        Dim strSql As String

        ' A wait cursor is shown for the long series of statements. It is reset just before the
        ' summary message.
        Me.Cursor = Cursors.WaitCursor

        ' air:
        strSql = " UPDATE VermVerb SET txt_VerwendungText='XXX' " & _
                 " WHERE txt_VerwendungText IS NOT NULL AND txt_VerwendungText<>'' "
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' The IS NOT NULL test leaves optional amounts empty. Every filled amount becomes 10,
        ' whatever its sign.
        strSql = " UPDATE VermVerb SET wae_Nominalbetrag=10 WHERE wae_Nominalbetrag IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET wae_WertAktuell=10 WHERE wae_WertAktuell IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET wae_Endwert=10 WHERE wae_Endwert IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET dbl_Rendite=5 WHERE dbl_Rendite IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET dbl_RenditeAktuell=5 WHERE dbl_RenditeAktuell IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        ' LEFT keeps at most the first five characters. "1234567890" becomes "12345", and shorter
        ' values stay unchanged.
        strSql = " UPDATE VermVerb SET txt_KontoNr=LEFT(txt_KontoNr,5) WHERE txt_KontoNr IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET wae_Wert1=10 WHERE wae_Wert1 IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET wae_Wert2=10 WHERE wae_Wert2 IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE VermVerb SET wae_WertAktuell_WHRG=10 WHERE wae_WertAktuell_WHRG IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' From here on many amount statements also require a value greater than 0. Zero and
        ' negative values keep their value, so -250 stays -250 and only positive entries become
        ' the fixed number.
        strSql = " UPDATE VermVerb SET wae_Startwert=10 WHERE (wae_Startwert IS NOT NULL) AND (wae_Startwert > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        'Versicherungen:
        strSql = " UPDATE Vertrag SET txt_Vertragsart2='xxx' WHERE byt_Dialog=20 "   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertrag SET mem_Memo='xxx' WHERE mem_Memo IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        'Files:
        strSql = " UPDATE Kunden SET txt_Name=LEFT(txt_Name, 3) WHERE txt_Name IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Kunden SET txt_LUser=LEFT(txt_LUser, 3) WHERE txt_LUser IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Kunden SET txt_UserAnlage=LEFT(txt_UserAnlage, 3) WHERE txt_UserAnlage IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Kunden SET txt_LUser=LEFT(txt_LUser, 3) WHERE txt_LUser IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' MID starting at position 2 keeps characters 2 to 4, so "Mueller" becomes "uel".
        strSql = " UPDATE Personen SET txt_Name=MID(txt_Name,2, 3) WHERE txt_Name IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' Mid from position 1 with length 3 gives the same result as LEFT with 3: "Anna" becomes
        ' "Ann".
        strSql = " UPDATE Personen SET txt_Vorname=Mid(txt_Vorname,1,3) WHERE txt_Vorname IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' Service.DatumInSQL turns the date into the SQL literal that is joined into the
        ' statement. Every birth date that is filled becomes 1 January 1960.
        strSql = " UPDATE Personen SET dat_gebdat=" & Service.DatumInSQL(New Date(1960, 1, 1)) & " WHERE dat_GebDat IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Personen SET txt_Beruf='XXX' WHERE txt_Beruf IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Personen SET txt_Arbeitgeber='XXX' WHERE txt_Arbeitgeber IS NOT NULL "
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' This statement has no WHERE clause, so every Personen row gets these address and contact
        ' values, including rows where the fields were null.
        strSql = " UPDATE Personen SET txt_Strasse='XXX', txt_PLZ='12345', txt_Ort='XXX', txt_Land='XXX', txt_telefon='XXX', txt_eMail='XXX', txt_sonstiges='XXX', txt_Zusatz='XXX', txt_Fax='XXX'"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        ' Termineinträge:
        strSql = " UPDATE Termine SET wae_Betrag=10 WHERE wae_Betrag IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' Texts are cut to their first ten characters. Null texts are not touched.
        strSql = " UPDATE Termine SET txt_sText=LEFT(txt_sText,10) WHERE txt_sText IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        ' Einnahmen / Ausgaben
        strSql = " UPDATE EinAus SET txt_Bezeichnung=LEFT(txt_Bezeichnung,5) WHERE txt_Bezeichnung IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAus SET wae_Betrag=10 WHERE ((wae_Betrag IS NOT NULL) AND (wae_Betrag > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAus SET wae_JahrBetrag=10 WHERE (wae_jahrBetrag IS NOT NULL)  AND (wae_jahrBetrag > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAus SET wae_jahrNetto=10 WHERE (wae_jahrNetto IS NOT NULL) AND (wae_jahrNetto > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAus SET wae_SteuerBrutto=10 WHERE (wae_SteuerBrutto IS NOT NULL) AND (wae_SteuerBrutto > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAus SET wae_Betrag_WHRG=10 WHERE (wae_Betrag_WHRG IS NOT NULL) AND (wae_Betrag_WHRG > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' Sets an empty string rather than null, so after this no row that had a value holds null
        ' in txt_sonstiges.
        strSql = " UPDATE EinAus SET txt_sonstiges='' WHERE txt_sonstiges IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====   EinAuseinzeln   =====
        strSql = " UPDATE EinAusEinzeln SET wae_wBrutto=1 WHERE ((wae_wBrutto IS NOT NULL) AND (wae_wBrutto > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAusEinzeln SET wae_Brutto=1 WHERE ((wae_Brutto IS NOT NULL) AND (wae_Brutto > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAusEinzeln SET wae_Netto=1 WHERE ((wae_Netto IS NOT NULL) AND (wae_Netto > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAusEinzeln SET wae_Netto=1 WHERE ((wae_Netto IS NOT NULL) AND (wae_Netto > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAusEinzeln SET txt_sKontoNr=LEFT(txt_sKontoNr,5) WHERE txt_sKontoNr IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '   Änderungstablelle
        strSql = " UPDATE Aenderungsdaten SET wae_Wert=1 WHERE ((wae_Wert IS NOT NULL) AND (wae_Wert > 0) AND byt_Art=3)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Aenderungsdaten SET wae_Wert=100 WHERE ((wae_Wert IS NOT NULL) AND (wae_Wert > 0) AND byt_Art=1)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Aenderungsdaten SET wae_Wert=10 WHERE ((wae_Wert IS NOT NULL) AND (wae_Wert > 0) AND byt_Art=4)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Aenderungsdaten SET txt_Art=LEFT(txt_Art,13) WHERE txt_Art IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Aenderungsdaten SET wae_Wert=10 WHERE ((wae_Wert IS NOT NULL) AND (wae_Wert > 0) AND byt_Art=2)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Aenderungsdaten SET wae_Wert=100 WHERE ((wae_Wert IS NOT NULL) AND (wae_Wert > 0) AND byt_Art=12)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' wae_Wert2 is chosen by the wae_Wert condition. This runs after Art 3 values were set to
        ' 1, which is still greater than 0, so it matches the same rows it would have matched
        ' before.
        strSql = " UPDATE Aenderungsdaten SET wae_Wert2=10 WHERE ((wae_Wert IS NOT NULL) AND (wae_Wert > 0) AND byt_Art=3)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        'Cash
        strSql = " UPDATE Cash SET txt_Text=LEFT(txt_Text,5) WHERE txt_Text IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Cash SET wae_Soll=1 WHERE ((wae_Soll IS NOT NULL) AND (wae_Soll > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Cash SET wae_Haben=1 WHERE ((wae_Haben IS NOT NULL) AND (wae_Haben > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Cash SET wae_Stand=1 WHERE ((wae_Stand IS NOT NULL) AND (wae_Stand > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====   Darlehen   =====
        strSql = " UPDATE DetailDarlehen SET wae_Darlehensbetrag=100 WHERE ((wae_Darlehensbetrag IS NOT NULL) AND (wae_Darlehensbetrag > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailDarlehen SET wae_Disagio=10 WHERE ((wae_Disagio IS NOT NULL) AND (wae_Disagio > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailDarlehen SET wae_Gebuehr1=1 WHERE ((wae_Gebuehr1 IS NOT NULL) AND (wae_Gebuehr1 > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailDarlehen SET wae_Gebuehr2=1 WHERE ((wae_Gebuehr2 IS NOT NULL) AND (wae_Gebuehr2 > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailDarlehen SET wae_StartAnnuitaet=10 WHERE ((wae_StartAnnuitaet IS NOT NULL) AND (wae_StartAnnuitaet > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailDarlehen SET wae_Ausbezahlt=10 WHERE ((wae_Ausbezahlt IS NOT NULL) AND (wae_Ausbezahlt > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====   Girokonto   =====
        strSql = " UPDATE DetailGirokonto SET wae_Dispo=1 WHERE ((wae_Dispo IS NOT NULL) AND (wae_Dispo > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailGirokonto SET wae_SollzinsPausch=1 WHERE ((wae_SollzinsPausch IS NOT NULL) AND (wae_SollzinsPausch > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====   Immobilie  =====
        strSql = " UPDATE DetailImmobilie SET txt_Adresse=LEFT(txt_Adresse,3) WHERE txt_Adresse IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailImmobilie SET txt_GBDaten=LEFT(txt_GBDaten,3) WHERE txt_GBDaten IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====  Ratenkredit    =====
        strSql = " UPDATE DetailRatenkredit SET wae_geb1=1 WHERE ((wae_geb1 IS NOT NULL) AND (wae_geb1 > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailRatenkredit SET wae_geb2=1 WHERE ((wae_geb2 IS NOT NULL) AND (wae_geb2 > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailRatenkredit SET wae_AbwErsteRate=10 WHERE ((wae_AbwErsteRate IS NOT NULL) AND (wae_AbwErsteRate > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailRatenkredit SET wae_AbwLetzteRate=10 WHERE ((wae_AbwLetzteRate IS NOT NULL) AND (wae_AbwLetzteRate > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     Sparprodukt   =====
        strSql = " UPDATE DetailSparprodukt SET wae_Kontostand=10 WHERE ((wae_Kontostand IS NOT NULL) AND (wae_Kontostand > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====    Versicherung   =====
        strSql = " UPDATE DetailVersicherung SET txt_Beguenstigter=LEFT(txt_Beguenstigter,3) WHERE txt_Beguenstigter IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailVersicherung SET wae_RenteErwMindg=10 WHERE wae_RenteErwMindg IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailVersicherung SET wae_RenteOhneWE=10 WHERE wae_RenteOhneWE IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailVersicherung SET wae_RenteMitWE=10 WHERE wae_RenteMitWE IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' Every filled retirement date becomes 1 January 2040, built the same way as the birth
        ' date above.
        strSql = " UPDATE DetailVersicherung SET dat_RegelAltersGrenze=" & Service.DatumInSQL(New Date(2040, 1, 1)) & " WHERE dat_RegelAltersGrenze IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     Wertpapiere   =====
        strSql = " UPDATE DetailWertpapier SET mem_Notizen='XXX' WHERE mem_Notizen IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' In DetailWertpapier, every positive quantity, price, cost and profit/loss field becomes
        ' 1. Zero and negative results, such as losses stored as negative numbers, keep their
        ' values.
        strSql = " UPDATE DetailWertpapier SET dbl_Stueck=1 WHERE ((dbl_Stueck IS NOT NULL) AND (dbl_Stueck > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_DSKSpesen=1 WHERE ((dbl_DSKSpesen IS NOT NULL) AND (dbl_DSKSpesen > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_ErtragB=1 WHERE ((wae_ErtragB IS NOT NULL) AND (wae_ErtragB > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_Stueckverkauft=1 WHERE ((dbl_Stueckverkauft IS NOT NULL) AND (dbl_Stueckverkauft > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_Einstandskurs=1 WHERE ((dbl_Einstandskurs IS NOT NULL) AND (dbl_Einstandskurs > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_Rueckkaufswert=1 WHERE ((wae_Rueckkaufswert IS NOT NULL) AND (wae_Rueckkaufswert > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_Gewinnschwelle=1 WHERE ((dbl_Gewinnschwelle IS NOT NULL) AND (dbl_Gewinnschwelle > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_investiert=1 WHERE ((wae_investiert IS NOT NULL) AND (wae_investiert > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_investiertOG=1 WHERE ((wae_investiertOG IS NOT NULL) AND (wae_investiertOG > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GewinnVerlust=1 WHERE ((wae_GewinnVerlust IS NOT NULL) AND (wae_GewinnVerlust > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GewinnVerlust_mSS=1 WHERE ((wae_GewinnVerlust_mSS IS NOT NULL) AND (wae_GewinnVerlust_mSS > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_Stand_mSS=1 WHERE ((wae_Stand_mSS IS NOT NULL) AND (wae_Stand_mSS > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_Stand_oG=1 WHERE ((wae_Stand_oG IS NOT NULL) AND (wae_Stand_oG > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_Stand=1 WHERE ((wae_Stand IS NOT NULL) AND (wae_Stand > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_GV_mSS=1 WHERE ((dbl_GV_mSS IS NOT NULL) AND (dbl_GV_mSS > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_GV_oG=1 WHERE ((dbl_GV_oG IS NOT NULL) AND (dbl_GV_oG > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET dbl_GV=1 WHERE ((dbl_GV IS NOT NULL) AND (dbl_GV > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GVrealisiert=1 WHERE ((wae_GVrealisiert IS NOT NULL) AND (wae_GVrealisiert > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GVgesamt_mSS=1 WHERE (wae_GVgesamt_mSS IS NOT NULL) AND (wae_GVgesamt_mSS > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GVgesamt_oG=1 WHERE (wae_GVgesamt_oG IS NOT NULL) AND (wae_GVgesamt_oG > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GVgesamt=1 WHERE (wae_GVgesamt IS NOT NULL) AND (wae_GVgesamt > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE DetailWertpapier SET wae_GewinnVerlust_oG=1 WHERE ((wae_GewinnVerlust_oG IS NOT NULL) AND (wae_GewinnVerlust_oG > 0))"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     EinAus unreg   =====
        strSql = " UPDATE EinAusUnreg SET txt_Bezeichnung=LEFT(txt_Bezeichnung,3) WHERE txt_Bezeichnung IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAusUnreg SET wae_Betrag=1 WHERE (wae_Betrag IS NOT NULL) AND (wae_Betrag > 0)"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE EinAusUnreg SET txt_Geschaeft='XXX' WHERE txt_Geschaeft IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     Grundbuch    =====
        strSql = " UPDATE Grundbuch SET wae_Betrag=10 WHERE (wae_Betrag IS NOT NULL) AND (wae_Betrag > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Grundbuch SET txt_sText='XXX' WHERE txt_sText IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     KaufVerkauf    =====
        strSql = " UPDATE KaufVerkauf SET dbl_Stueck=10 WHERE byt_Kauf=1"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET dbl_Stueck=1 WHERE byt_Kauf=3"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET dbl_Kurs=100 WHERE (dbl_Kurs IS NOT NULL) AND (dbl_Kurs > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET dbl_WhrgKurs=1 WHERE  (dbl_WhrgKurs IS NOT NULL) AND (dbl_WhrgKurs > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_SpesenEUR=1 WHERE  (wae_SpesenEUR IS NOT NULL) AND (wae_SpesenEUR > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_SpesenWhrg=1 WHERE  (wae_SpesenWhrg IS NOT NULL) AND (wae_SpesenWhrg > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_SpesenGesamt=1 WHERE  (wae_SpesenGesamt IS NOT NULL) AND (wae_SpesenGesamt > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_soEAEUR=1 WHERE  (wae_soEAEUR IS NOT NULL) AND (wae_soEAEUR > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_soEAWhrg=1 WHERE  (wae_soEAWhrg IS NOT NULL) AND (wae_soEAWhrg > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_soEAGesamt=1 WHERE  (wae_soEAGesamt IS NOT NULL) AND (wae_soEAGesamt > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_Abgeltungssteuer=1 WHERE  (wae_Abgeltungssteuer IS NOT NULL) AND (wae_Abgeltungssteuer > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_Kirchensteuer=1 WHERE  (wae_Kirchensteuer IS NOT NULL) AND (wae_Kirchensteuer > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_soli=1 WHERE  (wae_soli IS NOT NULL) AND (wae_soli > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE KaufVerkauf SET wae_Stueckzins=1 WHERE  (wae_Stueckzins IS NOT NULL) AND (wae_Stueckzins > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        ' wae_Gesamt is chosen by the wae_soEAGesamt condition. That column was already set to 1
        ' for positive rows above, so the same rows still match.
        strSql = " UPDATE KaufVerkauf SET wae_Gesamt=10 WHERE  (wae_soEAGesamt IS NOT NULL) AND (wae_soEAGesamt > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     Sicherheiten   =====
        strSql = " UPDATE Sicherheiten SET wae_Betrag=1 WHERE (wae_Betrag IS NOT NULL) AND (wae_Betrag > 0)"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Sicherheiten SET txt_Sicherheitenbeschreibung='XXX' WHERE txt_Sicherheitenbeschreibung IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Sicherheiten SET txt_sText='XXX' WHERE txt_sText IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        '=====     Umsätze    =====
        strSql = " DELETE * FROM Umsaetze"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        '=====     Versicherung   =====
        strSql = " UPDATE Versicherung SET wae_VersSumme1=10 WHERE wae_VersSumme1 IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Versicherung SET wae_VersSumme2=10 WHERE wae_VersSumme2 IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Versicherung SET wae_VersSumme3=10 WHERE wae_VersSumme3 IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Versicherung SET wae_Leistung=10 WHERE wae_Leistung IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Versicherung SET txt_Bemerkung='xxx' WHERE txt_Bemerkung IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Versicherung SET txt_Selbstbeteiligung='x' WHERE txt_Selbstbeteiligung IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Versicherung SET wae_Beitrag=10 WHERE wae_Beitrag IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        '=====     Vertragspartner   =====
        strSql = " UPDATE Vertragspartner SET txt_Firma1=LEFT(txt_Firma1,3) WHERE txt_Firma1 IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Firma2=LEFT(txt_Firma2,3) WHERE txt_Firma2 IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Strasse='xxx' WHERE  txt_Strasse IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_PLZ='12345' WHERE  txt_PLZ IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Ort='ABC' WHERE  txt_Ort IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Telefon='123' WHERE  txt_Telefon IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Telefon2='123' WHERE  txt_Telefon2 IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Handy='123' WHERE  txt_Handy IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Telefax='123' WHERE  txt_Telefax IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_eMail='xxx' WHERE  txt_eMail IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_URL='xxx' WHERE  txt_url IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET mem_Memo='xxx' WHERE mem_Memo IS NOT NULL"   '****geändert 1001
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET lon_BLZ=11111111 WHERE lon_BLZ IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)
        strSql = " UPDATE Vertragspartner SET txt_Kurzbezeichnung=LEFT(txt_Kurzbezeichnung,3) WHERE txt_Kurzbezeichnung IS NOT NULL"
        cnt += Class_DBCmd.db_ExecuteNonQuery(strSql, oDB.Conn)

        ' Info:
        Me.Cursor = Cursors.Default

        ' The message shows the running total. For example, three statements that touch 40, 40 and
        ' 0 rows report 80.
        MessageBox.Show(cnt.ToString + "  Daten wurden in der Datenbank geändert." & vbCrLf & vbCrLf & "Die Datenbank wird jetzt komprimiert, damit alte Daten wirklich gelöscht werden.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Compaction runs after all statements. As the message says, this is what removes the old
        ' values from the database file as well as from its tables.
        oDB.RepairAndCompactDatabase(True, 0, "")
    End Sub

    ''' <summary>
    ''' Export step. It runs on every forward click from page 3, asks for a target file, and writes
    ''' the encrypted ZIP of vb2EXP.mdb there.
    ''' </summary>
    Private Sub ChangeToTab5()
        Dim Pfad As String
        Pfad = ""

        Dim saveFileDialog As New SaveFileDialog()
        ' Datei wählen
        While True
            ' The default name and the filter are set again on each pass, so a rejected choice
            ' does not carry over.
            saveFileDialog.FileName = "vb2EXP.zip"
            saveFileDialog.Filter = "ZIP-Datei (*.zip)|*.zip"
            ' Cancelling leaves the method without setting bSchrittFehler, so blaettern still
            ' moves on to the next page.
            If saveFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                saveFileDialog = Nothing
                Exit Sub
            End If
            Pfad = saveFileDialog.FileName
            ' The folders are compared in lower case, so "C:\Daten" and "c:\daten" count as the
            ' same folder and the choice is rejected.
            If IO.Path.GetDirectoryName(Pfad).ToLower = oDBank.DBPfad.ToLower Then
                MessageBox.Show("Datenbankverzeichnis gewählt. Bitte wählen Sie ein anderes Verzeichnis!", _
                                "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Exit While
            End If
        End While

        ' Deleting an existing target first means that the existence check below can only pass for
        ' a file that this zip run created.
        If IO.File.Exists(Pfad) Then IO.File.Delete(Pfad)
        ' Zips the copy made in ChangeToTab3, found by the same fixed name in the database folder.
        Zip_Datei_AES256(System.IO.Path.Combine(oDBank.DBPfad, "vb2EXP.mdb"), Pfad)
        ' Success is judged by whether the ZIP file exists. The number returned by
        ' Zip_Datei_AES256 is not read.
        If Not IO.File.Exists(Pfad) Then
            MessageBox.Show("Die ZIP-Datei konnte nicht erstellt werden.", _
                            "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bSchrittFehler = True
            saveFileDialog = Nothing
            Exit Sub
        End If

        ' Opens Explorer with the new file selected. The doubled quotes wrap the path so that
        ' spaces in it still work, and Wait set to False returns at once.
        Shell("explorer /e,/select,""" & Pfad & """", AppWinStyle.NormalFocus, False, -1)
        saveFileDialog = Nothing
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Close()
    End Sub

    ''' <summary>
    ''' Sets the sevZIP options and zips the files in the source folder that match the source file
    ''' name into an AES-256 encrypted archive. It returns the code from sevZIP_ZipFolderEx, or 0
    ''' when no progress bar exists.
    ''' </summary>
    Private Function Zip_Datei_AES256(ByVal sourcePfadDatei As String, ByVal ZielPfadDatei As String) As Integer

        ' A failed registration check only shows a message box. The method still goes on to set
        ' options and zip.
        If sevZipReg() = False Then MsgBox("RegKeySevZip falsch")

        ' The language, compression rate, file selection and archive-bit options are set on each
        ' call, before any file is zipped.
        sevZIP_SetLanguage(1)
        sevZIP_SetCompressionRate(6)
        sevZIP_IncludeSystemFiles(False)
        sevZIP_IncludeHiddenFiles(True)
        sevZIP_IncludeOnlyArchivFiles(False)
        sevZip_ResetArchivBit(0)

        ' The source path is split into a folder and a file-name mask. "C:\Daten\vb2EXP.mdb" gives
        ' Path "C:\Daten" and FileMask "vb2EXP.mdb", so the folder zip picks up files with that
        ' name.
        Dim Path As String = IO.Path.GetDirectoryName(sourcePfadDatei)
        Dim FileMask As String = IO.Path.GetFileName(sourcePfadDatei)
        Dim ZipFile As String = ZielPfadDatei
        ' Encryption mode is set before the zip call, so the archive is written AES-256 encrypted
        ' with the password passed below.
        sevZip_SetEncryption(M_sevZip40.EncryptMode.emAES256)

        Const exclude As String = ""
        sevZIP_SetRootDir(exclude)

        Dim SubDir As Integer = 1
        Dim Mode As Integer = 0

        ' The root directory is set twice. This later call with the source folder is the one in
        ' effect when the zip runs.
        sevZIP_SetRootDir(Path)
        ' GUI -> With ProgressBar
        Dim Res As Integer
        ' The progress bar's window handle is passed so that the library can show progress on the
        ' form. If ProgressBar1 is Nothing, no zip is made and Res keeps its default of 0.
        If Not ProgressBar1 Is Nothing Then
            Res = sevZIP_ZipFolderEx(ZipFile, Path, FileMask, Mode, "<ZIP_PASSWORD>", SubDir, ProgressBar1.Handle.ToInt32())
        End If

        Return Res

    End Function

End Class
