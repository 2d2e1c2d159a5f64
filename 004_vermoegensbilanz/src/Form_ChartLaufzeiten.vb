''' <summary>
''' Draws a horizontal bar chart of one person's investments and liabilities over time, one stacked
''' bar per product, on the panel MyPanel. Starten drives each rebuild. Produktliste_erzeugen loads
''' and filters the records and fixes the date span. Faktoren_berechnen turns the free panel size
''' into pixels per month (FaktorX) and pixels per amount (FaktorY). Labels_erzeugen places the
''' product labels, while Panel_Paint draws the axes and the time ticks from the same span and
''' factors. The boStart flag stops the change handlers from rebuilding while a build or the first
''' display is running. The report and image buttons photograph the panel into an image file.
''' </summary>
Public Class Form_ChartLaufzeiten
    ''' <summary>
    ''' Holds the class_Produktlfzt objects of the current build, in the sorted order of the data
    ''' view; Labels_erzeugen stacks them from the bottom up in this order.
    ''' </summary>
    Private ProduktListe As New ArrayList
    ''' <summary>
    ''' The visible time span. Ab is the left edge of the chart and Bis the right edge; both are set
    ''' in Produktliste_erzeugen and read by the factor calculation, the today line and Panel_Paint.
    ''' </summary>
    Private datDarstellungAb As Date
    Private datDarstellungBis As Date
    ''' <summary>
    ''' True while the form is first shown or while a rebuild runs, so SizeChanged and the filter
    ''' handlers return at once instead of starting a nested rebuild; Aufruf and every rebuild path
    ''' set it back to False afterwards.
    ''' </summary>
    Private boStart As Boolean = True
    ''' <summary>
    ''' Pixel margins between the panel edges and the plot area, set in Faktoren_berechnen and
    ''' shared with Labels_erzeugen and Panel_Paint for axis placement.
    ''' </summary>
    Private RandOben As Long
    Private RandUnten As Long
    Private RandLinks As Long
    Private RandRechts As Long
    ''' <summary>
    ''' Scale factors: FaktorX is pixels per month (days divided by 30.42) and FaktorY is pixels per
    ''' currency unit of the summed current values.
    ''' </summary>
    Private FaktorX As Double
    Private FaktorY As Double
    ''' <summary>
    ''' Running top edge of the next bar in Labels_erzeugen; it starts near the bottom axis and
    ''' decreases by each bar height.
    ''' </summary>
    Private YPOS As Long = 0
    ''' <summary>
    ''' Palette with 31 slots, indexes 0 to 30, filled in the constructor.
    ''' </summary>
    Private farben(30) As Color
    '-----------------------------------------------------------------------------------------------------------------------------
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        '============================================================================================
        MyPanel.Dock = DockStyle.Fill
        ' Paints the header panel with a vertical gradient between two blues at an angle of 90
        ' degrees.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        '============================================================================================
        farben(0) = Color.Moccasin
        ' Fills the palette one slot per line, so every index from 0 to 30 holds a light colour.
        farben(1) = Color.Ivory
        farben(2) = Color.PaleTurquoise
        farben(3) = Color.PapayaWhip
        farben(4) = Color.Wheat
        farben(5) = Color.MintCream
        farben(6) = Color.BlanchedAlmond
        farben(7) = Color.LightGoldenrodYellow
        farben(8) = Color.LightCyan
        farben(9) = Color.NavajoWhite
        farben(10) = Color.Beige
        farben(11) = Color.Azure
        farben(12) = Color.AntiqueWhite
        farben(13) = Color.LemonChiffon
        farben(14) = Color.LightSteelBlue
        farben(15) = Color.Bisque
        farben(16) = Color.FloralWhite
        farben(17) = Color.AliceBlue
        farben(18) = Color.Linen
        farben(19) = Color.OldLace
        farben(20) = Color.GhostWhite
        farben(21) = Color.PeachPuff
        farben(22) = Color.Cornsilk
        farben(23) = Color.Gainsboro
        farben(24) = Color.SandyBrown
        farben(25) = Color.WhiteSmoke
        farben(26) = Color.SeaShell
        farben(27) = Color.MistyRose
        farben(28) = Color.Snow
        farben(29) = Color.LightYellow
        farben(30) = Color.LavenderBlush
        '============================================================================================
        ' Hinzufügungen nur bei Entwicklungsversion
        '============================================================================================
        but_ReportDesign.Visible = M_Prog.Entwicklung
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Public Sub Aufruf()
        ' Fills the person combo box before the checkboxes are restored. Their change handlers
        ' still return early because boStart is True until the form is shown.
        M_Prog.Com_Pers_Fuellen(com_Pers)
        ' Kennzeichen "Vermögen ohne gekennzeichnete Positionen anzeigen"
        chk_ohneKZ.Checked = M_Prog.OhneGekennzVV
        '-------------------------------------------------------------------------------------------------------------------
        ' Kennzeichen "Filter anzeigen"
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        '-------------------------------------------------------------------------------------------------------------------
        Me.Show()
        ' Only after Show are user changes to filters, person or panel size allowed to trigger
        ' rebuilds.
        boStart = False
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Form_ChartLaufzeiten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs when the form is first displayed: the header is written before the chart so that
        ' the person name matches the data that is loaded.
        Call AnzeigeImHeader()
        Call Starten()
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Starten()
        ' Removes all controls from the panel before the new products are loaded. The list labels
        ' of the old products are dropped here without being disposed.
        MyPanel.Controls.Clear()
        '-------------------------------------------------------------------------------------------------------------------
        '  Auswahlliste der Produkte
        '-------------------------------------------------------------------------------------------------------------------
        Call Produktliste_erzeugen()
        ' With no products there are no factors and no bars, and the panel stays empty apart from
        ' what Panel_Paint draws from the old span values.
        If ProduktListe.Count = 0 Then Exit Sub
        '-------------------------------------------------------------------------------------------------------------------
        '  Faktoren zur Anpassung an OberflächenDisplay
        '-------------------------------------------------------------------------------------------------------------------
        Call Faktoren_berechnen()
        ' Repaints the form so that Panel_Paint draws the axes with the new factors before the bar
        ' labels are added.
        Refresh()
        '-------------------------------------------------------------------------------------------------------------------
        '  Labels erzeugen
        '-------------------------------------------------------------------------------------------------------------------
        Call Labels_erzeugen()
        '-------------------------------------------------------------------------------------------------------------------
    End Sub
    ' PersNr ermitteln -----------------------------------------------------------------------------------------------------
    Private ReadOnly Property getPersNr()
        Get
            ' Reads the person number from the last character of the combo text, so "Name 2" gives
            ' 2. Only a single trailing digit is taken, and a non-digit last character makes
            ' Convert.ToInt16 throw.
            Return Convert.ToInt16(Microsoft.VisualBasic.Right(com_Pers.Text, 1))
        End Get
    End Property
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Produktliste_erzeugen()
        '-------------------------------------------------------------------------------------------------------------------
        Dim rvDV As DataRowView
        ' The VermVerb table object is created here and set to Nothing after the loop; the rows
        ' themselves come from the Class_VV_Datenerhebung view.
        Dim DB_Tab_VermVerb As New Class_DBTabelle("VermVerb", M_Prog.oDB.Conn)
        Dim index As Integer = 0
        Dim Produkt As class_Produktlfzt
        Dim Bez1 As String = ""
        Dim Fr1 As String = ""
        Dim datS, [datE] As String
        Dim i, j As Integer
        Dim Farbe As Color
        '===================================================================================================================
        Dim oDaten As Class_VV_Datenerhebung = New Class_VV_Datenerhebung
        ' Loads the records for the selected person into oDaten.DV. The exclusion checkboxes
        ' chk_ohneKZ and chk_OhneUnbefrV are passed in, so changing them requires a full reload.
        oDaten.A_Initialisierung(Guid.Empty, getPersNr, chk_ohneKZ.Checked, chk_OhneUnbefrV.Checked, True, 1, False, True, 0, 6, True)
        Dim datmax As Date
        '===================================================================================================================
        ' Bestandsbezogener Filter anwenden
        '-------------------------------------------------------------------------------------------------------------------
        If rad_abheute.Checked = True Then
            ' Each filter loop runs from the last row to the first because DataRowView.Delete
            ' removes the row from the view and shifts the following indexes; counting downwards
            ' keeps the indexes still to visit valid.
            For i = (oDaten.DV.Count - 1) To 0 Step -1
                rvDV = oDaten.DV.Item(i)
                ' In "ab heute" mode rows whose end date is today or earlier are dropped; rows
                ' without an end date are kept.
                If IsDBNull(rvDV("dat_Enddatum")) = False Then
                    ' The comparison uses late binding on the cell value against today's date at
                    ' midnight, so a row ending exactly today is removed.
                    If rvDV("dat_Enddatum") <= Date.Today.Date Then
                        rvDV.Delete()
                    End If
                End If
            Next
        End If
        ' vermögensgegenstände ausfiltern -----------------------------------------------------------------------------------
        If chk_VermGeg.Checked = False Then
            For i = (oDaten.DV.Count - 1) To 0 Step -1
                rvDV = oDaten.DV.Item(i)
                ' Rows of category 6 are removed unless chk_VermGeg is ticked; a DBNull category
                ' is kept.
                If IsDBNull(rvDV("byt_bKategorie")) = False AndAlso rvDV.Item("byt_bKategorie") = 6 Then
                    rvDV.Delete()
                End If
            Next
        End If
        ' Immobilien ausfiltern wenn angefordert ----------------------------------------------------------------------------
        For i = (oDaten.DV.Count - 1) To 0 Step -1
            rvDV = oDaten.DV.Item(i)
            ' One pass with two rules: with chk_HuG off, category 7 rows go; with it on, rows
            ' whose lon_Art text starts with either of the two given prefixes go instead.
            If chk_HuG.Checked = False Then
                If IsDBNull(rvDV("byt_bKategorie")) = False AndAlso rvDV("byt_bKategorie") = 7 Then rvDV.Delete()
            Else
                ' A row matching both prefix tests is only possible if the two prefixes were
                ' equal, so at most one Delete runs per row here.
                If rvDV("lon_Art").ToString.StartsWith("2020101") = True Then rvDV.Delete()
                ' Deleting the same view row twice in this branch cannot happen because the two
                ' prefixes differ in one digit.
                If rvDV("lon_Art").ToString.StartsWith("2020201") = True Then rvDV.Delete()
            End If
        Next
        '===================================================================================================================
        datmax = Date.MaxValue
        ' Without "ab heute" the chart begins at the earliest start date of the rows that remain.
        ' For example, start dates 3/1/2020 and 6/15/2021 give a left edge of 3/1/2020.
        If rad_abheute.Checked = False Then
            For j = 0 To (oDaten.DV.Count - 1)
                If IsDate(oDaten.DV(j).Item("dat_Startdatum")) = True Then
                    If datmax > CDate(oDaten.DV(j).Item("dat_Startdatum")) Then
                        datmax = CDate(oDaten.DV(j).Item("dat_Startdatum"))
                    End If
                End If
            Next
            ' If no remaining row has a valid start date, the chart falls back to starting today.
            If datmax <> Date.MaxValue Then
                datDarstellungAb = datmax
            Else
                ' Today.Date and Date.Today both give the current date at midnight.
                datDarstellungAb = Today.Date
            End If
        Else
            ' In "ab heute" mode the left edge is always today, which matches the end-date filter
            ' above.
            datDarstellungAb = Date.Today
        End If
        '===================================================================================================================
        '===================================================================================================================
        index = 0
        ' Cleared before filling, so every rebuild starts from an empty product list even when the
        ' caller did not clear it.
        ProduktListe.Clear()
        ' Sorting by end date descending means the bar ending last is added first and therefore
        ' sits lowest in the stack; ties fall back to category, then lon_Art.
        oDaten.DV.Sort = "dat_Enddatum desc, byt_bKategorie desc, lon_Art desc"
        ' Builds one product and one bar label per remaining row. The colour comes from
        ' Class_Farben by the row's lon_Art, not from the form's palette.
        For j = 0 To (oDaten.DV.Count - 1)
            rvDV = oDaten.DV.Item(j)
            ' lon_Art is converted with CLng, so a DBNull value here throws.
            Farbe = Class_Farben.GetColor(CLng(rvDV("lon_Art")))
            '------------------------------------------------------------------------------------------------------------
            Bez1 = IsNullw(rvDV("wae_wertaktuell")) & ",-  " & rvDV("txt_Bezeichnung").ToString & "  " & rvDV("txt_Firma1").ToString
            ' Fr1 is the tooltip text. It holds the optional rate, the formatted value, the name
            ' and the company, and on a second line "ab start bis end" when the dates exist.
            Fr1 = IsNullPr(rvDV("dbl_Rendite")) & IsNullw(rvDV("wae_wertaktuell")) & ",-  " & rvDV("txt_Bezeichnung").ToString & "  " & rvDV("txt_Firma1").ToString & vbNewLine
            datS = ""
            ' IsNullD returns an empty string for DBNull or non-date values, so those parts are
            ' left out of the tooltip.
            datS = IsNullD(rvDV("dat_Startdatum"))
            If datS <> "" Then Fr1 = Fr1 & "ab " & datS
            [datE] = IsNullD(rvDV("dat_enddatum"))
            If [datE] <> "" Then Fr1 = Fr1 & " bis " & [datE]
            '------------------------------------------------------------------------------------------------------------
            Produkt = New class_Produktlfzt
            ' Start receives the current value as bar size, the start and end dates (default Date
            ' for missing ones) and the current span fields. datDarstellungBis still holds the
            ' previous build's value here; the real right edge is assigned further down through
            ' LetztesDatum1.
            Produkt.Start(rvDV("lon_Art"), Bez1, "", Fr1, "", rvDV("wae_WertAktuell"), Get_Datum(rvDV("dat_Startdatum")), Get_Datum(Nothing), Get_Datum(rvDV("dat_Enddatum")), datDarstellungAb, datDarstellungBis, Farbe, rvDV("ID"))
            index = index + 1
            ' index wraps from 31 back to 0, matching the 0 to 30 palette range.
            If index > 30 Then index = 0
            ProduktListe.Add(Produkt)
            '------------------------------------------------------------------------------------------------------------
            AddHandler Produkt.MyLabel.DoubleClick, AddressOf Label_DoubleClick
            '------------------------------------------------------------------------------------------------------------
        Next
        DB_Tab_VermVerb = Nothing
        ' Datum der letzten Einlage suchen --------------------------------------------------------------------------------
        datDarstellungBis = Nothing
        Dim oProdukt As class_Produktlfzt
        For Each oProdukt In ProduktListe
            ' The right edge becomes the latest end date of all products. For example, products
            ' ending 12/31/2024 and 6/30/2026 give 6/30/2026.
            If oProdukt.Get_EndeDatum > datDarstellungBis Then datDarstellungBis = oProdukt.Get_EndeDatum
        Next
        ' If no product has an end date, the span is extended to one month after today so that it
        ' still has a width.
        If datDarstellungBis = Nothing Then
            datDarstellungBis = Today.AddMonths(1)
        End If
        '-------------------------------------------------------------------------------------------------------------------
        ' Laufzeiten berechnen
        '-------------------------------------------------------------------------------------------------------------------
        For Each oProdukt In ProduktListe
            ' The right edge is known only after all products exist, so it is pushed to each
            ' product before its bar length is calculated.
            oProdukt.LetztesDatum1 = datDarstellungBis
        Next
        For Each oProdukt In ProduktListe
            ' Laufzeit_berechnen runs after LetztesDatum1 is set on every product, so all bars use
            ' the same right edge.
            oProdukt.Laufzeit_berechnen()
        Next
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Label_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The wait cursor stays on during the modal edit dialog and any rebuild, and is reset
        ' afterwards.
        Me.Cursor = Cursors.WaitCursor
        ' The sender is the bar label; its Tag holds the class_Produktlfzt set in Labels_erzeugen,
        ' whose ID names the record to edit.
        Dim iAnw As vermoegensbilanz.M_Prog.eAenderArt = M_Prog.Dialogaufruf(M_Prog.eAbsender.Anlagediagramm, M_Prog.eTabelle_Dialog.VermVerb, CType(CType(sender, System.Windows.Forms.Label).Tag, class_Produktlfzt).ID, M_Prog.eAenderArt.Aendern)
        ' Only a result of Aendern triggers a rebuild; other results leave the chart unchanged.
        If iAnw = M_Prog.eAenderArt.Aendern Then
            ' boStart guards the rebuild so that resize or filter events raised meanwhile do not
            ' start a second one.
            boStart = True
            Call Starten()
            boStart = False
            MyPanel.Refresh()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ' Unterprogramm zur Sicherstellung von Def. Bedingungen -----------------------------------------------------------------
    Private Function IsNullw(ByVal o As Object) As String
        ' Formats an amount for labels: DBNull or non-numeric values give "", numbers are rounded
        ' to whole units with group separators, e.g. 12345.6 gives "12,346" in an English culture.
        If IsDBNull(o) = True Then
            Return ""
        ElseIf IsNumeric(o) = True Then
            Return Format$(o, "#,###,##0")
        Else
            Return ""
        End If
    End Function
    '-----------------------------------------------------------------------------------------------------------------------
    Private Function IsNullPr(ByVal o As Object) As String
        ' Formats the rate for the tooltip: DBNull, non-numeric values and zero give "", otherwise
        ' one decimal plus "%" and two spaces, e.g. 4.5 gives "4.5%  ".
        If IsDBNull(o) = True Then
            Return ""
        ElseIf IsNumeric(o) = True Then
            ' A zero rate is hidden rather than shown as "0.0%".
            If CDbl(o) = 0 Then Return ""
            Return Format$(o, "#0.0") & "%  "
        Else
            Return ""
        End If
    End Function
    '-----------------------------------------------------------------------------------------------------------------------
    Private Function IsNullD(ByVal o As Object) As String
        ' Formats a date cell as a short date in the current culture, or "" for DBNull or non-date
        ' values.
        Dim dat As Date
        If IsDBNull(o) = True Then
            Return ""
        ElseIf IsDate(o) = True Then
            dat = CDate(o)
            ' ToShortDateString follows the current culture, so the tooltip date format changes
            ' with the system settings.
            Return dat.ToShortDateString()
        Else
            Return ""
        End If
    End Function
    '-----------------------------------------------------------------------------------------------------------------------
    Private Function Get_Datum(ByVal o As Object) As Date
        ' Returns the default Date value for anything that is not a date, including DBNull and
        ' Nothing; the products get this value as "no date".
        If IsDate(o) = True Then
            Return CDate(o)
        Else
            Return Nothing
        End If
    End Function
    '-----------------------------------------------------------------------------------------------------------------------
    Private Sub Faktoren_berechnen()
        ' Lets pending layout and resize messages run first, so MyPanel.Height and Width are
        ' current when the factors are computed.
        Application.DoEvents()
        ' Randbereich festlegen
        RandOben = 40
        RandUnten = 50
        RandLinks = 40
        RandRechts = 100
        '-------------------------------------------------------------------------------------------------------------------
        ' Größtenv und Startdatum ermitteln
        '-------------------------------------------------------------------------------------------------------------------
        Dim GesDauer As Double
        Try
            ' Here x holds the usable plot height and y the usable plot width, despite their
            ' names.
            Dim x As Long = MyPanel.Height - (RandOben + RandUnten)
            Dim y As Long = MyPanel.Width - (RandLinks + RandRechts)
            ' The amounts are summed, not maximised, because the bars are stacked vertically and
            ' together must fill the plot height.
            Dim maxBetrag As Double = 0
            Dim monate As Double = 0
            Dim Tage As Double = 0
            Dim oProdukt As class_Produktlfzt
            Dim ts As TimeSpan
            For Each oProdukt In ProduktListe
                maxBetrag = maxBetrag + oProdukt.Get_Betrag
            Next
            ' FaktorY is pixels per currency unit. For example, a 600 px panel leaves 510 px, and
            ' total amounts of 51000 give 0.01 px per unit.
            maxBetrag = Fix(maxBetrag)
            FaktorY = x / maxBetrag
            '-------------------------------------------------------------------------------------------------------------------
            ts = datDarstellungBis - datDarstellungAb
            ' The span is converted to months at 30.42 days each. For example, 730 days give about
            ' 24.0 months, and 860 px of width then give FaktorX of about 35.8 px per month.
            GesDauer = ts.Days / 30.42
            FaktorX = y / GesDauer
        Catch ex As Exception
            ' Errors are reported through Class_Fehler and the method continues, so the factors
            ' keep their previous values.
            Class_Fehler.Fehler(ex, "Form_ChartLaufzeiten > Faktoren_berechnen 1")
        End Try
        '-------------------------------------------------------------------------------------------------------------------
        Try
            Dim oProdukt As class_Produktlfzt
            For Each oProdukt In ProduktListe
                ' Each product converts its dates and amount to a bar position and size with these
                ' factors; this must run before Labels_erzeugen reads the labels.
                oProdukt.Faktoren_setzen(FaktorX, FaktorY)
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_ChartLaufzeiten > Faktoren_berechnen 2")
        End Try
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Labels_erzeugen()
        ' Stacking starts two pixels above the bottom axis line.
        YPOS = MyPanel.Height - (RandUnten + 2)
        '=============================================================================================================
        ' Balken erzeugen
        '=============================================================================================================
        Try
            Dim oProdukt As class_Produktlfzt
            For Each oProdukt In ProduktListe
                '-------------------------------------------------------------------------------------------------------------
                ' Balken
                '-------------------------------------------------------------------------------------------------------------
                Dim myLabel As Label
                ' The label comes from the product, so its width and X offset already reflect
                ' FaktorX; RandLinks is added here to shift it to the right of the vertical axis.
                myLabel = oProdukt.Get_Label()
                ' The Tag links the label back to its product for the double-click handler and
                ' lets Panel_SizeChanged keep these labels while disposing the helper labels.
                myLabel.Tag = oProdukt
                YPOS = YPOS - myLabel.Height
                ' Bars with an end date move down by one pixel so that neighbouring bars share a
                ' border line.
                If oProdukt.Get_KeinEnddatum = False Then YPOS = YPOS + 1
                myLabel.SetBounds(RandLinks + myLabel.Location.X, YPOS, myLabel.Width, myLabel.Height)
                MyPanel.Controls.Add(myLabel)
                ' Hovering a bar shows the text built from Fr1.
                ToolTip1.SetToolTip(myLabel, oProdukt.Info1)
                If oProdukt.Get_KeinEnddatum = True Then
                    ' Bars without an end date get a 3D border, which sets them apart from the
                    ' bars that end.
                    myLabel.BorderStyle = BorderStyle.Fixed3D
                End If
                '-------------------------------------------------------------------------------------------------------------
                ' Ende Datum
                '-------------------------------------------------------------------------------------------------------------
                Dim myLabel1 As New Label
                If oProdukt.Get_KeinEnddatum = False Then
                    ' The end-date text sits right of the bar, and open-ended bars show "unbefr."
                    ' instead.
                    myLabel1.Text = oProdukt.Get_EndeDatum.ToShortDateString
                Else
                    myLabel1.Text = "unbefr."
                End If
                myLabel1.BorderStyle = BorderStyle.None
                myLabel1.AutoSize = True
                myLabel1.Left = myLabel.Location.X + myLabel.Width
                ' The text is placed 15 px above the bar's bottom edge, aligned with the lower
                ' part of the bar.
                myLabel1.Top = YPOS + myLabel.Height - 15
                MyPanel.Controls.Add(myLabel1)
                '-------------------------------------------------------------------------------------------------------------
                ' wenn kein Enddatum eingegeben rechte kante etwas weiß machen
                '-------------------------------------------------------------------------------------------------------------
                If oProdukt.Get_KeinEnddatum = True Then
                    ' For open-ended bars a 2 px near-white strip is laid over the right border,
                    ' so the bar seems to run on past the chart edge.
                    Dim myLabel2 As New Label
                    myLabel2.Text = ""
                    myLabel2.BorderStyle = BorderStyle.None
                    myLabel2.BackColor = Color.FromArgb(250, 250, 250)
                    myLabel2.AutoSize = False
                    myLabel2.SetBounds(myLabel.Location.X + myLabel.Width - 1, YPOS + 1, 2, myLabel.Height - 2)
                    MyPanel.Controls.Add(myLabel2)
                    ' BringToFront keeps the strip above the bar label it covers.
                    myLabel2.BringToFront()
                End If
                '-------------------------------------------------------------------------------------------------------------
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_ChartLaufzeiten > Labels_erzeugen 1")
        End Try
        '--------------------------------------------------------------------------------------------------------------------
        ' Linie Heute
        '--------------------------------------------------------------------------------------------------------------------
        Try
            Dim myLabelt As New Label
            With myLabelt
                .BackColor = Color.Red
                .BorderStyle = BorderStyle.None
                .AutoSize = False
                .Width = 2
                ' The today line reaches from 10 px above the top margin down to just below the
                ' bottom axis.
                .Height = (MyPanel.Height - (RandUnten + RandOben)) + 9
                .Top = RandOben - 10
                ' In "ab heute" mode the chart starts today, so the line is placed left of the
                ' axis with width 0. Only the "heute" caption stays visible.
                If rad_abheute.Checked = True Then
                    '-------------------------------------------------------------------------------------------------------------
                    ' Wenn nur Laufzeiten ab heute angezeigt werden
                    '-------------------------------------------------------------------------------------------------------------
                    .Left = RandLinks - .Width - 3
                    .Width = 0
                    '-------------------------------------------------------------------------------------------------------------
                Else
                    '-------------------------------------------------------------------------------------------------------------
                    ' Wenn Laufzeiten (Vergangenheit) angezeigt werden und Linie Heute angezeigt werden soll
                    '-------------------------------------------------------------------------------------------------------------
                    Dim tsH As TimeSpan = Date.Today - datDarstellungAb
                    ' Otherwise the line stands at months since the left edge times FaktorX. For
                    ' example, 365 days with FaktorX 35.8 give 11.9987 × 35.8 = 429.55, truncated
                    ' to 429, plus 40 = 469.
                    .Left = CInt(RandLinks + Fix((tsH.Days / 30.42) * FaktorX))
                    '-------------------------------------------------------------------------------------------------------------
                End If

            End With
            MyPanel.Controls.Add(myLabelt)
            ' The line is brought to the front so that it stays visible over the bars it crosses.
            myLabelt.BringToFront()
            ' Label heute
            Dim myLabel2 As New Label
            myLabel2.Text = "heute"
            myLabel2.AutoSize = True
            myLabel2.BorderStyle = BorderStyle.None
            ' The "heute" caption sits left of and above the top of the today line.
            myLabel2.Left = myLabelt.Location.X - 17
            myLabel2.Top = myLabelt.Location.Y - 15
            MyPanel.Controls.Add(myLabel2)
        Catch ex As Exception
            ' An error here is reported and the bars placed before it stay on the panel.
            Class_Fehler.Fehler(ex, "Form_ChartLaufzeiten > Labels_erzeugen 2")
        End Try
        '-------------------------------------------------------------------------------------------------------------------
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Panel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyPanel.SizeChanged
        ' Ignored during the first display and during rebuilds; otherwise a resize re-lays out the
        ' current products without reloading data.
        If boStart = True Then Exit Sub
        ' The controls are copied to a list first because the panel's collection is cleared before
        ' the loop runs.
        Dim alteControls As New ArrayList(MyPanel.Controls)
        MyPanel.Controls.Clear()
        For Each c As Control In alteControls
            ' Only product labels (Tag is a class_Produktlfzt) survive. End-date texts, white
            ' strips, the today line and its caption are disposed, because Labels_erzeugen creates
            ' them anew.
            If Not TypeOf c.Tag Is class_Produktlfzt Then c.Dispose()
        Next
        '-------------------------------------------------------------------------------------------------------------------
        '  Faktoren zur Anpassung an OberflächenDisplay
        '-------------------------------------------------------------------------------------------------------------------
        Call Faktoren_berechnen()
        '-------------------------------------------------------------------------------------------------------------------
        '  Labels erzeugen
        '-------------------------------------------------------------------------------------------------------------------
        Call Labels_erzeugen()
        '-------------------------------------------------------------------------------------------------------------------
        MyPanel.Refresh()
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub rad_abheute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rad_abheute.CheckedChanged
        ' Switching the "ab heute" mode changes the filters and the left edge, so the data is
        ' reloaded instead of only rescaling.
        If boStart = True Then Exit Sub
        MyPanel.Controls.Clear()
        '===================================================================================================================
        ' Architektur nur die Auswahlliste neu eingelesen um Änderungen zu zeigen --- die Produkte gehen verloren ---------
        '===================================================================================================================
        ProduktListe.Clear()
        ' The rebuild is guarded by boStart, and MyPanel.Refresh afterwards repaints the axes with
        ' the new span.
        boStart = True
        Call Starten()
        boStart = False
        MyPanel.Refresh()

    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyPanel.Paint
        '=============================================================================================================
        Dim g As Graphics = e.Graphics
        ' The pen is 2 px wide for the axes and set to 1 px for the ticks further down.
        Dim blackPen As New Pen(Color.Black, 2)
        '=============================================================================================================
        ' Waagrechte Achse
        '=============================================================================================================
        g.DrawLine(blackPen, RandLinks - 1, RandOben, RandLinks - 1, MyPanel.Height - RandUnten)
        ' The horizontal axis ends 40 px before the right panel edge, inside the right margin of
        ' 100 px, leaving room for the "Laufzeit" caption.
        g.DrawLine(blackPen, RandLinks - 2, MyPanel.Height - RandUnten, MyPanel.Width - 40, MyPanel.Height - RandUnten)
        '=============================================================================================================
        ' Striche für Zeitachse
        '=============================================================================================================
        blackPen.Width = 1
        Dim fnt As New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim datDarstellungDauer As Double
        Dim ts As TimeSpan = datDarstellungBis - datDarstellungAb
        ' The same months conversion as Faktoren_berechnen is used here, so the ticks line up with
        ' the bars.
        datDarstellungDauer = ts.Days / 30.42
        Dim Jahre As Double = datDarstellungDauer / 12
        Dim sMon As String
        ' Spans over one year get yearly ticks on 1 January, and shorter spans get monthly ticks
        ' on the first of each month.
        If Jahre > 1 Then
            ' The first yearly tick is 1 January of the year after the left edge. Its x is months
            ' to that date times FaktorX, and each later tick adds 12 × FaktorX.
            Dim DarstellungJahr As Date = DateSerial(datDarstellungAb.Year + 1, 1, 1)
            Dim xpos As Long
            xpos = CLng(RandLinks + ((DarstellungJahr - datDarstellungAb).Days / 30.42) * FaktorX)
            Do
                g.DrawLine(blackPen, xpos, MyPanel.Height - RandUnten, xpos, MyPanel.Height - RandUnten + 7)
                ' Label density depends on FaktorX: below 2.6 px per month the ticks stay
                ' unlabelled, below 6 only the year is printed, and above that the full date. For
                ' example, FaktorX of 35.8 prints "1.1.2024".
                If FaktorX < 2.6 Then                                      ' Wenn zu wenig Platz für alle Jahre
                ElseIf FaktorX < 6 Then                                    ' wenn wenig Platz für Beschriftung vorhanden Jahreszahl drucken
                    g.DrawString(DarstellungJahr.Year.ToString, fnt, Brushes.Black, xpos + 3, MyPanel.Height - RandUnten + 3)
                Else                                                    ' wenn genügend Platz ist
                    g.DrawString(Format(DarstellungJahr, "d.M.yyyy"), fnt, Brushes.Black, xpos - 25, MyPanel.Height - RandUnten + 10)
                End If
                ' Adding 12 × FaktorX assumes equal 12-month steps, while the first tick used the
                ' exact day count.
                xpos = CLng(xpos + (FaktorX * 12))
                DarstellungJahr = DarstellungJahr.AddYears(1)
            Loop Until (DarstellungJahr > datDarstellungBis)
            sMon = "Laufzeit"
        Else
            ' DateSerial handles month 13 by rolling into January of the next year, so a December
            ' start gives 1 January as the first monthly tick.
            Dim DarstellungMonat As Date = DateSerial(datDarstellungAb.Year, datDarstellungAb.Month + 1, 1)
            Dim xpos As Long
            xpos = CLng(RandLinks + ((DarstellungMonat - datDarstellungAb).Days * (FaktorX / 30.42)))
            Do
                g.DrawLine(blackPen, xpos, MyPanel.Height - RandUnten, xpos, MyPanel.Height - RandUnten + 7)
                ' Same thresholds as for years: no text below 2.6, only the month number below 6,
                ' and otherwise a "MMM yy" caption.
                If FaktorX < 2.6 Then                                      ' Wenn zu wenig Platz für alle Monate
                ElseIf FaktorX < 6 Then                                    ' wenn wenig Platz für Beschriftung vorhanden nur Monatszahl
                    With DarstellungMonat
                        ' The "%M" format prints the month number alone, e.g. 3 for March, since a
                        ' bare "M" would be read as a standard format.
                        g.DrawString(Format(DarstellungMonat, "%M"), fnt, Brushes.Black, xpos - 3, MyPanel.Height - RandUnten + 10)
                    End With
                Else                                                    ' wenn genügend Platz ist
                    g.DrawString(Format(DarstellungMonat, "MMM yy"), fnt, Brushes.Black, xpos + 3, MyPanel.Height - RandUnten + 7)
                End If
                ' Monthly ticks are spaced by FaktorX, one month's width in pixels.
                xpos = CLng(xpos + (FaktorX))
                DarstellungMonat = DarstellungMonat.AddMonths(1)
            Loop Until (DarstellungMonat > datDarstellungBis)
            sMon = "Laufzeit"
        End If
        ' The pen and font are disposed after the tick loops because they are created on every
        ' paint.
        blackPen.Dispose()
        fnt.Dispose()
        Dim fnt1 As New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        ' The caption sMon is written near the bottom right corner below the axis.
        g.DrawString(sMon, fnt1, Brushes.Black, MyPanel.Width - 70, MyPanel.Height - 30)
        '=============================================================================================================
        ' Schrift "Anlagebetrag" links drucken
        '=============================================================================================================
        g.ResetTransform()
        ' Moves the origin to (10, 150) and rotates by -90 degrees, so the caption reads from
        ' bottom to top along the left axis.
        g.TranslateTransform(10, 150)
        g.RotateTransform(-90)
        g.DrawString("Anlagebetrag", fnt1, Brushes.Black, 0, 0)
        fnt1.Dispose()
    End Sub
    ' Wichtige Info Anzeigen -----------------------------------------------------------------------------------------------
    Private Sub but_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Info.Click
        Dim Text As String
        ' The message explains that bar height is always the current value, even for savings plans
        ' and payout contracts.
        Text = "Der angezeigte und visualisierte Wert (Balkenhöhe) ist immer der erfasste oder berechnete 'aktuelle' Wert." & vbNewLine
        Text = Text & "Dies gilt auch bei Ratensparverträgen und Auszahlungsverträgen." & vbNewLine
        Text = Text & "Ebenso werden keine Wertveränderungen aufgrund von wiederangelegten Zinsen oder sonst. Erträgen berücksichtigt." & vbNewLine & vbNewLine
        Text = Text & "Wenn Sie mit der Maus auf die Balken zeigen, werden in einem eigenen Fenster nochmals die Daten der Anlage angezeigt." & vbNewLine
        MessageBox.Show(Text, "Info", MessageBoxButtons.OK)

    End Sub
    ' Buttons: "Bild speichern" --------------------------------------------------------------------------------------------
    Private Sub but_Bild_speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Bild_speichern.Click
        '-------------------------------------------------------------------------------------------------------------------
        ' Dialog aufrufen und Pfad eingeben
        '-------------------------------------------------------------------------------------------------------------------
        Dim odlg As New SaveFileDialog
        Dim CBild As Class_Bild
        ' The dialog opens at the drive root with the file name "Anlagelaufzeiten" and offers the
        ' image formats that Class_Bild is given by the path.
        odlg.InitialDirectory = "c:\"
        odlg.Filter = "jpg-Dateien (*.jpg;*.jpeg)|*.jpg;*.jpeg"
        odlg.Filter += "|bmp-Dateien (*.bmp)|*.bmp"
        odlg.Filter += "|emf-Dateien (*.emf)|*.emf"
        odlg.Filter += "|exif-Dateien (*.exif)|*.exif"
        odlg.Filter += "|gif-Dateien (*.gif)|*.gif"
        odlg.Filter += "|png-Dateien (*.png)|*.png"
        odlg.Filter += "|tif-Dateien (*.tif)|*.tif"
        odlg.Filter += "|wmf-Dateien (*.wmf)|*.wmf"
        odlg.FileName = "Anlagelaufzeiten"
        '-------------------------------------------------------------------------------------------------------------------
        If (odlg.ShowDialog = DialogResult.OK) Then
            ' Lets the closed dialog disappear and the panel repaint before its contents are
            ' captured.
            Application.DoEvents()
            CBild = New Class_Bild
            ' The panel is captured as it is now displayed, with its current background colour.
            CBild.Panel_Speichern_als_Bild(MyPanel, odlg.FileName)
            CBild = Nothing
        End If
    End Sub
    ' Buttons: "Bild an Report abschicken" ---------------------------------------------------------------------------------
    Private Sub But_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Report.Click
        ' The panel colour is saved so the white background used for the report can be undone.
        Dim Farbe As Color = MyPanel.BackColor                  ' Farbe merken
        '-------------------------------------------------------------------------------------------------------------------
        ' Form auf größtmöglich setzen damit möglichst großes Bild ausgedruckt wird
        '-------------------------------------------------------------------------------------------------------------------
        Dim WindowsStatus As Boolean = (M_Prog.MainForm.WindowState = FormWindowState.Maximized)
        Dim WindowsSize As Integer = M_Prog.MainForm.Width
        Dim WindowsHeight As Integer = M_Prog.MainForm.Height
        ' A maximised window must first be set to Normal, otherwise changes to Width and Height
        ' have no effect.
        If WindowsStatus = True Then M_Prog.MainForm.WindowState = FormWindowState.Normal
        M_Prog.MainForm.Width = 1020
        M_Prog.MainForm.Height = 740

        ' Processes the resize, which raises Panel_SizeChanged and re-lays out the chart at the
        ' new size before capture.
        Application.DoEvents()
        '-------------------------------------------------------------------------------------------------------------------
        ' Hintergrund auf "weiß" setzen
        '-------------------------------------------------------------------------------------------------------------------
        MyPanel.BackColor = Color.White
        ' Update paints the white background at once so that it appears in the capture.
        Me.Update()
        '-------------------------------------------------------------------------------------------------------------------
        ' Bild speichern
        '-------------------------------------------------------------------------------------------------------------------
        Dim CBild As New Class_Bild
        ' GetTempFileName creates an empty temp file, and appending ".png" gives a second, new
        ' path that the image is written to.
        Dim TempPfad As Object = System.IO.Path.GetTempFileName & ".png"
        CBild.Panel_Speichern_als_Bild(MyPanel, TempPfad)
        CBild = Nothing
        '-------------------------------------------------------------------------------------------------------------------
        ' Bild und Parameter dem Report weitergeben
        '-------------------------------------------------------------------------------------------------------------------
        Dim CReport As New Class_Chartlaufzeiten
        ' Passes mode 2, the image path and the person number to the report; the design button
        ' below passes mode 1.
        CReport.Report_Bild(2, CStr(TempPfad), getPersNr)

        '-------------------------------------------------------------------------------------------------------------------
        ' das ursprüngliche Aussehen wieder herstellen
        '-------------------------------------------------------------------------------------------------------------------
        MyPanel.BackColor = Farbe

        ' The saved size is restored first and the maximised state last, the reverse of the order
        ' used above.
        M_Prog.MainForm.Width = WindowsSize
        M_Prog.MainForm.Height = WindowsHeight
        If WindowsStatus = True Then M_Prog.MainForm.WindowState = FormWindowState.Maximized

    End Sub
    ''' <summary>
    ''' Shown only in the development build; it sends the current panel to the report in mode 1
    ''' without resizing or changing colours.
    ''' </summary>
    Private Sub but_ReportDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ReportDesign.Click
        '-------------------------------------------------------------------------------------------------------------------
        ' Bild speichern
        '-------------------------------------------------------------------------------------------------------------------
        Dim CBild As New Class_Bild
        ' Same temp path scheme as the report button.
        Dim TempPfad As Object = System.IO.Path.GetTempFileName & ".png"
        CBild.Panel_Speichern_als_Bild(MyPanel, TempPfad)
        CBild = Nothing
        '-------------------------------------------------------------------------------------------------------------------
        ' Bild und Parameter dem Report weitergeben
        '-------------------------------------------------------------------------------------------------------------------
        Dim CReport As New Class_Chartlaufzeiten
        ' Mode 1 is used here, while But_Report_Click uses mode 2.
        CReport.Report_Bild(1, CStr(TempPfad), getPersNr)
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Public Function Bild_erzeugen_von_Aussen(ByVal PersNr As Byte) As String
        '-------------------------------------------------------------------------------------------------------------------
        ' Person auswählen zu der Geld-Anlagen aufbereitet werden sollen
        '-------------------------------------------------------------------------------------------------------------------
        Dim ele As String
        ' Selects the first person entry whose text ends with the given number. This raises
        ' SelectedIndexChanged, which rebuilds the chart when boStart is False; if no entry
        ' matches, the selection stays as it is.
        For Each ele In com_Pers.Items
            ' Matching uses the text ending, so a number of 1 would also match an entry ending in
            ' 11.
            If ele.ToString.EndsWith(PersNr.ToString) = True Then
                com_Pers.SelectedItem = ele
                Exit For
            End If
        Next
        '-------------------------------------------------------------------------------------------------------------------
        ' Bild erzeugen (screenshot des panels) aktuelles aussehen speichern
        '-------------------------------------------------------------------------------------------------------------------
        Dim Farbe As Color = MyPanel.BackColor                  ' Farbe merken
        '-------------------------------------------------------------------------------------------------------------------
        ' Hintergrund auf "weiß" setzen
        '-------------------------------------------------------------------------------------------------------------------
        MyPanel.BackColor = Color.White
        ' DoEvents, BringToFront and Update make sure the rebuilt chart is drawn on screen with a
        ' white background before it is captured.
        Application.DoEvents()
        Me.BringToFront()
        Me.Update()

        '-------------------------------------------------------------------------------------------------------------------
        ' Bild speichern
        '-------------------------------------------------------------------------------------------------------------------
        Dim CBild As New Class_Bild
        Dim TempPfad As Object = System.IO.Path.GetTempFileName & ".png"
        ' A second DoEvents just before the capture flushes any paint messages still waiting.
        Application.DoEvents()
        CBild.Panel_Speichern_als_Bild(MyPanel, TempPfad)
        CBild = Nothing

        '-------------------------------------------------------------------------------------------------------------------
        ' Das Diagramm ggf auf unsichtbar setzen
        '-------------------------------------------------------------------------------------------------------------------
        Call Me.Hide()
        '-------------------------------------------------------------------------------------------------------------------
        ' das ursprüngliche Aussehen wieder herstellen
        '-------------------------------------------------------------------------------------------------------------------
        MyPanel.BackColor = Farbe
        ' Returns the path of the PNG that was written, for the caller to use.
        Return CStr(TempPfad)
        '-------------------------------------------------------------------------------------------------------------------
    End Function
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub chk_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Filter.CheckedChanged
        '-------------------------------------------------------------------------------------------------------------------
        Panel_Filter.Visible = chk_Filter.Checked
        ' The filter panel's visibility is saved in M_Prog so the next Aufruf restores it.
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked

    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub PictureBox_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_close.Click
        ' Closing goes through the checkbox so that its handler also updates the saved setting.
        chk_Filter.Checked = False
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub LabelUEBS_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        ' Clicking the header toggles the filter panel by flipping the checkbox.
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub
    ' Angezeigter Personenname in den Header schreiben ---------------------------------------------------------------------
    Sub AnzeigeImHeader()
        ' Index 0 shows no name; other entries show the combo text without its last character,
        ' which is the person number, trimmed.
        If com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(com_Pers.Text, com_Pers.Text.Length - 1))
        End If
        ' The hint label appears when either exclusion filter is active.
        If chk_ohneKZ.Checked = True OrElse chk_OhneUnbefrV.Checked = True Then
            Lbl_ogV.Visible = True

        Else
            Lbl_ogV.Visible = False
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ohneKZ.CheckedChanged, com_Pers.SelectedIndexChanged, chk_VermGeg.CheckedChanged, chk_HuG.CheckedChanged, chk_OhneUnbefrV.CheckedChanged
        '==================================================================================================================
        If boStart = True Then Exit Sub
        '=================================================================================================================
        ' Kennzeichen "Vermögen ohne gekennzeichnete Positionen anzeigen"
        '-----------------------------------------------------------------------------------------------------------------
        M_Prog.OhneGekennzVV = chk_ohneKZ.Checked
        '-----------------------------------------------------------------------------------------------------------------
        ' Person
        '-----------------------------------------------------------------------------------------------------------------
        M_Prog.AnzeigeFuerPerson = com_Pers.SelectedIndex
        '-----------------------------------------------------------------------------------------------------------------
        MyPanel.Controls.Clear()
        ' DoEvents lets the cleared panel repaint before the reload.
        Application.DoEvents()
        ' Clearing the list here is repeated inside Produktliste_erzeugen, so the rebuild starts
        ' empty either way.
        ProduktListe.Clear()
        boStart = True
        Call Starten()
        ' boStart goes back to False only after the rebuild, so events raised by the rebuild
        ' itself are ignored.
        boStart = False
        ' Refresh repaints the axes and ticks for the new span and factors.
        MyPanel.Refresh()
        '-----------------------------------------------------------------------------------------------------------------
        ' Anzeige im Header
        '-----------------------------------------------------------------------------------------------------------------
        Call AnzeigeImHeader()
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help file at the page for this chart.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "anlagediagramm.htm")
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub but_EinstOhneKZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinstOhneKZ.Click
        ' The exclusion list is edited in a modal dialog, and its default instance is disposed
        ' afterwards.
        Form_Uebersicht_Nicht_Mitzaehlen.ShowDialog()
        Form_Uebersicht_Nicht_Mitzaehlen.Dispose()
        ' The chart is always rebuilt after the dialog closes, since the marked positions may have
        ' changed.
        boStart = True
        ' Starten reloads the data, so the changes made in the dialog show up in the bars.
        Call Starten()
        boStart = False
        ' Refresh repaints the axes to match the rebuilt chart.
        MyPanel.Refresh()
    End Sub
End Class
