' Edits the entries of one category in a lookup table. Each of the three Aufruf methods loads that
' category's rows into a DataTable through Class_DBTabelle, binds them via MyBindingSource to the
' grid and text boxes, sets up the columns for its layout and shows the form modally. Adding,
' editing and deleting change only the DataTable; OK checks that every remaining row has text and
' then writes all changes to the database in one call. The form is hidden rather than closed, so
' the caller reads Get_Result afterwards: "ok" after a successful save, otherwise "c".
#Region "Imports"
Imports vermoegensbilanz.M_Prog
#End Region

Public Class Form_Listen

#Region "Variablen"
    ''' <summary>
    ''' Shared by the delete handler and the check loop in but_OK_Click, which reuses it as its loop
    ''' variable.
    ''' </summary>
    Dim dr As DataRow
    Dim dt As Class_DBTabelle
    ''' <summary>
    ''' Starts as "c", so closing the dialog any way other than a successful OK reports a cancel.
    ''' </summary>
    Dim Result As String = "c"
    ''' <summary>
    ''' True while a new row is being entered; OK is refused during that time.
    ''' </summary>
    Dim Neu As Boolean = False
    Dim NeueZeileGespeichert As Boolean = False
    Dim drv As DataRowView
    ''' <summary>
    ''' Stamped into txt_Kategorie of every new row, so new entries stay within the category that
    ''' was loaded.
    ''' </summary>
    Dim Kategorie As String = ""

#End Region

