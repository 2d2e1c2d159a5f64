''' <summary>
''' Shows the bank records of the KI table from the "vbdaten.mdb" database, opened read-only, in a
''' modal grid and lets the user pick one bank. Aufruf is the entry point: it stores the search
''' mode, loads the data, sets up the grid and then shows the dialog, or shows nothing when the
''' database cannot be opened. Entering one of the three text boxes re-sorts the grid by that box's
''' column and clears the other two boxes. Typing then selects the first row whose value starts with
''' the typed text. OK copies the selected row into the public fields and sets Result, which the
''' caller reads after Aufruf returns.
''' </summary>
Public Class Form_Bankenliste
    ''' <summary>
    ''' These six fields are filled only by But_OK_Click and reset to "" by the close button; until
    ''' then they hold Nothing.
    ''' </summary>
    Public Bezeichnung As String
    Public Ort As String
    Public Bankleitzahl As String
    Public Kurzbezeichnung As String
    Public PLZ As String
    Public BIC As String

    Private oform As New Class_Fenster(Me)
    Private oDBKi As New vermoegensbilanz.DB.Class_DB_Access
    Private myTab As Class_DBTabelleZumAnzeigen

    ''' <summary>
    ''' Search mode: 1 searches Bezeichnung, 2 Bankleitzahl and 3 Ort, while 0 or any other value
    ''' selects no box. Aufruf and the Enter handlers set it, and Sortieren and Form_Shown read it.
    ''' </summary>
    Private SucheNach_0Nix1Name2BLZ3Ort_
    ''' <summary>
    ''' Stays Leer when the database cannot be opened or the window is closed other than by the two
    ''' buttons.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Leer

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        oform.ForSmallScreens(True)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

 
    Sub Aufruf(SucheNach_0Nix1Name2BLZ3Ort As Byte)
        SucheNach_0Nix1Name2BLZ3Ort_ = SucheNach_0Nix1Name2BLZ3Ort
        Daten_laden()
        ' myTab is still Nothing only when Daten_laden left early after a database error, so the
        ' dialog is never shown and Result stays Leer.
        If myTab Is Nothing Then Exit Sub
        DataGridView_einrichten()
        Me.ShowDialog()
    End Sub
    Private Sub Daten_laden()
        ' A return value above zero means the open failed; the error is reported and myTab is left
        ' unset.
        If oDBKi.InitDBnurLesen("vbdaten.mdb", M_Prog.oDBank.DBPfad, "") > 0 Then
            Class_Fehler.Fehler(oDBKi.HatFehler)
            Exit Sub
        End If
        myTab = New Class_DBTabelleZumAnzeigen("KI", oDBKi.Conn)
        myTab.DT_aus_DB_fuellen("Select Bankleitzahl, Bezeichnung, PLZ, Ort, Kurzbezeichnung, BIC FROM KI")

    End Sub
    ''' <summary>
    ''' Modes 0 and 1 both sort by Bezeichnung, and any other value leaves the order unchanged.
    ''' Aufruf does not call this; sorting first happens when a text box is entered.
    ''' </summary>
    Private Sub Sortieren()

        Select Case SucheNach_0Nix1Name2BLZ3Ort_
            Case 0
                DGV.Sort(DGV.Columns("Bezeichnung"), System.ComponentModel.ListSortDirection.Ascending)
            Case 1
                DGV.Sort(DGV.Columns("Bezeichnung"), System.ComponentModel.ListSortDirection.Ascending)
            Case 2
                DGV.Sort(DGV.Columns("Bankleitzahl"), System.ComponentModel.ListSortDirection.Ascending)
            Case 3
                DGV.Sort(DGV.Columns("Ort"), System.ComponentModel.ListSortDirection.Ascending)
        End Select

    End Sub


    Sub DataGridView_einrichten()
        ' Mono's grid binds anew when its window is made, dropping the set-up below, so the window
        ' is made first.
        Dim Fenster As IntPtr = DGV.Handle
        With DGV
            .DataSource = myTab.Get_DataView

            ' Formatieren:
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = System.Drawing.Color.WhiteSmoke
            .StandardTab = True
            .ReadOnly = True

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect ' //komplette Zeile markieren
            .RowHeadersVisible = False ' //Vertikale Spaltenköpfe am linken Rand ausblenden
            .MultiSelect = False ' //Es ist nur eine Zeile markierbar
            .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False

            ' Sichtbarkeit und Reihenfolge:
            ' Alle Spalten erstmal unsichtbar
            .AutoGenerateColumns = False
            ' Bankleitzahl, Bezeichnung and Ort are shown again below. Kurzbezeichnung, PLZ and
            ' BIC stay hidden but remain in the grid, which lets But_OK_Click still read their
            ' cells.
            For Each spalte As DataGridViewColumn In .Columns
                spalte.Visible = False
            Next

            Dim neueSpalte As DataGridViewColumn

            neueSpalte = .Columns("Bezeichnung")
            neueSpalte.DisplayIndex = 0
            neueSpalte.Visible = True
            neueSpalte.Width = 250
            neueSpalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            neueSpalte.HeaderText = "Bank, Sparkasse"
            neueSpalte.SortMode = DataGridViewColumnSortMode.Automatic
            neueSpalte = Nothing

            neueSpalte = .Columns("Ort")
            neueSpalte.DisplayIndex = 1
            neueSpalte.Visible = True
            neueSpalte.Width = 150
            neueSpalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            neueSpalte.HeaderText = "Ort"
            neueSpalte.SortMode = DataGridViewColumnSortMode.Automatic
            neueSpalte.DefaultCellStyle.Format = "dd.MM.yyyy"
            neueSpalte = Nothing

            neueSpalte = .Columns("Bankleitzahl")
            neueSpalte.DisplayIndex = 2
            neueSpalte.Visible = True
            neueSpalte.Width = 100
            neueSpalte.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            neueSpalte.HeaderText = "BLZ"
            neueSpalte.SortMode = DataGridViewColumnSortMode.Automatic
            ' Fill lets the last visible column take up whatever width is left of the grid.
            neueSpalte.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            neueSpalte = Nothing

        End With

    End Sub

    ''' <summary>
    ''' Moving focus to a box raises that box's Enter handler, which sorts the grid. In mode 0 no
    ''' box is focused here, so the grid keeps the order in which it was loaded.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Select Case SucheNach_0Nix1Name2BLZ3Ort_
            Case 0
            Case 1
                txt_Bezeichnung.Focus()
            Case 2
                txt_Bankleitzahl.Focus()
            Case 3
                txt_Ort.Focus()
            Case Else
        End Select
    End Sub

    Private Sub txt_Bezeichnung_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Bezeichnung.Enter
        ' Clearing the other boxes raises their TextChanged only if they held text; with empty
        ' text that handler selects row 0 and scrolls to the top.
        SucheNach_0Nix1Name2BLZ3Ort_ = 1
        Sortieren()

        txt_Ort.Text = ""
        txt_Bankleitzahl.Text = ""

    End Sub

    ''' <summary>
    ''' Scans from the top for a case-insensitive prefix match. Because entering the box sorted the
    ''' grid by this column, the first hit is the alphabetically first. For example, "spa" selects
    ''' the first name starting with "Spa". Empty text matches row 0, and a DBNull cell yields ""
    ''' and only matches empty text.
    ''' </summary>
    Private Sub txt_Bezeichnung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Bezeichnung.TextChanged
        With DGV
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells("Bezeichnung").Value.ToString.ToLower.StartsWith(txt_Bezeichnung.Text.ToLower) Then
                    DGV.Rows.Item(i).Selected = True
                    .FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End With
    End Sub

    Private Sub txt_ORT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Ort.Enter
        SucheNach_0Nix1Name2BLZ3Ort_ = 3
        Sortieren()

        txt_Bankleitzahl.Text = ""
        txt_Bezeichnung.Text = ""

    End Sub

    Private Sub txt_Ort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Ort.TextChanged
        With DGV
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                ' Ort is compared the same way as Bezeichnung; when nothing matches, the previous
                ' selection stays.
                If .Rows(i).Cells("Ort").Value.ToString.ToLower.StartsWith(txt_Ort.Text.ToLower) Then
                    DGV.Rows.Item(i).Selected = True
                    .FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End With
    End Sub

    Private Sub txt_BLZ_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Bankleitzahl.Enter
        SucheNach_0Nix1Name2BLZ3Ort_ = 2
        Sortieren()

        txt_Ort.Text = ""
        txt_Bezeichnung.Text = ""

    End Sub

    Private Sub txt_BLZ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Bankleitzahl.TextChanged
        With DGV
            Dim i As Integer
            For i = 0 To .Rows.Count - 1
                ' The bank code is compared as text, so typing "37" selects the first code
                ' beginning with 37 regardless of its length.
                If .Rows(i).Cells("Bankleitzahl").Value.ToString.ToLower.StartsWith(txt_Bankleitzahl.Text.ToLower) Then
                    DGV.Rows.Item(i).Selected = True
                    .FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
        End With
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        ' Emptying the fields marks the cancellation, so a caller that reads them without checking
        ' Result gets "" and not a previous choice.
        Bankleitzahl = ""
        Bezeichnung = ""
        Kurzbezeichnung = ""
        Ort = ""
        PLZ = ""
        BIC = ""
        Me.Result = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click
        ' With MultiSelect off and full-row selection, at most one row can be selected, so this
        ' only checks that there is one.
        If (DGV.SelectedRows.Count <= 0) Then
            MessageBox.Show("Bitte markieren Sie zuerst eine Zeile mit der gewünschten Bank", "Bank übernehmen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Reads hidden columns as well; DBNull values become "".
        With DGV.SelectedRows.Item(0)
            Bankleitzahl = .Cells("Bankleitzahl").Value.ToString
            Bezeichnung = .Cells("Bezeichnung").Value.ToString
            Kurzbezeichnung = .Cells("Kurzbezeichnung").Value.ToString
            Ort = .Cells("Ort").Value.ToString
            PLZ = .Cells("PLZ").Value.ToString
            BIC = .Cells("BIC").Value.ToString
        End With

        Me.Result = M_Prog.eAenderArt.OK
        Me.Close()
    End Sub

    Private Sub Form_Bankenliste_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Drops this form's reference to the database object when the dialog closes by any route.
        oDBKi = Nothing
    End Sub
End Class
