' Lets the user pick either portfolios or depot contracts of the current customer from a checkable
' list loaded over the shared OleDb connection, and hands the choice back through public fields.
' Aufruf sets the mode, builds the columns, loads the rows and then shows the form modally. After
' that, the radio button handler rebuilds the list whenever the mode changes. The OK button
' collects the checked items into sPortfolios, or into Depots plus the two depot texts, and sets
' Result to OK, which the caller reads once ShowDialog returns.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls

Public Class Form_PortfDepotWahl
    ''' <summary>
    ''' Stays Abbruch unless the OK handler gets past its "nothing chosen" check.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' Keeps the CheckedChanged handler quiet while Aufruf sets the radio button, so the list is
    ''' loaded once before showing; Aufruf clears it just before ShowDialog.
    ''' </summary>
    Dim Start As Boolean = True

    ''' <summary>
    ''' Checked portfolio names joined with ";", e.g. "A;C".
    ''' </summary>
    Public sPortfolios As String = ""
    Friend sDepots As String = ""
    Friend sDepotsLang As String = ""
    ''' <summary>
    ''' Tag values (Vertrag.ID) of the checked depots, sized to exactly the checked count by the OK
    ''' handler.
    ''' </summary>
    Friend Depots() As Guid

    Public Sub Aufruf(ByVal DepotPortfolio As Boolean)
        ' True opens in depot mode, False in portfolio mode.
        If DepotPortfolio Then rad_Depots.Checked = True Else rad_Portfolio.Checked = True
        ListView_Einrichten()
        Daten_In_ListView_Einlesen()
        Start = False
        Me.ShowDialog()
    End Sub
#Region "Einlesen ListView"
    Private Sub rad_Depots_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Depots.CheckedChanged
        If Start Then Exit Sub
        ListView_Einrichten()
        Daten_In_ListView_Einlesen()
    End Sub

    Public Sub ListView_Einrichten()
        ' Clear drops columns as well as items, so the previous mode's columns do not remain.
        LiV_Liste.Clear()
        With LiV_Liste
            If rad_Portfolio.Checked Then
                .Columns.Add("Portfolio", 400, HorizontalAlignment.Left)
            End If
            If rad_Depots.Checked Then
                .Columns.Add("Nr.", 100, HorizontalAlignment.Left)
                .Columns.Add("Bank", 150, HorizontalAlignment.Left)
                .Columns.Add("Inhaber", 250, HorizontalAlignment.Left)
            End If
        End With
    End Sub
    Public Sub Daten_In_ListView_Einlesen()
        Dim ListViewItem1 As ListViewItem

        LiV_Liste.Items.Clear()
        If rad_Portfolio.Checked Then
            ' Distinct portfolio names of the customer's non-deleted contracts; the customer GUID
            ' is put into the SQL text as a {Guid {...}} literal.
            Dim SQL As String = " SELECT DISTINCT txt_Portfolio " & _
            " FROM (DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) " & _
            " WHERE Vertrag.ID__idKunde = {Guid {" & IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False "
            Dim oCMD As New OleDbCommand(SQL, oDB.Conn)
            Try
                ' The connection is opened here if needed and closed again in Finally, so it is
                ' left closed after every load.
                If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
                Dim objResult As OleDbDataReader = oCMD.ExecuteReader
                LiV_Liste.BeginUpdate()
                Using objResult
                    While objResult.Read
                        ' Blank or whitespace-only names are skipped; the Tag keeps the trimmed
                        ' name that the OK handler joins.
                        If Trim(objResult.Item("txt_portfolio").ToString) <> "" Then
                            ListViewItem1 = New ListViewItem(Trim(objResult.Item("txt_portfolio")))
                            ListViewItem1.Checked = False
                            ListViewItem1.Tag = Trim(objResult.Item("txt_portfolio"))
                            LiV_Liste.Items.Add(ListViewItem1)
                        End If
                    End While
                End Using
            Catch exc As Exception
                ' On error the message is shown and the list keeps whatever rows were added before
                ' the failure.
                MessageBox.Show(exc.Message)
            Finally
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
                LiV_Liste.EndUpdate()
            End Try
        End If

        If rad_Depots.Checked Then
            ' Depot contracts of the customer with lon_VArt 702010001. The RIGHT OUTER JOIN keeps
            ' contracts without a matching Vertragspartner, whose txt_Firma1 then turns into empty
            ' text through ToString.
            Dim SQL As String = " SELECT  Vertrag.ID, Vertrag.txt_Vertragsnummer, Vertragspartner.txt_Kurzbezeichnung, Vertragspartner.txt_Firma1, Vertrag.byt_Vertragseigner AS Inhaber " & _
            " FROM Vertragspartner RIGHT OUTER JOIN (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON " & _
            " Vertragspartner.ID = Vertrag.ID__Vertragspartner "
            SQL &= " WHERE (vertrag.lon_VArt=" & 702010001 & _
           ")  AND vertrag.jn__geloescht = False  AND vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}}"
            Dim oCMD As New OleDbCommand(SQL, oDB.Conn)
            Try
                If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
                Dim objResult As OleDbDataReader = oCMD.ExecuteReader
                LiV_Liste.BeginUpdate()
                Using objResult
                    While objResult.Read
                        ListViewItem1 = New ListViewItem(Trim(objResult.Item("txt_Vertragsnummer")))
                        ListViewItem1.SubItems.Add(objResult.Item("txt_Firma1").ToString)
                        ' The owner column shows oPersonen.Get_Name of byt_Vertragseigner, and the
                        ' Tag keeps Vertrag.ID for the Depots array.
                        ListViewItem1.SubItems.Add(oPersonen.Get_Name(objResult.Item("Inhaber")))
                        ListViewItem1.Tag = objResult.Item("ID")
                        LiV_Liste.Items.Add(ListViewItem1)
                    End While
                End Using
            Catch exc As Exception
                MessageBox.Show(exc.Message)
            Finally
                If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
                LiV_Liste.EndUpdate()
            End Try
        End If
    End Sub
    Private Sub but_alle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_alle.Click
        Dim ListViewItem1 As ListViewItem
        For Each ListViewItem1 In LiV_Liste.Items
            ListViewItem1.Checked = True
        Next
    End Sub
    Private Sub but_keine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_keine.Click
        Dim ListViewItem1 As ListViewItem
        For Each ListViewItem1 In LiV_Liste.Items
            ListViewItem1.Checked = False
        Next
    End Sub
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Close()
    End Sub
    ''' <summary>
    ''' If nothing is checked, a message is shown and the sub returns, leaving the dialog open and
    ''' Result unchanged.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

        Dim ListViewItem1 As ListViewItem
        If rad_Portfolio.Checked Then
            sPortfolios = ""
            For Each ListViewItem1 In LiV_Liste.Items
                If ListViewItem1.Checked Then
                    If sPortfolios <> "" Then sPortfolios &= ";"
                    sPortfolios &= ListViewItem1.Tag.ToString
                End If
            Next
            If sPortfolios = "" Then
                MessageBox.Show("Es wurde kein Portfolio gewählt.", "Portfoliowahl", _
                MessageBoxButtons.OK)
                Exit Sub
            End If
        Else
            ' Checked items are counted first so Depots can be sized before the second pass fills
            ' it.
            Dim iCount As Integer = 0
            Dim i As Integer = 0
            sDepots = ""
            For Each ListViewItem1 In LiV_Liste.Items
                If ListViewItem1.Checked Then iCount += 1
            Next
            If iCount = 0 Then
                MessageBox.Show("Es wurde kein Depot gewählt.", "Depotwahl", _
                    MessageBoxButtons.OK)
                Exit Sub
            End If
            ReDim Depots(iCount - 1)
            sDepotsLang = ""
            sDepots = ""
            i = 0
            For Each ListViewItem1 In LiV_Liste.Items
                If ListViewItem1.Checked Then
                    Depots(i) = ListViewItem1.Tag

                    ' Each depot adds "Nr. number - bei bank - Depotinhaber: owner", separated by
                    ' " | ".
                    If sDepotsLang <> "" Then sDepotsLang &= " | "
                    sDepotsLang = sDepotsLang & "Nr. " & ListViewItem1.Text & _
                            " - bei " & ListViewItem1.SubItems(1).Text & _
                            " - Depotinhaber: " & ListViewItem1.SubItems(2).Text
                    ' A single depot gets number, bank and owner in the short text. With several
                    ' depots only the numbers are kept: checking 123 and 456 gives
                    ' "Wertpapierdepot  123, 456".
                    If iCount = 1 Then
                        sDepots = sDepots & ListViewItem1.Text & " " & _
                        ListViewItem1.SubItems(1).Text & " - " & _
                        ListViewItem1.SubItems(2).Text
                    Else
                        If sDepots <> "" Then sDepots &= ", "
                        sDepots = sDepots & ListViewItem1.Text
                    End If
                    i += 1
                End If
            Next
            sDepotsLang = "Wertpapierdepot | " & sDepotsLang
            sDepots = "Wertpapierdepot  " & sDepots

        End If


        Result = eAenderArt.OK
        ' Hide ends the ShowDialog call in Aufruf while keeping the instance, so the caller can
        ' still read Result and the selection fields.
        Me.Hide()
    End Sub
#End Region
End Class