#Region "Parameter"
    ''' <summary>
    ''' Meaningful only after ShowDialog has returned.
    ''' </summary>
    Public ReadOnly Property Get_Result() As String
        Get
            Return Result
        End Get
    End Property
#End Region

#Region "Aufruf"

#Region "mit Kürzelliste"
    Public Sub Aufruf_mitKuerzel(ByVal Tabelle As String, ByVal Kategorie_ As String, ByVal Ueberschrift As String)
        dt = New Class_DBTabelle("Liste", oDB.Conn)
        Kategorie = Kategorie_
        Text = Ueberschrift
        ' Apostrophes in the category are doubled so they stay inside the SQL literal, e.g. O'Neil
        ' becomes 'O''Neil'. Rows come back sorted by txt_Text.
        dt.DT_aus_DB_fuellen("Select * From " & Tabelle & " WHERE txt_Kategorie = '" & Kategorie_.Replace("'", "''") & "' ORDER BY txt_Text", False)


        MyBindingSource.DataSource = dt.Get_DT
        TextBox1.DataBindings.Add("Text", MyBindingSource, "txt_Text")
        TextBox2.DataBindings.Add("Text", MyBindingSource, "txt_K1")
        TextBox3.DataBindings.Add("Text", MyBindingSource, "txt_K2")


        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first (the dialog is shown only at the end).
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = MyBindingSource
        ' The loaded table must contain all of lon_lID, txt_Kategorie, txt_K1, txt_K2 and
        ' int_Zahl, because each layout looks these columns up by name.
        DGV.Columns("lon_lID").Visible = False
        DGV.Columns("txt_Kategorie").Visible = False
        DGV.Columns("int_Zahl").Visible = False

        With DGV.Columns("txt_Text")
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderText = Kategorie
            .Width = 120
        End With

        With DGV.Columns("txt_K1")
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderText = "Kürzel 1"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With DGV.Columns("txt_K2")
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderText = "Kürzel 2"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With


        ' Only the label gets the umlaut, e.g. "Groesse" is shown as "Grösse"; the column header
        ' keeps the raw category.
        Label1.Text = Kategorie.Replace("oe", "ö")
        Label2.Text = "Kürzel 1"
        Label3.Text = "Kürzel 2"

        ' Blocks until one of the buttons hides the form.
        ShowDialog()
    End Sub
#End Region

#Region "mit Nummer"
    ''' <summary>
    ''' Same loading as Aufruf_mitKuerzel, but the second text box edits the number column and the
    ''' third box is hidden.
    ''' </summary>
    Public Sub Aufruf_mitNummmer(ByVal Tabelle As String, ByVal Kategorie_ As String, ByVal Ueberschrift As String)
        dt = New Class_DBTabelle("Liste", oDB.Conn)
        Kategorie = Kategorie_
        Text = Ueberschrift
        dt.DT_aus_DB_fuellen("Select * From " & Tabelle & " WHERE txt_Kategorie = '" & Kategorie_.Replace("'", "''") & "' ORDER BY txt_Text", False)


        MyBindingSource.DataSource = dt.Get_DT
        TextBox1.DataBindings.Add("Text", MyBindingSource, "txt_Text")
        TextBox2.DataBindings.Add("Text", MyBindingSource, "int_zahl")

        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = MyBindingSource
        DGV.Columns("lon_lID").Visible = False
        DGV.Columns("txt_Kategorie").Visible = False
        DGV.Columns("txt_K1").Visible = False
        DGV.Columns("txt_K2").Visible = False

        With DGV.Columns("txt_Text")
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderText = Kategorie
            .Width = 230
        End With
        With DGV.Columns("int_Zahl")
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderText = "Nr"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With


        Label1.Text = Kategorie
        Label2.Text = "Nr."
        TextBox3.Visible = False
        Label3.Visible = False
        ShowDialog()
    End Sub
#End Region

#Region "nur Text"
    ''' <summary>
    ''' Layout for lists that have only a text column; every other data column and its edit box are
    ''' hidden.
    ''' </summary>
    Public Sub Aufruf_nurText(ByVal Tabelle As String, ByVal Kategorie_ As String, ByVal Ueberschrift As String)
        dt = New Class_DBTabelle("Liste", oDB.Conn)
        Kategorie = Kategorie_
        Text = Ueberschrift
        dt.DT_aus_DB_fuellen("Select * From " & Tabelle & " WHERE txt_Kategorie = '" & Kategorie_.Replace("'", "''") & "' ORDER BY txt_Text", False)


        MyBindingSource.DataSource = dt.Get_DT
        TextBox1.DataBindings.Add("Text", MyBindingSource, "txt_Text")
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = MyBindingSource
        DGV.Columns("lon_lID").Visible = False
        DGV.Columns("txt_Kategorie").Visible = False
        DGV.Columns("txt_K1").Visible = False
        DGV.Columns("txt_K2").Visible = False
        DGV.Columns("int_Zahl").Visible = False

        With DGV.Columns("txt_Text")
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderText = Kategorie
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With


        Label1.Text = Kategorie
        Label1.Visible = True
        Label2.Visible = False
        Label3.Visible = False
        TextBox2.Visible = True
        TextBox2.Visible = False
        TextBox3.Visible = False
        ShowDialog()
    End Sub
#End Region

#End Region

#Region "Buttons"

#Region "Löschen"
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Try
            '-- Markierte Zeile wird gelöscht ----------------------------------------------------------------
            If DGV.SelectedRows.Count = 0 Then
                MessageBox.Show("Bitte eine Zeile markieren.", "")
                Return
            Else
                ' The selected grid row is mapped back through its DataRowView to the underlying
                ' DataRow.
                dr = DirectCast(DGV.SelectedRows(0).DataBoundItem, DataRowView).Row
                ' Marks the row for deletion in the DataTable; the database row is removed only
                ' when OK saves.
                dr.Delete()
                MyBindingSource.EndEdit()
                ' Moves the current row back to the top so the text boxes show an existing row;
                ' the check avoids setting a position in an empty list.
                If MyBindingSource.Count > 0 Then
                    MyBindingSource.Position = 0
                End If
            End If


        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub
#End Region

#Region "Neuanlage beginnen"
    Private Sub but_NEU_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Neu = True
        ' The new row is a pending DataRowView that becomes part of the DataTable only on EndEdit
        ' and is dropped by CancelEdit.
        drv = MyBindingSource.AddNew()
        ' Mono's BindingSource.AddNew leaves the old row current; the text boxes edit the new row
        ' only once it is current.
        MyBindingSource.Position = MyBindingSource.IndexOf(drv)
        ' Fills every column so a saved row carries no null values and belongs to the loaded
        ' category.
        drv.Item("txt_Kategorie") = Kategorie
        drv.Item("int_zahl") = 0
        drv.Item("txt_text") = ""
        drv.Item("txt_k1") = ""
        drv.Item("txt_k2") = ""

        TextBox1.Focus()

        ' Locks the grid and the other buttons so the pending row cannot be left by selecting
        ' another row or closing the dialog.
        but_Neu.Enabled = False
        but_Loeschen.Enabled = False
        but_OK.Enabled = False
        but_abbrechen.Enabled = False
        DGV.Enabled = False
        but_abbrechenNeuanlage.Visible = True
        but_speichernNeuanlage.Visible = True
    End Sub

#End Region

#Region "Neuanlageabbrechen"
    Private Sub but_abbrechenNeuanlage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechenNeuanlage.Click
        Try
            ' Discards the pending row that AddNew created.
            MyBindingSource.CancelEdit()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Listen > but_abbrechen")
        Finally
            ' Runs even when CancelEdit fails, so the form is never left stuck in the locked
            ' new-entry state.
            EndeNeuEinstellung()
            If MyBindingSource.Count > 0 Then
                MyBindingSource.Position = 0
            End If
        End Try
        Neu = False
    End Sub
#End Region

#Region "NeuanlageSpeichern"
    Private Sub but_speichernNeuanlage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_speichernNeuanlage.Click
        ' Blank or space-only text is refused here, which matches the same check that OK applies
        ' to all rows.
        If Trim(TextBox1.Text) = "" Then
            Class_Fehler.Validierungsfehler(TextBox1, 1, "-", "Eingabe ist erforderlich")
            Return
        Else
            ' Commits the new row to the DataTable only; it reaches the database when OK is
            ' pressed. Mono's grid adds the row once more at the commit (already at AddNew), so the
            ' grid's rows are laid anew from the list.
            MyBindingSource.EndEdit()
            MyBindingSource.ResetBindings(False)
            EndeNeuEinstellung()
        End If
    End Sub

#End Region

#Region "Ende Neueinstellung"
    ''' <summary>
    ''' Undoes the locking done in but_NEU_Click and clears Neu; it is used by both save and cancel.
    ''' </summary>
    Private Sub EndeNeuEinstellung()
        Neu = False
        but_Neu.Enabled = True
        but_Loeschen.Enabled = True
        but_abbrechenNeuanlage.Visible = False
        but_speichernNeuanlage.Visible = False
        but_OK.Enabled = True
        but_abbrechen.Enabled = True
        DGV.Enabled = True

    End Sub
