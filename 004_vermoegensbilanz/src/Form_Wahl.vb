''' <summary>
''' A modal two-list picker that lets the caller choose a category and, where offered, a kind of
''' entry, then hands back the matching table row's numbers. Aufruf builds a category filter for the
''' calling area, loads the Listenkategorie table into a DataView, fills the left list, applies the
''' program-version restrictions and shows itself modally. Picking in the left list re-filters the
''' same shared DataView to fill the right list, and picking in the right list re-filters it again
''' to show a description. The OK handler reads the first row of whatever that shared DataView then
''' holds, so the last selection decides which row's numbers reach the caller through Result,
''' Kategorie, Art, DialogNr and VNr.
''' </summary>
Public Class Form_Wahl

    ''' <summary>
    ''' Starts as Abbruch, so any way of closing other than a successful OK leaves the caller with a
    ''' cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    ''' <summary>
    ''' Kategorie, Art, DialogNr and VNr are outputs filled only by the OK handler; DialogNr and VNr
    ''' keep 0 when the chosen row has no value.
    ''' </summary>
    Public Kategorie As String
    Public Art As String
    Public DialogNr As Byte = 0
    Public VNr As Long = 0

    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Category filter built in Aufruf and reused when the left selection changes; if no case
    ''' matches it stays empty, which removes the filter.
    ''' </summary>
    Private s As String = ""
    Private lon_IdentNr As Long
    ''' <summary>
    ''' Kept so the Shown and OK handlers can apply the same restrictions that Aufruf applied.
    ''' </summary>
    Private VV_ As M_Prog.eAbsender
    Private oDBK As New Class_DBTabelle2("Listenkategorie", M_Prog.oDB.Conn)
    ''' <summary>
    ''' Shared by all handlers; each handler overwrites RowFilter, so its rows depend on the last
    ''' one that ran.
    ''' </summary>
    Private DV As New DataView


    Friend Sub Aufruf(ByVal VV As M_Prog.eAbsender)

        VV_ = VV

        ' Depot uses the same table filter as Vermoegen and only differs further down; nn joins
        ' four categories; Verträge sets no window title.
        Select Case VV

            Case M_Prog.eAbsender.Vermoegen
                s = "txt_Kategorie = 'vermoegen'"
                Me.Text = " Wahl für Vermögen / Forderungen"

            Case M_Prog.eAbsender.Verbindlichkeiten
                s = "txt_Kategorie = 'verbindlichkeiten'"
                Me.Text = " Wahl für Verbindlichkeiten / Schulden"

            Case M_Prog.eAbsender.Einnahmen
                s = "txt_Kategorie = 'Einnahmen'"
                Me.Text = " Wahl für regelmäßige Einnahmen/Einkommen"

            Case M_Prog.eAbsender.Ausgaben
                s = "txt_Kategorie = 'Ausgaben'"
                Me.Text = " Wahl für regelmäßige Ausgaben"

            Case M_Prog.eAbsender.Depot
                s = "txt_Kategorie = 'vermoegen'"
                Me.Text = " Wahl Wertpapiere"

            Case M_Prog.eAbsender.nn
                s = "txt_Kategorie = 'vermoegen' or " & _
                "txt_Kategorie = 'verbindlichkeiten' or " & _
                "txt_Kategorie = 'Einnahmen' or " & _
                "txt_Kategorie = 'Ausgaben'"

            Case M_Prog.eAbsender.Verträge
                s = "txt_Kategorie = 'versichg'"

        End Select

        'Liste aus DB lesen
        oDBK.DT_aus_DB_fuellen("")
        'bestimmte Zeilen in DataView gefiltert
        DV = oDBK.Get_DataView
        DV.RowFilter = s
        ' The byt_Nr column sets the display order of the left list.
        DV.Sort = "byt_Nr"
        'Inhalt der Dataview in linke Listbox / Kategorie eintragen
        ListeInListBox(LiB_Kategorie, DV)
        ' Only for Vermoegen, not for Depot, which shares the same filter.
        If VV = M_Prog.eAbsender.Vermoegen Then
            LiB_Kategorie.Items.Remove("Beteiligungen")
        End If
        ' Comparison binds tighter than And, so this is Funktion And dp And (VV_ = Vermoegen);
        ' True becomes -1 and keeps every bit, False becomes 0, so the result is nonzero only when
        ' the dp bit is set and the sender is Vermoegen.
        If M_Prog.Funktion And M_Prog.PrFunc.dp And VV_ = M_Prog.eAbsender.Vermoegen Then
            LiB_Kategorie.Items.Clear()
            LiB_Kategorie.Items.Add("Bankguthaben")
            LiB_Kategorie.Items.Add("Wertpapiere")
            LiB_Kategorie.SelectedIndex = 0
        End If

        ' Depot offers a single category regardless of the table contents.
        If VV = M_Prog.eAbsender.Depot Then 'Für Depotverwaltung wählbar nur wertpapiere
            LiB_Kategorie.Items.Clear()
            LiB_Kategorie.Items.Add("Wertpapiere")
            LiB_Kategorie.SelectedIndex = 0
        End If
        ' Here the vea flag only sets the hint text; the choice itself is blocked in the OK
        ' handler.
        If M_Prog.Funktion And M_Prog.PrFunc.vea Then
            If VV = M_Prog.eAbsender.Vermoegen Then
                lbl_Bemerkung.Text = "In dieser Programmversion können Sie nur Girokonten, Kreditkartenkonten und Tagesgelder anlegen!" & vbCrLf & _
                "Wählen Sie ""Bankguthaben > Girokonto"". "
            End If
            If VV = M_Prog.eAbsender.Verbindlichkeiten Then
                lbl_Bemerkung.Text = "In dieser Programmversion können Sie keine Verbindlichkeiten anlegen."
            End If
        End If
        ' Emptying the left list leaves nothing to select, so OK stops at the "no row marked"
        ' message.
        If M_Prog.Funktion And M_Prog.PrFunc.dp Then
            If VV = M_Prog.eAbsender.Verbindlichkeiten Then
                LiB_Kategorie.Items.Clear()
                lbl_Bemerkung.Text = "In der Programmversion ""Depotverwaltung"" können keine Verbindlichkeiten angelegt werden."
            End If
        End If
        ' Blocks until the form closes, so the caller can read the outputs as soon as Aufruf
        ' returns.
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Setting the left index to 1 fires its change handler, which fills the right list before
    ''' index 0 is set there; this needs at least two left items and one right item.
    ''' </summary>
    Private Sub Form_Wahl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If M_Prog.Funktion And M_Prog.PrFunc.vea Then
            If (VV_ = M_Prog.eAbsender.Vermoegen) Then
                MessageBox.Show("In dieser Programmversion können Sie nur Girokonten, Kreditkartenkonten und Tagesgelder anlegen!" & vbCrLf & vbCrLf & _
                        "Wählen Sie ""Bankguthaben > Girokonto"". ", "Neuanlage Vermögen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LiB_Kategorie.SelectedIndex = 1
                LiB_Art.SelectedIndex = 0
            End If

            If (VV_ = M_Prog.eAbsender.Verbindlichkeiten) Then
                MessageBox.Show("In dieser Programmversion können Sie keine Verbindlichkeiten anlegen.", "Neuanlage Vermögen", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' Removes the title-bar buttons so the dialog is normally left through OK, Abbrechen or a
        ' double-click.
        Me.ControlBox = False
    End Sub

    Private Sub Form_Wahl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Clears the list, then adds txt_Text of each row in view order, skipping rows where it is
    ''' DBNull.
    ''' </summary>
    Private Sub ListeInListBox(ByVal listbx As ListBox, ByVal dv As DataView)

        listbx.Items.Clear()
        Dim i As Integer
        For i = 0 To dv.Count - 1
            If dv.Item(i).Item("txt_Text") IsNot DBNull.Value Then
                listbx.Items.Add(dv.Item(i).Item("txt_Text"))
            End If
        Next
    End Sub

    Private Sub LiB_Kategorie_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiB_Kategorie.SelectedIndexChanged

        ' Items.Clear in Aufruf raises this event with index -1; nothing is selected then.
        If LiB_Kategorie.SelectedIndex = -1 Then Exit Sub

        ' Metadata-Dataview für Art gewählte Kategorie filtern
        DV.RowFilter = "txt_Kategorie = '" & CStr(LiB_Kategorie.SelectedItem) & "' AND byt_Dialog <> 99"
        'Inhalt der Dataview in rechte Listbox eintragen
        ListeInListBox(LiB_Art, DV)
        ' In the dp version the right list is replaced by two fixed entries; OK still needs table
        ' rows with these names to find a dialog number.
        If (M_Prog.Funktion And M_Prog.PrFunc.dp) <> 0 And (CStr(LiB_Kategorie.SelectedItem) = "Bankguthaben") Then
            LiB_Art.Items.Clear()
            LiB_Art.Items.Add("Girokonto")
            LiB_Art.Items.Add("Tagesgeld")
        End If

        lbl_Bemerkung.Text = ""
        ' Narrows to the selected category's own row within the sender's categories; this filter
        ' stays active and is what OK reads when the right list is empty.
        DV.RowFilter = "(" & s & ") AND txt_text = '" & LiB_Kategorie.SelectedItem.ToString & "'"
        If DV.Count = 1 Then
            If Not IsDBNull(DV(0).Item("txt_Beschreibung")) Then
                lbl_Bemerkung.Text = DV(0).Item("txt_Beschreibung")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Try swallows errors such as a missing left selection while the lists are being rebuilt.
    ''' </summary>
    Private Sub LiB_Art_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiB_Art.SelectedIndexChanged
        lbl_Bemerkung.Text = ""
        Try
            ' Leaves the view on the category-and-kind row that the OK handler then reads as
            ' DV(0).
            DV.RowFilter = "txt_Kategorie = '" & LiB_Kategorie.SelectedItem.ToString & "' AND txt_Text = '" & LiB_Art.SelectedItem.ToString & "'"
            If DV.Count = 1 Then
                If Not IsDBNull(DV(0).Item("txt_Beschreibung")) Then
                    lbl_Bemerkung.Text = DV(0).Item("txt_Beschreibung")
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click

        If LiB_Kategorie.SelectedItem Is Nothing Then
            MessageBox.Show("Sie haben keine Zeile markiert", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' With an empty right list no second choice is required, as in the dp Verbindlichkeiten
        ' case.
        If LiB_Art.SelectedItem Is Nothing And LiB_Art.Items.Count > 0 Then
            MessageBox.Show("Sie haben in der rechten Auswahlbox keine Wahl getroffen.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If LiB_Art.Items.Count > 0 Then
            Kategorie = LiB_Kategorie.SelectedItem
            Art = LiB_Art.SelectedItem
            ' Uses the first row; if the filter matched nothing, the outputs keep their earlier
            ' values.
            If DV.Count > 0 Then
                If Not IsDBNull(DV(0).Item("lon_identNR")) Then
                    lon_IdentNr = DV(0).Item("lon_identNR")
                Else
                    lon_IdentNr = 0
                End If
                If Not IsDBNull(DV(0).Item("lon_VNr")) Then
                    VNr = DV(0).Item("lon_VNR")
                Else
                    VNr = 0
                End If
                If DV(0).Item("byt_Dialog") IsNot DBNull.Value Then
                    DialogNr = DV(0).Item("byt_Dialog")
                Else
                    MessageBox.Show("Für gewählte Art ist noch kein Dialog programmiert." & vbCrLf & vbCrLf & "(In DB kein Eintrag für Dialog für gewählte Art gefunden)", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
        End If

        ' With no kinds offered, the values come from the category row left by the left-list
        ' handler, but only if exactly one row matched.
        If LiB_Art.Items.Count = 0 Then
            Kategorie = LiB_Kategorie.SelectedItem
            Art = ""
            If DV.Count = 1 Then
                If Not IsDBNull(DV(0).Item("lon_identNR")) Then
                    lon_IdentNr = DV(0).Item("lon_identNR")
                Else
                    lon_IdentNr = 0
                End If
                If Not IsDBNull(DV(0).Item("lon_VNr")) Then
                    VNr = DV(0).Item("lon_VNR")
                Else
                    VNr = 0
                End If
                If DV(0).Item("byt_Dialog") IsNot DBNull.Value Then
                    DialogNr = DV(0).Item("byt_Dialog")
                Else
                    MessageBox.Show("Ihre Wahl wird derzeit noch nicht unterstützt.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
        End If
        ' In the vea version a Vermoegen choice passes only with dialog number 2, and every
        ' Verbindlichkeiten choice is refused; the dialog stays open.
        If M_Prog.Funktion And M_Prog.PrFunc.vea Then
            If VV_ = M_Prog.eAbsender.Vermoegen Then
                If DialogNr <> 2 Then
                    MessageBox.Show("In dieser Programmversion ist nur die Anlage von Girokonten, Kreditkartenkonten und Tagesgelder möglich!" & vbCrLf & "Wählen Sie ""Bankguthaben > Girokonto"" ", "Wahl Vermögenswert", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            If VV_ = M_Prog.eAbsender.Verbindlichkeiten Then
                MessageBox.Show("In dieser Programmversion können keine Verbindlichkeiten angelegt werden!", "Wahl Verbindlichkeit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        If M_Prog.Funktion And M_Prog.PrFunc.vea Then
            If VV_ = M_Prog.eAbsender.Vermoegen Then
                If DialogNr <> 2 Then
                    MessageBox.Show("In dieser Programmversion ist nur die Anlage von Girokonten, Kreditkartenkonten und Tagesgelder möglich!" & vbCrLf & "Wählen Sie ""Bankguthaben > Girokonto"" ", "Wahl Vermögenswert", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            If VV_ = M_Prog.eAbsender.Verbindlichkeiten Then
                MessageBox.Show("In dieser Programmversion können keine Verbindlichkeiten angelegt werden!", "Wahl Verbindlichkeit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        ' The only place Result becomes OK, after all checks passed.
        Result = M_Prog.eAenderArt.OK
        ' Aufruf cannot run again on this instance after this, since it uses oDBK.
        oDBK = Nothing
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Same outcome as closing without OK: the caller sees a cancel.
        Result = M_Prog.eAenderArt.Abbruch
        oDBK = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-click goes through all OK checks instead of closing directly.
    ''' </summary>
    Private Sub LiB_Art_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiB_Art.MouseDoubleClick
        Call but_OK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' A double-click on a category that offers kinds fails the check for a right-list choice until
    ''' a kind is selected.
    ''' </summary>
    Private Sub LiB_Kategorie_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiB_Kategorie.MouseDoubleClick
        Call but_OK_Click(sender, e)
    End Sub
End Class
