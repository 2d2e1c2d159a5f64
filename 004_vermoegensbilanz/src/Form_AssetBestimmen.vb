''' <summary>
''' A modal dialog for splitting an allocation across up to four assets, each picked from a fixed
''' category list in a combo box and given a percentage in a numeric field. Aufruf resets
''' out-of-range percentage tags, calls oForm.TagToSTE and shows the dialog. The running total is
''' redrawn whenever a percentage changes. OK calls oForm.STEtoTag, validates, and only then sets
''' Result to OK. Both buttons hide rather than close the form, so the caller reads Result after
''' Aufruf returns.
''' </summary>
Public Class Form_AssetBestimmen
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Starts as Abbruch, so closing the dialog without either button reports a cancel on first
    ''' use; afterwards only the two buttons change it.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Public Sub New()
        InitializeComponent()

        ' Each call builds its own list, so the four combos bind to separate sources and choosing
        ' an asset in one does not move the others.
        Combo_fuellen(Comi1)
        Combo_fuellen(Comi2)
        Combo_fuellen(Comi3)
        Combo_fuellen(Comi4)
    End Sub
    '___________________________________________________________________________
    ' Aufgabe : Combobox mit Werten
    '___________________________________________________________________________
    Private Sub Combo_fuellen(ByVal com As ComboBox)
        Try

            Dim dt As New ArrayList()
            ' The blank entry with value 0 is the "no asset" choice; Validierung recognises it
            ' through the empty display text.
            dt.Add(New cSSI("", "", 0))
            ' Each group heading carries the same value as its "sonstige" entry, e.g. "Geldwerte"
            ' and "  sonstige Geldwerte" both give 1109.
            dt.Add(New cSSI("Geldwerte", "", 1109))
            dt.Add(New cSSI("  Kontoanlagen", "", 1101))
            dt.Add(New cSSI("  Wertpapiere (Geldwerte)", "", 1102))
            dt.Add(New cSSI("  Versicherungen (Geldwerte)", "", 1103))
            dt.Add(New cSSI("  sonstige Geldwerte", "", 1109))
            dt.Add(New cSSI("Produktivkapital", "", 2209))
            dt.Add(New cSSI("  Aktien", "", 2201))
            dt.Add(New cSSI("  Immobilien (vermietet)", "", 2202))
            dt.Add(New cSSI("  Schiffe, Flugzeuge", "", 2203))
            dt.Add(New cSSI("  Private Equity", "", 2204))
            dt.Add(New cSSI("  sonstiges Produktivkapital", "", 2209))
            dt.Add(New cSSI("Rohstoffe", "", 2309))
            dt.Add(New cSSI("  Agrarrohstoffe", "", 2301))
            dt.Add(New cSSI("  Fossile Energieträger", "", 2302))
            dt.Add(New cSSI("  Industriemetalle", "", 2303))
            dt.Add(New cSSI("  Seltenmetalle", "", 2304))
            dt.Add(New cSSI("  sonstige Rohstoffe", "", 2309))
            dt.Add(New cSSI("Edelmetalle, Kunst", "", 2409))
            dt.Add(New cSSI("  Edelmetalle", "", 2401))
            dt.Add(New cSSI("  Kunst", "", 2402))
            dt.Add(New cSSI("  sonstige", "", 2409))

            com.DataSource = dt
            com.DisplayMember = "Text1"
            com.ValueMember = "iZahl"
            ' Starts every combo on the blank entry.
            If com.Items.Count > 0 Then com.SelectedIndex = 0
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Combo_fuellen")
        End Try
    End Sub

    '___________________________________________________________________________
    ' Aufgabe : Aufruf
    '___________________________________________________________________________
    Public Sub Aufruf()

        ' Only numeric tags above 100 are reset, e.g. a tag of 150 becomes 0 while 40 is kept;
        ' non-numeric tags are left as they are.
        If IsNumeric(Numi1.Tag) AndAlso Numi1.Tag > 100 Then Numi1.Tag = 0
        If IsNumeric(Numi2.Tag) AndAlso Numi2.Tag > 100 Then Numi2.Tag = 0
        If IsNumeric(Numi3.Tag) AndAlso Numi3.Tag > 100 Then Numi3.Tag = 0
        If IsNumeric(Numi4.Tag) AndAlso Numi4.Tag > 100 Then Numi4.Tag = 0
        oForm.TagToSTE()
        Me.ShowDialog()
    End Sub

    '___________________________________________________________________________
    ' Aufgabe : wenn sich irgendeine % ändert soll Rest geändert werden
    '___________________________________________________________________________
    Private Sub Numi_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Numi1.ValueChanged, Numi2.ValueChanged, Numi3.ValueChanged, Numi4.ValueChanged
        REST()
    End Sub

    '___________________________________________________________________________
    ' Aufgabe : 4 % müssen 100 ergeben
    '           zeigt die Summe der % an
    '___________________________________________________________________________
    Private Sub REST()
        Try
            ' Shows the plain sum, e.g. 50, 30, 20 and 0 display as " = 100"; it does not check
            ' the sum, which is left to Validierung.
            LabelREST.Text = " = " & (Numi1.Value + Numi2.Value + Numi3.Value + Numi4.Value).ToString

        Catch ex As Exception
            MessageBox.Show("Fehler")
        End Try
    End Sub

    '___________________________________________________________________________
    ' Aufgabe : OK Button
    '___________________________________________________________________________
    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click

        ' Runs before validation, so the tags are updated even when validation fails and the
        ' dialog stays open.
        oForm.STEtoTag()
        If Not Validierung() = True Then Exit Sub

        Result = M_Prog.eAenderArt.OK
        ' Hiding keeps the form and its Result readable after ShowDialog returns in Aufruf.
        Me.Hide()
    End Sub

    '___________________________________________________________________________
    ' Aufgabe : Validierung
    '           - zu jedem % größer 0 muss ein Asset gewählt sein
    '           - die Summe der % muss 100 ergeben
    '___________________________________________________________________________
    Private Function Validierung() As Boolean
        Dim retval As Boolean = False

        Dim SF As New Validierung1

        ' Checks run in order and only the first failure is reported; a percentage of 0 with a
        ' blank asset is accepted.
        If Numi1.Value > 0 AndAlso Comi1.Text = "" Then
            Class_Fehler.Validierungsfehler(Comi1, 1, "Asset", "Eingabe erforderlich")

        ElseIf Numi2.Value > 0 AndAlso Comi2.Text = "" Then
            Class_Fehler.Validierungsfehler(Comi2, 1, "Asset", "Eingabe erforderlich")

        ElseIf Numi3.Value > 0 AndAlso Comi3.Text = "" Then
            Class_Fehler.Validierungsfehler(Comi3, 1, "Asset", "Eingabe erforderlich")

        ElseIf Numi4.Value > 0 AndAlso Comi4.Text = "" Then
            Class_Fehler.Validierungsfehler(Comi4, 1, "Asset", "Eingabe erforderlich")

        ElseIf (Numi1.Value + Numi2.Value + Numi3.Value + Numi4.Value) <> 100 Then
            MessageBox.Show("Summe der %-Werte muss 100 ergeben.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else
            SF = Nothing
            retval = True
        End If
        Return retval
    End Function

    '___________________________________________________________________________
    ' Aufgabe : Abbrechen Button
    '___________________________________________________________________________
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
