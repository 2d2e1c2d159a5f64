' Lets the user type new values or balances for a customer's contracts into a grid and then saves
' them. Form_Load binds the grid to the DataView of cVV, and DGV_einrichten shows seven of its
' columns, of which only NeuerWert is styled for input. CellValidating rejects entries that are
' not numbers, and negative numbers except on Girokonto rows. The OK click reclassifies Girokonto
' rows by the sign of their new value, writes EUR rows through oT_update into VermVerb, and hands
' non-EUR rows to Class_Bargeld or Class_Girokonto. The caller reads Result after the form closes.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridView


Public Class Form_Kurserfassung
    ''' <summary>
    ''' Stays Abbruch unless the OK click runs to the end, so closing the window any other way
    ''' reports a cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private cVV As New Class_VV_Datenerhebung
    ''' <summary>
    ''' In But_OK_Click this is filled by a SELECT on VermVerb, changed row by row, and written back
    ''' with Daten_Speichern_in_DB.
    ''' </summary>
    Private oT_update As New Class_DBTabelle("Vertrag", M_Prog.oDB.Conn)
    Private dtKto As DataTable


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The grid is bound to cVV.DV right after this call, so initialisation has to come first.
        Me.cVV.A_Initialisierung(System.Guid.Empty, 0, False, False, True, _
                        3, True, True, 0, 7, True)

        ' Sorting on byt_bKategorie means a row moves in the view when the OK click changes its
        ' category.
        Me.cVV.DV.Sort = "byt_bKategorie, lon_Art,  txt_Firma1"
        Me.DataGridView1.DataSource = Me.cVV.DV

        DGV_einrichten()
    End Sub

    Private Sub Form_Kurserfassung_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Rows(0) throws on an empty grid, and the empty Catch only means no cell is
            ' preselected.
            Me.DataGridView1.Rows(0).Cells("NeuerWert").Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Daten_herrichten()
    End Sub
    Private Sub DGV_einrichten()

        Try
            DataGridView1.RowHeadersWidth = 36
            With Me.DataGridView1
                Dim eSpalte As DataGridViewColumn
                ' Every bound column is hidden first, so only the seven set up below are visible,
                ' whatever columns the view brings.
                For Each eSpalte In Me.DataGridView1.Columns
                    eSpalte.Visible = False
                Next

                With .Columns("txt_Bezeichnung")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = True
                    ' Giving selected cells the same colours as unselected ones keeps read-only
                    ' columns from looking selected; only NeuerWert shows a selection colour.
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .HeaderText = "Bezeichnung"
                    .Visible = True
                    .DisplayIndex = 0
                End With

                With .Columns("txt_Vertragsnummer")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .HeaderText = "KontoNr"
                    .Visible = True
                    .DisplayIndex = 1
                End With

                With .Columns("txt_Kurzbezeichnung")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = True
                    .Width = 70
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .HeaderText = "bei"
                    .Visible = True
                    .DisplayIndex = 2
                End With

                With .Columns("Inhaber")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = True
                    .Width = 25
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .HeaderText = "VI"
                    .Visible = True
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .DisplayIndex = 3
                End With

                With .Columns("wae_WertAktuell")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "n"
                    .HeaderText = "Wert/Stand"
                    .Visible = True
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .DisplayIndex = 4
                End With

                With .Columns("Waehrung")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = False
                    .Width = 40
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderText = "Whrg"
                    .Visible = True
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .DisplayIndex = 5
                End With

                With .Columns("NeuerWert")
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = False
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "n"
                    .HeaderText = "Neu:"
                    .Visible = True
                    .DefaultCellStyle.BackColor = SystemColors.Window
                    .DefaultCellStyle.SelectionBackColor = SystemColors.Info
                    .DefaultCellStyle.SelectionForeColor = Color.Black
                    .DisplayIndex = 6
                End With

            End With

        Catch ex As Exception
            ' A column name missing from the view makes Columns(...) return Nothing, which throws
            ' here, so the form shows the error and closes instead of showing a half-configured
            ' grid.
            Fehler(ex)
            Me.Close()
        End Try

    End Sub

    Private Sub grid_CellValidating(ByVal sender As Object, ByVal eV As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
    Handles DataGridView1.CellValidating
        Dim dbl As Double
        Dim b As Boolean

        ' The new-row placeholder carries no data and is not checked.
        If DataGridView1.Rows(eV.RowIndex).IsNewRow Then Return
        If eV.ColumnIndex = Me.DataGridView1.Columns("NeuerWert").Index Then
            ' An empty entry is accepted, and the OK click later skips that row because IsNumeric
            ' fails.
            If eV.FormattedValue = "" Then
                DataGridView1.Rows(eV.RowIndex).ErrorText = ""
                Return
            End If
            ' Parsing uses the current culture, so the decimal separator follows the system
            ' settings.
            b = Double.TryParse(eV.FormattedValue.ToString, dbl)
            ' Example: "-50" on a row whose Bezeichnung starts with "Sparbuch" is rejected, on
            ' "Girokonto Haupt" it is accepted, and "abc" is rejected on any row. Setting Cancel
            ' keeps the focus in the cell until a valid value is entered or Esc is pressed.
            If b = False OrElse _
                (Not DataGridView1.Rows(eV.RowIndex).Cells("txt_Bezeichnung").Value.ToString.StartsWith("Girokonto") And dbl < 0.0) Then
                eV.Cancel = True
                MessageBox.Show("Wert/Stand muss eine Zahl sein und größer oder gleich 0 (außer bei Girokonten)." & vbCrLf & _
                    "Drücken Sie nach der Bestätigung dieses Dialoges die Taste [Esc] um die Eingabe abzubrechen.", "Eingabefehler", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub
    ''' <summary>
    ''' An attached handler, even an empty one, stops the grid from showing its default DataError
    ''' dialog.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
    End Sub
    Private Sub datagridview1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DataGridView1.CellValidated
        Me.DataGridView1.Rows(e.RowIndex).ErrorText = ""
    End Sub
    Private Sub grid_CellEndEdit(ByVal sender As Object, ByVal eV As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(eV.RowIndex).ErrorText = ""
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Dim SQL As String
        Dim i As Int32
        Dim v As DataRow
        Dim bk As Class_Bargeld
        Dim gk As Class_Girokonto

        Try
            ' Commits any cell still being edited so that NeuerWert in the DataView holds the
            ' typed value. If the commit fails, nothing is saved.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
            Fehler(ex)
            Exit Sub
        End Try


        Try
            ' Prüfen, ob der neue Stand eines Girokontos negativ ist. Dann zu den Krediten buchen.

            Dim aktVR As DataRowView = Nothing
            ' Taken as a snapshot because changing byt_bKategorie reorders the sorted view, and
            ' indexing the live view while changing rows could skip or repeat rows.
            Dim zeilen(Me.cVV.DV.Count - 1) As DataRowView
            Me.cVV.DV.CopyTo(zeilen, 0)

            For i = 0 To zeilen.Length - 1
                aktVR = zeilen(i)
                If aktVR("txt_Bezeichnung").ToString.StartsWith("Girokonto") Then
                    ' A row left empty keeps its category.
                    If Not IsNumeric(aktVR("NeuerWert")) Then Continue For
                    ' Example: -300 becomes NeuerWert 300 with jn__VermFord False and category 22,
                    ' "sonstige Kredite und Darlehen". Zero or a positive value sets category 2,
                    ' "Bankguthaben", with jn__VermFord True.
                    If aktVR("NeuerWert") < 0 Then
                        aktVR("jn__VermFord") = False
                        aktVR("NeuerWert") = aktVR("NeuerWert") * -1
                        aktVR("txt_Kategorie") = "sonstige Kredite und Darlehen"
                        aktVR("byt_bKategorie") = 22
                    Else
                        aktVR("jn__VermFord") = True
                        aktVR("txt_Kategorie") = "Bankguthaben"
                        aktVR("byt_bKategorie") = 2
                    End If

                End If
            Next

            'Pro Vertrag den NeuerWert als WertAktuell speichern.
            SQL = " SELECT ID, txt_Kategorie, byt_bKategorie, txt_Bezeichnung, txt_KontoNr, jn__VermFord, wae_WertAktuell, dat_Wertdatum "
            SQL &= " FROM VermVerb "
            ' The {Guid {...}} literal is the Jet/Access way to compare a GUID column. The loaded
            ' rows are limited to the current customer and leave out the two excluded categories.
            SQL &= " WHERE txt_Kategorie<>'Immobiliendarlehen' " & _
                " And txt_Kategorie<>'Wertpapiere' " & _
                " AND ID__idKunde={Guid {" & IDKunde.ToString & "}} "

            Call Me.oT_update.DT_aus_DB_fuellen(SQL, False)

            ' Rows are matched by ID with a nested scan. Only rows in EUR are copied into the
            ' table, together with the category set above and today's date.
            For i = 0 To Me.cVV.DV.Count - 1
                aktVR = Me.cVV.DV(i)
                For Each v In Me.oT_update.Get_DT.Rows
                    If aktVR("ID") = v("ID") AndAlso _
                        aktVR("Waehrung") = "EUR" Then
                        If IsNumeric(aktVR("NeuerWert")) Then
                            v("wae_WertAktuell") = aktVR("NeuerWert")
                            v("jn__VermFord") = aktVR("jn__VermFord")
                            v("txt_Kategorie") = aktVR("txt_Kategorie")
                            v("byt_bKategorie") = aktVR("byt_bKategorie")
                            v("dat_WertDatum") = System.DateTime.Today.Date
                        End If
                    End If
                Next
            Next

            ' EUR changes go to the database in one save, before any non-EUR row is handled. An
            ' exception in the later loop therefore leaves these changes stored.
            Call oT_update.Daten_Speichern_in_DB()

            For i = 0 To Me.cVV.DV.Count - 1
                aktVR = Me.cVV.DV(i)

                For Each v In Me.oT_update.Get_DT.Rows
                    ' This second scan uses the loaded table only to confirm that the contract
                    ' belongs to the loaded set. Rows with an empty ID are not passed on.
                    If aktVR("ID") = v("ID") AndAlso _
                        aktVR("Waehrung") <> "EUR" AndAlso _
                        CType(aktVR("ID"), Guid) <> Guid.Empty Then

                        If IsNumeric(aktVR("NeuerWert")) Then
                            ' Dialog type 3 saves by the row's ID and type 2 by its IDV. Any other
                            ' type leaves the non-EUR value unsaved.
                            Select Case aktVR("byt_Dialog")
                                Case 3
                                    bk = New Class_Bargeld
                                    bk.Neuen_Kontostand_speichern(CType(aktVR("ID"), Guid), CDbl(aktVR("NeuerWert")), Today.Date)
                                    bk = Nothing
                                Case 2
                                    gk = New Class_Girokonto
                                    gk.Neuen_Kontostand_speichern(CType(aktVR("IDV"), Guid), CDbl(aktVR("NeuerWert")), Today.Date)
                                    gk = Nothing
                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' On error the form stays open and Result keeps its current value.
            Fehler(ex, "Form_Schnellerfassung > OK")
            Exit Sub
        End Try


        Result = M_Prog.eAenderArt.OK
        ' Any edit still open is discarded so closing does not fire validation again.
        Me.DataGridView1.CancelEdit()
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.DataGridView1.CancelEdit()
        Me.Close()
    End Sub

    Private Sub Button_OnlineKontoManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles but_OnlineKontoManager.Click
    End Sub

    Private Sub but_KontoStandOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_KontoStandOnline.Click

    End Sub
    Private Sub KontostaendeInDgvSchreiben()
    End Sub

    ''' <summary>
    ''' Returns True when two account numbers match once spaces and leading zeros are removed and
    ''' case is ignored, and returns False on any exception. Example: "00 12 34" and "1234" both
    ''' become "1234" and match. "000" and "0" both become empty and also match.
    ''' </summary>
    Private Function KtoVgl(ByVal s1 As String, ByVal s2 As String) As Boolean
        Dim K1, K2 As String
        K1 = "" : K2 = ""
        K1 = s1 : K2 = s2
        Try
            'Nicht benötigte Zeichen entfernen, Groß-klein-Buchstaben angleichen, damit die Vergleiche gelingen.
            K1 = Replace(K1, " ", "")
            K2 = Replace(K2, " ", "")

            If Not K1 Is Nothing Then
                While K1.StartsWith("0")
                    K1 = K1.Substring(1)
                End While
            End If

            If Not K2 Is Nothing Then
                While K2.StartsWith("0")
                    K2 = K2.Substring(1)
                End While
            End If

            K1 = LCase(K1) : K2 = LCase(K2)

            If K1 = K2 Then Return True Else Return False
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class
