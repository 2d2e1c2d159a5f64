' Event handlers for the form's tab pages and buttons. Leaving the documents page removes and
' disposes the embedded FDoc form. Entering the information page creates a borderless, docked
' Form_Internet_Tab once and embeds it. Selecting a tab enables but_NeuBerechnen only on the first
' page. Two buttons show a field info text and open the help page.
Partial Public Class Form_Ratenkredit
    Inherits System.Windows.Forms.Form

    Private Sub TabPageDokumente_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage_Dokumente.Leave
        ' Any exception during removal and disposal is ignored, so leaving the page never raises
        ' an error.
        Try
            Me.TabPage_Dokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' The embedded form is built only on the first entry and reused later.
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    ' TopLevel must be False before the form can be added as a child control of
                    ' the tab page.
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = System.Windows.Forms.DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                ' Returns activation to this form after the child form is shown.
                Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub

    Private Sub but_InfoAuszBetrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoAuszBetrag.Click
        Dim s As String
        s = "Der Kreditbetrag, den Sie nach Abzug aller Gebühren und Spesen erhalten haben. "
        s &= "Sollten Gebühren oder ein Einmalbeitrag zur Kreditversicherung nach oder mit der Kreditauszahlung vom Girokonto abgebucht werden,"
        s &= "sind diese vom ausbezahlten Kreditbetrag abzuziehen."
        oForm.FeldInfo("Info", s, Me.txtwStartwert)
    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Indices other than 0, 1 and 2 leave the button state unchanged.
        Select Case e.TabPageIndex
            Case 0
                but_NeuBerechnen.Enabled = True
            Case 1, 2
                but_NeuBerechnen.Enabled = False
        End Select
    End Sub
    Private Sub but_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Help.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "ratenkredit.htm")
    End Sub
End Class
