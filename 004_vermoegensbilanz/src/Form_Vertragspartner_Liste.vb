''' <summary>
''' A list of contract partners read from the Vertragspartner table. It serves as a picker that
''' hands back the chosen partner's ID and name, and as a starting point for creating, viewing,
''' changing and deleting partners. Create stores the permission flags, moves the window onto the
''' screen and builds the columns. It then loads the rows into a DataView through Daten_AusDBinDT,
''' applies the check-box filter, fills the ListView and blocks in ShowDialog, so all setup must
''' finish before that call. Each list item carries the record ID in its Tag, which ZeileGewaehlt
''' and ZeileSelektieren read back, and Result tells the caller whether the form closed with OK or
''' Abbruch.
''' </summary>
Public Class Form_Vertragspartner_Liste

    ' ID des Vertragspartners '
    Public ID As Guid = Guid.Empty

    ' Rückgabewerte '
    Friend Result As M_Prog.eAenderArt
    ''' <summary>
    ''' Set by ZeileGewaehlt to the first-column text (txt_Firma1) of the selected row.
    ''' </summary>
    Public ResultName As String

    ' weitere Variablen '
    ' ------------------'
    Private SQL As String
    ''' <summary>
    ''' Copied from the Create arguments; when NurAuswahl is true, the new, change and delete
    ''' buttons stay hidden whatever the other flags say.
    ''' </summary>
    Private NurAuswahl As Boolean
    Private NeuMoeglich As Boolean
    Private AendernMoeglich As Boolean
    Private LoeschenMoeglich As Boolean
    Private AuswahlMoeglich As Boolean
    Private ConnString As String
    ''' <summary>
    ''' Shared item variable reused as the loop variable in several methods, so its value after a
    ''' loop is the last item visited.
    ''' </summary>
    Private lvItem As ListViewItem
    ''' <summary>
    ''' Makes the Activated handler select the preset row only on the first activation.
    ''' </summary>
    Private jnEinmal As Boolean = True
    Private DT As DataTable
    Private DV As DataView
    ''' <summary>
    ''' Stays true while Create runs, so setting the check boxes there does not run the
    ''' CheckedChanged handler; Create applies the filter itself and clears the flag just before
    ''' ShowDialog.
    ''' </summary>
    Private Start As Boolean = True
    ''' <summary>
    ''' Table wrapper on M_Prog.oDB.Conn; DT and DV are taken from it after each fill.
    ''' </summary>
    Public oVP As New Class_DBTabelle2("Vertragspartner", M_Prog.oDB.Conn)
    Private oform As New Class_Fenster(Me)

    ' Formular aufrufen '
    ' -----------------'
    Public Sub Create(ByVal NurAuswahl_ As Boolean, ByVal NeuMoeglich_ As Boolean, ByVal AendernMoeglich_ As Boolean, ByVal LoeschenMoeglich_ As Boolean, ByVal AuswahlMoeglich_ As Boolean, Optional ByVal NurVersich As Boolean = False, Optional ByVal NurKI As Boolean = False)

        ' Übergabewerte intern sichern '
        ' ----------------------------'
        NurAuswahl = NurAuswahl_
        NeuMoeglich = NeuMoeglich_
        AendernMoeglich = AendernMoeglich_
        LoeschenMoeglich = LoeschenMoeglich_
        AuswahlMoeglich = AuswahlMoeglich_

        ' sofern das Fenster außerhalb des Bildschirms steht, dann nach links oben schieben '
        ' ---------------------------------------------------------------------------------'
        If Me.Top < 0 Then Me.Top = 0
        If Me.Left < 0 Then Me.Left = 0

        ' Example: working-area width 1280, form width 600, Left 900 gives 1500 > 1280, so Left
        ' becomes 680 and the right edge sits on the screen border.
        If Me.Left + Me.Width > My.Computer.Screen.WorkingArea.Width Then Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
        If Me.Top + Me.Height > My.Computer.Screen.WorkingArea.Height Then Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height

        ' Ersichtlichkeit der Button'
        ' ------------------------ '
        If NurAuswahl Then
            but_Neu.Visible = False
            but_Aendern.Visible = False
            but_Loeschen.Visible = False
        Else
            but_Neu.Visible = NeuMoeglich
            but_Aendern.Visible = AendernMoeglich
            but_Loeschen.Visible = LoeschenMoeglich
        End If
        ' There is no Else, so when selection is allowed the Anzeigen button keeps its designer
        ' visibility.
        If AuswahlMoeglich = False Then but_Anzeigen.Visible = False

        ' ListView Design '
        ' --------------- '
        With LiV_Liste
            ' Clear also removes the columns, so the four columns added below are not duplicated
            ' if Create runs again.
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Firma - Name", 170, HorizontalAlignment.Left)
            .Columns.Add("Firma - Vorname", 102, HorizontalAlignment.Left)
            .Columns.Add("Ort", 130, HorizontalAlignment.Left)
            .Columns.Add("ausl.", 40, HorizontalAlignment.Left)
        End With

        ' Datanbankabfrage '
        ' ----------------'
        Daten_AusDBinDT()
        ' Check-box defaults and filters are applied only when no partner is preset, so a preset
        ' row is searched for in the unfiltered list.
        If ID.ToString = Guid.Empty.ToString Then
            Try
                If NurVersich = True Then Chk_Versg.Checked = True
                If NurKI = True Then chk_NurBanken.Checked = True

                If chk_NurBanken.Checked = False And Chk_Versg.Checked = False Then
                    DV.RowFilter = ""
                Else
                    If chk_NurBanken.Checked = True Then DV.RowFilter = "jn__jnKI=true"
                    If Chk_Versg.Checked = True Then DV.RowFilter = "jn__jnVersich=true"
                    ' When both boxes are checked, this last assignment overrides the two single
                    ' filters, so only rows flagged both as credit institution and as insurer
                    ' remain.
                    If Chk_Versg.Checked = True And chk_NurBanken.Checked = True Then DV.RowFilter = "jn__jnKI=true AND jn__jnVersich=true"

                End If
            Catch ex As Exception
                ' Any failure while setting the filter falls back to showing all rows.
                DV.RowFilter = ""
            End Try
        End If

        ' Daten in Liste laden und gewünschte Zeile markeiren '
        ' ---------------------------------------------------'
        DatenInListeEinlesen()
        If ID.ToString <> Guid.Empty.ToString Then ZeileSelektieren()

        ' Formular anzeigen '
        ' -----------------'
        Start = False
        ' Blocks until a handler calls Hide; Result and ResultName are read by the caller after
        ' that.
        Me.ShowDialog()

    End Sub


    ' Datenbankabfrage
    ' ----------------
