''' <summary>
''' Lets the user mark the current customer's asset entries as not counted, then writes those flags
''' back to the VermVerb table. On load, a Class_VV_Datenerhebung instance is initialised. Its DV
''' view is bound to the grid, and its DT_GL texts fill a checkable list. The two buttons either
''' clear the flag on every grid row or flag every row except those whose byt_Verwendung matches a
''' checked list position. OK copies the flags into freshly queried rows and saves them; Result
''' becomes OK only after a successful save.
''' </summary>
Public Class Form_Uebersicht_Nicht_Mitzaehlen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defaults to Abbruch, so closing through cancel, the window box or a failed save leaves the
    ''' caller with no change reported.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    ''' <summary>
    ''' Supplies both the grid rows (DV) and the list texts (DT_GL), so it must be initialised in
    ''' Load before either is read.
    ''' </summary>
    Private ovv As New Class_VV_Datenerhebung()

    Private ToolTip1 As New ToolTip

    Private Sub Form_Uebersicht_Nicht_Mitzaehlen_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The tooltip is created in code rather than as a designer component, so it is released
        ' together with the form here.
        ToolTip1.Dispose()
    End Sub

#Region "Form & Controls"

    Private Sub Form_Uebersicht_Nicht_Mitzaehlen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initialisierung
        ovv.A_Initialisierung(System.Guid.Empty, 0, False, False, True, 3, False, True, 2, 0, True) ' IDKunde, Jahr, Datenerhebung, Eingabemaske, Ausgabemaske, AnzeigeArtAktien, 
        ' Kommafreie_Zahlen, NurGeerbtesVermögen, 
        ' NurVermögenVonLebenden, jn__NurUeberlaengeHaltende

        ' Gegenstück zu Form_load (übernommen aus Class_VV_Datenerhebung)
        DGV.DataSource = ovv.DV
        ' Must run after DataSource is set, because the setup looks columns up by name. Before
        ' binding those lookups return Nothing and the property assignments would throw.
        Call DataGridView_Einrichten()
        Call DatenInListView_Einlesen()

    End Sub
    Private Sub DataGridView_Einrichten()
        With DGV
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = True

            ' Hides every bound column first, so only the six configured below appear. ID,
            ' byt_Verwendung and lon_Art stay available as hidden data.
            For Each oZelle As System.Windows.Forms.DataGridViewColumn In .Columns
                oZelle.Visible = False
            Next

            Dim sp As DataGridViewColumn


            ' The only editable column. Checkbox edits flow through the binding into ovv.DV, which
            ' is what but_OK later reads.
            sp = .Columns("JN__NichtMitzaehlen")
            sp.DisplayIndex = 0
            sp.Visible = True
            sp.Width = 40
            sp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            sp.HeaderText = "" ' "Nicht mitzählen"
            sp.ReadOnly = False
            sp = Nothing

            sp = .Columns("txt_Bezeichnung")
            sp.DisplayIndex = 1
            sp.Visible = True
            sp.Width = 200
            sp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            sp.HeaderText = "Vermögen"
            sp.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            sp.ReadOnly = True
            sp = Nothing

            sp = .Columns("txt_Vertragsnummer")
            sp.DisplayIndex = 2
            sp.Visible = True
            sp.Width = 100
            sp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            sp.HeaderText = "Nr" ' "Kontonummer" 
            sp.ReadOnly = True
            sp = Nothing

            sp = .Columns("byt_Eigentuemer")
            sp.DisplayIndex = 3
            sp.Visible = True
            sp.Width = 30
            sp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            sp.HeaderText = "VI"
            sp.ReadOnly = True
            sp = Nothing

            sp = .Columns("txt_Kurzbezeichnung")
            sp.DisplayIndex = 4
            sp.Visible = True
            sp.Width = 70
            sp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            sp.HeaderText = "VP" ' "Tresornummer"
            sp.ReadOnly = True
            sp = Nothing


            sp = .Columns("wae_WertAktuell")
            sp.DisplayIndex = 5
            sp.Visible = True
            sp.Width = 100
            sp.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            sp.HeaderText = "Wert"
            sp.DefaultCellStyle.Format = "n"
            sp.ReadOnly = True
            sp = Nothing

            ' Sorts by the hidden lon_Art column, so grid row order need not match the underlying
            ' table order.
            .Sort(.Columns("lon_Art"), System.ComponentModel.ListSortDirection.Ascending)

        End With


    End Sub

    Public Sub DatenInListView_Einlesen()
        ' Erstmal löschen:
        LiV.Items.Clear()
        Dim LiVIt As ListViewItem
        Try
            LiV.BeginUpdate()
            ' ein ListViewItem pro Zeile hinzufügen
            Dim intDTZeile As Int32
            Dim intDTLetzteZ As Int32 = ovv.DT_GL.Rows.Count - 1

            ' Starts at 1, so the first DT_GL row is never listed. List index k therefore stands
            ' for DT_GL row k+1, which is why Button2_Click compares sp.Index + 1.
            For intDTZeile = 1 To intDTLetzteZ
                LiVIt = New ListViewItem(ovv.DT_GL.Rows(intDTZeile)("Gliederung_Text").ToString)
                LiV.Items.Add(LiVIt)
            Next
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex)
        Finally
            ' Runs even after an error, so every BeginUpdate is paired with an EndUpdate.
            LiV.EndUpdate()
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' alle abwählen

        For i As Int32 = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("JN__NichtMitzaehlen").Value = False
        Next

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' setzen

        Dim intAusgewaehltInListe As Integer = 0
        For Each sp As System.Windows.Forms.ListViewItem In LiV.Items
            If sp.Checked Then intAusgewaehltInListe += 1
        Next
        ' When nothing is checked, a tooltip shows for 2000 ms and no row is touched. Without this
        ' exit, every row would be flagged.
        If intAusgewaehltInListe = 0 Then
            ToolTip1.ToolTipTitle = "Es wurde nichts gewählt."
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
            ToolTip1.Show(" ", LiV, 0, 0, 2000)
            Exit Sub
        Else
            ' First flags every row, then clears the flag on matching rows. In the end only rows
            ' of the checked groups are counted.
            For i As Int32 = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("JN__NichtMitzaehlen").Value = True
            Next
            For Each sp As ListViewItem In LiV.Items
                If sp.Checked Then
                    For i As Int32 = 0 To DGV.Rows.Count - 1
                        ' Rows with a null byt_Verwendung are skipped and so stay flagged.
                        If Not IsDBNull(DGV.Rows(i).Cells("byt_Verwendung").Value) Then
                            ' For example, if list items 0 and 2 are checked, rows with
                            ' byt_Verwendung 1 or 3 get False.
                            If (sp.Index + 1) = DGV.Rows(i).Cells("byt_Verwendung").Value Then DGV.Rows(i).Cells("JN__NichtMitzaehlen").Value = False
                        End If
                    Next
                End If
            Next
        End If


    End Sub
#End Region


#Region "Buttons unten"
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

        Dim oDB As New Class_DBTabelle("VermVerb", M_Prog.oDB.Conn)
        ' Loads only ID and the flag for the customer in M_Prog.IDKunde, building the GUID literal
        ' into the query text.
        oDB.DT_aus_DB_fuellen("Select ID, jn__NichtMitzaehlen FROM VermVerb WHERE ID__idKunde={Guid {" & M_Prog.IDKunde.ToString & "}}", False)
        For Each DTZeile As System.Data.DataRow In oDB.Get_DT.Rows

            ' Matches rows by comparing IDs as strings. A stored row with no match in DV keeps its
            ' current flag.
            For intDVZeile As Int32 = 0 To ovv.DV.Count - 1
                If DTZeile("ID").ToString = ovv.DV(intDVZeile)("ID").ToString Then
                    DTZeile("jn__NichtMitzaehlen") = ovv.DV(intDVZeile)("jn__NichtMitzaehlen")
                End If
            Next
        Next
        Try
            ' If saving fails, the error is reported and the method exits, so the form stays open
            ' and Result remains Abbruch.
            oDB.Daten_Speichern_in_DB()
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Uebersicht Nicht Mitzaehlen > But_OK")
            Exit Sub
        End Try


        ' This is only reached when saving succeeded.
        Result = M_Prog.eAenderArt.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without saving. Flags edited in ovv.DV are discarded and Result keeps its Abbruch
    ''' default.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Abbrechen
        Me.Close()
    End Sub
#End Region

End Class
