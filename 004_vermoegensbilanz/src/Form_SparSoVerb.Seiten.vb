' Handles the form's tab pages: it embeds a documents form and an information form as child
' controls when their tabs are entered, keeps the back and forward buttons in step with the
' selected tab, and recalculates the account balance. FDoc is built on every entry to its tab and
' disposed on leaving, while FInfo is built once and reused. Pressing F12 shows the data view of
' the payment plan held in oSp.oZP, which KontoStand_berechnen replaces each time it runs.
Partial Public Class Form_SparSoVerb
    Inherits System.Windows.Forms.Form

    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter
        ' A new record with no ID gets a fresh Guid here, so Form_Dokumente receives a non-empty
        ' ID.
        If Me.ID_Vertrag = Guid.Empty And Me.AenderArt = eAenderArt.Neu Then
            Me.ID_Vertrag = Guid.NewGuid
        End If

        ' Outside Neu an empty ID is reported and no documents form is created.
        If Me.ID_Vertrag = Guid.Empty Then
            Class_Fehler.Fehler("Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & Me.AenderArt.ToString)
            Exit Sub
        End If

        FDoc = New Form_Dokumente(Me.ID_Vertrag)
        With FDoc
            ' A Form can only be added to another control's Controls collection when TopLevel is
            ' False.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Exceptions are swallowed, which also covers FDoc being Nothing after Enter left early.
    ''' </summary>
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave
        Try
            Me.TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter
        ' If the constructor throws, FInfo stays Nothing and the next Enter tries again.
        If FInfo Is Nothing Then
            Try
                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(Me.FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    Me.TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()
            Catch ex As Exception
                Class_Fehler.Fehler(ex)
            End Try
        End If
    End Sub

    Private Sub lbl_Sicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_KreditSicherheit.Click
        Class_Sicherheiten.Sicherheit_anzeigen(Me.oSp.oVermVerb.ID)
    End Sub

    Private Sub but_zurueck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_zurueck.Click
        Me.blaettern(False)
    End Sub

    Private Sub but_weiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_weiter.Click
        Me.blaettern(True)
    End Sub

    Private Sub but_weiter1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TabControl1.SelectedIndex = 2
    End Sub

    Private Sub but_zurueck2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Moves one tab and clamps at both ends; with TabCount 4 and index 3, forward keeps index 3
    ''' and disables but_weiter. Changing SelectedIndex also raises SelectedIndexChanged, which
    ''' repeats the button update.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)
        With Me.TabControl1
            If weiter Then
                If .SelectedIndex < .TabCount - 1 Then
                    .SelectedIndex = .SelectedIndex + 1
                End If
            Else
                If .SelectedIndex > 0 Then
                    .SelectedIndex = .SelectedIndex - 1
                End If
            End If

            If .SelectedIndex = 0 Then
                Me.but_zurueck.Enabled = False
            Else
                Me.but_zurueck.Enabled = True
            End If
            If .SelectedIndex = .TabCount - 1 Then
                Me.but_weiter.Enabled = False
            Else
                Me.but_weiter.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the buttons correct when a tab is picked directly rather than through blaettern.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            Me.but_zurueck.Enabled = False
        Else
            Me.but_zurueck.Enabled = True
        End If
        If Me.TabControl1.SelectedIndex = Me.TabControl1.TabCount - 1 Then
            Me.but_weiter.Enabled = False
        Else
            Me.but_weiter.Enabled = True
        End If
    End Sub

    Private Sub TabControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        Try
            ' Only runs once a payment plan exists and has a data view; the grid is modal and
            ' disposed after closing.
            If e.KeyCode = Keys.F12 Then
                If Not IsNothing(oSp.oZP) Then
                    If oSp.oZP.GetDV Is Nothing Then Exit Sub
                    Dim oRefForm As New Form_DataGridView(oSp.oZP.GetDV)
                    oRefForm.ShowDialog()
                    oRefForm.Dispose()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub but_RechnenKtoStand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_RechnenKtoStand.Click
        Me.Cursor = Cursors.WaitCursor
        Me.KontoStand_berechnen()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns False when validation fails and leaves oSp.oZP unchanged. Otherwise a new plan
    ''' replaces the old one and the label shows its balance for today.
    ''' </summary>
    Private Function KontoStand_berechnen() As Boolean
        ' Runs before validation, so the checks and the calculation read the current field values.
        oForm.STEtoTag()
        'Eingaben prüfen
        If Validierung(True) = False Then
            Return False
        End If

        oSp.oZP = New Class_Zahlungsplan
        Zahlungsplan_berechnen_1(False)
        Me.lblwWertaktuell.Text = FormatNumber(oSp.oZP.GetKontostand(Today.Date))

        Return True
    End Function

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, HilfePfad, "sparkonto.htm")
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' Panel1 is shown exactly while RadioButton4 is checked.
        Panel1.Visible = CType(sender, RadioButton).Checked()
    End Sub


End Class
