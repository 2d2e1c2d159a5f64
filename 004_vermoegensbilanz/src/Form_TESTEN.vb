' A test form whose buttons each try out one piece of the application on its own. The pieces are
' the effective-rate calculation in Class_EffZiPAngV2000 fed with hand-made cash flows, merging of
' the fund records that share an ISIN, scanner capture through WIA, several dialogs and a
' deliberate exception. Handlers share no state beyond Label1, which shows results, and odbWP,
' whose connection Fonds uses. Each rate test follows the same order: Start with the first date
' and amount, then one Hinzu per further cash flow, then GetEffzinssatz.
Imports WIA
Imports System.IO
Public Class Form_TESTEN

    ''' <summary>
    ''' Supplies the database connection that Fonds opens its Fonds table on.
    ''' </summary>
    Private odbWP As DB.Class_DB_Access


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim eff As New Class_EffZiPAngV2000

        Dim eff2 As Double = 0

        ' Two flows two years apart: 10000 at the start on 1/1/2001 and 11500 on 1/1/2003.
        With eff
            .Start(#1/1/2001#, 10000)
            .Hinzu(#1/1/2003#, 11500)
            eff2 = .GetEffzinssatz
        End With

        Label1.Text = eff2.ToString

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim eff As New Class_EffZiPAngV2000
        Dim MonatsEnde As Date
        MonatsEnde = #1/1/2001#
        Dim eff2 As Double = 0
        Dim Zinsen_SUMME As Double = 0

        With eff

            ' The start carries amount 0, so every real flow comes from Hinzu. That is six yearly
            ' payments of -500 dated 2001 to 2006, then 2900 dated 1/1/2007. Paid in: 3000;
            ' returned: 2900.
            .Start(MonatsEnde, 0)

            .Hinzu(MonatsEnde, -500)
            MonatsEnde = MonatsEnde.AddYears(1)
            .Hinzu(MonatsEnde, -500)
            MonatsEnde = MonatsEnde.AddYears(1)
            .Hinzu(MonatsEnde, -500)
            MonatsEnde = MonatsEnde.AddYears(1)
            .Hinzu(MonatsEnde, -500)
            MonatsEnde = MonatsEnde.AddYears(1)
            .Hinzu(MonatsEnde, -500)
            MonatsEnde = MonatsEnde.AddYears(1)
            .Hinzu(MonatsEnde, -500)
            MonatsEnde = MonatsEnde.AddYears(1)
            .Hinzu(MonatsEnde, 2900)
            MonatsEnde = MonatsEnde.AddYears(1)

            eff2 = .GetEffzinssatz

        End With

        Label1.Text = eff2.ToString


        Label1.Text = eff2.ToString
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim alteISIN As String

        Dim dt As Class_DBTabelle
        Dim dr As DataRow

        ' Answering Yes falls into the empty branch and does nothing more. Any other answer shows
        ' a message and leaves the handler.
        If MessageBox.Show("dauert lange, abbrechen?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                           MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
        Else
            MessageBox.Show("Trotzdem ENDE")
            Exit Sub

            For Each dr In dt.Get_DT.Rows
                If alteISIN <> dr("ISIN") Then

                    Fonds(dr("ISIN"))
                    Application.DoEvents()
                End If
                alteISIN = dr("ISIN")
                Label1.Text = alteISIN
            Next
        End If


    End Sub

    ''' <summary>
    ''' Collapses all Fonds rows for one ISIN into a single row and writes the result back through
    ''' Daten_Speichern_in_DB.
    ''' </summary>
    Private Sub Fonds(ByVal isin1 As String)

        Dim dtBez As New Class_DBTabelle("Fonds", odbWP.Conn)
        Dim drBEZ As DataRow

        ' Single quotes in the ISIN are doubled so they stay inside the SQL string literal.
        dtBez.DT_aus_DB_fuellen("SELECT * FROM Fonds WHERE ISIN='" & isin1.ToString.Replace("'", "''") & "'", False)

        Dim isin As String = ""
        Dim WKN As String = ""
        Dim FGS As String = ""
        Dim WKS As String = ""
        Dim bez As String = ""


        isin = isin1

        ' Walks backwards to index 0, so for WKN and Waehrung the non-empty value of the
        ' lowest-indexed row wins. Bezeichnung and Fondsgesellschaft instead keep the longest
        ' value seen, so ties go to the higher index.
        For i As Integer = dtBez.Get_DT.Rows.Count - 1 To 0 Step -1


            If Service.AusDB(dtBez.Get_DT.Rows(i)("WKN"), 5) <> "" Then WKN = Service.AusDB(dtBez.Get_DT.Rows(i)("WKN"), 5)
            If Service.AusDB(dtBez.Get_DT.Rows(i)("Waehrung"), 5) <> "" Then WKS = Service.AusDB(dtBez.Get_DT.Rows(i)("Waehrung"), 5)
            If Service.AusDB(dtBez.Get_DT.Rows(i)("Fondsgesellschaft"), 5) <> "" Then
                If Service.AusDB(dtBez.Get_DT.Rows(i)("Fondsgesellschaft"), 5).ToString.Length > FGS.Length Then FGS = Service.AusDB(dtBez.Get_DT.Rows(i)("Fondsgesellschaft"), 5)
            End If
            If Service.AusDB(dtBez.Get_DT.Rows(i)("Bezeichnung"), 5) <> "" Then
                If Service.AusDB(dtBez.Get_DT.Rows(i)("Bezeichnung"), 5).ToString.Length > bez.Length Then bez = Service.AusDB(dtBez.Get_DT.Rows(i)("Bezeichnung"), 5)
            End If
            ' Each source row is deleted as soon as its values are taken. Only the freshly built
            ' row below stays added.
            dtBez.Get_DT.Rows(i).Delete()
        Next

        ' The new row is filled from the merged values. With no matching rows it still gets the
        ' ISIN and empty strings for the other fields.
        drBEZ = dtBez.Get_NeueDataRow

        drBEZ("ISIN") = isin
        drBEZ("WKN") = WKN
        drBEZ("Waehrung") = WKS
        drBEZ("Bezeichnung") = bez
        drBEZ("Fondsgesellschaft") = FGS

        dtBez.Get_DT.Rows.Add(drBEZ)
        dtBez.Daten_Speichern_in_DB()


    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Dim ff As New Form_Update
        ' Forms shown with ShowDialog are not disposed when closed, so Dispose is called
        ' explicitly. The same applies to the later dialog handlers.
        ff.ShowDialog()
        ff.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the path of the saved scan, or String.Empty when nothing was acquired. Callers have
    ''' to check for the empty result.
    ''' </summary>
    Public Function scanImage() As String

        Dim strPath As String = String.Empty

        Dim objCommonDialog As New WIA.CommonDialogClass()
        Dim iFile As WIA.ImageFile = Nothing

        Try
            ' If the dialog throws, the error text is shown and iFile stays Nothing. The user then
            ' also gets the "no image" message below.
            iFile = objCommonDialog.ShowAcquireImage(WIA.WiaDeviceType.ScannerDeviceType)
        Catch ex As Exception
            MsgBox("Ein Fehler ist aufgetreten! Überprüfen Sie ob das Gerät eingeschaltet und angeschlossen ist." & _
            Environment.NewLine & Environment.NewLine & _
            ex.Message())
        End Try

        If Not iFile Is Nothing Then
            ' A random file name from GetRandomFileName, without its extension, plus ".png",
            ' placed under M_Prog.tmpPfad.
            strPath = Path.Combine(M_Prog.tmpPfad, Path.GetFileNameWithoutExtension(Path.GetRandomFileName()) & ".png")
            iFile.SaveFile(strPath)
        Else
            MsgBox("Es wurde kein Bild erfasst!", MsgBoxStyle.Information, "Information")
        End If

        Return strPath

    End Function

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Thrown from the click handler without a Try, so it propagates to whatever exception
        ' handling the application has for UI events.
        Throw New Exception("Testfehler")

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim oUser As New Class_PC_BS_USER

        MessageBox.Show(oUser.Is64BitWin.ToString)

    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' This call and the one in Button9 differ only in the first and last constructor
        ' arguments: 0 and 3 here, 1 and 1 there.
        Dim ff As New Form_KurzhinweisNEU(0, "Vermögensentwicklung", "Die Daten wurden gespeichert!", 2, 3)
        ff.ShowDialog()
        ff.Dispose()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim ff As New Form_KurzhinweisNEU(1, "Vermögensentwicklung", "Die Daten wurden gespeichert!", 2, 1)
        ff.ShowDialog()
        ff.Dispose()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim erei As New Form_Ereignis
        erei.ShowDialog()
        erei.Dispose()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click


    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim datum As Object = Nothing

        If datum = "1" Then

        End If

        MessageBox.Show(CStr(datum))


    End Sub
End Class
