' Shows a list of securities from the table wrapper's `Get_DT` in a grid, where the user enters a
' new price per row by typing, by pasting from the clipboard, or after opening an info web page
' built from the row's fields. The constructor binds the grid and then lays it out: it hides every
' bound column, shows five, and appends two button columns. Clicks on those button columns are
' handled in `DGV_CellContentClick`, and `grid_CellValidating` rejects price text that is not a
' number of at least zero. OK commits the pending edit and Cancel discards it. Both set `Result`
' and hide the form, so the caller can still read `Get_result` afterwards.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Public Class Form_KurseManuell

    Private Declare Function SetWindowPos Lib "user32" _
 (ByVal hwnd As Long, _
     ByVal hWndInsertAfter As Long, _
     ByVal x As Long, _
     ByVal y As Long, _
     ByVal cx As Long, _
     ByVal cy As Long, _
     ByVal wFlags As Long) As Long

    Private Const HWND_TOPMOST As Integer = -1
    Private Const SWP_NOACTIVATE As Integer = &H10
    ''' <summary>
    ''' `&amp;H3` is `SWP_NOSIZE` (1) combined with `SWP_NOMOVE` (2).
    ''' </summary>
    Private Const FLAGS As Integer = &H3

    Public Const SWP_NOSIZE As Int32 = 1
    Public Const SWP_NOMOVE As Int32 = 2
    Public Const SWP_HIDEWINDOW As Int32 = &H80
    Public Const SWP_SHOWWINDOW As Int32 = &H40
    Private Const HWND_NOTOPMOST As Int32 = -2
    Private oTWP As Class_DBTabelleZumAnzeigen
    Private URL As String
    ''' <summary>
    ''' Starts as `Abbruch`, so the caller sees a cancel unless the OK button was used.
    ''' </summary>
    Private Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private Kunde1_DB2 As Byte

    ''' <summary>
    ''' The caller reads this after the form has hidden itself.
    ''' </summary>
    Friend ReadOnly Property Get_result() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' The table from `oTWP1` must have every column named in `DGV_einrichten` and in the click
    ''' handler (including `txt_UrlWPInfo`, `txt_KennNr` and `txt_WPKZ1` to `txt_WPKZ3`). A missing
    ''' name makes the column lookup fail.
    ''' </summary>
    Public Sub New(ByVal Kunde1_DB2_ As Byte, ByVal oTWP1 As Class_DBTabelleZumAnzeigen)
        Me.InitializeComponent()
        Me.Kunde1_DB2 = Kunde1_DB2_
        oTWP = oTWP1
        ' Set the data source before DGV_einrichten, because the bound columns it formats come
        ' from this binding.
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = oTWP.Get_DT
        DGV_einrichten()
    End Sub

    <DllImport("user32.dll", EntryPoint:="SetWindowPos", SetLastError:=True)> _
    Private Shared Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean
    End Function
    Private Declare Auto Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Function GetWindowRect Lib "user32" _
       (ByVal hwnd As IntPtr, _
       ByRef lpRect As RECT) As Integer

    ''' <summary>
    ''' Field order matches the Win32 `RECT` layout that `GetWindowRect` fills.
    ''' </summary>
    Private Structure RECT
        ''' <summary>Specifies the x-coordinate of the upper-left corner.</summary>
        Public Left As Int32
        ''' <summary>Specifies the y-coordinate of the upper-left corner.</summary>
        Public Top As Int32
        ''' <summary>Specifies the x-coordinate of the lower-right corner.</summary>
        Public Right As Int32
        ''' <summary>Specifies the y-coordinate of the lower-right corner.</summary>
        Public Bottom As Int32
    End Structure

    ''' <summary>
    ''' Places the form at the top-left of the primary screen's working area, at its full height,
    ''' and selects the first row's price cell. If the grid has no row 0, that selection throws and
    ''' the empty `Catch` ignores it.
    ''' </summary>
    Private Sub Form_Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            Me.Left = My.Computer.Screen.WorkingArea.X
            Me.Top = My.Computer.Screen.WorkingArea.Y
            Me.Height = My.Computer.Screen.WorkingArea.Size.Height
            DGV.Rows(0).Cells("NeuerKurs").Selected = True

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs after binding, so `.Columns` already holds the bound columns when they are hidden and
    ''' reordered. The two button columns are appended unbound, after the bound ones.
    ''' </summary>
    Private Sub DGV_einrichten()
        With DGV
            'Standard Einstellung für das ganze Grid
            .RowTemplate.Height = 22
            .GridColor = SystemColors.Control
            .StandardTab = False
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .RowHeadersVisible = False     ' remove the left column of the grid
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing 'Visual effect was unpleasant; there is a better way to do this but this suffices
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing 'again...unpleasant.
            .ShowCellToolTips = False


            ' Every bound column starts hidden. Helper columns such as `txt_UrlWPInfo` and
            ' `txt_KennNr` stay invisible but remain readable from the click handler.
            For Each c1 As Windows.Forms.DataGridViewColumn In .Columns
                c1.Visible = False
            Next

            With .Columns.Item("txt_ISIN")
                .DisplayIndex = 0
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "ISIN"
                .ReadOnly = True
            End With

            With .Columns.Item("txt_Bezeichnung")
                .DisplayIndex = 1
                .Visible = True
                .Width = 150
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .ReadOnly = True
            End With

            With .Columns.Item("dbl_aktKurs")
                .ReadOnly = True
                .DisplayIndex = 2
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "bish. Kurs"
                .ReadOnly = True
            End With

            With .Columns.Item("txt_waehrungskuerzel")
                .ReadOnly = True
                .DisplayIndex = 3
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Whrg"
                .ReadOnly = True
            End With

            ' The only editable column. Its selection colours stand out from the read-only cells.
            With .Columns.Item("NeuerKurs")
                .ReadOnly = False
                .DisplayIndex = 4
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "neuer Kurs"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .DefaultCellStyle.SelectionBackColor = SystemColors.Info
                .DefaultCellStyle.SelectionForeColor = Color.Black
            End With

            ' Declared `As Object`, so `Name`, `HeaderText` and `text` are set through late
            ' binding, which ignores the case of member names.
            Dim ButtonColumn As Object = New DataGridViewButtonColumn
            ButtonColumn.Name = "www"
            ButtonColumn.HeaderText = "www"
            Dim colIndex3 As Integer = DGV.Columns.Add(ButtonColumn)
            With .Columns.Item("www")
                .DisplayIndex = 5
                .Visible = True
                .Width = 40
                .SortMode = DataGridViewColumnSortMode.NotSortable
                ' Fill mode makes both button columns share whatever width the fixed-width columns
                ' leave.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            Dim ButtonColumn1 As Object = New DataGridViewButtonColumn
            ButtonColumn1.Name = "paste"
            ButtonColumn1.HeaderText = "einfügen"
            ButtonColumn1.text = "paste"
            Dim colIndex4 As Integer = DGV.Columns.Add(ButtonColumn1)
            With .Columns.Item("paste")
                .DisplayIndex = 6
                .Visible = True
                .Width = 50
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

        End With

    End Sub

    ''' <summary>
    ''' `CellContentClick` fires when a button cell's button is clicked. Clicks in any other column
    ''' are filtered out below.
    ''' </summary>
    Private Sub DGV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellContentClick

        Dim RowIndex As Integer
        ' Header clicks report index -1 and are ignored.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
        If Not (e.ColumnIndex = DGV.Columns("www").Index) And Not (e.ColumnIndex = DGV.Columns("paste").Index) Then Exit Sub

        RowIndex = e.RowIndex

        If e.ColumnIndex = DGV.Columns("www").Index Then

            ' Selects the price cell first, so the row's price is ready to type once the page has
            ' been looked at.
            DGV.Rows(RowIndex).Cells("NeuerKurs").Selected = True
            URL = DGV.Rows(RowIndex).Cells("txt_UrlWPInfo").Value
            ' A row without a URL template only beeps.
            If Trim(URL) = "" Then Beep() : Exit Sub

            ' Each placeholder is replaced by a field of the same row. For example, a template
            ' ending `?q=#isin#` with ISIN `XY123` ends `?q=XY123`. `#symbol3#` is filled from
            ' `txt_WPKZ1`, `#symbol1#` from `txt_WPKZ2` and `#symbol2#` from `txt_WPKZ3`.
            URL = URL.Replace("#isin#", DGV.Rows(e.RowIndex).Cells("txt_ISIN").Value)
            URL = URL.Replace("#kennnr#", DGV.Rows(e.RowIndex).Cells("txt_KennNr").Value)
            URL = URL.Replace("#symbol3#", DGV.Rows(e.RowIndex).Cells("txt_WPKZ1").Value)
            URL = URL.Replace("#symbol1#", DGV.Rows(e.RowIndex).Cells("txt_WPKZ2").Value)
            URL = URL.Replace("#symbol2#", DGV.Rows(e.RowIndex).Cells("txt_WPKZ3").Value)

            Dim myProcess As System.Diagnostics.Process

            Try
                ' Provide a URL as the argument to Start(),
                ' the default browser will open and navigate to that site
                myProcess = Class_InternetInfo.AmDesktopOeffnen(URL)

            Catch ex As Exception
                ' Failures to open the page are reported through `Class_Fehler`, tagged with this
                ' form and handler.
                Class_Fehler.Fehler(ex, "Form_KurseManuell > DGV_CellContentClick")
            End Try

        End If

        If e.ColumnIndex = DGV.Columns("paste").Index Then
            'Try to paste clipboard to cell
            Try
                If Clipboard.ContainsText Then

                    Dim doubleValue As Double
                    ' `Double.TryParse` uses the current culture, so under German settings `12,34`
                    ' becomes 12.34. Text that does not parse leaves the cell unchanged.
                    If Double.TryParse(Clipboard.GetText, doubleValue) = True Then
                        DGV.Rows(RowIndex).Cells("NeuerKurs").Value = doubleValue
                    End If

                End If

            Catch ex As Exception
                ' A clipboard error only produces a beep.
                Beep()
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Keeps focus in the price cell until its text is empty or is a number of at least zero.
    ''' </summary>
    Private Sub grid_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.Rows(e.RowIndex).IsNewRow Then Exit Sub

        If e.ColumnIndex = DGV.Columns("NeuerKurs").Index Then
            ' Empty text is accepted, so a row can be left without a new price.
            If e.FormattedValue = "" Then Exit Sub

            Dim outValue As Double
            Dim canBeaNumber As Boolean

            ' Under German settings `-1` and `abc` both fail here: the first for being negative,
            ' the second for not parsing. Setting `e.Cancel` keeps the editor open until the user
            ' corrects the entry or presses Esc.
            canBeaNumber = Double.TryParse(e.FormattedValue.ToString, outValue)
            If canBeaNumber = False OrElse outValue < 0 Then
                e.Cancel = True
                MessageBox.Show("Der Kurs muss eine Zahl sein und größer oder gleich 0." & vbNewLine & _
                "Drücken Sie nach der Bestätigung dieses Dialoges die Taste [Esc] um die Eingabe abzubrechen.", "Eingabefehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub grid_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellEndEdit
        ' Clears any error text on the row once editing of a cell ends.
        DGV.Rows(e.RowIndex).ErrorText = ""
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Discards the uncommitted cell edit. The form then drops its reference to the table
        ' wrapper and reports a cancel.
        DGV.CancelEdit()
        oTWP = Nothing
        Result = M_Prog.eAenderArt.Abbruch
        ' Hiding instead of closing keeps the form object alive for `Get_result`.
        Hide()
    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but_OK.Click

        Try
            Me.TopMost = False
            ' Commits the cell still being edited into the bound data source before OK is
            ' reported. If this throws, the error is shown and the form stays open with `Result`
            ' unchanged.
            DGV.EndEdit()
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Exit Sub
        End Try

        Result = M_Prog.eAenderArt.OK
        Hide()

    End Sub

End Class
