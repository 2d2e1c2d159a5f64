' Embeds child forms as the content of two tab pages of the asset form and handles two small
' buttons. The information tab builds its web-info form once, from the address for FormNr, and
' keeps it for later visits. The documents tab builds a new document form each time it is entered
' and removes and disposes it on Leave. Documents are allowed only for a saved asset; otherwise a
' message is shown and the first tab is selected.
Partial Public Class Form_Vermoegenswerte
    Inherits System.Windows.Forms.Form

    Private Sub TabPageInformationen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' Because FInfo stays set after creation, later visits reuse the same embedded form.
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(CInt(FormNr)))

                With FInfo
                    ' A form must be non-top-level before it can be added to a control collection.
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = Windows.Forms.DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                    Activate()
                End With

            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub

    Private Sub TabPageDokumente_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' Or evaluates both operands, so oVW.oVermVerb must exist even in new mode.
        If AenderArt = M_Prog.eAenderArt.Neu Or oVW.oVermVerb.ID = Guid.Empty Then
            MessageBox.Show("Bitte speichern Sie zuerst den Vermögensgegenstand (Button ""Speichern"")." & Chr(13) & Chr(10) & "Anschließend können Sie Dokumente anlegen.", "Dokumente", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.TabControl1.SelectTab(0)
        Else
            ' Each entry creates a new instance that the Leave handler later removes and disposes.
            FDoc = New Form_Dokumente(oVW.oVermVerb.ID)

            With FDoc
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Dock = Windows.Forms.DockStyle.Fill
                Me.TabPageDokumente.Controls.Add(FDoc)
                FDoc.BringToFront()
                FDoc.Show()
                Activate()
            End With


        End If
    End Sub

    Private Sub TabPageDokumente_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            ' If entry was refused, FDoc may be Nothing, and the empty Catch absorbs the resulting
            ' exception.
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbl_Sicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        ' Shows the collateral linked to the same ID that keys the documents.
        Class_Sicherheiten.Sicherheit_anzeigen(oVW.oVermVerb.ID)
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "vgegenstand.htm")
    End Sub

End Class
