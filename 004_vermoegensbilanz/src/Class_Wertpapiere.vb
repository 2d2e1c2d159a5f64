' Loads all securities into a name-sorted view and can export the stock and fund entries as a CSV
' file in a fixed sample-portfolio import layout. The constructor calls Daten_Laden, so
' DT_Wertpapiere is filled before Importdatei_Spk_erstellen reads it. The export walks the table
' twice. The first pass writes lon_WPArt1 = 1 into an Aktien block and the second writes
' lon_WPArt1 = 2 into a Fonds block, followed by constant liquidity and total sections. Rows
' without a usable WKN, or not in EUR, are skipped and listed in a message after the save.
Imports System.Text


Public Class Class_Wertpapiere

    ''' <summary>
    ''' Public view over DT_Wertpapiere; callers can change its Sort and RowFilter without altering
    ''' the underlying table.
    ''' </summary>
    Public DV_Wertpapiere As DataView
    Dim DT_Wertpapiere As DataTable

    ''' <summary>
    ''' Loading at construction means the table reflects WP as of that moment unless Daten_Laden is
    ''' called again.
    ''' </summary>
    Sub New()
        Daten_Laden()
    End Sub


    ''' <summary>
    ''' Replaces both the table and the view, so a reference to the earlier DV_Wertpapiere held
    ''' elsewhere keeps showing the old rows.
    ''' </summary>
    Sub Daten_Laden()
        '  WP-Tabelle fuellen 
        Dim sSql As String = " SELECT ID, txt_Bezeichnung, txt_ISIN, txt_KennNr, " & _
                       " txt_WPArt,lon_WPArt1, txt_waehrungskuerzel, txt_WPKZ1, dat_Kursdatum, dbl_aktKurs, " & _
                       "  dbl_waehrungskurs, txt_UrlWPInfo, txt_KursAktu1 " & _
                       " FROM WP "

        Dim ot As New Class_DBTabelleZumAnzeigen("WP", M_Prog.oDB.Conn)
        ot.DT_aus_DB_fuellen(sSql)
        DT_Wertpapiere = ot.Get_DT
        DV_Wertpapiere = New DataView(DT_Wertpapiere)
        DV_Wertpapiere.Sort = "txt_Bezeichnung"
        DV_Wertpapiere.RowFilter = ""
    End Sub

    Sub Importdatei_Spk_erstellen()
        ' Ein Depot kann mittels einer Importdatei erstellt werden. Diese Datei steht im .csv-Format zur verfügung.

        Dim sText As String
        Dim sFehler As String = ""
        Dim sWKN As String

        ' Every line of the file ends with vbLf alone, while the collected error text uses vbCrLf.
        Dim bui As StringBuilder = New StringBuilder("", 200)

        sText = ""

        'Musterdepot
        bui.Append("Musterdepot:MD1")
        bui.Append(vbLf)
        bui.Append(vbLf)

        bui.Append("bewertet mit den aktuellen Handelskursen (15 Min. zeitverzögert) und Schlusskursen")
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append("Aktien")
        bui.Append(vbLf)
        ' The same 25-column header is written for the Aktien and Fonds blocks, and each data row
        ' below fills these columns in order.
        bui.Append("Stück,Bezeichnung,Datum,Zeit,Währung,aktueller Kurs,Kurs-Differenz in %," & _
            "Kurswert,Kaufsumme,Differenz zur Kaufsumme in %,Differenz zur Kaufsumme,Schlusskurs" & _
            ",vom,um,Differenz zum Vortagsschlusskurs in %,WKN,Börse,Kaufdatum,Haltedauer in " & _
            "Tagen,Kurs-Differenz zum 1.1. in %,Kurs-Differenz seit einem Jahr in %,Limit (+)," & _
            "Limit (-),Symbol,ISIN")
        bui.Append(vbLf)

        ' Aktien
        For Each oRow As DataRow In DT_Wertpapiere.Rows

            ' Only lon_WPArt1 = 1 belongs here; the Fonds loop repeats the same steps for 2, and
            ' rows with any other value are never exported.
            If oRow("lon_WPArt1") <> 1 Then Continue For

            ' The WKN comes from txt_KennNr if set, otherwise from six characters of a German
            ' ISIN, e.g. "DE0001234567" gives Mid(…, 6, 6) = "123456".
            If oRow("txt_KennNr").ToString <> "" Then
                sWKN = CStr(oRow("txt_KennNr"))
            ElseIf Mid(CStr(oRow("txt_ISIN")), 1, 2) = "DE" Then
                sWKN = Mid(oRow("txt_ISIN").ToString, 6, 6)
            Else
                ' Rows with neither a KennNr nor a DE ISIN are reported and left out of the file.
                sFehler += vbCrLf + oRow("txt_ISIN") + ": WKN fehlt > " + " " + oRow("txt_Bezeichnung")
                Continue For
            End If

            ' Only EUR papers are exported, which is why the currency column below is written as
            ' the literal EUR.
            If oRow("txt_waehrungskuerzel") <> "EUR" Then
                sFehler += vbCrLf + oRow("txt_ISIN") + ": Fremdwährungspapiere derzeit nicht möglich > " + oRow("txt_waehrungskuerzel") + " " + " " + oRow("txt_Bezeichnung")
                Continue For
            End If

            ' The quantity is always 1; only name, WKN and ISIN come from the row, and every other
            ' field is the same literal for each paper.
            bui.Append("1")
            bui.Append(",")
            ' A name with a comma is quoted so that it stays within one field.
            Dim MitKomma As Boolean = InStr(Left(CStr(oRow("txt_bezeichnung")), 40), ",") > 0
            If MitKomma Then bui.Append(Chr(34))
            bui.Append(Left(CStr(oRow("txt_bezeichnung")), 40))
            If MitKomma Then bui.Append(Chr(34))
            bui.Append(",")
            bui.Append("01.01.20")
            bui.Append(",")
            bui.Append("20:21")
            bui.Append(",")
            bui.Append("EUR")
            bui.Append(",")
            bui.Append("44.440,+1.84,44.44,44.44,-0.00,-0.00,43.635,26.08.20,21:55,-0.83,")
            bui.Append(sWKN)
            bui.Append(",")
            bui.Append("Tradegate")
            bui.Append(",")
            bui.Append("01.02.2020,1,+0.00,+0.00,,,")
            bui.Append("")
            bui.Append(",")
            bui.Append(oRow("txt_ISIN"))
            bui.Append(vbLf)
        Next

        ' Aktien
        bui.Append(vbLf)
        bui.Append(",,,,,Summe in Euro,,0.00,0.00,-0.00,-0.00")
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append("Fonds")
        bui.Append(vbLf)
        bui.Append("Stück,Bezeichnung,Datum,Zeit,Währung,aktueller Kurs,Kurs-Differenz in %," & _
            "Kurswert,Kaufsumme,Differenz zur Kaufsumme in %,Differenz zur Kaufsumme,Schlusskurs" & _
            ",vom,um,Differenz zum Vortagsschlusskurs in %,WKN,Börse,Kaufdatum,Haltedauer in " & _
            "Tagen,Kurs-Differenz zum 1.1. in %,Kurs-Differenz seit einem Jahr in %,Limit (+)," & _
            "Limit (-),Symbol,ISIN")
        bui.Append(vbLf)


        ' fonds
        For Each oRow As DataRow In DT_Wertpapiere.Rows

            If oRow("lon_WPArt1") <> 2 Then Continue For

            If oRow("txt_KennNr").ToString <> "" Then
                sWKN = CStr(oRow("txt_KennNr"))
            ElseIf Mid(CStr(oRow("txt_ISIN")), 1, 2) = "DE" Then
                sWKN = Mid(oRow("txt_ISIN").ToString, 6, 6)
            Else
                sFehler += vbCrLf + oRow("txt_ISIN") + ": WKN fehlt > " + " " + oRow("txt_Bezeichnung")
                Continue For
            End If

            If oRow("txt_waehrungskuerzel") <> "EUR" Then
                sFehler += vbCrLf + oRow("txt_ISIN") + ": Fremdwährungspapiere derzeit nicht möglich > " + oRow("txt_waehrungskuerzel") + " " + " " + oRow("txt_Bezeichnung")
                Continue For
            End If

            bui.Append("1")
            bui.Append(",")
            ' Fund names are always quoted, whether or not they contain a comma, unlike the Aktien
            ' block.
            bui.Append(Chr(34))
            bui.Append(Left(CStr(oRow("txt_bezeichnung")), 40))
            bui.Append(Chr(34))
            bui.Append(",")
            bui.Append("01.01.20")
            bui.Append(",")
            bui.Append("20:21")
            bui.Append(",")
            bui.Append("EUR")
            bui.Append(",")
            bui.Append("44.440,+1.84,44.44,44.44,-0.00,-0.00,43.635,26.08.20,21:55,-0.83,")
            bui.Append(sWKN)
            bui.Append(",")
            bui.Append("Tradegate")
            bui.Append(",")
            bui.Append("01.02.2020,1,+0.00,+0.00,,,")
            bui.Append("")
            bui.Append(",")
            bui.Append(oRow("txt_ISIN"))
            bui.Append(vbLf)
        Next

        bui.Append(vbLf)
        bui.Append(",,,,,Summe in Euro,,0.00,0.00,-0.00,-0.00")
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append("Liquidität")
        bui.Append(vbLf)
        ' The liquidity section is a single constant line with zero value; doubled quotes put the
        ' word bar in quotes as one CSV field.
        bui.Append(",""bar"",,,,,,0.00,")
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append(",,,,,Summe in Euro,,0.00,0.00,,")
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append("Summe")
        bui.Append(vbLf)
        bui.Append(",,,,,Gesamtsumme in Euro,,0.00,0.00,-0.00,-0.00")
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append(vbLf)
        bui.Append("""S-Investor / Copyright 2020 Finanz Informatik GmbH & Co. KG, Frankfurt a.M.""")
        bui.Append(vbLf)
        bui.Append("""Quellen: Refinitiv und weitere.""")
        bui.Append(vbLf)
        bui.Append(vbLf)

        sText = bui.ToString

        ' The whole text is built before the dialog opens; cancelling discards it without writing
        ' anything.
        Dim dialog As New SaveFileDialog
        dialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        dialog.Filter = "CSV-Text-Dateien (*.csv)|*.csv"
        dialog.FileName = "SparkassenMusterdepot_WPsImport.csv"
        If dialog.ShowDialog() = DialogResult.OK Then
            Try
                ' False overwrites an existing file rather than appending; a write failure only
                ' shows the exception message.
                My.Computer.FileSystem.WriteAllText(dialog.FileName, sText, False, System.Text.Encoding.Default)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

        ' Skipped papers are reported even when the save was cancelled or failed, because this
        ' runs after the dialog in every case.
        If sFehler <> "" Then MessageBox.Show(sFehler & vbCrLf & vbCrLf & "Bitte versuchen Sie die Wertpapiere manuell im Musterdepot zu erfassen.")

    End Sub

End Class
