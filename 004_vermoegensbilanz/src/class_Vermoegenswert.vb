''' <summary>
''' Wraps one asset or liability record held in oVermVerb. It loads the record, saves it inside a
''' transaction, computes and stores its yield, splits its current value into two owner shares, and
''' adds a report row. Projektdaten_Laden sets the record ID that the other methods use, so it has
''' to run before them. Saving and the yield queries use the shared connection oDB.Conn.
''' ReportdatenLesen reads Wert1 and Wert2, which Wert_Aktualisiert sets.
''' </summary>
Public Class class_Vermoegenswert
    Implements iVVDaten, iVVDatenAktualisieren, iVV_WertAktualisiert, iVVReportDaten
    Friend oVermVerb As New cVermVerb
    Dim _AenderArt As eAenderArt

    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden

        oVermVerb.ID = ID_VermVerb1

        _AenderArt = AenderArt

        ' For a new record nothing is read, so oVermVerb keeps its default values apart from the
        ' ID.
        If AenderArt <> eAenderArt.Neu Then
            oVermVerb.DatenLesenAusDB(oVermVerb.ID)
        End If

    End Sub

    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim EX As Exception

        Dim OLETRA As OleDb.OleDbTransaction

        ' Open and BeginTransaction sit outside the Try, so a failure here goes to the caller
        ' without being logged or rolled back.
        oDB.Conn.Open()
        OLETRA = oDB.Conn.BeginTransaction
        Try

            ' The three kinds of change make the same call. Any other AenderArt value commits an
            ' empty transaction.
            If AenderArt = eAenderArt.Neu Then
                oVermVerb.DatenSpeichernInDB(AenderArt, OLETRA)
            End If

            If AenderArt = eAenderArt.Aendern Then
                oVermVerb.DatenSpeichernInDB(AenderArt, OLETRA)
            End If

            If AenderArt = eAenderArt.Loeschen Then
                oVermVerb.DatenSpeichernInDB(AenderArt, OLETRA)
            End If

            OLETRA.Commit()

            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If


        Catch exc As Exception
            ' The error is logged and the transaction rolled back, but it is not rethrown, so the
            ' caller gets no sign that the save failed.
            EX = exc
            Class_Fehler.Fehler(EX, "cVW > Projektdaten_Speichern")
            OLETRA.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        End Try


    End Sub


    ''' <summary>
    ''' Yield is (income − expenses) × 100 / start value, rounded to two places. For example, income
    ''' 1200, expenses 200 and start value 50000 give 1000 × 100 / 50000 = 2. The result is written
    ''' to both yield columns and also returned.
    ''' </summary>
    Public Function ErmittleRendite(ByVal ID_VermVerb2 As Guid) As Double
        Dim Str_sql As String

        Dim Cash1 As Double = 0  'Einnahmen
        Dim Cash2 As Double = 0  'Ausgaben
        Dim Ergebnis As Object
        Dim strRendite As String
        Dim WertStart As Double = 0
        Dim Rendite As Double = 0

        strRendite = ""


        '   E i n n a h m e n
        Str_sql = "SELECT Sum(EinAus.wae_jahrBetrag)"
        Str_sql = Str_sql & " FROM EinAus"
        Str_sql = Str_sql & " WHERE EinAus.ID__LV_VermVerb = {Guid {" & ID_VermVerb2.ToString & "}} "
        ' Rows with JN__EINAUS True count as income. The next query takes the False rows as
        ' expenses.
        Str_sql = Str_sql & " AND EinAus.JN__EINAUS = True"

        Ergebnis = Class_DBCmd.DB_Scalar(Str_sql, oDB.Conn)
        ' A Sum over no rows gives DBNull, which is not numeric, so the amount stays 0.
        If IsNumeric(Ergebnis) Then Cash1 = Ergebnis

        '   A u s g a b e n :
        Str_sql = "SELECT Sum(EinAus.wae_jahrBetrag) "
        Str_sql = Str_sql & " FROM EinAus "
        Str_sql = Str_sql & " WHERE EinAus.ID__LV_VermVerb = {Guid {" & ID_VermVerb2.ToString & "}} "
        Str_sql = Str_sql & " AND EinAus.JN__EINAUS = False"

        Ergebnis = Class_DBCmd.DB_Scalar(Str_sql, oDB.Conn)
        If IsNumeric(Ergebnis) Then Cash2 = Ergebnis

        '   V e r m ö g e n s w e r t    z u    B e g i n n

        Str_sql = "SELECT wae_Startwert "
        Str_sql = Str_sql & " FROM VermVerb "
        Str_sql = Str_sql & " WHERE ID = {Guid {" & ID_VermVerb2.ToString & "}} "

        Ergebnis = Class_DBCmd.DB_Scalar(Str_sql, oDB.Conn)
        If IsNumeric(Ergebnis) Then WertStart = Ergebnis

        Try
            ' A start value of 0 would divide by zero, so NULL is stored instead.
            If WertStart <> 0 Then
                Rendite = ((Cash1 - Cash2) * 100) / WertStart
                Rendite = Math.Round(Rendite, 2)
                ' ToString follows the current culture and may write a decimal comma, but the SQL
                ' literal needs a dot.
                strRendite = Rendite.ToString.Replace(",", ".")
                ' A yield of exactly 0 is stored as NULL, while the function still returns 0.
                If Rendite = 0 Then strRendite = "NULL"
            Else
                strRendite = "NULL"
            End If
        Catch ex As Exception
            strRendite = "NULL"
        End Try

        Str_sql = "Update VermVerb "
        Str_sql = Str_sql & " SET dbl_RenditeAktuell = " & strRendite & ", dbl_Rendite = " & strRendite
        Str_sql = Str_sql & " WHERE ID = {Guid {" & ID_VermVerb2.ToString & "}} "

        Ergebnis = Class_DBCmd.db_ExecuteNonQuery(Str_sql, oDB.Conn)

        ' No matching ID means no row was updated. Only a message is shown, and the computed yield
        ' is still returned.
        If CInt(Ergebnis) = 0 Then
            MessageBox.Show("Datensatz wurde nicht geändert.", "Fehler in Class_Vermoegenswerte > ErmittleRendite")
        End If

        Return Rendite
    End Function


    Public Sub LoseVerbindungenLoeschen()
        Dim Ergebnis As Integer
        Dim Str_sql As String
        Dim EX As Exception

        Try
            ' Every EinAus row linked to this record gets Guid.Empty as its link. This needs
            ' oVermVerb.ID to be set first.
            Str_sql = "Update EinAus Set ID__LV_VermVerb={Guid {" & Guid.Empty.ToString & "}}" & _
                     " Where ID__LV_VermVerb={Guid {" & oVermVerb.ID.ToString & "}}"

            Ergebnis = Class_DBCmd.db_ExecuteNonQuery(Str_sql, oDB.Conn)

        Catch exc As Exception
            EX = exc
            Class_Fehler.Fehler(EX, "Class_Immo > LoseVerbindungenLoeschen")

        End Try
    End Sub

    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
        ErmittleRendite(oVermVerb.ID)
    End Sub

    Public Sub Wert_Aktualisiert() Implements iVV_WertAktualisiert.Wert_Aktualisiert

        With oVermVerb
            ' Share value is current value × percentage / 100. For example, 200000 at 60 gives
            ' 120000.
            .Wert1 = Math.Round(.WertAktuell * .Anteil1 / 100, 2)

            ' An Anteil2 equal to Double.MinValue counts as not set, so Wert2 becomes 0.
            If .Anteil2 > Double.MinValue Then
                .Wert2 = Math.Round(.WertAktuell * .Anteil2 / 100, 2)
            Else
                .Wert2 = 0
            End If
        End With

    End Sub

    Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaber As Byte) Implements iVVReportDaten.ReportDatenLesen
        Dim DT_Row As DataRow

        Dim sText As New System.Text.StringBuilder("", 200)

        sText.Append("<b>" & oVermVerb.Bezeichnung & "</b>")
        sText.Append("<br>" & oVermVerb.Art2.ToString)


        'Beschreibung

        If oVermVerb.JN_Kreditsicherheit Then
            ' The listing of securities comes from Class_Sicherheiten for this record ID.
            sText.Append("<br><u><9>Dient als Sicherheit für Kredit/Darlehen:<9></u>")

            Dim OSich As New Class_Sicherheiten
            sText.Append(OSich.Sicherheit(oVermVerb.ID))
            OSich = Nothing
        End If


        DT_Row = DT_Report.NewRow

        'Standard-Werte, Alle Rechtsformen
        With oVermVerb

            ' Only for Eigentuemer 3 does bInhaber choose the value: 1 gives Wert1, 2 gives Wert2,
            ' and 0 or 3 give the sum. Values above 3 leave WertAktuell unset. All other owners
            ' report Wert1.
            If .Eigentuemer = 3 Then
                Select Case bInhaber
                    Case 1
                        DT_Row("WertAktuell") = .Wert1
                    Case 2
                        DT_Row("WertAktuell") = .Wert2
                    Case 0, 3
                        DT_Row("WertAktuell") = .Wert1 + .Wert2
                    Case Is > 3
                End Select

            Else
                DT_Row("WertAktuell") = .Wert1
            End If

            DT_Row("Vertragseigner") = .Eigentuemer

            DT_Row("Art") = .Art
            DT_Row("txtText") = sText.ToString
            DT_Row("jnVermFord") = .VermFord
            DT_Row("txt_Kategorie") = .Kategorie
            DT_Row("byt_bKategorie") = .bKategorie
            DT_Row("sInhaber") = oPersonen.Get_Name(.Eigentuemer)
            DT_Row("sVermFord") = IIf(.VermFord, "Vermögen", "Verbindlichkeiten")
        End With

        DT_Report.Rows.Add(DT_Row)

    End Sub


End Class
