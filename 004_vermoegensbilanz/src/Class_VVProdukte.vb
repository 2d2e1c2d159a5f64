Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI

''' <summary>
''' Arbeitet über alle Produkte (Vermögen und Verbindlichkeiten) eines Kunden: jedes wird mit
''' seiner Produktklasse (nach VermVerb.byt_Dialog) geladen und über deren iVV-Schnittstellen
''' neu berechnet, um unregelmäßige Umsätze ergänzt oder in den Detail-Report geschrieben.
''' </summary>
Public Class Class_VVProdukte

    ''' <summary>
    ''' Die Produktklasse zur Dialognummer des Produkts (Nummern wie in M_Prog.Dialogaufruf);
    ''' Nothing, wenn der Dialog keine Produktklasse mit iVV-Schnittstellen hat.
    ''' </summary>
    Private Function ProduktObjekt(ByVal Dialog As Integer) As Object
        ' Several dialog numbers share one class: 10 and 17 give Class_Sonstiges, 13, 14 and 18
        ' give Class_Wertpapier, and 16 and 24 give Class_Sparkonto. Each call creates a fresh,
        ' unloaded instance, so callers can test its interfaces with TypeOf before anything is
        ' read from the database.
        Select Case Dialog
            Case 2
                Return New Class_Girokonto
            Case 3
                Return New Class_Bargeld
            Case 4
                Return New Class_Immobilie
            Case 5
                Return New class_Vermoegenswert
            Case 7
                Return New Class_Festgeld
            Case eDialog.Bausparvertrag
                Return New class_Bausparvertrag
            Case 10, 17
                Return New Class_Sonstiges
            Case 11
                Return New Class_Bundesschatzbrief
            Case 12
                Return New Class_Finanzierungsschatz
            Case 13, 14, 18
                Return New Class_Wertpapier
            Case 15
                Return New Class_Fondssparen
            Case 16, 24
                Return New Class_Sparkonto
            Case 19
                Return New Class_Sparbrief
            Case 20
                Return New class_Lebensversicherung
            Case 101
                Return New Class_ImmoDarlehen
            Case 110
                Return New Class_Ratenkredit
            ' Any other dialog number gives Nothing. TypeOf is False for Nothing, so every caller
            ' skips such products without an error.
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Die Produkte eines Kunden (Guid.Empty: aller Kunden) mit Vertrags-ID, VermVerb-ID und
    ''' Dialognummer: die nicht gelöschten Verträge und die Vermögenswerte ohne Vertrag.
    ''' </summary>
    Private Function ProdukteLesen(ByVal IDKunde As Guid) As DataTable
        ' Both queries fill this one table. Rows from the second query have no IDV column, so
        ' their IDV stays DBNull, and ProduktLaden turns that into Guid.Empty.
        Dim DT As New DataTable
        Dim strSQL1 As String = "SELECT Vertrag.ID AS IDV, VermVerb.ID AS IDVV, VermVerb.byt_Dialog " & _
            " FROM VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb " & _
            " WHERE Vertrag.jn__geloescht = false"
        Dim strSQL2 As String = "SELECT ID AS IDVV, byt_Dialog FROM VermVerb WHERE jn__Vermoegen = True"
        ' The customer filter is appended only for a real customer; Guid.Empty reads the products
        ' of all customers. OLE DB binds "?" by position, so the parameter name below has no
        ' effect.
        If IDKunde <> Guid.Empty Then
            strSQL1 &= " AND VermVerb.ID__idKunde = ?"
            strSQL2 &= " AND ID__idKunde = ?"
        End If

        Try
            For Each strSQL As String In New String() {strSQL1, strSQL2}
                Dim cmd As New OleDbCommand(strSQL, M_Prog.oDB.Conn)
                If IDKunde <> Guid.Empty Then cmd.Parameters.Add("@idKunde", OleDbType.Guid).Value = IDKunde
                Dim DA As New OleDbDataAdapter(cmd)
                DA.Fill(DT)
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_VVProdukte > ProdukteLesen")
        Finally
            ' Fill leaves an already open connection open, so it is closed here whether or not an
            ' exception occurred.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Lädt das Produkt einer Zeile aus ProdukteLesen; Nothing, wenn es keine Produktklasse hat.
    ''' </summary>
    Private Function ProduktLaden(ByVal row As DataRow) As Object
        ' A missing dialog number means there is no class to load.
        If IsDBNull(row("byt_Dialog")) Then Return Nothing
        Dim oProdukt As Object = ProduktObjekt(CInt(row("byt_Dialog")))
        If oProdukt Is Nothing Then Return Nothing

        Dim IDV As Guid = Guid.Empty
        If Not IsDBNull(row("IDV")) Then IDV = CType(row("IDV"), Guid)
        ' The cast assumes that every class from ProduktObjekt implements iVVDaten. Products
        ' without a contract are loaded with IDV = Guid.Empty and their VermVerb ID only.
        CType(oProdukt, iVVDaten).Projektdaten_Laden(M_Prog.eAenderArt.Aendern, IDV, CType(row("IDVV"), Guid))
        Return oProdukt
    End Function

    ''' <summary>
    ''' Rechnet alle Produkte des Kunden (Guid.Empty: aller Kunden) auf heute fort und speichert sie.
    ''' </summary>
    Public Sub AlleProdukteAktualisieren(ByVal IDKunde As Guid)
        ' Each product has its own Try, so a failing product is logged with its IDVV and the rest
        ' are still updated. Only products implementing iVVDatenAktualisieren are touched, and
        ' each is recalculated before it is saved.
        For Each row As DataRow In ProdukteLesen(IDKunde).Rows
            Try
                Dim oProdukt As Object = ProduktLaden(row)
                If TypeOf oProdukt Is iVVDatenAktualisieren Then
                    CType(oProdukt, iVVDatenAktualisieren).Daten_Aktualisieren()
                    CType(oProdukt, iVVDaten).Projektdaten_Speichern(M_Prog.eAenderArt.Aendern)
                End If
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_VVProdukte > AlleProdukteAktualisieren " & row("IDVV").ToString)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Nach der Eingabe neuer Werte (Kontostände, Kurse) die davon abhängigen Beträge aller Produkte
    ''' des aktuellen Kunden neu berechnen und speichern.
    ''' </summary>
    Public Sub AlleProdukteAktualisierenAufgrundNeuemWert()
        ' This works like AlleProdukteAktualisieren, but always for the current customer and
        ' through iVV_WertAktualisiert.
        For Each row As DataRow In ProdukteLesen(M_Prog.IDKunde).Rows
            Try
                Dim oProdukt As Object = ProduktLaden(row)
                If TypeOf oProdukt Is iVV_WertAktualisiert Then
                    CType(oProdukt, iVV_WertAktualisiert).Wert_Aktualisiert()
                    CType(oProdukt, iVVDaten).Projektdaten_Speichern(M_Prog.eAenderArt.Aendern)
                End If
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_VVProdukte > AlleProdukteAktualisierenAufgrundNeuemWert " & row("IDVV").ToString)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Ergänzt die Umsatzliste DT_Ums um die unregelmäßigen Umsätze (Zinsen, Tilgungen ...) der
    ''' Produkte des aktuellen Kunden im Zeitraum dAb bis dBis.
    ''' </summary>
    Public Sub Umsatzliste_mit_unregelm_Umsaetzen_ergaenzen(ByVal dAb As Date, ByVal dBis As Date, ByVal bInhaber As Byte, ByVal sKontoNr As String, ByVal ein1aus2einaus0 As Byte, ByVal NurKapitalErtraege As Boolean, ByVal MitThesaurierende As Boolean, ByVal fw As Form_Fortschrittsdialog, ByVal DT_Ums As DataTable)
        Dim DT As DataTable = ProdukteLesen(M_Prog.IDKunde)
        Dim i As Integer = 0
        For Each row As DataRow In DT.Rows
            i += 1
            Try
                ' The interface is tested on an unloaded instance, so products without
                ' iVV_Umsaetze_unreg are never loaded. i counts every row, skipped ones included,
                ' so the progress text shows the position in the whole list, e.g. "(3 / 10)".
                If Not IsDBNull(row("byt_Dialog")) AndAlso TypeOf ProduktObjekt(CInt(row("byt_Dialog"))) Is iVV_Umsaetze_unreg Then
                    If fw IsNot Nothing Then fw.TextErgaenzen("Individuelle Umsätze erzeugen (" & i.ToString & " / " & DT.Rows.Count.ToString & ")")
                    Dim oProdukt As Object = ProduktLaden(row)
                    ' The product appends its own rows directly to the caller's DT_Ums.
                    CType(oProdukt, iVV_Umsaetze_unreg).Get_Umsaetze_Unreg(dAb, dBis, bInhaber, sKontoNr, ein1aus2einaus0, NurKapitalErtraege, MitThesaurierende, DT_Ums)
                End If
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_VVProdukte > Umsatzliste_mit_unregelm_Umsaetzen_ergaenzen " & row("IDVV").ToString)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Detail-Report über alle Vermögenswerte/Verbindlichkeiten: jedes Produkt schreibt seine Zeile
    ''' über iVVReportDaten. Mit b1Admin2Einzel3GesDoku = 3 wird der Report für das Gesamtdokument
    ''' zurückgegeben, sonst in der Druckvorschau gezeigt.
    ''' </summary>
    Public Function Report_VermVerb(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal verm1Verb2Alle3x As Byte, ByVal NichtMitzaehlenx As Boolean, ByVal bInhaberx As Byte, ByVal WPimDepot As Boolean) As XtraReport
        ' For the whole document (3) no wait form is created, and Warteform stays Nothing.
        Dim Warteform As Form_warten = Nothing
        If b1Admin2Einzel3GesDoku <> 3 Then
            Warteform = New Form_warten("Vorschau wird erstellt ...", True)
            Warteform.Show()
            Warteform.Refresh()
        End If

        ' Each product's ReportDatenLesen adds its rows to this table, which becomes the
        ' DataSource of the report layout.
        Dim DT_Report As New DataTable
        With DT_Report.Columns
            .Add("WertAktuell", GetType(Double))
            .Add("Vertragseigner", GetType(Byte))
            .Add("Art", GetType(String))
            .Add("sArt", GetType(String))
            .Add("txtText", GetType(String))
            .Add("jnVermFord", GetType(Boolean))
            .Add("txt_Kategorie", GetType(String))
            .Add("byt_bKategorie", GetType(Byte))
            .Add("sInhaber", GetType(String))
            .Add("sVermFord", GetType(String))
            .Add("jn__verkauft", GetType(Boolean))
            .Add("Steuern", GetType(Double))
            .Add("AlleKaufSpesenEtc", GetType(Double))
            .Add("AlleVerkaufSpesenEtc", GetType(Double))
        End With

        Dim ovv As New Class_VV_Datenerhebung
        ovv.A_Initialisierung(Guid.Empty, bInhaberx, NichtMitzaehlenx, False, True, verm1Verb2Alle3x, WPimDepot, False, 1, 2, True)
        For i As Integer = 0 To ovv.DV.Count - 1
            ' These rows carry the VermVerb ID in column "ID", not "IDVV" as in ProdukteLesen.
            Dim row As DataRow = ovv.DV(i).Row
            Try
                If IsDBNull(row("byt_Dialog")) Then Continue For
                Dim oProdukt As Object = ProduktObjekt(CInt(row("byt_Dialog")))
                ' Products without iVVReportDaten are skipped before any data is loaded.
                If Not TypeOf oProdukt Is iVVReportDaten Then Continue For
                Dim IDV As Guid = Guid.Empty
                If Not IsDBNull(row("IDV")) Then IDV = CType(row("IDV"), Guid)
                CType(oProdukt, iVVDaten).Projektdaten_Laden(M_Prog.eAenderArt.Aendern, IDV, CType(row("ID"), Guid))
                CType(oProdukt, iVVReportDaten).ReportDatenLesen(DT_Report, bInhaberx)
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_VVProdukte > Report_VermVerb " & row("ID").ToString)
            End Try
        Next

        ' The layout is read from XRVermVerbDetails.repx in the program directory, so it must ship
        ' next to the program.
        Dim myRep As XtraReport = XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "XRVermVerbDetails.repx"), True)
        myRep.DataSource = DT_Report
        Class_Report.StandardReportParameter(myRep)
        Class_Report.SetTextWatermarkInDemoversion(myRep)
        myRep.Parameters("FuerPersonen").Value = M_Prog.oPersonen.Get_Name(bInhaberx)
        ' Only 1 and 2 select a single side; any other value gets the combined heading.
        Select Case verm1Verb2Alle3x
            Case 1
                myRep.Parameters("TextVermVerb").Value = "Vermögen"
            Case 2
                myRep.Parameters("TextVermVerb").Value = "Verbindlichkeiten"
            Case Else
                myRep.Parameters("TextVermVerb").Value = "Vermögen und Verbindlichkeiten"
        End Select

        ' This returns before Warteform.Ende is reached, which matters because Warteform is
        ' Nothing in this case. The report has not been rendered yet; ShowGesamtDokument calls
        ' CreateDocument on each report in MyReports.
        If b1Admin2Einzel3GesDoku = 3 Then Return myRep
        Warteform.Ende()

        ' 1 opens the report designer and every other value shows the preview. In both cases the
        ' function returns Nothing.
        If b1Admin2Einzel3GesDoku = 1 Then
            myRep.ShowDesignerDialog()
        Else
            myRep.ShowPreviewMarginLines = False
            Dim Dialog1 As New Form_Druckvorschau(myRep, True, False)
            Dialog1.ShowDialog()
            Dialog1.Close()
            Dialog1.Dispose()
        End If
        Return Nothing
    End Function

End Class
