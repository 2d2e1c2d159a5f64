' Shows income and expenses in two list views, either as of today or for a chosen calendar year,
' and opens the edit dialogs for single entries. Aufruf restores the stored settings, builds the
' list columns and loads the data before the form is shown. After that, most filter changes run
' through Daten_Einlesen, which picks the today source (oEA) or the yearly source (oEA_Ums), fills
' both lists as details or as category totals, and writes the sums. The shared fields DV, ID,
' dictKat and the two sums connect these steps. boStart keeps the change handlers from reloading
' until Load has run.
Imports vb = Microsoft.VisualBasic
Imports DevExpress.Utils
Public Class Form_EinnAusg

    ''' <summary>
    ''' Stays True until Form_Me_Load finishes, so the settings that Aufruf assigns before Me.Show
    ''' do not each trigger a reload; Aufruf does its one Daten_Einlesen call itself.
    ''' </summary>
    Private boStart As Boolean = True
    ''' <summary>
    ''' Data source for the today view; Daten_Einlesen refills it only when NurAnsichtAktualisieren
    ''' is False.
    ''' </summary>
    Private oEA As New Class_EinAus()
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Shared by the fill methods and EADetailsAufruf. In the year view it comes from oEA_Ums; in
    ''' the today detail view each Daten_einlesen_in_ListView call replaces it, so the Ausgaben view
    ''' is left in it.
    ''' </summary>
    Private DV As DataView
    ''' <summary>
    ''' Category name to amount, replaced on every category fill; both category methods treat the
    ''' values as yearly amounts.
    ''' </summary>
    Private dictKat As New Dictionary(Of String, Double)
    ''' <summary>
    ''' Used as the loop variable in Daten_einlesen_EA_NurKategorien_JAHR, whose For Each does not
    ''' declare its own.
    ''' </summary>
    Private Entry As System.Collections.Generic.KeyValuePair(Of System.String, System.Double)

    ''' <summary>
    ''' Hold yearly totals while the lists are filled, which the category percentages rely on, and
    ''' become monthly at the end of Daten_Einlesen when rad_jaehrlich is not checked.
    ''' </summary>
    Private SummeEinnahmen As Double
    Private SummeAusgaben As Double
    Private Ueberschuss As Double

    ''' <summary>
    ''' Created lazily on the first year-view load and reused afterwards.
    ''' </summary>
    Private oEA_Ums As Class_EinAus_Umsaetze

    Private Zeilen() As System.Data.DataRow
    ''' <summary>
    ''' Identifies the row chosen in a list; it is passed to oForm.ZeileGewaehlt and then used by
    ''' EADetailsAufruf to find the DataRow and by ZeileSelektieren to find the list item again.
    ''' </summary>
    Private ID As System.Guid = System.Guid.Empty

    Public Sub New()
        InitializeComponent()
        ' Paints the header panel with a vertical two-colour gradient, angle 90.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' Entry point used instead of a plain Show: the controls are set from the stored settings
    ''' while boStart is still True, so their change handlers return early and only the explicit
    ''' Daten_Einlesen(False) below loads the data.
    ''' </summary>
    Public Sub Aufruf()

        '***** GirokontoZAST
        chk_ZAST.Checked = EinAusZASTAbzug
        ' Funktion is a bit set; when the vea bit is present the ZAST option is forced off and
        ' locked, so the Else branch below resets the net values to gross.
        If (Funktion And PrFunc.vea) <> 0 Then
            chk_ZAST.Checked = False
            chk_ZAST.Enabled = False
            LabelZAST.Visible = False
        End If
        ' The net/gross choice must be applied to Class_EinAus before Daten_Einlesen reads the
        ' values.
        If chk_ZAST.Checked Then '<-- Abzug von Girokonto-ZAST
            '**** Im gewählten Kalenderjahr wenden wir den ZAST-Abzug nur auf das aktuelle Tagesdatum an
            Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
        Else
            Class_EinAus.Setze_jahrNettoWieBrutto()
        End If

        If EinAusMonatlich Then
            rad_monatlich.Checked = True
        Else
            rad_jaehrlich.Checked = True
        End If

        If OhneVariableEinAusg Then
            chk_ohneVarEA.Checked = True
        Else
            chk_ohneVarEA.Checked = False
        End If

        ' ListViews_einrichten has to run before Daten_Einlesen, because Groesse and
        ' Groesse_Kategorie set the widths of columns 0 to 2 and would fail if those columns did
        ' not exist.
        Com_Pers_Fuellen(com_Pers)
        ListViews_einrichten()

        ' Defaults the year to the current year; the change handler is blocked by boStart here.
        num_KalJahr.Value = Today.Year
        Daten_Einlesen(False)

        ' With the dp bit set, every way to create entries is hidden or disabled, and so is
        ' deleting; viewing and editing stay available.
        If (Funktion And PrFunc.dp) <> 0 Then
            '***** deutschlandPlan
            but_NeuAus.Visible = False
            but_NeuEin.Visible = False
            but_NeuEinVar.Visible = False
            but_NeuAusVar.Visible = False
            NeuRegAusToolStripMenuItem.Enabled = False
            NeuRegEinToolStripMenuItem.Enabled = False
            NeuVarAusToolStripMenuItem.Enabled = False
            NeuVarEINToolStripMenuItem.Enabled = False
            LoeschenAUSToolStripMenuItem.Enabled = False
            LoeschenEINToolStripMenuItem.Enabled = False
        End If

        chk_Filter.Checked = EinstellungenAnzeigen

        Me.Show()

    End Sub


    Private Sub Form_Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oForm.FormEinrichten()
        boStart = False
    End Sub

    Private Sub Form_EinnAusg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Clear removes columns as well as items, so the three columns are rebuilt each time. The
    ''' header of column 1 follows rad_monatlich, and column 2 holds the share that only the
    ''' category view fills.
    ''' </summary>
    Public Sub ListViews_einrichten()

        With LiV_Einnahmen
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bezeichnung", 290, HorizontalAlignment.Left)
            .Columns.Add("Ø monatlich", 120, HorizontalAlignment.Right)
            .Columns.Add("Anteil", 120, HorizontalAlignment.Right)
            If Not rad_monatlich.Checked Then
                LiV_Einnahmen.Columns(1).Text = "Ø jährlich"
            End If
        End With

        With LiV_Ausgaben
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .HideSelection = False
            .Columns.Add("Bezeichnung", 290, HorizontalAlignment.Left)
            .Columns.Add("Ø monatlich", 120, HorizontalAlignment.Right)
            .Columns.Add("Anteil", 120, HorizontalAlignment.Right)
            If Not rad_monatlich.Checked Then
                LiV_Ausgaben.Columns(1).Text = "Ø jährlich"
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shows or hides the filter panel and stores the choice, which Aufruf restores on the next
    ''' call.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    ''' <summary>
    ''' Clicking anywhere in the header strip toggles the filter panel through chk_Filter, whose
    ''' handler does the work.
    ''' </summary>
    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    Private Sub TexteInLabelOBEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_ogV.Click, Lbl_Name.Click, Lbl_Jahr.Click, LabelZAST.Click
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub


    ''' <summary>
    ''' Sums up the active filters in the header labels. The person name is the combo text without
    ''' its last character, because that character is the person number read by getPersNr; for
    ''' example "Muster 1" shows as "Muster". Index 0 means no person filter and leaves the name
    ''' empty.
    ''' </summary>
    Public Sub AnzeigeImHeader()

        '*** Description
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(vb.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If

        If chk_ohneVarEA.Checked Then
            Lbl_ogV.Text = "(ohne var. E/A)"
        Else
            Lbl_ogV.Text = ""
        End If

        If rad_Tagesdatum.Checked Then
            Lbl_Jahr.Text = ""
        Else
            Lbl_Jahr.Text = "Jahr " & num_KalJahr.Value.ToString
        End If

        If chk_ZAST.Checked Then
            LabelZAST.Text = "Steuerabzug"
        Else
            LabelZAST.Text = "Brutto"
        End If

    End Sub


    ''' <summary>
    ''' Switching between the today and year views. The ZAST choice is offered only for today, and
    ''' the net values are set again from it before the reload; in the year view the checkbox is
    ''' hidden and its setting is not reapplied here.
    ''' </summary>
    Private Sub rad_Tagesdatum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Tagesdatum.CheckedChanged

        If boStart = True Then Exit Sub

        If rad_Tagesdatum.Checked Then
            '**** Choose between ZAST Checkbox and gross values
            chk_ZAST.Visible = True
            If chk_ZAST.Checked Then
                Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
            Else
                Class_EinAus.Setze_jahrNettoWieBrutto()
            End If
        Else
            chk_ZAST.Visible = False
        End If

        LabelT7.Visible = rad_Tagesdatum.Checked

        Daten_Einlesen(False)

    End Sub

    ''' <summary>
    ''' The year only matters in the year view, so the today view is not reloaded.
    ''' </summary>
    Private Sub num_KalJahr_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles num_KalJahr.ValueChanged

        If boStart = True Then Exit Sub
        If rad_Tagesdatum.Checked = False Then
            Daten_Einlesen(False)
        End If

    End Sub

    ''' <summary>
    ''' Sets the net values first and reloads with full data, then stores the choice for the next
    ''' Aufruf.
    ''' </summary>
    Private Sub chk_ZAST_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ZAST.CheckedChanged

        If boStart = True Then Exit Sub

        If chk_ZAST.Checked Then
            Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
        Else
            Class_EinAus.Setze_jahrNettoWieBrutto()
        End If

        Daten_Einlesen(False)

        EinAusZASTAbzug = chk_ZAST.Checked

    End Sub

    ''' <summary>
    ''' Passes True because the variable entries are filtered when the lists are queried. The today
    ''' source is not refilled; the year view recomputes its figures in any case.
    ''' </summary>
    Private Sub chk_ohneVarEA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneVarEA.CheckedChanged

        If boStart = True Then Exit Sub

        Daten_Einlesen(True)
        AnzeigeImHeader()

        OhneVariableEinAusg = chk_ohneVarEA.Checked

    End Sub

    Private Sub rad_details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Details.CheckedChanged

        If boStart = True Then Exit Sub
        Daten_Einlesen(True)

    End Sub

    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged

        If boStart = True Then Exit Sub

        Daten_Einlesen(True)
        AnzeigeImHeader()
        ' Stores the selected index so the next opening can restore the person.
        AnzeigeFuerPerson = com_Pers.SelectedIndex

    End Sub

    ''' <summary>
    ''' The column headers change before the boStart check, so they also follow the setting during
    ''' setup, when no reload should happen yet.
    ''' </summary>
    Private Sub rad_monatlich_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_monatlich.CheckedChanged

        If rad_monatlich.Checked Then
            LiV_Einnahmen.Columns(1).Text = "Ø monatlich"
            LiV_Ausgaben.Columns(1).Text = "Ø monatlich"
        Else
            LiV_Einnahmen.Columns(1).Text = "Ø jährlich"
            LiV_Ausgaben.Columns(1).Text = "Ø jährlich"
        End If

        If boStart = True Then Exit Sub

        Daten_Einlesen(True)
        EinAusMonatlich = rad_monatlich.Checked

    End Sub

    Private Sub chk_Gitter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Gitter.CheckedChanged
        LiV_Einnahmen.GridLines = chk_Gitter.Checked
        LiV_Ausgaben.GridLines = chk_Gitter.Checked
    End Sub

    ''' <summary>
    ''' Reads the person number from the last character of the combo text, so only one-digit numbers
    ''' work; if that character is not a digit, Convert.ToInt16 throws.
    ''' </summary>
    Private ReadOnly Property getPersNr As Object
        '***** gets PersNr to filter
        Get
            Return Convert.ToInt16(vb.Right(com_Pers.Text, 1))
        End Get
    End Property

    ''' <summary>
    ''' Both branches compute yearly sums, fill both lists in the Einnahmen-then-Ausgaben order the
    ''' year view needs, and set the column widths for the chosen view. After that the sums are
    ''' scaled and shown. Example: 36000 income and 42000 expenses with monthly display give 3000
    ''' and 3500, a surplus of -500, so lbl_Fehlbetrag shows 500,00 and lbl_RV2 replaces lbl_RV1.
    ''' </summary>
    Private Sub Daten_Einlesen(ByVal NurAnsichtAktualisieren As Boolean)
        '*****************************************************************************
        ' --> Description
        ' Einlesen aller Daten und Ausgabe in Listviews
        ' --> Parameters
        ' NurAnsichtAktualisieren = True : Wenn nur die Ansicht aktualisiert werden soll
        '*****************************************************************************
        ' --> Sample Code
        ' Daten_Einlesen (False)
        ' --> Revision History
        ' 30-01-07 -- created 
        '*****************************************************************************

        If Not rad_Tagesdatum.Checked Then
            '***** Daten aus Gesamtjahres-Sicht einlesen

            Me.Cursor = Cursors.WaitCursor

            ' The year view is always recomputed from oEA_Ums, whatever NurAnsichtAktualisieren
            ' says; the yearly DV and category totals come from this one call.
            If oEA_Ums Is Nothing Then
                oEA_Ums = New Class_EinAus_Umsaetze()
            End If
            oEA_Ums.EinAusJahresbetraege(num_KalJahr.Value, getPersNr, "", Not chk_ohneVarEA.Checked, 0, False, False)
            DV = oEA_Ums.Get_DV_EinAus
            oEA_Ums.Get_EASummen(SummeEinnahmen, SummeAusgaben)

            ' The category methods divide by the sums, so they must run before the sums are
            ' divided by 12 further down; otherwise every share would come out twelve times too
            ' large.
            If rad_Details.Checked Then
                '**** Alle Details anzeigen
                Daten_einlesen_in_ListView_JAHR(True)  '<<-- Einnahmen abholen
                Daten_einlesen_in_ListView_JAHR(False)  '<<-- Ausgaben abholen

                Groesse()

            Else
                '**** Nur Kategorien anzeigen
                Daten_einlesen_EA_NurKategorien_JAHR(True)
                Daten_einlesen_EA_NurKategorien_JAHR(False)

                Groesse_Kategorie()

            End If

            Me.Cursor = Cursors.Default
        End If

        ' The today view reloads its source only on a full reload; a view-only refresh reuses what
        ' oEA already holds and just asks again with the current filters.
        If rad_Tagesdatum.Checked Then
            '**** Sie alle Daten ganz normal zum Tagesdatum einlesen, so wie bisher

            If Not NurAnsichtAktualisieren Then
                oEA.Fuellen_mit_VertragseignerUndKtoNr(Today)
            End If

            oEA.Get_EASummen(SummeEinnahmen, SummeAusgaben, chk_ohneVarEA.Checked, getPersNr, "")

            If rad_Details.Checked Then
                '**** Alle Details anzeigen
                Daten_einlesen_in_ListView(True)  '<<-- Einnahmen abholen
                Daten_einlesen_in_ListView(False)  '<<-- Ausgaben abholen

                Groesse()

            Else
                '**** Nur Kategorien anzeigen
                Daten_einlesen_EA_NurKategorien(True)
                Daten_einlesen_EA_NurKategorien(False)

                Groesse_Kategorie()

            End If

        End If

        ' Both sources deliver yearly totals, so the monthly display divides them here, after the
        ' lists are filled.
        If Not rad_jaehrlich.Checked Then
            SummeEinnahmen = SummeEinnahmen / 12
            SummeAusgaben = SummeAusgaben / 12
        End If
        Ueberschuss = SummeEinnahmen - SummeAusgaben

        Lbl_SummeEinnahmen.Text = vb.FormatNumber(SummeEinnahmen, , , , )
        lbl_SummeAusgaben.Text = vb.FormatNumber(SummeAusgaben, , , , )
        If Ueberschuss >= 0 Then
            lbl_Ueberschuss.Text = vb.FormatNumber(Ueberschuss, , , , )
            lbl_Ueberschuss.Visible = True
            lbl_Fehlbetrag.Visible = False
            lbl_RV1.Visible = True
            lbl_RV2.Visible = False
        Else
            lbl_Fehlbetrag.Text = vb.FormatNumber(Ueberschuss * -1, , , , )
            lbl_Ueberschuss.Visible = False
            lbl_Fehlbetrag.Visible = True
            lbl_RV1.Visible = False
            lbl_RV2.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Today detail view: fetches a DataView for one side (1 income, 2 expenses) with the current
    ''' person and variable filters, then lists the rows. A bold category header is inserted
    ''' whenever txt_Kategorie changes from the previous row, so this depends on the view being
    ''' ordered by category; rows A, A, B give header A, two rows, header B, one row. Variable rows
    ''' are shown in green italics.
    ''' </summary>
    Private Sub Daten_einlesen_in_ListView(ByVal jnEinnahmen As Boolean)
        '****************************************************************************
        ' --> Description
        ' - Loads all district entries into corresponding ListView
        ' - Einnahmen: True or False
        '****************************************************************************
        ' --> Sample Code
        ' Daten_einlesen_in_ListView (True)
        '****************************************************************************
        ' --> Revision History
        ' 30-01-07 -- created 
        '****************************************************************************
        Dim jn__Monatlich As Boolean
        Dim Kategorie As String = ""
        Dim LIV As ListView
        Dim Liste As ListViewItem
        Dim Fontn As Font
        Dim Fontv As Font

        If jnEinnahmen Then
            LIV = LiV_Einnahmen
        Else
            LIV = LiV_Ausgaben
        End If

        LIV.BeginUpdate()

        ' The flag is True when the yearly display is chosen, and then the value is shown
        ' undivided; otherwise wae_jahrNetto is divided by 12 and rounded with KfmRunden to 2
        ' places, for example 1000 becomes 83,33.
        If rad_jaehrlich.Checked Then
            jn__Monatlich = True
        Else
            jn__Monatlich = False
        End If

        '***** Get DataView with all data
        If jnEinnahmen Then
            DV = oEA.Get_DataView(1, chk_ohneVarEA.Checked, getPersNr, "")
        Else
            DV = oEA.Get_DataView(2, chk_ohneVarEA.Checked, getPersNr, "")
        End If

        With LIV
            .ShowGroups = False
            .Items.Clear()

            Try
                Dim i As Integer
                '***** Add items
                For i = 0 To DV.Count - 1
                    If DV(i)("txt_Kategorie").ToString <> Kategorie Then
                        Liste = New ListViewItem(DV(i)("txt_Kategorie").ToString)
                        Fontn = New Font("Arial", 9, FontStyle.Bold)
                        Liste.Font = Fontn
                        .Items.Add(Liste)
                    End If
                    Kategorie = DV(i)("txt_Kategorie").ToString
                    Liste = New ListViewItem(DV(i)("txt_Bezeichnung").ToString)
                    If DV(i)("jn__Variabel") Then
                        Fontv = New Font("Arial", 9, FontStyle.Italic)
                        Liste.Font = Fontv
                        Liste.SubItems(0).ForeColor = Color.Green
                    End If
                    ' The Tag holds the ID, which ZeileGewaehlt reads as a Guid; ZeileSelektieren
                    ' compares its text with ID.ToString to find the row again after a reload.
                    Liste.Tag = DV(i)("ID")
                    If Not jn__Monatlich Then
                        Liste.SubItems.Add(vb.Format(Class_KfmRechnen.KfmRunden(Convert.ToDouble(CDec(DV(i)("wae_jahrNetto")) / 12), 2), "Standard"))
                    Else
                        Liste.SubItems.Add(vb.Format(CDec(DV(i)("wae_jahrNetto")), "Standard"))
                    End If
                    ' Leaves the share column blank; in the detail view Groesse sets its width to
                    ' 0.
                    Liste.SubItems.Add(" ")
                    .Items.Add(Liste)
                Next i

            Catch ex As System.Exception
                ' A failing row stops the loop and reports the error, and the Finally still ends
                ' the update so the list redraws with the rows added so far.
                Class_Fehler.Fehler(ex)
            Finally
                LIV.EndUpdate()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Year detail view: works like Daten_einlesen_in_ListView, but filters the shared yearly DV
    ''' instead of fetching a new view, and sorts it by byt_bKat so the category headers group
    ''' correctly.
    ''' </summary>
    Private Sub Daten_einlesen_in_ListView_JAHR(ByVal jnEinnahmen As Boolean)
        '****************************************************************************
        ' --> Description
        ' - Loads all district entries into corresponding ListView
        ' - Einnahmen: True or False
        ' --> Parameters
        ' - jnEinnahmen: True if handle is for Einnahmen Listview
        '****************************************************************************
        ' --> Revision History
        ' 30-01-07 -- created 
        '****************************************************************************
        Dim jn__Monatlich As Boolean
        Dim Kategorie As String = ""
        Dim LIV As ListView
        Dim Liste As ListViewItem
        Dim Fontn As Font
        Dim Fontv As Font

        If jnEinnahmen Then
            LIV = LiV_Einnahmen
        Else
            LIV = LiV_Ausgaben
        End If

        LIV.BeginUpdate()

        If rad_jaehrlich.Checked Then
            jn__Monatlich = True
        Else
            jn__Monatlich = False
        End If

        '***** Get DataView with all data
        If jnEinnahmen Then
            ' Appends the income condition to whatever filter oEA_Ums left on DV.
            DV.Sort = "byt_bKat"
            DV.RowFilter = DV.RowFilter & " AND jn__EinAus=true"
        Else
            '**** Remove last 20 characters of "AND jn__EinAus=true"
            DV.Sort = "byt_bKat"
            ' Removes the 20 characters of " AND jn__EinAus=true" added by the income pass, so
            ' that pass has to run first; called on its own, this branch would cut off part of the
            ' base filter instead.
            DV.RowFilter = Mid(DV.RowFilter, 1, DV.RowFilter.Length - 20)
            DV.RowFilter = DV.RowFilter & " AND jn__EinAus=false"
        End If

        With LIV
            .ShowGroups = False
            .Items.Clear()

            Try
                Dim i As Integer
                '***** Add items
                For i = 0 To DV.Count - 1
                    If DV(i)("txt_Kategorie").ToString <> Kategorie Then
                        Liste = New ListViewItem(DV(i)("txt_Kategorie").ToString)
                        Fontn = New Font("Arial", 9, FontStyle.Bold)
                        Liste.Font = Fontn
                        .Items.Add(Liste)
                    End If
                    Kategorie = DV(i)("txt_Kategorie").ToString
                    Liste = New ListViewItem(DV(i)("txt_Bezeichnung").ToString)
                    If DV(i)("jn__Variabel") Then
                        Fontv = New Font("Arial", 9, FontStyle.Italic)
                        Liste.Font = Fontv
                        Liste.SubItems(0).ForeColor = Color.Green
                    End If
                    ' The Tag holds the ID, as in the today view.
                    Liste.Tag = DV(i)("ID")
                    If Not jn__Monatlich Then
                        Liste.SubItems.Add(vb.Format(Class_KfmRechnen.KfmRunden(CDec(DV(i)("wae_jahrNetto")) / 12, 2), "Standard"))
                    Else
                        Liste.SubItems.Add(vb.Format(CDec(DV(i)("wae_jahrNetto")), "Standard"))
                    End If
                    Liste.SubItems.Add(" ")
                    .Items.Add(Liste)
                Next i

            Catch ex As System.Exception
                Class_Fehler.Fehler(ex)
            Finally
                LIV.EndUpdate()
            End Try

        End With
    End Sub


    ''' <summary>
    ''' Today category view: takes the per-category totals for one side from oEA and writes one row
    ''' per category with amount and share. A blank first row separates the list from its header.
    ''' </summary>
    Private Sub Daten_einlesen_EA_NurKategorien(ByVal jnEinnahmen As Boolean)
        '****************************************************************************
        ' --> Description
        ' - Loads all district entries into corresponding ListView - only Kategorien
        ' - Einnahmen: True or False
        '****************************************************************************
        ' --> Sample Code
        ' Daten_einlesen_EA_NurKategorien (True)
        '****************************************************************************
        ' --> Revision History
        ' 30-01-07 -- created 
        '****************************************************************************
        Dim jn__Monatlich As Boolean
        Dim lvListe As ListView
        Dim Liste As ListViewItem


        If rad_jaehrlich.Checked Then
            jn__Monatlich = True
        Else
            jn__Monatlich = False
        End If

        ' Type 1 is income and 2 is expenses, the same codes Get_DataView uses.
        If jnEinnahmen Then
            dictKat = oEA.Get_Kategorien(1, chk_ohneVarEA.Checked, getPersNr, "", True)
        Else
            dictKat = oEA.Get_Kategorien(2, chk_ohneVarEA.Checked, getPersNr, "", True)
        End If

        If jnEinnahmen Then
            lvListe = LiV_Einnahmen
        Else
            lvListe = LiV_Ausgaben
        End If

        lvListe.BeginUpdate()

        '***** Add items
        With lvListe
            .ShowGroups = False
            .Items.Clear()

            'Add empty line
            Liste = New ListViewItem("")
            .Items.Add(Liste)

            Try

                For Each Entry As KeyValuePair(Of String, Double) In dictKat

                    Liste = New ListViewItem(Entry.Key.ToString)
                    If Not jn__Monatlich Then
                        Liste.SubItems.Add(vb.Format(Class_KfmRechnen.KfmRunden(Convert.ToDouble(CDec(Entry.Value) / 12), 2), "Standard"))
                    Else
                        Liste.SubItems.Add(vb.Format(CDec(Entry.Value), "Standard"))
                    End If

                    If jnEinnahmen Then
                        ' The share is the category total divided by the side's yearly sum; Format
                        ' with "%" multiplies by 100, so 9000 of 36000 shows as 25,0 %. A zero sum
                        ' does not throw on Double division.
                        Liste.SubItems.Add(vb.Format(Entry.Value / SummeEinnahmen, "#0.0 %"))
                    Else
                        Liste.SubItems.Add(vb.Format(Entry.Value / SummeAusgaben, "#0.0 %"))
                    End If
                    .Items.Add(Liste)

                Next

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form EinnAusg | Daten_einlesen_EA_NurKategorien")
            Finally
                lvListe.EndUpdate()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Year category view: the same layout as the today version, but the per-category totals come
    ''' from oEA_Ums, which EinAusJahresbetraege has filled in Daten_Einlesen just before.
    ''' </summary>
    Private Sub Daten_einlesen_EA_NurKategorien_JAHR(ByVal jnEinnahmen As Boolean)
        '****************************************************************************
        ' --> Description
        ' - Loads all district entries into corresponding ListView - only Kategorien
        ' - Einnahmen: True or False
        '****************************************************************************
        ' --> Sample Code
        ' Daten_einlesen_EA_NurKategorien_JAHR (True)
        '****************************************************************************
        ' --> Revision History
        ' 30-01-07 -- created
        ' 27.04.2008
        ' ------------Adjustments for Summary
        '****************************************************************************
        Dim jn__Monatlich As Boolean
        Dim lvListe As ListView
        Dim Liste As ListViewItem

        If rad_jaehrlich.Checked Then
            jn__Monatlich = True
        Else
            jn__Monatlich = False
        End If

        If jnEinnahmen Then
            dictKat = oEA_Ums.Item(1)
        Else
            dictKat = oEA_Ums.Item(2)
        End If

        If jnEinnahmen Then
            lvListe = LiV_Einnahmen
        Else
            lvListe = LiV_Ausgaben
        End If

        lvListe.BeginUpdate()

        '***** Add items
        With lvListe
            .ShowGroups = False
            .Items.Clear()

            'Add empty line
            Liste = New ListViewItem("")
            .Items.Add(Liste)

            Try

                For Each Entry In dictKat

                    Liste = New ListViewItem(Entry.Key.ToString)
                    If Not jn__Monatlich Then
                        Liste.SubItems.Add(vb.Format(Class_KfmRechnen.KfmRunden(Convert.ToDouble(Entry.Value / 12), 2), "Standard"))
                    Else
                        Liste.SubItems.Add(vb.Format(Entry.Value, "Standard"))
                    End If

                    If jnEinnahmen Then
                        Liste.SubItems.Add(vb.Format(Entry.Value / SummeEinnahmen, "#0.0 %"))
                    Else
                        Liste.SubItems.Add(vb.Format(Entry.Value / SummeAusgaben, "#0.0 %"))
                    End If
                    .Items.Add(Liste)

                Next

            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form EinnAusg | Daten_einlesen_EA_NurKategorien")
            Finally
                lvListe.EndUpdate()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Opens the detail dialog for the row whose ID is in the ID field. The dialog depends on
    ''' JN__Variabel: regular entries open through M_Prog.Dialogaufruf on the page stored in
    ''' Byt_Dialogseite, variable ones through Form_EinAusPauschDialog. After a real change, the
    ''' data is reloaded and the row is found again in the right list.
    ''' </summary>
    Private Sub EADetailsAufruf(ByVal AendArt As eAenderArt, ByVal Abs As eAbsender)
        '**********************************************************************
        ' --> Description
        ' Aufrufen des Formulars zur Detailbearbeitung einer bestehenden Zeile
        ' Geöffnet im Modus "Ändern", "Anzeigen" oder "Löschen" (eAenderArt)
        ' --> Parameters
        ' Abs = eAbsender.Einnahme oder eAbsender.Ausgabe
        '**********************************************************************
        ' --> Sample Code
        ' EADetailsAufruf (eAenderArt.Aendern, eAbsender.Einnahme)
        ' --> Revision History
        ' 13.11.2007
        '**********************************************************************
        LiV_Ausgaben.Cursor = Cursors.WaitCursor
        LiV_Einnahmen.Cursor = Cursors.WaitCursor

        '**** DV bezieht sich auf Jahresansicht !
        Dim arrData() As System.Data.DataRow = DV.Table.Select("ID='" & ID.ToString() & "'")
        ' Anything other than exactly one match is reported. The cursors are reset before leaving,
        ' otherwise they would keep the wait cursor.
        If arrData.Length <> 1 Then
            Class_Fehler.Fehler("Form_EinnAusg | EADetailsAufruf | ID in DataTable 'DT' nicht gefunden")
            LiV_Ausgaben.Cursor = Cursors.Default
            LiV_Einnahmen.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Zeile As System.Data.DataRow = arrData(0)

        If Zeile("JN__Variabel") = False Then
            '*****************************************************************************************
            '***** reguläre Einnahme/Ausgabe -- Dialogseite ermitteln und anspringen
            '*****************************************************************************************
            Dim Dialogseite As Byte = Zeile("Byt_Dialogseite")
            Dim PassiveSeite As String = M_Prog.Dialogaufruf(Abs, Dialogseite, ID, AendArt)
            ' The net values are set again from chk_ZAST as in Aufruf before the reload, so the
            ' refreshed lists use the same net/gross choice.
            If PassiveSeite <> 5 And PassiveSeite <> 0 Then  'PassiveSeite = 0 --> abgebrochen, =5 --> Löschen, wird direkt in Dialog behandelt
                '***** Daten neu einlesen
                If chk_ZAST.Checked Then
                    '**** Im gewählten Kalenderjahr wenden wir den ZAST-Abzug nur auf das aktuelle Tagesdatum an
                    Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
                Else
                    Class_EinAus.Setze_jahrNettoWieBrutto()
                End If
                Daten_Einlesen(False)
                '*** Get correct Listview and select the line
                ZeileSelektieren(IIf(Abs = eAbsender.Einnahme, LiV_Einnahmen, LiV_Ausgaben))
            Else
            End If
        Else
            '*****************************************************************************************
            '***** Pauschale EA
            '*****************************************************************************************
            Dim fEAp As New Form_EinAusPauschDialog()
            ' The pausch dialog handles viewing, editing and deleting by ID; Neu starts a new
            ' entry for the given side.
            If AendArt = eAenderArt.Aendern Or AendArt = eAenderArt.Anzeigen Or AendArt = eAenderArt.Loeschen Then
                fEAp.Aufruf(ID, AendArt, Abs)
            End If
            If AendArt = eAenderArt.Neu Then
                fEAp.Aufruf_Neuanlage(Abs)
            End If

            ' Cancelling or only viewing changed nothing, so the lists are left as they are.
            If fEAp.Result = eAenderArt.Abbruch Or fEAp.Result = eAenderArt.Anzeigen Then

            Else
                Daten_Einlesen(False)  'neue Daten einlesen
                '*** Get correct Listview and select the line
                ZeileSelektieren(IIf(Abs = eAbsender.Einnahme, LiV_Einnahmen, LiV_Ausgaben))   'Zeile selektieren
            End If
        End If

        LiV_Ausgaben.Cursor = Cursors.Default
        LiV_Einnahmen.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates a regular entry through M_Prog.Dialogaufruf_NEUANLAGE. The lists are reloaded
    ''' afterwards whatever the dialog did, with the net values applied first as in EADetailsAufruf.
    ''' </summary>
    Private Sub EADetailsAufruf_NEU(ByVal Abs As eAbsender)
        '**********************************************************************
        ' --> Description
        ' Aufrufen des Formulars für reguläre Einnahme, Ausgabe - nur Neuanlage
        ' --> Parameters
        ' Abs = eAbsender.Einnahme / eAbsender.Ausgabe für Unterscheidung
        '**********************************************************************
        ' --> Sample Code
        ' EADetailsAufruf_NEU (eAbsender.Einnahme)
        ' --> Revision History
        ' 14.11.2007
        '**********************************************************************
        LiV_Ausgaben.Cursor = Cursors.WaitCursor
        LiV_Einnahmen.Cursor = Cursors.WaitCursor

        M_Prog.Dialogaufruf_NEUANLAGE(Abs, "")

        '***** Daten neu einlesen
        If chk_ZAST.Checked Then
            '**** Im gewählten Kalenderjahr wenden wir den ZAST-Abzug nur auf das aktuelle Tagesdatum an
            Class_EinAus.Setze_jahrNetto_in_EA(Today.Year)
        Else
            Class_EinAus.Setze_jahrNettoWieBrutto()
        End If

        Daten_Einlesen(False)

        LiV_Ausgaben.Cursor = Cursors.Default
        LiV_Einnahmen.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates a variable entry. Only when the dialog was not cancelled are the sources read again;
    ''' a cancel just refreshes the view. The dialog is disposed afterwards because it is created
    ''' here.
    ''' </summary>
    Private Sub EAPauschNEU(ByVal Abs As eAbsender)
        '**********************************************************************
        ' --> Description
        ' Neuanlage einer Pauschalen Einnahme, Ausgabe
        ' --> Parameters
        ' Abs = eAbsender.Einnahme / eAbsender.Ausgabe für Unterscheidung
        '**********************************************************************
        ' --> Sample Code
        ' EAPauschNEU (eAbsender.Einnahme)
        '**********************************************************************
        LiV_Ausgaben.Cursor = Cursors.WaitCursor
        LiV_Einnahmen.Cursor = Cursors.WaitCursor

        Dim fEAp As New Form_EinAusPauschDialog()
        fEAp.Aufruf_Neuanlage(Abs)

        If fEAp.Result <> eAenderArt.Abbruch Then
            Daten_Einlesen(False)  'neue Daten einlesen
        Else
            Daten_Einlesen(True)  'nur Ansicht aktualisieren
        End If

        fEAp.Dispose()

        LiV_Ausgaben.Cursor = Cursors.Default
        LiV_Einnahmen.Cursor = Cursors.Default

    End Sub

    Private Sub NeuRegEinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuRegEinToolStripMenuItem.Click
        EADetailsAufruf_NEU(eAbsender.Einnahme)
    End Sub

    Private Sub AnzBearbEINToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzBearbEINToolStripMenuItem.Click
        ' oForm.ZeileGewaehlt takes the ID field and returns False when nothing usable is
        ' selected, so no dialog opens then.
        If oForm.ZeileGewaehlt(LiV_Einnahmen, ID) Then
            EADetailsAufruf(eAenderArt.Aendern, eAbsender.Einnahme)
        End If
    End Sub

    Private Sub NeuVarEINToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuVarEINToolStripMenuItem.Click
        EAPauschNEU(eAbsender.Einnahme)
    End Sub

    Private Sub but_NeuEinVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuEinVar.Click
        EAPauschNEU(eAbsender.Einnahme)
    End Sub

    Private Sub LoeschenEINToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoeschenEINToolStripMenuItem.Click
        If oForm.ZeileGewaehlt(LiV_Einnahmen, ID) Then
            EADetailsAufruf(eAenderArt.Loeschen, eAbsender.Einnahme)
        End If
    End Sub

    Private Sub LiV_Einnahmen_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiV_Einnahmen.DoubleClick
        If oForm.ZeileGewaehlt(LiV_Einnahmen, ID) Then
            EADetailsAufruf(eAenderArt.Aendern, eAbsender.Einnahme)
        End If
    End Sub

    Private Sub but_NeuEin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuEin.Click
        EADetailsAufruf_NEU(eAbsender.Einnahme)
    End Sub

    Private Sub AnzBearbAUSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzBearbAUSToolStripMenuItem.Click
        If oForm.ZeileGewaehlt(LiV_Ausgaben, ID) Then
            EADetailsAufruf(eAenderArt.Aendern, eAbsender.Ausgabe)
        End If
    End Sub

    Private Sub NeuRegAusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuRegAusToolStripMenuItem.Click
        EADetailsAufruf_NEU(eAbsender.Ausgabe)
    End Sub

    Private Sub NeuVarAusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuVarAusToolStripMenuItem.Click
        EAPauschNEU(eAbsender.Ausgabe)
    End Sub

    Private Sub but_NeuAusVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuAusVar.Click
        EAPauschNEU(eAbsender.Ausgabe)
    End Sub

    Private Sub LoeschenAUSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoeschenAUSToolStripMenuItem.Click
        If oForm.ZeileGewaehlt(LiV_Ausgaben, ID) Then
            EADetailsAufruf(eAenderArt.Loeschen, eAbsender.Ausgabe)
        End If
    End Sub

    Private Sub LiV_Ausgaben_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiV_Ausgaben.DoubleClick
        If oForm.ZeileGewaehlt(LiV_Ausgaben, ID) Then
            EADetailsAufruf(eAenderArt.Aendern, eAbsender.Ausgabe)
        End If
    End Sub

    Private Sub but_NeuAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuAus.Click
        EADetailsAufruf_NEU(eAbsender.Ausgabe)
    End Sub

    ''' <summary>
    ''' Finds the list item whose Tag, as text, equals ID and scrolls it into view with
    ''' EnsureVisible, then focuses the list. Any exception is caught and ignored, so a failed
    ''' lookup only leaves the list as it was.
    ''' </summary>
    Public Sub ZeileSelektieren(ByVal LIV As ListView)
        '**********************************************************************
        ' --> Description
        ' Make listview selection on ID
        ' --> Parameters
        ' ListView -- LIV  (LiV_Einnahmen oder LiV_Ausgaben)
        '**********************************************************************
        ' --> Sample Code
        ' ZeileSelektieren (LiV_Einnahmen)
        ' --> Revision History
        ' 13.11.2007
        '**********************************************************************
        Try
            Dim i As System.Windows.Forms.ListViewItem
            For Each i In LIV.Items
                If Convert.ToString(i.Tag) = ID.ToString Then
                    i.EnsureVisible()
                    Exit For
                End If
            Next
            LIV.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resizing keeps the column layout that matches the current view.
    ''' </summary>
    Private Sub Form_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        If rad_Details.Checked Then
            Groesse()
        Else
            Groesse_Kategorie()
        End If
    End Sub

    ''' <summary>
    ''' Detail layout: column 1 stays 120 wide, 22 pixels are kept for the scrollbar, column 0 takes
    ''' the rest, and the share column is hidden. A list 800 wide gives 658 + 120. Both lists use
    ''' the income list's width.
    ''' </summary>
    Private Sub Groesse()
        '**********************************************************************
        ' --> Description
        ' Adaption ListView for size change of form - list content optimized
        ' --> Sample Code
        ' Groesse  ()
        ' --> Revision History
        ' 06.01.2008
        '**********************************************************************
        Dim SpalSumme As Integer

        SpalSumme = LiV_Einnahmen.Width - 22 - 120 '**** 22 Buffer / Scrollbar, 120 --> Spalte "Soll"

        With LiV_Einnahmen
            .Columns(0).Width = SpalSumme
            .Columns(1).Width = 120
            .Columns(2).Width = 0
        End With

        With LiV_Ausgaben
            .Columns(0).Width = SpalSumme
            .Columns(1).Width = 120
            .Columns(2).Width = 0
        End With

    End Sub

    ''' <summary>
    ''' Category layout: column 0 gets the width minus 204 and the amount and share columns get 100
    ''' each; a list 800 wide gives 596 + 100 + 100.
    ''' </summary>
    Private Sub Groesse_Kategorie()
        '****************************************************************************
        ' --> Description
        ' Adaption ListView for size change of form - list content optimized
        ' --> Revision History
        ' 06.01.2008
        '****************************************************************************
        Dim SpalSumme As Integer

        SpalSumme = LiV_Einnahmen.Width - 4

        With LiV_Einnahmen
            .Columns(0).Width = SpalSumme - 200
            .Columns(1).Width = 100
            .Columns(2).Width = 100
        End With

        With LiV_Ausgaben
            .Columns(0).Width = SpalSumme - 200
            .Columns(1).Width = 100
            .Columns(2).Width = 100
        End With

    End Sub

    ''' <summary>
    ''' Builds the report on a new Class_EinAus instance from the current filter, person, ZAST and
    ''' monthly choices, independent of what the form has loaded.
    ''' </summary>
    Private Sub but_Report_EA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report_EA.Click
        Dim oEAr As New Class_EinAus()
        oEAr.Report_EinAus(2, 3, chk_ohneVarEA.Checked, getPersNr, chk_ZAST.Checked, rad_monatlich.Checked)
        oEAr = Nothing
    End Sub

    ''' <summary>
    ''' The Excel export takes the same choices as the printed report.
    ''' </summary>
    Private Sub but_ExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ExcelExport.Click
        Dim oEAr As New Class_EinAus()
        oEAr.Report_EinAus_EXCEL(3, chk_ohneVarEA.Checked, getPersNr, chk_ZAST.Checked, rad_monatlich.Checked)
        oEAr = Nothing
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        '******************************************************************
        ' --> Description
        ' Sprung auf die Hilfedatei mit dem Topic "Einnahmen und Ausgaben"
        ' --> Revision History
        ' 19.12.07
        '******************************************************************

        Help.ShowHelp(Me, M_Prog.HilfePfad, "einaus.htm")
        '**** "einaus.htm" wird dem Key innerhalb der HilfeDatei zugeordnet, siehe im HTMLHelp-Workshop

    End Sub

End Class
