' Shows a person's income and expense entries for a chosen range of years in a ListView, and can
' export them to Excel. Aufruf fills the year and person combos, clears the Start flag and calls
' Tabelle_Einlesen. Tabelle_Einlesen builds MyTableEinAusReal from one Class_EinAus_Umsaetze run
' per year. UmsatzListeAnzeigen then turns that table into list rows, and
' AktuelleZeileErmittelnUndSelectieren selects the row nearest today. The Excel export reads the
' same shared table, and changing the person or the checkbox repeats the load.
Imports System.ComponentModel

''' <summary>
''' Ausgelagert aus Form_Umsatzliste: darstellung mit ListView
''' </summary>
''' <remarks></remarks>
Public Class Form_EinAus_Umsatzliste2


    ''' <summary>
    ''' Stays True until Aufruf has filled the combos. While it is True, the change handlers and
    ''' UmsatzListeAnzeigen return at once, so selecting initial combo items does not start a load
    ''' before the form is ready.
    ''' </summary>
    Private Start As Boolean = True
    Private oea As Class_EinAus
    Private oForm As New Class_Fenster(Me)
    Private DV As DataView  ' Dataview für die Ansicht
    ''' <summary>
    ''' Holds the combined entries for the selected years. Tabelle_Einlesen replaces it, and both
    ''' the list display and the Excel export read it.
    ''' </summary>
    Private MyTableEinAusReal As New DataTable
    Private lvItem As ListViewItem

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub

    ''' <summary>
    ''' Must be called to open the form. It fills the combos first, then loads the data, then shows
    ''' the form.
    ''' </summary>
    Sub Aufruf()
        ' in Comboboxen für von und bis Jahre eintragen
        For i = Date.Now.Year - 5 To Date.Now.Year + 29
            ComivonJahr.Items.Add(i)
            ComibisJahr.Items.Add(i)
        Next

        Select Case Today.Month
            Case 1 To 9
                ComivonJahr.SelectedItem = Date.Today.Year
                ComibisJahr.SelectedItem = Date.Today.Year
            ' From October on, 'bis' defaults to the next year, so the view already reaches into
            ' the following year.
            Case 10 To 12
                ComivonJahr.SelectedItem = Date.Today.Year
                ComibisJahr.SelectedItem = Date.Today.Year + 1
        End Select

        'Alle Pers eintragen 
        M_Prog.Com_Pers_Fuellen(com_Pers)

        Dim wa As New Form_warten("Umsätze werden ermittelt ...", True)
        ' DoEvents lets the wait window paint before the lengthy calculation blocks the UI thread.
        wa.Show()
        Application.DoEvents()

        Lil_Heute.Text = Today.ToShortDateString & "  " & Now.ToShortTimeString

        ' Start must be False before the load, otherwise UmsatzListeAnzeigen would return without
        ' filling the list.
        Start = False
        Tabelle_Einlesen()
        
        wa.Ende()
        Show()

    End Sub

    Private Sub Form_EinAus_Umsatzliste_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        UmsatzListeAnzeigen()
    End Sub

    Private Sub Form_EinAus_Umsatzliste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If Start Then Exit Sub
        ' Stores the selected person index in M_Prog before reloading for that person.
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
        Tabelle_Einlesen()
        UmsatzListeAnzeigen()
    End Sub

    Private ReadOnly Property getPersNr()
        Get
            ' Reads only the last character of the combo text as the person number. Entries must
            ' therefore end in a single digit; any other last character makes the conversion
            ' throw.
            getPersNr = Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
    Private Sub but_einlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_einlesen.Click
        Tabelle_Einlesen()

    End Sub

    Public Sub Tabelle_Einlesen()
        'Wird bei Veränderungen der Einträge aufgerufen, so dass neu eingelesen wird
        ' ,und Daten neu berechnet werden
        Dim Umsatz As Class_EinAus_Umsaetze
        ' Both this form and the main form are disabled during the calculation. The Finally block
        ' re-enables them even if a calculation throws.
        M_Prog.MainForm.Enabled = False
        Enabled = False

        Try
            ' Jahre übernehmen
            Dim von% = ComivonJahr.SelectedItem
            Dim bis% = ComibisJahr.SelectedItem

            ' On a reversed range only a validation error is shown; the table and the list stay as
            ' they were.
            If bis < von Then
                Class_Fehler.ValidierungsFehler(ComibisJahr, 1, "bis Jahr", "'bis Jahr' liegt vor 'von Jahr'!")
            Else
                If von = bis Then
                    Umsatz = New Class_EinAus_Umsaetze
                    ' The checkbox value is passed inverted: a checked "ohne var EA" box passes
                    ' False.
                    Umsatz.Umsaetze_ermitteln(von, getPersNr, "", Not chk_ohneVarEA.Checked, 0, False, False)
                    MyTableEinAusReal = Umsatz.Get_DT_Umsaetze
                Else
                    ' For von=Y and bis=Y+2 there are three runs. Year Y's table becomes
                    ' MyTableEinAusReal, and the tables for Y+1 and Y+2 are merged into it.
                    For i% = von To bis
                        Umsatz = New Class_EinAus_Umsaetze
                        Umsatz.Umsaetze_ermitteln(i, getPersNr, "", Not chk_ohneVarEA.Checked, 0, False, False)
                        If i = von Then
                            MyTableEinAusReal = Umsatz.Get_DT_Umsaetze
                        Else
                            MyTableEinAusReal.Merge(Umsatz.Get_DT_Umsaetze)
                        End If
                    Next
                End If

                Application.DoEvents()
                UmsatzListeAnzeigen()
            End If
        Finally
            M_Prog.MainForm.Enabled = True
            Enabled = True
        End Try
    End Sub

    Sub UmsatzListeAnzeigen()
        If Start Then Exit Sub


        With LiV_Umsaetze
            ' Clear removes the columns as well as the items, so the columns are re-added on every
            ' call.
            .Clear()
            .View = View.Details
            ' Ascending sorting compares each item's own text, which is the hidden first column.
            .Sorting = System.Windows.Forms.SortOrder.Ascending
            .FullRowSelect = True
            .HideSelection = False
            'Neue SpaltenÜberschriften einfügen
            .Columns.Add("D", 0, HorizontalAlignment.Left)
            .Columns.Add("Datum", 80, HorizontalAlignment.Left)
            .Columns.Add("Bezeichnung", 240, HorizontalAlignment.Left)
            .Columns.Add("Betrag", 100, HorizontalAlignment.Right)
            .Columns.Add("Vertrag", 240, HorizontalAlignment.Left)
            .Columns.Add("Gegenkonto-Girokto", 127, HorizontalAlignment.Left)
            .Columns.Add("Zahlungsart", 100, HorizontalAlignment.Left)
        End With

        Dim TT$ = ""

        TT = "alles"

        Dim Dr As DataRow
        Dim D As Date
        Dim Betrag As Decimal
        For Each Dr In MyTableEinAusReal.Rows

            D = Dr("Datum")
            'Jede Reihe generieren
            lvItem = New ListViewItem(D.ToString("u"))
            lvItem.UseItemStyleForSubItems = False
            ' The visible date is short-date text. AktuelleZeileErmittelnUndSelectieren parses
            ' this text back into a Date.
            lvItem.SubItems.Add(CDate(Dr("Datum").ToShortDateString))
            lvItem.SubItems.Add(Dr("Bezeichnung").ToString)
            ' Incoming entries (EinAus True) stay positive and outgoing ones are negated. For
            ' example, Netto 50 with EinAus False becomes -50 and is drawn in red.
            If Dr("EinAus") = True Then
                Betrag = Dr("Netto")
            Else
                Betrag = CDec(Dr("Netto")) * -1
            End If
            ' The VB "Standard" format shows thousands separators and two decimals.
            lvItem.SubItems.Add(Format(Betrag, "Standard"))
            If Betrag < 0 Then lvItem.SubItems(3).ForeColor = Color.Red Else lvItem.SubItems(3).ForeColor = Color.Black
            lvItem.SubItems.Add(Dr("Vertrag").ToString)
            If Not Dr("KontoNr") Is DBNull.Value Then lvItem.SubItems.Add(Dr("KontoNr").ToString) Else lvItem.SubItems.Add("")

            lvItem.SubItems.Add(Dr("Zahlungsart").ToString)
            ' The signed amount is kept in Tag for later use by code working with the items.
            lvItem.Tag = Betrag
            lvItem.UseItemStyleForSubItems = False

            ' Rows alternate by month: even months get WhiteSmoke. Each subitem is coloured too,
            ' because subitems do not take the item's style, and only BackColor changes, so red
            ' amounts stay red.
            Select Case D.Month
                Case 1, 3, 5, 7, 9, 11
                    lvItem.BackColor = Color.White
                Case 2, 4, 6, 8, 10, 12
                    lvItem.BackColor = Color.WhiteSmoke
                    For Each lvi In lvItem.SubItems
                        lvi.backcolor = Color.WhiteSmoke
                    Next
            End Select

            LiV_Umsaetze.Items.Add(lvItem)
        Next

        AktuelleZeileErmittelnUndSelectieren()
    End Sub
    Private Sub AktuelleZeileErmittelnUndSelectieren()
        ' aktuelle Zeile suchen und anzeigen
        Try
            If LiV_Umsaetze.Items.Count = 0 Then Exit Sub
            ' Sorts first, so the scan below runs in date order.
            LiV_Umsaetze.Sort()
            Dim d As Date
            Dim lvi As ListViewItem
            Dim i As Integer
            For i = 0 To LiV_Umsaetze.Items.Count - 1
                lvi = LiV_Umsaetze.Items(i)
                d = lvi.SubItems(1).Text
                If d >= Date.Today Then
                    Exit For
                End If
            Next
            ' If no row reaches today, the loop leaves i at Count, so it is clamped to the last
            ' row.
            If i > LiV_Umsaetze.Items.Count - 1 Then i = LiV_Umsaetze.Items.Count - 1
            ' If the first row on or after today lies in the future, the code steps back one row.
            ' With rows dated yesterday and tomorrow, the scan stops at tomorrow (i=1) and i
            ' becomes 0, selecting yesterday.
            If d > Date.Today Then
                If i > 0 Then i = i - 1
            End If
            lvi = LiV_Umsaetze.Items(i)
            ' Scrolls to the end first, so the following EnsureVisible scrolls upward to the
            ' target row.
            LiV_Umsaetze.Items(LiV_Umsaetze.Items.Count - 1).EnsureVisible()
            lvi.Selected = True
            lvi.Focused = True
            lvi.EnsureVisible()
        Catch ex As Exception

        End Try



    End Sub
    ''' <summary>
    ''' Reloads with the changed filter; Start blocks this while the form is being set up.
    ''' </summary>
    Private Sub chk_ohneVarEA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneVarEA.CheckedChanged
        If Start Then Exit Sub

        Cursor = Cursors.WaitCursor
        Tabelle_Einlesen()
        UmsatzListeAnzeigen()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Both link labels reselect the row nearest today without reloading.
    ''' </summary>
    Private Sub Lil_Heute_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Lil_Heute.LinkClicked
        AktuelleZeileErmittelnUndSelectieren()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        AktuelleZeileErmittelnUndSelectieren()
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the page umsaetze2.htm from the help file at M_Prog.HilfePfad.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "umsaetze2.htm")
    End Sub

    Private Sub but_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report.Click

    End Sub

    ''' <summary>
    ''' erzeugt eine Excel-Tabelle auf Basis der Grid-Liste
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click

        Dim Bez$ = ""

        ' Kopie der Datenansicht anlegen
        Dim DTR As DataTable = MyTableEinAusReal.Copy()

        ' Sortierung vornehmen
        Dim DvExport As New DataView(DTR, "", "Datum", DataViewRowState.CurrentRows)
        Dim excell
        Dim bk
        Dim B$
        Dim DD
        Dim Betrag As Decimal
        Dim i%
        Dim AnzeigeFuer = com_Pers.SelectedItem.ToString

        ' Drops the last character of the person entry (the digit read by getPersNr) to use the
        ' name as the sheet title.
        AnzeigeFuer = Microsoft.VisualBasic.Left(AnzeigeFuer, com_Pers.SelectedItem.ToString.Length - 1)
        AnzeigeFuer = Trim(AnzeigeFuer)

        If DTR Is Nothing Then Exit Sub


        Try
            ' Late-bound COM automation. If Excel cannot be created, a message is shown and the
            ' export ends before the progress dialog opens.
            excell = CreateObject("Excel.application")
            If excell Is Nothing Then
                Class_Fehler.Fehler("Es konnte keine Verbindung zu Excel hergestellt werden")
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show("Die Verbindung zu Excel kann nicht hergestellt werden." & vbCrLf & _
                            "Für diese Aktion muss MS-Excel installiert sein.", "Excel-Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim fos As New Form_Fortschrittsdialog
        fos.Aufruf("Daten werden exportiert")
        fos.ProgressBar1.Maximum = DvExport.Count + 1

        Try
            With excell
                .Visible = True
                bk = .Workbooks.Add
                DD = .ActiveSheet
                DD.Cells(1, 1).value = AnzeigeFuer
                ' Makes row 3 (columns 1 to 14) bold as the header; data starts at row 4.
                DD.Range(DD.cells(3, 1), DD.cells(3, 14)).font.bold = True
                DD.Cells(3, 1).value = "Datum"
                DD.Cells(3, 2).value = "Bezeichnung"
                DD.Cells(3, 3).value = "Betrag"
                DD.Cells(3, 4).value = "Vertrag"
                DD.Cells(3, 5).value = "Gegenkonto Giro"
                DD.Cells(3, 6).value = "Zahlungsart"

                ' View row i is written to sheet row i+4; DBNull fields leave their cell empty.
                For i = 0 To DvExport.Count - 1
                    If Not DvExport.Item(i)("Datum") Is DBNull.Value Then DD.Cells(i + 4, 1).value = DvExport.Item(i)("Datum").toshortdatestring
                    If Not DvExport.Item(i)("Bezeichnung") Is DBNull.Value Then DD.Cells(i + 4, 2).value = DvExport.Item(i)("Bezeichnung").ToString
                    ' Applies a German-style number format with red negatives. Any error while
                    ' setting it is ignored, so the export continues.
                    Try : DD.Cells(i + 4, 3).NumberFormat = "#.##0,00_ ;[Rot]-#.##0,00 " : Catch : End Try
                    ' Uses the same sign rule as the ListView.
                    If DvExport.Item(i)("EinAus") = True Then Betrag = DvExport.Item(i)("Netto") Else Betrag = CDec(DvExport.Item(i)("Netto")) * -1
                    DD.Cells(i + 4, 3).value = Betrag.ToString
                    If Not DvExport.Item(i)("Vertrag") Is DBNull.Value Then DD.Cells(i + 4, 4).value = DvExport.Item(i)("Vertrag").ToString
                    If Not DvExport.Item(i)("KontoNr") Is DBNull.Value Then DD.Cells(i + 4, 5).value = DvExport.Item(i)("KontoNr").ToString
                    If Not DvExport.Item(i)("Zahlungsart") Is DBNull.Value Then DD.Cells(i + 4, 6).value = DvExport.Item(i)("Zahlungsart").ToString

                    fos.ProgressBar1.Value = i
                    fos.TextErgaenzen(DvExport.Item(i)("Bezeichnung").ToString)
                Next
            End With
            i = i + 1

            DD.columns("A:F").autofit

            ' After autofit, column C is kept at least 14 wide so the amounts fit.
            If DD.columns("C").columnwidth < 14 Then
                DD.columns("C").columnwidth = 14
            End If

        Catch ex As Exception
            fos.Close()
            fos.Dispose()
            Class_Fehler.Fehler(ex, "Form_EinAus_Umsatzliste2 > but_ExcelExport > Fehler beim Schreiben von Daten in Exceldatei")
        End Try

        ' Only the references are released. Excel stays open and visible with the new workbook.
        bk = Nothing
        DD = Nothing
        excell = Nothing

        fos.Close()
        fos.Dispose()

    End Sub

End Class
