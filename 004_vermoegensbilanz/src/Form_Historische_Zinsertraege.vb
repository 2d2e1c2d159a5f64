''' <summary>
''' Lists the income records linked to one contract in a read-only grid and lets the user add,
''' change or delete them through Form_ErtragZins dialogs. Aufruf must run first: it stores the
''' contract ID, owner byte, account number, institution text and institution ID, then builds the
''' grid, and every dialog later gets those same values. Rows come from table EinAusEinzeln through
''' one Class_DBTabelle kept in oErtrag_Liste, which is created and filled on the first load and
''' refreshed on later ones. The buttons and context menu items for new, change and delete, plus a
''' double-click for change, each lead to one shared routine, and that routine reloads the list
''' unless the dialog returns Abbruch.
''' </summary>
Public Class Form_Historische_Zinsertraege
  Private ID_Vertrag As Guid
  Private txt_sKontoNr As String
  Private txt_sKi As String
  Private ID__idKI As Guid
  Private byt_Inhaber As Byte

  Private oErtrag_Liste As Class_DBTabelle

  Public Sub Aufruf(ByVal ID_Vertrag1 As Guid, _
                    ByVal byt_Inhaber As Byte, _
                    ByVal txt_sKontoNr As String, _
                    ByVal txt_sKi As String, _
                    ByVal ID__idKI As Guid)
    ' The contract ID must be set before the grid is built, because the first data load filters on
    ' it.
    ID_Vertrag = ID_Vertrag1
    Me.byt_Inhaber = byt_Inhaber
    Me.txt_sKontoNr = txt_sKontoNr
    Me.txt_sKi = txt_sKi
    Me.ID__idKI = ID__idKI

    DGV_Ertraege_Einrichten()
  End Sub

  Private Sub DGV_Ertraege_Einrichten()
    With DGV_Ertraege
      .RowTemplate.Height = 19
      .GridColor = SystemColors.Control    'Rasternetzfarbe in DataGridView
      .StandardTab = True                  'Tabnavigation nur in den Zellen
      .ReadOnly = True                     'Nur Darstellung
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect  'Zeilenweise Selektion
      .RowHeadersVisible = False
      .MultiSelect = False
      .BorderStyle = BorderStyle.Fixed3D
      .AllowUserToResizeColumns = True
      .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
      .AllowUserToResizeRows = False
      .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
      .ShowCellToolTips = False
      .AllowUserToResizeColumns = False  'Keine Größenveränderung der Spalten-----------------------------------------

      '------------------------------------------------------
      Daten_laden_Ertraege_Liste()
      ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
      ' window is made first.
      Dim Fenster As IntPtr = .Handle
      .DataSource = Get_DT_Ertraege

      Dim DGVSpalte As DataGridViewColumn
      ' Every bound column, including txt_waehrung, is hidden first, so only the columns switched
      ' on below are shown.
      For Each DGVSpalte In .Columns
        DGVSpalte.Visible = False
      Next
      With .Columns("ID")
        .DisplayIndex = 0
        .Visible = False
        .HeaderText = "ID" 'Überschrift in der ersten Zeile
      End With

      With .Columns("dat_Datum")
        .DisplayIndex = 1
        .Visible = True
        .Width = 80
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        .HeaderText = "Datum"
        .SortMode = DataGridViewColumnSortMode.Automatic
        .DefaultCellStyle.Format = "dd.MM.yyyy"
      End With

        'Bezeichnung-------------------------------------------------
        With .Columns("txt_Bezeichnung")
          ' With Fill this column takes up whatever width the fixed-width columns leave over.
          .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
          .DisplayIndex = 2
          .Visible = True
          .Width = 200
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
          .HeaderText = "Bezeichnung"
          .SortMode = DataGridViewColumnSortMode.Automatic  'kann man auf den Tabellenheader klicken, um zu sortieren
        End With

        'Brutto-Preis------------------------------------------------
        With .Columns("wae_Brutto")
          .DisplayIndex = 4
          .Visible = True
          .Width = 80
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
          .DefaultCellStyle.Format = "n" 'Formatvorlage für die Anzeige der Zahlen
          .HeaderText = "Brutto"
          .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        'Netto-Preis------------------------------------------------
        With .Columns("wae_Netto")
          .DisplayIndex = 5
          .Visible = True
          .Width = 80
          .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
          .DefaultCellStyle.Format = "n" 'Formatvorlage für die Anzeige der Zahlen
          .HeaderText = "Netto"
          .SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        ' Binding can leave the first row selected, so it is cleared and no record is targeted
        ' until the user picks one.
        .ClearSelection()
      End With
    End Sub

    Private Sub DGV_ertraege_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_Ertraege.CellMouseDown
      ' A right-click selects the row under the pointer, so the context menu commands act on that
      ' row rather than on the previous selection.
      If e.Button = Windows.Forms.MouseButtons.Right Then
        Try
          ' A click on the header row gives RowIndex -1, and Rows(-1) throws, so that exception is
          ' swallowed and nothing is selected.
          DGV_Ertraege.Rows(e.RowIndex).Selected = True
        Catch ex As Exception

        End Try

      End If
    End Sub
    '------------------------------------------------------------------------------------------------------------

    Private Sub But_ErtragNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Neu.Click
      Ertrag_Neu_Dialog()
    End Sub
    Private Sub TSMI_ErtragNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NeuToolStripMenuItem.Click
      Ertrag_Neu_Dialog()
    End Sub
    Private Sub Ertrag_Neu_Dialog()
    Dim frm As New Form_ErtragZins

    'Neu, Aufruf: DialogTyp, WaehrungKuerzel, Herkunft
    frm.AufrufNEU(Me.ID_Vertrag, "Zinsertrag", "EUR", "bv", Me.byt_Inhaber, Me.txt_sKontoNr, Me.txt_sKi, Me.ID__idKI)

      ' Anything other than Abbruch means the data may have changed, so the grid's table is
      ' reloaded.
      If frm.Result <> M_Prog.eAenderArt.Abbruch Then
        Daten_laden_Ertraege_Liste()
      End If


      ' The dialog is closed and disposed only after its Result has been read.
      frm.Close()
      frm.Dispose()
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
      Ertraege_Aendern()
    End Sub

    Private Sub AendernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AendernToolStripMenuItem.Click
      Ertraege_Aendern()
    End Sub

    Private Sub DGV_Ertraege_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Ertraege.CellDoubleClick
      ' The check skips double-clicks on the header row, whose RowIndex is -1.
      If e.RowIndex > -1 Then
        Ertraege_Aendern()
      End If
    End Sub
    Private Sub Ertraege_Aendern()
    Dim frm As Form_ErtragZins
    ' The helper returns Guid.Empty when no row is selected, and the check below relies on that.
    Dim ID_Ertraege As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV_Ertraege)

    'Falls nichts angeklickt wurde
    If ID_Ertraege = Guid.Empty Then
        Exit Sub
      End If

    frm = New Form_ErtragZins
    ' Unlike the new-record dialog, this one gets the ID of the selected income record and the
    ' mode Aendern.
    frm.Aufruf(ID_Ertraege, M_Prog.eAenderArt.Aendern, "Bausparvertrag", "bv", Me.byt_Inhaber, Me.txt_sKontoNr, Me.txt_sKi, Me.ID__idKI)
    'Datensatz geändert? Dann Ertraege_Daten aktualisieren!
    If frm.Result <> M_Prog.eAenderArt.Abbruch Then
      Daten_laden_Ertraege_Liste()
    End If

    frm.Close()
    frm.Dispose()
  End Sub


    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
      Ertraege_Loeschen()
    End Sub
    Private Sub LoeschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoeschenToolStripMenuItem.Click
      Ertraege_Loeschen()
    End Sub
    Private Sub Ertraege_Loeschen()
    Dim frm As Form_ErtragZins
    Dim ID_Ertraege As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV_Ertraege)
    'Falls nichts angeklickt wurde
    If ID_Ertraege = Guid.Empty Then
      Exit Sub
    End If

    frm = New Form_ErtragZins
    ' Deletion runs inside the dialog in Loeschen mode, so this form only refreshes afterwards if
    ' the dialog was not cancelled.
    frm.Aufruf(ID_Ertraege, M_Prog.eAenderArt.Loeschen, "Bausparvertrag", "bv", Me.byt_Inhaber, Me.txt_sKontoNr, Me.txt_sKi, Me.ID__idKI)

    If frm.Result <> M_Prog.eAenderArt.Abbruch Then
      Daten_laden_Ertraege_Liste()
    End If

    frm.Close()
    frm.Dispose()
  End Sub

  '------------------------------------------------------------------------------------
  Private ReadOnly Property Get_DT_Ertraege() As Object
    Get
      ' This lazy load lets the property be used even if the list has not been loaded yet.
      If oErtrag_Liste Is Nothing Then
        Daten_laden_Ertraege_Liste()
      End If
      Return oErtrag_Liste.Get_DT
    End Get
  End Property
  ''' <summary>
  ''' The first call creates the table object and runs the query; every later call only refreshes
  ''' that same object, so the grid's DataSource stays valid.
  ''' </summary>
  Private Sub Daten_laden_Ertraege_Liste()
    If oErtrag_Liste Is Nothing Then
      oErtrag_Liste = New Class_DBTabelle("EinAusEinzeln", M_Prog.oDB.Conn)
      ' The contract Guid is placed in the SQL as a {Guid {...}} literal, so an ID such as
      ' 1a2b3c4d-0000-0000-0000-000000000001 becomes {Guid
      ' {1a2b3c4d-0000-0000-0000-000000000001}}. Only rows with jn__einaus true are read, sorted
      ' by date.
      oErtrag_Liste.DT_aus_DB_fuellen("SELECT ID, dat_datum, txt_Bezeichnung, txt_waehrung, wae_Brutto, wae_Netto FROM EinAusEinzeln WHERE id__idFremd = {Guid {" & ID_Vertrag.ToString & "}} AND jn__einaus=true ORDER BY dat_Datum", False)
    Else
      oErtrag_Liste.DT_aus_DB_Aktualisieren()
    End If
  End Sub
End Class