#End Region

#Region "Übernehmen"

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Dim i As Integer = 0

        If Neu = True Then
            MessageBox.Show("Bitte Neuanlage erst speichern oder abbrechen", "")
            Return
        End If

        ' Commits the text-box edits to the current row, so the check below sees them.
        MyBindingSource.EndEdit()

        '-- Prüfen, ob erste Spalte gefüllt ist  ----------------------------------------------------------
        For Each dr In dt.Get_DT.Rows
            ' Rows marked as deleted are skipped because their current values cannot be read.
            If dr.RowState <> DataRowState.Deleted Then
                If Trim(dr.Item("txt_Text").ToString) = "" Then
                    MessageBox.Show("Ein Feld der ersten Spalte ist leer. Die Tabelle kann nicht gespeichert werden.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            End If
        Next

        '-- in DB übertragen
        Try
            ' On failure the dialog stays open with Result unchanged, so the user can correct the
            ' data or cancel.
            dt.Daten_Speichern_in_DB()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Listen > but_speichern_click")
            Return
        End Try

        ' Set only after a successful save.
        Result = "ok"
        Me.Hide()
    End Sub

#End Region

#Region "Schliessen"
    ''' <summary>
    ''' Leaves the DataTable changes unsaved; the caller sees "c".
    ''' </summary>
    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = "c"
        Me.Hide()
    End Sub
#End Region

#End Region

#Region "Schliessen"
    Private Sub Form_Listen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the DataTable when the form is closed, after the caller has used the dialog.
        dt.Get_DT.Dispose()
        dt = Nothing
    End Sub
#End Region

End Class