#Region "Private Sub Daten_AusDBinDT()"
    Private Sub Daten_AusDBinDT()
        ' The query is built once and reused by later refreshes from Aufrufen; ORDER BY txt_Firma1
        ' puts the rows in alphabetical order, which the search relies on to mark the first
        ' alphabetical match.
        If SQL = "" Then
            SQL = "Select ID, txt_Firma1, txt_Firma2, txt_Ort, lon_BLZ, jn__jnKI, jn__jnVersich, jn__Auslandsbank FROM Vertragspartner ORDER BY txt_Firma1"
        End If

        ' Abfrage in DataTable '
        ' --------------------'
        oVP.DT_aus_DB_fuellen(SQL)
        DT = oVP.Get_DT
        DV = oVP.Get_DataView

    End Sub
#End Region

    ' Daten in die Liste einlesen
    ' ---------------------------
    Public Sub DatenInListeEinlesen()

        LiV_Liste.Items.Clear()

        Try
            LiV_Liste.BeginUpdate()
            ' Walks the DataView rather than DT, so only rows passing the current RowFilter
            ' appear, in view order.
            For i As Integer = 0 To DV.Count - 1

                lvItem = New ListViewItem(DV.Item(i)("txt_Firma1").ToString)
                lvItem.SubItems.Add(DV.Item(i)("txt_Firma2").ToString)
                lvItem.SubItems.Add(DV.Item(i)("txt_Ort").ToString)
                ' The foreign-bank column shows "  X" for a true flag and stays empty otherwise.
                lvItem.SubItems.Add(IIf(DV.Item(i)("jn__Auslandsbank") = True, "  X", ""))
                ' The record ID stored here is the link back to the database row for selection and
                ' editing.
                lvItem.Tag = DV.Item(i)("ID")
                LiV_Liste.Items.Add(lvItem)

            Next
            LiV_Liste.EndUpdate()
            ' Preselects the first row so OK works without a click.
            If LiV_Liste.Items.Count > 0 Then LiV_Liste.Items(0).Selected = True
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try

    End Sub


    ' die richtige Zeile markieren
    ' ----------------------------
    Public Sub ZeileSelektieren()

        ' Compares the Guid strings and stops at the first match; if none matches, the existing
        ' selection stays as it is.
        For Each lvItem In LiV_Liste.Items
            Dim ObjectGuid As Guid = lvItem.Tag
            If ObjectGuid.ToString = ID.ToString Then
                lvItem.Selected = True
                lvItem.Focused = True
                lvItem.EnsureVisible()
                Exit For
            End If
        Next

        LiV_Liste.Focus()

    End Sub


    ' das Formular aufmachen
    ' -----------------------
    Private Sub Form_Vertragspartner_Liste_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs ZeileSelektieren once more after the form becomes visible, so the preset row is
        ' focused and scrolled into view.
        If jnEinmal Then
            ZeileSelektieren()
            jnEinmal = False
        End If

    End Sub


    ' Suchen
    ' ------
    Private Sub but_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Suchen.Click

        If LiV_Liste.Items.Count = 0 Then
            MessageBox.Show("Liste hat noch keine Einträge.", "Suchen", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Suchbegriff übergeben
        Dim Suchbegriff As String = InputBox("Bitte geben Sie den Namen ein, nach dem gesucht werden soll (bzw. die ersten Zeichen). Es wird die erste Übereinstimmung markiert" & vbCrLf & vbCrLf & "Name:", " Suchen", "")
        ' Cancel and empty input both return an empty string and end the search.
        If Suchbegriff = "" Then Exit Sub
        Suchbegriff = LCase(Suchbegriff) ' in Kleinbuchstaben umwandeln

        ' die erste Zeile aufrufen
        LiV_Liste.Items(0).Selected = True
        ' Deselects the first row, which DatenInListeEinlesen selects by default, so it does not
        ' stay marked beside the match.
        LiV_Liste.Items(0).Selected = False

        For Each lvItem In LiV_Liste.Items
            ' Case-insensitive prefix match on the first column only: input "mü" becomes "mü*" and
            ' matches "Müller Bank"; characters such as ?, # and [ in the input act as Like
            ' wildcards.
            If LCase(lvItem.SubItems(0).Text) Like Suchbegriff & "*" Then ' Suchebegriff mit Sternchen am Ende verbinden und abfragen
                lvItem.Selected = True
                lvItem.EnsureVisible()
                lvItem.Focused = True
                LiV_Liste.Focus()
                Exit Sub
            End If

        Next

    End Sub


    ' Bankangaben an oder abschalten
    ' ------------------------------
    Private Sub chk_NurBankenVersich_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_NurBanken.CheckedChanged, Chk_Versg.CheckedChanged
        ' Ignores changes made while Create is still setting the boxes.
        If Start Then Exit Sub

        Try
            If chk_NurBanken.Checked = False And Chk_Versg.Checked = False Then
                DV.RowFilter = ""
            Else
                If chk_NurBanken.Checked = True Then DV.RowFilter = "jn__jnKI=true"
                If Chk_Versg.Checked = True Then DV.RowFilter = "jn__jnVersich=true"
                If Chk_Versg.Checked = True And chk_NurBanken.Checked = True Then DV.RowFilter = "jn__jnKI=true AND jn__jnVersich=true"

            End If
        Catch ex As Exception
            DV.RowFilter = ""
        End Try

        ' Rebuilds the list from the newly filtered view, which also reselects the first row.
        DatenInListeEinlesen()

    End Sub


    ' OK-Button (klassische Funktionsweise als Auswahlliste)
    ' ------------------------------------------------------
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' In picker mode OK returns the selected row to the caller; otherwise OK and a
        ' double-click open the selected partner for changing.
        If AuswahlMoeglich Then
            If ZeileGewaehlt() = False Then Exit Sub
            Result = M_Prog.eAenderArt.OK
            Me.Hide()
            ' The table wrapper is dropped once the form has returned its result.
            oVP = Nothing
        End If
        If AuswahlMoeglich = False Then
            If ZeileGewaehlt() = False Then Exit Sub
            but_Aendern_Click(sender, e)
        End If


    End Sub


    ' aus der Liste heraus etwas dieser Bearbeitungslist entnehmen
    ' ------------------------------------------------------------
    Private Sub LiV_Liste_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiV_Liste.DoubleClick
        but_OK_Click(sender, e)
    End Sub

    ' Abbruch Button
    ' --------------
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Cancel leaves ID and ResultName as they were last set.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
        oVP = Nothing

    End Sub


    ' Menüauswahl
    ' -----------
#Region "Private Sub Aufrufen(ByVal Aenderart As M_Prog.eAenderart)"
    Private Sub Aufrufen(ByVal Aenderart As M_Prog.eAenderArt)


        ' All modes except Neu need a selected row; ZeileGewaehlt also copies that row's ID into
        ' ID.
        If Aenderart <> M_Prog.eAenderArt.Neu Then
            If ZeileGewaehlt() = False Then Exit Sub
        End If


        ' Prüfen ob noch Verträge mit dem Vertragspartner vorhanden sind '
        ' ------------------------------------------------------'
        If Aenderart = M_Prog.eAenderArt.Loeschen Then
            ' Deletion is refused while any contract, land charge or exemption order still refers
            ' to the partner.
            Dim AnzVertraege As Integer = cVertragspartner.AnzahlVertraegeMitVertragspartner(ID)
            If AnzVertraege > 0 Then
                MessageBox.Show("Vertragspartner kann nicht gelöscht werden, da noch " & AnzVertraege.ToString & " Verträge, Grundschulden oder Freistellungsaufträge vorhanden sind.", "Vertragspartner löschen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        ' Aufruf des Bearbeitungsformulars'
        ' --------------------------------'
        Dim Vertragspartner As New Form_Vertragspartner_Dialog
        ' The dialog gets the current ID even for Neu; after it closes, its ID replaces the list's
        ' ID unless it was cancelled.
        Vertragspartner.Aufruf(ID, Aenderart)

        ' neue oder geänderte Daten übernehmen '
        ' -----------------------------------'
        Dim Result As M_Prog.eAenderArt = Vertragspartner.Result


        ' neue oder geänderte Daten übernehmen '
        ' -----------------------------------'
        If Result <> M_Prog.eAenderArt.Abbruch Then ID = Vertragspartner.ID

        ' Disposed here because the dialog was created anew for this call.
        Vertragspartner.Dispose()

        ' After any non-cancelled action, the list reloads from the database and reselects the new
        ' or changed partner.
        If Result <> M_Prog.eAenderArt.Abbruch Then
            Daten_AusDBinDT()
            DatenInListeEinlesen()
            ZeileSelektieren()
        End If

    End Sub
#End Region

    ' Kontextmenü '
    ' -----------'
#Region "Private Sub AendernTSMI_Click / AnzeigenTSMI_Click / LoeschenTSMI_Click / NeuTSMI_Click"
    Private Sub AendernTSMI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AendernTSMI.Click
        Aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub
    Private Sub AnzeigenTSMI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AnzeigenTSMI.Click
        Aufrufen(M_Prog.eAenderArt.Anzeigen)
    End Sub
    Private Sub LoeschenTSMI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoeschenTSMI.Click
        Aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub
    Private Sub NeuTSMI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NeuTSMI.Click
        Aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

#End Region

    ' Neu Button
    ' ----------
    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    ' Anzeigen Button
    ' ---------------
    Private Sub but_Anzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Anzeigen.Click
        Aufrufen(M_Prog.eAenderArt.Anzeigen)
    End Sub

    ' Ändern Button
    ' -------------
    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    ' Löschen Button
    ' --------------
    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub


    ' Zeile auswählen in der Liste
    ' ----------------------------
#Region "ZeileGewaehlt"
    ''' <summary>
    ''' Returns on the first selected item, so with several selected only the first counts; as side
    ''' effects it sets ID and ResultName.
    ''' </summary>
    Private Function ZeileGewaehlt() As Boolean

        Const MeldungText As String = "Sie haben keine Auswahl getroffen." & vbCrLf & vbCrLf & "Bitte wählen Sie aus der Liste einen Eintrag aus, indem Sie mit der Maus auf eine Zeile klicken."
        Const VerweisText As String = "Hinweis"

        Try
            Dim i As Integer
            For i = 0 To LiV_Liste.SelectedItems.Count - 1
                Dim LiViewItem As ListViewItem = LiV_Liste.SelectedItems(i)
                ID = LiViewItem.Tag
                ResultName = LiViewItem.Text
                Return True
            Next
            MessageBox.Show(MeldungText, VerweisText, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Catch ex As Exception
            ' Covers, for example, a Tag that cannot be converted to a Guid; the caller then does
            ' nothing.
            MessageBox.Show("Fehler aufgetreten", VerweisText, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

    ' Hilfebutton
    ' ----------
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the page vpwahl.htm in the help file at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "vpwahl.htm")
    End Sub


End Class
