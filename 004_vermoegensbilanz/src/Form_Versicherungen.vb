' Lists one person's insurance contracts in a ListView grouped by category, ends the list with a
' total row, and opens shared dialogs to create, change or delete a contract. The person comes
' from the last character of the com_Pers entry. Daten_einlesen_inListView fetches that person's
' rows through oVT, sorts them and rebuilds every item. Load builds the groups before it loads
' data, and only then clears start. Until then the person and picture handlers return early, so
' filling the controls does not reload the list twice.
Option Strict Off
Option Explicit On

Public Class Form_Versicherungen
    Public oVT As Class_Vertraege
    Private oForm As Class_Fenster
    ''' <summary>
    ''' Set in the constructor and cleared at the end of Load, so control changes made during setup
    ''' do not reload the list.
    ''' </summary>
    Private start As Boolean

#Region "Properties"
    Private ReadOnly Property getPersNr() As Byte
        Get
            ' Only the final character of the combo text is parsed, so every entry must end in a
            ' single digit and person numbers run from 0 to 9. An entry ending in "2" gives 2; any
            ' non-digit last character makes Convert.ToByte throw.
            Return Convert.ToByte(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
#End Region

#Region "Sub/functions"
    Sub New()
        ' Both helpers are created before InitializeComponent, so they already exist if a handler
        ' fires during designer setup.
        oVT = New Class_Vertraege
        oForm = New Class_Fenster(Me)
        start = True

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    Private Sub Form_Versicherungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        M_Prog.Com_Pers_Fuellen(com_Pers)
        ' start does not guard chk_Filter_CheckedChanged, so this assignment already applies the
        ' stored setting to the panel and the header.
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen

        ' This raises chk_Pics_CheckedChanged, which returns early because start is still True, so
        ' there is no reload and no settings write yet.
        chk_Pics.Checked = My.Settings.VersgPics

        ' The groups must exist before Daten_einlesen_inListView places items in them by their
        ' Kat1 value.
        Kategorien_inLVGroups_einlesen()
        Daten_einlesen_inListView()

        ToolTip2.SetToolTip(LabelVI, M_Prog.oPersonen.VertragsinhaberText)

        start = False
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The header is set again once the form is visible, after Load has filled com_Pers.
        Call AnzeigeImHeader()
    End Sub

    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
        Call AnzeigeImHeader()
    End Sub

    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        ' Unchecking raises chk_Filter_CheckedChanged, which hides the panel and stores the
        ' setting.
        chk_Filter.Checked = False
    End Sub

    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not (chk_Filter.Checked)
    End Sub

    Public Sub AnzeigeImHeader()
        ' Index 0 clears the header. Otherwise the trailing digit read by getPersNr is cut off and
        ' the rest trimmed, so "Meier 2" shows "Meier".
        If (com_Pers.SelectedIndex = 0) Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If
    End Sub

    Private Sub com_Pers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        If start Then Exit Sub

        ' The selected index is stored as the person to show, but the reload uses the number that
        ' getPersNr takes from the entry text.
        M_Prog.AnzeigeFuerPerson = CByte(com_Pers.SelectedIndex)
        Daten_einlesen_inListView()
        Call AnzeigeImHeader()
    End Sub

    Private Sub Kategorien_inLVGroups_einlesen()
        Dim LVG As ListViewGroup

        ' Clearing first means repeated calls do not add duplicate groups.
        LiV.Groups.Clear()

        LVG = New ListViewGroup
        LVG.Name = "1" : LVG.Header = "Haftpflichtversicherungen"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "2" : LVG.Header = "Kranken- und Pflegeversicherung"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "3" : LVG.Header = "Unfall, Krankheit, Leben, Arbeitslosigkeit"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "4" : LVG.Header = "Rente"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "5" : LVG.Header = "Haus, Wohnung, Inventar"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "6" : LVG.Header = "Auto, KFZ"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "7" : LVG.Header = "Rechtsschutz"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "8" : LVG.Header = "Reise, Urlaub"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "9" : LVG.Header = "Gewerbe"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "10" : LVG.Header = "Sonstige"
        LiV.Groups.Add(LVG)

        LVG = New ListViewGroup
        LVG.Name = "11" : LVG.Header = "unbekannt"
        LiV.Groups.Add(LVG)

        ' The total row has its own group, added last, so it sits below all category groups.
        LVG = New ListViewGroup
        LVG.Name = "Summe" : LVG.Header = ""
        LiV.Groups.Add(LVG)
    End Sub

    Private Sub Daten_einlesen_inListView()
        Dim DV As DataView
        Dim i_SB As Integer
        Dim s_Firma As String = ""
        Dim lvi As ListViewItem
        Dim dblSum As Double = 0
        Me.Cursor = Cursors.WaitCursor

        LiV.ShowGroups = True
        '*** Daten aus DB holen ***
        oVT.DT_aus_DB_fuellen_Versicherungen(getPersNr)

        DV = New DataView(oVT.Get_DT)
        ' Rows are ordered by lon_VArt within their groups.
        DV.Sort = "lon_VArt"

        ' Items are rebuilt from scratch on every call, and dblSum starts at zero each time.
        LiV.Items.Clear()

        Try
            ' BeginUpdate holds back redraws while items are added. The Finally block always calls
            ' EndUpdate and restores the cursor, even when an error has been reported.
            LiV.BeginUpdate()

            For i_SB = 0 To DV.Count - 1

                ' The first column holds only a space, and every missing value also becomes a
                ' space. This keeps each value in the same column on every row and on the total
                ' row.
                lvi = New ListViewItem(" ")
                ' The item goes into whichever group its Kat1 value selects.
                lvi.Group = LiV.Groups(DV(i_SB).Item("Kat1"))
                If Not IsDBNull(DV(i_SB).Item("txt_Vertragsbezeichnung")) Then
                    lvi.SubItems.Add(DV(i_SB).Item("txt_Vertragsbezeichnung").ToString)
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("wae_VersSumme1")) Then
                    lvi.SubItems.Add(FormatNumber(DV(i_SB).Item("wae_VersSumme1")))
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("txt_Selbstbeteiligung")) Then
                    lvi.SubItems.Add(DV(i_SB).Item("txt_Selbstbeteiligung"))
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("byt_Vertragseigner")) Then
                    lvi.SubItems.Add(DV(i_SB).Item("byt_Vertragseigner")).ToString()
                Else
                    lvi.SubItems.Add(" ")
                End If

                '-- years pay --
                If Not IsDBNull(DV(i_SB).Item("wae_JahrBetrag")) Then
                    lvi.SubItems.Add(FormatNumber(DV(i_SB).Item("wae_JahrBetrag")))
                    If IsNumeric(DV(i_SB).Item("wae_JahrBetrag")) Then
                        ' Only numeric yearly amounts are added to dblSum. A non-numeric value is
                        ' still shown but adds nothing to the total.
                        dblSum = dblSum + CDbl(DV(i_SB).Item("wae_JahrBetrag"))
                    End If
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("dat_Vertragsende")) Then
                    lvi.SubItems.Add(CDate(DV(i_SB).Item("dat_Vertragsende")).ToShortDateString)
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("jn__autoverlaengerung")) Then
                    lvi.SubItems.Add(IIf(DV(i_SB).Item("jn__autoverlaengerung") = True, "X", " "))
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("txt_Firma1")) Then
                    lvi.SubItems.Add(DV(i_SB).Item("txt_Firma1"))
                Else
                    lvi.SubItems.Add(" ")
                End If

                If Not IsDBNull(DV(i_SB).Item("dat_GekuendigtZum")) Then
                    lvi.SubItems.Add(CDate(DV(i_SB).Item("dat_GekuendigtZum")).ToShortDateString)
                Else
                    lvi.SubItems.Add(" ")
                End If

                ' A row turns red when its end date has passed and auto-renewal is unset or false.
                ' A past end date with renewal set keeps the normal colour.
                If Not IsDBNull(DV(i_SB).Item("dat_Vertragsende")) AndAlso DV(i_SB).Item("dat_Vertragsende") < Today.Date AndAlso (IsDBNull(DV(i_SB).Item("jn__autoverlaengerung")) OrElse DV(i_SB).Item("jn__autoverlaengerung") = False) Then
                    lvi.ForeColor = Color.Red
                End If

                ' The record ID is stored with the item.
                lvi.Tag = DV(i_SB).Item("ID")
                If chk_Pics.Checked Then
                    ' BildKat 1 to 6, 8 and 9 use the image index with the same number, 7 uses 12,
                    ' and 10 or 11 use 1. For 0 and any other value the item keeps its default
                    ' image.
                    Select Case DV(i_SB).Item("BildKat")
                        Case 1
                            lvi.ImageIndex = 1
                        Case 2
                            lvi.ImageIndex = 2
                        Case 3
                            lvi.ImageIndex = 3
                        Case 4
                            lvi.ImageIndex = 4
                        Case 5
                            lvi.ImageIndex = 5
                        Case 6
                            lvi.ImageIndex = 6


                        Case 7
                            lvi.ImageIndex = 12

                        Case 8
                            lvi.ImageIndex = 8
                        Case 9
                            lvi.ImageIndex = 9
                        Case 0

                        Case 10 To 11
                            lvi.ImageIndex = 1

                    End Select
                End If

                LiV.Items.Add(lvi)
            Next

            ' In the total row the label sits under the contract name and the yearly sum under the
            ' yearly amount column. The monthly figure appears two columns further right.
            lvi = New ListViewItem(" ")
            lvi.Group = LiV.Groups("Summe")
            lvi.SubItems.Add("Summe")
            lvi.SubItems.Add(" ")
            lvi.SubItems.Add(" ")
            lvi.SubItems.Add(" ")
            lvi.SubItems.Add(FormatNumber(dblSum))
            lvi.SubItems.Add(" ")
            lvi.SubItems.Add(" ")
            ' The monthly figure is the yearly total divided by 12; for example, 1200 shows as
            ' "(mtl. " followed by 100 formatted.
            lvi.SubItems.Add("(mtl. " & FormatNumber(dblSum / 12) & ")")

            LiV.Items.Add(lvi)
        Catch ex As Exception
            ' Errors are passed to the shared error routine instead of being raised, so the form
            ' stays open.
            Class_Fehler.Fehler(ex)
        Finally
            LiV.EndUpdate()

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chk_Pics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Pics.CheckedChanged
        If start Then Exit Sub

        ' The choice is saved for the next session, and the list is rebuilt so that icons are set
        ' or left out.
        My.Settings.VersgPics = CType(sender, CheckBox).Checked
        Daten_einlesen_inListView()
    End Sub

    Private Sub LiV_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV.MouseDoubleClick
        Vertrag_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub but_Aendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Aendern.Click
        Vertrag_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub ÄndernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem1.Click
        Vertrag_aufrufen(M_Prog.eAenderArt.Aendern)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Vertrag_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Vertrag_aufrufen(M_Prog.eAenderArt.Loeschen)
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItemDGV.Click
        Vertrag_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub but_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu.Click
        Vertrag_aufrufen(M_Prog.eAenderArt.Neu)
    End Sub

    ''' <summary>
    ''' The three actions share one path. Change and delete first need a selected row, found through
    ''' oForm.ZeileGewaehlt. New opens the creation dialog for insurances, while the others open the
    ''' contract dialog with the selected ID.
    ''' </summary>
    Private Sub Vertrag_aufrufen(ByVal AenderArt As M_Prog.eAenderArt)
        Dim ID As Guid = Guid.Empty
        Dim i As M_Prog.eAenderArt
        Me.LiV.Cursor = Cursors.WaitCursor

        If AenderArt <> M_Prog.eAenderArt.Neu Then
            If Not oForm.ZeileGewaehlt(LiV, ID) Then
                ' With no selection the cursor is reset before the early exit, because the normal
                ' reset at the end is skipped.
                Me.LiV.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        If AenderArt = M_Prog.eAenderArt.Neu Then
            i = M_Prog.Dialogaufruf_NEUANLAGE(M_Prog.eAbsender.Versicherung, "")
        Else
            i = M_Prog.Dialogaufruf(M_Prog.eAbsender.Vertrag, 0, ID, AenderArt)
        End If

        ' The list is reloaded unless the dialog reports a cancel or a view-only result, so data
        ' that has not changed is not fetched again.
        If Not i = M_Prog.eAenderArt.Abbruch And Not i = M_Prog.eAenderArt.Anzeigen Then
            Call Daten_einlesen_inListView()
        End If

        Me.LiV.Cursor = Cursors.Default
    End Sub

    Private Sub Form_Versicherungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The references are released when the form closes.
        oVT = Nothing
        oForm = Nothing
    End Sub

#End Region

#Region "Button Click"
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the insurance page of the help file at the configured path.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "versicherungen1.htm")
    End Sub

    Private Sub but_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Repot.Click
        ' The report uses its own Class_Vertraege instance, so the data already loaded in oVT is
        ' left as it is.
        Dim ov As New Class_Vertraege
        ov.Report_Versicherungen(2, getPersNr)
        ov = Nothing
    End Sub
#End Region

End Class
